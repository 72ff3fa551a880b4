' Stand-in for the maker's VellaZa.Suite.FileSystem library (not in this repository): Clipboard,
' which puts text or an image on the system clipboard, trying again while the clipboard is busy.
Imports System.Windows.Forms

Namespace VellaZa.Suite.FileSystem

    Public NotInheritable Class Clipboard

        Private Const RETRY_DELAY As Integer = 100

        ''' <summary>
        ''' Puts the text on the clipboard, trying up to retries times. True when it worked.
        ''' </summary>
        Public Shared Function SetText(ByVal text As String, ByVal retries As Integer) As Boolean
            Return SetText(text, TextDataFormat.UnicodeText, retries)
        End Function

        ''' <summary>
        ''' Puts the text on the clipboard in the given format, trying up to retries times.
        ''' </summary>
        Public Shared Function SetText(ByVal text As String, ByVal format As TextDataFormat, ByVal retries As Integer) As Boolean
            Return Attempt(Sub() System.Windows.Forms.Clipboard.SetText(text, format), retries)
        End Function

        ''' <summary>
        ''' Puts the image on the clipboard, trying up to retries times. True when it worked.
        ''' </summary>
        Public Shared Function SetImage(ByVal image As System.Drawing.Image, Optional ByVal retries As Integer = 1) As Boolean
            Return Attempt(Sub() System.Windows.Forms.Clipboard.SetImage(image), retries)
        End Function

        Private Shared Function Attempt(ByVal action As Action, ByVal retries As Integer) As Boolean
            For i = 1 To Math.Max(1, retries)
                Try
                    action()
                    Return True
                Catch ex As Exception
                    If i < retries Then System.Threading.Thread.Sleep(RETRY_DELAY)
                End Try
            Next
            Return False
        End Function

    End Class

End Namespace
