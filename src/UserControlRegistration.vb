''' <summary>
''' Lets the user register: the button checks the entered code and email online, and the link opens
''' the purchase URL with the system's default handler.
''' </summary>
Public Class UserControlRegistration
    Inherits System.Windows.Forms.UserControl

    Public Sub New()

        InitializeComponent()
    End Sub

    Public Sub Init()

    End Sub

    Private Sub RegisterOnlineLink_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles RegisterOnlineLink.LinkClicked
        System.Diagnostics.Process.Start(AppSettings.PurchaseUrl)
    End Sub

    Private Sub RegisterButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RegisterButton.Click
        ' The code and email are stored only when the online check returns True; on False nothing
        ' is saved and the main form is not touched.
        If LicenseManager.RegisterOnline(RegistrationCodeBox.Text, EmailAddressBox.Text) Then
            Registration.SetRegistrationCode(RegistrationCodeBox.Text)
            Registration.SetEmailAddress(EmailAddressBox.Text)
            ' Reuses the main form's results-label click handler, passing this button's own sender
            ' and arguments.
            ProgramStartup.MainForm.lblResults_Click(sender, e)
        End If
    End Sub
End Class
