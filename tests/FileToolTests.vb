Imports System.IO

Public Class FileToolTests

    <Fact>
    Public Sub AFolderSearchWithSubfoldersListsEveryMatchBelowIt()
        ' A fresh folder named by a new GUID keeps each run apart from other runs and from
        ' anything already in the temp folder.
        Dim folder As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Path.Combine(folder, "sub"))
        File.WriteAllText(Path.Combine(folder, "a.ini"), "")
        File.WriteAllText(Path.Combine(folder, "sub", "b.txt"), "")
        Try
            ' With the third argument True the listing recurses: names come back relative to the
            ' searched folder, a subfolder is listed itself, and its files follow with a
            ' backslash. A "*.txt" pattern keeps only the matching file, which is still found
            ' below "sub".
            Assert.Equal({"a.ini", "sub", "sub\b.txt"}, CType(MyDir(folder, , True), String()))
            Assert.Equal({"sub\b.txt"}, CType(MyDir(folder & "\*.txt", , True), String()))
        Finally
            Directory.Delete(folder, True)
        End Try
    End Sub

    <Fact>
    Public Sub DeletingAFileTellsWhetherItWasThere()
        Dim file As String = Path.GetTempFileName()
        Assert.True(MyDeleteFile(file))
        ' The first call deleted the file, so a second call on the same path reports False.
        Assert.False(MyDeleteFile(file))
    End Sub

    <Fact>
    Public Sub ABinaryReadFromAnOffsetGivesTheRestOfTheFile()
        Dim file As String = Path.GetTempFileName()
        IO.File.WriteAllBytes(file, {1, 2, 3, 4, 5})
        ' Offset 2 skips the bytes 1 and 2; the third argument caps the read at two bytes, which
        ' gives {3, 4}.
        Assert.Equal(New Byte() {3, 4, 5}, CType(MyGetBinaryFile(file, 2), Byte()))
        Assert.Equal(New Byte() {3, 4}, CType(MyGetBinaryFile(file, 2, 2), Byte()))
        IO.File.Delete(file)
    End Sub
End Class
