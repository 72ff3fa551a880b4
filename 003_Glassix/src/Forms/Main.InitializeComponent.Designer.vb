Imports System.ComponentModel
Imports VellaZa.Suite.Core
Imports VellaZa.Suite.Media
Imports FreeImageAPI

Namespace Forms
Partial Public Class Main
    Inherits VellaZa.Suite.Metro.Forms.MetroForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.imlImages = New System.Windows.Forms.ImageList(Me.components)
        Me.panelBackground_Backdrop = New VellaZa.Suite.Metro.Forms.Controls.MetroPanel()
        Me.panelBackground_Backdrop_Menu = New VellaZa.Suite.Controls.GradientPanel()
        Me.lnkBackground_Backdrop_Menu_Controls = New System.Windows.Forms.LinkLabel()
        Me.lnkBackground_Backdrop_Menu_Advanced = New System.Windows.Forms.LinkLabel()
        Me.lnkBackground_Backdrop_Menu_Simple = New System.Windows.Forms.LinkLabel()
        Me.panelBackground_Backdrop_Simple = New VellaZa.Suite.Metro.Forms.Controls.MetroPanel()
        Me.labBackground_Backdrop_Simple_GradientProperties_StartEndColour_Randomise = New VellaZa.Suite.Metro.Forms.Controls.MetroButton()
        Me.sepBackground_Backdrop_Simple_GradientDirection = New VellaZa.Suite.Controls.Separator()
        Me.labBackground_Backdrop_Simple_GradientProperties_StartEndColour_Swap = New VellaZa.Suite.Metro.Forms.Controls.MetroButton()
        Me.radBackground_Backdrop_Simple_GradientDirection_Horizontal = New VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton()
        Me.labBackground_Backdrop_Simple_GradientProperties_EndColour = New VellaZa.Suite.Controls.SimpleLabel()
        Me.sepBackground_Backdrop_Simple_GradientProperties = New VellaZa.Suite.Controls.Separator()
        Me.labBackground_Backdrop_Simple_GradientProperties_StartColour = New VellaZa.Suite.Controls.SimpleLabel()
        Me.graBackground_Backdrop_Simple_GradientDirection_Horizontal = New VellaZa.Suite.Controls.GradientPanel()
        Me.MetroLabel2 = New VellaZa.Suite.Metro.Forms.Controls.MetroLabel()
        Me.radBackground_Backdrop_Simple_GradientDirection_Vertical = New VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton()
        Me.graBackground_Backdrop_Simple_GradientDirection_Vertical = New VellaZa.Suite.Controls.GradientPanel()
        Me.radBackground_Backdrop_Simple_GradientDirection_ForwardDiagonal = New VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton()
        Me.graBackground_Backdrop_Simple_GradientDirection_ForwardDiagonal = New VellaZa.Suite.Controls.GradientPanel()
        Me.radBackground_Backdrop_Simple_GradientDirection_BackwardDiagonal = New VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton()
        Me.graBackground_Backdrop_Simple_GradientDirection_BackwardDiagonal = New VellaZa.Suite.Controls.GradientPanel()
        Me.panelBackground_Backdrop_Presets = New VellaZa.Suite.Metro.Forms.Controls.MetroPanel()
        Me.GradientPanel7 = New VellaZa.Suite.Controls.GradientPanel()
        Me.MetroRadioButton1 = New VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton()
        Me.GradientPanel8 = New VellaZa.Suite.Controls.GradientPanel()
        Me.MetroRadioButton2 = New VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton()
        Me.GradientPanel9 = New VellaZa.Suite.Controls.GradientPanel()
        Me.MetroRadioButton3 = New VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton()
        Me.GradientPanel10 = New VellaZa.Suite.Controls.GradientPanel()
        Me.MetroRadioButton4 = New VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton()
        Me.Separator5 = New VellaZa.Suite.Controls.Separator()
        Me.panelBackground_Backdrop_Advanced = New VellaZa.Suite.Metro.Forms.Controls.MetroPanel()
        Me.lvwBackground_Backdrop_Advanced_List = New VellaZa.Suite.Controls.ListView()
        Me.lvwBackground_Backdrop_Advanced_List_Position = New System.Windows.Forms.ColumnHeader()
        Me.lvwBackground_Backdrop_Advanced_List_ColourName = New System.Windows.Forms.ColumnHeader()
        Me.lvwBackground_Backdrop_Advanced_List_Colour = New System.Windows.Forms.ColumnHeader()
        Me.imlBackground_Scanlines_List = New System.Windows.Forms.ImageList(Me.components)
        Me.cmdBackground_Backdrop_Advanced_List_MoveDown = New VellaZa.Suite.Metro.Forms.Controls.MetroButton()
        Me.cmdBackground_Backdrop_Advanced_List_MoveUp = New VellaZa.Suite.Metro.Forms.Controls.MetroButton()
        Me.cmdBackground_Backdrop_Advanced_List_Remove = New VellaZa.Suite.Metro.Forms.Controls.MetroButton()
        Me.cmdBackground_Backdrop_Advanced_List_Add = New VellaZa.Suite.Metro.Forms.Controls.MetroButton()
        Me.labBackground_Backdrop_Advanced_Colour = New VellaZa.Suite.Controls.SimpleLabel()
        Me.labBackground_Backdrop_Advanced_Position = New VellaZa.Suite.Metro.Forms.Controls.MetroLabel()
        Me.trkBackground_Backdrop_Advanced_Position = New System.Windows.Forms.TrackBar()
        Me.panelBackground_Scanlines = New VellaZa.Suite.Metro.Forms.Controls.MetroPanel()
        Me.lvwBackground_Scanlines_List = New VellaZa.Suite.Controls.ListView()
        Me.lvwBackground_Scanlines_List_Name = New System.Windows.Forms.ColumnHeader()
        Me.panelImages_Items = New VellaZa.Suite.Metro.Forms.Controls.MetroPanel()
        Me.trkImages_Items_Opacity = New System.Windows.Forms.TrackBar()
        Me.trkImages_Items_Height = New System.Windows.Forms.TrackBar()
        Me.numImages_Items_PositionY = New System.Windows.Forms.NumericUpDown()
        Me.trkImages_Items_PositionY = New System.Windows.Forms.TrackBar()
        Me.numImages_Items_Opacity = New System.Windows.Forms.NumericUpDown()
        Me.numImages_Items_Height = New System.Windows.Forms.NumericUpDown()
        Me.labImages_Items_Opacity = New VellaZa.Suite.Metro.Forms.Controls.MetroLabel()
        Me.labImages_Items_Height = New VellaZa.Suite.Metro.Forms.Controls.MetroLabel()
        Me.labImages_Items_PositionY = New VellaZa.Suite.Metro.Forms.Controls.MetroLabel()
        Me.trkImages_Items_Rotation = New System.Windows.Forms.TrackBar()
        Me.trkImages_Items_Width = New System.Windows.Forms.TrackBar()
        Me.numImages_Items_PositionX = New System.Windows.Forms.NumericUpDown()
        Me.trkImages_Items_PositionX = New System.Windows.Forms.TrackBar()
        Me.numImages_Items_Rotation = New System.Windows.Forms.NumericUpDown()
        Me.numImages_Items_Width = New System.Windows.Forms.NumericUpDown()
        Me.labImages_Items_Rotation = New VellaZa.Suite.Metro.Forms.Controls.MetroLabel()
        Me.labImages_Items_Width = New VellaZa.Suite.Metro.Forms.Controls.MetroLabel()
        Me.labImages_Items_PositionX = New VellaZa.Suite.Metro.Forms.Controls.MetroLabel()
        Me.lvwImages_Items_List = New VellaZa.Suite.Controls.ListView()
        Me.lvwImages_Items_List_Image = New System.Windows.Forms.ColumnHeader()
        Me.lvwImages_Items_List_Position = New System.Windows.Forms.ColumnHeader()
        Me.lvwImages_Items_List_Size = New System.Windows.Forms.ColumnHeader()
        Me.cmdImages_Items_List_MoveDown = New VellaZa.Suite.Metro.Forms.Controls.MetroButton()
        Me.cmdImages_Items_List_MoveUp = New VellaZa.Suite.Metro.Forms.Controls.MetroButton()
        Me.cmdImages_Items_List_Remove = New VellaZa.Suite.Metro.Forms.Controls.MetroButton()
        Me.cmdImages_Items_List_Add = New VellaZa.Suite.Metro.Forms.Controls.MetroButton()
        Me.ctxProject_Settings_Presets = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ctxMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ctxMenu_LoadProject = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxMenu_Separator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ctxMenu_SaveProject = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxMenu_SaveProjectAs = New System.Windows.Forms.ToolStripMenuItem()
        Me.dlgOpen = New System.Windows.Forms.OpenFileDialog()
        Me.dlgSave = New System.Windows.Forms.SaveFileDialog()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.graForeground_Highlight_Direction_Top = New VellaZa.Suite.Controls.GradientPanel()
        Me.graForeground_Highlight_Direction_Right = New VellaZa.Suite.Controls.GradientPanel()
        Me.radForeground_Highlight_Direction_Top = New VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton()
        Me.radForeground_Highlight_Direction_Right = New VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton()
        Me.radForeground_Highlight_Direction_Bottom = New VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton()
        Me.graForeground_Highlight_Direction_Left = New VellaZa.Suite.Controls.GradientPanel()
        Me.graForeground_Highlight_Direction_Bottom = New VellaZa.Suite.Controls.GradientPanel()
        Me.radForeground_Highlight_Direction_Left = New VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton()
        Me.graForeground_Highlight_Styles_02 = New VellaZa.Suite.Controls.GradientPanel()
        Me.radForeground_Highlight_Styles_02 = New VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton()
        Me.graForeground_Highlight_Styles_01 = New VellaZa.Suite.Controls.GradientPanel()
        Me.radForeground_Highlight_Styles_01 = New VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton()
        Me.lnkInformation_About_Documentation = New System.Windows.Forms.LinkLabel()
        Me.lnkInformation_About_Software = New System.Windows.Forms.LinkLabel()
        Me.lnkInformation_About_VellaZa = New System.Windows.Forms.LinkLabel()
        Me.lnkInformation_About_Email = New System.Windows.Forms.LinkLabel()
        Me.lnkInformation_About_Website = New System.Windows.Forms.LinkLabel()
        Me.lnkInformation_About_Forum = New System.Windows.Forms.LinkLabel()
        Me.picForeground_Highlight_Properties_StartEndAlpha_Lock = New System.Windows.Forms.PictureBox()
        Me.cboForeground_Highlight_Properties_GradientDirection = New VellaZa.Suite.Controls.ComboBoxEx()
        Me.labForeground_Highlight_Properties_SwapStartEndColours = New VellaZa.Suite.Metro.Forms.Controls.MetroButton()
        Me.labForeground_Highlight_Properties_EndColour = New VellaZa.Suite.Controls.SimpleLabel()
        Me.labForeground_Highlight_Properties_StartColour = New VellaZa.Suite.Controls.SimpleLabel()
        Me.txtProject_Settings_Information_Website = New System.Windows.Forms.TextBox()
        Me.numProject_Settings_Height = New System.Windows.Forms.NumericUpDown()
        Me.numProject_Settings_Width = New System.Windows.Forms.NumericUpDown()
        Me.labProject_Settings_Height = New VellaZa.Suite.Metro.Forms.Controls.MetroLabel()
        Me.labProject_Settings_Width = New VellaZa.Suite.Metro.Forms.Controls.MetroLabel()
        Me.cmdForeground_Border_Properties_Swap_StartEndColours = New VellaZa.Suite.Metro.Forms.Controls.MetroButton()
        Me.labForeground_Border_Properties_EndColour = New VellaZa.Suite.Controls.SimpleLabel()
        Me.labForeground_Border_Properties_StartColour = New VellaZa.Suite.Controls.SimpleLabel()
        Me.graForeground_Border_Styles_DoubleSolid = New VellaZa.Suite.Controls.GradientPanel()
        Me.radForeground_Border_Styles_DoubleSolid = New VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton()
        Me.graForeground_Border_Styles_Single3D = New VellaZa.Suite.Controls.GradientPanel()
        Me.radForeground_Border_Styles_Single3D = New VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton()
        Me.graForeground_Border_Styles_SingleDash = New VellaZa.Suite.Controls.GradientPanel()
        Me.radForeground_Border_Styles_SingleDash = New VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton()
        Me.graForeground_Border_Styles_SingleDotted = New VellaZa.Suite.Controls.GradientPanel()
        Me.radForeground_Border_Styles_SingleDotted = New VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton()
        Me.graForeground_Border_Styles_SingleSolid = New VellaZa.Suite.Controls.GradientPanel()
        Me.radForeground_Border_Styles_SingleSolid = New VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton()
        Me.graForeground_Border_Styles_None = New VellaZa.Suite.Controls.GradientPanel()
        Me.radForeground_Border_Styles_None = New VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton()
        Me.numText_Items_Properties_Position_Custom_Y = New System.Windows.Forms.NumericUpDown()
        Me.numText_Items_Properties_Position_Custom_X = New System.Windows.Forms.NumericUpDown()
        Me.radText_Items_Properties_Position_Custom = New VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton()
        Me.radText_Items_Properties_Position_BottomRight = New VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton()
        Me.radText_Items_Properties_Position_BottomCentre = New VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton()
        Me.radText_Items_Properties_Position_BottomLeft = New VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton()
        Me.radText_Items_Properties_Position_MiddleRight = New VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton()
        Me.radText_Items_Properties_Position_MiddleCentre = New VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton()
        Me.radText_Items_Properties_Position_MiddleLeft = New VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton()
        Me.radText_Items_Properties_Position_TopRight = New VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton()
        Me.radText_Items_Properties_Position_TopCentre = New VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton()
        Me.radText_Items_Properties_Position_TopLeft = New VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton()
        Me.cmdText_Items_List_MoveDown = New VellaZa.Suite.Metro.Forms.Controls.MetroButton()
        Me.cmdText_Items_List_MoveUp = New VellaZa.Suite.Metro.Forms.Controls.MetroButton()
        Me.cmdText_Items_List_Remove = New VellaZa.Suite.Metro.Forms.Controls.MetroButton()
        Me.cmdText_Items_List_Add = New VellaZa.Suite.Metro.Forms.Controls.MetroButton()
        Me.cmdText_Items_Properties_Basic_ColourEditor = New VellaZa.Suite.Metro.Forms.Controls.MetroButton()
        Me.chkProject_Layers_FiltersAndEffects_Blur = New VellaZa.Suite.Metro.Forms.Controls.MetroCheckBox()
        Me.chkProject_Layers_FiltersAndEffects_Greyscale = New VellaZa.Suite.Metro.Forms.Controls.MetroCheckBox()
        Me.cboProject_Layers_Quality = New VellaZa.Suite.Controls.ComboBoxEx()
        Me.cmdProject_Layers_List_MoveDown = New VellaZa.Suite.Metro.Forms.Controls.MetroButton()
        Me.cmdProject_Layers_List_MoveUp = New VellaZa.Suite.Metro.Forms.Controls.MetroButton()
        Me.tmrCheckForUpdate = New System.Windows.Forms.Timer(Me.components)
        Me.tmrRegisteredPluginVersionCheck = New System.Windows.Forms.Timer(Me.components)
        Me.lvwSections = New VellaZa.Suite.Controls.ListView()
        Me.lvwSections_Section = New System.Windows.Forms.ColumnHeader()
        Me.panelForeground_Highlight = New VellaZa.Suite.Metro.Forms.Controls.MetroPanel()
        Me.graForeground_Highlight_Direction = New System.Windows.Forms.Panel()
        Me.sepForeground_Highlight_Direction = New VellaZa.Suite.Controls.Separator()
        Me.trkForeground_Highlight_Properties_EndAlpha = New System.Windows.Forms.TrackBar()
        Me.trkForeground_Highlight_Properties_StartAlpha = New System.Windows.Forms.TrackBar()
        Me.numForeground_Highlight_Properties_Position = New System.Windows.Forms.NumericUpDown()
        Me.labForeground_Highlight_Properties_GradientDirection = New VellaZa.Suite.Metro.Forms.Controls.MetroLabel()
        Me.labForeground_Highlight_Properties_EndAlpha = New VellaZa.Suite.Metro.Forms.Controls.MetroLabel()
        Me.labForeground_Highlight_Properties_StartAlpha = New VellaZa.Suite.Metro.Forms.Controls.MetroLabel()
        Me.labForeground_Highlight_Properties_Position = New VellaZa.Suite.Metro.Forms.Controls.MetroLabel()
        Me.labForeground_Highlight_Properties_StartEndColours = New VellaZa.Suite.Metro.Forms.Controls.MetroLabel()
        Me.graForeground_Highlight_Styles_05 = New VellaZa.Suite.Controls.GradientPanel()
        Me.radForeground_Highlight_Styles_05 = New VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton()
        Me.graForeground_Highlight_Styles_06 = New VellaZa.Suite.Controls.GradientPanel()
        Me.radForeground_Highlight_Styles_06 = New VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton()
        Me.graForeground_Highlight_Styles_04 = New VellaZa.Suite.Controls.GradientPanel()
        Me.radForeground_Highlight_Styles_04 = New VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton()
        Me.graForeground_Highlight_Styles_03 = New VellaZa.Suite.Controls.GradientPanel()
        Me.radForeground_Highlight_Styles_03 = New VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton()
        Me.sepForeground_Highlight_Properties = New VellaZa.Suite.Controls.Separator()
        Me.sepForeground_Highlight_Styles = New VellaZa.Suite.Controls.Separator()
        Me.panelProject_Settings = New VellaZa.Suite.Metro.Forms.Controls.MetroPanel()
        Me.txtProject_Settings_Information_Email = New System.Windows.Forms.TextBox()
        Me.txtProject_Settings_Information_Description = New System.Windows.Forms.TextBox()
        Me.labProject_Settings_Information_Description = New VellaZa.Suite.Metro.Forms.Controls.MetroLabel()
        Me.labProject_Settings_Information_OptionalFieldsNotice = New VellaZa.Suite.Metro.Forms.Controls.MetroLabel()
        Me.txtProject_Settings_Information_Author = New System.Windows.Forms.TextBox()
        Me.labProject_Settings_Information_Author = New VellaZa.Suite.Metro.Forms.Controls.MetroLabel()
        Me.txtProject_Settings_Information_Name = New System.Windows.Forms.TextBox()
        Me.labProject_Settings_Information_Name = New VellaZa.Suite.Metro.Forms.Controls.MetroLabel()
        Me.sepProject_Settings_Information = New VellaZa.Suite.Controls.Separator()
        Me.cmdProject_Settings_Presets = New VellaZa.Suite.Metro.Forms.Controls.MetroButton()
        Me.sepProject_Settings_Dimensions = New VellaZa.Suite.Controls.Separator()
        Me.labProject_Settings_Information_Website = New VellaZa.Suite.Metro.Forms.Controls.MetroLabel()
        Me.labProject_Settings_Information_Email = New VellaZa.Suite.Metro.Forms.Controls.MetroLabel()
        Me.panelForeground_Border = New VellaZa.Suite.Metro.Forms.Controls.MetroPanel()
        Me.MetroLabel3 = New VellaZa.Suite.Metro.Forms.Controls.MetroLabel()
        Me.sepForeground_Border_Properties = New VellaZa.Suite.Controls.Separator()
        Me.sepForeground_Border_Styles = New VellaZa.Suite.Controls.Separator()
        Me.panelInformation_License = New VellaZa.Suite.Metro.Forms.Controls.MetroPanel()
        Me.lnkInformation_License_Purchase = New System.Windows.Forms.LinkLabel()
        Me.labInformation_License_Notice2 = New VellaZa.Suite.Metro.Forms.Controls.MetroLabel()
        Me.labInformation_License_Notice1 = New VellaZa.Suite.Metro.Forms.Controls.MetroLabel()
        Me.labInformation_License_Edition = New VellaZa.Suite.Metro.Forms.Controls.MetroLabel()
        Me.labInformation_License_Description = New VellaZa.Suite.Metro.Forms.Controls.MetroLabel()
        Me.MetroLabel1 = New VellaZa.Suite.Metro.Forms.Controls.MetroLabel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.panelInformation_About = New VellaZa.Suite.Metro.Forms.Controls.MetroPanel()
        Me.labInformation_About_Documentation = New VellaZa.Suite.Metro.Forms.Controls.MetroLabel()
        Me.lnkInformation_About_MyOtherSoftware = New VellaZa.Suite.Metro.Forms.Controls.MetroLabel()
        Me.labInformation_About_Email = New VellaZa.Suite.Metro.Forms.Controls.MetroLabel()
        Me.labInformation_About_Website = New VellaZa.Suite.Metro.Forms.Controls.MetroLabel()
        Me.labInformation_About_Forum = New VellaZa.Suite.Metro.Forms.Controls.MetroLabel()
        Me.labInformation_About_CheckForUpdate = New System.Windows.Forms.LinkLabel()
        Me.MetroLabel4 = New VellaZa.Suite.Metro.Forms.Controls.MetroLabel()
        Me.labInformation_About_Cpu = New VellaZa.Suite.Metro.Forms.Controls.MetroLabel()
        Me.labInformation_About_ReleaseDate = New VellaZa.Suite.Metro.Forms.Controls.MetroLabel()
        Me.labInformation_About_Version = New VellaZa.Suite.Metro.Forms.Controls.MetroLabel()
        Me.labAbout_Title = New VellaZa.Suite.Metro.Forms.Controls.MetroHeader()
        Me.picInformation_About_Logo = New System.Windows.Forms.PictureBox()
        Me.panelText_Items = New VellaZa.Suite.Metro.Forms.Controls.MetroPanel()
        Me.Separator2 = New VellaZa.Suite.Controls.Separator()
        Me.panelText_Items_Properties = New System.Windows.Forms.Panel()
        Me.Separator1 = New VellaZa.Suite.Controls.Separator()
        Me.lvwText_Items_List = New VellaZa.Suite.Controls.ListView()
        Me.lvwText_Items_List_Text = New System.Windows.Forms.ColumnHeader()
        Me.lvwText_Items_List_Colour = New System.Windows.Forms.ColumnHeader()
        Me.lvwText_Items_List_Border = New System.Windows.Forms.ColumnHeader()
        Me.rtbText_Items_Properties_Basic_Text = New System.Windows.Forms.RichTextBox()
        Me.labText_Items_Properties_Basic_Text = New VellaZa.Suite.Metro.Forms.Controls.MetroLabel()
        Me.panelProject_Layers = New VellaZa.Suite.Metro.Forms.Controls.MetroPanel()
        Me.sepProject_Layers_FiltersAndEffects = New VellaZa.Suite.Controls.Separator()
        Me.labProject_Layers_Quality = New VellaZa.Suite.Metro.Forms.Controls.MetroLabel()
        Me.labProject_Layers_Opacity = New VellaZa.Suite.Metro.Forms.Controls.MetroLabel()
        Me.trkProject_Layers_Opacity = New System.Windows.Forms.TrackBar()
        Me.lvwProject_Layers_List = New VellaZa.Suite.Controls.ListView()
        Me.lvwProject_Layers_List_Layer = New System.Windows.Forms.ColumnHeader()
        Me.lvwProject_Layers_List_Opacity = New System.Windows.Forms.ColumnHeader()
        Me.lvwProject_Layers_List_Quality = New System.Windows.Forms.ColumnHeader()
        Me.lvwProject_Layers_List_Filters = New System.Windows.Forms.ColumnHeader()
        Me.panelBackground_Backdrop.SuspendLayout()
        Me.panelBackground_Backdrop_Menu.SuspendLayout()
        Me.panelBackground_Backdrop_Simple.SuspendLayout()
        Me.panelBackground_Backdrop_Presets.SuspendLayout()
        Me.panelBackground_Backdrop_Advanced.SuspendLayout()
        CType(Me.trkBackground_Backdrop_Advanced_Position, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelBackground_Scanlines.SuspendLayout()
        Me.panelImages_Items.SuspendLayout()
        CType(Me.trkImages_Items_Opacity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trkImages_Items_Height, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numImages_Items_PositionY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trkImages_Items_PositionY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numImages_Items_Opacity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numImages_Items_Height, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trkImages_Items_Rotation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trkImages_Items_Width, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numImages_Items_PositionX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trkImages_Items_PositionX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numImages_Items_Rotation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numImages_Items_Width, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctxMenu.SuspendLayout()
        CType(Me.picForeground_Highlight_Properties_StartEndAlpha_Lock, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numProject_Settings_Height, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numProject_Settings_Width, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numText_Items_Properties_Position_Custom_Y, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numText_Items_Properties_Position_Custom_X, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelForeground_Highlight.SuspendLayout()
        Me.graForeground_Highlight_Direction.SuspendLayout()
        CType(Me.trkForeground_Highlight_Properties_EndAlpha, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trkForeground_Highlight_Properties_StartAlpha, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numForeground_Highlight_Properties_Position, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelProject_Settings.SuspendLayout()
        Me.panelForeground_Border.SuspendLayout()
        Me.panelInformation_License.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelInformation_About.SuspendLayout()
        CType(Me.picInformation_About_Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelText_Items.SuspendLayout()
        Me.panelText_Items_Properties.SuspendLayout()
        Me.panelProject_Layers.SuspendLayout()
        CType(Me.trkProject_Layers_Opacity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'imlImages
        '
        Me.imlImages.ImageStream = CType(resources.GetObject("imlImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlImages.TransparentColor = System.Drawing.Color.Transparent
        Me.imlImages.Images.SetKeyName(0, "information:about")
        Me.imlImages.Images.SetKeyName(1, "information:registration")
        Me.imlImages.Images.SetKeyName(2, "project:settings")
        Me.imlImages.Images.SetKeyName(3, "project:layers")
        Me.imlImages.Images.SetKeyName(4, "background:backdrop")
        Me.imlImages.Images.SetKeyName(5, "background:scanlines")
        Me.imlImages.Images.SetKeyName(6, "foreground:highlight")
        Me.imlImages.Images.SetKeyName(7, "foreground:border")
        Me.imlImages.Images.SetKeyName(8, "text:items")
        Me.imlImages.Images.SetKeyName(9, "images:items")
        Me.imlImages.Images.SetKeyName(10, "background:watermark")
        '
        'panelBackground_Backdrop
        '
        Me.panelBackground_Backdrop.BackgroundImagePadding = New System.Drawing.Point(0, 61)
        Me.panelBackground_Backdrop.Controls.Add(Me.panelBackground_Backdrop_Menu)
        Me.panelBackground_Backdrop.Controls.Add(Me.panelBackground_Backdrop_Simple)
        Me.panelBackground_Backdrop.Controls.Add(Me.panelBackground_Backdrop_Presets)
        Me.panelBackground_Backdrop.Controls.Add(Me.panelBackground_Backdrop_Advanced)
        Me.panelBackground_Backdrop.Location = New System.Drawing.Point(201, 70)
        Me.panelBackground_Backdrop.Name = "panelBackground_Backdrop"
        Me.panelBackground_Backdrop.Size = New System.Drawing.Size(678, 493)
        Me.panelBackground_Backdrop.TabIndex = 17
        '
        'panelBackground_Backdrop_Menu
        '
        Me.panelBackground_Backdrop_Menu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panelBackground_Backdrop_Menu.BackColor = System.Drawing.Color.LightSteelBlue
        Me.panelBackground_Backdrop_Menu.BorderHighlight = System.Drawing.SystemColors.ControlDark
        Me.panelBackground_Backdrop_Menu.BorderLowlight = System.Drawing.SystemColors.ControlLightLight
        Me.panelBackground_Backdrop_Menu.Controls.Add(Me.lnkBackground_Backdrop_Menu_Controls)
        Me.panelBackground_Backdrop_Menu.Controls.Add(Me.lnkBackground_Backdrop_Menu_Advanced)
        Me.panelBackground_Backdrop_Menu.Controls.Add(Me.lnkBackground_Backdrop_Menu_Simple)
        Me.panelBackground_Backdrop_Menu.DisplayGradient = False
        Me.panelBackground_Backdrop_Menu.EndColor = System.Drawing.Color.White
        Me.panelBackground_Backdrop_Menu.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panelBackground_Backdrop_Menu.Location = New System.Drawing.Point(1, 1)
        Me.panelBackground_Backdrop_Menu.MiddleColor = System.Drawing.SystemColors.ScrollBar
        Me.panelBackground_Backdrop_Menu.Name = "panelBackground_Backdrop_Menu"
        Me.panelBackground_Backdrop_Menu.Size = New System.Drawing.Size(669, 39)
        Me.panelBackground_Backdrop_Menu.StartColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.panelBackground_Backdrop_Menu.TabIndex = 47
        Me.panelBackground_Backdrop_Menu.TitleColor = System.Drawing.SystemColors.ControlText
        Me.panelBackground_Backdrop_Menu.TitleFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.panelBackground_Backdrop_Menu.WatermarkAlignment = VellaZa.Suite.Controls.GradientPanel.ImageAlignmentFlag.MiddleRight
        '
        'lnkBackground_Backdrop_Menu_Controls
        '
        Me.lnkBackground_Backdrop_Menu_Controls.ActiveLinkColor = System.Drawing.Color.White
        Me.lnkBackground_Backdrop_Menu_Controls.BackColor = System.Drawing.Color.Transparent
        Me.lnkBackground_Backdrop_Menu_Controls.DisabledLinkColor = System.Drawing.Color.Silver
        Me.lnkBackground_Backdrop_Menu_Controls.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkBackground_Backdrop_Menu_Controls.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lnkBackground_Backdrop_Menu_Controls.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkBackground_Backdrop_Menu_Controls.LinkColor = System.Drawing.Color.DarkGray
        Me.lnkBackground_Backdrop_Menu_Controls.Location = New System.Drawing.Point(199, 9)
        Me.lnkBackground_Backdrop_Menu_Controls.Name = "lnkBackground_Backdrop_Menu_Controls"
        Me.lnkBackground_Backdrop_Menu_Controls.Size = New System.Drawing.Size(91, 34)
        Me.lnkBackground_Backdrop_Menu_Controls.TabIndex = 7
        Me.lnkBackground_Backdrop_Menu_Controls.TabStop = True
        Me.lnkBackground_Backdrop_Menu_Controls.Text = "Controls"
        Me.lnkBackground_Backdrop_Menu_Controls.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lnkBackground_Backdrop_Menu_Controls.Visible = False
        Me.lnkBackground_Backdrop_Menu_Controls.VisitedLinkColor = System.Drawing.Color.Black
        '
        'lnkBackground_Backdrop_Menu_Advanced
        '
        Me.lnkBackground_Backdrop_Menu_Advanced.ActiveLinkColor = System.Drawing.Color.White
        Me.lnkBackground_Backdrop_Menu_Advanced.BackColor = System.Drawing.Color.Transparent
        Me.lnkBackground_Backdrop_Menu_Advanced.DisabledLinkColor = System.Drawing.Color.Silver
        Me.lnkBackground_Backdrop_Menu_Advanced.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkBackground_Backdrop_Menu_Advanced.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lnkBackground_Backdrop_Menu_Advanced.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkBackground_Backdrop_Menu_Advanced.LinkColor = System.Drawing.Color.DarkGray
        Me.lnkBackground_Backdrop_Menu_Advanced.Location = New System.Drawing.Point(104, 9)
        Me.lnkBackground_Backdrop_Menu_Advanced.Name = "lnkBackground_Backdrop_Menu_Advanced"
        Me.lnkBackground_Backdrop_Menu_Advanced.Size = New System.Drawing.Size(91, 34)
        Me.lnkBackground_Backdrop_Menu_Advanced.TabIndex = 0
        Me.lnkBackground_Backdrop_Menu_Advanced.TabStop = True
        Me.lnkBackground_Backdrop_Menu_Advanced.Text = "Advanced"
        Me.lnkBackground_Backdrop_Menu_Advanced.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lnkBackground_Backdrop_Menu_Advanced.VisitedLinkColor = System.Drawing.Color.Black
        '
        'lnkBackground_Backdrop_Menu_Simple
        '
        Me.lnkBackground_Backdrop_Menu_Simple.ActiveLinkColor = System.Drawing.Color.White
        Me.lnkBackground_Backdrop_Menu_Simple.BackColor = System.Drawing.Color.Transparent
        Me.lnkBackground_Backdrop_Menu_Simple.DisabledLinkColor = System.Drawing.Color.Silver
        Me.lnkBackground_Backdrop_Menu_Simple.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkBackground_Backdrop_Menu_Simple.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkBackground_Backdrop_Menu_Simple.LinkColor = System.Drawing.Color.Black
        Me.lnkBackground_Backdrop_Menu_Simple.Location = New System.Drawing.Point(9, 9)
        Me.lnkBackground_Backdrop_Menu_Simple.Name = "lnkBackground_Backdrop_Menu_Simple"
        Me.lnkBackground_Backdrop_Menu_Simple.Size = New System.Drawing.Size(91, 34)
        Me.lnkBackground_Backdrop_Menu_Simple.TabIndex = 6
        Me.lnkBackground_Backdrop_Menu_Simple.TabStop = True
        Me.lnkBackground_Backdrop_Menu_Simple.Text = "Simple"
        Me.lnkBackground_Backdrop_Menu_Simple.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lnkBackground_Backdrop_Menu_Simple.VisitedLinkColor = System.Drawing.Color.Black
        '
        'panelBackground_Backdrop_Simple
        '
        Me.panelBackground_Backdrop_Simple.BackColor = System.Drawing.Color.White
        Me.panelBackground_Backdrop_Simple.BackgroundImagePadding = New System.Drawing.Point(40, 40)
        Me.panelBackground_Backdrop_Simple.Controls.Add(Me.labBackground_Backdrop_Simple_GradientProperties_StartEndColour_Randomise)
        Me.panelBackground_Backdrop_Simple.Controls.Add(Me.sepBackground_Backdrop_Simple_GradientDirection)
        Me.panelBackground_Backdrop_Simple.Controls.Add(Me.labBackground_Backdrop_Simple_GradientProperties_StartEndColour_Swap)
        Me.panelBackground_Backdrop_Simple.Controls.Add(Me.radBackground_Backdrop_Simple_GradientDirection_Horizontal)
        Me.panelBackground_Backdrop_Simple.Controls.Add(Me.labBackground_Backdrop_Simple_GradientProperties_EndColour)
        Me.panelBackground_Backdrop_Simple.Controls.Add(Me.sepBackground_Backdrop_Simple_GradientProperties)
        Me.panelBackground_Backdrop_Simple.Controls.Add(Me.labBackground_Backdrop_Simple_GradientProperties_StartColour)
        Me.panelBackground_Backdrop_Simple.Controls.Add(Me.graBackground_Backdrop_Simple_GradientDirection_Horizontal)
        Me.panelBackground_Backdrop_Simple.Controls.Add(Me.MetroLabel2)
        Me.panelBackground_Backdrop_Simple.Controls.Add(Me.radBackground_Backdrop_Simple_GradientDirection_Vertical)
        Me.panelBackground_Backdrop_Simple.Controls.Add(Me.graBackground_Backdrop_Simple_GradientDirection_Vertical)
        Me.panelBackground_Backdrop_Simple.Controls.Add(Me.radBackground_Backdrop_Simple_GradientDirection_ForwardDiagonal)
        Me.panelBackground_Backdrop_Simple.Controls.Add(Me.graBackground_Backdrop_Simple_GradientDirection_ForwardDiagonal)
        Me.panelBackground_Backdrop_Simple.Controls.Add(Me.radBackground_Backdrop_Simple_GradientDirection_BackwardDiagonal)
        Me.panelBackground_Backdrop_Simple.Controls.Add(Me.graBackground_Backdrop_Simple_GradientDirection_BackwardDiagonal)
        Me.panelBackground_Backdrop_Simple.Location = New System.Drawing.Point(0, 40)
        Me.panelBackground_Backdrop_Simple.Name = "panelBackground_Backdrop_Simple"
        Me.panelBackground_Backdrop_Simple.Size = New System.Drawing.Size(679, 453)
        Me.panelBackground_Backdrop_Simple.TabIndex = 48
        '
        'labBackground_Backdrop_Simple_GradientProperties_StartEndColour_Randomise
        '
        Me.labBackground_Backdrop_Simple_GradientProperties_StartEndColour_Randomise.BackColor = System.Drawing.Color.Transparent
        Me.labBackground_Backdrop_Simple_GradientProperties_StartEndColour_Randomise.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.labBackground_Backdrop_Simple_GradientProperties_StartEndColour_Randomise.Image = My.Resources.Resources.recycle
        Me.labBackground_Backdrop_Simple_GradientProperties_StartEndColour_Randomise.Location = New System.Drawing.Point(242, 160)
        Me.labBackground_Backdrop_Simple_GradientProperties_StartEndColour_Randomise.Name = "labBackground_Backdrop_Simple_GradientProperties_StartEndColour_Randomise"
        Me.labBackground_Backdrop_Simple_GradientProperties_StartEndColour_Randomise.Size = New System.Drawing.Size(37, 27)
        Me.labBackground_Backdrop_Simple_GradientProperties_StartEndColour_Randomise.TabIndex = 47
        Me.ToolTip.SetToolTip(Me.labBackground_Backdrop_Simple_GradientProperties_StartEndColour_Randomise, "Randomise the Start and End colours")
        Me.labBackground_Backdrop_Simple_GradientProperties_StartEndColour_Randomise.UseVisualStyleBackColor = False
        '
        'sepBackground_Backdrop_Simple_GradientDirection
        '
        Me.sepBackground_Backdrop_Simple_GradientDirection.BackColor = System.Drawing.Color.Transparent
        Me.sepBackground_Backdrop_Simple_GradientDirection.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sepBackground_Backdrop_Simple_GradientDirection.ForeColor = System.Drawing.SystemColors.ControlText
        Me.sepBackground_Backdrop_Simple_GradientDirection.Location = New System.Drawing.Point(8, 14)
        Me.sepBackground_Backdrop_Simple_GradientDirection.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.sepBackground_Backdrop_Simple_GradientDirection.Name = "sepBackground_Backdrop_Simple_GradientDirection"
        Me.sepBackground_Backdrop_Simple_GradientDirection.Size = New System.Drawing.Size(665, 18)
        Me.sepBackground_Backdrop_Simple_GradientDirection.TabIndex = 29
        Me.sepBackground_Backdrop_Simple_GradientDirection.Text = "Gradient Direction"
        '
        'labBackground_Backdrop_Simple_GradientProperties_StartEndColour_Swap
        '
        Me.labBackground_Backdrop_Simple_GradientProperties_StartEndColour_Swap.BackColor = System.Drawing.Color.Transparent
        Me.labBackground_Backdrop_Simple_GradientProperties_StartEndColour_Swap.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.labBackground_Backdrop_Simple_GradientProperties_StartEndColour_Swap.Image = My.Resources.Resources.arrow_horizontal_blue
        Me.labBackground_Backdrop_Simple_GradientProperties_StartEndColour_Swap.Location = New System.Drawing.Point(203, 160)
        Me.labBackground_Backdrop_Simple_GradientProperties_StartEndColour_Swap.Name = "labBackground_Backdrop_Simple_GradientProperties_StartEndColour_Swap"
        Me.labBackground_Backdrop_Simple_GradientProperties_StartEndColour_Swap.Size = New System.Drawing.Size(37, 27)
        Me.labBackground_Backdrop_Simple_GradientProperties_StartEndColour_Swap.TabIndex = 46
        Me.ToolTip.SetToolTip(Me.labBackground_Backdrop_Simple_GradientProperties_StartEndColour_Swap, "Swap the Start and End colours")
        Me.labBackground_Backdrop_Simple_GradientProperties_StartEndColour_Swap.UseVisualStyleBackColor = False
        '
        'radBackground_Backdrop_Simple_GradientDirection_Horizontal
        '
        Me.radBackground_Backdrop_Simple_GradientDirection_Horizontal.BackColor = System.Drawing.Color.Transparent
        Me.radBackground_Backdrop_Simple_GradientDirection_Horizontal.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.radBackground_Backdrop_Simple_GradientDirection_Horizontal.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.radBackground_Backdrop_Simple_GradientDirection_Horizontal.Location = New System.Drawing.Point(28, 46)
        Me.radBackground_Backdrop_Simple_GradientDirection_Horizontal.Name = "radBackground_Backdrop_Simple_GradientDirection_Horizontal"
        Me.radBackground_Backdrop_Simple_GradientDirection_Horizontal.Size = New System.Drawing.Size(18, 20)
        Me.radBackground_Backdrop_Simple_GradientDirection_Horizontal.TabIndex = 31
        Me.radBackground_Backdrop_Simple_GradientDirection_Horizontal.TabStop = True
        Me.ToolTip.SetToolTip(Me.radBackground_Backdrop_Simple_GradientDirection_Horizontal, "Gradient direction: Horizontal")
        Me.radBackground_Backdrop_Simple_GradientDirection_Horizontal.UseVisualStyleBackColor = False
        '
        'labBackground_Backdrop_Simple_GradientProperties_EndColour
        '
        Me.labBackground_Backdrop_Simple_GradientProperties_EndColour.BorderColor = System.Drawing.SystemColors.ActiveCaption
        Me.labBackground_Backdrop_Simple_GradientProperties_EndColour.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labBackground_Backdrop_Simple_GradientProperties_EndColour.Location = New System.Drawing.Point(147, 162)
        Me.labBackground_Backdrop_Simple_GradientProperties_EndColour.Name = "labBackground_Backdrop_Simple_GradientProperties_EndColour"
        Me.labBackground_Backdrop_Simple_GradientProperties_EndColour.Size = New System.Drawing.Size(50, 23)
        Me.labBackground_Backdrop_Simple_GradientProperties_EndColour.SwatchColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.labBackground_Backdrop_Simple_GradientProperties_EndColour.SwatchDefaultColor = System.Drawing.Color.Empty
        Me.labBackground_Backdrop_Simple_GradientProperties_EndColour.SwatchPicker = True
        Me.labBackground_Backdrop_Simple_GradientProperties_EndColour.TabIndex = 45
        Me.ToolTip.SetToolTip(Me.labBackground_Backdrop_Simple_GradientProperties_EndColour, "End colour")
        '
        'sepBackground_Backdrop_Simple_GradientProperties
        '
        Me.sepBackground_Backdrop_Simple_GradientProperties.BackColor = System.Drawing.Color.Transparent
        Me.sepBackground_Backdrop_Simple_GradientProperties.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sepBackground_Backdrop_Simple_GradientProperties.ForeColor = System.Drawing.SystemColors.ControlText
        Me.sepBackground_Backdrop_Simple_GradientProperties.Location = New System.Drawing.Point(8, 131)
        Me.sepBackground_Backdrop_Simple_GradientProperties.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.sepBackground_Backdrop_Simple_GradientProperties.Name = "sepBackground_Backdrop_Simple_GradientProperties"
        Me.sepBackground_Backdrop_Simple_GradientProperties.Size = New System.Drawing.Size(665, 18)
        Me.sepBackground_Backdrop_Simple_GradientProperties.TabIndex = 30
        Me.sepBackground_Backdrop_Simple_GradientProperties.Text = "Gradient Properties"
        '
        'labBackground_Backdrop_Simple_GradientProperties_StartColour
        '
        Me.labBackground_Backdrop_Simple_GradientProperties_StartColour.BorderColor = System.Drawing.SystemColors.ActiveCaption
        Me.labBackground_Backdrop_Simple_GradientProperties_StartColour.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labBackground_Backdrop_Simple_GradientProperties_StartColour.Location = New System.Drawing.Point(91, 162)
        Me.labBackground_Backdrop_Simple_GradientProperties_StartColour.Name = "labBackground_Backdrop_Simple_GradientProperties_StartColour"
        Me.labBackground_Backdrop_Simple_GradientProperties_StartColour.Size = New System.Drawing.Size(50, 23)
        Me.labBackground_Backdrop_Simple_GradientProperties_StartColour.SwatchColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.labBackground_Backdrop_Simple_GradientProperties_StartColour.SwatchDefaultColor = System.Drawing.Color.Empty
        Me.labBackground_Backdrop_Simple_GradientProperties_StartColour.SwatchPicker = True
        Me.labBackground_Backdrop_Simple_GradientProperties_StartColour.TabIndex = 44
        Me.ToolTip.SetToolTip(Me.labBackground_Backdrop_Simple_GradientProperties_StartColour, "Start colour")
        '
        'graBackground_Backdrop_Simple_GradientDirection_Horizontal
        '
        Me.graBackground_Backdrop_Simple_GradientDirection_Horizontal.BorderHighlight = System.Drawing.SystemColors.ControlDark
        Me.graBackground_Backdrop_Simple_GradientDirection_Horizontal.BorderLowlight = System.Drawing.SystemColors.ControlLightLight
        Me.graBackground_Backdrop_Simple_GradientDirection_Horizontal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.graBackground_Backdrop_Simple_GradientDirection_Horizontal.EndColor = System.Drawing.Color.Fuchsia
        Me.graBackground_Backdrop_Simple_GradientDirection_Horizontal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.graBackground_Backdrop_Simple_GradientDirection_Horizontal.GradientDirection = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.graBackground_Backdrop_Simple_GradientDirection_Horizontal.Location = New System.Drawing.Point(52, 43)
        Me.graBackground_Backdrop_Simple_GradientDirection_Horizontal.MiddleColor = System.Drawing.SystemColors.ScrollBar
        Me.graBackground_Backdrop_Simple_GradientDirection_Horizontal.Name = "graBackground_Backdrop_Simple_GradientDirection_Horizontal"
        Me.graBackground_Backdrop_Simple_GradientDirection_Horizontal.Size = New System.Drawing.Size(113, 25)
        Me.graBackground_Backdrop_Simple_GradientDirection_Horizontal.StartColor = System.Drawing.Color.Orange
        Me.graBackground_Backdrop_Simple_GradientDirection_Horizontal.TabIndex = 32
        Me.graBackground_Backdrop_Simple_GradientDirection_Horizontal.TitleColor = System.Drawing.SystemColors.ControlText
        Me.graBackground_Backdrop_Simple_GradientDirection_Horizontal.TitleFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ToolTip.SetToolTip(Me.graBackground_Backdrop_Simple_GradientDirection_Horizontal, "Gradient direction: Horizontal")
        '
        'MetroLabel2
        '
        Me.MetroLabel2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MetroLabel2.IgnoreTextFlags = True
        Me.MetroLabel2.Location = New System.Drawing.Point(16, 165)
        Me.MetroLabel2.Name = "MetroLabel2"
        Me.MetroLabel2.Size = New System.Drawing.Size(65, 16)
        Me.MetroLabel2.TabIndex = 43
        Me.MetroLabel2.Text = "Colours"
        Me.MetroLabel2.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.MetroLabel2.ThemeColor = VellaZa.Suite.Metro.Themes.AccentedColors.Gray
        '
        'radBackground_Backdrop_Simple_GradientDirection_Vertical
        '
        Me.radBackground_Backdrop_Simple_GradientDirection_Vertical.BackColor = System.Drawing.Color.Transparent
        Me.radBackground_Backdrop_Simple_GradientDirection_Vertical.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.radBackground_Backdrop_Simple_GradientDirection_Vertical.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.radBackground_Backdrop_Simple_GradientDirection_Vertical.Location = New System.Drawing.Point(188, 46)
        Me.radBackground_Backdrop_Simple_GradientDirection_Vertical.Name = "radBackground_Backdrop_Simple_GradientDirection_Vertical"
        Me.radBackground_Backdrop_Simple_GradientDirection_Vertical.Size = New System.Drawing.Size(18, 20)
        Me.radBackground_Backdrop_Simple_GradientDirection_Vertical.TabIndex = 33
        Me.radBackground_Backdrop_Simple_GradientDirection_Vertical.TabStop = True
        Me.ToolTip.SetToolTip(Me.radBackground_Backdrop_Simple_GradientDirection_Vertical, "Gradient direction: Vertical")
        Me.radBackground_Backdrop_Simple_GradientDirection_Vertical.UseVisualStyleBackColor = False
        '
        'graBackground_Backdrop_Simple_GradientDirection_Vertical
        '
        Me.graBackground_Backdrop_Simple_GradientDirection_Vertical.BorderHighlight = System.Drawing.SystemColors.ControlDark
        Me.graBackground_Backdrop_Simple_GradientDirection_Vertical.BorderLowlight = System.Drawing.SystemColors.ControlLightLight
        Me.graBackground_Backdrop_Simple_GradientDirection_Vertical.BorderStyle = VellaZa.Suite.Controls.GradientPanel.BorderFlags.Top
        Me.graBackground_Backdrop_Simple_GradientDirection_Vertical.Cursor = System.Windows.Forms.Cursors.Hand
        Me.graBackground_Backdrop_Simple_GradientDirection_Vertical.EndColor = System.Drawing.Color.Fuchsia
        Me.graBackground_Backdrop_Simple_GradientDirection_Vertical.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.graBackground_Backdrop_Simple_GradientDirection_Vertical.Location = New System.Drawing.Point(212, 43)
        Me.graBackground_Backdrop_Simple_GradientDirection_Vertical.MiddleColor = System.Drawing.SystemColors.ScrollBar
        Me.graBackground_Backdrop_Simple_GradientDirection_Vertical.Name = "graBackground_Backdrop_Simple_GradientDirection_Vertical"
        Me.graBackground_Backdrop_Simple_GradientDirection_Vertical.Size = New System.Drawing.Size(113, 25)
        Me.graBackground_Backdrop_Simple_GradientDirection_Vertical.StartColor = System.Drawing.Color.Orange
        Me.graBackground_Backdrop_Simple_GradientDirection_Vertical.TabIndex = 34
        Me.graBackground_Backdrop_Simple_GradientDirection_Vertical.TitleColor = System.Drawing.SystemColors.ControlText
        Me.graBackground_Backdrop_Simple_GradientDirection_Vertical.TitleFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ToolTip.SetToolTip(Me.graBackground_Backdrop_Simple_GradientDirection_Vertical, "Gradient direction: Vertical")
        '
        'radBackground_Backdrop_Simple_GradientDirection_ForwardDiagonal
        '
        Me.radBackground_Backdrop_Simple_GradientDirection_ForwardDiagonal.BackColor = System.Drawing.Color.Transparent
        Me.radBackground_Backdrop_Simple_GradientDirection_ForwardDiagonal.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.radBackground_Backdrop_Simple_GradientDirection_ForwardDiagonal.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.radBackground_Backdrop_Simple_GradientDirection_ForwardDiagonal.Location = New System.Drawing.Point(341, 46)
        Me.radBackground_Backdrop_Simple_GradientDirection_ForwardDiagonal.Name = "radBackground_Backdrop_Simple_GradientDirection_ForwardDiagonal"
        Me.radBackground_Backdrop_Simple_GradientDirection_ForwardDiagonal.Size = New System.Drawing.Size(18, 20)
        Me.radBackground_Backdrop_Simple_GradientDirection_ForwardDiagonal.TabIndex = 35
        Me.radBackground_Backdrop_Simple_GradientDirection_ForwardDiagonal.TabStop = True
        Me.ToolTip.SetToolTip(Me.radBackground_Backdrop_Simple_GradientDirection_ForwardDiagonal, "Gradient direction: Forward Diagonal")
        Me.radBackground_Backdrop_Simple_GradientDirection_ForwardDiagonal.UseVisualStyleBackColor = False
        '
        'graBackground_Backdrop_Simple_GradientDirection_ForwardDiagonal
        '
        Me.graBackground_Backdrop_Simple_GradientDirection_ForwardDiagonal.BorderHighlight = System.Drawing.SystemColors.ControlDark
        Me.graBackground_Backdrop_Simple_GradientDirection_ForwardDiagonal.BorderLowlight = System.Drawing.SystemColors.ControlLightLight
        Me.graBackground_Backdrop_Simple_GradientDirection_ForwardDiagonal.BorderStyle = VellaZa.Suite.Controls.GradientPanel.BorderFlags.Bottom
        Me.graBackground_Backdrop_Simple_GradientDirection_ForwardDiagonal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.graBackground_Backdrop_Simple_GradientDirection_ForwardDiagonal.EndColor = System.Drawing.Color.Fuchsia
        Me.graBackground_Backdrop_Simple_GradientDirection_ForwardDiagonal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.graBackground_Backdrop_Simple_GradientDirection_ForwardDiagonal.GradientDirection = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.graBackground_Backdrop_Simple_GradientDirection_ForwardDiagonal.Location = New System.Drawing.Point(365, 43)
        Me.graBackground_Backdrop_Simple_GradientDirection_ForwardDiagonal.MiddleColor = System.Drawing.SystemColors.ScrollBar
        Me.graBackground_Backdrop_Simple_GradientDirection_ForwardDiagonal.Name = "graBackground_Backdrop_Simple_GradientDirection_ForwardDiagonal"
        Me.graBackground_Backdrop_Simple_GradientDirection_ForwardDiagonal.Size = New System.Drawing.Size(113, 25)
        Me.graBackground_Backdrop_Simple_GradientDirection_ForwardDiagonal.StartColor = System.Drawing.Color.Orange
        Me.graBackground_Backdrop_Simple_GradientDirection_ForwardDiagonal.TabIndex = 36
        Me.graBackground_Backdrop_Simple_GradientDirection_ForwardDiagonal.TitleColor = System.Drawing.SystemColors.ControlText
        Me.graBackground_Backdrop_Simple_GradientDirection_ForwardDiagonal.TitleFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ToolTip.SetToolTip(Me.graBackground_Backdrop_Simple_GradientDirection_ForwardDiagonal, "Gradient direction: Forward Diagonal")
        '
        'radBackground_Backdrop_Simple_GradientDirection_BackwardDiagonal
        '
        Me.radBackground_Backdrop_Simple_GradientDirection_BackwardDiagonal.BackColor = System.Drawing.Color.Transparent
        Me.radBackground_Backdrop_Simple_GradientDirection_BackwardDiagonal.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.radBackground_Backdrop_Simple_GradientDirection_BackwardDiagonal.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.radBackground_Backdrop_Simple_GradientDirection_BackwardDiagonal.Location = New System.Drawing.Point(503, 46)
        Me.radBackground_Backdrop_Simple_GradientDirection_BackwardDiagonal.Name = "radBackground_Backdrop_Simple_GradientDirection_BackwardDiagonal"
        Me.radBackground_Backdrop_Simple_GradientDirection_BackwardDiagonal.Size = New System.Drawing.Size(18, 20)
        Me.radBackground_Backdrop_Simple_GradientDirection_BackwardDiagonal.TabIndex = 37
        Me.radBackground_Backdrop_Simple_GradientDirection_BackwardDiagonal.TabStop = True
        Me.ToolTip.SetToolTip(Me.radBackground_Backdrop_Simple_GradientDirection_BackwardDiagonal, "Gradient direction: Backward Diagonal")
        Me.radBackground_Backdrop_Simple_GradientDirection_BackwardDiagonal.UseVisualStyleBackColor = False
        '
        'graBackground_Backdrop_Simple_GradientDirection_BackwardDiagonal
        '
        Me.graBackground_Backdrop_Simple_GradientDirection_BackwardDiagonal.BorderHighlight = System.Drawing.SystemColors.ControlDark
        Me.graBackground_Backdrop_Simple_GradientDirection_BackwardDiagonal.BorderLowlight = System.Drawing.SystemColors.ControlLightLight
        Me.graBackground_Backdrop_Simple_GradientDirection_BackwardDiagonal.BorderStyle = VellaZa.Suite.Controls.GradientPanel.BorderFlags.Right
        Me.graBackground_Backdrop_Simple_GradientDirection_BackwardDiagonal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.graBackground_Backdrop_Simple_GradientDirection_BackwardDiagonal.EndColor = System.Drawing.Color.Fuchsia
        Me.graBackground_Backdrop_Simple_GradientDirection_BackwardDiagonal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.graBackground_Backdrop_Simple_GradientDirection_BackwardDiagonal.GradientDirection = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal
        Me.graBackground_Backdrop_Simple_GradientDirection_BackwardDiagonal.Location = New System.Drawing.Point(527, 43)
        Me.graBackground_Backdrop_Simple_GradientDirection_BackwardDiagonal.MiddleColor = System.Drawing.SystemColors.ScrollBar
        Me.graBackground_Backdrop_Simple_GradientDirection_BackwardDiagonal.Name = "graBackground_Backdrop_Simple_GradientDirection_BackwardDiagonal"
        Me.graBackground_Backdrop_Simple_GradientDirection_BackwardDiagonal.Size = New System.Drawing.Size(113, 25)
        Me.graBackground_Backdrop_Simple_GradientDirection_BackwardDiagonal.StartColor = System.Drawing.Color.Orange
        Me.graBackground_Backdrop_Simple_GradientDirection_BackwardDiagonal.TabIndex = 38
        Me.graBackground_Backdrop_Simple_GradientDirection_BackwardDiagonal.TitleColor = System.Drawing.SystemColors.ControlText
        Me.graBackground_Backdrop_Simple_GradientDirection_BackwardDiagonal.TitleFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ToolTip.SetToolTip(Me.graBackground_Backdrop_Simple_GradientDirection_BackwardDiagonal, "Gradient direction: Backward Diagonal")
        '
        'panelBackground_Backdrop_Presets
        '
        Me.panelBackground_Backdrop_Presets.BackColor = System.Drawing.Color.White
        Me.panelBackground_Backdrop_Presets.BackgroundImagePadding = New System.Drawing.Point(40, 40)
        Me.panelBackground_Backdrop_Presets.Controls.Add(Me.GradientPanel7)
        Me.panelBackground_Backdrop_Presets.Controls.Add(Me.MetroRadioButton1)
        Me.panelBackground_Backdrop_Presets.Controls.Add(Me.GradientPanel8)
        Me.panelBackground_Backdrop_Presets.Controls.Add(Me.MetroRadioButton2)
        Me.panelBackground_Backdrop_Presets.Controls.Add(Me.GradientPanel9)
        Me.panelBackground_Backdrop_Presets.Controls.Add(Me.MetroRadioButton3)
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()

    End Sub

End Class
End Namespace
