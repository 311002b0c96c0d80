''' <summary>
''' Reads a device's holding registers over Modbus RTU through the FT_ serial functions and unpacks
''' them into configuration records. Each read command opens the port with Open_modbus_port and then
''' handles every block of ten registers in turn. For each block it builds a function-3 request in
''' the shared send_byte_array with Make_read_reg_Message, sends it and parses the reply into the
''' shared rec_byte_array with Send_read_reg_Message, and copies the ten big-endian words into
''' my_register. register_to_config only decodes my_register, so it must run after the reads. All of
''' these routines share module-level buffers, so calls must not overlap.
''' </summary>
Module modbus

    ''' <summary>
    ''' Make_read_reg_Message sets this to 6, the number of request bytes it fills in.
    ''' </summary>
    Public ModbusMessageLength As Integer
    Public RxDataItemCount As Integer
    Public mod_function As Byte

    ''' <summary>
    ''' Holds register images at indices 0 to 300. The config read fills 1 to 200 with device
    ''' registers 0 to 199, each shifted up by one. The system read then overwrites 121 to 200 with
    ''' registers 121 to 200, unshifted.
    ''' </summary>
    Public my_register(300) As Integer

    Dim send_byte_array(7) As Byte
    Dim crc_low As Integer
    Dim crc_high As Integer
    Dim crc As Integer
    ''' <summary>
    ''' The read commands ReDim this to 101 bytes; a ten-register reply puts its data words at
    ''' indices 3 to 22.
    ''' </summary>
    Public rec_byte_array(200) As Byte
    Dim retcrc As Integer

    'Method to read VALNOTRA2000 config
    Function Command_READ_VALNOTRA2000_CONFIG(ByVal dSerial As String, ByVal device_address As Byte) As FT_ERRORS
        On Error GoTo CatchOpenError
        ReDim send_byte_array(8)
        ReDim rec_byte_array(100)
        Dim ct As Integer
        ' Both read commands use a fixed 19200 baud; the port stays open across all blocks and is
        ' closed on every return path.
        ftStatus = Open_modbus_port(dSerial, 19200)
        If ftStatus <> FT_OK Then
            Close_Port()
            Return ftStatus
        End If

        ' ct runs 1, 11, ..., 191, which is twenty blocks. Each block requests ten registers
        ' starting at ct - 1 and stores them from my_register(ct) onward, so ct = 11 reads
        ' registers 10 to 19 into indices 11 to 20.
        For ct = 1 To 200 Step 10
            ftStatus = Make_read_reg_Message(device_address, ct - 1, send_byte_array)
            If ftStatus <> FT_OK Then
                Close_Port()
                Return ftStatus
            End If
            ftStatus = Send_read_reg_Message(send_byte_array, rec_byte_array, device_address)
            If ftStatus <> FT_OK Then
                Close_Port()
                Return ftStatus
            End If
            If send_byte_array(1) <> 3 Then
                ftStatus = FT_IO_ERROR
                Close_Port()
                Return ftStatus
            End If
            ' Each register arrives high byte first, starting at reply byte 3, so bytes 0x01 and
            ' 0x2C give 300.
            my_register(ct) = rec_byte_array(4) + rec_byte_array(3) * 256
            my_register(ct + 1) = rec_byte_array(6) + rec_byte_array(5) * 256
            my_register(ct + 2) = rec_byte_array(8) + rec_byte_array(7) * 256
            my_register(ct + 3) = rec_byte_array(10) + rec_byte_array(9) * 256
            my_register(ct + 4) = rec_byte_array(12) + rec_byte_array(11) * 256
            my_register(ct + 5) = rec_byte_array(14) + rec_byte_array(13) * 256
            my_register(ct + 6) = rec_byte_array(16) + rec_byte_array(15) * 256
            my_register(ct + 7) = rec_byte_array(18) + rec_byte_array(17) * 256
            my_register(ct + 8) = rec_byte_array(20) + rec_byte_array(19) * 256
            my_register(ct + 9) = rec_byte_array(22) + rec_byte_array(21) * 256
        Next ct
        Close_Port()
        Return ftStatus
' An exception closes the port and returns the last FT_ status, which can still be FT_OK if the
' error came from VB code rather than a driver call.
CatchOpenError:
        Close_Port()
        Return ftStatus

    End Function
    'Method to read VALNOTRA2000 system settings
    Function Command_READ_VALNOTRA2000_SYSTEM(ByVal dSerial As String, ByVal device_address As Byte) As FT_ERRORS
        On Error GoTo CatchOpenError
        ReDim send_byte_array(8)
        ReDim rec_byte_array(100)
        Dim ct As Integer
        ftStatus = Open_modbus_port(dSerial, 19200)
        If ftStatus <> FT_OK Then
            Close_Port()
            Return ftStatus
        End If

        ' ct runs 121, 131, ..., 191, which is eight blocks. The start register is ct itself, so
        ' register 121 lands in my_register(121), where register_to_config reads the system
        ' values.
        For ct = 121 To 200 Step 10
            ftStatus = Make_read_reg_Message(device_address, ct, send_byte_array)
            If ftStatus <> FT_OK Then
                Close_Port()
                Return ftStatus
            End If
            ftStatus = Send_read_reg_Message(send_byte_array, rec_byte_array, device_address)
            If ftStatus <> FT_OK Then
                Close_Port()
                Return ftStatus
            End If
            If send_byte_array(1) <> 3 Then
                ftStatus = FT_IO_ERROR
                Close_Port()
                Return ftStatus
            End If
            my_register(ct) = rec_byte_array(4) + rec_byte_array(3) * 256
            my_register(ct + 1) = rec_byte_array(6) + rec_byte_array(5) * 256
            my_register(ct + 2) = rec_byte_array(8) + rec_byte_array(7) * 256
            my_register(ct + 3) = rec_byte_array(10) + rec_byte_array(9) * 256
            my_register(ct + 4) = rec_byte_array(12) + rec_byte_array(11) * 256
            my_register(ct + 5) = rec_byte_array(14) + rec_byte_array(13) * 256
            my_register(ct + 6) = rec_byte_array(16) + rec_byte_array(15) * 256
            my_register(ct + 7) = rec_byte_array(18) + rec_byte_array(17) * 256
            my_register(ct + 8) = rec_byte_array(20) + rec_byte_array(19) * 256
            my_register(ct + 9) = rec_byte_array(22) + rec_byte_array(21) * 256
        Next ct
        Close_Port()
        Return ftStatus
CatchOpenError:
        Close_Port()
        Return ftStatus

    End Function
    ''' <summary>
    ''' Makes two attempts. A failure or exception on the first jumps to TryAgain, which clears the
    ''' error and restarts at OpenPort. A second failure closes the handle and returns
    ''' FT_INVALID_HANDLE, the only value local_ftStatus ever holds, whatever the actual cause.
    ''' </summary>
    Function Open_modbus_port(ByVal dSerial As String, ByVal modbus_baudrate As Long) As FT_ERRORS
        On Error GoTo TryAgain
        Dim local_ftStatus As FT_ERRORS
        Dim bFirstAttempt As Boolean = True
        Dim iNumDevs As Integer
        Dim n As Integer
        Dim sDescription As String
        Dim sSerialNumber As String

OpenPort:
        ftStatus = FT_OK
        ' Closes any handle left from an earlier call before searching; the status of this close
        ' is overwritten without being checked.
        ftStatus = FT_Close(FT_Handle)
        FT_Status = FT_GetNumberOfDevices(iNumDevs, vbNullChar, &H80000000)
        If FT_Status <> FT_OK Then GoTo TryAgain
        ' Get ordered list of devices
        sSerialNumber = Space(16)
        ' n is never assigned, so the lookup always uses device index 0.
        FT_Status = FT_GetDeviceString(n, sSerialNumber, &H40000001)
        If FT_Status <> FT_OK Then GoTo TryAgain
        ' Fields are null terminated ASCII strings
        FT_Serial_Number = Left(sSerialNumber, InStr(1, sSerialNumber, vbNullChar) - 1)

        ' The serial at index 0 must equal dSerial exactly; a mismatch counts like any other
        ' failure and gets one more full attempt.
        If FT_Serial_Number <> dSerial Then
            FT_Status = FT_DEVICE_NOT_FOUND
            GoTo TryAgain
        End If

        sDescription = Space(64)
        FT_Status = FT_GetDeviceString(n, sDescription, &H40000002)
        If FT_Status <> FT_OK Then GoTo TryAgain
        ' A buffer with no null makes InStr return 0, and Left with length -1 raises an error that
        ' lands in TryAgain; the serial extraction above behaves the same way.
        FT_Description = Left(sDescription, InStr(1, sDescription, vbNullChar) - 1)

        FT_Status = FT_OpenByDescription(FT_Description, FT_OPEN_BY_DESCRIPTION, FT_Handle)
        If FT_Status <> FT_OK Then GoTo TryAgain

        FT_Status = FT_ResetDevice(FT_Handle)
        If FT_Status <> FT_OK Then GoTo TryAgain

        ftStatus = FT_ResetDevice(FT_Handle)
        If ftStatus <> FT_OK Then GoTo TryAgain


        ftStatus = FT_SetBaudRate(FT_Handle, modbus_baudrate)
        If ftStatus <> FT_OK Then GoTo TryAgain


        ftStatus = FT_SetDataCharacteristics(FT_Handle, FT_DATA_BITS_8, FT_STOP_BITS_1, FT_PARITY_NONE)
        If ftStatus <> FT_OK Then GoTo TryAgain

        ftStatus = FT_SetFlowControl(FT_Handle, FT_FLOW_NONE, 0, 0)
        If ftStatus <> FT_OK Then GoTo TryAgain
        ' These 250 ms limits bound each blocking driver call; the wait for a reply is governed by
        ' the polling window in Send_read_reg_Message.
        ftStatus = FT_SetTimeouts(FT_Handle, 250, 250)
        If ftStatus <> FT_OK Then GoTo TryAgain

        ' optimized latency
        ftStatus = FT_SetLatencyTimer(FT_Handle, 3)
        If ftStatus <> FT_OK Then GoTo TryAgain

        Open_modbus_port = FT_OK
        Exit Function

TryAgain:
        If bFirstAttempt = True Then
            bFirstAttempt = False
            Err.Clear()
            local_ftStatus = FT_INVALID_HANDLE
            GoTo OpenPort
        Else
            On Error Resume Next
            FT_Close(FT_Handle)
            Open_modbus_port = local_ftStatus
            Exit Function
        End If

    End Function

    ''' <summary>
    ''' Builds address, 3, register high byte, register low byte, then a count of 0 and 10. For
    ''' reg_no = 300 the register bytes are Int(300 / 256) = 1 and 300 - 256 = 44.
    ''' </summary>
    Private Function Make_read_reg_Message(ByVal dev_no As Integer, ByVal reg_no As Integer, ByVal make_array() As Byte)
        On Error GoTo CatchOpenError
        make_array(0) = dev_no
        make_array(1) = &H3
        make_array(2) = Int(reg_no / 256)
        make_array(3) = reg_no - Int(reg_no / 256) * 256
        make_array(4) = &H0
        make_array(5) = 10
        ModbusMessageLength = 6
        Dim calc_crc As Long
        ' add_CRC works on the module's send_byte_array, not make_array, so the checksum covers
        ' these bytes only when the caller passes send_byte_array, as both read commands do.
        calc_crc = add_CRC(send_byte_array, 5, True)
        Return FT_OK
CatchOpenError:
        Close_Port()
        Return ftStatus
    End Function
    ''' <summary>
    ''' Makes up to four attempts. Each one sends the request, then polls until a frame passes its
    ''' CRC or the 2.5 s window closes. A failed attempt purges both driver buffers, adds one to
    ''' RetryCounter, waits 500 ms and resends; after the fourth failure the function returns
    ''' FT_TIMEOUT.
    ''' </summary>
    Function Send_read_reg_Message(ByRef data_in() As Byte, ByRef data_out() As Byte, ByVal device_address As Byte) As FT_ERRORS
        On Error GoTo CatchOpenError
        Dim localBuffer(300) As Byte
        Dim rx_numdata As Integer
        Dim rx_character As Byte
        Dim rx_count As Integer
        Dim local_RxDataExpectedLength As Byte
        Dim t As Decimal
        Dim n As Long

        Dim local_RxDataCount As Integer


        Dim AttemptCounter As Byte = 4

        Dim rx_state As COMMS_RX_STATE

        Dim CRC_VALIDATE As Boolean

        Dim rx_checksum As Integer

NotValidate:
        CRC_VALIDATE = False
        n = 0
        local_RxDataCount = 0
        rx_state = COMMS_RX_STATE.WAITING
        ' The window ends 2.5 s after the request is sent.
        t = System.Diagnostics.Stopwatch.GetTimestamp() / System.Diagnostics.Stopwatch.Frequency + ((2.5))
        ftStatus = SendOutBytesDirect(data_in)
        ' The state machine keeps its state across polls, so a frame split over several reads is
        ' still assembled.
        While ((System.Diagnostics.Stopwatch.GetTimestamp() / System.Diagnostics.Stopwatch.Frequency < t) And (CRC_VALIDATE = False))
            ftStatus = FT_GetQueueStatus(FT_Handle, n)
            If n Then
                ftStatus = FT_Read_Bytes(FT_Handle, localBuffer(0), &H106, n)

                'hand over to interrupt like state machine
                For rx_count = 0 To n
                    rx_character = localBuffer(rx_count)
                    Select Case rx_state
                        Case COMMS_RX_STATE.WAITING
                            ' A byte equal to device_address starts a new frame at index 0; any
                            ' other byte is skipped while waiting.
                            If rx_character = device_address Then
                                local_RxDataCount = 0
                                data_out(local_RxDataCount) = rx_character
                                local_RxDataCount += 1
                                rx_state = COMMS_RX_STATE.GET_FUNCTION
                                rx_numdata = 0
                                rx_checksum = 0
                            End If
                        Case COMMS_RX_STATE.GET_FUNCTION
                            data_out(local_RxDataCount) = rx_character
                            mod_function = rx_character
                            local_RxDataCount += 1
                            rx_state = COMMS_RX_STATE.NO_BYTES
                        ' A ten-register reply has a count of 20, so the data fills data_out(3) to
                        ' data_out(22), the positions the read commands unpack.
                        Case COMMS_RX_STATE.NO_BYTES
                            local_RxDataExpectedLength = rx_character
                            data_out(local_RxDataCount) = rx_character
                            local_RxDataCount += 1
                            rx_state = COMMS_RX_STATE.GET_BYTES
                        Case COMMS_RX_STATE.GET_BYTES
                            ' Once rx_numdata reaches the expected length, the byte being handled
                            ' is stored as the CRC low byte instead of as data.
                            If rx_numdata < local_RxDataExpectedLength Then
                                rx_numdata += 1
                                data_out(local_RxDataCount) = rx_character
                                local_RxDataCount += 1
                            Else
                                crc_low = rx_character
                                data_out(local_RxDataCount) = rx_character
                                local_RxDataCount += 1
                                rx_state = COMMS_RX_STATE.GET_CRC_HIGH
                            End If
                        Case COMMS_RX_STATE.GET_CRC_HIGH
                            data_out(local_RxDataCount) = rx_character
                            local_RxDataCount += 1
                            rx_state = COMMS_RX_STATE.CRC_ACQUIRED
                        ' This state stores its byte at local_RxDataCount without advancing the
                        ' count and passes that index to CRC_MODBUS_PASS, which reads that byte as
                        ' the CRC high byte and the byte before it as the low byte.
                        Case COMMS_RX_STATE.CRC_ACQUIRED
                            crc_high = rx_character
                            data_out(local_RxDataCount) = rx_character
                            ' ENGAGED ignores every further byte in this attempt, so after a bad
                            ' CRC nothing more is parsed until the window ends and a retry starts.
                            rx_state = COMMS_RX_STATE.ENGAGED
                            If CRC_MODBUS_PASS(data_out, local_RxDataCount) = False Then
                                ftStatus = FT_IO_ERROR

                                CRC_VALIDATE = False
                            Else
                                CRC_VALIDATE = True      ' this will break the waiting loop abve

                            End If
                        Case COMMS_RX_STATE.ENGAGED

                    End Select
                Next
            End If
        End While
        If CRC_VALIDATE = False Then
            AttemptCounter -= 1
            If AttemptCounter > 0 Then
                ftStatus = FT_Purge(FT_Handle, FT_PURGE_RX + FT_PURGE_TX)
                RetryCounter += 1
                Sleep(500)
                GoTo NotValidate
            Else
                ftStatus = FT_TIMEOUT
                Return ftStatus
            End If
        End If
        Return ftStatus
CatchOpenError:
        Close_Port()
        Return ftStatus
    End Function

    ''' <summary>
    ''' Computes the CRC with add_CRC up to RX_Pointer - 2. It builds the received value as a hex
    ''' literal with RX_Data(RX_Pointer) as the high byte and RX_Data(RX_Pointer - 1) as the low
    ''' byte, so 0x12 and 0x34 give &amp;H1234 = 4660. Any exception counts as a failure.
    ''' </summary>
    Function CRC_MODBUS_PASS(ByRef RX_Data() As Byte, ByVal RX_Pointer As Integer) As Boolean
        On Error GoTo CRCFault
        Dim CalculatedCRC As Long
        Dim ReceivedCRC As Long
        CalculatedCRC = add_CRC(RX_Data, RX_Pointer - 2, False)
        ReceivedCRC = CLng("&H" & SysaRex.crc.Right("0" & Hex(RX_Data(RX_Pointer)), 2) & SysaRex.crc.Right("0" & Hex(RX_Data(RX_Pointer - 1)), 2))
        If CalculatedCRC <> ReceivedCRC Then
            MsgBox("CRC bad")
            Return False
        End If
        Return True
CRCFault:
        Return False
    End Function
    ''' <summary>
    ''' my_register(reg_no) becomes the high 16 bits and my_register(reg_no + 1) the low 16 bits, so
    ''' 0x3F80 and 0x0000 give 0x3F800000, which is 1.0.
    ''' </summary>
    Function get_float(ByVal reg_no As Byte) As Decimal
        Dim formedLongword As Long
        formedLongword = my_register(reg_no)
        formedLongword = formedLongword << 16
        formedLongword = formedLongword + my_register(reg_no + 1)
        ' On little-endian hardware ToSingle reads the low 32 bits of the Long. The float then
        ' passes through its string form into Decimal, which throws for NaN, infinity or values
        ' beyond Decimal's range.
        Return BitConverter.ToSingle(BitConverter.GetBytes(formedLongword), 0).ToString

    End Function

    'This subroutine extracts control variables from the register and inserts into the relevant records

    Public Sub register_to_config()

        Dim i As Integer

        ' The two channels sit 30 indices apart, so channel 1's InputType comes from
        ' my_register(33) and its filterFactor from 37 and 38.
        For i = 0 To 1
            VELNOTRO_INPUT_UNI.InputType(i) = my_register(3 + (i * 30))  '1
            VELNOTRO_INPUT_UNI.LinIndexRTD(i) = my_register(4 + (i * 30))  '1
            VELNOTRO_INPUT_UNI.LinIndexTC(i) = my_register(5 + (i * 30))  '1
            VELNOTRO_INPUT_UNI.LinIndexVI(i) = my_register(6 + (i * 30))  '1
            VELNOTRO_INPUT_UNI.filterFactor(i) = get_float(7 + (i * 30)) '7,8
            VELNOTRO_INPUT_UNI.userOffset(i) = get_float(9 + (i * 30)) '9,10
            VELNOTRO_INPUT_UNI.tempUnits(i) = my_register(11 + (i * 30)) '1
            VELNOTRO_INPUT_UNI.inputRangeI(i) = my_register(12 + (i * 30)) '1
            VELNOTRO_INPUT_UNI.inputRangeV(i) = my_register(13 + (i * 30)) '1
            VELNOTRO_INPUT_UNI.engLow(i) = get_float(14 + (i * 30)) '14,15
            VELNOTRO_INPUT_UNI.engHigh(i) = get_float(16 + (i * 30)) '16,17
            VELNOTRO_INPUT_UNI.inputStatus(i) = my_register(18 + (i * 30)) '1
            VELNOTRO_INPUT_UNI.burnout(i) = my_register(21 + (i * 30)) '1
            '3 spares if expanded in future
            VELNOTRO_TRIP.setpointA(i) = get_float(61 + (i * 30)) '61,62
            VELNOTRO_TRIP.hystA(i) = get_float(63 + (i * 30)) '63,64
            VELNOTRO_TRIP.deviationA(i) = get_float(65 + (i * 30)) '65,66
            VELNOTRO_TRIP.delayA(i) = my_register(67 + (i * 30)) '1
            VELNOTRO_TRIP.alarmActionA(i) = my_register(68 + (i * 30)) '1
            VELNOTRO_TRIP.alarmconfigA(i) = my_register(69 + (i * 30)) '1

            VELNOTRO_TRIP.setpointB(i) = get_float(76 + (i * 30)) '76,77
            VELNOTRO_TRIP.hystB(i) = get_float(78 + (i * 30)) '78,79
            VELNOTRO_TRIP.deviationB(i) = get_float(80 + (i * 30)) '80,81
            VELNOTRO_TRIP.delayB(i) = my_register(82 + (i * 30)) '1
            VELNOTRO_TRIP.alarmActionB(i) = my_register(83 + (i * 30)) '1
            VELNOTRO_TRIP.alarmconfigB(i) = my_register(84 + (i * 30)) '1

            VELNOTRO_OUT.RXstatus(i) = my_register(61 + (i * 30)) '1
            VELNOTRO_OUT.rxLow(i) = get_float(62 + (i * 30))   '62,63
            VELNOTRO_OUT.rxHigh(i) = get_float(64 + (i * 30))  '64,65
            VELNOTRO_OUT.rxPreset(i) = my_register(66 + (i * 30)) '1
            VELNOTRO_OUT.rxType(i) = my_register(68 + (i * 30)) '1
        Next i

        ' The system values come from fixed indices 121 to 130, the block that
        ' Command_READ_VALNOTRA2000_SYSTEM fills with register r at index r.
        VELNOTRO_SYSTEM.OutConfig1 = my_register(121)    '1
        VELNOTRO_SYSTEM.OutConfig2 = my_register(122)    '1
        VELNOTRO_SYSTEM.displayRes = my_register(123)    '1
        VELNOTRO_SYSTEM.menupasscode = my_register(124)    '1
        VELNOTRO_SYSTEM.deviceNumber = my_register(125)    '1
        VELNOTRO_SYSTEM.BaudRate = my_register(126)    '1
        VELNOTRO_SYSTEM.NoWires = my_register(127)    '1
        VELNOTRO_SYSTEM.GeneralStatus = my_register(128)    '1
        VELNOTRO_SYSTEM.outputDelay = get_float(130)
        VELNOTRO_SYSTEM.networkPass = my_register(188)  '1
        VELNOTRO_SYSTEM.disreteMap = my_register(188)  '1

    End Sub
End Module
