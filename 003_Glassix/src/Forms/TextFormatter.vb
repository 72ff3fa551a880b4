Imports VellaZa.Suite.Metro.Forms.Controls.WindowButtons
Imports VellaZa.Suite.Core
Imports VellaZa.Suite.Controls.Forms.Controls.PopupContainers
Imports Glassix.Types.Layers.TextLayer

Namespace Forms
Class TextFormatter
    Private bmpBitmap As Bitmap = Nothing          'Our main offscreen bitmap.
    Private gfxGraphics As Graphics = Nothing      'Our secondary offscreen graphics object used for all our drawing ops.

    ''' <summary>
    ''' While False, SelectionChanged does not refresh the gradient swatches. Code that moves the
    ''' selection itself clears it first.
    ''' </summary>
    Private userFired As Boolean

    ''' <summary>
    ''' Initializes a new instance of the <see cref="TextFormatter"/> class.
    ''' </summary>
    ''' <param name="textItem">The <see cref="TextItem"/> to edit.</param>
    Public Sub New(ByVal textItem As TextItem)
        InitializeComponent()

        ' The box is filled in Load through the TextItem setter.
        _textItem = textItem
    End Sub

    Private WithEvents documentationButton As HelpButton

    Private _textItem As TextItem
    Friend Property TextItem As TextItem
        Get
            Return _textItem
        End Get
        Set(value As TextItem)
            _textItem = value
            ' Assigning Rtf fires SelectionChanged, so the swatches are not refreshed from a
            ' half-loaded box.
            userFired = False
            rtbText.Rtf = If(_textItem Is Nothing, "", _textItem.TextRTF)
            userFired = True
        End Set
    End Property

    Private Sub TextFormatter_Load(sender As Object, e As EventArgs) Handles Me.Load
        '========================
        'FOOTER
        '========================
        graFooter.ButtonOkayText = "&Use"
        graFooter.ButtonCancelText = "&Cancel"
        graFooter.SetupDefaultButtons()

        '========================
        ' WINDOW BUTTONS
        '========================
        Me.documentationButton = New HelpButton()
        Me.WindowButtonsCollection.Buttons.Add(New SpacerButton())
        Me.WindowButtonsCollection.Buttons.Add(Me.documentationButton)

        'Line up the properties on screen.
        Me.TextItem = _textItem
        ' Selecting everything makes the swatches show the colours of the first and last
        ' characters of the whole text.
        rtbText.Select(0, rtbText.TextLength)
        SetGradientColours()
        rtbText.DeselectAll()

        userFired = True
    End Sub

    Private Sub TextFormatter_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        'Copy the formatted text to the clipboard.
        VellaZa.Suite.FileSystem.Clipboard.SetText(rtbText.Rtf, 4)
    End Sub

    Private Sub documentationButton_Clicked(sender As Object, e As VellaZa.Suite.Metro.Forms.Controls.WindowButtons.Button.ClickedEventArgs) Handles documentationButton.Clicked
        Common.Help.Show(Common.Help.OnlineDocumentation.FORMS.HELP_TEXTFORMATTER)
    End Sub

    Private Sub rtbText_SelectionChanged(sender As Object, e As EventArgs) Handles rtbText.SelectionChanged
        If userFired Then SetGradientColours()
    End Sub

#Region "Colors"

    Private Sub labSolid_Colour_ColorSelected(sender As Object, e As ColorPickerContainer.ColorSelectedEventArgs) Handles labSolid_Colour.ColorSelected
        ' With nothing selected, the colour applies to the entire text.
        If rtbText.SelectionLength = 0 Then rtbText.Select(0, rtbText.TextLength)

        If radMode_Text.Checked Then
            rtbText.SelectionColor = e.NewColor
        Else
            ' Outline mode stores the colour as the character background.
            rtbText.SelectionBackColor = e.NewColor
        End If

        rtbText.DeselectAll()
        SetGradientColours()
    End Sub

    ''' <summary>
    ''' A hover preview recolours the text directly but leaves the gradient swatches unchanged.
    ''' The user's selection is kept for the next hover and the pick.
    ''' </summary>
    Private Sub labSolid_Colour_ColorHover(sender As Object, e As ColorPickerContainer.ColorHoverEventArgs) Handles labSolid_Colour.ColorHover
        Dim selLen As Integer = rtbText.SelectionLength
        If rtbText.SelectionLength = 0 Then rtbText.Select(0, rtbText.TextLength)

        If radMode_Text.Checked Then
            rtbText.SelectionColor = e.Color
        Else
            rtbText.SelectionBackColor = e.Color
        End If

        rtbText.SelectionLength = selLen
    End Sub

    Private Sub labGradient_Start_ColorSelected(sender As Object, e As ColorPickerContainer.ColorSelectedEventArgs) Handles labGradient_Start.ColorSelected
        userFired = False

        'Save off the current selection status
        Dim selPos As Integer = rtbText.SelectionStart
        Dim selLen As Integer = rtbText.SelectionLength

        ' The swatch must hold the new colour before CreateGradient reads it.
        labGradient_Start.SwatchColor = e.NewColor

        CreateGradient()

        'restore the initial selection
        If selLen > 0 Then
            rtbText.SelectionStart = selPos
            rtbText.SelectionLength = selLen
        Else
            ' With no prior selection, this collapses whatever selection CreateGradient left
            ' behind.
            rtbText.SelectionLength = 0
        End If

        userFired = True
    End Sub

    Private Sub labGradient_Start_ColorHover(sender As Object, e As ColorPickerContainer.ColorHoverEventArgs) Handles labGradient_Start.ColorHover
        userFired = False

        'Save off the current selection status
        Dim selPos As Integer = rtbText.SelectionStart
        Dim selLen As Integer = rtbText.SelectionLength

        labGradient_Start.SwatchColor = e.Color

        CreateGradient()

        'restore the initial selection
        If selLen > 0 Then
            rtbText.SelectionStart = selPos
            rtbText.SelectionLength = selLen
        Else
            rtbText.SelectionLength = 0
        End If

        userFired = True
    End Sub

    Private Sub labGradient_End_ColorSelected(sender As Object, e As ColorPickerContainer.ColorSelectedEventArgs) Handles labGradient_End.ColorSelected
        userFired = False
        Dim selLen As Integer = rtbText.SelectionLength
        labGradient_End.SwatchColor = e.NewColor
        CreateGradient()
        ' CreateGradient puts the caret back at the selection's start; its length is restored.
        rtbText.SelectionLength = selLen
        userFired = True
    End Sub

    Private Sub labGradient_End_ColorHover(sender As Object, e As ColorPickerContainer.ColorHoverEventArgs) Handles labGradient_End.ColorHover
        userFired = False
        Dim selLen As Integer = rtbText.SelectionLength
        labGradient_End.SwatchColor = e.Color
        CreateGradient()
        rtbText.SelectionLength = selLen
        userFired = True
    End Sub

#End Region

    Private Sub graFooter_OkayClicked(sender As Object, e As VellaZa.Suite.Metro.Forms.Controls.MetroFooter.OkayClickedEventArgs) Handles graFooter.OkayClicked
        ' Both the plain text and the formatted RTF are stored, so each stays consistent with the
        ' other: the line feeds after the text leave the box before its RTF is read.
        Me.TextItem.Text = rtbText.Text.TrimEnd(ControlChars.Lf)
        rtbText.Select(Me.TextItem.Text.Length, rtbText.TextLength - Me.TextItem.Text.Length)
        rtbText.SelectedText = ""
        Me.TextItem.TextRTF = rtbText.Rtf
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub graFooter_CancelClicked(sender As Object, e As VellaZa.Suite.Metro.Forms.Controls.MetroFooter.CancelClickedEventArgs) Handles graFooter.CancelClicked
        Me.DialogResult = DialogResult.Cancel
    End Sub

#Region "Methods"

    Private Sub CreateGradient()
        'this routine paints a gradient string into our RTF box.

        Dim selPos As Integer           'alias to current starting position in text
        Dim selLen As Integer           'number of characters we'll modify with this gradient
        Dim gbBrush As Drawing2D.LinearGradientBrush  'used to create our gradient

        'first assure we have some text to work on
        'assume for now we have a selection of them

        If rtbText.TextLength = 0 Then
            ' A gradient needs at least one character. Without this check selLen would be 0, and a
            ' zero-width bitmap cannot be created.
            MessageBox.Show("Please enter some text.", "Gradient", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        'get our default values
        selPos = 0
        selLen = rtbText.TextLength

        'Override them if we have a selection - use this value instead.
        If rtbText.SelectionLength > 0 Then
            selLen = rtbText.SelectionLength
            selPos = rtbText.SelectionStart
        End If

        'Create a bitmap to represent the graph
        bmpBitmap = New Bitmap(selLen, 1, Imaging.PixelFormat.Format32bppPArgb)
        ' Each character takes the colour of the pixel in its own column. For example, a
        ' 10-character selection gives a 10x1 bitmap, and character 3 is coloured from pixel 3.
        gfxGraphics = Graphics.FromImage(bmpBitmap)

        gbBrush = New Drawing2D.LinearGradientBrush(New Rectangle(0, 0, selLen, bmpBitmap.Height), labGradient_Start.SwatchColor, labGradient_End.SwatchColor, Drawing2D.LinearGradientMode.Horizontal)
        gfxGraphics.FillRectangle(gbBrush, 0, 0, selLen, bmpBitmap.Height)

        'ok, now below is the rich text code to overlay these selections
        'we want to save off the current selection ...
        Dim prevSelect As Integer = rtbText.SelectionStart
        ' Every character is selected one at a time. Each step raises SelectionChanged, so callers
        ' clear userFired first; otherwise SetGradientColours would reread the swatches partway
        ' through.
        For icnt As Integer = 0 To selLen - 1
            'add the offset if this is a selection, which should fix it
            rtbText.SelectionStart = icnt + selPos
            rtbText.SelectionLength = 1
            If radMode_Text.Checked Then
                rtbText.SelectionColor = bmpBitmap.GetPixel(icnt, 0)
            Else
                rtbText.SelectionBackColor = bmpBitmap.GetPixel(icnt, 0)
            End If
        Next icnt
        gbBrush.Dispose()
        gfxGraphics.Dispose()
        bmpBitmap.Dispose()

        'restore the users selection letters to their original location
        rtbText.SelectionStart = prevSelect

    End Sub

    Private Sub SetGradientColours()
        If rtbText.TextLength = 0 Then Exit Sub

        userFired = False
        'look at existing selection as a starting point; it and the colour samples are kept within the text (a caret after the text has no colour).
        Dim selPos As Integer = If(rtbText.TextLength > 0, rtbText.SelectionStart, 0)
        Dim selLen As Integer = If(rtbText.TextLength > 0, Math.Min(rtbText.SelectionLength, rtbText.TextLength - selPos), rtbText.TextLength)

        'get the start color of the selection
        rtbText.Select(Math.Min(selPos, rtbText.TextLength - 1), 1)
        ' The outline mode's colours are the characters' background colours.
        Dim startCol As Color = If(radMode_Text.Checked, rtbText.SelectionColor, rtbText.SelectionBackColor)

        'get the end color in the selection
        rtbText.Select(Math.Min(Math.Max(selPos, selPos + selLen - 1), rtbText.TextLength - 1), 1)
        Dim endCol As Color = If(radMode_Text.Checked, rtbText.SelectionColor, rtbText.SelectionBackColor)

        'restore the user selection - assume whether we set it or not.
        rtbText.Select(selPos, selLen)

        labGradient_Start.SwatchColor = startCol
        labGradient_End.SwatchColor = endCol
        userFired = True
    End Sub


#End Region
End Class
End Namespace
