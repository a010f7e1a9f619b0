<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.lblTemplate = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.picAddNormal = New System.Windows.Forms.PictureBox()
        Me.picMetroBlack = New System.Windows.Forms.PictureBox()
        Me.picMetroWhite = New System.Windows.Forms.PictureBox()
        Me.picAddInvert = New System.Windows.Forms.PictureBox()
        Me.picCfg = New System.Windows.Forms.PictureBox()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.ListBox3 = New System.Windows.Forms.ListBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.ListBox4 = New System.Windows.Forms.ListBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.picTileRefresh = New System.Windows.Forms.PictureBox()
        Me.picStart = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.picTemp = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.picColor = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.picTile = New System.Windows.Forms.PictureBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lCircle = New MRG.Controls.UI.LoadingCircle()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAddNormal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMetroBlack, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMetroWhite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAddInvert, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCfg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTileRefresh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTemp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTile, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTemplate
        '
        Me.lblTemplate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTemplate.Font = New System.Drawing.Font("Segoe WP", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTemplate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTemplate.Location = New System.Drawing.Point(291, 13)
        Me.lblTemplate.Name = "lblTemplate"
        Me.lblTemplate.Size = New System.Drawing.Size(82, 19)
        Me.lblTemplate.TabIndex = 0
        Me.lblTemplate.Text = "Label1"
        Me.lblTemplate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(1, 51)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(28, 42)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'picAddNormal
        '
        Me.picAddNormal.Image = CType(resources.GetObject("picAddNormal.Image"), System.Drawing.Image)
        Me.picAddNormal.Location = New System.Drawing.Point(38, 278)
        Me.picAddNormal.Name = "picAddNormal"
        Me.picAddNormal.Size = New System.Drawing.Size(18, 18)
        Me.picAddNormal.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picAddNormal.TabIndex = 2
        Me.picAddNormal.TabStop = False
        Me.picAddNormal.Visible = False
        '
        'picMetroBlack
        '
        Me.picMetroBlack.Image = CType(resources.GetObject("picMetroBlack.Image"), System.Drawing.Image)
        Me.picMetroBlack.Location = New System.Drawing.Point(62, 278)
        Me.picMetroBlack.Name = "picMetroBlack"
        Me.picMetroBlack.Size = New System.Drawing.Size(18, 18)
        Me.picMetroBlack.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMetroBlack.TabIndex = 3
        Me.picMetroBlack.TabStop = False
        Me.picMetroBlack.Visible = False
        '
        'picMetroWhite
        '
        Me.picMetroWhite.Image = CType(resources.GetObject("picMetroWhite.Image"), System.Drawing.Image)
        Me.picMetroWhite.Location = New System.Drawing.Point(62, 302)
        Me.picMetroWhite.Name = "picMetroWhite"
        Me.picMetroWhite.Size = New System.Drawing.Size(18, 18)
        Me.picMetroWhite.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMetroWhite.TabIndex = 4
        Me.picMetroWhite.TabStop = False
        Me.picMetroWhite.Visible = False
        '
        'picAddInvert
        '
        Me.picAddInvert.Image = CType(resources.GetObject("picAddInvert.Image"), System.Drawing.Image)
        Me.picAddInvert.Location = New System.Drawing.Point(38, 302)
        Me.picAddInvert.Name = "picAddInvert"
        Me.picAddInvert.Size = New System.Drawing.Size(18, 18)
        Me.picAddInvert.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picAddInvert.TabIndex = 5
        Me.picAddInvert.TabStop = False
        Me.picAddInvert.Visible = False
        '
        'picCfg
        '
        Me.picCfg.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picCfg.Image = CType(resources.GetObject("picCfg.Image"), System.Drawing.Image)
        Me.picCfg.Location = New System.Drawing.Point(4, 439)
        Me.picCfg.Name = "picCfg"
        Me.picCfg.Size = New System.Drawing.Size(24, 22)
        Me.picCfg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picCfg.TabIndex = 6
        Me.picCfg.TabStop = False
        Me.picCfg.Visible = False
        '
        'ListBox2
        '
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.Location = New System.Drawing.Point(38, 195)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(48, 17)
        Me.ListBox2.TabIndex = 38
        Me.ListBox2.Visible = False
        '
        'ListBox3
        '
        Me.ListBox3.FormattingEnabled = True
        Me.ListBox3.Location = New System.Drawing.Point(38, 218)
        Me.ListBox3.Name = "ListBox3"
        Me.ListBox3.Size = New System.Drawing.Size(48, 17)
        Me.ListBox3.TabIndex = 39
        Me.ListBox3.Visible = False
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(38, 172)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(48, 17)
        Me.ListBox1.TabIndex = 37
        Me.ListBox1.Visible = False
        '
        'ListBox4
        '
        Me.ListBox4.FormattingEnabled = True
        Me.ListBox4.Location = New System.Drawing.Point(38, 245)
        Me.ListBox4.Name = "ListBox4"
        Me.ListBox4.Size = New System.Drawing.Size(48, 17)
        Me.ListBox4.TabIndex = 36
        Me.ListBox4.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Panel1.AutoScroll = True
        Me.Panel1.Location = New System.Drawing.Point(30, 46)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(430, 486)
        Me.Panel1.TabIndex = 40
        '
        'picTileRefresh
        '
        Me.picTileRefresh.Image = CType(resources.GetObject("picTileRefresh.Image"), System.Drawing.Image)
        Me.picTileRefresh.Location = New System.Drawing.Point(4, 158)
        Me.picTileRefresh.Name = "picTileRefresh"
        Me.picTileRefresh.Size = New System.Drawing.Size(42, 42)
        Me.picTileRefresh.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTileRefresh.TabIndex = 50
        Me.picTileRefresh.TabStop = False
        Me.picTileRefresh.Visible = False
        '
        'picStart
        '
        Me.picStart.Image = CType(resources.GetObject("picStart.Image"), System.Drawing.Image)
        Me.picStart.Location = New System.Drawing.Point(1, 10)
        Me.picStart.Name = "picStart"
        Me.picStart.Size = New System.Drawing.Size(18, 18)
        Me.picStart.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picStart.TabIndex = 41
        Me.picStart.TabStop = False
        Me.picStart.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(379, 3)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(42, 42)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 42
        Me.PictureBox2.TabStop = False
        '
        'picTemp
        '
        Me.picTemp.Image = CType(resources.GetObject("picTemp.Image"), System.Drawing.Image)
        Me.picTemp.Location = New System.Drawing.Point(5, 388)
        Me.picTemp.Name = "picTemp"
        Me.picTemp.Size = New System.Drawing.Size(22, 16)
        Me.picTemp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picTemp.TabIndex = 43
        Me.picTemp.TabStop = False
        Me.picTemp.Visible = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(5, 510)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(24, 22)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox3.TabIndex = 44
        Me.PictureBox3.TabStop = False
        '
        'picColor
        '
        Me.picColor.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.picColor.Dock = System.Windows.Forms.DockStyle.Top
        Me.picColor.Location = New System.Drawing.Point(0, 0)
        Me.picColor.Name = "picColor"
        Me.picColor.Size = New System.Drawing.Size(428, 10)
        Me.picColor.TabIndex = 45
        Me.picColor.TabStop = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.Font = New System.Drawing.Font("Segoe WP", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Location = New System.Drawing.Point(308, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 19)
        Me.Label1.TabIndex = 46
        Me.Label1.Text = "SETTINGS"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Segoe WP", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label2.Location = New System.Drawing.Point(220, 29)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 19)
        Me.Label2.TabIndex = 47
        Me.Label2.Text = "fav"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Segoe WP", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DimGray
        Me.Label3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label3.Location = New System.Drawing.Point(26, 29)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(39, 19)
        Me.Label3.TabIndex = 48
        Me.Label3.Text = "all"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picTile
        '
        Me.picTile.Image = CType(resources.GetObject("picTile.Image"), System.Drawing.Image)
        Me.picTile.Location = New System.Drawing.Point(4, 110)
        Me.picTile.Name = "picTile"
        Me.picTile.Size = New System.Drawing.Size(42, 42)
        Me.picTile.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTile.TabIndex = 49
        Me.picTile.TabStop = False
        Me.picTile.Visible = False
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Segoe WP", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DimGray
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label4.Location = New System.Drawing.Point(71, 29)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(74, 19)
        Me.Label4.TabIndex = 50
        Me.Label4.Text = "desktop"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Segoe WP", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.DimGray
        Me.Label5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label5.Location = New System.Drawing.Point(149, 29)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(65, 19)
        Me.Label5.TabIndex = 51
        Me.Label5.Text = "pinned"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lCircle
        '
        Me.lCircle.Active = False
        Me.lCircle.BackColor = System.Drawing.Color.Transparent
        Me.lCircle.Color = System.Drawing.Color.DarkGray
        Me.lCircle.InnerCircleRadius = 8
        Me.lCircle.Location = New System.Drawing.Point(0, 10)
        Me.lCircle.Name = "lCircle"
        Me.lCircle.NumberSpoke = 24
        Me.lCircle.OuterCircleRadius = 9
        Me.lCircle.RotationSpeed = 100
        Me.lCircle.Size = New System.Drawing.Size(33, 31)
        Me.lCircle.SpokeThickness = 4
        Me.lCircle.StylePreset = MRG.Controls.UI.LoadingCircle.StylePresets.IE7
        Me.lCircle.TabIndex = 52
        Me.lCircle.Visible = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(428, 534)
        Me.Controls.Add(Me.lCircle)
        Me.Controls.Add(Me.picTileRefresh)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.picTile)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.picTemp)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.picStart)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.ListBox3)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.ListBox4)
        Me.Controls.Add(Me.picCfg)
        Me.Controls.Add(Me.picAddInvert)
        Me.Controls.Add(Me.picMetroWhite)
        Me.Controls.Add(Me.picMetroBlack)
        Me.Controls.Add(Me.picAddNormal)
        Me.Controls.Add(Me.picColor)
        Me.Controls.Add(Me.lblTemplate)
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Form1"
        Me.Text = "Form1"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAddNormal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMetroBlack, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMetroWhite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAddInvert, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCfg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTileRefresh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTemp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTile, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTemplate As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents picAddNormal As System.Windows.Forms.PictureBox
    Friend WithEvents picMetroBlack As System.Windows.Forms.PictureBox
    Friend WithEvents picMetroWhite As System.Windows.Forms.PictureBox
    Friend WithEvents picAddInvert As System.Windows.Forms.PictureBox
    Friend WithEvents picCfg As System.Windows.Forms.PictureBox
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox3 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox4 As System.Windows.Forms.ListBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents picStart As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents picTemp As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents picColor As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents picTile As System.Windows.Forms.PictureBox
    Friend WithEvents picTileRefresh As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lCircle As MRG.Controls.UI.LoadingCircle

End Class
