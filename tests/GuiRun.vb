Imports System.IO
Imports System.Reflection

''' <summary>
''' What the programs' tests share: the modal windows a test expects go to its answers, and one
''' nobody expected is recorded and cancelled, so that a test fails instead of hanging; a
''' program's Startup.Main run until its main window is shown; the web stand-in; events raised the
''' way a click does, the message loop pumped, temporary folders.
''' </summary>
Friend Class GuiRun
    Implements IDisposable

    Protected Const Flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Static Or BindingFlags.Instance

    ''' <summary>Caption (and message text) of each modal window answered, in order.</summary>
    Friend ReadOnly Messages As New List(Of String)
    Private ReadOnly _expected As New List(Of Tuple(Of String, Action(Of Form)))
    Private ReadOnly _answered As New HashSet(Of Form)
    Private ReadOnly _timer As New Timer With {.Interval = 50}

    Private Shared ReadOnly _www As String = NewFolder()
    Private Shared ReadOnly _server As New WebStandIn.Server(_www)

    ''' <summary>The web stand-in answers the programs, as their proxy, from a temporary folder.</summary>
    Shared Sub New()
        _server.Start(0)
        Net.WebRequest.DefaultWebProxy = New Net.WebProxy("http://127.0.0.1:" & _server.Port & "/")
    End Sub

    Friend Sub New()
        AddHandler _timer.Tick, AddressOf Answer
        _timer.Start()
    End Sub

    ''' <summary>The next modal window with that caption (any caption when Nothing) goes to action.</summary>
    Friend Sub Expect(ByVal caption As String, ByVal action As Action(Of Form))
        _expected.Add(Tuple.Create(caption, action))
    End Sub

    Friend Sub Expect(ByVal action As Action(Of Form))
        Expect(Nothing, action)
    End Sub

    Private Sub Answer(ByVal sender As Object, ByVal e As EventArgs)
        _answered.RemoveWhere(Function(f) Not f.Visible)
        For Each form In Application.OpenForms.Cast(Of Form).ToArray()
            If Not form.Visible OrElse Not form.Modal OrElse Not _answered.Add(form) Then Continue For
            Dim text = TryCast(form.GetType().GetField("msgbox_text", Flags)?.GetValue(form), String)
            Dim message = form.Text & If(text Is Nothing, "", ": " & text)
            Dim expected = _expected.FirstOrDefault(Function(x) x.Item1 Is Nothing OrElse x.Item1 = form.Text)
            If expected Is Nothing Then
                Messages.Add("UNEXPECTED " & message)
                form.DialogResult = DialogResult.Cancel
                Continue For
            End If
            _expected.Remove(expected)
            Messages.Add(message)
            ' Run from the message loop, not inside Tick, so the timer still ticks in the modal
            ' loops the answer opens.
            form.BeginInvoke(New Action(Sub()
                                            Try
                                                expected.Item2.Invoke(form)
                                            Catch ex As Exception
                                                Messages.Add("UNEXPECTED error answering " & form.Text & ": " & ex.ToString())
                                                form.DialogResult = DialogResult.Cancel
                                            End Try
                                        End Sub))
        Next
    End Sub

    ''' <summary>
    ''' Calls a program's Startup.Main. Once its main window is shown and no modal window is open,
    ''' shown gets the window on each tick until it returns True; the window is then closed as the
    ''' user closes it, and Main goes on to its end. A program still running after 15 seconds is
    ''' made to leave its message loop.
    ''' </summary>
    Friend Sub StartMain(ByVal main As Action, ByVal mainWindow As Func(Of Form), ByVal shown As Func(Of Form, Boolean))
        Dim until = Date.Now.AddSeconds(15)
        Dim closer As EventHandler = Sub()
                                         Dim form = mainWindow()
                                         If Date.Now > until Then
                                             ' Mono posts the quit to the main window, which may be gone by then.
                                             Dim thread = GetType(Application).GetNestedType("MWFThread", Flags).GetProperty("Current", Flags).GetValue(Nothing)
                                             DirectCast(thread.GetType().GetProperty("Context", Flags).GetValue(thread), ApplicationContext).MainForm = Nothing
                                             Application.ExitThread()
                                         End If
                                         If form Is Nothing OrElse Not form.Visible OrElse Application.OpenForms.Cast(Of Form).Any(Function(f) f.Modal AndAlso f.Visible) Then Return
                                         If shown(form) Then form.Close()
                                     End Sub
        AddHandler _timer.Tick, closer
        Try
            main()
        Finally
            RemoveHandler _timer.Tick, closer
        End Try
    End Sub

    ''' <summary>Stops answering and serving; a window nobody expected fails the test.</summary>
    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        ClearPages()
        _timer.Stop()
        RemoveHandler _timer.Tick, AddressOf Answer
        _timer.Dispose()
        Assert.DoesNotContain(Messages, Function(m) m.StartsWith("UNEXPECTED"))
    End Sub

    ''' <summary>Presses the button with that text, anywhere in the window.</summary>
    Friend Shared Sub Click(ByVal box As Control, ByVal text As String)
        AllControls(box).OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = text).PerformClick()
    End Sub

    Private Shared Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) AllControls(c).Prepend(c))
    End Function

    Friend Shared Sub ClickLink(ByVal link As LinkLabel)
        Raise(link, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(link.Links(0)))
    End Sub

    Friend Shared Sub Raise(ByVal target As Object, ByVal method As String, ByVal args As EventArgs)
        target.GetType().GetMethods(Flags).First(Function(m) m.Name = method AndAlso m.GetParameters().Length = 1).Invoke(target, {args})
    End Sub

    ''' <summary>Sets a Shared field of a program's Startup, as its Main does.</summary>
    Friend Shared Sub SetShared(ByVal startup As Type, ByVal name As String, ByVal value As Object)
        startup.GetField(name, Flags).SetValue(Nothing, value)
    End Sub

    ''' <summary>Calls one of the Shared Setup_ steps of a program's Startup.</summary>
    Protected Shared Sub CallShared(ByVal startup As Type, ByVal name As String)
        startup.GetMethod(name, Flags).Invoke(Nothing, Nothing)
    End Sub

    Friend Shared Sub Pump()
        For i = 1 To 5
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Next
    End Sub

    ''' <summary>Waits, pumping messages, until the condition holds (at most 15 seconds).</summary>
    Friend Shared Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Double = 15) As Boolean
        Dim until = Date.Now.AddSeconds(seconds)
        Do Until condition() OrElse Date.Now > until
            Pump()
        Loop
        Return condition()
    End Function

    Protected Shared Function PageFile(ByVal url As String) As String
        Dim address As New Uri(url)
        Return Path.Combine(_www, address.Host & address.AbsolutePath & address.Query)
    End Function

    ''' <summary>Has the web stand-in answer the address with the text.</summary>
    Friend Shared Sub Serve(ByVal url As String, ByVal text As String)
        Dim file = PageFile(url)
        Directory.CreateDirectory(Path.GetDirectoryName(file))
        IO.File.WriteAllText(file, text)
    End Sub

    Private Shared Sub ClearPages()
        For Each folder In Directory.GetDirectories(_www)
            Directory.Delete(folder, True)
        Next
    End Sub

    Friend Shared Function NewFolder() As String
        Dim folder = Path.Combine(Path.GetTempPath(), "vellaza-tests", Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function

End Class
