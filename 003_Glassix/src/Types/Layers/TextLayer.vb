' Renders a list of user-defined text items onto the layer's drawing surface and keeps each item
' in step with a row in an editor list view. Each TextItem holds its own text, RTF, size, colours,
' alignment and position. Most setters refresh the item's row when one exists and notify the
' owning layer through OnLayerSettingPropertyChanged. TextLayerSettings holds the item list that
' is persisted with the layer. On each Draw, GetPosition works out and stores an origin for every
' enabled item. The item's RTF is then loaded into one shared off-screen RichTextBox and drawn
' outlined with the font that LoadFont read from a font file at construction.
Imports Newtonsoft.Json
Imports System.ComponentModel
Imports System.Drawing.Text

Namespace Types.Layers

	''' <summary>
	''' With MemberSerialization.OptIn, Newtonsoft writes only members marked JsonProperty, which
	''' here is _textSettings; the XmlType name fixes the element type name used by XmlSerializer.
	''' </summary>
	<Xml.Serialization.XmlType("Types.Layers.TextLayer")>
	<JsonObject(MemberSerialization.OptIn)>
	Public Class TextLayer
		Inherits BaseLayer

#Region "  Text Settings  "

		''' <summary>
		''' One drawable text entry. Its optional list view row has the text in column 0, a
		''' text-colour swatch in sub-item 1 and an outline-colour swatch in sub-item 2.
		''' </summary>
		Public Class TextItem
			Implements ICloneable

			''' <summary>
			''' Only the two-argument constructor sets this. Items built with the parameterless
			''' constructor have no parent until code in the assembly assigns one, and until then
			''' their setters skip the change notification.
			''' </summary>
			Protected Friend _parent As TextLayer
			Private _text As String = "Glassix"
			''' <summary>
			''' Draw renders this RTF, while GetPosition measures Text. The setters do not sync the
			''' two, so if they differ, alignment is computed from content other than what is drawn.
			''' </summary>
			Private _textRTF As String = "{\rtf1\ansi\ansicpg1252\deff0\deflang2057{\fonttbl{\f0\fnil\fcharset0 Segoe UI;}}" + vbCrLf + "{\colortbl ;\red255\green255\blue255;\red0\green0\blue0;}" + vbCrLf + "\viewkind4\uc1\pard\cf1\highlight2\f0\fs18 Glassix\cf0\highlight0\par" + vbCrLf + "}"
			Private _textSize As Integer = 10
			Private _colourText As Color = Color.White
			Private _colourOutline As Color = Color.Black
			Private _alignmentHorizontal As HorizontalAlignment = HorizontalAlignment.Right
			Private _alignmentVertical As VerticalAlignment = VerticalAlignment.Middle
			Private _isEnabled As Boolean = True
			Private _x As Integer
			Private _y As Integer
			''' <summary>
			''' Created once by Initialise and reused afterwards; Nothing until then, so every
			''' setter checks it before touching the row.
			''' </summary>
			Private _listViewItem As System.Windows.Forms.ListViewItem

			Public Sub New(ByVal parent As TextLayer, ByVal text As String)
				_parent = parent
				_text = text
			End Sub

			Public Sub New()

			End Sub

			''' <summary>
			''' Kept out of both serializers so an item does not write its owning layer.
			''' </summary>
			<JsonIgnore()>
			<Xml.Serialization.XmlIgnore>
			Friend ReadOnly Property Parent As TextLayer
				Get
					Return _parent
				End Get
			End Property

			''' <summary>
			''' Gets or sets the text of the item.
			''' </summary>
			<Category("")>
			<Description("")>
			<Browsable(True)>
			<DefaultValue("Glassix")>
			<JsonIgnore()>
			<Xml.Serialization.XmlIgnore>
			Public Property Text As String
				Get
					Return _text
				End Get
				Set(ByVal value As String)
					' Text carries JsonIgnore and XmlIgnore, so neither serializer stores it,
					' whereas TextRTF is stored.
					_text = value
					If _listViewItem IsNot Nothing Then _listViewItem.Text = _text
					' Passes the parent's settings object with change type Unknown; the colour
					' setters use Color instead.
					If Parent IsNot Nothing Then _parent.OnLayerSettingPropertyChanged(_parent.TextSettings, LayerSettings.PropertyChangedTypes.Unknown)
				End Set
			End Property

			''' <summary>
			''' Gets or sets a value indicating the Rich Text Format (RTF) of the label.
			''' </summary>
			<Category("")>
			<Description("")>
			<Browsable(True)>
			<DefaultValue("{\rtf1\ansi\ansicpg1252\deff0\deflang2057{\fonttbl{\f0\fnil\fcharset0 Segoe UI;}}" + vbCrLf + "{\colortbl ;\red255\green255\blue255;\red0\green0\blue0;}" + vbCrLf + "\viewkind4\uc1\pard\cf1\highlight2\f0\fs18 Glassix\cf0\highlight0\par" + vbCrLf + "}")>
			Public Property TextRTF As String
				Get
					Return _textRTF
				End Get
				Set(ByVal value As String)
					_textRTF = value
					If Parent IsNot Nothing Then _parent.OnLayerSettingPropertyChanged(_parent.TextSettings, LayerSettings.PropertyChangedTypes.Unknown)
				End Set
			End Property

			''' <summary>
			''' Gets or sets the size of the text.
			''' </summary>
			<Category("")>
			<Description("")>
			<Browsable(True)>
			<DefaultValue(10)>
			Public Property TextSize As Integer
				Get
					Return _textSize
				End Get
				Set(ByVal value As Integer)
					' Only stored: no row refresh and no notification. The new size takes effect
					' at the next Draw, which passes it to both measuring and drawing.
					_textSize = value
				End Set
			End Property

			''' <summary>
			''' Gets or sets the colour of the text.
			''' </summary>
			<Category("")>
			<Description("")>
			<Browsable(True)>
			<DefaultValue(GetType(Color), "White")>
			Public Property ColourText As Color
				Get
					Return _colourText
				End Get
				Set(ByVal value As Color)
					_colourText = value
					' Sub-item index 1 relies on the order in which Initialise adds the swatch
					' sub-items.
					If _listViewItem IsNot Nothing Then _listViewItem.SubItems(1).BackColor = _colourText
					If Parent IsNot Nothing Then _parent.OnLayerSettingPropertyChanged(_parent.TextSettings, LayerSettings.PropertyChangedTypes.Color)
				End Set
			End Property

			''' <summary>
			''' Gets or sets the colour of the outline.
			''' </summary>
			<Category("")>
			<Description("")>
			<Browsable(True)>
			<DefaultValue(GetType(Color), "Black")>
			Public Property ColourOutline As Color
				Get
					Return _colourOutline
				End Get
				Set(ByVal value As Color)
					_colourOutline = value
					If _listViewItem IsNot Nothing Then _listViewItem.SubItems(2).BackColor = _colourOutline
					If Parent IsNot Nothing Then _parent.OnLayerSettingPropertyChanged(_parent.TextSettings, LayerSettings.PropertyChangedTypes.Color)
				End Set
			End Property

			''' <summary>
			''' Gets or sets the alignment of the text.
			''' </summary>
			<Category("")>
			<Description("")>
			<Browsable(True)>
			<DefaultValue(GetType(HorizontalAlignment), "Right")>
			Public Property AlignmentHorizontal As HorizontalAlignment
				Get
					Return _alignmentHorizontal
				End Get
				Set(ByVal value As HorizontalAlignment)
					' Neither alignment setter notifies the parent. SetAlignments changes both and
					' then raises a single notification.
					_alignmentHorizontal = value
				End Set
			End Property

			''' <summary>
			''' Gets or sets the alignment of the text.
			''' </summary>
			<Category("")>
			<Description("")>
			<Browsable(True)>
			<DefaultValue(GetType(VerticalAlignment), "Middle")>
			Public Property AlignmentVertical As VerticalAlignment
				Get
					Return _alignmentVertical
				End Get
				Set(ByVal value As VerticalAlignment)
					_alignmentVertical = value
				End Set
			End Property

			''' <summary>
			''' Gets or sets value indicating whether or not the item is active.
			''' </summary>
			<Category("")>
			<Description("")>
			<Browsable(True)>
			<DefaultValue(True)>
			Public Property IsEnabled As Boolean
				Get
					Return _isEnabled
				End Get
				Set(ByVal value As Boolean)
					_isEnabled = value
					' Checked is written only when it differs, so the row's check events fire only
					' for a real change.
					If _listViewItem IsNot Nothing AndAlso _listViewItem.Checked <> _isEnabled Then _listViewItem.Checked = _isEnabled
					If Parent IsNot Nothing Then Parent.OnLayerSettingPropertyChanged(Parent.TextSettings, LayerSettings.PropertyChangedTypes.Unknown)
				End Set
			End Property

			''' <summary>
			''' X and Y are the draw origin. GetPosition overwrites both for every enabled item on
			''' each Draw, so they keep a user value only while both alignments are Custom.
			''' </summary>
			<Category("")>
			<Description("")>
			<Browsable(True)>
			<DefaultValue(0)>
			Public Property X As Integer
				Get
					Return _x
				End Get
				Set(ByVal value As Integer)
					_x = value
				End Set
			End Property

			<Category("")>
			<Description("")>
			<Browsable(True)>
			<DefaultValue(0)>
			Public Property Y As Integer
				Get
					Return _y
				End Get
				Set(ByVal value As Integer)
					_y = value
				End Set
			End Property

			<JsonIgnore()>
			<Xml.Serialization.XmlIgnore>
			Friend ReadOnly Property ListViewItem As System.Windows.Forms.ListViewItem
				Get
					Return _listViewItem
				End Get
			End Property

			''' <summary>
			''' Safe to call repeatedly. The first call builds the row and adds it to listView;
			''' later calls only copy changed text and colours onto the existing row, so no
			''' duplicate rows appear.
			''' </summary>
			Friend Function Initialise(ByVal listView As VellaZa.Suite.Controls.ListView) As System.Windows.Forms.ListViewItem
				If _listViewItem Is Nothing Then
					' UseItemStyleForSubItems must be False for the sub-items' own BackColor to
					' show. Tag lets a row be mapped back to its item.
					_listViewItem = New System.Windows.Forms.ListViewItem(Me.Text) With {
				.Checked = Me.IsEnabled,
				.UseItemStyleForSubItems = False,
				.Tag = Me
					}
					' Both sub-items have empty text and serve only as colour swatches.
					_listViewItem.SubItems.Add("").BackColor = Me.ColourText
					_listViewItem.SubItems.Add("").BackColor = Me.ColourOutline

					listView.Items.Add(_listViewItem)
				Else

					If _listViewItem.Text <> Me.Text Then _listViewItem.Text = Me.Text
					If _listViewItem.SubItems(1).BackColor <> Me.ColourText Then _listViewItem.SubItems(1).BackColor = Me.ColourText
					If _listViewItem.SubItems(2).BackColor <> Me.ColourOutline Then _listViewItem.SubItems(2).BackColor = Me.ColourOutline

				End If

				Return _listViewItem
			End Function

			''' <summary>
			''' Parent is dereferenced without a check, so the item must have a parent when this is
			''' called.
			''' </summary>
			Friend Sub SetAlignments(ByVal horizontal As HorizontalAlignment, ByVal vertical As VerticalAlignment)
				Me.AlignmentHorizontal = horizontal
				Me.AlignmentVertical = vertical
				Parent.OnLayerSettingPropertyChanged(Parent.TextSettings, LayerSettings.PropertyChangedTypes.Unknown)
			End Sub

			''' <summary>
			''' MemberwiseClone is shallow: the copy shares _parent and _listViewItem, so setters on
			''' the clone update the original's row and notify the same layer.
			''' </summary>
			Public Function Clone() As Object Implements ICloneable.Clone
				Return MemberwiseClone()
			End Function

		End Class

		''' <summary>
		''' Represents the HorizontalAlignment enumeration.
		''' </summary>
		<EditorBrowsable(EditorBrowsableState.Advanced)>
		Public Enum HorizontalAlignment
			Left
			Centre
			Right
			''' <summary>
			''' Custom takes the horizontal origin from the item's X instead of computing it.
			''' </summary>
			Custom
		End Enum

		''' <summary>
		''' Represents the VerticalAlignment enumeration.
		''' </summary>
		<EditorBrowsable(EditorBrowsableState.Advanced)>
		Public Enum VerticalAlignment
			Top
			Middle
			Bottom
			''' <summary>
			''' Custom takes the vertical origin from the item's Y instead of computing it.
			''' </summary>
			Custom
		End Enum

		<Xml.Serialization.XmlType("Types.Layers.TextLayerSettings")>
		<JsonObject(MemberSerialization.OptIn)>
		Public Class TextLayerSettings
			Inherits LayerSettings

			''' <summary>
			''' The private field is what Newtonsoft serializes. XmlSerializer uses the public
			''' TextItems property.
			''' </summary>
			<JsonProperty>
			Private _textItems As New List(Of TextItem)
			Public Property TextItems As List(Of TextItem)
				Get
					Return _textItems
				End Get
				Set(ByVal value As List(Of TextItem))
					' Replacing the list does not set _parent on the new items.
					_textItems = value
				End Set
			End Property

			Public Sub New(parent As TextLayer)
				MyBase.New(parent)
			End Sub

			Public Sub New()

			End Sub

		End Class

#End Region

		''' <summary>
		''' Same object as the base class's _settings, typed as TextLayerSettings.
		''' </summary>
		Public ReadOnly Property TextSettings As TextLayerSettings
			Get
				Return _textSettings
			End Get
		End Property

		''' <summary>
		''' The collection keeps the loaded font file available for the layer's lifetime. LoadFont
		''' uses its first family.
		''' </summary>
		Private privateFontCollection As New PrivateFontCollection
		Private MainFontFamily As FontFamily
		Private MainFont As Font

		''' <summary>
		''' Never shown on screen. Draw reuses this single instance for every item by overwriting
		''' its Rtf before each draw call.
		''' </summary>
		Private RTB As New Windows.Forms.RichTextBox With {
			.Multiline = False,
			.ScrollBars = RichTextBoxScrollBars.None,
			.WordWrap = False,
			.BackColor = Color.Black,
			.ForeColor = Color.White,
			.SelectionColor = Color.White
		}

		<JsonProperty>
		Private _textSettings As TextLayerSettings

		Public Sub New(ByVal parent As Document)
			MyBase.New(parent)

			_name = "Text"
			_imageKey = "text:items"

			' _settings and _textSettings reference one object, so the base layer and this class
			' see the same settings.
			_settings = New TextLayerSettings(Me)
			_textSettings = CType(_settings, TextLayerSettings)

			Call LoadFont()
		End Sub

		Public Sub New()
			_name = "Text"
			_imageKey = "text:items"

			_settings = New TextLayerSettings(Me)
			_textSettings = CType(_settings, TextLayerSettings)

			Call LoadFont()
		End Sub

		''' <summary>
		''' Adds one item whose parent is this layer, so its setters notify the layer.
		''' </summary>
		Public Overrides Sub CreateDefaultSettings()
			MyBase.CreateDefaultSettings()

			Me.TextSettings.TextItems.Add(New TextItem(Me, "Glassix"))
		End Sub

		Public Overrides Sub LayerChanged(changeType As LayerChangedEvents)
			MyBase.LayerChanged(changeType)

		End Sub

		Public Overrides Function DrawMode() As DrawModes
			Return DrawModes.Local
		End Function

		''' <summary>
		''' Disabled items are skipped entirely, and their X and Y are left unchanged.
		''' </summary>
		Public Overrides Sub Draw(e As DrawData)
			For Each item As TextItem In TextSettings.TextItems
				If item.IsEnabled Then
					' Must run before drawing, because it writes the X and Y that the draw call
					' uses as its origin.
					Call GetPosition(e, item)
					RTB.Rtf = item.TextRTF
					Call VellaZa.Suite.Media.Drawing.Drawing2D.DrawStringOutlined(e.Graphics, RTB, TextRenderingHint.AntiAliasGridFit, MainFontFamily, MainFont, item.TextSize, item.X, item.Y)
				End If
			Next

		End Sub

		''' <summary>
		''' The path comes from the "FontFile" entry of the custom file locations. If loading
		''' throws, the user sees an error message and MainFontFamily and MainFont keep their
		''' previous values, Nothing on first load. The 10-pixel font is a base; each item's
		''' TextSize is passed separately when measuring and drawing.
		''' </summary>
		Friend Sub LoadFont()

			Try
				Call privateFontCollection.AddFontFile(Startup.App.Locations.File.Custom.Item("FontFile"))
				MainFontFamily = privateFontCollection.Families(0)
				MainFont = New Font(privateFontCollection.Families(0), 10, FontStyle.Regular, GraphicsUnit.Pixel)
			Catch ex As Exception
				Startup.App.Message("There was an error loading the following font. {app} will continue" +
					"|to work, but you will not be able to use text in your user bars.||" +
					"    Location: " + Startup.App.Locations.File.Custom.Item("FontFile") +
					"|    Error: " + ex.Message,
					"Load Font", MessageBoxButtons.OK, MessageBoxIcon.Error, "\t\")
			End Try

		End Sub

		''' <summary>
		''' Uses integer division. For a 300x30 bitmap with a measured width of 80 and height of 12:
		''' Left gives x=6, Centre 150-40=110, Right 300-80-6=214; Top gives y=5, Middle 15-6=9,
		''' Bottom 30-12-5=13. The initial 0 and 6 remain only for an enum value with no Case.
		''' </summary>
		Private Sub GetPosition(ByVal e As DrawData, ByRef textItem As TextItem)
			Dim positionX As Integer = 0
			Dim positionY As Integer = 6

			Select Case textItem.AlignmentHorizontal
				Case HorizontalAlignment.Left : positionX = 6
				Case HorizontalAlignment.Centre
					' Measures Text rather than TextRTF, using the same font and size that Draw
					' passes.
					positionX = VellaZa.Suite.Media.Drawing.Drawing2D.MeasureStringOutlinedWidth(e.Graphics, textItem.Text, MainFontFamily, MainFont, textItem.TextSize)
					positionX = (e.Bitmap.Width \ 2) - (positionX \ 2)
				Case HorizontalAlignment.Right
					positionX = VellaZa.Suite.Media.Drawing.Drawing2D.MeasureStringOutlinedWidth(e.Graphics, textItem.Text, MainFontFamily, MainFont, textItem.TextSize)
					positionX = e.Bitmap.Width - positionX - 6
				Case HorizontalAlignment.Custom : positionX = textItem.X
			End Select

			Select Case textItem.AlignmentVertical
				Case VerticalAlignment.Top : positionY = 5
				Case VerticalAlignment.Middle
					positionY = VellaZa.Suite.Media.Drawing.Drawing2D.MeasureCharacterOutlinedHeight(e.Graphics, textItem.Text, MainFontFamily, MainFont, textItem.TextSize)
					positionY = (e.Bitmap.Height \ 2) - (positionY \ 2)
				Case VerticalAlignment.Bottom
					positionY = VellaZa.Suite.Media.Drawing.Drawing2D.MeasureCharacterOutlinedHeight(e.Graphics, textItem.Text, MainFontFamily, MainFont, textItem.TextSize)
					positionY = e.Bitmap.Height - positionY - 5
				Case VerticalAlignment.Custom : positionY = textItem.Y
			End Select
			' Writes the result back into the shared item, which is how Draw gets the origin.
			' ByRef makes no difference here because TextItem is a class.
			textItem.X = positionX
			textItem.Y = positionY

		End Sub

	End Class

End Namespace
