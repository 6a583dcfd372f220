Imports System.IO
Imports System.Net
Imports ICSharpCode.SharpZipLib.GZip

''' <summary>
''' Checks the update server for newer application and definition versions and, once the user
''' agrees, downloads and installs them while this form shows progress. Loading the form hides it
''' and calls liveUpdate, which compares the server versions from getCurrentVersion with
''' AppSettings. It then either downloads the setup package through updateApp and hands control to
''' it, or runs updateDB. updateDB has the server build a package for the current revision,
''' downloads it with getPackage, merges it into the local definitions file, has the server delete
''' the package, and reloads the revision. setupLiveUpdate must run before the form loads, because
''' Load starts the update at once.
''' </summary>
Public Class FormLiveUpdate
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region "member fields"

        ''' <summary>
        ''' When True, the update was started at application start, so the "No Update Required"
        ''' message is suppressed and only available updates interrupt the user.
        ''' </summary>
        Private firstStart As Boolean
        Private remoteDefinitionUpdateFile As String

#End Region

        ''' <summary>
        ''' Sets the start mode that liveUpdate reads, so it has to be called before the form is
        ''' shown or loaded.
        ''' </summary>
        Public Function setupLiveUpdate(ByVal appStart As Boolean)
            firstStart = appStart
            remoteDefinitionUpdateFile = ""
        End Function


        Public Function liveUpdate()

            Dim updateDefinition As Boolean = False
            Dim updateApplication As Boolean = False
            Try
                ' The main form stays disabled for the whole check. Every path below enables it
                ' again, except the application path, which ends the process.
                ProgramStartup.MainForm.Enabled = False
                ' Both checks run before the user is asked anything. A server body that is not a
                ' number makes CDec throw, and the Catch below handles it.
                If getCurrentVersion(AppSettings.ApplicationTask) > AppSettings.ApplicationVersion Then
                    updateApplication = True
                End If
                If getCurrentVersion(AppSettings.DefinitionsTask) > AppSettings.DefinitionRevision Then
                    updateDefinition = True
                End If

                'Only Bother with Updates if Definitions or Application are out of Date
                If updateDefinition Or updateApplication Then
                    ' Answering No enables the main form and closes the update form, and nothing
                    ' is downloaded.
                    If MsgBox("Updates are Available." & vbCrLf & "Would you like to download them?", MsgBoxStyle.YesNo, AppSettings.ProductName & " Update") = MsgBoxResult.Yes Then

                        'Create Update Directory
                        Trace.WriteLineIf(ProgramStartup.AppTraceSwitch.TraceInfo, "Creating Update Working Dir")
                        ' getPackage and saveDefinitionUpdate both read and write inside this
                        ' folder, so it has to exist before either runs.
                        If Not IO.Directory.Exists(AppSettings.InstallDir & "\" & AppSettings.LiveUpdateFolder & "\") Then
                            Directory.CreateDirectory(AppSettings.InstallDir & "\" & AppSettings.LiveUpdateFolder & "\")
                        End If

                        'Start the Live Updates

                        'Application Update
                        If updateApplication = True Then

                            Trace.WriteLineIf(ProgramStartup.AppTraceSwitch.TraceInfo, "Starting App Update")
                            ' Application updates come first. Because of the ElseIf, a definitions
                            ' update that is also due is not applied in this run.
                            updateApp()
                            MsgBox("Update Downloaded." & vbCrLf & "Installation wizard will now start.", , AppSettings.ProductName & " Update")
                            Dim remoteApplicationUpdateFile As String = AppSettings.InstallDir & "\" & AppSettings.LiveUpdateFolder & "\" & AppSettings.SetupFile
                            Trace.WriteLineIf(ProgramStartup.AppTraceSwitch.TraceInfo, "Loading installation wizard")
                            ' Launches the downloaded setup program. The End that follows stops
                            ' this process at once, so the wizard does not run alongside the old
                            ' copy.
                            Process.Start(remoteApplicationUpdateFile)
                            End

                            'Definition Update
                        ElseIf (updateDefinition = True) Then

                            ' This branch re-enables the main form only after updateDB has
                            ' replaced the definitions file and stored the new revision.
                            Trace.WriteLineIf(ProgramStartup.AppTraceSwitch.TraceInfo, "Start Updating Definitions")
                            updateDB()

                            MsgBox("Definitions Updated.", , AppSettings.ProductName & " Update")
                            ProgramStartup.MainForm.Enabled = True
                            Trace.WriteLineIf(ProgramStartup.AppTraceSwitch.TraceInfo, "Done Definitions Update")
                            Me.Close()
                        End If

                    Else

                        ProgramStartup.MainForm.Enabled = True
                        Me.Close()
                    End If

                Else
                    ' A manual check always reports its result. A check made at application start
                    ' stays silent when nothing is out of date.
                    If Not firstStart Then
                        MsgBox("No Update Required.", , AppSettings.ProductName & " Update")
                    End If
                    ProgramStartup.MainForm.Enabled = True

                    Me.Close()

                End If

            Catch ex As Exception

                MsgBox(AppSettings.ProductName & " Failed to download updates." & vbCrLf & vbCrLf & "Please take the following action:" & vbCrLf & vbCrLf & _
                    "1. Try again in a few minutes. Our Server may be busy." & vbCrLf & _
                    "2. Check that your Internet connection is working." & vbCrLf & _
                    "3. Make sure " & AppSettings.ProductName & _
                    " is not blocked by your personal firewall." & vbCrLf & _
                    "4. If downloading updates continues to fail install the latest version of " & AppSettings.ProductName & "." & vbCrLf & _
                    "     (Download latest version at: " & AppSettings.DownloadUrl & ")", MsgBoxStyle.Exclamation, AppSettings.ProductName & " Update")

                ProgramStartup.MainForm.Enabled = True
                ' If the first version request threw, updateApplication is still False, so that
                ' failure is traced as a definitions failure.
                If updateApplication = True Then
                    Trace.WriteLineIf(ProgramStartup.AppTraceSwitch.TraceError, "Application Update Failed")
                Else
                    Trace.WriteLineIf(ProgramStartup.AppTraceSwitch.TraceError, "Definitions Update Failed")
                End If
                Trace.Indent()
                Trace.WriteLineIf(ProgramStartup.AppTraceSwitch.TraceError, ex.Message)
                Trace.Unindent()

                Me.Close()
            End Try

        End Function

        Public Sub updateApp()
            Trace.WriteLineIf(ProgramStartup.AppTraceSwitch.TraceInfo, "Downloading New Application")
            ' The package is saved as AppSettings.SetupFile in the update folder, which is the
            ' path liveUpdate later starts.
            getPackage(AppSettings.ApplicationUpdateUrl, AppSettings.SetupFile, "Application Update")

        End Sub

        ''' <summary>
        ''' The order matters. The merge reads the downloaded file, so the working folder is deleted
        ''' only afterwards, and the server delete reuses the package name returned by the build
        ''' step.
        ''' </summary>
        Public Sub updateDB()
            Trace.WriteLineIf(ProgramStartup.AppTraceSwitch.TraceInfo, "Building Remote Definition Update File")
            Dim remoteUpdateFile As String = buildRemoteDefinitionUpdateFile(CStr(AppSettings.DefinitionRevision))
            Trace.WriteLineIf(ProgramStartup.AppTraceSwitch.TraceInfo, "Downloading New Definitions")
            getPackage(AppSettings.DefinitionUpdateUrl, remoteUpdateFile, "Definition Updates")
            Trace.WriteLineIf(ProgramStartup.AppTraceSwitch.TraceInfo, "Updating Local Definitions")
            saveDefinitionUpdate(remoteUpdateFile)
            Trace.WriteLineIf(ProgramStartup.AppTraceSwitch.TraceInfo, "Cleanup Remote Temp Definitions File")
            deleteRemoteDefinitionUpdateFile(remoteUpdateFile)
            Trace.WriteLineIf(ProgramStartup.AppTraceSwitch.TraceInfo, "Cleanup Local Working Dir")
            ' Deletes the whole working folder recursively, including the downloaded package. The
            ' next run recreates it.
            Directory.Delete(AppSettings.InstallDir & "\" & AppSettings.LiveUpdateFolder, True)

            Dim dbLoader As New DatabaseLoader
            ' The new revision is read back through DatabaseLoader from the installed data rather
            ' than from the server's version number.
            AppSettings.DefinitionRevision = CInt(dbLoader.GetVersionId())
            AppSettings.LastUpdateStamp = dbLoader.GetVersionDate()

        End Sub

        Public Function buildRemoteDefinitionUpdateFile(ByVal currentDBVersion As String) As String

            ' The query names the build task and sends the local revision, for example revision 42
            ' becomes the revision parameter value "42".
            Dim requestURI As String = AppSettings.LiveUpdateUrl & "?" & AppSettings.TaskParameter & "=" & AppSettings.BuildTask & "&" & AppSettings.RevisionParameter & "=" & currentDBVersion

            DownloadProgress.Minimum = 0
            DownloadProgress.Maximum = 100
            DownloadProgress.Value = 20
            DownloadingLabel.Text = "Preparing for Download..."
            ' The form was hidden on load. It is shown here once real work starts, and DoEvents
            ' lets it paint before the blocking web request.
            Me.Show()
            Application.DoEvents()

            Dim client As New WebClient
            Dim stream As Stream = client.OpenRead(requestURI)
            Dim sReader As New StreamReader(stream)
            ' Only the first line of the response is used. It is the package name that getPackage
            ' downloads and deleteRemoteDefinitionUpdateFile later sends back.
            Dim packageName As String = sReader.ReadLine
            ' Closed, so the connection goes back to the two that a server allows.
            sReader.Close()
            Return packageName

        End Function

        Public Sub deleteRemoteDefinitionUpdateFile(ByVal fileName As String)
            Dim requestURI As String = AppSettings.LiveUpdateUrl & "?" & AppSettings.TaskParameter & "=" & AppSettings.DeleteTask & "&" & AppSettings.FileParameter & "=" & fileName
            DownloadingLabel.Text = "Finalizing Update..."
            Me.Show()
            Application.DoEvents()

            Dim client As New WebClient
            ' Opening the stream is what makes the server run the delete task. The response body
            ' is never read.
            Dim stream As Stream = client.OpenRead(requestURI)
            Dim sReader As New StreamReader(stream)
            sReader.Close()

        End Sub

        Public Function getCurrentVersion(ByVal task As String) As Decimal

            Trace.WriteLineIf(ProgramStartup.AppTraceSwitch.TraceInfo, "Getting Version Information from Server")
            Dim requestURI As String = AppSettings.LiveUpdateUrl & "?" & AppSettings.TaskParameter & "=" & task
            Dim myRequest As WebRequest = WebRequest.Create(requestURI)
            Dim myResponse As WebResponse = myRequest.GetResponse
            Dim responseStream As Stream = myResponse.GetResponseStream
            Dim sReader As New StreamReader(responseStream)
            ' The whole body is taken as the version, so it must be only a number, such as "1.3".
            ' That compares greater than a local 1.2, which marks an update.
            Dim version As String = sReader.ReadToEnd
            myResponse.Close()
            Return CDec(version)
        End Function

        ''' <summary>
        ''' Streams a file from url plus pkg into the update folder under the same name, updating
        ''' the progress bar per chunk.
        ''' </summary>
        Public Sub getPackage(ByVal url As String, ByVal pkg As String, ByVal desc As String)
            Dim bytesRead As Integer
            Dim buffer(1023) As Byte

            DownloadingLabel.Text = "Downloading: " & desc
            Application.DoEvents()
            ' The name is appended directly, so url has to end with the separator the server
            ' expects.
            Dim requestURI As String = url & pkg
            Dim myRequest As WebRequest = WebRequest.Create(requestURI)
            Dim myResponse As WebResponse = myRequest.GetResponse
            Dim responseStream As Stream = myResponse.GetResponseStream

            DownloadProgress.Maximum = CInt(myResponse.ContentLength)
            ' The bar starts at 20 percent of the content length. For 50000 bytes that is 10000,
            ' and the first 1024-byte chunk then sets it to the real count of 1024.
            DownloadProgress.Value = CInt(DownloadProgress.Maximum * (20 / 100))
            Dim bytesReceived As Integer = 0

            Me.Show()
            Application.DoEvents()

            Dim packageFile As Stream = File.Create(AppSettings.InstallDir & "\" & AppSettings.LiveUpdateFolder & "\" & pkg)
            Try
                Do

                    bytesRead = responseStream.Read(buffer, 0, 1024)

                    If bytesRead <= 0 Then Exit Do
                    packageFile.Write(buffer, 0, bytesRead)
                    bytesReceived = bytesReceived + bytesRead
                    ' The value only moves while it is below Maximum. Setting it past Maximum
                    ' would throw, and the final chunk can reach it exactly.
                    If bytesReceived < DownloadProgress.Maximum Then DownloadProgress.Value = bytesReceived
                    ' The format groups thousands, so 1048576 bytes show as "1,048,576".
                    ProgressLabel.Text = "Bytes Downloaded: " & String.Format("{0:###,###}", bytesReceived)
                    Application.DoEvents()

                Loop

                ProgressLabel.Text = ""
                Application.DoEvents()
            Finally
                ' The Finally closes both streams even when the download throws, so any partial
                ' file is left unlocked in the working folder.
                responseStream.Close()
                packageFile.Close()
            End Try
        End Sub

        ''' <summary>
        ''' Builds the new definitions file as a temporary file, then swaps it in for the old one.
        ''' </summary>
        Public Function saveDefinitionUpdate(ByVal remoteUpdateFile As String)

            DownloadProgress.Maximum = 100
            DownloadProgress.Minimum = 0
            DownloadProgress.Value = 0
            DownloadingLabel.Text = "Installing Update..."
            Me.Show()
            Application.DoEvents()

            'First Delete any old Append Cache
            If File.Exists(AppSettings.InstallDir & "\" & AppSettings.DefinitionsTempFile) Then
                ' A leftover temp file from an earlier failed run is removed first, because
                ' OpenWrite would otherwise overwrite it only partly.
                File.Delete(AppSettings.InstallDir & "\" & AppSettings.DefinitionsTempFile)
            End If

            ' Create the Append Cache
            Dim writer As New BinaryWriter(File.OpenWrite(AppSettings.InstallDir & "\" & AppSettings.DefinitionsTempFile))
            ' The temp file starts with 31 bytes from SystemTools.RandomBytes, written
            ' uncompressed. The gzip text is appended after them in Append mode.
            Dim buffer As Byte() = SystemTools.RandomBytes(31)
            writer.Write(buffer, 0, 31)
            writer.Close()

            ' Create Output Stream and Stream Writer
            Dim defs As New GZipOutputStream(File.Open(AppSettings.InstallDir & "\" & AppSettings.DefinitionsTempFile, System.IO.FileMode.Append))
            Dim swOut As New StreamWriter(defs)

            'Create the Input Stream and Stream Reader
            Dim dbUpdateFile As New GZipInputStream(File.OpenRead(AppSettings.InstallDir & "\" & AppSettings.LiveUpdateFolder & "\" & remoteUpdateFile))
            ' Both gzip inputs in this method discard 31 bytes before their text is read.
            dbUpdateFile.Skip(31)
            Dim sr As New StreamReader(dbUpdateFile)

            Dim lastLine As String
            Dim oXmlSchema As New XMLSchema()

            DownloadProgress.Value = 30
            Application.DoEvents()

            'Read Update File
            While sr.Peek <> -1
                lastLine = sr.ReadLine
                ' Lines from the update are copied until the closing Version tag, which is not
                ' written itself. With no such tag, the whole update is copied.
                If oXmlSchema.closingTag(XMLSchema.Version) = lastLine Then
                    Exit While
                End If
                swOut.WriteLine(lastLine)
            End While
            sr.Close()

            Dim cacheFile As New GZipInputStream(File.OpenRead(AppSettings.InstallDir & "\" & AppSettings.DefinitionsFile))
            cacheFile.Skip(31)
            ' The current definitions file drops its first line, and its remaining text follows
            ' the update lines. The update's entries therefore come before the existing ones.
            Dim srCache As New StreamReader(cacheFile)

            'Skip the first line
            srCache.ReadLine()

            DownloadProgress.Value = 60
            Application.DoEvents()
            ' All remaining cached text is read into memory at once before it is written.
            swOut.Write(srCache.ReadToEnd())

            'Write the rest of the definitions and close the stream
            swOut.Close()
            srCache.Close()

            ' The old definitions file is deleted before the Move, because File.Move fails if the
            ' target exists.
            File.Delete(AppSettings.InstallDir & "\" & AppSettings.DefinitionsFile)
            File.Move(AppSettings.InstallDir & "\" & AppSettings.DefinitionsTempFile, AppSettings.InstallDir & "\" & AppSettings.DefinitionsFile)

            DownloadProgress.Value = 100
            Application.DoEvents()

        End Function

#Region "Event Handlers"
        Private Sub FormLiveUpdate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
            ' The form hides before updating, so a silent start-up check with nothing to do never
            ' shows a window.
            Me.Hide()
            liveUpdate()
        End Sub

#End Region

End Class
