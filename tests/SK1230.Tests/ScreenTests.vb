' Jobs 3, 9, 14, 15 and 16: name lookups on leaving a box, modes, field entry and the keys.
Imports System.Reflection

Public Class ScreenTests

    <Fact>
    Public Sub Brand_shows_its_name_or_that_there_is_none()
        RunProgram(
            Sub(frm)
                ' Moving focus to the item-number box leaves the brand box, which looks up the
                ' brand name.
                TypeInto(frm, "txtMAKER", "10")
                MoveTo(frm, "txtHINBAN")
                Assert.Equal("ウェルボーロ", Box(frm, "txtMAKER_NM").Text)
                TypeInto(frm, "txtMAKER", "99")
                MoveTo(frm, "txtHINBAN")
                Assert.Equal("ブランドがありません", Box(frm, "txtMAKER_NM").Text)
                ' An item number left with the brand box empty loads nothing.
                TypeInto(frm, "txtMAKER", "10")
                ' Setting Text directly fires no leave, so the empty brand is only seen when
                ' txtHINBAN is left. The name then says there is no brand, and the mode stays
                ' free.
                Box(frm, "txtMAKER").Text = ""
                TypeInto(frm, "txtHINBAN", "A1001")
                MoveTo(frm, "txtNM")
                Assert.Equal("ブランドがありません", Box(frm, "txtMAKER_NM").Text)
                Assert.Equal(gstrフリー処理, frm.lbl処理区分.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub Leaving_a_box_looks_up_season_item_specs_class_and_label()
        RunProgram(
            Sub(frm)
                ' TypeInto into the item box leaves the season box, and that leave looks up the
                ' season name checked next.
                TypeInto(frm, "txtKISETU", "1")
                TypeInto(frm, "txtITEM", "300")
                Assert.Equal("春夏", Box(frm, "txtKISETU_NM").Text)
                ' An unknown season or class leaves its name blank.
                TypeInto(frm, "txtKISETU", "9")
                MoveTo(frm, "txtITEM")
                Assert.Equal("", Box(frm, "txtKISETU_NM").Text)

                TypeInto(frm, "txtITEM", "300")
                MoveTo(frm, "txtKIKAKCD1")
                ' Item 300 and item 999 give different messages, so the lookup tells these two
                ' cases apart.
                Assert.Equal("品番区分がありません", Box(frm, "txtITEM_NM").Text)
                TypeInto(frm, "txtITEM", "999")
                MoveTo(frm, "txtKIKAKCD1")
                Assert.Equal("アイテムがありません", Box(frm, "txtITEM_NM").Text)
                TypeInto(frm, "txtITEM", "100")
                TypeInto(frm, "txtKIKAKCD1", "2")
                Assert.Equal("ジャケット", Box(frm, "txtITEM_NM").Text)
                ' Leaving the item box with item 100 also sets the captions of the spec labels.
                Assert.Equal("丈*:", Find(Of Label)(frm, "lblKIKAKCD3").Text)

                ' Each TypeInto leaves the box typed before it, so every name checked belongs to
                ' the previous box: spec 1 here, spec 6 after class, and class after label.
                TypeInto(frm, "txtKIKAKCD6", "1")
                Assert.Equal("綿", Box(frm, "txtKIKAKCD1_NM").Text)
                TypeInto(frm, "txtHINKUBN", "2")
                Assert.Equal("国産", Box(frm, "txtKIKAKCD6_NM").Text)
                TypeInto(frm, "txtLABELNO", "2")
                Assert.Equal("新作", Box(frm, "txtHINKUBN_NM").Text)
                TypeInto(frm, "txtHINKUBN", "7")
                MoveTo(frm, "txtNM")
                Assert.Equal("", Box(frm, "txtHINKUBN_NM").Text)

                TypeInto(frm, "txtLABELNO", "2")
                MoveTo(frm, "txtNM")
                Assert.Equal("プリント", Box(frm, "txtLABELNO_NM").Text)
                TypeInto(frm, "txtLABELNO", "9")
                MoveTo(frm, "txtNM")
                Assert.Equal("ラベルがありません", Box(frm, "txtLABELNO_NM").Text)

                ' An item left again looks up each filled spec slot, whichever slots are blank.
                TypeInto(frm, "txtITEM", "100")
                MoveTo(frm, "txtNM")
                Assert.Equal("国産", Box(frm, "txtKIKAKCD6_NM").Text)
                ' Spec slot 1 is emptied without a leave, so on the next leave of the item box
                ' slot 1 is blank while slot 6 is still filled.
                Box(frm, "txtKIKAKCD1").Text = ""
                TypeInto(frm, "txtITEM", "100")
                MoveTo(frm, "txtNM")
                Assert.Equal("国産", Box(frm, "txtKIKAKCD6_NM").Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub Mode_keys_set_colour_and_caption_and_F3_clears_the_screen()
        RunProgram(
            Sub(frm)
                ' Each tuple holds a mode key, its caption, the caption's text colour and the
                ' form's back colour; F5 comes last, so the screen ends in free mode.
                Dim modes = {(Keys.F6, gstr新規処理, gcolF新規, gcolB新規), (Keys.F7, gstr変更処理, gcolF変更, gcolB変更),
                             (Keys.F8, gstr削除処理, gcolF削除, gcolB削除), (Keys.F5, gstrフリー処理, gcolFフリー, gcolBフリー)}
                For Each m In modes
                    Press(frm, m.Item1)
                    Assert.Equal(m.Item2, frm.lbl処理区分.Text)
                    Assert.Equal(m.Item3, frm.lbl処理区分.ForeColor)
                    Assert.Equal(m.Item4, frm.BackColor)
                Next

                ' An item is loaded so that F3 has names, a visible product grid and a locked
                ' item-number box to clear.
                LoadItem(frm, "10", "A1001")
                Press(frm, Keys.F3)
                Assert.Equal("", Box(frm, "txtMAKER").Text)
                Assert.Equal("", Box(frm, "txtNM").Text)
                Assert.Equal("", Box(frm, "txtKISETU_NM").Text)
                Assert.False(frm.dgvSyohn.Visible)
                Assert.True(Box(frm, "txtHINBAN").Enabled)
                Assert.Equal(gstrフリー処理, frm.lbl処理区分.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub Entry_boxes_move_on_select_all_and_keep_to_digits_and_bytes()
        RunProgram(
            Sub(frm)
                Dim txtMAKER As NnsTextBox.NnsTextBox = Box(frm, "txtMAKER")
                ' KeyPress returns Handled, and True means the box refused the character: the
                ' brand box takes the digit "5" and refuses the letter "a".
                Assert.True(KeyPress(txtMAKER, "a"c))
                Assert.False(KeyPress(txtMAKER, "5"c))
                ' The code and amount boxes that the layout turns to IME_DISABLED take digits only too.
                Assert.True(KeyPress(Box(frm, "txtKISETU"), "S"c))
                Dim txtNM As NnsTextBox.NnsTextBox = Box(frm, "txtNM")
                ' With ten full-width characters the name box refuses one more character; with
                ' nine it still takes one, so the limit is counted in bytes rather than
                ' characters.
                txtNM.Text = "品番名品番名品番名品"
                Assert.True(KeyPress(txtNM, "x"c))
                txtNM.Text = "品番名品番名品番名"
                Assert.False(KeyPress(txtNM, "x"c))

                TypeInto(frm, "txtMAKER", "10")
                ' Enter moves focus on to the next entry box.
                Press(txtMAKER, Keys.Enter)
                Assert.Same(Box(frm, "txtHINBAN"), frm.ActiveControl)
                MoveTo(frm, "txtMAKER")
                ' Entering the box selects all of its text, which is the two characters of "10".
                Assert.Equal(2, txtMAKER.SelectionLength)
            End Sub)
    End Sub

    <Fact>
    Public Sub A_value_out_of_range_is_flagged_and_makes_F12_move_on_instead_of_running()
        ' nm is reset so that the final check does not depend on what earlier tests left in the
        ' row.
        Execute("UPDATE hinban SET nm = '長袖シャツ' WHERE maker = 20 AND hinban = 'S2001'")
        RunProgram(
            Sub(frm)
                gblnIni実行chk = False
                TypeInto(frm, "txtMAKER", "0")
                MoveTo(frm, "txtHINBAN")
                Assert.Equal("入力は 9桁までです。", Messages(0))
                ' An out-of-range value sets both the box's own flag and the shared flag. A valid
                ' value typed and left clears the shared flag again, as the next check shows.
                Assert.True(Box(frm, "txtMAKER").NnsErrValue)
                Assert.True(NnsTextBox.NnsTextBox.NnsErrValueSh)
                TypeInto(frm, "txtMAKER", "20")
                MoveTo(frm, "txtHINBAN")
                Assert.False(NnsTextBox.NnsTextBox.NnsErrValueSh)

                LoadItem(frm, "20", "S2001")
                Box(frm, "txtNM").Text = "書かれない"
                ' As a box left out of range leaves it.
                NnsTextBox.NnsTextBox.NnsErrValueSh = True
                ' While the shared flag is set, F12 moves focus away from the name box and writes
                ' nothing. The mode stays change, and nm in the table keeps its old value.
                Press(frm, Keys.F12)
                Assert.NotSame(Box(frm, "txtNM"), frm.ActiveControl)
                Assert.Equal(gstr変更処理, frm.lbl処理区分.Text)
            End Sub)
        Assert.Equal("長袖シャツ", Query("SELECT nm FROM hinban WHERE maker = 20 AND hinban = 'S2001'").Rows(0)("nm"))
    End Sub

    <Fact>
    Public Sub Function_keys_raise_only_enabled_keys_page_two_with_shift_and_show_messages()
        RunProgram(
            Sub(frm)
                Dim lstKey As New List(Of Integer)
                AddHandler frm.CntFP.cntFkey_Down, Sub(e) lstKey.Add(e)
                ' In free mode F12 is disabled, so no cntFkey_Down event is raised.
                Press(frm, Keys.F12)
                Assert.Empty(lstKey)

                ' Shift+F1 is reported as key 13, the first key of page two, and opens a master
                ' search dialog, which this answer cancels.
                Answer(Of frmMASTER_GET.mfrmMASTER_GET)(Sub(d) Find(Of Button)(d, "btnCancel").PerformClick())
                PressShifted(frm, Keys.F1)
                Assert.Equal({13}, lstKey)

                Press(frm, Keys.F7)
                LoadItem(frm, "10", "Z0000")
                Assert.Equal("ブランド: 10  品番: Z0000 は未登録です。", Find(Of Label)(frm.CntFP, "lblMsg").Text)
                ' An unknown item in change mode puts its brand and number in the message line and
                ' also shows a message box, whose text starts with a space.
                Assert.Equal({" 品番は未登録です。"}, Messages)
            End Sub)
    End Sub

    Private Function KeyPress(ByVal box As Control, ByVal c As Char) As Boolean
        Dim e As New KeyPressEventArgs(c)
        ' OnKeyPress is protected, so it is called through reflection; no real key reaches the
        ' box.
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, {e})
        Return e.Handled
    End Function
End Class
