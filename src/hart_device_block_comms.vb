' Exchanges memory blocks and one-shot commands with a field device through the FTDI adapter whose
' serial number matches dSerial. Each Command_ function packs any payload from shared variables,
' opens the port with Open_Port_For_hart_Communications, frames the request with
' Build_block_message, waits for the reply in Send_hart_block_Message, checks its function or
' acknowledge byte, unpacks the reply and closes the port on every exit. Reply data starts at
' index 3, so each read offset is the matching write offset plus 3. Write and trim commands send
' whatever the shared variables hold, so the matching read normally runs first.
Imports SysaRex.Globals


Module hart_device_block_comms
    ''' <summary>
    ''' Each field is sent and received as a single byte by the time and date commands, in day,
    ''' month, year order.
    ''' </summary>
    Public Structure HART_DATE
        Dim day As UShort
        Dim month As UShort
        Dim year As UShort
    End Structure
    ''' <summary>
    ''' In the &amp;H5800 reply, currentTime sits at bytes 3-6 and lastSetTime at 7-10, followed by
    ''' the three dates at 11-19. The write request keeps the same order three bytes lower, at 0-16.
    ''' </summary>
    Public Structure HART_RTC
        Dim currentTime As UInt32
        Dim lastSetTime As UInt32
        Dim currenttDate As HART_DATE
        Dim lastSetDate As HART_DATE
        Dim tempDateData As HART_DATE
    End Structure
    ''' <summary>
    ''' DeviceId has no bounds here. Any code that stores DeviceId(0) to DeviceId(2) needs it
    ''' allocated with at least three elements first, otherwise the assignment raises and the
    ''' surrounding handler returns FT_IO_ERROR.
    ''' </summary>
    Public Structure LONG_ADDRESS
        Dim ExpandedDeviceType As UInt16
        Dim DeviceId() As Byte
    End Structure
    Public Structure REVISION_INFO
        Dim UniversalCommandDocument As UInt16
        Dim TransmitterSpecificDocument As UInt16
        Dim SoftwareRevisionLevel As UInt16
        Dim HardwareRevisionLevel As UInt16
    End Structure
    Public Enum DEVICE_BUSY
        SI_BUSY = 0
        SI_NOT_BUSY
    End Enum
    Public Structure _DynamicVariable
        Dim var As UInt16
    End Structure
    Public Enum DYNAMICS
        PV = 0
        SV
        TV
        QV
    End Enum
    ''' <summary>
    ''' Command_READ_HART_DATA reads these from reply bytes 99, 103, 107 and 111, rounded to three
    ''' decimals, and Command_SET_HART_DATA writes them at 96-108. Command_TRIM_4mA sends lowerTrim
    ''' and Command_TRIM_20mA sends upperTrim.
    ''' </summary>
    Public Structure TrimPoints
        Dim lowerActual As Decimal
        Dim lowerTrim As Decimal
        Dim upperActual As Decimal
        Dim upperTrim As Decimal
    End Structure
    ''' <summary>
    ''' Read with ten decimals from reply bytes 115 and 119 and written back at 112 and 116. Within
    ''' this module they are only stored and sent back, never used in a calculation.
    ''' </summary>
    Public Structure TrimCoefficients
        Dim m As Decimal
        Dim n As Decimal
    End Structure
    ''' <summary>
    ''' Masks of the field device status byte (FieldDeviceStatus holds the whole byte), at the bits
    ''' the status panels of VALNOTRA310, 310ATEX and 320ATEX show them.
    ''' </summary>
    Public Enum FIELD_DEVICE_STATUS As Byte
        NonPVOutOfLimit = 1
        LoopCurrentSaturated = 2
        MoreStatusAvailable = 4
        FatalSensorFailure = 8
        HardwareFailure = 16
        DeviceConfigChanged = 32
        ColdStart = 64
        NonPvOutOfLimits = 128
    End Enum
    ''' <summary>Indexes of the &amp;H5600 block's values in hart_float / hart_int (as VALNOTRA1615 reads them).</summary>
    Public Enum E_SENSOR
        OFFSET = 2 ' floats
        A_PRESET_VALUE = 3
        B_PRESET_VALUE = 4
        OFFSET_2 = 12
        WIRE_CONFIG_BYTE = 1 ' integers
        PRESET_CONFIG = 2
    End Enum
    ''' <summary>
    ''' Slot indexes into hart_float. Together with the float members of E_SENSOR (2, 3, 4 and 12)
    ''' they name slots 0-8 and 10-12.
    ''' </summary>
    Public Const E_FILTER As Integer = 0, E_SET_POINT As Integer = 1, E_CJ_VALUE As Integer = 5, E_LOOP_MINIMUM_VALUE As Integer = 6,
        E_LOOP_MAXIMUM_VALUE As Integer = 7, E_LOOP_PRESET_VALUE As Integer = 8, E_PV_LOW_RANGE_VALUE As Integer = 10, E_PV_UPPER_RANGE_VALUE As Integer = 11
    ''' <summary>
    ''' Slot indexes into hart_int, not hart_float, so the same number means a different value here
    ''' than on the float line: 5 is E_CJ_VALUE among the floats but E_SENSOR_TYPE among the
    ''' integers. E_LOOP_CONFIG and E_LOOP_PRESET_STATUS_ENABLE both name integer slot 0.
    ''' </summary>
    Public Const E_LOOP_CONFIG As Integer = 0, E_LOOP_PRESET_STATUS_ENABLE As Integer = 0, E_CJ_MODE As Integer = 4, E_SENSOR_TYPE As Integer = 5,
        E_HART_DEVICE_STATUS As Integer = 7, E_NAMUR_NE43_ENABLE As Integer = 10
    ''' <summary>Values held at those integer indexes.</summary>
    Public Const E_SENSOR_CONFIG_4WIRE As Integer = 1, E_SENSOR_CONFIG_2WIRE As Integer = 2, E_RESET_OFF As Integer = 0, E_AUTO_CJC As Integer = 0,
        E_ENABLE_PRESET_CURRENT As Integer = 1, E_TRUE As Integer = 1
    Public Enum HPS_CAPTURE_MODE
        HPS_CM_DISABLED = 0
        HPS_CM_ADDRESS = 1
        HPS_CM_BURST = 2
    End Enum
    ''' <summary>
    ''' Filled into hpsSlaveInfo by Command_READ_HART_INFO from reply bytes 3-27. AssemblyNumber
    ''' holds a three-byte value that Command_TX_ASSY_NO splits and sends back.
    ''' </summary>
    Public Structure SLAVE_INFO
        Dim AssemblyNumber As Long
        Dim DeviceTag As String
        Dim FlagAssignments As UInt16
        Dim RevisionInfo As REVISION_INFO
        Dim DeviceBusy As DEVICE_BUSY
        Dim NumOfRequestPreambles As UInt16
        Dim FieldDeviceStatus As FIELD_DEVICE_STATUS
        Dim ManufacturerId As Short
        Dim DistributerId As Short
        Dim DeviceProfile As Short
    End Structure

    ''' <summary>
    ''' Filled into hpsNetmanInfo by Command_READ_HART_INFO from reply bytes 29-39.
    ''' LongSlaveAddress.DeviceId holds the three bytes that Command_HART_WRITE_ID sends.
    ''' </summary>
    Public Structure NETMAN_INFO
        Dim NumOfResponsePreambles As Short
        Dim BurstMode As Byte
        Dim LongSlaveAddress As LONG_ADDRESS
        Dim ShortSlaveAddress As Byte
    End Structure
    ''' <summary>
    ''' Set by Command_READ_HART_INFO: the counter comes from reply bytes 41-42,
    ''' Number_of_device_variables from byte 43 and extended_device_status from byte 44.
    ''' </summary>
    Public configurationChangedCounter As Integer
    Public extended_device_status, Number_of_device_variables As Byte
    ''' <summary>
    ''' New LONG_ADDRESS() leaves DeviceId as Nothing. Command_READ_HART_INFO writes DeviceId(0) to
    ''' DeviceId(2), so the array must be allocated before that call.
    ''' </summary>
    Public currentLongAddress As LONG_ADDRESS = New LONG_ADDRESS()
    ''' <summary>
    ''' last_log_address and log_period are decoded from Log_buffer bytes 2048-2053 by
    ''' Command_READ_LOG_DATA. Max_PV and Min_PV come from the history block, rounded to three
    ''' decimals.
    ''' </summary>
    Public last_log_address As Integer, log_period As Decimal, Max_PV As Decimal, Min_PV As Decimal
    ''' <summary>
    ''' Log_buffer has 2501 bytes (0-2500), and Command_READ_LOG_DATA fills 0-2303 from eighteen
    ''' 128-byte blocks. The other values on this line are set by Command_READ_HART_HISTORY.
    ''' </summary>
    Public Log_buffer(2500) As Byte, operation_time As UInt64, Number_Starts As UInt32, Total_Operation_time As UInt64, logged_PV_units As Byte
    ''' <summary>
    ''' Also filled from the history block. calibration_date, calibration_cert and cal_by are sent
    ''' back by Command_HART_RESET_CAL_DATE, and RTC_Flag is set by Command_READ_HART_TIME_DATE.
    ''' </summary>
    Public adc_data_error As Integer, diagnostics_error As Byte, ADC_error As Byte, calibration_cert As String, cal_by As String, calibration_date As String, RTC_Flag As Byte

    ''' <summary>
    ''' One device-variable slot as Command_READ_DEV_VAR decodes it from 14 reply bytes. The value
    ''' 9999999 stands in when the four value bytes match the special pattern tested there.
    ''' </summary>
    Public Structure DEVICE_VAR
        Dim dev_var_code As Byte
        Dim dev_var_class As Byte
        Dim unit As Byte
        Dim value As Decimal
        Dim status As Byte
        Dim timeStamp As UInt32
    End Structure
    ''' <summary>
    ''' slot_data has no bounds here. Command_READ_DEV_VAR writes indexes 0-7, so the array needs at
    ''' least eight elements before that call.
    ''' </summary>
    Public Structure DV_DATA
        Dim extd_field_status As Byte
        Dim slot_data() As DEVICE_VAR
    End Structure
    ''' <summary>
    ''' The text fields and tag date travel in the &amp;H5700 block through the shared
    ''' Globals.message_data. serial_number is not part of that block.
    ''' </summary>
    Public Structure MESSAGE
        Dim message As String
        Dim long_tag As String
        Dim tag As String
        Dim description As String
        Dim tag_date As tag_date
        Dim serial_number As Long
    End Structure
    Public Structure tag_date
        Dim day As Byte
        Dim month As Byte
        Dim year As Byte
    End Structure
    ''' <summary>
    ''' out_cal holds 8 floats and in_cal holds 16. They are read from reply bytes 3-34 and 35-98
    ''' and written at 0-31 and 32-95. Neither array has bounds here.
    ''' </summary>
    Public Structure HART_CAL_BLOCK
        Dim in_cal() As Decimal
        Dim out_cal() As Decimal
    End Structure
    ''' <summary>
    ''' Command_READ_HART_CHANNEL_PROCESS writes twenty floats into this array, so it must hold at
    ''' least twenty elements.
    ''' </summary>
    Public Structure HART_PROCESS_BLOCK
        Dim HART_PROCESS_DATA() As Decimal
    End Structure

    Public HART_CAL As HART_CAL_BLOCK, MY_HART_PROCESS_DATA As HART_PROCESS_BLOCK
    ''' <summary>
    ''' dvValues is declared without bounds. hart_float and hart_int hold the 16 elements
    ''' Command_READ_HART_DATA fills.
    ''' </summary>
    Public dvValues() As Decimal, hart_float(15) As Decimal, hart_int(15) As Integer
    Public loopCurrentTrimPoint As TrimPoints, loopCurrentTrim As TrimCoefficients
    ''' <summary>
    ''' In the &amp;H5700 block, poll_address and deviceMask are two-byte values and deviceLockState
    ''' and loopCurrentFixed are single bytes. They are read at reply 81, 83, 85 and 86 and written
    ''' at 78, 80, 82 and 83.
    ''' </summary>
    Public poll_address As Integer, deviceMask As Integer, deviceLockState As Byte, loopCurrentFixed As Byte
    ''' <summary>
    ''' Reads 18 bytes from block &amp;H5800 and unpacks them into the shared time_data and
    ''' RTC_Flag. The DATA argument is not filled, so callers read time_data after an FT_OK result.
    ''' </summary>
    Public Function Command_READ_HART_TIME_DATE(ByVal dSerial As String, ByRef DATA As HART_RTC, ByVal device_address As Byte) As FT_ERRORS
        Dim cmd_data(0) As Byte
        On Error GoTo catch_error
        ftStatus = Open_Port_For_hart_Communications(dSerial)
        If ftStatus <> FT_OK Then GoTo exit_point
        ftStatus = Build_block_message(device_address, Command_Function.READ_DATA, 18, &H5800, cmd_data, True)
        If ftStatus <> FT_OK Then GoTo exit_point
        ftStatus = Send_hart_block_Message(cmd_data, False, device_address)
        If ftStatus <> FT_OK Then GoTo exit_point
        ' cmd_data now holds the whole reply frame as resized by Send_hart_block_Message: index 0
        ' is the address, 1 the function byte, 2 the count, and data starts at 3. Any function
        ' byte other than COMMAND_COMPLETE becomes FT_IO_ERROR before any field is read, so the
        ' shared values keep their old contents.
        If cmd_data(1) <> COMMAND_RESPONSE.COMMAND_COMPLETE Then
            ftStatus = FT_IO_ERROR
            GoTo exit_point
        End If
        ' These two four-byte values are data bytes 0-3 and 4-7. The set command writes them with
        ' LoadLong2ByteArray at offsets 0 and 4, passing the same False flag.
        time_data.currentTime = TransferByteArray2FourByteLong(3, cmd_data, False)
        time_data.lastSetTime = TransferByteArray2FourByteLong(7, cmd_data, False)
        ' The three dates follow as single bytes: current at 11-13, last set at 14-16 and
        ' tempDateData at 17-19.
        time_data.currenttDate.day = cmd_data(11)
        time_data.currenttDate.month = cmd_data(12)
        time_data.currenttDate.year = cmd_data(13)
        time_data.lastSetDate.day = cmd_data(14)
        time_data.lastSetDate.month = cmd_data(15)
        time_data.lastSetDate.year = cmd_data(16)
        time_data.tempDateData.day = cmd_data(17)
        time_data.tempDateData.month = cmd_data(18)
        time_data.tempDateData.year = cmd_data(19)
        ' Byte 20 is the eighteenth and last requested data byte. Command_SET_HART_TIME_DATE does
        ' not send it back.
        RTC_Flag = cmd_data(20)

' Both success and early failures arrive here, so the port is closed once on these paths. The
' catch_error path closes it on its own.
exit_point:
        Command_READ_HART_TIME_DATE = ftStatus
        Close_Port()
        Exit Function

catch_error:
        If Err.Number <> 0 Then Command_READ_HART_TIME_DATE = FT_IO_ERROR
        Close_Port()
        Exit Function
    End Function
    ''' <summary>
    ''' Packs time_data into the same layout the read uses, three bytes lower (times at 0 and 4,
    ''' dates at 8-16), and writes it as a 64-byte block to &amp;H5800. The values come from the
    ''' shared time_data, not from DATA.
    ''' </summary>
    Public Function Command_SET_HART_TIME_DATE(ByVal dSerial As String, ByRef DATA As HART_RTC, ByVal device_address As Byte) As FT_ERRORS
        Dim str_data(0) As Byte
        On Error GoTo catch_error
        ' 71 bytes are allocated and only 0-16 are filled. The remaining bytes stay zero and go
        ' out within the 64-byte write.
        ReDim str_data(70)
        LoadLong2ByteArray(time_data.currentTime, 0, str_data, False)
        LoadLong2ByteArray(time_data.lastSetTime, 4, str_data, False)
        str_data(8) = time_data.currenttDate.day
        str_data(9) = time_data.currenttDate.month
        str_data(10) = time_data.currenttDate.year
        str_data(11) = time_data.lastSetDate.day
        str_data(12) = time_data.lastSetDate.month
        str_data(13) = time_data.lastSetDate.year
        str_data(14) = time_data.tempDateData.day
        str_data(15) = time_data.tempDateData.month
        str_data(16) = time_data.tempDateData.year
        ftStatus = Open_Port_For_hart_Communications(dSerial)
        If ftStatus <> FT_OK Then GoTo exit_point
        ftStatus = Build_block_message(device_address, Command_Function.WRITE_DATA, 64, &H5800, str_data, False)
        If ftStatus <> FT_OK Then GoTo exit_point
        ftStatus = Send_hart_block_Message(str_data, False, device_address)
        If ftStatus <> FT_OK Then GoTo exit_point
        If ftStatus <> FT_OK Then GoTo exit_point
        ' A write reply is acknowledged by the byte after the function byte (index 2). Any value
        ' other than 1 becomes FT_IO_ERROR.
        If str_data(2) <> 1 Then
            ftStatus = FT_IO_ERROR
            GoTo exit_point
        End If

' exit_point closes the port and returns at once, so execution never falls into catch_error. That
' label is reached only through On Error.
exit_point:
        Close_Port()

        Return ftStatus
catch_error:
        If Err.Number <> 0 Then Command_SET_HART_TIME_DATE = FT_IO_ERROR
        Close_Port()
        Exit Function
    End Function
    ''' <summary>
    ''' Reads the 200-byte block &amp;H5700 into Globals.message_data and the module's poll_address,
    ''' deviceMask, deviceLockState and loopCurrentFixed. The DATA argument is not filled.
    ''' </summary>
    Public Function Command_READ_HART_DEVICE(ByVal dSerial As String, ByRef DATA As MESSAGE, ByVal device_address As Byte) As FT_ERRORS
        Dim cmd_data(3) As Byte
        Dim ctr As Byte, alpha_data As String
        On Error GoTo catch_error
        ftStatus = Open_Port_For_hart_Communications(dSerial)
        If ftStatus <> FT_OK Then GoTo exit_point
        ftStatus = Build_block_message(device_address, Command_Function.READ_DATA, 200, &H5700, cmd_data, True)
        If ftStatus <> FT_OK Then GoTo exit_point
        ftStatus = Send_hart_block_Message(cmd_data, False, device_address)
        If ftStatus <> FT_OK Then GoTo exit_point
        If cmd_data(1) <> COMMAND_RESPONSE.COMMAND_COMPLETE Then
            ftStatus = FT_IO_ERROR
            GoTo exit_point
        End If
        alpha_data = ""
        message_data.long_tag = ""
        ' Turns reply bytes 3-203 into a string of two hex digits per byte, for example 5 gives
        ' "05" and 171 gives "AB". String position p therefore holds data byte (p - 1) \ 2, and
        ' the packed text fields below are cut from this string with Mid.
        For ctr = 3 To 203
            alpha_data = alpha_data & Right("00" & Hex(Asc(Chr(cmd_data(ctr)))), 2)
        Next
        ' Hex digits 1-48 are data bytes 0-23 (reply bytes 3-26), which hold the packed message
        ' text.
        message_data.message = Globals.Packed_To_UnPackedAscii(Mid(alpha_data, 1, 48))
        ' The long tag is plain characters at reply bytes 27-58. Right(..., 1) keeps only Chr of
        ' the byte, so zero bytes are kept in the string as NUL characters rather than ending it.
        For ctr = 27 To 58
            message_data.long_tag = message_data.long_tag & Right("0" & Chr(cmd_data(ctr)), 1)
        Next
        ' Hex digits 113-124 are data bytes 56-61 (reply 59-64) and hold the packed tag. Digits
        ' 125-148 on the next line are data bytes 62-73 (reply 65-76) and hold the description.
        message_data.tag = Globals.Packed_To_UnPackedAscii(Mid(alpha_data, 113, 12))
        message_data.description = Globals.Packed_To_UnPackedAscii(Mid(alpha_data, 125, 24))
        ' The tag date is read from reply bytes 77-79. The write side puts it at 74-76 and a zero
        ' at 77, which the read skips at reply byte 80.
        message_data.tag_date.day = cmd_data(77)
        message_data.tag_date.month = cmd_data(78)
        message_data.tag_date.year = cmd_data(79)
        poll_address = TransferByteArray2twoByteInterger(81, cmd_data)
        deviceMask = TransferByteArray2twoByteInterger(83, cmd_data)
        deviceLockState = cmd_data(85)
        loopCurrentFixed = cmd_data(86)

exit_point:
        Command_READ_HART_DEVICE = ftStatus
        Close_Port()
        Exit Function

catch_error:
        If Err.Number <> 0 Then Command_READ_HART_DEVICE = FT_IO_ERROR
        Close_Port()
        Exit Function
    End Function
    ''' <summary>
    ''' Builds the &amp;H5700 image from Globals.message_data and the module's device fields at the
    ''' read offsets minus three, then writes 200 bytes. The acknowledge byte at reply index 2 must
    ''' be 1.
    ''' </summary>
    Public Function Command_SET_HART_DEVICE(ByVal dSerial As String, ByRef DATA As MESSAGE, ByVal device_address As Byte) As FT_ERRORS
        Dim cmd_data(0) As Byte, ctr As Long, alpha_data As String
        On Error GoTo catch_error
        ReDim cmd_data(200)
        alpha_data = Globals.Unpacked_To_PackedASCII(Globals.message_data.message)
        ' This loop runs once per hex character, not per byte pair. After the packed bytes it
        ' keeps writing Val of the empty Mid remainder into the following positions. The long tag,
        ' tag, description and later fields are written afterwards and overwrite that tail, so
        ' keep this order.
        For ctr = 0 To Len(alpha_data) - 1
            cmd_data(ctr) = Val("&H" & Mid(alpha_data, ctr * 2 + 1, 2))
        Next
        ' LoadString2ByteArray takes the text, a field length and a start offset. Here the long
        ' tag fills 32 bytes from offset 24, which the read takes back from reply bytes 27-58.
        LoadString2ByteArray(Globals.message_data.long_tag, 32, 24, cmd_data)
        alpha_data = Globals.Unpacked_To_PackedASCII(Globals.message_data.tag)
        For ctr = 0 To Len(alpha_data) - 1
            cmd_data(ctr + 56) = Val("&H" & Mid(alpha_data, ctr * 2 + 1, 2))
        Next
        alpha_data = Globals.Unpacked_To_PackedASCII(Globals.message_data.description)
        For ctr = 0 To Len(alpha_data) - 1
            cmd_data(ctr + 62) = Val("&H" & Mid(alpha_data, ctr * 2 + 1, 2))
        Next
        cmd_data(74) = Globals.message_data.tag_date.day
        cmd_data(75) = Globals.message_data.tag_date.month
        cmd_data(76) = Globals.message_data.tag_date.year
        ' poll_address goes to 78-79 and deviceMask to 80-81 as two-byte values, followed by
        ' single bytes at 82 and 83.
        cmd_data(77) = 0
        TransfertwoByteInterger2ByteArray(poll_address, 78, cmd_data)
        TransfertwoByteInterger2ByteArray(deviceMask, 80, cmd_data)
        cmd_data(82) = deviceLockState
        cmd_data(83) = loopCurrentFixed
        ftStatus = Open_Port_For_hart_Communications(dSerial)
        If ftStatus <> FT_OK Then GoTo exit_point
        ftStatus = Build_block_message(device_address, Command_Function.WRITE_DATA, 200, &H5700, cmd_data, False)
        If ftStatus <> FT_OK Then GoTo exit_point
        ftStatus = Send_hart_block_Message(cmd_data, False, device_address)
        If ftStatus <> FT_OK Then GoTo exit_point
        If ftStatus <> FT_OK Then GoTo exit_point
        If cmd_data(2) <> 1 Then
            ftStatus = FT_IO_ERROR
            GoTo exit_point
        End If
exit_point:
        Close_Port()

        Return ftStatus
catch_error:
        If Err.Number <> 0 Then Command_SET_HART_DEVICE = FT_IO_ERROR
        Close_Port()
        Exit Function
    End Function
    ''' <summary>
    ''' Reads the 150-byte configuration block &amp;H5600 into hart_float, hart_int,
    ''' loopCurrentTrimPoint and loopCurrentTrim. Command_SET_HART_DATA writes the same layout back,
    ''' three bytes lower.
    ''' </summary>
    Public Function Command_READ_HART_DATA(ByVal dSerial As String, ByVal device_address As Byte) As FT_ERRORS
        Dim cmd_data(3), ctr As Byte
        On Error GoTo catch_error
        ftStatus = Open_Port_For_hart_Communications(dSerial)
        If ftStatus <> FT_OK Then GoTo exit_point
        ftStatus = Build_block_message(device_address, Command_Function.READ_DATA, 150, &H5600, cmd_data, True)
        If ftStatus <> FT_OK Then GoTo exit_point
        ftStatus = Send_hart_block_Message(cmd_data, False, device_address)
        If ftStatus <> FT_OK Then GoTo exit_point
        If cmd_data(1) <> COMMAND_RESPONSE.COMMAND_COMPLETE Then
            ftStatus = FT_IO_ERROR
            GoTo exit_point
        End If

        ' Sixteen floats occupy reply bytes 3-66, with slot k at 3 + 4k, so slot 12 is at 51.
        ' Passing each value through Format rounds it to three decimals before the string becomes
        ' a Decimal; for example 4.12349 is stored as 4.123.
        For ctr = 0 To 15
            hart_float(ctr) = Format(ByteArrays.TransferByteArray2Float(3 + ctr * 4, cmd_data), "###0.000")
        Next
        ' Sixteen two-byte integers occupy reply bytes 67-98, with slot k at 67 + 2k. The float
        ' area ends at 66, so the two areas do not overlap.
        For ctr = 0 To 15
            hart_int(ctr) = ByteArrays.TransferByteArray2twoByteInterger(ctr * 2 + 67, cmd_data)
        Next

        ' The trim points follow at 99, 103, 107 and 111. m and n at 115 and 119 keep ten
        ' decimals, so the last reply byte used is 122.
        loopCurrentTrimPoint.lowerActual = Format(ByteArrays.TransferByteArray2Float(99, cmd_data), "###0.000")
        loopCurrentTrimPoint.lowerTrim = Format(ByteArrays.TransferByteArray2Float(103, cmd_data), "###0.000")
        loopCurrentTrimPoint.upperActual = Format(ByteArrays.TransferByteArray2Float(107, cmd_data), "###0.000")
        loopCurrentTrimPoint.upperTrim = Format(ByteArrays.TransferByteArray2Float(111, cmd_data), "###0.000")
        loopCurrentTrim.m = Format(ByteArrays.TransferByteArray2Float(115, cmd_data), "###0.0000000000")
        loopCurrentTrim.n = Format(ByteArrays.TransferByteArray2Float(119, cmd_data), "###0.0000000000")

exit_point:
        Command_READ_HART_DATA = ftStatus
        Close_Port()
        Exit Function

catch_error:
        If Err.Number <> 0 Then Command_READ_HART_DATA = FT_IO_ERROR
        Close_Port()
        Exit Function
    End Function
    ''' <summary>
    ''' Packs hart_float at 0-63, hart_int at 64-95, the four trim points at 96-108 and m and n at
    ''' 112 and 116 into a 161-byte buffer, then writes 150 bytes to &amp;H5600. Every offset is the
    ''' read offset minus three.
    ''' </summary>
    Public Function Command_SET_HART_DATA(ByVal dSerial As String, ByVal device_address As Byte) As FT_ERRORS
        Dim cmd_data(0) As Byte, ctr As Long
        On Error GoTo catch_error
        ReDim cmd_data(160)
        For ctr = 0 To 15
            LoadFloat2ByteArray(hart_float(ctr), 0 + ctr * 4, cmd_data)
        Next
        For ctr = 0 To 15
            TransfertwoByteInterger2ByteArray(hart_int(ctr), 64 + ctr * 2, cmd_data)
        Next

        LoadFloat2ByteArray(loopCurrentTrimPoint.lowerActual, 96, cmd_data)
        LoadFloat2ByteArray(loopCurrentTrimPoint.lowerTrim, 100, cmd_data)
        LoadFloat2ByteArray(loopCurrentTrimPoint.upperActual, 104, cmd_data)
        LoadFloat2ByteArray(loopCurrentTrimPoint.upperTrim, 108, cmd_data)
        LoadFloat2ByteArray(loopCurrentTrim.m, 112, cmd_data)
        LoadFloat2ByteArray(loopCurrentTrim.n, 116, cmd_data)

        ftStatus = Open_Port_For_hart_Communications(dSerial)
        If ftStatus <> FT_OK Then GoTo exit_point
        ftStatus = Build_block_message(device_address, Command_Function.WRITE_DATA, 150, &H5600, cmd_data, False)
        If ftStatus <> FT_OK Then GoTo exit_point
        ftStatus = Send_hart_block_Message(cmd_data, False, device_address)
        If ftStatus <> FT_OK Then GoTo exit_point
        If ftStatus <> FT_OK Then GoTo exit_point
        If cmd_data(2) <> 1 Then
            ftStatus = FT_IO_ERROR
            GoTo exit_point
        End If
exit_point:
        Close_Port()

        Return ftStatus
catch_error:
        If Err.Number <> 0 Then Command_SET_HART_DATA = FT_IO_ERROR
        Close_Port()
        Exit Function
    End Function
    ''' <summary>
    ''' Reads 140 bytes from address 1 into dev_var_data: the extended status byte at 3, then eight
    ''' 14-byte slots. Slot k has its code at 5 + 14k followed by class and unit, the value at 9 +
    ''' 14k, the status at 13 + 14k and the timestamp at 15 + 14k. Bytes 4, 8 + 14k and 14 + 14k are
    ''' skipped.
    ''' </summary>
    Public Function Command_READ_DEV_VAR(ByVal dSerial As String, ByVal device_address As Byte) As FT_ERRORS
        Dim cmd_data(3) As Byte, ctr As Byte
        On Error GoTo catch_error
        ftStatus = Open_Port_For_hart_Communications(dSerial)
        If ftStatus <> FT_OK Then GoTo exit_point
        ftStatus = Build_block_message(device_address, Command_Function.READ_DATA, 140, 1, cmd_data, True)
        If ftStatus <> FT_OK Then GoTo exit_point
        ftStatus = Send_hart_block_Message(cmd_data, False, device_address)
        If ftStatus <> FT_OK Then GoTo exit_point
        If cmd_data(1) <> COMMAND_RESPONSE.COMMAND_COMPLETE Then
            ftStatus = FT_IO_ERROR
            GoTo exit_point
        End If
        ' extended field status
        dev_var_data.extd_field_status = cmd_data(3)
        ' primary variable
        dev_var_data.slot_data(0).dev_var_code = cmd_data(5)
        dev_var_data.slot_data(0).dev_var_class = cmd_data(6)
        dev_var_data.slot_data(0).unit = cmd_data(7)
        ' When the four value bytes, as read by TransferByteArray2FourByteLong, equal &H7FA00000,
        ' the value becomes 9999999 instead of being converted as a float. Slot 0 is stored
        ' unrounded, while slots 1-7 go through Format and keep two decimals, so 21.456 is stored
        ' as 21.46.
        If TransferByteArray2FourByteLong(9, cmd_data, False) = &H7FA00000 Then
            dev_var_data.slot_data(0).value = 9999999
        Else
            dev_var_data.slot_data(0).value = TransferByteArray2Float(9, cmd_data)
        End If
        dev_var_data.slot_data(0).status = cmd_data(13)
        dev_var_data.slot_data(0).timeStamp = TransferByteArray2FourByteLong(15, cmd_data, False)
        ' secondary variable
        dev_var_data.slot_data(1).dev_var_code = cmd_data(19)
        dev_var_data.slot_data(1).dev_var_class = cmd_data(20)
        dev_var_data.slot_data(1).unit = cmd_data(21)
        If TransferByteArray2FourByteLong(23, cmd_data, False) = &H7FA00000 Then
            dev_var_data.slot_data(1).value = 9999999
        Else
            dev_var_data.slot_data(1).value = Format(ByteArrays.TransferByteArray2Float(23, cmd_data), "########0.00")
        End If
        dev_var_data.slot_data(1).status = cmd_data(27)
        dev_var_data.slot_data(1).timeStamp = TransferByteArray2FourByteLong(29, cmd_data, False)
        ' 3rd variable
        dev_var_data.slot_data(2).dev_var_code = cmd_data(33)
        dev_var_data.slot_data(2).dev_var_class = cmd_data(34)
        dev_var_data.slot_data(2).unit = cmd_data(35)
        If TransferByteArray2FourByteLong(37, cmd_data, False) = &H7FA00000 Then
            dev_var_data.slot_data(2).value = 9999999
        Else
            dev_var_data.slot_data(2).value = Format(ByteArrays.TransferByteArray2Float(37, cmd_data), "########0.00")
        End If
        dev_var_data.slot_data(2).status = cmd_data(41)
        dev_var_data.slot_data(2).timeStamp = TransferByteArray2FourByteLong(43, cmd_data, False)
        ' 4th variable
        dev_var_data.slot_data(3).dev_var_code = cmd_data(47)
        dev_var_data.slot_data(3).dev_var_class = cmd_data(48)
        dev_var_data.slot_data(3).unit = cmd_data(49)
        If TransferByteArray2FourByteLong(51, cmd_data, False) = &H7FA00000 Then
            dev_var_data.slot_data(3).value = 9999999
        Else
            dev_var_data.slot_data(3).value = Format(ByteArrays.TransferByteArray2Float(51, cmd_data), "########0.00")
        End If
        dev_var_data.slot_data(3).status = cmd_data(55)
        dev_var_data.slot_data(3).timeStamp = TransferByteArray2FourByteLong(57, cmd_data, False)
        ' 5th variable
        dev_var_data.slot_data(4).dev_var_code = cmd_data(61)
        dev_var_data.slot_data(4).dev_var_class = cmd_data(62)
        dev_var_data.slot_data(4).unit = cmd_data(63)
        If TransferByteArray2FourByteLong(65, cmd_data, False) = &H7FA00000 Then
            dev_var_data.slot_data(4).value = 9999999
        Else
            dev_var_data.slot_data(4).value = Format(ByteArrays.TransferByteArray2Float(65, cmd_data), "########0.00")
        End If
        dev_var_data.slot_data(4).status = cmd_data(69)
        dev_var_data.slot_data(4).timeStamp = TransferByteArray2FourByteLong(71, cmd_data, False)
        ' 6th variable
        dev_var_data.slot_data(5).dev_var_code = cmd_data(75)
        dev_var_data.slot_data(5).dev_var_class = cmd_data(76)
        dev_var_data.slot_data(5).unit = cmd_data(77)
        If TransferByteArray2FourByteLong(79, cmd_data, False) = &H7FA00000 Then
            dev_var_data.slot_data(5).value = 9999999
        Else
            dev_var_data.slot_data(5).value = Format(ByteArrays.TransferByteArray2Float(79, cmd_data), "########0.00")
        End If
        dev_var_data.slot_data(5).status = cmd_data(83)
        dev_var_data.slot_data(5).timeStamp = TransferByteArray2FourByteLong(85, cmd_data, False)
        ' 7th variable
        dev_var_data.slot_data(6).dev_var_code = cmd_data(89)
        dev_var_data.slot_data(6).dev_var_class = cmd_data(90)
        dev_var_data.slot_data(6).unit = cmd_data(91)
        If TransferByteArray2FourByteLong(93, cmd_data, False) = &H7FA00000 Then
            dev_var_data.slot_data(6).value = 9999999
        Else
            dev_var_data.slot_data(6).value = Format(ByteArrays.TransferByteArray2Float(93, cmd_data), "########0.00")
        End If
        dev_var_data.slot_data(6).status = cmd_data(97)
        dev_var_data.slot_data(6).timeStamp = TransferByteArray2FourByteLong(99, cmd_data, False)
        ' 8th variable
        dev_var_data.slot_data(7).dev_var_code = cmd_data(103)
        dev_var_data.slot_data(7).dev_var_class = cmd_data(104)
        dev_var_data.slot_data(7).unit = cmd_data(105)
        If TransferByteArray2FourByteLong(107, cmd_data, False) = &H7FA00000 Then
            dev_var_data.slot_data(7).value = 9999999
        Else
            dev_var_data.slot_data(7).value = Format(ByteArrays.TransferByteArray2Float(107, cmd_data), "########0.00")
        End If
        dev_var_data.slot_data(7).status = cmd_data(111)
        dev_var_data.slot_data(7).timeStamp = TransferByteArray2FourByteLong(113, cmd_data, False)

exit_point:
        Command_READ_DEV_VAR = ftStatus
        Close_Port()
        Exit Function

catch_error:
        If Err.Number <> 0 Then Command_READ_DEV_VAR = FT_IO_ERROR
        Close_Port()
        Exit Function
    End Function
    ''' <summary>
    ''' Reads 236 bytes (192 + 16 + 8 + 16 + 4) from the caller's memory_address into CAL: 48 floats
    ''' at 3-194, four config floats at 195-210, four two-byte values at 211-218, a 16-byte title at
    ''' 219-234 and 4-byte units at 235-238. CAL's arrays must already hold 48, 4 and 4 elements.
    ''' </summary>
    Public Function Command_HART_SENSOR_DATA(ByVal dSerial As String, ByRef CAL As USB_FTDI.HART_INPUT_CONFIG_BLOCK, ByVal device_address As Integer, ByVal memory_address As Integer) As FT_ERRORS
        Dim cmd_data(3) As Byte, ctr As Long
        On Error GoTo catch_error
        ftStatus = Open_Port_For_hart_Communications(dSerial)
        If ftStatus <> FT_OK Then GoTo exit_point
        ftStatus = Build_block_message(device_address, Command_Function.READ_DATA, 236, memory_address, cmd_data, True)
        If ftStatus <> FT_OK Then GoTo exit_point
        ftStatus = Send_hart_block_Message(cmd_data, False, device_address)
        If ftStatus <> FT_OK Then GoTo exit_point
        If cmd_data(1) <> COMMAND_RESPONSE.COMMAND_COMPLETE Then
            ftStatus = FT_IO_ERROR
            GoTo exit_point
        End If
        For ctr = 0 To 47
            CAL.fp(ctr) = ByteArrays.TransferByteArray2Float(ctr * 4 + 3, cmd_data)
        Next
        For ctr = 0 To 3
            CAL.config_input_float(ctr) = ByteArrays.TransferByteArray2Float(195 + ctr * 4, cmd_data)
        Next
        For ctr = 0 To 3
            CAL.config_input_byte(ctr) = ByteArrays.TransferByteArray2twoByteInterger(211 + ctr * 2, cmd_data)
        Next
        ' title and units are cleared first, so if the string conversion raises, the handler
        ' returns FT_IO_ERROR with them left as Nothing instead of holding old text.
        CAL.title = Nothing
        CAL.units = Nothing
        CAL.title = ByteArrays.TransferByteArray2String(219, 234, cmd_data, False, False)
        CAL.units = ByteArrays.TransferByteArray2String(235, 238, cmd_data, False, False)

exit_point:
        Command_HART_SENSOR_DATA = ftStatus
        Close_Port()
        Exit Function

catch_error:
        If Err.Number <> 0 Then Command_HART_SENSOR_DATA = FT_IO_ERROR
        Close_Port()
        Exit Function
    End Function
    ''' <summary>
    ''' Writes CAL back as 236 bytes at memory_address: fp at 0-191, config floats at 192-207,
    ''' config values at 208-215, the title in 16 bytes at 216 and the units in 4 bytes at 232.
    ''' These match the read offsets minus three.
    ''' </summary>
    Public Function Command_WRITE_HART_SENSOR_DATA(ByVal dSerial As String, ByVal CAL As USB_FTDI.HART_INPUT_CONFIG_BLOCK, ByVal device_address As Byte, ByVal memory_address As Integer) As FT_ERRORS
        Dim cmd_data(0) As Byte, ctr As Long
        On Error GoTo catch_error
        ReDim cmd_data(250)
        For ctr = 0 To 47
            LoadFloat2ByteArray(CAL.fp(ctr), 0 + ctr * 4, cmd_data)
        Next
        For ctr = 0 To 3
            LoadFloat2ByteArray(CAL.config_input_float(ctr), 192 + ctr * 4, cmd_data)
        Next
        For ctr = 0 To 3
            TransfertwoByteInterger2ByteArray(CAL.config_input_byte(ctr), 208 + ctr * 2, cmd_data)
        Next

        LoadString2ByteArray(CAL.title, 16, 216, cmd_data)
        LoadString2ByteArray(CAL.units, 4, 232, cmd_data)

        ftStatus = Open_Port_For_hart_Communications(dSerial)
        If ftStatus <> FT_OK Then GoTo exit_point
        ftStatus = Build_block_message(device_address, Command_Function.WRITE_DATA, 236, memory_address, cmd_data, False)
        If ftStatus <> FT_OK Then GoTo exit_point
        ftStatus = Send_hart_block_Message(cmd_data, False, device_address)
        If ftStatus <> FT_OK Then GoTo exit_point
        If ftStatus <> FT_OK Then GoTo exit_point
        If cmd_data(2) <> 1 Then
            ftStatus = FT_IO_ERROR
            GoTo exit_point
        End If
exit_point:
        Close_Port()

        Return ftStatus
catch_error:
        If Err.Number <> 0 Then Command_WRITE_HART_SENSOR_DATA = FT_IO_ERROR
        Close_Port()
        Exit Function
    End Function
    ''' <summary>
    ''' Reads 127 bytes from the fixed address 1024 * 6 + 128 = 6272 into the shared HART_CAL, not
    ''' the CAL argument. Eight output floats come from reply bytes 3-34 and sixteen input floats
    ''' from 35-98.
    ''' </summary>
    Public Function Command_READ_HART_CAL(ByVal dSerial As String, ByRef CAL As USB_FTDI.CAL_BLOCK, ByVal device_address As Byte) As FT_ERRORS
        Dim cmd_data(3) As Byte, ctr As Long
        On Error GoTo catch_error
        ftStatus = Open_Port_For_hart_Communications(dSerial)
        If ftStatus <> FT_OK Then GoTo exit_point
        ftStatus = Build_block_message(device_address, Command_Function.READ_DATA, 127, 1024 * 6 + 128, cmd_data, True)
        If ftStatus <> FT_OK Then GoTo exit_point
        ftStatus = Send_hart_block_Message(cmd_data, False, device_address)
        If ftStatus <> FT_OK Then GoTo exit_point
        If cmd_data(1) <> COMMAND_RESPONSE.COMMAND_COMPLETE Then
            ftStatus = FT_IO_ERROR
            GoTo exit_point
        End If

        HART_CAL.out_cal(0) = TransferByteArray2Float(3, cmd_data)
        HART_CAL.out_cal(1) = TransferByteArray2Float(7, cmd_data)
        HART_CAL.out_cal(2) = TransferByteArray2Float(11, cmd_data)
        HART_CAL.out_cal(3) = TransferByteArray2Float(15, cmd_data)
        HART_CAL.out_cal(4) = TransferByteArray2Float(19, cmd_data)
        HART_CAL.out_cal(5) = TransferByteArray2Float(23, cmd_data)
        HART_CAL.out_cal(6) = TransferByteArray2Float(27, cmd_data)
        HART_CAL.out_cal(7) = TransferByteArray2Float(31, cmd_data)

        HART_CAL.in_cal(0) = TransferByteArray2Float(35, cmd_data)
        HART_CAL.in_cal(1) = TransferByteArray2Float(39, cmd_data)
        HART_CAL.in_cal(2) = TransferByteArray2Float(43, cmd_data)
        HART_CAL.in_cal(3) = TransferByteArray2Float(47, cmd_data)
        HART_CAL.in_cal(4) = TransferByteArray2Float(51, cmd_data)
        HART_CAL.in_cal(5) = TransferByteArray2Float(55, cmd_data)
        HART_CAL.in_cal(6) = TransferByteArray2Float(59, cmd_data)
        HART_CAL.in_cal(7) = TransferByteArray2Float(63, cmd_data)
        HART_CAL.in_cal(8) = TransferByteArray2Float(67, cmd_data)
        HART_CAL.in_cal(9) = TransferByteArray2Float(71, cmd_data)
        HART_CAL.in_cal(10) = TransferByteArray2Float(75, cmd_data)
        HART_CAL.in_cal(11) = TransferByteArray2Float(79, cmd_data)
        HART_CAL.in_cal(12) = TransferByteArray2Float(83, cmd_data)
        HART_CAL.in_cal(13) = TransferByteArray2Float(87, cmd_data)
        HART_CAL.in_cal(14) = TransferByteArray2Float(91, cmd_data)
        HART_CAL.in_cal(15) = TransferByteArray2Float(95, cmd_data)

        ' cal_hex_buffer is zeroed over 128 bytes and then receives the 97 reply bytes 3-99, which
        ' are the 96 table bytes plus one more. Its positions 97-127 stay zero.
        For ctr = 0 To 127
            cal_hex_buffer(ctr) = 0
        Next
        For ctr = 0 To 96
            cal_hex_buffer(ctr) = cmd_data(ctr + 3)
        Next

exit_point:
        Command_READ_HART_CAL = ftStatus
        Close_Port()
        Exit Function

catch_error:
        If Err.Number <> 0 Then Command_READ_HART_CAL = FT_IO_ERROR
        Close_Port()
        ' Unlike most reads here, this handler also passes the error to RaiseError after closing
        ' the port.
        RaiseError(Err.Number, Err.Description, "Command READ_CHANNEL_CAL", "")
        Exit Function
    End Function
    ''' <summary>
    ''' Reads 110 bytes from &amp;H5900 into hpsSlaveInfo, hpsNetmanInfo, currentLongAddress and the
    ''' module counters. The DATA argument is not filled, and both DeviceId arrays must already have
    ''' three elements.
    ''' </summary>
    Public Function Command_READ_HART_INFO(ByVal dSerial As String, ByRef DATA As MESSAGE, ByVal device_address As Byte) As FT_ERRORS
        Dim cmd_data(3) As Byte, ctr As Byte, alpha_data As String
        On Error GoTo catch_error
        ftStatus = Open_Port_For_hart_Communications(dSerial)
        If ftStatus <> FT_OK Then GoTo exit_point
        ftStatus = Build_block_message(device_address, Command_Function.READ_DATA, 110, &H5900, cmd_data, True)
        If ftStatus <> FT_OK Then GoTo exit_point
        ftStatus = Send_hart_block_Message(cmd_data, False, device_address)
        If ftStatus <> FT_OK Then GoTo exit_point
        If cmd_data(1) <> COMMAND_RESPONSE.COMMAND_COMPLETE Then
            ftStatus = FT_IO_ERROR
            GoTo exit_point
        End If

        alpha_data = ""
        ' Reply bytes 3-100 become two hex digits each. Hex digits 1-6 are therefore data bytes
        ' 0-2, and digits 7-16 are data bytes 3-7.
        For ctr = 3 To 100
            alpha_data = alpha_data & Right("00" & Hex(Asc(Chr(cmd_data(ctr)))), 2)
        Next

        ' The first three data bytes are read as one big-endian number by prefixing "&H". For
        ' example, bytes 01 E2 40 give "&H01E240", which converts to 123456.
        hpsSlaveInfo.AssemblyNumber = "&H" & Mid(alpha_data, 1, 6)
        ' The tag is packed text in reply bytes 6-10. The fields after it are taken straight from
        ' cmd_data by index, and reply bytes 12, 20, 26, 28, 30, 32, 38 and 40 are skipped.
        hpsSlaveInfo.DeviceTag = Globals.Packed_To_UnPackedAscii(Mid(alpha_data, 7, 10))
        hpsSlaveInfo.FlagAssignments = cmd_data(11)
        hpsSlaveInfo.RevisionInfo.UniversalCommandDocument = cmd_data(13)
        hpsSlaveInfo.RevisionInfo.TransmitterSpecificDocument = cmd_data(14)
        hpsSlaveInfo.RevisionInfo.SoftwareRevisionLevel = cmd_data(15)
        hpsSlaveInfo.RevisionInfo.HardwareRevisionLevel = cmd_data(16)
        hpsSlaveInfo.DeviceBusy = ByteArrays.TransferByteArray2twoByteInterger(17, cmd_data)
        hpsSlaveInfo.NumOfRequestPreambles = cmd_data(19)
        hpsSlaveInfo.FieldDeviceStatus = cmd_data(21)
        hpsSlaveInfo.ManufacturerId = ByteArrays.TransferByteArray2twoByteInterger(22, cmd_data)
        hpsSlaveInfo.DistributerId = ByteArrays.TransferByteArray2twoByteInterger(24, cmd_data)
        hpsSlaveInfo.DeviceProfile = cmd_data(27)

        hpsNetmanInfo.NumOfResponsePreambles = cmd_data(29)
        hpsNetmanInfo.BurstMode = cmd_data(31)
        ' BitConverter.ToUInt16 reads bytes 33-34 in the host's byte order, taking byte 33 as the
        ' low byte on little-endian machines. The other two-byte fields go through
        ' TransferByteArray2twoByteInterger instead.
        hpsNetmanInfo.LongSlaveAddress.ExpandedDeviceType = BitConverter.ToUInt16(cmd_data, 33)
        hpsNetmanInfo.LongSlaveAddress.DeviceId(0) = cmd_data(35)
        hpsNetmanInfo.LongSlaveAddress.DeviceId(1) = cmd_data(36)
        hpsNetmanInfo.LongSlaveAddress.DeviceId(2) = cmd_data(37)
        hpsNetmanInfo.ShortSlaveAddress = cmd_data(39)

        configurationChangedCounter = ByteArrays.TransferByteArray2twoByteInterger(41, cmd_data)

        Number_of_device_variables = cmd_data(43)
        extended_device_status = cmd_data(44)

        ' currentLongAddress repeats the long-address layout at reply bytes 45-49. If its DeviceId
        ' is still Nothing, the next line fails and FT_IO_ERROR is returned after hpsSlaveInfo and
        ' hpsNetmanInfo have already been updated.
        currentLongAddress.ExpandedDeviceType = BitConverter.ToUInt16(cmd_data, 45)
        currentLongAddress.DeviceId(0) = cmd_data(47)
        currentLongAddress.DeviceId(1) = cmd_data(48)
        currentLongAddress.DeviceId(2) = cmd_data(49)
exit_point:
        Command_READ_HART_INFO = ftStatus
        Close_Port()
        Exit Function

catch_error:
        If Err.Number <> 0 Then Command_READ_HART_INFO = FT_IO_ERROR
        Close_Port()
        Exit Function
    End Function
    ''' <summary>
    ''' Closes any earlier handle and checks that the adapter's serial number equals dSerial. It
    ''' then opens the adapter by its description and sets baud rate, data format, flow control,
    ''' timeouts and latency. A failure anywhere gets one complete retry.
    ''' </summary>
    Public Function Open_Port_For_hart_Communications(ByVal dSerial As String) As FT_ERRORS
        Dim iNumDevs As Integer = 0
        Dim device_index As Integer
        On Error GoTo SwitchToError
        Dim first_attempt As Boolean = True

SwitchToSpeed:
        Dim Result As FT_ERRORS = FT_OK
        ' Closing first lets each command call this even when the previous one left the handle
        ' open.
        Result = FT_Close(FT_Handle)

        ' Find out how many FTDI devices are connected to the PC
        FT_Status = FT_GetNumberOfDevices(iNumDevs, vbNullChar, &H80000000)

        If FT_Status <> FT_OK Then
        Else
            ' Check if we have a device with the correct serial number
            Dim Devices As String = Space(16)
            ' device_index is never assigned, so only device index 0 is queried. The serial compared is
            ' always that of the first adapter the driver enumerates.
            FT_Status = FT_GetDeviceString(device_index, Devices, &H40000001)
            If FT_Status <> FT_OK Then GoTo SwitchToError

            ' The returned string is cut at its first NUL. If there is none, InStr gives 0, Left
            ' receives -1 and the resulting error jumps to SwitchToError.
            FT_Serial_Number = Left(Devices, InStr(1, Devices, Chr(0)) - 1)

            ' A mismatch sets FT_Status to 2 and drops out of both If blocks into SwitchToError,
            ' so it gets the same single retry as a failed call.
            If FT_Serial_Number <> dSerial Then
                FT_Status = 2
            Else
                ' Get the description
                Devices = Space(64)
                FT_Status = FT_GetDeviceString(device_index, Devices, &H40000002)
                If FT_Status <> FT_OK Then GoTo SwitchToError
                FT_Description = Left(Devices, InStr(1, Devices, Chr(0)) - 1)

                ' Open the port
                FT_Status = FT_OpenByDescription(FT_Description, FT_OPEN_BY_DESCRIPTION, FT_Handle)
                If FT_Status <> FT_OK Then GoTo SwitchToError

                FT_Status = FT_ResetDevice(FT_Handle)
                If FT_Status <> FT_OK Then GoTo SwitchToError

                Result = FT_ResetDevice(FT_Handle)
                If Result <> FT_OK Then GoTo SwitchToError

                ' The settings are baud rate 75187, 8 data bits with stop-bit and parity codes 0,
                ' no flow control, 150 ms read and write timeouts and a 3 ms latency timer. Any
                ' call that fails jumps to the retry.
                Result = FT_SetBaudRate(FT_Handle, 75187)
                If Result <> FT_OK Then GoTo SwitchToError

                Result = FT_SetDataCharacteristics(FT_Handle, 8, 0, 0)
                If Result <> FT_OK Then GoTo SwitchToError

                Result = FT_SetFlowControl(FT_Handle, FT_FLOW_NONE, 0, 0)
                If Result <> FT_OK Then GoTo SwitchToError

                Result = FT_SetTimeouts(FT_Handle, 150, 150)
                If Result <> FT_OK Then GoTo SwitchToError

                Result = FT_SetLatencyTimer(FT_Handle, 3)
                If Result <> FT_OK Then GoTo SwitchToError

                Open_Port_For_hart_Communications = FT_OK
                Exit Function
            End If
        End If

' After the first failure first_attempt is cleared and control jumps back to SwitchToSpeed, which
' closes the handle and searches again. After the second failure the handle is closed with errors
' ignored and Result is returned. Result holds the last FT_Close or setup-call value, while
' FT_Status holds the step that stopped the attempt, such as 2 for a serial mismatch.
SwitchToError:
        If first_attempt Then
            first_attempt = False
            Err.Clear()
            Result = FT_INVALID_HANDLE
            GoTo SwitchToSpeed
        Else
            On Error Resume Next
            FT_Close(FT_Handle)
            Open_Port_For_hart_Communications = Result
        End If

    End Function
    ''' <summary>
    ''' Reads 100 bytes from address 0 into the shared MY_HART_PROCESS_DATA as twenty floats at
    ''' reply 3-82, with slot k at 3 + 4k; the CAL argument is not filled. A reply other than
    ''' COMMAND_COMPLETE returns FT_INVALID_PARAMETER here, where the other reads return
    ''' FT_IO_ERROR.
    ''' </summary>
    Public Function Command_READ_HART_CHANNEL_PROCESS(ByVal dSerial As String, ByRef CAL As HART_PROCESS_BLOCK, ByVal device_address As Byte) As FT_ERRORS
        Dim cmd_data(3) As Byte, ctr As Byte
        On Error GoTo catch_error
        ftStatus = Open_Port_For_hart_Communications(dSerial)
        If ftStatus <> FT_OK Then GoTo exit_point
        ftStatus = Build_block_message(device_address, Command_Function.READ_DATA, 100, 0, cmd_data, True)
        If ftStatus <> FT_OK Then GoTo exit_point
        ftStatus = Send_hart_block_Message(cmd_data, False, device_address)
        If ftStatus <> FT_OK Then GoTo exit_point
        If cmd_data(1) <> COMMAND_RESPONSE.COMMAND_COMPLETE Then
            ftStatus = FT_INVALID_PARAMETER
            GoTo exit_point
        End If

        For ctr = 0 To 19
            MY_HART_PROCESS_DATA.HART_PROCESS_DATA(ctr) = ByteArrays.TransferByteArray2Float(3 + (4 * ctr), cmd_data)
        Next

exit_point:
        Command_READ_HART_CHANNEL_PROCESS = ftStatus
        Close_Port()
        Exit Function
catch_error:
        If Err.Number <> 0 Then Command_READ_HART_CHANNEL_PROCESS = FT_IO_ERROR
        Close_Port()
        Exit Function
    End Function
    ''' <summary>
    ''' Sends the single byte CAL_POINT with the INPUT_CAL function. The reply passes through
    ''' Is_Error, then its byte at index 2 must be 1. A wrong acknowledge gives FT_IO_ERROR here,
    ''' whereas the preset, trim and ID commands give FT_FAILED_TO_WRITE_DEVICE.
    ''' </summary>
    Public Function Command_HART_SELF_CAL_ADDRESS_INPUT_POINT(ByVal dSerial As String, ByVal CAL_POINT As Byte, ByVal device_address As Byte) As FT_ERRORS
        Dim cmd_data(3) As Byte
        On Error GoTo catch_error
        cmd_data(0) = CAL_POINT

        ftStatus = Open_Port_For_hart_Communications(dSerial)
        If ftStatus <> FT_OK Then GoTo exit_point
        ftStatus = Build_block_message(device_address, Command_Function.INPUT_CAL, 1, 0, cmd_data, False)
        If ftStatus <> FT_OK Then GoTo exit_point
        ftStatus = Send_hart_block_Message(cmd_data, False, device_address)
        If ftStatus <> FT_OK Then GoTo exit_point
        ftStatus = Is_Error(cmd_data)
        If ftStatus <> FT_OK Then GoTo exit_point
        If cmd_data(2) <> 1 Then
            ftStatus = FT_IO_ERROR
            GoTo exit_point
        End If

exit_point:
        Command_HART_SELF_CAL_ADDRESS_INPUT_POINT = ftStatus
        Close_Port()
        Exit Function
catch_error:
        If Err.Number <> 0 Then Command_HART_SELF_CAL_ADDRESS_INPUT_POINT = FT_IO_ERROR
        Close_Port()
        RaiseError(Err.Number, Err.Description, "error doing  Command_SELF_CAL_INPUT", "")
        Exit Function
    End Function
    ''' <summary>
    ''' Packs PRESET as a four-byte float at offset 0 and sends it with the PRESET function and
    ''' address 0.
    ''' </summary>
    Public Function Command_HART_PRESET_ADDRESS_OUTPUT(ByVal dSerial As String, ByVal PRESET As Single, ByVal device_address As Byte) As FT_ERRORS
        Dim cmd_data(3) As Byte
        On Error GoTo catch_error
        LoadFloat2ByteArray(PRESET, 0, cmd_data)
        ftStatus = Open_Port_For_hart_Communications(dSerial)
        If ftStatus <> FT_OK Then GoTo exit_point
        ftStatus = Build_block_message(device_address, Command_Function.PRESET, 4, 0, cmd_data, False)
        If ftStatus <> FT_OK Then GoTo exit_point
        ftStatus = Send_hart_block_Message(cmd_data, False, device_address)
        If ftStatus <> FT_OK Then GoTo exit_point
        ftStatus = Is_Error(cmd_data)
        If ftStatus <> FT_OK Then GoTo exit_point
        If cmd_data(2) <> 1 Then
            ftStatus = FT_FAILED_TO_WRITE_DEVICE
            GoTo exit_point
        End If

exit_point:
        Command_HART_PRESET_ADDRESS_OUTPUT = ftStatus
        Close_Port()
        Exit Function
catch_error:
        If Err.Number <> 0 Then Command_HART_PRESET_ADDRESS_OUTPUT = FT_IO_ERROR
        Close_Port()
        RaiseError(Err.Number, Err.Description, "cal error", "")
        Exit Function
    End Function
    ''' <summary>
    ''' Works like the preset command, but uses the CAL_OUT function, and the caller's start_address
    ''' selects where MA_CAL is stored.
    ''' </summary>
    Public Function Command_HART_WRITE_ADDRESS_OUTPUT_CAL(ByVal dSerial As String, ByVal MA_CAL As Single, ByVal start_address As Long, ByVal device_address As Byte) As FT_ERRORS
        Dim cmd_data(3) As Byte
        On Error GoTo catch_error
        LoadFloat2ByteArray(MA_CAL, 0, cmd_data)
        ftStatus = Open_Port_For_hart_Communications(dSerial)
        If ftStatus <> FT_OK Then GoTo exit_point
        ftStatus = Build_block_message(device_address, Command_Function.CAL_OUT, 4, start_address, cmd_data, False)
        If ftStatus <> FT_OK Then GoTo exit_point
        ftStatus = Send_hart_block_Message(cmd_data, False, device_address)
        If ftStatus <> FT_OK Then GoTo exit_point
        ftStatus = Is_Error(cmd_data)
        If ftStatus <> FT_OK Then GoTo exit_point
        If cmd_data(2) <> 1 Then
            ftStatus = FT_FAILED_TO_WRITE_DEVICE
            GoTo exit_point
        End If

exit_point:
        Command_HART_WRITE_ADDRESS_OUTPUT_CAL = ftStatus
        Close_Port()
        Exit Function

catch_error:
        If Err.Number <> 0 Then Command_HART_WRITE_ADDRESS_OUTPUT_CAL = FT_IO_ERROR
        Close_Port()
        RaiseError(Err.Number, Err.Description, "Command Output CAL", "")
        Exit Function
    End Function
    ''' <summary>
    ''' Reads 127 bytes from address 6400 into the shared history values and Serial_Number. Max_PV
    ''' is at 3 and Min_PV at 7, operation_time is four bytes at 11 and Number_Starts two bytes at
    ''' 15. After the text fields come Total_Operation_time at 59, units at 63, diagnostics at 64
    ''' and two-byte error values at 65 and 67.
    ''' </summary>
    Public Function Command_READ_HART_HISTORY(ByVal dSerial As String, ByVal device_address As Byte) As FT_ERRORS
        Dim cmd_data(3) As Byte
        On Error GoTo catch_error
        ftStatus = Open_Port_For_hart_Communications(dSerial)
        If ftStatus <> FT_OK Then GoTo exit_point
        ftStatus = Build_block_message(device_address, Command_Function.READ_DATA, 127, 6400, cmd_data, True)
        If ftStatus <> FT_OK Then GoTo exit_point
        ftStatus = Send_hart_block_Message(cmd_data, False, device_address)
        If ftStatus <> FT_OK Then GoTo exit_point
        If cmd_data(1) <> COMMAND_RESPONSE.COMMAND_COMPLETE Then
            ftStatus = FT_IO_ERROR
            GoTo exit_point
        End If

        Max_PV = Format(ByteArrays.TransferByteArray2Float(3, cmd_data), "#0.000")
        Min_PV = Format(ByteArrays.TransferByteArray2Float(7, cmd_data), "#0.000")
        operation_time = ByteArrays.TransferByteArray2FourByteLong(11, cmd_data, False)
        Number_Starts = ByteArrays.TransferByteArray2twoByteInterger(15, cmd_data)

        ' Date, certificate and name are 10, 16 and 16 bytes at 17-26, 27-42 and 43-58.
        ' Command_HART_RESET_CAL_DATE sends the same three fields with the same lengths.
        calibration_date = ByteArrays.TransferByteArray2String(17, 26, cmd_data, False, False)
        calibration_cert = ByteArrays.TransferByteArray2String(27, 42, cmd_data, False, False)
        cal_by = ByteArrays.TransferByteArray2String(43, 58, cmd_data, False, False)

        Total_Operation_time = ByteArrays.TransferByteArray2FourByteLong(59, cmd_data, False)
        logged_PV_units = cmd_data(63)
        diagnostics_error = cmd_data(64)
        adc_data_error = ByteArrays.TransferByteArray2twoByteInterger(65, cmd_data)
        ADC_error = ByteArrays.TransferByteArray2twoByteInterger(67, cmd_data)
        ' The serial number is three bytes, low byte first. For example, 40, E2, 01 hex give 64 +
        ' 226 * 256 + 1 * 65536 = 123456. Command_TX_SERIAL sends it back as a four-byte value.
        Serial_Number = cmd_data(69) + (cmd_data(70) * 256) + (cmd_data(71) * 65536)

exit_point:
        Command_READ_HART_HISTORY = ftStatus
        Close_Port()
        Exit Function

catch_error:
        If Err.Number <> 0 Then Command_READ_HART_HISTORY = FT_IO_ERROR
        Close_Port()
        RaiseError(Err.Number, Err.Description, "Command READ_CHANNEL_CAL", "")
        Exit Function
    End Function
    ''' <summary>
    ''' Reads eighteen 128-byte blocks from &amp;H6000 upward into Log_buffer, opening and closing
    ''' the port for each block. Afterwards it decodes last_log_address and log_period from the
    ''' filled buffer.
    ''' </summary>
    Public Function Command_READ_LOG_DATA(ByVal dSerial As String, ByVal device_address As Byte) As FT_ERRORS
        Dim cmd_data(3) As Byte, ctr As Integer, LOOP_CTR As Integer
        On Error GoTo CatchError
        For ctr = 0 To 17
            ftStatus = Open_Port_For_hart_Communications(dSerial)
            ' Block ctr comes from &H6000 + ctr * 128 and lands at the same offset in Log_buffer,
            ' so the blocks cover buffer bytes 0-2303.
            Dim Address As Integer = ctr * 128
            ' Send_hart_block_Message resizes cmd_data to the last reply, so the buffer goes back
            ' to four bytes before each request is built.
            ReDim cmd_data(3)
            ' A failed block only skips its copy, so that slice of Log_buffer keeps its earlier
            ' contents and the loop continues. The status returned is the one left by the last
            ' block (ctr 17).
            If ftStatus <> FT_OK Then GoTo NextBlock
            ftStatus = Build_block_message(device_address, Command_Function.READ_DATA, 128, &H6000 + Address, cmd_data, True)
            If ftStatus <> FT_OK Then GoTo NextBlock
            ftStatus = Send_hart_block_Message(cmd_data, False, device_address)
            If ftStatus <> FT_OK Then GoTo NextBlock
            If cmd_data(1) <> COMMAND_RESPONSE.COMMAND_COMPLETE Then
                ftStatus = FT_IO_ERROR
                GoTo NextBlock
            End If

            For LOOP_CTR = 0 To 127
                Log_buffer(LOOP_CTR + Address) = cmd_data(LOOP_CTR + 3)
            Next
NextBlock:
            Close_Port()
        Next
        ' These values sit in block 16 (2048 = 16 * 128): a two-byte address at 2048-2049 and a
        ' float at 2050-2053. If that block failed, they come from older buffer contents.
        last_log_address = ByteArrays.TransferByteArray2twoByteInterger(2048, Log_buffer)
        log_period = ByteArrays.TransferByteArray2Float(2050, Log_buffer)

        Return ftStatus
' This path closes the port and exits without assigning a result, so the caller receives the
' default FT_ERRORS value.
CatchError:
        Close_Port()
        Exit Function
    End Function
    ''' <summary>
    ''' Sends RATE as a four-byte float at offset 0 with the UPDATE_RATE function and a declared
    ''' length of 4.
    ''' </summary>
    Public Function Command_HART_UPDATE_LOG_RATE(ByVal dSerial As String, ByVal RATE As Single, ByVal device_address As Byte) As FT_ERRORS
        Dim cmd_data(35) As Byte
        On Error GoTo catch_error
        LoadFloat2ByteArray(RATE, 0, cmd_data)
        ftStatus = Open_Port_For_hart_Communications(dSerial)
        If ftStatus <> FT_OK Then GoTo exit_point
        ftStatus = Build_block_message(device_address, Command_Function.UPDATE_RATE, 4, 0, cmd_data, False)
        If ftStatus <> FT_OK Then GoTo exit_point
        ftStatus = Send_hart_block_Message(cmd_data, False, device_address)
        If ftStatus <> FT_OK Then GoTo exit_point
        ftStatus = Is_Error(cmd_data)
        If ftStatus <> FT_OK Then GoTo exit_point
        If cmd_data(2) <> 1 Then
            ftStatus = FT_FAILED_TO_WRITE_DEVICE
            GoTo exit_point
        End If

exit_point:
        Command_HART_UPDATE_LOG_RATE = ftStatus
        Close_Port()
        Exit Function
catch_error:
        If Err.Number <> 0 Then Command_HART_UPDATE_LOG_RATE = FT_IO_ERROR
        Close_Port()
        RaiseError(Err.Number, Err.Description, "Update Rate Error", "")
        Exit Function
    End Function
    ''' <summary>
    ''' Sends the Reset_values function with four zero payload bytes. Only the Is_Error and
    ''' acknowledge checks are made, and nothing is read back.
    ''' </summary>
    Public Function Command_HART_RESET_OP_DATA(ByVal dSerial As String, ByVal device_address As Byte) As FT_ERRORS
        Dim cmd_data(3) As Byte
        On Error GoTo catch_error
        ftStatus = Open_Port_For_hart_Communications(dSerial)
        If ftStatus <> FT_OK Then GoTo exit_point
        ftStatus = Build_block_message(device_address, Command_Function.Reset_values, 4, 0, cmd_data, False)
        If ftStatus <> FT_OK Then GoTo exit_point
        ftStatus = Send_hart_block_Message(cmd_data, False, device_address)
        If ftStatus <> FT_OK Then GoTo exit_point
        ftStatus = Is_Error(cmd_data)
        If ftStatus <> FT_OK Then GoTo exit_point
        If cmd_data(2) <> 1 Then
            ftStatus = FT_FAILED_TO_WRITE_DEVICE
            GoTo exit_point
        End If

exit_point:
        Command_HART_RESET_OP_DATA = ftStatus
        Close_Port()
        Exit Function
catch_error:
        If Err.Number <> 0 Then Command_HART_RESET_OP_DATA = FT_IO_ERROR
        Close_Port()
        RaiseError(Err.Number, Err.Description, "Update Rate Error", "")
        Exit Function

    End Function
    ''' <summary>
    ''' Packs calibration_date, calibration_cert and cal_by as 10, 16 and 16 bytes at offsets 0, 10
    ''' and 26, filling all 42 bytes, and sends them with RESET_CAL_DATE. These are the same shared
    ''' values Command_READ_HART_HISTORY fills.
    ''' </summary>
    Public Function Command_HART_RESET_CAL_DATE(ByVal dSerial As String, ByVal device_address As Byte) As FT_ERRORS
        Dim cmd_data(41) As Byte
        On Error GoTo catch_error
        LoadString2ByteArray(calibration_date, 10, 0, cmd_data)
        LoadString2ByteArray(calibration_cert, 16, 10, cmd_data)
        LoadString2ByteArray(cal_by, 16, 26, cmd_data)
        ftStatus = Open_Port_For_hart_Communications(dSerial)
        If ftStatus <> FT_OK Then GoTo exit_point
        ftStatus = Build_block_message(device_address, Command_Function.RESET_CAL_DATE, 42, 0, cmd_data, False)
        If ftStatus <> FT_OK Then GoTo exit_point
        ftStatus = Send_hart_block_Message(cmd_data, False, device_address)
        If ftStatus <> FT_OK Then GoTo exit_point
        ftStatus = Is_Error(cmd_data)
        If ftStatus <> FT_OK Then GoTo exit_point
        If cmd_data(2) <> 1 Then
            ftStatus = FT_FAILED_TO_WRITE_DEVICE
            GoTo exit_point
        End If

exit_point:
        Command_HART_RESET_CAL_DATE = ftStatus
        Close_Port()
        Exit Function
catch_error:
        If Err.Number <> 0 Then Command_HART_RESET_CAL_DATE = FT_IO_ERROR
        Close_Port()
        RaiseError(Err.Number, Err.Description, "Update Rate Error", "")
        Exit Function
    End Function
    ''' <summary>
    ''' Sends the frame already built in ByteArray and collects a reply that starts with
    ''' device_address. On a good frame, ByteArray is replaced by exactly the received bytes. Four
    ''' attempts of about 0.5 s each are made before FT_TIMEOUT is returned, and FT_Handle must
    ''' already be open.
    ''' </summary>
    Public Function Send_hart_block_Message(ByRef ByteArray() As Byte, ByVal flag_crc_errors As Boolean, ByVal device_address As Byte) As FT_ERRORS
        Dim Start_time As Decimal
        Dim RX_Data(280) As Byte, RX_Bytecount, RX_Pointer As Integer, Bytes_In_Buffer As Long, ctr As Integer, msgbox_response As Boolean
        Dim STATE As COMMS_RX_STATE, retries As Byte, flag_rx_complete As Boolean
        Dim RX_Message_Bytes(280) As Byte, RX_Message_Bytes_Counter, Data_Bytes As Integer, Data_Length As Byte

        On Error GoTo CatchError
        retries = 4

TryAgain:       ' Go for the intial Delay + an extra 500mS
        ' The window ends 0.5 s after this reading.
        Start_time = System.Diagnostics.Stopwatch.GetTimestamp() / System.Diagnostics.Stopwatch.Frequency + 0.5
        flag_rx_complete = False
        Bytes_In_Buffer = 0
        msgbox_response = False
        RX_Message_Bytes_Counter = 0
        STATE = COMMS_RX_STATE.WAITING

        ' The queue and read calls below overwrite the send status, so a failed send shows up only
        ' as a missing reply.
        ftStatus = SendOutBytesDirect(ByteArray)
        While (System.Diagnostics.Stopwatch.GetTimestamp() / System.Diagnostics.Stopwatch.Frequency < Start_time And flag_rx_complete = False)
            ftStatus = FT_GetQueueStatus(FT_Handle, Bytes_In_Buffer)
            If Bytes_In_Buffer <> 0 Then

                ' Each pass reads up to 262 bytes and feeds them through the state machine in
                ' order, so a frame can arrive split across several reads.
                ftStatus = FT_Read_Bytes(FT_Handle, RX_Data(0), 262, Bytes_In_Buffer)

                For RX_Pointer = 0 To Bytes_In_Buffer - 1
                    Dim RX_Char = RX_Data(RX_Pointer)

                    Select Case STATE
                        Case COMMS_RX_STATE.WAITING
                            ' Bytes are dropped until one equals device_address. That byte
                            ' restarts the frame buffer, so leading bytes before the frame are
                            ' discarded.
                            If RX_Char = device_address Then ' Got Start of Frame
                                RX_Message_Bytes_Counter = 0
                                RX_Message_Bytes(RX_Message_Bytes_Counter) = RX_Char
                                RX_Message_Bytes_Counter = RX_Message_Bytes_Counter + 1
                                STATE = COMMS_RX_STATE.GET_FUNCTION
                                RX_Bytecount = 0
                                Data_Bytes = 0
                            End If

                        Case COMMS_RX_STATE.GET_FUNCTION
                            RX_Message_Bytes(RX_Message_Bytes_Counter) = RX_Char
                            RX_Message_Bytes_Counter = RX_Message_Bytes_Counter + 1
                            ' A function byte with the top bit set takes the GET_CODE path. Any
                            ' other value is followed by a byte count and that many data bytes.
                            If RX_Char > 127 Then
                                STATE = COMMS_RX_STATE.GET_CODE
                            Else
                                STATE = COMMS_RX_STATE.GET_BYTECOUNT
                            End If

                        Case COMMS_RX_STATE.GET_CODE
                            RX_Message_Bytes(RX_Message_Bytes_Counter) = RX_Char
                            RX_Message_Bytes_Counter = RX_Message_Bytes_Counter + 1
                            STATE = COMMS_RX_STATE.GET_CRC_LOW

                        Case COMMS_RX_STATE.GET_BYTECOUNT
                            Data_Length = RX_Char
                            RX_Message_Bytes(RX_Message_Bytes_Counter) = RX_Char
                            RX_Message_Bytes_Counter = RX_Message_Bytes_Counter + 1
                            STATE = COMMS_RX_STATE.GET_BYTES

                        Case COMMS_RX_STATE.GET_BYTES
                            ' Data_Length data bytes are stored, then the next byte is stored as
                            ' the first CRC byte. With a count of 2 the frame is address,
                            ' function, 2, two data bytes and two CRC bytes, seven bytes in all.
                            If RX_Bytecount < Data_Length Then
                                RX_Bytecount = RX_Bytecount + 1
                                RX_Message_Bytes(RX_Message_Bytes_Counter) = RX_Char
                                RX_Message_Bytes_Counter = RX_Message_Bytes_Counter + 1
                            Else
                                RX_Message_Bytes(RX_Message_Bytes_Counter) = RX_Char
                                RX_Message_Bytes_Counter = RX_Message_Bytes_Counter + 1
                                STATE = COMMS_RX_STATE.GET_CRC_HIGH
                            End If
                        Case COMMS_RX_STATE.NO_BYTES
                            RX_Message_Bytes(RX_Message_Bytes_Counter) = RX_Char
                            RX_Message_Bytes_Counter = RX_Message_Bytes_Counter + 1
                            STATE = COMMS_RX_STATE.GET_CRC_HIGH

                        Case COMMS_RX_STATE.GET_CRC_LOW
                            RX_Message_Bytes(RX_Message_Bytes_Counter) = RX_Char
                            RX_Message_Bytes_Counter = RX_Message_Bytes_Counter + 1
                            STATE = COMMS_RX_STATE.GET_CRC_HIGH

                        Case COMMS_RX_STATE.GET_CRC_HIGH
                            RX_Message_Bytes(RX_Message_Bytes_Counter) = RX_Char
                            RX_Message_Bytes_Counter = RX_Message_Bytes_Counter + 1
                            STATE = COMMS_RX_STATE.ENGAGED

                            ' Every caller in this module passes flag_crc_errors as False. A bad
                            ' CRC then leaves the state at ENGAGED, the rest of this attempt is
                            ' ignored and the time window runs out into a retry. With True, the
                            ' attempt ends at once with FT_IO_ERROR.
                            If HART_CRC_PASS(RX_Message_Bytes, RX_Message_Bytes_Counter) = False Then   ' Bad CRC
                                If flag_crc_errors = False Then
                                    flag_rx_complete = False
                                Else
                                    ftStatus = FT_IO_ERROR
                                    flag_rx_complete = True
                                End If
                            Else
                                ' The caller's array becomes exactly the frame, so callers find
                                ' the function byte at index 1 and data from index 3.
                                ReDim ByteArray(RX_Message_Bytes_Counter - 1)
                                For ctr = 0 To UBound(ByteArray)
                                    ByteArray(ctr) = RX_Message_Bytes(ctr)
                                Next
                                flag_rx_complete = True
                            End If
                        Case COMMS_RX_STATE.ENGAGED
                    End Select
                Next
            End If
        End While

        If flag_rx_complete = True Then
            Send_hart_block_Message = ftStatus
        Else
            ' There are four sends in total, as retries counts 4, 3, 2, 1. Before each resend both
            ' FTDI buffers are purged and the shared RetryCounter is incremented.
            retries = retries - 1
            If retries > 0 Then
                ftStatus = FT_Purge(FT_Handle, FT_PURGE_RX Or FT_PURGE_TX)
                RetryCounter = RetryCounter + 1
                GoTo TryAgain
            End If
            Send_hart_block_Message = FT_TIMEOUT
        End If

        Exit Function

CatchError:
        ' The handler closes the port itself before the caller reaches its own Close_Port.
        If Err.Number <> 0 Then Send_hart_block_Message = FT_IO_ERROR
        Close_Port()
        Exit Function
    End Function
    ''' <summary>
    ''' RX_Pointer is the frame length. add_CRC computes a value over the frame, which is compared
    ''' with the CRC word taken from the frame's last two bytes.
    ''' </summary>
    Public Function HART_CRC_PASS(ByRef RX_Data() As Byte, ByVal RX_Pointer As Integer) As Boolean
        Dim RX_CRC As Long, CRC_WORD As Long
        On Error GoTo CatchError
        '
        ' add the calculated val check it, if it passes then fine.
        RX_CRC = add_CRC(RX_Data, RX_Pointer - 3, False)
        ' The received CRC word takes the byte at RX_Pointer - 1 as its high byte and the byte at
        ' RX_Pointer - 2 as its low byte. For example, 34 then 12 gives 1234 hex.
        CRC_WORD = CLng("&H" & Right("0" & Hex(RX_Data(RX_Pointer - 1)), 2) & Right("0" & Hex(RX_Data(RX_Pointer - 2)), 2))
        If RX_CRC <> CRC_WORD Then
            ' A mismatch shows a modal message box and then returns False, the function's default
            ' value.
            MsgBox("CRC bad")
            Exit Function
        End If
        Return True

' Any error during the check lands here and returns False, which Send_hart_block_Message treats
' like a bad CRC.
CatchError:
    End Function
    ''' <summary>
    ''' Writes the shared HART_CAL back, out_cal at 0-31 and in_cal at 32-95, as a 127-byte block at
    ''' the caller's memory_address. Command_READ_HART_CAL reads from the fixed address 6272.
    ''' </summary>
    Public Function Command_WRITE_HART_CAL_DATA(ByVal dSerial As String, ByVal device_address As Byte, ByVal memory_address As Integer) As FT_ERRORS
        Dim cmd_data(0) As Byte, ctr As Long
        On Error GoTo catch_error
        ReDim cmd_data(128)
        For ctr = 0 To 7
            LoadFloat2ByteArray(HART_CAL.out_cal(ctr), 0 + ctr * 4, cmd_data)
        Next
        For ctr = 0 To 15
            LoadFloat2ByteArray(HART_CAL.in_cal(ctr), 32 + ctr * 4, cmd_data)
        Next

        ftStatus = Open_Port_For_hart_Communications(dSerial)
        If ftStatus <> FT_OK Then GoTo exit_point
        ftStatus = Build_block_message(device_address, Command_Function.WRITE_DATA, 127, memory_address, cmd_data, False)
        If ftStatus <> FT_OK Then GoTo exit_point
        ftStatus = Send_hart_block_Message(cmd_data, False, device_address)
        If ftStatus <> FT_OK Then GoTo exit_point
        If ftStatus <> FT_OK Then GoTo exit_point
        If cmd_data(2) <> 1 Then
            ftStatus = FT_IO_ERROR
            GoTo exit_point
        End If
exit_point:
        Close_Port()

        Return ftStatus
catch_error:
        If Err.Number <> 0 Then Command_WRITE_HART_CAL_DATA = FT_IO_ERROR
        Close_Port()
        Exit Function
    End Function
    ''' <summary>
    ''' Sends a zero byte followed by the three DeviceId bytes of hpsNetmanInfo.LongSlaveAddress, so
    ''' those bytes must be set first, for example by Command_READ_HART_INFO.
    ''' </summary>
    Public Function Command_HART_WRITE_ID(ByVal dSerial As String, ByVal device_address As Byte) As FT_ERRORS
        Dim cmd_data(3) As Byte
        On Error GoTo catch_error
        cmd_data(0) = &H0 ' place holder
        cmd_data(1) = hpsNetmanInfo.LongSlaveAddress.DeviceId(0)
        cmd_data(2) = hpsNetmanInfo.LongSlaveAddress.DeviceId(1)
        cmd_data(3) = hpsNetmanInfo.LongSlaveAddress.DeviceId(2)

        ftStatus = Open_Port_For_hart_Communications(dSerial)
        If ftStatus <> FT_OK Then GoTo exit_point
        ftStatus = Build_block_message(device_address, Command_Function.WRITE_DEVICE_ID, 4, 0, cmd_data, False)
        If ftStatus <> FT_OK Then GoTo exit_point
        ftStatus = Send_hart_block_Message(cmd_data, False, device_address)
        If ftStatus <> FT_OK Then GoTo exit_point
        ftStatus = Is_Error(cmd_data)
        If ftStatus <> FT_OK Then GoTo exit_point
        If cmd_data(2) <> 1 Then
            ftStatus = FT_FAILED_TO_WRITE_DEVICE
            GoTo exit_point
        End If

exit_point:
        Command_HART_WRITE_ID = ftStatus
        Close_Port()
        Exit Function
catch_error:
        If Err.Number <> 0 Then Command_HART_WRITE_ID = FT_IO_ERROR
        Close_Port()
        RaiseError(Err.Number, Err.Description, "Error writing ID", "")
        Exit Function
    End Function
    ''' <summary>
    ''' Sends the shared Serial_Number as a four-byte value at offset 0. Command_READ_HART_HISTORY
    ''' reads it from three reply bytes.
    ''' </summary>
    Public Function Command_TX_SERIAL(ByVal dSerial As String, ByVal device_address As Byte) As FT_ERRORS
        Dim cmd_data(3) As Byte
        On Error GoTo catch_error
        LoadLong2ByteArray(Serial_Number, 0, cmd_data, False)

        ftStatus = Open_Port_For_hart_Communications(dSerial)
        If ftStatus <> FT_OK Then GoTo exit_point
        ftStatus = Build_block_message(device_address, Command_Function.WRITE_DEVICE_SERIAL_NUMBER, 4, 0, cmd_data, False)
        If ftStatus <> FT_OK Then GoTo exit_point
        ftStatus = Send_hart_block_Message(cmd_data, False, device_address)
        If ftStatus <> FT_OK Then GoTo exit_point
        ftStatus = Is_Error(cmd_data)
        If ftStatus <> FT_OK Then GoTo exit_point
        If cmd_data(2) <> 1 Then
            ftStatus = FT_FAILED_TO_WRITE_DEVICE
            GoTo exit_point
        End If

exit_point:
        Command_TX_SERIAL = ftStatus
        Close_Port()
        Exit Function
catch_error:
        If Err.Number <> 0 Then Command_TX_SERIAL = FT_IO_ERROR
        Close_Port()
        RaiseError(Err.Number, Err.Description, "Error writing ID", "")
        Exit Function
    End Function
    ''' <summary>
    ''' Sends loopCurrentTrimPoint.lowerTrim as a four-byte float with TRIM_OUTPUT_LOW, so that
    ''' field must be set before the call, for example by Command_READ_HART_DATA.
    ''' </summary>
    Public Function Command_TRIM_4mA(ByVal dSerial As String, ByVal device_address As Byte) As FT_ERRORS
        Dim cmd_data(3) As Byte
        On Error GoTo catch_error
        LoadFloat2ByteArray(loopCurrentTrimPoint.lowerTrim, 0, cmd_data)

        ftStatus = Open_Port_For_hart_Communications(dSerial)
        If ftStatus <> FT_OK Then GoTo exit_point
        ftStatus = Build_block_message(device_address, Command_Function.TRIM_OUTPUT_LOW, 4, 0, cmd_data, False)
        If ftStatus <> FT_OK Then GoTo exit_point
        ftStatus = Send_hart_block_Message(cmd_data, False, device_address)
        If ftStatus <> FT_OK Then GoTo exit_point
        ftStatus = Is_Error(cmd_data)
        If ftStatus <> FT_OK Then GoTo exit_point
        If cmd_data(2) <> 1 Then
            ftStatus = FT_FAILED_TO_WRITE_DEVICE
            GoTo exit_point
        End If

exit_point:
        Command_TRIM_4mA = ftStatus
        Close_Port()
        Exit Function
catch_error:
        If Err.Number <> 0 Then Command_TRIM_4mA = FT_IO_ERROR
        Close_Port()
        RaiseError(Err.Number, Err.Description, "4mA Trim did not work", "")
        Exit Function
    End Function
    ''' <summary>
    ''' Sends loopCurrentTrimPoint.upperTrim as a four-byte float with TRIM_OUTPUT_HIGH, with the
    ''' same checks as the low trim.
    ''' </summary>
    Public Function Command_TRIM_20mA(ByVal dSerial As String, ByVal device_address As Byte) As FT_ERRORS
        Dim cmd_data(3) As Byte
        On Error GoTo catch_error
        LoadFloat2ByteArray(loopCurrentTrimPoint.upperTrim, 0, cmd_data)

        ftStatus = Open_Port_For_hart_Communications(dSerial)
        If ftStatus <> FT_OK Then GoTo exit_point
        ftStatus = Build_block_message(device_address, Command_Function.TRIM_OUTPUT_HIGH, 4, 0, cmd_data, False)
        If ftStatus <> FT_OK Then GoTo exit_point
        ftStatus = Send_hart_block_Message(cmd_data, False, device_address)
        If ftStatus <> FT_OK Then GoTo exit_point
        ftStatus = Is_Error(cmd_data)
        If ftStatus <> FT_OK Then GoTo exit_point
        If cmd_data(2) <> 1 Then
            ftStatus = FT_FAILED_TO_WRITE_DEVICE
            GoTo exit_point
        End If

exit_point:
        Command_TRIM_20mA = ftStatus
        Close_Port()
        Exit Function
catch_error:
        If Err.Number <> 0 Then Command_TRIM_20mA = FT_IO_ERROR
        Close_Port()
        RaiseError(Err.Number, Err.Description, "20mA Trim did not work", "")
        Exit Function
    End Function
    ''' <summary>
    ''' Splits hpsSlaveInfo.AssemblyNumber into three bytes, high byte first, and sends them with
    ''' WRITE_ASSEMBLY_NUMBER and a length of 3.
    ''' </summary>
    Public Function Command_TX_ASSY_NO(ByVal dSerial As String, ByVal device_address As Byte) As FT_ERRORS
        Dim cmd_data(3) As Byte
        On Error GoTo catch_error
        Dim holder As Long = hpsSlaveInfo.AssemblyNumber

        ' For 123456: 123456 \ 65536 = 1, leaving 57920; 57920 \ 256 = 226 (E2 hex), leaving 64
        ' (40 hex). A value of 16777216 or more, or a negative one, makes CByte raise, and the
        ' handler returns FT_IO_ERROR.
        cmd_data(0) = CByte(holder \ 65536)
        holder = holder - ((cmd_data(0)) * 65536)
        cmd_data(1) = CByte(holder \ 256)
        holder = holder - (cmd_data(1) * 256)
        cmd_data(2) = CByte(holder)
        ftStatus = Open_Port_For_hart_Communications(dSerial)
        If ftStatus <> FT_OK Then GoTo exit_point
        ftStatus = Build_block_message(device_address, Command_Function.WRITE_ASSEMBLY_NUMBER, 3, 0, cmd_data, False)
        If ftStatus <> FT_OK Then GoTo exit_point
        ftStatus = Send_hart_block_Message(cmd_data, False, device_address)
        If ftStatus <> FT_OK Then GoTo exit_point
        ftStatus = Is_Error(cmd_data)
        If ftStatus <> FT_OK Then GoTo exit_point
        If cmd_data(2) <> 1 Then
            ftStatus = FT_FAILED_TO_WRITE_DEVICE
            GoTo exit_point
        End If

exit_point:
        Command_TX_ASSY_NO = ftStatus
        Close_Port()
        Exit Function
catch_error:
        If Err.Number <> 0 Then Command_TX_ASSY_NO = FT_IO_ERROR
        Close_Port()
        RaiseError(Err.Number, Err.Description, "Error writing ID", "")
        Exit Function
    End Function
End Module
