Imports Microsoft.Win32

''' <summary>
''' The program's settings, statistics and registration, kept as values of the product's key
''' (HKEY_LOCAL_MACHINE\Software\vendor\product) so that they last from run to run. Several callers
''' read one value under another name; those names read the one that sets it.
''' </summary>
Friend Module Registration

    Private Const NotRegistered As String = "Not Registered"
    Private Const RunKey As String = "Software\Microsoft\Windows\CurrentVersion\Run"

    ''' <summary>
    ''' Opens the product's key under HKEY_LOCAL_MACHINE, creating it and any missing parent keys on
    ''' first use; the caller owns the returned key and must close or dispose it.
    ''' </summary>
    Private Function ProductKey() As RegistryKey
        Return Registry.LocalMachine.CreateSubKey("Software\" & AppSettings.VendorRegistryKey & "\" & AppSettings.ProductName)
    End Function

    ''' <summary>
    ''' Each read and write opens the key afresh and disposes it at once, so no handle stays open
    ''' between calls; GetValue returns defaultValue when the value is absent.
    ''' </summary>
    Private Function ReadValue(ByVal name As String, ByVal defaultValue As Object) As Object
        Using key As RegistryKey = ProductKey()
            Return key.GetValue(name, defaultValue)
        End Using
    End Function

    Private Sub WriteValue(ByVal name As String, ByVal value As Object)
        Using key As RegistryKey = ProductKey()
            key.SetValue(name, value)
        End Using
    End Sub

    ''' <summary>
    ''' Counts are written as Integer, which the registry stores as a DWORD; CInt turns that back
    ''' into a number, and a count never written reads as 0.
    ''' </summary>
    Private Function ReadCount(ByVal name As String) As Integer
        Return CInt(ReadValue(name, 0))
    End Function

    ''' <summary>
    ''' Flags are stored as the text True or False (see setLoadUpdate), which CBool converts back;
    ''' an absent flag reads as False.
    ''' </summary>
    Private Function ReadFlag(ByVal name As String) As Boolean
        Return CBool(ReadValue(name, False))
    End Function

    ' ---- Start ----

    ''' <summary>A plain start: makes sure the product's key exists.</summary>
    Public Sub adh()
        ' CreateSubKey makes the key as a side effect; Close only releases the handle it returns.
        ProductKey().Close()
    End Sub

    ''' <summary>The first start after an install or update: as adh, then the marker goes.</summary>
    Public Sub adg()
        adh()
        ' File.Delete raises no error when the marker file is already gone, so running this again
        ' does not fail on that step.
        IO.File.Delete(AppSettings.InstallDir & "\" & AppSettings.LiveUpdateMarkerFile)
    End Sub

    ' ---- Settings ----

    Public Function StartupEnabled() As Boolean
        ' The Run key is per-user, unlike the product's key; OpenSubKey returns Nothing when it
        ' does not exist, and that reads as disabled.
        Using key As RegistryKey = Registry.CurrentUser.OpenSubKey(RunKey)
            Return key IsNot Nothing AndAlso key.GetValue(AppSettings.ProductName) IsNot Nothing
        End Using
    End Function

    Public Sub StartupEnabled(ByVal enabled As Boolean)
        ' CreateSubKey rather than OpenSubKey, so enabling works even where the Run key is
        ' missing; the value holds the executable's full path.
        Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(RunKey)
            If enabled Then
                key.SetValue(AppSettings.ProductName, Application.ExecutablePath)
            Else
                ' With False, DeleteValue does not throw when the value is already absent, so
                ' disabling twice does not fail.
                key.DeleteValue(AppSettings.ProductName, False)
            End If
        End Using
    End Sub

    Public Function getLoadUpdate() As Boolean
        Return ReadFlag("LoadUpdate")
    End Function

    Public Sub setLoadUpdate(ByVal enabled As Boolean)
        WriteValue("LoadUpdate", enabled.ToString())
    End Sub

    Public Function getLoadScan() As Boolean
        Return ReadFlag("LoadScan")
    End Function

    Public Sub setLoadScan(ByVal enabled As Boolean)
        WriteValue("LoadScan", enabled.ToString())
    End Sub

    Public Function GetOSType() As String
        Return CStr(ReadValue("OSType", ""))
    End Function

    Public Sub SetOSType(ByVal osName As String)
        ' RegistryKey.SetValue rejects Nothing, so a Nothing name is stored as an empty string.
        WriteValue("OSType", If(osName, ""))
    End Sub

    ' ---- Registration ----

    Public Sub SetRegistrationCode(ByVal code As String)
        WriteValue("RegistrationCode", code)
    End Sub

    Public Sub SetEmailAddress(ByVal name As String)
        WriteValue("RegistrationName", name)
    End Sub

    Public Function getRegistrationCode() As String
        ' Until a code is stored this returns the NotRegistered text, which the About form then
        ' shows for both the code and the name.
        Return CStr(ReadValue("RegistrationCode", NotRegistered))
    End Function

    Public Function getEmailAddress() As String
        Return CStr(ReadValue("RegistrationName", NotRegistered))
    End Function

    Public Function GetRegistrationKey() As String
        Return getRegistrationCode()
    End Function

    Public Function GetRegistrationToken() As String
        Return getEmailAddress()
    End Function

    ' ---- Statistics ----

    ''' <summary>Sets the last run's detected count.</summary>
    Public Sub setDetected(ByVal count As Integer)
        WriteValue("LastDetected", count)
    End Sub

    ''' <summary>Adds to the detected-to-date total.</summary>
    Public Sub setDetectedTotal(ByVal count As Integer)
        ' Read-modify-write on the stored total: with 4 stored, setDetectedTotal(1) stores 5; an
        ' absent total counts as 0.
        WriteValue("DetectedTotal", ReadCount("DetectedTotal") + count)
    End Sub

    ''' <summary>Sets the last run's removed count.</summary>
    Public Sub setRemoved(ByVal count As Integer)
        WriteValue("LastRemoved", count)
    End Sub

    ''' <summary>Adds to the removed-to-date total.</summary>
    Public Sub setRemovedTotal(ByVal count As Integer)
        ' Same pattern as the detected total: 3 removed in one run and 1 in the next gives 4.
        WriteValue("RemovedTotal", ReadCount("RemovedTotal") + count)
    End Sub

    Public Sub setLastScan(ByVal text As String)
        WriteValue("LastScan", text)
    End Sub

    Public Function GetLastRemovalDate() As String
        Return CStr(ReadValue("LastScan", ""))
    End Function

    Public Function GetResultDetected() As Integer
        Return ReadCount("LastDetected")
    End Function

    Public Function GetResultDeleted() As Integer
        Return ReadCount("LastRemoved")
    End Function

    Public Function GetItemsDetectedTotal() As Integer
        Return ReadCount("DetectedTotal")
    End Function

    Public Function GetItemsDeletedTotal() As Integer
        Return ReadCount("RemovedTotal")
    End Function

End Module
