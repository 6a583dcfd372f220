Imports System.IO
Imports Microsoft.Win32
Imports NUnit.Framework

''' <summary>General Settings, the start-up choice of adg and adh, and About.</summary>
<TestFixture()> Public Class SettingsTests
    Private Const RunKey As String = "Software\Microsoft\Windows\CurrentVersion\Run"

    <SetUp()> Public Sub StartEach()
        TestData.Install()
        TestData.ForgetSettings()
        TestData.StartProgram()
    End Sub

    <TearDown()> Public Sub StopEach()
        TestData.StopProgram()
    End Sub

    ''' <summary>
    ''' The job: a box checked in General Settings is stored at once; with "Run Scan when SpySifter
    ''' Loads" the next start runs a scan by itself, and unchecked it does not.
    ''' </summary>
    <Test()> Public Sub TestScanOnLoadJob()
        Dim panel As UserControlGeneralSettings = ProgramStartup.MainForm.ucGeneralSettings
        panel.Init()
        TestData.Click(panel.ScanOnLoadCheckBox)
        Assert.IsTrue(Registration.getLoadScan())

        TestData.StopProgram()
        TestData.StartProgram()
        Assert.IsTrue(TestData.PumpUntil(Function() ScanQueues.AllWorkersDone() AndAlso ProgramStartup.MainForm.MainPanel.Controls(0) Is ProgramStartup.MainForm.ucResults), "the scan runs and its results show")

        panel = ProgramStartup.MainForm.ucGeneralSettings
        panel.Init()
        Assert.IsTrue(panel.ScanOnLoadCheckBox.Checked, "the stored setting shows")
        TestData.Click(panel.ScanOnLoadCheckBox)
        TestData.StopProgram()
        TestData.StartProgram()
        Assert.AreSame(ProgramStartup.MainForm.ucSystemSummary, ProgramStartup.MainForm.MainPanel.Controls(0))
    End Sub

    <Test()> Public Sub TestStartupRunEntry()
        Dim panel As UserControlGeneralSettings = ProgramStartup.MainForm.ucGeneralSettings
        panel.Init()
        TestData.Click(panel.StartupCheckBox)
        Assert.AreEqual(Application.ExecutablePath, Registry.CurrentUser.OpenSubKey(RunKey).GetValue("SpySifter"))
        TestData.Click(panel.StartupCheckBox)
        Assert.IsNull(Registry.CurrentUser.OpenSubKey(RunKey).GetValue("SpySifter"))
    End Sub

    ''' <summary>
    ''' A platform other than the stored one is told once and stored, even one without a name, as
    ''' here; the next start, like a new user's, tells nothing.
    ''' </summary>
    <Test()> Public Sub TestPlatformChangeToldOnce()
        TestData.StopProgram()
        TestData.AnswerMessages()
        TestData.StartProgram()
        Assert.AreEqual(0, TestData.Messages.Count, "a new user")
        TestData.StopProgram()
        Registry.LocalMachine.CreateSubKey(TestData.ProductKey).SetValue("OSType", "Windows XP")
        TestData.StartProgram()
        Assert.AreEqual(1, TestData.Messages.Count)
        StringAssert.Contains("Backup & Restore", TestData.Messages(0))
        Assert.IsTrue(ProgramStartup.MainForm.Visible, "the main window shows")
        TestData.StopProgram()
        TestData.StartProgram()
        Assert.AreEqual(1, TestData.Messages.Count, "the next start")
    End Sub

    ''' <summary>adg, which Main calls when the marker is there, makes the key and deletes the marker.</summary>
    <Test()> Public Sub TestMarkerStartsOnce()
        Dim marker As String = AppSettings.InstallDir & "/" & AppSettings.LiveUpdateMarkerFile
        File.WriteAllText(marker, "")
        Registration.adg()
        Assert.IsFalse(File.Exists(marker))
        Assert.IsNotNull(Registry.LocalMachine.OpenSubKey(TestData.ProductKey))
    End Sub

End Class
