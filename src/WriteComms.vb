''' <summary>
''' Builds 558-byte command frames in the shared dataOutBuff and sends them to a HID device chosen
''' by vendor and product ID. Each public writer except write_device_block first clears the buffer.
''' It then sets header bytes 0–6, where byte 0 is usually channel minus one, and fills a payload
''' from offset 7, either inline or through one of the Send_*_To_DataBuffer_out fillers. It then
''' calls write_data and sleeps 20 ms. write_data stores three CRCs at 551–556 and streams the whole
''' buffer as nine 64-byte reports, so every filler must run before it.
''' </summary>
Module WriteComms
    ''' <summary>
    ''' Clears the frame and sets a header with 1 in byte 3 and 255 in byte 6. It then copies the
    ''' DATA_1 or DATA_2 record into the payload before sending. Channel 1 gives byte 0 = 0 and
    ''' channel 2 gives 1. Channel 0 makes channel - 1 evaluate to -1, CByte throws, and no handler
    ''' catches it here.
    ''' </summary>
    Public Sub write_config(ByVal channel As Byte, ByVal VID As Long, ByVal PID As Long)
        Dim i As Integer
        ' Zeroing all 558 bytes means any region the filler leaves untouched goes out as zeros.
        ' With a channel other than 1 or 2, that is the whole payload.
        For i = 0 To 557
            dataOutBuff(i) = 0
        Next i
        dataOutBuff(0) = CByte(channel - 1)
        dataOutBuff(1) = 123
        dataOutBuff(2) = 0
        dataOutBuff(3) = 1
        dataOutBuff(4) = 2
        dataOutBuff(5) = 0
        dataOutBuff(6) = 255
        Send_DATA_To_DataBuffer_out(channel)
        ' The Boolean from write_data is not inspected, so this Sub gives the caller no sign of a
        ' refused report; the 20 ms sleep happens either way.
        write_data(VID, PID)
        Threading.Thread.Sleep(20)
    End Sub
    ''' <summary>
    ''' Rewrites only header bytes 0–6, putting the given block number in byte 3. Bytes 7 onward
    ''' keep whatever an earlier fill left in dataOutBuff, so that content is resent with fresh CRCs
    ''' computed by write_data.
    ''' </summary>
    Public Sub write_device_block(ByVal channel As Byte, ByVal VID As Long, ByVal PID As Long, ByVal block As Byte)
        dataOutBuff(0) = CByte(channel - 1)
        dataOutBuff(1) = 123
        dataOutBuff(2) = 0
        dataOutBuff(3) = block
        dataOutBuff(4) = 2
        dataOutBuff(5) = 0
        dataOutBuff(6) = 255
        write_data(VID, PID)
        Threading.Thread.Sleep(20)
    End Sub
    ''' <summary>
    ''' Sends a one-byte payload: byte 6 is 1 and the point index sits at byte 7, with 25 in header
    ''' byte 1.
    ''' </summary>
    Public Sub self_cal(ByVal channel As Byte, ByVal point As Byte, ByVal VID As Long, ByVal PID As Long)
        Dim i As Integer
        For i = 0 To 557
            dataOutBuff(i) = 0
        Next i
        dataOutBuff(0) = CByte(channel - 1)
        dataOutBuff(1) = 25
        dataOutBuff(2) = 0
        dataOutBuff(3) = 0
        dataOutBuff(4) = 0
        dataOutBuff(5) = 1
        dataOutBuff(6) = 1
        dataOutBuff(7) = point
        write_data(VID, PID)
        Threading.Thread.Sleep(20)
    End Sub
    ''' <summary>
    ''' Puts the point index in byte 5 and a four-byte float built from value at bytes 7–10. Byte 6
    ''' is 4, matching those four payload bytes.
    ''' </summary>
    Public Sub write_cal(ByVal channel As Byte, ByVal point As Byte, ByVal value As Decimal, ByVal VID As Long, ByVal PID As Long)
        Dim i As Integer
        For i = 0 To 557
            dataOutBuff(i) = 0
        Next i
        dataOutBuff(0) = CByte(channel - 1)
        dataOutBuff(1) = 24
        dataOutBuff(2) = 0
        dataOutBuff(3) = 0
        dataOutBuff(4) = 0
        dataOutBuff(5) = point
        dataOutBuff(6) = 4
        LoadFloat2ByteArray(value, CShort(7), dataOutBuff)
        write_data(VID, PID)
        Threading.Thread.Sleep(20)
    End Sub
    ''' <summary>
    ''' Same frame shape as write_cal, but with a fixed 1 in byte 5 and 23 in byte 1, so only the
    ''' float at bytes 7–10 varies with the arguments.
    ''' </summary>
    Public Sub write_preset(ByVal channel As Byte, ByVal value As Decimal, ByVal VID As Long, ByVal PID As Long)
        Dim i As Integer
        For i = 0 To 557
            dataOutBuff(i) = 0
        Next i
        dataOutBuff(0) = CByte(channel - 1)
        dataOutBuff(1) = 23
        dataOutBuff(2) = 0
        dataOutBuff(3) = 0
        dataOutBuff(4) = 0
        dataOutBuff(5) = 1
        dataOutBuff(6) = 4
        LoadFloat2ByteArray(value, CShort(7), dataOutBuff)
        write_data(VID, PID)
        Threading.Thread.Sleep(20)
    End Sub

    ''' <summary>
    ''' Seals and transmits the current dataOutBuff, so callers must have filled the header and
    ''' payload first. Returns True only when hidWriteEx accepted all nine reports. It returns False
    ''' on the first refused report or on any runtime error.
    ''' </summary>
    Public Function write_data(ByVal RequestedVid As Long, ByVal RequestedPid As Long)
        On Error GoTo error_out
        ' While a send is under way dataReceived holds 558. It goes back to 0 only after the ninth
        ' report succeeds, so an early return or an error leaves it at 558.
        dataReceived = 558 'reset the banked received data
        messageToRead = False
        Dim crc As Long
        Dim c As Short
        Dim i As Byte
        Dim output As Boolean = True
        c = 0
        'crc

        crc = Generate_CRC(dataOutBuff, 0, 199)
        ' CRCs over the ranges 0–199, 200–399 and 400–549, as passed to Generate_CRC, are stored
        ' as two-byte values at 551, 553 and 555. They must be written after the payload is
        ' complete and before the loop, because bytes 551–556 travel in the last report. A field
        ' that straddles 199/200, such as CH2_High_Range at 199–214, is split across two checks.
        TransfertwoByteInterger2ByteArray_2(crc, CShort(551), dataOutBuff)
        crc = Generate_CRC(dataOutBuff, 200, 399)
        TransfertwoByteInterger2ByteArray_2(crc, CShort(553), dataOutBuff)
        crc = Generate_CRC(dataOutBuff, 400, 549)
        TransfertwoByteInterger2ByteArray_2(crc, CShort(555), dataOutBuff)

        ' Nine reports of 62 data bytes carry exactly 558 bytes: c runs 0–61 in the first report,
        ' 62–123 in the second and 496–557 in the ninth. Bytes 0 and 1 of every report are fixed
        ' at 63 and 62, so BufferOut needs 64 bytes.
        For i = 1 To 9
            BufferOut(0) = 63
            BufferOut(1) = 62
            Dim t As Byte
            For t = 2 To 63
                BufferOut(t) = dataOutBuff(c)
                c = c + 1
            Next t
            output = hidWriteEx(RequestedVid, RequestedPid, BufferOut(0))
            ' Stops at the first refused report, so the device may already hold part of the frame
            ' when False comes back.
            If output = False Then Return output
        Next i
        dataReceived = 0 'reset the banked received data
        messageToRead = False
        Return output
error_out:
        output = False
        Return output
    End Function

    ''' <summary>
    ''' Serialises the DATA_1 (channel 1) or DATA_2 (channel 2) record into payload offsets 7–458.
    ''' The order is 48 inputLin floats at 7–198, four inputValue floats at 199–214, four two-byte
    ''' inputInt values at 215–222, the two strings, alternating float and int groups from 247 to
    ''' 438, and the tag string at 439. Any other channel writes nothing.
    ''' </summary>
    Public Sub Send_DATA_To_DataBuffer_out(ByVal channel As Byte)
        On Error GoTo error_out
        Dim j As Integer
        If channel = 1 Then
            For j = 0 To 47
                ' Each float takes four bytes, so entry j lands at 7 + 4j. For example, j = 47
                ' gives 195–198, ending just before inputValue at 199.
                LoadFloat2ByteArray(DATA_1.inputLin(j), CShort(7 + (j * 4)), dataOutBuff)
            Next
            For j = 0 To 3
                LoadFloat2ByteArray(DATA_1.inputValue(j), CShort(199 + (j * 4)), dataOutBuff)
            Next j
            For j = 0 To 3
                TransfertwoByteInterger2ByteArray(DATA_1.inputInt(j), CShort(215 + (j * 2)), dataOutBuff)
            Next
            LoadString2ByteArray(DATA_1.inputString, CShort(20), CShort(223), dataOutBuff)
            LoadString2ByteArray(DATA_1.unitsString, 8, CShort(239), dataOutBuff)
            For j = 0 To 7
                ' From here the groups alternate between eight floats (32 bytes) and eight
                ' two-byte ints (16 bytes). outAnaValue takes 247–278, outAnaInt 279–294 and
                ' outTripValue 295–326, continuing up to expantionInt at 423–438.
                LoadFloat2ByteArray(DATA_1.outAnaValue(j), 247 + (j * 4), dataOutBuff)
            Next j
            For j = 0 To 7
                TransfertwoByteInterger2ByteArray(DATA_1.outAnaInt(j), CShort(279 + (j * 2)), dataOutBuff)
            Next
            For j = 0 To 7
                LoadFloat2ByteArray(DATA_1.outTripValue(j), CShort(295 + (j * 4)), dataOutBuff)
            Next
            For j = 0 To 7
                TransfertwoByteInterger2ByteArray(DATA_1.outTripInt(j), CShort(327 + (j * 2)), dataOutBuff)
            Next
            For j = 0 To 7
                LoadFloat2ByteArray(DATA_1.mathValue(j), CShort(343 + (j * 4)), dataOutBuff)
            Next
            For j = 0 To 7
                TransfertwoByteInterger2ByteArray(DATA_1.commsInt(j), CShort(375 + (j * 2)), dataOutBuff)
            Next
            For j = 0 To 7
                LoadFloat2ByteArray(DATA_1.expansionValue(j), CShort(391 + (j * 4)), dataOutBuff)
            Next
            For j = 0 To 7
                TransfertwoByteInterger2ByteArray(DATA_1.expantionInt(j), CShort(423 + (j * 2)), dataOutBuff)
            Next
            LoadString2ByteArray(DATA_1.tag_number, CShort(20), CShort(439), dataOutBuff)
        ElseIf channel = 2 Then
            For j = 0 To 47
                LoadFloat2ByteArray(DATA_2.inputLin(j), CShort(7 + (j * 4)), dataOutBuff)
            Next
            For j = 0 To 3
                LoadFloat2ByteArray(DATA_2.inputValue(j), CShort(199 + (j * 4)), dataOutBuff)
            Next j
            For j = 0 To 3
                TransfertwoByteInterger2ByteArray(DATA_2.inputInt(j), CShort(215 + (j * 2)), dataOutBuff)
            Next
            LoadString2ByteArray(DATA_2.inputString, CShort(20), CShort(223), dataOutBuff)
            LoadString2ByteArray(DATA_2.unitsString, 8, CShort(239), dataOutBuff)
            For j = 0 To 7
                LoadFloat2ByteArray(DATA_2.outAnaValue(j), 247 + (j * 4), dataOutBuff)
            Next j
            For j = 0 To 7
                TransfertwoByteInterger2ByteArray(DATA_2.outAnaInt(j), CShort(279 + (j * 2)), dataOutBuff)
            Next
            For j = 0 To 7
                LoadFloat2ByteArray(DATA_2.outTripValue(j), CShort(295 + (j * 4)), dataOutBuff)
            Next
            For j = 0 To 7
                TransfertwoByteInterger2ByteArray(DATA_2.outTripInt(j), CShort(327 + (j * 2)), dataOutBuff)
            Next
            For j = 0 To 7
                LoadFloat2ByteArray(DATA_2.mathValue(j), CShort(343 + (j * 4)), dataOutBuff)
            Next
            For j = 0 To 7
                TransfertwoByteInterger2ByteArray(DATA_2.commsInt(j), CShort(375 + (j * 2)), dataOutBuff)
            Next
            For j = 0 To 7
                LoadFloat2ByteArray(DATA_2.expansionValue(j), CShort(391 + (j * 4)), dataOutBuff)
            Next
            For j = 0 To 7
                TransfertwoByteInterger2ByteArray(DATA_2.expantionInt(j), CShort(423 + (j * 2)), dataOutBuff)
            Next
            LoadString2ByteArray(DATA_2.tag_number, CShort(20), CShort(439), dataOutBuff)
        Else

        End If
Exit Sub
error_out:
        ' A runtime error in any loader lands here and leaves the buffer partly filled;
        ' write_config still goes on to send it.
        MessageBox.Show("error reading config")
    End Sub

    ''' <summary>
    ''' VALNOTRA160 layout from offset 7: 16 config floats at 7-70, then ints, range and signal floats,
    ''' and source and signal ints up to 294. Tag takes 20 bytes at 295-314, Cal_Date 10 bytes at
    ''' 315-324, and serial_number 10 bytes at 325-334.
    ''' </summary>
    Public Sub Send_VALNOTRA160_DATA_To_DataBuffer_out()
        On Error GoTo error_out
        Dim j As Integer
        ' Fills the payload only. write_config_VALNOTRA160 sets header bytes 0–6 and zeroes the
        ' buffer beforehand, so bytes 335 onward go out as zeros.
        For j = 0 To 15
            LoadFloat2ByteArray(DATA_VALNOTRA160.input_config_floats(j), CShort(7 + (j * 4)), dataOutBuff)
        Next
        For j = 0 To 7
            TransfertwoByteInterger2ByteArray(DATA_VALNOTRA160.config_ints(j), CShort(71 + (j * 2)), dataOutBuff)
        Next
        For j = 0 To 7
            TransfertwoByteInterger2ByteArray(DATA_VALNOTRA160.modbus_ints(j), CShort(87 + (j * 2)), dataOutBuff)
        Next
        For j = 0 To 3
            LoadFloat2ByteArray(DATA_VALNOTRA160.CH1_low_Range(j), CShort(103 + (j * 4)), dataOutBuff)
        Next
        For j = 0 To 3
            LoadFloat2ByteArray(DATA_VALNOTRA160.CH1_High_Range(j), CShort(119 + (j * 4)), dataOutBuff)
        Next
        For j = 0 To 3
            LoadFloat2ByteArray(DATA_VALNOTRA160.CH1_low_Signal(j), CShort(135 + (j * 4)), dataOutBuff)
        Next
        For j = 0 To 3
            LoadFloat2ByteArray(DATA_VALNOTRA160.CH1_High_Signal(j), CShort(151 + (j * 4)), dataOutBuff)
        Next
        For j = 0 To 3
            LoadFloat2ByteArray(DATA_VALNOTRA160.CH1_Error_Signal(j), CShort(167 + (j * 4)), dataOutBuff)
        Next
        For j = 0 To 3
            LoadFloat2ByteArray(DATA_VALNOTRA160.CH2_low_Range(j), CShort(183 + (j * 4)), dataOutBuff)
        Next
        For j = 0 To 3
            LoadFloat2ByteArray(DATA_VALNOTRA160.CH2_High_Range(j), CShort(199 + (j * 4)), dataOutBuff)
        Next
        For j = 0 To 3
            LoadFloat2ByteArray(DATA_VALNOTRA160.CH2_low_Signal(j), CShort(215 + (j * 4)), dataOutBuff)
        Next
        For j = 0 To 3
            LoadFloat2ByteArray(DATA_VALNOTRA160.CH2_High_Signal(j), CShort(231 + (j * 4)), dataOutBuff)
        Next
        For j = 0 To 3
            LoadFloat2ByteArray(DATA_VALNOTRA160.CH2_Error_Signal(j), CShort(247 + (j * 4)), dataOutBuff)
        Next
        For j = 0 To 3
            TransfertwoByteInterger2ByteArray(DATA_VALNOTRA160.CH1_Source(j), CShort(263 + (j * 2)), dataOutBuff)
        Next
        For j = 0 To 3
            TransfertwoByteInterger2ByteArray(DATA_VALNOTRA160.CH1_signal(j), CShort(271 + (j * 2)), dataOutBuff)
        Next
        For j = 0 To 3
            TransfertwoByteInterger2ByteArray(DATA_VALNOTRA160.CH2_Source(j), CShort(279 + (j * 2)), dataOutBuff)
        Next
        For j = 0 To 3
            TransfertwoByteInterger2ByteArray(DATA_VALNOTRA160.CH2_signal(j), CShort(287 + (j * 2)), dataOutBuff)
        Next
        LoadString2ByteArray(DATA_VALNOTRA160.Tag, CShort(20), CShort(295), dataOutBuff)
        LoadString2ByteArray(DATA_VALNOTRA160.Cal_Date, CShort(10), CShort(315), dataOutBuff)
        ' The ten serial bytes are copied one element per buffer byte, with no string conversion
        ' in between.
        dataOutBuff(325) = DATA_VALNOTRA160.serial_number(0)
        dataOutBuff(326) = DATA_VALNOTRA160.serial_number(1)
        dataOutBuff(327) = DATA_VALNOTRA160.serial_number(2)
        dataOutBuff(328) = DATA_VALNOTRA160.serial_number(3)
        dataOutBuff(329) = DATA_VALNOTRA160.serial_number(4)
        dataOutBuff(330) = DATA_VALNOTRA160.serial_number(5)
        dataOutBuff(331) = DATA_VALNOTRA160.serial_number(6)
        dataOutBuff(332) = DATA_VALNOTRA160.serial_number(7)
        dataOutBuff(333) = DATA_VALNOTRA160.serial_number(8)
        dataOutBuff(334) = DATA_VALNOTRA160.serial_number(9)
        Exit Sub
error_out:
        MessageBox.Show("error reading config")
    End Sub

    ''' <summary>
    ''' Uses the same header as write_config, but the payload always comes from the single
    ''' DATA_VALNOTRA160 record; channel only sets byte 0.
    ''' </summary>
    Public Sub write_config_VALNOTRA160(ByVal channel As Byte, ByVal VID As Long, ByVal PID As Long)
        Dim i As Integer
        For i = 0 To 557
            dataOutBuff(i) = 0
        Next i
        dataOutBuff(0) = CByte(channel - 1)
        dataOutBuff(1) = 123
        dataOutBuff(2) = 0
        dataOutBuff(3) = 1
        dataOutBuff(4) = 2
        dataOutBuff(5) = 0
        dataOutBuff(6) = 255
        Send_VALNOTRA160_DATA_To_DataBuffer_out()
        write_data(VID, PID)
        Threading.Thread.Sleep(20)
    End Sub

#Region "VALNOTRA17X0 PROGRAM"
    ''' <summary>
    ''' Sends 128 bytes from cal_hex_buffer, with byte 3 = 2 and byte 6 = 255. Byte 5 = 128,
    ''' matching the payload size.
    ''' </summary>
    Public Sub write_VALNOTRA17x0_cal(ByVal channel As Byte, ByVal VID As Long, ByVal PID As Long)
        Dim i As Integer
        For i = 0 To 557
            dataOutBuff(i) = 0
        Next i
        dataOutBuff(0) = CByte(channel - 1)
        dataOutBuff(1) = 123
        dataOutBuff(2) = 0
        dataOutBuff(3) = 2
        dataOutBuff(4) = 0
        dataOutBuff(5) = 128
        dataOutBuff(6) = 255
        Send_VALNOTRA17x0_CAL_DATA_To_DataBuffer_out(channel)
        write_data(VID, PID)
        Threading.Thread.Sleep(20)
    End Sub
    ''' <summary>
    ''' Channel 1 copies cal_hex_buffer 0–127 into bytes 7–134, and every other channel copies
    ''' 128–255. For channel 2, cal_hex_buffer(128) lands at byte 7, so the source buffer must hold
    ''' 256 bytes.
    ''' </summary>
    Public Sub Send_VALNOTRA17x0_CAL_DATA_To_DataBuffer_out(ByVal channel As Byte)
        On Error GoTo error_out
        Dim j As Integer
        If channel = 1 Then
            For j = 0 To 127
                dataOutBuff(j + 7) = cal_hex_buffer(j)
            Next
        Else
            For j = 0 To 127
                dataOutBuff(j + 7) = cal_hex_buffer(j + 128)
            Next
        End If
        Exit Sub
error_out:
        MessageBox.Show("error reading config")
    End Sub
    ''' <summary>
    ''' Byte 0 is fixed at 0 whatever channel is passed. cal_date is loaded as 16 bytes at 7–22, and
    ''' byte 6 carries that 16.
    ''' </summary>
    Public Sub write_VALNOTRA17x0_cal_date(ByVal channel As Byte, ByVal VID As Long, ByVal PID As Long)
        Dim i As Integer
        For i = 0 To 557
            dataOutBuff(i) = 0
        Next i
        dataOutBuff(0) = 0
        dataOutBuff(1) = 32
        dataOutBuff(2) = 0
        dataOutBuff(3) = 0
        dataOutBuff(4) = 2
        dataOutBuff(5) = 0
        dataOutBuff(6) = 16
        LoadString2ByteArray(cal_date, CShort(16), CShort(7), dataOutBuff)
        write_data(VID, PID)
        Threading.Thread.Sleep(20)
    End Sub
    ''' <summary>
    ''' The payload is six bytes: Serial_Number as a four-byte value at 7–10 and Serial_Number_var
    ''' as two bytes at 11–12, matching byte 6 = 6. Byte 0 is fixed at 0, as in the cal-date write.
    ''' </summary>
    Public Sub write_VALNOTRA17x0_serial_number(ByVal channel As Byte, ByVal VID As Long, ByVal PID As Long)
        Dim i As Integer
        For i = 0 To 557
            dataOutBuff(i) = 0
        Next i
        dataOutBuff(0) = 0
        dataOutBuff(1) = 33
        dataOutBuff(2) = 0
        dataOutBuff(3) = 0
        dataOutBuff(4) = 2
        dataOutBuff(5) = 0
        dataOutBuff(6) = 6
        ' CInt throws on a Serial_Number outside the Int32 range. With no handler in this Sub, the
        ' exception reaches the caller before anything is sent.
        LoadLong2ByteArray(CInt(Serial_Number), CShort(7), dataOutBuff, False)
        TransfertwoByteInterger2ByteArray(Serial_Number_var, CShort(11), dataOutBuff)
        write_data(VID, PID)
        Threading.Thread.Sleep(20)
    End Sub
#End Region
End Module
