Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary

Public Module Serialization


    ''' <summary>
    ''' Serialize the Object [Obj] to the Path by the FileName.[Extension] and return a message if any issue has been encountered during the process.
    ''' </summary>
    Public Function Serialize(ByRef Obj As Object,
                               Path As String,
                               FileName As String,
                               Extension As String,
                               Optional ByVal Overwrite As Boolean = False) As String

        ' Each check below adds one message and returns at once, so an empty string is returned
        ' only when the object was written without error.
        Dim Msg As String = ""

        Dim Msg_Obj_Is_Nothing As String = "The object [Obj] is nothing, or has not been initialised. Please be sure to properly introduce your variables before serialisation."

        Dim Msg_Path_Not_Long_Enough As String = "The path directory is not long enough. It must be greater than 3 characters."

        Dim Msg_Directory_Cant_Be_Created As String = "The directory could not be created, could you please select a different directory?"

        Dim Msg_Filename_Not_long_Enough As String = "The name of the file you choose has not enough character, please fill in some more characters."

        Dim Msg_Filename_Already_Exists As String =
            "An identifical file has been found at this location,but you did not choose to overwrite it from the arguments so we have to stop here or choose a different name or path."

        Dim Msg_Error_Serializing As String = "There was some error durring the serialization that prevented us from completing the task."

        If IsNothing(Obj) Then
            Msg &= Msg_Obj_Is_Nothing & Environment.NewLine
            Return Msg
        End If

        ' Only a zero-length Path is rejected here.
        If Not Path.Length > 0 Then
            Msg &= Msg_Path_Not_Long_Enough & Environment.NewLine
            Return Msg
        End If

        ' A missing folder is created, along with any missing parent folders. This runs before the
        ' file name check, so a too-short name can still leave a new, empty folder behind.
        If Not IO.Directory.Exists(Path) Then
            Try
                IO.Directory.CreateDirectory(Path)
            Catch ex As Exception
                Msg &= Msg_Directory_Cant_Be_Created & Environment.NewLine & ex.Message & Environment.NewLine
                Return Msg
            End Try
        End If

        ' Names of zero to two characters are rejected: "ab" fails, while "abc" passes.
        If FileName.Length < 3 Then
            Msg &= Msg_Filename_Not_long_Enough & Environment.NewLine
            Return Msg
        End If

        ' For example, Path "C:\Data", FileName "save" and Extension "bin" give
        ' "C:\Data\save.bin".
        Dim Destination As String = Path & "\" & FileName & "." & Extension

        ' An existing file is kept and reported unless Overwrite is True. With Overwrite, the file
        ' is deleted so that File.Create starts from an empty file.
        If File.Exists(Destination) Then
            If Not Overwrite Then
                Msg &= Msg_Filename_Already_Exists & Environment.NewLine
                Return Msg
            Else
                File.Delete(Destination)
            End If
        End If

        ' The file is opened outside the Try block, so a failure to create it throws to the caller
        ' instead of becoming a message.
        Dim Stream As FileStream = File.Create(Destination)

        Dim BF = New BinaryFormatter()

        ' When serialization fails, its exception text is added to the message, and the partly
        ' written file stays at Destination.
        Try
            BF.Serialize(Stream, Obj)
        Catch ex As Exception
            Msg &= Msg_Error_Serializing & Environment.NewLine & ex.Message & Environment.NewLine
        Finally
            ' Runs on both the success path and the failure path, so the file handle is always
            ' released.
            Stream.Close()
            Stream.Dispose()
        End Try

        Return Msg
    End Function


    ''' <summary>
    ''' Deserialize the target file and return the Object stored in it.
    ''' </summary>
    Public Function Deserialize(ByVal Target As String) As Object

        ' [OF] starts as a plain new Object, so a failed read returns this object. Only a Nothing
        ' Target or a missing file returns Nothing.
        Dim [OF] As Object = New Object
        Dim Msg_File_Is_Nothing As String =
                "The file is nothing, please point the target to a valid file path."

        Dim Msg_File_Cant_Be_Found As String =
            "The file saved as [Target] cannot be found.| Target = {" & Target & "}."

        Dim Msg_Error_UnSerializing As String =
            "There was some error durring the serialization that prevented us from completing the task."

        Dim Msg As String = ""

        ' Problems are shown to the user with MsgBox rather than returned, so the caller can only
        ' tell them apart by the return value.
        If IsNothing(Target) Then
            Msg &= Msg_File_Is_Nothing & Environment.NewLine
            MsgBox(Msg)
            Return Nothing
        End If

        If Not File.Exists(Target) Then
            Msg &= Msg_File_Cant_Be_Found & Environment.NewLine
            MsgBox(Msg)
            Return Nothing
        End If

        ' The file is opened outside the Try block, so errors while opening it are thrown to the
        ' caller.
        Dim Stream As FileStream = File.OpenRead(Target)

        Dim BF = New BinaryFormatter()

        Try
            [OF] = BF.Deserialize(Stream)
        Catch ex As Exception
            Msg &= Msg_Error_UnSerializing & Environment.NewLine & ex.Message & Environment.NewLine
        Finally
            Stream.Close()
            Stream.Dispose()
        End Try

        ' Msg is non-empty here only when Deserialize threw, because the earlier checks return
        ' before this point.
        If Msg.Length > 0 Then
            MsgBox(Msg)
        End If

        Return [OF]
    End Function

    ''' <summary>
    ''' Runs Write, which writes the file Target anew, and puts the former Target back when Write
    ''' returns False; returns what Write returned.
    ''' </summary>
    Public Function Rewrite(Target As String, Write As Func(Of Boolean)) As Boolean
        ' The backup name adds ".Old" to the full name, so "data.bin" becomes "data.bin.Old"; an
        ' existing file with that name is overwritten.
        Dim Kept As String = Target & ".Old"
        ' When Target does not exist yet, no backup is made, so a False result leaves whatever
        ' Write produced.
        If File.Exists(Target) Then File.Copy(Target, Kept, True)
        ' If Write throws, the steps below are skipped: the .Old copy stays on disk and Target is
        ' not restored from it.
        Dim Result As Boolean = Write()
        If File.Exists(Kept) Then
            ' The backup is copied back only when Write reports failure, and it is deleted in both
            ' cases.
            If Not Result Then File.Copy(Kept, Target, True)
            File.Delete(Kept)
        End If
        Return Result
    End Function

End Module
