Imports System.IO
Imports JaltaNix.SmartTools

Public Class EncryptorTests
    <Fact>
    Public Sub EncryptThenDecryptGivesTheBytesBack()
        Using Folder As New WorkingFolder(Encryptor.Dir)
            Dim plain = Path.Combine(Folder.Work, "plain.txt")
            Dim bytes = Text.Encoding.ASCII.GetBytes("Some text to lock away")
            File.WriteAllBytes(plain, bytes)
            ' The third argument False keeps the file's own name, so the encrypted bytes replace
            ' the plain ones at the same path. This is unlike the default used in the third test.
            Dim locker As New Encryptor(plain, "secret", False)
            Assert.True(locker.Encrypt(New FileInfo(plain)))
            Assert.NotEqual(bytes, File.ReadAllBytes(plain))
            Assert.Contains("Encryption of " & plain, locker.Log)
            locker.Save()
            ' The file is checked only after Save, the call that writes the record.
            Assert.True(Encryptor.Test_ifFileIsEncrypted(plain))
            ' A separate instance given only the same password decrypts the file, so the key is
            ' rebuilt from the password rather than taken from the first instance.
            Assert.True(New Encryptor(plain, "secret", False).Decrypt())
            Assert.Equal(bytes, File.ReadAllBytes(plain))
        End Using
    End Sub

    <Fact>
    Public Sub WithoutAPasswordNothingIsEncrypted()
        Using Folder As New WorkingFolder(Encryptor.Dir)
            Dim plain = Path.Combine(Folder.Work, "plain.txt")
            File.WriteAllText(plain, "Some text")
            Assert.False(New Encryptor(plain).Can_Encrypt)
        End Using
    End Sub

    ' With the encrypted extension (the default) the original file is gone once encrypted: the record still finds
    ' the encrypted file, and it keeps no password or key, so the password is given again.
    <Fact>
    Public Sub TheRecordFindsTheEncryptedFileAndKeepsNoSecret()
        Using Folder As New WorkingFolder(Encryptor.Dir)
            Dim plain = Path.Combine(Folder.Work, "plain.txt")
            File.WriteAllText(plain, "Some text to lock away")
            Dim locker As New Encryptor(plain, "secret")
            Assert.True(locker.Encrypt(New FileInfo(plain)))
            locker.Save()
            Assert.DoesNotContain("secret", Text.Encoding.UTF8.GetString(File.ReadAllBytes(locker.SerializeFile)))
            Dim unlocker As New Encryptor(New FileInfo(locker.SerializeFile))
            ' Loaded from the record, the instance has no key, so the test sets Password and
            ' Can_Decrypt before calling Decrypt.
            Assert.Null(unlocker.Encrypt_BytKey)
            Assert.True(unlocker.IsEncrypted)
            unlocker.Password = "secret"
            unlocker.Can_Decrypt = True
            Assert.True(unlocker.Decrypt())
            Assert.Equal("Some text to lock away", File.ReadAllText(plain))
        End Using
    End Sub

    <Fact>
    Public Sub AFailedDecryptionKeepsTheEncryptedFile()
        Using Folder As New WorkingFolder(Encryptor.Dir)
            Dim plain = Path.Combine(Folder.Work, "plain.txt")
            File.WriteAllText(plain, "Some text to lock away")
            Dim locker As New Encryptor(plain, "secret", False)
            locker.Encrypt(New FileInfo(plain))
            locker.Save()
            Dim locked = File.ReadAllBytes(plain)
            ' result starts as True, so Assert.False shows that Decrypt actually ran and returned
            ' False.
            Dim result As Boolean = True
            ' Dismissing closes and counts the message boxes that the wrong password brings up;
            ' exactly one is expected.
            Assert.Equal(1, Dismissing(Sub() result = New Encryptor(plain, "wrong", False).Decrypt()))
            Assert.False(result)
            ' The encrypted bytes are still on disk, unchanged by the failed attempt.
            Assert.Equal(locked, File.ReadAllBytes(plain))
        End Using
    End Sub
End Class
