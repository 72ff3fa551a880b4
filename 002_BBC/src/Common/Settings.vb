' Pushes the stored settings in Startup.AppSettings onto the main form's window mode, menus,
' refresh timer, list and header. Apply is the entry point: it sets the window position mode, the
' taskbar and opacity state, the column width, the timer and the colours. It then calls
' LoadWindowHeader without preview, which also recolours the feed combo from the header image.
' SetWindowPosition updates the form and also writes the chosen mode back to the settings, so
' calling it on its own keeps the two in step. SetWindowHeader makes the header's visibility match
' the setting and picks the background gradient colours to suit.
Imports System.Drawing
Imports System.Xml.Serialization
Imports BBC.Forms
Imports VellaZa.Suite.Core
Imports VellaZa.Suite.Core.ExtensionMethods
Imports VellaZa.Suite.Core.ExtensionMethodsStringEmpty
Imports VellaZa.Suite.Controls
Imports VellaZa.Suite.Controls.ExtensionMethods.FormExtensions
Imports VellaZa.Suite.FileSystem

Namespace Common
    <XmlType("Common.Settings")> _
    Public Class Settings
#Region " Properties "
        ''' <summary>
        ''' Shared, so the whole process sees one instance; it stays Nothing until
        ''' InitialiseBrowsers runs.
        ''' </summary>
        Friend Shared Property Browsers As Browsers
#End Region

#Region " Methods "
        ''' <summary>
        ''' Initialises the Browsers object.
        ''' </summary>
        Friend Shared Sub InitialiseBrowsers()
            ' Each call replaces any earlier instance rather than reusing it.
            Browsers = New Browsers
        End Sub

        ''' <summary>
        ''' Applies the settings.
        ''' </summary>
        Friend Shared Sub Apply()
            SetWindowPosition(Startup.AppSettings.Gui.WindowPosition)

            If Forms.Main.ShowInTaskbar <> Startup.AppSettings.Gui.ShowInTaskBar Then
                Forms.Main.ShowInTaskbar = Startup.AppSettings.Gui.ShowInTaskBar
            End If

            ' Opacity is only forced back to fully opaque here; when opacity is enabled, the
            ' current value is left as it is.
            If Not Startup.AppSettings.Gui.EnableOpacity AndAlso Forms.Main.Opacity <> 1.0 Then
                Forms.Main.Opacity = 1.0
            End If

            Forms.Main.colItem.Width = Startup.AppSettings.Gui.ColumnWidth
            Forms.Main.ctxForm_WindowPosition_PreventDragging.Checked = Startup.AppSettings.Gui.PreventDragging
            ' The caption names the viewer that is not the default: UseBuiltInViewer = True gives
            ' "View Using External Viewer...".
            Forms.Main.ctxFeedItems_ViewUsingAlternateMethod.Text = String.Format("View Using {0} Viewer...", If(Startup.AppSettings.Gui.UseBuiltInViewer, "External", "Internal"))
            Forms.Main.tmrRefreshFeed.Enabled = Startup.AppSettings.Feeds.AutomaticallyRefresh
            ' RefreshRate is in minutes and the timer wants milliseconds, so a rate of 15 gives 15
            ' * 60 * 1000 = 900000.
            Forms.Main.tmrRefreshFeed.Interval = Startup.AppSettings.Feeds.RefreshRate * 60 * 1000
            Forms.Main.labBBCLogo.Visible = Not Startup.AppSettings.Gui.DisableBBCSiteLink

            ' The watermark is kept only while the list uses the system Window colour. Color
            ' equality also compares known-colour identity, so a custom colour with the same ARGB
            ' still counts as different and drops the image.
            If Startup.AppSettings.Colours.ListBackColour <> System.Drawing.SystemColors.Window Then
                Forms.Main.lvwItems.BackgroundImage = Nothing
            Else
                Forms.Main.lvwItems.BackgroundImage = My.Resources.ListviewWatermark
            End If

            Forms.Main.graBkg.GradientDirection = Startup.AppSettings.Colours.WindowGradientDirection
            Forms.Main.lvwItems.BackColor = Startup.AppSettings.Colours.ListBackColour
            Forms.Main.lvwItems.ForeColor = Startup.AppSettings.Colours.ListUnreadArticleColour
            ' Runs last and without preview, so the feed combo is recoloured from whatever header
            ' image is current.
            LoadWindowHeader(False)
        End Sub

        Friend Shared Sub SetWindowPosition(ByVal position As Types.SettingsClasses.GuiSettings.WindowPositions)
            ' All three menu items are cleared first so that exactly one ends up checked for a
            ' known mode.
            Forms.Main.ctxForm_WindowPosition_AlwaysOnTop.Checked = False
            Forms.Main.ctxForm_WindowPosition_FreeFloating.Checked = False
            Forms.Main.ctxForm_WindowPosition_PinToDesktop.Checked = False
            ' The mode is stored before the Select, so a value matching no Case is still saved but
            ' leaves every item unchecked.
            Startup.AppSettings.Gui.WindowPosition = position

            Select Case position
                Case Types.SettingsClasses.GuiSettings.WindowPositions.AlwaysOnTop
                    Forms.Main.ctxForm_WindowPosition_AlwaysOnTop.Checked = True
                    Forms.Main.UnpinFromDesktop()
                    Forms.Main.BringToFront()
                    ' TopMost is set only after unpinning, so a pinned window is released from the
                    ' desktop before it is raised above others.
                    Forms.Main.TopMost = True
                Case Types.SettingsClasses.GuiSettings.WindowPositions.FreeFloating
                    Forms.Main.UnpinFromDesktop()
                    Forms.Main.TopMost = False
                    Forms.Main.BringToFront()
                    Forms.Main.ctxForm_WindowPosition_FreeFloating.Checked = True
                Case Types.SettingsClasses.GuiSettings.WindowPositions.PinToDesktop
                    Forms.Main.ctxForm_WindowPosition_PinToDesktop.Checked = True
                    Forms.Main.TopMost = False
                    Forms.Main.PinToDesktop()
                    If Forms.Main.ShowInTaskbar Then
                        Forms.Main.ShowInTaskbar = True
                    End If
            End Select
        End Sub

        Friend Shared Sub SetWindowHeader()
            ' Toggles only on a mismatch: HideWindowHeader = True with the panel visible gives
            ' True <> False, so the header is hidden.
            If Startup.AppSettings.Gui.HideWindowHeader <> Not Forms.Main.panelTop.Visible Then
                Forms.ToggleWindowHeader()
            End If

            If Forms.Main.panelTop.Visible Then
                Forms.Main.graBkg.StartColor = Startup.AppSettings.Colours.WindowLeftGradient
                Forms.Main.graBkg.EndColor = Startup.AppSettings.Colours.WindowRightGradient
            Else
                Forms.Main.graBkg.StartColor = Startup.AppSettings.Colours.ListBackColour
                Forms.Main.graBkg.EndColor = Startup.AppSettings.Colours.ListBackColour
            End If
        End Sub

        ''' <summary>
        ''' A preview loads the image but skips recolouring the feed combo. If the path is empty or
        ''' missing, the previous header image stays; otherwise it is disposed, and a file that fails
        ''' to load leaves no header image.
        ''' </summary>
        Friend Shared Sub LoadWindowHeader(ByVal preview As Boolean)
            If Startup.AppSettings.Colours.WindowHeader.IsNotEmpty AndAlso Startup.AppSettings.Colours.WindowHeader.ExistsOnDisk Then
                Try
                    Dim previous As Image = Forms.Main.panelTop.BackgroundImage
                    Forms.Main.panelTop.BackgroundImage = Utility.Drawing.LoadImage(Startup.AppSettings.Colours.WindowHeader)
                    ' The old image is disposed only after the new one is assigned, so the panel
                    ' never holds a disposed image.
                    If previous IsNot Nothing Then previous.Dispose()
                Catch ex As Exception
                End Try
            End If

            If Not preview AndAlso Forms.Main.panelTop.BackgroundImage IsNot Nothing Then
                ' Starts from the combo's current colours, so any failure below leaves them
                ' unchanged.
                Dim comboBackgroundColour As Color = Forms.Main.cboFeeds.BackColor
                Dim comboForegroundColour As Color = Forms.Main.cboFeeds.ForeColor

                Try
                    If Forms.Main.panelTop.BackgroundImage.Width >= 51 AndAlso _
                       Forms.Main.panelTop.BackgroundImage.Height >= 50 Then
                        ' Pixel (50,50) gives the combo background and pixel (51,50) its text
                        ' colour. A header that is not a Bitmap fails the DirectCast, and the
                        ' Catch keeps both current colours.
                        comboBackgroundColour = DirectCast(Forms.Main.panelTop.BackgroundImage, Bitmap).GetPixel(50, 50)
                        comboForegroundColour = DirectCast(Forms.Main.panelTop.BackgroundImage, Bitmap).GetPixel(51, 50)
                    End If
                Catch ex As Exception
                End Try

                Forms.Main.cboFeeds.BackColor = If(comboBackgroundColour.IsNotEmpty, comboBackgroundColour, System.Drawing.SystemColors.Window)
                Forms.Main.cboFeeds.ForeColor = If(comboForegroundColour.IsNotEmpty, comboForegroundColour, System.Drawing.SystemColors.WindowText)
            End If
        End Sub
#End Region
    End Class
End Namespace
