' Handles the code lookups and record loading for a part-number entry form. An item lookup stores
' the department code and its product-class kind in form fields, and the season, product-class and
' spec lookups then read those fields, so the item has to be resolved before them. Each lookup
' fills a one-element record on a shared master object, calls its get function, and copies the
' name into a display box, reporting misses through CntFP. Once the maker and part number have
' been checked, sub判定_Get loads an existing record into the boxes, or sub判定_Noget loads defaults,
' and both set which function keys are enabled through Fkey and subFkey_Function. Double-clicking
' a code box calls subHome_Key_Down with a numeric code, which sets up the shared modal search
' form gfrmMs_Get and copies the chosen code and name back.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Data.OracleClient

Partial Public Class mFrmSK1230
    Inherits System.Windows.Forms.Form

#Region " スタイルキープコード "

    'アイテム関連
    Private Sub subBUMON_KeySet()

        ' The code is stored in the field before the check because fncItemCheck reads
        ' mintBUMON_CD, not the box, and fncKIKAK_check later sends the same field as the
        ' department.
        mintBUMON_CD = CInt(txtITEM.Text.Trim)

        ' On any failure the item box gets focus with its text selected, so the user can retype it
        ' straight away.
        If fncItemCheck(False) = True Then
        Else
            txtITEM.Focus()
            txtITEM.SelectAll()
        End If

    End Sub
    Private Function fncItemCheck(ByVal ERR_OK As Boolean) As Boolean

        ' mblnERR_On is set True on entry and no path through this function clears it; sub判定_Get
        ' and sub判定_Noget are where it is set back to False.
        mblnERR_On = True

        ' A pending cancel, or an error already flagged on the box, ends the check at once; the
        ' cancel flag is cleared here so the next check runs normally.
        If mblnChk_Cancel = True Or txtITEM.NnsErrValue = True Then
            mblnChk_Cancel = False
            Return False
        End If


        If txtITEM.Text = "" Then
            mblnERR_On = True
        Else
            With gobjBUMON
                ' The department object is queried through a one-element array holding company and
                ' code, and the name and kind are read back from that same element after fnc部門_get
                ' returns True.
                ReDim .mudtBUMON(0)
                .mudtBUMON(0).mintKAISYA = gintIni会社
                .mudtBUMON(0).mintCD = mintBUMON_CD
                If .fnc部門_get = True Then
                    mstrBUMON_NM = .mudtBUMON(0).mstrNM
                    txtITEM_NM.Text = mstrBUMON_NM
                    ' The kind is kept in a field because product-class name lookup
                    ' (subSNAME_KeySet case 13) and product-class search (code 1391) both use it
                    ' as their main key. A kind of 0 fails the check even though the item was
                    ' found.
                    mintBUMON_HINKUBN = .mudtBUMON(0).mintHINKUBN
                    If mintBUMON_HINKUBN = 0 Then
                        txtITEM_NM.Text = "品番区分がありません"
                        CntFP.mcntFPstrMsg = ""
                        CntFP.cntsubFP_Disp(5)
                        mblnChk_Cancel = False
                        Return False
                    End If
                    Return True
                Else
                    txtITEM_NM.Text = "アイテムがありません"
                    CntFP.mcntFPstrMsg = ""
                    CntFP.cntsubFP_Disp(5)
                End If
            End With
        End If

        ' Reached when the box is empty or the department was not found; the cancel flag is
        ' cleared and the check fails.
        mblnChk_Cancel = False
        Return False

    End Function

    'その他名称
    Private Sub subSNAME_KeySet(ByVal intIndex As Integer)

        Dim strNM As String = ""

        ' Index 5 looks up the season under main key 3. Index 13 looks up the product class under
        ' the item's product-class kind taken from fncItemCheck.
        Select Case intIndex
            Case 5
                mintMain = 3
                mlngSub = CLng(txtKISETU.Text)
            Case 13
                mintMain = mintBUMON_HINKUBN
                mlngSub = CLng(txtHINKUBN.Text)
        End Select

        ' A code of 0 is not looked up, so the name box keeps whatever it already shows.
        If mlngSub = 0 Then Exit Sub
        If fncSNAME_check(mintMain, mlngSub, strNM) = True Then
            Select Case intIndex
                Case 5 : txtKISETU_NM.Text = strNM
                Case 13 : txtHINKUBN_NM.Text = strNM
            End Select

        Else

            ' On a miss strNM is still the empty string that fncSNAME_check set, so the name box
            ' is written with that, and focus goes back to the code box.
            Select Case intIndex
                Case 5 : txtKISETU_NM.Text = strNM
                Case 13 : txtHINKUBN_NM.Text = strNM
            End Select

            Select Case intIndex
                Case 5
                    txtKISETU.Focus()
                    txtKISETU.SelectAll()
                Case 13
                    txtHINKUBN.Focus()
                    txtHINKUBN.SelectAll()
            End Select
        End If


    End Sub
    Private Function fncSNAME_check(ByVal intMain As Integer, ByVal lngSub As Long, ByRef strNM As String) As Boolean

        ' Cleared first so the caller gets an empty name on a miss.
        strNM = ""

        ' Same one-element pattern as the department lookup: company, main key and sub code go in,
        ' and the function returns whatever fncその他名_get returns.
        With gobjSNAME
            ReDim .mudtSNAME(0)
            .mudtSNAME(0).mintKAISYA = gintIni会社
            .mudtSNAME(0).mintMAIN = intMain
            .mudtSNAME(0).mlngSUB = lngSub
            fncSNAME_check = .fncその他名_get
            If fncSNAME_check = True Then
                strNM = .mudtSNAME(0).mstrNM

            Else

                ' The message box is chosen by intMain alone: 3 writes to the season name box, and
                ' any other value writes to the product-class name box.
                If intMain = 3 Then
                    txtKISETU_NM.Text = "季節コードがありません。"
                Else
                    txtHINKUBN_NM.Text = "品番区分がありません。"
                End If

                CntFP.mcntFPstrMsg = ""
                CntFP.cntsubFP_Disp(5)

            End If
        End With

    End Function

    '規格
    Private Sub subKIKAK_Reset()
        Dim intControlIndex As Integer

        ' Indices 7 to 12 are the six spec slots, since subKIKAK_KeySet maps slot n to index n +
        ' 6. Refresh repaints the cleared boxes at once.
        For intControlIndex = 7 To 12
            cntlbl(intControlIndex).Text = ""
            cntTextBox2(intControlIndex).Text = ""
        Next
        Me.Refresh()

    End Sub
    Private Sub subKIKAK_KeySet(ByVal intIndex As Integer)
        Dim intMEIS As Integer
        Dim intMode As Integer
        Dim strNM As String = ""
        Dim intControlIndex As Integer

        ' Slot 1 maps to control 7 and slot 6 to control 12; for example, intIndex 3 uses
        ' cntlbl(9), cntTextBox(9) and cntTextBox2(9).
        intControlIndex = intIndex + 6

        intMode = 0
        strNM = ""
        intMEIS = 0

        ' The first lookup passes detail 0 with type 0, so the zero shortcut in fncKIKAK_check
        ' does not apply and a lookup is made. The returned name becomes the caption with "*:"
        ' added, e.g. 色 becomes 色*:.
        If fncKIKAK_check(intMode, intIndex, intMEIS, strNM, 0) = True Then
            cntlbl(intControlIndex).Text = strNM & "*:"
        Else
            cntlbl(intControlIndex).Text = ""
        End If

        ' With the code box empty, no detail name is looked up and cntTextBox2 keeps its contents.
        If cntTextBox(intControlIndex).Text = "" Then
            Exit Sub
        End If

        intMode = 1
        Select Case intIndex
            ' Each slot reads its own spec code box; any intIndex outside 1 to 6 stops here.
            Case 1 : intMEIS = CInt(txtKIKAKCD1.Text)
            Case 2 : intMEIS = CInt(txtKIKAKCD2.Text)
            Case 3 : intMEIS = CInt(txtKIKAKCD3.Text)
            Case 4 : intMEIS = CInt(txtKIKAKCD4.Text)
            Case 5 : intMEIS = CInt(txtKIKAKCD5.Text)
            Case 6 : intMEIS = CInt(txtKIKAKCD6.Text)
            Case Else : Exit Sub
        End Select

        ' With type 1, a detail code of 0 returns True with an empty name without any lookup, so
        ' the detail name box is cleared.
        If fncKIKAK_check(intMode, intIndex, intMEIS, strNM, 1) = True Then
            cntTextBox2(intControlIndex).Text = strNM
        Else
            cntTextBox2(intControlIndex).Text = ""
        End If

    End Sub
    Private Function fncKIKAK_check(ByVal intMode As Integer,
                                    ByVal intCD As Integer,
                                    ByVal intMEIS As Integer, ByRef strNM As String,
                                    ByVal intType As Integer) As Boolean

        ' The result starts as True and turns False only when the lookup fails; strNM is not
        ' cleared on failure, so it keeps whatever the caller passed in.
        fncKIKAK_check = True

        ' Example: slot 2 with detail 0 and type 1 returns True and "" at once; the same call with
        ' type 0 still queries gobjKIKAK.
        If intMEIS = 0 And intType = 1 Then
            strNM = ""
            Exit Function
        End If

        With gobjKIKAK
            .mintKAISYA = gintIni会社
            ' The department is mintBUMON_CD, so spec names depend on an item already set by
            ' subBUMON_KeySet.
            .mintBUMON = mintBUMON_CD
            .mintKIKAKCD = intCD
            .mintKIKAKMEIS = intMEIS
            If .fncKIKAK_Check = True Then
                strNM = .mstrKIKAK_Name
            Else
                fncKIKAK_check = False
            End If
        End With

    End Function

    Private Sub subSYOHN_Get()

    End Sub

    Private Function fnc入力チェック() As Boolean

        Dim i As Integer

        fnc入力チェック = True

        ' Boxes 3 to 14 are scanned in order, and the first empty required box (3, 4, 5, 6 or 14)
        ' stops the scan with its item name in the message. Example: if boxes 8 and 14 are empty,
        ' box 8 is set to 0 first and then 14 fails.
        For i = 3 To 14
            If cntTextBox(i).Text = "" Then
                Select Case i
                    Case 3, 4, 5, 6, 14
                        MsgBox(mudt項目Data(i).mstrName & "がありません。")
                        cntTextBox(i).Focus()
                        fnc入力チェック = False
                        Exit Function

                    Case Else
                        ' Option Strict Off lets the integer 0 be assigned as the text "0";
                        ' optional boxes 7 to 13 are filled this way rather than rejected.
                        cntTextBox(i).Text = 0
                End Select
            End If

        Next

    End Function

    '区分=0（エンター）はNEW区分、2=更新 3=複製区分の場合Dataget
    Private Sub sub判定_Get()

        ' Only free, change or delete mode accepts a record that was found; new mode falls to the
        ' Else branch and is refused as already registered.
        If mint処理区分 = フリー Or mint処理区分 = 変更 Or mint処理区分 = 削除 Then

            ' Free mode becomes change mode, so later steps treat the loaded record as an update.
            If mint処理区分 = フリー Then mint処理区分 = 変更

            With gobjHINBAN
                ' Reads element 0 of gobjHINBAN, which must already hold the record found for the
                ' key. "#0" gives a plain integer, and "#,##0" adds group separators, e.g. 1234567
                ' becomes 1,234,567.
                txtNM.Text = .mudtHINBAN(0).mstrHINBAN_Nm
                txtKISETU.Text = Format(.mudtHINBAN(0).mintKISETU, "#0")
                txtHINKUBN.Text = Format(.mudtHINBAN(0).mintHINKUBN2, "#0")
                txtITEM.Text = Format(.mudtHINBAN(0).mintITEM, "#0")
                txtLABELNO.Text = Format(.mudtHINBAN(0).mintLABELNO, "#0")
                txtKIKAKCD1.Text = Format(.mudtHINBAN(0).mintKIKAKCD1, "#0")
                txtKIKAKCD2.Text = Format(.mudtHINBAN(0).mintKIKAKCD2, "#0")
                txtKIKAKCD3.Text = Format(.mudtHINBAN(0).mintKIKAKCD3, "#0")
                txtKIKAKCD4.Text = Format(.mudtHINBAN(0).mintKIKAKCD4, "#0")
                txtKIKAKCD5.Text = Format(.mudtHINBAN(0).mintKIKAKCD5, "#0")
                txtKIKAKCD6.Text = Format(.mudtHINBAN(0).mintKIKAKCD6, "#0")
                txtItak.Text = Format(.mudtHINBAN(0).mintITAK, "#0")
                txtGenka.Text = Format(.mudtHINBAN(0).mdecGENKA, "#,##0")
                txtPres.Text = Format(.mudtHINBAN(0).mdecPRES, "#,##0")
                txtUkin.Text = Format(.mudtHINBAN(0).mdecUKIN, "#,##0")
            End With

            ' The loop counter is the form field mintBoxNo, not a local, so its value is shared
            ' with subInputText and the rest of the form during and after the loop.
            For mintBoxNo = 5 To 14

                Call subInputText()

            Next

            Call sub処理区分画面設定()

            ' While editing a found record only cancel, change, delete and execute are enabled;
            ' subFkey_Function then applies the Fkey array.
            Fkey(F中止) = True
            Fkey(F変更) = True
            Fkey(F削除) = True
            Fkey(F実行) = True

            Fkey(F出力) = False
            Fkey(F検索) = False
            Fkey(F終了) = False
            Fkey(Fフリー) = False
            Fkey(F新規) = False
            Fkey(F担当) = False
            Fkey(F設定) = False

            Call subFkey_Function()

            mblnERR_On = False

            ' The maker and part-number boxes are disabled so the key of the loaded record cannot
            ' change while it is edited.
            txtMAKER.Enabled = False
            txtHINBAN.Enabled = False

            CntFP.mcntFPstrMsg = ""
            CntFP.cntsubFP_Disp(5)

            Call Sub商品表示_Main()

            txtNM.Focus()

        Else

            ' The labels' asterisks are removed. Example: lblMaker "メーカー*", maker 12, lblHinban
            ' "品番*", part number A1 gives "メーカー 12  品番 A1 は登録済みです。".
            CntFP.mcntFPstrMsg = Replace(lblMaker.Text.Trim, "*", "") & " " & Format(mintMAKER, "#0") & "  " & Replace(lblHinban.Text.Trim, "*", "") & " " & mstrHINBAN & " は登録済みです。"
            CntFP.cntsubFP_Disp(5)
            MsgBox("品番は登録済みです。", , "注意")
            mblnERR_On = True

            ' The key boxes are cleared and focus returns to the maker box, so the user starts
            ' again from the key.
            txtMAKER.Text = ""
            txtMAKER_NM.Text = ""
            txtHINBAN.Text = ""
            txtMAKER.Focus()

        End If

    End Sub
    'SELECTNG
    Private Sub sub判定_Noget()

        ' Only free or new mode accepts a part number that was not found; change and delete fall
        ' to the Else branch and are refused as unregistered.
        If mint処理区分 = フリー Or mint処理区分 = 新規 Then

            mint処理区分 = 新規

            ' Defaults come from mudt項目Data(n).mstrNewSet: 4 is the name, 5 the season, 13 the
            ' product class, 6 the item, 14 the label number, 7 to 12 the spec codes, and 15 to 18
            ' the last four boxes. CInt parses each default before formatting, e.g. "1500" shows
            ' as 1,500.
            txtNM.Text = mudt項目Data(4).mstrNewSet
            txtKISETU.Text = Format(CInt(mudt項目Data(5).mstrNewSet), "#0")
            txtHINKUBN.Text = Format(CInt(mudt項目Data(13).mstrNewSet), "#0")

            txtITEM.Text = Format(CInt(mudt項目Data(6).mstrNewSet), "#0")
            txtLABELNO.Text = Format(CInt(mudt項目Data(14).mstrNewSet), "#0")

            txtKIKAKCD1.Text = Format(CInt(mudt項目Data(7).mstrNewSet), "#0")
            txtKIKAKCD2.Text = Format(CInt(mudt項目Data(8).mstrNewSet), "#0")
            txtKIKAKCD3.Text = Format(CInt(mudt項目Data(9).mstrNewSet), "#0")
            txtKIKAKCD4.Text = Format(CInt(mudt項目Data(10).mstrNewSet), "#0")
            txtKIKAKCD5.Text = Format(CInt(mudt項目Data(11).mstrNewSet), "#0")
            txtKIKAKCD6.Text = Format(CInt(mudt項目Data(12).mstrNewSet), "#0")

            txtItak.Text = Format(CInt(mudt項目Data(15).mstrNewSet), "#0")
            txtGenka.Text = Format(CInt(mudt項目Data(16).mstrNewSet), "#,##0")
            txtPres.Text = Format(CInt(mudt項目Data(17).mstrNewSet), "#,##0")
            txtUkin.Text = Format(CInt(mudt項目Data(18).mstrNewSet), "#,##0")

            Call sub処理区分画面設定()

            ' For a new record only end, cancel and execute are enabled.
            Fkey(F終了) = True
            Fkey(F中止) = True
            Fkey(F実行) = True
            Fkey(Fフリー) = False
            Fkey(F新規) = False
            Fkey(F変更) = False
            Fkey(F削除) = False
            Fkey(F出力) = False
            Fkey(F検索) = False
            Fkey(F担当) = False
            Fkey(F設定) = False

            mblnERR_On = False

            txtMAKER.Enabled = False
            txtHINBAN.Enabled = False

            Call subFkey_Function()

            CntFP.mcntFPstrMsg = ""
            CntFP.cntsubFP_Disp(5)

            txtNM.Focus()

        Else

            ' Built the same way as the already-registered message, but ending in は未登録です。.
            CntFP.mcntFPstrMsg = Replace(lblMaker.Text.Trim, "*", "") & " " & Format(mintMAKER, "#0") & "  " & Replace(lblHinban.Text.Trim, "*", "") & " " & mstrHINBAN & " は未登録です。"
            CntFP.cntsubFP_Disp(5)
            MsgBox(" 品番は未登録です。", , "注意")

            txtMAKER.Text = ""
            txtMAKER_NM.Text = ""
            txtHINBAN.Text = ""
            mblnERR_On = True
            txtMAKER.Focus()

        End If

    End Sub
    '[実行]ボタン処理
    Private Sub sub実行ボタン表示()

        ' Turns on only the execute key and leaves the other Fkey entries as they are.
        Fkey(F実行) = True
        Call subFkey_Function()

    End Sub

    Private Sub sub実行フォーカス()

        CntFP.cntsubFP_Focus(F実行)

    End Sub

    Private Sub dgvSyohn_CellContentClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvSyohn.CellContentClick

    End Sub

    'Fキー処理
    Private Sub subHome_Key_Down(ByVal intHome As Integer)

        Dim intIndex As Integer

        ' intIndex starts as the caller's code and is the master number passed to the search form
        ' unless a case below replaces it.
        intIndex = intHome

        ' Both input conditions are reset so that nothing from a previous search carries over.
        With gfrmMs_Get
            .mblnInCond1_Flag = False
            .mstrInCond1_Name = ""
            .mlngInCond1_From = 0
            .mlngInCond1_To = 0
            .mblnInCond2_Flag = False
            .mstrInCond2_Name = ""
            .mlngInCond2_From = 0
            .mlngInCond2_To = 0

        End With


        ' Part-number search (30) narrows condition 1 to the keyed maker code. Val returns 0 for
        ' non-numeric text rather than failing, and the flag is left False.
        If intHome = 30 Then
            gfrmMs_Get.mblnInCond1_Flag = False
            gfrmMs_Get.mstrInCond1_Name = VB.Replace(mudt項目Data(2).mstrName, "*", "")
            gfrmMs_Get.mlngInCond1_From = CInt(Val(Me.txtMAKER.Text))
            gfrmMs_Get.mlngInCond1_To = CInt(Val(Me.txtMAKER.Text))

        End If

        ' Season and product-class searches both open master 13. mintInMasterSub selects the
        ' list: 3 for season, the item's product-class kind for product class.
        If intHome = 1303 Then
            intIndex = 13
            gfrmMs_Get.mintInMasterSub = 3
        End If
        If intHome = 1391 Then
            intIndex = 13
            gfrmMs_Get.mintInMasterSub = mintBUMON_HINKUBN
        End If

        ' Codes 291 to 296 all open master 291. Condition 1 is the item code and condition 2 is
        ' the spec slot, taken from the code's last digit; e.g. 294 searches slot 4 of the keyed
        ' item.
        Select Case intHome

            Case 291
                intIndex = 291
                gfrmMs_Get.mlngInCond1_From = CInt(Val(Me.txtITEM.Text))
                gfrmMs_Get.mlngInCond1_To = CInt(Val(Me.txtITEM.Text))
                gfrmMs_Get.mlngInCond2_From = 1
                gfrmMs_Get.mlngInCond2_To = 1
            Case 292
                intIndex = 291
                gfrmMs_Get.mlngInCond1_From = CInt(Val(Me.txtITEM.Text))
                gfrmMs_Get.mlngInCond1_To = CInt(Val(Me.txtITEM.Text))
                gfrmMs_Get.mlngInCond2_From = 2
                gfrmMs_Get.mlngInCond2_To = 2
            Case 293
                intIndex = 291
                gfrmMs_Get.mlngInCond1_From = CInt(Val(Me.txtITEM.Text))
                gfrmMs_Get.mlngInCond1_To = CInt(Val(Me.txtITEM.Text))
                gfrmMs_Get.mlngInCond2_From = 3
                gfrmMs_Get.mlngInCond2_To = 3
            Case 294
                intIndex = 291
                gfrmMs_Get.mlngInCond1_From = CInt(Val(Me.txtITEM.Text))
                gfrmMs_Get.mlngInCond1_To = CInt(Val(Me.txtITEM.Text))
                gfrmMs_Get.mlngInCond2_From = 4
                gfrmMs_Get.mlngInCond2_To = 4
            Case 295
                intIndex = 291
                gfrmMs_Get.mlngInCond1_From = CInt(Val(Me.txtITEM.Text))
                gfrmMs_Get.mlngInCond1_To = CInt(Val(Me.txtITEM.Text))
                gfrmMs_Get.mlngInCond2_From = 5
                gfrmMs_Get.mlngInCond2_To = 5
            Case 296
                intIndex = 291
                gfrmMs_Get.mlngInCond1_From = CInt(Val(Me.txtITEM.Text))
                gfrmMs_Get.mlngInCond1_To = CInt(Val(Me.txtITEM.Text))
                gfrmMs_Get.mlngInCond2_From = 6
                gfrmMs_Get.mlngInCond2_To = 6
        End Select


        If intHome = 291 Then
            intIndex = 291
            gfrmMs_Get.mlngInCond1_From = CInt(Val(Me.txtITEM.Text))
            gfrmMs_Get.mlngInCond1_To = CInt(Val(Me.txtITEM.Text))
        End If

        ' No dialog opens for codes of 900 or more. 1303 and 1391 get past this only because they
        ' were remapped to 13 above.
        If intIndex >= 900 Then
            Exit Sub
        End If

        gfrmMs_Get.mintInMaster = intIndex
        gfrmMs_Get.mintInKaisya = gintIni会社
        ' ShowDialog is modal, so the results below are read only after the search form closes.
        gfrmMs_Get.ShowDialog()

        ' Results are matched on intHome, not intIndex, so the six spec codes that share master
        ' 291 still fill their own boxes.
        If gfrmMs_Get.mblnOutFlag = True Then
            Select Case intHome
                Case 9
                    ' "####0" shows the code with no padding or separators, e.g. 42 as 42.
                    txtMAKER.Text = Format(gfrmMs_Get.mlngOutCD, "####0")
                    txtMAKER_NM.Text = gfrmMs_Get.mstrOutNM
                    Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                Case 30
                    ' Part numbers are returned as text in mstrOutCD, and focus moves two controls
                    ' forward instead of one.
                    txtHINBAN.Text = gfrmMs_Get.mstrOutCD
                    Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                    Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                Case 1303
                    txtKISETU.Text = Format(gfrmMs_Get.mlngOutCD, "####0")
                    txtKISETU_NM.Text = gfrmMs_Get.mstrOutNM
                    Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

                Case 1391
                    txtHINKUBN.Text = Format(gfrmMs_Get.mlngOutCD, "####0")
                    txtHINKUBN_NM.Text = gfrmMs_Get.mstrOutNM
                    Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                Case 5
                    txtITEM.Text = Format(gfrmMs_Get.mlngOutCD, "####0")
                    txtITEM_NM.Text = gfrmMs_Get.mstrOutNM
                    Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                Case 28
                    txtLABELNO.Text = gfrmMs_Get.mstrOutCD
                    txtLABELNO_NM.Text = gfrmMs_Get.mstrOutNM
                    Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

                Case 291
                    txtKIKAKCD1.Text = Format(gfrmMs_Get.mlngOutCD, "####0")
                    txtKIKAKCD1_NM.Text = gfrmMs_Get.mstrOutNM
                    Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                Case 292
                    txtKIKAKCD2.Text = Format(gfrmMs_Get.mlngOutCD, "####0")
                    txtKIKAKCD2_NM.Text = gfrmMs_Get.mstrOutNM
                    Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                Case 293
                    txtKIKAKCD3.Text = Format(gfrmMs_Get.mlngOutCD, "####0")
                    txtKIKAKCD3_NM.Text = gfrmMs_Get.mstrOutNM
                    Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                Case 294
                    txtKIKAKCD4.Text = Format(gfrmMs_Get.mlngOutCD, "####0")
                    txtKIKAKCD4_NM.Text = gfrmMs_Get.mstrOutNM
                    Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                Case 295
                    txtKIKAKCD5.Text = Format(gfrmMs_Get.mlngOutCD, "####0")
                    txtKIKAKCD5_NM.Text = gfrmMs_Get.mstrOutNM
                    Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                Case 296
                    txtKIKAKCD6.Text = Format(gfrmMs_Get.mlngOutCD, "####0")
                    txtKIKAKCD6_NM.Text = gfrmMs_Get.mstrOutNM
                    Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                ' Code 14 passes the chosen code to sub担当者変更 instead of filling a box, then calls
                ' cntsubFP_Disp(1), which a cancelled search also calls.
                Case 14

                    Call sub担当者変更(gfrmMs_Get.mlngOutCD, True)
                    CntFP.cntsubFP_Disp(1)
            End Select
        Else
            CntFP.cntsubFP_Disp(1)
        End If


    End Sub

#End Region

#Region " Formコントロールイベント "

#Region " テキストボックスのキーイベント "

    Private Sub subTextBox_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

    End Sub

    Private Sub subTextBox_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

    End Sub
#End Region

    Private Sub txtHINBAN_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHINBAN.DoubleClick
        ' Each double-click passes a fixed code to subHome_Key_Down: 30 part number, 9 maker, 5
        ' item, 1303 season.
        Call subHome_Key_Down(30)
    End Sub

    Private Sub txtMAKER_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMAKER.DoubleClick
        Call subHome_Key_Down(9)
    End Sub

    Private Sub txtITEM_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtITEM.DoubleClick
        Call subHome_Key_Down(5)
    End Sub

    Private Sub txtKISETU_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtKISETU.DoubleClick
        Call subHome_Key_Down(1303)
    End Sub

    Private Sub txtKIKAKCD1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtKIKAKCD1.MouseDoubleClick
        ' Spec boxes 1 to 6 pass 291 to 296, and the last digit becomes the spec slot in the
        ' search condition.
        Call subHome_Key_Down(291)
    End Sub

    Private Sub txtKIKAKCD2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtKIKAKCD2.DoubleClick
        Call subHome_Key_Down(292)
    End Sub

    Private Sub txtKIKAKCD3_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtKIKAKCD3.DoubleClick
        Call subHome_Key_Down(293)
    End Sub

    Private Sub txtKIKAKCD4_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtKIKAKCD4.DoubleClick
        Call subHome_Key_Down(294)
    End Sub

    Private Sub txtKIKAKCD5_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtKIKAKCD5.DoubleClick
        Call subHome_Key_Down(295)
    End Sub

    Private Sub txtKIKAKCD6_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtKIKAKCD6.DoubleClick
        Call subHome_Key_Down(296)
    End Sub

#End Region

End Class
