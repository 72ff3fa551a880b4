Namespace AppFramework.Settings

    ''' <summary>
    ''' What the program tells the framework about itself (App.Settings).
    ''' </summary>
    Public Class AppSettings

        Private _about As New AboutSettings
        Private _application As New ApplicationSettings

        Public ReadOnly Property About As AboutSettings
            Get
                Return _about
            End Get
        End Property

        Public ReadOnly Property Application As ApplicationSettings
            Get
                Return _application
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Data for the program's About page: its release date and its links.
    ''' </summary>
    Public Class AboutSettings

        Private _releaseDate As Date
        Private _links As New List(Of Link)

        Public Property ReleaseDate As Date
            Get
                Return _releaseDate
            End Get
            Set(value As Date)
                _releaseDate = value
            End Set
        End Property

        ''' <summary>
        ''' The links in the order they were added.
        ''' </summary>
        Public ReadOnly Property Links As List(Of Link)
            Get
                Return _links
            End Get
        End Property

        Public Sub AddLink(ByVal name As String, ByVal url As String, ByVal description As String)
            _links.Add(New Link With {.Name = name, .Url = url, .Description = description})
        End Sub

        Public Class Link
            Public Property Name As String
            Public Property Url As String
            Public Property Description As String
        End Class

    End Class

    Public Class ApplicationSettings

        ''' <summary>
        ''' Which plugins App.Initialize loads from the Plugins folder beside the program.
        ''' </summary>
        Public Enum PluginModes
            ''' <summary>
            ''' No plugins are loaded (the default).
            ''' </summary>
            None = 0
            ''' <summary>
            ''' Plugins written for the suite: the classes in the folder's assemblies that
            ''' implement AppFramework.Plugins.IPlugin.
            ''' </summary>
            VellaZaSuiteOnly = 1
        End Enum

        Private _name As String
        Private _enablePlugins As PluginModes = PluginModes.None

        ''' <summary>
        ''' The name given to App's constructor. Messages and the application-data folder use it.
        ''' </summary>
        Public Property Name As String
            Get
                Return _name
            End Get
            Set(value As String)
                _name = value
            End Set
        End Property

        Public Property EnablePlugins As PluginModes
            Get
                Return _enablePlugins
            End Get
            Set(value As PluginModes)
                _enablePlugins = value
            End Set
        End Property

    End Class

End Namespace
