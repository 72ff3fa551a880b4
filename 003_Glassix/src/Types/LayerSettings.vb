' Holds per-layer display settings that Document.Draw reads: quality, opacity, greyscale, blur and
' visibility. The setters for those five mark the parent layer modified and call its LayerChanged
' with a matching category, while BlurEdgesOnly and BlurSize only store their value. _parent must
' be linked before any notifying setter runs; the parameterless constructor leaves it unset, and
' the document's setup assigns it.
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports Glassix.Types.Layers
Imports Newtonsoft.Json
Imports VellaZa.Suite.Core
Imports VellaZa.Suite.Core.ExtensionMethodsStringEmpty

Namespace Types

	''' <summary>
	''' Represents settings for GUI efects.
	''' </summary>
	<XmlType("Types.LayerSettings")>
	Public Class LayerSettings

		''' <summary>
		''' Flags, so kinds can be combined: Color Or Border gives 3, while Unknown (0) carries no
		''' specific kind.
		''' </summary>
		<EditorBrowsable(EditorBrowsableState.Advanced)>
		<Flags>
		Public Enum PropertyChangedTypes As Integer
			Unknown = 0
			Color = 1
			Border = 2
		End Enum

		''' <summary>
		''' Initialises a new instance of Glassix.Types.LayerSettings with a specific parent.
		''' </summary>
		Public Sub New(parent As BaseLayer)
			_parent = parent
		End Sub

		''' <summary>
		''' Initialises a new instance of Glassix.Types.LayerSettings.
		''' </summary>
		Public Sub New()

		End Sub

		''' <summary>
		''' Left Nothing by the parameterless constructor and excluded from serialization; the
		''' setters below dereference it.
		''' </summary>
		Protected Friend _parent As BaseLayer
		<JsonIgnore>
		<XmlIgnoreAttribute>
		Friend ReadOnly Property Parent As BaseLayer
			Get
				Return _parent
			End Get
		End Property

		''' <summary>
		''' High maps to bicubic interpolation and high-quality smoothing in Draw.
		''' </summary>
		Private _quality As Document.Qualities = Document.Qualities.High
		<Category("")>
		<Description("")>
		<Browsable(True)>
		<DefaultValue(GetType(Document.Qualities), "High")>
		Public Property Quality As Document.Qualities
			Get
				Return _quality
			End Get
			Set(value As Document.Qualities)
				_quality = value
				_parent.IsModified = True
				_parent.LayerChanged(BaseLayer.LayerChangedEvents.Quality)
			End Set
		End Property

		Private _opacity As Single = 1.0F
		<Category("")>
		<Description("")>
		<Browsable(True)>
		<DefaultValue(1F)>
		Public Property Opacity As Single
			Get
				Return _opacity
			End Get
			Set(value As Single)
				' Values are clamped into the range 0 to 1, so 1.5 becomes 1 and -0.2 becomes 0.
				' Draw skips a layer at 0 and only fades it below 1.
				If value < 0F Then value = 0F
				If value > 1F Then value = 1F
				_opacity = value

				_parent.IsModified = True
				_parent.LayerChanged(BaseLayer.LayerChangedEvents.Opacity)
			End Set
		End Property

		Private _greyscaleEnabled As Boolean
		<Category("")>
		<Description("")>
		<Browsable(True)>
		<DefaultValue(False)>
		Public Property GreyscaleEnabled As Boolean
			Get
				Return _greyscaleEnabled
			End Get
			Set(value As Boolean)
				_greyscaleEnabled = value

				_parent.IsModified = True
				_parent.LayerChanged(BaseLayer.LayerChangedEvents.Filters)
			End Set
		End Property

		Private _blurredEnabled As Boolean
		<Category("")>
		<Description("")>
		<Browsable(True)>
		<DefaultValue(False)>
		Public Property BlurEnabled As Boolean
			Get
				Return _blurredEnabled
			End Get
			Set(value As Boolean)
				_blurredEnabled = value

				_parent.IsModified = True
				_parent.LayerChanged(BaseLayer.LayerChangedEvents.Filters)
			End Set
		End Property

		Private _blurEdgesOnly As Boolean
		<Category("")>
		<Description("")>
		<Browsable(True)>
		<DefaultValue(False)>
		Public Property BlurEdgesOnly As Boolean
			Get
				Return _blurEdgesOnly
			End Get
			Set(value As Boolean)
				' Stores the value without notifying the parent layer, so no LayerChanged follows.
				_blurEdgesOnly = value
			End Set
		End Property

		Private _blurSize As New Size(2, 2)
		<Category("")>
		<Description("")>
		<Browsable(True)>
		<DefaultValue(GetType(Size), "2,2")>
		Public Property BlurSize As Size
			Get
				Return _blurSize
			End Get
			Set(value As Size)
				_blurSize = value
			End Set
		End Property

		Private _isVisible As Boolean = True
		<Category("")>
		<Description("")>
		<Browsable(True)>
		<DefaultValue(True)>
		Public Property IsVisible As Boolean
			Get
				Return _isVisible
			End Get
			Set(value As Boolean)
				_isVisible = value

				_parent.IsModified = True
				_parent.LayerChanged(BaseLayer.LayerChangedEvents.Visibility)
			End Set
		End Property

		''' <summary>
		''' Builds a short label of the active filters: with both on it gives "[Greyscale]
		''' [Blurred]" after the trailing space is trimmed, and with none it gives "-".
		''' </summary>
		Public Function ToFiltersString() As String
			Dim str As String = ""

			If GreyscaleEnabled Then str &= "[Greyscale] "
			If BlurEnabled Then str &= "[Blurred] "

			If str.IsEmpty Then
				Return "-"
			Else
				Return str.TrimEnd(" "c)
			End If
		End Function

		''' <summary>
		''' Notifies the parent layer that a setting has changed.
		''' </summary>
		Protected Overridable Sub OnPropertyChanged(Optional type As PropertyChangedTypes = PropertyChangedTypes.Unknown)
			' Hands this settings object and the change kind to the parent layer's handler;
			' callers that omit the kind report Unknown.
			_parent.OnLayerSettingPropertyChanged(Me, type)
		End Sub

	End Class

End Namespace
