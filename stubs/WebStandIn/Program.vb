' The web stand-in's console program: it answers, on a loopback port, the HTTP requests of programs
' started with http_proxy pointing at it, from the files of a folder (stubs/www by default).
'   mono WebStandIn.exe [PORT] [FOLDER]
Module Program

    Sub Main(ByVal args As String())
        Dim port = If(args.Length > 0, Integer.Parse(args(0)), 8088)
        Dim folder = If(args.Length > 1, args(1), FindDefaultFolder())
        Dim server As New Server(folder)
        server.Start(port)
        Console.WriteLine("Web stand-in: http://127.0.0.1:{0}/ serving {1}", server.Port, IO.Path.GetFullPath(folder))
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

    ''' <summary>The "www" folder beside the program's project in stubs/, searched upwards.</summary>
    Private Function FindDefaultFolder() As String
        Dim folder = AppDomain.CurrentDomain.BaseDirectory
        Do While folder IsNot Nothing
            Dim candidate = IO.Path.Combine(folder, "www")
            If IO.Directory.Exists(candidate) Then Return candidate
            folder = IO.Path.GetDirectoryName(folder.TrimEnd(IO.Path.DirectorySeparatorChar))
        Loop
        Return "www"
    End Function

End Module
