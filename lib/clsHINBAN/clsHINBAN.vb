' Item-number master (hinban) of the shop system: read, check, insert, change and delete.
Public Class mclsHINBAN
    Public mcnnMate As Npgsql.NpgsqlConnection
    Public mobjcommDB As clsCommDB.mclsCommDB

    'キー
    Public mintKAISYA As Integer
    Public mintMAKER As Integer
    Public mstrHINBAN As String
    '更新情報: 端末・プログラムID・担当者
    Public mintTNMTNO As Integer
    Public mstrPGMID As String
    Public mlngTANTO As Long

    Public Structure HINBAN
        Dim mstrHINBAN_Nm As String
        Dim mintKISETU As Integer
        Dim mintITEM As Integer
        Dim mintKIKAKCD1 As Integer
        Dim mintKIKAKCD2 As Integer
        Dim mintKIKAKCD3 As Integer
        Dim mintKIKAKCD4 As Integer
        Dim mintKIKAKCD5 As Integer
        Dim mintKIKAKCD6 As Integer
        Dim mintHINKUBN1 As Integer
        Dim mintHINKUBN2 As Integer
        Dim mintLABELNO As Integer
        Dim mintITAK As Integer
        Dim mdecGENKA As Decimal
        Dim mdecPRES As Decimal
        Dim mdecUKIN As Decimal
    End Structure

    ''' <summary>
    ''' Only element 0 is ever read or written.
    ''' </summary>
    Public mudtHINBAN() As HINBAN = New HINBAN(0) {}

    ''' <summary>
    ''' The fields that the screen shows, numbered as its layout routines set them; only these are
    ''' written by fnc品番_変更.
    ''' </summary>
    Public mbln有効() As Boolean = New Boolean(50) {}

    '画面の項目番号と列
    Private ReadOnly mstr列() As String = {"nm", "kisetu", "item", "kikakcd1", "kikakcd2", "kikakcd3", "kikakcd4", "kikakcd5", "kikakcd6", "hinkubn1", "hinkubn2", "labelno", "ukin", "genka", "pres", "itak"}
    ''' <summary>
    ''' Screen item numbers start at 4, so item 4 is mstr列(0) "nm" and item 19 is mstr列(15) "itak";
    ''' mstr列 order must match the cases in fnc項目値.
    ''' </summary>
    Private Const 最初の項目 As Integer = 4

    Public Sub sub品番_Clear_All()
        mintKAISYA = 0
        mintMAKER = 0
        mstrHINBAN = ""
        mintTNMTNO = 0
        mstrPGMID = ""
        mlngTANTO = 0
        ' Recreating the array zeroes every field; the name is then set to "" because a new String
        ' field starts as Nothing. The mbln有効 flags are not reset here.
        mudtHINBAN = New HINBAN(0) {}
        mudtHINBAN(0).mstrHINBAN_Nm = ""
    End Sub

    Public Function Fnc品番_Get() As Boolean
        Dim dt As DataTable = fncSelect(mcnnMate, "SELECT * FROM hinban WHERE kaisya = @p0 AND maker = @p1 AND hinban = @p2", mintKAISYA, mintMAKER, mstrHINBAN)
        If dt.Rows.Count = 0 Then Return False
        With dt.Rows(0)
            mudtHINBAN(0).mstrHINBAN_Nm = CStr(.Item("nm"))
            mudtHINBAN(0).mintKISETU = CInt(.Item("kisetu"))
            mudtHINBAN(0).mintITEM = CInt(.Item("item"))
            mudtHINBAN(0).mintKIKAKCD1 = CInt(.Item("kikakcd1"))
            mudtHINBAN(0).mintKIKAKCD2 = CInt(.Item("kikakcd2"))
            mudtHINBAN(0).mintKIKAKCD3 = CInt(.Item("kikakcd3"))
            mudtHINBAN(0).mintKIKAKCD4 = CInt(.Item("kikakcd4"))
            mudtHINBAN(0).mintKIKAKCD5 = CInt(.Item("kikakcd5"))
            mudtHINBAN(0).mintKIKAKCD6 = CInt(.Item("kikakcd6"))
            mudtHINBAN(0).mintHINKUBN1 = CInt(.Item("hinkubn1"))
            mudtHINBAN(0).mintHINKUBN2 = CInt(.Item("hinkubn2"))
            mudtHINBAN(0).mintLABELNO = CInt(.Item("labelno"))
            mudtHINBAN(0).mintITAK = CInt(.Item("itak"))
            mudtHINBAN(0).mdecGENKA = CDec(.Item("genka"))
            mudtHINBAN(0).mdecPRES = CDec(.Item("pres"))
            mudtHINBAN(0).mdecUKIN = CDec(.Item("ukin"))
        End With
        Return True
    End Function

    Public Function Fnc品番_Check() As Boolean
        ' Tests existence only; no fields are loaded.
        Return fncSelect(mcnnMate, "SELECT 1 FROM hinban WHERE kaisya = @p0 AND maker = @p1 AND hinban = @p2", mintKAISYA, mintMAKER, mstrHINBAN).Rows.Count > 0
    End Function

    Public Function fnc品番_新規() As Boolean
        Return fnc書込(True)
    End Function

    Public Function fnc品番_変更() As Boolean
        Return fnc書込(False)
    End Function

    ''' <summary>
    ''' Inserts row 0 (every field) or updates it (the fields whose mbln有効 flag is set), with the
    ''' audit fields and the database server's date and time.
    ''' </summary>
    Private Function fnc書込(ByVal bln新規 As Boolean) As Boolean
        Try
            ' Refreshes the server date and time first, so the stamps come from the database clock
            ' rather than the terminal's.
            mobjcommDB.pfcGetSysdate()
            ' Parameter positions are fixed: @p0 to @p2 hold the key, @p3 to @p5 the audit fields,
            ' @p6 the date and @p7 the time; field values follow from @p8.
            Dim lstValue As New List(Of Object) From {mintKAISYA, mintMAKER, mstrHINBAN, mintTNMTNO, mstrPGMID, mlngTANTO, mobjcommDB.mintSYSDATE, mobjcommDB.mintSYSDATE_Time}
            Dim lstCol As New List(Of String) From {"tnmtno", "pgmid", "tanto", "upddate", "updtime"}
            Dim lstPrm As New List(Of String) From {"@p3", "@p4", "@p5", "@p6", "@p7"}
            If bln新規 Then
                lstCol.AddRange({"kaisya", "maker", "hinban", "insdate", "instime"})
                ' The insert adds the key columns, which the update uses only in its WHERE, and
                ' reuses @p6 and @p7 so insdate/instime equal upddate/updtime.
                lstPrm.AddRange({"@p0", "@p1", "@p2", "@p6", "@p7"})
            End If
            ' Example update with only mbln有効(5) and (17) set: this adds "kisetu = @p8" and "genka
            ' = @p9".
            For intIndex As Integer = 最初の項目 To 最初の項目 + mstr列.Length - 1
                If bln新規 OrElse mbln有効(intIndex) Then
                    lstCol.Add(mstr列(intIndex - 最初の項目))
                    ' The name is taken from lstValue.Count before the Add, so it equals the index
                    ' the value will get in the array.
                    lstPrm.Add("@p" & lstValue.Count)
                    lstValue.Add(fnc項目値(intIndex))
                End If
            Next
            Dim strSQL As String
            If bln新規 Then
                strSQL = "INSERT INTO hinban (" & String.Join(", ", lstCol) & ") VALUES (" & String.Join(", ", lstPrm) & ")"
            Else
                ' Columns and placeholders are paired by position; both lists grow together, so
                ' index i always matches.
                strSQL = "UPDATE hinban SET " & String.Join(", ", lstCol.Select(Function(strCol, i) strCol & " = " & lstPrm(i))) & " WHERE kaisya = @p0 AND maker = @p1 AND hinban = @p2"
            End If
            ' True only when exactly one row is touched: an update whose key is missing returns 0
            ' and gives False, and any exception also gives False.
            Return fncExecute(mcnnMate, strSQL, lstValue.ToArray) = 1
        Catch ex As System.Exception
            Return False
        End Try
    End Function

    Public Function fnc品番_削除() As Boolean
        Try
            ' Same rule as the write: exactly one row deleted, otherwise False.
            Return fncExecute(mcnnMate, "DELETE FROM hinban WHERE kaisya = @p0 AND maker = @p1 AND hinban = @p2", mintKAISYA, mintMAKER, mstrHINBAN) = 1
        Catch ex As System.Exception
            Return False
        End Try
    End Function

    '画面の項目番号(4～19)の値
    Private Function fnc項目値(ByVal intIndex As Integer) As Object
        With mudtHINBAN(0)
            Select Case intIndex
                Case 4 : Return .mstrHINBAN_Nm
                Case 5 : Return .mintKISETU
                Case 6 : Return .mintITEM
                Case 7 : Return .mintKIKAKCD1
                Case 8 : Return .mintKIKAKCD2
                Case 9 : Return .mintKIKAKCD3
                Case 10 : Return .mintKIKAKCD4
                Case 11 : Return .mintKIKAKCD5
                Case 12 : Return .mintKIKAKCD6
                Case 13 : Return .mintHINKUBN1
                Case 14 : Return .mintHINKUBN2
                Case 15 : Return .mintLABELNO
                Case 16 : Return .mdecUKIN
                Case 17 : Return .mdecGENKA
                Case 18 : Return .mdecPRES
                ' Item 19 is itak; Case Else would also catch any other index, but the loop passes
                ' only 4 to 19.
                Case Else : Return .mintITAK
            End Select
        End With
    End Function
End Class
