' Static GDI+ helpers for colour arithmetic, fading, outlined text, a glossy ellipse, rotation,
' and loading, scaling and tiling images. Loading and thumbnails share one path: LoadImage reads a
' file into memory, ScaleToFit computes the target rectangle, and the image is redrawn into a new
' bitmap with chosen quality settings, which CreateThumbnailToDisk then encodes to disk.
' DrawGelDrop builds its shading from LightenColor and DarkenColor, and DrawImage runs each image
' through Opacity before placing it according to a DrawModes value. Methods that return an image
' hand the caller a new bitmap to dispose, except ColourOverlay, which draws onto and returns the
' image it was given.
Imports System
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Drawing.Text
Imports System.IO
Imports System.Text
Imports System.Windows.Forms

Namespace Drawing

Public Class Drawing2D
    ''' <summary>
    ''' Thumbnail image formats.
    ''' </summary>
    Public Enum ThumbnailFormat
        ''' <summary>
        ''' Member names are lower case because CreateThumbnailToDisk uses the value's ToString() as
        ''' the file extension, so renaming a member changes the extension written.
        ''' </summary>
        jpg
        png
        gif
    End Enum ' ThumbnailFormat

    ''' <summary>
    ''' Specifies how an image will be drawn within
    ''' its allocated space.
    ''' </summary>
    Public Enum DrawModes
        ''' <summary>
        ''' DrawImage reads displayWidth and displayHeight as far-edge coordinates when tiling and
        ''' as target sizes when stretching; Clamp does not read them.
        ''' </summary>
        Clamp
        TopRight
        TileX
        TileY
        TileXY
        StretchX
        StretchY
        StretchXY
    End Enum ' DrawMode

    ''' <summary>
    ''' Quality settings affect how source images
    ''' are resized when drawn on screen. The 
    ''' performance impact is noticable when
    ''' displaying a large number of images.
    ''' </summary>
    Public Enum QualityModes
        ''' <summary>
        ''' LoadImage sets Graphics options only for Performance and HighQuality; Default keeps
        ''' whatever a new Graphics starts with.
        ''' </summary>
        [Default]
        Performance
        HighQuality
    End Enum ' QualityMode

#Region "Colours"
    ''' <summary>
    ''' Tints the image in place: a same-sized bitmap cleared to the colour at the given alpha (0 to
    ''' 255, or Color.FromArgb throws) is drawn over it, so the caller's image is changed and that
    ''' same object is returned.
    ''' </summary>
    Public Shared Function ColourOverlay(ByVal image As Image, ByVal overlayColour As Color, ByVal alpha As Integer) As Image

        If image Is Nothing Then
            Return Nothing
        End If
        Dim overlay As New Bitmap(image.Width, image.Height)
        Dim imageGraphics As Graphics = Graphics.FromImage(image)
        Dim overlayGraphics As Graphics = Graphics.FromImage(overlay)
        overlayGraphics.Clear(Color.FromArgb(alpha, overlayColour))
        imageGraphics.DrawImage(overlay, 0, 0)
        imageGraphics.Dispose()
        overlayGraphics.Dispose()
        overlay.Dispose()
        Return image
    End Function
#End Region ' Colours
#Region "Lighten Color"
    '''<summary>
    '''Takes Color(colorIn) and converts it to Color.
    '''percent is percent of how much lighten.
    '''</summary>
    Public Shared Function LightenColor(ByVal colorIn As Color, ByVal percent As Integer) As Color
        Dim alpha As Byte
        Dim red As Integer
        Dim green As Integer
        Dim blue As Integer

        ' Moves each channel the given percentage of the way toward 255 and keeps alpha; e.g.
        ' R=100 at 50% adds CInt(155/100*50)=CInt(77.5)=78 (VB rounds halves to even), giving 178.
        ' At 100 every channel becomes 255, so the result is white at the original alpha.
        If percent < 0 OrElse percent > 100 Then _
            Throw New ArgumentOutOfRangeException("percent")

        alpha = colorIn.A
        red = colorIn.R + CInt((255 - colorIn.R) / 100.0 * percent)
        green = colorIn.G + CInt((255 - colorIn.G) / 100.0 * percent)
        blue = colorIn.B + CInt((255 - colorIn.B) / 100.0 * percent)

        Return Color.FromArgb(alpha, red, green, blue)
    End Function
#End Region ' Lighten Color
#Region "Darken Color"
    '''<summary>
    '''Takes Color(colorIn) and converts it to Color.
    '''Percent is percent of how much Darken.
    '''</summary>
    Public Shared Function DarkenColor(ByVal colorIn As Color, ByVal percent As Integer) As Color
        Dim alpha As Byte
        Dim red As Integer
        Dim green As Integer
        Dim blue As Integer

        If percent < 0 OrElse percent > 100 Then
            Throw New ArgumentOutOfRangeException("percent")
        End If

        alpha = colorIn.A
        ' Removes the given percentage of each channel's own value, scaling toward 0; e.g. R=200
        ' at 16% subtracts 32, giving 168. At 100 the colour becomes black with the original
        ' alpha, and at 0 it is unchanged.
        red = colorIn.R - CInt(colorIn.R / 100.0 * percent)
        green = colorIn.G - CInt(colorIn.G / 100.0 * percent)
        blue = colorIn.B - CInt(colorIn.B / 100.0 * percent)

        Return Color.FromArgb(alpha, red, green, blue)
    End Function
#End Region ' Darken Color
#Region "Opacity"
    '''<summary>
    '''Takes Bitmap(bitmap) and Opacity(alpha) and converts it to Bitmap.
    '''alpha is float number. You can use value -> 0.0 to 1.0 [.1]
    '''</summary>
    Public Shared Function Opacity(ByVal bitmap As Bitmap, ByVal alpha As Single) As Bitmap
        If bitmap Is Nothing Then
            Return Nothing
        End If
        Dim w As Integer = bitmap.Width
        Dim h As Integer = bitmap.Height
        ' The result is always a new premultiplied 32-bit bitmap cleared to transparent, so the
        ' source is left untouched and the caller must dispose both.
        Dim tempImage As New Bitmap(w, h, PixelFormat.Format32bppPArgb)
        ' Matrix33 is the alpha-to-alpha entry of an otherwise identity colour matrix, so each
        ' pixel's alpha is multiplied by alpha while RGB stay as they are; 0.5 turns an opaque
        ' pixel about half transparent, 1.0 leaves it unchanged.
        Dim colorMatrix As New ColorMatrix() With {
            .Matrix33 = alpha
        }
        Dim attr As ImageAttributes = New ImageAttributes
        attr.SetColorMatrix(colorMatrix)

        Using tgraphic As Graphics = Graphics.FromImage(tempImage)
            tgraphic.Clear(Color.Transparent)
            tgraphic.DrawImage(bitmap, New Rectangle(0, 0, w, h), 0, 0, w, h, GraphicsUnit.Pixel, attr)
        End Using
        attr.Dispose()

        Return tempImage
    End Function
#End Region ' Opacity
#Region "Menu"
    Public Shared Function MeasureStringOutlinedWidth(ByVal graphics As Graphics, ByVal text As String, ByVal fontFamily As FontFamily, ByVal font As Font, ByVal emSize As Integer) As Integer

        If graphics Is Nothing Then _
    Throw New System.ArgumentNullException("graphics", "graphics is null (Nothing in Visual Basic).")

        '// Check parameters.
        If font Is Nothing Then _
            Throw New System.ArgumentNullException("font", "font is null (Nothing in Visual Basic).")

        Dim size As SizeF
        Dim strFormat As StringFormat = New StringFormat(StringFormat.GenericTypographic)

        Dim TotalWidth As Integer = 0

        ' Widths are measured one character at a time and summed, the same per-character advance
        ' DrawStringOutlined uses, rather than measuring the whole string at once. The running
        ' total is rounded after each addition and one pixel is added at the end, so an empty
        ' string yields 1.
        For Each c As Char In text

            strFormat.FormatFlags = StringFormatFlags.MeasureTrailingSpaces
            strFormat.Alignment = StringAlignment.Center

            size = graphics.MeasureString(CStr(c), font, -1, strFormat)
            TotalWidth = CInt(TotalWidth + size.Width)

        Next

        Return TotalWidth + 1

    End Function ' MeasureStringOutlinedWidth()

    Public Shared Function MeasureStringOutlinedHeight(ByVal graphics As Graphics, ByVal text As String, ByVal fontFamily As FontFamily, ByVal font As Font, ByVal emSize As Integer) As Integer
        '// Check parameters.
        If graphics Is Nothing Then _
          Throw New System.ArgumentNullException("graphics", "graphics is null (Nothing in Visual Basic).")

        If font Is Nothing Then _
                    Throw New System.ArgumentNullException("font", "font is null (Nothing in Visual Basic).")

        Dim size As SizeF
        Dim strFormat As New StringFormat(StringFormat.GenericTypographic)

        Dim TotalHeight As Integer = 0

        ' Per-character heights are summed, giving the height of the text stacked as one column;
        ' e.g. three characters each 15.4 high round to 15, then CInt(30.4)=30, then
        ' CInt(45.4)=45, plus 1 gives 46.
        For Each c As Char In text

            strFormat.FormatFlags = StringFormatFlags.MeasureTrailingSpaces
            strFormat.Alignment = StringAlignment.Center
            size = graphics.MeasureString(CStr(c), font, -1, strFormat)

            TotalHeight = CInt(TotalHeight + size.Height)

        Next

        Return TotalHeight + 1

    End Function ' MeasureStringOutlinedHeight()

    Public Shared Function MeasureCharacterOutlinedHeight(ByVal graphics As Graphics, ByVal text As String, ByVal fontFamily As FontFamily, ByVal font As Font, ByVal emSize As Integer) As Integer
        '// Check parameters.
        If graphics Is Nothing Then Throw New ArgumentNullException("graphics", "graphics is null (Nothing in Visual Basic).")

        If font Is Nothing Then Throw New ArgumentNullException("font", "font is null (Nothing in Visual Basic).")

        Dim size As SizeF
        Dim strFormat As New StringFormat(StringFormat.GenericTypographic)

        strFormat.FormatFlags = StringFormatFlags.MeasureTrailingSpaces
        strFormat.Alignment = StringAlignment.Center

        ' Unlike the two methods above, the whole text is measured in one call and no pixel is
        ' added, so this is the measured height of the text as a single block.
        size = graphics.MeasureString(text, font, -1, strFormat)

        Return CInt(size.Height)

    End Function ' MeasureCharacterOutlinedHeight()

    Public Shared Sub DrawStringOutlined( _
    ByRef graphics As Graphics, _
        ByVal rtb As RichTextBox, _
        ByVal textRenderingHint As TextRenderingHint, _
    ByVal fontFamily As FontFamily, _
    ByVal font As Font, _
    ByVal emSize As Integer, _
    ByVal x As Integer, _
    ByVal y As Integer _
    )

        ' A null font draws nothing rather than throwing.
        If font IsNot Nothing Then

            Dim size As SizeF
            Dim strFormat As StringFormat = New StringFormat(StringFormat.GenericTypographic)
            Dim path As GraphicsPath = New GraphicsPath()

            Dim cursor As Point = New Point(0, 0)
            Dim oldRenderingHint As TextRenderingHint = graphics.TextRenderingHint

            Dim b As SolidBrush = New SolidBrush(Color.White)
            Dim p As Pen = New Pen(Color.Black)

            Dim indexer As Integer = 0

            ' The caller's rendering hint is saved before and restored after the loop; in between,
            ' text is drawn without antialiasing.
            graphics.TextRenderingHint = TextRenderingHint.SingleBitPerPixel
            For Each c As Char In rtb.Text
                'Set string and get path.
                cursor.X = x
                cursor.Y = y
                ' Each character is added to the path four times at offsets (0,0), (0,-1), (+1,0)
                ' and (+1,-1), so the stroked outline is thickened one pixel to the right and one
                ' upward.
                path.AddString(CStr(c), fontFamily, 0, emSize, cursor, StringFormat.GenericTypographic)

                cursor.X = x
                cursor.Y = y - 1
                path.AddString(CStr(c), fontFamily, 0, emSize, cursor, StringFormat.GenericTypographic)

                cursor.X = x + 1
                cursor.Y = y
                path.AddString(CStr(c), fontFamily, 0, emSize, cursor, StringFormat.GenericTypographic)

                cursor.X = x + 1
                cursor.Y = y - 1
                path.AddString(CStr(c), fontFamily, 0, emSize, cursor, StringFormat.GenericTypographic)

                ' Selecting one character is how its colours are read from the RichTextBox: the
                ' fore colour fills the glyph and the back colour becomes the outline pen. This
                ' moves the control's selection, which stays on the last character when the text
                ' is not empty; indexer matches the character's position because it starts at 0
                ' and grows once per loop.
                rtb.SelectionStart = indexer
                rtb.SelectionLength = 1
                b.Color = rtb.SelectionColor
                p.Color = rtb.SelectionBackColor

                'Draw path to screen.
                graphics.DrawPath(p, path)
                'Draw normal string on top.
                graphics.DrawString(CStr(c), font, b, x - 1, y)
                'reset path.
                path.Reset()

                strFormat.FormatFlags = StringFormatFlags.MeasureTrailingSpaces
                strFormat.Alignment = StringAlignment.Center

                size = graphics.MeasureString(CStr(c), font, -1, strFormat)
                ' x advances by the same measurement MeasureStringOutlinedWidth sums, so both
                ' agree on the drawn width; x is ByVal, so the caller's value is unchanged.
                x = CInt(x + size.Width)
                indexer += 1
            Next
            graphics.TextRenderingHint = oldRenderingHint
            b.Dispose()
            p.Dispose()
            path.Dispose()
            strFormat.Dispose()

        End If

    End Sub ' DrawStringOutlined()

#End Region 'Menu
#Region "Gel"

    '''<summary>
    '''Draws a shaded glass ellipse to the graphics.
    '''</summary>
    Public Shared Sub DrawGelDrop(ByVal graphics As Graphics, ByVal bounds As RectangleF, ByVal colorIn As Color, ByVal shadow As Boolean)
        ' The drop is laid out on a 100 by 100 design grid: every offset below is in grid units
        ' multiplied by zoomFactor, so for 50 by 50 bounds the factor is 0.5 and a 3-unit shrink
        ' is 1.5 pixels.
        Dim zoomFactor As New SizeF(bounds.Width / 100F, bounds.Height / 100F)

        ' Check parameters.
        If graphics Is Nothing Then _
        Throw New ArgumentNullException("graphics", "graphics is null (Nothing in Visual Basic).")

        Dim path As GraphicsPath
        Dim bodyBrush As PathGradientBrush
        Dim centerColor As System.Drawing.Color
        Dim highlightBounds As RectangleF
        Dim brushHighlight As LinearGradientBrush
        Dim blend As Blend
        Dim pen As Pen

        ' Set primary parameters.
        graphics.SmoothingMode = SmoothingMode.AntiAlias
        path = New GraphicsPath()
        ' With a shadow, the path holds the full ellipse and one 3 units smaller sharing its
        ' top-left corner; the path's default alternate fill paints only where they do not
        ' overlap, a crescent toward the bottom-right in 25% black. The smaller bounds are then
        ' used for the drop itself.
        If shadow = True Then
            path.AddEllipse(bounds)
            bounds.Width = bounds.Width - 3 * zoomFactor.Width
            bounds.Height = bounds.Height - 3 * zoomFactor.Height
            path.AddEllipse(bounds)
            Dim blackBrush As New SolidBrush(Color.FromArgb(64, Color.Black))
            graphics.FillPath(blackBrush, path)
            blackBrush.Dispose()
        Else
            path.AddEllipse(bounds)
        End If

        ' Draw main body.
        bodyBrush = New PathGradientBrush(path)
            ' The gradient's centre point sits 33 grid units below the drop's bottom edge, so the
            ' blend runs from the surround colour at the outline toward the 60%-lightened centre
            ' colour in the direction of that point.
            bodyBrush.CenterPoint = New PointF(bounds.Left + (bounds.Width / 2), bounds.Bottom + 33 * zoomFactor.Height)
            bodyBrush.CenterColor = LightenColor(colorIn, 60)
            bodyBrush.SetSigmaBellShape(0.96F)
        centerColor = colorIn
        ' LightenColor of white at 60% is still white, so colours with brightness 0.8 or more are
        ' darkened 16% to keep the rim distinct from the centre; this colour is the surround
        ' colour and the base of the highlight.
        If centerColor.GetBrightness() >= 0.8 Then
            centerColor = DarkenColor(centerColor, 16)
        End If
        bodyBrush.SurroundColors = New Color() {centerColor}
        graphics.FillEllipse(bodyBrush, bounds)
        bodyBrush.Dispose()
        path.Dispose()

        ' Draw highlight.
        highlightBounds = bounds
        ' The highlight covers the top half, pulled in 16 units on each side and 3 units top and
        ' bottom; for 100 by 100 bounds at the origin without a shadow that is x 16, y 3, 68 wide
        ' and 44 high.
        highlightBounds.Height -= (bounds.Height / 2)
        highlightBounds.Inflate(-16F * zoomFactor.Width, -3F * zoomFactor.Height)
        brushHighlight = New LinearGradientBrush(highlightBounds, LightenColor(centerColor, 80), Color.Empty, LinearGradientMode.Vertical)
        ' The brush was built on the 44-unit rectangle, and the filled ellipse is then made 1 unit
        ' shorter, so the fill stops just before the gradient's last row.
        highlightBounds.Height -= (1F * zoomFactor.Height)
        blend = New Blend(2)
        ' The highlight starts as the 80%-lightened colour at the top and fades to Color.Empty,
        ' which is fully transparent, reaching it at 90% of the brush height and staying there.
        blend.Positions = New Single() {0F, 0.9F, 1F}
        blend.Factors = New Single() {0F, 1F, 1F}
        brushHighlight.Blend = blend
        graphics.FillEllipse(brushHighlight, highlightBounds)
        brushHighlight.Dispose()
        ' The outline is drawn last, in the base colour darkened 8%, around the drop's bounds (the
        ' smaller ones when a shadow was drawn).
        pen = New Pen(DarkenColor(colorIn, 8))
        graphics.DrawEllipse(pen, bounds)
        pen.Dispose()
    End Sub

#End Region ' Gel
#Region "Transform Image"
    '''<summary>
    '''Rotate Bitmap
    '''</summary>
    Public Shared Function RotateBitmap(ByVal bitmap As Bitmap, ByVal degrees As Single, Optional ByVal compositingQuality As CompositingQuality = CompositingQuality.HighQuality, Optional ByVal interpolationMode As InterpolationMode = InterpolationMode.HighQualityBicubic, Optional ByVal smoothingMode As SmoothingMode = SmoothingMode.HighQuality) As Bitmap

        ' Check parameters.
        If bitmap Is Nothing Then _
      Throw New ArgumentNullException("bitmap", String.Format("{0} is null (Nothing in Visual Basic).", "bitmap"))

        ' Declare variables.
        Dim bm As New Bitmap(bitmap.Width, bitmap.Height)

        Using g As Graphics = Graphics.FromImage(bm)
            ' Set options.
            g.CompositingQuality = compositingQuality
            g.InterpolationMode = interpolationMode
            g.SmoothingMode = smoothingMode

            ' Create matrix.
            Dim matrix As New Matrix()
            ' Specify transformation.
            matrix.RotateAt(degrees, New PointF(CSng(bitmap.Width) / 2, CSng(bitmap.Height) / 2))
            ' Rotation is about the bitmap's centre and the output keeps the source size, so
            ' corners that turn outside are cut off and uncovered areas stay transparent; e.g. 90
            ' degrees on a 200 by 100 bitmap keeps only the middle 100 by 100 of the rotated
            ' image.
            g.Transform = matrix

            ' Draw image.
            g.DrawImage(bitmap, 0, 0, bitmap.Width, bitmap.Height)

        End Using

        Return bm
    End Function ' RotateBitmap()
#End Region ' Transform
#Region "Thumbnail"

    ''' <summary>
    ''' Creates a thumbnail image from the specified source image 
    ''' filename and saves it to the specified destination filename.
    ''' </summary>
    ''' <param name="format">Image thumbnail format.</param>
    ''' <param name="forceResize">Whether to stretch the image or not.</param>
    ''' <param name="jpegQuality">Integer between 1 and 100 representing jpeg image quality (works only with jpg).</param>
    ''' <param name="discardAlphaInformation">Whether to maintain alpha channel information in the thumbnail or not.</param>
    ''' <returns>Returns true on success, false if the source image could not be loaded.</returns>
    Public Shared Function CreateThumbnailToDisk(ByVal imageFilename As String, ByVal destinationFilename As String, ByVal width As Integer, ByVal height As Integer, ByVal format As ThumbnailFormat, ByVal jpegQuality As Integer, ByVal forceResize As Boolean, ByVal discardAlphaInformation As Boolean) As Boolean

        '// Delete file if already present.
        Utility.IO.File.Delete(destinationFilename, False)

        '// Get image thumbnail.
        Dim image As Image = LoadImage(imageFilename)
        ' LoadImage returns Nothing when the file is missing or cannot be decoded, and ScaleToFit
        ' turns Nothing into RectangleF.Empty, the signal to return False. With forceResize False
        ' an image that already fits keeps its size; otherwise the aspect ratio is kept, e.g. 100
        ' by 50 into 200 by 200 gives 200 by 100.
        Dim area As RectangleF = ScaleToFit(image, New RectangleF(0, 0, width, height), forceResize)
        Dim areaEmpty As Boolean = area.Equals(RectangleF.Empty)

        If areaEmpty Then
            If image IsNot Nothing Then image.Dispose()
            Return False
        End If

        '// discardAlphaInformation
        Dim bm As New Bitmap(Convert.ToInt32(area.Width), Convert.ToInt32(area.Height), If(discardAlphaInformation, PixelFormat.Format24bppRgb, PixelFormat.Format32bppPArgb))
        Dim g As Graphics = Graphics.FromImage(bm)

        g.CompositingQuality = CompositingQuality.HighQuality
        g.InterpolationMode = InterpolationMode.HighQualityBicubic
        g.SmoothingMode = SmoothingMode.HighQuality

        ' A 24-bit bitmap has no alpha to clear; a 32-bit one is cleared to transparent so any
        ' area the image does not cover stays see-through.
        If Not discardAlphaInformation Then
            g.Clear(Color.Transparent)
        End If

        ' When the source is larger than the box it is drawn from (-1,-1) and one pixel larger,
        ' which still ends at the bitmap's right and bottom edges but pushes the first row and
        ' column just outside.
        If image.Width > width OrElse image.Height > height Then
            g.DrawImage(image, -1, -1, (area.Width + 1), (area.Height + 1))
        Else
            ' Only the size of area is used; the centring offsets ScaleToFit may return are not
            ' applied, since the bitmap is exactly the image size.
            g.DrawImage(image, 0, 0, area.Width, area.Height)
        End If

        ' The extension always becomes the enum name, e.g. a.bmp becomes a.jpg for jpg.
        destinationFilename = Path.ChangeExtension(destinationFilename, format.ToString())

        '// Save file to disk.
        Select Case format
            Case ThumbnailFormat.[png]
                ' The one-argument Save writes PNG for a bitmap built in memory, because it has no
                ' source format of its own.
                bm.Save(destinationFilename)
            Case ThumbnailFormat.[gif]
                bm.Save(destinationFilename, ImageFormat.Gif)
            Case ThumbnailFormat.[jpg]
                '// Save the thumbnail as a JPEG and use the encoder settings.
                Dim ImageCodecInfos As ImageCodecInfo() = ImageCodecInfo.GetImageEncoders()
                Dim ImageEncoderParameters As New EncoderParameters(1)
                ' Quality is passed as a Long encoder parameter, which the JPEG encoder reads on a
                ' 0 to 100 scale.
                Dim ImageEncoderParameter As New EncoderParameter(System.Drawing.Imaging.Encoder.Quality, CType(jpegQuality, Long))
                ImageEncoderParameters.Param(0) = ImageEncoderParameter
                bm.Save(destinationFilename, ImageCodecInfos(1), ImageEncoderParameters)
        End Select

        g.Dispose()
        image.Dispose()
        bm.Dispose()

        Return True
    End Function ' CreateThumbnailToDisk()

#End Region ' Thumbnail
#Region "Image Files"
    Public Shared Function LoadImage(ByVal fileName As String, Optional ByVal width As Integer = 0, Optional ByVal height As Integer = 0, Optional ByVal backColor As Color = Nothing, Optional ByVal quality As QualityModes = QualityModes.[Default]) As Image
        If fileName Is Nothing Then
            Return Nothing
        ElseIf fileName.Length = 0 Then
            Return Nothing
        ElseIf Utility.IO.File.Exists(fileName) = False Then
            Return Nothing
        End If

        ' Any exception while reading, decoding or resizing makes the method return Nothing. The
        ' bytes are read whole and the file closed before decoding, so the image depends only on
        ' the memory stream and not on the file.
        Try
            '// Load the image and extract dimensions.
            Dim sourceImage As Image = Image.FromStream(New MemoryStream(File.ReadAllBytes(fileName)))

            '// Resize image if width and height are specified.
            If width > 0 AndAlso height > 0 Then
                ' Scaling is forced, so small images are enlarged as well as large ones shrunk,
                ' keeping aspect ratio; the new bitmap is exactly the scaled size.
                Dim area As RectangleF = ScaleToFit(sourceImage, New RectangleF(0, 0, width, height), True)
                ' Graphics.FromImage throws for an indexed format (a GIF, say), so such a source
                ' is drawn into a 32-bit ARGB bitmap.
                Dim destImage As New Bitmap(Convert.ToInt32(area.Width), Convert.ToInt32(area.Height), If((sourceImage.PixelFormat And PixelFormat.Indexed) = PixelFormat.Indexed, PixelFormat.Format32bppArgb, sourceImage.PixelFormat))

                Using gfx As Graphics = Graphics.FromImage(destImage)
                    ' Default leaves the Graphics at its own settings; Performance favours speed
                    ' with nearest-neighbour sampling and no smoothing.
                    Select Case quality
                        Case QualityModes.Performance
                            gfx.CompositingQuality = CompositingQuality.AssumeLinear
                            gfx.InterpolationMode = InterpolationMode.NearestNeighbor
                            gfx.SmoothingMode = SmoothingMode.None
                        Case QualityModes.HighQuality
                            gfx.CompositingQuality = CompositingQuality.HighQuality
                            gfx.InterpolationMode = InterpolationMode.HighQualityBicubic
                            gfx.SmoothingMode = SmoothingMode.HighQuality
                    End Select

                    ' backColor defaults to Nothing, which is Color.Empty, so no fill happens
                    ' unless a colour is passed; without a fill, areas of a 32-bit target the
                    ' image does not cover stay transparent.
                    If Not (backColor.Equals(Color.Empty)) Then
                        gfx.Clear(backColor)
                    End If

                    ' The same one-pixel overscan as in CreateThumbnailToDisk, chosen by comparing
                    ' the source with the requested box rather than with the scaled area.
                    If sourceImage.Width > width OrElse sourceImage.Height > height Then
                        gfx.DrawImage(sourceImage, -1, -1, area.Width + 1, area.Height + 1)
                    Else
                        gfx.DrawImage(sourceImage, 0, 0, area.Width, area.Height)
                    End If
                    sourceImage.Dispose()

                    ' Returning from inside Using still disposes gfx; the caller owns destImage,
                    ' and the source has already been disposed.
                    Return destImage
                End Using
            Else
                '// If no dimensions specified, return as-is.
                Return sourceImage
            End If
        Catch ex As Exception
            Return Nothing
        End Try
    End Function ' LoadImage()
#End Region ' Image Files
#Region "Draw Modes"
    Public Shared Sub DrawImage(ByVal gfx As Graphics, ByVal image As Image, ByVal x As Integer, ByVal y As Integer, ByVal displayWidth As Integer, ByVal displayHeight As Integer, ByVal drawMode As DrawModes, Optional ByVal alpha As Single = 1.0F)
        If gfx Is Nothing Then
            Throw New ArgumentNullException("gfx", "The gfx parameter cannot be null (Nothing in Visual Basic).")
        ElseIf image Is Nothing Then
            Throw New ArgumentNullException("image", "The image parameter cannot be null (Nothing in Visual Basic).")
        End If

        '// Change opacity.
        image = Opacity(CType(image, Bitmap), alpha)

        ' The cast above requires a Bitmap; every mode draws the faded copy from Opacity, even at
        ' alpha 1.0, so the caller's image is never modified here.
        Select Case drawMode
            Case DrawModes.Clamp
                '// Draw top-left corner; ignore displayWidth and displayHeight.
                gfx.DrawImage(image, x, y, image.Width, image.Height)
            ' The image's right edge lands on displayWidth, e.g. a 40-wide image with displayWidth
            ' 300 is drawn at x 260.
            Case DrawModes.TopRight
                '// Draw top-right corner aligned with displayWidth.
                gfx.DrawImage(image, displayWidth - image.Width, y, image.Width, image.Height)
            ' Tiles step by width minus one so neighbours overlap by one pixel, and continue while
            ' the start is at or before displayWidth, so the last tile may run past it; for a
            ' 10-wide image, x 0 and displayWidth 20, tiles start at 0, 9 and 18. Math.Max keeps
            ' the step at least 1 for a 1-pixel image.
            Case DrawModes.TileX
                '// Tile along X-axis.
                For dx As Integer = x To displayWidth Step Math.Max(1, image.Width - 1)
                    gfx.DrawImage(image, dx, y, image.Width, image.Height)
                Next
            Case DrawModes.TileY
                '// Tile along Y-axis.
                For dy As Integer = y To displayHeight Step Math.Max(1, image.Height - 1)
                    gfx.DrawImage(image, x, dy, image.Width, image.Height)
                Next
            ' The nested loops fill the area column by column with the same one-pixel overlap on
            ' both axes.
            Case DrawModes.TileXY
                '// Tile along X- and Y-axis.
                For dx As Integer = x To displayWidth Step Math.Max(1, image.Width - 1)
                    For dy As Integer = y To displayHeight Step Math.Max(1, image.Height - 1)
                        gfx.DrawImage(image, dx, dy, image.Width, image.Height)
                    Next
                Next
            Case DrawModes.StretchX
                '// Stretch along X-axis.
                gfx.DrawImage(image, x, y, displayWidth, image.Height)
            Case DrawModes.StretchY
                '// Stretch along Y-axis.
                gfx.DrawImage(image, x, y, image.Width, displayHeight)
            Case DrawModes.StretchXY
                '// Stretch along both X- and Y-axis.
                gfx.DrawImage(image, x, y, displayWidth, displayHeight)
            ' Only values outside the enum reach here, such as an integer cast to DrawModes.
            Case Else
                Throw New ArgumentException("The drawMode parameter is not of a valid value.", "drawMode")
        End Select
        '// The copy made for the opacity is no longer needed.
        image.Dispose()
    End Sub ' DrawImage()
#End Region ' Draw Modes
#Region "ScaleToFit"
    '''<summary>
    '''Scales the given source image to fit into the provided target area. The image will be centered if there are any unused space inside the target area.
    '''</summary>
    '''<param name="sourceImage">The source image.</param>
    '''<param name="targetArea">The target area on to which the image should be scaled and placed.</param>
    '''<param name="forceScale">Whether to stretch image to take up maximum area.</param>
    Friend Shared Function ScaleToFit(ByVal sourceImage As Image, ByVal targetArea As RectangleF, ByVal forceScale As Boolean) As RectangleF
        ' A null source gives RectangleF.Empty, which CreateThumbnailToDisk treats as failure.
        If sourceImage Is Nothing Then
            Return RectangleF.Empty
        End If

        Dim area As New RectangleF(targetArea.Location, targetArea.Size)

        ' Without forceScale, an image that fits keeps its own size and is centred; the offsets
        ' come from the target's size only, e.g. 100 by 50 in 200 by 200 gives X 50, Y 75.
        If (Not forceScale) AndAlso sourceImage.Width <= area.Width AndAlso sourceImage.Height <= area.Height Then
            '// Center the image
            area.X = Convert.ToSingle((targetArea.Width / 2) - (sourceImage.Width / 2))
            area.Y = Convert.ToSingle((targetArea.Height / 2) - (sourceImage.Height / 2))
            area.Width = sourceImage.Width
            area.Height = sourceImage.Height
            Return area
        End If

        '// Is the ratio target greater than the sourceImage
        If area.Height * sourceImage.Width > area.Width * sourceImage.Height Then
            area.Height = CInt(area.Width * sourceImage.Height / sourceImage.Width)
            area.Y += CInt(((targetArea.Height - area.Height) / 2))
        Else
            area.Width = CInt(area.Height * sourceImage.Width / sourceImage.Height)
            area.X += CInt(((targetArea.Width - area.Width) / 2))
        End If

        Return area
    End Function

#End Region ' ScaletoFit
End Class

End Namespace
