' Serves as the program's entry point and holds its shared state: Main builds the application
' framework object, then wires up an optional exception reporter, initialises browsers, loads the
' typed settings and registers named locations and About-box links. Once that is done it creates
' the main form and hands control to the framework's Run loop. When Run returns, it disposes the
' framework and unhooks the exception handlers. The shared properties expose the framework,
' settings and handler to the rest of the program once Main has assigned them.
Imports VellaZa.Suite.Core
Imports VellaZa.Suite.Core.AppFramework
Imports VellaZa.Suite.Core.ExtensionMethods


Public Class Startup

#Region " Static Variables & Properties "
   
   ''' <summary>
   ''' Assigned only in Main, so App returns Nothing to any caller that runs before the framework is
   ''' constructed.
   ''' </summary>
   Private Shared _app As App
   Friend Shared ReadOnly Property App() As App
      Get
         Return _app
      End Get
   End Property

   ''' <summary>
   ''' Filled by App.Initialize in Main, so it stays Nothing until the framework object exists and
   ''' has loaded the settings type.
   ''' </summary>
   Private Shared _appSettings As BBC.Types.Settings
   Friend Shared ReadOnly Property AppSettings() As BBC.Types.Settings
      Get
         Return _appSettings
      End Get
   End Property

   Private Shared _appReleaseDate As New Date(2017, 7, 25)           ' 25th July 2017
   Friend Shared ReadOnly Property AppReleaseDate() As Date
      Get
         Return _appReleaseDate
      End Get
   End Property

   ''' <summary>
   ''' Stays Nothing and is passed unchanged as the sixth constructor argument when the framework is
   ''' built.
   ''' </summary>
   Private Shared _appExpiryDate As Date? = Nothing
   Friend Shared ReadOnly Property AppExpiryDate() As Date?
      Get
         Return _appExpiryDate
      End Get
   End Property

   ''' <summary>
   ''' Stays Nothing when the "nopique" parameter is given, which is why the cleanup in Main tests
   ''' it before removing handlers.
   ''' </summary>
   Private Shared _pique As VellaZa.Pique.PiqueExceptionHandler
   Friend Shared ReadOnly Property Pique() As VellaZa.Pique.PiqueExceptionHandler
      Get
         Return _pique
      End Get
   End Property

#End Region

#Region " Startup(s) "

#Region " Main() "

   ''' <summary>
   ''' Windows Forms needs a single-threaded apartment on the UI thread for COM-based features such
   ''' as the clipboard and common dialogs.
   ''' </summary>
   <STAThread()>
   Public Shared Sub Main(ByVal args() As String)

      ' Initialise the application framework.
      _app = New App("Desktop BBC News",          _
                     "GARVIRIO_DESKTOPBBCNEWS",        _
                     args,                        _
                     Nothing,                     _
                     Nothing,                     _
                     _appExpiryDate,              _
                     Nothing,                     _
                     Nothing                      _
                     )
      ' Returns before any handler, setting or form is created, so nothing needs cleaning up on
      ' this path.
      If _app.State.ShouldExit() Then Exit Sub


      ' Initialise the dead easy error handler.
      If App.Parameters.DoesNotContain("nopique") Then
         ' Receives a submission address, the product name and version, and a domain string, and
         ' is used only as the target of the two event hooks below.
         _pique = New VellaZa.Pique.PiqueExceptionHandler("http://pique.vendor.example/submit.php",  _
                                                          Application.ProductName,                  _
                                                          Application.ProductVersion,               _
                                                          "vendor.example"                          _
                                                          )
         ' The two hooks cover different failures: ThreadException catches exceptions on the
         ' Windows Forms UI thread, and UnhandledException catches those raised on any other
         ' thread of the domain.
         AddHandler Application.ThreadException, AddressOf _pique.OnThreadException
         ' Setup_Locations reads App.Locations.Path.ApplicationData, so it runs after the
         ' framework is constructed and the settings are initialised.
         AddHandler AppDomain.CurrentDomain.UnhandledException, AddressOf _pique.OnThreadExceptionAppDomain
      End If


      ' Initialise browsers.
      Common.Settings.InitialiseBrowsers()


      ' Setup the settings files.
      _appSettings = App.Initialize(Of BBC.Types.Settings)()

      Setup_Locations()
      Setup_About()


      ' Initialise the main form.
      Common.Forms._main = New BBC.Forms.Main()


      ' Now kick start everything into action.
      _app.Run(Common.Forms.Main, VellaZa.Suite.Core.AppFramework.Settings.AppForms.RegisterFormOptions.CloseAfterAll)


      ' Clean up and leave.
      _app.Dispose()
      ' The handlers are detached only if they were attached, which matches the "nopique" check
      ' above.
      If _pique IsNot Nothing Then
         RemoveHandler Application.ThreadException, AddressOf _pique.OnThreadException
         RemoveHandler AppDomain.CurrentDomain.UnhandledException, AddressOf _pique.OnThreadExceptionAppDomain
      End If

   End Sub

#End Region

   ''' <summary>
   ''' Registers keyed file-system paths under the application-data and application folders, plus
   ''' keyed web addresses, in the framework's custom location tables. Each file path is built with
   ''' Path.Combine, for example joining the application-data folder with "Sounds".
   ''' </summary>
   Private Shared Sub Setup_Locations()
      App.Locations.Path.Custom.Add("AppData-Sounds", IO.Path.Combine(App.Locations.Path.ApplicationData, "Sounds"))
      App.Locations.File.Custom.Add("AppData-ReadFeeds", IO.Path.Combine(App.Locations.Path.ApplicationData, "ReadFeeds.jso"))

      App.Locations.File.Custom.Add("App-Manual", IO.Path.Combine(App.Locations.Path.Application, "Desktop BBC News.txt"))

      App.Locations.Web.Custom.Add("CheckForUpdate", "http://software.vendor.example/?id=desktopbbcnews&view=version")
      App.Locations.Web.Custom.Add("Application", "http://software.vendor.example/?id=desktopbbcnews")
      App.Locations.Web.Custom.Add("Forum", "http://software.vendor.example/?id=desktopbbcnews&view=forum")
      App.Locations.Web.Custom.Add("BBCNews", "http://www.bbc.co.uk/news/")
   End Sub

   ''' <summary>
   ''' Copies the shared release date into the framework's About settings and adds five titled
   ''' links, each with an empty third argument.
   ''' </summary>
   Private Shared Sub Setup_About()
      App.Settings.About.ReleaseDate = AppReleaseDate
      App.Settings.About.AddLink("Application Website", "http://software.vendor.example/?id=desktopbbcnews", "")
      App.Settings.About.AddLink("Application Forum", "http://software.vendor.example/?id=desktopbbcnews&view=forum", "")
      App.Settings.About.AddLink("Author's Website", "http://www.vendor.example/", "")
      App.Settings.About.AddLink("Author's Twitter", "https://twitter.com/ExampleVendor", "")
      App.Settings.About.AddLink("Author's Facebook", "https://www.facebook.com/ExampleVendor", "")
   End Sub

#End Region

End Class
