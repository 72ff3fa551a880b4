Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Preview
    Inherits VellaZa.Suite.Metro.Forms.MetroForm

    'Form overrides dispose to clean up the component list.
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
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
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ctxMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ctxMenu_Background = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxMenu_Background_Grid = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxMenu_Background_Colour = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxMenu_Background_Image = New System.Windows.Forms.ToolStripMenuItem()
        Me.picImage = New VellaZa.Suite.Controls.PictureBoxEx()
        Me.dlgSave = New System.Windows.Forms.SaveFileDialog()
        Me.ctxSave = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ctxSave_ToFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxSave_ToClipboard = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxMenu.SuspendLayout()
        Me.ctxSave.SuspendLayout()
        Me.SuspendLayout()
        '
        'ctxMenu
        '
        Me.ctxMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctxMenu_Background})
        Me.ctxMenu.Name = "ctxSettings"
        Me.ctxMenu.Size = New System.Drawing.Size(139, 26)
        '
        'ctxMenu_Background
        '
        Me.ctxMenu_Background.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctxMenu_Background_Grid, Me.ctxMenu_Background_Colour, Me.ctxMenu_Background_Image})
        Me.ctxMenu_Background.Name = "ctxMenu_Background"
        Me.ctxMenu_Background.Size = New System.Drawing.Size(138, 22)
        Me.ctxMenu_Background.Text = "Background"
        '
        'ctxMenu_Background_Grid
        '
        Me.ctxMenu_Background_Grid.Name = "ctxMenu_Background_Grid"
        Me.ctxMenu_Background_Grid.Size = New System.Drawing.Size(119, 22)
        Me.ctxMenu_Background_Grid.Text = "Grid..."
        '
        'ctxMenu_Background_Colour
        '
        Me.ctxMenu_Background_Colour.Name = "ctxMenu_Background_Colour"
        Me.ctxMenu_Background_Colour.Size = New System.Drawing.Size(119, 22)
        Me.ctxMenu_Background_Colour.Text = "Colour..."
        '
        'ctxMenu_Background_Image
        '
        Me.ctxMenu_Background_Image.Name = "ctxMenu_Background_Image"
        Me.ctxMenu_Background_Image.Size = New System.Drawing.Size(119, 22)
        Me.ctxMenu_Background_Image.Text = "Image..."
        '
        'picImage
        '
        Me.picImage.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picImage.AutoScroll = True
        Me.picImage.BackColor = System.Drawing.Color.Transparent
        Me.picImage.Location = New System.Drawing.Point(12, 59)
        Me.picImage.Name = "picImage"
        Me.picImage.Size = New System.Drawing.Size(373, 58)
        Me.picImage.TabIndex = 13
        '
        'ctxSave
        '
        Me.ctxSave.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctxSave_ToFile, Me.ctxSave_ToClipboard})
        Me.ctxSave.Name = "ctxSave"
        Me.ctxSave.Size = New System.Drawing.Size(168, 48)
        '
        'ctxSave_ToFile
        '
        Me.ctxSave_ToFile.Image = My.Resources.Resources.folder
        Me.ctxSave_ToFile.Name = "ctxSave_ToFile"
        Me.ctxSave_ToFile.Size = New System.Drawing.Size(167, 22)
        Me.ctxSave_ToFile.Text = "Save to File..."
        '
        'ctxSave_ToClipboard
        '
        Me.ctxSave_ToClipboard.Image = My.Resources.Resources.clipboard
        Me.ctxSave_ToClipboard.Name = "ctxSave_ToClipboard"
        Me.ctxSave_ToClipboard.Size = New System.Drawing.Size(167, 22)
        Me.ctxSave_ToClipboard.Text = "Save to Clipboard"
        '
        'Preview
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(399, 133)
        Me.CloseBox = False
        Me.Controls.Add(Me.picImage)
        Me.FormStyle = VellaZa.Suite.Metro.Forms.MetroForm.FormStyles.Tool
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(225, 67)
        Me.Name = "Preview"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Preview"
        Me.TextLeftEdge = 16
        Me.TextTopEdge = 5
        Me.WindowButtonsVisible = True
        Me.Controls.SetChildIndex(Me.picImage, 0)
        Me.ctxMenu.ResumeLayout(False)
        Me.ctxSave.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ctxMenu As ContextMenuStrip
    Friend WithEvents ctxMenu_Background As ToolStripMenuItem
    Friend WithEvents ctxMenu_Background_Grid As ToolStripMenuItem
    Friend WithEvents ctxMenu_Background_Colour As ToolStripMenuItem
    Friend WithEvents ctxMenu_Background_Image As ToolStripMenuItem
    Friend WithEvents picImage As VellaZa.Suite.Controls.PictureBoxEx
    Friend WithEvents dlgSave As SaveFileDialog
    Friend WithEvents ctxSave As ContextMenuStrip
    Friend WithEvents ctxSave_ToFile As ToolStripMenuItem
    Friend WithEvents ctxSave_ToClipboard As ToolStripMenuItem
End Class
End Namespace
