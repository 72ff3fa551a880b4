' Loads an image from disk and returns Nothing instead of throwing.
Imports VellaZa.Suite.Core.ExtensionMethodsStringEmpty

Namespace Utility
Friend Class Drawing
    Friend Shared Function LoadImage(fileName As String) As Image
        If fileName.IsEmpty Then Return Nothing
        Try
            Dim img As Image = Image.FromFile(fileName)
            ' Copying and then disposing the original releases the file lock that Image.FromFile
            ' holds, so the file stays free to change.
            Dim cpy As New Bitmap(img)
            img.Dispose()
            Return cpy
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
End Class
End Namespace
