''' <summary>
''' The bar, from its start to its rows, tabs, clicks, drops and pictures.
''' </summary>
Public Class Form1Tests
    Inherits BarTest

    ''' <summary>
    ''' ALLUSERSPROFILE must be set where the tests run: Path.Combine throws on a null part, and a
    ''' failure in this shared initializer stops every test of the class.
    ''' </summary>
    Private Shared ReadOnly StartMenu As String = Path.Combine(Environment.GetEnvironmentVariable("ALLUSERSPROFILE"), "Microsoft", "Windows", "Start Menu")
    Private Shared ReadOnly Desktop As String = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
    Private Shared ReadOnly QuickLaunch As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Microsoft", "Internet Explorer", "Quick Launch")

    ''' <summary>
    ''' This runs after BarTest's constructor has reset the settings and emptied links/. Removing
    ''' the three shortcut folders as well means no test sees rows that another test left behind.
    ''' </summary>
    Public Sub New()
        For Each folder As String In {StartMenu, Desktop, QuickLaunch}
            If Directory.Exists(folder) Then Directory.Delete(folder, True)
        Next
    End Sub

    <Fact>
    Public Sub StartOpensTheSavedLookAndTab()
        ' Each value is saved before the bar is first shown, so the asserts check what the bar
        ' reads when it starts.
        Settings().Align = "Right"
        Settings().BGColor = "Red"
        Settings().Trans = 0.5
        Settings().LastTab = "fav"
        Settings().Save()
        MakeShortcut(Links(), "notes", "/bin/true")
        ' The test expects the bar to find the user's picture, named after the account, in Temp
        ' under the local application data folder. The 100 by 50 bitmap keeps its 2:1 shape at the
        ' expected 42 by 21.
        Dim pictures As String = NewFolder(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "Temp"))
        Using picture As New Bitmap(100, 50)
            picture.Save(Path.Combine(pictures, Environment.UserName & ".bmp"), Imaging.ImageFormat.Bmp)
        End Using

        Form1().Show()

        ' Right alignment is expected to leave 16 pixels between the bar and the screen's right
        ' edge. For example, a 1920-pixel screen and a 200-pixel bar give Left = 1920 - 200 - 16 =
        ' 1704.
        Assert.Equal(Screen.PrimaryScreen.Bounds.Width - Form1().Width - 16, Form1().Left)
        Assert.Equal(Color.Red.ToArgb(), Form1().BackColor.ToArgb())
        Assert.Equal(0.5, Form1().Opacity, 2)
        Assert.Equal(Environment.UserName, Form1().lblTemplate.Text)
        Assert.Equal(New Size(42, 21), Form1().PictureBox2.Image.Size)
        Assert.True(File.Exists(Path.Combine(Application.StartupPath, "temp.png")))
        Assert.True(Directory.Exists(Path.Combine(Application.StartupPath, "TEMP")))
        ' A row shows the shortcut's name without .lnk and with each word capitalised, so
        ' notes.lnk becomes Notes.
        Assert.Equal({"Notes"}, RowNames())
    End Sub

    <Fact>
    Public Sub AllListsBothStartMenusOnceEachSorted()
        ' The same name in two cases, Accessories/Notepad.lnk and the root's NOTEPAD.lnk, checks
        ' that the two are merged into one row. The Programs subfolders check that the search goes
        ' down into subfolders.
        MakeShortcut(Path.Combine(StartMenu, "Programs", "Accessories"), "Notepad", "/bin/true")
        MakeShortcut(Path.Combine(StartMenu, "Programs"), "my paint", "/bin/true")
        Dim first As String = MakeShortcut(StartMenu, "NOTEPAD", "/bin/true")

        ClickOn(Form1().Label3)

        Assert.Equal({"My Paint", "Notepad"}, RowNames())
        ' The merged row is expected to point at the root's shortcut, with its path lower-cased.
        Assert.Equal(LCase(first), Rows()(1).Tag)
        Assert.Equal("all", Settings().LastTab)
    End Sub

    <Fact>
    Public Sub ATabClickSavesTheSettingsNeverChangedAsTheirDefaults()
        ' Deleting every saved user.config under HOME and then reloading leaves each setting at
        ' its default with nothing saved. MySettings_SettingsSaving handles exactly this case.
        For Each saved As String In Directory.GetFiles(Environment.GetEnvironmentVariable("HOME"), "user.config", SearchOption.AllDirectories)
            File.Delete(saved)
        Next
        Settings().Reload()
        Form1().Show()

        ClickOn(Form1().Label3)

        ' Reloading from the file shows what the tab click saved. Each untouched setting must come
        ' back as its default's text, with Trans read as 1, and not as empty text.
        Settings().Reload()
        Assert.Equal({"Left", "Custom", "Custom", "1"}, {Settings().Align, Settings().BGColor, Settings().SecondColor, CStr(Settings().Trans)})
    End Sub

    <Fact>
    Public Sub DesktopListsTheDesktopShortcuts()
        Dim readme As String = MakeShortcut(Desktop, "Readme", "/bin/true")

        ClickOn(Form1().Label4)

        Assert.Equal({"Readme"}, RowNames())
        Assert.Equal(LCase(readme), Rows()(0).Tag)
        Assert.Equal("desktop", Settings().LastTab)
    End Sub

    <Fact>
    Public Sub PinnedListsQuickLaunchWithTheUserPinnedFolders()
        MakeShortcut(QuickLaunch, "Terminal", "/bin/true")
        ' User Pinned/TaskBar lies two levels under Quick Launch, so the Pinned tab must list that
        ' folder as well as the root.
        MakeShortcut(Path.Combine(QuickLaunch, "User Pinned", "TaskBar"), "Files", "/bin/true")

        ClickOn(Form1().Label5)

        Assert.Equal({"Files", "Terminal"}, RowNames())
        Assert.Equal("pinned", Settings().LastTab)

        ' Unsorted, each folder is listed once, not once for each of the three lookups.
        Settings().Sorted = False
        ClickOn(Form1().Label5)
        ' Unsorted, the order follows the folders: the root's Terminal comes before the pinned
        ' folder's Files.
        Assert.Equal({"Terminal", "Files"}, RowNames())
    End Sub

    <Fact>
    Public Sub FavListsTheLinksFolder()
        MakeShortcut(Links(), "Editor", "/bin/true")

        ClickOn(Form1().Label2)

        Assert.Equal({"Editor"}, RowNames())
        Assert.Equal("fav", Settings().LastTab)

        ' Redrawing disposes the rows it takes away.
        Dim shown As Label = Rows().Single()
        ClickOn(Form1().Label2)
        Assert.True(shown.IsDisposed)
        Assert.Equal({"Editor"}, RowNames())
    End Sub

    <Fact>
    Public Sub RightClickOnATabOpensItsFoldersInExplorer()
        Dim record As String = Nothing
        ' A recording script named explorer.exe, put first on PATH, stands in for Explorer, so
        ' each folder the bar opens becomes one line in record.
        Dim searchPath As String = PutOnPath("explorer.exe", record)
        ' opened clears the record, right-clicks a tab and waits up to five seconds for count
        ' lines. The lines are sorted because the order in which separate processes write is not
        ' fixed. If nothing was written at all, ReadAllLines throws and the test fails.
        Dim opened = Function(tab As Label, count As Integer) As String()
                         If File.Exists(record) Then File.Delete(record)
                         ClickOn(tab, MouseButtons.Right)
                         Dim until As Date = Now.AddSeconds(5)
                         While (Not File.Exists(record) OrElse File.ReadAllLines(record).Length < count) AndAlso Now < until
                             Threading.Thread.Sleep(50)
                         End While
                         Return File.ReadAllLines(record).OrderBy(Function(folder) folder).ToArray()
                     End Function
        Try
            ' The constructor removed Quick Launch, so the pinned subfolder is made again to give
            ' the Pinned tab two folders to open.
            Directory.CreateDirectory(Path.Combine(QuickLaunch, "User Pinned", "TaskBar"))
            ' The expected Quick Launch and links/ paths are built with backslashes, the form in
            ' which the test expects the bar to pass them.
            Dim pinned As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Microsoft\Internet Explorer\Quick Launch"
            Assert.Equal({pinned, pinned & "\User Pinned\TaskBar"}, opened(Form1().Label5, 2))
            Assert.Equal({Application.StartupPath & "\links"}, opened(Form1().Label2, 1))
            Assert.Equal({Desktop}, opened(Form1().Label4, 1))
            ' Here the per-user Start Menu has no folder, so Explorer is asked for an empty one.
            Assert.Equal({"", Environment.GetEnvironmentVariable("ALLUSERSPROFILE") & "\Microsoft\Windows\Start Menu"}, opened(Form1().Label3, 2))
            Assert.Empty(Rows())
        Finally
            ' PATH is restored even when an assertion fails, so later tests do not start the
            ' recorder in place of the real program.
            Environment.SetEnvironmentVariable("PATH", searchPath)
        End Try
    End Sub

    <Fact>
    Public Sub LeftClickOnARowStartsItsTargetAndClosesTheBar()
        Dim record As String = Nothing
        Dim program As String = MakeProgram(NewFolder(), "Tool", record)
        MakeShortcut(Desktop, "Tool", program)
        ClickOn(Form1().Label4)
        ' The reference is kept because, once the bar is disposed, Form1() would create a new
        ' default instance that is not disposed.
        Dim bar As Global.TextBar.Form1 = Form1()

        ClickOn(Rows()(0))

        ' The target runs as its own process, so the test waits for its record before checking.
        Assert.True(WaitForFile(record))
        Assert.True(bar.IsDisposed)
    End Sub

    <Fact>
    Public Sub RightClickOnARowCopiesItToFavOrDeletesTheFavourite()
        MakeShortcut(Desktop, "Tool", "/bin/true")
        ClickOn(Form1().Label4)
        ' Right-clicking a Desktop row is expected to copy the shortcut into links/ under the
        ' lower-cased name tool.lnk, with the same target.
        ClickOn(Rows()(0), MouseButtons.Right)
        Dim favourite As String = Path.Combine(Links(), "tool.lnk")
        Assert.True(File.Exists(favourite))
        Assert.Equal("/bin/true", New IWshRuntimeLibrary.WshShellClass().CreateShortcut(favourite).TargetPath)

        ClickOn(Form1().Label2)
        Assert.Equal({"Tool"}, RowNames())
        ClickOn(Rows()(0), MouseButtons.Right)
        Assert.False(File.Exists(favourite))
        Assert.Empty(Rows())
    End Sub

    <Fact>
    Public Sub DroppingAShortcutMakesAFavouriteOfItsTarget()
        Dim folder As String = NewFolder()
        Dim program As String = Path.Combine(folder, "tool")
        ' The shortcut is named Tool Link but points at folder/tool, which need not exist. The
        ' favourite is expected to take the target's name, tool.lnk.
        Dim dropped As String = MakeShortcut(folder, "Tool Link", program)

        ' Raising OnDragDrop with a FileDrop list of one path stands in for dragging a file onto
        ' PictureBox1.
        Raise(Form1().PictureBox1, "OnDragDrop", New DragEventArgs(New DataObject(DataFormats.FileDrop, New String() {dropped}), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))

        Dim favourite As String = Path.Combine(Links(), "tool.lnk")
        Assert.Equal(program, New IWshRuntimeLibrary.WshShellClass().CreateShortcut(favourite).TargetPath)
        Assert.Equal({"Tool"}, RowNames())
        Assert.Equal(Application.StartupPath & "\links\tool.lnk", Rows()(0).Tag)

        ' A plain file becomes the target itself; a file from links/ gets no new shortcut.
        Dim notes As String = Path.Combine(folder, "Notes.txt")
        File.WriteAllText(notes, "")
        For Each file As String In {notes, favourite}
            Raise(Form1().PictureBox1, "OnDragDrop", New DragEventArgs(New DataObject(DataFormats.FileDrop, New String() {file}), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
        Next
        ' Notes.txt is expected to give notes.lnk, lower-cased like tool.lnk. links/ must still
        ' hold only those two files after the favourite itself was dropped.
        Assert.Equal(notes, New IWshRuntimeLibrary.WshShellClass().CreateShortcut(Path.Combine(Links(), "notes.lnk")).TargetPath)
        Assert.Equal({"notes.lnk", "tool.lnk"}, Directory.GetFiles(Links()).Select(Function(file) Path.GetFileName(file)).OrderBy(Function(name) name))
        Assert.Equal({"Tool", "Notes", "Tool"}, RowNames())
    End Sub

    <Fact>
    Public Sub RowsTakeTheChosenIconAndTurnBoldUnderThePointer()
        MakeShortcut(Links(), "Tool", "/bin/true")
        ' UseIcon chooses each row's image. RedoList is called directly, so the rows are rebuilt
        ' without showing the bar.
        Settings().UseIcon = 1
        Form1().RedoList(Links())
        Assert.Same(Form1().picAddInvert.Image, Rows()(0).Image)
        Settings().UseIcon = 4
        Form1().RedoList(Links())
        Assert.Null(Rows()(0).Image)

        ' 5: the tile with the target's icon on it; the shell gives none here, so the fallback.
        Settings().UseIcon = 5
        Form1().RedoList(Links())
        Assert.Equal(New Size(42, 42), Rows()(0).Image.Size)

        ' Enter and leave are raised by hand because no real pointer moves during the test.
        Raise(Rows()(0), "OnMouseEnter", EventArgs.Empty)
        Assert.True(Rows()(0).Font.Bold)
        Raise(Rows()(0), "OnMouseLeave", EventArgs.Empty)
        Assert.False(Rows()(0).Font.Bold)
    End Sub

    <Fact>
    Public Sub TheWheelScrollsTheListAndTheSpinnerRunsWhileItBuilds()
        ' Twenty rows give the spinner check something to build, and give the content enough
        ' height for the 120-pixel scroll checked below.
        For i As Integer = 1 To 20
            MakeShortcut(Links(), "Tool " & i, "/bin/true")
        Next
        Dim spinning As New List(Of Boolean)
        ' ControlAdded fires as each row goes in, so spinning records whether the spinner was
        ' running and visible for all twenty rows. The bar is shown first so that Visible can be
        ' true.
        AddHandler Form1().Panel1.ControlAdded, Sub() spinning.Add(Form1().lCircle.Active AndAlso Form1().lCircle.Visible)
        Form1().Show()
        ClickOn(Form1().Label2)
        Assert.Equal(20, spinning.Count)
        Assert.All(spinning, Sub(active) Assert.True(active))
        Assert.False(Form1().lCircle.Active)

        ' Activation is where the bar registers its wheel filter, so it is raised before the
        ' filter field is read.
        Raise(Form1(), "OnActivated", EventArgs.Empty)
        Dim panel As Panel = Form1().Panel1
        ' The filter takes the wheel only while the pointer is over the panel, so the cursor is
        ' placed at the panel's centre.
        Cursor.Position = panel.PointToScreen(New Point(panel.Width \ 2, panel.Height \ 2))
        ' -120 << 16 puts -120 in wParam's high word, one notch toward the user. That word reads
        ' 0xFF88, and taking 0x10000 from it gives -120 again.
        Dim wheel As Message = Message.Create(panel.Handle, &H20A, New IntPtr(-120 << 16), IntPtr.Zero)
        Dim filter As IMessageFilter = Form1().GetType().GetField("filter", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Form1())
        Assert.True(filter.PreFilterMessage(wheel))
        ' A delta of -120 sets AutoScrollPosition from (0, 0) to (0, 120), which reads back as (0,
        ' -120): the panel has scrolled 120 pixels down.
        Assert.Equal(120, -panel.AutoScrollPosition.Y)
    End Sub

    <Fact>
    Public Sub TheUserPictureOpensTheControlPanelAndTheClosePictureClosesBoth()
        Dim record As String = Nothing
        ' A recorder named Control.exe on PATH stands in for the Control Panel, so clicking the
        ' user picture leaves a record file.
        Dim searchPath As String = PutOnPath("Control.exe", record)
        Try
            ClickOn(Form1().PictureBox2)
            Assert.True(WaitForFile(record))
        Finally
            Environment.SetEnvironmentVariable("PATH", searchPath)
        End Try

        ' Both windows are kept in variables because, once they are disposed, Form1() and Form2()
        ' would create new ones.
        Dim bar As Global.TextBar.Form1 = Form1()
        Dim settingsWindow As Global.TextBar.Form2 = Form2()
        bar.Show()
        settingsWindow.Show()
        ClickOn(bar.PictureBox3)
        Assert.True(bar.IsDisposed)
        Assert.True(settingsWindow.IsDisposed)
    End Sub

    <Fact>
    Public Sub SettingsOpensTheWindowBesideTheBarAndClosesIt()
        Form1().Show()
        ClickOn(Form1().Label1)
        Dim settingsWindow As Global.TextBar.Form2 = Form2()
        Assert.True(settingsWindow.Visible)
        ' The window is expected 16 pixels right of the bar's right edge. For example, a bar at 16
        ' that is 200 wide puts the window at 232.
        Assert.Equal(Form1().Left + Form1().Width + 16, settingsWindow.Left)

        ClickOn(Form1().Label1)
        Assert.True(settingsWindow.IsDisposed)
        ' Closing the window starts Form3's one-shot Timer1, whose Tick turns itself off and
        ' activates the bar again.
        Assert.True(Form3().Timer1.Enabled)
        Dim until As Date = Now.AddSeconds(5)
        ' A WinForms timer ticks only while messages are pumped, so DoEvents runs until the tick
        ' or until five seconds pass.
        While Form3().Timer1.Enabled AndAlso Now < until
            Application.DoEvents()
        End While
        Assert.False(Form3().Timer1.Enabled)
    End Sub
End Class
