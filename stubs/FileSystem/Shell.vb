' Stand-in for the maker's VellaZa.Suite.FileSystem library (not in this repository): Shell, which
' hands an address or a file to the system's handler (xdg-open on Unix).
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
            ' Mono's shell execute runs no handler for an address, so on Unix xdg-open gets the target.
            Dim info = If(System.Environment.OSVersion.Platform = System.PlatformID.Unix,
                          New System.Diagnostics.ProcessStartInfo("xdg-open", """" & target & """"),
                          New System.Diagnostics.ProcessStartInfo(target) With {.UseShellExecute = True})
            Try
                Using process = System.Diagnostics.Process.Start(info)
                End Using
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

    End Class

End Namespace
