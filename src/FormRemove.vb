''' <summary>
''' Shows itself and lets Windows paint it, then passes itself to the Remover given by setRemove,
''' which must come before loading, and closes.
''' </summary>
Public Class FormRemove

    Private remover_ As Remover

    Public Sub setRemove(ByRef x As Remover)
        remover_ = x
    End Sub

    Private Sub FormRemove_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Show()
        Application.DoEvents()
        remover_.removeDetectedSpyware(Me)
        Close()
    End Sub


End Class
