Imports System.Windows.Forms
Imports VellaZa.Suite.Core.AppFramework.Plugins
Imports VellaZa.Suite.Core.AppFramework.Settings
Imports Serializer = VellaZa.Suite.FileSystem.IO.File.Serializer

Namespace AppFramework

    ''' <summary>
    ''' The application framework a program starts with: its start arguments, locations, settings
    ''' object, forms, messages, launch statistics, plugins and expiry check.
    ''' </summary>
    Public Class App
        Implements IDisposable

        Friend Const SETTINGS_FILE As String = "Settings.jso"
        Friend Const FRAMEWORK_FILE As String = "Framework.jso"
        Friend Const PLUGINS_FOLDER As String = "Plugins"

        Private _state As New AppState
        Private _parameters As AppParameters
        Private _locations As AppLocations
        Private _settings As New AppSettings
        Private _forms As AppForms
        Private _statistics As New AppStatistics
        Private _plugins As New PluginManager
        Private _data As AppData
        Private _programSettings As Object
        Private _disposed As Boolean

        ''' <summary>
        ''' The programs pass Nothing for reserved4, reserved5, reserved7 and reserved8; the
        ''' framework uses none of them, nor id (the program's identifier). The application-data folder (the user's application-data
        ''' folder plus name) is created when missing. With an expiry date, a launch after that day
        ''' tells the user and sets State.ShouldExit; Nothing means no expiry.
        ''' </summary>
        Public Sub New(ByVal name As String, ByVal id As String, ByVal args As String(), ByVal reserved4 As Object, ByVal reserved5 As Object, ByVal expiryDate As Date?, ByVal reserved7 As Object, ByVal reserved8 As Object)
            Application.EnableVisualStyles()
            _settings.Application.Name = name
            _parameters = New AppParameters(args)
            _locations = New AppLocations(name)
            IO.Directory.CreateDirectory(_locations.Path.ApplicationData)

            _data = Serializer.LoadJson(Of AppData)(FrameworkFile, Serializer.SerializerOptions.None)
            If _data Is Nothing Then _data = New AppData
            If _data.Windows Is Nothing Then _data.Windows = New Dictionary(Of String, AppData.WindowBounds)
            _statistics.LaunchCount = _data.LaunchCount
            _forms = New AppForms(_data)

            If expiryDate.HasValue AndAlso Date.Today > expiryDate.Value.Date Then
                _state.Expired = True
                Message("This version of {app} expired on " & Convert.DateTime.ReadableDateFormatToUK(expiryDate.Value) & "||{app} will now close.",
                        Nothing, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End Sub

        Private ReadOnly Property FrameworkFile As String
            Get
                Return IO.Path.Combine(_locations.Path.ApplicationData, FRAMEWORK_FILE)
            End Get
        End Property

        Private ReadOnly Property SettingsFile As String
            Get
                Return IO.Path.Combine(_locations.Path.ApplicationData, SETTINGS_FILE)
            End Get
        End Property

        Public ReadOnly Property State As AppState
            Get
                Return _state
            End Get
        End Property

        Public ReadOnly Property Parameters As AppParameters
            Get
                Return _parameters
            End Get
        End Property

        Public ReadOnly Property Locations As AppLocations
            Get
                Return _locations
            End Get
        End Property

        Public ReadOnly Property Settings As AppSettings
            Get
                Return _settings
            End Get
        End Property

        Public ReadOnly Property Forms As AppForms
            Get
                Return _forms
            End Get
        End Property

        Public ReadOnly Property Statistics As AppStatistics
            Get
                Return _statistics
            End Get
        End Property

        Public ReadOnly Property Plugins As PluginManager
            Get
                Return _plugins
            End Get
        End Property

        ''' <summary>
        ''' Loads the program's settings object from Settings.jso in the application-data folder, or
        ''' makes a new one when there is none or it can't be read. Dispose saves it back. Given a
        ''' host, and with Settings.Application.EnablePlugins not None, the plugins in the Plugins
        ''' folder beside the program are loaded into Plugins.List.
        ''' </summary>
        Public Function Initialize(Of T As {Class, New})(Optional ByVal host As PluginHost = Nothing) As T
            Dim loaded As T = Serializer.LoadJson(Of T)(SettingsFile, Serializer.SerializerOptions.None)
            If loaded Is Nothing Then loaded = New T()
            _programSettings = loaded
            If host IsNot Nothing AndAlso _settings.Application.EnablePlugins <> ApplicationSettings.PluginModes.None Then
                _plugins.Load(IO.Path.Combine(_locations.Path.Application, PLUGINS_FOLDER), host)
            End If
            Return loaded
        End Function

        ''' <summary>
        ''' Registers the main form with the options and runs it until it closes. Does nothing when
        ''' State.ShouldExit.
        ''' </summary>
        Public Sub Run(ByVal mainForm As Form, ByVal options As AppForms.RegisterFormOptions)
            If _state.ShouldExit() Then Return
            _forms.Register(mainForm, options)
            Application.Run(mainForm)
        End Sub

        ''' <summary>
        ''' Shows a message box; see FormatMessage for the text. A caption of Nothing gives the
        ''' app's name.
        ''' </summary>
        Public Function Message(ByVal text As String, ByVal caption As String, ByVal buttons As MessageBoxButtons, ByVal icon As MessageBoxIcon, Optional ByVal tabMarker As String = "\t\") As DialogResult
            Return MessageBox.Show(FormatMessage(text, tabMarker), If(caption, _settings.Application.Name), buttons, icon)
        End Function

        ''' <summary>
        ''' "||" becomes a blank line, "|" a line break, tabMarker a tab and {app} the app's name.
        ''' </summary>
        Friend Function FormatMessage(ByVal text As String, ByVal tabMarker As String) As String
            text = If(text, "").Replace("||", vbCrLf & vbCrLf).Replace("|", vbCrLf).Replace("{app}", _settings.Application.Name)
            If Not String.IsNullOrEmpty(tabMarker) Then text = text.Replace(tabMarker, vbTab)
            Return text
        End Function

        ''' <summary>
        ''' Saves the program's settings object (when Initialize loaded one) and the framework's own
        ''' data: this launch counted, and the window bounds of the forms that closed.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            If _disposed Then Return
            _disposed = True
            If _programSettings IsNot Nothing Then
                Serializer.SaveJson(_programSettings, SettingsFile, Serializer.SerializerOptions.Indented)
            End If
            _data.LaunchCount = _statistics.LaunchCount + 1
            Serializer.SaveJson(_data, FrameworkFile, Serializer.SerializerOptions.Indented)
        End Sub

    End Class

    Public Class AppState

        Friend Expired As Boolean

        ''' <summary>
        ''' True when the program should end at once: it was launched after its expiry date.
        ''' </summary>
        Public Function ShouldExit() As Boolean
            Return Expired
        End Function

    End Class

    ''' <summary>
    ''' The start arguments. A leading "-" or "/" is not part of the name, and case is ignored, so
    ''' "-NoPique", "/nopique" and "nopique" all match "nopique".
    ''' </summary>
    Public Class AppParameters

        Private ReadOnly _names As New List(Of String)

        Friend Sub New(ByVal args As String())
            If args Is Nothing Then Return
            For Each arg As String In args
                If arg IsNot Nothing Then _names.Add(arg.TrimStart("-"c, "/"c))
            Next
        End Sub

        Public Function Contains(ByVal name As String) As Boolean
            Dim wanted As String = If(name, "").TrimStart("-"c, "/"c)
            Return _names.Any(Function(n) String.Equals(n, wanted, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Function DoesNotContain(ByVal name As String) As Boolean
            Return Not Contains(name)
        End Function

    End Class

    Public Class AppStatistics

        Private _launchCount As Integer

        ''' <summary>
        ''' How often the program was launched (and closed through App.Dispose) before this launch.
        ''' </summary>
        Public Property LaunchCount As Integer
            Get
                Return _launchCount
            End Get
            Friend Set(value As Integer)
                _launchCount = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Folders, files and web addresses. Each Custom table maps a key to a path or address.
    ''' </summary>
    Public Class AppLocations

        Private ReadOnly _path As New PathLocations
        Private ReadOnly _file As New FileLocations
        Private ReadOnly _web As New WebLocations

        Friend Sub New(ByVal name As String)
            _file.Application = Application.ExecutablePath
            _path.Application = Application.StartupPath
            _path.ApplicationData = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), name)
        End Sub

        Public ReadOnly Property Path As PathLocations
            Get
                Return _path
            End Get
        End Property

        Public ReadOnly Property File As FileLocations
            Get
                Return _file
            End Get
        End Property

        Public ReadOnly Property Web As WebLocations
            Get
                Return _web
            End Get
        End Property

        Public Class PathLocations
            ''' <summary>
            ''' The program's folder.
            ''' </summary>
            Public Property Application As String
            ''' <summary>
            ''' The user's application-data folder for the app's name.
            ''' </summary>
            Public Property ApplicationData As String
            Public ReadOnly Property Custom As New Dictionary(Of String, String)
        End Class

        Public Class FileLocations
            ''' <summary>
            ''' The program file.
            ''' </summary>
            Public Property Application As String
            Public ReadOnly Property Custom As New Dictionary(Of String, String)
        End Class

        Public Class WebLocations
            Public ReadOnly Property Custom As New Dictionary(Of String, String)
        End Class

    End Class

End Namespace
