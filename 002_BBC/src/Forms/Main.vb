Option Compare Text

#Region " Namespaces "
Imports System.ServiceModel.Syndication
Imports VellaZa.Suite.FileSystem
Imports VellaZa.Suite.Core
Imports VellaZa.Suite.Core.ExtensionMethods
Imports BBC.Types.SettingsClasses
Imports BBC.Common
#End Region

Namespace Forms
''' <summary>
''' The feed window. Startup.Main creates it and App.Run shows it; Common.Feeds, Common.Forms and
''' Common.Settings reach its controls through Common.Forms.Main.
''' </summary>
Partial Class Main
#Region " Variables "
    ''' <summary>
    ''' True until the load has chosen the last feed and applied the settings, so that neither
    ''' the feed choice nor the list's first layout downloads or stores anything before then.
    ''' </summary>
    Private loading As Boolean = True

    ''' <summary>
    ''' Where the header was grabbed, while the window is being dragged by it.
    ''' </summary>
    Private dragStart As Point?
#End Region

#Region " Form Methods "
    ''' <summary>
    ''' Started by the Start with Windows entry with "-nofocus", the window opens without taking
    ''' the focus.
    ''' </summary>
    Protected Overrides ReadOnly Property ShowWithoutActivation As Boolean
        Get
            Return Startup.App IsNot Nothing AndAlso Startup.App.Parameters.Contains("nofocus")
        End Get
    End Property

    Private Sub Main_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Common.Feeds.PopulateComboBox()
        cboFeeds.SelectedIndex = If(Startup.AppSettings.Feeds.LastActiveFeed < cboFeeds.Items.Count, Startup.AppSettings.Feeds.LastActiveFeed, Common.Feeds.Feed_Latest)

        Common.Settings.Apply()
        ' Bounds that the framework put back were kept without the header: SetWindowHeader takes it off again.
        If StartPosition = FormStartPosition.Manual AndAlso Startup.AppSettings.Gui.HideWindowHeader Then Height += 60
        Common.Settings.SetWindowHeader()
        SetOpacity(False)
        loading = False
    End Sub

    ''' <summary>
    ''' The feed is downloaded once the window is on screen, so its "downloading" row can be seen.
    ''' </summary>
    Private Sub Main_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Shown
        If Startup.AppSettings.Gui.ForceToBack Then Me.SendToBack()
        RefreshFeed()
    End Sub

    Private Sub Main_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Activated
        SetOpacity(True)
    End Sub

    Private Sub Main_Deactivate(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Deactivate
        SetOpacity(False)
        If Startup.AppSettings.Gui.MoveToBackUponDeactivation Then Me.SendToBack()
    End Sub

    ''' <summary>
    ''' F5 refreshes; F6 to F11 choose the feeds whose indexes PopulateComboBox stored.
    ''' </summary>
    Private Sub Main_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.F5 : RefreshFeed()
            Case Keys.F6 : cboFeeds.SelectedIndex = Common.Feeds.Feed_Latest
            Case Keys.F7 : cboFeeds.SelectedIndex = Common.Feeds.Feed_World
            Case Keys.F8 : cboFeeds.SelectedIndex = Common.Feeds.Feed_Business
            Case Keys.F9 : cboFeeds.SelectedIndex = Common.Feeds.Feed_Entertainment
            Case Keys.F10 : cboFeeds.SelectedIndex = Common.Feeds.Feed_ScienceEnvironment
            Case Keys.F11 : cboFeeds.SelectedIndex = Common.Feeds.Feed_Technology
            Case Else : Exit Sub
        End Select
        e.Handled = True
    End Sub

    ''' <summary>
    ''' With translucency on, the window takes the set opacity, or stays opaque while it is active
    ''' when MakeOpaqueOnFocus is set.
    ''' </summary>
    Private Sub SetOpacity(ByVal active As Boolean)
        If Not Startup.AppSettings.Gui.EnableOpacity Then Exit Sub
        Me.Opacity = If(active AndAlso Startup.AppSettings.Gui.MakeOpaqueOnFocus, 1.0, Startup.AppSettings.Gui.Opacity / 100)
    End Sub

    ''' <summary>
    ''' GetFeed disables Mark All as Read when the download is declined, so a new listing enables it
    ''' again first.
    ''' </summary>
    Private Sub RefreshFeed()
        ctxFeedItems_MarkAllAsRead.Enabled = True
        Common.Feeds.GetFeed()
    End Sub

    ''' <summary>
    ''' The selected article row, or Nothing when no row or only a message row is selected.
    ''' </summary>
    Private Function SelectedItem() As ListViewItem
        If lvwItems.SelectedItems.Count = 0 OrElse lvwItems.SelectedItems(0).Tag Is Nothing Then Return Nothing
        Return lvwItems.SelectedItems(0)
    End Function
#End Region

#Region " Feeds "
    Private Sub cboFeeds_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboFeeds.SelectedIndexChanged
        If cboFeeds.SelectedIndex < 0 Then Exit Sub
        Startup.AppSettings.Feeds.LastActiveFeed = cboFeeds.SelectedIndex
        If Not loading Then RefreshFeed()
    End Sub

    Private Sub tmrRefreshFeed_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrRefreshFeed.Tick
        RefreshFeed()
    End Sub

    ''' <summary>
    ''' A double-click or Enter on an article opens it, summary first.
    ''' </summary>
    Private Sub lvwItems_ItemActivate(ByVal sender As Object, ByVal e As EventArgs) Handles lvwItems.ItemActivate, ctxFeedItems_Read.Click
        Dim item As ListViewItem = SelectedItem()
        If item IsNot Nothing Then Common.Feeds.ShowFeed(CType(item.Tag, SyndicationItem), item, False)
    End Sub

    Private Sub lvwItems_ColumnWidthChanged(ByVal sender As Object, ByVal e As ColumnWidthChangedEventArgs) Handles lvwItems.ColumnWidthChanged
        If Not loading Then Startup.AppSettings.Gui.ColumnWidth = colItem.Width
    End Sub
#End Region

#Region " Article Menu "
    ''' <summary>
    ''' The menu text names the viewer that is not the usual one: with the built-in viewer in use,
    ''' the alternate is the system's default browser.
    ''' </summary>
    Private Sub ctxFeedItems_ViewUsingAlternateMethod_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ctxFeedItems_ViewUsingAlternateMethod.Click
        Dim item As ListViewItem = SelectedItem()
        If item IsNot Nothing Then Common.Feeds.ShowFeed(CType(item.Tag, SyndicationItem), item, True, Startup.AppSettings.Gui.UseBuiltInViewer)
    End Sub

    Private Sub ctxFeedItems_Copy_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ctxFeedItems_Copy.Click
        Dim item As ListViewItem = SelectedItem()
        If item IsNot Nothing Then Common.Feeds.CopyToClipboard(CType(item.Tag, SyndicationItem))
    End Sub

    ''' <summary>
    ''' Works on a copy of the rows, because the Remove read style takes rows out of the list.
    ''' </summary>
    Private Sub ctxFeedItems_MarkAllAsRead_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ctxFeedItems_MarkAllAsRead.Click
        For Each item As ListViewItem In lvwItems.Items.Cast(Of ListViewItem).ToArray()
            If item.Tag IsNot Nothing Then Common.Feeds.MarkFeedAsRead(CType(item.Tag, SyndicationItem), item)
        Next
    End Sub

    Private Sub ctxFeedItems_ShowWindowHeader_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ctxFeedItems_ShowWindowHeader.Click, ctxForm_HideWindowHeader.Click
        Common.Forms.ToggleWindowHeader()
    End Sub
#End Region

#Region " Application Menu "
    Private Sub ctxForm_WindowPosition_AlwaysOnTop_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ctxForm_WindowPosition_AlwaysOnTop.Click
        Common.Settings.SetWindowPosition(GuiSettings.WindowPositions.AlwaysOnTop)
    End Sub

    Private Sub ctxForm_WindowPosition_FreeFloating_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ctxForm_WindowPosition_FreeFloating.Click
        Common.Settings.SetWindowPosition(GuiSettings.WindowPositions.FreeFloating)
    End Sub

    Private Sub ctxForm_WindowPosition_PinToDesktop_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ctxForm_WindowPosition_PinToDesktop.Click
        Common.Settings.SetWindowPosition(GuiSettings.WindowPositions.PinToDesktop)
    End Sub

    Private Sub ctxForm_WindowPosition_PreventDragging_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ctxForm_WindowPosition_PreventDragging.Click
        Startup.AppSettings.Gui.PreventDragging = Not Startup.AppSettings.Gui.PreventDragging
        ctxForm_WindowPosition_PreventDragging.Checked = Startup.AppSettings.Gui.PreventDragging
    End Sub

    Private Sub ctxForm_Refresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ctxForm_Refresh.Click
        RefreshFeed()
    End Sub

    Private Sub ctxForm_Settings_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ctxForm_Settings.Click
        Common.Forms.ShowSettings()
    End Sub
#End Region

#Region " Header "
    Private Sub labBBCLogo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles labBBCLogo.Click
        Startup.App.Locations.Web.Custom("BBCNews").LaunchInBrowser(Nothing)
    End Sub

    ''' <summary>
    ''' The window is dragged by its header unless PreventDragging is set, or PreventPinnedDragging
    ''' while it is pinned to the desktop.
    ''' </summary>
    Private Sub panelTop_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles panelTop.MouseDown
        If e.Button <> MouseButtons.Left OrElse Startup.AppSettings.Gui.PreventDragging Then Exit Sub
        If Startup.AppSettings.Gui.PreventPinnedDragging AndAlso Startup.AppSettings.Gui.WindowPosition = GuiSettings.WindowPositions.PinToDesktop Then Exit Sub
        dragStart = e.Location
    End Sub

    Private Sub panelTop_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles panelTop.MouseMove
        If dragStart.HasValue Then Me.Location = New Point(Me.Left + e.X - dragStart.Value.X, Me.Top + e.Y - dragStart.Value.Y)
    End Sub

    Private Sub panelTop_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles panelTop.MouseUp
        dragStart = Nothing
    End Sub
#End Region

End Class
End Namespace
