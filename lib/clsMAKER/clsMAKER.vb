' Brand master (maker) of the shop system: looks up a brand's name.
Public Class mclsMAKER
    Public mcnnMate As Npgsql.NpgsqlConnection
    Public mobjcommDB As clsCommDB.mclsCommDB

    Public mintKaisya As Integer
    Public mintCd As Integer
    Public mstrMaker_Name As String

    Public Function fncMaker_Check() As Boolean
        Dim dt As DataTable = fncSelect(mcnnMate, "SELECT nm FROM maker WHERE kaisya = @p0 AND cd = @p1", mintKaisya, mintCd)
        mstrMaker_Name = ""
        If dt.Rows.Count = 0 Then Return False
        mstrMaker_Name = CStr(dt.Rows(0)("nm"))
        Return True
    End Function
End Class
