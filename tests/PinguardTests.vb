''' <summary>
''' The program's jobs, each through the main window's own menus and buttons, with pinguard.fil
''' and the images folder beside the program as it uses them.
''' </summary>
Public Class PinguardTests
    Implements IDisposable

    ' "4680" and "4567" are "1234" and "1111" enciphered with the password ABCD.
    Private ReadOnly Visa As String = Record("default.bmp", "Visa", "4680")
    ''' <summary>
    ''' Record pads the icon to 40 and the name to 20 behind two spaces, so records are fixed-width
    ''' and can be joined with no separator.
    ''' </summary>
    Private ReadOnly Master As String = Record("default.jpg", "Master", "4567")

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test begins without pinguard.fil.
    ''' </summary>
    Public Sub New()
        File.Delete(DataFile)
    End Sub

    ''' <summary>
    ''' Setting a My.Forms property to Nothing disposes that default instance and the next read
    ''' creates a new one, so no test sees another's controls or field values.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Forms.Pinguard = Nothing
        Forms.Pinpass = Nothing
        Forms.Pindata = Nothing
        Forms.Pinpict = Nothing
        Forms.Pincod = Nothing
        Forms.frmAbout = Nothing
        File.Delete(DataFile)
    End Sub

    ''' <summary>
    ''' With no cards the file is not written, and the main form loads without one; Show runs inside
    ''' Answer with no answers, so any dialog at load fails the test.
    ''' </summary>
    Private Function Start(ParamArray cards() As String) As Pinguard
        Forms.Pinguard = Nothing
        If cards.Length > 0 Then File.WriteAllText(DataFile, String.Concat(cards))
        Answer(AddressOf Forms.Pinguard.Show)
        Return Forms.Pinguard
    End Function

    ''' <summary>
    ''' Setting Text directly skips the KeyPress filter, so lower case reaches the box; four letters
    ''' enable OK, and FormClosed upper-cases them, so "abcd" acts as ABCD.
    ''' </summary>
    Private Shared Function Typed(password As String) As Action(Of Form)
        Return Sub(f)
                   Dim prompt = DirectCast(f, Pinpass)
                   prompt.Passwordveld.Text = password
                   prompt.btn_ok.PerformClick()
               End Sub
    End Function

    ''' <summary>
    ''' Setting DialogResult on a modal form closes it, and that value is what the message box
    ''' returns; Cancel is passed to decline.
    ''' </summary>
    Private Shared Function Says(message As String, Optional reply As DialogResult = DialogResult.OK) As Action(Of Form)
        Return Sub(f)
                   Assert.Equal(message, MessageText(f))
                   f.DialogResult = reply
               End Sub
    End Function

    <Fact>
    Public Sub StartShowsOneIconPerCardAndTheFirstName()
        ' The whole application is run here instead of Start, so the startup path itself is
        ' covered.
        File.WriteAllText(DataFile, Visa & Master)
        Dim icons = -1, name = ""
        Dim main = Forms.Pinguard
        AddHandler main.Shown, Sub()
                                   icons = main.lv_kaarten.Items.Count
                                   name = main.Cardname.Text
                                   ' BeginInvoke defers the close until the Shown handler has
                                   ' returned, after which Run returns.
                                   main.BeginInvoke(New Action(AddressOf main.Close))
                               End Sub
        Answer(Sub() Call New WindowsApplication1.My.MyApplication().Run({}))
        Assert.Equal(2, icons)
        Assert.Equal("Visa", Trim(name))
    End Sub

    <Fact>
    Public Sub StartWithoutDataFileOpensEmpty()
        Dim main = Start()
        Assert.Equal(0, main.lv_kaarten.Items.Count)
        Assert.Equal("", main.Cardname.Text)
    End Sub

    <Fact>
    Public Sub ClickingACardShowsItsName()
        Dim main = Start(Visa, Master)
        ' Setting Selected raises no Click, so ClickOn raises it to make the form update the name.
        main.lv_kaarten.Items(1).Selected = True
        ClickOn(main.lv_kaarten)
        Assert.Equal("Master", Trim(main.Cardname.Text))
    End Sub

    <Fact>
    Public Sub SetPassWordIsNotAskedAgain()
        Dim main = Start(Visa)
        ' The password set here is reused by the PIN button, which goes straight to Pincod with no
        ' Pinpass; only one answer is given.
        Answer(AddressOf main.ChangePassWordToolStripMenuItem.PerformClick, Typed("abcd"))
        Answer(AddressOf main.btn_pin.PerformClick,
               Sub(f)
                   Assert.Equal("1234", DirectCast(f, Pincod).pincode.Text)
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub ViewPinShowsTheSelectedCardDeciphered()
        ' Visa is second in the file, so the shown name and PIN prove the selected card is used,
        ' not the first.
        Dim main = Start(Master, Visa)
        main.lv_kaarten.Items(1).Selected = True
        Answer(AddressOf main.PinToolStripMenuItem.PerformClick, Typed("abcd"),
               Sub(f)
                   Dim shown = DirectCast(f, Pincod)
                   Assert.Equal("Visa", shown.Cardname.Text)
                   Assert.Equal("1234", shown.pincode.Text)
                   shown.btn_ok.PerformClick()
               End Sub)
    End Sub

    <Fact>
    Public Sub ViewPinWithoutCardsOrAfterCancelShowsNoPin()
        Dim main = Start()
        Answer(AddressOf main.btn_pin.PerformClick, Says("Nothing to do, the datafile is empty."))
        main = Start(Visa)
        ' Cancel makes Pinpass set CancelWasPressed to -1; any Pincod that followed would have no
        ' answer and fail the test.
        Answer(AddressOf main.btn_pin.PerformClick, Sub(f) DirectCast(f, Pinpass).btn_cancel.PerformClick())
        ' The cancel is not carried over: the next try asks again and goes on to the PIN.
        Answer(AddressOf main.btn_pin.PerformClick, Typed("ABCD"), Sub(f) f.Close())
    End Sub

    ''' <summary>
    ''' The new record lands after Master with "1234" enciphered as "4680" under ABCD and
    ''' default.bmp as its icon when none is chosen.
    ''' </summary>
    <Fact>
    Public Sub NewCardIsAppendedEnciphered()
        Dim main = Start(Master)
        Answer(AddressOf main.NewCardToolStripMenuItem.PerformClick, Typed("abcd"),
               Sub(f)
                   Dim card = DirectCast(f, Pindata)
                   card.Cardnameveld.Text = "Visa"
                   card.pincodeveld.Text = "1234"
                   card.btn_ok.PerformClick()
               End Sub)
        Assert.Equal(Master & Visa, File.ReadAllText(DataFile))
        Assert.Equal(2, main.lv_kaarten.Items.Count)
    End Sub

    ''' <summary>
    ''' OK without a name leaves the form open, and Cancel then writes nothing, so the file is never
    ''' created.
    ''' </summary>
    <Fact>
    Public Sub NewCardWithoutNameSavesNothing()
        Dim main = Start()
        Answer(AddressOf main.NewCardToolStripMenuItem.PerformClick, Typed("abcd"),
               Sub(f)
                   Dim card = DirectCast(f, Pindata)
                   card.pincodeveld.Text = "1234"
                   card.btn_ok.PerformClick()
                   Assert.True(card.Visible)
                   card.btn_cancel.PerformClick()
               End Sub)
        Assert.False(File.Exists(DataFile))
    End Sub

    ''' <summary>
    ''' Btn_icon opens Pinpict over Pindata, so the picture chooser is the second dialog that Answer
    ''' meets.
    ''' </summary>
    <Fact>
    Public Sub ChosenIconIsStoredAndShown()
        Dim main = Start()
        Answer(AddressOf main.NewCardToolStripMenuItem.PerformClick, Typed("abcd"),
               Sub(f)
                   Dim card = DirectCast(f, Pindata)
                   card.Cardnameveld.Text = "Master"
                   card.pincodeveld.Text = "1111"
                   card.Btn_icon.PerformClick()
               End Sub,
               Sub(f)
                   Dim pictures = DirectCast(f, Pinpict).lv_kaarten
                   ' Each item's key is the picture's file name; clicking it sets defpict's Tag,
                   ' which is written as the icon.
                   pictures.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "default.jpg").Selected = True
                   ClickOn(pictures)
                   Forms.Pindata.btn_ok.PerformClick()
               End Sub)
        ' "1111" under ABCD enciphers to "4567", matching the Master record exactly.
        Assert.Equal(Master, File.ReadAllText(DataFile))
        Assert.Equal("default.jpg", main.lv_kaarten.Items(0).ImageKey)
    End Sub

    ''' <summary>
    ''' Pindata opens with the PIN deciphered and the icon in defpict.Tag; only the name changes, so
    ''' the PIN is stored again as "4680" and Master's record stays as it was.
    ''' </summary>
    <Fact>
    Public Sub EditRewritesOnlyTheSelectedCard()
        Dim main = Start(Master, Visa)
        ' Selected as with the keyboard: no click.
        main.lv_kaarten.Items(1).Selected = True
        Answer(AddressOf main.mnu_edit.PerformClick, Typed("abcd"),
               Sub(f)
                   Dim card = DirectCast(f, Pindata)
                   Assert.Equal("Visa", card.Cardnameveld.Text)
                   Assert.Equal("1234", card.pincodeveld.Text)
                   Assert.Equal("default.bmp", card.defpict.Tag)
                   card.Cardnameveld.Text = "Amex"
                   card.btn_ok.PerformClick()
               End Sub)
        Assert.Equal(Master & Record("default.bmp", "Amex", "4680"), File.ReadAllText(DataFile))
    End Sub

    <Fact>
    Public Sub RemoveCardKeepsTheOthers()
        File.WriteAllText(DataFile, Master & Visa & Record("missing.bmp", "Lost", "4567"))
        ' Unlike Start, loading this file must meet exactly one dialog, which is closed without an
        ' answer.
        Answer(AddressOf Forms.Pinguard.Show, Sub(f) f.Close())
        Dim main = Forms.Pinguard
        ' Selected as with the keyboard: no click, so the name above is still the first card's.
        main.lv_kaarten.Items(1).Selected = True
        ' The confirmation names the selected card as stored, padded to 20, not the text shown
        ' above.
        Answer(AddressOf main.RemoveCardToolStripMenuItem.PerformClick, Says("Please conform removal of" & vbLf & "Visa".PadRight(20)))
        ' The card whose picture is missing is written back with the default one, at full width.
        Assert.Equal(Master & Record("default.jpg", "Lost", "4567"), File.ReadAllText(DataFile))
        Assert.Equal(2, main.lv_kaarten.Items.Count)
        Assert.Equal("Master", Trim(main.Cardname.Text))
    End Sub

    <Fact>
    Public Sub RemoveCardBranches()
        Dim main = Start(Visa)
        ' Cancel leaves the file untouched; OK on the only card deletes the file rather than
        ' leaving it empty, and a further press on the empty list only reports it.
        Answer(AddressOf main.RemoveCardToolStripMenuItem.PerformClick, Says("Please conform removal of" & vbLf & main.Cardname.Text, DialogResult.Cancel))
        Assert.Equal(Visa, File.ReadAllText(DataFile))
        Answer(AddressOf main.RemoveCardToolStripMenuItem.PerformClick, Says("Please conform removal of" & vbLf & main.Cardname.Text))
        Assert.False(File.Exists(DataFile))
        Assert.Equal(0, main.lv_kaarten.Items.Count)
        Answer(AddressOf main.RemoveCardToolStripMenuItem.PerformClick, Says("File is empty"))
    End Sub

    <Fact>
    Public Sub AboutShowsNameAndVersion()
        ' ProductName is followed by Version.ToString(2), which gives major and minor only.
        Dim main = Start()
        Answer(AddressOf main.AboutToolStripMenuItem.PerformClick,
               Sub(f)
                   Dim about = DirectCast(f, frmAbout)
                   Assert.Equal("PinGuard 2.0", about.lbl_product.Text)
                   about.btn_ok.PerformClick()
               End Sub)
    End Sub
End Class
