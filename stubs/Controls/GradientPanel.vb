' Stand-in for the maker's VellaZa.Suite.Controls library (not in this repository): GradientPanel, a
' panel that paints a linear gradient (StartColor to EndColor, or through MiddleColor with the Vertical
' PanelStyle), its borders, an image and a watermark.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms

Namespace VellaZa.Suite.Controls

    Public Class GradientPanel
        Inherits Panel

        ''' <summary>Which borders to draw; the edge flags and the Highlight/Lowlight flags combine.</summary>
        <Flags()>
        Public Enum BorderFlags
            None = 0
            Top = 1
            Bottom = 2
            Right = 4
            Sunken = 8
            SingleSolid = 16
            SingleDotted = 32
            SingleDash = 64
            Single3D = 128
            DoubleSolid = 256
            LowlightBottomLeft = 4096
            HighlightTopRight = 8192
        End Enum

        ''' <summary>Where the watermark is drawn.</summary>
        Public Enum ImageAlignmentFlag
            MiddleRight
        End Enum

        ''' <summary>
        ''' None: StartColor to EndColor in GradientDirection. Vertical: StartColor, MiddleColor (across the
        ''' middle band) and EndColor from top to bottom.
        ''' </summary>
        Public Enum GradientStyle
            None
            Vertical
        End Enum

        Private _startColor As Color = SystemColors.ControlLightLight
        Private _middleColor As Color = Color.Empty
        Private _endColor As Color = SystemColors.Control
        Private _gradientDirection As LinearGradientMode = LinearGradientMode.Horizontal
        Private _displayGradient As Boolean = True
        Private _borderStyle As BorderFlags = BorderFlags.None
        Private _borderColor As Color = SystemColors.ControlDark
        Private _borderHighlight As Color = SystemColors.ControlDark
        Private _borderLowlight As Color = SystemColors.ControlLightLight
        Private _image As Image
        Private _watermark As Image
        Private _watermarkAlignment As ImageAlignmentFlag = ImageAlignmentFlag.MiddleRight
        Private _titleColor As Color = SystemColors.ControlText
        Private _titleFont As Font = New Font("Arial", 12.0F, FontStyle.Bold)
        Private _highlightBottom As Integer
        Private _panelStyle As GradientStyle = GradientStyle.None

        Public Sub New()
            MyBase.New()
            Me.SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
        End Sub

#Region " Properties "

        Public Property StartColor As Color
            Get
                Return _startColor
            End Get
            Set(ByVal value As Color)
                _startColor = value
                Me.Invalidate()
            End Set
        End Property

        ''' <summary>The colour across the middle of a Vertical PanelStyle gradient.</summary>
        Public Property MiddleColor As Color
            Get
                Return _middleColor
            End Get
            Set(ByVal value As Color)
                _middleColor = value
                Me.Invalidate()
            End Set
        End Property

        Public Property EndColor As Color
            Get
                Return _endColor
            End Get
            Set(ByVal value As Color)
                _endColor = value
                Me.Invalidate()
            End Set
        End Property

        Public Property GradientDirection As LinearGradientMode
            Get
                Return _gradientDirection
            End Get
            Set(ByVal value As LinearGradientMode)
                _gradientDirection = value
                Me.Invalidate()
            End Set
        End Property

        Public Property PanelStyle As GradientStyle
            Get
                Return _panelStyle
            End Get
            Set(ByVal value As GradientStyle)
                _panelStyle = value
                Me.Invalidate()
            End Set
        End Property

        ''' <summary>When False the panel is filled with BackColor instead of the gradient.</summary>
        Public Property DisplayGradient As Boolean
            Get
                Return _displayGradient
            End Get
            Set(ByVal value As Boolean)
                _displayGradient = value
                Me.Invalidate()
            End Set
        End Property

        ''' <summary>Height of a white sheen drawn over the bottom of the panel; 0 for none.</summary>
        Public Property HighlightBottom As Integer
            Get
                Return _highlightBottom
            End Get
            Set(ByVal value As Integer)
                _highlightBottom = value
                Me.Invalidate()
            End Set
        End Property

        Public Shadows Property BorderStyle As BorderFlags
            Get
                Return _borderStyle
            End Get
            Set(ByVal value As BorderFlags)
                _borderStyle = value
                Me.Invalidate()
            End Set
        End Property

        Public Property BorderColor As Color
            Get
                Return _borderColor
            End Get
            Set(ByVal value As Color)
                _borderColor = value
                Me.Invalidate()
            End Set
        End Property

        ''' <summary>Colour of the top and right edges with HighlightTopRight.</summary>
        Public Property BorderHighlight As Color
            Get
                Return _borderHighlight
            End Get
            Set(ByVal value As Color)
                _borderHighlight = value
                Me.Invalidate()
            End Set
        End Property

        ''' <summary>Colour of the bottom and left edges with LowlightBottomLeft.</summary>
        Public Property BorderLowlight As Color
            Get
                Return _borderLowlight
            End Get
            Set(ByVal value As Color)
                _borderLowlight = value
                Me.Invalidate()
            End Set
        End Property

        ''' <summary>An image drawn at the left, vertically centred.</summary>
        Public Property Image As Image
            Get
                Return _image
            End Get
            Set(ByVal value As Image)
                _image = value
                Me.Invalidate()
            End Set
        End Property

        Public Property Watermark As Image
            Get
                Return _watermark
            End Get
            Set(ByVal value As Image)
                _watermark = value
                Me.Invalidate()
            End Set
        End Property

        Public Property WatermarkAlignment As ImageAlignmentFlag
            Get
                Return _watermarkAlignment
            End Get
            Set(ByVal value As ImageAlignmentFlag)
                _watermarkAlignment = value
                Me.Invalidate()
            End Set
        End Property

        Public Property TitleColor As Color
            Get
                Return _titleColor
            End Get
            Set(ByVal value As Color)
                _titleColor = value
                Me.Invalidate()
            End Set
        End Property

        Public Property TitleFont As Font
            Get
                Return _titleFont
            End Get
            Set(ByVal value As Font)
                _titleFont = value
                Me.Invalidate()
            End Set
        End Property

#End Region

#Region " Painting "

        Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
            Dim r As Rectangle = Me.ClientRectangle
            If r.Width <= 0 OrElse r.Height <= 0 Then Return
            If Not _displayGradient Then
                MyBase.OnPaintBackground(e)
                Return
            End If
            Dim vertical As Boolean = _panelStyle = GradientStyle.Vertical AndAlso Not _middleColor.IsEmpty
            Using brush As New LinearGradientBrush(r, _startColor, _endColor, If(vertical, LinearGradientMode.Vertical, _gradientDirection))
                If vertical Then
                    brush.InterpolationColors = New ColorBlend() With {
                        .Colors = New Color() {_startColor, _middleColor, _middleColor, _endColor},
                        .Positions = New Single() {0.0F, 0.3F, 0.7F, 1.0F}
                    }
                End If
                e.Graphics.FillRectangle(brush, r)
            End Using
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            Dim r As Rectangle = Me.ClientRectangle
            If r.Width <= 0 OrElse r.Height <= 0 Then Return

            If _highlightBottom > 0 Then
                Using b As New SolidBrush(Color.FromArgb(60, Color.White))
                    g.FillRectangle(b, 0, r.Height - _highlightBottom, r.Width, _highlightBottom)
                End Using
            End If

            If _watermark IsNot Nothing Then
                ' MiddleRight: against the right edge, vertically centred.
                g.DrawImage(_watermark, r.Width - _watermark.Width - 2, (r.Height - _watermark.Height) \ 2, _watermark.Width, _watermark.Height)
            End If

            If _image IsNot Nothing Then
                g.DrawImage(_image, 4, (r.Height - _image.Height) \ 2, _image.Width, _image.Height)
            End If

            Me.PaintBorders(g, r)
            MyBase.OnPaint(e)
        End Sub

        Private Sub PaintBorders(ByVal g As Graphics, ByVal r As Rectangle)
            Dim right As Integer = r.Width - 1
            Dim bottom As Integer = r.Height - 1
            Using pen As New Pen(_borderColor)
                If (_borderStyle And BorderFlags.Top) <> 0 Then g.DrawLine(pen, 0, 0, right, 0)
                If (_borderStyle And BorderFlags.Bottom) <> 0 Then g.DrawLine(pen, 0, bottom, right, bottom)
                If (_borderStyle And BorderFlags.Right) <> 0 Then g.DrawLine(pen, right, 0, right, bottom)
                If (_borderStyle And BorderFlags.DoubleSolid) <> 0 Then
                    g.DrawRectangle(pen, 0, 0, right, bottom)
                    If right > 4 AndAlso bottom > 4 Then g.DrawRectangle(pen, 2, 2, right - 4, bottom - 4)
                End If
            End Using
            If (_borderStyle And BorderFlags.SingleSolid) <> 0 Then ControlPaint.DrawBorder(g, r, _borderColor, ButtonBorderStyle.Solid)
            If (_borderStyle And BorderFlags.SingleDotted) <> 0 Then ControlPaint.DrawBorder(g, r, _borderColor, ButtonBorderStyle.Dotted)
            If (_borderStyle And BorderFlags.SingleDash) <> 0 Then ControlPaint.DrawBorder(g, r, _borderColor, ButtonBorderStyle.Dashed)
            If (_borderStyle And BorderFlags.Single3D) <> 0 Then ControlPaint.DrawBorder3D(g, r, Border3DStyle.Etched)
            If (_borderStyle And BorderFlags.Sunken) <> 0 Then ControlPaint.DrawBorder3D(g, r, Border3DStyle.Sunken)
            If (_borderStyle And BorderFlags.HighlightTopRight) <> 0 Then
                Using pen As New Pen(_borderHighlight)
                    g.DrawLine(pen, 0, 0, right, 0)
                    g.DrawLine(pen, right, 0, right, bottom)
                End Using
            End If
            If (_borderStyle And BorderFlags.LowlightBottomLeft) <> 0 Then
                Using pen As New Pen(_borderLowlight)
                    g.DrawLine(pen, 0, bottom, right, bottom)
                    g.DrawLine(pen, 0, 0, 0, bottom)
                End Using
            End If
        End Sub

#End Region

    End Class

End Namespace
