' Stand-in, part of the simulated device (SimDevice.vb): what the DIN-rail conditioners of the
' VALNOTRA1600B/T/VI (DIN_BRG, DIN_UNI, DIN_VI) and the VALNOTRA1600F frequency/counter (DIN_FRQ)
' do with the block requests beyond keeping memory. Self-calibration (function 19, one byte: the
' point) measures the input into the calibration block; output calibration (18, a float at 34, 38,
' 42, 46) stores the measured output there; the VALNOTRA1600F's totals run at the live rate and are
' cleared by reset (240, a float whose bits 1/2/4 name total A/B/function); its history block
' (E400) tells the time since power-up.
Partial Public Module SimDevice

    Private ReadOnly dinSerials As String() = {"DIN_BRG", "DIN_UNI", "DIN_VI", "DIN_FRQ"}
    ''' <summary>VALNOTRA1600F totals A, B and function (process floats 2, 5, 7) and when they were last brought up to date.</summary>
    Private ReadOnly dinTotals(2) As Double
    Private dinTotalsAt As DateTime = DateTime.Now
    Private ReadOnly dinPowerUp As DateTime = DateTime.Now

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
        dinTotalsAt = now
    End Sub

    ''' <summary>Data of a live DIN block read, or Nothing when memory answers it.</summary>
    Private Function DinLive(ByVal block As Integer, ByVal count As Integer) As Byte()
        If Serial <> "DIN_FRQ" Then Return Nothing
        If block = 0 Then
            Dim data As Byte() = LiveFloats(count)
            DinRunTotals()
            For Each k As Integer In {0, 1, 2}
                Dim at As Integer = {2, 5, 7}(k) * 4
                If at + 4 <= count Then BitConverter.GetBytes(CSng(dinTotals(k))).CopyTo(data, at)
            Next
            Return data
        ElseIf block = &HE400 Then
            Dim up As TimeSpan = DateTime.Now - dinPowerUp, h As New List(Of Byte)
            For Each v As Integer In {up.Seconds, up.Minutes, up.Hours, up.Days, up.Seconds, up.Minutes, up.Hours, up.Days, 1}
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
        If func = 19 Then
            Dim point As Integer = f(5)
            If point < 8 Then Array.Copy(LiveFloats(8), 4, Memory, DinCalBlock() + 4 * point, 4)
        ElseIf func = 18 AndAlso block >= 34 AndAlso block <= 46 AndAlso (block - 34) Mod 4 = 0 Then
            Array.Copy(f, 5, Memory, DinCalBlock() + 32 + block - 34, 4)
        ElseIf func = 240 AndAlso Serial = "DIN_FRQ" Then
            DinRunTotals()
            Dim mask As Integer = CInt(BitConverter.ToSingle(f, 5))
            For i As Integer = 0 To 2
                If (mask And (1 << i)) <> 0 Then dinTotals(i) = 0
            Next
        End If
    End Sub

End Module
