' Builds and refreshes the main window: a theme renderer, cue banners, a grouped section list and
' quality and gradient combo boxes, followed by layer settings copied onto preview gradient
' panels. Setup_Main must run first, because it creates the shared SectionHeaders and Sections
' dictionaries that AddSection and SelectSection read. The Set…WithinControls methods each fetch a
' layer from the project and, only when that layer exists, push its settings onto groups of panels
' through private helpers. Help opens documentation addresses in the system browser, and Messages
' asks yes/no questions whose answers steer startup. Plugins and Update wire the plugin host to
' the main form and start an update check.
Imports Glassix.Common
Imports Glassix.Common.Messages
Imports Glassix.Types

Imports VellaZa.Suite.Controls
Imports VellaZa.Suite.Controls.ExtensionMethods
Imports VellaZa.Suite.Core.ExtensionMethodsStringEmpty

Namespace Common

    ''' <summary>
    ''' Shared UI state and setup routines for the main form; every member is Shared, so the two
    ''' caches are global to the process.
    ''' </summary>
    Friend Class Gui

        ''' <summary>
        ''' Maps each section header flag to its list view group; filled in Setup_Main before any
        ''' section is added, since AddSection looks groups up here.
        ''' </summary>
        Friend Shared Property SectionHeaders As Dictionary(Of Types.SettingsClasses.Session.SectionHeaderFlags, ListViewGroup)
        ''' <summary>
        ''' Maps each section flag to its list view item so SelectSection can find an item without
        ''' scanning the list.
        ''' </summary>
        Friend Shared Property Sections As Dictionary(Of Types.SettingsClasses.Session.SectionFlags, ListViewItem)

        Friend Shared Sub Setup_Main()

            ' Sets the renderer process-wide, so every ToolStrip, menu and status strip created
            ' afterwards uses the Metro look, not only this form.
            System.Windows.Forms.ToolStripManager.Renderer = New VellaZa.Suite.Metro.Themes.Renderers.MetroToolStripRender(False)

            With Forms.Main

                .panelBackground_Backdrop_Menu.BackColor = VellaZa.Suite.Metro.MetroBackend.ActiveTheme.Colors.AccentLightLight

                .txtProject_Settings_Information_Email.SetCueBanner("Your email address...")
                .txtProject_Settings_Information_Author.SetCueBanner("Your name...")
                .txtProject_Settings_Information_Name.SetCueBanner("The name of the project...")
                .txtProject_Settings_Information_Website.SetCueBanner("The project's website...")

            End With

            ' Both caches are replaced rather than cleared, so calling Setup_Main again starts
            ' from empty dictionaries and the Add calls below cannot hit duplicate keys.
            Gui.SectionHeaders = New Dictionary(Of Types.SettingsClasses.Session.SectionHeaderFlags, ListViewGroup)
            Gui.Sections = New Dictionary(Of Types.SettingsClasses.Session.SectionFlags, ListViewItem)
            Dim lv = Forms.Main.lvwSections

            With lv

                ' BeginUpdate suppresses repainting while the groups and items are rebuilt;
                ' EndUpdate below lets the list draw once.
                .BeginUpdate()
                .Items.Clear()

                ' Create section headers cache
                Gui.SectionHeaders.Add(Types.SettingsClasses.Session.SectionHeaderFlags.Information, lv.GetOrCreateGroup("Information"))
                ' Headers must all be registered before the first AddSection call, because
                ' AddSection reads Gui.SectionHeaders.Item and an absent key throws
                ' KeyNotFoundException.
                Gui.SectionHeaders.Add(Types.SettingsClasses.Session.SectionHeaderFlags.Project, lv.GetOrCreateGroup("Project"))
                Gui.SectionHeaders.Add(Types.SettingsClasses.Session.SectionHeaderFlags.Background, lv.GetOrCreateGroup("Background"))
                Gui.SectionHeaders.Add(Types.SettingsClasses.Session.SectionHeaderFlags.Foreground, lv.GetOrCreateGroup("Foreground"))
                Gui.SectionHeaders.Add(Types.SettingsClasses.Session.SectionHeaderFlags.Text, lv.GetOrCreateGroup("Text"))
                Gui.SectionHeaders.Add(Types.SettingsClasses.Session.SectionHeaderFlags.Images, lv.GetOrCreateGroup("Images"))

                ' Create sections cache
                AddSection(Types.SettingsClasses.Session.SectionHeaderFlags.Information, Types.SettingsClasses.Session.SectionFlags.Information_About, "About", 0)
                ' The last argument is an index into the list view's image list; the ten sections
                ' use 0 to 9 in order, so adding or reordering a section means shifting these
                ' numbers to match the images.
                AddSection(Types.SettingsClasses.Session.SectionHeaderFlags.Information, Types.SettingsClasses.Session.SectionFlags.Information_License, "Registration", 1)

                AddSection(Types.SettingsClasses.Session.SectionHeaderFlags.Project, Types.SettingsClasses.Session.SectionFlags.Project_Settings, "Settings", 2)
                AddSection(Types.SettingsClasses.Session.SectionHeaderFlags.Project, Types.SettingsClasses.Session.SectionFlags.Project_Layers, "Layers", 3)

                AddSection(Types.SettingsClasses.Session.SectionHeaderFlags.Background, Types.SettingsClasses.Session.SectionFlags.Background_Backdrop, "Backdrop", 4)
                AddSection(Types.SettingsClasses.Session.SectionHeaderFlags.Background, Types.SettingsClasses.Session.SectionFlags.Background_Scanlines, "Scanlines", 5)

                AddSection(Types.SettingsClasses.Session.SectionHeaderFlags.Foreground, Types.SettingsClasses.Session.SectionFlags.Foreground_Highlight, "Highlight", 6)
                AddSection(Types.SettingsClasses.Session.SectionHeaderFlags.Foreground, Types.SettingsClasses.Session.SectionFlags.Foreground_Border, "Border", 7)

                AddSection(Types.SettingsClasses.Session.SectionHeaderFlags.Text, Types.SettingsClasses.Session.SectionFlags.Text_Items, "Items", 8)

                ' Both the Text and Images groups contain an item captioned "Items"; they stay
                ' distinct because each carries its own SectionFlags value in Tag and in the
                ' Sections cache.
                AddSection(Types.SettingsClasses.Session.SectionHeaderFlags.Images, Types.SettingsClasses.Session.SectionFlags.Images_Items, "Items", 9)

                .EndUpdate()
                ' Applied after EndUpdate so the header state is set on groups that are already
                ' attached and laid out.
                .SetGroupState(VellaZa.Suite.Controls.ListView.ListViewGroupState.HeaderExpanded)

            End With

            With Forms.Main.cboProject_Layers_Quality

                .BeginUpdate()
                .Items.Clear()
                ' Each entry pairs a Qualities value with a caption and a 16×16 icon; Medium gets
                ' a transparent image of the same size so its caption lines up with the two icons
                ' around it.
                .Items.Add(Types.Document.Qualities.Low, "Low", My.Resources._16_Line)
                .Items.Add(Types.Document.Qualities.Medium, "Medium", ComboBoxEx.GetTransparentImageBySize(16, 16))
                .Items.Add(Types.Document.Qualities.High, "High", My.Resources._16_Line_antialiased)
                .EndUpdate()

            End With

            With Forms.Main.cboForeground_Highlight_Properties_GradientDirection

                .BeginUpdate()
                .Items.Clear()
                ' Items carry the GDI+ LinearGradientMode values themselves, so the selected item
                ' can be assigned straight to a gradient direction without any mapping.
                .Items.Add(Drawing2D.LinearGradientMode.Horizontal, "Horizontal", Nothing)
                .Items.Add(Drawing2D.LinearGradientMode.Vertical, "Vertical", Nothing)
                .Items.Add(Drawing2D.LinearGradientMode.ForwardDiagonal, "Forward Diagonal", Nothing)
                .Items.Add(Drawing2D.LinearGradientMode.BackwardDiagonal, "Backward Diagonal", Nothing)
                .EndUpdate()

            End With

        End Sub

        ''' <summary>
        ''' Creates one list item in its group, with the section flag kept in Tag, registers it in
        ''' Sections and appends it to the list view; the return value lets a caller adjust the item
        ''' further.
        ''' </summary>
        Private Shared Function AddSection(ByVal sectionHeader As Types.SettingsClasses.Session.SectionHeaderFlags, ByVal section As Types.SettingsClasses.Session.SectionFlags, ByVal text As String, ByVal imageIndex As Integer) As ListViewItem

            Dim item As New ListViewItem(text) With {
                .Group = Gui.SectionHeaders.Item(sectionHeader),
                .ImageIndex = imageIndex,
                .Tag = section
            }
            ' Dictionary.Add throws if the same section flag is added twice, which keeps one item
            ' per section.
            Gui.Sections.Add(section, item)
            Forms.Main.lvwSections.Items.Add(item)
            Return item
        End Function

        Friend Shared Sub SelectSection(ByVal section As Types.SettingsClasses.Session.SectionFlags)
            ' Item throws KeyNotFoundException for a section that Setup_Main never added, so this
            ' must not run before setup.
            Gui.Sections.Item(section).Select(False)
        End Sub

        ''' <summary>
        ''' Copies the backdrop layer's gradient colours onto three groups of preview panels so they
        ''' show the project's current background; nothing changes when the project has no backdrop
        ''' layer.
        ''' </summary>
        Friend Shared Sub SetGradientsWithinControls()

            Dim layer = Project.Layers.GetBackgroundBackdropLayer()

            If layer IsNot Nothing Then

                Dim settings = DirectCast(layer.Settings, Types.Layers.BackgroundBackdropLayer.BackgroundBackdropLayerSettings)

                ' The setDirection argument is False here, so these four panels keep their own
                ' fixed directions (horizontal, vertical and the two diagonals) and only take the
                ' start and end colours.
                Gui.SetGradientPanelColours(settings,
                                            False, Forms.Main.graBackground_Backdrop_Simple_GradientDirection_Horizontal,
                                                   Forms.Main.graBackground_Backdrop_Simple_GradientDirection_Vertical,
                                                   Forms.Main.graBackground_Backdrop_Simple_GradientDirection_ForwardDiagonal,
                                                   Forms.Main.graBackground_Backdrop_Simple_GradientDirection_BackwardDiagonal)

                ' For the border-style and highlight panels, True also copies the layer's gradient
                ' direction, so those previews follow whatever direction the user picked.
                Gui.SetGradientPanelColours(settings,
                                            True, Forms.Main.graForeground_Border_Styles_None,
                                                  Forms.Main.graForeground_Border_Styles_SingleSolid,
                                                  Forms.Main.graForeground_Border_Styles_SingleDotted,
                                                  Forms.Main.graForeground_Border_Styles_SingleDash,
                                                  Forms.Main.graForeground_Border_Styles_Single3D,
                                                  Forms.Main.graForeground_Border_Styles_DoubleSolid)

                Gui.SetGradientPanelColours(settings,
                                            True, Forms.Main.graForeground_Highlight_Styles_01,
                                                  Forms.Main.graForeground_Highlight_Styles_02,
                                                  Forms.Main.graForeground_Highlight_Styles_03,
                                                  Forms.Main.graForeground_Highlight_Styles_04,
                                                  Forms.Main.graForeground_Highlight_Styles_05,
                                                  Forms.Main.graForeground_Highlight_Styles_06,
                                                  Forms.Main.graForeground_Highlight_Direction_Top,
                                                  Forms.Main.graForeground_Highlight_Direction_Bottom,
                                                  Forms.Main.graForeground_Highlight_Direction_Left,
                                                  Forms.Main.graForeground_Highlight_Direction_Right)

            End If

        End Sub
        ''' <summary>
        ''' Copies the border layer's style and colours onto the backdrop-direction and highlight
        ''' preview panels; skipped when the project has no border layer.
        ''' </summary>
        Friend Shared Sub SetBordersWithinControls()

            Dim layer = Project.Layers.GetForegroundBorderLayer()

            If layer IsNot Nothing Then

                Dim settings = DirectCast(layer.Settings, Types.Layers.ForegroundBorderLayer.ForegroundBorderLayerSettings)

                Gui.SetGradientPanelBorders(settings,
                                            Forms.Main.graBackground_Backdrop_Simple_GradientDirection_Horizontal,
                                            Forms.Main.graBackground_Backdrop_Simple_GradientDirection_Vertical,
                                            Forms.Main.graBackground_Backdrop_Simple_GradientDirection_ForwardDiagonal,
                                            Forms.Main.graBackground_Backdrop_Simple_GradientDirection_BackwardDiagonal)

                Gui.SetGradientPanelBorders(settings,
                                            Forms.Main.graForeground_Highlight_Styles_01,
                                            Forms.Main.graForeground_Highlight_Styles_02,
                                            Forms.Main.graForeground_Highlight_Styles_03,
                                            Forms.Main.graForeground_Highlight_Styles_04,
                                            Forms.Main.graForeground_Highlight_Styles_05,
                                            Forms.Main.graForeground_Highlight_Styles_06,
                                            Forms.Main.graForeground_Highlight_Direction_Top,
                                            Forms.Main.graForeground_Highlight_Direction_Bottom,
                                            Forms.Main.graForeground_Highlight_Direction_Left,
                                            Forms.Main.graForeground_Highlight_Direction_Right)

            End If

        End Sub
        Friend Shared Sub SetHighlightsWithinControls()

            Dim layer = Project.Layers.GetForegroundHighlightLayer()

            If layer IsNot Nothing Then

                With DirectCast(layer.Settings, Types.Layers.ForegroundHighlightLayer.ForegroundHighlightLayerSettings)

                End With

            End If

        End Sub
        ''' <summary>
        ''' Compares each value before assigning it, so a panel whose colours or direction already
        ''' match is left untouched and its property setters do not run again.
        ''' </summary>
        Private Shared Sub SetGradientPanelColours(ByVal settings As Types.Layers.BackgroundBackdropLayer.BackgroundBackdropLayerSettings, ByVal setDirection As Boolean, ByVal ParamArray panels() As GradientPanel)

            For Each panel In panels

                ' With the ParamArray, callers pass any number of panels; an empty call makes the
                ' loop do nothing.
                If Not panel.StartColor = settings.GradientStartColor Then panel.StartColor = settings.GradientStartColor
                If Not panel.EndColor = settings.GradientEndColor Then panel.EndColor = settings.GradientEndColor

                If setDirection Then
                    If (Not panel.GradientDirection = settings.GradientDirection) Then panel.GradientDirection = settings.GradientDirection
                End If

            Next

        End Sub
        ''' <summary>
        ''' BorderColor1 feeds both BorderColor and BorderHighlight while BorderColor2 feeds
        ''' BorderLowlight, so two-tone styles draw a light and a dark edge from the layer's two
        ''' colours.
        ''' </summary>
        Private Shared Sub SetGradientPanelBorders(ByVal settings As Types.Layers.ForegroundBorderLayer.ForegroundBorderLayerSettings, ByVal ParamArray panels() As GradientPanel)

            For Each panel In panels

                If Not panel.BorderStyle = settings.BorderStyle Then panel.BorderStyle = settings.BorderStyle
                If Not panel.BorderColor = settings.BorderColor1 Then panel.BorderColor = settings.BorderColor1
                If Not panel.BorderHighlight = settings.BorderColor1 Then panel.BorderHighlight = settings.BorderColor1
                If Not panel.BorderLowlight = settings.BorderColor2 Then panel.BorderLowlight = settings.BorderColor2

            Next

        End Sub
        ''' <summary>
        ''' Renders a preview at the active document's pixel size and assigns that one bitmap to
        ''' every panel given, so all of them share the same Image object.
        ''' </summary>
        Private Shared Sub SetGradientPanelHighlights(ByVal settings As Types.Layers.ForegroundHighlightLayer.ForegroundHighlightLayerSettings, ByVal ParamArray panels() As GradientPanel)

            ' Uses the premultiplied 32-bit ARGB format, which GDI+ composites faster than plain
            ' ARGB when layers are drawn over one another.
            Dim targetBitmap As New Bitmap(Project.Document.Active.ImageData.Bitmap.Width, Project.Document.Active.ImageData.Bitmap.Height, Imaging.PixelFormat.Format32bppPArgb)
            Dim drawInfo As DrawData
            Using g As Graphics = Graphics.FromImage(targetBitmap)

                ' Maps the layer's quality setting onto the Graphics settings; a value matching
                ' none of the three cases leaves the GDI+ defaults in place.
                Select Case settings.Quality
                    Case Types.Document.Qualities.Low
                        g.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
                        g.InterpolationMode = Drawing2D.InterpolationMode.Low
                        g.SmoothingMode = Drawing2D.SmoothingMode.None
                    Case Types.Document.Qualities.Medium
                        g.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
                        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBilinear
                        g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                    Case Types.Document.Qualities.High
                        g.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
                        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                        g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                End Select

                ' The display rectangle comes from the active document, so layers draw to the same
                ' area they occupy in the real image.
                drawInfo = New DrawData(targetBitmap, g, Project.Document.Active.ImageData.DisplayRectangle)
                ' The backdrop is drawn first and the highlight layer's parent second, so the
                ' highlight sits on top of the background in the preview.
                Project.Layers.GetBackgroundBackdropLayer().Draw(drawInfo)
                settings.Parent.Draw(drawInfo)

                For Each panel In panels
                    panel.Image = targetBitmap
                Next

            End Using

        End Sub
        ''' <summary>
        ''' Copies only the gradient direction onto each panel, again skipping panels that already
        ''' match.
        ''' </summary>
        Private Shared Sub SetGradientPanelDirection(ByVal settings As Types.Layers.BackgroundBackdropLayer.BackgroundBackdropLayerSettings, ByVal ParamArray panels() As GradientPanel)

            For Each panel In panels
                If Not panel.GradientDirection = settings.GradientDirection Then panel.GradientDirection = settings.GradientDirection
            Next

        End Sub

    End Class

    ''' <summary>
    ''' Opens documentation in the default browser and holds the documentation address constants.
    ''' </summary>
    Friend Class Help

        ''' <summary>
        ''' Returns True when the browser launched; otherwise shows the address in a message box so
        ''' the user can type it in, and returns False.
        ''' </summary>
        Friend Shared Function Show(ByVal url As String) As Boolean

            ' An empty address is rejected before any launch is tried, raised as
            ' ArgumentNullException with the parameter name "url".
            If url.IsEmpty Then Throw New ArgumentNullException("url", "The document URL cannot be empty.")

            If VellaZa.Suite.FileSystem.Shell.LaunchBrowser(url) Then
                Return True
            Else
                ' The message repeats the address after two line breaks so it can be copied by
                ' hand when the browser cannot be started.
                Startup.App.Message(String.Format("There was an error attempting to launch the system default browser to view the documentation. Please manually enter the URL below into your browser.{0}{1}    Url: {2}", vbCrLf, vbCrLf, url), Nothing, MessageBoxButtons.OK, MessageBoxIcon.Hand, "\t\")
                Return False
            End If

        End Function

        ''' <summary>
        ''' Each address is built by appending a path to the one above it; Shared property
        ''' initializers run in the order they are written, so DOMAIN must stay declared before the
        ''' properties that read it.
        ''' </summary>
        Friend Class OnlineDocumentation

            Friend Shared ReadOnly Property DOMAIN As String = "http://vellaza.com"
            Friend Shared ReadOnly Property DOMAIN_PRODUCT As String = String.Format("{0}/glassix", DOMAIN)
            Friend Shared ReadOnly Property DOMAIN_PRODUCT_PURCHASE As String = String.Format("{0}/glassix/purchase", DOMAIN)
            Friend Shared ReadOnly Property DOMAIN_PRODUCT_DOCUMENTATION As String = String.Format("{0}/product/glassix/documentation", DOMAIN)

            ''' <summary>
            ''' Help pages for individual windows, each made by adding a path under the
            ''' documentation root.
            ''' </summary>
            Friend Class FORMS

                Friend Shared ReadOnly Property HELP_MAIN As String = String.Format("{0}/usage/main-window", OnlineDocumentation.DOMAIN_PRODUCT_DOCUMENTATION)
                Friend Shared ReadOnly Property HELP_SETTINGS As String = String.Format("{0}/usage/settings-window", OnlineDocumentation.DOMAIN_PRODUCT_DOCUMENTATION)
                Friend Shared ReadOnly Property HELP_TEXTFORMATTER As String = String.Format("{0}/usage/text-formatter", OnlineDocumentation.DOMAIN_PRODUCT_DOCUMENTATION)

            End Class

        End Class

    End Class

End Namespace

Namespace Common.Messages

    Friend Class Plugins
        ''' <summary>
        ''' Returns True when the user answers anything other than Yes; on Yes it opens the account
        ''' page in the browser and returns False, so the caller can go on to exit.
        ''' </summary>
        Friend Shared Function Registered_PluginVersionNotMet() As Boolean
            If Glassix.Startup.App.Message("Your license needs to be updated as Glassix has new features that the license may not be providing.||You'll need to exit Glassix by selecting Yes below, download and install the license installer from your account, and start Glassix again.||Exit Glassix and go to your account now?", "License Outdated", MessageBoxButtons.YesNo, MessageBoxIcon.Question, "\t\") <> DialogResult.Yes Then
                Return True
            Else
                VellaZa.Suite.Core.ExtensionMethods.StringExtensions.LaunchInBrowser("http://account.ixvemex.co.uk/", Nothing)
                Return False
            End If
        End Function
    End Class

    Friend Class Startup
        ''' <summary>
        ''' Returns True only when the user picks Yes; the prompt text tells the user that No turns
        ''' off update checking at startup.
        ''' </summary>
        Friend Shared Function FirstTimeLaunchedContinueUpdateChecking() As Boolean
            Return Glassix.Startup.App.Message("This is the first time you have launched Glassix.||Would you like to check for any updates to the application? Selecting No will disable startup update checking; it can be enabling within Options.", Nothing, MessageBoxButtons.YesNo, MessageBoxIcon.Question, "\t\") = DialogResult.Yes
        End Function
    End Class

End Namespace

Namespace Common

    ''' <summary>
    ''' Holds the plugin host and hands the main form to it before each listed plugin is
    ''' initialized.
    ''' </summary>
    Friend Class Plugins
        ''' <summary>
        ''' Must be assigned before Initialize runs, because Initialize reads _host.MainForm without
        ''' checking for Nothing and would raise NullReferenceException.
        ''' </summary>
        Friend Shared _host As Plugin.PluginHost

        Friend Shared ReadOnly Property Host As Plugin.PluginHost
            Get
                Return _host
            End Get
        End Property

        Friend Shared Sub Initialize()
            ' The form is attached first so that plugins initialized in the loop below can already
            ' reach the main window through the host.
            _host.MainForm._form = Forms.Main

            For Each p In Startup.App.Plugins.List
                Startup.App.Plugins.Initialize(p)
            Next

        End Sub
        Friend Shared Sub Dispose()

        End Sub

    End Class

    Friend Class Update

        ''' <summary>
        ''' Builds an updater for the main form from the product address, the application name and a
        ''' short version string, then checks either interactively or silently.
        ''' </summary>
        Friend Shared Sub CheckForUpdate(Optional ByVal silent As Boolean = False)

            Dim updater = New VellaZa.Update.Updater(Forms.Main, "glassix", Help.OnlineDocumentation.DOMAIN_PRODUCT, Startup.App.Settings.Application.Name, System.Windows.Forms.Application.ProductVersion.Substring(0, 4))
            If Not silent Then

                ' The interactive path leaves all user feedback to the updater's own
                ' CheckForUpdate.
                updater.CheckForUpdate()

            Else

                ' In silent mode the changelog appears only when CheckForUpdateSilently returns
                ' True; otherwise nothing is shown.
                If updater.CheckForUpdateSilently Then updater.ShowChangelog()

            End If

        End Sub

    End Class

End Namespace
