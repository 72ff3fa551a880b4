' Stand-in for the maker's VellaZa.Suite.FileSystem library (not in this repository): JSON load and
' save through Newtonsoft.Json. Type names are written where a declared type is not the object's own,
' so a list of an abstract base type keeps its concrete items; a Bitmap is written as its PNG bytes.
Imports System.Drawing
Imports Newtonsoft.Json

Namespace VellaZa.Suite.FileSystem.IO

    Partial Public Class File

        Public Class Serializer

            Public Enum SerializerOptions
                None = 0
                Indented = 1
            End Enum

            Private Shared Function CreateSettings(ByVal options As SerializerOptions) As JsonSerializerSettings
                Return New JsonSerializerSettings With {
                    .TypeNameHandling = TypeNameHandling.Auto,
                    .Converters = {New BitmapConverter()},
                    .Formatting = If(options = SerializerOptions.Indented, Formatting.Indented, Formatting.None)}
            End Function

            ''' <summary>
            ''' Reads the file as JSON. Nothing when the file is missing or can't be read.
            ''' </summary>
            Public Shared Function LoadJson(Of T)(ByVal fileName As String, ByVal options As SerializerOptions) As T
                Try
                    If Not System.IO.File.Exists(fileName) Then Return Nothing
                    Return JsonConvert.DeserializeObject(Of T)(System.IO.File.ReadAllText(fileName), CreateSettings(options))
                Catch ex As Exception
                    Return Nothing
                End Try
            End Function

            ''' <summary>
            ''' Writes the object as JSON. Returns an empty string when it worked, else the error.
            ''' </summary>
            Public Shared Function SaveJson(ByVal value As Object, ByVal fileName As String, ByVal options As SerializerOptions) As String
                Try
                    System.IO.File.WriteAllText(fileName, JsonConvert.SerializeObject(value, CreateSettings(options)))
                    Return String.Empty
                Catch ex As Exception
                    Return ex.Message
                End Try
            End Function

            Private Class BitmapConverter
                Inherits JsonConverter(Of Bitmap)

                Public Overrides Sub WriteJson(ByVal writer As JsonWriter, ByVal value As Bitmap, ByVal serializer As JsonSerializer)
                    Using stream As New System.IO.MemoryStream()
                        value.Save(stream, Imaging.ImageFormat.Png)
                        writer.WriteValue(stream.ToArray())
                    End Using
                End Sub

                Public Overrides Function ReadJson(ByVal reader As JsonReader, ByVal objectType As Type, ByVal existingValue As Bitmap, ByVal hasExistingValue As Boolean, ByVal serializer As JsonSerializer) As Bitmap
                    Dim bytes = serializer.Deserialize(Of Byte())(reader)
                    ' GDI+ reads a Bitmap's stream while the Bitmap lives, so the stream stays open.
                    Return If(bytes Is Nothing, Nothing, New Bitmap(New System.IO.MemoryStream(bytes)))
                End Function
            End Class

        End Class

    End Class

End Namespace
