Imports System.IO
Imports System.Net
Imports FreeImageAPI

Namespace Stubs

    Public MustInherit Class ShapeBase
        Public Property Name As String
    End Class

    Public Class CircleShape
        Inherits ShapeBase
        Public Property Radius As Integer
    End Class

    Public Class ShapeHolder
        Public Property Shapes As New List(Of ShapeBase)
    End Class

    Public Class StubsTests
        Implements IDisposable

        Private ReadOnly _folder As String = Path.Combine(Path.GetTempPath(), "vz-stubs-" & Guid.NewGuid().ToString("N"))

        Public Sub New()
            System.IO.Directory.CreateDirectory(_folder)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            System.IO.Directory.Delete(_folder, True)
        End Sub

        <Fact>
        Public Sub Ini_WriteThenRead_KeepsOtherKeysAndGivesDefaultForMissing()
            Dim file = Path.Combine(_folder, "read.ini")
            Assert.Equal(7, VellaZa.Suite.FileSystem.IO.File.INI.ReadInteger("Read", "a", 7, file))
            VellaZa.Suite.FileSystem.IO.File.INI.Write("Read", "a", 1, file)
            VellaZa.Suite.FileSystem.IO.File.INI.Write("Other", "a", 9, file)
            VellaZa.Suite.FileSystem.IO.File.INI.Write("Read", "b", 5, file)
            VellaZa.Suite.FileSystem.IO.File.INI.Write("Read", "a", 3, file)
            Assert.Equal(3, VellaZa.Suite.FileSystem.IO.File.INI.ReadInteger("Read", "a", 0, file))
            Assert.Equal(5, VellaZa.Suite.FileSystem.IO.File.INI.ReadInteger("Read", "b", 0, file))
            Assert.Equal(9, VellaZa.Suite.FileSystem.IO.File.INI.ReadInteger("Other", "a", 0, file))
            Assert.Equal(-1, VellaZa.Suite.FileSystem.IO.File.INI.ReadInteger("Read", "c", -1, file))
        End Sub

        <Fact>
        Public Sub LoadJson_MissingFile_GivesNothing()
            Assert.Null(VellaZa.Suite.FileSystem.IO.File.Serializer.LoadJson(Of ShapeHolder)(Path.Combine(_folder, "none.json"), VellaZa.Suite.FileSystem.IO.File.Serializer.SerializerOptions.None))
        End Sub

        <Fact>
        Public Sub Json_RoundTrip_KeepsSubclassInBaseTypeList()
            Dim file = Path.Combine(_folder, "shapes.json")
            Dim holder As New ShapeHolder
            holder.Shapes.Add(New CircleShape With {.Name = "c", .Radius = 4})
            Assert.Equal("", VellaZa.Suite.FileSystem.IO.File.Serializer.SaveJson(holder, file, VellaZa.Suite.FileSystem.IO.File.Serializer.SerializerOptions.Indented))
            Dim loaded = VellaZa.Suite.FileSystem.IO.File.Serializer.LoadJson(Of ShapeHolder)(file, VellaZa.Suite.FileSystem.IO.File.Serializer.SerializerOptions.None)
            Dim circle = Assert.IsType(Of CircleShape)(Assert.Single(loaded.Shapes))
            Assert.Equal(4, circle.Radius)
        End Sub

        <Theory>
        <InlineData("png", FREE_IMAGE_SAVE_FLAGS.PNG_Z_BEST_COMPRESSION)>
        <InlineData("jpg", FREE_IMAGE_SAVE_FLAGS.JPEG_QUALITYGOOD)>
        <InlineData("bmp", FREE_IMAGE_SAVE_FLAGS.BMP_SAVE_RLE)>
        <InlineData("tif", FREE_IMAGE_SAVE_FLAGS.TIFF_DEFLATE)>
        <InlineData("exr", FREE_IMAGE_SAVE_FLAGS.EXR_PIZ)>
        <InlineData("pnm", FREE_IMAGE_SAVE_FLAGS.PNM_SAVE_ASCII)>
        Public Sub FreeImage_SaveBitmap_WritesEachFormat(ByVal extension As String, ByVal flags As FREE_IMAGE_SAVE_FLAGS)
            Dim file = Path.Combine(_folder, "image." & extension)
            Using bitmap As New Bitmap(4, 3, Imaging.PixelFormat.Format32bppArgb)
                Using g = Graphics.FromImage(bitmap)
                    g.Clear(Color.Red)
                End Using
                Assert.True(FreeImage.SaveBitmap(bitmap, file, flags))
            End Using
            Dim bytes = System.IO.File.ReadAllBytes(file)
            Select Case extension
                Case "exr"
                    Assert.Equal(New Byte() {&H76, &H2F, &H31, &H1}, bytes.Take(4).ToArray())
                Case "pnm"
                    Assert.Equal("P3", Text.Encoding.ASCII.GetString(bytes, 0, 2))
                    Assert.StartsWith("255 0 0", String.Join(" ", Text.Encoding.ASCII.GetString(bytes).Split({" "c, vbLf(0)}, StringSplitOptions.RemoveEmptyEntries).Skip(4)))
                Case Else
                    Using read As New Bitmap(New MemoryStream(bytes))
                        Assert.Equal(New Size(4, 3), read.Size)
                        Dim pixel = read.GetPixel(1, 1)
                        Assert.True(pixel.R > 200 AndAlso pixel.B < 60, $"{extension}: {pixel}")
                    End Using
            End Select
        End Sub

        <Fact>
        Public Sub WebStandIn_AnswersProxiedFileAndQueryFile_And404ForMissing()
            System.IO.Directory.CreateDirectory(Path.Combine(_folder, "feeds.example", "news"))
            System.IO.File.WriteAllText(Path.Combine(_folder, "feeds.example", "news", "rss.xml"), "feed")
            System.IO.File.WriteAllText(Path.Combine(_folder, "feeds.example", "news", "rss.xml?view=version"), "2.0")
            Dim server As New WebStandIn.Server(_folder)
            server.Start(0)
            Try
                Using client As New WebClient With {.Proxy = New WebProxy("127.0.0.1", server.Port)}
                    Assert.Equal("feed", client.DownloadString("http://feeds.example/news/rss.xml"))
                    Assert.Equal("feed", client.DownloadString("http://feeds.example/news/rss.xml?other"))
                    Assert.Equal("2.0", client.DownloadString("http://feeds.example/news/rss.xml?view=version"))
                    Dim ex = Assert.Throws(Of WebException)(Sub() client.DownloadString("http://feeds.example/news/missing.xml"))
                    Assert.Equal(HttpStatusCode.NotFound, CType(ex.Response, HttpWebResponse).StatusCode)
                End Using
            Finally
                server.Stop()
            End Try
        End Sub

        <Theory>
        <InlineData("1.1", "1.0.", 1)>
        <InlineData("1.0", "1.0.", 0)>
        <InlineData("0.90", "0.91", -1)>
        <InlineData("0.10", "0.9", 1)>
        <InlineData("1.2.3", "1.10", -1)>
        Public Sub Updater_CompareVersions(ByVal latest As String, ByVal running As String, ByVal expected As Integer)
            Assert.Equal(expected, Math.Sign(VellaZa.Update.Updater.CompareVersions(latest, running)))
        End Sub

    End Class

End Namespace
