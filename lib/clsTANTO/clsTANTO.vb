' Staff master (tanto) of the shop system: a staff member's name, password and level.
Public Class mclsTANTO
    Public mcnnMate As Npgsql.NpgsqlConnection
    Public mobjcommDB As clsCommDB.mclsCommDB

    Public mintKAISYA As Integer
    Public mlngCD As Long
    Public mstrTANTO_Name As String
    'パスワード; 0 は未設定
    Public mintPassWord As Integer
    Public mintLevel As Integer

    Public Function fncTANTO_Check() As Boolean
        ' Reads the name, password and level for the key set in mintKAISYA and mlngCD.
        Dim dt As DataTable = fncSelect(mcnnMate, "SELECT nm, password, level FROM tanto WHERE kaisya = @p0 AND cd = @p1", mintKAISYA, mlngCD)
        ' All three outputs are reset first, so a missing staff code yields "", 0 and 0 instead of
        ' the previous staff's values.
        mstrTANTO_Name = ""
        mintPassWord = 0
        mintLevel = 0
        If dt.Rows.Count = 0 Then Return False
        mstrTANTO_Name = CStr(dt.Rows(0)("nm"))
        mintPassWord = CInt(dt.Rows(0)("password"))
        mintLevel = CInt(dt.Rows(0)("level"))
        Return True
    End Function
End Class
