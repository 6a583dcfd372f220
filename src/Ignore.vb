Imports System.IO
Imports System.Xml
Imports System.collections
Imports SpySifter.AppSettings
Imports ICSharpCode.SharpZipLib.GZip

''' <summary>
''' Keeps a set of ignored SpyObject entries in memory and mirrors every change to a gzip-compressed
''' XML file in the install directory. The constructor loads any existing file, and each successful
''' Add or Remove rewrites the whole file from the table. Entries are keyed by their id converted to
''' an integer, so an id of "42" becomes key 42.
''' </summary>
Public Class Ignore
    ''' <summary>
    ''' Maps the integer form of each SpyObject id to the object; it is filled by populateIgnore and
    ''' rewritten to disk by saveIgnore.
    ''' </summary>
    Private spyObjects As Hashtable

    Public Sub New()
        spyObjects = New Hashtable()
        'if we have signatures written out previously load them up.
        populateIgnore()
    End Sub

    ''' <summary>
    ''' Hashtable.Add throws on a key already present, and CInt throws on an id that is not numeric;
    ''' in both cases the save never runs.
    ''' </summary>
    Public Sub Add(ByVal so As SpyObject)
        spyObjects.Add(CInt(so.id), so)
        saveIgnore()
    End Sub

    ''' <summary>
    ''' Hashtable.Item returns Nothing for a missing key, so a lookup serves as the membership test.
    ''' </summary>
    Public Function Exists(ByVal so As SpyObject) As Boolean
        If spyObjects.Item(CInt(so.id)) Is Nothing Then Return False
        Return True
    End Function

    ''' <summary>
    ''' Removing an id that is absent does nothing and skips the file rewrite.
    ''' </summary>
    Public Sub Remove(ByVal so As SpyObject)
        If Me.Exists(so) Then
            spyObjects.Remove(CInt(so.id))
            saveIgnore()
        End If
    End Sub

    ''' <summary>
    ''' Returns the table's live key collection, so callers that change the set while iterating it
    ''' will see the collection change.
    ''' </summary>
    Public Function GetKeys() As ICollection
        Return spyObjects.Keys
    End Function


    ''' <summary>
    ''' Yields Nothing when the key is absent.
    ''' </summary>
    Public Function GetItem(ByVal Key As Integer) As SpyObject
        Return spyObjects.Item(Key)
    End Function

    Public Function Count() As Integer
        Return spyObjects.Count
    End Function

    ''' <summary>
    ''' Builds the file under a temporary name first and only then replaces the real ignore file, so
    ''' a failure partway through leaves the previous file in place.
    ''' </summary>
    Private Sub saveIgnore()
        'serialize
        Dim fsFrom As BinaryReader
        Dim fsTo As BinaryWriter
        Dim fs As GZipOutputStream
        Dim by(3) As Byte

        ' The temp file is removed first because the header is written with OpenWrite, which would
        ' not truncate older, longer content.
        If File.Exists(InstallDir & "\" & _
                       IgnoreTempFile) Then File.Delete(InstallDir & "\" & IgnoreTempFile)

        ' The definitions file is read here only for its first three bytes.
        fsFrom = New BinaryReader(File.OpenRead(InstallDir & "\" & _
                                                DefinitionsFile))
        fsTo = New BinaryWriter(File.OpenWrite(InstallDir & "\" & _
                                               IgnoreTempFile))
        ' Those three bytes are written uncompressed at the start of the temp file, ahead of the
        ' compressed XML.
        fsFrom.Read(by, 0, 3)

        fsTo.Write(by, 0, 3)
        fsFrom.Close()
        fsTo.Close()
        ' Reopening the file in Append mode places the gzip data after the three copied bytes.
        fs = New GZipOutputStream(File.Open(InstallDir & "\" & _
                                            IgnoreTempFile, FileMode.Append))
        Dim so As SpyObject
        Dim sw As StreamWriter
        sw = New StreamWriter(fs)
        Dim xmlwriter As XmlTextWriter
        xmlwriter = New XmlTextWriter(sw)
        ' Namespaces are switched off to match the reader, which also parses with Namespaces =
        ' False.
        xmlwriter.Namespaces = False
        xmlwriter.Formatting = Formatting.Indented
        xmlwriter.Indentation = 2
        xmlwriter.QuoteChar = Chr(34)
        Dim schema As New XMLSchema

        ' One root element wraps every entry, and each entry's fields are nested under it in the
        ' same order the reader expects.
        xmlwriter.WriteStartElement(schema.IgnoreObject)
        For Each so In spyObjects.Values
            xmlwriter.WriteStartElement(schema.SpyObject)
            xmlwriter.WriteStartElement(schema.Id)
            ' Each field is written as CDATA so its text is kept as written rather than parsed as
            ' markup.
            xmlwriter.WriteCData(so.id)
            xmlwriter.WriteEndElement()
            xmlwriter.WriteStartElement(schema.Value)
            xmlwriter.WriteCData(so.value)
            xmlwriter.WriteEndElement()
            xmlwriter.WriteStartElement(schema.Name)
            xmlwriter.WriteCData(so.item)
            xmlwriter.WriteEndElement()
            xmlwriter.WriteStartElement(schema.Source)
            xmlwriter.WriteCData(so.Type)
            xmlwriter.WriteEndElement()
            xmlwriter.WriteStartElement(schema.Category)
            xmlwriter.WriteCData(so.spy)
            xmlwriter.WriteEndElement()
            xmlwriter.WriteStartElement(schema.Threat)
            xmlwriter.WriteCData(so.threat)
            xmlwriter.WriteEndElement()
            xmlwriter.WriteStartElement(schema.Description)
            xmlwriter.WriteCData(so.desc)
            xmlwriter.WriteEndElement()
            xmlwriter.WriteStartElement(schema.CategoryDescription)
            xmlwriter.WriteCData(so.catdesc)
            xmlwriter.WriteEndElement()
            xmlwriter.WriteStartElement(schema.ThreatDescription)
            xmlwriter.WriteCData(so.threatdesc)
            xmlwriter.WriteEndElement()
            xmlwriter.WriteEndElement()
        Next
        xmlwriter.WriteEndElement()
        ' Closing the StreamWriter flushes the XML and finishes the gzip stream, which must happen
        ' before the file is moved.
        sw.Close()

        ' File.Move fails if the destination exists, so any old ignore file is deleted first.
        If File.Exists(InstallDir & "\" & _
                       IgnoreFile) Then File.Delete(InstallDir & "\" & _
                                                    IgnoreFile)
        File.Move(InstallDir & "\" & IgnoreTempFile, InstallDir & "\" & _
                  IgnoreFile)

    End Sub

    ''' <summary>
    ''' Reads the ignore file as a stream of XML nodes and rebuilds the table; it does nothing when
    ''' no file exists.
    ''' </summary>
    Private Sub populateIgnore()
        If File.Exists(InstallDir & "\" & _
                       IgnoreFile) Then
            Dim so As SpyObject
            'lets deserialize the file
            'does SpyObject file exist?
            Dim fs As GZipInputStream
            fs = New GZipInputStream(File.OpenRead(InstallDir & "\" & _
                                                   IgnoreFile))
            ' Skips three bytes on the decompressed stream before the text is read.
            fs.Skip(3)
            Dim sr As StreamReader
            sr = New StreamReader(fs)
            Dim xmlreader As XmlTextReader
            xmlreader = New XmlTextReader(sr)
            ' With no resolver, the reader will not fetch external resources that the file refers
            ' to.
            xmlreader.XmlResolver = Nothing
            ' Dropping whitespace nodes lets the single Read in each field case land on that
            ' field's content rather than on indentation.
            xmlreader.WhitespaceHandling = WhitespaceHandling.None
            xmlreader.Namespaces = False
            Dim schema As New XMLSchema

            While (xmlreader.Read())
                If xmlreader.NodeType = XmlNodeType.Element Then
                    Select Case xmlreader.Name
                        Case schema.SpyObject
                            ' A new object starts at each entry element, and the field cases below
                            ' fill in whatever object was created most recently.
                            so = New SpyObject()
                        Case schema.Id
                            ' Moves to the node inside the field element; for an empty element
                            ' this is the end tag, whose Value is empty.
                            xmlreader.Read()
                            ' Blank or whitespace-only content is stored as "n/a", so an empty id
                            ' later fails the integer conversion when the entry is added.
                            If Trim(xmlreader.Value) <> "" Then
                                so.id = xmlreader.Value()
                            Else
                                so.id = "n/a"
                            End If
                        Case schema.Value
                            xmlreader.Read()
                            If Trim(xmlreader.Value) <> "" Then
                                so.value = xmlreader.Value()
                            Else
                                so.value = "n/a"
                            End If
                        Case schema.Name
                            xmlreader.Read()
                            If Trim(xmlreader.Value) <> "" Then
                                so.item = xmlreader.Value()
                            Else
                                so.item = "n/a"
                            End If
                        Case schema.Source
                            xmlreader.Read()
                            If Trim(xmlreader.Value) <> "" Then
                                so.Type = xmlreader.Value()
                            Else
                                so.Type = "n/a"
                            End If
                        Case schema.Category
                            xmlreader.Read()
                            If Trim(xmlreader.Value) <> "" Then
                                so.spy = xmlreader.Value()
                            Else
                                so.spy = "n/a"
                            End If
                        Case schema.Threat
                            xmlreader.Read()
                            If Trim(xmlreader.Value) <> "" Then
                                so.threat = xmlreader.Value()
                            Else
                                so.threat = "n/a"
                            End If
                        Case schema.Description
                            xmlreader.Read()
                            If Trim(xmlreader.Value) <> "" Then
                                so.desc = xmlreader.Value()
                            Else
                                so.desc = "n/a"
                            End If
                        Case schema.CategoryDescription
                            xmlreader.Read()
                            If Trim(xmlreader.Value) <> "" Then
                                so.catdesc = xmlreader.Value()
                            Else
                                so.catdesc = "n/a"
                            End If
                        Case schema.ThreatDescription
                            xmlreader.Read()
                            If Trim(xmlreader.Value) <> "" Then
                                so.threatdesc = xmlreader.Value()
                            Else
                                so.threatdesc = "n/a"
                            End If

                    End Select
                ElseIf xmlreader.NodeType = XmlNodeType.EndElement Then
                    ' An entry is added to the table only when its closing tag is reached, after
                    ' all of its fields have been read.
                    If xmlreader.Name = schema.SpyObject Then
                        spyObjects.Add(CInt(so.id), so)
                    End If
                End If
            End While
            xmlreader.Close()
            sr.Close()
        End If

    End Sub

End Class
