Partial Class UserControlRegistration
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents NoteLabel As System.Windows.Forms.Label
    Friend WithEvents InstructionsLabel As System.Windows.Forms.Label
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents RegisterButton As System.Windows.Forms.Label
    Friend WithEvents SecondIconBox As System.Windows.Forms.PictureBox
    Friend WithEvents RegistrationCodeLabel As System.Windows.Forms.Label
    Friend WithEvents RegistrationCodeBox As System.Windows.Forms.TextBox
    Friend WithEvents ImageLabel As System.Windows.Forms.Label
    Friend WithEvents RegisterOnlineLink As System.Windows.Forms.LinkLabel
    Friend WithEvents EmailAddressBox As System.Windows.Forms.TextBox
    Friend WithEvents RegistrationNameLabel As System.Windows.Forms.Label
    Friend WithEvents RegisterOnlineLabel As System.Windows.Forms.Label
    Friend WithEvents FirstIconBox As System.Windows.Forms.PictureBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(UserControlRegistration))
        Me.TitleLabel = New System.Windows.Forms.Label
        Me.ImageLabel = New System.Windows.Forms.Label
        Me.RegisterButton = New System.Windows.Forms.Label
        Me.InstructionsLabel = New System.Windows.Forms.Label
        Me.NoteLabel = New System.Windows.Forms.Label
        Me.RegisterOnlineLink = New System.Windows.Forms.LinkLabel
        Me.EmailAddressBox = New System.Windows.Forms.TextBox
        Me.RegistrationNameLabel = New System.Windows.Forms.Label
        Me.RegistrationCodeBox = New System.Windows.Forms.TextBox
        Me.RegistrationCodeLabel = New System.Windows.Forms.Label
        Me.FirstIconBox = New System.Windows.Forms.PictureBox
        Me.SecondIconBox = New System.Windows.Forms.PictureBox
        Me.RegisterOnlineLabel = New System.Windows.Forms.Label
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
        Me.TitleLabel.Size = New System.Drawing.Size(493, 23)
        Me.TitleLabel.TabIndex = 7
        Me.TitleLabel.Text = "Register SpySifter Online to Activate Removal Technology"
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
        Me.ImageLabel.TabIndex = 8
        '
        'RegisterButton
        '
        Me.RegisterButton.BackColor = System.Drawing.Color.White
        Me.RegisterButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RegisterButton.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegisterButton.ForeColor = System.Drawing.Color.DimGray
        Me.RegisterButton.Image = CType(resources.GetObject("btnRegister.Image"), System.Drawing.Image)
        Me.RegisterButton.Location = New System.Drawing.Point(360, 328)
        Me.RegisterButton.Name = "btnRegister"
        Me.RegisterButton.Size = New System.Drawing.Size(120, 40)
        Me.RegisterButton.TabIndex = 61
        Me.RegisterButton.Text = "Register"
        Me.RegisterButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'InstructionsLabel
        '
        Me.InstructionsLabel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InstructionsLabel.ForeColor = System.Drawing.Color.DimGray
        Me.InstructionsLabel.Location = New System.Drawing.Point(112, 232)
        Me.InstructionsLabel.Name = "Label26"
        Me.InstructionsLabel.Size = New System.Drawing.Size(256, 24)
        Me.InstructionsLabel.TabIndex = 59
        Me.InstructionsLabel.Text = "Enter Registration Information"
        Me.InstructionsLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NoteLabel
        '
        Me.NoteLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoteLabel.ForeColor = System.Drawing.Color.DimGray
        Me.NoteLabel.Location = New System.Drawing.Point(112, 136)
        Me.NoteLabel.Name = "Label25"
        Me.NoteLabel.Size = New System.Drawing.Size(400, 64)
        Me.NoteLabel.TabIndex = 58
        Me.NoteLabel.Text = "Registration only takes a few minutes, so you'll be removing spyware ASAP. After " & _
            "Registering, SpySifter can remove over 100,000 different spy objects.  And with " & _
            "weekly definition updates, that number keeps growing."
        Me.NoteLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RegisterOnlineLink
        '
        Me.RegisterOnlineLink.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegisterOnlineLink.ForeColor = System.Drawing.Color.SteelBlue
        Me.RegisterOnlineLink.LinkColor = System.Drawing.Color.SteelBlue
        Me.RegisterOnlineLink.Location = New System.Drawing.Point(112, 112)
        Me.RegisterOnlineLink.Name = "lnkRegisterOnline"
        Me.RegisterOnlineLink.Size = New System.Drawing.Size(320, 24)
        Me.RegisterOnlineLink.TabIndex = 1
        Me.RegisterOnlineLink.TabStop = True
        Me.RegisterOnlineLink.Text = "http://www.vendor.example/purchase.asp"
        Me.RegisterOnlineLink.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.RegisterOnlineLink.VisitedLinkColor = System.Drawing.Color.SteelBlue
        '
        'EmailAddressBox
        '
        Me.EmailAddressBox.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EmailAddressBox.ForeColor = System.Drawing.Color.DimGray
        Me.EmailAddressBox.Location = New System.Drawing.Point(256, 264)
        Me.EmailAddressBox.Name = "txtEmailAddress"
        Me.EmailAddressBox.Size = New System.Drawing.Size(224, 22)
        Me.EmailAddressBox.TabIndex = 2
        Me.EmailAddressBox.Text = ""
        '
        'RegistrationNameLabel
        '
        Me.RegistrationNameLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegistrationNameLabel.ForeColor = System.Drawing.Color.DimGray
        Me.RegistrationNameLabel.Location = New System.Drawing.Point(112, 264)
        Me.RegistrationNameLabel.Name = "Label19"
        Me.RegistrationNameLabel.Size = New System.Drawing.Size(120, 16)
        Me.RegistrationNameLabel.TabIndex = 55
        Me.RegistrationNameLabel.Text = "Registration Name:"
        '
        'RegistrationCodeBox
        '
        Me.RegistrationCodeBox.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegistrationCodeBox.ForeColor = System.Drawing.Color.DimGray
        Me.RegistrationCodeBox.Location = New System.Drawing.Point(256, 296)
        Me.RegistrationCodeBox.Name = "txtRegistrationCode"
        Me.RegistrationCodeBox.Size = New System.Drawing.Size(224, 22)
        Me.RegistrationCodeBox.TabIndex = 3
        Me.RegistrationCodeBox.Text = ""
        '
        'RegistrationCodeLabel
        '
        Me.RegistrationCodeLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegistrationCodeLabel.ForeColor = System.Drawing.Color.DimGray
        Me.RegistrationCodeLabel.Location = New System.Drawing.Point(112, 296)
        Me.RegistrationCodeLabel.Name = "Label16"
        Me.RegistrationCodeLabel.Size = New System.Drawing.Size(120, 16)
        Me.RegistrationCodeLabel.TabIndex = 53
        Me.RegistrationCodeLabel.Text = "Registration Code:"
        '
        'FirstIconBox
        '
        Me.FirstIconBox.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.FirstIconBox.Location = New System.Drawing.Point(24, 88)
        Me.FirstIconBox.Name = "PictureBox1"
        Me.FirstIconBox.Size = New System.Drawing.Size(70, 70)
        Me.FirstIconBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.FirstIconBox.TabIndex = 62
        Me.FirstIconBox.TabStop = False
        '
        'SecondIconBox
        '
        Me.SecondIconBox.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.SecondIconBox.Location = New System.Drawing.Point(24, 224)
        Me.SecondIconBox.Name = "PictureBox2"
        Me.SecondIconBox.Size = New System.Drawing.Size(70, 70)
        Me.SecondIconBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SecondIconBox.TabIndex = 63
        Me.SecondIconBox.TabStop = False
        '
        'RegisterOnlineLabel
        '
        Me.RegisterOnlineLabel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegisterOnlineLabel.ForeColor = System.Drawing.Color.DimGray
        Me.RegisterOnlineLabel.Location = New System.Drawing.Point(112, 96)
        Me.RegisterOnlineLabel.Name = "Label1"
        Me.RegisterOnlineLabel.Size = New System.Drawing.Size(136, 16)
        Me.RegisterOnlineLabel.TabIndex = 64
        Me.RegisterOnlineLabel.Text = "Register Online"
        Me.RegisterOnlineLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UserControlRegistration
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.RegisterOnlineLabel)
        Me.Controls.Add(Me.SecondIconBox)
        Me.Controls.Add(Me.FirstIconBox)
        Me.Controls.Add(Me.RegisterButton)
        Me.Controls.Add(Me.InstructionsLabel)
        Me.Controls.Add(Me.NoteLabel)
        Me.Controls.Add(Me.RegisterOnlineLink)
        Me.Controls.Add(Me.EmailAddressBox)
        Me.Controls.Add(Me.RegistrationNameLabel)
        Me.Controls.Add(Me.RegistrationCodeBox)
        Me.Controls.Add(Me.RegistrationCodeLabel)
        Me.Controls.Add(Me.TitleLabel)
        Me.Controls.Add(Me.ImageLabel)
        Me.Name = "UserControlRegistration"
        Me.Size = New System.Drawing.Size(542, 400)
        Me.ResumeLayout(False)

    End Sub

End Class
