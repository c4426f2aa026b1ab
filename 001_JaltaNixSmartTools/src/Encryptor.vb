Imports System.IO
Imports System.Runtime.Serialization
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Security.Cryptography
<Serializable()> _
Public Class Encryptor

    ''' <summary>
    ''' Folder for the saved records. The parameterless and path constructors create it, and List
    ''' reads every *.Lock file in it. The path constructor names each record Dir\Name.Lock, so two
    ''' files with the same base name share one record.
    ''' </summary>
    Public Const Dir As String = "C:\DSI\Cerebro\File\Encrypted"
    ''' <summary>
    ''' Extension of the record files in Dir, which List and Test_ifFileIsEncrypted read. The
    ''' encrypted data file takes its extension from EncryptedExtension instead.
    ''' </summary>
    Public Const Extension As String = ".Lock"
#Region " Properties "
    ''' <summary>
    ''' Base name without extension. It names the record file, the .Temp file and the encrypted
    ''' file, and it is the only key Test_ifFileIsEncrypted matches on.
    ''' </summary>
    Private _Name As String
    ''' <summary>
    ''' Full path of the plain file. Folder and NormalExtension are derived from it, and Decrypt
    ''' restores to it.
    ''' </summary>
    Private _NormalPath As String
    ' The password and the keys stay out of the saved record: the password is given again to decrypt.
    <NonSerialized()> Private _Password As String
    ''' <summary>
    ''' Holds the 32-byte key and, in the next field, the 16-byte IV. The Password setter derives
    ''' both through Create_ByteKey and Create_ByteKey1.
    ''' </summary>
    <NonSerialized()> Private _Encrypt_BytKey() As Byte
    <NonSerialized()> Private _Encrypt_BytKey2() As Byte
    ''' <summary>
    ''' Grows by one CRLF-terminated line for each Encrypt call through Write, and is saved with the
    ''' record.
    ''' </summary>
    Private _Log As String
    ''' <summary>
    ''' Location of this instance's record. Serialize sets it to the path it writes, so the record
    ''' carries its own location.
    ''' </summary>
    Private _SerializeFile As String
    Private _UseEncryptedExtension As Boolean
    ''' <summary>
    ''' Set by the path constructor and saved in the record. Encrypt and Decrypt check these two
    ''' flags, but neither method changes them.
    ''' </summary>
    Private _Can_Encrypt As Boolean
    Private _Can_Decrypt As Boolean
    ' Properties
    <System.ComponentModel.Browsable(True), _
    System.ComponentModel.Category("Info"), _
    System.ComponentModel.Description("(Set|Get) The Name as String.")> _
    Public Property Name() As String
        Get
            Return _Name
        End Get
        Set(ByVal value As String)
            _Name = value
        End Set
    End Property
    <System.ComponentModel.Browsable(True), _
        System.ComponentModel.Category("Info"), _
        System.ComponentModel.Description("(Set|Get) The NormalPath as String.")> _
    Public Property NormalPath() As String
        Get
            Return _NormalPath
        End Get
        Set(ByVal value As String)
            _NormalPath = value
        End Set
    End Property
    <System.ComponentModel.Browsable(True), _
        System.ComponentModel.Category("Info"), _
        System.ComponentModel.Description("(Get) The EncryptedPath as String.")> _
    Public ReadOnly Property EncryptedPath As String
        Get
            ' Built from Folder, Name and EncryptedExtension. For example, NormalPath
            ' C:\docs\report.txt with Name report gives C:\docs\report.Encrypted, or
            ' C:\docs\report.txt when UseEncryptedExtension is False. It is empty while NormalPath
            ' is Nothing or empty.
            Dim out As String = ""
            If Not IsNothing(NormalPath) Then
                If NormalPath.Length > 0 Then
                    out = Folder & "\" & Me.Name & EncryptedExtension
                End If
            End If
            Return out
        End Get
    End Property
    <System.ComponentModel.Browsable(True), _
    System.ComponentModel.Category("Info"), _
    System.ComponentModel.Description("(Get) The Folder as String.")> _
    Public ReadOnly Property Folder As String
        Get
            ' Directory part of NormalPath without a trailing backslash, which is why every caller
            ' adds "\" before Name.
            Dim out As String = ""
            If Not IsNothing(NormalPath) Then
                If NormalPath.Length > 0 Then
                    out = Path.GetDirectoryName(NormalPath)
                End If
            End If
            Return out
        End Get
    End Property
    <System.ComponentModel.Browsable(True), _
        System.ComponentModel.Category("Encryption"), _
        System.ComponentModel.Description("(Set|Get) The Password as String.")> _
    Public Property Password() As String
        Get
            Return _Password
        End Get
        Set(ByVal value As String)
            ' An empty or Nothing value leaves both keys as they were. For example, setting ""
            ' after "abc" keeps the keys from "abc". Any other value recomputes both keys from it.
            _Password = value
            If Len(value) > 0 Then
                Encrypt_BytKey = Create_ByteKey(value)
                Encrypt_BytKey2 = Create_ByteKey1(value)
            End If
        End Set
    End Property
    <System.ComponentModel.Browsable(True), _
    System.ComponentModel.Category("Encryption"), _
    System.ComponentModel.Description("(Set|Get) The Encrypt_BytKey as Byte().")> _
    Public Property Encrypt_BytKey() As Byte()
        Get
            Return _Encrypt_BytKey
        End Get
        Set(ByVal value As Byte())
            _Encrypt_BytKey = value
        End Set
    End Property
    <System.ComponentModel.Browsable(True), _
        System.ComponentModel.Category("Encryption"), _
        System.ComponentModel.Description("(Set|Get) The Encrypt_BytKey2 as Byte().")> _
    Public Property Encrypt_BytKey2() As Byte()
        Get
            Return _Encrypt_BytKey2
        End Get
        Set(ByVal value As Byte())
            _Encrypt_BytKey2 = value
        End Set
    End Property
    <System.ComponentModel.Browsable(True), _
    System.ComponentModel.Category("Log"), _
    System.ComponentModel.Description("(Set|Get) The Log as String.")> _
    Public Property Log() As String
        Get
            Return _Log
        End Get
        Set(ByVal value As String)
            _Log = value
        End Set
    End Property
    <System.ComponentModel.Browsable(True), _
        System.ComponentModel.Category("Log"), _
        System.ComponentModel.Description("(Set|Get) The SerializeFile as String.")> _
    Public Property SerializeFile() As String
        Get
            Return _SerializeFile
        End Get
        Set(ByVal value As String)
            _SerializeFile = value
        End Set
    End Property
    <System.ComponentModel.Browsable(True), _
        System.ComponentModel.Category("Extension"), _
        System.ComponentModel.Description("(Get) The NormalExtension as String.")> _
    Public ReadOnly Property NormalExtension As String
        Get
            Dim out As String = ""
            If Not IsNothing(NormalPath) Then
                If NormalPath.Length > 0 Then
                    ' Includes the dot, e.g. ".txt", and is empty for a file name with no
                    ' extension.
                    out = Path.GetExtension(NormalPath)
                End If
            End If
            Return out
        End Get
    End Property
    <System.ComponentModel.Browsable(True), _
        System.ComponentModel.Category("Extension"), _
        System.ComponentModel.Description("(Get) The EncryptedExtension as String.")> _
    Public ReadOnly Property EncryptedExtension As String
        Get
            Dim out As String = ""
            ' With UseEncryptedExtension False the encrypted file keeps the original extension, so
            ' EncryptedPath equals the original path.
            If Not UseEncryptedExtension Then
                out = NormalExtension
            Else
                out = ".Encrypted"
            End If
            Return out
        End Get
    End Property
    <System.ComponentModel.Browsable(True), _
        System.ComponentModel.Category("Extension"), _
        System.ComponentModel.Description("(Set|Get) The UseEncryptedExtension as Boolean.")> _
    Public Property UseEncryptedExtension As Boolean
        Get
            Return _UseEncryptedExtension
        End Get
        Set(ByVal value As Boolean)
            _UseEncryptedExtension = value
        End Set
    End Property
    <System.ComponentModel.Browsable(True), _
        System.ComponentModel.Category("Test"), _
        System.ComponentModel.Description("(Get) The IsEncrypted as Boolean.")> _
    Public ReadOnly Property IsEncrypted As Boolean
        Get
            ' Checks only that some file exists at EncryptedPath, not what it holds. With
            ' UseEncryptedExtension off that is the original's own path, so an existing original
            ' also gives True. EncryptedPath is never Nothing, and File.Exists on its empty value
            ' gives False.
            Dim out As Boolean = False
            If Not IsNothing(EncryptedPath) Then
                If File.Exists(EncryptedPath) Then
                    out = True
                End If
            End If
            Return out
        End Get
    End Property
    <System.ComponentModel.Browsable(True), _
    System.ComponentModel.Category("Test"), _
    System.ComponentModel.Description("(Set|Get) The Can_Encrypt as Boolean.")> _
    Public Property Can_Encrypt As Boolean
        Get
            Return _Can_Encrypt
        End Get
        Set(ByVal value As Boolean)
            _Can_Encrypt = value
        End Set
    End Property
    <System.ComponentModel.Browsable(True), _
    System.ComponentModel.Category("Test"), _
    System.ComponentModel.Description("(Set|Get) The Can_Decrypt as Boolean.")> _
    Public Property Can_Decrypt As Boolean
        Get
            Return _Can_Decrypt
        End Get
        Set(ByVal value As Boolean)
            _Can_Decrypt = value
        End Set
    End Property


#End Region
    Public Enum ReportType
        Comment = 0
        Test = 1
        Result = 2
        [Error] = 3
    End Enum

    ''' <summary>
    ''' Used by Deserialize only. It resolves the Encryptor type by full name alone, ignoring
    ''' assemblyName, and throws for every other type name.
    ''' </summary>
    Private NotInheritable Class EncryptorBinder
        Inherits SerializationBinder
        Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As Type
            If typeName = GetType(Encryptor).FullName Then Return GetType(Encryptor)
            Throw New SerializationException("Unexpected type " & typeName)
        End Function
    End Class

#Region " Serialization "

    ''' <summary>
    ''' Run by the parameterless and path constructors so that Dir exists before any record is
    ''' written or listed. The FileInfo constructor does not call it.
    ''' </summary>
    Public Sub CreateDir()
        If Not Directory.Exists(Dir) Then
            Directory.CreateDirectory(Dir)
        End If
    End Sub
    Public Sub Clear()
    End Sub
    ''' <summary>
    ''' Saves the Encryptor to its SerializeFile. The old record comes back when the new one cannot
    ''' be written, and the result tells whether it was.
    ''' </summary>
    Public Function Save() As Boolean
        ' The lambda deletes the current record first, so Serialize, called without Overwrite,
        ' finds no file and writes. The FileInfo is built after Delete, so its Exists reflects the
        ' deletion. SerializeFile must be set beforehand because both steps read it.
        Return Serialization.Rewrite(SerializeFile, Function()
                                                        Delete()
                                                        Return Serialize(New FileInfo(SerializeFile))
                                                    End Function)
    End Function
    Public Sub Delete()
        ' Removes only the record file, never the original or the encrypted data file.
        If File.Exists(SerializeFile) Then File.Delete(SerializeFile)
    End Sub
    ''' <summary>
    ''' Save Encryptor to File
    ''' </summary>
    Public Function Serialize(ByVal FilePath As FileInfo, Optional ByVal Overwrite As Boolean = False) As Boolean
        ' Stays False when FilePath is Nothing, since a Boolean starts as False.
        Dim result As Boolean
        If Not IsNothing(FilePath) Then
            ' CreateDirectory does nothing when the folder already exists, so this is safe to
            ' repeat on every save.
            Directory.CreateDirectory(FilePath.Directory.FullName)
            SerializeFile = FilePath.FullName
            ' A missing file is written straight away. An existing one is replaced only when
            ' Overwrite is True; otherwise False is returned and the file is left alone.
            If Not FilePath.Exists Then
                Dim filestream As FileStream = File.Create(FilePath.FullName)
                Dim binaryFormator As New BinaryFormatter
                Try
                    binaryFormator.Serialize(filestream, Me)
                    result = True
                Catch ex As Exception
                    result = False
                Finally
                    filestream.Close()
                End Try
            Else
                If Overwrite Then
                    Dim filestream As FileStream = File.Create(FilePath.FullName)
                    Dim binaryFormator As New BinaryFormatter
                    Try
                        binaryFormator.Serialize(filestream, Me)
                        result = True
                    Catch ex As Exception
                        result = False
                    Finally
                        filestream.Close()
                    End Try
                Else
                    result = False
                End If
            End If
        End If
        Return result
    End Function
    ''' <summary>
    ''' Reads an Encryptor from File and copies its values into this instance
    ''' </summary>
    Public Function Deserialize(ByVal FilePath As FileInfo) As Encryptor
        Dim result As Encryptor
        result = Nothing
        If Not IsNothing(FilePath) Then
            If FilePath.Exists Then
                Dim filestream As FileStream = File.OpenRead(FilePath.FullName)
                Dim binaryFormator As New BinaryFormatter
                ' Any type other than Encryptor makes the binder throw SerializationException. The
                ' empty Catch turns that, like any read error, into a Nothing result.
                binaryFormator.Binder = New EncryptorBinder()
                Try
                    result = binaryFormator.Deserialize(filestream)
                Catch ex As Exception

                Finally
                    filestream.Close()
                End Try
                ' Only a successfully read record is copied into Me. On Nothing this instance
                ' keeps its current values.
                If Not IsNothing(result) Then
                    Can_Decrypt = result.Can_Decrypt
                    Can_Encrypt = result.Can_Encrypt
                    ' The keys and the password come back as Nothing because they were not saved,
                    ' so these assignments clear them. Password, being Nothing, skips key
                    ' derivation, and the caller must set Password again before Encrypt or
                    ' Decrypt.
                    Encrypt_BytKey = result.Encrypt_BytKey
                    Encrypt_BytKey2 = result.Encrypt_BytKey2
                    Log = result.Log
                    Name = result.Name
                    NormalPath = result.NormalPath
                    Password = result.Password
                    SerializeFile = result.SerializeFile
                    UseEncryptedExtension = result.UseEncryptedExtension
                End If
            End If
        End If
        Return result
    End Function
    ''' <summary>
    ''' Static Function List Encryptor from Dir
    ''' </summary>
    Public Shared Function List() As List(Of Encryptor)
        Dim out As New List(Of Encryptor)
        Dim source As New DirectoryInfo(Dir)
        ' Create does nothing when Dir exists and keeps EnumerateFiles from failing on a first
        ' run.
        source.Create()
        If Not IsNothing(source) Then
            If source.Exists Then
                For Each File As FileInfo In source.EnumerateFiles("*" & Encryptor.Extension)
                    Dim TempEncryptor As New Encryptor
                    ' Deserialize fills TempEncryptor in place and its return value is not used.
                    ' Each *.Lock file therefore adds one entry, and an unreadable file adds one
                    ' with default, empty values.
                    TempEncryptor.Deserialize(File)
                    If Not IsNothing(TempEncryptor) Then
                        out.Add(TempEncryptor)
                    End If
                Next
            End If
        End If
        Return out
    End Function
    ''' <summary>
    ''' Encryptor as String
    ''' </summary>
    Public Overrides Function ToString() As String
        Return Name
    End Function
#End Region
#Region " Methodes "
    Public Function Create_ByteKey(ByVal Password As String) As Byte()
        ' Each character becomes one byte through Asc before hashing. Both key methods use the
        ' same conversion, so one password always yields the same key and IV.
        Dim PasswordChar() As Char = Password.ToCharArray
        ' For an empty password GetUpperBound(0) is -1, so PasswordByte has no elements and the
        ' digest of empty input is taken. The Password setter never passes an empty value.
        Dim PasswordByte(PasswordChar.GetUpperBound(0)) As Byte
        For I As Integer = 0 To PasswordChar.GetUpperBound(0)
            PasswordByte(I) = Asc(PasswordChar(I))
        Next
        Dim sha2 As New SHA512Managed
        Dim PasswordHash() As Byte = sha2.ComputeHash(PasswordByte)
        ' The key is the first 32 bytes of the 64-byte SHA-512 digest: 256 bits, the largest key
        ' size Rijndael accepts.
        Dim result(31) As Byte
        For I As Integer = 0 To 31
            result(I) = PasswordHash(I)
        Next
        Return result
    End Function
    Public Function Create_ByteKey1(ByVal Password As String) As Byte()
        Dim PasswordChar() As Char = Password.ToCharArray
        Dim PasswordByte(PasswordChar.GetUpperBound(0)) As Byte
        For I As Integer = 0 To PasswordChar.GetUpperBound(0)
            PasswordByte(I) = Asc(PasswordChar(I))
        Next
        Dim sha2 As New SHA512Managed
        Dim PasswordHash() As Byte = sha2.ComputeHash(PasswordByte)
        ' The IV is bytes 32 to 47 of the same digest, so it never overlaps the key. Its 16 bytes
        ' match RijndaelManaged's default 128-bit block, which CreateEncryptor and CreateDecryptor
        ' require of an IV.
        Dim result(15) As Byte
        For I As Integer = 32 To 47
            result(I - 32) = PasswordHash(I)
        Next
        Return result
    End Function

    ''' <summary>
    ''' Appends Message and a CRLF to Text. Text is ByRef, so the caller's string is changed.
    ''' </summary>
    Private Sub Write(ByRef Text As String, ByVal Message As String)
        Text &= Message & vbCrLf
    End Sub
    Public Function Encrypt(ByVal File As FileInfo) As Boolean
        ' Log is a property passed ByRef, so VB copies the appended text back into Log. NormalPath
        ' is logged before it is replaced below, so the entry names the path held before this
        ' call.
        Write(Log, "Encryption of " & NormalPath & " by " & Environment.UserName)
        ' rename Encryptor.Name to File.Name (basename)
        NormalPath = File.FullName
        ' From here on Folder, EncryptedPath and NormalExtension follow the given file, because
        ' they derive from Name and NormalPath.
        Name = Path.GetFileNameWithoutExtension(File.FullName)
        If Can_Encrypt Then
            Dim result As Boolean
            Dim fsCrypt As FileStream = Nothing
            Dim fsIn As FileStream = Nothing
            Dim SourceFilePath As String
            Dim EncryptedFilePath As String
            Dim NormalFilePath As String
            ' The ciphertext is first written to Folder\Name.Temp beside the original. Decrypt
            ' uses the same temporary name.
            SourceFilePath = Folder & "\" & Name & ".Temp"
            NormalFilePath = Me.NormalPath
            EncryptedFilePath = ""
            If EncryptedPath.Length < 0 Then
                If UseEncryptedExtension Then
                    EncryptedFilePath = Folder & "\" & Name & Extension
                Else
                    EncryptedFilePath = Folder & "\" & Name & Me.NormalExtension
                End If
            Else
                ' EncryptedPath puts the result beside the original, e.g. report.Encrypted, or
                ' report.txt itself when UseEncryptedExtension is off.
                EncryptedFilePath = EncryptedPath
            End If
            Dim cs As CryptoStream = Nothing
            ' RijndaelManaged defaults to CBC mode, PKCS7 padding and a 128-bit block. The 32-byte
            ' key and 16-byte IV from the Password setter fit these sizes.
            Dim RMCrypto As RijndaelManaged = New RijndaelManaged()
            If Process.GetProcessesByName(NormalFilePath).Length > 0 Then
                Process.GetProcessesByName(NormalFilePath)(0).Kill()
            End If
            If Process.GetProcessesByName(SourceFilePath).Length > 0 Then
                Process.GetProcessesByName(SourceFilePath)(0).Kill()
            End If
            Try
                ' Open the existing source file.
                fsIn = New FileStream(NormalFilePath, FileMode.Open, FileAccess.Read)
                ' Create the destination file
                fsCrypt = New FileStream(SourceFilePath, FileMode.OpenOrCreate, FileAccess.Write)
                ' OpenOrCreate keeps existing bytes, so truncating to zero stops a longer leftover
                ' .Temp file from leaving stale data after the new end.
                fsCrypt.SetLength(0)
                ' Declares 4097 bytes; each Read asks for at most 4096 of them.
                Dim bin(4096) As Byte
                Dim rdlen As Long = 0
                Dim totlen As Long = fsIn.Length
                Dim len As Integer
                ' Create a CryptoStream using the FileStream 
                ' and the passed key and initialization vector (IV).
                cs = New CryptoStream(fsCrypt, RMCrypto.CreateEncryptor(Me.Encrypt_BytKey, Me.Encrypt_BytKey2), CryptoStreamMode.Write)
                ' Reads until all of fsIn's length has been consumed. For example, a 10,000-byte
                ' file goes in as 4096, 4096 and 1808 bytes. Because 10,000 is an exact multiple
                ' of 16, PKCS7 adds a whole block and the ciphertext is 10,016 bytes. An empty
                ' file still yields one 16-byte block.
                While rdlen < totlen
                    len = fsIn.Read(bin, 0, 4096)
                    cs.Write(bin, 0, len)
                    rdlen = rdlen + len
                End While
                ' True only once every byte has been handed to cs. The padded last block is
                ' written when cs is closed in Finally, and cs must close before fsCrypt or that
                ' block would be lost.
                result = True
            Catch ex As Exception
                result = False
                MsgBox(ex.Message)
            Finally
                ' After a failure the last block is not written: closing cs would only throw again.
                If result Then cs.Close()
                ' On success cs.Close has already closed fsCrypt, and a second Close does nothing.
                ' After a failure these two calls alone release the files.
                If Not IsNothing(fsIn) Then fsIn.Close()
                If Not IsNothing(fsCrypt) Then fsCrypt.Close()
            End Try


            ' A failed encryption leaves the original file as it was.
            If result AndAlso IO.File.Exists(SourceFilePath) Then
                Try
                    ' The original is deleted before the copy because, with UseEncryptedExtension
                    ' off, EncryptedFilePath is the original's path and File.Copy does not
                    ' overwrite. If this delete fails, only a message is shown and the copy still
                    ' runs.
                    IO.File.Delete(NormalPath)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
                ' Then Cerebro copies the encrypted File
                IO.File.Copy(SourceFilePath, EncryptedFilePath)
                ' And deletes the Source File
                IO.File.Delete(SourceFilePath)
            End If
            Return result
        Else
            ' Only a message is shown, and the function ends without Return, so it yields False.
            MsgBox("Cannot encrypt")
        End If
    End Function
    Public Function Decrypt() As Boolean
        ' Paths come from the stored Name, NormalPath and UseEncryptedExtension rather than from
        ' an argument, so they must still match where Encrypt put the file.
        If Can_Decrypt Then
            Dim result As Boolean

            Dim fsCrypt As FileStream = Nothing
            Dim fsIn As FileStream = Nothing
            Dim SourceFilePath As String
            Dim EncryptedFilePath As String
            Dim NormalFilePath As String
            SourceFilePath = Folder & "\" & Name & ".Temp"
            ' EncryptedPath is rebuilt with the current UseEncryptedExtension, so that flag must
            ' hold the value it had when the file was encrypted.
            EncryptedFilePath = EncryptedPath
            ' Plaintext is restored here. With UseEncryptedExtension off this equals
            ' EncryptedFilePath, which is why the encrypted file is deleted before the copy below.
            NormalFilePath = NormalPath
            Dim cs As CryptoStream = Nothing
            Dim RMCrypto As RijndaelManaged = New RijndaelManaged
            Dim bin(4096) As Byte
            Dim rdlen As Long = 0
            Dim totlen As Long = 0
            Dim len As Integer

            Try
                ' Open the existing source file.
                fsIn = New FileStream(EncryptedFilePath, FileMode.Open, FileAccess.Read)
                ' Create the destination file
                fsCrypt = New FileStream(SourceFilePath, FileMode.OpenOrCreate, FileAccess.Write)
                ' As in Encrypt, truncation drops anything left in an earlier .Temp file.
                fsCrypt.SetLength(0)
                ' Index 4096 is the extra element beyond the 4096 bytes each Read fills, so this
                ' assignment does not touch the data.
                bin(4096) = Nothing
                rdlen = 0
                totlen = fsIn.Length
                len = 0
                ' Same key and IV as Encrypt, now through CreateDecryptor. For example, 10,016
                ' bytes of ciphertext come back as the original 10,000 once the padding block is
                ' removed.
                cs = New CryptoStream(fsCrypt, RMCrypto.CreateDecryptor(Me.Encrypt_BytKey, Me.Encrypt_BytKey2), CryptoStreamMode.Write)
                While rdlen < totlen
                    len = fsIn.Read(bin, 0, 4096)
                    cs.Write(bin, 0, len)
                    rdlen = rdlen + len
                End While
                ' A wrong key shows here, as invalid padding in the last block.
                cs.FlushFinalBlock()
                ' Set only after the final block was flushed, so the cs.Close below has nothing
                ' left to write.
                result = True
            Catch ex As Exception
                result = False
                MsgBox(ex.Message)
            Finally
                ' After a failure the last block is not written: closing cs would only throw again.
                If result Then cs.Close()
                If Not IsNothing(fsIn) Then fsIn.Close()
                If Not IsNothing(fsCrypt) Then fsCrypt.Close()
            End Try


            ' A failed decryption leaves the encrypted file as it was.
            If result Then
                ' Then Cerebro deletes the encrypted file
                File.Delete(EncryptedFilePath)
                ' And copies the decrypted Source file back
                File.Copy(SourceFilePath, NormalFilePath)
                ' Then deletes the Source file
                File.Delete(SourceFilePath)
            End If

            ' False on any failure, with the encrypted file and the Can_ flags left as they were.
            Return result
        Else
            ' Only a message is shown, and the function returns False by default.
            MsgBox("Cannot decrypt")
        End If
    End Function
    ''' <summary>
    ''' Reads every record in Dir on each call through List.
    ''' </summary>
    Public Shared Function Test_ifFileIsEncrypted(ByVal FilePath As String) As Boolean
        Dim result As Boolean = False
        If IsNothing(FilePath) Then
            MsgBox("Filepath is nothing")
        Else
            Dim LockList As New List(Of Encryptor)
            LockList = List()
            ' Matching is on the base name only. C:\a\report.docx and D:\b\report.xlsx both look
            ' for Name report, so either counts as encrypted once a record named report exists.
            Dim tmpName As String = Path.GetFileNameWithoutExtension(FilePath)
            ' An empty Dir gives Count - 1 = -1 and the result False.
            If LockList.Count - 1 >= 0 Then
                For Each aLock As Encryptor In LockList
                    If aLock.Name = tmpName Then
                        result = True
                        Exit For
                    End If
                Next
            Else
                result = False
            End If
        End If
        Return result
    End Function
#End Region
    Public Sub New()
        CreateDir()
    End Sub
    Public Sub New(ByVal FilePath As String, _
                   Optional ByVal Password As String = "", _
                   Optional ByVal UseEncryptedExtension As Boolean = True)
        CreateDir()
        ' When FilePath is empty or names no existing file, only CreateDir runs. Every field keeps
        ' its default, so both flags stay False.
        If FilePath.Length > 0 Then
            If File.Exists(FilePath) Then
                ' Records whether the caller gave a password before Password is replaced by the
                ' default below.
                Dim DefinedPassword As Boolean = IIf(Password.Length > 0, True, False)
                If Not DefinedPassword Then Password = "DEFAULT_PASSWORD_PLACEHOLDER"
                Encrypt_BytKey = Nothing
                Encrypt_BytKey2 = Nothing
                Log = ""
                NormalPath = FilePath
                Name = Path.GetFileNameWithoutExtension(FilePath)
                ' Me. is needed because the parameters shadow the properties of the same name.
                Me.UseEncryptedExtension = UseEncryptedExtension
                ' Assigning through the property derives both keys, so they always match the
                ' password in use.
                Me.Password = Password
                ' Saving is left to Save; the constructor writes no record.
                SerializeFile = Dir & "\" & Name & Extension
                ' A file counts as encrypted when Dir already holds a record with its base name.
                If Not Test_ifFileIsEncrypted(FilePath) Then
                    ' Without a password of its own nothing is encrypted: the default one is kept
                    ' only to decrypt files that were encrypted with it.
                    Can_Encrypt = DefinedPassword
                    Can_Decrypt = False
                Else
                    Can_Decrypt = True
                    Can_Encrypt = False

                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Loads an existing record into this instance. Unlike the other constructors it does not call
    ''' CreateDir, and Password must be set afterwards because the record holds no keys.
    ''' </summary>
    Public Sub New(ByVal File As FileInfo)
        If File.Exists Then
            Deserialize(File)
        End If
    End Sub

End Class
