' Fills a summary panel's labels from the detection and removal totals kept by Registration and
' from version values in AppSettings. Init must be called after construction because the
' constructor only builds the designer controls. The scan button hands off to the main form's scan
' handler, and the logo opens the vendor link.
Partial Public Class UserControlSystemSummary

    Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub


    Public Sub Init()

        PanelInitializer.Init()

        ' Any exception ends the update silently, so labels after the failing call keep their
        ' earlier text.
        Try

            displayCalculatedLabel()

            'Figure out ItemsDetected Total
            If Registration.GetItemsDetectedTotal() = 0 Then

                ItemsDetectedToDateValue.Text = CStr(0)

            Else

                ItemsDetectedToDateValue.Text = String.Format("{0:###,###}", _
                                               Registration.GetItemsDetectedTotal())

            End If


            'Figure out ItemsRemoved Total
            If Registration.GetItemsDeletedTotal() = 0 Then

                ItemsRemovedToDateValue.Text = CStr(0)

            ElseIf Registration.GetItemsDeletedTotal() = 1 Then

                ItemsRemovedToDateValue.Text = CStr(1)

            Else

                ItemsRemovedToDateValue.Text = String.Format("{0:###,###}", _
                                                Registration.GetItemsDeletedTotal())

            End If

            ' An empty stored date means no removal has been recorded yet.
            If Registration.GetLastRemovalDate() = "" Then
                LastScanValue.Text = "Never"
            Else
                LastScanValue.Text = Registration.GetLastRemovalDate()
            End If

            ' Counts of 0 and 1 get their own wording so the singular reads correctly.
            If Registration.GetResultDetected() = 0 Then
                LastResultDetectedValue.Text = "0 items detected"

            ElseIf Registration.GetResultDetected() = 1 Then
                LastResultDetectedValue.Text = "1 item detected"

            Else
                LastResultDetectedValue.Text = String.Format("{0:###,###} items detected", Registration.GetResultDetected())
            End If

            If Registration.GetResultDeleted() = 0 Then
                LastResultRemovedValue.Text = "0 items removed"
            ElseIf Registration.GetResultDeleted() = 1 Then
                LastResultRemovedValue.Text = "1 item removed"
            Else
                LastResultRemovedValue.Text = String.Format("{0:###,###} items removed", Registration.GetResultDeleted())
            End If

            AppVersionValue.Text = CStr(AppSettings.ApplicationVersion)
            ' The + runs before &, so a revision of 10 is shown as the stamp followed by "
            ' (1244)".
            DbVersionValue.Text = AppSettings.LastUpdateStamp & " (" & AppSettings.DefinitionRevision + 1234 & ")"

        Catch ex As Exception

        End Try


    End Sub

    Private Sub lblScan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScanButton.Click
        ' Passes Nothing for both arguments, so the main form's handler must not depend on them.
        ProgramStartup.MainForm.lblScan_Click(Nothing, Nothing)
    End Sub

    Private Sub CorpLogoPictureBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CorpLogoPictureBox.Click
        System.Diagnostics.Process.Start(AppSettings.VendorUrl)
    End Sub

    Private Sub displayCalculatedLabel() 'Figures out total removed and displays it in a label
        If Registration.GetItemsDeletedTotal() = 0 Then
            TitleRemovedLabel.Text = "0 Spy Objects Removed To Date"
        ElseIf Registration.GetItemsDeletedTotal() = 1 Then
            TitleRemovedLabel.Text = "1 Spy Object Removed To Date"
        Else
            TitleRemovedLabel.Text = String.Format("{0:###,###}", Registration.GetItemsDeletedTotal()) _
                                             & " Spy Objects Removed To Date"
        End If

        ' Puts this label on the same row as TitleLabel, starting 8 pixels before TitleLabel's
        ' right edge.
        TitleRemovedLabel.Location = New Point(TitleLabel.Location.X + TitleLabel.Width - 8, TitleLabel.Location.Y)
    End Sub

End Class
