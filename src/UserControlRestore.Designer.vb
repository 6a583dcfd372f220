Partial Public Class UserControlRestore

#Region " Windows Form Designer generated code "

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents RestoreLabel As System.Windows.Forms.Label
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents RestorePointsLabel As System.Windows.Forms.Label
    Friend WithEvents DateColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents IconLabel As System.Windows.Forms.Label
    Friend WithEvents DescriptionColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents RestorePointsList As System.Windows.Forms.ListView
    Friend WithEvents NoteLabel As System.Windows.Forms.Label
    Friend WithEvents SequenceColumn As System.Windows.Forms.ColumnHeader
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(UserControlRestore))
        Me.TitleLabel = New System.Windows.Forms.Label
        Me.IconLabel = New System.Windows.Forms.Label
        Me.RestoreLabel = New System.Windows.Forms.Label
        Me.RestorePointsLabel = New System.Windows.Forms.Label
        Me.RestorePointsList = New System.Windows.Forms.ListView
        Me.SequenceColumn = New System.Windows.Forms.ColumnHeader
        Me.DescriptionColumn = New System.Windows.Forms.ColumnHeader
        Me.DateColumn = New System.Windows.Forms.ColumnHeader
        Me.NoteLabel = New System.Windows.Forms.Label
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
        Me.TitleLabel.Size = New System.Drawing.Size(139, 23)
        Me.TitleLabel.TabIndex = 9
        Me.TitleLabel.Text = "System Restore"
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
        'RestoreLabel
        '
        Me.RestoreLabel.BackColor = System.Drawing.Color.White
        Me.RestoreLabel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RestoreLabel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RestoreLabel.ForeColor = System.Drawing.Color.DimGray
        Me.RestoreLabel.Image = CType(resources.GetObject("lblRestore.Image"), System.Drawing.Image)
        Me.RestoreLabel.Location = New System.Drawing.Point(392, 328)
        Me.RestoreLabel.Name = "lblRestore"
        Me.RestoreLabel.Size = New System.Drawing.Size(120, 40)
        Me.RestoreLabel.TabIndex = 59
        Me.RestoreLabel.Text = "Restore"
        Me.RestoreLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RestorePointsLabel
        '
        Me.RestorePointsLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RestorePointsLabel.ForeColor = System.Drawing.Color.DimGray
        Me.RestorePointsLabel.Location = New System.Drawing.Point(24, 152)
        Me.RestorePointsLabel.Name = "Label20"
        Me.RestorePointsLabel.Size = New System.Drawing.Size(200, 16)
        Me.RestorePointsLabel.TabIndex = 56
        Me.RestorePointsLabel.Text = "Restore Points"
        '
        'RestorePointsList
        '
        Me.RestorePointsList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.SequenceColumn, Me.DescriptionColumn, Me.DateColumn})
        Me.RestorePointsList.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RestorePointsList.FullRowSelect = True
        Me.RestorePointsList.Location = New System.Drawing.Point(24, 168)
        Me.RestorePointsList.MultiSelect = False
        Me.RestorePointsList.Name = "lvRestorePoints"
        Me.RestorePointsList.Size = New System.Drawing.Size(488, 152)
        Me.RestorePointsList.Sorting = System.Windows.Forms.SortOrder.Descending
        Me.RestorePointsList.TabIndex = 55
        Me.RestorePointsList.View = System.Windows.Forms.View.Details
        '
        'SequenceColumn
        '
        Me.SequenceColumn.Text = "Seq #"
        '
        'DescriptionColumn
        '
        Me.DescriptionColumn.Text = "Description"
        Me.DescriptionColumn.Width = 311
        '
        'DateColumn
        '
        Me.DateColumn.Text = "Date"
        Me.DateColumn.Width = 98
        '
        'NoteLabel
        '
        Me.NoteLabel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoteLabel.ForeColor = System.Drawing.Color.DimGray
        Me.NoteLabel.Location = New System.Drawing.Point(24, 96)
        Me.NoteLabel.Name = "Label1"
        Me.NoteLabel.Size = New System.Drawing.Size(488, 32)
        Me.NoteLabel.TabIndex = 60
        Me.NoteLabel.Text = "The Restore Points listed below were created after each scan (unless Create Resto" & _
            "re Point was unchecked)."
        '
        'UserControlRestore
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.NoteLabel)
        Me.Controls.Add(Me.RestoreLabel)
        Me.Controls.Add(Me.RestorePointsLabel)
        Me.Controls.Add(Me.RestorePointsList)
        Me.Controls.Add(Me.TitleLabel)
        Me.Controls.Add(Me.IconLabel)
        Me.Name = "UserControlRestore"
        Me.Size = New System.Drawing.Size(542, 400)
        Me.ResumeLayout(False)

    End Sub

#End Region

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
