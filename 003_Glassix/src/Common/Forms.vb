' Keeps shared references to the main window and a single optional preview window, and opens
' dialogs owned by the main window. TogglePreview creates and shows the preview when none is held
' and closes it otherwise, while UpdatePreview pushes a bitmap into it only while one is held.
Imports Glassix.Types.Layers

Namespace Common
    Class Forms
        Friend Shared _main As Glassix.Forms.Main
        Friend Shared _preview As Glassix.Forms.Preview

        Friend Shared ReadOnly Property Main As Glassix.Forms.Main
            Get
                Return Forms._main
            End Get
        End Property

        Friend Shared ReadOnly Property Preview As Glassix.Forms.Preview
            Get
                Return Forms._preview
            End Get
        End Property

        ''' <summary>
        ''' Shows the TextFormatter form.
        ''' </summary>
        ''' <returns>True if the dialog was confirmed with OK, otherwise False.</returns>
        Friend Shared Function ShowTextFormatter(textItem As TextLayer.TextItem) As Boolean

            ' Using disposes the dialog once it closes, whether confirmed or not, and any result
            ' other than OK, such as Cancel, falls through to False.
            Using f As New Glassix.Forms.TextFormatter(textItem)

                If f.ShowDialog(Forms.Main) = DialogResult.OK Then Return True

            End Using

            Return False

        End Function

        Friend Shared Sub TogglePreview()

            If Forms._preview Is Nothing Then

                Forms._preview = New Glassix.Forms.Preview

                Forms._preview.Show(Forms.Main)

            Else

                Forms._preview.Close()

            End If

        End Sub

        Friend Shared Sub UpdatePreview(image As Bitmap)

            If Not Forms._preview Is Nothing Then Forms._preview.picImage.Image = image

        End Sub

    End Class
End Namespace
