' Holds one editable image document: its metadata, information fields, session settings, the
' composite bitmap and an ordered list of layers. Create builds a new document with six layers,
' Load restores one from JSON, and Save writes it back. Both Create and Load finish in
' SetupProperties, which relinks the parent references that serialization does not store. Draw
' clears the composite bitmap and paints the layers in list order, so earlier layers end up
' underneath later ones. Metadata.Size and the ImageData bitmap are set together by
' ImageData.ChangeDimensions, which SetDimensions and Load call before drawing.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Windows.Forms
Imports Glassix.Types.DocumentClasses
Imports Glassix.Types.Layers
Imports Newtonsoft.Json
Imports VellaZa.Suite.Core.ExtensionMethods
Imports VellaZa.Suite.Core.ExtensionMethodsStringEmpty
Imports VellaZa.Suite.Core
Imports VellaZa.Suite.FileSystem.IO.File
Imports System.Xml.Serialization

Namespace Types

	<XmlType("Types.Document")>
	Public Class Document

		Public Const DOCUMENT_EXTENSION As String = "gdp"

		''' <summary>
		''' Metadata must be created before ImageData, because the ImageData constructor reads
		''' Metadata.Size (350x19 by default) to allocate its bitmap.
		''' </summary>
		Public Sub New()
			Metadata = New Metadata(Me)
			Session = New SettingsClasses.Session()
			Layers = New List(Of BaseLayer)
			ImageData = New ImageData(Me)
			Information = New Information(Me)
		End Sub

		''' <summary>
		''' Selects the GDI+ compositing, interpolation and smoothing modes that Draw applies per
		''' layer; a value outside these three leaves the Graphics defaults untouched.
		''' </summary>
		<EditorBrowsable(EditorBrowsableState.Advanced)>
		Public Enum Qualities As Integer
			Low = 0
			Medium = 1
			High = 2
		End Enum

		<EditorBrowsable(EditorBrowsableState.Advanced)>
		Friend Enum ImageFormats As Integer
			Png = 0
			Jpeg = 1
			Bitmap = 2
			Tiff = 3
			Exr = 4
			Pnm = 5
		End Enum

		Private _Metadata As Metadata
		Public Property Metadata As Metadata
			Get
				Return _Metadata
			End Get
			Set(value As Metadata)
				_Metadata = value
			End Set
		End Property

		Private _Session As SettingsClasses.Session
		Public Property Session As SettingsClasses.Session
			Get
				Return _Session
			End Get
			Set(value As SettingsClasses.Session)
				_Session = value
			End Set
		End Property

		Private _ImageData As ImageData
		<JsonIgnore>
		<XmlIgnoreAttribute>
		Public Property ImageData As ImageData
			Get
				Return _ImageData
			End Get
			Set(value As ImageData)
				_ImageData = value
			End Set
		End Property

		Private _Information As Information
		Public Property Information As Information
			Get
				Return _Information
			End Get
			Set(value As Information)
				_Information = value
			End Set
		End Property

		Private _Layers As List(Of BaseLayer)
		<JsonProperty(NullValueHandling:=NullValueHandling.Ignore)>
		Public Property Layers As List(Of BaseLayer)
			Get
				Return _Layers
			End Get
			Set(value As List(Of BaseLayer))
				_Layers = value
			End Set
		End Property

		''' <summary>
		''' True only while Load runs SetupProperties on a freshly read document.
		''' </summary>
		Protected Friend _isLoading As Boolean
		<JsonIgnore>
		<XmlIgnoreAttribute>
		Friend ReadOnly Property IsLoading As Boolean
			Get
				Return _isLoading
			End Get
		End Property

		Public Event LayerChangedEvent(layer As BaseLayer, type As LayerSettings.PropertyChangedTypes)

		''' <summary>
		''' Passes a layer setting change on to subscribers of LayerChangedEvent.
		''' </summary>
		Public Overridable Sub OnLayerSettingPropertyChanged(layer As BaseLayer, type As LayerSettings.PropertyChangedTypes)
			RaiseEvent LayerChangedEvent(layer, type)
		End Sub

		Public Shared Function Create() As Document
			Dim document As New Document

			' The order of the Add calls is the paint order in Draw: the backdrop goes first, at
			' the bottom, and the border goes last, on top.
			Dim backdrop As New BackgroundBackdropLayer(document)
			Dim scanlines As New BackgroundScanlineLayer(document)
			Dim images As New ImageLayer(document)
			Dim text As New TextLayer(document)
			Dim highlight As New ForegroundHighlightLayer(document)
			Dim border As New ForegroundBorderLayer(document)
			document.Layers.Add(backdrop)
			document.Layers.Add(scanlines)
			document.Layers.Add(images)
			document.Layers.Add(text)
			document.Layers.Add(highlight)
			document.Layers.Add(border)

			' Links each layer's settings back to their layer before any setting setter is used,
			' since those setters dereference the parent.
			SetupProperties(document)

			Return document
		End Function

		Public Sub InitialiseDefaultSettings()
			For Each layer As BaseLayer In Layers
				layer.CreateDefaultSettings()
			Next
		End Sub

		Public Shared Function Load(fileName As String) As Document
			Dim document = Serializer.LoadJson(Of Document)(fileName, Serializer.SerializerOptions.None)
			' When the serializer yields Nothing, the caller gets Nothing and no setup runs.
			If document Is Nothing Then Return Nothing

			document._isLoading = True
			' FileName is excluded from JSON, so it is restored from the path just read.
			document.Metadata.FileName = fileName
			' The parameterless constructor allocated the bitmap at the default size; this
			' reallocates it at the size read from the file.
			document.ImageData.ChangeDimensions(document.Metadata.Size.Width, document.Metadata.Size.Height)
			SetupProperties(document)
			document._isLoading = False

			Return document
		End Function

		''' <summary>
		''' Stores the path first, so later parameterless Save calls write to the same file.
		''' </summary>
		Public Function Save(fileName As String) As Boolean
			Metadata.FileName = fileName
			Return Save()
		End Function

		Public Function Save() As Boolean
			' Success is reported when SaveAsJson returns an empty result.
			Return Me.SaveAsJson(Metadata.FileName, Serializer.SerializerOptions.None).IsEmpty
		End Function

		''' <summary>
		''' Rebuilds the composite bitmap from scratch on each call. Global layers paint straight
		''' into ImageData.Bitmap. Local layers paint into their own bitmap, which is then blended
		''' onto the composite with the layer's opacity, greyscale and blur applied.
		''' </summary>
		Public Sub Draw()
			'Backdrop.
			Using gfx As Graphics = Graphics.FromImage(ImageData.Bitmap)
				gfx.Clear(Color.Transparent)
			End Using

			'Draw layers.
			For Each layer As BaseLayer In Layers
				' Hidden or fully transparent layers are skipped entirely, and their IsModified
				' flag is left as it was.
				If layer.Settings.IsVisible = False OrElse layer.Settings.Opacity = 0 Then Continue For

				' Global layers draw into the shared composite, so they see everything painted by
				' earlier layers; Local layers get an isolated bitmap.
				Dim bitmap As Bitmap = If(layer.DrawMode = BaseLayer.DrawModes.Global, ImageData.Bitmap, layer.Bitmap)
				' A layer whose chosen target bitmap is Nothing is skipped.
				If bitmap Is Nothing Then Continue For

				Using gfx As Graphics = Graphics.FromImage(bitmap)
					'Set rendering qualities.
					Select Case layer.Settings.Quality
						Case Qualities.Low
							gfx.CompositingQuality = CompositingQuality.HighSpeed
							gfx.InterpolationMode = InterpolationMode.Low
							gfx.SmoothingMode = SmoothingMode.None
						Case Qualities.Medium
							gfx.CompositingQuality = CompositingQuality.HighQuality
							gfx.InterpolationMode = InterpolationMode.HighQualityBilinear
							gfx.SmoothingMode = SmoothingMode.AntiAlias
						Case Qualities.High
							gfx.CompositingQuality = CompositingQuality.HighQuality
							gfx.InterpolationMode = InterpolationMode.HighQualityBicubic
							gfx.SmoothingMode = SmoothingMode.HighQuality
					End Select

					Dim drawData As New DrawData(bitmap, gfx, ImageData.DisplayRectangle)

					' For local layers the Graphics targets the layer's own bitmap, so this clear
					' removes its previous drawing.
					If layer.DrawMode = BaseLayer.DrawModes.Local Then
						gfx.Clear(Color.Transparent)
					End If
					layer.Draw(drawData)
				End Using

				If layer.DrawMode = BaseLayer.DrawModes.Local Then
					Using gfx As Graphics = Graphics.FromImage(ImageData.Bitmap)
						'Set rendering qualities.
						Select Case layer.Settings.Quality
							Case Qualities.Low
								gfx.CompositingQuality = CompositingQuality.HighSpeed
								gfx.InterpolationMode = InterpolationMode.Low
								gfx.SmoothingMode = SmoothingMode.None
							Case Qualities.Medium
								gfx.CompositingQuality = CompositingQuality.HighQuality
								gfx.InterpolationMode = InterpolationMode.HighQualityBilinear
								gfx.SmoothingMode = SmoothingMode.AntiAlias
							Case Qualities.High
								gfx.CompositingQuality = CompositingQuality.HighQuality
								gfx.InterpolationMode = InterpolationMode.HighQualityBicubic
								gfx.SmoothingMode = SmoothingMode.HighQuality
						End Select

						'Prepare image.
						Dim source = layer.Bitmap

						' At full opacity no Opacity call is made, and source stays the layer's
						' own bitmap.
						If layer.Settings.Opacity < 1F Then
							source = source.Opacity(layer.Settings.Opacity)
						End If

						If layer.Settings.GreyscaleEnabled Then
							' The intermediate from the opacity step is disposed once the
							' greyscale result replaces it, but the layer's own bitmap is never
							' disposed here.
							Dim coloured As Bitmap = source
							source = source.ToGreyscale()
							If coloured IsNot layer.Bitmap Then coloured.Dispose()
						End If

						If layer.Settings.BlurEnabled Then
							' Blurs source in place. When neither step above replaced it, this
							' alters the layer's own bitmap, which the next Draw clears before the
							' layer redraws.
							source.GaussianBlur(False, New Size(2, 2))
						End If

						' Stretches the layer image over the full size of the composite.
						gfx.DrawImage(source, 0, 0, ImageData.Bitmap.Width, ImageData.Bitmap.Height)
						' The faded or grey copies made above are released; the layer keeps its bitmap.
						If source IsNot layer.Bitmap Then source.Dispose()
					End Using
				End If

				' Marks the layer as up to date only after it has actually been painted.
				layer.IsModified = False
			Next

			'Update preview.
			Common.Forms.UpdatePreview(ImageData.Bitmap)
		End Sub

		''' <summary>
		''' Restores the links that serialization leaves out and brings layer settings into a usable
		''' state; it runs after both Create and Load.
		''' </summary>
		Private Shared Sub SetupProperties(document As Document)
			'Setup settings.
			For Each layer As BaseLayer In document.Layers
				'Set parent.
				If layer._parent Is Nothing Then layer._parent = document
				' Settings setters call into their parent layer, so this link has to exist before
				' any setting is assigned below.
				If layer._settings._parent Is Nothing Then layer._settings._parent = layer

				'Setup with default values.
				If TypeOf layer Is BackgroundScanlineLayer Then
					Dim settings = DirectCast(layer.Settings, BackgroundScanlineLayer.ScanlineLayerSettings)

					' In the Demo edition the scanline layer is forced visible and fully opaque on
					' every create and load, whatever the file says.
					If Common.Features.Edition = Common.Features.Editions.Demo Then
						settings.IsVisible = True
						settings.Opacity = 1
					End If

					' Resolves the active scanline object from the project's scanline collection
					' by group name; when no match is found, ActiveScanline keeps its current
					' value.
					If settings.ActiveScanlineName.IsEmpty = False Then
						Dim scan = Project.Scanlines.GetScanlineByGroupName(settings.ActiveScanlineGroupName)
						If scan IsNot Nothing Then
							settings.ActiveScanline = scan
						End If
					End If

				ElseIf TypeOf layer Is ImageLayer Then
					For Each item In (DirectCast(layer.Settings, ImageLayer.ImageLayerSettings)).Items
						item._parent = DirectCast(layer, ImageLayer)
					Next
				ElseIf TypeOf layer Is TextLayer Then
					Dim settings = DirectCast(layer.Settings, TextLayer.TextLayerSettings)
					' A single hidden RichTextBox converts each item's stored RTF into plain text,
					' dropping trailing line feeds, and is disposed after the loop.
					Dim rtf As New RichTextBox()
					For Each item In settings.TextItems
						item._parent = DirectCast(layer, TextLayer)
						rtf.Rtf = item.TextRTF
						item.Text = rtf.Text.TrimEnd(ControlChars.Lf)
					Next
					rtf.Dispose()
				End If

				' Each layer is then notified with the Unknown change type so it can react to its
				' restored settings.
				layer.OnLayerSettingPropertyChanged(layer.Settings, LayerSettings.PropertyChangedTypes.Unknown)
			Next
		End Sub

		''' <summary>
		''' A zero width or height is ignored, as is a size equal to the current one. Otherwise the
		''' bitmap is reallocated, every layer is told its dimensions changed, and the document is
		''' redrawn.
		''' </summary>
		Public Sub SetDimensions(width As Integer, height As Integer)
			If width = 0 OrElse height = 0 Then Exit Sub
			If Metadata.Size.Width = width AndAlso Metadata.Size.Height = height Then Exit Sub

			'Set new dimensions.
			ImageData.ChangeDimensions(width, height)

			'Change layers.
			For Each layer In Layers
				layer.LayerChanged(BaseLayer.LayerChangedEvents.Dimensions)
			Next

			Draw()
		End Sub

	End Class

End Namespace

Namespace Types.DocumentClasses

	''' <summary>
	''' Carries the document's file path, size and modified flag; of these, only Size and IsModified
	''' reach the JSON, since FileName is ignored.
	''' </summary>
	<XmlType("Types.DocumentClasses.Metadata")>
	Public Class Metadata

		Public Sub New(parent As Document)
			_parent = parent
		End Sub

		Private _Parent As Document
		<JsonIgnore>
		<XmlIgnoreAttribute>
		Friend ReadOnly Property Parent As Document
			Get
				Return _Parent
			End Get
		End Property

		Private _isModified As Boolean
		<Category("")>
		<Description("")>
		<Browsable(True)>
		<DefaultValue(False)>
		Public Property IsModified As Boolean
			Get
				Return _isModified
			End Get
			Set(value As Boolean)
				_isModified = value
			End Set
		End Property

		Private _fileName As String = ""
		<Category("")>
		<Description("")>
		<Browsable(True)>
		<DefaultValue("")>
		<JsonIgnoreAttribute>
		<XmlIgnoreAttribute>
		Public Property FileName As String
			Get
				Return _fileName
			End Get
			Set(value As String)
				_fileName = value
			End Set
		End Property

		''' <summary>
		''' The default canvas of 350 by 19 pixels, used for the first bitmap that a new document
		''' allocates.
		''' </summary>
		Private _size As New Size(350, 19)
		<Category("")>
		<Description("")>
		<Browsable(True)>
		<DefaultValue(GetType(Size), "350,19")>
		Public Property Size As Size
			Get
				Return _size
			End Get
			Set(value As Size)
				_size = value
			End Set
		End Property
	End Class

	''' <summary>
	''' Owns the composite bitmap that Draw paints into and the rectangle covering it;
	''' ChangeDimensions updates Metadata.Size and the bitmap together.
	''' </summary>
	<XmlType("Types.DocumentClasses.ImageData")>
	Public Class ImageData

		Public Sub New(parent As Document)
			_parent = parent
			' Needs the parent's Metadata to be assigned already.
			ChangeDimensions(_parent.Metadata.Size.Width, _parent.Metadata.Size.Height)
		End Sub

		Private _parent As Document
		<JsonIgnore>
		<XmlIgnoreAttribute>
		Friend ReadOnly Property Parent As Document
			Get
				Return _parent
			End Get
		End Property

		Private _bitmap As Bitmap
		<JsonIgnore>
		<XmlIgnoreAttribute>
		Public ReadOnly Property Bitmap As Bitmap
			Get
				Return _bitmap
			End Get
		End Property

		Private _displayRectangle As Rectangle
		<JsonIgnore>
		<XmlIgnoreAttribute>
		Public ReadOnly Property DisplayRectangle As Rectangle
			Get
				Return _displayRectangle
			End Get
		End Property

		''' <summary>
		''' Writes the new size to the parent's metadata first, then allocates a 32-bit
		''' premultiplied ARGB bitmap of that size; for example, 350x19 yields a display rectangle
		''' at (0,0) sized 350x19.
		''' </summary>
		Public Sub ChangeDimensions(width As Integer, height As Integer)
			_parent.Metadata.Size = New Size(width, height)
			_bitmap = New Bitmap(_parent.Metadata.Size.Width, _parent.Metadata.Size.Height, PixelFormat.Format32bppPArgb)
			_displayRectangle = New Rectangle(0, 0, _bitmap.Width, _bitmap.Height)
		End Sub
	End Class

	''' <summary>
	''' Free-text descriptive fields stored with the document; none of them take part in drawing.
	''' </summary>
	Public Class Information

		Public Sub New(parent As Document)
			_parent = parent
		End Sub

		Private _Parent As Document
		<JsonIgnore>
		<XmlIgnoreAttribute>
		Friend ReadOnly Property Parent As Document
			Get
				Return _Parent
			End Get
		End Property

		Private _name As String = ""
		<Category("")>
		<Description("")>
		<Browsable(True)>
		<DefaultValue("")>
		Public Property Name As String
			Get
				Return _name
			End Get
			Set(value As String)
				_name = value
			End Set
		End Property

		Private _author As String = ""
		<Category("")>
		<Description("")>
		<Browsable(True)>
		<DefaultValue("")>
		Public Property Author As String
			Get
				Return _author
			End Get
			Set(value As String)
				_author = value
			End Set
		End Property

		Private _email As String = ""
		<Category("")>
		<Description("")>
		<Browsable(True)>
		<DefaultValue("")>
		Public Property Email As String
			Get
				Return _email
			End Get
			Set(value As String)
				_email = value
			End Set
		End Property

		Private _website As String = ""
		<Category("")>
		<Description("")>
		<Browsable(True)>
		<DefaultValue("")>
		Public Property Website As String
			Get
				Return _website
			End Get
			Set(value As String)
				_website = value
			End Set
		End Property

		Private _description As String = ""
		<Category("")>
		<Description("")>
		<Browsable(True)>
		<DefaultValue("")>
		Public Property Description As String
			Get
				Return _description
			End Get
			Set(value As String)
				_description = value
			End Set
		End Property
	End Class

End Namespace
