''' <summary>
''' For each four-equal-letter password and four-equal-digit PIN, checks that decrypt returns what
''' Encrypt was given, once InitEncryptionArrays has run.
''' </summary>
Public Class CipherTests

    <Fact>
    Public Sub EveryPassWordLetterDeciphersWhatItEnciphered()
        InitEncryptionArrays()
        For Each letter In "ABCDEFGHIJKLMNOPQRSTUVWXYZ"
            PassWord = New String(letter, 4)
            For digit = 0 To 9
                Dim pin = New String(Chr(48 + digit), 4)
                Assert.Equal(pin, decrypt(Encrypt(pin)))
            Next
        Next
    End Sub
End Class
