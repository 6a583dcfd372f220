Imports System.IO
Imports Microsoft.Win32
Imports NUnit.Framework

''' <summary>
''' The Scan Results panel, removal, the Removal Report, the statistics and the ignore list, driven
''' through the panels as a user drives them.
''' </summary>
<TestFixture()> Public Class RemovalTests
    ''' <summary>
    ''' Folder under the temp directory where the removal tests make their files; set before each
    ''' test.
    ''' </summary>
    Private dir As String

    <SetUp()> Public Sub StartEach()
        ' Install with no definition lines, then forget settings before the program starts, so the
        ' statistics test sees nothing from earlier tests.
        TestData.Install()
        TestData.ForgetSettings()
        dir = Path.Combine(AppSettings.TempDir, "removal")
        TestData.StartProgram()
    End Sub

    <TearDown()> Public Sub StopEach()
        TestData.StopProgram()
        ' Passing False lets tests that never created the key tree tear down without an exception.
        Registry.CurrentUser.DeleteSubKeyTree("Software\RemovalTests", False)
    End Sub

    ''' <summary>Puts the objects in the detections and opens the Scan Results panel.</summary>
    Private Function ShowResults(ByVal ParamArray found() As SpyObject) As ListView
        ' A fresh Detected replaces earlier detections, so the second call in
        ' TestRemoveCheckedAndReport shows only its one object.
        ProgramStartup.Detections = New Detected
        For Each so As SpyObject In found
            ProgramStartup.Detections.Add(so)
        Next
        ' Opening the panel is what fills the list from the detections; the caller gets the filled
        ' list back.
        ProgramStartup.MainForm.lblResults_Click(Nothing, Nothing)
        Return ProgramStartup.MainForm.ucResults.DetectedSpywareList
    End Function

    ''' <summary>
    ''' Finds the row by the object's value in the fourth column; Nothing when no row matches.
    ''' </summary>
    Private Function Row(ByVal list As ListView, ByVal value As String) As ListViewItem
        For Each item As ListViewItem In list.Items
            If item.SubItems(3).Text = value Then Return item
        Next
        Return Nothing
    End Function

    <Test()> Public Sub TestRemoveCheckedAndReport()
        Dim a As String = TestData.MakeFile(Path.Combine(dir, "a.exe"))
        Dim b As String = TestData.MakeFile(Path.Combine(dir, "b.exe"))
        Dim kept As String = TestData.MakeFile(Path.Combine(dir, "kept.exe"))
        ' The key must exist so its removal can be checked afterwards.
        Registry.CurrentUser.CreateSubKey("Software\RemovalTests\Key").Close()
        Dim list As ListView = ShowResults(TestData.Spy(1, AppSettings.FileType, a), TestData.Spy(2, AppSettings.FileType, b), _
            TestData.Spy(3, AppSettings.FileType, kept), TestData.Spy(4, AppSettings.RegistryKeyType, "HKEY_CURRENT_USER\Software\RemovalTests\Key"))
        Assert.AreEqual(4, list.CheckedItems.Count, "every row starts checked")
        ' Unchecking this row leaves its file out of the removal.
        Row(list, kept).Checked = False

        TestData.Click(ProgramStartup.MainForm.ucResults.RemoveSpywareButton)

        Assert.IsFalse(File.Exists(a) Or File.Exists(b), "the checked files are gone")
        Assert.IsTrue(File.Exists(kept), "the unchecked file stays")
        Assert.IsNull(Registry.CurrentUser.OpenSubKey("Software\RemovalTests\Key"), "the key is gone")
        With ProgramStartup.MainForm.ucReport
            ' Four rows were detected; a, b and the key were checked and removed, and the
            ' unchecked row is counted as not removed.
            Assert.AreEqual(New String() {"4", "3", "1"}, New String() {.DetectedLabel.Text, .RemovedLabel.Text, .UnRemovableLabel.Text})
            Assert.AreEqual("3 Spy Objects Removed", .TitleRemovedLabel.Text)
            StringAssert.StartsWith(Now.ToString("MMMM dd, yyyy"), .RemovalDateTimeLabel.Text)
        End With

        ' A second scan and removal add to the totals, which the System Summary shows.
        ShowResults(TestData.Spy(3, AppSettings.FileType, kept))
        TestData.Click(ProgramStartup.MainForm.ucResults.RemoveSpywareButton)
        ProgramStartup.MainForm.lblSummary_Click(Nothing, Nothing)
        With ProgramStartup.MainForm.ucSystemSummary
            ' Totals add up across runs: 4 + 1 detected and 3 + 1 removed, while the last-result
            ' figures hold only the second run.
            Assert.AreEqual("5", .ItemsDetectedToDateValue.Text)
            Assert.AreEqual("4", .ItemsRemovedToDateValue.Text)
            Assert.AreEqual("1 item detected", .LastResultDetectedValue.Text)
            Assert.AreEqual("1 item removed", .LastResultRemovedValue.Text)
            StringAssert.StartsWith(Now.ToString("MMMM dd, yyyy"), .LastScanValue.Text)
        End With
    End Sub

    ''' <summary>
    ''' Straight after ForgetSettings in setup, every figure is zero and the last scan reads Never.
    ''' </summary>
    <Test()> Public Sub TestStatisticsBeforeAnyRun()
        ProgramStartup.MainForm.lblSummary_Click(Nothing, Nothing)
        With ProgramStartup.MainForm.ucSystemSummary
            Assert.AreEqual(New String() {"Never", "0", "0", "0 items detected", "0 items removed"}, _
                New String() {.LastScanValue.Text, .ItemsDetectedToDateValue.Text, .ItemsRemovedToDateValue.Text, .LastResultDetectedValue.Text, .LastResultRemovedValue.Text})
        End With
    End Sub

    ''' <summary>A hosts entry is commented out; a registry value has no removal method and stays.</summary>
    <Test()> Public Sub TestRemoveHostAndUnremovableValue()
        ' Backslashes become forward slashes so the path works on a file system that separates
        ' folders with them.
        Dim hosts As String = AppSettings.HostsFile.Replace("\", "/")
        TestData.MakeFile(hosts)
        File.WriteAllLines(hosts, New String() {"127.0.0.1 spy.example", "127.0.0.1 other.example"})
        Registry.CurrentUser.CreateSubKey("Software\RemovalTests").SetValue("Run", "spy.exe")
        ShowResults(TestData.Spy(1, AppSettings.HostsEntryType, "spy.example"), TestData.Spy(2, AppSettings.RegistryValueType, "HKEY_CURRENT_USER\Software\RemovalTests\Run"))

        TestData.Click(ProgramStartup.MainForm.ucResults.RemoveSpywareButton)

        ' The entry must appear neither at the start of the file nor after a newline, so no line
        ' still begins with it.
        Assert.IsFalse(File.ReadAllText(hosts).Contains(vbLf & "127.0.0.1 spy.example") Or File.ReadAllText(hosts).StartsWith("127.0.0.1 spy.example"))
        StringAssert.Contains("127.0.0.1 other.example", File.ReadAllText(hosts))
        Assert.AreEqual("spy.exe", Registry.CurrentUser.OpenSubKey("Software\RemovalTests").GetValue("Run"))
        ' The registry value stays, and it is the one object counted as unremovable.
        Assert.AreEqual("1", ProgramStartup.MainForm.ucReport.UnRemovableLabel.Text)
    End Sub

    ''' <summary>
    ''' A row put on the ignore list leaves the results, and so does every row of a name with 'Add
    ''' all'; they are on the list after a restart, show in the Spyware Ignore List, and come off it
    ''' with Remove.
    ''' </summary>
    <Test()> Public Sub TestIgnoreFromResultsAndRemoveFromList()
        ' Three objects of different types share one item name, so Add all on any one of them
        ' takes in all three.
        Dim group() As SpyObject = {TestData.Spy(9, AppSettings.FileType, "g1"), TestData.Spy(10, AppSettings.HostsEntryType, "g2"), TestData.Spy(11, AppSettings.RegistryKeyType, "g3")}
        For Each so As SpyObject In group
            so.item = "Group"
        Next
        Dim list As ListView = ShowResults(TestData.Spy(7, AppSettings.FileType, Path.Combine(dir, "x.exe")), TestData.Spy(8, AppSettings.FileType, Path.Combine(dir, "y.exe")), group(0), group(1), group(2))
        list.SelectedItems.Clear()
        Row(list, Path.Combine(dir, "x.exe")).Selected = True
        ProgramStartup.MainForm.ucResults.AddToIgnoreMenuItem.PerformClick()

        ' Five rows less the ignored x.exe row leaves four, in the list and in the detections
        ' alike.
        Assert.AreEqual(4, list.Items.Count)
        Assert.AreEqual(4, ProgramStartup.Detections.Count)
        ' The lookup is built with an empty value, and the assertion still expects a match.
        Assert.IsTrue(New Ignore().Exists(TestData.Spy(7, AppSettings.FileType, "")), "the list file holds it")

        list.SelectedItems.Clear()
        Row(list, "g2").Selected = True
        Dim menu As ContextMenu = ProgramStartup.MainForm.ucResults.DetectedSpywareMenu
        ' Raises the popup handling that showing the menu would raise, so the menu is as a user
        ' would see it before item 1 is clicked.
        GetType(ContextMenu).GetMethod("OnPopup", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(menu, New Object() {EventArgs.Empty})
        menu.MenuItems(1).PerformClick()
        ' All three Group rows leave, so four rows become one.
        Assert.AreEqual(New Integer() {1, 1}, New Integer() {list.Items.Count, ProgramStartup.Detections.Count}, "every Group row leaves")
        Assert.AreEqual("1 Spy Object Detected", ProgramStartup.MainForm.ucResults.TitleDetectedLabel.Text)
        ' One entry from the single add plus three from Add all gives four.
        Assert.AreEqual(4, New Ignore().Count(), "the list file holds all four")

        Dim panel As UserControlIgnore = ProgramStartup.MainForm.ucIgnoreList
        ' Init fills the panel from the ignore list.
        panel.Init()
        Assert.AreEqual(4, panel.IgnoreListView.Items.Count)
        TestData.AnswerMessages()
        ' With nothing checked, Remove shows only a message and changes nothing.
        TestData.Click(panel.RemoveLabel)
        Assert.AreEqual(New String() {"No Spy Objects Selected"}, TestData.Messages.ToArray())
        Assert.AreEqual(4, panel.IgnoreListView.Items.Count)
        panel.IgnoreListView.Items(0).Checked = True
        ' Removing the one checked row leaves three, both in the panel and in the list file.
        TestData.Click(panel.RemoveLabel)
        Assert.AreEqual(3, panel.IgnoreListView.Items.Count)
        Assert.AreEqual(3, New Ignore().Count(), "the list file no longer holds it")
    End Sub

End Class
