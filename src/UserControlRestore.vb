Partial Public Class UserControlRestore
    Inherits System.Windows.Forms.UserControl

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub Init()
        PanelInitializer.Init()
        ' Clearing the list before repopulating keeps entries from doubling when Init runs again.
        RestorePointsList.Items.Clear()
        SystemTools.PopulateRestorePoints(RestorePointsList)
    End Sub

    Private Sub RestoreLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RestoreLabel.Click

        ' With nothing selected, SelectedItems(0) below would throw, so the handler returns after
        ' a prompt.
        If RestorePointsList.SelectedItems.Count < 1 Then
            MsgBox("Please Select a Restore Point")
            Exit Sub
        End If
        Dim Response As MsgBoxResult = MsgBox("Computer will reboot after Restore. Are you sure you want to continue?", MsgBoxStyle.YesNo)
        If Response = MsgBoxResult.Yes Then
            ' Only the first selected row is used: its first column's text is converted with CInt,
            ' which throws if the text is not numeric.
            SystemTools.RestoreSystem(CInt(RestorePointsList.SelectedItems(0).SubItems(0).Text))
        End If

    End Sub
End Class
