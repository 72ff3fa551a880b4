Imports System.Drawing.Drawing2D
Imports System.IO
Imports VellaZa.Suite.Controls
Imports VellaZa.Suite.Controls.ExtensionMethods
Imports Gx = Glassix
Imports Gxl = Glassix.Types.Layers
Imports SectionFlags = Glassix.Types.SettingsClasses.Session.SectionFlags

Namespace Glassix

    ''' <summary>
    ''' One test a Glassix job (../shared/JOBS.md), on the real main window as Startup joins it,
    ''' driving its controls as a user does and checking the document and the output image.
    ''' </summary>
    <Collection("GUI")>
    Public Class GlassixJobTests

        ''' <summary>
        ''' Returns the backdrop layer's settings as their own type. DirectCast throws
        ''' InvalidCastException if the layer holds another settings type, so a mismatch fails the
        ''' test at once.
        ''' </summary>
        Private Shared Function Backdrop(ByVal run As GlassixRun) As Gxl.BackgroundBackdropLayer.BackgroundBackdropLayerSettings
            Return DirectCast(run.Layer(Of Gxl.BackgroundBackdropLayer).Settings, Gxl.BackgroundBackdropLayer.BackgroundBackdropLayerSettings)
        End Function

        ''' <summary>
        ''' Applies the same cast to the border layer's settings.
        ''' </summary>
        Private Shared Function Border(ByVal run As GlassixRun) As Gxl.ForegroundBorderLayer.ForegroundBorderLayerSettings
            Return DirectCast(run.Layer(Of Gxl.ForegroundBorderLayer).Settings, Gxl.ForegroundBorderLayer.ForegroundBorderLayerSettings)
        End Function

        ''' <summary>
        ''' Single fails when no row, or more than one row, carries the text, so a name that appears
        ''' twice in a list is caught as well.
        ''' </summary>
        Private Shared Function Row(ByVal list As ListView, ByVal text As String) As ListViewItem
            Return list.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = text)
        End Function

        ''' <summary>
        ''' Flattens the output bitmap row by row: index i maps to x = i Mod width and y = i \
        ''' width, so with a width of 350, i = 351 is pixel (1, 1). Two snapshots are equal only
        ''' when the size and every pixel match.
        ''' </summary>
        Private Shared Function Snapshot(ByVal run As GlassixRun) As Integer()
            Dim b = run.Doc.ImageData.Bitmap
            Return Enumerable.Range(0, b.Width * b.Height).Select(Function(i) b.GetPixel(i Mod b.Width, i \ b.Width).ToArgb()).ToArray()
        End Function

        ''' <summary>Adds logo.png (10x10, red left half, blue right half) through the Images Add button and its Open dialog.</summary>
        Private Shared Function AddImage(ByVal run As GlassixRun) As Gxl.ImageLayer.ImageItem
            Dim png = Path.Combine(run.DataFolder, "logo.png")
            ' The 10×10 image is cleared to red and its columns 5 to 9 are filled blue, so the
            ' left half is red and the right half blue.
            GlassixRun.SavePng(png, 10, 10, Sub(b)
                                                Using g = Graphics.FromImage(b)
                                                    g.Clear(Color.Red)
                                                    g.FillRectangle(Brushes.Blue, 5, 0, 5, 10)
                                                End Using
                                            End Sub)
            ' The file name is set before the click because the Open dialog, once accepted by the
            ' handler below, hands this name to the program.
            run.Main.dlgOpen.FileName = png
            ' The handler is registered first so that it is waiting when the click opens the
            ' dialog.
            run.Expect(AddressOf GlassixRun.Accept)
            run.Main.cmdImages_Items_List_Add.PerformClick()
            ' The project's active item is taken to be the one just added.
            Return Gx.Project.Images.ActiveItem
        End Function

        Private Shared Function IsRed(ByVal c As Color) As Boolean
            ' The loose thresholds let a blended or smoothed red still count, while rejecting dark
            ' red and colours with strong green or blue, such as orange or magenta.
            Return c.R > 200 AndAlso c.G < 80 AndAlso c.B < 80
        End Function

        <Fact>
        Public Sub J01_StartOpensTheMainWindowAndClosingSavesTheSettings()
            ' data is the settings folder the program uses once XDG_CONFIG_HOME points at folder.
            ' The settings written there below are read and then rewritten by this start.
            Dim folder = GuiRun.NewFolder(), data = Path.Combine(folder, "Glassix")
            Dim scanlines = Path.Combine(data, "Data", "Graphics", "Scanlines")
            Directory.CreateDirectory(scanlines)
            ' Writes one scanline image, 1×2 with its top pixel black. Its file name yields the
            ' list entry "Light" that is checked below.
            GlassixRun.SavePng(Path.Combine(scanlines, "Shadow Mask_Light.png"), 1, 2, Sub(b) b.SetPixel(0, 0, Color.Black))
            ' Writes a settings file holding one advanced value. After closing, the same value
            ' must still be present in the rewritten file.
            File.WriteAllText(Path.Combine(data, "Settings.jso"), "{""Advanced"":{""CheckForUpdateFrequency"":3}}")
            Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", folder)
            ' Under the test host the program's folder is the test host's: its font is put there for this start.
            Dim fonts = Path.Combine(Application.StartupPath, "Fonts"), madeFonts = Not Directory.Exists(fonts)
            Directory.CreateDirectory(fonts)
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Fonts", "visitor1.ttf"), Path.Combine(fonts, "visitor1.ttf"), True)
            ' The form and the shown values are kept in outer variables because they are read
            ' after the window has closed.
            Dim m As Gx.Forms.Main = Nothing, shown As Object() = Nothing
            Try
                Using gui As New GuiRun()
                    gui.StartMain(Sub() Gx.Startup.Main({}), Function() Gx.Common.Forms.Main,
                                  Function(f)
                                      m = DirectCast(f, Gx.Forms.Main)
                                      ' These are read while the window is up: the section count,
                                      ' active section, quality and gradient-direction counts,
                                      ' scanline list, preset menu, preview visibility and size,
                                      ' and the update timer.
                                      shown = {m.lvwSections.Items.Count, m.ActiveSection, m.cboProject_Layers_Quality.Items.Count,
                                               m.cboForeground_Highlight_Properties_GradientDirection.Items.Count,
                                               String.Join(",", m.lvwBackground_Scanlines_List.Items.Cast(Of ListViewItem).Select(Function(i) i.Text)),
                                               String.Join(",", m.ctxProject_Settings_Presets.Items.Cast(Of ToolStripItem).Select(Function(i) i.Text)),
                                               Gx.Common.Forms.Preview.Visible, Gx.Common.Forms.Preview.picImage.Image.Size, m.tmrCheckForUpdate.Enabled}
                                      Return True
                                  End Function)
                End Using
            Finally
                If madeFonts Then Directory.Delete(fonts, True)
            End Try
            Assert.Equal(New Object() {10, SectionFlags.Information_License, 3, 4, "<none>,Light", "Userbar,Banner,Badges,Buttons", True, New Size(350, 19), True}, shown)
            ' After the window closes, neither timer is left running.
            Assert.False(m.tmrCheckForUpdate.Enabled OrElse m.tmrRegisteredPluginVersionCheck.Enabled)
            ' The space after the colon shows the program wrote the file out again, keeping the
            ' value 3 it was given.
            Assert.Contains("""CheckForUpdateFrequency"": 3", File.ReadAllText(Path.Combine(data, "Settings.jso")))
            ' One start counts as one launch.
            Assert.Contains("""LaunchCount"": 1", File.ReadAllText(Path.Combine(data, "Framework.jso")))
        End Sub

        <Fact>
        Public Sub J02_EachSectionBringsItsPanelToFrontAndIsRemembered()
            Using run As New GlassixRun()
                Dim m = run.Main
                ' Maps each of the ten section flags to the panel it should bring forward.
                Dim panels As New Dictionary(Of SectionFlags, Control) From {
                    {SectionFlags.Information_About, m.panelInformation_About}, {SectionFlags.Information_License, m.panelInformation_License},
                    {SectionFlags.Project_Settings, m.panelProject_Settings}, {SectionFlags.Project_Layers, m.panelProject_Layers},
                    {SectionFlags.Background_Backdrop, m.panelBackground_Backdrop}, {SectionFlags.Background_Scanlines, m.panelBackground_Scanlines},
                    {SectionFlags.Foreground_Highlight, m.panelForeground_Highlight}, {SectionFlags.Foreground_Border, m.panelForeground_Border},
                    {SectionFlags.Text_Items, m.panelText_Items}, {SectionFlags.Images_Items, m.panelImages_Items}}
                For Each item As ListViewItem In m.lvwSections.Items
                    item.Select(False)
                    ' The item's Tag carries its flag, which must equal the section the session
                    ' remembers.
                    Dim flag = DirectCast(item.Tag, SectionFlags)
                    Assert.Equal(flag, run.Doc.Session.LastSelected_Section)
                    ' In Windows Forms, child index 0 is the front of the z-order, so the parent
                    ' must show this panel above its siblings.
                    Assert.Equal(0, panels(flag).Parent.Controls.GetChildIndex(panels(flag)))
                    ' Each flag is removed once, so a section reached twice would throw on the
                    ' dictionary lookup. The empty check after the loop proves that all ten panels
                    ' were reached.
                    panels.Remove(flag)
                Next
                Assert.Empty(panels)
            End Using
        End Sub

        <Fact>
        Public Sub J03_AboutShowsItsLabelsChecksForUpdateAndTheMenuButtonOpensTheProjectMenu()
            Using run As New GlassixRun()
                Dim m = run.Main
                Assert.Equal("CPU: x86", m.labInformation_About_Cpu.Text)
                Assert.Contains("2017", m.labInformation_About_ReleaseDate.Text)
                Assert.Equal(Application.ProductVersion.Substring(0, 4), m.labInformation_About_Version.Text)

                ' The documentation link hands its address to xdg-open: here a script first on PATH that writes it down.
                Dim bin = GlassixRun.NewFolder(), opened = Path.Combine(bin, "opened"), searchPath = Environment.GetEnvironmentVariable("PATH")
                ' The script writes its first argument to a .part file and then renames it. The
                ' file named opened therefore appears only once its content is complete.
                File.WriteAllText(Path.Combine(bin, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" > """ & opened & ".part"" && mv """ & opened & ".part"" """ & opened & """" & vbLf)
                ' The script must be executable before the PATH search will run it.
                Process.Start("chmod", "+x " & Path.Combine(bin, "xdg-open")).WaitForExit()
                ' The colon is the Unix PATH separator. PATH is restored in Finally whether or not
                ' the link opens.
                Environment.SetEnvironmentVariable("PATH", bin & ":" & searchPath)
                Try
                    GlassixRun.ClickLink(m.lnkInformation_About_Documentation)
                    ' WaitFor polls because the launched process writes the file some time after
                    ' the click.
                    Assert.True(GlassixRun.WaitFor(Function() File.Exists(opened)))
                Finally
                    Environment.SetEnvironmentVariable("PATH", searchPath)
                End Try
                ' The trailing line feed comes from echo.
                Assert.Equal("http://suite-vendor.example/products/glassix/documentation/" & vbLf, File.ReadAllText(opened))

                ' The window button is reached by its member name, and its OnClick is raised
                ' directly, as a click on it would do.
                GlassixRun.Raise(GlassixRun.Member(m, "menuWindowButton"), "OnClick", EventArgs.Empty)
                Assert.True(GlassixRun.WaitFor(Function() m.ctxMenu.Visible))
                Assert.Equal({"Load Project...", "Save Project", "Save Project As..."}, m.ctxMenu.Items.OfType(Of ToolStripMenuItem).Select(Function(i) i.Text))
                ' The menu is closed so it does not stay open during the update check.
                m.ctxMenu.Close()

                ' The served reply carries the version 9.9 on its first line, and the update check
                ' reports it.
                GlassixRun.Serve("http://vellaza.com/glassix?view=version", "9.9" & vbLf & "Sharper bars.")
                ' The message shown by the check is answered with OK.
                run.Expect(Sub(f) f.DialogResult = DialogResult.OK)
                GlassixRun.ClickLink(m.labInformation_About_CheckForUpdate)
                ' Exactly one message is shown, and it names the newer version.
                Assert.StartsWith("Check for Update: Glassix 9.9 is available", run.Messages.Single())
            End Using
        End Sub

        <Fact>
        Public Sub J04_RegistrationShowsTheDemoEditionWithItsNoticesAndPurchaseLink()
            Using run As New GlassixRun()
                Dim m = run.Main
                ' No registration is set up, so the edition is Demo and License is the remembered
                ' section.
                Assert.Equal(Gx.Common.Features.Editions.Demo, Gx.Common.Features.Edition)
                Assert.Equal(SectionFlags.Information_License, run.Doc.Session.LastSelected_Section)
                Assert.Equal("Demo Version", m.labInformation_License_Edition.Text)
                Assert.NotEmpty(m.labInformation_License_Notice1.Text)
                ' In the Demo, both the second notice and the purchase link are shown.
                Assert.True(m.labInformation_License_Notice2.Visible)
                Assert.True(m.lnkInformation_License_Purchase.Visible)
                Assert.Equal("http://suite-vendor.example/glassix/purchase/", run.App.Locations.Web.Custom("Purchase"))
            End Using
        End Sub

        <Fact>
        Public Sub J05_SizePresetsAndInformationReachTheDocument()
            Using run As New GlassixRun()
                Dim m = run.Main
                ' The preset file named by the AppData-Presets location holds eight presets in
                ' JSON.
                Dim presets = Newtonsoft.Json.JsonConvert.DeserializeObject(Of List(Of Gx.Types.Preset))(File.ReadAllText(run.App.Locations.File.Custom("AppData-Presets")))
                Assert.Equal(8, presets.Count)

                ' Setting only the width keeps the height of 19, and both the metadata and the
                ' drawn bitmap follow at once.
                m.numProject_Settings_Width.Value = 200
                Assert.Equal(New Size(200, 19), run.Doc.Metadata.Size)
                Assert.Equal(New Size(200, 19), run.Doc.ImageData.Bitmap.Size)

                Dim banner = m.ctxProject_Settings_Presets.Items.OfType(Of ToolStripMenuItem).Single(Function(i) i.Text = "Banner")
                ' The "Full" entry under "Banner" sets 468×60, and the preview image follows.
                banner.DropDownItems.Cast(Of ToolStripItem).Single(Function(i) i.Text = "Full").PerformClick()
                Assert.Equal(New Size(468, 60), run.Doc.Metadata.Size)
                Assert.Equal(New Size(468, 60), run.Preview.picImage.Image.Size)

                ' Each information box writes straight into the document's Information as its text
                ' changes.
                m.txtProject_Settings_Information_Name.Text = "My bar"
                m.txtProject_Settings_Information_Author.Text = "Me"
                m.txtProject_Settings_Information_Email.Text = "me@mail.example"
                m.txtProject_Settings_Information_Website.Text = "http://www.example/"
                m.txtProject_Settings_Information_Description.Text = "A bar"
                Dim info = run.Doc.Information
                Assert.Equal({"My bar", "Me", "me@mail.example", "http://www.example/", "A bar"}, {info.Name, info.Author, info.Email, info.Website, info.Description})
            End Using
        End Sub

        <Fact>
        Public Sub J06_LayerListHidesMovesAndSetsOpacityQualityAndFilters()
            Using run As New GlassixRun()
                Dim m = run.Main, list = m.lvwProject_Layers_List
                ' The list shows the layers in document order, with index 0 drawn first, so Border
                ' at index 5 is drawn last, on top.
                Assert.Equal({"Backdrop", "Scanlines", "Image", "Text", "Highlight", "Border"}, list.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                Dim frame = run.Layer(Of Gxl.ForegroundBorderLayer).Settings

                ' Pixel (0, 11) lies on the border, which is black.
                Assert.Equal(Color.Black.ToArgb(), run.Pixel(0, 11).ToArgb())
                ' Unchecking row 5 hides the border layer, so the same pixel then shows what lies
                ' beneath it.
                list.Items(5).Checked = False
                Assert.False(frame.IsVisible)
                Dim bare = run.Pixel(0, 11)
                Assert.NotEqual(Color.Black.ToArgb(), bare.ToArgb())
                list.Items(5).Checked = True

                list.Items(5).Select(False)
                ' The border's current bitmap is kept to show that the opacity change replaces it.
                Dim drawn = run.Layer(Of Gxl.ForegroundBorderLayer).Bitmap
                m.trkProject_Layers_Opacity.Value = 50
                Assert.Equal(0.5F, frame.Opacity)
                ' A disposed GDI+ Bitmap throws ArgumentException on Width, which shows the old
                ' layer bitmap was disposed when the layer was redrawn.
                Assert.Throws(Of ArgumentException)(Function() drawn.Width)
                ' At half opacity the black border roughly halves the green beneath: with bare.G =
                ' 100 the pixel comes to about 50, inside the range 20 to 80.
                Assert.InRange(CInt(run.Pixel(0, 11).G), 20, bare.G - 20)

                ' Index 2 of the quality box is High, which also appears in the row's third
                ' column.
                m.cboProject_Layers_Quality.SelectedIndex = 2
                Assert.Equal(Gx.Types.Document.Qualities.High, frame.Quality)
                Assert.Equal("High", list.Items(5).SubItems(2).Text)

                ' Blurring the border must change pixel (1, 11) as well.
                Dim inside = run.Pixel(1, 11)
                m.chkProject_Layers_FiltersAndEffects_Blur.Checked = True
                Assert.True(frame.BlurEnabled)
                Assert.NotEqual(inside.ToArgb(), run.Pixel(1, 11).ToArgb())

                ' The backdrop: in the Demo it stays visible and in place, its opacity and blur locked.
                list.Items(0).Select(False)
                ' Opacity, blur and move-down are all disabled while the backdrop is selected.
                Assert.False(m.trkProject_Layers_Opacity.Enabled OrElse m.chkProject_Layers_FiltersAndEffects_Blur.Enabled OrElse m.cmdProject_Layers_List_MoveDown.Enabled)
                run.Expect(Sub(f) f.DialogResult = DialogResult.OK)
                ' Trying to hide the backdrop shows a message, and the row is checked again,
                ' leaving the layer visible.
                list.Items(0).Checked = False
                Assert.Contains("cannot be hidden", run.Messages.Single())
                Assert.True(list.Items(0).Checked AndAlso run.Layer(Of Gxl.BackgroundBackdropLayer).Settings.IsVisible)
                m.chkProject_Layers_FiltersAndEffects_Greyscale.Checked = True
                ' With greyscale on, pixel (100, 15) of the output has equal red, green and blue.
                Dim grey = run.Pixel(100, 15)
                Assert.True(grey.R = grey.G AndAlso grey.G = grey.B, grey.ToString())

                list.Items(1).Select(False)
                ' Moving Scanlines down from index 1 puts it at index 2, both in the document's
                ' layers and in the list.
                m.cmdProject_Layers_List_MoveDown.PerformClick()
                Assert.IsType(Of Gxl.BackgroundScanlineLayer)(run.Doc.Layers(2))
                Assert.Equal("Scanlines", list.Items(2).Text)
            End Using
        End Sub

        <Fact>
        Public Sub J07_BackdropSimpleAndAdvancedPanelsSetItsGradient()
            Using run As New GlassixRun()
                Dim m = run.Main, s = Backdrop(run)
                ' With a vertical red-to-blue gradient, pixels in one row match across x, and
                ' lower rows are bluer.
                m.radBackground_Backdrop_Simple_GradientDirection_Vertical.PerformClick()
                GlassixRun.Pick(m.labBackground_Backdrop_Simple_GradientProperties_StartColour, Color.Red)
                GlassixRun.Pick(m.labBackground_Backdrop_Simple_GradientProperties_EndColour, Color.Blue)
                Assert.Equal(LinearGradientMode.Vertical, s.GradientDirection)
                Assert.Equal(Color.Red.ToArgb(), s.GradientStartColor.ToArgb())
                Assert.Equal(run.Pixel(60, 17).ToArgb(), run.Pixel(160, 17).ToArgb())
                ' Row 17 lies below row 11, so its blue must be higher by more than 40.
                Assert.True(run.Pixel(60, 17).B > run.Pixel(60, 11).B + 40)

                m.labBackground_Backdrop_Simple_GradientProperties_StartEndColour_Swap.PerformClick()
                Assert.Equal({Color.Blue.ToArgb(), Color.Red.ToArgb()}, {s.GradientStartColor.ToArgb(), s.GradientEndColor.ToArgb()})
                ' Whatever colours the randomiser picks, the swatches and the settings must agree.
                m.labBackground_Backdrop_Simple_GradientProperties_StartEndColour_Randomise.PerformClick()
                Assert.Equal(m.labBackground_Backdrop_Simple_GradientProperties_StartColour.SwatchColor, s.GradientStartColor)
                Assert.Equal(m.labBackground_Backdrop_Simple_GradientProperties_EndColour.SwatchColor, s.GradientEndColor)

                ' The Advanced link switches the gradient type. Its list starts with three stops,
                ' and Add makes four.
                GlassixRun.ClickLink(m.lnkBackground_Backdrop_Menu_Advanced)
                Assert.Equal(Gxl.BackgroundBackdropLayer.BackgroundBackdropLayerSettings.GradientTypes.Advanced, s.GradientType)
                Assert.Equal(3, m.lvwBackground_Backdrop_Advanced_List.Items.Count)
                m.cmdBackground_Backdrop_Advanced_List_Add.PerformClick()
                Assert.Equal(4, s.AdvancedGradients.Count)
                m.trkBackground_Backdrop_Advanced_Position.Value = 80
                GlassixRun.Pick(m.labBackground_Backdrop_Advanced_Colour, Color.Red)
                ' The stop at index 2 takes position 0.8 from the trackbar value of 80.
                Assert.Equal(0.8F, s.AdvancedGradients(2).Position)
                ' x = 280 is 0.8 of the 350-pixel width, where the red stop sits.
                Assert.True(IsRed(run.Pixel(280, 17)), run.Pixel(280, 17).ToString())
                m.cmdBackground_Backdrop_Advanced_List_Remove.PerformClick()
                Assert.Equal(3, s.AdvancedGradients.Count)
                ' Removing the stop takes the red out of that pixel again.
                Assert.False(IsRed(run.Pixel(280, 17)))

                ' A project whose black first stop is disabled starts with the yellow-green one.
                Dim dark = run.Pixel(2, 17)
                ' The stop is changed in the settings directly, bypassing the form, so the
                ' document has to be drawn again by hand.
                s.AdvancedGradients(0).IsEnabled = False
                run.Doc.Draw()
                ' Without the first stop, pixel (2, 17) near the left edge gains more than 40 in
                ' green.
                Assert.True(run.Pixel(2, 17).G > dark.G + 40, run.Pixel(2, 17).ToString())
            End Using
        End Sub

        <Fact>
        Public Sub J08_ScanlinesAreScannedListedAndChosen()
            Using run As New GlassixRun()
                ' ActiveScanlineGroupName joins the group and the entry with a colon.
                Dim m = run.Main, s = run.Layer(Of Gxl.BackgroundScanlineLayer).ScanlineSettings
                Assert.Equal("Shadow Mask:Light", s.ActiveScanlineGroupName)
                ' The Light pattern darkens row 12 against row 13 by more than 50 in green.
                Assert.True(run.Pixel(60, 12).G < run.Pixel(60, 13).G - 50)

                Row(m.lvwBackground_Scanlines_List, "Thin").Select(False)
                Assert.Equal("Lines:Thin", s.ActiveScanlineGroupName)
                ' Thin lines vary along x: columns 60 and 61 differ in red by more than 50, while
                ' rows 12 and 13 of column 61 stay within 8 of each other.
                Assert.True(run.Pixel(60, 13).R < run.Pixel(61, 13).R - 50)
                Assert.InRange(CInt(run.Pixel(61, 12).G) - run.Pixel(61, 13).G, -8, 8)

                Row(m.lvwSections, "Scanlines").Select(False)
                ' Opening the Scanlines section leaves two images in the list's image list.
                Assert.Equal(2, m.imlBackground_Scanlines_List.Images.Count)
            End Using
        End Sub

        <Fact>
        Public Sub J09_HighlightStyleDirectionColoursPositionAndLockedAlphas()
            Using run As New GlassixRun()
                Dim m = run.Main, h = run.Layer(Of Gxl.ForegroundHighlightLayer).HighlightSettings
                ' Pixels near the top and bottom are taken before the direction changes; both must
                ' differ afterwards.
                Dim top = run.Pixel(60, 3), bottom = run.Pixel(60, 13)
                m.radForeground_Highlight_Direction_Bottom.PerformClick()
                Assert.Equal(Gxl.ForegroundHighlightLayer.HighlightDirection.Bottom, h.Direction)
                Assert.NotEqual(top.ToArgb(), run.Pixel(60, 3).ToArgb())
                Assert.NotEqual(bottom.ToArgb(), run.Pixel(60, 13).ToArgb())

                GlassixRun.Pick(m.labForeground_Highlight_Properties_StartColour, Color.Red)
                GlassixRun.Pick(m.labForeground_Highlight_Properties_EndColour, Color.Blue)
                ' Swapping exchanges the two picked colours.
                m.labForeground_Highlight_Properties_SwapStartEndColours.PerformClick()
                Assert.Equal({Color.Blue.ToArgb(), Color.Red.ToArgb()}, {h.StartColor.ToArgb(), h.EndColor.ToArgb()})
                ' Index 1 of the gradient-direction box is Vertical.
                m.cboForeground_Highlight_Properties_GradientDirection.SelectedIndex = 1
                Assert.Equal(LinearGradientMode.Vertical, h.GradientDirection)
                ' The position moves the highlight down only: a value of 2 gives the offset (0,
                ' 2).
                m.numForeground_Highlight_Properties_Position.Value = 2
                Assert.Equal(New Point(0, 2), h.PositionOffset)

                ' The lock is a picture box, so its OnClick is raised directly.
                GlassixRun.Raise(m.picForeground_Highlight_Properties_StartEndAlpha_Lock, "OnClick", EventArgs.Empty)
                Assert.True(h.AlphaLocked)
                ' With the alphas locked, the start alpha carries the end alpha and its trackbar
                ' along with it.
                m.trkForeground_Highlight_Properties_StartAlpha.Value = 120
                Assert.Equal({120, 120, 120}, {h.StartAlpha, h.EndAlpha, m.trkForeground_Highlight_Properties_EndAlpha.Value})

                ' Moved down 2 rows, the top half keeps its 9 rows; a taller bar gets a taller half; the style None draws none.
                m.radForeground_Highlight_Direction_Top.PerformClick()
                ' On a 19-pixel bar the top half is 9 rows. Moved down 2, it covers rows 2 to 10,
                ' so row 11 is transparent.
                Assert.Equal(0, run.Layer(Of Gxl.ForegroundHighlightLayer).Bitmap.GetPixel(60, 11).A)
                ' At a height of 40, the half reaches past row 15.
                m.numProject_Settings_Height.Value = 40
                Assert.NotEqual(0, run.Layer(Of Gxl.ForegroundHighlightLayer).Bitmap.GetPixel(60, 15).A)
                h.Style = Gxl.ForegroundHighlightLayer.HighlightStyles.None
                ' Row 5, which lay inside the half before, is transparent once the style is None.
                Assert.Equal(0, run.Layer(Of Gxl.ForegroundHighlightLayer).Bitmap.GetPixel(60, 5).A)

                ' The second style radio maps to HalfCurved.
                m.radForeground_Highlight_Styles_02.PerformClick()
                Assert.Equal(Gxl.ForegroundHighlightLayer.HighlightStyles.HalfCurved, h.Style)
            End Using
        End Sub

        <Fact>
        Public Sub J10_EachBorderStyleDrawsAsChosenAndTheColoursSwap()
            Using run As New GlassixRun()
                Dim m = run.Main, b = Border(run)
                ' The radios and styles are listed in the same order, so index i pairs each radio
                ' with the style it must set.
                Dim radios = {m.radForeground_Border_Styles_None, m.radForeground_Border_Styles_SingleSolid, m.radForeground_Border_Styles_SingleDotted,
                              m.radForeground_Border_Styles_SingleDash, m.radForeground_Border_Styles_Single3D, m.radForeground_Border_Styles_DoubleSolid}
                Dim styles = {GradientPanel.BorderFlags.None, GradientPanel.BorderFlags.SingleSolid, GradientPanel.BorderFlags.SingleDotted,
                              GradientPanel.BorderFlags.SingleDash, GradientPanel.BorderFlags.Single3D, GradientPanel.BorderFlags.DoubleSolid}
                Dim images As New List(Of String)
                For i = 0 To 5
                    radios(i).PerformClick()
                    Assert.Equal(styles(i), b.BorderStyle)
                    images.Add(String.Join(",", Snapshot(run)))
                Next
                ' Six distinct snapshots mean every style, None included, draws a different image.
                Assert.Equal(6, images.Distinct().Count())

                GlassixRun.Pick(m.labForeground_Border_Properties_StartColour, Color.Red)
                Assert.Equal(Color.Red.ToArgb(), b.BorderColor1.ToArgb())
                ' Swapping moves the red start colour into the second border colour.
                m.cmdForeground_Border_Properties_Swap_StartEndColours.PerformClick()
                Assert.Equal(Color.Red.ToArgb(), b.BorderColor2.ToArgb())
            End Using
        End Sub

        <Fact>
        Public Sub J11_TextItemsAreAddedEditedPlacedAndColouredInTheTextFormatter()
            Using run As New GlassixRun()
                Dim m = run.Main, items = run.Layer(Of Gxl.TextLayer).TextSettings.TextItems
                m.cmdText_Items_List_Add.PerformClick()
                ' The layer starts with one text item, so Add makes two, and the new item becomes
                ' active.
                Assert.Equal(2, items.Count)
                Dim item = Gx.Project.Text.ActiveItem
                Assert.Same(items(1), item)
                m.rtbText_Items_Properties_Basic_Text.Text = "Bar"
                Assert.Equal("Bar", item.Text)
                ' The text box updates both the item and its row in the list.
                Assert.Equal("Bar", m.lvwText_Items_List.Items(1).Text)

                m.radText_Items_Properties_Position_TopLeft.PerformClick()
                ' TopLeft places the item at (6, 5). Custom then takes X from its numeric box.
                Assert.Equal({6, 5}, {item.X, item.Y})
                m.radText_Items_Properties_Position_Custom.PerformClick()
                m.numText_Items_Properties_Position_Custom_X.Value = 40
                Assert.Equal(40, item.X)

                ' Nothing selected in the formatter: the solid colour goes to the whole text.
                run.Expect(Sub(f)
                               ' The handler runs on the formatter once it opens. It picks red as
                               ' the solid colour and clicks Use.
                               GlassixRun.Pick(DirectCast(f, Gx.Forms.TextFormatter).labSolid_Colour, Color.Red)
                               GlassixRun.Click(f, "Use")
                           End Sub)
                m.cmdText_Items_Properties_Basic_ColourEditor.PerformClick()
                ' The red colour reaches the item's RTF colour table.
                Assert.Contains("\red255\green0\blue0", item.TextRTF)
                ' At least one pixel in columns 40 to 69 and rows 0 to 18 must be red, since the
                ' text starts at the X of 40 set above.
                Assert.Contains(Enumerable.Range(40, 30).SelectMany(Function(x) Enumerable.Range(0, 19).Select(Function(y) run.Pixel(x, y))), AddressOf IsRed)

                ' Opened again, the caret put after the text as a click there puts it: the formatter stays, with both swatches red, and a solid colour recolours the whole text.
                Dim seen As Object() = Nothing, recoloured As Boolean() = Nothing, kept As Integer
                ' The handler only records values; they are asserted after the click returns.
                run.Expect(Sub(f)
                               Dim tf = DirectCast(f, Gx.Forms.TextFormatter)
                               tf.rtbText.SelectionStart = tf.rtbText.TextLength
                               ' Pump lets pending messages run, so the formatter reacts to the
                               ' caret move before its state is read.
                               GlassixRun.Pump()
                               seen = {tf.Visible, tf.labGradient_Start.SwatchColor.ToArgb(), tf.labGradient_End.SwatchColor.ToArgb(), tf.rtbText.SelectionStart = tf.rtbText.TextLength}
                               GlassixRun.Pick(tf.labSolid_Colour, Color.Blue)
                               ' After blue is picked, blue is in the RTF and red is gone from it.
                               recoloured = {tf.rtbText.Rtf.Contains("\red0\green0\blue255"), tf.rtbText.Rtf.Contains("\red255\green0\blue0")}
                               ' The last two letters selected, the end colour and then the start colour picked: the first letter keeps its blue.
                               tf.rtbText.Select(1, 2)
                               GlassixRun.Pick(tf.labGradient_End, Color.Lime)
                               GlassixRun.Pick(tf.labGradient_Start, Color.Red)
                               tf.rtbText.Select(0, 1)
                               ' The colour of the first letter is read back after the gradient is
                               ' applied.
                               kept = tf.rtbText.SelectionColor.ToArgb()
                               tf.radMode_Outline.Checked = True
                               GlassixRun.Pick(tf.labGradient_Start, Color.Blue)
                               GlassixRun.Pick(tf.labGradient_End, Color.Lime)
                               ' Cancel must discard every change made in this trip, so the item
                               ' keeps no blue.
                               GlassixRun.Click(f, "Cancel")
                           End Sub)
                m.cmdText_Items_Properties_Basic_ColourEditor.PerformClick()
                Assert.Equal({True, Color.Red.ToArgb(), Color.Red.ToArgb(), True}, seen)
                Assert.Equal({True, False}, recoloured)
                Assert.Equal(Color.Blue.ToArgb(), kept)
                Assert.DoesNotContain("\red0\green0\blue255", item.TextRTF)

                ' Three more trips, each a gradient and Use: the line feeds after the text do not pile up, and the last gradient (yellow to green) is applied.
                Dim endings As New List(Of Boolean), first As Color
                For Each c In {Color.Blue, Color.Red, Color.Yellow}
                    run.Expect(Sub(f)
                                   Dim tf = DirectCast(f, Gx.Forms.TextFormatter)
                                   ' Each trip records whether the text arrives with two line
                                   ' feeds at its end.
                                   endings.Add(tf.rtbText.Text.EndsWith(vbLf & vbLf))
                                   GlassixRun.Pick(tf.labGradient_Start, c)
                                   GlassixRun.Pick(tf.labGradient_End, Color.Lime)
                                   tf.rtbText.Select(0, 1)
                                   ' Only the last trip's value survives, from the yellow-to-lime
                                   ' gradient, so this first letter is near yellow.
                                   first = tf.rtbText.SelectionColor
                                   GlassixRun.Click(f, "Use")
                               End Sub)
                    m.cmdText_Items_Properties_Basic_ColourEditor.PerformClick()
                Next
                Assert.Equal({False, False, False}, endings)
                Assert.True(first.R > 200 AndAlso first.G > 200 AndAlso first.B < 50, first.ToString())

                ' Remove takes out the active item, leaving the first one.
                m.cmdText_Items_List_Remove.PerformClick()
                Assert.Equal(1, items.Count)
            End Using
        End Sub

        <Fact>
        Public Sub J12_ImageItemsAreAddedMovedSizedRotatedAndFaded()
            Using run As New GlassixRun()
                Dim m = run.Main
                Dim item = AddImage(run)
                ' The name is the file name without its extension, and the size is the file's
                ' 10×10.
                Assert.Equal({"logo", "10", "10"}, {item.Name, item.Width.ToString(), item.Height.ToString()})

                ' X is set through its numeric box and Y through its trackbar.
                m.numImages_Items_PositionX.Value = 20
                m.trkImages_Items_PositionY.Value = 8
                Assert.Equal({20, 8}, {item.X, item.Y})
                ' The image now spans x 20 to 29 and y 8 to 17. Its red half covers x 20 to 24, so
                ' (22, 12) is red.
                Assert.True(IsRed(run.Pixel(22, 12)))
                ' Width 20 stretches the image over x 20 to 39: red up to 29 and blue from 30, so
                ' x 28 is red and x 35 fully blue.
                m.numImages_Items_Width.Value = 20
                Assert.True(IsRed(run.Pixel(28, 12)))
                Assert.Equal(255, run.Pixel(35, 12).B)
                ' Turned 180 degrees, the halves swap sides, putting blue at x 26.
                m.numImages_Items_Rotation.Value = 180
                Assert.Equal(180.0F, item.Rotation)
                Assert.Equal(255, run.Pixel(26, 12).B)
                ' At half opacity the backdrop shows through, leaving the red channel at (26, 13)
                ' between 60 and 200.
                m.trkImages_Items_Opacity.Value = 50
                Assert.Equal(50, item.Opacity)
                Assert.InRange(CInt(run.Pixel(26, 13).R), 60, 200)
            End Using
        End Sub

        <Fact>
        Public Sub J13_LayersAreCompositedInOrderIntoTheOutputImage()
            Using run As New GlassixRun()
                Dim back = run.Layer(Of Gxl.BackgroundBackdropLayer).Bitmap
                ' Pixel (100, 15) of the output equals the backdrop's, so no layer above it
                ' changes that pixel.
                Assert.Equal(back.GetPixel(100, 15).ToArgb(), run.Pixel(100, 15).ToArgb())
                ' a is the scanline pixel's alpha as a fraction. The output green must equal
                ' scan.G × a + back.G × (1 − a) within 3; for example, scan.G = 0, back.G = 200
                ' and a = 0.5 give 100, so the allowed range is 97 to 103.
                Dim scan = run.Layer(Of Gxl.BackgroundScanlineLayer).Bitmap.GetPixel(100, 12), a = scan.A / 255
                Assert.InRange(run.Pixel(100, 12).G, scan.G * a + back.GetPixel(100, 12).G * (1 - a) - 3, scan.G * a + back.GetPixel(100, 12).G * (1 - a) + 3)
                Assert.Equal(Color.Black.ToArgb(), run.Pixel(0, 11).ToArgb())

                ' The border moved to the bottom of the list is covered by the opaque backdrop.
                Dim list = run.Main.lvwProject_Layers_List
                list.Items(5).Select(False)
                ' Five moves up take Border from index 5 to index 0, which is drawn first.
                For i = 1 To 5
                    run.Main.cmdProject_Layers_List_MoveUp.PerformClick()
                Next
                Assert.IsType(Of Gxl.ForegroundBorderLayer)(run.Doc.Layers(0))
                ' Under the opaque backdrop, the output pixel is the backdrop's own.
                Assert.Equal(back.GetPixel(0, 11).ToArgb(), run.Pixel(0, 11).ToArgb())
            End Using
        End Sub

        <Fact>
        Public Sub J14_PreviewShowsTheImageAndSavesItInEachFormatAndToTheClipboard()
            Using run As New GlassixRun()
                Dim p = run.Preview
                ' A width of 120 with the default height of 19 reaches the preview at once.
                run.Main.numProject_Settings_Width.Value = 120
                Assert.Equal(New Size(120, 19), p.picImage.Image.Size)
                Assert.Equal(run.Pixel(50, 15).ToArgb(), DirectCast(p.picImage.Image, Bitmap).GetPixel(50, 15).ToArgb())
                Assert.False(p.saveWindowButton.Enabled)

                ' The PNG through the menu item and its Save dialog, the other formats through the
                ' code behind the dialog's other file types.
                Dim folder = GlassixRun.NewFolder()
                ' The name has no extension; saving as PNG adds ".png", giving bar1.png.
                p.dlgSave.FileName = Path.Combine(folder, "bar1")
                run.Expect(AddressOf GlassixRun.Accept)
                p.ctxSave_ToFile.PerformClick()
                Dim formats = {Gx.Types.Document.ImageFormats.Jpeg, Gx.Types.Document.ImageFormats.Tiff, Gx.Types.Document.ImageFormats.Bitmap, Gx.Types.Document.ImageFormats.Exr, Gx.Types.Document.ImageFormats.Pnm}
                For i = 0 To 4
                    ' The five other formats go to bar2 to bar6, and each save must return True.
                    Assert.True(Gx.Project.Document.SaveImageToFile(Path.Combine(folder, "bar" & (i + 2)), formats(i)))
                Next
                ' extensions(i − 1) belongs to bar i, from png for bar1 to pnm for bar6, and each
                ' file must be non-empty.
                Dim extensions = {"png", "jpg", "tif", "bmp", "exr", "pnm"}
                For i = 1 To 6
                    Assert.True(New FileInfo(Path.Combine(folder, "bar" & i & "." & extensions(i - 1))).Length > 0, extensions(i - 1))
                Next
                ' The saved PNG keeps the 120×19 size.
                Using png = Image.FromFile(Path.Combine(folder, "bar1.png"))
                    Assert.Equal(New Size(120, 19), png.Size)
                End Using

                p.ctxSave_ToClipboard.PerformClick()
                ' Mono reads no image back from the X clipboard: its X11 driver holds the one it put there.
                Dim clipboard = GetType(Form).Assembly.GetType("System.Windows.Forms.XplatUIX11").GetField("Clipboard", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing)
                Assert.Equal(New Size(120, 19), DirectCast(clipboard.GetType().GetMethod("GetImage").Invoke(clipboard, Nothing), Image).Size)
            End Using
        End Sub

        <Fact>
        Public Sub J15_SaveProjectAsThenLoadGivesTheSameDocument()
            ' The project file outlives the first run, so the second run can load it.
            Dim file = Path.Combine(GlassixRun.NewFolder(), "bar.gdp")
            ' image holds the first run's output, to compare with the loaded project's output.
            Dim image As Integer()
            Using run As New GlassixRun()
                Dim m = run.Main
                ' Each change below touches a different part of the document, so the reload checks
                ' each part.
                m.numProject_Settings_Width.Value = 120
                m.radForeground_Border_Styles_SingleDash.PerformClick()
                m.radBackground_Backdrop_Simple_GradientDirection_Vertical.PerformClick()
                m.radForeground_Highlight_Direction_Bottom.PerformClick()
                Row(m.lvwBackground_Scanlines_List, "Thin").Select(False)
                m.txtProject_Settings_Information_Name.Text = "Saved bar"
                m.lvwText_Items_List.Items(0).Select(False)
                m.rtbText_Items_Properties_Basic_Text.Text = "Saved"
                ' The new image item's X is set on the item directly.
                AddImage(run).X = 30
                m.dlgSave.FileName = file
                run.Expect(AddressOf GlassixRun.Accept)
                ' Save Project As uses the file name set on the dialog just before the click.
                m.ctxMenu_SaveProjectAs.PerformClick()
                Assert.True(IO.File.Exists(file))
                image = Snapshot(run)
            End Using

            ' A fresh run starts from defaults, so every value below must come from the file.
            Using run As New GlassixRun()
                Dim m = run.Main
                m.dlgOpen.FileName = file
                run.Expect(AddressOf GlassixRun.Accept)
                m.ctxMenu_LoadProject.PerformClick()
                run.UseInstalledFont()
                Assert.Equal(file, run.Doc.Metadata.FileName)
                Assert.Equal(New Size(120, 19), run.Doc.ImageData.Bitmap.Size)
                ' NumericUpDown.Value is a Decimal, hence 120D.
                Assert.Equal(120D, m.numProject_Settings_Width.Value)
                Assert.Equal(GradientPanel.BorderFlags.SingleDash, Border(run).BorderStyle)
                Assert.Equal(LinearGradientMode.Vertical, Backdrop(run).GradientDirection)
                Assert.Equal("Lines:Thin", run.Layer(Of Gxl.BackgroundScanlineLayer).ScanlineSettings.ActiveScanlineGroupName)
                Assert.Equal("Saved bar", run.Doc.Information.Name)
                Assert.Equal("Saved", run.Layer(Of Gxl.TextLayer).TextSettings.TextItems.Single().Text)
                Dim logo = run.Layer(Of Gxl.ImageLayer).ImageSettings.Items.Single()
                Assert.Equal({"logo", "10", "10", "30"}, {logo.Name, logo.Width.ToString(), logo.Height.ToString(), logo.X.ToString()})
                ' The image itself is stored in the project: pixel (2, 2) is in the red half and
                ' (7, 7) in the blue half.
                Assert.Equal({Color.Red.ToArgb(), Color.Blue.ToArgb()}, {logo.Image.GetPixel(2, 2).ToArgb(), logo.Image.GetPixel(7, 7).ToArgb()})
                ' The whole output matches the first run's output pixel for pixel.
                Assert.Equal(image, Snapshot(run))

                ' The file is deleted, and Save Project, with no dialog handler registered, writes
                ' it again at the loaded path.
                IO.File.Delete(file)
                m.ctxMenu_SaveProject.PerformClick()
                Assert.True(IO.File.Exists(file))
            End Using
        End Sub

        <Fact>
        Public Sub J16_UpdateTimerAsksOnFirstLaunchChecksWhenDueAndThePluginTimerKeepsTheWindow()
            ' A launch count of 0 makes this the first launch, when the program asks whether to
            ' check for updates.
            Using run As New GlassixRun(launchCount:=0)
                ' Answering No turns the startup check off, and WaitFor polls until that happens.
                run.Expect(Sub(f) GlassixRun.Click(f, "No"))
                Assert.True(GlassixRun.WaitFor(Function() Not run.Settings.Startup.CheckForUpdate))
                Assert.Contains("first time", run.Messages.Single())
                ' The plugin timer is off, while the main window stays shown.
                Assert.False(run.Main.tmrRegisteredPluginVersionCheck.Enabled)
                Assert.True(run.Main.Visible)
            End Using

            ' The last check is set eight days back before the start. A check then becomes due, so
            ' it must record a time within the last minute and leave the startup check on.
            Using run As New GlassixRun(Sub(r) r.Settings.Advanced.LastCheckedForUpdate = Date.Now.AddDays(-8))
                Assert.True(GlassixRun.WaitFor(Function() run.Settings.Advanced.LastCheckedForUpdate.Value > Date.Now.AddMinutes(-1)))
                Assert.True(run.Settings.Startup.CheckForUpdate)
            End Using
        End Sub

    End Class

End Namespace
