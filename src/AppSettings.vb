''' <summary>
''' Holds the program's shared settings: labels for the kinds of item found, Windows folder paths,
''' file names, web addresses, task and parameter names, and product identity. Folder paths are
''' computed once, when the module initializes, through WindowsFolder. That function reads an
''' environment variable and otherwise falls back to a folder under the user's home. InstallDir,
''' DefinitionRevision and LastUpdateStamp are not ReadOnly because ProgramStartup.Main assigns them
''' at startup.
''' </summary>
Friend Module AppSettings

    Public ReadOnly FileType As String = "File"
    Public ReadOnly FolderType As String = "Folder"
    Public ReadOnly HostsEntryType As String = "Hosts Entry"
    Public ReadOnly RegistryKeyType As String = "Registry Key"
    Public ReadOnly RegistryValueType As String = "Registry Value"
    Public ReadOnly ProcessType As String = "Process"
    ''' <summary>
    ''' When APPDATA is unset, this becomes the home folder combined with AppData\Roaming.
    ''' </summary>
    Public ReadOnly AppDataDir As String = WindowsFolder("APPDATA", "AppData\Roaming")
    ''' <summary>
    ''' The Startup path is appended with backslashes, so on the fallback route it mixes the
    ''' platform separator from Path.Combine with these backslashes.
    ''' </summary>
    Public ReadOnly StartupDir As String = WindowsFolder("APPDATA", "AppData\Roaming") & "\Microsoft\Windows\Start Menu\Programs\Startup"
    Public ReadOnly CommonProgramFilesDir As String = WindowsFolder("CommonProgramFiles", "Program Files\Common Files")
    ''' <summary>
    ''' An empty folderUnderHome makes Path.Combine return the home path unchanged, so this is the
    ''' home folder followed by \Desktop.
    ''' </summary>
    Public ReadOnly DesktopDir As String = WindowsFolder("USERPROFILE", "") & "\Desktop"
    Public ReadOnly FavoritesDir As String = WindowsFolder("USERPROFILE", "") & "\Favorites"
    Public ReadOnly UserProfileDir As String = WindowsFolder("USERPROFILE", "")
    Public ReadOnly ProgramFilesDir As String = WindowsFolder("ProgramFiles", "Program Files")
    ''' <summary>
    ''' GetTempPath ends with a separator, which is trimmed so that appending "\name" gives a single
    ''' separator, as the TEMP variable does.
    ''' </summary>
    Public ReadOnly TempDir As String = If(Environment.GetEnvironmentVariable("TEMP"), IO.Path.GetTempPath().TrimEnd(IO.Path.DirectorySeparatorChar))
    Public ReadOnly TemporaryInternetFilesDir As String = WindowsFolder("USERPROFILE", "") & "\Local Settings\Temporary Internet Files"
    Public ReadOnly WindowsDir As String = WindowsFolder("windir", "Windows")
    ''' <summary>
    ''' SystemDir, HostsFile and LmHostsFile all build on the same windir lookup, so they share its
    ''' fallback.
    ''' </summary>
    Public ReadOnly SystemDir As String = WindowsFolder("windir", "Windows") & "\system32"
    Public ReadOnly HostsFile As String = WindowsFolder("windir", "Windows") & "\system32\drivers\etc\hosts"
    Public ReadOnly LmHostsFile As String = WindowsFolder("windir", "Windows") & "\system32\drivers\etc\lmhosts"
    ''' <summary>
    ''' Main fills this from the registry and then makes it the current directory.
    ''' </summary>
    Public InstallDir As String

    ''' <summary>
    ''' These names are relative and are joined to InstallDir; Main deletes the LiveUpdate folder
    ''' and tests for the marker file at startup.
    ''' </summary>
    Public ReadOnly LiveUpdateFolder As String = "LiveUpdate"
    Public ReadOnly LiveUpdateMarkerFile As String = "liveupdate.marker"
    Public ReadOnly DefinitionsFile As String = "definitions.dat"
    Public ReadOnly DefinitionsTempFile As String = "definitions.tmp"
    Public ReadOnly IgnoreTempFile As String = "ignore.tmp"
    Public ReadOnly IgnoreFile As String = "ignore.dat"
    Public ReadOnly AppSetting24 As String
    Public ReadOnly SetupFile As String = "SpySifterSetup.exe"
    Public ReadOnly VendorUrl As String = "http://www.vendor.example/"
    Public ReadOnly SupportUrl As String = "http://www.vendor.example/support.asp"
    Public ReadOnly PurchaseUrl As String = "http://www.vendor.example/purchase.asp"
    Public ReadOnly DownloadUrl As String = "http://www.vendor.example/download.asp"
    Public ReadOnly AppSetting30 As String = "http://www.vendor.example/register.asp"
    Public ReadOnly AppSetting31 As String
    Public ReadOnly ApplicationUpdateUrl As String = "http://www.vendor.example/updates/application/"
    Public ReadOnly DefinitionUpdateUrl As String = "http://www.vendor.example/updates/definitions/"

    ''' <summary>
    ''' These three are typed Object although two hold strings, so readers get Object and need a
    ''' conversion under Option Strict.
    ''' </summary>
    Public ReadOnly LiveUpdateUrl As Object = "http://www.vendor.example/liveupdate.asp"
    Public ReadOnly AppSetting35 As Object
    Public ReadOnly TaskParameter As Object = "task"

    Public ReadOnly BuildTask As String = "build"
    Public ReadOnly DeleteTask As String = "delete"
    Public ReadOnly DefinitionsTask As String = "definitions"
    Public ReadOnly ApplicationTask As String = "application"
    Public ReadOnly RevisionParameter As String = "revision"

    Public ReadOnly FileParameter As String = "file"
    Public ReadOnly AppSetting43 As String
    Public ReadOnly ApplicationVersion As Decimal = 1.0D
    ''' <summary>
    ''' Main sets these two from DatabaseLoader before the main form is created.
    ''' </summary>
    Public DefinitionRevision As Integer
    Public LastUpdateStamp As String

    Public ReadOnly ProductName As String = "SpySifter"
    Public ReadOnly ProductVersion As String = "1.0"

    Public ReadOnly VendorRegistryKey As String = "Rennetor Security Software"
    Public ReadOnly AppSetting45 As String

    ''' <summary>
    ''' A Windows folder from its environment variable; where that is unset, as off Windows, the
    ''' folder of that name under the user's home.
    ''' </summary>
    Private Function WindowsFolder(ByVal variable As String, ByVal folderUnderHome As String) As String
        ' The two-operand If returns the variable whenever it is not Nothing, so a variable that
        ' is set but empty is returned as an empty string and not replaced by the fallback.
        Return If(Environment.GetEnvironmentVariable(variable), _
                  IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), folderUnderHome))
    End Function

End Module
