Imports System.IO
Imports JaltaNix.SmartTools

''' <summary>
''' Round-trips objects through Serialization and checks the reasons Serialize returns when it
''' refuses to write, with an empty string meaning success.
''' </summary>
Public Class SerializationTests
    Implements IDisposable
    ''' <summary>
    ''' Never created by the test. Serialize must make it, so Dispose deletes it only if it exists.
    ''' </summary>
    Private ReadOnly Work As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())

    Public Sub Dispose() Implements IDisposable.Dispose
        If Directory.Exists(Work) Then Directory.Delete(Work, True)
    End Sub

    <Fact>
    Public Sub SerializeThenDeserializeGivesTheObjectBack()
        Assert.Equal("", Serialization.Serialize(New List(Of String) From {"a", "b"}, Work, "list", "bin"))
        Assert.Equal({"a", "b"}, CType(Serialization.Deserialize(Path.Combine(Work, "list.bin")), List(Of String)))
    End Sub

    <Fact>
    Public Sub SerializeSaysWhyItStopped()
        Assert.StartsWith("The object [Obj] is nothing", Serialization.Serialize(Nothing, Work, "name", "bin"))
        Assert.StartsWith("The name of the file", Serialization.Serialize("x", Work, "ab", "bin"))
        Serialization.Serialize("x", Work, "name", "bin")
        Assert.StartsWith("An identifical file", Serialization.Serialize("y", Work, "name", "bin"))
        Assert.Equal("", Serialization.Serialize("y", Work, "name", "bin", True))
        Assert.Equal("y", Serialization.Deserialize(Path.Combine(Work, "name.bin")))
    End Sub
End Class
