' Reads the gzip-compressed XML definitions database from the install directory, either to feed it
' to the scan queues or to read its version id and date. LoadDatabase first queues every running
' process. It then streams the XML, starting a new SpyObject at each SpyObject start tag and
' filling its fields from the child elements that follow. At the matching end tag it hands the
' object to ScanQueues.Add, which routes it by type to one of three reader queues. However the
' load ends (normally, on a stop request or on an error), it calls ScanQueues.SignalStop so each
' reader gets the -1 end flag. GetVersionId and GetVersionDate each reopen the file with the same
' reader settings and stop at the first Version element.
Imports System
Imports System.IO
Imports System.Xml
Imports System.Resources
Imports Microsoft.Win32
Imports System.Diagnostics
Imports ICSharpCode.SharpZipLib.GZip
Imports ICSharpCode.SharpZipLib.Zip.Compression.Streams

Friend Class DatabaseLoader
    Sub LoadDatabase(ByVal state As Object)
        Dim thisProc As Process
        Dim pList() As Process
        Dim dbStream As GZipInputStream
        Dim xmlDBReader As XmlTextReader
        ' Holds the object being built; each field element writes into whichever object the most
        ' recent SpyObject start tag created.
        Dim so As SpyObject
        Dim procObject As SpyObject

        Try
            ' Running processes are queued before any database entry. Each one is a SpyObject
            ' whose value is the process name and whose type is ProcessType.
            pList = Process.GetProcesses()
            ' ScanQueues.Add routes ProcessType to the same queue as files and folders, so
            ' processes reach that reader ahead of every database entry.
            For Each thisProc In pList
                procObject = New SpyObject
                Try
                    procObject.value = thisProc.ProcessName
                Catch exitedEx As Exception
                    'skip a process that has exited since the list was taken
                    Continue For
                End Try
                procObject.type = AppSettings.ProcessType
                ScanQueues.Add(procObject)
            Next

            'open the database and skip past the header
            dbStream = New GZipInputStream(File.OpenRead(AppSettings.InstallDir & "\" & AppSettings.DefinitionsFile))
            ' Skip acts on the decompressed stream, so the count is in decompressed bytes, not
            ' bytes of the file on disk.
            dbStream.Skip(31)

            'create a text reader for the database stream
            xmlDBReader = New XmlTextReader(dbStream)
            xmlDBReader.WhitespaceHandling = WhitespaceHandling.None
            ' With namespaces off, a prefixed name such as "a:b" is read as one plain name and
            ' compared literally against the XMLSchema constants.
            xmlDBReader.Namespaces = False
            ' With no resolver, external DTDs and entities referenced by the file are not fetched.
            xmlDBReader.XmlResolver = Nothing

            ' Read returns False at the end of the document, which leads to the normal close and
            ' end flag below.
            While (xmlDBReader.Read())
                'check to see if we should end the load
                If (ScanQueues.StopRequested = True) Then
                    xmlDBReader.Close()
                    dbStream.Close()
                    ScanQueues.SignalStop()
                    ' Exit Sub skips the SignalStop after the loop, which is why it is called just
                    ' above.
                    Exit Sub
                End If

                If (xmlDBReader.NodeType = XmlNodeType.Element) Then
                    ' Elements whose names match no XMLSchema constant, including any version
                    ' element, fall through and are ignored.
                    Select Case xmlDBReader.Name
                        Case XMLSchema.SpyObject
                            so = New SpyObject
                        Case XMLSchema.Id
                            ' Steps onto the element's text node; this relies on
                            ' WhitespaceHandling.None. An empty element has none, so it stays put.
                            If Not xmlDBReader.IsEmptyElement Then xmlDBReader.Read()
                            ' Trim is used only for the test; the stored value keeps its spaces.
                            ' For example, "  abc " is stored as "  abc ", while "   " or an empty
                            ' element (whose node Value is "") becomes "n/a".
                            If Trim(xmlDBReader.Value) <> "" Then
                                so.id = xmlDBReader.Value
                            Else
                                so.id = "n/a"
                            End If
                        Case XMLSchema.Value
                            If Not xmlDBReader.IsEmptyElement Then xmlDBReader.Read()
                            If Trim(xmlDBReader.Value) <> "" Then
                                so.value = xmlDBReader.Value
                            Else
                                so.value = "n/a"
                            End If
                        Case XMLSchema.Name
                            If Not xmlDBReader.IsEmptyElement Then xmlDBReader.Read()
                            If Trim(xmlDBReader.Value) <> "" Then
                                so.item = xmlDBReader.Value
                            Else
                                so.item = "n/a"
                            End If
                        ' The source becomes the type that ScanQueues.Add routes on; a type it
                        ' does not list, "n/a" included, is silently not queued.
                        Case XMLSchema.Source
                            If Not xmlDBReader.IsEmptyElement Then xmlDBReader.Read()
                            If Trim(xmlDBReader.Value) <> "" Then
                                so.type = xmlDBReader.Value
                            Else
                                so.type = "n/a"
                            End If
                        Case XMLSchema.Category
                            If Not xmlDBReader.IsEmptyElement Then xmlDBReader.Read()
                            If Trim(xmlDBReader.Value) <> "" Then
                                so.spy = xmlDBReader.Value
                            Else
                                so.spy = "n/a"
                            End If
                        Case XMLSchema.Threat
                            If Not xmlDBReader.IsEmptyElement Then xmlDBReader.Read()
                            If Trim(xmlDBReader.Value) <> "" Then
                                so.threat = xmlDBReader.Value
                            Else
                                so.threat = "n/a"
                            End If
                        Case XMLSchema.Description
                            If Not xmlDBReader.IsEmptyElement Then xmlDBReader.Read()
                            If Trim(xmlDBReader.Value) <> "" Then
                                so.desc = xmlDBReader.Value
                            Else
                                so.desc = "n/a"
                            End If
                        Case XMLSchema.CategoryDescription
                            If Not xmlDBReader.IsEmptyElement Then xmlDBReader.Read()
                            If Trim(xmlDBReader.Value) <> "" Then
                                so.catdesc = xmlDBReader.Value
                            Else
                                so.catdesc = "n/a"
                            End If
                        Case XMLSchema.ThreatDescription
                            If Not xmlDBReader.IsEmptyElement Then xmlDBReader.Read()
                            If Trim(xmlDBReader.Value) <> "" Then
                                so.threatdesc = xmlDBReader.Value
                            Else
                                so.threatdesc = "n/a"
                            End If
                    End Select
                ElseIf (xmlDBReader.NodeType = XmlNodeType.EndElement) Then
                    ' A new object is made at the next start tag, so an object already queued is
                    ' not written to again by later elements.
                    If (xmlDBReader.Name = XMLSchema.SpyObject) Then
                        'store the completed object
                        ScanQueues.Add(so)
                    End If
                End If
            End While
            'close db
            xmlDBReader.Close()
            dbStream.Close()

            'send an endflag to the scanqueue
            ScanQueues.SignalStop()
        Catch ex As Exception
            ' The readers get the end flag first, so they are not left waiting. dbStream is still
            ' Nothing if File.OpenRead threw.
            ScanQueues.SignalStop()
            If dbStream IsNot Nothing Then dbStream.Close()
            Trace.WriteLineIf(ProgramStartup.AppTraceSwitch.TraceError, "Unable to Complete DB Load")
            Trace.Indent()
            Trace.WriteLineIf(ProgramStartup.AppTraceSwitch.TraceError, ex.Message)
            Trace.Unindent()

        End Try
    End Sub

    ''' <summary>
    ''' Returns the id attribute of the first Version element. It returns "" when no such element
    ''' exists, and Nothing when the attribute is absent. After an error it runs off the end of the
    ''' function and so also returns Nothing.
    ''' </summary>
    Public Function GetVersionId() As String
        Dim sr_db As GZipInputStream = Nothing
        Try
            Trace.WriteLineIf(ProgramStartup.AppTraceSwitch.TraceInfo, "Retrieving Database Version ID")

            'open the database and skip past the header
            sr_db = New GZipInputStream(File.OpenRead(AppSettings.InstallDir & "\" & AppSettings.DefinitionsFile))
            sr_db.Skip(31)

            'create a text reader for the database stream
            Dim xtr_db As XmlTextReader
            xtr_db = New XmlTextReader(sr_db)
            xtr_db.WhitespaceHandling = WhitespaceHandling.None
            xtr_db.Namespaces = False
            xtr_db.XmlResolver = Nothing

            Dim version_id As Object
            While (xtr_db.Read())
                If (xtr_db.NodeType = XmlNodeType.Element) AndAlso (xtr_db.Name = XMLSchema.Version) Then
                    version_id = xtr_db.GetAttribute("id")
                    xtr_db.Close()
                    sr_db.Close()
                    ' Returning here stops reading, so the rest of the file is never decompressed.
                    Return version_id
                End If
            End While

            xtr_db.Close()
            sr_db.Close()
            Return ""
        Catch ex As Exception
            If sr_db IsNot Nothing Then sr_db.Close()
            Trace.WriteLineIf(ProgramStartup.AppTraceSwitch.TraceError, "Unable to get DB Version ID")
            Trace.Indent()
            Trace.WriteLineIf(ProgramStartup.AppTraceSwitch.TraceError, ex.Message)
            Trace.Unindent()

        End Try
    End Function

    ''' <summary>
    ''' Works like GetVersionId but reads the date attribute, with the same "" and Nothing results.
    ''' </summary>
    Public Function GetVersionDate() As String
        Dim sr_db As GZipInputStream = Nothing
        Try
            Trace.WriteLineIf(ProgramStartup.AppTraceSwitch.TraceInfo, "Retrieving Database Version Date")

            'open the database and skip past the header
            sr_db = New GZipInputStream(File.OpenRead(AppSettings.InstallDir & "\" & AppSettings.DefinitionsFile))
            sr_db.Skip(31)

            'create a text reader for the database stream
            Dim xtr_db As XmlTextReader
            xtr_db = New XmlTextReader(sr_db)
            xtr_db.WhitespaceHandling = WhitespaceHandling.None
            xtr_db.Namespaces = False
            xtr_db.XmlResolver = Nothing

            Dim version_date As Object
            While (xtr_db.Read())
                If (xtr_db.NodeType = XmlNodeType.Element) AndAlso (xtr_db.Name = XMLSchema.Version) Then
                    version_date = xtr_db.GetAttribute("date")
                    xtr_db.Close()
                    sr_db.Close()
                    Return version_date
                End If
            End While

            xtr_db.Close()
            sr_db.Close()
            Return ""
        Catch ex As Exception
            If sr_db IsNot Nothing Then sr_db.Close()
            Trace.WriteLineIf(ProgramStartup.AppTraceSwitch.TraceError, "Unable to get DB Version Date")
            Trace.Indent()
            Trace.WriteLineIf(ProgramStartup.AppTraceSwitch.TraceError, ex.Message)
            Trace.Unindent()

        End Try
    End Function
End Class
