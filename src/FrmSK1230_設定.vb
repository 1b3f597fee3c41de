''' <summary>
''' Sets up the product-number master maintenance settings screen. When the form is shown, it
''' initializes the header and function-key panels, enables F1, F3 and F12 with their captions and
''' colours, and then requires the super password before the screen can be used. Pressed F1–F12 keys
''' are passed to the function panel as numbers 1–12. Key numbers come back through the panel's
''' cntFkey_Down event, where F1 closes the form.
''' </summary>
Public Class FrmSK1230_設定
    Dim Fkey(24) As Boolean
    '----------------------------------------------------------------------------
    'FUNCTIONキー
    '----------------------------------------------------------------------------

    Const F終了 As Integer = 1
    Const F中止 As Integer = 3
    Const F実行 As Integer = 12

    Private Sub Frm_設定_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        'ヘッダー部ファンクション初期化処理
        '======================================================================
        '初期処理ここから
        '======================================================================

        Call CntHP.mcntHP_Init()
        Call CntFP.mcntFP_Init()
        CntHP.mcntHP_NAME(0) = "品番マスタ メンテナンス　設定"

        CntHP.mcntHP_Disp()
        'ファンクション初期化処理
        CntFP.mcntFPintF_FUNC(0) = True
        CntFP.mcntFPintF_FUNC(F終了) = True
        CntFP.mcntFPstrL_NAME(F終了) = "F1"
        CntFP.mcntFPstrB_NAME(F終了) = "終了"
        CntFP.mcntFPcolBColor(F終了) = Color.LightCoral
        CntFP.mcntFPcolFColor(F終了) = Color.Black


        CntFP.mcntFPintF_FUNC(F中止) = True
        CntFP.mcntFPstrL_NAME(F中止) = "F3"
        CntFP.mcntFPstrB_NAME(F中止) = "中止"
        CntFP.mcntFPcolBColor(F中止) = Color.LightPink
        CntFP.mcntFPcolFColor(F中止) = Color.Red

        CntFP.mcntFPintF_FUNC(F実行) = True
        CntFP.mcntFPstrL_NAME(F実行) = "F12"
        CntFP.mcntFPstrB_NAME(F実行) = "実行"
        CntFP.mcntFPcolBColor(F実行) = Color.WhiteSmoke
        CntFP.mcntFPcolFColor(F実行) = Color.DarkGreen

        Fkey = CntFP.mcntFPintF_FUNC

        CntFP.cntsubFP_Disp(1)

        'パスワードの入力
        Call sub処理開始()


    End Sub

    Private Sub Frm_設定_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Keys.F1 to Keys.F12 are consecutive codes, so subtracting F1 and adding 1 gives the key
        ' number: F12 becomes 12, which matches F実行.
        If e.KeyCode >= System.Windows.Forms.Keys.F1 And e.KeyCode <= System.Windows.Forms.Keys.F12 Then
            'キーが押されたときの処理
            CntFP.cntFkey_Down_Chk(e.KeyCode - System.Windows.Forms.Keys.F1 + 1)
        End If
    End Sub

    Private Sub Frm_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
    End Sub



    Private Sub CntFP_cntFkey_Down(ByVal e As Integer) Handles CntFP.cntFkey_Down
        Select Case e
            Case F終了
                Me.Close()

            Case F中止


            Case F実行
        End Select
    End Sub

    Private Sub sub処理開始()
        gobjPassWord.ShowDialog()
        ' The entered password is compared with the super password from the settings. On a
        ' mismatch, the form is closed straight away from within its own Shown handler.
        If gobjPassWord.mintPassWord <> gintIniSuperPassWord Then
            MsgBox("パスワードが違います。処理を終了します。")
            Me.Close()
            Exit Sub
        End If
    End Sub

End Class
