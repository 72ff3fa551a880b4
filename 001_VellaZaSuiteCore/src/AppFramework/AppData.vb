Namespace AppFramework

    ''' <summary>
    ''' The framework's own data, kept as JSON in the application-data folder (Framework.jso) and
    ''' written back by App.Dispose.
    ''' </summary>
    Friend Class AppData

        Public Property LaunchCount As Integer
        Public Property Windows As New Dictionary(Of String, WindowBounds)

        Public Class WindowBounds
            Public Property X As Integer
            Public Property Y As Integer
            Public Property Width As Integer
            Public Property Height As Integer
            Public Property Maximized As Boolean
        End Class

    End Class

End Namespace
