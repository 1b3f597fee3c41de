' Password dialog of the shop system: the operator types a number and presses Enter.
Public Class mFrmPassWord
    Inherits Form

    '入力されたパスワード; 空欄または Esc は 0
    Public mintPassWord As Integer

    Private WithEvents txtPassWord As New TextBox
    Private WithEvents btnOK As New Button
    Private WithEvents btnCancel As New Button

    Public Sub New()
        Me.Text = "パスワード"
        Me.ClientSize = New Size(260, 90)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.ControlBox = False
        txtPassWord.Name = "txtPassWord"
        txtPassWord.PasswordChar = "*"c
        ' Nine digits at most (999,999,999) stay within Integer range for the conversion in
        ' btnOK_Click.
        txtPassWord.MaxLength = 9
        txtPassWord.SetBounds(20, 15, 220, 22)
        btnOK.Name = "btnOK"
        btnOK.Text = "OK"
        btnOK.SetBounds(60, 50, 80, 26)
        btnCancel.Name = "btnCancel"
        btnCancel.Text = "戻る"
        btnCancel.SetBounds(160, 50, 80, 26)
        Me.Controls.AddRange(New Control() {txtPassWord, btnOK, btnCancel})
        ' Enter clicks OK and Esc clicks 戻る; 戻る just closes, so the caller sees 0.
        Me.AcceptButton = btnOK
        Me.CancelButton = btnCancel
    End Sub

    Private Sub mFrmPassWord_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        ' Reset on every show, so a reused dialog never returns the previous entry.
        mintPassWord = 0
        txtPassWord.Text = ""
        txtPassWord.Focus()
    End Sub

    '数字のみ
    Private Sub txtPassWord_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtPassWord.KeyPress
        ' Control characters pass so that Backspace still works.
        If Not Char.IsControl(e.KeyChar) AndAlso Not Char.IsDigit(e.KeyChar) Then e.Handled = True
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        ' Val gives 0 for an empty box and drops leading zeros, so "0123" becomes 123.
        mintPassWord = CInt(Val(txtPassWord.Text))
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
