Partial Class UserControlResults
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
    Friend WithEvents RemoveSpywareButton As System.Windows.Forms.Label
    Friend WithEvents TitleDetectedLabel As System.Windows.Forms.Label
    Friend WithEvents HiddenColumnTwo As System.Windows.Forms.ColumnHeader
    Friend WithEvents HiddenColumnOne As System.Windows.Forms.ColumnHeader
    Friend WithEvents Threat As System.Windows.Forms.ColumnHeader
    Friend WithEvents ItemsDetectedLabel As System.Windows.Forms.Label
    Friend WithEvents DetectedSpywareLabel As System.Windows.Forms.Label
    Friend WithEvents AddToIgnoreMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents SelectAllMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents DeselectAllMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents RestorePointCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents RightClickHintLabel As System.Windows.Forms.Label
    Friend WithEvents DetailsHeaderLabel As System.Windows.Forms.Label
    Friend WithEvents NameTitleLabel As System.Windows.Forms.Label
    Friend WithEvents ThreatTitleLabel As System.Windows.Forms.Label
    Friend WithEvents DetectedSpywareMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents CategoryTitleLabel As System.Windows.Forms.Label
    Friend WithEvents SpyObject As System.Windows.Forms.ColumnHeader
    Friend WithEvents Category As System.Windows.Forms.ColumnHeader
    Friend WithEvents CheckedItemsHintLabel As System.Windows.Forms.Label
    Friend WithEvents Source As System.Windows.Forms.ColumnHeader
    Friend WithEvents SpywareColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents NameLink As System.Windows.Forms.LinkLabel
    Friend WithEvents DetectedSpywareList As System.Windows.Forms.ListView
    Friend WithEvents SeparatorMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents CategoryLink As System.Windows.Forms.LinkLabel
    Friend WithEvents IconLabel As System.Windows.Forms.Label
    Friend WithEvents ThreatLink As System.Windows.Forms.LinkLabel
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(UserControlResults))
        Me.TitleLabel = New System.Windows.Forms.Label
        Me.IconLabel = New System.Windows.Forms.Label
        Me.ItemsDetectedLabel = New System.Windows.Forms.Label
        Me.RestorePointCheckBox = New System.Windows.Forms.CheckBox
        Me.RightClickHintLabel = New System.Windows.Forms.Label
        Me.CheckedItemsHintLabel = New System.Windows.Forms.Label
        Me.RemoveSpywareButton = New System.Windows.Forms.Label
        Me.NameTitleLabel = New System.Windows.Forms.Label
        Me.CategoryTitleLabel = New System.Windows.Forms.Label
        Me.ThreatTitleLabel = New System.Windows.Forms.Label
        Me.DetectedSpywareLabel = New System.Windows.Forms.Label
        Me.TitleDetectedLabel = New System.Windows.Forms.Label
        Me.DetectedSpywareMenu = New System.Windows.Forms.ContextMenu
        Me.AddToIgnoreMenuItem = New System.Windows.Forms.MenuItem
        Me.SeparatorMenuItem = New System.Windows.Forms.MenuItem
        Me.SelectAllMenuItem = New System.Windows.Forms.MenuItem
        Me.DeselectAllMenuItem = New System.Windows.Forms.MenuItem
        Me.DetectedSpywareList = New System.Windows.Forms.ListView
        Me.SpywareColumn = New System.Windows.Forms.ColumnHeader
        Me.Source = New System.Windows.Forms.ColumnHeader
        Me.Category = New System.Windows.Forms.ColumnHeader
        Me.SpyObject = New System.Windows.Forms.ColumnHeader
        Me.Threat = New System.Windows.Forms.ColumnHeader
        Me.HiddenColumnOne = New System.Windows.Forms.ColumnHeader
        Me.HiddenColumnTwo = New System.Windows.Forms.ColumnHeader
        Me.DetailsHeaderLabel = New System.Windows.Forms.Label
        Me.NameLink = New System.Windows.Forms.LinkLabel
        Me.CategoryLink = New System.Windows.Forms.LinkLabel
        Me.ThreatLink = New System.Windows.Forms.LinkLabel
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
        Me.TitleLabel.Size = New System.Drawing.Size(112, 23)
        Me.TitleLabel.TabIndex = 9
        Me.TitleLabel.Text = "Scan Result:"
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
        'ItemsDetectedLabel
        '
        Me.ItemsDetectedLabel.Location = New System.Drawing.Point(360, 152)
        Me.ItemsDetectedLabel.Name = "lblItemsDetected"
        Me.ItemsDetectedLabel.Size = New System.Drawing.Size(160, 48)
        Me.ItemsDetectedLabel.TabIndex = 69
        Me.ItemsDetectedLabel.Visible = False
        '
        'RestorePointCheckBox
        '
        Me.RestorePointCheckBox.Checked = True
        Me.RestorePointCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.RestorePointCheckBox.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RestorePointCheckBox.ForeColor = System.Drawing.Color.DimGray
        Me.RestorePointCheckBox.Location = New System.Drawing.Point(380, 392)
        Me.RestorePointCheckBox.Name = "cbRestorePoint"
        Me.RestorePointCheckBox.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RestorePointCheckBox.Size = New System.Drawing.Size(144, 16)
        Me.RestorePointCheckBox.TabIndex = 66
        Me.RestorePointCheckBox.Text = "Create Restore Point"
        '
        'RightClickHintLabel
        '
        Me.RightClickHintLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RightClickHintLabel.ForeColor = System.Drawing.Color.DimGray
        Me.RightClickHintLabel.Location = New System.Drawing.Point(336, 72)
        Me.RightClickHintLabel.Name = "Label17"
        Me.RightClickHintLabel.Size = New System.Drawing.Size(200, 16)
        Me.RightClickHintLabel.TabIndex = 64
        Me.RightClickHintLabel.Text = "Right-Click On Items For More Options"
        Me.RightClickHintLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckedItemsHintLabel
        '
        Me.CheckedItemsHintLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckedItemsHintLabel.ForeColor = System.Drawing.Color.DimGray
        Me.CheckedItemsHintLabel.Location = New System.Drawing.Point(335, 321)
        Me.CheckedItemsHintLabel.Name = "Label1"
        Me.CheckedItemsHintLabel.Size = New System.Drawing.Size(200, 13)
        Me.CheckedItemsHintLabel.TabIndex = 63
        Me.CheckedItemsHintLabel.Text = "Only Checked Items Will Be Removed"
        Me.CheckedItemsHintLabel.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'RemoveSpywareButton
        '
        Me.RemoveSpywareButton.BackColor = System.Drawing.Color.White
        Me.RemoveSpywareButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RemoveSpywareButton.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RemoveSpywareButton.ForeColor = System.Drawing.Color.DimGray
        Me.RemoveSpywareButton.Image = CType(resources.GetObject("btnRemoveSelectedItems.Image"), System.Drawing.Image)
        Me.RemoveSpywareButton.Location = New System.Drawing.Point(376, 354)
        Me.RemoveSpywareButton.Name = "btnRemoveSelectedItems"
        Me.RemoveSpywareButton.Size = New System.Drawing.Size(152, 40)
        Me.RemoveSpywareButton.TabIndex = 62
        Me.RemoveSpywareButton.Text = "   Remove Spyware"
        Me.RemoveSpywareButton.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NameTitleLabel
        '
        Me.NameTitleLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameTitleLabel.ForeColor = System.Drawing.Color.DimGray
        Me.NameTitleLabel.Location = New System.Drawing.Point(16, 350)
        Me.NameTitleLabel.Name = "lblNameTitle"
        Me.NameTitleLabel.Size = New System.Drawing.Size(72, 16)
        Me.NameTitleLabel.TabIndex = 55
        Me.NameTitleLabel.Text = "Spyware:"
        '
        'CategoryTitleLabel
        '
        Me.CategoryTitleLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CategoryTitleLabel.ForeColor = System.Drawing.Color.DimGray
        Me.CategoryTitleLabel.Location = New System.Drawing.Point(16, 371)
        Me.CategoryTitleLabel.Name = "lblCategoryTitle"
        Me.CategoryTitleLabel.Size = New System.Drawing.Size(88, 16)
        Me.CategoryTitleLabel.TabIndex = 56
        Me.CategoryTitleLabel.Text = "Spy Category: "
        '
        'ThreatTitleLabel
        '
        Me.ThreatTitleLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ThreatTitleLabel.ForeColor = System.Drawing.Color.DimGray
        Me.ThreatTitleLabel.Location = New System.Drawing.Point(16, 392)
        Me.ThreatTitleLabel.Name = "lblThreatTitle"
        Me.ThreatTitleLabel.Size = New System.Drawing.Size(80, 16)
        Me.ThreatTitleLabel.TabIndex = 57
        Me.ThreatTitleLabel.Text = "Threat Level:"
        '
        'DetectedSpywareLabel
        '
        Me.DetectedSpywareLabel.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetectedSpywareLabel.ForeColor = System.Drawing.Color.DimGray
        Me.DetectedSpywareLabel.Location = New System.Drawing.Point(16, 64)
        Me.DetectedSpywareLabel.Name = "Label32"
        Me.DetectedSpywareLabel.Size = New System.Drawing.Size(120, 16)
        Me.DetectedSpywareLabel.TabIndex = 52
        Me.DetectedSpywareLabel.Text = "Detected Spyware:"
        '
        'TitleDetectedLabel
        '
        Me.TitleDetectedLabel.AutoSize = True
        Me.TitleDetectedLabel.BackColor = System.Drawing.Color.White
        Me.TitleDetectedLabel.Font = New System.Drawing.Font("Arial", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleDetectedLabel.ForeColor = System.Drawing.Color.Tomato
        Me.TitleDetectedLabel.Location = New System.Drawing.Point(152, 8)
        Me.TitleDetectedLabel.Name = "lblTitleDetected"
        Me.TitleDetectedLabel.Size = New System.Drawing.Size(0, 23)
        Me.TitleDetectedLabel.TabIndex = 70
        Me.TitleDetectedLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DetectedSpywareMenu
        '
        Me.DetectedSpywareMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.AddToIgnoreMenuItem, Me.SeparatorMenuItem, Me.SelectAllMenuItem, Me.DeselectAllMenuItem})
        '
        'AddToIgnoreMenuItem
        '
        Me.AddToIgnoreMenuItem.Index = 0
        Me.AddToIgnoreMenuItem.Text = "Add spyware object to ignore list"
        '
        'SeparatorMenuItem
        '
        Me.SeparatorMenuItem.Index = 1
        Me.SeparatorMenuItem.Text = "-"
        '
        'SelectAllMenuItem
        '
        Me.SelectAllMenuItem.Index = 2
        Me.SelectAllMenuItem.Text = "Select all spyware objects"
        '
        'DeselectAllMenuItem
        '
        Me.DeselectAllMenuItem.Index = 3
        Me.DeselectAllMenuItem.Text = "Deselect all spyware objects"
        '
        'DetectedSpywareList
        '
        Me.DetectedSpywareList.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.DetectedSpywareList.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DetectedSpywareList.CheckBoxes = True
        Me.DetectedSpywareList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.SpywareColumn, Me.Source, Me.Category, Me.SpyObject, Me.Threat, Me.HiddenColumnOne, Me.HiddenColumnTwo})
        Me.DetectedSpywareList.ContextMenu = Me.DetectedSpywareMenu
        Me.DetectedSpywareList.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DetectedSpywareList.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetectedSpywareList.ForeColor = System.Drawing.Color.DimGray
        Me.DetectedSpywareList.FullRowSelect = True
        Me.DetectedSpywareList.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.DetectedSpywareList.HideSelection = False
        Me.DetectedSpywareList.LabelWrap = False
        Me.DetectedSpywareList.Location = New System.Drawing.Point(16, 88)
        Me.DetectedSpywareList.Name = "lvDetectedSpyware"
        Me.DetectedSpywareList.Size = New System.Drawing.Size(512, 230)
        Me.DetectedSpywareList.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.DetectedSpywareList.TabIndex = 71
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
        'HiddenColumnOne
        '
        Me.HiddenColumnOne.Text = ""
        Me.HiddenColumnOne.Width = 0
        '
        'HiddenColumnTwo
        '
        Me.HiddenColumnTwo.Text = ""
        Me.HiddenColumnTwo.Width = 0
        '
        'DetailsHeaderLabel
        '
        Me.DetailsHeaderLabel.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailsHeaderLabel.ForeColor = System.Drawing.Color.DimGray
        Me.DetailsHeaderLabel.Location = New System.Drawing.Point(16, 326)
        Me.DetailsHeaderLabel.Name = "Label2"
        Me.DetailsHeaderLabel.Size = New System.Drawing.Size(136, 16)
        Me.DetailsHeaderLabel.TabIndex = 72
        Me.DetailsHeaderLabel.Text = "Spy Object Details"
        '
        'NameLink
        '
        Me.NameLink.ActiveLinkColor = System.Drawing.Color.Salmon
        Me.NameLink.AutoSize = True
        Me.NameLink.DisabledLinkColor = System.Drawing.Color.SteelBlue
        Me.NameLink.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameLink.ForeColor = System.Drawing.Color.SteelBlue
        Me.NameLink.LinkColor = System.Drawing.Color.SteelBlue
        Me.NameLink.Location = New System.Drawing.Point(102, 350)
        Me.NameLink.Name = "lnkName"
        Me.NameLink.Size = New System.Drawing.Size(0, 16)
        Me.NameLink.TabIndex = 73
        Me.NameLink.VisitedLinkColor = System.Drawing.Color.SteelBlue
        '
        'CategoryLink
        '
        Me.CategoryLink.ActiveLinkColor = System.Drawing.Color.Salmon
        Me.CategoryLink.AutoSize = True
        Me.CategoryLink.DisabledLinkColor = System.Drawing.Color.SteelBlue
        Me.CategoryLink.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CategoryLink.ForeColor = System.Drawing.Color.SteelBlue
        Me.CategoryLink.LinkColor = System.Drawing.Color.SteelBlue
        Me.CategoryLink.Location = New System.Drawing.Point(102, 371)
        Me.CategoryLink.Name = "lnkCategory"
        Me.CategoryLink.Size = New System.Drawing.Size(0, 16)
        Me.CategoryLink.TabIndex = 74
        Me.CategoryLink.VisitedLinkColor = System.Drawing.Color.SteelBlue
        '
        'ThreatLink
        '
        Me.ThreatLink.ActiveLinkColor = System.Drawing.Color.Salmon
        Me.ThreatLink.AutoSize = True
        Me.ThreatLink.DisabledLinkColor = System.Drawing.Color.SteelBlue
        Me.ThreatLink.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ThreatLink.ForeColor = System.Drawing.Color.SteelBlue
        Me.ThreatLink.LinkColor = System.Drawing.Color.SteelBlue
        Me.ThreatLink.Location = New System.Drawing.Point(102, 392)
        Me.ThreatLink.Name = "lnkThreat"
        Me.ThreatLink.Size = New System.Drawing.Size(0, 16)
        Me.ThreatLink.TabIndex = 75
        Me.ThreatLink.VisitedLinkColor = System.Drawing.Color.SteelBlue
        '
        'UserControlResults
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.ThreatLink)
        Me.Controls.Add(Me.CategoryLink)
        Me.Controls.Add(Me.NameLink)
        Me.Controls.Add(Me.RemoveSpywareButton)
        Me.Controls.Add(Me.DetailsHeaderLabel)
        Me.Controls.Add(Me.DetectedSpywareList)
        Me.Controls.Add(Me.TitleDetectedLabel)
        Me.Controls.Add(Me.ItemsDetectedLabel)
        Me.Controls.Add(Me.RestorePointCheckBox)
        Me.Controls.Add(Me.RightClickHintLabel)
        Me.Controls.Add(Me.CheckedItemsHintLabel)
        Me.Controls.Add(Me.NameTitleLabel)
        Me.Controls.Add(Me.CategoryTitleLabel)
        Me.Controls.Add(Me.ThreatTitleLabel)
        Me.Controls.Add(Me.DetectedSpywareLabel)
        Me.Controls.Add(Me.TitleLabel)
        Me.Controls.Add(Me.IconLabel)
        Me.Name = "UserControlResults"
        Me.Size = New System.Drawing.Size(542, 416)
        Me.ResumeLayout(False)

    End Sub

End Class
