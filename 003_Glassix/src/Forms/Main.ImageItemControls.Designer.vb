Namespace Forms
Partial Class Main
    Inherits VellaZa.Suite.Metro.Forms.MetroForm

    Friend WithEvents radText_Items_Properties_Position_TopCentre As VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton
    Friend WithEvents radText_Items_Properties_Position_TopLeft As VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton
    Friend WithEvents Separator1 As VellaZa.Suite.Controls.Separator
    Friend WithEvents Separator2 As VellaZa.Suite.Controls.Separator
    Friend WithEvents rtbText_Items_Properties_Basic_Text As RichTextBox
    Friend WithEvents numText_Items_Properties_Position_Custom_Y As NumericUpDown
    Friend WithEvents numText_Items_Properties_Position_Custom_X As NumericUpDown
    Friend WithEvents lvwImages_Items_List As VellaZa.Suite.Controls.ListView
    Friend WithEvents lvwImages_Items_List_Image As ColumnHeader
    Friend WithEvents lvwImages_Items_List_Position As ColumnHeader
    Friend WithEvents lvwImages_Items_List_Size As ColumnHeader
    Friend WithEvents labImages_Items_Rotation As VellaZa.Suite.Metro.Forms.Controls.MetroLabel
    Friend WithEvents labImages_Items_Width As VellaZa.Suite.Metro.Forms.Controls.MetroLabel
    Friend WithEvents labImages_Items_PositionX As VellaZa.Suite.Metro.Forms.Controls.MetroLabel
    Friend WithEvents cmdImages_Items_List_MoveDown As VellaZa.Suite.Metro.Forms.Controls.MetroButton
    Friend WithEvents cmdImages_Items_List_MoveUp As VellaZa.Suite.Metro.Forms.Controls.MetroButton
    Friend WithEvents cmdImages_Items_List_Remove As VellaZa.Suite.Metro.Forms.Controls.MetroButton
    Friend WithEvents cmdImages_Items_List_Add As VellaZa.Suite.Metro.Forms.Controls.MetroButton
    Friend WithEvents numImages_Items_Rotation As NumericUpDown
    Friend WithEvents numImages_Items_Width As NumericUpDown
    Friend WithEvents numImages_Items_PositionX As NumericUpDown
    Friend WithEvents trkImages_Items_Rotation As TrackBar
    Friend WithEvents trkImages_Items_Width As TrackBar
    Friend WithEvents trkImages_Items_PositionX As TrackBar
    Friend WithEvents trkImages_Items_Opacity As TrackBar
    Friend WithEvents trkImages_Items_Height As TrackBar
    Friend WithEvents numImages_Items_PositionY As NumericUpDown
    Friend WithEvents trkImages_Items_PositionY As TrackBar
    Friend WithEvents numImages_Items_Opacity As NumericUpDown
    Friend WithEvents numImages_Items_Height As NumericUpDown
    Friend WithEvents labImages_Items_Opacity As VellaZa.Suite.Metro.Forms.Controls.MetroLabel
    Friend WithEvents labImages_Items_Height As VellaZa.Suite.Metro.Forms.Controls.MetroLabel
    Friend WithEvents labImages_Items_PositionY As VellaZa.Suite.Metro.Forms.Controls.MetroLabel
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents labInformation_License_Description As VellaZa.Suite.Metro.Forms.Controls.MetroLabel
    Friend WithEvents graForeground_Highlight_Direction_Right As VellaZa.Suite.Controls.GradientPanel
    Friend WithEvents radForeground_Highlight_Direction_Right As VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton
    Friend WithEvents graForeground_Highlight_Direction_Left As VellaZa.Suite.Controls.GradientPanel
    Friend WithEvents radForeground_Highlight_Direction_Left As VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton
    Friend WithEvents graForeground_Highlight_Direction_Bottom As VellaZa.Suite.Controls.GradientPanel
    Friend WithEvents radForeground_Highlight_Direction_Bottom As VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton
End Class
End Namespace
