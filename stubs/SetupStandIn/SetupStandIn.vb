' Stand-in for the vendor's application installer (SpySifterSetup.exe), which cannot be had. The
' update server stand-in serves this program as the application package; live update downloads it,
' starts it and ends. It installs nothing: it records that it ran, with its arguments, in
' SpySifterSetup.log in the folder that it was started in (the install folder).
Module Setup

    Sub Main(ByVal args() As String)
        File.AppendAllText(Path.Combine(Environment.CurrentDirectory, "SpySifterSetup.log"), _
            DateTime.Now.ToString("s") & " installer stand-in ran from " & Environment.GetCommandLineArgs()(0) & _
            " " & String.Join(" ", args) & Environment.NewLine)
    End Sub

End Module
