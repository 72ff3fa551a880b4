Namespace Forms
Partial Class Main
    Inherits VellaZa.Suite.Metro.Forms.MetroForm

    Friend WithEvents lvwSections As VellaZa.Suite.Controls.ListView
    Friend WithEvents lvwSections_Section As ColumnHeader
    Friend WithEvents imlImages As ImageList
    Friend WithEvents panelInformation_License As VellaZa.Suite.Metro.Forms.Controls.MetroPanel
    Friend WithEvents panelInformation_About As VellaZa.Suite.Metro.Forms.Controls.MetroPanel
    Friend WithEvents labAbout_Title As VellaZa.Suite.Metro.Forms.Controls.MetroHeader
    Friend WithEvents picInformation_About_Logo As PictureBox
    Friend WithEvents labInformation_About_Version As VellaZa.Suite.Metro.Forms.Controls.MetroLabel
    Friend WithEvents labInformation_About_ReleaseDate As VellaZa.Suite.Metro.Forms.Controls.MetroLabel
    Friend WithEvents labInformation_License_Edition As VellaZa.Suite.Metro.Forms.Controls.MetroLabel
    Friend WithEvents MetroLabel1 As VellaZa.Suite.Metro.Forms.Controls.MetroLabel
    Friend WithEvents panelProject_Settings As VellaZa.Suite.Metro.Forms.Controls.MetroPanel
    Friend WithEvents panelProject_Layers As VellaZa.Suite.Metro.Forms.Controls.MetroPanel
    Friend WithEvents panelBackground_Backdrop As VellaZa.Suite.Metro.Forms.Controls.MetroPanel
    Friend WithEvents panelBackground_Scanlines As VellaZa.Suite.Metro.Forms.Controls.MetroPanel
    Friend WithEvents panelForeground_Highlight As VellaZa.Suite.Metro.Forms.Controls.MetroPanel
    Friend WithEvents panelForeground_Border As VellaZa.Suite.Metro.Forms.Controls.MetroPanel
    Friend WithEvents panelText_Items As VellaZa.Suite.Metro.Forms.Controls.MetroPanel
    Friend WithEvents panelImages_Items As VellaZa.Suite.Metro.Forms.Controls.MetroPanel
    Friend WithEvents numProject_Settings_Height As NumericUpDown
    Friend WithEvents numProject_Settings_Width As NumericUpDown
    Friend WithEvents labProject_Settings_Height As VellaZa.Suite.Metro.Forms.Controls.MetroLabel
    Friend WithEvents labProject_Settings_Width As VellaZa.Suite.Metro.Forms.Controls.MetroLabel
    Friend WithEvents sepProject_Settings_Dimensions As VellaZa.Suite.Controls.Separator
    Friend WithEvents cmdProject_Settings_Presets As VellaZa.Suite.Metro.Forms.Controls.MetroButton
    Friend WithEvents ctxProject_Settings_Presets As ContextMenuStrip
    Friend WithEvents lvwProject_Layers_List As VellaZa.Suite.Controls.ListView
    Friend WithEvents lvwProject_Layers_List_Layer As ColumnHeader
    Friend WithEvents lvwProject_Layers_List_Opacity As ColumnHeader
    Friend WithEvents cboProject_Layers_Quality As VellaZa.Suite.Controls.ComboBoxEx
    Friend WithEvents trkProject_Layers_Opacity As TrackBar
    Friend WithEvents labProject_Layers_Quality As VellaZa.Suite.Metro.Forms.Controls.MetroLabel
    Friend WithEvents labProject_Layers_Opacity As VellaZa.Suite.Metro.Forms.Controls.MetroLabel
    Friend WithEvents chkProject_Layers_FiltersAndEffects_Blur As VellaZa.Suite.Metro.Forms.Controls.MetroCheckBox
    Friend WithEvents chkProject_Layers_FiltersAndEffects_Greyscale As VellaZa.Suite.Metro.Forms.Controls.MetroCheckBox
    Friend WithEvents sepProject_Layers_FiltersAndEffects As VellaZa.Suite.Controls.Separator
    Friend WithEvents radForeground_Border_Styles_None As VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton
    Friend WithEvents sepForeground_Border_Properties As VellaZa.Suite.Controls.Separator
    Friend WithEvents sepForeground_Border_Styles As VellaZa.Suite.Controls.Separator
    Friend WithEvents graForeground_Border_Styles_None As VellaZa.Suite.Controls.GradientPanel
    Friend WithEvents cmdForeground_Border_Properties_Swap_StartEndColours As VellaZa.Suite.Metro.Forms.Controls.MetroButton
    Friend WithEvents labForeground_Border_Properties_EndColour As VellaZa.Suite.Controls.SimpleLabel
    Friend WithEvents labForeground_Border_Properties_StartColour As VellaZa.Suite.Controls.SimpleLabel
    Friend WithEvents MetroLabel3 As VellaZa.Suite.Metro.Forms.Controls.MetroLabel
    Friend WithEvents graForeground_Border_Styles_DoubleSolid As VellaZa.Suite.Controls.GradientPanel
    Friend WithEvents radForeground_Border_Styles_DoubleSolid As VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton
    Friend WithEvents graForeground_Border_Styles_Single3D As VellaZa.Suite.Controls.GradientPanel
End Class
End Namespace
