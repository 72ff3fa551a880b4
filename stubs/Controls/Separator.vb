' Stand-in for the maker's VellaZa.Suite.Controls library (not in this repository): Separator, a caption
' followed by a horizontal line, and PictureBoxEx, a scrollable picture box.
Imports System.Drawing
Imports System.Windows.Forms

Namespace VellaZa.Suite.Controls

    ''' <summary>Draws its Text ("&amp;&amp;" shows as "&amp;") and a line from the text to the right edge.</summary>
    Public Class Separator
        Inherits Label

        Public Sub New()
            MyBase.New()
            Me.SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim flags As TextFormatFlags = TextFormatFlags.Left Or TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine
            TextRenderer.DrawText(e.Graphics, Me.Text, Me.Font, Me.ClientRectangle, If(Me.Enabled, Me.ForeColor, SystemColors.GrayText), flags)
            Dim lineLeft As Integer = If(Me.Text.Length > 0, TextRenderer.MeasureText(e.Graphics, Me.Text, Me.Font, Me.ClientSize, flags).Width + 4, 0)
            Dim y As Integer = Me.ClientSize.Height \ 2
            If lineLeft < Me.ClientSize.Width Then
                Using p As New Pen(SystemColors.ControlDark)
                    e.Graphics.DrawLine(p, lineLeft, y, Me.ClientSize.Width - 1, y)
                End Using
            End If
        End Sub

    End Class

    ''' <summary>Shows Image at its natural size; with AutoScroll a larger image can be scrolled.</summary>
    Public Class PictureBoxEx
        Inherits Panel

        Private _image As Image

        Public Sub New()
            MyBase.New()
            Me.SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
        End Sub

        Public Property Image As Image
            Get
                Return _image
            End Get
            Set(ByVal value As Image)
                _image = value
                Me.AutoScrollMinSize = If(value Is Nothing, Size.Empty, value.Size)
                Me.Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnScroll(ByVal se As ScrollEventArgs)
            MyBase.OnScroll(se)
            Me.Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If _image Is Nothing Then Return
            Dim p As Point = Me.AutoScrollPosition
            e.Graphics.DrawImage(_image, p.X, p.Y, _image.Width, _image.Height)
        End Sub

    End Class

End Namespace
