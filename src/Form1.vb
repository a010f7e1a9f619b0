' Shows a column of launcher labels, one per shortcut or file, taken from one of four sources: the
' common and per-user Start Menu folders, a "links" folder beside the program, the desktop, or the
' Quick Launch and pinned folders. A tab handler sets the startMenu, pinned and desktop flags and
' calls RedoList or GenStartMenu, which clear the list boxes and Panel1; Listfiles fills ListBox1
' with lowercase paths, and ProcFiles turns each entry into a label through MakeLink. MakeLink
' stacks the labels using the shared iCount row counter, which must be reset before each rebuild.
' A left click starts a label's target and closes the form, a right click deletes or copies the
' shortcut depending on the flags, and dropping a file on PictureBox1 adds a shortcut to the links
' folder. Colours, icon style, sort order, window side and the last open tab come from
' My.Settings.
Imports System.IO
Imports System.IO.Path
Imports System.Runtime.InteropServices
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports IWshRuntimeLibrary
Public Class Form1
    ''' <summary>
    ''' Declares shell32's ExtractIcon, which returns a handle to the icon at index nIconIndex
    ''' inside the named executable, library or icon file.
    ''' </summary>
    <DllImport("shell32.dll")> _
    Private Shared Function ExtractIcon(ByVal hInst As IntPtr, ByVal lpszExeFileName As String, ByVal nIconIndex As Integer) As IntPtr
    End Function
    ''' <summary>
    ''' Scales an image so its longer side equals targetSize and the other side keeps the aspect
    ''' ratio, then writes the result as user.png in the startup folder whatever the input name. For
    ''' example, a 100x50 image with targetSize 42 becomes 42x21.
    ''' </summary>
    Public Shared Sub ResizeImageFile(ByVal imageFile As String, _
                                      ByVal targetSize As Integer)
        Dim origImage As Image = Image.FromFile(imageFile)
        Dim newW As Integer
        Dim newH As Integer

        ' Only a strictly taller image counts as portrait; a square image takes the landscape
        ' branch and both sides become targetSize.
        If origImage.Height > origImage.Width Then
            ' Portrait
            newH = targetSize
            ' Math.Truncate drops the fraction before the value is stored as an Integer, so a
            ' 60x200 image at 42 gets width 60 * 0.21 = 12.6, stored as 12.
            newW = Math.Truncate(origImage.Width * (CSng(targetSize) / CSng(origImage.Height)))
        Else
            ' Landscape
            newW = targetSize
            newH = Math.Truncate(origImage.Height * (CSng(targetSize) / CSng(origImage.Width)))
        End If

        ' The bitmap is drawn from a second load of the same file, while origImage supplies the
        ' source width and height; both are disposed at the end.
        Dim imgIn As Image = Image.FromFile(imageFile)
        ' A 24-bit RGB target has no alpha channel, so transparent areas of the source do not stay
        ' transparent in user.png.
        Dim bmpOut As Bitmap = New Bitmap(newW, newH, PixelFormat.Format24bppRgb)
        bmpOut.SetResolution(72, 72)

        Dim g As Graphics = Graphics.FromImage(bmpOut)
        g.SmoothingMode = SmoothingMode.AntiAlias
        g.InterpolationMode = InterpolationMode.HighQualityBicubic
        g.PixelOffsetMode = PixelOffsetMode.HighQuality
        ' Mapping the whole source rectangle, in pixels, onto the whole new bitmap is what
        ' performs the scaling.
        g.DrawImage(imgIn, New Rectangle(0, 0, newW, newH), _
                    0, 0, origImage.Width, origImage.Height, _
                    GraphicsUnit.Pixel)

        ' Every call overwrites the same user.png, which GetUserPic then loads into PictureBox2.
        bmpOut.Save(RealPath(Application.StartupPath & "\user.png"), ImageFormat.Png)
        ' tidy up
        origImage.Dispose()
        imgIn.Dispose()
        bmpOut.Dispose()
        g.Dispose()
    End Sub
    ''' <summary>
    ''' Writes a shortcut to xFileName into the links folder, named after the file's base name.
    ''' </summary>
    Private Sub WriteLnkFile(xFileName As String)
        Dim xFile As String = System.IO.Path.GetFileNameWithoutExtension(xFileName)
        Dim WshShell As New WshShellClass
        Dim Shortcut As IWshRuntimeLibrary.IWshShortcut
        ' Only the name without extension is used, so "a.txt" and "a.exe" both map to "a.lnk" and
        ' the second shortcut written replaces the first. The links folder itself is created in
        ' Form1_Load.
        Shortcut = WshShell.CreateShortcut(Application.StartupPath & "\links\" & xFile & ".lnk")
        Shortcut.TargetPath = RealPath(xFileName)
        Shortcut.Save()
    End Sub
    ''' <summary>
    ''' Handles a drop on PictureBox1: it takes the first dropped path and resolves a shortcut to
    ''' its target. It writes a new shortcut unless the file already sits in the links folder, then
    ''' adds a label for the links copy. Any runtime error jumps to the message box at ErrHandler.
    ''' </summary>
    Private Sub PictureBox1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles PictureBox1.DragDrop
        On Error GoTo ErrHandler
        Dim strFileDrop As String
        Dim astr() As String = CType(e.Data.GetData(DataFormats.FileDrop, False), String())

        ' When several files are dropped at once, only the first one is used.
        strFileDrop = astr(0)

        ' Lowercasing here makes the ".lnk" test and the links-folder test below case-insensitive,
        ' and every later step works with the lowercase path.
        strFileDrop = LCase(strFileDrop)
        ' The test matches ".lnk" anywhere in the path, not only as the extension.
        If InStr(strFileDrop, ".lnk") <> 0 Then
            Dim objShell = New Shell32.Shell
            Dim shortcut1 As Object
            ' CreateShortcut on an existing .lnk loads that shortcut without writing it, so
            ' TargetPath yields the file it points to.
            Dim wshShell As Object = CreateObject("WScript.Shell")
            shortcut1 = wshShell.CreateShortcut(RealPath(strFileDrop))
            strFileDrop = shortcut1.TargetPath
            shortcut1 = Nothing
            wshShell = Nothing
        End If


        ' Files already inside the links folder get no new shortcut. The folder is compared in lower
        ' case, as strFileDrop is.
        If InStr(strFileDrop, LCase(RealPath(Application.StartupPath & "\links"))) <> 0 Then

        Else
            ' Because strFileDrop now holds the resolved target, a dropped shortcut produces a new
            ' shortcut to the original target rather than a shortcut to a shortcut.
            WriteLnkFile(strFileDrop)
        End If

        ' The label always points at the links-folder copy, even when no new shortcut was written;
        ' dropping "c:\tools\app.exe" gives a Tag of "<startup>\links\app.lnk".
        Dim name As String = System.IO.Path.GetFileNameWithoutExtension(strFileDrop)
        strFileDrop = Application.StartupPath & "\links\" & name & ".lnk"
        ' The new label is appended below the current ones, since MakeLink places it by the
        ' current iCount.
        MakeLink(name, strFileDrop)

        Exit Sub
' Reached on any error in the handler, such as a drop with no file list or a shortcut that cannot
' be read; no label is added in that case.
ErrHandler:
        MsgBox("Error loading file", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "DragDropTarget Error")
    End Sub
    ''' <summary>
    ''' With no path, this scans the common and per-user Start Menu folders for .lnk files without
    ''' clearing anything, relying on GenStartMenu to have cleared first. With a path, it clears
    ''' Panel1 and the list boxes itself and lists every file. Both branches end by building labels
    ''' through ProcFiles.
    ''' </summary>
    Sub GetFiles(Optional ByVal path As String = "")
        If path = "" Then
            Dim getall As String
            getall = Environment.GetEnvironmentVariable("ALLUSERSPROFILE")
            getall = getall & "\Microsoft\Windows\Start Menu"
            getall = GetShortPath(getall)
            Debug.Write(getall + vbNewLine)
            If Directory.Exists(getall) Then

                ' The common folder is scanned before the per-user one, so when Listfiles removes
                ' duplicate names (while startMenu is set, as GenStartMenu does) the common entry
                ' is the one kept.
                Listfiles(getall, "*.lnk")

            End If

            Dim getlocal As String = Environment.GetFolderPath(System.Environment.SpecialFolder.StartMenu)
            getlocal = GetShortPath(getlocal)
            Debug.Write(getlocal + vbNewLine)
            If Directory.Exists(getlocal) Then

                Listfiles(getlocal, "*.lnk")

            End If
        Else

            Dim p As String

            ' This branch removes the labels from the panel but does not reset iCount, so new
            ' labels are placed after the previous row count.
            Panel1.Controls.Clear()
            ListBox1.Items.Clear()
            ListBox2.Items.Clear()
            ListBox3.Items.Clear()
            ListBox4.Items.Clear()
            p = path
            p = GetShortPath(p)
            Debug.Write(p + vbNewLine)
            If Directory.Exists(p) Then
                Listfiles(p, "*.*")
            End If
        End If
        ProcFiles()
    End Sub

    ''' <summary>
    ''' Only file-list drags get the Copy effect; any other data gets None, so DragDrop is not
    ''' raised for it.
    ''' </summary>
    Private Sub PictureBox1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles PictureBox1.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub
    ''' <summary>
    ''' Draws Image2 centred on Image1 and returns Image1 itself, changed in place. For a 100x100
    ''' tile and a 32x32 icon, X = 50 - 16 = 34. Halves are computed as Doubles and rounded when
    ''' stored as Integer, and a larger Image2 gets a negative offset and is clipped at the edges.
    ''' </summary>
    Private Function JoinImages(ByVal Image1 As System.Drawing.Bitmap, ByVal Image2 As System.Drawing.Bitmap) As Bitmap
        Dim X As Integer = (Image1.Width / 2) - (Image2.Width / 2)
        Dim Y As Integer = (Image1.Height / 2) - (Image2.Height / 2)

        Dim Grfx As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(Image1)

        Grfx.DrawImage(Image2, New System.Drawing.Point(X, Y))
        Grfx.Dispose()
        Grfx = Nothing
        Return Image1
    End Function
    ''' <summary>
    ''' Builds one 54-pixel-high label for an entry, sets its text and image from the UseIcon
    ''' setting, stores FilePath in Tag and wires the click and hover handlers. The label goes at
    ''' the next row given by iCount, which this method advances.
    ''' </summary>
    Private Sub MakeLink(ByRef Name As String, ByVal FilePath As String)
        ' A String compared with = Nothing is also true for "", so an empty name adds no label and
        ' does not advance iCount.
        If Name = Nothing Then
            Exit Sub
        End If

        ' Lets pending window messages run before each label is built, so the panel repaints while
        ' long lists are being filled.
        Application.DoEvents()

        Dim MyLabel As System.Windows.Forms.Label = New Label
        Dim fnt As New Font("SegoeWP", 10)

        MyLabel.Font = fnt

        MyLabel.AutoSize = False
        MyLabel.Width = Me.Width - 32
        MyLabel.Height = 54
        MyLabel.TextAlign = ContentAlignment.MiddleLeft
        
        ' iCount starts at 1 after a reset, so the first label sits at Top 54 rather than 0; the
        ' third label (iCount 3) gets Top 162.
        Dim numtop As Integer = iCount * MyLabel.Height

        iCount = iCount + 1

        MyLabel.Top = numtop

        MyLabel.BackColor = Color.Transparent
        MyLabel.Left = lLeft
        ' The leading spaces push the text to the right of the left-aligned image. Because Name is
        ' ByRef, the caller's variable receives the padding too.
        Name = "           " & Name
        ' The leading spaces split into empty words, which ProperCase leaves empty, so the padding
        ' survives capitalisation.
        MyLabel.Text = ProperCase(Name)
        ' Values 0 to 3 copy the image of a hidden picture box, 4 clears it, 5 builds a tile
        ' below, and any other value leaves the label without an image.
        If My.Settings.UseIcon = 0 Then MyLabel.Image = picAddNormal.Image
        If My.Settings.UseIcon = 1 Then MyLabel.Image = picAddInvert.Image
        If My.Settings.UseIcon = 2 Then MyLabel.Image = picMetroBlack.Image
        If My.Settings.UseIcon = 3 Then MyLabel.Image = picMetroWhite.Image
        If My.Settings.UseIcon = 4 Then MyLabel.Image = Nothing
        If My.Settings.UseIcon = 5 Then
            ' For a shortcut, the icon is looked up for the shortcut's target, as resolved by
            ' GetLnkInfo; if the lookup throws, picTemp's image is used instead.
            Dim nfilepath As String = GetLnkInfo(FilePath)
            Dim newpic As System.Windows.Forms.PictureBox = New PictureBox
            Try
                newpic.Image = ShellIcon.GetLargeIcon(nfilepath).ToBitmap
                newpic.SizeMode = PictureBoxSizeMode.AutoSize
            Catch
                newpic.Image = picTemp.Image
                picTemp.SizeMode = PictureBoxSizeMode.AutoSize
            End Try
            ' picTile is reloaded from tile.png for every label because JoinImages draws into the
            ' image it receives; each Load gives a fresh image, so earlier labels keep their own
            ' tiles and icons do not pile up on one tile.
            picTile.Image = Nothing
            picTile.Refresh()
            Application.DoEvents()
            picTile.ImageLocation = RealPath(Application.StartupPath & "\tile.png")
            picTile.Load()
            picTile.Refresh()
            Application.DoEvents()
            picTile.Image = JoinImages(picTile.Image, newpic.Image)
            MyLabel.Image = picTile.Image
            newpic.Image = Nothing
            newpic.Dispose()
            Application.DoEvents()
        End If
        MyLabel.ImageAlign = ContentAlignment.MiddleLeft

        ' Cover_Click reads this Tag to know which path to start, delete or copy.
        MyLabel.Tag = FilePath

        MyLabel.Show()

        Panel1.Controls.Add(MyLabel)

        ' Cover_Click takes MouseEventArgs; a Label's mouse-raised Click passes that type, which
        ' is how the handler tells left from right button.
        AddHandler MyLabel.Click, AddressOf Me.Cover_Click
        AddHandler MyLabel.MouseEnter, AddressOf Me.Cover_MouseEnter

        AddHandler MyLabel.MouseLeave, AddressOf Me.Cover_MouseLeave
    End Sub
    ''' <summary>
    ''' On each activation, the form is kept off the taskbar, is given an owner form that is never
    ''' shown (only when it has none), and gets a fresh message filter built around Panel1.
    ''' </summary>
    Private Sub Form1_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.ShowInTaskbar = False
        If Me.Owner Is Nothing Then
            Dim offscreen As Form = New Form()
            offscreen.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedToolWindow
            offscreen.ShowInTaskbar = False
            Me.Owner = offscreen
        End If

        ' Removing the old filter before adding the new one keeps at most one filter registered,
        ' however many times the form is activated.
        Application.RemoveMessageFilter(filter)
        filter = New CompanyUtils.Forms.ScrollPanelMessageFilter(Me.Panel1)
        Application.AddMessageFilter(filter)
    End Sub
    ''' <summary>
    ''' Docks the window 16 pixels from the left or right screen edge and 16 from the top. The
    ''' height is the screen height less 72, so a 1080-pixel screen gives 1008. Any other Align
    ''' value leaves size and position unchanged.
    ''' </summary>
    Sub PlaceWindow()
        If My.Settings.Align = "Left" Then
            Me.Left = 16
            Me.Top = 16
            Me.Height = Screen.PrimaryScreen.Bounds.Height - 32 - 40
        End If
        If My.Settings.Align = "Right" Then
            Me.Left = Screen.PrimaryScreen.Bounds.Width - Me.Width - 16
            Me.Top = 16
            Me.Height = Screen.PrimaryScreen.Bounds.Height - 32 - 40
        End If
    End Sub
    ''' <summary>
    ''' "Transparent" or an empty BGColor copies Form2's background, "Custom" gives dark grey
    ''' 41,41,41, and anything else is read as a colour name. For SecondColor, "Transparent", empty
    ''' and "Custom" all copy Form2's secondary swatch. Reading Form2 through its default instance
    ''' creates that form if it does not exist yet.
    ''' </summary>
    Sub SetBGColor()
        If My.Settings.BGColor = "Transparent" Then
            Me.BackColor = Form2.BackColor
        ElseIf My.Settings.BGColor = "" Then
            Me.BackColor = Form2.BackColor
        ElseIf My.Settings.BGColor = "Custom" Then
            Me.BackColor = Color.FromArgb(41, 41, 41)
        Else
            Me.BackColor = Color.FromName(My.Settings.BGColor)
        End If

        If My.Settings.SecondColor = "Transparent" Then
            Me.picColor.BackColor = Form2.picSecondaryColor.BackColor
        ElseIf My.Settings.SecondColor = "" Then
            Me.picColor.BackColor = Form2.picSecondaryColor.BackColor
        ElseIf My.Settings.SecondColor = "Custom" Then
            Me.picColor.BackColor = Form2.picSecondaryColor.BackColor
        Else
            Me.picColor.BackColor = Color.FromName(My.Settings.SecondColor)
        End If

        ' Form2's swatches and colours are only updated while it is on screen.
        If Form2.Visible Then
            Form2.picCurBG.BackColor = Me.BackColor
            Form2.picCurSC.BackColor = Me.picColor.BackColor
            Form2.BackColor = Me.BackColor
            Form2.PictureBox3.BackColor = Color.FromArgb(41, 41, 41)
            Form2.Label17.ForeColor = Me.picColor.BackColor
        End If
    End Sub
    Dim lTop As Integer = 9
    ''' <summary>
    ''' Horizontal offset shared by every label MakeLink creates, so all labels form a single
    ''' column.
    ''' </summary>
    Dim lLeft As Integer = 9
    ''' <summary>
    ''' Row counter for MakeLink; RedoList and GenStartMenu reset it to 1 before a rebuild.
    ''' </summary>
    Dim iCount As Integer = 1
    ''' <summary>
    ''' SetBGColor runs before LastTab because LoadCircle copies picColor and the form's background.
    ''' The links folder is created before LastTab because the "fav" tab lists it.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' picTemp's built-in image is written to temp.png, and picTemp is then reloaded from that
        ' file.
        picTemp.Image.Save(RealPath(Application.StartupPath & "\temp.png"), Imaging.ImageFormat.Png)
        If System.IO.File.Exists(Application.StartupPath & "\temp.png") Then
            picTemp.ImageLocation = RealPath(Application.StartupPath & "\temp.png")
            picTemp.Load()
        End If
        SetBGColor()
        GetUserPic()
        PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
        PictureBox1.AllowDrop = True
        Me.TopMost = False
        PlaceWindow()
        Me.Refresh()

        If Not System.IO.Directory.Exists(Application.StartupPath & "\links") Then MkDir(Application.StartupPath & "\links")
        If Not System.IO.Directory.Exists(Application.StartupPath & "\TEMP") Then MkDir(Application.StartupPath & "\TEMP")
        Me.Opacity = My.Settings.Trans
        LastTab()

    End Sub
    ''' <summary>
    ''' Gives the busy indicator the current secondary and background colours, then shows or hides
    ''' it and sets Active to match.
    ''' </summary>
    Private Sub LoadCircle(ByVal active As Boolean)
        lCircle.Color = picColor.BackColor
        lCircle.BackColor = Me.BackColor
        lCircle.Refresh()
        lCircle.Visible = active
        lCircle.Active = active
    End Sub
    ''' <summary>
    ''' Restores the tab saved in LastTab, turning its caption white and the other three dim grey:
    ''' Label5 is pinned, Label3 all, Label2 fav and Label4 desktop. An unset value becomes "pinned"
    ''' and is saved; an unknown value loads no tab.
    ''' </summary>
    Private Sub LastTab()
        LoadCircle(True)
        If My.Settings.LastTab = Nothing Then
            My.Settings.LastTab = "pinned"
            My.Settings.Save()
        End If
        If My.Settings.LastTab = "pinned" Then
            Label3.ForeColor = Color.DimGray
            Label2.ForeColor = Color.DimGray
            Label4.ForeColor = Color.DimGray
            Label5.ForeColor = Color.White
            DoPinned()
        End If
        If My.Settings.LastTab = "all" Then
            Label3.ForeColor = Color.White
            Label2.ForeColor = Color.DimGray
            Label4.ForeColor = Color.DimGray
            Label5.ForeColor = Color.DimGray
            DoAll()
        End If
        If My.Settings.LastTab = "fav" Then
            Label3.ForeColor = Color.DimGray
            Label2.ForeColor = Color.White
            Label4.ForeColor = Color.DimGray
            Label5.ForeColor = Color.DimGray
            DoFav()
        End If
        If My.Settings.LastTab = "desktop" Then
            Label3.ForeColor = Color.DimGray
            Label2.ForeColor = Color.DimGray
            Label4.ForeColor = Color.White
            Label5.ForeColor = Color.DimGray
            DoDesktop()
        End If
        LoadCircle(False)
    End Sub
    ''' <summary>
    ''' If Windows left a "&lt;username&gt;.bmp" in the local Temp folder, it is copied to the
    ''' startup folder, shrunk to at most 42 pixels on a side as user.png, and shown in PictureBox2.
    ''' Otherwise PictureBox2 is left as it was. The user name is shown in either case.
    ''' </summary>
    Public Sub GetUserPic()
        Dim appDataPath As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
        Dim username As String = Environment.UserName
        Dim imagePath As String = appDataPath & "\Temp\" & username & ".bmp"
        If System.IO.File.Exists(imagePath) Then
            FileCopy(imagePath, Application.StartupPath & "\" & username & ".bmp")
            ResizeImageFile(RealPath(Application.StartupPath & "\" & username & ".bmp"), 42)
            Application.DoEvents()
            PictureBox2.ImageLocation = RealPath(Application.StartupPath & "\user.png")
            PictureBox2.Load()
            PictureBox2.Visible = True
            Application.DoEvents()
        End If
        lblTemplate.Text = username
    End Sub
    ''' <summary>
    ''' A left click starts the path in the label's Tag and then closes this form and Form2. A right
    ''' click in the favourites tab deletes the shortcut and rebuilds that list; in any other tab,
    ''' it copies the shortcut into the links folder.
    ''' </summary>
    Private Sub Cover_Click(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' With Resume Next, a failed start does not stop the lines after it, so the form still
            ' closes.
            On Error Resume Next
            Dim myprocess As System.Diagnostics.Process = New Process()
            With myprocess
                .StartInfo.FileName = RealPath(sender.tag)
                ' A Tag containing a dot, such as "c:\apps\tool.lnk", gets no working directory;
                ' one without a dot uses its own full path as the working directory.
                If InStr(sender.tag, ".") <> 0 Then
                    .StartInfo.WorkingDirectory = Nothing
                Else
                    .StartInfo.WorkingDirectory = Path.GetFullPath(sender.tag)
                End If
            End With
            myprocess.Start()
            Me.Dispose()
            If Form2.Visible Then Form2.Dispose()
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then

            ' All three flags are false only in the favourites tab (DoFav) or before any tab has
            ' been loaded.
            If startMenu = False And pinned = False And desktop = False Then
                Kill(RealPath(sender.tag))
                RedoList(Application.StartupPath & "\links")
            Else
                Dim nname As String = System.IO.Path.GetFileNameWithoutExtension(sender.tag)
                ' The copy is named after the base name, so a shortcut named "editor" lands in
                ' links as "editor.lnk".
                FileCopy(RealPath(sender.tag), Application.StartupPath & "\links\" & nname & ".lnk")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Swaps in a bold font on hover and disposes the replaced font, so repeated hovering does not
    ''' leave undisposed fonts behind.
    ''' </summary>
    Private Sub Cover_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim SelectedFont As Font = New Font("SegoeWP", 10, FontStyle.Bold)
        Dim oldFont As Font = sender.font
        sender.font = SelectedFont
        oldFont.Dispose()
    End Sub
    ''' <summary>
    ''' Restores the regular font when the pointer leaves, disposing the bold one from
    ''' Cover_MouseEnter.
    ''' </summary>
    Private Sub Cover_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim SelectedFont As Font = New Font("SegoeWP", 10, FontStyle.Regular)
        Dim oldFont As Font = sender.font
        sender.font = SelectedFont
        oldFont.Dispose()
    End Sub
    ''' <summary>
    ''' Uppercases the first character of each space-separated word and lowercases the rest, so "
    ''' my TOOL" becomes "  My Tool". Empty pieces from repeated spaces are kept, so the spacing is
    ''' unchanged.
    ''' </summary>
    Public Shared Function ProperCase(ByVal origText As String) As String
        Dim words() As String = Split(origText, " ")
        Dim index As Integer = 0

        ' Convert each word in turn.
        For index = 0 To words.Length - 1
            If words(index).Length > 0 Then
                words(index) = UCase(Microsoft.VisualBasic.Left(words(index), 1)) & _
                               LCase(Mid(words(index), 2))
            End If
        Next index

        Return Join(words, " ")
    End Function
    Private Sub picCfg_ContextMenuStripChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCfg.ContextMenuStripChanged

    End Sub

    ''' <summary>
    ''' A left press toggles Form2 between shown and hidden.
    ''' </summary>
    Private Sub picCfg_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picCfg.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Form2.Visible = Not Form2.Visible
        End If
    End Sub
    ''' <summary>
    ''' Adds the lowercase full path of every match under Path to ListBox1 for ProcFiles. While
    ''' startMenu is set, a name already recorded in ListBox3 is skipped and only counted for debug
    ''' output, so the first folder scanned wins for a given name.
    ''' </summary>
    Sub Listfiles(ByVal Path As String, ByVal FileType As String)
        Dim search As FileSearch = New FileSearch(New DirectoryInfo(Path), FileType, "*")

        search.Search(Nothing, Nothing, Nothing)
        Dim duplicates As Integer
        For Each file As FileInfo In search.Files

            Dim lngpath = file.FullName
            Dim lngname As String
            lngname = LCase(System.IO.Path.GetFileNameWithoutExtension(lngpath))
            lngpath = LCase(lngpath)

            If startMenu Then
                If Not ListBox3.Items.Contains(lngname) Then
                    ListBox3.Items.Add(lngname)
                    ListBox1.Items.Add(lngpath)
                Else
                    duplicates += 1
                    Debug.Write(duplicates & "> " & lngname & " Exists!!!!" & vbNewLine)
                End If
            Else
                ListBox1.Items.Add(lngpath)

            End If

        Next
    End Sub
    ''' <summary>
    ''' Returns whether the file exists, following a path containing ".lnk" to its target first. If
    ''' reading the shortcut fails, Resume Next leaves the .lnk path itself as the one checked.
    ''' </summary>
    Function CheckFiles(ByRef TheFile As String) As Boolean
        Dim target As String
        target = TheFile
        On Error Resume Next
        If InStr(target, ".lnk") <> 0 Then
            Dim objShell = New Shell32.Shell
            Dim shortcut1 As Object
            Dim wshShell As Object = CreateObject("WScript.Shell")
            shortcut1 = wshShell.CreateShortcut(target)
            target = shortcut1.TargetPath
            shortcut1 = Nothing
            wshShell = Nothing
        End If
        CheckFiles = System.IO.File.Exists(target)

    End Function
    ''' <summary>
    ''' Returns the target of a path containing ".lnk", and any other path unchanged. If the
    ''' shortcut cannot be read, the .lnk path itself comes back. MakeLink uses it to find the file
    ''' whose icon should be shown.
    ''' </summary>
    Function GetLnkInfo(ByRef TheFile As String) As String
        Dim target As String
        target = TheFile
        On Error Resume Next
        If InStr(target, ".lnk") <> 0 Then
            Dim objShell = New Shell32.Shell
            Dim shortcut1 As Object
            Dim wshShell As Object = CreateObject("WScript.Shell")
            shortcut1 = wshShell.CreateShortcut(target)
            target = shortcut1.TargetPath
            shortcut1 = Nothing
            wshShell = Nothing
        End If
        GetLnkInfo = target

    End Function
    ''' <summary>
    ''' With Sorted on, entries are ordered by file name, not full path. Each becomes "name|path" in
    ''' a sorted hidden ListBox and is split back after; "c:\x\alpha.lnk" comes before
    ''' "c:\a\zeta.lnk" although its path sorts later. Windows forbids "|" in file names, so the
    ''' first "|" is always the separator. Without Sorted, labels follow ListBox1's own order, and
    ''' ListBox1 is left filled for the callers to clear.
    ''' </summary>
    Private Sub ProcFiles()
        If My.Settings.Sorted Then
            Dim sortedEntries As New ListBox
            sortedEntries.Sorted = True
            For t = 0 To ListBox1.Items.Count - 1
                Dim entry As String
                entry = System.IO.Path.GetFileNameWithoutExtension(LCase(ListBox1.Items.Item(t)))
                entry = entry + "|"
                entry = entry & LCase(ListBox1.Items.Item(t))
                sortedEntries.Items.Add(entry)
            Next
            ListBox1.Items.Clear()

            For ct = 0 To sortedEntries.Items.Count - 1
                ListBox1.Items.Add(sortedEntries.Items(ct))

            Next
            sortedEntries.Dispose()
            ListBox1.Refresh()

            Dim thetext As String
            Dim thefilepath As String
            For A = 0 To ListBox1.Items.Count - 1
                ' Part 1 of the split is the full path and part 0 the name used for the label
                ' text.
                thefilepath = Split(LCase(ListBox1.Items.Item(A)), "|")(1)
                thetext = Split(LCase(ListBox1.Items.Item(A)), "|")(0)

                MakeLink(thetext, thefilepath)

            Next
            ListBox1.Items.Clear()
        Else

            For i = 0 To ListBox1.Items.Count - 1
                Dim theitem As String
                theitem = LCase(ListBox1.Items.Item(i))
                Dim thename As String
                thename = System.IO.Path.GetFileNameWithoutExtension(LCase(ListBox1.Items.Item(i)))
                MakeLink(thename, theitem)
            Next
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds Panel1 from the .lnk files in one folder: it resets the list boxes and the row
    ''' counter, disposes every label, then lists and draws the folder.
    ''' </summary>
    Sub RedoList(ByVal Path As String)
        ListBox1.Sorted = My.Settings.Sorted
        ListBox2.Sorted = My.Settings.Sorted
        ListBox3.Sorted = My.Settings.Sorted
        ListBox4.Sorted = My.Settings.Sorted
        ' The lists and the panel are cleared on every call, so each folder is drawn from scratch.
        ListBox1.Items.Clear()
        ListBox2.Items.Clear()
        ListBox3.Items.Clear()
        ListBox4.Items.Clear()

        iCount = 1

        ' Disposing a child removes it from Panel1.Controls and shifts later indexes down, so
        ' walking backwards reaches every label.
        For i As Integer = Panel1.Controls.Count - 1 To 0 Step -1
            Panel1.Controls(i).Dispose()
        Next
        Panel1.Controls.Clear()
        Panel1.Refresh()
        Application.DoEvents()
        Listfiles(Path, "*.lnk")
        ProcFiles()
        Panel1.Refresh()
    End Sub
    ''' <summary>
    ''' These three flags record which tab is shown. Listfiles uses startMenu for de-duplication,
    ''' Cover_Click decides between delete and copy from all three, and only the Do methods and
    ''' GenStartMenu set them.
    ''' </summary>
    Dim startMenu As Boolean = False
    Dim pinned As Boolean = False
    Dim desktop As Boolean = False
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

    End Sub

    Private Sub picStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picStart.Click
        GenStartMenu()
    End Sub
    ''' <summary>
    ''' The filter currently registered for Panel1; Form1_Activated swaps it for a new one on each
    ''' activation.
    ''' </summary>
    Dim filter As CompanyUtils.Forms.ScrollPanelMessageFilter
    ''' <summary>
    ''' Performs the same reset as RedoList, then sets startMenu so that GetFiles, called with no
    ''' path, scans both Start Menu folders without duplicate names and builds the labels.
    ''' </summary>
    Private Sub GenStartMenu()
        ListBox1.Sorted = My.Settings.Sorted
        ListBox2.Sorted = My.Settings.Sorted
        ListBox3.Sorted = My.Settings.Sorted
        ListBox4.Sorted = My.Settings.Sorted

        ListBox1.Items.Clear()
        ListBox2.Items.Clear()
        ListBox3.Items.Clear()
        ListBox4.Items.Clear()

        iCount = 1

        For i As Integer = Panel1.Controls.Count - 1 To 0 Step -1
            Panel1.Controls(i).Dispose()
        Next
        Panel1.Controls.Clear()
        Panel1.Refresh()
        Application.DoEvents()
        startMenu = True
        GetFiles()
        Panel1.Refresh()
    End Sub
    Private Sub picCfg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picCfg.Click

    End Sub

    ''' <summary>
    ''' Closes the launcher together with Form2.
    ''' </summary>
    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        Me.Dispose()
        Form2.Dispose()
    End Sub

    Private Sub lblTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblTemplate.Click

    End Sub

    ''' <summary>
    ''' Shows Form2 when hidden; otherwise disposes it and turns on Form3's Timer1. The next use of
    ''' Form2 through its default instance creates a new form.
    ''' </summary>
    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        If Not Form2.Visible Then
            Form2.Show()
        Else
            Form2.Dispose()

            Form3.Timer1.Enabled = True
        End If
    End Sub

    Private Sub Label1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseDown

    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click

    End Sub
    ''' <summary>
    ''' Panel1 is disabled during the rebuild, so clicks on a half-built list are ignored. The
    ''' spinner is shown around the work, and only startMenu is left set.
    ''' </summary>
    Private Sub DoAll()
        LoadCircle(True)
        Panel1.Enabled = False
        startMenu = True
        pinned = False
        desktop = False
        GenStartMenu()
        Panel1.Enabled = True
        LoadCircle(False)
    End Sub
    Private Sub Label2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label2.Click

    End Sub
    ''' <summary>
    ''' Clearing every flag puts the favourites list in delete-on-right-click mode for Cover_Click.
    ''' </summary>
    Private Sub DoFav()
        LoadCircle(True)
        Panel1.Enabled = False
        startMenu = False
        pinned = False
        desktop = False
        RedoList(Application.StartupPath & "\links")
        Panel1.Enabled = True
        LoadCircle(False)
    End Sub
    ''' <summary>
    ''' A left press saves "fav" as the last tab and rebuilds the list. ListBox1 is then emptied,
    ''' because ProcFiles leaves it filled when sorting is off. A right press opens the links folder
    ''' in Explorer.
    ''' </summary>
    Private Sub Label2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label2.MouseDown
        If e.Button = MouseButtons.Left Then
            My.Settings.LastTab = "fav"
            My.Settings.Save()
            DoFav()
            ListBox1.Items.Clear()
        End If
        If e.Button = MouseButtons.Right Then
            Shell("explorer.exe """ & Application.StartupPath & "\links""", AppWinStyle.NormalFocus)
        End If
    End Sub
    ''' <summary>
    ''' Hovering highlights the caption; the MouseLeave handlers are empty, so the highlight stays
    ''' on the last tab hovered.
    ''' </summary>
    Private Sub Label2_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label2.MouseEnter
        Label3.ForeColor = Color.DimGray
        Label2.ForeColor = Color.White
        Label4.ForeColor = Color.DimGray
        Label5.ForeColor = Color.DimGray
    End Sub

    

    Private Sub Label2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label2.MouseLeave
    End Sub
    ''' <summary>
    ''' A left press saves and loads the all-programs tab. A right press opens the common and the
    ''' per-user Start Menu folders in two Explorer windows.
    ''' </summary>
    Private Sub Label3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label3.MouseDown
        If e.Button = MouseButtons.Left Then
            My.Settings.LastTab = "all"
            My.Settings.Save()
            DoAll()
            ListBox1.Items.Clear()
        End If
        If e.Button = MouseButtons.Right Then
            Dim getall As String
            getall = Environment.GetEnvironmentVariable("ALLUSERSPROFILE")
            getall = getall & "\Microsoft\Windows\Start Menu"
            Shell("explorer.exe """ & getall & """", AppWinStyle.NormalFocus)

            Dim getlocal As String = Environment.GetFolderPath(System.Environment.SpecialFolder.StartMenu)
            Shell("explorer.exe """ & getlocal & """", AppWinStyle.NormalFocus)
        End If
    End Sub
    Private Sub Label3_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label3.MouseEnter
        Label3.ForeColor = Color.White
        Label2.ForeColor = Color.DimGray
        Label4.ForeColor = Color.DimGray
        Label5.ForeColor = Color.DimGray

    End Sub
    Private Sub Label3_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label3.MouseLeave
    End Sub

    Private Sub Label4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label4.Click

    End Sub
    ''' <summary>
    ''' Sets only the desktop flag and lists the .lnk files in the user's Desktop folder.
    ''' </summary>
    Private Sub DoDesktop()
        LoadCircle(True)
        Panel1.Enabled = False
        desktop = True
        startMenu = False
        pinned = False
        RedoList(Environment.GetFolderPath(System.Environment.SpecialFolder.Desktop))
        Panel1.Enabled = True
        LoadCircle(False)
    End Sub
    Private Sub Label5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label5.Click

    End Sub
    ''' <summary>
    ''' Each RedoList call clears and redraws the panel, so only the last call's folder stays on
    ''' screen. The path changes only when the folder in hand is missing, so an existing Quick
    ''' Launch folder is listed three times and stays shown.
    ''' </summary>
    Private Sub DoPinned()
        LoadCircle(True)
        Panel1.Enabled = False
        startMenu = False
        desktop = False
        pinned = True
        Dim path As String
        path = Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & "\Microsoft\Internet Explorer\Quick Launch"
        RedoList(path)
        If Not System.IO.Directory.Exists(path) Then
            path = Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & "\Microsoft\Internet Explorer\Quick Launch\User Pinned\TaskBar"

        End If
        RedoList(path)
        If Not System.IO.Directory.Exists(path) Then
            path = Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & "\Microsoft\Internet Explorer\Quick Launch\User Pinned\StartMenu"
        End If
        RedoList(path)
        Panel1.Enabled = True
        LoadCircle(False)
    End Sub
    ''' <summary>
    ''' A left press saves and loads the desktop tab; a right press opens the Desktop folder in
    ''' Explorer.
    ''' </summary>
    Private Sub Label4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label4.MouseDown
        If e.Button = MouseButtons.Left Then
            My.Settings.LastTab = "desktop"
            My.Settings.Save()
            DoDesktop()
            ListBox1.Items.Clear()
        End If
        If e.Button = MouseButtons.Right Then
            Shell("explorer.exe """ & Environment.GetFolderPath(System.Environment.SpecialFolder.Desktop) & """", AppWinStyle.NormalFocus)
        End If
    End Sub
    Private Sub Label4_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label4.MouseEnter
        Label3.ForeColor = Color.DimGray
        Label2.ForeColor = Color.DimGray
        Label4.ForeColor = Color.White
        Label5.ForeColor = Color.DimGray
    End Sub

    ''' <summary>
    ''' A left press saves and loads the pinned tab. A right press opens a separate Explorer window
    ''' for each of the three pinned folders that exists.
    ''' </summary>
    Private Sub Label5_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label5.MouseDown
        If e.Button = MouseButtons.Left Then
            My.Settings.LastTab = "pinned"
            My.Settings.Save()
            DoPinned()
            ListBox1.Items.Clear()
        End If
        If e.Button = MouseButtons.Right Then
            Dim path As String
            path = Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & "\Microsoft\Internet Explorer\Quick Launch"
            If System.IO.Directory.Exists(path) Then
                Shell("explorer.exe """ & path & """", AppWinStyle.NormalFocus)
            End If
            path = Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & "\Microsoft\Internet Explorer\Quick Launch\User Pinned\TaskBar"
            If System.IO.Directory.Exists(path) Then
                Shell("explorer.exe """ & path & """", AppWinStyle.NormalFocus)
            End If
            path = Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & "\Microsoft\Internet Explorer\Quick Launch\User Pinned\StartMenu"
            If System.IO.Directory.Exists(path) Then
                Shell("explorer.exe """ & path & """", AppWinStyle.NormalFocus)
            End If
        End If
    End Sub
    Private Sub Label5_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label5.MouseEnter
        Label3.ForeColor = Color.DimGray
        Label2.ForeColor = Color.DimGray
        Label4.ForeColor = Color.DimGray
        Label5.ForeColor = Color.White
    End Sub

    ''' <summary>
    ''' Clicking the user picture starts Control.exe, which opens the Control Panel.
    ''' </summary>
    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        Shell("Control.exe", )
    End Sub
End Class
