' Stand-in for the maker's VellaZa.Suite.Metro library (not in this repository): the window buttons
' that a MetroForm shows in its top right corner (help, settings/menu, text and spacer buttons).
Imports System.Collections.ObjectModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace VellaZa.Suite.Metro.Forms.Controls.WindowButtons

    ''' <summary>A corner of a window button, for placing a menu next to it.</summary>
    Public Enum ButtonLocations
        BottomLeft
    End Enum

    ''' <summary>A flat button of the window-button strip; raises Clicked when clicked while enabled.</summary>
    Public Class Button
        Inherits Control

        Public Class ClickedEventArgs
            Inherits EventArgs
        End Class

        Public Event Clicked(ByVal sender As Object, ByVal e As ClickedEventArgs)

        Private _hover As Boolean

        Public Sub New()
            Me.New("")
        End Sub

        Public Sub New(ByVal caption As String)
            MyBase.New()
            Me.SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            Me.BackColor = Color.Transparent
            Me.TabStop = False
            Me.Margin = Padding.Empty
            Me.Text = caption
            Me.Size = Me.GetButtonSize()
        End Sub

        ''' <summary>The button's size: wide enough for its caption.</summary>
        Protected Overridable Function GetButtonSize() As Size
            Return New Size(Math.Max(24, TextRenderer.MeasureText(Me.Text, Me.Font).Width + 10), 22)
        End Function

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            Me.Size = Me.GetButtonSize()
            Me.Invalidate()
        End Sub

        ''' <summary>
        ''' The screen point at the given corner of the button, after moving the button's rectangle by
        ''' offsetX and offsetY and growing it by offsetWidth and offsetHeight.
        ''' </summary>
        Public Function GetButtonPoint(ByVal location As ButtonLocations, ByVal offsetX As Integer, ByVal offsetY As Integer, ByVal offsetWidth As Integer, ByVal offsetHeight As Integer) As Point
            Dim r As Rectangle = Me.RectangleToScreen(Me.ClientRectangle)
            r = New Rectangle(r.X + offsetX, r.Y + offsetY, r.Width + offsetWidth, r.Height + offsetHeight)
            Return New Point(r.Left, r.Bottom)
        End Function

        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            MyBase.OnClick(e)
            If Me.Enabled Then RaiseEvent Clicked(Me, New ClickedEventArgs())
        End Sub

        Protected Overrides Sub OnMouseEnter(ByVal e As EventArgs)
            MyBase.OnMouseEnter(e)
            _hover = True
            Me.Invalidate()
        End Sub

        Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
            MyBase.OnMouseLeave(e)
            _hover = False
            Me.Invalidate()
        End Sub

        Protected Overrides Sub OnEnabledChanged(ByVal e As EventArgs)
            MyBase.OnEnabledChanged(e)
            Me.Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            If _hover AndAlso Me.Enabled Then
                Using b As New SolidBrush(Color.FromArgb(40, SystemColors.ControlText))
                    e.Graphics.FillRectangle(b, Me.ClientRectangle)
                End Using
            End If
            TextRenderer.DrawText(e.Graphics, Me.Text, Me.Font, Me.ClientRectangle, If(Me.Enabled, SystemColors.ControlText, SystemColors.GrayText), TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine)
        End Sub

    End Class

    ''' <summary>The help button ("?").</summary>
    Public Class HelpButton
        Inherits Button
        Public Sub New()
            MyBase.New("?")
        End Sub
    End Class

    ''' <summary>The settings button: a menu glyph, or the given caption.</summary>
    Public Class SettingsButton
        Inherits Button
        Public Sub New()
            MyBase.New(ChrW(&H2261))
        End Sub
        Public Sub New(ByVal caption As String)
            MyBase.New(caption)
        End Sub
    End Class

    ''' <summary>A button showing a caption.</summary>
    Public Class TextButton
        Inherits Button
        Public Sub New(ByVal caption As String)
            MyBase.New(caption)
        End Sub
    End Class

    ''' <summary>An empty gap between buttons; it draws nothing and raises nothing.</summary>
    Public Class SpacerButton
        Inherits Button
        Public Sub New()
            MyBase.New()
            Me.Enabled = False
        End Sub
        Protected Overrides Function GetButtonSize() As Size
            Return New Size(8, 22)
        End Function
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        End Sub
    End Class

    ''' <summary>
    ''' The strip of window buttons in a MetroForm's top right corner. Buttons added to Buttons are shown
    ''' left to right in the order added, and the strip keeps its right edge 4 pixels from its parent's.
    ''' </summary>
    Public Class WindowButtonStrip
        Inherits Panel

        Private ReadOnly _buttons As ButtonCollection

        Public Sub New()
            MyBase.New()
            Me.BackColor = Color.Transparent
            Me.Size = New Size(0, 22)
            _buttons = New ButtonCollection(Me)
        End Sub

        Public ReadOnly Property Buttons As Collection(Of Button)
            Get
                Return _buttons
            End Get
        End Property

        ''' <summary>Lines the buttons up, sizes the strip to them and puts it in the top right corner.</summary>
        Friend Sub LayoutButtons()
            Dim x As Integer = 0
            For Each b As Button In _buttons
                b.Location = New Point(x, 0)
                x += b.Width
            Next
            Me.Size = New Size(x, 22)
            If Me.Parent IsNot Nothing Then Me.Location = New Point(Me.Parent.ClientSize.Width - x - 4, 2)
        End Sub

        Private Sub Button_SizeChanged(ByVal sender As Object, ByVal e As EventArgs)
            Me.LayoutButtons()
        End Sub

        Private Class ButtonCollection
            Inherits Collection(Of Button)

            Private ReadOnly _strip As WindowButtonStrip

            Public Sub New(ByVal strip As WindowButtonStrip)
                _strip = strip
            End Sub

            Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As Button)
                MyBase.InsertItem(index, item)
                _strip.Controls.Add(item)
                AddHandler item.SizeChanged, AddressOf _strip.Button_SizeChanged
                _strip.LayoutButtons()
            End Sub

            Protected Overrides Sub RemoveItem(ByVal index As Integer)
                RemoveHandler Me.Item(index).SizeChanged, AddressOf _strip.Button_SizeChanged
                _strip.Controls.Remove(Me.Item(index))
                MyBase.RemoveItem(index)
                _strip.LayoutButtons()
            End Sub

            Protected Overrides Sub SetItem(ByVal index As Integer, ByVal item As Button)
                Me.RemoveItem(index)
                Me.InsertItem(index, item)
            End Sub

            Protected Overrides Sub ClearItems()
                While Me.Count > 0
                    Me.RemoveItem(Me.Count - 1)
                End While
            End Sub
        End Class

    End Class

End Namespace
