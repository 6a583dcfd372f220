Imports System.Runtime.Serialization.Formatters.Binary
Imports System.IO
Imports System.Security
Imports System.Security.Cryptography
Imports ICSharpCode.SharpZipLib.Zip
Imports System.Runtime.InteropServices


Module SystemTools


    ''' <summary>
    ''' The field order mirrors a TOKEN_PRIVILEGES block holding one LUID-and-attributes entry; that
    ''' is why ShutdownWindows sets PrivilegeCount to 1. Reordering the fields would break the ByRef
    ''' marshaling.
    ''' </summary>
    Private Structure TokenPrivileges
        Dim PrivilegeCount As Integer
        Dim Identifier As Luid
        Dim Attributes As Integer
    End Structure

    ''' <summary>
    ''' Receives the 64-bit privilege identifier as two 32-bit halves, filled in by
    ''' LookupPrivilegeValue.
    ''' </summary>
    Private Structure Luid
        Dim LowPart As Integer
        Dim HighPart As Integer
    End Structure

    Private Declare Function GetVersion Lib "kernel32" () As Integer

    Private Declare Function GetCurrentProcess Lib "kernel32" () As IntPtr

    Private Declare Function OpenProcessToken Lib "advapi32" (ByVal ProcessHandle As IntPtr, ByVal DesiredAccess As Integer, ByRef TokenHandle As IntPtr) As Integer

    Private Declare Function LookupPrivilegeValue Lib "advapi32" Alias "LookupPrivilegeValueA" (ByVal lpSystemName As String, ByVal lpName As String, ByRef lpLuid As Luid) As Integer

    Private Declare Function AdjustTokenPrivileges Lib "advapi32" (ByVal TokenHandle As IntPtr, ByVal DisableAllPrivileges As Integer, ByRef NewState As TokenPrivileges, ByVal BufferLength As Integer, ByVal PreviousState As IntPtr, ByVal ReturnLength As IntPtr) As Integer

    Private Declare Function ExitWindowsEx Lib "user32" (ByVal dwOptions As Integer, ByVal dwReserved As Integer) As Integer

    Private Const TOKEN_ADJUST_PRIVILEGES As Integer = &H20

    Private Const TOKEN_QUERY As Integer = &H8

    Private Const SE_PRIVILEGE_ENABLED As Integer = &H2

    Private Const EWX_SHUTDOWN As Integer = 1

    Private Const EWX_REBOOT As Integer = 2

    Private Const EWX_FORCE As Integer = 4

    ''' <summary>
    ''' Each byte comes from Rnd.Next(33, 254), whose upper bound is exclusive, so values run from
    ''' 33 to 253 and are never 0 to 32, 254 or 255. A count of 0 gives an empty array. A new
    ''' time-seeded Random is created on every call, so calls made very close together can return
    ''' identical arrays.
    ''' </summary>
    Public Function RandomBytes(ByVal NumberOfBytes As Integer) As Byte()

        Dim Rnd As New Random
        Dim Count As Integer
        Dim B As Byte()
        Dim rNumber As Integer
        ReDim B(NumberOfBytes - 1)
        For Count = 0 To NumberOfBytes - 1
            rNumber = Rnd.Next(33, 254)
            B(Count) = Convert.ToByte(rNumber)
        Next
        Return B

    End Function

    ''' <summary>
    ''' Only the first token found, in the order listed, is replaced, though Replace swaps every
    ''' occurrence of that one token. A path containing two different tokens keeps the second one
    ''' literally. Matching is case-sensitive.
    ''' </summary>
    Public Function ExpandPathVariables(ByVal Path As String) As String

        If Path.IndexOf("%appdata%") <> -1 Then
            Return Path.Replace("%appdata%", AppSettings.AppDataDir)
        ElseIf Path.IndexOf("%autostart%") <> -1 Then
            Return Path.Replace("%autostart%", AppSettings.StartupDir)
        ElseIf Path.IndexOf("%commonprogramfiles%") <> -1 Then
            Return Path.Replace("%commonprogramfiles%", AppSettings.CommonProgramFilesDir)
        ElseIf Path.IndexOf("%desktop%") <> -1 Then
            Return Path.Replace("%desktop%", AppSettings.DesktopDir)
        ElseIf Path.IndexOf("%favorites%") <> -1 Then
            Return Path.Replace("%favorites%", AppSettings.FavoritesDir)
        ElseIf Path.IndexOf("%profile%") <> -1 Then
            Return Path.Replace("%profile%", AppSettings.UserProfileDir)
        ElseIf Path.IndexOf("%programfiles%") <> -1 Then
            Return Path.Replace("%programfiles%", AppSettings.ProgramFilesDir)
        ElseIf Path.IndexOf("%programfilesdir%") <> -1 Then
            Return Path.Replace("%programfilesdir%", AppSettings.ProgramFilesDir)
        ElseIf Path.IndexOf("%startmenu%") <> -1 Then
            Return Path.Replace("%startmenu%", AppSettings.StartupDir)
        ElseIf Path.IndexOf("%startup%") <> -1 Then
            Return Path.Replace("%startup%", AppSettings.StartupDir)
        ElseIf Path.IndexOf("%startupprograms%") <> -1 Then
            Return Path.Replace("%startupprograms%", AppSettings.StartupDir)
        ElseIf Path.IndexOf("%temp%") <> -1 Then
            Return Path.Replace("%temp%", AppSettings.TempDir)
        ElseIf Path.IndexOf("%temporary internet files%") <> -1 Then
            Return Path.Replace("%temporary internet files%", AppSettings.TemporaryInternetFilesDir)
        ElseIf Path.IndexOf("%userprofile%") <> -1 Then
            Return Path.Replace("%userprofile%", AppSettings.UserProfileDir)
        ElseIf Path.IndexOf("%windir%") <> -1 Then
            Return Path.Replace("%windir%", AppSettings.WindowsDir)
        ElseIf Path.IndexOf("%windows%") <> -1 Then
            Return Path.Replace("%windows%", AppSettings.WindowsDir)
        ElseIf Path.IndexOf("<common program files directory>") <> -1 Then
            Return Path.Replace("<common program files directory>", AppSettings.CommonProgramFilesDir)
        ElseIf Path.IndexOf("<program files directory>") <> -1 Then
            Return Path.Replace("<program files directory>", AppSettings.ProgramFilesDir)
        ElseIf Path.IndexOf("<windows directory>") <> -1 Then
            Return Path.Replace("<windows directory>", AppSettings.WindowsDir)
        ElseIf Path.IndexOf("<windows system directory>") <> -1 Then
            Return Path.Replace("<windows system directory>", AppSettings.SystemDir)
        ElseIf Path.IndexOf("%system%") <> -1 Then
            Return Path.Replace("%system%", AppSettings.SystemDir)
        ElseIf Path.IndexOf(":") = -1 Then
            Return Environment.GetEnvironmentVariable("SystemDrive") & "\" & Path
        Else
            Return Path
        End If

    End Function

    ''' <summary>
    ''' FileMode.Open requires the file to exist already. Deserialize reads back one object graph,
    ''' as written by SaveObject. The Finally block closes the stream even when deserialization
    ''' throws, and the exception still reaches the caller.
    ''' </summary>
    Public Function LoadObject(ByVal fileName As String) As Object

        Dim s As New FileStream(fileName, FileMode.Open)
        Dim bf As New BinaryFormatter()
        Dim g As Object
        Try
            g = bf.Deserialize(s)
        Finally
            s.Close()
        End Try
        Return g

    End Function

    Public Sub SaveObject(ByVal g As Object, ByVal fileName As String)

        ' FileMode.Create overwrites any existing file, so an exception thrown by Serialize can
        ' leave a truncated file behind.
        Dim S As New FileStream(fileName, FileMode.Create)
        Dim bf As New BinaryFormatter
        Try
            bf.Serialize(S, g)
        Finally
            S.Close()
        End Try

    End Sub

    Public Sub ExtractZip(ByVal FileToUnzip As String, ByVal PathToUnzipTo As String)

        ' Appending "_" and then taking the directory yields the folder that entry paths are built
        ' from. "C:\out\" becomes "C:\out\_" and then "C:\out". Without a trailing separator,
        ' "C:\out" becomes "C:\out_" and then "C:\", while entries are written as "C:\outname".
        Dim extractFolder As String = Path.GetDirectoryName(Path.GetFullPath(PathToUnzipTo & "_"))

        Dim Unzipper As New ZipInputStream(File.OpenRead(FileToUnzip))

        Dim ZipEntry As ZipEntry = Unzipper.GetNextEntry()

        While Not ZipEntry Is Nothing

            ' VB array bounds are inclusive, so this buffer holds 1025 bytes; each Read asks for
            ' at most 1024.
            Dim buffer(1024) As Byte

            Dim Amount As Long

            Dim entryName As String = ZipEntry.Name.ToString()

            Dim bytesRead As Integer

            Dim outputPath As String = Path.GetFullPath(PathToUnzipTo & entryName)

            ' Entries whose full path resolves outside extractFolder, such as "..\x", are skipped
            ' without any message.
            If IsWithinFolder(extractFolder, outputPath) Then

                Dim OutPut As FileStream = File.Create(outputPath)

                Dim entryWriter As New BinaryWriter(OutPut)

                buffer = New Byte(1024) {}

                ' Amount limits copying to the entry's declared size. The loop also stops as soon
                ' as Read returns 0 at the end of the entry.
                Amount = ZipEntry.Size

                Try

                    Do While Amount > 0

                        bytesRead = Unzipper.Read(buffer, 0, 1024)

                        If bytesRead <= 0 Then Exit Do

                        entryWriter.Write(buffer, 0, bytesRead)

                        buffer = New Byte(1024) {}

                        Amount = Amount - bytesRead

                    Loop

                Finally

                    ' Closing the BinaryWriter also closes the underlying FileStream, so the
                    ' output file is released even if a read fails.
                    entryWriter.Close()

                End Try

            End If

            ZipEntry = Unzipper.GetNextEntry()

        End While

        Unzipper.Close()

    End Sub

    ''' <summary>
    ''' The prefix check ignores case and adds a trailing separator, so "C:\out" does not match
    ''' "C:\output\x". A target equal to the folder itself is rejected by the length check.
    ''' </summary>
    Private Function IsWithinFolder(ByVal folder As String, ByVal target As String) As Boolean

        Dim prefix As String = folder
        If Not prefix.EndsWith(Path.DirectorySeparatorChar.ToString()) Then
            prefix = prefix & Path.DirectorySeparatorChar
        End If
        If target.Length <= prefix.Length Then Return False
        Return String.Compare(target, 0, prefix, 0, prefix.Length, True) = 0

    End Function

    ''' <summary>
    ''' Uses late-bound WMI calls on the SystemRestore class. It keeps only points whose description
    ''' contains the product tag and whose type is 12, the same tag and type CreateRestorePoint
    ''' writes. Each row shows the sequence number, the description and a month/day/year date.
    ''' </summary>
    Public Sub PopulateRestorePoints(ByRef restoreListView As ListView)

        Dim wmi As Object = GetObject("winmgmts:root/default")

        Dim restoreObjects As Object = wmi.InstancesOf("SystemRestore")

        For Each restoreObject As Object In restoreObjects

            If Not restoreObject.Description.ToString.IndexOf("SpySifter") = -1 And restoreObject.RestorePointType = 12 Then

                Dim li As New ListViewItem(restoreObject.SequenceNumber.ToString)

                restoreListView.Items.Add(li)

                li.SubItems.Add(restoreObject.Description)

                Dim creationDay, creationMonth, creationYear As String

                ' CreationTime begins with four year digits, then two month digits and two day
                ' digits. These are reordered for display as month/day/year.
                creationYear = Mid(restoreObject.CreationTime, 1, 4)

                creationMonth = Mid(restoreObject.CreationTime, 5, 2)

                creationDay = Mid(restoreObject.CreationTime, 7, 2)

                li.SubItems.Add(creationMonth & "/" & creationDay & "/" & creationYear)

            End If

        Next

    End Sub

    Public Sub CreateRestorePoint(ByVal numberOfObjectsFound As Integer)

        Dim SystemRestore As Object = GetObject("winmgmts:{impersonationLevel=impersonate}!root/default:SystemRestore")

        ' The type argument 12 must stay in step with the filter in PopulateRestorePoints, or new
        ' points will not appear in the list.
        SystemRestore.CreateRestorePoint("SpySifter - Detected " & numberOfObjectsFound & " Spyware Object(s)", 12, 100)

    End Sub


    Public Sub RestoreSystem(ByVal restorePointID As Integer)

        Dim RestorePoint As Object = GetObject("winmgmts:{impersonationLevel=impersonate}!root/default:SystemRestore")

        ' The restore is requested first; the forced immediate restart afterwards is what
        ' completes it.
        RestorePoint.Restore(restorePointID)

        MsgBox("Computer will now REBOOT to complete System Restore.")

        Shell("shutdown -r -f -t 0", AppWinStyle.Hide)

    End Sub

    ''' <summary>
    ''' Flags always include EWX_SHUTDOWN (1). shutDownComputer adds EWX_FORCE, giving 5.
    ''' restartWindows adds EWX_REBOOT, giving 3. Both together give 7. Return codes from the API
    ''' calls are not checked.
    ''' </summary>
    Public Sub ShutdownWindows(ByVal shutDownComputer As Boolean, ByVal restartWindows As Boolean)

        Dim Flags As Integer
        Dim hdlTokenHandle As IntPtr
        Dim NewState As TokenPrivileges

        ' Determine the version of Windows currently running
        If GetVersion() >= 0 Then
            OpenProcessToken(GetCurrentProcess(), (TOKEN_ADJUST_PRIVILEGES Or TOKEN_QUERY), hdlTokenHandle)
            LookupPrivilegeValue("", "SeShutdownPrivilege", NewState.Identifier)
            NewState.PrivilegeCount = 1
            NewState.Attributes = SE_PRIVILEGE_ENABLED
            ' BufferLength is 0 and the previous-state pointers are null because the old privilege
            ' state is not kept.
            AdjustTokenPrivileges(hdlTokenHandle, 0, NewState, 0, IntPtr.Zero, IntPtr.Zero)
        End If

        Flags = EWX_SHUTDOWN
        If shutDownComputer Then Flags = Flags Or EWX_FORCE
        If restartWindows Then Flags = Flags Or EWX_REBOOT
        ExitWindowsEx(Flags, &HFFFF)

    End Sub


End Module
