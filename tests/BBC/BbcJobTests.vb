Imports BbcCommon = BBC.Common
Imports BbcForms = BBC.Forms
Imports ReadFeedFlags = BBC.Types.SettingsClasses.FeedsSettings.ReadFeedFlags
Imports NewestLocations = BBC.Types.SettingsClasses.FeedsSettings.NewestLocations
Imports WindowPositions = BBC.Types.SettingsClasses.GuiSettings.WindowPositions

Namespace BBC

    ''' <summary>
    ''' One test a job of Desktop BBC News, on the real windows as Startup joins them.
    ''' </summary>
    <Collection("GUI")>
    Public Class BbcJobTests

        ''' <summary>
        ''' Gives the key under which the read cache stores an article: the Sha1HashString of the
        ''' article's link after the link is rebuilt by Uri, so Uri's normalising applies before
        ''' hashing. OpeningAnItemMarksItReadInTheIniCache expects this key followed by "=1" as a
        ''' line of the cache file.
        ''' </summary>
        Private Shared Function Sha1(ByVal title As String) As String
            Return VellaZa.Suite.Core.Cryptography.Hashing.Sha1HashString(New Uri(BbcRun.Link(title)).ToString())
        End Function

        ''' <summary>
        ''' Startup.Main, with the crash reporter: the first start asks before it downloads, lists the
        ''' latest news and has its header hidden; the restart keeps the window's height.
        ''' </summary>
        <Fact>
        Public Sub StartListsTheLatestNewsAndARestartKeepsTheSettingsAndTheSize()
            ' The first start lists the latest-news feed, so the three items are served there. The
            ' test later expects them as "Newest story,Middle story,Oldest story", an order
            ' different from the one passed here.
            BbcRun.Serve(BbcRun.LatestUrl, BbcRun.Rss("Middle story|2", "Newest story|1", "Oldest story|3"))
            ' The fresh folder becomes XDG_CONFIG_HOME, so both starts begin with no saved
            ' settings and share one place for them. The asserts at the end read Settings.jso and
            ' Framework.jso from its "Desktop BBC News" subfolder.
            Dim folder = BbcRun.NewFolder(), data = IO.Path.Combine(folder, "Desktop BBC News")
            Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", folder)
            ' shown is filled once, at the first check that finds news rows. closedHeight is
            ' overwritten at every check, so it holds the height seen at the last one, which the
            ' restart's height must equal.
            Dim shown As Object() = Nothing, closedHeight = 0, restartHeight = 0
            Using gui As New GuiRun()
                ' Answers are queued by window title before the start: Yes to the question asked
                ' before the download, and OK to the notice that follows the first hiding of the
                ' header.
                gui.Expect("Download Feed", Sub(f) GuiRun.Click(f, "Yes"))
                gui.Expect("Window Header", Sub(f) GuiRun.Click(f, "OK"))
                gui.StartMain(Sub() Global.BBC.Startup.Main({}), Function() BbcCommon.Forms.Main,
                              Function(f)
                                  Dim m = DirectCast(f, BbcForms.Main)
                                  ' Only rows with a Tag count as news. Status and error rows
                                  ' carry none, as AnUnreachableFeedListsErrorRows asserts.
                                  Dim titles = m.lvwItems.Items.Cast(Of ListViewItem).Where(Function(i) i.Tag IsNot Nothing).Select(Function(i) i.Text)
                                  If shown Is Nothing AndAlso titles.Any() Then
                                      ' The snapshot holds four things. First, whether the feed
                                      ' box has an entry at the technology feed's index (Count >
                                      ' Feed_Technology means at least Feed_Technology + 1
                                      ' entries). Then the selected index, the titles in list
                                      ' order, and whether Startup set up the crash reporter.
                                      shown = {m.cboFeeds.Items.Count > BbcCommon.Feeds.Feed_Technology, m.cboFeeds.SelectedIndex, String.Join(",", titles), Global.BBC.Startup.Pique IsNot Nothing}
                                      ' BeginInvoke queues the menu click on the UI thread, so the
                                      ' header is hidden after this check returns rather than
                                      ' inside it.
                                      m.BeginInvoke(New Action(AddressOf m.ctxForm_HideWindowHeader.PerformClick))
                                  End If
                                  closedHeight = m.Height
                                  ' The first run is done only once the header panel is hidden,
                                  ' which happens only after the click queued above.
                                  Return Not m.panelTop.Visible
                              End Function)
                ' The restart uses the same config folder, so it reads what the first run saved.
                ' Its check accepts the first call and records the height it opened with.
                gui.StartMain(Sub() Global.BBC.Startup.Main({}), Function() BbcCommon.Forms.Main,
                              Function(f)
                                  restartHeight = f.Height
                                  Return True
                              End Function)
            End Using
            ' The expected value must be an Object array so its boxed items compare item by item
            ' with shown.
            Assert.Equal(New Object() {True, BbcCommon.Feeds.Feed_Latest, "Newest story,Middle story,Oldest story", True}, shown)
            Assert.Equal(closedHeight, restartHeight)
            ' The asserts match substrings with their exact spacing, so a change in how the
            ' settings are formatted breaks them. LaunchCount 2 shows that each of the two starts
            ' was counted.
            Dim settings = IO.File.ReadAllText(IO.Path.Combine(data, "Settings.jso"))
            Assert.Contains("""ShownFirstTimeDownloadFeed"": true", settings)
            Assert.Contains("""HideWindowHeader"": true", settings)
            Assert.Contains("""LaunchCount"": 2", IO.File.ReadAllText(IO.Path.Combine(data, "Framework.jso")))
        End Sub

        <Fact>
        Public Sub ShortcutsChooseAFeedListedNewestAtBottomAndTheTimerRefreshesIt()
            BbcRun.Serve(BbcRun.WorldUrl, BbcRun.Rss("World two|2", "World one|1", "World three|3"))
            ' NewestLocation is set to Bottom before the start, and the World list asserted below
            ' comes out in a different order from the one served.
            Using run = BbcRun.Start(Sub(s) s.Feeds.NewestLocation = NewestLocations.Bottom)
                ' F7 switches to the World feed, which the test confirms through LastActiveFeed
                ' rather than the feed box.
                run.Press(Keys.F7)
                Assert.Equal({"World three", "World two", "World one"}, run.Titles())
                Assert.Equal(BbcCommon.Feeds.Feed_World, run.Settings.Feeds.LastActiveFeed)
                Assert.True(run.Main.tmrRefreshFeed.Enabled)
                ' The interval is the refresh rate in minutes times 60 × 1000. Here it is 5
                ' minutes, giving 300000 ms; the settings test sets 12 minutes, giving 720000.
                Assert.Equal(5 * 60 * 1000, run.Main.tmrRefreshFeed.Interval)
                BbcRun.Serve(BbcRun.WorldUrl, BbcRun.Rss("World four|0"))
                ' Raise calls the timer's protected OnTick as a real tick would, so no wait is
                ' needed. The list is then rebuilt from the newly served feed, leaving only "World
                ' four".
                BbcRun.Raise(run.Main.tmrRefreshFeed, "OnTick", EventArgs.Empty)
                Assert.Equal({"World four"}, run.Titles())
                ' This raw feed has one item with a title and one with only a description. Only
                ' "World five" is listed after F5 refetches, so an item without a title is not
                ' shown.
                BbcRun.Serve(BbcRun.WorldUrl, "<rss version=""2.0""><channel><title>BBC News</title><item><title>World five</title></item><item><description>Untitled</description></item></channel></rss>")
                run.Press(Keys.F5)
                Assert.Equal({"World five"}, run.Titles())
            End Using
        End Sub

        <Fact>
        Public Sub ExcludeAndHighlightFiltersShapeTheList()
            BbcRun.Serve(BbcRun.LatestUrl, BbcRun.Rss("Snow closes pass|1", "Rail fares rise|2", "VIDEO: Harbour|3"))
            ' The filters are patterns with "*" wildcards. "*snow*" drops "Snow closes pass" and
            ' "*RAIL*" marks "Rail fares rise", so case does not matter in either.
            Using run = BbcRun.Start(Sub(s)
                                         s.Filters.Exclude = "*snow*"
                                         s.Filters.Highlight = "*RAIL*"
                                     End Sub)
                Assert.Equal({"Rail fares rise", "VIDEO: Harbour"}, run.Titles())
                ' The highlighted row is drawn LimeGreen. The title beginning "VIDEO:" gets image
                ' 5, while a plain unread row gets image 0.
                Assert.Equal(Color.LimeGreen, run.Row("Rail fares rise").ForeColor)
                Assert.Equal(5, run.Row("VIDEO: Harbour").ImageIndex)
                Assert.Equal(0, run.Row("Rail fares rise").ImageIndex)
            End Using
        End Sub

        <Fact>
        Public Sub FirstRunQuestionAnsweredNoLeavesADeniedRow()
            ' With the first-download flag cleared the question is asked, and the queued handler
            ' answers No.
            Using run = BbcRun.Start(Sub(s) s.Notifications.ShownFirstTimeDownloadFeed = False, expect:=Sub(r) r.Expect("Download Feed", Sub(f) BbcRun.Click(f, "No")))
                ' The rows are waited for rather than read at once. They are only an "Asking ..."
                ' line and the denial, with nothing to mark read, so mark-all-as-read stays
                ' disabled.
                Assert.True(BbcRun.WaitFor(Function() run.Titles().Length = 2))
                Assert.Equal("Denied. Cannot get news items.", run.Titles()(1))
                Assert.StartsWith("Asking ", run.Titles()(0))
                Assert.False(run.Main.ctxFeedItems_MarkAllAsRead.Enabled)
                ' Answering No does not set the flag.
                Assert.False(run.Settings.Notifications.ShownFirstTimeDownloadFeed)
            End Using
        End Sub

        <Fact>
        Public Sub AnUnreachableFeedListsErrorRows()
            Using run = BbcRun.Start()
                run.Press(Keys.F11)
                Dim rows = run.Titles()
                ' The five rows are a waiting line, the failure line, a line carrying the error
                ' (with "404"), a fourth line not checked here, and the retry hint. None of them
                ' carries a Tag, so none counts as news.
                Assert.Equal(5, rows.Length)
                Assert.Equal("Please wait, downloading...", rows(0))
                Assert.Equal("    ... could not download feed.", rows(1))
                Assert.Contains("404", rows(2))
                Assert.Equal("    Press F5 to try again.", rows(4))
                Assert.All(run.Main.lvwItems.Items.Cast(Of ListViewItem), Sub(i) Assert.Null(i.Tag))
            End Using
        End Sub

        <Fact>
        Public Sub OpeningAnItemMarksItReadInTheIniCache()
            BbcRun.Serve(BbcRun.LatestUrl, BbcRun.Rss("VIDEO: Storm|1", "Budget|2"))
            ' SkipSummary makes opening an item go straight to the viewer, without the summary
            ' window.
            Using run = BbcRun.Start(Sub(s) s.Gui.SkipSummary = True)
                run.Open("VIDEO: Storm")
                ' Opening writes the article's key with "=1" to the read cache file, as built by
                ' Sha1 above.
                Assert.Contains(Sha1("VIDEO: Storm") & "=1", IO.File.ReadAllLines(run.ReadCacheFile))
                Assert.Equal(run.Settings.Colours.ListReadArticleColour, run.Row("VIDEO: Storm").ForeColor)
                ' The opened "VIDEO:" row changes to image 6 and the read colour, while the
                ' untouched "Budget" row keeps image 0. The built-in browser is titled with the
                ' article's title.
                Assert.Equal(6, run.Row("VIDEO: Storm").ImageIndex)
                Assert.Equal(0, run.Row("Budget").ImageIndex)
                Assert.Equal("VIDEO: Storm", BbcCommon.Forms.Browser.Text)
            End Using
        End Sub

        <Fact>
        Public Sub ReadMarksComeBackOnTheNextListingInEachReadStyle()
            Using run = BbcRun.Start()
                ' Mark all as read gives every row image 1 and writes one "=1" line per item:
                ' three for the three listed items.
                run.Main.ctxFeedItems_MarkAllAsRead.PerformClick()
                Assert.All(run.Main.lvwItems.Items.Cast(Of ListViewItem), Sub(i) Assert.Equal(1, i.ImageIndex))
                Assert.Equal(3, IO.File.ReadAllLines(run.ReadCacheFile).Count(Function(l) l.EndsWith("=1")))

                ' A fourth, unread item is added. Each F5 below lists it beside the three read
                ' ones, showing how each read style draws them.
                BbcRun.Serve(BbcRun.LatestUrl, BbcRun.Rss("Middle story|2", "Newest story|1", "Oldest story|3", "Fresh story|0"))
                ' Changing the live settings object takes effect on the next F5 without saving.
                run.Settings.Feeds.ReadFeed = ReadFeedFlags.Highlight
                run.Press(Keys.F5)
                ' With Highlight, read rows are drawn DodgerBlue. With Backlight, their back
                ' colour becomes InactiveCaptionText. With Remove, only the unread "Fresh story"
                ' is left.
                Assert.Equal(Color.DodgerBlue, run.Row("Newest story").ForeColor)
                Assert.Equal(0, run.Row("Fresh story").ImageIndex)
                run.Settings.Feeds.ReadFeed = ReadFeedFlags.Backlight
                run.Press(Keys.F5)
                Assert.Equal(SystemColors.InactiveCaptionText, run.Row("Newest story").BackColor)
                run.Settings.Feeds.ReadFeed = ReadFeedFlags.Remove
                run.Press(Keys.F5)
                Assert.Equal({"Fresh story"}, run.Titles())
            End Using
        End Sub

        <Fact>
        Public Sub SummaryThenTheBuiltInViewer()
            ' The summary's gradient end colour is taken from the SummaryEndColour setting.
            Using run = BbcRun.Start(Sub(s) s.Colours.SummaryEndColour = Color.Khaki)
                run.Open("Middle story")
                Dim summary = BbcCommon.Forms.Summary
                Assert.Equal("Middle story", summary.labTitle.Text)
                Assert.Equal("About Middle story", summary.labSummary.Text)
                Assert.Equal(Color.Khaki, summary.graSummary.EndColor)
                ' Opening an item into the summary does not mark it read, so the row keeps image
                ' 0.
                Assert.Equal(0, run.Row("Middle story").ImageIndex)
                run.Open("Oldest story")
                ' The summary window is one reused instance: opening a second item retitles the
                ' same form instead of creating a new one.
                Assert.Same(summary, BbcCommon.Forms.Summary)
                Assert.Equal("Oldest story", summary.labTitle.Text)

                ' Read in the summary opens the built-in browser with the article and marks the
                ' row read (image 1).
                summary.cmdRead.PerformClick()
                Assert.Equal("Oldest story", BbcCommon.Forms.Browser.Text)
                Assert.Equal(1, run.Row("Oldest story").ImageIndex)
                summary.Close()
                ' The messages are pumped so the close is processed before the form reference is
                ' checked for Nothing.
                BbcRun.Pump()
                Assert.Null(BbcCommon.Forms.Summary)
            End Using
        End Sub

        <Fact>
        Public Sub ADetectedBrowserGetsTheLink()
            Dim folder = BbcRun.NewFolder()
            Dim browser = IO.Path.Combine(folder, "firefox")
            ' The shell script stands in for the detected browser: it writes its first argument to
            ' "opened" in the folder. The test can then read back the exact link the program
            ' passed.
            IO.File.WriteAllText(browser, "#!/bin/sh" & vbLf & "echo ""$1"" > """ & folder & "/opened""" & vbLf)
            ' chmod +x lets the script be started as a program.
            Process.Start("chmod", "+x """ & browser & """").WaitForExit()
            Using run = BbcRun.Start(Sub(s)
                                         s.Gui.SkipSummary = True
                                         s.Gui.FeedViewerId = "Firefox"
                                         s.Gui.FeedViewerPath = browser
                                     End Sub)
                run.Open("Newest story")
                ' The script runs as a separate process, so the test waits for its output file to
                ' appear.
                Assert.True(BbcRun.WaitFor(Function() IO.File.Exists(IO.Path.Combine(folder, "opened"))))
                Assert.Equal(BbcRun.Link("Newest story"), IO.File.ReadAllText(IO.Path.Combine(folder, "opened")).Trim())
                Assert.Equal(1, run.Row("Newest story").ImageIndex)
                ' The external viewer took the link, so the built-in browser form is never
                ' created, yet the row is still marked read.
                Assert.Null(BbcCommon.Forms.Browser)
            End Using
        End Sub

        ''' <summary>
        ''' The system viewer (also the alternate viewer from the article menu) hands the link to the
        ''' system; the row is marked read only when that worked, else the error is shown.
        ''' </summary>
        <Fact>
        Public Sub SystemAndAlternateViewersMarkReadOnlyWhenTheSystemTookTheLink()
            Using run = BbcRun.Start(Sub(s) s.Gui.SkipSummary = True)
                ' A failed hand-over shows a "Read More ..." message, which the queued handler
                ' closes with OK.
                run.Expect("Read More ...", Sub(f) BbcRun.Click(f, "OK"))
                run.Main.lvwItems.Items(0).Selected = True
                run.Main.ctxFeedItems_ViewUsingAlternateMethod.PerformClick()
                BbcRun.Pump()
                ' Whether the system can open the link depends on the machine. The test therefore
                ' accepts either outcome: with an error message naming the link, the row keeps
                ' image 0; without one, it gets image 1.
                Dim failed = run.Messages.Any(Function(m) m.Contains("Link: " & BbcRun.Link("Newest story")))
                Assert.Equal(If(failed, 0, 1), run.Row("Newest story").ImageIndex)
                Assert.Null(BbcCommon.Forms.Browser)
                ' The menu item is captioned "View Using External Viewer...".
                Assert.Equal("View Using External Viewer...", run.Main.ctxFeedItems_ViewUsingAlternateMethod.Text)
            End Using
        End Sub

        <Fact>
        Public Sub CopyPutsTheArticleOnTheClipboard()
            Using run = BbcRun.Start()
                run.Main.lvwItems.Items(1).Selected = True
                run.Main.ctxFeedItems_Copy.PerformClick()
                ' The copied text has "Title:", "Description:" and " Link:" lines, each ended by
                ' vbNewLine. The Link line starts with a space, and the exact match depends on it.
                Assert.Equal("Title: Middle story" & vbNewLine & "Description: About Middle story" & vbNewLine & " Link: " & BbcRun.Link("Middle story") & vbNewLine,
                             Windows.Forms.Clipboard.GetText())
            End Using
        End Sub

        <Fact>
        Public Sub TheWindowHeaderHidesAndShows()
            Using run = BbcRun.Start()
                Dim height = run.Main.Height
                Dim listHeight = run.Main.lvwItems.Height
                ' The notice shown the first time the header is hidden is answered OK, and the
                ' test waits until the flag recording it is saved.
                run.Expect("Window Header", Sub(f) BbcRun.Click(f, "OK"))
                run.Main.ctxForm_HideWindowHeader.PerformClick()
                Assert.True(BbcRun.WaitFor(Function() run.Settings.Notifications.ShownFirstTimeHeaderHidden))
                Assert.False(run.Main.panelTop.Visible)
                Assert.True(run.Settings.Gui.HideWindowHeader)
                ' Hiding moves the list up from Top 66 to 6 and shrinks the window by the same 60
                ' pixels (66 − 6), so the list keeps its height. Showing the header reverses both.
                Assert.Equal(6, run.Main.lvwItems.Top)
                Assert.Equal(height - 60, run.Main.Height)
                Assert.Equal(listHeight, run.Main.lvwItems.Height)
                ' Each state's menu item shows the opposite action: "Show Window Header" while
                ' hidden, "Hide Window Header" while shown.
                Assert.Equal("Show Window Header", run.Main.ctxFeedItems_ShowWindowHeader.Text)

                run.Main.ctxFeedItems_ShowWindowHeader.PerformClick()
                Assert.True(run.Main.panelTop.Visible)
                Assert.False(run.Settings.Gui.HideWindowHeader)
                Assert.Equal(66, run.Main.lvwItems.Top)
                Assert.Equal(height, run.Main.Height)
                Assert.Equal("Hide Window Header", run.Main.ctxForm_HideWindowHeader.Text)
            End Using
        End Sub

        <Fact>
        Public Sub EachWindowPositionFromTheMenu()
            Using run = BbcRun.Start()
                ' The three positions behave as a single choice. FreeFloating is checked at the
                ' start, AlwaysOnTop sets TopMost, PinToDesktop clears both TopMost and
                ' AlwaysOnTop's check, and FreeFloating leaves TopMost off.
                Assert.True(run.Main.ctxForm_WindowPosition_FreeFloating.Checked)
                run.Main.ctxForm_WindowPosition_AlwaysOnTop.PerformClick()
                Assert.True(run.Main.TopMost)
                Assert.True(run.Main.ctxForm_WindowPosition_AlwaysOnTop.Checked)
                Assert.Equal(WindowPositions.AlwaysOnTop, run.Settings.Gui.WindowPosition)
                run.Main.ctxForm_WindowPosition_PinToDesktop.PerformClick()
                Assert.False(run.Main.TopMost)
                Assert.True(run.Main.ctxForm_WindowPosition_PinToDesktop.Checked)
                Assert.False(run.Main.ctxForm_WindowPosition_AlwaysOnTop.Checked)
                Assert.Equal(WindowPositions.PinToDesktop, run.Settings.Gui.WindowPosition)
                run.Main.ctxForm_WindowPosition_FreeFloating.PerformClick()
                Assert.False(run.Main.TopMost)
                Assert.Equal(WindowPositions.FreeFloating, run.Settings.Gui.WindowPosition)
                ' PreventDragging is a separate toggle, set alongside the position already chosen.
                run.Main.ctxForm_WindowPosition_PreventDragging.PerformClick()
                Assert.True(run.Settings.Gui.PreventDragging)
                Assert.True(run.Main.ctxForm_WindowPosition_PreventDragging.Checked)
            End Using
        End Sub

        ''' <summary>
        ''' Opens the Settings dialog from the main window's menu and hands it to action.
        ''' </summary>
        Private Shared Sub WithSettingsDialog(ByVal run As BbcRun, ByVal action As Action(Of BbcForms.Settings))
            ' seen proves the handler ran. Without it, a dialog that never appeared would skip
            ' every check in action and still pass.
            Dim seen = False
            ' The handler is queued before the click, so it is ready when the window titled
            ' "Settings" appears. Callers do their checks inside action and end the dialog with
            ' Save or Cancel.
            run.Expect("Settings", Sub(f)
                                       seen = True
                                       action(DirectCast(f, BbcForms.Settings))
                                   End Sub)
            run.Main.ctxForm_Settings.PerformClick()
            Assert.True(seen)
        End Sub

        <Fact>
        Public Sub SettingsDialogIsFilledFromTheSettingsAndSaveAppliesEachTab()
            BbcRun.Serve(BbcRun.LatestUrl, BbcRun.Rss("Snow closes pass|1", "Rail fares rise|2"))
            Dim header = IO.Path.Combine(BbcRun.NewFolder(), "header.png")
            ' The 260 × 60 header image has a red pixel at (50, 50) and a yellow one at (51, 50).
            ' The feed box's back and fore colours are then asserted to be those two colours.
            Using image As New Bitmap(260, 60)
                image.SetPixel(50, 50, Color.Red)
                image.SetPixel(51, 50, Color.Yellow)
                image.Save(header, Imaging.ImageFormat.Png)
            End Using
            Using run = BbcRun.Start(Sub(s)
                                         s.Feeds.RefreshRate = 7
                                         s.Colours.WindowHeader = header
                                     End Sub)
                Assert.Equal(New Size(260, 60), run.Main.panelTop.BackgroundImage.Size)
                Assert.Equal(Color.Red.ToArgb(), run.Main.cboFeeds.BackColor.ToArgb())
                Assert.Equal(Color.Yellow.ToArgb(), run.Main.cboFeeds.ForeColor.ToArgb())
                WithSettingsDialog(run, Sub(d)
                                            ' Before any change, the dialog shows the saved
                                            ' refresh rate (7), the free-floating position,
                                            ' opacity 75 and the read style "Fade".
                                            Assert.Equal(7D, d.numFeeds_RefreshRate.Value)
                                            Assert.True(d.chkFeeds_RefreshRate.Checked)
                                            Assert.True(d.radInterface_WindowPosition_FreeFloating.Checked)
                                            Assert.Equal(75D, d.numInterface_Opacity.Value)
                                            Assert.Equal("Fade", d.cboFeeds_ReadFeed.Text)
                                            ' Copying the header shows a message with this title,
                                            ' answered OK, and leaves an image on the clipboard.
                                            run.Expect("Epic Lulz", Sub(f) BbcRun.Click(f, "OK"))
                                            BbcRun.ClickLink(d.lnkColours_CopyToClipboard)
                                            Assert.True(Windows.Forms.Clipboard.ContainsImage())
                                            ' Resetting the header clears the setting at once,
                                            ' before Save.
                                            BbcRun.ClickLink(d.lnkColours_ResetWindowHeader)
                                            Assert.Equal("", run.Settings.Colours.WindowHeader)
                                            d.chkGeneral_SkipSummary.Checked = True
                                            d.chkInterface_ShowInTaskBar.Checked = True
                                            d.graColours_LeftGradient.MiddleColor = Color.Pink
                                            d.radInterface_WindowPosition_AlwaysOnTop.Checked = True
                                            d.chkInterface_DisableBBCSiteLink.Checked = True
                                            d.chkInterface_EnableOpacity.Checked = False
                                            d.graColours_ListBackColour.MiddleColor = Color.Honeydew
                                            ' Index 3 of the read-style list gives
                                            ' ReadFeedFlags.Remove after Save.
                                            d.cboFeeds_ReadFeed.SelectedIndex = 3
                                            d.cboFeeds_NewestLocation.SelectedIndex = 1
                                            d.numFeeds_RefreshRate.Value = 12
                                            ' The rate's checkbox is cleared, so after Save the
                                            ' rate 12 is kept (720000 ms) but the timer is off.
                                            d.chkFeeds_RefreshRate.Checked = False
                                            d.txtFilters_Exclude.Text = "*snow*"
                                            d.cmdSave.PerformClick()
                                        End Sub)
                Assert.True(run.Settings.Gui.SkipSummary)
                Assert.True(run.Main.ShowInTaskbar)
                ' The left gradient's middle colour becomes the main window's background
                ' StartColor.
                Assert.Equal(Color.Pink.ToArgb(), run.Main.graBkg.StartColor.ToArgb())
                Assert.True(run.Main.TopMost)
                Assert.False(run.Main.labBBCLogo.Visible)
                ' With opacity disabled, the window is fully opaque (1.0) rather than 75%.
                Assert.Equal(1.0, run.Main.Opacity)
                Assert.Equal(Color.Honeydew.ToArgb(), run.Main.lvwItems.BackColor.ToArgb())
                Assert.Null(run.Main.lvwItems.BackgroundImage)
                Assert.Equal(ReadFeedFlags.Remove, run.Settings.Feeds.ReadFeed)
                Assert.Equal(12, run.Settings.Feeds.RefreshRate)
                Assert.Equal(12 * 60 * 1000, run.Main.tmrRefreshFeed.Interval)
                Assert.False(run.Main.tmrRefreshFeed.Enabled)
                ' The exclude filter set in the dialog is applied after Save, dropping "Snow
                ' closes pass" from the list.
                Assert.Equal({"Rail fares rise"}, run.Titles())
            End Using
        End Sub

        <Fact>
        Public Sub SettingsDialogCancelChangesNothing()
            Using run = BbcRun.Start()
                ' The JSON of the whole settings object before the dialog must equal the JSON
                ' after Cancel, so any field the dialog touched would show.
                Dim before = Newtonsoft.Json.JsonConvert.SerializeObject(run.Settings)
                WithSettingsDialog(run, Sub(d)
                                            d.numFeeds_RefreshRate.Value = 30
                                            d.chkGeneral_SkipSummary.Checked = True
                                            d.txtFilters_Highlight.Text = "*x*"
                                            d.radInterface_WindowPosition_PinToDesktop.Checked = True
                                            d.cmdCancel.PerformClick()
                                        End Sub)
                Assert.Equal(before, Newtonsoft.Json.JsonConvert.SerializeObject(run.Settings))
                ' The refresh interval stays at 5 minutes even though 30 was entered before
                ' Cancel.
                Assert.Equal(5 * 60 * 1000, run.Main.tmrRefreshFeed.Interval)
            End Using
        End Sub

        <Fact>
        Public Sub StartWithWindowsIsWrittenToAndReadFromMonosRegistry()
            Dim registry = BbcRun.NewFolder()
            ' The registry is sent to a fresh folder; the previous location is kept and restored
            ' at the end.
            Dim userRegistry = BbcRun.RedirectRegistry(registry)
            Using run = BbcRun.Start()
                WithSettingsDialog(run, Sub(d)
                                            Assert.False(d.chkGeneral_StartWithWindows.Checked)
                                            ' Start-with-Windows is written when the box is
                                            ' checked, not on Save: the Run value exists although
                                            ' the dialog was cancelled. The value is the quoted
                                            ' program path followed by " -nofocus".
                                            d.chkGeneral_StartWithWindows.Checked = True
                                            d.cmdCancel.PerformClick()
                                        End Sub)
                Using key = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run")
                    Assert.Equal("""" & run.App.Locations.File.Application & """ -nofocus", key.GetValue("BBC Desktop News"))
                End Using
                ' The redirected registry keeps the Run key's values in values.xml under a
                ' lowercased key path.
                Assert.Contains("-nofocus", IO.File.ReadAllText(IO.Path.Combine(registry, "CurrentUser", "software", "microsoft", "windows", "currentversion", "run", "values.xml")))
                WithSettingsDialog(run, Sub(d)
                                            Assert.True(d.chkGeneral_StartWithWindows.Checked)
                                            d.chkGeneral_StartWithWindows.Checked = False
                                            d.cmdCancel.PerformClick()
                                        End Sub)
                ' Clearing the box removes the entry, again without Save.
                Assert.False(VellaZa.Suite.Core.Registry.Common.DoesStartWithWindows("BBC Desktop News"))
            End Using
            BbcRun.RedirectRegistry(userRegistry)
        End Sub

        <Fact>
        Public Sub PurgeCacheEmptiesTheReadCacheAndItsSizeLabel()
            Using run = BbcRun.Start()
                run.Main.ctxFeedItems_MarkAllAsRead.PerformClick()
                Dim size = New IO.FileInfo(run.ReadCacheFile).Length
                WithSettingsDialog(run, Sub(d)
                                            ' After mark all as read, the dialog reports the cache
                                            ' file's size in bytes. Purging makes it 0 and
                                            ' disables the link.
                                            Assert.EndsWith("Current size: " & size & " bytes", d.labFeeds_ReadArticleCache.Text)
                                            Assert.True(d.lnkFeeds_PurgeCache.Enabled)
                                            BbcRun.ClickLink(d.lnkFeeds_PurgeCache)
                                            Assert.EndsWith("Current size: 0 bytes", d.labFeeds_ReadArticleCache.Text)
                                            Assert.False(d.lnkFeeds_PurgeCache.Enabled)
                                            d.cmdCancel.PerformClick()
                                        End Sub)
                ' The purge deletes the cache file at once, so Cancel does not bring it back.
                Assert.False(IO.File.Exists(run.ReadCacheFile))
            End Using
        End Sub

        <Fact>
        Public Sub TheUpdateCheckAsksTheWebStandIn()
            BbcRun.Serve("http://software.vendor.example/?id=desktopbbcnews&view=version", "9.9" & vbLf & "Faster feeds.")
            Using run = BbcRun.Start()
                WithSettingsDialog(run, Sub(d)
                                            run.Expect("Check for Update", Sub(f) BbcRun.Click(f, "OK"))
                                            BbcRun.ClickLink(d.lnkAbout_CheckForUpdate)
                                            d.cmdCancel.PerformClick()
                                        End Sub)
                ' 9.9 compares newer than the running version, so the information message naming
                ' it is shown and closed with OK.
                Assert.Contains(run.Messages, Function(m) m.Contains("Desktop BBC News 9.9 is available"))
            End Using
        End Sub

    End Class

End Namespace
