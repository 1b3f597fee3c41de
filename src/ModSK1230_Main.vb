' Startup module for the application. main prepares the shared database object, gives its
' connection and itself to each master helper object, copies the XML initial settings into
' module-level globals, and then shows the main form modally. These globals are shared state that
' the form can read and change while its dialog is open. The order matters: pfc共通開始 and pfcDBOpen
' must both succeed before the connection is handed out. After the form closes, three values are
' copied back into the settings object before psb共通終了 runs and the connection is closed.
Option Strict Off
Option Explicit On 

Module ModSK1230_Main
    Public gstrName As String = "WELVOLOR_MATE"
    Public gstrVER As String = ""
    Public gstrPGMID As String = "SK1230"

    ''' <summary>
    ''' Shared database and settings object. Its mcnnMate connection and the object itself are
    ''' handed to every helper below once main has opened the database.
    ''' </summary>
    Public gobjCommDB As New clsCommDB.mclsCommDB
    Public gobjMAKER As New clsMAKER.mclsMAKER
    Public gobjBUMON As New clsBUMON.mclsBUMON
    Public gobjKIKAK As New clsKIKAK.mclsKIKAK
    Public gobjTanto As New clsTANTO.mclsTANTO
    Public gobjSNAME As New clsSNAME.mclsSNAME
    Public gobjHINBAN As New clsHINBAN.mclsHINBAN
    Public gobjLBCNT As New clsLBCNT.mclsLBCNT
    Public gobjSyohn As New clsSYOHN.mclsSYOHN
    Public gobjPassWord As New cls共通.mFrmPassWord
    Public gfrmMs_Get As New frmMASTER_GET.mfrmMASTER_GET

    '社判と共用
    Public gobjAryList As System.Collections.ArrayList

    ''' <summary>
    ''' Each Ini global is loaded once in main from gobjCommDB.Xml初期設定. The values then stay in
    ''' effect for the whole run.
    ''' </summary>
    Public gintIni会社 As Integer
    Public gintIni店舗 As Integer
    Public gstrIni名称 As String
    Public gintIni端末 As Integer
    Public gstrIni端末名称 As String
    Public glngIni担当者 As Long
    Public gintIni複数起動 As Integer
    Public gstrIniオラクル As String

    Public gstrIniCSV_READ_PATH As String
    Public gstrIniCSV_READ_PATHLast As String
    Public gintIniCSV_READ_Last As Integer

    Public gstrIniCSV_WRITE_PATH As String
    Public gstrIniCSV_WRITE_PATHLast As String
    Public gintIniCSV_WRITE_Last As Integer

    Public gstrIniEXCEL_PATH As String
    Public gstrIniPDF_PATH As String
    Public gstrIniLOG_PATH As String
    Public gstrIniLOG As String

    Public gstrIniプリンター As String = ""

    Public gintIni端末Level As Integer
    Public gintIni担当Level As Integer
    Public gintIniメンテMode As Integer
    Public gblnIni実行chk As Boolean
    Public gintIniSuperPassWord As Integer
    Public gintIniPrintNo As Integer
    Public gintIni検索 As Integer
    Public gintIni処理店舗 As Integer

    Public gintIni週開始曜日 As Integer
    Public gintIni合計検証 As Integer '03.08.29
    Public gintIni下代表示 As Integer '03.11.20
    Public gstrAPL_PATH As String '09.02.25

    Public gintSTART_Date As Integer '09.04.21
    Public gintSTART_Time As Integer '09.04.21

    Public gintBrand As Integer
    Public gintLastWelvolor As Integer


    ''' <summary>
    ''' Record that combines a terminal number, a program id, a company, main and sub keys, two
    ''' names, a kana name and two Integer values.
    ''' </summary>
    Public Structure stcData
        Public gintTNMTNO As Integer
        Public gstrPGMID As String
        Public gintKAISYA As Integer
        Public gintMAIN As Integer
        Public glngSUB As Long
        Public gstrNM As String
        Public gstrNM2 As String      ' 商品サブ名称
        Public gdecVALUE1 As Integer
        Public gdecVALUE2 As Integer
        Public gstrKANA As String     '商品カナ   121207
    End Structure

    ''' <summary>
    ''' Foreground colours, one for each processing mode. Each pairs with the background colour and
    ''' caption string of the same suffix. Free mode, for example, uses black text on light grey
    ''' with an empty caption.
    ''' </summary>
    Public gcolFフリー As Drawing.Color = Drawing.Color.Black
    Public gcolF新規 As Drawing.Color = Drawing.Color.FromArgb(40, 255, 40)
    Public gcolF変更 As Drawing.Color = Drawing.Color.FromArgb(255, 130, 0)
    Public gcolF削除 As Drawing.Color = Drawing.Color.FromArgb(255, 0, 130)
    Public gcolF印字 As Drawing.Color = Drawing.Color.FromArgb(0, 130, 255)

    Public gcolBフリー As Drawing.Color = Drawing.Color.FromArgb(235, 235, 235)
    Public gcolB新規 As Drawing.Color = Drawing.Color.FromArgb(190, 255, 190)
    Public gcolB変更 As Drawing.Color = Drawing.Color.FromArgb(255, 255, 190)
    Public gcolB削除 As Drawing.Color = Drawing.Color.FromArgb(255, 190, 255)
    Public gcolB印字 As Drawing.Color = Drawing.Color.FromArgb(190, 255, 255)

    Public gstrフリー処理 As String = ""
    Public gstr新規処理 As String = "[ 新規処理 ]"
    Public gstr変更処理 As String = "[ 変更処理 ]"
    Public gstr削除処理 As String = "[ 削除処理 ]"
    Public gstr印字処理 As String = "[ 出力処理 ]"


    Public gintMaxRow As Integer

    ''' <summary>
    ''' Created empty at startup. No rows or columns are defined in this module.
    ''' </summary>
    Public gdtbSyohn As New System.Data.DataTable

    ''' <summary>
    ''' Windows Forms requires the single-threaded apartment on the thread that shows forms.
    ''' </summary>
    <STAThread()> _
    Public Sub main()
        gstrAPL_PATH = System.Windows.Forms.Application.StartupPath     '09.02.25

        ' The path must be set before pfc共通開始, which runs next.
        gobjCommDB.mstrPATH = gstrAPL_PATH                              '09.02.25
        ' If this fails, a message is shown and main ends before any connection or form exists.
        If gobjCommDB.pfc共通開始() = False Then
            MsgBox("プログラム開始できませんでした。強制終了します。")
            Exit Sub
        End If
        ' If the database cannot be opened, main exits before the connection is handed to any
        ' helper.
        If gobjCommDB.pfcDBOpen = False Then
            MsgBox("データベースに接続できませんでした。強制終了します。")
            Exit Sub
        End If

        ' Every helper shares this one connection object instead of opening its own. This step
        ' must follow a successful pfcDBOpen.
        gobjMAKER.mcnnMate = gobjCommDB.mcnnMate
        gobjBUMON.mcnnMate = gobjCommDB.mcnnMate
        gobjKIKAK.mcnnMate = gobjCommDB.mcnnMate
        gobjSNAME.mcnnMate = gobjCommDB.mcnnMate
        gobjTanto.mcnnMate = gobjCommDB.mcnnMate
        gobjHINBAN.mcnnMate = gobjCommDB.mcnnMate
        gobjLBCNT.mcnnMate = gobjCommDB.mcnnMate
        gobjSyohn.mcnnMate = gobjCommDB.mcnnMate
        gfrmMs_Get.mcnnMate = gobjCommDB.mcnnMate

        ' Each helper also gets a reference to the common object. gfrmMs_Get receives it through a
        ' member named mobjCmn.
        gobjMAKER.mobjcommDB = gobjCommDB
        gobjBUMON.mobjcommDB = gobjCommDB
        gobjKIKAK.mobjcommDB = gobjCommDB
        gobjTanto.mobjcommDB = gobjCommDB
        gobjSNAME.mobjcommDB = gobjCommDB
        gobjHINBAN.mobjcommDB = gobjCommDB
        gobjLBCNT.mobjcommDB = gobjCommDB
        gobjSyohn.mobjcommDB = gobjCommDB
        gfrmMs_Get.mobjCmn = gobjCommDB

        ' pfcGetSysdate fills mintSYSDATE and mintSYSDATE_Time, which are kept as the program's
        ' start date and time.
        gobjCommDB.pfcGetSysdate()
        gintSTART_Date = gobjCommDB.mintSYSDATE
        gintSTART_Time = gobjCommDB.mintSYSDATE_Time
        '初期設定取得
        With gobjCommDB
            gintIni会社 = .Xml初期設定.Xml会社
            gintIni店舗 = .Xml初期設定.Xml店舗
            gstrIni名称 = .Xml初期設定.Xml名称
            gintIni端末 = .Xml初期設定.Xml端末
            gstrIni端末名称 = .Xml初期設定.Xml端末名称
            glngIni担当者 = .Xml初期設定.Xml担当者
            gintIni複数起動 = .Xml初期設定.Xml複数起動
            gstrIniオラクル = .Xml初期設定.Xmlオラクル

            gstrIniCSV_READ_PATH = .Xml初期設定.XmlCSV_READ_PATH
            gstrIniCSV_READ_PATHLast = .Xml初期設定.XmlCSV_READ_PATHLast
            gintIniCSV_READ_Last = .Xml初期設定.XmlCSV_READ_Last

            gstrIniCSV_WRITE_PATH = .Xml初期設定.XmlCSV_WRITE_PATH
            gstrIniCSV_WRITE_PATHLast = .Xml初期設定.XmlCSV_WRITE_PATHLast
            gintIniCSV_WRITE_Last = .Xml初期設定.XmlCSV_WRITE_Last

            gstrIniEXCEL_PATH = .Xml初期設定.XmlEXCEL_PATH
            gstrIniPDF_PATH = .Xml初期設定.XmlPDF_PATH
            gstrIniLOG_PATH = .Xml初期設定.XmlLOG_PATH
            gstrIniLOG = .Xml初期設定.XmlLOG

            gintIni端末Level = .Xml初期設定.Xml端末Level
            gintIni担当Level = .Xml初期設定.Xml担当Level

            gintIniメンテMode = .Xml初期設定.XmlメンテMode
            gblnIni実行chk = .Xml初期設定.Xml実行チェック

            gintIniSuperPassWord = .Xml初期設定.XmlSuperPassWord
            gintIniPrintNo = .Xml初期設定.XmlPrintNo
            gintIni検索 = .Xml初期設定.Xml検索
            gintIni処理店舗 = .Xml初期設定.Xml処理店舗


            gintIni週開始曜日 = .Xml初期設定.Xml週開始曜日
            gstrIniプリンター = .Xml初期設定.Xmlプリンター
            gintIni合計検証 = .Xml初期設定.Xml合計検証
            gintIni下代表示 = .Xml初期設定.Xml下代表示
        End With


        'メインフォーム起動

        Dim frmMainForm As New mFrmSK1230
        ' ShowDialog blocks until the main form closes. Any global the form changes is visible to
        ' the code that follows.
        frmMainForm.ShowDialog()
        frmMainForm.Dispose()
        frmMainForm = Nothing


        ' Format pads the staff number to five digits, so 42 becomes "00042". The level is written
        ' as a single digit such as "3". Only these three settings are copied back.
        gobjCommDB.Xml初期設定.Xml担当者 = Format(glngIni担当者, "00000")
        gobjCommDB.Xml初期設定.Xml担当Level = Format(gintIni担当Level, "0")
        gobjCommDB.Xml初期設定.XmlCSV_WRITE_PATHLast = gstrIniCSV_WRITE_PATHLast

        ' The common shutdown runs while the connection is still open, and only then is the
        ' connection closed.
        gobjCommDB.psb共通終了()
        gobjCommDB.mcnnMate.Close()

        ' Dropping the module references lets the objects be collected once main returns.
        gobjCommDB = Nothing
        gobjMAKER = Nothing
        gobjBUMON = Nothing
        gobjKIKAK = Nothing
        gobjTanto = Nothing
        gobjSNAME = Nothing
        gobjHINBAN = Nothing
        gobjLBCNT = Nothing
        gfrmMs_Get = Nothing
    End Sub

End Module
