Imports System.IO
Imports System.Reflection

Namespace AppFramework.Plugins

    ''' <summary>
    ''' A plugin: a public class with a parameterless constructor in an assembly in the Plugins
    ''' folder beside the program.
    ''' </summary>
    Public Interface IPlugin
        ReadOnly Property Guid As String
        ReadOnly Property Version As Version
        ''' <summary>
        ''' Called by App.Plugins.Initialize once the program is ready for the plugin.
        ''' </summary>
        Sub Initialize(ByVal host As PluginHost)
    End Interface

    ''' <summary>
    ''' What a plugin gets to reach the program. Programs derive from it to offer more.
    ''' </summary>
    Public Class PluginHost

        Private _app As App

        Public Sub New(ByVal app As App)
            _app = app
        End Sub

        Public ReadOnly Property App As App
            Get
                Return _app
            End Get
        End Property

    End Class

    ''' <summary>
    ''' The loaded plugins (App.Plugins).
    ''' </summary>
    Public Class PluginManager

        Private _list As New List(Of IPlugin)
        Private _host As PluginHost

        Public ReadOnly Property List As List(Of IPlugin)
            Get
                Return _list
            End Get
        End Property

        Public Sub Initialize(ByVal plugin As IPlugin)
            plugin.Initialize(_host)
        End Sub

        ''' <summary>
        ''' Creates one instance of each IPlugin class in the folder's .dll files. A missing folder
        ''' loads nothing; an assembly that can't be loaded is skipped.
        ''' </summary>
        Friend Sub Load(ByVal folder As String, ByVal host As PluginHost)
            _host = host
            If Not Directory.Exists(folder) Then Return
            For Each file As String In Directory.GetFiles(folder, "*.dll")
                Try
                    For Each type As Type In Assembly.LoadFrom(file).GetExportedTypes()
                        If type.IsClass AndAlso Not type.IsAbstract AndAlso GetType(IPlugin).IsAssignableFrom(type) AndAlso type.GetConstructor(Type.EmptyTypes) IsNot Nothing Then
                            _list.Add(DirectCast(Activator.CreateInstance(type), IPlugin))
                        End If
                    Next
                Catch ex As Exception
                End Try
            Next
        End Sub

    End Class

End Namespace
