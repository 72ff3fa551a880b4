Imports System.ComponentModel
Imports System.Globalization
Imports System.Text
Imports VellaZa.Suite.Core.Cryptography
Imports VellaZa.Suite.Core.ExtensionMethods
Imports VellaZa.Suite.Core.Attributes
Imports VzConvert = VellaZa.Suite.Core.Convert
Imports VzList = VellaZa.Suite.Core.List
Imports VzListViewSettings = VellaZa.Suite.Core.AppFramework.Settings.ListView
Imports Dwm = VellaZa.Suite.Core.SystemParameters.DesktopWindowManager

Namespace Core

    Public Class CoreTests

        <Fact>
        Public Sub Crc32OfTheCheckInputIsCbf43926()
            ' In ASCII, "123456789" is the usual check input for CRC-32, and CBF43926 is its
            ' well-known check value. The hash bytes are compared as hex with BitConverter's
            ' dashes removed, so the byte order of the result matters.
            Dim hash = New Hashing.Crc32().ComputeHash(Encoding.ASCII.GetBytes("123456789"))
            Assert.Equal("CBF43926", BitConverter.ToString(hash).Replace("-", ""))
        End Sub

        <Fact>
        Public Sub DesktopWindowManagerReadsTheRegistryAndBlendsTheColour()
            ' RedirectRegistry returns the redirection that was in force before. The Finally block
            ' passes it back, so the current-user registry is restored even when an assertion
            ' fails.
            Dim userRegistry = Tests.BBC.BbcRun.RedirectRegistry(GuiRun.NewFolder())
            Try
                ' The three values are written under the DWM key of the redirected current-user
                ' hive before any read, because the properties below take their values from there.
                Using key = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\DWM")
                    key.SetValue("Composition", 1)
                    key.SetValue("ColorizationColor", "#0000FF")
                    key.SetValue("ColorizationColorBalance", 60)
                End Using
                ' The read ends with GetDwm, which needs Windows' dwmapi.dll: the first read throws here, after the registry part.
                Assert.ThrowsAny(Of Exception)(Function() Dwm.IsCompositionEnabled)
                ' Only reads made after that first, failing read are expected to succeed and
                ' return the registry values.
                Assert.True(Dwm.IsCompositionEnabled)
                Assert.Equal(60, Dwm.ColorizationColorBalance)
                ' The string "#0000FF" comes back as pure blue. ARGB integers are compared so that
                ' the Color's name or known-colour flag plays no part in equality.
                Assert.Equal(Color.Blue.ToArgb(), Dwm.ColorizationColor.ToArgb())
                ' The numbers fit 60 parts blue to 40 parts of a grey near 217: red and green are
                ' 0.4 × 217 ≈ 87, and blue is 0.6 × 255 + 87 = 240.
                Assert.Equal(Color.FromArgb(87, 87, 240).ToArgb(), Dwm.ComputedColor.ToArgb())
            Finally
                Tests.BBC.BbcRun.RedirectRegistry(userRegistry)
            End Try
        End Sub

        <Fact>
        Public Sub ArrayConversionsKeepOrderAndRejectNothing()
            ' A Nothing element passes through in its place. Only a Nothing argument is rejected.
            Assert.Equal(New List(Of String) From {"a", Nothing, "c"}, VzConvert.Array.StringArrayToListArray({"a", Nothing, "c"}))
            Assert.Equal({"a", "b"}, VzConvert.Array.ArrayListToStringArray(New ArrayList From {"a", "b"}))
            ' An empty input gives an empty array, not Nothing.
            Assert.Empty(VzConvert.Array.ArrayListToStringArray(New ArrayList))
            Assert.Equal({"x", "y"}, VzConvert.Array.ListToStringArray(New List(Of String) From {"x", "y"}))
            Assert.Empty(VzConvert.Array.ListToStringArray(New List(Of String)))
            ' Each conversion throws ArgumentException for a Nothing argument instead of returning
            ' an empty result.
            Assert.Throws(Of ArgumentException)(Function() VzConvert.Array.StringArrayToListArray(Nothing))
            Assert.Throws(Of ArgumentException)(Function() VzConvert.Array.ArrayListToStringArray(Nothing))
            Assert.Throws(Of ArgumentException)(Function() VzConvert.Array.ListToStringArray(Nothing))
        End Sub

        <Fact>
        Public Sub ReadableDateFormatToUKGivesEnglishSuffixes()
            ' The 11th to 13th break the last-digit rule that gives 1st, 21st and 31st, so both
            ' kinds of day are listed.
            Dim expected = {"1st", "2nd", "3rd", "4th", "11th", "12th", "13th", "21st", "22nd", "23rd", "24th", "31st"}
            For Each suffixed In expected
                ' The two-letter suffix is cut off to get the day number, e.g. "23rd" gives 23,
                ' which builds a January date.
                Dim day = Integer.Parse(suffixed.Substring(0, suffixed.Length - 2))
                ' The trailing space makes the whole first word count, so the expected suffix must
                ' be followed by a space and not by further characters.
                Assert.StartsWith(suffixed & " ", VzConvert.DateTime.ReadableDateFormatToUK(New Date(2024, 1, day)))
            Next
            ' The full-format check below depends on the month name. The thread's culture is
            ' therefore set to the invariant one, and the saved culture is put back in Finally for
            ' whatever runs next on this thread.
            Dim saved = Threading.Thread.CurrentThread.CurrentCulture
            Try
                Threading.Thread.CurrentThread.CurrentCulture = CultureInfo.InvariantCulture
                Assert.Equal("21st March, 2024.", VzConvert.DateTime.ReadableDateFormatToUK(New Date(2024, 3, 21)))
            Finally
                Threading.Thread.CurrentThread.CurrentCulture = saved
            End Try
        End Sub

        <Fact>
        Public Sub NumericConvertsBothWays()
            ' As documented: CInt(True) is -1.
            Assert.Equal(-1, VzConvert.Numeric.BooleanToValue(True))
            Assert.Equal(0, VzConvert.Numeric.BooleanToValue(False))
            ' Any non-zero value counts as True, negative as well as positive.
            Assert.True(VzConvert.Numeric.ValueToBoolean(5))
            Assert.True(VzConvert.Numeric.ValueToBoolean(-1))
            Assert.False(VzConvert.Numeric.ValueToBoolean(0))
        End Sub

        <Fact>
        Public Sub GetIndexOfItemFindsMissesAndRejectsNothing()
            Dim items As New List(Of String) From {"a", "b", "b"}
            ' With "b" at indexes 1 and 2, the first index is returned. A missing item gives -1.
            Assert.Equal(1, VzList.GetIndexOfItem(items, "b"))
            Assert.Equal(-1, VzList.GetIndexOfItem(items, "z"))
            ' The parameter name in each exception tells which argument was Nothing.
            Assert.Throws(Of ArgumentException)("array", Function() VzList.GetIndexOfItem(Of String)(Nothing, "a"))
            Assert.Throws(Of ArgumentException)("item", Function() VzList.GetIndexOfItem(items, Nothing))
        End Sub

        <Fact>
        Public Sub SecureStringRoundTrips()
            Dim secure As New System.Security.SecureString()
            ' The "ö" checks that characters outside ASCII survive the round trip.
            For Each c In "pa55 wörd"
                secure.AppendChar(c)
            Next
            Assert.Equal("pa55 wörd", secure.ToUnsecureString())
            ' ToUnsecureString is an extension method, so it can be called on a Nothing
            ' SecureString; it gives Nothing instead of throwing.
            Assert.Null(CType(Nothing, System.Security.SecureString).ToUnsecureString())
        End Sub

        ''' <summary>
        ''' Named gives TypeDescriptor a type whose base supplies display names. One property is
        ''' marked with FriendlyName and one is left plain.
        ''' </summary>
        Public Class Named
            Inherits FriendlyNameAttribute.FriendlyNameBase

            <FriendlyName("Nice name")>
            Public Property Plain As Integer = 3
            Public Property Other As String
        End Class

        <Fact>
        Public Sub FriendlyNameIsTheDisplayNameThroughTypeDescriptor()
            Dim item As New Named()
            Dim properties = TypeDescriptor.GetProperties(item)
            Assert.Equal("Nice name", properties("Plain").DisplayName)
            ' Without the attribute, the display name falls back to the property name.
            Assert.Equal("Other", properties("Other").DisplayName)
            ' The descriptor reads the real value, here the initializer's 3.
            Assert.Equal(3, properties("Plain").GetValue(item))
        End Sub

        ''' <summary>
        ''' Builds a list view in List mode with one column per width, named c0, c1, … after the
        ''' current column count. Starting in List mode lets a test tell a restored view apart from
        ''' the starting one.
        ''' </summary>
        Private Shared Function MakeListView(ParamArray widths As Integer()) As ListView
            Dim listView As New ListView() With {.View = Windows.Forms.View.List}
            For Each width In widths
                listView.Columns.Add("c" & listView.Columns.Count, width)
            Next
            Return listView
        End Function

        <Fact>
        Public Sub ListViewSettingsStoredFromOneListViewApplyToAnother()
            Dim source = MakeListView(40, 50, 60)
            source.View = View.Details
            ' Moving column 2 to display position 0 pushes the others right, giving display
            ' indices {1, 2, 0} for columns 0 to 2.
            source.Columns(2).DisplayIndex = 0
            Dim settings As New VzListViewSettings(source, VzListViewSettings.StoreFlags.All)
            ' This width is changed after the settings are built, so the stored 40 shows the
            ' values were taken when the settings object was made.
            source.Columns(0).Width = 99

            ' The target starts in List view with widths of 10, so every value asserted below has
            ' to come from the stored settings.
            Dim target = MakeListView(10, 10, 10)
            settings.Apply(target)
            Assert.Equal(View.Details, target.View)
            Assert.Equal({40, 50, 60}, target.Columns.Cast(Of ColumnHeader).Select(Function(c) c.Width))
            Assert.Equal({1, 2, 0}, target.Columns.Cast(Of ColumnHeader).Select(Function(c) c.DisplayIndex))
        End Sub

    End Class

End Namespace
