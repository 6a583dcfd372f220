Imports SpySifter.AppSettings
Imports System.Math

Public Class Detected
#Region "private variables"
    Private mp As Hashtable
    'a flag so we only increment the
    'statistics once. 
    Private mf As Boolean = True
#End Region

    Public Sub New()
        mp = New Hashtable()

    End Sub

    Public Sub Add(ByRef so As SpyObject)
        Trace.WriteLineIf(ProgramStartup.AppTraceSwitch.TraceInfo, "Found: " & so.item & " @ " & so.value)

        mp.Add(CInt(so.id), so)
    End Sub

    Public Function Count() As Integer
        Return mp.Count
    End Function

    Public Sub Clear()
        mp.Clear()
    End Sub

    Public Sub recordStats()
        If mf Then
            Registration.setDetected(Count)
            Registration.setDetectedTotal(Count)
            Registration.setRemoved(0)
            Registration.setLastScan(Now.ToString("MMMM dd, yyyy") & " " & _
                          Now.ToString("a\t hh:mm tt"))

            mf = False
        End If
    End Sub

    Public Function GetKeys() As ICollection
        Return mp.Keys
    End Function

    Public Function GetItem(ByVal Key As Integer) As SpyObject
        Return mp.Item(Key)
    End Function

    Public Function Exists(ByRef soFind As SpyObject) As Boolean

        'I need to go through each spy item checking the
        'value and type properties. if both are the same
        'then found so return true.
        Dim so As SpyObject
        For Each so In mp.Values
            If soFind.value = so.value And soFind.Type = so.Type Then
                Return True
            End If
        Next

        'if we got this far we didnt find the one we are
        'looking for, so return false.
        Return False
    End Function

    Public Sub Remove(ByRef so As SpyObject)
        If Exists(so) Then mp.Remove(CInt(so.id))
    End Sub

End Class
