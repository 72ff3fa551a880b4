' Stand-in for the maker's VellaZa.Suite.Metro library (not in this repository): the Metro labels,
' panel, buttons, radio button, check box, header and footer, as plain Windows Forms controls.
Imports System.Drawing
Imports System.Windows.Forms
Imports VellaZa.Suite.Metro.Themes

Namespace VellaZa.Suite.Metro.Forms.Controls

    ''' <summary>
    ''' A label in an accent colour (ThemeColor). Unless IgnoreTextFlags is set it draws its text with its
    ''' own flags (top left, word wrap, ellipsis) and ignores TextAlign and Image; with IgnoreTextFlags set it
    ''' draws as a plain Label.
    ''' </summary>
    Public Class MetroLabel
        Inherits Label

        Private _themeColor As AccentedColors = AccentedColors.Text
        Private _ignoreTextFlags As Boolean

        Public Sub New()
            MyBase.New()
            Me.ForeColor = Palette.ToColor(_themeColor)
        End Sub

        Public Property ThemeColor As AccentedColors
            Get
                Return _themeColor
            End Get
            Set(ByVal value As AccentedColors)
                _themeColor = value
                Me.ForeColor = Palette.ToColor(value)
            End Set
        End Property

        Public Property IgnoreTextFlags As Boolean
            Get
                Return _ignoreTextFlags
            End Get
            Set(ByVal value As Boolean)
                _ignoreTextFlags = value
                Me.Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            If _ignoreTextFlags Then
                MyBase.OnPaint(e)
            Else
                TextRenderer.DrawText(e.Graphics, Me.Text, Me.Font, Me.ClientRectangle, If(Me.Enabled, Me.ForeColor, SystemColors.GrayText), TextFormatFlags.Left Or TextFormatFlags.Top Or TextFormatFlags.WordBreak Or TextFormatFlags.EndEllipsis)
            End If
        End Sub

    End Class

    ''' <summary>A header label: HeaderSize sets its font size, ThemeColor its colour.</summary>
    Public Class MetroHeader
        Inherits MetroLabel

        Public Enum HeaderSizes
            H1
        End Enum

        Private _headerSize As HeaderSizes = HeaderSizes.H1

        Public Sub New()
            MyBase.New()
            Me.IgnoreTextFlags = True
        End Sub

        Public Property HeaderSize As HeaderSizes
            Get
                Return _headerSize
            End Get
            Set(ByVal value As HeaderSizes)
                _headerSize = value
                Me.Font = New Font(Me.Font.FontFamily, 18.0F, Me.Font.Style)
            End Set
        End Property

    End Class

    ''' <summary>
    ''' A panel whose BackgroundImage is drawn once, unscaled, in the bottom right corner, inset by
    ''' BackgroundImagePadding (X from the right edge, Y from the bottom edge).
    ''' </summary>
    Public Class MetroPanel
        Inherits Panel

        Private _backgroundImagePadding As Point

        Public Sub New()
            MyBase.New()
            Me.SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        End Sub

        Public Property BackgroundImagePadding As Point
            Get
                Return _backgroundImagePadding
            End Get
            Set(ByVal value As Point)
                _backgroundImagePadding = value
                Me.Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
            Dim img As Image = Me.BackgroundImage
            If img Is Nothing Then
                MyBase.OnPaintBackground(e)
                Return
            End If
            Using b As New SolidBrush(Me.BackColor)
                e.Graphics.FillRectangle(b, Me.ClientRectangle)
            End Using
            e.Graphics.DrawImage(img, Me.ClientSize.Width - img.Width - _backgroundImagePadding.X, Me.ClientSize.Height - img.Height - _backgroundImagePadding.Y, img.Width, img.Height)
        End Sub

    End Class

    ''' <summary>A flat button.</summary>
    Public Class MetroButton
        Inherits System.Windows.Forms.Button

        Public Sub New()
            MyBase.New()
            Me.FlatStyle = FlatStyle.Flat
            Me.FlatAppearance.BorderColor = SystemColors.ControlDark
        End Sub

    End Class

    Public Class MetroRadioButton
        Inherits RadioButton
    End Class

    Public Class MetroCheckBox
        Inherits CheckBox
    End Class

    ''' <summary>
    ''' A footer bar that, after SetupDefaultButtons, shows an okay and a cancel button at its right end
    ''' and raises OkayClicked or CancelClicked when they are clicked.
    ''' </summary>
    Public Class MetroFooter
        Inherits Panel

        Public Class OkayClickedEventArgs
            Inherits EventArgs
        End Class

        Public Class CancelClickedEventArgs
            Inherits EventArgs
        End Class

        Public Event OkayClicked(ByVal sender As Object, ByVal e As OkayClickedEventArgs)
        Public Event CancelClicked(ByVal sender As Object, ByVal e As CancelClickedEventArgs)

        Private _buttonOkayText As String = "&OK"
        Private _buttonCancelText As String = "&Cancel"
        Private _okay As System.Windows.Forms.Button
        Private _cancel As System.Windows.Forms.Button

        Public Property ButtonOkayText As String
            Get
                Return _buttonOkayText
            End Get
            Set(ByVal value As String)
                _buttonOkayText = value
                If _okay IsNot Nothing Then _okay.Text = value
            End Set
        End Property

        Public Property ButtonCancelText As String
            Get
                Return _buttonCancelText
            End Get
            Set(ByVal value As String)
                _buttonCancelText = value
                If _cancel IsNot Nothing Then _cancel.Text = value
            End Set
        End Property

        ''' <summary>Shows the okay and cancel buttons (once).</summary>
        Public Sub SetupDefaultButtons()
            If _okay IsNot Nothing Then Return
            _cancel = Me.CreateButton(_buttonCancelText, Me.Width - 88)
            _okay = Me.CreateButton(_buttonOkayText, Me.Width - 176)
            AddHandler _okay.Click, Sub(s, e) RaiseEvent OkayClicked(Me, New OkayClickedEventArgs())
            AddHandler _cancel.Click, Sub(s, e) RaiseEvent CancelClicked(Me, New CancelClickedEventArgs())
        End Sub

        Private Function CreateButton(ByVal text As String, ByVal left As Integer) As System.Windows.Forms.Button
            Dim b As New System.Windows.Forms.Button() With {
                .Text = text,
                .Size = New Size(80, 26),
                .Location = New Point(left, (Me.Height - 26) \ 2),
                .Anchor = AnchorStyles.Top Or AnchorStyles.Right,
                .FlatStyle = FlatStyle.Flat,
                .BackColor = SystemColors.Control,
                .ForeColor = SystemColors.ControlText
            }
            Me.Controls.Add(b)
            Return b
        End Function

    End Class

End Namespace
