' Holds the execute-side logic of the product-number master form: laying out the retail price
' field, opening the product-number search dialog, and running a register, change or delete
' through the shared gobjHINBAN object. sub実行処理 drives a run: it optionally asks for confirmation,
' checks whether the key already exists, and validates and copies the screen fields into
' gobjHINBAN. It then sets the key and audit fields, calls the matching insert, change or delete,
' reports the result and reinitializes the screen. The staff methods look up a staff code through
' gobjTanto, may ask for a password, and show the accepted staff in header slots 8 and 9.
Option Strict Off
Option Explicit On

Partial Public Class mFrmSK1230
    Inherits System.Windows.Forms.Form

    '処理区分

    '項目管理
    Public Structure 項目
        ''' <summary>
        ''' mintLine gives a row's Top, and mintPos1 and mintPos2 give the Left of its label and
        ''' input box, as sub上代 uses them. mintTabStop is kept as 0 or 1 and is assigned straight to
        ''' a Boolean TabStop.
        ''' </summary>
        Dim mstrName As String
        Dim mintLevel As Integer              '0:表示なし 1:表示あり
        Dim mintTag As Integer
        Dim mintLine As Integer
        Dim mintPos1 As Integer
        Dim mintPos2 As Integer
        Dim mintPos3 As Integer
        Dim mintPos4 As Integer
        Dim mintIndex As Integer
        Dim mintTabStop As Integer                           '0:移動なし 1:移動あり
        Dim mintHome As Integer
        Dim mstrNewSet As String
        Dim mstrMemo1 As String
        Dim mstrMemo2 As String
    End Structure

#Region "出力XML用"
    '出力XML編集用変数
    Public Structure XmlData
        Public XmlTITLE As String
        Public XmlMAKER As String
        Public XmlHIN As String
        Public XmlHIN4 As String
        Public XmlHIN5 As String
        Public XmlHIN6 As String
        Public XmlHIN7 As String
        Public XmlHIN8 As String
        Public XmlHIN9 As String
        Public XmlHIN10 As String
        Public XmlHIN11 As String
        Public XmlHIN12 As String
        Public XmlHIN13 As String
        Public XmlHIN14 As String
        Public XmlHIN15 As String
        Public XmlHIN16 As String
        Public XmlHIN17 As String
        Public XmlHIN18 As String
        Public XmlCOLOR As String
        Public XmlTEIKA As String
        Public XmlSIZEPAT As String
    End Structure
#End Region

    Private Sub sub上代(ByVal intIndex As Integer)
        '定価の表示項目
        With lblUkin
            .TabStop = False
            .Visible = True
            .Text = mudt項目Data(intIndex).mstrName
            ' Label and text box share the row's Top, so they sit on one line; mintPos1 places the
            ' label and mintPos2 places the box.
            .Top = mudt項目Data(intIndex).mintLine
            .Left = mudt項目Data(intIndex).mintPos1
        End With

        With txtUkin
            .Visible = True
            .Top = mudt項目Data(intIndex).mintLine
            .Left = mudt項目Data(intIndex).mintPos2
            .TabIndex = mudt項目Data(intIndex).mintIndex
            ' With Option Strict Off the Integer converts implicitly: 0 gives False, and 1 (or any
            ' nonzero value) gives True.
            .TabStop = mudt項目Data(intIndex).mintTabStop
            .Tag = mudt項目Data(intIndex).mintTag
            .MaxLength = 10
            .NnsMaxByte = 10
            .ImeMode = System.Windows.Forms.ImeMode.NoControl
            .NnsMode = NnsTextBox.NnsTextBox.USE_MODE.C_半角英数
        End With
        ' Marks item 16 as active here and mirrors the flag into gobjHINBAN, so both sides hold
        ' the same state.
        mbln有効(16) = True
        gobjHINBAN.mbln有効(16) = mbln有効(16)
    End Sub


    Private Sub sub品番一覧検索_Out(ByVal intMode As Integer)
        Dim objHINBAN_Out As frmHINBAN_Out.mFrmHINBAN_OUT
        ' An empty brand box means brand 0. The same value is used as both the From and the To of
        ' the first search condition, so the search covers that one brand only.
        If txtMAKER.Text = vbNullString Then
            gintBrand = 0
        Else
            gintBrand = CInt(txtMAKER.Text)
        End If
        objHINBAN_Out = New frmHINBAN_Out.mFrmHINBAN_OUT
        With objHINBAN_Out
            .mblnInCond1_Flag = True
            .mstrInCond1_Name = "ブランド:"
            .mlngInCond1_From = gintBrand
            .mlngInCond1_To = gintBrand
            .mblnInCond2_Flag = False
            .mstrInCond2_Name = ""
            .mlngInCond2_From = 0
            .mlngInCond2_To = 0
            .mintInMode = intMode
            .mintInKaisya = gintIni会社
            .mbln選択 = True

            .ShowDialog()
            ' The With block keeps its own reference to the dialog, so clearing the variable here
            ' does not stop the following members or Dispose from reaching it.
            objHINBAN_Out = Nothing
            .mbln選択 = False

            ' Only a confirmed selection copies the brand and product number back and reloads the
            ' screen through subMAKER_KeySet and subMain; mintBoxNo ends as 3 either way.
            If .mblnOutFlag Then
                txtMAKER.Text = .mintOutMAKER
                txtHINBAN.Text = .mstrOutHINBAN
                subMAKER_KeySet()
                subMain()
                mintBoxNo = 3
                txtNM.Focus()
            End If
            .Dispose()
        End With
        mintBoxNo = 3
    End Sub

    Private Sub sub実行処理()
        Dim strMsg As String = ""
        Dim ret As DialogResult
        Dim blnRetResult As Boolean
        Dim blnRet As Boolean

        'メーカー・品番を取得する
        mintMAKER = CInt(txtMAKER.Text)
        ' The key is read from the screen before anything else and is reused for the existence
        ' check, for subKey_Set and for the result messages.
        mstrHINBAN = txtHINBAN.Text.Trim

        '-----------------------------------------------------------
        '実行処理
        '-----------------------------------------------------------
        If gblnIni実行chk = True Then
            If mint処理区分 = 新規 Then
                strMsg = "　新規登録処理　を実行してもいいですか？　"
            ElseIf mint処理区分 = 変更 Then
                strMsg = "　変更登録処理　を実行してもいいですか？　"
            ElseIf mint処理区分 = 削除 Then
                strMsg = "　削除処理　を実行してもいいですか？　"
            End If
            ' Answering No leaves the screen as it is, because the exit skips sub画面初期化 at the end.
            ret = MessageBox.Show(strMsg, "確認", MessageBoxButtons.YesNo)
            If ret = DialogResult.No Then Exit Sub
        End If

        'マスタに既に入力済の品番かチェック
        With gobjHINBAN
            .mintKAISYA = gintIni会社
            .mintMAKER = mintMAKER
            .mstrHINBAN = mstrHINBAN
        End With
        ' Fnc品番_Check reports whether the company, brand and product key exists: a new record
        ' needs it absent, while a change or delete needs it present.
        blnRet = gobjHINBAN.Fnc品番_Check

        If mint処理区分 = 新規 Then

            If blnRet = True Then
                MsgBox("すでに登録されています。" & vbCrLf & vbCrLf & _
                        "メンテナンス中に他で登録されたと思われます。", MsgBoxStyle.OkOnly, "警告")
                blnRetResult = False
            Else
                ' A failed validation exits before sub画面初期化, so the user's input stays on screen
                ' for correction.
                If fnc実行前チェック = False Then Exit Sub
                blnRetResult = fnc新規登録処理()
            End If

        Else
            ' In this branch blnRetResult keeps its default False, so the failure message below is
            ' shown after the warning as well.
            If blnRet = False Then
                MsgBox("まだ登録されていません。" & vbCrLf & vbCrLf & _
                        "メンテナンス中に他で削除されたと思われます。", MsgBoxStyle.OkOnly, "警告")
            Else
                If fnc実行前チェック = False Then Exit Sub
                blnRetResult = fnc変更削除()
            End If
        End If

        If blnRetResult = True Then
            If mint処理区分 = 新規 Then
                CntFP.mcntFPstrMsg = "ブランド : " & mintMAKER & _
                    vbCrLf & "品番: " & mstrHINBAN & vbCrLf & _
                    " を新規登録しました。"
            ElseIf mint処理区分 = 変更 Then
                CntFP.mcntFPstrMsg = "ブランド : " & mintMAKER & _
                    vbCrLf & "品番: " & mstrHINBAN & vbCrLf & _
                    " を変更登録しました。"
            ElseIf mint処理区分 = 削除 Then
                CntFP.mcntFPstrMsg = "ブランド : " & mintMAKER & _
                    vbCrLf & "品番: " & mstrHINBAN & vbCrLf & _
                    " を削除しました。"
            End If
            ' The success text is handed to the function panel through mcntFPstrMsg and shown with
            ' display mode 5 instead of in a message box.
            CntFP.cntsubFP_Disp(5)
        Else
            MsgBox("ブランド : " & mintMAKER & _
                vbCrLf & "品番: " & mstrHINBAN & vbCrLf & _
                " の登録(削除)に失敗しました。")
        End If
        ' Reached after every attempt that was not cancelled or stopped by validation, so the
        ' screen is reset after a failure too.
        Call sub画面初期化()
    End Sub

    Private Function fnc変更削除() As Boolean
        ' Only reached when the mode is not 新規; any mode other than 変更 is treated as a delete.
        If mint処理区分 = 変更 Then
            fnc変更削除 = fnc変更処理()
        Else
            fnc変更削除 = fnc削除処理()
        End If
    End Function

    Private Sub subKey_Set()
        ' Called right before each insert, change or delete, after fnc実行前チェック has cleared
        ' gobjHINBAN. This sets the key, terminal, program ID and staff code again on the object
        ' used for the write.
        With gobjHINBAN
            .mintKAISYA = gintIni会社                       '会社
            .mintMAKER = mintMAKER                          'ブランド
            .mstrHINBAN = mstrHINBAN                        '品番
            .mintTNMTNO = gintIni端末                       '端末名
            .mstrPGMID = gstrPGMID                          'プログラムID
            .mlngTANTO = glngIni担当者                      '担当者CD
        End With
    End Sub

    Private Function fnc実行前チェック() As Boolean
        Dim i As Integer

        ' Everything on gobjHINBAN is cleared before row 0 of mudtHINBAN is filled from the
        ' screen.
        gobjHINBAN.sub品番_Clear_All()
        With gobjHINBAN
            i = 0

            '品番名
            If txtNM.Text = vbNullString Then
                MsgBox("品番名がありません。")
                txtNM.Focus()
                Return False
            End If
            .mudtHINBAN(i).mstrHINBAN_Nm = txtNM.Text

            '季節
            If txtKISETU.Text = vbNullString Then
                MsgBox("季節がありません。")
                txtKISETU.Focus()
                Return False
            End If
            .mudtHINBAN(i).mintKISETU = CInt(txtKISETU.Text)

            'アイテム
            If txtITEM.Text = vbNullString Then
                MsgBox("アイテムがありません。")
                txtITEM.Focus()
                Return False
            End If
            .mudtHINBAN(i).mintITEM = CInt(txtITEM.Text)

            '企画CD１～６
            If txtKIKAKCD1.Text = vbNullString Then
                ' Empty planning codes are stored as 0, and the label number, consignment and amounts
                ' below work the same way.
                .mudtHINBAN(i).mintKIKAKCD1 = 0
            Else
                .mudtHINBAN(i).mintKIKAKCD1 = CInt(txtKIKAKCD1.Text)
            End If

            If txtKIKAKCD2.Text = vbNullString Then
                .mudtHINBAN(i).mintKIKAKCD2 = 0
            Else
                .mudtHINBAN(i).mintKIKAKCD2 = CInt(txtKIKAKCD2.Text)
            End If

            If txtKIKAKCD3.Text = vbNullString Then
                .mudtHINBAN(i).mintKIKAKCD3 = 0
            Else
                .mudtHINBAN(i).mintKIKAKCD3 = CInt(txtKIKAKCD3.Text)
            End If

            If txtKIKAKCD4.Text = vbNullString Then
                .mudtHINBAN(i).mintKIKAKCD4 = 0
            Else
                .mudtHINBAN(i).mintKIKAKCD4 = CInt(txtKIKAKCD4.Text)
            End If

            If txtKIKAKCD5.Text = vbNullString Then
                .mudtHINBAN(i).mintKIKAKCD5 = 0
            Else
                .mudtHINBAN(i).mintKIKAKCD5 = CInt(txtKIKAKCD5.Text)
            End If

            If txtKIKAKCD6.Text = vbNullString Then
                .mudtHINBAN(i).mintKIKAKCD6 = 0
            Else
                .mudtHINBAN(i).mintKIKAKCD6 = CInt(txtKIKAKCD6.Text)
            End If

            '品番区分
            If txtHINKUBN.Text = vbNullString Then
                MsgBox("品番区分がありません。")
                txtHINKUBN.Focus()
                Return False
            End If
            ' The first category part comes from mintBUMON_HINKUBN rather than from the screen;
            ' only the second part is typed in.
            .mudtHINBAN(i).mintHINKUBN1 = mintBUMON_HINKUBN
            .mudtHINBAN(i).mintHINKUBN2 = CInt(txtHINKUBN.Text)

            'ラベル№
            If txtLABELNO.Text = vbNullString Then
                .mudtHINBAN(i).mintLABELNO = 0
            Else
                .mudtHINBAN(i).mintLABELNO = CInt(txtLABELNO.Text)
            End If

            If txtItak.Text = vbNullString Then
                .mudtHINBAN(i).mintITAK = 0
            Else
                .mudtHINBAN(i).mintITAK = CInt(txtItak.Text)
            End If

            '原価
            If txtGenka.Text = vbNullString Then
                .mudtHINBAN(i).mdecGENKA = 0
            Else
                ' Cost, price and retail amounts use CDec, so decimals are kept, unlike the CInt
                ' codes above.
                .mudtHINBAN(i).mdecGENKA = CDec(txtGenka.Text)
            End If

            If txtPres.Text = vbNullString Then
                .mudtHINBAN(i).mdecPRES = 0
            Else
                .mudtHINBAN(i).mdecPRES = CDec(txtPres.Text)
            End If

            If txtUkin.Text = vbNullString Then
                .mudtHINBAN(i).mdecUKIN = 0
            Else
                .mudtHINBAN(i).mdecUKIN = CDec(txtUkin.Text)
            End If
        End With
        Return True
    End Function


    Private Function fnc新規登録処理() As Boolean
        Call subKey_Set()

        Return gobjHINBAN.fnc品番_新規()

    End Function

    Private Function fnc変更処理() As Boolean
        Call subKey_Set()
        Return gobjHINBAN.fnc品番_変更()

    End Function

    Private Function fnc削除処理() As Boolean
        Call subKey_Set()
        Return gobjHINBAN.fnc品番_削除()
    End Function

    Public Sub sub担当者変更(ByVal lngTanto_CD As Long, ByVal blnCheck As Boolean)
        Dim blnRtn As Boolean

        If mblnChk_Cancel = False Then                      'F8 or F3があった場合はチェックは行わない
            gobjTanto.mintKAISYA = gintIni会社              '会社:全社用
            gobjTanto.mlngCD = lngTanto_CD                  '担当者：CD
            ' fncTANTO_Check looks up the staff record for the company and code. A code that is
            ' not found sends focus back to the staff box through subHome_Key_Down(14).
            blnRtn = gobjTanto.fncTANTO_Check
            If blnRtn = True Then
                ' A staff member whose password is 0, or a call with blnCheck False, is accepted
                ' without a prompt. Otherwise the dialog's entry must equal the stored password.
                If gobjTanto.mintPassWord = 0 Or blnCheck = False Then 'パスワード未入力 or チェック不要
                    ' Format with #0 writes the code without grouping or padding; for example,
                    ' 1234 gives "1234" and 0 gives "0".
                    CntHP.mcntHP_NAME(8) = Format(lngTanto_CD, "#0")
                    CntHP.mcntHP_NAME(9) = gobjTanto.mstrTANTO_Name
                    glngIni担当者 = lngTanto_CD                 '担当者チェックＯＫのため、制限時間内は担当者データを保持
                    CntHP.mcntHP_Disp()
                Else
                    'パスワードの入力
                    gobjPassWord.ShowDialog()
                    If gobjTanto.mintPassWord = gobjPassWord.mintPassWord Then  'パスワードチェックＯＫ
                        CntHP.mcntHP_NAME(8) = Format(lngTanto_CD, "#0")
                        CntHP.mcntHP_NAME(9) = gobjTanto.mstrTANTO_Name
                        glngIni担当者 = lngTanto_CD                 '担当者チェックＯＫのため、制限時間内は担当者データを保持
                        CntHP.mcntHP_Disp()
                    Else
                        With gobjCommDB
                            ' When message 32/32 can be fetched, its text is both stored for the
                            ' function panel and shown; otherwise a fixed text is shown. The
                            ' displayed staff stays unchanged either way.
                            If .FncGET_MSG(32, 32) = True Then
                                CntFP.mcntFPstrMsg = .mstrMsg_1
                                MsgBox(.mstrMsg_1, , "警告")
                            Else
                                MsgBox("パスワード違い。担当者入力できません")
                            End If
                        End With
                    End If
                End If
            Else
                subHome_Key_Down(14)                '担当者入力をEnableにし、移動させる（担当者Ｔｂ）
            End If
        End If
        ' Because this reset runs on every path, a cancel flag skips only the current check, not
        ' later ones.
        mblnChk_Cancel = False                                  '初期化
    End Sub

    Public Sub sub担当者チェック(ByVal lngTanto_CD As Long)
        Dim p_flg As Boolean
        p_flg = False

        ' Repeats until the code shown in header slot 8 passes fncTANTO_Check. Passing blnCheck
        ' False means no password prompt appears inside the loop.
        While p_flg = False
            Call sub担当者変更(lngTanto_CD, False)

            gobjTanto.mintKAISYA = gintIni会社              '会社:全社用
            ' Header slot 8 holds text, which Option Strict Off converts to the numeric code
            ' implicitly.
            gobjTanto.mlngCD = CntHP.mcntHP_NAME(8)         '担当者：CD
            p_flg = gobjTanto.fncTANTO_Check

        End While
    End Sub

End Class
