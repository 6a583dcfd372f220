Partial Class UserControlSystemSummary
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents BannerLabel As System.Windows.Forms.Label
    Friend WithEvents LastResultRemovedValue As System.Windows.Forms.Label
    Friend WithEvents RemovedToDateLabel As System.Windows.Forms.Label
    Friend WithEvents ItemsRemovedToDateValue As System.Windows.Forms.Label
    Friend WithEvents ScanButton As System.Windows.Forms.Label
    Friend WithEvents DbVersionValue As System.Windows.Forms.Label
    Friend WithEvents AppVersionValue As System.Windows.Forms.Label
    Friend WithEvents DefinitionsVersionLabel As System.Windows.Forms.Label
    Friend WithEvents ApplicationVersionLabel As System.Windows.Forms.Label
    Friend WithEvents ItemsDetectedLabel As System.Windows.Forms.Label
    Friend WithEvents ItemsDetectedToDateValue As System.Windows.Forms.Label
    Friend WithEvents LastScanLabel As System.Windows.Forms.Label
    Friend WithEvents LastResultLabel As System.Windows.Forms.Label
    Friend WithEvents LastScanValue As System.Windows.Forms.Label
    Friend WithEvents LastResultDetectedValue As System.Windows.Forms.Label
    Friend WithEvents CorpLogoPictureBox As System.Windows.Forms.PictureBox

    Friend WithEvents TitleRemovedLabel As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(UserControlSystemSummary))
        Me.TitleLabel = New System.Windows.Forms.Label
        Me.BannerLabel = New System.Windows.Forms.Label
        Me.CorpLogoPictureBox = New System.Windows.Forms.PictureBox
        Me.LastResultRemovedValue = New System.Windows.Forms.Label
        Me.RemovedToDateLabel = New System.Windows.Forms.Label
        Me.ItemsRemovedToDateValue = New System.Windows.Forms.Label
        Me.ScanButton = New System.Windows.Forms.Label
        Me.DbVersionValue = New System.Windows.Forms.Label
        Me.AppVersionValue = New System.Windows.Forms.Label
        Me.DefinitionsVersionLabel = New System.Windows.Forms.Label
        Me.ApplicationVersionLabel = New System.Windows.Forms.Label
        Me.ItemsDetectedLabel = New System.Windows.Forms.Label
        Me.ItemsDetectedToDateValue = New System.Windows.Forms.Label
        Me.LastScanLabel = New System.Windows.Forms.Label
        Me.LastResultLabel = New System.Windows.Forms.Label
        Me.LastScanValue = New System.Windows.Forms.Label
        Me.LastResultDetectedValue = New System.Windows.Forms.Label
        Me.TitleRemovedLabel = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'TitleLabel
        '
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.BackColor = System.Drawing.Color.White
        Me.TitleLabel.Font = New System.Drawing.Font("Arial", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.ForeColor = System.Drawing.Color.DimGray
        Me.TitleLabel.Location = New System.Drawing.Point(15, 17)
        Me.TitleLabel.Name = "lblTitle"
        Me.TitleLabel.Size = New System.Drawing.Size(159, 23)
        Me.TitleLabel.TabIndex = 5
        Me.TitleLabel.Text = "System Summary:"
        Me.TitleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BannerLabel
        '
        Me.BannerLabel.BackColor = System.Drawing.Color.White
        Me.BannerLabel.Image = CType(resources.GetObject("Label11.Image"), System.Drawing.Image)
        Me.BannerLabel.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BannerLabel.Location = New System.Drawing.Point(8, 42)
        Me.BannerLabel.Name = "Label11"
        Me.BannerLabel.Size = New System.Drawing.Size(520, 8)
        Me.BannerLabel.TabIndex = 6
        '
        'CorpLogoPictureBox
        '
        Me.CorpLogoPictureBox.BackColor = System.Drawing.Color.White
        Me.CorpLogoPictureBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CorpLogoPictureBox.Image = CType(resources.GetObject("pbCorpLogo.Image"), System.Drawing.Image)
        Me.CorpLogoPictureBox.Location = New System.Drawing.Point(360, 88)
        Me.CorpLogoPictureBox.Name = "pbCorpLogo"
        Me.CorpLogoPictureBox.Size = New System.Drawing.Size(160, 90)
        Me.CorpLogoPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.CorpLogoPictureBox.TabIndex = 36
        Me.CorpLogoPictureBox.TabStop = False
        '
        'LastResultRemovedValue
        '
        Me.LastResultRemovedValue.AutoSize = True
        Me.LastResultRemovedValue.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LastResultRemovedValue.Location = New System.Drawing.Point(152, 168)
        Me.LastResultRemovedValue.Name = "lblLastResultRemoved"
        Me.LastResultRemovedValue.Size = New System.Drawing.Size(0, 17)
        Me.LastResultRemovedValue.TabIndex = 35
        '
        'RemovedToDateLabel
        '
        Me.RemovedToDateLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RemovedToDateLabel.ForeColor = System.Drawing.Color.DimGray
        Me.RemovedToDateLabel.Location = New System.Drawing.Point(24, 256)
        Me.RemovedToDateLabel.Name = "Label13"
        Me.RemovedToDateLabel.Size = New System.Drawing.Size(120, 24)
        Me.RemovedToDateLabel.TabIndex = 34
        Me.RemovedToDateLabel.Text = "Removed To Date:"
        '
        'ItemsRemovedToDateValue
        '
        Me.ItemsRemovedToDateValue.AutoSize = True
        Me.ItemsRemovedToDateValue.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemsRemovedToDateValue.Location = New System.Drawing.Point(152, 256)
        Me.ItemsRemovedToDateValue.Name = "lblItemsRemovedToDate"
        Me.ItemsRemovedToDateValue.Size = New System.Drawing.Size(0, 17)
        Me.ItemsRemovedToDateValue.TabIndex = 33
        '
        'ScanButton
        '
        Me.ScanButton.BackColor = System.Drawing.Color.White
        Me.ScanButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ScanButton.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScanButton.Image = CType(resources.GetObject("btnScan.Image"), System.Drawing.Image)
        Me.ScanButton.Location = New System.Drawing.Point(368, 344)
        Me.ScanButton.Name = "btnScan"
        Me.ScanButton.Size = New System.Drawing.Size(152, 40)
        Me.ScanButton.TabIndex = 32
        Me.ScanButton.Text = "    Run Scan Now"
        Me.ScanButton.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DbVersionValue
        '
        Me.DbVersionValue.AutoSize = True
        Me.DbVersionValue.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DbVersionValue.Location = New System.Drawing.Point(152, 360)
        Me.DbVersionValue.Name = "lblDBVersion"
        Me.DbVersionValue.Size = New System.Drawing.Size(0, 18)
        Me.DbVersionValue.TabIndex = 31
        '
        'AppVersionValue
        '
        Me.AppVersionValue.AutoSize = True
        Me.AppVersionValue.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AppVersionValue.Location = New System.Drawing.Point(152, 328)
        Me.AppVersionValue.Name = "lblAppVersion"
        Me.AppVersionValue.Size = New System.Drawing.Size(0, 18)
        Me.AppVersionValue.TabIndex = 30
        '
        'DefinitionsVersionLabel
        '
        Me.DefinitionsVersionLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DefinitionsVersionLabel.ForeColor = System.Drawing.Color.DimGray
        Me.DefinitionsVersionLabel.Location = New System.Drawing.Point(24, 360)
        Me.DefinitionsVersionLabel.Name = "Label23"
        Me.DefinitionsVersionLabel.Size = New System.Drawing.Size(136, 24)
        Me.DefinitionsVersionLabel.TabIndex = 29
        Me.DefinitionsVersionLabel.Text = "Definitions Version: "
        '
        'ApplicationVersionLabel
        '
        Me.ApplicationVersionLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ApplicationVersionLabel.ForeColor = System.Drawing.Color.DimGray
        Me.ApplicationVersionLabel.Location = New System.Drawing.Point(24, 328)
        Me.ApplicationVersionLabel.Name = "Label15"
        Me.ApplicationVersionLabel.Size = New System.Drawing.Size(136, 24)
        Me.ApplicationVersionLabel.TabIndex = 28
        Me.ApplicationVersionLabel.Text = "Application Version: "
        '
        'ItemsDetectedLabel
        '
        Me.ItemsDetectedLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemsDetectedLabel.ForeColor = System.Drawing.Color.DimGray
        Me.ItemsDetectedLabel.Location = New System.Drawing.Point(24, 216)
        Me.ItemsDetectedLabel.Name = "lblItemsDetectedLabel"
        Me.ItemsDetectedLabel.Size = New System.Drawing.Size(120, 24)
        Me.ItemsDetectedLabel.TabIndex = 25
        Me.ItemsDetectedLabel.Text = "Detected To Date:"
        '
        'ItemsDetectedToDateValue
        '
        Me.ItemsDetectedToDateValue.AutoSize = True
        Me.ItemsDetectedToDateValue.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemsDetectedToDateValue.Location = New System.Drawing.Point(152, 216)
        Me.ItemsDetectedToDateValue.Name = "lblItemsDetectedToDate"
        Me.ItemsDetectedToDateValue.Size = New System.Drawing.Size(0, 17)
        Me.ItemsDetectedToDateValue.TabIndex = 22
        '
        'LastScanLabel
        '
        Me.LastScanLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LastScanLabel.ForeColor = System.Drawing.Color.DimGray
        Me.LastScanLabel.Location = New System.Drawing.Point(24, 88)
        Me.LastScanLabel.Name = "lblLastScanLabel"
        Me.LastScanLabel.Size = New System.Drawing.Size(112, 24)
        Me.LastScanLabel.TabIndex = 26
        Me.LastScanLabel.Text = "Last Scan:"
        '
        'LastResultLabel
        '
        Me.LastResultLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LastResultLabel.ForeColor = System.Drawing.Color.DimGray
        Me.LastResultLabel.Location = New System.Drawing.Point(24, 136)
        Me.LastResultLabel.Name = "lblLastResultLabel"
        Me.LastResultLabel.Size = New System.Drawing.Size(120, 24)
        Me.LastResultLabel.TabIndex = 27
        Me.LastResultLabel.Text = "Last Scan Results:"
        '
        'LastScanValue
        '
        Me.LastScanValue.AutoSize = True
        Me.LastScanValue.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LastScanValue.Location = New System.Drawing.Point(152, 88)
        Me.LastScanValue.Name = "lblLastScan"
        Me.LastScanValue.Size = New System.Drawing.Size(0, 17)
        Me.LastScanValue.TabIndex = 23
        '
        'LastResultDetectedValue
        '
        Me.LastResultDetectedValue.AutoSize = True
        Me.LastResultDetectedValue.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LastResultDetectedValue.Location = New System.Drawing.Point(152, 136)
        Me.LastResultDetectedValue.Name = "lblLastResultDetected"
        Me.LastResultDetectedValue.Size = New System.Drawing.Size(0, 17)
        Me.LastResultDetectedValue.TabIndex = 24
        '
        'TitleRemovedLabel
        '
        Me.TitleRemovedLabel.AutoSize = True
        Me.TitleRemovedLabel.BackColor = System.Drawing.Color.White
        Me.TitleRemovedLabel.Font = New System.Drawing.Font("Arial", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleRemovedLabel.ForeColor = System.Drawing.Color.LimeGreen
        Me.TitleRemovedLabel.Location = New System.Drawing.Point(168, 16)
        Me.TitleRemovedLabel.Name = "lblTitleRemoved"
        Me.TitleRemovedLabel.Size = New System.Drawing.Size(0, 23)
        Me.TitleRemovedLabel.TabIndex = 40
        Me.TitleRemovedLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UserControlSystemSummary
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.TitleRemovedLabel)
        Me.Controls.Add(Me.CorpLogoPictureBox)
        Me.Controls.Add(Me.LastResultRemovedValue)
        Me.Controls.Add(Me.RemovedToDateLabel)
        Me.Controls.Add(Me.ItemsRemovedToDateValue)
        Me.Controls.Add(Me.ScanButton)
        Me.Controls.Add(Me.DbVersionValue)
        Me.Controls.Add(Me.AppVersionValue)
        Me.Controls.Add(Me.DefinitionsVersionLabel)
        Me.Controls.Add(Me.ApplicationVersionLabel)
        Me.Controls.Add(Me.ItemsDetectedLabel)
        Me.Controls.Add(Me.ItemsDetectedToDateValue)
        Me.Controls.Add(Me.LastScanLabel)
        Me.Controls.Add(Me.LastResultLabel)
        Me.Controls.Add(Me.LastScanValue)
        Me.Controls.Add(Me.LastResultDetectedValue)
        Me.Controls.Add(Me.TitleLabel)
        Me.Controls.Add(Me.BannerLabel)
        Me.Name = "UserControlSystemSummary"
        Me.Size = New System.Drawing.Size(542, 410)
        Me.ResumeLayout(False)

    End Sub

End Class
