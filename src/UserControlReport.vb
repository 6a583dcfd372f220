''' <summary>
''' Shows the results of the last removal run. Init reads the removal date and the detected and
''' deleted counts from Registration, fills the labels and then sets the title, so the figures stay
''' empty until Init runs. The summary button passes its click to the main form's summary handler,
''' and the close button disposes the main form.
''' </summary>
Public Class UserControlReport

    Private balloonTip As BalloonToolTip

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Public Sub Init()
        PanelInitializer.Init()

        RemovalDateTimeLabel.Text = Registration.GetLastRemovalDate()
        RemovedLabel.Text = String.Format("{0:###,###}", Registration.GetResultDeleted())
        DetectedLabel.Text = String.Format("{0:###,###}", Registration.GetResultDetected())

        ' The unremovable count is detected minus deleted; for example, 12 detected and 9 deleted
        ' gives 3.
        Dim intUnRemovable As Integer = Registration.GetResultDetected() - Registration.GetResultDeleted()

        '---- If Zero Display it.
        If intUnRemovable = 0 Then
            ' The "###,###" format prints nothing for zero, so zero is written out directly.
            UnRemovableLabel.Text = "0"
        Else
            UnRemovableLabel.Text = String.Format("{0:###,###}", intUnRemovable)
        End If

        SetTitleText()
    End Sub

    Private Sub SetTitleText()

        '---- Set Title Text.
        If Registration.GetResultDeleted() = 0 Then
            TitleRemovedLabel.Text = "0 Spy Objects Removed"
        ElseIf Registration.GetResultDeleted() = 1 Then
            TitleRemovedLabel.Text = "1 Spy Object Removed"
        Else
            TitleRemovedLabel.Text = String.Format("{0:###,###}", Registration.GetResultDeleted()) & " Spy Objects Removed"
        End If

        ' Places the count just after the title, overlapping it by 8 pixels.
        TitleRemovedLabel.Location = New Point(TitleLabel.Location.X + TitleLabel.Width - 8, TitleLabel.Location.Y)

    End Sub

    Private Sub btnSystemSummary_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ViewSummaryButton.Click
        ProgramStartup.MainForm.lblSummary_Click(sender, e)
    End Sub


    Private Sub btnCloseSpySifter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        ProgramStartup.MainForm.Dispose()
    End Sub

    Private Sub DetectedLabel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DetectedLabel.Click

    End Sub

End Class
