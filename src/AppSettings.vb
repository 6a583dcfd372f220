Friend Module AppSettings

    Public ReadOnly AppSetting01 As String = "File"
    Public ReadOnly AppSetting02 As String = "Folder"
    Public ReadOnly AppSetting03 As String = "Hosts Entry"
    Public ReadOnly AppSetting04 As String = "Registry Key"
    Public ReadOnly AppSetting05 As String = "Registry Value"
    Public ReadOnly AppSetting06 As String = "Process"
    Public ReadOnly AppSetting07 As String = WindowsFolder("APPDATA", "AppData\Roaming")
    Public ReadOnly AppSetting08 As String = WindowsFolder("APPDATA", "AppData\Roaming") & "\Microsoft\Windows\Start Menu\Programs\Startup"
    Public ReadOnly AppSetting09 As String = WindowsFolder("CommonProgramFiles", "Program Files\Common Files")
    Public ReadOnly AppSetting10 As String = WindowsFolder("USERPROFILE", "") & "\Desktop"
    Public ReadOnly AppSetting11 As String = WindowsFolder("USERPROFILE", "") & "\Favorites"
    Public ReadOnly AppSetting12 As String = WindowsFolder("USERPROFILE", "")
    Public ReadOnly AppSetting13 As String = WindowsFolder("ProgramFiles", "Program Files")
    Public ReadOnly AppSetting14 As String = If(Environment.GetEnvironmentVariable("TEMP"), IO.Path.GetTempPath().TrimEnd(IO.Path.DirectorySeparatorChar))
    Public ReadOnly AppSetting15 As String = WindowsFolder("USERPROFILE", "") & "\Local Settings\Temporary Internet Files"
    Public ReadOnly AppSetting16 As String = WindowsFolder("windir", "Windows")
    Public ReadOnly AppSetting17 As String = WindowsFolder("windir", "Windows") & "\system32"
    Public ReadOnly AppSetting18 As String = WindowsFolder("windir", "Windows") & "\system32\drivers\etc\hosts"
    Public ReadOnly AppSetting19 As String = WindowsFolder("windir", "Windows") & "\system32\drivers\etc\lmhosts"
    ''' <summary>
    ''' Unlike its neighbours this is writable, because Main fills it from the registry. Paths are
    ''' built as InstallDir &amp; "\" &amp; name, so it must not end in a backslash.
    ''' </summary>
    Public InstallDir As String

    ''' <summary>
    ''' This is relative to InstallDir, and it is deleted with its contents at every start.
    ''' </summary>
    Public ReadOnly LiveUpdateFolder As String = "LiveUpdate"
    ''' <summary>
    ''' Whether this file exists under InstallDir decides which registration call runs at start.
    ''' </summary>
    Public ReadOnly LiveUpdateMarkerFile As String = "liveupdate.marker"
    Public ReadOnly AppSetting20 As String = "definitions.dat"
    Public ReadOnly AppSetting21 As String = "definitions.tmp"
    Public ReadOnly AppSetting22 As String = "ignore.tmp"
    Public ReadOnly AppSetting23 As String = "ignore.dat"
    Public ReadOnly AppSetting24 As String
    Public ReadOnly AppSetting25 As String = "SpySifterSetup.exe"
    Public ReadOnly AppSetting26 As String = "http://www.vendor.example/"
    Public ReadOnly AppSetting27 As String = "http://www.vendor.example/support.asp"
    Public ReadOnly AppSetting28 As String = "http://www.vendor.example/purchase.asp"
    Public ReadOnly AppSetting29 As String = "http://www.vendor.example/download.asp"
    Public ReadOnly AppSetting30 As String = "http://www.vendor.example/register.asp"
    Public ReadOnly AppSetting31 As String
    Public ReadOnly AppSetting32 As String = "http://www.vendor.example/updates/application/"
    Public ReadOnly AppSetting33 As String = "http://www.vendor.example/updates/definitions/"

    Public ReadOnly AppSetting34 As Object = "http://www.vendor.example/liveupdate.asp"
    Public ReadOnly AppSetting35 As Object
    Public ReadOnly AppSetting36 As Object = "task"

    Public ReadOnly AppSetting37 As String = "build"
    Public ReadOnly AppSetting38 As String = "delete"
    Public ReadOnly AppSetting39 As String = "definitions"
    Public ReadOnly AppSetting40 As String = "application"
    Public ReadOnly AppSetting41 As String = "revision"

    Public ReadOnly AppSetting42 As String = "file"
    Public ReadOnly AppSetting43 As String
    Public ReadOnly AppSetting44 As Decimal = 1.0D
    ''' <summary>
    ''' Both are writable and are set by Main from the database loader before the main window is
    ''' shown.
    ''' </summary>
    Public DefinitionRevision As Integer
    Public LastUpdateStamp As String

    ''' <summary>
    ''' This forms part of the registry path and of the window title.
    ''' </summary>
    Public ReadOnly ProductName As String = "SpySifter"
    Public ReadOnly ProductVersion As String = "1.0"

    Public ReadOnly VendorRegistryKey As String = "Rennetor Security Software"
    Public ReadOnly AppSetting45 As String

    ''' <summary>
    ''' A Windows folder from its environment variable; where that is unset, as off Windows, the
    ''' folder of that name under the user's home.
    ''' </summary>
    Private Function WindowsFolder(ByVal variable As String, ByVal folderUnderHome As String) As String
        Return If(Environment.GetEnvironmentVariable(variable), _
                  IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), folderUnderHome))
    End Function

End Module
