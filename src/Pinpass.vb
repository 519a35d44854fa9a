Public Class Pinpass

    ''' <summary>
    ''' Because KeyPreview is on, the form sees keystrokes before the text box; Encrypt and decrypt
    ''' know only the letters A to Z, so nothing else is taken.
    ''' </summary>
    Private Sub Pinpass_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Backspace must pass, or a typed letter could not be deleted.
        If e.KeyChar = ControlChars.Back Then Exit Sub
        If InStr("ABCDEFGHIJKLMNOPQRSTUVWXYZ", e.KeyChar.ToString, CompareMethod.Text) = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub Passwordveld_TextChanged(sender As Object, e As EventArgs) Handles Passwordveld.TextChanged
        ' One letter per PIN digit, so OK stays enabled only while exactly four are present.
        If Len(Passwordveld.Text) = 4 Then btn_ok.Enabled = True Else btn_ok.Enabled = False
    End Sub

    Private Sub Pinpass_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Any way out other than OK counts as Cancel, and PassWord then stays as it was.
        If Me.DialogResult = DialogResult.OK Then PassWord = UCase(Passwordveld.Text) Else CancelWasPressed = -1
        Passwordveld.Text = ""
    End Sub
End Class
