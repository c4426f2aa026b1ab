' Wraps a file's bytes together with where they came from and where they should be written back,
' and stores whole instances as binary record files. A document is filled either by importing a
' source file (the string constructor or ImportDocument), which sets Name, OutputDir and
' FileExtension and reads Data, or by loading a record (the FileInfo constructor, Deserialize or
' List). CreateDocument writes Data out to Output, while Save, Serialize and Delete manage the
' record file at SerializeFile. Dir is the default record folder for Save and List.
Imports System.ComponentModel
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Runtime.Serialization

<Serializable()>
Public Class VirtualDocument
#Region "Constants"
    ''' <summary>
    ''' Default folder for record files when Save or List is given no usable folder; CreateDir makes
    ''' sure it exists.
    ''' </summary>
    Public Const Dir As String = "C:\EVRALIX\Cerebro\Documents"
    ''' <summary>
    ''' Extension of the serialized record files that Save writes and List searches for, distinct
    ''' from FileExtension, which belongs to the exported document.
    ''' </summary>
    Public Const Extension = ".Document"
#End Region
#Region "Properties"
    Private _Source As String
    <Browsable(True)>
    <Category("VirtualDocument")>
    <Description("(Set|Get) The Source as String.")>
    Public Property Source() As String
        Get
            Return _Source
        End Get
        Set(ByVal Value As String)
            _Source = Value
        End Set
    End Property
    Private _Data() As Byte
    <Browsable(True)>
    <Category("VirtualDocument")>
    <Description("(Set|Get) The Data as Byte().")>
    Public Property Data() As Byte()
        Get
            Return _Data
        End Get
        Set(ByVal Value() As Byte)
            _Data = Value
        End Set
    End Property
    Private _Name As String
    <Browsable(True)>
    <Category("VirtualDocument")>
    <Description("(Set|Get) The Name as String.")>
    Public Property Name() As String
        Get
            Return _Name
        End Get
        Set(ByVal Value As String)
            _Name = Value
        End Set
    End Property
    Private _FileExtension As String
    <Browsable(True)>
    <Category("VirtualDocument")>
    <Description("(Set|Get) The FileExtension as String.")>
    Public Property FileExtension As String
        Get
            Return _FileExtension
        End Get
        Set(value As String)
            _FileExtension = value
        End Set
    End Property
    Private _OutputDir As String
    <Browsable(True)>
    <Category("VirtualDocument")>
    <Description("(Set|Get) The OutputDir as String.")>
    Public Property OutputDir As String
        Get
            Return _OutputDir
        End Get
        Set(value As String)
            _OutputDir = value
        End Set
    End Property
    ''' <summary>
    ''' Output is derived on each read, never stored.
    ''' </summary>
    <Browsable(True)>
    <Category("VirtualDocument")>
    <Description("(Get) The Output as String.")>
    Public ReadOnly Property Output As String
        Get
            ' For example OutputDir "C:\out", Name "report" and FileExtension ".pdf" give
            ' "C:\out\report.pdf".
            Return OutputDir + "\" + Name + FileExtension
        End Get
    End Property
    ''' <summary>
    ''' Path of the record file, set by Save and Serialize and used by Delete to find the record to
    ''' remove.
    ''' </summary>
    Private _SerializeFile As String
    <Browsable(True)>
    <Category("VirtualDocument")>
    <Description("(Set|Get) The SerializeFile as String.")>
    Public Property SerializeFile As String
        Get
            Return _SerializeFile
        End Get
        Set(value As String)
            _SerializeFile = value
        End Set
    End Property
#End Region
#Region "Methods"
    ''' <summary>
    ''' Resets every string to "" and drops Data; the parameterless constructor relies on this so
    ''' that a new instance starts with empty strings.
    ''' </summary>
    Public Overridable Sub Clear()
        Data = Nothing
        FileExtension = ""
        Name = ""
        OutputDir = ""
        SerializeFile = ""
        Source = ""
    End Sub
    ''' <summary>
    ''' Writes Data to Output and does nothing while Data is Nothing.
    ''' </summary>
    Public Sub CreateDocument(Optional EnterPassword As String = "")
        If Not IsNothing(Data) Then
            If Not Directory.Exists(OutputDir) Then
                Try
                    Directory.CreateDirectory(OutputDir)
                Catch ex As Exception
                    ' A failure to create the folder is only shown in a message box, and the write
                    ' below is still attempted.
                    MsgBox(ex.Message)
                End Try
            End If
            File.WriteAllBytes(Output, Data)
        End If
    End Sub
    ''' <summary>
    ''' Sets the same fields as the string constructor, but on an existing instance and from a
    ''' FileInfo; if the source file is missing nothing is changed.
    ''' </summary>
    Public Sub ImportDocument(Source As FileInfo, Optional Password As String = "", Optional OutputDir As String = "", Optional Filename As String = "", Optional Extension As String = "")
        If Source.Exists Then
            Me.Source = Source.FullName
            ' Each optional argument left empty falls back to the matching part of the source
            ' path: its name without extension, its folder and its extension.
            If Filename.Length > 0 Then
                Name = Filename
            Else
                Name = Path.GetFileNameWithoutExtension(Source.FullName)
            End If
            If OutputDir.Length > 0 Then
                Me.OutputDir = OutputDir
            Else
                Me.OutputDir = Path.GetDirectoryName(Source.FullName)
            End If
            If Extension.Length > 0 Then
                ' A bare extension gets a leading dot, so "pdf" becomes ".pdf" while ".pdf" is
                ' kept as given.
                If Not Extension.Contains(".") Then
                    FileExtension = "." + Extension
                Else
                    FileExtension = Extension
                End If
            Else
                FileExtension = Path.GetExtension(Source.FullName)
            End If
            Try
                ' Errors creating the output folder are ignored here; Data is read last, so a read
                ' failure leaves the other fields already updated.
                Directory.CreateDirectory(Me.OutputDir)
            Catch ex As Exception
            End Try
            Data = File.ReadAllBytes(Source.FullName)
        End If
    End Sub
    Public Sub CreateDir()
        If Not Directory.Exists(Dir) Then
            Directory.CreateDirectory(Dir)
        End If
    End Sub
    ''' <summary>
    ''' Returns the result of the rewrite, so False means the new record was not written.
    ''' </summary>
    Public Function Save(Optional FolderPath As String = "") As Boolean
        Dim Folder As String = ""
        ' A non-empty FolderPath is created when missing; Nothing or an empty path falls back to
        ' Dir.
        If Not IsNothing(FolderPath) Then
            If FolderPath.Length > 0 Then
                If Not Directory.Exists(FolderPath) Then
                    Directory.CreateDirectory(FolderPath)
                End If
                If Directory.Exists(FolderPath) Then
                    Folder = FolderPath
                End If
            Else
                Folder = Dir
            End If
        Else
            Folder = Dir
        End If
        ' With the default folder and Name "report" this gives
        ' "C:\EVRALIX\Cerebro\Documents\report.Document".
        SerializeFile = Folder + "\" + Name + Extension
        ' The old record is removed first because Serialize, called without Overwrite, returns
        ' False and writes nothing when the file already exists. A copy of it is put back when
        ' the new one cannot be written, and the result tells whether it was.
        Return Serialization.Rewrite(SerializeFile, Function()
                                                        Delete()
                                                        Return Serialize(New FileInfo(SerializeFile))
                                                    End Function)
    End Function
    ''' <summary>
    ''' Removes only the record at SerializeFile, not the exported Output file.
    ''' </summary>
    Public Sub Delete()
        If File.Exists(SerializeFile) Then
            File.Delete(SerializeFile)
        End If
    End Sub
    Public Overrides Function ToString() As String
        Return Name
    End Function
    ''' <summary>
    ''' Writes this whole instance with BinaryFormatter and returns True only when the formatter
    ''' finished without an exception.
    ''' </summary>
    Public Function Serialize(FilePath As FileInfo, Optional Overwrite As Boolean = False) As Boolean
        Dim result As Boolean = False
        If Not IsNothing(FilePath) Then
            ' The parent folder is created first so File.Create below does not fail on a missing
            ' directory.
            Directory.CreateDirectory(FilePath.Directory.FullName)
            ' SerializeFile is updated even when the write is refused or fails.
            SerializeFile = FilePath.FullName
            ' An existing file is replaced only when Overwrite is True; File.Create truncates it
            ' before writing.
            If Not FilePath.Exists Then
                Dim fs As FileStream = File.Create(FilePath.FullName)
                Dim formatter As BinaryFormatter = New BinaryFormatter
                Try
                    formatter.Serialize(fs, Me)
                    result = True
                Catch ex As Exception
                    result = False
                Finally
                    fs.Close()
                End Try
            Else
                If Overwrite Then
                    Dim fs As FileStream = File.Create(FilePath.FullName)
                    Dim formatter As BinaryFormatter = New BinaryFormatter
                    Try
                        formatter.Serialize(fs, Me)
                        result = True
                    Catch ex As Exception
                        result = False
                    Finally
                        fs.Close()
                    End Try
                Else
                    result = False
                End If
            End If
        End If
        Return result
    End Function
    ''' <summary>
    ''' Loads a record and copies its fields into this instance, returning the loaded object, or
    ''' Nothing when the file is missing or cannot be read, in which case this instance keeps its
    ''' fields.
    ''' </summary>
    Public Function Deserialize(FilePath As FileInfo) As VirtualDocument
        Dim result As VirtualDocument = Nothing
        If Not IsNothing(FilePath) Then
            If FilePath.Exists Then
                Dim fs As FileStream = File.OpenRead(FilePath.FullName)
                Dim formatter As BinaryFormatter = New BinaryFormatter
                ' The binder makes any record that names a type other than VirtualDocument throw,
                ' which the empty Catch below turns into a Nothing result.
                formatter.Binder = New DocumentBinder
                Try
                    result = formatter.Deserialize(fs)
                Catch ex As Exception
                Finally
                    fs.Close()
                End Try
                If Not IsNothing(result) Then
                    Data = result.Data
                    FileExtension = result.FileExtension
                    Name = result.Name
                    OutputDir = result.OutputDir
                    SerializeFile = result.SerializeFile
                    Source = result.Source
                End If
            End If
        End If
        Return result
    End Function
    ''' <summary>
    ''' Resolves types by full type name alone; the assembly name is not checked.
    ''' </summary>
    Private NotInheritable Class DocumentBinder
        Inherits SerializationBinder
        Public Overrides Function BindToType(assemblyName As String, typeName As String) As Type
            If typeName = GetType(VirtualDocument).FullName Then
                Return GetType(VirtualDocument)
            End If
            Throw New SerializationException("Unexpected type: " + typeName)
        End Function
    End Class
#End Region
#Region "Searchers"
    ''' <summary>
    ''' Loads every record file under a folder, searching subfolders too, each into its own new
    ''' instance.
    ''' </summary>
    Public Shared Function List(Optional FolderPath As String = Nothing) As List(Of VirtualDocument)
        Dim result As New List(Of VirtualDocument)
        Dim Folder As String = ""
        ' A given folder is used only if it already exists; otherwise Dir is searched.
        If Not IsNothing(FolderPath) AndAlso FolderPath.Length > 0 Then
            If Directory.Exists(FolderPath) Then
                Folder = FolderPath
            Else
                Folder = Dir
            End If
        Else
            Folder = Dir
        End If
        Dim DirectoryInfo As DirectoryInfo = New DirectoryInfo(Folder)
        ' Create leaves an existing folder as it is, so the default folder is made on first use.
        DirectoryInfo.Create()
        If Not IsNothing(DirectoryInfo) Then
            If DirectoryInfo.Exists Then
                For Each File As FileInfo In DirectoryInfo.EnumerateFiles("*" + Extension, SearchOption.AllDirectories)
                    Dim Document As New VirtualDocument
                    ' The return value is discarded because Deserialize also fills Document
                    ' itself.
                    Document.Deserialize(File)
                    If Not IsNothing(Document) Then
                        result.Add(Document)
                    End If
                Next
            End If
        End If
        Return result
    End Function
#End Region
#Region "Constructors"
    Public Sub New()
        Clear()
    End Sub
    ''' <summary>
    ''' Builds a document from a source file path using the same defaults as ImportDocument; if the
    ''' file does not exist, every field is left Nothing, because Clear is not called here.
    ''' </summary>
    Public Sub New(Source As String, Optional Password As String = "", Optional OutputDir As String = "", Optional Filename As String = "", Optional Extension As String = "")
        If File.Exists(Source) Then
            Me.Source = Source
            If Filename.Length > 0 Then
                Name = Filename
            Else
                Name = Path.GetFileNameWithoutExtension(Source)
            End If
            If OutputDir.Length > 0 Then
                Me.OutputDir = OutputDir
            Else
                Me.OutputDir = Path.GetDirectoryName(Source)
            End If
            If Extension.Length > 0 Then
                If Not Extension.Contains(".") Then
                    FileExtension = "." + Extension
                Else
                    FileExtension = Extension
                End If
            Else
                FileExtension = Path.GetExtension(Source)
            End If
            Try
                Directory.CreateDirectory(Me.OutputDir)
            Catch ex As Exception
            End Try
            Data = File.ReadAllBytes(Source)
        End If
    End Sub
    ''' <summary>
    ''' Loads a document from a record file; a missing file or a Nothing argument leaves every field
    ''' Nothing.
    ''' </summary>
    Public Sub New(File As FileInfo)
        If Not IsNothing(File) Then
            If File.Exists Then
                Deserialize(File)
            End If
        End If
    End Sub
#End Region
End Class
