' Other-names master (sname) of the shop system: main 3 holds the seasons, the main of an item's
' product-class kind holds its product classes.
Public Class mclsSNAME
    Public mcnnMate As Npgsql.NpgsqlConnection
    Public mobjcommDB As clsCommDB.mclsCommDB

    Public Structure SNAME
        Dim mintKAISYA As Integer
        Dim mintMAIN As Integer
        Dim mlngSUB As Long
        Dim mstrNM As String
    End Structure

    Public mudtSNAME() As SNAME

    Public Function fncその他名_get() As Boolean
        Dim dt As DataTable = fncSelect(mcnnMate, "SELECT nm FROM sname WHERE kaisya = @p0 AND main = @p1 AND sub = @p2", mudtSNAME(0).mintKAISYA, mudtSNAME(0).mintMAIN, mudtSNAME(0).mlngSUB)
        mudtSNAME(0).mstrNM = ""
        If dt.Rows.Count = 0 Then Return False
        mudtSNAME(0).mstrNM = CStr(dt.Rows(0)("nm"))
        Return True
    End Function
End Class
