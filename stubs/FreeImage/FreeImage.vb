' Stand-in for the FreeImageAPI .NET wrapper of the FreeImage library: FreeImage.SaveBitmap and the
' save flags the code names. The work is done by Debian's libfreeimage3 (libfreeimage.so.3) through
' DllImport; the flag values are those of FreeImage.h.
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices

Namespace FreeImageAPI

    Public Enum FREE_IMAGE_SAVE_FLAGS
        BMP_SAVE_RLE = &H1
        EXR_PIZ = &H8
        JPEG_QUALITYGOOD = &H100
        PNG_Z_BEST_COMPRESSION = &H9
        PNM_SAVE_ASCII = &H1
        TIFF_DEFLATE = &H200
    End Enum

    Public NotInheritable Class FreeImage

        Private Const LIBRARY As String = "libfreeimage.so.3"
        Private Const FIF_UNKNOWN As Integer = -1
        Private Const FIF_JPEG As Integer = 2
        Private Const FIF_PPM As Integer = 14
        Private Const FIT_RGBF As Integer = 11
        Private Const FIT_RGBAF As Integer = 12

        <DllImport(LIBRARY)> Private Shared Function FreeImage_ConvertFromRawBits(ByVal bits As IntPtr, ByVal width As Integer, ByVal height As Integer, ByVal pitch As Integer, ByVal bpp As UInteger, ByVal redMask As UInteger, ByVal greenMask As UInteger, ByVal blueMask As UInteger, ByVal topDown As Boolean) As IntPtr
        End Function
        <DllImport(LIBRARY)> Private Shared Function FreeImage_GetFIFFromFilename(ByVal fileName As String) As Integer
        End Function
        <DllImport(LIBRARY)> Private Shared Function FreeImage_FIFSupportsExportBPP(ByVal fif As Integer, ByVal bpp As Integer) As Boolean
        End Function
        <DllImport(LIBRARY)> Private Shared Function FreeImage_FIFSupportsExportType(ByVal fif As Integer, ByVal type As Integer) As Boolean
        End Function
        <DllImport(LIBRARY)> Private Shared Function FreeImage_ConvertTo24Bits(ByVal dib As IntPtr) As IntPtr
        End Function
        <DllImport(LIBRARY)> Private Shared Function FreeImage_ConvertToRGBAF(ByVal dib As IntPtr) As IntPtr
        End Function
        <DllImport(LIBRARY)> Private Shared Function FreeImage_ConvertToRGBF(ByVal dib As IntPtr) As IntPtr
        End Function
        <DllImport(LIBRARY)> Private Shared Function FreeImage_Save(ByVal fif As Integer, ByVal dib As IntPtr, ByVal fileName As String, ByVal flags As Integer) As Boolean
        End Function
        <DllImport(LIBRARY)> Private Shared Sub FreeImage_Unload(ByVal dib As IntPtr)
        End Sub

        ''' <summary>
        ''' Saves the bitmap in the format its file name's extension names (".pnm" is written as
        ''' PPM), converted to a colour depth or pixel type that format takes. True when written.
        ''' </summary>
        Public Shared Function SaveBitmap(ByVal bitmap As Bitmap, ByVal filename As String, ByVal flags As FREE_IMAGE_SAVE_FLAGS) As Boolean
            Dim fif = FreeImage_GetFIFFromFilename(filename)
            If fif = FIF_UNKNOWN AndAlso String.Equals(System.IO.Path.GetExtension(filename), ".pnm", StringComparison.OrdinalIgnoreCase) Then fif = FIF_PPM
            If fif = FIF_UNKNOWN Then Return False

            ' FreeImage keeps 32-bit pixels as B, G, R, A bytes, as GDI+ does on little-endian
            ' machines, so the locked bits are taken as they are.
            Dim dib As IntPtr
            Dim data = bitmap.LockBits(New Rectangle(0, 0, bitmap.Width, bitmap.Height), ImageLockMode.ReadOnly, PixelFormat.Format32bppArgb)
            Try
                dib = FreeImage_ConvertFromRawBits(data.Scan0, data.Width, data.Height, data.Stride, 32, &HFF0000UI, &HFF00UI, &HFFUI, True)
            Finally
                bitmap.UnlockBits(data)
            End Try
            If dib = IntPtr.Zero Then Return False

            Try
                ' JPEG takes 32 bits only as CMYK, so an RGBA bitmap goes to it as 24 bits.
                If fif = FIF_JPEG OrElse Not FreeImage_FIFSupportsExportBPP(fif, 32) Then
                    Dim converted As IntPtr
                    If FreeImage_FIFSupportsExportBPP(fif, 24) Then
                        converted = FreeImage_ConvertTo24Bits(dib)
                    ElseIf FreeImage_FIFSupportsExportType(fif, FIT_RGBAF) Then
                        converted = FreeImage_ConvertToRGBAF(dib)
                    ElseIf FreeImage_FIFSupportsExportType(fif, FIT_RGBF) Then
                        converted = FreeImage_ConvertToRGBF(dib)
                    End If
                    FreeImage_Unload(dib)
                    dib = converted
                    If dib = IntPtr.Zero Then Return False
                End If
                Return FreeImage_Save(fif, dib, filename, flags)
            Finally
                If dib <> IntPtr.Zero Then FreeImage_Unload(dib)
            End Try
        End Function

    End Class

End Namespace
