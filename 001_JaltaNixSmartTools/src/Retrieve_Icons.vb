Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Drawing
Public Class Retrieve_Icons

    ''' <summary>
    ''' These two lengths fix the inline sizes of the two string fields below, and so the byte size
    ''' that Marshal.SizeOf reports as cbFileInfo.
    ''' </summary>
    Const MAX_PATH As Integer = 256
    Const NAMESIZE As Integer = 80
    ''' <summary>
    ''' This flag asks SHGetFileInfo to put an icon handle into hIcon.
    ''' </summary>
    Const SHGFI_ICON As Integer = &H100

    ''' <summary>
    ''' Sequential layout keeps the fields in their declared order, so the native call can write
    ''' into the structure by position.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)>
    Private Structure SHFILEINFO

        Public hIcon As IntPtr

        Public iIcon As Integer

        Public dwAttributes As Integer

        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=MAX_PATH)>
        Public szDisplayName As String

        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=NAMESIZE)>
        Public szTypeName As String

    End Structure

    <DllImport("Shell32.dll")>
    Private Shared Function SHGetFileInfo(pszPath As String,
            dwFileAttributes As Integer, ByRef psfi As SHFILEINFO, cbFileInfo As Integer, uFlags As Integer) As IntPtr
    End Function

    <DllImport("user32.dll", SetLastError:=True)>
    Private Shared Function DestroyIcon(hIcon As IntPtr) As Boolean
    End Function

    ''' <summary>
    ''' Returns Nothing in two cases: when path is not an existing file (File.Exists is also False
    ''' for a folder), or when the shell call returns zero; otherwise it returns a managed Bitmap
    ''' copy of the file's icon.
    ''' </summary>
    Public Shared Function GetShellIcon(path As String) As Bitmap
        Dim fi As New SHFILEINFO

        If File.Exists(path) Then

            Dim himg = SHGetFileInfo(path,
                0, fi, Marshal.SizeOf(fi),
                SHGFI_ICON)
            If himg <> IntPtr.Zero Then
                ' The Icon from FromHandle does not own the handle, so the pixels are copied into
                ' a Bitmap first and the handle is then freed with DestroyIcon.
                Dim bmp = Icon.FromHandle(fi.hIcon).ToBitmap()
                DestroyIcon(fi.hIcon)
                Return bmp
            Else
                Return Nothing
            End If
        Else
            Return Nothing
        End If
    End Function

End Class
