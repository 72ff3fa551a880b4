Imports System.IO
Imports VellaZa.Suite.Core.AppFramework
Imports VellaZa.Suite.Core.Cryptography
Imports VellaZa.Suite.Core.ExtensionMethods

Namespace Core

    ''' <summary>
    ''' The application framework (App) and the Core members the programs call. Each App gets a
    ''' name of its own, and its application-data folder lies under a temporary folder (Mono takes
    ''' the user's application-data folder from XDG_CONFIG_HOME). Test classes that set that
    ''' variable share the "ApplicationData" collection so that they never run at the same time.
    ''' </summary>
    <Collection("ApplicationData")>
    Public Class AppTests
        Implements IDisposable

        ''' <summary>
        ''' Initialize returns this type's defaults, with Value "default", when no usable settings
        ''' file exists.
        ''' </summary>
        Public Class TestSettings
            Public Property Value As String = "default"
        End Class

        ''' <summary>
        ''' A per-process root for the data of every App made here, so runs in other processes never
        ''' share files.
        ''' </summary>
        Private Shared ReadOnly ConfigRoot As String = Path.Combine(Path.GetTempPath(), "vz-apptests-" & Process.GetCurrentProcess().Id)

        Private Shared Function NewApp(ByVal name As String, Optional ByVal args As String() = Nothing, Optional ByVal expiry As Date? = Nothing) As App
            ' Set before construction because the App reads it then. The assert fails the test if
            ' the folder lands elsewhere.
            Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", ConfigRoot)
            Dim app = New App(name, "TESTS", args, Nothing, Nothing, expiry, Nothing, Nothing)
            Assert.StartsWith(ConfigRoot, app.Locations.Path.ApplicationData)
            Return app
        End Function

        ''' <summary>
        ''' xUnit disposes after each test, so settings files never outlive the test that wrote
        ''' them.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            If Directory.Exists(ConfigRoot) Then Directory.Delete(ConfigRoot, True)
        End Sub

        Private Shared Function UniqueName() As String
            ' The GUID gives each test its own settings folder. A name is reused only to reach the
            ' same files.
            Return "AppTests " & Guid.NewGuid().ToString("N")
        End Function

        <Fact>
        Public Sub SettingsSavedByDisposeAreReadBackByInitialize()
            Dim name = UniqueName()
            Dim first = NewApp(name)
            first.Initialize(Of TestSettings)().Value = "kept"
            ' Dispose writes Settings.jso, and a second App of the same name reads it back.
            first.Dispose()
            Assert.True(File.Exists(Path.Combine(first.Locations.Path.ApplicationData, "Settings.jso")))
            Assert.Equal("kept", NewApp(name).Initialize(Of TestSettings)().Value)
        End Sub

        <Fact>
        Public Sub UnreadableSettingsFileGivesDefaults()
            Dim app = NewApp(UniqueName())
            ' Malformed JSON must give defaults, not an exception.
            File.WriteAllText(Path.Combine(app.Locations.Path.ApplicationData, "Settings.jso"), "{ not json")
            Assert.Equal("default", app.Initialize(Of TestSettings)().Value)
        End Sub

        <Fact>
        Public Sub ParametersMatchWithAndWithoutDashOrSlash()
            Dim parameters = NewApp(UniqueName(), {"-nopique", "/NoPgo", "plain"}).Parameters
            ' Matching ignores a leading dash or slash and ignores case, so "/NoPgo" matches
            ' "nopgo" and "plain" matches "-plain".
            Assert.False(parameters.DoesNotContain("nopique"))
            Assert.False(parameters.DoesNotContain("nopgo"))
            Assert.False(parameters.DoesNotContain("plain"))
            Assert.True(parameters.Contains("-plain"))
            Assert.True(parameters.DoesNotContain("nobrowserdetect"))
        End Sub

        <Fact>
        Public Sub MessageTurnsBarsIntoLinesAndNamesTheApp()
            Dim app = NewApp("Msg " & UniqueName())
            Using gui As New GuiRun()
                ' The box is modal, so its answer is queued first.
                gui.Expect(Sub(f) f.DialogResult = DialogResult.OK)
                ' A caption of Nothing gives the app's name.
                app.Message("{app} says|line 2||after\t\tab", Nothing, MessageBoxButtons.OK, MessageBoxIcon.Information, "\t\")
                Dim name = app.Settings.Application.Name
                ' "{app}" becomes the name and "|" becomes a line break. The last argument names a
                ' token, here the three characters \t\, which is replaced by a tab. The recorded
                ' text starts with the caption.
                Assert.Equal($"{name}: {name} says{vbCrLf}line 2{vbCrLf}{vbCrLf}after{vbTab}tab", gui.Messages.Single())
            End Using
        End Sub

        <Fact>
        Public Sub ExpiryInThePastTellsTheUserAndMakesShouldExitTrue()
            Dim expired As App
            Using gui As New GuiRun()
                ' The message appears during construction, so the answer is queued before it.
                gui.Expect("Expired", Sub(f) f.DialogResult = DialogResult.OK)
                expired = NewApp("Expired", Nothing, Date.Today.AddDays(-1))
                Assert.Contains("expired on", gui.Messages.Single())
            End Using
            Assert.True(expired.State.ShouldExit())
            ' An expiry of today has not passed yet, and an App with no expiry does not exit.
            Assert.False(NewApp(UniqueName(), Nothing, Date.Today).State.ShouldExit())
            Assert.False(NewApp(UniqueName()).State.ShouldExit())
        End Sub

        <Fact>
        Public Sub LaunchCountCountsAcrossTwoLifetimes()
            Dim name = UniqueName()
            Dim first = NewApp(name)
            ' The first lifetime counts 0, and the next App of the same name sees 1.
            Assert.Equal(0, first.Statistics.LaunchCount)
            first.Dispose()
            Dim second = NewApp(name)
            Assert.Equal(1, second.Statistics.LaunchCount)
        End Sub

        <Fact>
        Public Sub Sha1HashStringOfKnownText()
            ' Lowercase hex with no separators: 40 digits for SHA-1's 20 bytes.
            Assert.Equal("a9993e364706816aba3e25717850c26c9cd0d89d", Hashing.Sha1HashString("abc"))
        End Sub

        <Fact>
        Public Sub ToGreyscaleGivesANewBitmap()
            Using red As New Bitmap(2, 2)
                red.SetPixel(0, 0, Color.FromArgb(255, 255, 0, 0))
                Dim grey = red.ToGreyscale().GetPixel(0, 0)
                Assert.Equal(grey.R, grey.G)
                Assert.Equal(grey.G, grey.B)
                ' A range of 74 to 78 out of 255 admits a red weight of about 0.29 to 0.306.
                Assert.InRange(CInt(grey.R), 74, 78)
                ' The source keeps its red, so the conversion works on a copy.
                Assert.Equal(255, CInt(red.GetPixel(0, 0).R))
            End Using
        End Sub

        <Fact>
        Public Sub GaussianBlurBlursTheBitmapOrACopy()
            Using bitmap As New Bitmap(7, 7)
                Using g = Graphics.FromImage(bitmap)
                    g.Clear(Color.White)
                End Using
                bitmap.SetPixel(3, 3, Color.Black)
                ' False blurs in place. With size 2×2 the black centre reaches (4,3) but not the
                ' corner three pixels away, and alpha stays 255.
                bitmap.GaussianBlur(False, New Size(2, 2))
                Assert.InRange(CInt(bitmap.GetPixel(3, 3).R), 1, 254)
                Assert.InRange(CInt(bitmap.GetPixel(4, 3).R), 1, 254)
                Assert.Equal(255, CInt(bitmap.GetPixel(0, 0).R))
                Assert.Equal(255, CInt(bitmap.GetPixel(4, 3).A))
            End Using
            Using clear As New Bitmap(7, 7)
                ' A new Bitmap starts fully transparent. True returns a blurred copy with a partly
                ' transparent neighbour and leaves the source at alpha 0.
                clear.SetPixel(3, 3, Color.Black)
                Assert.InRange(CInt(clear.GaussianBlur(True, New Size(2, 2)).GetPixel(4, 3).A), 1, 254)
                Assert.Equal(0, CInt(clear.GetPixel(4, 3).A))
            End Using
        End Sub

    End Class

End Namespace
