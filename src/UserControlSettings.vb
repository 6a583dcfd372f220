''' <summary>
''' Acts as a settings menu whose three links each call Init on one of the main form's panels and
''' then BringToFront to show that panel over the others.
''' </summary>
Public Class UserControlSettings
    Inherits System.Windows.Forms.UserControl

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Public Sub Init()
        ' Init only delegates to PanelInitializer.Init.
        PanelInitializer.Init()
    End Sub

  Private Sub GeneralSettingsLink_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles GeneralSettingsLink.LinkClicked

    ' Init comes before BringToFront, so the panel is already set up when it appears.
    ProgramStartup.MainForm.ucGeneralSettings.Init()
    ProgramStartup.MainForm.ucGeneralSettings.BringToFront()

  End Sub


  Private Sub IgnoreListLink_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles IgnoreListLink.LinkClicked

    ProgramStartup.MainForm.ucIgnoreList.Init()
    ProgramStartup.MainForm.ucIgnoreList.BringToFront()

  End Sub
  Private Sub RestoreLink_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles RestoreLink.LinkClicked

    ProgramStartup.MainForm.ucRestore.Init()
    ProgramStartup.MainForm.ucRestore.BringToFront()

  End Sub
End Class
