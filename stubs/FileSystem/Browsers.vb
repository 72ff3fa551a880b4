' Stand-in for the maker's VellaZa.Suite.FileSystem library (not in this repository): Browsers,
' which finds the web browsers installed on this machine by looking for their programs on the PATH.
Imports System.Drawing

Namespace VellaZa.Suite.FileSystem

    Public Class Browsers

        <Flags()>
        Public Enum BrowserIds
            Firefox = 1
            Chromium = 2
            Chrome = 4
            Epiphany = 8
            Opera = 16
            Konqueror = 32
            All = Firefox Or Chromium Or Chrome Or Epiphany Or Opera Or Konqueror
        End Enum

        Public Class Browser

            Public Property Name As String
            ''' <summary>The browser's icon (a blank placeholder image).</summary>
            Public Property Image As System.Drawing.Image
            Public Property Type As BrowserIds
            ''' <summary>The full path of the browser's program.</summary>
            Public Property Path As String

        End Class

        ''' <summary>For each browser: its id, its name and the program names it may have.</summary>
        Private Shared ReadOnly Known As Tuple(Of BrowserIds, String, String())() = {
            Tuple.Create(BrowserIds.Firefox, "Mozilla Firefox", {"firefox", "firefox-esr"}),
            Tuple.Create(BrowserIds.Chromium, "Chromium", {"chromium", "chromium-browser"}),
            Tuple.Create(BrowserIds.Chrome, "Google Chrome", {"google-chrome", "google-chrome-stable"}),
            Tuple.Create(BrowserIds.Epiphany, "GNOME Web", {"epiphany-browser", "epiphany"}),
            Tuple.Create(BrowserIds.Opera, "Opera", {"opera"}),
            Tuple.Create(BrowserIds.Konqueror, "Konqueror", {"konqueror"})}

        Public ReadOnly Property List As New List(Of Browser)

        ''' <summary>
        ''' Fills List with the browsers among ids whose program is found in a folder of the PATH.
        ''' </summary>
        Public Sub Enumerate(ByVal ids As BrowserIds)
            List.Clear()
            Dim folders = (If(Environment.GetEnvironmentVariable("PATH"), String.Empty)).Split(System.IO.Path.PathSeparator)
            For Each entry In Known
                If (ids And entry.Item1) = 0 Then Continue For
                Dim found = FindProgram(folders, entry.Item3)
                If found IsNot Nothing Then
                    List.Add(New Browser With {.Name = entry.Item2, .Type = entry.Item1, .Path = found, .Image = New Bitmap(16, 16)})
                End If
            Next
        End Sub

        Private Shared Function FindProgram(ByVal folders As String(), ByVal names As String()) As String
            For Each name In names
                For Each folder In folders
                    If folder.Length = 0 Then Continue For
                    Dim candidate = System.IO.Path.Combine(folder, name)
                    If System.IO.File.Exists(candidate) Then Return candidate
                Next
            Next
            Return Nothing
        End Function

    End Class

End Namespace
