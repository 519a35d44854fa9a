''' <summary>
''' The form loads the saved card records from a file beside the program, lists them, and lets the
''' user view, add, edit or remove cards through modal dialogs. Shared state links these parts:
''' PassWord, CancelWasPressed, CurrRecord, Caller and NumberOfRecords are read here and also used
''' by the Pinpass and Pindata dialogs. Actions that show or change a pincode first open Pinpass
''' when PassWord is empty or four spaces. They then test CancelWasPressed and reset it to 0 so that
''' later actions are not cancelled. A row's index in lv_kaarten is also its index in PinRecords.
''' </summary>
Public Class Pinguard

 Sub main()
        ' This runs first, before the file is read or any record is shown.
        InitEncryptionArrays()

        CancelWasPressed = 0
        DeleteAction = 0
        Dubbelstart = 0
        Dim PincodeFileName As String
        ' If pinguard.fil is missing from the GetAppPath folder, the store starts empty with
        ' Agreed set to 0. Otherwise Agreed is set to -1 and ReadPinFile loads the records.
        PincodeFileName = GetAppPath()
        PincodeFileName = PincodeFileName & "\" & "pinguard.fil"

        ' With an empty PassWord, the first protected action asks for the password.
        PassWord = ""
        If System.IO.File.Exists(PincodeFileName) = False Then
            Agreed = 0
            NumberOfRecords = 0
        Else
            Agreed = -1
            ReadPinFile()
        End If

        VulPinPictGrid()
        Me.Show()


        ToonKaarten()
    End Sub

    Private Sub Pinguard_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        main()
    End Sub

    Private Sub lv_kaarten_Click(sender As Object, e As EventArgs) Handles lv_kaarten.Click
        ' The list index is used as the PinRecords index, so the row order must match the array
        ' order.
        Cardname.Text = PinRecords(lv_kaarten.SelectedItems(0).Index).cardname
        CurrRecord = lv_kaarten.SelectedItems(0).Index
    End Sub

    Private Sub btn_pin_Click(sender As Object, e As EventArgs) Handles btn_pin.Click
        If NumberOfRecords = 0 Then
            Dim PMESS As String
            PMESS = "Nothing to do, the datafile is empty."
            MsgBox(PMESS, MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If

        ' An empty string and four spaces both count as no password. Four spaces is the value the
        ' change-password menu sets.
        If PassWord = "" Or PassWord = Space(4) Then
            Pinpass.ShowDialog()
        End If
        If CancelWasPressed Then
            CancelWasPressed = 0
            Exit Sub
        End If

        ' With no row selected, the handler quits silently, even after a password was entered.
        If lv_kaarten.SelectedItems.Count = 0 Then Exit Sub
        CurrRecord = lv_kaarten.SelectedItems(0).Index
        Pincod.Cardname.Text = Trim(PinRecords(CurrRecord).cardname)
        ' The stored pincode is passed through decrypt only to fill the Pincod dialog.
        Pincod.pincode.Text = decrypt(PinRecords(CurrRecord).pincode)
        Pincod.ShowDialog()

    End Sub

    Private Sub NewCardToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NewCardToolStripMenuItem.Click
        If PassWord = "" Or PassWord = Space(4) Then
            Pinpass.ShowDialog()
        End If
        If CancelWasPressed Then
            CancelWasPressed = 0
            Exit Sub
        End If

        ' Caller tells Pindata that this is an insert. It is cleared once the modal dialog closes.
        Caller = "Inserting"
        Pindata.ShowDialog()
        Caller = ""
    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
        frmAbout.ShowDialog()
    End Sub

    Private Sub OnlineHelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OnlineHelpToolStripMenuItem.Click
        System.Diagnostics.Process.Start("http://www.helpdesk.example/Pinguard/pinguard.html")
    End Sub

    Private Sub RemoveCardToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RemoveCardToolStripMenuItem.Click
        If NumberOfRecords = 0 Then
            Dim PMESS As String
            PMESS = "File is empty"
            MsgBox(PMESS, MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If
        Dim ans As MsgBoxResult
        Dim Melding As String
        ' The card is the one selected now, also when it was selected without a click.
        If lv_kaarten.SelectedItems.Count = 0 Then Exit Sub
        CurrRecord = lv_kaarten.SelectedItems(0).Index
        Melding = "Please conform removal of" & vbLf
        Melding = Melding & PinRecords(CurrRecord).cardname
        ans = MsgBox(Melding, MsgBoxStyle.OkCancel)
        If ans = MsgBoxResult.Ok Then
            ' The record is only flagged with "xx" here. Compressfile is then called while the
            ' flag is set.
            PinRecords(CurrRecord).deleted = "xx"
            Compressfile()
        End If
    End Sub

    Private Sub ChangePassWordToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ChangePassWordToolStripMenuItem.Click
        ' This value makes the other handlers treat the password as unset.
        PassWord = Space(4)
        Pinpass.ShowDialog()
        If CancelWasPressed Then
            CancelWasPressed = 0
            Exit Sub
        End If
    End Sub


    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
        End
    End Sub

    Private Sub mnu_edit_Click(sender As Object, e As EventArgs) Handles mnu_edit.Click
        If NumberOfRecords = 0 Then
            Dim PMESS As String
            PMESS = "Nothing to edit, datafile is empty."
            MsgBox(PMESS, MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If

        If PassWord = "" Or PassWord = Space(4) Then
            Pinpass.ShowDialog()
        End If
        If CancelWasPressed Then
            CancelWasPressed = 0
            Exit Sub
        End If

        ' The card is the one selected now, also when it was selected without a click.
        If lv_kaarten.SelectedItems.Count = 0 Then Exit Sub
        CurrRecord = lv_kaarten.SelectedItems(0).Index
        Pindata.Text = "Edit Card"
        Pindata.Cardnameveld.Text = Trim(PinRecords(CurrRecord).cardname)
        Pindata.defpict.Tag = Trim(PinRecords(CurrRecord).icon)
        Pindata.defpict.Image = ImList.Images(geticon(CurrRecord))
        Pindata.pincodeveld.Text = decrypt(PinRecords(CurrRecord).pincode)
        ' Caller "Editting" tells Pindata to change this record rather than add one. The fields
        ' above are filled first, so OK is enabled at once.
        Caller = "Editting"
        Pindata.btn_ok.Enabled = True

        Pindata.ShowDialog()
        Caller = ""
    End Sub

    Private Sub PinToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PinToolStripMenuItem.Click
        ' The menu item goes through the button handler, so it gets the same empty-file, password
        ' and selection checks.
        btn_pin_Click(Me, EventArgs.Empty)
    End Sub
End Class
