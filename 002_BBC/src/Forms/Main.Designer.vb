Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.graBkg = New VellaZa.Suite.Controls.GradientPanel()
        Me.ctxForm = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ctxForm_WindowPosition = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxForm_WindowPosition_AlwaysOnTop = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxForm_WindowPosition_FreeFloating = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxForm_WindowPosition_PinToDesktop = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxForm_WindowPosition_Separator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ctxForm_WindowPosition_PreventDragging = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxForm_HideWindowHeader = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxForm_Separator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ctxForm_Refresh = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxForm_Settings = New System.Windows.Forms.ToolStripMenuItem()
        Me.panelTop = New System.Windows.Forms.Panel()
        Me.labBBCLogo = New System.Windows.Forms.Label()
        Me.cboFeeds = New VellaZa.Suite.Controls.ComboBoxEx()
        Me.lvwItems = New System.Windows.Forms.ListView()
        Me.colItem = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ctxFeedItems = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ctxFeedItems_Read = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxFeedItems_ViewUsingAlternateMethod = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxFeedItems_Copy = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxFeedItems_Separator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ctxFeedItems_MarkAllAsRead = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxFeedItems_Separator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ctxFeedItems_ShowWindowHeader = New System.Windows.Forms.ToolStripMenuItem()
        Me.imlItems = New System.Windows.Forms.ImageList(Me.components)
        Me.labSizerBottom = New System.Windows.Forms.Label()
        Me.tmrRefreshFeed = New System.Windows.Forms.Timer(Me.components)
        Me.graBkg.SuspendLayout()
        Me.ctxForm.SuspendLayout()
        Me.panelTop.SuspendLayout()
        Me.ctxFeedItems.SuspendLayout()
        Me.SuspendLayout()
        '
        'graBkg
        '
        Me.graBkg.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.graBkg.ContextMenuStrip = Me.ctxForm
        Me.graBkg.Controls.Add(Me.panelTop)
        Me.graBkg.Controls.Add(Me.lvwItems)
        Me.graBkg.Controls.Add(Me.labSizerBottom)
        Me.graBkg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.graBkg.EndColor = System.Drawing.SystemColors.Control
        Me.graBkg.Location = New System.Drawing.Point(0, 0)
        Me.graBkg.Name = "graBkg"
        Me.graBkg.Size = New System.Drawing.Size(272, 412)
        Me.graBkg.StartColor = System.Drawing.SystemColors.Window
        Me.graBkg.TabIndex = 0
        '
        'ctxForm
        '
        Me.ctxForm.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctxForm_WindowPosition, Me.ctxForm_HideWindowHeader, Me.ctxForm_Separator1, Me.ctxForm_Refresh, Me.ctxForm_Settings})
        Me.ctxForm.Name = "ctxForm"
        Me.ctxForm.Size = New System.Drawing.Size(181, 98)
        '
        'ctxForm_WindowPosition
        '
        Me.ctxForm_WindowPosition.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctxForm_WindowPosition_AlwaysOnTop, Me.ctxForm_WindowPosition_FreeFloating, Me.ctxForm_WindowPosition_PinToDesktop, Me.ctxForm_WindowPosition_Separator1, Me.ctxForm_WindowPosition_PreventDragging})
        Me.ctxForm_WindowPosition.Image = My.Resources.Resources.windows
        Me.ctxForm_WindowPosition.Name = "ctxForm_WindowPosition"
        Me.ctxForm_WindowPosition.Size = New System.Drawing.Size(180, 22)
        Me.ctxForm_WindowPosition.Text = "Window Position"
        '
        'ctxForm_WindowPosition_AlwaysOnTop
        '
        Me.ctxForm_WindowPosition_AlwaysOnTop.Name = "ctxForm_WindowPosition_AlwaysOnTop"
        Me.ctxForm_WindowPosition_AlwaysOnTop.Size = New System.Drawing.Size(180, 22)
        Me.ctxForm_WindowPosition_AlwaysOnTop.Text = "Always on Top"
        '
        'ctxForm_WindowPosition_FreeFloating
        '
        Me.ctxForm_WindowPosition_FreeFloating.Name = "ctxForm_WindowPosition_FreeFloating"
        Me.ctxForm_WindowPosition_FreeFloating.Size = New System.Drawing.Size(180, 22)
        Me.ctxForm_WindowPosition_FreeFloating.Text = "Free Floating"
        '
        'ctxForm_WindowPosition_PinToDesktop
        '
        Me.ctxForm_WindowPosition_PinToDesktop.Image = My.Resources.Resources.pin2_blue
        Me.ctxForm_WindowPosition_PinToDesktop.Name = "ctxForm_WindowPosition_PinToDesktop"
        Me.ctxForm_WindowPosition_PinToDesktop.Size = New System.Drawing.Size(180, 22)
        Me.ctxForm_WindowPosition_PinToDesktop.Text = "Pin to Desktop"
        '
        'ctxForm_WindowPosition_Separator1
        '
        Me.ctxForm_WindowPosition_Separator1.Name = "ctxForm_WindowPosition_Separator1"
        Me.ctxForm_WindowPosition_Separator1.Size = New System.Drawing.Size(177, 6)
        '
        'ctxForm_WindowPosition_PreventDragging
        '
        Me.ctxForm_WindowPosition_PreventDragging.Image = My.Resources.Resources.sign_stop
        Me.ctxForm_WindowPosition_PreventDragging.Name = "ctxForm_WindowPosition_PreventDragging"
        Me.ctxForm_WindowPosition_PreventDragging.Size = New System.Drawing.Size(180, 22)
        Me.ctxForm_WindowPosition_PreventDragging.Text = "Prevent Dragging"
        '
        'ctxForm_HideWindowHeader
        '
        Me.ctxForm_HideWindowHeader.Image = My.Resources.Resources.window
        Me.ctxForm_HideWindowHeader.Name = "ctxForm_HideWindowHeader"
        Me.ctxForm_HideWindowHeader.Size = New System.Drawing.Size(180, 22)
        Me.ctxForm_HideWindowHeader.Text = "Hide Window Header"
        '
        'ctxForm_Separator1
        '
        Me.ctxForm_Separator1.Name = "ctxForm_Separator1"
        Me.ctxForm_Separator1.Size = New System.Drawing.Size(177, 6)
        '
        'ctxForm_Refresh
        '
        Me.ctxForm_Refresh.Image = My.Resources.Resources.refresh
        Me.ctxForm_Refresh.Name = "ctxForm_Refresh"
        Me.ctxForm_Refresh.ShortcutKeyDisplayString = "F5"
        Me.ctxForm_Refresh.Size = New System.Drawing.Size(180, 22)
        Me.ctxForm_Refresh.Text = "Refresh"
        '
        'ctxForm_Settings
        '
        Me.ctxForm_Settings.Image = My.Resources.Resources.gear
        Me.ctxForm_Settings.Name = "ctxForm_Settings"
        Me.ctxForm_Settings.Size = New System.Drawing.Size(180, 22)
        Me.ctxForm_Settings.Text = "Settings..."
        '
        'panelTop
        '
        Me.panelTop.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panelTop.BackgroundImage = My.Resources.Resources.BannerTop
        Me.panelTop.ContextMenuStrip = Me.ctxForm
        Me.panelTop.Controls.Add(Me.labBBCLogo)
        Me.panelTop.Controls.Add(Me.cboFeeds)
        Me.panelTop.Location = New System.Drawing.Point(6, 6)
        Me.panelTop.Name = "panelTop"
        Me.panelTop.Size = New System.Drawing.Size(260, 60)
        Me.panelTop.TabIndex = 0
        '
        'labBBCLogo
        '
        Me.labBBCLogo.BackColor = System.Drawing.Color.Transparent
        Me.labBBCLogo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labBBCLogo.Location = New System.Drawing.Point(4, 4)
        Me.labBBCLogo.Name = "labBBCLogo"
        Me.labBBCLogo.Size = New System.Drawing.Size(96, 26)
        Me.labBBCLogo.TabIndex = 0
        '
        'cboFeeds
        '
        Me.cboFeeds.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboFeeds.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.cboFeeds.DropDownHeight = 400
        Me.cboFeeds.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFeeds.FormattingEnabled = True
        Me.cboFeeds.IntegralHeight = False
        Me.cboFeeds.Location = New System.Drawing.Point(4, 34)
        Me.cboFeeds.Name = "cboFeeds"
        Me.cboFeeds.Size = New System.Drawing.Size(252, 22)
        Me.cboFeeds.TabIndex = 1
        '
        'lvwItems
        '
        Me.lvwItems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvwItems.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvwItems.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colItem})
        Me.lvwItems.ContextMenuStrip = Me.ctxFeedItems
        Me.lvwItems.FullRowSelect = True
        Me.lvwItems.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvwItems.HideSelection = False
        Me.lvwItems.Location = New System.Drawing.Point(6, 66)
        Me.lvwItems.MultiSelect = False
        Me.lvwItems.Name = "lvwItems"
        Me.lvwItems.ShowItemToolTips = True
        Me.lvwItems.Size = New System.Drawing.Size(260, 340)
        Me.lvwItems.SmallImageList = Me.imlItems
        Me.lvwItems.TabIndex = 1
        Me.lvwItems.UseCompatibleStateImageBehavior = False
        Me.lvwItems.View = System.Windows.Forms.View.Details
        '
        'colItem
        '
        Me.colItem.Text = "Item"
        Me.colItem.Width = 234
        '
        'ctxFeedItems
        '
        Me.ctxFeedItems.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctxFeedItems_Read, Me.ctxFeedItems_ViewUsingAlternateMethod, Me.ctxFeedItems_Copy, Me.ctxFeedItems_Separator1, Me.ctxFeedItems_MarkAllAsRead, Me.ctxFeedItems_Separator2, Me.ctxFeedItems_ShowWindowHeader})
        Me.ctxFeedItems.Name = "ctxFeedItems"
        Me.ctxFeedItems.Size = New System.Drawing.Size(221, 126)
        '
        'ctxFeedItems_Read
        '
        Me.ctxFeedItems_Read.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ctxFeedItems_Read.Image = My.Resources.Resources.newspaper_view
        Me.ctxFeedItems_Read.Name = "ctxFeedItems_Read"
        Me.ctxFeedItems_Read.Size = New System.Drawing.Size(220, 22)
        Me.ctxFeedItems_Read.Text = "Read..."
        '
        'ctxFeedItems_ViewUsingAlternateMethod
        '
        Me.ctxFeedItems_ViewUsingAlternateMethod.Image = My.Resources.Resources.application_new
        Me.ctxFeedItems_ViewUsingAlternateMethod.Name = "ctxFeedItems_ViewUsingAlternateMethod"
        Me.ctxFeedItems_ViewUsingAlternateMethod.Size = New System.Drawing.Size(220, 22)
        Me.ctxFeedItems_ViewUsingAlternateMethod.Text = "View Using External Viewer..."
        '
        'ctxFeedItems_Copy
        '
        Me.ctxFeedItems_Copy.Image = My.Resources.Resources.copy
        Me.ctxFeedItems_Copy.Name = "ctxFeedItems_Copy"
        Me.ctxFeedItems_Copy.Size = New System.Drawing.Size(220, 22)
        Me.ctxFeedItems_Copy.Text = "Copy to Clipboard"
        '
        'ctxFeedItems_Separator1
        '
        Me.ctxFeedItems_Separator1.Name = "ctxFeedItems_Separator1"
        Me.ctxFeedItems_Separator1.Size = New System.Drawing.Size(217, 6)
        '
        'ctxFeedItems_MarkAllAsRead
        '
        Me.ctxFeedItems_MarkAllAsRead.Image = My.Resources.Resources.bullet_ball_glass_yellow
        Me.ctxFeedItems_MarkAllAsRead.Name = "ctxFeedItems_MarkAllAsRead"
        Me.ctxFeedItems_MarkAllAsRead.Size = New System.Drawing.Size(220, 22)
        Me.ctxFeedItems_MarkAllAsRead.Text = "Mark All as Read"
        '
        'ctxFeedItems_Separator2
        '
        Me.ctxFeedItems_Separator2.Name = "ctxFeedItems_Separator2"
        Me.ctxFeedItems_Separator2.Size = New System.Drawing.Size(217, 6)
        '
        'ctxFeedItems_ShowWindowHeader
        '
        Me.ctxFeedItems_ShowWindowHeader.Image = My.Resources.Resources.window
        Me.ctxFeedItems_ShowWindowHeader.Name = "ctxFeedItems_ShowWindowHeader"
        Me.ctxFeedItems_ShowWindowHeader.Size = New System.Drawing.Size(220, 22)
        Me.ctxFeedItems_ShowWindowHeader.Text = "Hide Window Header"
        '
        'imlItems
        '
        Me.imlItems.ImageStream = CType(resources.GetObject("imlItems.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlItems.TransparentColor = System.Drawing.Color.Transparent
        Me.imlItems.Images.SetKeyName(0, "document.png")
        Me.imlItems.Images.SetKeyName(1, "document_read.png")
        Me.imlItems.Images.SetKeyName(2, "hourglass.png")
        Me.imlItems.Images.SetKeyName(3, "error.png")
        Me.imlItems.Images.SetKeyName(4, "question.png")
        Me.imlItems.Images.SetKeyName(5, "movie.png")
        Me.imlItems.Images.SetKeyName(6, "movie_read.png")
        '
        'labSizerBottom
        '
        Me.labSizerBottom.ContextMenuStrip = Me.ctxForm
        Me.labSizerBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.labSizerBottom.Location = New System.Drawing.Point(0, 406)
        Me.labSizerBottom.Name = "labSizerBottom"
        Me.labSizerBottom.Size = New System.Drawing.Size(272, 6)
        Me.labSizerBottom.TabIndex = 2
        '
        'tmrRefreshFeed
        '
        Me.tmrRefreshFeed.Interval = 300000
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(272, 412)
        Me.Controls.Add(Me.graBkg)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(200, 160)
        Me.Name = "Main"
        Me.ShowInTaskbar = False
        Me.Text = "Desktop BBC News"
        Me.graBkg.ResumeLayout(False)
        Me.ctxForm.ResumeLayout(False)
        Me.panelTop.ResumeLayout(False)
        Me.ctxFeedItems.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents graBkg As VellaZa.Suite.Controls.GradientPanel
    Friend WithEvents panelTop As System.Windows.Forms.Panel
    Friend WithEvents labBBCLogo As System.Windows.Forms.Label
    Friend WithEvents cboFeeds As VellaZa.Suite.Controls.ComboBoxEx
    Friend WithEvents lvwItems As System.Windows.Forms.ListView
    Friend WithEvents colItem As System.Windows.Forms.ColumnHeader
    Friend WithEvents imlItems As System.Windows.Forms.ImageList
    Friend WithEvents labSizerBottom As System.Windows.Forms.Label
    Friend WithEvents tmrRefreshFeed As System.Windows.Forms.Timer
    Friend WithEvents ctxFeedItems As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ctxFeedItems_Read As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxFeedItems_ViewUsingAlternateMethod As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxFeedItems_Copy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxFeedItems_Separator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ctxFeedItems_MarkAllAsRead As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxFeedItems_Separator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ctxFeedItems_ShowWindowHeader As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxForm As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ctxForm_WindowPosition As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxForm_WindowPosition_AlwaysOnTop As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxForm_WindowPosition_FreeFloating As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxForm_WindowPosition_PinToDesktop As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxForm_WindowPosition_Separator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ctxForm_WindowPosition_PreventDragging As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxForm_HideWindowHeader As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxForm_Separator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ctxForm_Refresh As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxForm_Settings As System.Windows.Forms.ToolStripMenuItem
End Class
End Namespace
