' Spec master (kikak) of the shop system: the heading of an item's spec slot, or a detail's name.
Public Class mclsKIKAK
    Public mcnnMate As Npgsql.NpgsqlConnection
    Public mobjcommDB As clsCommDB.mclsCommDB

    Public mintKAISYA As Integer
    Public mintBUMON As Integer
    '規格の枠(1～6)
    Public mintKIKAKCD As Integer
    '明細コード; 0 は枠の見出し
    Public mintKIKAKMEIS As Integer
    Public mstrKIKAK_Name As String

    Public Function fncKIKAK_Check() As Boolean
        Dim dt As DataTable = fncSelect(mcnnMate, "SELECT nm FROM kikak WHERE kaisya = @p0 AND bumon = @p1 AND kikakcd = @p2 AND meis = @p3", mintKAISYA, mintBUMON, mintKIKAKCD, mintKIKAKMEIS)
        mstrKIKAK_Name = ""
        If dt.Rows.Count = 0 Then Return False
        mstrKIKAK_Name = CStr(dt.Rows(0)("nm"))
        Return True
    End Function
End Class
