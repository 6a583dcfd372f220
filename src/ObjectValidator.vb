Imports SpySifter.AppSettings
Imports System.Drawing.Color
Imports Microsoft.Win32

Class ObjectValidator
#Region "private variables"
    Private mRecorder As New DetectionRecorder
#End Region

    Public Sub insertDisplay(ByRef so As SpyObject)
        validateObject(so)
    End Sub

    Private Sub moveFileUp(ByRef File As String)

    End Sub

    ''' <summary>
    ''' Records the object when it is present on this machine and not on the ignore list. The
    ''' running processes queued ahead of the definitions carry no id: they are only scanned.
    ''' </summary>
    Private Sub validateObject(ByRef so As SpyObject)
        If so.id Is Nothing Then Exit Sub
        If Not isPresent(so) Then Exit Sub
        If ProgramStartup.MainForm.ignoreList.Exists(so) Then Exit Sub
        SyncLock ProgramStartup.DetectionsLock
            mRecorder.RecordObject(so)
        End SyncLock
    End Sub

    ''' <summary>
    ''' File and folder paths are expanded in place, so that the detection holds the path that
    ''' removal deletes.
    ''' </summary>
    Private Function isPresent(ByRef so As SpyObject) As Boolean
        Try
            Select Case so.type
                Case FileType
                    so.value = SystemTools.ExpandPathVariables(so.value)
                    Return IO.File.Exists(so.value)
                Case FolderType
                    so.value = SystemTools.ExpandPathVariables(so.value)
                    Return IO.Directory.Exists(so.value)
                Case HostsEntryType
                    Return hostsHold(HostsFile, so.value) OrElse hostsHold(LmHostsFile, so.value)
                Case RegistryKeyType
                    Return keyExists(so.value)
                Case RegistryValueType
                    Dim split As Integer = so.value.LastIndexOf("\")
                    Return Registry.GetValue(so.value.Substring(0, split), so.value.Substring(split + 1), Nothing) IsNot Nothing
                Case ProcessType
                    Return Process.GetProcessesByName(so.value).Length > 0
            End Select
        Catch ex As Exception
            Trace.WriteLineIf(ProgramStartup.AppTraceSwitch.TraceWarning, "Unable to Check Object: " & so.item & " @ " & so.value & ": " & ex.Message)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' True when the key HIVE\path opens. Registry.GetValue cannot tell here: Mono's gives the
    ''' default value for a missing key.
    ''' </summary>
    Private Function keyExists(ByVal path As String) As Boolean
        Dim split As Integer = path.IndexOf("\")
        Dim hive As RegistryKey
        Select Case UCase(path.Substring(0, split))
            Case "HKEY_CLASSES_ROOT" : hive = Registry.ClassesRoot
            Case "HKEY_CURRENT_USER" : hive = Registry.CurrentUser
            Case "HKEY_CURRENT_CONFIG" : hive = Registry.CurrentConfig
            Case "HKEY_LOCAL_MACHINE" : hive = Registry.LocalMachine
            Case "HKEY_USERS" : hive = Registry.Users
            Case Else : Return False
        End Select
        Using key As RegistryKey = hive.OpenSubKey(path.Substring(split + 1))
            Return key IsNot Nothing
        End Using
    End Function

    ''' <summary>
    ''' True when a line of the hosts file holds the entry and is not commented out.
    ''' </summary>
    Private Function hostsHold(ByVal hostsFile As String, ByVal entry As String) As Boolean
        If Not IO.File.Exists(hostsFile) Then Return False
        For Each line As String In IO.File.ReadAllLines(hostsFile)
            If line.IndexOf(entry) <> -1 And Not line.TrimStart().StartsWith("#") Then Return True
        Next
        Return False
    End Function

End Class
