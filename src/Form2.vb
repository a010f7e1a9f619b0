' A settings window for Form1 that shows PNG overlays as clickable thumbnails and offers colour,
' alignment, icon style, sort and transparency choices. Most handlers write straight to
' My.Settings, save, and then call Form1.RedoList, SetBGColor or PlaceWindow, or set its Opacity,
' so Form1 picks up the change at once. Load places the window beside Form1 and fills the
' thumbnail grid and colour lists before GetSettings restores stored values. A thumbnail click
' writes a shrunken copy to TEMP\NewTile.png, and SetTile then copies it over TILE.Png. The
' message filter field is replaced on every activation and removed on disposal.
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Reflection
Imports System.IO
Imports System.Drawing.Drawing2D.InterpolationMode
Imports TextBar.CompanyUtils.Forms

Public Class Form2
    Public CustColor As Color
    Public CustApp As String
    Public CustGraphic As String
    Public UseGradient As Boolean
    Public Grad1 As Color
    Public Grad2 As Color
    Public GradAngle As Integer
    Public UseReflect As Boolean
    Public FadeType As Integer
    Public UseFade As Boolean
    Public UseAutoScale As Boolean
    ''' <summary>
    ''' Set by Cover_Click to the clicked thumbnail's path, or to the startup-folder none.png when
    ''' the clicked path contains "none.png".
    ''' </summary>
    Public OverlayFile As String
    ''' <summary>
    ''' Holds the clicked thumbnail's path as given in its Tag, even when OverlayFile was redirected
    ''' to none.png.
    ''' </summary>
    Dim UseTileFile As String
    ''' <summary>
    ''' The filter registered with Application for pnlOverlays; Form2_Activated replaces it and
    ''' Form2_Disposed unregisters it.
    ''' </summary>
    Dim filter As ScrollPanelMessageFilter

    ''' <summary>
    ''' Fills pnlOverlays with a grid of 40-pixel thumbnails, one per file in Path (top folder only)
    ''' matching FileType, and puts the shown count in lblFiles.
    ''' </summary>
    Sub ListFiles(ByVal Path As String, ByVal FileType As String, ByVal Recurse As Boolean)
        Dim ext As String
        Dim lcext As String

        ' VB's = treats Nothing and "" as equal for strings, so an empty path also leaves the
        ' panel untouched.
        If Path = Nothing Then
            Exit Sub
        End If

        pnlOverlays.Controls.Clear()
        pnlOverlays.AutoScroll = True
        Dim i As Integer = 0
        Dim rowTop As Integer = 0
        Dim FileCount As Integer = 0
        Dim leftPos As Integer
        Dim r As Integer
        Dim ImgWid As Integer = 40 'specifies the width of the final image, change it to your liking.

        Dim di As New IO.DirectoryInfo(Path)

        For Each file As System.IO.FileInfo In di.GetFiles(FileType) 'begin iterating through the files
            ext = IO.Path.GetExtension(file.FullName)
            lcext = LCase(ext)

            ' Thumbnail cache files are skipped and are not counted in FileCount.
            If lcext = ".db" Then
                Continue For
            End If

            ' InStr returns the match position, and any non-zero position counts as True here.
            If InStr(file.FullName, "AlbumArt") Then
                Continue For
            End If

            ' With ImgWid 40 this is 40/2 - 16 = 4, so each column is 44 pixels wide: column i
            ' sits at 44*i + 8 and ends at 44*i + 48.
            r = ImgWid / 2 - 16
            leftPos = (ImgWid + r) * i
            Dim TW As Integer = leftPos + ImgWid + 8

            ' Wraps when the next box would pass the panel's right edge. With a 200-wide panel, i
            ' = 3 gives TW 180 but i = 4 gives 224, so four boxes fit per row and the fifth starts
            ' a new row 48 pixels lower.
            If TW > pnlOverlays.Width Then
                i = 0
                Dim r2 As Integer = ImgWid + 8
                rowTop = rowTop + r2
            End If

            Dim pPicture As Windows.Forms.PictureBox = New Windows.Forms.PictureBox
            ' Lets the form repaint and handle input between boxes, because every thumbnail is
            ' decoded from disk on the UI thread.
            Application.DoEvents()

            If i = 0 Then
                ' After a wrap i is 0, so the box goes to the left margin whatever leftPos was
                ' computed before the reset.
                pPicture.Left = 8
            Else
                pPicture.Left = leftPos + 8
            End If

            If rowTop <= 0 Then
                rowTop = 0
            End If

            pPicture.Top = rowTop
            Application.DoEvents()
            i = i + 1

            pnlOverlays.Controls.Add(pPicture)

            pPicture.Width = ImgWid
            pPicture.Height = ImgWid
            pPicture.SizeMode = PictureBoxSizeMode.Zoom
            ' Uses the form colour at creation time; Cover_Exit later restores whatever BackColor
            ' the form has then.
            pPicture.BackColor = BackColor
            ' The full path in Tag is what Cover_Click reads to find the chosen overlay.
            pPicture.Tag = file.FullName
            pPicture.BorderStyle = BorderStyle.FixedSingle
            ' GetThumb scales to exactly 40x40, and Zoom mode only fits that square image into the
            ' box. A file that GDI+ cannot open throws here and ends the loop.
            pPicture.Image = GetThumb(file.FullName, pPicture.Width, pPicture.Height)
            Application.DoEvents()
            pPicture.Visible = True
            Dim fileName As String = System.IO.Path.GetFileName(file.FullName)
            ToolTip1.SetToolTip(pPicture, fileName)
            Application.DoEvents()
            AddHandler pPicture.Click, AddressOf Cover_Click
            AddHandler pPicture.MouseEnter, AddressOf Cover_Enter
            AddHandler pPicture.MouseLeave, AddressOf Cover_Exit
            FileCount = FileCount + 1
        Next
        ' For example "12 files.", counting only files that got a box.
        lblFiles.Text = FileCount & " " & "files."
    End Sub

    ''' <summary>
    ''' Builds the same grid from the files FileSearch returns. Their paths are lowercased into
    ''' ListBox1 first, and each box then loads its file straight from that path instead of through
    ''' GetThumb.
    ''' </summary>
    Sub ListFiles2(ByVal Path As String, ByVal FileType As String)
        ListBox1.Items.Clear()
        pnlOverlays.Controls.Clear()
        pnlOverlays.AutoScroll = True
        Dim i As Integer = 0
        Dim rowTop As Integer = 0
        Dim leftPos As Integer
        Dim r As Integer
        Dim ImgWid As Integer = 40 'specifies the width of the final image, change it to your liking.

        Dim search As New FileSearch(New DirectoryInfo(Path), FileType, "*")
        search.Search(Nothing, Nothing, Nothing)

        ' Paths are lowercased, so Tag and the tooltip show lowercase names, and the .db and
        ' AlbumArt filters of ListFiles are not applied.
        For Each file As IO.FileInfo In search.Files
            Dim fpath As String = file.FullName
            fpath = LCase(fpath)
            ListBox1.Items.Add(fpath)
        Next

        For x As Integer = 0 To ListBox1.Items.Count - 1
            r = ImgWid / 2 - 16
            leftPos = (ImgWid + r) * i
            Dim TW As Integer = leftPos + ImgWid + 8

            If TW > pnlOverlays.Width Then
                i = 0
                Dim r2 As Integer = ImgWid + 8
                rowTop = rowTop + r2
            End If

            Dim pPicture As Windows.Forms.PictureBox = New Windows.Forms.PictureBox
            Application.DoEvents()

            If i = 0 Then
                pPicture.Left = 8
            Else
                pPicture.Left = leftPos + 8
            End If

            If rowTop <= 0 Then
                rowTop = 0
            End If

            pPicture.Top = rowTop
            i = i + 1
            pnlOverlays.Controls.Add(pPicture)
            pPicture.Width = ImgWid
            pPicture.Height = ImgWid
            pPicture.SizeMode = PictureBoxSizeMode.Zoom
            pPicture.BackColor = BackColor
            pPicture.Tag = ListBox1.Items(x)
            ' Load reads the file synchronously at full size, and Zoom scales it to the 40x40 box.
            pPicture.ImageLocation = pPicture.Tag
            pPicture.Load()
            pPicture.BorderStyle = BorderStyle.FixedSingle
            pPicture.Visible = True
            Dim fileName As String = System.IO.Path.GetFileName(ListBox1.Items(x))
            ToolTip1.SetToolTip(pPicture, fileName)
            Application.DoEvents()
            AddHandler pPicture.Click, AddressOf Cover_Click
            AddHandler pPicture.MouseEnter, AddressOf Cover_Enter
            AddHandler pPicture.MouseLeave, AddressOf Cover_Exit
        Next
    End Sub

    ''' <summary>
    ''' Abort callback required by GetThumbnailImage; returning False never asks for an abort.
    ''' </summary>
    Function ThumbnailCallback() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Returns an image of exactly xWid by xHei, ignoring aspect ratio. The source bitmap is
    ''' disposed right away so its file is not kept open.
    ''' </summary>
    Function GetThumb(ByVal File As String, ByVal xWid As Integer, ByVal xHei As Integer) As Image
        Dim CallBack As New Image.GetThumbnailImageAbort(AddressOf ThumbnailCallback)
        Dim myBitmap As Bitmap
        myBitmap = New Bitmap(File)
        Dim myThumbnail As Image
        myThumbnail = myBitmap.GetThumbnailImage(xWid, xHei, CallBack, IntPtr.Zero)
        myBitmap.Dispose()
        Return myThumbnail
    End Function

    ''' <summary>
    ''' Stream-based variant: embedded colour management is used and image-data validation is
    ''' skipped. The thumbnail is a separate image, so it stays usable after the stream and source
    ''' image are disposed.
    ''' </summary>
    Private Function getThumbnailImage(ByVal filename As String, ByVal thumbWidth As Integer, ByVal thumbHeight As Integer) As Bitmap
        Using fs As New IO.FileStream(filename, IO.FileMode.Open)
            Using img As Image = Image.FromStream(fs, True, False)
                Return img.GetThumbnailImage(thumbWidth, thumbHeight, Nothing, IntPtr.Zero)
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Left-click handler for every thumbnail: records the chosen overlay, builds a tile no larger
    ''' than 42x42 from it and applies it through SetTile.
    ''' </summary>
    Private Sub Cover_Click(ByVal sender As Object, ByVal e As MouseEventArgs)
        If e.Button = Windows.Forms.MouseButtons.Left Then
            OverlayFile = sender.tag
            Debug.Write("Overlay: " & OverlayFile & vbCrLf)
            UseFade = True

            ' Any path containing "none.png" turns fading off and points OverlayFile at the copy
            ' under the startup folder.
            If InStr(OverlayFile, "none.png") <> 0 Then
                OverlayFile = Application.StartupPath & "\Overlays\none.png"
                UseFade = False
            End If

            ' sender is late-bound, so Tag is read from whichever PictureBox raised the click.
            UseTileFile = sender.tag
            Dim resized As New Windows.Forms.PictureBox
            Dim original As New Windows.Forms.PictureBox
            ' The full-size file is loaded into a PictureBox that is never added to the form, only
            ' so its Image can be resized.
            original.ImageLocation = sender.tag
            original.Load()
            original.SizeMode = PictureBoxSizeMode.AutoSize
            Dim xSize As Size
            xSize.Height = 42
            xSize.Width = 42
            ' resizeImage keeps the aspect ratio, so a 100x50 overlay becomes 42x21, not 42x42.
            resized.Image = resizeImage(original.Image, xSize)
            resized.SizeMode = PictureBoxSizeMode.AutoSize
            resized.Refresh()
            picNewTile.Image = resized.Image
            ' The PNG must be written before SetTile, which copies this exact file over TILE.Png.
            resized.Image.Save(RealPath(Application.StartupPath & "\TEMP\NewTile.png"), Imaging.ImageFormat.Png)
            SetTile()
        End If
    End Sub

    ''' <summary>
    ''' Copies the last generated tile over TILE.Png, shows it in picOldTile and asks Form1 to
    ''' rebuild its list from the links folder. Label6_Click repeats the same steps.
    ''' </summary>
    Private Sub SetTile()
        FileCopy(Application.StartupPath & "\TEMP\NewTile.png", RealPath(Application.StartupPath & "\TILE.Png"))
        picOldTile.ImageLocation = RealPath(Application.StartupPath & "\TILE.Png")
        picOldTile.Load()
        picOldTile.Refresh()
        Form1.RedoList(Application.StartupPath & "\links")
    End Sub

    ''' <summary>
    ''' Hover highlight uses Form1's accent colour, the same one cbGrad2 sets.
    ''' </summary>
    Sub Cover_Enter(ByVal sender As Object, ByVal e As EventArgs)
        sender.backcolor = Form1.picColor.BackColor
    End Sub

    Sub Cover_Exit(ByVal sender As Object, ByVal e As EventArgs)
        sender.BackColor = BackColor
    End Sub

    ''' <summary>
    ''' Scales by the smaller of the width and height ratios, so the result fits inside targetSize
    ''' with its aspect kept. Sizes are truncated: 100x50 into 42x42 gives ratios 0.42 and 0.84, so
    ''' 0.42 is used and the result is 42x21. A very thin image can truncate one side to 0, which
    ''' New Bitmap rejects.
    ''' </summary>
    Private Shared Function resizeImage(ByVal imgToResize As Image, ByVal targetSize As Size) As Image
        Dim sourceWidth As Integer = imgToResize.Width
        Dim sourceHeight As Integer = imgToResize.Height
        Dim nPercent As Single = 0.0F
        Dim nPercentW As Single = 0.0F
        Dim nPercentH As Single = 0.0F

        nPercentW = CSng(targetSize.Width) / CSng(sourceWidth)
        nPercentH = CSng(targetSize.Height) / CSng(sourceHeight)

        If nPercentH < nPercentW Then
            nPercent = nPercentH
        Else
            nPercent = nPercentW
        End If

        Dim destWidth As Integer = CInt(Math.Truncate(sourceWidth * nPercent))
        Dim destHeight As Integer = CInt(Math.Truncate(sourceHeight * nPercent))
        Dim bmPhoto As New Bitmap(destWidth, destHeight)
        Dim grPhoto As Graphics = Graphics.FromImage(bmPhoto)
        ' High-quality bicubic filtering keeps small tiles smooth when shrinking large overlays.
        grPhoto.InterpolationMode = HighQualityBicubic
        grPhoto.DrawImage(imgToResize, 0, 0, destWidth, destHeight)
        grPhoto.Dispose()
        Return bmPhoto
    End Function

    ''' <summary>
    ''' Returns False only when GDI+ reports an unsupported format through OutOfMemoryException; any
    ''' other exception, such as a missing file, propagates to the caller.
    ''' </summary>
    Private Function IsValidImage(ByVal filename As String) As Boolean
        Try
            Dim newImage As Image = Image.FromFile(filename)
            newImage = Nothing
        Catch ex As OutOfMemoryException
            ' Image.FromFile throws an OutOfMemoryException 
            ' if the file does not have a valid image format or
            ' GDI+ does not support the pixel format of the file.
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Activated fires every time the window regains focus, so each activation replaces the filter
    ''' for pnlOverlays; the owner form is made on the first activation only.
    ''' </summary>
    Private Sub Form2_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated
        ShowInTaskbar = False
        If Owner Is Nothing Then
            ' The owner is a tool-window form that is never shown; the Owner check means only the
            ' first activation creates one.
            Dim ParentFrm As New System.Windows.Forms.Form
            ParentFrm.FormBorderStyle = FormBorderStyle.FixedToolWindow
            ParentFrm.ShowInTaskbar = False
            Owner = ParentFrm
        End If
        ' Removing before adding keeps at most one of this form's filters registered across
        ' repeated activations.
        Application.RemoveMessageFilter(filter)
        filter = New ScrollPanelMessageFilter(Me.pnlOverlays)
        Application.AddMessageFilter(filter)
    End Sub

    Private Sub Form2_Disposed(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Disposed
        ' Unregistering on dispose keeps the filter from outliving pnlOverlays.
        Application.RemoveMessageFilter(filter)
    End Sub

    ''' <summary>
    ''' Startup order matters: LoadColors fills cbGrad1 before GetSettings assigns its Text. Setting
    ''' the radios and checkbox from stored values can raise their CheckedChanged handlers, which
    ''' save the same value again and call Form1.RedoList.
    ''' </summary>
    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label17.ForeColor = Form1.picColor.BackColor
        ' pnlGeneral is stacked exactly over pnlTiles so the two act as pages switched by Label13
        ' and Label14.
        pnlGeneral.Top = pnlTiles.Top
        pnlGeneral.Left = pnlTiles.Left
        ' Only Top is copied from Form1 here; CheckPosition then sets Left from the alignment.
        Me.Top = Form1.Top
        CheckPosition()
        picOldTile.ImageLocation = RealPath(Application.StartupPath & "\TILE.png")
        picOldTile.Load()
        ListFiles(Application.StartupPath & "\Overlays", "*.png", False)
        picCurBG.BackColor = Form1.BackColor
        picCurSC.BackColor = Form1.picColor.BackColor
        LoadColors()
        GetSettings()
        chkSorted.Checked = My.Settings.Sorted

        If My.Settings.Align = "Left" Then
            lblLeft.ForeColor = Color.White
            lblRight.ForeColor = Color.DimGray
        Else
            lblLeft.ForeColor = Color.DimGray
            lblRight.ForeColor = Color.White
        End If

        Visible = True
        ' Thumbnails were created above with the earlier BackColor; from here on Cover_Exit resets
        ' them to Form1's colour.
        BackColor = Form1.BackColor
        ' Inverse of trkTrans_Scroll, which stores 0.1 + value/100. A stored Trans of 0.85 gives
        ' 75, and results outside 0 to 100 are clamped.
        trkTrans.Value = Math.Max(0, Math.Min(100, CInt((My.Settings.Trans - 0.1) * 100)))
        trkTrans.Refresh()
    End Sub

    ''' <summary>
    ''' Puts this window at 16,16 when Form1 is hidden. Otherwise it sits 16 pixels to one side of
    ''' Form1: with "Right", Form1.Left 1700 and Width 300 it goes to Left 1384; any other value
    ''' puts it past Form1's right edge.
    ''' </summary>
    Private Sub CheckPosition()
        If Form1.Visible = False Then
            Me.Top = 16
            Me.Left = 16
        End If

        If Form1.Visible = True Then
            If My.Settings.Align = "Right" Then
                Me.Left = Form1.Left - Me.Width - 16
            Else
                Me.Left = Form1.Left + Form1.Width + 16
            End If
        End If
    End Sub

    ''' <summary>
    ''' Color's public static properties are its named colours, so both combo boxes get the same
    ''' list of names, in the order reflection returns them.
    ''' </summary>
    Private Sub LoadColors()
        Dim colorType As Type = GetType(System.Drawing.Color)
        Dim MyProperties() As PropertyInfo = colorType.GetProperties(Reflection.BindingFlags.Public Or Reflection.BindingFlags.Static Or Reflection.BindingFlags.DeclaredOnly)

        For Each MyPropertyInfo As PropertyInfo In MyProperties
            cbGrad1.Items.Add(MyPropertyInfo.Name)
            cbGrad2.Items.Add(MyPropertyInfo.Name)
        Next
    End Sub

    Private Sub GetSettings()
        ' UseIcon 0 to 5 map onto six radio buttons; any other stored value leaves them as
        ' designed.
        If My.Settings.UseIcon = 0 Then rdoNormal.Checked = True
        If My.Settings.UseIcon = 1 Then rdoInverted.Checked = True
        If My.Settings.UseIcon = 2 Then rdoMBlack.Checked = True
        If My.Settings.UseIcon = 3 Then rdoMWhite.Checked = True
        If My.Settings.UseIcon = 4 Then RadioButton1.Checked = True
        If My.Settings.UseIcon = 5 Then RadioButton2.Checked = True
        ' Assigning Text selects the matching name, which runs cbGrad1_SelectedIndexChanged and
        ' reapplies the colour.
        cbGrad1.Text = My.Settings.BGColor
        chkSorted.Checked = My.Settings.Sorted
    End Sub

    ''' <summary>
    ''' Owner-draws each entry as its name in black with a swatch of the named colour starting 110
    ''' pixels in. Index -1, drawn when nothing is selected, paints nothing.
    ''' </summary>
    Private Sub cbGrad1_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cbGrad1.DrawItem
        Dim g As Graphics = e.Graphics
        Dim r As Rectangle = e.Bounds

        If e.Index >= 0 Then
            Dim itemText As String = CType(sender, ComboBox).Items.Item(e.Index).ToString()
            Dim itemFont As Font = Me.Font
            Dim itemColor As Color = Color.FromName(itemText)
            Dim b As Brush = New SolidBrush(itemColor)
            g.DrawString(itemText, itemFont, Brushes.Black, r.X, r.Top)
            g.FillRectangle(b, r.X + 110, r.Y + 2, r.Width - 10, r.Height - 5)
            b.Dispose()
        End If
    End Sub

    Private Sub cbGrad1_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbGrad1.SelectedIndexChanged
        ' Form1.BackColor is set before SetBGColor runs, opaque because a form refuses a clear
        ' colour; SetBGColor then gives "Transparent" this window's colour. This handler also fires
        ' when GetSettings assigns cbGrad1.Text.
        Form1.BackColor = Color.FromArgb(255, Color.FromName(cbGrad1.Text))
        ' BGColor holds a colour name, the same setting the PictureBox3 to PictureBox10 swatches
        ' write fixed names into.
        My.Settings.BGColor = cbGrad1.Text
        My.Settings.Save()
        Form1.SetBGColor()
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        My.Settings.Align = "Left"
        My.Settings.Save()
        ' Form1 is repositioned first so CheckPosition reads its new Left when placing this
        ' window.
        Form1.PlaceWindow()
        CheckPosition()
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        My.Settings.Align = "Right"
        My.Settings.Save()
        Form1.PlaceWindow()
        CheckPosition()
    End Sub

    ''' <summary>
    ''' CheckedChanged fires when a button is cleared as well as when it is checked, so one click
    ''' can run two of these handlers and call RedoList twice.
    ''' </summary>
    Private Sub rdoNormal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoNormal.CheckedChanged
        My.Settings.UseIcon = 0
        My.Settings.Save()
        Form1.RedoList(Application.StartupPath & "\links")
    End Sub

    Private Sub rdoInverted_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoInverted.CheckedChanged
        My.Settings.UseIcon = 1
        My.Settings.Save()
        Form1.RedoList(Application.StartupPath & "\links")
    End Sub

    Private Sub rdoMBlack_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoMBlack.CheckedChanged
        My.Settings.UseIcon = 2
        My.Settings.Save()
        Form1.RedoList(Application.StartupPath & "\links")
    End Sub

    Private Sub rdoMWhite_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoMWhite.CheckedChanged
        My.Settings.UseIcon = 3
        My.Settings.Save()
        Form1.RedoList(Application.StartupPath & "\links")
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        My.Settings.UseIcon = 4
        My.Settings.Save()
        Form1.RedoList(Application.StartupPath & "\links")
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        My.Settings.UseIcon = 5
        My.Settings.Save()
        Form1.RedoList(Application.StartupPath & "\links")
    End Sub

    Private Sub chkSorted_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSorted.CheckedChanged
        ' Saves the new check state, and the rebuild of Form1's list then uses it.
        My.Settings.Sorted = chkSorted.Checked
        My.Settings.Save()
        Form1.RedoList(Application.StartupPath & "\links")
    End Sub

    ''' <summary>
    ''' Swatch handlers PictureBox3 to PictureBox10 each save one fixed name ("Custom" here) into
    ''' BGColor, then have Form1 reapply and repaint.
    ''' </summary>
    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        My.Settings.BGColor = "Custom"
        My.Settings.Save()
        Form1.SetBGColor()
        Form1.Refresh()
    End Sub

    Private Sub PictureBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        My.Settings.BGColor = "Red"
        My.Settings.Save()
        Form1.SetBGColor()
        Form1.Refresh()
    End Sub

    Private Sub PictureBox5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        My.Settings.BGColor = "Orange"
        My.Settings.Save()
        Form1.SetBGColor()
        Form1.Refresh()
    End Sub

    Private Sub PictureBox6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        My.Settings.BGColor = "Yellow"
        My.Settings.Save()
        Form1.SetBGColor()
        Form1.Refresh()
    End Sub

    Private Sub PictureBox7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click
        My.Settings.BGColor = "Green"
        My.Settings.Save()
        Form1.SetBGColor()
        Form1.Refresh()
    End Sub

    Private Sub PictureBox8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click
        My.Settings.BGColor = "Blue"
        My.Settings.Save()
        Form1.SetBGColor()
        Form1.Refresh()
    End Sub

    Private Sub PictureBox9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click
        My.Settings.BGColor = "Indigo"
        My.Settings.Save()
        Form1.SetBGColor()
        Form1.Refresh()
    End Sub

    Private Sub PictureBox10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.Click
        My.Settings.BGColor = "Violet"
        My.Settings.Save()
        Form1.SetBGColor()
        Form1.Refresh()
    End Sub

    ''' <summary>
    ''' Reapplies the last tile written to TEMP\NewTile.png without choosing a new overlay.
    ''' </summary>
    Private Sub Label6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label6.Click
        FileCopy(Application.StartupPath & "\TEMP\NewTile.png", RealPath(Application.StartupPath & "\TILE.Png"))
        picOldTile.ImageLocation = RealPath(Application.StartupPath & "\TILE.Png")
        picOldTile.Load()
        picOldTile.Refresh()
        Form1.RedoList(Application.StartupPath & "\links")
    End Sub

    ''' <summary>
    ''' PictureBox11 to PictureBox17 and picSecondaryColor save a fixed name into SecondColor, while
    ''' cbGrad2 also sets Form1.picColor directly.
    ''' </summary>
    Private Sub picSecondaryColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSecondaryColor.Click
        My.Settings.SecondColor = "Custom"
        My.Settings.Save()
        Form1.SetBGColor()
        Form1.Refresh()
    End Sub

    Private Sub PictureBox17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox17.Click
        My.Settings.SecondColor = "Red"
        My.Settings.Save()
        Form1.SetBGColor()
        Form1.Refresh()
    End Sub

    Private Sub PictureBox16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox16.Click
        My.Settings.SecondColor = "Orange"
        My.Settings.Save()
        Form1.SetBGColor()
        Form1.Refresh()
    End Sub

    Private Sub PictureBox15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox15.Click
        My.Settings.SecondColor = "Yellow"
        My.Settings.Save()
        Form1.SetBGColor()
        Form1.Refresh()
    End Sub

    Private Sub PictureBox14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox14.Click
        My.Settings.SecondColor = "Green"
        My.Settings.Save()
        Form1.SetBGColor()
        Form1.Refresh()
    End Sub

    Private Sub PictureBox13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox13.Click
        My.Settings.SecondColor = "Blue"
        My.Settings.Save()
        Form1.SetBGColor()
        Form1.Refresh()
    End Sub

    Private Sub PictureBox12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox12.Click
        My.Settings.SecondColor = "Indigo"
        My.Settings.Save()
        Form1.SetBGColor()
        Form1.Refresh()
    End Sub

    Private Sub PictureBox11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox11.Click
        My.Settings.SecondColor = "Violet"
        My.Settings.Save()
        Form1.SetBGColor()
        Form1.Refresh()
    End Sub

    Private Sub cbGrad2_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cbGrad2.DrawItem
        Dim g As Graphics = e.Graphics
        Dim r As Rectangle = e.Bounds

        If e.Index >= 0 Then
            Dim itemText As String = CType(sender, ComboBox).Items.Item(e.Index).ToString()
            Dim itemFont As Font = Me.Font
            Dim itemColor As Color = Color.FromName(itemText)
            Dim b As Brush = New SolidBrush(itemColor)
            g.DrawString(itemText, itemFont, Brushes.Black, r.X, r.Top)
            g.FillRectangle(b, r.X + 110, r.Y + 2, r.Width - 10, r.Height - 5)
            b.Dispose()
        End If
    End Sub

    Private Sub cbGrad2_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbGrad2.SelectedIndexChanged
        ' picColor's BackColor is the accent read by Cover_Enter, Label15's hover and Label17 at
        ' load, so it is set before SetBGColor runs.
        Form1.picColor.BackColor = Color.FromName(cbGrad2.Text)
        My.Settings.SecondColor = cbGrad2.Text
        My.Settings.Save()
        Form1.SetBGColor()
    End Sub

    Private Sub lblLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblLeft.Click
        My.Settings.Align = "Left"
        My.Settings.Save()
        Form1.PlaceWindow()
        CheckPosition()

        ' Re-reads the saved value so the white label marks the active side exactly as Form2_Load
        ' does.
        If My.Settings.Align = "Left" Then
            lblLeft.ForeColor = Color.White
            lblRight.ForeColor = Color.DimGray
        Else
            lblLeft.ForeColor = Color.DimGray
            lblRight.ForeColor = Color.White
        End If
    End Sub

    Private Sub lblRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblRight.Click
        My.Settings.Align = "Right"
        My.Settings.Save()
        Form1.PlaceWindow()
        CheckPosition()

        If My.Settings.Align = "Left" Then
            lblLeft.ForeColor = Color.White
            lblRight.ForeColor = Color.DimGray
        Else
            lblLeft.ForeColor = Color.DimGray
            lblRight.ForeColor = Color.White
        End If
    End Sub

    ''' <summary>
    ''' Label13 and Label14 swap which stacked panel is visible. Their MouseEnter handlers only
    ''' recolour the labels, so the highlight follows the mouse, not the visible page.
    ''' </summary>
    Private Sub Label13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label13.Click
        pnlGeneral.Visible = True
        pnlTiles.Visible = False
    End Sub

    Private Sub Label14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label14.Click
        pnlGeneral.Visible = False
        pnlTiles.Visible = True
    End Sub

    Private Sub Label13_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label13.MouseEnter
        Label13.ForeColor = Color.White
        Label14.ForeColor = Color.DimGray
    End Sub

    Private Sub Label14_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label14.MouseEnter
        Label13.ForeColor = Color.DimGray
        Label14.ForeColor = Color.White
    End Sub

    Private Sub Label15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label15.Click
        ' Disposing raises Form2_Disposed, which unregisters the message filter.
        Me.Dispose()
    End Sub

    Private Sub trkTrans_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles trkTrans.Scroll
        ' VB's / is floating division, so a value of 50 gives 0.1 + 0.5 = 0.6, and 0 gives the
        ' lowest opacity, 0.1.
        Dim Trans As Double = 0.1 + (trkTrans.Value / 100)
        Debug.Write(Trans & vbCrLf)
        My.Settings.Trans = Trans
        My.Settings.Save()
        Form1.Opacity = My.Settings.Trans
    End Sub

    Private Sub Label17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label17.Click
        ' Form3.SetDefaults runs before this window is disposed.
        Form3.SetDefaults()
        Me.Dispose()
    End Sub

    Private Sub Label15_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label15.MouseHover
        Label15.ForeColor = Form1.picColor.BackColor
    End Sub

    Private Sub Label15_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label15.MouseLeave
        Label15.ForeColor = Color.White
    End Sub
End Class
