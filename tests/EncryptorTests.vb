Imports System.IO
Imports JaltaNix.SmartTools

Public Class EncryptorTests
    <Fact>
    Public Sub EncryptThenDecryptGivesTheBytesBack()
        Using Folder As New WorkingFolder(Encryptor.Dir)
            Dim plain = Path.Combine(Folder.Work, "plain.txt")
            Dim bytes = Text.Encoding.ASCII.GetBytes("Some text to lock away")
            File.WriteAllBytes(plain, bytes)
            Dim locker As New Encryptor(plain, "secret", False)
            Assert.True(locker.Encrypt(New FileInfo(plain)))
            Assert.NotEqual(bytes, File.ReadAllBytes(plain))
            Assert.Contains("Encryption of " & plain, locker.Log)
            locker.Save()
            Assert.True(Encryptor.Test_ifFileIsEncrypted(plain))
            Assert.True(New Encryptor(plain, "secret", False).Decrypt())
            Assert.Equal(bytes, File.ReadAllBytes(plain))
        End Using
    End Sub
End Class
