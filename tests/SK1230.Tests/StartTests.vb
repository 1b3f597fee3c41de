' Jobs 1, 2 and 17: the start, the exit and the staff check.
Public Class StartTests

    ''' <summary>
    ''' Runs the program with a callback on the shown form, checks the header slots and layout, then
    ''' sets the settings globals and presses F1 so that exit writes them out.
    ''' </summary>
    <Fact>
    Public Sub Start_lays_out_the_screen_with_its_header_and_exit_writes_the_settings_back()
        ' Kept outside the callback so disposal can be checked after RunProgram returns.
        Dim frmMain As mFrmSK1230 = Nothing
        RunProgram(
            Sub(frm)
                frmMain = frm
                Assert.Equal("品番マスタ メンテナンス", frm.CntHP.mcntHP_NAME(0))
                Assert.Equal("1", frm.CntHP.mcntHP_NAME(4))
                Assert.Equal("1", frm.CntHP.mcntHP_NAME(8))
                Assert.Equal("山田 太郎", frm.CntHP.mcntHP_NAME(9))
                Dim txtNM As NnsTextBox.NnsTextBox = Box(frm, "txtNM")
                Assert.True(txtNM.Visible)
                Assert.Equal(New Point(222, 178), txtNM.Location)
                Assert.Equal("品番名*:", Find(Of Label)(frm, "lblNm").Text)
                Assert.Equal(New Point(196, 40), Box(frm, "txtHINBAN").Location)
                ' Every row passes the level check, so every field is enabled in both copies.
                For intIndex As Integer = 4 To 19
                    Assert.True(frm.mbln有効(intIndex) And gobjHINBAN.mbln有効(intIndex), "flag " & intIndex)
                Next
                Assert.Equal("F1", frm.CntFP.mcntFPstrL_NAME(1))
                Assert.True(frm.CntFP.mcntFPintF_FUNC(1))
                Assert.False(frm.CntFP.mcntFPintF_FUNC(12))

                ' Set just before exit so the written settings text can be searched for them;
                ' staff 42 is written padded to five digits as 00042.
                glngIni担当者 = 42
                gintIni担当Level = 3
                gstrIniCSV_WRITE_PATHLast = "OUT"
                Press(frm, Keys.F1)
                Assert.False(frm.Visible)
            End Sub)

        ' By the time RunProgram returns, pressing F1 has hidden and disposed the form.
        Assert.True(frmMain.IsDisposed)
        Dim strIni As String = ReadIni()
        Assert.Contains("<Xml担当者>00042</Xml担当者>", strIni)
        Assert.Contains("<Xml担当Level>3</Xml担当Level>", strIni)
        Assert.Contains("<XmlCSV_WRITE_PATHLast>OUT</XmlCSV_WRITE_PATHLast>", strIni)
        Assert.Contains("<Xml店舗>1</Xml店舗>", strIni)
    End Sub

    <Fact>
    Public Sub Start_without_settings_or_database_ends_with_its_message_and_no_screen()
        Dim blnShown As Boolean = False
        ' The second argument rewrites the settings text before start; returning Nothing leaves no
        ' settings, so the screen callback never runs.
        RunProgram(Sub(frm) blnShown = True, Function(strIni) Nothing)
        Assert.False(blnShown)
        ' Messages is compared as a whole, so this run must have shown exactly this one message.
        Assert.Equal({"プログラム開始できませんでした。強制終了します。"}, Messages)

        ' Prefixing the port value with 1 keeps the settings readable, but the connection then
        ' fails.
        RunProgram(Sub(frm) blnShown = True, Function(strIni) strIni.Replace("Port=", "Port=1"))
        Assert.False(blnShown)
        Assert.Equal({"データベースに接続できませんでした。強制終了します。"}, Messages)
    End Sub

    <Fact>
    Public Sub Staff_check_repeats_until_the_header_holds_a_valid_staff()
        RunProgram(
            Sub(frm)
                frm.CntHP.mcntHP_NAME(8) = "99"
                ' The answer "1" is what the check puts into slot 8 in place of the rejected 99.
                Choose("1")
                frm.sub担当者チェック(99)
                Assert.Equal("1", frm.CntHP.mcntHP_NAME(8))
                Assert.Equal("山田 太郎", frm.CntHP.mcntHP_NAME(9))
            End Sub)
    End Sub
End Class
