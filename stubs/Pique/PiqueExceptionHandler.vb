' Stand-in for the maker's VellaZa.Pique crash-reporting service (not in this repository): it shows
' the unhandled error to the user and sends nothing anywhere.
Imports System.Windows.Forms

Namespace VellaZa.Pique

    Public Class PiqueExceptionHandler

        Private ReadOnly _product As String
        Private ReadOnly _version As String

        ''' <summary>
        ''' The report address and domain are kept by the service; this stand-in sends nothing.
        ''' </summary>
        Public Sub New(ByVal address As String, ByVal product As String, ByVal version As String, ByVal domain As String)
            _product = product
            _version = version
        End Sub

        ''' <summary>Handles Application.ThreadException.</summary>
        Public Sub OnThreadException(ByVal sender As Object, ByVal e As System.Threading.ThreadExceptionEventArgs)
            Show(e.Exception)
        End Sub

        ''' <summary>Handles AppDomain.UnhandledException.</summary>
        Public Sub OnThreadExceptionAppDomain(ByVal sender As Object, ByVal e As UnhandledExceptionEventArgs)
            Show(TryCast(e.ExceptionObject, Exception))
        End Sub

        Private Sub Show(ByVal ex As Exception)
            Dim details = If(ex Is Nothing, "Unknown error.", ex.ToString())
            MessageBox.Show(String.Format("{0} {1} has met an error it did not expect.{2}{2}{3}", _product, _version, vbCrLf, details), _product & " Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Sub

    End Class

End Namespace
