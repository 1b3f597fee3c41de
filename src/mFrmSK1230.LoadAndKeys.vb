' Drives the mFrmSK1230 form. On first show it fills three parallel control arrays indexed by
' field slot and wires focus and mouse handlers onto slots 2 to 14. It then builds the header and
' function-key panels, loads per-slot field definitions from an XML file into mudt項目Data, and sets
' the starting mode and focus. After that, subTextBox_GotFocus records the focused slot in
' mintBoxNo, and subTextBox_Leave calls subInputText to look up names for that slot. Function keys
' arrive through the panel's cntFkey_Down event and are dispatched in CntFP_cntFkey_Down, while
' the Fkey flags are handed to the panel by subFkey_Function.
Option Strict Off
Option Explicit On
Imports System
Imports System.Xml.Serialization

Partial Public Class mFrmSK1230
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cleared together with txtGenka, txtPres and txtUkin in sub画面りセット; it is not in the slot
    ''' arrays, so the handlers wired in Frm_Shown do not reach it.
    ''' </summary>
    Private WithEvents txtItak As NnsTextBox.NnsTextBox

#Region " 画面ロード "

    ''' <summary>
    ''' The order of the calls at the end matters: sub処理区分画面設定 applies フリー first, sub画面初期化 may then
    ''' replace it with the ini mode, and only after that are the XML definitions read, followed by
    ''' sub画面項目セット処理.
    ''' </summary>
    Private Sub Frm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        '画面本体初期化

        'Version
        gstrVER = "Ver " & Me.ProductVersion
        'ポジション保持用コントロール配列

        '*************************************************************************
        '** コントロール配列セット
        '*************************************************************************
        cntTextBox(1) = Nothing
        ' Index n here matches slot n of mudt項目Data, cntlbl and cntTextBox2. The loop below
        ' attaches handlers to every slot from 2 to 14, so each of those slots must hold a text
        ' box.
        cntTextBox(2) = txtMAKER
        cntTextBox(3) = txtHINBAN
        cntTextBox(4) = txtNM
        cntTextBox(5) = txtKISETU
        cntTextBox(6) = txtITEM
        cntTextBox(7) = txtKIKAKCD1
        cntTextBox(8) = txtKIKAKCD2
        cntTextBox(9) = txtKIKAKCD3
        cntTextBox(10) = txtKIKAKCD4
        cntTextBox(11) = txtKIKAKCD5
        cntTextBox(12) = txtKIKAKCD6
        cntTextBox(13) = txtHINKUBN
        cntTextBox(14) = txtLABELNO

        '品番名等の配列
        cntlbl(2) = lblMaker
        ' Slots 3 and 4 have no label and no name box, just as slot 1 has none, so any loop over
        ' cntlbl or cntTextBox2 must skip them; sub画面クリア does this by handling slot 2 on its own
        ' and then looping from 5.
        cntlbl(3) = Nothing
        cntlbl(4) = Nothing
        cntlbl(5) = lblKISETU
        cntlbl(6) = lblITEM
        cntlbl(7) = lblKIKAKCD1
        cntlbl(8) = lblKIKAKCD2
        cntlbl(9) = lblKIKAKCD3
        cntlbl(10) = lblKIKAKCD4
        cntlbl(11) = lblKIKAKCD5
        cntlbl(12) = lblKIKAKCD6
        cntlbl(13) = lblHINKUBN
        cntlbl(14) = lblLABELNO

        '品番名等の配列
        cntTextBox2(1) = Nothing
        cntTextBox2(2) = txtMAKER_NM
        cntTextBox2(3) = Nothing
        cntTextBox2(4) = Nothing
        cntTextBox2(5) = txtKISETU_NM
        cntTextBox2(6) = txtITEM_NM
        cntTextBox2(7) = txtKIKAKCD1_NM
        cntTextBox2(8) = txtKIKAKCD2_NM
        cntTextBox2(9) = txtKIKAKCD3_NM
        cntTextBox2(10) = txtKIKAKCD4_NM
        cntTextBox2(11) = txtKIKAKCD5_NM
        cntTextBox2(12) = txtKIKAKCD6_NM
        cntTextBox2(13) = txtHINKUBN_NM
        cntTextBox2(14) = txtLABELNO_NM

        ' Each handler reads the sender's Tag as its slot, and subInputText indexes cntTextBox
        ' with that slot, so the Tag on each box must equal the index it is stored under here.
        For intWk As Integer = 2 To 14
            AddHandler cntTextBox(intWk).Leave, AddressOf subTextBox_Leave
            AddHandler cntTextBox(intWk).GotFocus, AddressOf subTextBox_GotFocus
            AddHandler cntTextBox(intWk).MouseClick, AddressOf subTextBox_MouseClick
            AddHandler cntTextBox(intWk).MouseDoubleClick, AddressOf subTextBox_MouseDoubleClick
        Next

        '画面本体初期化サブルーチン

        '*************************************************************************
        '** ヘッダーパネル表示
        '*************************************************************************
        '初期化
        Call CntHP.mcntHP_Init()
        '*************************************************************************
        '** Ｆキーパネル表示
        '*************************************************************************
        '初期化
        Call CntFP.mcntFP_Init()
        '画面タイトル
        Me.Text = " SK1230　品番マスタメンテナンス"
        'ヘッダータイトルセット
        With CntHP
            ' The captions in slots 3, 5 and 7 are each followed by the matching ini value. Slot 8
            ' is written again further down, and subTANTO_OK fills slot 9.
            .mcntHP_NAME(0) = " test "
            .mcntHP_NAME(1) = gstrName
            .mcntHP_NAME(2) = gstrVER
            .mcntHP_NAME(3) = "店舗番号:"
            .mcntHP_NAME(4) = gintIni店舗
            .mcntHP_NAME(5) = "端末番号:"
            .mcntHP_NAME(6) = gintIni端末
            .mcntHP_NAME(7) = "担当者:"
            .mcntHP_NAME(8) = glngIni担当者
            'ヘッダー表示
            .mcntHP_Disp()
        End With
        With CntFP
            ' Slot 0 is switched on alongside the named keys, and each named key gets a flag, a
            ' key label, a caption and two colours. F中止, F検索 and F実行 start disabled, but sub画面初期化
            ' re-enables F中止 and F検索 and keeps F実行 off.
            .mcntFPintF_FUNC(0) = True
            .mcntFPintF_FUNC(F終了) = True
            .mcntFPstrL_NAME(F終了) = "F1"
            .mcntFPstrB_NAME(F終了) = "終了"
            .mcntFPcolBColor(F終了) = System.Drawing.Color.LightCoral
            .mcntFPcolFColor(F終了) = System.Drawing.Color.Black
            .mcntFPintF_FUNC(F中止) = False
            .mcntFPstrL_NAME(F中止) = "F3"
            .mcntFPstrB_NAME(F中止) = "中止"
            .mcntFPcolBColor(F中止) = System.Drawing.Color.LightPink
            .mcntFPcolFColor(F中止) = System.Drawing.Color.Red
            .mcntFPintF_FUNC(Fフリー) = True
            .mcntFPstrL_NAME(Fフリー) = "F5"
            .mcntFPstrB_NAME(Fフリー) = "フリー"
            .mcntFPcolBColor(Fフリー) = gcolBフリー
            .mcntFPcolFColor(Fフリー) = gcolFフリー
            .mcntFPintF_FUNC(F新規) = True
            .mcntFPstrL_NAME(F新規) = "F6"
            .mcntFPstrB_NAME(F新規) = "新規"
            .mcntFPcolBColor(F新規) = gcolB新規
            .mcntFPcolFColor(F新規) = gcolF新規
            .mcntFPintF_FUNC(F変更) = True
            .mcntFPstrL_NAME(F変更) = "F7"
            .mcntFPstrB_NAME(F変更) = "変更"
            .mcntFPcolBColor(F変更) = gcolB変更
            .mcntFPcolFColor(F変更) = gcolF変更
            .mcntFPintF_FUNC(F削除) = True
            .mcntFPstrL_NAME(F削除) = "F8"
            .mcntFPstrB_NAME(F削除) = "削除"
            .mcntFPcolBColor(F削除) = gcolB削除
            .mcntFPcolFColor(F削除) = gcolF削除
            .mcntFPintF_FUNC(F出力) = True
            .mcntFPstrL_NAME(F出力) = "F9"
            .mcntFPstrB_NAME(F出力) = "出力"
            .mcntFPcolBColor(F出力) = gcolB印字
            .mcntFPcolFColor(F出力) = gcolF印字
            .mcntFPintF_FUNC(F検索) = False
            .mcntFPstrL_NAME(F検索) = "F11"
            .mcntFPstrB_NAME(F検索) = "検索"
            .mcntFPcolBColor(F検索) = System.Drawing.Color.LightGray
            .mcntFPcolFColor(F検索) = System.Drawing.Color.Black
            .mcntFPintF_FUNC(F実行) = False
            .mcntFPstrL_NAME(F実行) = "F12"
            .mcntFPstrB_NAME(F実行) = "実行"
            .mcntFPcolBColor(F実行) = System.Drawing.Color.WhiteSmoke
            .mcntFPcolFColor(F実行) = System.Drawing.Color.DarkGreen
            .mcntFPintF_FUNC(F担当) = True
            ' F担当 and F設定 reuse the F1 and F5 labels with a trailing space; Frm_KeyDown shows the
            ' panel in display mode 2 while Shift is held, and mode 1 otherwise.
            .mcntFPstrL_NAME(F担当) = "F1 "
            .mcntFPstrB_NAME(F担当) = "担当者"
            .mcntFPcolBColor(F担当) = System.Drawing.Color.LightGray
            .mcntFPcolFColor(F担当) = System.Drawing.Color.Black
            .mcntFPintF_FUNC(F設定) = True
            .mcntFPstrL_NAME(F設定) = "F5 "
            .mcntFPstrB_NAME(F設定) = "設定"
            .mcntFPcolBColor(F設定) = System.Drawing.Color.LightGray
            .mcntFPcolFColor(F設定) = System.Drawing.Color.Black
        End With
        '**ファンクションキーの状態を配列にセット
        Fkey = CntFP.mcntFPintF_FUNC
        'Fキーパネル表示
        CntFP.cntsubFP_Disp(1)

        '**処理区分
        mint処理区分 = フリー
        ' フリー gives the form colours and a mode label even when sub画面初期化 keeps the mode; that call
        ' replaces it only when gintIniメンテMode is below 3.
        Call sub処理区分画面設定()

        Call sub画面初期化()

        ' A read failure shows a message box and leaves unfilled slots as they were, and the rest
        ' of this method still runs.
        Call subXml_画面定義_Read()

        Call sub画面項目セット処理()

        mblnChk_Cancel = False

        ' Header slot 8 is written again from the same global, and sub担当者変更 runs with True before
        ' the header is redrawn.
        CntHP.mcntHP_NAME(8) = glngIni担当者
        Call sub担当者変更(glngIni担当者, True)

        ' Presetting mconCONTROL and mintBoxNo to the brand box, slot 2, lets subInputText and
        ' sub検索ボタン act on it before any GotFocus event has fired.
        mconCONTROL = txtMAKER
        mintBoxNo = 2

        Call CntHP.mcntHP_Disp()
        txtMAKER.Enabled = True
        txtHINBAN.Enabled = True

        'フォームの初期フォーカスを設定

        txtMAKER.Focus()

    End Sub
#End Region
#Region "コントロールバー関数"
    ''' <summary>
    ''' Applies an accepted staff code: the code goes to header slot 8, the name from gobjTanto to
    ''' slot 9, and the globals take the code and its level. Focus returns to txtMAKER when it is
    ''' enabled, otherwise to the next tab-stop control after it, and sub画面項目セット処理 runs last.
    ''' </summary>
    Private Sub subTANTO_OK(ByVal lngTanto As Long)

        CntHP.mcntHP_NAME(8) = CStr(lngTanto)
        CntHP.mcntHP_NAME(9) = gobjTanto.mstrTANTO_Name
        glngIni担当者 = lngTanto
        gintIni担当Level = gobjTanto.mintLevel

        mblnERR_On = False

        If txtMAKER.Enabled = True Then
            txtMAKER.Focus()
        Else
            Call Me.SelectNextControl(txtMAKER, True, True, True, True)
        End If

        Call sub画面項目セット処理()

    End Sub
#End Region
#Region "ファンクションキー関数"
    ''' <summary>
    ''' Hands the Fkey flags to the panel and redraws it in display mode 1; setting Fkey entries by
    ''' themselves does not repaint anything, so call this after changing them.
    ''' </summary>
    Private Sub subFkey_Function()     '及び、他クラス ファンクションキー制御

        CntFP.mcntFPintF_FUNC = Fkey
        Call CntFP.cntsubFP_Disp(1)

    End Sub
#End Region
#Region "コントロールフォーカス取得関数"
    ''' <summary>
    ''' Tag becomes the slot index. Under Option Strict Off a box without a Tag yields 0, which
    ''' shows no help text but sets mintBoxNo to 0, so subInputText then does nothing.
    ''' </summary>
    Private Sub subTextBox_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim intWk As Integer
        Dim tbox As NnsTextBox.NnsTextBox

        tbox = sender
        intWk = tbox.Tag

        If intWk <> 0 Then

            lblMemo1.Text = mudt項目Data(intWk).mstrMemo1    '説明表示

        End If

        mintBoxNo = intWk

    End Sub
#End Region
#Region "コントロールフォーカス離脱関数"
    ''' <summary>
    ''' Clears the help text, remembers the active control, then lets subInputText handle whichever
    ''' slot mintBoxNo holds at this point.
    ''' </summary>
    Private Sub subTextBox_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs)

        lblMemo1.Text = ""          '説明初期化

        mconCONTROL = Me.ActiveControl

        Call subInputText()
    End Sub
#End Region

#Region " 初期値取得 "

    ''' <summary>
    ''' The reader is created outside Try, so a missing file raises out of this method instead of
    ''' reaching the message box. Errors from deserializing or from any slot conversion are caught
    ''' and shown once, and slots after the failing one keep their earlier contents.
    ''' </summary>
    Private Sub subXml_画面定義_Read()
        Dim sr As System.IO.StreamReader

        mstrXml画面定義_File = gstrAPL_PATH & mstr画面定義_File

        sr = New System.IO.StreamReader(mstrXml画面定義_File, Shift_JIS)

        Try
            mXml画面定義 = DirectCast(serializer.Deserialize(sr), XmlData)
            sr.Close()

            'xml画面定義 ---> 項目Data
            Call subXml_to_項目Data()

        Catch ex As System.Exception
            MsgBox("Xmlファイルは読めません")
            sr.Close()
            Exit Sub
        End Try


    End Sub
    ''' <summary>
    ''' Each XML field maps to a fixed slot: XmlTITLE to 1, XmlMAKER to 2, XmlHIN to 3, and XmlHIN4
    ''' through XmlHIN18 to slots 4 through 18, so each suffix equals its slot. Slot 0 gets only
    ''' mintHome 14, which makes Home on a control with Tag 0 call subHome_Key_Down(14), as F担当
    ''' does.
    ''' </summary>
    Private Sub subXml_to_項目Data()

        Dim intCnt As Integer
        Dim strData() As String

        strData = Nothing
        '品番
        mudt項目Data(0).mintHome = 14

        intCnt = 1
        strData = Split(mXml画面定義.XmlTITLE, cstrカンマ)        'FromTo
        '各項目定義変換処理
        Call sub各項目定義変換処理(strData, intCnt)

        intCnt = intCnt + 1
        strData = Split(mXml画面定義.XmlMAKER, cstrカンマ)        'FromTo
        '各項目定義変換処理
        Call sub各項目定義変換処理(strData, intCnt)

        intCnt = intCnt + 1
        strData = Split(mXml画面定義.XmlHIN, cstrカンマ)        'FromTo
        '各項目定義変換処理
        Call sub各項目定義変換処理(strData, intCnt)

        intCnt = intCnt + 1
        strData = Split(mXml画面定義.XmlHIN4, cstrカンマ)        'FromTo
        '各項目定義変換処理
        Call sub各項目定義変換処理(strData, intCnt)

        intCnt = intCnt + 1
        strData = Split(mXml画面定義.XmlHIN5, cstrカンマ)        'FromTo
        '各項目定義変換処理
        Call sub各項目定義変換処理(strData, intCnt)

        intCnt = intCnt + 1
        strData = Split(mXml画面定義.XmlHIN6, cstrカンマ)        'FromTo
        '各項目定義変換処理
        Call sub各項目定義変換処理(strData, intCnt)

        intCnt = intCnt + 1
        strData = Split(mXml画面定義.XmlHIN7, cstrカンマ)        'FromTo
        '各項目定義変換処理
        Call sub各項目定義変換処理(strData, intCnt)

        intCnt = intCnt + 1
        strData = Split(mXml画面定義.XmlHIN8, cstrカンマ)        'FromTo
        '各項目定義変換処理
        Call sub各項目定義変換処理(strData, intCnt)

        intCnt = intCnt + 1
        strData = Split(mXml画面定義.XmlHIN9, cstrカンマ)        'FromTo
        '各項目定義変換処理
        Call sub各項目定義変換処理(strData, intCnt)

        intCnt = intCnt + 1
        strData = Split(mXml画面定義.XmlHIN10, cstrカンマ)        'FromTo
        '各項目定義変換処理
        Call sub各項目定義変換処理(strData, intCnt)

        intCnt = intCnt + 1
        strData = Split(mXml画面定義.XmlHIN11, cstrカンマ)        'FromTo
        '各項目定義変換処理
        Call sub各項目定義変換処理(strData, intCnt)

        intCnt = intCnt + 1
        strData = Split(mXml画面定義.XmlHIN12, cstrカンマ)        'FromTo
        '各項目定義変換処理
        Call sub各項目定義変換処理(strData, intCnt)

        intCnt = intCnt + 1
        strData = Split(mXml画面定義.XmlHIN13, cstrカンマ)        'FromTo
        '各項目定義変換処理
        Call sub各項目定義変換処理(strData, intCnt)

        intCnt = intCnt + 1
        strData = Split(mXml画面定義.XmlHIN14, cstrカンマ)        'FromTo
        '各項目定義変換処理
        Call sub各項目定義変換処理(strData, intCnt)

        intCnt = intCnt + 1
        strData = Split(mXml画面定義.XmlHIN15, cstrカンマ)        'FromTo
        '各項目定義変換処理
        Call sub各項目定義変換処理(strData, intCnt)

        intCnt = intCnt + 1
        strData = Split(mXml画面定義.XmlHIN16, cstrカンマ)        'FromTo
        '各項目定義変換処理
        Call sub各項目定義変換処理(strData, intCnt)

        intCnt = intCnt + 1
        strData = Split(mXml画面定義.XmlHIN17, cstrカンマ)        'FromTo
        '各項目定義変換処理
        Call sub各項目定義変換処理(strData, intCnt)

        intCnt = intCnt + 1
        strData = Split(mXml画面定義.XmlHIN18, cstrカンマ)        'FromTo
        '各項目定義変換処理
        Call sub各項目定義変換処理(strData, intCnt)

        ' The three optional fields take the next free slot only when present, so their slots
        ' shift: with XmlCOLOR empty and XmlTEIKA set, XmlTEIKA lands in 19, and with both set it
        ' lands in 20. VB string equality treats Nothing and an empty string alike, so either one
        ' skips the field.
        If mXml画面定義.XmlCOLOR = vbNullString Then
        Else
            intCnt = intCnt + 1
            strData = Split(mXml画面定義.XmlCOLOR, cstrカンマ)        'FromTo
            '各項目定義変換処理
            Call sub各項目定義変換処理(strData, intCnt)
        End If

        If mXml画面定義.XmlTEIKA = vbNullString Then
        Else
            intCnt = intCnt + 1
            strData = Split(mXml画面定義.XmlTEIKA, cstrカンマ)        'FromTo
            '各項目定義変換処理
            Call sub各項目定義変換処理(strData, intCnt)
        End If
        If mXml画面定義.XmlSIZEPAT = vbNullString Then
        Else
            intCnt = intCnt + 1
            strData = Split(mXml画面定義.XmlSIZEPAT, cstrカンマ)        'FromTo
            '各項目定義変換処理
            Call sub各項目定義変換処理(strData, intCnt)
        End If
    End Sub

    ''' <summary>
    ''' Fields are positional: fields 0, 11, 12 and 13 stay text, and fields 1 to 10 go through
    ''' CInt. A line with fewer than 14 fields raises an index error, and a non-numeric field raises
    ''' a cast error; the caller catches both. Fields past 13 are ignored. For example, a line whose
    ''' field 2 is 7 sets mintTag to 7 for that slot.
    ''' </summary>
    Private Sub sub各項目定義変換処理(ByVal strData() As String, ByVal intIndex As Integer)
        mudt項目Data(intIndex).mstrName = strData(0)
        mudt項目Data(intIndex).mintLevel = CInt(strData(1))
        mudt項目Data(intIndex).mintTag = CInt(strData(2))
        mudt項目Data(intIndex).mintLine = CInt(strData(3))
        mudt項目Data(intIndex).mintPos1 = CInt(strData(4))
        mudt項目Data(intIndex).mintPos2 = CInt(strData(5))
        mudt項目Data(intIndex).mintPos3 = CInt(strData(6))
        mudt項目Data(intIndex).mintPos4 = CInt(strData(7))
        mudt項目Data(intIndex).mintIndex = CInt(strData(8))
        mudt項目Data(intIndex).mintTabStop = CInt(strData(9))
        mudt項目Data(intIndex).mintHome = CInt(strData(10))
        mudt項目Data(intIndex).mstrNewSet = strData(11)
        mudt項目Data(intIndex).mstrMemo1 = strData(12)
        mudt項目Data(intIndex).mstrMemo2 = strData(13)
    End Sub


#End Region

#Region "サブルーチン関数"

    ''' <summary>
    ''' Returns the screen to its starting state, runs both on first show and for F中止, so anything
    ''' reset here is also reset on cancel. It clears and relabels the boxes, enables every key but
    ''' F実行, pushes the flags to the panel and focuses the brand box.
    ''' </summary>
    Private Sub sub画面初期化()

        Call sub画面クリア()             '画面クリア

        Call sub画面りセット()

        Fkey(F終了) = True
        Fkey(F中止) = True
        Fkey(Fフリー) = True
        Fkey(F新規) = True
        Fkey(F変更) = True
        Fkey(F削除) = True
        Fkey(F出力) = True
        Fkey(F検索) = True
        Fkey(F実行) = False
        Fkey(F担当) = True
        Fkey(F設定) = True

        Call subFkey_Function()

        mblnChk_Cancel = False    '次頁以降へ遷移時の画面キャンセル確認制御フラグの初期化

        'すでに処理区分が指定されていればInifileの設定に基づいて、設定
        If gintIniメンテMode < 3 Then
            ' Only ini modes below 3 are forced. For 3 or more the mode set before the call stays:
            ' フリー on first show, or the current mode after F中止.
            mint処理区分 = gintIniメンテMode
            Call sub処理区分画面設定()
        End If

        ' Zeroed so no brand code from an earlier entry survives the reset.
        mintMAKER = 0
        mconCONTROL = txtMAKER
        mintBoxNo = 2
        txtMAKER.Enabled = True
        txtHINBAN.Enabled = True

        'フォームの初期フォーカスを設定
        txtMAKER.Focus()

    End Sub

    ''' <summary>
    ''' Slots 3 and 4 are skipped for labels and name boxes because those entries are Nothing, and
    ''' setting Text on them would raise a null reference error. Hiding dgvSyohn matters because
    ''' subMain returns early while it is visible.
    ''' </summary>
    Private Sub sub画面クリア()
        Dim intIndex As Integer

        For intIndex = 2 To 14

            Me.cntTextBox(intIndex).Text = ""

        Next

        cntlbl(2).Text = ""

        cntTextBox2(2).Text = ""

        For intIndex = 5 To 14

            cntlbl(intIndex).Text = ""

            cntTextBox2(intIndex).Text = ""

        Next

        '共通処理用
        gintBrand = 0

        '余計な表示
        dgvSyohn.Visible = False
    End Sub
    ''' <summary>
    ''' Only slots 2, 5, 6, 13 and 14 get captions from mudt項目Data here; the slot 7 to 12 labels
    ''' stay as sub画面クリア left them.
    ''' </summary>
    Private Sub sub画面りセット()

        Dim intWk As Integer

        For intWk = 2 To 14
            Select Case intWk
                Case 2, 5, 6, 13, 14
                    cntlbl(intWk).Text = mudt項目Data(intWk).mstrName
            End Select
        Next

        '検索用のTextBox
        txtItak.Text = ""
        txtGenka.Text = ""
        txtPres.Text = ""
        txtUkin.Text = ""

    End Sub
#End Region

    ''' <summary>
    ''' Function keys become panel indexes by subtracting 111, since Keys.F1 is 112: F1 gives 1, F12
    ''' gives 12 and F24 gives 24. Home reads the active control's Tag as a slot and calls
    ''' subHome_Key_Down only when that slot's mintHome is above 0.
    ''' </summary>
    Private Sub Frm_KeyDown(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.ShiftKey Then
            Call CntFP.cntsubFP_Disp(2)

        ElseIf e.KeyCode >= Keys.F1 And e.KeyCode <= Keys.F24 Then
            Call CntFP.cntFkey_Down_Chk(e.KeyCode - 111)

        ElseIf e.KeyCode = Keys.Home Then
            Dim intTag As Integer
            intTag = Me.ActiveControl.Tag

            If mudt項目Data(intTag).mintHome > 0 Then
                Call subHome_Key_Down(mudt項目Data(intTag).mintHome)
            End If

        End If

    End Sub

    Private Sub Frm_KeyUp(ByVal sender As Object, _
         ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp

        If e.KeyCode = Keys.ShiftKey Then
            Call CntFP.cntsubFP_Disp(1)
        End If

    End Sub

#Region " Fキー押下処理 "

    ''' <summary>
    ''' Fフリー, F新規, F変更 and F削除 only change mint処理区分, recolour the form and refocus the brand box.
    ''' They keep the entered data, which F中止 clears through sub画面初期化.
    ''' </summary>
    Private Sub CntFP_cntFkey_Down(ByVal e As Integer) Handles CntFP.cntFkey_Down
        If e = F終了 Then
            Call Me.Close()
        ElseIf e = F中止 Then
            Call sub画面初期化()
        ElseIf e = Fフリー Then
            mint処理区分 = フリー
            Call sub処理区分画面設定()
            txtMAKER.Focus()
        ElseIf e = F新規 Then
            mint処理区分 = 新規
            Call sub処理区分画面設定()
            txtMAKER.Focus()
        ElseIf e = F変更 Then
            mint処理区分 = 変更
            Call sub処理区分画面設定()
            txtMAKER.Focus()
        ElseIf e = F削除 Then
            mint処理区分 = 削除
            Call sub処理区分画面設定()
            txtMAKER.Focus()
        ElseIf e = F出力 Then
            Call sub品番一覧検索_Out(0)
        ElseIf e = F検索 Then
            Call sub検索ボタン()
        ElseIf e = F実行 Then
            ' While NnsTextBox's shared error flag is set, F実行 only moves focus onward, which
            ' makes the current box's Leave run subInputText, instead of running sub実行処理.
            If NnsTextBox.NnsTextBox.NnsErrValueSh Then
                Call Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            Else
                Call sub実行処理()
            End If
        ElseIf e = F担当 Then
            ' Uses the same value as slot 0's mintHome, so F担当 and Home on an untagged control
            ' make the same call.
            Call subHome_Key_Down(14)

        ElseIf e = F設定 Then
            ' The dialog is modal; once it closes, the form is disposed and the panel is redrawn
            ' in mode 1.
            Dim ofrm As New FrmSK1230_設定
            ofrm.ShowDialog()
            ofrm.Dispose()
            ofrm = Nothing
            Call CntFP.cntsubFP_Disp(1)


        End If
    End Sub
#End Region

    ''' <summary>
    ''' Sets the form colour, the mode label colour and the label text; any other value changes
    ''' nothing. 変更 and 削除 also clear Fkey(F検索), which nothing here sets back, so it stays False
    ''' after switching modes until sub画面初期化 runs. Nothing here repaints the panel.
    ''' </summary>
    Private Sub sub処理区分画面設定()
        Select Case mint処理区分
            Case フリー
                Me.BackColor = gcolBフリー
                lbl処理区分.ForeColor = gcolFフリー
                lbl処理区分.Text = gstrフリー処理
            Case 新規
                Me.BackColor = gcolB新規
                lbl処理区分.ForeColor = gcolF新規
                lbl処理区分.Text = gstr新規処理
            Case 変更
                Me.BackColor = gcolB変更
                lbl処理区分.ForeColor = gcolF変更
                lbl処理区分.Text = gstr変更処理
                Me.Fkey(F検索) = False
            Case 削除
                Me.BackColor = gcolB削除
                lbl処理区分.ForeColor = gcolF削除
                lbl処理区分.Text = gstr削除処理
                Me.Fkey(F検索) = False
            Case 出力
                Me.BackColor = gcolB印字
                lbl処理区分.ForeColor = gcolF印字
                lbl処理区分.Text = gstr印字処理
        End Select
    End Sub

    ''' <summary>
    ''' On the brand or item-number box this calls sub品番一覧検索_Out with 1, where F出力 passes 0.
    ''' Elsewhere it passes the current slot's mintHome to subHome_Key_Down without the above-0
    ''' check that the Home key makes.
    ''' </summary>
    Private Sub sub検索ボタン()
        If mintBoxNo = 2 Or mintBoxNo = 3 Then    '品番が選択されているとき品番一覧
            Call sub品番一覧検索_Out(1)
        Else
            Call subHome_Key_Down(mudt項目Data(mintBoxNo).mintHome)
        End If
    End Sub

    ''' <summary>
    ''' Slot 0, slots past 14 and empty boxes are ignored, so clearing a box never starts a lookup.
    ''' </summary>
    Private Sub subInputText()
        'キーセット
        'フォーカスが発行した瞬間にキーセット

        If mintBoxNo = 0 Then Exit Sub
        If mintBoxNo > 14 Then Exit Sub

        If cntTextBox(mintBoxNo).Text = "" Then Exit Sub

        Select Case mintBoxNo

            Case 2
                Call subMAKER_KeySet()

            Case 3
                Call subMain()

            Case 4
                Exit Sub

            Case 5
                subSNAME_KeySet(5)

            Case 6
                ' subBUMON_INPUT stores the typed value in mintBUMON_BAK first, so this test
                ' compares the typed value with mintBUMON_CD. Whichever way it goes,
                ' subKIKAK_Reset runs again below, followed by subKIKAK_KeySet for indexes 1 to 6.
                Call subBUMON_INPUT()
                If mintBUMON_BAK <> mintBUMON_CD Then
                    Call subKIKAK_Reset()
                    mintBUMON_BAK = CInt(txtITEM.Text)
                End If

                Call subBUMON_KeySet()
                Call subKIKAK_Reset()
                Dim intCnt As Integer
                For intCnt = 1 To 6
                    Call subKIKAK_KeySet(intCnt)
                Next intCnt

            Case 13
                subSNAME_KeySet(13)

            ' Slots 7 to 12 map to indexes 1 to 6 by subtracting 6, so slot 9 gives 3.
            Case 7 To 12
                Dim intKikaku As Integer
                intKikaku = mintBoxNo - 6
                Call subKIKAK_KeySet(intKikaku)

            Case 14
                Call subLABEL_KeySet()

        End Select

    End Sub

#Region "Main"

    ''' <summary>
    ''' Does nothing while dgvSyohn is visible. When the item is found, sub判定_Get and then
    ''' subSYOHN_Get run; otherwise only sub判定_Noget runs.
    ''' </summary>
    Private Sub subMain()

        '品番セット
        Dim strHIN As String

        strHIN = txtHINBAN.Text

        If dgvSyohn.Visible = True Then Exit Sub

        ' With the brand box empty there is no brand to look the item number up under.
        If txtMAKER.Text = vbNullString Then
            txtMAKER_NM.Text = "ブランドがありません"
            txtMAKER.Focus()
            Exit Sub
        End If

        Dim blnERR As Boolean

        blnERR = fncHINBAN_Check()
        If blnERR Then
            sub判定_Get()
            'マスター情報画面のための処理
            subSYOHN_Get()
        Else
            sub判定_Noget()
            Exit Sub
        End If

    End Sub
#End Region


#Region "MAKER"
    ''' <summary>
    ''' Checks the brand code against gobjMAKER for company gintIni会社. When found, the name box
    ''' shows the brand name. When not found, a fixed text goes into the name box, the panel message
    ''' is emptied and shown in mode 5, and the code is selected with focus back on txtMAKER.
    ''' mintMAKER keeps the typed code either way.
    ''' </summary>
    Private Sub subMAKER_KeySet()
        '品番情報セット

        'メーカー名
        txtMAKER_NM.Text = ""

        If txtMAKER.Text = vbNullString Then Exit Sub

        mintMAKER = CInt(txtMAKER.Text)

        Dim blnSQL As Boolean

        With gobjMAKER

            .mintKaisya = gintIni会社
            .mintCd = mintMAKER

            '検索

            blnSQL = .fncMaker_Check

            If blnSQL = True Then
                txtMAKER_NM.Text = .mstrMaker_Name

            Else
                txtMAKER_NM.Text = "ブランドがありません"
                CntFP.mcntFPstrMsg = ""
                Call CntFP.cntsubFP_Disp(5)
                txtMAKER.SelectAll()
                txtMAKER.Focus()
                Exit Sub
            End If
        End With

    End Sub
#End Region

#Region "LABEL NO"
    ''' <summary>
    ''' In this file subInputText is the only caller, and only when txtLABELNO has text. A code of 0
    ''' leaves the name empty with no lookup. A missing label shows a text and panel mode 5 but,
    ''' unlike the brand check, does not move focus.
    ''' </summary>
    Private Sub subLABEL_KeySet()

        'ラベル名


        txtLABELNO_NM.Text = ""

        mintLABEL = CInt(txtLABELNO.Text)
        If mintLABEL = 0 Then Exit Sub
        Dim blnSQL As Boolean


        With gobjLBCNT
            .mintKaisya = gintIni会社
            .mintCd = mintLABEL
            '検索
            blnSQL = .fncLBCNT_NM()
            If blnSQL Then
                txtLABELNO_NM.Text = .mstrLbcnt_Name
            Else
                txtLABELNO_NM.Text = "ラベルがありません"
                CntFP.mcntFPstrMsg = ""
                Call CntFP.cntsubFP_Disp(5)
            End If

        End With


    End Sub
#End Region

#Region "HINBAN"
    ''' <summary>
    ''' Returns the result of gobjHINBAN.Fnc品番_Get for the brand, the trimmed item number and the
    ''' company. gobjHINBAN is cleared first so nothing from an earlier lookup remains. The inputs
    ''' are also kept in mintMAKER and mstrHINBAN, and subMain returns before calling this when
    ''' txtMAKER is empty, so CInt gets text.
    ''' </summary>
    Private Function fncHINBAN_Check() As Boolean

        Dim blnSQL As Boolean

        Dim bln存在 As Boolean

        bln存在 = True

        mintMAKER = CInt(txtMAKER.Text)
        mstrHINBAN = txtHINBAN.Text.Trim

        '品番存在チェック

        With gobjHINBAN


            .sub品番_Clear_All()

            .mintMAKER = mintMAKER
            .mstrHINBAN = mstrHINBAN
            .mintKAISYA = gintIni会社

            blnSQL = .Fnc品番_Get
            '検索
            If blnSQL Then
            Else
                'Fnc品番_Getで表示
                bln存在 = False
            End If

        End With

        Return bln存在

    End Function
#End Region

#Region "BUMON"
    ''' <summary>
    ''' Trims before converting, whereas subInputText later converts txtITEM.Text without trimming.
    ''' </summary>
    Private Sub subBUMON_INPUT()
        mintBUMON_BAK = CInt(txtITEM.Text.Trim)
    End Sub
#End Region


End Class
