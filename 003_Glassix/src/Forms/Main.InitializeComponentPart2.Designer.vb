Namespace Forms
Partial Class Main
    Inherits VellaZa.Suite.Metro.Forms.MetroForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        panelBackground_Backdrop_Presets.Controls.Add(GradientPanel10)
        panelBackground_Backdrop_Presets.Controls.Add(MetroRadioButton4)
        panelBackground_Backdrop_Presets.Controls.Add(Separator5)
        panelBackground_Backdrop_Presets.Location = New System.Drawing.Point(0, 40)
        panelBackground_Backdrop_Presets.Name = "panelBackground_Backdrop_Presets"
        panelBackground_Backdrop_Presets.Size = New System.Drawing.Size(679, 453)
        panelBackground_Backdrop_Presets.TabIndex = 50
        GradientPanel7.BorderHighlight = System.Drawing.SystemColors.ControlDark
        GradientPanel7.BorderLowlight = System.Drawing.SystemColors.ControlLightLight
        GradientPanel7.BorderStyle = VellaZa.Suite.Controls.GradientPanel.BorderFlags.Bottom Or VellaZa.Suite.Controls.GradientPanel.BorderFlags.Right
        GradientPanel7.Cursor = System.Windows.Forms.Cursors.Hand
        GradientPanel7.EndColor = System.Drawing.Color.Fuchsia
        GradientPanel7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GradientPanel7.Location = New System.Drawing.Point(527, 43)
        GradientPanel7.MiddleColor = System.Drawing.SystemColors.ScrollBar
        GradientPanel7.Name = "GradientPanel7"
        GradientPanel7.Size = New System.Drawing.Size(113, 25)
        GradientPanel7.StartColor = System.Drawing.Color.Orange
        GradientPanel7.TabIndex = 37
        GradientPanel7.TitleColor = System.Drawing.SystemColors.ControlText
        GradientPanel7.TitleFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        MetroRadioButton1.BackColor = System.Drawing.Color.Transparent
        MetroRadioButton1.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        MetroRadioButton1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        MetroRadioButton1.Location = New System.Drawing.Point(503, 46)
        MetroRadioButton1.Name = "MetroRadioButton1"
        MetroRadioButton1.Size = New System.Drawing.Size(18, 20)
        MetroRadioButton1.TabIndex = 36
        MetroRadioButton1.TabStop = True
        MetroRadioButton1.UseVisualStyleBackColor = False
        GradientPanel8.BorderHighlight = System.Drawing.SystemColors.ControlDark
        GradientPanel8.BorderLowlight = System.Drawing.SystemColors.ControlLightLight
        GradientPanel8.BorderStyle = VellaZa.Suite.Controls.GradientPanel.BorderFlags.Right
        GradientPanel8.Cursor = System.Windows.Forms.Cursors.Hand
        GradientPanel8.EndColor = System.Drawing.Color.Fuchsia
        GradientPanel8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GradientPanel8.Location = New System.Drawing.Point(365, 43)
        GradientPanel8.MiddleColor = System.Drawing.SystemColors.ScrollBar
        GradientPanel8.Name = "GradientPanel8"
        GradientPanel8.Size = New System.Drawing.Size(113, 25)
        GradientPanel8.StartColor = System.Drawing.Color.Orange
        GradientPanel8.TabIndex = 35
        GradientPanel8.TitleColor = System.Drawing.SystemColors.ControlText
        GradientPanel8.TitleFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        MetroRadioButton2.BackColor = System.Drawing.Color.Transparent
        MetroRadioButton2.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        MetroRadioButton2.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        MetroRadioButton2.Location = New System.Drawing.Point(341, 46)
        MetroRadioButton2.Name = "MetroRadioButton2"
        MetroRadioButton2.Size = New System.Drawing.Size(18, 20)
        MetroRadioButton2.TabIndex = 34
        MetroRadioButton2.TabStop = True
        MetroRadioButton2.UseVisualStyleBackColor = False
        GradientPanel9.BorderHighlight = System.Drawing.SystemColors.ControlDark
        GradientPanel9.BorderLowlight = System.Drawing.SystemColors.ControlLightLight
        GradientPanel9.BorderStyle = VellaZa.Suite.Controls.GradientPanel.BorderFlags.Bottom
        GradientPanel9.Cursor = System.Windows.Forms.Cursors.Hand
        GradientPanel9.EndColor = System.Drawing.Color.Fuchsia
        GradientPanel9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GradientPanel9.Location = New System.Drawing.Point(212, 43)
        GradientPanel9.MiddleColor = System.Drawing.SystemColors.ScrollBar
        GradientPanel9.Name = "GradientPanel9"
        GradientPanel9.Size = New System.Drawing.Size(113, 25)
        GradientPanel9.StartColor = System.Drawing.Color.Orange
        GradientPanel9.TabIndex = 33
        GradientPanel9.TitleColor = System.Drawing.SystemColors.ControlText
        GradientPanel9.TitleFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        MetroRadioButton3.BackColor = System.Drawing.Color.Transparent
        MetroRadioButton3.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        MetroRadioButton3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        MetroRadioButton3.Location = New System.Drawing.Point(188, 46)
        MetroRadioButton3.Name = "MetroRadioButton3"
        MetroRadioButton3.Size = New System.Drawing.Size(18, 20)
        MetroRadioButton3.TabIndex = 32
        MetroRadioButton3.TabStop = True
        MetroRadioButton3.UseVisualStyleBackColor = False
        GradientPanel10.BorderHighlight = System.Drawing.SystemColors.ControlDark
        GradientPanel10.BorderLowlight = System.Drawing.SystemColors.ControlLightLight
        GradientPanel10.Cursor = System.Windows.Forms.Cursors.Hand
        GradientPanel10.EndColor = System.Drawing.Color.Fuchsia
        GradientPanel10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GradientPanel10.Location = New System.Drawing.Point(52, 43)
        GradientPanel10.MiddleColor = System.Drawing.SystemColors.ScrollBar
        GradientPanel10.Name = "GradientPanel10"
        GradientPanel10.Size = New System.Drawing.Size(113, 25)
        GradientPanel10.StartColor = System.Drawing.Color.Orange
        GradientPanel10.TabIndex = 31
        GradientPanel10.TitleColor = System.Drawing.SystemColors.ControlText
        GradientPanel10.TitleFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        MetroRadioButton4.BackColor = System.Drawing.Color.Transparent
        MetroRadioButton4.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        MetroRadioButton4.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        MetroRadioButton4.Location = New System.Drawing.Point(28, 46)
        MetroRadioButton4.Name = "MetroRadioButton4"
        MetroRadioButton4.Size = New System.Drawing.Size(18, 20)
        MetroRadioButton4.TabIndex = 30
        MetroRadioButton4.TabStop = True
        MetroRadioButton4.UseVisualStyleBackColor = False
        Separator5.BackColor = System.Drawing.Color.Transparent
        Separator5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Separator5.ForeColor = System.Drawing.SystemColors.ControlText
        Separator5.Location = New System.Drawing.Point(8, 14)
        Separator5.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Separator5.Name = "Separator5"
        Separator5.Size = New System.Drawing.Size(665, 18)
        Separator5.TabIndex = 29
        Separator5.Text = "Gradient Direction"
        panelBackground_Backdrop_Advanced.BackColor = System.Drawing.Color.White
        panelBackground_Backdrop_Advanced.BackgroundImagePadding = New System.Drawing.Point(40, 40)
        panelBackground_Backdrop_Advanced.Controls.Add(lvwBackground_Backdrop_Advanced_List)
        panelBackground_Backdrop_Advanced.Controls.Add(cmdBackground_Backdrop_Advanced_List_MoveDown)
        panelBackground_Backdrop_Advanced.Controls.Add(cmdBackground_Backdrop_Advanced_List_MoveUp)
        panelBackground_Backdrop_Advanced.Controls.Add(cmdBackground_Backdrop_Advanced_List_Remove)
        panelBackground_Backdrop_Advanced.Controls.Add(cmdBackground_Backdrop_Advanced_List_Add)
        panelBackground_Backdrop_Advanced.Controls.Add(labBackground_Backdrop_Advanced_Colour)
        panelBackground_Backdrop_Advanced.Controls.Add(labBackground_Backdrop_Advanced_Position)
        panelBackground_Backdrop_Advanced.Controls.Add(trkBackground_Backdrop_Advanced_Position)
        panelBackground_Backdrop_Advanced.Location = New System.Drawing.Point(0, 40)
        panelBackground_Backdrop_Advanced.Name = "panelBackground_Backdrop_Advanced"
        panelBackground_Backdrop_Advanced.Size = New System.Drawing.Size(678, 453)
        panelBackground_Backdrop_Advanced.TabIndex = 49
        lvwBackground_Backdrop_Advanced_List.AlternateLineColor = System.Drawing.Color.Empty
        lvwBackground_Backdrop_Advanced_List.CheckBoxes = True
        lvwBackground_Backdrop_Advanced_List.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.lvwBackground_Backdrop_Advanced_List_Position, Me.lvwBackground_Backdrop_Advanced_List_ColourName, Me.lvwBackground_Backdrop_Advanced_List_Colour})
        lvwBackground_Backdrop_Advanced_List.GridLines = True
        lvwBackground_Backdrop_Advanced_List.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        lvwBackground_Backdrop_Advanced_List.LargeImageList = imlBackground_Scanlines_List
        lvwBackground_Backdrop_Advanced_List.Location = New System.Drawing.Point(1, 7)
        lvwBackground_Backdrop_Advanced_List.MultiSelect = False
        lvwBackground_Backdrop_Advanced_List.Name = "lvwBackground_Backdrop_Advanced_List"
        lvwBackground_Backdrop_Advanced_List.Size = New System.Drawing.Size(669, 313)
        lvwBackground_Backdrop_Advanced_List.TabIndex = 5
        lvwBackground_Backdrop_Advanced_List.UseCompatibleStateImageBehavior = False
        lvwBackground_Backdrop_Advanced_List.View = System.Windows.Forms.View.Details
        lvwBackground_Backdrop_Advanced_List_Position.Text = "Position"
        lvwBackground_Backdrop_Advanced_List_Position.Width = 118
        lvwBackground_Backdrop_Advanced_List_ColourName.Text = "Colour Name"
        lvwBackground_Backdrop_Advanced_List_ColourName.Width = 133
        lvwBackground_Backdrop_Advanced_List_Colour.Text = "Colour"
        lvwBackground_Backdrop_Advanced_List_Colour.Width = 393
        imlBackground_Scanlines_List.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        imlBackground_Scanlines_List.ImageSize = New System.Drawing.Size(228, 34)
        imlBackground_Scanlines_List.TransparentColor = System.Drawing.Color.Transparent
        cmdBackground_Backdrop_Advanced_List_MoveDown.BackColor = System.Drawing.Color.Transparent
        cmdBackground_Backdrop_Advanced_List_MoveDown.Enabled = False
        cmdBackground_Backdrop_Advanced_List_MoveDown.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        cmdBackground_Backdrop_Advanced_List_MoveDown.Image = Global.Glassix.My.Resources.Resources.arrow_down_blue
        cmdBackground_Backdrop_Advanced_List_MoveDown.Location = New System.Drawing.Point(635, 371)
        cmdBackground_Backdrop_Advanced_List_MoveDown.Name = "cmdBackground_Backdrop_Advanced_List_MoveDown"
        cmdBackground_Backdrop_Advanced_List_MoveDown.Size = New System.Drawing.Size(32, 24)
        cmdBackground_Backdrop_Advanced_List_MoveDown.TabIndex = 32
        cmdBackground_Backdrop_Advanced_List_MoveDown.UseVisualStyleBackColor = False
        cmdBackground_Backdrop_Advanced_List_MoveDown.Visible = False
        cmdBackground_Backdrop_Advanced_List_MoveUp.BackColor = System.Drawing.Color.Transparent
        cmdBackground_Backdrop_Advanced_List_MoveUp.Enabled = False
        cmdBackground_Backdrop_Advanced_List_MoveUp.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        cmdBackground_Backdrop_Advanced_List_MoveUp.Image = Global.Glassix.My.Resources.Resources.arrow_up_blue
        cmdBackground_Backdrop_Advanced_List_MoveUp.Location = New System.Drawing.Point(602, 371)
        cmdBackground_Backdrop_Advanced_List_MoveUp.Name = "cmdBackground_Backdrop_Advanced_List_MoveUp"
        cmdBackground_Backdrop_Advanced_List_MoveUp.Size = New System.Drawing.Size(32, 24)
        cmdBackground_Backdrop_Advanced_List_MoveUp.TabIndex = 31
        cmdBackground_Backdrop_Advanced_List_MoveUp.UseVisualStyleBackColor = False
        cmdBackground_Backdrop_Advanced_List_MoveUp.Visible = False
        cmdBackground_Backdrop_Advanced_List_Remove.BackColor = System.Drawing.Color.Transparent
        cmdBackground_Backdrop_Advanced_List_Remove.Enabled = False
        cmdBackground_Backdrop_Advanced_List_Remove.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        cmdBackground_Backdrop_Advanced_List_Remove.Location = New System.Drawing.Point(602, 319)
        cmdBackground_Backdrop_Advanced_List_Remove.Name = "cmdBackground_Backdrop_Advanced_List_Remove"
        cmdBackground_Backdrop_Advanced_List_Remove.Size = New System.Drawing.Size(65, 24)
        cmdBackground_Backdrop_Advanced_List_Remove.TabIndex = 30
        cmdBackground_Backdrop_Advanced_List_Remove.Text = "remove"
        ToolTip.SetToolTip(cmdBackground_Backdrop_Advanced_List_Remove, "Remove the selected gradient colour stop")
        cmdBackground_Backdrop_Advanced_List_Remove.UseVisualStyleBackColor = False
        cmdBackground_Backdrop_Advanced_List_Add.BackColor = System.Drawing.Color.Transparent
        cmdBackground_Backdrop_Advanced_List_Add.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        cmdBackground_Backdrop_Advanced_List_Add.Location = New System.Drawing.Point(536, 319)
        cmdBackground_Backdrop_Advanced_List_Add.Name = "cmdBackground_Backdrop_Advanced_List_Add"
        cmdBackground_Backdrop_Advanced_List_Add.Size = New System.Drawing.Size(65, 24)
        cmdBackground_Backdrop_Advanced_List_Add.TabIndex = 29
        cmdBackground_Backdrop_Advanced_List_Add.Text = "add"
        ToolTip.SetToolTip(cmdBackground_Backdrop_Advanced_List_Add, "Add a new gradient colour stop")
        cmdBackground_Backdrop_Advanced_List_Add.UseVisualStyleBackColor = False
        labBackground_Backdrop_Advanced_Colour.BorderColor = System.Drawing.SystemColors.ActiveCaption
        labBackground_Backdrop_Advanced_Colour.Cursor = System.Windows.Forms.Cursors.Hand
        labBackground_Backdrop_Advanced_Colour.Enabled = False
        labBackground_Backdrop_Advanced_Colour.Location = New System.Drawing.Point(323, 329)
        labBackground_Backdrop_Advanced_Colour.Name = "labBackground_Backdrop_Advanced_Colour"
        labBackground_Backdrop_Advanced_Colour.Size = New System.Drawing.Size(50, 23)
        labBackground_Backdrop_Advanced_Colour.SwatchColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        labBackground_Backdrop_Advanced_Colour.SwatchDefaultColor = System.Drawing.Color.Empty
        labBackground_Backdrop_Advanced_Colour.SwatchPicker = True
        labBackground_Backdrop_Advanced_Colour.TabIndex = 28
        ToolTip.SetToolTip(labBackground_Backdrop_Advanced_Colour, "The colour of the selected gradient colour stop")
        labBackground_Backdrop_Advanced_Position.BackColor = System.Drawing.Color.Transparent
        labBackground_Backdrop_Advanced_Position.Enabled = False
        labBackground_Backdrop_Advanced_Position.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        labBackground_Backdrop_Advanced_Position.IgnoreTextFlags = True
        labBackground_Backdrop_Advanced_Position.Location = New System.Drawing.Point(4, 328)
        labBackground_Backdrop_Advanced_Position.Name = "labBackground_Backdrop_Advanced_Position"
        labBackground_Backdrop_Advanced_Position.Size = New System.Drawing.Size(52, 16)
        labBackground_Backdrop_Advanced_Position.TabIndex = 8
        labBackground_Backdrop_Advanced_Position.Text = "Position"
        labBackground_Backdrop_Advanced_Position.TextAlign = System.Drawing.ContentAlignment.TopRight
        labBackground_Backdrop_Advanced_Position.ThemeColor = VellaZa.Suite.Metro.Themes.AccentedColors.Color_2
        trkBackground_Backdrop_Advanced_Position.Enabled = False
        trkBackground_Backdrop_Advanced_Position.Location = New System.Drawing.Point(56, 325)
        trkBackground_Backdrop_Advanced_Position.Maximum = 200
        trkBackground_Backdrop_Advanced_Position.Minimum = -100
        trkBackground_Backdrop_Advanced_Position.Name = "trkBackground_Backdrop_Advanced_Position"
        trkBackground_Backdrop_Advanced_Position.Size = New System.Drawing.Size(265, 45)
        trkBackground_Backdrop_Advanced_Position.TabIndex = 7
        trkBackground_Backdrop_Advanced_Position.TickFrequency = 10
        trkBackground_Backdrop_Advanced_Position.Value = 50
        panelBackground_Scanlines.Controls.Add(lvwBackground_Scanlines_List)
        panelBackground_Scanlines.Location = New System.Drawing.Point(201, 70)
        panelBackground_Scanlines.Name = "panelBackground_Scanlines"
        panelBackground_Scanlines.Size = New System.Drawing.Size(679, 493)
        panelBackground_Scanlines.TabIndex = 18
        lvwBackground_Scanlines_List.AlternateLineColor = System.Drawing.Color.Empty
        lvwBackground_Scanlines_List.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.lvwBackground_Scanlines_List_Name})
        lvwBackground_Scanlines_List.FullRowSelect = True
        lvwBackground_Scanlines_List.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        lvwBackground_Scanlines_List.LargeImageList = imlBackground_Scanlines_List
        lvwBackground_Scanlines_List.Location = New System.Drawing.Point(1, 1)
        lvwBackground_Scanlines_List.MultiSelect = False
        lvwBackground_Scanlines_List.Name = "lvwBackground_Scanlines_List"
        lvwBackground_Scanlines_List.Size = New System.Drawing.Size(669, 470)
        lvwBackground_Scanlines_List.TabIndex = 4
        lvwBackground_Scanlines_List.UseCompatibleStateImageBehavior = False
        lvwBackground_Scanlines_List.View = System.Windows.Forms.View.Tile
        lvwBackground_Scanlines_List_Name.Text = "Scanlines"
        lvwBackground_Scanlines_List_Name.Width = 641
        panelImages_Items.Controls.Add(trkImages_Items_Opacity)
        panelImages_Items.Controls.Add(trkImages_Items_Height)
        panelImages_Items.Controls.Add(numImages_Items_PositionY)
        panelImages_Items.Controls.Add(trkImages_Items_PositionY)
        panelImages_Items.Controls.Add(numImages_Items_Opacity)
        panelImages_Items.Controls.Add(numImages_Items_Height)
        panelImages_Items.Controls.Add(labImages_Items_Opacity)
        panelImages_Items.Controls.Add(labImages_Items_Height)
        panelImages_Items.Controls.Add(labImages_Items_PositionY)
        panelImages_Items.Controls.Add(trkImages_Items_Rotation)
        panelImages_Items.Controls.Add(trkImages_Items_Width)
        panelImages_Items.Controls.Add(numImages_Items_PositionX)
        panelImages_Items.Controls.Add(trkImages_Items_PositionX)
        panelImages_Items.Controls.Add(numImages_Items_Rotation)
        panelImages_Items.Controls.Add(numImages_Items_Width)
        panelImages_Items.Controls.Add(labImages_Items_Rotation)
        panelImages_Items.Controls.Add(labImages_Items_Width)
        panelImages_Items.Controls.Add(labImages_Items_PositionX)
        panelImages_Items.Controls.Add(lvwImages_Items_List)
        panelImages_Items.Controls.Add(cmdImages_Items_List_MoveDown)
        panelImages_Items.Controls.Add(cmdImages_Items_List_MoveUp)
        panelImages_Items.Controls.Add(cmdImages_Items_List_Remove)
        panelImages_Items.Controls.Add(cmdImages_Items_List_Add)
        panelImages_Items.Location = New System.Drawing.Point(201, 70)
        panelImages_Items.Name = "panelImages_Items"
        panelImages_Items.Size = New System.Drawing.Size(679, 493)
        panelImages_Items.TabIndex = 22
        trkImages_Items_Opacity.AutoSize = False
        trkImages_Items_Opacity.Enabled = False
        trkImages_Items_Opacity.Location = New System.Drawing.Point(480, 401)
        trkImages_Items_Opacity.Maximum = 100
        trkImages_Items_Opacity.Name = "trkImages_Items_Opacity"
        trkImages_Items_Opacity.Size = New System.Drawing.Size(190, 23)
        trkImages_Items_Opacity.TabIndex = 61
        trkImages_Items_Opacity.TickFrequency = 10
        trkImages_Items_Height.AutoSize = False
        trkImages_Items_Height.Enabled = False
        trkImages_Items_Height.Location = New System.Drawing.Point(480, 371)
        trkImages_Items_Height.Name = "trkImages_Items_Height"
        trkImages_Items_Height.Size = New System.Drawing.Size(190, 23)
        trkImages_Items_Height.TabIndex = 60
        trkImages_Items_Height.TickFrequency = 10
        numImages_Items_PositionY.Enabled = False
        numImages_Items_PositionY.Location = New System.Drawing.Point(416, 340)
        numImages_Items_PositionY.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        numImages_Items_PositionY.Minimum = New Decimal(New Integer() {2000, 0, 0, -2147483648})
        numImages_Items_PositionY.Name = "numImages_Items_PositionY"
        numImages_Items_PositionY.Size = New System.Drawing.Size(61, 23)
        numImages_Items_PositionY.TabIndex = 56
        trkImages_Items_PositionY.AutoSize = False
        trkImages_Items_PositionY.Enabled = False
        trkImages_Items_PositionY.Location = New System.Drawing.Point(480, 341)
        trkImages_Items_PositionY.Name = "trkImages_Items_PositionY"
        trkImages_Items_PositionY.Size = New System.Drawing.Size(190, 23)
        trkImages_Items_PositionY.TabIndex = 59
        trkImages_Items_PositionY.TickFrequency = 10
        numImages_Items_Opacity.Enabled = False
        numImages_Items_Opacity.Location = New System.Drawing.Point(416, 400)
        numImages_Items_Opacity.Name = "numImages_Items_Opacity"
        numImages_Items_Opacity.Size = New System.Drawing.Size(61, 23)
        numImages_Items_Opacity.TabIndex = 58
        numImages_Items_Height.Enabled = False
        numImages_Items_Height.Location = New System.Drawing.Point(416, 370)
        numImages_Items_Height.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        numImages_Items_Height.Minimum = New Decimal(New Integer() {2000, 0, 0, -2147483648})
        numImages_Items_Height.Name = "numImages_Items_Height"
        numImages_Items_Height.Size = New System.Drawing.Size(61, 23)
        numImages_Items_Height.TabIndex = 57
        labImages_Items_Opacity.Enabled = False
        labImages_Items_Opacity.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        labImages_Items_Opacity.IgnoreTextFlags = True
        labImages_Items_Opacity.Location = New System.Drawing.Point(345, 402)
        labImages_Items_Opacity.Name = "labImages_Items_Opacity"
        labImages_Items_Opacity.Size = New System.Drawing.Size(64, 16)
        labImages_Items_Opacity.TabIndex = 55
        labImages_Items_Opacity.Text = "Opacity"
        labImages_Items_Opacity.TextAlign = System.Drawing.ContentAlignment.TopRight
        labImages_Items_Opacity.ThemeColor = VellaZa.Suite.Metro.Themes.AccentedColors.Color_2
        labImages_Items_Height.Enabled = False
        labImages_Items_Height.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        labImages_Items_Height.IgnoreTextFlags = True
        labImages_Items_Height.Location = New System.Drawing.Point(350, 371)
        labImages_Items_Height.Name = "labImages_Items_Height"
        labImages_Items_Height.Size = New System.Drawing.Size(59, 16)
        labImages_Items_Height.TabIndex = 54
        labImages_Items_Height.Text = "Height"
        labImages_Items_Height.TextAlign = System.Drawing.ContentAlignment.TopRight
        labImages_Items_Height.ThemeColor = VellaZa.Suite.Metro.Themes.AccentedColors.Color_2
        labImages_Items_PositionY.Enabled = False
        labImages_Items_PositionY.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        labImages_Items_PositionY.IgnoreTextFlags = True
        labImages_Items_PositionY.Location = New System.Drawing.Point(344, 342)
        labImages_Items_PositionY.Name = "labImages_Items_PositionY"
        labImages_Items_PositionY.Size = New System.Drawing.Size(65, 16)
        labImages_Items_PositionY.TabIndex = 53
        labImages_Items_PositionY.Text = "Position Y"
        labImages_Items_PositionY.TextAlign = System.Drawing.ContentAlignment.TopRight
        labImages_Items_PositionY.ThemeColor = VellaZa.Suite.Metro.Themes.AccentedColors.Color_2
        trkImages_Items_Rotation.AutoSize = False
        trkImages_Items_Rotation.Enabled = False
        trkImages_Items_Rotation.Location = New System.Drawing.Point(141, 400)
        trkImages_Items_Rotation.Maximum = 360
        trkImages_Items_Rotation.Name = "trkImages_Items_Rotation"
        trkImages_Items_Rotation.Size = New System.Drawing.Size(190, 23)
        trkImages_Items_Rotation.TabIndex = 52
        trkImages_Items_Rotation.TickFrequency = 10
        trkImages_Items_Width.AutoSize = False
        trkImages_Items_Width.Enabled = False
        trkImages_Items_Width.Location = New System.Drawing.Point(141, 370)
        trkImages_Items_Width.Name = "trkImages_Items_Width"
        trkImages_Items_Width.Size = New System.Drawing.Size(190, 23)
        trkImages_Items_Width.TabIndex = 51
        trkImages_Items_Width.TickFrequency = 10
        numImages_Items_PositionX.Enabled = False
        numImages_Items_PositionX.Location = New System.Drawing.Point(77, 339)
        numImages_Items_PositionX.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        numImages_Items_PositionX.Minimum = New Decimal(New Integer() {2000, 0, 0, -2147483648})
        numImages_Items_PositionX.Name = "numImages_Items_PositionX"
        numImages_Items_PositionX.Size = New System.Drawing.Size(61, 23)
        numImages_Items_PositionX.TabIndex = 44
        trkImages_Items_PositionX.AutoSize = False
        trkImages_Items_PositionX.Enabled = False
        trkImages_Items_PositionX.Location = New System.Drawing.Point(141, 340)
        trkImages_Items_PositionX.Name = "trkImages_Items_PositionX"
        trkImages_Items_PositionX.Size = New System.Drawing.Size(190, 23)
        trkImages_Items_PositionX.TabIndex = 50
        trkImages_Items_PositionX.TickFrequency = 10
        numImages_Items_Rotation.Enabled = False
        numImages_Items_Rotation.Location = New System.Drawing.Point(77, 399)
        numImages_Items_Rotation.Maximum = New Decimal(New Integer() {360, 0, 0, 0})
        numImages_Items_Rotation.Name = "numImages_Items_Rotation"
        numImages_Items_Rotation.Size = New System.Drawing.Size(61, 23)
        numImages_Items_Rotation.TabIndex = 48
        numImages_Items_Width.Enabled = False
        numImages_Items_Width.Location = New System.Drawing.Point(77, 369)
        numImages_Items_Width.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        numImages_Items_Width.Minimum = New Decimal(New Integer() {2000, 0, 0, -2147483648})
        numImages_Items_Width.Name = "numImages_Items_Width"
        numImages_Items_Width.Size = New System.Drawing.Size(61, 23)
        numImages_Items_Width.TabIndex = 46
        labImages_Items_Rotation.Enabled = False
        labImages_Items_Rotation.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        labImages_Items_Rotation.IgnoreTextFlags = True
        labImages_Items_Rotation.Location = New System.Drawing.Point(6, 401)
        labImages_Items_Rotation.Name = "labImages_Items_Rotation"
        labImages_Items_Rotation.Size = New System.Drawing.Size(64, 16)
        labImages_Items_Rotation.TabIndex = 42
        labImages_Items_Rotation.Text = "Rotation"
        labImages_Items_Rotation.TextAlign = System.Drawing.ContentAlignment.TopRight
        labImages_Items_Rotation.ThemeColor = VellaZa.Suite.Metro.Themes.AccentedColors.Color_2
        labImages_Items_Width.Enabled = False
        labImages_Items_Width.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        labImages_Items_Width.IgnoreTextFlags = True
        labImages_Items_Width.Location = New System.Drawing.Point(11, 370)
        labImages_Items_Width.Name = "labImages_Items_Width"
        labImages_Items_Width.Size = New System.Drawing.Size(59, 16)
        labImages_Items_Width.TabIndex = 40
        labImages_Items_Width.Text = "Width"
        labImages_Items_Width.TextAlign = System.Drawing.ContentAlignment.TopRight
        labImages_Items_Width.ThemeColor = VellaZa.Suite.Metro.Themes.AccentedColors.Color_2
        labImages_Items_PositionX.Enabled = False
        labImages_Items_PositionX.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        labImages_Items_PositionX.IgnoreTextFlags = True
        labImages_Items_PositionX.Location = New System.Drawing.Point(5, 341)
        labImages_Items_PositionX.Name = "labImages_Items_PositionX"
        labImages_Items_PositionX.Size = New System.Drawing.Size(65, 16)
        labImages_Items_PositionX.TabIndex = 38
        labImages_Items_PositionX.Text = "Position X"
        labImages_Items_PositionX.TextAlign = System.Drawing.ContentAlignment.TopRight
        labImages_Items_PositionX.ThemeColor = VellaZa.Suite.Metro.Themes.AccentedColors.Color_2
        lvwImages_Items_List.AlternateLineColor = System.Drawing.Color.Empty
        lvwImages_Items_List.CheckBoxes = True
        lvwImages_Items_List.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.lvwImages_Items_List_Image, Me.lvwImages_Items_List_Position, Me.lvwImages_Items_List_Size})
        lvwImages_Items_List.FullRowSelect = True
        lvwImages_Items_List.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        lvwImages_Items_List.Location = New System.Drawing.Point(3, 0)
        lvwImages_Items_List.MultiSelect = False
        lvwImages_Items_List.Name = "lvwImages_Items_List"
        lvwImages_Items_List.Size = New System.Drawing.Size(669, 298)
        lvwImages_Items_List.SmallImageList = imlImages
        lvwImages_Items_List.TabIndex = 5
        lvwImages_Items_List.UseCompatibleStateImageBehavior = False
        lvwImages_Items_List.View = System.Windows.Forms.View.Details
        lvwImages_Items_List_Image.Text = "Image"
        lvwImages_Items_List_Image.Width = 334
        lvwImages_Items_List_Position.Text = "Position"
        lvwImages_Items_List_Position.Width = 108
        lvwImages_Items_List_Size.Text = "Size"
        lvwImages_Items_List_Size.Width = 104
        cmdImages_Items_List_MoveDown.BackColor = System.Drawing.Color.Transparent
        cmdImages_Items_List_MoveDown.Enabled = False
        cmdImages_Items_List_MoveDown.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        cmdImages_Items_List_MoveDown.Image = Global.Glassix.My.Resources.Resources.arrow_down_blue
        cmdImages_Items_List_MoveDown.Location = New System.Drawing.Point(635, 297)
        cmdImages_Items_List_MoveDown.Name = "cmdImages_Items_List_MoveDown"
        cmdImages_Items_List_MoveDown.Size = New System.Drawing.Size(32, 24)
        cmdImages_Items_List_MoveDown.TabIndex = 37
        ToolTip.SetToolTip(cmdImages_Items_List_MoveDown, "Moves the selected image down; the image will be drawn after any images that are a" &
        "bove it within the list")
        cmdImages_Items_List_MoveDown.UseVisualStyleBackColor = False
        cmdImages_Items_List_MoveUp.BackColor = System.Drawing.Color.Transparent
        cmdImages_Items_List_MoveUp.Enabled = False
        cmdImages_Items_List_MoveUp.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        cmdImages_Items_List_MoveUp.Image = Global.Glassix.My.Resources.Resources.arrow_up_blue
        cmdImages_Items_List_MoveUp.Location = New System.Drawing.Point(601, 297)
        cmdImages_Items_List_MoveUp.Name = "cmdImages_Items_List_MoveUp"
        cmdImages_Items_List_MoveUp.Size = New System.Drawing.Size(32, 24)
        cmdImages_Items_List_MoveUp.TabIndex = 36
        ToolTip.SetToolTip(cmdImages_Items_List_MoveUp, "Moves the selected image up; the image will be drawn before any images that are be" &
        "low it within the list")
        cmdImages_Items_List_MoveUp.UseVisualStyleBackColor = False
        cmdImages_Items_List_Remove.BackColor = System.Drawing.Color.Transparent
        cmdImages_Items_List_Remove.Enabled = False
        cmdImages_Items_List_Remove.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        cmdImages_Items_List_Remove.Location = New System.Drawing.Point(534, 297)
        cmdImages_Items_List_Remove.Name = "cmdImages_Items_List_Remove"
        cmdImages_Items_List_Remove.Size = New System.Drawing.Size(65, 24)
        cmdImages_Items_List_Remove.TabIndex = 35
        cmdImages_Items_List_Remove.Text = "remove"
        ToolTip.SetToolTip(cmdImages_Items_List_Remove, "Removes the selected image from the list")
        cmdImages_Items_List_Remove.UseVisualStyleBackColor = False
        cmdImages_Items_List_Add.BackColor = System.Drawing.Color.Transparent
        cmdImages_Items_List_Add.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        cmdImages_Items_List_Add.Location = New System.Drawing.Point(467, 297)
        cmdImages_Items_List_Add.Name = "cmdImages_Items_List_Add"
        cmdImages_Items_List_Add.Size = New System.Drawing.Size(65, 24)
        cmdImages_Items_List_Add.TabIndex = 34
        cmdImages_Items_List_Add.Text = "add"
        ToolTip.SetToolTip(cmdImages_Items_List_Add, "Adds a new image to the list")
        cmdImages_Items_List_Add.UseVisualStyleBackColor = False
        ctxProject_Settings_Presets.Name = "ctxProject_Settings_Presets"
        ctxProject_Settings_Presets.Size = New System.Drawing.Size(61, 4)
        ctxMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctxMenu_LoadProject, Me.ctxMenu_Separator1, Me.ctxMenu_SaveProject, Me.ctxMenu_SaveProjectAs})
        ctxMenu.Name = "ctxMenu"
        ctxMenu.Size = New System.Drawing.Size(164, 76)
        ctxMenu_LoadProject.Name = "ctxMenu_LoadProject"
        ctxMenu_LoadProject.Size = New System.Drawing.Size(163, 22)
        ctxMenu_LoadProject.Text = "Load Project..."
        ctxMenu_Separator1.Name = "ctxMenu_Separator1"
        ctxMenu_Separator1.Size = New System.Drawing.Size(160, 6)
        ctxMenu_SaveProject.Name = "ctxMenu_SaveProject"
        ctxMenu_SaveProject.Size = New System.Drawing.Size(163, 22)
        ctxMenu_SaveProject.Text = "Save Project"
        ctxMenu_SaveProjectAs.Name = "ctxMenu_SaveProjectAs"
        ctxMenu_SaveProjectAs.Size = New System.Drawing.Size(163, 22)
        ctxMenu_SaveProjectAs.Text = "Save Project As..."
        graForeground_Highlight_Direction_Top.BorderHighlight = System.Drawing.SystemColors.ControlDark
        graForeground_Highlight_Direction_Top.BorderLowlight = System.Drawing.SystemColors.ControlLightLight
        graForeground_Highlight_Direction_Top.BorderStyle = VellaZa.Suite.Controls.GradientPanel.BorderFlags.Bottom
        graForeground_Highlight_Direction_Top.Cursor = System.Windows.Forms.Cursors.Hand
        graForeground_Highlight_Direction_Top.EndColor = System.Drawing.Color.Fuchsia
        graForeground_Highlight_Direction_Top.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        graForeground_Highlight_Direction_Top.Location = New System.Drawing.Point(30, 3)
        graForeground_Highlight_Direction_Top.MiddleColor = System.Drawing.SystemColors.ScrollBar
        graForeground_Highlight_Direction_Top.Name = "graForeground_Highlight_Direction_Top"
        graForeground_Highlight_Direction_Top.Size = New System.Drawing.Size(113, 25)
        graForeground_Highlight_Direction_Top.StartColor = System.Drawing.Color.Orange
        graForeground_Highlight_Direction_Top.TabIndex = 58
        graForeground_Highlight_Direction_Top.TitleColor = System.Drawing.SystemColors.ControlText
        graForeground_Highlight_Direction_Top.TitleFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        ToolTip.SetToolTip(graForeground_Highlight_Direction_Top, "Top")
        graForeground_Highlight_Direction_Right.BorderHighlight = System.Drawing.SystemColors.ControlDark
        graForeground_Highlight_Direction_Right.BorderLowlight = System.Drawing.SystemColors.ControlLightLight
        graForeground_Highlight_Direction_Right.BorderStyle = VellaZa.Suite.Controls.GradientPanel.BorderFlags.Bottom
        graForeground_Highlight_Direction_Right.Cursor = System.Windows.Forms.Cursors.Hand
        graForeground_Highlight_Direction_Right.EndColor = System.Drawing.Color.Fuchsia
        graForeground_Highlight_Direction_Right.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        graForeground_Highlight_Direction_Right.Location = New System.Drawing.Point(505, 3)
        graForeground_Highlight_Direction_Right.MiddleColor = System.Drawing.SystemColors.ScrollBar
        graForeground_Highlight_Direction_Right.Name = "graForeground_Highlight_Direction_Right"
        graForeground_Highlight_Direction_Right.Size = New System.Drawing.Size(113, 25)
        graForeground_Highlight_Direction_Right.StartColor = System.Drawing.Color.Orange
        graForeground_Highlight_Direction_Right.TabIndex = 64
        graForeground_Highlight_Direction_Right.TitleColor = System.Drawing.SystemColors.ControlText
        graForeground_Highlight_Direction_Right.TitleFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        ToolTip.SetToolTip(graForeground_Highlight_Direction_Right, "Right")
        radForeground_Highlight_Direction_Top.BackColor = System.Drawing.Color.Transparent
        radForeground_Highlight_Direction_Top.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        radForeground_Highlight_Direction_Top.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        radForeground_Highlight_Direction_Top.Location = New System.Drawing.Point(6, 6)
        radForeground_Highlight_Direction_Top.Name = "radForeground_Highlight_Direction_Top"
        radForeground_Highlight_Direction_Top.Size = New System.Drawing.Size(18, 20)
        radForeground_Highlight_Direction_Top.TabIndex = 57
        radForeground_Highlight_Direction_Top.TabStop = True
        ToolTip.SetToolTip(radForeground_Highlight_Direction_Top, "Top")
        radForeground_Highlight_Direction_Top.UseVisualStyleBackColor = False
        radForeground_Highlight_Direction_Right.BackColor = System.Drawing.Color.Transparent
        radForeground_Highlight_Direction_Right.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        radForeground_Highlight_Direction_Right.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        radForeground_Highlight_Direction_Right.Location = New System.Drawing.Point(481, 6)
        radForeground_Highlight_Direction_Right.Name = "radForeground_Highlight_Direction_Right"
        radForeground_Highlight_Direction_Right.Size = New System.Drawing.Size(18, 20)
        radForeground_Highlight_Direction_Right.TabIndex = 63
        radForeground_Highlight_Direction_Right.TabStop = True
        ToolTip.SetToolTip(radForeground_Highlight_Direction_Right, "Right")
        radForeground_Highlight_Direction_Right.UseVisualStyleBackColor = False
        radForeground_Highlight_Direction_Bottom.BackColor = System.Drawing.Color.Transparent
        radForeground_Highlight_Direction_Bottom.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        radForeground_Highlight_Direction_Bottom.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        radForeground_Highlight_Direction_Bottom.Location = New System.Drawing.Point(166, 6)
        radForeground_Highlight_Direction_Bottom.Name = "radForeground_Highlight_Direction_Bottom"
        radForeground_Highlight_Direction_Bottom.Size = New System.Drawing.Size(18, 20)
        radForeground_Highlight_Direction_Bottom.TabIndex = 59
        radForeground_Highlight_Direction_Bottom.TabStop = True
        ToolTip.SetToolTip(radForeground_Highlight_Direction_Bottom, "Bottom")
        radForeground_Highlight_Direction_Bottom.UseVisualStyleBackColor = False
        graForeground_Highlight_Direction_Left.BorderHighlight = System.Drawing.SystemColors.ControlDark
        graForeground_Highlight_Direction_Left.BorderLowlight = System.Drawing.SystemColors.ControlLightLight
        graForeground_Highlight_Direction_Left.BorderStyle = VellaZa.Suite.Controls.GradientPanel.BorderFlags.Bottom
        graForeground_Highlight_Direction_Left.Cursor = System.Windows.Forms.Cursors.Hand
        graForeground_Highlight_Direction_Left.EndColor = System.Drawing.Color.Fuchsia
        graForeground_Highlight_Direction_Left.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        graForeground_Highlight_Direction_Left.Location = New System.Drawing.Point(343, 3)
        graForeground_Highlight_Direction_Left.MiddleColor = System.Drawing.SystemColors.ScrollBar
        graForeground_Highlight_Direction_Left.Name = "graForeground_Highlight_Direction_Left"
        graForeground_Highlight_Direction_Left.Size = New System.Drawing.Size(113, 25)
        graForeground_Highlight_Direction_Left.StartColor = System.Drawing.Color.Orange
        graForeground_Highlight_Direction_Left.TabIndex = 62
        graForeground_Highlight_Direction_Left.TitleColor = System.Drawing.SystemColors.ControlText
        graForeground_Highlight_Direction_Left.TitleFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        ToolTip.SetToolTip(graForeground_Highlight_Direction_Left, "Left")
        graForeground_Highlight_Direction_Bottom.BorderHighlight = System.Drawing.SystemColors.ControlDark
        graForeground_Highlight_Direction_Bottom.BorderLowlight = System.Drawing.SystemColors.ControlLightLight
        graForeground_Highlight_Direction_Bottom.BorderStyle = VellaZa.Suite.Controls.GradientPanel.BorderFlags.Bottom
        graForeground_Highlight_Direction_Bottom.Cursor = System.Windows.Forms.Cursors.Hand
        graForeground_Highlight_Direction_Bottom.EndColor = System.Drawing.Color.Fuchsia
        graForeground_Highlight_Direction_Bottom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        graForeground_Highlight_Direction_Bottom.Location = New System.Drawing.Point(190, 3)
        graForeground_Highlight_Direction_Bottom.MiddleColor = System.Drawing.SystemColors.ScrollBar
        graForeground_Highlight_Direction_Bottom.Name = "graForeground_Highlight_Direction_Bottom"
        graForeground_Highlight_Direction_Bottom.Size = New System.Drawing.Size(113, 25)
        graForeground_Highlight_Direction_Bottom.StartColor = System.Drawing.Color.Orange
        graForeground_Highlight_Direction_Bottom.TabIndex = 60
        graForeground_Highlight_Direction_Bottom.TitleColor = System.Drawing.SystemColors.ControlText
        graForeground_Highlight_Direction_Bottom.TitleFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        ToolTip.SetToolTip(graForeground_Highlight_Direction_Bottom, "Bottom")
        radForeground_Highlight_Direction_Left.BackColor = System.Drawing.Color.Transparent
        radForeground_Highlight_Direction_Left.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        radForeground_Highlight_Direction_Left.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        radForeground_Highlight_Direction_Left.Location = New System.Drawing.Point(319, 6)
        radForeground_Highlight_Direction_Left.Name = "radForeground_Highlight_Direction_Left"
        radForeground_Highlight_Direction_Left.Size = New System.Drawing.Size(18, 20)
        radForeground_Highlight_Direction_Left.TabIndex = 61
        radForeground_Highlight_Direction_Left.TabStop = True
        ToolTip.SetToolTip(radForeground_Highlight_Direction_Left, "Left")
        radForeground_Highlight_Direction_Left.UseVisualStyleBackColor = False
        graForeground_Highlight_Styles_02.BorderHighlight = System.Drawing.SystemColors.ControlDark
        graForeground_Highlight_Styles_02.BorderLowlight = System.Drawing.SystemColors.ControlLightLight
        graForeground_Highlight_Styles_02.BorderStyle = VellaZa.Suite.Controls.GradientPanel.BorderFlags.Bottom
        graForeground_Highlight_Styles_02.Cursor = System.Windows.Forms.Cursors.Hand
        graForeground_Highlight_Styles_02.EndColor = System.Drawing.Color.Fuchsia
        graForeground_Highlight_Styles_02.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        graForeground_Highlight_Styles_02.Location = New System.Drawing.Point(212, 32)
        graForeground_Highlight_Styles_02.MiddleColor = System.Drawing.SystemColors.ScrollBar
        graForeground_Highlight_Styles_02.Name = "graForeground_Highlight_Styles_02"
        graForeground_Highlight_Styles_02.Size = New System.Drawing.Size(113, 25)
        graForeground_Highlight_Styles_02.StartColor = System.Drawing.Color.Orange
        graForeground_Highlight_Styles_02.TabIndex = 34
        graForeground_Highlight_Styles_02.TitleColor = System.Drawing.SystemColors.ControlText
        graForeground_Highlight_Styles_02.TitleFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        ToolTip.SetToolTip(graForeground_Highlight_Styles_02, "Half Curved")
        graForeground_Highlight_Styles_02.Visible = False
        radForeground_Highlight_Styles_02.BackColor = System.Drawing.Color.Transparent
        radForeground_Highlight_Styles_02.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        radForeground_Highlight_Styles_02.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        radForeground_Highlight_Styles_02.Location = New System.Drawing.Point(188, 35)
        radForeground_Highlight_Styles_02.Name = "radForeground_Highlight_Styles_02"
        radForeground_Highlight_Styles_02.Size = New System.Drawing.Size(18, 20)
        radForeground_Highlight_Styles_02.TabIndex = 33
        radForeground_Highlight_Styles_02.TabStop = True
    End Sub

End Class
End Namespace
