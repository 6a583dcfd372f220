Partial Public Class UserControlScan

#Region " Windows Form Designer generated code "

    'UserControl overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents BannerLabel As System.Windows.Forms.Label
    Friend WithEvents StopScanButton As System.Windows.Forms.Label
    Friend WithEvents DetectedLabel As System.Windows.Forms.Label
    Friend WithEvents CurrentObjectCaption As System.Windows.Forms.Label
    Friend WithEvents CurrentObjectLabel As System.Windows.Forms.Label
    Friend WithEvents RegistryKeysDetectedLabel As System.Windows.Forms.Label
    Friend WithEvents RegistryKeysScannedLabel As System.Windows.Forms.Label
    Friend WithEvents FilesDetectedLabel As System.Windows.Forms.Label
    Friend WithEvents FilesScannedLabel As System.Windows.Forms.Label
    Friend WithEvents ProcessesDetectedLabel As System.Windows.Forms.Label
    Friend WithEvents ProcessesScannedLabel As System.Windows.Forms.Label
    Friend WithEvents RegistryDetectedCaption As System.Windows.Forms.Label
    Friend WithEvents RegistryScannedCaption As System.Windows.Forms.Label
    Friend WithEvents FileSystemDetectedCaption As System.Windows.Forms.Label
    Friend WithEvents FileSystemScannedCaption As System.Windows.Forms.Label
    Friend WithEvents MemoryDetectedCaption As System.Windows.Forms.Label
    Friend WithEvents MemoryScannedCaption As System.Windows.Forms.Label
    Friend WithEvents ScannedCaption As System.Windows.Forms.Label
    Friend WithEvents DetectedSpywareList As System.Windows.Forms.ListView
    Friend WithEvents SpywareColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents Source As System.Windows.Forms.ColumnHeader
    Friend WithEvents Category As System.Windows.Forms.ColumnHeader
    Friend WithEvents SpyObject As System.Windows.Forms.ColumnHeader
    Friend WithEvents Threat As System.Windows.Forms.ColumnHeader
    Friend WithEvents SpywareDetailsColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents CategoryDetailsColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents DetectedSpywareCaption As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(UserControlScan))
        Me.TitleLabel = New System.Windows.Forms.Label
        Me.BannerLabel = New System.Windows.Forms.Label
        Me.StopScanButton = New System.Windows.Forms.Label
        Me.DetectedLabel = New System.Windows.Forms.Label
        Me.CurrentObjectCaption = New System.Windows.Forms.Label
        Me.CurrentObjectLabel = New System.Windows.Forms.Label
        Me.RegistryKeysDetectedLabel = New System.Windows.Forms.Label
        Me.RegistryKeysScannedLabel = New System.Windows.Forms.Label
        Me.FilesDetectedLabel = New System.Windows.Forms.Label
        Me.FilesScannedLabel = New System.Windows.Forms.Label
        Me.ProcessesDetectedLabel = New System.Windows.Forms.Label
        Me.ProcessesScannedLabel = New System.Windows.Forms.Label
        Me.RegistryDetectedCaption = New System.Windows.Forms.Label
        Me.RegistryScannedCaption = New System.Windows.Forms.Label
        Me.FileSystemDetectedCaption = New System.Windows.Forms.Label
        Me.FileSystemScannedCaption = New System.Windows.Forms.Label
        Me.MemoryDetectedCaption = New System.Windows.Forms.Label
        Me.MemoryScannedCaption = New System.Windows.Forms.Label
        Me.ScannedCaption = New System.Windows.Forms.Label
        Me.DetectedSpywareList = New System.Windows.Forms.ListView
        Me.SpywareColumn = New System.Windows.Forms.ColumnHeader
        Me.Source = New System.Windows.Forms.ColumnHeader
        Me.Category = New System.Windows.Forms.ColumnHeader
        Me.SpyObject = New System.Windows.Forms.ColumnHeader
        Me.Threat = New System.Windows.Forms.ColumnHeader
        Me.SpywareDetailsColumn = New System.Windows.Forms.ColumnHeader
        Me.CategoryDetailsColumn = New System.Windows.Forms.ColumnHeader
        Me.DetectedSpywareCaption = New System.Windows.Forms.Label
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
        Me.TitleLabel.Size = New System.Drawing.Size(342, 23)
        Me.TitleLabel.TabIndex = 9
        Me.TitleLabel.Text = "Running Rennetor Deep Signature Scan"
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
        Me.BannerLabel.TabIndex = 10
        '
        'StopScanButton
        '
        Me.StopScanButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.StopScanButton.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StopScanButton.ForeColor = System.Drawing.Color.DimGray
        Me.StopScanButton.Image = CType(resources.GetObject("btnStopScan.Image"), System.Drawing.Image)
        Me.StopScanButton.Location = New System.Drawing.Point(376, 372)
        Me.StopScanButton.Name = "btnStopScan"
        Me.StopScanButton.Size = New System.Drawing.Size(152, 40)
        Me.StopScanButton.TabIndex = 41
        Me.StopScanButton.Text = "     Stop Scanning"
        Me.StopScanButton.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DetectedLabel
        '
        Me.DetectedLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetectedLabel.ForeColor = System.Drawing.Color.DimGray
        Me.DetectedLabel.Location = New System.Drawing.Point(407, 64)
        Me.DetectedLabel.Name = "Label14"
        Me.DetectedLabel.Size = New System.Drawing.Size(56, 16)
        Me.DetectedLabel.TabIndex = 40
        Me.DetectedLabel.Text = "Detected:"
        '
        'CurrentObjectCaption
        '
        Me.CurrentObjectCaption.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CurrentObjectCaption.ForeColor = System.Drawing.Color.DimGray
        Me.CurrentObjectCaption.Location = New System.Drawing.Point(15, 64)
        Me.CurrentObjectCaption.Name = "Label2"
        Me.CurrentObjectCaption.Size = New System.Drawing.Size(232, 24)
        Me.CurrentObjectCaption.TabIndex = 39
        Me.CurrentObjectCaption.Text = "Current Object Being Scanned..."
        '
        'CurrentObjectLabel
        '
        Me.CurrentObjectLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CurrentObjectLabel.ForeColor = System.Drawing.Color.DimGray
        Me.CurrentObjectLabel.Location = New System.Drawing.Point(15, 88)
        Me.CurrentObjectLabel.Name = "lblCurrentObject"
        Me.CurrentObjectLabel.Size = New System.Drawing.Size(240, 40)
        Me.CurrentObjectLabel.TabIndex = 38
        '
        'RegistryKeysDetectedLabel
        '
        Me.RegistryKeysDetectedLabel.AutoSize = True
        Me.RegistryKeysDetectedLabel.Location = New System.Drawing.Point(487, 120)
        Me.RegistryKeysDetectedLabel.Name = "lblRegistryKeysDetected"
        Me.RegistryKeysDetectedLabel.Size = New System.Drawing.Size(0, 16)
        Me.RegistryKeysDetectedLabel.TabIndex = 36
        '
        'RegistryKeysScannedLabel
        '
        Me.RegistryKeysScannedLabel.AutoSize = True
        Me.RegistryKeysScannedLabel.Location = New System.Drawing.Point(355, 120)
        Me.RegistryKeysScannedLabel.Name = "lblRegistryKeysScanned"
        Me.RegistryKeysScannedLabel.Size = New System.Drawing.Size(0, 16)
        Me.RegistryKeysScannedLabel.TabIndex = 35
        '
        'FilesDetectedLabel
        '
        Me.FilesDetectedLabel.AutoSize = True
        Me.FilesDetectedLabel.Location = New System.Drawing.Point(487, 104)
        Me.FilesDetectedLabel.Name = "lblFilesDetected"
        Me.FilesDetectedLabel.Size = New System.Drawing.Size(0, 16)
        Me.FilesDetectedLabel.TabIndex = 34
        '
        'FilesScannedLabel
        '
        Me.FilesScannedLabel.AutoSize = True
        Me.FilesScannedLabel.Location = New System.Drawing.Point(355, 104)
        Me.FilesScannedLabel.Name = "lblFilesScanned"
        Me.FilesScannedLabel.Size = New System.Drawing.Size(0, 16)
        Me.FilesScannedLabel.TabIndex = 33
        '
        'ProcessesDetectedLabel
        '
        Me.ProcessesDetectedLabel.AutoSize = True
        Me.ProcessesDetectedLabel.Location = New System.Drawing.Point(487, 88)
        Me.ProcessesDetectedLabel.Name = "lblProcessesDetected"
        Me.ProcessesDetectedLabel.Size = New System.Drawing.Size(0, 16)
        Me.ProcessesDetectedLabel.TabIndex = 32
        '
        'ProcessesScannedLabel
        '
        Me.ProcessesScannedLabel.AutoSize = True
        Me.ProcessesScannedLabel.Location = New System.Drawing.Point(355, 88)
        Me.ProcessesScannedLabel.Name = "lblProcessesScanned"
        Me.ProcessesScannedLabel.Size = New System.Drawing.Size(0, 16)
        Me.ProcessesScannedLabel.TabIndex = 31
        '
        'RegistryDetectedCaption
        '
        Me.RegistryDetectedCaption.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegistryDetectedCaption.ForeColor = System.Drawing.Color.DimGray
        Me.RegistryDetectedCaption.Location = New System.Drawing.Point(407, 120)
        Me.RegistryDetectedCaption.Name = "Label10"
        Me.RegistryDetectedCaption.Size = New System.Drawing.Size(56, 16)
        Me.RegistryDetectedCaption.TabIndex = 30
        Me.RegistryDetectedCaption.Text = "Registry:"
        '
        'RegistryScannedCaption
        '
        Me.RegistryScannedCaption.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegistryScannedCaption.ForeColor = System.Drawing.Color.DimGray
        Me.RegistryScannedCaption.Location = New System.Drawing.Point(279, 120)
        Me.RegistryScannedCaption.Name = "Label9"
        Me.RegistryScannedCaption.Size = New System.Drawing.Size(56, 16)
        Me.RegistryScannedCaption.TabIndex = 29
        Me.RegistryScannedCaption.Text = "Registry:"
        '
        'FileSystemDetectedCaption
        '
        Me.FileSystemDetectedCaption.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FileSystemDetectedCaption.ForeColor = System.Drawing.Color.DimGray
        Me.FileSystemDetectedCaption.Location = New System.Drawing.Point(407, 104)
        Me.FileSystemDetectedCaption.Name = "Label8"
        Me.FileSystemDetectedCaption.Size = New System.Drawing.Size(72, 16)
        Me.FileSystemDetectedCaption.TabIndex = 28
        Me.FileSystemDetectedCaption.Text = "File System:"
        '
        'FileSystemScannedCaption
        '
        Me.FileSystemScannedCaption.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FileSystemScannedCaption.ForeColor = System.Drawing.Color.DimGray
        Me.FileSystemScannedCaption.Location = New System.Drawing.Point(279, 104)
        Me.FileSystemScannedCaption.Name = "Label7"
        Me.FileSystemScannedCaption.Size = New System.Drawing.Size(72, 16)
        Me.FileSystemScannedCaption.TabIndex = 27
        Me.FileSystemScannedCaption.Text = "File System:"
        '
        'MemoryDetectedCaption
        '
        Me.MemoryDetectedCaption.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MemoryDetectedCaption.ForeColor = System.Drawing.Color.DimGray
        Me.MemoryDetectedCaption.Location = New System.Drawing.Point(407, 88)
        Me.MemoryDetectedCaption.Name = "Label6"
        Me.MemoryDetectedCaption.Size = New System.Drawing.Size(64, 16)
        Me.MemoryDetectedCaption.TabIndex = 26
        Me.MemoryDetectedCaption.Text = "Memory:"
        '
        'MemoryScannedCaption
        '
        Me.MemoryScannedCaption.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MemoryScannedCaption.ForeColor = System.Drawing.Color.DimGray
        Me.MemoryScannedCaption.Location = New System.Drawing.Point(279, 88)
        Me.MemoryScannedCaption.Name = "Label5"
        Me.MemoryScannedCaption.Size = New System.Drawing.Size(64, 16)
        Me.MemoryScannedCaption.TabIndex = 25
        Me.MemoryScannedCaption.Text = "Memory:"
        '
        'ScannedCaption
        '
        Me.ScannedCaption.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScannedCaption.ForeColor = System.Drawing.Color.DimGray
        Me.ScannedCaption.Location = New System.Drawing.Point(279, 64)
        Me.ScannedCaption.Name = "Label4"
        Me.ScannedCaption.Size = New System.Drawing.Size(56, 16)
        Me.ScannedCaption.TabIndex = 24
        Me.ScannedCaption.Text = "Scanned:"
        '
        'DetectedSpywareList
        '
        Me.DetectedSpywareList.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.DetectedSpywareList.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DetectedSpywareList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.SpywareColumn, Me.Source, Me.Category, Me.SpyObject, Me.Threat, Me.SpywareDetailsColumn, Me.CategoryDetailsColumn})
        Me.DetectedSpywareList.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DetectedSpywareList.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetectedSpywareList.ForeColor = System.Drawing.Color.DimGray
        Me.DetectedSpywareList.FullRowSelect = True
        Me.DetectedSpywareList.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.DetectedSpywareList.LabelWrap = False
        Me.DetectedSpywareList.Location = New System.Drawing.Point(15, 160)
        Me.DetectedSpywareList.Name = "lvDetectedSpyware"
        Me.DetectedSpywareList.Size = New System.Drawing.Size(512, 208)
        Me.DetectedSpywareList.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.DetectedSpywareList.TabIndex = 42
        Me.DetectedSpywareList.View = System.Windows.Forms.View.Details
        '
        'SpywareColumn
        '
        Me.SpywareColumn.Text = "Spyware"
        Me.SpywareColumn.Width = 93
        '
        'Source
        '
        Me.Source.Text = "Source"
        Me.Source.Width = 59
        '
        'Category
        '
        Me.Category.Text = "Spy Category"
        Me.Category.Width = 81
        '
        'SpyObject
        '
        Me.SpyObject.Text = "Spy Object"
        Me.SpyObject.Width = 188
        '
        'Threat
        '
        Me.Threat.Text = "Threat Level"
        Me.Threat.Width = 78
        '
        'SpywareDetailsColumn
        '
        Me.SpywareDetailsColumn.Text = ""
        Me.SpywareDetailsColumn.Width = 0
        '
        'CategoryDetailsColumn
        '
        Me.CategoryDetailsColumn.Text = ""
        Me.CategoryDetailsColumn.Width = 0
        '
        'DetectedSpywareCaption
        '
        Me.DetectedSpywareCaption.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetectedSpywareCaption.ForeColor = System.Drawing.Color.DimGray
        Me.DetectedSpywareCaption.Location = New System.Drawing.Point(15, 140)
        Me.DetectedSpywareCaption.Name = "Label32"
        Me.DetectedSpywareCaption.Size = New System.Drawing.Size(120, 16)
        Me.DetectedSpywareCaption.TabIndex = 53
        Me.DetectedSpywareCaption.Text = "Detected Spyware:"
        '
        'UserControlScan
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.DetectedSpywareCaption)
        Me.Controls.Add(Me.DetectedSpywareList)
        Me.Controls.Add(Me.StopScanButton)
        Me.Controls.Add(Me.DetectedLabel)
        Me.Controls.Add(Me.CurrentObjectCaption)
        Me.Controls.Add(Me.CurrentObjectLabel)
        Me.Controls.Add(Me.RegistryKeysDetectedLabel)
        Me.Controls.Add(Me.RegistryKeysScannedLabel)
        Me.Controls.Add(Me.FilesDetectedLabel)
        Me.Controls.Add(Me.FilesScannedLabel)
        Me.Controls.Add(Me.ProcessesDetectedLabel)
        Me.Controls.Add(Me.ProcessesScannedLabel)
        Me.Controls.Add(Me.RegistryDetectedCaption)
        Me.Controls.Add(Me.RegistryScannedCaption)
        Me.Controls.Add(Me.FileSystemDetectedCaption)
        Me.Controls.Add(Me.FileSystemScannedCaption)
        Me.Controls.Add(Me.MemoryDetectedCaption)
        Me.Controls.Add(Me.MemoryScannedCaption)
        Me.Controls.Add(Me.ScannedCaption)
        Me.Controls.Add(Me.TitleLabel)
        Me.Controls.Add(Me.BannerLabel)
        Me.Name = "UserControlScan"
        Me.Size = New System.Drawing.Size(542, 400)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
