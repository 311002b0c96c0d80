' Drives instrument cards attached through a USB serial adapter, using the d2xx driver wrapper. It
' finds the single attached adapter, checks its serial number, opens and sets up the line, and
' runs one request and reply per command. Each Command_ function packs its settings into a byte
' array, opens the port, frames the request, sends it and waits for the reply, then closes the
' port. Requests are framed either by Build_block_message (address, function code, byte count,
' two-byte block address, payload, CRC-16) or by USB_LOOP.Generate_message_to_Send.
' Send_block_Message parses the reply byte by byte, checks it with CRC_PASS and add_CRC, retries
' up to four times and returns the reply in the same array, from which the readers take fields
' starting at index 3. Port state lives in d2xx fields (handle, serial number, description) and in
' the shared ftStatus, so each command must finish before the next one starts.
Imports Microsoft.VisualBasic.ControlChars

Module USB_FTDI



    ' the following subs/functions are assigned to talk to FTDI USB based cards

    Public Enum COMMAND_FUNCTION
        ''' <summary>
        ''' Function codes that Build_block_message places in frame byte 1. READ_DATA and WRITE_DATA
        ''' take a block address and a byte count. A read sends the count but no payload, and its
        ''' reply carries the data.
        ''' </summary>
        READ_DATA = 4
        WRITE_DATA = 16
        SELF_CAL_IN = 7 ' essentially to use this the file a PRESET is written to the sensor
        PRESET = 17
        CAL_OUT = 18 ' you have to turn on the detect auto retransmit in the valnotra1600f
        ' otherwise ignored.
        SELF_CAL_INPUT = 19 ' 1 byte: the input cal point (Command_SELF_CAL_ADDRESS_INPUT_POINT sends 19)
        ''' <summary>
        ''' INPUT_CAL has the same value, 19, as SELF_CAL_INPUT, and UPDATE_RATE has the same value,
        ''' 30, as WRITE_RATE_DATA. Members with equal values compare equal, so a Select Case on
        ''' this enum cannot tell the pairs apart.
        ''' </summary>
        INPUT_CAL = 19
        WRITE_TIME_DATA = 20 ' date and time strings (Command_SYNC_DM600_RTC sends 20)
        CLEAR_MAX_MIN = 21
        CLEAR_LATCHED_RELAYS = 22
        NEW_LOG = 23
        SET_SIGNAL = 24
        SET_RTD = 25
        SET_TC = 26
        RESET_BATCH = 27
        RH_LOW = 28
        RH_MID = 29
        WRITE_RATE_DATA = 30 ' 4 bytes: the log rate (Command_DM600_UPDATE_LOG_RATE sends 30)
        UPDATE_RATE = 30
        RH_HIGH = 31
        RH_RESET = 32
        Reset_values = 33
        RESET_CAL_DATE = 34
        WRITE_DEVICE_ID = 35
        WRITE_DEVICE_SERIAL_NUMBER = 36
        TRIM_OUTPUT_LOW = 37
        TRIM_OUTPUT_HIGH = 38
        WRITE_ASSEMBLY_NUMBER = 39
        ''' <summary>
        ''' Its value is above 127. If a reply echoes a function byte above 127, Send_block_Message
        ''' reads it as a frame carrying one code byte, with no byte count.
        ''' </summary>
        RESET_TOTAL = 240 ' Globals.VALNOTRA_COMMANDS.cRESET_TOTAL; a short reply
    End Enum

    ''' <summary>Function code of a reply: a completed read echoes READ_DATA.</summary>
    Public Enum COMMAND_RESPONSE
        ''' <summary>
        ''' Readers compare this with reply byte 1. Most map a mismatch to FT_IO_ERROR;
        ''' Command_READ_CHANNEL_PROCESS maps it to FT_INVALID_PARAMETER.
        ''' </summary>
        COMMAND_COMPLETE = 4
    End Enum

    ''' <summary>
    ''' Filled by Command_READ_VALNOTRA1600F_CONFIG. The caller must size the arrays: byte_data 40,
    ''' float_data 46, Lin_data 32.
    ''' </summary>
    Public Structure VALNOTRA1600F_CONFIG_BLOCK
        ''' <summary>
        ''' When written, the 40 single bytes come first, then the 46 floats at four bytes each,
        ''' then rate_units (6 characters), total_units (6) and tag_number (8), giving a 244-byte
        ''' block at &amp;HE000.
        ''' </summary>
        Dim byte_data() As Byte
        Dim float_data() As Decimal
        Dim rate_units As String
        Dim total_units As String
        Dim tag_number As String
        ''' <summary>
        ''' Carried in a block of its own at &amp;HE100, as 32 four-byte floats written in 128
        ''' bytes.
        ''' </summary>
        Dim Lin_data() As Decimal
    End Structure

    ''' <summary>
    ''' Filled by Command_READ_VALNOTRA1600F_HISTORY. The counters arrive as two-byte values, and
    ''' max_freq needs 2 entries.
    ''' </summary>
    Public Structure VALNOTRA1600F_HISTORY
        ''' <summary>
        ''' The plain counters and the underscore-prefixed counters are two separate groups. They
        ''' fill consecutive two-byte slots at reply offsets 3 to 18, and power_ups follows at 19.
        ''' </summary>
        Dim seconds As UInteger
        Dim minutes As UInteger
        Dim hours As UInteger
        Dim days As UInteger
        Dim _seconds As UInteger
        Dim _minutes As UInteger
        Dim _hours As UInteger
        Dim _days As UInteger
        Dim power_ups As UInteger
        ''' <summary>
        ''' The history reader sizes max_freq to two entries itself when it is Nothing, unlike the
        ''' config block arrays.
        ''' </summary>
        Dim max_freq() As Decimal
        Dim max_temp As Decimal
        Dim min_temp As Decimal
        Dim software_version As String
    End Structure


    ''' <summary>
    ''' States of the receive parser in Send_block_Message. A normal reply passes through WAITING,
    ''' GET_FUNCTION, NO_BYTES, GET_BYTES, GET_CRC_HIGH and ENGAGED. A reply whose function byte is
    ''' above 127 passes through WAITING, GET_FUNCTION, GET_CODE, GET_CRC_LOW, GET_CRC_HIGH and
    ''' ENGAGED. ENGAGED ignores every later byte until the next attempt resets the state to
    ''' WAITING.
    ''' </summary>
    Public Enum COMMS_RX_STATE
        WAITING = 0
        GET_FUNCTION = 1
        GET_CODE = 2
        start_address = 3
        NO_BYTES = 4
        GET_BYTES = 5
        GET_CRC_LOW = 6
        GET_CRC_HIGH = 7
        ENGAGED = 8
        MESSAGE_NOT_VALID = 9
        GET_BYTECOUNT = 10
        CRC_ACQUIRED = 11
    End Enum

    ''' <summary>
    ''' Carried by the VALNOTRA16X0 config commands as eight single bytes, then eight floats.
    ''' Serial_number and comment are not carried.
    ''' </summary>
    Public Structure CONFIG_DATA
        Dim tc_code As Byte
        Dim up_scale As Byte
        Dim units As Byte
        Dim model_type As Byte
        ''' <summary>
        ''' Travels as one byte. The writer narrows it with CByte, which rounds half to even (2.5
        ''' gives 2) and raises an overflow outside 0 to 255. The reader widens the byte back to
        ''' Decimal.
        ''' </summary>
        Dim vout_range As Decimal
        Dim action_A As Byte
        Dim action_B As Byte
        Dim spare As Byte
        ''' <summary>
        ''' The eight Decimal fields from low_range on are packed in declaration order at payload
        ''' offsets 8, 12, and so on up to 36. They are read back at reply offsets 11 through 39.
        ''' </summary>
        Dim low_range As Decimal
        Dim high_range As Decimal
        Dim low_trim As Decimal
        Dim high_trim As Decimal
        Dim setpoint_A As Decimal
        Dim hyst_A As Decimal
        Dim setpoint_B As Decimal
        Dim hyst_B As Decimal
        Dim Serial_number As String
        Dim comment As String
    End Structure

    ''' <summary>
    ''' The caller must size the arrays: fp 48, config_input_float 4, config_input_byte 4,
    ''' config_output_floats 8, config_output_int 4. The first three arrays plus title (16
    ''' characters) and units (4) form the 236-byte block at &amp;HE000. The output arrays plus
    ''' tag_number (20 characters) form the 64-byte block at &amp;H1000.
    ''' </summary>
    Public Structure CONFIG_BLOCK
        Dim fp() As Decimal
        Dim config_input_float() As Decimal
        Dim config_input_byte() As Integer
        Dim title As String
        Dim units As String
        Dim config_output_floats() As Decimal
        Dim config_output_int() As Integer
        Dim tag_number As String
    End Structure


    Structure HART_INPUT_CONFIG_BLOCK
        Dim fp() As Decimal
        Dim config_input_float() As Decimal
        Dim config_input_byte() As Integer
        Dim title As String
        Dim units As String
    End Structure

    ''' <summary>
    ''' Holds eight input and eight output calibration floats, read from consecutive four-byte slots
    ''' starting at reply offset 3. Only one of the two readers allocates these arrays when they are
    ''' Nothing.
    ''' </summary>
    Structure CAL_BLOCK
        Dim IN_CAL_DATA() As Decimal
        Dim OUT_CAL_DATA() As Decimal
    End Structure

    ''' <summary>
    ''' Holds the ten floats of block 0. Command_READ_CHANNEL_PROCESS sizes PROCESS_DATA to ten
    ''' entries when it is Nothing.
    ''' </summary>
    Structure PROCESS_BLOCK
        Dim PROCESS_DATA() As Decimal
    End Structure

    ''' <summary>
    ''' The reader fills the five Decimal values from reply offsets 3, 7, 11, 15 and 19. It does not
    ''' touch PRESET.
    ''' </summary>
    Structure READ_PROCESS
        Dim adc_value As Decimal
        Dim elec_value As Decimal
        Dim process_variable As Decimal
        Dim ma_out As Decimal
        Dim cj_temp As Decimal

        Dim PRESET As Boolean
    End Structure

    ''' <summary>
    ''' Field order here is not wire order. The writer puts Damp_lower at payload byte 60, ahead of
    ''' Damp_raise at 61, and the reader takes Damp_lower from 63 and Damp_raise from 64. Every
    ''' reply offset is the payload offset plus 3; for example, display_lo_in is written at 12 and
    ''' read at 15.
    ''' </summary>
    Structure VALNOTRA1700_CONFIG_DATA

        ' note the unit fields are definitions not calibrations.
        Dim trip_1_on_delay As Byte
        Dim range_code As Byte
        Dim units As Byte
        Dim trip_1_off_delay As Byte
        Dim lock_trim As Byte
        Dim up_scale As Byte
        Dim output_type As Byte
        Dim trip_1_action As Byte
        Dim trip_2_action As Byte
        Dim trip_2_on_delay As Byte
        Dim trip_2_off_delay As Byte
        Dim resolution As Byte

        Dim display_lo_in As Decimal
        Dim display_hi_in As Decimal
        Dim display_lo_scale As Decimal
        Dim display_hi_scale As Decimal
        Dim output_lo_range As Decimal
        Dim output_hi_range As Decimal
        Dim output_lo_trim As Decimal
        Dim output_hi_trim As Decimal
        Dim trip1_setpoint As Decimal
        Dim trip1_Hyst As Decimal
        Dim trip2_setpoint As Decimal
        Dim trip2_Hyst As Decimal
        Dim Damp_raise As Byte
        Dim Damp_lower As Byte
        Dim User_voltage_load As Decimal
        Dim user_output_lo As Decimal
        Dim user_output_hi As Decimal
        Dim user_set_fault_signal As Decimal
        ''' <summary>
        ''' Written as 15 characters at payload bytes 78 to 92.
        ''' </summary>
        Dim device_tag As String
    End Structure

    Public LastErr As Long
    ''' <summary>
    ''' Send_block_Message adds one here for each retransmission, across all calls. Nothing in this
    ''' module resets it.
    ''' </summary>
    Public RetryCounter As Long

    ''' <summary>
    ''' Checks that exactly one adapter is attached and that device index 0 reports serial_Number.
    ''' On success, d2xx.FT_Serial_Number and d2xx.FT_Description hold that device's strings.
    ''' Results: FT_INVALID_HANDLE if counting fails; FT_DEVICE_NOT_FOUND for zero devices, several
    ''' devices or a failed serial read; FT_DEVICE_NOT_OPENED for a serial mismatch or a failed
    ''' description read; FT_OTHER_ERROR on a runtime error.
    ''' </summary>
    Public Function IsDeviceConnected(ByVal serial_Number As String) As Globals.FT_ERRORS

        On Error GoTo err_sub
        Dim DeviceIndex As Integer
        Dim DeviceIndex1 As Integer


        d2xx.FT_Status = 0
        ' Closes whatever handle is current before enumerating, so calling this ends any open
        ' session.
        d2xx.FT_Status = d2xx.FT_Close(d2xx.FT_Handle)
        Dim pcBufferDevInfo As String
        Dim pcBufferDevInfo1 As String

        pcBufferDevInfo1 = Chr(0)
        d2xx.FT_Status = d2xx.FT_GetNumberOfDevices(DeviceIndex, pcBufferDevInfo1, &H80000000)
        If d2xx.FT_Status <> Globals.FT_ERRORS.FT_OK Then
            IsDeviceConnected = Globals.FT_ERRORS.FT_INVALID_HANDLE
            Exit Function
        End If
        If DeviceIndex = 0 Then
            IsDeviceConnected = Globals.FT_ERRORS.FT_DEVICE_NOT_FOUND
            Exit Function
        End If
        If DeviceIndex > 1 Then
            ' Several devices are refused. The string reads that follow pass DeviceIndex1, which
            ' is never assigned and so stays 0.
            MessageBox.Show("More than one device connected")
            IsDeviceConnected = Globals.FT_ERRORS.FT_DEVICE_NOT_FOUND
            Exit Function
        End If

        pcBufferDevInfo = Space(16)
        d2xx.FT_Status = d2xx.FT_GetDeviceString(DeviceIndex1, pcBufferDevInfo, &H40000001)

        If d2xx.FT_Status <> Globals.FT_ERRORS.FT_OK Then
            IsDeviceConnected = Globals.FT_ERRORS.FT_DEVICE_NOT_FOUND
            Exit Function
        End If

        ' The serial is cut at the first Chr(0) in the 16-character buffer. If that buffer holds
        ' no Chr(0), InStr gives 0, Left$ is asked for -1 characters and the error goes to
        ' err_sub.
        d2xx.FT_Serial_Number = Left$(pcBufferDevInfo, InStr(1, pcBufferDevInfo, Chr(0)) - 1)
        If d2xx.FT_Serial_Number = serial_Number Then
            ' Get device description.
            pcBufferDevInfo = Space(64)
            d2xx.FT_Status = d2xx.FT_GetDeviceString(DeviceIndex1, pcBufferDevInfo, &H40000002)
            If d2xx.FT_Status <> Globals.FT_ERRORS.FT_OK Then
                IsDeviceConnected = Globals.FT_ERRORS.FT_DEVICE_NOT_OPENED
                Exit Function
            End If
            d2xx.FT_Description = Left$(pcBufferDevInfo, InStr(1, pcBufferDevInfo, Chr(0)) - 1)
        Else
            IsDeviceConnected = Globals.FT_ERRORS.FT_DEVICE_NOT_OPENED
            Exit Function
        End If
        IsDeviceConnected = Globals.FT_ERRORS.FT_OK
        Exit Function
        ' ------------------------------------------------------------------------------------
err_sub:
        IsDeviceConnected = Globals.FT_ERRORS.FT_OTHER_ERROR
        Exit Function

    End Function


    ''' <summary>
    ''' Uses the same enumeration as IsDeviceConnected but without the serial check. It returns
    ''' device 0's serial and also stores it in d2xx.FT_Serial_Number. The failure paths assign a
    ''' Globals.FT_ERRORS value to the String result, so on failure the caller receives that value's
    ''' number as text instead of a serial.
    ''' </summary>
    Public Function Get_Connected_Device() As String

        On Error GoTo err_sub
        Dim DeviceIndex As Integer
        Dim DeviceIndex1 As Integer


        d2xx.FT_Status = 0
        ' As in IsDeviceConnected, the current handle is closed before the devices are counted.
        d2xx.FT_Status = d2xx.FT_Close(d2xx.FT_Handle)
        Dim pcBufferDevInfo As String
        Dim pcBufferDevInfo1 As String

        pcBufferDevInfo1 = Chr(0)
        d2xx.FT_Status = d2xx.FT_GetNumberOfDevices(DeviceIndex, pcBufferDevInfo1, &H80000000)
        If d2xx.FT_Status <> Globals.FT_ERRORS.FT_OK Then
            Get_Connected_Device = Globals.FT_ERRORS.FT_INVALID_HANDLE
            Exit Function
        End If
        If DeviceIndex = 0 Then
            Get_Connected_Device = Globals.FT_ERRORS.FT_DEVICE_NOT_FOUND
            Exit Function
        End If
        If DeviceIndex > 1 Then
            MessageBox.Show("More than one device connected")
            Get_Connected_Device = Globals.FT_ERRORS.FT_DEVICE_NOT_FOUND
            Exit Function
        End If

        pcBufferDevInfo = Space(16)
        d2xx.FT_Status = d2xx.FT_GetDeviceString(DeviceIndex1, pcBufferDevInfo, &H40000001)

        If d2xx.FT_Status <> Globals.FT_ERRORS.FT_OK Then
            Get_Connected_Device = Globals.FT_ERRORS.FT_DEVICE_NOT_FOUND
            Exit Function
        End If

        d2xx.FT_Serial_Number = Left$(pcBufferDevInfo, InStr(1, pcBufferDevInfo, Chr(0)) - 1)
        Get_Connected_Device = d2xx.FT_Serial_Number

        Exit Function

err_sub:
        Get_Connected_Device = Globals.FT_ERRORS.FT_OTHER_ERROR
        Exit Function

    End Function

    ''' <summary>
    ''' Reads device 0, requires its serial number to equal dSerial, opens it by description and
    ''' sets up the line. The first failed step restarts the whole sequence once. A second failure
    ''' closes the handle and returns the last status held in port_status.
    ''' </summary>
    Public Function Open_Port_For_fast_Communications(ByVal dSerial As String) As Globals.FT_ERRORS

        On Error GoTo err_sub
        Dim DeviceIndex As Integer
        Dim DeviceIndex1 As Integer
        Dim port_status As Globals.FT_ERRORS
        Dim bFirstTimeThrough As Boolean
        ' Lets err_sub restart from lp1 once. It is cleared before the jump, so a second failure
        ' falls through to the final close.
        bFirstTimeThrough = True

lp1:

        port_status = Globals.FT_ERRORS.FT_OK

        ' Closing the previous handle first means each open starts from a closed port, even when
        ' an earlier command left the port open.
        port_status = d2xx.FT_Close(d2xx.FT_Handle)

        Dim pcBufferDevInfo As String
        Dim pcBufferDevInfo1 As String

        pcBufferDevInfo1 = Chr(0)
        d2xx.FT_Status = d2xx.FT_GetNumberOfDevices(DeviceIndex, pcBufferDevInfo1, &H80000000)

        If d2xx.FT_Status <> Globals.FT_ERRORS.FT_OK Then GoTo err_sub

        pcBufferDevInfo = Space(16)
        d2xx.FT_Status = d2xx.FT_GetDeviceString(DeviceIndex1, pcBufferDevInfo, &H40000001)

        If d2xx.FT_Status <> Globals.FT_ERRORS.FT_OK Then GoTo err_sub
        d2xx.FT_Serial_Number = Left$(pcBufferDevInfo, InStr(1, pcBufferDevInfo, Chr(0)) - 1)

        ' A serial mismatch becomes FT_DEVICE_NOT_FOUND and takes the same err_sub path as a
        ' driver failure, so it also gets one retry.
        If d2xx.FT_Serial_Number <> dSerial Then d2xx.FT_Status = Globals.FT_ERRORS.FT_DEVICE_NOT_FOUND : GoTo err_sub

        ' Get device description.
        pcBufferDevInfo = Space(64)
        d2xx.FT_Status = d2xx.FT_GetDeviceString(DeviceIndex1, pcBufferDevInfo, &H40000002)

        If d2xx.FT_Status <> Globals.FT_ERRORS.FT_OK Then GoTo err_sub
        ' The device is matched by serial but then opened by this description string, which is
        ' kept in d2xx.FT_Description.
        d2xx.FT_Description = Left$(pcBufferDevInfo, InStr(1, pcBufferDevInfo, Chr(0)) - 1)

        ' Open USB port.
        d2xx.FT_Status = d2xx.FT_OpenByDescription(d2xx.FT_Description, d2xx.FT_OPEN_BY_DESCRIPTION, d2xx.FT_Handle)
        If d2xx.FT_Status <> Globals.FT_ERRORS.FT_OK Then GoTo err_sub
        ' ------------------------------------------------------------------------------------
        ' Configure the port.
        ' ------------------------------------------------------------------------------------
        d2xx.FT_Status = d2xx.FT_ResetDevice(d2xx.FT_Handle)
        If d2xx.FT_Status <> Globals.FT_ERRORS.FT_OK Then GoTo err_sub

        ' From here on the status is kept in port_status, which is the value a second failure
        ' returns.
        port_status = d2xx.FT_ResetDevice(d2xx.FT_Handle)
        If port_status <> Globals.FT_ERRORS.FT_OK Then GoTo err_sub

        ' Line settings: Globals.baudrate, 8 data bits, 1 stop bit, no parity, no flow control.
        port_status = d2xx.FT_SetBaudRate(d2xx.FT_Handle, Globals.baudrate)
        If port_status <> Globals.FT_ERRORS.FT_OK Then GoTo err_sub

        port_status = d2xx.FT_SetDataCharacteristics(d2xx.FT_Handle, d2xx.FT_DATA_BITS_8, d2xx.FT_STOP_BITS_1, d2xx.FT_PARITY_NONE)
        If port_status <> Globals.FT_ERRORS.FT_OK Then GoTo err_sub

        port_status = d2xx.FT_SetFlowControl(d2xx.FT_Handle, d2xx.FT_FLOW_NONE, 0, 0)
        If port_status <> Globals.FT_ERRORS.FT_OK Then GoTo err_sub

        ' Read and write timeouts of 250 ms cap each driver read that Send_block_Message issues
        ' inside its 2.5 s window.
        port_status = d2xx.FT_SetTimeouts(d2xx.FT_Handle, 250, 250)
        If port_status <> Globals.FT_ERRORS.FT_OK Then GoTo err_sub

        ' A 3 ms latency timer makes the driver pass short replies up quickly instead of holding
        ' them until its buffer fills.
        port_status = d2xx.FT_SetLatencyTimer(d2xx.FT_Handle, 3)
        If port_status <> Globals.FT_ERRORS.FT_OK Then GoTo err_sub

        Open_Port_For_fast_Communications = Globals.FT_ERRORS.FT_OK

        Exit Function
        ' ------------------------------------------------------------------------------------
err_sub:
        If bFirstTimeThrough = True Then
            bFirstTimeThrough = False
            Err.Clear()
            port_status = Globals.FT_ERRORS.FT_INVALID_HANDLE
            GoTo lp1
        End If

        ' Errors from the final close are ignored, so port_status is returned unchanged.
        On Error Resume Next
        d2xx.FT_Close(d2xx.FT_Handle)
        Open_Port_For_fast_Communications = port_status


    End Function

    ''' <summary>
    ''' Passes 0 as the handle to FT_Close and sets dHandle to 0. Errors are suppressed, so it can
    ''' be called from any err_sub. It returns nothing: it is an Object function that never assigns
    ''' its result.
    ''' </summary>
    Public Function Close_Port()

        On Error Resume Next
        Dim close_status As Globals.FT_ERRORS
        close_status = d2xx.FT_Close(0)
        dHandle = 0

    End Function

    ''' <summary>
    ''' Writes a CONFIG_BLOCK as two blocks, each in its own open, send and close session: 236 bytes
    ''' to &amp;HE000, then 64 bytes to &amp;H1000. The second block is skipped if the first fails.
    ''' Success needs 1 in reply byte 2; the second block also passes through Is_Error first. On a
    ''' runtime error the function returns the default Globals.FT_ERRORS value.
    ''' </summary>
    Public Function Command_WRITE_CONFIG(ByVal dSerial As String, ByVal CAL As CONFIG_BLOCK, ByVal device_address As Byte) As Globals.FT_ERRORS

        On Error GoTo err_sub


        Dim ByteArray() As Byte
        ReDim ByteArray(235)

        ' floating point configuration values
        For i As Long = 0 To 47
            ' Payload map for &HE000: fp at 0 to 191, input floats at 192 to 207, input two-byte
            ' values at 208 to 215, title at 216 to 231, units at 232 to 235. For example, fp(47)
            ' lands at 188 to 191 and config_input_float(0) at 192.
            LoadFloat2ByteArray(CAL.fp(i), i * 4, ByteArray)
        Next i

        For i As Long = 0 To 3
            LoadFloat2ByteArray(CAL.config_input_float(i), 192 + i * 4, ByteArray)
        Next i

        For i As Long = 0 To 3
            TransfertwoByteInterger2ByteArray(CAL.config_input_byte(i), 208 + i * 2, ByteArray)
        Next i

        ' load the titles and Units
        LoadString2ByteArray(CAL.title, 16, 216, ByteArray)
        LoadString2ByteArray(CAL.units, 4, 232, ByteArray)

        ' ftStatus is not a local variable. Every command here writes it, so the last command's
        ' status remains between calls.
        ftStatus = Open_Port_For_fast_Communications(dSerial)
        If ftStatus = Globals.FT_ERRORS.FT_OK Then
            ' Build_block_message replaces ByteArray with the framed request, and
            ' Send_block_Message then replaces it with the reply. After the send, ByteArray(2) is
            ' the reply's third byte, not payload.
            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.WRITE_DATA, 236, &HE000, ByteArray, False)

            If ftStatus = Globals.FT_ERRORS.FT_OK Then
                ftStatus = Send_block_Message(ByteArray, False, device_address)
                If ftStatus = Globals.FT_ERRORS.FT_OK Then

                    If ftStatus = Globals.FT_ERRORS.FT_OK Then
                        If ByteArray(2) <> 1 Then ftStatus = Globals.FT_ERRORS.FT_IO_ERROR ' write flag failed
                    End If
                End If
            End If
        End If
        Close_Port()
        If ftStatus <> Globals.FT_ERRORS.FT_OK Then Return ftStatus

        ' Floating point and integer configuration values

        ReDim ByteArray(63)

        ' ---------------------------- FIRST BLOCK --------------------------------

        For i As Long = 0 To 7
            ' Second payload: eight output floats at 0 to 31, four two-byte values at 32 to 39 and
            ' the tag at 40 to 59. ReDim zeroes the array, so bytes 60 to 63 go out as zeros.
            LoadFloat2ByteArray(CAL.config_output_floats(i), i * 4, ByteArray)
        Next
        For i As Long = 0 To 3
            TransfertwoByteInterger2ByteArray(CAL.config_output_int(i), 32 + i * 2, ByteArray)
        Next

        ' load the titles and Units
        LoadString2ByteArray(CAL.tag_number, 20, 40, ByteArray)

        ' If this second block fails, the first block has already been written to the device.
        ftStatus = Open_Port_For_fast_Communications(dSerial)
        If ftStatus = Globals.FT_ERRORS.FT_OK Then
            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.WRITE_DATA, 64, &H1000, ByteArray, False)

            If ftStatus = Globals.FT_ERRORS.FT_OK Then
                ftStatus = Send_block_Message(ByteArray, False, device_address)
                If ftStatus = Globals.FT_ERRORS.FT_OK Then

                    ftStatus = Is_Error(ByteArray)
                    If ftStatus = Globals.FT_ERRORS.FT_OK Then
                        If ByteArray(2) <> 1 Then ftStatus = Globals.FT_ERRORS.FT_FAILED_TO_WRITE_DEVICE ' write flag failed
                    End If
                End If
            End If
        End If

        Close_Port()
        Return ftStatus

err_sub:
        ' A runtime error closes the port and leaves the result at its default, with no report.
        Close_Port()
        Exit Function


    End Function

    ''' <summary>
    ''' Reads the same two blocks the writer sends and fills CAL, whose arrays must already be
    ''' sized. Reply data starts at index 3, after address, function and byte count, so every field
    ''' sits 3 bytes past its write offset. So fp(i) is at 3 + 4i, input floats start at 195,
    ''' two-byte values at 211, title is at 219 to 234 and units at 235 to 238.
    ''' </summary>
    Public Function Command_READ_CONFIG(ByVal dSerial As String, ByRef CAL As CONFIG_BLOCK, ByVal device_address As Byte) As Globals.FT_ERRORS


        On Error GoTo err_sub


        Dim RxData() As Byte
        ReDim RxData(0)


        ftStatus = Open_Port_For_fast_Communications(dSerial)
        If ftStatus = Globals.FT_ERRORS.FT_OK Then
            ' For a read, no payload is copied. RxData(0) only holds the array's place until
            ' Build_block_message replaces it with the request frame.
            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.READ_DATA, 236, &HE000, RxData, True)

            If ftStatus = Globals.FT_ERRORS.FT_OK Then
                ftStatus = Send_block_Message(RxData, False, device_address)
                If ftStatus = Globals.FT_ERRORS.FT_OK Then
                    If RxData(1) <> COMMAND_RESPONSE.COMMAND_COMPLETE Then
                        ftStatus = Globals.FT_ERRORS.FT_IO_ERROR
                    Else

                        For i As Long = 0 To 47
                            CAL.fp(i) = TransferByteArray2Float((i * 4) + 3, RxData)
                        Next i

                        For i As Long = 0 To 3
                            CAL.config_input_float(i) = TransferByteArray2Float(195 + i * 4, RxData)
                        Next i
                        For i As Long = 0 To 3
                            CAL.config_input_byte(i) = TransferByteArray2twoByteInterger(211 + i * 2, RxData)
                        Next i

                        CAL.title = TransferByteArray2String(219, 234, RxData, False, False)
                        CAL.units = TransferByteArray2String(235, 238, RxData, False, False)

                    End If
                End If
            End If
        End If
        Close_Port()
        ' A failed first block returns before the second read, so the output fields of CAL are
        ' left as they were.
        If ftStatus <> Globals.FT_ERRORS.FT_OK Then Return ftStatus

lp10:

        ReDim RxData(0)

        ftStatus = Open_Port_For_fast_Communications(dSerial)
        If ftStatus = Globals.FT_ERRORS.FT_OK Then
            ' Block &H1000 reply: output floats at 3 to 34, two-byte values at 35 to 42,
            ' tag_number at 43 to 62.
            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.READ_DATA, 64, &H1000, RxData, True)

            If ftStatus = Globals.FT_ERRORS.FT_OK Then
                ftStatus = Send_block_Message(RxData, False, device_address)
                If ftStatus = Globals.FT_ERRORS.FT_OK Then
                    If RxData(1) <> COMMAND_RESPONSE.COMMAND_COMPLETE Then
                        ftStatus = Globals.FT_ERRORS.FT_IO_ERROR

                    Else

                        For i As Long = 0 To 7
                            CAL.config_output_floats(i) = TransferByteArray2Float((i * 4) + 3, RxData)
                        Next i

                        For i As Long = 0 To 3
                            CAL.config_output_int(i) = TransferByteArray2twoByteInterger(35 + i * 2, RxData)
                        Next i

                        CAL.tag_number = TransferByteArray2String(43, 62, RxData, False, False)

                    End If
                End If
            End If
        End If

        Command_READ_CONFIG = ftStatus
        Close_Port()
        Exit Function


err_sub:

        Close_Port()
        Exit Function


    End Function


    ''' <summary>
    ''' Frames a request. Byte 0 is the address, byte 1 the function code, byte 2 the byte count,
    ''' and bytes 3 and 4 the high and low bytes of the block address. Then comes the payload when
    ''' read is False, then the CRC low and high bytes from add_CRC. ByteArray is passed ByRef and
    ''' is replaced by the frame. A read carries the count but no data, and the reply carries the
    ''' data.
    ''' </summary>
    Public Function Build_block_message(ByVal device_address As Byte, ByVal COMMAND As COMMAND_FUNCTION, ByVal byte_count As Byte, ByVal BLOCK_ADDRESS As Long, ByRef ByteArray() As Byte, ByVal read As Boolean) As Globals.FT_ERRORS

        On Error GoTo err_sub


        Dim i As Integer
        ' 281 bytes hold the largest frame: 5 header bytes, up to 255 payload bytes and 2 CRC
        ' bytes.
        Dim TEMPBUFF(280) As Byte ' temp storage for array in

        ' instructions 1 = Function Code  2 = Byte Count  3= First Byte 4 = CRC Low byte 5 = CRC High byte
        '
        TEMPBUFF(0) = device_address ' LOADS THE ADDRESS
        TEMPBUFF(1) = COMMAND ' loads the command to the port

        TEMPBUFF(2) = byte_count ' loads up the bytecount

        Dim BLOCK_MSB As Long
        ' Examples: &HE100 gives BLOCK_MSB &HE100, byte 4 = 0 and byte 3 = &HE1; &H1040 gives &H10
        ' and &H40. Only bits 8 to 15 go into the high byte. For an address above &HFFFF the
        ' low-byte subtraction exceeds 255, CByte raises, and control ends in err_sub.
        BLOCK_MSB = BLOCK_ADDRESS And &HFF00
        TEMPBUFF(4) = CByte(BLOCK_ADDRESS - BLOCK_MSB)
        TEMPBUFF(3) = CByte(BLOCK_MSB / 256)

        i = 4

        Dim payload_index As Byte
        Dim CRC5 As Long

        ' For byte_count 0 the loop bound is -1 and nothing is copied. The caller's ByteArray must
        ' hold at least byte_count bytes, or the copy raises and err_sub closes the port.
        If read = False Then
            For payload_index = 0 To byte_count - 1
                i = i + 1
                TEMPBUFF(i) = ByteArray(payload_index)
            Next payload_index
        End If

        ' add_CRC covers bytes 0 to i, writes the CRC low and high bytes after them and returns
        ' with i one past the high byte. A read frame therefore has i = 7 after this call: bytes 0
        ' to 4 are the header and bytes 5 and 6 the CRC.
        CRC5 = add_CRC(TEMPBUFF, i, True)

        ' Resizing to i keeps index i, one past the CRC. The frame is thus one byte longer than
        ' header, payload and CRC, and that last byte is zero; a read request is 8 bytes.
        ReDim Preserve TEMPBUFF(i)
        ReDim ByteArray(i)

        For i = 0 To UBound(TEMPBUFF)
            ByteArray(i) = TEMPBUFF(i)
        Next i

        TEMPBUFF(i) = " " ' fudge value added to create end point in ByteArray (iPointer -1)
        Build_block_message = Globals.FT_ERRORS.FT_OK
        Exit Function


err_sub:

        Close_Port()
        Exit Function

    End Function

    ''' <summary>
    ''' Writes every byte of BYTEBUFF in one driver call and returns the driver status. The On Error
    ''' Resume Next that follows replaces the GoTo handler, so a runtime error continues with the
    ''' next line instead of closing the port.
    ''' </summary>
    Public Function SendOutBytesDirect(ByVal BYTEBUFF() As Byte) As Globals.FT_ERRORS

        On Error GoTo err_sub

        Dim nBytes As Long
        Dim write_status As Globals.FT_ERRORS
        Dim nBytesWritten As Long

        On Error Resume Next

        ' The count covers the whole array, including the trailing byte that Build_block_message
        ' leaves past the CRC.
        nBytes = UBound(BYTEBUFF) + 1
        nBytesWritten = 0

        write_status = d2xx.FT_Write_Bytes(d2xx.FT_Handle, BYTEBUFF(0), nBytes, nBytesWritten)
        SendOutBytesDirect = write_status
        Exit Function

err_sub:
        Close_Port()
        Exit Function

    End Function

    ''' <summary>
    ''' Sends the frame in ByteArray and waits for a reply from device_address. Once the reply's CRC
    ''' checks, ByteArray is replaced by it: address, function, byte count, data, CRC low, CRC high.
    ''' Up to four attempts of about 2.5 s each are made, with the driver buffers purged between
    ''' them. After the fourth it returns FT_TIMEOUT, and ByteArray still holds the sent frame. With
    ''' flag_crc_errors True, a bad CRC ends the call with FT_IO_ERROR. Every caller here passes
    ''' False, so a bad CRC costs the rest of that attempt.
    ''' </summary>
    Public Function Send_block_Message(ByRef ByteArray() As Byte, ByVal flag_crc_errors As Boolean, ByVal device_address As Byte) As Globals.FT_ERRORS

        On Error GoTo err_sub

        Dim nBytesAvailable As Long
        Dim iLoop As Integer
        Dim frame_index As Integer
        Dim TimeOutTimer As Decimal
        Dim message_found As Boolean
        Dim RxBuffer(280) As Byte
        Dim message_count As Byte
        Dim bytes_to_loop As Byte
        Dim bytes_looped As Integer
        Dim pointer As Integer

        Dim RX_MESSAGE(280) As Byte

        ' A value of 4 gives four attempts: the counter is decremented after each miss, and a
        ' retry happens only while it is still above 0.
        message_count = 4

lp0:

        d2xx.Sleep(50) ' let the transceiver recover

        ' The 2.5 s window starts before the send, so the 200
        ' ms pause after the send comes out of the same window.
        TimeOutTimer = System.Diagnostics.Stopwatch.GetTimestamp() / System.Diagnostics.Stopwatch.Frequency + 2.5

        message_found = False

        nBytesAvailable = 0
        pointer = 0
        Dim KeepInWhileLoop As Boolean
        KeepInWhileLoop = False

        Dim RX_MACHINE As COMMS_RX_STATE

        ' Parser state, pointer and byte counters are set once per attempt, not once per read. A
        ' reply split across several driver reads is therefore assembled as one frame.
        RX_MACHINE = COMMS_RX_STATE.WAITING

        ' The write status in ftStatus is replaced by the queue and read calls below. On success,
        ' the value returned is the status of the last of those calls.
        ftStatus = SendOutBytesDirect(ByteArray)
        d2xx.Sleep(200) ' let the transceiver recover


        While System.Diagnostics.Stopwatch.GetTimestamp() / System.Diagnostics.Stopwatch.Frequency < TimeOutTimer And message_found = False

            ' Polls the driver queue. While nothing is queued, the loop spins without sleeping
            ' until bytes arrive or the deadline passes.
            ftStatus = d2xx.FT_GetQueueStatus(d2xx.FT_Handle, nBytesAvailable)

            If nBytesAvailable <> 0 Then
                ' Asks for up to 262 bytes. nBytesAvailable receives the count actually read,
                ' which bounds the parse loop below. The 250 ms read timeout set at open caps how
                ' long this call blocks.
                ftStatus = d2xx.FT_Read_Bytes(d2xx.FT_Handle, RxBuffer(0), 262, nBytesAvailable)

                d2xx.Sleep(50) ' let the buffer fill up

                For iLoop = 0 To (nBytesAvailable - 1)

                    Dim INCOMING_MESSAGE As Byte
                    INCOMING_MESSAGE = RxBuffer(iLoop)

                    Select Case RX_MACHINE

                        Case COMMS_RX_STATE.WAITING

                            ' In WAITING, bytes are dropped until one equals device_address. That
                            ' byte becomes RX_MESSAGE(0) and starts a new frame.
                            If INCOMING_MESSAGE = device_address Then

                                pointer = 0
                                RX_MESSAGE(pointer) = INCOMING_MESSAGE
                                pointer = pointer + 1
                                ' the eventual end pointer must be the end of message_length
                                RX_MACHINE = COMMS_RX_STATE.GET_FUNCTION

                                bytes_looped = 0
                                bytes_to_loop = 0

                            End If

                        Case COMMS_RX_STATE.GET_FUNCTION


                            RX_MESSAGE(pointer) = INCOMING_MESSAGE
                            pointer = pointer + 1

                            ' A function byte above 127 marks a reply that carries one code byte
                            ' and then the CRC, with no byte count, as with Modbus RTU exception
                            ' replies. Any other function byte is followed by a byte count.
                            If INCOMING_MESSAGE > 127 Then
                                RX_MACHINE = COMMS_RX_STATE.GET_CODE
                            Else
                                RX_MACHINE = COMMS_RX_STATE.NO_BYTES
                            End If

                        Case COMMS_RX_STATE.GET_CODE


                            RX_MESSAGE(pointer) = INCOMING_MESSAGE
                            pointer = pointer + 1
                            ' the eventual end pointer must be the end of the received byte
                            RX_MACHINE = COMMS_RX_STATE.GET_CRC_LOW


                        Case COMMS_RX_STATE.NO_BYTES

                            ' bytes_to_loop is a Byte, so a reply can declare at most 255 data
                            ' bytes. The whole frame is then 260 bytes, which fits in the 281-byte
                            ' RX_MESSAGE.
                            bytes_to_loop = INCOMING_MESSAGE
                            RX_MESSAGE(pointer) = INCOMING_MESSAGE
                            pointer = pointer + 1
                            ' the eventual end pointer must be the end of the received byte
                            RX_MACHINE = COMMS_RX_STATE.GET_BYTES

                        Case COMMS_RX_STATE.GET_BYTES

                            ' Stores the declared number of data bytes. The byte after the last
                            ' data byte is the CRC low byte; the Else branch stores it and jumps
                            ' straight to GET_CRC_HIGH. Example with a count of 2: address,
                            ' function, 2, d0, d1, CRC low, CRC high leaves pointer at 7. With a
                            ' count of 0, the first byte after the count goes straight to the Else
                            ' branch.
                            If bytes_looped < bytes_to_loop Then

                                bytes_looped = bytes_looped + 1
                                RX_MESSAGE(pointer) = INCOMING_MESSAGE
                                pointer = pointer + 1

                            Else
                                ' the eventual end pointer must be the end of the received byte
                                RX_MESSAGE(pointer) = INCOMING_MESSAGE
                                pointer = pointer + 1
                                RX_MACHINE = COMMS_RX_STATE.GET_CRC_HIGH
                            End If


                        Case COMMS_RX_STATE.GET_CRC_LOW

                            RX_MESSAGE(pointer) = INCOMING_MESSAGE
                            pointer = pointer + 1
                            ' the eventual end pointer must be the end of the received byte
                            RX_MACHINE = COMMS_RX_STATE.GET_CRC_HIGH


                        Case COMMS_RX_STATE.GET_CRC_HIGH

                            RX_MESSAGE(pointer) = INCOMING_MESSAGE
                            pointer = pointer + 1
                            ' the eventual end pointer must be the end of the received byte
                            RX_MACHINE = COMMS_RX_STATE.ENGAGED

                            ' pointer is the frame length here, so CRC_PASS checks bytes 0 to
                            ' pointer - 3 against the last two bytes. On a bad CRC with
                            ' flag_crc_errors False, the state stays ENGAGED and all further bytes
                            ' are ignored, so the attempt runs to its deadline and then retries.
                            If CRC_PASS(RX_MESSAGE, pointer) = False Then
                                If flag_crc_errors = False Then
                                    message_found = False ' to capture unverified messages
                                Else
                                    ftStatus = Globals.FT_ERRORS.FT_IO_ERROR
                                    message_found = True
                                End If
                            Else
                                ' The reply is copied out with exactly pointer bytes. Callers then
                                ' read fields from index 3 onward; for example, a 40-byte read
                                ' returns a 45-byte array.
                                ReDim ByteArray((pointer - 1))

                                For frame_index = 0 To UBound(ByteArray)
                                    ByteArray(frame_index) = RX_MESSAGE(frame_index)

                                Next frame_index

                                message_found = True
                            End If

                        Case COMMS_RX_STATE.MESSAGE_NOT_VALID

                        ' Bytes after a complete frame are ignored, including the rest of the same
                        ' driver read.
                        Case COMMS_RX_STATE.ENGAGED


                    End Select

                Next
            End If

        End While

        ' Success returns the status held in ftStatus, which comes from the last driver call of
        ' this attempt.
        If message_found = True Then Return ftStatus

        message_count = message_count - 1

        If message_count > 0 Then
            ' Purging both driver buffers drops any partial or late reply, so the next attempt's
            ' parser starts on fresh bytes.
            ftStatus = d2xx.FT_Purge(d2xx.FT_Handle, d2xx.FT_PURGE_TX Or d2xx.FT_PURGE_RX)
            RetryCounter = RetryCounter + 1

            GoTo lp0
        End If

        ' In the worst case, each of the four attempts spends 50 ms plus the 2.5 s window, about
        ' 10.2 s in all, before FT_TIMEOUT is returned.
        Return Globals.FT_ERRORS.FT_TIMEOUT

err_sub:
        ' A runtime error reports FT_IO_ERROR and closes the port before returning to the caller.
        If Err.Number <> 0 Then Send_block_Message = Globals.FT_ERRORS.FT_IO_ERROR
        Close_Port()
        Exit Function


    End Function

    ''' <summary>
    ''' Reads 40 bytes from block address 0 and decodes them as ten floats at reply offsets 3, 7,
    ''' and so on up to 39. A wrong function byte yields FT_INVALID_PARAMETER rather than
    ''' FT_IO_ERROR.
    ''' </summary>
    Public Function Command_READ_CHANNEL_PROCESS(ByVal dSerial As String, ByRef CAL As PROCESS_BLOCK, ByVal device_address As Byte) As Globals.FT_ERRORS
        ' PROCESS_DATA is sized to ten entries only when it is Nothing. A shorter existing array
        ' makes the loop raise and end in err_sub.
        If CAL.PROCESS_DATA Is Nothing Then ReDim CAL.PROCESS_DATA(9)

        On Error GoTo err_sub


        Dim RxData() As Byte
        ReDim RxData(0)


lp10:


        ftStatus = Open_Port_For_fast_Communications(dSerial)
        If ftStatus = Globals.FT_ERRORS.FT_OK Then
            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.READ_DATA, 40, 0, RxData, True)

            If ftStatus = Globals.FT_ERRORS.FT_OK Then
                ftStatus = Send_block_Message(RxData, False, device_address)
                If ftStatus = Globals.FT_ERRORS.FT_OK Then
                    If RxData(1) <> COMMAND_RESPONSE.COMMAND_COMPLETE Then
                        ftStatus = Globals.FT_ERRORS.FT_INVALID_PARAMETER
                    Else

                        For i As Byte = 0 To 9
                            CAL.PROCESS_DATA(i) = TransferByteArray2Float(3 + 4 * i, RxData)
                        Next i
                    End If
                End If
            End If
        End If
        Command_READ_CHANNEL_PROCESS = ftStatus
        Close_Port()
        Exit Function


' Errors close the port and return the default status, without calling RaiseError.
err_sub:

        Close_Port()

    End Function

    ''' <summary>
    ''' Computes the CRC-16 used by Modbus RTU (start &amp;HFFFF, reflected polynomial &amp;HA001)
    ''' over ByteArray(0) through ByteArray(EndPosition), both ends included. With
    ''' Insert_into_Array, it writes the low byte at EndPosition + 1 and the high byte at
    ''' EndPosition + 2. EndPosition is ByRef and is left one past them, so the caller's index moves
    ''' by 3. Check value: the ASCII bytes of "123456789" give &amp;H4B37, stored as &amp;H37 then
    ''' &amp;H4B.
    ''' </summary>
    Public Function add_CRC(ByRef ByteArray() As Byte, ByRef EndPosition As Integer, ByVal Insert_into_Array As Boolean) As Long

        On Error GoTo err_sub

        Dim CurrentByte As Byte
        ' CRC_Register is an Object holding an Integer, so the Xor, And and division below are
        ' late-bound. Fix(x / 2) acts as a one-bit right shift because the register never goes
        ' negative.
        Dim CRC_Register As Object = &HFFFF
        Dim i As Integer
        Dim BitCount As Byte
        Dim LSB As Integer

        For i = 0 To EndPosition
            CurrentByte = ByteArray(i)
            CRC_Register = CRC_Register Xor CurrentByte
            For BitCount = 1 To 8
                LSB = CRC_Register And 1
                CRC_Register = Fix(CRC_Register / 2)
                If LSB = 1 Then CRC_Register = CRC_Register Xor &HA001
            Next BitCount
        Next i

        If Insert_into_Array Then
            EndPosition = EndPosition + 1
            ' The hex text is padded to four digits, so the right two digits are the low byte and
            ' the left two the high byte; &H1A2B gives &H2B first, then &H1A.
            ByteArray(EndPosition) = CByte(Val("&H" & crc.Right(crc.Right("0000" & Hex(CRC_Register), 4), 2)))
            EndPosition = EndPosition + 1
            ByteArray(EndPosition) = CByte(Val("&H" & Left(crc.Right("0000" & Hex(CRC_Register), 4), 2)))
            EndPosition = EndPosition + 1
        End If

        add_CRC = CRC_Register
        Exit Function

' Any error ends here, and the result is the Long default of 0.
err_sub:
        Exit Function

    End Function

    ''' <summary>
    ''' RX_Pointer is the frame length. The CRC is recomputed over bytes 0 to RX_Pointer - 3 and
    ''' compared with the last two bytes. For a 45-byte reply, it covers bytes 0 to 42 and reads 43
    ''' as the low byte and 44 as the high byte. A mismatch shows a modal message box, which blocks
    ''' the receive loop while the attempt's deadline keeps running.
    ''' </summary>
    Public Function CRC_PASS(ByRef RX_Data() As Byte, ByVal RX_Pointer As Integer) As Boolean

        On Error GoTo err_sub

        Dim CRC_calculated As Long
        Dim CRC_received As Long

        CRC_calculated = add_CRC(RX_Data, RX_Pointer - 3, False)
        ' Rebuilds the received CRC with RX_Data(RX_Pointer - 1) as the high byte and
        ' RX_Data(RX_Pointer - 2) as the low byte. For example, &H1A and &H2B give &H1A2B.
        CRC_received = CLng("&H" & crc.Right("0" & Hex(RX_Data(RX_Pointer - 1)), 2) & crc.Right("0" & Hex(RX_Data(RX_Pointer - 2)), 2))

        If CRC_calculated <> CRC_received Then
            MsgBox("CRC bad", MsgBoxStyle.OkOnly)
            Return False
        End If

        Return True

' An error returns False, the Boolean default, which Send_block_Message treats as a bad CRC.
err_sub:
        Exit Function

    End Function

    ''' <summary>
    ''' Classifies a reply by its function byte. A value of 5 marks an error reply whose code is in
    ''' byte 3: codes 1, 2 and 3 map to FT_IO_ERROR, and any other code shows a message box and
    ''' returns FT_NOT_SUPPORTED. Every other function byte returns FT_OK, so callers add their own
    ''' success checks afterwards. When byte 1 is 5, bArray needs at least four elements, or the
    ''' lookup raises inside the caller's error handling.
    ''' </summary>
    Public Function Is_Error(ByVal bArray() As Byte) As Globals.FT_ERRORS

        Dim result As Globals.FT_ERRORS = Globals.FT_ERRORS.FT_NOT_SUPPORTED

        If bArray(1) = 5 Then
            Select Case bArray(3)
                Case 1
                    result = Globals.FT_ERRORS.FT_IO_ERROR
                Case 2
                    result = Globals.FT_ERRORS.FT_IO_ERROR
                Case 3
                    result = Globals.FT_ERRORS.FT_IO_ERROR
                Case Else
                    MsgBox("Error", MsgBoxStyle.OkOnly)
            End Select
        Else
            result = Globals.FT_ERRORS.FT_OK
        End If

        Return result

    End Function

    ''' <summary>
    ''' Reads the configuration through USB_LOOP framing instead of Build_block_message. The reply
    ''' must carry function byte 33. Fields come from fixed offsets: twelve single bytes at 3 to 14,
    ''' twelve floats at 15 to 62, the two damping bytes at 63 and 64, four more floats at 65 to 80,
    ''' and the tag from 81 to 96.
    ''' </summary>
    Public Function Command_READ_VALNOTRA1700_CONFIG(ByVal dSerial As String, ByRef CAL As VALNOTRA1700_CONFIG_DATA) As Globals.FT_ERRORS

        On Error GoTo err_sub

        Dim RxData() As Byte
        ReDim RxData(0)


        ftStatus = Open_Port_For_fast_Communications(dSerial)
        If ftStatus = Globals.FT_ERRORS.FT_OK Then
            ftStatus = USB_LOOP.Generate_message_to_Send(Globals.VALNOTRA_COMMANDS.cREAD_DM2000_CONFIG, RxData)

            If ftStatus = Globals.FT_ERRORS.FT_OK Then
                ftStatus = USB_LOOP.Send_Bytes(RxData, False, USB_LOOP.detect_comms(dSerial))
                If ftStatus = Globals.FT_ERRORS.FT_OK Then
                    If RxData(1) <> 33 Then
                        ftStatus = Globals.FT_ERRORS.FT_IO_ERROR
                    Else
                        CAL.trip_1_on_delay = RxData(3)
                        CAL.range_code = RxData(4)
                        CAL.units = RxData(5)
                        CAL.trip_1_off_delay = RxData(6)
                        CAL.lock_trim = RxData(7)
                        CAL.up_scale = RxData(8)
                        CAL.output_type = RxData(9)
                        CAL.trip_1_action = RxData(10)
                        CAL.trip_2_action = RxData(11)
                        CAL.trip_2_on_delay = RxData(12)
                        CAL.trip_2_off_delay = RxData(13)
                        CAL.resolution = RxData(14)
                        CAL.display_lo_in = TransferByteArray2Float(15, RxData)
                        CAL.display_hi_in = TransferByteArray2Float(19, RxData)
                        CAL.display_lo_scale = TransferByteArray2Float(23, RxData)
                        CAL.display_hi_scale = TransferByteArray2Float(27, RxData)
                        CAL.output_lo_range = TransferByteArray2Float(31, RxData)
                        CAL.output_hi_range = TransferByteArray2Float(35, RxData)
                        CAL.output_lo_trim = TransferByteArray2Float(39, RxData)
                        CAL.output_hi_trim = TransferByteArray2Float(43, RxData)
                        CAL.trip1_setpoint = TransferByteArray2Float(47, RxData)
                        CAL.trip1_Hyst = TransferByteArray2Float(51, RxData)
                        CAL.trip2_setpoint = TransferByteArray2Float(55, RxData)
                        CAL.trip2_Hyst = TransferByteArray2Float(59, RxData)
                        CAL.Damp_lower = RxData(63)
                        CAL.Damp_raise = RxData(64)
                        CAL.User_voltage_load = TransferByteArray2Float(65, RxData)
                        CAL.user_output_lo = TransferByteArray2Float(69, RxData)
                        CAL.user_output_hi = TransferByteArray2Float(73, RxData)
                        CAL.user_set_fault_signal = TransferByteArray2Float(77, RxData)
                        CAL.device_tag = TransferByteArray2String(81, 96, RxData, False, False)
                    End If
                End If
            End If
        End If

        Command_READ_VALNOTRA1700_CONFIG = ftStatus
        Close_Port()
        Exit Function

' Runtime errors close the port and pass the error details to USB_LOOP.RaiseError. The function
' result stays at its default.
err_sub:
        Close_Port()
        USB_LOOP.RaiseError(Err.Number, Err.Description, "Command READ CONFIG ", "")

    End Function

    ''' <summary>
    ''' Packs the configuration into a 96-byte payload: bytes at 0 to 11, floats at 12 to 59,
    ''' Damp_lower and Damp_raise at 60 and 61, floats at 62 to 77 and the tag at 78 to 92; bytes 93
    ''' to 95 stay zero. Success needs Is_Error to pass and reply function byte 10.
    ''' </summary>
    Public Function Command_WRITE_VALNOTRA1700_CONFIG(ByVal dSerial As String, ByVal CAL As VALNOTRA1700_CONFIG_DATA) As Globals.FT_ERRORS

        On Error GoTo err_sub

        Dim ByteArray() As Byte
        ReDim ByteArray(95)

        ByteArray(0) = CAL.trip_1_on_delay
        ByteArray(1) = CAL.range_code
        ByteArray(2) = CAL.units
        ByteArray(3) = CAL.trip_1_off_delay
        ByteArray(4) = CAL.lock_trim
        ByteArray(5) = CAL.up_scale
        ByteArray(6) = CAL.output_type
        ByteArray(7) = CAL.trip_1_action
        ByteArray(8) = CAL.trip_2_action
        ByteArray(9) = CAL.trip_2_on_delay
        ByteArray(10) = CAL.trip_2_off_delay
        ByteArray(11) = CAL.resolution
        LoadFloat2ByteArray(CAL.display_lo_in, 12, ByteArray)
        LoadFloat2ByteArray(CAL.display_hi_in, 16, ByteArray)
        LoadFloat2ByteArray(CAL.display_lo_scale, 20, ByteArray)
        LoadFloat2ByteArray(CAL.display_hi_scale, 24, ByteArray)
        LoadFloat2ByteArray(CAL.output_lo_range, 28, ByteArray)
        LoadFloat2ByteArray(CAL.output_hi_range, 32, ByteArray)
        LoadFloat2ByteArray(CAL.output_lo_trim, 36, ByteArray)
        LoadFloat2ByteArray(CAL.output_hi_trim, 40, ByteArray)
        LoadFloat2ByteArray(CAL.trip1_setpoint, 44, ByteArray)
        LoadFloat2ByteArray(CAL.trip1_Hyst, 48, ByteArray)
        LoadFloat2ByteArray(CAL.trip2_setpoint, 52, ByteArray)
        LoadFloat2ByteArray(CAL.trip2_Hyst, 56, ByteArray)
        ByteArray(60) = CAL.Damp_lower
        ByteArray(61) = CAL.Damp_raise
        LoadFloat2ByteArray(CAL.User_voltage_load, 62, ByteArray)
        LoadFloat2ByteArray(CAL.user_output_lo, 66, ByteArray)
        LoadFloat2ByteArray(CAL.user_output_hi, 70, ByteArray)
        LoadFloat2ByteArray(CAL.user_set_fault_signal, 74, ByteArray)
        ' As in every call here, the character count comes before the offset. 15 characters from
        ' 78 end at 92.
        LoadString2ByteArray(CAL.device_tag, 15, 78, ByteArray)

        ftStatus = Open_Port_For_fast_Communications(dSerial)
        If ftStatus = Globals.FT_ERRORS.FT_OK Then
            ftStatus = USB_LOOP.Generate_message_to_Send(Globals.VALNOTRA_COMMANDS.cWRITE_DM2000_CONFIG, ByteArray)

            If ftStatus = Globals.FT_ERRORS.FT_OK Then
                ftStatus = USB_LOOP.Send_Bytes(ByteArray, False, USB_LOOP.detect_comms(dSerial))
                If ftStatus = Globals.FT_ERRORS.FT_OK Then
                    ftStatus = Is_Error(ByteArray)
                    If ftStatus = Globals.FT_ERRORS.FT_OK Then
                        If ByteArray(1) <> 10 Then ftStatus = Globals.FT_ERRORS.FT_IO_ERROR
                    End If
                End If
            End If
        End If

        Command_WRITE_VALNOTRA1700_CONFIG = ftStatus
        Close_Port()
        Exit Function

err_sub:
        Close_Port()
        USB_LOOP.RaiseError(Err.Number, Err.Description, "Command SET CONFIG ", "")

    End Function

    ''' <summary>
    ''' Expects reply function byte 34 and reads five floats at 3, 7, 11, 15 and 19 into CAL.
    ''' </summary>
    Public Function Command_READ_VALNOTRA1700_PROCESS(ByVal dSerial As String, ByRef CAL As READ_PROCESS) As Globals.FT_ERRORS

        On Error GoTo err_sub

        Dim RxData() As Byte
        ReDim RxData(0)


        ftStatus = Open_Port_For_fast_Communications(dSerial)
        If ftStatus = Globals.FT_ERRORS.FT_OK Then
            ftStatus = USB_LOOP.Generate_message_to_Send(Globals.VALNOTRA_COMMANDS.cREAD_PROCESS, RxData)

            If ftStatus = Globals.FT_ERRORS.FT_OK Then
                ftStatus = USB_LOOP.Send_Bytes(RxData, False, USB_LOOP.detect_comms(dSerial))
                If ftStatus = Globals.FT_ERRORS.FT_OK Then
                    If RxData(1) <> 34 Then
                        ftStatus = Globals.FT_ERRORS.FT_IO_ERROR
                    Else
                        CAL.adc_value = TransferByteArray2Float(3, RxData)
                        CAL.elec_value = TransferByteArray2Float(7, RxData)
                        CAL.process_variable = TransferByteArray2Float(11, RxData)
                        CAL.ma_out = TransferByteArray2Float(15, RxData)
                        CAL.cj_temp = TransferByteArray2Float(19, RxData)
                    End If
                End If
            End If
        End If

        Command_READ_VALNOTRA1700_PROCESS = ftStatus
        Close_Port()
        Exit Function

err_sub:
        Close_Port()
        USB_LOOP.RaiseError(Err.Number, Err.Description, "Command READ_PROCESS", "")

    End Function

    ''' <summary>
    ''' Reads the eight single-byte settings from reply bytes 3 to 10 and eight floats from 11 to
    ''' 42, which is the write layout shifted by 3. The reply function byte must be 33.
    ''' Serial_number and comment keep whatever the caller put in them.
    ''' </summary>
    Public Function Command_READ_VALNOTRA16X0_CONFIG(ByVal dSerial As String, ByRef CAL As CONFIG_DATA) As Globals.FT_ERRORS

        On Error GoTo err_sub

        Dim RxData() As Byte
        ReDim RxData(0)


        ftStatus = Open_Port_For_fast_Communications(dSerial)
        If ftStatus = Globals.FT_ERRORS.FT_OK Then
            ftStatus = USB_LOOP.Generate_message_to_Send(Globals.VALNOTRA_COMMANDS.cREAD_CONFIG, RxData)

            If ftStatus = Globals.FT_ERRORS.FT_OK Then
                ftStatus = USB_LOOP.Send_Bytes(RxData, False, USB_LOOP.detect_comms(dSerial))
                If ftStatus = Globals.FT_ERRORS.FT_OK Then
                    If RxData(1) <> 33 Then
                        ftStatus = Globals.FT_ERRORS.FT_IO_ERROR
                    Else
                        CAL.tc_code = RxData(3)
                        CAL.up_scale = RxData(4)
                        CAL.units = RxData(5)
                        CAL.model_type = RxData(6)
                        ' The byte widens to Decimal here, and the writer narrows it back with
                        ' CByte.
                        CAL.vout_range = RxData(7)
                        CAL.action_A = RxData(8)
                        CAL.action_B = RxData(9)
                        CAL.spare = RxData(10)
                        CAL.low_range = TransferByteArray2Float(11, RxData)
                        CAL.high_range = TransferByteArray2Float(15, RxData)
                        CAL.low_trim = TransferByteArray2Float(19, RxData)
                        CAL.high_trim = TransferByteArray2Float(23, RxData)
                        CAL.setpoint_A = TransferByteArray2Float(27, RxData)
                        CAL.hyst_A = TransferByteArray2Float(31, RxData)
                        CAL.setpoint_B = TransferByteArray2Float(35, RxData)
                        CAL.hyst_B = TransferByteArray2Float(39, RxData)
                    End If
                End If
            End If
        End If

        Command_READ_VALNOTRA16X0_CONFIG = ftStatus
        Close_Port()
        Exit Function

err_sub:
        Close_Port()
        USB_LOOP.RaiseError(Err.Number, Err.Description, "Command READ CONFIG ", "")

    End Function

    ''' <summary>
    ''' Sends PRESET as a four-byte float payload with function PRESET to block address 0 of
    ''' device_address. The reply must pass Is_Error and carry 1 in byte 2; otherwise the result is
    ''' FT_FAILED_TO_WRITE_DEVICE.
    ''' </summary>
    Public Function Command_PRESET_ADDRESS_OUTPUT(ByVal dSerial As String, ByVal PRESET As Single, ByVal device_address As Byte) As Globals.FT_ERRORS

        On Error GoTo err_sub

        Dim ByteArray(3) As Byte

        LoadFloat2ByteArray(PRESET, 0, ByteArray)

        ftStatus = Open_Port_For_fast_Communications(dSerial)
        If ftStatus = Globals.FT_ERRORS.FT_OK Then
            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.PRESET, 4, 0, ByteArray, False)

            If ftStatus = Globals.FT_ERRORS.FT_OK Then
                ftStatus = Send_block_Message(ByteArray, False, device_address)
                If ftStatus = Globals.FT_ERRORS.FT_OK Then
                    ftStatus = Is_Error(ByteArray)
                    If ftStatus = Globals.FT_ERRORS.FT_OK Then
                        If ByteArray(2) <> 1 Then ftStatus = Globals.FT_ERRORS.FT_FAILED_TO_WRITE_DEVICE
                    End If
                End If
            End If
        End If

        Command_PRESET_ADDRESS_OUTPUT = ftStatus
        Close_Port()
        Exit Function

err_sub:
        Close_Port()
        USB_LOOP.RaiseError(Err.Number, Err.Description, "cal error", "")

    End Function

    ''' <summary>
    ''' Sends the one-byte calibration point with function code 19, written as a bare number equal
    ''' to INPUT_CAL and SELF_CAL_INPUT. A reply without 1 in byte 2 gives FT_IO_ERROR, not
    ''' FT_FAILED_TO_WRITE_DEVICE.
    ''' </summary>
    Public Function Command_SELF_CAL_ADDRESS_INPUT_POINT(ByVal dSerial As String, ByVal CAL_POINT As Byte, ByVal device_address As Byte) As Globals.FT_ERRORS

        On Error GoTo err_sub

        Dim ByteArray(0) As Byte
        ByteArray(0) = CAL_POINT

        ftStatus = Open_Port_For_fast_Communications(dSerial)
        If ftStatus = Globals.FT_ERRORS.FT_OK Then
            ftStatus = Build_block_message(device_address, 19, 1, 0, ByteArray, False)

            If ftStatus = Globals.FT_ERRORS.FT_OK Then
                ftStatus = Send_block_Message(ByteArray, False, device_address)
                If ftStatus = Globals.FT_ERRORS.FT_OK Then
                    ftStatus = Is_Error(ByteArray)
                    If ftStatus = Globals.FT_ERRORS.FT_OK Then
                        If ByteArray(2) <> 1 Then ftStatus = Globals.FT_ERRORS.FT_IO_ERROR
                    End If
                End If
            End If
        End If

        Command_SELF_CAL_ADDRESS_INPUT_POINT = ftStatus
        Close_Port()
        Exit Function

err_sub:
        Close_Port()
        USB_LOOP.RaiseError(Err.Number, Err.Description, "error doing  Command_SELF_CAL_INPUT", "")

    End Function

    ''' <summary>
    ''' Reads 63 bytes from block &amp;H1040 and decodes sixteen floats at reply offsets 3 through
    ''' 63. The first eight go to IN_CAL_DATA and the next eight to OUT_CAL_DATA.
    ''' </summary>
    Public Function Command_READ_CHANNEL_CAL(ByVal dSerial As String, ByRef CAL As CAL_BLOCK, ByVal device_address As Byte) As Globals.FT_ERRORS
        ' Both arrays are sized to eight entries only when IN_CAL_DATA is Nothing. The test does
        ' not look at OUT_CAL_DATA.
        If CAL.IN_CAL_DATA Is Nothing Then ReDim CAL.IN_CAL_DATA(7), CAL.OUT_CAL_DATA(7)

        On Error GoTo err_sub

        Dim RxData() As Byte
        ReDim RxData(0)

        ftStatus = Open_Port_For_fast_Communications(dSerial)
        If ftStatus = Globals.FT_ERRORS.FT_OK Then
            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.READ_DATA, 63, &H1040, RxData, True)

            If ftStatus = Globals.FT_ERRORS.FT_OK Then
                ftStatus = Send_block_Message(RxData, False, device_address)
                If ftStatus = Globals.FT_ERRORS.FT_OK Then
                    If RxData(1) <> COMMAND_RESPONSE.COMMAND_COMPLETE Then
                        ftStatus = Globals.FT_ERRORS.FT_IO_ERROR
                    Else
                        CAL.IN_CAL_DATA(0) = TransferByteArray2Float(3, RxData)
                        CAL.IN_CAL_DATA(1) = TransferByteArray2Float(7, RxData)
                        CAL.IN_CAL_DATA(2) = TransferByteArray2Float(11, RxData)
                        CAL.IN_CAL_DATA(3) = TransferByteArray2Float(15, RxData)
                        CAL.IN_CAL_DATA(4) = TransferByteArray2Float(19, RxData)
                        CAL.IN_CAL_DATA(5) = TransferByteArray2Float(23, RxData)
                        CAL.IN_CAL_DATA(6) = TransferByteArray2Float(27, RxData)
                        CAL.IN_CAL_DATA(7) = TransferByteArray2Float(31, RxData)
                        CAL.OUT_CAL_DATA(0) = TransferByteArray2Float(35, RxData)
                        CAL.OUT_CAL_DATA(1) = TransferByteArray2Float(39, RxData)
                        CAL.OUT_CAL_DATA(2) = TransferByteArray2Float(43, RxData)
                        CAL.OUT_CAL_DATA(3) = TransferByteArray2Float(47, RxData)
                        CAL.OUT_CAL_DATA(4) = TransferByteArray2Float(51, RxData)
                        CAL.OUT_CAL_DATA(5) = TransferByteArray2Float(55, RxData)
                        CAL.OUT_CAL_DATA(6) = TransferByteArray2Float(59, RxData)
                        CAL.OUT_CAL_DATA(7) = TransferByteArray2Float(63, RxData)
                    End If
                End If
            End If
        End If

        Command_READ_CHANNEL_CAL = ftStatus
        Close_Port()
        Exit Function

err_sub:
        Close_Port()
        USB_LOOP.RaiseError(Err.Number, Err.Description, "Command READ_CHANNEL_CAL", "")

    End Function

    ''' <summary>
    ''' Sends MA_CAL as a four-byte float with function CAL_OUT to the caller's start_address.
    ''' Build_block_message splits the address into high and low bytes; for example, &amp;H1044
    ''' becomes &amp;H10 and &amp;H44. The reply must pass Is_Error and carry 1 in byte 2.
    ''' </summary>
    Public Function Command_WRITE_ADDRESS_OUTPUT_CAL(ByVal dSerial As String, ByVal MA_CAL As Single, ByVal start_address As Long, ByVal device_address As Byte) As Globals.FT_ERRORS

        On Error GoTo err_sub

        Dim ByteArray(3) As Byte

        LoadFloat2ByteArray(MA_CAL, 0, ByteArray)

        ftStatus = Open_Port_For_fast_Communications(dSerial)
        If ftStatus = Globals.FT_ERRORS.FT_OK Then
            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.CAL_OUT, 4, start_address, ByteArray, False)

            If ftStatus = Globals.FT_ERRORS.FT_OK Then
                ftStatus = Send_block_Message(ByteArray, False, device_address)
                If ftStatus = Globals.FT_ERRORS.FT_OK Then
                    ftStatus = Is_Error(ByteArray)
                    If ftStatus = Globals.FT_ERRORS.FT_OK Then
                        If ByteArray(2) <> 1 Then ftStatus = Globals.FT_ERRORS.FT_FAILED_TO_WRITE_DEVICE
                    End If
                End If
            End If
        End If

        Command_WRITE_ADDRESS_OUTPUT_CAL = ftStatus
        Close_Port()
        Exit Function

err_sub:
        Close_Port()
        USB_LOOP.RaiseError(Err.Number, Err.Description, "Command Output CAL", "")

    End Function

    ''' <summary>
    ''' Sends PRESET, converted to a four-byte float, with function 240, the RESET_TOTAL value
    ''' written as a bare number. The reply must pass Is_Error and hold 1 in byte 2.
    ''' </summary>
    Public Function Command_RESET_TOTAL_ADDRESS_MODE(ByVal dSerial As String, ByVal PRESET As Decimal, ByVal device_address As Byte) As Globals.FT_ERRORS

        On Error GoTo err_sub

        Dim ByteArray(3) As Byte

        LoadFloat2ByteArray(PRESET, 0, ByteArray)

        ftStatus = Open_Port_For_fast_Communications(dSerial)
        If ftStatus = Globals.FT_ERRORS.FT_OK Then
            ftStatus = Build_block_message(device_address, 240, 4, 0, ByteArray, False)

            If ftStatus = Globals.FT_ERRORS.FT_OK Then
                ftStatus = Send_block_Message(ByteArray, False, device_address)
                If ftStatus = Globals.FT_ERRORS.FT_OK Then
                    ftStatus = Is_Error(ByteArray)
                    If ftStatus = Globals.FT_ERRORS.FT_OK Then
                        If ByteArray(2) <> 1 Then ftStatus = Globals.FT_ERRORS.FT_FAILED_TO_WRITE_DEVICE
                    End If
                End If
            End If
        End If

        Command_RESET_TOTAL_ADDRESS_MODE = ftStatus
        Close_Port()
        Exit Function

err_sub:
        Close_Port()
        USB_LOOP.RaiseError(Err.Number, Err.Description, "Reste error", "")

    End Function

    ''' <summary>
    ''' Packs a 42-byte payload: the eight single-byte fields at 0 to 7, with vout_range narrowed by
    ''' CByte, and eight floats at 8 to 39; bytes 40 and 41 stay zero. Success needs Is_Error to
    ''' pass and reply function byte 10.
    ''' </summary>
    Public Function Command_WRITE_VALNOTRA16X0_CONFIG(ByVal dSerial As String, ByVal CAL As CONFIG_DATA) As Globals.FT_ERRORS

        On Error GoTo err_sub

        Dim ByteArray() As Byte
        ReDim ByteArray(41)

        ByteArray(0) = CAL.tc_code
        ByteArray(1) = CAL.up_scale
        ByteArray(2) = CAL.units
        ByteArray(3) = CAL.model_type
        ByteArray(4) = CByte(CAL.vout_range)
        ByteArray(5) = CAL.action_A
        ByteArray(6) = CAL.action_B
        ByteArray(7) = CAL.spare
        LoadFloat2ByteArray(CAL.low_range, 8, ByteArray)
        LoadFloat2ByteArray(CAL.high_range, 12, ByteArray)
        LoadFloat2ByteArray(CAL.low_trim, 16, ByteArray)
        LoadFloat2ByteArray(CAL.high_trim, 20, ByteArray)
        LoadFloat2ByteArray(CAL.setpoint_A, 24, ByteArray)
        LoadFloat2ByteArray(CAL.hyst_A, 28, ByteArray)
        LoadFloat2ByteArray(CAL.setpoint_B, 32, ByteArray)
        LoadFloat2ByteArray(CAL.hyst_B, 36, ByteArray)

        ftStatus = Open_Port_For_fast_Communications(dSerial)
        If ftStatus = Globals.FT_ERRORS.FT_OK Then
            ftStatus = USB_LOOP.Generate_message_to_Send(Globals.VALNOTRA_COMMANDS.cSET_CONFIG, ByteArray)

            If ftStatus = Globals.FT_ERRORS.FT_OK Then
                ftStatus = USB_LOOP.Send_Bytes(ByteArray, False, USB_LOOP.detect_comms(dSerial))
                If ftStatus = Globals.FT_ERRORS.FT_OK Then
                    ftStatus = Is_Error(ByteArray)
                    If ftStatus = Globals.FT_ERRORS.FT_OK Then
                        If ByteArray(1) <> 10 Then ftStatus = Globals.FT_ERRORS.FT_IO_ERROR
                    End If
                End If
            End If
        End If

        Command_WRITE_VALNOTRA16X0_CONFIG = ftStatus
        Close_Port()
        Exit Function

err_sub:
        Close_Port()
        USB_LOOP.RaiseError(Err.Number, Err.Description, "Command SET CONFIG ", "")

    End Function

    ''' <summary>
    ''' Sends the command with no settings of its own: a one-element array is handed to
    ''' Generate_message_to_Send. Only the transport status is returned, and the reply is not
    ''' inspected.
    ''' </summary>
    Public Function Command_PRESET_VALNOTRA16xx_4mA_COUNT(ByVal dSerial As String) As Globals.FT_ERRORS

        On Error GoTo err_sub

        Dim RxData() As Byte
        ReDim RxData(0)


        ftStatus = Open_Port_For_fast_Communications(dSerial)
        If ftStatus = Globals.FT_ERRORS.FT_OK Then
            ftStatus = USB_LOOP.Generate_message_to_Send(Globals.VALNOTRA_COMMANDS.cPRESET_4ma_COUNT, RxData)

            If ftStatus = Globals.FT_ERRORS.FT_OK Then
                ftStatus = USB_LOOP.Send_Bytes(RxData, False, USB_LOOP.detect_comms(dSerial))
                If ftStatus = Globals.FT_ERRORS.FT_OK Then
                End If
            End If
        End If

        Command_PRESET_VALNOTRA16xx_4mA_COUNT = ftStatus
        Close_Port()
        Exit Function

err_sub:
        Close_Port()
        USB_LOOP.RaiseError(Err.Number, Err.Description, "Command_PRESET_4mA_COUNT", "")

    End Function

    ''' <summary>
    ''' Same exchange as the 4 mA preset, using the cPRESET_20ma_COUNT command.
    ''' </summary>
    Public Function Command_PRESET_VALNOTRA16xx_20mA_COUNT(ByVal dSerial As String) As Globals.FT_ERRORS

        On Error GoTo err_sub

        Dim RxData() As Byte
        ReDim RxData(0)


        ftStatus = Open_Port_For_fast_Communications(dSerial)
        If ftStatus = Globals.FT_ERRORS.FT_OK Then
            ftStatus = USB_LOOP.Generate_message_to_Send(Globals.VALNOTRA_COMMANDS.cPRESET_20ma_COUNT, RxData)

            If ftStatus = Globals.FT_ERRORS.FT_OK Then
                ftStatus = USB_LOOP.Send_Bytes(RxData, False, USB_LOOP.detect_comms(dSerial))
                If ftStatus = Globals.FT_ERRORS.FT_OK Then
                End If
            End If
        End If

        Command_PRESET_VALNOTRA16xx_20mA_COUNT = ftStatus
        Close_Port()
        Exit Function

err_sub:
        Close_Port()
        USB_LOOP.RaiseError(Err.Number, Err.Description, "Command_PRESET_20mA_COUNT", "")

    End Function

    ''' <summary>
    ''' Expects reply function byte 32; anything else gives FT_INVALID_PARAMETER. The eight floats
    ''' start at reply offset 5. This matches the setter's layout of two leading zero bytes and
    ''' floats from 2 to 33, shifted by 3.
    ''' </summary>
    Public Function Command_READ_VALNOTRA16xx_CAL(ByVal dSerial As String, ByRef CAL As Globals.UNIVERSAL_CALIBRATION) As Globals.FT_ERRORS

        On Error GoTo err_sub

        Dim RxData() As Byte
        ReDim RxData(0)

        ftStatus = Open_Port_For_fast_Communications(dSerial)
        If ftStatus = Globals.FT_ERRORS.FT_OK Then
            ftStatus = USB_LOOP.Generate_message_to_Send(Globals.VALNOTRA_COMMANDS.cREAD_CAL, RxData)

            If ftStatus = Globals.FT_ERRORS.FT_OK Then
                ftStatus = USB_LOOP.Send_Bytes(RxData, False, USB_LOOP.detect_comms(dSerial))
                If ftStatus = Globals.FT_ERRORS.FT_OK Then
                    If RxData(1) <> 32 Then
                        ftStatus = Globals.FT_ERRORS.FT_INVALID_PARAMETER
                    Else
                        CAL.lo_mv = TransferByteArray2Float(5, RxData)
                        CAL.hi_mv = TransferByteArray2Float(9, RxData)
                        CAL.lo_ma = TransferByteArray2Float(13, RxData)
                        CAL.hi_mA = TransferByteArray2Float(17, RxData)
                        CAL.lo_rtd = TransferByteArray2Float(21, RxData)
                        CAL.hi_rtd = TransferByteArray2Float(25, RxData)
                        CAL.lo_mA_in = TransferByteArray2Float(29, RxData)
                        CAL.hi_mA_in = TransferByteArray2Float(33, RxData)
                    End If
                End If
            End If
        End If

        Command_READ_VALNOTRA16xx_CAL = ftStatus
        Close_Port()
        Exit Function

err_sub:
        Close_Port()
        USB_LOOP.RaiseError(Err.Number, Err.Description, "Command READ_UNIVERSAL_CAL", "")

    End Function

    ''' <summary>
    ''' Builds a 36-byte payload: two zero bytes, eight floats at 2 to 33, and bytes 34 and 35 left
    ''' zero. Success needs Is_Error to pass and reply function byte 10; otherwise the result is
    ''' FT_INVALID_PARAMETER.
    ''' </summary>
    Public Function Command_SET_VALNOTRA16xx_CAL(ByVal dSerial As String, ByVal CAL As Globals.UNIVERSAL_CALIBRATION) As Globals.FT_ERRORS

        On Error GoTo err_sub

        Dim ByteArray(35) As Byte

        ByteArray(0) = 0
        ByteArray(1) = 0
        LoadFloat2ByteArray(CAL.lo_mv, 2, ByteArray)
        LoadFloat2ByteArray(CAL.hi_mv, 6, ByteArray)
        LoadFloat2ByteArray(CAL.lo_ma, 10, ByteArray)
        LoadFloat2ByteArray(CAL.hi_mA, 14, ByteArray)
        LoadFloat2ByteArray(CAL.lo_rtd, 18, ByteArray)
        LoadFloat2ByteArray(CAL.hi_rtd, 22, ByteArray)
        LoadFloat2ByteArray(CAL.lo_mA_in, 26, ByteArray)
        LoadFloat2ByteArray(CAL.hi_mA_in, 30, ByteArray)

        ftStatus = Open_Port_For_fast_Communications(dSerial)
        If ftStatus = Globals.FT_ERRORS.FT_OK Then
            ftStatus = USB_LOOP.Generate_message_to_Send(Globals.VALNOTRA_COMMANDS.cSET_CAL, ByteArray)

            If ftStatus = Globals.FT_ERRORS.FT_OK Then
                ftStatus = USB_LOOP.Send_Bytes(ByteArray, False, USB_LOOP.detect_comms(dSerial))
                If ftStatus = Globals.FT_ERRORS.FT_OK Then
                    ftStatus = Is_Error(ByteArray)
                    If ftStatus = Globals.FT_ERRORS.FT_OK Then
                        If ByteArray(1) <> 10 Then ftStatus = Globals.FT_ERRORS.FT_INVALID_PARAMETER
                    End If
                End If
            End If
        End If

        Command_SET_VALNOTRA16xx_CAL = ftStatus
        Close_Port()
        Exit Function

err_sub:
        Close_Port()
        USB_LOOP.RaiseError(Err.Number, Err.Description, "Command SET UNIVERSAL CAL", "")

    End Function

    ''' <summary>
    ''' Sends cPRESET_ENABLE with no settings, and only the transport status comes back.
    ''' </summary>
    Public Function Command_ENABLE_VALNOTRA16xx_RETRAN(ByVal dSerial As String) As Globals.FT_ERRORS

        On Error GoTo err_sub

        Dim RxData() As Byte
        ReDim RxData(0)


        ftStatus = Open_Port_For_fast_Communications(dSerial)
        If ftStatus = Globals.FT_ERRORS.FT_OK Then
            ftStatus = USB_LOOP.Generate_message_to_Send(Globals.VALNOTRA_COMMANDS.cPRESET_ENABLE, RxData)

            If ftStatus = Globals.FT_ERRORS.FT_OK Then
                ftStatus = USB_LOOP.Send_Bytes(RxData, False, USB_LOOP.detect_comms(dSerial))
                If ftStatus = Globals.FT_ERRORS.FT_OK Then
                End If
            End If
        End If

        Command_ENABLE_VALNOTRA16xx_RETRAN = ftStatus
        Close_Port()
        Exit Function

err_sub:
        Close_Port()
        USB_LOOP.RaiseError(Err.Number, Err.Description, "Command_ENABLE_RETRAN ", "")

    End Function

    ''' <summary>
    ''' Only the transport status is returned; the reply content is not checked. The same holds for
    ''' the other VALNOTRA16xx self-calibration commands below.
    ''' </summary>
    Public Function Command_SELF_CAL_VALNOTRA16xx_100R(ByVal dSerial As String) As Globals.FT_ERRORS

        On Error GoTo err_sub

        Dim RxData() As Byte
        ReDim RxData(0)


        ftStatus = Open_Port_For_fast_Communications(dSerial)
        If ftStatus = Globals.FT_ERRORS.FT_OK Then
            ' The self-calibration commands differ only in the USB_LOOP command constant. Each
            ' opens and closes the port itself, so a calibration sequence runs one full session
            ' per point.
            ftStatus = USB_LOOP.Generate_message_to_Send(Globals.VALNOTRA_COMMANDS.cSELF_CAL_100R, RxData)

            If ftStatus = Globals.FT_ERRORS.FT_OK Then
                ftStatus = USB_LOOP.Send_Bytes(RxData, False, USB_LOOP.detect_comms(dSerial))
                If ftStatus = Globals.FT_ERRORS.FT_OK Then
                End If
            End If
        End If

        Command_SELF_CAL_VALNOTRA16xx_100R = ftStatus
        Close_Port()
        Exit Function

err_sub:
        Close_Port()
        USB_LOOP.RaiseError(Err.Number, Err.Description, "Command Command_SELF_CAL_100R", "")

    End Function

    Public Function Command_SELF_CAL_VALNOTRA16xx_300R(ByVal dSerial As String) As Globals.FT_ERRORS

        On Error GoTo err_sub

        Dim RxData() As Byte
        ReDim RxData(0)


        ftStatus = Open_Port_For_fast_Communications(dSerial)
        If ftStatus = Globals.FT_ERRORS.FT_OK Then
            ' Same exchange as the 100R command, using cSELF_CAL_300R.
            ftStatus = USB_LOOP.Generate_message_to_Send(Globals.VALNOTRA_COMMANDS.cSELF_CAL_300R, RxData)

            If ftStatus = Globals.FT_ERRORS.FT_OK Then
                ftStatus = USB_LOOP.Send_Bytes(RxData, False, USB_LOOP.detect_comms(dSerial))
                If ftStatus = Globals.FT_ERRORS.FT_OK Then
                End If
            End If
        End If

        Command_SELF_CAL_VALNOTRA16xx_300R = ftStatus
        Close_Port()
        Exit Function

err_sub:
        Close_Port()
        USB_LOOP.RaiseError(Err.Number, Err.Description, "Command Command_SELF_CAL_300R", "")

    End Function

    Public Function Command_SELF_CAL_VALNOTRA16xx_0mV(ByVal dSerial As String) As Globals.FT_ERRORS

        On Error GoTo err_sub

        Dim RxData() As Byte
        ReDim RxData(0)


        ftStatus = Open_Port_For_fast_Communications(dSerial)
        If ftStatus = Globals.FT_ERRORS.FT_OK Then
            ' Same exchange, using cSELF_CAL_0mv. Errors go to USB_LOOP.RaiseError with this
            ' command's name.
            ftStatus = USB_LOOP.Generate_message_to_Send(Globals.VALNOTRA_COMMANDS.cSELF_CAL_0mv, RxData)

            If ftStatus = Globals.FT_ERRORS.FT_OK Then
                ftStatus = USB_LOOP.Send_Bytes(RxData, False, USB_LOOP.detect_comms(dSerial))
                If ftStatus = Globals.FT_ERRORS.FT_OK Then
                End If
            End If
        End If

        Command_SELF_CAL_VALNOTRA16xx_0mV = ftStatus
        Close_Port()
        Exit Function

err_sub:
        Close_Port()
        USB_LOOP.RaiseError(Err.Number, Err.Description, "Command Command_SELF_CAL_0mV", "")

    End Function

    Public Function Command_SELF_CAL_VALNOTRA16xx_50mV(ByVal dSerial As String) As Globals.FT_ERRORS

        On Error GoTo err_sub

        Dim RxData() As Byte
        ReDim RxData(0)


        ftStatus = Open_Port_For_fast_Communications(dSerial)
        If ftStatus = Globals.FT_ERRORS.FT_OK Then
            ' Same exchange, using cSELF_CAL_50mv.
            ftStatus = USB_LOOP.Generate_message_to_Send(Globals.VALNOTRA_COMMANDS.cSELF_CAL_50mv, RxData)

            If ftStatus = Globals.FT_ERRORS.FT_OK Then
                ftStatus = USB_LOOP.Send_Bytes(RxData, False, USB_LOOP.detect_comms(dSerial))
                If ftStatus = Globals.FT_ERRORS.FT_OK Then
                End If
            End If
        End If

        Command_SELF_CAL_VALNOTRA16xx_50mV = ftStatus
        Close_Port()
        Exit Function

err_sub:
        Close_Port()
        USB_LOOP.RaiseError(Err.Number, Err.Description, "Command Command_SELF_CAL_50mV", "")

    End Function

    Public Function Command_SELF_CAL_VALNOTRA16xx_0mA(ByVal dSerial As String) As Globals.FT_ERRORS

        On Error GoTo err_sub

        Dim RxData() As Byte
        ReDim RxData(0)


        ftStatus = Open_Port_For_fast_Communications(dSerial)
        If ftStatus = Globals.FT_ERRORS.FT_OK Then
            ' Same exchange, using cSELF_CAL_0mA.
            ftStatus = USB_LOOP.Generate_message_to_Send(Globals.VALNOTRA_COMMANDS.cSELF_CAL_0mA, RxData)

            If ftStatus = Globals.FT_ERRORS.FT_OK Then
                ftStatus = USB_LOOP.Send_Bytes(RxData, False, USB_LOOP.detect_comms(dSerial))
                If ftStatus = Globals.FT_ERRORS.FT_OK Then
                End If
            End If
        End If

        Command_SELF_CAL_VALNOTRA16xx_0mA = ftStatus
        Close_Port()
        Exit Function

err_sub:
        Close_Port()
        USB_LOOP.RaiseError(Err.Number, Err.Description, "Command Command_SELF_CAL_0mA", "")

    End Function

    Public Function Command_SELF_CAL_VALNOTRA16xx_20mA(ByVal dSerial As String) As Globals.FT_ERRORS

        On Error GoTo err_sub

        Dim RxData() As Byte
        ReDim RxData(0)


        ftStatus = Open_Port_For_fast_Communications(dSerial)
        If ftStatus = Globals.FT_ERRORS.FT_OK Then
            ' Same exchange, using cSELF_CAL_20mA.
            ftStatus = USB_LOOP.Generate_message_to_Send(Globals.VALNOTRA_COMMANDS.cSELF_CAL_20mA, RxData)

            If ftStatus = Globals.FT_ERRORS.FT_OK Then
                ftStatus = USB_LOOP.Send_Bytes(RxData, False, USB_LOOP.detect_comms(dSerial))
                If ftStatus = Globals.FT_ERRORS.FT_OK Then
                End If
            End If
        End If

        Command_SELF_CAL_VALNOTRA16xx_20mA = ftStatus
        Close_Port()
        Exit Function

err_sub:
        Close_Port()
        USB_LOOP.RaiseError(Err.Number, Err.Description, "Command Command_SELF_CAL_20mA", "")

    End Function

    ''' <summary>
    ''' Uses the same cREAD_CAL command as Command_READ_VALNOTRA16xx_CAL, but reads thirteen floats at
    ''' 5..56 and narrows each to Single.
    ''' </summary>
    Public Function Command_READ_DM2000_CAL(ByVal dSerial As String, ByRef CAL As Globals.VALNOTRA1700_CALIBRATION) As Globals.FT_ERRORS

        On Error GoTo err_sub

        Dim RxData() As Byte
        ReDim RxData(0)

        ftStatus = Open_Port_For_fast_Communications(dSerial)
        If ftStatus = Globals.FT_ERRORS.FT_OK Then
            ftStatus = USB_LOOP.Generate_message_to_Send(Globals.VALNOTRA_COMMANDS.cREAD_CAL, RxData)

            If ftStatus = Globals.FT_ERRORS.FT_OK Then
                ftStatus = USB_LOOP.Send_Bytes(RxData, False, USB_LOOP.detect_comms(dSerial))
                If ftStatus = Globals.FT_ERRORS.FT_OK Then
                    ' The reply must hold function byte 32, as in the shorter calibration read.
                    ' The five extra values at 37 to 56 match the setter's floats at 34 to 53,
                    ' shifted by 3.
                    If RxData(1) <> 32 Then
                        ftStatus = Globals.FT_ERRORS.FT_INVALID_PARAMETER
                    Else
                        ' CSng converts each value to Single before it is stored.
                        CAL.lo_mv = CSng(TransferByteArray2Float(5, RxData))
                        CAL.hi_mv = CSng(TransferByteArray2Float(9, RxData))
                        CAL.lo_ma = CSng(TransferByteArray2Float(13, RxData))
                        CAL.hi_mA = CSng(TransferByteArray2Float(17, RxData))
                        CAL.lo_rtd = CSng(TransferByteArray2Float(21, RxData))
                        CAL.hi_rtd = CSng(TransferByteArray2Float(25, RxData))
                        CAL.lo_mA_in = CSng(TransferByteArray2Float(29, RxData))
                        CAL.hi_mA_in = CSng(TransferByteArray2Float(33, RxData))
                        CAL.hi_200mV_in = CSng(TransferByteArray2Float(37, RxData))
                        CAL.hi_1V_in = CSng(TransferByteArray2Float(41, RxData))
                        CAL.hi_10V_in = CSng(TransferByteArray2Float(45, RxData))
                        CAL.hi_cal_slide_wire = CSng(TransferByteArray2Float(49, RxData))
                        CAL.hi_voltage_output = CSng(TransferByteArray2Float(53, RxData))
                    End If
                End If
            End If
        End If

        Command_READ_DM2000_CAL = ftStatus
        Close_Port()
        Exit Function

err_sub:
        Close_Port()
        USB_LOOP.RaiseError(Err.Number, Err.Description, "Command READ_VALNOTRA1700_CAL", "")

    End Function

    ''' <summary>
    ''' Builds a 56-byte payload: two zero bytes, thirteen floats at 2 to 53, and bytes 54 and 55
    ''' left zero. It uses the same cSET_CAL command as the shorter calibration setter; only the
    ''' payload length differs.
    ''' </summary>
    Public Function Command_SET_VALNOTRA1700_CAL(ByVal dSerial As String, ByVal CAL As Globals.VALNOTRA1700_CALIBRATION) As Globals.FT_ERRORS

        On Error GoTo err_sub

        Dim ByteArray(55) As Byte

        ByteArray(0) = 0
        ByteArray(1) = 0
        LoadFloat2ByteArray(CAL.lo_mv, 2, ByteArray)
        LoadFloat2ByteArray(CAL.hi_mv, 6, ByteArray)
        LoadFloat2ByteArray(CAL.lo_ma, 10, ByteArray)
        LoadFloat2ByteArray(CAL.hi_mA, 14, ByteArray)
        LoadFloat2ByteArray(CAL.lo_rtd, 18, ByteArray)
        LoadFloat2ByteArray(CAL.hi_rtd, 22, ByteArray)
        LoadFloat2ByteArray(CAL.lo_mA_in, 26, ByteArray)
        LoadFloat2ByteArray(CAL.hi_mA_in, 30, ByteArray)
        LoadFloat2ByteArray(CAL.hi_200mV_in, 34, ByteArray)
        LoadFloat2ByteArray(CAL.hi_1V_in, 38, ByteArray)
        LoadFloat2ByteArray(CAL.hi_10V_in, 42, ByteArray)
        LoadFloat2ByteArray(CAL.hi_cal_slide_wire, 46, ByteArray)
        LoadFloat2ByteArray(CAL.hi_voltage_output, 50, ByteArray)

        ftStatus = Open_Port_For_fast_Communications(dSerial)
        If ftStatus = Globals.FT_ERRORS.FT_OK Then
            ftStatus = USB_LOOP.Generate_message_to_Send(Globals.VALNOTRA_COMMANDS.cSET_CAL, ByteArray)

            If ftStatus = Globals.FT_ERRORS.FT_OK Then
                ftStatus = USB_LOOP.Send_Bytes(ByteArray, False, USB_LOOP.detect_comms(dSerial))
                If ftStatus = Globals.FT_ERRORS.FT_OK Then
                    ftStatus = Is_Error(ByteArray)
                    If ftStatus = Globals.FT_ERRORS.FT_OK Then
                        If ByteArray(1) <> 10 Then ftStatus = Globals.FT_ERRORS.FT_INVALID_PARAMETER
                    End If
                End If
            End If
        End If

        Command_SET_VALNOTRA1700_CAL = ftStatus
        Close_Port()
        Exit Function

err_sub:
        Close_Port()
        USB_LOOP.RaiseError(Err.Number, Err.Description, "Command SET DM2000 CAL", "")

    End Function

    Public Function Command_SELF_CAL_VALNOTRA16xx_200mV(ByVal dSerial As String) As Globals.FT_ERRORS

        On Error GoTo err_sub

        Dim RxData() As Byte
        ReDim RxData(0)


        ftStatus = Open_Port_For_fast_Communications(dSerial)
        If ftStatus = Globals.FT_ERRORS.FT_OK Then
            ' Same self-calibration exchange, using cSELF_CAL_200mV.
            ftStatus = USB_LOOP.Generate_message_to_Send(Globals.VALNOTRA_COMMANDS.cSELF_CAL_200mV, RxData)

            If ftStatus = Globals.FT_ERRORS.FT_OK Then
                ftStatus = USB_LOOP.Send_Bytes(RxData, False, USB_LOOP.detect_comms(dSerial))
                If ftStatus = Globals.FT_ERRORS.FT_OK Then
                End If
            End If
        End If

        Command_SELF_CAL_VALNOTRA16xx_200mV = ftStatus
        Close_Port()
        Exit Function

err_sub:
        Close_Port()
        USB_LOOP.RaiseError(Err.Number, Err.Description, "Command Command_SELF_CAL_200mV", "")

    End Function

    Public Function Command_SELF_CAL_VALNOTRA16xx_1V(ByVal dSerial As String) As Globals.FT_ERRORS

        On Error GoTo err_sub

        Dim RxData() As Byte
        ReDim RxData(0)


        ftStatus = Open_Port_For_fast_Communications(dSerial)
        If ftStatus = Globals.FT_ERRORS.FT_OK Then
            ' Same self-calibration exchange, using cSELF_CAL_1V.
            ftStatus = USB_LOOP.Generate_message_to_Send(Globals.VALNOTRA_COMMANDS.cSELF_CAL_1V, RxData)

            If ftStatus = Globals.FT_ERRORS.FT_OK Then
                ftStatus = USB_LOOP.Send_Bytes(RxData, False, USB_LOOP.detect_comms(dSerial))
                If ftStatus = Globals.FT_ERRORS.FT_OK Then
                End If
            End If
        End If

        Command_SELF_CAL_VALNOTRA16xx_1V = ftStatus
        Close_Port()
        Exit Function

err_sub:
        Close_Port()
        USB_LOOP.RaiseError(Err.Number, Err.Description, "Command Command_SELF_CAL_1V", "")

    End Function

    Public Function Command_SELF_CAL_VALNOTRA16xx_10V(ByVal dSerial As String) As Globals.FT_ERRORS

        On Error GoTo err_sub

        Dim RxData() As Byte
        ReDim RxData(0)


        ftStatus = Open_Port_For_fast_Communications(dSerial)
        If ftStatus = Globals.FT_ERRORS.FT_OK Then
            ' Same self-calibration exchange, using cSELF_CAL_10V.
            ftStatus = USB_LOOP.Generate_message_to_Send(Globals.VALNOTRA_COMMANDS.cSELF_CAL_10V, RxData)

            If ftStatus = Globals.FT_ERRORS.FT_OK Then
                ftStatus = USB_LOOP.Send_Bytes(RxData, False, USB_LOOP.detect_comms(dSerial))
                If ftStatus = Globals.FT_ERRORS.FT_OK Then
                End If
            End If
        End If

        Command_SELF_CAL_VALNOTRA16xx_10V = ftStatus
        Close_Port()
        Exit Function

err_sub:
        Close_Port()
        USB_LOOP.RaiseError(Err.Number, Err.Description, "Command Command_SELF_CAL_10V", "")

    End Function

    Public Function Command_SELF_CAL_VALNOTRA16xx_slide_wire(ByVal dSerial As String) As Globals.FT_ERRORS

        On Error GoTo err_sub

        Dim RxData() As Byte
        ReDim RxData(0)


        ftStatus = Open_Port_For_fast_Communications(dSerial)
        If ftStatus = Globals.FT_ERRORS.FT_OK Then
            ' Same self-calibration exchange, using cSELF_CAL_slide_wire.
            ftStatus = USB_LOOP.Generate_message_to_Send(Globals.VALNOTRA_COMMANDS.cSELF_CAL_slide_wire, RxData)

            If ftStatus = Globals.FT_ERRORS.FT_OK Then
                ftStatus = USB_LOOP.Send_Bytes(RxData, False, USB_LOOP.detect_comms(dSerial))
                If ftStatus = Globals.FT_ERRORS.FT_OK Then
                End If
            End If
        End If

        Command_SELF_CAL_VALNOTRA16xx_slide_wire = ftStatus
        Close_Port()
        Exit Function

err_sub:
        Close_Port()
        USB_LOOP.RaiseError(Err.Number, Err.Description, "Command Command_SELF_CAL_Slide_Wire", "")

    End Function

    ''' <summary>
    ''' Sends four zero bytes with function 241, a bare number that is not a COMMAND_FUNCTION
    ''' member; the implicit conversion compiles because Option Strict is off. The reply must pass
    ''' Is_Error and hold 1 in byte 2.
    ''' </summary>
    Public Function Command_RESET_RELAY_ADDRESS_MODE(ByVal dSerial As String, ByVal device_address As Byte) As Globals.FT_ERRORS

        On Error GoTo err_sub

        Dim ByteArray(3) As Byte

        ftStatus = Open_Port_For_fast_Communications(dSerial)
        If ftStatus = Globals.FT_ERRORS.FT_OK Then
            ftStatus = Build_block_message(device_address, 241, 4, 0, ByteArray, False)

            If ftStatus = Globals.FT_ERRORS.FT_OK Then
                ftStatus = Send_block_Message(ByteArray, False, device_address)
                If ftStatus = Globals.FT_ERRORS.FT_OK Then
                    ftStatus = Is_Error(ByteArray)
                    If ftStatus = Globals.FT_ERRORS.FT_OK Then
                        If ByteArray(2) <> 1 Then ftStatus = Globals.FT_ERRORS.FT_FAILED_TO_WRITE_DEVICE
                    End If
                End If
            End If
        End If

        Command_RESET_RELAY_ADDRESS_MODE = ftStatus
        Close_Port()
        Exit Function

err_sub:
        Close_Port()
        USB_LOOP.RaiseError(Err.Number, Err.Description, "Reste error", "")

    End Function

    ''' <summary>
    ''' Reads two blocks in separate sessions: 250 bytes from &amp;HE000 into byte_data, float_data
    ''' and the three strings, then 134 bytes from &amp;HE100 into Lin_data. CAL's arrays must
    ''' already be sized. The second read is skipped when the first fails.
    ''' </summary>
    Public Function Command_READ_VALNOTRA1600F_CONFIG(ByVal dSerial As String, ByRef CAL As VALNOTRA1600F_CONFIG_BLOCK, ByVal device_address As Byte) As Globals.FT_ERRORS

        On Error GoTo err_sub

        Dim RxData() As Byte
        ReDim RxData(0)


        ftStatus = Open_Port_For_fast_Communications(dSerial)
        If ftStatus = Globals.FT_ERRORS.FT_OK Then
            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.READ_DATA, 250, &HE000, RxData, True)

            If ftStatus = Globals.FT_ERRORS.FT_OK Then
                ftStatus = Send_block_Message(RxData, False, device_address)
                If ftStatus = Globals.FT_ERRORS.FT_OK Then
                    If RxData(1) <> COMMAND_RESPONSE.COMMAND_COMPLETE Then
                        ftStatus = Globals.FT_ERRORS.FT_IO_ERROR
                    Else

                        ' Reply layout of the first block: 40 raw bytes at 3 to 42, 46 floats at
                        ' 43 to 226, rate_units at 227 to 232, total_units at 233 to 238 and
                        ' tag_number at 239 to 246. Each field is 3 bytes past its write offset.
                        For i As Long = 0 To 39
                            CAL.byte_data(i) = RxData(i + 3)
                        Next i

                        For i As Long = 0 To 45
                            CAL.float_data(i) = TransferByteArray2Float(43 + i * 4, RxData)
                        Next i

                        CAL.rate_units = TransferByteArray2String(227, 232, RxData, False, False)
                        CAL.total_units = TransferByteArray2String(233, 238, RxData, False, False)
                        CAL.tag_number = TransferByteArray2String(239, 246, RxData, False, False)

                    End If
                End If
            End If
        End If
        Close_Port()
        If ftStatus <> Globals.FT_ERRORS.FT_OK Then Return ftStatus

        ReDim RxData(0)

        ftStatus = Open_Port_For_fast_Communications(dSerial)
        If ftStatus = Globals.FT_ERRORS.FT_OK Then
            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.READ_DATA, 134, &HE100, RxData, True)

            If ftStatus = Globals.FT_ERRORS.FT_OK Then
                ftStatus = Send_block_Message(RxData, False, device_address)
                If ftStatus = Globals.FT_ERRORS.FT_OK Then
                    If RxData(1) <> COMMAND_RESPONSE.COMMAND_COMPLETE Then
                        ftStatus = Globals.FT_ERRORS.FT_IO_ERROR
                    Else

                        ' Lin_data(i) comes from 3 + 4i, so Lin_data(31) is at 127 to 130.
                        For i As Long = 0 To 31
                            CAL.Lin_data(i) = TransferByteArray2Float(3 + i * 4, RxData)
                        Next i

                    End If
                End If
            End If
        End If

        Command_READ_VALNOTRA1600F_CONFIG = ftStatus
        Close_Port()
        Exit Function

' Errors close the port and return the default status, without calling RaiseError.
err_sub:
        Close_Port()
        Exit Function

    End Function

    ''' <summary>
    ''' Writes two blocks. The first is 244 bytes to &amp;HE000: bytes at 0 to 39, floats at 40 to
    ''' 223, rate_units at 224 to 229, total_units at 230 to 235 and the tag at 236 to 243. The
    ''' second is 128 bytes of 32 floats to &amp;HE100. Each needs 1 in reply byte 2, and Is_Error
    ''' is not consulted. A failed first block stops the call before the second.
    ''' </summary>
    Public Function Command_WRITE_VALNOTRA1600F_CONFIG(ByVal dSerial As String, ByVal CAL As VALNOTRA1600F_CONFIG_BLOCK, ByVal device_address As Byte) As Globals.FT_ERRORS

        On Error GoTo err_sub

        Dim ByteArray() As Byte
        ReDim ByteArray(243)

        For i As Long = 0 To 39
            ByteArray(i) = CAL.byte_data(i)
        Next i

        For i As Long = 0 To 45
            LoadFloat2ByteArray(CAL.float_data(i), 40 + i * 4, ByteArray)
        Next i

        LoadString2ByteArray(CAL.rate_units, 6, 224, ByteArray)
        LoadString2ByteArray(CAL.total_units, 6, 230, ByteArray)
        LoadString2ByteArray(CAL.tag_number, 8, 236, ByteArray)

        ftStatus = Open_Port_For_fast_Communications(dSerial)
        If ftStatus = Globals.FT_ERRORS.FT_OK Then
            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.WRITE_DATA, 244, &HE000, ByteArray, False)

            If ftStatus = Globals.FT_ERRORS.FT_OK Then
                ftStatus = Send_block_Message(ByteArray, False, device_address)
                If ftStatus = Globals.FT_ERRORS.FT_OK Then

                    If ftStatus = Globals.FT_ERRORS.FT_OK Then
                        If ByteArray(2) <> 1 Then ftStatus = Globals.FT_ERRORS.FT_IO_ERROR ' write flag failed
                    End If
                End If
            End If
        End If
        Close_Port()
        If ftStatus <> Globals.FT_ERRORS.FT_OK Then Return ftStatus

        ReDim ByteArray(127)

        For i As Long = 0 To 31
            LoadFloat2ByteArray(CAL.Lin_data(i), i * 4, ByteArray)
        Next i

        ' If this block fails, the first block has already been written.
        ftStatus = Open_Port_For_fast_Communications(dSerial)
        If ftStatus = Globals.FT_ERRORS.FT_OK Then
            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.WRITE_DATA, 128, &HE100, ByteArray, False)

            If ftStatus = Globals.FT_ERRORS.FT_OK Then
                ftStatus = Send_block_Message(ByteArray, False, device_address)
                If ftStatus = Globals.FT_ERRORS.FT_OK Then

                    If ftStatus = Globals.FT_ERRORS.FT_OK Then
                        If ByteArray(2) <> 1 Then ftStatus = Globals.FT_ERRORS.FT_IO_ERROR ' write flag failed
                    End If
                End If
            End If
        End If

        Close_Port()
        Return ftStatus

err_sub:
        Close_Port()
        Exit Function

    End Function

    ''' <summary>
    ''' Decodes the same way as Command_READ_CHANNEL_CAL, but from block &amp;HE200, and CAL's
    ''' arrays are not allocated here. If either array is Nothing or has fewer than eight entries,
    ''' the assignment raises and goes to err_sub.
    ''' </summary>
    Public Function Command_READ_CHANNEL_CAL_VALNOTRA1600F(ByVal dSerial As String, ByRef CAL As CAL_BLOCK, ByVal device_address As Byte) As Globals.FT_ERRORS

        On Error GoTo err_sub

        Dim RxData() As Byte
        ReDim RxData(0)

        ftStatus = Open_Port_For_fast_Communications(dSerial)
        If ftStatus = Globals.FT_ERRORS.FT_OK Then
            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.READ_DATA, 63, &HE200, RxData, True)

            If ftStatus = Globals.FT_ERRORS.FT_OK Then
                ftStatus = Send_block_Message(RxData, False, device_address)
                If ftStatus = Globals.FT_ERRORS.FT_OK Then
                    If RxData(1) <> COMMAND_RESPONSE.COMMAND_COMPLETE Then
                        ftStatus = Globals.FT_ERRORS.FT_IO_ERROR
                    Else
                        CAL.IN_CAL_DATA(0) = TransferByteArray2Float(3, RxData)
                        CAL.IN_CAL_DATA(1) = TransferByteArray2Float(7, RxData)
                        CAL.IN_CAL_DATA(2) = TransferByteArray2Float(11, RxData)
                        CAL.IN_CAL_DATA(3) = TransferByteArray2Float(15, RxData)
                        CAL.IN_CAL_DATA(4) = TransferByteArray2Float(19, RxData)
                        CAL.IN_CAL_DATA(5) = TransferByteArray2Float(23, RxData)
                        CAL.IN_CAL_DATA(6) = TransferByteArray2Float(27, RxData)
                        CAL.IN_CAL_DATA(7) = TransferByteArray2Float(31, RxData)
                        CAL.OUT_CAL_DATA(0) = TransferByteArray2Float(35, RxData)
                        CAL.OUT_CAL_DATA(1) = TransferByteArray2Float(39, RxData)
                        CAL.OUT_CAL_DATA(2) = TransferByteArray2Float(43, RxData)
                        CAL.OUT_CAL_DATA(3) = TransferByteArray2Float(47, RxData)
                        CAL.OUT_CAL_DATA(4) = TransferByteArray2Float(51, RxData)
                        CAL.OUT_CAL_DATA(5) = TransferByteArray2Float(55, RxData)
                        CAL.OUT_CAL_DATA(6) = TransferByteArray2Float(59, RxData)
                        CAL.OUT_CAL_DATA(7) = TransferByteArray2Float(63, RxData)
                    End If
                End If
            End If
        End If

        Command_READ_CHANNEL_CAL_VALNOTRA1600F = ftStatus
        Close_Port()
        Exit Function

err_sub:
        Close_Port()
        USB_LOOP.RaiseError(Err.Number, Err.Description, "Command READ_CHANNEL_CAL", "")

    End Function

    ''' <summary>
    ''' Reads 38 bytes from block &amp;HE400. The reply holds nine two-byte counters at 3 to 20,
    ''' max_freq at 21 and 25, max_temp at 29, min_temp at 33, and a four-character software_version
    ''' at 37 to 40.
    ''' </summary>
    Public Function Command_READ_VALNOTRA1600F_HISTORY(ByVal dSerial As String, ByRef CAL As VALNOTRA1600F_HISTORY, ByVal device_address As Byte) As Globals.FT_ERRORS
        If CAL.max_freq Is Nothing Then ReDim CAL.max_freq(1)

        On Error GoTo err_sub

        Dim RxData() As Byte
        ReDim RxData(0)


        ftStatus = Open_Port_For_fast_Communications(dSerial)
        If ftStatus = Globals.FT_ERRORS.FT_OK Then
            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.READ_DATA, 38, &HE400, RxData, True)

            If ftStatus = Globals.FT_ERRORS.FT_OK Then
                ftStatus = Send_block_Message(RxData, False, device_address)
                If ftStatus = Globals.FT_ERRORS.FT_OK Then
                    If RxData(1) <> COMMAND_RESPONSE.COMMAND_COMPLETE Then
                        ftStatus = Globals.FT_ERRORS.FT_IO_ERROR
                    Else
                        ' Each two-byte value is converted to UInteger with CUInt; both counter
                        ' groups use the same encoding.
                        CAL.seconds = CUInt(TransferByteArray2twoByteInterger(3, RxData))
                        CAL.minutes = CUInt(TransferByteArray2twoByteInterger(5, RxData))
                        CAL.hours = CUInt(TransferByteArray2twoByteInterger(7, RxData))
                        CAL.days = CUInt(TransferByteArray2twoByteInterger(9, RxData))
                        CAL._seconds = CUInt(TransferByteArray2twoByteInterger(11, RxData))
                        CAL._minutes = CUInt(TransferByteArray2twoByteInterger(13, RxData))
                        CAL._hours = CUInt(TransferByteArray2twoByteInterger(15, RxData))
                        CAL._days = CUInt(TransferByteArray2twoByteInterger(17, RxData))
                        CAL.power_ups = CUInt(TransferByteArray2twoByteInterger(19, RxData))

                        For i As Long = 0 To 1
                            CAL.max_freq(i) = TransferByteArray2Float(21 + i * 4, RxData)
                        Next i

                        CAL.max_temp = TransferByteArray2Float(29, RxData)
                        CAL.min_temp = TransferByteArray2Float(33, RxData)
                        CAL.software_version = TransferByteArray2String(37, 40, RxData, False, False)
                    End If
                End If
            End If
        End If

        Command_READ_VALNOTRA1600F_HISTORY = ftStatus
        Close_Port()
        Exit Function

' Errors close the port and return the default status, without calling RaiseError.
err_sub:
        Close_Port()
        Exit Function

    End Function


End Module
