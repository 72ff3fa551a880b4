' Stand-in for the maker's VellaZa.Suite.Metro library (not in this repository): the theme colours
' (AccentedColors, MetroBackend.ActiveTheme.Colors) and a plain ToolStrip renderer.
Imports System.Drawing
Imports System.Windows.Forms

Namespace VellaZa.Suite.Metro.Themes

    ''' <summary>The accent colours a Metro label or header can be given through ThemeColor.</summary>
    Public Enum AccentedColors
        Text
        Color_2
        Blue
        Pink
        Green
        Yellow
        Violet
        Steel
        Gray
    End Enum

    Friend NotInheritable Class Palette

        ''' <summary>The colour an AccentedColors value stands for.</summary>
        Friend Shared Function ToColor(ByVal accent As AccentedColors) As Color
            Select Case accent
                Case AccentedColors.Text : Return Color.FromArgb(64, 64, 64)
                Case AccentedColors.Color_2 : Return Color.FromArgb(120, 120, 120)
                Case AccentedColors.Blue : Return Color.FromArgb(27, 161, 226)
                Case AccentedColors.Pink : Return Color.FromArgb(230, 113, 184)
                Case AccentedColors.Green : Return Color.FromArgb(51, 153, 51)
                Case AccentedColors.Yellow : Return Color.FromArgb(227, 162, 26)
                Case AccentedColors.Violet : Return Color.FromArgb(162, 0, 255)
                Case AccentedColors.Steel : Return Color.FromArgb(100, 118, 135)
                Case Else : Return Color.FromArgb(128, 128, 128)
            End Select
        End Function

    End Class

End Namespace

Namespace VellaZa.Suite.Metro.Themes.Renderers

    ''' <summary>A plain professional ToolStrip renderer; the argument sets rounded edges.</summary>
    Public Class MetroToolStripRender
        Inherits ToolStripProfessionalRenderer

        Public Sub New(ByVal roundedEdges As Boolean)
            MyBase.New()
            Me.RoundedEdges = roundedEdges
        End Sub

    End Class

End Namespace

Namespace VellaZa.Suite.Metro

    ''' <summary>The active theme, whose colours the programs read.</summary>
    Public NotInheritable Class MetroBackend

        Private Shared ReadOnly _activeTheme As New MetroTheme()

        Public Shared ReadOnly Property ActiveTheme As MetroTheme
            Get
                Return _activeTheme
            End Get
        End Property

        Public Class MetroTheme
            Public ReadOnly Property Colors As New ThemeColors()
        End Class

        Public Class ThemeColors
            ''' <summary>The accent colour (blue).</summary>
            Public ReadOnly Property Accent As Color = Themes.Palette.ToColor(Themes.AccentedColors.Blue)
            ''' <summary>A very light tint of the accent colour.</summary>
            Public ReadOnly Property AccentLightLight As Color = Color.FromArgb(222, 241, 251)
        End Class

    End Class

End Namespace
