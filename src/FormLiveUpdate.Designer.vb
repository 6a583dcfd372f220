Partial Class FormLiveUpdate

    Friend WithEvents DownloadProgress As System.Windows.Forms.ProgressBar
    Friend WithEvents ProgressLabel As System.Windows.Forms.Label
    Friend WithEvents DownloadingLabel As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.DownloadProgress = New System.Windows.Forms.ProgressBar
        Me.ProgressLabel = New System.Windows.Forms.Label
        Me.DownloadingLabel = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'DownloadProgress
        '
        Me.DownloadProgress.Location = New System.Drawing.Point(32, 48)
        Me.DownloadProgress.Name = "pbDownload"
        Me.DownloadProgress.Size = New System.Drawing.Size(312, 24)
        Me.DownloadProgress.TabIndex = 0
        '
        'ProgressLabel
        '
        Me.ProgressLabel.AutoSize = True
        Me.ProgressLabel.ForeColor = System.Drawing.Color.DimGray
        Me.ProgressLabel.Location = New System.Drawing.Point(32, 80)
        Me.ProgressLabel.Name = "lblProgress"
        Me.ProgressLabel.Size = New System.Drawing.Size(0, 16)
        Me.ProgressLabel.TabIndex = 1
        '
        'DownloadingLabel
        '
        Me.DownloadingLabel.AutoSize = True
        Me.DownloadingLabel.ForeColor = System.Drawing.Color.DimGray
        Me.DownloadingLabel.Location = New System.Drawing.Point(32, 24)
        Me.DownloadingLabel.Name = "lblDownloading"
        Me.DownloadingLabel.Size = New System.Drawing.Size(76, 16)
        Me.DownloadingLabel.TabIndex = 3
        Me.DownloadingLabel.Text = "Downloading: "
        '
        'FormLiveUpdate
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(378, 128)
        Me.Controls.Add(Me.DownloadingLabel)
        Me.Controls.Add(Me.ProgressLabel)
        Me.Controls.Add(Me.DownloadProgress)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FormLiveUpdate"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Downloading Updates"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

End Class
