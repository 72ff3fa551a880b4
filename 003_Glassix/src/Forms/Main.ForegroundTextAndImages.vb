' Event handlers on the main form that copy control edits into the project's layer model:
' foreground highlight and border settings, text items and image items. Each handler looks up its
' layer or the active item through Project, writes the new value into that object's settings, then
' refreshes. Highlight edits refresh through Common.Gui.SetHighlightsWithinControls, and item list
' and position edits refresh through Project.Document.Active.Draw. The shared userFired flag
' separates user edits from changes made by code: guarded handlers return early while it is False,
' and handlers that mirror one control into another clear it around the mirrored write. The item
' lists keep ListView rows and the layer's item collections in the same order, and each row's Tag
' carries its model item, which becomes the active item that the property handlers edit.
Imports System.IO
Imports VellaZa.Suite.Controls
Imports VellaZa.Suite.Controls.Forms
Imports VellaZa.Suite.Core
Imports VellaZa.Suite.Core.ExtensionMethods
Imports System.Drawing.Drawing2D
Imports VellaZa.Suite.Controls.Forms.Controls.PopupContainers
Imports Glassix.Types.Layers
Imports VellaZa.Suite.Metro.Forms
Imports VellaZa.Suite.Media
Imports VellaZa.Suite.FileSystem
Imports Glassix.Common
Imports Glassix.Types
Imports VellaZa.Suite.Controls.ExtensionMethods
Imports VellaZa.Suite.Controls.ExtensionMethods.ListViewItemExtensions
Imports Convert = System.Convert

Namespace Forms

  Partial Public Class Main
    Inherits MetroForm

#Region "Layers"

    ''' <summary>
    ''' Shared CheckedChanged handler for the four direction radio buttons; the sender is matched by
    ''' reference with Is, and each button maps to one HighlightDirection value.
    ''' </summary>
    Private Sub radForeground_Highlight_Direction_CheckedChanged(sender As Object, e As EventArgs) Handles radForeground_Highlight_Direction_Top.CheckedChanged, radForeground_Highlight_Direction_Right.CheckedChanged, radForeground_Highlight_Direction_Left.CheckedChanged, radForeground_Highlight_Direction_Bottom.CheckedChanged
      ' While userFired is False the radio state is being set by code, so the layer is left
      ' untouched and only user changes reach it.
      If Not userFired Then Return
      Dim HighlightLayer As ForegroundHighlightLayer = Project.Layers.GetForegroundHighlightLayer()
      ' When GetForegroundHighlightLayer returns Nothing, the user gets a message and no setting
      ' or refresh happens.
      If HighlightLayer Is Nothing Then
        Startup.App.Message("Couldn't find the ForegroundHighlight layer!", Nothing, MessageBoxButtons.OK, MessageBoxIcon.Hand, "\t\")
        Return
      End If

      If sender Is radForeground_Highlight_Direction_Top Then
        HighlightLayer.HighlightSettings.Direction = ForegroundHighlightLayer.HighlightDirection.Top
      ElseIf sender Is radForeground_Highlight_Direction_Bottom Then
        HighlightLayer.HighlightSettings.Direction = ForegroundHighlightLayer.HighlightDirection.Bottom
      ElseIf sender Is radForeground_Highlight_Direction_Left Then
        HighlightLayer.HighlightSettings.Direction = ForegroundHighlightLayer.HighlightDirection.Left
      ElseIf sender Is radForeground_Highlight_Direction_Right Then
        HighlightLayer.HighlightSettings.Direction = ForegroundHighlightLayer.HighlightDirection.Right
      Else
        ' CType(sender, Control) throws InvalidCastException when the sender is not a Control; the
        ' empty Catch swallows that and any exception from the message call, so the handler still
        ' goes on to refresh highlights.
        Try
          Startup.App.Message(String.Format("Sorry, but the selected highlight direction is unknown. Control name: {0}", CType(sender, Control).Name), Nothing, MessageBoxButtons.OK, MessageBoxIcon.Asterisk, "\t\")
        Catch ex As Exception
        End Try
      End If

      ' Reapplies the highlight from the updated settings so the controls show the new direction
      ' straight away.
      Common.Gui.SetHighlightsWithinControls()
    End Sub
    ''' <summary>
    ''' Lets the direction preview graphics act as click targets: PerformClick on the matching radio
    ''' button checks it, and that radio's CheckedChanged handler then writes the layer, so this
    ''' handler changes no settings itself.
    ''' </summary>
    Private Sub graForeground_Highlight_Direction_Click(sender As Object, e As EventArgs) Handles graForeground_Highlight_Direction_Top.Click, graForeground_Highlight_Direction_Right.Click, graForeground_Highlight_Direction_Left.Click, graForeground_Highlight_Direction_Bottom.Click
      If sender Is graForeground_Highlight_Direction_Top Then
        radForeground_Highlight_Direction_Top.PerformClick()
      ElseIf sender Is graForeground_Highlight_Direction_Bottom Then
        radForeground_Highlight_Direction_Bottom.PerformClick()
      ElseIf sender Is graForeground_Highlight_Direction_Left Then
        radForeground_Highlight_Direction_Left.PerformClick()
      ElseIf sender Is graForeground_Highlight_Direction_Right Then
        radForeground_Highlight_Direction_Right.PerformClick()
      Else
        Try
          Startup.App.Message(String.Format("Sorry, but the selected highlight direction is unknown. Control name: {0}", CType(sender, Control).Name), Nothing, MessageBoxButtons.OK, MessageBoxIcon.Asterisk, "\t\")
        Catch ex As Exception
        End Try
      End If
    End Sub

    ''' <summary>
    ''' ColorSelected commits the colour picked in the start swatch; e.NewColor carries the chosen
    ''' value.
    ''' </summary>
    Private Sub labForeground_Highlight_Properties_StartColour_ColorSelected(sender As Object, e As ColorPickerContainer.ColorSelectedEventArgs) Handles labForeground_Highlight_Properties_StartColour.ColorSelected
      Dim HighlightLayer As ForegroundHighlightLayer = Project.Layers.GetForegroundHighlightLayer()
      If HighlightLayer Is Nothing Then
        Startup.App.Message("Couldn't find the ForegroundHighlight layer!", Nothing, MessageBoxButtons.OK, MessageBoxIcon.Hand, "\t\")
        Return
      End If
      HighlightLayer.HighlightSettings.StartColor = e.NewColor
      Common.Gui.SetHighlightsWithinControls()
    End Sub
    ''' <summary>
    ''' ColorHover writes the hovered colour (e.Color) into the layer for a live preview; the layer
    ''' keeps the hovered colour until another hover or a selection replaces it.
    ''' </summary>
    Private Sub labForeground_Highlight_Properties_StartColour_ColorHover(sender As Object, e As ColorPickerContainer.ColorHoverEventArgs) Handles labForeground_Highlight_Properties_StartColour.ColorHover
      Dim HighlightLayer As ForegroundHighlightLayer = Project.Layers.GetForegroundHighlightLayer()
      If HighlightLayer Is Nothing Then
        Startup.App.Message("Couldn't find the ForegroundHighlight layer!", Nothing, MessageBoxButtons.OK, MessageBoxIcon.Hand, "\t\")
        Return
      End If
      HighlightLayer.HighlightSettings.StartColor = e.Color
      Common.Gui.SetHighlightsWithinControls()
    End Sub
    ''' <summary>
    ''' Same commit path as the start colour, but for EndColor.
    ''' </summary>
    Private Sub labForeground_Highlight_Properties_EndColour_ColorSelected(sender As Object, e As ColorPickerContainer.ColorSelectedEventArgs) Handles labForeground_Highlight_Properties_EndColour.ColorSelected
      Dim HighlightLayer As ForegroundHighlightLayer = Project.Layers.GetForegroundHighlightLayer()
      If HighlightLayer Is Nothing Then
        Startup.App.Message("Couldn't find the ForegroundHighlight layer!", Nothing, MessageBoxButtons.OK, MessageBoxIcon.Hand, "\t\")
        Return
      End If
      HighlightLayer.HighlightSettings.EndColor = e.NewColor
      Common.Gui.SetHighlightsWithinControls()
    End Sub
    ''' <summary>
    ''' Live preview for the end colour; same behaviour as the start colour hover.
    ''' </summary>
    Private Sub labForeground_Highlight_Properties_EndColour_ColorHover(sender As Object, e As ColorPickerContainer.ColorHoverEventArgs) Handles labForeground_Highlight_Properties_EndColour.ColorHover
      Dim HighlightLayer As ForegroundHighlightLayer = Project.Layers.GetForegroundHighlightLayer()
      If HighlightLayer Is Nothing Then
        Startup.App.Message("Couldn't find the ForegroundHighlight layer!", Nothing, MessageBoxButtons.OK, MessageBoxIcon.Hand, "\t\")
        Return
      End If
      HighlightLayer.HighlightSettings.EndColor = e.Color
      Common.Gui.SetHighlightsWithinControls()
    End Sub

    ''' <summary>
    ''' After SwapColorsWith the two swatches are read back, so the layer's StartColor and EndColor
    ''' end up exactly as the pickers show them, whatever the swap left there.
    ''' </summary>
    Private Sub labForeground_Highlight_Properties_SwapStartEndColours_Click(sender As Object, e As EventArgs) Handles labForeground_Highlight_Properties_SwapStartEndColours.Click
      Dim HighlightLayer As ForegroundHighlightLayer = Project.Layers.GetForegroundHighlightLayer()
      If HighlightLayer Is Nothing Then
        Startup.App.Message("Couldn't find the ForegroundHighlight layer!", Nothing, MessageBoxButtons.OK, MessageBoxIcon.Hand, "\t\")
        Return
      End If
      labForeground_Highlight_Properties_StartColour.SwapColorsWith(labForeground_Highlight_Properties_EndColour)
      HighlightLayer.HighlightSettings.StartColor = labForeground_Highlight_Properties_StartColour.SwatchColor
      HighlightLayer.HighlightSettings.EndColor = labForeground_Highlight_Properties_EndColour.SwatchColor
      Common.Gui.SetHighlightsWithinControls()
    End Sub

    ''' <summary>
    ''' Each combo item must carry a LinearGradientMode, or a value convertible to one, in its Data;
    ''' a Nothing Data converts to 0, which is LinearGradientMode.Horizontal.
    ''' </summary>
    Private Sub cboForeground_Highlight_Properties_GradientDirection_SelectedItemChanged(sender As Object, e As ComboBoxEx.SelectedItemChangedEventArgs) Handles cboForeground_Highlight_Properties_GradientDirection.SelectedItemChanged
      Dim HighlightLayer As ForegroundHighlightLayer = Project.Layers.GetForegroundHighlightLayer()
      If HighlightLayer Is Nothing Then
        Startup.App.Message("Couldn't find the ForegroundHighlight layer!", Nothing, MessageBoxButtons.OK, MessageBoxIcon.Hand, "\t\")
        Return
      End If
      HighlightLayer.HighlightSettings.GradientDirection = CType(CType(e.NewItem, ComboBoxEx.ComboBoxExBaseItem).Data, LinearGradientMode)
      Common.Gui.SetHighlightsWithinControls()
    End Sub

    Private Sub numForeground_Highlight_Properties_Position_ValueChanged(sender As Object, e As EventArgs) Handles numForeground_Highlight_Properties_Position.ValueChanged
      Dim HighlightLayer As ForegroundHighlightLayer = Project.Layers.GetForegroundHighlightLayer()
      If HighlightLayer Is Nothing Then
        Startup.App.Message("Couldn't find the ForegroundHighlight layer!", Nothing, MessageBoxButtons.OK, MessageBoxIcon.Hand, "\t\")
        Return
      End If
      ' Only the vertical offset is editable; X is always 0. Convert.ToInt32 on the Decimal value
      ' rounds half to even, so 2.5 becomes 2 and 3.5 becomes 4.
      HighlightLayer.HighlightSettings.PositionOffset = New Point(0, Convert.ToInt32(numForeground_Highlight_Properties_Position.Value))
      Common.Gui.SetHighlightsWithinControls()
    End Sub

    Private Sub trkForeground_Highlight_Properties_StartAlpha_ValueChanged(sender As Object, e As EventArgs) Handles trkForeground_Highlight_Properties_StartAlpha.ValueChanged
      Dim HighlightLayer As ForegroundHighlightLayer = Project.Layers.GetForegroundHighlightLayer()
      If HighlightLayer Is Nothing Then
        Startup.App.Message("Couldn't find the ForegroundHighlight layer!", Nothing, MessageBoxButtons.OK, MessageBoxIcon.Hand, "\t\")
        Return
      End If
      ' The start alpha is stored first; when AlphaLocked is set, the end trackbar and EndAlpha
      ' are forced to the same value (moving start to 120 makes both 120). userFired is cleared
      ' around that write so handlers that test it ignore the end trackbar's change.
      HighlightLayer.HighlightSettings.StartAlpha = trkForeground_Highlight_Properties_StartAlpha.Value
      If HighlightLayer.HighlightSettings.AlphaLocked Then
        userFired = False
        trkForeground_Highlight_Properties_EndAlpha.Value = trkForeground_Highlight_Properties_StartAlpha.Value
        HighlightLayer.HighlightSettings.EndAlpha = trkForeground_Highlight_Properties_StartAlpha.Value
        userFired = True
      End If
      Common.Gui.SetHighlightsWithinControls()
    End Sub
    ''' <summary>
    ''' Mirror of the start alpha handler: with the lock on, the end value is copied into the start
    ''' trackbar and StartAlpha.
    ''' </summary>
    Private Sub trkForeground_Highlight_Properties_EndAlpha_ValueChanged(sender As Object, e As EventArgs) Handles trkForeground_Highlight_Properties_EndAlpha.ValueChanged
      Dim HighlightLayer As ForegroundHighlightLayer = Project.Layers.GetForegroundHighlightLayer()
      If HighlightLayer Is Nothing Then
        Startup.App.Message("Couldn't find the ForegroundHighlight layer!", Nothing, MessageBoxButtons.OK, MessageBoxIcon.Hand, "\t\")
        Return
      End If
      HighlightLayer.HighlightSettings.EndAlpha = trkForeground_Highlight_Properties_EndAlpha.Value
      If HighlightLayer.HighlightSettings.AlphaLocked Then
        userFired = False
        trkForeground_Highlight_Properties_StartAlpha.Value = trkForeground_Highlight_Properties_EndAlpha.Value
        HighlightLayer.HighlightSettings.StartAlpha = trkForeground_Highlight_Properties_EndAlpha.Value
        userFired = True
      End If
      Common.Gui.SetHighlightsWithinControls()
    End Sub

    ''' <summary>
    ''' Toggles AlphaLocked and swaps the icon between lock and lock_open. Turning the lock on does
    ''' not equalise the current alphas; they match after the next trackbar move.
    ''' </summary>
    Private Sub picForeground_Highlight_Properties_StartEndAlpha_Lock_Click(sender As Object, e As EventArgs) Handles picForeground_Highlight_Properties_StartEndAlpha_Lock.Click
      Dim HighlightLayer As ForegroundHighlightLayer = Project.Layers.GetForegroundHighlightLayer()
      If HighlightLayer Is Nothing Then
        Startup.App.Message("Couldn't find the ForegroundHighlight layer!", Nothing, MessageBoxButtons.OK, MessageBoxIcon.Hand, "\t\")
        Return
      End If
      HighlightLayer.HighlightSettings.AlphaLocked = Not HighlightLayer.HighlightSettings.AlphaLocked
      picForeground_Highlight_Properties_StartEndAlpha_Lock.Image = If(HighlightLayer.HighlightSettings.AlphaLocked, My.Resources.lock, My.Resources.lock_open)
      Common.Gui.SetHighlightsWithinControls()
    End Sub

    ''' <summary>
    ''' Shared handler for the six border style radio buttons. Settings is cast to
    ''' ForegroundBorderLayerSettings on every branch, so the layer's Settings object must be of
    ''' that type or the cast throws.
    ''' </summary>
    Private Sub radForeground_Border_Styles_CheckedChanged(sender As Object, e As EventArgs) Handles radForeground_Border_Styles_None.CheckedChanged, radForeground_Border_Styles_SingleSolid.CheckedChanged, radForeground_Border_Styles_SingleDotted.CheckedChanged, radForeground_Border_Styles_SingleDash.CheckedChanged, radForeground_Border_Styles_DoubleSolid.CheckedChanged, radForeground_Border_Styles_Single3D.CheckedChanged
      If Not userFired Then Return
      Dim BorderLayer As ForegroundBorderLayer = Project.Layers.GetForegroundBorderLayer()
      If BorderLayer Is Nothing Then
        Startup.App.Message("Couldn't find the ForegroundBorder layer!", Nothing, MessageBoxButtons.OK, MessageBoxIcon.Hand, "\t\")
        Return
      End If
      If sender Is radForeground_Border_Styles_None Then
        CType(BorderLayer.Settings, ForegroundBorderLayer.ForegroundBorderLayerSettings).BorderStyle = GradientPanel.BorderFlags.None
      ElseIf sender Is radForeground_Border_Styles_SingleSolid Then
        CType(BorderLayer.Settings, ForegroundBorderLayer.ForegroundBorderLayerSettings).BorderStyle = GradientPanel.BorderFlags.SingleSolid
      ElseIf sender Is radForeground_Border_Styles_SingleDotted Then
        CType(BorderLayer.Settings, ForegroundBorderLayer.ForegroundBorderLayerSettings).BorderStyle = GradientPanel.BorderFlags.SingleDotted
      ElseIf sender Is radForeground_Border_Styles_SingleDash Then
        CType(BorderLayer.Settings, ForegroundBorderLayer.ForegroundBorderLayerSettings).BorderStyle = GradientPanel.BorderFlags.SingleDash
      ElseIf sender Is radForeground_Border_Styles_DoubleSolid Then
        CType(BorderLayer.Settings, ForegroundBorderLayer.ForegroundBorderLayerSettings).BorderStyle = GradientPanel.BorderFlags.DoubleSolid
      ElseIf sender Is radForeground_Border_Styles_Single3D Then
        CType(BorderLayer.Settings, ForegroundBorderLayer.ForegroundBorderLayerSettings).BorderStyle = GradientPanel.BorderFlags.Single3D
      Else
        Try
          Startup.App.Message(String.Format("Sorry, but the selected border style is unknown. Control name: {0}", CType(sender, Control).Name), Nothing, MessageBoxButtons.OK, MessageBoxIcon.Asterisk, "\t\")
        Catch ex As Exception
        End Try
      End If
    End Sub
    ''' <summary>
    ''' Forwards clicks on the border style preview graphics to the matching radio button, whose
    ''' CheckedChanged handler above stores the style.
    ''' </summary>
    Private Sub graForeground_Border_Styles_Click(sender As Object, e As EventArgs) Handles graForeground_Border_Styles_None.Click, graForeground_Border_Styles_SingleSolid.Click, graForeground_Border_Styles_SingleDotted.Click, graForeground_Border_Styles_SingleDash.Click, graForeground_Border_Styles_DoubleSolid.Click, graForeground_Border_Styles_Single3D.Click
      If sender Is graForeground_Border_Styles_None Then
        radForeground_Border_Styles_None.PerformClick()
      ElseIf sender Is graForeground_Border_Styles_SingleSolid Then
        radForeground_Border_Styles_SingleSolid.PerformClick()
      ElseIf sender Is graForeground_Border_Styles_SingleDotted Then
        radForeground_Border_Styles_SingleDotted.PerformClick()
      ElseIf sender Is graForeground_Border_Styles_SingleDash Then
        radForeground_Border_Styles_SingleDash.PerformClick()
      ElseIf sender Is graForeground_Border_Styles_DoubleSolid Then
        radForeground_Border_Styles_DoubleSolid.PerformClick()
      ElseIf sender Is graForeground_Border_Styles_Single3D Then
        radForeground_Border_Styles_Single3D.PerformClick()
      ElseIf sender Is graForeground_Border_Styles_None Then
        radForeground_Border_Styles_None.PerformClick()
      Else
        Try
          Startup.App.Message(String.Format("Sorry, but the selected border style is unknown. Control name: {0}", CType(sender, Control).Name), Nothing, MessageBoxButtons.OK, MessageBoxIcon.Asterisk, "\t\")
        Catch ex As Exception
        End Try
      End If
    End Sub

    ''' <summary>
    ''' The start swatch feeds BorderColor1 and, below, the end swatch feeds BorderColor2.
    ''' </summary>
    Private Sub labForeground_Border_Properties_StartColour_ColorSelected(sender As Object, e As ColorPickerContainer.ColorSelectedEventArgs) Handles labForeground_Border_Properties_StartColour.ColorSelected
      Dim BorderLayer As ForegroundBorderLayer = Project.Layers.GetForegroundBorderLayer()
      CType(BorderLayer.Settings, ForegroundBorderLayer.ForegroundBorderLayerSettings).BorderColor1 = e.NewColor
    End Sub
    Private Sub labForeground_Border_Properties_EndColour_ColorSelected(sender As Object, e As ColorPickerContainer.ColorSelectedEventArgs) Handles labForeground_Border_Properties_EndColour.ColorSelected
      Dim BorderLayer As ForegroundBorderLayer = Project.Layers.GetForegroundBorderLayer()
      CType(BorderLayer.Settings, ForegroundBorderLayer.ForegroundBorderLayerSettings).BorderColor2 = e.NewColor
    End Sub
    ''' <summary>
    ''' Swaps the swatches first, then copies both swatch colours into BorderColor1 and BorderColor2
    ''' so the layer matches the pickers.
    ''' </summary>
    Private Sub cmdForeground_Border_Properties_Swap_StartEndColours_Click(sender As Object, e As EventArgs) Handles cmdForeground_Border_Properties_Swap_StartEndColours.Click
      Dim BorderLayer As ForegroundBorderLayer = Project.Layers.GetForegroundBorderLayer()
      labForeground_Border_Properties_StartColour.SwapColorsWith(labForeground_Border_Properties_EndColour)
      CType(BorderLayer.Settings, ForegroundBorderLayer.ForegroundBorderLayerSettings).BorderColor1 = labForeground_Border_Properties_StartColour.SwatchColor
      CType(BorderLayer.Settings, ForegroundBorderLayer.ForegroundBorderLayerSettings).BorderColor2 = labForeground_Border_Properties_EndColour.SwatchColor
    End Sub

#End Region

#Region "Text"


#Region "Items"

    ''' <summary>
    ''' Each row's Tag holds its TextLayer.TextItem; with no selection ActiveItem becomes Nothing.
    ''' MoveItemArrowsUpdate then refreshes the move up and move down buttons for the new selection.
    ''' </summary>
    Private Sub lvwText_Items_List_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvwText_Items_List.SelectedIndexChanged
      Project.Text.ActiveItem = If(lvwText_Items_List.SelectedItems.Count > 0, CType(lvwText_Items_List.SelectedItems(0).Tag, TextLayer.TextItem), Nothing)
      lvwText_Items_List.MoveItemArrowsUpdate(cmdText_Items_List_MoveUp, cmdText_Items_List_MoveDown, Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' ListView raises ItemChecked for check changes made by code too, so the guard keeps loading
    ''' rows from rewriting IsEnabled; a user tick maps straight onto the item's IsEnabled.
    ''' </summary>
    Private Sub lvwText_Items_List_ItemChecked(sender As Object, e As ItemCheckedEventArgs) Handles lvwText_Items_List.ItemChecked
      If Not userFired Then Return
      CType(e.Item.Tag, TextLayer.TextItem).IsEnabled = e.Item.Checked
    End Sub

    ''' <summary>
    ''' New items start with the text "Glassix" and belong to the text layer. The row is created and
    ''' selected before the item joins TextItems, and the model is added last, just before the
    ''' redraw.
    ''' </summary>
    Private Sub cmdText_Items_List_Add_Click(sender As Object, e As EventArgs) Handles cmdText_Items_List_Add.Click
      Dim TextItem As New TextLayer.TextItem(Project.Layers.GetTextLayer(), "Glassix")
      TextItem.Initialise(lvwText_Items_List).Select(False)
      ' Focus plus SelectAll puts the default text under the cursor so the first keystrokes
      ' replace it.
      rtbText_Items_Properties_Basic_Text.Focus()
      rtbText_Items_Properties_Basic_Text.SelectAll()
      Project.Layers.GetTextLayer().TextSettings.TextItems.Add(TextItem)
      Project.Document.Active.Draw()
    End Sub

    ''' <summary>
    ''' Needs a selected row: the active item leaves the layer's TextItems, and SelectedItems(0)
    ''' throws ArgumentOutOfRangeException when nothing is selected.
    ''' </summary>
    Private Sub cmdText_Items_List_Remove_Click(sender As Object, e As EventArgs) Handles cmdText_Items_List_Remove.Click
      Project.Layers.GetTextLayer().TextSettings.TextItems.Remove(Project.Text.ActiveItem)
      lvwText_Items_List.SelectedItems(0).Remove()
      Project.Document.Active.Draw()
    End Sub

    ''' <summary>
    ''' MoveItemUp moves the ListView row and returns Nothing when no move happened. Otherwise the
    ''' model list is re-ordered the same way with Remove then Insert at NewIndex: with [A, B, C]
    ''' and B moving up, Remove gives [A, C] and Insert at 0 gives [B, A, C].
    ''' </summary>
    Private Sub cmdText_Items_List_MoveUp_Click(sender As Object, e As EventArgs) Handles cmdText_Items_List_MoveUp.Click
      Dim Result = lvwText_Items_List.MoveItemUp()
      If Result Is Nothing Then Return
      Dim changing = Project.Text.ActiveItem
      ' Parent.TextSettings is used so the collection that owns the item is the one re-ordered.
      changing.Parent.TextSettings.TextItems.Remove(changing)
      changing.Parent.TextSettings.TextItems.Insert(Result.NewIndex, changing)
      Project.Document.Active.Draw()
    End Sub

    ''' <summary>
    ''' Same remove and insert mirroring as moving up: with [A, B, C] and B moving down, NewIndex is
    ''' 2, Remove gives [A, C], and Insert at 2 gives [A, C, B].
    ''' </summary>
    Private Sub cmdText_Items_List_MoveDown_Click(sender As Object, e As EventArgs) Handles cmdText_Items_List_MoveDown.Click
      Dim Result = lvwText_Items_List.MoveItemDown()
      If Result Is Nothing Then Return
      Dim changing = Project.Text.ActiveItem
      changing.Parent.TextSettings.TextItems.Remove(changing)
      changing.Parent.TextSettings.TextItems.Insert(Result.NewIndex, changing)
      Project.Document.Active.Draw()
    End Sub

#End Region

#Region "Properties"

#Region "Basic"

    ''' <summary>
    ''' Keeps both forms of the item's text: TextRTF holds the formatting, and Text holds the plain
    ''' text with trailing line feeds trimmed, so "Hello" followed by two line feeds is stored as
    ''' "Hello".
    ''' </summary>
    Private Sub rtbText_Items_Properties_Basic_Text_TextChanged(sender As Object, e As EventArgs) Handles rtbText_Items_Properties_Basic_Text.TextChanged
      If Not userFired Then Return
      Project.Text.ActiveItem.TextRTF = rtbText_Items_Properties_Basic_Text.Rtf
      Project.Text.ActiveItem.Text = rtbText_Items_Properties_Basic_Text.Text.TrimEnd(ControlChars.Lf)
    End Sub

    ''' <summary>
    ''' ShowTextFormatter returns True when its edits are accepted. Reloading Rtf into the box
    ''' raises TextChanged, which stores the box's RTF and plain text back on the active item while
    ''' userFired is True.
    ''' </summary>
    Private Sub cmdText_Items_Properties_Basic_ColourEditor_Click(sender As Object, e As EventArgs) Handles cmdText_Items_Properties_Basic_ColourEditor.Click
      If Common.Forms.ShowTextFormatter(Project.Text.ActiveItem) Then
        rtbText_Items_Properties_Basic_Text.Rtf = Project.Text.ActiveItem.TextRTF
      End If
    End Sub

#End Region

#Region "Position"

    ''' <summary>
    ''' Shared handler for the 3×3 position grid; each radio button maps to one pair of horizontal
    ''' and vertical alignments passed to SetAlignments. The sender is cast to MetroRadioButton, so
    ''' only those buttons may be wired here.
    ''' </summary>
    Private Sub radText_Items_Properties_Position_CheckedChanged(sender As Object, e As EventArgs) Handles radText_Items_Properties_Position_TopLeft.CheckedChanged, radText_Items_Properties_Position_TopCentre.CheckedChanged, radText_Items_Properties_Position_TopRight.CheckedChanged, radText_Items_Properties_Position_MiddleLeft.CheckedChanged, radText_Items_Properties_Position_MiddleCentre.CheckedChanged, radText_Items_Properties_Position_MiddleRight.CheckedChanged, radText_Items_Properties_Position_BottomLeft.CheckedChanged, radText_Items_Properties_Position_BottomCentre.CheckedChanged, radText_Items_Properties_Position_BottomRight.CheckedChanged
      If Not userFired Then Return
      Dim r As RadioButton = DirectCast(sender, VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton)
      If r Is radText_Items_Properties_Position_TopLeft Then
        Project.Text.ActiveItem.SetAlignments(TextLayer.HorizontalAlignment.Left, TextLayer.VerticalAlignment.Top)
      ElseIf r Is radText_Items_Properties_Position_TopCentre Then
        Project.Text.ActiveItem.SetAlignments(TextLayer.HorizontalAlignment.Centre, TextLayer.VerticalAlignment.Top)
      ElseIf r Is radText_Items_Properties_Position_TopRight Then
        Project.Text.ActiveItem.SetAlignments(TextLayer.HorizontalAlignment.Right, TextLayer.VerticalAlignment.Top)
      ElseIf r Is radText_Items_Properties_Position_MiddleLeft Then
        Project.Text.ActiveItem.SetAlignments(TextLayer.HorizontalAlignment.Left, TextLayer.VerticalAlignment.Middle)
      ElseIf r Is radText_Items_Properties_Position_MiddleCentre Then
        Project.Text.ActiveItem.SetAlignments(TextLayer.HorizontalAlignment.Centre, TextLayer.VerticalAlignment.Middle)
      ElseIf r Is radText_Items_Properties_Position_MiddleRight Then
        Project.Text.ActiveItem.SetAlignments(TextLayer.HorizontalAlignment.Right, TextLayer.VerticalAlignment.Middle)
      ElseIf r Is radText_Items_Properties_Position_BottomLeft Then
        Project.Text.ActiveItem.SetAlignments(TextLayer.HorizontalAlignment.Left, TextLayer.VerticalAlignment.Bottom)
      ElseIf r Is radText_Items_Properties_Position_BottomCentre Then
        Project.Text.ActiveItem.SetAlignments(TextLayer.HorizontalAlignment.Centre, TextLayer.VerticalAlignment.Bottom)
      ElseIf r Is radText_Items_Properties_Position_BottomRight Then
        Project.Text.ActiveItem.SetAlignments(TextLayer.HorizontalAlignment.Right, TextLayer.VerticalAlignment.Bottom)
      End If

      ' Choosing a preset position locks the custom X and Y boxes; the Enabled checks avoid
      ' re-setting a property that is already False.
      If numText_Items_Properties_Position_Custom_X.Enabled Then numText_Items_Properties_Position_Custom_X.Enabled = False
      If numText_Items_Properties_Position_Custom_Y.Enabled Then numText_Items_Properties_Position_Custom_Y.Enabled = False

      ' Shows the active item's X and Y after SetAlignments. Both values must lie within each
      ' box's Minimum and Maximum or the assignment throws. A changed value raises ValueChanged
      ' with userFired still True, so the handlers below store it on the item again and redraw.
      numText_Items_Properties_Position_Custom_X.Value = Project.Text.ActiveItem.X
      numText_Items_Properties_Position_Custom_Y.Value = Project.Text.ActiveItem.Y
    End Sub

    ''' <summary>
    ''' The boxes' Enabled state follows the Custom radio before the guard, so it stays correct even
    ''' when code checks the radio; only a user change switches the item to Custom alignment.
    ''' </summary>
    Private Sub radText_Items_Properties_Position_Custom_CheckedChanged(sender As Object, e As EventArgs) Handles radText_Items_Properties_Position_Custom.CheckedChanged
      numText_Items_Properties_Position_Custom_X.Enabled = radText_Items_Properties_Position_Custom.Checked
      numText_Items_Properties_Position_Custom_Y.Enabled = radText_Items_Properties_Position_Custom.Checked
      If Not userFired Then Return
      Project.Text.ActiveItem.SetAlignments(TextLayer.HorizontalAlignment.Custom, TextLayer.VerticalAlignment.Custom)
    End Sub

    ''' <summary>
    ''' Writes the rounded custom X onto the active item and redraws; Convert.ToInt32 rounds half to
    ''' even.
    ''' </summary>
    Private Sub numText_Items_Properties_Position_Custom_X_ValueChanged(sender As Object, e As EventArgs) Handles numText_Items_Properties_Position_Custom_X.ValueChanged
      If Not userFired Then Return
      Project.Text.ActiveItem.X = Convert.ToInt32(numText_Items_Properties_Position_Custom_X.Value)
      Project.Document.Active.Draw()
    End Sub

    ''' <summary>
    ''' Same as X, for the vertical coordinate.
    ''' </summary>
    Private Sub numText_Items_Properties_Position_Custom_Y_ValueChanged(sender As Object, e As EventArgs) Handles numText_Items_Properties_Position_Custom_Y.ValueChanged
      If Not userFired Then Return
      Project.Text.ActiveItem.Y = Convert.ToInt32(numText_Items_Properties_Position_Custom_Y.Value)
      Project.Document.Active.Draw()
    End Sub

#End Region

#End Region

#End Region

#Region "Images"


#Region "Items"

    ''' <summary>
    ''' Same selection pattern as the text list: the row's Tag holds the ImageLayer.ImageItem, and
    ''' no selection clears Project.Images.ActiveItem.
    ''' </summary>
    Private Sub lvwImages_Items_List_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvwImages_Items_List.SelectedIndexChanged
      Project.Images.ActiveItem = If(lvwImages_Items_List.SelectedItems.Count > 0, CType(lvwImages_Items_List.SelectedItems(0).Tag, ImageLayer.ImageItem), Nothing)
      lvwImages_Items_List.MoveItemArrowsUpdate(cmdImages_Items_List_MoveUp, cmdImages_Items_List_MoveDown, Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Guarded like the text list, so only user ticks change the image item's IsEnabled.
    ''' </summary>
    Private Sub lvwImages_Items_List_ItemChecked(sender As Object, e As ItemCheckedEventArgs) Handles lvwImages_Items_List.ItemChecked
      If Not userFired Then Return
      CType(e.Item.Tag, ImageLayer.ImageItem).IsEnabled = e.Item.Checked
    End Sub

    ''' <summary>
    ''' Filenames are filtered to PNG, GIF and JPG, with an All Files option. LoadAsImage returns
    ''' Nothing for files it cannot read, and the image is loaded as 32-bit premultiplied ARGB.
    ''' </summary>
    Private Sub cmdImages_Items_List_Add_Click(sender As Object, e As EventArgs) Handles cmdImages_Items_List_Add.Click
      dlgOpen.Title = "Select an image..."
      dlgOpen.Filter = "Supported Images (*.png;*.gif;*.jpg)|*.png;*.gif;*.jpg|All Files (*.*)|*.*"
      If dlgOpen.ShowDialog(Me) <> DialogResult.OK Then Return
      Dim image = dlgOpen.FileName.LoadAsImage(System.Drawing.Imaging.PixelFormat.Format32bppPArgb)
      If image Is Nothing Then
        Startup.App.Message("The selected file does not appear to be a valid image.", Nothing, MessageBoxButtons.OK, MessageBoxIcon.Hand, "\t\")
        Return
      End If
      ' CType(image, Bitmap) requires the loaded image to be a Bitmap at run time.
      Dim bmp = CType(image, Bitmap)
      Dim id = New ImageLayer.ImageItem(Project.Layers.GetImageLayer)
      ' The item is named after the file without its extension, so a file named logo.png yields
      ' "logo"; its size is taken from the loaded image.
      id.Name = IO.Path.GetFileNameWithoutExtension(dlgOpen.FileName)
      id.Image = bmp
      id.Width = image.Width
      id.Height = image.Height
      ' Unlike the text add, the row is created, the model item is added, and only then is the row
      ' selected.
      Dim lvwi As ListViewItem = id.Initialise(lvwImages_Items_List)
      Project.Layers.GetImageLayer.ImageSettings.Items.Add(id)
      lvwi.Select(False)
      Project.Document.Active.Draw()
    End Sub

    ''' <summary>
    ''' Needs a selected row; the active image item is removed from the layer's Items and its row
    ''' from the list.
    ''' </summary>
    Private Sub cmdImages_Items_List_Remove_Click(sender As Object, e As EventArgs) Handles cmdImages_Items_List_Remove.Click
      Project.Layers.GetImageLayer().ImageSettings.Items.Remove(Project.Images.ActiveItem)
      lvwImages_Items_List.SelectedItems(0).Remove()
      Project.Document.Active.Draw()
    End Sub

    ''' <summary>
    ''' Mirrors the ListView move into the owning ImageSettings.Items with Remove then Insert at
    ''' NewIndex, exactly as the text list does.
    ''' </summary>
    Private Sub cmdImages_Items_List_MoveUp_Click(sender As Object, e As EventArgs) Handles cmdImages_Items_List_MoveUp.Click
      Dim Result = lvwImages_Items_List.MoveItemUp()
      If Result Is Nothing Then Return
      Dim changing = Project.Images.ActiveItem
      changing.Parent.ImageSettings.Items.Remove(changing)
      changing.Parent.ImageSettings.Items.Insert(Result.NewIndex, changing)
      Project.Document.Active.Draw()
    End Sub

    ''' <summary>
    ''' Down move with the same remove and insert at NewIndex; Nothing from MoveItemDown means the
    ''' row did not move.
    ''' </summary>
    Private Sub cmdImages_Items_List_MoveDown_Click(sender As Object, e As EventArgs) Handles cmdImages_Items_List_MoveDown.Click
      Dim Result = lvwImages_Items_List.MoveItemDown()
      If Result Is Nothing Then Return
      Dim changing = Project.Images.ActiveItem
      changing.Parent.ImageSettings.Items.Remove(changing)
      changing.Parent.ImageSettings.Items.Insert(Result.NewIndex, changing)
      Project.Document.Active.Draw()
    End Sub

#End Region

#Region "Properties"

#Region "Position"

    ''' <summary>
    ''' The rounded X is stored on the active item, then copied into the X trackbar with userFired
    ''' cleared so handlers that test the flag ignore that change. The trackbar's Value must lie
    ''' within its Minimum and Maximum or the assignment throws.
    ''' </summary>
    Private Sub numImages_Items_PositionX_ValueChanged(sender As Object, e As EventArgs) Handles numImages_Items_PositionX.ValueChanged
      If Not userFired Then Return
      Project.Images.ActiveItem.X = Convert.ToInt32(numImages_Items_PositionX.Value)
      userFired = False
      trkImages_Items_PositionX.Value = Project.Images.ActiveItem.X
      userFired = True
    End Sub


#End Region

#End Region

#End Region

  End Class
End Namespace
