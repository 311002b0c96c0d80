' Stand-in behaviour of the VALNOTRA1700 and the VALNOTRA2000, more of the simulated device of SimDevice.vb.
' The VALNOTRA1700 (FTDI serials VALNOTRA1700, DIN_UNIV, KOS1700) keeps the 56-byte calibration block of its
' loop commands (two zero bytes, then lo/hi mV, lo/hi mA out, lo/hi RTD, lo/hi mA in, 200 mV, 1 V and 10 V
' in, slide wire, voltage out) and takes the input it measures as the point a self-calibration names. A new
' unit holds the screen's DefaultToEditor set (RTD PT100 -200 to 850, output 0 to 100, set points 50) and the
' nominal calibration points of its CAL buttons; it keeps its 16-character tag padded with spaces. The
' VALNOTRA2000 behind the Modbus cable (MODCON) leaves the factory at bus address 1, which its device
' number register (125) holds.
Partial Public Module SimDevice

    Private Function Is1700() As Boolean
        Return Serial = "VALNOTRA1700" OrElse Serial = "DIN_UNIV" OrElse Serial = "KOS1700"
    End Function

    ''' <summary>A VALNOTRA1700 self-calibration (0 mV, 50 mV, 100R, 300R, 0 mA, 20 mA, 200 mV, 1 V, 10 V in,
    ''' slide wire): the input measured now becomes that point of the calibration block.</summary>
    Private Sub Loop1700Action(ByVal cmd As Integer)
        Dim written() As Byte = Nothing
        If cmd = &H7B AndAlso loopStore.TryGetValue(&H81, written) Then
            For i As Integer = 78 To Math.Min(93, written.Length - 1)
                If written(i) = 0 Then written(i) = 32
            Next
        End If
        Dim point As Integer = Array.IndexOf({3, 4, -1, -1, 48, 49, 51, 50, 52, 53, 54, 55}, cmd)
        If point < 0 Then Return
        Dim cal(55) As Byte, held() As Byte = Nothing
        If loopStore.TryGetValue(0, held) Then Array.Copy(held, cal, Math.Min(56, held.Length))
        Array.Copy(LiveFloats(8), 4, cal, 2 + 4 * point, 4)
        loopStore(0) = cal
    End Sub

    ''' <summary>A new unit: the VALNOTRA1700's configuration (read &amp;H81) and calibration (read 0), the
    ''' VALNOTRA2000's bus address.</summary>
    Private Sub ModbusFactory()
        If Not Is1700() Then
            Memory(2 * 125) = 0 : Memory(2 * 125 + 1) = 1
            Return
        End If
        ' Bytes: delays, range code, units, lock, error, output type, actions, resolution.
        Dim config(95) As Byte, cal(55) As Byte
        config(1) = 20 : config(11) = 1
        ' Floats from 12: input and display ranges, output range, trims, set points and dead bands;
        ' from 62 (after the two damping bytes): voltage load, user output 4 to 20 mA, fault level.
        Dim floats() As Single = {-200, 850, -200, 850, 0, 100, 0, 0, 50, 0.1, 50, 0.1}
        For i As Integer = 0 To floats.Length - 1
            BitConverter.GetBytes(floats(i)).CopyTo(config, 12 + 4 * i)
        Next
        floats = {10000, 4, 20, 21.5}
        For i As Integer = 0 To floats.Length - 1
            BitConverter.GetBytes(floats(i)).CopyTo(config, 62 + 4 * i)
        Next
        For i As Integer = 78 To 93
            config(i) = 32
        Next
        ' 0/50 mV, 2/20 mA out, 100/300 ohm, 0/20 mA in, 200 mV, 1 V, 10 V, slide wire 100, 10 V out.
        floats = {0, 50, 2, 20, 100, 300, 0, 20, 200, 1, 10, 100, 10}
        For i As Integer = 0 To floats.Length - 1
            BitConverter.GetBytes(floats(i)).CopyTo(cal, 2 + 4 * i)
        Next
        loopStore(&H81) = config
        loopStore(0) = cal
    End Sub

End Module
