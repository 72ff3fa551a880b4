Imports System.IO
Imports System.Reflection

''' <summary>
''' What the programs' test starters (BbcRun, GlassixRun) share: raising events the way a click does,
''' pumping the message loop, waiting for a condition and making temporary folders.
''' </summary>
Friend MustInherit Class GuiRun

    Protected Const Flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Static Or BindingFlags.Instance

    Friend Shared Sub ClickLink(ByVal link As LinkLabel)
        Raise(link, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(link.Links(0)))
    End Sub

    Friend Shared Sub Raise(ByVal target As Object, ByVal method As String, ByVal args As EventArgs)
        target.GetType().GetMethods(Flags).First(Function(m) m.Name = method AndAlso m.GetParameters().Length = 1).Invoke(target, {args})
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

    Friend Shared Function NewFolder() As String
        Dim folder = Path.Combine(Path.GetTempPath(), "vellaza-tests", Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function

End Class
