' Stand-in for the HART transmitters behind the FTDI driver (SYSAREX_DEVICE = USB_HEAD, HART_HEAD, HART_DIN,
' USB_DIN_TX or ATEX_CONFIG). In SimDevice's memory it holds a transmitter's blocks, from its factory settings on:
' sensor tables &H5300 (RTD), &H5400 (TC), &H5500 (profile), data &H5600, identity &H5700, clock &H5800, info
' &H5900, calibration &H1880, history &H1900, log &H6000 (and the VALNOTRA320 display block there). It answers
' hart_device_block_comms and hart_display_comms from them: process values worked out from the configuration it
' holds, PV max/min and operating time, a log kept at the log period, self-calibration points, output presets and
' output calibration, trims, the calibration date, serial, device ID and assembly number.
Partial Public Module SimDevice

    Private ReadOnly hartSerials As String() = {"USB_HEAD", "HART_HEAD", "HART_DIN", "USB_DIN_TX", "ATEX_CONFIG"}
    Private Const H_RTD As Integer = &H5300, H_TC As Integer = &H5400, H_PROFILE As Integer = &H5500, H_DATA As Integer = &H5600
    Private Const H_DEVICE As Integer = &H5700, H_INFO As Integer = &H5900, H_CAL As Integer = &H1880, H_HISTORY As Integer = 6400
    Private Const H_LOG As Integer = &H6000, LOG_SLOTS As Integer = 150, LOG_RECORD As Integer = 13
    ''' <summary>DAC counts of the output presets at 4 and 20 mA (the screens' calibration presets).</summary>
    Private Const DAC_4mA As Single = 10960, DAC_20mA As Single = 54814

    Private hartSerial As String
    Private hartPowerUp, lastCal, logNext As DateTime
    ''' <summary>The output preset in DAC counts (function 17), or Nothing when the loop follows the PV.</summary>
    Private outputPreset As Single?
    Private hartMaxPV, hartMinPV As Single

    Private Function HF(ByVal address As Integer) As Single
        Return BitConverter.ToSingle(Memory, address)
    End Function

    Private Sub PutF(ByVal address As Integer, ByVal ParamArray values As Single())
        For i As Integer = 0 To values.Length - 1
            Array.Copy(BitConverter.GetBytes(values(i)), 0, Memory, address + 4 * i, 4)
        Next
    End Sub

    Private Function HI(ByVal address As Integer) As Integer
        Return BitConverter.ToInt16(Memory, address)
    End Function

    Private Sub PutText(ByVal address As Integer, ByVal text As String, ByVal length As Integer)
        For i As Integer = 0 To length - 1
            Memory(address + i) = CByte(AscW(If(i < text.Length, text(i), " "c)))
        Next
    End Sub

    ''' <summary>HART packed ASCII: four 6-bit characters in three bytes.</summary>
    Private Sub PutPacked(ByVal address As Integer, ByVal text As String, ByVal chars As Integer)
        For i As Integer = 0 To chars - 1 Step 4
            Dim word As Integer = 0
            For j As Integer = 0 To 3
                Dim c As Char = If(i + j < text.Length, Char.ToUpper(text(i + j)), " "c)
                word = (word << 6) Or (AscW(c) And &H3F)
            Next
            Dim at As Integer = address + (i \ 4) * 3
            Memory(at) = CByte(word >> 16) : Memory(at + 1) = CByte((word >> 8) And &HFF) : Memory(at + 2) = CByte(word And &HFF)
        Next
    End Sub

    ''' <summary>A sensor table block: its title, input and process ranges and type bytes.</summary>
    Private Sub PutSensor(ByVal block As Integer, ByVal title As String, ByVal inLow As Single, ByVal inHigh As Single, ByVal pvLow As Single, ByVal pvHigh As Single, ByVal range As Integer)
        PutF(block + 192, inLow, inHigh, pvLow, pvHigh)
        Memory(block + 208) = 1 : Memory(block + 214) = CByte(range)
        PutText(block + 216, title, 16)
        PutText(block + 232, "Deg ", 4)
    End Sub

    ''' <summary>The transmitter as it leaves the factory: the defaults its screens reset it to.</summary>
    Private Sub HartFactory()
        hartSerial = Serial & ":" & Model
        Array.Clear(Memory, H_CAL, &H6900 - H_CAL)
        PutSensor(H_RTD, "PT100 3851", 18.52, 390.48, -200, 850, 0)
        PutSensor(H_TC, "Type K", -6.458, 54.886, -270, 1372, 1)
        PutF(H_PROFILE, -210, -210, 0, 0, 100, 100, 860, 860)
        PutF(H_PROFILE + 176, 0, 100, 0, 100, -210, 860, -210, 860)
        Memory(H_PROFILE + 208) = 1 : Memory(H_PROFILE + 212) = 4 : Memory(H_PROFILE + 214) = 32
        PutText(H_PROFILE + 232, "Deg ", 4)
        PutF(H_DATA, 0.2, 0, 0, 12000, 12000, 20, 3.5, 23, 12, 23, 0, 100, 0)
        Memory(H_DATA + 64 + 10) = 4 : Memory(H_DATA + 64 + 18) = 1 : Memory(H_DATA + 64 + 20) = 1
        PutF(H_DATA + 96, 4, 4, 20, 20, 1, 0)
        PutPacked(H_DEVICE, "", 32)
        PutText(H_DEVICE + 24, "", 32)
        PutPacked(H_DEVICE + 56, "TT-01", 8)
        PutPacked(H_DEVICE + 62, "TEMPERATURE", 16)
        Memory(H_DEVICE + 74) = 1 : Memory(H_DEVICE + 75) = 1 : Memory(H_DEVICE + 76) = 120
        Memory(H_DEVICE + 80) = 4
        ' Info: assembly 1, HART 7 revisions (software 3: NAMUR 43 offered), 5 preambles, manufacturer / device type
        ' &HE060, device ID 00-00-01, 4 device variables.
        Memory(H_INFO + 2) = 1 : Memory(H_INFO + 10) = 7 : Memory(H_INFO + 11) = 1 : Memory(H_INFO + 12) = 3 : Memory(H_INFO + 13) = 1
        Memory(H_INFO + 16) = 5 : Memory(H_INFO + 26) = 5 : Memory(H_INFO + 19) = &H60 : Memory(H_INFO + 30) = &HE0 : Memory(H_INFO + 31) = &H60
        Memory(H_INFO + 34) = 1 : Memory(H_INFO + 40) = 4 : Memory(H_INFO + 42) = &HE0 : Memory(H_INFO + 43) = &H60 : Memory(H_INFO + 46) = 1
        ' out_cal(4) names the model, as the screens' model buttons write it: 1 VALNOTRA210X, 2 VALNOTRA310(X), 3
        ' VALNOTRA320; the ATEX lead takes it from the model code after the colon (ATEX_CONFIG:2).
        PutF(H_CAL, 4, 20, 0, 0, If(Serial = "ATEX_CONFIG", Math.Max(1, Model), If(Serial = "HART_HEAD", 2, 0)))
        PutF(H_CAL + 32, 50, 500, 2000, 10000, 0, 200, 1000, 0, 200, 1000)
        PutText(H_HISTORY + 14, "01/01/2020", 10)
        Memory(H_HISTORY + 66) = 1
        hartPowerUp = DateTime.Now : lastCal = hartPowerUp.AddDays(-1)
        outputPreset = Nothing
        Dim p As Single = HartProcess(hartPowerUp)(2)
        hartMaxPV = p : hartMinPV = p
        PutF(H_LOG + 2050, 60)
        logNext = hartPowerUp.AddSeconds(-LOG_SLOTS * 60)
        Memory(H_LOG + 2048) = LOG_SLOTS - 1
    End Sub

    ''' <summary>Sensor value through the profile the device holds: off, scaled or a table of in/out points.</summary>
    Private Function Profiled(ByVal x As Single) As Single
        Select Case HI(H_PROFILE + 210)
            Case 0 : Return x
            Case 1
                Dim inLow As Single = HF(H_PROFILE + 192), inHigh As Single = HF(H_PROFILE + 196)
                If inHigh = inLow Then Return x
                Return HF(H_PROFILE + 200) + (x - inLow) * (HF(H_PROFILE + 204) - HF(H_PROFILE + 200)) / (inHigh - inLow)
        End Select
        Dim points As Integer = Math.Max(2, Math.Min(22, HI(H_PROFILE + 212)))
        For k As Integer = 1 To points - 1
            Dim x0 As Single = HF(H_PROFILE + 8 * (k - 1)), x1 As Single = HF(H_PROFILE + 8 * k)
            If x <= x1 OrElse k = points - 1 Then
                Dim y0 As Single = HF(H_PROFILE + 8 * (k - 1) + 4), y1 As Single = HF(H_PROFILE + 8 * k + 4)
                Return If(x1 = x0, y0, y0 + (x - x0) * (y1 - y0) / (x1 - x0))
            End If
        Next
        Return x
    End Function

    ''' <summary>The 20 process floats at time t, from the configuration held: sensors A and B (a slow wave, or the
    ''' set point while the input is preset) with their offsets, the PV through the profile, output % of the PV
    ''' range, loop mA within its limits (or fixed, preset), ambient, raw input values and the multidrop flag.</summary>
    Private Function HartProcess(ByVal t As DateTime) As Single()
        Dim v(19) As Single, s As Double = t.TimeOfDay.TotalSeconds
        Dim a As Single = CSng(22 + 3 * Math.Sin(s / 20)), b As Single = a + 0.4!
        If HI(H_DATA + 64 + 4) <> 0 Then a = HF(H_DATA + 4) : b = a
        a += HF(H_DATA + 8) : b += HF(H_DATA + 48)
        v(1) = a : v(14) = a : v(15) = b
        v(2) = Profiled(a)
        Dim low As Single = HF(H_DATA + 40), high As Single = HF(H_DATA + 44)
        v(3) = If(high = low, 0, (v(2) - low) / (high - low) * 100)
        v(4) = Math.Max(HF(H_DATA + 24), Math.Min(HF(H_DATA + 28), 4 + v(3) * 0.16!))
        If HI(H_DATA + 64) = 1 Then v(4) = HF(H_DATA + 32)
        If outputPreset.HasValue Then v(4) = 4 + (outputPreset.Value - DAC_4mA) * 16 / (DAC_20mA - DAC_4mA)
        v(0) = v(2)
        v(5) = CSng(21.5 + 0.5 * Math.Sin(s / 60))
        v(10) = 100 * (1 + 0.00385! * a) : v(12) = 0.041! * a : v(13) = v(12)
        v(19) = If((HI(H_DEVICE + 80) And 4) = 0, 1, 0)
        Return v
    End Function

    ''' <summary>Writes the log records due since the last one, one a log period, into the circular log.</summary>
    Private Sub HartLogUpTo(ByVal t As DateTime)
        Dim period As Single = Math.Max(1, HF(H_LOG + 2050))
        Do While logNext <= t
            Dim slot As Integer = (HI(H_LOG + 2048) + 1) Mod LOG_SLOTS
            Dim v As Single() = HartProcess(logNext)
            Memory(H_LOG + slot * LOG_RECORD) = 1
            PutF(H_LOG + slot * LOG_RECORD + 1, v(2), v(5), v(4))
            Memory(H_LOG + 2048) = CByte(slot) : Memory(H_LOG + 2049) = 0
            logNext = logNext.AddSeconds(period)
        Loop
    End Sub

    ''' <summary>Answers a HART transmitter's request (Nothing for other devices): reads from the blocks it holds,
    ''' with the live ones worked out now; writes kept; actions carried out and acknowledged.</summary>
    Private Function HartReply(ByVal f() As Byte, ByVal func As Integer, ByVal block As Integer, ByVal count As Integer) As List(Of Byte)
        If Array.IndexOf(hartSerials, Serial) < 0 Then Return Nothing
        If hartSerial <> Serial & ":" & Model Then HartFactory()
        Dim now As DateTime = DateTime.Now, r As New List(Of Byte) From {f(0), f(1)}
        Dim pv As Single() = HartProcess(now)
        hartMaxPV = Math.Max(hartMaxPV, pv(2)) : hartMinPV = Math.Min(hartMinPV, pv(2))
        If func = 4 Then
            r.Add(CByte(count))
            If block = 0 Then
                For i As Integer = 0 To count - 1
                    r.Add(If(i < 80, BitConverter.GetBytes(pv(i \ 4))(i Mod 4), CByte(0)))
                Next
                Return r
            End If
            If block = &H5800 Then
                Dim ms As UInteger = CUInt(now.TimeOfDay.TotalMilliseconds * 32)
                Array.Copy(BitConverter.GetBytes(ms), 0, Memory, block, 4)
                Memory(block + 8) = CByte(now.Day) : Memory(block + 9) = CByte(now.Month) : Memory(block + 10) = CByte(now.Year - 1900)
            End If
            If block = H_HISTORY Then
                PutF(H_HISTORY, hartMaxPV, hartMinPV)
                Array.Copy(BitConverter.GetBytes(CUInt((now - lastCal).TotalSeconds)), 0, Memory, H_HISTORY + 8, 4)
                Array.Copy(BitConverter.GetBytes(CUInt((now - hartPowerUp).TotalSeconds) + 86400UI * 400), 0, Memory, H_HISTORY + 56, 4)
            End If
            If block >= H_LOG AndAlso block < H_LOG + 18 * 128 AndAlso count = 128 Then HartLogUpTo(now)
            For i As Integer = 0 To count - 1
                r.Add(Memory((block + i) And &HFFFF))
            Next
            Return r
        End If
        Dim payload(count - 1) As Byte
        Array.Copy(f, 5, payload, 0, count)
        Dim value As Single = If(count >= 4, BitConverter.ToSingle(payload, 0), 0)
        Select Case func
            Case 16
                Array.Copy(payload, 0, Memory, block, count)
                If block <> H_CAL AndAlso block <> &H6000 Then Memory(H_INFO + 38) = CByte((Memory(H_INFO + 38) + 1) And &HFF)
            Case 17
                If block = 0 Then outputPreset = value Else Array.Copy(payload, 0, Memory, block, count)
            Case 18 ' output calibration: the mA measured at the preset point, kept in the calibration block
                PutF(H_CAL + block, value)
                outputPreset = Nothing
            Case 19 ' input self-calibration: the reference on the input is measured and kept as the point
                Dim nominal As Single() = {50, 500, 2000, 10000, 0, 200, 1000, 0, 200, 1000}
                If payload(0) >= nominal.Length Then Return Nothing
                PutF(H_CAL + 32 + 4 * payload(0), nominal(payload(0)) * 1.0002! + 0.001!)
                lastCal = now
            Case 30 ' new log period: the log starts again, its slots erased (state 255)
                For i As Integer = 0 To LOG_SLOTS * LOG_RECORD - 1
                    Memory(H_LOG + i) = &HFF
                Next
                PutF(H_LOG + 2050, Math.Max(1, value))
                Memory(H_LOG + 2048) = LOG_SLOTS - 1 : Memory(H_LOG + 2049) = 0
                logNext = now
            Case 33 ' reset max / min
                hartMaxPV = pv(2) : hartMinPV = pv(2)
            Case 34 ' calibration date, certificate and by whom
                Array.Copy(payload, 0, Memory, H_HISTORY + 14, 42)
            Case 35 ' device ID (bytes 1-3)
                Array.Copy(payload, 1, Memory, H_INFO + 32, 3)
                Array.Copy(payload, 1, Memory, H_INFO + 44, 3)
            Case 36 ' transmitter serial number (3 bytes kept)
                Array.Copy(payload, 0, Memory, H_HISTORY + 66, 3)
            Case 37 ' 4 mA trim: the mA the loop reads at 4 mA
                PutF(H_DATA + 100, value)
            Case 38 ' 20 mA trim
                PutF(H_DATA + 108, value)
            Case 39 ' final assembly number, 3 bytes big-endian
                Array.Copy(payload, 0, Memory, H_INFO, 3)
            Case Else
                Return Nothing
        End Select
        r.Add(1) : r.Add(1)
        Return r
    End Function

End Module
