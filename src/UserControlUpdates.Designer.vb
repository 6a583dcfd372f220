Partial Class UserControlUpdates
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
    Friend WithEvents ImageLabel As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(UserControlUpdates))
        Me.TitleLabel = New System.Windows.Forms.Label
        Me.ImageLabel = New System.Windows.Forms.Label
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
        Me.TitleLabel.Size = New System.Drawing.Size(501, 23)
        Me.TitleLabel.TabIndex = 7
        Me.TitleLabel.Text = "Updating Definitions and Application via Rennetor Network"
        Me.TitleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ImageLabel
        '
        Me.ImageLabel.BackColor = System.Drawing.Color.White
        Me.ImageLabel.Image = CType(resources.GetObject("Label11.Image"), System.Drawing.Image)
        Me.ImageLabel.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ImageLabel.Location = New System.Drawing.Point(8, 42)
        Me.ImageLabel.Name = "Label11"
        Me.ImageLabel.Size = New System.Drawing.Size(520, 8)
        Me.ImageLabel.TabIndex = 8
        '
        'UserControlUpdates
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.TitleLabel)
        Me.Controls.Add(Me.ImageLabel)
        Me.Name = "UserControlUpdates"
        Me.Size = New System.Drawing.Size(542, 400)
        Me.ResumeLayout(False)

    End Sub

End Class
