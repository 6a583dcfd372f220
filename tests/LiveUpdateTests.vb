Imports System.IO
Imports System.Net
Imports NUnit.Framework

''' <summary>
''' Live update and online registration against the update server's stand-in (stubs/UpdateServer),
''' which the fixture starts on a data folder of its own and reaches as http_proxy would.
''' </summary>
<TestFixture()> Public Class LiveUpdateTests
    Private Const Port As Integer = 8632
    Private server As Process
    Private serverData As String
    Private newSpy As String

    <TestFixtureSetUp()> Public Sub StartServer()
        Dim top As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", ".."))
        serverData = Path.Combine(Path.GetTempPath(), "update server data")
        Directory.CreateDirectory(Path.Combine(serverData, "revisions"))
        server = Process.Start("mono", String.Format("""{0}"" {1} ""{2}"" ""{3}""", _
            Path.Combine(top, "stubs", "UpdateServer", "bin", "Debug", "net48", "UpdateServer.exe"), Port, serverData, _
            Path.Combine(top, "stubs", "SetupStandIn", "bin", "Debug", "net48", "SpySifterSetup.exe")))
        WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:" & Port)
        Assert.IsTrue(TestData.PumpUntil(Function() Listening()), "the stand-in server starts")
    End Sub

    Private Function Listening() As Boolean
        Try
            Using client As New Sockets.TcpClient("127.0.0.1", Port)
                Return True
            End Using
        Catch ex As Sockets.SocketException
            Return False
        End Try
    End Function

    <TestFixtureTearDown()> Public Sub StopServer()
        server.Kill()
    End Sub

    ''' <summary>The client has revision 5 with one object; the server has 1.0 and revision 6.</summary>
    <SetUp()> Public Sub StartEach()
        TestData.Install(TestData.SpyLine(1, AppSettings.FileType, "%temp%\update\old.exe"))
        File.WriteAllText(Path.Combine(serverData, "application.txt"), "1.0")
        newSpy = TestData.MakeFile(Path.Combine(AppSettings.TempDir, "update", "new.exe"))
        File.WriteAllLines(Path.Combine(serverData, "revisions", "6.xml"), New String() {"<version id=""6"" date=""December 14, 2026"">", _
            TestData.SpyLine(2, AppSettings.FileType, "%temp%\update\new.exe"), "</version>"})
        TestData.ForgetSettings()
        AppSettings.DefinitionRevision = 5
        TestData.StartProgram()
    End Sub

    <TearDown()> Public Sub StopEach()
        TestData.StopProgram()
    End Sub

    ''' <summary>
    ''' Download Updates with newer definitions: Yes merges them, the summary shows the revision, the
    ''' next scan finds the new object; a second update in the same run finds nothing newer.
    ''' </summary>
    <Test()> Public Sub TestUpdateDefinitionsJob()
        TestData.AnswerMessages("Yes")
        ProgramStartup.MainForm.lblUpdates_Click(Nothing, Nothing)
        Assert.AreEqual(New String() {"Updates are Available." & vbCrLf & "Would you like to download them?", "Definitions Updated."}, TestData.Messages.ToArray())
        StringAssert.EndsWith("December 14, 2026 (1240)", ProgramStartup.MainForm.ucSystemSummary.DbVersionValue.Text)
        Assert.AreNotEqual(0, File.ReadAllBytes(AppSettings.InstallDir & "/" & AppSettings.DefinitionsFile)(0), "the 31 raw bytes are random from the first")

        ProgramStartup.MainForm.lblScan_Click(Nothing, Nothing)
        Assert.IsTrue(TestData.PumpUntil(Function() ScanQueues.AllWorkersDone() AndAlso ProgramStartup.MainForm.ucResults.DetectedSpywareList.Items.Count > 0))
        Assert.IsNotNull(ProgramStartup.Detections.GetItem(2), "the object that only the update lists")

        TestData.AnswerMessages()
        ProgramStartup.MainForm.lblUpdates_Click(Nothing, Nothing)
        Assert.AreEqual(New String() {"No Update Required."}, TestData.Messages.ToArray())
        TestData.AnswerMessages()
        ProgramStartup.MainForm.ucUpdates.InitOnAppStart()
        Assert.AreEqual(0, TestData.Messages.Count, "the start-up check says nothing")
    End Sub

    ''' <summary>
    ''' "No" to a newer application and newer definitions: nothing is downloaded or changed. (Yes to
    ''' a newer application starts the installer and ends the program, so it is tried by hand.)
    ''' </summary>
    <Test()> Public Sub TestNoLeavesDefinitions()
        File.WriteAllText(Path.Combine(serverData, "application.txt"), "1.1")
        Dim before As Byte() = File.ReadAllBytes(AppSettings.InstallDir & "/" & AppSettings.DefinitionsFile)
        TestData.AnswerMessages("No")
        ProgramStartup.MainForm.lblUpdates_Click(Nothing, Nothing)
        Assert.AreEqual(1, TestData.Messages.Count)
        Assert.AreEqual(before, File.ReadAllBytes(AppSettings.InstallDir & "/" & AppSettings.DefinitionsFile))
        Assert.AreEqual(5, AppSettings.DefinitionRevision)
        Assert.IsFalse(Directory.Exists(AppSettings.InstallDir & "/" & AppSettings.LiveUpdateFolder), "nothing downloaded")
        Assert.IsTrue(ProgramStartup.MainForm.Enabled)
    End Sub

    <Test()> Public Sub TestServerDown()
        WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:" & (Port + 1))
        Try
            TestData.AnswerMessages()
            ProgramStartup.MainForm.lblUpdates_Click(Nothing, Nothing)
        Finally
            WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:" & Port)
        End Try
        StringAssert.StartsWith("SpySifter Failed to download updates.", TestData.Messages(0))
        Assert.IsTrue(ProgramStartup.MainForm.Enabled, "the program goes on")
    End Sub

    ''' <summary>The Registration panel's Register button: the licence check refuses and nothing is stored.</summary>
    <Test()> Public Sub TestRegistrationRefused()
        With ProgramStartup.MainForm.ucRegistration
            .RegistrationCodeBox.Text = "ABCD-EFGH-JKLM-NPQR"
            .EmailAddressBox.Text = "user@example.com"
            TestData.AnswerMessages()
            TestData.Click(.RegisterButton)
        End With
        Assert.AreEqual(New String() {"Code is NOT Valid. SpySifter is NOT Registered."}, TestData.Messages.ToArray())
        Assert.IsFalse(LicenseManager.IsRegistered())
        Dim about As New FormAbout
        about.Show()
        Assert.AreEqual(New String() {"SpySifter® v1.0", "Not Registered", "Not Registered"}, _
            New String() {about.ProductNameLabel.Text, about.RegistrationCodeLabel.Text, about.EmailAddressLabel.Text})
        about.Close()
    End Sub

End Class
