' Item (department) master (bumon) of the shop system: an item's name and product-class kind.
Public Class mclsBUMON
    Public mcnnMate As Npgsql.NpgsqlConnection
    Public mobjcommDB As clsCommDB.mclsCommDB

    Public Structure BUMON
        Dim mintKAISYA As Integer
        Dim mintCD As Integer
        Dim mstrNM As String
        '品番区分の種別(その他名称のメイン)
        Dim mintHINKUBN As Integer
    End Structure

    ''' <summary>
    ''' Element 0 must exist and hold mintKAISYA and mintCD before fnc部門_get is called; only that
    ''' element is read and written.
    ''' </summary>
    Public mudtBUMON() As BUMON

    Public Function fnc部門_get() As Boolean
        Dim dt As DataTable = fncSelect(mcnnMate, "SELECT nm, hinkubn FROM bumon WHERE kaisya = @p0 AND cd = @p1", mudtBUMON(0).mintKAISYA, mudtBUMON(0).mintCD)
        ' Clears the name and kind first, so a missing row leaves "" and 0 rather than the
        ' previous department's values.
        mudtBUMON(0).mstrNM = ""
        mudtBUMON(0).mintHINKUBN = 0
        If dt.Rows.Count = 0 Then Return False
        mudtBUMON(0).mstrNM = CStr(dt.Rows(0)("nm"))
        mudtBUMON(0).mintHINKUBN = CInt(dt.Rows(0)("hinkubn"))
        Return True
    End Function
End Class
