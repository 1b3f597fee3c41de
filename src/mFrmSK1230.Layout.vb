' Lays out the item-entry part of this form from per-row settings in mudt項目Data, and loads a
' product grid from a shared query object. Sub商品表示_Main passes company, maker and part number to
' gobjSyohn, lets it fill the shared table gdtbSyohn, and shows dgvSyohn only when that lookup
' returns True. sub画面項目セット処理 places rows 2 and 3 directly, then clears the enabled flags for 4–19
' and runs one routine for each row 4–18 that passes the level check. Each routine reads its row's
' caption, line, column positions, tab index, tab stop and tag, applies them to a label, an input
' box and sometimes a read-only name box, and sets an enabled flag in Me.mbln有効 that it copies
' into gobjHINBAN.mbln有効. mudt項目Data must hold at least rows 1–18, and the gintIni levels must be
' set, before the layout routine runs.
Partial Public Class mFrmSK1230
    Inherits System.Windows.Forms.Form



#Region " 画面項目表示処理 "
    '---------------------------------------------------------------------------------------
    ' Description   : 商品マスタ検索処理
    ' Note          : 
    '---------------------------------------------------------------------------------------
    Private Sub Sub商品表示_Main()
        ' The grid is hidden and the table emptied before the lookup, so a lookup that returns
        ' False leaves the grid hidden over an empty table rather than showing the previous part
        ' number's rows.
        Me.dgvSyohn.Visible = False
        gdtbSyohn.Clear()

        ' These three inputs must be set on the shared object before Fnc品番より代表商品 runs, because the
        ' call takes only the table to fill as its argument.
        With gobjSyohn
            .mintKaisya = gintIni会社
            .mintMaker = mintMAKER
            .mstrHINBAN = Me.mstrHINBAN

            ' The lookup writes its rows into gdtbSyohn, the same table bound to the grid, and
            ' only a True result makes the grid visible again.
            If .Fnc品番より代表商品(gdtbSyohn) = True Then
                ' The width depends only on the row count: 11 or more rows give 952, while 10 or
                ' fewer give 934, so the grid is 18 pixels wider when it holds more than 10 rows.
                If gdtbSyohn.Rows.Count > 10 Then
                    Me.dgvSyohn.Width = 952
                Else
                    Me.dgvSyohn.Width = 934
                End If
                ' The same shared table is bound again on every search, and Refresh repaints the
                ' grid with the rows the lookup has just filled.
                Me.dgvSyohn.DataSource = gdtbSyohn
                Me.dgvSyohn.Refresh()
                Me.dgvSyohn.Visible = True
            Else
                ' データなし
            End If
        End With
    End Sub


    '---------------------------------------------------------------------------------------
    ' Description   : 画面項目セット処理
    ' Note          :　商品マスタ取得データにてコントロールセット
    '---------------------------------------------------------------------------------------
    Private Sub sub画面項目セット処理()
        ' intIndex is both the row number into mudt項目Data and, for most rows, the index into the
        ' enabled-flag arrays.
        Dim intIndex As Integer

        ' Row 1 supplies only its trimmed memo text, which goes into slot 0 of CntHP's name list,
        ' and no control is placed from it.
        CntHP.mcntHP_NAME(0) = mudt項目Data(1).mstrMemo1.Trim

        ' 品番前半 ＋ メーカー名
        intIndex = 2
        ' This sets the pattern every row follows. mintLine becomes Top for all of the row's
        ' controls so they share one line, and mintPos1, mintPos2 and mintPos3 give the Left of
        ' the label, the input box and the name box.
        With lblMaker
            .TabStop = False
            .Visible = True
            .Text = mudt項目Data(intIndex).mstrName
            .Top = mudt項目Data(intIndex).mintLine
            .Left = mudt項目Data(intIndex).mintPos1
            .Tag = mudt項目Data(intIndex).mintTag
        End With
        ' Tab order and tab stop come from the row data, so the order of fields on screen is
        ' controlled by mudt項目Data and not by the designer.
        With txtMAKER
            .Visible = True
            .Top = mudt項目Data(intIndex).mintLine
            .Left = mudt項目Data(intIndex).mintPos2
            .TabIndex = mudt項目Data(intIndex).mintIndex
            .TabStop = mudt項目Data(intIndex).mintTabStop
            .Tag = mudt項目Data(intIndex).mintTag
        End With
        ' Name boxes are for display only: they never take a tab stop and get the same light
        ' background (C0, C0, FF) as every other name box in this file.
        With txtMAKER_NM
            .TabStop = False
            .Visible = True
            .Top = mudt項目Data(intIndex).mintLine
            .Left = mudt項目Data(intIndex).mintPos3
            .BackColor = Color.FromArgb(&HC0, &HC0, &HFF)
        End With
        ' Rows 2 and 3 are enabled with no level check, and only in Me.mbln有効. gobjHINBAN's flags
        ' for these two indices are not touched here.
        Me.mbln有効(intIndex) = True

        ' 品番後半
        intIndex = 3
        With lblHinban
            .TabStop = False
            .Visible = True
            .Text = mudt項目Data(intIndex).mstrName
            .Top = mudt項目Data(intIndex).mintLine
            .Left = mudt項目Data(intIndex).mintPos1
            .Tag = mudt項目Data(intIndex).mintTag
        End With
        ' The part-number box accepts 15 characters, with MaxLength and NnsMaxByte kept equal.
        ' Unlike the later code boxes, its NnsMode is IME_NOCNTROL rather than IME_DISABLED.
        With txtHINBAN
            .Visible = True
            .Top = mudt項目Data(intIndex).mintLine
            .Left = mudt項目Data(intIndex).mintPos2
            .TabIndex = mudt項目Data(intIndex).mintIndex
            .TabStop = mudt項目Data(intIndex).mintTabStop
            .NnsMode = NnsTextBox.NnsTextBox.USE_MODE.IME_NOCNTROL
            .Tag = mudt項目Data(intIndex).mintTag
            .MaxLength = 15
            .NnsMaxByte = 15
        End With
        Me.mbln有効(intIndex) = True

        ' 品番名
        ' The flags are cleared before any row sets them, since a row may set another row's
        ' flag, so a field that fails the check ends up disabled even if an earlier call
        ' enabled it.
        For intIndex = 4 To 19
            Me.mbln有効(intIndex) = False
            ' gobjHINBAN keeps its own flag array. Clearing both arrays in the same pass makes
            ' them agree before any row routine copies a value across.
            gobjHINBAN.mbln有効(intIndex) = False
        Next intIndex
        ' The clearing loop reaches 19 but this loop stops at 18, so index 19 can only become True
        ' through row 15's routine.
        For intIndex = 4 To 18
            ' A row is shown only if its level is above zero and at least one of the terminal or
            ' staff levels is not higher than it. For example, level 3 with terminal level 5 and
            ' staff level 2 passes because 3 >= 2, while a level of 0 never passes. Rows that fail
            ' call nothing here, so this method never hides their controls or resets their
            ' position and tab index.
            If (mudt項目Data(intIndex).mintLevel > 0) AndAlso (mudt項目Data(intIndex).mintLevel >= gintIni端末Level Or mudt項目Data(intIndex).mintLevel >= gintIni担当Level) Then
                ' Not every routine sets the flag at its own row index: row 13 also sets 14,
                ' row 14 sets 15, row 15 sets 19, row 16 sets 17 and row 17 sets 18. Keep
                ' these offsets in mind when changing the order of the rows or the cases.
                Select Case intIndex
                    Case 4
                        Call sub品番名(intIndex)
                    Case 5
                        Call sub季節(intIndex)
                    Case 6
                        Call subアイテム区分(intIndex)
                    Case 7
                        Call sub企画コード1(intIndex)
                    Case 8
                        Call sub企画コード2(intIndex)
                    Case 9
                        Call sub企画コード3(intIndex)
                    Case 10
                        Call sub企画コード4(intIndex)
                    Case 11
                        Call sub企画コード5(intIndex)
                    Case 12
                        Call sub企画コード6(intIndex)
                    Case 13
                        Call sub品番区分1(intIndex)
                    Case 14
                        Call subラベル(intIndex)
                    Case 15
                        Call sub委託(intIndex)
                    Case 16
                        Call sub原価(intIndex)
                    Case 17
                        Call subプレス(intIndex)
                    Case 18
                        Call sub上代(intIndex)
                End Select
                ' gintLastWelvolor holds the highest tab index among the rows that passed the
                ' level check. Here it only ever grows, so a later call never lowers it, and rows
                ' 2 and 3 are not counted.
                If mudt項目Data(intIndex).mintIndex > gintLastWelvolor Then
                    gintLastWelvolor = mudt項目Data(intIndex).mintIndex
                End If
            End If
        Next intIndex
    End Sub

    ' 品番名
    Private Sub sub品番名(ByVal intIndex As Integer)
        ' The name label gets no Tag, unlike the maker, part-number, season and item labels.
        With lblNm
            .TabStop = False
            .Visible = True
            .Text = mudt項目Data(intIndex).mstrName
            .Top = mudt項目Data(intIndex).mintLine
            .Left = mudt項目Data(intIndex).mintPos1
        End With
        With txtNM
            .Visible = True
            .Top = mudt項目Data(intIndex).mintLine
            .Left = mudt項目Data(intIndex).mintPos2
            .TabIndex = mudt項目Data(intIndex).mintIndex
            .TabStop = mudt項目Data(intIndex).mintTabStop
            .Tag = mudt項目Data(intIndex).mintTag
            ' The part name allows 20 characters, again with MaxLength and NnsMaxByte set to the
            ' same value.
            .MaxLength = 20
            .NnsMaxByte = 20
        End With
        ' Row 4 sets the flag at its own index and then mirrors it, as every routine in this file
        ' does for each index it sets, so both arrays stay equal for the indices that are touched.
        Me.mbln有効(intIndex) = True
        gobjHINBAN.mbln有効(intIndex) = Me.mbln有効(intIndex)
    End Sub

    ' 季節
    Private Sub sub季節(ByVal intIndex As Integer)
        With lblKISETU
            .TabStop = False
            .Visible = True
            .Text = mudt項目Data(intIndex).mstrName
            .Top = mudt項目Data(intIndex).mintLine
            .Left = mudt項目Data(intIndex).mintPos1
            .Tag = mudt項目Data(intIndex).mintTag
        End With
        ' The season code is limited to 4 characters. It is the only box here whose standard
        ' ImeMode is Disable; the other code boxes use NoControl alongside NnsMode IME_DISABLED.
        With txtKISETU
            .Visible = True
            .Top = mudt項目Data(intIndex).mintLine
            .Left = mudt項目Data(intIndex).mintPos2
            .TabIndex = mudt項目Data(intIndex).mintIndex
            .TabStop = mudt項目Data(intIndex).mintTabStop
            .Tag = mudt項目Data(intIndex).mintTag
            .MaxLength = 4
            .NnsMaxByte = 4
            .ImeMode = Windows.Forms.ImeMode.Disable
            .NnsMode = NnsTextBox.NnsTextBox.USE_MODE.IME_DISABLED
        End With
        With txtKISETU_NM
            .Visible = True
            .Top = mudt項目Data(intIndex).mintLine
            .Left = mudt項目Data(intIndex).mintPos3
            .TabStop = False
            .BackColor = Color.FromArgb(&HC0, &HC0, &HFF)
        End With
        Me.mbln有効(intIndex) = True
        gobjHINBAN.mbln有効(intIndex) = Me.mbln有効(intIndex)
    End Sub

    ' アイテム区分
    Private Sub subアイテム区分(ByVal intIndex As Integer)
        With lblITEM
            .Visible = True
            .Text = mudt項目Data(intIndex).mstrName
            .Top = mudt項目Data(intIndex).mintLine
            .Left = mudt項目Data(intIndex).mintPos1
            .TabStop = False
            .Tag = mudt項目Data(intIndex).mintTag
        End With
        ' The item code also allows 4 characters. Its description box sits at mintPos3 on the same
        ' line and is read-only like the other name boxes.
        With txtITEM
            .Visible = True
            .Top = mudt項目Data(intIndex).mintLine
            .Left = mudt項目Data(intIndex).mintPos2
            .TabIndex = mudt項目Data(intIndex).mintIndex
            .TabStop = mudt項目Data(intIndex).mintTabStop
            .MaxLength = 4
            .NnsMaxByte = 4
            .ImeMode = Windows.Forms.ImeMode.NoControl
            .NnsMode = NnsTextBox.NnsTextBox.USE_MODE.IME_DISABLED
            .Tag = mudt項目Data(intIndex).mintTag
        End With
        With txtITEM_NM
            .Visible = True
            .Top = mudt項目Data(intIndex).mintLine
            .Left = mudt項目Data(intIndex).mintPos3
            .TabStop = False
            .BackColor = Color.FromArgb(&HC0, &HC0, &HFF)
        End With
        Me.mbln有効(intIndex) = True
        gobjHINBAN.mbln有効(intIndex) = Me.mbln有効(intIndex)
    End Sub

    ' 企画コード1
    Private Sub sub企画コード1(ByVal intIndex As Integer)
        ' The planning-code labels get no Tag, so only their input boxes carry one.
        With Me.lblKIKAKCD1
            .TabStop = False
            .Visible = True
            .Text = mudt項目Data(intIndex).mstrName
            .Top = mudt項目Data(intIndex).mintLine
            .Left = mudt項目Data(intIndex).mintPos1
        End With
        With txtKIKAKCD1
            .Visible = True
            .Top = mudt項目Data(intIndex).mintLine
            .Left = mudt項目Data(intIndex).mintPos2
            .TabIndex = mudt項目Data(intIndex).mintIndex
            .TabStop = mudt項目Data(intIndex).mintTabStop
            .Tag = mudt項目Data(intIndex).mintTag
            ' Each of the six planning codes allows 3 characters, and each has its own name box at
            ' mintPos3.
            .MaxLength = 3
            .NnsMaxByte = 3
            .NnsMode = NnsTextBox.NnsTextBox.USE_MODE.IME_DISABLED
        End With
        With txtKIKAKCD1_NM
            .TabStop = False
            .Visible = True
            .Top = mudt項目Data(intIndex).mintLine
            .Left = mudt項目Data(intIndex).mintPos3
            .BackColor = Color.FromArgb(&HC0, &HC0, &HFF)
        End With
        Me.mbln有効(intIndex) = True
        gobjHINBAN.mbln有効(intIndex) = Me.mbln有効(intIndex)
    End Sub

    ' 企画コード2
    Private Sub sub企画コード2(ByVal intIndex As Integer)
        With Me.lblKIKAKCD2
            .TabStop = False
            .Visible = True
            .Text = mudt項目Data(intIndex).mstrName
            .Top = mudt項目Data(intIndex).mintLine
            .Left = mudt項目Data(intIndex).mintPos1
        End With
        With txtKIKAKCD2
            .Visible = True
            .Top = mudt項目Data(intIndex).mintLine
            .Left = mudt項目Data(intIndex).mintPos2
            .TabIndex = mudt項目Data(intIndex).mintIndex
            .TabStop = mudt項目Data(intIndex).mintTabStop
            .Tag = mudt項目Data(intIndex).mintTag
            ' This second Tag assignment replaces the row's mintTag, so txtKIKAKCD2 always carries
            ' Tag 8 whatever row 8's data says.
            .Tag = 8            ' 工程順としているため
            .MaxLength = 3
            .NnsMaxByte = 3
            .NnsMode = NnsTextBox.NnsTextBox.USE_MODE.IME_DISABLED
        End With
        With txtKIKAKCD2_NM
            .TabStop = False
            .Visible = True
            .Top = mudt項目Data(intIndex).mintLine
            .Left = mudt項目Data(intIndex).mintPos3
            .BackColor = Color.FromArgb(&HC0, &HC0, &HFF)
        End With
        Me.mbln有効(intIndex) = True
        gobjHINBAN.mbln有効(intIndex) = Me.mbln有効(intIndex)
    End Sub

    ' 企画コード3
    Private Sub sub企画コード3(ByVal intIndex As Integer)
        With Me.lblKIKAKCD3
            .TabStop = False
            .Visible = True
            .Text = mudt項目Data(intIndex).mstrName
            .Top = mudt項目Data(intIndex).mintLine
            .Left = mudt項目Data(intIndex).mintPos1
        End With
        With txtKIKAKCD3
            .Visible = True
            .Top = mudt項目Data(intIndex).mintLine
            .Left = mudt項目Data(intIndex).mintPos2
            .TabIndex = mudt項目Data(intIndex).mintIndex
            .TabStop = mudt項目Data(intIndex).mintTabStop
            .Tag = mudt項目Data(intIndex).mintTag
            .MaxLength = 3
            .NnsMaxByte = 3
            .NnsMode = NnsTextBox.NnsTextBox.USE_MODE.IME_DISABLED
        End With
        With txtKIKAKCD3_NM
            .TabStop = False
            .Visible = True
            .Top = mudt項目Data(intIndex).mintLine
            .Left = mudt項目Data(intIndex).mintPos3
            .BackColor = Color.FromArgb(&HC0, &HC0, &HFF)
        End With
        Me.mbln有効(intIndex) = True
        gobjHINBAN.mbln有効(intIndex) = Me.mbln有効(intIndex)
    End Sub

    ' 企画コード4
    Private Sub sub企画コード4(ByVal intIndex As Integer)
        With Me.lblKIKAKCD4
            .TabStop = False
            .Visible = True
            .Text = mudt項目Data(intIndex).mstrName
            .Top = mudt項目Data(intIndex).mintLine
            .Left = mudt項目Data(intIndex).mintPos1
        End With
        With txtKIKAKCD4
            .Visible = True
            .Top = mudt項目Data(intIndex).mintLine
            .Left = mudt項目Data(intIndex).mintPos2
            .TabIndex = mudt項目Data(intIndex).mintIndex
            .TabStop = mudt項目Data(intIndex).mintTabStop
            .Tag = mudt項目Data(intIndex).mintTag
            .MaxLength = 3
            .NnsMaxByte = 3
            .NnsMode = NnsTextBox.NnsTextBox.USE_MODE.IME_DISABLED
        End With
        With txtKIKAKCD4_NM
            .TabStop = False
            .Visible = True
            .Top = mudt項目Data(intIndex).mintLine
            .Left = mudt項目Data(intIndex).mintPos3
            .BackColor = Color.FromArgb(&HC0, &HC0, &HFF)
        End With
        Me.mbln有効(intIndex) = True
        gobjHINBAN.mbln有効(intIndex) = Me.mbln有効(intIndex)
    End Sub

    ' 企画コード5
    Private Sub sub企画コード5(ByVal intIndex As Integer)
        With Me.lblKIKAKCD5
            .TabStop = False
            .Visible = True
            .Text = mudt項目Data(intIndex).mstrName
            .Top = mudt項目Data(intIndex).mintLine
            .Left = mudt項目Data(intIndex).mintPos1
        End With
        With txtKIKAKCD5
            .Visible = True
            .Top = mudt項目Data(intIndex).mintLine
            .Left = mudt項目Data(intIndex).mintPos2
            .TabIndex = mudt項目Data(intIndex).mintIndex
            .TabStop = mudt項目Data(intIndex).mintTabStop
            .Tag = mudt項目Data(intIndex).mintTag
            .MaxLength = 3
            .NnsMaxByte = 3
            .NnsMode = NnsTextBox.NnsTextBox.USE_MODE.IME_DISABLED
        End With
        With txtKIKAKCD5_NM
            .TabStop = False
            .Visible = True
            .Top = mudt項目Data(intIndex).mintLine
            .Left = mudt項目Data(intIndex).mintPos3
            .BackColor = Color.FromArgb(&HC0, &HC0, &HFF)
        End With
        Me.mbln有効(intIndex) = True
        gobjHINBAN.mbln有効(intIndex) = Me.mbln有効(intIndex)
    End Sub

    ' 企画コード6
    Private Sub sub企画コード6(ByVal intIndex As Integer)
        With Me.lblKIKAKCD6
            .TabStop = False
            .Visible = True
            .Text = mudt項目Data(intIndex).mstrName
            .Top = mudt項目Data(intIndex).mintLine
            .Left = mudt項目Data(intIndex).mintPos1
        End With
        With txtKIKAKCD6
            .Visible = True
            .Top = mudt項目Data(intIndex).mintLine
            .Left = mudt項目Data(intIndex).mintPos2
            .TabIndex = mudt項目Data(intIndex).mintIndex
            .TabStop = mudt項目Data(intIndex).mintTabStop
            .Tag = mudt項目Data(intIndex).mintTag
            .MaxLength = 3
            .NnsMaxByte = 3
            .NnsMode = NnsTextBox.NnsTextBox.USE_MODE.IME_DISABLED
        End With
        With txtKIKAKCD6_NM
            .TabStop = False
            .Visible = True
            .Top = mudt項目Data(intIndex).mintLine
            .Left = mudt項目Data(intIndex).mintPos3
            .BackColor = Color.FromArgb(&HC0, &HC0, &HFF)
        End With
        Me.mbln有効(intIndex) = True
        gobjHINBAN.mbln有効(intIndex) = Me.mbln有効(intIndex)
    End Sub

    ' 品番区分1
    Private Sub sub品番区分1(ByVal intIndex As Integer)
        With Me.lblHINKUBN
            .TabStop = False
            .Visible = True
            .Text = mudt項目Data(intIndex).mstrName
            .Top = mudt項目Data(intIndex).mintLine
            .Left = mudt項目Data(intIndex).mintPos1
        End With
        ' The part-category code allows 3 characters, with NoControl ImeMode and IME_DISABLED
        ' NnsMode.
        With txtHINKUBN
            .Visible = True
            .Top = mudt項目Data(intIndex).mintLine
            .Left = mudt項目Data(intIndex).mintPos2
            .TabIndex = mudt項目Data(intIndex).mintIndex
            .TabStop = mudt項目Data(intIndex).mintTabStop
            .Tag = mudt項目Data(intIndex).mintTag
            .MaxLength = 3
            .NnsMaxByte = 3
            .ImeMode = Windows.Forms.ImeMode.NoControl
            .NnsMode = NnsTextBox.NnsTextBox.USE_MODE.IME_DISABLED
        End With
        With txtHINKUBN_NM
            .TabStop = False
            .Visible = True
            .Top = mudt項目Data(intIndex).mintLine
            .Left = mudt項目Data(intIndex).mintPos3
            .BackColor = Color.FromArgb(&HC0, &HC0, &HFF)
        End With
        Me.mbln有効(intIndex) = True
        ' Index 14 is enabled together with 13. If row 13 passes the level check, flag 14 is True
        ' even when row 14 fails its own check, and if row 13 fails, flag 14 stays False even when
        ' row 14's controls are shown.
        Me.mbln有効(14) = True
        gobjHINBAN.mbln有効(intIndex) = Me.mbln有効(intIndex)
        gobjHINBAN.mbln有効(14) = Me.mbln有効(14)
    End Sub

    ' ラベルNo
    Private Sub subラベル(ByVal intIndex As Integer)
        With lblLABELNO
            .TabStop = False
            .Visible = True
            .Text = mudt項目Data(intIndex).mstrName
            .Top = mudt項目Data(intIndex).mintLine
            .Left = mudt項目Data(intIndex).mintPos1
        End With
        ' The label-number box allows 2 characters and has a name box beside it.
        With txtLABELNO
            .Visible = True
            .Top = mudt項目Data(intIndex).mintLine
            .Left = mudt項目Data(intIndex).mintPos2
            .TabIndex = mudt項目Data(intIndex).mintIndex
            .TabStop = mudt項目Data(intIndex).mintTabStop
            .Tag = mudt項目Data(intIndex).mintTag
            .MaxLength = 2
            .NnsMaxByte = 2
            .ImeMode = Windows.Forms.ImeMode.NoControl
            .NnsMode = NnsTextBox.NnsTextBox.USE_MODE.IME_DISABLED
        End With
        With txtLABELNO_NM
            .TabStop = False
            .Visible = True
            .Top = mudt項目Data(intIndex).mintLine
            .Left = mudt項目Data(intIndex).mintPos3
            .BackColor = Color.FromArgb(&HC0, &HC0, &HFF)
        End With
        ' Row 14 raises flag 15, not 14. If row 14 passes and row 15 fails, flag 15 still ends up
        ' True.
        Me.mbln有効(15) = True
        gobjHINBAN.mbln有効(15) = Me.mbln有効(15)
    End Sub

    ' 委託
    Private Sub sub委託(ByVal intIndex As Integer)
        With lblItak
            .TabStop = False
            .Visible = True
            .Text = mudt項目Data(intIndex).mstrName
            .Top = mudt項目Data(intIndex).mintLine
            .Left = mudt項目Data(intIndex).mintPos1
        End With
        ' The consignment field is a single character and has no name box, so only a label and an
        ' input box are placed.
        With txtItak
            .Visible = True
            .Top = mudt項目Data(intIndex).mintLine
            .Left = mudt項目Data(intIndex).mintPos2
            .TabIndex = mudt項目Data(intIndex).mintIndex
            .TabStop = mudt項目Data(intIndex).mintTabStop
            .Tag = mudt項目Data(intIndex).mintTag
            .MaxLength = 1
            .NnsMaxByte = 1
            .ImeMode = Windows.Forms.ImeMode.NoControl
            .NnsMode = NnsTextBox.NnsTextBox.USE_MODE.IME_DISABLED
        End With
        ' Row 15 raises flag 19, which is the only way index 19 becomes True after the clearing
        ' loop.
        Me.mbln有効(19) = True
        gobjHINBAN.mbln有効(19) = Me.mbln有効(19)
    End Sub

    ' 原価
    Private Sub sub原価(ByVal intIndex As Integer)
        With lblGenka
            .TabStop = False
            .Visible = True
            .Text = mudt項目Data(intIndex).mstrName
            .Top = mudt項目Data(intIndex).mintLine
            .Left = mudt項目Data(intIndex).mintPos1
        End With
        ' The cost box allows 10 characters and, like the press field, has no name box.
        With txtGenka
            .Visible = True
            .Top = mudt項目Data(intIndex).mintLine
            .Left = mudt項目Data(intIndex).mintPos2
            .TabIndex = mudt項目Data(intIndex).mintIndex
            .TabStop = mudt項目Data(intIndex).mintTabStop
            .Tag = mudt項目Data(intIndex).mintTag
            .MaxLength = 10
            .NnsMaxByte = 10
            .ImeMode = Windows.Forms.ImeMode.NoControl
            .NnsMode = NnsTextBox.NnsTextBox.USE_MODE.IME_DISABLED
        End With
        ' The flag for cost is 17 rather than the row index.
        Me.mbln有効(17) = True
        gobjHINBAN.mbln有効(17) = Me.mbln有効(17)
    End Sub

    ' プレス
    Private Sub subプレス(ByVal intIndex As Integer)
        With lblPres
            .TabStop = False
            .Visible = True
            .Text = mudt項目Data(intIndex).mstrName
            .Top = mudt項目Data(intIndex).mintLine
            .Left = mudt項目Data(intIndex).mintPos1
        End With
        ' The press field takes 10 characters, with NoControl ImeMode and IME_DISABLED NnsMode
        ' like the cost field above.
        With txtPres
            .Visible = True
            .Top = mudt項目Data(intIndex).mintLine
            .Left = mudt項目Data(intIndex).mintPos2
            .TabIndex = mudt項目Data(intIndex).mintIndex
            .TabStop = mudt項目Data(intIndex).mintTabStop
            .Tag = mudt項目Data(intIndex).mintTag
            .MaxLength = 10
            .NnsMaxByte = 10
            .ImeMode = Windows.Forms.ImeMode.NoControl
            .NnsMode = NnsTextBox.NnsTextBox.USE_MODE.IME_DISABLED
        End With
        ' Row 17 raises flag 18, not 17. Flag 17 comes from row 16, so passing row 17's level
        ' check does not enable index 17.
        Me.mbln有効(18) = True
        gobjHINBAN.mbln有効(18) = Me.mbln有効(18)
    End Sub

#End Region


End Class
