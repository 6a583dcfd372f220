Imports System
Imports NUnit.Framework
Imports Microsoft.Win32
<TestFixture()> Public Class ScanTests
    Dim objDefs As DatabaseLoader
    Dim objScan As ObjectValidator
    Dim spyObj As SpyObject

    ''' <summary>
    ''' This runs once before any test in the fixture. The install directory is set before the
    ''' loader is constructed, so construction happens with the test path already in place. The
    ''' single loader is shared by every test. The folder is one that the test makes, with the
    ''' definitions that the scan job reads; one of them ends in an empty element.
    ''' </summary>
    <TestFixtureSetUp()> Public Sub InitFixture()
        TestData.Install( _
            TestData.SpyLine(1, AppSettings.FileType, "%temp%\scan\present.exe"), _
            TestData.SpyLine(2, AppSettings.FileType, "%temp%\scan\absent.exe"), _
            TestData.SpyLine(3, AppSettings.RegistryKeyType, "HKEY_CURRENT_USER\Software\ScanTests\Present").Replace("<threatdesc>t</threatdesc>", "<threatdesc/>"), _
            TestData.SpyLine(4, AppSettings.FileType, "%temp%\scan\ignored.exe"))
        objDefs = New DatabaseLoader()
    End Sub

    <SetUp()> Public Sub InitTest()
        TestData.StartProgram()
        ' The Detected figures start at 0, as a scan's Init sets them.
        With ProgramStartup.MainForm.ucScan
            .ProcessesDetectedLabel.Text = "0" : .FilesDetectedLabel.Text = "0" : .RegistryKeysDetectedLabel.Text = "0"
        End With
        objScan = New ObjectValidator()
    End Sub

    <TearDown()> Public Sub DisposeTest()
        TestData.StopProgram()
        Registry.CurrentUser.DeleteSubKeyTree("Software\ScanTests", False)
    End Sub

    ''' <summary>Validates the object and says whether it was detected.</summary>
    Private Function Detects(ByVal type As String, ByVal value As String) As Boolean
        spyObj = TestData.Spy(ProgramStartup.Detections.Count + 1, type, value)
        Dim before As Integer = ProgramStartup.Detections.Count
        objScan.insertDisplay(spyObj)
        Return ProgramStartup.Detections.Count > before
    End Function

    <Test()> Public Sub TestScanFile()
        TestData.MakeFile(IO.Path.Combine(AppSettings.TempDir, "scan", "present.exe"))
        Assert.IsTrue(Detects(AppSettings.FileType, "%temp%\scan\present.exe"))
        Assert.AreEqual(IO.Path.Combine(AppSettings.TempDir, "scan", "present.exe"), spyObj.value.Replace("\", "/"), "the path is expanded for removal")
        Assert.IsFalse(Detects(AppSettings.FileType, "%temp%\scan\absent.exe"))
    End Sub
    <Test()> Public Sub TestScanDir()
        IO.Directory.CreateDirectory(IO.Path.Combine(AppSettings.TempDir, "scan", "PresentFolder"))
        Assert.IsTrue(Detects(AppSettings.FolderType, "%temp%\scan\PresentFolder"))
        Assert.IsFalse(Detects(AppSettings.FolderType, "%temp%\scan\AbsentFolder"))
    End Sub
    <Test()> Public Sub TestScanHost()
        TestData.MakeFile(AppSettings.HostsFile.Replace("\", "/"))
        IO.File.WriteAllLines(AppSettings.HostsFile.Replace("\", "/"), New String() {"127.0.0.1 present.example", "# 127.0.0.1 commented.example"})
        Assert.IsTrue(Detects(AppSettings.HostsEntryType, "present.example"))
        Assert.IsFalse(Detects(AppSettings.HostsEntryType, "commented.example"), "a commented-out line")
        Assert.IsFalse(Detects(AppSettings.HostsEntryType, "absent.example"))
    End Sub
    <Test()> Public Sub TestScanRegKey()
        Registry.CurrentUser.CreateSubKey("Software\ScanTests\Present").Close()
        Assert.IsTrue(Detects(AppSettings.RegistryKeyType, "HKEY_CURRENT_USER\Software\ScanTests\Present"))
        Assert.IsFalse(Detects(AppSettings.RegistryKeyType, "HKEY_CURRENT_USER\Software\ScanTests\Absent"))
    End Sub
    <Test()> Public Sub TestScanRegValue()
        Registry.CurrentUser.CreateSubKey("Software\ScanTests").SetValue("Present", "spy.exe")
        Assert.IsTrue(Detects(AppSettings.RegistryValueType, "HKEY_CURRENT_USER\Software\ScanTests\Present"))
        Assert.IsFalse(Detects(AppSettings.RegistryValueType, "HKEY_CURRENT_USER\Software\ScanTests\Absent"))
    End Sub

    <Test()> Public Sub TestScanProcess()
        Dim running As String = Process.GetCurrentProcess().ProcessName
        Assert.IsTrue(Detects(AppSettings.ProcessType, running))
        Assert.IsFalse(Detects(AppSettings.ProcessType, "no-such-process"))
        spyObj.value = running
        spyObj.id = Nothing
        objScan.insertDisplay(spyObj)
        Assert.AreEqual(1, ProgramStartup.Detections.Count, "a running process without an id is only scanned")
    End Sub

    ''' <summary>
    ''' The job: Start Scan loads the definitions, the readers find the present objects but the
    ''' ignored one, and the Scan Results panel opens with them. Stop Scanning ends a scan.
    ''' </summary>
    <Test()> Public Sub TestScanJob()
        TestData.MakeFile(IO.Path.Combine(AppSettings.TempDir, "scan", "present.exe"))
        TestData.MakeFile(IO.Path.Combine(AppSettings.TempDir, "scan", "ignored.exe"))
        Registry.CurrentUser.CreateSubKey("Software\ScanTests\Present").Close()
        ProgramStartup.MainForm.ignoreList.Add(TestData.Spy(4, AppSettings.FileType, "%temp%\scan\ignored.exe"))

        ProgramStartup.MainForm.lblScan_Click(Nothing, Nothing)
        Dim results As ListView = ProgramStartup.MainForm.ucResults.DetectedSpywareList
        Assert.IsTrue(TestData.PumpUntil(Function() ScanQueues.AllWorkersDone() AndAlso results.Items.Count > 0), "the results panel opens")

        Assert.AreEqual(2, ProgramStartup.Detections.Count)
        Assert.IsNotNull(ProgramStartup.Detections.GetItem(1))
        Assert.IsNotNull(ProgramStartup.Detections.GetItem(3))
        Assert.AreEqual(2, results.Items.Count)
        Assert.AreEqual(2, ProgramStartup.MainForm.ucScan.DetectedSpywareList.Items.Count)
        Assert.AreEqual("1", ProgramStartup.MainForm.ucScan.RegistryKeysDetectedLabel.Text)
        Assert.AreEqual("3", ProgramStartup.MainForm.ucScan.FilesScannedLabel.Text, "three files scanned")
        Assert.Greater(CInt(ProgramStartup.MainForm.ucScan.ProcessesScannedLabel.Text), 0, "the running processes are scanned")

        ' Stop Scanning: the readers end and say so, as at the end of a scan.
        ProgramStartup.MainForm.lblScan_Click(Nothing, Nothing)
        TestData.Click(ProgramStartup.MainForm.ucScan.StopScanButton)
        Assert.IsTrue(TestData.PumpUntil(Function() ScanQueues.AllWorkersDone()), "a stopped scan ends")
    End Sub

    ''' <summary>
    ''' Processes that end while the running ones are listed are passed over: with short-lived
    ''' processes coming and going, every scan still finds the present objects.
    ''' </summary>
    <Test()> Public Sub TestScanWhileProcessesEnd()
        TestData.MakeFile(IO.Path.Combine(AppSettings.TempDir, "scan", "present.exe"))
        Using churn As Process = Process.Start("sh", "-c ""while :; do sleep 0.01 & sleep 0.001; done""")
            Try
                For scan As Integer = 1 To 10
                    ProgramStartup.MainForm.lblScan_Click(Nothing, Nothing)
                    Assert.IsTrue(TestData.PumpUntil(Function() ScanQueues.AllWorkersDone()))
                    Assert.IsNotNull(ProgramStartup.Detections.GetItem(1), "scan " & scan)
                Next
            Finally
                churn.Kill()
            End Try
        End Using
    End Sub

End Class

<TestFixture()> Public Class DefinitionsTests
    Dim objDefs As DatabaseLoader

    <TestFixtureSetUp()> Public Sub Init()
        TestData.Install()
        ProgramStartup.AppTraceSwitch = New TraceSwitch("SpySifter", "tests")
        objDefs = New DatabaseLoader()
    End Sub

    <Test()> Public Sub TestGetVersionId()
        Assert.AreEqual("5", objDefs.GetVersionId())
    End Sub

    <Test()> Public Sub TestGetVersionDate()
        Assert.AreEqual("December 01, 2026", objDefs.GetVersionDate())
    End Sub
End Class
