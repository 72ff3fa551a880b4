' Builds the catalogue of scanline patterns from PNG files in the data folder, shows it in a
' grouped list view and renders a tiled thumbnail for each entry. Scan must run first, because
' Display, GetScanlineByGroupName and UpdateThumbnails all walk Items. List items and thumbnails
' are tied together by GroupName: Display uses it as each item's ImageKey and UpdateThumbnails
' stores the image under the same key.
Imports VellaZa.Suite.Core
Imports VellaZa.Suite.Core.ExtensionMethods
Imports VellaZa.Suite.Core.ExtensionMethodsStringEmpty
Imports VellaZa.Suite.FileSystem.IO
Imports Glassix.Types
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging

Namespace Project
  <Xml.Serialization.XmlType("Project.Scanlines")>
  Friend Class Scanlines

    Friend Shared Items As List(Of Scanline)

#Region " Scan "
    ''' <summary>
    ''' Items is cleared rather than replaced when it already exists, so anything holding the list
    ''' sees the new contents; the blank entry always comes first.
    ''' </summary>
    Friend Shared Sub Scan()
      If Items Is Nothing Then
        Items = New List(Of Scanline)
      Else
        Items.Clear()
      End If

      ' Create the blank scanline
      Items.Add(New Scanline(True))

      ' Add any existing scanlines
      Dim scanlineFiles = Directory.GetFilesFast(Startup.App.Locations.Path.Custom("AppData-Data-Graphics-Scanlines"), "*.png", 0)
      If Not scanlineFiles.Items.Count = 0 Then
        For Each scanlineFile In scanlineFiles.Items
          Dim newScanline As Scanline = New Scanline(scanlineFile)
          If newScanline IsNot Nothing Then Items.Add(newScanline)
        Next
      End If
    End Sub
#End Region

#Region " Display "
    Friend Shared Sub Display(listView As VellaZa.Suite.Controls.ListView)
      listView.BeginUpdate()
      listView.Items.Clear()
      For Each scanlineItem In Items
        Dim item As New ListViewItem(scanlineItem.Name) With {
          .ImageKey = scanlineItem.GroupName,
          .Tag = scanlineItem
        }
        ' Entries with an empty Group are added without a list view group.
        If Not scanlineItem.Group.IsEmpty Then item.Group = listView.GetOrCreateGroup(scanlineItem.Group)
        listView.Items.Add(item)
      Next
      listView.EndUpdate()
      listView.SetGroupState(VellaZa.Suite.Controls.ListView.ListViewGroupState.Collapsible)
    End Sub
#End Region

#Region " Utility "
    ''' <summary>
    ''' Names are compared case-insensitively through invariant upper-casing; the first match wins,
    ''' and Nothing is returned when none match.
    ''' </summary>
    Friend Shared Function GetScanlineByGroupName(groupName As String) As Scanline
      For Each scanlineItem In Items
        If scanlineItem.GroupName.ToUpperInvariant() = groupName.ToUpperInvariant() Then Return scanlineItem
      Next
      Return Nothing
    End Function
#End Region

#Region " Thumbnails "
    ''' <summary>
    ''' Scanlines without a bitmap get no image, so their list items show no thumbnail.
    ''' </summary>
    Friend Shared Sub UpdateThumbnails()
      With Common.Forms.Main.imlBackground_Scanlines_List
        .Images.Clear()
        For Each scanlineItem In Items
          If scanlineItem.Bitmap IsNot Nothing Then
            ' The bitmap is premultiplied ARGB and cleared to transparent, so areas the pattern
            ' leaves untouched stay see-through.
            Dim thumbnail As Bitmap = New Bitmap(.ImageSize.Width, .ImageSize.Height, PixelFormat.Format32bppPArgb)
            Dim tBrush As TextureBrush = New TextureBrush(scanlineItem.Bitmap, WrapMode.Tile)
            Using g As Graphics = Graphics.FromImage(thumbnail)
              g.Clear(Color.Transparent)
              g.FillRectangle(tBrush, 0, 0, .ImageSize.Width, .ImageSize.Height)
            End Using
            tBrush.Dispose()
            ' When a background scanline layer exists, the thumbnail takes on that layer's
            ' opacity; the Using block disposes the unfaded bitmap once the faded copy has
            ' replaced it.
            If Layers.GetBackgroundScanlineLayer IsNot Nothing Then
              Using opaque As Bitmap = thumbnail
                thumbnail = opaque.Opacity(Layers.GetBackgroundScanlineLayer.Settings.Opacity)
              End Using
            End If
            .Images.Add(scanlineItem.GroupName, thumbnail)
          End If
        Next
      End With
      Common.Forms.Main.lvwBackground_Scanlines_List.Refresh()
    End Sub
#End Region

  End Class

End Namespace
