Partial Class Photo_Caption
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.CaptionTXT = New System.Windows.Forms.TextBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FolderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutUsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DonateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Create_Caption = New System.Windows.Forms.Button()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Browse_Button = New System.Windows.Forms.Button()
        Me.Image_Name = New System.Windows.Forms.Label()
        Me.fontsizelabel = New System.Windows.Forms.Label()
        Me.Backgroundcolorlabel = New System.Windows.Forms.Label()
        Me.Font_Size = New System.Windows.Forms.TextBox()
        Me.Font_Button = New System.Windows.Forms.Button()
        Me.BackGround_Color = New System.Windows.Forms.Button()
        Me.Font_Color = New System.Windows.Forms.Button()
        Me.fontcolorlabel = New System.Windows.Forms.Label()
        Me.Font_Group = New System.Windows.Forms.GroupBox()
        Me.NumericUpDown5 = New System.Windows.Forms.NumericUpDown()
        Me.FontComboBox = New System.Windows.Forms.ComboBox()
        Me.Italic_Check = New System.Windows.Forms.CheckBox()
        Me.Bold_Check = New System.Windows.Forms.CheckBox()
        Me.Strikeout_check = New System.Windows.Forms.CheckBox()
        Me.Underline_Check = New System.Windows.Forms.CheckBox()
        Me.fontstylelabel = New System.Windows.Forms.Label()
        Me.fontnamelabel = New System.Windows.Forms.Label()
        Me.Caption_Group = New System.Windows.Forms.GroupBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Spacinglabel = New System.Windows.Forms.Label()
        Me.NumericUpDown4 = New System.Windows.Forms.NumericUpDown()
        Me.txtalignGroup = New System.Windows.Forms.GroupBox()
        Me.AlignGroup = New System.Windows.Forms.GroupBox()
        Me.Algincenterlabel = New System.Windows.Forms.Label()
        Me.alginleftlabel = New System.Windows.Forms.Label()
        Me.Algin_Center = New System.Windows.Forms.RadioButton()
        Me.Align_Left = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.NumericUpDown3 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.mrginleftlabel = New System.Windows.Forms.Label()
        Me.marginbottomLabel = New System.Windows.Forms.Label()
        Me.margintoplabel = New System.Windows.Forms.Label()
        Me.RadioTop = New System.Windows.Forms.RadioButton()
        Me.Open_imagebtn = New System.Windows.Forms.Button()
        Me.FromLabel = New System.Windows.Forms.Label()
        Me.Radiobottom = New System.Windows.Forms.RadioButton()
        Me.Margin_Right = New System.Windows.Forms.TextBox()
        Me.Margin_left = New System.Windows.Forms.TextBox()
        Me.Margin_Botton = New System.Windows.Forms.TextBox()
        Me.Margin_top = New System.Windows.Forms.TextBox()
        Me.Image_Width = New System.Windows.Forms.TextBox()
        Me.Image_Height = New System.Windows.Forms.TextBox()
        Me.Imagenamelabel = New System.Windows.Forms.Label()
        Me.imagewidthlabel = New System.Windows.Forms.Label()
        Me.imagehieghtlabel = New System.Windows.Forms.Label()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.String_Width = New System.Windows.Forms.TextBox()
        Me.String_Height = New System.Windows.Forms.TextBox()
        Me.TempFileName = New System.Windows.Forms.Label()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.L1Height = New System.Windows.Forms.TextBox()
        Me.L1width = New System.Windows.Forms.TextBox()
        Me.L1rawtext = New System.Windows.Forms.TextBox()
        Me.L1text = New System.Windows.Forms.TextBox()
        Me.L2text = New System.Windows.Forms.TextBox()
        Me.L2rawtext = New System.Windows.Forms.TextBox()
        Me.L2width = New System.Windows.Forms.TextBox()
        Me.L2height = New System.Windows.Forms.TextBox()
        Me.L3text = New System.Windows.Forms.TextBox()
        Me.L3rawtext = New System.Windows.Forms.TextBox()
        Me.L3width = New System.Windows.Forms.TextBox()
        Me.L3height = New System.Windows.Forms.TextBox()
        Me.L4text = New System.Windows.Forms.TextBox()
        Me.L4rawtext = New System.Windows.Forms.TextBox()
        Me.L4width = New System.Windows.Forms.TextBox()
        Me.L4height = New System.Windows.Forms.TextBox()
        Me.L5text = New System.Windows.Forms.TextBox()
        Me.L5rawtext = New System.Windows.Forms.TextBox()
        Me.L5width = New System.Windows.Forms.TextBox()
        Me.L5height = New System.Windows.Forms.TextBox()
        Me.LiuneLabel1 = New System.Windows.Forms.Label()
        Me.LineLabel2 = New System.Windows.Forms.Label()
        Me.LLabel3 = New System.Windows.Forms.Label()
        Me.LineLabel4 = New System.Windows.Forms.Label()
        Me.LineLabel5 = New System.Windows.Forms.Label()
        Me.code = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Folder_name = New System.Windows.Forms.TextBox()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.ImageNumber = New System.Windows.Forms.TextBox()
        Me.listc = New System.Windows.Forms.Label()
        Me.oflabel = New System.Windows.Forms.Label()
        Me.ForwardBtn = New System.Windows.Forms.Button()
        Me.HomeBtn = New System.Windows.Forms.Button()
        Me.BackBtn = New System.Windows.Forms.Button()
        Me.numID = New System.Windows.Forms.TextBox()
        Me.imageh = New System.Windows.Forms.Label()
        Me.imagew = New System.Windows.Forms.Label()
        Me.Captiontextlabel = New System.Windows.Forms.Label()
        Me.Exif_List = New System.Windows.Forms.ListBox()
        Me.Meta_Image_description = New System.Windows.Forms.TextBox()
        Me.Casebox = New System.Windows.Forms.TextBox()
        Me.Image_descriptionlabel = New System.Windows.Forms.Label()
        Me.Meta_Software = New System.Windows.Forms.TextBox()
        Me.Imgdesbtn = New System.Windows.Forms.Button()
        Me.lastsaved = New System.Windows.Forms.TextBox()
        Me.lslabel = New System.Windows.Forms.Label()
        Me.SaveImgDesc = New System.Windows.Forms.CheckBox()
        Me.UseImgDesc = New System.Windows.Forms.CheckBox()
        Me.Meta_Software_Release = New System.Windows.Forms.TextBox()
        Me.Softwarereleaselabel = New System.Windows.Forms.Label()
        Me.softwarelabel = New System.Windows.Forms.Label()
        Me.RegBtn = New System.Windows.Forms.Button()
        Me.Unreg = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.JpgASSocProgram = New System.Windows.Forms.TextBox()
        Me.saveimdesonly = New System.Windows.Forms.CheckBox()
        Me.Original_Image = New System.Windows.Forms.PictureBox()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.attachbtn = New System.Windows.Forms.Button()
        Me.TempSave = New System.Windows.Forms.TextBox()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Splchk = New System.Windows.Forms.CheckBox()
        Me.MenuStrip1.SuspendLayout()
        Me.Font_Group.SuspendLayout()
        CType(Me.NumericUpDown5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Caption_Group.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.txtalignGroup.SuspendLayout()
        Me.AlignGroup.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Original_Image, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CaptionTXT
        '
        Me.CaptionTXT.Enabled = False
        Me.CaptionTXT.Location = New System.Drawing.Point(8, 510)
        Me.CaptionTXT.Multiline = True
        Me.CaptionTXT.Name = "CaptionTXT"
        Me.HelpProvider1.SetShowHelp(Me.CaptionTXT, True)
        Me.CaptionTXT.Size = New System.Drawing.Size(736, 82)
        Me.CaptionTXT.TabIndex = 2
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(753, 24)
        Me.MenuStrip1.TabIndex = 3
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(37, 20)
        Me.ToolStripMenuItem1.Text = "File"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem1, Me.FolderToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(103, 22)
        Me.FileToolStripMenuItem.Text = "Open"
        '
        'FileToolStripMenuItem1
        '
        Me.FileToolStripMenuItem1.Name = "FileToolStripMenuItem1"
        Me.FileToolStripMenuItem1.Size = New System.Drawing.Size(107, 22)
        Me.FileToolStripMenuItem1.Text = "File"
        '
        'FolderToolStripMenuItem
        '
        Me.FolderToolStripMenuItem.Name = "FolderToolStripMenuItem"
        Me.FolderToolStripMenuItem.Size = New System.Drawing.Size(107, 22)
        Me.FolderToolStripMenuItem.Text = "Folder"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(103, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpToolStripMenuItem1, Me.AboutUsToolStripMenuItem, Me.DonateToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'HelpToolStripMenuItem1
        '
        Me.HelpToolStripMenuItem1.Name = "HelpToolStripMenuItem1"
        Me.HelpToolStripMenuItem1.Size = New System.Drawing.Size(122, 22)
        Me.HelpToolStripMenuItem1.Text = "Help"
        '
        'AboutUsToolStripMenuItem
        '
        Me.AboutUsToolStripMenuItem.Name = "AboutUsToolStripMenuItem"
        Me.AboutUsToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.AboutUsToolStripMenuItem.Text = "About us"
        '
        'DonateToolStripMenuItem
        '
        Me.DonateToolStripMenuItem.Name = "DonateToolStripMenuItem"
        Me.DonateToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.DonateToolStripMenuItem.Text = "Donate"
        '
        'Create_Caption
        '
        Me.Create_Caption.AutoSize = True
        Me.Create_Caption.Enabled = False
        Me.Create_Caption.Location = New System.Drawing.Point(600, 598)
        Me.Create_Caption.Name = "Create_Caption"
        Me.Create_Caption.Size = New System.Drawing.Size(140, 32)
        Me.Create_Caption.TabIndex = 4
        Me.Create_Caption.Text = "Update Image Description"
        Me.Create_Caption.UseVisualStyleBackColor = True
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(15, 728)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(164, 30)
        Me.ListBox1.TabIndex = 16
        Me.ListBox1.Visible = False
        '
        'Browse_Button
        '
        Me.Browse_Button.Location = New System.Drawing.Point(8, 598)
        Me.Browse_Button.Name = "Browse_Button"
        Me.Browse_Button.Size = New System.Drawing.Size(88, 32)
        Me.Browse_Button.TabIndex = 15
        Me.Browse_Button.Text = "Open File"
        Me.Browse_Button.UseVisualStyleBackColor = True
        '
        'Image_Name
        '
        Me.Image_Name.Location = New System.Drawing.Point(176, 598)
        Me.Image_Name.Name = "Image_Name"
        Me.Image_Name.Size = New System.Drawing.Size(376, 16)
        Me.Image_Name.TabIndex = 14
        Me.Image_Name.Text = "No Image Loaded"
        '
        'fontsizelabel
        '
        Me.fontsizelabel.AutoSize = True
        Me.fontsizelabel.Location = New System.Drawing.Point(8, 40)
        Me.fontsizelabel.Name = "fontsizelabel"
        Me.fontsizelabel.Size = New System.Drawing.Size(27, 13)
        Me.fontsizelabel.TabIndex = 83
        Me.fontsizelabel.Text = "Size"
        '
        'Backgroundcolorlabel
        '
        Me.Backgroundcolorlabel.AutoSize = True
        Me.Backgroundcolorlabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Backgroundcolorlabel.Location = New System.Drawing.Point(2, 40)
        Me.Backgroundcolorlabel.Name = "Backgroundcolorlabel"
        Me.Backgroundcolorlabel.Size = New System.Drawing.Size(65, 13)
        Me.Backgroundcolorlabel.TabIndex = 89
        Me.Backgroundcolorlabel.Text = "Background"
        '
        'Font_Size
        '
        Me.Font_Size.Enabled = False
        Me.Font_Size.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Font_Size.Location = New System.Drawing.Point(552, 656)
        Me.Font_Size.Name = "Font_Size"
        Me.Font_Size.Size = New System.Drawing.Size(24, 20)
        Me.Font_Size.TabIndex = 80
        Me.Font_Size.Text = "24"
        Me.Font_Size.Visible = False
        '
        'Font_Button
        '
        Me.Font_Button.Enabled = False
        Me.Font_Button.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Font_Button.Location = New System.Drawing.Point(592, 656)
        Me.Font_Button.Name = "Font_Button"
        Me.Font_Button.Size = New System.Drawing.Size(40, 24)
        Me.Font_Button.TabIndex = 90
        Me.Font_Button.Text = "Font"
        Me.Font_Button.UseVisualStyleBackColor = True
        Me.Font_Button.Visible = False
        '
        'BackGround_Color
        '
        Me.BackGround_Color.BackColor = System.Drawing.Color.White
        Me.BackGround_Color.Enabled = False
        Me.BackGround_Color.Location = New System.Drawing.Point(24, 16)
        Me.BackGround_Color.Name = "BackGround_Color"
        Me.BackGround_Color.Size = New System.Drawing.Size(24, 24)
        Me.BackGround_Color.TabIndex = 88
        Me.BackGround_Color.UseVisualStyleBackColor = False
        '
        'Font_Color
        '
        Me.Font_Color.BackColor = System.Drawing.SystemColors.WindowText
        Me.Font_Color.Enabled = False
        Me.Font_Color.Location = New System.Drawing.Point(304, 16)
        Me.Font_Color.Name = "Font_Color"
        Me.Font_Color.Size = New System.Drawing.Size(25, 24)
        Me.Font_Color.TabIndex = 86
        Me.Font_Color.UseVisualStyleBackColor = False
        '
        'fontcolorlabel
        '
        Me.fontcolorlabel.AutoSize = True
        Me.fontcolorlabel.Location = New System.Drawing.Point(300, 40)
        Me.fontcolorlabel.Name = "fontcolorlabel"
        Me.fontcolorlabel.Size = New System.Drawing.Size(31, 13)
        Me.fontcolorlabel.TabIndex = 87
        Me.fontcolorlabel.Text = "Color"
        '
        'Font_Group
        '
        Me.Font_Group.Controls.Add(Me.NumericUpDown5)
        Me.Font_Group.Controls.Add(Me.FontComboBox)
        Me.Font_Group.Controls.Add(Me.Italic_Check)
        Me.Font_Group.Controls.Add(Me.Bold_Check)
        Me.Font_Group.Controls.Add(Me.Strikeout_check)
        Me.Font_Group.Controls.Add(Me.Underline_Check)
        Me.Font_Group.Controls.Add(Me.fontstylelabel)
        Me.Font_Group.Controls.Add(Me.fontnamelabel)
        Me.Font_Group.Controls.Add(Me.fontsizelabel)
        Me.Font_Group.Controls.Add(Me.Font_Color)
        Me.Font_Group.Controls.Add(Me.fontcolorlabel)
        Me.Font_Group.Location = New System.Drawing.Point(395, 16)
        Me.Font_Group.Name = "Font_Group"
        Me.Font_Group.Size = New System.Drawing.Size(336, 56)
        Me.Font_Group.TabIndex = 92
        Me.Font_Group.TabStop = False
        Me.Font_Group.Text = "Font"
        '
        'NumericUpDown5
        '
        Me.NumericUpDown5.Enabled = False
        Me.NumericUpDown5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown5.Location = New System.Drawing.Point(8, 16)
        Me.NumericUpDown5.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NumericUpDown5.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown5.Name = "NumericUpDown5"
        Me.NumericUpDown5.Size = New System.Drawing.Size(56, 26)
        Me.NumericUpDown5.TabIndex = 102
        Me.NumericUpDown5.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'FontComboBox
        '
        Me.FontComboBox.Enabled = False
        Me.FontComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FontComboBox.FormattingEnabled = True
        Me.FontComboBox.ItemHeight = 13
        Me.FontComboBox.Location = New System.Drawing.Point(72, 16)
        Me.FontComboBox.Name = "FontComboBox"
        Me.FontComboBox.Size = New System.Drawing.Size(128, 21)
        Me.FontComboBox.TabIndex = 101
        '
        'Italic_Check
        '
        Me.Italic_Check.Appearance = System.Windows.Forms.Appearance.Button
        Me.Italic_Check.Enabled = False
        Me.Italic_Check.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Italic_Check.Location = New System.Drawing.Point(224, 16)
        Me.Italic_Check.Name = "Italic_Check"
        Me.Italic_Check.Size = New System.Drawing.Size(25, 24)
        Me.Italic_Check.TabIndex = 100
        Me.Italic_Check.Text = "I"
        Me.Italic_Check.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Italic_Check.ThreeState = True
        Me.Italic_Check.UseVisualStyleBackColor = True
        '
        'Bold_Check
        '
        Me.Bold_Check.AllowDrop = True
        Me.Bold_Check.Appearance = System.Windows.Forms.Appearance.Button
        Me.Bold_Check.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Bold_Check.Enabled = False
        Me.Bold_Check.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Bold_Check.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bold_Check.Location = New System.Drawing.Point(200, 16)
        Me.Bold_Check.Name = "Bold_Check"
        Me.Bold_Check.Size = New System.Drawing.Size(25, 24)
        Me.Bold_Check.TabIndex = 96
        Me.Bold_Check.Text = "B"
        Me.Bold_Check.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Bold_Check.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.Bold_Check.ThreeState = True
        Me.Bold_Check.UseVisualStyleBackColor = False
        '
        'Strikeout_check
        '
        Me.Strikeout_check.Appearance = System.Windows.Forms.Appearance.Button
        Me.Strikeout_check.Enabled = False
        Me.Strikeout_check.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Strikeout, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Strikeout_check.Location = New System.Drawing.Point(272, 16)
        Me.Strikeout_check.Name = "Strikeout_check"
        Me.Strikeout_check.Size = New System.Drawing.Size(32, 24)
        Me.Strikeout_check.TabIndex = 99
        Me.Strikeout_check.Text = "abc"
        Me.Strikeout_check.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Strikeout_check.UseVisualStyleBackColor = True
        '
        'Underline_Check
        '
        Me.Underline_Check.Appearance = System.Windows.Forms.Appearance.Button
        Me.Underline_Check.Enabled = False
        Me.Underline_Check.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Underline_Check.Location = New System.Drawing.Point(248, 16)
        Me.Underline_Check.Name = "Underline_Check"
        Me.Underline_Check.Size = New System.Drawing.Size(25, 24)
        Me.Underline_Check.TabIndex = 98
        Me.Underline_Check.Text = "U"
        Me.Underline_Check.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Underline_Check.UseVisualStyleBackColor = True
        '
        'fontstylelabel
        '
        Me.fontstylelabel.AutoSize = True
        Me.fontstylelabel.Location = New System.Drawing.Point(224, 40)
        Me.fontstylelabel.Name = "fontstylelabel"
        Me.fontstylelabel.Size = New System.Drawing.Size(30, 13)
        Me.fontstylelabel.TabIndex = 96
        Me.fontstylelabel.Text = "Style"
        '
        'fontnamelabel
        '
        Me.fontnamelabel.AutoSize = True
        Me.fontnamelabel.Location = New System.Drawing.Point(112, 40)
        Me.fontnamelabel.Name = "fontnamelabel"
        Me.fontnamelabel.Size = New System.Drawing.Size(35, 13)
        Me.fontnamelabel.TabIndex = 93
        Me.fontnamelabel.Text = "Name"
        '
        'Caption_Group
        '
        Me.Caption_Group.Controls.Add(Me.GroupBox1)
        Me.Caption_Group.Controls.Add(Me.txtalignGroup)
        Me.Caption_Group.Controls.Add(Me.AlignGroup)
        Me.Caption_Group.Controls.Add(Me.GroupBox2)
        Me.Caption_Group.Controls.Add(Me.Font_Group)
        Me.Caption_Group.Location = New System.Drawing.Point(8, 406)
        Me.Caption_Group.Name = "Caption_Group"
        Me.Caption_Group.Size = New System.Drawing.Size(736, 80)
        Me.Caption_Group.TabIndex = 93
        Me.Caption_Group.TabStop = False
        Me.Caption_Group.Text = "Caption Options"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Spacinglabel)
        Me.GroupBox1.Controls.Add(Me.NumericUpDown4)
        Me.GroupBox1.Location = New System.Drawing.Point(258, 16)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(62, 56)
        Me.GroupBox1.TabIndex = 159
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Line "
        '
        'Spacinglabel
        '
        Me.Spacinglabel.AutoSize = True
        Me.Spacinglabel.Location = New System.Drawing.Point(8, 40)
        Me.Spacinglabel.Name = "Spacinglabel"
        Me.Spacinglabel.Size = New System.Drawing.Size(46, 13)
        Me.Spacinglabel.TabIndex = 103
        Me.Spacinglabel.Text = "Spacing"
        '
        'NumericUpDown4
        '
        Me.NumericUpDown4.Enabled = False
        Me.NumericUpDown4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown4.Location = New System.Drawing.Point(2, 16)
        Me.NumericUpDown4.Minimum = New Decimal(New Integer() {50, 0, 0, -2147483648})
        Me.NumericUpDown4.Name = "NumericUpDown4"
        Me.NumericUpDown4.Size = New System.Drawing.Size(56, 24)
        Me.NumericUpDown4.TabIndex = 102
        '
        'txtalignGroup
        '
        Me.txtalignGroup.Controls.Add(Me.BackGround_Color)
        Me.txtalignGroup.Controls.Add(Me.Backgroundcolorlabel)
        Me.txtalignGroup.Location = New System.Drawing.Point(322, 16)
        Me.txtalignGroup.Name = "txtalignGroup"
        Me.txtalignGroup.Size = New System.Drawing.Size(71, 56)
        Me.txtalignGroup.TabIndex = 98
        Me.txtalignGroup.TabStop = False
        Me.txtalignGroup.Text = "Color"
        '
        'AlignGroup
        '
        Me.AlignGroup.Controls.Add(Me.Algincenterlabel)
        Me.AlignGroup.Controls.Add(Me.alginleftlabel)
        Me.AlignGroup.Controls.Add(Me.Algin_Center)
        Me.AlignGroup.Controls.Add(Me.Align_Left)
        Me.AlignGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AlignGroup.Location = New System.Drawing.Point(183, 16)
        Me.AlignGroup.Name = "AlignGroup"
        Me.AlignGroup.Size = New System.Drawing.Size(73, 56)
        Me.AlignGroup.TabIndex = 98
        Me.AlignGroup.TabStop = False
        Me.AlignGroup.Text = "Text Align"
        '
        'Algincenterlabel
        '
        Me.Algincenterlabel.AutoSize = True
        Me.Algincenterlabel.Location = New System.Drawing.Point(29, 40)
        Me.Algincenterlabel.Name = "Algincenterlabel"
        Me.Algincenterlabel.Size = New System.Drawing.Size(38, 13)
        Me.Algincenterlabel.TabIndex = 3
        Me.Algincenterlabel.Text = "Center"
        '
        'alginleftlabel
        '
        Me.alginleftlabel.AutoSize = True
        Me.alginleftlabel.Location = New System.Drawing.Point(7, 40)
        Me.alginleftlabel.Name = "alginleftlabel"
        Me.alginleftlabel.Size = New System.Drawing.Size(25, 13)
        Me.alginleftlabel.TabIndex = 2
        Me.alginleftlabel.Text = "Left"
        '
        'Algin_Center
        '
        Me.Algin_Center.AutoSize = True
        Me.Algin_Center.Enabled = False
        Me.Algin_Center.Location = New System.Drawing.Point(42, 24)
        Me.Algin_Center.Name = "Algin_Center"
        Me.Algin_Center.Size = New System.Drawing.Size(14, 13)
        Me.Algin_Center.TabIndex = 1
        Me.Algin_Center.UseVisualStyleBackColor = True
        '
        'Align_Left
        '
        Me.Align_Left.AutoSize = True
        Me.Align_Left.Checked = True
        Me.Align_Left.Enabled = False
        Me.Align_Left.Location = New System.Drawing.Point(16, 24)
        Me.Align_Left.Name = "Align_Left"
        Me.Align_Left.Size = New System.Drawing.Size(14, 13)
        Me.Align_Left.TabIndex = 0
        Me.Align_Left.TabStop = True
        Me.Align_Left.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Align_Left.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.NumericUpDown3)
        Me.GroupBox2.Controls.Add(Me.NumericUpDown2)
        Me.GroupBox2.Controls.Add(Me.NumericUpDown1)
        Me.GroupBox2.Controls.Add(Me.mrginleftlabel)
        Me.GroupBox2.Controls.Add(Me.marginbottomLabel)
        Me.GroupBox2.Controls.Add(Me.margintoplabel)
        Me.GroupBox2.Location = New System.Drawing.Point(5, 16)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(176, 56)
        Me.GroupBox2.TabIndex = 98
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Margins"
        '
        'NumericUpDown3
        '
        Me.NumericUpDown3.Enabled = False
        Me.NumericUpDown3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown3.Location = New System.Drawing.Point(117, 16)
        Me.NumericUpDown3.Name = "NumericUpDown3"
        Me.NumericUpDown3.Size = New System.Drawing.Size(56, 24)
        Me.NumericUpDown3.TabIndex = 158
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.Enabled = False
        Me.NumericUpDown2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown2.Location = New System.Drawing.Point(59, 16)
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Size = New System.Drawing.Size(56, 24)
        Me.NumericUpDown2.TabIndex = 157
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Enabled = False
        Me.NumericUpDown1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown1.InterceptArrowKeys = False
        Me.NumericUpDown1.Location = New System.Drawing.Point(2, 16)
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {2000, 0, 0, -2147483648})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(56, 24)
        Me.NumericUpDown1.TabIndex = 156
        '
        'mrginleftlabel
        '
        Me.mrginleftlabel.AutoSize = True
        Me.mrginleftlabel.Location = New System.Drawing.Point(112, 40)
        Me.mrginleftlabel.Name = "mrginleftlabel"
        Me.mrginleftlabel.Size = New System.Drawing.Size(25, 13)
        Me.mrginleftlabel.TabIndex = 102
        Me.mrginleftlabel.Text = "Left"
        '
        'marginbottomLabel
        '
        Me.marginbottomLabel.AutoSize = True
        Me.marginbottomLabel.Location = New System.Drawing.Point(56, 40)
        Me.marginbottomLabel.Name = "marginbottomLabel"
        Me.marginbottomLabel.Size = New System.Drawing.Size(40, 13)
        Me.marginbottomLabel.TabIndex = 101
        Me.marginbottomLabel.Text = "Bottom"
        '
        'margintoplabel
        '
        Me.margintoplabel.AutoSize = True
        Me.margintoplabel.Location = New System.Drawing.Point(8, 40)
        Me.margintoplabel.Name = "margintoplabel"
        Me.margintoplabel.Size = New System.Drawing.Size(26, 13)
        Me.margintoplabel.TabIndex = 100
        Me.margintoplabel.Text = "Top"
        '
        'RadioTop
        '
        Me.RadioTop.AutoSize = True
        Me.RadioTop.Enabled = False
        Me.RadioTop.Location = New System.Drawing.Point(232, 392)
        Me.RadioTop.Name = "RadioTop"
        Me.RadioTop.Size = New System.Drawing.Size(71, 17)
        Me.RadioTop.TabIndex = 157
        Me.RadioTop.Text = "On Image"
        Me.RadioTop.UseVisualStyleBackColor = True
        '
        'Open_imagebtn
        '
        Me.Open_imagebtn.AutoSize = True
        Me.Open_imagebtn.Enabled = False
        Me.Open_imagebtn.Location = New System.Drawing.Point(552, 386)
        Me.Open_imagebtn.Name = "Open_imagebtn"
        Me.Open_imagebtn.Size = New System.Drawing.Size(87, 23)
        Me.Open_imagebtn.TabIndex = 153
        Me.Open_imagebtn.Text = "Open Image...."
        Me.Open_imagebtn.UseVisualStyleBackColor = True
        '
        'FromLabel
        '
        Me.FromLabel.AutoSize = True
        Me.FromLabel.Location = New System.Drawing.Point(152, 392)
        Me.FromLabel.Name = "FromLabel"
        Me.FromLabel.Size = New System.Drawing.Size(73, 13)
        Me.FromLabel.TabIndex = 159
        Me.FromLabel.Text = "Place Caption"
        '
        'Radiobottom
        '
        Me.Radiobottom.AutoSize = True
        Me.Radiobottom.Checked = True
        Me.Radiobottom.Enabled = False
        Me.Radiobottom.Location = New System.Drawing.Point(320, 392)
        Me.Radiobottom.Name = "Radiobottom"
        Me.Radiobottom.Size = New System.Drawing.Size(75, 17)
        Me.Radiobottom.TabIndex = 158
        Me.Radiobottom.TabStop = True
        Me.Radiobottom.Text = "On Bottom"
        Me.Radiobottom.UseVisualStyleBackColor = True
        '
        'Margin_Right
        '
        Me.Margin_Right.Enabled = False
        Me.Margin_Right.Location = New System.Drawing.Point(520, 656)
        Me.Margin_Right.Name = "Margin_Right"
        Me.Margin_Right.Size = New System.Drawing.Size(24, 20)
        Me.Margin_Right.TabIndex = 99
        Me.Margin_Right.Text = "10"
        Me.Margin_Right.Visible = False
        '
        'Margin_left
        '
        Me.Margin_left.Enabled = False
        Me.Margin_left.Location = New System.Drawing.Point(494, 656)
        Me.Margin_left.Name = "Margin_left"
        Me.Margin_left.Size = New System.Drawing.Size(24, 20)
        Me.Margin_left.TabIndex = 99
        Me.Margin_left.Text = "10"
        Me.Margin_left.Visible = False
        '
        'Margin_Botton
        '
        Me.Margin_Botton.Enabled = False
        Me.Margin_Botton.Location = New System.Drawing.Point(464, 656)
        Me.Margin_Botton.Name = "Margin_Botton"
        Me.Margin_Botton.Size = New System.Drawing.Size(24, 20)
        Me.Margin_Botton.TabIndex = 1
        Me.Margin_Botton.Text = "10"
        Me.Margin_Botton.Visible = False
        '
        'Margin_top
        '
        Me.Margin_top.Enabled = False
        Me.Margin_top.Location = New System.Drawing.Point(432, 656)
        Me.Margin_top.Name = "Margin_top"
        Me.Margin_top.Size = New System.Drawing.Size(25, 20)
        Me.Margin_top.TabIndex = 0
        Me.Margin_top.Text = "10"
        Me.Margin_top.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Margin_top.Visible = False
        '
        'Image_Width
        '
        Me.Image_Width.Location = New System.Drawing.Point(917, 282)
        Me.Image_Width.Name = "Image_Width"
        Me.Image_Width.Size = New System.Drawing.Size(72, 20)
        Me.Image_Width.TabIndex = 5
        Me.Image_Width.Visible = False
        '
        'Image_Height
        '
        Me.Image_Height.Location = New System.Drawing.Point(917, 254)
        Me.Image_Height.Name = "Image_Height"
        Me.Image_Height.Size = New System.Drawing.Size(72, 20)
        Me.Image_Height.TabIndex = 4
        Me.Image_Height.Visible = False
        '
        'Imagenamelabel
        '
        Me.Imagenamelabel.AutoSize = True
        Me.Imagenamelabel.Location = New System.Drawing.Point(104, 598)
        Me.Imagenamelabel.Name = "Imagenamelabel"
        Me.Imagenamelabel.Size = New System.Drawing.Size(70, 13)
        Me.Imagenamelabel.TabIndex = 95
        Me.Imagenamelabel.Text = "Image Name:"
        '
        'imagewidthlabel
        '
        Me.imagewidthlabel.AutoSize = True
        Me.imagewidthlabel.Location = New System.Drawing.Point(104, 630)
        Me.imagewidthlabel.Name = "imagewidthlabel"
        Me.imagewidthlabel.Size = New System.Drawing.Size(70, 13)
        Me.imagewidthlabel.TabIndex = 2
        Me.imagewidthlabel.Text = "Image Width:"
        '
        'imagehieghtlabel
        '
        Me.imagehieghtlabel.AutoSize = True
        Me.imagehieghtlabel.Location = New System.Drawing.Point(104, 614)
        Me.imagehieghtlabel.Name = "imagehieghtlabel"
        Me.imagehieghtlabel.Size = New System.Drawing.Size(73, 13)
        Me.imagehieghtlabel.TabIndex = 0
        Me.imagehieghtlabel.Text = "Image Height:"
        '
        'String_Width
        '
        Me.String_Width.Location = New System.Drawing.Point(220, 728)
        Me.String_Width.Name = "String_Width"
        Me.String_Width.Size = New System.Drawing.Size(40, 20)
        Me.String_Width.TabIndex = 96
        Me.String_Width.Visible = False
        '
        'String_Height
        '
        Me.String_Height.Location = New System.Drawing.Point(291, 732)
        Me.String_Height.Name = "String_Height"
        Me.String_Height.Size = New System.Drawing.Size(40, 20)
        Me.String_Height.TabIndex = 97
        Me.String_Height.Visible = False
        '
        'TempFileName
        '
        Me.TempFileName.AutoSize = True
        Me.TempFileName.Location = New System.Drawing.Point(284, 728)
        Me.TempFileName.Name = "TempFileName"
        Me.TempFileName.Size = New System.Drawing.Size(12, 13)
        Me.TempFileName.TabIndex = 98
        Me.TempFileName.Text = "x"
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'L1Height
        '
        Me.L1Height.Location = New System.Drawing.Point(792, 48)
        Me.L1Height.Name = "L1Height"
        Me.L1Height.Size = New System.Drawing.Size(48, 20)
        Me.L1Height.TabIndex = 99
        Me.L1Height.Visible = False
        '
        'L1width
        '
        Me.L1width.Location = New System.Drawing.Point(848, 48)
        Me.L1width.Name = "L1width"
        Me.L1width.Size = New System.Drawing.Size(48, 20)
        Me.L1width.TabIndex = 100
        Me.L1width.Visible = False
        '
        'L1rawtext
        '
        Me.L1rawtext.Location = New System.Drawing.Point(792, 72)
        Me.L1rawtext.Name = "L1rawtext"
        Me.L1rawtext.Size = New System.Drawing.Size(104, 20)
        Me.L1rawtext.TabIndex = 101
        Me.L1rawtext.Visible = False
        '
        'L1text
        '
        Me.L1text.Location = New System.Drawing.Point(792, 96)
        Me.L1text.Name = "L1text"
        Me.L1text.Size = New System.Drawing.Size(104, 20)
        Me.L1text.TabIndex = 102
        Me.L1text.Visible = False
        '
        'L2text
        '
        Me.L2text.Location = New System.Drawing.Point(932, 97)
        Me.L2text.Name = "L2text"
        Me.L2text.Size = New System.Drawing.Size(104, 20)
        Me.L2text.TabIndex = 106
        Me.L2text.Visible = False
        '
        'L2rawtext
        '
        Me.L2rawtext.Location = New System.Drawing.Point(932, 73)
        Me.L2rawtext.Name = "L2rawtext"
        Me.L2rawtext.Size = New System.Drawing.Size(104, 20)
        Me.L2rawtext.TabIndex = 105
        Me.L2rawtext.Visible = False
        '
        'L2width
        '
        Me.L2width.Location = New System.Drawing.Point(988, 49)
        Me.L2width.Name = "L2width"
        Me.L2width.Size = New System.Drawing.Size(48, 20)
        Me.L2width.TabIndex = 104
        Me.L2width.Visible = False
        '
        'L2height
        '
        Me.L2height.Location = New System.Drawing.Point(932, 49)
        Me.L2height.Name = "L2height"
        Me.L2height.Size = New System.Drawing.Size(48, 20)
        Me.L2height.TabIndex = 103
        Me.L2height.Visible = False
        '
        'L3text
        '
        Me.L3text.Location = New System.Drawing.Point(791, 189)
        Me.L3text.Name = "L3text"
        Me.L3text.Size = New System.Drawing.Size(104, 20)
        Me.L3text.TabIndex = 110
        Me.L3text.Visible = False
        '
        'L3rawtext
        '
        Me.L3rawtext.Location = New System.Drawing.Point(791, 165)
        Me.L3rawtext.Name = "L3rawtext"
        Me.L3rawtext.Size = New System.Drawing.Size(104, 20)
        Me.L3rawtext.TabIndex = 109
        Me.L3rawtext.Visible = False
        '
        'L3width
        '
        Me.L3width.Location = New System.Drawing.Point(847, 141)
        Me.L3width.Name = "L3width"
        Me.L3width.Size = New System.Drawing.Size(48, 20)
        Me.L3width.TabIndex = 108
        Me.L3width.Visible = False
        '
        'L3height
        '
        Me.L3height.Location = New System.Drawing.Point(791, 141)
        Me.L3height.Name = "L3height"
        Me.L3height.Size = New System.Drawing.Size(48, 20)
        Me.L3height.TabIndex = 107
        Me.L3height.Visible = False
        '
        'L4text
        '
        Me.L4text.Location = New System.Drawing.Point(924, 191)
        Me.L4text.Name = "L4text"
        Me.L4text.Size = New System.Drawing.Size(104, 20)
        Me.L4text.TabIndex = 114
        Me.L4text.Visible = False
        '
        'L4rawtext
        '
        Me.L4rawtext.Location = New System.Drawing.Point(924, 167)
        Me.L4rawtext.Name = "L4rawtext"
        Me.L4rawtext.Size = New System.Drawing.Size(104, 20)
        Me.L4rawtext.TabIndex = 113
        Me.L4rawtext.Visible = False
        '
        'L4width
        '
        Me.L4width.Location = New System.Drawing.Point(980, 143)
        Me.L4width.Name = "L4width"
        Me.L4width.Size = New System.Drawing.Size(48, 20)
        Me.L4width.TabIndex = 112
        Me.L4width.Visible = False
        '
        'L4height
        '
        Me.L4height.Location = New System.Drawing.Point(924, 143)
        Me.L4height.Name = "L4height"
        Me.L4height.Size = New System.Drawing.Size(48, 20)
        Me.L4height.TabIndex = 111
        Me.L4height.Visible = False
        '
        'L5text
        '
        Me.L5text.Location = New System.Drawing.Point(790, 284)
        Me.L5text.Name = "L5text"
        Me.L5text.Size = New System.Drawing.Size(104, 20)
        Me.L5text.TabIndex = 118
        Me.L5text.Visible = False
        '
        'L5rawtext
        '
        Me.L5rawtext.Location = New System.Drawing.Point(790, 260)
        Me.L5rawtext.Name = "L5rawtext"
        Me.L5rawtext.Size = New System.Drawing.Size(104, 20)
        Me.L5rawtext.TabIndex = 117
        Me.L5rawtext.Visible = False
        '
        'L5width
        '
        Me.L5width.Location = New System.Drawing.Point(846, 236)
        Me.L5width.Name = "L5width"
        Me.L5width.Size = New System.Drawing.Size(48, 20)
        Me.L5width.TabIndex = 116
        Me.L5width.Visible = False
        '
        'L5height
        '
        Me.L5height.Location = New System.Drawing.Point(789, 237)
        Me.L5height.Name = "L5height"
        Me.L5height.Size = New System.Drawing.Size(48, 20)
        Me.L5height.TabIndex = 115
        Me.L5height.Visible = False
        '
        'LiuneLabel1
        '
        Me.LiuneLabel1.AutoSize = True
        Me.LiuneLabel1.Location = New System.Drawing.Point(792, 32)
        Me.LiuneLabel1.Name = "LiuneLabel1"
        Me.LiuneLabel1.Size = New System.Drawing.Size(19, 13)
        Me.LiuneLabel1.TabIndex = 119
        Me.LiuneLabel1.Text = "L1"
        Me.LiuneLabel1.Visible = False
        '
        'LineLabel2
        '
        Me.LineLabel2.AutoSize = True
        Me.LineLabel2.Location = New System.Drawing.Point(932, 33)
        Me.LineLabel2.Name = "LineLabel2"
        Me.LineLabel2.Size = New System.Drawing.Size(19, 13)
        Me.LineLabel2.TabIndex = 120
        Me.LineLabel2.Text = "L2"
        Me.LineLabel2.Visible = False
        '
        'LLabel3
        '
        Me.LLabel3.AutoSize = True
        Me.LLabel3.Location = New System.Drawing.Point(793, 125)
        Me.LLabel3.Name = "LLabel3"
        Me.LLabel3.Size = New System.Drawing.Size(19, 13)
        Me.LLabel3.TabIndex = 121
        Me.LLabel3.Text = "L3"
        Me.LLabel3.Visible = False
        '
        'LineLabel4
        '
        Me.LineLabel4.AutoSize = True
        Me.LineLabel4.Location = New System.Drawing.Point(924, 127)
        Me.LineLabel4.Name = "LineLabel4"
        Me.LineLabel4.Size = New System.Drawing.Size(19, 13)
        Me.LineLabel4.TabIndex = 122
        Me.LineLabel4.Text = "L4"
        Me.LineLabel4.Visible = False
        '
        'LineLabel5
        '
        Me.LineLabel5.AutoSize = True
        Me.LineLabel5.Location = New System.Drawing.Point(790, 220)
        Me.LineLabel5.Name = "LineLabel5"
        Me.LineLabel5.Size = New System.Drawing.Size(19, 13)
        Me.LineLabel5.TabIndex = 123
        Me.LineLabel5.Text = "L5"
        Me.LineLabel5.Visible = False
        '
        'code
        '
        Me.code.Location = New System.Drawing.Point(809, 664)
        Me.code.Name = "code"
        Me.code.Size = New System.Drawing.Size(80, 20)
        Me.code.TabIndex = 124
        Me.code.Visible = False
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(798, 601)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 53)
        Me.Label6.TabIndex = 125
        Me.Label6.Text = "To remove watermark enter my last name here."
        Me.Label6.Visible = False
        '
        'Folder_name
        '
        Me.Folder_name.Location = New System.Drawing.Point(904, 230)
        Me.Folder_name.Name = "Folder_name"
        Me.Folder_name.Size = New System.Drawing.Size(96, 20)
        Me.Folder_name.TabIndex = 126
        Me.Folder_name.Visible = False
        '
        'ImageNumber
        '
        Me.ImageNumber.Location = New System.Drawing.Point(384, 622)
        Me.ImageNumber.Name = "ImageNumber"
        Me.ImageNumber.Size = New System.Drawing.Size(53, 20)
        Me.ImageNumber.TabIndex = 132
        Me.ImageNumber.Visible = False
        '
        'listc
        '
        Me.listc.AutoSize = True
        Me.listc.Location = New System.Drawing.Point(464, 626)
        Me.listc.Name = "listc"
        Me.listc.Size = New System.Drawing.Size(13, 13)
        Me.listc.TabIndex = 131
        Me.listc.Text = "0"
        Me.listc.Visible = False
        '
        'oflabel
        '
        Me.oflabel.AutoSize = True
        Me.oflabel.Location = New System.Drawing.Point(440, 626)
        Me.oflabel.Name = "oflabel"
        Me.oflabel.Size = New System.Drawing.Size(18, 13)
        Me.oflabel.TabIndex = 130
        Me.oflabel.Text = "Of"
        Me.oflabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.oflabel.Visible = False
        '
        'ForwardBtn
        '
        Me.ForwardBtn.Location = New System.Drawing.Point(344, 622)
        Me.ForwardBtn.Name = "ForwardBtn"
        Me.ForwardBtn.Size = New System.Drawing.Size(33, 20)
        Me.ForwardBtn.TabIndex = 129
        Me.ForwardBtn.Text = ">"
        Me.ForwardBtn.UseVisualStyleBackColor = True
        Me.ForwardBtn.Visible = False
        '
        'HomeBtn
        '
        Me.HomeBtn.Location = New System.Drawing.Point(288, 622)
        Me.HomeBtn.Name = "HomeBtn"
        Me.HomeBtn.Size = New System.Drawing.Size(51, 20)
        Me.HomeBtn.TabIndex = 128
        Me.HomeBtn.Text = "Home"
        Me.HomeBtn.UseVisualStyleBackColor = True
        Me.HomeBtn.Visible = False
        '
        'BackBtn
        '
        Me.BackBtn.Location = New System.Drawing.Point(240, 622)
        Me.BackBtn.Name = "BackBtn"
        Me.BackBtn.Size = New System.Drawing.Size(42, 20)
        Me.BackBtn.TabIndex = 127
        Me.BackBtn.Text = "<"
        Me.BackBtn.UseVisualStyleBackColor = True
        Me.BackBtn.Visible = False
        '
        'numID
        '
        Me.numID.Location = New System.Drawing.Point(1007, 272)
        Me.numID.Name = "numID"
        Me.numID.Size = New System.Drawing.Size(24, 20)
        Me.numID.TabIndex = 133
        Me.numID.Text = "0"
        Me.numID.Visible = False
        '
        'imageh
        '
        Me.imageh.AutoSize = True
        Me.imageh.Location = New System.Drawing.Point(176, 614)
        Me.imageh.Name = "imageh"
        Me.imageh.Size = New System.Drawing.Size(13, 13)
        Me.imageh.TabIndex = 134
        Me.imageh.Text = "0"
        '
        'imagew
        '
        Me.imagew.AutoSize = True
        Me.imagew.Location = New System.Drawing.Point(176, 630)
        Me.imagew.Name = "imagew"
        Me.imagew.Size = New System.Drawing.Size(13, 13)
        Me.imagew.TabIndex = 135
        Me.imagew.Text = "0"
        '
        'Captiontextlabel
        '
        Me.Captiontextlabel.AutoSize = True
        Me.Captiontextlabel.Location = New System.Drawing.Point(11, 487)
        Me.Captiontextlabel.Name = "Captiontextlabel"
        Me.Captiontextlabel.Size = New System.Drawing.Size(67, 13)
        Me.Captiontextlabel.TabIndex = 136
        Me.Captiontextlabel.Text = "Caption Text" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Exif_List
        '
        Me.Exif_List.FormattingEnabled = True
        Me.Exif_List.Location = New System.Drawing.Point(348, 728)
        Me.Exif_List.Name = "Exif_List"
        Me.Exif_List.ScrollAlwaysVisible = True
        Me.Exif_List.Size = New System.Drawing.Size(346, 82)
        Me.Exif_List.TabIndex = 137
        Me.Exif_List.Visible = False
        '
        'Meta_Image_description
        '
        Me.Meta_Image_description.Location = New System.Drawing.Point(804, 406)
        Me.Meta_Image_description.Multiline = True
        Me.Meta_Image_description.Name = "Meta_Image_description"
        Me.Meta_Image_description.Size = New System.Drawing.Size(114, 52)
        Me.Meta_Image_description.TabIndex = 138
        Me.Meta_Image_description.Visible = False
        '
        'Casebox
        '
        Me.Casebox.Location = New System.Drawing.Point(828, 367)
        Me.Casebox.Name = "Casebox"
        Me.Casebox.Size = New System.Drawing.Size(66, 20)
        Me.Casebox.TabIndex = 139
        Me.Casebox.Visible = False
        '
        'Image_descriptionlabel
        '
        Me.Image_descriptionlabel.AutoSize = True
        Me.Image_descriptionlabel.Location = New System.Drawing.Point(798, 390)
        Me.Image_descriptionlabel.Name = "Image_descriptionlabel"
        Me.Image_descriptionlabel.Size = New System.Drawing.Size(92, 13)
        Me.Image_descriptionlabel.TabIndex = 140
        Me.Image_descriptionlabel.Text = "Image Description"
        Me.Image_descriptionlabel.Visible = False
        '
        'Meta_Software
        '
        Me.Meta_Software.Location = New System.Drawing.Point(807, 480)
        Me.Meta_Software.Name = "Meta_Software"
        Me.Meta_Software.Size = New System.Drawing.Size(68, 20)
        Me.Meta_Software.TabIndex = 141
        Me.Meta_Software.Visible = False
        '
        'Imgdesbtn
        '
        Me.Imgdesbtn.Location = New System.Drawing.Point(958, 417)
        Me.Imgdesbtn.Name = "Imgdesbtn"
        Me.Imgdesbtn.Size = New System.Drawing.Size(75, 23)
        Me.Imgdesbtn.TabIndex = 142
        Me.Imgdesbtn.Text = "Button1"
        Me.Imgdesbtn.UseVisualStyleBackColor = True
        Me.Imgdesbtn.Visible = False
        '
        'lastsaved
        '
        Me.lastsaved.Location = New System.Drawing.Point(926, 376)
        Me.lastsaved.Name = "lastsaved"
        Me.lastsaved.Size = New System.Drawing.Size(86, 20)
        Me.lastsaved.TabIndex = 143
        Me.lastsaved.Text = "C:\test.jpg"
        Me.lastsaved.Visible = False
        Me.lastsaved.WordWrap = False
        '
        'lslabel
        '
        Me.lslabel.AutoSize = True
        Me.lslabel.Location = New System.Drawing.Point(927, 351)
        Me.lslabel.Name = "lslabel"
        Me.lslabel.Size = New System.Drawing.Size(59, 13)
        Me.lslabel.TabIndex = 144
        Me.lslabel.Text = "Last saved"
        Me.lslabel.Visible = False
        '
        'SaveImgDesc
        '
        Me.SaveImgDesc.AutoSize = True
        Me.SaveImgDesc.Enabled = False
        Me.SaveImgDesc.Location = New System.Drawing.Point(312, 487)
        Me.SaveImgDesc.Name = "SaveImgDesc"
        Me.SaveImgDesc.Size = New System.Drawing.Size(213, 17)
        Me.SaveImgDesc.TabIndex = 145
        Me.SaveImgDesc.Text = "Use Caption Text as Image Description "
        Me.SaveImgDesc.UseVisualStyleBackColor = True
        '
        'UseImgDesc
        '
        Me.UseImgDesc.AutoSize = True
        Me.UseImgDesc.Enabled = False
        Me.UseImgDesc.Location = New System.Drawing.Point(101, 487)
        Me.UseImgDesc.Name = "UseImgDesc"
        Me.UseImgDesc.Size = New System.Drawing.Size(210, 17)
        Me.UseImgDesc.TabIndex = 146
        Me.UseImgDesc.Text = "Use Image Description as Caption Text"
        Me.UseImgDesc.UseVisualStyleBackColor = True
        '
        'Meta_Software_Release
        '
        Me.Meta_Software_Release.Location = New System.Drawing.Point(810, 525)
        Me.Meta_Software_Release.Name = "Meta_Software_Release"
        Me.Meta_Software_Release.Size = New System.Drawing.Size(79, 20)
        Me.Meta_Software_Release.TabIndex = 147
        Me.Meta_Software_Release.Visible = False
        '
        'Softwarereleaselabel
        '
        Me.Softwarereleaselabel.AutoSize = True
        Me.Softwarereleaselabel.Location = New System.Drawing.Point(812, 507)
        Me.Softwarereleaselabel.Name = "Softwarereleaselabel"
        Me.Softwarereleaselabel.Size = New System.Drawing.Size(91, 13)
        Me.Softwarereleaselabel.TabIndex = 148
        Me.Softwarereleaselabel.Text = "Software Release"
        Me.Softwarereleaselabel.Visible = False
        '
        'softwarelabel
        '
        Me.softwarelabel.AutoSize = True
        Me.softwarelabel.Location = New System.Drawing.Point(810, 462)
        Me.softwarelabel.Name = "softwarelabel"
        Me.softwarelabel.Size = New System.Drawing.Size(49, 13)
        Me.softwarelabel.TabIndex = 149
        Me.softwarelabel.Text = "Software"
        Me.softwarelabel.Visible = False
        '
        'RegBtn
        '
        Me.RegBtn.Location = New System.Drawing.Point(958, 458)
        Me.RegBtn.Name = "RegBtn"
        Me.RegBtn.Size = New System.Drawing.Size(67, 23)
        Me.RegBtn.TabIndex = 150
        Me.RegBtn.Text = "reg"
        Me.RegBtn.UseVisualStyleBackColor = True
        Me.RegBtn.Visible = False
        '
        'Unreg
        '
        Me.Unreg.Location = New System.Drawing.Point(950, 513)
        Me.Unreg.Name = "Unreg"
        Me.Unreg.Size = New System.Drawing.Size(75, 23)
        Me.Unreg.TabIndex = 151
        Me.Unreg.Text = "Unreg"
        Me.Unreg.UseVisualStyleBackColor = True
        Me.Unreg.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(632, 638)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 13)
        Me.Label1.TabIndex = 152
        Me.Label1.Text = "Version 2.0 "
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'JpgASSocProgram
        '
        Me.JpgASSocProgram.Location = New System.Drawing.Point(804, 316)
        Me.JpgASSocProgram.Name = "JpgASSocProgram"
        Me.JpgASSocProgram.Size = New System.Drawing.Size(57, 20)
        Me.JpgASSocProgram.TabIndex = 154
        Me.JpgASSocProgram.Visible = False
        '
        'saveimdesonly
        '
        Me.saveimdesonly.AutoSize = True
        Me.saveimdesonly.Enabled = False
        Me.saveimdesonly.Location = New System.Drawing.Point(526, 487)
        Me.saveimdesonly.Name = "saveimdesonly"
        Me.saveimdesonly.Size = New System.Drawing.Size(222, 17)
        Me.saveimdesonly.TabIndex = 155
        Me.saveimdesonly.Text = "No Caption Save Image Decsription Only."
        Me.saveimdesonly.UseVisualStyleBackColor = True
        '
        'Original_Image
        '
        Me.Original_Image.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.Original_Image.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Original_Image.Location = New System.Drawing.Point(8, 24)
        Me.Original_Image.Name = "Original_Image"
        Me.Original_Image.Size = New System.Drawing.Size(736, 358)
        Me.Original_Image.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Original_Image.TabIndex = 1
        Me.Original_Image.TabStop = False
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = ""
        '
        'attachbtn
        '
        Me.attachbtn.Enabled = False
        Me.attachbtn.Location = New System.Drawing.Point(8, 382)
        Me.attachbtn.Name = "attachbtn"
        Me.attachbtn.Size = New System.Drawing.Size(112, 24)
        Me.attachbtn.TabIndex = 160
        Me.attachbtn.Text = "Add New Caption"
        Me.attachbtn.UseVisualStyleBackColor = True
        '
        'TempSave
        '
        Me.TempSave.Location = New System.Drawing.Point(8, 664)
        Me.TempSave.Name = "TempSave"
        Me.TempSave.Size = New System.Drawing.Size(120, 20)
        Me.TempSave.TabIndex = 161
        '
        'Splchk
        '
        Me.Splchk.AutoSize = True
        Me.Splchk.Checked = True
        Me.Splchk.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Splchk.Location = New System.Drawing.Point(416, 392)
        Me.Splchk.Name = "Splchk"
        Me.Splchk.Size = New System.Drawing.Size(100, 17)
        Me.Splchk.TabIndex = 162
        Me.Splchk.Text = "Spell Check On"
        Me.Splchk.UseVisualStyleBackColor = True
        '
        'Photo_Caption
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(753, 663)
        Me.Controls.Add(Me.Splchk)
        Me.Controls.Add(Me.TempSave)
        Me.Controls.Add(Me.attachbtn)
        Me.Controls.Add(Me.saveimdesonly)
        Me.Controls.Add(Me.RadioTop)
        Me.Controls.Add(Me.Radiobottom)
        Me.Controls.Add(Me.JpgASSocProgram)
        Me.Controls.Add(Me.FromLabel)
        Me.Controls.Add(Me.Open_imagebtn)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Unreg)
        Me.Controls.Add(Me.RegBtn)
        Me.Controls.Add(Me.Margin_Right)
        Me.Controls.Add(Me.Margin_top)
        Me.Controls.Add(Me.Font_Size)
        Me.Controls.Add(Me.Font_Button)
        Me.Controls.Add(Me.Margin_left)
        Me.Controls.Add(Me.softwarelabel)
        Me.Controls.Add(Me.Margin_Botton)
        Me.Controls.Add(Me.Softwarereleaselabel)
        Me.Controls.Add(Me.Meta_Software_Release)
        Me.Controls.Add(Me.UseImgDesc)
        Me.Controls.Add(Me.SaveImgDesc)
        Me.Controls.Add(Me.lslabel)
        Me.Controls.Add(Me.lastsaved)
        Me.Controls.Add(Me.Imgdesbtn)
        Me.Controls.Add(Me.Meta_Software)
        Me.Controls.Add(Me.Image_descriptionlabel)
        Me.Controls.Add(Me.Casebox)
        Me.Controls.Add(Me.Meta_Image_description)
        Me.Controls.Add(Me.Exif_List)
        Me.Controls.Add(Me.Captiontextlabel)
        Me.Controls.Add(Me.imagew)
        Me.Controls.Add(Me.imageh)
        Me.Controls.Add(Me.numID)
        Me.Controls.Add(Me.ImageNumber)
        Me.Controls.Add(Me.listc)
        Me.Controls.Add(Me.oflabel)
        Me.Controls.Add(Me.ForwardBtn)
        Me.Controls.Add(Me.HomeBtn)
        Me.Controls.Add(Me.BackBtn)
        Me.Controls.Add(Me.Imagenamelabel)
        Me.Controls.Add(Me.Image_Width)
        Me.Controls.Add(Me.Image_Name)
        Me.Controls.Add(Me.imagewidthlabel)
        Me.Controls.Add(Me.Folder_name)
        Me.Controls.Add(Me.imagehieghtlabel)
        Me.Controls.Add(Me.Image_Height)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.code)
        Me.Controls.Add(Me.LineLabel5)
        Me.Controls.Add(Me.LineLabel4)
        Me.Controls.Add(Me.LLabel3)
        Me.Controls.Add(Me.LineLabel2)
        Me.Controls.Add(Me.LiuneLabel1)
        Me.Controls.Add(Me.L5text)
        Me.Controls.Add(Me.L5rawtext)
        Me.Controls.Add(Me.L5width)
        Me.Controls.Add(Me.L5height)
        Me.Controls.Add(Me.L4text)
        Me.Controls.Add(Me.L4rawtext)
        Me.Controls.Add(Me.L4width)
        Me.Controls.Add(Me.L4height)
        Me.Controls.Add(Me.L3text)
        Me.Controls.Add(Me.L3rawtext)
        Me.Controls.Add(Me.L3width)
        Me.Controls.Add(Me.L3height)
        Me.Controls.Add(Me.L2text)
        Me.Controls.Add(Me.L2rawtext)
        Me.Controls.Add(Me.L2width)
        Me.Controls.Add(Me.L2height)
        Me.Controls.Add(Me.L1text)
        Me.Controls.Add(Me.L1rawtext)
        Me.Controls.Add(Me.L1width)
        Me.Controls.Add(Me.L1Height)
        Me.Controls.Add(Me.TempFileName)
        Me.Controls.Add(Me.String_Height)
        Me.Controls.Add(Me.String_Width)
        Me.Controls.Add(Me.Original_Image)
        Me.Controls.Add(Me.Caption_Group)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Browse_Button)
        Me.Controls.Add(Me.Create_Caption)
        Me.Controls.Add(Me.CaptionTXT)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Photo_Caption"
        Me.Text = "Photo Caption Creator"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Font_Group.ResumeLayout(False)
        Me.Font_Group.PerformLayout()
        CType(Me.NumericUpDown5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Caption_Group.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.txtalignGroup.ResumeLayout(False)
        Me.txtalignGroup.PerformLayout()
        Me.AlignGroup.ResumeLayout(False)
        Me.AlignGroup.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Original_Image, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
