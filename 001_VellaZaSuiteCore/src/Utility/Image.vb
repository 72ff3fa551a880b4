Option Explicit On
Option Strict On

Imports Drawing2D = VellaZa.Suite.Media.Drawing.Drawing2D

Namespace Utility

    Public Class Image

        Public Enum QualityModes
            ''' <summary>
            ''' Keeps the drawing defaults when resizing, the Media library's QualityModes.Default.
            ''' </summary>
            Original
        End Enum

        ''' <summary>
        ''' Loads the image through the Media library's Drawing2D.LoadImage: read into memory so the
        ''' file is not held open, resized to fit width by height when both are given, else as it is.
        ''' Nothing when the file is missing or not an image.
        ''' </summary>
        Public Shared Function LoadImage(ByVal fileName As String, ByVal width As Integer, ByVal height As Integer, ByVal backColor As System.Drawing.Color, ByVal quality As QualityModes) As System.Drawing.Image
            Return Drawing2D.LoadImage(fileName, width, height, backColor, Drawing2D.QualityModes.Default)
        End Function

    End Class

End Namespace
