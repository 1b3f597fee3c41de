' Item-number list dialog of the shop system: lists the item numbers of the brands in
' condition 1 over its own connection; when mbln選択, the chosen row is handed back.
Public Class mFrmHINBAN_OUT
    Inherits Form

    '検索条件
    Public mintInKaisya As Integer
    Public mintInMode As Integer
    Public mbln選択 As Boolean
    Public mblnInCond1_Flag As Boolean
    Public mstrInCond1_Name As String
    Public mlngInCond1_From As Long
    Public mlngInCond1_To As Long
    Public mblnInCond2_Flag As Boolean
    Public mstrInCond2_Name As String
    Public mlngInCond2_From As Long
    Public mlngInCond2_To As Long

    '選択結果
    Public mblnOutFlag As Boolean
    Public mintOutMAKER As Integer
    Public mstrOutHINBAN As String

    Private mobjCommDB As New clsCommDB.mclsCommDB
    Private WithEvents dgvList As New DataGridView
    Private WithEvents btnOK As New Button
    Private WithEvents btnCancel As New Button
    Private lblCond1 As New Label

    Public Sub New()
        Me.Text = "品番一覧"
        Me.ClientSize = New Size(560, 460)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.ControlBox = False
        lblCond1.SetBounds(10, 8, 540, 20)
        With dgvList
            .Name = "dgvList"
            .SetBounds(10, 35, 540, 370)
            .ReadOnly = True
            .AllowUserToAddRows = False
            .RowHeadersVisible = False
            .MultiSelect = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        End With
        btnOK.Name = "btnOK"
        btnOK.Text = "決定"
        btnOK.SetBounds(350, 420, 90, 28)
        btnCancel.Name = "btnCancel"
        btnCancel.Text = "戻る"
        btnCancel.SetBounds(460, 420, 90, 28)
        Me.Controls.AddRange(New Control() {lblCond1, dgvList, btnOK, btnCancel})
        Me.CancelButton = btnCancel
    End Sub

    Private Sub mFrmHINBAN_OUT_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        mblnOutFlag = False
        btnOK.Enabled = mbln選択
        If mblnInCond1_Flag Then lblCond1.Text = mstrInCond1_Name & " " & mlngInCond1_From & " ～ " & mlngInCond1_To
        '呼び出し元とは別の接続で開く
        mobjCommDB.mstrPATH = Application.StartupPath
        If mobjCommDB.pfc共通開始() = False OrElse mobjCommDB.pfcDBOpen() = False Then
            MsgBox("データベースに接続できませんでした。")
            Me.Close()
            Exit Sub
        End If
        dgvList.DataSource = fncSelect(mobjCommDB.mcnnMate, "SELECT maker, hinban, nm FROM hinban WHERE kaisya = @p0 AND maker BETWEEN @p1 AND @p2 ORDER BY maker, hinban", mintInKaisya, mlngInCond1_From, mlngInCond1_To)
        dgvList.Columns(0).HeaderText = "ブランド"
        dgvList.Columns(1).HeaderText = "品番"
        dgvList.Columns(2).HeaderText = "品番名"
        dgvList.Focus()
    End Sub

    Private Sub mFrmHINBAN_OUT_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        If mobjCommDB.mcnnMate IsNot Nothing Then mobjCommDB.mcnnMate.Close()
    End Sub

    Private Sub sub選択()
        If mbln選択 = False OrElse dgvList.CurrentRow Is Nothing Then Exit Sub
        mintOutMAKER = CInt(dgvList.CurrentRow.Cells(0).Value)
        mstrOutHINBAN = CStr(dgvList.CurrentRow.Cells(1).Value)
        mblnOutFlag = True
        Me.Close()
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData = Keys.Enter Then
            Call sub選択()
            Return True
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    Private Sub dgvList_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvList.CellDoubleClick
        If e.RowIndex >= 0 Then Call sub選択()
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        Call sub選択()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
