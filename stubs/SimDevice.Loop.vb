' Stand-in for the loop-powered transmitters and probes behind the USB loop cable (SYSAREX_DEVICE =
' "USBCON:<model code>"): TTx200 heads and probes (model codes 19, 24, 190, 230), VALNOTRA2XX heads
' and probes (16, 26 and the other configuration model types) and VALNOTRA160 humidity probes (161 to
' 164). One device per model code: it keeps its configuration, calibration and alignment blocks as
' written, answers reads from them, makes its readings from a slowly moving measurand through the
' ranges and output it holds, holds an output preset until retransmission is enabled, and stores
' what it measures at a self-calibration or alignment point. Its model code answers the identify
' request and stands in its configuration's model type, which a configuration write leaves as it
' is. A command it does not know gets a NAK.
Partial Public Module SimDevice

    Private Class LoopUnit
        ''' <summary>Read command -> the block it answers with.</summary>
        Public ReadOnly Blocks As New Dictionary(Of Integer, Byte())
        ''' <summary>Held output of channel 1 and 2 (mA, or the TTx200 DAC count turned to mA); NaN: retransmitting.</summary>
        Public ReadOnly Held() As Single = {Single.NaN, Single.NaN}
    End Class

    Private ReadOnly loopUnits As New Dictionary(Of Integer, LoopUnit)
    ''' <summary>Humidity probe readings before the user alignment, as last measured.</summary>
    Private rawHumidity, rawTemperature As Single

    ''' <summary>Write command -> read command, and the block size, of each family.</summary>
    Private ReadOnly ttxBlocks As New Dictionary(Of Integer, Integer()) From {{161, {169, 236}}, {162, {170, 64}}, {&HA0, {&HA8, 64}}}
    Private ReadOnly dinBlocks As New Dictionary(Of Integer, Integer()) From {{&H11, {1, 42}}, {&H10, {0, 36}}}
    Private ReadOnly rhBlocks As New Dictionary(Of Integer, Integer()) From {{&H6A, {&H60, 24}}, {&H6B, {&H61, 50}}, {&H6C, {&H62, 40}}, {&H6D, {&H64, 26}}}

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

    Private Sub PutFloats(ByVal b() As Byte, ByVal values() As Single)
        For k As Integer = 0 To values.Length - 1
            PutFloat(b, 4 * k, values(k))
        Next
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
                Dim o() As Byte = u.Blocks(170)
                PutFloat(o, 4, 100) : PutFloat(o, 16, 4) : PutFloat(o, 20, 20)
                BitConverter.GetBytes(CShort(Model)).CopyTo(o, 34)
            Case 1
                Dim c() As Byte = u.Blocks(&H61)
                c(0) = 1 : c(1) = 2 : c(2) = 1 : c(3) = CByte(Model)
                PutFloat(c, 38, 100) : PutFloat(c, 42, -30) : PutFloat(c, 46, 70)
                Dim a() As Byte = u.Blocks(&H62)
                PutFloat(a, 0, 10) : PutFloat(a, 8, 90) : PutFloat(a, 24, 50)
            Case Else
                Dim c() As Byte = u.Blocks(1)
                c(1) = 1 : c(3) = CByte(Model) : PutFloat(c, 12, 100)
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
            ' The DAC count held: 12738 and 55200 (5875 and 29370 on the VALNOTRA206TH) give 4.5 and
            ' 19.5 mA, or 1.5 and 9.5 V on a voltage output (output type 1).
            Dim c1 As Single = If(Model = 190, 5875, 12738), c2 As Single = If(Model = 190, 29370, 55200)
            Dim volts As Boolean = BitConverter.ToInt16(u.Blocks(170), 32) = 1
            u.Held(0) = If(volts, 1.5F, 4.5F) + (FloatAt(payload, 0) - c1) * If(volts, 8, 15) / (c2 - c1)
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
