Module Delays
    ''' <summary>
    ''' Pumps messages so the UI stays live; zero still waits one 50 ms pass.
    ''' </summary>
    Public Sub Delay(ByVal DelayInSeconds As Integer)
        Dim x As DateTime = DateTime.Now.AddSeconds(DelayInSeconds)
        Dim y As TimeSpan
        Do
            y = x.Subtract(DateTime.Now)
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        Loop Until y.TotalSeconds <= 0
    End Sub
End Module
