Imports VellaZa.Update
Imports Glassix.Types
Imports VellaZa.Suite.Core
Imports VellaZa.Suite.FileSystem
Imports Glassix.Types.SettingsClasses.Session
Imports VellaZa.Suite.Metro.Forms.Controls.WindowButtons
Imports Glassix.Types.SettingsClasses
Imports VellaZa.Suite.Media

Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Main
    Inherits VellaZa.Suite.Metro.Forms.MetroForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents, so each Handles clause naming this field follows whatever control it
    ''' holds: assigning a new control moves those handlers to it, and assigning Nothing detaches
    ''' them.
    ''' </summary>
    Friend WithEvents graForeground_Highlight_Direction_Top As VellaZa.Suite.Controls.GradientPanel
    Friend WithEvents sepForeground_Highlight_Direction As VellaZa.Suite.Controls.Separator
    Friend WithEvents radForeground_Highlight_Direction_Top As VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton
    ''' <summary>
    ''' Typed as a plain Windows Forms Panel, while the _Top field beside it is a GradientPanel, so
    ''' only Panel members are reachable through this field without a cast.
    ''' </summary>
    Friend WithEvents graForeground_Highlight_Direction As System.Windows.Forms.Panel
    ''' <summary>
    ''' Being a LinkLabel, it raises LinkClicked when its link area is clicked; only handlers bound
    ''' through Handles or AddHandler respond to that.
    ''' </summary>
    Friend WithEvents lnkInformation_License_Purchase As System.Windows.Forms.LinkLabel
    Friend WithEvents labInformation_License_Notice2 As VellaZa.Suite.Metro.Forms.Controls.MetroLabel
    Friend WithEvents labInformation_License_Notice1 As VellaZa.Suite.Metro.Forms.Controls.MetroLabel
    ''' <summary>
    ''' Friend access lets any code in the assembly replace these buttons, and because they are
    ''' WithEvents, any Handles-based click handlers move to the replacement.
    ''' </summary>
    Friend WithEvents cmdProject_Layers_List_MoveDown As VellaZa.Suite.Metro.Forms.Controls.MetroButton
    Friend WithEvents cmdProject_Layers_List_MoveUp As VellaZa.Suite.Metro.Forms.Controls.MetroButton
    Friend WithEvents labInformation_About_Email As VellaZa.Suite.Metro.Forms.Controls.MetroLabel
    Friend WithEvents lnkInformation_About_Email As System.Windows.Forms.LinkLabel
    Friend WithEvents labInformation_About_Website As VellaZa.Suite.Metro.Forms.Controls.MetroLabel
    Friend WithEvents lnkInformation_About_Website As System.Windows.Forms.LinkLabel
    Friend WithEvents labInformation_About_Forum As VellaZa.Suite.Metro.Forms.Controls.MetroLabel
    Friend WithEvents lnkInformation_About_Forum As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkInformation_About_Software As System.Windows.Forms.LinkLabel
    ''' <summary>
    ''' Typed as MetroLabel rather than LinkLabel, unlike the lnk fields around it, so LinkLabel
    ''' members such as LinkClicked are not available through this field unless that type supplies
    ''' them.
    ''' </summary>
    Friend WithEvents lnkInformation_About_MyOtherSoftware As VellaZa.Suite.Metro.Forms.Controls.MetroLabel
    Friend WithEvents lnkInformation_About_VellaZa As System.Windows.Forms.LinkLabel
    Friend WithEvents labInformation_About_Documentation As VellaZa.Suite.Metro.Forms.Controls.MetroLabel
    Friend WithEvents lnkInformation_About_Documentation As System.Windows.Forms.LinkLabel
    ''' <summary>
    ''' Each project information field is a standard TextBox: reading Text gives its current
    ''' contents, and a change to Text raises TextChanged for any bound handler.
    ''' </summary>
    Friend WithEvents txtProject_Settings_Information_Author As System.Windows.Forms.TextBox
    Friend WithEvents labProject_Settings_Information_Author As VellaZa.Suite.Metro.Forms.Controls.MetroLabel
    Friend WithEvents txtProject_Settings_Information_Name As System.Windows.Forms.TextBox
    Friend WithEvents labProject_Settings_Information_Name As VellaZa.Suite.Metro.Forms.Controls.MetroLabel
    Friend WithEvents txtProject_Settings_Information_Email As System.Windows.Forms.TextBox
    Friend WithEvents txtProject_Settings_Information_Website As System.Windows.Forms.TextBox
    Friend WithEvents txtProject_Settings_Information_Description As System.Windows.Forms.TextBox
    Friend WithEvents labProject_Settings_Information_Description As VellaZa.Suite.Metro.Forms.Controls.MetroLabel
    Friend WithEvents labProject_Settings_Information_OptionalFieldsNotice As VellaZa.Suite.Metro.Forms.Controls.MetroLabel
    Friend WithEvents labProject_Settings_Information_Website As VellaZa.Suite.Metro.Forms.Controls.MetroLabel
    Friend WithEvents labProject_Settings_Information_Email As VellaZa.Suite.Metro.Forms.Controls.MetroLabel

    ''' <summary>
    ''' This field has no initialiser, so it starts as False. Being Friend, any code in the assembly
    ''' can read and change it.
    ''' </summary>
    Friend userFired As Boolean

    ''' <summary>
    ''' Private with no initialiser, so it holds the default SectionFlags value until assigned, and
    ''' only code inside Main's partial declarations can set it.
    ''' </summary>
    Private _activeSection As SectionFlags
    ''' <summary>
    ''' This field is not WithEvents, so no Handles clause can bind to it. It stays Nothing until
    ''' first assigned, so callers must check it before use.
    ''' </summary>
    Private activeLinkLabel As System.Windows.Forms.LinkLabel
    ''' <summary>
    ''' This field has no initialiser, so it holds the default value of BackgroundBackdropPanels
    ''' until first assigned.
    ''' </summary>
    Private _activePanel As BackgroundBackdropPanels

End Class
End Namespace
