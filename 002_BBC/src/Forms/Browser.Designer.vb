Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Browser
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.webViewer = New System.Windows.Forms.WebBrowser()
        Me.SuspendLayout()
        '
        'webViewer
        '
        Me.webViewer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.webViewer.Location = New System.Drawing.Point(0, 0)
        Me.webViewer.MinimumSize = New System.Drawing.Size(20, 20)
        Me.webViewer.Name = "webViewer"
        Me.webViewer.ScriptErrorsSuppressed = True
        Me.webViewer.Size = New System.Drawing.Size(784, 561)
        Me.webViewer.TabIndex = 0
        '
        'Browser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 561)
        Me.Controls.Add(Me.webViewer)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "Browser"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Desktop BBC News"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents webViewer As System.Windows.Forms.WebBrowser
End Class
End Namespace
