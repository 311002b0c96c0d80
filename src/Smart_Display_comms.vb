' Reads and writes the memory blocks of a display device over a serial link opened through the FT_
' driver calls, and mirrors that data in the module-level structures DM600_config, DM600_CAL,
' DM6x0PM_CORRECTION, DM600_PROCESS_DATA, smart_display_tag_manifest and smart_display_Log_buffer.
' Each Command_ function follows one path: pack a payload from those globals into my_data, open
' the port with Open_Port_For_smart_display_Communications, call Build_block_message with a
' function code, byte count and device address, then exchange frames with
' Send_smart_display_block_Message, check the reply, unpack it and close the port. Transfers of
' several blocks open and close the port around every block, and each block overwrites the shared
' ftStatus. Reply data starts at index 3 of the returned frame, so a field read back sits 3 bytes
' above the offset it is written at. Runtime errors inside a Command_ function are caught by its
' On Error handler, which returns FT_IO_ERROR and closes the port.
Imports System.Globalization
Imports System.Xml

''' <summary>
''' A module's fields are shared by the whole program, so the structures below are the single copy
''' of the device state. Every command in this module reads that copy or overwrites it.
''' </summary>
Module Smart_Display_comms


#Region "Global Variables"


    ''' <summary>
    ''' Filled by Command_READ_DM600_LOG_DATA, 240 bytes per block at offset k * 240. Its 58001
    ''' entries (0 To 58000) hold 241 full blocks, which is 57840 bytes. A request that needs a
    ''' 242nd block writes past index 58000 and raises, so No_logs above 5784 ends with FT_IO_ERROR.
    ''' </summary>
    Public smart_display_Log_buffer(0 To 58000) As Byte


    ''' <summary>
    ''' In-memory image of the display's configuration blocks. Nothing here gives the arrays a size,
    ''' so they must be sized before any read or write touches them. The loops below index
    ''' config_input_float and config_input_byte up to 3, display_message_float up to 6, and floats
    ''' and int up to 15. They index fp up to 47, the flag and message-on arrays up to 7, the relay
    ''' arrays up to 1, and display_message up to 10 in the DM650 functions. An array that is still
    ''' Nothing raises inside the command, and the command reports FT_IO_ERROR.
    ''' </summary>
    Public Structure DM600_CONFIG_BLOCK
        Dim fp() As Decimal
        Dim config_input_float() As Decimal
        Dim config_input_byte() As Integer
        Dim title As String
        Dim units As String
        Dim floats() As Decimal
        Dim int() As Integer
        Dim display_message_float() As Decimal
        Dim display_message() As String
        Dim display_alert() As Boolean
        Dim display_temperature_on() As Boolean
        Dim display_messageA_on() As Byte
        Dim display_messageB_on() As Byte
        Dim relay_message_on_A() As Byte
        Dim relay_message_on_B() As Byte
        Dim relay_A_title As String
        Dim relay_b_title As String
        Dim transducer_range() As Decimal
    End Structure

    ''' <summary>
    ''' Shared by every config read and write here. Reads overwrite the fields they decode and leave
    ''' the rest alone; writes send whatever the fields hold at call time.
    ''' </summary>
    Public DM600_config As DM600_CONFIG_BLOCK

    Public Structure SMART_PROCESS_BLOCK
        Dim DATA() As Decimal
    End Structure

    ''' <summary>
    ''' DATA is sized here with 20 entries, because New Decimal(19) gives indices 0 to 19. That
    ''' matches the 20 floats Command_READ_SMART_DISPLAY_PROCESS decodes from its 80-byte reply.
    ''' </summary>
    Public DM600_PROCESS_DATA As New SMART_PROCESS_BLOCK With {.DATA = New Decimal(19) {}}

    ''' <summary>
    ''' Six one-byte time fields. The byte order differs between commands: the manifest block
    ''' carries day, month, year, hours, minutes, seconds, while Command_READ_DM600_TIME receives
    ''' seconds first and year last.
    ''' </summary>
    Public Structure SMART_DISPLAY_LOG_TIME_FORMAT
        Dim day As Byte
        Dim month As Byte
        Dim year As Byte
        Dim hours As Byte
        Dim minutes As Byte
        Dim seconds As Byte
    End Structure

    ''' <summary>
    ''' Mirror of the manifest block at device address 50188, which is read as 160 bytes and written
    ''' back as 170. Integers travel as two bytes and the Decimal fields as four-byte floats.
    ''' Strings are fixed-width fields: 24 bytes each for Tag_No and web_address, and 10 for
    ''' log_unit_string. Each time travels as six single bytes.
    ''' </summary>
    Public Structure smart_tag_manifest

        Dim ID As Integer
        Dim Tag_No As String
        Dim web_address As String
        Dim log_pointer As Integer
        Dim Log_Rate As Integer
        Dim Log_Type As Integer
        Dim model As Integer
        Dim sensor As Integer
        Dim battery As Integer
        Dim delayed_start As Byte
        Dim delayed_start_state As Byte
        Dim log_full As Integer
        Dim Log_rollover As Integer
        Dim file_No_Logs As Integer
        Dim Max_Logs As Integer
        Dim latitude As Decimal
        Dim longitude As Decimal
        Dim low_PV_range As Decimal
        Dim high_PV_range As Decimal
        Dim min_PV_range As Decimal
        Dim max_PV_range As Decimal
        Dim float_1 As Decimal
        Dim PV As Decimal
        Dim no_logs As Integer
        Dim spare_int As Integer
        Dim password_byte_0 As Byte
        Dim password_byte_1 As Byte
        Dim password_byte_2 As Byte
        Dim password_byte_3 As Byte
        Dim log_time_now As SMART_DISPLAY_LOG_TIME_FORMAT
        Dim start_time As SMART_DISPLAY_LOG_TIME_FORMAT
        Dim stop_time As SMART_DISPLAY_LOG_TIME_FORMAT
        Dim min_log_time As SMART_DISPLAY_LOG_TIME_FORMAT
        Dim max_log_time As SMART_DISPLAY_LOG_TIME_FORMAT
        Dim log_unit_string As String
        Dim delayed_start_time As SMART_DISPLAY_LOG_TIME_FORMAT

    End Structure
    ''' <summary>
    ''' Shared instance of the manifest. Command_WRITE_SMART_DISPLAY_PASSKEY sends only its ID
    ''' field, and Command_READ_DM600_TIME refreshes only log_time_now.
    ''' </summary>
    Public smart_display_tag_manifest As smart_tag_manifest


    ''' <summary>
    ''' Calibration image filled by Command_READ_SMART_DISPLAY_CAL: eight in_cal floats, eight
    ''' out_cal floats, two 24-byte arrays, then two single bytes. Its arrays must already hold at
    ''' least 8, 8, 24 and 24 entries before that read runs.
    ''' </summary>
    Public Structure SMART_DISPLAY_CAL_BLOCK
        Dim in_cal() As Decimal
        Dim out_cal() As Decimal
        Dim First_Line_CalBox() As Byte
        Dim Final_Line_CalBox() As Byte
        Dim calibration_stage As Byte
        Dim software_version As Byte
    End Structure
    Public DM600_CAL As SMART_DISPLAY_CAL_BLOCK

    ''' <summary>
    ''' Correction table moved by the DM6x0PM read and write functions: 14 floats followed by one
    ''' byte, 57 payload bytes carried in a 64-byte block.
    ''' </summary>
    Public Structure SMART_DISPLAY_CORRECTION_BLOCK
        Dim calibration_correction() As Decimal
        Dim segments_correction As Byte

    End Structure
    ''' <summary>
    ''' calibration_correction is sized here with 14 entries (indices 0 to 13), the exact count that
    ''' both correction functions loop over.
    ''' </summary>
    Public DM6x0PM_CORRECTION As New SMART_DISPLAY_CORRECTION_BLOCK With {.calibration_correction = New Decimal(13) {}}


#End Region


    Public my_process_units As String
    ''' <summary>
    ''' Unit strings of the DM650LP and DM650RT functions. Each is carried as a 6-byte field near
    ''' the end of the block at device address 53644.
    ''' </summary>
    Public DM650LP_Process_units As String
    Public DM650LP_total_units As String
    Public DM650RT_Process_units As String
    Public DM650RT_total_units As String
    Public my_profile_units As String
    ''' <summary>
    ''' device_mode and total_decimal_place are written by both DM650 write functions as two
    ''' two-byte integers. Together they make up the 4-byte block at device address 53890.
    ''' </summary>
    Public device_mode As Integer
    Public total_decimal_place As Integer



#Region "Smart Display Commands"

    ''' <summary>
    ''' Reads four blocks in order into DM600_config: 236 bytes at 53248, 96 at 53484, 79 at 53580
    ''' and 244 at 53644. It opens and closes the port around each block. A failed block leaves its
    ''' fields unchanged and does not stop the later blocks. Every block reassigns ftStatus, so the
    ''' status returned is that of the final block.
    ''' </summary>
    Function Command_READ_SMART_DISPLAY_CONFIG(ByVal dSerial As String, ByVal device_address As Byte) As FT_ERRORS
        On Error GoTo err_routine

        ' Send_smart_display_block_Message takes this array by reference and, on a good reply,
        ' resizes it to the received frame. The one-element start therefore only matters for the
        ' request side.
        Dim my_data(0) As Byte

        Dim j As Long
        'rEAD CALIBRATION
        ftStatus = Open_Port_For_smart_display_Communications(dSerial)

        If ftStatus = FT_ERRORS.FT_OK Then

            ' Requests 236 bytes starting at device address 53248. Every read in this module
            ' passes True as the last argument and every write passes False.
            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.READ_DATA, 236, 53248, my_data, True)

            If ftStatus = FT_ERRORS.FT_OK Then

                ' On success my_data becomes the reply frame. On timeout it still holds the
                ' request, which is why every reply check sits inside the FT_OK test.
                ftStatus = Send_smart_display_block_Message(ByteArray:=my_data, flag_crc_errors:=False, device_address:=device_address)

                If ftStatus = FT_ERRORS.FT_OK Then
                    ' Reply index 1 is the byte received straight after the address. Any value
                    ' other than COMMAND_COMPLETE means the data is not decoded and the block
                    ' reports FT_IO_ERROR.
                    If my_data(1) <> COMMAND_RESPONSE.COMMAND_COMPLETE Then
                        ftStatus = FT_ERRORS.FT_IO_ERROR
                    Else


                        ' Data starts at reply index 3, after the address, function and count
                        ' bytes. Example: fp(0) is bytes 3..6 and fp(47) is bytes 191..194, so the
                        ' next field starts at 195.
                        For j = 0 To 47
                            DM600_config.fp(j) = TransferByteArray2Float(j * 4 + 3, my_data)
                        Next

                        ' Four floats occupy reply bytes 195..210.
                        For j = 0 To 3
                            DM600_config.config_input_float(j) = TransferByteArray2Float(195 + j * 4, my_data)
                        Next

                        ' Four two-byte integers occupy 211..218. The 16-character title follows
                        ' at 219..234 and the 4-character units at 235..238, which is the last of
                        ' the 3 + 236 bytes.
                        For j = 0 To 3
                            DM600_config.config_input_byte(j) = TransferByteArray2twoByteInterger(211 + j * 2, my_data)
                        Next
                        DM600_config.title = TransferByteArray2String(219, 234, my_data, False, False)
                        DM600_config.units = TransferByteArray2String(235, 238, my_data, False, False)

                    End If
                End If


            End If
        End If

        ' Each block gets its own open and close. Open_Port_For_smart_display_Communications also
        ' closes FT_Handle before it reopens.
        Close_Port_smart_display()

        'rEAD outputs config
        ReDim my_data(0)
        ' A failed open skips this block only; ftStatus then carries the open's result forward.
        ftStatus = Open_Port_For_smart_display_Communications(dSerial)

        If ftStatus = FT_ERRORS.FT_OK Then

            ' Outputs block of 96 bytes at 53484. Sixteen floats sit at reply bytes 3..66 and
            ' sixteen two-byte integers at 67..98.
            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.READ_DATA, 96, 53484, my_data, True)

            If ftStatus = FT_ERRORS.FT_OK Then

                ftStatus = Send_smart_display_block_Message(ByteArray:=my_data, flag_crc_errors:=False, device_address:=device_address)

                If ftStatus = FT_ERRORS.FT_OK Then
                    If my_data(1) <> COMMAND_RESPONSE.COMMAND_COMPLETE Then
                        ftStatus = FT_ERRORS.FT_IO_ERROR
                    Else


                        For j = 0 To 15
                            DM600_config.floats(j) = TransferByteArray2Float(j * 4 + 3, my_data)
                        Next
                        For j = 0 To 15
                            ' Integer j is reply bytes 67 + j*2 and 68 + j*2; for j = 15 that is
                            ' 97..98.
                            DM600_config.int(j) = TransferByteArray2twoByteInterger(67 + j * 2, my_data)
                        Next

                    End If
                End If


            End If
        End If

        Close_Port_smart_display()

        'RD outputs
        ReDim my_data(0)
        ftStatus = Open_Port_For_smart_display_Communications(dSerial)

        If ftStatus = FT_ERRORS.FT_OK Then

            ' Block of 79 bytes at 53580. Only reply indices 3..66, the first 64 data bytes, are
            ' decoded below.
            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.READ_DATA, 79, 53580, my_data, True)

            If ftStatus = FT_ERRORS.FT_OK Then

                ftStatus = Send_smart_display_block_Message(ByteArray:=my_data, flag_crc_errors:=False, device_address:=device_address)

                If ftStatus = FT_ERRORS.FT_OK Then
                    If my_data(1) <> COMMAND_RESPONSE.COMMAND_COMPLETE Then
                        ftStatus = FT_ERRORS.FT_IO_ERROR
                    Else

                        ' Seven floats fill reply 3..30. Then come 8-byte groups for the alert
                        ' flags (31..38), temperature flags (39..46), message A (47..54) and
                        ' message B (55..62). Last come two 2-byte relay groups at 63..64 and
                        ' 65..66.
                        For j = 0 To 6
                            DM600_config.display_message_float(j) = TransferByteArray2Float((j * 4) + 3, my_data)
                        Next
                        For j = 0 To 7
                            ' Any non-zero byte reads as True. The write side stores True as
                            ' CByte(True), which is 255.
                            DM600_config.display_alert(j) = Not (my_data(31 + j) = 0)
                        Next
                        For j = 0 To 7
                            DM600_config.display_temperature_on(j) = Not (my_data(39 + j) = 0)
                        Next
                        For j = 0 To 7
                            ' The message-on and relay bytes are copied as raw bytes, with no
                            ' conversion in either direction.
                            DM600_config.display_messageA_on(j) = my_data(47 + j)
                        Next
                        For j = 0 To 7
                            DM600_config.display_messageB_on(j) = my_data(55 + j)
                        Next

                        For j = 0 To 1
                            DM600_config.relay_message_on_A(j) = my_data(63 + j)
                        Next
                        For j = 0 To 1
                            DM600_config.relay_message_on_B(j) = my_data(65 + j)
                        Next
                    End If
                End If


            End If
        End If

        Close_Port_smart_display()

        'READ DISP DATA
        ReDim my_data(0)
        ftStatus = Open_Port_For_smart_display_Communications(dSerial)

        If ftStatus = FT_ERRORS.FT_OK Then

            ' Block of 244 bytes at 53644. Seven 32-byte message strings fill reply 3..226,
            ' followed by two 10-byte relay titles at 227..236 and 237..246.
            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.READ_DATA, 244, 53644, my_data, True)

            If ftStatus = FT_ERRORS.FT_OK Then

                ftStatus = Send_smart_display_block_Message(ByteArray:=my_data, flag_crc_errors:=False, device_address:=device_address)

                If ftStatus = FT_ERRORS.FT_OK Then
                    If my_data(1) <> COMMAND_RESPONSE.COMMAND_COMPLETE Then
                        ftStatus = FT_ERRORS.FT_IO_ERROR
                    Else

                        For j = 0 To 6
                            ' Message j spans 3 + j*32 through 34 + j*32. For j = 6 that is
                            ' 195..226.
                            DM600_config.display_message(j) = TransferByteArray2String(3 + j * 32, 34 + j * 32, my_data, False, False)
                        Next
                    End If
                    DM600_config.relay_A_title = TransferByteArray2String(227, 236, my_data, False, False)
                    DM600_config.relay_b_title = TransferByteArray2String(237, 246, my_data, False, False)
                End If

            End If
        End If

        ' The function's result is taken from ftStatus as left by the fourth block, then the port
        ' is closed.
        Command_READ_SMART_DISPLAY_CONFIG = ftStatus

        Close_Port_smart_display()

        Exit Function

' Reached from any runtime error, such as an index past the end of a short reply or an array in
' DM600_config that was never sized. It returns FT_IO_ERROR and closes the port.
err_routine:
        If Err.Number <> 0 Then Command_READ_SMART_DISPLAY_CONFIG = FT_ERRORS.FT_IO_ERROR
        Close_Port_smart_display()


    End Function


    ''' <summary>
    ''' Reads only the 96-byte outputs block at 53484. It refreshes DM600_config.floats from the
    ''' first 64 data bytes and leaves int and every other field as they were.
    ''' </summary>
    Function Command_READ_SMART_DISPLAY_FLOATS(ByVal dSerial As String, ByVal device_address As Byte) As FT_ERRORS
        On Error GoTo err_routine

        Dim my_data(0) As Byte

        Dim j As Long

        'rEAD outputs config
        ReDim my_data(0)
        ftStatus = Open_Port_For_smart_display_Communications(dSerial)

        If ftStatus = FT_ERRORS.FT_OK Then

            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.READ_DATA, 96, 53484, my_data, True)

            If ftStatus = FT_ERRORS.FT_OK Then

                ftStatus = Send_smart_display_block_Message(ByteArray:=my_data, flag_crc_errors:=False, device_address:=device_address)

                If ftStatus = FT_ERRORS.FT_OK Then
                    If my_data(1) <> COMMAND_RESPONSE.COMMAND_COMPLETE Then
                        ftStatus = FT_ERRORS.FT_IO_ERROR
                    Else


                        ' Float j is reply bytes j*4 + 3 through j*4 + 6, the same positions as in
                        ' the full config read.
                        For j = 0 To 15
                            DM600_config.floats(j) = TransferByteArray2Float(j * 4 + 3, my_data)
                        Next

                    End If
                End If


            End If
        End If

        Command_READ_SMART_DISPLAY_FLOATS = ftStatus

        Close_Port_smart_display()

        Exit Function

err_routine:
        If Err.Number <> 0 Then Command_READ_SMART_DISPLAY_FLOATS = FT_ERRORS.FT_IO_ERROR
        Close_Port_smart_display()


    End Function


    ''' <summary>
    ''' Writes the same four regions that Command_READ_SMART_DISPLAY_CONFIG reads. Each block is
    ''' packed from DM600_config into a zero-filled buffer, at offsets 3 lower than the read side
    ''' because the payload carries no header. Later blocks are still sent when an earlier one
    ''' fails, and only the fourth block's status is returned.
    ''' </summary>
    Function Command_WRITE_SMART_DISPLAY_CONFIG(ByVal dSerial As String, ByVal device_address As Byte) As FT_ERRORS
        On Error GoTo err_routine
        Dim my_data() As Byte
        Dim j As Long

        ' ReDim makes a fresh zero-filled array of 251 bytes, more than the 236 sent.
        ReDim my_data(250)
        For j = 0 To 47
            ' fp(j) goes to bytes j*4..j*4+3, which is 0..191. config_input_float follows at
            ' 192..207 and config_input_byte at 208..215. The title takes 16 bytes from 216 and
            ' the units 4 bytes from 232, ending at 235.
            LoadFloat2ByteArray(DM600_config.fp(j), j * 4, my_data)
        Next

        For j = 0 To 3
            LoadFloat2ByteArray(DM600_config.config_input_float(j), 192 + j * 4, my_data)
        Next

        For j = 0 To 3
            TransfertwoByteInterger2ByteArray(DM600_config.config_input_byte(j), 208 + j * 2, my_data)
        Next

        ' The title and units widths (16 and 4) must match the widths the read side decodes.
        ' Otherwise the neighbouring fields shift.
        LoadString2ByteArray(DM600_config.title, 16, 216, my_data)
        LoadString2ByteArray(DM600_config.units, 4, 232, my_data)

        ftStatus = Open_Port_For_smart_display_Communications(dSerial)

        If ftStatus = FT_ERRORS.FT_OK Then
            ' Count 236 and address 53248 match the first read block exactly.
            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.WRITE_DATA, 236, 53248, my_data, False)

            If ftStatus = FT_ERRORS.FT_OK Then

                ftStatus = Send_smart_display_block_Message(ByteArray:=my_data, flag_crc_errors:=False, device_address:=device_address)

                If ftStatus = FT_ERRORS.FT_OK Then
                    If ftStatus = FT_ERRORS.FT_OK Then
                        ' For writes the acknowledgement is checked at reply index 2, which must
                        ' be 1. This first block does not call Is_Error and reports FT_IO_ERROR.
                        ' The later blocks call Is_Error and report FT_FAILED_TO_WRITE_DEVICE.
                        If my_data(2) <> 1 Then
                            ftStatus = FT_ERRORS.FT_IO_ERROR
                        End If
                    End If
                End If
            End If
        End If

        Close_Port_smart_display()

        'write  outputs
        ReDim my_data(108)


        ' Sixteen floats go to bytes 0..63 and sixteen two-byte integers to 64..95, the 96 bytes
        ' sent to 53484.
        For j = 0 To 15
            LoadFloat2ByteArray(DM600_config.floats(j), j * 4, my_data)
        Next
        For j = 0 To 15
            TransfertwoByteInterger2ByteArray(DM600_config.int(j), 64 + j * 2, my_data)
        Next

        ftStatus = Open_Port_For_smart_display_Communications(dSerial)

        If ftStatus = FT_ERRORS.FT_OK Then
            ' Count 96 and address 53484 match the outputs read, so a read after this write
            ' returns the same values at offsets 3 higher.
            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.WRITE_DATA, 96, 53484, my_data, False)

            If ftStatus = FT_ERRORS.FT_OK Then

                ftStatus = Send_smart_display_block_Message(ByteArray:=my_data, flag_crc_errors:=False, device_address:=device_address)


                If ftStatus = FT_ERRORS.FT_OK Then
                    ' Is_Error checks the reply first, and index 2 is tested only when it returns
                    ' FT_OK.
                    ftStatus = Is_Error(my_data)
                    If ftStatus = FT_ERRORS.FT_OK Then
                        If my_data(2) <> 1 Then
                            ftStatus = FT_ERRORS.FT_FAILED_TO_WRITE_DEVICE
                        End If
                    End If
                End If

            End If
        End If

        Close_Port_smart_display()

        'write disp data
        ReDim my_data(136)

        ' The 64 bytes sent to 53580 are laid out as follows. Seven floats fill 0..27, alert flags
        ' 28..35 and temperature flags 36..43. Message A bytes take 44..51 and message B bytes
        ' 52..59. Relay A bytes take 60..61 and relay B bytes 62..63.
        For j = 0 To 6
            LoadFloat2ByteArray(DM600_config.display_message_float(j), j * 4, my_data)
        Next

        For j = 0 To 7
            ' CByte(True) is 255 and CByte(False) is 0. The read side treats any non-zero byte as
            ' True, so the flag survives a round trip.
            my_data(28 + j) = CByte(DM600_config.display_alert(j))
        Next
        For j = 0 To 7
            my_data(36 + j) = CByte(DM600_config.display_temperature_on(j))
        Next
        For j = 0 To 7
            my_data(44 + j) = DM600_config.display_messageA_on(j)
        Next
        For j = 0 To 7
            my_data(52 + j) = DM600_config.display_messageB_on(j)
        Next

        For j = 0 To 1
            my_data(60 + j) = DM600_config.relay_message_on_A(j)
        Next
        For j = 0 To 1
            my_data(62 + j) = DM600_config.relay_message_on_B(j)
        Next

        ftStatus = Open_Port_For_smart_display_Communications(dSerial)

        If ftStatus = FT_ERRORS.FT_OK Then
            ' Only 64 bytes are written here, although the read of the same address asks for 79.
            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.WRITE_DATA, 64, 53580, my_data, False)

            If ftStatus = FT_ERRORS.FT_OK Then

                ftStatus = Send_smart_display_block_Message(ByteArray:=my_data, flag_crc_errors:=False, device_address:=device_address)


                If ftStatus = FT_ERRORS.FT_OK Then
                    ftStatus = Is_Error(my_data)
                    If ftStatus = FT_ERRORS.FT_OK Then
                        If my_data(2) <> 1 Then
                            ftStatus = FT_ERRORS.FT_FAILED_TO_WRITE_DEVICE
                        End If
                    End If
                End If

            End If
        End If

        Close_Port_smart_display()

        'WRITE DISP DATA
        ReDim my_data(250)
        ' Seven 32-byte messages fill 0..223. The two 10-byte relay titles follow at 224 and 234,
        ' for 244 bytes in total.
        For j = 0 To 6
            LoadString2ByteArray(DM600_config.display_message(j), 32, j * 32, my_data)
        Next
        LoadString2ByteArray(DM600_config.relay_A_title, 10, 224, my_data)
        LoadString2ByteArray(DM600_config.relay_b_title, 10, 234, my_data)

        ftStatus = Open_Port_For_smart_display_Communications(dSerial)

        If ftStatus = FT_ERRORS.FT_OK Then
            ' Count 244 and address 53644 match the message block read.
            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.WRITE_DATA, 244, 53644, my_data, False)

            If ftStatus = FT_ERRORS.FT_OK Then

                ftStatus = Send_smart_display_block_Message(ByteArray:=my_data, flag_crc_errors:=False, device_address:=device_address)


                If ftStatus = FT_ERRORS.FT_OK Then
                    ftStatus = Is_Error(my_data)
                    If ftStatus = FT_ERRORS.FT_OK Then
                        If my_data(2) <> 1 Then
                            ftStatus = FT_ERRORS.FT_FAILED_TO_WRITE_DEVICE
                        End If
                    End If
                End If

            End If
        End If

        Close_Port_smart_display()

        ' ftStatus holds the fourth block's outcome; the port was already closed above.
        Command_WRITE_SMART_DISPLAY_CONFIG = ftStatus

        Exit Function

' A runtime error anywhere, including in the packing loops before any port is opened, returns
' FT_IO_ERROR.
err_routine:
        If Err.Number <> 0 Then Command_WRITE_SMART_DISPLAY_CONFIG = FT_ERRORS.FT_IO_ERROR
        Close_Port_smart_display()

    End Function


    ''' <summary>
    ''' Finds the serial device whose serial string equals dSerial, opens it by description and
    ''' configures it, leaving the handle in FT_Handle for the send and receive calls. Any failed
    ''' step falls into err_routine. That routine retries the whole sequence once from retry_open,
    ''' then closes FT_Handle and returns port_status as the last step assigned it.
    ''' </summary>
    Function Open_Port_For_smart_display_Communications(ByVal dSerial As String) As FT_ERRORS
        Dim device_count As Integer
        Dim device_index As Integer
        On Error GoTo err_routine
        Dim port_status As FT_ERRORS
        Dim device_string As String
        Dim first_attempt As Boolean = True

retry_open:
        port_status = FT_ERRORS.FT_OK
        ' Closes whatever FT_Handle still refers to, so a handle left open by an earlier exchange
        ' is released before reopening. The result is overwritten by later steps.
        port_status = FT_Close(FT_Handle)

        ' Only the success of this call is tested; device_count is not used afterwards.
        FT_Status = FT_GetNumberOfDevices(device_count, vbNullChar, &H80000000)
        If FT_Status = FT_ERRORS.FT_OK Then

            ' Space(16) gives the driver a buffer to fill, and the text before the first null
            ' character is taken as the serial. If no null is present, InStr returns 0 and Left
            ' with length -1 raises. That error is handled like any other failure.
            device_string = Space(16)
            ' device_index is never assigned, so it stays 0 and the strings requested here are
            ' those of the device at index 0.
            FT_Status = FT_GetDeviceString(device_index, device_string, &H40000001)
            If FT_Status <> FT_ERRORS.FT_OK Then GoTo err_routine

            FT_Serial_Number = Left(device_string, InStr(1, device_string, vbNullChar) - 1)

            ' A mismatch sets FT_DEVICE_NOT_FOUND, passes the End If blocks and falls straight
            ' into err_routine. It is therefore retried once like any other failure.
            If FT_Serial_Number <> dSerial Then
                FT_Status = FT_ERRORS.FT_DEVICE_NOT_FOUND
            Else
                ' The same null-terminated extraction, with a 64-character buffer, yields the
                ' description used to open the device.
                device_string = Space(64)
                FT_Status = FT_GetDeviceString(device_index, device_string, &H40000002)
                If FT_Status <> FT_ERRORS.FT_OK Then GoTo err_routine

                FT_Description = Left(device_string, InStr(1, device_string, vbNullChar) - 1)

                FT_Status = FT_OpenByDescription(FT_Description, FT_OPEN_BY_DESCRIPTION, FT_Handle)
                If FT_Status <> FT_ERRORS.FT_OK Then GoTo err_routine

                ' The reset is issued twice: first checked through FT_Status, then through
                ' port_status. Only port_status is ever returned to the caller.
                FT_Status = FT_ResetDevice(FT_Handle)
                If FT_Status <> FT_ERRORS.FT_OK Then GoTo err_routine

                port_status = FT_ResetDevice(FT_Handle)
                If port_status <> FT_ERRORS.FT_OK Then GoTo err_routine

                ' 57600 baud, 8 data bits, 1 stop bit, no parity and no flow control. These must
                ' match the device's serial settings or no frame will parse.
                port_status = FT_SetBaudRate(FT_Handle, 57600)
                If port_status <> FT_ERRORS.FT_OK Then GoTo err_routine

                port_status = FT_SetDataCharacteristics(FT_Handle, FT_DATA_BITS_8, FT_STOP_BITS_1, FT_PARITY_NONE)
                If port_status <> FT_ERRORS.FT_OK Then GoTo err_routine

                port_status = FT_SetFlowControl(FT_Handle, FT_FLOW_NONE, 0, 0)
                If port_status <> FT_ERRORS.FT_OK Then GoTo err_routine

                ' Read and write timeouts are 300 ms each. The 3 ms latency timer hands small
                ' replies to the host soon after they arrive.
                port_status = FT_SetTimeouts(FT_Handle, 300, 300)
                If port_status <> FT_ERRORS.FT_OK Then GoTo err_routine

                port_status = FT_SetLatencyTimer(FT_Handle, 3)
                If port_status <> FT_ERRORS.FT_OK Then GoTo err_routine

                ' The success path exits before err_routine, so the handle stays open for the
                ' caller's exchange.
                Open_Port_For_smart_display_Communications = FT_ERRORS.FT_OK
                Exit Function
            End If
        End If

err_routine:
        ' After the first failure, the error is cleared and control jumps back to retry_open for
        ' one more full attempt. The FT_INVALID_HANDLE set here is overwritten by the FT_Close at
        ' retry_open.
        If first_attempt Then
            first_attempt = False
            Err.Clear()
            port_status = FT_ERRORS.FT_INVALID_HANDLE
            GoTo retry_open
        End If

        ' After the second failure, close errors are ignored and the function returns port_status
        ' as the last step assigned it.
        On Error Resume Next
        FT_Close(FT_Handle)
        Open_Port_For_smart_display_Communications = port_status
    End Function


    ''' <summary>
    ''' Sends ByteArray and waits for one reply frame from device_address, making up to four
    ''' attempts. When a frame passes HART_CRC_PASS, ByteArray is resized and overwritten with it:
    ''' address at 0, function at 1, count or code at 2, data from 3. The module ftStatus is then
    ''' returned. If no good frame arrives, ByteArray still holds the request and FT_TIMEOUT is
    ''' returned. Each attempt waits 50 ms, then polls until 2.5 s after that, so four empty
    ''' attempts take about 10.2 s.
    ''' </summary>
    Function Send_smart_display_block_Message(ByRef ByteArray() As Byte, ByVal flag_crc_errors As Boolean, ByVal device_address As Byte) As FT_ERRORS

        On Error GoTo err_routine

        Dim reply_deadline As Decimal
        ' Frame assembly buffer. A frame holds 3 header bytes, at most 255 data bytes (no_bytes is
        ' a Byte) and two trailing bytes, so at most 260 bytes, within the 281 here.
        Dim my_data(280) As Byte
        Dim my_retry As Byte
        Dim j As Integer
        Dim message_found As Boolean
        Dim bytes_available As Long
        Dim RxBuffer(280) As Byte


        Dim RxState As COMMS_RX_STATE
        Dim RxByteCount As Integer
        Dim byterx As Byte
        Dim k As Integer
        Dim buffer_count As Integer
        Dim no_bytes As Byte
        ' Four attempts in total. The counter drops after each failed attempt, and another attempt
        ' runs while it is still above zero.
        my_retry = 4
RetryLoop:
        System.Threading.Thread.Sleep(50)
        ' The deadline is in seconds from the Stopwatch timestamp. The 2.5 s window starts before
        ' the request is sent, so it includes the 250 ms pause below.
        reply_deadline = System.Diagnostics.Stopwatch.GetTimestamp() / System.Diagnostics.Stopwatch.Frequency + 2.5

        message_found = False
        bytes_available = 0
        byterx = 0
        buffer_count = 0
        ' Parser state is reset once per attempt, not once per read. A frame split across several
        ' FT_Read_Bytes calls is therefore still assembled.
        RxState = COMMS_RX_STATE.WAITING
        ' The status of the send is not checked; it is overwritten by the polling calls below.
        ftStatus = SendOutBytesDirect(ByteArray)


        ' The two pauses give the device 250 ms to start answering before polling begins.
        d2xx.Sleep(200)
        d2xx.Sleep(50)


        ' Ends at the deadline or as soon as message_found is set. It is set both when a good frame
        ' is accepted and when a bad CRC is reported with flag_crc_errors True.
        Do While ((System.Diagnostics.Stopwatch.GetTimestamp() / System.Diagnostics.Stopwatch.Frequency < reply_deadline) And (message_found = False))

            ' bytes_available becomes the number of bytes waiting in the receive queue.
            ftStatus = FT_GetQueueStatus(FT_Handle, bytes_available)
            ' When the queue is empty, the loop polls again straight away without sleeping until
            ' the deadline.
            If bytes_available <> 0 Then
                ' Asks for up to 262 bytes into RxBuffer. bytes_available is reused as the count
                ' of bytes read, which the loop below walks.
                ftStatus = FT_Read_Bytes(FT_Handle, RxBuffer(0), 262, bytes_available)


                For j = 0 To bytes_available - 1
                    byterx = RxBuffer(j)


                    Select Case RxState

                        Case COMMS_RX_STATE.WAITING
                            ' Bytes before one equal to device_address are discarded. That byte
                            ' starts a new frame at index 0 and resets both counters.
                            If byterx = device_address Then
                                buffer_count = 0
                                my_data(buffer_count) = byterx
                                buffer_count += 1
                                RxState = COMMS_RX_STATE.GET_FUNCTION
                                RxByteCount = 0
                                k = 0
                            End If

                        Case COMMS_RX_STATE.GET_FUNCTION
                            my_data(buffer_count) = byterx
                            buffer_count += 1
                            ' A function byte above 127, with the high bit set, announces a short
                            ' frame: one code byte, then two CRC bytes. Otherwise a count byte and
                            ' that many data bytes follow. Example: a function byte of 129 gives a
                            ' 5-byte frame of address, 129, code and two CRC bytes.
                            If byterx > 127 Then
                                RxState = COMMS_RX_STATE.GET_CODE
                            Else
                                RxState = COMMS_RX_STATE.NO_BYTES
                            End If

                        ' The code byte lands at index 2, which is the position write commands
                        ' test for the value 1.
                        Case COMMS_RX_STATE.GET_CODE
                            my_data(buffer_count) = byterx
                            buffer_count += 1
                            RxState = COMMS_RX_STATE.GET_CRC_LOW


                        Case COMMS_RX_STATE.NO_BYTES
                            ' For a normal frame the count lands at index 2, and data starts at
                            ' index 3.
                            no_bytes = byterx
                            my_data(buffer_count) = byterx
                            buffer_count += 1
                            RxState = COMMS_RX_STATE.GET_BYTES

                        ' Stores no_bytes data bytes, then one more byte through the Else branch,
                        ' which is the first CRC byte. The state then goes straight to
                        ' GET_CRC_HIGH. Example: with a count of 2, indices 3 and 4 are data, 5
                        ' and 6 are the CRC bytes, and buffer_count ends at 7.
                        Case COMMS_RX_STATE.GET_BYTES

                            If RxByteCount < no_bytes Then
                                RxByteCount = RxByteCount + 1
                                my_data(buffer_count) = byterx
                                buffer_count += 1
                            Else
                                my_data(buffer_count) = byterx
                                buffer_count += 1
                                RxState = COMMS_RX_STATE.GET_CRC_HIGH
                            End If

                        ' Reached only from the short-frame path after the code byte.
                        Case COMMS_RX_STATE.GET_CRC_LOW
                            my_data(buffer_count) = byterx
                            buffer_count += 1
                            RxState = COMMS_RX_STATE.GET_CRC_HIGH

                        Case COMMS_RX_STATE.GET_CRC_HIGH
                            my_data(buffer_count) = byterx
                            buffer_count += 1
                            RxState = COMMS_RX_STATE.ENGAGED
                            ' Checks the CRC over the buffer_count bytes assembled. On failure
                            ' with flag_crc_errors False, the state stays ENGAGED, so every later
                            ' byte in this attempt is ignored and the deadline then triggers a
                            ' retry. Every call in this module passes False.
                            If HART_CRC_PASS(my_data, buffer_count) = False Then
                                If flag_crc_errors = False Then
                                    message_found = False
                                Else
                                    ftStatus = FT_ERRORS.FT_IO_ERROR
                                    message_found = True
                                End If

                            Else
                                ' Resized to the exact frame length. In the count-2 example,
                                ' ByteArray becomes indices 0..6.
                                ReDim ByteArray(buffer_count - 1)

                                For k = 0 To UBound(ByteArray)
                                    ByteArray(k) = my_data(k)
                                Next

                                ' Setting the flag ends the polling loop at its next test, even if
                                ' more bytes remain in the current read.
                                message_found = True
                            End If

                        ' A frame has been judged, so any remaining bytes of this attempt are
                        ' dropped.
                        Case COMMS_RX_STATE.ENGAGED

                    End Select
                Next
            End If
        Loop

        ' The result is the module ftStatus, last set by FT_GetQueueStatus or FT_Read_Bytes, or
        ' FT_IO_ERROR for a reported CRC failure.
        If message_found = True Then
            Send_smart_display_block_Message = ftStatus
            Exit Function
        End If

        my_retry -= 1
        If my_retry > 0 Then
            ' Both driver queues are purged before resending, so leftovers of a late or corrupt
            ' reply are not parsed on the next attempt. RetryCounter goes up once per resend, at
            ' most three times per call.
            ftStatus = FT_Purge(FT_Handle, FT_PURGE_TX Or FT_PURGE_RX)
            RetryCounter += 1
            GoTo RetryLoop
        Else

            ' After the fourth empty attempt, the port is left open and closing is left to the
            ' caller.
            Send_smart_display_block_Message = FT_ERRORS.FT_TIMEOUT
            Exit Function
        End If


        Exit Function

' A runtime error returns FT_IO_ERROR and closes the port here, unlike the timeout path.
err_routine:
        If Err.Number <> 0 Then Send_smart_display_block_Message = FT_ERRORS.FT_IO_ERROR

        Close_Port_smart_display()
        Exit Function
    End Function


    ''' <summary>
    ''' Reads 80 bytes from device address 0 and decodes them as 20 floats into
    ''' DM600_PROCESS_DATA.DATA. A reply other than COMMAND_COMPLETE reports FT_INVALID_PARAMETER
    ''' rather than FT_IO_ERROR.
    ''' </summary>
    Function Command_READ_SMART_DISPLAY_PROCESS(ByVal dSerial As String, ByVal device_address As Byte) As FT_ERRORS
        On Error GoTo err_routine

        Dim my_data(3) As Byte

        Dim j As Byte
        'rEAD CALIBRATION

        ftStatus = Open_Port_For_smart_display_Communications(dSerial)

        If ftStatus = FT_ERRORS.FT_OK Then

            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.READ_DATA, 80, 0, my_data, True)

            If ftStatus = FT_ERRORS.FT_OK Then

                ftStatus = Send_smart_display_block_Message(ByteArray:=my_data, flag_crc_errors:=False, device_address:=device_address)

                If ftStatus = FT_ERRORS.FT_OK Then
                    If my_data(1) <> COMMAND_RESPONSE.COMMAND_COMPLETE Then
                        ftStatus = FT_ERRORS.FT_INVALID_PARAMETER
                    Else


                        ' Float j is reply bytes 3 + 4j to 6 + 4j. j = 19 ends at byte 82, the
                        ' last of 3 + 80. j is a Byte, which is enough for 0 to 19.
                        For j = 0 To 19
                            DM600_PROCESS_DATA.DATA(j) = TransferByteArray2Float(3 + 4 * j, my_data)
                        Next

                    End If
                End If


            End If
        End If

        Command_READ_SMART_DISPLAY_PROCESS = ftStatus

        Close_Port_smart_display()

        Exit Function

err_routine:
        If Err.Number <> 0 Then Command_READ_SMART_DISPLAY_PROCESS = FT_ERRORS.FT_IO_ERROR
        Close_Port_smart_display()
    End Function


    ''' <summary>
    ''' Loads a configuration from an XML file into DM600_config. DataSet.ReadXml creates tables
    ''' from the file, and the code picks them by position: 1 for the title, 2 for limits and range,
    ''' 3 to 5 for the input bytes, 6 for the second limit pair, 7 for units, 9 for C1..C44 and 10
    ''' to 13 for single values. There is no error handler, so a missing table, row or column raises
    ''' to the caller.
    ''' </summary>
    Sub get_DM600_input_xml(ByVal filename_input As String)

        Dim mydataset As New DataSet
        Dim i, j As Integer

        Dim xml_settings As New XmlReaderSettings
        ' With DTD processing prohibited and no resolver, the reader does not process a DTD and
        ' does not fetch external resources named in the file.
        xml_settings.DtdProcessing = DtdProcessing.Prohibit
        xml_settings.XmlResolver = Nothing
        Using xml_reader As XmlReader = XmlReader.Create(filename_input, xml_settings)
            mydataset.ReadXml(xml_reader)
        End Using


        ' A file that yields no tables leaves DM600_config untouched.
        If mydataset.Tables.Count > 0 Then

            ' One pass runs per row of table 0, and the same row index is used in every other
            ' table, so tables 1 to 13 each need at least as many rows. Each pass overwrites the
            ' same DM600_config fields, so with several rows the last accepted row wins.
            For i = 0 To mydataset.Tables(0).Rows.Count - 1

                ' A RANGE of 5 or more is rejected with a message box, and nothing from that row
                ' is copied.
                If mydataset.Tables(2).Rows(i)("RANGE") < 5 Then


                    DM600_config.title = mydataset.Tables(1).Rows(i)("NAME")
                    ' InvariantCulture parses "." as the decimal separator whatever the machine's
                    ' culture. Index 1 takes the high limit and index 0 the low.
                    DM600_config.config_input_float(1) = Convert.ToDecimal(mydataset.Tables(2).Rows(i)("HIGH_LIMIT"), CultureInfo.InvariantCulture)
                    DM600_config.config_input_float(0) = Convert.ToDecimal(mydataset.Tables(2).Rows(i)("LOW_LIMIT"), CultureInfo.InvariantCulture)

                    ' config_input_byte holds Integers, so each converted Decimal is narrowed on
                    ' assignment, with halves rounded to the even integer.
                    DM600_config.config_input_byte(3) = Convert.ToDecimal(mydataset.Tables(2).Rows(i)("RANGE"), CultureInfo.InvariantCulture)
                    DM600_config.config_input_byte(0) = Convert.ToDecimal(mydataset.Tables(3).Rows(i)("TYPE"), CultureInfo.InvariantCulture)
                    DM600_config.config_input_byte(1) = Convert.ToDecimal(mydataset.Tables(4).Rows(i)("ORDER"), CultureInfo.InvariantCulture)
                    DM600_config.config_input_byte(2) = Convert.ToDecimal(mydataset.Tables(5).Rows(i)("SEGMENT"), CultureInfo.InvariantCulture)

                    ' The second limit pair comes from table 6: index 3 high and index 2 low.
                    DM600_config.config_input_float(3) = Convert.ToDecimal(mydataset.Tables(6).Rows(i)("HIGH_LIMIT"), CultureInfo.InvariantCulture)
                    DM600_config.config_input_float(2) = Convert.ToDecimal(mydataset.Tables(6).Rows(i)("LOW_LIMIT"), CultureInfo.InvariantCulture)

                    DM600_config.units = mydataset.Tables(7).Rows(i)("NAME")


                    ' fp is cleared first, so positions the file does not set, such as fp(47), go
                    ' out as zero on the next write.
                    For j = 0 To 47
                        DM600_config.fp(j) = 0
                    Next

                    ' Column Cn fills fp(n-1), so C1..C44 land in fp(0)..fp(43).
                    For j = 1 To 44
                        DM600_config.fp(j - 1) = Convert.ToDecimal(mydataset.Tables(9).Rows(i)("C" & j.ToString), CultureInfo.InvariantCulture)
                    Next

                    ' fp(43) was just filled from C44 and is overwritten here with table 10's
                    ' VALUE, which is the value kept.
                    DM600_config.fp(43) = Convert.ToDecimal(mydataset.Tables(10).Rows(i)("VALUE"), CultureInfo.InvariantCulture)
                    DM600_config.fp(44) = Convert.ToDecimal(mydataset.Tables(11).Rows(i)("VALUE"), CultureInfo.InvariantCulture)
                    DM600_config.fp(45) = Convert.ToDecimal(mydataset.Tables(12).Rows(i)("VALUE"), CultureInfo.InvariantCulture)
                    DM600_config.fp(46) = Convert.ToDecimal(mydataset.Tables(13).Rows(i)("VALUE"), CultureInfo.InvariantCulture)

                Else
                    MessageBox.Show("ERROR")

                End If

            Next

        End If

    End Sub

    ''' <summary>
    ''' Sends function code 20 with a 50-byte count. The payload holds the ecodin_date string in
    ''' bytes 0..7, the ecodin_time string in 8..15 and the ecodin_Day byte at 16. The reply must
    ''' carry 1 at index 2.
    ''' </summary>
    Function Command_SYNC_DM600_RTC(ByVal dSerial As String, ByVal device_address As Byte) As FT_ERRORS

        On Error GoTo err_routine
        Dim my_data() As Byte
        Dim j As Long

        ReDim my_data(50)

        For j = 0 To 7
            LoadString2ByteArray(ecodin_date, 8, 0, my_data)
        Next
        For j = 0 To 7
            LoadString2ByteArray(ecodin_time, 8, 8, my_data)
        Next

        ' Bytes 17..50 of the 51-byte buffer stay zero.
        my_data(16) = ecodin_Day

        ftStatus = Open_Port_For_smart_display_Communications(dSerial)

        If ftStatus = FT_ERRORS.FT_OK Then
            ftStatus = Build_block_message(device_address, 20, 50, 0, my_data, False)

            If ftStatus = FT_ERRORS.FT_OK Then

                ftStatus = Send_smart_display_block_Message(ByteArray:=my_data, flag_crc_errors:=False, device_address:=device_address)

                If ftStatus = FT_ERRORS.FT_OK Then
                    If ftStatus = FT_ERRORS.FT_OK Then
                        If my_data(2) <> 1 Then
                            ftStatus = FT_ERRORS.FT_IO_ERROR
                        End If
                    End If
                End If
            End If
        End If

        Close_Port_smart_display()

        Command_SYNC_DM600_RTC = ftStatus


        Exit Function

err_routine:
        If Err.Number <> 0 Then Command_SYNC_DM600_RTC = FT_ERRORS.FT_IO_ERROR
        Close_Port_smart_display()

    End Function

    ''' <summary>
    ''' Reads 6 bytes at 48*34 = 1632 into smart_display_tag_manifest.log_time_now only, leaving
    ''' every other manifest field alone.
    ''' </summary>
    Function Command_READ_DM600_TIME(ByVal dSerial As String, ByVal device_address As Byte) As FT_ERRORS

        On Error GoTo err_routine
        Dim my_data(3) As Byte


        ftStatus = Open_Port_For_smart_display_Communications(dSerial)

        If ftStatus = FT_ERRORS.FT_OK Then

            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.READ_DATA, 6, 48 * 34, my_data, True)

            If ftStatus = FT_ERRORS.FT_OK Then

                ftStatus = Send_smart_display_block_Message(ByteArray:=my_data, flag_crc_errors:=False, device_address:=device_address)

                If ftStatus = FT_ERRORS.FT_OK Then
                    If my_data(1) <> COMMAND_RESPONSE.COMMAND_COMPLETE Then
                        ftStatus = FT_ERRORS.FT_INVALID_PARAMETER
                    Else
                        ' Seconds come first here (reply byte 3) and year last (byte 8), the
                        ' reverse of the manifest layout at 115..120.
                        smart_display_tag_manifest.log_time_now.seconds = my_data(3)
                        smart_display_tag_manifest.log_time_now.minutes = my_data(4)
                        smart_display_tag_manifest.log_time_now.hours = my_data(5)
                        smart_display_tag_manifest.log_time_now.day = my_data(6)
                        smart_display_tag_manifest.log_time_now.month = my_data(7)
                        smart_display_tag_manifest.log_time_now.year = my_data(8)

                    End If
                End If


            End If
        End If

        Command_READ_DM600_TIME = ftStatus

        Close_Port_smart_display()

        Exit Function

err_routine:
        If Err.Number <> 0 Then Command_READ_DM600_TIME = FT_ERRORS.FT_IO_ERROR
        Close_Port_smart_display()

    End Function


    ''' <summary>
    ''' Sends RATE as a two-byte integer in bytes 0..1, with function code 30 and a 4-byte count.
    ''' After a runtime error it closes the port and also calls RaiseError.
    ''' </summary>
    Function Command_DM600_UPDATE_LOG_RATE(ByVal dSerial As String, ByVal RATE As Integer, ByVal device_address As Byte) As FT_ERRORS

        On Error GoTo err_routine
        Dim my_data(35) As Byte


        TransfertwoByteInterger2ByteArray(RATE, 0, my_data)

        ftStatus = Open_Port_For_smart_display_Communications(dSerial)

        If ftStatus = FT_ERRORS.FT_OK Then
            ftStatus = Build_block_message(device_address, 30, 4, 0, my_data, False)

            If ftStatus = FT_ERRORS.FT_OK Then

                ftStatus = Send_smart_display_block_Message(ByteArray:=my_data, flag_crc_errors:=False, device_address:=device_address)

                If ftStatus = FT_ERRORS.FT_OK Then


                    ftStatus = Is_Error(my_data)
                    If ftStatus = FT_ERRORS.FT_OK Then
                        If my_data(2) <> 1 Then
                            ftStatus = FT_ERRORS.FT_FAILED_TO_WRITE_DEVICE
                        End If
                    End If
                End If
            End If
        End If

        Command_DM600_UPDATE_LOG_RATE = ftStatus

        Close_Port_smart_display()

        Exit Function

err_routine:
        If Err.Number <> 0 Then Command_DM600_UPDATE_LOG_RATE = FT_ERRORS.FT_IO_ERROR
        Close_Port_smart_display()
        RaiseError(Err.Number, Err.Description, "Update Rate Error", "")


    End Function


    ''' <summary>
    ''' Reads No_logs records of 10 bytes each into smart_display_Log_buffer in 240-byte blocks,
    ''' opening and closing the port once per block. The device address goes up by 1 per block
    ''' (memory_address + k), while the buffer offset goes up by 240. A failed block leaves its part
    ''' of the buffer unchanged and the loop continues. ftStatus after the loop is that of the last
    ''' block; with No_logs = 0 no block runs and ftStatus keeps its earlier value.
    ''' </summary>
    Function Command_READ_DM600_LOG_DATA(ByVal dSerial As String, ByVal device_address As Byte, ByVal memory_address As Integer, ByVal No_logs As Integer) As FT_ERRORS

        On Error GoTo err_routine

        Dim my_data(3) As Byte

        Dim j, k As Integer
        Dim no_blocks As Integer
        Dim page_address As Integer

        ' The count is rounded up to whole blocks. Example: No_logs = 100 gives (1000 + 239) \ 240
        ' = 5. The loop then runs k = 0 to 4, five blocks or 1200 bytes.
        no_blocks = (No_logs * 10 + 239) \ 240

        For k = 0 To no_blocks - 1

            ftStatus = Open_Port_For_smart_display_Communications(dSerial)

            ' Block k fills buffer bytes k*240 to k*240 + 239. For example, block 4 fills
            ' 960..1199.
            page_address = k * 240
            ' Reset to four bytes before each block, discarding the previous reply.
            ReDim my_data(3)
            If ftStatus = FT_ERRORS.FT_OK Then

                ' Always asks for 240 bytes, even for the last, partly used block, so the buffer
                ' receives whole blocks.
                ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.READ_DATA, 240, memory_address + k, my_data, True)

                If ftStatus = FT_ERRORS.FT_OK Then

                    ftStatus = Send_smart_display_block_Message(ByteArray:=my_data, flag_crc_errors:=False, device_address:=device_address)

                    If ftStatus = FT_ERRORS.FT_OK Then
                        If my_data(1) <> COMMAND_RESPONSE.COMMAND_COMPLETE Then
                            ftStatus = FT_ERRORS.FT_IO_ERROR
                        Else
                            ' Copies data bytes 3..242 of the reply. A reply with fewer than 243
                            ' bytes raises and ends the whole transfer with FT_IO_ERROR.
                            For j = 0 To 239
                                smart_display_Log_buffer(j + page_address) = my_data(3 + j)
                            Next
                        End If
                    End If
                End If

            End If

            Close_Port_smart_display()
        Next

        ' The port was already closed inside the loop; Close_Port_smart_display ignores errors, so
        ' repeating it changes nothing.
        Close_Port_smart_display()

        Command_READ_DM600_LOG_DATA = ftStatus
        Exit Function

err_routine:
        If Err.Number <> 0 Then Command_READ_DM600_LOG_DATA = FT_ERRORS.FT_IO_ERROR
        Close_Port_smart_display()

    End Function


    ''' <summary>
    ''' Reads 160 bytes at 50188 and unpacks every field of smart_display_tag_manifest. This
    ''' function closes with Close_Port instead of Close_Port_smart_display.
    ''' </summary>
    Function Command_READ_DM600_LOG_MANIFEST(ByVal dSerial As String, ByVal device_address As Byte) As FT_ERRORS
        On Error GoTo err_routine

        Dim my_data(3) As Byte

        ftStatus = Open_Port_For_smart_display_Communications(dSerial)

        If ftStatus = FT_ERRORS.FT_OK Then

            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.READ_DATA, 160, 50188, my_data, True)

            If ftStatus = FT_ERRORS.FT_OK Then

                ftStatus = Send_smart_display_block_Message(ByteArray:=my_data, flag_crc_errors:=False, device_address:=device_address)

                If ftStatus = FT_ERRORS.FT_OK Then
                    If my_data(1) <> COMMAND_RESPONSE.COMMAND_COMPLETE Then
                        ftStatus = FT_ERRORS.FT_INVALID_PARAMETER
                    Else


                        ' ID is at 3..4, and Tag_No and web_address take 24 bytes each at 5..28
                        ' and 29..52. Ten two-byte integers and two single bytes follow across
                        ' 53..74, then eight floats at 75..106. Two integers take 107..110 and
                        ' four password bytes 111..114.
                        smart_display_tag_manifest.ID = TransferByteArray2twoByteInterger(3, my_data)
                        smart_display_tag_manifest.Tag_No = TransferByteArray2String(5, 28, my_data, False, False)
                        smart_display_tag_manifest.web_address = TransferByteArray2String(29, 52, my_data, False, False)
                        smart_display_tag_manifest.log_pointer = TransferByteArray2twoByteInterger(53, my_data)
                        smart_display_tag_manifest.Log_Rate = TransferByteArray2twoByteInterger(55, my_data)
                        smart_display_tag_manifest.Log_Type = TransferByteArray2twoByteInterger(57, my_data)
                        smart_display_tag_manifest.model = TransferByteArray2twoByteInterger(59, my_data)
                        smart_display_tag_manifest.sensor = TransferByteArray2twoByteInterger(61, my_data)
                        smart_display_tag_manifest.battery = TransferByteArray2twoByteInterger(63, my_data)
                        ' Single bytes sit between battery (63..64) and log_full (67..68).
                        smart_display_tag_manifest.delayed_start = my_data(65)
                        smart_display_tag_manifest.delayed_start_state = my_data(66)
                        smart_display_tag_manifest.log_full = TransferByteArray2twoByteInterger(67, my_data)
                        smart_display_tag_manifest.Log_rollover = TransferByteArray2twoByteInterger(69, my_data)
                        smart_display_tag_manifest.file_No_Logs = TransferByteArray2twoByteInterger(71, my_data)
                        smart_display_tag_manifest.Max_Logs = TransferByteArray2twoByteInterger(73, my_data)
                        smart_display_tag_manifest.latitude = TransferByteArray2Float(75, my_data)
                        smart_display_tag_manifest.longitude = TransferByteArray2Float(79, my_data)
                        smart_display_tag_manifest.low_PV_range = TransferByteArray2Float(83, my_data)
                        smart_display_tag_manifest.high_PV_range = TransferByteArray2Float(87, my_data)
                        smart_display_tag_manifest.min_PV_range = TransferByteArray2Float(91, my_data)
                        smart_display_tag_manifest.max_PV_range = TransferByteArray2Float(95, my_data)
                        smart_display_tag_manifest.float_1 = TransferByteArray2Float(99, my_data)
                        smart_display_tag_manifest.PV = TransferByteArray2Float(103, my_data)
                        smart_display_tag_manifest.no_logs = TransferByteArray2twoByteInterger(107, my_data)
                        smart_display_tag_manifest.spare_int = TransferByteArray2twoByteInterger(109, my_data)
                        smart_display_tag_manifest.password_byte_0 = my_data(111)
                        smart_display_tag_manifest.password_byte_1 = my_data(112)
                        smart_display_tag_manifest.password_byte_2 = my_data(113)
                        smart_display_tag_manifest.password_byte_3 = my_data(114)
                        ' Five six-byte times follow from 115 in the order log_time_now,
                        ' start_time, stop_time, min_log_time, max_log_time. Each is stored as
                        ' day, month, year, hours, minutes, seconds.
                        smart_display_tag_manifest.log_time_now.day = my_data(115)
                        smart_display_tag_manifest.log_time_now.month = my_data(116)
                        smart_display_tag_manifest.log_time_now.year = my_data(117)
                        smart_display_tag_manifest.log_time_now.hours = my_data(118)
                        smart_display_tag_manifest.log_time_now.minutes = my_data(119)
                        smart_display_tag_manifest.log_time_now.seconds = my_data(120)
                        smart_display_tag_manifest.start_time.day = my_data(121)
                        smart_display_tag_manifest.start_time.month = my_data(122)
                        smart_display_tag_manifest.start_time.year = my_data(123)
                        smart_display_tag_manifest.start_time.hours = my_data(124)
                        smart_display_tag_manifest.start_time.minutes = my_data(125)
                        smart_display_tag_manifest.start_time.seconds = my_data(126)
                        smart_display_tag_manifest.stop_time.day = my_data(127)
                        smart_display_tag_manifest.stop_time.month = my_data(128)
                        smart_display_tag_manifest.stop_time.year = my_data(129)
                        smart_display_tag_manifest.stop_time.hours = my_data(130)
                        smart_display_tag_manifest.stop_time.minutes = my_data(131)
                        smart_display_tag_manifest.stop_time.seconds = my_data(132)
                        smart_display_tag_manifest.min_log_time.day = my_data(133)
                        smart_display_tag_manifest.min_log_time.month = my_data(134)
                        smart_display_tag_manifest.min_log_time.year = my_data(135)
                        smart_display_tag_manifest.min_log_time.hours = my_data(136)
                        smart_display_tag_manifest.min_log_time.minutes = my_data(137)
                        smart_display_tag_manifest.min_log_time.seconds = my_data(138)
                        smart_display_tag_manifest.max_log_time.day = my_data(139)
                        smart_display_tag_manifest.max_log_time.month = my_data(140)
                        smart_display_tag_manifest.max_log_time.year = my_data(141)
                        smart_display_tag_manifest.max_log_time.hours = my_data(142)
                        smart_display_tag_manifest.max_log_time.minutes = my_data(143)
                        smart_display_tag_manifest.max_log_time.seconds = my_data(144)
                        ' A 10-byte unit string fills 145..154, and delayed_start_time follows at
                        ' 155..160.
                        smart_display_tag_manifest.log_unit_string = TransferByteArray2String(145, 154, my_data, False, False)

                        smart_display_tag_manifest.delayed_start_time.day = my_data(155)
                        smart_display_tag_manifest.delayed_start_time.month = my_data(156)
                        smart_display_tag_manifest.delayed_start_time.year = my_data(157)
                        smart_display_tag_manifest.delayed_start_time.hours = my_data(158)
                        smart_display_tag_manifest.delayed_start_time.minutes = my_data(159)
                        smart_display_tag_manifest.delayed_start_time.seconds = my_data(160)


                    End If
                End If


            End If
        End If

        Command_READ_DM600_LOG_MANIFEST = ftStatus

        Close_Port()

        Exit Function

err_routine:
        If Err.Number <> 0 Then Command_READ_DM600_LOG_MANIFEST = FT_ERRORS.FT_IO_ERROR
        Close_Port()
    End Function

    ''' <summary>
    ''' Sends CLEAR_MAX_MIN with a 4-byte count and an all-zero payload. The reply must carry 1 at
    ''' index 2, otherwise FT_IO_ERROR.
    ''' </summary>
    Function Command_CLR_DM600_MAXMIN(ByVal dSerial As String, ByVal device_address As Byte) As FT_ERRORS

        On Error GoTo err_routine
        Dim my_data() As Byte

        ReDim my_data(20)

        ftStatus = Open_Port_For_smart_display_Communications(dSerial)


        If ftStatus = FT_ERRORS.FT_OK Then
            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.CLEAR_MAX_MIN, 4, 0, my_data, False)

            If ftStatus = FT_ERRORS.FT_OK Then

                ftStatus = Send_smart_display_block_Message(ByteArray:=my_data, flag_crc_errors:=False, device_address:=device_address)

                If ftStatus = FT_ERRORS.FT_OK Then
                    If ftStatus = FT_ERRORS.FT_OK Then
                        If my_data(2) <> 1 Then
                            ftStatus = FT_ERRORS.FT_IO_ERROR
                        End If
                    End If
                End If
            End If
        End If

        Close_Port_smart_display()

        Command_CLR_DM600_MAXMIN = ftStatus


        Exit Function

err_routine:
        If Err.Number <> 0 Then Command_CLR_DM600_MAXMIN = FT_ERRORS.FT_IO_ERROR
        Close_Port_smart_display()

    End Function

    ''' <summary>
    ''' Same exchange as Command_CLR_DM600_MAXMIN, with the CLEAR_LATCHED_RELAYS function code.
    ''' </summary>
    Function Command_CLR_DM600_LATCHED_RELAYS(ByVal dSerial As String, ByVal device_address As Byte) As FT_ERRORS

        On Error GoTo err_routine
        Dim my_data() As Byte

        ReDim my_data(20)

        ftStatus = Open_Port_For_smart_display_Communications(dSerial)


        If ftStatus = FT_ERRORS.FT_OK Then
            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.CLEAR_LATCHED_RELAYS, 4, 0, my_data, False)

            If ftStatus = FT_ERRORS.FT_OK Then

                ftStatus = Send_smart_display_block_Message(ByteArray:=my_data, flag_crc_errors:=False, device_address:=device_address)

                If ftStatus = FT_ERRORS.FT_OK Then
                    If ftStatus = FT_ERRORS.FT_OK Then
                        If my_data(2) <> 1 Then
                            ftStatus = FT_ERRORS.FT_IO_ERROR
                        End If
                    End If
                End If
            End If
        End If

        Close_Port_smart_display()

        Command_CLR_DM600_LATCHED_RELAYS = ftStatus


        Exit Function

err_routine:
        If Err.Number <> 0 Then Command_CLR_DM600_LATCHED_RELAYS = FT_ERRORS.FT_IO_ERROR
        Close_Port_smart_display()

    End Function

    ''' <summary>
    ''' Passes handle 0 to FT_Close and sets dHandle to 0, ignoring any error. It then pauses 10 ms
    ''' before whatever open comes next. It returns no value, and callers use it only as a
    ''' statement.
    ''' </summary>
    Function Close_Port_smart_display()
        On Error Resume Next

        Dim close_status As FT_ERRORS
        close_status = FT_Close(0)
        dHandle = 0
        System.Threading.Thread.Sleep(10)
    End Function


    ''' <summary>
    ''' Reads the same first block as Command_READ_SMART_DISPLAY_CONFIG. It then reads a 68-byte
    ''' combined outputs and flags block at 53484, and eleven message strings split over 224 bytes
    ''' at 53552 (messages 0..5) and 192 bytes at 53744 (messages 6..10). Only the fourth block's
    ''' status is returned.
    ''' </summary>
    Function Command_READ_SMART_DISPLAY_DM650_CONFIG(ByVal dSerial As String, ByVal device_address As Byte) As FT_ERRORS
        On Error GoTo err_routine

        Dim my_data(0) As Byte

        Dim j As Long
        'rEAD CALIBRATION
        ftStatus = Open_Port_For_smart_display_Communications(dSerial)

        If ftStatus = FT_ERRORS.FT_OK Then

            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.READ_DATA, 236, 53248, my_data, True)

            If ftStatus = FT_ERRORS.FT_OK Then

                ftStatus = Send_smart_display_block_Message(ByteArray:=my_data, flag_crc_errors:=False, device_address:=device_address)

                If ftStatus = FT_ERRORS.FT_OK Then
                    If my_data(1) <> COMMAND_RESPONSE.COMMAND_COMPLETE Then
                        ftStatus = FT_ERRORS.FT_IO_ERROR
                    Else


                        For j = 0 To 47
                            DM600_config.fp(j) = TransferByteArray2Float(j * 4 + 3, my_data)
                        Next

                        For j = 0 To 3
                            DM600_config.config_input_float(j) = TransferByteArray2Float(195 + j * 4, my_data)
                        Next

                        For j = 0 To 3
                            DM600_config.config_input_byte(j) = TransferByteArray2twoByteInterger(211 + j * 2, my_data)
                        Next
                        DM600_config.title = TransferByteArray2String(219, 234, my_data, False, False)
                        DM600_config.units = TransferByteArray2String(235, 238, my_data, False, False)

                    End If
                End If


            End If
        End If

        Close_Port_smart_display()

        'rEAD outputs config
        ReDim my_data(0)
        ftStatus = Open_Port_For_smart_display_Communications(dSerial)

        If ftStatus = FT_ERRORS.FT_OK Then

            ' The 68 bytes decode as follows. Two floats fill reply 3..10, four integers 11..18
            ' and seven message floats 19..46. Then come three 8-byte groups: alerts 47..54,
            ' message A 55..62 and message B 63..70.
            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.READ_DATA, 68, 53484, my_data, True)

            If ftStatus = FT_ERRORS.FT_OK Then

                ftStatus = Send_smart_display_block_Message(ByteArray:=my_data, flag_crc_errors:=False, device_address:=device_address)

                If ftStatus = FT_ERRORS.FT_OK Then
                    If my_data(1) <> COMMAND_RESPONSE.COMMAND_COMPLETE Then
                        ftStatus = FT_ERRORS.FT_IO_ERROR
                    Else


                        For j = 0 To 1
                            DM600_config.floats(j) = TransferByteArray2Float(j * 4 + 3, my_data)
                        Next
                        For j = 0 To 3
                            ' Integer j sits at 11 + j*2, directly after the two floats.
                            DM600_config.int(j) = TransferByteArray2twoByteInterger(11 + j * 2, my_data)
                        Next

                        For j = 0 To 6
                            DM600_config.display_message_float(j) = TransferByteArray2Float((j * 4) + 19, my_data)
                        Next
                        For j = 0 To 7
                            DM600_config.display_alert(j) = Not (my_data(47 + j) = 0)
                        Next
                        For j = 0 To 7
                            DM600_config.display_messageA_on(j) = my_data(55 + j)
                        Next
                        For j = 0 To 7
                            DM600_config.display_messageB_on(j) = my_data(63 + j)
                        Next

                    End If
                End If


            End If
        End If

        Close_Port_smart_display()

        'READ DISP DATA
        ReDim my_data(0)
        ftStatus = Open_Port_For_smart_display_Communications(dSerial)

        If ftStatus = FT_ERRORS.FT_OK Then

            ' Six 32-byte messages fill reply 3..194 of this 224-byte block.
            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.READ_DATA, 224, 53552, my_data, True)

            If ftStatus = FT_ERRORS.FT_OK Then

                ftStatus = Send_smart_display_block_Message(ByteArray:=my_data, flag_crc_errors:=False, device_address:=device_address)

                If ftStatus = FT_ERRORS.FT_OK Then
                    If my_data(1) <> COMMAND_RESPONSE.COMMAND_COMPLETE Then
                        ftStatus = FT_ERRORS.FT_IO_ERROR
                    Else

                        For j = 0 To 5
                            DM600_config.display_message(j) = TransferByteArray2String(3 + j * 32, 34 + j * 32, my_data, False, False)
                        Next
                    End If
                End If

            End If
        End If

        Close_Port_smart_display()

        'READ DISP DATA
        ReDim my_data(0)
        ftStatus = Open_Port_For_smart_display_Communications(dSerial)

        If ftStatus = FT_ERRORS.FT_OK Then

            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.READ_DATA, 192, 53744, my_data, True)

            If ftStatus = FT_ERRORS.FT_OK Then

                ftStatus = Send_smart_display_block_Message(ByteArray:=my_data, flag_crc_errors:=False, device_address:=device_address)

                If ftStatus = FT_ERRORS.FT_OK Then
                    If my_data(1) <> COMMAND_RESPONSE.COMMAND_COMPLETE Then
                        ftStatus = FT_ERRORS.FT_IO_ERROR
                    Else

                        ' Five more messages land in display_message(6) to (10), so that array
                        ' needs at least 11 entries.
                        For j = 0 To 4
                            DM600_config.display_message(j + 6) = TransferByteArray2String(3 + j * 32, 34 + j * 32, my_data, False, False)
                        Next

                    End If
                End If

            End If
        End If

        Command_READ_SMART_DISPLAY_DM650_CONFIG = ftStatus

        Close_Port_smart_display()

        Exit Function

err_routine:
        If Err.Number <> 0 Then Command_READ_SMART_DISPLAY_DM650_CONFIG = FT_ERRORS.FT_IO_ERROR
        Close_Port_smart_display()


    End Function

    ''' <summary>
    ''' Writes the same four regions that Command_READ_SMART_DISPLAY_DM650_CONFIG reads, packed at
    ''' offsets 3 below the reply positions. Only the last block's status is returned.
    ''' </summary>
    Function Command_WRITE_SMART_DM650_DISPLAY_CONFIG(ByVal dSerial As String, ByVal device_address As Byte) As FT_ERRORS
        On Error GoTo err_routine
        Dim my_data() As Byte
        Dim j As Long

        ReDim my_data(250)
        For j = 0 To 47
            LoadFloat2ByteArray(DM600_config.fp(j), j * 4, my_data)
        Next

        For j = 0 To 3
            LoadFloat2ByteArray(DM600_config.config_input_float(j), 192 + j * 4, my_data)
        Next

        For j = 0 To 3
            TransfertwoByteInterger2ByteArray(DM600_config.config_input_byte(j), 208 + j * 2, my_data)
        Next

        LoadString2ByteArray(DM600_config.title, 16, 216, my_data)
        LoadString2ByteArray(DM600_config.units, 4, 232, my_data)

        ftStatus = Open_Port_For_smart_display_Communications(dSerial)

        If ftStatus = FT_ERRORS.FT_OK Then
            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.WRITE_DATA, 236, 53248, my_data, False)

            If ftStatus = FT_ERRORS.FT_OK Then

                ftStatus = Send_smart_display_block_Message(ByteArray:=my_data, flag_crc_errors:=False, device_address:=device_address)

                If ftStatus = FT_ERRORS.FT_OK Then
                    If ftStatus = FT_ERRORS.FT_OK Then
                        If my_data(2) <> 1 Then
                            ftStatus = FT_ERRORS.FT_IO_ERROR
                        End If
                    End If
                End If
            End If
        End If

        Close_Port_smart_display()

        'write  outputs
        ReDim my_data(108)


        ' The 68 bytes sent to 53484 are packed as follows. Floats fill 0..7, integers 8..15 and
        ' message floats 16..43. Alerts take 44..51, message A 52..59 and message B 60..67.
        For j = 0 To 1
            LoadFloat2ByteArray(DM600_config.floats(j), j * 4, my_data)
        Next
        For j = 0 To 3
            TransfertwoByteInterger2ByteArray(DM600_config.int(j), 8 + j * 2, my_data)
        Next

        For j = 0 To 6
            LoadFloat2ByteArray(DM600_config.display_message_float(j), 16 + j * 4, my_data)
        Next

        For j = 0 To 7
            ' As in the DM600 write, True goes out as 255 and False as 0.
            my_data(44 + j) = CByte(DM600_config.display_alert(j))
        Next

        For j = 0 To 7
            my_data(52 + j) = DM600_config.display_messageA_on(j)
        Next
        For j = 0 To 7
            my_data(60 + j) = DM600_config.display_messageB_on(j)
        Next


        ftStatus = Open_Port_For_smart_display_Communications(dSerial)

        If ftStatus = FT_ERRORS.FT_OK Then
            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.WRITE_DATA, 68, 53484, my_data, False)

            If ftStatus = FT_ERRORS.FT_OK Then

                ftStatus = Send_smart_display_block_Message(ByteArray:=my_data, flag_crc_errors:=False, device_address:=device_address)


                If ftStatus = FT_ERRORS.FT_OK Then
                    ftStatus = Is_Error(my_data)
                    If ftStatus = FT_ERRORS.FT_OK Then
                        If my_data(2) <> 1 Then
                            ftStatus = FT_ERRORS.FT_FAILED_TO_WRITE_DEVICE
                        End If
                    End If
                End If

            End If
        End If

        Close_Port_smart_display()

        'write disp data
        ReDim my_data(250)
        ' Six messages occupy 0..191 of the 224 bytes sent. Bytes 192..223 go out as zero from the
        ' fresh ReDim.
        For j = 0 To 5
            LoadString2ByteArray(DM600_config.display_message(j), 32, j * 32, my_data)
        Next

        ftStatus = Open_Port_For_smart_display_Communications(dSerial)

        If ftStatus = FT_ERRORS.FT_OK Then
            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.WRITE_DATA, 224, 53552, my_data, False)

            If ftStatus = FT_ERRORS.FT_OK Then

                ftStatus = Send_smart_display_block_Message(ByteArray:=my_data, flag_crc_errors:=False, device_address:=device_address)


                If ftStatus = FT_ERRORS.FT_OK Then
                    ftStatus = Is_Error(my_data)
                    If ftStatus = FT_ERRORS.FT_OK Then
                        If my_data(2) <> 1 Then
                            ftStatus = FT_ERRORS.FT_FAILED_TO_WRITE_DEVICE
                        End If
                    End If
                End If

            End If
        End If

        Close_Port_smart_display()

        'write disp data
        ReDim my_data(250)
        ' Messages 6..10 go to 0..159 of the 192 bytes sent, and the rest are zero.
        For j = 0 To 4
            LoadString2ByteArray(DM600_config.display_message(j + 6), 32, j * 32, my_data)
        Next

        ftStatus = Open_Port_For_smart_display_Communications(dSerial)

        If ftStatus = FT_ERRORS.FT_OK Then
            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.WRITE_DATA, 192, 53744, my_data, False)

            If ftStatus = FT_ERRORS.FT_OK Then

                ftStatus = Send_smart_display_block_Message(ByteArray:=my_data, flag_crc_errors:=False, device_address:=device_address)


                If ftStatus = FT_ERRORS.FT_OK Then
                    ftStatus = Is_Error(my_data)
                    If ftStatus = FT_ERRORS.FT_OK Then
                        If my_data(2) <> 1 Then
                            ftStatus = FT_ERRORS.FT_FAILED_TO_WRITE_DEVICE
                        End If
                    End If
                End If

            End If
        End If


        Command_WRITE_SMART_DM650_DISPLAY_CONFIG = ftStatus

        Exit Function

err_routine:
        If Err.Number <> 0 Then Command_WRITE_SMART_DM650_DISPLAY_CONFIG = FT_ERRORS.FT_IO_ERROR
        Close_Port_smart_display()

    End Function

    ''' <summary>
    ''' Writes a 170-byte block at 50188, the manifest address, with only ID set in bytes 0..1.
    ''' Every other byte of the block comes from the zero-filled ReDim and is sent as zero.
    ''' </summary>
    Function Command_WRITE_SMART_DISPLAY_PASSKEY(ByVal dSerial As String, ByVal device_address As Byte) As FT_ERRORS
        On Error GoTo err_routine

        Dim my_data() As Byte


        ReDim my_data(250)

        TransfertwoByteInterger2ByteArray(smart_display_tag_manifest.ID, 0, my_data)

        ftStatus = Open_Port_For_smart_display_Communications(dSerial)

        If ftStatus = FT_ERRORS.FT_OK Then

            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.WRITE_DATA, 170, 50188, my_data, False)

            If ftStatus = FT_ERRORS.FT_OK Then

                ftStatus = Send_smart_display_block_Message(ByteArray:=my_data, flag_crc_errors:=False, device_address:=device_address)

                If ftStatus = FT_ERRORS.FT_OK Then
                    If ftStatus = FT_ERRORS.FT_OK Then
                        If my_data(2) <> 1 Then
                            ftStatus = FT_ERRORS.FT_IO_ERROR
                        End If
                    End If
                End If
            End If
        End If

        Close_Port_smart_display()

        Command_WRITE_SMART_DISPLAY_PASSKEY = ftStatus

        Exit Function

err_routine:
        If Err.Number <> 0 Then Command_WRITE_SMART_DISPLAY_PASSKEY = FT_ERRORS.FT_IO_ERROR
        Close_Port_smart_display()


    End Function

    ''' <summary>
    ''' Packs smart_display_tag_manifest into the manifest block at 50188 and sends 170 bytes. Field
    ''' offsets are 3 below where Command_READ_DM600_LOG_MANIFEST decodes them. For example, ID is
    ''' at 0 here and at 3 in the reply, and the unit string is at 142 here and at 145 there.
    ''' </summary>
    Function Command_WRITE_SMART_DISPLAY_MANIFEST(ByVal dSerial As String, ByVal device_address As Byte) As FT_ERRORS
        On Error GoTo err_routine

        Dim my_data() As Byte


        ReDim my_data(250)

        TransfertwoByteInterger2ByteArray(smart_display_tag_manifest.ID, 0, my_data)
        ' Both strings are packed to 24 bytes, the same widths the manifest read takes.
        LoadString2ByteArray(smart_display_tag_manifest.Tag_No, 24, 2, my_data)
        LoadString2ByteArray(smart_display_tag_manifest.web_address, 24, 26, my_data)

        TransfertwoByteInterger2ByteArray(smart_display_tag_manifest.log_pointer, 50, my_data)
        TransfertwoByteInterger2ByteArray(smart_display_tag_manifest.Log_Rate, 52, my_data)
        TransfertwoByteInterger2ByteArray(smart_display_tag_manifest.Log_Type, 54, my_data)
        TransfertwoByteInterger2ByteArray(smart_display_tag_manifest.model, 56, my_data)
        TransfertwoByteInterger2ByteArray(smart_display_tag_manifest.sensor, 58, my_data)
        TransfertwoByteInterger2ByteArray(smart_display_tag_manifest.battery, 60, my_data)
        my_data(62) = smart_display_tag_manifest.delayed_start
        my_data(63) = smart_display_tag_manifest.delayed_start_state
        TransfertwoByteInterger2ByteArray(smart_display_tag_manifest.log_full, 64, my_data)
        TransfertwoByteInterger2ByteArray(smart_display_tag_manifest.Log_rollover, 66, my_data)
        TransfertwoByteInterger2ByteArray(smart_display_tag_manifest.no_logs, 68, my_data)
        TransfertwoByteInterger2ByteArray(smart_display_tag_manifest.Max_Logs, 70, my_data)

        ' Eight four-byte floats fill 72..103.
        LoadFloat2ByteArray(smart_display_tag_manifest.latitude, 72, my_data)
        LoadFloat2ByteArray(smart_display_tag_manifest.longitude, 76, my_data)

        LoadFloat2ByteArray(smart_display_tag_manifest.low_PV_range, 80, my_data)
        LoadFloat2ByteArray(smart_display_tag_manifest.high_PV_range, 84, my_data)
        LoadFloat2ByteArray(smart_display_tag_manifest.min_PV_range, 88, my_data)
        LoadFloat2ByteArray(smart_display_tag_manifest.max_PV_range, 92, my_data)
        LoadFloat2ByteArray(smart_display_tag_manifest.float_1, 96, my_data)
        LoadFloat2ByteArray(smart_display_tag_manifest.PV, 100, my_data)

        TransfertwoByteInterger2ByteArray(smart_display_tag_manifest.no_logs, 104, my_data)
        TransfertwoByteInterger2ByteArray(smart_display_tag_manifest.spare_int, 106, my_data)

        ' Four password bytes fill 108..111, then the times follow.
        my_data(108) = smart_display_tag_manifest.password_byte_0
        my_data(109) = smart_display_tag_manifest.password_byte_1
        my_data(110) = smart_display_tag_manifest.password_byte_2
        my_data(111) = smart_display_tag_manifest.password_byte_3
        ' Times are packed day, month, year, hours, minutes, seconds, six bytes each, from 112 to
        ' 141.
        my_data(112) = smart_display_tag_manifest.log_time_now.day
        my_data(113) = smart_display_tag_manifest.log_time_now.month
        my_data(114) = smart_display_tag_manifest.log_time_now.year
        my_data(115) = smart_display_tag_manifest.log_time_now.hours
        my_data(116) = smart_display_tag_manifest.log_time_now.minutes
        my_data(117) = smart_display_tag_manifest.log_time_now.seconds
        my_data(118) = smart_display_tag_manifest.start_time.day
        my_data(119) = smart_display_tag_manifest.start_time.month
        my_data(120) = smart_display_tag_manifest.start_time.year
        my_data(121) = smart_display_tag_manifest.start_time.hours
        my_data(122) = smart_display_tag_manifest.start_time.minutes
        my_data(123) = smart_display_tag_manifest.start_time.seconds
        my_data(124) = smart_display_tag_manifest.stop_time.day
        my_data(125) = smart_display_tag_manifest.stop_time.month
        my_data(126) = smart_display_tag_manifest.stop_time.year
        my_data(127) = smart_display_tag_manifest.stop_time.hours
        my_data(128) = smart_display_tag_manifest.stop_time.minutes
        my_data(129) = smart_display_tag_manifest.stop_time.seconds
        my_data(130) = smart_display_tag_manifest.min_log_time.day
        my_data(131) = smart_display_tag_manifest.min_log_time.month
        my_data(132) = smart_display_tag_manifest.min_log_time.year
        my_data(133) = smart_display_tag_manifest.min_log_time.hours
        my_data(134) = smart_display_tag_manifest.min_log_time.minutes
        my_data(135) = smart_display_tag_manifest.min_log_time.seconds
        my_data(136) = smart_display_tag_manifest.max_log_time.day
        my_data(137) = smart_display_tag_manifest.max_log_time.month
        my_data(138) = smart_display_tag_manifest.max_log_time.year
        my_data(139) = smart_display_tag_manifest.max_log_time.hours
        my_data(140) = smart_display_tag_manifest.max_log_time.minutes
        my_data(141) = smart_display_tag_manifest.max_log_time.seconds

        LoadString2ByteArray(smart_display_tag_manifest.log_unit_string, 10, 142, my_data)

        my_data(152) = smart_display_tag_manifest.delayed_start_time.day
        my_data(153) = smart_display_tag_manifest.delayed_start_time.month
        my_data(154) = smart_display_tag_manifest.delayed_start_time.year
        my_data(155) = smart_display_tag_manifest.delayed_start_time.hours
        my_data(156) = smart_display_tag_manifest.delayed_start_time.minutes
        my_data(157) = smart_display_tag_manifest.delayed_start_time.seconds

        ' Bytes 158..169 of the 170 sent are left at zero.
        ftStatus = Open_Port_For_smart_display_Communications(dSerial)

        If ftStatus = FT_ERRORS.FT_OK Then

            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.WRITE_DATA, 170, 50188, my_data, False)

            If ftStatus = FT_ERRORS.FT_OK Then

                ftStatus = Send_smart_display_block_Message(ByteArray:=my_data, flag_crc_errors:=False, device_address:=device_address)

                If ftStatus = FT_ERRORS.FT_OK Then
                    If ftStatus = FT_ERRORS.FT_OK Then
                        If my_data(2) <> 1 Then
                            ftStatus = FT_ERRORS.FT_IO_ERROR
                        End If
                    End If
                End If
            End If
        End If

        Close_Port_smart_display()

        Command_WRITE_SMART_DISPLAY_MANIFEST = ftStatus

        Exit Function

err_routine:
        If Err.Number <> 0 Then Command_WRITE_SMART_DISPLAY_MANIFEST = FT_ERRORS.FT_IO_ERROR
        Close_Port_smart_display()


    End Function


    ''' <summary>
    ''' Same exchange as Command_CLR_DM600_MAXMIN, using the NEW_LOG function code.
    ''' </summary>
    Function Command_CLR_DM600_log(ByVal dSerial As String, ByVal device_address As Byte) As FT_ERRORS

        On Error GoTo err_routine
        Dim my_data() As Byte

        ReDim my_data(20)

        ftStatus = Open_Port_For_smart_display_Communications(dSerial)


        If ftStatus = FT_ERRORS.FT_OK Then
            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.NEW_LOG, 4, 0, my_data, False)

            If ftStatus = FT_ERRORS.FT_OK Then

                ftStatus = Send_smart_display_block_Message(ByteArray:=my_data, flag_crc_errors:=False, device_address:=device_address)

                If ftStatus = FT_ERRORS.FT_OK Then
                    If ftStatus = FT_ERRORS.FT_OK Then
                        If my_data(2) <> 1 Then
                            ftStatus = FT_ERRORS.FT_IO_ERROR
                        End If
                    End If
                End If
            End If
        End If

        Close_Port_smart_display()

        Command_CLR_DM600_log = ftStatus


        Exit Function

err_routine:
        If Err.Number <> 0 Then Command_CLR_DM600_log = FT_ERRORS.FT_IO_ERROR
        Close_Port_smart_display()

    End Function


    ''' <summary>
    ''' Reads 114 bytes from the caller's memory_address into DM600_CAL. Eight in_cal floats fill
    ''' reply 3..34 and eight out_cal floats 35..66. Two 24-byte arrays take 67..90 and 91..114,
    ''' then calibration_stage sits at 115 and software_version at 116. After an error it closes the
    ''' port and calls RaiseError, as well as returning FT_IO_ERROR.
    ''' </summary>
    Function Command_READ_SMART_DISPLAY_CAL(ByVal dSerial As String, ByVal device_address As Byte, ByVal memory_address As Integer) As FT_ERRORS
        On Error GoTo err_routine

        Dim my_data(3) As Byte

        Dim j As Long

        ftStatus = Open_Port_For_smart_display_Communications(dSerial)

        If ftStatus = FT_ERRORS.FT_OK Then

            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.READ_DATA, 114, memory_address, my_data, True)

            If ftStatus = FT_ERRORS.FT_OK Then

                ftStatus = Send_smart_display_block_Message(ByteArray:=my_data, flag_crc_errors:=False, device_address:=device_address)

                If ftStatus = FT_ERRORS.FT_OK Then

                    If my_data(1) <> COMMAND_RESPONSE.COMMAND_COMPLETE Then
                        ftStatus = FT_ERRORS.FT_IO_ERROR
                    Else


                        DM600_CAL.in_cal(0) = TransferByteArray2Float(3, my_data)
                        DM600_CAL.in_cal(1) = TransferByteArray2Float(7, my_data)
                        DM600_CAL.in_cal(2) = TransferByteArray2Float(11, my_data)
                        DM600_CAL.in_cal(3) = TransferByteArray2Float(15, my_data)
                        DM600_CAL.in_cal(4) = TransferByteArray2Float(19, my_data)
                        DM600_CAL.in_cal(5) = TransferByteArray2Float(23, my_data)
                        DM600_CAL.in_cal(6) = TransferByteArray2Float(27, my_data)
                        DM600_CAL.in_cal(7) = TransferByteArray2Float(31, my_data)
                        DM600_CAL.out_cal(0) = TransferByteArray2Float(35, my_data)
                        DM600_CAL.out_cal(1) = TransferByteArray2Float(39, my_data)
                        DM600_CAL.out_cal(2) = TransferByteArray2Float(43, my_data)
                        DM600_CAL.out_cal(3) = TransferByteArray2Float(47, my_data)
                        DM600_CAL.out_cal(4) = TransferByteArray2Float(51, my_data)
                        DM600_CAL.out_cal(5) = TransferByteArray2Float(55, my_data)
                        DM600_CAL.out_cal(6) = TransferByteArray2Float(59, my_data)
                        DM600_CAL.out_cal(7) = TransferByteArray2Float(63, my_data)

                        For j = 0 To 23
                            DM600_CAL.First_Line_CalBox(j) = my_data(j + 67)
                        Next

                        For j = 0 To 23
                            DM600_CAL.Final_Line_CalBox(j) = my_data(j + 91)
                        Next

                        DM600_CAL.calibration_stage = my_data(115)
                        DM600_CAL.software_version = my_data(116)

                    End If
                End If
            End If
        End If

        Command_READ_SMART_DISPLAY_CAL = ftStatus

        Close_Port()

        Exit Function

err_routine:
        If Err.Number <> 0 Then Command_READ_SMART_DISPLAY_CAL = FT_ERRORS.FT_IO_ERROR
        Close_Port()
        RaiseError(Err.Number, Err.Description, "Command READ_CHANNEL_CAL", "")


    End Function
    ''' <summary>
    ''' Sends PRESET as a four-byte float in bytes 0..3, with a 4-byte count at address 0. Is_Error
    ''' must pass and the reply must carry 1 at index 2, otherwise FT_FAILED_TO_WRITE_DEVICE. After
    ''' an error it calls RaiseError.
    ''' </summary>
    Function Command_DM600_PRESET_ADDRESS_OUTPUT(ByVal dSerial As String, ByVal PRESET As Single, ByVal device_address As Byte) As FT_ERRORS
        On Error GoTo err_routine
        Dim my_data(3) As Byte

        LoadFloat2ByteArray(PRESET, 0, my_data)

        ftStatus = Open_Port_For_smart_display_Communications(dSerial)

        If ftStatus = FT_ERRORS.FT_OK Then


            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.PRESET, 4, 0, my_data, False)

            If ftStatus = FT_ERRORS.FT_OK Then

                ftStatus = Send_smart_display_block_Message(ByteArray:=my_data, flag_crc_errors:=False, device_address:=device_address)

                If ftStatus = FT_ERRORS.FT_OK Then
                    ftStatus = Is_Error(my_data)
                    If ftStatus = FT_ERRORS.FT_OK Then
                        If my_data(2) <> 1 Then
                            ftStatus = FT_ERRORS.FT_FAILED_TO_WRITE_DEVICE
                        End If
                    End If
                End If
            End If
        End If

        Command_DM600_PRESET_ADDRESS_OUTPUT = ftStatus

        Close_Port()

        Exit Function

err_routine:
        If Err.Number <> 0 Then Command_DM600_PRESET_ADDRESS_OUTPUT = FT_ERRORS.FT_IO_ERROR
        Close_Port()
        RaiseError(Err.Number, Err.Description, "cal error", "")

    End Function

    ''' <summary>
    ''' Same exchange as the preset, but with CAL_OUT and the caller's start_address as the device
    ''' address.
    ''' </summary>
    Function Command_DM600_WRITE_ADDRESS_OUTPUT_CAL(ByVal dSerial As String, ByVal MA_CAL As Single, ByVal start_address As Long, ByVal device_address As Byte) As FT_ERRORS
        On Error GoTo err_routine
        Dim my_data(3) As Byte

        LoadFloat2ByteArray(MA_CAL, 0, my_data)

        ftStatus = Open_Port_For_smart_display_Communications(dSerial)

        If ftStatus = FT_ERRORS.FT_OK Then
            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.CAL_OUT, 4, start_address, my_data, False)

            If ftStatus = FT_ERRORS.FT_OK Then

                ftStatus = Send_smart_display_block_Message(ByteArray:=my_data, flag_crc_errors:=False, device_address:=device_address)

                If ftStatus = FT_ERRORS.FT_OK Then
                    ftStatus = Is_Error(my_data)
                    If ftStatus = FT_ERRORS.FT_OK Then
                        If my_data(2) <> 1 Then
                            ftStatus = FT_ERRORS.FT_FAILED_TO_WRITE_DEVICE
                        End If
                    End If
                End If
            End If
        End If

        Command_DM600_WRITE_ADDRESS_OUTPUT_CAL = ftStatus

        Close_Port()

        Exit Function

err_routine:
        If Err.Number <> 0 Then Command_DM600_WRITE_ADDRESS_OUTPUT_CAL = FT_ERRORS.FT_IO_ERROR
        Close_Port()
        RaiseError(Err.Number, Err.Description, "Command Output CAL", "")

    End Function

    ''' <summary>
    ''' Sends CAL_POINT as the only payload byte (count 1) with SELF_CAL_INPUT. A failed
    ''' acknowledgement reports FT_IO_ERROR here, not FT_FAILED_TO_WRITE_DEVICE.
    ''' </summary>
    Function Command_SMART_DISPLAY_SELF_CAL_ADDRESS_INPUT_POINT(ByVal dSerial As String, ByVal CAL_POINT As Byte, ByVal device_address As Byte) As FT_ERRORS
        On Error GoTo err_routine
        Dim my_data(3) As Byte

        my_data(0) = CAL_POINT

        ftStatus = Open_Port_For_smart_display_Communications(dSerial)

        If ftStatus = FT_ERRORS.FT_OK Then
            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.SELF_CAL_INPUT, 1, 0, my_data, False)

            If ftStatus = FT_ERRORS.FT_OK Then

                ftStatus = Send_smart_display_block_Message(ByteArray:=my_data, flag_crc_errors:=False, device_address:=device_address)

                If ftStatus = FT_ERRORS.FT_OK Then
                    ftStatus = Is_Error(my_data)
                    If ftStatus = FT_ERRORS.FT_OK Then
                        If my_data(2) <> 1 Then
                            ftStatus = FT_ERRORS.FT_IO_ERROR
                        End If
                    End If
                End If
            End If
        End If

        Command_SMART_DISPLAY_SELF_CAL_ADDRESS_INPUT_POINT = ftStatus

        Close_Port_smart_display()

        Exit Function

err_routine:
        If Err.Number <> 0 Then Command_SMART_DISPLAY_SELF_CAL_ADDRESS_INPUT_POINT = FT_ERRORS.FT_IO_ERROR
        Close_Port_smart_display()
        RaiseError(Err.Number, Err.Description, "error doing  Command_SELF_CAL_INPUT", "")

    End Function

    ''' <summary>
    ''' Same one-byte exchange as Command_SMART_DISPLAY_SELF_CAL_ADDRESS_INPUT_POINT, carrying
    ''' SIGNAL_CODE with the SET_SIGNAL function code.
    ''' </summary>
    Function Command_SMART_DISPLAY_SET_SIGNAL(ByVal dSerial As String, ByVal SIGNAL_CODE As Byte, ByVal device_address As Byte) As FT_ERRORS
        On Error GoTo err_routine
        Dim my_data(3) As Byte

        my_data(0) = SIGNAL_CODE

        ftStatus = Open_Port_For_smart_display_Communications(dSerial)

        If ftStatus = FT_ERRORS.FT_OK Then
            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.SET_SIGNAL, 1, 0, my_data, False)

            If ftStatus = FT_ERRORS.FT_OK Then

                ftStatus = Send_smart_display_block_Message(ByteArray:=my_data, flag_crc_errors:=False, device_address:=device_address)

                If ftStatus = FT_ERRORS.FT_OK Then
                    ftStatus = Is_Error(my_data)
                    If ftStatus = FT_ERRORS.FT_OK Then
                        If my_data(2) <> 1 Then
                            ftStatus = FT_ERRORS.FT_IO_ERROR
                        End If
                    End If
                End If
            End If
        End If

        Command_SMART_DISPLAY_SET_SIGNAL = ftStatus

        Close_Port_smart_display()

        Exit Function

err_routine:
        If Err.Number <> 0 Then Command_SMART_DISPLAY_SET_SIGNAL = FT_ERRORS.FT_IO_ERROR
        Close_Port_smart_display()
        RaiseError(Err.Number, Err.Description, "error doing  Command_SELF_CAL_INPUT", "")

    End Function

#End Region


#Region "DM6x0PM calibration"
    ''' <summary>
    ''' Reads 64 bytes from memory_address into DM6x0PM_CORRECTION: 14 floats at reply 3..58, and
    ''' segments_correction at 59.
    ''' </summary>
    Function Command_READ_DM6x0PM_DISPLAY_CORRECTION(ByVal dSerial As String, ByVal device_address As Byte, ByVal memory_address As Integer) As FT_ERRORS
        On Error GoTo err_routine

        Dim my_data(3) As Byte


        ftStatus = Open_Port_For_smart_display_Communications(dSerial)

        If ftStatus = FT_ERRORS.FT_OK Then

            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.READ_DATA, 64, memory_address, my_data, True)

            If ftStatus = FT_ERRORS.FT_OK Then

                ftStatus = Send_smart_display_block_Message(ByteArray:=my_data, flag_crc_errors:=False, device_address:=device_address)

                If ftStatus = FT_ERRORS.FT_OK Then

                    If my_data(1) <> COMMAND_RESPONSE.COMMAND_COMPLETE Then
                        ftStatus = FT_ERRORS.FT_IO_ERROR
                    Else


                        DM6x0PM_CORRECTION.calibration_correction(0) = TransferByteArray2Float(3, my_data)
                        DM6x0PM_CORRECTION.calibration_correction(1) = TransferByteArray2Float(7, my_data)
                        DM6x0PM_CORRECTION.calibration_correction(2) = TransferByteArray2Float(11, my_data)
                        DM6x0PM_CORRECTION.calibration_correction(3) = TransferByteArray2Float(15, my_data)
                        DM6x0PM_CORRECTION.calibration_correction(4) = TransferByteArray2Float(19, my_data)
                        DM6x0PM_CORRECTION.calibration_correction(5) = TransferByteArray2Float(23, my_data)
                        DM6x0PM_CORRECTION.calibration_correction(6) = TransferByteArray2Float(27, my_data)
                        DM6x0PM_CORRECTION.calibration_correction(7) = TransferByteArray2Float(31, my_data)
                        DM6x0PM_CORRECTION.calibration_correction(8) = TransferByteArray2Float(35, my_data)
                        DM6x0PM_CORRECTION.calibration_correction(9) = TransferByteArray2Float(39, my_data)
                        DM6x0PM_CORRECTION.calibration_correction(10) = TransferByteArray2Float(43, my_data)
                        DM6x0PM_CORRECTION.calibration_correction(11) = TransferByteArray2Float(47, my_data)
                        DM6x0PM_CORRECTION.calibration_correction(12) = TransferByteArray2Float(51, my_data)
                        DM6x0PM_CORRECTION.calibration_correction(13) = TransferByteArray2Float(55, my_data)

                        DM6x0PM_CORRECTION.segments_correction = my_data(59)

                    End If
                End If
            End If
        End If

        Command_READ_DM6x0PM_DISPLAY_CORRECTION = ftStatus

        Close_Port()

        Exit Function

err_routine:
        If Err.Number <> 0 Then Command_READ_DM6x0PM_DISPLAY_CORRECTION = FT_ERRORS.FT_IO_ERROR
        Close_Port()
        RaiseError(Err.Number, Err.Description, "Command READ DM6x0PM Correction", "")

    End Function

    ''' <summary>
    ''' Packs the 14 floats into 0..55 and segments_correction at 56. It writes to the fixed address
    ''' 25 * 256 = 6400, whatever address the matching read used.
    ''' </summary>
    Function Command_WRITE_DM6x0PM_DISPLAY_CORRECTION(ByVal dSerial As String, ByVal device_address As Byte) As FT_ERRORS

        On Error GoTo err_routine
        Dim my_data() As Byte
        Dim j As Long

        ReDim my_data(80)
        For j = 0 To 13
            LoadFloat2ByteArray(DM6x0PM_CORRECTION.calibration_correction(j), j * 4, my_data)
        Next

        my_data(56) = DM6x0PM_CORRECTION.segments_correction

        ftStatus = Open_Port_For_smart_display_Communications(dSerial)

        If ftStatus = FT_ERRORS.FT_OK Then
            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.WRITE_DATA, 64, 25 * 256, my_data, False)

            If ftStatus = FT_ERRORS.FT_OK Then

                ftStatus = Send_smart_display_block_Message(ByteArray:=my_data, flag_crc_errors:=False, device_address:=device_address)


                If ftStatus = FT_ERRORS.FT_OK Then
                    If ftStatus = FT_ERRORS.FT_OK Then
                        If my_data(2) <> 1 Then
                            ftStatus = FT_ERRORS.FT_IO_ERROR
                        End If
                    End If
                End If
            End If
        End If

        Close_Port_smart_display()

        Command_WRITE_DM6x0PM_DISPLAY_CORRECTION = ftStatus


        Exit Function

err_routine:
        If Err.Number <> 0 Then Command_WRITE_DM6x0PM_DISPLAY_CORRECTION = FT_ERRORS.FT_IO_ERROR
        Close_Port_smart_display()

    End Function

    ''' <summary>
    ''' Writes one four-byte float to mem_address, using the PRESET function code with a 4-byte
    ''' count.
    ''' </summary>
    Function Command_WRITE_DM6x0PM_FLOAT(ByVal dSerial As String, ByVal device_address As Byte, ByVal mem_address As Integer, ByVal value As Decimal) As FT_ERRORS
        On Error GoTo err_routine
        Dim my_data() As Byte

        ReDim my_data(4)

        LoadFloat2ByteArray(value, 0, my_data)

        ftStatus = Open_Port_For_smart_display_Communications(dSerial)

        If ftStatus = FT_ERRORS.FT_OK Then
            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.PRESET, 4, mem_address, my_data, False)

            If ftStatus = FT_ERRORS.FT_OK Then

                ftStatus = Send_smart_display_block_Message(ByteArray:=my_data, flag_crc_errors:=False, device_address:=device_address)


                If ftStatus = FT_ERRORS.FT_OK Then
                    If ftStatus = FT_ERRORS.FT_OK Then
                        If my_data(2) <> 1 Then
                            ftStatus = FT_ERRORS.FT_IO_ERROR
                        End If
                    End If
                End If
            End If
        End If

        Close_Port_smart_display()

        Command_WRITE_DM6x0PM_FLOAT = ftStatus

        Exit Function

err_routine:
        If Err.Number <> 0 Then Command_WRITE_DM6x0PM_FLOAT = FT_ERRORS.FT_IO_ERROR
        Close_Port_smart_display()


    End Function

    ''' <summary>
    ''' Same as Command_WRITE_DM6x0PM_FLOAT, but sends a two-byte integer with a 2-byte count.
    ''' </summary>
    Function Command_WRITE_DM6x0PM_INT(ByVal dSerial As String, ByVal device_address As Byte, ByVal mem_address As Integer, ByVal value As Decimal) As FT_ERRORS
        On Error GoTo err_routine
        Dim my_data() As Byte

        ReDim my_data(4)

        Dim k As Integer
        ' Assigning the Decimal to an Integer rounds halves to even: 2.5 becomes 2 and 3.5 becomes
        ' 4. A value outside the Integer range raises and returns FT_IO_ERROR.
        k = value

        TransfertwoByteInterger2ByteArray(k, 0, my_data)
        value = k

        ftStatus = Open_Port_For_smart_display_Communications(dSerial)

        If ftStatus = FT_ERRORS.FT_OK Then
            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.PRESET, 2, mem_address, my_data, False)

            If ftStatus = FT_ERRORS.FT_OK Then

                ftStatus = Send_smart_display_block_Message(ByteArray:=my_data, flag_crc_errors:=False, device_address:=device_address)


                If ftStatus = FT_ERRORS.FT_OK Then
                    If ftStatus = FT_ERRORS.FT_OK Then
                        If my_data(2) <> 1 Then
                            ftStatus = FT_ERRORS.FT_IO_ERROR
                        End If
                    End If
                End If
            End If
        End If

        Close_Port_smart_display()

        Command_WRITE_DM6x0PM_INT = ftStatus

        Exit Function

err_routine:
        If Err.Number <> 0 Then Command_WRITE_DM6x0PM_INT = FT_ERRORS.FT_IO_ERROR
        Close_Port_smart_display()


    End Function

#End Region

#Region "DM650LP"
    ''' <summary>
    ''' Reads four blocks like Command_READ_SMART_DISPLAY_CONFIG, but the first asks for 240 bytes
    ''' and the last for 248. The last block also carries the DM650LP process and total unit
    ''' strings.
    ''' </summary>
    Function Command_READ_DM650LP_DISPLAY_CONFIG(ByVal dSerial As String, ByVal device_address As Byte) As FT_ERRORS
        On Error GoTo err_routine

        Dim my_data(0) As Byte

        Dim j As Long
        'rEAD CALIBRATION
        ftStatus = Open_Port_For_smart_display_Communications(dSerial)

        If ftStatus = FT_ERRORS.FT_OK Then

            ' 240 bytes are requested, although the decoded fields end at reply byte 238.
            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.READ_DATA, 240, 53248, my_data, True)

            If ftStatus = FT_ERRORS.FT_OK Then

                ftStatus = Send_smart_display_block_Message(ByteArray:=my_data, flag_crc_errors:=False, device_address:=device_address)

                If ftStatus = FT_ERRORS.FT_OK Then
                    If my_data(1) <> COMMAND_RESPONSE.COMMAND_COMPLETE Then
                        ftStatus = FT_ERRORS.FT_IO_ERROR
                    Else


                        For j = 0 To 47
                            DM600_config.fp(j) = TransferByteArray2Float(j * 4 + 3, my_data)
                        Next

                        For j = 0 To 3
                            DM600_config.config_input_float(j) = TransferByteArray2Float(195 + j * 4, my_data)
                        Next

                        For j = 0 To 3
                            DM600_config.config_input_byte(j) = TransferByteArray2twoByteInterger(211 + j * 2, my_data)
                        Next
                        DM600_config.title = TransferByteArray2String(219, 234, my_data, False, False)
                        DM600_config.units = TransferByteArray2String(235, 238, my_data, False, False)

                    End If
                End If


            End If
        End If

        Close_Port_smart_display()

        'rEAD outputs config
        ReDim my_data(0)
        ftStatus = Open_Port_For_smart_display_Communications(dSerial)

        If ftStatus = FT_ERRORS.FT_OK Then

            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.READ_DATA, 96, 53484, my_data, True)

            If ftStatus = FT_ERRORS.FT_OK Then

                ftStatus = Send_smart_display_block_Message(ByteArray:=my_data, flag_crc_errors:=False, device_address:=device_address)

                If ftStatus = FT_ERRORS.FT_OK Then
                    If my_data(1) <> COMMAND_RESPONSE.COMMAND_COMPLETE Then
                        ftStatus = FT_ERRORS.FT_IO_ERROR
                    Else


                        For j = 0 To 15
                            DM600_config.floats(j) = TransferByteArray2Float(j * 4 + 3, my_data)
                        Next
                        For j = 0 To 15
                            DM600_config.int(j) = TransferByteArray2twoByteInterger(67 + j * 2, my_data)
                        Next

                    End If
                End If


            End If
        End If

        Close_Port_smart_display()

        'RD outputs
        ReDim my_data(0)
        ftStatus = Open_Port_For_smart_display_Communications(dSerial)

        If ftStatus = FT_ERRORS.FT_OK Then

            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.READ_DATA, 79, 53580, my_data, True)

            If ftStatus = FT_ERRORS.FT_OK Then

                ftStatus = Send_smart_display_block_Message(ByteArray:=my_data, flag_crc_errors:=False, device_address:=device_address)

                If ftStatus = FT_ERRORS.FT_OK Then
                    If my_data(1) <> COMMAND_RESPONSE.COMMAND_COMPLETE Then
                        ftStatus = FT_ERRORS.FT_IO_ERROR
                    Else

                        For j = 0 To 6
                            DM600_config.display_message_float(j) = TransferByteArray2Float((j * 4) + 3, my_data)
                        Next
                        For j = 0 To 7
                            DM600_config.display_alert(j) = Not (my_data(31 + j) = 0)
                        Next
                        For j = 0 To 7
                            DM600_config.display_temperature_on(j) = Not (my_data(39 + j) = 0)
                        Next
                        For j = 0 To 7
                            DM600_config.display_messageA_on(j) = my_data(47 + j)
                        Next
                        For j = 0 To 7
                            DM600_config.display_messageB_on(j) = my_data(55 + j)
                        Next

                        For j = 0 To 1
                            DM600_config.relay_message_on_A(j) = my_data(63 + j)
                        Next
                        For j = 0 To 1
                            DM600_config.relay_message_on_B(j) = my_data(65 + j)
                        Next
                    End If
                End If


            End If
        End If

        Close_Port_smart_display()

        'READ DISP DATA
        ReDim my_data(0)
        ftStatus = Open_Port_For_smart_display_Communications(dSerial)

        If ftStatus = FT_ERRORS.FT_OK Then

            ' Block of 248 bytes at 53644. Messages fill 3..226 and the relay A title 227..236.
            ' Process units take 237..242 and total units 243..248.
            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.READ_DATA, 248, 53644, my_data, True)

            If ftStatus = FT_ERRORS.FT_OK Then

                ftStatus = Send_smart_display_block_Message(ByteArray:=my_data, flag_crc_errors:=False, device_address:=device_address)

                If ftStatus = FT_ERRORS.FT_OK Then
                    If my_data(1) <> COMMAND_RESPONSE.COMMAND_COMPLETE Then
                        ftStatus = FT_ERRORS.FT_IO_ERROR
                    Else

                        For j = 0 To 6
                            DM600_config.display_message(j) = TransferByteArray2String(3 + j * 32, 34 + j * 32, my_data, False, False)
                        Next
                    End If
                    DM600_config.relay_A_title = TransferByteArray2String(227, 236, my_data, False, False)
                    DM650LP_Process_units = TransferByteArray2String(237, 242, my_data, False, False)
                    DM650LP_total_units = TransferByteArray2String(243, 248, my_data, False, False)
                    device_mode = TransferByteArray2twoByteInterger(249 + j * 2, my_data)
                    total_decimal_place = TransferByteArray2twoByteInterger(2251 + j * 2, my_data)
                End If

            End If
        End If

        Command_READ_DM650LP_DISPLAY_CONFIG = ftStatus

        Close_Port_smart_display()

        Exit Function

err_routine:
        If Err.Number <> 0 Then Command_READ_DM650LP_DISPLAY_CONFIG = FT_ERRORS.FT_IO_ERROR
        Close_Port_smart_display()


    End Function

    ''' <summary>
    ''' Writes five blocks. First come the 236-byte first block, the 96-byte outputs block and the
    ''' 64-byte flags block. Then comes a 246-byte message block ending with the two 6-byte unit
    ''' strings. Last is a 4-byte block at 53890 holding device_mode and total_decimal_place.
    ''' </summary>
    Function Command_WRITE_DM650LP_DISPLAY_CONFIG(ByVal dSerial As String, ByVal device_address As Byte) As FT_ERRORS
        On Error GoTo err_routine
        Dim my_data() As Byte
        Dim j As Long

        ReDim my_data(250)
        For j = 0 To 47
            LoadFloat2ByteArray(DM600_config.fp(j), j * 4, my_data)
        Next

        For j = 0 To 3
            LoadFloat2ByteArray(DM600_config.config_input_float(j), 192 + j * 4, my_data)
        Next

        For j = 0 To 3
            TransfertwoByteInterger2ByteArray(DM600_config.config_input_byte(j), 208 + j * 2, my_data)
        Next

        LoadString2ByteArray(DM600_config.title, 16, 216, my_data)
        LoadString2ByteArray(DM600_config.units, 4, 232, my_data)

        ftStatus = Open_Port_For_smart_display_Communications(dSerial)

        If ftStatus = FT_ERRORS.FT_OK Then
            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.WRITE_DATA, 236, 53248, my_data, False)

            If ftStatus = FT_ERRORS.FT_OK Then

                ftStatus = Send_smart_display_block_Message(ByteArray:=my_data, flag_crc_errors:=False, device_address:=device_address)

                If ftStatus = FT_ERRORS.FT_OK Then
                    If ftStatus = FT_ERRORS.FT_OK Then
                        If my_data(2) <> 1 Then
                            ftStatus = FT_ERRORS.FT_IO_ERROR
                        End If
                    End If
                End If
            End If
        End If

        Close_Port_smart_display()

        'write  outputs
        ReDim my_data(108)


        For j = 0 To 15
            LoadFloat2ByteArray(DM600_config.floats(j), j * 4, my_data)
        Next
        For j = 0 To 15
            TransfertwoByteInterger2ByteArray(DM600_config.int(j), 64 + j * 2, my_data)
        Next

        ftStatus = Open_Port_For_smart_display_Communications(dSerial)

        If ftStatus = FT_ERRORS.FT_OK Then
            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.WRITE_DATA, 96, 53484, my_data, False)

            If ftStatus = FT_ERRORS.FT_OK Then

                ftStatus = Send_smart_display_block_Message(ByteArray:=my_data, flag_crc_errors:=False, device_address:=device_address)


                If ftStatus = FT_ERRORS.FT_OK Then
                    ftStatus = Is_Error(my_data)
                    If ftStatus = FT_ERRORS.FT_OK Then
                        If my_data(2) <> 1 Then
                            ftStatus = FT_ERRORS.FT_FAILED_TO_WRITE_DEVICE
                        End If
                    End If
                End If

            End If
        End If

        Close_Port_smart_display()

        'write disp data
        ReDim my_data(136)

        For j = 0 To 6
            LoadFloat2ByteArray(DM600_config.display_message_float(j), j * 4, my_data)
        Next

        For j = 0 To 7
            my_data(28 + j) = CByte(DM600_config.display_alert(j))
        Next
        For j = 0 To 7
            my_data(36 + j) = CByte(DM600_config.display_temperature_on(j))
        Next
        For j = 0 To 7
            my_data(44 + j) = DM600_config.display_messageA_on(j)
        Next
        For j = 0 To 7
            my_data(52 + j) = DM600_config.display_messageB_on(j)
        Next

        For j = 0 To 1
            my_data(60 + j) = DM600_config.relay_message_on_A(j)
        Next
        For j = 0 To 1
            my_data(62 + j) = DM600_config.relay_message_on_B(j)
        Next

        ftStatus = Open_Port_For_smart_display_Communications(dSerial)

        If ftStatus = FT_ERRORS.FT_OK Then
            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.WRITE_DATA, 64, 53580, my_data, False)

            If ftStatus = FT_ERRORS.FT_OK Then

                ftStatus = Send_smart_display_block_Message(ByteArray:=my_data, flag_crc_errors:=False, device_address:=device_address)


                If ftStatus = FT_ERRORS.FT_OK Then
                    ftStatus = Is_Error(my_data)
                    If ftStatus = FT_ERRORS.FT_OK Then
                        If my_data(2) <> 1 Then
                            ftStatus = FT_ERRORS.FT_FAILED_TO_WRITE_DEVICE
                        End If
                    End If
                End If

            End If
        End If

        Close_Port_smart_display()

        'WRITE DISP DATA
        ReDim my_data(255)
        ' The 246 bytes sent are laid out as follows. Messages fill 0..223 and the relay A title
        ' 224..233. Process units take 234..239 and total units 240..245. This layout has no relay
        ' B title.
        For j = 0 To 6
            LoadString2ByteArray(DM600_config.display_message(j), 32, j * 32, my_data)
        Next
        LoadString2ByteArray(DM600_config.relay_A_title, 10, 224, my_data)
        LoadString2ByteArray(DM650LP_Process_units, 6, 234, my_data)
        LoadString2ByteArray(DM650LP_total_units, 6, 240, my_data)

        ftStatus = Open_Port_For_smart_display_Communications(dSerial)

        If ftStatus = FT_ERRORS.FT_OK Then
            ' Count 246, two bytes short of the 248 the DM650LP read asks for at the same address.
            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.WRITE_DATA, 246, 53644, my_data, False)

            If ftStatus = FT_ERRORS.FT_OK Then

                ftStatus = Send_smart_display_block_Message(ByteArray:=my_data, flag_crc_errors:=False, device_address:=device_address)

                If ftStatus = FT_ERRORS.FT_OK Then
                    ftStatus = Is_Error(my_data)
                    If ftStatus = FT_ERRORS.FT_OK Then
                        If my_data(2) <> 1 Then
                            ftStatus = FT_ERRORS.FT_FAILED_TO_WRITE_DEVICE
                        End If
                    End If
                End If

            End If
        End If

        Close_Port_smart_display()

        'write disp data
        ReDim my_data(20)

        ' device_mode in bytes 0..1 and total_decimal_place in 2..3 make up the 4-byte write to
        ' 53890.
        TransfertwoByteInterger2ByteArray(device_mode, 0, my_data)
        TransfertwoByteInterger2ByteArray(total_decimal_place, 2, my_data)

        ftStatus = Open_Port_For_smart_display_Communications(dSerial)

        If ftStatus = FT_ERRORS.FT_OK Then
            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.WRITE_DATA, 4, 53890, my_data, False)

            If ftStatus = FT_ERRORS.FT_OK Then

                ftStatus = Send_smart_display_block_Message(ByteArray:=my_data, flag_crc_errors:=False, device_address:=device_address)


                If ftStatus = FT_ERRORS.FT_OK Then
                    ftStatus = Is_Error(my_data)
                    If ftStatus = FT_ERRORS.FT_OK Then
                        If my_data(2) <> 1 Then
                            ftStatus = FT_ERRORS.FT_FAILED_TO_WRITE_DEVICE
                        End If
                    End If
                End If

            End If
        End If


        Close_Port_smart_display()

        Command_WRITE_DM650LP_DISPLAY_CONFIG = ftStatus

        Exit Function

err_routine:
        If Err.Number <> 0 Then Command_WRITE_DM650LP_DISPLAY_CONFIG = FT_ERRORS.FT_IO_ERROR
        Close_Port_smart_display()


    End Function

#End Region

#Region "DM650RT"
    ''' <summary>
    ''' A command with a function code only: 4-byte count, all-zero payload, and reply index 2 must
    ''' be 1, otherwise FT_IO_ERROR.
    ''' </summary>
    Function Command_DM600_SET_RTD(ByVal dSerial As String, ByVal device_address As Byte) As FT_ERRORS
        On Error GoTo err_routine
        Dim my_data() As Byte

        ReDim my_data(20)

        ftStatus = Open_Port_For_smart_display_Communications(dSerial)

        If ftStatus = FT_ERRORS.FT_OK Then
            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.SET_RTD, 4, 0, my_data, False)

            If ftStatus = FT_ERRORS.FT_OK Then

                ftStatus = Send_smart_display_block_Message(ByteArray:=my_data, flag_crc_errors:=False, device_address:=device_address)

                If ftStatus = FT_ERRORS.FT_OK Then
                    If ftStatus = FT_ERRORS.FT_OK Then
                        If my_data(2) <> 1 Then
                            ftStatus = FT_ERRORS.FT_IO_ERROR
                        End If
                    End If
                End If
            End If
        End If

        Close_Port_smart_display()

        Command_DM600_SET_RTD = ftStatus


        Exit Function

err_routine:
        If Err.Number <> 0 Then Command_DM600_SET_RTD = FT_ERRORS.FT_IO_ERROR
        Close_Port_smart_display()

    End Function

    ''' <summary>
    ''' Same exchange as Command_DM600_SET_RTD, with the SET_TC function code.
    ''' </summary>
    Function Command_DM600_SET_TC(ByVal dSerial As String, ByVal device_address As Byte) As FT_ERRORS
        On Error GoTo err_routine
        Dim my_data() As Byte

        ReDim my_data(20)

        ftStatus = Open_Port_For_smart_display_Communications(dSerial)

        If ftStatus = FT_ERRORS.FT_OK Then
            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.SET_TC, 4, 0, my_data, False)

            If ftStatus = FT_ERRORS.FT_OK Then

                ftStatus = Send_smart_display_block_Message(ByteArray:=my_data, flag_crc_errors:=False, device_address:=device_address)

                If ftStatus = FT_ERRORS.FT_OK Then
                    If ftStatus = FT_ERRORS.FT_OK Then
                        If my_data(2) <> 1 Then
                            ftStatus = FT_ERRORS.FT_IO_ERROR
                        End If
                    End If
                End If
            End If
        End If

        Close_Port_smart_display()

        Command_DM600_SET_TC = ftStatus


        Exit Function

err_routine:
        If Err.Number <> 0 Then Command_DM600_SET_TC = FT_ERRORS.FT_IO_ERROR
        Close_Port_smart_display()

    End Function
    ''' <summary>
    ''' Same exchange as Command_DM600_SET_RTD, with the RESET_TOTAL function code.
    ''' </summary>
    Function Command_Reset_DM600_TOTAL(ByVal dSerial As String, ByVal device_address As Byte) As FT_ERRORS

        On Error GoTo err_routine
        Dim my_data() As Byte

        ReDim my_data(20)

        ftStatus = Open_Port_For_smart_display_Communications(dSerial)


        If ftStatus = FT_ERRORS.FT_OK Then
            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.RESET_TOTAL, 4, 0, my_data, False)

            If ftStatus = FT_ERRORS.FT_OK Then

                ftStatus = Send_smart_display_block_Message(ByteArray:=my_data, flag_crc_errors:=False, device_address:=device_address)

                If ftStatus = FT_ERRORS.FT_OK Then
                    If ftStatus = FT_ERRORS.FT_OK Then
                        If my_data(2) <> 1 Then
                            ftStatus = FT_ERRORS.FT_IO_ERROR
                        End If
                    End If
                End If
            End If
        End If

        Close_Port_smart_display()

        Command_Reset_DM600_TOTAL = ftStatus


        Exit Function

err_routine:
        If Err.Number <> 0 Then Command_Reset_DM600_TOTAL = FT_ERRORS.FT_IO_ERROR
        Close_Port_smart_display()

    End Function

    ''' <summary>
    ''' Reads 4 bytes at mem_address and decodes the two-byte integer at reply bytes 3..4 into
    ''' value.
    ''' </summary>
    Function Command_READ_DM600_INT(ByVal dSerial As String, ByVal device_address As Byte, ByVal mem_address As Integer) As FT_ERRORS

        On Error GoTo err_routine
        Dim my_data(3) As Byte
        Dim value As Decimal
        ftStatus = Open_Port_For_smart_display_Communications(dSerial)

        If ftStatus = FT_ERRORS.FT_OK Then

            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.READ_DATA, 4, mem_address, my_data, True)

            If ftStatus = FT_ERRORS.FT_OK Then

                ftStatus = Send_smart_display_block_Message(ByteArray:=my_data, flag_crc_errors:=False, device_address:=device_address)

                If ftStatus = FT_ERRORS.FT_OK Then
                    If my_data(1) <> COMMAND_RESPONSE.COMMAND_COMPLETE Then
                        ftStatus = FT_ERRORS.FT_INVALID_PARAMETER
                    Else
                        value = TransferByteArray2twoByteInterger(3, my_data)
                    End If
                End If


            End If
        End If

        Command_READ_DM600_INT = ftStatus

        Close_Port_smart_display()

        Command_READ_DM600_INT = CInt(value)

        Exit Function

err_routine:
        If Err.Number <> 0 Then Command_READ_DM600_INT = FT_ERRORS.FT_IO_ERROR
        Close_Port_smart_display()

    End Function

    ''' <summary>
    ''' Same exchange as Command_DM600_SET_RTD, with the RESET_BATCH function code.
    ''' </summary>
    Function Command_Reset_DM600_BATCH(ByVal dSerial As String, ByVal device_address As Byte) As FT_ERRORS

        On Error GoTo err_routine
        Dim my_data() As Byte

        ReDim my_data(20)

        ftStatus = Open_Port_For_smart_display_Communications(dSerial)


        If ftStatus = FT_ERRORS.FT_OK Then
            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.RESET_BATCH, 4, 0, my_data, False)

            If ftStatus = FT_ERRORS.FT_OK Then

                ftStatus = Send_smart_display_block_Message(ByteArray:=my_data, flag_crc_errors:=False, device_address:=device_address)

                If ftStatus = FT_ERRORS.FT_OK Then
                    If ftStatus = FT_ERRORS.FT_OK Then
                        If my_data(2) <> 1 Then
                            ftStatus = FT_ERRORS.FT_IO_ERROR
                        End If
                    End If
                End If
            End If
        End If

        Close_Port_smart_display()

        Command_Reset_DM600_BATCH = ftStatus


        Exit Function

err_routine:
        If Err.Number <> 0 Then Command_Reset_DM600_BATCH = FT_ERRORS.FT_IO_ERROR
        Close_Port_smart_display()

    End Function


#End Region

#Region "Calibration"



    ''' <summary>
    ''' Sends MA_CAL as a four-byte float at offset 0, with RH_LOW, address 0 and a 4-byte count. It
    ''' applies the same Is_Error and index-2 checks as Command_DM600_PRESET_ADDRESS_OUTPUT, and
    ''' calls RaiseError after a runtime error.
    ''' </summary>
    Function Command_DM600_CORRECT_RH_LOW(ByVal dSerial As String, ByVal MA_CAL As Single, ByVal device_address As Byte) As FT_ERRORS
        On Error GoTo err_routine
        Dim my_data(3) As Byte

        LoadFloat2ByteArray(MA_CAL, 0, my_data)

        ftStatus = Open_Port_For_smart_display_Communications(dSerial)

        If ftStatus = FT_ERRORS.FT_OK Then
            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.RH_LOW, 4, 0, my_data, False)

            If ftStatus = FT_ERRORS.FT_OK Then

                ftStatus = Send_smart_display_block_Message(ByteArray:=my_data, flag_crc_errors:=False, device_address:=device_address)

                If ftStatus = FT_ERRORS.FT_OK Then
                    ftStatus = Is_Error(my_data)
                    If ftStatus = FT_ERRORS.FT_OK Then
                        If my_data(2) <> 1 Then
                            ftStatus = FT_ERRORS.FT_FAILED_TO_WRITE_DEVICE
                        End If
                    End If
                End If
            End If
        End If

        Command_DM600_CORRECT_RH_LOW = ftStatus

        Close_Port()

        Exit Function

err_routine:
        If Err.Number <> 0 Then Command_DM600_CORRECT_RH_LOW = FT_ERRORS.FT_IO_ERROR
        Close_Port()
        RaiseError(Err.Number, Err.Description, "Command Output CAL", "")

    End Function
    ''' <summary>
    ''' Same exchange as Command_DM600_CORRECT_RH_LOW, with the RH_MID function code.
    ''' </summary>
    Function Command_DM600_CORRECT_RH_MID(ByVal dSerial As String, ByVal MA_CAL As Single, ByVal device_address As Byte) As FT_ERRORS
        On Error GoTo err_routine
        Dim my_data(3) As Byte

        LoadFloat2ByteArray(MA_CAL, 0, my_data)

        ftStatus = Open_Port_For_smart_display_Communications(dSerial)

        If ftStatus = FT_ERRORS.FT_OK Then
            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.RH_MID, 4, 0, my_data, False)

            If ftStatus = FT_ERRORS.FT_OK Then

                ftStatus = Send_smart_display_block_Message(ByteArray:=my_data, flag_crc_errors:=False, device_address:=device_address)

                If ftStatus = FT_ERRORS.FT_OK Then
                    ftStatus = Is_Error(my_data)
                    If ftStatus = FT_ERRORS.FT_OK Then
                        If my_data(2) <> 1 Then
                            ftStatus = FT_ERRORS.FT_FAILED_TO_WRITE_DEVICE
                        End If
                    End If
                End If
            End If
        End If

        Command_DM600_CORRECT_RH_MID = ftStatus

        Close_Port()

        Exit Function

err_routine:
        If Err.Number <> 0 Then Command_DM600_CORRECT_RH_MID = FT_ERRORS.FT_IO_ERROR
        Close_Port()
        RaiseError(Err.Number, Err.Description, "Command Output CAL", "")

    End Function


    ''' <summary>
    ''' Same exchange as Command_DM600_CORRECT_RH_LOW, with the RH_HIGH function code.
    ''' </summary>
    Function Command_DM600_CORRECT_RH_HIGH(ByVal dSerial As String, ByVal MA_CAL As Single, ByVal device_address As Byte) As FT_ERRORS
        On Error GoTo err_routine
        Dim my_data(3) As Byte

        LoadFloat2ByteArray(MA_CAL, 0, my_data)

        ftStatus = Open_Port_For_smart_display_Communications(dSerial)

        If ftStatus = FT_ERRORS.FT_OK Then
            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.RH_HIGH, 4, 0, my_data, False)

            If ftStatus = FT_ERRORS.FT_OK Then

                ftStatus = Send_smart_display_block_Message(ByteArray:=my_data, flag_crc_errors:=False, device_address:=device_address)

                If ftStatus = FT_ERRORS.FT_OK Then
                    ftStatus = Is_Error(my_data)
                    If ftStatus = FT_ERRORS.FT_OK Then
                        If my_data(2) <> 1 Then
                            ftStatus = FT_ERRORS.FT_FAILED_TO_WRITE_DEVICE
                        End If
                    End If
                End If
            End If
        End If

        Command_DM600_CORRECT_RH_HIGH = ftStatus

        Close_Port()

        Exit Function

err_routine:
        If Err.Number <> 0 Then Command_DM600_CORRECT_RH_HIGH = FT_ERRORS.FT_IO_ERROR
        Close_Port()
        RaiseError(Err.Number, Err.Description, "Command Output CAL", "")

    End Function

    ''' <summary>
    ''' Same exchange as Command_DM600_CORRECT_RH_LOW, with the RH_RESET function code; MA_CAL is
    ''' still packed into bytes 0..3.
    ''' </summary>
    Function Command_DM600_CORRECT_RH_RESET(ByVal dSerial As String, ByVal MA_CAL As Single, ByVal device_address As Byte) As FT_ERRORS
        On Error GoTo err_routine
        Dim my_data(3) As Byte

        LoadFloat2ByteArray(MA_CAL, 0, my_data)

        ftStatus = Open_Port_For_smart_display_Communications(dSerial)

        If ftStatus = FT_ERRORS.FT_OK Then
            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.RH_RESET, 4, 0, my_data, False)

            If ftStatus = FT_ERRORS.FT_OK Then

                ftStatus = Send_smart_display_block_Message(ByteArray:=my_data, flag_crc_errors:=False, device_address:=device_address)

                If ftStatus = FT_ERRORS.FT_OK Then
                    ftStatus = Is_Error(my_data)
                    If ftStatus = FT_ERRORS.FT_OK Then
                        If my_data(2) <> 1 Then
                            ftStatus = FT_ERRORS.FT_FAILED_TO_WRITE_DEVICE
                        End If
                    End If
                End If
            End If
        End If

        Command_DM600_CORRECT_RH_RESET = ftStatus

        Close_Port()

        Exit Function

err_routine:
        If Err.Number <> 0 Then Command_DM600_CORRECT_RH_RESET = FT_ERRORS.FT_IO_ERROR
        Close_Port()
        RaiseError(Err.Number, Err.Description, "Command Output CAL", "")

    End Function

#End Region

#Region "DM650RT"

    ''' <summary>
    ''' Same four-block exchange as Command_READ_DM650LP_DISPLAY_CONFIG. The two unit strings go
    ''' into DM650RT_Process_units and DM650RT_total_units instead.
    ''' </summary>
    Function Command_READ_DM650RT_DISPLAY_CONFIG(ByVal dSerial As String, ByVal device_address As Byte) As FT_ERRORS
        On Error GoTo err_routine

        Dim my_data(0) As Byte

        Dim j As Long
        'rEAD CALIBRATION
        ftStatus = Open_Port_For_smart_display_Communications(dSerial)

        If ftStatus = FT_ERRORS.FT_OK Then

            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.READ_DATA, 240, 53248, my_data, True)

            If ftStatus = FT_ERRORS.FT_OK Then

                ftStatus = Send_smart_display_block_Message(ByteArray:=my_data, flag_crc_errors:=False, device_address:=device_address)

                If ftStatus = FT_ERRORS.FT_OK Then
                    If my_data(1) <> COMMAND_RESPONSE.COMMAND_COMPLETE Then
                        ftStatus = FT_ERRORS.FT_IO_ERROR
                    Else


                        For j = 0 To 47
                            DM600_config.fp(j) = TransferByteArray2Float(j * 4 + 3, my_data)
                        Next

                        For j = 0 To 3
                            DM600_config.config_input_float(j) = TransferByteArray2Float(195 + j * 4, my_data)
                        Next

                        For j = 0 To 3
                            DM600_config.config_input_byte(j) = TransferByteArray2twoByteInterger(211 + j * 2, my_data)
                        Next
                        DM600_config.title = TransferByteArray2String(219, 234, my_data, False, False)
                        DM600_config.units = TransferByteArray2String(235, 238, my_data, False, False)

                    End If
                End If


            End If
        End If

        Close_Port_smart_display()

        'rEAD outputs config
        ReDim my_data(0)
        ftStatus = Open_Port_For_smart_display_Communications(dSerial)

        If ftStatus = FT_ERRORS.FT_OK Then

            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.READ_DATA, 96, 53484, my_data, True)

            If ftStatus = FT_ERRORS.FT_OK Then

                ftStatus = Send_smart_display_block_Message(ByteArray:=my_data, flag_crc_errors:=False, device_address:=device_address)

                If ftStatus = FT_ERRORS.FT_OK Then
                    If my_data(1) <> COMMAND_RESPONSE.COMMAND_COMPLETE Then
                        ftStatus = FT_ERRORS.FT_IO_ERROR
                    Else


                        For j = 0 To 15
                            DM600_config.floats(j) = TransferByteArray2Float(j * 4 + 3, my_data)
                        Next
                        For j = 0 To 15
                            DM600_config.int(j) = TransferByteArray2twoByteInterger(67 + j * 2, my_data)
                        Next

                    End If
                End If


            End If
        End If

        Close_Port_smart_display()

        'RD outputs
        ReDim my_data(0)
        ftStatus = Open_Port_For_smart_display_Communications(dSerial)

        If ftStatus = FT_ERRORS.FT_OK Then

            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.READ_DATA, 79, 53580, my_data, True)

            If ftStatus = FT_ERRORS.FT_OK Then

                ftStatus = Send_smart_display_block_Message(ByteArray:=my_data, flag_crc_errors:=False, device_address:=device_address)

                If ftStatus = FT_ERRORS.FT_OK Then
                    If my_data(1) <> COMMAND_RESPONSE.COMMAND_COMPLETE Then
                        ftStatus = FT_ERRORS.FT_IO_ERROR
                    Else

                        For j = 0 To 6
                            DM600_config.display_message_float(j) = TransferByteArray2Float((j * 4) + 3, my_data)
                        Next
                        For j = 0 To 7
                            DM600_config.display_alert(j) = Not (my_data(31 + j) = 0)
                        Next
                        For j = 0 To 7
                            DM600_config.display_temperature_on(j) = Not (my_data(39 + j) = 0)
                        Next
                        For j = 0 To 7
                            DM600_config.display_messageA_on(j) = my_data(47 + j)
                        Next
                        For j = 0 To 7
                            DM600_config.display_messageB_on(j) = my_data(55 + j)
                        Next

                        For j = 0 To 1
                            DM600_config.relay_message_on_A(j) = my_data(63 + j)
                        Next
                        For j = 0 To 1
                            DM600_config.relay_message_on_B(j) = my_data(65 + j)
                        Next
                    End If
                End If


            End If
        End If

        Close_Port_smart_display()

        'READ DISP DATA
        ReDim my_data(0)
        ftStatus = Open_Port_For_smart_display_Communications(dSerial)

        If ftStatus = FT_ERRORS.FT_OK Then

            ' Block of 248 bytes at 53644, with the same positions as the DM650LP read: messages
            ' 3..226, relay A title 227..236, and units at 237..242 and 243..248.
            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.READ_DATA, 248, 53644, my_data, True)

            If ftStatus = FT_ERRORS.FT_OK Then

                ftStatus = Send_smart_display_block_Message(ByteArray:=my_data, flag_crc_errors:=False, device_address:=device_address)

                If ftStatus = FT_ERRORS.FT_OK Then
                    If my_data(1) <> COMMAND_RESPONSE.COMMAND_COMPLETE Then
                        ftStatus = FT_ERRORS.FT_IO_ERROR
                    Else

                        For j = 0 To 6
                            DM600_config.display_message(j) = TransferByteArray2String(3 + j * 32, 34 + j * 32, my_data, False, False)
                        Next
                    End If
                    DM600_config.relay_A_title = TransferByteArray2String(227, 236, my_data, False, False)
                    DM650RT_Process_units = TransferByteArray2String(237, 242, my_data, False, False)
                    DM650RT_total_units = TransferByteArray2String(243, 248, my_data, False, False)
                    device_mode = TransferByteArray2twoByteInterger(249 + j * 2, my_data)
                    total_decimal_place = TransferByteArray2twoByteInterger(2251 + j * 2, my_data)
                End If

            End If
        End If

        Command_READ_DM650RT_DISPLAY_CONFIG = ftStatus

        Close_Port_smart_display()

        Exit Function

err_routine:
        If Err.Number <> 0 Then Command_READ_DM650RT_DISPLAY_CONFIG = FT_ERRORS.FT_IO_ERROR
        Close_Port_smart_display()


    End Function

    ''' <summary>
    ''' Same five-block write as Command_WRITE_DM650LP_DISPLAY_CONFIG, taking the unit strings from
    ''' DM650RT_Process_units and DM650RT_total_units.
    ''' </summary>
    Function Command_WRITE_DM650RT_DISPLAY_CONFIG(ByVal dSerial As String, ByVal device_address As Byte) As FT_ERRORS
        On Error GoTo err_routine
        Dim my_data() As Byte
        Dim j As Long

        ReDim my_data(250)
        For j = 0 To 47
            LoadFloat2ByteArray(DM600_config.fp(j), j * 4, my_data)
        Next

        For j = 0 To 3
            LoadFloat2ByteArray(DM600_config.config_input_float(j), 192 + j * 4, my_data)
        Next

        For j = 0 To 3
            TransfertwoByteInterger2ByteArray(DM600_config.config_input_byte(j), 208 + j * 2, my_data)
        Next

        LoadString2ByteArray(DM600_config.title, 16, 216, my_data)
        LoadString2ByteArray(DM600_config.units, 4, 232, my_data)

        ftStatus = Open_Port_For_smart_display_Communications(dSerial)

        If ftStatus = FT_ERRORS.FT_OK Then
            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.WRITE_DATA, 236, 53248, my_data, False)

            If ftStatus = FT_ERRORS.FT_OK Then

                ftStatus = Send_smart_display_block_Message(ByteArray:=my_data, flag_crc_errors:=False, device_address:=device_address)

                If ftStatus = FT_ERRORS.FT_OK Then
                    If ftStatus = FT_ERRORS.FT_OK Then
                        If my_data(2) <> 1 Then
                            ftStatus = FT_ERRORS.FT_IO_ERROR
                        End If
                    End If
                End If
            End If
        End If

        Close_Port_smart_display()

        'write  outputs
        ReDim my_data(108)


        For j = 0 To 15
            LoadFloat2ByteArray(DM600_config.floats(j), j * 4, my_data)
        Next
        For j = 0 To 15
            TransfertwoByteInterger2ByteArray(DM600_config.int(j), 64 + j * 2, my_data)
        Next

        ftStatus = Open_Port_For_smart_display_Communications(dSerial)

        If ftStatus = FT_ERRORS.FT_OK Then
            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.WRITE_DATA, 96, 53484, my_data, False)

            If ftStatus = FT_ERRORS.FT_OK Then

                ftStatus = Send_smart_display_block_Message(ByteArray:=my_data, flag_crc_errors:=False, device_address:=device_address)


                If ftStatus = FT_ERRORS.FT_OK Then
                    ftStatus = Is_Error(my_data)
                    If ftStatus = FT_ERRORS.FT_OK Then
                        If my_data(2) <> 1 Then
                            ftStatus = FT_ERRORS.FT_FAILED_TO_WRITE_DEVICE
                        End If
                    End If
                End If

            End If
        End If

        Close_Port_smart_display()

        'write disp data
        ReDim my_data(136)

        For j = 0 To 6
            LoadFloat2ByteArray(DM600_config.display_message_float(j), j * 4, my_data)
        Next

        For j = 0 To 7
            my_data(28 + j) = CByte(DM600_config.display_alert(j))
        Next
        For j = 0 To 7
            my_data(36 + j) = CByte(DM600_config.display_temperature_on(j))
        Next
        For j = 0 To 7
            my_data(44 + j) = DM600_config.display_messageA_on(j)
        Next
        For j = 0 To 7
            my_data(52 + j) = DM600_config.display_messageB_on(j)
        Next

        For j = 0 To 1
            my_data(60 + j) = DM600_config.relay_message_on_A(j)
        Next
        For j = 0 To 1
            my_data(62 + j) = DM600_config.relay_message_on_B(j)
        Next

        ftStatus = Open_Port_For_smart_display_Communications(dSerial)

        If ftStatus = FT_ERRORS.FT_OK Then
            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.WRITE_DATA, 64, 53580, my_data, False)

            If ftStatus = FT_ERRORS.FT_OK Then

                ftStatus = Send_smart_display_block_Message(ByteArray:=my_data, flag_crc_errors:=False, device_address:=device_address)


                If ftStatus = FT_ERRORS.FT_OK Then
                    ftStatus = Is_Error(my_data)
                    If ftStatus = FT_ERRORS.FT_OK Then
                        If my_data(2) <> 1 Then
                            ftStatus = FT_ERRORS.FT_FAILED_TO_WRITE_DEVICE
                        End If
                    End If
                End If

            End If
        End If

        Close_Port_smart_display()

        'WRITE DISP DATA
        ReDim my_data(255)
        For j = 0 To 6
            LoadString2ByteArray(DM600_config.display_message(j), 32, j * 32, my_data)
        Next
        LoadString2ByteArray(DM600_config.relay_A_title, 10, 224, my_data)
        ' RT process units fill 234..239 and total units 240..245, directly after the 10-byte
        ' relay A title.
        LoadString2ByteArray(DM650RT_Process_units, 6, 234, my_data)
        LoadString2ByteArray(DM650RT_total_units, 6, 240, my_data)

        ftStatus = Open_Port_For_smart_display_Communications(dSerial)

        If ftStatus = FT_ERRORS.FT_OK Then
            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.WRITE_DATA, 246, 53644, my_data, False)

            If ftStatus = FT_ERRORS.FT_OK Then

                ftStatus = Send_smart_display_block_Message(ByteArray:=my_data, flag_crc_errors:=False, device_address:=device_address)

                If ftStatus = FT_ERRORS.FT_OK Then
                    ftStatus = Is_Error(my_data)
                    If ftStatus = FT_ERRORS.FT_OK Then
                        If my_data(2) <> 1 Then
                            ftStatus = FT_ERRORS.FT_FAILED_TO_WRITE_DEVICE
                        End If
                    End If
                End If

            End If
        End If

        Close_Port_smart_display()

        'write disp data
        ReDim my_data(20)

        TransfertwoByteInterger2ByteArray(device_mode, 0, my_data)
        TransfertwoByteInterger2ByteArray(total_decimal_place, 2, my_data)

        ftStatus = Open_Port_For_smart_display_Communications(dSerial)

        If ftStatus = FT_ERRORS.FT_OK Then
            ' device_mode and total_decimal_place go to 53890 as in the DM650LP write, so both
            ' device types share that 4-byte block.
            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.WRITE_DATA, 4, 53890, my_data, False)

            If ftStatus = FT_ERRORS.FT_OK Then

                ftStatus = Send_smart_display_block_Message(ByteArray:=my_data, flag_crc_errors:=False, device_address:=device_address)


                If ftStatus = FT_ERRORS.FT_OK Then
                    ftStatus = Is_Error(my_data)
                    If ftStatus = FT_ERRORS.FT_OK Then
                        If my_data(2) <> 1 Then
                            ftStatus = FT_ERRORS.FT_FAILED_TO_WRITE_DEVICE
                        End If
                    End If
                End If

            End If
        End If
        Close_Port_smart_display()

        Command_WRITE_DM650RT_DISPLAY_CONFIG = ftStatus

        Exit Function

err_routine:
        If Err.Number <> 0 Then Command_WRITE_DM650RT_DISPLAY_CONFIG = FT_ERRORS.FT_IO_ERROR
        Close_Port_smart_display()
    End Function


#End Region

End Module
