' Entry point that creates the application framework object, sets up plugins and settings,
' registers named paths, web links and about-box data, then runs the main form. Order matters: the
' plugin host is built before Initialize, which takes it as an argument. Setup_Locations must also
' come before any lookup of its keys, such as Presets using "AppData-Presets" and Scanlines using
' "AppData-Data-Graphics-Scanlines". Plugins and App are disposed once Run returns.
Imports VellaZa.Suite.Core
Imports VellaZa.Suite.Core.AppFramework

Public Class Startup
  Private Shared _app As App
  Private Shared _appSettings As Types.Settings
  Private Shared _appReleaseDate As Date = New Date(2017, 2, 17)
  ''' <summary>
  ''' This is the expiry passed to the App constructor, and it is Nothing.
  ''' </summary>
  Private Shared _appExpiryDate As Date? = Nothing

  Friend Shared ReadOnly Property App As App
    Get
      Return _app
    End Get
  End Property

  Friend Shared ReadOnly Property AppSettings As Types.Settings
    Get
      Return _appSettings
    End Get
  End Property

  Friend Shared ReadOnly Property AppReleaseDate As Date
    Get
      Return _appReleaseDate
    End Get
  End Property

  Friend Shared ReadOnly Property AppExpiryDate As Date?
    Get
      Return _appExpiryDate
    End Get
  End Property

#Region " Main "
  <STAThread>
  Public Shared Sub Main(args As String())
    _app = New App("Glassix", "GARVIRIO_GLASSIX", args, Nothing, Nothing, _appExpiryDate, Nothing, Nothing)
    ' Plugin loading is limited to the suite's own plugins.
    _app.Settings.Application.EnablePlugins = AppFramework.Settings.ApplicationSettings.PluginModes.VellaZaSuiteOnly

    Common.Plugins._host = New Plugin.PluginHost(App)
    _appSettings = App.Initialize(Of Types.Settings)(Common.Plugins.Host)

    Setup_Locations()
    Setup_About()

    ' The main form is stored in Common.Forms before Run, so other code such as Presets and Text
    ' can reach its controls through Common.Forms.Main.
    Common.Forms._main = New Glassix.Forms.Main
    App.Run(Common.Forms.Main, AppFramework.Settings.AppForms.RegisterFormOptions.AllowMultiple)

    Common.Plugins.Dispose()
    App.Dispose()
  End Sub
#End Region

#Region " Locations "
  Private Shared Sub Setup_Locations()
    App.Locations.Web.Custom.Add("Documentation", "http://suite-vendor.example/products/glassix/documentation/")
    App.Locations.Web.Custom.Add("Website", "http://suite-vendor.example/glassix/")
    App.Locations.Web.Custom.Add("Purchase", "http://suite-vendor.example/glassix/purchase/")
    App.Locations.Web.Custom.Add("Forum", "http://software.author.example/?id=glassix&view=forum")
    ' Each derived path builds on a key added earlier in this method, so these lines cannot be
    ' reordered. The scanline folder resolves to ApplicationData\Data\Graphics\Scanlines.
    App.Locations.Path.Custom.Add("App-Fonts", IO.Path.Combine(App.Locations.Path.Application, "Fonts"))
    App.Locations.Path.Custom.Add("AppData-Data", IO.Path.Combine(App.Locations.Path.ApplicationData, "Data"))
    App.Locations.Path.Custom.Add("AppData-Data-Graphics", IO.Path.Combine(App.Locations.Path.Custom("AppData-Data"), "Graphics"))
    App.Locations.Path.Custom.Add("AppData-Data-Graphics-Scanlines", IO.Path.Combine(App.Locations.Path.Custom("AppData-Data-Graphics"), "Scanlines"))
    App.Locations.File.Custom.Add("AppData-Presets", IO.Path.Combine(App.Locations.Path.ApplicationData, "Presets.jso"))
    App.Locations.File.Custom.Add("FontFile", IO.Path.Combine(App.Locations.Path.Custom("App-Fonts"), "visitor1.ttf"))
  End Sub
#End Region

#Region " About "
  Private Shared Sub Setup_About()
    ' The about box takes its release date from AppReleaseDate.
    App.Settings.About.ReleaseDate = AppReleaseDate
    App.Settings.About.AddLink("Application Website", "http://software.author.example/?id=glassix", "")
    App.Settings.About.AddLink("Application Forum", "http://software.author.example/?id=glassix&view=forum", "")
    App.Settings.About.AddLink("Author's Website", "http://www.author.example/", "")
    App.Settings.About.AddLink("Author's Twitter", "https://twitter.com/ExampleAuthor", "")
    App.Settings.About.AddLink("Author's Facebook", "https://www.facebook.com/ExampleAuthor", "")
  End Sub
#End Region

End Class
