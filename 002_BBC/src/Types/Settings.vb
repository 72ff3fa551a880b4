' Defines the serialisable settings tree that Startup loads through App.Initialize. The root type
' groups six sections, and each section is created by a property initialiser, so none of them is
' Nothing on a new instance. ColoursSettings holds the window, list and summary colours. For each
' Color property it pairs a ShouldSerialize method that compares against the initial value, so an
' unchanged colour can be omitted when the settings are saved or shown in a designer.
#Region " Imports "

Imports System.Drawing
Imports System.Drawing.Drawing2D

#End Region

Namespace Types



''' <summary>
''' Fixes the XML type name as "Types.Settings", so the serialised name does not depend on the
''' surrounding root namespace.
''' </summary>
<Xml.Serialization.XmlType("Types.Settings")>
Public Class Settings

   ''' <summary>
   ''' Each instance gets its own section objects, so a deserialised file that lacks a section still
   ''' leaves the default section in place.
   ''' </summary>
   Public Property Colours() As New SettingsClasses.ColoursSettings

   Public Property Feeds() As New SettingsClasses.FeedsSettings

   Public Property Filters() As New SettingsClasses.FiltersSettings

   Public Property Gui() As New SettingsClasses.GuiSettings

   Public Property Notifications() As New SettingsClasses.NotificationsSettings

   Public Property Startup As New SettingsClasses.StartupSettings

End Class

End Namespace


Namespace Types.SettingsClasses


Public Class ColoursSettings

   <ComponentModel.Category("")>
   <ComponentModel.DefaultValue("")>
   <ComponentModel.Description("")>
   <ComponentModel.Browsable(True)>
   Public Property WindowHeader() As String = ""

   ''' <summary>
   ''' The string "Horizontal" is converted to the enum through its TypeConverter, which yields the
   ''' same value as the initialiser, so designers treat Horizontal as the reset value.
   ''' </summary>
   <ComponentModel.Category("")>
   <ComponentModel.DefaultValue(GetType(LinearGradientMode), "Horizontal")>
   <ComponentModel.Description("")>
   <ComponentModel.Browsable(True)>
   Public Property WindowGradientDirection() As LinearGradientMode = LinearGradientMode.Horizontal

   ''' <summary>
   ''' A SystemColors value cannot be written as a constant attribute argument, so there is no
   ''' DefaultValue here; the companion ShouldSerialize method supplies the default comparison
   ''' instead.
   ''' </summary>
   <ComponentModel.Category("")>
   <ComponentModel.Description("")>
   <ComponentModel.Browsable(True)>
   Public Property WindowLeftGradient() As Color = SystemColors.Window

   ''' <summary>
   ''' Browsable(False) and EditorBrowsable(Never) hide this helper from property grids and
   ''' IntelliSense. Its name follows the ShouldSerializeX pattern that ComponentModel and
   ''' XmlSerializer look for.
   ''' </summary>
   <ComponentModel.Browsable(False)>
   <ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never)>
   Public Function ShouldSerializeWindowLeftGradient() As Boolean
      ' Comparing by ToArgb ignores whether a colour is named. For example, Color.FromArgb holding
      ' the Window ARGB value is not Equal to SystemColors.Window, but its ToArgb matches, so it
      ' still counts as the default.
      Return Not _WindowLeftGradient.ToArgb().Equals(SystemColors.Window.ToArgb())
   End Function

   <ComponentModel.Category("")>
   <ComponentModel.Description("")>
   <ComponentModel.Browsable(True)>
   Public Property WindowRightGradient() As Color = SystemColors.Control

   <ComponentModel.Browsable(False)>
   <ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never)>
   Public Function ShouldSerializeWindowRightGradient() As Boolean
      ' Like the left gradient, but the default is SystemColors.Control, which is resolved from
      ' the current system theme each time this runs.
      Return Not _WindowRightGradient.ToArgb().Equals(SystemColors.Control.ToArgb())
   End Function

   <ComponentModel.Category("")>
   <ComponentModel.Description("")>
   <ComponentModel.Browsable(True)>
   Public Property ListBackColour() As Color = SystemColors.Window

   <ComponentModel.Browsable(False)>
   <ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never)>
   Public Function ShouldSerializeListBackColour() As Boolean
      ' Matches the initialiser, so an unchanged list background is not written out.
      Return Not _ListBackColour.ToArgb().Equals(SystemColors.Window.ToArgb())
   End Function

   <ComponentModel.Category("")>
   <ComponentModel.Description("")>
   <ComponentModel.Browsable(True)>
   Public Property ListUnreadArticleColour() As Color = SystemColors.WindowText

   <ComponentModel.Browsable(False)>
   <ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never)>
   Public Function ShouldSerializeListUnreadArticleColour() As Boolean
      ' Compares against the current WindowText system colour by ARGB value.
      Return Not _ListUnreadArticleColour.ToArgb().Equals(SystemColors.WindowText.ToArgb())
   End Function

   <ComponentModel.Category("")>
   <ComponentModel.Description("")>
   <ComponentModel.Browsable(True)>
   Public Property ListReadArticleColour() As Color = SystemColors.ControlDark

   <ComponentModel.Browsable(False)>
   <ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never)>
   Public Function ShouldSerializeListReadArticleColour() As Boolean
      ' Compares against ControlDark, the initial colour for articles already read.
      Return Not _ListReadArticleColour.ToArgb().Equals(SystemColors.ControlDark.ToArgb())
   End Function

   ''' <summary>
   ''' "White" is converted by Color's TypeConverter from its name; the ShouldSerialize method below
   ''' also checks for the same colour.
   ''' </summary>
   <ComponentModel.Category("")>
   <ComponentModel.DefaultValue(GetType(Color), "White")>
   <ComponentModel.Description("")>
   <ComponentModel.Browsable(True)>
   Public Property SummaryStartColour() As Color = Color.White

   <ComponentModel.Browsable(False)>
   <ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never)>
   Public Function ShouldSerializeSummaryStartColour() As Boolean
      ' Color.FromArgb(255, 255, 255, 255) has the same ToArgb value as Color.White, so it is
      ' treated as unchanged even though Equals would return False.
      Return Not _SummaryStartColour.ToArgb().Equals(Color.White.ToArgb())
   End Function

   <ComponentModel.Category("")>
   <ComponentModel.DefaultValue(GetType(Color), "Gainsboro")>
   <ComponentModel.Description("")>
   <ComponentModel.Browsable(True)>
   Public Property SummaryEndColour() As Color = Color.Gainsboro

   <ComponentModel.Browsable(False)>
   <ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never)>
   Public Function ShouldSerializeSummaryEndColour() As Boolean
      ' Follows the same ARGB comparison, here against Gainsboro, the summary's end colour.
      Return Not _SummaryEndColour.ToArgb().Equals(Color.Gainsboro.ToArgb())
   End Function

End Class

End Namespace
