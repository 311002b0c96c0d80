' Stand-in for the hardware behind the FTDI driver: one simulated device, chosen by the environment
' variable SYSAREX_DEVICE = "<FTDI serial>[:<model code>]" (e.g. DIN_UNI, PRESS_IND1, HART_HEAD,
' MODCON, USBCON:19); unset or "HID:..." means no FTDI device is attached. It answers the block
' protocol (read 4, write 16, preset 17, acks), Modbus function 3 and the USB loop frames, keeps
' what is written in a 64 KiB memory and makes up process values and the clock live.
Partial Public Module SimDevice

    Public Serial As String
    Public Description As String = "SysaRex simulated device"
    ''' <summary>Model code answered to the loop cable's identify request (19, 24, 190, 230 ...).</summary>
    Public Model As Integer
    ''' <summary>When True the next reply goes out with a wrong CRC (a line fault).</summary>
    Public CorruptNextReply As Boolean
    Public ReadOnly Memory(65535) As Byte
    Private ReadOnly loopStore As New Dictionary(Of Integer, Byte())
    ''' <summary>Loop write command -> the read command that answers it (Globals.VALNOTRA_COMMANDS).</summary>
    Private ReadOnly loopWrites As New Dictionary(Of Integer, Integer) From {
        {&H11, 1}, {&H10, 0}, {&H7B, &H81}, {&H6A, &H60}, {&H6B, &H61}, {&H6C, &H62}, {&H6D, &H64},
        {161, 169}, {162, 170}, {&HA0, &HA8}}

    Sub New()
        Attach(Environment.GetEnvironmentVariable("SYSAREX_DEVICE"))
    End Sub

    ''' <summary>Attaches the device that setting names (Nothing: none).</summary>
    Public Sub Attach(ByVal setting As String)
        Dim parts() As String = If(setting, "").Split(":"c), previous As String = Serial
        Serial = If(parts(0) = "" Or parts(0) = "HID", Nothing, parts(0))
        Model = If(parts.Length > 1 AndAlso Serial IsNot Nothing, Val(parts(1)), 0)
        SwapDisplayMemory(previous)
        AttachLoop(parts)
        If Serial = "MODCON" OrElse Is1700() Then ModbusFactory()
        If Serial IsNot Nothing Then DinFactory()
    End Sub

    Public Function Crc16(ByVal b() As Byte, ByVal start As Integer, ByVal count As Integer) As Integer
        Dim crc As Integer = &HFFFF
        For i As Integer = start To start + count - 1
            crc = crc Xor b(i)
            For j As Integer = 1 To 8
                crc = If((crc And 1) = 1, (crc >> 1) Xor &HA001, crc >> 1)
            Next
        Next
        Return crc
    End Function

    ''' <summary>Appends the CRC (low byte first) over bytes from start.</summary>
    Private Function Seal(ByVal reply As List(Of Byte), ByVal start As Integer) As Byte()
        Dim crc As Integer = Crc16(reply.ToArray(), start, reply.Count - start)
        If CorruptNextReply Then crc = crc Xor &H5A5A : CorruptNextReply = False
        reply.Add(CByte(crc And &HFF)) : reply.Add(CByte(crc >> 8))
        Return reply.ToArray()
    End Function

    ''' <summary>Process values as little-endian floats: slow waves around 10, 20, 30 ...</summary>
    Private Function LiveFloats(ByVal count As Integer) As Byte()
        Dim t As Double = DateTime.Now.TimeOfDay.TotalSeconds
        Dim r As New List(Of Byte)
        For i As Integer = 0 To count \ 4
            r.AddRange(BitConverter.GetBytes(CSng(10 * (i + 1) + Math.Sin(t / 10 + i))))
        Next
        Return r.GetRange(0, count).ToArray()
    End Function

    ''' <summary>One request in, its reply out (Nothing when the frame is not understood).</summary>
    Public Function Transact(ByVal f() As Byte) As Byte()
        If Serial Is Nothing OrElse f.Length < 4 Then Return Nothing
        If f(0) = &HFF Then Return LoopReply(f)
        If f(1) = 3 AndAlso f.Length >= 8 AndAlso Crc16(f, 0, 8) = 0 Then Return ModbusReply(f)
        Dim count As Integer = f(2), func As Integer = f(1)
        Dim block As Integer = f(3) * 256 + f(4)
        Dim length As Integer = If(func = 4, 7, 7 + count)
        If f.Length < length OrElse Crc16(f, 0, length) <> 0 Then Return Nothing
        Dim hart As List(Of Byte) = HartReply(f, func, block, count)
        If hart IsNot Nothing Then Return Seal(hart, 0)
        Dim shown As List(Of Byte) = DisplayReply(f, func, block, count)
        If shown IsNot Nothing Then Return Seal(shown, 0)
        Dim r As New List(Of Byte) From {f(0), f(1)}
        If func = 4 Then
            r.Add(CByte(count))
            Dim live As Byte() = DinLive(block, count)
            If block = 1632 Then
                Dim n As DateTime = DateTime.Now
                r.AddRange({CByte(n.Second), CByte(n.Minute), CByte(n.Hour), CByte(n.Day), CByte(n.Month), CByte(n.Year Mod 100)})
                r.AddRange(New Byte(Math.Max(0, count - 6) - 1) {})
                r.RemoveRange(3 + count, r.Count - 3 - count)
            ElseIf live IsNot Nothing Then
                r.AddRange(live)
            ElseIf block <= 1 Then
                r.AddRange(LiveFloats(count))
            Else
                For i As Integer = 0 To count - 1
                    r.Add(Memory((block + i) And &HFFFF))
                Next
            End If
        Else
            ' Writes (16), memory presets at a block (17) and other data-carrying commands keep
            ' their payload; the output preset and actions at block 0 only need the ack.
            If func = 16 OrElse (func = 17 AndAlso block <> 0) Then Array.Copy(f, 5, Memory, block, count)
            DinAction(f)
            DinCalibration(func, block, f)
            r.Add(1)
            If func < 128 Then r.Add(1)
        End If
        Return Seal(r, 0)
    End Function

    ''' <summary>Modbus function 3: registers are big-endian words, register n at Memory(2n).</summary>
    Private Function ModbusReply(ByVal f() As Byte) As Byte()
        Dim reg As Integer = f(2) * 256 + f(3), n As Integer = f(4) * 256 + f(5)
        Dim r As New List(Of Byte) From {f(0), 3, CByte(2 * n)}
        For i As Integer = 0 To 2 * n - 1
            r.Add(Memory((2 * reg + i) And &HFFFF))
        Next
        Return Seal(r, 0)
    End Function

    ''' <summary>
    ''' USB loop frame: FF FF FF FF, STX (2), command, length, payload, CRC from the command on.
    ''' Reply: STX, code, length, data, CRC from the code on; code 32/33/34 for cal/config/process
    ''' reads, 10 (ACK) for writes and actions. A read answers what its write command stored.
    ''' </summary>
    Private Function LoopReply(ByVal f() As Byte) As Byte()
        If f.Length < 9 OrElse f(4) <> 2 Then Return Nothing
        Dim cmd As Integer = f(5), n As Integer = f(6)
        If f.Length < 9 + n OrElse Crc16(f, 5, n + 4) <> 0 Then Return Nothing
        Dim payload(n - 1) As Byte
        Array.Copy(f, 7, payload, 0, n)
        If Serial.StartsWith("USBCON") Then Return Seal(LoopUnitReply(cmd, payload), 1)
        Dim r As New List(Of Byte) From {2, 10}
        If cmd = &H60 AndAlso n = 1 Then
            r(1) = 33 : payload = {CByte(Model)}
        ElseIf cmd = 2 OrElse cmd = &H63 Then
            r(1) = 34 : payload = LiveFloats(64)
        ElseIf loopWrites.ContainsValue(cmd) Then
            r(1) = If(cmd = 0 OrElse cmd = &H60 OrElse cmd = &HA8, 32, 33)
            If Not loopStore.TryGetValue(cmd, payload) Then payload = LoopDefault(cmd)
        Else
            If loopWrites.ContainsKey(cmd) Then loopStore(loopWrites(cmd)) = payload
            If Is1700() Then Loop1700Action(cmd) Else LoopAction(cmd)
            payload = {}
        End If
        r.Add(CByte(payload.Length))
        r.AddRange(payload)
        Return Seal(r, 1)
    End Function

End Module
