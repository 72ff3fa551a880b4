Imports System.Drawing.Text
Imports System.IO
Imports VellaZa.Suite.Media.Drawing
Imports Modes = VellaZa.Suite.Media.Drawing.Drawing2D.DrawModes

Namespace Media

    ''' <summary>
    ''' Each test gets its own empty folder for the images it writes; xUnit makes a new instance for
    ''' every test, so the constructor creates the folder and Dispose deletes it with its contents.
    ''' </summary>
    Public Class MediaTests
        Implements IDisposable

        Private ReadOnly _folder As String = Path.Combine(Path.GetTempPath(), "vz-media-" & Guid.NewGuid().ToString("N"))

        Public Sub New()
            Directory.CreateDirectory(_folder)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Directory.Delete(_folder, True)
        End Sub

        ''' <summary>
        ''' Returns a new 32-bit ARGB bitmap of one solid colour; the caller owns it.
        ''' </summary>
        Private Shared Function Filled(width As Integer, height As Integer, colour As Color) As Bitmap
            Dim bmp As New Bitmap(width, height)
            Using g = Graphics.FromImage(bmp)
                g.Clear(colour)
            End Using
            Return bmp
        End Function

        Private Shared Function Pixels(bmp As Bitmap) As IEnumerable(Of Color)
            ' The query is lazy and runs column by column, reading the bitmap only when
            ' enumerated, so it must be consumed before the bitmap is disposed.
            Return From x In Enumerable.Range(0, bmp.Width), y In Enumerable.Range(0, bmp.Height) Select bmp.GetPixel(x, y)
        End Function

        Private Function SavedPng(name As String, width As Integer, height As Integer) As String
            Dim file = Path.Combine(_folder, name)
            Filled(width, height, Color.Red).Save(file, Imaging.ImageFormat.Png)
            Return file
        End Function

        <Fact>
        Public Sub ColoursOverlayLightenDarkenAndOpacity()
            Dim white = Filled(4, 4, Color.White)
            ' ColourOverlay paints the given bitmap itself and returns that same instance, which
            ' is why the white source turns red.
            Assert.Same(white, Drawing2D.ColourOverlay(white, Color.Red, 255))
            Assert.Equal(Color.Red.ToArgb(), white.GetPixel(2, 2).ToArgb())
            Assert.Null(Drawing2D.ColourOverlay(Nothing, Color.Red, 255))

            ' Lightening keeps the alpha of 200 and the blue channel already at 255.
            Assert.Equal(Color.FromArgb(200, 178, 127, 255), Drawing2D.LightenColor(Color.FromArgb(200, 100, 0, 255), 50))
            ' Each expected channel is 84 percent of the input: 200 becomes 168, 100 becomes 84,
            ' and 255 becomes 214.2, kept as 214.
            Assert.Equal(Color.FromArgb(168, 84, 214), Drawing2D.DarkenColor(Color.FromArgb(200, 100, 255), 16))
            Assert.Throws(Of ArgumentOutOfRangeException)(Function() Drawing2D.LightenColor(Color.Red, 101))
            Assert.Throws(Of ArgumentOutOfRangeException)(Function() Drawing2D.DarkenColor(Color.Red, -1))

            Dim faded = Drawing2D.Opacity(Filled(2, 2, Color.Red), 0.5F).GetPixel(1, 1)
            ' Half opacity should give an alpha near 127.5, and the ranges allow for rounding
            ' either way.
            Assert.InRange(CInt(faded.A), 126, 129)
            Assert.InRange(CInt(faded.R), 250, 255)
            Assert.Null(Drawing2D.Opacity(Nothing, 0.5F))
        End Sub

        <Fact>
        Public Sub OutlinedTextIsMeasuredAndDrawnInTheBoxColours()
            Using bmp As New Bitmap(60, 40), g = Graphics.FromImage(bmp), font As New Font(FontFamily.GenericSansSerif, 14), rtb As New RichTextBox()
                Dim one = Drawing2D.MeasureCharacterOutlinedHeight(g, "A", font.FontFamily, font, 14)
                Assert.True(one > 0)
                ' Two characters measure twice one character's height plus one, and an empty
                ' string is one pixel wide.
                Assert.Equal(2 * one + 1, Drawing2D.MeasureStringOutlinedHeight(g, "AB", font.FontFamily, font, 14))
                Assert.Equal(1, Drawing2D.MeasureStringOutlinedWidth(g, "", font.FontFamily, font, 14))
                Assert.True(Drawing2D.MeasureStringOutlinedWidth(g, "AB", font.FontFamily, font, 14) > Drawing2D.MeasureStringOutlinedWidth(g, "A", font.FontFamily, font, 14))

                rtb.Text = "HI"
                rtb.SelectAll()
                rtb.SelectionColor = Color.Red
                rtb.SelectionBackColor = Color.Blue
                ' The hint is set before the call and checked again after it, so
                ' DrawStringOutlined must leave the Graphics hint as it found it.
                g.TextRenderingHint = TextRenderingHint.AntiAlias
                Drawing2D.DrawStringOutlined(g, rtb, TextRenderingHint.AntiAlias, font.FontFamily, font, 14, 5, 5)
                Assert.Equal(TextRenderingHint.AntiAlias, g.TextRenderingHint)
                ' Antialiased edge pixels blend, but pure red from the selection colour and pure
                ' blue from the selection back colour must still appear somewhere.
                Dim colours = Pixels(bmp).Select(Function(c) c.ToArgb()).ToList()
                Assert.Contains(Color.Red.ToArgb(), colours)
                Assert.Contains(Color.Blue.ToArgb(), colours)
            End Using
        End Sub

        <Fact>
        Public Sub GelDropFillsTheEllipseOnly()
            Using bmp As New Bitmap(100, 100), g = Graphics.FromImage(bmp)
                Drawing2D.DrawGelDrop(g, New RectangleF(0, 0, 100, 100), Color.Blue, True)
                ' The point (50, 60) lies inside the ellipse that fills the 100 by 100 square; it
                ' must be opaque and bluer than it is red.
                Dim centre = bmp.GetPixel(50, 60)
                Assert.Equal(255, CInt(centre.A))
                Assert.True(centre.B > centre.R)
                ' The corners lie outside the ellipse and keep the new bitmap's transparent
                ' pixels.
                Assert.Equal(0, CInt(bmp.GetPixel(1, 1).A))
                Assert.Equal(0, CInt(bmp.GetPixel(98, 98).A))
            End Using
        End Sub

        <Fact>
        Public Sub RotateBitmapTurnsClockwiseAndKeepsSize()
            ' The left half is red and the right half blue. Turned 90 degrees clockwise, the red
            ' half becomes the top half, so (10, 3) is red and (10, 16) is blue.
            Dim source = Filled(20, 20, Color.Blue)
            Using g = Graphics.FromImage(source)
                g.FillRectangle(Brushes.Red, 0, 0, 10, 20)
            End Using
            Dim turned = Drawing2D.RotateBitmap(source, 90)
            Assert.Equal(source.Size, turned.Size)
            Assert.Equal(Color.Red.ToArgb(), turned.GetPixel(10, 3).ToArgb())
            Assert.Equal(Color.Blue.ToArgb(), turned.GetPixel(10, 16).ToArgb())
        End Sub

        <Fact>
        Public Sub ThumbnailsAndLoadedImagesAreScaledToFit()
            Dim big = SavedPng("big.png", 40, 20), small = SavedPng("small.png", 10, 5)
            ' big is 40 by 20 and small is 10 by 5. Fitted into 20 by 20, both keep their 2:1
            ' shape and end at 20 by 10, so LoadImage halves big and doubles small.
            Using loaded = Drawing2D.LoadImage(big), scaled = Drawing2D.LoadImage(big, 20, 20), grown = CType(Drawing2D.LoadImage(small, 20, 20), Bitmap)
                Assert.Equal(New Size(40, 20), loaded.Size)
                Assert.Equal(New Size(20, 10), scaled.Size)
                Assert.Equal(New Size(20, 10), grown.Size)
                Assert.Equal(Color.Red.ToArgb(), grown.GetPixel(2, 2).ToArgb())
                Assert.Equal(Color.Red.ToArgb(), grown.GetPixel(17, 8).ToArgb())
            End Using
            Assert.Null(Drawing2D.LoadImage(Path.Combine(_folder, "missing.png")))
            ' A GIF loads with an indexed pixel format and is still scaled.
            Dim gif = Path.Combine(_folder, "small.gif")
            ' The red check below uses a range because the colour passes through the GIF's indexed
            ' palette.
            Filled(10, 5, Color.Red).Save(gif, Imaging.ImageFormat.Gif)
            Using grownGif = CType(Drawing2D.LoadImage(gif, 20, 20), Bitmap)
                Assert.InRange(CInt(grownGif.GetPixel(17, 8).R), 240, 255)
            End Using

            ' Unlike LoadImage, the thumbnail of the 10 by 5 image is not grown to fit 20 by 20;
            ' it keeps its own size.
            Assert.True(Drawing2D.CreateThumbnailToDisk(small, Path.Combine(_folder, "thumb.png"), 20, 20, Drawing2D.ThumbnailFormat.png, 90, False, False))
            Using thumb As New Bitmap(Path.Combine(_folder, "thumb.png"))
                Assert.Equal(New Size(10, 5), thumb.Size)
                Assert.Equal(Color.Red.ToArgb(), thumb.GetPixel(1, 1).ToArgb())
            End Using
            ' The call is given thumb.jpeg, yet the file is read back from thumb.jpg, as a JPEG
            ' scaled down to 20 by 10.
            Assert.True(Drawing2D.CreateThumbnailToDisk(big, Path.Combine(_folder, "thumb.jpeg"), 20, 20, Drawing2D.ThumbnailFormat.jpg, 90, False, True))
            Using thumb = Image.FromFile(Path.Combine(_folder, "thumb.jpg"))
                Assert.Equal(Imaging.ImageFormat.Jpeg.Guid, thumb.RawFormat.Guid)
                Assert.Equal(New Size(20, 10), thumb.Size)
            End Using
            Assert.False(Drawing2D.CreateThumbnailToDisk(Path.Combine(_folder, "missing.png"), Path.Combine(_folder, "t.gif"), 20, 20, Drawing2D.ThumbnailFormat.gif, 90, False, False))
        End Sub

        ''' <summary>
        ''' A 5 by 5 red square is drawn at (1, 1) into a 20 by 20 white area in each mode. The red
        ''' point must be covered and the white point left white; -1 skips the white check for the
        ''' modes tiled or stretched both ways.
        ''' </summary>
        <Theory>
        <InlineData(Modes.Clamp, 3, 3, 10, 10)>
        <InlineData(Modes.TopRight, 18, 3, 3, 3)>
        <InlineData(Modes.TileX, 18, 3, 3, 10)>
        <InlineData(Modes.TileY, 3, 18, 10, 3)>
        <InlineData(Modes.TileXY, 18, 18, -1, -1)>
        <InlineData(Modes.StretchX, 15, 3, 3, 10)>
        <InlineData(Modes.StretchY, 3, 15, 10, 3)>
        <InlineData(Modes.StretchXY, 15, 15, -1, -1)>
        Public Sub DrawImageFillsWhereItsModeSays(mode As Modes, redX As Integer, redY As Integer, whiteX As Integer, whiteY As Integer)
            Using target = Filled(20, 20, Color.White), g = Graphics.FromImage(target)
                Drawing2D.DrawImage(g, Filled(5, 5, Color.Red), 1, 1, 20, 20, mode)
                Assert.Equal(Color.Red.ToArgb(), target.GetPixel(redX, redY).ToArgb())
                If whiteX >= 0 Then Assert.Equal(Color.White.ToArgb(), target.GetPixel(whiteX, whiteY).ToArgb())
                ' A mode value of 99 throws ArgumentException, and this is checked in every case.
                Assert.Throws(Of ArgumentException)(Sub() Drawing2D.DrawImage(g, Filled(5, 5, Color.Red), 0, 0, 20, 20, CType(99, Modes)))
            End Using
        End Sub

        <Fact>
        Public Sub DrawCircleOutlinesTheBoundingSquare()
            Using bmp As New Bitmap(20, 20), g = Graphics.FromImage(bmp)
                ' The last argument, 5, is half the side of the bounding square, so the square
                ' runs from 2 to 12 on each axis. Its top middle (7, 2) and right middle (12, 7)
                ' lie on the outline, the centre (7, 7) stays empty, and (7, 14) lies outside.
                Shapes.DrawCircle(g, Color.Red, 2, 2, 5)
                Assert.Equal(Color.Red.ToArgb(), bmp.GetPixel(7, 2).ToArgb())
                Assert.Equal(Color.Red.ToArgb(), bmp.GetPixel(12, 7).ToArgb())
                Assert.Equal(0, CInt(bmp.GetPixel(7, 7).A))
                Assert.Equal(0, CInt(bmp.GetPixel(7, 14).A))
            End Using
        End Sub

    End Class

End Namespace
