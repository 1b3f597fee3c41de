' Item-number list dialog of the shop system: the master search listing the item numbers of the
' brands in condition 1, over a connection of its own; when mbln選択, the chosen row is handed
' back in mintOutMAKER and mstrOutHINBAN.
Public Class mFrmHINBAN_OUT
    Inherits frmMASTER_GET.mfrmMASTER_GET

    '呼び出し元: 0 出力(F9), 1 検索(F11)
    Public mintInMode As Integer
    Public mbln選択 As Boolean

    '選択結果
    Public mintOutMAKER As Integer
    Public mstrOutHINBAN As String

    Private mobjCommDB As New clsCommDB.mclsCommDB

    Public Sub New()
        Me.Text = "品番一覧"
    End Sub

    '呼び出し元とは別の接続で開く
    Protected Overrides Function fnc一覧() As DataTable
        mobjCommDB.mstrPATH = Application.StartupPath
        If mobjCommDB.pfc共通開始() = False OrElse mobjCommDB.pfcDBOpen() = False Then
            MsgBox("データベースに接続できませんでした。")
            Me.Close()
            Return Nothing
        End If
        Return fncSelect(mobjCommDB.mcnnMate, "SELECT maker AS ブランド, hinban AS 品番, nm AS 品番名 FROM hinban WHERE kaisya = @p0 AND maker BETWEEN @p1 AND @p2 ORDER BY maker, hinban", mintInKaisya, mlngInCond1_From, mlngInCond1_To)
    End Function

    Protected Overrides Sub sub選択()
        If mbln選択 = False OrElse dgvList.CurrentRow Is Nothing Then Exit Sub
        mintOutMAKER = CInt(dgvList.CurrentRow.Cells(0).Value)
        mstrOutHINBAN = CStr(dgvList.CurrentRow.Cells(1).Value)
        mblnOutFlag = True
        Me.Close()
    End Sub

    Private Sub mFrmHINBAN_OUT_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        If mobjCommDB.mcnnMate IsNot Nothing Then mobjCommDB.mcnnMate.Close()
    End Sub
End Class
