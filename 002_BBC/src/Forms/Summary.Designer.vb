Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Summary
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
        Me.graSummary = New VellaZa.Suite.Controls.GradientPanel()
        Me.labTitle = New System.Windows.Forms.Label()
        Me.labSummary = New System.Windows.Forms.Label()
        Me.cmdRead = New System.Windows.Forms.Button()
        Me.graSummary.SuspendLayout()
        Me.SuspendLayout()
        '
        'graSummary
        '
        Me.graSummary.Controls.Add(Me.labTitle)
        Me.graSummary.Controls.Add(Me.labSummary)
        Me.graSummary.Controls.Add(Me.cmdRead)
        Me.graSummary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.graSummary.EndColor = System.Drawing.Color.Gainsboro
        Me.graSummary.GradientDirection = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.graSummary.Location = New System.Drawing.Point(0, 0)
        Me.graSummary.Name = "graSummary"
        Me.graSummary.Size = New System.Drawing.Size(384, 161)
        Me.graSummary.StartColor = System.Drawing.Color.White
        Me.graSummary.TabIndex = 0
        '
        'labTitle
        '
        Me.labTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labTitle.BackColor = System.Drawing.Color.Transparent
        Me.labTitle.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTitle.Location = New System.Drawing.Point(10, 10)
        Me.labTitle.Name = "labTitle"
        Me.labTitle.Size = New System.Drawing.Size(364, 36)
        Me.labTitle.TabIndex = 0
        '
        'labSummary
        '
        Me.labSummary.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labSummary.BackColor = System.Drawing.Color.Transparent
        Me.labSummary.Location = New System.Drawing.Point(10, 50)
        Me.labSummary.Name = "labSummary"
        Me.labSummary.Size = New System.Drawing.Size(364, 70)
        Me.labSummary.TabIndex = 1
        '
        'cmdRead
        '
        Me.cmdRead.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdRead.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdRead.Location = New System.Drawing.Point(274, 128)
        Me.cmdRead.Name = "cmdRead"
        Me.cmdRead.Size = New System.Drawing.Size(100, 23)
        Me.cmdRead.TabIndex = 2
        Me.cmdRead.Text = "Read Article..."
        Me.cmdRead.UseVisualStyleBackColor = True
        '
        'Summary
        '
        Me.AcceptButton = Me.cmdRead
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(384, 161)
        Me.Controls.Add(Me.graSummary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Name = "Summary"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Summary"
        Me.graSummary.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents graSummary As VellaZa.Suite.Controls.GradientPanel
    Friend WithEvents labTitle As System.Windows.Forms.Label
    Friend WithEvents labSummary As System.Windows.Forms.Label
    Friend WithEvents cmdRead As System.Windows.Forms.Button
End Class
End Namespace
