Imports System.ComponentModel

Namespace Types

	''' <summary>
	''' A named canvas size that belongs to a group.
	''' </summary>
	<Xml.Serialization.XmlType("Types.Preset")>
	Public Class Preset

		Private _name As String = ""
		Private _group As String = ""

		''' <summary>
		''' Gets or sets a string that identifies the preset.
		''' </summary>
		<Category("")>
		<Description("")>
		<Browsable(True)>
		<DefaultValue("")>
		Public Property Name() As String
			Get
				Return _name
			End Get
			Set(ByVal Value As String)
				_name = Value
			End Set
		End Property

		''' <summary>
		''' Gets or sets the group the preset belongs to.
		''' </summary>
		<Category("")>
		<Description("")>
		<Browsable(True)>
		<DefaultValue("")>
		Public Property [Group]() As String
			Get
				Return _group
			End Get
			Set(ByVal Value As String)
				_group = Value
			End Set
		End Property

		Private _size As Size
		''' <summary>
		''' Gets or sets the size of the preset.
		''' </summary>
		<Category("")>
		<Description("")>
		<Browsable(True)>
		Public Property Size() As Size
			Get
				Return _size
			End Get
			Set(ByVal Value As Size)
				_size = Value
			End Set
		End Property
		''' <summary>
		''' Gets or sets a value indicating whether the preset is selectable.
		''' </summary>
		<Category("")>
		<Description("")>
		<Browsable(True)>
		<DefaultValue(True)>
		Public Property IsEnabled() As Boolean = True

#Region "  Constructors  "
		Public Sub New(ByVal group As String, ByVal name As String, ByVal width As Integer, ByVal height As Integer)
			_name = name
			_group = group
			_size = New Size(width, height)
		End Sub

		''' <summary>
		''' Leaves the name empty, so ToString falls back to the type name.
		''' </summary>
		Public Sub New(ByVal group As String, ByVal width As Integer, ByVal height As Integer)
			_group = group
			_size = New Size(width, height)
		End Sub
#End Region

		Public Sub New()
		End Sub

		Public Overrides Function ToString() As String
			' A Nothing name compares as not greater, so the fallback is used. A result looks like
			' "350x19 (Small)".
			If _name?.Length > 0 Then
				Return $"{_size.Width}x{_size.Height} ({_name})"
			Else
				Return MyBase.ToString()
			End If
		End Function

	End Class

End Namespace
