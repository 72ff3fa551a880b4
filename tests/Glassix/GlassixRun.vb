Imports System.IO
Imports VellaZa.Suite.Core.AppFramework
Imports VellaZa.Suite.Core.AppFramework.Settings
Imports VellaZa.Suite.Controls
Imports VellaZa.Suite.Controls.Forms.Controls.PopupContainers
Imports Gx = Glassix

Namespace Glassix

    ''' <summary>
    ''' Starts Glassix the way Startup.Main does (App, plugin host, settings, locations, About data,
    ''' main form registered and shown) with its application data in a temporary folder, where two
    ''' scanline PNGs made for the purpose are put first.
    ''' </summary>
    Friend NotInheritable Class GlassixRun
        Inherits GuiRun

        Friend ReadOnly App As App
        Friend ReadOnly Main As Gx.Forms.Main
        Friend ReadOnly DataFolder As String

        ''' <summary>
        ''' Glassix was launched launchCount times before and, unless configure says otherwise,
        ''' checked for updates today, so the update timer asks nothing.
        ''' </summary>
        Friend Sub New(Optional ByVal configure As Action(Of GlassixRun) = Nothing, Optional ByVal launchCount As Integer = 1)
            DataFolder = NewFolder()
            Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", DataFolder)
            Directory.CreateDirectory(Path.Combine(DataFolder, "Glassix"))
            File.WriteAllText(Path.Combine(DataFolder, "Glassix", "Framework.jso"), "{""LaunchCount"":" & launchCount & "}")
            App = New App("Glassix", "GARVIRIO_GLASSIX", New String() {}, Nothing, Nothing, Nothing, Nothing, Nothing)
            Assert.StartsWith(DataFolder, App.Locations.Path.ApplicationData)
            ' Under the test host the program's folder is where Glassix.exe and its Fonts folder lie.
            App.Locations.Path.Application = AppDomain.CurrentDomain.BaseDirectory
            SetShared(GetType(Gx.Startup), "_app", App)
            App.Settings.Application.EnablePlugins = ApplicationSettings.PluginModes.VellaZaSuiteOnly
            Gx.Common.Plugins._host = New Gx.Plugin.PluginHost(App)
            SetShared(GetType(Gx.Startup), "_appSettings", App.Initialize(Of Gx.Types.Settings)(Gx.Common.Plugins.Host))
            CallShared(GetType(Gx.Startup), "Setup_Locations")
            CallShared(GetType(Gx.Startup), "Setup_About")

            Dim scanlines = App.Locations.Path.Custom("AppData-Data-Graphics-Scanlines")
            Directory.CreateDirectory(scanlines)
            SavePng(Path.Combine(scanlines, "Shadow Mask_Light.png"), 1, 2, Sub(b) b.SetPixel(0, 0, Color.Black))
            SavePng(Path.Combine(scanlines, "Lines_Thin.png"), 2, 1, Sub(b) b.SetPixel(0, 0, Color.Blue))
            Settings.Advanced.LastCheckedForUpdate = Date.Now
            If configure IsNot Nothing Then configure(Me)

            Gx.Common.Forms._main = New Gx.Forms.Main()
            Main = Gx.Common.Forms.Main
            App.Forms.Register(Main, AppForms.RegisterFormOptions.AllowMultiple)
            Main.Show()
            Pump()
            UseInstalledFont()
        End Sub

        ''' <summary>
        ''' libgdiplus 6.1 cannot use a PrivateFontCollection font (its family is "not found" for
        ''' metrics, DrawString draws missing-glyph boxes at shifting offsets, AddString nothing, and
        ''' MeasureString heights are now and then garbage near 10^6), so the document's text layer
        ''' gets the installed copy of the same family (Fonts/visitor1.ttf is DejaVu Sans Mono) and
        ''' the document is drawn again. Called again after a Load makes a new document.
        ''' </summary>
        Friend Sub UseInstalledFont()
            Dim text = Layer(Of Gx.Types.Layers.TextLayer)()
            Dim family As New FontFamily(DirectCast(GetType(Gx.Types.Layers.TextLayer).GetField("MainFontFamily", Flags).GetValue(text), FontFamily).Name)
            GetType(Gx.Types.Layers.TextLayer).GetField("MainFontFamily", Flags).SetValue(text, family)
            GetType(Gx.Types.Layers.TextLayer).GetField("MainFont", Flags).SetValue(text, New Font(family, 10, FontStyle.Regular, GraphicsUnit.Pixel))
            Doc.Draw()
        End Sub

        Friend ReadOnly Property Settings As Gx.Types.Settings
            Get
                Return Gx.Startup.AppSettings
            End Get
        End Property

        Friend ReadOnly Property Doc As Gx.Types.Document
            Get
                Return Gx.Project.Document.Active
            End Get
        End Property

        Friend ReadOnly Property Preview As Gx.Forms.Preview
            Get
                Return Gx.Common.Forms.Preview
            End Get
        End Property

        Friend Function Pixel(ByVal x As Integer, ByVal y As Integer) As Color
            Return Doc.ImageData.Bitmap.GetPixel(x, y)
        End Function

        Friend Function Layer(Of T As Gx.Types.Layers.BaseLayer)() As T
            Return Doc.Layers.OfType(Of T)().Single()
        End Function

        ''' <summary>
        ''' Presses a file dialog's Open/Save button, once its loop runs again, with the file name the
        ''' test put in the dialog beforehand. It waits first for Mono's dialog to make the thumbnails
        ''' of the pictures in its folder: closed while it makes them, the dialog deadlocks.
        ''' </summary>
        Friend Shared Sub Accept(ByVal dialog As Form)
            WaitFor(Function() False, 0.5)
            dialog.BeginInvoke(New MethodInvoker(AddressOf DirectCast(dialog.AcceptButton, Button).PerformClick))
        End Sub

        ''' <summary>What the colour dialog behind a swatch does once the user picks a colour.</summary>
        Friend Shared Sub Pick(ByVal swatch As SimpleLabel, ByVal colour As Color)
            swatch.SwatchColor = colour
            Dim handler = DirectCast(GetType(SimpleLabel).GetField("ColorSelectedEvent", Flags).GetValue(swatch), [Delegate])
            handler?.DynamicInvoke(swatch, New ColorPickerContainer.ColorSelectedEventArgs(colour))
        End Sub

        Friend Shared Function Member(ByVal target As Object, ByVal name As String) As Object
            Return target.GetType().GetProperty(name, Flags).GetValue(target)
        End Function

        Friend Shared Sub SavePng(ByVal fileName As String, ByVal width As Integer, ByVal height As Integer, ByVal paint As Action(Of Bitmap))
            Using b As New Bitmap(width, height)
                paint(b)
                b.Save(fileName, Imaging.ImageFormat.Png)
            End Using
        End Sub

        ''' <summary>Closes the main window as the user does and ends as Startup.Main does.</summary>
        Public Overrides Sub Dispose()
            If Not Main.IsDisposed Then Main.Close()
            Pump()
            If Gx.Common.Forms._preview IsNot Nothing Then
                Gx.Common.Forms._preview.Dispose()
                Gx.Common.Forms._preview = Nothing
            End If
            Gx.Common.Plugins.Dispose()
            App.Dispose()
            MyBase.Dispose()
        End Sub

    End Class

End Namespace
