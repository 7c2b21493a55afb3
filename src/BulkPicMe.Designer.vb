Partial Class BulkPicMe
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code"

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BulkPicMe))
        Me.lbl_1Done = New System.Windows.Forms.Label()
        Me.lbl_1Count = New System.Windows.Forms.Label()
        Me.lbl_1Progress = New System.Windows.Forms.Label()
        Me.ProgressBar_1 = New System.Windows.Forms.ProgressBar()
        Me.chk_1subfolder = New System.Windows.Forms.CheckBox()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.GrpBxNavigation = New System.Windows.Forms.GroupBox()
        Me.btn_Pause = New System.Windows.Forms.Button()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblBulkPicMe3 = New System.Windows.Forms.Label()
        Me.lblBulkPicMe2 = New System.Windows.Forms.Label()
        Me.lblBulkPicMe = New System.Windows.Forms.Label()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lbl_Instructions = New System.Windows.Forms.Label()
        Me.txt_Instructions = New System.Windows.Forms.TextBox()
        Me.btnStartOver = New System.Windows.Forms.Button()
        Me.picbx_Preview = New System.Windows.Forms.PictureBox()
        Me.GrpBx_2 = New System.Windows.Forms.GroupBox()
        Me.btn_OpenTransformation = New System.Windows.Forms.Button()
        Me.btn_SaveTransformation = New System.Windows.Forms.Button()
        Me.lbl_Status = New System.Windows.Forms.Label()
        Me.chkbx_transformation = New System.Windows.Forms.CheckBox()
        Me.help3 = New System.Windows.Forms.Label()
        Me.Help2 = New System.Windows.Forms.Label()
        Me.help1 = New System.Windows.Forms.Label()
        Me.btn_Preview = New System.Windows.Forms.Button()
        Me.lbl_1ViewType = New System.Windows.Forms.Label()
        Me.cmb_1ViewType = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lbl_5Progress = New System.Windows.Forms.Label()
        Me.ProgressBar_5 = New System.Windows.Forms.ProgressBar()
        Me.lbl_2YourSettings = New System.Windows.Forms.Label()
        Me.btn_5Start = New System.Windows.Forms.Button()
        Me.grpbx_4OutputOptions = New System.Windows.Forms.GroupBox()
        Me.chkbx_4KeepExistingFolder = New System.Windows.Forms.CheckBox()
        Me.txt_4OutputFolder = New System.Windows.Forms.TextBox()
        Me.btn_4Browse = New System.Windows.Forms.Button()
        Me.txt_4OutputFilename = New System.Windows.Forms.TextBox()
        Me.lbl_4BulkPicMeOutputFolder = New System.Windows.Forms.Label()
        Me.chkbx_4KeepExistingFilename = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkbx_4Overwrite = New System.Windows.Forms.CheckBox()
        Me.lbl_4Header = New System.Windows.Forms.Label()
        Me.btn_3ClearAll = New System.Windows.Forms.Button()
        Me.btn_3ClearSelected = New System.Windows.Forms.Button()
        Me.btn_3All = New System.Windows.Forms.Button()
        Me.btn_3Selected = New System.Windows.Forms.Button()
        Me.btn_2AddAnotherFolder = New System.Windows.Forms.Button()
        Me.tabcontrol_3Options = New System.Windows.Forms.TabControl()
        Me.tbpg_3Resize = New System.Windows.Forms.TabPage()
        Me.cmb_3ResizeType = New System.Windows.Forms.ComboBox()
        Me.lbl_3WidthResize = New System.Windows.Forms.Label()
        Me.lbl_3HeightResize = New System.Windows.Forms.Label()
        Me.txt_3WidthResize = New System.Windows.Forms.TextBox()
        Me.txt_3HeightResize = New System.Windows.Forms.TextBox()
        Me.tbpg_3Rotation = New System.Windows.Forms.TabPage()
        Me.rbtn_3Other = New System.Windows.Forms.RadioButton()
        Me.txt_3Rotation = New System.Windows.Forms.TextBox()
        Me.rbtn_3270 = New System.Windows.Forms.RadioButton()
        Me.rbtn_3180 = New System.Windows.Forms.RadioButton()
        Me.rbtn_390 = New System.Windows.Forms.RadioButton()
        Me.tbpg_3Flip = New System.Windows.Forms.TabPage()
        Me.rbtn_3FlipB = New System.Windows.Forms.RadioButton()
        Me.rbtn_3FlipV = New System.Windows.Forms.RadioButton()
        Me.rbtn_3FlipH = New System.Windows.Forms.RadioButton()
        Me.tbpg_5Colour = New System.Windows.Forms.TabPage()
        Me.chkbx_OpenCustomColour = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btn_LoadSample = New System.Windows.Forms.Button()
        Me.lbl_CustomBrightness = New System.Windows.Forms.Label()
        Me.lbl_brightness = New System.Windows.Forms.Label()
        Me.TrackBar_Brightness = New System.Windows.Forms.TrackBar()
        Me.cmb3_Colour = New System.Windows.Forms.ComboBox()
        Me.PictureBox_CustomSample = New System.Windows.Forms.PictureBox()
        Me.PictureBox_TempSampleOriginal = New System.Windows.Forms.PictureBox()
        Me.PictureBox_TempSample = New System.Windows.Forms.PictureBox()
        Me.txt_CustomColour = New System.Windows.Forms.TextBox()
        Me.tbpg_4OutputType = New System.Windows.Forms.TabPage()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lbl_Quality = New System.Windows.Forms.Label()
        Me.lblcq = New System.Windows.Forms.Label()
        Me.TrackBar_CustomQuality = New System.Windows.Forms.TrackBar()
        Me.cmb_3OutputType = New System.Windows.Forms.ComboBox()
        Me.lbl_3Header = New System.Windows.Forms.Label()
        Me.tabcontrol_2Files = New System.Windows.Forms.TabControl()
        Me.tbpg_1BulkPicMe = New System.Windows.Forms.TabPage()
        Me.lstvw_ImageFiles = New System.Windows.Forms.ListView()
        Me.ColumnHeader1_Folder = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2_File = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3_Extention = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader4_Height = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader5_Width = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader6_Heightx = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader7_Widthx = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader8_Rotation = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader9_Flip = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader10_Colour = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader10_OutputType = New System.Windows.Forms.ColumnHeader()
        Me.tbpg_2Errors = New System.Windows.Forms.TabPage()
        Me.lstbx_2Errors = New System.Windows.Forms.ListBox()
        Me.btn_2Add = New System.Windows.Forms.Button()
        Me.btn_2Remove = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.lbl_6Results = New System.Windows.Forms.Label()
        Me.ToolTip_BulkPicMe = New System.Windows.Forms.ToolTip(Me.components)
        Me.btn_ViewConvertedFolder = New System.Windows.Forms.Button()
        Me.btn_ViewConvertedImage = New System.Windows.Forms.Button()
        Me.tabcontrol_6Results = New System.Windows.Forms.TabControl()
        Me.tbpg6_Converted = New System.Windows.Forms.TabPage()
        Me.lstvw6_Converted = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.tbpg6_Error = New System.Windows.Forms.TabPage()
        Me.lstvw_6Errors = New System.Windows.Forms.ListView()
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader()
        Me.btn_ClearResults = New System.Windows.Forms.Button()
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader()
        Me.GrpBxNavigation.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picbx_Preview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpBx_2.SuspendLayout()
        Me.grpbx_4OutputOptions.SuspendLayout()
        Me.tabcontrol_3Options.SuspendLayout()
        Me.tbpg_3Resize.SuspendLayout()
        Me.tbpg_3Rotation.SuspendLayout()
        Me.tbpg_3Flip.SuspendLayout()
        Me.tbpg_5Colour.SuspendLayout()
        CType(Me.TrackBar_Brightness, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_CustomSample, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_TempSampleOriginal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_TempSample, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpg_4OutputType.SuspendLayout()
        CType(Me.TrackBar_CustomQuality, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabcontrol_2Files.SuspendLayout()
        Me.tbpg_1BulkPicMe.SuspendLayout()
        Me.tbpg_2Errors.SuspendLayout()
        Me.tabcontrol_6Results.SuspendLayout()
        Me.tbpg6_Converted.SuspendLayout()
        Me.tbpg6_Error.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_1Done
        '
        Me.lbl_1Done.AutoSize = True
        Me.lbl_1Done.Location = New System.Drawing.Point(259, 15)
        Me.lbl_1Done.Name = "lbl_1Done"
        Me.lbl_1Done.Size = New System.Drawing.Size(13, 13)
        Me.lbl_1Done.TabIndex = 39
        Me.lbl_1Done.Text = "0"
        Me.lbl_1Done.Visible = False
        '
        'lbl_1Count
        '
        Me.lbl_1Count.AutoSize = True
        Me.lbl_1Count.Location = New System.Drawing.Point(278, 15)
        Me.lbl_1Count.Name = "lbl_1Count"
        Me.lbl_1Count.Size = New System.Drawing.Size(13, 13)
        Me.lbl_1Count.TabIndex = 38
        Me.lbl_1Count.Text = "0"
        Me.lbl_1Count.Visible = False
        '
        'lbl_1Progress
        '
        Me.lbl_1Progress.AutoSize = True
        Me.lbl_1Progress.Location = New System.Drawing.Point(217, 15)
        Me.lbl_1Progress.Name = "lbl_1Progress"
        Me.lbl_1Progress.Size = New System.Drawing.Size(36, 13)
        Me.lbl_1Progress.TabIndex = 37
        Me.lbl_1Progress.Text = "X of X"
        Me.lbl_1Progress.Visible = False
        '
        'ProgressBar_1
        '
        Me.ProgressBar_1.Location = New System.Drawing.Point(220, 29)
        Me.ProgressBar_1.Name = "ProgressBar_1"
        Me.ProgressBar_1.Size = New System.Drawing.Size(315, 23)
        Me.ProgressBar_1.TabIndex = 36
        Me.ProgressBar_1.Visible = False
        '
        'chk_1subfolder
        '
        Me.chk_1subfolder.AutoSize = True
        Me.chk_1subfolder.Checked = True
        Me.chk_1subfolder.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_1subfolder.Location = New System.Drawing.Point(874, 230)
        Me.chk_1subfolder.Name = "chk_1subfolder"
        Me.chk_1subfolder.Size = New System.Drawing.Size(112, 17)
        Me.chk_1subfolder.TabIndex = 1
        Me.chk_1subfolder.Text = "Include subfolders"
        Me.chk_1subfolder.UseVisualStyleBackColor = True
        '
        'GrpBxNavigation
        '
        Me.GrpBxNavigation.Controls.Add(Me.btn_Pause)
        Me.GrpBxNavigation.Controls.Add(Me.btn_Cancel)
        Me.GrpBxNavigation.Controls.Add(Me.Label4)
        Me.GrpBxNavigation.Controls.Add(Me.lblBulkPicMe3)
        Me.GrpBxNavigation.Controls.Add(Me.lblBulkPicMe2)
        Me.GrpBxNavigation.Controls.Add(Me.lblBulkPicMe)
        Me.GrpBxNavigation.Controls.Add(Me.LinkLabel2)
        Me.GrpBxNavigation.Controls.Add(Me.LinkLabel1)
        Me.GrpBxNavigation.Controls.Add(Me.Label2)
        Me.GrpBxNavigation.Controls.Add(Me.PictureBox1)
        Me.GrpBxNavigation.Controls.Add(Me.lbl_Instructions)
        Me.GrpBxNavigation.Controls.Add(Me.txt_Instructions)
        Me.GrpBxNavigation.Controls.Add(Me.btnStartOver)
        Me.GrpBxNavigation.Controls.Add(Me.picbx_Preview)
        Me.GrpBxNavigation.Location = New System.Drawing.Point(3, 573)
        Me.GrpBxNavigation.Name = "GrpBxNavigation"
        Me.GrpBxNavigation.Size = New System.Drawing.Size(989, 115)
        Me.GrpBxNavigation.TabIndex = 3
        Me.GrpBxNavigation.TabStop = False
        '
        'btn_Pause
        '
        Me.btn_Pause.Location = New System.Drawing.Point(194, 85)
        Me.btn_Pause.Name = "btn_Pause"
        Me.btn_Pause.Size = New System.Drawing.Size(75, 23)
        Me.btn_Pause.TabIndex = 21
        Me.btn_Pause.Text = "Pause"
        Me.btn_Pause.UseVisualStyleBackColor = True
        Me.btn_Pause.Visible = False
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Location = New System.Drawing.Point(104, 85)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(75, 23)
        Me.btn_Cancel.TabIndex = 20
        Me.btn_Cancel.Text = "Cancel"
        Me.btn_Cancel.UseVisualStyleBackColor = True
        Me.btn_Cancel.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Garamond", 15.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(16, 47)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(112, 24)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "Life's a batch!"
        '
        'lblBulkPicMe3
        '
        Me.lblBulkPicMe3.AutoSize = True
        Me.lblBulkPicMe3.Font = New System.Drawing.Font("Garamond", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBulkPicMe3.ForeColor = System.Drawing.Color.Gold
        Me.lblBulkPicMe3.Location = New System.Drawing.Point(156, 9)
        Me.lblBulkPicMe3.Name = "lblBulkPicMe3"
        Me.lblBulkPicMe3.Size = New System.Drawing.Size(69, 42)
        Me.lblBulkPicMe3.TabIndex = 18
        Me.lblBulkPicMe3.Text = "Me"
        '
        'lblBulkPicMe2
        '
        Me.lblBulkPicMe2.AutoSize = True
        Me.lblBulkPicMe2.Font = New System.Drawing.Font("Garamond", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBulkPicMe2.Location = New System.Drawing.Point(97, 10)
        Me.lblBulkPicMe2.Name = "lblBulkPicMe2"
        Me.lblBulkPicMe2.Size = New System.Drawing.Size(68, 42)
        Me.lblBulkPicMe2.TabIndex = 17
        Me.lblBulkPicMe2.Text = "Pic"
        '
        'lblBulkPicMe
        '
        Me.lblBulkPicMe.AutoSize = True
        Me.lblBulkPicMe.Font = New System.Drawing.Font("Garamond", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBulkPicMe.ForeColor = System.Drawing.Color.Red
        Me.lblBulkPicMe.Location = New System.Drawing.Point(7, 10)
        Me.lblBulkPicMe.Name = "lblBulkPicMe"
        Me.lblBulkPicMe.Size = New System.Drawing.Size(93, 42)
        Me.lblBulkPicMe.TabIndex = 16
        Me.lblBulkPicMe.Text = "Bulk"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Location = New System.Drawing.Point(503, 98)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(144, 13)
        Me.LinkLabel2.TabIndex = 15
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "alex.morgan@picsoft.example"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(503, 81)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(210, 13)
        Me.LinkLabel1.TabIndex = 14
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "http://www.picsoft.example"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(316, 82)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(180, 13)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "Programmed by Alex Morgan 2010."
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(774, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(213, 101)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 12
        Me.PictureBox1.TabStop = False
        Me.ToolTip_BulkPicMe.SetToolTip(Me.PictureBox1, "Visit Alex Morgan Consultancy website")
        '
        'lbl_Instructions
        '
        Me.lbl_Instructions.AutoSize = True
        Me.lbl_Instructions.Location = New System.Drawing.Point(283, 9)
        Me.lbl_Instructions.Name = "lbl_Instructions"
        Me.lbl_Instructions.Size = New System.Drawing.Size(32, 13)
        Me.lbl_Instructions.TabIndex = 10
        Me.lbl_Instructions.Text = "Help:"
        '
        'txt_Instructions
        '
        Me.txt_Instructions.ForeColor = System.Drawing.Color.Red
        Me.txt_Instructions.Location = New System.Drawing.Point(321, 10)
        Me.txt_Instructions.Multiline = True
        Me.txt_Instructions.Name = "txt_Instructions"
        Me.txt_Instructions.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_Instructions.Size = New System.Drawing.Size(433, 70)
        Me.txt_Instructions.TabIndex = 9
        Me.txt_Instructions.Text = resources.GetString("txt_Instructions.Text")
        '
        'btnStartOver
        '
        Me.btnStartOver.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnStartOver.Location = New System.Drawing.Point(14, 85)
        Me.btnStartOver.Name = "btnStartOver"
        Me.btnStartOver.Size = New System.Drawing.Size(75, 23)
        Me.btnStartOver.TabIndex = 2
        Me.btnStartOver.Text = "Start Over"
        Me.btnStartOver.UseVisualStyleBackColor = False
        '
        'picbx_Preview
        '
        Me.picbx_Preview.Location = New System.Drawing.Point(933, 30)
        Me.picbx_Preview.Name = "picbx_Preview"
        Me.picbx_Preview.Size = New System.Drawing.Size(21, 22)
        Me.picbx_Preview.TabIndex = 1
        Me.picbx_Preview.TabStop = False
        Me.picbx_Preview.Visible = False
        '
        'GrpBx_2
        '
        Me.GrpBx_2.Controls.Add(Me.btn_OpenTransformation)
        Me.GrpBx_2.Controls.Add(Me.btn_SaveTransformation)
        Me.GrpBx_2.Controls.Add(Me.lbl_Status)
        Me.GrpBx_2.Controls.Add(Me.lbl_1Done)
        Me.GrpBx_2.Controls.Add(Me.lbl_1Count)
        Me.GrpBx_2.Controls.Add(Me.chkbx_transformation)
        Me.GrpBx_2.Controls.Add(Me.help3)
        Me.GrpBx_2.Controls.Add(Me.Help2)
        Me.GrpBx_2.Controls.Add(Me.help1)
        Me.GrpBx_2.Controls.Add(Me.lbl_1Progress)
        Me.GrpBx_2.Controls.Add(Me.btn_Preview)
        Me.GrpBx_2.Controls.Add(Me.lbl_1ViewType)
        Me.GrpBx_2.Controls.Add(Me.cmb_1ViewType)
        Me.GrpBx_2.Controls.Add(Me.Label3)
        Me.GrpBx_2.Controls.Add(Me.lbl_5Progress)
        Me.GrpBx_2.Controls.Add(Me.ProgressBar_1)
        Me.GrpBx_2.Controls.Add(Me.ProgressBar_5)
        Me.GrpBx_2.Controls.Add(Me.lbl_2YourSettings)
        Me.GrpBx_2.Controls.Add(Me.btn_5Start)
        Me.GrpBx_2.Controls.Add(Me.grpbx_4OutputOptions)
        Me.GrpBx_2.Controls.Add(Me.chkbx_4Overwrite)
        Me.GrpBx_2.Controls.Add(Me.chk_1subfolder)
        Me.GrpBx_2.Controls.Add(Me.lbl_4Header)
        Me.GrpBx_2.Controls.Add(Me.btn_3ClearAll)
        Me.GrpBx_2.Controls.Add(Me.btn_3ClearSelected)
        Me.GrpBx_2.Controls.Add(Me.btn_3All)
        Me.GrpBx_2.Controls.Add(Me.btn_3Selected)
        Me.GrpBx_2.Controls.Add(Me.btn_2AddAnotherFolder)
        Me.GrpBx_2.Controls.Add(Me.tabcontrol_3Options)
        Me.GrpBx_2.Controls.Add(Me.lbl_3Header)
        Me.GrpBx_2.Controls.Add(Me.tabcontrol_2Files)
        Me.GrpBx_2.Controls.Add(Me.btn_2Add)
        Me.GrpBx_2.Controls.Add(Me.btn_2Remove)
        Me.GrpBx_2.Location = New System.Drawing.Point(3, 15)
        Me.GrpBx_2.Name = "GrpBx_2"
        Me.GrpBx_2.Size = New System.Drawing.Size(989, 445)
        Me.GrpBx_2.TabIndex = 4
        Me.GrpBx_2.TabStop = False
        Me.GrpBx_2.Text = "1. Import your BulkPicMe images"
        '
        'btn_OpenTransformation
        '
        Me.btn_OpenTransformation.BackgroundImage = CType(resources.GetObject("btn_OpenTransformation.BackgroundImage"), System.Drawing.Image)
        Me.btn_OpenTransformation.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_OpenTransformation.Location = New System.Drawing.Point(317, 408)
        Me.btn_OpenTransformation.Name = "btn_OpenTransformation"
        Me.btn_OpenTransformation.Size = New System.Drawing.Size(30, 31)
        Me.btn_OpenTransformation.TabIndex = 49
        Me.ToolTip_BulkPicMe.SetToolTip(Me.btn_OpenTransformation, "Open saved favourite transformation options")
        Me.btn_OpenTransformation.UseVisualStyleBackColor = True
        '
        'btn_SaveTransformation
        '
        Me.btn_SaveTransformation.BackgroundImage = CType(resources.GetObject("btn_SaveTransformation.BackgroundImage"), System.Drawing.Image)
        Me.btn_SaveTransformation.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_SaveTransformation.Location = New System.Drawing.Point(281, 408)
        Me.btn_SaveTransformation.Name = "btn_SaveTransformation"
        Me.btn_SaveTransformation.Size = New System.Drawing.Size(30, 31)
        Me.btn_SaveTransformation.TabIndex = 48
        Me.ToolTip_BulkPicMe.SetToolTip(Me.btn_SaveTransformation, "Save current transformation options as a favourite")
        Me.btn_SaveTransformation.UseVisualStyleBackColor = True
        '
        'lbl_Status
        '
        Me.lbl_Status.AutoSize = True
        Me.lbl_Status.Location = New System.Drawing.Point(551, 15)
        Me.lbl_Status.Name = "lbl_Status"
        Me.lbl_Status.Size = New System.Drawing.Size(37, 13)
        Me.lbl_Status.TabIndex = 47
        Me.lbl_Status.Text = "Status"
        Me.lbl_Status.Visible = False
        '
        'chkbx_transformation
        '
        Me.chkbx_transformation.AutoSize = True
        Me.chkbx_transformation.Location = New System.Drawing.Point(300, 248)
        Me.chkbx_transformation.Name = "chkbx_transformation"
        Me.chkbx_transformation.Size = New System.Drawing.Size(126, 17)
        Me.chkbx_transformation.TabIndex = 46
        Me.chkbx_transformation.Text = "Check transformation"
        Me.chkbx_transformation.UseVisualStyleBackColor = True
        Me.chkbx_transformation.Visible = False
        '
        'help3
        '
        Me.help3.AutoSize = True
        Me.help3.BackColor = System.Drawing.Color.Gold
        Me.help3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.help3.Font = New System.Drawing.Font("Garamond", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.help3.ForeColor = System.Drawing.Color.Red
        Me.help3.Location = New System.Drawing.Point(646, 237)
        Me.help3.Name = "help3"
        Me.help3.Size = New System.Drawing.Size(26, 32)
        Me.help3.TabIndex = 45
        Me.help3.Text = "?"
        Me.ToolTip_BulkPicMe.SetToolTip(Me.help3, "Help with step 3")
        '
        'Help2
        '
        Me.Help2.AutoSize = True
        Me.Help2.BackColor = System.Drawing.Color.Gold
        Me.Help2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Help2.Font = New System.Drawing.Font("Garamond", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Help2.ForeColor = System.Drawing.Color.Red
        Me.Help2.Location = New System.Drawing.Point(248, 237)
        Me.Help2.Name = "Help2"
        Me.Help2.Size = New System.Drawing.Size(26, 32)
        Me.Help2.TabIndex = 44
        Me.Help2.Text = "?"
        Me.ToolTip_BulkPicMe.SetToolTip(Me.Help2, "Help with step 2")
        '
        'help1
        '
        Me.help1.AutoSize = True
        Me.help1.BackColor = System.Drawing.Color.Gold
        Me.help1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.help1.Font = New System.Drawing.Font("Garamond", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.help1.ForeColor = System.Drawing.Color.Red
        Me.help1.Location = New System.Drawing.Point(169, 0)
        Me.help1.Name = "help1"
        Me.help1.Size = New System.Drawing.Size(26, 32)
        Me.help1.TabIndex = 40
        Me.help1.Text = "?"
        Me.ToolTip_BulkPicMe.SetToolTip(Me.help1, "Help with step 1")
        '
        'btn_Preview
        '
        Me.btn_Preview.BackgroundImage = CType(resources.GetObject("btn_Preview.BackgroundImage"), System.Drawing.Image)
        Me.btn_Preview.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_Preview.Location = New System.Drawing.Point(955, 182)
        Me.btn_Preview.Name = "btn_Preview"
        Me.btn_Preview.Size = New System.Drawing.Size(30, 31)
        Me.btn_Preview.TabIndex = 43
        Me.ToolTip_BulkPicMe.SetToolTip(Me.btn_Preview, "Preview selected BulkPicMe file with transformation")
        Me.btn_Preview.UseVisualStyleBackColor = True
        '
        'lbl_1ViewType
        '
        Me.lbl_1ViewType.AutoSize = True
        Me.lbl_1ViewType.Location = New System.Drawing.Point(702, 30)
        Me.lbl_1ViewType.Name = "lbl_1ViewType"
        Me.lbl_1ViewType.Size = New System.Drawing.Size(57, 13)
        Me.lbl_1ViewType.TabIndex = 42
        Me.lbl_1ViewType.Text = "View Type"
        '
        'cmb_1ViewType
        '
        Me.cmb_1ViewType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_1ViewType.FormattingEnabled = True
        Me.cmb_1ViewType.Items.AddRange(New Object() {"Details", "Details with thumbnails (48x48)", "Details with thumbnails (64x64)", "Details with thumbnails (96x96)"})
        Me.cmb_1ViewType.Location = New System.Drawing.Point(760, 29)
        Me.cmb_1ViewType.Name = "cmb_1ViewType"
        Me.cmb_1ViewType.Size = New System.Drawing.Size(195, 21)
        Me.cmb_1ViewType.TabIndex = 41
        Me.ToolTip_BulkPicMe.SetToolTip(Me.cmb_1ViewType, "Select view type")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(493, 291)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(25, 13)
        Me.Label3.TabIndex = 40
        Me.Label3.Text = "OR"
        '
        'lbl_5Progress
        '
        Me.lbl_5Progress.AutoSize = True
        Me.lbl_5Progress.Location = New System.Drawing.Point(653, 397)
        Me.lbl_5Progress.Name = "lbl_5Progress"
        Me.lbl_5Progress.Size = New System.Drawing.Size(36, 13)
        Me.lbl_5Progress.TabIndex = 35
        Me.lbl_5Progress.Text = "X of X"
        Me.lbl_5Progress.Visible = False
        '
        'ProgressBar_5
        '
        Me.ProgressBar_5.Location = New System.Drawing.Point(652, 410)
        Me.ProgressBar_5.Name = "ProgressBar_5"
        Me.ProgressBar_5.Size = New System.Drawing.Size(315, 23)
        Me.ProgressBar_5.TabIndex = 34
        Me.ProgressBar_5.Visible = False
        '
        'lbl_2YourSettings
        '
        Me.lbl_2YourSettings.AutoSize = True
        Me.lbl_2YourSettings.Location = New System.Drawing.Point(592, 49)
        Me.lbl_2YourSettings.Name = "lbl_2YourSettings"
        Me.lbl_2YourSettings.Size = New System.Drawing.Size(353, 13)
        Me.lbl_2YourSettings.TabIndex = 33
        Me.lbl_2YourSettings.Text = "Your settings--------------------------------------------------------------------------------------------->"
        '
        'btn_5Start
        '
        Me.btn_5Start.BackColor = System.Drawing.Color.Gold
        Me.btn_5Start.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_5Start.ForeColor = System.Drawing.Color.Red
        Me.btn_5Start.Location = New System.Drawing.Point(441, 397)
        Me.btn_5Start.Name = "btn_5Start"
        Me.btn_5Start.Size = New System.Drawing.Size(150, 38)
        Me.btn_5Start.TabIndex = 32
        Me.btn_5Start.Text = "4. Start BulkPicMe!"
        Me.btn_5Start.UseVisualStyleBackColor = False
        '
        'grpbx_4OutputOptions
        '
        Me.grpbx_4OutputOptions.Controls.Add(Me.chkbx_4KeepExistingFolder)
        Me.grpbx_4OutputOptions.Controls.Add(Me.txt_4OutputFolder)
        Me.grpbx_4OutputOptions.Controls.Add(Me.btn_4Browse)
        Me.grpbx_4OutputOptions.Controls.Add(Me.txt_4OutputFilename)
        Me.grpbx_4OutputOptions.Controls.Add(Me.lbl_4BulkPicMeOutputFolder)
        Me.grpbx_4OutputOptions.Controls.Add(Me.chkbx_4KeepExistingFilename)
        Me.grpbx_4OutputOptions.Controls.Add(Me.Label1)
        Me.grpbx_4OutputOptions.Location = New System.Drawing.Point(441, 299)
        Me.grpbx_4OutputOptions.Name = "grpbx_4OutputOptions"
        Me.grpbx_4OutputOptions.Size = New System.Drawing.Size(532, 93)
        Me.grpbx_4OutputOptions.TabIndex = 28
        Me.grpbx_4OutputOptions.TabStop = False
        '
        'chkbx_4KeepExistingFolder
        '
        Me.chkbx_4KeepExistingFolder.AutoSize = True
        Me.chkbx_4KeepExistingFolder.Checked = True
        Me.chkbx_4KeepExistingFolder.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkbx_4KeepExistingFolder.Location = New System.Drawing.Point(101, 19)
        Me.chkbx_4KeepExistingFolder.Name = "chkbx_4KeepExistingFolder"
        Me.chkbx_4KeepExistingFolder.Size = New System.Drawing.Size(89, 17)
        Me.chkbx_4KeepExistingFolder.TabIndex = 26
        Me.chkbx_4KeepExistingFolder.Text = "Keep existing"
        Me.ToolTip_BulkPicMe.SetToolTip(Me.chkbx_4KeepExistingFolder, "Tick to export files to the same folder they came from. Untick to choose a new folder to export to.")
        Me.chkbx_4KeepExistingFolder.UseVisualStyleBackColor = True
        '
        'txt_4OutputFolder
        '
        Me.txt_4OutputFolder.Enabled = False
        Me.txt_4OutputFolder.Location = New System.Drawing.Point(196, 19)
        Me.txt_4OutputFolder.Name = "txt_4OutputFolder"
        Me.txt_4OutputFolder.Size = New System.Drawing.Size(249, 20)
        Me.txt_4OutputFolder.TabIndex = 20
        '
        'btn_4Browse
        '
        Me.btn_4Browse.Enabled = False
        Me.btn_4Browse.Location = New System.Drawing.Point(451, 19)
        Me.btn_4Browse.Name = "btn_4Browse"
        Me.btn_4Browse.Size = New System.Drawing.Size(75, 23)
        Me.btn_4Browse.TabIndex = 21
        Me.btn_4Browse.Text = "Browse"
        Me.btn_4Browse.UseVisualStyleBackColor = True
        '
        'txt_4OutputFilename
        '
        Me.txt_4OutputFilename.Enabled = False
        Me.txt_4OutputFilename.Location = New System.Drawing.Point(196, 54)
        Me.txt_4OutputFilename.Name = "txt_4OutputFilename"
        Me.txt_4OutputFilename.Size = New System.Drawing.Size(249, 20)
        Me.txt_4OutputFilename.TabIndex = 25
        '
        'lbl_4BulkPicMeOutputFolder
        '
        Me.lbl_4BulkPicMeOutputFolder.AutoSize = True
        Me.lbl_4BulkPicMeOutputFolder.Location = New System.Drawing.Point(3, 19)
        Me.lbl_4BulkPicMeOutputFolder.Name = "lbl_4BulkPicMeOutputFolder"
        Me.lbl_4BulkPicMeOutputFolder.Size = New System.Drawing.Size(91, 26)
        Me.lbl_4BulkPicMeOutputFolder.TabIndex = 22
        Me.lbl_4BulkPicMeOutputFolder.Text = "BulkPicMe output" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "folder:"
        '
        'chkbx_4KeepExistingFilename
        '
        Me.chkbx_4KeepExistingFilename.AutoSize = True
        Me.chkbx_4KeepExistingFilename.Checked = True
        Me.chkbx_4KeepExistingFilename.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkbx_4KeepExistingFilename.Location = New System.Drawing.Point(101, 54)
        Me.chkbx_4KeepExistingFilename.Name = "chkbx_4KeepExistingFilename"
        Me.chkbx_4KeepExistingFilename.Size = New System.Drawing.Size(89, 17)
        Me.chkbx_4KeepExistingFilename.TabIndex = 24
        Me.chkbx_4KeepExistingFilename.Text = "Keep existing"
        Me.ToolTip_BulkPicMe.SetToolTip(Me.chkbx_4KeepExistingFilename, "Tick to keep existing filenames (new files will have '_BulkPicMe' after existing filename). Untick to rename all files to your specification with sequential numbering.")
        Me.chkbx_4KeepExistingFilename.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 54)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(91, 26)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "BulkPicMe output" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "filename:"
        '
        'chkbx_4Overwrite
        '
        Me.chkbx_4Overwrite.AutoSize = True
        Me.chkbx_4Overwrite.Location = New System.Drawing.Point(441, 271)
        Me.chkbx_4Overwrite.Name = "chkbx_4Overwrite"
        Me.chkbx_4Overwrite.Size = New System.Drawing.Size(130, 17)
        Me.chkbx_4Overwrite.TabIndex = 27
        Me.chkbx_4Overwrite.Text = "Overwrite existing files"
        Me.ToolTip_BulkPicMe.SetToolTip(Me.chkbx_4Overwrite, "Check to overwrite existing files (old files will be sent to the recycling bin)")
        Me.chkbx_4Overwrite.UseVisualStyleBackColor = True
        '
        'lbl_4Header
        '
        Me.lbl_4Header.AutoSize = True
        Me.lbl_4Header.Location = New System.Drawing.Point(438, 245)
        Me.lbl_4Header.Name = "lbl_4Header"
        Me.lbl_4Header.Size = New System.Drawing.Size(202, 13)
        Me.lbl_4Header.TabIndex = 17
        Me.lbl_4Header.Text = "3. Choose your BulkPicMe output options"
        '
        'btn_3ClearAll
        '
        Me.btn_3ClearAll.Location = New System.Drawing.Point(362, 353)
        Me.btn_3ClearAll.Name = "btn_3ClearAll"
        Me.btn_3ClearAll.Size = New System.Drawing.Size(76, 39)
        Me.btn_3ClearAll.TabIndex = 16
        Me.btn_3ClearAll.Text = "Clear all"
        Me.ToolTip_BulkPicMe.SetToolTip(Me.btn_3ClearAll, "Clear selected transformation option to all BulkPicMe pics in list eg. clear resize transformation options of all BulkPicMe pics")
        Me.btn_3ClearAll.UseVisualStyleBackColor = True
        '
        'btn_3ClearSelected
        '
        Me.btn_3ClearSelected.Location = New System.Drawing.Point(280, 353)
        Me.btn_3ClearSelected.Name = "btn_3ClearSelected"
        Me.btn_3ClearSelected.Size = New System.Drawing.Size(76, 39)
        Me.btn_3ClearSelected.TabIndex = 15
        Me.btn_3ClearSelected.Text = "Clear selected"
        Me.ToolTip_BulkPicMe.SetToolTip(Me.btn_3ClearSelected, "Clear selected transformation option to selected BulkPicMe pics in list eg. clear resize transformation options of selected BulkPicMe pics")
        Me.btn_3ClearSelected.UseVisualStyleBackColor = True
        '
        'btn_3All
        '
        Me.btn_3All.Location = New System.Drawing.Point(362, 303)
        Me.btn_3All.Name = "btn_3All"
        Me.btn_3All.Size = New System.Drawing.Size(76, 39)
        Me.btn_3All.TabIndex = 12
        Me.btn_3All.Text = "Apply to all"
        Me.ToolTip_BulkPicMe.SetToolTip(Me.btn_3All, "Apply selected transformation option to all BulkPicMe pics in list eg. apply resize options to all BulkPicMe pics")
        Me.btn_3All.UseVisualStyleBackColor = True
        '
        'btn_3Selected
        '
        Me.btn_3Selected.Location = New System.Drawing.Point(280, 303)
        Me.btn_3Selected.Name = "btn_3Selected"
        Me.btn_3Selected.Size = New System.Drawing.Size(76, 39)
        Me.btn_3Selected.TabIndex = 11
        Me.btn_3Selected.Text = "Apply to selected"
        Me.ToolTip_BulkPicMe.SetToolTip(Me.btn_3Selected, "Apply selected transformation option to selected BulkPicMe pics in list eg. apply resize options to selected BulkPicMe pics")
        Me.btn_3Selected.UseVisualStyleBackColor = True
        '
        'btn_2AddAnotherFolder
        '
        Me.btn_2AddAnotherFolder.BackgroundImage = My.Resources.addfolder
        Me.btn_2AddAnotherFolder.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_2AddAnotherFolder.Location = New System.Drawing.Point(955, 71)
        Me.btn_2AddAnotherFolder.Name = "btn_2AddAnotherFolder"
        Me.btn_2AddAnotherFolder.Size = New System.Drawing.Size(30, 31)
        Me.btn_2AddAnotherFolder.TabIndex = 9
        Me.ToolTip_BulkPicMe.SetToolTip(Me.btn_2AddAnotherFolder, "Add BulkPicMe Folder")
        Me.btn_2AddAnotherFolder.UseVisualStyleBackColor = True
        '
        'tabcontrol_3Options
        '
        Me.tabcontrol_3Options.Controls.Add(Me.tbpg_3Resize)
        Me.tabcontrol_3Options.Controls.Add(Me.tbpg_3Rotation)
        Me.tabcontrol_3Options.Controls.Add(Me.tbpg_3Flip)
        Me.tabcontrol_3Options.Controls.Add(Me.tbpg_5Colour)
        Me.tabcontrol_3Options.Controls.Add(Me.tbpg_4OutputType)
        Me.tabcontrol_3Options.Location = New System.Drawing.Point(6, 281)
        Me.tabcontrol_3Options.Name = "tabcontrol_3Options"
        Me.tabcontrol_3Options.SelectedIndex = 0
        Me.tabcontrol_3Options.Size = New System.Drawing.Size(268, 158)
        Me.tabcontrol_3Options.TabIndex = 7
        '
        'tbpg_3Resize
        '
        Me.tbpg_3Resize.Controls.Add(Me.cmb_3ResizeType)
        Me.tbpg_3Resize.Controls.Add(Me.lbl_3WidthResize)
        Me.tbpg_3Resize.Controls.Add(Me.lbl_3HeightResize)
        Me.tbpg_3Resize.Controls.Add(Me.txt_3WidthResize)
        Me.tbpg_3Resize.Controls.Add(Me.txt_3HeightResize)
        Me.tbpg_3Resize.Location = New System.Drawing.Point(4, 22)
        Me.tbpg_3Resize.Name = "tbpg_3Resize"
        Me.tbpg_3Resize.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpg_3Resize.Size = New System.Drawing.Size(260, 132)
        Me.tbpg_3Resize.TabIndex = 0
        Me.tbpg_3Resize.Text = "Resize"
        Me.tbpg_3Resize.UseVisualStyleBackColor = True
        '
        'cmb_3ResizeType
        '
        Me.cmb_3ResizeType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_3ResizeType.FormattingEnabled = True
        Me.cmb_3ResizeType.Items.AddRange(New Object() {"%", "px"})
        Me.cmb_3ResizeType.Location = New System.Drawing.Point(157, 20)
        Me.cmb_3ResizeType.Name = "cmb_3ResizeType"
        Me.cmb_3ResizeType.Size = New System.Drawing.Size(54, 21)
        Me.cmb_3ResizeType.TabIndex = 13
        Me.ToolTip_BulkPicMe.SetToolTip(Me.cmb_3ResizeType, "You may resize height based on percentage or pixels")
        '
        'lbl_3WidthResize
        '
        Me.lbl_3WidthResize.AutoSize = True
        Me.lbl_3WidthResize.Location = New System.Drawing.Point(7, 35)
        Me.lbl_3WidthResize.Name = "lbl_3WidthResize"
        Me.lbl_3WidthResize.Size = New System.Drawing.Size(35, 13)
        Me.lbl_3WidthResize.TabIndex = 10
        Me.lbl_3WidthResize.Text = "Width"
        '
        'lbl_3HeightResize
        '
        Me.lbl_3HeightResize.AutoSize = True
        Me.lbl_3HeightResize.Location = New System.Drawing.Point(7, 6)
        Me.lbl_3HeightResize.Name = "lbl_3HeightResize"
        Me.lbl_3HeightResize.Size = New System.Drawing.Size(38, 13)
        Me.lbl_3HeightResize.TabIndex = 9
        Me.lbl_3HeightResize.Text = "Height"
        '
        'txt_3WidthResize
        '
        Me.txt_3WidthResize.Location = New System.Drawing.Point(51, 32)
        Me.txt_3WidthResize.Name = "txt_3WidthResize"
        Me.txt_3WidthResize.Size = New System.Drawing.Size(100, 20)
        Me.txt_3WidthResize.TabIndex = 1
        Me.txt_3WidthResize.Text = "100"
        '
        'txt_3HeightResize
        '
        Me.txt_3HeightResize.Location = New System.Drawing.Point(51, 6)
        Me.txt_3HeightResize.Name = "txt_3HeightResize"
        Me.txt_3HeightResize.Size = New System.Drawing.Size(100, 20)
        Me.txt_3HeightResize.TabIndex = 0
        Me.txt_3HeightResize.Text = "100"
        '
        'tbpg_3Rotation
        '
        Me.tbpg_3Rotation.Controls.Add(Me.rbtn_3Other)
        Me.tbpg_3Rotation.Controls.Add(Me.txt_3Rotation)
        Me.tbpg_3Rotation.Controls.Add(Me.rbtn_3270)
        Me.tbpg_3Rotation.Controls.Add(Me.rbtn_3180)
        Me.tbpg_3Rotation.Controls.Add(Me.rbtn_390)
        Me.tbpg_3Rotation.Location = New System.Drawing.Point(4, 22)
        Me.tbpg_3Rotation.Name = "tbpg_3Rotation"
        Me.tbpg_3Rotation.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpg_3Rotation.Size = New System.Drawing.Size(260, 132)
        Me.tbpg_3Rotation.TabIndex = 1
        Me.tbpg_3Rotation.Text = "Rotation"
        Me.tbpg_3Rotation.UseVisualStyleBackColor = True
        '
        'rbtn_3Other
        '
        Me.rbtn_3Other.AutoSize = True
        Me.rbtn_3Other.Location = New System.Drawing.Point(7, 76)
        Me.rbtn_3Other.Name = "rbtn_3Other"
        Me.rbtn_3Other.Size = New System.Drawing.Size(51, 17)
        Me.rbtn_3Other.TabIndex = 4
        Me.rbtn_3Other.Text = "Other"
        Me.rbtn_3Other.UseVisualStyleBackColor = True
        '
        'txt_3Rotation
        '
        Me.txt_3Rotation.Enabled = False
        Me.txt_3Rotation.Location = New System.Drawing.Point(64, 75)
        Me.txt_3Rotation.Name = "txt_3Rotation"
        Me.txt_3Rotation.Size = New System.Drawing.Size(100, 20)
        Me.txt_3Rotation.TabIndex = 3
        '
        'rbtn_3270
        '
        Me.rbtn_3270.AutoSize = True
        Me.rbtn_3270.Location = New System.Drawing.Point(7, 53)
        Me.rbtn_3270.Name = "rbtn_3270"
        Me.rbtn_3270.Size = New System.Drawing.Size(47, 17)
        Me.rbtn_3270.TabIndex = 2
        Me.rbtn_3270.Text = "270°"
        Me.rbtn_3270.UseVisualStyleBackColor = True
        '
        'rbtn_3180
        '
        Me.rbtn_3180.AutoSize = True
        Me.rbtn_3180.Location = New System.Drawing.Point(7, 30)
        Me.rbtn_3180.Name = "rbtn_3180"
        Me.rbtn_3180.Size = New System.Drawing.Size(47, 17)
        Me.rbtn_3180.TabIndex = 1
        Me.rbtn_3180.Text = "180°"
        Me.rbtn_3180.UseVisualStyleBackColor = True
        '
        'rbtn_390
        '
        Me.rbtn_390.AutoSize = True
        Me.rbtn_390.Checked = True
        Me.rbtn_390.Location = New System.Drawing.Point(7, 7)
        Me.rbtn_390.Name = "rbtn_390"
        Me.rbtn_390.Size = New System.Drawing.Size(41, 17)
        Me.rbtn_390.TabIndex = 0
        Me.rbtn_390.TabStop = True
        Me.rbtn_390.Text = "90°"
        Me.rbtn_390.UseVisualStyleBackColor = True
        '
        'tbpg_3Flip
        '
        Me.tbpg_3Flip.Controls.Add(Me.rbtn_3FlipB)
        Me.tbpg_3Flip.Controls.Add(Me.rbtn_3FlipV)
        Me.tbpg_3Flip.Controls.Add(Me.rbtn_3FlipH)
        Me.tbpg_3Flip.Location = New System.Drawing.Point(4, 22)
        Me.tbpg_3Flip.Name = "tbpg_3Flip"
        Me.tbpg_3Flip.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpg_3Flip.Size = New System.Drawing.Size(260, 132)
        Me.tbpg_3Flip.TabIndex = 2
        Me.tbpg_3Flip.Text = "Flip"
        Me.tbpg_3Flip.UseVisualStyleBackColor = True
        '
        'rbtn_3FlipB
        '
        Me.rbtn_3FlipB.AutoSize = True
        Me.rbtn_3FlipB.Location = New System.Drawing.Point(6, 52)
        Me.rbtn_3FlipB.Name = "rbtn_3FlipB"
        Me.rbtn_3FlipB.Size = New System.Drawing.Size(47, 17)
        Me.rbtn_3FlipB.TabIndex = 2
        Me.rbtn_3FlipB.TabStop = True
        Me.rbtn_3FlipB.Text = "Both"
        Me.rbtn_3FlipB.UseVisualStyleBackColor = True
        '
        'rbtn_3FlipV
        '
        Me.rbtn_3FlipV.AutoSize = True
        Me.rbtn_3FlipV.Location = New System.Drawing.Point(6, 29)
        Me.rbtn_3FlipV.Name = "rbtn_3FlipV"
        Me.rbtn_3FlipV.Size = New System.Drawing.Size(60, 17)
        Me.rbtn_3FlipV.TabIndex = 1
        Me.rbtn_3FlipV.TabStop = True
        Me.rbtn_3FlipV.Text = "Vertical"
        Me.rbtn_3FlipV.UseVisualStyleBackColor = True
        '
        'rbtn_3FlipH
        '
        Me.rbtn_3FlipH.AutoSize = True
        Me.rbtn_3FlipH.Checked = True
        Me.rbtn_3FlipH.Location = New System.Drawing.Point(6, 6)
        Me.rbtn_3FlipH.Name = "rbtn_3FlipH"
        Me.rbtn_3FlipH.Size = New System.Drawing.Size(72, 17)
        Me.rbtn_3FlipH.TabIndex = 0
        Me.rbtn_3FlipH.TabStop = True
        Me.rbtn_3FlipH.Text = "Horizontal"
        Me.rbtn_3FlipH.UseVisualStyleBackColor = True
        '
        'tbpg_5Colour
        '
        Me.tbpg_5Colour.Controls.Add(Me.chkbx_OpenCustomColour)
        Me.tbpg_5Colour.Controls.Add(Me.Label5)
        Me.tbpg_5Colour.Controls.Add(Me.btn_LoadSample)
        Me.tbpg_5Colour.Controls.Add(Me.lbl_CustomBrightness)
        Me.tbpg_5Colour.Controls.Add(Me.lbl_brightness)
        Me.tbpg_5Colour.Controls.Add(Me.TrackBar_Brightness)
        Me.tbpg_5Colour.Controls.Add(Me.cmb3_Colour)
        Me.tbpg_5Colour.Controls.Add(Me.PictureBox_CustomSample)
        Me.tbpg_5Colour.Controls.Add(Me.PictureBox_TempSampleOriginal)
        Me.tbpg_5Colour.Controls.Add(Me.PictureBox_TempSample)
        Me.tbpg_5Colour.Controls.Add(Me.txt_CustomColour)
        Me.tbpg_5Colour.Location = New System.Drawing.Point(4, 22)
        Me.tbpg_5Colour.Name = "tbpg_5Colour"
        Me.tbpg_5Colour.Size = New System.Drawing.Size(260, 132)
        Me.tbpg_5Colour.TabIndex = 4
        Me.tbpg_5Colour.Text = "Colour"
        Me.tbpg_5Colour.UseVisualStyleBackColor = True
        '
        'chkbx_OpenCustomColour
        '
        Me.chkbx_OpenCustomColour.AutoSize = True
        Me.chkbx_OpenCustomColour.Checked = True
        Me.chkbx_OpenCustomColour.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkbx_OpenCustomColour.Location = New System.Drawing.Point(94, 106)
        Me.chkbx_OpenCustomColour.Name = "chkbx_OpenCustomColour"
        Me.chkbx_OpenCustomColour.Size = New System.Drawing.Size(127, 17)
        Me.chkbx_OpenCustomColour.TabIndex = 35
        Me.chkbx_OpenCustomColour.Text = "Open custom colour?"
        Me.chkbx_OpenCustomColour.UseVisualStyleBackColor = True
        Me.chkbx_OpenCustomColour.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(4, 6)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(76, 13)
        Me.Label5.TabIndex = 33
        Me.Label5.Text = "Convert colour"
        '
        'btn_LoadSample
        '
        Me.btn_LoadSample.Location = New System.Drawing.Point(185, 109)
        Me.btn_LoadSample.Name = "btn_LoadSample"
        Me.btn_LoadSample.Size = New System.Drawing.Size(75, 23)
        Me.btn_LoadSample.TabIndex = 31
        Me.btn_LoadSample.Text = "Load"
        Me.ToolTip_BulkPicMe.SetToolTip(Me.btn_LoadSample, "Load selected BulkPicMe image above as sample image")
        Me.btn_LoadSample.UseVisualStyleBackColor = True
        Me.btn_LoadSample.Visible = False
        '
        'lbl_CustomBrightness
        '
        Me.lbl_CustomBrightness.AutoSize = True
        Me.lbl_CustomBrightness.Location = New System.Drawing.Point(3, 45)
        Me.lbl_CustomBrightness.Name = "lbl_CustomBrightness"
        Me.lbl_CustomBrightness.Size = New System.Drawing.Size(93, 13)
        Me.lbl_CustomBrightness.TabIndex = 4
        Me.lbl_CustomBrightness.Text = "Custom brightness"
        Me.lbl_CustomBrightness.Visible = False
        '
        'lbl_brightness
        '
        Me.lbl_brightness.AutoSize = True
        Me.lbl_brightness.Location = New System.Drawing.Point(156, 66)
        Me.lbl_brightness.Name = "lbl_brightness"
        Me.lbl_brightness.Size = New System.Drawing.Size(27, 13)
        Me.lbl_brightness.TabIndex = 3
        Me.lbl_brightness.Text = "50%"
        Me.lbl_brightness.Visible = False
        '
        'TrackBar_Brightness
        '
        Me.TrackBar_Brightness.Location = New System.Drawing.Point(2, 61)
        Me.TrackBar_Brightness.Maximum = 100
        Me.TrackBar_Brightness.Name = "TrackBar_Brightness"
        Me.TrackBar_Brightness.Size = New System.Drawing.Size(157, 42)
        Me.TrackBar_Brightness.TabIndex = 2
        Me.TrackBar_Brightness.TickFrequency = 10
        Me.ToolTip_BulkPicMe.SetToolTip(Me.TrackBar_Brightness, "Custom brightness of output BulkPicMe image. 50% is standard, to lighten use more than 50%, to darken use less than 50%")
        Me.TrackBar_Brightness.Value = 50
        Me.TrackBar_Brightness.Visible = False
        '
        'cmb3_Colour
        '
        Me.cmb3_Colour.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb3_Colour.FormattingEnabled = True
        Me.cmb3_Colour.Items.AddRange(New Object() {"Grayscale", "Negative", "Black & white", "Sepia", "Standard", "Custom"})
        Me.cmb3_Colour.Location = New System.Drawing.Point(85, 3)
        Me.cmb3_Colour.Name = "cmb3_Colour"
        Me.cmb3_Colour.Size = New System.Drawing.Size(172, 21)
        Me.cmb3_Colour.TabIndex = 1
        Me.ToolTip_BulkPicMe.SetToolTip(Me.cmb3_Colour, "Use this to change image colours. If you want to change image brightness but not convert colour then select 'Standard'")
        '
        'PictureBox_CustomSample
        '
        Me.PictureBox_CustomSample.Image = CType(resources.GetObject("PictureBox_CustomSample.Image"), System.Drawing.Image)
        Me.PictureBox_CustomSample.Location = New System.Drawing.Point(195, 39)
        Me.PictureBox_CustomSample.Name = "PictureBox_CustomSample"
        Me.PictureBox_CustomSample.Size = New System.Drawing.Size(64, 64)
        Me.PictureBox_CustomSample.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox_CustomSample.TabIndex = 29
        Me.PictureBox_CustomSample.TabStop = False
        Me.PictureBox_CustomSample.Visible = False
        '
        'PictureBox_TempSampleOriginal
        '
        Me.PictureBox_TempSampleOriginal.Image = CType(resources.GetObject("PictureBox_TempSampleOriginal.Image"), System.Drawing.Image)
        Me.PictureBox_TempSampleOriginal.Location = New System.Drawing.Point(195, 39)
        Me.PictureBox_TempSampleOriginal.Name = "PictureBox_TempSampleOriginal"
        Me.PictureBox_TempSampleOriginal.Size = New System.Drawing.Size(64, 64)
        Me.PictureBox_TempSampleOriginal.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox_TempSampleOriginal.TabIndex = 32
        Me.PictureBox_TempSampleOriginal.TabStop = False
        Me.PictureBox_TempSampleOriginal.Visible = False
        '
        'PictureBox_TempSample
        '
        Me.PictureBox_TempSample.Image = CType(resources.GetObject("PictureBox_TempSample.Image"), System.Drawing.Image)
        Me.PictureBox_TempSample.Location = New System.Drawing.Point(195, 39)
        Me.PictureBox_TempSample.Name = "PictureBox_TempSample"
        Me.PictureBox_TempSample.Size = New System.Drawing.Size(64, 64)
        Me.PictureBox_TempSample.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox_TempSample.TabIndex = 30
        Me.PictureBox_TempSample.TabStop = False
        Me.PictureBox_TempSample.Visible = False
        '
        'txt_CustomColour
        '
        Me.txt_CustomColour.Enabled = False
        Me.txt_CustomColour.Location = New System.Drawing.Point(4, 39)
        Me.txt_CustomColour.Multiline = True
        Me.txt_CustomColour.Name = "txt_CustomColour"
        Me.txt_CustomColour.Size = New System.Drawing.Size(255, 90)
        Me.txt_CustomColour.TabIndex = 34
        Me.txt_CustomColour.Text = "1, 0, 0, 0, 0," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "0, 1, 0, 0, 0," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "0, 0, 1, 0, 0," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "0, 0, 0, 1, 0," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "0, 0, 0, 0, 1,"
        Me.txt_CustomColour.Visible = False
        '
        'tbpg_4OutputType
        '
        Me.tbpg_4OutputType.Controls.Add(Me.Label6)
        Me.tbpg_4OutputType.Controls.Add(Me.lbl_Quality)
        Me.tbpg_4OutputType.Controls.Add(Me.lblcq)
        Me.tbpg_4OutputType.Controls.Add(Me.TrackBar_CustomQuality)
        Me.tbpg_4OutputType.Controls.Add(Me.cmb_3OutputType)
        Me.tbpg_4OutputType.Location = New System.Drawing.Point(4, 22)
        Me.tbpg_4OutputType.Name = "tbpg_4OutputType"
        Me.tbpg_4OutputType.Size = New System.Drawing.Size(260, 132)
        Me.tbpg_4OutputType.TabIndex = 3
        Me.tbpg_4OutputType.Text = "Output type"
        Me.tbpg_4OutputType.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(4, 6)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(77, 13)
        Me.Label6.TabIndex = 34
        Me.Label6.Text = "Convert output"
        '
        'lbl_Quality
        '
        Me.lbl_Quality.AutoSize = True
        Me.lbl_Quality.Location = New System.Drawing.Point(171, 50)
        Me.lbl_Quality.Name = "lbl_Quality"
        Me.lbl_Quality.Size = New System.Drawing.Size(33, 13)
        Me.lbl_Quality.TabIndex = 7
        Me.lbl_Quality.Text = "100%"
        '
        'lblcq
        '
        Me.lblcq.AutoSize = True
        Me.lblcq.Location = New System.Drawing.Point(4, 31)
        Me.lblcq.Name = "lblcq"
        Me.lblcq.Size = New System.Drawing.Size(39, 13)
        Me.lblcq.TabIndex = 6
        Me.lblcq.Text = "Quality"
        '
        'TrackBar_CustomQuality
        '
        Me.TrackBar_CustomQuality.Location = New System.Drawing.Point(3, 47)
        Me.TrackBar_CustomQuality.Maximum = 100
        Me.TrackBar_CustomQuality.Name = "TrackBar_CustomQuality"
        Me.TrackBar_CustomQuality.Size = New System.Drawing.Size(172, 42)
        Me.TrackBar_CustomQuality.TabIndex = 5
        Me.TrackBar_CustomQuality.TickFrequency = 10
        Me.ToolTip_BulkPicMe.SetToolTip(Me.TrackBar_CustomQuality, "Output quality of BulkPicMe image. 100% is standard but if you want to reduce quality then use the slider.")
        Me.TrackBar_CustomQuality.Value = 100
        '
        'cmb_3OutputType
        '
        Me.cmb_3OutputType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_3OutputType.FormattingEnabled = True
        Me.cmb_3OutputType.Items.AddRange(New Object() {"bmp", "emf", "exif", "gif", "ico", "jpeg", "png", "tiff", "wmf", "Keep existing"})
        Me.cmb_3OutputType.Location = New System.Drawing.Point(85, 3)
        Me.cmb_3OutputType.Name = "cmb_3OutputType"
        Me.cmb_3OutputType.Size = New System.Drawing.Size(172, 21)
        Me.cmb_3OutputType.TabIndex = 0
        Me.ToolTip_BulkPicMe.SetToolTip(Me.cmb_3OutputType, "Use this to convert to other image types. If you want to reduce quality of BulkPicMe image but don't want to convert to another image type then select 'Keep existing'")
        '
        'lbl_3Header
        '
        Me.lbl_3Header.AutoSize = True
        Me.lbl_3Header.Location = New System.Drawing.Point(7, 245)
        Me.lbl_3Header.Name = "lbl_3Header"
        Me.lbl_3Header.Size = New System.Drawing.Size(238, 13)
        Me.lbl_3Header.TabIndex = 6
        Me.lbl_3Header.Text = "2. Choose your BulkPicMe transformation options"
        '
        'tabcontrol_2Files
        '
        Me.tabcontrol_2Files.Controls.Add(Me.tbpg_1BulkPicMe)
        Me.tabcontrol_2Files.Controls.Add(Me.tbpg_2Errors)
        Me.tabcontrol_2Files.Location = New System.Drawing.Point(6, 49)
        Me.tabcontrol_2Files.Name = "tabcontrol_2Files"
        Me.tabcontrol_2Files.SelectedIndex = 0
        Me.tabcontrol_2Files.Size = New System.Drawing.Size(948, 179)
        Me.tabcontrol_2Files.TabIndex = 5
        '
        'tbpg_1BulkPicMe
        '
        Me.tbpg_1BulkPicMe.Controls.Add(Me.lstvw_ImageFiles)
        Me.tbpg_1BulkPicMe.Location = New System.Drawing.Point(4, 22)
        Me.tbpg_1BulkPicMe.Name = "tbpg_1BulkPicMe"
        Me.tbpg_1BulkPicMe.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpg_1BulkPicMe.Size = New System.Drawing.Size(940, 153)
        Me.tbpg_1BulkPicMe.TabIndex = 0
        Me.tbpg_1BulkPicMe.Text = "BulkPicMe Pics (0)"
        Me.tbpg_1BulkPicMe.UseVisualStyleBackColor = True
        '
        'lstvw_ImageFiles
        '
        Me.lstvw_ImageFiles.AllowDrop = True
        Me.lstvw_ImageFiles.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1_Folder, Me.ColumnHeader2_File, Me.ColumnHeader3_Extention, Me.ColumnHeader4_Height, Me.ColumnHeader5_Width, Me.ColumnHeader6_Heightx, Me.ColumnHeader7_Widthx, Me.ColumnHeader8_Rotation, Me.ColumnHeader9_Flip, Me.ColumnHeader10_Colour, Me.ColumnHeader10_OutputType})
        Me.lstvw_ImageFiles.FullRowSelect = True
        Me.lstvw_ImageFiles.HideSelection = False
        Me.lstvw_ImageFiles.Location = New System.Drawing.Point(0, 0)
        Me.lstvw_ImageFiles.Name = "lstvw_ImageFiles"
        Me.lstvw_ImageFiles.ShowItemToolTips = True
        Me.lstvw_ImageFiles.Size = New System.Drawing.Size(939, 150)
        Me.lstvw_ImageFiles.TabIndex = 1
        Me.ToolTip_BulkPicMe.SetToolTip(Me.lstvw_ImageFiles, "Tip: select multiple BulkPicMe pics by holding shift or ctrl")
        Me.lstvw_ImageFiles.UseCompatibleStateImageBehavior = False
        Me.lstvw_ImageFiles.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1_Folder
        '
        Me.ColumnHeader1_Folder.Text = "Folder"
        Me.ColumnHeader1_Folder.Width = 250
        '
        'ColumnHeader2_File
        '
        Me.ColumnHeader2_File.Text = "Filename"
        Me.ColumnHeader2_File.Width = 100
        '
        'ColumnHeader3_Extention
        '
        Me.ColumnHeader3_Extention.Text = "Ext."
        Me.ColumnHeader3_Extention.Width = 50
        '
        'ColumnHeader4_Height
        '
        Me.ColumnHeader4_Height.Text = "Current Height"
        Me.ColumnHeader4_Height.Width = 90
        '
        'ColumnHeader5_Width
        '
        Me.ColumnHeader5_Width.Text = "Current Width"
        Me.ColumnHeader5_Width.Width = 90
        '
        'ColumnHeader6_Heightx
        '
        Me.ColumnHeader6_Heightx.Text = "Height"
        Me.ColumnHeader6_Heightx.Width = 50
        '
        'ColumnHeader7_Widthx
        '
        Me.ColumnHeader7_Widthx.Text = "Width"
        Me.ColumnHeader7_Widthx.Width = 50
        '
        'ColumnHeader8_Rotation
        '
        Me.ColumnHeader8_Rotation.Text = "Rotation"
        '
        'ColumnHeader9_Flip
        '
        Me.ColumnHeader9_Flip.Text = "Flip"
        '
        'ColumnHeader10_Colour
        '
        Me.ColumnHeader10_Colour.Text = "Colour"
        '
        'ColumnHeader10_OutputType
        '
        Me.ColumnHeader10_OutputType.Text = "Output type"
        '
        'tbpg_2Errors
        '
        Me.tbpg_2Errors.Controls.Add(Me.lstbx_2Errors)
        Me.tbpg_2Errors.Location = New System.Drawing.Point(4, 22)
        Me.tbpg_2Errors.Name = "tbpg_2Errors"
        Me.tbpg_2Errors.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpg_2Errors.Size = New System.Drawing.Size(940, 153)
        Me.tbpg_2Errors.TabIndex = 1
        Me.tbpg_2Errors.Text = "Errors (0)"
        Me.tbpg_2Errors.UseVisualStyleBackColor = True
        '
        'lstbx_2Errors
        '
        Me.lstbx_2Errors.FormattingEnabled = True
        Me.lstbx_2Errors.Location = New System.Drawing.Point(3, 0)
        Me.lstbx_2Errors.Name = "lstbx_2Errors"
        Me.lstbx_2Errors.Size = New System.Drawing.Size(875, 134)
        Me.lstbx_2Errors.TabIndex = 4
        '
        'btn_2Add
        '
        Me.btn_2Add.BackgroundImage = My.Resources.addfile
        Me.btn_2Add.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_2Add.Location = New System.Drawing.Point(955, 108)
        Me.btn_2Add.Name = "btn_2Add"
        Me.btn_2Add.Size = New System.Drawing.Size(30, 31)
        Me.btn_2Add.TabIndex = 3
        Me.ToolTip_BulkPicMe.SetToolTip(Me.btn_2Add, "Add BulkPicMe files")
        Me.btn_2Add.UseVisualStyleBackColor = True
        '
        'btn_2Remove
        '
        Me.btn_2Remove.BackgroundImage = My.Resources.deletefile
        Me.btn_2Remove.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_2Remove.Location = New System.Drawing.Point(955, 145)
        Me.btn_2Remove.Name = "btn_2Remove"
        Me.btn_2Remove.Size = New System.Drawing.Size(30, 31)
        Me.btn_2Remove.TabIndex = 2
        Me.ToolTip_BulkPicMe.SetToolTip(Me.btn_2Remove, "Remove selected BulkPicMe files from listbox")
        Me.btn_2Remove.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = resources.GetString("OpenFileDialog1.Filter")
        Me.OpenFileDialog1.Multiselect = True
        '
        'lbl_6Results
        '
        Me.lbl_6Results.AutoSize = True
        Me.lbl_6Results.Location = New System.Drawing.Point(7, 461)
        Me.lbl_6Results.Name = "lbl_6Results"
        Me.lbl_6Results.Size = New System.Drawing.Size(42, 13)
        Me.lbl_6Results.TabIndex = 15
        Me.lbl_6Results.Text = "Results"
        '
        'btn_ViewConvertedFolder
        '
        Me.btn_ViewConvertedFolder.Location = New System.Drawing.Point(904, 47)
        Me.btn_ViewConvertedFolder.Name = "btn_ViewConvertedFolder"
        Me.btn_ViewConvertedFolder.Size = New System.Drawing.Size(75, 23)
        Me.btn_ViewConvertedFolder.TabIndex = 4
        Me.btn_ViewConvertedFolder.Text = "View folder"
        Me.ToolTip_BulkPicMe.SetToolTip(Me.btn_ViewConvertedFolder, "View selected converted BulkMeImage in containing folder")
        Me.btn_ViewConvertedFolder.UseVisualStyleBackColor = True
        '
        'btn_ViewConvertedImage
        '
        Me.btn_ViewConvertedImage.Location = New System.Drawing.Point(904, 18)
        Me.btn_ViewConvertedImage.Name = "btn_ViewConvertedImage"
        Me.btn_ViewConvertedImage.Size = New System.Drawing.Size(75, 23)
        Me.btn_ViewConvertedImage.TabIndex = 3
        Me.btn_ViewConvertedImage.Text = "View image"
        Me.ToolTip_BulkPicMe.SetToolTip(Me.btn_ViewConvertedImage, "View selected converted BulkPicMe image")
        Me.btn_ViewConvertedImage.UseVisualStyleBackColor = True
        '
        'tabcontrol_6Results
        '
        Me.tabcontrol_6Results.Controls.Add(Me.tbpg6_Converted)
        Me.tabcontrol_6Results.Controls.Add(Me.tbpg6_Error)
        Me.tabcontrol_6Results.Location = New System.Drawing.Point(4, 474)
        Me.tabcontrol_6Results.Name = "tabcontrol_6Results"
        Me.tabcontrol_6Results.SelectedIndex = 0
        Me.tabcontrol_6Results.Size = New System.Drawing.Size(990, 103)
        Me.tabcontrol_6Results.TabIndex = 16
        '
        'tbpg6_Converted
        '
        Me.tbpg6_Converted.Controls.Add(Me.btn_ViewConvertedFolder)
        Me.tbpg6_Converted.Controls.Add(Me.btn_ViewConvertedImage)
        Me.tbpg6_Converted.Controls.Add(Me.lstvw6_Converted)
        Me.tbpg6_Converted.Location = New System.Drawing.Point(4, 22)
        Me.tbpg6_Converted.Name = "tbpg6_Converted"
        Me.tbpg6_Converted.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpg6_Converted.Size = New System.Drawing.Size(982, 77)
        Me.tbpg6_Converted.TabIndex = 0
        Me.tbpg6_Converted.Text = "Converted"
        Me.tbpg6_Converted.UseVisualStyleBackColor = True
        '
        'lstvw6_Converted
        '
        Me.lstvw6_Converted.AllowDrop = True
        Me.lstvw6_Converted.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.lstvw6_Converted.FullRowSelect = True
        Me.lstvw6_Converted.HideSelection = False
        Me.lstvw6_Converted.Location = New System.Drawing.Point(1, 1)
        Me.lstvw6_Converted.MultiSelect = False
        Me.lstvw6_Converted.Name = "lstvw6_Converted"
        Me.lstvw6_Converted.ShowItemToolTips = True
        Me.lstvw6_Converted.Size = New System.Drawing.Size(897, 74)
        Me.lstvw6_Converted.TabIndex = 2
        Me.lstvw6_Converted.UseCompatibleStateImageBehavior = False
        Me.lstvw6_Converted.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Folder"
        Me.ColumnHeader1.Width = 400
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Filename"
        Me.ColumnHeader2.Width = 265
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Ext."
        Me.ColumnHeader3.Width = 50
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Conversion date time"
        Me.ColumnHeader4.Width = 163
        '
        'tbpg6_Error
        '
        Me.tbpg6_Error.Controls.Add(Me.lstvw_6Errors)
        Me.tbpg6_Error.Location = New System.Drawing.Point(4, 22)
        Me.tbpg6_Error.Name = "tbpg6_Error"
        Me.tbpg6_Error.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpg6_Error.Size = New System.Drawing.Size(982, 77)
        Me.tbpg6_Error.TabIndex = 1
        Me.tbpg6_Error.Text = "Errors"
        Me.tbpg6_Error.UseVisualStyleBackColor = True
        '
        'lstvw_6Errors
        '
        Me.lstvw_6Errors.AllowDrop = True
        Me.lstvw_6Errors.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader9, Me.ColumnHeader12})
        Me.lstvw_6Errors.FullRowSelect = True
        Me.lstvw_6Errors.HideSelection = False
        Me.lstvw_6Errors.Location = New System.Drawing.Point(1, 0)
        Me.lstvw_6Errors.MultiSelect = False
        Me.lstvw_6Errors.Name = "lstvw_6Errors"
        Me.lstvw_6Errors.ShowItemToolTips = True
        Me.lstvw_6Errors.Size = New System.Drawing.Size(897, 74)
        Me.lstvw_6Errors.TabIndex = 15
        Me.lstvw_6Errors.UseCompatibleStateImageBehavior = False
        Me.lstvw_6Errors.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Error file"
        Me.ColumnHeader9.Width = 265
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "Conversion date time"
        Me.ColumnHeader12.Width = 163
        '
        'btn_ClearResults
        '
        Me.btn_ClearResults.Location = New System.Drawing.Point(912, 467)
        Me.btn_ClearResults.Name = "btn_ClearResults"
        Me.btn_ClearResults.Size = New System.Drawing.Size(75, 23)
        Me.btn_ClearResults.TabIndex = 17
        Me.btn_ClearResults.Text = "Clear results"
        Me.btn_ClearResults.UseVisualStyleBackColor = True
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Folder"
        Me.ColumnHeader5.Width = 400
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Filename"
        Me.ColumnHeader6.Width = 265
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Ext."
        Me.ColumnHeader7.Width = 50
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Conversion date time"
        Me.ColumnHeader8.Width = 163
        '
        'BulkPicMe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(994, 687)
        Me.Controls.Add(Me.btn_ClearResults)
        Me.Controls.Add(Me.tabcontrol_6Results)
        Me.Controls.Add(Me.lbl_6Results)
        Me.Controls.Add(Me.GrpBx_2)
        Me.Controls.Add(Me.GrpBxNavigation)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "BulkPicMe"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BulkPicMe v3.0.0.1 - Life's a batch!"
        Me.GrpBxNavigation.ResumeLayout(False)
        Me.GrpBxNavigation.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picbx_Preview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpBx_2.ResumeLayout(False)
        Me.GrpBx_2.PerformLayout()
        Me.grpbx_4OutputOptions.ResumeLayout(False)
        Me.grpbx_4OutputOptions.PerformLayout()
        Me.tabcontrol_3Options.ResumeLayout(False)
        Me.tbpg_3Resize.ResumeLayout(False)
        Me.tbpg_3Resize.PerformLayout()
        Me.tbpg_3Rotation.ResumeLayout(False)
        Me.tbpg_3Rotation.PerformLayout()
        Me.tbpg_3Flip.ResumeLayout(False)
        Me.tbpg_3Flip.PerformLayout()
        Me.tbpg_5Colour.ResumeLayout(False)
        Me.tbpg_5Colour.PerformLayout()
        CType(Me.TrackBar_Brightness, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_CustomSample, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_TempSampleOriginal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_TempSample, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpg_4OutputType.ResumeLayout(False)
        Me.tbpg_4OutputType.PerformLayout()
        CType(Me.TrackBar_CustomQuality, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabcontrol_2Files.ResumeLayout(False)
        Me.tbpg_1BulkPicMe.ResumeLayout(False)
        Me.tbpg_2Errors.ResumeLayout(False)
        Me.tabcontrol_6Results.ResumeLayout(False)
        Me.tbpg6_Converted.ResumeLayout(False)
        Me.tbpg6_Error.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
