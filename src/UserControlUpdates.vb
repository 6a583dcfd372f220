Option Strict On
Option Explicit On 

Public Class UserControlUpdates
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    Public Sub Init()

        PanelInitializer.Init()
        LiveUpdateForm.setupLiveUpdate(False)
        ' The dialog blocks, so the summary is refreshed only after live update closes.
        LiveUpdateForm.ShowDialog()

        ' Reset Summary Vales
        MainForm.viewSummary()

    End Sub

    Public Sub InitOnAppStart()

        ' This passes True where Init passes False, and it skips PanelInitializer.
        LiveUpdateForm.setupLiveUpdate(True)
        LiveUpdateForm.ShowDialog()

        ' Reset Summary Vales
        MainForm.viewSummary()

    End Sub

End Class
