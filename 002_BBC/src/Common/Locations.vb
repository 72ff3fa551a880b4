' Works out where the program keeps its folders and files and holds them in shared properties for
' the rest of the code. SetupPaths must run before any path is read: it uses the per-user
' application data folder, or folders beside the executable when IsPortable is set, and derives
' the file paths from those. InitialisePaths then creates the data folder and creates the PGO
' folder only when that first create call returns True. Web holds fixed web addresses.
Namespace Common

    Friend Class Locations
        ''' <summary>
        ''' Must be set before SetupPaths runs, because changing it later does not recompute any
        ''' stored path.
        ''' </summary>
        Friend Shared Property IsPortable As Boolean

        Friend Shared Sub SetupPaths()
            Path.Application = Application.StartupPath

            If Not IsPortable Then
                Path.ApplicationData = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Desktop BBC News")
                Path.PGO = IO.Path.Combine(Path.ApplicationData, "PGO")
            Else
                Path.ApplicationData = IO.Path.Combine(Path.Application, "Settings")
                Path.PGO = IO.Path.Combine(Path.Application, "PGO")
            End If

            File.Application = Application.ExecutablePath

            ' Settings and ReadFeeds follow ApplicationData, so they move with portable mode,
            ' while the manual always sits beside the executable.
            File.Settings = IO.Path.Combine(Path.ApplicationData, "Settings.jso")
            File.ReadFeeds = IO.Path.Combine(Path.ApplicationData, "ReadFeeds.ini")
            File.Manual = IO.Path.Combine(Path.Application, "Desktop BBC News.txt")
        End Sub

        Friend Shared Sub InitialisePaths()
            If VellaZa.Suite.FileSystem.IO.Directory.Create(Path.ApplicationData) Then
                VellaZa.Suite.FileSystem.IO.Directory.Create(Path.PGO)
            End If
        End Sub

        Friend Class Path
            Friend Shared Property Application As String
            Friend Shared Property ApplicationData As String
            Friend Shared Property PGO As String
        End Class

        Friend Class File
            Friend Shared Property Application As String
            Friend Shared Property Settings As String
            Friend Shared Property ReadFeeds As String
            Friend Shared Property Manual As String

            ''' <summary>
            ''' This is a bare file name, and nothing here combines it with the PGO folder.
            ''' </summary>
            Friend Const PGO_Default As String = "Default.pgo"
        End Class

        Friend Class Web
            Friend Const Website As String = "http://vendor.example/"
            Friend Const Software As String = "http://software.vendor.example/"
            Friend Const Forum As String = "http://forum.vendor.example/"
            Friend Const Donate As String = "http://vendor.example/donate"

            Friend Const ExceptionSubmission As String = "http://reports.vendor.example/submit.php"

            Friend Const ProductUrl As String = "http://software.vendor.example/?id=desktopbbcnews"
            Friend Const CheckForUpdate As String = "http://software.vendor.example/?id=desktopbbcnews&view=version"

            Friend Const BBCNews As String = "http://www.bbc.co.uk/news/"
        End Class

    End Class
End Namespace
