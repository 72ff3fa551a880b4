Namespace Forms
Partial Class Main
    Inherits VellaZa.Suite.Metro.Forms.MetroForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.labInformation_License_Edition.ThemeColor = VellaZa.Suite.Metro.Themes.AccentedColors.Blue
        Me.labInformation_License_Description.BackColor = System.Drawing.Color.Transparent
        Me.labInformation_License_Description.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labInformation_License_Description.IgnoreTextFlags = True
        Me.labInformation_License_Description.Location = New System.Drawing.Point(156, 45)
        Me.labInformation_License_Description.Name = "labInformation_License_Description"
        Me.labInformation_License_Description.Size = New System.Drawing.Size(371, 16)
        Me.labInformation_License_Description.TabIndex = 43
        Me.labInformation_License_Description.Text = "Please consider purchasing a license to unlock the full version"
        Me.labInformation_License_Description.ThemeColor = VellaZa.Suite.Metro.Themes.AccentedColors.Pink
        Me.MetroLabel1.BackColor = System.Drawing.Color.Transparent
        Me.MetroLabel1.Font = New System.Drawing.Font("Segoe UI Light", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MetroLabel1.IgnoreTextFlags = True
        Me.MetroLabel1.Location = New System.Drawing.Point(137, 3)
        Me.MetroLabel1.Name = "MetroLabel1"
        Me.MetroLabel1.Size = New System.Drawing.Size(129, 54)
        Me.MetroLabel1.TabIndex = 2
        Me.MetroLabel1.Text = "License"
        Me.MetroLabel1.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.MetroLabel1.ThemeColor = VellaZa.Suite.Metro.Themes.AccentedColors.Steel
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.sizes_rgb_certificate
        Me.PictureBox1.Location = New System.Drawing.Point(9, 9)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(128, 128)
        Me.PictureBox1.TabIndex = 10
        Me.PictureBox1.TabStop = False
        Me.panelInformation_About.BackgroundImage = My.Resources.Resources.sizes_faded_12_
        Me.panelInformation_About.BackgroundImagePadding = New System.Drawing.Point(40, 70)
        Me.panelInformation_About.Controls.Add(Me.labInformation_About_Documentation)
        Me.panelInformation_About.Controls.Add(Me.lnkInformation_About_Documentation)
        Me.panelInformation_About.Controls.Add(Me.lnkInformation_About_Software)
        Me.panelInformation_About.Controls.Add(Me.lnkInformation_About_MyOtherSoftware)
        Me.panelInformation_About.Controls.Add(Me.lnkInformation_About_VellaZa)
        Me.panelInformation_About.Controls.Add(Me.labInformation_About_Email)
        Me.panelInformation_About.Controls.Add(Me.lnkInformation_About_Email)
        Me.panelInformation_About.Controls.Add(Me.labInformation_About_Website)
        Me.panelInformation_About.Controls.Add(Me.lnkInformation_About_Website)
        Me.panelInformation_About.Controls.Add(Me.labInformation_About_Forum)
        Me.panelInformation_About.Controls.Add(Me.lnkInformation_About_Forum)
        Me.panelInformation_About.Controls.Add(Me.labInformation_About_CheckForUpdate)
        Me.panelInformation_About.Controls.Add(Me.MetroLabel4)
        Me.panelInformation_About.Controls.Add(Me.labInformation_About_Cpu)
        Me.panelInformation_About.Controls.Add(Me.labInformation_About_ReleaseDate)
        Me.panelInformation_About.Controls.Add(Me.labInformation_About_Version)
        Me.panelInformation_About.Controls.Add(Me.labAbout_Title)
        Me.panelInformation_About.Controls.Add(Me.picInformation_About_Logo)
        Me.panelInformation_About.Location = New System.Drawing.Point(201, 70)
        Me.panelInformation_About.Name = "panelInformation_About"
        Me.panelInformation_About.Size = New System.Drawing.Size(679, 493)
        Me.panelInformation_About.TabIndex = 14
        Me.labInformation_About_Documentation.BackColor = System.Drawing.Color.Transparent
        Me.labInformation_About_Documentation.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labInformation_About_Documentation.IgnoreTextFlags = True
        Me.labInformation_About_Documentation.Location = New System.Drawing.Point(156, 221)
        Me.labInformation_About_Documentation.Name = "labInformation_About_Documentation"
        Me.labInformation_About_Documentation.Size = New System.Drawing.Size(142, 17)
        Me.labInformation_About_Documentation.TabIndex = 18
        Me.labInformation_About_Documentation.Text = "Documentation"
        Me.labInformation_About_Documentation.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.labInformation_About_Documentation.ThemeColor = VellaZa.Suite.Metro.Themes.AccentedColors.Blue
        Me.lnkInformation_About_MyOtherSoftware.BackColor = System.Drawing.Color.Transparent
        Me.lnkInformation_About_MyOtherSoftware.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkInformation_About_MyOtherSoftware.IgnoreTextFlags = True
        Me.lnkInformation_About_MyOtherSoftware.Location = New System.Drawing.Point(156, 328)
        Me.lnkInformation_About_MyOtherSoftware.Name = "lnkInformation_About_MyOtherSoftware"
        Me.lnkInformation_About_MyOtherSoftware.Size = New System.Drawing.Size(142, 17)
        Me.lnkInformation_About_MyOtherSoftware.TabIndex = 15
        Me.lnkInformation_About_MyOtherSoftware.Text = "My Other Software"
        Me.lnkInformation_About_MyOtherSoftware.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lnkInformation_About_MyOtherSoftware.ThemeColor = VellaZa.Suite.Metro.Themes.AccentedColors.Blue
        Me.labInformation_About_Email.BackColor = System.Drawing.Color.Transparent
        Me.labInformation_About_Email.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labInformation_About_Email.IgnoreTextFlags = True
        Me.labInformation_About_Email.Location = New System.Drawing.Point(156, 292)
        Me.labInformation_About_Email.Name = "labInformation_About_Email"
        Me.labInformation_About_Email.Size = New System.Drawing.Size(142, 17)
        Me.labInformation_About_Email.TabIndex = 13
        Me.labInformation_About_Email.Text = "Email"
        Me.labInformation_About_Email.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.labInformation_About_Email.ThemeColor = VellaZa.Suite.Metro.Themes.AccentedColors.Blue
        Me.labInformation_About_Website.BackColor = System.Drawing.Color.Transparent
        Me.labInformation_About_Website.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labInformation_About_Website.IgnoreTextFlags = True
        Me.labInformation_About_Website.Location = New System.Drawing.Point(156, 254)
        Me.labInformation_About_Website.Name = "labInformation_About_Website"
        Me.labInformation_About_Website.Size = New System.Drawing.Size(142, 17)
        Me.labInformation_About_Website.TabIndex = 11
        Me.labInformation_About_Website.Text = "Glassix Website"
        Me.labInformation_About_Website.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.labInformation_About_Website.ThemeColor = VellaZa.Suite.Metro.Themes.AccentedColors.Blue
        Me.labInformation_About_Forum.BackColor = System.Drawing.Color.Transparent
        Me.labInformation_About_Forum.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labInformation_About_Forum.IgnoreTextFlags = True
        Me.labInformation_About_Forum.Location = New System.Drawing.Point(156, 273)
        Me.labInformation_About_Forum.Name = "labInformation_About_Forum"
        Me.labInformation_About_Forum.Size = New System.Drawing.Size(142, 17)
        Me.labInformation_About_Forum.TabIndex = 9
        Me.labInformation_About_Forum.Text = "Forum"
        Me.labInformation_About_Forum.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.labInformation_About_Forum.ThemeColor = VellaZa.Suite.Metro.Themes.AccentedColors.Blue
        Me.labInformation_About_CheckForUpdate.BackColor = System.Drawing.Color.Transparent
        Me.labInformation_About_CheckForUpdate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.labInformation_About_CheckForUpdate.Location = New System.Drawing.Point(180, 39)
        Me.labInformation_About_CheckForUpdate.Name = "labInformation_About_CheckForUpdate"
        Me.labInformation_About_CheckForUpdate.Size = New System.Drawing.Size(123, 17)
        Me.labInformation_About_CheckForUpdate.TabIndex = 7
        Me.labInformation_About_CheckForUpdate.TabStop = True
        Me.labInformation_About_CheckForUpdate.Text = "check for update"
        Me.MetroLabel4.BackColor = System.Drawing.Color.Transparent
        Me.MetroLabel4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MetroLabel4.Location = New System.Drawing.Point(147, 61)
        Me.MetroLabel4.Name = "MetroLabel4"
        Me.MetroLabel4.Size = New System.Drawing.Size(521, 78)
        Me.MetroLabel4.TabIndex = 3
        Me.MetroLabel4.Text = resources.GetString("MetroLabel4.Text")
        Me.MetroLabel4.ThemeColor = VellaZa.Suite.Metro.Themes.AccentedColors.Violet
        Me.labInformation_About_Cpu.BackColor = System.Drawing.Color.Transparent
        Me.labInformation_About_Cpu.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labInformation_About_Cpu.IgnoreTextFlags = True
        Me.labInformation_About_Cpu.Location = New System.Drawing.Point(464, 23)
        Me.labInformation_About_Cpu.Name = "labInformation_About_Cpu"
        Me.labInformation_About_Cpu.Size = New System.Drawing.Size(173, 16)
        Me.labInformation_About_Cpu.TabIndex = 2
        Me.labInformation_About_Cpu.Text = "{cpu information}"
        Me.labInformation_About_Cpu.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.labInformation_About_Cpu.ThemeColor = VellaZa.Suite.Metro.Themes.AccentedColors.Pink
        Me.labInformation_About_ReleaseDate.BackColor = System.Drawing.Color.Transparent
        Me.labInformation_About_ReleaseDate.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labInformation_About_ReleaseDate.IgnoreTextFlags = True
        Me.labInformation_About_ReleaseDate.Location = New System.Drawing.Point(464, 40)
        Me.labInformation_About_ReleaseDate.Name = "labInformation_About_ReleaseDate"
        Me.labInformation_About_ReleaseDate.Size = New System.Drawing.Size(173, 16)
        Me.labInformation_About_ReleaseDate.TabIndex = 1
        Me.labInformation_About_ReleaseDate.Text = "{date}"
        Me.labInformation_About_ReleaseDate.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.labInformation_About_ReleaseDate.ThemeColor = VellaZa.Suite.Metro.Themes.AccentedColors.Blue
        Me.labInformation_About_Version.BackColor = System.Drawing.Color.Transparent
        Me.labInformation_About_Version.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labInformation_About_Version.Location = New System.Drawing.Point(147, 40)
        Me.labInformation_About_Version.Name = "labInformation_About_Version"
        Me.labInformation_About_Version.Size = New System.Drawing.Size(131, 16)
        Me.labInformation_About_Version.TabIndex = 0
        Me.labInformation_About_Version.Text = "1.00"
        Me.labInformation_About_Version.ThemeColor = VellaZa.Suite.Metro.Themes.AccentedColors.Blue
        Me.labAbout_Title.BackColor = System.Drawing.Color.Transparent
        Me.labAbout_Title.Font = New System.Drawing.Font("Segoe UI", 18.0!)
        Me.labAbout_Title.HeaderSize = VellaZa.Suite.Metro.Forms.Controls.MetroHeader.HeaderSizes.H1
        Me.labAbout_Title.Location = New System.Drawing.Point(144, 9)
        Me.labAbout_Title.Name = "labAbout_Title"
        Me.labAbout_Title.Size = New System.Drawing.Size(228, 39)
        Me.labAbout_Title.TabIndex = 0
        Me.labAbout_Title.Text = "Glassix"
        Me.labAbout_Title.ThemeColor = VellaZa.Suite.Metro.Themes.AccentedColors.Pink
        Me.picInformation_About_Logo.BackColor = System.Drawing.Color.Transparent
        Me.picInformation_About_Logo.Image = CType(resources.GetObject("picInformation_About_Logo.Image"), System.Drawing.Image)
        Me.picInformation_About_Logo.Location = New System.Drawing.Point(9, 9)
        Me.picInformation_About_Logo.Name = "picInformation_About_Logo"
        Me.picInformation_About_Logo.Size = New System.Drawing.Size(128, 128)
        Me.picInformation_About_Logo.TabIndex = 0
        Me.picInformation_About_Logo.TabStop = False
        Me.panelText_Items.BackgroundImage = My.Resources.Resources.font_faded_12_
        Me.panelText_Items.BackgroundImagePadding = New System.Drawing.Point(-8, 0)
        Me.panelText_Items.Controls.Add(Me.Separator2)
        Me.panelText_Items.Controls.Add(Me.panelText_Items_Properties)
        Me.panelText_Items.Controls.Add(Me.lvwText_Items_List)
        Me.panelText_Items.Controls.Add(Me.cmdText_Items_List_MoveDown)
        Me.panelText_Items.Controls.Add(Me.cmdText_Items_List_MoveUp)
        Me.panelText_Items.Controls.Add(Me.cmdText_Items_List_Remove)
        Me.panelText_Items.Controls.Add(Me.cmdText_Items_List_Add)
        Me.panelText_Items.Controls.Add(Me.rtbText_Items_Properties_Basic_Text)
        Me.panelText_Items.Controls.Add(Me.cmdText_Items_Properties_Basic_ColourEditor)
        Me.panelText_Items.Controls.Add(Me.labText_Items_Properties_Basic_Text)
        Me.panelText_Items.Location = New System.Drawing.Point(201, 70)
        Me.panelText_Items.Name = "panelText_Items"
        Me.panelText_Items.Size = New System.Drawing.Size(679, 493)
        Me.panelText_Items.TabIndex = 21
        Me.Separator2.BackColor = System.Drawing.Color.Transparent
        Me.Separator2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Separator2.Location = New System.Drawing.Point(19, 331)
        Me.Separator2.Name = "Separator2"
        Me.Separator2.Size = New System.Drawing.Size(312, 16)
        Me.Separator2.TabIndex = 61
        Me.Separator2.Text = "Text && Colours"
        Me.panelText_Items_Properties.BackColor = System.Drawing.Color.Transparent
        Me.panelText_Items_Properties.Controls.Add(Me.numText_Items_Properties_Position_Custom_Y)
        Me.panelText_Items_Properties.Controls.Add(Me.numText_Items_Properties_Position_Custom_X)
        Me.panelText_Items_Properties.Controls.Add(Me.radText_Items_Properties_Position_Custom)
        Me.panelText_Items_Properties.Controls.Add(Me.radText_Items_Properties_Position_BottomRight)
        Me.panelText_Items_Properties.Controls.Add(Me.radText_Items_Properties_Position_BottomCentre)
        Me.panelText_Items_Properties.Controls.Add(Me.radText_Items_Properties_Position_BottomLeft)
        Me.panelText_Items_Properties.Controls.Add(Me.radText_Items_Properties_Position_MiddleRight)
        Me.panelText_Items_Properties.Controls.Add(Me.radText_Items_Properties_Position_MiddleCentre)
        Me.panelText_Items_Properties.Controls.Add(Me.radText_Items_Properties_Position_MiddleLeft)
        Me.panelText_Items_Properties.Controls.Add(Me.radText_Items_Properties_Position_TopRight)
        Me.panelText_Items_Properties.Controls.Add(Me.radText_Items_Properties_Position_TopCentre)
        Me.panelText_Items_Properties.Controls.Add(Me.radText_Items_Properties_Position_TopLeft)
        Me.panelText_Items_Properties.Controls.Add(Me.Separator1)
        Me.panelText_Items_Properties.Enabled = False
        Me.panelText_Items_Properties.Location = New System.Drawing.Point(377, 327)
        Me.panelText_Items_Properties.Name = "panelText_Items_Properties"
        Me.panelText_Items_Properties.Size = New System.Drawing.Size(294, 90)
        Me.panelText_Items_Properties.TabIndex = 52
        Me.Separator1.BackColor = System.Drawing.Color.Transparent
        Me.Separator1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Separator1.Location = New System.Drawing.Point(4, 4)
        Me.Separator1.Name = "Separator1"
        Me.Separator1.Size = New System.Drawing.Size(285, 16)
        Me.Separator1.TabIndex = 50
        Me.Separator1.Text = "Positioning"
        Me.lvwText_Items_List.AlternateLineColor = System.Drawing.Color.Empty
        Me.lvwText_Items_List.CheckBoxes = True
        Me.lvwText_Items_List.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.lvwText_Items_List_Text, Me.lvwText_Items_List_Colour, Me.lvwText_Items_List_Border})
        Me.lvwText_Items_List.FullRowSelect = True
        Me.lvwText_Items_List.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvwText_Items_List.Location = New System.Drawing.Point(3, 0)
        Me.lvwText_Items_List.MultiSelect = False
        Me.lvwText_Items_List.Name = "lvwText_Items_List"
        Me.lvwText_Items_List.Size = New System.Drawing.Size(669, 298)
        Me.lvwText_Items_List.SmallImageList = Me.imlImages
        Me.lvwText_Items_List.TabIndex = 4
        Me.lvwText_Items_List.UseCompatibleStateImageBehavior = False
        Me.lvwText_Items_List.View = System.Windows.Forms.View.Details
        Me.lvwText_Items_List_Text.Text = "Text"
        Me.lvwText_Items_List_Text.Width = 278
        Me.lvwText_Items_List_Colour.Text = "Colour"
        Me.lvwText_Items_List_Border.Text = "Border"
        Me.rtbText_Items_Properties_Basic_Text.BackColor = System.Drawing.Color.Black
        Me.rtbText_Items_Properties_Basic_Text.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbText_Items_Properties_Basic_Text.Enabled = False
        Me.rtbText_Items_Properties_Basic_Text.ForeColor = System.Drawing.Color.White
        Me.rtbText_Items_Properties_Basic_Text.Location = New System.Drawing.Point(80, 357)
        Me.rtbText_Items_Properties_Basic_Text.Multiline = False
        Me.rtbText_Items_Properties_Basic_Text.Name = "rtbText_Items_Properties_Basic_Text"
        Me.rtbText_Items_Properties_Basic_Text.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbText_Items_Properties_Basic_Text.Size = New System.Drawing.Size(251, 19)
        Me.rtbText_Items_Properties_Basic_Text.TabIndex = 62
        Me.rtbText_Items_Properties_Basic_Text.Text = ""
        Me.labText_Items_Properties_Basic_Text.BackColor = System.Drawing.Color.Transparent
        Me.labText_Items_Properties_Basic_Text.Enabled = False
        Me.labText_Items_Properties_Basic_Text.IgnoreTextFlags = True
        Me.labText_Items_Properties_Basic_Text.Location = New System.Drawing.Point(16, 358)
        Me.labText_Items_Properties_Basic_Text.Name = "labText_Items_Properties_Basic_Text"
        Me.labText_Items_Properties_Basic_Text.Size = New System.Drawing.Size(52, 16)
        Me.labText_Items_Properties_Basic_Text.TabIndex = 34
        Me.labText_Items_Properties_Basic_Text.Text = "Text"
        Me.labText_Items_Properties_Basic_Text.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.labText_Items_Properties_Basic_Text.ThemeColor = VellaZa.Suite.Metro.Themes.AccentedColors.Blue
        Me.panelProject_Layers.BackgroundImage = My.Resources.Resources.front_faded_12_
        Me.panelProject_Layers.BackgroundImagePadding = New System.Drawing.Point(60, 90)
        Me.panelProject_Layers.Controls.Add(Me.chkProject_Layers_FiltersAndEffects_Blur)
        Me.panelProject_Layers.Controls.Add(Me.chkProject_Layers_FiltersAndEffects_Greyscale)
        Me.panelProject_Layers.Controls.Add(Me.sepProject_Layers_FiltersAndEffects)
        Me.panelProject_Layers.Controls.Add(Me.labProject_Layers_Quality)
        Me.panelProject_Layers.Controls.Add(Me.labProject_Layers_Opacity)
        Me.panelProject_Layers.Controls.Add(Me.cboProject_Layers_Quality)
        Me.panelProject_Layers.Controls.Add(Me.trkProject_Layers_Opacity)
        Me.panelProject_Layers.Controls.Add(Me.lvwProject_Layers_List)
        Me.panelProject_Layers.Controls.Add(Me.cmdProject_Layers_List_MoveDown)
        Me.panelProject_Layers.Controls.Add(Me.cmdProject_Layers_List_MoveUp)
        Me.panelProject_Layers.Location = New System.Drawing.Point(201, 70)
        Me.panelProject_Layers.Name = "panelProject_Layers"
        Me.panelProject_Layers.Size = New System.Drawing.Size(679, 493)
        Me.panelProject_Layers.TabIndex = 16
        Me.sepProject_Layers_FiltersAndEffects.BackColor = System.Drawing.Color.Transparent
        Me.sepProject_Layers_FiltersAndEffects.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sepProject_Layers_FiltersAndEffects.ForeColor = System.Drawing.SystemColors.ControlText
        Me.sepProject_Layers_FiltersAndEffects.Location = New System.Drawing.Point(4, 305)
        Me.sepProject_Layers_FiltersAndEffects.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.sepProject_Layers_FiltersAndEffects.Name = "sepProject_Layers_FiltersAndEffects"
        Me.sepProject_Layers_FiltersAndEffects.Size = New System.Drawing.Size(665, 18)
        Me.sepProject_Layers_FiltersAndEffects.TabIndex = 8
        Me.sepProject_Layers_FiltersAndEffects.Text = "Filters && Effects"
        Me.labProject_Layers_Quality.BackColor = System.Drawing.Color.Transparent
        Me.labProject_Layers_Quality.Enabled = False
        Me.labProject_Layers_Quality.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labProject_Layers_Quality.IgnoreTextFlags = True
        Me.labProject_Layers_Quality.Location = New System.Drawing.Point(332, 256)
        Me.labProject_Layers_Quality.Name = "labProject_Layers_Quality"
        Me.labProject_Layers_Quality.Size = New System.Drawing.Size(52, 16)
        Me.labProject_Layers_Quality.TabIndex = 7
        Me.labProject_Layers_Quality.Text = "Quality"
        Me.labProject_Layers_Quality.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.labProject_Layers_Quality.ThemeColor = VellaZa.Suite.Metro.Themes.AccentedColors.Pink
        Me.labProject_Layers_Opacity.BackColor = System.Drawing.Color.Transparent
        Me.labProject_Layers_Opacity.Enabled = False
        Me.labProject_Layers_Opacity.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labProject_Layers_Opacity.IgnoreTextFlags = True
        Me.labProject_Layers_Opacity.Location = New System.Drawing.Point(9, 256)
        Me.labProject_Layers_Opacity.Name = "labProject_Layers_Opacity"
        Me.labProject_Layers_Opacity.Size = New System.Drawing.Size(52, 16)
        Me.labProject_Layers_Opacity.TabIndex = 6
        Me.labProject_Layers_Opacity.Text = "Opacity"
        Me.labProject_Layers_Opacity.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.labProject_Layers_Opacity.ThemeColor = VellaZa.Suite.Metro.Themes.AccentedColors.Pink
        Me.trkProject_Layers_Opacity.Enabled = False
        Me.trkProject_Layers_Opacity.Location = New System.Drawing.Point(61, 253)
        Me.trkProject_Layers_Opacity.Maximum = 100
        Me.trkProject_Layers_Opacity.Name = "trkProject_Layers_Opacity"
        Me.trkProject_Layers_Opacity.Size = New System.Drawing.Size(265, 45)
        Me.trkProject_Layers_Opacity.TabIndex = 4
        Me.trkProject_Layers_Opacity.TickFrequency = 10
        Me.lvwProject_Layers_List.AlternateLineColor = System.Drawing.Color.Empty
        Me.lvwProject_Layers_List.CheckBoxes = True
        Me.lvwProject_Layers_List.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.lvwProject_Layers_List_Layer, Me.lvwProject_Layers_List_Opacity, Me.lvwProject_Layers_List_Quality, Me.lvwProject_Layers_List_Filters})
        Me.lvwProject_Layers_List.FullRowSelect = True
        Me.lvwProject_Layers_List.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvwProject_Layers_List.Location = New System.Drawing.Point(3, 0)
        Me.lvwProject_Layers_List.MultiSelect = False
        Me.lvwProject_Layers_List.Name = "lvwProject_Layers_List"
        Me.lvwProject_Layers_List.Size = New System.Drawing.Size(669, 247)
        Me.lvwProject_Layers_List.SmallImageList = Me.imlImages
        Me.lvwProject_Layers_List.TabIndex = 3
        Me.lvwProject_Layers_List.UseCompatibleStateImageBehavior = False
        Me.lvwProject_Layers_List.View = System.Windows.Forms.View.Details
        Me.lvwProject_Layers_List_Layer.Text = "Layer"
        Me.lvwProject_Layers_List_Layer.Width = 278
        Me.lvwProject_Layers_List_Opacity.Text = "Opacity"
        Me.lvwProject_Layers_List_Opacity.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.lvwProject_Layers_List_Opacity.Width = 78
        Me.lvwProject_Layers_List_Quality.Text = "Quality"
        Me.lvwProject_Layers_List_Quality.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.lvwProject_Layers_List_Quality.Width = 71
        Me.lvwProject_Layers_List_Filters.Text = "Filters"
        Me.lvwProject_Layers_List_Filters.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lvwProject_Layers_List_Filters.Width = 219
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(881, 564)
        Me.Controls.Add(Me.lvwSections)
        Me.Controls.Add(Me.panelInformation_About)
        Me.Controls.Add(Me.panelBackground_Backdrop)
        Me.Controls.Add(Me.panelBackground_Scanlines)
        Me.Controls.Add(Me.panelText_Items)
        Me.Controls.Add(Me.panelProject_Layers)
        Me.Controls.Add(Me.panelImages_Items)
        Me.Controls.Add(Me.panelForeground_Highlight)
        Me.Controls.Add(Me.panelProject_Settings)
        Me.Controls.Add(Me.panelForeground_Border)
        Me.Controls.Add(Me.panelInformation_License)
        Me.FormStyle = VellaZa.Suite.Metro.Forms.MetroForm.FormStyles.Metro
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(225, 67)
        Me.Name = "Main"
        Me.ResizeFix = True
        Me.Sizable = False
        Me.Text = "Glassix"
        Me.TextLeftEdge = 16
        Me.TextTopEdge = 5
        Me.WindowButtonsVisible = True
        Me.Controls.SetChildIndex(Me.panelInformation_License, 0)
        Me.Controls.SetChildIndex(Me.panelForeground_Border, 0)
        Me.Controls.SetChildIndex(Me.panelProject_Settings, 0)
        Me.Controls.SetChildIndex(Me.panelForeground_Highlight, 0)
        Me.Controls.SetChildIndex(Me.panelImages_Items, 0)
        Me.Controls.SetChildIndex(Me.panelProject_Layers, 0)
        Me.Controls.SetChildIndex(Me.panelText_Items, 0)
        Me.Controls.SetChildIndex(Me.panelBackground_Scanlines, 0)
        Me.Controls.SetChildIndex(Me.panelBackground_Backdrop, 0)
        Me.Controls.SetChildIndex(Me.panelInformation_About, 0)
        Me.Controls.SetChildIndex(Me.lvwSections, 0)
        Me.panelBackground_Backdrop.ResumeLayout(False)
        Me.panelBackground_Backdrop_Menu.ResumeLayout(False)
        Me.panelBackground_Backdrop_Simple.ResumeLayout(False)
        Me.panelBackground_Backdrop_Presets.ResumeLayout(False)
        Me.panelBackground_Backdrop_Advanced.ResumeLayout(False)
        Me.panelBackground_Backdrop_Advanced.PerformLayout()
        CType(Me.trkBackground_Backdrop_Advanced_Position, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelBackground_Scanlines.ResumeLayout(False)
        Me.panelImages_Items.ResumeLayout(False)
        CType(Me.trkImages_Items_Opacity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trkImages_Items_Height, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numImages_Items_PositionY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trkImages_Items_PositionY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numImages_Items_Opacity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numImages_Items_Height, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trkImages_Items_Rotation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trkImages_Items_Width, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numImages_Items_PositionX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trkImages_Items_PositionX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numImages_Items_Rotation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numImages_Items_Width, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctxMenu.ResumeLayout(False)
        CType(Me.picForeground_Highlight_Properties_StartEndAlpha_Lock, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numProject_Settings_Height, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numProject_Settings_Width, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numText_Items_Properties_Position_Custom_Y, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numText_Items_Properties_Position_Custom_X, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelForeground_Highlight.ResumeLayout(False)
        Me.panelForeground_Highlight.PerformLayout()
        Me.graForeground_Highlight_Direction.ResumeLayout(False)
        CType(Me.trkForeground_Highlight_Properties_EndAlpha, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trkForeground_Highlight_Properties_StartAlpha, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numForeground_Highlight_Properties_Position, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelProject_Settings.ResumeLayout(False)
        Me.panelProject_Settings.PerformLayout()
        Me.panelForeground_Border.ResumeLayout(False)
        Me.panelInformation_License.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelInformation_About.ResumeLayout(False)
        CType(Me.picInformation_About_Logo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelText_Items.ResumeLayout(False)
        Me.panelText_Items_Properties.ResumeLayout(False)
        Me.panelText_Items_Properties.PerformLayout()
        Me.panelProject_Layers.ResumeLayout(False)
        Me.panelProject_Layers.PerformLayout()
        CType(Me.trkProject_Layers_Opacity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
