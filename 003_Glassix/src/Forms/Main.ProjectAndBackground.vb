' Handles the main window's controls for project settings, the layer list, the backdrop gradient
' editors, the scanline list and the highlight styles, and writes each change into the active
' document or into a layer's settings. A shared userFired flag separates user edits from changes
' the code makes itself. Many write handlers check the flag, and code that sets controls directly
' clears it first and restores it afterwards. Layers are found through the Layers helpers, and
' their Settings are cast to the concrete settings class before being changed. Picture tiles pass
' their clicks on to matching radio buttons, so one CheckedChanged handler does the work. In the
' advanced gradient editor, the list view rows and the AdvancedGradients collection are kept in
' step, and the editing controls are disabled for the first and last rows.
Imports System.Drawing.Drawing2D
Imports VellaZa.Suite.Controls
Imports VellaZa.Suite.Controls.ComboBoxEx
Imports VellaZa.Suite.Controls.ExtensionMethods
Imports VellaZa.Suite.Controls.Forms.Controls.PopupContainers
Imports VellaZa.Suite.Core.Utility
Imports VellaZa.Suite.FileSystem
Imports VellaZa.Suite.Metro.Forms.Controls.WindowButtons
Imports Glassix.Startup
Imports Glassix.Common
Imports Glassix.Project
Imports Glassix.Types.Layers
Imports Glassix.Types.Layers.BackgroundBackdropLayer
Imports Glassix.Types.Layers.BackgroundBackdropLayer.BackgroundBackdropLayerSettings
Imports Glassix.Types.LayerSettings
Imports Glassix.Types.SettingsClasses
Imports Glassix.Types.SettingsClasses.Session
Imports Button = VellaZa.Suite.Metro.Forms.Controls.WindowButtons.Button
Imports Color = System.Drawing.Color
Imports ListView = VellaZa.Suite.Controls.ListView

Namespace Forms
Partial Public Class Main
    Inherits VellaZa.Suite.Metro.Forms.MetroForm

#Region "Title Buttons"

    ''' <summary>
    ''' Opens the window's context menu next to the menu title button instead of as a normal
    ''' dropdown.
    ''' </summary>
    Private Sub menuWindowButton_Clicked(sender As Object, e As Button.ClickedEventArgs) Handles menuWindowButton.Clicked
        ' The point comes from the button's bottom-left corner, so the menu opens under the button
        ' rather than at the mouse cursor.
        ctxMenu.Show(menuWindowButton.GetButtonPoint(ButtonLocations.BottomLeft, 0, 1, 0, 0))
    End Sub

#End Region


#Region "Sections"

    ''' <summary>
    ''' Keeps the visible section in step with the section list. Each item's Tag holds its
    ''' SectionFlags value.
    ''' </summary>
    Private Sub lvwSections_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvwSections.SelectedIndexChanged
        ' When the selection is cleared, which also happens briefly while it moves from one item
        ' to another, ActiveSection is left unchanged, so the current section stays shown.
        If Not lvwSections.SelectedItems.Count = 0 Then
            Dim sectionFlag = DirectCast(lvwSections.SelectedItems(0).Tag, SectionFlags)
            ActiveSection = sectionFlag
        End If
    End Sub

#End Region


#Region "Menu"

#Region "Information"
#Region "About"

    ''' <summary>
    ''' Starts an update check on request; the False argument is passed through unchanged to
    ''' Common.Update.
    ''' </summary>
    Private Sub labInformation_About_CheckForUpdate_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) _
        Handles labInformation_About_CheckForUpdate.LinkClicked
        Common.Update.CheckForUpdate(False)
    End Sub

    ''' <summary>
    ''' The address is looked up by key from App.Locations.Web, so this handler does not hold the
    ''' address itself.
    ''' </summary>
    Private Sub lnkInformation_About_Documentation_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) _
        Handles lnkInformation_About_Documentation.LinkClicked
        Shell.LaunchBrowser(App.Locations.Web.Custom("Documentation"))
    End Sub

    Private Sub lnkInformation_About_Website_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) _
        Handles lnkInformation_About_Website.LinkClicked
        Shell.LaunchBrowser(App.Locations.Web.Custom("Website"))
    End Sub

    Private Sub lnkInformation_About_Forum_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) _
        Handles lnkInformation_About_Forum.LinkClicked
        Shell.LaunchBrowser(App.Locations.Web.Custom("Forum"))
    End Sub

    ''' <summary>
    ''' Hands a mailto address with a preset subject to the shell, which opens the system's default
    ''' mail handler.
    ''' </summary>
    Private Sub lnkInformation_About_Email_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) _
        Handles lnkInformation_About_Email.LinkClicked
        Shell.Launch("mailto:support@mail.example?Subject=Glassix")
    End Sub

    ''' <summary>
    ''' Opens a fixed web address that is written into the code, not looked up by key.
    ''' </summary>
    Private Sub lnkInformation_About_VellaZa_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) _
        Handles lnkInformation_About_VellaZa.LinkClicked
        Shell.LaunchBrowser("http://www.suite.example/")
    End Sub

    ''' <summary>
    ''' Like the handler above, this opens a fixed address written into the code.
    ''' </summary>
    Private Sub lnkInformation_About_Software_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) _
        Handles lnkInformation_About_Software.LinkClicked
        Shell.LaunchBrowser("http://software.developer.example/")
    End Sub

#End Region

#Region "License"

    ''' <summary>
    ''' LaunchBrowser reports success as a Boolean. The purchase address is shown in a message only
    ''' when the launch fails, so the user can type it in by hand.
    ''' </summary>
    Private Sub lnkInformation_License_Purchase_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) _
        Handles lnkInformation_License_Purchase.LinkClicked
        If Not Shell.LaunchBrowser(App.Locations.Web.Custom("Purchase")) Then _
            App.Message(
                $"There was an unknown error launching the system's web-browser. Please manually open a browser and enter the following address within it to view more information on Glassix.||    {App.Locations.Web.Custom("Purchase")}",
                Nothing, MessageBoxButtons.OK, MessageBoxIcon.Information, "\t\")
    End Sub

#End Region
#End Region

#Region "Project"
#Region "Settings"

    ''' <summary>
    ''' Both the width and height controls share this handler, so each change sends the full size
    ''' pair to SetDimensions.
    ''' </summary>
    Private Sub numProject_Settings_Dimensions_ValueChanged(sender As Object, e As EventArgs) _
        Handles numProject_Settings_Width.ValueChanged, numProject_Settings_Height.ValueChanged
        ' NumericUpDown values are Decimal, and Convert.ToInt32 rounds halves to even, so 100.5
        ' becomes 100 and 101.5 becomes 102. The userFired guard stops a project load from writing
        ' its own size back.
        If userFired _
            Then Document.Active.SetDimensions(Convert.ToInt32(numProject_Settings_Width.Value),
                                               Convert.ToInt32(numProject_Settings_Height.Value))
    End Sub

    ''' <summary>
    ''' Shows the size-presets menu directly under the button.
    ''' </summary>
    Private Sub cmdProject_Settings_Presets_Click(sender As Object, e As EventArgs) _
        Handles cmdProject_Settings_Presets.Click
        ' The offset is relative to the button: x 0 lines up the left edges, and y Height + 1 puts
        ' the menu one pixel below the bottom edge. With a 23-pixel button the menu opens at y 24.
        ctxProject_Settings_Presets.Show(cmdProject_Settings_Presets, 0, cmdProject_Settings_Presets.Height + 1)
    End Sub

    ''' <summary>
    ''' The information text boxes write to Document.Active.Information on every keystroke. The
    ''' userFired guard stops text filled in by code from being written back.
    ''' </summary>
    Private Sub txtProject_Settings_Information_Name_TextChanged(sender As Object, e As EventArgs) _
        Handles txtProject_Settings_Information_Name.TextChanged
        If userFired Then Document.Active.Information.Name = txtProject_Settings_Information_Name.Text
    End Sub

    Private Sub txtProject_Settings_Information_Website_TextChanged(sender As Object, e As EventArgs) _
        Handles txtProject_Settings_Information_Website.TextChanged
        If userFired Then Document.Active.Information.Website = txtProject_Settings_Information_Website.Text
    End Sub

    Private Sub txtProject_Settings_Information_Author_TextChanged(sender As Object, e As EventArgs) _
        Handles txtProject_Settings_Information_Author.TextChanged
        If userFired Then Document.Active.Information.Author = txtProject_Settings_Information_Author.Text
    End Sub

    Private Sub txtProject_Settings_Information_Email_TextChanged(sender As Object, e As EventArgs) _
        Handles txtProject_Settings_Information_Email.TextChanged
        If userFired Then Document.Active.Information.Email = txtProject_Settings_Information_Email.Text
    End Sub

    Private Sub txtProject_Settings_Information_Description_TextChanged(sender As Object, e As EventArgs) _
        Handles txtProject_Settings_Information_Description.TextChanged
        If userFired Then Document.Active.Information.Description = txtProject_Settings_Information_Description.Text
    End Sub

#End Region
#Region "Layers"
#Region "List"

    ''' <summary>
    ''' Makes the selected row's layer, stored in the item's Tag, the active layer, or clears it
    ''' when nothing is selected. It then refreshes the move arrows.
    ''' </summary>
    Private Sub lvwProject_Layers_List_SelectedIndexChanged(sender As Object, e As EventArgs) _
        Handles lvwProject_Layers_List.SelectedIndexChanged
        Layers.Active = If(lvwProject_Layers_List.SelectedItems.Count > 0,
                           DirectCast(lvwProject_Layers_List.SelectedItems(0).Tag, BaseLayer),
                           Nothing)
        ' The arrow buttons are refreshed first, so the edition check below gets the last say on
        ' their Enabled state.
        lvwProject_Layers_List.MoveItemArrowsUpdate(cmdProject_Layers_List_MoveUp, cmdProject_Layers_List_MoveDown, Nothing, Nothing)

        ' When Features.Edition is 0 and the background backdrop layer is selected, moving it,
        ' changing its opacity and toggling blur are all disabled.
        If lvwProject_Layers_List.SelectedItems.Count > 0 AndAlso TypeOf lvwProject_Layers_List.SelectedItems(0).Tag Is BackgroundBackdropLayer AndAlso
           Features.Edition = 0 Then
            cmdProject_Layers_List_MoveUp.Enabled = False
            cmdProject_Layers_List_MoveDown.Enabled = False
            trkProject_Layers_Opacity.Enabled = False
            chkProject_Layers_FiltersAndEffects_Blur.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Maps a row's check box to its layer's IsVisible setting.
    ''' </summary>
    Private Sub lvwProject_Layers_List_ItemChecked(sender As Object, e As ItemCheckedEventArgs) _
        Handles lvwProject_Layers_List.ItemChecked
        If userFired Then
            If e.Item IsNot Nothing Then
                ' When Features.Edition is 0, the background backdrop layer cannot be hidden. The
                ' row is checked again with userFired cleared, so this handler ignores the change
                ' it makes itself, and then a message is shown.
                If Features.Edition = 0 AndAlso TypeOf DirectCast(e.Item.Tag, BaseLayer) Is BackgroundBackdropLayer Then
                    userFired = False
                    e.Item.Checked = True
                    userFired = True
                    App.Message("The Background layer cannot be hidden in the Demo version, sorry!",
                                    Nothing, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, "\t\")
                Else
                    ' In every other case the check state is copied straight to the layer, so
                    ' unchecking a row hides its layer.
                    DirectCast(e.Item.Tag, BaseLayer).Settings.IsVisible = e.Item.Checked
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The list view moves its row first and reports the row's new index. The layer is then moved
    ''' in Document.Active.Layers to that same index, so the two orders stay parallel.
    ''' </summary>
    Private Sub cmdProject_Layers_List_MoveUp_Click(sender As Object, e As EventArgs) _
        Handles cmdProject_Layers_List_MoveUp.Click
        Dim moveData As ListView.MoveItemData = lvwProject_Layers_List.MoveItemUp
        Dim layer = DirectCast(moveData.ListViewItem.Tag, BaseLayer)
        Dim project = Document.Active
        ' Removing before inserting means NewIndex refers to the list without the layer. A layer
        ' at index 2 that moves up is removed and then inserted at 1.
        project.Layers.Remove(layer)
        project.Layers.Insert(moveData.NewIndex, layer)
        ' The document is redrawn once the layer is in its new place, so the new stacking order
        ' shows.
        project.Draw()
    End Sub

    ''' <summary>
    ''' This mirrors MoveUp: the list view row moves first, and the layer follows to the same index.
    ''' </summary>
    Private Sub cmdProject_Layers_List_MoveDown_Click(sender As Object, e As EventArgs) _
        Handles cmdProject_Layers_List_MoveDown.Click
        Dim moveData As ListView.MoveItemData = lvwProject_Layers_List.MoveItemDown
        Dim layer = DirectCast(moveData.ListViewItem.Tag, BaseLayer)
        Dim project = Document.Active
        project.Layers.Remove(layer)
        project.Layers.Insert(moveData.NewIndex, layer)
        project.Draw()
    End Sub

#End Region
#Region "Active Layer"
#Region "Opacity"

    ''' <summary>
    ''' The trackbar works in whole percent, and the setting is a fraction, so a value of 75 is
    ''' stored as 0.75F. This needs an active layer.
    ''' </summary>
    Private Sub trkProject_Layers_Opacity_ValueChanged(sender As Object, e As EventArgs) _
        Handles trkProject_Layers_Opacity.ValueChanged
        If userFired Then Layers.Active.Settings.Opacity = CSng(trkProject_Layers_Opacity.Value / 100)
    End Sub

#End Region
#Region "Quality"

    ''' <summary>
    ''' The quality combo's items carry their Qualities value in Data. The new item is cast twice to
    ''' get that value back.
    ''' </summary>
    Private Sub cboProject_Layers_Quality_SelectedItemChanged(sender As Object,
                                                              e As ComboBoxEx.SelectedItemChangedEventArgs) _
        Handles cboProject_Layers_Quality.SelectedItemChanged
        If userFired _
            Then Layers.Active.Settings.Quality =
                 DirectCast(DirectCast(e.NewItem, ComboBoxExBaseItem).Data, Types.Document.Qualities)
    End Sub

#End Region
#Region "Filters and Effects"

    ''' <summary>
    ''' The filter check boxes switch settings on the active layer only, and only for changes the
    ''' user makes.
    ''' </summary>
    Private Sub chkProject_Layers_FiltersAndEffects_Greyscale_CheckedChanged(sender As Object, e As EventArgs) _
        Handles chkProject_Layers_FiltersAndEffects_Greyscale.CheckedChanged
        If userFired _
            Then Layers.Active.Settings.GreyscaleEnabled = chkProject_Layers_FiltersAndEffects_Greyscale.Checked
    End Sub

    Private Sub chkProject_Layers_FiltersAndEffects_Blur_CheckedChanged(sender As Object, e As EventArgs) _
        Handles chkProject_Layers_FiltersAndEffects_Blur.CheckedChanged
        If userFired Then Layers.Active.Settings.BlurEnabled = chkProject_Layers_FiltersAndEffects_Blur.Checked
    End Sub

#End Region
#End Region
#End Region
#End Region
#End Region


#Region "Background"
#Region "Background"
#Region "Backdrop"

    ''' <summary>
    ''' Shared by the three backdrop menu links. Each link shows its editor panel and also switches
    ''' the backdrop layer's GradientType, so the panel shown and the gradient rendered always
    ''' match.
    ''' </summary>
    Private Sub lnkMenu_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) _
        Handles lnkBackground_Backdrop_Menu_Simple.LinkClicked, lnkBackground_Backdrop_Menu_Advanced.LinkClicked,
                lnkBackground_Backdrop_Menu_Controls.LinkClicked
        If sender Is lnkBackground_Backdrop_Menu_Simple Then
            BackgroundBackdrop_ActivePanel = BackgroundBackdropPanels.Simple
            CType(Layers.GetBackgroundBackdropLayer().Settings, BackgroundBackdropLayerSettings).GradientType = GradientTypes.Simple
        ElseIf sender Is lnkBackground_Backdrop_Menu_Advanced Then
            BackgroundBackdrop_ActivePanel = BackgroundBackdropPanels.Advanced
            CType(Layers.GetBackgroundBackdropLayer().Settings, BackgroundBackdropLayerSettings).GradientType = GradientTypes.Advanced
        ElseIf sender Is lnkBackground_Backdrop_Menu_Controls Then
            BackgroundBackdrop_ActivePanel = BackgroundBackdropPanels.Controls
            CType(Layers.GetBackgroundBackdropLayer().Settings, BackgroundBackdropLayerSettings).GradientType = GradientTypes.Controls
        End If
    End Sub

#Region "Simple"
#Region "Gradient Direction"

    ''' <summary>
    ''' Each direction radio maps to one LinearGradientMode on the backdrop layer's settings. The
    ''' graphic tiles below also end up here through PerformClick.
    ''' </summary>
    Private Sub _
        radBackground_Backdrop_Simple_GradientDirection_CheckedChanged(sender As Object, e As EventArgs) _
        Handles radBackground_Backdrop_Simple_GradientDirection_Horizontal.CheckedChanged,
                radBackground_Backdrop_Simple_GradientDirection_Vertical.CheckedChanged,
                radBackground_Backdrop_Simple_GradientDirection_ForwardDiagonal.CheckedChanged,
                radBackground_Backdrop_Simple_GradientDirection_BackwardDiagonal.CheckedChanged
        If userFired Then
            Dim bbLayer = Layers.GetBackgroundBackdropLayer()
            ' Without a backdrop layer there is nothing to change, so the user is told and the
            ' handler returns early.
            If bbLayer Is Nothing Then
                App.Message("Couldn't find the BackgroundBackdrop layer!", Nothing, MessageBoxButtons.OK, MessageBoxIcon.Error, "\t\")
                Return
            End If
            If sender Is radBackground_Backdrop_Simple_GradientDirection_Horizontal Then
                CType(bbLayer.Settings, BackgroundBackdropLayerSettings).GradientDirection = LinearGradientMode.Horizontal
            ElseIf sender Is radBackground_Backdrop_Simple_GradientDirection_Vertical Then
                CType(bbLayer.Settings, BackgroundBackdropLayerSettings).GradientDirection = LinearGradientMode.Vertical
            ElseIf sender Is radBackground_Backdrop_Simple_GradientDirection_ForwardDiagonal Then
                CType(bbLayer.Settings, BackgroundBackdropLayerSettings).GradientDirection = LinearGradientMode.ForwardDiagonal
            ElseIf sender Is radBackground_Backdrop_Simple_GradientDirection_BackwardDiagonal Then
                CType(bbLayer.Settings, BackgroundBackdropLayerSettings).GradientDirection = LinearGradientMode.BackwardDiagonal
            Else
                ' The fallback message uses CType(sender, Control). If sender is not a Control the
                ' cast throws, and the empty Catch swallows that so the event handler never
                ' raises.
                Try
                    App.Message(
                        $"Sorry, but the selected gradient direction is unknown. Control name: {CType(sender, Control).Name}",
                        Nothing, MessageBoxButtons.OK, MessageBoxIcon.Information, "\t\")
                Catch ex As Exception
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clicking a direction picture clicks its radio button, so both routes run through the
    ''' CheckedChanged handler above.
    ''' </summary>
    Private Sub graBackground_Backdrop_Simple_GradientDirection_Click(sender As Object, e As EventArgs) _
        Handles graBackground_Backdrop_Simple_GradientDirection_Horizontal.Click,
                graBackground_Backdrop_Simple_GradientDirection_Vertical.Click,
                graBackground_Backdrop_Simple_GradientDirection_ForwardDiagonal.Click,
                graBackground_Backdrop_Simple_GradientDirection_BackwardDiagonal.Click
        If sender Is graBackground_Backdrop_Simple_GradientDirection_Horizontal Then _
            radBackground_Backdrop_Simple_GradientDirection_Horizontal.PerformClick()
        If sender Is graBackground_Backdrop_Simple_GradientDirection_Vertical Then _
            radBackground_Backdrop_Simple_GradientDirection_Vertical.PerformClick()
        If sender Is graBackground_Backdrop_Simple_GradientDirection_ForwardDiagonal Then _
            radBackground_Backdrop_Simple_GradientDirection_ForwardDiagonal.PerformClick()
        If sender Is graBackground_Backdrop_Simple_GradientDirection_BackwardDiagonal Then _
            radBackground_Backdrop_Simple_GradientDirection_BackwardDiagonal.PerformClick()

        ' Only a sender that matches none of the four tiles reaches this message. The message goes
        ' through the same swallowed-cast Try as above.
        If graBackground_Backdrop_Simple_GradientDirection_Horizontal IsNot sender AndAlso graBackground_Backdrop_Simple_GradientDirection_Vertical IsNot sender _
            AndAlso
            graBackground_Backdrop_Simple_GradientDirection_ForwardDiagonal IsNot sender AndAlso
            graBackground_Backdrop_Simple_GradientDirection_BackwardDiagonal IsNot sender Then
            Try
                App.Message(
                    $"Sorry, but the selected gradient direction is unknown. Control name: {CType(sender, Control).Name}",
                    Nothing, MessageBoxButtons.OK, MessageBoxIcon.Information, "\t\")
            Catch ex As Exception
            End Try
        End If
    End Sub

#End Region
#Region "Gradient Colours"

    ''' <summary>
    ''' Applies the chosen start colour to the backdrop layer. Unlike the direction radios, this has
    ''' no userFired guard, so any ColorSelected event writes the setting.
    ''' </summary>
    Private Sub _
        labBackground_Backdrop_Simple_GradientProperties_StartColour_ColorSelected(sender As Object,
                                                                                    e As ColorPickerContainer.
                                                                                        ColorSelectedEventArgs) _
        Handles labBackground_Backdrop_Simple_GradientProperties_StartColour.ColorSelected
        Dim bbLayer = Layers.GetBackgroundBackdropLayer()
        If bbLayer Is Nothing Then
            App.Message("Couldn't find the BackgroundBackdrop layer!", Nothing, MessageBoxButtons.OK, MessageBoxIcon.Error, "\t\")
            Return
        End If
        CType(bbLayer.Settings, BackgroundBackdropLayerSettings).GradientStartColor = e.NewColor
    End Sub

    ''' <summary>
    ''' This mirrors the start-colour handler, but for GradientEndColor.
    ''' </summary>
    Private Sub _
        labBackground_Backdrop_Simple_GradientProperties_EndColour_ColorSelected(sender As Object,
                                                                                  e As ColorPickerContainer.
                                                                                      ColorSelectedEventArgs) _
        Handles labBackground_Backdrop_Simple_GradientProperties_EndColour.ColorSelected
        Dim bbLayer = Layers.GetBackgroundBackdropLayer()
        If bbLayer Is Nothing Then
            App.Message("Couldn't find the BackgroundBackdrop layer!", Nothing, MessageBoxButtons.OK, MessageBoxIcon.Error, "\t\")
            Return
        End If
        CType(bbLayer.Settings, BackgroundBackdropLayerSettings).GradientEndColor = e.NewColor
    End Sub

    ''' <summary>
    ''' The swatches swap their colours first, and then both are read back into the settings, so the
    ''' controls and the layer end up with the same pair.
    ''' </summary>
    Private Sub _
        labBackground_Backdrop_Simple_GradientProperties_StartEndColour_Swap_Click(sender As Object, e As EventArgs) _
        Handles labBackground_Backdrop_Simple_GradientProperties_StartEndColour_Swap.Click
        labBackground_Backdrop_Simple_GradientProperties_StartColour.SwapColorsWith(
            labBackground_Backdrop_Simple_GradientProperties_EndColour)
        CType(Layers.GetBackgroundBackdropLayer().Settings, BackgroundBackdropLayerSettings).GradientStartColor = labBackground_Backdrop_Simple_GradientProperties_StartColour.SwatchColor
        CType(Layers.GetBackgroundBackdropLayer().Settings, BackgroundBackdropLayerSettings).GradientEndColor = labBackground_Backdrop_Simple_GradientProperties_EndColour.SwatchColor
    End Sub

    ''' <summary>
    ''' Each swatch gets its own random colour, and then both are copied into the settings,
    ''' following the same swatch-first order as Swap.
    ''' </summary>
    Private Sub _
        labBackground_Backdrop_Simple_GradientProperties_StartEndColour_Randomise_Click(sender As Object, e As EventArgs) _
        Handles labBackground_Backdrop_Simple_GradientProperties_StartEndColour_Randomise.Click
        labBackground_Backdrop_Simple_GradientProperties_StartColour.SwatchColor = Global.VellaZa.Suite.Core.Utility.Color.GetRandomColor()
        labBackground_Backdrop_Simple_GradientProperties_EndColour.SwatchColor = Global.VellaZa.Suite.Core.Utility.Color.GetRandomColor()
        CType(Layers.GetBackgroundBackdropLayer().Settings, BackgroundBackdropLayerSettings).GradientStartColor = labBackground_Backdrop_Simple_GradientProperties_StartColour.SwatchColor
        CType(Layers.GetBackgroundBackdropLayer().Settings, BackgroundBackdropLayerSettings).GradientEndColor = labBackground_Backdrop_Simple_GradientProperties_EndColour.SwatchColor
    End Sub

#End Region
#End Region
#Region "Advanced"
#Region "Gradient List"

    ''' <summary>
    ''' Only interior rows, with an index above 0 and below Count - 1, can be removed, moved or
    ''' repositioned. With three rows, only index 1 qualifies. The first and last rows are fixed
    ''' ends whose colour can still be edited.
    ''' </summary>
    Private Sub _
        lvwBackground_Backdrop_Advanced_List_SelectedIndexChanged(sender As Object, e As EventArgs) _
        Handles lvwBackground_Backdrop_Advanced_List.SelectedIndexChanged
        Dim activeItem As GradientEntry = If(
            lvwBackground_Backdrop_Advanced_List.SelectedItems.Count > 0,
            DirectCast(lvwBackground_Backdrop_Advanced_List.SelectedItems(0).Tag, GradientEntry),
            Nothing)
        Dim isAdvancedItem As Boolean =
                (activeItem IsNot Nothing AndAlso lvwBackground_Backdrop_Advanced_List.SelectedItems(0).Index > 0 AndAlso
                 lvwBackground_Backdrop_Advanced_List.SelectedItems(0).Index <
                 lvwBackground_Backdrop_Advanced_List.Items.Count - 1)
        cmdBackground_Backdrop_Advanced_List_Remove.Enabled = If(activeItem Is Nothing, False, isAdvancedItem)
        cmdBackground_Backdrop_Advanced_List_MoveUp.Enabled = If(activeItem Is Nothing, False, isAdvancedItem)
        cmdBackground_Backdrop_Advanced_List_MoveDown.Enabled = If(activeItem Is Nothing, False, isAdvancedItem)
        labBackground_Backdrop_Advanced_Position.Enabled = If(activeItem Is Nothing, False, isAdvancedItem)
        trkBackground_Backdrop_Advanced_Position.Enabled = If(activeItem Is Nothing, False, isAdvancedItem)
        labBackground_Backdrop_Advanced_Colour.Enabled = activeItem IsNot Nothing
        labBackground_Backdrop_Advanced_Colour.SwatchColor = If(activeItem IsNot Nothing, activeItem.Color, Color.White)
        ' userFired is cleared while the position trackbar is set, so the ValueChanged handler
        ' below does not write this value back into the entry.
        userFired = False
        ' A Position of 0.65 shows as 65. With no selection the trackbar rests at 50.
        trkBackground_Backdrop_Advanced_Position.Value =
            CInt(If(activeItem IsNot Nothing, activeItem.Position * 100, 50.0F))
        userFired = True
    End Sub

    ''' <summary>
    ''' Writes the trackbar's percent back to the selected entry as a fraction, so 40 becomes 0.4.
    ''' The row's text is updated to match. This needs a selected row; the trackbar is only enabled
    ''' for interior rows.
    ''' </summary>
    Private Sub _
        trkBackground_Backdrop_Advanced_Position_ValueChanged(sender As Object, e As EventArgs) _
        Handles trkBackground_Backdrop_Advanced_Position.ValueChanged
        If userFired Then
            Dim activeItem As GradientEntry = CType(lvwBackground_Backdrop_Advanced_List.SelectedItems(0).Tag, GradientEntry)
            activeItem.Position = CSng(trkBackground_Backdrop_Advanced_Position.Value / 100)
            lvwBackground_Backdrop_Advanced_List.SelectedItems(0).Text = activeItem.Position.ToString()
            ' Changing the entry directly raises no notice, so the document is told that the
            ' backdrop layer changed and can redraw.
            Document.Active.OnLayerSettingPropertyChanged(Layers.GetBackgroundBackdropLayer(),
                                                          PropertyChangedTypes.Color)
        End If
    End Sub

    ''' <summary>
    ''' Sets the selected entry's colour and paints its swatch cell, subitem 2, which Add creates
    ''' with its own BackColor.
    ''' </summary>
    Private Sub labBackground_Backdrop_Advanced_Colour_ColorSelected(sender As Object,
                                                                     e As ColorPickerContainer.ColorSelectedEventArgs) _
        Handles labBackground_Backdrop_Advanced_Colour.ColorSelected
        If userFired Then
            Dim activeItem As GradientEntry = CType(lvwBackground_Backdrop_Advanced_List.SelectedItems(0).Tag, GradientEntry)
            activeItem.Color = e.NewColor
            lvwBackground_Backdrop_Advanced_List.SelectedItems(0).SubItems(2).BackColor = activeItem.Color
            Document.Active.OnLayerSettingPropertyChanged(Layers.GetBackgroundBackdropLayer(),
                                                          PropertyChangedTypes.Color)
        End If
    End Sub

    ''' <summary>
    ''' Gives a live preview while the picker is hovered. Every hovered colour is written into the
    ''' entry and the document is told, with no userFired guard.
    ''' </summary>
    Private Sub labBackground_Backdrop_Advanced_Colour_ColorHover(sender As Object,
                                                                  e As ColorPickerContainer.ColorHoverEventArgs) _
        Handles labBackground_Backdrop_Advanced_Colour.ColorHover
        Dim activeItem As GradientEntry = CType(lvwBackground_Backdrop_Advanced_List.SelectedItems(0).Tag, GradientEntry)
        activeItem.Color = e.Color
        lvwBackground_Backdrop_Advanced_List.SelectedItems(0).SubItems(2).BackColor = activeItem.Color
        Document.Active.OnLayerSettingPropertyChanged(Layers.GetBackgroundBackdropLayer(), PropertyChangedTypes.Color)
    End Sub

#Region "List Buttons"

    ''' <summary>
    ''' Adds a stop with a random colour at position 0.65. userFired stays cleared while rows are
    ''' inserted, so the check and selection handlers do not write anything back.
    ''' </summary>
    Private Sub _
        cmdBackground_Backdrop_Advanced_List_Add_Click(sender As Object, e As EventArgs) _
        Handles cmdBackground_Backdrop_Advanced_List_Add.Click
        userFired = False
        Dim bbLayer = Layers.GetBackgroundBackdropLayer()
        Dim bbSettings = CType(bbLayer.Settings, BackgroundBackdropLayerSettings)
        Dim newItem As New GradientEntry With {.Position = 0.65F, .Color = Global.VellaZa.Suite.Core.Utility.Color.GetRandomColor()}
        ' UseItemStyleForSubItems is False, so the blank third subitem can show the entry's colour
        ' as its own BackColor.
        Dim lvwItem As New ListViewItem(newItem.Position.ToString()) With {
                                               .Checked = True,
                                               .UseItemStyleForSubItems = False,
                                               .Tag = newItem
                                           }
        lvwItem.SubItems.Add(newItem.Color.ToString())
        lvwItem.SubItems.Add("").BackColor = newItem.Color
        ' Inserting at Count - 1 in both the settings and the list view puts the new stop just
        ' before the fixed end stop. With two stops it lands at index 1, and the two collections
        ' keep the same order.
        bbSettings.AdvancedGradients.Insert(bbSettings.AdvancedGradients.Count - 1, newItem)
        lvwBackground_Backdrop_Advanced_List.Items.Insert(lvwBackground_Backdrop_Advanced_List.Items.Count - 1, lvwItem)
        Document.Active.OnLayerSettingPropertyChanged(bbLayer, PropertyChangedTypes.Color)
        userFired = True
        ' The new row is selected only after userFired is restored, so the selection handler runs
        ' as it would for a user's selection.
        lvwItem.Select(False)
    End Sub

    ''' <summary>
    ''' Removes the selected stop from both the settings and the list view. The button is only
    ''' enabled for interior rows.
    ''' </summary>
    Private Sub _
        cmdBackground_Backdrop_Advanced_List_Remove_Click(sender As Object, e As EventArgs) _
        Handles cmdBackground_Backdrop_Advanced_List_Remove.Click
        If lvwBackground_Backdrop_Advanced_List.SelectedItems.Count <> 0 Then
            userFired = False
            Dim tag As GradientEntry = CType(lvwBackground_Backdrop_Advanced_List.SelectedItems(0).Tag, GradientEntry)
            Dim bbLayer = Layers.GetBackgroundBackdropLayer()
            ' The entry is removed by reference from AdvancedGradients, so only that exact
            ' GradientEntry object is taken out.
            CType(bbLayer.Settings, BackgroundBackdropLayerSettings).AdvancedGradients.Remove(tag)
            lvwBackground_Backdrop_Advanced_List.SelectedItems(0).Remove()
            Document.Active.OnLayerSettingPropertyChanged(bbLayer, PropertyChangedTypes.Color)
            userFired = True
        End If
    End Sub

    Private Sub _
        cmdBackground_Backdrop_Advanced_List_MoveUp_Click(sender As Object, e As EventArgs) _
        Handles cmdBackground_Backdrop_Advanced_List_MoveUp.Click
    End Sub

    Private Sub _
        cmdBackground_Backdrop_Advanced_List_MoveDown_Click(sender As Object, e As EventArgs) _
        Handles cmdBackground_Backdrop_Advanced_List_MoveDown.Click
    End Sub

#End Region
#End Region
#End Region
#End Region
#End Region
#End Region


#Region "Effect"
#Region "Scanline Settings"

    ''' <summary>
    ''' Makes the selected row's Scanline the layer's active scanline, or Nothing when the selection
    ''' is cleared. Nothing happens when there is no scanline layer.
    ''' </summary>
    Private Sub lvwBackground_Scanlines_List_SelectedIndexChanged(sender As Object, e As EventArgs) _
        Handles lvwBackground_Scanlines_List.SelectedIndexChanged
        If userFired Then
            Dim bsLayer = Layers.GetBackgroundScanlineLayer()
            If bsLayer IsNot Nothing Then
                bsLayer.ScanlineSettings.ActiveScanline =
                    If(lvwBackground_Scanlines_List.SelectedItems.Count > 0,
                       DirectCast(lvwBackground_Scanlines_List.SelectedItems(0).Tag, Types.Scanline),
                       Nothing)
            End If
        End If
    End Sub

#End Region
#End Region


#Region "Foreground"
#Region "Highlight"
#Region "Style"

    ''' <summary>
    ''' Sets the highlight style chosen by radios 01 and 02. As long as a highlight layer exists,
    ''' the highlights inside controls are then refreshed, whichever radio raised the event.
    ''' </summary>
    Private Sub _
        radForeground_Highlight_Styles_CheckedChanged(sender As Object, e As EventArgs) _
        Handles radForeground_Highlight_Styles_01.CheckedChanged, radForeground_Highlight_Styles_02.CheckedChanged,
                radForeground_Highlight_Styles_03.CheckedChanged, radForeground_Highlight_Styles_04.CheckedChanged,
                radForeground_Highlight_Styles_05.CheckedChanged, radForeground_Highlight_Styles_06.CheckedChanged
        If userFired Then
            Dim hLayer = Layers.GetForegroundHighlightLayer()
            If hLayer Is Nothing Then
                App.Message("Couldn't find the ForegroundHighlight layer!", Nothing, MessageBoxButtons.OK, MessageBoxIcon.Error, "\t\")
                Return
            End If
            If sender Is radForeground_Highlight_Styles_01 Then
                hLayer.HighlightSettings.Style = ForegroundHighlightLayer.HighlightStyles.Half
            ElseIf sender Is radForeground_Highlight_Styles_02 Then
                hLayer.HighlightSettings.Style = ForegroundHighlightLayer.HighlightStyles.HalfCurved
            ElseIf sender Is radForeground_Highlight_Styles_03 OrElse sender Is radForeground_Highlight_Styles_04 _
                OrElse sender Is radForeground_Highlight_Styles_05 OrElse sender Is radForeground_Highlight_Styles_06 _
                Then
            Else
                Try
                    App.Message(
                        $"Sorry, but the selected highlight style is unknown. Control name: {CType(sender, Control).Name}",
                        Nothing, MessageBoxButtons.OK, MessageBoxIcon.Information, "\t\")
                Catch ex As Exception
                End Try
            End If
            'Actual highlight
            Common.Gui.SetHighlightsWithinControls()
        End If
    End Sub

    ''' <summary>
    ''' Each style picture clicks its radio button, so the style logic stays in one CheckedChanged
    ''' handler.
    ''' </summary>
    Private Sub graForeground_Highlight_Styles_Click(sender As Object, e As EventArgs) _
        Handles graForeground_Highlight_Styles_01.Click, graForeground_Highlight_Styles_02.Click,
                graForeground_Highlight_Styles_03.Click, graForeground_Highlight_Styles_04.Click,
                graForeground_Highlight_Styles_05.Click, graForeground_Highlight_Styles_06.Click
        If sender Is graForeground_Highlight_Styles_01 Then _
            radForeground_Highlight_Styles_01.PerformClick()
        If sender Is graForeground_Highlight_Styles_02 Then _
            radForeground_Highlight_Styles_02.PerformClick()
        If sender Is graForeground_Highlight_Styles_03 Then _
            radForeground_Highlight_Styles_03.PerformClick()
        If sender Is graForeground_Highlight_Styles_04 Then _
            radForeground_Highlight_Styles_04.PerformClick()
        If sender Is graForeground_Highlight_Styles_05 Then _
            radForeground_Highlight_Styles_05.PerformClick()
        If sender Is graForeground_Highlight_Styles_06 Then _
            radForeground_Highlight_Styles_06.PerformClick()
        ' Only a sender that matches none of the six tiles is reported, using the same
        ' swallowed-cast Try as the radio handler.
        If graForeground_Highlight_Styles_01 IsNot sender _
            AndAlso graForeground_Highlight_Styles_02 IsNot sender AndAlso
            graForeground_Highlight_Styles_03 IsNot sender _
            AndAlso graForeground_Highlight_Styles_04 IsNot sender _
            AndAlso graForeground_Highlight_Styles_05 IsNot sender _
            AndAlso graForeground_Highlight_Styles_06 IsNot sender Then
            Try
                App.Message(
                    $"Sorry, but the selected highlight style is unknown. Control name: {CType(sender, Control).Name}",
                    Nothing, MessageBoxButtons.OK, MessageBoxIcon.Information, "\t\")
            Catch ex As Exception
            End Try
        End If
    End Sub

#End Region
#End Region
#End Region


End Class
End Namespace
