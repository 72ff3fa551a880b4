' Loads the application's settings into this dialog's controls, lets the user edit them, and
' writes them back to Startup.AppSettings only when Save is pressed. On load, the browser list is
' enumerated if it is empty, the viewer combo is filled, ShowSettings copies each stored value
' into its control, and the read-article cache size is shown. cmdSave_Click reverses that mapping,
' then applies the settings, redraws the window header, refetches the feed and closes. Three
' actions take effect at once instead of waiting for Save: the start-with-Windows checkbox,
' choosing a header image, and resetting the header. Option Compare Text makes string comparisons
' here case-insensitive, so a stored viewer id of "builtin" still matches Case "BUILTIN".
Option Compare Text

#Region " Namespaces "
Imports VellaZa.Suite.FileSystem
Imports VellaZa.Suite.Core
Imports VellaZa.Suite.Core.ExtensionMethods
Imports BBC.Types.SettingsClasses
Imports VellaZa.Update
Imports BBC.Common
#End Region

Namespace Forms
Partial Class Settings
#Region " Variables "
    ''' <summary>
    ''' Stays False while Settings_Load fills the controls, so CheckedChanged events raised by
    ''' ShowSettings do not write to the registry; it is set True only as the last step of loading.
    ''' </summary>
    Private userFired As Boolean
#End Region

#Region " Form Methods "
    Private Sub Settings_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        labAbout_Version.Text = $"v{Application.ProductVersion.Substring(0, 4)}"
        ' Escape now triggers Cancel and Enter triggers Save.
        Me.CancelButton = cmdCancel
        Me.AcceptButton = cmdSave

        lnkAbout_BuildDate.Text = Startup.AppReleaseDate.ToReadableDate

        ' Make sure that the browsers are enumerated ...
        If Common.Settings.Browsers.List.Count = 0 AndAlso Startup.App.Parameters.DoesNotContain("nobrowserdetect") Then
            ' Runs only when no browsers are known yet and the "nobrowserdetect" parameter is
            ' absent, so a list found on an earlier opening is reused rather than enumerated
            ' again.
            Common.Settings.Browsers.Enumerate(VellaZa.Suite.FileSystem.Browsers.BrowserIds.All)
        End If

        ' Add the default items to the ViewFeedUsing ComboBoxEx
        cboInterface_ViewFeedUsing.BeginUpdate()
        ' The order matters: index 0 is the built-in viewer and index 1 the system default, and
        ' ShowSettings selects these by index; the keys "BUILTIN" and "SYSTEM" are what cmdSave
        ' stores as FeedViewerId.
        cboInterface_ViewFeedUsing.Items.Add("<built-in viewer>", "BUILTIN", My.Resources.application)
        cboInterface_ViewFeedUsing.Items.Add("<system default>", "SYSTEM", My.Resources.application_new)
        ' The separator takes index 2, so detected browsers start at index 3.
        cboInterface_ViewFeedUsing.Items.Add(New VellaZa.Suite.Controls.ComboBoxEx.ComboBoxExItemSeparator("Detected Browsers"))

        ' Add the enumerated browsers to the combobox ...
        If Common.Settings.Browsers.List.Count > 0 Then
            For Each browser As VellaZa.Suite.FileSystem.Browsers.Browser In Common.Settings.Browsers.List
                ' The Browser object is kept in Data; ShowSettings matches its Type against the
                ' stored viewer id, and cmdSave uses the presence of a Browser in Data to tell
                ' browsers from the two fixed entries.
                cboInterface_ViewFeedUsing.Items.Add(New VellaZa.Suite.Controls.ComboBoxEx.ComboBoxExItem(browser.Name, browser.Image, browser.Type) With {.Data = browser})
            Next

        Else
            ' No browsers were detected.
            cboInterface_ViewFeedUsing.Items.Add(New VellaZa.Suite.Controls.ComboBoxEx.ComboBoxExItemSeparator(If(Startup.App.Parameters.DoesNotContain("nobrowserdetect"), "No supported browsers detected", "Detection disabled")) With {
                .Image = VellaZa.Suite.Controls.ComboBoxEx.GetTransparentImageBySize(16, 16),
                .SuppressLine = True,
                .ForeColor = SystemColors.WindowText
            })
        End If

        ' Closes the BeginUpdate batch so the combo redraws once with all items.
        cboInterface_ViewFeedUsing.EndUpdate()

        ' Must run after the combo is filled, because it selects the saved viewer among those
        ' items.
        ShowSettings()
        UpdateReadArticleCacheSize()

        ' Set last so that only later, user-driven changes to the start-with-Windows checkbox
        ' reach the registry.
        userFired = True
    End Sub

    Private Sub ShowSettings()
        chkGeneral_StartWithWindows.Checked = Startup.AppSettings.Startup.StartWithWindows
        chkGeneral_SkipSummary.Checked = Startup.AppSettings.Gui.SkipSummary

        ' Overwrites the value set from AppSettings just above, so the registry entry, under the
        ' same name used when the option is written, decides what the checkbox shows.
        chkGeneral_StartWithWindows.Checked = VellaZa.Suite.Core.Registry.Common.DoesStartWithWindows("BBC Desktop News")
        ' If the stored position matches none of the three cases, no radio button is checked, and
        ' cmdSave then leaves WindowPosition unchanged.
        Select Case Startup.AppSettings.Gui.WindowPosition
            Case GuiSettings.WindowPositions.AlwaysOnTop
                radInterface_WindowPosition_AlwaysOnTop.Checked = True
            Case GuiSettings.WindowPositions.FreeFloating
                radInterface_WindowPosition_FreeFloating.Checked = True
            Case GuiSettings.WindowPositions.PinToDesktop
                radInterface_WindowPosition_PinToDesktop.Checked = True
        End Select
        chkInterface_HideWindowHeader.Checked = Startup.AppSettings.Gui.HideWindowHeader
        chkInterface_DisableBBCSiteLink.Checked = Startup.AppSettings.Gui.DisableBBCSiteLink
        chkInterface_PreventPinnedDragging.Checked = Startup.AppSettings.Gui.PreventPinnedDragging
        chkInterface_ForceToBack.Checked = Startup.AppSettings.Gui.ForceToBack
        chkInterface_SendToBackUponDeactivation.Checked = Startup.AppSettings.Gui.MoveToBackUponDeactivation
        chkInterface_ShowInTaskBar.Checked = Startup.AppSettings.Gui.ShowInTaskBar
        chkInterface_ShowToolTips.Checked = Startup.AppSettings.Gui.ShowItemToolTips
        chkInterface_EnableOpacity.Checked = Startup.AppSettings.Gui.EnableOpacity
        chkInterface_MakeOpaqueOnFocus.Checked = Startup.AppSettings.Gui.MakeOpaqueOnFocus
        ' The stored opacity has to lie within the control's Minimum and Maximum for the
        ' assignment to succeed.
        numInterface_Opacity.Value = Startup.AppSettings.Gui.Opacity
        ' Setting the checkbox above raises its CheckedChanged handler only when the value
        ' changes, so the enabled state is also set directly here, following the same rule as that
        ' handler.
        numInterface_Opacity.Enabled = Startup.AppSettings.Gui.EnableOpacity
        chkInterface_MakeOpaqueOnFocus.Enabled = Startup.AppSettings.Gui.EnableOpacity
        ' Compared case-insensitively because of Option Compare Text; any other value is treated
        ' as a browser type name.
        Select Case Startup.AppSettings.Gui.FeedViewerId
            Case "BUILTIN"
                cboInterface_ViewFeedUsing.SelectedIndex = 0

            Case "SYSTEM"
                cboInterface_ViewFeedUsing.SelectedIndex = 1

            Case Else
                ' If the user selects a browser from the set location, then look for
                ' the type and select the appropriate item. Otherwise, use the built-in viewer.
                Dim found As Boolean

                ' Cycle through the items, seek the browser
                For Each item As VellaZa.Suite.Controls.ComboBoxEx.ComboBoxExBaseItem In cboInterface_ViewFeedUsing.Items
                    ' Items that are not ComboBoxExItem come back as Nothing and are skipped.
                    Dim candidate As VellaZa.Suite.Controls.ComboBoxEx.ComboBoxExItem = TryCast(item, VellaZa.Suite.Controls.ComboBoxEx.ComboBoxExItem)
                    If candidate IsNot Nothing Then
                        ' Items without Data are skipped; any Data that is present is cast to
                        ' Browser on the next line.
                        If candidate.Data IsNot Nothing Then
                            ' Check that the types match
                            If DirectCast(candidate.Data, VellaZa.Suite.FileSystem.Browsers.Browser).Type.ToString.ToLower = Startup.AppSettings.Gui.FeedViewerId.ToLower Then
                                ' The stored id was written by cmdSave from Type.ToString, so
                                ' lowercasing both sides lets a saved browser round-trip to its
                                ' combo entry.
                                cboInterface_ViewFeedUsing.SelectedItem = candidate
                                found = True
                                Exit For
                            End If
                        End If
                    End If
                Next

                ' Falls back to the built-in viewer when the saved browser is no longer in the
                ' list, for example when detection is disabled or found nothing.
                If Not found Then cboInterface_ViewFeedUsing.SelectedIndex = 0
        End Select

        graColours_LeftGradient.MiddleColor = Startup.AppSettings.Colours.WindowLeftGradient
        graColours_RightGradient.MiddleColor = Startup.AppSettings.Colours.WindowRightGradient
        graColours_ListBackColour.MiddleColor = Startup.AppSettings.Colours.ListBackColour
        graColours_UnreadArticle.MiddleColor = Startup.AppSettings.Colours.ListUnreadArticleColour
        graColours_ReadArticle.MiddleColor = Startup.AppSettings.Colours.ListReadArticleColour
        graColours_SummaryStart.MiddleColor = Startup.AppSettings.Colours.SummaryStartColour
        graColours_SummaryEnd.MiddleColor = Startup.AppSettings.Colours.SummaryEndColour
        ' The same call the reset link uses after clearing the header path, so the header preview
        ' reflects the stored setting.
        Common.Settings.LoadWindowHeader(True)

        ' The order of these entries must match the numeric values of FeedsSettings.ReadFeedFlags,
        ' because cmdSave casts SelectedIndex straight to that enum.
        cboFeeds_ReadFeed.Items.Add("Fade")
        cboFeeds_ReadFeed.Items.Add("Highlight")
        cboFeeds_ReadFeed.Items.Add("Backlight")
        cboFeeds_ReadFeed.Items.Add("Remove")
        ' A stored value beyond the last index falls back to the first entry; with four entries, a
        ' stored 6 selects "Fade".
        cboFeeds_ReadFeed.SelectedIndex = If(Startup.AppSettings.Feeds.ReadFeed <= (cboFeeds_ReadFeed.Items.Count - 1), Startup.AppSettings.Feeds.ReadFeed, 0)

        ' As with ReadFeed, the entry order must match FeedsSettings.NewestLocations, since the
        ' index is saved as the enum value.
        cboFeeds_NewestLocation.Items.Add("Top")
        cboFeeds_NewestLocation.Items.Add("Bottom")
        ' With two entries, any stored value above 1 selects "Top".
        cboFeeds_NewestLocation.SelectedIndex = If(Startup.AppSettings.Feeds.NewestLocation <= (cboFeeds_NewestLocation.Items.Count - 1), Startup.AppSettings.Feeds.NewestLocation, 0)
        ' Like opacity, the stored rate must lie within the control's range.
        numFeeds_RefreshRate.Value = Startup.AppSettings.Feeds.RefreshRate
        chkFeeds_RefreshRate.Checked = Startup.AppSettings.Feeds.AutomaticallyRefresh

        txtFilters_Exclude.Text = Startup.AppSettings.Filters.Exclude
        txtFilters_Highlight.Text = Startup.AppSettings.Filters.Highlight
        txtFilters_Alert.Text = Startup.AppSettings.Filters.Alert
    End Sub

    ''' <summary>
    ''' Called on load and again after a purge, so the label and link always reflect the file's
    ''' current size.
    ''' </summary>
    Private Sub UpdateReadArticleCacheSize()
        ' Update the Read Article Cache label and link
        Dim fileSize As Long = VellaZa.Suite.FileSystem.IO.File.FileSize(Startup.App.Locations.File.Custom("AppData-ReadFeeds"))
        ' Worked example: 5,000 bytes exceeds 1,024, so the integer division 5000 \ 1024 gives "4
        ' KB"; exactly 1,024 bytes stays "1,024 bytes" because the test is strictly greater.
        Dim cacheSize As String = Format(fileSize, "###,##0") & " bytes"
        If fileSize > 1024 Then cacheSize = Format(fileSize \ 1024, "###,##0") & " KB"
        ' A zero-byte cache file disables the purge link below.
        labFeeds_ReadArticleCache.Text = "The Read Article Cache maintains a list of read articles so you can tell at-a-glance which articles you have read in the main window. Current size: " & cacheSize

        ' Enable / Disable the link for the Read Article Cache
        lnkFeeds_PurgeCache.Enabled = (fileSize > 0)
    End Sub

    ''' <summary>
    ''' Focus has just been moved to a group box, so any control still being edited loses focus
    ''' before its value is read; each setting is then copied back from the same control
    ''' ShowSettings filled.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSave.Click
        ' User interface settings
        GroupBox4.Focus()
        Startup.AppSettings.Gui.SkipSummary = chkGeneral_SkipSummary.Checked
        ' These three checks leave WindowPosition unchanged when no radio button is checked.
        If radInterface_WindowPosition_AlwaysOnTop.Checked Then Startup.AppSettings.Gui.WindowPosition = GuiSettings.WindowPositions.AlwaysOnTop
        If radInterface_WindowPosition_FreeFloating.Checked Then Startup.AppSettings.Gui.WindowPosition = GuiSettings.WindowPositions.FreeFloating
        If radInterface_WindowPosition_PinToDesktop.Checked Then Startup.AppSettings.Gui.WindowPosition = GuiSettings.WindowPositions.PinToDesktop
        Startup.AppSettings.Gui.HideWindowHeader = chkInterface_HideWindowHeader.Checked
        Startup.AppSettings.Gui.DisableBBCSiteLink = chkInterface_DisableBBCSiteLink.Checked
        Startup.AppSettings.Gui.PreventPinnedDragging = chkInterface_PreventPinnedDragging.Checked
        Startup.AppSettings.Gui.ForceToBack = chkInterface_ForceToBack.Checked
        Startup.AppSettings.Gui.MoveToBackUponDeactivation = chkInterface_SendToBackUponDeactivation.Checked
        Startup.AppSettings.Gui.ShowItemToolTips = chkInterface_ShowToolTips.Checked
        Startup.AppSettings.Gui.ShowInTaskBar = chkInterface_ShowInTaskBar.Checked
        Startup.AppSettings.Gui.EnableOpacity = chkInterface_EnableOpacity.Checked
        ' The control's Decimal Value is converted to the setting's type on assignment.
        Startup.AppSettings.Gui.Opacity = numInterface_Opacity.Value
        Startup.AppSettings.Gui.MakeOpaqueOnFocus = chkInterface_MakeOpaqueOnFocus.Checked
        ' ShowSettings always selects an item in this combo, so itm is set when Save runs.
        Dim itm As VellaZa.Suite.Controls.ComboBoxEx.ComboBoxExItem = DirectCast(cboInterface_ViewFeedUsing.SelectedItem, VellaZa.Suite.Controls.ComboBoxEx.ComboBoxExItem)
        ' TypeOf on Nothing gives False, so the two fixed entries, which carry no Browser in Data,
        ' take the first branch.
        If TypeOf (itm.Data) IsNot VellaZa.Suite.FileSystem.Browsers.Browser Then
            ' If the browser is a set value, which currently can only be "BUILTIN" or "SYSTEM"
            Startup.AppSettings.Gui.FeedViewerId = itm.Key
            ' The fixed viewers need no executable path, so any previously saved browser path is
            ' cleared.
            Startup.AppSettings.Gui.FeedViewerPath = Nothing

        Else
            ' Stored as the type's name; ShowSettings compares it case-insensitively on the next
            ' opening.
            Startup.AppSettings.Gui.FeedViewerId = DirectCast(itm.Data, VellaZa.Suite.FileSystem.Browsers.Browser).Type.ToString
            Startup.AppSettings.Gui.FeedViewerPath = DirectCast(itm.Data, VellaZa.Suite.FileSystem.Browsers.Browser).Path
        End If

        ' Colours settings
        Startup.AppSettings.Colours.WindowLeftGradient = graColours_LeftGradient.MiddleColor
        ' Only the swatches' current colours are saved; the pickers change nothing in AppSettings
        ' before Save.
        Startup.AppSettings.Colours.WindowRightGradient = graColours_RightGradient.MiddleColor
        Startup.AppSettings.Colours.ListBackColour = graColours_ListBackColour.MiddleColor
        Startup.AppSettings.Colours.ListUnreadArticleColour = graColours_UnreadArticle.MiddleColor
        Startup.AppSettings.Colours.ListReadArticleColour = graColours_ReadArticle.MiddleColor
        Startup.AppSettings.Colours.SummaryStartColour = graColours_SummaryStart.MiddleColor
        Startup.AppSettings.Colours.SummaryEndColour = graColours_SummaryEnd.MiddleColor

        ' Feeds settings
        Startup.AppSettings.Feeds.ReadFeed = CType(cboFeeds_ReadFeed.SelectedIndex, FeedsSettings.ReadFeedFlags)
        ' The combo index becomes the enum value directly, which is why the entry order in
        ' ShowSettings matters.
        Startup.AppSettings.Feeds.NewestLocation = CType(cboFeeds_NewestLocation.SelectedIndex, FeedsSettings.NewestLocations)
        ' The rate is saved even when automatic refresh is turned off, so it is kept for later.
        Startup.AppSettings.Feeds.RefreshRate = numFeeds_RefreshRate.Value
        Startup.AppSettings.Feeds.AutomaticallyRefresh = chkFeeds_RefreshRate.Checked

        ' Filter settings
        Startup.AppSettings.Filters.Exclude = txtFilters_Exclude.Text
        ' The filter boxes are stored as raw text, without any parsing here.
        Startup.AppSettings.Filters.Highlight = txtFilters_Highlight.Text
        Startup.AppSettings.Filters.Alert = txtFilters_Alert.Text

        ' Apply the settings
        Common.Settings.Apply()

        ' Update the Window Header
        Common.Settings.SetWindowHeader()

        ' Refresh the feed in case the user has updated the filter settings.
        Common.Feeds.GetFeed()

        ' Focus on the main window
        Me.Focus()
        ' Runs after the settings are applied, the header is redrawn and the feed is refetched so
        ' filter changes show at once; the main window takes focus before this form closes.
        Common.Forms.Main.Focus()

        ' Close the settings form
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closing discards unsaved control edits, but not the registry change already made by the
    ''' start-with-Windows checkbox or a header path already written by the header picker or reset
    ''' link.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Applied immediately rather than on Save; the startup command launches the application file
    ''' with "-nofocus".
    ''' </summary>
    Private Sub chkGeneral_StartWithWindows_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkGeneral_StartWithWindows.CheckedChanged
        If userFired Then
            Startup.AppSettings.Startup.StartWithWindows = chkGeneral_StartWithWindows.Checked
            ' The name passed here must match the one ShowSettings checks, or the checkbox would
            ' not show the real state.
            VellaZa.Suite.Core.Registry.Common.StartWithWindows("BBC Desktop News", Startup.App.Locations.File.Application, "-nofocus", chkGeneral_StartWithWindows.Checked)
        End If
    End Sub

    ''' <summary>
    ''' Only shows advice text and changes no setting.
    ''' </summary>
    Private Sub lnkInterface_ViewerProblem_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles lnkInterface_ViewerProblem.LinkClicked
        MessageBox.Show("If you're using the <system default> option to view a news item and it appears to sometimes result in said news item being opened more than once, it is recommended that you use one of the detected external browsers instead." & vbCrLf & vbCrLf & "The cause of this problem is as yet unknown." & vbCrLf & vbCrLf & "If the built-in viewer exhibits any unexpected behaviour, it may indicate a problem with the system's Internet Explorer installation or its settings (eg. proxy, security zone, etc).", "System Default", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
    End Sub

#Region " Colours "
    ''' <summary>
    ''' Seeds the dialog with the current header path when one is set; on OK the new path is written
    ''' to AppSettings at once, not on Save.
    ''' </summary>
    Private Sub picColours_WindowHeader_Click(ByVal sender As Object, ByVal e As EventArgs) Handles picColours_WindowHeader.Click
        dlgOpen.Title = "Select the image to use as the main window's header ..."
        If Startup.AppSettings.Colours.WindowHeader.Length > 0 Then dlgOpen.FileName = Startup.AppSettings.Colours.WindowHeader
        If dlgOpen.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            ' Update the image
            Startup.AppSettings.Colours.WindowHeader = dlgOpen.FileName

            ' Update the background.
            Dim img As Image = Utility.Drawing.LoadImage(dlgOpen.FileName)
            ' If the file cannot be loaded, the preview shows the built-in banner, though the
            ' chosen path stays in AppSettings.
            If img IsNot Nothing Then
                picColours_WindowHeader.Image = img

            Else
                picColours_WindowHeader.Image = My.Resources.BannerTop
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies only when a header preview exists; any exception from the clipboard, such as it being
    ''' busy, is reported instead of propagating.
    ''' </summary>
    Private Sub lnkColours_CopyToClipboard_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles lnkColours_CopyToClipboard.LinkClicked
        Try
            If picColours_WindowHeader.Image IsNot Nothing Then
                Clipboard.SetImage(picColours_WindowHeader.Image)
                MessageBox.Show("The displayed image has been copied to the clipboard.", "Epic Lulz", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            MessageBox.Show("There was an error trying to copy the image to the clipboard." & vbCrLf & "Please try again." & vbCrLf & vbCrLf & "    Error: " & ex.Message, "Epic Failz", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Clears the stored header path and reloads the header preview; this writes AppSettings
    ''' immediately.
    ''' </summary>
    Private Sub lnkColours_ResetWindowHeader_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles lnkColours_ResetWindowHeader.LinkClicked
        Startup.AppSettings.Colours.WindowHeader = ""
        Common.Settings.LoadWindowHeader(True)
    End Sub

    ''' <summary>
    ''' Each colour swatch follows this pattern: the dialog opens on the current colour and the
    ''' swatch changes only on OK, while AppSettings changes only when Save copies the swatches
    ''' back.
    ''' </summary>
    Private Sub graColours_ListBackColour_Click(ByVal sender As Object, ByVal e As EventArgs) Handles graColours_ListBackColour.Click
        dlgColor.Color = graColours_ListBackColour.MiddleColor
        If dlgColor.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then graColours_ListBackColour.MiddleColor = dlgColor.Color
    End Sub

    Private Sub graColours_UnreadArticle_Click(ByVal sender As Object, ByVal e As EventArgs) Handles graColours_UnreadArticle.Click
        dlgColor.Color = graColours_UnreadArticle.MiddleColor
        If dlgColor.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then graColours_UnreadArticle.MiddleColor = dlgColor.Color
    End Sub

    Private Sub graColours_ReadArticle_Click(ByVal sender As Object, ByVal e As EventArgs) Handles graColours_ReadArticle.Click
        dlgColor.Color = graColours_ReadArticle.MiddleColor
        If dlgColor.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then graColours_ReadArticle.MiddleColor = dlgColor.Color
    End Sub

    Private Sub graColours_LeftGradient_Click(ByVal sender As Object, ByVal e As EventArgs) Handles graColours_LeftGradient.Click
        dlgColor.Color = graColours_LeftGradient.MiddleColor
        If dlgColor.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then graColours_LeftGradient.MiddleColor = dlgColor.Color
    End Sub

    Private Sub graColours_RightGradient_Click(ByVal sender As Object, ByVal e As EventArgs) Handles graColours_RightGradient.Click
        dlgColor.Color = graColours_RightGradient.MiddleColor
        If dlgColor.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then graColours_RightGradient.MiddleColor = dlgColor.Color
    End Sub

    Private Sub graColours_SummaryStart_Click(ByVal sender As Object, ByVal e As EventArgs) Handles graColours_SummaryStart.Click
        dlgColor.Color = graColours_SummaryStart.MiddleColor
        If dlgColor.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then graColours_SummaryStart.MiddleColor = dlgColor.Color
    End Sub

    Private Sub graColours_SummaryEnd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles graColours_SummaryEnd.Click
        dlgColor.Color = graColours_SummaryEnd.MiddleColor
        If dlgColor.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then graColours_SummaryEnd.MiddleColor = dlgColor.Color
    End Sub

    ''' <summary>
    ''' Reuses the header reset, which ignores its sender and event arguments, so Nothing is passed;
    ''' the header is reset in AppSettings at once, while the colours below change only the swatches
    ''' until Save.
    ''' </summary>
    Private Sub lnkColours_ResetToDefaults_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles lnkColours_ResetToDefaults.LinkClicked
        lnkColours_ResetWindowHeader_LinkClicked(Nothing, Nothing)
        graColours_LeftGradient.MiddleColor = SystemColors.Window
        graColours_RightGradient.MiddleColor = SystemColors.Control
        graColours_ListBackColour.MiddleColor = SystemColors.Window
        graColours_UnreadArticle.MiddleColor = SystemColors.WindowText
        graColours_ReadArticle.MiddleColor = SystemColors.ControlDark
        graColours_SummaryStart.MiddleColor = Color.White
        graColours_SummaryEnd.MiddleColor = Color.Gainsboro
    End Sub
#End Region

    ''' <summary>
    ''' Only the PGO line depends on the running state, showing OFF when the "nopgo" parameter is
    ''' present; the other lines are fixed text.
    ''' </summary>
    Private Sub lnkAbout_BuildDate_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles lnkAbout_BuildDate.LinkClicked
        MessageBox.Show($"Built: {Startup.AppReleaseDate.ToReadableDate}{vbCrLf}Debug Build: NO{vbCrLf}CPU: x86{vbCrLf}Platform: Win32{vbCrLf}Optimisations: ON{vbCrLf}PGO Optimisations: " & If(Startup.App.Parameters.DoesNotContain("nopgo"), "ON", "OFF (see docs)"), "Build Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

#Region " Links "
    Private Sub lnkAbout_CheckForUpdate_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles lnkAbout_CheckForUpdate.LinkClicked
        ' Passes the same four-character version that the About label shows, so the update check
        ' compares against that shortened form.
        Dim updObj As New Updater(Me, "desktopbbcnews", Startup.App.Locations.Web.Custom("Application"), "Desktop BBC News", Application.ProductVersion.Substring(0, 4))
        updObj.CheckForUpdate()
    End Sub

    Private Sub lnkAbout_Website_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles lnkAbout_Website.LinkClicked
        ' Opens the site with LaunchInBrowser, passing Nothing as its argument.
        Call "http://www.author-site.example/".LaunchInBrowser(Nothing)
    End Sub

    Private Sub lnkAbout_Software_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles lnkAbout_Software.LinkClicked
        Call "http://software.author-site.example/".LaunchInBrowser(Nothing)
    End Sub
#End Region

#Region " Feeds "
    Private Sub chkFeeds_RefreshRate_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkFeeds_RefreshRate.CheckedChanged
        numFeeds_RefreshRate.Enabled = chkFeeds_RefreshRate.Checked
    End Sub

    ''' <summary>
    ''' DeleteFromDisk reports success as a Boolean; any failure is put down to the file being in
    ''' use elsewhere.
    ''' </summary>
    Private Sub lnkFeeds_PurgeCache_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles lnkFeeds_PurgeCache.LinkClicked
        If Startup.App.Locations.File.Custom("AppData-ReadFeeds").DeleteFromDisk(False) Then
            ' If the file is deleted, then update the label
            UpdateReadArticleCacheSize()
            ' Disabled explicitly after the deletion, whatever size the refreshed label then
            ' reports.
            lnkFeeds_PurgeCache.Enabled = False

        Else
            ' Otherwise, assume that the file is in use by another application.
            MessageBox.Show("I was unable to clear the Read Article Cache. Is it open in another application?", "Purge Cache", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub
#End Region

#Region " Interface Tab "
    ''' <summary>
    ''' The same enable rule that ShowSettings applies on load: the opacity value and the
    ''' opaque-on-focus option work only while opacity is enabled.
    ''' </summary>
    Private Sub chkInterface_EnableOpacity_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkInterface_EnableOpacity.CheckedChanged
        numInterface_Opacity.Enabled = chkInterface_EnableOpacity.Checked
        chkInterface_MakeOpaqueOnFocus.Enabled = chkInterface_EnableOpacity.Checked
    End Sub

    Private Sub lnkAbout_Forum_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles lnkAbout_Forum.LinkClicked
        ' The forum address comes from the application's stored web locations rather than a fixed
        ' string.
        Startup.App.Locations.Web.Custom("Forum").LaunchInBrowser(Nothing)
    End Sub

    ''' <summary>
    ''' Handles clicks on both the image and the label, so either one opens the donation page.
    ''' </summary>
    Private Sub labDonate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles picPayPal.Click, labDonate.Click
        Call "http://www.author-site.example/donate".LaunchInBrowser(Nothing)
    End Sub
#End Region

#End Region

End Class
End Namespace
