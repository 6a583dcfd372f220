''' <summary>
''' Writes the program's trace lines to SpySifter.log beside the program, flushing each line.
''' </summary>
Friend Class LogTraceListener
    Inherits TextWriterTraceListener

    Public Sub New()
        MyBase.New(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, AppSettings.ProductName & ".log"))
    End Sub

    Public Overrides Sub WriteLine(ByVal message As String)
        MyBase.WriteLine(message)
        Flush()
    End Sub

End Class
