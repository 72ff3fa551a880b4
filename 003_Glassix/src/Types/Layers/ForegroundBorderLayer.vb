' Draws a rectangular border around the display rectangle passed in with the draw data, in the
' style chosen by its settings. The settings keep two colors, each with a pen that its setter
' rebuilds. The style and color setters raise a Border change. Both constructors also set the
' layer's quality to Low. Any BorderFlags value without a case in Draw draws nothing.
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports VellaZa.Suite.Controls.GradientPanel
Imports Newtonsoft.Json

Namespace Types.Layers

    <XmlType("Types.Layers.ForegroundBorderLayer")>
    Public Class ForegroundBorderLayer
        Inherits BaseLayer

        ''' <summary>
        ''' Typed alias of _settings, set by both constructors. Draw casts _settings directly
        ''' instead of using it.
        ''' </summary>
        Private borderSettings As ForegroundBorderLayerSettings

        Public Sub New(parent As Document)

            MyBase.New(parent)

            _name = "Border"
            _imageKey = "foreground:border"
            _settings = New ForegroundBorderLayerSettings(Me)
            _settings.Quality = Document.Qualities.Low
            borderSettings = _settings

        End Sub

        Public Sub New()

            _name = "Border"
            _imageKey = "foreground:border"
            _settings = New ForegroundBorderLayerSettings(Me)
            _settings.Quality = Document.Qualities.Low
            borderSettings = _settings

        End Sub

        Public Overrides Function DrawMode() As DrawModes
            ' Local mode makes BaseLayer allocate a document-sized bitmap for this layer.
            Return DrawModes.Local
        End Function

        Public Overrides Sub Draw(e As DrawData)

            Select Case DirectCast(_settings, ForegroundBorderLayerSettings).BorderStyle

                Case BorderFlags.SingleSolid
                    ' Width and height drop by one because DrawRectangle with a one-pixel pen
                    ' covers width + 1 pixels. A 200 x 100 rectangle at 0, 0 is therefore outlined
                    ' from 0 to 199 and from 0 to 99, inside its bounds.
                    e.Graphics.DrawRectangle(DirectCast(_settings, ForegroundBorderLayerSettings).BorderPen1, e.DisplayRectangle.Left, e.DisplayRectangle.Top, e.DisplayRectangle.Width - 1, e.DisplayRectangle.Height - 1)

                Case BorderFlags.SingleDotted
                    ' The dotted, dash and 3D styles are drawn with ControlPaint
                    ' using the Dotted, Dashed and Inset styles respectively, in BorderColor1.
                    ControlPaint.DrawBorder(e.Graphics, e.DisplayRectangle, DirectCast(_settings, ForegroundBorderLayerSettings).BorderColor1, ButtonBorderStyle.Dotted)

                Case BorderFlags.SingleDash
                    ControlPaint.DrawBorder(e.Graphics, e.DisplayRectangle, DirectCast(_settings, ForegroundBorderLayerSettings).BorderColor1, ButtonBorderStyle.Dashed)

                Case BorderFlags.Single3D
                    ControlPaint.DrawBorder(e.Graphics, e.DisplayRectangle, DirectCast(_settings, ForegroundBorderLayerSettings).BorderColor1, ButtonBorderStyle.Inset)

                Case BorderFlags.DoubleSolid
                    ' DoubleSolid writes a black text notice at (2, 2) instead of a border. It
                    ' takes its font from a control on the main form, so that form must exist when
                    ' this draws.
                    e.Graphics.DrawString("BORDER NOT AVAILABLE", Common.Forms.Main.graBackground_Backdrop_Simple_GradientDirection_BackwardDiagonal.Font, Brushes.Black, 2, 2)


            End Select

        End Sub

        ''' <summary>
        ''' Each color setter also replaces its pen, disposing the old one, so BorderPen1 and
        ''' BorderPen2 always match the current colors. The pens are not serialized.
        ''' </summary>
        Public Class ForegroundBorderLayerSettings
            Inherits LayerSettings

            Public Sub New(parent As ForegroundBorderLayer)
                MyBase.New(parent)
            End Sub

            Public Sub New()
            End Sub


            ''' <summary>
            ''' The default SingleSolid matches the DefaultValue attribute, so a fresh layer draws a
            ''' solid one-pixel outline.
            ''' </summary>
            Private _borderStyle As BorderFlags = BorderFlags.SingleSolid
            <Category("")>
            <Description("")>
            <Browsable(True)>
            <DefaultValue(GetType(BorderFlags), "SingleSolid")>
            Public Property BorderStyle As BorderFlags
                Get
                    Return _borderStyle
                End Get
                Set(value As BorderFlags)
                    _borderStyle = value
                    OnPropertyChanged(PropertyChangedTypes.Border)
                End Set
            End Property

            Private _borderColor1 As Color = Color.Black
            <Category("")>
            <Description("")>
            <Browsable(True)>
            <DefaultValue(GetType(Color), "Black")>
            Public Property BorderColor1 As Color
                Get
                    Return _borderColor1
                End Get
                Set(v As Color)
                    _borderColor1 = v
                    _borderPen1.Dispose()
                    _borderPen1 = New Pen(_borderColor1)
                    OnPropertyChanged(PropertyChangedTypes.Border)
                End Set
            End Property

            Private _borderColor2 As Color = Color.White
            <Category("")>
            <Description("")>
            <Browsable(True)>
            <DefaultValue(GetType(Color), "White")>
            Public Property BorderColor2 As Color
                Get
                    Return _borderColor2
                End Get
                Set(v As Color)
                    _borderColor2 = v
                    _borderPen2.Dispose()
                    _borderPen2 = New Pen(_borderColor2)
                    OnPropertyChanged(PropertyChangedTypes.Border)
                End Set
            End Property

            ''' <summary>
            ''' Created in the same color as _borderColor1's default, so the pen and the color agree
            ''' before any setter runs.
            ''' </summary>
            Private _borderPen1 As New Pen(Color.Black)
            <JsonIgnore>
            <XmlIgnore>
            Public ReadOnly Property BorderPen1 As Pen
                Get
                    Return _borderPen1
                End Get
            End Property

            ''' <summary>
            ''' Likewise starts white to match _borderColor2's default, and the BorderColor2 setter
            ''' replaces it.
            ''' </summary>
            Private _borderPen2 As New Pen(Color.White)
            <JsonIgnore>
            <XmlIgnore>
            Public ReadOnly Property BorderPen2 As Pen
                Get
                    Return _borderPen2
                End Get
            End Property

        End Class

    End Class

End Namespace
