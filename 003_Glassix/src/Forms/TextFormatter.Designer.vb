Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TextFormatter
    Inherits VellaZa.Suite.Metro.Forms.MetroForm

#Region "Windows Forms Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		Try
			If disposing Then
                If Not components Is Nothing Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.labMode = New VellaZa.Suite.Metro.Forms.Controls.MetroLabel()
        Me.radMode_Text = New VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton()
        Me.radMode_Outline = New VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton()
        Me.labGradient_Start = New VellaZa.Suite.Controls.SimpleLabel()
        Me.labGradient_End = New VellaZa.Suite.Controls.SimpleLabel()
        Me.MetroLabel1 = New VellaZa.Suite.Metro.Forms.Controls.MetroLabel()
        Me.MetroLabel2 = New VellaZa.Suite.Metro.Forms.Controls.MetroLabel()
        Me.sepGradient = New VellaZa.Suite.Controls.Separator()
        Me.labSolid = New VellaZa.Suite.Controls.Separator()
        Me.MetroLabel3 = New VellaZa.Suite.Metro.Forms.Controls.MetroLabel()
        Me.labSolid_Colour = New VellaZa.Suite.Controls.SimpleLabel()
        Me.rtbText = New System.Windows.Forms.RichTextBox()
        Me.graFooter = New VellaZa.Suite.Metro.Forms.Controls.MetroFooter()
        Me.SuspendLayout()
        '
        'labMode
        '
        Me.labMode.BackColor = System.Drawing.Color.Transparent
        Me.labMode.IgnoreTextFlags = True
        Me.labMode.Location = New System.Drawing.Point(399, 78)
        Me.labMode.Name = "labMode"
        Me.labMode.Size = New System.Drawing.Size(55, 16)
        Me.labMode.TabIndex = 48
        Me.labMode.Text = "Mode"
        Me.labMode.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.labMode.ThemeColor = VellaZa.Suite.Metro.Themes.AccentedColors.Text
        '
        'radMode_Text
        '
        Me.radMode_Text.AutoSize = True
        Me.radMode_Text.BackColor = System.Drawing.Color.Transparent
        Me.radMode_Text.Checked = True
        Me.radMode_Text.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.radMode_Text.Location = New System.Drawing.Point(460, 77)
        Me.radMode_Text.Name = "radMode_Text"
        Me.radMode_Text.Size = New System.Drawing.Size(44, 17)
        Me.radMode_Text.TabIndex = 49
        Me.radMode_Text.TabStop = True
        Me.radMode_Text.Text = "Text"
        Me.radMode_Text.UseVisualStyleBackColor = False
        '
        'radMode_Outline
        '
        Me.radMode_Outline.AutoSize = True
        Me.radMode_Outline.BackColor = System.Drawing.Color.Transparent
        Me.radMode_Outline.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.radMode_Outline.Location = New System.Drawing.Point(510, 77)
        Me.radMode_Outline.Name = "radMode_Outline"
        Me.radMode_Outline.Size = New System.Drawing.Size(64, 17)
        Me.radMode_Outline.TabIndex = 50
        Me.radMode_Outline.Text = "Outline"
        Me.radMode_Outline.UseVisualStyleBackColor = False
        '
        'labGradient_Start
        '
        Me.labGradient_Start.AllowSwatchTransparencies = False
        Me.labGradient_Start.BorderColor = System.Drawing.SystemColors.ActiveCaption
        Me.labGradient_Start.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labGradient_Start.Location = New System.Drawing.Point(385, 156)
        Me.labGradient_Start.Name = "labGradient_Start"
        Me.labGradient_Start.Size = New System.Drawing.Size(50, 23)
        Me.labGradient_Start.SwatchColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.labGradient_Start.SwatchDefaultColor = System.Drawing.Color.Empty
        Me.labGradient_Start.SwatchPicker = True
        Me.labGradient_Start.TabIndex = 52
        '
        'labGradient_End
        '
        Me.labGradient_End.AllowSwatchTransparencies = False
        Me.labGradient_End.BorderColor = System.Drawing.SystemColors.ActiveCaption
        Me.labGradient_End.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labGradient_End.Location = New System.Drawing.Point(491, 156)
        Me.labGradient_End.Name = "labGradient_End"
        Me.labGradient_End.Size = New System.Drawing.Size(50, 23)
        Me.labGradient_End.SwatchColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.labGradient_End.SwatchDefaultColor = System.Drawing.Color.Empty
        Me.labGradient_End.SwatchPicker = True
        Me.labGradient_End.TabIndex = 53
        '
        'MetroLabel1
        '
        Me.MetroLabel1.BackColor = System.Drawing.Color.Transparent
        Me.MetroLabel1.IgnoreTextFlags = True
        Me.MetroLabel1.Location = New System.Drawing.Point(338, 160)
        Me.MetroLabel1.Name = "MetroLabel1"
        Me.MetroLabel1.Size = New System.Drawing.Size(41, 16)
        Me.MetroLabel1.TabIndex = 54
        Me.MetroLabel1.Text = "Start"
        Me.MetroLabel1.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.MetroLabel1.ThemeColor = VellaZa.Suite.Metro.Themes.AccentedColors.Text
        '
        'MetroLabel2
        '
        Me.MetroLabel2.BackColor = System.Drawing.Color.Transparent
        Me.MetroLabel2.IgnoreTextFlags = True
        Me.MetroLabel2.Location = New System.Drawing.Point(442, 159)
        Me.MetroLabel2.Name = "MetroLabel2"
        Me.MetroLabel2.Size = New System.Drawing.Size(43, 16)
        Me.MetroLabel2.TabIndex = 55
        Me.MetroLabel2.Text = "End"
        Me.MetroLabel2.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.MetroLabel2.ThemeColor = VellaZa.Suite.Metro.Themes.AccentedColors.Text
        '
        'sepGradient
        '
        Me.sepGradient.BackColor = System.Drawing.Color.Transparent
        Me.sepGradient.ForeColor = System.Drawing.SystemColors.ControlText
        Me.sepGradient.Location = New System.Drawing.Point(332, 134)
        Me.sepGradient.Name = "sepGradient"
        Me.sepGradient.Size = New System.Drawing.Size(235, 15)
        Me.sepGradient.TabIndex = 56
        Me.sepGradient.Text = "Gradient"
        '
        'labSolid
        '
        Me.labSolid.BackColor = System.Drawing.Color.Transparent
        Me.labSolid.ForeColor = System.Drawing.SystemColors.ControlText
        Me.labSolid.Location = New System.Drawing.Point(33, 134)
        Me.labSolid.Name = "labSolid"
        Me.labSolid.Size = New System.Drawing.Size(274, 17)
        Me.labSolid.TabIndex = 57
        Me.labSolid.Text = "Solid"
        '
        'MetroLabel3
        '
        Me.MetroLabel3.BackColor = System.Drawing.Color.Transparent
        Me.MetroLabel3.IgnoreTextFlags = True
        Me.MetroLabel3.Location = New System.Drawing.Point(47, 160)
        Me.MetroLabel3.Name = "MetroLabel3"
        Me.MetroLabel3.Size = New System.Drawing.Size(44, 16)
        Me.MetroLabel3.TabIndex = 59
        Me.MetroLabel3.Text = "Colour"
        Me.MetroLabel3.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.MetroLabel3.ThemeColor = VellaZa.Suite.Metro.Themes.AccentedColors.Text
        '
        'labSolid_Colour
        '
        Me.labSolid_Colour.AllowSwatchTransparencies = False
        Me.labSolid_Colour.BorderColor = System.Drawing.SystemColors.ActiveCaption
        Me.labSolid_Colour.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labSolid_Colour.Location = New System.Drawing.Point(97, 156)
        Me.labSolid_Colour.Name = "labSolid_Colour"
        Me.labSolid_Colour.Size = New System.Drawing.Size(50, 23)
        Me.labSolid_Colour.SwatchColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.labSolid_Colour.SwatchDefaultColor = System.Drawing.Color.Empty
        Me.labSolid_Colour.SwatchPicker = True
        Me.labSolid_Colour.TabIndex = 58
        '
        'rtbText
        '
        Me.rtbText.BackColor = System.Drawing.Color.Black
        Me.rtbText.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbText.Location = New System.Drawing.Point(35, 97)
        Me.rtbText.Multiline = False
        Me.rtbText.Name = "rtbText"
        Me.rtbText.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbText.Size = New System.Drawing.Size(530, 19)
        Me.rtbText.TabIndex = 60
        Me.rtbText.Text = ""
        '
        'graFooter
        '
        Me.graFooter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.graFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(181, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.graFooter.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.graFooter.Location = New System.Drawing.Point(1, 234)
        Me.graFooter.Name = "graFooter"
        Me.graFooter.Size = New System.Drawing.Size(594, 36)
        Me.graFooter.TabIndex = 61
        '
        'TextFormatter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(595, 271)
        Me.Controls.Add(Me.graFooter)
        Me.Controls.Add(Me.MetroLabel3)
        Me.Controls.Add(Me.labSolid_Colour)
        Me.Controls.Add(Me.labSolid)
        Me.Controls.Add(Me.sepGradient)
        Me.Controls.Add(Me.MetroLabel2)
        Me.Controls.Add(Me.MetroLabel1)
        Me.Controls.Add(Me.labGradient_End)
        Me.Controls.Add(Me.labGradient_Start)
        Me.Controls.Add(Me.radMode_Outline)
        Me.Controls.Add(Me.radMode_Text)
        Me.Controls.Add(Me.labMode)
        Me.Controls.Add(Me.rtbText)
        Me.FormStyle = VellaZa.Suite.Metro.Forms.MetroForm.FormStyles.About
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(225, 67)
        Me.Name = "TextFormatter"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Sizable = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Text Formatter"
        Me.TextDescription = "the text to display, along with any optional formatting"
        Me.TextLeftEdge = 16
        Me.TextTopEdge = 5
        Me.WatermarkImage = Global.Glassix.My.Resources.Resources.marker_faded_12_
        Me.WatermarkImageOffset = New System.Drawing.Point(-10, -7)
        Me.WindowButtonsVisible = True
        Me.Controls.SetChildIndex(Me.rtbText, 0)
        Me.Controls.SetChildIndex(Me.labMode, 0)
        Me.Controls.SetChildIndex(Me.radMode_Text, 0)
        Me.Controls.SetChildIndex(Me.radMode_Outline, 0)
        Me.Controls.SetChildIndex(Me.labGradient_Start, 0)
        Me.Controls.SetChildIndex(Me.labGradient_End, 0)
        Me.Controls.SetChildIndex(Me.MetroLabel1, 0)
        Me.Controls.SetChildIndex(Me.MetroLabel2, 0)
        Me.Controls.SetChildIndex(Me.sepGradient, 0)
        Me.Controls.SetChildIndex(Me.labSolid, 0)
        Me.Controls.SetChildIndex(Me.labSolid_Colour, 0)
        Me.Controls.SetChildIndex(Me.MetroLabel3, 0)
        Me.Controls.SetChildIndex(Me.graFooter, 0)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
    Friend WithEvents labMode As VellaZa.Suite.Metro.Forms.Controls.MetroLabel
    Friend WithEvents radMode_Text As VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton
    Friend WithEvents radMode_Outline As VellaZa.Suite.Metro.Forms.Controls.MetroRadioButton
    Friend WithEvents labGradient_Start As VellaZa.Suite.Controls.SimpleLabel
    Friend WithEvents labGradient_End As VellaZa.Suite.Controls.SimpleLabel
    Friend WithEvents MetroLabel1 As VellaZa.Suite.Metro.Forms.Controls.MetroLabel
    Friend WithEvents MetroLabel2 As VellaZa.Suite.Metro.Forms.Controls.MetroLabel
    Friend WithEvents sepGradient As VellaZa.Suite.Controls.Separator
    Friend WithEvents labSolid As VellaZa.Suite.Controls.Separator
    Friend WithEvents MetroLabel3 As VellaZa.Suite.Metro.Forms.Controls.MetroLabel
    Friend WithEvents labSolid_Colour As VellaZa.Suite.Controls.SimpleLabel
    Friend WithEvents rtbText As System.Windows.Forms.RichTextBox
    Friend WithEvents graFooter As VellaZa.Suite.Metro.Forms.Controls.MetroFooter
End Class
End Namespace
