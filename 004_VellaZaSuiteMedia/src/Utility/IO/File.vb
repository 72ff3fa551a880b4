Imports System.IO

Namespace Utility.IO
Friend Class File
    ''' <summary>Gets a value indicating whether the specified file exists.</summary>
    ''' <param name="fileName">The file to check. This is a full path. If null (Nothing in Visual Basic) or empty, false is returned.</param>
    ''' <returns>True if the specified file exists; false otherwise. This method always returns false if any error occurs while trying to determine if the file exists.</returns>
    Friend Shared Function Exists(ByVal fileName As String) As Boolean
        If fileName Is Nothing OrElse fileName.Length = 0 Then
            Return False
        End If
        Try
            Return System.IO.File.Exists(fileName)
        Catch ex As Exception
            Return False
        End Try
    End Function ' Exists()

    ''' <summary>Deletes the file specified as path.</summary>
    ''' <param name="fileName">Full path to the file to delete.</param>
    ''' <param name="deleteToRecycleBin">Specify whether the file should be moved to the Recycle Bin or deleted permanently.</param>
    ''' <returns>True if file has been deleted or does not exist; false otherwise.</returns>
    Public Shared Function Delete(ByVal fileName As String, ByVal deleteToRecycleBin As Boolean) As Boolean
        If fileName Is Nothing OrElse fileName.Length = 0 Then
            Throw New ArgumentException("fileName is null (Nothing in Visual Basic) or empty.", "fileName")
        End If
        If Exists(fileName) = False Then
            Return True
        End If
        Try
            If deleteToRecycleBin Then
                ' Only error dialogs are shown. A user cancel raises an exception, so it returns
                ' False like any other failure.
                My.Computer.FileSystem.DeleteFile(fileName, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin, FileIO.UICancelOption.ThrowException)
            Else
                System.IO.File.Delete(fileName)
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function ' Delete()
End Class

End Namespace
