Imports System.IO
Imports JaltaNix.SmartTools

' The tests run one at a time: Mono's Windows Forms crashes when several threads drive forms at once, and the tests
' of Encryptor, VirtualDocument and Style change the working folder (their Dir constants are "C:\..." paths that Mono
' takes as relative).
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class EncryptorTests
    ' Under Mono, Directory.CreateDirectory makes a relative "C:\..." folder literally (backslashes in its name) while
    ' files and searches map "\" to "/"; Directory.Delete cannot reach the literal folder.
    <Runtime.InteropServices.DllImport("libc")>
    Private Shared Function rmdir(Folder As String) As Integer
    End Function

    <Fact>
    Public Sub EncryptThenDecryptGivesTheBytesBack()
        Dim before = Environment.CurrentDirectory
        Dim work = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(work)
        Environment.CurrentDirectory = work
        Directory.CreateDirectory(Encryptor.Dir.Replace("\", "/"))
        Try
            Dim plain = Path.Combine(work, "plain.txt")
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
        Finally
            Environment.CurrentDirectory = before
            rmdir(Path.Combine(work, Encryptor.Dir))
            Directory.Delete(work, True)
        End Try
    End Sub
End Class
