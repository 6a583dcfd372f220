<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormRemove
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents ProgressLabel As System.Windows.Forms.Label
    Friend WithEvents RemovingLabel As System.Windows.Forms.Label
    Friend WithEvents RemoveProgressBar As System.Windows.Forms.ProgressBar

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.RemoveProgressBar = New System.Windows.Forms.ProgressBar
        Me.ProgressLabel = New System.Windows.Forms.Label
        Me.RemovingLabel = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'RemoveProgressBar
        '
        Me.RemoveProgressBar.Location = New System.Drawing.Point(32, 48)
        Me.RemoveProgressBar.Name = "pbRemove"
        Me.RemoveProgressBar.Size = New System.Drawing.Size(312, 24)
        Me.RemoveProgressBar.TabIndex = 0
        '
        'ProgressLabel
        '
        Me.ProgressLabel.AutoSize = True
        Me.ProgressLabel.ForeColor = System.Drawing.Color.DimGray
        Me.ProgressLabel.Location = New System.Drawing.Point(32, 80)
        Me.ProgressLabel.Name = "lblProgress"
        Me.ProgressLabel.Size = New System.Drawing.Size(120, 16)
        Me.ProgressLabel.TabIndex = 1
        Me.ProgressLabel.Text = "Spy Objects Removed:"
        '
        'RemovingLabel
        '
        Me.RemovingLabel.ForeColor = System.Drawing.Color.DimGray
        Me.RemovingLabel.Location = New System.Drawing.Point(32, 24)
        Me.RemovingLabel.Name = "lblRemoving"
        Me.RemovingLabel.Size = New System.Drawing.Size(312, 13)
        Me.RemovingLabel.TabIndex = 3
        Me.RemovingLabel.Text = "Removing: "
        '
        'FormRemove
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(378, 128)
        Me.Controls.Add(Me.RemovingLabel)
        Me.Controls.Add(Me.ProgressLabel)
        Me.Controls.Add(Me.RemoveProgressBar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FormRemove"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Removing Spyware"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

End Class
