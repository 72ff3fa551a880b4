' Exposes the current user's desktop composition settings from the DWM registry key as shared,
' lazily loaded read-only properties. The first getter to run calls GetProperties, which reads
' every value in one pass. It then derives ComputedColor by blending the accent color with a fixed
' grey through BlendColor and BlendColorChannel, and finally calls GetDwm. RefreshProperties
' rereads the values on demand. A failed read sets a flag that makes every later load return at
' once. GetDwm can also be called on its own to get the accent color from the native colorization
' parameters.
Imports Microsoft.Win32
Imports System.Drawing
Imports System.Runtime.InteropServices
Imports System.Security.AccessControl
Imports System.Windows.Forms
Imports System.Drawing.Drawing2D

Namespace SystemParameters

    Public Class DesktopWindowManager

        ''' <summary>
        ''' This rereads all values. It does nothing once an earlier read has failed.
        ''' </summary>
        Public Shared Sub RefreshProperties()
            GetProperties()
        End Sub

        ''' <summary>
        ''' Set only after every value is read and blended. Until then each getter starts a load,
        ''' and after a failure it stays False, so getters keep calling GetProperties, which returns
        ''' at once.
        ''' </summary>
        Private Shared propertiesPopulated As Boolean
        ''' <summary>
        ''' Never cleared. Once True, GetProperties exits at the top, so the fields keep whatever
        ''' they held, such as False, Color.Empty and 0 if nothing was read.
        ''' </summary>
        Private Shared registryReadFailed As Boolean

        Private Shared _isCompositionEnabled As Boolean
        Public Shared ReadOnly Property IsCompositionEnabled() As Boolean
            Get
                If Not propertiesPopulated Then
                    GetProperties()
                End If
                Return _isCompositionEnabled
            End Get
        End Property

        Private Shared _isAeroPeekEnabled As Boolean
        Public Shared ReadOnly Property IsAeroPeekEnabled() As Boolean
            Get
                If Not propertiesPopulated Then
                    GetProperties()
                End If
                Return _isAeroPeekEnabled
            End Get
        End Property

        Private Shared _isWindowColorizationEnabled As Boolean
        Public Shared ReadOnly Property IsWindowColorizationEnabled() As Boolean
            Get
                If Not propertiesPopulated Then
                    GetProperties()
                End If
                Return _isWindowColorizationEnabled
            End Get
        End Property

        Private Shared _isAlwaysHibernateThumbnailsEnabled As Boolean
        Public Shared ReadOnly Property IsAlwaysHibernateThumbnailsEnabled() As Boolean
            Get
                If Not propertiesPopulated Then
                    GetProperties()
                End If
                Return _isAlwaysHibernateThumbnailsEnabled
            End Get
        End Property

        Private Shared _computedColor As Color
        Public Shared ReadOnly Property ComputedColor() As Color
            Get
                If Not propertiesPopulated Then
                    GetProperties()
                End If
                Return _computedColor
            End Get
        End Property

        Private Shared _colorizationColor As Color
        Public Shared ReadOnly Property ColorizationColor() As Color
            Get
                If Not propertiesPopulated Then
                    GetProperties()
                End If
                Return _colorizationColor
            End Get
        End Property

        Private Shared _colorizationColorBalance As Integer
        Public Shared ReadOnly Property ColorizationColorBalance() As Integer
            Get
                If Not propertiesPopulated Then
                    GetProperties()
                End If
                Return _colorizationColorBalance
            End Get
        End Property

        Private Shared _decolorizationColor As Color = SystemColors.ButtonFace
        ''' <summary>
        ''' Never loaded from the registry. It holds SystemColors.ButtonFace from class
        ''' initialization, and its getter skips the lazy load.
        ''' </summary>
        Public Shared ReadOnly Property DecolorizationColor() As Color
            Get
                Return _decolorizationColor
            End Get
        End Property

#Region "WinAPI"

        ''' <summary>
        ''' Sequential layout keeps the seven fields in their declared order so the native call can
        ''' fill them by reference. Only ColorizationColor is read here.
        ''' </summary>
        <StructLayout(LayoutKind.Sequential)>
        Public Structure DWMCOLORIZATIONPARAMS
            Public ColorizationColor As UInteger
            Public ColorizationAfterglow As UInteger
            Public ColorizationColorBalance As UInteger
            Public ColorizationAfterglowBalance As UInteger
            Public ColorizationBlurBalance As UInteger
            Public ColorizationGlassReflectionIntensity As UInteger
            Public ColorizationOpaqueBlend As UInteger
        End Structure


        ' General
        ''' <summary>
        ''' DwmGetColorizationParameters
        ''' </summary>
        ''' <param name="dp"></param>
        <DllImport("dwmapi.dll", EntryPoint:="#127")>
        Public Shared Sub DwmGetColorizationParameters(ByRef dp As DWMCOLORIZATIONPARAMS)
        End Sub

#End Region

#Region "Manager"

#Region "WndProc"

        Private Shared Sub GetProperties()
            If registryReadFailed Then
                Exit Sub
            End If

            Dim reg As RegistryKey = Nothing
            Try
                ' OpenSubKey returns Nothing when the key does not exist. The next line then
                ' throws, the Catch runs, and the read counts as failed.
                reg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\DWM", RegistryKeyPermissionCheck.ReadSubTree, RegistryRights.QueryValues)
                ' Convert.ToBoolean gives False for a missing value (Nothing) and True for any
                ' nonzero number.
                _isCompositionEnabled = System.Convert.ToBoolean(reg.GetValue("Composition"))
                _isAeroPeekEnabled = System.Convert.ToBoolean(reg.GetValue("EnableAeroPeek"))
                _isWindowColorizationEnabled = System.Convert.ToBoolean(reg.GetValue("EnableWindowColorization"))
                _isAlwaysHibernateThumbnailsEnabled = System.Convert.ToBoolean(reg.GetValue("AlwaysHibernateThumbnails"))
                ' The raw value is turned into a string and parsed by ColorTranslator.FromHtml.
                ' The alpha is then forced to 255 so the color is opaque.
                _colorizationColor = Color.FromArgb(255, ColorTranslator.FromHtml(CStr(reg.GetValue("ColorizationColor"))))
                _colorizationColorBalance = System.Convert.ToInt32(reg.GetValue("ColorizationColorBalance"))
                Dim opaqueBlend As Color = Color.FromArgb(217, 217, 217)
                ' ComputedColor blends it: the balance is the accent's share in percent, the rest a fixed
                ' light grey. With balance 60, the red channel 0 becomes 0 + (217 - 0) * 40 / 100
                ' = 86.8, which rounds to 87. A balance outside 0 to 100 makes BlendColor throw,
                ' and the read counts as failed.
                _computedColor = BlendColor(_colorizationColor, opaqueBlend, 100 - _colorizationColorBalance)

                ' Reached only if every read and the blend succeed. A throw partway leaves the
                ' earlier fields assigned but this flag False.
                propertiesPopulated = True
            Catch ex As Exception
                registryReadFailed = True
            Finally
                If reg IsNot Nothing Then
                    reg.Close()
                End If
            End Try

            ' This runs after the Try block whether or not the read succeeded. It is skipped only
            ' by the early exit above.
            GetDwm()
        End Sub

        Private Shared Function BlendColor(color1 As Color, color2 As Color, color2Perc As Double) As Color
            ' Rejecting values outside 0 to 100 here means BlendColorChannel only ever sees a
            ' valid share.
            If color2Perc < 0 OrElse 100 < color2Perc Then
                Throw New ArgumentOutOfRangeException("color2Perc")
            End If

            ' Each channel is blended on its own. The three-argument Color.FromArgb gives the
            ' result an alpha of 255.
            Return Color.FromArgb(BlendColorChannel(color1.R, color2.R, color2Perc), BlendColorChannel(color1.G, color2.G, color2Perc), BlendColorChannel(color1.B, color2.B, color2Perc))
        End Function

        Private Shared Function BlendColorChannel(channel1 As Double, channel2 As Double, channel2Perc As Double) As Byte
            ' Linear interpolation, where 0 returns channel1 and 100 returns channel2. With
            ' channel1 200, channel2 100 and 25 percent: 200 + (100 - 200) * 25 / 100 = 175.
            ' Because the share is 0 to 100, the blend stays between the two byte inputs.
            ' Math.Round rounds halves to even, so 86.5 becomes 86.
            Dim blend As Double = channel1 + (channel2 - channel1) * channel2Perc / 100
            Return Math.Min(CByte(Math.Round(blend)), CByte(255))
        End Function


        ''' <summary>
        ''' Reads the accent color straight from DWM rather than the registry. The alpha byte of the
        ''' packed value is ignored, and the returned color is opaque.
        ''' </summary>
        Public Shared Function GetDwm() As System.Drawing.Color
            Dim r As Byte()
            Dim g As Byte()
            Dim b As Byte()

            Dim DWM As New DWMCOLORIZATIONPARAMS()
            DwmGetColorizationParameters(DWM)

            ' Each shift moves the wanted channel into the lowest byte. On a little-endian machine
            ' GetBytes puts that byte at index 0, and the higher bytes are not used. For
            ' 0xFF1E90C8 this gives red 0x1E, green 0x90 and blue 0xC8.
            r = BitConverter.GetBytes(DWM.ColorizationColor >> 16)
            g = BitConverter.GetBytes(DWM.ColorizationColor >> 8)
            b = BitConverter.GetBytes(DWM.ColorizationColor)

            Return System.Drawing.Color.FromArgb(255, r(0), g(0), b(0))
        End Function


#End Region

#End Region

    End Class

End Namespace
