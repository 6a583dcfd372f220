''' <summary>
''' On load, resets a 0 to 100 progress bar, shows and paints the form, sets 50, creates a restore
''' point from the detection count, sets 100, then closes.
''' </summary>
Public Class FormRestore
    Private Sub FormRestore_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RestoreProgressBar.Minimum = 0
        RestoreProgressBar.Maximum = 100
        RestoreProgressBar.Value = 0

        Show()
        Application.DoEvents()

        RestoreProgressBar.Value = 50

        SystemTools.CreateRestorePoint(ProgramStartup.Detections.Count())

        RestoreProgressBar.Value = 100

        Close()

    End Sub

End Class
