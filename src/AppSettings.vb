Friend Module AppSettings

    Public ReadOnly AppSetting01 As String
    Public ReadOnly AppSetting02 As String
    Public ReadOnly AppSetting03 As String
    Public ReadOnly AppSetting04 As String
    Public ReadOnly AppSetting05 As String
    Public ReadOnly AppSetting06 As String
    Public ReadOnly AppSetting07 As String
    Public ReadOnly AppSetting08 As String
    Public ReadOnly AppSetting09 As String
    Public ReadOnly AppSetting10 As String
    Public ReadOnly AppSetting11 As String
    Public ReadOnly AppSetting12 As String
    Public ReadOnly AppSetting13 As String
    Public ReadOnly AppSetting14 As String
    Public ReadOnly AppSetting15 As String
    Public ReadOnly AppSetting16 As String
    Public ReadOnly AppSetting17 As String
    Public ReadOnly AppSetting18 As String
    Public ReadOnly AppSetting19 As String
    ''' <summary>
    ''' Unlike its neighbours this is writable, because Main fills it from the registry. Paths are
    ''' built as InstallDir &amp; "\" &amp; name, so it must not end in a backslash.
    ''' </summary>
    Public InstallDir As String

    ''' <summary>
    ''' This is relative to InstallDir, and it is deleted with its contents at every start.
    ''' </summary>
    Public ReadOnly LiveUpdateFolder As String
    ''' <summary>
    ''' Whether this file exists under InstallDir decides which registration call runs at start.
    ''' </summary>
    Public ReadOnly LiveUpdateMarkerFile As String
    Public ReadOnly AppSetting20 As String
    Public ReadOnly AppSetting21 As String
    Public ReadOnly AppSetting22 As String
    Public ReadOnly AppSetting23 As String
    Public ReadOnly AppSetting24 As String
    Public ReadOnly AppSetting25 As String
    Public ReadOnly AppSetting26 As String
    Public ReadOnly AppSetting27 As String
    Public ReadOnly AppSetting28 As String
    Public ReadOnly AppSetting29 As String
    Public ReadOnly AppSetting30 As String
    Public ReadOnly AppSetting31 As String
    Public ReadOnly AppSetting32 As String
    Public ReadOnly AppSetting33 As String

    Public ReadOnly AppSetting34 As Object
    Public ReadOnly AppSetting35 As Object
    Public ReadOnly AppSetting36 As Object

    Public ReadOnly AppSetting37 As String
    Public ReadOnly AppSetting38 As String
    Public ReadOnly AppSetting39 As String
    Public ReadOnly AppSetting40 As String
    Public ReadOnly AppSetting41 As String

    Public ReadOnly AppSetting42 As String
    Public ReadOnly AppSetting43 As String
    Public ReadOnly AppSetting44 As Decimal
    ''' <summary>
    ''' Both are writable and are set by Main from the database loader before the main window is
    ''' shown.
    ''' </summary>
    Public DefinitionRevision As Integer
    Public LastUpdateStamp As String

    ''' <summary>
    ''' This forms part of the registry path and of the window title.
    ''' </summary>
    Public ReadOnly ProductName As String
    Public ReadOnly ProductVersion As String

    Public ReadOnly VendorRegistryKey As String
    Public ReadOnly AppSetting45 As String

End Module
