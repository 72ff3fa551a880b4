Namespace Forms
Partial Class Main
    Inherits VellaZa.Suite.Metro.Forms.MetroForm

    Friend WithEvents lvwBackground_Scanlines_List As VellaZa.Suite.Controls.ListView
    Friend WithEvents lvwBackground_Scanlines_List_Name As System.Windows.Forms.ColumnHeader
    Friend WithEvents labInformation_About_Cpu As VellaZa.Suite.Metro.Forms.Controls.MetroLabel
    Friend WithEvents sepProject_Settings_Information As VellaZa.Suite.Controls.Separator
    Friend WithEvents panelBackground_Backdrop_Simple As VellaZa.Suite.Metro.Forms.Controls.MetroPanel
    Friend WithEvents sepBackground_Backdrop_Simple_GradientDirection As VellaZa.Suite.Controls.Separator
    Friend WithEvents labBackground_Backdrop_Simple_GradientProperties_StartEndColour_Swap As VellaZa.Suite.Metro.Forms.Controls.MetroButton
    Friend WithEvents radBackground_Backdrop_Simple_GradientDirection_Horizontal As VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton
    Friend WithEvents labBackground_Backdrop_Simple_GradientProperties_EndColour As VellaZa.Suite.Controls.SimpleLabel
    Friend WithEvents sepBackground_Backdrop_Simple_GradientProperties As VellaZa.Suite.Controls.Separator
    Friend WithEvents labBackground_Backdrop_Simple_GradientProperties_StartColour As VellaZa.Suite.Controls.SimpleLabel
    Friend WithEvents graBackground_Backdrop_Simple_GradientDirection_Horizontal As VellaZa.Suite.Controls.GradientPanel
    Friend WithEvents MetroLabel2 As VellaZa.Suite.Metro.Forms.Controls.MetroLabel
    Friend WithEvents radBackground_Backdrop_Simple_GradientDirection_Vertical As VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton
    Friend WithEvents graBackground_Backdrop_Simple_GradientDirection_Vertical As VellaZa.Suite.Controls.GradientPanel
    Friend WithEvents radBackground_Backdrop_Simple_GradientDirection_ForwardDiagonal As VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton
    Friend WithEvents graBackground_Backdrop_Simple_GradientDirection_ForwardDiagonal As VellaZa.Suite.Controls.GradientPanel
    Friend WithEvents radBackground_Backdrop_Simple_GradientDirection_BackwardDiagonal As VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton
    Friend WithEvents graBackground_Backdrop_Simple_GradientDirection_BackwardDiagonal As VellaZa.Suite.Controls.GradientPanel
    Friend WithEvents panelBackground_Backdrop_Menu As VellaZa.Suite.Controls.GradientPanel
    Friend WithEvents lnkBackground_Backdrop_Menu_Controls As LinkLabel
    Friend WithEvents lnkBackground_Backdrop_Menu_Advanced As LinkLabel
    Friend WithEvents lnkBackground_Backdrop_Menu_Simple As LinkLabel
    Friend WithEvents panelBackground_Backdrop_Advanced As VellaZa.Suite.Metro.Forms.Controls.MetroPanel
    Friend WithEvents panelBackground_Backdrop_Presets As VellaZa.Suite.Metro.Forms.Controls.MetroPanel
    Friend WithEvents Separator5 As VellaZa.Suite.Controls.Separator
    Friend WithEvents ctxMenu As ContextMenuStrip
    Friend WithEvents ctxMenu_LoadProject As ToolStripMenuItem
    Friend WithEvents ctxMenu_SaveProject As ToolStripMenuItem
    Friend WithEvents dlgOpen As OpenFileDialog
    Friend WithEvents dlgSave As SaveFileDialog
    Friend WithEvents ctxMenu_Separator1 As ToolStripSeparator
    Friend WithEvents ctxMenu_SaveProjectAs As ToolStripMenuItem
    Friend WithEvents GradientPanel7 As VellaZa.Suite.Controls.GradientPanel
    Friend WithEvents MetroRadioButton1 As VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton
    Friend WithEvents GradientPanel8 As VellaZa.Suite.Controls.GradientPanel
    Friend WithEvents MetroRadioButton2 As VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton
    Friend WithEvents GradientPanel9 As VellaZa.Suite.Controls.GradientPanel
    Friend WithEvents MetroRadioButton3 As VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton
    Friend WithEvents GradientPanel10 As VellaZa.Suite.Controls.GradientPanel
    Friend WithEvents MetroRadioButton4 As VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents labBackground_Backdrop_Simple_GradientProperties_StartEndColour_Randomise As VellaZa.Suite.Metro.Forms.Controls.MetroButton
    Friend WithEvents MetroLabel4 As VellaZa.Suite.Metro.Forms.Controls.MetroLabel
End Class
End Namespace
