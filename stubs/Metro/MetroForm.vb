' Stand-in for the maker's VellaZa.Suite.Metro library (not in this repository): MetroForm, a plain
' Windows Forms window that draws its title (and description, watermark) in the top of its client
' area, shows a strip of window buttons in the top right corner and lets given controls drag it.
Imports System.Drawing
Imports System.Windows.Forms
Imports VellaZa.Suite.Metro.Forms.Controls.WindowButtons

Namespace VellaZa.Suite.Metro.Forms

    Public Class MetroForm
        Inherits Form

        ''' <summary>The kind of window: the title is drawn large (Metro), medium (About) or small (Tool).</summary>
        Public Enum FormStyles
            Metro
            Tool
            About
        End Enum

        Private ReadOnly _windowButtons As WindowButtonStrip
        Private _formStyle As FormStyles = FormStyles.Metro
        Private _textLeftEdge As Integer = 16
        Private _textTopEdge As Integer = 5
        Private _textDescription As String = ""
        Private _watermarkImage As Image
        Private _watermarkImageOffset As Point
        Private _sizable As Boolean = True
        Private _closeBox As Boolean = True
        Private _resizeFix As Boolean

        Private _dragging As Boolean
        Private _dragCursorStart As Point
        Private _dragFormStart As Point

        Public Sub New()
            MyBase.New()
            Me.SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.AllPaintingInWmPaint, True)
            _windowButtons = New WindowButtonStrip()
            Me.Controls.Add(_windowButtons)
        End Sub

#Region " Properties "

        Public Property FormStyle As FormStyles
            Get
                Return _formStyle
            End Get
            Set(ByVal value As FormStyles)
                _formStyle = value
                Me.Invalidate()
            End Set
        End Property

        ''' <summary>The window buttons shown in the top right corner.</summary>
        Public ReadOnly Property WindowButtonsCollection As WindowButtonStrip
            Get
                Return _windowButtons
            End Get
        End Property

        Public Property WindowButtonsVisible As Boolean
            Get
                Return _windowButtons.Visible
            End Get
            Set(ByVal value As Boolean)
                _windowButtons.Visible = value
            End Set
        End Property

        ''' <summary>Left edge of the title drawn in the client area.</summary>
        Public Property TextLeftEdge As Integer
            Get
                Return _textLeftEdge
            End Get
            Set(ByVal value As Integer)
                _textLeftEdge = value
                Me.Invalidate()
            End Set
        End Property

        ''' <summary>Top edge of the title drawn in the client area.</summary>
        Public Property TextTopEdge As Integer
            Get
                Return _textTopEdge
            End Get
            Set(ByVal value As Integer)
                _textTopEdge = value
                Me.Invalidate()
            End Set
        End Property

        ''' <summary>A line drawn after the title, in a smaller grey font.</summary>
        Public Property TextDescription As String
            Get
                Return _textDescription
            End Get
            Set(ByVal value As String)
                _textDescription = value
                Me.Invalidate()
            End Set
        End Property

        ''' <summary>An image drawn behind the title, its top left corner at WatermarkImageOffset.</summary>
        Public Property WatermarkImage As Image
            Get
                Return _watermarkImage
            End Get
            Set(ByVal value As Image)
                _watermarkImage = value
                Me.Invalidate()
            End Set
        End Property

        Public Property WatermarkImageOffset As Point
            Get
                Return _watermarkImageOffset
            End Get
            Set(ByVal value As Point)
                _watermarkImageOffset = value
                Me.Invalidate()
            End Set
        End Property

        ''' <summary>Whether the user can resize the window (a sizable or a fixed single border).</summary>
        Public Property Sizable As Boolean
            Get
                Return _sizable
            End Get
            Set(ByVal value As Boolean)
                _sizable = value
                Me.FormBorderStyle = If(value, FormBorderStyle.Sizable, FormBorderStyle.FixedSingle)
            End Set
        End Property

        ''' <summary>Whether the title bar shows its close box (and control box).</summary>
        Public Property CloseBox As Boolean
            Get
                Return _closeBox
            End Get
            Set(ByVal value As Boolean)
                _closeBox = value
                Me.ControlBox = value
            End Set
        End Property

        ''' <summary>Kept as set; a plain Windows Forms window needs no resize fix.</summary>
        Public Property ResizeFix As Boolean
            Get
                Return _resizeFix
            End Get
            Set(ByVal value As Boolean)
                _resizeFix = value
            End Set
        End Property

#End Region

#Region " Form dragging "

        ''' <summary>Lets the user move the window by dragging any of the given controls with the left button.</summary>
        Public Sub AddFormDragger(ByVal ParamArray controls As Control())
            For Each c As Control In controls
                If c Is Nothing Then Continue For
                AddHandler c.MouseDown, AddressOf Me.Dragger_MouseDown
                AddHandler c.MouseMove, AddressOf Me.Dragger_MouseMove
                AddHandler c.MouseUp, AddressOf Me.Dragger_MouseUp
            Next
        End Sub

        ''' <summary>Undoes AddFormDragger for the given controls.</summary>
        Public Sub RemoveFormDragger(ByVal ParamArray controls As Control())
            For Each c As Control In controls
                If c Is Nothing Then Continue For
                RemoveHandler c.MouseDown, AddressOf Me.Dragger_MouseDown
                RemoveHandler c.MouseMove, AddressOf Me.Dragger_MouseMove
                RemoveHandler c.MouseUp, AddressOf Me.Dragger_MouseUp
            Next
            _dragging = False
        End Sub

        Private Sub Dragger_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
            If e.Button <> MouseButtons.Left Then Return
            _dragging = True
            _dragCursorStart = Control.MousePosition
            _dragFormStart = Me.Location
        End Sub

        Private Sub Dragger_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)
            If Not _dragging Then Return
            Dim p As Point = Control.MousePosition
            Me.Location = New Point(_dragFormStart.X + p.X - _dragCursorStart.X, _dragFormStart.Y + p.Y - _dragCursorStart.Y)
        End Sub

        Private Sub Dragger_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs)
            _dragging = False
        End Sub

#End Region

#Region " Layout and painting "

        Protected Overrides Sub OnLoad(ByVal e As EventArgs)
            MyBase.OnLoad(e)
            _windowButtons.LayoutButtons()
            _windowButtons.BringToFront()
        End Sub

        Protected Overrides Sub OnClientSizeChanged(ByVal e As EventArgs)
            MyBase.OnClientSizeChanged(e)
            If _windowButtons IsNot Nothing Then _windowButtons.LayoutButtons()
        End Sub

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            Me.Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If _watermarkImage IsNot Nothing Then e.Graphics.DrawImage(_watermarkImage, _watermarkImageOffset.X, _watermarkImageOffset.Y, _watermarkImage.Width, _watermarkImage.Height)
            Dim size As Single = If(_formStyle = FormStyles.Metro, 20.0F, If(_formStyle = FormStyles.About, 15.0F, 10.0F))
            Using titleFont As New Font(Me.Font.FontFamily, size), descriptionFont As New Font(Me.Font.FontFamily, 9.0F)
                Dim titleSize As Size = TextRenderer.MeasureText(e.Graphics, Me.Text, titleFont)
                TextRenderer.DrawText(e.Graphics, Me.Text, titleFont, New Point(_textLeftEdge, _textTopEdge), Me.ForeColor)
                If Not String.IsNullOrEmpty(_textDescription) Then
                    Dim descriptionSize As Size = TextRenderer.MeasureText(e.Graphics, _textDescription, descriptionFont)
                    TextRenderer.DrawText(e.Graphics, _textDescription, descriptionFont, New Point(_textLeftEdge + titleSize.Width, _textTopEdge + titleSize.Height - descriptionSize.Height - 2), SystemColors.GrayText)
                End If
            End Using
        End Sub

#End Region

    End Class

End Namespace
