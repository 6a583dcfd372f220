Partial Class FormMain
    Inherits System.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub


	' Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	' NOTE: The following procedure is required by the Windows Form Designer
	' It can be modified using the Windows Form Designer.
	' Do not modify it using the code editor.
	Friend WithEvents TitleLabel As System.Windows.Forms.Label
	Friend WithEvents HelpMenu As System.Windows.Forms.MenuItem
	Friend WithEvents OptionsMenu As System.Windows.Forms.MenuItem
	Friend WithEvents ToolsMenu As System.Windows.Forms.MenuItem
	Friend WithEvents FileMenu As System.Windows.Forms.MenuItem
	Friend WithEvents MainMenu As System.Windows.Forms.MainMenu
	Friend WithEvents CheckUpdatesMenu As System.Windows.Forms.MenuItem
	Friend WithEvents SeparatorMenuItem As System.Windows.Forms.MenuItem
	Friend WithEvents UpdatesLabel As System.Windows.Forms.Label
	Friend WithEvents OnlineSupportMenu As System.Windows.Forms.MenuItem
	Friend WithEvents SettingsLabel As System.Windows.Forms.Label
	Friend WithEvents SettingsMenu As System.Windows.Forms.MenuItem
	Friend WithEvents ResultsLabel As System.Windows.Forms.Label
	Friend WithEvents ScanLabel As System.Windows.Forms.Label
	Friend WithEvents SummaryLabel As System.Windows.Forms.Label
	Friend WithEvents SideMenuPanel As System.Windows.Forms.Panel
	Friend WithEvents HeaderPicture As System.Windows.Forms.PictureBox
	Friend WithEvents DescriptionLabel As System.Windows.Forms.Label
	Friend WithEvents SideMenuPicture As System.Windows.Forms.PictureBox
	Friend WithEvents BackgroundLabel As System.Windows.Forms.Label
	Friend WithEvents MainMenuPicture As System.Windows.Forms.PictureBox
	Friend WithEvents CopyRightLabel As System.Windows.Forms.Label
	Friend WithEvents SystemSummaryMenu As System.Windows.Forms.MenuItem
	Friend WithEvents SideMenuIconLabel As System.Windows.Forms.Label
	Friend WithEvents DetectedTitleLabel As System.Windows.Forms.Label
	Friend WithEvents CloseMenu As System.Windows.Forms.MenuItem
	Friend WithEvents MainBackgroundPanel As System.Windows.Forms.Panel
	Friend WithEvents AboutMenu As System.Windows.Forms.MenuItem
	Friend WithEvents ScanNowMenu As System.Windows.Forms.MenuItem
	Friend WithEvents MainPanel As System.Windows.Forms.Panel
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormMain))
		Me.TitleLabel = New System.Windows.Forms.Label
		Me.MainMenu = New System.Windows.Forms.MainMenu
		Me.FileMenu = New System.Windows.Forms.MenuItem
		Me.CheckUpdatesMenu = New System.Windows.Forms.MenuItem
		Me.SeparatorMenuItem = New System.Windows.Forms.MenuItem
		Me.CloseMenu = New System.Windows.Forms.MenuItem
		Me.OptionsMenu = New System.Windows.Forms.MenuItem
		Me.SettingsMenu = New System.Windows.Forms.MenuItem
		Me.ToolsMenu = New System.Windows.Forms.MenuItem
		Me.SystemSummaryMenu = New System.Windows.Forms.MenuItem
		Me.ScanNowMenu = New System.Windows.Forms.MenuItem
		Me.HelpMenu = New System.Windows.Forms.MenuItem
		Me.OnlineSupportMenu = New System.Windows.Forms.MenuItem
		Me.AboutMenu = New System.Windows.Forms.MenuItem
		Me.MainBackgroundPanel = New System.Windows.Forms.Panel
		Me.DetectedTitleLabel = New System.Windows.Forms.Label
		Me.BackgroundLabel = New System.Windows.Forms.Label
		Me.MainMenuPicture = New System.Windows.Forms.PictureBox
		Me.SideMenuPanel = New System.Windows.Forms.Panel
		Me.SideMenuIconLabel = New System.Windows.Forms.Label
		Me.DescriptionLabel = New System.Windows.Forms.Label
		Me.SummaryLabel = New System.Windows.Forms.Label
		Me.ScanLabel = New System.Windows.Forms.Label
		Me.ResultsLabel = New System.Windows.Forms.Label
		Me.SettingsLabel = New System.Windows.Forms.Label
		Me.UpdatesLabel = New System.Windows.Forms.Label
		Me.SideMenuPicture = New System.Windows.Forms.PictureBox
		Me.CopyRightLabel = New System.Windows.Forms.Label
		Me.HeaderPicture = New System.Windows.Forms.PictureBox
		Me.MainPanel = New System.Windows.Forms.Panel
		Me.MainBackgroundPanel.SuspendLayout()
		Me.SideMenuPanel.SuspendLayout()
		Me.SuspendLayout()
		'
		'lblTitle
		'
		Me.TitleLabel.AutoSize = True
		Me.TitleLabel.BackColor = System.Drawing.Color.White
		Me.TitleLabel.Font = New System.Drawing.Font("Arial", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TitleLabel.ForeColor = System.Drawing.Color.DimGray
		Me.TitleLabel.Location = New System.Drawing.Point(26, 24)
		Me.TitleLabel.Name = "lblTitle"
		Me.TitleLabel.Size = New System.Drawing.Size(153, 23)
		Me.TitleLabel.TabIndex = 3
		Me.TitleLabel.Text = "System Summary"
		Me.TitleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'mnuMain
		'
		Me.MainMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.FileMenu, Me.OptionsMenu, Me.ToolsMenu, Me.HelpMenu})
		'
		'MenuItem10
		'
		Me.FileMenu.Index = 0
		Me.FileMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.CheckUpdatesMenu, Me.SeparatorMenuItem, Me.CloseMenu})
		Me.FileMenu.Text = "File"
		'
		'mnuItmCheckForUpdates
		'
		Me.CheckUpdatesMenu.Index = 0
		Me.CheckUpdatesMenu.Text = "Check for updates"
		'
		'MenuItem1
		'
		Me.SeparatorMenuItem.Index = 1
		Me.SeparatorMenuItem.Text = "-"
		'
		'mnuItmClose
		'
		Me.CloseMenu.Index = 2
		Me.CloseMenu.Text = "Close"
		'
		'MenuItem5
		'
		Me.OptionsMenu.Index = 1
		Me.OptionsMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.SettingsMenu})
		Me.OptionsMenu.Text = "Options"
		'
		'mnuItmSettings
		'
		Me.SettingsMenu.Index = 0
		Me.SettingsMenu.Text = "Settings"
		'
		'MenuItem7
		'
		Me.ToolsMenu.Index = 2
		Me.ToolsMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.SystemSummaryMenu, Me.ScanNowMenu})
		Me.ToolsMenu.Text = "Tools"
		'
		'mnuItmSystemSummary
		'
		Me.SystemSummaryMenu.Index = 0
		Me.SystemSummaryMenu.Text = "System Summary"
		'
		'mnuItmScanNow
		'
		Me.ScanNowMenu.Index = 1
		Me.ScanNowMenu.Text = "Run a Scan Now"
		'
		'MenuItem3
		'
		Me.HelpMenu.Index = 3
		Me.HelpMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.OnlineSupportMenu, Me.AboutMenu})
		Me.HelpMenu.Text = "Help"
		'
		'mnuItmOnlineSupport
		'
		Me.OnlineSupportMenu.Index = 0
		Me.OnlineSupportMenu.Text = "Online Support..."
		'
		'mnuItmAbout
		'
		Me.AboutMenu.Index = 1
		Me.AboutMenu.Text = "About SpySifter..."
		'
		'pnlMainBackground
		'
		Me.MainBackgroundPanel.BackColor = System.Drawing.Color.Transparent
		Me.MainBackgroundPanel.Controls.Add(Me.DetectedTitleLabel)
		Me.MainBackgroundPanel.Controls.Add(Me.TitleLabel)
		Me.MainBackgroundPanel.Controls.Add(Me.BackgroundLabel)
		Me.MainBackgroundPanel.Controls.Add(Me.MainMenuPicture)
		Me.MainBackgroundPanel.Location = New System.Drawing.Point(176, 112)
		Me.MainBackgroundPanel.Name = "pnlMainBackground"
		Me.MainBackgroundPanel.Size = New System.Drawing.Size(552, 424)
		Me.MainBackgroundPanel.TabIndex = 5
		'
		'lblTitleDetected
		'
		Me.DetectedTitleLabel.AutoSize = True
		Me.DetectedTitleLabel.BackColor = System.Drawing.Color.White
		Me.DetectedTitleLabel.Font = New System.Drawing.Font("Arial", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DetectedTitleLabel.ForeColor = System.Drawing.Color.Tomato
		Me.DetectedTitleLabel.Location = New System.Drawing.Point(176, 24)
		Me.DetectedTitleLabel.Name = "lblTitleDetected"
		Me.DetectedTitleLabel.Size = New System.Drawing.Size(0, 23)
		Me.DetectedTitleLabel.TabIndex = 28
		Me.DetectedTitleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label11
		'
		Me.BackgroundLabel.BackColor = System.Drawing.Color.White
		Me.BackgroundLabel.Image = CType(resources.GetObject("Label11.Image"), System.Drawing.Image)
		Me.BackgroundLabel.ImageAlign = System.Drawing.ContentAlignment.TopCenter
		Me.BackgroundLabel.Location = New System.Drawing.Point(16, 48)
		Me.BackgroundLabel.Name = "Label11"
		Me.BackgroundLabel.Size = New System.Drawing.Size(520, 8)
		Me.BackgroundLabel.TabIndex = 4
		'
		'pbMainMenu
		'
		Me.MainMenuPicture.Image = CType(resources.GetObject("pbMainMenu.Image"), System.Drawing.Image)
		Me.MainMenuPicture.Location = New System.Drawing.Point(0, 0)
		Me.MainMenuPicture.Name = "pbMainMenu"
		Me.MainMenuPicture.Size = New System.Drawing.Size(552, 424)
		Me.MainMenuPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.MainMenuPicture.TabIndex = 0
		Me.MainMenuPicture.TabStop = False
		'
		'pnlSideMenu
		'
		Me.SideMenuPanel.BackColor = System.Drawing.Color.Transparent
		Me.SideMenuPanel.Controls.Add(Me.SideMenuIconLabel)
		Me.SideMenuPanel.Controls.Add(Me.DescriptionLabel)
		Me.SideMenuPanel.Controls.Add(Me.SummaryLabel)
		Me.SideMenuPanel.Controls.Add(Me.ScanLabel)
		Me.SideMenuPanel.Controls.Add(Me.ResultsLabel)
		Me.SideMenuPanel.Controls.Add(Me.SettingsLabel)
		Me.SideMenuPanel.Controls.Add(Me.UpdatesLabel)
		Me.SideMenuPanel.Controls.Add(Me.SideMenuPicture)
		Me.SideMenuPanel.Location = New System.Drawing.Point(8, 112)
		Me.SideMenuPanel.Name = "pnlSideMenu"
		Me.SideMenuPanel.Size = New System.Drawing.Size(160, 424)
		Me.SideMenuPanel.TabIndex = 6
		'
		'Label24
		'
		Me.SideMenuIconLabel.BackColor = System.Drawing.Color.White
		Me.SideMenuIconLabel.Image = CType(resources.GetObject("Label24.Image"), System.Drawing.Image)
		Me.SideMenuIconLabel.ImageAlign = System.Drawing.ContentAlignment.TopCenter
		Me.SideMenuIconLabel.Location = New System.Drawing.Point(13, 48)
		Me.SideMenuIconLabel.Name = "Label24"
		Me.SideMenuIconLabel.Size = New System.Drawing.Size(136, 8)
		Me.SideMenuIconLabel.TabIndex = 14
		'
		'lblDesc
		'
		Me.DescriptionLabel.BackColor = System.Drawing.Color.White
		Me.DescriptionLabel.ForeColor = System.Drawing.Color.DimGray
		Me.DescriptionLabel.Location = New System.Drawing.Point(4, 6)
		Me.DescriptionLabel.Name = "lblDesc"
		Me.DescriptionLabel.Size = New System.Drawing.Size(152, 40)
		Me.DescriptionLabel.TabIndex = 1
		Me.DescriptionLabel.Text = "SpySifter is the Most Advanced Spyware Removal Application on the Internet"
		Me.DescriptionLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lblSummary
		'
		Me.SummaryLabel.BackColor = System.Drawing.Color.White
		Me.SummaryLabel.Cursor = System.Windows.Forms.Cursors.Hand
		Me.SummaryLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SummaryLabel.ForeColor = System.Drawing.Color.DimGray
		Me.SummaryLabel.Image = CType(resources.GetObject("lblSummary.Image"), System.Drawing.Image)
		Me.SummaryLabel.ImageAlign = System.Drawing.ContentAlignment.TopCenter
		Me.SummaryLabel.Location = New System.Drawing.Point(16, 64)
		Me.SummaryLabel.Name = "lblSummary"
		Me.SummaryLabel.Size = New System.Drawing.Size(128, 60)
		Me.SummaryLabel.TabIndex = 13
		Me.SummaryLabel.Text = "System Summary"
		Me.SummaryLabel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		'
		'lblScan
		'
		Me.ScanLabel.BackColor = System.Drawing.Color.White
		Me.ScanLabel.Cursor = System.Windows.Forms.Cursors.Hand
		Me.ScanLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ScanLabel.ForeColor = System.Drawing.Color.DimGray
		Me.ScanLabel.Image = CType(resources.GetObject("lblScan.Image"), System.Drawing.Image)
		Me.ScanLabel.ImageAlign = System.Drawing.ContentAlignment.TopCenter
		Me.ScanLabel.Location = New System.Drawing.Point(16, 136)
		Me.ScanLabel.Name = "lblScan"
		Me.ScanLabel.Size = New System.Drawing.Size(128, 60)
		Me.ScanLabel.TabIndex = 12
		Me.ScanLabel.Text = "Start Scan"
		Me.ScanLabel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		'
		'lblResults
		'
		Me.ResultsLabel.BackColor = System.Drawing.Color.White
		Me.ResultsLabel.Cursor = System.Windows.Forms.Cursors.Hand
		Me.ResultsLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ResultsLabel.ForeColor = System.Drawing.Color.DimGray
		Me.ResultsLabel.Image = CType(resources.GetObject("lblResults.Image"), System.Drawing.Image)
		Me.ResultsLabel.ImageAlign = System.Drawing.ContentAlignment.TopCenter
		Me.ResultsLabel.Location = New System.Drawing.Point(16, 208)
		Me.ResultsLabel.Name = "lblResults"
		Me.ResultsLabel.Size = New System.Drawing.Size(128, 60)
		Me.ResultsLabel.TabIndex = 11
		Me.ResultsLabel.Text = "Scan Results"
		Me.ResultsLabel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		'
		'lblSettings
		'
		Me.SettingsLabel.BackColor = System.Drawing.Color.White
		Me.SettingsLabel.Cursor = System.Windows.Forms.Cursors.Hand
		Me.SettingsLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SettingsLabel.ForeColor = System.Drawing.Color.DimGray
		Me.SettingsLabel.Image = CType(resources.GetObject("lblSettings.Image"), System.Drawing.Image)
		Me.SettingsLabel.ImageAlign = System.Drawing.ContentAlignment.TopCenter
		Me.SettingsLabel.Location = New System.Drawing.Point(16, 280)
		Me.SettingsLabel.Name = "lblSettings"
		Me.SettingsLabel.Size = New System.Drawing.Size(128, 60)
		Me.SettingsLabel.TabIndex = 10
		Me.SettingsLabel.Text = "Settings"
		Me.SettingsLabel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		'
		'lblUpdates
		'
		Me.UpdatesLabel.BackColor = System.Drawing.Color.White
		Me.UpdatesLabel.Cursor = System.Windows.Forms.Cursors.Hand
		Me.UpdatesLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UpdatesLabel.ForeColor = System.Drawing.Color.DimGray
		Me.UpdatesLabel.Image = CType(resources.GetObject("lblUpdates.Image"), System.Drawing.Image)
		Me.UpdatesLabel.ImageAlign = System.Drawing.ContentAlignment.TopCenter
		Me.UpdatesLabel.Location = New System.Drawing.Point(16, 352)
		Me.UpdatesLabel.Name = "lblUpdates"
		Me.UpdatesLabel.Size = New System.Drawing.Size(128, 60)
		Me.UpdatesLabel.TabIndex = 0
		Me.UpdatesLabel.Text = "Download Updates"
		Me.UpdatesLabel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		'
		'pbSideMenu
		'
		Me.SideMenuPicture.BackColor = System.Drawing.Color.Transparent
		Me.SideMenuPicture.Image = CType(resources.GetObject("pbSideMenu.Image"), System.Drawing.Image)
		Me.SideMenuPicture.Location = New System.Drawing.Point(0, 0)
		Me.SideMenuPicture.Name = "pbSideMenu"
		Me.SideMenuPicture.Size = New System.Drawing.Size(160, 424)
		Me.SideMenuPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.SideMenuPicture.TabIndex = 9
		Me.SideMenuPicture.TabStop = False
		'
		'lblCopyRight
		'
		Me.CopyRightLabel.BackColor = System.Drawing.Color.Transparent
		Me.CopyRightLabel.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CopyRightLabel.ForeColor = System.Drawing.Color.DimGray
		Me.CopyRightLabel.Location = New System.Drawing.Point(257, 537)
		Me.CopyRightLabel.Name = "lblCopyRight"
		Me.CopyRightLabel.Size = New System.Drawing.Size(472, 14)
		Me.CopyRightLabel.TabIndex = 7
		Me.CopyRightLabel.Text = "©2005 Rennetor Security Software, a wholly owned subsidiary of Zenverex Technologi" & _
		"es Inc. All Rights Reserved."
		Me.CopyRightLabel.TextAlign = System.Drawing.ContentAlignment.BottomRight
		'
		'PictureBox1
		'
		Me.HeaderPicture.BackColor = System.Drawing.Color.Transparent
		Me.HeaderPicture.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
		Me.HeaderPicture.Location = New System.Drawing.Point(0, 0)
		Me.HeaderPicture.Name = "PictureBox1"
		Me.HeaderPicture.Size = New System.Drawing.Size(750, 98)
		Me.HeaderPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.HeaderPicture.TabIndex = 8
		Me.HeaderPicture.TabStop = False
		'
		'pnlMain
		'
		Me.MainPanel.BackColor = System.Drawing.Color.White
		Me.MainPanel.ForeColor = System.Drawing.Color.DimGray
		Me.MainPanel.Location = New System.Drawing.Point(181, 118)
		Me.MainPanel.Name = "pnlMain"
		Me.MainPanel.Size = New System.Drawing.Size(542, 410)
		Me.MainPanel.TabIndex = 29
		'
		'FormMain
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(242, Byte), Integer))
		Me.ClientSize = New System.Drawing.Size(739, 576)
		Me.Controls.Add(Me.MainPanel)
		Me.Controls.Add(Me.HeaderPicture)
		Me.Controls.Add(Me.SideMenuPanel)
		Me.Controls.Add(Me.MainBackgroundPanel)
		Me.Controls.Add(Me.CopyRightLabel)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximumSize = New System.Drawing.Size(745, 608)
		Me.Menu = Me.MainMenu
		Me.MinimumSize = New System.Drawing.Size(745, 608)
		Me.Name = "FormMain"
		Me.Text = "SpySifter v3.4"
		Me.MainBackgroundPanel.ResumeLayout(False)
		Me.SideMenuPanel.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub

End Class
