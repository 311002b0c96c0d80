' Stand-in, part of the simulated device (SimDevice.vb): what the DIN-rail conditioners of the
' VALNOTRA1600B/T/VI (DIN_BRG, DIN_UNI, DIN_VI) and the VALNOTRA1600F frequency/counter (DIN_FRQ)
' do with the block requests beyond keeping memory. Self-calibration (function 19, one byte: the
' point) measures the input into the calibration block; output calibration (18, a float at 34, 38,
' 42, 46) stores the measured output there. The VALNOTRA1600F measures its preset frequency where
' its configuration (E000) sets one, runs its totals A, B and function at the live rate, counts a
' batch for each relay setpoint total A runs through, and latches its relay state (configuration
' byte 31) when the relay source passes the setpoint; reset (240, a float: 1, 2, 4 total A, B,
' function, 7 all three, each back to its start value; 3 the batch counter) and relay reset (241)
' clear them. Its history block (E400) tells the time since power-up and since the history was
' last reset (19).
Partial Public Module SimDevice

    Private ReadOnly dinSerials As String() = {"DIN_BRG", "DIN_UNI", "DIN_VI", "DIN_FRQ"}
    ''' <summary>VALNOTRA1600F totals A, B and function (process floats 2, 5, 7) and when they were last brought up to date.</summary>
    Private ReadOnly dinTotals(2) As Double
    Private dinTotalsAt As DateTime = DateTime.Now
    Private ReadOnly dinPowerUp As DateTime = DateTime.Now
    ''' <summary>VALNOTRA1600F: total A run since the batch counter was reset, and when the history was reset.</summary>
    Private dinBatch As Double
    Private dinHistoryAt As DateTime = DateTime.Now
    Private Const frqConfig As Integer = &HE000

    ''' <summary>Float i of the VALNOTRA1600F configuration (after its 40 bytes).</summary>
    Private Function FrqFloat(ByVal i As Integer) As Single
        Return BitConverter.ToSingle(Memory, frqConfig + 40 + 4 * i)
    End Function

    Private Function IsDin() As Boolean
        Return Array.IndexOf(dinSerials, Serial) >= 0
    End Function

    ''' <summary>Calibration block: 8 input points then 8 output points (floats).</summary>
    Private Function DinCalBlock() As Integer
        Return If(Serial = "DIN_FRQ", &HE200, &H1040)
    End Function

    ''' <summary>Totals advance at the live rate (process float 1, units a second) up to now.</summary>
    Private Sub DinRunTotals()
        Dim now As DateTime = DateTime.Now
        Dim rate As Single = BitConverter.ToSingle(LiveFloats(8), 4)
        For i As Integer = 0 To 2
            dinTotals(i) += rate * (now - dinTotalsAt).TotalSeconds
        Next
        dinBatch += rate * (now - dinTotalsAt).TotalSeconds
        dinTotalsAt = now
    End Sub

    ''' <summary>Data of a live DIN block read, or Nothing when memory answers it.</summary>
    Private Function DinLive(ByVal block As Integer, ByVal count As Integer) As Byte()
        If Serial <> "DIN_FRQ" Then Return Nothing
        If block = 0 Then
            Dim data As Byte() = LiveFloats(Math.Max(count, 40))
            ' A preset (bytes 10, 20) stands in for the frequency of input A, B (floats 4, 20).
            If Memory(frqConfig + 10) = 1 Then BitConverter.GetBytes(FrqFloat(4)).CopyTo(data, 0)
            If Memory(frqConfig + 20) = 1 Then BitConverter.GetBytes(FrqFloat(20)).CopyTo(data, 12)
            DinRunTotals()
            For Each k As Integer In {0, 1, 2}
                BitConverter.GetBytes(CSng(dinTotals(k))).CopyTo(data, {2, 5, 7}(k) * 4)
            Next
            BitConverter.GetBytes(CSng(If(FrqFloat(32) > 0, Math.Floor(dinBatch / FrqFloat(32)), 0))).CopyTo(data, 32)
            ' Relay (bytes 29, 30, float 32): actions 0-3 high, high latched, low, low latched on the
            ' source (the rates and totals, or the counter's three totals).
            Dim action As Integer = Memory(frqConfig + 30)
            Dim source() As Integer = If(Memory(frqConfig + 1) = 2, {2, 5, 7}, {1, 2, 4, 5, 6, 7})
            If action < 4 AndAlso Memory(frqConfig + 29) < source.Length Then
                Dim value As Single = BitConverter.ToSingle(data, 4 * source(Memory(frqConfig + 29)))
                Dim tripped As Boolean = If(action < 2, value >= FrqFloat(32), value <= FrqFloat(32))
                If tripped OrElse action Mod 2 = 0 Then Memory(frqConfig + 31) = CByte(If(tripped, 1, 0))
            End If
            Return data.Take(count).ToArray()
        ElseIf block = &HE400 Then
            Dim up As TimeSpan = DateTime.Now - dinPowerUp, run As TimeSpan = DateTime.Now - dinHistoryAt, h As New List(Of Byte)
            For Each v As Integer In {up.Seconds, up.Minutes, up.Hours, up.Days, run.Seconds, run.Minutes, run.Hours, run.Days, 1}
                h.AddRange(BitConverter.GetBytes(CShort(v)))
            Next
            h.AddRange(LiveFloats(16))
            h.AddRange(Text.Encoding.ASCII.GetBytes("1.00"))
            h.AddRange(New Byte(Math.Max(0, count - h.Count)) {})
            Return h.GetRange(0, count).ToArray()
        End If
        Return Nothing
    End Function

    ''' <summary>A DIN action request (f: the whole frame) changes what the device holds.</summary>
    Private Sub DinAction(ByVal f() As Byte)
        If Not IsDin() Then Return
        Dim func As Integer = f(1), block As Integer = f(3) * 256 + f(4)
        If func = 19 AndAlso Serial = "DIN_FRQ" Then
            dinHistoryAt = DateTime.Now
        ElseIf func = 19 Then
            Dim point As Integer = f(5)
            If point < 8 Then Array.Copy(LiveFloats(8), 4, Memory, DinCalBlock() + 4 * point, 4)
        ElseIf func = 18 AndAlso block >= 34 AndAlso block <= 46 AndAlso (block - 34) Mod 4 = 0 Then
            Array.Copy(f, 5, Memory, DinCalBlock() + 32 + block - 34, 4)
        ElseIf func = 240 AndAlso Serial = "DIN_FRQ" Then
            DinRunTotals()
            Dim mask As Integer = CInt(BitConverter.ToSingle(f, 5))
            If mask = 3 Then dinBatch = 0 : Return
            For i As Integer = 0 To 2
                If (mask And (1 << i)) <> 0 Then dinTotals(i) = {FrqFloat(7), FrqFloat(23), 0}(i)
            Next
        ElseIf func = 241 AndAlso Serial = "DIN_FRQ" Then
            Memory(frqConfig + 31) = 0
        End If
    End Sub

End Module
