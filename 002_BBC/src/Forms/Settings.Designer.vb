Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Settings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Settings))
        Me.tabMain = New System.Windows.Forms.TabControl()
        Me.pagGeneral = New System.Windows.Forms.TabPage()
        Me.chkGeneral_StartWithWindows = New System.Windows.Forms.CheckBox()
        Me.chkGeneral_SkipSummary = New System.Windows.Forms.CheckBox()
        Me.pagInterface = New System.Windows.Forms.TabPage()
        Me.lnkInterface_ViewerProblem = New System.Windows.Forms.LinkLabel()
        Me.labInterface_ViewFeedUsing = New System.Windows.Forms.Label()
        Me.cboInterface_ViewFeedUsing = New VellaZa.Suite.Controls.ComboBoxEx()
        Me.chkInterface_HideWindowHeader = New System.Windows.Forms.CheckBox()
        Me.chkInterface_DisableBBCSiteLink = New System.Windows.Forms.CheckBox()
        Me.chkInterface_SendToBackUponDeactivation = New System.Windows.Forms.CheckBox()
        Me.chkInterface_ForceToBack = New System.Windows.Forms.CheckBox()
        Me.chkInterface_ShowToolTips = New System.Windows.Forms.CheckBox()
        Me.chkInterface_ShowInTaskBar = New System.Windows.Forms.CheckBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.chkInterface_MakeOpaqueOnFocus = New System.Windows.Forms.CheckBox()
        Me.numInterface_Opacity = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.chkInterface_EnableOpacity = New System.Windows.Forms.CheckBox()
        Me.chkInterface_PreventPinnedDragging = New System.Windows.Forms.CheckBox()
        Me.grpInterface_WindowPosition = New System.Windows.Forms.GroupBox()
        Me.radInterface_WindowPosition_PinToDesktop = New System.Windows.Forms.RadioButton()
        Me.radInterface_WindowPosition_FreeFloating = New System.Windows.Forms.RadioButton()
        Me.radInterface_WindowPosition_AlwaysOnTop = New System.Windows.Forms.RadioButton()
        Me.pagColours = New System.Windows.Forms.TabPage()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.graColours_SummaryEnd = New VellaZa.Suite.Controls.GradientPanel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.graColours_SummaryStart = New VellaZa.Suite.Controls.GradientPanel()
        Me.lnkColours_CopyToClipboard = New System.Windows.Forms.LinkLabel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.graColours_RightGradient = New VellaZa.Suite.Controls.GradientPanel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.graColours_LeftGradient = New VellaZa.Suite.Controls.GradientPanel()
        Me.lnkColours_ResetWindowHeader = New System.Windows.Forms.LinkLabel()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.labColours_WindowHeader = New System.Windows.Forms.Label()
        Me.picColours_WindowHeader = New System.Windows.Forms.PictureBox()
        Me.lnkColours_ResetToDefaults = New System.Windows.Forms.LinkLabel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.graColours_ReadArticle = New VellaZa.Suite.Controls.GradientPanel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.graColours_UnreadArticle = New VellaZa.Suite.Controls.GradientPanel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.graColours_ListBackColour = New VellaZa.Suite.Controls.GradientPanel()
        Me.pagFeeds = New System.Windows.Forms.TabPage()
        Me.grpFeeds_ReadArticleCache = New System.Windows.Forms.GroupBox()
        Me.picFeeds_ReadArticleCache = New System.Windows.Forms.PictureBox()
        Me.lnkFeeds_PurgeCache = New System.Windows.Forms.LinkLabel()
        Me.labFeeds_ReadArticleCache = New System.Windows.Forms.Label()
        Me.cboFeeds_NewestLocation = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboFeeds_ReadFeed = New System.Windows.Forms.ComboBox()
        Me.numFeeds_RefreshRate = New System.Windows.Forms.NumericUpDown()
        Me.chkFeeds_RefreshRate = New System.Windows.Forms.CheckBox()
        Me.pagFilters = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtFilters_Alert = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtFilters_Highlight = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtFilters_Exclude = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.pagAbout = New System.Windows.Forms.TabPage()
        Me.lnkAbout_BuildDate = New System.Windows.Forms.LinkLabel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lnkAbout_Software = New System.Windows.Forms.LinkLabel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lnkAbout_CheckForUpdate = New System.Windows.Forms.LinkLabel()
        Me.labDonate = New System.Windows.Forms.Label()
        Me.picPayPal = New System.Windows.Forms.PictureBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lnkAbout_Forum = New System.Windows.Forms.LinkLabel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.picAbout_Logo = New System.Windows.Forms.PictureBox()
        Me.labAbout_Disclaimer = New System.Windows.Forms.Label()
        Me.lnkAbout_Website = New System.Windows.Forms.LinkLabel()
        Me.labAbout_Version = New System.Windows.Forms.Label()
        Me.labAbout_Title = New System.Windows.Forms.Label()
        Me.imlImages = New System.Windows.Forms.ImageList(Me.components)
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.lnkResetSettings = New System.Windows.Forms.LinkLabel()
        Me.picResetSettings = New System.Windows.Forms.PictureBox()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.dlgColor = New System.Windows.Forms.ColorDialog()
        Me.dlgOpen = New System.Windows.Forms.OpenFileDialog()
        Me.tabMain.SuspendLayout()
        Me.pagGeneral.SuspendLayout()
        Me.pagInterface.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.numInterface_Opacity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpInterface_WindowPosition.SuspendLayout()
        Me.pagColours.SuspendLayout()
        CType(Me.picColours_WindowHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pagFeeds.SuspendLayout()
        Me.grpFeeds_ReadArticleCache.SuspendLayout()
        CType(Me.picFeeds_ReadArticleCache, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numFeeds_RefreshRate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pagFilters.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pagAbout.SuspendLayout()
        CType(Me.picPayPal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAbout_Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picResetSettings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.pagGeneral)
        Me.tabMain.Controls.Add(Me.pagInterface)
        Me.tabMain.Controls.Add(Me.pagColours)
        Me.tabMain.Controls.Add(Me.pagFeeds)
        Me.tabMain.Controls.Add(Me.pagFilters)
        Me.tabMain.Controls.Add(Me.pagAbout)
        Me.tabMain.ImageList = Me.imlImages
        Me.tabMain.Location = New System.Drawing.Point(5, 5)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        Me.tabMain.Size = New System.Drawing.Size(515, 319)
        Me.tabMain.TabIndex = 0
        '
        'pagGeneral
        '
        Me.pagGeneral.Controls.Add(Me.chkGeneral_StartWithWindows)
        Me.pagGeneral.Controls.Add(Me.chkGeneral_SkipSummary)
        Me.pagGeneral.ImageIndex = 4
        Me.pagGeneral.Location = New System.Drawing.Point(4, 23)
        Me.pagGeneral.Name = "pagGeneral"
        Me.pagGeneral.Size = New System.Drawing.Size(507, 292)
        Me.pagGeneral.TabIndex = 5
        Me.pagGeneral.Text = "General"
        Me.pagGeneral.UseVisualStyleBackColor = True
        '
        'chkGeneral_StartWithWindows
        '
        Me.chkGeneral_StartWithWindows.AutoSize = True
        Me.chkGeneral_StartWithWindows.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkGeneral_StartWithWindows.Location = New System.Drawing.Point(14, 14)
        Me.chkGeneral_StartWithWindows.Name = "chkGeneral_StartWithWindows"
        Me.chkGeneral_StartWithWindows.Size = New System.Drawing.Size(129, 18)
        Me.chkGeneral_StartWithWindows.TabIndex = 9
        Me.chkGeneral_StartWithWindows.Text = "Start with Windows."
        Me.ToolTip.SetToolTip(Me.chkGeneral_StartWithWindows, "If you would like BBC Desktop News to start with Windows, then place a checkmark " &
                "in here.")
        Me.chkGeneral_StartWithWindows.UseVisualStyleBackColor = True
        '
        'chkGeneral_SkipSummary
        '
        Me.chkGeneral_SkipSummary.AutoSize = True
        Me.chkGeneral_SkipSummary.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkGeneral_SkipSummary.Location = New System.Drawing.Point(14, 34)
        Me.chkGeneral_SkipSummary.Name = "chkGeneral_SkipSummary"
        Me.chkGeneral_SkipSummary.Size = New System.Drawing.Size(349, 18)
        Me.chkGeneral_SkipSummary.TabIndex = 8
        Me.chkGeneral_SkipSummary.Text = "Skip the summary window upon clicking a feed and read it directly."
        Me.chkGeneral_SkipSummary.UseVisualStyleBackColor = True
        '
        'pagInterface
        '
        Me.pagInterface.Controls.Add(Me.lnkInterface_ViewerProblem)
        Me.pagInterface.Controls.Add(Me.labInterface_ViewFeedUsing)
        Me.pagInterface.Controls.Add(Me.cboInterface_ViewFeedUsing)
        Me.pagInterface.Controls.Add(Me.chkInterface_HideWindowHeader)
        Me.pagInterface.Controls.Add(Me.chkInterface_DisableBBCSiteLink)
        Me.pagInterface.Controls.Add(Me.chkInterface_SendToBackUponDeactivation)
        Me.pagInterface.Controls.Add(Me.chkInterface_ForceToBack)
        Me.pagInterface.Controls.Add(Me.chkInterface_ShowToolTips)
        Me.pagInterface.Controls.Add(Me.chkInterface_ShowInTaskBar)
        Me.pagInterface.Controls.Add(Me.GroupBox4)
        Me.pagInterface.Controls.Add(Me.chkInterface_PreventPinnedDragging)
        Me.pagInterface.Controls.Add(Me.grpInterface_WindowPosition)
        Me.pagInterface.ImageIndex = 0
        Me.pagInterface.Location = New System.Drawing.Point(4, 23)
        Me.pagInterface.Name = "pagInterface"
        Me.pagInterface.Padding = New System.Windows.Forms.Padding(3)
        Me.pagInterface.Size = New System.Drawing.Size(507, 292)
        Me.pagInterface.TabIndex = 1
        Me.pagInterface.Text = "Interface"
        Me.pagInterface.UseVisualStyleBackColor = True
        '
        'lnkInterface_ViewerProblem
        '
        Me.lnkInterface_ViewerProblem.AutoSize = True
        Me.lnkInterface_ViewerProblem.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkInterface_ViewerProblem.Location = New System.Drawing.Point(388, 193)
        Me.lnkInterface_ViewerProblem.Name = "lnkInterface_ViewerProblem"
        Me.lnkInterface_ViewerProblem.Size = New System.Drawing.Size(111, 13)
        Me.lnkInterface_ViewerProblem.TabIndex = 12
        Me.lnkInterface_ViewerProblem.TabStop = True
        Me.lnkInterface_ViewerProblem.Text = "Problem with System?"
        Me.lnkInterface_ViewerProblem.Visible = False
        '
        'labInterface_ViewFeedUsing
        '
        Me.labInterface_ViewFeedUsing.AutoSize = True
        Me.labInterface_ViewFeedUsing.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labInterface_ViewFeedUsing.Location = New System.Drawing.Point(31, 261)
        Me.labInterface_ViewFeedUsing.Name = "labInterface_ViewFeedUsing"
        Me.labInterface_ViewFeedUsing.Size = New System.Drawing.Size(143, 13)
        Me.labInterface_ViewFeedUsing.TabIndex = 11
        Me.labInterface_ViewFeedUsing.Text = "View news articles using"
        '
        'cboInterface_ViewFeedUsing
        '
        Me.cboInterface_ViewFeedUsing.BackColor = System.Drawing.SystemColors.Control
        Me.cboInterface_ViewFeedUsing.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.cboInterface_ViewFeedUsing.DropDownBackEndColor = System.Drawing.SystemColors.Window
        Me.cboInterface_ViewFeedUsing.DropDownBackStartColor = System.Drawing.SystemColors.Window
        Me.cboInterface_ViewFeedUsing.DropDownHeight = 200
        Me.cboInterface_ViewFeedUsing.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboInterface_ViewFeedUsing.FormattingEnabled = True
        Me.cboInterface_ViewFeedUsing.HighlightOverrideColor = System.Drawing.Color.Empty
        Me.cboInterface_ViewFeedUsing.IntegralHeight = False
        Me.cboInterface_ViewFeedUsing.Location = New System.Drawing.Point(180, 258)
        Me.cboInterface_ViewFeedUsing.Name = "cboInterface_ViewFeedUsing"
        Me.cboInterface_ViewFeedUsing.Size = New System.Drawing.Size(195, 22)
        Me.cboInterface_ViewFeedUsing.TabIndex = 10
        '
        'chkInterface_HideWindowHeader
        '
        Me.chkInterface_HideWindowHeader.AutoSize = True
        Me.chkInterface_HideWindowHeader.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkInterface_HideWindowHeader.Location = New System.Drawing.Point(17, 216)
        Me.chkInterface_HideWindowHeader.Name = "chkInterface_HideWindowHeader"
        Me.chkInterface_HideWindowHeader.Size = New System.Drawing.Size(260, 18)
        Me.chkInterface_HideWindowHeader.TabIndex = 9
        Me.chkInterface_HideWindowHeader.Text = "Hide the header at the top of the main window."
        Me.chkInterface_HideWindowHeader.UseVisualStyleBackColor = True
        '
        'chkInterface_DisableBBCSiteLink
        '
        Me.chkInterface_DisableBBCSiteLink.AutoSize = True
        Me.chkInterface_DisableBBCSiteLink.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkInterface_DisableBBCSiteLink.Location = New System.Drawing.Point(17, 234)
        Me.chkInterface_DisableBBCSiteLink.Name = "chkInterface_DisableBBCSiteLink"
        Me.chkInterface_DisableBBCSiteLink.Size = New System.Drawing.Size(368, 18)
        Me.chkInterface_DisableBBCSiteLink.TabIndex = 8
        Me.chkInterface_DisableBBCSiteLink.Text = "Disable the BBC News logo website link at the top of the main window."
        Me.chkInterface_DisableBBCSiteLink.UseVisualStyleBackColor = True
        '
        'chkInterface_SendToBackUponDeactivation
        '
        Me.chkInterface_SendToBackUponDeactivation.AutoSize = True
        Me.chkInterface_SendToBackUponDeactivation.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkInterface_SendToBackUponDeactivation.Location = New System.Drawing.Point(17, 170)
        Me.chkInterface_SendToBackUponDeactivation.Name = "chkInterface_SendToBackUponDeactivation"
        Me.chkInterface_SendToBackUponDeactivation.Size = New System.Drawing.Size(266, 18)
        Me.chkInterface_SendToBackUponDeactivation.TabIndex = 6
        Me.chkInterface_SendToBackUponDeactivation.Text = "Move the window to the back when deactivated."
        Me.chkInterface_SendToBackUponDeactivation.UseVisualStyleBackColor = True
        '
        'chkInterface_ForceToBack
        '
        Me.chkInterface_ForceToBack.AutoSize = True
        Me.chkInterface_ForceToBack.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkInterface_ForceToBack.Location = New System.Drawing.Point(17, 152)
        Me.chkInterface_ForceToBack.Name = "chkInterface_ForceToBack"
        Me.chkInterface_ForceToBack.Size = New System.Drawing.Size(313, 18)
        Me.chkInterface_ForceToBack.TabIndex = 5
        Me.chkInterface_ForceToBack.Text = "Force the window to the back of all windows upon startup."
        Me.chkInterface_ForceToBack.UseVisualStyleBackColor = True
        '
        'chkInterface_ShowToolTips
        '
        Me.chkInterface_ShowToolTips.AutoSize = True
        Me.chkInterface_ShowToolTips.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkInterface_ShowToolTips.Location = New System.Drawing.Point(17, 116)
        Me.chkInterface_ShowToolTips.Name = "chkInterface_ShowToolTips"
        Me.chkInterface_ShowToolTips.Size = New System.Drawing.Size(332, 18)
        Me.chkInterface_ShowToolTips.TabIndex = 4
        Me.chkInterface_ShowToolTips.Text = "Show news story information when cursoring over news items."
        Me.chkInterface_ShowToolTips.UseVisualStyleBackColor = True
        '
        'chkInterface_ShowInTaskBar
        '
        Me.chkInterface_ShowInTaskBar.AutoSize = True
        Me.chkInterface_ShowInTaskBar.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkInterface_ShowInTaskBar.Location = New System.Drawing.Point(17, 188)
        Me.chkInterface_ShowInTaskBar.Name = "chkInterface_ShowInTaskBar"
        Me.chkInterface_ShowInTaskBar.Size = New System.Drawing.Size(194, 18)
        Me.chkInterface_ShowInTaskBar.TabIndex = 3
        Me.chkInterface_ShowInTaskBar.Text = "Show the window in the Task bar."
        Me.chkInterface_ShowInTaskBar.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.chkInterface_MakeOpaqueOnFocus)
        Me.GroupBox4.Controls.Add(Me.numInterface_Opacity)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Controls.Add(Me.chkInterface_EnableOpacity)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 57)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(495, 48)
        Me.GroupBox4.TabIndex = 2
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "       Make the main window translucent (Windows 2000 and above only)"
        '
        'chkInterface_MakeOpaqueOnFocus
        '
        Me.chkInterface_MakeOpaqueOnFocus.AutoSize = True
        Me.chkInterface_MakeOpaqueOnFocus.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkInterface_MakeOpaqueOnFocus.Location = New System.Drawing.Point(289, 21)
        Me.chkInterface_MakeOpaqueOnFocus.Name = "chkInterface_MakeOpaqueOnFocus"
        Me.chkInterface_MakeOpaqueOnFocus.Size = New System.Drawing.Size(204, 18)
        Me.chkInterface_MakeOpaqueOnFocus.TabIndex = 3
        Me.chkInterface_MakeOpaqueOnFocus.Text = "Make opaque on window activation."
        Me.ToolTip.SetToolTip(Me.chkInterface_MakeOpaqueOnFocus, "If Transparency is enabled, enable this option to make the feed window opaque whi" &
                "le activated. When deactivated, it'll then fade back out.")
        Me.chkInterface_MakeOpaqueOnFocus.UseVisualStyleBackColor = True
        '
        'numInterface_Opacity
        '
        Me.numInterface_Opacity.Location = New System.Drawing.Point(234, 18)
        Me.numInterface_Opacity.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numInterface_Opacity.Name = "numInterface_Opacity"
        Me.numInterface_Opacity.Size = New System.Drawing.Size(48, 21)
        Me.numInterface_Opacity.TabIndex = 0
        Me.numInterface_Opacity.Value = New Decimal(New Integer() {75, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(11, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(218, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Translucency Percentage (100% = opaque)"
        '
        'chkInterface_EnableOpacity
        '
        Me.chkInterface_EnableOpacity.AutoSize = True
        Me.chkInterface_EnableOpacity.Location = New System.Drawing.Point(12, 1)
        Me.chkInterface_EnableOpacity.Name = "chkInterface_EnableOpacity"
        Me.chkInterface_EnableOpacity.Size = New System.Drawing.Size(15, 14)
        Me.chkInterface_EnableOpacity.TabIndex = 1
        Me.chkInterface_EnableOpacity.UseVisualStyleBackColor = True
        '
        'chkInterface_PreventPinnedDragging
        '
        Me.chkInterface_PreventPinnedDragging.AutoSize = True
        Me.chkInterface_PreventPinnedDragging.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkInterface_PreventPinnedDragging.Location = New System.Drawing.Point(17, 134)
        Me.chkInterface_PreventPinnedDragging.Name = "chkInterface_PreventPinnedDragging"
        Me.chkInterface_PreventPinnedDragging.Size = New System.Drawing.Size(356, 18)
        Me.chkInterface_PreventPinnedDragging.TabIndex = 1
        Me.chkInterface_PreventPinnedDragging.Text = "Prevent the window from being moved while pinned to the desktop."
        Me.chkInterface_PreventPinnedDragging.UseVisualStyleBackColor = True
        '
        'grpInterface_WindowPosition
        '
        Me.grpInterface_WindowPosition.Controls.Add(Me.radInterface_WindowPosition_PinToDesktop)
        Me.grpInterface_WindowPosition.Controls.Add(Me.radInterface_WindowPosition_FreeFloating)
        Me.grpInterface_WindowPosition.Controls.Add(Me.radInterface_WindowPosition_AlwaysOnTop)
        Me.grpInterface_WindowPosition.Location = New System.Drawing.Point(6, 5)
        Me.grpInterface_WindowPosition.Name = "grpInterface_WindowPosition"
        Me.grpInterface_WindowPosition.Size = New System.Drawing.Size(495, 44)
        Me.grpInterface_WindowPosition.TabIndex = 0
        Me.grpInterface_WindowPosition.TabStop = False
        Me.grpInterface_WindowPosition.Text = "Window Position"
        '
        'radInterface_WindowPosition_PinToDesktop
        '
        Me.radInterface_WindowPosition_PinToDesktop.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radInterface_WindowPosition_PinToDesktop.Location = New System.Drawing.Point(371, 16)
        Me.radInterface_WindowPosition_PinToDesktop.Name = "radInterface_WindowPosition_PinToDesktop"
        Me.radInterface_WindowPosition_PinToDesktop.Size = New System.Drawing.Size(116, 17)
        Me.radInterface_WindowPosition_PinToDesktop.TabIndex = 2
        Me.radInterface_WindowPosition_PinToDesktop.TabStop = True
        Me.radInterface_WindowPosition_PinToDesktop.Text = "Pin to the desktop."
        Me.radInterface_WindowPosition_PinToDesktop.UseVisualStyleBackColor = True
        '
        'radInterface_WindowPosition_FreeFloating
        '
        Me.radInterface_WindowPosition_FreeFloating.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radInterface_WindowPosition_FreeFloating.Location = New System.Drawing.Point(155, 16)
        Me.radInterface_WindowPosition_FreeFloating.Name = "radInterface_WindowPosition_FreeFloating"
        Me.radInterface_WindowPosition_FreeFloating.Size = New System.Drawing.Size(202, 17)
        Me.radInterface_WindowPosition_FreeFloating.TabIndex = 1
        Me.radInterface_WindowPosition_FreeFloating.TabStop = True
        Me.radInterface_WindowPosition_FreeFloating.Text = "Standard floating window behaviour."
        Me.radInterface_WindowPosition_FreeFloating.UseVisualStyleBackColor = True
        '
        'radInterface_WindowPosition_AlwaysOnTop
        '
        Me.radInterface_WindowPosition_AlwaysOnTop.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radInterface_WindowPosition_AlwaysOnTop.Location = New System.Drawing.Point(11, 16)
        Me.radInterface_WindowPosition_AlwaysOnTop.Name = "radInterface_WindowPosition_AlwaysOnTop"
        Me.radInterface_WindowPosition_AlwaysOnTop.Size = New System.Drawing.Size(133, 17)
        Me.radInterface_WindowPosition_AlwaysOnTop.TabIndex = 0
        Me.radInterface_WindowPosition_AlwaysOnTop.TabStop = True
        Me.radInterface_WindowPosition_AlwaysOnTop.Text = "Keep above all others."
        Me.radInterface_WindowPosition_AlwaysOnTop.UseVisualStyleBackColor = True
        '
        'pagColours
        '
        Me.pagColours.Controls.Add(Me.Label16)
        Me.pagColours.Controls.Add(Me.graColours_SummaryEnd)
        Me.pagColours.Controls.Add(Me.Label9)
        Me.pagColours.Controls.Add(Me.graColours_SummaryStart)
        Me.pagColours.Controls.Add(Me.lnkColours_CopyToClipboard)
        Me.pagColours.Controls.Add(Me.Label14)
        Me.pagColours.Controls.Add(Me.graColours_RightGradient)
        Me.pagColours.Controls.Add(Me.Label15)
        Me.pagColours.Controls.Add(Me.graColours_LeftGradient)
        Me.pagColours.Controls.Add(Me.lnkColours_ResetWindowHeader)
        Me.pagColours.Controls.Add(Me.Label13)
        Me.pagColours.Controls.Add(Me.labColours_WindowHeader)
        Me.pagColours.Controls.Add(Me.picColours_WindowHeader)
        Me.pagColours.Controls.Add(Me.lnkColours_ResetToDefaults)
        Me.pagColours.Controls.Add(Me.Label12)
        Me.pagColours.Controls.Add(Me.graColours_ReadArticle)
        Me.pagColours.Controls.Add(Me.Label11)
        Me.pagColours.Controls.Add(Me.graColours_UnreadArticle)
        Me.pagColours.Controls.Add(Me.Label10)
        Me.pagColours.Controls.Add(Me.graColours_ListBackColour)
        Me.pagColours.ImageKey = "color_wheel.png"
        Me.pagColours.Location = New System.Drawing.Point(4, 23)
        Me.pagColours.Name = "pagColours"
        Me.pagColours.Size = New System.Drawing.Size(507, 292)
        Me.pagColours.TabIndex = 6
        Me.pagColours.Text = "Colours"
        Me.pagColours.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(281, 170)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(108, 13)
        Me.Label16.TabIndex = 19
        Me.Label16.Text = "Summary end colour."
        '
        'graColours_SummaryEnd
        '
        Me.graColours_SummaryEnd.BorderHighlight = System.Drawing.SystemColors.ControlDark
        Me.graColours_SummaryEnd.BorderLowlight = System.Drawing.SystemColors.ControlLightLight
        Me.graColours_SummaryEnd.BorderStyle = CType((VellaZa.Suite.Controls.GradientPanel.BorderFlags.HighlightTopRight Or VellaZa.Suite.Controls.GradientPanel.BorderFlags.LowlightBottomLeft), VellaZa.Suite.Controls.GradientPanel.BorderFlags)
        Me.graColours_SummaryEnd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.graColours_SummaryEnd.EndColor = System.Drawing.SystemColors.Control
        Me.graColours_SummaryEnd.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.graColours_SummaryEnd.HighlightBottom = 0
        Me.graColours_SummaryEnd.Location = New System.Drawing.Point(253, 169)
        Me.graColours_SummaryEnd.MiddleColor = System.Drawing.SystemColors.Window
        Me.graColours_SummaryEnd.Name = "graColours_SummaryEnd"
        Me.graColours_SummaryEnd.PanelStyle = VellaZa.Suite.Controls.GradientPanel.GradientStyle.Vertical
        Me.graColours_SummaryEnd.Size = New System.Drawing.Size(24, 16)
        Me.graColours_SummaryEnd.StartColor = System.Drawing.SystemColors.ControlLightLight
        Me.graColours_SummaryEnd.TabIndex = 18
        Me.graColours_SummaryEnd.TitleColor = System.Drawing.SystemColors.ControlText
        Me.graColours_SummaryEnd.TitleFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(44, 171)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(113, 13)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "Summary start colour."
        '
        'graColours_SummaryStart
        '
        Me.graColours_SummaryStart.BorderHighlight = System.Drawing.SystemColors.ControlDark
        Me.graColours_SummaryStart.BorderLowlight = System.Drawing.SystemColors.ControlLightLight
        Me.graColours_SummaryStart.BorderStyle = CType((VellaZa.Suite.Controls.GradientPanel.BorderFlags.HighlightTopRight Or VellaZa.Suite.Controls.GradientPanel.BorderFlags.LowlightBottomLeft), VellaZa.Suite.Controls.GradientPanel.BorderFlags)
        Me.graColours_SummaryStart.Cursor = System.Windows.Forms.Cursors.Hand
        Me.graColours_SummaryStart.EndColor = System.Drawing.SystemColors.Control
        Me.graColours_SummaryStart.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.graColours_SummaryStart.HighlightBottom = 0
        Me.graColours_SummaryStart.Location = New System.Drawing.Point(16, 170)
        Me.graColours_SummaryStart.MiddleColor = System.Drawing.SystemColors.Window
        Me.graColours_SummaryStart.Name = "graColours_SummaryStart"
        Me.graColours_SummaryStart.PanelStyle = VellaZa.Suite.Controls.GradientPanel.GradientStyle.Vertical
        Me.graColours_SummaryStart.Size = New System.Drawing.Size(24, 16)
        Me.graColours_SummaryStart.StartColor = System.Drawing.SystemColors.ControlLightLight
        Me.graColours_SummaryStart.TabIndex = 16
        Me.graColours_SummaryStart.TitleColor = System.Drawing.SystemColors.ControlText
        Me.graColours_SummaryStart.TitleFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        '
        'lnkColours_CopyToClipboard
        '
        Me.lnkColours_CopyToClipboard.AutoSize = True
        Me.lnkColours_CopyToClipboard.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkColours_CopyToClipboard.Location = New System.Drawing.Point(283, 67)
        Me.lnkColours_CopyToClipboard.Name = "lnkColours_CopyToClipboard"
        Me.lnkColours_CopyToClipboard.Size = New System.Drawing.Size(97, 13)
        Me.lnkColours_CopyToClipboard.TabIndex = 15
        Me.lnkColours_CopyToClipboard.TabStop = True
        Me.lnkColours_CopyToClipboard.Text = "(copy to clipboard)"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(283, 112)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(117, 13)
        Me.Label14.TabIndex = 14
        Me.Label14.Text = "Window right gradient."
        '
        'graColours_RightGradient
        '
        Me.graColours_RightGradient.BorderHighlight = System.Drawing.SystemColors.ControlDark
        Me.graColours_RightGradient.BorderLowlight = System.Drawing.SystemColors.ControlLightLight
        Me.graColours_RightGradient.BorderStyle = CType((VellaZa.Suite.Controls.GradientPanel.BorderFlags.HighlightTopRight Or VellaZa.Suite.Controls.GradientPanel.BorderFlags.LowlightBottomLeft), VellaZa.Suite.Controls.GradientPanel.BorderFlags)
        Me.graColours_RightGradient.Cursor = System.Windows.Forms.Cursors.Hand
        Me.graColours_RightGradient.EndColor = System.Drawing.SystemColors.Control
        Me.graColours_RightGradient.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.graColours_RightGradient.HighlightBottom = 0
        Me.graColours_RightGradient.Location = New System.Drawing.Point(255, 112)
        Me.graColours_RightGradient.MiddleColor = System.Drawing.SystemColors.Control
        Me.graColours_RightGradient.Name = "graColours_RightGradient"
        Me.graColours_RightGradient.PanelStyle = VellaZa.Suite.Controls.GradientPanel.GradientStyle.Vertical
        Me.graColours_RightGradient.Size = New System.Drawing.Size(24, 16)
        Me.graColours_RightGradient.StartColor = System.Drawing.SystemColors.ControlLightLight
        Me.graColours_RightGradient.TabIndex = 13
        Me.graColours_RightGradient.TitleColor = System.Drawing.SystemColors.ControlText
        Me.graColours_RightGradient.TitleFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(283, 91)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(111, 13)
        Me.Label15.TabIndex = 12
        Me.Label15.Text = "Window left gradient."
        '
        'graColours_LeftGradient
        '
        Me.graColours_LeftGradient.BorderHighlight = System.Drawing.SystemColors.ControlDark
        Me.graColours_LeftGradient.BorderLowlight = System.Drawing.SystemColors.ControlLightLight
        Me.graColours_LeftGradient.BorderStyle = CType((VellaZa.Suite.Controls.GradientPanel.BorderFlags.HighlightTopRight Or VellaZa.Suite.Controls.GradientPanel.BorderFlags.LowlightBottomLeft), VellaZa.Suite.Controls.GradientPanel.BorderFlags)
        Me.graColours_LeftGradient.Cursor = System.Windows.Forms.Cursors.Hand
        Me.graColours_LeftGradient.EndColor = System.Drawing.SystemColors.Control
        Me.graColours_LeftGradient.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.graColours_LeftGradient.HighlightBottom = 0
        Me.graColours_LeftGradient.Location = New System.Drawing.Point(255, 91)
        Me.graColours_LeftGradient.MiddleColor = System.Drawing.SystemColors.Window
        Me.graColours_LeftGradient.Name = "graColours_LeftGradient"
        Me.graColours_LeftGradient.PanelStyle = VellaZa.Suite.Controls.GradientPanel.GradientStyle.Vertical
        Me.graColours_LeftGradient.Size = New System.Drawing.Size(24, 16)
        Me.graColours_LeftGradient.StartColor = System.Drawing.SystemColors.ControlLightLight
        Me.graColours_LeftGradient.TabIndex = 11
        Me.graColours_LeftGradient.TitleColor = System.Drawing.SystemColors.ControlText
        Me.graColours_LeftGradient.TitleFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        '
        'lnkColours_ResetWindowHeader
        '
        Me.lnkColours_ResetWindowHeader.AutoSize = True
        Me.lnkColours_ResetWindowHeader.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkColours_ResetWindowHeader.Location = New System.Drawing.Point(378, 67)
        Me.lnkColours_ResetWindowHeader.Name = "lnkColours_ResetWindowHeader"
        Me.lnkColours_ResetWindowHeader.Size = New System.Drawing.Size(90, 13)
        Me.lnkColours_ResetWindowHeader.TabIndex = 10
        Me.lnkColours_ResetWindowHeader.TabStop = True
        Me.lnkColours_ResetWindowHeader.Text = "(reset to default)"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label13.Location = New System.Drawing.Point(281, 30)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(73, 13)
        Me.Label13.TabIndex = 9
        Me.Label13.Text = "260x60 pixels"
        '
        'labColours_WindowHeader
        '
        Me.labColours_WindowHeader.AutoSize = True
        Me.labColours_WindowHeader.Cursor = System.Windows.Forms.Cursors.Default
        Me.labColours_WindowHeader.Location = New System.Drawing.Point(283, 17)
        Me.labColours_WindowHeader.Name = "labColours_WindowHeader"
        Me.labColours_WindowHeader.Size = New System.Drawing.Size(196, 13)
        Me.labColours_WindowHeader.TabIndex = 8
        Me.labColours_WindowHeader.Text = "Window image header. Click to change."
        '
        'picColours_WindowHeader
        '
        Me.picColours_WindowHeader.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picColours_WindowHeader.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picColours_WindowHeader.Image = My.Resources.Resources.BannerTop
        Me.picColours_WindowHeader.Location = New System.Drawing.Point(16, 17)
        Me.picColours_WindowHeader.Name = "picColours_WindowHeader"
        Me.picColours_WindowHeader.Size = New System.Drawing.Size(264, 64)
        Me.picColours_WindowHeader.TabIndex = 7
        Me.picColours_WindowHeader.TabStop = False
        '
        'lnkColours_ResetToDefaults
        '
        Me.lnkColours_ResetToDefaults.AutoSize = True
        Me.lnkColours_ResetToDefaults.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkColours_ResetToDefaults.Location = New System.Drawing.Point(403, 264)
        Me.lnkColours_ResetToDefaults.Name = "lnkColours_ResetToDefaults"
        Me.lnkColours_ResetToDefaults.Size = New System.Drawing.Size(91, 13)
        Me.lnkColours_ResetToDefaults.TabIndex = 6
        Me.lnkColours_ResetToDefaults.TabStop = True
        Me.lnkColours_ResetToDefaults.Text = "Reset to Defaults"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(44, 131)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(100, 13)
        Me.Label12.TabIndex = 5
        Me.Label12.Text = "Read article colour."
        '
        'graColours_ReadArticle
        '
        Me.graColours_ReadArticle.BorderHighlight = System.Drawing.SystemColors.ControlDark
        Me.graColours_ReadArticle.BorderLowlight = System.Drawing.SystemColors.ControlLightLight
        Me.graColours_ReadArticle.BorderStyle = CType((VellaZa.Suite.Controls.GradientPanel.BorderFlags.HighlightTopRight Or VellaZa.Suite.Controls.GradientPanel.BorderFlags.LowlightBottomLeft), VellaZa.Suite.Controls.GradientPanel.BorderFlags)
        Me.graColours_ReadArticle.Cursor = System.Windows.Forms.Cursors.Hand
        Me.graColours_ReadArticle.EndColor = System.Drawing.SystemColors.Control
        Me.graColours_ReadArticle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.graColours_ReadArticle.HighlightBottom = 0
        Me.graColours_ReadArticle.Location = New System.Drawing.Point(16, 131)
        Me.graColours_ReadArticle.MiddleColor = System.Drawing.SystemColors.ControlDark
        Me.graColours_ReadArticle.Name = "graColours_ReadArticle"
        Me.graColours_ReadArticle.PanelStyle = VellaZa.Suite.Controls.GradientPanel.GradientStyle.Vertical
        Me.graColours_ReadArticle.Size = New System.Drawing.Size(24, 16)
        Me.graColours_ReadArticle.StartColor = System.Drawing.SystemColors.ControlLightLight
        Me.graColours_ReadArticle.TabIndex = 4
        Me.graColours_ReadArticle.TitleColor = System.Drawing.SystemColors.ControlText
        Me.graColours_ReadArticle.TitleFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(44, 110)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(110, 13)
        Me.Label11.TabIndex = 3
        Me.Label11.Text = "Unread article colour."
        '
        'graColours_UnreadArticle
        '
        Me.graColours_UnreadArticle.BorderHighlight = System.Drawing.SystemColors.ControlDark
        Me.graColours_UnreadArticle.BorderLowlight = System.Drawing.SystemColors.ControlLightLight
        Me.graColours_UnreadArticle.BorderStyle = CType((VellaZa.Suite.Controls.GradientPanel.BorderFlags.HighlightTopRight Or VellaZa.Suite.Controls.GradientPanel.BorderFlags.LowlightBottomLeft), VellaZa.Suite.Controls.GradientPanel.BorderFlags)
        Me.graColours_UnreadArticle.Cursor = System.Windows.Forms.Cursors.Hand
        Me.graColours_UnreadArticle.EndColor = System.Drawing.SystemColors.Control
        Me.graColours_UnreadArticle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.graColours_UnreadArticle.HighlightBottom = 0
        Me.graColours_UnreadArticle.Location = New System.Drawing.Point(16, 110)
        Me.graColours_UnreadArticle.MiddleColor = System.Drawing.SystemColors.WindowText
        Me.graColours_UnreadArticle.Name = "graColours_UnreadArticle"
        Me.graColours_UnreadArticle.PanelStyle = VellaZa.Suite.Controls.GradientPanel.GradientStyle.Vertical
        Me.graColours_UnreadArticle.Size = New System.Drawing.Size(24, 16)
        Me.graColours_UnreadArticle.StartColor = System.Drawing.SystemColors.ControlLightLight
        Me.graColours_UnreadArticle.TabIndex = 2
        Me.graColours_UnreadArticle.TitleColor = System.Drawing.SystemColors.ControlText
        Me.graColours_UnreadArticle.TitleFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(44, 90)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(118, 13)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "List background colour."
        '
        'graColours_ListBackColour
        '
        Me.graColours_ListBackColour.BorderHighlight = System.Drawing.SystemColors.ControlDark
        Me.graColours_ListBackColour.BorderLowlight = System.Drawing.SystemColors.ControlLightLight
        Me.graColours_ListBackColour.BorderStyle = CType((VellaZa.Suite.Controls.GradientPanel.BorderFlags.HighlightTopRight Or VellaZa.Suite.Controls.GradientPanel.BorderFlags.LowlightBottomLeft), VellaZa.Suite.Controls.GradientPanel.BorderFlags)
        Me.graColours_ListBackColour.Cursor = System.Windows.Forms.Cursors.Hand
        Me.graColours_ListBackColour.EndColor = System.Drawing.SystemColors.Control
        Me.graColours_ListBackColour.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.graColours_ListBackColour.HighlightBottom = 0
        Me.graColours_ListBackColour.Location = New System.Drawing.Point(16, 89)
        Me.graColours_ListBackColour.MiddleColor = System.Drawing.SystemColors.Window
        Me.graColours_ListBackColour.Name = "graColours_ListBackColour"
        Me.graColours_ListBackColour.PanelStyle = VellaZa.Suite.Controls.GradientPanel.GradientStyle.Vertical
        Me.graColours_ListBackColour.Size = New System.Drawing.Size(24, 16)
        Me.graColours_ListBackColour.StartColor = System.Drawing.SystemColors.ControlLightLight
        Me.graColours_ListBackColour.TabIndex = 0
        Me.graColours_ListBackColour.TitleColor = System.Drawing.SystemColors.ControlText
        Me.graColours_ListBackColour.TitleFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        '
        'pagFeeds
        '
        Me.pagFeeds.Controls.Add(Me.grpFeeds_ReadArticleCache)
        Me.pagFeeds.Controls.Add(Me.cboFeeds_NewestLocation)
        Me.pagFeeds.Controls.Add(Me.Label2)
        Me.pagFeeds.Controls.Add(Me.Label1)
        Me.pagFeeds.Controls.Add(Me.cboFeeds_ReadFeed)
        Me.pagFeeds.Controls.Add(Me.numFeeds_RefreshRate)
        Me.pagFeeds.Controls.Add(Me.chkFeeds_RefreshRate)
        Me.pagFeeds.ImageIndex = 1
        Me.pagFeeds.Location = New System.Drawing.Point(4, 23)
        Me.pagFeeds.Name = "pagFeeds"
        Me.pagFeeds.Size = New System.Drawing.Size(507, 292)
        Me.pagFeeds.TabIndex = 2
        Me.pagFeeds.Text = "Feeds"
        Me.pagFeeds.UseVisualStyleBackColor = True
        '
        'grpFeeds_ReadArticleCache
        '
        Me.grpFeeds_ReadArticleCache.Controls.Add(Me.picFeeds_ReadArticleCache)
        Me.grpFeeds_ReadArticleCache.Controls.Add(Me.lnkFeeds_PurgeCache)
        Me.grpFeeds_ReadArticleCache.Controls.Add(Me.labFeeds_ReadArticleCache)
        Me.grpFeeds_ReadArticleCache.Location = New System.Drawing.Point(14, 222)
        Me.grpFeeds_ReadArticleCache.Name = "grpFeeds_ReadArticleCache"
        Me.grpFeeds_ReadArticleCache.Size = New System.Drawing.Size(477, 56)
        Me.grpFeeds_ReadArticleCache.TabIndex = 7
        Me.grpFeeds_ReadArticleCache.TabStop = False
        Me.grpFeeds_ReadArticleCache.Text = "Read Articles Cache"
        '
        'picFeeds_ReadArticleCache
        '
        Me.picFeeds_ReadArticleCache.Image = My.Resources.Resources.information16
        Me.picFeeds_ReadArticleCache.Location = New System.Drawing.Point(15, 19)
        Me.picFeeds_ReadArticleCache.Name = "picFeeds_ReadArticleCache"
        Me.picFeeds_ReadArticleCache.Size = New System.Drawing.Size(16, 16)
        Me.picFeeds_ReadArticleCache.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picFeeds_ReadArticleCache.TabIndex = 0
        Me.picFeeds_ReadArticleCache.TabStop = False
        '
        'lnkFeeds_PurgeCache
        '
        Me.lnkFeeds_PurgeCache.AutoSize = True
        Me.lnkFeeds_PurgeCache.Location = New System.Drawing.Point(393, 32)
        Me.lnkFeeds_PurgeCache.Name = "lnkFeeds_PurgeCache"
        Me.lnkFeeds_PurgeCache.Size = New System.Drawing.Size(68, 13)
        Me.lnkFeeds_PurgeCache.TabIndex = 2
        Me.lnkFeeds_PurgeCache.TabStop = True
        Me.lnkFeeds_PurgeCache.Text = "Purge Cache"
        '
        'labFeeds_ReadArticleCache
        '
        Me.labFeeds_ReadArticleCache.Location = New System.Drawing.Point(34, 18)
        Me.labFeeds_ReadArticleCache.Name = "labFeeds_ReadArticleCache"
        Me.labFeeds_ReadArticleCache.Size = New System.Drawing.Size(435, 26)
        Me.labFeeds_ReadArticleCache.TabIndex = 1
        Me.labFeeds_ReadArticleCache.Text = "The Read Article Cache maintains a list of read articles so you can tell at-a-gla" &
    "nce which articles you have read in the main window."
        '
        'cboFeeds_NewestLocation
        '
        Me.cboFeeds_NewestLocation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFeeds_NewestLocation.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cboFeeds_NewestLocation.FormattingEnabled = True
        Me.cboFeeds_NewestLocation.Location = New System.Drawing.Point(190, 63)
        Me.cboFeeds_NewestLocation.Name = "cboFeeds_NewestLocation"
        Me.cboFeeds_NewestLocation.Size = New System.Drawing.Size(80, 21)
        Me.cboFeeds_NewestLocation.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(11, 67)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(319, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Place the newest news items at the                               of the l" &
    "ist."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(100, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(146, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "news items that I have read."
        '
        'cboFeeds_ReadFeed
        '
        Me.cboFeeds_ReadFeed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFeeds_ReadFeed.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cboFeeds_ReadFeed.FormattingEnabled = True
        Me.cboFeeds_ReadFeed.Location = New System.Drawing.Point(14, 37)
        Me.cboFeeds_ReadFeed.Name = "cboFeeds_ReadFeed"
        Me.cboFeeds_ReadFeed.Size = New System.Drawing.Size(80, 21)
        Me.cboFeeds_ReadFeed.TabIndex = 3
        '
        'numFeeds_RefreshRate
        '
        Me.numFeeds_RefreshRate.Location = New System.Drawing.Point(303, 12)
        Me.numFeeds_RefreshRate.Maximum = New Decimal(New Integer() {1440, 0, 0, 0})
        Me.numFeeds_RefreshRate.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numFeeds_RefreshRate.Name = "numFeeds_RefreshRate"
        Me.numFeeds_RefreshRate.Size = New System.Drawing.Size(51, 21)
        Me.numFeeds_RefreshRate.TabIndex = 1
        Me.numFeeds_RefreshRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numFeeds_RefreshRate.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'chkFeeds_RefreshRate
        '
        Me.chkFeeds_RefreshRate.AutoSize = True
        Me.chkFeeds_RefreshRate.Checked = True
        Me.chkFeeds_RefreshRate.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFeeds_RefreshRate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkFeeds_RefreshRate.Location = New System.Drawing.Point(14, 14)
        Me.chkFeeds_RefreshRate.Name = "chkFeeds_RefreshRate"
        Me.chkFeeds_RefreshRate.Size = New System.Drawing.Size(405, 18)
        Me.chkFeeds_RefreshRate.TabIndex = 2
        Me.chkFeeds_RefreshRate.Text = "Automatically refresh the currently selected feed every                      minutes" &
    "."
        Me.chkFeeds_RefreshRate.UseVisualStyleBackColor = True
        '
        'pagFilters
        '
        Me.pagFilters.Controls.Add(Me.GroupBox3)
        Me.pagFilters.Controls.Add(Me.GroupBox2)
        Me.pagFilters.Controls.Add(Me.GroupBox1)
        Me.pagFilters.Controls.Add(Me.Label3)
        Me.pagFilters.Controls.Add(Me.PictureBox1)
        Me.pagFilters.ImageIndex = 3
        Me.pagFilters.Location = New System.Drawing.Point(4, 23)
        Me.pagFilters.Name = "pagFilters"
        Me.pagFilters.Size = New System.Drawing.Size(507, 292)
        Me.pagFilters.TabIndex = 4
        Me.pagFilters.Text = "Filters"
        Me.pagFilters.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtFilters_Alert)
        Me.GroupBox3.Enabled = False
        Me.GroupBox3.Location = New System.Drawing.Point(6, 217)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(495, 48)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Display a pop-up alert when items match any of these filters"
        '
        'txtFilters_Alert
        '
        Me.txtFilters_Alert.Enabled = False
        Me.txtFilters_Alert.Location = New System.Drawing.Point(9, 17)
        Me.txtFilters_Alert.Name = "txtFilters_Alert"
        Me.txtFilters_Alert.Size = New System.Drawing.Size(477, 21)
        Me.txtFilters_Alert.TabIndex = 3
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtFilters_Highlight)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 155)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(495, 48)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Highlight items that match any of these filters"
        '
        'txtFilters_Highlight
        '
        Me.txtFilters_Highlight.Location = New System.Drawing.Point(9, 17)
        Me.txtFilters_Highlight.Name = "txtFilters_Highlight"
        Me.txtFilters_Highlight.Size = New System.Drawing.Size(477, 21)
        Me.txtFilters_Highlight.TabIndex = 3
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtFilters_Exclude)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 95)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(495, 48)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Don't show any items that match any of these filters"
        '
        'txtFilters_Exclude
        '
        Me.txtFilters_Exclude.Location = New System.Drawing.Point(9, 17)
        Me.txtFilters_Exclude.Name = "txtFilters_Exclude"
        Me.txtFilters_Exclude.Size = New System.Drawing.Size(477, 21)
        Me.txtFilters_Exclude.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(49, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(443, 66)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = resources.GetString("Label3.Text")
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(11, 9)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'pagAbout
        '
        Me.pagAbout.Controls.Add(Me.lnkAbout_BuildDate)
        Me.pagAbout.Controls.Add(Me.Label8)
        Me.pagAbout.Controls.Add(Me.lnkAbout_Software)
        Me.pagAbout.Controls.Add(Me.Label7)
        Me.pagAbout.Controls.Add(Me.lnkAbout_CheckForUpdate)
        Me.pagAbout.Controls.Add(Me.labDonate)
        Me.pagAbout.Controls.Add(Me.picPayPal)
        Me.pagAbout.Controls.Add(Me.Label6)
        Me.pagAbout.Controls.Add(Me.lnkAbout_Forum)
        Me.pagAbout.Controls.Add(Me.Label5)
        Me.pagAbout.Controls.Add(Me.picAbout_Logo)
        Me.pagAbout.Controls.Add(Me.labAbout_Disclaimer)
        Me.pagAbout.Controls.Add(Me.lnkAbout_Website)
        Me.pagAbout.Controls.Add(Me.labAbout_Version)
        Me.pagAbout.Controls.Add(Me.labAbout_Title)
        Me.pagAbout.ImageIndex = 2
        Me.pagAbout.Location = New System.Drawing.Point(4, 23)
        Me.pagAbout.Name = "pagAbout"
        Me.pagAbout.Size = New System.Drawing.Size(507, 292)
        Me.pagAbout.TabIndex = 3
        Me.pagAbout.Text = "About"
        Me.pagAbout.UseVisualStyleBackColor = True
        '
        'lnkAbout_BuildDate
        '
        Me.lnkAbout_BuildDate.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkAbout_BuildDate.LinkColor = System.Drawing.SystemColors.MenuHighlight
        Me.lnkAbout_BuildDate.Location = New System.Drawing.Point(304, 33)
        Me.lnkAbout_BuildDate.Name = "lnkAbout_BuildDate"
        Me.lnkAbout_BuildDate.Size = New System.Drawing.Size(130, 13)
        Me.lnkAbout_BuildDate.TabIndex = 23
        Me.lnkAbout_BuildDate.TabStop = True
        Me.lnkAbout_BuildDate.Text = "29th December, 2012."
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(122, 238)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(109, 13)
        Me.Label8.TabIndex = 22
        Me.Label8.Text = "Author's Software"
        '
        'lnkAbout_Software
        '
        Me.lnkAbout_Software.AutoSize = True
        Me.lnkAbout_Software.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkAbout_Software.Location = New System.Drawing.Point(237, 238)
        Me.lnkAbout_Software.Name = "lnkAbout_Software"
        Me.lnkAbout_Software.Size = New System.Drawing.Size(131, 13)
        Me.lnkAbout_Software.TabIndex = 21
        Me.lnkAbout_Software.TabStop = True
        Me.lnkAbout_Software.Text = "software.author-site.example"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(127, 194)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(104, 13)
        Me.Label7.TabIndex = 20
        Me.Label7.Text = "Check for Update"
        '
        'lnkAbout_CheckForUpdate
        '
        Me.lnkAbout_CheckForUpdate.AutoSize = True
        Me.lnkAbout_CheckForUpdate.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkAbout_CheckForUpdate.Location = New System.Drawing.Point(237, 194)
        Me.lnkAbout_CheckForUpdate.Name = "lnkAbout_CheckForUpdate"
        Me.lnkAbout_CheckForUpdate.Size = New System.Drawing.Size(71, 13)
        Me.lnkAbout_CheckForUpdate.TabIndex = 19
        Me.lnkAbout_CheckForUpdate.TabStop = True
        Me.lnkAbout_CheckForUpdate.Text = "Check now..."
        '
        'labDonate
        '
        Me.labDonate.BackColor = System.Drawing.Color.Transparent
        Me.labDonate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labDonate.Location = New System.Drawing.Point(89, 107)
        Me.labDonate.Name = "labDonate"
        Me.labDonate.Size = New System.Drawing.Size(394, 27)
        Me.labDonate.TabIndex = 18
        Me.labDonate.Text = "This application is donationware. If you feel that it is worth using, then you ar" &
    "e encouraged to make a donation by clicking on the PayPal donation button."
        '
        'picPayPal
        '
        Me.picPayPal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picPayPal.Image = My.Resources.Resources.PayPal
        Me.picPayPal.Location = New System.Drawing.Point(21, 105)
        Me.picPayPal.Name = "picPayPal"
        Me.picPayPal.Size = New System.Drawing.Size(62, 31)
        Me.picPayPal.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPayPal.TabIndex = 8
        Me.picPayPal.TabStop = False
        Me.ToolTip.SetToolTip(Me.picPayPal, "Click to visit the donation page...")
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(188, 253)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(43, 13)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "Forum"
        '
        'lnkAbout_Forum
        '
        Me.lnkAbout_Forum.AutoSize = True
        Me.lnkAbout_Forum.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkAbout_Forum.Location = New System.Drawing.Point(237, 253)
        Me.lnkAbout_Forum.Name = "lnkAbout_Forum"
        Me.lnkAbout_Forum.Size = New System.Drawing.Size(117, 13)
        Me.lnkAbout_Forum.TabIndex = 6
        Me.lnkAbout_Forum.TabStop = True
        Me.lnkAbout_Forum.Text = "forum.author-site.example"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(127, 223)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(104, 13)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Author's Website"
        '
        'picAbout_Logo
        '
        Me.picAbout_Logo.Image = My.Resources.Resources.earth21
        Me.picAbout_Logo.Location = New System.Drawing.Point(18, 10)
        Me.picAbout_Logo.Name = "picAbout_Logo"
        Me.picAbout_Logo.Size = New System.Drawing.Size(32, 32)
        Me.picAbout_Logo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picAbout_Logo.TabIndex = 4
        Me.picAbout_Logo.TabStop = False
        '
        'labAbout_Disclaimer
        '
        Me.labAbout_Disclaimer.Location = New System.Drawing.Point(17, 54)
        Me.labAbout_Disclaimer.Name = "labAbout_Disclaimer"
        Me.labAbout_Disclaimer.Size = New System.Drawing.Size(476, 41)
        Me.labAbout_Disclaimer.TabIndex = 3
        Me.labAbout_Disclaimer.Text = resources.GetString("labAbout_Disclaimer.Text")
        '
        'lnkAbout_Website
        '
        Me.lnkAbout_Website.AutoSize = True
        Me.lnkAbout_Website.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkAbout_Website.Location = New System.Drawing.Point(237, 223)
        Me.lnkAbout_Website.Name = "lnkAbout_Website"
        Me.lnkAbout_Website.Size = New System.Drawing.Size(111, 13)
        Me.lnkAbout_Website.TabIndex = 2
        Me.lnkAbout_Website.TabStop = True
        Me.lnkAbout_Website.Text = "www.author-site.example"
        '
        'labAbout_Version
        '
        Me.labAbout_Version.Location = New System.Drawing.Point(418, 31)
        Me.labAbout_Version.Name = "labAbout_Version"
        Me.labAbout_Version.Size = New System.Drawing.Size(75, 15)
        Me.labAbout_Version.TabIndex = 1
        Me.labAbout_Version.Text = "v0.90"
        Me.labAbout_Version.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labAbout_Title
        '
        Me.labAbout_Title.AutoSize = True
        Me.labAbout_Title.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAbout_Title.Location = New System.Drawing.Point(303, 10)
        Me.labAbout_Title.Name = "labAbout_Title"
        Me.labAbout_Title.Size = New System.Drawing.Size(192, 23)
        Me.labAbout_Title.TabIndex = 0
        Me.labAbout_Title.Text = "Desktop BBC News"
        '
        'imlImages
        '
        Me.imlImages.ImageStream = CType(resources.GetObject("imlImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlImages.TransparentColor = System.Drawing.Color.Transparent
        Me.imlImages.Images.SetKeyName(0, "window.png")
        Me.imlImages.Images.SetKeyName(1, "newspaper_preferences.png")
        Me.imlImages.Images.SetKeyName(2, "information2.png")
        Me.imlImages.Images.SetKeyName(3, "cubes.png")
        Me.imlImages.Images.SetKeyName(4, "gear.png")
        Me.imlImages.Images.SetKeyName(5, "color_wheel.png")
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdCancel.Location = New System.Drawing.Point(444, 328)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 1
        Me.cmdCancel.Text = "Cancel"
        Me.ToolTip.SetToolTip(Me.cmdCancel, "Don't save any changes made")
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdSave
        '
        Me.cmdSave.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdSave.Location = New System.Drawing.Point(366, 328)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 23)
        Me.cmdSave.TabIndex = 2
        Me.cmdSave.Text = "Save"
        Me.ToolTip.SetToolTip(Me.cmdSave, "Save any changes made")
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'lnkResetSettings
        '
        Me.lnkResetSettings.AutoSize = True
        Me.lnkResetSettings.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkResetSettings.Location = New System.Drawing.Point(25, 333)
        Me.lnkResetSettings.Name = "lnkResetSettings"
        Me.lnkResetSettings.Size = New System.Drawing.Size(77, 13)
        Me.lnkResetSettings.TabIndex = 3
        Me.lnkResetSettings.TabStop = True
        Me.lnkResetSettings.Text = "Reset Settings"
        Me.ToolTip.SetToolTip(Me.lnkResetSettings, "Reset the application settings to default. Click Cancel to keep the defaults.")
        Me.lnkResetSettings.Visible = False
        '
        'picResetSettings
        '
        Me.picResetSettings.BackColor = System.Drawing.Color.Transparent
        Me.picResetSettings.Image = CType(resources.GetObject("picResetSettings.Image"), System.Drawing.Image)
        Me.picResetSettings.Location = New System.Drawing.Point(7, 332)
        Me.picResetSettings.Name = "picResetSettings"
        Me.picResetSettings.Size = New System.Drawing.Size(16, 16)
        Me.picResetSettings.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picResetSettings.TabIndex = 4
        Me.picResetSettings.TabStop = False
        Me.picResetSettings.Visible = False
        '
        'ToolTip
        '
        '
        'dlgColor
        '
        Me.dlgColor.FullOpen = True
        '
        'dlgOpen
        '
        Me.dlgOpen.Filter = "Supported Image Formats (*.png;*.gif;*.jpg;*.bmp)|*.png;*.gif;*.jpg;*.bmp|All Fil" &
    "es (*.*)|*.*"
        '
        'Settings
        '
        Me.AcceptButton = Me.cmdSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(525, 357)
        Me.Controls.Add(Me.picResetSettings)
        Me.Controls.Add(Me.lnkResetSettings)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.tabMain)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Settings"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Settings"
        Me.tabMain.ResumeLayout(False)
        Me.pagGeneral.ResumeLayout(False)
        Me.pagGeneral.PerformLayout()
        Me.pagInterface.ResumeLayout(False)
        Me.pagInterface.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.numInterface_Opacity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpInterface_WindowPosition.ResumeLayout(False)
        Me.pagColours.ResumeLayout(False)
        Me.pagColours.PerformLayout()
        CType(Me.picColours_WindowHeader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pagFeeds.ResumeLayout(False)
        Me.pagFeeds.PerformLayout()
        Me.grpFeeds_ReadArticleCache.ResumeLayout(False)
        Me.grpFeeds_ReadArticleCache.PerformLayout()
        CType(Me.picFeeds_ReadArticleCache, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numFeeds_RefreshRate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pagFilters.ResumeLayout(False)
        Me.pagFilters.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pagAbout.ResumeLayout(False)
        Me.pagAbout.PerformLayout()
        CType(Me.picPayPal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAbout_Logo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picResetSettings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tabMain As System.Windows.Forms.TabControl
    Friend WithEvents pagInterface As System.Windows.Forms.TabPage
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents imlImages As System.Windows.Forms.ImageList
    Friend WithEvents pagFeeds As System.Windows.Forms.TabPage
    Friend WithEvents pagAbout As System.Windows.Forms.TabPage
    Friend WithEvents labAbout_Version As System.Windows.Forms.Label
    Friend WithEvents labAbout_Title As System.Windows.Forms.Label
    Friend WithEvents lnkAbout_Website As System.Windows.Forms.LinkLabel
    Friend WithEvents picAbout_Logo As System.Windows.Forms.PictureBox
    Friend WithEvents labAbout_Disclaimer As System.Windows.Forms.Label
    Friend WithEvents numFeeds_RefreshRate As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkFeeds_RefreshRate As System.Windows.Forms.CheckBox
    Friend WithEvents cboFeeds_ReadFeed As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboFeeds_NewestLocation As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents grpInterface_WindowPosition As System.Windows.Forms.GroupBox
    Friend WithEvents radInterface_WindowPosition_PinToDesktop As System.Windows.Forms.RadioButton
    Friend WithEvents radInterface_WindowPosition_FreeFloating As System.Windows.Forms.RadioButton
    Friend WithEvents radInterface_WindowPosition_AlwaysOnTop As System.Windows.Forms.RadioButton
    Friend WithEvents chkInterface_PreventPinnedDragging As System.Windows.Forms.CheckBox
    Friend WithEvents pagFilters As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtFilters_Exclude As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtFilters_Highlight As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtFilters_Alert As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents chkInterface_EnableOpacity As System.Windows.Forms.CheckBox
    Friend WithEvents numInterface_Opacity As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chkInterface_ShowInTaskBar As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lnkAbout_Forum As System.Windows.Forms.LinkLabel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents picPayPal As System.Windows.Forms.PictureBox
    Friend WithEvents labDonate As System.Windows.Forms.Label
    Friend WithEvents chkInterface_ShowToolTips As System.Windows.Forms.CheckBox
    Friend WithEvents lnkResetSettings As System.Windows.Forms.LinkLabel
    Friend WithEvents picResetSettings As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents pagGeneral As System.Windows.Forms.TabPage
    Friend WithEvents chkGeneral_StartWithWindows As System.Windows.Forms.CheckBox
    Friend WithEvents chkGeneral_SkipSummary As System.Windows.Forms.CheckBox
    Friend WithEvents chkInterface_MakeOpaqueOnFocus As System.Windows.Forms.CheckBox
    Friend WithEvents chkInterface_ForceToBack As System.Windows.Forms.CheckBox
    Friend WithEvents chkInterface_SendToBackUponDeactivation As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lnkAbout_CheckForUpdate As System.Windows.Forms.LinkLabel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lnkAbout_Software As System.Windows.Forms.LinkLabel
    Friend WithEvents chkInterface_DisableBBCSiteLink As System.Windows.Forms.CheckBox
    Friend WithEvents chkInterface_HideWindowHeader As System.Windows.Forms.CheckBox
    Friend WithEvents grpFeeds_ReadArticleCache As System.Windows.Forms.GroupBox
    Friend WithEvents labFeeds_ReadArticleCache As System.Windows.Forms.Label
    Friend WithEvents picFeeds_ReadArticleCache As System.Windows.Forms.PictureBox
    Friend WithEvents lnkFeeds_PurgeCache As System.Windows.Forms.LinkLabel
    Friend WithEvents pagColours As System.Windows.Forms.TabPage
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents graColours_ListBackColour As VellaZa.Suite.Controls.GradientPanel
    Friend WithEvents dlgColor As System.Windows.Forms.ColorDialog
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents graColours_UnreadArticle As VellaZa.Suite.Controls.GradientPanel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents graColours_ReadArticle As VellaZa.Suite.Controls.GradientPanel
    Friend WithEvents lnkColours_ResetToDefaults As System.Windows.Forms.LinkLabel
    Friend WithEvents labColours_WindowHeader As System.Windows.Forms.Label
    Friend WithEvents picColours_WindowHeader As System.Windows.Forms.PictureBox
    Friend WithEvents dlgOpen As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lnkColours_ResetWindowHeader As System.Windows.Forms.LinkLabel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents graColours_RightGradient As VellaZa.Suite.Controls.GradientPanel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents graColours_LeftGradient As VellaZa.Suite.Controls.GradientPanel
    Friend WithEvents lnkColours_CopyToClipboard As System.Windows.Forms.LinkLabel
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents graColours_SummaryEnd As VellaZa.Suite.Controls.GradientPanel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents graColours_SummaryStart As VellaZa.Suite.Controls.GradientPanel
    Friend WithEvents lnkAbout_BuildDate As System.Windows.Forms.LinkLabel
    Friend WithEvents labInterface_ViewFeedUsing As System.Windows.Forms.Label
    Friend WithEvents cboInterface_ViewFeedUsing As VellaZa.Suite.Controls.ComboBoxEx
    Friend WithEvents lnkInterface_ViewerProblem As System.Windows.Forms.LinkLabel
End Class
End Namespace
