' Stand-in for the maker's VellaZa.Suite.FileSystem library (not in this repository): Shell, which
' hands an address or a file to the system's handler (xdg-open under Mono on Linux).
Namespace VellaZa.Suite.FileSystem

    Public NotInheritable Class Shell

        ''' <summary>
        ''' Opens the address in the system's default web browser. False when that fails.
        ''' </summary>
        Public Shared Function LaunchBrowser(ByVal url As String) As Boolean
            Return Launch(url)
        End Function

        ''' <summary>
        ''' Starts the system's handler for the target (an address, a mailto: link or a file).
        ''' False when that fails.
        ''' </summary>
        Public Shared Function Launch(ByVal target As String) As Boolean
            Try
                Using process = System.Diagnostics.Process.Start(New System.Diagnostics.ProcessStartInfo(target) With {.UseShellExecute = True})
                End Using
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

    End Class

End Namespace
