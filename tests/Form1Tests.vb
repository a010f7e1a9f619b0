Public Class Form1Tests
    <Fact>
    Public Sub RedoListShowsARowForEachShortcut()
        Settings().Reset()
        Dim folder As String = NewFolder()
        Dim notepad As String = MakeShortcut(folder, "Notepad", "/bin/true")
        Dim paint As String = MakeShortcut(folder, "my paint", "/bin/false")

        Form1().RedoList(folder)

        Dim shown As List(Of Label) = Rows()
        Assert.Equal({"           My Paint", "           Notepad"}, shown.Select(Function(row) row.Text))
        Assert.Equal({LCase(paint), LCase(notepad)}, shown.Select(Function(row) CStr(row.Tag)))
    End Sub
End Class
