<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BulkPicMeColorMatrix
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BulkPicMeColorMatrix))
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.aa = New System.Windows.Forms.TextBox
        Me.ab = New System.Windows.Forms.TextBox
        Me.ac = New System.Windows.Forms.TextBox
        Me.ad = New System.Windows.Forms.TextBox
        Me.ae = New System.Windows.Forms.TextBox
        Me.be = New System.Windows.Forms.TextBox
        Me.bd = New System.Windows.Forms.TextBox
        Me.bc = New System.Windows.Forms.TextBox
        Me.bb = New System.Windows.Forms.TextBox
        Me.ba = New System.Windows.Forms.TextBox
        Me.ce = New System.Windows.Forms.TextBox
        Me.cd = New System.Windows.Forms.TextBox
        Me.cc = New System.Windows.Forms.TextBox
        Me.cb = New System.Windows.Forms.TextBox
        Me.ca = New System.Windows.Forms.TextBox
        Me.de = New System.Windows.Forms.TextBox
        Me.dd = New System.Windows.Forms.TextBox
        Me.dc = New System.Windows.Forms.TextBox
        Me.db = New System.Windows.Forms.TextBox
        Me.da = New System.Windows.Forms.TextBox
        Me.ee = New System.Windows.Forms.TextBox
        Me.ed = New System.Windows.Forms.TextBox
        Me.ec = New System.Windows.Forms.TextBox
        Me.eb = New System.Windows.Forms.TextBox
        Me.ea = New System.Windows.Forms.TextBox
        Me.lbl_CustomBrightness = New System.Windows.Forms.Label
        Me.TrackBar_Brightness = New System.Windows.Forms.TrackBar
        Me.cmb_images = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.cmb_Presets = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.chkbx_Valid = New System.Windows.Forms.CheckBox
        Me.lbl_brightness = New System.Windows.Forms.Label
        Me.btn_Set = New System.Windows.Forms.Button
        Me.btn_Cancel = New System.Windows.Forms.Button
        Me.btn_Reset = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SavePreset = New System.Windows.Forms.PictureBox
        Me.PictureBox_Sample = New System.Windows.Forms.PictureBox
        Me.PictureBox_Original = New System.Windows.Forms.PictureBox
        Me.PictureBox_SampleOriginal = New System.Windows.Forms.PictureBox
        CType(Me.TrackBar_Brightness, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SavePreset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_Sample, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_Original, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_SampleOriginal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(109, 214)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(30, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Red"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Green
        Me.Label2.Location = New System.Drawing.Point(168, 214)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Green"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(239, 214)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(32, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Blue"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(300, 214)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Alpha"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(368, 214)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(35, 13)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Base"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(56, 365)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(35, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Base"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(52, 335)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(39, 13)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "Alpha"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(59, 304)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(32, 13)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "Blue"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Green
        Me.Label9.Location = New System.Drawing.Point(50, 273)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(41, 13)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "Green"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Red
        Me.Label10.Location = New System.Drawing.Point(61, 242)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(30, 13)
        Me.Label10.TabIndex = 6
        Me.Label10.Text = "Red"
        '
        'aa
        '
        Me.aa.Location = New System.Drawing.Point(97, 239)
        Me.aa.MaxLength = 5
        Me.aa.Name = "aa"
        Me.aa.Size = New System.Drawing.Size(50, 20)
        Me.aa.TabIndex = 11
        Me.aa.Text = "1"
        Me.aa.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ab
        '
        Me.ab.Location = New System.Drawing.Point(164, 239)
        Me.ab.MaxLength = 5
        Me.ab.Name = "ab"
        Me.ab.Size = New System.Drawing.Size(50, 20)
        Me.ab.TabIndex = 12
        Me.ab.Text = "0"
        Me.ab.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ac
        '
        Me.ac.Location = New System.Drawing.Point(229, 239)
        Me.ac.MaxLength = 5
        Me.ac.Name = "ac"
        Me.ac.Size = New System.Drawing.Size(50, 20)
        Me.ac.TabIndex = 13
        Me.ac.Text = "0"
        Me.ac.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ad
        '
        Me.ad.Location = New System.Drawing.Point(296, 239)
        Me.ad.MaxLength = 5
        Me.ad.Name = "ad"
        Me.ad.Size = New System.Drawing.Size(50, 20)
        Me.ad.TabIndex = 14
        Me.ad.Text = "0"
        Me.ad.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ae
        '
        Me.ae.Location = New System.Drawing.Point(362, 239)
        Me.ae.MaxLength = 5
        Me.ae.Name = "ae"
        Me.ae.Size = New System.Drawing.Size(50, 20)
        Me.ae.TabIndex = 15
        Me.ae.Text = "0"
        Me.ae.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'be
        '
        Me.be.Location = New System.Drawing.Point(362, 270)
        Me.be.MaxLength = 5
        Me.be.Name = "be"
        Me.be.Size = New System.Drawing.Size(50, 20)
        Me.be.TabIndex = 20
        Me.be.Text = "0"
        Me.be.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'bd
        '
        Me.bd.Location = New System.Drawing.Point(296, 270)
        Me.bd.MaxLength = 5
        Me.bd.Name = "bd"
        Me.bd.Size = New System.Drawing.Size(50, 20)
        Me.bd.TabIndex = 19
        Me.bd.Text = "0"
        Me.bd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'bc
        '
        Me.bc.Location = New System.Drawing.Point(229, 270)
        Me.bc.MaxLength = 5
        Me.bc.Name = "bc"
        Me.bc.Size = New System.Drawing.Size(50, 20)
        Me.bc.TabIndex = 18
        Me.bc.Text = "0"
        Me.bc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'bb
        '
        Me.bb.Location = New System.Drawing.Point(164, 270)
        Me.bb.MaxLength = 5
        Me.bb.Name = "bb"
        Me.bb.Size = New System.Drawing.Size(50, 20)
        Me.bb.TabIndex = 17
        Me.bb.Text = "1"
        Me.bb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ba
        '
        Me.ba.Location = New System.Drawing.Point(97, 270)
        Me.ba.MaxLength = 5
        Me.ba.Name = "ba"
        Me.ba.Size = New System.Drawing.Size(50, 20)
        Me.ba.TabIndex = 16
        Me.ba.Text = "0"
        Me.ba.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ce
        '
        Me.ce.Location = New System.Drawing.Point(362, 301)
        Me.ce.MaxLength = 5
        Me.ce.Name = "ce"
        Me.ce.Size = New System.Drawing.Size(50, 20)
        Me.ce.TabIndex = 25
        Me.ce.Text = "0"
        Me.ce.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cd
        '
        Me.cd.Location = New System.Drawing.Point(296, 301)
        Me.cd.MaxLength = 5
        Me.cd.Name = "cd"
        Me.cd.Size = New System.Drawing.Size(50, 20)
        Me.cd.TabIndex = 24
        Me.cd.Text = "0"
        Me.cd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cc
        '
        Me.cc.Location = New System.Drawing.Point(229, 301)
        Me.cc.MaxLength = 5
        Me.cc.Name = "cc"
        Me.cc.Size = New System.Drawing.Size(50, 20)
        Me.cc.TabIndex = 23
        Me.cc.Text = "1"
        Me.cc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cb
        '
        Me.cb.Location = New System.Drawing.Point(164, 301)
        Me.cb.MaxLength = 5
        Me.cb.Name = "cb"
        Me.cb.Size = New System.Drawing.Size(50, 20)
        Me.cb.TabIndex = 22
        Me.cb.Text = "0"
        Me.cb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ca
        '
        Me.ca.Location = New System.Drawing.Point(97, 301)
        Me.ca.MaxLength = 5
        Me.ca.Name = "ca"
        Me.ca.Size = New System.Drawing.Size(50, 20)
        Me.ca.TabIndex = 21
        Me.ca.Text = "0"
        Me.ca.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'de
        '
        Me.de.Location = New System.Drawing.Point(362, 332)
        Me.de.MaxLength = 5
        Me.de.Name = "de"
        Me.de.Size = New System.Drawing.Size(50, 20)
        Me.de.TabIndex = 30
        Me.de.Text = "0"
        Me.de.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dd
        '
        Me.dd.Location = New System.Drawing.Point(296, 332)
        Me.dd.MaxLength = 5
        Me.dd.Name = "dd"
        Me.dd.Size = New System.Drawing.Size(50, 20)
        Me.dd.TabIndex = 29
        Me.dd.Text = "1"
        Me.dd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dc
        '
        Me.dc.Location = New System.Drawing.Point(229, 332)
        Me.dc.MaxLength = 5
        Me.dc.Name = "dc"
        Me.dc.Size = New System.Drawing.Size(50, 20)
        Me.dc.TabIndex = 28
        Me.dc.Text = "0"
        Me.dc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'db
        '
        Me.db.Location = New System.Drawing.Point(164, 332)
        Me.db.MaxLength = 5
        Me.db.Name = "db"
        Me.db.Size = New System.Drawing.Size(50, 20)
        Me.db.TabIndex = 27
        Me.db.Text = "0"
        Me.db.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'da
        '
        Me.da.Location = New System.Drawing.Point(97, 332)
        Me.da.MaxLength = 5
        Me.da.Name = "da"
        Me.da.Size = New System.Drawing.Size(50, 20)
        Me.da.TabIndex = 26
        Me.da.Text = "0"
        Me.da.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ee
        '
        Me.ee.Location = New System.Drawing.Point(362, 362)
        Me.ee.MaxLength = 5
        Me.ee.Name = "ee"
        Me.ee.Size = New System.Drawing.Size(50, 20)
        Me.ee.TabIndex = 35
        Me.ee.Text = "1"
        Me.ee.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ed
        '
        Me.ed.Location = New System.Drawing.Point(296, 362)
        Me.ed.MaxLength = 5
        Me.ed.Name = "ed"
        Me.ed.Size = New System.Drawing.Size(50, 20)
        Me.ed.TabIndex = 34
        Me.ed.Text = "0"
        Me.ed.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ec
        '
        Me.ec.Location = New System.Drawing.Point(229, 362)
        Me.ec.MaxLength = 5
        Me.ec.Name = "ec"
        Me.ec.Size = New System.Drawing.Size(50, 20)
        Me.ec.TabIndex = 33
        Me.ec.Text = "0"
        Me.ec.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'eb
        '
        Me.eb.Location = New System.Drawing.Point(164, 362)
        Me.eb.MaxLength = 5
        Me.eb.Name = "eb"
        Me.eb.Size = New System.Drawing.Size(50, 20)
        Me.eb.TabIndex = 32
        Me.eb.Text = "0"
        Me.eb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ea
        '
        Me.ea.Location = New System.Drawing.Point(97, 362)
        Me.ea.MaxLength = 5
        Me.ea.Name = "ea"
        Me.ea.Size = New System.Drawing.Size(50, 20)
        Me.ea.TabIndex = 31
        Me.ea.Text = "0"
        Me.ea.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_CustomBrightness
        '
        Me.lbl_CustomBrightness.AutoSize = True
        Me.lbl_CustomBrightness.Location = New System.Drawing.Point(-2, 409)
        Me.lbl_CustomBrightness.Name = "lbl_CustomBrightness"
        Me.lbl_CustomBrightness.Size = New System.Drawing.Size(93, 13)
        Me.lbl_CustomBrightness.TabIndex = 37
        Me.lbl_CustomBrightness.Text = "Custom brightness"
        '
        'TrackBar_Brightness
        '
        Me.TrackBar_Brightness.Location = New System.Drawing.Point(97, 399)
        Me.TrackBar_Brightness.Maximum = 100
        Me.TrackBar_Brightness.Name = "TrackBar_Brightness"
        Me.TrackBar_Brightness.Size = New System.Drawing.Size(315, 42)
        Me.TrackBar_Brightness.TabIndex = 36
        Me.TrackBar_Brightness.TickFrequency = 10
        Me.ToolTip1.SetToolTip(Me.TrackBar_Brightness, "Change brightness of image. This will change Base Red, Base Green, Base Blue and " & _
                "Base Alpha")
        Me.TrackBar_Brightness.Value = 50
        '
        'cmb_images
        '
        Me.cmb_images.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_images.FormattingEnabled = True
        Me.cmb_images.Location = New System.Drawing.Point(62, -1)
        Me.cmb_images.Name = "cmb_images"
        Me.cmb_images.Size = New System.Drawing.Size(458, 21)
        Me.cmb_images.TabIndex = 39
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(-2, 2)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(62, 13)
        Me.Label11.TabIndex = 40
        Me.Label11.Text = "Load image"
        '
        'cmb_Presets
        '
        Me.cmb_Presets.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Presets.FormattingEnabled = True
        Me.cmb_Presets.Items.AddRange(New Object() {"Grayscale", "Negative", "Black & white", "Sepia", "Standard", "Custom 1", "Custom 2", "Custom 3"})
        Me.cmb_Presets.Location = New System.Drawing.Point(112, 181)
        Me.cmb_Presets.Name = "cmb_Presets"
        Me.cmb_Presets.Size = New System.Drawing.Size(300, 21)
        Me.cmb_Presets.TabIndex = 41
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(64, 184)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(42, 13)
        Me.Label12.TabIndex = 42
        Me.Label12.Text = "Presets"
        '
        'chkbx_Valid
        '
        Me.chkbx_Valid.AutoSize = True
        Me.chkbx_Valid.Checked = True
        Me.chkbx_Valid.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkbx_Valid.Location = New System.Drawing.Point(334, 46)
        Me.chkbx_Valid.Name = "chkbx_Valid"
        Me.chkbx_Valid.Size = New System.Drawing.Size(15, 14)
        Me.chkbx_Valid.TabIndex = 43
        Me.chkbx_Valid.UseVisualStyleBackColor = True
        Me.chkbx_Valid.Visible = False
        '
        'lbl_brightness
        '
        Me.lbl_brightness.AutoSize = True
        Me.lbl_brightness.Location = New System.Drawing.Point(418, 402)
        Me.lbl_brightness.Name = "lbl_brightness"
        Me.lbl_brightness.Size = New System.Drawing.Size(27, 13)
        Me.lbl_brightness.TabIndex = 44
        Me.lbl_brightness.Text = "50%"
        '
        'btn_Set
        '
        Me.btn_Set.Location = New System.Drawing.Point(444, 293)
        Me.btn_Set.Name = "btn_Set"
        Me.btn_Set.Size = New System.Drawing.Size(75, 35)
        Me.btn_Set.TabIndex = 45
        Me.btn_Set.Text = "Set custom colour"
        Me.btn_Set.UseVisualStyleBackColor = True
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Location = New System.Drawing.Point(444, 335)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(75, 23)
        Me.btn_Cancel.TabIndex = 46
        Me.btn_Cancel.Text = "Cancel"
        Me.btn_Cancel.UseVisualStyleBackColor = True
        '
        'btn_Reset
        '
        Me.btn_Reset.Location = New System.Drawing.Point(444, 365)
        Me.btn_Reset.Name = "btn_Reset"
        Me.btn_Reset.Size = New System.Drawing.Size(75, 23)
        Me.btn_Reset.TabIndex = 48
        Me.btn_Reset.Text = "Reset"
        Me.btn_Reset.UseVisualStyleBackColor = True
        '
        'SavePreset
        '
        Me.SavePreset.Image = My.Resources.Resources.savesettings
        Me.SavePreset.Location = New System.Drawing.Point(444, 181)
        Me.SavePreset.Name = "SavePreset"
        Me.SavePreset.Size = New System.Drawing.Size(30, 31)
        Me.SavePreset.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.SavePreset.TabIndex = 50
        Me.SavePreset.TabStop = False
        Me.ToolTip1.SetToolTip(Me.SavePreset, "Save custom preset")
        Me.SavePreset.Visible = False
        '
        'PictureBox_Sample
        '
        Me.PictureBox_Sample.Image = My.Resources.Resources.CustomSample
        Me.PictureBox_Sample.Location = New System.Drawing.Point(148, 25)
        Me.PictureBox_Sample.Name = "PictureBox_Sample"
        Me.PictureBox_Sample.Size = New System.Drawing.Size(179, 150)
        Me.PictureBox_Sample.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox_Sample.TabIndex = 38
        Me.PictureBox_Sample.TabStop = False
        '
        'PictureBox_Original
        '
        Me.PictureBox_Original.Image = My.Resources.Resources.CustomSample
        Me.PictureBox_Original.Location = New System.Drawing.Point(148, 25)
        Me.PictureBox_Original.Name = "PictureBox_Original"
        Me.PictureBox_Original.Size = New System.Drawing.Size(179, 150)
        Me.PictureBox_Original.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox_Original.TabIndex = 0
        Me.PictureBox_Original.TabStop = False
        Me.PictureBox_Original.Visible = False
        '
        'PictureBox_SampleOriginal
        '
        Me.PictureBox_SampleOriginal.Image = My.Resources.Resources.CustomSample
        Me.PictureBox_SampleOriginal.Location = New System.Drawing.Point(148, 25)
        Me.PictureBox_SampleOriginal.Name = "PictureBox_SampleOriginal"
        Me.PictureBox_SampleOriginal.Size = New System.Drawing.Size(179, 150)
        Me.PictureBox_SampleOriginal.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox_SampleOriginal.TabIndex = 47
        Me.PictureBox_SampleOriginal.TabStop = False
        Me.PictureBox_SampleOriginal.Visible = False
        '
        'BulkPicMeColorMatrix
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(518, 445)
        Me.Controls.Add(Me.SavePreset)
        Me.Controls.Add(Me.btn_Reset)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.btn_Set)
        Me.Controls.Add(Me.lbl_brightness)
        Me.Controls.Add(Me.chkbx_Valid)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.cmb_Presets)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.cmb_images)
        Me.Controls.Add(Me.PictureBox_Sample)
        Me.Controls.Add(Me.lbl_CustomBrightness)
        Me.Controls.Add(Me.TrackBar_Brightness)
        Me.Controls.Add(Me.ee)
        Me.Controls.Add(Me.ed)
        Me.Controls.Add(Me.ec)
        Me.Controls.Add(Me.eb)
        Me.Controls.Add(Me.ea)
        Me.Controls.Add(Me.de)
        Me.Controls.Add(Me.dd)
        Me.Controls.Add(Me.dc)
        Me.Controls.Add(Me.db)
        Me.Controls.Add(Me.da)
        Me.Controls.Add(Me.ce)
        Me.Controls.Add(Me.cd)
        Me.Controls.Add(Me.cc)
        Me.Controls.Add(Me.cb)
        Me.Controls.Add(Me.ca)
        Me.Controls.Add(Me.be)
        Me.Controls.Add(Me.bd)
        Me.Controls.Add(Me.bc)
        Me.Controls.Add(Me.bb)
        Me.Controls.Add(Me.ba)
        Me.Controls.Add(Me.ae)
        Me.Controls.Add(Me.ad)
        Me.Controls.Add(Me.ac)
        Me.Controls.Add(Me.ab)
        Me.Controls.Add(Me.aa)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox_Original)
        Me.Controls.Add(Me.PictureBox_SampleOriginal)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "BulkPicMeColorMatrix"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BulkPicMe set custom colour"
        CType(Me.TrackBar_Brightness, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SavePreset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_Sample, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_Original, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_SampleOriginal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox_Original As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents aa As System.Windows.Forms.TextBox
    Friend WithEvents ab As System.Windows.Forms.TextBox
    Friend WithEvents ac As System.Windows.Forms.TextBox
    Friend WithEvents ad As System.Windows.Forms.TextBox
    Friend WithEvents ae As System.Windows.Forms.TextBox
    Friend WithEvents be As System.Windows.Forms.TextBox
    Friend WithEvents bd As System.Windows.Forms.TextBox
    Friend WithEvents bc As System.Windows.Forms.TextBox
    Friend WithEvents bb As System.Windows.Forms.TextBox
    Friend WithEvents ba As System.Windows.Forms.TextBox
    Friend WithEvents ce As System.Windows.Forms.TextBox
    Friend WithEvents cd As System.Windows.Forms.TextBox
    Friend WithEvents cc As System.Windows.Forms.TextBox
    Friend WithEvents cb As System.Windows.Forms.TextBox
    Friend WithEvents ca As System.Windows.Forms.TextBox
    Friend WithEvents de As System.Windows.Forms.TextBox
    Friend WithEvents dd As System.Windows.Forms.TextBox
    Friend WithEvents dc As System.Windows.Forms.TextBox
    Friend WithEvents db As System.Windows.Forms.TextBox
    Friend WithEvents da As System.Windows.Forms.TextBox
    Friend WithEvents ee As System.Windows.Forms.TextBox
    Friend WithEvents ed As System.Windows.Forms.TextBox
    Friend WithEvents ec As System.Windows.Forms.TextBox
    Friend WithEvents eb As System.Windows.Forms.TextBox
    Friend WithEvents ea As System.Windows.Forms.TextBox
    Friend WithEvents lbl_CustomBrightness As System.Windows.Forms.Label
    Friend WithEvents TrackBar_Brightness As System.Windows.Forms.TrackBar
    Friend WithEvents PictureBox_Sample As System.Windows.Forms.PictureBox
    Friend WithEvents cmb_images As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmb_Presets As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents chkbx_Valid As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_brightness As System.Windows.Forms.Label
    Friend WithEvents btn_Set As System.Windows.Forms.Button
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents PictureBox_SampleOriginal As System.Windows.Forms.PictureBox
    Friend WithEvents btn_Reset As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents SavePreset As System.Windows.Forms.PictureBox
End Class
