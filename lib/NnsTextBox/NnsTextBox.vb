' Common entry box of the shop system: Enter moves on, entering selects all, digits-only and byte-limited input, range check on leaving.
Public Class NnsTextBox
    Inherits System.Windows.Forms.TextBox

    ''' <summary>入力モード</summary>
    Public Enum USE_MODE
        使用不可
        数字限定
        名称用
        IME_NOCNTROL
        IME_DISABLED
        C_半角英数
    End Enum

    ''' <summary>文字モード</summary>
    Public Enum CHAR_MODE
        全て
    End Enum

    ''' <summary>
    ''' Set while the last checked box is out of range; the form's F12 reads it to move on instead of running.
    ''' </summary>
    Public Shared NnsErrValueSh As Boolean

    ''' <summary>
    ''' Shift_JIS is used only to count bytes: a half-width letter or digit counts 1 byte, a
    ''' full-width character such as a kanji counts 2.
    ''' </summary>
    Private Shared ReadOnly mencSJIS As System.Text.Encoding = System.Text.Encoding.GetEncoding("Shift_JIS")

    ' マウスで入ったとき、離した時点で全選択する
    Private mblnMouseSel As Boolean

    Public Property NnsCharMode As CHAR_MODE = CHAR_MODE.全て
    Public Property NnsDecimal As Integer
    Public Property NnsDefault As String = ""
    ''' <summary>
    ''' Written only by OnLeave, and only when NnsExitCheck is on and the mode is 数字限定; otherwise it
    ''' keeps whatever value it had.
    ''' </summary>
    Public Property NnsErrValue As Boolean
    Public Property NnsExitCheck As Boolean
    Public Property NnsFormat As String = ""
    ''' <summary>Shift_JIS のバイト数上限（0 = 無制限）</summary>
    Public Property NnsMaxByte As Integer
    ''' <summary>
    ''' NnsMinValue and NnsMaxValue are inclusive bounds and both default to 0, so with the exit
    ''' check on and no bounds set, any nonzero number is an error.
    ''' </summary>
    Public Property NnsMaxValue As Decimal
    Public Property NnsMinValue As Decimal
    Public Property NnsMode As USE_MODE = USE_MODE.名称用
    ''' <summary>範囲エラー時のメッセージ（空なら表示しない）</summary>
    Public Property NnsMsg As String = ""
    ''' <summary>
    ''' Governs Enter in both OnKeyDown and OnKeyPress; when False, Enter reaches the base box
    ''' untouched.
    ''' </summary>
    Public Property NnsNextFocus As Boolean = True
    Public Property NnsOnlyChar As String = ""
    Public Property NnsSelAll As Boolean = True
    Public Property Nnsﾏｲﾅｽ As Boolean

    ' 入るとき全選択
    Protected Overrides Sub OnEnter(ByVal e As System.EventArgs)
        If NnsSelAll Then
            Me.SelectAll()
            ' When focus arrives by a click, the following mouse-up would place the caret and lose
            ' the selection, so this remembers that OnMouseUp must select all once more.
            mblnMouseSel = (Control.MouseButtons <> MouseButtons.None)
        End If
        MyBase.OnEnter(e)
    End Sub

    ' クリックで入ったときはカーソル位置ではなく全選択
    Protected Overrides Sub OnMouseUp(ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Only the first mouse-up after a click entry re-selects; clearing the flag lets later
        ' clicks place the caret normally.
        If mblnMouseSel Then
            mblnMouseSel = False
            Me.SelectAll()
        End If
        MyBase.OnMouseUp(e)
    End Sub

    ' Enter で次の項目へ
    Protected Overrides Sub OnKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter AndAlso NnsNextFocus Then
            e.SuppressKeyPress = True
            ' Prefers the form so the tab order runs across containers; falls back to the parent
            ' when the box is not on a form.
            Dim con As Control = Me.FindForm()
            If con Is Nothing Then con = Me.Parent
            If con IsNot Nothing Then
                ' The flags mean forward, tab stops only, nested controls and wrap from the last
                ' control to the first.
                con.SelectNextControl(Me, True, True, True, True)
            End If
        End If
        MyBase.OnKeyDown(e)
    End Sub

    ' 入力文字の制限（数字限定・IME_DISABLED は数字のみ、半角英数、バイト数）
    Protected Overrides Sub OnKeyPress(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim c As Char = e.KeyChar

        ' Also swallows the carriage return at the KeyPress stage, so Enter gives no beep and
        ' inserts no newline.
        If c = vbCr AndAlso NnsNextFocus Then
            e.Handled = True                ' ビープ・改行なし
        ElseIf Char.IsControl(c) Then
            ' Backspace など制御文字は通す
        ElseIf (NnsMode = USE_MODE.数字限定 OrElse NnsMode = USE_MODE.IME_DISABLED) AndAlso Not (c >= "0"c AndAlso c <= "9"c) Then
            e.Handled = True
        ElseIf NnsMode = USE_MODE.C_半角英数 AndAlso Not ((c >= "0"c AndAlso c <= "9"c) OrElse (c >= "A"c AndAlso c <= "Z"c) OrElse (c >= "a"c AndAlso c <= "z"c)) Then
            e.Handled = True
        ElseIf NnsMaxByte > 0 Then
            ' 選択部分は置き換わる
            Dim intByte As Integer = mencSJIS.GetByteCount(Me.Text) - mencSJIS.GetByteCount(Me.SelectedText) + mencSJIS.GetByteCount(c.ToString)
            If intByte > NnsMaxByte Then
                e.Handled = True
            End If
        End If

        ' The base is called even for rejected keys, so KeyPress handlers still fire and can see
        ' e.Handled.
        MyBase.OnKeyPress(e)
    End Sub

    ' 離れるとき範囲チェック
    Protected Overrides Sub OnLeave(ByVal e As System.EventArgs)
        ' Clears any pending mouse re-select so it cannot carry over to the next entry.
        mblnMouseSel = False

        If NnsExitCheck AndAlso NnsMode = USE_MODE.数字限定 Then
            Dim strWk As String = Me.Text.Trim
            Dim decWk As Decimal
            Dim blnErr As Boolean = False

            ' An empty or blank box is never an error.
            If strWk <> "" Then
                ' NumberStyles.Number with the invariant culture accepts a sign, "," group
                ' separators and a "." decimal point, so "1,234.5" parses; any other text is an
                ' error.
                If Decimal.TryParse(strWk, Globalization.NumberStyles.Number, Globalization.CultureInfo.InvariantCulture, decWk) Then
                    ' Example: with min 1 and max 99, "0" and "100" are errors, while "1" and "99"
                    ' pass.
                    blnErr = (decWk < NnsMinValue OrElse decWk > NnsMaxValue)
                Else
                    blnErr = True
                End If
            End If

            NnsErrValue = blnErr
            ' The shared flag is overwritten by whichever checked box was left last.
            NnsErrValueSh = blnErr
            If blnErr AndAlso NnsMsg <> "" Then
                ' Only the message is shown; focus still moves on.
                MsgBox(NnsMsg)
            End If
        End If

        MyBase.OnLeave(e)
    End Sub

End Class
