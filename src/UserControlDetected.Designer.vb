<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserControlDetected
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
    Friend WithEvents DetectedListView As System.Windows.Forms.ListView
    Friend WithEvents ItemNameColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents Source As System.Windows.Forms.ColumnHeader
    Friend WithEvents Category As System.Windows.Forms.ColumnHeader
    Friend WithEvents SpyObject As System.Windows.Forms.ColumnHeader
    Friend WithEvents Threat As System.Windows.Forms.ColumnHeader
    Friend WithEvents ThreatDetailsColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents CategoryDetailsColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents SpywareDetailsColumn As System.Windows.Forms.ColumnHeader

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.DetectedListView = New System.Windows.Forms.ListView
        Me.ItemNameColumn = New System.Windows.Forms.ColumnHeader
        Me.Source = New System.Windows.Forms.ColumnHeader
        Me.Category = New System.Windows.Forms.ColumnHeader
        Me.SpyObject = New System.Windows.Forms.ColumnHeader
        Me.Threat = New System.Windows.Forms.ColumnHeader
        Me.SpywareDetailsColumn = New System.Windows.Forms.ColumnHeader
        Me.CategoryDetailsColumn = New System.Windows.Forms.ColumnHeader
        Me.ThreatDetailsColumn = New System.Windows.Forms.ColumnHeader
        Me.SuspendLayout()
        '
        'DetectedListView
        '
        Me.DetectedListView.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.DetectedListView.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DetectedListView.CheckBoxes = True
        Me.DetectedListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ItemNameColumn, Me.Source, Me.Category, Me.SpyObject, Me.Threat, Me.SpywareDetailsColumn, Me.CategoryDetailsColumn, Me.ThreatDetailsColumn})
        Me.DetectedListView.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DetectedListView.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetectedListView.ForeColor = System.Drawing.Color.DimGray
        Me.DetectedListView.FullRowSelect = True
        Me.DetectedListView.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.DetectedListView.LabelWrap = False
        Me.DetectedListView.Location = New System.Drawing.Point(0, 0)
        Me.DetectedListView.Name = "lvDetectedSpyware"
        Me.DetectedListView.Size = New System.Drawing.Size(512, 208)
        Me.DetectedListView.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.DetectedListView.TabIndex = 38
        Me.DetectedListView.View = System.Windows.Forms.View.Details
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
        'ThreatDetailsColumn
        '
        Me.ThreatDetailsColumn.Text = ""
        Me.ThreatDetailsColumn.Width = 0
        '
        'UserControlDetected
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.DetectedListView)
        Me.Name = "UserControlDetected"
        Me.Size = New System.Drawing.Size(512, 208)
        Me.ResumeLayout(False)

    End Sub

End Class
