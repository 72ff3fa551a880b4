Imports System.ServiceModel.Syndication
Imports VellaZa.Suite.Core.AppFramework
Imports BbcCommon = BBC.Common
Imports BbcForms = BBC.Forms
Imports BbcSettings = BBC.Types.Settings

Namespace BBC

    ''' <summary>
    ''' Starts the program the way Startup.Main does (App, browser list, settings, locations, About
    ''' data, main form registered and shown) with its application data in a temporary folder, its
    ''' feeds served by the web stand-in.
    ''' </summary>
    Friend NotInheritable Class BbcRun
        Inherits GuiRun

        Friend Const LatestUrl As String = "http://feeds.bbci.co.uk/news/rss.xml"
        Friend Const WorldUrl As String = "http://feeds.bbci.co.uk/news/world/rss.xml"

        Friend ReadOnly App As App
        Friend ReadOnly Main As BbcForms.Main
        Friend ReadOnly DataFolder As String

        Private Sub New(ByVal configure As Action(Of BbcSettings), ByVal args As String(), ByVal expect As Action(Of BbcRun))
            If Not IO.File.Exists(PageFile(LatestUrl)) Then Serve(LatestUrl, Rss("Middle story|2", "Newest story|1", "Oldest story|3"))
            DataFolder = NewFolder()

            ' Mono takes the application-data folder from XDG_CONFIG_HOME, which tests of other
            ' collections set too: made again until it lies in this run's folder.
            Do
                Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", DataFolder)
                App = New App("Desktop BBC News", "GARVIRIO_DESKTOPBBCNEWS", args, Nothing, Nothing, Nothing, Nothing, Nothing)
            Loop Until App.Locations.Path.ApplicationData.StartsWith(DataFolder)
            SetShared(GetType(Global.BBC.Startup), "_app", App)
            BbcCommon.Settings.InitialiseBrowsers()
            SetShared(GetType(Global.BBC.Startup), "_appSettings", App.Initialize(Of BbcSettings)())
            CallShared(GetType(Global.BBC.Startup), "Setup_Locations")
            CallShared(GetType(Global.BBC.Startup), "Setup_About")
            Settings.Notifications.ShownFirstTimeDownloadFeed = True
            If configure IsNot Nothing Then configure(Settings)

            BbcCommon.Forms._main = New BbcForms.Main()
            Main = BbcCommon.Forms.Main
            If expect IsNot Nothing Then expect(Me)
            App.Forms.Register(Main, VellaZa.Suite.Core.AppFramework.Settings.AppForms.RegisterFormOptions.CloseAfterAll)
            Main.Show()
            Pump()
        End Sub

        ''' <summary>
        ''' Starts the program with the first-run question already answered Yes in the settings;
        ''' configure may change the loaded settings before the main window is made, and expect
        ''' may set up answers before it is shown.
        ''' </summary>
        Friend Shared Function Start(Optional ByVal configure As Action(Of BbcSettings) = Nothing, Optional ByVal args As String() = Nothing, Optional ByVal expect As Action(Of BbcRun) = Nothing) As BbcRun
            Return New BbcRun(configure, If(args, {"-nopique"}), expect)
        End Function

        Friend ReadOnly Property Settings As BbcSettings
            Get
                Return Global.BBC.Startup.AppSettings
            End Get
        End Property

        Friend ReadOnly Property ReadCacheFile As String
            Get
                Return App.Locations.File.Custom("AppData-ReadFeeds")
            End Get
        End Property

        Friend Function Titles() As String()
            Return Main.lvwItems.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray()
        End Function

        Friend Function Row(ByVal title As String) As ListViewItem
            Return Main.lvwItems.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = title)
        End Function

        ''' <summary>Selects the row and activates it, as a double-click or Enter does.</summary>
        Friend Sub Open(ByVal title As String)
            Row(title).Selected = True
            Raise(Main.lvwItems, "OnItemActivate", EventArgs.Empty)
        End Sub

        Friend Sub Press(ByVal key As Keys)
            Raise(Main, "OnKeyDown", New KeyEventArgs(key))
            Pump()
        End Sub

        ''' <summary>An RSS 2.0 feed; each item is "title|hours before noon on 15 Dec 2026".</summary>
        Friend Shared Function Rss(ParamArray items As String()) As String
            Dim feed As New SyndicationFeed("BBC News", "", New Uri("http://www.bbc.co.uk/news/"))
            feed.Items = items.Select(Function(spec)
                                          Dim parts = spec.Split("|"c)
                                          Dim item As New SyndicationItem(parts(0), "About " & parts(0), New Uri(Link(parts(0))))
                                          item.PublishDate = New DateTimeOffset(2026, 12, 15, 12, 0, 0, TimeSpan.Zero).AddHours(-CInt(parts(1)))
                                          Return item
                                      End Function).ToList()
            Dim text As New IO.StringWriter()
            Using writer = Xml.XmlWriter.Create(text)
                feed.SaveAsRss20(writer)
            End Using
            Return text.ToString().Replace("utf-16", "utf-8")
        End Function

        Friend Shared Function Link(ByVal title As String) As String
            Return "http://www.bbc.co.uk/news/" & Uri.EscapeDataString(title.ToLowerInvariant().Replace(" ", "-"))
        End Function

        ''' <summary>
        ''' Mono keeps the current user's registry under HOME/.mono/registry, HOME read once at its
        ''' start: this points that store at another folder and returns the one it replaced.
        ''' </summary>
        Friend Shared Function RedirectRegistry(ByVal folder As String) As String
            Dim keyHandler = GetType(Microsoft.Win32.Registry).Assembly.GetType("Microsoft.Win32.KeyHandler")
            Dim store = keyHandler.GetField("user_store", Flags)
            Dim previous = CStr(store.GetValue(Nothing))
            store.SetValue(Nothing, folder)
            For Each table In {"key_to_handler", "dir_to_handler"}
                CType(keyHandler.GetField(table, Flags).GetValue(Nothing), Hashtable).Clear()
            Next
            Return previous
        End Function

        ''' <summary>Closes the windows as the user does and ends as Startup.Main does.</summary>
        Public Overrides Sub Dispose()
            For Each form In Application.OpenForms.Cast(Of Form).Where(Function(f) f IsNot Main).ToArray()
                form.Close()
            Next
            Main.Close()
            Pump()
            App.Dispose()
            MyBase.Dispose()
        End Sub

    End Class

End Namespace
