' Master search dialog of the shop system: lists the codes and names of one master; the chosen
' row is handed back in mblnOutFlag, mlngOutCD, mstrOutCD and mstrOutNM.
Public Class mfrmMASTER_GET
    Inherits Form

    Public mcnnMate As Npgsql.NpgsqlConnection
    Public mobjCmn As clsCommDB.mclsCommDB

    '検索条件
    Public mintInKaisya As Integer
    Public mintInMaster As Integer
    Public mintInMasterSub As Integer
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
    Public mlngOutCD As Long
    Public mstrOutCD As String
    Public mstrOutNM As String

    Protected WithEvents dgvList As New DataGridView
    Private WithEvents btnOK As New Button
    Private WithEvents btnCancel As New Button
    Private lblCond1 As New Label
    Private lblCond2 As New Label

    Public Sub New()
        Me.Text = "マスタ検索"
        Me.ClientSize = New Size(480, 460)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.ControlBox = False
        lblCond1.SetBounds(10, 8, 460, 20)
        lblCond2.SetBounds(10, 30, 460, 20)
        With dgvList
            .Name = "dgvList"
            .SetBounds(10, 55, 460, 350)
            .ReadOnly = True
            .AllowUserToAddRows = False
            .RowHeadersVisible = False
            .MultiSelect = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        End With
        btnOK.Name = "btnOK"
        btnOK.Text = "決定"
        btnOK.SetBounds(270, 420, 90, 28)
        btnCancel.Name = "btnCancel"
        btnCancel.Text = "戻る"
        btnCancel.SetBounds(380, 420, 90, 28)
        Me.Controls.AddRange(New Control() {lblCond1, lblCond2, dgvList, btnOK, btnCancel})
        Me.CancelButton = btnCancel
    End Sub

    ''' <summary>
    ''' Runs on every showing, so the caller sets the input fields and mcnnMate before ShowDialog,
    ''' and a True flag from an earlier pick is cleared.
    ''' </summary>
    Private Sub mfrmMASTER_GET_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        mblnOutFlag = False
        lblCond1.Text = fnc条件(mblnInCond1_Flag, mstrInCond1_Name, mlngInCond1_From, mlngInCond1_To)
        lblCond2.Text = fnc条件(mblnInCond2_Flag, mstrInCond2_Name, mlngInCond2_From, mlngInCond2_To)
        ' The queries alias the code and name columns first and second, because sub選択 reads the
        ' chosen row by cell index 0 and 1.
        dgvList.DataSource = fnc一覧()
        dgvList.Focus()
    End Sub

    Private Function fnc条件(ByVal blnFlag As Boolean, ByVal strName As String, ByVal lngFrom As Long, ByVal lngTo As Long) As String
        ' An unset condition leaves its label blank; the flag only affects this text, not the
        ' query.
        If blnFlag = False Then Return ""
        ' For example, name "ブランド:", From 3 and To 7 give "ブランド: 3 ～ 7".
        Return strName & " " & lngFrom & " ～ " & lngTo
    End Function

    'マスタ別の一覧
    Protected Overridable Function fnc一覧() As DataTable
        ' Case 13 also filters on mintInMasterSub, and cases 291 and 30 use the From/To ranges as
        ' inclusive BETWEEN bounds whether or not the condition flags are set.
        Select Case mintInMaster
            Case 9
                Return fncSelect(mcnnMate, "SELECT cd AS コード, nm AS 名称 FROM maker WHERE kaisya = @p0 ORDER BY cd", mintInKaisya)
            Case 5
                Return fncSelect(mcnnMate, "SELECT cd AS コード, nm AS 名称 FROM bumon WHERE kaisya = @p0 ORDER BY cd", mintInKaisya)
            Case 13
                Return fncSelect(mcnnMate, "SELECT sub AS コード, nm AS 名称 FROM sname WHERE kaisya = @p0 AND main = @p1 ORDER BY sub", mintInKaisya, mintInMasterSub)
            Case 14
                Return fncSelect(mcnnMate, "SELECT cd AS コード, nm AS 名称 FROM tanto WHERE kaisya = @p0 ORDER BY cd", mintInKaisya)
            Case 28
                Return fncSelect(mcnnMate, "SELECT cd AS コード, nm AS 名称 FROM lbcnt WHERE kaisya = @p0 ORDER BY cd", mintInKaisya)
            Case 291
                Return fncSelect(mcnnMate, "SELECT meis AS コード, nm AS 名称 FROM kikak WHERE kaisya = @p0 AND bumon BETWEEN @p1 AND @p2 AND kikakcd BETWEEN @p3 AND @p4 AND meis > 0 ORDER BY meis", mintInKaisya, mlngInCond1_From, mlngInCond1_To, mlngInCond2_From, mlngInCond2_To)
            Case 30
                Return fncSelect(mcnnMate, "SELECT hinban AS コード, nm AS 名称 FROM hinban WHERE kaisya = @p0 AND maker BETWEEN @p1 AND @p2 ORDER BY hinban", mintInKaisya, mlngInCond1_From, mlngInCond1_To)
            Case Else
                ' An unknown master number gets a query that returns no rows but still has both
                ' columns, so the grid shows empty headers.
                Return fncSelect(mcnnMate, "SELECT '' AS コード, '' AS 名称 WHERE false")
        End Select
    End Function

    Protected Overridable Sub sub選択()
        ' With an empty list nothing is chosen and the dialog stays open.
        If dgvList.CurrentRow Is Nothing Then Exit Sub
        mstrOutCD = CStr(dgvList.CurrentRow.Cells(0).Value)
        ' Val reads the leading digits, so "0012" gives 12 and a code with no leading digits gives
        ' 0; mstrOutCD keeps the text as shown.
        mlngOutCD = CLng(Val(mstrOutCD))
        mstrOutNM = CStr(dgvList.CurrentRow.Cells(1).Value)
        ' The flag is set last, just before closing, so the caller sees True only with all three
        ' outputs filled.
        mblnOutFlag = True
        Me.Close()
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        ' Enter is caught here before any control handles it, so it picks the current row even
        ' when the cancel button has focus.
        If keyData = Keys.Enter Then
            Call sub選択()
            Return True
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    Private Sub dgvList_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvList.CellDoubleClick
        ' A double-click on the column header has row index -1 and is ignored.
        If e.RowIndex >= 0 Then Call sub選択()
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        Call sub選択()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        ' Closing here leaves mblnOutFlag False, which the caller reads as no choice; Esc reaches
        ' this too through CancelButton.
        Me.Close()
    End Sub
End Class
