Imports System.IO
Imports JaltaNix.SmartTools

''' <summary>
''' Imports a small file into a VirtualDocument and checks three things. CreateDocument writes the
''' same bytes under the output folder, Save and List round-trip a record that Delete then removes,
''' and Deserialize refuses a file holding another type. Each test owns a fresh temporary folder,
''' which Dispose deletes with everything in it.
''' </summary>
Public Class VirtualDocumentTests
    Implements IDisposable
    Private ReadOnly Work As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly Bytes As Byte() = {1, 2, 3, 250}

    Public Sub New()
        Directory.CreateDirectory(Work)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(Work, True)
    End Sub

    Private Function Imported(Optional Extension As String = "") As VirtualDocument
        Dim source = Path.Combine(Work, "source.txt")
        File.WriteAllBytes(source, Bytes)
        Dim doc As New VirtualDocument
        ' The omitted second argument takes its default. The output goes to "out" under the name
        ' "copy" with the given extension.
        doc.ImportDocument(New FileInfo(source), , Path.Combine(Work, "out"), "copy", Extension)
        Return doc
    End Function

    <Theory>
    <InlineData("pdf", "copy.pdf")>
    <InlineData("tar.gz", "copytar.gz")>
    Public Sub ImportThenCreateWritesTheBytesAtOutput(Extension As String, Expected As String)
        ' "pdf" yields copy.pdf but "tar.gz" yields copytar.gz, so the expected names fix how name
        ' and extension are joined.
        Imported(Extension).CreateDocument()
        Assert.Equal(Bytes, File.ReadAllBytes(Path.Combine(Work, "out", Expected)))
    End Sub

    <Fact>
    Public Sub SaveThenListFindsTheRecordAndDeleteRemovesIt()
        Dim doc = Imported()
        Dim records = Path.Combine(Work, "records")
        doc.Save(records)
        ' Single holds because the records folder contains only this record.
        Dim found = VirtualDocument.List(records).Single()
        Assert.Equal("copy", found.Name)
        Assert.Equal(Bytes, found.Data)
        ' Delete takes no folder. It removes the record from where Save put it.
        doc.Delete()
        Assert.Empty(VirtualDocument.List(records))
    End Sub

    <Fact>
    Public Sub DeserializeOfAnotherRecordLeavesTheDocumentUnchanged()
        Dim doc = Imported()
        ' A SizeInfo is written under the record extension so that the file is found like a
        ' document record.
        Serialization.Serialize(New SizeInfo(5), Work, "other", "Document")
        ' Deserialize returns Nothing for it, and the document keeps its name and bytes.
        Assert.Null(doc.Deserialize(New FileInfo(Path.Combine(Work, "other.Document"))))
        Assert.Equal("copy", doc.Name)
        Assert.Equal(Bytes, doc.Data)
    End Sub
End Class
