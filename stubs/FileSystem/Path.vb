' Stand-in for the maker's VellaZa.Suite.FileSystem library (not in this repository): IO.Path, which
' files importing VellaZa.Suite.FileSystem reach as "IO.Path".
Namespace VellaZa.Suite.FileSystem.IO

    Public NotInheritable Class Path

        Public Shared Function GetFileNameWithoutExtension(ByVal path As String) As String
            Return System.IO.Path.GetFileNameWithoutExtension(path)
        End Function

    End Class

End Namespace
