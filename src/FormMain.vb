' Runs the main window: a set of page user controls all sit docked in one panel, and the form
' switches between them by raising one page to the front. Load builds every page, shows the
' summary page, checks the OS, and then may open the updates page or the scan page, depending on
' values read through Registration. The side labels and the menu items all go through the label
' click handlers. Each handler initialises its page, bolds the matching label through SetTitleText
' and raises the page.
Imports Microsoft.Win32

Public Class FormMain

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call

	End Sub

    '******************************************************************************
    ' Public Variables
    '******************************************************************************
	Public ucSystemSummary As UserControlSystemSummary
	Public ucScan As UserControlScan
	Public ucResults As UserControlResults
	Public ucReport As UserControlReport
	Public ucSettings As UserControlSettings
	Public ucGeneralSettings As UserControlGeneralSettings
    Public ucIgnoreList As UserControlIgnore
	Public ucRestore As UserControlRestore
	Public ucUpdates As UserControlUpdates
	Public ucRegistration As UserControlRegistration
    Public ucDetected As UserControlDetected
    Public ignoreList As Ignore

    Private Sub FormMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Sets a fixed window size of 745 by 608 pixels, overriding whatever size the designer
        ' set.
        Me.Size = New Size(745, 608)

        ' All pages are docked to fill the same panel, so they overlap exactly. Until BringToFront
        ' is called, whichever page was added last would be the one on top.
        ucSystemSummary = New UserControlSystemSummary
        ucSystemSummary.Dock = DockStyle.Fill
        Me.MainPanel.Controls.Add(ucSystemSummary)

        ucScan = New UserControlScan
        ucScan.Dock = DockStyle.Fill
        Me.MainPanel.Controls.Add(ucScan)

        ucResults = New UserControlResults
        ucResults.Dock = DockStyle.Fill
        Me.MainPanel.Controls.Add(ucResults)

        ucReport = New UserControlReport
        ucReport.Dock = DockStyle.Fill
        Me.MainPanel.Controls.Add(ucReport)

        ucSettings = New UserControlSettings
        ucSettings.Dock = DockStyle.Fill
        Me.MainPanel.Controls.Add(ucSettings)

		ucGeneralSettings = New UserControlGeneralSettings
		ucGeneralSettings.Dock = DockStyle.Fill
		Me.MainPanel.Controls.Add(ucGeneralSettings)

        ucIgnoreList = New UserControlIgnore
        ucIgnoreList.Dock = DockStyle.Fill
        Me.MainPanel.Controls.Add(ucIgnoreList)

		ucRestore = New UserControlRestore
		ucRestore.Dock = DockStyle.Fill
		Me.MainPanel.Controls.Add(ucRestore)

		ucUpdates = New UserControlUpdates
		ucUpdates.Dock = DockStyle.Fill
		Me.MainPanel.Controls.Add(ucUpdates)

		ucRegistration = New UserControlRegistration
		ucRegistration.Dock = DockStyle.Fill
		Me.MainPanel.Controls.Add(ucRegistration)

        ' ucDetected is never added to MainPanel. It works only as shared state: the same instance
        ' is passed to ucScan.Init and ucResults.Init, so the results page sees what the scan page
        ' found.
        ucDetected = New UserControlDetected
        ucDetected.Dock = DockStyle.Fill

        ' Selecting the summary page before Show makes it the first visible page, with its label
        ' already bold.
        lblSummary_Click(sender, e)
        Me.Show()
		'=================================================================
		OSVersion.CheckOS()

		' The updates check runs before the scan check. If both flags are True, the scan page ends
		' up in front and its label ends up bold, because lblScan_Click runs last.
		If Registration.getLoadUpdate() = True Then
			ucUpdates.InitOnAppStart()
			Call SetTitleText(UpdatesLabel)
			ucUpdates.BringToFront()
		End If
		If Registration.getLoadScan() = True Then
			lblScan_Click(sender, e)
		End If

    End Sub

    Public Sub viewSummary()
        lblSummary_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Init runs on every visit, not only the first, so the page is rebuilt each time it is
    ''' selected from a label or a menu item.
    ''' </summary>
    Public Sub lblSummary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SummaryLabel.Click
        ucSystemSummary.Init()
        ucSystemSummary.BringToFront()
        Call SetTitleText(SummaryLabel)
    End Sub

    Public Sub lblScan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScanLabel.Click
        ucScan.Init(ucDetected)
        Call SetTitleText(ScanLabel)
        ucScan.BringToFront()
    End Sub

    Public Sub lblResults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResultsLabel.Click
        ' Unindents the trace output and writes the end-of-scan marker on every visit to this
        ' page. This happens whether the visit comes from viewScanResults or from a direct click
        ' on the label.
        Trace.Unindent()
        Trace.WriteLineIf(ProgramStartup.AppTraceSwitch.TraceInfo, "----- END: Scan for Spy Objects -----")
        ucResults.Init(ucDetected)
        Call SetTitleText(ResultsLabel)
        ucResults.BringToFront()
    End Sub

    Private Sub lblSettings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SettingsLabel.Click
        ucSettings.Init()
        Call SetTitleText(SettingsLabel)
        ucSettings.BringToFront()
    End Sub

    Public Sub lblUpdates_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpdatesLabel.Click
        ' Unlike the other handlers, this one raises the page and bolds the label before calling
        ' Init, so the page is already visible while Init runs.
        ucUpdates.BringToFront()
        Call SetTitleText(UpdatesLabel)
        ucUpdates.Init()
    End Sub
    '=================================================================
    Private Sub SetTitleText(ByRef labelTitle As Label)
        SummaryLabel.Font = New Font(SummaryLabel.Font, FontStyle.Regular)
        ScanLabel.Font = New Font(ScanLabel.Font, FontStyle.Regular)
        ResultsLabel.Font = New Font(ResultsLabel.Font, FontStyle.Regular)
        SettingsLabel.Font = New Font(SettingsLabel.Font, FontStyle.Regular)
        UpdatesLabel.Font = New Font(UpdatesLabel.Font, FontStyle.Regular)
        labelTitle.Font = New Font(labelTitle.Font, FontStyle.Bold)
    End Sub
    '=================================================================
    Private Sub lblScan_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ScanLabel.MouseEnter
        DescriptionLabel.Text = "Look for spyware"
    End Sub

    Private Sub lblSummary_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles SummaryLabel.MouseEnter
        DescriptionLabel.Text = "View history of removed spyware"
    End Sub

    Private Sub lblResults_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ResultsLabel.MouseEnter
        DescriptionLabel.Text = "Display detected spyware"
    End Sub

    Private Sub lblSettings_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles SettingsLabel.MouseEnter
        DescriptionLabel.Text = "Configure SpySifter"
    End Sub

    Private Sub lblUpdate_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpdatesLabel.MouseEnter
        DescriptionLabel.Text = "Get latest definitions and application updates"

    End Sub

    ''' <summary>
    ''' Leaving the side menu picture restores the default description that the MouseEnter handlers
    ''' replace.
    ''' </summary>
    Private Sub pbSideMenu_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles SideMenuPicture.MouseLeave
        DescriptionLabel.Text = "SpySifter is the Most Advanced Spyware Removal Application on the Internet"
    End Sub

    ''' <summary>
    ''' Switches to the results page only once ScanQueues reports that every worker is finished.
    ''' Otherwise it does nothing, so a caller must call it again later.
    ''' </summary>
    Public Sub viewScanResults()
        If ScanQueues.AllWorkersDone() = True Then
            lblResults_Click(Nothing, Nothing)
        End If

    End Sub

    Private Sub mnuItmUpdates_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        lblUpdates_Click(sender, e)
    End Sub

    Private Sub mnuItmCheckForUpdates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckUpdatesMenu.Click
        lblUpdates_Click(Nothing, Nothing)
    End Sub

    Private Sub mnuItmClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseMenu.Click
        ' Disposes the main form through ProgramStartup.MainForm rather than through Me, which
        ' closes the window.
        ProgramStartup.MainForm.Dispose()
    End Sub

    Private Sub mnuItmSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SettingsMenu.Click
        lblSettings_Click(Nothing, Nothing)
    End Sub

    Private Sub mnuItmSystemSummary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SystemSummaryMenu.Click
        lblSummary_Click(Nothing, Nothing)
    End Sub

    Private Sub mnuItmScanNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScanNowMenu.Click
        lblScan_Click(Nothing, Nothing)
    End Sub

    Private Sub mnuItmOnlineSupport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OnlineSupportMenu.Click
        ' Process.Start hands the support URL to the shell, which opens it in the default handler.
        Process.Start(AppSettings.SupportUrl)
    End Sub

    Private Sub mnuItmAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutMenu.Click
        ' Creates a new modeless About window on each click, so several can be open at the same
        ' time.
        Dim about As New FormAbout()
        about.Show()
    End Sub
End Class
