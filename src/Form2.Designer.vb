Imports System.Drawing.Drawing2D.InterpolationMode

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form2))
        Me.rdoNormal = New System.Windows.Forms.RadioButton()
        Me.rdoInverted = New System.Windows.Forms.RadioButton()
        Me.rdoMBlack = New System.Windows.Forms.RadioButton()
        Me.rdoMWhite = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.cbGrad1 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.chkSorted = New System.Windows.Forms.CheckBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.picSecondaryColor = New System.Windows.Forms.PictureBox()
        Me.PictureBox11 = New System.Windows.Forms.PictureBox()
        Me.PictureBox12 = New System.Windows.Forms.PictureBox()
        Me.PictureBox13 = New System.Windows.Forms.PictureBox()
        Me.PictureBox14 = New System.Windows.Forms.PictureBox()
        Me.PictureBox15 = New System.Windows.Forms.PictureBox()
        Me.PictureBox16 = New System.Windows.Forms.PictureBox()
        Me.PictureBox17 = New System.Windows.Forms.PictureBox()
        Me.picCurSC = New System.Windows.Forms.PictureBox()
        Me.picCurBG = New System.Windows.Forms.PictureBox()
        Me.pnlOverlays = New System.Windows.Forms.Panel()
        Me.picOldTile = New System.Windows.Forms.PictureBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.picNewTile = New System.Windows.Forms.PictureBox()
        Me.picColorBG = New System.Windows.Forms.PictureBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblFiles = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cbGrad2 = New System.Windows.Forms.ComboBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.pnlGeneral = New System.Windows.Forms.Panel()
        Me.trkTrans = New System.Windows.Forms.TrackBar()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblRight = New System.Windows.Forms.Label()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.pnlTiles = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSecondaryColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCurSC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCurBG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOldTile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picNewTile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picColorBG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlGeneral.SuspendLayout()
        CType(Me.trkTrans, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTiles.SuspendLayout()
        Me.SuspendLayout()
        '
        'rdoNormal
        '
        Me.rdoNormal.Font = New System.Drawing.Font("Segoe UI Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoNormal.ForeColor = System.Drawing.Color.White
        Me.rdoNormal.Image = CType(resources.GetObject("rdoNormal.Image"), System.Drawing.Image)
        Me.rdoNormal.Location = New System.Drawing.Point(16, 24)
        Me.rdoNormal.Name = "rdoNormal"
        Me.rdoNormal.Size = New System.Drawing.Size(202, 26)
        Me.rdoNormal.TabIndex = 10
        Me.rdoNormal.TabStop = True
        Me.rdoNormal.Text = "Normal"
        Me.rdoNormal.UseVisualStyleBackColor = True
        '
        'rdoInverted
        '
        Me.rdoInverted.Font = New System.Drawing.Font("Segoe UI Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoInverted.ForeColor = System.Drawing.Color.White
        Me.rdoInverted.Image = CType(resources.GetObject("rdoInverted.Image"), System.Drawing.Image)
        Me.rdoInverted.Location = New System.Drawing.Point(214, 56)
        Me.rdoInverted.Name = "rdoInverted"
        Me.rdoInverted.Size = New System.Drawing.Size(202, 26)
        Me.rdoInverted.TabIndex = 11
        Me.rdoInverted.TabStop = True
        Me.rdoInverted.Text = "Inverted"
        Me.rdoInverted.UseVisualStyleBackColor = True
        '
        'rdoMBlack
        '
        Me.rdoMBlack.Font = New System.Drawing.Font("Segoe UI Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoMBlack.ForeColor = System.Drawing.Color.White
        Me.rdoMBlack.Image = CType(resources.GetObject("rdoMBlack.Image"), System.Drawing.Image)
        Me.rdoMBlack.Location = New System.Drawing.Point(214, 24)
        Me.rdoMBlack.Name = "rdoMBlack"
        Me.rdoMBlack.Size = New System.Drawing.Size(202, 26)
        Me.rdoMBlack.TabIndex = 12
        Me.rdoMBlack.TabStop = True
        Me.rdoMBlack.Text = "Metro Black"
        Me.rdoMBlack.UseVisualStyleBackColor = True
        '
        'rdoMWhite
        '
        Me.rdoMWhite.Font = New System.Drawing.Font("Segoe UI Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoMWhite.ForeColor = System.Drawing.Color.White
        Me.rdoMWhite.Image = CType(resources.GetObject("rdoMWhite.Image"), System.Drawing.Image)
        Me.rdoMWhite.Location = New System.Drawing.Point(16, 56)
        Me.rdoMWhite.Name = "rdoMWhite"
        Me.rdoMWhite.Size = New System.Drawing.Size(202, 26)
        Me.rdoMWhite.TabIndex = 13
        Me.rdoMWhite.TabStop = True
        Me.rdoMWhite.Text = "Metro White"
        Me.rdoMWhite.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.Font = New System.Drawing.Font("Segoe UI Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton1.ForeColor = System.Drawing.Color.White
        Me.RadioButton1.Location = New System.Drawing.Point(16, 88)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(202, 26)
        Me.RadioButton1.TabIndex = 14
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "No Graphic"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'cbGrad1
        '
        Me.cbGrad1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbGrad1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGrad1.DropDownWidth = 240
        Me.cbGrad1.FormattingEnabled = True
        Me.cbGrad1.Location = New System.Drawing.Point(44, 139)
        Me.cbGrad1.Name = "cbGrad1"
        Me.cbGrad1.Size = New System.Drawing.Size(165, 23)
        Me.cbGrad1.TabIndex = 15
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(19, 97)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 17)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "background"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(537, 456)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(55, 37)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 17
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(625, 456)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(55, 37)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 18
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Visible = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Segoe UI Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(3, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(164, 22)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "SCREEN ALIGNMENT"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RadioButton2
        '
        Me.RadioButton2.Font = New System.Drawing.Font("Segoe UI Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton2.ForeColor = System.Drawing.Color.White
        Me.RadioButton2.Image = CType(resources.GetObject("RadioButton2.Image"), System.Drawing.Image)
        Me.RadioButton2.Location = New System.Drawing.Point(214, 88)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(202, 26)
        Me.RadioButton2.TabIndex = 20
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "Associated Icon"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'chkSorted
        '
        Me.chkSorted.Font = New System.Drawing.Font("Segoe UI Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSorted.Location = New System.Drawing.Point(28, 215)
        Me.chkSorted.Name = "chkSorted"
        Me.chkSorted.Size = New System.Drawing.Size(164, 22)
        Me.chkSorted.TabIndex = 21
        Me.chkSorted.Text = "alphabetic sorting"
        Me.chkSorted.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox3.Location = New System.Drawing.Point(20, 115)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(18, 18)
        Me.PictureBox3.TabIndex = 22
        Me.PictureBox3.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox3, "Default")
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.Red
        Me.PictureBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox4.Location = New System.Drawing.Point(44, 115)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(18, 18)
        Me.PictureBox4.TabIndex = 23
        Me.PictureBox4.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox4, "Red")
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.Orange
        Me.PictureBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox5.Location = New System.Drawing.Point(68, 115)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(18, 18)
        Me.PictureBox5.TabIndex = 24
        Me.PictureBox5.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox5, "Orange")
        '
        'PictureBox6
        '
        Me.PictureBox6.BackColor = System.Drawing.Color.Yellow
        Me.PictureBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox6.Location = New System.Drawing.Point(92, 115)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(18, 18)
        Me.PictureBox6.TabIndex = 25
        Me.PictureBox6.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox6, "Yellow")
        '
        'PictureBox7
        '
        Me.PictureBox7.BackColor = System.Drawing.Color.Green
        Me.PictureBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox7.Location = New System.Drawing.Point(116, 115)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(18, 18)
        Me.PictureBox7.TabIndex = 26
        Me.PictureBox7.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox7, "Green")
        '
        'PictureBox8
        '
        Me.PictureBox8.BackColor = System.Drawing.Color.Blue
        Me.PictureBox8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox8.Location = New System.Drawing.Point(142, 115)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(18, 18)
        Me.PictureBox8.TabIndex = 27
        Me.PictureBox8.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox8, "Blue")
        '
        'PictureBox9
        '
        Me.PictureBox9.BackColor = System.Drawing.Color.Indigo
        Me.PictureBox9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox9.Location = New System.Drawing.Point(166, 115)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(18, 18)
        Me.PictureBox9.TabIndex = 28
        Me.PictureBox9.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox9, "Indigo")
        '
        'PictureBox10
        '
        Me.PictureBox10.BackColor = System.Drawing.Color.Violet
        Me.PictureBox10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox10.Location = New System.Drawing.Point(190, 115)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(18, 18)
        Me.PictureBox10.TabIndex = 29
        Me.PictureBox10.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox10, "Violet")
        '
        'picSecondaryColor
        '
        Me.picSecondaryColor.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.picSecondaryColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picSecondaryColor.Location = New System.Drawing.Point(231, 116)
        Me.picSecondaryColor.Name = "picSecondaryColor"
        Me.picSecondaryColor.Size = New System.Drawing.Size(18, 18)
        Me.picSecondaryColor.TabIndex = 66
        Me.picSecondaryColor.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picSecondaryColor, "Default")
        '
        'PictureBox11
        '
        Me.PictureBox11.BackColor = System.Drawing.Color.Violet
        Me.PictureBox11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox11.Location = New System.Drawing.Point(401, 116)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(18, 18)
        Me.PictureBox11.TabIndex = 76
        Me.PictureBox11.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox11, "Violet")
        '
        'PictureBox12
        '
        Me.PictureBox12.BackColor = System.Drawing.Color.Indigo
        Me.PictureBox12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox12.Location = New System.Drawing.Point(377, 116)
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Size = New System.Drawing.Size(18, 18)
        Me.PictureBox12.TabIndex = 75
        Me.PictureBox12.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox12, "Indigo")
        '
        'PictureBox13
        '
        Me.PictureBox13.BackColor = System.Drawing.Color.Blue
        Me.PictureBox13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox13.Location = New System.Drawing.Point(353, 116)
        Me.PictureBox13.Name = "PictureBox13"
        Me.PictureBox13.Size = New System.Drawing.Size(18, 18)
        Me.PictureBox13.TabIndex = 74
        Me.PictureBox13.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox13, "Blue")
        '
        'PictureBox14
        '
        Me.PictureBox14.BackColor = System.Drawing.Color.Green
        Me.PictureBox14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox14.Location = New System.Drawing.Point(327, 116)
        Me.PictureBox14.Name = "PictureBox14"
        Me.PictureBox14.Size = New System.Drawing.Size(18, 18)
        Me.PictureBox14.TabIndex = 73
        Me.PictureBox14.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox14, "Green")
        '
        'PictureBox15
        '
        Me.PictureBox15.BackColor = System.Drawing.Color.Yellow
        Me.PictureBox15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox15.Location = New System.Drawing.Point(303, 116)
        Me.PictureBox15.Name = "PictureBox15"
        Me.PictureBox15.Size = New System.Drawing.Size(18, 18)
        Me.PictureBox15.TabIndex = 72
        Me.PictureBox15.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox15, "Yellow")
        '
        'PictureBox16
        '
        Me.PictureBox16.BackColor = System.Drawing.Color.Orange
        Me.PictureBox16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox16.Location = New System.Drawing.Point(279, 116)
        Me.PictureBox16.Name = "PictureBox16"
        Me.PictureBox16.Size = New System.Drawing.Size(18, 18)
        Me.PictureBox16.TabIndex = 71
        Me.PictureBox16.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox16, "Orange")
        '
        'PictureBox17
        '
        Me.PictureBox17.BackColor = System.Drawing.Color.Red
        Me.PictureBox17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox17.Location = New System.Drawing.Point(255, 116)
        Me.PictureBox17.Name = "PictureBox17"
        Me.PictureBox17.Size = New System.Drawing.Size(18, 18)
        Me.PictureBox17.TabIndex = 70
        Me.PictureBox17.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox17, "Red")
        '
        'picCurSC
        '
        Me.picCurSC.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.picCurSC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picCurSC.Location = New System.Drawing.Point(231, 144)
        Me.picCurSC.Name = "picCurSC"
        Me.picCurSC.Size = New System.Drawing.Size(18, 18)
        Me.picCurSC.TabIndex = 77
        Me.picCurSC.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picCurSC, "Current Color")
        '
        'picCurBG
        '
        Me.picCurBG.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.picCurBG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picCurBG.Location = New System.Drawing.Point(20, 139)
        Me.picCurBG.Name = "picCurBG"
        Me.picCurBG.Size = New System.Drawing.Size(18, 18)
        Me.picCurBG.TabIndex = 78
        Me.picCurBG.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picCurBG, "Current Color")
        '
        'pnlOverlays
        '
        Me.pnlOverlays.AutoScroll = True
        Me.pnlOverlays.BackColor = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer))
        Me.pnlOverlays.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlOverlays.Location = New System.Drawing.Point(20, 141)
        Me.pnlOverlays.Name = "pnlOverlays"
        Me.pnlOverlays.Size = New System.Drawing.Size(396, 105)
        Me.pnlOverlays.TabIndex = 57
        '
        'picOldTile
        '
        Me.picOldTile.Image = CType(resources.GetObject("picOldTile.Image"), System.Drawing.Image)
        Me.picOldTile.Location = New System.Drawing.Point(709, 444)
        Me.picOldTile.Name = "picOldTile"
        Me.picOldTile.Size = New System.Drawing.Size(42, 42)
        Me.picOldTile.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picOldTile.TabIndex = 59
        Me.picOldTile.TabStop = False
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(700, 489)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(67, 23)
        Me.Label4.TabIndex = 60
        Me.Label4.Text = "Current Tile"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(773, 489)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(61, 23)
        Me.Label5.TabIndex = 61
        Me.Label5.Text = "New Tile"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picNewTile
        '
        Me.picNewTile.Image = CType(resources.GetObject("picNewTile.Image"), System.Drawing.Image)
        Me.picNewTile.Location = New System.Drawing.Point(776, 444)
        Me.picNewTile.Name = "picNewTile"
        Me.picNewTile.Size = New System.Drawing.Size(42, 42)
        Me.picNewTile.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picNewTile.TabIndex = 62
        Me.picNewTile.TabStop = False
        '
        'picColorBG
        '
        Me.picColorBG.BackColor = System.Drawing.SystemColors.ControlDark
        Me.picColorBG.Location = New System.Drawing.Point(963, 458)
        Me.picColorBG.Name = "picColorBG"
        Me.picColorBG.Size = New System.Drawing.Size(26, 28)
        Me.picColorBG.TabIndex = 63
        Me.picColorBG.TabStop = False
        Me.picColorBG.Visible = False
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 15
        Me.ListBox1.Location = New System.Drawing.Point(899, 467)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(59, 19)
        Me.ListBox1.TabIndex = 64
        Me.ListBox1.Visible = False
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(2, 349)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(433, 42)
        Me.Label6.TabIndex = 65
        Me.Label6.Text = "SAVE"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFiles
        '
        Me.lblFiles.Font = New System.Drawing.Font("Segoe UI Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFiles.ForeColor = System.Drawing.Color.White
        Me.lblFiles.Location = New System.Drawing.Point(331, 118)
        Me.lblFiles.Name = "lblFiles"
        Me.lblFiles.Size = New System.Drawing.Size(85, 20)
        Me.lblFiles.TabIndex = 67
        Me.lblFiles.Text = "<x> Files"
        Me.lblFiles.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(228, 97)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(63, 17)
        Me.Label7.TabIndex = 68
        Me.Label7.Text = "secondary"
        '
        'cbGrad2
        '
        Me.cbGrad2.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbGrad2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGrad2.DropDownWidth = 240
        Me.cbGrad2.FormattingEnabled = True
        Me.cbGrad2.Location = New System.Drawing.Point(255, 139)
        Me.cbGrad2.Name = "cbGrad2"
        Me.cbGrad2.Size = New System.Drawing.Size(165, 23)
        Me.cbGrad2.TabIndex = 69
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(666, 388)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(126, 22)
        Me.CheckBox1.TabIndex = 79
        Me.CheckBox1.Text = "UnusedCheckBox"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.Location = New System.Drawing.Point(496, 416)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(164, 22)
        Me.CheckBox2.TabIndex = 80
        Me.CheckBox2.Text = "UnusedCheckBox"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.Location = New System.Drawing.Point(666, 416)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(126, 22)
        Me.CheckBox3.TabIndex = 81
        Me.CheckBox3.Text = "UnusedCheckBox"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.Location = New System.Drawing.Point(806, 388)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(164, 22)
        Me.CheckBox4.TabIndex = 82
        Me.CheckBox4.Text = "UnusedCheckBox"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        Me.CheckBox5.Location = New System.Drawing.Point(806, 416)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(164, 22)
        Me.CheckBox5.TabIndex = 83
        Me.CheckBox5.Text = "UnusedCheckBox"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe WP", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(218, 506)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(268, 11)
        Me.Label8.TabIndex = 84
        Me.Label8.Text = "To close this Window, simply click 'SETTINGS' under your username again."
        '
        'pnlGeneral
        '
        Me.pnlGeneral.Controls.Add(Me.trkTrans)
        Me.pnlGeneral.Controls.Add(Me.Label10)
        Me.pnlGeneral.Controls.Add(Me.lblRight)
        Me.pnlGeneral.Controls.Add(Me.lblLeft)
        Me.pnlGeneral.Controls.Add(Me.Label9)
        Me.pnlGeneral.Controls.Add(Me.Label2)
        Me.pnlGeneral.Controls.Add(Me.Label1)
        Me.pnlGeneral.Controls.Add(Me.cbGrad1)
        Me.pnlGeneral.Controls.Add(Me.PictureBox3)
        Me.pnlGeneral.Controls.Add(Me.PictureBox4)
        Me.pnlGeneral.Controls.Add(Me.picCurSC)
        Me.pnlGeneral.Controls.Add(Me.picCurBG)
        Me.pnlGeneral.Controls.Add(Me.picSecondaryColor)
        Me.pnlGeneral.Controls.Add(Me.PictureBox11)
        Me.pnlGeneral.Controls.Add(Me.PictureBox5)
        Me.pnlGeneral.Controls.Add(Me.PictureBox12)
        Me.pnlGeneral.Controls.Add(Me.PictureBox6)
        Me.pnlGeneral.Controls.Add(Me.PictureBox13)
        Me.pnlGeneral.Controls.Add(Me.PictureBox7)
        Me.pnlGeneral.Controls.Add(Me.PictureBox14)
        Me.pnlGeneral.Controls.Add(Me.PictureBox8)
        Me.pnlGeneral.Controls.Add(Me.PictureBox15)
        Me.pnlGeneral.Controls.Add(Me.chkSorted)
        Me.pnlGeneral.Controls.Add(Me.PictureBox9)
        Me.pnlGeneral.Controls.Add(Me.PictureBox16)
        Me.pnlGeneral.Controls.Add(Me.PictureBox10)
        Me.pnlGeneral.Controls.Add(Me.PictureBox17)
        Me.pnlGeneral.Controls.Add(Me.Label16)
        Me.pnlGeneral.Controls.Add(Me.Label7)
        Me.pnlGeneral.Controls.Add(Me.cbGrad2)
        Me.pnlGeneral.Location = New System.Drawing.Point(-1, 70)
        Me.pnlGeneral.Name = "pnlGeneral"
        Me.pnlGeneral.Size = New System.Drawing.Size(433, 262)
        Me.pnlGeneral.TabIndex = 85
        '
        'trkTrans
        '
        Me.trkTrans.Location = New System.Drawing.Point(217, 215)
        Me.trkTrans.Maximum = 100
        Me.trkTrans.Name = "trkTrans"
        Me.trkTrans.Size = New System.Drawing.Size(202, 40)
        Me.trkTrans.TabIndex = 83
        Me.trkTrans.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(18, 192)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(36, 17)
        Me.Label10.TabIndex = 82
        Me.Label10.Text = "MISC"
        '
        'lblRight
        '
        Me.lblRight.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRight.Font = New System.Drawing.Font("Segoe UI Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRight.Location = New System.Drawing.Point(112, 26)
        Me.lblRight.Name = "lblRight"
        Me.lblRight.Size = New System.Drawing.Size(80, 24)
        Me.lblRight.TabIndex = 81
        Me.lblRight.Text = "RIGHT"
        Me.lblRight.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLeft
        '
        Me.lblLeft.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLeft.Font = New System.Drawing.Font("Segoe UI Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLeft.Location = New System.Drawing.Point(20, 26)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(80, 24)
        Me.lblLeft.TabIndex = 80
        Me.lblLeft.Text = "LEFT"
        Me.lblLeft.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(16, 72)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(100, 17)
        Me.Label9.TabIndex = 79
        Me.Label9.Text = "THEME COLORS"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(228, 192)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(77, 17)
        Me.Label16.TabIndex = 68
        Me.Label16.Text = "transparency"
        '
        'pnlTiles
        '
        Me.pnlTiles.Controls.Add(Me.RadioButton2)
        Me.pnlTiles.Controls.Add(Me.rdoInverted)
        Me.pnlTiles.Controls.Add(Me.rdoMBlack)
        Me.pnlTiles.Controls.Add(Me.Label3)
        Me.pnlTiles.Controls.Add(Me.Label11)
        Me.pnlTiles.Controls.Add(Me.rdoNormal)
        Me.pnlTiles.Controls.Add(Me.rdoMWhite)
        Me.pnlTiles.Controls.Add(Me.RadioButton1)
        Me.pnlTiles.Controls.Add(Me.pnlOverlays)
        Me.pnlTiles.Controls.Add(Me.lblFiles)
        Me.pnlTiles.Location = New System.Drawing.Point(2, 67)
        Me.pnlTiles.Name = "pnlTiles"
        Me.pnlTiles.Size = New System.Drawing.Size(433, 262)
        Me.pnlTiles.TabIndex = 86
        Me.pnlTiles.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(16, 117)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(117, 17)
        Me.Label3.TabIndex = 79
        Me.Label3.Text = "TILE BACKGROUND"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(12, 2)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(75, 17)
        Me.Label11.TabIndex = 79
        Me.Label11.Text = "ICON STYLE"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(18, 9)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(62, 17)
        Me.Label12.TabIndex = 79
        Me.Label12.Text = "SETTINGS"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe WP", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(17, 38)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(76, 26)
        Me.Label13.TabIndex = 87
        Me.Label13.Text = "general"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe WP", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.DimGray
        Me.Label14.Location = New System.Drawing.Point(109, 38)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(46, 26)
        Me.Label14.TabIndex = 87
        Me.Label14.Text = "tiles"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(411, 9)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(24, 25)
        Me.Label15.TabIndex = 79
        Me.Label15.Text = "X"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe WP", 14.25!)
        Me.Label17.Location = New System.Drawing.Point(288, 38)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(147, 26)
        Me.Label17.TabIndex = 88
        Me.Label17.Text = "reset to defaults"
        '
        'Form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(438, 339)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.picOldTile)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.picNewTile)
        Me.Controls.Add(Me.picColorBG)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.CheckBox5)
        Me.Controls.Add(Me.pnlGeneral)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.CheckBox4)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.CheckBox3)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.pnlTiles)
        Me.Font = New System.Drawing.Font("Segoe WP", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Form2"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Config"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSecondaryColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCurSC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCurBG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOldTile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picNewTile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picColorBG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlGeneral.ResumeLayout(False)
        Me.pnlGeneral.PerformLayout()
        CType(Me.trkTrans, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTiles.ResumeLayout(False)
        Me.pnlTiles.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents rdoNormal As System.Windows.Forms.RadioButton
    Friend WithEvents rdoInverted As System.Windows.Forms.RadioButton
    Friend WithEvents rdoMBlack As System.Windows.Forms.RadioButton
    Friend WithEvents rdoMWhite As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents cbGrad1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents chkSorted As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents pnlOverlays As System.Windows.Forms.Panel
    Friend WithEvents picOldTile As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents picNewTile As System.Windows.Forms.PictureBox
    Friend WithEvents picColorBG As System.Windows.Forms.PictureBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents picSecondaryColor As System.Windows.Forms.PictureBox
    Friend WithEvents lblFiles As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox12 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox13 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox14 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox15 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox16 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox17 As System.Windows.Forms.PictureBox
    Friend WithEvents cbGrad2 As System.Windows.Forms.ComboBox
    Friend WithEvents picCurSC As System.Windows.Forms.PictureBox
    Friend WithEvents picCurBG As System.Windows.Forms.PictureBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents pnlGeneral As System.Windows.Forms.Panel
    Friend WithEvents lblRight As System.Windows.Forms.Label
    Friend WithEvents lblLeft As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents pnlTiles As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents trkTrans As System.Windows.Forms.TrackBar
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
End Class
