''' <summary>
''' Hosts the detected-spyware list; its last three columns have zero width, so they stay hidden.
''' </summary>
Public Class UserControlDetected

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

End Class
