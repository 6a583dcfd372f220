''' <summary>
''' Mirrors three Registration settings (run at startup, live update, scan on load) in check boxes
''' and writes changes back. Init first calls PanelInitializer.Init, which sets the scan queues'
''' stop flag, then checks each box whose Registration value is True; a False value leaves that box
''' as it is. Each box's CheckedChanged handler saves the box's new state to Registration. So when
''' Init checks a box that was unchecked, that handler runs and writes True back. The run-update
''' label hands off to the main form's updates label click handler, passing Nothing for both
''' arguments.
''' </summary>
Public Class UserControlGeneralSettings

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Public Sub Init()
        PanelInitializer.Init()

        If Registration.StartupEnabled() = True Then
            Me.StartupCheckBox.CheckState = CheckState.Checked
        End If

        If Registration.getLoadUpdate() = True Then
            Me.LiveUpdateCheckBox.CheckState = CheckState.Checked
        End If

        If Registration.getLoadScan() = True Then
            Me.ScanOnLoadCheckBox.CheckState = CheckState.Checked
        End If

    End Sub

    Private Sub StartupCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles StartupCheckBox.CheckedChanged
        If StartupCheckBox.CheckState = CheckState.Checked Then
            Registration.StartupEnabled(True)
        Else
            Registration.StartupEnabled(False)
        End If
    End Sub

    Private Sub ScanOnLoadCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ScanOnLoadCheckBox.CheckedChanged
        If ScanOnLoadCheckBox.CheckState = CheckState.Checked Then
            Registration.setLoadScan(True)
        Else
            Registration.setLoadScan(False)
        End If
    End Sub

    Private Sub LiveUpdateCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LiveUpdateCheckBox.CheckedChanged
        If LiveUpdateCheckBox.CheckState = CheckState.Checked Then
            Registration.setLoadUpdate(True)
        Else
            Registration.setLoadUpdate(False)
        End If
    End Sub

    Private Sub RunUpdateNowLabel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RunUpdateNowLabel.Click
        ProgramStartup.MainForm.lblUpdates_Click(Nothing, Nothing)
    End Sub
End Class
