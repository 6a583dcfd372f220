Partial Class UserControlReport
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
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
    Friend WithEvents DividerLabel As System.Windows.Forms.Label
    Friend WithEvents NoteLabel As System.Windows.Forms.Label
    Friend WithEvents DetectedLabel As System.Windows.Forms.Label
    Friend WithEvents CloseButton As System.Windows.Forms.Label
    Friend WithEvents DetectedCaptionLabel As System.Windows.Forms.Label
    Friend WithEvents CompletedLabel As System.Windows.Forms.Label
    Friend WithEvents RemovedCaptionLabel As System.Windows.Forms.Label
    Friend WithEvents RemovalDateCaptionLabel As System.Windows.Forms.Label
    Friend WithEvents UnRemovableCaptionLabel As System.Windows.Forms.Label
    Friend WithEvents ViewSummaryButton As System.Windows.Forms.Label
    Friend WithEvents TitleRemovedLabel As System.Windows.Forms.Label
    Friend WithEvents RemovalDateTimeLabel As System.Windows.Forms.Label
    Friend WithEvents RemovedLabel As System.Windows.Forms.Label
    Friend WithEvents UnRemovableLabel As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(UserControlReport))
        Me.TitleLabel = New System.Windows.Forms.Label
        Me.DividerLabel = New System.Windows.Forms.Label
        Me.NoteLabel = New System.Windows.Forms.Label
        Me.CloseButton = New System.Windows.Forms.Label
        Me.DetectedCaptionLabel = New System.Windows.Forms.Label
        Me.CompletedLabel = New System.Windows.Forms.Label
        Me.RemovedCaptionLabel = New System.Windows.Forms.Label
        Me.RemovalDateCaptionLabel = New System.Windows.Forms.Label
        Me.UnRemovableCaptionLabel = New System.Windows.Forms.Label
        Me.ViewSummaryButton = New System.Windows.Forms.Label
        Me.TitleRemovedLabel = New System.Windows.Forms.Label
        Me.RemovalDateTimeLabel = New System.Windows.Forms.Label
        Me.RemovedLabel = New System.Windows.Forms.Label
        Me.DetectedLabel = New System.Windows.Forms.Label
        Me.UnRemovableLabel = New System.Windows.Forms.Label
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
        Me.TitleLabel.Size = New System.Drawing.Size(146, 23)
        Me.TitleLabel.TabIndex = 9
        Me.TitleLabel.Text = "Removal Report:"
        Me.TitleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DividerLabel
        '
        Me.DividerLabel.BackColor = System.Drawing.Color.White
        Me.DividerLabel.Image = CType(resources.GetObject("Label11.Image"), System.Drawing.Image)
        Me.DividerLabel.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.DividerLabel.Location = New System.Drawing.Point(8, 42)
        Me.DividerLabel.Name = "Label11"
        Me.DividerLabel.Size = New System.Drawing.Size(520, 8)
        Me.DividerLabel.TabIndex = 10
        '
        'NoteLabel
        '
        Me.NoteLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoteLabel.ForeColor = System.Drawing.Color.DimGray
        Me.NoteLabel.Location = New System.Drawing.Point(16, 392)
        Me.NoteLabel.Name = "Label1"
        Me.NoteLabel.Size = New System.Drawing.Size(440, 13)
        Me.NoteLabel.TabIndex = 63
        Me.NoteLabel.Text = "* Check for Updates often. SpySifter's Removal Technology is always being update" & _
        "d."
        Me.NoteLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CloseButton
        '
        Me.CloseButton.BackColor = System.Drawing.Color.White
        Me.CloseButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CloseButton.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CloseButton.ForeColor = System.Drawing.Color.DimGray
        Me.CloseButton.Image = CType(resources.GetObject("btnCloseSpySifter.Image"), System.Drawing.Image)
        Me.CloseButton.Location = New System.Drawing.Point(304, 336)
        Me.CloseButton.Name = "btnCloseSpySifter"
        Me.CloseButton.Size = New System.Drawing.Size(152, 40)
        Me.CloseButton.TabIndex = 62
        Me.CloseButton.Text = "   Close SpySifter"
        Me.CloseButton.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DetectedCaptionLabel
        '
        Me.DetectedCaptionLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetectedCaptionLabel.ForeColor = System.Drawing.Color.DimGray
        Me.DetectedCaptionLabel.Location = New System.Drawing.Point(16, 232)
        Me.DetectedCaptionLabel.Name = "Label32"
        Me.DetectedCaptionLabel.Size = New System.Drawing.Size(152, 16)
        Me.DetectedCaptionLabel.TabIndex = 52
        Me.DetectedCaptionLabel.Text = "Detected Spy Objects:"
        '
        'CompletedLabel
        '
        Me.CompletedLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CompletedLabel.ForeColor = System.Drawing.Color.DimGray
        Me.CompletedLabel.Location = New System.Drawing.Point(16, 80)
        Me.CompletedLabel.Name = "Label2"
        Me.CompletedLabel.Size = New System.Drawing.Size(512, 16)
        Me.CompletedLabel.TabIndex = 72
        Me.CompletedLabel.Text = "You Have Successfully Completed a SpySifter Scan && Remove"
        Me.CompletedLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'RemovedCaptionLabel
        '
        Me.RemovedCaptionLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RemovedCaptionLabel.ForeColor = System.Drawing.Color.DimGray
        Me.RemovedCaptionLabel.Location = New System.Drawing.Point(16, 184)
        Me.RemovedCaptionLabel.Name = "Label3"
        Me.RemovedCaptionLabel.Size = New System.Drawing.Size(152, 16)
        Me.RemovedCaptionLabel.TabIndex = 73
        Me.RemovedCaptionLabel.Text = "Removed Spy Objects:"
        '
        'RemovalDateCaptionLabel
        '
        Me.RemovalDateCaptionLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RemovalDateCaptionLabel.ForeColor = System.Drawing.Color.DimGray
        Me.RemovalDateCaptionLabel.Location = New System.Drawing.Point(16, 136)
        Me.RemovalDateCaptionLabel.Name = "Label4"
        Me.RemovalDateCaptionLabel.Size = New System.Drawing.Size(152, 16)
        Me.RemovalDateCaptionLabel.TabIndex = 74
        Me.RemovalDateCaptionLabel.Text = "Removal Date && Time:"
        '
        'UnRemovableCaptionLabel
        '
        Me.UnRemovableCaptionLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnRemovableCaptionLabel.ForeColor = System.Drawing.Color.DimGray
        Me.UnRemovableCaptionLabel.Location = New System.Drawing.Point(16, 280)
        Me.UnRemovableCaptionLabel.Name = "Label5"
        Me.UnRemovableCaptionLabel.Size = New System.Drawing.Size(152, 16)
        Me.UnRemovableCaptionLabel.TabIndex = 75
        Me.UnRemovableCaptionLabel.Text = "UnRemovable Objects:*"
        '
        'ViewSummaryButton
        '
        Me.ViewSummaryButton.BackColor = System.Drawing.Color.White
        Me.ViewSummaryButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ViewSummaryButton.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ViewSummaryButton.ForeColor = System.Drawing.Color.DimGray
        Me.ViewSummaryButton.Image = CType(resources.GetObject("btnViewSystemSummary.Image"), System.Drawing.Image)
        Me.ViewSummaryButton.Location = New System.Drawing.Point(96, 336)
        Me.ViewSummaryButton.Name = "btnViewSystemSummary"
        Me.ViewSummaryButton.Size = New System.Drawing.Size(152, 40)
        Me.ViewSummaryButton.TabIndex = 76
        Me.ViewSummaryButton.Text = "   System Summary"
        Me.ViewSummaryButton.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TitleRemovedLabel
        '
        Me.TitleRemovedLabel.AutoSize = True
        Me.TitleRemovedLabel.BackColor = System.Drawing.Color.White
        Me.TitleRemovedLabel.Font = New System.Drawing.Font("Arial", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleRemovedLabel.ForeColor = System.Drawing.Color.LimeGreen
        Me.TitleRemovedLabel.Location = New System.Drawing.Point(160, 16)
        Me.TitleRemovedLabel.Name = "lblTitleRemoved"
        Me.TitleRemovedLabel.Size = New System.Drawing.Size(0, 23)
        Me.TitleRemovedLabel.TabIndex = 77
        Me.TitleRemovedLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RemovalDateTimeLabel
        '
        Me.RemovalDateTimeLabel.AutoSize = True
        Me.RemovalDateTimeLabel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RemovalDateTimeLabel.Location = New System.Drawing.Point(176, 136)
        Me.RemovalDateTimeLabel.Name = "lblRemovalDateTime"
        Me.RemovalDateTimeLabel.Size = New System.Drawing.Size(0, 17)
        Me.RemovalDateTimeLabel.TabIndex = 78
        '
        'RemovedLabel
        '
        Me.RemovedLabel.AutoSize = True
        Me.RemovedLabel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RemovedLabel.Location = New System.Drawing.Point(176, 184)
        Me.RemovedLabel.Name = "lblRemoved"
        Me.RemovedLabel.Size = New System.Drawing.Size(0, 17)
        Me.RemovedLabel.TabIndex = 79
        '
        'DetectedLabel
        '
        Me.DetectedLabel.AutoSize = True
        Me.DetectedLabel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetectedLabel.Location = New System.Drawing.Point(176, 232)
        Me.DetectedLabel.Name = "lblDetected"
        Me.DetectedLabel.Size = New System.Drawing.Size(0, 17)
        Me.DetectedLabel.TabIndex = 80
        '
        'UnRemovableLabel
        '
        Me.UnRemovableLabel.AutoSize = True
        Me.UnRemovableLabel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnRemovableLabel.Location = New System.Drawing.Point(176, 280)
        Me.UnRemovableLabel.Name = "lblUnRemovable"
        Me.UnRemovableLabel.Size = New System.Drawing.Size(0, 17)
        Me.UnRemovableLabel.TabIndex = 81
        '
        'UserControlReport
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.UnRemovableLabel)
        Me.Controls.Add(Me.DetectedLabel)
        Me.Controls.Add(Me.RemovedLabel)
        Me.Controls.Add(Me.RemovalDateTimeLabel)
        Me.Controls.Add(Me.TitleRemovedLabel)
        Me.Controls.Add(Me.ViewSummaryButton)
        Me.Controls.Add(Me.UnRemovableCaptionLabel)
        Me.Controls.Add(Me.RemovalDateCaptionLabel)
        Me.Controls.Add(Me.RemovedCaptionLabel)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.CompletedLabel)
        Me.Controls.Add(Me.NoteLabel)
        Me.Controls.Add(Me.DetectedCaptionLabel)
        Me.Controls.Add(Me.TitleLabel)
        Me.Controls.Add(Me.DividerLabel)
        Me.Name = "UserControlReport"
        Me.Size = New System.Drawing.Size(542, 416)
        Me.ResumeLayout(False)

    End Sub

End Class
