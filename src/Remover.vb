Imports System
Imports System.IO
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports System.Diagnostics
Imports System.Security.Principal

''' <summary>
''' Removes detected objects. bStatus turns False after any failure, and iRCount counts removals as
''' each method defines them.
''' </summary>
Public Class Remover

    Private objList As Collection
    Private bStatus As Boolean
    Private iRCount As Integer
    Private Const MOVEFILE_DELAY_UNTIL_REBOOT = &H4

    Public Sub New()
        bStatus = True
        iRCount = 0
        objList = New Collection
    End Sub

    Public Function getRemoveCount() As Integer
        Return iRCount
    End Function

    Public Sub Add(ByRef so As SpyObject)
        ' Added without a key, so objects that share an id, such as several with "n/a", all stay.
        objList.Add(so)
    End Sub

    Public Function Count() As Integer
        Return objList.Count
    End Function

    ''' <summary>
    ''' Removes each added object by its type, showing its progress on the given form. Types without
    ''' a removal method (registry values, processes) are left and count as unremovable.
    ''' </summary>
    Public Sub removeDetectedSpyware(ByVal form As FormRemove)
        form.RemoveProgressBar.Minimum = 0
        form.RemoveProgressBar.Maximum = objList.Count
        form.RemoveProgressBar.Value = 0
        For Each so As SpyObject In objList
            form.RemovingLabel.Text = "Removing: " & so.item
            Application.DoEvents()
            Select Case so.type
                Case AppSettings.FileType
                    RemoveFile(so)
                Case AppSettings.FolderType
                    RemoveDirectory(so)
                Case AppSettings.HostsEntryType
                    RemoveHost(so)
                Case AppSettings.RegistryKeyType
                    RemoveRegKey(so)
            End Select
            form.RemoveProgressBar.Value += 1
            form.ProgressLabel.Text = "Spy Objects Removed: " & iRCount
            Application.DoEvents()
        Next
    End Sub

    ''' <summary>
    ''' The owning process is killed first because the file of a running executable cannot be
    ''' deleted.
    ''' </summary>
    Private Sub RemoveFile(ByRef so As SpyObject)
        Try
            Dim fi As System.IO.FileInfo
            'Kill Process First!
            Killprocess(so.value)

            'clear attributes
            Remove_File_Attributes(so.value)

            'delete file
            fi = New FileInfo(so.value)
            fi.Delete()
            ' Counted only after a successful delete.
            iRCount = iRCount + 1
            Trace.WriteLineIf(ProgramStartup.AppTraceSwitch.TraceInfo, "Removed File Object: " & so.item & " @ " & so.value)
        Catch deleteException As Exception
            bStatus = False
            Trace.WriteLineIf(ProgramStartup.AppTraceSwitch.TraceError, "Unable to Remove File Object: " & so.item & " @ " & so.value)
            Trace.Indent()
            Trace.WriteLineIf(ProgramStartup.AppTraceSwitch.TraceError, deleteException.Message)
            Trace.Unindent()

            '-- Registers for deletion on NT, W2k, XP --'
            ' Reboot deletion is registered only on XP and 2000. A Nothing target with
            ' MOVEFILE_DELAY_UNTIL_REBOOT means delete at restart. It is counted even though the
            ' file stays until then.
            If (OSVersion.GetPlatformName() = OSVersion.WindowsXP) Or (OSVersion.GetPlatformName() = OSVersion.Windows2K) Then
                MoveFileEx(so.value, Nothing, MOVEFILE_DELAY_UNTIL_REBOOT)
                iRCount = iRCount + 1
            End If
        End Try
    End Sub

    Private Sub RemoveDirectory(ByRef so As SpyObject)
        Try
            ' Counted before the attempt, so failed folder removals are counted too. Delete(True)
            ' removes the contents recursively.
            iRCount = iRCount + 1
            Dim di As System.IO.DirectoryInfo
            di = New DirectoryInfo(so.value)
            di.Delete(True)
            Trace.WriteLineIf(ProgramStartup.AppTraceSwitch.TraceInfo, "Removed Dir Object: " & so.item & " @ " & so.value)
        Catch deleteException As Exception
            bStatus = False
            Trace.WriteLineIf(ProgramStartup.AppTraceSwitch.TraceError, "Unable to Remove Dir Object: " & so.item & " @ " & so.value)
            Trace.Indent()
            Trace.WriteLineIf(ProgramStartup.AppTraceSwitch.TraceError, deleteException.Message)
            Trace.Unindent()
        End Try
    End Sub

    Private Sub RemoveHost(ByRef so As SpyObject)
        Dim sr As StreamReader
        Dim sw As StreamWriter
        Dim hostsfile As String
        Dim linein As String
        Dim lineout As String
        Try
            ' Counted before the attempt. If neither hosts file exists, the method returns without
            ' touching bStatus.
            iRCount = iRCount + 1
            'set the stream vars'
            linein = ""
            lineout = ""

            'check for lmhosts'
            If File.Exists(AppSettings.LmHostsFile) Then
                hostsfile = AppSettings.LmHostsFile
            ElseIf File.Exists(AppSettings.HostsFile) Then
                hostsfile = AppSettings.HostsFile
            Else
                'hosts/lmhosts file not found...
                Exit Sub
            End If

            'remove read only attributes
            Remove_File_Attributes(hostsfile)

            'open the host file'
            sr = New StreamReader(File.OpenRead(hostsfile))

            'read in the file line by line'
            Do While sr.Peek <> -1
                linein = sr.ReadLine
                'if found and there is no hash mark in front, remove the line'
                'if not skip until at the end of the file'
                If (linein.IndexOf(so.value) <> -1) And (linein.IndexOf("#") <> 0) Then
                    lineout = lineout & "# " & AppSettings.ProductName & " Removed: " & linein & (vbNewLine)
                Else
                    ' Every line is rewritten ending in vbNewLine, so the file's line endings
                    ' become CRLF.
                    lineout = lineout & linein & (vbNewLine)
                End If
            Loop
            'close the read file object'
            sr.Close()

            'open a write file object'
            sw = New StreamWriter(hostsfile)
            sw.Write(lineout)
            sw.Close()
            Trace.WriteLineIf(ProgramStartup.AppTraceSwitch.TraceInfo, "Removed Host Object: " & so.item & " @ " & so.value)
        Catch hostsex As Exception
            bStatus = False
            If sr IsNot Nothing Then sr.Close()
            If sw IsNot Nothing Then sw.Close()
            Trace.WriteLineIf(ProgramStartup.AppTraceSwitch.TraceError, "Unable to Remove Host Object: " & so.item & " @ " & so.value)

            Trace.Indent()
            Trace.WriteLineIf(ProgramStartup.AppTraceSwitch.TraceError, hostsex.Message)
            Trace.Unindent()
        End Try

    End Sub

    Private Sub RemoveRegKey(ByRef so As SpyObject)
        Dim hiveName As String
        Dim subKey As String

        iRCount = iRCount + 1
        ' The value must be HIVE\subkey. For example, "HKEY_CURRENT_USER\Software\X" gives
        ' hiveName "HKEY_CURRENT_USER" and subKey "Software\X". Without a backslash, Substring
        ' throws here, outside the Try.
        hiveName = UCase(so.value.Substring(0, so.value.IndexOf("\")))
        subKey = so.value.Substring(so.value.IndexOf("\") + 1, so.value.Length - so.value.IndexOf("\") - 1)
        Try
            ' Only full hive names match. Any other prefix deletes nothing but is still logged as
            ' removed.
            Select Case hiveName
                Case "HKEY_CLASSES_ROOT"
                    Registry.ClassesRoot.DeleteSubKeyTree(subKey)
                Case "HKEY_CURRENT_USER"
                    Registry.CurrentUser.DeleteSubKeyTree(subKey)
                Case "HKEY_CURRENT_CONFIG"
                    Registry.CurrentConfig.DeleteSubKeyTree(subKey)
                Case "HKEY_LOCAL_MACHINE"
                    Registry.LocalMachine.DeleteSubKeyTree(subKey)
                Case "HKEY_USERS"
                    Registry.Users.DeleteSubKeyTree(subKey)
            End Select
            Trace.WriteLineIf(ProgramStartup.AppTraceSwitch.TraceInfo, "Removed RegKey Object: " & so.item & " @ " & so.value)
        Catch e As Exception
            bStatus = False
            Trace.WriteLineIf(ProgramStartup.AppTraceSwitch.TraceError, "Unable to Remove RegKey Object: " & so.item & " @ " & so.value)
            Trace.Indent()
            Trace.WriteLineIf(ProgramStartup.AppTraceSwitch.TraceError, e.Message)
            Trace.Unindent()
        End Try
    End Sub

    Private Sub RemoveService(ByRef so As SpyObject)

    End Sub

    Private Function Remove_File_Attributes(ByVal fileName As String)
        Dim fi As FileInfo
        fi = New FileInfo(fileName)
        If ((fi.Attributes And FileAttributes.ReadOnly) <> 0) Then
            Trace.WriteLineIf(ProgramStartup.AppTraceSwitch.TraceInfo, "Removed Read Only File Attribute")
            fi.Attributes = fi.Attributes And Not FileAttributes.ReadOnly
        End If
    End Function

    Private Function Killprocess(ByVal fileName As String) As Boolean
        'Finds running process and kills it'
        Dim p As System.Diagnostics.Process
        For Each p In Process.GetProcesses()
            ' System and Idle are skipped. Paths are compared case-insensitively and ignoring
            ' surrounding spaces.
            Try
                If (p.ProcessName <> "System") And (p.ProcessName <> "Idle") Then
                    If (LCase(Trim(p.MainModule.FileName)) = LCase(Trim(fileName))) Then
                        Trace.WriteLineIf(ProgramStartup.AppTraceSwitch.TraceInfo, "Killed Process: " & p.MainModule.FileName)
                        p.Kill()
                    End If
                End If
            Catch accessEx As Exception
                'skip processes that cannot be inspected or have exited
            End Try
        Next
        ' Kill does not wait for the process to end, so this pause gives it time to release the
        ' file before the delete.
        System.Threading.Thread.Sleep(500)
    End Function

    Private Declare Function MoveFileEx Lib "kernel32" Alias "MoveFileExA" (ByVal lpExistingFileName As String, ByVal lpNewFileName As String, ByVal dwFlags As Integer) As Integer

End Class
