Imports System.ComponentModel

Partial Class UserControlIgnore
    Inherits System.Windows.Forms.UserControl

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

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
    Private components As IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(UserControlIgnore))
        Me.TitleLabel = New System.Windows.Forms.Label
        Me.ImageLabel = New System.Windows.Forms.Label
        Me.ItemsDetectedLabel = New System.Windows.Forms.Label
        Me.DescriptionLabel = New System.Windows.Forms.Label
        Me.IgnoredObjectsLabel = New System.Windows.Forms.Label
        Me.DetectedTitleLabel = New System.Windows.Forms.Label
        Me.IgnoreListView = New System.Windows.Forms.ListView
        Me.ItemNameColumn = New System.Windows.Forms.ColumnHeader
        Me.Source = New System.Windows.Forms.ColumnHeader
        Me.Category = New System.Windows.Forms.ColumnHeader
        Me.SpyObject = New System.Windows.Forms.ColumnHeader
        Me.Threat = New System.Windows.Forms.ColumnHeader
        Me.SpywareDetailsColumn = New System.Windows.Forms.ColumnHeader
        Me.CategoryDetailsColumn = New System.Windows.Forms.ColumnHeader
        Me.IgnoreContextMenu = New System.Windows.Forms.ContextMenu
        Me.AddIgnoreMenuItem = New System.Windows.Forms.MenuItem
        Me.SeparatorMenuItem = New System.Windows.Forms.MenuItem
        Me.SelectAllMenuItem = New System.Windows.Forms.MenuItem
        Me.DeselectAllMenuItem = New System.Windows.Forms.MenuItem
        Me.RemoveLabel = New System.Windows.Forms.Label
        Me.HintLabel = New System.Windows.Forms.Label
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
        Me.TitleLabel.Size = New System.Drawing.Size(173, 23)
        Me.TitleLabel.TabIndex = 9
        Me.TitleLabel.Text = "Spyware Ignore List"
        Me.TitleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ImageLabel
        '
        Me.ImageLabel.BackColor = System.Drawing.Color.White
        Me.ImageLabel.Image = CType(resources.GetObject("Label11.Image"), System.Drawing.Image)
        Me.ImageLabel.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ImageLabel.Location = New System.Drawing.Point(8, 42)
        Me.ImageLabel.Name = "Label11"
        Me.ImageLabel.Size = New System.Drawing.Size(520, 8)
        Me.ImageLabel.TabIndex = 10
        '
        'ItemsDetectedLabel
        '
        Me.ItemsDetectedLabel.Location = New System.Drawing.Point(360, 152)
        Me.ItemsDetectedLabel.Name = "lblItemsDetected"
        Me.ItemsDetectedLabel.Size = New System.Drawing.Size(160, 48)
        Me.ItemsDetectedLabel.TabIndex = 69
        Me.ItemsDetectedLabel.Visible = False
        '
        'DescriptionLabel
        '
        Me.DescriptionLabel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescriptionLabel.ForeColor = System.Drawing.Color.DimGray
        Me.DescriptionLabel.Location = New System.Drawing.Point(16, 80)
        Me.DescriptionLabel.Name = "lblDesc"
        Me.DescriptionLabel.Size = New System.Drawing.Size(512, 32)
        Me.DescriptionLabel.TabIndex = 55
        Me.DescriptionLabel.Text = "To add spyware objects to this ignore list, in the Scan Results screen Right-Cli" & _
            "ck an object and select 'Add spyware object to ignore list'"
        '
        'IgnoredObjectsLabel
        '
        Me.IgnoredObjectsLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IgnoredObjectsLabel.ForeColor = System.Drawing.Color.DimGray
        Me.IgnoredObjectsLabel.Location = New System.Drawing.Point(16, 128)
        Me.IgnoredObjectsLabel.Name = "Label32"
        Me.IgnoredObjectsLabel.Size = New System.Drawing.Size(232, 16)
        Me.IgnoredObjectsLabel.TabIndex = 52
        Me.IgnoredObjectsLabel.Text = "Spy Objects Ignored During Scan:"
        '
        'DetectedTitleLabel
        '
        Me.DetectedTitleLabel.AutoSize = True
        Me.DetectedTitleLabel.BackColor = System.Drawing.Color.White
        Me.DetectedTitleLabel.Font = New System.Drawing.Font("Arial", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetectedTitleLabel.ForeColor = System.Drawing.Color.Tomato
        Me.DetectedTitleLabel.Location = New System.Drawing.Point(152, 8)
        Me.DetectedTitleLabel.Name = "lblTitleDetected"
        Me.DetectedTitleLabel.Size = New System.Drawing.Size(0, 23)
        Me.DetectedTitleLabel.TabIndex = 70
        Me.DetectedTitleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'IgnoreListView
        '
        Me.IgnoreListView.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.IgnoreListView.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.IgnoreListView.CheckBoxes = True
        Me.IgnoreListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ItemNameColumn, Me.Source, Me.Category, Me.SpyObject, Me.Threat, Me.SpywareDetailsColumn, Me.CategoryDetailsColumn})
        Me.IgnoreListView.ContextMenu = Me.IgnoreContextMenu
        Me.IgnoreListView.Cursor = System.Windows.Forms.Cursors.Hand
        Me.IgnoreListView.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IgnoreListView.ForeColor = System.Drawing.Color.DimGray
        Me.IgnoreListView.FullRowSelect = True
        Me.IgnoreListView.HideSelection = False
        Me.IgnoreListView.LabelWrap = False
        Me.IgnoreListView.Location = New System.Drawing.Point(16, 144)
        Me.IgnoreListView.Name = "lvIgnore"
        Me.IgnoreListView.Size = New System.Drawing.Size(512, 208)
        Me.IgnoreListView.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.IgnoreListView.TabIndex = 71
        Me.IgnoreListView.View = System.Windows.Forms.View.Details
        '
        'ItemNameColumn
        '
        Me.ItemNameColumn.Text = "Spyware"
        Me.ItemNameColumn.Width = 93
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
        'IgnoreContextMenu
        '
        Me.IgnoreContextMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.AddIgnoreMenuItem, Me.SeparatorMenuItem, Me.SelectAllMenuItem, Me.DeselectAllMenuItem})
        '
        'AddIgnoreMenuItem
        '
        Me.AddIgnoreMenuItem.Index = 0
        Me.AddIgnoreMenuItem.Text = "Add spyware object to ignore list"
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
        'RemoveLabel
        '
        Me.RemoveLabel.BackColor = System.Drawing.Color.White
        Me.RemoveLabel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RemoveLabel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RemoveLabel.ForeColor = System.Drawing.Color.DimGray
        Me.RemoveLabel.Image = CType(resources.GetObject("lblRemove.Image"), System.Drawing.Image)
        Me.RemoveLabel.Location = New System.Drawing.Point(411, 360)
        Me.RemoveLabel.Name = "lblRemove"
        Me.RemoveLabel.Size = New System.Drawing.Size(120, 40)
        Me.RemoveLabel.TabIndex = 72
        Me.RemoveLabel.Text = "Remove"
        Me.RemoveLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'HintLabel
        '
        Me.HintLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HintLabel.ForeColor = System.Drawing.Color.DimGray
        Me.HintLabel.Location = New System.Drawing.Point(16, 360)
        Me.HintLabel.Name = "Label17"
        Me.HintLabel.Size = New System.Drawing.Size(136, 24)
        Me.HintLabel.TabIndex = 73
        Me.HintLabel.Text = "Right-Click Above On Items For More Options"
        Me.HintLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UserControlIgnore
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.HintLabel)
        Me.Controls.Add(Me.RemoveLabel)
        Me.Controls.Add(Me.IgnoreListView)
        Me.Controls.Add(Me.DetectedTitleLabel)
        Me.Controls.Add(Me.ItemsDetectedLabel)
        Me.Controls.Add(Me.DescriptionLabel)
        Me.Controls.Add(Me.IgnoredObjectsLabel)
        Me.Controls.Add(Me.TitleLabel)
        Me.Controls.Add(Me.ImageLabel)
        Me.Name = "UserControlIgnore"
        Me.Size = New System.Drawing.Size(542, 400)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents ImageLabel As System.Windows.Forms.Label
    Friend WithEvents DetectedTitleLabel As System.Windows.Forms.Label
    Friend WithEvents ItemNameColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents Source As System.Windows.Forms.ColumnHeader
    Friend WithEvents ItemsDetectedLabel As System.Windows.Forms.Label
    Friend WithEvents IgnoreListView As System.Windows.Forms.ListView
    Friend WithEvents SeparatorMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents IgnoredObjectsLabel As System.Windows.Forms.Label
    Friend WithEvents Category As System.Windows.Forms.ColumnHeader
    Friend WithEvents SpyObject As System.Windows.Forms.ColumnHeader
    Friend WithEvents Threat As System.Windows.Forms.ColumnHeader
    Friend WithEvents SpywareDetailsColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents CategoryDetailsColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents DescriptionLabel As System.Windows.Forms.Label
    Friend WithEvents RemoveLabel As System.Windows.Forms.Label
    Friend WithEvents AddIgnoreMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents SelectAllMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents DeselectAllMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents IgnoreContextMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents HintLabel As System.Windows.Forms.Label
End Class
