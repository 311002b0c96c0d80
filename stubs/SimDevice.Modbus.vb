' Stand-in behaviour of the VALNOTRA1700 and the VALNOTRA2000, more of the simulated device of SimDevice.vb.
' The VALNOTRA1700 (FTDI serials VALNOTRA1700, DIN_UNIV, KOS1700) keeps the 56-byte calibration block of its
' loop commands (two zero bytes, then lo/hi mV, lo/hi mA out, lo/hi RTD, lo/hi mA in, 200 mV, 1 V and 10 V
' in, slide wire, voltage out) and takes the input it measures as the point a self-calibration names. The
' VALNOTRA2000 behind the Modbus cable (MODCON) leaves the factory at bus address 1, which its device
' number register (125) holds.
Partial Public Module SimDevice

    Private Function Is1700() As Boolean
        Return Serial = "VALNOTRA1700" OrElse Serial = "DIN_UNIV" OrElse Serial = "KOS1700"
    End Function

    ''' <summary>A VALNOTRA1700 self-calibration (0 mV, 50 mV, 100R, 300R, 0 mA, 20 mA, 200 mV, 1 V, 10 V in,
    ''' slide wire): the input measured now becomes that point of the calibration block.</summary>
    Private Sub Loop1700Action(ByVal cmd As Integer)
        Dim point As Integer = Array.IndexOf({3, 4, -1, -1, 48, 49, 51, 50, 52, 53, 54, 55}, cmd)
        If point < 0 Then Return
        Dim cal(55) As Byte, held() As Byte = Nothing
        If loopStore.TryGetValue(0, held) Then Array.Copy(held, cal, Math.Min(56, held.Length))
        Array.Copy(LiveFloats(8), 4, cal, 2 + 4 * point, 4)
        loopStore(0) = cal
    End Sub

    Private Sub ModbusFactory()
        Memory(2 * 125) = 0 : Memory(2 * 125 + 1) = 1
    End Sub

End Module
