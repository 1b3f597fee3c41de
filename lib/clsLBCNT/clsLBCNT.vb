' Label master (lbcnt) of the shop system: looks up a label's name.
Public Class mclsLBCNT
    Public mcnnMate As Npgsql.NpgsqlConnection
    Public mobjcommDB As clsCommDB.mclsCommDB

    Public mintKaisya As Integer
    Public mintCd As Integer
    Public mstrLbcnt_Name As String

    Public Function fncLBCNT_NM() As Boolean
        Dim dt As DataTable = fncSelect(mcnnMate, "SELECT nm FROM lbcnt WHERE kaisya = @p0 AND cd = @p1", mintKaisya, mintCd)
        mstrLbcnt_Name = ""
        If dt.Rows.Count = 0 Then Return False
        mstrLbcnt_Name = CStr(dt.Rows(0)("nm"))
        Return True
    End Function
End Class
