' Keeps the main form's image-item editing controls, project menu, startup timers and backdrop
' panel switcher in step with the active document and the settings. Each numeric box writes its
' value to Images.ActiveItem and then copies it onto the matching trackbar while the shared
' userFired flag is cleared. Each trackbar only pushes its value into its numeric box. So a drag
' flows from trackbar to numeric box to item to trackbar, and stops there. Saving falls back from
' Save to Save As, and both timers switch themselves off on their first tick, so their checks run
' once.
Imports VellaZa.Suite.Core
Imports VellaZa.Suite.Core.ExtensionMethodsStringEmpty
Imports VellaZa.Suite.Metro.Forms.Controls
Imports VellaZa.Suite.Metro.Forms.Controls.WindowButtons
Imports Glassix.Common
Imports Glassix.Forms.Preview
Imports Glassix.Plugin
Imports Glassix.Project
Imports Glassix.Types
Imports Glassix.Startup
Namespace Forms
Partial Public Class Main
    Inherits VellaZa.Suite.Metro.Forms.MetroForm

#Region " Background Section "

#Region " Images "

#Region " Items "

#Region " Layers/Elements "

#Region " NumericUpDown "

    ''' <summary>
    ''' A trackbar drag also ends up here, through the trackbar's handler. userFired is cleared
    ''' around the trackbar write so that setting the trackbar does not bounce back into this
    ''' handler. It is then restored so that later user edits are processed again.
    ''' </summary>
    Private Sub numImages_Items_PositionY_ValueChanged(sender As Object, e As EventArgs) Handles numImages_Items_PositionY.ValueChanged
        If userFired Then
            Images.ActiveItem.Y = CInt(numImages_Items_PositionY.Value)
            userFired = False
            trkImages_Items_PositionY.Value = Images.ActiveItem.Y
            userFired = True
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the Y position: the item holds the width, and the trackbar only shows it.
    ''' </summary>
    Private Sub numImages_Items_Width_ValueChanged(sender As Object, e As EventArgs) Handles numImages_Items_Width.ValueChanged
        If userFired Then
            Images.ActiveItem.Width = CInt(numImages_Items_Width.Value)
            userFired = False
            trkImages_Items_Width.Value = Images.ActiveItem.Width
            userFired = True
        End If
    End Sub

    Private Sub numImages_Items_Height_ValueChanged(sender As Object, e As EventArgs) Handles numImages_Items_Height.ValueChanged
        If userFired Then
            Images.ActiveItem.Height = CInt(numImages_Items_Height.Value)
            userFired = False
            trkImages_Items_Height.Value = Images.ActiveItem.Height
            userFired = True
        End If
    End Sub

    ''' <summary>
    ''' Rotation is stored as a Single, but the trackbar takes an Integer. CInt rounds to even at
    ''' .5, so 12.5 shows as 12 and 13.5 as 14 on the trackbar, while the item keeps the exact
    ''' value.
    ''' </summary>
    Private Sub numImages_Items_Rotation_ValueChanged(sender As Object, e As EventArgs) Handles numImages_Items_Rotation.ValueChanged
        If userFired Then
            Images.ActiveItem.Rotation = CSng(numImages_Items_Rotation.Value)
            userFired = False
            trkImages_Items_Rotation.Value = CInt(Images.ActiveItem.Rotation)
            userFired = True
        End If
    End Sub

    ''' <summary>
    ''' Opacity follows the same write-then-mirror pattern, with userFired guarding the trackbar
    ''' update.
    ''' </summary>
    Private Sub numImages_Items_Opacity_ValueChanged(sender As Object, e As EventArgs) Handles numImages_Items_Opacity.ValueChanged
        If userFired Then
            Images.ActiveItem.Opacity = CInt(numImages_Items_Opacity.Value)
            userFired = False
            trkImages_Items_Opacity.Value = Images.ActiveItem.Opacity
            userFired = True
        End If
    End Sub

#End Region

#Region " TrackBar "

    ''' <summary>
    ''' This only forwards the value to the numeric box, whose handler then updates the item, so a
    ''' trackbar change never writes to the item directly. While userFired is False, as during a
    ''' numeric handler's mirror step, nothing is forwarded.
    ''' </summary>
    Private Sub trkImages_Items_PositionX_ValueChanged(sender As Object, e As EventArgs) Handles trkImages_Items_PositionX.ValueChanged
        If userFired Then
            numImages_Items_PositionX.Value = trkImages_Items_PositionX.Value
        End If
    End Sub

    Private Sub trkImages_Items_PositionY_ValueChanged(sender As Object, e As EventArgs) Handles trkImages_Items_PositionY.ValueChanged
        If userFired Then
            numImages_Items_PositionY.Value = trkImages_Items_PositionY.Value
        End If
    End Sub

    Private Sub trkImages_Items_Width_ValueChanged(sender As Object, e As EventArgs) Handles trkImages_Items_Width.ValueChanged
        If userFired Then
            numImages_Items_Width.Value = trkImages_Items_Width.Value
        End If
    End Sub

    Private Sub trkImages_Items_Height_ValueChanged(sender As Object, e As EventArgs) Handles trkImages_Items_Height.ValueChanged
        If userFired Then
            numImages_Items_Height.Value = trkImages_Items_Height.Value
        End If
    End Sub

    Private Sub trkImages_Items_Rotation_ValueChanged(sender As Object, e As EventArgs) Handles trkImages_Items_Rotation.ValueChanged
        If userFired Then
            numImages_Items_Rotation.Value = trkImages_Items_Rotation.Value
        End If
    End Sub

    Private Sub trkImages_Items_Opacity_ValueChanged(sender As Object, e As EventArgs) Handles trkImages_Items_Opacity.ValueChanged
        If userFired Then
            numImages_Items_Opacity.Value = trkImages_Items_Opacity.Value
        End If
    End Sub

#End Region

#End Region

#End Region

#End Region

#End Region

#Region " Menu "

    ''' <summary>
    ''' A Nothing result from Document.Load is treated as a failed or invalid project. The active
    ''' document is replaced only on success, so a bad file leaves the current project in place.
    ''' </summary>
    Friend Sub ctxMenu_LoadProject_Click(sender As Object, e As EventArgs) Handles ctxMenu_LoadProject.Click
        dlgOpen.Title = "Load Glassix Project..."
        dlgOpen.Filter = "Glassix Projects (*.gdp)|*.gdp|All Files (*.*)|*.*"
        If dlgOpen.ShowDialog(Me) = DialogResult.OK Then
            Dim gdp = Types.Document.Load(dlgOpen.FileName)
            If gdp Is Nothing Then
                App.Message("There was an error loading the specified project. Is it a valid Glassix project?", Nothing, MessageBoxButtons.OK, MessageBoxIcon.Error, "\t\")
            Else
                Project.Document.Active = gdp
            End If
        End If
    End Sub

    ''' <summary>
    ''' A project with no stored file name is sent through the Save As handler, which asks for a
    ''' name.
    ''' </summary>
    Friend Sub ctxMenu_SaveProject_Click(sender As Object, e As EventArgs) Handles ctxMenu_SaveProject.Click
        If Project.Document.Active.Metadata.FileName.IsNotEmpty Then
            Project.Document.Active.Save()
        Else
            ctxMenu_SaveProjectAs.PerformClick()
        End If
    End Sub

    Friend Sub ctxMenu_SaveProjectAs_Click(sender As Object, e As EventArgs) Handles ctxMenu_SaveProjectAs.Click
        dlgSave.Title = "Save Glassix Project..."
        dlgSave.Filter = "Glassix Projects (*.gdp)|*.gdp"
        If dlgSave.ShowDialog(Me) = DialogResult.OK Then
            ' Save(fileName) reports failure through its Boolean result. A cancelled dialog shows
            ' no message and saves nothing.
            If Project.Document.Active.Save(dlgSave.FileName) = False Then App.Message("There was an error saving the project.", Nothing, MessageBoxButtons.OK, MessageBoxIcon.Error, "\t\")
        End If
    End Sub

#End Region

#Region " Timers "

    Private Sub tmrCheckForUpdate_Tick(sender As Object, e As EventArgs) Handles tmrCheckForUpdate.Tick
        ' The timer is disabled before anything else, so this body runs on the first tick only.
        tmrCheckForUpdate.Enabled = False

        ' Check for update
        If App.Statistics.LaunchCount = 0 AndAlso Messages.Startup.FirstTimeLaunchedContinueUpdateChecking() = False Then
            ' This branch runs only on the first launch when the user declines further checks, and
            ' it turns checking off. Because AndAlso short-circuits, the question is skipped
            ' whenever LaunchCount is not 0. Agreeing falls through to the date test below.
            AppSettings.Startup.CheckForUpdate = False
        Else
            Dim tLastCheck As TimeSpan
            If AppSettings.Advanced.LastCheckedForUpdate Is Nothing Then
                ' With no recorded check, the gap is set one day past the frequency, so the test
                ' below always passes; a frequency of 7 gives an 8-day gap.
                tLastCheck = New TimeSpan(AppSettings.Advanced.CheckForUpdateFrequency + 1, 0, 0, 0)
            Else
                tLastCheck = Date.Now - AppSettings.Advanced.LastCheckedForUpdate.Value
            End If
            ' With a frequency of 7, a last check 3 days ago gives 3 < 7, so there is no check,
            ' while 8 days ago triggers one. The timestamp is stored before CheckForUpdate is
            ' called.
            If tLastCheck.TotalDays >= AppSettings.Advanced.CheckForUpdateFrequency Then
                AppSettings.Advanced.LastCheckedForUpdate = Date.Now
                Common.Update.CheckForUpdate(True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' This is a one-shot check: if Handler reports the registered version as invalid, the main
    ''' form is closed.
    ''' </summary>
    Private Sub tmrRegisteredPluginVersionCheck_Tick(sender As Object, e As EventArgs) Handles tmrRegisteredPluginVersionCheck.Tick
        tmrRegisteredPluginVersionCheck.Enabled = False
        If Handler.IsRegisteredVersionValid() = False Then
            Me.Close()
        End If
    End Sub

#End Region

#Region " Background Backdrop Panel Control "

    ''' <summary>
    ''' Switches the backdrop section between its Simple, Advanced and Controls panels and records
    ''' the choice. The form field activeLinkLabel is set here and decides which menu link gets
    ''' highlighted.
    ''' </summary>
    Public Property BackgroundBackdrop_ActivePanel As SettingsClasses.Session.BackgroundBackdropPanels
        Get
            Return _activePanel
        End Get
        Set(value As SettingsClasses.Session.BackgroundBackdropPanels)
            Dim panel As MetroPanel = Nothing
            Select Case value
                Case SettingsClasses.Session.BackgroundBackdropPanels.Simple
                    activeLinkLabel = lnkBackground_Backdrop_Menu_Simple
                    panel = panelBackground_Backdrop_Simple
                Case SettingsClasses.Session.BackgroundBackdropPanels.Advanced
                    activeLinkLabel = lnkBackground_Backdrop_Menu_Advanced
                    panel = panelBackground_Backdrop_Advanced
                Case SettingsClasses.Session.BackgroundBackdropPanels.Controls
                    activeLinkLabel = lnkBackground_Backdrop_Menu_Controls
                    panel = panelBackground_Backdrop_Presets
            End Select
            ' Every LinkLabel in the menu panel is restyled. The active one gets the theme accent
            ' text on a white background, and the rest get white text on a transparent background.
            For Each ctrl As Control In panelBackground_Backdrop_Menu.Controls
                If TypeOf ctrl Is LinkLabel Then
                    Dim lnk As LinkLabel = CType(ctrl, LinkLabel)
                    With lnk
                        .ActiveLinkColor = If(lnk Is activeLinkLabel, VellaZa.Suite.Metro.MetroBackend.ActiveTheme.Colors.Accent, Color.White)
                        .LinkColor = If(lnk Is activeLinkLabel, VellaZa.Suite.Metro.MetroBackend.ActiveTheme.Colors.Accent, Color.White)
                        .BackColor = If(lnk Is activeLinkLabel, Color.White, Color.Transparent)
                    End With
                End If
            Next
            ' The chosen panel is raised first and the menu panel after it, so the menu stays on
            ' top of whichever panel is showing.
            panel.BringToFront()
            panelBackground_Backdrop_Menu.BringToFront()
            ' The choice is written to the session settings before the backing field is updated.
            AppSettings.Session.LastSelected_BackgroundBackdrop_Panel = value
            _activePanel = value
        End Set
    End Property

#End Region

End Class
End Namespace
