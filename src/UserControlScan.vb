Imports System.Threading

Public Class UserControlScan
    Inherits System.Windows.Forms.UserControl

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub SetBackColor(ByVal b As ProgressBar, ByVal d As Integer)
        ' Win32 PBM_SETBKCOLOR; d is a COLORREF background colour.
        SendMessage(b.Handle, &H2001, 0, d)
    End Sub

    Private Sub SetBarColor(ByVal b As ProgressBar, ByVal d As Integer)
        ' Win32 PBM_SETBARCOLOR; d is a COLORREF bar colour.
        SendMessage(b.Handle, &H409, 0, d)
    End Sub

    Private Declare Auto Function SendMessage Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer

    Public Sub Init(ByRef ucDetected As UserControl)
        PanelInitializer.Init()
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
        Dim loader As New DatabaseLoader
        ' Runs on a pool thread; Init returns before the database is loaded.
        ThreadPool.QueueUserWorkItem(AddressOf loader.LoadDatabase)
        ScanQueues.StartReaders()

    End Sub

    ''' <summary>
    ''' Shows the object being scanned and adds count to the Scanned figure of its type. Reader
    ''' threads call it, so the work is posted to the UI thread.
    ''' </summary>
    Public Sub updateScanView(ByVal value As String, ByVal type As String, ByVal count As Integer)
        If InvokeRequired Then
            BeginInvoke(New Action(Of String, String, Integer)(AddressOf updateScanView), value, type, count)
            Exit Sub
        End If
        CurrentObjectLabel.Text = value
        Dim figure As Label = figureFor(type, ProcessesScannedLabel, FilesScannedLabel, RegistryKeysScannedLabel)
        figure.Text = CInt(figure.Text) + count
    End Sub

    ''' <summary>
    ''' Lists a detection in the column order of the results list and adds one to the Detected figure
    ''' of its type, on the UI thread.
    ''' </summary>
    Public Sub updateDetectView(ByVal so As SpyObject)
        If InvokeRequired Then
            BeginInvoke(New Action(Of SpyObject)(AddressOf updateDetectView), so)
            Exit Sub
        End If
        DetectedSpywareList.Items.Add(New ListViewItem(New String() {so.item, so.type, so.spy, so.value, so.threat, so.desc, so.catdesc}))
        Dim figure As Label = figureFor(so.type, ProcessesDetectedLabel, FilesDetectedLabel, RegistryKeysDetectedLabel)
        figure.Text = CInt(figure.Text) + 1
    End Sub

    ''' <summary>
    ''' Processes count under Memory, registry keys and values under Registry, the rest under File
    ''' System.
    ''' </summary>
    Private Function figureFor(ByVal type As String, ByVal memory As Label, ByVal fileSystem As Label, ByVal registry As Label) As Label
        Select Case type
            Case AppSettings.ProcessType
                Return memory
            Case AppSettings.RegistryKeyType, AppSettings.RegistryValueType
                Return registry
            Case Else
                Return fileSystem
        End Select
    End Function

    Private Sub lblStopScan_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles StopScanButton.Click
        ' Only sets the flag; nothing here waits for the scan to end.
        ScanQueues.StopRequested = True
        MainForm.lblResults_Click(sender, e)
    End Sub

End Class
