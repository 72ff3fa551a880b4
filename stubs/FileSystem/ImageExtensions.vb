' Stand-in for the maker's VellaZa.Suite.FileSystem library (not in this repository): the
' String.LoadAsImage extension, which loads an image file into a bitmap of the given pixel format.
Imports System.Drawing
Imports System.Runtime.CompilerServices

Namespace VellaZa.Suite.FileSystem

    Public Module ImageExtensions

        ''' <summary>
        ''' Loads the image file as a new bitmap in the pixel format, leaving the file unlocked.
        ''' Nothing when the file is missing or is not an image.
        ''' </summary>
        <Extension()>
        Public Function LoadAsImage(ByVal fileName As String, ByVal format As Imaging.PixelFormat) As System.Drawing.Image
            Try
                Using stream As New System.IO.MemoryStream(System.IO.File.ReadAllBytes(fileName)), source = System.Drawing.Image.FromStream(stream)
                    Dim result As New Bitmap(source.Width, source.Height, format)
                    Using g = Graphics.FromImage(result)
                        g.DrawImage(source, New Rectangle(0, 0, source.Width, source.Height))
                    End Using
                    Return result
                End Using
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

    End Module

End Namespace
