' Common header panel of the shop system: screen title, system name, version, store, terminal and staff.
Public Class cntHeadPanel
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' 0 タイトル, 1 システム名, 2 バージョン, 3/4 店舗 見出し/番号, 5/6 端末 見出し/番号, 7/8/9 担当者 見出し/コード/名前
    ''' </summary>
    Public mcntHP_NAME(9) As String

    Private mlblHP(9) As Label

    ' 各ラベルの位置（幅・高さに対する千分率：左, 上, 幅, 高さ）
    Private Shared ReadOnly mintPos(,) As Integer = {
        {0, 0, 600, 600},       ' 0 タイトル
        {600, 0, 400, 300},     ' 1 システム名
        {600, 300, 400, 300},   ' 2 バージョン
        {270, 620, 80, 380},    ' 3 店舗見出し (左端は画面の処理区分表示)
        {350, 620, 70, 380},    ' 4 店舗番号
        {420, 620, 80, 380},    ' 5 端末見出し
        {500, 620, 70, 380},    ' 6 端末番号
        {580, 620, 80, 380},    ' 7 担当者見出し
        {660, 620, 80, 380},    ' 8 担当者コード
        {740, 620, 260, 380}}   ' 9 担当者名

    Public Sub New()
        For i As Integer = 0 To 9
            mlblHP(i) = New Label
            mlblHP(i).Name = "lblHP" & i
            mlblHP(i).TextAlign = ContentAlignment.MiddleLeft
            mlblHP(i).AutoEllipsis = True
            Me.Controls.Add(mlblHP(i))
        Next
        mlblHP(2).TextAlign = ContentAlignment.MiddleRight
        mlblHP(1).TextAlign = ContentAlignment.MiddleRight

        Me.Size = New Size(1012, 96)
        subLayout()
    End Sub

    Protected Overrides Sub OnResize(ByVal e As System.EventArgs)
        MyBase.OnResize(e)
        subLayout()
    End Sub

    ' 幅・高さに合わせて配置、タイトルは高さに合わせた大きい文字
    Private Sub subLayout()
        If mlblHP Is Nothing OrElse mlblHP(9) Is Nothing Then Exit Sub
        For i As Integer = 0 To 9
            mlblHP(i).SetBounds(mintPos(i, 0) * Me.Width \ 1000, mintPos(i, 1) * Me.Height \ 1000,
                                mintPos(i, 2) * Me.Width \ 1000, mintPos(i, 3) * Me.Height \ 1000)
        Next
        Dim sngSize As Single = Math.Max(9.0F, Me.Height / 5.0F)
        If mlblHP(0).Font.Size <> sngSize Then
            mlblHP(0).Font = New Font(Me.Font.FontFamily, sngSize, FontStyle.Bold, GraphicsUnit.Point)
        End If
    End Sub

    ''' <summary>表示内容の初期化</summary>
    Public Sub mcntHP_Init()
        mcntHP_NAME = New String(9) {}
        mcntHP_Disp()
    End Sub

    ''' <summary>mcntHP_NAME をラベルに表示</summary>
    Public Sub mcntHP_Disp()
        For i As Integer = 0 To 9
            mlblHP(i).Text = mcntHP_NAME(i) & ""
        Next
    End Sub

End Class
