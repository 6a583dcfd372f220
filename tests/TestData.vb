Imports System.Collections.Generic
Imports System.IO
Imports ICSharpCode.SharpZipLib.GZip

''' <summary>
''' What the tests share: an install folder that they make, definitions written in the program's
''' format, and the main window's parts that the scan threads reach, joined as Main joins them.
''' </summary>
Friend Module TestData

    Private Const VersionTag As String = "<version id=""5"" date=""December 01, 2026"">"

    Public Const ProductKey As String = "Software\Rennetor Security Software\SpySifter"

    ''' <summary>
    ''' Makes an empty install folder under the temp folder, points the program at it, and writes its
    ''' definitions: 31 raw bytes, then gzip of revision 5 with the given SpyObject lines.
    ''' </summary>
    Public Sub Install(ByVal ParamArray spyLines() As String)
        Dim dir As String = Path.Combine(Path.GetTempPath(), "unit testing")
        If Directory.Exists(dir) Then Directory.Delete(dir, True)
        Directory.CreateDirectory(dir)
        AppSettings.InstallDir = dir
        Using output As FileStream = IO.File.Create(dir & "\" & AppSettings.DefinitionsFile)
            output.Write(New Byte(30) {}, 0, 31)
            Using writer As New StreamWriter(New GZipOutputStream(output))
                writer.WriteLine(VersionTag)
                For Each line As String In spyLines
                    writer.WriteLine(line)
                Next
                writer.WriteLine("</version>")
            End Using
        End Using
    End Sub

    ''' <summary>Deletes the product's key: the settings, statistics and registration of a new user.</summary>
    Public Sub ForgetSettings()
        Microsoft.Win32.Registry.LocalMachine.DeleteSubKeyTree(ProductKey, False)
    End Sub

    Public Function SpyLine(ByVal id As Integer, ByVal type As String, ByVal value As String) As String
        Return "<SpyObject><id>" & id & "</id><obj><![CDATA[" & value & "]]></obj><item>Spy" & id & _
               "</item><type>" & type & "</type><spy>Adware</spy><threat>High</threat><description>d</description>" & _
               "<catdesc>c</catdesc><threatdesc>t</threatdesc></SpyObject>"
    End Function

    Public Function Spy(ByVal id As Integer, ByVal type As String, ByVal value As String) As SpyObject
        Dim so As New SpyObject
        so.id = CStr(id)
        so.item = "Spy" & id
        so.type = type
        so.value = value
        so.spy = "Adware"
        so.threat = "High"
        Return so
    End Function

    ''' <summary>
    ''' Creates what Main creates and shows the main window, whose Load builds the panels; the
    ''' install folder and its definitions come first.
    ''' </summary>
    Public Sub StartProgram()
        ProgramStartup.AppTraceSwitch = New TraceSwitch("SpySifter", "tests")
        ProgramStartup.DetectionsLock = New Object
        ProgramStartup.Detections = New Detected
        ProgramStartup.MainForm = New FormMain
        ProgramStartup.LiveUpdateForm = New FormLiveUpdate
        ProgramStartup.UiInvoker = AddressOf ProgramStartup.MainForm.viewScanResults
        ProgramStartup.MainForm.Show()
        ProgramStartup.MainForm.ignoreList = New Ignore
    End Sub

    Public Sub StopProgram()
        ScanQueues.StopRequested = True
        ProgramStartup.LiveUpdateForm.Dispose()
        ProgramStartup.MainForm.Dispose()
    End Sub

    ''' <summary>Runs the window's events until the condition holds; False after 20 seconds.</summary>
    Public Function PumpUntil(ByVal condition As Func(Of Boolean)) As Boolean
        Dim deadline As Date = Now.AddSeconds(20)
        While Not condition()
            If Now > deadline Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        Return True
    End Function

    ''' <summary>Clicks a label, link or check box as a user does, through its Click event.</summary>
    Public Sub Click(ByVal target As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, New Object() {EventArgs.Empty})
    End Sub

    ''' <summary>The texts of the message boxes that AnswerMessages answered, in order.</summary>
    Public Messages As New List(Of String)
    Private answers As New Queue(Of String)
    Private answerer As Threading.Thread

    ''' <summary>
    ''' Answers the program's message boxes as a user would: the given buttons in order, then OK. A
    ''' thread of its own watches for them, as the boxes hold the test's thread.
    ''' </summary>
    Public Sub AnswerMessages(ByVal ParamArray buttons() As String)
        Messages.Clear()
        answers = New Queue(Of String)(buttons)
        If answerer Is Nothing Then
            answerer = New Threading.Thread(AddressOf WatchForMessages)
            answerer.IsBackground = True
            answerer.Start()
        End If
    End Sub

    Private Sub WatchForMessages()
        While True
            Threading.Thread.Sleep(100)
            Try
                For Each box As Form In New ArrayList(Application.OpenForms)
                    If box.GetType().Name = "MessageBoxForm" AndAlso box.Visible Then
                        box.Invoke(New Action(Of Form)(AddressOf Answer), box)
                        Exit For
                    End If
                Next
            Catch ex As Exception
                ' A box that closed while it was looked at is answered already.
            End Try
        End While
    End Sub

    Private Sub Answer(ByVal box As Form)
        If Not box.Visible Then Return
        Messages.Add(CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box)))
        Dim answer As String = If(answers.Count > 0, answers.Dequeue(), "OK")
        For Each button As Control In box.Controls
            If TypeOf button Is Button AndAlso button.Text.Replace("&", "") = answer Then CType(button, Button).PerformClick()
        Next
    End Sub

    Public Function MakeFile(ByVal file As String) As String
        Directory.CreateDirectory(Path.GetDirectoryName(file))
        IO.File.WriteAllText(file, "spy")
        Return file
    End Function

End Module
