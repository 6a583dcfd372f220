<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserControlGeneralSettings
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents ScanOnLoadCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents SeparatorLabel As System.Windows.Forms.Label
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents LiveUpdateCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents RunUpdateNowLabel As System.Windows.Forms.Label
    Friend WithEvents StartupCheckBox As System.Windows.Forms.CheckBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(UserControlGeneralSettings))
        Me.TitleLabel = New System.Windows.Forms.Label
        Me.SeparatorLabel = New System.Windows.Forms.Label
        Me.RunUpdateNowLabel = New System.Windows.Forms.Label
        Me.LiveUpdateCheckBox = New System.Windows.Forms.CheckBox
        Me.ScanOnLoadCheckBox = New System.Windows.Forms.CheckBox
        Me.StartupCheckBox = New System.Windows.Forms.CheckBox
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
        Me.TitleLabel.Size = New System.Drawing.Size(145, 23)
        Me.TitleLabel.TabIndex = 9
        Me.TitleLabel.Text = "General Settings"
        Me.TitleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SeparatorLabel
        '
        Me.SeparatorLabel.BackColor = System.Drawing.Color.White
        Me.SeparatorLabel.Image = CType(resources.GetObject("Label11.Image"), System.Drawing.Image)
        Me.SeparatorLabel.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.SeparatorLabel.Location = New System.Drawing.Point(8, 42)
        Me.SeparatorLabel.Name = "Label11"
        Me.SeparatorLabel.Size = New System.Drawing.Size(520, 8)
        Me.SeparatorLabel.TabIndex = 10
        '
        'RunUpdateNowLabel
        '
        Me.RunUpdateNowLabel.BackColor = System.Drawing.Color.White
        Me.RunUpdateNowLabel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RunUpdateNowLabel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RunUpdateNowLabel.ForeColor = System.Drawing.Color.DimGray
        Me.RunUpdateNowLabel.Image = CType(resources.GetObject("lblRunUpdateNow.Image"), System.Drawing.Image)
        Me.RunUpdateNowLabel.Location = New System.Drawing.Point(328, 232)
        Me.RunUpdateNowLabel.Name = "lblRunUpdateNow"
        Me.RunUpdateNowLabel.Size = New System.Drawing.Size(120, 40)
        Me.RunUpdateNowLabel.TabIndex = 54
        Me.RunUpdateNowLabel.Text = " Run Update Now"
        Me.RunUpdateNowLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LiveUpdateCheckBox
        '
        Me.LiveUpdateCheckBox.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LiveUpdateCheckBox.ForeColor = System.Drawing.Color.DimGray
        Me.LiveUpdateCheckBox.Location = New System.Drawing.Point(24, 240)
        Me.LiveUpdateCheckBox.Name = "chkLiveUpdateOnLoad"
        Me.LiveUpdateCheckBox.Size = New System.Drawing.Size(288, 24)
        Me.LiveUpdateCheckBox.TabIndex = 53
        Me.LiveUpdateCheckBox.Text = "Run Live Update when SpySifter Loads"
        '
        'ScanOnLoadCheckBox
        '
        Me.ScanOnLoadCheckBox.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScanOnLoadCheckBox.ForeColor = System.Drawing.Color.DimGray
        Me.ScanOnLoadCheckBox.Location = New System.Drawing.Point(24, 168)
        Me.ScanOnLoadCheckBox.Name = "chkScanOnLoad"
        Me.ScanOnLoadCheckBox.Size = New System.Drawing.Size(272, 24)
        Me.ScanOnLoadCheckBox.TabIndex = 52
        Me.ScanOnLoadCheckBox.Text = "Run Scan when SpySifter Loads"
        '
        'StartupCheckBox
        '
        Me.StartupCheckBox.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartupCheckBox.ForeColor = System.Drawing.Color.DimGray
        Me.StartupCheckBox.Location = New System.Drawing.Point(24, 96)
        Me.StartupCheckBox.Name = "chkStartup"
        Me.StartupCheckBox.Size = New System.Drawing.Size(272, 24)
        Me.StartupCheckBox.TabIndex = 51
        Me.StartupCheckBox.Text = "Load SpySifter with Windows Startup"
        '
        'UserControlGeneralSettings
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.RunUpdateNowLabel)
        Me.Controls.Add(Me.LiveUpdateCheckBox)
        Me.Controls.Add(Me.ScanOnLoadCheckBox)
        Me.Controls.Add(Me.StartupCheckBox)
        Me.Controls.Add(Me.TitleLabel)
        Me.Controls.Add(Me.SeparatorLabel)
        Me.Name = "UserControlGeneralSettings"
        Me.Size = New System.Drawing.Size(542, 400)
        Me.ResumeLayout(False)

    End Sub

End Class
