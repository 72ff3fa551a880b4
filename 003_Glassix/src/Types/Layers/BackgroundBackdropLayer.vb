' Renders a document's backdrop as a simple two-color linear gradient, a multi-stop gradient, or
' nothing, and in the demo edition lays a tiled watermark over the whole image. The nested
' settings object holds the cached simple brush and rebuilds it whenever the direction or a color
' changes. LayerChanged rebuilds both the brush and the watermark after the document changes. Draw
' creates whatever is still missing, which covers a layer built or loaded before it had a
' document. The advanced gradient keeps no brush: DrawAdvanced builds one from the enabled stops
' on each draw and disposes it.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Xml.Serialization
Imports VellaZa.Suite.Core.ExtensionMethods
Imports Newtonsoft.Json

Namespace Types.Layers

    <XmlType("Types.Layers.BackgroundBackdropLayer")>
    Public Class BackgroundBackdropLayer
        Inherits BaseLayer

        ''' <summary>
        ''' Tiled watermark, sized to the document plus the absolute offset. Each CreateWatermark
        ''' call replaces it, and Draw uses it only in the demo edition.
        ''' </summary>
        Private watermarkImage As Bitmap
        ''' <summary>
        ''' Drawing at (-2, -2) on a bitmap two pixels larger still covers the whole document. For a
        ''' 400 x 300 document the bitmap is 402 x 302, and its drawn part ends exactly at 400, 300.
        ''' </summary>
        Private watermarkOffset As Integer = (-2)

        ''' <summary>
        ''' Typed alias of _settings, set in both constructors, so the settings subclass's members
        ''' can be reached without a cast.
        ''' </summary>
        Private backgroundSettings As BackgroundBackdropLayerSettings

        Public Sub New(parent As Document)

            MyBase.New(parent)

            _name = "Backdrop"
            _imageKey = "background:backdrop"
            _settings = New BackgroundBackdropLayerSettings(Me)
            backgroundSettings = _settings

            ' CreateWatermark reads Parent.Metadata, so it can only run once a document is
            ' attached.
            If Not Parent Is Nothing Then
                CreateWatermark()
            End If

        End Sub

        ''' <summary>
        ''' Unlike the parented constructor, this one names the layer Background rather than
        ''' Backdrop.
        ''' </summary>
        Public Sub New()

            _name = "Background"
            _imageKey = "background:backdrop"
            _settings = New BackgroundBackdropLayerSettings(Me)
            backgroundSettings = _settings

            ' Nothing in this constructor assigns the parent, so the watermark waits for
            ' LayerChanged or a demo-edition Draw to create it.
            If Not Parent Is Nothing Then
                CreateWatermark()
            End If

        End Sub

        ''' <summary>
        ''' Replaces any existing stop list with three enabled stops: black at 0, yellow-green at
        ''' 0.5 and black at 1, so the advanced gradient fades to the middle and back. The base call
        ''' comes first, and BaseLayer's version is empty.
        ''' </summary>
        Public Overrides Sub CreateDefaultSettings()
            MyBase.CreateDefaultSettings()
            With backgroundSettings
                .AdvancedGradients = New List(Of BackgroundBackdropLayerSettings.GradientEntry)
                .AdvancedGradients.Add(New BackgroundBackdropLayerSettings.GradientEntry With {
                    .Color = Color.Black,
                    .Position = 0
                })
                .AdvancedGradients.Add(New BackgroundBackdropLayerSettings.GradientEntry With {
                    .Color = Color.YellowGreen,
                    .Position = 0.5
                })
                .AdvancedGradients.Add(New BackgroundBackdropLayerSettings.GradientEntry With {
                    .Color = Color.Black,
                    .Position = 1
                })
            End With
        End Sub

        ''' <summary>
        ''' This rebuilds the watermark and the simple brush, since both depend on the document
        ''' size. Without a document yet (a project loading), Draw builds the watermark later.
        ''' </summary>
        Public Overrides Sub LayerChanged(changeType As LayerChangedEvents)
            MyBase.LayerChanged(changeType)
            If Not Parent Is Nothing Then CreateWatermark()
            backgroundSettings.RecreateLinearGradientBrush()
        End Sub

        Public Overrides Function DrawMode() As DrawModes
            ' Local mode makes BaseLayer give this layer its own document-sized bitmap in
            ' Initialize and LayerChanged.
            Return DrawModes.Local
        End Function

        Public Overrides Sub Draw(e As DrawData)

            ' The brush is excluded from JSON and XML, so after loading it may be absent. The
            ' rebuild does nothing while the settings' Parent.Parent is Nothing.
            If backgroundSettings.LinearGradientBrush Is Nothing Then backgroundSettings.RecreateLinearGradientBrush()

            ' Clearing first leaves the surface transparent, so the Controls type, which draws
            ' nothing, yields an empty layer.
            e.Graphics.Clear(Color.Transparent)
            Select Case backgroundSettings.GradientType
                Case BackgroundBackdropLayerSettings.GradientTypes.Simple
                    ' The brush's gradient spans the display rectangle as it was at the last
                    ' rebuild, not necessarily its current size.
                    e.Graphics.FillRectangle(backgroundSettings.LinearGradientBrush, Me.Parent.ImageData.DisplayRectangle)
                Case BackgroundBackdropLayerSettings.GradientTypes.Advanced
                    DrawAdvanced(e)
                Case BackgroundBackdropLayerSettings.GradientTypes.Controls
            End Select

            ' The watermark is created here if no earlier call had a document to size it.
            If Common.Features.Edition = Common.Features.Editions.Demo Then
                If watermarkImage Is Nothing Then CreateWatermark()
                ' It is drawn at its own width and height, so it is never scaled. Its origin of
                ' (-2, -2) comes from watermarkOffset.
                e.Graphics.DrawImage(watermarkImage, watermarkOffset, watermarkOffset, watermarkImage.Width, watermarkImage.Height)
            End If

        End Sub

        ''' <summary>
        ''' The brush is built anew on every draw from the enabled stops, sorted by position, and
        ''' disposed after the fill.
        ''' </summary>
        Private Sub DrawAdvanced(e As DrawData)

            ' This starts at -1 because VB array bounds are upper indexes. For example, 3 enabled
            ' stops give icount 2 and, with a stop added at each end, arrays of length 5.
            Dim icount As Integer = -1
            For Each entry In backgroundSettings.AdvancedGradients
                If entry.IsEnabled Then icount += 1
            Next

            ' Index 0 and the last index are kept for the repeated end colors, so the enabled
            ' stops fill indexes 1 to icount + 1.
            Dim colorlist As Color() = New Color(icount + 2) {}
            Dim positionlist As Single() = New Single(icount + 2) {}
            Dim current As Integer = 1
            For Each entry In backgroundSettings.AdvancedGradients
                If entry.IsEnabled Then
                    colorlist(current) = entry.Color
                    positionlist(current) = entry.Position
                    current += 1
                End If
            Next

            ' InterpolationColors needs at least two positions, one per color, starting at 0 and
            ' ending at 1. The disabled stops are left out of both arrays together, so the counts
            ' stay equal; the enabled ones are sorted by position, and the first and last colors
            ' are repeated at 0 and 1. With no stop enabled both ends are transparent.
            Array.Sort(positionlist, colorlist, 1, icount + 1)
            colorlist(0) = colorlist(1)
            colorlist(icount + 2) = colorlist(icount + 1)
            positionlist(icount + 2) = 1
            ' positionlist(0) is never assigned and keeps the array default of 0. With the default
            ' stops the arrays end as positions 0, 0, 0.5, 1, 1 and colors black, black,
            ' yellow-green, black, black.
            Dim colors As New ColorBlend() With {
               .Colors = colorlist,
               .Positions = positionlist
               }


            ' The two black colors are placeholders that the InterpolationColors blend replaces.
            ' The gradient line runs from the start to the end point, by default (0, 0) to (350,
            ' 0).
            Dim gb As New LinearGradientBrush(
            backgroundSettings.AdvancedGradientStartPoint,
            backgroundSettings.AdvancedGradientEndPoint,
               Color.Black, Color.Black) With {
            .InterpolationColors = colors
            }

            ' The filled area starts one pixel left of and above the display rectangle and ends at
            ' the same right and bottom edges. For example, 0, 0, 400, 300 becomes -1, -1, 401,
            ' 301.
            e.Graphics.FillRectangle(gb,
             New Rectangle(Parent.ImageData.DisplayRectangle.Left - 1,
             Parent.ImageData.DisplayRectangle.Top - 1,
             Parent.ImageData.DisplayRectangle.Width + 1,
             Parent.ImageData.DisplayRectangle.Height + 1))
            ' Disposed at once because every advanced draw makes its own brush.
            gb.Dispose()

        End Sub

        ''' <summary>
        ''' Both sizes come from Parent.Metadata, so a parent must be set. Each caller checks Parent
        ''' first, and Draw uses the parent already.
        ''' </summary>
        Private Sub CreateWatermark()

            ' This is a new bitmap on every call, sized to the document plus the offset. The
            ' previous one is disposed.
            watermarkImage?.Dispose()
            watermarkImage = New Bitmap(Parent.Metadata.Size.Width + Math.Abs(watermarkOffset), Parent.Metadata.Size.Height + Math.Abs(watermarkOffset), PixelFormat.Format32bppPArgb)

            ' An 80 x 14 tile. The faded resource is drawn into it at its own size, and anything
            ' larger is clipped to the tile.
            Dim bmp As New Bitmap(80, 14, PixelFormat.Format32bppPArgb)
            ' The Using block disposes the tile's Graphics, the resource bitmap and the copy
            ' returned by Opacity(0.4!) once the tile is drawn.
            Using m As Graphics = Graphics.FromImage(bmp), demo As Bitmap = My.Resources.watermark_demo, faded As Bitmap = demo.Opacity(0.4!)
                m.DrawImage(faded, 0, 0, demo.Width, demo.Height)
            End Using

            Using gr As Graphics = Graphics.FromImage(watermarkImage)
                ' WrapMode.Tile repeats the 80 x 14 tile from the bitmap's origin over the whole
                ' filled area, giving a grid of watermark cells.
                Using watermarkbrush As New System.Drawing.TextureBrush(bmp, WrapMode.Tile)
                    gr.FillRectangle(watermarkbrush, 0, 0, Parent.Metadata.Size.Width + Math.Abs(watermarkOffset), Parent.Metadata.Size.Height + Math.Abs(watermarkOffset))
                End Using
            End Using
            ' The texture brush has already been disposed by its Using block, so the tile bitmap
            ' can go too.
            bmp.Dispose()

        End Sub

        ''' <summary>
        ''' The direction and color setters keep the cached simple brush in step with their values.
        ''' The advanced points and stops need no brush update, because DrawAdvanced reads them on
        ''' every draw.
        ''' </summary>
        Public Class BackgroundBackdropLayerSettings
            Inherits LayerSettings

            <EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced)>
            Public Enum GradientTypes
                Simple
                Advanced
                Controls
            End Enum

            Private _gradientType As GradientTypes = GradientTypes.Simple
            Private _gradientDirection As LinearGradientMode = LinearGradientMode.BackwardDiagonal
            Private _gradientStartColor As Color = Color.FromArgb(255, 192, 255)
            Private _gradientEndColor As Color = Color.FromArgb(255, 255, 192)
            Private _advancedGradients As List(Of GradientEntry)

            Private _advancedGradientStartPoint As Point = New Point()
            Private _advancedGradientEndPoint As Point = New Point()

            Private _linearGradientBrush As LinearGradientBrush

            Public Sub New(parent As BackgroundBackdropLayer)
                MyBase.New(parent)
                ' Both constructors set this, so the default advanced gradient runs horizontally
                ' from (0, 0) to (350, 0).
                _advancedGradientEndPoint.X = 350

                ' Every instance starts with an empty stop list. The layer's CreateDefaultSettings
                ' fills it with three stops.
                _advancedGradients = New List(Of GradientEntry)

                ' The brush needs the document's display rectangle, so it is built only when
                ' Parent.Parent is set. Otherwise Draw builds it later.
                If Not Me.Parent.Parent Is Nothing Then
                    RecreateLinearGradientBrush()
                End If
            End Sub

            Public Sub New()
                _advancedGradientEndPoint.X = 350

                _advancedGradients = New List(Of GradientEntry)

                ' The null-conditional tolerates Parent being Nothing here, in which case no brush
                ' is built.
                If Not Parent?.Parent Is Nothing Then
                    RecreateLinearGradientBrush()
                End If
            End Sub


#Region "Properties"
            <Category("")>
            <Description("")>
            <Browsable(True)>
            <DefaultValue(GetType(GradientTypes), "Simple")>
            Public Property GradientType As GradientTypes
                Get
                    Return _gradientType
                End Get
                Set(value As GradientTypes)
                    ' No brush rebuild here, since the type only chooses which path Draw takes.
                    _gradientType = value
                    OnPropertyChanged(PropertyChangedTypes.Unknown)
                End Set
            End Property

            <Category("")>
            <Description("")>
            <Browsable(True)>
            <DefaultValue(GetType(LinearGradientMode), "BackwardDiagonal")>
            Public Property GradientDirection As LinearGradientMode
                Get
                    Return _gradientDirection
                End Get
                Set(value As LinearGradientMode)
                    _gradientDirection = value
                    ' The brush is rebuilt before notifying, so it already reflects the new value
                    ' when listeners are told of the change.
                    RecreateLinearGradientBrush()
                    OnPropertyChanged(PropertyChangedTypes.Color)
                End Set
            End Property

            <Category("")>
            <Description("")>
            <Browsable(True)>
            <DefaultValue(GetType(Color), "255,192,255")>
            Public Property GradientStartColor As Color
                Get
                    Return _gradientStartColor
                End Get
                Set(value As Color)
                    _gradientStartColor = value
                    RecreateLinearGradientBrush()
                    OnPropertyChanged(PropertyChangedTypes.Color)
                End Set
            End Property

            <Category("")>
            <Description("")>
            <Browsable(True)>
            <DefaultValue(GetType(Color), "255,255,192")>
            Public Property GradientEndColor As Color
                Get
                    Return _gradientEndColor
                End Get
                Set(value As Color)
                    _gradientEndColor = value
                    RecreateLinearGradientBrush()
                    OnPropertyChanged(PropertyChangedTypes.Color)
                End Set
            End Property

            <Category("")>
            <Description("")>
            <Browsable(True)>
            <DefaultValue(GetType(List(Of GradientEntry)), Nothing)>
            Public Property AdvancedGradients As List(Of GradientEntry)
                Get
                    Return _advancedGradients
                End Get
                Set(value As List(Of GradientEntry))
                    ' Unlike the other setters, replacing the list raises no property change.
                    ' Edits to entries raise none either, since GradientEntry has no notification.
                    _advancedGradients = value
                End Set
            End Property

            <Category("")>
            <DefaultValue("")>
            <Description("")>
            <Browsable(True)>
            Public Property AdvancedGradientStartPoint As Point
                Get
                    Return _advancedGradientStartPoint
                End Get
                Set(value As Point)
                    ' There is no brush to rebuild, because DrawAdvanced reads the points on every
                    ' draw.
                    _advancedGradientStartPoint = value
                    OnPropertyChanged(PropertyChangedTypes.Color)
                End Set
            End Property

            <Category("")>
            <DefaultValue("")>
            <Description("")>
            <Browsable(True)>
            Public Property AdvancedGradientEndPoint As Point
                Get
                    Return _advancedGradientEndPoint
                End Get
                Set(value As Point)
                    _advancedGradientEndPoint = value
                    OnPropertyChanged(PropertyChangedTypes.Color)
                End Set
            End Property

            <JsonIgnore>
            <XmlIgnore>
            Public ReadOnly Property LinearGradientBrush As LinearGradientBrush
                Get
                    ' Stays Nothing until a rebuild has run with a document present.
                    Return _linearGradientBrush
                End Get
            End Property

            ''' <summary>
            ''' The simple brush spans the display rectangle at the time of this call. A resize
            ''' needs another call, which LayerChanged makes. The old brush is disposed.
            ''' </summary>
            Friend Sub RecreateLinearGradientBrush()
                If Not Parent.Parent Is Nothing Then
                    _linearGradientBrush?.Dispose()
                    ' Here the direction comes from a LinearGradientMode rather than points.
                    ' BackwardDiagonal, the default, runs from the rectangle's top-right corner to
                    ' its bottom-left.
                    _linearGradientBrush = New LinearGradientBrush(Parent.Parent.ImageData.DisplayRectangle, _gradientStartColor, _gradientEndColor, _gradientDirection)
                End If
            End Sub

#End Region

            ''' <summary>
            ''' One stop of the advanced gradient. Disabled entries stay in the list but are left
            ''' out of both arrays in DrawAdvanced.
            ''' </summary>
            Public Class GradientEntry

                ''' <summary>
                ''' The public parameterless constructor lets serializers and With initializers
                ''' create entries.
                ''' </summary>
                Public Sub New()

                End Sub

                Private _color As Color
                <Category("")>
                <Description("")>
                <Browsable(True)>
                <DefaultValue(GetType(Color), Nothing)>
                Public Property Color As Color
                    Get
                        Return _color
                    End Get
                    Set(value As Color)
                        _color = value
                    End Set
                End Property

                Private _position As Single
                <Category("")>
                <Description("")>
                <Browsable(True)>
                <DefaultValue(0.5!)>
                Public Property Position As Single
                    Get
                        Return _position
                    End Get
                    Set(value As Single)
                        _position = value
                    End Set
                End Property

                Private _isEnabled As Boolean = True
                <Category("")>
                <Description("")>
                <Browsable(True)>
                <DefaultValue(True)>
                Public Property IsEnabled As Boolean
                    Get
                        Return _isEnabled
                    End Get
                    Set(value As Boolean)
                        _isEnabled = value
                    End Set
                End Property

            End Class

        End Class

    End Class

End Namespace
