' Stand-in for the maker's VellaZa.Update library (not in this repository): Updater, which asks the
' product's web address for the latest version ("view=version" added to its query; the answer's
' first line is the version, the lines after it the changelog), compares it with the running one
' and tells the user.
Imports System.Windows.Forms

Namespace VellaZa.Update

    Public Class Updater

        Private ReadOnly _owner As IWin32Window
        Private ReadOnly _productId As String
        Private ReadOnly _productAddress As String
        Private ReadOnly _applicationName As String
        Private ReadOnly _version As String
        Private _latestVersion As String
        Private _changelog As String

        Public Sub New(ByVal owner As IWin32Window, ByVal productId As String, ByVal productAddress As String, ByVal applicationName As String, ByVal version As String)
            _owner = owner
            _productId = productId
            _productAddress = productAddress
            _applicationName = applicationName
            _version = version
        End Sub

        ''' <summary>
        ''' Asks for the latest version and tells the user whether a newer one exists, or that the
        ''' server could not be reached.
        ''' </summary>
        Public Sub CheckForUpdate()
            Dim errorText = Fetch()
            If errorText IsNot Nothing Then
                MessageBox.Show(_owner, String.Format("The update server could not be reached, so {0} could not check for a newer version.{1}{1}    Error: {2}", _applicationName, vbCrLf, errorText), "Check for Update", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ElseIf CompareVersions(_latestVersion, _version) > 0 Then
                MessageBox.Show(_owner, String.Format("{0} {1} is available; you are running version {2}.{3}{3}It can be had from {4}", _applicationName, _latestVersion, _version, vbCrLf, _productAddress), "Check for Update", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show(_owner, String.Format("You are running the latest version of {0} ({1}).", _applicationName, _version), "Check for Update", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End Sub

        ''' <summary>
        ''' True when the server names a version newer than the running one. Shows nothing.
        ''' </summary>
        Public Function CheckForUpdateSilently() As Boolean
            Return Fetch() Is Nothing AndAlso CompareVersions(_latestVersion, _version) > 0
        End Function

        ''' <summary>
        ''' Shows the latest version's changelog as the server gave it.
        ''' </summary>
        Public Sub ShowChangelog()
            If _latestVersion Is Nothing AndAlso Fetch() IsNot Nothing Then Return
            MessageBox.Show(_owner, String.Format("{0} {1}{2}{2}{3}", _applicationName, _latestVersion, vbCrLf, _changelog), "What's New", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Sub

        ''' <summary>
        ''' Compares two versions made of dot-separated numbers ("0.90", "1.0.", "1.2.3"), part by
        ''' part with missing parts as 0. Below 0 when a is older, 0 when equal, above 0 when newer.
        ''' </summary>
        Private Shared Function CompareVersions(ByVal a As String, ByVal b As String) As Integer
            Dim partsA = VersionParts(a), partsB = VersionParts(b)
            For i = 0 To Math.Max(partsA.Count, partsB.Count) - 1
                Dim x = If(i < partsA.Count, partsA(i), 0L), y = If(i < partsB.Count, partsB(i), 0L)
                If x <> y Then Return x.CompareTo(y)
            Next
            Return 0
        End Function

        ''' <summary>The number at the start of each dot-separated part (0 where there is none).</summary>
        Private Shared Function VersionParts(ByVal version As String) As List(Of Long)
            Dim parts As New List(Of Long)
            For Each part In If(version, String.Empty).Trim().Split("."c)
                Dim digits = New String(part.TakeWhile(Function(c) Char.IsDigit(c)).ToArray())
                parts.Add(If(digits.Length = 0, 0L, Long.Parse(digits)))
            Next
            Return parts
        End Function

        ''' <summary>
        ''' Reads the version answer. Nothing when it worked, else the error's text.
        ''' </summary>
        Private Function Fetch() As String
            Try
                Dim request = System.Net.WebRequest.Create(_productAddress & If(_productAddress.Contains("?"), "&", "?") & "view=version")
                request.Timeout = 15000
                Using response = request.GetResponse(), reader As New System.IO.StreamReader(response.GetResponseStream())
                    Dim lines = reader.ReadToEnd().Trim().Split({vbCrLf, vbLf}, 2, StringSplitOptions.None)
                    If lines(0).Trim().Length = 0 Then Return "The server gave no version."
                    _latestVersion = lines(0).Trim()
                    _changelog = If(lines.Length > 1, lines(1).Trim(), String.Empty)
                End Using
                Return Nothing
            Catch ex As Exception
                Return ex.Message
            End Try
        End Function

    End Class

End Namespace
