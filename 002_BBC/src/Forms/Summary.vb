#Region " Namespaces "
Imports System.ServiceModel.Syndication
#End Region

Namespace Forms
''' <summary>
''' Shows an article's title and summary before it is read. Common.Forms.ShowSummary creates one
''' and reuses it through UpdateFeed while it is open.
''' </summary>
Partial Class Summary
#Region " Variables "
    Private _feed As SyndicationItem
    Private _listViewItem As ListViewItem
#End Region

#Region " Form Methods "
    Public Sub New(ByVal feed As SyndicationItem, ByVal listViewItem As ListViewItem)
        InitializeComponent()
        graSummary.StartColor = Startup.AppSettings.Colours.SummaryStartColour
        graSummary.EndColor = Startup.AppSettings.Colours.SummaryEndColour
        UpdateFeed(feed, listViewItem)
    End Sub

    ''' <summary>
    ''' Shows another article in the open window.
    ''' </summary>
    Friend Sub UpdateFeed(ByVal feed As SyndicationItem, ByVal listViewItem As ListViewItem)
        _feed = feed
        _listViewItem = listViewItem
        labTitle.Text = feed.Title.Text
        labSummary.Text = feed.Summary?.Text
        Me.BringToFront()
    End Sub

    ''' <summary>
    ''' Reads the article in the set viewer, the summary having been seen.
    ''' </summary>
    Private Sub cmdRead_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdRead.Click
        Common.Feeds.ShowFeed(_feed, _listViewItem, True)
    End Sub

    Private Sub Summary_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles MyBase.FormClosed
        Common.Forms.Summary = Nothing
    End Sub
#End Region

End Class
End Namespace
