''' <summary>
''' Adds a detection to the shared list and the scan view unless Detections.Exists reports it
''' present.
''' </summary>
Friend Class DetectionRecorder
    Public Sub RecordObject(ByRef so As SpyObject)
        If (ProgramStartup.Detections.Count = 0) Or (ProgramStartup.Detections.Exists(so) = False) Then
            ProgramStartup.Detections.Add(so)
            ProgramStartup.MainForm.ucScan.updateDetectView(so)
        End If
    End Sub
End Class
