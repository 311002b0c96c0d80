''' <summary>
''' Blocks for the given seconds while pumping window messages every 50 ms, so the UI stays
''' responsive; waits may overrun by one step.
''' </summary>
Module Delays
    Public Sub Delay(ByVal DelayInSeconds As Integer)
        Dim deadline As DateTime = DateTime.Now.AddSeconds(DelayInSeconds)
        Dim remaining As TimeSpan
        Do
            remaining = deadline.Subtract(DateTime.Now)
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        Loop Until remaining.TotalSeconds <= 0
    End Sub
End Module
