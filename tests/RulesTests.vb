''' <summary>
''' The rules that the bar and its settings window rest on: listing, naming, colours, placing,
''' transparency, the overlay gallery and the file search.
''' </summary>
Public Class RulesTests
    Inherits BarTest

    <Fact>
    Public Sub OnlyTheStartMenuDropsDuplicateNames()
        ' The desktop folder is wiped first, so only the two shortcuts made here are listed. Their
        ' names differ only by case, and one sits in a subfolder.
        Dim desktop As String = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        If Directory.Exists(desktop) Then Directory.Delete(desktop, True)
        MakeShortcut(desktop, "Tool", "/bin/true")
        MakeShortcut(Path.Combine(desktop, "more"), "tool", "/bin/true")

        ' Clicking Label4 is expected to list these desktop shortcuts as rows.
        ClickOn(Form1().Label4)

        ' Both rows read "Tool": the lower-case name is proper-cased, and the same-named second
        ' entry is kept rather than dropped.
        Assert.Equal({"Tool", "Tool"}, RowNames())
    End Sub

    <Fact>
    Public Sub ProperCaseCapitalisesEachWordAndKeepsThePadding()
        ' Only the letters change. "aPP" becomes "App" and "TWO" becomes "Two", while the leading
        ' spaces and the double space stay as they are.
        Assert.Equal("           My  App Two", Global.TextBar.Form1.ProperCase("           my  aPP TWO"))
    End Sub

    <Fact>
    Public Sub AnEmptyLastTabFallsBackToPinned()
        ' A shortcut in the Quick Launch folder under ApplicationData gives the pinned list a row
        ' to show.
        MakeShortcut(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Microsoft", "Internet Explorer", "Quick Launch"), "Pinned Tool", "/bin/true")

        Form1().Show()

        ' Reload reads the saved settings back, so the check is on the stored value and not only
        ' the one in memory.
        Settings().Reload()
        Assert.Equal("pinned", Settings().LastTab)
        Assert.Contains("Pinned Tool", RowNames())
    End Sub

    <Theory>
    <InlineData("Transparent", "Transparent", "Navy", "Olive")>
    <InlineData("", "", "Navy", "Olive")>
    <InlineData("Custom", "Custom", "41,41,41", "Olive")>
    <InlineData("Red", "Blue", "Red", "Blue")>
    Public Sub SetBGColorTakesTheSettingsWindowsColourANameOrCustom(ByVal background As String, ByVal secondary As String, ByVal expectedBackground As String, ByVal expectedAccent As String)
        ' Navy and Olive are reference colours on the settings window. The cases expect
        ' "Transparent" or an empty name to take these colours. A "Custom" background gives
        ' 41,41,41, while a "Custom" secondary still takes Olive. Any other name is used as the
        ' colour itself.
        Form2().BackColor = Color.Navy
        Form2().picSecondaryColor.BackColor = Color.Olive
        Settings().BGColor = background
        Settings().SecondColor = secondary

        Form1().SetBGColor()

        ' ToArgb is compared because Color equality also compares the name, so a named Navy would
        ' not equal the same colour built from numbers.
        Assert.Equal(ColourOf(expectedBackground).ToArgb(), Form1().BackColor.ToArgb())
        Assert.Equal(ColourOf(expectedAccent).ToArgb(), Form1().picColor.BackColor.ToArgb())
    End Sub

    Private Shared Function ColourOf(ByVal text As String) As Color
        ' "41,41,41" gives three numeric parts and so FromArgb(41,41,41). "Navy" gives no numeric
        ' part and falls through to FromName.
        Dim parts() As Integer = text.Split(","c).Where(Function(part) IsNumeric(part)).Select(Function(part) CInt(part)).ToArray()
        If parts.Length = 3 Then Return Color.FromArgb(parts(0), parts(1), parts(2))
        Return Color.FromName(text)
    End Function

    <Theory>
    <InlineData("Left")>
    <InlineData("Right")>
    <InlineData("Middle")>
    Public Sub PlaceWindowDocksLeftOrRightAndLeavesOtherValuesAlone(ByVal align As String)
        Settings().Align = align
        Form1().SetBounds(100, 50, 428, 300)

        Form1().PlaceWindow()

        ' Docked bounds keep the width of 428 and start 16 pixels from the top. Their height is
        ' the screen height less 72. On a 1920-wide screen, "Right" puts X at 1920 − 428 − 16 =
        ' 1476.
        Dim height As Integer = Screen.PrimaryScreen.Bounds.Height - 72
        Dim expected As Rectangle
        Select Case align
            Case "Left" : expected = New Rectangle(16, 16, 428, height)
            Case "Right" : expected = New Rectangle(Screen.PrimaryScreen.Bounds.Width - 428 - 16, 16, 428, height)
            Case Else : expected = New Rectangle(100, 50, 428, 300)
        End Select
        Assert.Equal(expected, Form1().Bounds)
    End Sub

    <Theory>
    <InlineData(0.85, 75)>
    <InlineData(0.05, 0)>
    <InlineData(1.5, 100)>
    Public Sub TheSliderShowsTheSavedTransparencyWithinItsRange(ByVal trans As Double, ByVal value As Integer)
        ' 0.85 is expected to show as 75, not 85. 0.05 and 1.5 land on the slider's ends, 0 and
        ' 100.
        Settings().Trans = trans
        Form2().Show()
        Assert.Equal(value, Form2().trkTrans.Value)
    End Sub

    <Fact>
    Public Sub TheGalleryWrapsAfterEightAndSkipsDatabasesAndAlbumArt()
        Dim folder As String = NewFolder()
        ' Nine overlay images, plus an AlbumArt image and a Thumbs.db, neither of which should
        ' appear. The count in lblFiles is expected to be the nine images.
        For i As Integer = 1 To 9
            Using picture As New Bitmap(10, 10)
                picture.Save(Path.Combine(folder, "overlay" & i & ".png"), Imaging.ImageFormat.Png)
                If i = 1 Then picture.Save(Path.Combine(folder, "AlbumArtSmall.png"), Imaging.ImageFormat.Png)
            End Using
        Next
        File.WriteAllText(Path.Combine(folder, "Thumbs.db"), "")

        ' A width of 396 fits eight columns 44 pixels apart from X = 8, with lefts 8, 52, … 316.
        ' The ninth thumbnail wraps to (8, 48).
        Form2().pnlOverlays.Width = 396
        Form2().ListFiles(folder, "*", False)

        Dim thumbs As List(Of Control) = Form2().pnlOverlays.Controls.Cast(Of Control)().ToList()
        Assert.Equal("9 files.", Form2().lblFiles.Text)
        Assert.DoesNotContain(thumbs, Function(thumb) CStr(thumb.Tag).Contains("AlbumArt") OrElse CStr(thumb.Tag).EndsWith(".db"))
        Assert.Equal(Enumerable.Range(0, 8).Select(Function(column) 8 + 44 * column), thumbs.Where(Function(thumb) thumb.Top = 0).Select(Function(thumb) thumb.Left))
        Assert.Equal({New Point(8, 48)}, thumbs.Where(Function(thumb) thumb.Top <> 0).Select(Function(thumb) thumb.Location))
    End Sub

    <Fact>
    Public Sub FileSearchFindsNothingInAMissingFolder()
        ' A folder that does not exist should give an empty result rather than an exception.
        Dim search As New Global.TextBar.FileSearch(New DirectoryInfo(Path.Combine(NewFolder(), "missing")), "*.lnk", "*")
        search.Search(Nothing, Nothing, Nothing)
        Assert.Empty(search.Files)
    End Sub

    <Fact>
    Public Sub FileSearchDescendsIntoTheSubfoldersThatMatch()
        Dim root As String = NewFolder()
        For Each file As String In {"a.lnk", "b.txt", "keep/c.lnk", "keep/kid/d.lnk", "keep/other/e.lnk", "skip/f.lnk"}
            Directory.CreateDirectory(Path.GetDirectoryName(Path.Combine(root, file)))
            IO.File.WriteAllText(Path.Combine(root, file), "")
        Next
        ' Files must match "*.lnk" and subfolders "k*". So "keep" and its "kid" are searched,
        ' "other" and "skip" are not, and b.txt is ignored.
        Dim search As New Global.TextBar.FileSearch(New DirectoryInfo(root), "*.lnk", "k*")

        search.Search(Nothing, Nothing, Nothing)

        ' The names are sorted because the order of files found on disk is not fixed.
        Assert.Equal({"a.lnk", "c.lnk", "d.lnk"}, search.Files.Select(Function(found) found.Name).OrderBy(Function(name) name))
    End Sub
End Class
