' Keeps the shared list of named canvas-size presets, loads it from a JSON file in application
' data, and builds a grouped context menu from it. Load must run before PopulatePresets or Save,
' since both read List. When loading yields Nothing, the built-in defaults are used and written
' back, so the file exists afterward. Each menu item carries its Preset in Tag, and clicking it
' copies that preset's width and height into the main form's project size fields.
Imports Glassix.Types
Imports VellaZa.Suite.Core
Imports VellaZa.Suite.Core.ExtensionMethods
Imports VellaZa.Suite.FileSystem.IO

Namespace Project
  <Xml.Serialization.XmlType("Project.Presets")>
  Friend Class Presets

    Friend Shared Property List As List(Of Preset)

#Region " Load "
    Friend Shared Sub Load()
      List = New List(Of Preset)()
      ' The path comes from the "AppData-Presets" key registered in Startup.Setup_Locations, so
      ' that setup must already have run.
      List = File.Serializer.LoadJson(Of List(Of Preset))(Startup.App.Locations.File.Custom("AppData-Presets"), File.Serializer.SerializerOptions.None)
      If List Is Nothing Then
        List = CreateDefault()
        Save()
      End If
    End Sub
#End Region

#Region " Save "
    Friend Shared Sub Save()
      List.SaveAsJson(Startup.App.Locations.File.Custom("AppData-Presets"), File.Serializer.SerializerOptions.Indented)
    End Sub

    Private Shared Function CreateDefault() As List(Of Preset)
      Return New List(Of Preset) From {
        New Preset("Userbar", "Standard", 350, 19),
        New Preset("Banner", "Full", 468, 60),
        New Preset("Banner", "Half", 234, 60),
        New Preset("Banner", "Vertical", 120, 240),
        New Preset("Badges", "Website", 88, 31),
        New Preset("Buttons", "Square", 125, 125),
        New Preset("Buttons", "Half", 120, 60),
        New Preset("Buttons", "Program", 81, 24)
      }
    End Function
#End Region

#Region " Populate "
    ''' <summary>
    ''' Groups appear in the order of their first enabled preset; the defaults give Userbar, Banner,
    ''' Badges, Buttons, with Banner holding Full, Half and Vertical. A group whose presets are all
    ''' disabled gets no menu entry. The dictionary lives only for this call, so calling it again on
    ''' the same menu adds a second set of group items.
    ''' </summary>
    Friend Shared Sub PopulatePresets(menu As ContextMenuStrip)
      Dim dictMenus As New Dictionary(Of String, ToolStripMenuItem)
      For Each preset In List
        If preset.IsEnabled Then
          ' The padded shortcut text pushes the size to the right edge of the item, showing for
          ' example "468x60" for Banner Full.
          Dim newItem = New ToolStripMenuItem(
          String.Format("{0}", preset.Name)) With
          {.ShortcutKeyDisplayString = String.Format("          {0}x{1}", preset.Size.Width.ToString(), preset.Size.Height.ToString()),
           .Tag = preset}
          AddHandler newItem.Click, AddressOf ctxProject_Settings_Presets_Click

          Dim parentItem = If(dictMenus.ContainsKey(preset.Group), dictMenus(preset.Group), Nothing)
          If parentItem Is Nothing Then
            parentItem = New ToolStripMenuItem(preset.Group)
            dictMenus.Add(preset.Group, parentItem)
            menu.Items.Add(parentItem)
          End If
          parentItem.DropDownItems.Add(newItem)
        End If
      Next
    End Sub

    Private Shared Sub ctxProject_Settings_Presets_Click(sender As Object, e As EventArgs)
      If TypeOf sender Is ToolStripMenuItem Then
        Dim selectedPreset As Preset = DirectCast(DirectCast(sender, ToolStripMenuItem).Tag, Preset)
        If selectedPreset IsNot Nothing Then
          ' Setting a NumericUpDown Value outside its Minimum and Maximum throws, so each preset
          ' size must fit the ranges of these fields.
          Common.Forms.Main.numProject_Settings_Width.Value = selectedPreset.Size.Width
          Common.Forms.Main.numProject_Settings_Height.Value = selectedPreset.Size.Height
        End If
      End If
    End Sub
#End Region

  End Class

End Namespace
