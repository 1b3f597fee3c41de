' Jobs 4 to 8: load, add, change and delete an item number, and the checks before F12 writes.
Public Class ItemTests

    <Fact>
    Public Sub Existing_item_loads_in_change_mode_with_its_names_and_products()
        RunProgram(
            Sub(frm)
                ' LoadItem types the brand, then the item number, then leaves for txtNM, so the
                ' lookup that loads the item runs when the item-number box is left.
                LoadItem(frm, "10", "A1001")
                Assert.Equal(gstr変更処理, frm.lbl処理区分.Text)
                Assert.Equal("ウールジャケット", Box(frm, "txtNM").Text)
                Assert.Equal("秋冬", Box(frm, "txtKISETU_NM").Text)
                Assert.Equal("ジャケット", Box(frm, "txtITEM_NM").Text)
                ' The spec label caption comes from the layout for the loaded item's spec slot, so
                ' it changes with the item and is checked as well as the names.
                Assert.Equal("素材*:", Find(Of Label)(frm, "lblKIKAKCD1").Text)
                Assert.Equal("ウール", Box(frm, "txtKIKAKCD1_NM").Text)
                Assert.Equal("チェック", Box(frm, "txtKIKAKCD2_NM").Text)
                Assert.Equal("定番", Box(frm, "txtHINKUBN_NM").Text)
                Assert.Equal("織ネーム", Box(frm, "txtLABELNO_NM").Text)
                Assert.Equal("12,000", Box(frm, "txtGenka").Text)
                Assert.True(frm.dgvSyohn.Visible)
                Assert.Equal({"1000100101", "1000100102"}, GridCodes(frm))
                ' Once an item is loaded, the brand box is locked; F3 below clears the screen and
                ' opens it again, so the second LoadItem can type a brand.
                Assert.False(Box(frm, "txtMAKER").Enabled)
                ' mcntFPintF_FUNC(n) is read as whether function key n is enabled; the message
                ' names the key if a check fails, for example "F7".
                For Each intKey As Integer In {3, 7, 8, 12}
                    Assert.True(frm.CntFP.mcntFPintF_FUNC(intKey), "F" & intKey)
                Next
                For Each intKey As Integer In {1, 5, 6, 9, 11}
                    Assert.False(frm.CntFP.mcntFPintF_FUNC(intKey), "F" & intKey)
                Next

                ' A second item in the same run lists its own products on screen.
                Press(frm, Keys.F3)
                LoadItem(frm, "20", "S2001")
                Assert.Equal({"2000200101"}, GridCodes(frm))
            End Sub)
    End Sub

    ''' <summary>
    ''' Takes the first cell of each product row in grid order, so the asserts check the codes,
    ''' their count and their order.
    ''' </summary>
    Private Function GridCodes(ByVal frm As mFrmSK1230) As String()
        Return frm.dgvSyohn.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(0).Value)).ToArray()
    End Function

    <Fact>
    Public Sub Unknown_item_opens_new_mode_with_the_defaults_and_F12_inserts_it()
        ' The item is deleted first so that it is unknown even when an earlier run of this test
        ' has inserted it.
        Execute("DELETE FROM hinban WHERE hinban = 'N5001'")
        RunProgram(
            Sub(frm)
                ' Turned off so that F12 writes without first asking in a message box; the last
                ' test in this class leaves it as the program set it and answers that question.
                gblnIni実行chk = False
                LoadItem(frm, "10", "N5001")
                Assert.Equal(gstr新規処理, frm.lbl処理区分.Text)
                Assert.Equal("", Box(frm, "txtNM").Text)
                ' In new mode the item defaults to 0 and the class to 1 before anything is typed.
                Assert.Equal("0", Box(frm, "txtITEM").Text)
                Assert.Equal("1", Box(frm, "txtHINKUBN").Text)
                Assert.True(frm.CntFP.mcntFPintF_FUNC(12))

                TypeInto(frm, "txtNM", "テスト品番")
                TypeInto(frm, "txtKISETU", "1")
                TypeInto(frm, "txtITEM", "200")
                TypeInto(frm, "txtUkin", "5000")
                Press(frm, Keys.F12)
                Assert.Contains("を新規登録しました。", Find(Of Label)(frm.CntFP, "lblMsg").Text)
                ' After a successful insert, the item-number box is emptied, ready for the next
                ' item.
                Assert.Equal("", Box(frm, "txtHINBAN").Text)

                ' F6 forces new mode; loading an item that already exists then shows a message
                ' box, which the harness records and closes because no answer is queued.
                Press(frm, Keys.F6)
                LoadItem(frm, "10", "A1001")
                Assert.Equal({"品番は登録済みです。"}, Messages)
            End Sub)
        ' RunProgram has returned by now, so the settings file is restored and this query reaches
        ' the database through the connection string in the shipped file. Staff, program id and
        ' insert date are filled in by the program, not typed; insdate is today's date as an
        ' eight-digit year-month-day integer.
        Dim dt As DataTable = Query("SELECT nm, kisetu, item, hinkubn1, hinkubn2, ukin, tanto, pgmid, insdate FROM hinban WHERE kaisya = 1 AND maker = 10 AND hinban = 'N5001'")
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal("テスト品番", dt.Rows(0)("nm"))
        Assert.Equal(200, dt.Rows(0)("item"))
        Assert.Equal(2, dt.Rows(0)("hinkubn1"))
        Assert.Equal(1, dt.Rows(0)("hinkubn2"))
        Assert.Equal(5000D, dt.Rows(0)("ukin"))
        Assert.Equal(1L, dt.Rows(0)("tanto"))
        Assert.Equal("SK1230", dt.Rows(0)("pgmid"))
        Assert.Equal(CInt(Now.ToString("yyyyMMdd")), dt.Rows(0)("insdate"))
    End Sub

    <Fact>
    Public Sub Change_writes_the_fields_the_screen_shows_and_keeps_the_others()
        ' Known values, and an upddate of 0, make both runs independent of earlier tests and let
        ' the second run prove that the update took place.
        Execute("UPDATE hinban SET nm = '長袖シャツ', genka = 3000, ukin = 9800, upddate = 0 WHERE maker = 20 AND hinban = 'S2001'")
        RunProgram(
            Sub(frm)
                gblnIni実行chk = False
                LoadItem(frm, "20", "S2001")
                TypeInto(frm, "txtNM", "長袖シャツ改")
                ' The comma is part of the typed text, and 3500 is stored.
                TypeInto(frm, "txtGenka", "3,500")
                ' Set without focus, so the box is never entered; only the write at F12 sees it
                ' empty.
                Box(frm, "txtUkin").Text = ""
                Press(frm, Keys.F12)
                Assert.Contains("を変更登録しました。", Find(Of Label)(frm.CntFP, "lblMsg").Text)
            End Sub)
        Dim dt As DataTable = Query("SELECT nm, genka, ukin, upddate FROM hinban WHERE maker = 20 AND hinban = 'S2001'")
        Assert.Equal("長袖シャツ改", dt.Rows(0)("nm"))
        Assert.Equal(3500D, dt.Rows(0)("genka"))
        ' An amount box left empty is stored as 0.
        Assert.Equal(0D, dt.Rows(0)("ukin"))

        ' Levels above every layout row hide the fields, and a hidden field keeps its stored value.
        RunProgram(
            Sub(frm)
                gblnIni実行chk = False
                LoadItem(frm, "20", "S2001")
                ' With every layout level raised from 1 to 2, the name box is hidden. Its text is
                ' then changed directly, and the check below shows whether a hidden box is
                ' written.
                Assert.False(Box(frm, "txtNM").Visible)
                Box(frm, "txtNM").Text = "別名"
                Press(frm, Keys.F12)
            End Sub,
            Function(strIni) strIni.Replace("Level>1<", "Level>2<"))
        ' The name is unchanged but upddate is no longer 0, so F12 updated the row without writing
        ' the hidden field.
        dt = Query("SELECT nm, upddate FROM hinban WHERE maker = 20 AND hinban = 'S2001'")
        Assert.Equal("長袖シャツ改", dt.Rows(0)("nm"))
        Assert.NotEqual(0, dt.Rows(0)("upddate"))
    End Sub

    <Fact>
    Public Sub Delete_mode_loads_the_item_and_F12_removes_it()
        Execute("DELETE FROM hinban WHERE hinban = 'D7001'")
        ' Only these columns are given; the rest take the table's defaults.
        Execute("INSERT INTO hinban (kaisya, maker, hinban, nm, kisetu, item) VALUES (1, 10, 'D7001', '削除用', 1, 100)")
        RunProgram(
            Sub(frm)
                gblnIni実行chk = False
                ' F8 is pressed before loading, so the existing item opens in delete mode rather
                ' than change mode.
                Press(frm, Keys.F8)
                LoadItem(frm, "10", "D7001")
                Assert.Equal(gstr削除処理, frm.lbl処理区分.Text)
                Assert.Equal("削除用", Box(frm, "txtNM").Text)
                Press(frm, Keys.F12)
                Assert.Contains("を削除しました。", Find(Of Label)(frm.CntFP, "lblMsg").Text)
            End Sub)
        Assert.Equal(0, Query("SELECT 1 FROM hinban WHERE hinban = 'D7001'").Rows.Count)
    End Sub

    <Fact>
    Public Sub Execute_stops_on_an_empty_required_field_and_warns_of_an_item_that_vanished()
        Execute("DELETE FROM hinban WHERE hinban IN ('E8001', 'E8002')")
        Execute("INSERT INTO hinban (kaisya, maker, hinban, nm, kisetu, item) VALUES (1, 10, 'E8002', '消える品番', 1, 100)")
        RunProgram(
            Sub(frm)
                gblnIni実行chk = False
                LoadItem(frm, "10", "E8001")
                ' F12 stops at the first empty required field, shows one message and puts focus
                ' back on that box; nothing is written.
                Press(frm, Keys.F12)
                Assert.Equal({"品番名がありません。"}, Messages)
                Assert.Same(Box(frm, "txtNM"), frm.ActiveControl)
                Box(frm, "txtNM").Text = "名前"
                ' The name is now filled, so the check moves on to the item; the mode stays new
                ' because nothing was written.
                Box(frm, "txtITEM").Text = ""
                Press(frm, Keys.F12)
                Assert.Equal("アイテムがありません。", Messages.Last)
                Assert.Equal(gstr新規処理, frm.lbl処理区分.Text)

                Press(frm, Keys.F3)
                LoadItem(frm, "10", "E8002")
                ' The row is removed behind the screen after it loaded in change mode, so F12
                ' finds it missing.
                Execute("DELETE FROM hinban WHERE hinban = 'E8002'")
                ' Cleared so that only the messages from this F12 are counted: first that the item
                ' is not registered, then that the write failed.
                Messages.Clear()
                Press(frm, Keys.F12)
                Assert.Equal(2, Messages.Count)
                Assert.StartsWith("まだ登録されていません。", Messages(0))
                Assert.EndsWith("の登録(削除)に失敗しました。", Messages(1))
            End Sub)
        ' E8001 is still absent, because every F12 in new mode stopped at a check.
        Assert.Equal(0, Query("SELECT 1 FROM hinban WHERE hinban = 'E8001'").Rows.Count)
    End Sub

    <Fact>
    Public Sub Execute_check_in_the_settings_asks_first()
        Execute("DELETE FROM hinban WHERE hinban = 'E8003'")
        ' gblnIni実行chk is not set here, so F12 asks before writing, and each press needs a queued
        ' answer to its message box.
        RunProgram(
            Sub(frm)
                LoadItem(frm, "10", "E8003")
                Box(frm, "txtNM").Text = "確認品番"
                AnswerMessage("No")
                Press(frm, Keys.F12)
                ' The query runs inside the steps, while the screen is still open; "No" has left
                ' the table without the item.
                Assert.Equal(0, Query("SELECT 1 FROM hinban WHERE hinban = 'E8003'").Rows.Count)
                AnswerMessage("Yes")
                Press(frm, Keys.F12)
                Assert.Equal(1, Query("SELECT 1 FROM hinban WHERE hinban = 'E8003'").Rows.Count)
            End Sub)
    End Sub
End Class
