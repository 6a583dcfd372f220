Imports System.Threading

Public Class UserControlScan
    Inherits System.Windows.Forms.UserControl

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub Hook(ByVal b As ProgressBar, ByVal d As Integer)
        ' Win32 PBM_SETBKCOLOR; d is a COLORREF background colour.
        SendMessage(b.Handle, &H2001, 0, d)
    End Sub

    Private Sub UnHook(ByVal b As ProgressBar, ByVal d As Integer)
        ' Win32 PBM_SETBARCOLOR; d is a COLORREF bar colour.
        SendMessage(b.Handle, &H409, 0, d)
    End Sub

    Private Declare Auto Function SendMessage Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer

    Public Sub Init(ByRef ucDetected As UserControl)
        StartupInitializer.Init()
        MainForm.ignoreList = New Ignore

        Me.DetectedSpywareList.Items.Clear()

        ProcessesScannedLabel.Text = 0
        ProcessesDetectedLabel.Text = 0
        FilesScannedLabel.Text = 0
        FilesDetectedLabel.Text = 0
        RegistryKeysScannedLabel.Text = 0
        RegistryKeysDetectedLabel.Text = 0

        Me.DetectedSpywareList.Items.Clear()
        CurrentObjectLabel.Text = ""

        Detections = New Detected
        ScanQueues.ClearAll()
        ' Reset before loading starts so a stop from the last scan does not end this one.
        ScanQueues.StopRequested = False
        Dim rt As New DatabaseLoader
        ' Runs on a pool thread; Init returns before the database is loaded.
        ThreadPool.QueueUserWorkItem(AddressOf rt.LoadDatabase)
        ScanQueues.CheckInternet()

    End Sub

    Private Sub lblStopScan_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles StopScanButton.Click
        ' Only sets the flag; nothing here waits for the scan to end.
        ScanQueues.StopRequested = True
        MainForm.lblResults_Click(sender, e)
    End Sub

End Class
