Namespace Forms
Partial Class Main
    Inherits VellaZa.Suite.Metro.Forms.MetroForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Me.ToolTip.SetToolTip(Me.radForeground_Highlight_Styles_02, "Half Curved")
        Me.radForeground_Highlight_Styles_02.UseVisualStyleBackColor = False
        Me.radForeground_Highlight_Styles_02.Visible = False
        Me.graForeground_Highlight_Styles_01.BorderHighlight = Global.System.Drawing.SystemColors.ControlDark
        Me.graForeground_Highlight_Styles_01.BorderLowlight = Global.System.Drawing.SystemColors.ControlLightLight
        Me.graForeground_Highlight_Styles_01.BorderStyle = VellaZa.Suite.Controls.GradientPanel.BorderFlags.SingleSolid
        Me.graForeground_Highlight_Styles_01.Cursor = Global.System.Windows.Forms.Cursors.Hand
        Me.graForeground_Highlight_Styles_01.EndColor = Global.System.Drawing.Color.Fuchsia
        Me.graForeground_Highlight_Styles_01.Font = New Global.System.Drawing.Font("Tahoma", 8.25!, Global.System.Drawing.FontStyle.Regular, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.graForeground_Highlight_Styles_01.Location = New Global.System.Drawing.Point(52, 32)
        Me.graForeground_Highlight_Styles_01.MiddleColor = Global.System.Drawing.SystemColors.ScrollBar
        Me.graForeground_Highlight_Styles_01.Name = "graForeground_Highlight_Styles_01"
        Me.graForeground_Highlight_Styles_01.Size = New Global.System.Drawing.Size(113, 25)
        Me.graForeground_Highlight_Styles_01.StartColor = Global.System.Drawing.Color.Orange
        Me.graForeground_Highlight_Styles_01.TabIndex = 32
        Me.graForeground_Highlight_Styles_01.TitleColor = Global.System.Drawing.SystemColors.ControlText
        Me.graForeground_Highlight_Styles_01.TitleFont = New Global.System.Drawing.Font("Arial", 12.0!, Global.System.Drawing.FontStyle.Bold)
        Me.ToolTip.SetToolTip(Me.graForeground_Highlight_Styles_01, "Half")
        Me.graForeground_Highlight_Styles_01.Watermark = Global.Glassix.My.Resources.Resources.HighlightStyle_TopHalf
        Me.radForeground_Highlight_Styles_01.BackColor = Global.System.Drawing.Color.Transparent
        Me.radForeground_Highlight_Styles_01.CheckAlign = Global.System.Drawing.ContentAlignment.TopLeft
        Me.radForeground_Highlight_Styles_01.Font = New Global.System.Drawing.Font("Segoe UI", 8.25!)
        Me.radForeground_Highlight_Styles_01.Location = New Global.System.Drawing.Point(28, 35)
        Me.radForeground_Highlight_Styles_01.Name = "radForeground_Highlight_Styles_01"
        Me.radForeground_Highlight_Styles_01.Size = New Global.System.Drawing.Size(18, 20)
        Me.radForeground_Highlight_Styles_01.TabIndex = 31
        Me.radForeground_Highlight_Styles_01.TabStop = True
        Me.ToolTip.SetToolTip(Me.radForeground_Highlight_Styles_01, "Half")
        Me.radForeground_Highlight_Styles_01.UseVisualStyleBackColor = False
        '
        'lnkInformation_About_Documentation
        '
        Me.lnkInformation_About_Documentation.BackColor = Global.System.Drawing.Color.Transparent
        Me.lnkInformation_About_Documentation.ImageAlign = Global.System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkInformation_About_Documentation.LinkBehavior = Global.System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkInformation_About_Documentation.Location = New Global.System.Drawing.Point(309, 221)
        Me.lnkInformation_About_Documentation.Name = "lnkInformation_About_Documentation"
        Me.lnkInformation_About_Documentation.Size = New Global.System.Drawing.Size(253, 16)
        Me.lnkInformation_About_Documentation.TabIndex = 17
        Me.lnkInformation_About_Documentation.TabStop = True
        Me.lnkInformation_About_Documentation.Text = "company.example/product/documentation"
        Me.ToolTip.SetToolTip(Me.lnkInformation_About_Documentation, "click to visit...")
        '
        'lnkInformation_About_Software
        '
        Me.lnkInformation_About_Software.BackColor = Global.System.Drawing.Color.Transparent
        Me.lnkInformation_About_Software.ImageAlign = Global.System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkInformation_About_Software.LinkBehavior = Global.System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkInformation_About_Software.Location = New Global.System.Drawing.Point(309, 345)
        Me.lnkInformation_About_Software.Name = "lnkInformation_About_Software"
        Me.lnkInformation_About_Software.Size = New Global.System.Drawing.Size(204, 16)
        Me.lnkInformation_About_Software.TabIndex = 16
        Me.lnkInformation_About_Software.TabStop = True
        Me.lnkInformation_About_Software.Text = "software.company.example"
        Me.ToolTip.SetToolTip(Me.lnkInformation_About_Software, "click to visit...")
        '
        'lnkInformation_About_VellaZa
        '
        Me.lnkInformation_About_VellaZa.BackColor = Global.System.Drawing.Color.Transparent
        Me.lnkInformation_About_VellaZa.ImageAlign = Global.System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkInformation_About_VellaZa.LinkBehavior = Global.System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkInformation_About_VellaZa.Location = New Global.System.Drawing.Point(309, 328)
        Me.lnkInformation_About_VellaZa.Name = "lnkInformation_About_VellaZa"
        Me.lnkInformation_About_VellaZa.Size = New Global.System.Drawing.Size(204, 15)
        Me.lnkInformation_About_VellaZa.TabIndex = 14
        Me.lnkInformation_About_VellaZa.TabStop = True
        Me.lnkInformation_About_VellaZa.Text = "company.example"
        Me.ToolTip.SetToolTip(Me.lnkInformation_About_VellaZa, "click to visit...")
        '
        'lnkInformation_About_Email
        '
        Me.lnkInformation_About_Email.BackColor = Global.System.Drawing.Color.Transparent
        Me.lnkInformation_About_Email.ImageAlign = Global.System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkInformation_About_Email.LinkBehavior = Global.System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkInformation_About_Email.Location = New Global.System.Drawing.Point(309, 292)
        Me.lnkInformation_About_Email.Name = "lnkInformation_About_Email"
        Me.lnkInformation_About_Email.Size = New Global.System.Drawing.Size(204, 16)
        Me.lnkInformation_About_Email.TabIndex = 12
        Me.lnkInformation_About_Email.TabStop = True
        Me.lnkInformation_About_Email.Text = "support@company.example"
        Me.ToolTip.SetToolTip(Me.lnkInformation_About_Email, "click to launch the system's default email client...")
        '
        'lnkInformation_About_Website
        '
        Me.lnkInformation_About_Website.BackColor = Global.System.Drawing.Color.Transparent
        Me.lnkInformation_About_Website.ImageAlign = Global.System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkInformation_About_Website.LinkBehavior = Global.System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkInformation_About_Website.Location = New Global.System.Drawing.Point(309, 254)
        Me.lnkInformation_About_Website.Name = "lnkInformation_About_Website"
        Me.lnkInformation_About_Website.Size = New Global.System.Drawing.Size(204, 16)
        Me.lnkInformation_About_Website.TabIndex = 10
        Me.lnkInformation_About_Website.TabStop = True
        Me.lnkInformation_About_Website.Text = "company.example/product"
        Me.ToolTip.SetToolTip(Me.lnkInformation_About_Website, "click to visit...")
        '
        'lnkInformation_About_Forum
        '
        Me.lnkInformation_About_Forum.BackColor = Global.System.Drawing.Color.Transparent
        Me.lnkInformation_About_Forum.ImageAlign = Global.System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkInformation_About_Forum.LinkBehavior = Global.System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkInformation_About_Forum.Location = New Global.System.Drawing.Point(309, 273)
        Me.lnkInformation_About_Forum.Name = "lnkInformation_About_Forum"
        Me.lnkInformation_About_Forum.Size = New Global.System.Drawing.Size(204, 16)
        Me.lnkInformation_About_Forum.TabIndex = 8
        Me.lnkInformation_About_Forum.TabStop = True
        Me.lnkInformation_About_Forum.Text = "forum.company.example"
        Me.ToolTip.SetToolTip(Me.lnkInformation_About_Forum, "click to visit...")
        '
        'picForeground_Highlight_Properties_StartEndAlpha_Lock
        '
        Me.picForeground_Highlight_Properties_StartEndAlpha_Lock.Cursor = Global.System.Windows.Forms.Cursors.Hand
        Me.picForeground_Highlight_Properties_StartEndAlpha_Lock.Image = Global.Glassix.My.Resources.Resources.lock_open
        Me.picForeground_Highlight_Properties_StartEndAlpha_Lock.Location = New Global.System.Drawing.Point(285, 316)
        Me.picForeground_Highlight_Properties_StartEndAlpha_Lock.Name = "picForeground_Highlight_Properties_StartEndAlpha_Lock"
        Me.picForeground_Highlight_Properties_StartEndAlpha_Lock.Size = New Global.System.Drawing.Size(32, 32)
        Me.picForeground_Highlight_Properties_StartEndAlpha_Lock.SizeMode = Global.System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picForeground_Highlight_Properties_StartEndAlpha_Lock.TabIndex = 55
        Me.picForeground_Highlight_Properties_StartEndAlpha_Lock.TabStop = False
        Me.ToolTip.SetToolTip(Me.picForeground_Highlight_Properties_StartEndAlpha_Lock, "Lock both the Start and End opacities so they are synced when changed")
        '
        'cboForeground_Highlight_Properties_GradientDirection
        '
        Me.cboForeground_Highlight_Properties_GradientDirection.BackColor = Global.System.Drawing.Color.White
        Me.cboForeground_Highlight_Properties_GradientDirection.DrawMode = Global.System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.cboForeground_Highlight_Properties_GradientDirection.DropDownBackEndColor = Global.System.Drawing.SystemColors.Window
        Me.cboForeground_Highlight_Properties_GradientDirection.DropDownBackStartColor = Global.System.Drawing.SystemColors.Window
        Me.cboForeground_Highlight_Properties_GradientDirection.DropDownHeight = 200
        Me.cboForeground_Highlight_Properties_GradientDirection.DropDownStyle = Global.System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboForeground_Highlight_Properties_GradientDirection.FormattingEnabled = True
        Me.cboForeground_Highlight_Properties_GradientDirection.HighlightOverrideColor = Global.System.Drawing.Color.Empty
        Me.cboForeground_Highlight_Properties_GradientDirection.IntegralHeight = False
        Me.cboForeground_Highlight_Properties_GradientDirection.Location = New Global.System.Drawing.Point(425, 223)
        Me.cboForeground_Highlight_Properties_GradientDirection.Name = "cboForeground_Highlight_Properties_GradientDirection"
        Me.cboForeground_Highlight_Properties_GradientDirection.Size = New Global.System.Drawing.Size(155, 24)
        Me.cboForeground_Highlight_Properties_GradientDirection.TabIndex = 51
        Me.ToolTip.SetToolTip(Me.cboForeground_Highlight_Properties_GradientDirection, "The direction of the highlight gradient")
        '
        'labForeground_Highlight_Properties_SwapStartEndColours
        '
        Me.labForeground_Highlight_Properties_SwapStartEndColours.BackColor = Global.System.Drawing.Color.Transparent
        Me.labForeground_Highlight_Properties_SwapStartEndColours.Font = New Global.System.Drawing.Font("Segoe UI", 8.25!)
        Me.labForeground_Highlight_Properties_SwapStartEndColours.Image = Global.Glassix.My.Resources.Resources.arrow_horizontal_blue
        Me.labForeground_Highlight_Properties_SwapStartEndColours.Location = New Global.System.Drawing.Point(242, 221)
        Me.labForeground_Highlight_Properties_SwapStartEndColours.Name = "labForeground_Highlight_Properties_SwapStartEndColours"
        Me.labForeground_Highlight_Properties_SwapStartEndColours.Size = New Global.System.Drawing.Size(37, 27)
        Me.labForeground_Highlight_Properties_SwapStartEndColours.TabIndex = 46
        Me.ToolTip.SetToolTip(Me.labForeground_Highlight_Properties_SwapStartEndColours, "Swaps the start and end colours of the highlight")
        Me.labForeground_Highlight_Properties_SwapStartEndColours.UseVisualStyleBackColor = False
        '
        'labForeground_Highlight_Properties_EndColour
        '
        Me.labForeground_Highlight_Properties_EndColour.AllowSwatchTransparencies = False
        Me.labForeground_Highlight_Properties_EndColour.BorderColor = Global.System.Drawing.SystemColors.ActiveCaption
        Me.labForeground_Highlight_Properties_EndColour.Cursor = Global.System.Windows.Forms.Cursors.Hand
        Me.labForeground_Highlight_Properties_EndColour.Location = New Global.System.Drawing.Point(186, 223)
        Me.labForeground_Highlight_Properties_EndColour.Name = "labForeground_Highlight_Properties_EndColour"
        Me.labForeground_Highlight_Properties_EndColour.Size = New Global.System.Drawing.Size(50, 23)
        Me.labForeground_Highlight_Properties_EndColour.SwatchColor = Global.System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.labForeground_Highlight_Properties_EndColour.SwatchDefaultColor = Global.System.Drawing.Color.Empty
        Me.labForeground_Highlight_Properties_EndColour.SwatchPicker = True
        Me.labForeground_Highlight_Properties_EndColour.TabIndex = 45
        Me.ToolTip.SetToolTip(Me.labForeground_Highlight_Properties_EndColour, "The end colour of the highlight")
        '
        'labForeground_Highlight_Properties_StartColour
        '
        Me.labForeground_Highlight_Properties_StartColour.AllowSwatchTransparencies = False
        Me.labForeground_Highlight_Properties_StartColour.BorderColor = Global.System.Drawing.SystemColors.ActiveCaption
        Me.labForeground_Highlight_Properties_StartColour.Cursor = Global.System.Windows.Forms.Cursors.Hand
        Me.labForeground_Highlight_Properties_StartColour.Location = New Global.System.Drawing.Point(130, 223)
        Me.labForeground_Highlight_Properties_StartColour.Name = "labForeground_Highlight_Properties_StartColour"
        Me.labForeground_Highlight_Properties_StartColour.Size = New Global.System.Drawing.Size(50, 23)
        Me.labForeground_Highlight_Properties_StartColour.SwatchColor = Global.System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.labForeground_Highlight_Properties_StartColour.SwatchDefaultColor = Global.System.Drawing.Color.Empty
        Me.labForeground_Highlight_Properties_StartColour.SwatchPicker = True
        Me.labForeground_Highlight_Properties_StartColour.TabIndex = 44
        Me.ToolTip.SetToolTip(Me.labForeground_Highlight_Properties_StartColour, "The start colour of the highlight")
        '
        'txtProject_Settings_Information_Website
        '
        Me.txtProject_Settings_Information_Website.Location = New Global.System.Drawing.Point(428, 144)
        Me.txtProject_Settings_Information_Website.Name = "txtProject_Settings_Information_Website"
        Me.txtProject_Settings_Information_Website.Size = New Global.System.Drawing.Size(226, 23)
        Me.txtProject_Settings_Information_Website.TabIndex = 4
        Me.ToolTip.SetToolTip(Me.txtProject_Settings_Information_Website, "The website for the project")
        '
        'numProject_Settings_Height
        '
        Me.numProject_Settings_Height.Location = New Global.System.Drawing.Point(269, 36)
        Me.numProject_Settings_Height.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.numProject_Settings_Height.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numProject_Settings_Height.Name = "numProject_Settings_Height"
        Me.numProject_Settings_Height.Size = New Global.System.Drawing.Size(91, 23)
        Me.numProject_Settings_Height.TabIndex = 1
        Me.numProject_Settings_Height.TextAlign = Global.System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip.SetToolTip(Me.numProject_Settings_Height, "The height, in pixels, of the userbar")
        Me.numProject_Settings_Height.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'numProject_Settings_Width
        '
        Me.numProject_Settings_Width.Location = New Global.System.Drawing.Point(96, 36)
        Me.numProject_Settings_Width.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.numProject_Settings_Width.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numProject_Settings_Width.Name = "numProject_Settings_Width"
        Me.numProject_Settings_Width.Size = New Global.System.Drawing.Size(91, 23)
        Me.numProject_Settings_Width.TabIndex = 0
        Me.numProject_Settings_Width.TextAlign = Global.System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip.SetToolTip(Me.numProject_Settings_Width, "The width, in pixels, of the userbar")
        Me.numProject_Settings_Width.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'labProject_Settings_Height
        '
        Me.labProject_Settings_Height.Font = New Global.System.Drawing.Font("Segoe UI", 9.0!, Global.System.Drawing.FontStyle.Regular, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labProject_Settings_Height.IgnoreTextFlags = True
        Me.labProject_Settings_Height.Location = New Global.System.Drawing.Point(197, 38)
        Me.labProject_Settings_Height.Name = "labProject_Settings_Height"
        Me.labProject_Settings_Height.Size = New Global.System.Drawing.Size(66, 16)
        Me.labProject_Settings_Height.TabIndex = 5
        Me.labProject_Settings_Height.Text = "Height"
        Me.labProject_Settings_Height.TextAlign = Global.System.Drawing.ContentAlignment.TopRight
        Me.labProject_Settings_Height.ThemeColor = VellaZa.Suite.Metro.Themes.AccentedColors.Blue
        Me.ToolTip.SetToolTip(Me.labProject_Settings_Height, "The height, in pixels, of the userbar")
        '
        'labProject_Settings_Width
        '
        Me.labProject_Settings_Width.Font = New Global.System.Drawing.Font("Segoe UI", 9.0!, Global.System.Drawing.FontStyle.Regular, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labProject_Settings_Width.IgnoreTextFlags = True
        Me.labProject_Settings_Width.Location = New Global.System.Drawing.Point(24, 38)
        Me.labProject_Settings_Width.Name = "labProject_Settings_Width"
        Me.labProject_Settings_Width.Size = New Global.System.Drawing.Size(66, 16)
        Me.labProject_Settings_Width.TabIndex = 4
        Me.labProject_Settings_Width.Text = "Width"
        Me.labProject_Settings_Width.TextAlign = Global.System.Drawing.ContentAlignment.TopRight
        Me.labProject_Settings_Width.ThemeColor = VellaZa.Suite.Metro.Themes.AccentedColors.Blue
        Me.ToolTip.SetToolTip(Me.labProject_Settings_Width, "The width, in pixels, of the userbar")
        '
        'cmdForeground_Border_Properties_Swap_StartEndColours
        '
        Me.cmdForeground_Border_Properties_Swap_StartEndColours.BackColor = Global.System.Drawing.Color.Transparent
        Me.cmdForeground_Border_Properties_Swap_StartEndColours.Font = New Global.System.Drawing.Font("Segoe UI", 8.25!)
        Me.cmdForeground_Border_Properties_Swap_StartEndColours.Image = Global.Glassix.My.Resources.Resources.arrow_horizontal_blue
        Me.cmdForeground_Border_Properties_Swap_StartEndColours.Location = New Global.System.Drawing.Point(199, 148)
        Me.cmdForeground_Border_Properties_Swap_StartEndColours.Name = "cmdForeground_Border_Properties_Swap_StartEndColours"
        Me.cmdForeground_Border_Properties_Swap_StartEndColours.Size = New Global.System.Drawing.Size(37, 27)
        Me.cmdForeground_Border_Properties_Swap_StartEndColours.TabIndex = 28
        Me.ToolTip.SetToolTip(Me.cmdForeground_Border_Properties_Swap_StartEndColours, "Swap both the start and end colours")
        Me.cmdForeground_Border_Properties_Swap_StartEndColours.UseVisualStyleBackColor = False
        '
        'labForeground_Border_Properties_EndColour
        '
        Me.labForeground_Border_Properties_EndColour.BorderColor = Global.System.Drawing.SystemColors.ActiveCaption
        Me.labForeground_Border_Properties_EndColour.Cursor = Global.System.Windows.Forms.Cursors.Hand
        Me.labForeground_Border_Properties_EndColour.Location = New Global.System.Drawing.Point(143, 150)
        Me.labForeground_Border_Properties_EndColour.Name = "labForeground_Border_Properties_EndColour"
        Me.labForeground_Border_Properties_EndColour.Size = New Global.System.Drawing.Size(50, 23)
        Me.labForeground_Border_Properties_EndColour.SwatchColor = Global.System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.labForeground_Border_Properties_EndColour.SwatchDefaultColor = Global.System.Drawing.Color.Empty
        Me.labForeground_Border_Properties_EndColour.SwatchPicker = True
        Me.labForeground_Border_Properties_EndColour.TabIndex = 27
        Me.ToolTip.SetToolTip(Me.labForeground_Border_Properties_EndColour, "The colour of the second (highlight or inner) part of the border")
        '
        'labForeground_Border_Properties_StartColour
        '
        Me.labForeground_Border_Properties_StartColour.BorderColor = Global.System.Drawing.SystemColors.ActiveCaption
        Me.labForeground_Border_Properties_StartColour.Cursor = Global.System.Windows.Forms.Cursors.Hand
        Me.labForeground_Border_Properties_StartColour.Location = New Global.System.Drawing.Point(87, 150)
        Me.labForeground_Border_Properties_StartColour.Name = "labForeground_Border_Properties_StartColour"
        Me.labForeground_Border_Properties_StartColour.Size = New Global.System.Drawing.Size(50, 23)
        Me.labForeground_Border_Properties_StartColour.SwatchColor = Global.System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.labForeground_Border_Properties_StartColour.SwatchDefaultColor = Global.System.Drawing.Color.Empty
        Me.labForeground_Border_Properties_StartColour.SwatchPicker = True
        Me.labForeground_Border_Properties_StartColour.TabIndex = 26
        Me.ToolTip.SetToolTip(Me.labForeground_Border_Properties_StartColour, "The colour of the first part of the border")
        '
        'graForeground_Border_Styles_DoubleSolid
        '
        Me.graForeground_Border_Styles_DoubleSolid.BorderHighlight = Global.System.Drawing.SystemColors.ControlDark
        Me.graForeground_Border_Styles_DoubleSolid.BorderLowlight = Global.System.Drawing.SystemColors.ControlLightLight
        Me.graForeground_Border_Styles_DoubleSolid.BorderStyle = VellaZa.Suite.Controls.GradientPanel.BorderFlags.DoubleSolid
        Me.graForeground_Border_Styles_DoubleSolid.Cursor = Global.System.Windows.Forms.Cursors.Hand
        Me.graForeground_Border_Styles_DoubleSolid.EndColor = Global.System.Drawing.Color.Fuchsia
        Me.graForeground_Border_Styles_DoubleSolid.Font = New Global.System.Drawing.Font("Tahoma", 8.25!, Global.System.Drawing.FontStyle.Regular, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.graForeground_Border_Styles_DoubleSolid.Location = New Global.System.Drawing.Point(212, 65)
        Me.graForeground_Border_Styles_DoubleSolid.MiddleColor = Global.System.Drawing.SystemColors.ScrollBar
        Me.graForeground_Border_Styles_DoubleSolid.Name = "graForeground_Border_Styles_DoubleSolid"
        Me.graForeground_Border_Styles_DoubleSolid.Size = New Global.System.Drawing.Size(113, 25)
        Me.graForeground_Border_Styles_DoubleSolid.StartColor = Global.System.Drawing.Color.Orange
        Me.graForeground_Border_Styles_DoubleSolid.TabIndex = 24
        Me.graForeground_Border_Styles_DoubleSolid.TitleColor = Global.System.Drawing.SystemColors.ControlText
        Me.graForeground_Border_Styles_DoubleSolid.TitleFont = New Global.System.Drawing.Font("Arial", 12.0!, Global.System.Drawing.FontStyle.Bold)
        Me.ToolTip.SetToolTip(Me.graForeground_Border_Styles_DoubleSolid, "Border: Double")
        Me.graForeground_Border_Styles_DoubleSolid.Visible = False
        '
        'radForeground_Border_Styles_DoubleSolid
        '
        Me.radForeground_Border_Styles_DoubleSolid.BackColor = Global.System.Drawing.Color.Transparent
        Me.radForeground_Border_Styles_DoubleSolid.CheckAlign = Global.System.Drawing.ContentAlignment.TopLeft
        Me.radForeground_Border_Styles_DoubleSolid.Font = New Global.System.Drawing.Font("Segoe UI", 8.25!)
        Me.radForeground_Border_Styles_DoubleSolid.Location = New Global.System.Drawing.Point(188, 68)
        Me.radForeground_Border_Styles_DoubleSolid.Name = "radForeground_Border_Styles_DoubleSolid"
        Me.radForeground_Border_Styles_DoubleSolid.Size = New Global.System.Drawing.Size(18, 20)
        Me.radForeground_Border_Styles_DoubleSolid.TabIndex = 23
        Me.radForeground_Border_Styles_DoubleSolid.TabStop = True
        Me.ToolTip.SetToolTip(Me.radForeground_Border_Styles_DoubleSolid, "Border: Double")
        Me.radForeground_Border_Styles_DoubleSolid.UseVisualStyleBackColor = False
        Me.radForeground_Border_Styles_DoubleSolid.Visible = False
        '
        'graForeground_Border_Styles_Single3D
        '
        Me.graForeground_Border_Styles_Single3D.BorderHighlight = Global.System.Drawing.SystemColors.ControlDark
        Me.graForeground_Border_Styles_Single3D.BorderLowlight = Global.System.Drawing.SystemColors.ControlLightLight
        Me.graForeground_Border_Styles_Single3D.BorderStyle = VellaZa.Suite.Controls.GradientPanel.BorderFlags.Single3D
        Me.graForeground_Border_Styles_Single3D.Cursor = Global.System.Windows.Forms.Cursors.Hand
        Me.graForeground_Border_Styles_Single3D.EndColor = Global.System.Drawing.Color.Fuchsia
        Me.graForeground_Border_Styles_Single3D.Font = New Global.System.Drawing.Font("Tahoma", 8.25!, Global.System.Drawing.FontStyle.Regular, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.graForeground_Border_Styles_Single3D.Location = New Global.System.Drawing.Point(52, 65)
        Me.graForeground_Border_Styles_Single3D.MiddleColor = Global.System.Drawing.SystemColors.ScrollBar
        Me.graForeground_Border_Styles_Single3D.Name = "graForeground_Border_Styles_Single3D"
        Me.graForeground_Border_Styles_Single3D.Size = New Global.System.Drawing.Size(113, 25)
        Me.graForeground_Border_Styles_Single3D.StartColor = Global.System.Drawing.Color.Orange
        Me.graForeground_Border_Styles_Single3D.TabIndex = 22
        Me.graForeground_Border_Styles_Single3D.TitleColor = Global.System.Drawing.SystemColors.ControlText
        Me.graForeground_Border_Styles_Single3D.TitleFont = New Global.System.Drawing.Font("Arial", 12.0!, Global.System.Drawing.FontStyle.Bold)
        Me.ToolTip.SetToolTip(Me.graForeground_Border_Styles_Single3D, "Border: Inset")
        '
        'radForeground_Border_Styles_Single3D
        '
        Me.radForeground_Border_Styles_Single3D.BackColor = Global.System.Drawing.Color.Transparent
        Me.radForeground_Border_Styles_Single3D.CheckAlign = Global.System.Drawing.ContentAlignment.TopLeft
        Me.radForeground_Border_Styles_Single3D.Font = New Global.System.Drawing.Font("Segoe UI", 8.25!)
        Me.radForeground_Border_Styles_Single3D.Location = New Global.System.Drawing.Point(28, 68)
        Me.radForeground_Border_Styles_Single3D.Name = "radForeground_Border_Styles_Single3D"
        Me.radForeground_Border_Styles_Single3D.Size = New Global.System.Drawing.Size(18, 20)
        Me.radForeground_Border_Styles_Single3D.TabIndex = 21
        Me.radForeground_Border_Styles_Single3D.TabStop = True
        Me.ToolTip.SetToolTip(Me.radForeground_Border_Styles_Single3D, "Border: Inset")
        Me.radForeground_Border_Styles_Single3D.UseVisualStyleBackColor = False
        '
        'graForeground_Border_Styles_SingleDash
        '
        Me.graForeground_Border_Styles_SingleDash.BorderHighlight = Global.System.Drawing.SystemColors.ControlDark
        Me.graForeground_Border_Styles_SingleDash.BorderLowlight = Global.System.Drawing.SystemColors.ControlLightLight
        Me.graForeground_Border_Styles_SingleDash.BorderStyle = VellaZa.Suite.Controls.GradientPanel.BorderFlags.SingleDash
        Me.graForeground_Border_Styles_SingleDash.Cursor = Global.System.Windows.Forms.Cursors.Hand
        Me.graForeground_Border_Styles_SingleDash.EndColor = Global.System.Drawing.Color.Fuchsia
        Me.graForeground_Border_Styles_SingleDash.Font = New Global.System.Drawing.Font("Tahoma", 8.25!, Global.System.Drawing.FontStyle.Regular, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.graForeground_Border_Styles_SingleDash.Location = New Global.System.Drawing.Point(527, 32)
        Me.graForeground_Border_Styles_SingleDash.MiddleColor = Global.System.Drawing.SystemColors.ScrollBar
        Me.graForeground_Border_Styles_SingleDash.Name = "graForeground_Border_Styles_SingleDash"
        Me.graForeground_Border_Styles_SingleDash.Size = New Global.System.Drawing.Size(113, 25)
        Me.graForeground_Border_Styles_SingleDash.StartColor = Global.System.Drawing.Color.Orange
        Me.graForeground_Border_Styles_SingleDash.TabIndex = 18
        Me.graForeground_Border_Styles_SingleDash.TitleColor = Global.System.Drawing.SystemColors.ControlText
        Me.graForeground_Border_Styles_SingleDash.TitleFont = New Global.System.Drawing.Font("Arial", 12.0!, Global.System.Drawing.FontStyle.Bold)
        Me.ToolTip.SetToolTip(Me.graForeground_Border_Styles_SingleDash, "Border: Dashed")
        '
        'radForeground_Border_Styles_SingleDash
        '
        Me.radForeground_Border_Styles_SingleDash.BackColor = Global.System.Drawing.Color.Transparent
        Me.radForeground_Border_Styles_SingleDash.CheckAlign = Global.System.Drawing.ContentAlignment.TopLeft
        Me.radForeground_Border_Styles_SingleDash.Font = New Global.System.Drawing.Font("Segoe UI", 8.25!)
        Me.radForeground_Border_Styles_SingleDash.Location = New Global.System.Drawing.Point(503, 35)
        Me.radForeground_Border_Styles_SingleDash.Name = "radForeground_Border_Styles_SingleDash"
        Me.radForeground_Border_Styles_SingleDash.Size = New Global.System.Drawing.Size(18, 20)
        Me.radForeground_Border_Styles_SingleDash.TabIndex = 17
        Me.radForeground_Border_Styles_SingleDash.TabStop = True
        Me.ToolTip.SetToolTip(Me.radForeground_Border_Styles_SingleDash, "Border: Dashed")
        Me.radForeground_Border_Styles_SingleDash.UseVisualStyleBackColor = False
        '
        'graForeground_Border_Styles_SingleDotted
        '
        Me.graForeground_Border_Styles_SingleDotted.BorderHighlight = Global.System.Drawing.SystemColors.ControlDark
        Me.graForeground_Border_Styles_SingleDotted.BorderLowlight = Global.System.Drawing.SystemColors.ControlLightLight
        Me.graForeground_Border_Styles_SingleDotted.BorderStyle = VellaZa.Suite.Controls.GradientPanel.BorderFlags.SingleDotted
        Me.graForeground_Border_Styles_SingleDotted.Cursor = Global.System.Windows.Forms.Cursors.Hand
        Me.graForeground_Border_Styles_SingleDotted.EndColor = Global.System.Drawing.Color.Fuchsia
        Me.graForeground_Border_Styles_SingleDotted.Font = New Global.System.Drawing.Font("Tahoma", 8.25!, Global.System.Drawing.FontStyle.Regular, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.graForeground_Border_Styles_SingleDotted.Location = New Global.System.Drawing.Point(365, 32)
        Me.graForeground_Border_Styles_SingleDotted.MiddleColor = Global.System.Drawing.SystemColors.ScrollBar
        Me.graForeground_Border_Styles_SingleDotted.Name = "graForeground_Border_Styles_SingleDotted"
        Me.graForeground_Border_Styles_SingleDotted.Size = New Global.System.Drawing.Size(113, 25)
        Me.graForeground_Border_Styles_SingleDotted.StartColor = Global.System.Drawing.Color.Orange
        Me.graForeground_Border_Styles_SingleDotted.TabIndex = 16
        Me.graForeground_Border_Styles_SingleDotted.TitleColor = Global.System.Drawing.SystemColors.ControlText
        Me.graForeground_Border_Styles_SingleDotted.TitleFont = New Global.System.Drawing.Font("Arial", 12.0!, Global.System.Drawing.FontStyle.Bold)
        Me.ToolTip.SetToolTip(Me.graForeground_Border_Styles_SingleDotted, "Border: Dotted")
        '
        'radForeground_Border_Styles_SingleDotted
        '
        Me.radForeground_Border_Styles_SingleDotted.BackColor = Global.System.Drawing.Color.Transparent
        Me.radForeground_Border_Styles_SingleDotted.CheckAlign = Global.System.Drawing.ContentAlignment.TopLeft
        Me.radForeground_Border_Styles_SingleDotted.Font = New Global.System.Drawing.Font("Segoe UI", 8.25!)
        Me.radForeground_Border_Styles_SingleDotted.Location = New Global.System.Drawing.Point(341, 35)
        Me.radForeground_Border_Styles_SingleDotted.Name = "radForeground_Border_Styles_SingleDotted"
        Me.radForeground_Border_Styles_SingleDotted.Size = New Global.System.Drawing.Size(18, 20)
        Me.radForeground_Border_Styles_SingleDotted.TabIndex = 15
        Me.radForeground_Border_Styles_SingleDotted.TabStop = True
        Me.ToolTip.SetToolTip(Me.radForeground_Border_Styles_SingleDotted, "Border: Dotted")
        Me.radForeground_Border_Styles_SingleDotted.UseVisualStyleBackColor = False
        '
        'graForeground_Border_Styles_SingleSolid
        '
        Me.graForeground_Border_Styles_SingleSolid.BorderHighlight = Global.System.Drawing.SystemColors.ControlDark
        Me.graForeground_Border_Styles_SingleSolid.BorderLowlight = Global.System.Drawing.SystemColors.ControlLightLight
        Me.graForeground_Border_Styles_SingleSolid.BorderStyle = VellaZa.Suite.Controls.GradientPanel.BorderFlags.SingleSolid
        Me.graForeground_Border_Styles_SingleSolid.Cursor = Global.System.Windows.Forms.Cursors.Hand
        Me.graForeground_Border_Styles_SingleSolid.EndColor = Global.System.Drawing.Color.Fuchsia
        Me.graForeground_Border_Styles_SingleSolid.Font = New Global.System.Drawing.Font("Tahoma", 8.25!, Global.System.Drawing.FontStyle.Regular, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.graForeground_Border_Styles_SingleSolid.Location = New Global.System.Drawing.Point(212, 32)
        Me.graForeground_Border_Styles_SingleSolid.MiddleColor = Global.System.Drawing.SystemColors.ScrollBar
        Me.graForeground_Border_Styles_SingleSolid.Name = "graForeground_Border_Styles_SingleSolid"
        Me.graForeground_Border_Styles_SingleSolid.Size = New Global.System.Drawing.Size(113, 25)
        Me.graForeground_Border_Styles_SingleSolid.StartColor = Global.System.Drawing.Color.Orange
        Me.graForeground_Border_Styles_SingleSolid.TabIndex = 14
        Me.graForeground_Border_Styles_SingleSolid.TitleColor = Global.System.Drawing.SystemColors.ControlText
        Me.graForeground_Border_Styles_SingleSolid.TitleFont = New Global.System.Drawing.Font("Arial", 12.0!, Global.System.Drawing.FontStyle.Bold)
        Me.ToolTip.SetToolTip(Me.graForeground_Border_Styles_SingleSolid, "Border: Single")
        '
        'radForeground_Border_Styles_SingleSolid
        '
        Me.radForeground_Border_Styles_SingleSolid.BackColor = Global.System.Drawing.Color.Transparent
        Me.radForeground_Border_Styles_SingleSolid.CheckAlign = Global.System.Drawing.ContentAlignment.TopLeft
        Me.radForeground_Border_Styles_SingleSolid.Font = New Global.System.Drawing.Font("Segoe UI", 8.25!)
        Me.radForeground_Border_Styles_SingleSolid.Location = New Global.System.Drawing.Point(188, 35)
        Me.radForeground_Border_Styles_SingleSolid.Name = "radForeground_Border_Styles_SingleSolid"
        Me.radForeground_Border_Styles_SingleSolid.Size = New Global.System.Drawing.Size(18, 20)
        Me.radForeground_Border_Styles_SingleSolid.TabIndex = 13
        Me.radForeground_Border_Styles_SingleSolid.TabStop = True
        Me.ToolTip.SetToolTip(Me.radForeground_Border_Styles_SingleSolid, "Border: Single")
        Me.radForeground_Border_Styles_SingleSolid.UseVisualStyleBackColor = False
        '
        'graForeground_Border_Styles_None
        '
        Me.graForeground_Border_Styles_None.BorderHighlight = Global.System.Drawing.SystemColors.ControlDark
        Me.graForeground_Border_Styles_None.BorderLowlight = Global.System.Drawing.SystemColors.ControlLightLight
        Me.graForeground_Border_Styles_None.Cursor = Global.System.Windows.Forms.Cursors.Hand
        Me.graForeground_Border_Styles_None.EndColor = Global.System.Drawing.Color.Fuchsia
        Me.graForeground_Border_Styles_None.Font = New Global.System.Drawing.Font("Tahoma", 8.25!, Global.System.Drawing.FontStyle.Regular, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.graForeground_Border_Styles_None.Location = New Global.System.Drawing.Point(52, 32)
        Me.graForeground_Border_Styles_None.MiddleColor = Global.System.Drawing.SystemColors.ScrollBar
        Me.graForeground_Border_Styles_None.Name = "graForeground_Border_Styles_None"
        Me.graForeground_Border_Styles_None.Size = New Global.System.Drawing.Size(113, 25)
        Me.graForeground_Border_Styles_None.StartColor = Global.System.Drawing.Color.Orange
        Me.graForeground_Border_Styles_None.TabIndex = 12
        Me.graForeground_Border_Styles_None.TitleColor = Global.System.Drawing.SystemColors.ControlText
        Me.graForeground_Border_Styles_None.TitleFont = New Global.System.Drawing.Font("Arial", 12.0!, Global.System.Drawing.FontStyle.Bold)
        Me.ToolTip.SetToolTip(Me.graForeground_Border_Styles_None, "Border: None")
        '
        'radForeground_Border_Styles_None
        '
        Me.radForeground_Border_Styles_None.BackColor = Global.System.Drawing.Color.Transparent
        Me.radForeground_Border_Styles_None.CheckAlign = Global.System.Drawing.ContentAlignment.TopLeft
        Me.radForeground_Border_Styles_None.Font = New Global.System.Drawing.Font("Segoe UI", 8.25!)
        Me.radForeground_Border_Styles_None.Location = New Global.System.Drawing.Point(28, 35)
        Me.radForeground_Border_Styles_None.Name = "radForeground_Border_Styles_None"
        Me.radForeground_Border_Styles_None.Size = New Global.System.Drawing.Size(18, 20)
        Me.radForeground_Border_Styles_None.TabIndex = 11
        Me.radForeground_Border_Styles_None.TabStop = True
        Me.ToolTip.SetToolTip(Me.radForeground_Border_Styles_None, "Border: None")
        Me.radForeground_Border_Styles_None.UseVisualStyleBackColor = False
        '
        'numText_Items_Properties_Position_Custom_Y
        '
        Me.numText_Items_Properties_Position_Custom_Y.Location = New Global.System.Drawing.Point(204, 48)
        Me.numText_Items_Properties_Position_Custom_Y.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.numText_Items_Properties_Position_Custom_Y.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147483648})
        Me.numText_Items_Properties_Position_Custom_Y.Name = "numText_Items_Properties_Position_Custom_Y"
        Me.numText_Items_Properties_Position_Custom_Y.Size = New Global.System.Drawing.Size(52, 23)
        Me.numText_Items_Properties_Position_Custom_Y.TabIndex = 62
        Me.ToolTip.SetToolTip(Me.numText_Items_Properties_Position_Custom_Y, "The top position (Y) of the text")
        '
        'numText_Items_Properties_Position_Custom_X
        '
        Me.numText_Items_Properties_Position_Custom_X.Location = New Global.System.Drawing.Point(131, 48)
        Me.numText_Items_Properties_Position_Custom_X.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.numText_Items_Properties_Position_Custom_X.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147483648})
        Me.numText_Items_Properties_Position_Custom_X.Name = "numText_Items_Properties_Position_Custom_X"
        Me.numText_Items_Properties_Position_Custom_X.Size = New Global.System.Drawing.Size(52, 23)
        Me.numText_Items_Properties_Position_Custom_X.TabIndex = 61
        Me.ToolTip.SetToolTip(Me.numText_Items_Properties_Position_Custom_X, "The left position (X) of the text")
        '
        'radText_Items_Properties_Position_Custom
        '
        Me.radText_Items_Properties_Position_Custom.AutoSize = True
        Me.radText_Items_Properties_Position_Custom.BackColor = Global.System.Drawing.Color.Transparent
        Me.radText_Items_Properties_Position_Custom.Font = New Global.System.Drawing.Font("Segoe UI", 8.25!)
        Me.radText_Items_Properties_Position_Custom.Location = New Global.System.Drawing.Point(112, 24)
        Me.radText_Items_Properties_Position_Custom.Name = "radText_Items_Properties_Position_Custom"
        Me.radText_Items_Properties_Position_Custom.Size = New Global.System.Drawing.Size(111, 17)
        Me.radText_Items_Properties_Position_Custom.TabIndex = 60
        Me.radText_Items_Properties_Position_Custom.TabStop = True
        Me.radText_Items_Properties_Position_Custom.Text = "Custom Location"
        Me.ToolTip.SetToolTip(Me.radText_Items_Properties_Position_Custom, "Specify a custom location, in pixels")
        Me.radText_Items_Properties_Position_Custom.UseVisualStyleBackColor = False
        '
        'radText_Items_Properties_Position_BottomRight
        '
        Me.radText_Items_Properties_Position_BottomRight.BackColor = Global.System.Drawing.Color.Transparent
        Me.radText_Items_Properties_Position_BottomRight.Font = New Global.System.Drawing.Font("Segoe UI", 8.25!)
        Me.radText_Items_Properties_Position_BottomRight.Location = New Global.System.Drawing.Point(66, 70)
        Me.radText_Items_Properties_Position_BottomRight.Name = "radText_Items_Properties_Position_BottomRight"
        Me.radText_Items_Properties_Position_BottomRight.Size = New Global.System.Drawing.Size(17, 16)
        Me.radText_Items_Properties_Position_BottomRight.TabIndex = 59
        Me.radText_Items_Properties_Position_BottomRight.TabStop = True
        Me.ToolTip.SetToolTip(Me.radText_Items_Properties_Position_BottomRight, "Bottom-Right")
        Me.radText_Items_Properties_Position_BottomRight.UseVisualStyleBackColor = False
        '
        'radText_Items_Properties_Position_BottomCentre
        '
        Me.radText_Items_Properties_Position_BottomCentre.BackColor = Global.System.Drawing.Color.Transparent
        Me.radText_Items_Properties_Position_BottomCentre.Font = New Global.System.Drawing.Font("Segoe UI", 8.25!)
        Me.radText_Items_Properties_Position_BottomCentre.Location = New Global.System.Drawing.Point(44, 70)
        Me.radText_Items_Properties_Position_BottomCentre.Name = "radText_Items_Properties_Position_BottomCentre"
        Me.radText_Items_Properties_Position_BottomCentre.Size = New Global.System.Drawing.Size(17, 16)
        Me.radText_Items_Properties_Position_BottomCentre.TabIndex = 58
        Me.radText_Items_Properties_Position_BottomCentre.TabStop = True
        Me.ToolTip.SetToolTip(Me.radText_Items_Properties_Position_BottomCentre, "Bottom-Centre")
        Me.radText_Items_Properties_Position_BottomCentre.UseVisualStyleBackColor = False
        '
        'radText_Items_Properties_Position_BottomLeft
        '
        Me.radText_Items_Properties_Position_BottomLeft.BackColor = Global.System.Drawing.Color.Transparent
        Me.radText_Items_Properties_Position_BottomLeft.Font = New Global.System.Drawing.Font("Segoe UI", 8.25!)
        Me.radText_Items_Properties_Position_BottomLeft.Location = New Global.System.Drawing.Point(22, 70)
        Me.radText_Items_Properties_Position_BottomLeft.Name = "radText_Items_Properties_Position_BottomLeft"
        Me.radText_Items_Properties_Position_BottomLeft.Size = New Global.System.Drawing.Size(17, 16)
        Me.radText_Items_Properties_Position_BottomLeft.TabIndex = 57
        Me.radText_Items_Properties_Position_BottomLeft.TabStop = True
        Me.ToolTip.SetToolTip(Me.radText_Items_Properties_Position_BottomLeft, "Bottom-Left")
        Me.radText_Items_Properties_Position_BottomLeft.UseVisualStyleBackColor = False
        '
        'radText_Items_Properties_Position_MiddleRight
        '
        Me.radText_Items_Properties_Position_MiddleRight.BackColor = Global.System.Drawing.Color.Transparent
        Me.radText_Items_Properties_Position_MiddleRight.Font = New Global.System.Drawing.Font("Segoe UI", 8.25!)
        Me.radText_Items_Properties_Position_MiddleRight.Location = New Global.System.Drawing.Point(66, 48)
        Me.radText_Items_Properties_Position_MiddleRight.Name = "radText_Items_Properties_Position_MiddleRight"
        Me.radText_Items_Properties_Position_MiddleRight.Size = New Global.System.Drawing.Size(17, 16)
        Me.radText_Items_Properties_Position_MiddleRight.TabIndex = 56
        Me.radText_Items_Properties_Position_MiddleRight.TabStop = True
        Me.ToolTip.SetToolTip(Me.radText_Items_Properties_Position_MiddleRight, "Middle-Right")
        Me.radText_Items_Properties_Position_MiddleRight.UseVisualStyleBackColor = False
        '
        'radText_Items_Properties_Position_MiddleCentre
        '
        Me.radText_Items_Properties_Position_MiddleCentre.BackColor = Global.System.Drawing.Color.Transparent
        Me.radText_Items_Properties_Position_MiddleCentre.Font = New Global.System.Drawing.Font("Segoe UI", 8.25!)
        Me.radText_Items_Properties_Position_MiddleCentre.Location = New Global.System.Drawing.Point(44, 48)
        Me.radText_Items_Properties_Position_MiddleCentre.Name = "radText_Items_Properties_Position_MiddleCentre"
        Me.radText_Items_Properties_Position_MiddleCentre.Size = New Global.System.Drawing.Size(17, 16)
        Me.radText_Items_Properties_Position_MiddleCentre.TabIndex = 55
        Me.radText_Items_Properties_Position_MiddleCentre.TabStop = True
        Me.ToolTip.SetToolTip(Me.radText_Items_Properties_Position_MiddleCentre, "Middle-Centre")
        Me.radText_Items_Properties_Position_MiddleCentre.UseVisualStyleBackColor = False
        '
        'radText_Items_Properties_Position_MiddleLeft
        '
        Me.radText_Items_Properties_Position_MiddleLeft.BackColor = Global.System.Drawing.Color.Transparent
        Me.radText_Items_Properties_Position_MiddleLeft.Font = New Global.System.Drawing.Font("Segoe UI", 8.25!)
        Me.radText_Items_Properties_Position_MiddleLeft.Location = New Global.System.Drawing.Point(22, 48)
        Me.radText_Items_Properties_Position_MiddleLeft.Name = "radText_Items_Properties_Position_MiddleLeft"
        Me.radText_Items_Properties_Position_MiddleLeft.Size = New Global.System.Drawing.Size(17, 16)
        Me.radText_Items_Properties_Position_MiddleLeft.TabIndex = 54
        Me.radText_Items_Properties_Position_MiddleLeft.TabStop = True
        Me.ToolTip.SetToolTip(Me.radText_Items_Properties_Position_MiddleLeft, "Middle-Left")
        Me.radText_Items_Properties_Position_MiddleLeft.UseVisualStyleBackColor = False
        '
        'radText_Items_Properties_Position_TopRight
        '
        Me.radText_Items_Properties_Position_TopRight.BackColor = Global.System.Drawing.Color.Transparent
        Me.radText_Items_Properties_Position_TopRight.Font = New Global.System.Drawing.Font("Segoe UI", 8.25!)
        Me.radText_Items_Properties_Position_TopRight.Location = New Global.System.Drawing.Point(66, 26)
        Me.radText_Items_Properties_Position_TopRight.Name = "radText_Items_Properties_Position_TopRight"
        Me.radText_Items_Properties_Position_TopRight.Size = New Global.System.Drawing.Size(17, 16)
        Me.radText_Items_Properties_Position_TopRight.TabIndex = 53
        Me.radText_Items_Properties_Position_TopRight.TabStop = True
        Me.ToolTip.SetToolTip(Me.radText_Items_Properties_Position_TopRight, "Top-Right")
        Me.radText_Items_Properties_Position_TopRight.UseVisualStyleBackColor = False
        '
        'radText_Items_Properties_Position_TopCentre
        '
        Me.radText_Items_Properties_Position_TopCentre.BackColor = Global.System.Drawing.Color.Transparent
        Me.radText_Items_Properties_Position_TopCentre.Font = New Global.System.Drawing.Font("Segoe UI", 8.25!)
        Me.radText_Items_Properties_Position_TopCentre.Location = New Global.System.Drawing.Point(44, 26)
        Me.radText_Items_Properties_Position_TopCentre.Name = "radText_Items_Properties_Position_TopCentre"
        Me.radText_Items_Properties_Position_TopCentre.Size = New Global.System.Drawing.Size(17, 16)
        Me.radText_Items_Properties_Position_TopCentre.TabIndex = 52
        Me.radText_Items_Properties_Position_TopCentre.TabStop = True
        Me.ToolTip.SetToolTip(Me.radText_Items_Properties_Position_TopCentre, "Top-Centre")
        Me.radText_Items_Properties_Position_TopCentre.UseVisualStyleBackColor = False
        '
        'radText_Items_Properties_Position_TopLeft
        '
        Me.radText_Items_Properties_Position_TopLeft.BackColor = Global.System.Drawing.Color.Transparent
        Me.radText_Items_Properties_Position_TopLeft.Font = New Global.System.Drawing.Font("Segoe UI", 8.25!)
        Me.radText_Items_Properties_Position_TopLeft.Location = New Global.System.Drawing.Point(22, 26)
        Me.radText_Items_Properties_Position_TopLeft.Name = "radText_Items_Properties_Position_TopLeft"
        Me.radText_Items_Properties_Position_TopLeft.Size = New Global.System.Drawing.Size(17, 16)
        Me.radText_Items_Properties_Position_TopLeft.TabIndex = 51
        Me.radText_Items_Properties_Position_TopLeft.TabStop = True
        Me.ToolTip.SetToolTip(Me.radText_Items_Properties_Position_TopLeft, "Top-Left")
        Me.radText_Items_Properties_Position_TopLeft.UseVisualStyleBackColor = False
        '
        'cmdText_Items_List_MoveDown
        '
        Me.cmdText_Items_List_MoveDown.BackColor = Global.System.Drawing.Color.Transparent
        Me.cmdText_Items_List_MoveDown.Enabled = False
        Me.cmdText_Items_List_MoveDown.Font = New Global.System.Drawing.Font("Segoe UI", 8.25!)
        Me.cmdText_Items_List_MoveDown.Image = Global.Glassix.My.Resources.Resources.arrow_down_blue
        Me.cmdText_Items_List_MoveDown.Location = New Global.System.Drawing.Point(635, 297)
        Me.cmdText_Items_List_MoveDown.Name = "cmdText_Items_List_MoveDown"
        Me.cmdText_Items_List_MoveDown.Size = New Global.System.Drawing.Size(32, 24)
        Me.cmdText_Items_List_MoveDown.TabIndex = 33
        Me.ToolTip.SetToolTip(Me.cmdText_Items_List_MoveDown, "Moves the selected text item down, thus moving it infront any other items above i" &
        "t when drawing")
        Me.cmdText_Items_List_MoveDown.UseVisualStyleBackColor = False
        '
        'cmdText_Items_List_MoveUp
        '
        Me.cmdText_Items_List_MoveUp.BackColor = Global.System.Drawing.Color.Transparent
        Me.cmdText_Items_List_MoveUp.Enabled = False
        Me.cmdText_Items_List_MoveUp.Font = New Global.System.Drawing.Font("Segoe UI", 8.25!)
        Me.cmdText_Items_List_MoveUp.Image = Global.Glassix.My.Resources.Resources.arrow_up_blue
        Me.cmdText_Items_List_MoveUp.Location = New Global.System.Drawing.Point(601, 297)
        Me.cmdText_Items_List_MoveUp.Name = "cmdText_Items_List_MoveUp"
        Me.cmdText_Items_List_MoveUp.Size = New Global.System.Drawing.Size(32, 24)
        Me.cmdText_Items_List_MoveUp.TabIndex = 32
        Me.ToolTip.SetToolTip(Me.cmdText_Items_List_MoveUp, "Moves the selected text item up, thus moving it behind any other items below it w" &
        "hen drawing")
        Me.cmdText_Items_List_MoveUp.UseVisualStyleBackColor = False
        '
        'cmdText_Items_List_Remove
        '
        Me.cmdText_Items_List_Remove.BackColor = Global.System.Drawing.Color.Transparent
        Me.cmdText_Items_List_Remove.Enabled = False
        Me.cmdText_Items_List_Remove.Font = New Global.System.Drawing.Font("Segoe UI", 8.25!)
        Me.cmdText_Items_List_Remove.Location = New Global.System.Drawing.Point(534, 297)
        Me.cmdText_Items_List_Remove.Name = "cmdText_Items_List_Remove"
        Me.cmdText_Items_List_Remove.Size = New Global.System.Drawing.Size(65, 24)
        Me.cmdText_Items_List_Remove.TabIndex = 31
        Me.cmdText_Items_List_Remove.Text = "remove"
        Me.ToolTip.SetToolTip(Me.cmdText_Items_List_Remove, "Removes the selected text item")
        Me.cmdText_Items_List_Remove.UseVisualStyleBackColor = False
        '
        'cmdText_Items_List_Add
        '
        Me.cmdText_Items_List_Add.BackColor = Global.System.Drawing.Color.Transparent
        Me.cmdText_Items_List_Add.Font = New Global.System.Drawing.Font("Segoe UI", 8.25!)
        Me.cmdText_Items_List_Add.Location = New Global.System.Drawing.Point(467, 297)
        Me.cmdText_Items_List_Add.Name = "cmdText_Items_List_Add"
        Me.cmdText_Items_List_Add.Size = New Global.System.Drawing.Size(65, 24)
        Me.cmdText_Items_List_Add.TabIndex = 30
        Me.cmdText_Items_List_Add.Text = "add"
        Me.ToolTip.SetToolTip(Me.cmdText_Items_List_Add, "Adds a new text item")
        Me.cmdText_Items_List_Add.UseVisualStyleBackColor = False
        '
        'cmdText_Items_Properties_Basic_ColourEditor
        '
        Me.cmdText_Items_Properties_Basic_ColourEditor.BackColor = Global.System.Drawing.Color.Transparent
        Me.cmdText_Items_Properties_Basic_ColourEditor.Enabled = False
        Me.cmdText_Items_Properties_Basic_ColourEditor.Font = New Global.System.Drawing.Font("Segoe UI", 8.25!)
        Me.cmdText_Items_Properties_Basic_ColourEditor.Image = Global.Glassix.My.Resources.Resources.marker
        Me.cmdText_Items_Properties_Basic_ColourEditor.Location = New Global.System.Drawing.Point(299, 381)
        Me.cmdText_Items_Properties_Basic_ColourEditor.Name = "cmdText_Items_Properties_Basic_ColourEditor"
        Me.cmdText_Items_Properties_Basic_ColourEditor.Size = New Global.System.Drawing.Size(32, 24)
        Me.cmdText_Items_Properties_Basic_ColourEditor.TabIndex = 49
        Me.ToolTip.SetToolTip(Me.cmdText_Items_Properties_Basic_ColourEditor, "Edit the colour of the text item...")
        Me.cmdText_Items_Properties_Basic_ColourEditor.UseVisualStyleBackColor = False
        '
        'chkProject_Layers_FiltersAndEffects_Blur
        '
        Me.chkProject_Layers_FiltersAndEffects_Blur.AutoSize = True
        Me.chkProject_Layers_FiltersAndEffects_Blur.BackColor = Global.System.Drawing.Color.Transparent
        Me.chkProject_Layers_FiltersAndEffects_Blur.Enabled = False
        Me.chkProject_Layers_FiltersAndEffects_Blur.Font = New Global.System.Drawing.Font("Segoe UI", 8.25!)
        Me.chkProject_Layers_FiltersAndEffects_Blur.Location = New Global.System.Drawing.Point(129, 331)
        Me.chkProject_Layers_FiltersAndEffects_Blur.Name = "chkProject_Layers_FiltersAndEffects_Blur"
        Me.chkProject_Layers_FiltersAndEffects_Blur.Size = New Global.System.Drawing.Size(47, 17)
        Me.chkProject_Layers_FiltersAndEffects_Blur.TabIndex = 10
        Me.chkProject_Layers_FiltersAndEffects_Blur.Text = "Blur"
        Me.ToolTip.SetToolTip(Me.chkProject_Layers_FiltersAndEffects_Blur, "Applies a Gaussian blur effect to the selected layer")
        Me.chkProject_Layers_FiltersAndEffects_Blur.UseVisualStyleBackColor = False
        '
        'chkProject_Layers_FiltersAndEffects_Greyscale
        '
        Me.chkProject_Layers_FiltersAndEffects_Greyscale.AutoSize = True
        Me.chkProject_Layers_FiltersAndEffects_Greyscale.BackColor = Global.System.Drawing.Color.Transparent
        Me.chkProject_Layers_FiltersAndEffects_Greyscale.Enabled = False
        Me.chkProject_Layers_FiltersAndEffects_Greyscale.Font = New Global.System.Drawing.Font("Segoe UI", 8.25!)
        Me.chkProject_Layers_FiltersAndEffects_Greyscale.Location = New Global.System.Drawing.Point(27, 331)
        Me.chkProject_Layers_FiltersAndEffects_Greyscale.Name = "chkProject_Layers_FiltersAndEffects_Greyscale"
        Me.chkProject_Layers_FiltersAndEffects_Greyscale.Size = New Global.System.Drawing.Size(74, 17)
        Me.chkProject_Layers_FiltersAndEffects_Greyscale.TabIndex = 9
        Me.chkProject_Layers_FiltersAndEffects_Greyscale.Text = "Greyscale"
        Me.ToolTip.SetToolTip(Me.chkProject_Layers_FiltersAndEffects_Greyscale, "Applies a greyscale (monochrome) effect to the selected layer")
        Me.chkProject_Layers_FiltersAndEffects_Greyscale.UseVisualStyleBackColor = False
        '
        'cboProject_Layers_Quality
        '
        Me.cboProject_Layers_Quality.BackColor = Global.System.Drawing.Color.White
    End Sub

End Class
End Namespace
