' Draws a translucent linear-gradient highlight over half of the document's display area as a
' foreground layer. ForegroundHighlightLayerSettings holds the style, direction, gradient mode,
' offset, colours and alphas. Most of its setters call back into the owning layer's
' RecreateHighlight, which rebuilds a cached LinearGradientBrush and the rectangle it covers. Draw
' builds that brush on first use and otherwise just fills the cached rectangle. LayerChanged
' rebuilds it on every layer change, so the brush follows both edits to the settings and changes
' to the display size.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Xml.Serialization
Imports Newtonsoft.Json

Namespace Types.Layers

    <XmlType("Types.Layers.ForegroundHighlightLayer")>
    <JsonObject(MemberSerialization.OptIn)>
    Public Class ForegroundHighlightLayer
        Inherits BaseLayer


        ''' <summary>
        ''' Marked so the settings are saved to JSON. The cached brush and rectangle are not marked,
        ''' and the first Draw after loading rebuilds them.
        ''' </summary>
        <JsonProperty>
        Private _highlightSettings As ForegroundHighlightLayerSettings
        ''' <summary>
        ''' Cached and reused by Draw. It is built on the first draw and replaced when a settings
        ''' setter or a change of the document's size calls RecreateHighlight.
        ''' </summary>
        Private gradientBrush As LinearGradientBrush
        ''' <summary>
        ''' This is both the area the gradient spans and the area Draw fills, so the gradient always
        ''' runs from edge to edge of what is painted.
        ''' </summary>
        Private gradientBrushRectangle As Rectangle


        ''' <summary>
        ''' Keeps a typed reference to the same settings object held in the inherited _settings.
        ''' </summary>
        Public Sub New(ByVal parent As Document)
            MyBase.New(parent)

            _name = "Highlight"
            _imageKey = "foreground:highlight"
            _settings = New ForegroundHighlightLayerSettings(Me)
            _highlightSettings = _settings
        End Sub

        ''' <summary>
        ''' Parameterless form that gives the base class no document. Until a Parent is present,
        ''' RecreateHighlight leaves the brush unset and Draw paints nothing.
        ''' </summary>
        Public Sub New()
            _name = "Highlight"
            _imageKey = "foreground:highlight"
            _settings = New ForegroundHighlightLayerSettings(Me)
            _highlightSettings = _settings
        End Sub


        Public ReadOnly Property HighlightSettings As ForegroundHighlightLayerSettings
            Get
                Return _highlightSettings
            End Get
        End Property


        ''' <summary>
        ''' Every change type rebuilds the highlight, because a size change alters the half
        ''' rectangles computed from the display size.
        ''' </summary>
        Public Overrides Sub LayerChanged(changeType As LayerChangedEvents)
            MyBase.LayerChanged(changeType)
            Me.RecreateHighlight()
        End Sub

        Public Overrides Function DrawMode() As DrawModes
            Return DrawModes.Local
        End Function

        Public Overrides Sub Draw(ByVal e As DrawData)
            ' The brush is built lazily on the first draw. Once built, it is reused until a
            ' settings setter or a size change rebuilds it.
            If (Object.ReferenceEquals(gradientBrush, Nothing)) Then
                Me.RecreateHighlight()
            End If

            ' The brush is still Nothing when there is no parent, when the style is None, or when
            ' HalfCurved is chosen before any brush exists; nothing is painted in those cases.
            If gradientBrush IsNot Nothing Then
                e.Graphics.FillRectangle(gradientBrush, gradientBrushRectangle)
            End If
        End Sub

        ''' <summary>
        ''' Builds the highlight rectangle and brush from the settings. With no parent document
        ''' nothing changes. With display 800x600 and offset (10,20), the rectangles are: Top
        ''' (10,20,800,300), Bottom (10,320,800,300), Left (10,20,400,600), Right (410,20,400,600).
        ''' </summary>
        Private Sub RecreateHighlight()
            Dim startColor As Color
            Dim endColor As Color
            Dim x As Integer
            Dim y As Integer

            If (Not Parent Is Nothing) Then
                ' The alpha settings replace each colour's own alpha. Color.FromArgb throws unless
                ' the alpha is 0 to 255, so the StartAlpha and EndAlpha setters keep to that range.
                startColor = Color.FromArgb(_highlightSettings.StartAlpha, _highlightSettings.StartColor)
                endColor = Color.FromArgb(_highlightSettings.EndAlpha, _highlightSettings.EndColor)
                ' The offset shifts the rectangle but not its size, so a non-zero offset can move
                ' part of the highlight past the display edges.
                x = _highlightSettings.PositionOffset.X
                y = _highlightSettings.PositionOffset.Y

                ' Only the Half style builds a brush, releasing the one it replaces. None drops the
                ' brush; for other styles the current brush and rectangle are left as they are.
                If (_highlightSettings.Style = ForegroundHighlightLayer.HighlightStyles.Half) Then
                    If gradientBrush IsNot Nothing Then gradientBrush.Dispose()
                    gradientBrush = Nothing
                    ' Integer division rounds odd sizes down. A height of 601 gives a 300-pixel
                    ' top half, and the bottom half starts at 300 plus the offset.
                    Select Case _highlightSettings.Direction
                        Case ForegroundHighlightLayer.HighlightDirection.Top
                            gradientBrushRectangle = New Rectangle(x, y, Parent.ImageData.DisplayRectangle.Width, Parent.ImageData.DisplayRectangle.Height \ 2)
                            ' The settings' gradient mode sets the gradient's axis across this
                            ' rectangle; the default BackwardDiagonal runs from the top-right
                            ' corner to the bottom-left.
                            gradientBrush = New LinearGradientBrush(gradientBrushRectangle, startColor, endColor, _highlightSettings.GradientDirection)
                            Exit Sub

                        Case ForegroundHighlightLayer.HighlightDirection.Bottom
                            gradientBrushRectangle = New Rectangle(x, (Parent.ImageData.DisplayRectangle.Height \ 2) + y, Parent.ImageData.DisplayRectangle.Width, Parent.ImageData.DisplayRectangle.Height \ 2)
                            gradientBrush = New LinearGradientBrush(gradientBrushRectangle, startColor, endColor, _highlightSettings.GradientDirection)
                            Exit Sub

                        Case ForegroundHighlightLayer.HighlightDirection.Left
                            gradientBrushRectangle = New Rectangle(x, y, Parent.ImageData.DisplayRectangle.Width \ 2, Parent.ImageData.DisplayRectangle.Height)
                            gradientBrush = New LinearGradientBrush(gradientBrushRectangle, startColor, endColor, _highlightSettings.GradientDirection)
                            Exit Sub

                        Case ForegroundHighlightLayer.HighlightDirection.Right
                            gradientBrushRectangle = New Rectangle((Parent.ImageData.DisplayRectangle.Width \ 2) + x, y, Parent.ImageData.DisplayRectangle.Width \ 2, Parent.ImageData.DisplayRectangle.Height)
                            gradientBrush = New LinearGradientBrush(gradientBrushRectangle, startColor, endColor, _highlightSettings.GradientDirection)
                            Exit Sub
                    End Select

                Else

                    Select Case _highlightSettings.Style
                        Case ForegroundHighlightLayer.HighlightStyles.None
                            If gradientBrush IsNot Nothing Then gradientBrush.Dispose()
                            gradientBrush = Nothing
                    End Select

                End If
            End If
        End Sub


        ''' <summary>
        ''' Each setter that affects drawing stores its value, asks the owning layer to rebuild the
        ''' brush, and only then raises the property change. Listeners therefore see a brush that
        ''' already reflects the new value. These setters need Parent to be the owning
        ''' ForegroundHighlightLayer.
        ''' </summary>
        Public Class ForegroundHighlightLayerSettings
            Inherits LayerSettings


            ''' <summary>
            ''' The field initialisers agree with the DefaultValue attributes below. Designers and
            ''' XmlSerializer treat a value equal to its DefaultValue as one they need not show as
            ''' changed or write.
            ''' </summary>
            Private _style As HighlightStyles = HighlightStyles.Half
            Private _type As HighlightTypes = HighlightTypes.Simple
            Private _Direction As HighlightDirection = HighlightDirection.Top
            Private _gradientDirection As LinearGradientMode = LinearGradientMode.BackwardDiagonal
            Private _positionOffset As Point = New Point(0, 0)
            ''' <summary>
            ''' With the default colours, the gradient runs from white at alpha 200 to white at
            ''' alpha 0. Color.Transparent is white with zero alpha, and FromArgb keeps only its
            ''' RGB.
            ''' </summary>
            Private _startAlpha As Integer = 200
            Private _startColor As Color = Color.Transparent
            Private _endColor As Color = Color.White
            Private _endAlpha As Integer
            ''' <summary>
            ''' Only stored: its setter neither rebuilds the brush nor raises a change.
            ''' </summary>
            Private _alphaLocked As Boolean


            Public Sub New(ByVal parent As ForegroundHighlightLayer)
                MyBase.New(parent)
            End Sub

            Public Sub New()
            End Sub


            <Category("")>
            <Description("")>
            <Browsable(True)>
            <DefaultValue(GetType(HighlightStyles), "Half")>
            Public Property Style As HighlightStyles
                Get
                    Return _style
                End Get
                Set(value As HighlightStyles)
                    _style = value

                    ' Rebuilding before OnPropertyChanged means listeners that redraw will see the
                    ' brush for the new style.
                    CType(Parent, ForegroundHighlightLayer).RecreateHighlight()
                    Me.OnPropertyChanged()
                End Set
            End Property

            <Category("")>
            <Description("")>
            <Browsable(True)>
            <DefaultValue(GetType(HighlightTypes), "Simple")>
            Public Property Type As HighlightTypes
                Get
                    Return _type
                End Get
                Set(value As HighlightTypes)
                    ' Only stored and announced: the type takes no part in building the brush, so
                    ' no rebuild happens.
                    _type = value
                    Me.OnPropertyChanged()
                End Set
            End Property

            <Category("")>
            <Description("")>
            <Browsable(True)>
            <DefaultValue(GetType(HighlightDirection), "Top")>
            Public Property Direction As HighlightDirection
                Get
                    Return _Direction
                End Get
                Set(value As HighlightDirection)
                    ' Picks which half of the display is covered; the gradient's axis inside that
                    ' half is set separately by GradientDirection.
                    _Direction = value

                    CType(Parent, ForegroundHighlightLayer).RecreateHighlight()
                    Me.OnPropertyChanged()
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

                    CType(Parent, ForegroundHighlightLayer).RecreateHighlight()
                    Me.OnPropertyChanged()
                End Set
            End Property

            <Category("")>
            <Description("")>
            <Browsable(True)>
            <DefaultValue(GetType(Point), "0,0")>
            Public Property PositionOffset As Point
                Get
                    Return _positionOffset
                End Get
                Set(value As Point)
                    ' Point is a value type, so moving the highlight means assigning a whole Point
                    ' here. Editing X or Y on a copy from the getter never reaches this setter.
                    _positionOffset = value
                    CType(Parent, ForegroundHighlightLayer).RecreateHighlight()
                    Me.OnPropertyChanged()
                End Set
            End Property

            <Category("")>
            <Description("")>
            <Browsable(True)>
            <DefaultValue(200)>
            Public Property StartAlpha As Integer
                Get
                    Return _startAlpha
                End Get
                Set(value As Integer)
                    ' Clamped before the rebuild: 300 stores 255 and -5 stores 0.
                    _startAlpha = Math.Max(0, Math.Min(255, value))
                    CType(Parent, ForegroundHighlightLayer).RecreateHighlight()
                    Me.OnPropertyChanged()
                End Set
            End Property

            <Category("")>
            <Description("")>
            <Browsable(True)>
            <DefaultValue(GetType(Color), "Transparent")>
            Public Property StartColor As Color
                Get
                    Return _startColor
                End Get
                Set(value As Color)
                    _startColor = value
                    CType(Parent, ForegroundHighlightLayer).RecreateHighlight()
                    Me.OnPropertyChanged()
                End Set
            End Property

            <Category("")>
            <Description("")>
            <Browsable(True)>
            <DefaultValue(GetType(Color), "White")>
            Public Property EndColor As Color
                Get
                    Return _endColor
                End Get
                Set(value As Color)
                    _endColor = value
                    CType(Parent, ForegroundHighlightLayer).RecreateHighlight()
                    Me.OnPropertyChanged()
                End Set
            End Property

            <Category("")>
            <Description("")>
            <Browsable(True)>
            <DefaultValue(0)>
            Public Property EndAlpha As Integer
                Get
                    Return _endAlpha
                End Get
                Set(value As Integer)
                    ' Same clamp as StartAlpha. The default of 0 makes the gradient fade out to
                    ' fully transparent at its end.
                    _endAlpha = Math.Max(0, Math.Min(255, value))
                    CType(Parent, ForegroundHighlightLayer).RecreateHighlight()
                    Me.OnPropertyChanged()
                End Set
            End Property

            <Category("")>
            <Description("")>
            <Browsable(True)>
            <DefaultValue(False)>
            Public Property AlphaLocked As Boolean
                Get
                    Return _alphaLocked
                End Get
                Set(value As Boolean)
                    _alphaLocked = value
                End Set
            End Property

        End Class


        <EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced)>
        Public Enum HighlightStyles As Integer
            None
            Half
            HalfCurved
        End Enum

        <EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced)>
        Public Enum HighlightTypes As Integer
            Simple
            Advanced
        End Enum

        <EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced)>
        Public Enum HighlightDirection As Integer
            Top
            Bottom
            Left
            Right
        End Enum

    End Class

End Namespace
