' Common function-key panel of the shop system: twelve key buttons (page 1 = keys 1-12, page 2 = keys 13-24) and a message line.
Public Class cntFkeyPanel
    Inherits System.Windows.Forms.UserControl

    ''' <summary>押されたキー番号（1-24）</summary>
    Public Event cntFkey_Down(ByVal e As Integer)

    ' キー情報（添字 1-12 = 1 ページ、13-24 = 2 ページ）
    Public mcntFPintF_FUNC(24) As Boolean
    ''' <summary>
    ''' The key arrays are indexed 1 to 24, and index 0 is never used; a key's text and colours
    ''' appear only after cntsubFP_Disp is called.
    ''' </summary>
    Public mcntFPstrL_NAME(24) As String
    Public mcntFPstrB_NAME(24) As String
    Public mcntFPcolBColor(24) As Color
    Public mcntFPcolFColor(24) As Color
    ''' <summary>メッセージ行の文字（cntsubFP_Disp(5) で表示）</summary>
    Public mcntFPstrMsg As String = ""

    ''' <summary>
    ''' The twelve physical buttons are reused for both pages.
    ''' </summary>
    Private mbtnKey(11) As Button
    Private lblMsg As Label
    Private mintPage As Integer = 1

    Public Sub New()
        lblMsg = New Label
        lblMsg.Name = "lblMsg"
        lblMsg.BorderStyle = BorderStyle.Fixed3D
        lblMsg.TextAlign = ContentAlignment.MiddleLeft
        Me.Controls.Add(lblMsg)

        For i As Integer = 0 To 11
            mbtnKey(i) = New Button
            mbtnKey(i).Name = "btnF" & (i + 1)
            mbtnKey(i).TabStop = False
            ' A button stays disabled until cntsubFP_Disp shows a key with a name and a set
            ' function flag.
            mbtnKey(i).Enabled = False
            ' The tag holds the physical key number 1-12; the page offset is added later in
            ' cntFkey_Down_Chk.
            mbtnKey(i).Tag = i + 1
            AddHandler mbtnKey(i).Click, AddressOf subKey_Click
            Me.Controls.Add(mbtnKey(i))
        Next

        Me.Size = New Size(1012, 100)
        subLayout()
    End Sub

    Protected Overrides Sub OnResize(ByVal e As System.EventArgs)
        MyBase.OnResize(e)
        subLayout()
    End Sub

    ' 幅に合わせて配置（上にメッセージ行、下に 4 個ずつ 3 組のボタン）
    Private Sub subLayout()
        ' Returns while the buttons are not yet all created, since a resize can arrive before the
        ' constructor finishes.
        If mbtnKey Is Nothing OrElse mbtnKey(11) Is Nothing Then Exit Sub
        ' Example at 1012x100: the message line is 25 high, the gap 10, and the key width
        ' (1012-4-20)\12 = 82; button 4 (the first of the second group) starts at 2+4*82+10 = 340
        ' and is 80x71.
        Dim intMsgH As Integer = Me.Height \ 4
        Dim intGap As Integer = Me.Width \ 100
        Dim intW As Integer = (Me.Width - 4 - intGap * 2) \ 12

        lblMsg.SetBounds(2, 2, Me.Width - 4, intMsgH - 2)
        For i As Integer = 0 To 11
            mbtnKey(i).SetBounds(2 + i * intW + (i \ 4) * intGap, intMsgH + 2, intW - 2, Me.Height - intMsgH - 4)
        Next
    End Sub

    ''' <summary>全キー情報とメッセージの初期化</summary>
    Public Sub mcntFP_Init()
        ' Replaces every array and clears the message, but the buttons keep their old look until
        ' cntsubFP_Disp(1) or cntsubFP_Disp(2) is called.
        mcntFPintF_FUNC = New Boolean(24) {}
        mcntFPstrL_NAME = New String(24) {}
        mcntFPstrB_NAME = New String(24) {}
        mcntFPcolBColor = New Color(24) {}
        mcntFPcolFColor = New Color(24) {}
        mcntFPstrMsg = ""
        lblMsg.Text = ""
    End Sub

    ''' <summary>1 = 1 ページ表示、2 = 2 ページ表示、5 = メッセージ表示</summary>
    Public Sub cntsubFP_Disp(ByVal intMode As Integer)
        Select Case intMode
            Case 1, 2
                ' On page 2, button i shows key i+12.
                mintPage = intMode
                For i As Integer = 1 To 12
                    subKey_Disp(mbtnKey(i - 1), i + (mintPage - 1) * 12)
                Next
            Case 5
                lblMsg.Text = mcntFPstrMsg
        End Select
    End Sub

    Private Sub subKey_Disp(ByVal btn As Button, ByVal intIdx As Integer)
        ' Appending "" turns a Nothing name into "", so the Trim below is always valid.
        Dim strL As String = mcntFPstrL_NAME(intIdx) & ""
        Dim strB As String = mcntFPstrB_NAME(intIdx) & ""

        ' A key with both names blank is shown disabled whatever its function flag says.
        If strL.Trim = "" AndAlso strB.Trim = "" Then
            ' 空きキー
            btn.Text = ""
            btn.Enabled = False
            btn.BackColor = SystemColors.Control
            btn.ForeColor = SystemColors.ControlText
        Else
            btn.Text = strL & vbCrLf & strB
            btn.Enabled = mcntFPintF_FUNC(intIdx)
            ' Color.Empty, the array default, means the system colours are used.
            btn.BackColor = If(mcntFPcolBColor(intIdx).IsEmpty, SystemColors.Control, mcntFPcolBColor(intIdx))
            btn.ForeColor = If(mcntFPcolFColor(intIdx).IsEmpty, SystemColors.ControlText, mcntFPcolFColor(intIdx))
        End If
    End Sub

    ''' <summary>キー n（1-12）の押下：表示中のページのキーが有効なら cntFkey_Down を発生</summary>
    Public Sub cntFkey_Down_Chk(ByVal intKey As Integer)
        Dim intIdx As Integer = intKey
        ' Keys 1-12 are shifted on page 2, while 13-24 are taken as given on either page; anything
        ' outside 1-24 is then ignored.
        If mintPage = 2 AndAlso intKey <= 12 Then intIdx = intKey + 12

        If intIdx < 1 OrElse intIdx > 24 Then Exit Sub
        If mcntFPintF_FUNC(intIdx) Then
            RaiseEvent cntFkey_Down(intIdx)
        End If
    End Sub

    ''' <summary>ボタン n（1-12）にフォーカス</summary>
    Public Sub cntsubFP_Focus(ByVal intKey As Integer)
        ' Keys 13-24 focus the same button as 1-12.
        If intKey > 12 Then intKey -= 12
        If intKey < 1 OrElse intKey > 12 Then Exit Sub
        mbtnKey(intKey - 1).Focus()
    End Sub

    Private Sub subKey_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The tag is boxed as Object and converted to Integer here.
        cntFkey_Down_Chk(CType(sender, Button).Tag)
    End Sub

End Class
