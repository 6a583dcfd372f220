Imports SpySifter.AppSettings
Imports System.Drawing.Color

Class ObjectValidator
#Region "private variables"
    Private mRecorder As DetectionRecorder
#End Region

    Private Sub moveFileUp(ByRef File As String)

    End Sub

    Private Sub validateObject(ByRef so As SpyObject)

    End Sub

End Class
