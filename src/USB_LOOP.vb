''' <summary>
''' Comms layer of the USB loop cable (loop-powered probes and transmitters): builds each command
''' frame, sends it through the FTDI driver and decodes the reply.
''' A request is FF FF FF FF (preamble), STX, command, length, payload, CRC low, CRC high, the CRC
''' (Generate_Send_BLOCK_CRC) covering command to payload. A reply is STX, code, length, data, CRC
''' low, CRC high, the CRC (CRC_BLOCK_OK) covering code to data, so data starts at index 3. Codes:
''' 32 calibration, 33 configuration, 34 process data, 10 ACK, 5 error (Is_Error).
''' </summary>
Module USB_LOOP

    ''' <summary>
    ''' Flow-control settings in D2XX flag form; each value is a separate bit.
    ''' </summary>
    Public Enum FT_Flow_Control
        FT_FLOW_NONE = &H0
        FT_FLOW_RTS_CTS = &H100
        FT_FLOW_DTR_DSR = &H200
        FT_FLOW_XON_XOFF = &H400
    End Enum

    ''' <summary>
    ''' Start byte that follows the preamble in every request and opens every reply. Send_Bytes
    ''' ignores incoming bytes until it sees one.
    ''' </summary>
    Public Const LOOP_STX As Byte = 2
    ''' <summary>
    ''' Count of FF bytes ahead of STX. Every frame offset in Generate_message_to_Send is measured
    ''' from it.
    ''' </summary>
    Private Const PREAMBLE As Integer = 4

    ''' <summary>
    ''' Shows one modal box combining place, description, number and extra text. Loop_Command's
    ''' error handler calls it after closing the port.
    ''' </summary>
    Public Sub RaiseError(ByVal number As Long, ByVal description As String, ByVal where As String, ByVal extra As String)
        MsgBox(where & ": " & description & " (" & number & ") " & extra, MsgBoxStyle.Exclamation, "Comms error")
    End Sub

    ''' <summary>Reply window in ms: loop-powered devices behind the USBCON cable answer slower.</summary>
    Public Function detect_comms(ByVal dSerial As String) As Integer
        Return If(dSerial.StartsWith("USBCON"), 1000, 500)
    End Function

    ''' <summary>Turns the payload in RxData (none when empty) into a request frame, in place.</summary>
    Public Function Generate_message_to_Send(ByVal command As Globals.VALNOTRA_COMMANDS, ByRef RxData() As Byte) As Globals.FT_ERRORS
        ' UBound of an empty array such as {} is -1, so n is 0 when there is no payload. A
        ' four-byte float payload gives n = 4.
        Dim n As Integer = UBound(RxData) + 1
        ' The length travels in a single byte, so a payload over 255 bytes cannot be framed.
        If n > 255 Then Return Globals.FT_ERRORS.FT_INVALID_PARAMETER
        ' The bound makes PREAMBLE + n + 5 bytes: 4 FF, STX, command, length, n payload bytes and
        ' 2 CRC bytes. For n = 4 that is 13 bytes, with the CRC at indexes 11 and 12.
        Dim frame(PREAMBLE + n + 4) As Byte
        For i As Integer = 0 To PREAMBLE - 1
            frame(i) = &HFF
        Next
        frame(PREAMBLE) = LOOP_STX
        frame(PREAMBLE + 1) = command
        ' The earlier limit guarantees n fits in this byte.
        frame(PREAMBLE + 2) = n
        If n > 0 Then Array.Copy(RxData, 0, frame, PREAMBLE + 3, n)
        ' PREAMBLE + 2 + n is the index of the last payload byte, or of the length byte when n is
        ' 0. That index ends the CRC range, and the two bytes after it stay free for the CRC.
        crc.Generate_Send_BLOCK_CRC(frame, PREAMBLE + 2 + n, True)
        ' The caller's array is replaced by the whole frame, so the bare payload is gone
        ' afterwards. Loop_Command then hands this same variable to Send_Bytes.
        RxData = frame
        Return Globals.FT_ERRORS.FT_OK
    End Function

    ''' <summary>
    ''' Sends the frame on the open port and waits reply_window ms for a reply, three times at most;
    ''' a reply with a good CRC replaces RxData. A bad CRC gives FT_RECEIVED_BAD_CRC at once when
    ''' flag_crc_errors, otherwise the request is sent again.
    ''' </summary>
    Public Function Send_Bytes(ByRef RxData() As Byte, ByVal flag_crc_errors As Boolean, ByVal reply_window As Integer) As Globals.FT_ERRORS
        ' The largest reply is 255 data bytes plus 5 framing bytes, 260 in all. reply collects the
        ' bytes across reads, starting at the first STX.
        Dim buffer(280) As Byte, got As Integer, reply As New List(Of Byte)
        For attempt As Integer = 1 To 3
            ' Purging both queues before each attempt throws away leftovers and late replies from
            ' earlier exchanges, so the scan below starts clean.
            d2xx.FT_Purge(d2xx.FT_Handle, d2xx.FT_PURGE_RX Or d2xx.FT_PURGE_TX)
            ' Assigning to the function name sets the return value. A failed send is returned at
            ' once, without a retry.
            Send_Bytes = SendOutBytesDirect(RxData)
            If Send_Bytes <> Globals.FT_ERRORS.FT_OK Then Return Send_Bytes
            reply.Clear()
            ' Each attempt gets its own window, measured from after its send. With 500 ms and
            ' three attempts, a silent device takes about 1.5 s to give FT_TIMEOUT.
            Dim deadline As Date = Now.AddMilliseconds(reply_window)
            While Now < deadline
                d2xx.FT_GetQueueStatus(d2xx.FT_Handle, got)
                If got > 0 Then
                    d2xx.FT_Read_Bytes(d2xx.FT_Handle, buffer(0), 262, got)
                    For i As Integer = 0 To got - 1
                        ' Bytes before the first STX are dropped, such as noise or stray FF bytes.
                        ' Once collecting has begun, every byte is kept, including STX values
                        ' inside the data.
                        If reply.Count > 0 Or buffer(i) = LOOP_STX Then reply.Add(buffer(i))
                    Next
                End If
                ' A frame is the length byte plus 5 bytes: STX, code, length, data and two CRC
                ' bytes. A length of 40 needs 45 bytes. The count test runs first, so reply(2)
                ' exists; bytes past the frame are left out.
                If reply.Count >= 5 AndAlso reply.Count >= reply(2) + 5 Then
                    Dim frame() As Byte = reply.GetRange(0, reply(2) + 5).ToArray()
                    ' Only the frame cut from reply is checked. Trailing bytes after it never
                    ' reach the CRC test or the caller.
                    If crc.CRC_BLOCK_OK(frame, frame.Length - 1) Then
                        RxData = frame
                        Return Globals.FT_ERRORS.FT_OK
                    End If
                    ' Loop_Command always passes True, so there a corrupt reply ends the exchange.
                    ' Otherwise Exit While moves to the next attempt, which purges and resends.
                    If flag_crc_errors Then Return Globals.FT_ERRORS.FT_RECEIVED_BAD_CRC
                    Exit While
                End If
                ' Polls in 10 ms steps until the window closes.
                d2xx.Sleep(10)
            End While
        Next
        ' Reached after three attempts with no valid frame, including three bad CRCs when
        ' flag_crc_errors is False.
        Return Globals.FT_ERRORS.FT_TIMEOUT
    End Function

    ''' <summary>
    ''' One exchange with its own open and close: sends command with payload, and checks the reply
    ''' for an error frame and for reply_code. reply holds the reply frame.
    ''' </summary>
    Private Function Loop_Command(ByVal dSerial As String, ByVal command As Globals.VALNOTRA_COMMANDS, ByVal payload() As Byte, ByVal reply_code As Byte, Optional ByRef reply() As Byte = Nothing) As Globals.FT_ERRORS
        ' A runtime error, such as indexing a reply too short for the caller, jumps to err_sub.
        ' The function then returns whatever value was last assigned to it.
        On Error GoTo err_sub
        ' reply starts as the payload because the frame is built in place and later overwritten by
        ' the reply. The payload array's contents are only read, never changed.
        reply = payload
        ' Each later step runs only if every earlier one returned FT_OK, so the first failure code
        ' is what the caller gets.
        Loop_Command = Open_Port_For_fast_Communications(dSerial)
        If Loop_Command = Globals.FT_ERRORS.FT_OK Then Loop_Command = Generate_message_to_Send(command, reply)
        If Loop_Command = Globals.FT_ERRORS.FT_OK Then Loop_Command = Send_Bytes(reply, True, detect_comms(dSerial))
        If Loop_Command = Globals.FT_ERRORS.FT_OK Then Loop_Command = Is_Error(reply)
        ' The reply code must match what the caller expects: 33 configuration, 34 process, 32
        ' calibration, 10 ACK for writes. A valid frame with another code becomes FT_IO_ERROR.
        If Loop_Command = Globals.FT_ERRORS.FT_OK AndAlso reply(1) <> reply_code Then Loop_Command = Globals.FT_ERRORS.FT_IO_ERROR
        ' The port is closed on every normal path, so each command opens it afresh and commands
        ' never share an open port.
        Close_Port()
        Exit Function
err_sub:
        Close_Port()
        RaiseError(Err.Number, Err.Description, "Command " & command.ToString(), "")
    End Function

    Private Function Float_Payload(ByVal value As Single) As Byte()
        Dim b(3) As Byte
        LoadFloat2ByteArray(value, 0, b)
        Return b
    End Function

    '------------------------------------------------------------------------------ TTx200 (TTR/TTC/HTR, VALNOTRA206TH/CW)

    ''' <summary>FT_OK when the attached device answers model_code (19 TTR/HTR, 24 TTC/HTC, 190, 230 ...).</summary>
    Public Function Command_READ_TTx200_MODEL(ByVal dSerial As String, ByVal model_code As Integer, ByVal ID_type As Integer) As Globals.FT_ERRORS
        Dim reply() As Byte
        ' ID_type goes out as a single payload byte. The model code is the first data byte of the
        ' configuration reply, at index 3.
        Command_READ_TTx200_MODEL = Loop_Command(dSerial, Globals.VALNOTRA_COMMANDS.cidentify, {CByte(ID_type)}, 33, reply)
        If Command_READ_TTx200_MODEL = Globals.FT_ERRORS.FT_OK AndAlso reply(3) <> model_code Then Command_READ_TTx200_MODEL = Globals.FT_ERRORS.FT_DEVICE_NOT_FOUND
    End Function

    ''' <summary>Input block (236 bytes, the layout of USB_FTDI's &amp;HE000) then output block (64, of &amp;H1000).</summary>
    Public Function Command_READ_TTx200_CONFIG(ByVal dSerial As String, ByRef CAL As CONFIG_BLOCK) As Globals.FT_ERRORS
        Dim r() As Byte
        ' ReDim Preserve sizes the arrays to 48, 4, 4, 8 and 4 elements and keeps any values
        ' already there. A failed read therefore leaves them as they were.
        ReDim Preserve CAL.fp(47), CAL.config_input_float(3), CAL.config_input_byte(3), CAL.config_output_floats(7), CAL.config_output_int(3)
        Command_READ_TTx200_CONFIG = Loop_Command(dSerial, Globals.VALNOTRA_COMMANDS.cREAD_BLOCK_INPUT_CONFIG, {}, 33, r)
        If Command_READ_TTx200_CONFIG <> Globals.FT_ERRORS.FT_OK Then Exit Function
        For i As Integer = 0 To 47
            ' Data starts at index 3, so float i sits at 3 + 4i. For example, fp(47) is read from
            ' 191 to 194.
            CAL.fp(i) = TransferByteArray2Float(3 + i * 4, r)
        Next
        For i As Integer = 0 To 3
            ' Each read offset is the write offset in Command_SET_TTx200_CONFIG plus 3: floats 192
            ' to 195, integers 208 to 211.
            CAL.config_input_float(i) = TransferByteArray2Float(195 + i * 4, r)
            CAL.config_input_byte(i) = TransferByteArray2twoByteInterger(211 + i * 2, r)
        Next
        ' The 16-byte title spans 219 to 234 and the 4-byte units span 235 to 238. Byte 238 is the
        ' last of the 236-byte block that starts at 3.
        CAL.title = TransferByteArray2String(219, 234, r, False, False)
        CAL.units = TransferByteArray2String(235, 238, r, False, False)
        ' r is reused for the output block. If this second exchange fails, CAL already holds the
        ' new input fields with the old output fields.
        Command_READ_TTx200_CONFIG = Loop_Command(dSerial, Globals.VALNOTRA_COMMANDS.cREAD_BLOCK_OUTPUT_CONFIG, {}, 33, r)
        If Command_READ_TTx200_CONFIG <> Globals.FT_ERRORS.FT_OK Then Exit Function
        For i As Integer = 0 To 7
            ' Output layout: eight floats at 3 to 34, four two-byte integers at 35 to 42, then the
            ' 20-byte tag at 43 to 62.
            CAL.config_output_floats(i) = TransferByteArray2Float(3 + i * 4, r)
        Next
        For i As Integer = 0 To 3
            CAL.config_output_int(i) = TransferByteArray2twoByteInterger(35 + i * 2, r)
        Next
        CAL.tag_number = TransferByteArray2String(43, 62, r, False, False)
    End Function

    Public Function Command_SET_TTx200_CONFIG(ByVal dSerial As String, ByVal CAL As CONFIG_BLOCK) As Globals.FT_ERRORS
        ' Filled in rising order: LoadFloat2ByteArray also clears the 4 bytes after its float.
        Dim b(235) As Byte, o(63) As Byte
        For i As Integer = 0 To 47
            LoadFloat2ByteArray(CAL.fp(i), i * 4, b)
        Next
        For i As Integer = 0 To 3
            LoadFloat2ByteArray(CAL.config_input_float(i), 192 + i * 4, b)
        Next
        For i As Integer = 0 To 3
            TransfertwoByteInterger2ByteArray(CAL.config_input_byte(i), 208 + i * 2, b)
        Next
        ' Title takes 16 bytes at 216 and units 4 bytes at 232, which ends the 236-byte input
        ' block exactly.
        LoadString2ByteArray(CAL.title, 16, 216, b)
        LoadString2ByteArray(CAL.units, 4, 232, b)
        For i As Integer = 0 To 7
            LoadFloat2ByteArray(CAL.config_output_floats(i), i * 4, o)
        Next
        For i As Integer = 0 To 3
            TransfertwoByteInterger2ByteArray(CAL.config_output_int(i), 32 + i * 2, o)
        Next
        ' The 20-byte tag at 40 ends the 64-byte output block, following the eight floats and four
        ' integers.
        LoadString2ByteArray(CAL.tag_number, 20, 40, o)
        ' Both writes expect an ACK (10). The output block is sent only after the input block is
        ' acknowledged.
        Command_SET_TTx200_CONFIG = Loop_Command(dSerial, Globals.VALNOTRA_COMMANDS.cWRITE_block_INPUT_CONFIG, b, 10)
        If Command_SET_TTx200_CONFIG = Globals.FT_ERRORS.FT_OK Then Command_SET_TTx200_CONFIG = Loop_Command(dSerial, Globals.VALNOTRA_COMMANDS.cWRITE_BLOCK_OUTPUT_CONFIG, o, 10)
    End Function

    ''' <summary>Ten process floats.</summary>
    Public Function Command_READ_TTx200_PROCESS(ByVal dSerial As String, ByRef CAL As PROCESS_BLOCK) As Globals.FT_ERRORS
        Dim r() As Byte
        ' Sized before the exchange, so a failed read leaves earlier values in place.
        ReDim Preserve CAL.PROCESS_DATA(9)
        Command_READ_TTx200_PROCESS = Loop_Command(dSerial, Globals.VALNOTRA_COMMANDS.cREAD_BLOCK_PROCESS, {}, 34, r)
        If Command_READ_TTx200_PROCESS <> Globals.FT_ERRORS.FT_OK Then Exit Function
        For i As Integer = 0 To 9
            ' Process reply (code 34): ten floats from 3 to 42.
            CAL.PROCESS_DATA(i) = TransferByteArray2Float(3 + i * 4, r)
        Next
    End Function

    ''' <summary>Eight input then eight output calibration floats.</summary>
    Public Function Command_READ_TTx200_CAL(ByVal dSerial As String, ByRef CAL As CAL_BLOCK) As Globals.FT_ERRORS
        Dim r() As Byte
        ReDim Preserve CAL.IN_CAL_DATA(7), CAL.OUT_CAL_DATA(7)
        Command_READ_TTx200_CAL = Loop_Command(dSerial, Globals.VALNOTRA_COMMANDS.cREAD_BLOCK_CALIBRATION, {}, 32, r)
        If Command_READ_TTx200_CAL <> Globals.FT_ERRORS.FT_OK Then Exit Function
        For i As Integer = 0 To 7
            CAL.IN_CAL_DATA(i) = TransferByteArray2Float(3 + i * 4, r)
            ' The output floats follow the eight input floats, at 3 + 32 = 35.
            CAL.OUT_CAL_DATA(i) = TransferByteArray2Float(35 + i * 4, r)
        Next
    End Function

    ''' <summary>Holds the output at a DAC count (e.g. 12738 for 4.5 mA) until retransmission is enabled.</summary>
    Public Function Command_PRESET_OUTPUT(ByVal dSerial As String, ByVal count As Single) As Globals.FT_ERRORS
        ' The count goes out as a four-byte float payload, and the device must answer with ACK.
        Return Loop_Command(dSerial, Globals.VALNOTRA_COMMANDS.cPRESET_ENABLE, Float_Payload(count), 10)
    End Function

    ''' <summary>Self-calibrates input point 0..3 against the reference applied.</summary>
    Public Function Command_SELF_CAL_INPUT_POINT(ByVal dSerial As String, ByVal point As Byte) As Globals.FT_ERRORS
        ' The point number is the single payload byte.
        Return Loop_Command(dSerial, Globals.VALNOTRA_COMMANDS.cWRITE_TTx200_IN_GAIN_1, {point}, 10)
    End Function

    ''' <summary>The output current measured at the 4.5 mA preset.</summary>
    Public Function Command_WRITE_TTx200_4_5MA_CAL(ByVal dSerial As String, ByVal measured As Single) As Globals.FT_ERRORS
        Return Loop_Command(dSerial, Globals.VALNOTRA_COMMANDS.cWRITE_TTR_4_5MA_CAL, Float_Payload(measured), 10)
    End Function

    Public Function Command_WRITE_TTx200_19_5MA_CAL(ByVal dSerial As String, ByVal measured As Single) As Globals.FT_ERRORS
        Return Loop_Command(dSerial, Globals.VALNOTRA_COMMANDS.cWRITE_TTR_19_5MA_CAL, Float_Payload(measured), 10)
    End Function

    Public Function Command_WRITE_BLOCK_0V_CAL(ByVal dSerial As String, ByVal measured As Single) As Globals.FT_ERRORS
        Return Loop_Command(dSerial, Globals.VALNOTRA_COMMANDS.cWRITE_BLOCK_0_V_CAL, Float_Payload(measured), 10)
    End Function

    Public Function Command_WRITE_BLOCK_10V_CAL(ByVal dSerial As String, ByVal measured As Single) As Globals.FT_ERRORS
        Return Loop_Command(dSerial, Globals.VALNOTRA_COMMANDS.cWRITE_BLOCK_10V_CAL, Float_Payload(measured), 10)
    End Function

    '------------------------------------------------------------------------------ VALNOTRA2xx (206P/TC, 1603x, 203W, STA206P): the VALNOTRA16xx commands of USB_FTDI

    Public Function Command_READ_VALNOTRA2XX_CONFIG(ByVal dSerial As String, ByRef CAL As CONFIG_DATA) As Globals.FT_ERRORS
        ' Delegates to the VALNOTRA16X0 routine, so these devices use its frames and CONFIG_DATA
        ' layout.
        Return Command_READ_VALNOTRA16X0_CONFIG(dSerial, CAL)
    End Function

    Public Function Command_WRITE_VALNOTRA2XX_CONFIG(ByVal dSerial As String, ByVal CAL As CONFIG_DATA) As Globals.FT_ERRORS
        Return Command_WRITE_VALNOTRA16X0_CONFIG(dSerial, CAL)
    End Function

    Public Function Command_READ_PROCESS(ByVal dSerial As String, ByRef CAL As READ_PROCESS) As Globals.FT_ERRORS
        Return Command_READ_VALNOTRA1700_PROCESS(dSerial, CAL)
    End Function

    Public Function Command_READ_UNIVERSAL_CAL(ByVal dSerial As String, ByRef CAL As Globals.UNIVERSAL_CALIBRATION) As Globals.FT_ERRORS
        Return Command_READ_VALNOTRA16xx_CAL(dSerial, CAL)
    End Function

    Public Function Command_SET_CAL(ByVal dSerial As String, ByVal CAL As Globals.UNIVERSAL_CALIBRATION) As Globals.FT_ERRORS
        Return Command_SET_VALNOTRA16xx_CAL(dSerial, CAL)
    End Function

    Public Function Command_ENABLE_RETRAN(ByVal dSerial As String) As Globals.FT_ERRORS
        Return Command_ENABLE_VALNOTRA16xx_RETRAN(dSerial)
    End Function

    Public Function Command_PRESET_4mA_COUNT(ByVal dSerial As String) As Globals.FT_ERRORS
        Return Command_PRESET_VALNOTRA16xx_4mA_COUNT(dSerial)
    End Function

    Public Function Command_PRESET_12mA(ByVal dSerial As String) As Globals.FT_ERRORS
        ' The 12 mA preset has no 16xx routine to call, so it goes straight through Loop_Command
        ' with an empty payload.
        Return Loop_Command(dSerial, Globals.VALNOTRA_COMMANDS.cPRESET_12ma_COUNT, {}, 10)
    End Function

    Public Function Command_PRESET_20mA_COUNT(ByVal dSerial As String) As Globals.FT_ERRORS
        Return Command_PRESET_VALNOTRA16xx_20mA_COUNT(dSerial)
    End Function

    Public Function Command_SELF_CAL_VALNOTRA2XX_0mv(ByVal dSerial As String) As Globals.FT_ERRORS
        Return Command_SELF_CAL_VALNOTRA16xx_0mV(dSerial)
    End Function

    Public Function Command_SELF_CAL_VALNOTRA2XX_50mv(ByVal dSerial As String) As Globals.FT_ERRORS
        Return Command_SELF_CAL_VALNOTRA16xx_50mV(dSerial)
    End Function

    Public Function Command_SELF_CAL_VALNOTRA2XX_100R(ByVal dSerial As String) As Globals.FT_ERRORS
        Return Command_SELF_CAL_VALNOTRA16xx_100R(dSerial)
    End Function

    Public Function Command_SELF_CAL_VALNOTRA2XX_300R(ByVal dSerial As String) As Globals.FT_ERRORS
        Return Command_SELF_CAL_VALNOTRA16xx_300R(dSerial)
    End Function

    Public Function Command_SELF_CAL_VALNOTRA2XX_0mA(ByVal dSerial As String) As Globals.FT_ERRORS
        Return Command_SELF_CAL_VALNOTRA16xx_0mA(dSerial)
    End Function

    Public Function Command_SELF_CAL_VALNOTRA2XX_20mA(ByVal dSerial As String) As Globals.FT_ERRORS
        Return Command_SELF_CAL_VALNOTRA16xx_20mA(dSerial)
    End Function

    '------------------------------------------------------------------------------ VALNOTRA160 humidity probes (VALNOTRA161/162)

    Public Function Command_SELF_CAL_100R(ByVal dSerial As String) As Globals.FT_ERRORS
        Return Command_SELF_CAL_VALNOTRA16xx_100R(dSerial)
    End Function

    Public Function Command_SELF_CAL_300R(ByVal dSerial As String) As Globals.FT_ERRORS
        Return Command_SELF_CAL_VALNOTRA16xx_300R(dSerial)
    End Function

    Public Function Command_PRESET_CH2_4mA_COUNT(ByVal dSerial As String) As Globals.FT_ERRORS
        ' Channel-2 presets carry no payload; only the command selects 4 or 20 mA.
        Return Loop_Command(dSerial, Globals.VALNOTRA_COMMANDS.cPRESET_ch2_4ma_COUNT, {}, 10)
    End Function

    Public Function Command_PRESET_CH2_20mA_COUNT(ByVal dSerial As String) As Globals.FT_ERRORS
        Return Loop_Command(dSerial, Globals.VALNOTRA_COMMANDS.cPRESET_ch2_20ma_COUNT, {}, 10)
    End Function

    ''' <summary>The alignment commands carry the reference value as text ("###0.0", 6 characters).</summary>
    Private Function Align(ByVal dSerial As String, ByVal command As Globals.VALNOTRA_COMMANDS, ByVal reference As String) As Globals.FT_ERRORS
        ' A six-byte buffer receives the reference text at offset 0 and becomes the whole payload.
        Dim b(5) As Byte
        LoadString2ByteArray(reference, 6, 0, b)
        Return Loop_Command(dSerial, command, b, 10)
    End Function

    Public Function Command_ALIGN_RH_1(ByVal dSerial As String, ByVal reference As String) As Globals.FT_ERRORS
        Return Align(dSerial, Globals.VALNOTRA_COMMANDS.cALIGN_RH_1, reference)
    End Function

    Public Function Command_ALIGN_RH_2(ByVal dSerial As String, ByVal reference As String) As Globals.FT_ERRORS
        Return Align(dSerial, Globals.VALNOTRA_COMMANDS.cALIGN_RH_2, reference)
    End Function

    Public Function Command_ALIGN_T_1(ByVal dSerial As String, ByVal reference As String) As Globals.FT_ERRORS
        Return Align(dSerial, Globals.VALNOTRA_COMMANDS.cALIGN_T_1, reference)
    End Function

    Public Function Command_ALIGN_T_2(ByVal dSerial As String, ByVal reference As String) As Globals.FT_ERRORS
        Return Align(dSerial, Globals.VALNOTRA_COMMANDS.cALIGN_T_2, reference)
    End Function

    ''' <summary>Eight bytes, board ID (16) at 8, install date (10) at 24, four range floats at 34.</summary>
    Public Function Command_READ_VALNOTRA160_CONFIG(ByVal dSerial As String, ByRef CAL As Globals.VALNOTRA160_CONFIG_DATA) As Globals.FT_ERRORS
        Dim r() As Byte
        Command_READ_VALNOTRA160_CONFIG = Loop_Command(dSerial, Globals.VALNOTRA_COMMANDS.cREAD_VALNOTRA160_CONFIG, {}, 33, r)
        If Command_READ_VALNOTRA160_CONFIG <> Globals.FT_ERRORS.FT_OK Then Exit Function
        ' The eight single-byte settings are data bytes 0 to 7, which are reply indexes 3 to 10.
        CAL.ch1_output_range = r(3) : CAL.ch2_output_range = r(4) : CAL.up_scale = r(5) : CAL.model_type = r(6)
        CAL.display_units = r(7) : CAL.not_used2 = r(8) : CAL.user_alignment_rh = r(9) : CAL.user_alignment_t = r(10)
        ' Reply offsets are payload offsets plus 3: board ID 11 to 26, install date 27 to 36,
        ' range floats at 37, 41, 45 and 49.
        CAL.board_ID = TransferByteArray2String(11, 26, r, True, True)
        CAL.install_date = TransferByteArray2String(27, 36, r, True, True)
        CAL.low_ch1_range = TransferByteArray2Float(37, r)
        CAL.high_ch1_range = TransferByteArray2Float(41, r)
        CAL.low_ch2_range = TransferByteArray2Float(45, r)
        CAL.high_ch2_range = TransferByteArray2Float(49, r)
    End Function

    Public Function Command_WRITE_VALNOTRA160_CONFIG(ByVal dSerial As String, ByVal CAL As Globals.VALNOTRA160_CONFIG_DATA) As Globals.FT_ERRORS
        ' The eight byte fields fill indexes 0 to 7. ReDim Preserve then grows the array to 50
        ' bytes, keeping them, for the strings and floats placed after them.
        Dim b() As Byte = {CAL.ch1_output_range, CAL.ch2_output_range, CAL.up_scale, CAL.model_type, CAL.display_units, CAL.not_used2, CAL.user_alignment_rh, CAL.user_alignment_t}
        ReDim Preserve b(49)
        LoadString2ByteArray(CAL.board_ID, 16, 8, b)
        LoadString2ByteArray(CAL.install_date, 10, 24, b)
        LoadFloat2ByteArray(CAL.low_ch1_range, 34, b)
        LoadFloat2ByteArray(CAL.high_ch1_range, 38, b)
        LoadFloat2ByteArray(CAL.low_ch2_range, 42, b)
        LoadFloat2ByteArray(CAL.high_ch2_range, 46, b)
        Return Loop_Command(dSerial, Globals.VALNOTRA_COMMANDS.cWRITE_VALNOTRA160_CONFIG, b, 10)
    End Function

    ''' <summary>Board ID (16) and install date (10).</summary>
    Public Function Command_READ_VALNOTRA160_DEVICE(ByVal dSerial As String, ByRef CAL As Globals.VALNOTRA160_DEVICE_DATA) As Globals.FT_ERRORS
        Dim r() As Byte
        Command_READ_VALNOTRA160_DEVICE = Loop_Command(dSerial, Globals.VALNOTRA_COMMANDS.cREAD_VALNOTRA160_DEVICE, {}, 33, r)
        If Command_READ_VALNOTRA160_DEVICE <> Globals.FT_ERRORS.FT_OK Then Exit Function
        ' Without the configuration bytes in front, the board ID starts at 3 and the date follows
        ' at 19.
        CAL.board_ID = TransferByteArray2String(3, 18, r, True, True)
        CAL.install_date = TransferByteArray2String(19, 28, r, True, True)
    End Function

    Public Function Command_WRITE_VALNOTRA160_DEVICE(ByVal dSerial As String, ByVal CAL As Globals.VALNOTRA160_DEVICE_DATA) As Globals.FT_ERRORS
        Dim b(25) As Byte
        LoadString2ByteArray(CAL.board_ID, 16, 0, b)
        LoadString2ByteArray(CAL.install_date, 10, 16, b)
        Return Loop_Command(dSerial, Globals.VALNOTRA_COMMANDS.cWRITE_VALNOTRA160_DEVICE, b, 10)
    End Function

    ''' <summary>Ten floats: RH and temperature points and corrections, then the raw RH and PT100 readings.</summary>
    Public Function Command_READ_VALNOTRA160_ALIGNMENT(ByVal dSerial As String, ByRef CAL As Globals.VALNOTRA160_ALIGNMENT_DATA) As Globals.FT_ERRORS
        Dim r() As Byte
        Command_READ_VALNOTRA160_ALIGNMENT = Loop_Command(dSerial, Globals.VALNOTRA_COMMANDS.cREAD_VALNOTRA160_ALIGNMENT, {}, 33, r)
        If Command_READ_VALNOTRA160_ALIGNMENT <> Globals.FT_ERRORS.FT_OK Then Exit Function
        With CAL
            .rh_alignment_1_point = TransferByteArray2Float(3, r) : .rh_alignment_1_correction = TransferByteArray2Float(7, r)
            .rh_alignment_2_point = TransferByteArray2Float(11, r) : .rh_alignment_2_correction = TransferByteArray2Float(15, r)
            .temperature_alignment_1_point = TransferByteArray2Float(19, r) : .temperature_alignment_1_correction = TransferByteArray2Float(23, r)
            .temperature_alignment_2_point = TransferByteArray2Float(27, r) : .temperature_alignment_2_correction = TransferByteArray2Float(31, r)
            .raw_rh = TransferByteArray2Float(35, r) : .raw_pt100_temperature = TransferByteArray2Float(39, r)
        End With
    End Function

    Public Function Command_WRITE_VALNOTRA160_ALIGNMENT(ByVal dSerial As String, ByVal CAL As Globals.VALNOTRA160_ALIGNMENT_DATA) As Globals.FT_ERRORS
        Dim b(39) As Byte, i As Integer
        ' i starts at 0 and rises by 4 per value, so the ten values fill bytes 0 to 39 exactly.
        For Each v As Decimal In {CAL.rh_alignment_1_point, CAL.rh_alignment_1_correction, CAL.rh_alignment_2_point, CAL.rh_alignment_2_correction,
                                  CAL.temperature_alignment_1_point, CAL.temperature_alignment_1_correction, CAL.temperature_alignment_2_point,
                                  CAL.temperature_alignment_2_correction, CAL.raw_rh, CAL.raw_pt100_temperature}
            LoadFloat2ByteArray(v, i, b) : i += 4
        Next
        Return Loop_Command(dSerial, Globals.VALNOTRA_COMMANDS.cWRITE_VALNOTRA160_ALIGNMENT, b, 10)
    End Function

    ''' <summary>Six floats: 100R, 300R, then channel 1 and 2 output low and high.</summary>
    Public Function Command_READ_VALNOTRA160_UNIVERSAL_CAL(ByVal dSerial As String, ByRef CAL As Globals.VALNOTRA160_UNIVERSAL_CALIBRATION) As Globals.FT_ERRORS
        Dim r() As Byte
        Command_READ_VALNOTRA160_UNIVERSAL_CAL = Loop_Command(dSerial, Globals.VALNOTRA_COMMANDS.cREAD_VALNOTRA160_CAL, {}, 32, r)
        If Command_READ_VALNOTRA160_UNIVERSAL_CAL <> Globals.FT_ERRORS.FT_OK Then Exit Function
        CAL.cal_100R = TransferByteArray2Float(3, r) : CAL.cal_300R = TransferByteArray2Float(7, r)
        CAL.cal_ch1_lo_out = TransferByteArray2Float(11, r) : CAL.cal_ch1_hi_out = TransferByteArray2Float(15, r)
        CAL.cal_ch2_lo_out = TransferByteArray2Float(19, r) : CAL.cal_ch2_hi_out = TransferByteArray2Float(23, r)
    End Function

    Public Function Command_WRITE_VALNOTRA160_CALIBRATION(ByVal dSerial As String, ByVal CAL As Globals.VALNOTRA160_UNIVERSAL_CALIBRATION) As Globals.FT_ERRORS
        Dim b(23) As Byte, i As Integer
        ' Six floats fill bytes 0 to 23 in the same order as the read reply.
        For Each v As Single In {CAL.cal_100R, CAL.cal_300R, CAL.cal_ch1_lo_out, CAL.cal_ch1_hi_out, CAL.cal_ch2_lo_out, CAL.cal_ch2_hi_out}
            LoadFloat2ByteArray(v, i, b) : i += 4
        Next
        Return Loop_Command(dSerial, Globals.VALNOTRA_COMMANDS.cWRITE_VALNOTRA160_CALIBRATION, b, 10)
    End Function

    ''' <summary>Thirteen floats in the order of READ_VALNOTRA160_PROCESS, then the device status.</summary>
    Public Function Command_READ_VALNOTRA160_PROCESS(ByVal dSerial As String, ByRef CAL As Globals.READ_VALNOTRA160_PROCESS) As Globals.FT_ERRORS
        ' v holds 14 values, indexes 0 to 13: the thirteen floats plus the status, which is also
        ' read as a float, at 3 + 4 * 13 = 55.
        Dim r() As Byte, v(13) As Decimal
        Command_READ_VALNOTRA160_PROCESS = Loop_Command(dSerial, Globals.VALNOTRA_COMMANDS.cREAD_VALNOTRA160_PROCESS, {}, 34, r)
        If Command_READ_VALNOTRA160_PROCESS <> Globals.FT_ERRORS.FT_OK Then Exit Function
        For i As Integer = 0 To 13
            v(i) = TransferByteArray2Float(3 + i * 4, r)
        Next
        With CAL
            .adc_counts = v(0) : .PT100_Ohms = v(1) : .PT100_temperature_C = v(2) : .PT100_temperature_F = v(3)
            .relative_humidity = v(4) : .sensirion_temperature_C = v(5) : .sensirion_temperature_F = v(6)
            .ch1_mA_out = v(7) : .ch2_mA_out = v(8) : .dew_point_C = v(9) : .dew_point_F = v(10)
            .deltaT_C = v(11) : .deltaT_F = v(12) : .device_status = v(13)
        End With
    End Function

End Module
