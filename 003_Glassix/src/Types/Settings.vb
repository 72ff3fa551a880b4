' Defines the application settings object and its four sections. The top-level Settings class
' creates each section with an initializer. Startup stores the update-check switch, Advanced
' stores when updates were last checked and how often to check, and Session remembers the last
' section and backdrop panel the user selected. Gui has no members. The XmlType attributes give
' every class a fixed type name for XML serialization.
Imports System.ComponentModel

Namespace Types

	Namespace SettingsClasses

		<Xml.Serialization.XmlType("Types.SettingsClasses.Startup")>
		Public Class Startup

			''' <summary>
			''' Gets or sets a value indicating whether to check for update on startup.
			''' </summary>
			<Category("")>
			<Description("")>
			<Browsable(True)>
			<DefaultValue(True)>
			Public Property CheckForUpdate As Boolean = True

		End Class

		<Xml.Serialization.XmlType("Types.SettingsClasses.Gui")>
		Public Class Gui
		End Class

		<Xml.Serialization.XmlType("Types.SettingsClasses.Advanced")>
		Public Class Advanced

			''' <summary>
			''' Gets or sets the date and time of the last update check.
			''' </summary>
			<Category("Startup")>
			<Description("The date and time of the last update check.")>
			<Browsable(True)>
			<DefaultValue(GetType(Date?), Nothing)>
			Public Property LastCheckedForUpdate As Date?

			''' <summary>
			''' Days between startup update checks; the setter keeps it at 1 or more.
			''' </summary>
			Private _checkForUpdateFrequency As Integer = 7
			''' <summary>
			''' Gets or sets the number of days between startup update checks.
			''' Default: 7
			''' </summary>
			<Category("Startup")>
			<Description("The number of days between startup update checks. Default: 7")>
			<Browsable(True)>
			<DefaultValue(7)>
			Public Property CheckForUpdateFrequency As Integer
				Get
					Return _checkForUpdateFrequency
				End Get
				Set(ByVal value As Integer)
					' Values of zero or below are raised to 1, so 0 and -3 both store 1.
					If value <= 0 Then value = 1
					_checkForUpdateFrequency = value
				End Set
			End Property

		End Class

		<Xml.Serialization.XmlType("Types.SettingsClasses.Session")>
		Public Class Session

			''' <summary>
			''' No values are given, so the members number 0 through 9 in declaration order. Despite
			''' the name, they are not distinct bits, so they can only hold one section at a time.
			''' </summary>
			<EditorBrowsable(EditorBrowsableState.Advanced)>
			Public Enum SectionFlags As Integer

				Information_License

				Information_About

				Project_Settings

				Project_Layers

				Background_Backdrop

				Background_Scanlines

				Foreground_Highlight

				Foreground_Border

				Text_Items

				Images_Items

			End Enum

			<EditorBrowsable(EditorBrowsableState.Advanced)>
			Public Enum BackgroundBackdropPanels As Integer
				Simple
				Advanced
				Controls
			End Enum

			''' <summary>
			''' Falls back to Information_License when no session value has been stored.
			''' </summary>
			Private _lastSelected_Section As SectionFlags = SectionFlags.Information_License
			<[Category]("")>
			<[Description]("")>
			<[Browsable](True)>
			<DefaultValue(GetType(SectionFlags), "Information_License")>
			Public Property LastSelected_Section As SectionFlags
				Get
					Return _lastSelected_Section
				End Get
				Set(ByVal value As SectionFlags)
					_lastSelected_Section = value
				End Set
			End Property

			Private _lastSelected_BackgroundBackdrop_Panel As BackgroundBackdropPanels = BackgroundBackdropPanels.Simple
			<[Category]("")>
			<[Description]("")>
			<[Browsable](True)>
			<DefaultValue(GetType(BackgroundBackdropPanels), "Simple")>
			Public Property LastSelected_BackgroundBackdrop_Panel As BackgroundBackdropPanels
				Get
					Return _lastSelected_BackgroundBackdrop_Panel
				End Get
				Set(ByVal value As BackgroundBackdropPanels)
					_lastSelected_BackgroundBackdrop_Panel = value
				End Set
			End Property

			''' <summary>
			''' Members number 0 through 5 in order, one per group heading.
			''' </summary>
			<EditorBrowsable(EditorBrowsableState.Advanced)>
			Public Enum SectionHeaderFlags As Integer

				Information
				Project
				Background
				Foreground
				Text
				Images
			End Enum
		End Class

	End Namespace

	<Xml.Serialization.XmlType("Types.Settings")>
	Public Class Settings

		''' <summary>
		''' Every section is created by its initializer, so it is never Nothing after construction
		''' unless a caller assigns Nothing.
		''' </summary>
		Public Property Startup() As SettingsClasses.Startup = New SettingsClasses.Startup()

		Public Property Gui As New SettingsClasses.Gui

		Public Property Advanced As New SettingsClasses.Advanced

		Public Property Session As New SettingsClasses.Session

	End Class

End Namespace
