Imports System.Threading
Imports System.Collections

Module ScanQueues
    Dim RegistryReaderThread As Thread
    Dim FileReaderThread As Thread
    Dim HostReaderThread As Thread
    Dim flagcount As Integer

    Public ScanQueue As Queue
    Public ReportQueue As Queue
    Public ReadQueue As Queue

    ' Made once and shared by the loader's thread and the readers, so each is synchronized.
    Private qList() As Queue = {Queue.Synchronized(New Queue), Queue.Synchronized(New Queue), Queue.Synchronized(New Queue)}
    Private qCount As Integer

    Private qRegistryReader As ScanQReader
    Private qFileReader As ScanQReader
    Private qHostReader As ScanQReader
    Private qReaderList() As ScanQReader

    Private RegistryReaderThreadList() As Thread
    Public StopRequested As Boolean

    ''' <summary>
    ''' Queues an object for the reader of its type: registry keys and values for the registry
    ''' reader, hosts entries for the hosts reader, files, folders and processes for the file reader.
    ''' </summary>
    Public Sub Add(ByVal so As SpyObject)
        Select Case so.type
            Case AppSettings.RegistryKeyType, AppSettings.RegistryValueType
                qList(0).Enqueue(so)
            Case AppSettings.FileType, AppSettings.FolderType, AppSettings.ProcessType
                qList(1).Enqueue(so)
            Case AppSettings.HostsEntryType
                qList(2).Enqueue(so)
        End Select
    End Sub

    ''' <summary>
    ''' Starts the registry, file and hosts readers, each on its own thread and its own queue.
    ''' </summary>
    Public Sub StartReaders()
        qRegistryReader = New ScanQReader()
        qFileReader = New ScanQReader()
        qHostReader = New ScanQReader()
        qReaderList = New ScanQReader() {qRegistryReader, qFileReader, qHostReader}
        For qCount = 0 To qReaderList.Length - 1
            qReaderList(qCount).Items = qList(qCount)
        Next
        flagcount = qReaderList.Length

        RegistryReaderThread = New Thread(AddressOf qRegistryReader.readQ)
        FileReaderThread = New Thread(AddressOf qFileReader.readQ)
        HostReaderThread = New Thread(AddressOf qHostReader.readQ)
        For Each t As Thread In New Thread() {RegistryReaderThread, FileReaderThread, HostReaderThread}
            t.IsBackground = True
            t.Start()
        Next
    End Sub

    Public Sub ClearAll()
        For Each q As Queue In qList
            q.Clear()
        Next
    End Sub

    ''' <summary>
    ''' Puts one -1 end marker on every queue; each reader stops when it reaches it.
    ''' </summary>
    Public Sub SignalStop()
        For Each q As Queue In qList
            q.Enqueue(-1)
        Next
    End Sub

    ''' <summary>
    ''' True once ReleaseWorker has been called as many times as flagcount was set.
    ''' </summary>
    Public Function AllWorkersDone() As Boolean
        If flagcount = 0 Then Return True
        Return False
    End Function

    Public Sub ReleaseWorker()
        Interlocked.Decrement(flagcount)
    End Sub
End Module
