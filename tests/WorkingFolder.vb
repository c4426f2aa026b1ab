Imports System.IO

' The tests run one at a time: Mono's Windows Forms crashes when several threads drive forms at once, and the tests
' of Encryptor and Style change the working folder.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' A new temporary working folder holding a record folder given by a "C:\..." constant, which Mono takes as relative.
''' Under Mono, Directory.CreateDirectory makes such a folder literally (backslashes in its name) while files and
''' searches map "\" to "/": the "/" form is made first, and the literal one, which Directory.Delete cannot reach,
''' is removed at the end.
''' </summary>
Public Class WorkingFolder
    Implements IDisposable

    <Runtime.InteropServices.DllImport("libc")>
    Private Shared Function rmdir(Folder As String) As Integer
    End Function

    Private ReadOnly Before As String = Environment.CurrentDirectory
    Private ReadOnly Records As String
    Public ReadOnly Work As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())

    Public Sub New(Records As String)
        Me.Records = Records
        Directory.CreateDirectory(Path.Combine(Work, Records.Replace("\", "/")))
        Environment.CurrentDirectory = Work
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.CurrentDirectory = Before
        rmdir(Path.Combine(Work, Records))
        Directory.Delete(Work, True)
    End Sub
End Class
