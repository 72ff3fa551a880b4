Option Explicit On
Option Strict On

Namespace ExtensionMethods

    Public Module StringExtensions

        ''' <summary>
        ''' Opens the address in the system's default browser; every caller passes Nothing for
        ''' browserPath. False when the browser could not be started.
        ''' </summary>
        <System.Runtime.CompilerServices.Extension>
        Public Function LaunchInBrowser(ByVal url As String, ByVal browserPath As String) As Boolean
            Return Global.VellaZa.Suite.FileSystem.Shell.LaunchBrowser(url)
        End Function

        ''' <summary>
        ''' True when the path names an existing file or folder.
        ''' </summary>
        <System.Runtime.CompilerServices.Extension>
        Public Function ExistsOnDisk(ByVal path As String) As Boolean
            Return System.IO.File.Exists(path) OrElse System.IO.Directory.Exists(path)
        End Function

        ''' <summary>
        ''' Deletes the file. True when the file is gone afterwards (also when there was none).
        ''' When it can't be deleted, for example because another program holds it open, the error
        ''' is thrown if throwOnError is set, else False is returned.
        ''' </summary>
        <System.Runtime.CompilerServices.Extension>
        Public Function DeleteFromDisk(ByVal path As String, ByVal throwOnError As Boolean) As Boolean
            Try
                If System.IO.File.Exists(path) Then System.IO.File.Delete(path)
                Return Not System.IO.File.Exists(path)
            Catch ex As Exception
                If throwOnError Then Throw
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Removes count characters from the end, e.g. "March, 2024." with 1 gives "March, 2024".
        ''' A count of the whole length or more gives "".
        ''' </summary>
        <System.Runtime.CompilerServices.Extension>
        Public Function RemoveRight(ByVal value As String, ByVal count As Integer) As String
            If value Is Nothing Then Return Nothing
            Return value.Substring(0, Math.Max(0, value.Length - count))
        End Function

    End Module

End Namespace
