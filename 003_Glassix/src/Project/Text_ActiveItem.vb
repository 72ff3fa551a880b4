' Pushes the selected text item into the main form's text properties panel whenever the selection
' changes. The setter stores the item, then rewrites the text box, position radio buttons, custom
' X and Y fields and the remove button. With Nothing it clears the text, zeroes X and Y and
' disables the editing controls.
Imports Glassix.Types
Imports Glassix.Types.Layers.TextLayer

Namespace Project
  Partial Friend Class Text

#Region " Active Item "
    Friend Shared Property ActiveItem As TextItem
      Get
        Return _activeItem
      End Get
      Set(value As TextItem)
        _activeItem = value
        With Common.Forms.Main
          ' userFired is held False for every control change below and set back to True at the
          ' end.
          .userFired = False
          Dim Active As Boolean = (ActiveItem IsNot Nothing)

          .rtbText_Items_Properties_Basic_Text.Rtf = If(Active, ActiveItem.TextRTF, "")

          .labText_Items_Properties_Basic_Text.Enabled = Active
          .rtbText_Items_Properties_Basic_Text.Enabled = Active
          .cmdText_Items_Properties_Basic_ColourEditor.Enabled = Active

          .panelText_Items_Properties.Enabled = Active

          If ActiveItem IsNot Nothing Then
            ' When neither axis is Custom, exactly one of these nine lines matches; for example,
            ' Centre with Middle checks MiddleCentre.
            If _activeItem.AlignmentHorizontal = HorizontalAlignment.Left AndAlso _activeItem.AlignmentVertical = VerticalAlignment.Top Then .radText_Items_Properties_Position_TopLeft.Checked = True
            If _activeItem.AlignmentHorizontal = HorizontalAlignment.Centre AndAlso _activeItem.AlignmentVertical = VerticalAlignment.Top Then .radText_Items_Properties_Position_TopCentre.Checked = True
            If _activeItem.AlignmentHorizontal = HorizontalAlignment.Right AndAlso _activeItem.AlignmentVertical = VerticalAlignment.Top Then .radText_Items_Properties_Position_TopRight.Checked = True
            If _activeItem.AlignmentHorizontal = HorizontalAlignment.Left AndAlso _activeItem.AlignmentVertical = VerticalAlignment.Middle Then .radText_Items_Properties_Position_MiddleLeft.Checked = True
            If _activeItem.AlignmentHorizontal = HorizontalAlignment.Centre AndAlso _activeItem.AlignmentVertical = VerticalAlignment.Middle Then .radText_Items_Properties_Position_MiddleCentre.Checked = True
            If _activeItem.AlignmentHorizontal = HorizontalAlignment.Right AndAlso _activeItem.AlignmentVertical = VerticalAlignment.Middle Then .radText_Items_Properties_Position_MiddleRight.Checked = True
            If _activeItem.AlignmentHorizontal = HorizontalAlignment.Left AndAlso _activeItem.AlignmentVertical = VerticalAlignment.Bottom Then .radText_Items_Properties_Position_BottomLeft.Checked = True
            If _activeItem.AlignmentHorizontal = HorizontalAlignment.Centre AndAlso _activeItem.AlignmentVertical = VerticalAlignment.Bottom Then .radText_Items_Properties_Position_BottomCentre.Checked = True
            If _activeItem.AlignmentHorizontal = HorizontalAlignment.Right AndAlso _activeItem.AlignmentVertical = VerticalAlignment.Bottom Then .radText_Items_Properties_Position_BottomRight.Checked = True

            ' Custom on either axis selects Custom, for example Left with a Custom vertical,
            ' because none of the nine lines above can match in that case.
            If _activeItem.AlignmentHorizontal = HorizontalAlignment.Custom OrElse
             _activeItem.AlignmentVertical = VerticalAlignment.Custom Then .radText_Items_Properties_Position_Custom.Checked = True
            ' X and Y are editable only in Custom mode; with no item this step is skipped and
            ' their Enabled flags are left as they were.
            .numText_Items_Properties_Position_Custom_X.Enabled = .radText_Items_Properties_Position_Custom.Checked
            .numText_Items_Properties_Position_Custom_Y.Enabled = .radText_Items_Properties_Position_Custom.Checked
          End If

          ' The values are written even when the fields are disabled, so they hold the item's
          ' stored position in every mode. A NumericUpDown throws if the value falls outside its
          ' Minimum and Maximum.
          .numText_Items_Properties_Position_Custom_X.Value = If(_activeItem IsNot Nothing, _activeItem.X, 0)
          .numText_Items_Properties_Position_Custom_Y.Value = If(_activeItem IsNot Nothing, _activeItem.Y, 0)

          .cmdText_Items_List_Remove.Enabled = Active
          .userFired = True
        End With
      End Set
    End Property

#End Region

  End Class

End Namespace
