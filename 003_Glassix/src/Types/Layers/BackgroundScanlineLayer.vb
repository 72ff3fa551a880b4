' Paints a tiled scanline pattern over the whole display area as a background layer. The layer
' holds a ScanlineLayerSettings object that records the chosen Scanline with its group and name
' strings. Whenever ActiveScanline is set, those settings turn the scanline's bitmap into a
' half-transparent tiled TextureBrush. CreateDefaultSettings picks a default scanline by
' group-qualified name. Draw then clears the target and fills it with the cached brush, so a new
' pattern only shows once the settings have rebuilt that brush.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Xml.Serialization
Imports VellaZa.Suite.Core.ExtensionMethodsStringEmpty
Imports Newtonsoft.Json

Namespace Types.Layers

    ''' <summary>
    ''' Gives this class the XML type name ScanlineLayer, so saved XML identifies the layer by that
    ''' name rather than by the class name; changing the string changes which XML this class
    ''' matches.
    ''' </summary>
    <XmlType("Types.Layers.ScanlineLayer")>
    Public Class BackgroundScanlineLayer
        Inherits BaseLayer

        ''' <summary>
        ''' Same object as the inherited _settings, kept with its own type so the scanline members
        ''' can be reached without a cast.
        ''' </summary>
        Private _scanlineSettings As ScanlineLayerSettings


        ''' <summary>
        ''' Starts the layer at low quality and 0.65 opacity, then keeps a typed reference to the
        ''' settings it just created.
        ''' </summary>
        Public Sub New(ByVal parent As Document)
            MyBase.New(parent)

            _name = "Scanlines"
            _imageKey = "background:scanlines"
            _settings = New ScanlineLayerSettings(Me)
            _settings.Quality = Document.Qualities.Low
            _settings.Opacity = 0.65
            _scanlineSettings = _settings
        End Sub

        ''' <summary>
        ''' Parameterless form for serializers: it sets the same starting values but passes no
        ''' parent document to the base class.
        ''' </summary>
        Public Sub New()
            _name = "Scanlines"
            _imageKey = "background:scanlines"
            _settings = New ScanlineLayerSettings(Me)
            _settings.Quality = Document.Qualities.Low
            _settings.Opacity = 0.65
            _scanlineSettings = _settings
        End Sub


        Friend ReadOnly Property ScanlineSettings As ScanlineLayerSettings
            Get
                Return _scanlineSettings
            End Get
        End Property


        Public Overrides Sub CreateDefaultSettings()
            MyBase.CreateDefaultSettings()

            ' The lookup uses a group-qualified name. If the project has no such scanline,
            ' ActiveScanline keeps its current value and Draw only clears.
            Dim scanline As Scanline = Project.Scanlines.GetScanlineByGroupName("Shadow Mask:Light")
            If scanline IsNot Nothing Then
                ScanlineSettings.ActiveScanline = scanline
            End If
        End Sub

        Public Overrides Sub LayerChanged(ByVal changeType As LayerChangedEvents)
            MyBase.LayerChanged(changeType)

            If _scanlineSettings IsNot Nothing Then
                Select Case changeType
                    Case LayerChangedEvents.Dimensions
                    Case LayerChangedEvents.Opacity
                End Select
            End If
        End Sub

        Public Overrides Function DrawMode() As DrawModes
            Return DrawModes.Local
        End Function

        Public Overrides Sub Draw(ByVal e As DrawData)
            ' Clearing first means a blank or missing pattern leaves the target fully transparent.
            e.Graphics.Clear(Color.Transparent)

            ' All three checks are needed because the brush stays Nothing for a blank scanline.
            ' The tile is anchored at 0,0 and repeated across the display width and height.
            If (ScanlineSettings.ActiveScanline IsNot Nothing) AndAlso ((_scanlineSettings.TextureBrush IsNot Nothing) AndAlso (Not ScanlineSettings.ActiveScanline.IsBlank)) Then
                e.Graphics.FillRectangle(_scanlineSettings.TextureBrush, 0, 0, e.DisplayRectangle.Width, e.DisplayRectangle.Height)
            End If
        End Sub


        Public Class ScanlineLayerSettings
            Inherits LayerSettings


            ''' <summary>
            ''' The scanline object itself is excluded from JSON and XML, so the group and name
            ''' strings below are what get saved.
            ''' </summary>
            Private _activeScanline As Scanline
            Private _activeScanlineGroup As String = ""
            Private _activeScanlineName As String = ""
            ''' <summary>
            ''' Owned by this object: RecreateTextureBrush disposes it before replacing it.
            ''' </summary>
            Private _textureBrush As TextureBrush


            Public Sub New(ByVal parent As BackgroundScanlineLayer)
                MyBase.New(parent)
            End Sub

            Public Sub New()
            End Sub


            <JsonIgnore>
            <XmlIgnore>
            Public Property ActiveScanline As Scanline
                Get
                    Return _activeScanline
                End Get
                Set(value As Scanline)
                    _activeScanline = value
                    ' Copies group and name from the scanline so they persist; setting Nothing
                    ' sets both to Nothing.
                    _activeScanlineGroup = If(_activeScanline IsNot Nothing, _activeScanline.Group, Nothing)
                    _activeScanlineName = If(_activeScanline IsNot Nothing, _activeScanline.Name, Nothing)

                    ' Rebuilding before the change is raised lets listeners redraw with the new
                    ' brush.
                    RecreateTextureBrush()
                    Me.OnPropertyChanged()
                End Set
            End Property

            <JsonIgnore>
            <XmlIgnore>
            Public ReadOnly Property ActiveScanlineGroupName As String
                Get
                    ' Both parts must be non-empty; otherwise the result is an empty string rather
                    ' than a half-formed name.
                    If _activeScanlineGroup.IsNotEmpty AndAlso _activeScanlineName.IsNotEmpty Then
                        Return $"{_activeScanlineGroup}{Scanline.GROUP_NAME_SEPARATOR}{_activeScanlineName}"
                    End If
                    Return ""
                End Get
            End Property

            ''' <summary>
            ''' Plain storage: setting the group or the name does not change ActiveScanline or
            ''' rebuild the brush.
            ''' </summary>
            Public Property ActiveScanlineGroup As String
                Get
                    Return _activeScanlineGroup
                End Get
                Set(value As String)
                    _activeScanlineGroup = value
                End Set
            End Property

            Public Property ActiveScanlineName As String
                Get
                    Return _activeScanlineName
                End Get
                Set(value As String)
                    _activeScanlineName = value
                End Set
            End Property

            <JsonIgnore>
            <XmlIgnore>
            Public ReadOnly Property TextureBrush As TextureBrush
                Get
                    Return _textureBrush
                End Get
            End Property


            Friend Sub RecreateTextureBrush()
                ' Dropping the old brush first means a blank or missing scanline leaves
                ' TextureBrush as Nothing.
                If _textureBrush IsNot Nothing Then
                    _textureBrush.Dispose()
                    _textureBrush = Nothing
                End If

                If (_activeScanline IsNot Nothing) AndAlso (Not _activeScanline.IsBlank) Then
                    ' This is an identity colour matrix except for the alpha scale of 0.5, so
                    ' every pixel's alpha is halved: a pixel at alpha 200 draws at 100.
                    Dim matrixItems()() As Single = {New Single() {1, 0, 0, 0, 0}, New Single() {0, 1, 0, 0, 0}, New Single() {0, 0, 1, 0, 0}, New Single() {0, 0, 0, 0.5, 0}, New Single() {0, 0, 0, 0, 1}}
                    Dim colorMatrix As ColorMatrix = New ColorMatrix(matrixItems)
                    Dim imageAttributes As ImageAttributes = New ImageAttributes()

                    ' Tile wrap makes the brush repeat the bitmap across any area larger than one
                    ' scanline tile.
                    imageAttributes.SetWrapMode(WrapMode.Tile)
                    imageAttributes.SetColorMatrix(colorMatrix, ColorMatrixFlag.Default, ColorAdjustType.Bitmap)
                    ' The source rectangle covers the whole scanline bitmap, and the attributes
                    ' are disposed once the brush has been built from them.
                    _textureBrush = New TextureBrush(_activeScanline.Bitmap, New Rectangle(0, 0, _activeScanline.Bitmap.Width, _activeScanline.Bitmap.Height), imageAttributes)
                    imageAttributes.Dispose()
                End If
            End Sub
        End Class

    End Class

End Namespace
