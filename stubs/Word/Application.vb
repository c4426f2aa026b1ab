' Stand-in for Microsoft Word's automation object (the Word host program isn't here).
' CreateObject("Word.Application") gives this class: Documents.Open reads an .rtf file, Visible = True shows the documents.
<System.Runtime.InteropServices.ProgId("Word.Application")>
Public Class Application
    Public ReadOnly Documents As New Documents

    Public WriteOnly Property Visible As Boolean
        Set(value As Boolean)
            For Each Document In Documents
                Document.Visible = value
            Next
        End Set
    End Property
End Class

''' <summary>The opened documents.</summary>
Public Class Documents
    Inherits List(Of Document)

    Public Function Open(FileName As String) As Document
        Dim Document As New Document With {.Text = IO.Path.GetFileName(FileName)}
        Document.Content.LoadFile(FileName)
        Add(Document)
        Return Document
    End Function
End Class

''' <summary>A document's window; Content holds its text.</summary>
Public Class Document
    Inherits Form
    Public ReadOnly Content As New RichTextBox With {.ReadOnly = True, .Dock = DockStyle.Fill}

    Public Sub New()
        Controls.Add(Content)
        Dim Made = Content.Handle ' under Mono the rtf's fonts are lost if the box's handle is made after the load
    End Sub
End Class
