Partial Public Class UserControlSettings
    Inherits System.Windows.Forms.UserControl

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
    Friend WithEvents IconLabel As System.Windows.Forms.Label
    Friend WithEvents GeneralSettingsLink As System.Windows.Forms.LinkLabel
    Friend WithEvents IgnoreListLink As System.Windows.Forms.LinkLabel
    Friend WithEvents RestoreLink As System.Windows.Forms.LinkLabel
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(UserControlSettings))
        Me.TitleLabel = New System.Windows.Forms.Label
        Me.IconLabel = New System.Windows.Forms.Label
        Me.GeneralSettingsLink = New System.Windows.Forms.LinkLabel
        Me.IgnoreListLink = New System.Windows.Forms.LinkLabel
        Me.RestoreLink = New System.Windows.Forms.LinkLabel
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
        Me.TitleLabel.Size = New System.Drawing.Size(75, 23)
        Me.TitleLabel.TabIndex = 9
        Me.TitleLabel.Text = "Settings"
        Me.TitleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'IconLabel
        '
        Me.IconLabel.BackColor = System.Drawing.Color.White
        Me.IconLabel.Image = CType(resources.GetObject("Label11.Image"), System.Drawing.Image)
        Me.IconLabel.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.IconLabel.Location = New System.Drawing.Point(8, 42)
        Me.IconLabel.Name = "Label11"
        Me.IconLabel.Size = New System.Drawing.Size(520, 8)
        Me.IconLabel.TabIndex = 10
        '
        'GeneralSettingsLink
        '
        Me.GeneralSettingsLink.ActiveLinkColor = System.Drawing.Color.Salmon
        Me.GeneralSettingsLink.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GeneralSettingsLink.ForeColor = System.Drawing.Color.SteelBlue
        Me.GeneralSettingsLink.LinkColor = System.Drawing.Color.SteelBlue
        Me.GeneralSettingsLink.Location = New System.Drawing.Point(208, 136)
        Me.GeneralSettingsLink.Name = "lnkGeneralSettings"
        Me.GeneralSettingsLink.Size = New System.Drawing.Size(136, 20)
        Me.GeneralSettingsLink.TabIndex = 58
        Me.GeneralSettingsLink.TabStop = True
        Me.GeneralSettingsLink.Text = "General Settings"
        Me.GeneralSettingsLink.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.GeneralSettingsLink.VisitedLinkColor = System.Drawing.Color.SteelBlue
        '
        'IgnoreListLink
        '
        Me.IgnoreListLink.ActiveLinkColor = System.Drawing.Color.Salmon
        Me.IgnoreListLink.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IgnoreListLink.ForeColor = System.Drawing.Color.SteelBlue
        Me.IgnoreListLink.LinkColor = System.Drawing.Color.SteelBlue
        Me.IgnoreListLink.Location = New System.Drawing.Point(198, 196)
        Me.IgnoreListLink.Name = "lnkIgnoreList"
        Me.IgnoreListLink.Size = New System.Drawing.Size(157, 20)
        Me.IgnoreListLink.TabIndex = 59
        Me.IgnoreListLink.TabStop = True
        Me.IgnoreListLink.Text = "Spyware Ignore List"
        Me.IgnoreListLink.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.IgnoreListLink.VisitedLinkColor = System.Drawing.Color.SteelBlue
        '
        'RestoreLink
        '
        Me.RestoreLink.ActiveLinkColor = System.Drawing.Color.Salmon
        Me.RestoreLink.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RestoreLink.ForeColor = System.Drawing.Color.SteelBlue
        Me.RestoreLink.LinkColor = System.Drawing.Color.SteelBlue
        Me.RestoreLink.Location = New System.Drawing.Point(198, 256)
        Me.RestoreLink.Name = "lnkRestore"
        Me.RestoreLink.Size = New System.Drawing.Size(157, 20)
        Me.RestoreLink.TabIndex = 60
        Me.RestoreLink.TabStop = True
        Me.RestoreLink.Text = "System Restore"
        Me.RestoreLink.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RestoreLink.VisitedLinkColor = System.Drawing.Color.SteelBlue
        '
        'UserControlSettings
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.RestoreLink)
        Me.Controls.Add(Me.IgnoreListLink)
        Me.Controls.Add(Me.GeneralSettingsLink)
        Me.Controls.Add(Me.TitleLabel)
        Me.Controls.Add(Me.IconLabel)
        Me.Name = "UserControlSettings"
        Me.Size = New System.Drawing.Size(542, 400)
        Me.ResumeLayout(False)

    End Sub

End Class
