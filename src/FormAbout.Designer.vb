Imports System.Windows.Forms

Partial Class FormAbout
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents CopyrightLabel As System.Windows.Forms.Label
    Friend WithEvents TermOfUsePanel As System.Windows.Forms.Panel
    Friend WithEvents TermsOfUseText As System.Windows.Forms.Label
    Friend WithEvents ProductNameLabel As System.Windows.Forms.Label
    Friend WithEvents RegistrationCodeCaptionLabel As System.Windows.Forms.Label
    Friend WithEvents RegistrationCodeLabel As System.Windows.Forms.Label
    Friend WithEvents TermsOfUseLabel As System.Windows.Forms.Label
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents RegistrationNameLabel As System.Windows.Forms.Label
    Friend WithEvents EmailAddressLabel As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.CopyrightLabel = New System.Windows.Forms.Label
        Me.TermOfUsePanel = New System.Windows.Forms.Panel
        Me.TermsOfUseText = New System.Windows.Forms.Label
        Me.ProductNameLabel = New System.Windows.Forms.Label
        Me.RegistrationCodeCaptionLabel = New System.Windows.Forms.Label
        Me.RegistrationCodeLabel = New System.Windows.Forms.Label
        Me.TermsOfUseLabel = New System.Windows.Forms.Label
        Me.OkButton = New System.Windows.Forms.Button
        Me.EmailAddressLabel = New System.Windows.Forms.Label
        Me.RegistrationNameLabel = New System.Windows.Forms.Label
        Me.TermOfUsePanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'CopyrightLabel
        '
        Me.CopyrightLabel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CopyrightLabel.ForeColor = System.Drawing.Color.DimGray
        Me.CopyrightLabel.Location = New System.Drawing.Point(16, 40)
        Me.CopyrightLabel.Name = "Label1"
        Me.CopyrightLabel.Size = New System.Drawing.Size(360, 32)
        Me.CopyrightLabel.TabIndex = 0
        Me.CopyrightLabel.Text = "©2005 Rennetor Security Software, a wholly owned subsidiary of Zenverex Technolog" & _
        "ies Inc. All Rights Reserved."
        '
        'TermOfUsePanel
        '
        Me.TermOfUsePanel.AutoScroll = True
        Me.TermOfUsePanel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TermOfUsePanel.Controls.Add(Me.TermsOfUseText)
        Me.TermOfUsePanel.ForeColor = System.Drawing.Color.DimGray
        Me.TermOfUsePanel.Location = New System.Drawing.Point(16, 96)
        Me.TermOfUsePanel.Name = "pnlTermOfUse"
        Me.TermOfUsePanel.Size = New System.Drawing.Size(360, 224)
        Me.TermOfUsePanel.TabIndex = 1
        '
        'TermsOfUseText
        '
        Me.TermsOfUseText.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.TermsOfUseText.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TermsOfUseText.ForeColor = System.Drawing.Color.DimGray
        Me.TermsOfUseText.Location = New System.Drawing.Point(0, 0)
        Me.TermsOfUseText.Name = "lblTermsOfUse"
        Me.TermsOfUseText.Size = New System.Drawing.Size(336, 2450)
        Me.TermsOfUseText.TabIndex = 0
        '
        'ProductNameLabel
        '
        Me.ProductNameLabel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProductNameLabel.ForeColor = System.Drawing.Color.DimGray
        Me.ProductNameLabel.Location = New System.Drawing.Point(16, 16)
        Me.ProductNameLabel.Name = "lblProductName"
        Me.ProductNameLabel.Size = New System.Drawing.Size(360, 16)
        Me.ProductNameLabel.TabIndex = 2
        Me.ProductNameLabel.Text = "SpySifter"
        '
        'RegistrationCodeCaptionLabel
        '
        Me.RegistrationCodeCaptionLabel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegistrationCodeCaptionLabel.ForeColor = System.Drawing.Color.DimGray
        Me.RegistrationCodeCaptionLabel.Location = New System.Drawing.Point(16, 104)
        Me.RegistrationCodeCaptionLabel.Name = "Label2"
        Me.RegistrationCodeCaptionLabel.Size = New System.Drawing.Size(112, 16)
        Me.RegistrationCodeCaptionLabel.TabIndex = 3
        Me.RegistrationCodeCaptionLabel.Text = "Registration Code: "
        Me.RegistrationCodeCaptionLabel.Visible = False
        '
        'RegistrationCodeLabel
        '
        Me.RegistrationCodeLabel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegistrationCodeLabel.ForeColor = System.Drawing.Color.DimGray
        Me.RegistrationCodeLabel.Location = New System.Drawing.Point(144, 104)
        Me.RegistrationCodeLabel.Name = "lblRegistrationCode"
        Me.RegistrationCodeLabel.Size = New System.Drawing.Size(232, 16)
        Me.RegistrationCodeLabel.TabIndex = 4
        Me.RegistrationCodeLabel.Visible = False
        '
        'TermsOfUseLabel
        '
        Me.TermsOfUseLabel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TermsOfUseLabel.ForeColor = System.Drawing.Color.DimGray
        Me.TermsOfUseLabel.Location = New System.Drawing.Point(16, 80)
        Me.TermsOfUseLabel.Name = "Label3"
        Me.TermsOfUseLabel.Size = New System.Drawing.Size(96, 16)
        Me.TermsOfUseLabel.TabIndex = 5
        Me.TermsOfUseLabel.Text = "Terms Of Use"
        '
        'OkButton
        '
        Me.OkButton.ForeColor = System.Drawing.Color.DimGray
        Me.OkButton.Location = New System.Drawing.Point(152, 328)
        Me.OkButton.Name = "btnOK"
        Me.OkButton.Size = New System.Drawing.Size(88, 24)
        Me.OkButton.TabIndex = 6
        Me.OkButton.Text = "OK"
        '
        'EmailAddressLabel
        '
        Me.EmailAddressLabel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EmailAddressLabel.ForeColor = System.Drawing.Color.DimGray
        Me.EmailAddressLabel.Location = New System.Drawing.Point(144, 80)
        Me.EmailAddressLabel.Name = "lblEmailAddress"
        Me.EmailAddressLabel.Size = New System.Drawing.Size(232, 16)
        Me.EmailAddressLabel.TabIndex = 8
        Me.EmailAddressLabel.Visible = False
        '
        'RegistrationNameLabel
        '
        Me.RegistrationNameLabel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegistrationNameLabel.ForeColor = System.Drawing.Color.DimGray
        Me.RegistrationNameLabel.Location = New System.Drawing.Point(16, 80)
        Me.RegistrationNameLabel.Name = "Label5"
        Me.RegistrationNameLabel.Size = New System.Drawing.Size(120, 16)
        Me.RegistrationNameLabel.TabIndex = 7
        Me.RegistrationNameLabel.Text = "Registration Name:"
        Me.RegistrationNameLabel.Visible = False
        '
        'FormAbout
        '
        Me.AutoScale = False
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(392, 358)
        Me.ControlBox = False
        Me.Controls.Add(Me.EmailAddressLabel)
        Me.Controls.Add(Me.RegistrationNameLabel)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.TermsOfUseLabel)
        Me.Controls.Add(Me.RegistrationCodeLabel)
        Me.Controls.Add(Me.RegistrationCodeCaptionLabel)
        Me.Controls.Add(Me.ProductNameLabel)
        Me.Controls.Add(Me.TermOfUsePanel)
        Me.Controls.Add(Me.CopyrightLabel)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormAbout"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "About SpySifter"
        Me.TopMost = True
        Me.TermOfUsePanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
