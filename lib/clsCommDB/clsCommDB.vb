' Common object of the shop system: the terminal settings (INI\初期設定.xml), the database
' connection, the server date and the message master.
Imports System.Xml.Serialization
Imports Npgsql

Public Module clsCommDB
    '画面定義の区切り文字
    Public Const cstrカンマ As String = ","

    ''' <summary>
    ''' Runs a SELECT with its values bound as @p0, @p1, ... and returns the rows.
    ''' </summary>
    Public Function fncSelect(ByVal cnn As NpgsqlConnection, ByVal strSQL As String, ByVal ParamArray objValue() As Object) As DataTable
        Dim dt As New DataTable
        Using cmd As NpgsqlCommand = fncCommand(cnn, strSQL, objValue)
            Using rd As NpgsqlDataReader = cmd.ExecuteReader()
                dt.Load(rd)
            End Using
        End Using
        Return dt
    End Function

    ''' <summary>
    ''' Runs an INSERT, UPDATE or DELETE with its values bound as @p0, @p1, ... and returns the
    ''' number of rows it touched.
    ''' </summary>
    Public Function fncExecute(ByVal cnn As NpgsqlConnection, ByVal strSQL As String, ByVal ParamArray objValue() As Object) As Integer
        Using cmd As NpgsqlCommand = fncCommand(cnn, strSQL, objValue)
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    Private Function fncCommand(ByVal cnn As NpgsqlConnection, ByVal strSQL As String, ByVal objValue() As Object) As NpgsqlCommand
        Dim cmd As New NpgsqlCommand(strSQL, cnn)
        For intCnt As Integer = 0 To objValue.Length - 1
            cmd.Parameters.AddWithValue("p" & intCnt, objValue(intCnt))
        Next
        Return cmd
    End Function
End Module

'初期設定ファイルの内容
Public Structure XmlData
    Public Xml会社 As String
    Public Xml店舗 As String
    Public Xml名称 As String
    Public Xml端末 As String
    Public Xml端末名称 As String
    Public Xml担当者 As String
    Public Xml複数起動 As String
    Public Xmlオラクル As String
    Public XmlCSV_READ_PATH As String
    Public XmlCSV_READ_PATHLast As String
    Public XmlCSV_READ_Last As String
    Public XmlCSV_WRITE_PATH As String
    Public XmlCSV_WRITE_PATHLast As String
    Public XmlCSV_WRITE_Last As String
    Public XmlEXCEL_PATH As String
    Public XmlPDF_PATH As String
    Public XmlLOG_PATH As String
    Public XmlLOG As String
    Public Xml端末Level As String
    Public Xml担当Level As String
    Public XmlメンテMode As String
    Public Xml実行チェック As String
    Public XmlSuperPassWord As String
    Public XmlPrintNo As String
    Public Xml検索 As String
    Public Xml処理店舗 As String
    Public Xml週開始曜日 As String
    Public Xmlプリンター As String
    Public Xml合計検証 As String
    Public Xml下代表示 As String
End Structure

Public Class mclsCommDB
    'アプリケーションのフォルダ
    Public mstrPATH As String
    Public Xml初期設定 As XmlData
    Public mcnnMate As NpgsqlConnection

    'サーバー日付(yyyymmdd)・時刻(hhmmss)
    Public mintSYSDATE As Integer
    Public mintSYSDATE_Time As Integer

    'メッセージマスタの文言
    Public mstrMsg_1 As String

    Private ReadOnly serializer As New XmlSerializer(GetType(XmlData))
    Private ReadOnly Shift_JIS As System.Text.Encoding = System.Text.Encoding.GetEncoding("Shift_JIS")

    Private ReadOnly Property mstr初期設定_File() As String
        Get
            Return mstrPATH & "\INI\初期設定.xml"
        End Get
    End Property

    ''' <summary>
    ''' Reads the terminal settings; False when the file is missing or cannot be read.
    ''' </summary>
    Public Function pfc共通開始() As Boolean
        Try
            Using sr As New System.IO.StreamReader(mstr初期設定_File, Shift_JIS)
                Xml初期設定 = DirectCast(serializer.Deserialize(sr), XmlData)
            End Using
            Return True
        Catch ex As System.Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Opens the connection named in Xmlオラクル; False when the server cannot be reached.
    ''' </summary>
    Public Function pfcDBOpen() As Boolean
        Try
            mcnnMate = New NpgsqlConnection(Xml初期設定.Xmlオラクル)
            mcnnMate.Open()
            Return True
        Catch ex As System.Exception
            Return False
        End Try
    End Function

    Public Sub pfcGetSysdate()
        Dim dt As DataTable = fncSelect(mcnnMate, "SELECT CAST(to_char(now(), 'YYYYMMDD') AS integer) AS ymd, CAST(to_char(now(), 'HH24MISS') AS integer) AS hms")
        mintSYSDATE = CInt(dt.Rows(0)("ymd"))
        mintSYSDATE_Time = CInt(dt.Rows(0)("hms"))
    End Sub

    ''' <summary>
    ''' Writes the settings back to the file they came from, in the same encoding.
    ''' </summary>
    Public Sub psb共通終了()
        Using sw As New System.IO.StreamWriter(mstr初期設定_File, False, Shift_JIS)
            serializer.Serialize(sw, Xml初期設定)
        End Using
    End Sub

    Public Function FncGET_MSG(ByVal intMain As Integer, ByVal intSub As Integer) As Boolean
        Dim dt As DataTable = fncSelect(mcnnMate, "SELECT msg1 FROM msg WHERE main = @p0 AND sub = @p1", intMain, intSub)
        If dt.Rows.Count = 0 Then Return False
        mstrMsg_1 = CStr(dt.Rows(0)("msg1"))
        Return True
    End Function
End Class
