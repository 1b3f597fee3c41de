' Jobs 10 to 13: the master searches, the item-number list, the staff change and the settings
' screen.
Imports System.Reflection

Public Class SearchTests

    <Fact>
    Public Sub Master_searches_fill_the_chosen_code_and_name()
        RunProgram(
            Sub(frm)
                ' With no brand typed, the item-number search lists none.
                Dim intRows As Integer = -1
                ' The answer is queued before the double-click, because the dialog opens inside
                ' that call. The answer records the number of rows and then cancels.
                Answer(Of frmMASTER_GET.mfrmMASTER_GET)(
                    Sub(d)
                        intRows = Find(Of DataGridView)(d, "dgvList").Rows.Count
                        Find(Of Button)(d, "btnCancel").PerformClick()
                    End Sub)
                DoubleClick(Box(frm, "txtHINBAN"))
                Assert.Equal(0, intRows)

                MoveTo(frm, "txtMAKER")
                ' Choose queues picking the row with this code and pressing OK. Home, F11 and a
                ' double-click each open the search for the focused box.
                Choose("20")
                Press(frm, Keys.Home)
                Assert.Equal("20", Box(frm, "txtMAKER").Text)
                Assert.Equal("メイト", Box(frm, "txtMAKER_NM").Text)
                Assert.Equal("ブランド:", Find(Of Label)(frm, "lblMaker").Text)

                MoveTo(frm, "txtKISETU")
                Choose("2")
                Press(frm, Keys.F11)
                Assert.Equal("秋冬", Box(frm, "txtKISETU_NM").Text)

                MoveTo(frm, "txtITEM")
                Choose("100")
                Press(frm, Keys.Home)
                Assert.Equal("100", Box(frm, "txtITEM").Text)
                Assert.Equal("ジャケット", Box(frm, "txtITEM_NM").Text)

                MoveTo(frm, "txtKIKAKCD3")
                Choose("1")
                Press(frm, Keys.Home)
                Assert.Equal("ショート", Box(frm, "txtKIKAKCD3_NM").Text)
                MoveTo(frm, "txtKIKAKCD2")
                Choose("1")
                DoubleClick(Box(frm, "txtKIKAKCD2"))
                Assert.Equal("無地", Box(frm, "txtKIKAKCD2_NM").Text)

                MoveTo(frm, "txtHINKUBN")
                Choose("2")
                Press(frm, Keys.Home)
                Assert.Equal("新作", Box(frm, "txtHINKUBN_NM").Text)

                MoveTo(frm, "txtLABELNO")
                Choose("2")
                Press(frm, Keys.F11)
                Assert.Equal("2", Box(frm, "txtLABELNO").Text)
                Assert.Equal("プリント", Box(frm, "txtLABELNO_NM").Text)

                ' The item numbers of the brand typed in; the chosen one loads.
                TypeInto(frm, "txtMAKER", "10")
                MoveTo(frm, "txtHINBAN")
                ' The item-number search lists only the typed brand's items, and choosing one
                ' loads it in full.
                Choose("A1001")
                DoubleClick(Box(frm, "txtHINBAN"))
                Assert.Equal("A1001", Box(frm, "txtHINBAN").Text)
                Assert.Equal("ウールジャケット", Box(frm, "txtNM").Text)
            End Sub)
    End Sub

    Private Sub DoubleClick(ByVal ctl As Control)
        ' OnDoubleClick is protected, so it is called through reflection; DoEvents then lets the
        ' screen finish its work.
        GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ctl, {EventArgs.Empty})
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub Item_number_list_loads_the_chosen_row()
        RunProgram(
            Sub(frm)
                TypeInto(frm, "txtMAKER", "20")
                ' F9 opens the item-number list; the row whose first cell is "20" is chosen, and
                ' item S2001 then loads in change mode.
                Answer(Of frmHINBAN_Out.mFrmHINBAN_OUT)(Sub(d) ChooseRow(d, "20"))
                Press(frm, Keys.F9)
                Assert.Equal("S2001", Box(frm, "txtHINBAN").Text)
                Assert.Equal(gstr変更処理, frm.lbl処理区分.Text)
                Assert.Equal("シャツ", Box(frm, "txtITEM_NM").Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub Staff_change_asks_a_password_and_refuses_a_wrong_one()
        RunProgram(
            Sub(frm)
                ' Answers are used only in the order they were queued, and a dialog of another
                ' type does not use up the next answer, so the staff search answer must come
                ' before the password answer.
                Choose("2")
                AnswerPassWord("1234")
                PressShifted(frm, Keys.F1)
                ' Slot 8 of CntHP holds the staff code and slot 9 holds the staff name.
                Assert.Equal("2", frm.CntHP.mcntHP_NAME(8))
                Assert.Equal("佐藤 花子", frm.CntHP.mcntHP_NAME(9))

                ' Changing back to staff 1 has only a search answer queued, so the test expects no
                ' password dialog here.
                Choose("1")
                PressShifted(frm, Keys.F1)
                Assert.Equal("山田 太郎", frm.CntHP.mcntHP_NAME(9))

                Choose("2")
                AnswerPassWord("1111")
                PressShifted(frm, Keys.F1)
                Assert.Equal({"パスワードが違います。"}, Messages)
                ' After the wrong password, the message is recorded and the staff code stays 1.
                Assert.Equal("1", frm.CntHP.mcntHP_NAME(8))
            End Sub)
    End Sub

    <Fact>
    Public Sub Settings_screen_needs_the_supervisor_password_and_F1_closes_it()
        RunProgram(
            Sub(frm)
                ' A wrong password gets a message, which the harness records and closes, and no
                ' settings screen opens.
                AnswerPassWord("1")
                PressShifted(frm, Keys.F5)
                Assert.Equal({"パスワードが違います。処理を終了します。"}, Messages)

                Dim blnShown As Boolean = False
                AnswerPassWord("9999")
                ' The settings screen is answered by recording that it is visible and pressing F1
                ' on it. Afterwards no such form is open and no second message has appeared.
                Answer(Of FrmSK1230_設定)(
                    Sub(d)
                        blnShown = d.Visible
                        Press(d, Keys.F1)
                    End Sub)
                PressShifted(frm, Keys.F5)
                Assert.True(blnShown)
                Assert.Equal(1, Messages.Count)
                Assert.False(Application.OpenForms.OfType(Of FrmSK1230_設定)().Any())
            End Sub)
    End Sub
End Class
