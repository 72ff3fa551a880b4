Namespace Forms
Partial Class Main
    Inherits VellaZa.Suite.Metro.Forms.MetroForm

    Friend WithEvents radForeground_Border_Styles_Single3D As VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton
    Friend WithEvents graForeground_Border_Styles_SingleDash As VellaZa.Suite.Controls.GradientPanel
    Friend WithEvents radForeground_Border_Styles_SingleDash As VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton
    Friend WithEvents graForeground_Border_Styles_SingleDotted As VellaZa.Suite.Controls.GradientPanel
    Friend WithEvents radForeground_Border_Styles_SingleDotted As VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton
    Friend WithEvents graForeground_Border_Styles_SingleSolid As VellaZa.Suite.Controls.GradientPanel
    Friend WithEvents radForeground_Border_Styles_SingleSolid As VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton
    Friend WithEvents labForeground_Highlight_Properties_SwapStartEndColours As VellaZa.Suite.Metro.Forms.Controls.MetroButton
    Friend WithEvents labForeground_Highlight_Properties_EndColour As VellaZa.Suite.Controls.SimpleLabel
    Friend WithEvents labForeground_Highlight_Properties_StartColour As VellaZa.Suite.Controls.SimpleLabel
    Friend WithEvents labForeground_Highlight_Properties_StartEndColours As VellaZa.Suite.Metro.Forms.Controls.MetroLabel
    Friend WithEvents graForeground_Highlight_Styles_05 As VellaZa.Suite.Controls.GradientPanel
    Friend WithEvents radForeground_Highlight_Styles_05 As VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton
    Friend WithEvents graForeground_Highlight_Styles_06 As VellaZa.Suite.Controls.GradientPanel
    Friend WithEvents radForeground_Highlight_Styles_06 As VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton
    Friend WithEvents graForeground_Highlight_Styles_04 As VellaZa.Suite.Controls.GradientPanel
    Friend WithEvents radForeground_Highlight_Styles_04 As VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton
    Friend WithEvents graForeground_Highlight_Styles_03 As VellaZa.Suite.Controls.GradientPanel
    Friend WithEvents radForeground_Highlight_Styles_03 As VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton
    Friend WithEvents graForeground_Highlight_Styles_02 As VellaZa.Suite.Controls.GradientPanel
    Friend WithEvents radForeground_Highlight_Styles_02 As VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton
    Friend WithEvents graForeground_Highlight_Styles_01 As VellaZa.Suite.Controls.GradientPanel
    Friend WithEvents sepForeground_Highlight_Properties As VellaZa.Suite.Controls.Separator
    Friend WithEvents sepForeground_Highlight_Styles As VellaZa.Suite.Controls.Separator
    Friend WithEvents radForeground_Highlight_Styles_01 As VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton
    Friend WithEvents cboForeground_Highlight_Properties_GradientDirection As VellaZa.Suite.Controls.ComboBoxEx
    Friend WithEvents labForeground_Highlight_Properties_GradientDirection As VellaZa.Suite.Metro.Forms.Controls.MetroLabel
    Friend WithEvents labForeground_Highlight_Properties_EndAlpha As VellaZa.Suite.Metro.Forms.Controls.MetroLabel
    Friend WithEvents labForeground_Highlight_Properties_StartAlpha As VellaZa.Suite.Metro.Forms.Controls.MetroLabel
    Friend WithEvents labForeground_Highlight_Properties_Position As VellaZa.Suite.Metro.Forms.Controls.MetroLabel
    Friend WithEvents trkForeground_Highlight_Properties_EndAlpha As TrackBar
    Friend WithEvents trkForeground_Highlight_Properties_StartAlpha As TrackBar
    Friend WithEvents numForeground_Highlight_Properties_Position As NumericUpDown
    Friend WithEvents picForeground_Highlight_Properties_StartEndAlpha_Lock As PictureBox
End Class
End Namespace
