' Stand-in for the vendor's web server (www.vendor.example), which cannot be had. A small HTTP
' server on 127.0.0.1 that SpySifter reaches through http_proxy, so the product's own addresses
' stay as they are. Every answer is computed from its data folder:
'   application.txt       the current application version
'   revisions\<n>.xml     the definitions that revision n added: its <version> tag, SpyObject
'                         lines, then </version>; the highest n is the current revision
' It answers:
'   liveupdate.asp?task=application / task=definitions   the application version / the revision
'   liveupdate.asp?task=build&revision=<n>   writes a package of the SpyObject lines newer than n
'                                            (31 raw bytes, then gzip) and answers its name
'   liveupdate.asp?task=delete&file=<name>   deletes that package again
'   updates/definitions/<name>               the package
'   updates/application/SpySifterSetup.exe   the installer's stand-in (stubs/SetupStandIn)
'   register.asp                             the licence check, which always refuses
' Usage: mono UpdateServer.exe <port> <data folder> <installer stand-in .exe>
Imports System.Collections.Generic
Imports System.IO.Compression
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Module Server

    Private dataFolder As String
    Private installer As String
    Private packages As String = Path.Combine(Path.GetTempPath(), "UpdateServer-" & Process.GetCurrentProcess().Id)
    Private packageCount As Integer

    Sub Main(ByVal args() As String)
        dataFolder = args(1)
        installer = args(2)
        Directory.CreateDirectory(packages)
        Dim listener As New TcpListener(IPAddress.Loopback, CInt(args(0)))
        listener.Start()
        Console.WriteLine("Update server stand-in on 127.0.0.1:" & args(0) & ", data in " & dataFolder)
        While True
            Dim client As TcpClient = listener.AcceptTcpClient()
            ThreadPool.QueueUserWorkItem(AddressOf Serve, client)
        End While
    End Sub

    Private Sub Serve(ByVal state As Object)
        Using client As TcpClient = CType(state, TcpClient), stream As NetworkStream = client.GetStream()
            Dim reader As New StreamReader(stream, Encoding.ASCII)
            Dim requestLine As String = reader.ReadLine()
            If requestLine Is Nothing Then Return
            Dim target As String = requestLine.Split(" "c)(1)
            While reader.ReadLine() <> ""
            End While
            ' Through a proxy the target is the whole address.
            If target.StartsWith("http://") Then target = New Uri(target).PathAndQuery
            Dim status As String = "200 OK"
            Dim body As Byte()
            Try
                body = Answer(target)
            Catch ex As Exception
                status = "404 Not Found"
                body = Encoding.ASCII.GetBytes(ex.Message)
            End Try
            Console.WriteLine(status & " " & target)
            Dim head As Byte() = Encoding.ASCII.GetBytes("HTTP/1.1 " & status & vbCrLf & "Content-Type: application/octet-stream" & vbCrLf & _
                "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
            stream.Write(head, 0, head.Length)
            stream.Write(body, 0, body.Length)
        End Using
    End Sub

    Private Function Answer(ByVal target As String) As Byte()
        Dim parts As String() = target.Split("?"c)
        Dim page As String = Uri.UnescapeDataString(parts(0)).ToLowerInvariant()
        Dim query As New Dictionary(Of String, String)
        If parts.Length > 1 Then
            For Each pair As String In parts(1).Split("&"c)
                Dim nameValue As String() = pair.Split("="c)
                query(nameValue(0)) = Uri.UnescapeDataString(If(nameValue.Length > 1, nameValue(1), ""))
            Next
        End If

        If page = "/liveupdate.asp" Then
            Select Case query("task")
                Case "application"
                    Return Text(File.ReadAllText(Path.Combine(dataFolder, "application.txt")).Trim())
                Case "definitions"
                    Return Text(CStr(Revisions().Keys.DefaultIfEmpty(0).Max()))
                Case "build"
                    Return Text(Build(CInt(query("revision"))))
                Case "delete"
                    File.Delete(Package(query("file")))
                    Return Text("True")
            End Select
        ElseIf page.StartsWith("/updates/definitions/") Then
            Return File.ReadAllBytes(Package(page.Substring("/updates/definitions/".Length)))
        ElseIf page = "/updates/application/spysiftersetup.exe" Then
            Return File.ReadAllBytes(installer)
        ElseIf page = "/register.asp" Then
            Return Text("False")
        End If
        Throw New FileNotFoundException("Nothing at " & target)
    End Function

    Private Function Text(ByVal value As String) As Byte()
        Return Encoding.ASCII.GetBytes(value)
    End Function

    ''' <summary>The package folder's file of that name; a name cannot leave the folder.</summary>
    Private Function Package(ByVal name As String) As String
        Return Path.Combine(packages, Path.GetFileName(name))
    End Function

    ''' <summary>The revision files of the data folder by number.</summary>
    Private Function Revisions() As SortedDictionary(Of Integer, String)
        Dim found As New SortedDictionary(Of Integer, String)
        For Each file As String In Directory.GetFiles(Path.Combine(dataFolder, "revisions"), "*.xml")
            found(CInt(Path.GetFileNameWithoutExtension(file))) = file
        Next
        Return found
    End Function

    ''' <summary>
    ''' The newest revision's version tag, the SpyObject lines of every revision after the client's,
    ''' then the closing tag: 31 raw bytes, then gzip, as the definitions file is.
    ''' </summary>
    Private Function Build(ByVal clientRevision As Integer) As String
        Dim all As SortedDictionary(Of Integer, String) = Revisions()
        Dim lines As New List(Of String)
        lines.Add(File.ReadLines(all(all.Keys.Max())).First())
        For Each revision As KeyValuePair(Of Integer, String) In all
            If revision.Key > clientRevision Then
                lines.AddRange(File.ReadAllLines(revision.Value).Where(Function(line) line.TrimStart().StartsWith("<SpyObject>")))
            End If
        Next
        lines.Add("</version>")

        Dim name As String = "definitions-" & clientRevision & "-" & all.Keys.Max() & "-" & Interlocked.Increment(packageCount) & ".dat"
        Using output As FileStream = File.Create(Package(name))
            output.Write(New Byte(30) {}, 0, 31)
            Using writer As New StreamWriter(New GZipStream(output, CompressionMode.Compress))
                For Each line As String In lines
                    writer.WriteLine(line)
                Next
            End Using
        End Using
        Return name
    End Function

End Module
