' Starts the application on one STA thread. It sets up tracing and shows a splash form, then reads
' the install directory from the registry and makes it the current directory. Next it loads the
' definition revision and date and builds the main and live-update forms. Finally it clears
' leftover live-update files and shows the main form modally until it closes. The module's public
' fields hold the forms, a lock object and a UI delegate for other code to share.
Option Strict On
Option Explicit On 
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports Microsoft.Win32

Friend Module ProgramStartup

    Public MainForm As FormMain
    Public LiveUpdateForm As FormLiveUpdate
    Public DetectionsLock As Object
    Public UiInvoker As MethodInvoker

    Public Detections As Detected
    Public AppTraceSwitch As TraceSwitch

    <STAThread()> Public Sub Main()

        AppTraceSwitch = New TraceSwitch(AppSettings.ProductName, "Trace level of " & AppSettings.ProductName)
        DetectionsLock = New Object
        Trace.Listeners.Add(New LogTraceListener)

        ' At Warning level TraceInfo is False, so none of the Info lines in Main are written
        ' unless this level is raised.
        AppTraceSwitch.Level = TraceLevel.Warning

        Trace.WriteLineIf(AppTraceSwitch.TraceInfo, "----- START: SpySifter -----")

        Trace.Indent()

        Dim initForm As New FormInit
        Trace.WriteLineIf(AppTraceSwitch.TraceInfo, "Show Init Screen")
        initForm.Show()
        initForm.StatusLabel.Text = "Initializing Rennetor Stealth Technology..."
        ' No message loop is running yet, so Refresh forces the splash to paint before the
        ' blocking Sleep.
        initForm.Refresh()

        Threading.Thread.Sleep(1000)

        Trace.WriteLineIf(AppTraceSwitch.TraceInfo, "Set Installation Directory")
        ' If the key is absent, OpenSubKey returns Nothing and GetValue throws, which ends
        ' startup.
        InstallDir = CStr(Registry.LocalMachine.OpenSubKey("Software\" & VendorRegistryKey & "\" & ProductName & "\").GetValue("InstallDir"))
        ' This drops the final character, a trailing separator: "C:\App\" becomes "C:\App". An
        ' empty value gives Left a length of -1, which throws.
        InstallDir = Left(InstallDir, (Len(InstallDir) - 1))
        Environment.CurrentDirectory = InstallDir

        Dim loader As New DatabaseLoader
        DefinitionRevision = CInt(loader.GetVersionId())
        LastUpdateStamp = loader.GetVersionDate()

        MainForm = New FormMain
        LiveUpdateForm = New FormLiveUpdate
        ' This binds to the MainForm instance created just above, so the delegate's order relative
        ' to New FormMain matters.
        UiInvoker = AddressOf MainForm.viewScanResults
        MainForm.Text = (ProductName & " - " & ProductVersion)

        Trace.WriteLineIf(AppTraceSwitch.TraceInfo, "Clearing Live Update Files")
        If (IO.Directory.Exists((InstallDir & "\" & LiveUpdateFolder))) Then
            IO.Directory.Delete((InstallDir & "\" & LiveUpdateFolder), True)
        End If

        If (IO.File.Exists((InstallDir & "\" & LiveUpdateMarkerFile))) Then
            Registration.adg()
        Else
            Registration.adh()
        End If

        initForm.StatusLabel.Text = "Loading Spyware Signatures..."
        initForm.Refresh()

        Threading.Thread.Sleep(5000)

        initForm.Hide()

        Trace.WriteLineIf(AppTraceSwitch.TraceInfo, "Passing Control to Main Form")

        ' ShowDialog runs its own message loop and returns only when the main form closes, which
        ' ends the program.
        MainForm.ShowDialog()

        Trace.Unindent()

        Trace.WriteLineIf(AppTraceSwitch.TraceInfo, "----- END: SpySifter -----")

    End Sub

End Module
