Namespace Forms
Partial Class Main
    Inherits VellaZa.Suite.Metro.Forms.MetroForm

    Friend WithEvents lvwProject_Layers_List_Quality As ColumnHeader
    Friend WithEvents lvwProject_Layers_List_Filters As ColumnHeader
    Friend WithEvents imlBackground_Scanlines_List As ImageList
    Friend WithEvents lvwBackground_Backdrop_Advanced_List As VellaZa.Suite.Controls.ListView
    Friend WithEvents lvwBackground_Backdrop_Advanced_List_Position As ColumnHeader
    Friend WithEvents lvwBackground_Backdrop_Advanced_List_ColourName As ColumnHeader
    Friend WithEvents lvwBackground_Backdrop_Advanced_List_Colour As ColumnHeader
    Friend WithEvents labBackground_Backdrop_Advanced_Colour As VellaZa.Suite.Controls.SimpleLabel
    Friend WithEvents labBackground_Backdrop_Advanced_Position As VellaZa.Suite.Metro.Forms.Controls.MetroLabel
    Friend WithEvents trkBackground_Backdrop_Advanced_Position As TrackBar
    Friend WithEvents cmdBackground_Backdrop_Advanced_List_Remove As VellaZa.Suite.Metro.Forms.Controls.MetroButton
    Friend WithEvents cmdBackground_Backdrop_Advanced_List_Add As VellaZa.Suite.Metro.Forms.Controls.MetroButton
    Friend WithEvents cmdBackground_Backdrop_Advanced_List_MoveUp As VellaZa.Suite.Metro.Forms.Controls.MetroButton
    Friend WithEvents cmdBackground_Backdrop_Advanced_List_MoveDown As VellaZa.Suite.Metro.Forms.Controls.MetroButton
    Friend WithEvents labInformation_About_CheckForUpdate As LinkLabel

    Friend WithEvents tmrCheckForUpdate As Timer
    Friend WithEvents tmrRegisteredPluginVersionCheck As Timer
    Friend WithEvents lvwText_Items_List As VellaZa.Suite.Controls.ListView
    Friend WithEvents lvwText_Items_List_Text As ColumnHeader
    Friend WithEvents lvwText_Items_List_Colour As ColumnHeader
    Friend WithEvents lvwText_Items_List_Border As ColumnHeader
    Friend WithEvents cmdText_Items_List_MoveDown As VellaZa.Suite.Metro.Forms.Controls.MetroButton
    Friend WithEvents cmdText_Items_List_MoveUp As VellaZa.Suite.Metro.Forms.Controls.MetroButton
    Friend WithEvents cmdText_Items_List_Remove As VellaZa.Suite.Metro.Forms.Controls.MetroButton
    Friend WithEvents cmdText_Items_List_Add As VellaZa.Suite.Metro.Forms.Controls.MetroButton
    Friend WithEvents cmdText_Items_Properties_Basic_ColourEditor As VellaZa.Suite.Metro.Forms.Controls.MetroButton
    Friend WithEvents labText_Items_Properties_Basic_Text As VellaZa.Suite.Metro.Forms.Controls.MetroLabel
    Friend WithEvents panelText_Items_Properties As Panel
    Friend WithEvents radText_Items_Properties_Position_Custom As VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton
    Friend WithEvents radText_Items_Properties_Position_BottomRight As VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton
    Friend WithEvents radText_Items_Properties_Position_BottomCentre As VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton
    Friend WithEvents radText_Items_Properties_Position_BottomLeft As VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton
    Friend WithEvents radText_Items_Properties_Position_MiddleRight As VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton
    Friend WithEvents radText_Items_Properties_Position_MiddleCentre As VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton
    Friend WithEvents radText_Items_Properties_Position_MiddleLeft As VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton
    Friend WithEvents radText_Items_Properties_Position_TopRight As VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton
End Class
End Namespace
