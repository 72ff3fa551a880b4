' Fills the feed combo box with a fixed set of RSS addresses, downloads the chosen feed into the
' article list and tracks which articles have been read. GetFeed reads the selected combo entry's
' FeedItem, loads it through XmlReader and SyndicationFeed, sorts items by publish date and adds
' one ListViewItem per titled item, with the SyndicationItem in its Tag. HighlightReadFeeds must
' run after that, because it reads those Tags and restyles items whose first link's SHA-1 hash is
' stored as 1 in the read-feeds INI file. ShowFeed sends an article to the summary form, the
' built-in browser form, the default system handler or a configured external program, and marks it
' read on success.
Option Compare Text

Imports System.ServiceModel.Syndication
Imports System.Xml
Imports VellaZa.Suite
Imports VellaZa.Suite.Controls
Imports VellaZa.Suite.Core
Imports VellaZa.Suite.Core.ExtensionMethodsStringEmpty
Imports VellaZa.Suite.FileSystem
Imports BBC.Forms
Imports BBC.Types

Namespace Common
Class Feeds
#Region "Variables"
    ''' <summary>
    ''' Combo box indexes of the entries that carry a shortcut label, as returned by AddItem.
    ''' Headers take up indexes too, so Feed_Latest is 0 and Feed_World is 2. All of them stay 0
    ''' until PopulateComboBox has run.
    ''' </summary>
    Friend Shared Property Feed_Latest As Int32
    Friend Shared Property Feed_World As Int32
    Friend Shared Property Feed_Business As Int32
    Friend Shared Property Feed_Entertainment As Int32
    Friend Shared Property Feed_ScienceEnvironment As Int32
    Friend Shared Property Feed_Technology As Int32
#End Region

#Region "Methods: Feeds"

    Friend Shared Sub PopulateComboBox()
        With Forms.Main.cboFeeds
            ' Clearing first keeps repeated calls from duplicating entries. The fixed order below
            ' decides every index stored in the Feed_ properties, so inserting an entry shifts the
            ' indexes of every entry after it.
            .BeginUpdate()
            .Items.Clear()

            ' The third argument is only shown as the entry's subtitle text; no key is bound here.
            Feed_Latest = AddItem("Latest News", "http://feeds.bbci.co.uk/news/rss.xml", "F6")

            AddItemHeader(My.Resources.earth2, "World")
            Feed_World = AddItem("All", "http://feeds.bbci.co.uk/news/world/rss.xml", "F7")
            AddItem("Africa", "http://feeds.bbci.co.uk/news/world/africa/rss.xml")
            AddItem("Asia", "http://feeds.bbci.co.uk/news/world/asia/rss.xml")
            AddItem("Europe", "http://feeds.bbci.co.uk/news/world/europe/rss.xml")
            AddItem("Latin America", "http://feeds.bbci.co.uk/news/world/latin_america/rss.xml")
            AddItem("Middle East", "http://feeds.bbci.co.uk/news/world/middle_east/rss.xml")
            AddItem("US && Canada", "http://feeds.bbci.co.uk/news/world/us_and_canada/rss.xml")

            AddItemHeader(My.Resources.flag_united_kingdom, "United Kingdom")
            AddItem("All", "http://feeds.bbci.co.uk/news/uk/rss.xml")
            AddItem("England", "http://feeds.bbci.co.uk/news/england/rss.xml")
            AddItem("Northern Ireland", "http://feeds.bbci.co.uk/news/northern_ireland/rss.xml")
            AddItem("Scotland", "http://feeds.bbci.co.uk/news/scotland/rss.xml")
            AddItem("Wales", "http://feeds.bbci.co.uk/news/wales/rss.xml")

            AddItemHeader(My.Resources.atom, "Other News")
            AddItem("Education", "http://feeds.bbci.co.uk/news/education/rss.xml")
            Feed_Entertainment = AddItem("Entertainment && Arts", "http://feeds.bbci.co.uk/news/entertainment_and_arts/rss.xml", "F9")
            AddItem("Health", "http://feeds.bbci.co.uk/news/health/rss.xml")
            AddItem("Politics", "http://feeds.bbci.co.uk/news/politics/rss.xml")
            Feed_ScienceEnvironment = AddItem("Science && Environment", "http://feeds.bbci.co.uk/news/science_and_environment/rss.xml", "F10")
            Feed_Technology = AddItem("Technology", "http://feeds.bbci.co.uk/news/technology/rss.xml", "F11")

            AddItemHeader(My.Resources.money, "Business")
            Feed_Business = AddItem("All", "http://feeds.bbci.co.uk/news/business/rss.xml", "F8")
            AddItem("Your Money", "http://feeds.bbci.co.uk/news/business/your_money/rss.xml")
            AddItem("Economy", "http://feeds.bbci.co.uk/news/business/economy/rss.xml")
            AddItem("Companies", "http://feeds.bbci.co.uk/news/business/companies/rss.xml")

            AddItemHeader(My.Resources.messages, "Miscellaneous")
            AddItem("Magazine", "http://feeds.bbci.co.uk/news/magazine/rss.xml")
            AddItem("In Pictures", "http://feeds.bbci.co.uk/news/in_pictures/rss.xml")
            AddItem("Also in the News", "http://feeds.bbci.co.uk/news/also_in_the_news/rss.xml")
            AddItem("Have Your Say", "http://feeds.bbci.co.uk/news/have_your_say/rss.xml")
            AddItem("Special Reports", "http://feeds.bbci.co.uk/news/special_reports/rss.xml")
            .EndUpdate()
        End With
    End Sub

    Friend Shared Sub GetFeed()
        ' Asks for network consent until the user answers Yes once. A No leaves the flag unset, so
        ' the question comes back on the next call.
        If Not Startup.AppSettings.Notifications.ShownFirstTimeDownloadFeed Then
            With Forms.Main.lvwItems
                .Items.Clear()

                Dim username As String = "user"
                ' Falls back to "user" when the name lookup throws or gives an empty name.
                Try : username = Environment.UserName : Catch ex As Exception : End Try
                If (username.IsEmpty) Then username = "user"

                .Items.Add("Asking " & username & " for access...", 4)

                If MessageBox.Show("Desktop BBC News needs to connect to the BBC.co.uk website to download the latest news items. You will need to be connected to the internet to be able to do this; Desktop BBC News will connect using the standard HTTP port 80." + vbNewLine + vbNewLine + "Do you want to allow this?" + vbNewLine, "Download Feed", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then
                    .Items.Add("Denied. Cannot get news items.", 3)
                    ' With consent refused nothing is listed, so marking all as read is disabled.
                    Forms.Main.ctxFeedItems_MarkAllAsRead.Enabled = False
                    Exit Sub
                Else
                    Startup.AppSettings.Notifications.ShownFirstTimeDownloadFeed = True
                End If
            End With
        End If

        ' The selected entry's Data holds the FeedItem built by AddItem. If Data is Nothing, the
        ' call ends and the list is left as it is.
        Dim feed As FeedItem = CType(CType(Forms.Main.cboFeeds.SelectedItem, ComboBoxEx.ComboBoxExItem).Data, FeedItem)
        If (feed Is Nothing) Then Exit Sub

        ' Order matters: HighlightReadFeeds works on the ListViewItems that GetFeed(feed) has just
        ' added.
        GetFeed(feed)
        HighlightReadFeeds()
    End Sub

    ''' <summary>
    ''' Replaces the list with a placeholder, downloads and parses the feed, then rebuilds the list.
    ''' If either step fails, the placeholder stays, error rows are added below it and the method
    ''' returns without clearing the list.
    ''' </summary>
    Friend Shared Sub GetFeed(ByVal feed As FeedItem)
        If (feed Is Nothing) Then Exit Sub
        Dim newFeed As SyndicationFeed = Nothing

        With Forms.Main.lvwItems
            'add holder item
            .Items.Clear()
            .Items.Add("Please wait, downloading...", 2)
            ' Refresh paints the placeholder now, because the download below blocks the UI thread.
            .Refresh()

            'try to read the feed items
            Dim reader As XmlReader = Nothing

            Try
                ' Only creates the reader from the address. Failures here are handled the same way
                ' as failures while loading below.
                reader = XmlReader.Create(feed.URL)
            Catch ex As Exception
                'some error occurred while reading the feed (maybe web page can not display)
                .Items.Add("    ... could not download feed.", 3)
                .Items.Add("    ... Error: " & ex.Message, 3)
                .Items.Add("")
                .Items.Add("    Press F5 to try again.", 3)
                Exit Sub
            End Try

            Try
                newFeed = SyndicationFeed.Load(reader)
            Catch ex As Exception
                ' The reader was created, so it is closed before leaving.
                reader.Close()
                .Items.Add("    ... could not download feed.", 3)
                .Items.Add("    ... Error: " & ex.Message, 3)
                .Items.Add("")
                .Items.Add("    Press F5 to try again.", 3)
                Exit Sub
            End Try

            reader.Close()
        End With

        'show feeds in the list box
        Dim compareFeeds As New List(Of CompareFeedItem)
        ' Lets pending window messages run after the blocking download, before the list is
        ' rebuilt.
        Application.DoEvents()
        With Forms.Main.lvwItems
            .BeginUpdate()
            ' Removes the placeholder row.
            .Items.Clear()
            For Each newItem As SyndicationItem In newFeed.Items
                Dim newPubDate As DateTime = DateTime.Now
                ' The publish date goes through its string form and is parsed again. When parsing
                ' fails, TryParse sets the value to DateTime.MinValue, so such items sort as the
                ' oldest.
                DateTime.TryParse(newItem.PublishDate.ToString, newPubDate)
                compareFeeds.Add(New CompareFeedItem(newItem, newPubDate))
            Next
            ' Sorts ascending by PubDate through CompareFeedItem.CompareTo, so the oldest item
            ' comes first. List.Sort is unstable, so items with equal dates can appear in any
            ' order.
            compareFeeds.Sort()
            'The default sort order is to show new items at the Bottom of the list
            'If the new items are to be shown at the Top of the list, then
            'the compareFeeds list will be reversed
            If Startup.AppSettings.Feeds.NewestLocation = Types.SettingsClasses.FeedsSettings.NewestLocations.Top Then
                compareFeeds.Reverse()
            End If
            For Each newItem As CompareFeedItem In compareFeeds
                ' Items with no or an empty title are never listed.
                If newItem.Feed.Title IsNot Nothing AndAlso Not newItem.Feed.Title.Text.IsEmpty Then
                    ' Exclusion is checked first, so an excluded title is skipped even if it also
                    ' matches a highlight keyword.
                    If (Filters.IsExcluded(newItem.Feed.Title.Text)) Then Continue For
                    Dim item As New ListViewItem(newItem.Feed.Title.Text)
                    ' Titles that begin with "VIDEO:" get image 5 and all others get 0;
                    ' MarkFeedAsRead later switches these to 6 and 1.
                    item.ImageIndex = If(newItem.Feed.Title.Text.StartsWith("VIDEO:"), 5, 0)
                    ' The Tag is how HighlightReadFeeds, MarkFeedAsRead and the viewers get back
                    ' to the article.
                    item.Tag = newItem.Feed
                    If (Startup.AppSettings.Gui.ShowItemToolTips) Then
                        ' Summary?.Text gives Nothing for an item without a summary, which
                        ' String.Format prints as an empty description.
                        item.ToolTipText = String.Format("Title: {0}{1}Description: {2}", newItem.Feed.Title.Text, vbNewLine, newItem.Feed.Summary?.Text)
                    End If
                    ' The Fade and Highlight read styles applied later by HighlightReadFeeds
                    ' replace this colour on read articles.
                    If (Filters.IsHighlighted(newItem.Feed.Title.Text)) Then item.ForeColor = Color.LimeGreen
                    .Items.Add(item)
                End If
            Next
            .EndUpdate()
        End With
    End Sub

    Friend Shared Sub HighlightReadFeeds()
        ' Iterates over a copied array because MarkFeedAsRead can remove items from the list,
        ' which would break enumeration of the live collection.
        For Each item As ListViewItem In Forms.Main.lvwItems.Items.Cast(Of ListViewItem).ToArray()
            If Not item.Tag Is Nothing Then
                Dim newFeedItem As SyndicationItem = CType(item.Tag, SyndicationItem)
                Try
                    ' Looks up the SHA-1 hash of the first link in the Read section and defaults
                    ' to 0 when it is absent. Any exception, such as one from an item with no
                    ' links, leaves that item unstyled.
                    Dim hasRead As Int32 = VellaZa.Suite.FileSystem.IO.File.INI.ReadInteger(
                        "Read",
                        VellaZa.Suite.Core.Cryptography.Hashing.Sha1HashString(newFeedItem.Links(0).Uri.ToString()),
                        0,
                        Startup.App.Locations.File.Custom("AppData-ReadFeeds")
                        )
                    ' write is False because the read flag is already stored.
                    If (hasRead = 1) Then Feeds.MarkFeedAsRead(newFeedItem, item, False)
                Catch ex As Exception
                End Try
            End If
        Next
    End Sub

    ''' <summary>
    ''' Stores the read flag unless write is False, then restyles the item according to the ReadFeed
    ''' setting. A failed write is ignored, so the item is still restyled even if the flag is not
    ''' saved.
    ''' </summary>
    Friend Shared Sub MarkFeedAsRead(ByVal feed As SyndicationItem, ByRef item As ListViewItem, Optional ByVal write As Boolean = True)
        'mark this feed as read
        Try
            If (write) Then VellaZa.Suite.FileSystem.IO.File.INI.Write(
                    "Read",
                    VellaZa.Suite.Core.Cryptography.Hashing.Sha1HashString(feed.Links(0).Uri.ToString()),
                    1,
                    Startup.App.Locations.File.Custom("AppData-ReadFeeds")
                )
        Catch ex As Exception
        End Try

        'update the appearance of the item in the listview based on app settings
        Select Case Startup.AppSettings.Feeds.ReadFeed
            Case Types.SettingsClasses.FeedsSettings.ReadFeedFlags.Fade
                item.ForeColor = Startup.AppSettings.Colours.ListReadArticleColour
                ' 6 and 1 are the read counterparts of the 5 and 0 images set in GetFeed.
                item.ImageIndex = If(feed.Title.Text.StartsWith("VIDEO:"), 6, 1)
            Case Types.SettingsClasses.FeedsSettings.ReadFeedFlags.Highlight
                item.ForeColor = Color.DodgerBlue
                item.ImageIndex = If(feed.Title.Text.StartsWith("VIDEO:"), 6, 1)
            Case Types.SettingsClasses.FeedsSettings.ReadFeedFlags.Backlight
                item.UseItemStyleForSubItems = False
                item.BackColor = SystemColors.InactiveCaptionText
                item.ImageIndex = If(feed.Title.Text.StartsWith("VIDEO:"), 6, 1)
            Case Types.SettingsClasses.FeedsSettings.ReadFeedFlags.Remove
                ' Remove takes the item out of the list entirely, which is why HighlightReadFeeds
                ' iterates over a copy.
                item.Remove()
        End Select
    End Sub

    ''' <summary>
    ''' With skipSummary False the article goes to Forms.ShowSummary, which may call back here with
    ''' True. With True, the viewer id picks the route: empty or BUILTIN opens the built-in browser
    ''' form, SYSTEM (also forced by useSystemViewer) opens the link with the default handler, and
    ''' any other id runs the program at FeedViewerPath with the link as its argument.
    ''' </summary>
    Friend Shared Sub ShowFeed(ByVal feed As SyndicationItem, ByVal listViewItem As ListViewItem, ByVal skipSummary As Boolean, Optional useSystemViewer As Boolean = False)
        If (feed.Links.Count = 0) Then
            MessageBox.Show("The selected item doesn't appear to point to an actual news article on the BBC website.", "Read News Item", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If Not skipSummary Then
            Forms.ShowSummary(feed, listViewItem)
        Else
            Dim viewer As String = If(Not useSystemViewer, Startup.AppSettings.Gui.FeedViewerId.ToUpper, "SYSTEM")
            Dim link As String = feed.Links(0).Uri.ToString()

            ' Every viewer except the built-in one receives the raw link, so it must be an
            ' absolute http or https address. For example, a relative link with viewer SYSTEM is
            ' refused here.
            If Not (viewer.IsEmpty OrElse viewer = "BUILTIN") AndAlso Not IsWebLink(feed.Links(0).Uri) Then
                MessageBox.Show("The selected item doesn't appear to point to an actual news article on the BBC website.", "Read News Item", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            If (viewer.IsEmpty OrElse viewer = "BUILTIN") Then
                ' The built-in route marks the article read before showing it. The other routes
                ' mark it read only after the process has started without an exception.
                MarkFeedAsRead(feed, listViewItem)
                ShowFeedItemInBrowser(feed)
            ElseIf viewer = "SYSTEM" Then
                Try
                    Process.Start(link)
                    MarkFeedAsRead(feed, listViewItem)
                Catch ex As Exception
                    MessageBox.Show("There was an error while trying to view the news link." & vbNewLine & vbNewLine & "    Link: " & feed.Links(0).Uri.ToString() & vbNewLine & "    Error: " & ex.Message, "Read More ...", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            ElseIf viewer.IsEmpty Then
                MessageBox.Show(String.Format("Desktop BBC News doesn't appear to know the location of the {0} browser." + vbNewLine + vbNewLine + "Please use the Settings -> Interface area to re-select the browser.", viewer), "Cannot Find Browser", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            ElseIf Not VellaZa.Suite.FileSystem.IO.File.Exists(Startup.AppSettings.Gui.FeedViewerPath) Then
                MessageBox.Show(String.Format("The selected {0} browser cannot be found." + vbNewLine + vbNewLine + "Please use the Settings -> Interface area to re-select another browser.", viewer), "Cannot Find Browser", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            Else
                Try
                    Process.Start(New ProcessStartInfo(Startup.AppSettings.Gui.FeedViewerPath, link))
                    MarkFeedAsRead(feed, listViewItem)
                Catch ex As Exception
                    MessageBox.Show(String.Format("There was an error launching the {0} browser." + vbNewLine + vbNewLine + "    File: {1}" + vbNewLine + "    Error: {2}", viewer, Startup.AppSettings.Gui.FeedViewerPath, ex.Message), "Error Launching Browser", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keeps a single browser form: it is created and shown on first use, otherwise brought to the
    ''' front, and the article is loaded into it either way.
    ''' </summary>
    Friend Shared Sub ShowFeedItemInBrowser(ByVal item As SyndicationItem)
        If (Forms.Browser Is Nothing) Then
            Forms.Browser = New BBC.Forms.Browser()
            Forms.Browser.Show()
        Else
            Forms.Browser.BringToFront()
        End If
        Forms.Browser.ViewFeedItem(item)
    End Sub

    Friend Shared Sub CopyToClipboard(ByVal feed As SyndicationItem)
        ' A missing summary or link gives an empty field instead of an exception. A False return
        ' from SetText brings up the warning.
        If Not VellaZa.Suite.FileSystem.Clipboard.SetText(String.Format("Title: {0}{1}Description: {2}{3} Link: {4}{5}", feed.Title.Text, vbNewLine, feed.Summary?.Text, vbNewLine, If(feed.Links.Count = 0, "", feed.Links(0).Uri.ToString()), vbNewLine), TextDataFormat.Text, 4) Then
            MessageBox.Show(String.Format("There was an error copying the article to the clipboard.{0}Please try again.", vbNewLine), "Copy to Clipboard", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Null and relative URIs are rejected before Scheme is read, because Scheme throws on a
    ''' relative Uri.
    ''' </summary>
    Private Shared Function IsWebLink(ByVal uri As Uri) As Boolean
        If (uri Is Nothing) OrElse Not uri.IsAbsoluteUri Then Return False
        Return uri.Scheme = Uri.UriSchemeHttp OrElse uri.Scheme = Uri.UriSchemeHttps
    End Function

    ''' <summary>
    ''' Separators are items too, so each one shifts the index of every entry added after it.
    ''' </summary>
    Private Shared Sub AddItemHeader(ByVal image As Image, ByVal header As String)
        Forms.Main.cboFeeds.Items.Add(New ComboBoxEx.ComboBoxExItemSeparator(header, image))
    End Sub

    ''' <summary>
    ''' Returns the new entry's index, which is Count - 1 straight after Add. For example, the first
    ''' call on a cleared list returns 0.
    ''' </summary>
    Private Shared Function AddItem(ByVal name As String, ByVal url As String, Optional ByVal shortcutKey As String = "") As Int32
        With Forms.Main.cboFeeds.Items
            Dim item As New ComboBoxEx.ComboBoxExItem(name) With {.Image = ComboBoxEx.GetTransparentImageBySize(16, 16)}
            item.Data = New FeedItem(name, url)
            item.TextSubtitle = shortcutKey
            .Add(item)
        End With
        Return Forms.Main.cboFeeds.Items.Count - 1
    End Function

#End Region

#Region "Construct: FeedItem"

    ''' <summary>
    ''' Carries a feed's display name and address as the Data of a combo entry.
    ''' </summary>
    Class FeedItem
        Public Property Name As String
        Public Property URL As String

        Public Sub New(ByVal name As String, ByVal url As String)
            Me.Name = name
            Me.URL = url
        End Sub

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Falls back to the type name when Name is empty.
        ''' </summary>
        Public Overrides Function ToString() As String
            If Me.Name.IsNotEmpty Then
                Return Me.Name
            Else
                Return MyBase.ToString
            End If
        End Function
    End Class

#End Region

End Class

''' <summary>
''' Wraps a SyndicationItem with a parsed publish date so that a List can sort articles by date.
''' </summary>
Class CompareFeedItem : Implements IComparable(Of CompareFeedItem)
    Private _feed As SyndicationItem
    Property Feed As SyndicationItem
        Get
            Return _feed
        End Get
        Set(value As SyndicationItem)
            _feed = value
        End Set
    End Property
    Public PubDate As DateTime

    Public Sub New()
    End Sub

    Public Sub New(ByVal feed As SyndicationItem)
        Me._feed = feed
    End Sub

    ''' <summary>
    ''' pubDate is converted to text and parsed again; if that parse fails, PubDate is left at
    ''' DateTime.MinValue. The parameterless and single-argument constructors also leave PubDate at
    ''' MinValue.
    ''' </summary>
    Public Sub New(ByVal feed As SyndicationItem, ByVal pubDate As DateTime)
        Me._feed = feed
        Try
            Dim newPubDate As DateTime
            DateTime.TryParse(pubDate.ToString, newPubDate)
            Me.PubDate = newPubDate
        Catch ex As Exception
        End Try
    End Sub

    Public Function CompareTo(ByVal other As CompareFeedItem) _
            As Integer Implements IComparable(Of CompareFeedItem).CompareTo

        ' Sorts ascending by date: an earlier PubDate returns a negative value, which List.Sort
        ' places first.
        Return Me.PubDate.CompareTo(other.PubDate)

    End Function
End Class

End Namespace
