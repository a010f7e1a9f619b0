''' <summary>
''' The settings window, each change saved and passed on to the bar.
''' </summary>
Public Class Form2Tests
    Inherits BarTest

    ''' <summary>
    ''' The base constructor has already reset the settings, so both windows open on the defaults.
    ''' Showing the bar as well lets each change be checked on it.
    ''' </summary>
    Public Sub New()
        Form1().Show()
        Form2().Show()
    End Sub

    <Fact>
    Public Sub IconStyleIsSavedAndTheBarRebuilt()
        MakeShortcut(Links(), "Tool", "/bin/true")

        ' Setting Checked raises the button's handler as a click would. Reload then reads the
        ' file, so the asserts see what was saved and not only the value in memory.
        Form2().rdoMBlack.Checked = True

        Settings().Reload()
        Assert.Equal(2, Settings().UseIcon)
        Assert.Same(Form1().picMetroBlack.Image, Rows().Single().Image)
    End Sub

    <Fact>
    Public Sub BackgroundColourIsSavedAndTheBarRecoloured()
        ClickOn(Form2().PictureBox4)
        Settings().Reload()
        Assert.Equal("Red", Settings().BGColor)
        Assert.Equal(Color.Red.ToArgb(), Form1().BackColor.ToArgb())

        Form2().cbGrad1.SelectedItem = "Blue"
        Settings().Reload()
        Assert.Equal("Blue", Settings().BGColor)
        Assert.Equal(Color.Blue.ToArgb(), Form1().BackColor.ToArgb())

        ClickOn(Form2().PictureBox3)
        ' With no Reload, this checks the value in memory. Custom is expected to give the bar 41,
        ' 41, 41.
        Assert.Equal("Custom", Settings().BGColor)
        Assert.Equal(Color.FromArgb(41, 41, 41).ToArgb(), Form1().BackColor.ToArgb())

        ' "Transparent", the list's first name, gives the bar this window's colour: a form takes no clear one.
        Form2().cbGrad1.SelectedItem = "Transparent"
        Assert.Equal("Transparent", Settings().BGColor)
        Assert.Equal(Form2().BackColor.ToArgb(), Form1().BackColor.ToArgb())
    End Sub

    <Fact>
    Public Sub ColourListsDrawEachNameWithItsColour()
        ' OnDrawItem is raised on a bitmap so that its pixels can be read. Both lists are expected
        ' to paint Green at (150, 10).
        Using canvas As New Bitmap(240, 20), g As Graphics = Graphics.FromImage(canvas)
            For Each list As ComboBox In {Form2().cbGrad1, Form2().cbGrad2}
                Dim index As Integer = list.Items.IndexOf("Green")
                Raise(list, "OnDrawItem", New DrawItemEventArgs(g, list.Font, New Rectangle(0, 0, 240, 20), index, DrawItemState.None))
                Assert.Equal(Color.Green.ToArgb(), canvas.GetPixel(150, 10).ToArgb())
            Next
        End Using
    End Sub

    <Fact>
    Public Sub SecondaryColourIsSavedAndTheAccentRecoloured()
        ClickOn(Form2().PictureBox17)
        Settings().Reload()
        Assert.Equal("Red", Settings().SecondColor)
        ' The second colour is expected to show as the back colour of the bar's picColor.
        Assert.Equal(Color.Red.ToArgb(), Form1().picColor.BackColor.ToArgb())

        Form2().cbGrad2.SelectedItem = "Green"
        Settings().Reload()
        Assert.Equal("Green", Settings().SecondColor)
        Assert.Equal(Color.Green.ToArgb(), Form1().picColor.BackColor.ToArgb())
    End Sub

    <Fact>
    Public Sub SortedIsSavedAndTheBarRebuiltInThatOrder()
        ' Alpha sits in the subfolder more and Zeta in links/ itself. Unsorted, the root's
        ' shortcut comes first; sorted, Alpha does.
        MakeShortcut(Links(), "Zeta", "/bin/true")
        MakeShortcut(Path.Combine(Links(), "more"), "Alpha", "/bin/true")

        Form2().chkSorted.Checked = False
        Settings().Reload()
        Assert.False(Settings().Sorted)
        Assert.Equal({"Zeta", "Alpha"}, RowNames())

        ' With no Reload, this shows that turning sorting on rebuilds the rows at once.
        Form2().chkSorted.Checked = True
        Assert.Equal({"Alpha", "Zeta"}, RowNames())
    End Sub

    <Fact>
    Public Sub AlignmentMovesTheBarAndPutsTheWindowBesideIt()
        ClickOn(Form2().lblRight)
        Settings().Reload()
        Assert.Equal("Right", Settings().Align)
        Assert.Equal(Screen.PrimaryScreen.Bounds.Width - Form1().Width - 16, Form1().Left)
        ' With the bar on the right, the window goes 16 pixels to its left. With the bar on the
        ' left, the bar sits 16 pixels from the screen edge and the window 16 pixels beyond it.
        Assert.Equal(Form1().Left - Form2().Width - 16, Form2().Left)

        ClickOn(Form2().lblLeft)
        Assert.Equal("Left", Settings().Align)
        Assert.Equal(16, Form1().Left)
        Assert.Equal(16 + Form1().Width + 16, Form2().Left)
    End Sub

    <Fact>
    Public Sub TransparencyIsSavedAndSetsTheOpacity()
        Form2().trkTrans.Value = 50
        ' Setting Value does not raise Scroll, which a TrackBar raises only for the user's moves,
        ' so OnScroll is raised by hand. The test expects 50 to give 0.6.
        Raise(Form2().trkTrans, "OnScroll", EventArgs.Empty)

        Settings().Reload()
        Assert.Equal(0.6, Settings().Trans, 6)
        Assert.Equal(0.6, Form1().Opacity, 2)
    End Sub

    <Fact>
    Public Sub GeneralAndTilesSwitchThePanels()
        ClickOn(Form2().Label14)
        ' The two panels are expected never to be visible together.
        Assert.True(Form2().pnlTiles.Visible)
        Assert.False(Form2().pnlGeneral.Visible)
        ClickOn(Form2().Label13)
        Assert.True(Form2().pnlGeneral.Visible)
        Assert.False(Form2().pnlTiles.Visible)
    End Sub

    <Fact>
    Public Sub ChoosingAnOverlayMakesTheNewTile()
        ' tile.png beside the program is read first and written back in Finally, because the test
        ' overwrites it.
        Dim tile As String = Path.Combine(Application.StartupPath, "tile.png")
        Dim overlay As String = Path.Combine(Application.StartupPath, "Overlays", "Blue Dot.png")
        Dim original() As Byte = File.ReadAllBytes(tile)
        Try
            ' An all-blue overlay makes the result easy to check: the centre of the 42 by 42 tile,
            ' (21, 21), must be blue.
            Using picture As New Bitmap(60, 60)
                Graphics.FromImage(picture).Clear(Color.Blue)
                picture.Save(overlay, Imaging.ImageFormat.Png)
            End Using
            MakeShortcut(Links(), "Tool", "/bin/true")
            ' The window is created anew so that it lists the Overlays folder with the new file in
            ' it.
            Form2().Dispose()
            Form2().Show()
            Assert.Equal("2 files.", Form2().lblFiles.Text)

            ' Single throws, and the test fails, unless exactly one thumbnail has the overlay's
            ' path as its Tag.
            ClickOn(Form2().pnlOverlays.Controls.Cast(Of Control)().Single(Function(thumb) thumb.Tag = overlay))

            Using made As New Bitmap(Path.Combine(Application.StartupPath, "TEMP", "NewTile.png")), now As New Bitmap(tile)
                Assert.Equal(New Size(42, 42), made.Size)
                Assert.Equal(Color.Blue.ToArgb(), now.GetPixel(21, 21).ToArgb())
            End Using
            Assert.Equal(Color.Blue.ToArgb(), CType(Form2().picOldTile.Image, Bitmap).GetPixel(21, 21).ToArgb())
            Assert.Equal({"Tool"}, RowNames())

            ' With tile.png put back, Label6 is expected to write the new tile over it again.
            File.WriteAllBytes(tile, original)
            ClickOn(Form2().Label6)
            Using now As New Bitmap(tile)
                Assert.Equal(Color.Blue.ToArgb(), now.GetPixel(21, 21).ToArgb())
            End Using
        Finally
            File.Delete(overlay)
            File.WriteAllBytes(tile, original)
        End Try
    End Sub

    <Fact>
    Public Sub EachWindowKeepsTheOwnerOfItsFirstActivationAndOneScrollFilter()
        ' Mono keeps the filters that Application.AddMessageFilter registers in this list.
        Dim filters As Collections.ArrayList = GetType(Application).GetField("message_filters", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing)
        ' Each window is activated twice. The owner set on the first activation must survive the
        ' second, and only one filter may be added.
        For Each window As Form In {Form1(), Form2()}
            Dim registered As Integer = filters.Count
            Raise(window, "OnActivated", EventArgs.Empty)
            Dim owner As Form = window.Owner
            Raise(window, "OnActivated", EventArgs.Empty)

            Assert.NotNull(owner)
            Assert.Same(owner, window.Owner)
            Assert.Equal(registered + 1, filters.Count)
        Next

        ' The settings window takes its filter away when it is closed.
        Dim open As Integer = filters.Count
        ' Disposing the settings window is expected to remove its own filter and leave the bar's.
        Form2().Dispose()
        Assert.Equal(open - 1, filters.Count)
    End Sub

    <Fact>
    Public Sub ResetRestoresEverySettingAndXCloses()
        ' The bar is placed first, so that the change to Right moves it and the reset must bring
        ' it back to 16.
        Form1().PlaceWindow()
        ClickOn(Form2().lblRight)
        ClickOn(Form2().PictureBox4)
        ClickOn(Form2().PictureBox17)
        Form2().rdoInverted.Checked = True
        Form2().chkSorted.Checked = False
        Settings().Trans = 0.3
        Settings().LastTab = "all"
        Settings().Save()
        Dim settingsWindow As Global.TextBar.Form2 = Form2()

        ' Label17 is expected to restore and save every setting, close the window and apply the
        ' defaults to the bar.
        ClickOn(settingsWindow.Label17)

        Assert.True(settingsWindow.IsDisposed)
        ' Reload reads back what the reset saved. The values are compared as text, so UseIcon 0,
        ' Sorted True and Trans 1 appear in their CStr forms.
        Settings().Reload()
        Assert.Equal({"0", "Left", "Custom", "Custom", "True", "1", ""}, _
                     {Settings().UseIcon, Settings().Align, Settings().BGColor, Settings().SecondColor, Settings().Sorted, Settings().Trans, Settings().LastTab}.Select(Function(value) CStr(value)))
        Assert.Equal(16, Form1().Left)
        Assert.Equal(Color.FromArgb(41, 41, 41).ToArgb(), Form1().BackColor.ToArgb())
        Assert.Equal(1.0, Form1().Opacity, 2)

        ' The closed window is disposed, so Form2() creates a new one for the close check.
        settingsWindow = Form2()
        settingsWindow.Show()
        ClickOn(settingsWindow.Label15)
        Assert.True(settingsWindow.IsDisposed)
    End Sub
End Class
