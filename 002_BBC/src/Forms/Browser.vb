#Region " Namespaces "
Imports System.ServiceModel.Syndication
#End Region

Namespace Forms
''' <summary>
''' The built-in viewer. Common.Feeds.ShowFeedItemInBrowser creates one and reuses it while it is
''' open.
''' </summary>
Partial Class Browser
#Region " Form Methods "
    ''' <summary>
    ''' Shows the article's title and opens its first link.
    ''' </summary>
    Friend Sub ViewFeedItem(ByVal item As SyndicationItem)
        Me.Text = item.Title.Text
        webViewer.Navigate(item.Links(0).Uri)
    End Sub

    Private Sub Browser_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles MyBase.FormClosed
        Common.Forms.Browser = Nothing
    End Sub
#End Region

End Class
End Namespace
