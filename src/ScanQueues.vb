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

    Private qList() As Queue
    Private qCount As Integer

    Private qRegistryReader As ScanQReader
    Private qFileReader As ScanQReader
    Private qHostReader As ScanQReader
    Private qReaderList() As ScanQReader

    Private RegistryReaderThreadList() As Thread
    Public StopRequested As Boolean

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
        flagcount = flagcount - 1
    End Sub
End Module
