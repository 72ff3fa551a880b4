Imports System.IO
Imports VellaZa.Suite.Controls.ExtensionMethods
Imports Gx = Glassix
Imports Gxl = Glassix.Types.Layers

Namespace Glassix

    ''' <summary>The rules the Glassix jobs rest on: Demo limits, presets, project files, scanline names.</summary>
    <Collection("GUI")>
    Public Class GlassixRuleTests

        ''' <summary>
        ''' Hides the second layer and moves the opacity trackbar to 30, saves, then loads the file
        ''' through the Load Project menu. The loaded scanline layer must come back visible and at
        ''' full opacity, even though the file stored IsVisible false.
        ''' </summary>
        <Fact>
        Public Sub DemoForcesTheScanlineLayerVisibleAndOpaqueWhenAProjectLoads()
            Using run As New GlassixRun()
                Dim list = run.Main.lvwProject_Layers_List
                list.Items(1).Checked = False
                list.Items(1).Select(False)
                run.Main.trkProject_Layers_Opacity.Value = 30
                Dim file = Path.Combine(run.DataFolder, "hidden.gdp")
                Assert.True(run.Doc.Save(file))
                ' This check proves the hidden state really reached the file, so the visible
                ' result after loading cannot come from a file that never stored it.
                Assert.Contains("""IsVisible"":false", IO.File.ReadAllText(file))

                run.Main.dlgOpen.FileName = file
                ' This is queued before the click because PerformClick does not return until the
                ' open dialog closes. The GuiRun timer hands that dialog to Accept, which presses
                ' its Open button with the file name set above.
                run.Expect(AddressOf GlassixRun.Accept)
                run.Main.ctxMenu_LoadProject.PerformClick()
                Dim loaded = run.Layer(Of Gxl.BackgroundScanlineLayer).Settings
                Assert.True(loaded.IsVisible)
                Assert.Equal(1.0F, loaded.Opacity)
            End Using
        End Sub

        <Fact>
        Public Sub PresetsComeFromTheirFileWhenOneExistsAndDisabledOnesAreLeftOut()
            Dim json = "[{""Name"":""Tiny"",""Group"":""Mine"",""Size"":""40, 10""},{""Name"":""Off"",""Group"":""Hidden"",""Size"":""9, 9"",""IsEnabled"":false}]"
            ' The configure action runs inside GlassixRun before the main form is created, so the
            ' form reads this presets file as it starts.
            Using run As New GlassixRun(Sub(r) IO.File.WriteAllText(r.App.Locations.File.Custom("AppData-Presets"), json))
                Dim menu = run.Main.ctxProject_Settings_Presets
                ' Only Mine appears at the top of the menu, because the Hidden group's only preset
                ' has IsEnabled false.
                Assert.Equal({"Mine"}, menu.Items.Cast(Of ToolStripItem).Select(Function(i) i.Text))
                ' Clicking Tiny, the first entry under Mine, sets the document size from its Size
                ' text "40, 10".
                DirectCast(menu.Items(0), ToolStripMenuItem).DropDownItems(0).PerformClick()
                Assert.Equal(New Size(40, 10), run.Doc.Metadata.Size)
                ' Reading and applying the presets leaves the file's text exactly as written.
                Assert.Equal(json, IO.File.ReadAllText(run.App.Locations.File.Custom("AppData-Presets")))
            End Using
        End Sub

        <Fact>
        Public Sub AFileThatIsNotAProjectIsReportedAndTheDocumentKept()
            Using run As New GlassixRun()
                Dim file = Path.Combine(run.DataFolder, "notes.gdp")
                IO.File.WriteAllText(file, "not a project")
                Dim before = run.Doc
                run.Main.dlgOpen.FileName = file
                run.Expect(AddressOf GlassixRun.Accept)
                ' Both expectations take any caption, so they match in the order they were added.
                ' The open dialog goes to Accept, and the error message box that follows is closed
                ' with OK.
                run.Expect(Sub(f) f.DialogResult = DialogResult.OK)
                run.Main.ctxMenu_LoadProject.PerformClick()
                Assert.Contains("error loading", run.Messages.Last())
                ' The same instance shows that the failed load leaves the active document object
                ' in place.
                Assert.Same(before, run.Doc)
            End Using
        End Sub

        <Fact>
        Public Sub AProjectHoldingAWatermarkLayerLoadsAndItsImageFollowsTheSize()
            Using run As New GlassixRun()
                run.Doc.Layers.Add(New Gxl.WatermarkLayer(run.Doc))
                Dim file = Path.Combine(run.DataFolder, "marked.gdp")
                Assert.True(run.Doc.Save(file))
                Dim before = run.Doc
                run.Main.dlgOpen.FileName = file
                run.Expect(AddressOf GlassixRun.Accept)
                run.Main.ctxMenu_LoadProject.PerformClick()
                Assert.NotSame(before, run.Doc)
                Dim field = GetType(Gxl.WatermarkLayer).GetField("watermarkImage", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Dim image = DirectCast(field.GetValue(run.Layer(Of Gxl.WatermarkLayer)), Bitmap)
                run.Main.numProject_Settings_Width.Value = 120
                ' Reading Width of a disposed GDI+ image throws ArgumentException. So the bitmap
                ' held before the width became 120 was disposed, and the one read again afterwards
                ' is 122 wide.
                Assert.Throws(Of ArgumentException)(Function() image.Width)
                Assert.Equal(122, DirectCast(field.GetValue(run.Layer(Of Gxl.WatermarkLayer)), Bitmap).Width)
            End Using
        End Sub

        <Fact>
        Public Sub ScanlineGroupAndNameComeFromTheFileNameUpToItsSecondUnderscore()
            ' Adds two files next to the two that GlassixRun always writes: Plain has no
            ' underscore and Grid_Fine_Extra has two.
            Using run As New GlassixRun(Sub(r)
                                            Dim folder = r.App.Locations.Path.Custom("AppData-Data-Graphics-Scanlines")
                                            GlassixRun.SavePng(Path.Combine(folder, "Plain.png"), 1, 1, Sub(b) b.SetPixel(0, 0, Color.Red))
                                            GlassixRun.SavePng(Path.Combine(folder, "Grid_Fine_Extra.png"), 1, 1, Sub(b) b.SetPixel(0, 0, Color.Red))
                                        End Sub)
                ' Each name splits at its first underscore into Group:Name, and everything from
                ' the second underscore on is dropped. So Grid_Fine_Extra gives Grid:Fine, Shadow
                ' Mask_Light gives Shadow Mask:Light, and Plain keeps its bare name. The list also
                ' holds an empty entry and is alphabetical, not in the order the files were
                ' written.
                Assert.Equal({"", "Grid:Fine", "Lines:Thin", "Plain", "Shadow Mask:Light"}, Gx.Project.Scanlines.Items.Select(Function(s) s.GroupName))
                Dim plain = run.Main.lvwBackground_Scanlines_List.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "Plain")
                ' A name without an underscore leaves its list item in no ListView group.
                Assert.Null(plain.Group)
            End Using
        End Sub

    End Class

End Namespace
