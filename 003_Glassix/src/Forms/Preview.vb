' Provides the preview window for the document image, with a SAVE window button that opens a menu
' for saving the image to a file or the clipboard. On load, the form registers itself with
' App.Forms to be hidden rather than disposed on closing. User attempts to close it are cancelled,
' so the same instance stays alive. Only a close for another reason detaches the drag handler and
' clears Common.Forms._preview. The actual saving goes through Project.Document, while this form
' picks the file name and format.
Imports VellaZa.Suite.Core.AppFramework.Settings
Imports VellaZa.Suite.Core.ExtensionMethodsStringEmpty
Imports VellaZa.Suite.Metro.Forms.Controls.WindowButtons
Imports Glassix.Startup
Namespace Forms
Partial Friend Class Preview
    Inherits VellaZa.Suite.Metro.Forms.MetroForm

    Private WithEvents menuWindowButton As SettingsButton
    Friend WithEvents saveWindowButton As TextButton

    ''' <summary>
    ''' Returning True lets the preview be shown without taking focus from the window that was
    ''' active.
    ''' </summary>
    Protected Overrides ReadOnly Property ShowWithoutActivation As Boolean
        Get
            Return True
        End Get
    End Property

    Private Sub Preview_Load(sender As Object, e As EventArgs) Handles Me.Load
        saveWindowButton = New TextButton("SAVE")
        menuWindowButton = New SettingsButton("Menu")

        ' The save button is created disabled, and it is the only button added to the window
        ' button strip.
        saveWindowButton.Enabled = False

        With Me.WindowButtonsCollection.Buttons
            .Add(saveWindowButton)
        End With
        ' picImage serves as a handle for dragging the window. RemoveFormDragger in FormClosing
        ' undoes this.
        AddFormDragger(picImage)
        App.Forms.Register(Me, AppForms.RegisterFormOptions.HideOnClosing Or AppForms.RegisterFormOptions.DoNotDisposeOnClosing Or AppForms.RegisterFormOptions.DoNotSaveSettings Or AppForms.RegisterFormOptions.RestoreWindowBoundsIfNecessary)
    End Sub

    Private Sub Preview_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Cancelling a user close keeps this registered instance for reuse. Any other close reason
        ' proceeds, detaches the dragger and drops the shared reference in Common.Forms._preview.
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
        Else
            RemoveFormDragger(picImage)
            Common.Forms._preview = Nothing
        End If
    End Sub

    Friend Sub saveWindowButton_Clicked(sender As Object, e As Button.ClickedEventArgs) Handles saveWindowButton.Clicked
        ' The save menu opens anchored at the button's bottom-left point.
        ctxSave.Show(saveWindowButton.GetButtonPoint(ButtonLocations.BottomLeft, 0, 1, 0, 0))
    End Sub

    Private Sub menuWindowButton_Clicked(sender As Object, e As Button.ClickedEventArgs) Handles menuWindowButton.Clicked
        ctxMenu.Show(menuWindowButton.GetButtonPoint(ButtonLocations.BottomLeft, 0, 1, 0, 0))
    End Sub

    Private Sub ctxMenu_Background_Grid_Click(sender As Object, e As EventArgs) Handles ctxMenu_Background_Grid.Click

    End Sub

    Private Sub ctxMenu_Background_Colour_Click(sender As Object, e As EventArgs) Handles ctxMenu_Background_Colour.Click

    End Sub

    Private Sub ctxMenu_Background_Image_Click(sender As Object, e As EventArgs) Handles ctxMenu_Background_Image.Click

    End Sub

    Friend Sub ctxSave_ToFile_Click(sender As Object, e As EventArgs) Handles ctxSave_ToFile.Click
        SaveToFile()
    End Sub

    Friend Sub ctxSave_ToClipboard_Click(sender As Object, e As EventArgs) Handles ctxSave_ToClipboard.Click
        SaveToClipboard()
    End Sub

#Region " Functions "

    ''' <summary>
    ''' Returns False without a message when the dialog is cancelled. Otherwise it returns the
    ''' result of SaveImageToFile and shows an error message when that result is False.
    ''' </summary>
    Friend Function SaveToFile() As Boolean
        dlgSave.Title = "Save image..."
        dlgSave.AddExtension = True
        dlgSave.Filter = "Portable Network Graphics (*.png)|*.png|JPG (*.jpg)|*.jpg|Tiff (*.tiff)|*.tiff|Bitmap (*.bmp)|*.bmp|OpenEXR (*.exr)|*.exr|PNM (*.pnm)|*.pnm"
        ' The project's name is suggested only when the dialog has no name yet, so a name picked
        ' in an earlier save is kept. For example, a project saved as scene.gdp suggests scene.
        If dlgSave.FileName.IsEmpty AndAlso Not Project.Document.Active.Metadata.FileName.IsEmpty Then dlgSave.FileName = System.IO.Path.GetFileNameWithoutExtension(Project.Document.Active.Metadata.FileName)
        Dim fIsSaved = False
        If dlgSave.ShowDialog(Me) = DialogResult.OK Then
            ' FilterIndex is 1-based and follows the order of the Filter string, so index 2 (JPG)
            ' maps to ImageFormats.Jpeg. These cases must stay in step with the filter list.
            Select Case dlgSave.FilterIndex
                Case 1
                    fIsSaved = Project.Document.SaveImageToFile(dlgSave.FileName, Types.Document.ImageFormats.Png)
                Case 2
                    fIsSaved = Project.Document.SaveImageToFile(dlgSave.FileName, Types.Document.ImageFormats.Jpeg)
                Case 3
                    fIsSaved = Project.Document.SaveImageToFile(dlgSave.FileName, Types.Document.ImageFormats.Tiff)
                Case 4
                    fIsSaved = Project.Document.SaveImageToFile(dlgSave.FileName, Types.Document.ImageFormats.Bitmap)
                Case 5
                    fIsSaved = Project.Document.SaveImageToFile(dlgSave.FileName, Types.Document.ImageFormats.Exr)
                Case 6
                    fIsSaved = Project.Document.SaveImageToFile(dlgSave.FileName, Types.Document.ImageFormats.Pnm)
            End Select
        Else
            Return False
        End If
        If fIsSaved = False Then App.Message("There was an error saving the image.", Nothing, MessageBoxButtons.OK, MessageBoxIcon.Error, "\t\")
        Return fIsSaved
    End Function

    ''' <summary>
    ''' Unlike SaveToFile, this shows no error message; the caller gets only the Boolean.
    ''' </summary>
    Friend Function SaveToClipboard() As Boolean
        Return Project.Document.SaveImageToClipboard()
    End Function

#End Region

End Class
End Namespace
