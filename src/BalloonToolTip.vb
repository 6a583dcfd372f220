''' <summary>
''' The balloon that the results panel's Name, Category and Threat links show, kept on WinForms'
''' ToolTip. Colours are OLE colours and windows are given by their handles, as the callers pass them.
''' </summary>
Public Class BalloonToolTip

    Public Enum ttStyleEnum
        TTStandard
        TTBalloon
    End Enum

    ' In the order of ToolTipIcon, so a value converts directly.
    Public Enum ttIconType
        TTNoIcon
        TTIconInfo
        TTIconWarning
        TTIconError
    End Enum

    Public Style As ttStyleEnum
    Public Icon As ttIconType
    Public Title As String
    Public TipText As String
    Public PopupOnDemand As Boolean
    Public DelayTime As Integer
    Public ForeColor As Integer
    Public BackColor As Integer

    Private tip As ToolTip
    Private owner As Control

    Public Sub CreateToolTip(ByVal handle As Integer)
        owner = Control.FromHandle(New IntPtr(handle))
        tip = New ToolTip()
        tip.IsBalloon = (Style = ttStyleEnum.TTBalloon)
        tip.ToolTipIcon = CType(Icon, ToolTipIcon)
        tip.ToolTipTitle = Title
        tip.InitialDelay = DelayTime
        tip.ForeColor = ColorTranslator.FromOle(ForeColor)
        tip.BackColor = ColorTranslator.FromOle(BackColor)
        ' On demand the balloon shows only through Show; otherwise it pops up on hover.
        If Not PopupOnDemand Then tip.SetToolTip(owner, TipText)
    End Sub

    Public Sub Show(ByVal x As Integer, ByVal y As Integer, ByVal handle As Integer)
        tip.Show(TipText, Control.FromHandle(New IntPtr(handle)), x, y)
    End Sub

    Public Sub Destroy()
        If tip Is Nothing Then Exit Sub
        tip.Hide(owner)
        tip.Dispose()
        tip = Nothing
    End Sub

End Class
