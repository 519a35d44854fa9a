''' <summary>
''' Closes this window when the btn_ok button is clicked; nothing else runs first.
''' </summary>
Public Class Pincod

    Private Sub btn_ok_Click(sender As System.Object, e As System.EventArgs) Handles btn_ok.Click
        Me.Close()
    End Sub
End Class
