Friend Module StartupInitializer

    ''' <summary>
    ''' Sets the scan queues' stop flag; general settings Init calls this first.
    ''' </summary>
    Public Sub Init()
        ScanQueues.StopRequested = True
    End Sub

End Module
