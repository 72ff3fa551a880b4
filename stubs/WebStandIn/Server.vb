' The web stand-in's server: for a request GET http://HOST/PATH?QUERY it answers the file
' FOLDER/HOST/PATH?QUERY when that file exists, else FOLDER/HOST/PATH, else 404 Not Found.
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

''' <summary>
''' Serves a folder's files over HTTP on the loopback address. Start opens the listener and starts a
''' background thread whose Accept loop hands each connection to Answer on the thread pool. Answer
''' reads the request head, turns an absolute or Host-based target into a file through FindFile and
''' replies once through Send, then closes the connection. Only GET and HEAD can get a file; a
''' request with any other method gets 404.
''' </summary>
Public Class Server

    Private ReadOnly _folder As String
    Private _listener As TcpListener

    Public Sub New(ByVal folder As String)
        _folder = IO.Path.GetFullPath(folder)
    End Sub

    ''' <summary>The port listened on (the one chosen by the system when Start was given 0).</summary>
    Public ReadOnly Property Port As Integer
        Get
            Return CType(_listener.LocalEndpoint, IPEndPoint).Port
        End Get
    End Property

    ''' <summary>Listens on 127.0.0.1 at the port and answers each connection on its own thread.</summary>
    Public Sub Start(ByVal port As Integer)
        _listener = New TcpListener(IPAddress.Loopback, port)
        _listener.Start()
        Dim thread As New Threading.Thread(AddressOf Accept) With {.IsBackground = True}
        thread.Start()
    End Sub

    Public Sub [Stop]()
        _listener.Stop()
    End Sub

    Private Sub Accept()
        Do
            Dim client As TcpClient
            Try
                client = _listener.AcceptTcpClient()
            Catch ex As Exception
                Return
            End Try
            Threading.ThreadPool.QueueUserWorkItem(Sub() Answer(client))
        Loop
    End Sub

    Private Sub Answer(ByVal client As TcpClient)
        Try
            Using stream = client.GetStream()
                Dim requestLine = ReadLine(stream)
                Dim host As String = Nothing
                Dim header = ReadLine(stream)
                Do While Not String.IsNullOrEmpty(header)
                    If header.StartsWith("Host:", StringComparison.OrdinalIgnoreCase) Then host = header.Substring(5).Trim()
                    header = ReadLine(stream)
                Loop

                Dim parts = If(requestLine, String.Empty).Split(" "c)
                Dim fileName As String = Nothing
                If parts.Length >= 2 AndAlso (parts(0) = "GET" OrElse parts(0) = "HEAD") Then
                    Dim target = parts(1)
                    If Not target.StartsWith("http://", StringComparison.OrdinalIgnoreCase) Then target = "http://" & host & target
                    Dim uri As Uri = Nothing
                    If Uri.TryCreate(target, UriKind.Absolute, uri) Then fileName = FindFile(uri)
                End If

                If fileName Is Nothing Then
                    Send(stream, "404 Not Found", "text/plain", Encoding.ASCII.GetBytes("Not Found"), parts(0) = "HEAD")
                Else
                    Send(stream, "200 OK", ContentType(fileName), IO.File.ReadAllBytes(fileName), parts(0) = "HEAD")
                End If
            End Using
        Catch ex As Exception
            Console.Error.WriteLine("Web stand-in: " & ex.Message)
        Finally
            client.Close()
        End Try
    End Sub

    ''' <summary>The file answering the address, or Nothing when there is none under the folder.</summary>
    Private Function FindFile(ByVal uri As Uri) As String
        Dim path = IO.Path.Combine(_folder, uri.Host.ToLowerInvariant() & Uri.UnescapeDataString(uri.AbsolutePath))
        Dim candidates = {path & uri.Query, path}
        For Each candidate In candidates
            Dim full = IO.Path.GetFullPath(candidate)
            If full.StartsWith(_folder & IO.Path.DirectorySeparatorChar) AndAlso IO.File.Exists(full) Then Return full
        Next
        Return Nothing
    End Function

    Private Shared Function ContentType(ByVal fileName As String) As String
        Select Case IO.Path.GetExtension(fileName).ToLowerInvariant()
            Case ".xml", ".rss" : Return "application/rss+xml; charset=utf-8"
            Case ".html", ".htm" : Return "text/html; charset=utf-8"
            Case Else : Return "text/plain; charset=utf-8"
        End Select
    End Function

    Private Shared Sub Send(ByVal stream As NetworkStream, ByVal status As String, ByVal type As String, ByVal body As Byte(), ByVal headOnly As Boolean)
        Dim head = String.Format("HTTP/1.1 {0}{3}Content-Type: {1}{3}Content-Length: {2}{3}Connection: close{3}{3}", status, type, body.Length, vbCrLf)
        Dim bytes = Encoding.ASCII.GetBytes(head)
        stream.Write(bytes, 0, bytes.Length)
        If Not headOnly Then stream.Write(body, 0, body.Length)
    End Sub

    ''' <summary>Reads one CRLF-ended line of the request head; Nothing at the end of the stream.</summary>
    Private Shared Function ReadLine(ByVal stream As NetworkStream) As String
        Dim line As New StringBuilder
        Do
            Dim b = stream.ReadByte()
            If b < 0 Then Return If(line.Length = 0, Nothing, line.ToString())
            If b = 10 Then Return line.ToString().TrimEnd(ChrW(13))
            line.Append(ChrW(b))
        Loop
    End Function

End Class
