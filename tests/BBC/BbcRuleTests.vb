Imports System.ServiceModel.Syndication
Imports BbcCommon = BBC.Common
Imports WindowPositions = BBC.Types.SettingsClasses.GuiSettings.WindowPositions

Namespace BBC

    ''' <summary>
    ''' The rules the jobs of Desktop BBC News rest on.
    ''' </summary>
    <Collection("GUI")>
    Public Class BbcRuleTests

        <Fact>
        Public Sub FiltersMatchWholeTitlesWithWildcardsIgnoringCase()
            Dim settings As New Global.BBC.Types.Settings
            ' Patterns are separated by semicolons. A pattern with no star must equal the whole
            ' title, so "election" excludes "Election" but not "UK election result". Case is
            ' ignored.
            settings.Filters.Exclude = "election;*STORM*"
            settings.Filters.Alert = "Flood*"
            ' The filters read the settings that Startup holds, so the test places its own
            ' settings there without starting the program.
            BbcRun.SetShared(GetType(Global.BBC.Startup), "_appSettings", settings)
            Assert.True(BbcCommon.Filters.IsExcluded("Election"))
            Assert.False(BbcCommon.Filters.IsExcluded("UK election result"))
            Assert.True(BbcCommon.Filters.IsExcluded("Big storm hits coast"))
            Assert.True(BbcCommon.Filters.IsAlerted("flood warning"))
            ' Highlight keeps its default, under which a plain title is not highlighted but an
            ' empty one is.
            Assert.False(BbcCommon.Filters.IsHighlighted("Anything"))
            Assert.True(BbcCommon.Filters.IsHighlighted(""))
        End Sub

        <Fact>
        Public Sub AnItemWithoutAWebLinkIsNeitherSummarisedNorLaunched()
            Using run = BbcRun.Start(Sub(s) s.Gui.FeedViewerId = "SYSTEM")
                Dim row = run.Row("Newest story")
                ' Each ShowFeed below shows one modal "Read News Item" box, so an OK answer is
                ' queued before each call.
                run.Expect("Read News Item", Sub(f) BbcRun.Click(f, "OK"))
                BbcCommon.Feeds.ShowFeed(New SyndicationItem("No link", "", Nothing), row, False)
                run.Expect("Read News Item", Sub(f) BbcRun.Click(f, "OK"))
                ' A link with the file scheme is refused just like a missing one.
                BbcCommon.Feeds.ShowFeed(New SyndicationItem("File", "", New Uri("file:///etc/hostname")), row, True)
                ' Besides the two messages, none of the read steps may follow: no summary window,
                ' the row image index still 0 and no read cache file.
                Assert.Equal(2, run.Messages.Where(Function(m) m.Contains("The selected item doesn't appear to point")).Count())
                Assert.Null(BbcCommon.Forms.Summary)
                Assert.Equal(0, row.ImageIndex)
                Assert.False(IO.File.Exists(run.ReadCacheFile))
            End Using
        End Sub

        <Fact>
        Public Sub TheHeaderDragsTheWindowUnlessDraggingIsPrevented()
            Using run = BbcRun.Start()
                ' Moves the header from x 10 to x 40 with the left button, so a free drag moves
                ' the window 40 − 10 = 30 and a blocked one moves it 0. Left is read afresh on
                ' each call.
                Dim drag = Function() As Integer
                               Dim left = run.Main.Left
                               BbcRun.Raise(run.Main.panelTop, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 10, 10, 0))
                               BbcRun.Raise(run.Main.panelTop, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 40, 10, 0))
                               BbcRun.Raise(run.Main.panelTop, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 40, 10, 0))
                               Return run.Main.Left - left
                           End Function
                Assert.Equal(30, drag())
                ' Settings are read at drag time, so changing them on the running window is
                ' enough.
                run.Settings.Gui.PreventDragging = True
                Assert.Equal(0, drag())
                run.Settings.Gui.PreventDragging = False
                run.Settings.Gui.WindowPosition = WindowPositions.PinToDesktop
                ' When pinned, the window still drags; only PreventPinnedDragging blocks it in
                ' that mode.
                Assert.Equal(30, drag())
                run.Settings.Gui.PreventPinnedDragging = True
                Assert.Equal(0, drag())
            End Using
        End Sub

        <Fact>
        Public Sub TheWindowHonoursOpacityColumnWidthLastFeedAndNoFocus()
            BbcRun.Serve(BbcRun.WorldUrl, BbcRun.Rss("World one|1"))
            ' Passing args replaces the default {"-nopique"}, so it is repeated beside -nofocus,
            ' which must leave the protected ShowWithoutActivation property on.
            Using run = BbcRun.Start(Sub(s)
                                         s.Gui.Opacity = 60
                                         s.Gui.ColumnWidth = 150
                                         s.Feeds.LastActiveFeed = 2
                                     End Sub, {"-nopique", "-nofocus"})
                ' LastActiveFeed 2 made the window open on the WorldUrl feed.
                Assert.Equal({"World one"}, run.Titles())
                Assert.Equal(150, run.Main.colItem.Width)
                Assert.True(CBool(GetType(Form).GetProperty("ShowWithoutActivation", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(run.Main)))
                ' Opacity 60 means 60 percent, applied on deactivation. Activation restores 1.0
                ' only while MakeOpaqueOnFocus is on.
                BbcRun.Raise(run.Main, "OnDeactivate", EventArgs.Empty)
                Assert.Equal(0.6, run.Main.Opacity, 2)
                BbcRun.Raise(run.Main, "OnActivated", EventArgs.Empty)
                Assert.Equal(1.0, run.Main.Opacity, 2)
                run.Settings.Gui.MakeOpaqueOnFocus = False
                BbcRun.Raise(run.Main, "OnActivated", EventArgs.Empty)
                Assert.Equal(0.6, run.Main.Opacity, 2)
                run.Main.colItem.Width = 180
                Assert.Equal(180, run.Settings.Gui.ColumnWidth)
                ' Turning transparency on and then off must restore the key, the list's configured
                ' back colour and its background image.
                BbcCommon.Forms.MakeWindowTransparent(True)
                BbcCommon.Forms.MakeWindowTransparent(False)
                Assert.Equal(Color.Empty, run.Main.TransparencyKey)
                Assert.Equal(run.Settings.Colours.ListBackColour, run.Main.lvwItems.BackColor)
                Assert.NotNull(run.Main.lvwItems.BackgroundImage)
            End Using
        End Sub

    End Class

End Namespace
