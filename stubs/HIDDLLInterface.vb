' Stand-in for the vendor HID DLL interface (mcHID.dll, a Windows DLL not to be had here): only the
' members the HID screens call, with one simulated HID device behind them, attached by
' SYSAREX_DEVICE = "HID:<PID hex>[:<version>]" (VID 2047; PID 088F, 0866 or 08A1; version 256
' single, 257 dual output, 288 the VALNOTRA160M). The device answers the 558-byte messages of ReadComms/WriteComms:
' 104 read (block 0 live process floats, other blocks what was written there, block 1 of a new unit
' its factory configuration), 123 write block
' (ack &HFA); 23 output preset, 24 output cal point, 25 input self-cal point (the live input kept
' in the calibration block 2), 32 cal date and 33 serial number (kept in the information block 4)
' ack with code Or &H80; each reply goes to the host form's OnRead, nine 64-byte reports, CRCs as
' the code computes them.
Imports System.Runtime.CompilerServices

Public Module HIDDLLInterface

    Private Const VID As Integer = &H2047
    Private PID As Integer
    Private Version As Integer = 256
    Private host As Object
    Private readNotify As Boolean
    ''' <summary>The input report being handed to OnRead.</summary>
    Private delivering As Byte()
    Private ReadOnly incoming As New List(Of Byte)
    Private ReadOnly reports As New Queue(Of Byte())
    Private ReadOnly images As New Dictionary(Of Integer, Byte())
    Private ReadOnly presets As New Dictionary(Of Integer, Single)
    ''' <summary>Output calibration point -> entry of the output table (expCalvalue) of a VALNOTRA17x0 channel.</summary>
    Private ReadOnly outputCalEntry As Integer() = {2, 4, 6, 15}

    Sub New()
        Attach(Environment.GetEnvironmentVariable("SYSAREX_DEVICE"))
    End Sub

    ''' <summary>Attaches the HID device the setting names ("HID:08A1:257"); any other: none.</summary>
    Public Sub Attach(ByVal setting As String)
        Dim parts() As String = If(setting, "").Split(":"c)
        PID = If(parts(0) = "HID" AndAlso parts.Length > 1, CInt(Val("&H" & parts(1))), 0)
        Version = If(parts.Length > 2, CInt(Val(parts(2))), 256)
        images.Clear()
        presets.Clear()
        incoming.Clear()
        reports.Clear()
        ' A new unit holds the configuration (block 1) that its screen's FACTORY RESET writes; text
        ' padded with spaces.
        If PID = &H866 Then
            ' VALNOTRA1750: each channel's three segments -55 to 55 (inputLin, inputValue, inputInt),
            ' model and units, 4-20 mA in and out with 1000 ohm load, channel 2 in dual mode, tag.
            For channel As Integer = 0 To 1
                Put(channel, 0, -55.0F, -55.0F, 0.0F, 0.0F, 55.0F, 55.0F)
                Put(channel, 192, -55.0F, 55.0F, -55.0F, 55.0F, CShort(channel + 1), 1S, 3S, 4S, "VALNOTRA1750    PV      ")
                Put(channel, 240, 4.0F, 20.0F, 0.0F, 0.0F, 4.0F, 20.0F, 1000.0F, 0.0F, 0S, CShort(channel), 1S)
                Put(channel, 432, ("Channel " & (channel + 1)).PadRight(20))
            Next
        ElseIf PID = &H88F Then
            ' VALNOTRA1720: input limits, type K on channel 1, model and units, output 0 to 100,
            ' channel 2 on input 2, output units none (mathValue(4)), input 2 and 3 limits, blank tag.
            For channel As Integer = 0 To 1
                Dim limit As Single = If(channel = 0, 100000.0F, 10000.0F)
                Put(channel, 0, -10000.0F, -10000.0F, 0.0F, 0.0F, 100.0F, 100.0F, 10000.0F, 10000.0F)
                Put(channel, 192, -10000.0F, 10000.0F, If(channel = 0, 0.0F, -10000.0F), If(channel = 0, 0.0F, 10000.0F), 0S, 0S, CShort(If(channel = 0, 4, 0)), 0S, "VALNOTRA1720    **      ")
                Put(channel, 240, 0.0F, 100.0F, 21.5F, 12.0F, 4.0F, 20.0F, 100000.0F, 0.0F, 0S, CShort(channel), CShort(channel))
                Put(channel, 352, 10.0F)
                Put(channel, 392, -limit, limit, -limit, limit)
                Put(channel, 432, Space(20))
            Next
        ElseIf PID = &H8A1 AndAlso Version = 288 Then
            ' VALNOTRA160M: input floats, the link ranges, signals 0-10 V (link 3 4-20 mA) and error
            ' levels, sources and signals, blank tag and cal date.
            Put(0, 0, 0.0F, 1.0F, 0.0F, 1.0F)
            Put(0, 68, 1S)
            Put(0, 96, 0.0F, 10.0F, 0.0F, 0.0F, 100.0F, 90.0F, 50.0F, 20.0F, 0.0F, 0.0F, 0.0F, 0.0F, 10.0F, 10.0F, 10.0F, 10.0F, 10.5F, 10.5F, 10.5F, 10.5F)
            Put(0, 176, 0.0F, -30.0F, 0.0F, -30.0F, 50.0F, 70.0F, 50.0F, 70.0F, 0.0F, 0.0F, 4.0F, 0.0F, 10.0F, 10.0F, 20.0F, 10.0F, 10.5F, 10.5F, 21.5F, 10.5F)
            Put(0, 256, 0S, 0S, 2S, 3S, 0S, 0S, 0S, 0S, 1S, 1S, 2S, 2S, 0S, 0S, 0S, 0S, Space(30))
        ElseIf PID = &H8A1 Then
            ' VALNOTRA160: input floats and RH correction points, the channel ranges, 4-20 mA signals
            ' and 21.5 mA error levels, sources and signals, blank tag and cal date.
            Put(0, 0, 0.0F, 1.0F, 0.0F, 1.0F, 50.0F, 25.0F, -1.0F, -1.0F, 11.0F, 11.0F, 50.0F, 50.0F, 75.0F, 75.0F, 101.0F, 101.0F)
            Put(0, 96, 0.0F, 10.0F, 0.0F, 0.0F, 100.0F, 90.0F, 50.0F, 20.0F, 4.0F, 4.0F, 4.0F, 4.0F, 20.0F, 20.0F, 20.0F, 20.0F, 21.5F, 21.5F, 21.5F, 21.5F)
            Put(0, 176, 0.0F, -30.0F, 0.0F, -25.0F, 50.0F, 70.0F, 100.0F, 75.0F, 4.0F, 4.0F, 4.0F, 4.0F, 20.0F, 20.0F, 20.0F, 20.0F, 21.5F, 21.5F, 21.5F, 21.5F)
            Put(0, 256, 0S, 0S, 2S, 3S, 0S, 0S, 0S, 0S, 1S, 1S, 1S, 1S, 0S, 0S, 0S, 0S, Space(30))
        End If
    End Sub

    ''' <summary>Lays values (Single: 4 bytes, Short: 2, String: its characters) one after another into
    ''' the configuration block of channel from offset.</summary>
    Private Sub Put(ByVal channel As Integer, ByVal offset As Integer, ByVal ParamArray values() As Object)
        For Each v As Object In values
            Dim bytes() As Byte = If(TypeOf v Is String, Text.Encoding.ASCII.GetBytes(CStr(v)), If(TypeOf v Is Short, BitConverter.GetBytes(CShort(v)), BitConverter.GetBytes(CSng(v))))
            bytes.CopyTo(Image(channel, 1), offset)
            offset += bytes.Length
        Next
    End Sub

    ''' <summary>The output preset the device drives on channel (0 or 1), NaN when none was set.</summary>
    Public Function Preset(ByVal channel As Integer) As Single
        Return If(presets.ContainsKey(channel), presets(channel), Single.NaN)
    End Function

    ''' <summary>USB device IDs of the attached simulated HID device (empty when none).</summary>
    Public Function DeviceIDs() As ArrayList
        Dim list As New ArrayList
        If PID <> 0 Then list.Add("HID\VID_2047&PID_" & Hex(PID).PadLeft(4, "0"c) & "\SIM0001")
        Return list
    End Function

    Private Sub Post(ByVal method As String, ByVal ParamArray args() As Object)
        Dim h As Object = host
        If h IsNot Nothing Then Run(h, Sub() CallByName(h, method, CallType.Method, args))
    End Sub

    Private Sub Run(ByVal h As Object, ByVal call_it As Action)
        Dim c As Control = TryCast(h, Control)
        If c IsNot Nothing AndAlso c.IsHandleCreated Then
            c.BeginInvoke(call_it)
        Else
            Threading.Tasks.Task.Delay(20).ContinueWith(Sub(t) call_it())
        End If
    End Sub

    ''' <summary>As the DLL does for each input report: calls the host form's OnRead, whose hidRead reads that report.</summary>
    Private Sub PostRead(ByVal report() As Byte)
        Dim h As Object = host
        If h Is Nothing Then Exit Sub
        Run(h, Sub()
                   delivering = report
                   CallByName(h, "OnRead", CallType.Method, PID)
                   delivering = Nothing
               End Sub)
    End Sub

    Public Sub ConnectToHID(ByVal form As Object)
        host = form
        If PID = 0 Then Exit Sub
        Post("OnPlugged", PID)
        Post("OnChanged")
    End Sub

    Public Sub DisconnectFromHID()
        host = Nothing
        reports.Clear()
    End Sub

    Public Function hidGetHandle(ByVal vendor As Integer, ByVal product As Integer) As Integer
        Return If(PID <> 0 AndAlso vendor = VID AndAlso product = PID, PID, 0)
    End Function

    Public Function hidGetVendorID(ByVal handle As Integer) As Integer
        Return If(handle <> 0 AndAlso handle = PID, VID, 0)
    End Function

    Public Function hidGetProductID(ByVal handle As Integer) As Integer
        Return If(handle <> 0 AndAlso handle = PID, PID, 0)
    End Function

    Public Function hidGetVersion(ByVal handle As Integer) As Integer
        Return If(handle <> 0 AndAlso handle = PID, Version, 0)
    End Function

    Public Sub hidSetReadNotify(ByVal handle As Integer, ByVal notify As Boolean)
        readNotify = notify AndAlso handle <> 0
        Do While readNotify AndAlso reports.Count > 0
            PostRead(reports.Dequeue())
        Loop
    End Sub

    ''' <summary>Copies the input report OnRead was called for into the buffer whose first element is passed.</summary>
    Public Function hidRead(ByVal handle As Integer, ByRef first As Byte) As Boolean
        If handle = 0 OrElse delivering Is Nothing Then Return False
        For i As Integer = 0 To 63
            Unsafe.Add(first, i) = delivering(i)
        Next
        delivering = Nothing
        Return True
    End Function

    ''' <summary>Sends one 64-byte output report (62 message bytes from index 2).</summary>
    Public Function hidWriteEx(ByVal vendor As Integer, ByVal product As Integer, ByRef first As Byte) As Boolean
        If hidGetHandle(vendor, product) = 0 Then Return False
        For i As Integer = 2 To 63
            incoming.Add(Unsafe.Add(first, i))
        Next
        If incoming.Count >= 558 Then
            Dim message() As Byte = incoming.GetRange(0, 558).ToArray()
            incoming.Clear()
            Answer(message)
        End If
        Return True
    End Function

    Private Function CrcOk(ByVal m() As Byte, ByVal start As Integer, ByVal last As Integer, ByVal at As Integer) As Boolean
        Return SimDevice.Crc16(m, start, last - start + 1) = m(at) * 256 + m(at + 1)
    End Function

    ''' <summary>The bytes of block of channel as the device holds them (zeros until written).</summary>
    Private Function Image(ByVal channel As Integer, ByVal block As Integer) As Byte()
        Dim key As Integer = channel * 65536 + block
        If Not images.ContainsKey(key) Then images(key) = New Byte(546) {}
        Return images(key)
    End Function

    Private Function LiveFloat(ByVal i As Integer) As Single
        Return CSng(10 * (i + 1) + Math.Sin(DateTime.Now.TimeOfDay.TotalSeconds / 10 + i))
    End Function

    Private Sub Answer(ByVal m() As Byte)
        If Not (CrcOk(m, 0, 199, 551) AndAlso CrcOk(m, 200, 399, 553) AndAlso CrcOk(m, 400, 549, 555)) Then Exit Sub
        Dim r(557) As Byte, key As Integer = m(0) * 65536 + m(2) * 256 + m(3)
        r(0) = m(0)
        Select Case m(1)
            Case 104
                r(1) = &H68
                Dim count As Integer = Math.Min(m(4) * 256 + m(5), 547)
                If key Mod 65536 = 0 Then
                    For i As Integer = 0 To count \ 4 - 1
                        BitConverter.GetBytes(LiveFloat(i)).CopyTo(r, 4 + i * 4)
                    Next
                    ' Process value 10 of a VALNOTRA17x0 channel: 1 while a preset fixes its output.
                    If PID <> &H8A1 AndAlso count >= 44 Then BitConverter.GetBytes(If(presets.ContainsKey(m(0)), 1.0F, 0.0F)).CopyTo(r, 44)
                ElseIf images.ContainsKey(key) Then
                    Array.Copy(images(key), 0, r, 4, count)
                End If
            Case 123
                images(key) = m.Skip(7).Take(547).ToArray()
                r(1) = &HFA : r(2) = 1
            Case Else
                Dim value As Single = BitConverter.ToSingle(m, 7)
                Select Case m(1)
                    Case 23
                        presets(m(0)) = value
                    Case 24
                        ' VALNOTRA160: one table of both channels read from channel 1, the point is its
                        ' entry; VALNOTRA17x0: each channel's own output table.
                        If PID = &H8A1 AndAlso m(5) < 32 Then
                            BitConverter.GetBytes(value).CopyTo(Image(0, 2), m(5) * 4)
                        ElseIf m(5) < outputCalEntry.Length Then
                            BitConverter.GetBytes(value).CopyTo(Image(m(0), 2), 64 + outputCalEntry(m(5)) * 4)
                        End If
                    Case 25
                        If m(7) < 16 Then BitConverter.GetBytes(LiveFloat(1)).CopyTo(Image(m(0), 2), m(7) * 4)
                    Case 32
                        Array.Copy(m, 7, Image(0, 4), 48, 16)
                    Case 33
                        Array.Copy(m, 7, Image(0, 4), 0, 6)
                End Select
                r(1) = m(1) Or &H80 : r(2) = 1
        End Select
        For Each part In {(0, 199, 551), (200, 399, 553), (400, 549, 555)}
            Dim c As Integer = SimDevice.Crc16(r, part.Item1, part.Item2 - part.Item1 + 1)
            r(part.Item3) = CByte(c >> 8) : r(part.Item3 + 1) = CByte(c And &HFF)
        Next
        For i As Integer = 0 To 8
            Dim report(63) As Byte
            report(1) = 62
            Array.Copy(r, i * 62, report, 2, 62)
            If readNotify Then PostRead(report) Else reports.Enqueue(report)
        Next
    End Sub

End Module
