Imports System.IO

''' <summary>
''' Keeps fixed-width card records (deleted flag, picture name, card name, 4-digit code) in memory
''' and in a binary file of 66-character records beside the executable, and shows them as picture
''' tiles in list views. The 4-digit code is scrambled digit by digit: each character of the
''' 4-character PassWord picks one of 13 digit-rotation tables, which InitEncryptionArrays must fill
''' before Encrypt or decrypt is called. ReadPinFile loads PinRecords and NumberOfRecords, and
''' VulPinPictGrid fills the shared ImList from the images folder. ToonKaarten then draws one tile
''' per record, so images should be loaded before cards are shown. WriteRecord stores the record at
''' CurrRecord into a chosen file slot, and Compressfile uses it to rewrite the file without records
''' flagged with "x".
''' </summary>
Module ModPin
    ''' <summary>
    ''' The field widths 2 + 40 + 20 + 4 add up to the 66-character record used by ReadPinFile,
    ''' WriteRecord and Compressfile. VBFixedString does not trim or pad on assignment, so code that
    ''' fills these fields must keep each at its width for the file offsets to line up.
    ''' </summary>
    Public Structure Pinlayout
        ''' <summary>
        ''' Compressfile drops a record when this field contains a lowercase "x".
        ''' </summary>
        <VBFixedString(2)> Public deleted As String
        <VBFixedString(40)> Public icon As String
        <VBFixedString(20)> Public cardname As String
        <VBFixedString(4)> Public pincode As String
    End Structure

    ''' <summary>
    ''' Turns a stored code back into plain digits: for each of the 4 positions, the PassWord
    ''' character at that position picks a table, and the stored digit indexes into it. With key
    ''' letter "A", an(d) is (d + 7) mod 10, so a stored 8 gives an(8) = 5. A non-digit or missing
    ''' PIN character reads as 0 through Val, and a key character other than an uppercase letter
    ''' appends nothing, leaving a shorter result.
    ''' </summary>
    Public Function decrypt(ByVal PIN) As String
        Dim number As Integer
        Dim sleutel As String
        decrypt = ""
        For i = 1 To 4
            number = Val(Mid(PIN, i, 1)) : sleutel = Mid(PassWord, i, 1)
            Select Case sleutel
                Case "A", "N" : decrypt &= Trim(Str(an(number)))
                Case "B", "O" : decrypt &= Trim(Str(bo(number)))
                Case "C", "P" : decrypt &= Trim(Str(cp(number)))
                Case "D", "Q" : decrypt &= Trim(Str(dq(number)))
                Case "E", "R" : decrypt &= Trim(Str(er(number)))
                Case "F", "S" : decrypt &= Trim(Str(fs(number)))
                Case "G", "T" : decrypt &= Trim(Str(gt(number)))
                Case "H", "U" : decrypt &= Trim(Str(hu(number)))
                Case "I", "V" : decrypt &= Trim(Str(iv(number)))
                Case "J", "W" : decrypt &= Trim(Str(jw(number)))
                Case "K", "X" : decrypt &= Trim(Str(kx(number)))
                Case "L", "Y" : decrypt &= Trim(Str(ly(number)))
                Case "M", "Z" : decrypt &= Trim(Str(MZ(number)))
            End Select
        Next
    End Function
    ''' <summary>
    ''' Fills each table with the digits 0 to 9 rotated, so each table holds every digit exactly
    ''' once, and a letter and the letter 13 places later share a table. Must run before Encrypt or
    ''' decrypt, since until then every entry is 0. For an, the digits 7, 8 and 9 go to indexes 0 to
    ''' 2, and 0 to 6 go to indexes 3 to 9.
    ''' </summary>
    Public Sub InitEncryptionArrays()
        For counter = 7 To 9 : an(counter - 7) = counter : Next
        For counter = 0 To 6 : an(counter + 3) = counter : Next
        For counter = 6 To 9 : bo(counter - 6) = counter : Next
        For counter = 0 To 5 : bo(counter + 4) = counter : Next
        For counter = 5 To 9 : cp(counter - 5) = counter : Next
        For counter = 0 To 4 : cp(counter + 5) = counter : Next
        For counter = 4 To 9 : dq(counter - 4) = counter : Next
        For counter = 0 To 3 : dq(counter + 6) = counter : Next
        For counter = 3 To 9 : er(counter - 3) = counter : Next
        For counter = 0 To 2 : er(counter + 7) = counter : Next
        For counter = 2 To 9 : fs(counter - 2) = counter : Next
        ' The loop above put 2 to 9 at indexes 0 to 7, and these two entries complete the
        ' wraparound, giving fs(d) = (d + 2) mod 10.
        fs(8) = 0 : fs(9) = 1
        For counter = 1 To 9 : gt(counter - 1) = counter : Next
        gt(9) = 0
        ' This table is the identity, so key letters H and U leave the digit unchanged.
        For counter = 0 To 9 : hu(counter) = counter : Next
        iv(0) = 9
        For counter = 0 To 8 : iv(counter + 1) = counter : Next
        jw(0) = 8 : jw(1) = 9
        For counter = 0 To 7 : jw(counter + 2) = counter : Next
        kx(0) = 7 : kx(1) = 8 : kx(2) = 9
        For counter = 0 To 6 : kx(counter + 3) = counter : Next
        For counter = 6 To 9 : ly(counter - 6) = counter : Next
        For counter = 0 To 5 : ly(counter + 4) = counter : Next
        For counter = 5 To 9 : MZ(counter - 5) = counter : Next
        For counter = 0 To 4 : MZ(counter + 5) = counter : Next
    End Sub

    ''' <summary>
    ''' Inverse of decrypt: for each position it searches the chosen table for the index that holds
    ''' the plain digit, and appends that index. With key "A", digit 5 sits at an(8), so 8 is
    ''' written, and decrypt reads an(8) back as 5. Because each table holds each digit once, the
    ''' search always stops on a match.
    ''' </summary>
    Public Function Encrypt(ByVal PIN) As String
        Dim number As Integer
        Dim Zoeknummer As Integer
        Dim sleutel As String
        Encrypt = ""
        For i = 1 To 4
            number = Val(Mid(PIN, i, 1))
            sleutel = Trim(Mid(PassWord, i, 1))
            Select Case sleutel
                Case "A", "N"
                    For Zoeknummer = 0 To 9
                        If an(Zoeknummer) = number Then Exit For
                    Next
                Case "B", "O"
                    For Zoeknummer = 0 To 9
                        If bo(Zoeknummer) = number Then Exit For
                    Next
                Case "C", "P"
                    For Zoeknummer = 0 To 9
                        If cp(Zoeknummer) = number Then Exit For
                    Next
                Case "D", "Q"
                    For Zoeknummer = 0 To 9
                        If dq(Zoeknummer) = number Then Exit For
                    Next
                Case "E", "R"
                    For Zoeknummer = 0 To 9
                        If er(Zoeknummer) = number Then Exit For
                    Next
                Case "F", "S"
                    For Zoeknummer = 0 To 9
                        If fs(Zoeknummer) = number Then Exit For
                    Next
                Case "G", "T"
                    For Zoeknummer = 0 To 9
                        If gt(Zoeknummer) = number Then Exit For
                    Next
                Case "H", "U"
                    For Zoeknummer = 0 To 9
                        If hu(Zoeknummer) = number Then Exit For
                    Next
                Case "I", "V"
                    For Zoeknummer = 0 To 9
                        If iv(Zoeknummer) = number Then Exit For
                    Next
                Case "J", "W"
                    For Zoeknummer = 0 To 9
                        If jw(Zoeknummer) = number Then Exit For
                    Next
                Case "K", "X"
                    For Zoeknummer = 0 To 9
                        If kx(Zoeknummer) = number Then Exit For
                    Next
                Case "L", "Y"
                    For Zoeknummer = 0 To 9
                        If ly(Zoeknummer) = number Then Exit For
                    Next
                Case "M", "Z"
                    For Zoeknummer = 0 To 9
                        If MZ(Zoeknummer) = number Then Exit For
                    Next
            End Select
            ' The found index is 0 to 9, so Str plus Trim yields a single digit without the
            ' leading space that Str adds for positive numbers.
            Encrypt &= Trim(Str(Zoeknummer))
        Next

    End Function

    ''' <summary>
    ''' Returns the running assembly's folder with a trailing backslash, by scanning for each
    ''' directory separator and keeping the last position found. For "C:\app\pg.exe" the separators
    ''' sit at 3 and 7, so the loop stops with PrevPositie 7 and returns "C:\app\". If no separator
    ''' is found, PrevPositie stays 0 and the result is just "\".
    ''' </summary>
    Public Function GetAppPath() As String
        Dim AppPath As String
        Dim Positie As Integer = 0
        Dim PrevPositie As Integer
        AppPath = System.Reflection.Assembly.GetExecutingAssembly.Location
        Do
            ' InStr returns 0 once no separator is left after the previous position, which ends
            ' the scan.
            Positie = InStr(Positie + 1, AppPath, IO.Path.DirectorySeparatorChar, CompareMethod.Text)
            If Positie = 0 Then
                If Not Right(Mid(AppPath, 1, PrevPositie), 1) = "\" Then
                    GetAppPath = Mid(AppPath, 1, PrevPositie) & "\"
                Else
                    GetAppPath = Mid(AppPath, 1, PrevPositie)
                End If
                Exit Do
            End If
            PrevPositie = Positie
        Loop While True
    End Function
    ''' <summary>
    ''' Shared by both forms' list views; image keys are lowercase file names, the form that
    ''' geticon's result is looked up by.
    ''' </summary>
    Public ImList As New ImageList
    Public Sub VulPinPictGrid()
        Dim PintfoList As New DirectoryInfo(GetAppPath() & "images")
        Dim BMPfiles() As FileInfo = If(PintfoList.Exists, PintfoList.GetFiles("*.*"), New FileInfo() {})
        ' The size must be set before images are added, and each image is scaled to 78 by 53
        ' pixels.
        ImList.ImageSize = New Size(78, 53)
        If BMPfiles.Length = 0 Then
            MsgBox("Pinguard images folder empty or not found!", vbCritical)
        Else
            For Each FI As FileInfo In BMPfiles
                ' InStr with text comparison finds the extension in the list regardless of case,
                ' and its nonzero position counts as True.
                If FI.Extension <> "" AndAlso InStr(".bmp.BMP.jpg.JPG.png.PNG", FI.Extension, CompareMethod.Text) Then
                    ' These keyed entries are the ones that lookups by name find.
                    ImList.Images.Add(LCase(FI.Name), Image.FromFile(FI.FullName))
                End If
            Next
            Pinpict.lv_kaarten.LargeImageList = ImList
            Pinpict.lv_kaarten.View = View.LargeIcon
            For Each FI As FileInfo In BMPfiles
                If FI.Extension <> "" AndAlso InStr(".bmp.BMP.jpg.JPG.png.PNG", FI.Extension, CompareMethod.Text) Then
                    ImList.Images.Add(Image.FromFile(FI.FullName))
                    ' Each item's text and image key are the same lowercase file name, so an
                    ' item's text names the file its picture came from.
                    Pinpict.lv_kaarten.Items.Add(LCase(FI.Name), LCase(FI.Name))
                End If
            Next
        End If
    End Sub

    Public PinRecords() As Pinlayout
    Public CurrVeld As String
    Public LastRow As Integer
    Public LastCol As Integer
    Public NumberOfRecords As Integer
    ''' <summary>
    ''' Index into PinRecords of the record that WriteRecord writes.
    ''' </summary>
    Public CurrRecord As Integer
    ''' <summary>
    ''' Its four characters choose, position by position, the table that scrambles each PIN digit.
    ''' </summary>
    <VBFixedString(4)> Public PassWord As String
    Public Agreed As Integer
    <VBFixedString(4)> Public Caller As String
    Public CancelWasPressed As Integer
    Public DeleteAction As Integer
    Public Dubbelstart As Integer

    ''' <summary>
    ''' The 13 digit tables, indexes 0 to 9, each shared by two key letters 13 apart and filled by
    ''' InitEncryptionArrays.
    ''' </summary>
    Public an(9), bo(9), cp(9), dq(9), er(9), fs(9), gt(9), hu(9), iv(9), jw(9), kx(9), ly(9), MZ(9) As Integer

    ''' <summary>
    ''' Replaces PinRecords with the contents of pinguard.fil beside the executable, reading 66
    ''' characters per record in field order. The count is the file length divided by 66, stored in
    ''' an Integer and so rounded; an empty file gives 0 records and an empty array. If the file is
    ''' missing, the message is shown, and PinRecords and NumberOfRecords keep their previous
    ''' values.
    ''' </summary>
    Public Sub ReadPinFile()
        Dim Bestand As String
        Dim values As Integer
        Dim LengteBestand As Integer
        Dim i As Integer

        Bestand = System.IO.Path.GetDirectoryName(Application.ExecutablePath)
        Bestand = System.IO.Path.Combine(Bestand, "pinguard.fil")
        i = 0
        Try

            ' Create new BinaryReader object from file stream.
            Using reader As New System.IO.BinaryReader(File.Open(Bestand, System.IO.FileMode.Open))
                values = 0
                ' Stepping values by 66 bytes per record assumes each character takes one byte in
                ' the reader's default UTF-8 encoding, that is, plain ASCII text.
                LengteBestand = reader.BaseStream.Length
                NumberOfRecords = LengteBestand / 66
                ReDim PinRecords(NumberOfRecords - 1)
                Do While values < LengteBestand
                    PinRecords(i).deleted = New String(reader.ReadChars(2))
                    PinRecords(i).icon = New String(reader.ReadChars(40))
                    PinRecords(i).cardname = New String(reader.ReadChars(20))
                    PinRecords(i).pincode = New String(reader.ReadChars(4))
                    i += 1
                    values += 66
                Loop
                reader.Close()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the main list with one tile per record in record order, so a tile's index equals
    ''' its record index. A record whose picture key is not in ImList gets default.jpg, with its
    ''' icon field padded back to 40 characters in memory only; the file changes only if that record
    ''' is written later. Afterwards the first record is selected, its name is shown and CurrRecord
    ''' is set to 0; with no records the list is left empty.
    ''' </summary>
    Public Sub ToonKaarten()
        Dim Icoon As String
        Dim Melding As String
        Pinguard.lv_kaarten.Clear()
        If NumberOfRecords > 0 Then
            Pinguard.lv_kaarten.LargeImageList = ImList
            Pinguard.lv_kaarten.View = View.LargeIcon
            For CurrRec = 0 To NumberOfRecords - 1
                Icoon = geticon(CurrRec)
                If ImList.Images.ContainsKey(Icoon) = False Then
                    Melding = "Could not find picture " & Icoon & " for Card " & PinRecords(CurrRec).cardname & "." & vbLf
                    Melding = Melding & "Default picture loaded."
                    MsgBox(Melding, vbInformation)
                    Icoon = "default.jpg"
                    PinRecords(CurrRec).icon = Icoon & Space(40 - Len(Icoon))
                End If
                ' The item text is empty, so the card is shown only by its picture.
                Pinguard.lv_kaarten.Items.Add("", Icoon)
            Next
            Pinguard.lv_kaarten.Items.Item(0).Selected = True
            Pinguard.Cardname.Text = PinRecords(0).cardname
            CurrRecord = 0
        End If
    End Sub

    ''' <summary>
    ''' Resolves the picture key: a name containing a dot is used as it is, and otherwise .bmp, .jpg
    ''' and .png are tried in that order in the images folder. With icon "visa" and only visa.jpg
    ''' present, the result is "visa.jpg". With none present, the bare trimmed name comes back, and
    ''' ToonKaarten then falls back to the default picture.
    ''' </summary>
    Public Function geticon(ByRef CurrRec As Integer) As String
        If Not InStr(PinRecords(CurrRec).icon, ".") = 0 Then
            geticon = Trim(PinRecords(CurrRec).icon)
        Else
            Dim ImagesFolder As String = GetAppPath() & "images\"
            geticon = Trim(PinRecords(CurrRec).icon) & ".bmp"
            If Not System.IO.File.Exists(ImagesFolder & geticon) Then
                geticon = Trim(PinRecords(CurrRec).icon) & ".jpg"
                If Not System.IO.File.Exists(ImagesFolder & geticon) Then
                    geticon = Trim(PinRecords(CurrRec).icon) & ".png"
                    If Not System.IO.File.Exists(ImagesFolder & geticon) Then
                        geticon = Trim(PinRecords(CurrRec).icon)
                    End If
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Writes the record at CurrRecord, not recnumber, into 1-based slot recnumber of the named
    ''' file beside the executable, so callers must set CurrRecord first. For example, recnumber 3
    ''' seeks to byte (3 - 1) * 66 = 132. OpenOrCreate keeps the bytes around the slot, so other
    ''' records stay in place. Returns True only when all writes finish; on an error the message is
    ''' shown and False is returned.
    ''' </summary>
    Public Function WriteRecord(ByRef recnumber As Integer, Optional ByVal Bestand As String = "pinguard.fil") As Boolean
        Dim appPath As String = System.IO.Path.GetDirectoryName(Application.ExecutablePath)
        Dim BestandsNaam As String = System.IO.Path.Combine(appPath, Bestand)
        Dim conv_del(), conv_pict(), conv_naam(), conv_pin() As Char
        Dim I As Integer
        Dim Positie As Long
        Positie = (recnumber - 1) * 66
        WriteRecord = False
        Try

            ' Create new BinaryWriter object from file stream.
            Using writer As New System.IO.BinaryWriter(File.Open(BestandsNaam, System.IO.FileMode.OpenOrCreate, IO.FileAccess.Write))
                writer.BaseStream.Seek(Positie, SeekOrigin.Begin)
                conv_del = PinRecords(CurrRecord).deleted.ToCharArray
                conv_pict = PinRecords(CurrRecord).icon.ToCharArray
                conv_naam = PinRecords(CurrRecord).cardname.ToCharArray
                conv_pin = PinRecords(CurrRecord).pincode.ToCharArray

                ' Each field is written at its actual string length, so the slot is 66 bytes only
                ' when the fields hold their declared widths in single-byte characters.
                For I = 0 To conv_del.Length - 1
                    writer.Write(conv_del(I)) 'Write a value to the file
                Next
                For I = 0 To conv_pict.Length - 1
                    writer.Write(conv_pict(I)) 'Write a value to the file
                Next
                For I = 0 To conv_naam.Length - 1
                    writer.Write(conv_naam(I)) 'Write a value to the file
                Next
                For I = 0 To conv_pin.Length - 1
                    writer.Write(conv_pin(I)) 'Write a value to the file
                Next
                writer.Flush()

                writer.Close()
            End Using
            WriteRecord = True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Drops records whose deleted field contains "x". The kept records are written one after
    ''' another to pinguard.wrk, that file then replaces pinguard.fil, and PinRecords is rebuilt
    ''' from the kept copies. For example, with records 0 to 3 and record 1 flagged, records 0, 2
    ''' and 3 go to slots 1, 2 and 3.
    ''' </summary>
    Public Sub Compressfile()
        Dim TmpRecords() As Pinlayout
        Dim OpslagNr As Long
        Dim BestandsNaam As String
        Dim PinBestandsNaam As String
        Dim I As Integer
        OpslagNr = 0
        BestandsNaam = System.IO.Path.GetDirectoryName(Application.ExecutablePath)
        PinBestandsNaam = System.IO.Path.Combine(BestandsNaam, "pinguard.wrk")
        BestandsNaam = System.IO.Path.Combine(BestandsNaam, "pinguard.fil")
        Try
            CurrRecord = 0
            For I = 0 To NumberOfRecords - 1
                ' WriteRecord writes PinRecords(CurrRecord), so CurrRecord must point at the kept
                ' record before the call.
                CurrRecord = I
                If InStr(PinRecords(I).deleted, "x") = 0 Then
                    ReDim Preserve TmpRecords(OpslagNr)
                    TmpRecords(OpslagNr) = PinRecords(CurrRecord)
                    ' Incremented first, so OpslagNr is both the number kept so far and the
                    ' 1-based slot passed to WriteRecord.
                    OpslagNr += 1
                    ' After a failed write the data file stays as it is, and the incomplete work file goes.
                    If Not WriteRecord(OpslagNr, "pinguard.wrk") Then
                        System.IO.File.Delete(PinBestandsNaam)
                        Exit Sub
                    End If
                End If
            Next

            ' With nothing kept, both files are removed. PinRecords is left with one blank
            ' element, but NumberOfRecords becomes 0, so loops over records see none.
            If OpslagNr = 0 Then
                If System.IO.File.Exists(BestandsNaam) = True Then ' check if file exists
                    System.IO.File.Delete(BestandsNaam) ' Delete file
                End If
                ReDim PinRecords(0)
                ReDim TmpRecords(0)
                If System.IO.File.Exists(PinBestandsNaam) = True Then ' check if file exists
                    System.IO.File.Delete(PinBestandsNaam) ' Delete file
                End If
            Else ' records left, transfer records to file.
                If System.IO.File.Exists(PinBestandsNaam) = True Then ' check if file exists
                    ' Copying with overwrite and then deleting means the data file is replaced
                    ' only after the work file has been completely written.
                    System.IO.File.Copy(PinBestandsNaam, BestandsNaam, True) ' Replace file if exists remove original
                    System.IO.File.Delete(PinBestandsNaam) ' Delete file
                End If
                ReDim PinRecords(OpslagNr - 1)
                Array.Copy(TmpRecords, PinRecords, OpslagNr)
                ReDim TmpRecords(0)
            End If
            NumberOfRecords = OpslagNr
            Pinguard.Cardname.Text = ""
            ' Redraws the list from the rebuilt PinRecords, which resets CurrRecord to 0 when
            ' records remain.
            ToonKaarten()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

End Module
