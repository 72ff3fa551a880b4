Imports VellaZa.Suite.Metro.Forms.Controls
Imports VellaZa.Suite.Metro.Themes
Imports VellaZa.Suite.Controls

Namespace Forms
Partial Public Class Main
    Inherits VellaZa.Suite.Metro.Forms.MetroForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.cboProject_Layers_Quality.ComboBoxStyle = VellaZa.Suite.Controls.ComboBoxEx.ComboBoxStyles.DropDownList
        Me.cboProject_Layers_Quality.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.cboProject_Layers_Quality.DropDownBackEndColor = System.Drawing.SystemColors.Window
        Me.cboProject_Layers_Quality.DropDownBackStartColor = System.Drawing.SystemColors.Window
        Me.cboProject_Layers_Quality.DropDownHeight = 200
        Me.cboProject_Layers_Quality.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboProject_Layers_Quality.Enabled = False
        Me.cboProject_Layers_Quality.FormattingEnabled = True
        Me.cboProject_Layers_Quality.HighlightOverrideColor = System.Drawing.Color.Empty
        Me.cboProject_Layers_Quality.IntegralHeight = False
        Me.cboProject_Layers_Quality.Location = New System.Drawing.Point(390, 253)
        Me.cboProject_Layers_Quality.Name = "cboProject_Layers_Quality"
        Me.cboProject_Layers_Quality.Size = New System.Drawing.Size(127, 24)
        Me.cboProject_Layers_Quality.TabIndex = 5
        Me.ToolTip.SetToolTip(Me.cboProject_Layers_Quality, "Sets the interpolation, compositing, and smoothing quality for the selected layer")
        Me.cmdProject_Layers_List_MoveDown.BackColor = System.Drawing.Color.Transparent
        Me.cmdProject_Layers_List_MoveDown.Enabled = False
        Me.cmdProject_Layers_List_MoveDown.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.cmdProject_Layers_List_MoveDown.Image = Global.Glassix.My.Resources.Resources.arrow_down_blue
        Me.cmdProject_Layers_List_MoveDown.Location = New System.Drawing.Point(635, 246)
        Me.cmdProject_Layers_List_MoveDown.Name = "cmdProject_Layers_List_MoveDown"
        Me.cmdProject_Layers_List_MoveDown.Size = New System.Drawing.Size(32, 24)
        Me.cmdProject_Layers_List_MoveDown.TabIndex = 35
        Me.ToolTip.SetToolTip(Me.cmdProject_Layers_List_MoveDown, "Moves the selected layer down and above any layers that are higher than it")
        Me.cmdProject_Layers_List_MoveDown.UseVisualStyleBackColor = False
        Me.cmdProject_Layers_List_MoveUp.BackColor = System.Drawing.Color.Transparent
        Me.cmdProject_Layers_List_MoveUp.Enabled = False
        Me.cmdProject_Layers_List_MoveUp.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.cmdProject_Layers_List_MoveUp.Image = Global.Glassix.My.Resources.Resources.arrow_up_blue
        Me.cmdProject_Layers_List_MoveUp.Location = New System.Drawing.Point(601, 246)
        Me.cmdProject_Layers_List_MoveUp.Name = "cmdProject_Layers_List_MoveUp"
        Me.cmdProject_Layers_List_MoveUp.Size = New System.Drawing.Size(32, 24)
        Me.cmdProject_Layers_List_MoveUp.TabIndex = 34
        Me.ToolTip.SetToolTip(Me.cmdProject_Layers_List_MoveUp, "Moves the selected layer up and behind any layers that are lower than it")
        Me.cmdProject_Layers_List_MoveUp.UseVisualStyleBackColor = False
        '
        'tmrCheckForUpdate
        '
        Me.tmrCheckForUpdate.Interval = 3000
        '
        'tmrRegisteredPluginVersionCheck
        '
        Me.tmrRegisteredPluginVersionCheck.Interval = 250
        '
        'lvwSections
        '
        Me.lvwSections.AlternateLineColor = System.Drawing.Color.Empty
        Me.lvwSections.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.lvwSections_Section})
        Me.lvwSections.FullRowSelect = True
        Me.lvwSections.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvwSections.Location = New System.Drawing.Point(21, 70)
        Me.lvwSections.MultiSelect = False
        Me.lvwSections.Name = "lvwSections"
        Me.lvwSections.Size = New System.Drawing.Size(174, 471)
        Me.lvwSections.SmallImageList = Me.imlImages
        Me.lvwSections.StateImageList = Me.imlImages
        Me.lvwSections.TabIndex = 12
        Me.lvwSections.UseCompatibleStateImageBehavior = False
        Me.lvwSections.View = System.Windows.Forms.View.Details
        '
        'lvwSections_Section
        '
        Me.lvwSections_Section.Text = "Section"
        Me.lvwSections_Section.Width = 169
        '
        'panelForeground_Highlight
        '
        Me.panelForeground_Highlight.BackgroundImage = Global.Glassix.My.Resources.Resources.bullet_square_glass_blue_faded_12_
        Me.panelForeground_Highlight.BackgroundImagePadding = New System.Drawing.Point(80, 80)
        Me.panelForeground_Highlight.Controls.Add(Me.graForeground_Highlight_Direction)
        Me.panelForeground_Highlight.Controls.Add(Me.sepForeground_Highlight_Direction)
        Me.panelForeground_Highlight.Controls.Add(Me.picForeground_Highlight_Properties_StartEndAlpha_Lock)
        Me.panelForeground_Highlight.Controls.Add(Me.trkForeground_Highlight_Properties_EndAlpha)
        Me.panelForeground_Highlight.Controls.Add(Me.trkForeground_Highlight_Properties_StartAlpha)
        Me.panelForeground_Highlight.Controls.Add(Me.numForeground_Highlight_Properties_Position)
        Me.panelForeground_Highlight.Controls.Add(Me.cboForeground_Highlight_Properties_GradientDirection)
        Me.panelForeground_Highlight.Controls.Add(Me.labForeground_Highlight_Properties_GradientDirection)
        Me.panelForeground_Highlight.Controls.Add(Me.labForeground_Highlight_Properties_EndAlpha)
        Me.panelForeground_Highlight.Controls.Add(Me.labForeground_Highlight_Properties_StartAlpha)
        Me.panelForeground_Highlight.Controls.Add(Me.labForeground_Highlight_Properties_Position)
        Me.panelForeground_Highlight.Controls.Add(Me.labForeground_Highlight_Properties_SwapStartEndColours)
        Me.panelForeground_Highlight.Controls.Add(Me.labForeground_Highlight_Properties_EndColour)
        Me.panelForeground_Highlight.Controls.Add(Me.labForeground_Highlight_Properties_StartColour)
        Me.panelForeground_Highlight.Controls.Add(Me.labForeground_Highlight_Properties_StartEndColours)
        Me.panelForeground_Highlight.Controls.Add(Me.graForeground_Highlight_Styles_05)
        Me.panelForeground_Highlight.Controls.Add(Me.radForeground_Highlight_Styles_05)
        Me.panelForeground_Highlight.Controls.Add(Me.graForeground_Highlight_Styles_06)
        Me.panelForeground_Highlight.Controls.Add(Me.radForeground_Highlight_Styles_06)
        Me.panelForeground_Highlight.Controls.Add(Me.graForeground_Highlight_Styles_04)
        Me.panelForeground_Highlight.Controls.Add(Me.radForeground_Highlight_Styles_04)
        Me.panelForeground_Highlight.Controls.Add(Me.graForeground_Highlight_Styles_03)
        Me.panelForeground_Highlight.Controls.Add(Me.radForeground_Highlight_Styles_03)
        Me.panelForeground_Highlight.Controls.Add(Me.graForeground_Highlight_Styles_02)
        Me.panelForeground_Highlight.Controls.Add(Me.radForeground_Highlight_Styles_02)
        Me.panelForeground_Highlight.Controls.Add(Me.graForeground_Highlight_Styles_01)
        Me.panelForeground_Highlight.Controls.Add(Me.sepForeground_Highlight_Properties)
        Me.panelForeground_Highlight.Controls.Add(Me.sepForeground_Highlight_Styles)
        Me.panelForeground_Highlight.Controls.Add(Me.radForeground_Highlight_Styles_01)
        Me.panelForeground_Highlight.Location = New System.Drawing.Point(201, 70)
        Me.panelForeground_Highlight.Name = "panelForeground_Highlight"
        Me.panelForeground_Highlight.Size = New System.Drawing.Size(679, 493)
        Me.panelForeground_Highlight.TabIndex = 19
        '
        'graForeground_Highlight_Direction
        '
        Me.graForeground_Highlight_Direction.BackColor = System.Drawing.Color.Transparent
        Me.graForeground_Highlight_Direction.Controls.Add(Me.graForeground_Highlight_Direction_Top)
        Me.graForeground_Highlight_Direction.Controls.Add(Me.graForeground_Highlight_Direction_Right)
        Me.graForeground_Highlight_Direction.Controls.Add(Me.radForeground_Highlight_Direction_Top)
        Me.graForeground_Highlight_Direction.Controls.Add(Me.radForeground_Highlight_Direction_Right)
        Me.graForeground_Highlight_Direction.Controls.Add(Me.radForeground_Highlight_Direction_Bottom)
        Me.graForeground_Highlight_Direction.Controls.Add(Me.graForeground_Highlight_Direction_Left)
        Me.graForeground_Highlight_Direction.Controls.Add(Me.graForeground_Highlight_Direction_Bottom)
        Me.graForeground_Highlight_Direction.Controls.Add(Me.radForeground_Highlight_Direction_Left)
        Me.graForeground_Highlight_Direction.Location = New System.Drawing.Point(22, 139)
        Me.graForeground_Highlight_Direction.Name = "graForeground_Highlight_Direction"
        Me.graForeground_Highlight_Direction.Size = New System.Drawing.Size(623, 32)
        Me.graForeground_Highlight_Direction.TabIndex = 65
        '
        'sepForeground_Highlight_Direction
        '
        Me.sepForeground_Highlight_Direction.BackColor = System.Drawing.Color.Transparent
        Me.sepForeground_Highlight_Direction.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sepForeground_Highlight_Direction.ForeColor = System.Drawing.SystemColors.ControlText
        Me.sepForeground_Highlight_Direction.Location = New System.Drawing.Point(4, 112)
        Me.sepForeground_Highlight_Direction.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.sepForeground_Highlight_Direction.Name = "sepForeground_Highlight_Direction"
        Me.sepForeground_Highlight_Direction.Size = New System.Drawing.Size(665, 18)
        Me.sepForeground_Highlight_Direction.TabIndex = 56
        Me.sepForeground_Highlight_Direction.Text = "Highlight Direction"
        '
        'trkForeground_Highlight_Properties_EndAlpha
        '
        Me.trkForeground_Highlight_Properties_EndAlpha.Location = New System.Drawing.Point(129, 345)
        Me.trkForeground_Highlight_Properties_EndAlpha.Maximum = 255
        Me.trkForeground_Highlight_Properties_EndAlpha.Name = "trkForeground_Highlight_Properties_EndAlpha"
        Me.trkForeground_Highlight_Properties_EndAlpha.Size = New System.Drawing.Size(150, 45)
        Me.trkForeground_Highlight_Properties_EndAlpha.TabIndex = 54
        Me.trkForeground_Highlight_Properties_EndAlpha.TickFrequency = 10
        '
        'trkForeground_Highlight_Properties_StartAlpha
        '
        Me.trkForeground_Highlight_Properties_StartAlpha.Location = New System.Drawing.Point(129, 294)
        Me.trkForeground_Highlight_Properties_StartAlpha.Maximum = 255
        Me.trkForeground_Highlight_Properties_StartAlpha.Name = "trkForeground_Highlight_Properties_StartAlpha"
        Me.trkForeground_Highlight_Properties_StartAlpha.Size = New System.Drawing.Size(150, 45)
        Me.trkForeground_Highlight_Properties_StartAlpha.TabIndex = 53
        Me.trkForeground_Highlight_Properties_StartAlpha.TickFrequency = 10
        '
        'numForeground_Highlight_Properties_Position
        '
        Me.numForeground_Highlight_Properties_Position.Location = New System.Drawing.Point(129, 255)
        Me.numForeground_Highlight_Properties_Position.Maximum = New Decimal(New Integer() {360, 0, 0, 0})
        Me.numForeground_Highlight_Properties_Position.Minimum = New Decimal(New Integer() {360, 0, 0, -2147483648})
        Me.numForeground_Highlight_Properties_Position.Name = "numForeground_Highlight_Properties_Position"
        Me.numForeground_Highlight_Properties_Position.Size = New System.Drawing.Size(107, 23)
        Me.numForeground_Highlight_Properties_Position.TabIndex = 52
        Me.numForeground_Highlight_Properties_Position.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'labForeground_Highlight_Properties_GradientDirection
        '
        Me.labForeground_Highlight_Properties_GradientDirection.BackColor = System.Drawing.Color.Transparent
        Me.labForeground_Highlight_Properties_GradientDirection.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labForeground_Highlight_Properties_GradientDirection.IgnoreTextFlags = True
        Me.labForeground_Highlight_Properties_GradientDirection.Location = New System.Drawing.Point(307, 227)
        Me.labForeground_Highlight_Properties_GradientDirection.Name = "labForeground_Highlight_Properties_GradientDirection"
        Me.labForeground_Highlight_Properties_GradientDirection.Size = New System.Drawing.Size(112, 16)
        Me.labForeground_Highlight_Properties_GradientDirection.TabIndex = 50
        Me.labForeground_Highlight_Properties_GradientDirection.Text = "Gradient Direction"
        Me.labForeground_Highlight_Properties_GradientDirection.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.labForeground_Highlight_Properties_GradientDirection.ThemeColor = VellaZa.Suite.Metro.Themes.AccentedColors.Blue
        '
        'labForeground_Highlight_Properties_EndAlpha
        '
        Me.labForeground_Highlight_Properties_EndAlpha.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labForeground_Highlight_Properties_EndAlpha.IgnoreTextFlags = True
        Me.labForeground_Highlight_Properties_EndAlpha.Location = New System.Drawing.Point(12, 348)
        Me.labForeground_Highlight_Properties_EndAlpha.Name = "labForeground_Highlight_Properties_EndAlpha"
        Me.labForeground_Highlight_Properties_EndAlpha.Size = New System.Drawing.Size(112, 16)
        Me.labForeground_Highlight_Properties_EndAlpha.TabIndex = 49
        Me.labForeground_Highlight_Properties_EndAlpha.Text = "End Opacity"
        Me.labForeground_Highlight_Properties_EndAlpha.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.labForeground_Highlight_Properties_EndAlpha.ThemeColor = VellaZa.Suite.Metro.Themes.AccentedColors.Blue
        '
        'labForeground_Highlight_Properties_StartAlpha
        '
        Me.labForeground_Highlight_Properties_StartAlpha.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labForeground_Highlight_Properties_StartAlpha.IgnoreTextFlags = True
        Me.labForeground_Highlight_Properties_StartAlpha.Location = New System.Drawing.Point(12, 297)
        Me.labForeground_Highlight_Properties_StartAlpha.Name = "labForeground_Highlight_Properties_StartAlpha"
        Me.labForeground_Highlight_Properties_StartAlpha.Size = New System.Drawing.Size(112, 16)
        Me.labForeground_Highlight_Properties_StartAlpha.TabIndex = 48
        Me.labForeground_Highlight_Properties_StartAlpha.Text = "Start Opacity"
        Me.labForeground_Highlight_Properties_StartAlpha.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.labForeground_Highlight_Properties_StartAlpha.ThemeColor = VellaZa.Suite.Metro.Themes.AccentedColors.Blue
        '
        'labForeground_Highlight_Properties_Position
        '
        Me.labForeground_Highlight_Properties_Position.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labForeground_Highlight_Properties_Position.IgnoreTextFlags = True
        Me.labForeground_Highlight_Properties_Position.Location = New System.Drawing.Point(12, 257)
        Me.labForeground_Highlight_Properties_Position.Name = "labForeground_Highlight_Properties_Position"
        Me.labForeground_Highlight_Properties_Position.Size = New System.Drawing.Size(112, 16)
        Me.labForeground_Highlight_Properties_Position.TabIndex = 47
        Me.labForeground_Highlight_Properties_Position.Text = "Position"
        Me.labForeground_Highlight_Properties_Position.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.labForeground_Highlight_Properties_Position.ThemeColor = VellaZa.Suite.Metro.Themes.AccentedColors.Blue
        '
        'labForeground_Highlight_Properties_StartEndColours
        '
        Me.labForeground_Highlight_Properties_StartEndColours.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labForeground_Highlight_Properties_StartEndColours.IgnoreTextFlags = True
        Me.labForeground_Highlight_Properties_StartEndColours.Location = New System.Drawing.Point(12, 226)
        Me.labForeground_Highlight_Properties_StartEndColours.Name = "labForeground_Highlight_Properties_StartEndColours"
        Me.labForeground_Highlight_Properties_StartEndColours.Size = New System.Drawing.Size(112, 16)
        Me.labForeground_Highlight_Properties_StartEndColours.TabIndex = 43
        Me.labForeground_Highlight_Properties_StartEndColours.Text = "Start/End Colours"
        Me.labForeground_Highlight_Properties_StartEndColours.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.labForeground_Highlight_Properties_StartEndColours.ThemeColor = VellaZa.Suite.Metro.Themes.AccentedColors.Blue
        '
        'graForeground_Highlight_Styles_05
        '
        Me.graForeground_Highlight_Styles_05.BorderHighlight = System.Drawing.SystemColors.ControlDark
        Me.graForeground_Highlight_Styles_05.BorderLowlight = System.Drawing.SystemColors.ControlLightLight
        Me.graForeground_Highlight_Styles_05.BorderStyle = VellaZa.Suite.Controls.GradientPanel.BorderFlags.Sunken
        Me.graForeground_Highlight_Styles_05.Cursor = System.Windows.Forms.Cursors.Hand
        Me.graForeground_Highlight_Styles_05.EndColor = System.Drawing.Color.Fuchsia
        Me.graForeground_Highlight_Styles_05.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.graForeground_Highlight_Styles_05.Location = New System.Drawing.Point(52, 65)
        Me.graForeground_Highlight_Styles_05.MiddleColor = System.Drawing.SystemColors.ScrollBar
        Me.graForeground_Highlight_Styles_05.Name = "graForeground_Highlight_Styles_05"
        Me.graForeground_Highlight_Styles_05.Size = New System.Drawing.Size(113, 25)
        Me.graForeground_Highlight_Styles_05.StartColor = System.Drawing.Color.Orange
        Me.graForeground_Highlight_Styles_05.TabIndex = 42
        Me.graForeground_Highlight_Styles_05.TitleColor = System.Drawing.SystemColors.ControlText
        Me.graForeground_Highlight_Styles_05.TitleFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.graForeground_Highlight_Styles_05.Visible = False
        '
        'radForeground_Highlight_Styles_05
        '
        Me.radForeground_Highlight_Styles_05.BackColor = System.Drawing.Color.Transparent
        Me.radForeground_Highlight_Styles_05.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.radForeground_Highlight_Styles_05.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.radForeground_Highlight_Styles_05.Location = New System.Drawing.Point(28, 68)
        Me.radForeground_Highlight_Styles_05.Name = "radForeground_Highlight_Styles_05"
        Me.radForeground_Highlight_Styles_05.Size = New System.Drawing.Size(18, 20)
        Me.radForeground_Highlight_Styles_05.TabIndex = 41
        Me.radForeground_Highlight_Styles_05.TabStop = True
        Me.radForeground_Highlight_Styles_05.UseVisualStyleBackColor = False
        Me.radForeground_Highlight_Styles_05.Visible = False
        '
        'graForeground_Highlight_Styles_06
        '
        Me.graForeground_Highlight_Styles_06.BorderHighlight = System.Drawing.SystemColors.ControlDark
        Me.graForeground_Highlight_Styles_06.BorderLowlight = System.Drawing.SystemColors.ControlLightLight
        Me.graForeground_Highlight_Styles_06.BorderStyle = VellaZa.Suite.Controls.GradientPanel.BorderFlags.Sunken
        Me.graForeground_Highlight_Styles_06.Cursor = System.Windows.Forms.Cursors.Hand
        Me.graForeground_Highlight_Styles_06.EndColor = System.Drawing.Color.Fuchsia
        Me.graForeground_Highlight_Styles_06.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.graForeground_Highlight_Styles_06.Location = New System.Drawing.Point(212, 65)
        Me.graForeground_Highlight_Styles_06.MiddleColor = System.Drawing.SystemColors.ScrollBar
        Me.graForeground_Highlight_Styles_06.Name = "graForeground_Highlight_Styles_06"
        Me.graForeground_Highlight_Styles_06.Size = New System.Drawing.Size(113, 25)
        Me.graForeground_Highlight_Styles_06.StartColor = System.Drawing.Color.Orange
        Me.graForeground_Highlight_Styles_06.TabIndex = 40
        Me.graForeground_Highlight_Styles_06.TitleColor = System.Drawing.SystemColors.ControlText
        Me.graForeground_Highlight_Styles_06.TitleFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.graForeground_Highlight_Styles_06.Visible = False
        '
        'radForeground_Highlight_Styles_06
        '
        Me.radForeground_Highlight_Styles_06.BackColor = System.Drawing.Color.Transparent
        Me.radForeground_Highlight_Styles_06.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.radForeground_Highlight_Styles_06.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.radForeground_Highlight_Styles_06.Location = New System.Drawing.Point(188, 68)
        Me.radForeground_Highlight_Styles_06.Name = "radForeground_Highlight_Styles_06"
        Me.radForeground_Highlight_Styles_06.Size = New System.Drawing.Size(18, 20)
        Me.radForeground_Highlight_Styles_06.TabIndex = 39
        Me.radForeground_Highlight_Styles_06.TabStop = True
        Me.radForeground_Highlight_Styles_06.UseVisualStyleBackColor = False
        Me.radForeground_Highlight_Styles_06.Visible = False
        '
        'graForeground_Highlight_Styles_04
        '
        Me.graForeground_Highlight_Styles_04.BorderHighlight = System.Drawing.SystemColors.ControlDark
        Me.graForeground_Highlight_Styles_04.BorderLowlight = System.Drawing.SystemColors.ControlLightLight
        Me.graForeground_Highlight_Styles_04.BorderStyle = VellaZa.Suite.Controls.GradientPanel.BorderFlags.Sunken
        Me.graForeground_Highlight_Styles_04.Cursor = System.Windows.Forms.Cursors.Hand
        Me.graForeground_Highlight_Styles_04.EndColor = System.Drawing.Color.Fuchsia
        Me.graForeground_Highlight_Styles_04.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.graForeground_Highlight_Styles_04.Location = New System.Drawing.Point(527, 32)
        Me.graForeground_Highlight_Styles_04.MiddleColor = System.Drawing.SystemColors.ScrollBar
        Me.graForeground_Highlight_Styles_04.Name = "graForeground_Highlight_Styles_04"
        Me.graForeground_Highlight_Styles_04.Size = New System.Drawing.Size(113, 25)
        Me.graForeground_Highlight_Styles_04.StartColor = System.Drawing.Color.Orange
        Me.graForeground_Highlight_Styles_04.TabIndex = 38
        Me.graForeground_Highlight_Styles_04.TitleColor = System.Drawing.SystemColors.ControlText
        Me.graForeground_Highlight_Styles_04.TitleFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.graForeground_Highlight_Styles_04.Visible = False
        '
        'radForeground_Highlight_Styles_04
        '
        Me.radForeground_Highlight_Styles_04.BackColor = System.Drawing.Color.Transparent
        Me.radForeground_Highlight_Styles_04.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.radForeground_Highlight_Styles_04.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.radForeground_Highlight_Styles_04.Location = New System.Drawing.Point(503, 35)
        Me.radForeground_Highlight_Styles_04.Name = "radForeground_Highlight_Styles_04"
        Me.radForeground_Highlight_Styles_04.Size = New System.Drawing.Size(18, 20)
        Me.radForeground_Highlight_Styles_04.TabIndex = 37
        Me.radForeground_Highlight_Styles_04.TabStop = True
        Me.radForeground_Highlight_Styles_04.UseVisualStyleBackColor = False
        Me.radForeground_Highlight_Styles_04.Visible = False
        '
        'graForeground_Highlight_Styles_03
        '
        Me.graForeground_Highlight_Styles_03.BorderHighlight = System.Drawing.SystemColors.ControlDark
        Me.graForeground_Highlight_Styles_03.BorderLowlight = System.Drawing.SystemColors.ControlLightLight
        Me.graForeground_Highlight_Styles_03.BorderStyle = VellaZa.Suite.Controls.GradientPanel.BorderFlags.Sunken
        Me.graForeground_Highlight_Styles_03.Cursor = System.Windows.Forms.Cursors.Hand
        Me.graForeground_Highlight_Styles_03.EndColor = System.Drawing.Color.Fuchsia
        Me.graForeground_Highlight_Styles_03.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.graForeground_Highlight_Styles_03.Location = New System.Drawing.Point(365, 32)
        Me.graForeground_Highlight_Styles_03.MiddleColor = System.Drawing.SystemColors.ScrollBar
        Me.graForeground_Highlight_Styles_03.Name = "graForeground_Highlight_Styles_03"
        Me.graForeground_Highlight_Styles_03.Size = New System.Drawing.Size(113, 25)
        Me.graForeground_Highlight_Styles_03.StartColor = System.Drawing.Color.Orange
        Me.graForeground_Highlight_Styles_03.TabIndex = 36
        Me.graForeground_Highlight_Styles_03.TitleColor = System.Drawing.SystemColors.ControlText
        Me.graForeground_Highlight_Styles_03.TitleFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.graForeground_Highlight_Styles_03.Visible = False
        '
        'radForeground_Highlight_Styles_03
        '
        Me.radForeground_Highlight_Styles_03.BackColor = System.Drawing.Color.Transparent
        Me.radForeground_Highlight_Styles_03.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.radForeground_Highlight_Styles_03.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.radForeground_Highlight_Styles_03.Location = New System.Drawing.Point(341, 35)
        Me.radForeground_Highlight_Styles_03.Name = "radForeground_Highlight_Styles_03"
        Me.radForeground_Highlight_Styles_03.Size = New System.Drawing.Size(18, 20)
        Me.radForeground_Highlight_Styles_03.TabIndex = 35
        Me.radForeground_Highlight_Styles_03.TabStop = True
        Me.radForeground_Highlight_Styles_03.UseVisualStyleBackColor = False
        Me.radForeground_Highlight_Styles_03.Visible = False
        '
        'sepForeground_Highlight_Properties
        '
        Me.sepForeground_Highlight_Properties.BackColor = System.Drawing.Color.Transparent
        Me.sepForeground_Highlight_Properties.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sepForeground_Highlight_Properties.ForeColor = System.Drawing.SystemColors.ControlText
        Me.sepForeground_Highlight_Properties.Location = New System.Drawing.Point(4, 192)
        Me.sepForeground_Highlight_Properties.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.sepForeground_Highlight_Properties.Name = "sepForeground_Highlight_Properties"
        Me.sepForeground_Highlight_Properties.Size = New System.Drawing.Size(665, 18)
        Me.sepForeground_Highlight_Properties.TabIndex = 30
        Me.sepForeground_Highlight_Properties.Text = "Highlight Properties"
        '
        'sepForeground_Highlight_Styles
        '
        Me.sepForeground_Highlight_Styles.BackColor = System.Drawing.Color.Transparent
        Me.sepForeground_Highlight_Styles.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sepForeground_Highlight_Styles.ForeColor = System.Drawing.SystemColors.ControlText
        Me.sepForeground_Highlight_Styles.Location = New System.Drawing.Point(4, 2)
        Me.sepForeground_Highlight_Styles.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.sepForeground_Highlight_Styles.Name = "sepForeground_Highlight_Styles"
        Me.sepForeground_Highlight_Styles.Size = New System.Drawing.Size(665, 18)
        Me.sepForeground_Highlight_Styles.TabIndex = 29
        Me.sepForeground_Highlight_Styles.Text = "Highlight Styles"
        '
        'panelProject_Settings
        '
        Me.panelProject_Settings.BackgroundImage = Global.Glassix.My.Resources.Resources.product_green_faded_12_
        Me.panelProject_Settings.BackgroundImagePadding = New System.Drawing.Point(30, 70)
        Me.panelProject_Settings.Controls.Add(Me.txtProject_Settings_Information_Email)
        Me.panelProject_Settings.Controls.Add(Me.txtProject_Settings_Information_Website)
        Me.panelProject_Settings.Controls.Add(Me.txtProject_Settings_Information_Description)
        Me.panelProject_Settings.Controls.Add(Me.labProject_Settings_Information_Description)
        Me.panelProject_Settings.Controls.Add(Me.labProject_Settings_Information_OptionalFieldsNotice)
        Me.panelProject_Settings.Controls.Add(Me.txtProject_Settings_Information_Author)
        Me.panelProject_Settings.Controls.Add(Me.labProject_Settings_Information_Author)
        Me.panelProject_Settings.Controls.Add(Me.txtProject_Settings_Information_Name)
        Me.panelProject_Settings.Controls.Add(Me.labProject_Settings_Information_Name)
        Me.panelProject_Settings.Controls.Add(Me.sepProject_Settings_Information)
        Me.panelProject_Settings.Controls.Add(Me.cmdProject_Settings_Presets)
        Me.panelProject_Settings.Controls.Add(Me.numProject_Settings_Height)
        Me.panelProject_Settings.Controls.Add(Me.numProject_Settings_Width)
        Me.panelProject_Settings.Controls.Add(Me.labProject_Settings_Height)
        Me.panelProject_Settings.Controls.Add(Me.labProject_Settings_Width)
        Me.panelProject_Settings.Controls.Add(Me.sepProject_Settings_Dimensions)
        Me.panelProject_Settings.Controls.Add(Me.labProject_Settings_Information_Website)
        Me.panelProject_Settings.Controls.Add(Me.labProject_Settings_Information_Email)
        Me.panelProject_Settings.Location = New System.Drawing.Point(201, 70)
        Me.panelProject_Settings.Name = "panelProject_Settings"
        Me.panelProject_Settings.Size = New System.Drawing.Size(679, 493)
        Me.panelProject_Settings.TabIndex = 15
        '
        'txtProject_Settings_Information_Email
        '
        Me.txtProject_Settings_Information_Email.Location = New System.Drawing.Point(428, 173)
        Me.txtProject_Settings_Information_Email.Name = "txtProject_Settings_Information_Email"
        Me.txtProject_Settings_Information_Email.Size = New System.Drawing.Size(226, 23)
        Me.txtProject_Settings_Information_Email.TabIndex = 6
        '
        'txtProject_Settings_Information_Description
        '
        Me.txtProject_Settings_Information_Description.Location = New System.Drawing.Point(96, 202)
        Me.txtProject_Settings_Information_Description.Multiline = True
        Me.txtProject_Settings_Information_Description.Name = "txtProject_Settings_Information_Description"
        Me.txtProject_Settings_Information_Description.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtProject_Settings_Information_Description.Size = New System.Drawing.Size(558, 131)
        Me.txtProject_Settings_Information_Description.TabIndex = 7
        '
        'labProject_Settings_Information_Description
        '
        Me.labProject_Settings_Information_Description.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labProject_Settings_Information_Description.IgnoreTextFlags = True
        Me.labProject_Settings_Information_Description.Location = New System.Drawing.Point(18, 205)
        Me.labProject_Settings_Information_Description.Name = "labProject_Settings_Information_Description"
        Me.labProject_Settings_Information_Description.Size = New System.Drawing.Size(72, 16)
        Me.labProject_Settings_Information_Description.TabIndex = 16
        Me.labProject_Settings_Information_Description.Text = "Description"
        Me.labProject_Settings_Information_Description.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.labProject_Settings_Information_Description.ThemeColor = VellaZa.Suite.Metro.Themes.AccentedColors.Blue
        '
        'labProject_Settings_Information_OptionalFieldsNotice
        '
        Me.labProject_Settings_Information_OptionalFieldsNotice.BackColor = System.Drawing.Color.Transparent
        Me.labProject_Settings_Information_OptionalFieldsNotice.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labProject_Settings_Information_OptionalFieldsNotice.IgnoreTextFlags = True
        Me.labProject_Settings_Information_OptionalFieldsNotice.Location = New System.Drawing.Point(269, 123)
        Me.labProject_Settings_Information_OptionalFieldsNotice.Name = "labProject_Settings_Information_OptionalFieldsNotice"
        Me.labProject_Settings_Information_OptionalFieldsNotice.Size = New System.Drawing.Size(389, 16)
        Me.labProject_Settings_Information_OptionalFieldsNotice.TabIndex = 15
        Me.labProject_Settings_Information_OptionalFieldsNotice.Text = "all of these fields are optional and are useful if sharing your project"
        Me.labProject_Settings_Information_OptionalFieldsNotice.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.labProject_Settings_Information_OptionalFieldsNotice.ThemeColor = VellaZa.Suite.Metro.Themes.AccentedColors.Yellow
        '
        'txtProject_Settings_Information_Author
        '
        Me.txtProject_Settings_Information_Author.Location = New System.Drawing.Point(96, 173)
        Me.txtProject_Settings_Information_Author.Name = "txtProject_Settings_Information_Author"
        Me.txtProject_Settings_Information_Author.Size = New System.Drawing.Size(264, 23)
        Me.txtProject_Settings_Information_Author.TabIndex = 5
        '
        'labProject_Settings_Information_Author
        '
        Me.labProject_Settings_Information_Author.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labProject_Settings_Information_Author.IgnoreTextFlags = True
        Me.labProject_Settings_Information_Author.Location = New System.Drawing.Point(24, 176)
        Me.labProject_Settings_Information_Author.Name = "labProject_Settings_Information_Author"
        Me.labProject_Settings_Information_Author.Size = New System.Drawing.Size(66, 16)
        Me.labProject_Settings_Information_Author.TabIndex = 13
        Me.labProject_Settings_Information_Author.Text = "Author"
        Me.labProject_Settings_Information_Author.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.labProject_Settings_Information_Author.ThemeColor = VellaZa.Suite.Metro.Themes.AccentedColors.Blue
        '
        'txtProject_Settings_Information_Name
        '
        Me.txtProject_Settings_Information_Name.Location = New System.Drawing.Point(96, 144)
        Me.txtProject_Settings_Information_Name.Name = "txtProject_Settings_Information_Name"
        Me.txtProject_Settings_Information_Name.Size = New System.Drawing.Size(264, 23)
        Me.txtProject_Settings_Information_Name.TabIndex = 3
        '
        'labProject_Settings_Information_Name
        '
        Me.labProject_Settings_Information_Name.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labProject_Settings_Information_Name.IgnoreTextFlags = True
        Me.labProject_Settings_Information_Name.Location = New System.Drawing.Point(24, 147)
        Me.labProject_Settings_Information_Name.Name = "labProject_Settings_Information_Name"
        Me.labProject_Settings_Information_Name.Size = New System.Drawing.Size(66, 16)
        Me.labProject_Settings_Information_Name.TabIndex = 11
        Me.labProject_Settings_Information_Name.Text = "Name"
        Me.labProject_Settings_Information_Name.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.labProject_Settings_Information_Name.ThemeColor = VellaZa.Suite.Metro.Themes.AccentedColors.Blue
        '
        'sepProject_Settings_Information
        '
        Me.sepProject_Settings_Information.BackColor = System.Drawing.Color.Transparent
        Me.sepProject_Settings_Information.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sepProject_Settings_Information.ForeColor = System.Drawing.SystemColors.ControlText
        Me.sepProject_Settings_Information.Location = New System.Drawing.Point(12, 110)
        Me.sepProject_Settings_Information.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.sepProject_Settings_Information.Name = "sepProject_Settings_Information"
        Me.sepProject_Settings_Information.Size = New System.Drawing.Size(642, 18)
        Me.sepProject_Settings_Information.TabIndex = 10
        Me.sepProject_Settings_Information.Text = "Project Information"
        '
        'cmdProject_Settings_Presets
        '
        Me.cmdProject_Settings_Presets.BackColor = System.Drawing.Color.Transparent
        Me.cmdProject_Settings_Presets.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.cmdProject_Settings_Presets.Image = Global.Glassix.My.Resources.Resources.navigate_close
        Me.cmdProject_Settings_Presets.Location = New System.Drawing.Point(378, 36)
        Me.cmdProject_Settings_Presets.Name = "cmdProject_Settings_Presets"
        Me.cmdProject_Settings_Presets.Size = New System.Drawing.Size(84, 23)
        Me.cmdProject_Settings_Presets.TabIndex = 2
        Me.cmdProject_Settings_Presets.Text = "&Presets"
        Me.cmdProject_Settings_Presets.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdProject_Settings_Presets.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdProject_Settings_Presets.UseVisualStyleBackColor = False
        '
        'sepProject_Settings_Dimensions
        '
        Me.sepProject_Settings_Dimensions.BackColor = System.Drawing.Color.Transparent
        Me.sepProject_Settings_Dimensions.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sepProject_Settings_Dimensions.ForeColor = System.Drawing.SystemColors.ControlText
        Me.sepProject_Settings_Dimensions.Location = New System.Drawing.Point(12, 5)
        Me.sepProject_Settings_Dimensions.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.sepProject_Settings_Dimensions.Name = "sepProject_Settings_Dimensions"
        Me.sepProject_Settings_Dimensions.Size = New System.Drawing.Size(642, 18)
        Me.sepProject_Settings_Dimensions.TabIndex = 2
        Me.sepProject_Settings_Dimensions.Text = "Bar Dimensions && Depth"
        '
        'labProject_Settings_Information_Website
        '
        Me.labProject_Settings_Information_Website.BackColor = System.Drawing.Color.Transparent
        Me.labProject_Settings_Information_Website.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labProject_Settings_Information_Website.IgnoreTextFlags = True
        Me.labProject_Settings_Information_Website.Location = New System.Drawing.Point(356, 147)
        Me.labProject_Settings_Information_Website.Name = "labProject_Settings_Information_Website"
        Me.labProject_Settings_Information_Website.Size = New System.Drawing.Size(66, 16)
        Me.labProject_Settings_Information_Website.TabIndex = 18
        Me.labProject_Settings_Information_Website.Text = "Website"
        Me.labProject_Settings_Information_Website.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.labProject_Settings_Information_Website.ThemeColor = VellaZa.Suite.Metro.Themes.AccentedColors.Blue
        '
        'labProject_Settings_Information_Email
        '
        Me.labProject_Settings_Information_Email.BackColor = System.Drawing.Color.Transparent
        Me.labProject_Settings_Information_Email.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labProject_Settings_Information_Email.IgnoreTextFlags = True
        Me.labProject_Settings_Information_Email.Location = New System.Drawing.Point(356, 176)
        Me.labProject_Settings_Information_Email.Name = "labProject_Settings_Information_Email"
        Me.labProject_Settings_Information_Email.Size = New System.Drawing.Size(66, 16)
        Me.labProject_Settings_Information_Email.TabIndex = 20
        Me.labProject_Settings_Information_Email.Text = "Email"
        Me.labProject_Settings_Information_Email.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.labProject_Settings_Information_Email.ThemeColor = VellaZa.Suite.Metro.Themes.AccentedColors.Blue
        '
        'panelForeground_Border
        '
        Me.panelForeground_Border.BackgroundImage = Global.Glassix.My.Resources.Resources.selection_faded_12_
        Me.panelForeground_Border.BackgroundImagePadding = New System.Drawing.Point(30, 30)
        Me.panelForeground_Border.Controls.Add(Me.cmdForeground_Border_Properties_Swap_StartEndColours)
        Me.panelForeground_Border.Controls.Add(Me.labForeground_Border_Properties_EndColour)
        Me.panelForeground_Border.Controls.Add(Me.labForeground_Border_Properties_StartColour)
        Me.panelForeground_Border.Controls.Add(Me.MetroLabel3)
        Me.panelForeground_Border.Controls.Add(Me.graForeground_Border_Styles_DoubleSolid)
        Me.panelForeground_Border.Controls.Add(Me.radForeground_Border_Styles_DoubleSolid)
        Me.panelForeground_Border.Controls.Add(Me.graForeground_Border_Styles_Single3D)
        Me.panelForeground_Border.Controls.Add(Me.radForeground_Border_Styles_Single3D)
        Me.panelForeground_Border.Controls.Add(Me.graForeground_Border_Styles_SingleDash)
        Me.panelForeground_Border.Controls.Add(Me.radForeground_Border_Styles_SingleDash)
        Me.panelForeground_Border.Controls.Add(Me.graForeground_Border_Styles_SingleDotted)
        Me.panelForeground_Border.Controls.Add(Me.radForeground_Border_Styles_SingleDotted)
        Me.panelForeground_Border.Controls.Add(Me.graForeground_Border_Styles_SingleSolid)
        Me.panelForeground_Border.Controls.Add(Me.radForeground_Border_Styles_SingleSolid)
        Me.panelForeground_Border.Controls.Add(Me.graForeground_Border_Styles_None)
        Me.panelForeground_Border.Controls.Add(Me.sepForeground_Border_Properties)
        Me.panelForeground_Border.Controls.Add(Me.sepForeground_Border_Styles)
        Me.panelForeground_Border.Controls.Add(Me.radForeground_Border_Styles_None)
        Me.panelForeground_Border.Location = New System.Drawing.Point(201, 70)
        Me.panelForeground_Border.Name = "panelForeground_Border"
        Me.panelForeground_Border.Size = New System.Drawing.Size(679, 493)
        Me.panelForeground_Border.TabIndex = 20
        '
        'MetroLabel3
        '
        Me.MetroLabel3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MetroLabel3.IgnoreTextFlags = True
        Me.MetroLabel3.Location = New System.Drawing.Point(12, 153)
        Me.MetroLabel3.Name = "MetroLabel3"
        Me.MetroLabel3.Size = New System.Drawing.Size(65, 16)
        Me.MetroLabel3.TabIndex = 25
        Me.MetroLabel3.Text = "Colours"
        Me.MetroLabel3.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.MetroLabel3.ThemeColor = VellaZa.Suite.Metro.Themes.AccentedColors.Blue
        '
        'sepForeground_Border_Properties
        '
        Me.sepForeground_Border_Properties.BackColor = System.Drawing.Color.Transparent
        Me.sepForeground_Border_Properties.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sepForeground_Border_Properties.ForeColor = System.Drawing.SystemColors.ControlText
        Me.sepForeground_Border_Properties.Location = New System.Drawing.Point(4, 119)
        Me.sepForeground_Border_Properties.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.sepForeground_Border_Properties.Name = "sepForeground_Border_Properties"
        Me.sepForeground_Border_Properties.Size = New System.Drawing.Size(665, 18)
        Me.sepForeground_Border_Properties.TabIndex = 10
        Me.sepForeground_Border_Properties.Text = "Border Properties"
        '
        'sepForeground_Border_Styles
        '
        Me.sepForeground_Border_Styles.BackColor = System.Drawing.Color.Transparent
        Me.sepForeground_Border_Styles.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sepForeground_Border_Styles.ForeColor = System.Drawing.SystemColors.ControlText
        Me.sepForeground_Border_Styles.Location = New System.Drawing.Point(4, 2)
        Me.sepForeground_Border_Styles.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.sepForeground_Border_Styles.Name = "sepForeground_Border_Styles"
        Me.sepForeground_Border_Styles.Size = New System.Drawing.Size(665, 18)
        Me.sepForeground_Border_Styles.TabIndex = 9
        Me.sepForeground_Border_Styles.Text = "Border Styles"
        '
        'panelInformation_License
        '
        Me.panelInformation_License.BackgroundImage = Global.Glassix.My.Resources.Resources.certificate_faded_12_
        Me.panelInformation_License.BackgroundImagePadding = New System.Drawing.Point(50, 80)
        Me.panelInformation_License.Controls.Add(Me.lnkInformation_License_Purchase)
        Me.panelInformation_License.Controls.Add(Me.labInformation_License_Notice2)
        Me.panelInformation_License.Controls.Add(Me.labInformation_License_Notice1)
        Me.panelInformation_License.Controls.Add(Me.labInformation_License_Edition)
        Me.panelInformation_License.Controls.Add(Me.labInformation_License_Description)
        Me.panelInformation_License.Controls.Add(Me.MetroLabel1)
        Me.panelInformation_License.Controls.Add(Me.PictureBox1)
        Me.panelInformation_License.Location = New System.Drawing.Point(201, 70)
        Me.panelInformation_License.Name = "panelInformation_License"
        Me.panelInformation_License.Size = New System.Drawing.Size(679, 493)
        Me.panelInformation_License.TabIndex = 13
        '
        'lnkInformation_License_Purchase
        '
        Me.lnkInformation_License_Purchase.BackColor = System.Drawing.Color.Transparent
        Me.lnkInformation_License_Purchase.Image = Global.Glassix.My.Resources.Resources.earth2_next
        Me.lnkInformation_License_Purchase.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkInformation_License_Purchase.Location = New System.Drawing.Point(178, 456)
        Me.lnkInformation_License_Purchase.Name = "lnkInformation_License_Purchase"
        Me.lnkInformation_License_Purchase.Size = New System.Drawing.Size(336, 17)
        Me.lnkInformation_License_Purchase.TabIndex = 46
        Me.lnkInformation_License_Purchase.TabStop = True
        Me.lnkInformation_License_Purchase.Text = "click here to go to the Glassix website for more information"
        Me.lnkInformation_License_Purchase.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labInformation_License_Notice2
        '
        Me.labInformation_License_Notice2.BackColor = System.Drawing.Color.Transparent
        Me.labInformation_License_Notice2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labInformation_License_Notice2.IgnoreTextFlags = True
        Me.labInformation_License_Notice2.Location = New System.Drawing.Point(16, 424)
        Me.labInformation_License_Notice2.Name = "labInformation_License_Notice2"
        Me.labInformation_License_Notice2.Size = New System.Drawing.Size(661, 19)
        Me.labInformation_License_Notice2.TabIndex = 45
        Me.labInformation_License_Notice2.Text = "Please note that your support genuinely helps!"
        Me.labInformation_License_Notice2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.labInformation_License_Notice2.ThemeColor = VellaZa.Suite.Metro.Themes.AccentedColors.Blue
        '
        'labInformation_License_Notice1
        '
        Me.labInformation_License_Notice1.BackColor = System.Drawing.Color.Transparent
        Me.labInformation_License_Notice1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labInformation_License_Notice1.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.labInformation_License_Notice1.Location = New System.Drawing.Point(16, 148)
        Me.labInformation_License_Notice1.Name = "labInformation_License_Notice1"
        Me.labInformation_License_Notice1.Size = New System.Drawing.Size(645, 273)
        Me.labInformation_License_Notice1.TabIndex = 44
        Me.labInformation_License_Notice1.Text = resources.GetString("labInformation_License_Notice1.Text")
        Me.labInformation_License_Notice1.ThemeColor = VellaZa.Suite.Metro.Themes.AccentedColors.Green
        '
        'labInformation_License_Edition
        '
        Me.labInformation_License_Edition.BackColor = System.Drawing.Color.Transparent
        Me.labInformation_License_Edition.Font = New System.Drawing.Font("Segoe UI Light", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labInformation_License_Edition.IgnoreTextFlags = True
        Me.labInformation_License_Edition.Location = New System.Drawing.Point(256, 1)
        Me.labInformation_License_Edition.Name = "labInformation_License_Edition"
        Me.labInformation_License_Edition.Size = New System.Drawing.Size(312, 45)
        Me.labInformation_License_Edition.TabIndex = 3
        Me.labInformation_License_Edition.Text = "Demo Version"
    End Sub

End Class
End Namespace
