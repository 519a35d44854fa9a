''' <summary>
''' A form that takes a card name and a four-digit PIN and saves them as one fixed-width entry of
''' PinRecords. The shared CurrVeld tracks which field has focus, so KeyPress filters keys only
''' while the PIN field is active. When Caller is "Inserting", OK starts disabled, and TextChanged
''' enables it only while the PIN is four characters long. Saving appends a new entry or overwrites
''' the one at CurrRecord, passes it to WriteRecord, calls ToonKaarten and closes the form.
''' </summary>
Public Class Pindata

    Private Sub Pindata_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If CurrVeld = "pincode" Then
            ' Backspace must pass, or a typed digit could not be deleted.
            If e.KeyChar = ControlChars.Back Then Exit Sub
            ' InStr gives 0 when the key is not a digit, and setting Handled drops it: "a" gives 0
            ' and is blocked, while "7" gives 8 and passes.
            If InStr("0123456789", e.KeyChar.ToString, CompareMethod.Text) = 0 Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub Pindata_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CurrVeld = "cardname"
        If Caller = "Inserting" Then btn_ok.Enabled = False
    End Sub

    Private Sub btn_cancel_Click(sender As Object, e As EventArgs) Handles btn_cancel.Click
        btn_ok.Enabled = False
        Me.Close()
    End Sub

    Private Sub pincodeveld_Enter(sender As Object, e As EventArgs) Handles pincodeveld.Enter
        CurrVeld = "pincode"
    End Sub

    Private Sub Cardnameveld_Enter(sender As Object, e As EventArgs) Handles Cardnameveld.Enter
        CurrVeld = "cardname"
    End Sub

    Private Sub Panel2_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs)

    End Sub

    Private Sub pincodeveld_TextChanged(sender As Object, e As EventArgs) Handles pincodeveld.TextChanged
        ' "123" keeps OK disabled and "1234" enables it.
        If Len(pincodeveld.Text) = 4 Then btn_ok.Enabled = True Else btn_ok.Enabled = False
    End Sub

    Private Sub Btn_icon_Click(sender As Object, e As EventArgs) Handles Btn_icon.Click
        Pinpict.ShowDialog()
    End Sub

    Private Sub btn_ok_Click(sender As Object, e As EventArgs) Handles btn_ok.Click
        Dim pin As String
        If Len(Cardnameveld.Text) = 0 Then
            Cardnameveld.Select()
            Beep()
            Exit Sub
        End If
        If Len(pincodeveld.Text) = 0 Then
            pincodeveld.Select()
            Beep()
            Exit Sub
        End If
        pin = Trim(pincodeveld.Text)
        pin = Encrypt(pin)
        If Caller = "Inserting" Then
            ' With 3 records, the count becomes 4, CurrRecord becomes 3, and the array grows to
            ' 0..3 while keeping the existing entries.
            NumberOfRecords = NumberOfRecords + 1
            CurrRecord = NumberOfRecords - 1
            ReDim Preserve PinRecords(0 To NumberOfRecords - 1)
            PinRecords(CurrRecord).deleted = Space(2)
            PinRecords(CurrRecord).icon = Space(40)
            PinRecords(CurrRecord).cardname = Space(20)
            PinRecords(CurrRecord).pincode = Space(4)
            PinRecords(CurrRecord).deleted = "  "
            ' The fields are padded to widths of 40 and 20, so "Visa" becomes "Visa" followed by
            ' 16 spaces.
            PinRecords(CurrRecord).icon = defpict.Tag & Space(40 - Len(defpict.Tag))
            PinRecords(CurrRecord).cardname = Trim(Cardnameveld.Text) & Space(20 - Len(Trim(Cardnameveld.Text)))
            PinRecords(CurrRecord).pincode = pin
            ' WriteRecord takes a 1-based record number, which for an appended entry equals the
            ' new count.
            WriteRecord(NumberOfRecords, "pinguard.fil")
        Else
            PinRecords(CurrRecord).deleted = Space(2)
            PinRecords(CurrRecord).icon = Space(40)
            PinRecords(CurrRecord).cardname = Space(20)
            PinRecords(CurrRecord).pincode = Space(4)
            PinRecords(CurrRecord).deleted = "  "
            PinRecords(CurrRecord).icon = defpict.Tag & Space(40 - Len(defpict.Tag))
            PinRecords(CurrRecord).cardname = Trim(Cardnameveld.Text) & Space(20 - Len(Trim(Cardnameveld.Text)))
            PinRecords(CurrRecord).pincode = pin
            ' CurrRecord is 0-based, so index 2 is written as record 3.
            Dim recnumber As Integer = CurrRecord + 1
            WriteRecord(recnumber, "pinguard.fil")

        End If
        ToonKaarten()
        Me.Close()
    End Sub

End Class
