''' <summary>
''' Each test builds an XMLConfig on a temp file and checks it through its indexer and methods. Keys
''' match regardless of case and outer spaces, and Remove deletes them. A missing key throws, and
''' LoadXML replaces unsaved entries with the file's contents. LoadXML also throws, naming the path,
''' when the file is missing.
''' </summary>
Public Class XMLConfigTests
    <Fact>
    Public Sub KeysIgnoreCaseAndOuterSpacesAndRemoveTakesThemOut()
        Dim config As New XMLConfig(Path.GetTempFileName())
        config(" name ") = "a"
        config("NAME") = "b"
        Assert.Equal(1, config.KeyCount())
        Assert.Equal("b", config("Name"))
        config.Remove("name")
        Assert.Equal("Cannot find the specified key.", Assert.Throws(Of Exception)(Function() config("name")).Message)
    End Sub

    <Fact>
    Public Sub LoadXMLReplacesTheEntriesAndReportsAMissingFile()
        Dim config As New XMLConfig(Path.GetTempFileName())
        config("kept") = "1"
        config.SaveXML()
        config("added") = "2"
        config.LoadXML()
        Assert.Equal(1, config.KeyCount())
        Assert.Equal("1", config("kept"))
        Dim missing As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".cfg")
        config.XMLPath = missing
        Assert.Equal("Unable to load " & missing & ".", Assert.Throws(Of Exception)(Sub() config.LoadXML()).Message)
    End Sub
End Class
