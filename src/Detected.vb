Imports SpySifter.AppSettings
Imports System.Math

Public Class Detected
#Region "private variables"
    Private spyObjects As Hashtable
    'a flag so we only increment the
    'statistics once. 
    Private statsPending As Boolean = True
#End Region

    Public Sub New()
        spyObjects = New Hashtable()

    End Sub

    Public Sub Add(ByRef so As SpyObject)
        Trace.WriteLineIf(ProgramStartup.AppTraceSwitch.TraceInfo, "Found: " & so.item & " @ " & so.value)

        spyObjects.Add(CInt(so.id), so)
    End Sub

    Public Function Count() As Integer
        Return spyObjects.Count
    End Function

    Public Sub Clear()
        spyObjects.Clear()
    End Sub

    Public Sub recordStats()
        If statsPending Then
            Registration.setDetected(Count)
            Registration.setDetectedTotal(Count)
            Registration.setRemoved(0)
            Registration.setLastScan(Now.ToString("MMMM dd, yyyy") & " " & _
                          Now.ToString("a\t hh:mm tt"))

            statsPending = False
        End If
    End Sub

    Public Function GetKeys() As ICollection
        Return spyObjects.Keys
    End Function

    Public Function GetItem(ByVal Key As Integer) As SpyObject
        Return spyObjects.Item(Key)
    End Function

    Public Function Exists(ByRef soFind As SpyObject) As Boolean

        'I need to go through each spy item checking the
        'value and type properties. if both are the same
        'then found so return true.
        Dim so As SpyObject
        For Each so In spyObjects.Values
            If soFind.value = so.value And soFind.Type = so.Type Then
                Return True
            End If
        Next

        'if we got this far we didnt find the one we are
        'looking for, so return false.
        Return False
    End Function

    Public Sub Remove(ByRef so As SpyObject)
        If Exists(so) Then spyObjects.Remove(CInt(so.id))
    End Sub

End Class
