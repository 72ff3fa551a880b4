Option Explicit On
Option Strict On

Namespace Utility

    Public Class Color

        Private Shared ReadOnly _random As New Random()

        ''' <summary>
        ''' An opaque colour with red, green and blue each picked at random from 0 to 255.
        ''' </summary>
        Public Shared Function GetRandomColor() As System.Drawing.Color
            SyncLock _random
                Return System.Drawing.Color.FromArgb(255, _random.Next(256), _random.Next(256), _random.Next(256))
            End SyncLock
        End Function

    End Class

End Namespace
