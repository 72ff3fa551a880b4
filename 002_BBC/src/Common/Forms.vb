' Holds the shared references to the main, summary and browser forms, along with window-level
' actions on them. Main only reads _main, which nothing in this class assigns, so members that use
' Main need it set first. Summary and Browser are reused while they are not Nothing, so callers
' here work with at most one form of each kind.
Imports System.Runtime.InteropServices
Imports VellaZa.Suite.Core

Namespace Common
Class Forms

    Friend Shared _main As BBC.Forms.Main
    Const SRCCOPY As Integer = 13369376

#Region "Properties"
    Friend Shared ReadOnly Property Main As BBC.Forms.Main
        Get
            Return _main
        End Get
    End Property
#End Region

#Region "Variables"
    Friend Shared Summary As BBC.Forms.Summary
    Friend Shared Browser As BBC.Forms.Browser
#End Region

#Region "Win32 API"

    <DllImport("user32.dll")> Public Shared Function GetDesktopWindow() As IntPtr
    End Function

    <DllImport("gdi32.dll", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)>
    Private Shared Function BitBlt(
       ByVal hdcDest As IntPtr, ByVal nXDest As Int32, ByVal nYDest As Int32,
       ByVal nWidth As Int32, ByVal nHeight As Int32, ByVal hdcSrc As IntPtr,
       ByVal nXSrc As Int32, ByVal nYSrc As Int32, ByVal dwRop As Int32) As Long
    End Function

#End Region

#Region "Methods: Form"

    ''' <summary>
    ''' An open summary form is reused and given the new article, even when SkipSummary is on.
    ''' Otherwise a new summary form is opened, owned by Main, unless SkipSummary is set; in that
    ''' case the article goes straight to Feeds.ShowFeed with skipSummary True.
    ''' </summary>
    Friend Shared Sub ShowSummary(ByVal feed As ServiceModel.Syndication.SyndicationItem, ByVal listViewItem As ListViewItem)
        If (feed.Links.Count = 0) Then
            MessageBox.Show("The selected item doesn't appear to point to an actual news article on the BBC website.", "Read News Item", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If Not Summary Is Nothing Then
            Summary.UpdateFeed(feed, listViewItem)
        ElseIf Not Startup.AppSettings.Gui.SkipSummary Then
            Summary = New BBC.Forms.Summary(feed, listViewItem)
            Summary.Show(Main)
        Else
            Feeds.ShowFeed(feed, listViewItem, True)
        End If
    End Sub

    Friend Shared Sub ShowSettings()
        ' Any open summary form is closed before the modal settings dialog opens, and Using
        ' disposes the dialog once it returns.
        If Not Summary Is Nothing Then Summary.Close()
        Using settings As New BBC.Forms.Settings()
            settings.ShowDialog(Main)
        End Using
    End Sub

    ''' <summary>
    ''' Every surface is painted in the same colour as TransparencyKey, which makes them
    ''' see-through. With enable False the key is cleared and the surfaces take their colours
    ''' and the list watermark from the settings again.
    ''' </summary>
    Friend Shared Sub MakeWindowTransparent(ByVal enable As Boolean)
        If Not enable Then
            Main.TransparencyKey = Color.Empty
            Main.lvwItems.BackColor = Startup.AppSettings.Colours.ListBackColour
            ' The watermark is shown only when the list's background equals the system window
            ' colour; a custom colour gets no image.
            Main.lvwItems.BackgroundImage = If(Startup.AppSettings.Colours.ListBackColour <> SystemColors.Window, Nothing, My.Resources.ListviewWatermark)
            Main.graBkg.BorderColor = SystemColors.ControlDark
            Main.labSizerBottom.BackColor = Color.Empty
            Settings.SetWindowHeader()
            Exit Sub
        End If
        ' Every surface below takes SystemColors.Control, the key colour, so all of them become
        ' see-through. Both gradient ends must match the key as well, or the gradient would still
        ' be visible.
        Main.TransparencyKey = SystemColors.Control
        Main.lvwItems.BackColor = SystemColors.Control
        Main.lvwItems.BackgroundImage = Nothing
        Main.graBkg.BorderColor = SystemColors.Control
        Main.graBkg.StartColor = SystemColors.Control
        Main.graBkg.EndColor = SystemColors.Control
        Main.labSizerBottom.BackColor = SystemColors.Control
    End Sub

    Friend Shared Sub ToggleWindowHeader()
        If Main.panelTop.Visible Then
            ' Anchoring only to the top while moving and resizing keeps the list's height fixed.
            ' The list moves up 60, from 66 to 6, the form shrinks by 60, and the gap below the
            ' list ends as it started. The full anchors are restored afterwards.
            Main.lvwItems.Anchor = AnchorStyles.Top

            Main.lvwItems.Top = 6
            Main.Height -= 60
            Main.lvwItems.BorderStyle = BorderStyle.None
            Main.lvwItems.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right

            ' With the header hidden, the background gradient takes the list's colour so the frame
            ' blends with it.
            Main.graBkg.StartColor = Main.lvwItems.BackColor
            Main.graBkg.EndColor = Main.lvwItems.BackColor


            ' Menu captions name the action the next toggle will take.
            Main.ctxFeedItems_ShowWindowHeader.Text = "Show Window Header"
            Main.ctxForm_HideWindowHeader.Text = "Show Window Header"
        Else
            Main.lvwItems.Anchor = AnchorStyles.Top

            Main.lvwItems.Top = 66
            Main.Height += 60
            Main.lvwItems.BorderStyle = BorderStyle.FixedSingle
            Main.lvwItems.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right

            Main.graBkg.StartColor = Startup.AppSettings.Colours.WindowLeftGradient
            Main.graBkg.EndColor = Startup.AppSettings.Colours.WindowRightGradient

            Main.ctxFeedItems_ShowWindowHeader.Text = "Hide Window Header"
            Main.ctxForm_HideWindowHeader.Text = "Hide Window Header"
        End If

        ' Visibility flips only after the layout changes above, which depend on the old state. The
        ' setting stores the new hidden state.
        Main.panelTop.Visible = Not Main.panelTop.Visible
        Startup.AppSettings.Gui.HideWindowHeader = Not Main.panelTop.Visible
        ' The hint about restoring the header is shown only the first time the header is hidden.
        If Not Main.panelTop.Visible AndAlso Not Startup.AppSettings.Notifications.ShownFirstTimeHeaderHidden Then
            Startup.AppSettings.Notifications.ShownFirstTimeHeaderHidden = True
            MessageBox.Show("To show the header again in the future, right-click anywhere in the Desktop BBC News window and select Show Window Header." & vbNewLine & vbNewLine & "Incidentally, right-clicking any of the borders will always show the main application menu as opposed to the article menu.",
                                "Window Header", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        Main.lvwItems.Refresh()
        Main.Refresh()
    End Sub

#End Region

End Class
End Namespace
