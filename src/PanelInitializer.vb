Friend Module PanelInitializer

    ''' <summary>
    ''' Sets the scan queues' stop flag; each panel's Init calls this first.
    ''' </summary>
    Public Sub Init()
        ScanQueues.StopRequested = True
    End Sub

End Module
