<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormRestore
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
    Friend WithEvents RemovingLabel As System.Windows.Forms.Label
    Friend WithEvents RestoreProgressBar As System.Windows.Forms.ProgressBar

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.RestoreProgressBar = New System.Windows.Forms.ProgressBar
        Me.RemovingLabel = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'RestoreProgressBar
        '
        Me.RestoreProgressBar.Location = New System.Drawing.Point(32, 40)
        Me.RestoreProgressBar.Name = "pbRestore"
        Me.RestoreProgressBar.Size = New System.Drawing.Size(312, 24)
        Me.RestoreProgressBar.TabIndex = 0
        '
        'RemovingLabel
        '
        Me.RemovingLabel.ForeColor = System.Drawing.Color.DimGray
        Me.RemovingLabel.Location = New System.Drawing.Point(32, 16)
        Me.RemovingLabel.Name = "lblRemoving"
        Me.RemovingLabel.Size = New System.Drawing.Size(312, 16)
        Me.RemovingLabel.TabIndex = 3
        Me.RemovingLabel.Text = "Creating Restore Point: "
        '
        'FormRestore
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(378, 88)
        Me.Controls.Add(Me.RemovingLabel)
        Me.Controls.Add(Me.RestoreProgressBar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FormRestore"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Restore Point"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

End Class
