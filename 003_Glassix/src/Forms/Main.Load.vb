' Sets up the main window when it loads, releases part of that setup when it closes, and switches
' which settings panel is shown. Main_Load fills the about and license labels, adds the settings
' and help buttons to the title bar, and loads scanlines, presets and plugins. It then creates a
' document and, for the demo edition, opens the license section through ActiveSection.
' ActiveSection maps a section flag to one panel, brings that panel to the front and, when a
' document is active, stores the choice in that document's session. The controls given form
' dragging on load are the same ones released on closing, so both lists must change together.
Imports VellaZa.Suite.Core.ExtensionMethods
Imports VellaZa.Suite.FileSystem
Imports Glassix.Types

Namespace Forms
Partial Public Class Main
    Inherits VellaZa.Suite.Metro.Forms.MetroForm

#Region "Menu Window Button"
    ''' <summary>
    ''' Both buttons are created in Main_Load, not by the designer, and WithEvents lets the Handles
    ''' clause below bind to the instances assigned there.
    ''' </summary>
    Private WithEvents documentationButton As VellaZa.Suite.Metro.Forms.Controls.WindowButtons.HelpButton
    Private WithEvents menuWindowButton As VellaZa.Suite.Metro.Forms.Controls.WindowButtons.SettingsButton
#End Region

    ''' <summary>
    ''' Assigning this property is what switches the visible panel; the backing field is updated
    ''' first so the session write below records the new value.
    ''' </summary>
    Public Property ActiveSection As Types.SettingsClasses.Session.SectionFlags
        Get
            Return Me._activeSection
        End Get
        Set(value As Types.SettingsClasses.Session.SectionFlags)
            Me._activeSection = value
            Dim activePanel As VellaZa.Suite.Metro.Forms.Controls.MetroPanel = Nothing
            Select Case Me._activeSection

                Case Types.SettingsClasses.Session.SectionFlags.Information_About : activePanel = Me.panelInformation_About
                Case Types.SettingsClasses.Session.SectionFlags.Information_License : activePanel = Me.panelInformation_License
                Case Types.SettingsClasses.Session.SectionFlags.Project_Settings : activePanel = Me.panelProject_Settings
                Case Types.SettingsClasses.Session.SectionFlags.Project_Layers : activePanel = Me.panelProject_Layers

                Case Types.SettingsClasses.Session.SectionFlags.Background_Backdrop : activePanel = Me.panelBackground_Backdrop
                ' The scanline thumbnails are rebuilt each time this section is opened, and the
                ' list is invalidated so it repaints with them.
                Case Types.SettingsClasses.Session.SectionFlags.Background_Scanlines : activePanel = Me.panelBackground_Scanlines : Project.Scanlines.UpdateThumbnails() : Me.lvwBackground_Scanlines_List.Invalidate()

                Case Types.SettingsClasses.Session.SectionFlags.Foreground_Highlight : activePanel = Me.panelForeground_Highlight
                Case Types.SettingsClasses.Session.SectionFlags.Foreground_Border : activePanel = Me.panelForeground_Border

                Case Types.SettingsClasses.Session.SectionFlags.Text_Items : activePanel = Me.panelText_Items

                Case Types.SettingsClasses.Session.SectionFlags.Images_Items : activePanel = Me.panelImages_Items

                ' Any flag not listed falls back to the About panel, so activePanel is never
                ' Nothing when BringToFront is called.
                Case Else : activePanel = Me.panelInformation_About
            End Select

            ' With no active document the panel still changes on screen, but the choice is not
            ' remembered.
            If Project.Document.Active IsNot Nothing Then
                Project.Document.Active.Session.LastSelected_Section = Me._activeSection
            End If

            activePanel.BringToFront()
        End Set
    End Property

    Private Sub Main_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Icon = My.Resources.appLogo32.GetAsIcon
        Me.labInformation_About_Cpu.Text = "CPU: x86"
        Me.labInformation_About_ReleaseDate.Text = Startup.AppReleaseDate.ToReadableDate.RemoveRight(1)
        Me.labInformation_About_Version.Text = Application.ProductVersion.Substring(0, 4)

        Me.documentationButton = New VellaZa.Suite.Metro.Forms.Controls.WindowButtons.HelpButton()
        Me.menuWindowButton = New VellaZa.Suite.Metro.Forms.Controls.WindowButtons.SettingsButton()

        ' The title bar buttons are added in order: spacer, settings, spacer, help.
        Me.WindowButtonsCollection.Buttons.Add(New VellaZa.Suite.Metro.Forms.Controls.WindowButtons.SpacerButton())
        Me.WindowButtonsCollection.Buttons.Add(Me.menuWindowButton)
        Me.WindowButtonsCollection.Buttons.Add(New VellaZa.Suite.Metro.Forms.Controls.WindowButtons.SpacerButton())
        Me.WindowButtonsCollection.Buttons.Add(Me.documentationButton)

        ' Lets the user drag the window by the logo and the section separators; the same control
        ' list is passed to RemoveFormDragger on closing.
        Me.AddFormDragger(Me.picInformation_About_Logo, Me.sepForeground_Border_Properties, Me.sepForeground_Border_Styles, Me.sepForeground_Highlight_Properties, Me.sepForeground_Highlight_Styles, Me.sepProject_Layers_FiltersAndEffects, Me.sepProject_Settings_Dimensions, Me.sepProject_Settings_Information)
        Common.Gui.Setup_Main()
        Common.Gui.SetGradientsWithinControls()

        ' Scan runs before Display so the list view is filled from the scanlines just found;
        ' presets likewise load before the context menu is populated.
        Project.Scanlines.Scan()
        Project.Scanlines.Display(Me.lvwBackground_Scanlines_List)

        Project.Presets.Load()
        Project.Presets.PopulatePresets(Me.ctxProject_Settings_Presets)

        Common.Forms.TogglePreview()

        Common.Plugins.Initialize()

        Me.labInformation_License_Edition.Text = If(Common.Features.Edition <> Common.Features.Editions.Demo, String.Format("{0} Edition", Common.Features.Edition.ToString), "Demo Version")
        Me.labInformation_License_Description.Text = Common.Features.EditionDescription

        If Common.Features.Edition <> Common.Features.Editions.Demo Then
            Me.labInformation_License_Notice1.TextAlign = ContentAlignment.MiddleCenter
            Me.labInformation_License_Notice1.IgnoreTextFlags = True

            Me.labInformation_License_Notice1.Text = "Thank you for your purchase; your support genuinely helps me continue writing software!"
            Me.labInformation_License_Notice1.Image = My.Resources.emoticon_smile
        End If

        Me.labInformation_License_Notice2.Visible = Common.Features.Edition = Common.Features.Editions.Demo
        Me.lnkInformation_License_Purchase.Visible = Common.Features.Edition = Common.Features.Editions.Demo

        ' The document is created before the demo's section switch, so if it leaves an active
        ' document, the setter also saves Information_License into that document's session.
        Project.Document.Create()

        If Common.Features.Edition = Common.Features.Editions.Demo Then ActiveSection = Types.SettingsClasses.Session.SectionFlags.Information_License


        ' The update check timer starts only when the user setting allows it, while the plugin
        ' version check timer is always started.
        If Startup.AppSettings.Startup.CheckForUpdate Then Me.tmrCheckForUpdate.Enabled = True
        Me.tmrRegisteredPluginVersionCheck.Enabled = True

        ' Set only after every load step has finished.
        userFired = True
    End Sub

    ''' <summary>
    ''' Stops both timers so neither fires while the form is closing.
    ''' </summary>
    Private Sub Main_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.tmrCheckForUpdate.Enabled = False 'Disable update timer (if enabled)
        Me.tmrRegisteredPluginVersionCheck.Enabled = False

        Me.RemoveFormDragger(Me.picInformation_About_Logo, Me.sepForeground_Border_Properties, Me.sepForeground_Border_Styles, Me.sepForeground_Highlight_Properties, Me.sepForeground_Highlight_Styles, Me.sepProject_Layers_FiltersAndEffects, Me.sepProject_Settings_Dimensions, Me.sepProject_Settings_Information)
    End Sub

#Region "Menu Window Button Handlers"
    ''' <summary>
    ''' Launches a browser at the web location registered under "Documentation".
    ''' </summary>
    Private Sub documentationButton_Clicked(sender As Object, e As VellaZa.Suite.Metro.Forms.Controls.WindowButtons.Button.ClickedEventArgs) Handles documentationButton.Clicked
        VellaZa.Suite.FileSystem.Shell.LaunchBrowser(Startup.App.Locations.Web.Custom("Documentation"))
    End Sub
#End Region
End Class
End Namespace
