' Stand-in for the maker's VellaZa.Suite.Controls library (not in this repository): SimpleLabel, a colour
' swatch that lets the user pick a colour with the standard colour dialog, and the event arguments of
' the colour picker.
Imports System.Drawing
Imports System.Windows.Forms
Imports VellaZa.Suite.Controls.Forms.Controls.PopupContainers

Namespace VellaZa.Suite.Controls.Forms.Controls.PopupContainers

    ''' <summary>Holds the event arguments of the colour picker.</summary>
    Public NotInheritable Class ColorPickerContainer

        Private Sub New()
        End Sub

        Public Class ColorSelectedEventArgs
            Inherits EventArgs

            Public ReadOnly Property NewColor As Color

            Public Sub New(ByVal newColor As Color)
                Me.NewColor = newColor
            End Sub
        End Class

        Public Class ColorHoverEventArgs
            Inherits EventArgs

            Public ReadOnly Property Color As Color

            Public Sub New(ByVal color As Color)
                Me.Color = color
            End Sub
        End Class

    End Class

End Namespace

Namespace VellaZa.Suite.Controls

    ''' <summary>
    ''' A colour swatch showing SwatchColor (SwatchDefaultColor while SwatchColor is empty). When SwatchPicker
    ''' is set, clicking it opens the colour dialog and a chosen colour is shown and raised as ColorSelected.
    ''' The standard dialog offers no hovering, so ColorHover is raised by no picker here.
    ''' </summary>
    Public Class SimpleLabel
        Inherits Label

        Public Event ColorSelected(ByVal sender As Object, ByVal e As ColorPickerContainer.ColorSelectedEventArgs)
        Public Event ColorHover(ByVal sender As Object, ByVal e As ColorPickerContainer.ColorHoverEventArgs)

        Private _swatchColor As Color = Color.Empty
        Private _swatchDefaultColor As Color = Color.Empty
        Private _allowSwatchTransparencies As Boolean = True
        Private _borderColor As Color = SystemColors.ActiveCaption
        Private _swatchPicker As Boolean = True

        Public Sub New()
            MyBase.New()
            Me.SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        End Sub

        Public Property SwatchColor As Color
            Get
                Return _swatchColor
            End Get
            Set(ByVal value As Color)
                _swatchColor = value
                Me.Invalidate()
            End Set
        End Property

        Public Property SwatchDefaultColor As Color
            Get
                Return _swatchDefaultColor
            End Get
            Set(ByVal value As Color)
                _swatchDefaultColor = value
                Me.Invalidate()
            End Set
        End Property

        ''' <summary>When False, a picked colour is made fully opaque.</summary>
        Public Property AllowSwatchTransparencies As Boolean
            Get
                Return _allowSwatchTransparencies
            End Get
            Set(ByVal value As Boolean)
                _allowSwatchTransparencies = value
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

        ''' <summary>Whether clicking the swatch lets the user pick a colour.</summary>
        Public Property SwatchPicker As Boolean
            Get
                Return _swatchPicker
            End Get
            Set(ByVal value As Boolean)
                _swatchPicker = value
            End Set
        End Property

        ''' <summary>Exchanges this swatch's colour with the other swatch's; no event is raised.</summary>
        Public Sub SwapColorsWith(ByVal other As SimpleLabel)
            Dim otherColor As Color = other.SwatchColor
            other.SwatchColor = Me.SwatchColor
            Me.SwatchColor = otherColor
        End Sub

        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            MyBase.OnClick(e)
            If Not _swatchPicker OrElse Not Me.Enabled Then Return
            Using dialog As New ColorDialog() With {.Color = Me.DisplayedColor(), .FullOpen = True, .AnyColor = True}
                If dialog.ShowDialog(Me.FindForm()) <> DialogResult.OK Then Return
                Dim picked As Color = dialog.Color
                If Not _allowSwatchTransparencies Then picked = Color.FromArgb(255, picked)
                Me.SwatchColor = picked
                RaiseEvent ColorSelected(Me, New ColorPickerContainer.ColorSelectedEventArgs(picked))
            End Using
        End Sub

        Private Function DisplayedColor() As Color
            Return If(_swatchColor.IsEmpty, _swatchDefaultColor, _swatchColor)
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim r As New Rectangle(0, 0, Me.ClientSize.Width - 1, Me.ClientSize.Height - 1)
            If r.Width <= 2 OrElse r.Height <= 2 Then Return
            Dim c As Color = Me.DisplayedColor()
            If Not c.IsEmpty Then
                Using b As New SolidBrush(If(Me.Enabled, c, Color.FromArgb(96, c)))
                    e.Graphics.FillRectangle(b, r.X + 2, r.Y + 2, r.Width - 3, r.Height - 3)
                End Using
            End If
            Using p As New Pen(_borderColor)
                e.Graphics.DrawRectangle(p, r)
            End Using
        End Sub

    End Class

End Namespace
