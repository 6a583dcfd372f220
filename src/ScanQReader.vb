' Drains one scan queue on its own thread, showing and validating each SpyObject. It stops on
' StopRequested or the -1 end flag, then releases its worker count and posts UiInvoker to the main
' form.
Imports System.Threading
Imports System.Collections

Public Class ScanQReader

    Private validator As ObjectValidator
    Public Items As Queue

    Sub New()
        validator = New ObjectValidator()
    End Sub

    Sub readQ(ByVal state As Object)

        While (1)
            'check to see if we should end the load
            If (ScanQueues.StopRequested = True) Then
                Exit While
            End If

            If (Items.Count = 0) Then
                Thread.Sleep(100)
            Else
                If (TypeName(Items.Peek) = "SpyObject") Then
                    Dim so As SpyObject
                    so = Items.Peek()
                    ProgramStartup.MainForm.ucScan.updateScanView(so.value, so.type, 1)
                    validator.insertDisplay(so)
                    ' Dequeued only after validation, so the queue stays non-empty while the
                    ' object is handled.
                    Items.Dequeue()
                ElseIf Items.Peek = -1 Then
                    Exit While
                End If
            End If


        End While

        ScanQueues.ReleaseWorker()
        ProgramStartup.MainForm.BeginInvoke(ProgramStartup.UiInvoker)
    End Sub
End Class
