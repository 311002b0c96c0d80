' Stand-in for the loop-powered transmitters and probes behind the USB loop cable (SYSAREX_DEVICE =
' "USBCON:<model code>"): TTx200 heads and probes (model codes 19, 24, 190, 230), VALNOTRA2XX heads
' and probes (16, 26 and the other configuration model types) and VALNOTRA160 humidity probes (161 to
' 164). One device per model code: it keeps its configuration, calibration and alignment blocks as
' written, answers reads from them, makes its readings from a slowly moving measurand through the
' ranges and output it holds, holds an output preset until retransmission is enabled, and stores
' what it measures at a self-calibration or alignment point. Its model code answers the identify
' request and stands in its configuration's model type, which a configuration write leaves as it
' is. A command it does not know gets a NAK. Attached, it holds what a new unit of its model leaves
' the factory with: the configuration the model's screen defaults to, nominal calibration points.
Partial Public Module SimDevice

    Private Class LoopUnit
        ''' <summary>Read command -> the block it answers with.</summary>
        Public ReadOnly Blocks As New Dictionary(Of Integer, Byte())
        ''' <summary>Held output of channel 1 and 2 (mA, or the TTx200 DAC count turned to mA); NaN: retransmitting.</summary>
        Public ReadOnly Held() As Single = {Single.NaN, Single.NaN}
    End Class

    Private ReadOnly loopUnits As New Dictionary(Of Integer, LoopUnit)
    ''' <summary>The voltage output unit of model code 19 (HTR200V): SYSAREX_DEVICE = "USBCON:19:V".</summary>
    Private voltageUnit As Boolean
    ''' <summary>Humidity probe readings before the user alignment, as last measured.</summary>
    Private rawHumidity, rawTemperature As Single

    ''' <summary>Write command -> read command, and the block size, of each family.</summary>
    Private ReadOnly ttxBlocks As New Dictionary(Of Integer, Integer()) From {{161, {169, 236}}, {162, {170, 64}}, {&HA0, {&HA8, 64}}}
    Private ReadOnly dinBlocks As New Dictionary(Of Integer, Integer()) From {{&H11, {1, 42}}, {&H10, {0, 36}}}
    Private ReadOnly rhBlocks As New Dictionary(Of Integer, Integer()) From {{&H6A, {&H60, 24}}, {&H6B, {&H61, 50}}, {&H6C, {&H62, 40}}, {&H6D, {&H64, 26}}}

    ''' <summary>TTx200 factory configuration (the screens' DefaultToEditor and what their Write adds): lin table,
    ''' input range, process range, input type/order/segments/range, title, units; output range, error output,
    ''' damping, output span. Model 19 and 24 as TTR_PRO and TTC_PRO leave them (process mode), the voltage unit
    ''' 19V as HTR_PRO_V, 190 as VALNOTRA206TH (YSI 10KB thermistor), 230 as VALNOTRA206CW (slide wire).</summary>
    Private ReadOnly ttxFactory As New Dictionary(Of String, Object()) From {
        {"19", {New Single() {5, 5, 10, 10, 1000, 1000, 10502, 10502}, New Single() {10, 10500, 10, 10500}, New Short() {0, 0, 4, 0}, "Resistance", "PV", New Single() {10, 10500, 21, 0, 4, 20}}},
        {"19V", {New Single() {5, 5, 10, 10, 1000, 1000, 10502, 10502}, New Single() {10, 10500, 10, 10500}, New Short() {0, 0, 4, 0}, "Resistance", "PV", New Single() {10, 10500, 10.1F, 0, 0, 10}}},
        {"24", {New Single() {-105, -105, 205, 205}, New Single() {-105, 205, -74, 236}, New Short() {0, 0, 2, 3}, "mV", "PV", New Single() {-105, 205, 21, 0, 4, 20}}},
        {"190", {New Single() {15.8102F, 3, 0.0011292F, 0.00023411F, 0, 0.00000008775F}, New Single() {388.384F, 7350245.314F, -55, 205}, New Short() {1, 3, 1, 0}, "YSI 10KB", "C", New Single() {0, 100, 21, 0, 4, 20}}},
        {"230", {New Single() {-0.5F, -0.5F, 0, 0, 100, 100, 100.5F, 100.5F}, New Single() {-0.5F, 100.5F, -0.5F, 100.5F}, New Short() {0, 0, 4, 1}, "Slide Wire", "%", New Single() {0, 100, 21, 0, 4, 20}}}}
    ''' <summary>TTx200 nominal calibration: the input reference points (ohm, or mV on 24) and the output trim points
    ''' (4.5 and 19.5 mA, 1.5 and 9.5 V; 4.0 and 20.0 mA on the VALNOTRA206TH).</summary>
    Private ReadOnly ttxCal As New Dictionary(Of Integer, Single()()) From {
        {19, {New Single() {50, 500, 2000, 10000}, New Single() {4.5F, 19.5F, 1.5F, 9.5F}}}, {24, {New Single() {0, 200}, New Single() {4.5F, 19.5F}}},
        {190, {New Single() {1270.27F}, New Single() {4, 20}}}, {230, {New Single() {50, 500}, New Single() {4.5F, 19.5F}}}}

    ''' <summary>A loop device attached is a new unit, as it leaves the factory.</summary>
    Private Sub AttachLoop(ByVal parts() As String)
        loopUnits.Clear()
        voltageUnit = parts.Length > 2 AndAlso parts(2) = "V"
    End Sub

    ''' <summary>0: TTx200, 1: VALNOTRA160, 2: VALNOTRA2XX.</summary>
    Private Function LoopFamily() As Integer
        If Model = 19 OrElse Model = 24 OrElse Model = 190 OrElse Model = 230 Then Return 0
        Return If(Model >= 161 AndAlso Model <= 164, 1, 2)
    End Function

    Private Function FloatAt(ByVal b() As Byte, ByVal i As Integer) As Single
        Return BitConverter.ToSingle(b, i)
    End Function

    Private Sub PutFloat(ByVal b() As Byte, ByVal i As Integer, ByVal v As Single)
        BitConverter.GetBytes(v).CopyTo(b, i)
    End Sub

    Private Sub PutFloats(ByVal b() As Byte, ByVal values() As Single, Optional ByVal i As Integer = 0)
        For k As Integer = 0 To values.Length - 1
            PutFloat(b, i + 4 * k, values(k))
        Next
    End Sub

    ''' <summary>A text field of n characters, padded with spaces as the device pads it.</summary>
    Private Sub PutText(ByVal b() As Byte, ByVal i As Integer, ByVal n As Integer, ByVal s As String)
        System.Text.Encoding.ASCII.GetBytes(s.PadRight(n)).CopyTo(b, i)
    End Sub

    ''' <summary>The device of the attached model code, with its factory blocks on first use.</summary>
    Private Function Unit() As LoopUnit
        Dim u As LoopUnit = Nothing
        If loopUnits.TryGetValue(Model, u) Then Return u
        u = New LoopUnit
        For Each size() As Integer In {ttxBlocks, rhBlocks, dinBlocks}(LoopFamily()).Values
            u.Blocks(size(0)) = New Byte(size(1) - 1) {}
        Next
        Select Case LoopFamily()
            Case 0
                ' Input block: lin table, ranges from 192, type/order/segments/range from 208, title, units;
                ' output block: floats, output type (0: mA), model, filter (1: none), units (0: °C), tag.
                Dim f() As Object = ttxFactory(Model & If(voltageUnit, "V", "")), i() As Byte = u.Blocks(169), o() As Byte = u.Blocks(170)
                PutFloats(i, f(0)) : PutFloats(i, f(1), 192)
                For k As Integer = 0 To 3
                    BitConverter.GetBytes(CType(f(2), Short())(k)).CopyTo(i, 208 + 2 * k)
                Next
                PutText(i, 216, 16, f(3)) : PutText(i, 232, 4, f(4))
                PutFloats(o, f(5))
                o(32) = If(voltageUnit, 1, 0) : BitConverter.GetBytes(CShort(Model)).CopyTo(o, 34) : o(36) = 1
                PutText(o, 40, 20, "")
                PutFloats(u.Blocks(&HA8), ttxCal(Model)(0)) : PutFloats(u.Blocks(&HA8), ttxCal(Model)(1), 32)
            Case 1
                ' As the screens' DefaultToEditor: channel 1 RH 0 to 100, channel 2 temperature -30 to 70,
                ' alignment points 10 and 90 %RH, 0 and 50 °C; blank board ID and install date.
                Dim c() As Byte = u.Blocks(&H61)
                c(0) = 1 : c(1) = 2 : c(2) = 1 : c(3) = CByte(Model)
                PutText(c, 8, 16, "0") : PutText(c, 24, 10, "")
                PutFloat(c, 38, 100) : PutFloat(c, 42, -30) : PutFloat(c, 46, 70)
                Dim a() As Byte = u.Blocks(&H62)
                PutFloat(a, 0, 10) : PutFloat(a, 8, 90) : PutFloat(a, 24, 50)
                PutText(u.Blocks(&H64), 0, 26, "")
                PutFloats(u.Blocks(&H60), {100, 300, 4, 20, 4, 20})
            Case Else
                Dim c() As Byte = u.Blocks(1)
                c(1) = 1 : c(3) = CByte(Model) : PutFloat(c, 12, 100)
                If {16, 26, 71, 13, 23, 33}.Contains(Model) Then
                    ' As the screens' DefaultToEditor (VALNOTRA206P, 206TC, 203W, 1603P, 1603TC, 1603I): relay
                    ' actions 1, 0 to 100 (1000 on the thermocouple 26); the 1603 trips at 100, deadband 0.1,
                    ' the 1603I units 3, 4 to 20 mA, trips at 12 mA; cal: 0/50 mV, 4/20 mA out, 100/300 ohm, 0/20 mA in.
                    c(5) = 1 : c(6) = 1 : PutFloat(c, 12, If(Model = 26, 1000, 100))
                    If {13, 23}.Contains(Model) Then PutFloats(c, {100, 0.1F, 100, 0.1F}, 24)
                    If Model = 33 Then c(2) = 3 : PutFloats(c, {4, 20, 0, 0, 12, 0.1F, 12, 0.1F}, 8)
                    PutFloats(u.Blocks(0), {0, 50, 4, 20, 100, 300, 0, 20}, 2)
                End If
        End Select
        loopUnits(Model) = u
        Return u
    End Function

    ''' <summary>The measurand as a fraction of a span: near 20 (°C, %) where the span holds it, slowly moving.</summary>
    Private Function Measurand(ByVal low As Single, ByVal high As Single) As Single
        Dim wave As Single = CSng(Math.Sin(DateTime.Now.TimeOfDay.TotalSeconds / 10))
        If Not high > low Then Return 20 + wave
        Return If(low < 20 AndAlso 20 < high, 20, low + 0.4F * (high - low)) + Math.Min(0.5F, 0.01F * (high - low)) * wave
    End Function

    ''' <summary>Output for a value across a range, 4 to 20 mA (or the output span given).</summary>
    Private Function Output(ByVal v As Single, ByVal low As Single, ByVal high As Single, Optional ByVal outLow As Single = 4, Optional ByVal outHigh As Single = 20) As Single
        If high = low Then Return outLow
        Return outLow + (outHigh - outLow) * (v - low) / (high - low)
    End Function

    ''' <summary>Linear correction through two alignment points (point, correction) of block a from offset i.</summary>
    Private Function Aligned(ByVal raw As Single, ByVal a() As Byte, ByVal i As Integer) As Single
        Dim p1 As Single = FloatAt(a, i), c1 As Single = FloatAt(a, i + 4), p2 As Single = FloatAt(a, i + 8), c2 As Single = FloatAt(a, i + 12)
        Return raw + If(p2 = p1, c1, c1 + (c2 - c1) * (raw - p1) / (p2 - p1))
    End Function

    ''' <summary>Readings of the device (process reply data).</summary>
    Private Function LoopReadings(ByVal u As LoopUnit) As Byte()
        Dim d(63) As Byte
        Select Case LoopFamily()
            Case 0
                ' Input signal and process value at the same point of their spans, the sensor offset
                ' added; the output follows the output range unless held by a preset.
                Dim i() As Byte = u.Blocks(169), o() As Byte = u.Blocks(170)
                Dim p As Single = Measurand(FloatAt(i, 200), FloatAt(i, 204))
                Dim f As Single = If(FloatAt(i, 204) > FloatAt(i, 200), (p - FloatAt(i, 200)) / (FloatAt(i, 204) - FloatAt(i, 200)), 0)
                Dim signal As Single = If(FloatAt(i, 196) > FloatAt(i, 192), FloatAt(i, 192) + f * (FloatAt(i, 196) - FloatAt(i, 192)), p)
                p += FloatAt(o, 12)
                Dim pct As Single = Output(p, FloatAt(o, 0), FloatAt(o, 4), 0, 100)
                Dim out As Single = If(Single.IsNaN(u.Held(0)), Output(pct, 0, 100, FloatAt(o, 16), FloatAt(o, 20)), u.Held(0))
                PutFloats(d, {signal * 1000, signal, p, pct, out, 22 + p / 100})
            Case 1
                ' Humidity and temperature with the user alignment the configuration switches on.
                Dim c() As Byte = u.Blocks(&H61), a() As Byte = u.Blocks(&H62)
                rawHumidity = Measurand(0, 100) * 2.2F : rawTemperature = Measurand(-30, 70) + 1.5F
                Dim rh As Single = If(c(6) = 1, Aligned(rawHumidity, a, 0), rawHumidity)
                Dim t As Single = If(c(7) = 1, Aligned(rawTemperature, a, 16), rawTemperature)
                Dim g As Double = Math.Log(rh / 100) + 17.62 * t / (243.12 + t)
                Dim dew As Single = CSng(243.12 * g / (17.62 - g))
                Dim byIndex() As Single = {0, rh, t, t * 1.8F + 32, dew, dew * 1.8F + 32, t - dew, (t - dew) * 1.8F}
                Dim ch(1) As Single
                For k As Integer = 0 To 1
                    Dim lo As Single = FloatAt(c, 34 + 8 * k), hi As Single = FloatAt(c, 38 + 8 * k)
                    ch(k) = If(Single.IsNaN(u.Held(k)), If(c(k) = 0 Or c(k) > 7, 4, Output(byIndex(Math.Min(CInt(c(k)), 7)), lo, hi)), u.Held(k))
                Next
                PutFloats(d, {rh * 100, 100 * (1 + 0.00385F * t), t, t * 1.8F + 32, rh, t + 0.1F, (t + 0.1F) * 1.8F + 32, ch(0), ch(1), dew, dew * 1.8F + 32, t - dew, (t - dew) * 1.8F, 0})
            Case Else
                ' The input for a process value in the range: thermocouple mV (models 23, 26), loop mA
                ' across the range (33, current input) or PT100 ohms.
                Dim c() As Byte = u.Blocks(1)
                Dim p As Single = Measurand(FloatAt(c, 8), FloatAt(c, 12))
                Dim elec As Single = If(Model = 26 OrElse Model = 23, 0.041F * p, If(Model = 33, Output(p, FloatAt(c, 8), FloatAt(c, 12)), 100 * (1 + 0.00385F * p)))
                Dim out As Single = If(Single.IsNaN(u.Held(0)), Output(p, FloatAt(c, 8), FloatAt(c, 12)), u.Held(0))
                PutFloats(d, {elec * 1000, elec, p, out, 22.0F})
        End Select
        Return d
    End Function

    ''' <summary>The reply of the device of the attached model code to one loop command: STX, code, length, data.</summary>
    Private Function LoopUnitReply(ByVal cmd As Integer, ByVal payload() As Byte) As List(Of Byte)
        Dim u As LoopUnit = Unit(), family As Integer = LoopFamily()
        Dim blocks As Dictionary(Of Integer, Integer()) = {ttxBlocks, rhBlocks, dinBlocks}(family)
        Dim code As Integer = 10, data() As Byte = {}
        Dim readings() As Byte = LoopReadings(u)
        If cmd = &H60 AndAlso payload.Length = 1 Then
            code = 33 : data = {CByte(Model)}
        ElseIf (cmd = 2 AndAlso family <> 1) OrElse (cmd = &H63 AndAlso family = 1) Then
            code = 34 : data = readings
        ElseIf u.Blocks.ContainsKey(cmd) Then
            code = If(cmd = 0 OrElse cmd = &H60 OrElse cmd = &HA8, 32, 33) : data = u.Blocks(cmd)
            If cmd = &H62 Then data = data.ToArray() : PutFloat(data, 32, rawHumidity) : PutFloat(data, 36, rawTemperature)
        ElseIf blocks.ContainsKey(cmd) AndAlso payload.Length = blocks(cmd)(1) Then
            ' The model type in a configuration is the device's own and stays as made.
            If cmd = &H11 OrElse cmd = &H6B Then payload(3) = CByte(Model)
            u.Blocks(blocks(cmd)(0)) = payload
        ElseIf family = 0 AndAlso cmd = 8 AndAlso payload.Length = 4 Then
            ' The DAC count held, on the model's count scale: 12738 and 55200 give 4.5 and 19.5 mA, or
            ' 1.5 and 9.5 V on a voltage output (output type 1); the VALNOTRA206TH's 5875 and 29370 give
            ' 4.0 and 20.0 mA.
            Dim c1 As Single = If(Model = 190, 5875, 12738), c2 As Single = If(Model = 190, 29370, 55200)
            Dim volts As Boolean = BitConverter.ToInt16(u.Blocks(170), 32) = 1
            Dim o1 As Single = If(volts, 1.5F, If(Model = 190, 4, 4.5F)), o2 As Single = If(volts, 9.5F, If(Model = 190, 20, 19.5F))
            u.Held(0) = o1 + (FloatAt(payload, 0) - c1) * (o2 - o1) / (c2 - c1)
        ElseIf family = 0 AndAlso cmd = 48 AndAlso payload.Length = 1 AndAlso payload(0) < 8 Then
            PutFloat(u.Blocks(&HA8), 4 * payload(0), FloatAt(readings, 4))
        ElseIf family = 0 AndAlso cmd >= &HA3 AndAlso cmd <= &HA6 AndAlso payload.Length = 4 Then
            Array.Copy(payload, 0, u.Blocks(&HA8), 32 + 4 * (cmd - &HA3), 4) : u.Held(0) = Single.NaN
        ElseIf family > 0 AndAlso {5, 6, 7, &H70, &H71, &H72}.Contains(cmd) Then
            u.Held(If(cmd < &H70, 0, 1)) = 4 + 8 * If(cmd < &H70, cmd - 5, cmd - &H70)
        ElseIf family > 0 AndAlso (cmd = 8 OrElse cmd = &H73) Then
            u.Held(1) = Single.NaN : If cmd = 8 Then u.Held(0) = Single.NaN
        ElseIf family = 1 AndAlso (cmd = 48 OrElse cmd = 49) Then
            PutFloat(u.Blocks(&H60), 4 * (cmd - 48), FloatAt(readings, 4))
        ElseIf family = 1 AndAlso cmd >= &H65 AndAlso cmd <= &H68 AndAlso payload.Length = 6 Then
            ' The reference the probe is held at becomes the point; the correction is its difference
            ' from the reading before any alignment.
            Dim a() As Byte = u.Blocks(&H62), i As Integer = 8 * (cmd - &H65)
            Dim reference As Single = Val(System.Text.Encoding.ASCII.GetString(payload))
            PutFloat(a, i, reference) : PutFloat(a, i + 4, reference - If(cmd < &H67, rawHumidity, rawTemperature))
        ElseIf family = 2 AndAlso {3, 4, 48, 49, 50, 51}.Contains(cmd) Then
            ' lo/hi mV, lo/hi RTD, hi/lo mA in: the input measured at this point.
            Dim slot As Integer = Array.IndexOf({3, 4, -1, -1, 48, 49, 51, 50}, cmd)
            PutFloat(u.Blocks(0), 2 + 4 * slot, FloatAt(readings, 4))
        Else
            code = 11
        End If
        Dim r As New List(Of Byte) From {2, CByte(code), CByte(data.Length)}
        r.AddRange(data)
        Return r
    End Function

End Module
