' Stand-in for the maker's VellaZa.Suite.FileSystem library (not in this repository): IO.Directory
' with Create and GetFilesFast, which lists the files of a folder as FileItems.
Namespace VellaZa.Suite.FileSystem.IO

    Public Class Directory

        ''' <summary>
        ''' Creates the folder and any missing parents. True when the folder exists afterwards.
        ''' </summary>
        Public Shared Function Create(ByVal path As String) As Boolean
            Try
                System.IO.Directory.CreateDirectory(path)
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>
        ''' The files in the folder that match the pattern, sorted by name. A missing or unreadable
        ''' folder gives an empty list.
        ''' </summary>
        Public Shared Function GetFilesFast(ByVal path As String, ByVal pattern As String, ByVal searchOption As System.IO.SearchOption) As FileItems
            Dim result As New FileItems
            Try
                Dim files = System.IO.Directory.GetFiles(path, pattern, searchOption)
                Array.Sort(files, StringComparer.OrdinalIgnoreCase)
                For Each fileName In files
                    result.Items.Add(New FileItems.FileItem(fileName))
                Next
            Catch ex As Exception
            End Try
            Return result
        End Function

        Public Class FileItems

            Public ReadOnly Property Items As New List(Of FileItem)

            Public Class FileItem

                Public Sub New(ByVal pathAndFilename As String)
                    _pathAndFilename = pathAndFilename
                End Sub

                Private _pathAndFilename As String
                ''' <summary>The full path of the file.</summary>
                Public ReadOnly Property PathAndFilename As String
                    Get
                        Return _pathAndFilename
                    End Get
                End Property

                ''' <summary>The file name without its folder and extension.</summary>
                Public ReadOnly Property Name As String
                    Get
                        Return System.IO.Path.GetFileNameWithoutExtension(_pathAndFilename)
                    End Get
                End Property

            End Class

        End Class

    End Class

End Namespace
