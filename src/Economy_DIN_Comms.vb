''' <summary>
''' Exchanges request and reply blocks with a device on an FTDI USB serial link, and loads profile
''' settings from XML files. Each command follows the same order: Open_Port_ecodin_Communications
''' finds and configures the device whose serial matches, Build_block_message wraps the payload, and
''' Send_ecodin_block_Message transmits it and replaces the array with the checked reply. The
''' command then unpacks the reply or checks its status byte, and calls Close_Port. Results travel
''' through module-level state (ECODIN_CAL, MY_ECODIN_PROCESS_DATA, ecodin_float, ecodin_int,
''' ecodin_tag_number, tag_manifest, ecodin_Log_buffer) and the shared ftStatus and FT_Handle. Read
''' offsets are the matching write offsets plus 3, because every reply starts with address, function
''' and count bytes.
''' </summary>
Module Economy_DIN_Comms
    ''' <summary>
    ''' Six one-byte clock fields. Command_READ_ECODIN_TIME fills them from consecutive reply bytes
    ''' in the order seconds, minutes, hours, day, month, year, so the wire order is not the
    ''' declaration order, and the year holds only 0 to 255.
    ''' </summary>
    Structure LOG_TIME_FORMAT
        Dim day As Byte
        Dim month As Byte
        Dim year As Byte
        Dim hours As Byte
        Dim minutes As Byte
        Dim seconds As Byte
    End Structure
    ''' <summary>
    ''' Device identity and logging settings. Both SET commands copy Log_Type and Log_Rate into
    ''' ecodin_int(13) and ecodin_int(14) just before packing, and Command_READ_ECODIN_TIME fills
    ''' log_time_now.
    ''' </summary>
    Structure ecodin_tag_manifest
        Dim Tag_No As String
        Dim web_address As String
        Dim PV_Units As String
        Dim ID As String
        Dim Log_Rate As Integer
        Dim Log_Type As Integer
        Dim log_time_now As LOG_TIME_FORMAT
        Dim delay_start_time As LOG_TIME_FORMAT
        Dim spare_1 As Byte
    End Structure
    ''' <summary>
    ''' One input's settings as exchanged by the sensor commands: 48 floats, 4 floats, 4 two-byte
    ''' integers, a 16-byte title and 4-byte units, 236 bytes on the wire. The structure does not
    ''' size its arrays, so the caller must allocate fp with at least 48 entries and the other two
    ''' arrays with at least 4.
    ''' </summary>
    Structure ECODIN_INPUT_CONFIG
        Dim fp() As Decimal
        Dim config_input_float() As Decimal
        Dim config_input_byte() As Integer
        Dim title As String
        Dim units As String
    End Structure
    ''' <summary>
    ''' Command_READ_ECODIN_PROCESS sizes this array to 11 entries on first use and writes only
    ''' entries 0 to 9.
    ''' </summary>
    Structure ECODIN_PROCESS_BLOCK
        Dim PROCESS_DATA() As Decimal
    End Structure
    ''' <summary>
    ''' Calibration image. A read brings 8 output floats, 8 input floats, two 24-byte boxes and a
    ''' stage byte, but a write sends back only the 16 floats.
    ''' </summary>
    Structure ECODIN_CAL_BLOCK
        Dim in_cal() As Decimal
        Dim out_cal() As Decimal
        Dim First_Line_CalBox() As Byte
        Dim Final_Line_CalBox() As Byte
        Dim calibration_stage As Byte
    End Structure
    Public MY_ECODIN_PROCESS_DATA As ECODIN_PROCESS_BLOCK
    ''' <summary>
    ''' Command_READ_ECODIN_LOG_DATA fills this buffer in 128-byte blocks, covering indices 0 to
    ''' 1663 of its 3001 bytes.
    ''' </summary>
    Public ecodin_Log_buffer(3000) As Byte
    Public ECODIN_CAL As ECODIN_CAL_BLOCK
    Public tag_manifest As ecodin_tag_manifest
    ''' <summary>
    ''' Sixteen floats and sixteen two-byte integers that the data read and set commands pack in the
    ''' same order in both directions.
    ''' </summary>
    Public ecodin_float(15) As Decimal
    Public ecodin_int(15) As Integer
    ''' <summary>
    ''' The tag is carried as 24 bytes; ecodin_date and ecodin_time are sent as 8 bytes each by
    ''' Command_SYNC_ECODIN_RTC.
    ''' </summary>
    Public ecodin_tag_number As String
    Public ecodin_time As String
    Public ecodin_date As String
    Public ecodin_Day As Byte
    ''' <summary>
    ''' Requests 113 bytes from memory_address and unpacks them into the module-level ECODIN_CAL;
    ''' the shown code does not write to the CAL parameter.
    ''' </summary>
    Public Function Command_READ_ECODIN_CAL(ByVal dSerial As String, ByRef CAL As ECODIN_CAL_BLOCK, ByVal device_address As Byte, ByVal memory_address As Integer) As FT_ERRORS
        ' The arrays are allocated only on the first call and reused afterwards.
        ' Command_WRITE_ECODIN_CAL_DATA reads these arrays, so a read must come before a write.
        If ECODIN_CAL.in_cal Is Nothing Then ReDim ECODIN_CAL.in_cal(7), ECODIN_CAL.out_cal(7), ECODIN_CAL.First_Line_CalBox(23), ECODIN_CAL.Final_Line_CalBox(23)
        On Error GoTo Errorhandler

        Dim reply_data(3) As Byte
        Dim i As Long
        ' Opening the port also resets and configures the device. A failure skips the exchange but
        ' still reaches Close_Port below.
        ftStatus = Open_Port_ecodin_Communications(dSerial)
        If ftStatus = FT_ERRORS.FT_OK Then
            ' The 113 data bytes come back at indices 3 to 115 (3 + 113 - 1), after the address,
            ' function and count bytes, which is why 115 is the highest index read below.
            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.READ_DATA, 113, memory_address, reply_data, True)
            If (ftStatus = FT_ERRORS.FT_OK) Then
                ' On success, this call replaces reply_data with the whole received block: address
                ' at 0, function at 1, count at 2, data from 3, then the CRC. The 4-byte
                ' declaration is only a starting size.
                ftStatus = Send_ecodin_block_Message(reply_data, False, device_address)
                If (ftStatus = FT_ERRORS.FT_OK) Then
                    ' The function byte must equal COMMAND_COMPLETE. Anything else, including an
                    ' error reply whose function byte is above 127, is returned as FT_IO_ERROR.
                    If (reply_data(1) <> COMMAND_RESPONSE.COMMAND_COMPLETE) Then
                        ftStatus = FT_ERRORS.FT_IO_ERROR
                    Else
                        '3 to 34  8 cals
                        ECODIN_CAL.out_cal(0) = TransferByteArray2Float(3, reply_data)
                        ' Eight output floats of 4 bytes each start at index 3, so out_cal(k)
                        ' comes from 3 + 4k; for example, out_cal(7) uses bytes 31 to 34.
                        ECODIN_CAL.out_cal(1) = TransferByteArray2Float(7, reply_data)
                        ECODIN_CAL.out_cal(2) = TransferByteArray2Float(11, reply_data)
                        ECODIN_CAL.out_cal(3) = TransferByteArray2Float(15, reply_data)
                        ECODIN_CAL.out_cal(4) = TransferByteArray2Float(19, reply_data)
                        ECODIN_CAL.out_cal(5) = TransferByteArray2Float(23, reply_data)
                        ECODIN_CAL.out_cal(6) = TransferByteArray2Float(27, reply_data)
                        ECODIN_CAL.out_cal(7) = TransferByteArray2Float(31, reply_data)

                        ' Input floats follow at 35 to 66, with in_cal(k) taken from 35 + 4k.
                        ECODIN_CAL.in_cal(0) = TransferByteArray2Float(35, reply_data)
                        ECODIN_CAL.in_cal(1) = TransferByteArray2Float(39, reply_data)
                        ECODIN_CAL.in_cal(2) = TransferByteArray2Float(43, reply_data)
                        ECODIN_CAL.in_cal(3) = TransferByteArray2Float(47, reply_data)
                        ECODIN_CAL.in_cal(4) = TransferByteArray2Float(51, reply_data)
                        ECODIN_CAL.in_cal(5) = TransferByteArray2Float(55, reply_data)
                        ECODIN_CAL.in_cal(6) = TransferByteArray2Float(59, reply_data)
                        ECODIN_CAL.in_cal(7) = TransferByteArray2Float(63, reply_data)

                        ' Both 24-byte boxes are copied raw from indices 67 to 90 and 91 to 114;
                        ' the stage byte at 115 closes the block.
                        For i = 0 To 23
                            ECODIN_CAL.First_Line_CalBox(i) = reply_data(67 + i)
                        Next
                        For i = 0 To 23
                            ECODIN_CAL.Final_Line_CalBox(i) = reply_data(91 + i)

                        Next
                        ECODIN_CAL.calibration_stage = reply_data(115)

                    End If
                End If
            End If
        End If

        ' The result is stored before the port closes, so the outcome of Close_Port cannot change
        ' it.
        Command_READ_ECODIN_CAL = (ftStatus)
        Close_Port()
        Exit Function
' Any runtime error lands here, for example an index past the end of a short reply. The port is
' closed and FT_IO_ERROR is set before the error goes to RaiseError.
Errorhandler:
        Close_Port()
        Command_READ_ECODIN_CAL = FT_ERRORS.FT_IO_ERROR
        Call RaiseError(Err.Number, Err.Description, "Command READ_CHANNEL_CAL", "")
    End Function
    ''' <summary>
    ''' Packs the 16 floats of ECODIN_CAL into 64 bytes, out_cal at 0 to 31 and in_cal at 32 to 63,
    ''' and writes them to memory_address.
    ''' </summary>
    Public Function Command_WRITE_ECODIN_CAL_DATA(ByVal dSerial As String, ByVal device_address As Byte, ByVal memory_address As Integer) As FT_ERRORS
        On Error GoTo Errorhandler
        Dim i As Long
        Dim reply_data(3) As Byte
        Dim transmit_data(128) As Byte
        ' Only Command_READ_ECODIN_CAL allocates the ECODIN_CAL arrays. If they do not exist yet,
        ' this access raises and control jumps to the handler.
        For i = 0 To 7
            LoadFloat2ByteArray(ECODIN_CAL.out_cal(i), i * 4, transmit_data)
        Next
        'do the input
        For i = 0 To 7
            LoadFloat2ByteArray(ECODIN_CAL.in_cal(i), 32 + i * 4, transmit_data)
        Next


        ftStatus = Open_Port_ecodin_Communications(dSerial)
        If ftStatus = FT_ERRORS.FT_OK Then
            ' The declared payload length is 64, although transmit_data has room for 129 bytes.
            ftStatus = Build_block_message((device_address), COMMAND_FUNCTION.WRITE_DATA, 64, memory_address, transmit_data, False)
            If ftStatus = FT_ERRORS.FT_OK Then
                ' transmit_data is passed ByRef, so after this call it holds the device's reply
                ' instead of the request.
                ftStatus = Send_ecodin_block_Message(transmit_data, False, device_address)
                If ftStatus = FT_ERRORS.FT_OK Then
                    If ftStatus = FT_ERRORS.FT_OK Then
                        ' Index 2 of the reply is the count byte of a normal reply, or the code
                        ' byte when the function's high bit is set. The write counts as accepted
                        ' only when this byte equals 1.
                        If transmit_data(2) <> 1 Then
                            ftStatus = FT_ERRORS.FT_IO_ERROR
                        End If
                    End If
                End If
            End If
        End If

        Close_Port()
        Command_WRITE_ECODIN_CAL_DATA = ftStatus
        Exit Function
' The handler closes the port but assigns no result, so the function returns the default value of
' FT_ERRORS.
Errorhandler:
        Close_Port()
    End Function
    ''' <summary>
    ''' Reads 45 bytes from device address 0 and decodes the first 40 of them as ten floats into the
    ''' module-level MY_ECODIN_PROCESS_DATA; the CAL parameter is not written.
    ''' </summary>
    Public Function Command_READ_ECODIN_PROCESS(ByVal dSerial As String, ByRef CAL As ECODIN_PROCESS_BLOCK, ByVal device_address As Byte) As FT_ERRORS
        If MY_ECODIN_PROCESS_DATA.PROCESS_DATA Is Nothing Then ReDim MY_ECODIN_PROCESS_DATA.PROCESS_DATA(10)
        On Error GoTo Errorhandler

        Dim reply_data(3) As Byte
        Dim i As Byte
        Dim spare(3) As Long
        ftStatus = Open_Port_ecodin_Communications(dSerial)
        If ftStatus = FT_ERRORS.FT_OK Then
            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.READ_DATA, 45, 0, reply_data, True)
            If (ftStatus = FT_ERRORS.FT_OK) Then
                ftStatus = Send_ecodin_block_Message(reply_data, False, device_address)
                If (ftStatus = FT_ERRORS.FT_OK) Then
                    If (reply_data(1) <> COMMAND_RESPONSE.COMMAND_COMPLETE) Then
                        ' A reply that is not COMMAND_COMPLETE gives FT_INVALID_PARAMETER here,
                        ' not the FT_IO_ERROR that the other reads return.
                        ftStatus = FT_ERRORS.FT_INVALID_PARAMETER
                    Else
                        ' Float k comes from bytes 3 + 4k, so the last one (k = 9) uses bytes 39
                        ' to 42. Entry 10 of the array is left as it was.
                        For i = 0 To 9
                            MY_ECODIN_PROCESS_DATA.PROCESS_DATA(i) = TransferByteArray2Float(3 + (4 * i), reply_data)
                        Next

                    End If
                End If
            End If
        End If
        Command_READ_ECODIN_PROCESS = (ftStatus)
        Close_Port()
        Exit Function
Errorhandler:
        Close_Port()
        Command_READ_ECODIN_PROCESS = FT_ERRORS.FT_IO_ERROR
    End Function

    ''' <summary>
    ''' Reads the 236-byte input configuration at memory_address into the caller's CAL, which is
    ''' ByRef. The caller must size the CAL arrays beforehand.
    ''' </summary>
    Public Function Command_READ_ECODIN_SENSOR_DATA(ByVal dSerial As String, ByRef CAL As ECODIN_INPUT_CONFIG, ByVal device_address As Integer, ByVal memory_address As Integer) As FT_ERRORS
        On Error GoTo Errorhandler
        Dim reply_data(3) As Byte
        Dim i As Long
        Dim spare(3) As Long
        ftStatus = Open_Port_ecodin_Communications(dSerial)
        If ftStatus = FT_ERRORS.FT_OK Then
            ' CByte raises an overflow for a device_address outside 0 to 255. That error reaches
            ' the handler and returns FT_IO_ERROR.
            ftStatus = Build_block_message(CByte(device_address), COMMAND_FUNCTION.READ_DATA, 236, memory_address, reply_data, True)
            If (ftStatus = FT_ERRORS.FT_OK) Then
                ftStatus = Send_ecodin_block_Message(reply_data, False, CByte(device_address))
                If (ftStatus = FT_ERRORS.FT_OK) Then
                    If (reply_data(1) <> COMMAND_RESPONSE.COMMAND_COMPLETE) Then
                        ftStatus = FT_ERRORS.FT_IO_ERROR
                    Else
                        ' Reply layout: fp(k) comes from 3 + 4k, so the 48 floats span 3 to 194.
                        ' Then come four floats at 195 to 210, four two-byte integers at 211 to
                        ' 218, the title at 219 to 234 and the units at 235 to 238, the last data
                        ' byte of 3 + 236.
                        For i = 0 To 47
                            CAL.fp(i) = TransferByteArray2Float((i * 4) + 3, reply_data)
                        Next
                        For i = 0 To 3
                            CAL.config_input_float(i) = TransferByteArray2Float((195 + (i * 4)), reply_data)
                        Next
                        For i = 0 To 3
                            CAL.config_input_byte(i) = TransferByteArray2twoByteInterger((211 + (i * 2)), reply_data)
                        Next
                        CAL.title = Nothing
                        CAL.units = Nothing
                        ' The bounds are inclusive: 219 to 234 is 16 bytes and 235 to 238 is 4,
                        ' matching the lengths the write packs.
                        CAL.title = TransferByteArray2String(219, 234, reply_data, False, False)
                        CAL.units = TransferByteArray2String(235, 238, reply_data, False, False)

                    End If
                End If
            End If
        End If
        Command_READ_ECODIN_SENSOR_DATA = ftStatus
        Close_Port()
        Exit Function
Errorhandler:
        Close_Port()
        Command_READ_ECODIN_SENSOR_DATA = FT_ERRORS.FT_IO_ERROR
    End Function
    ''' <summary>
    ''' Packs CAL with each read offset minus 3, because the request payload starts at index 0. The
    ''' layout is fp at 0 to 191, floats at 192 to 207, integers at 208 to 215, a 16-byte title at
    ''' 216 and 4-byte units at 232, 236 bytes in total.
    ''' </summary>
    Public Function Command_WRITE_ECODIN_SENSOR_DATA(ByVal dSerial As String, ByVal CAL As ECODIN_INPUT_CONFIG, ByVal device_address As Byte, ByVal memory_address As Integer) As FT_ERRORS

        On Error GoTo Errorhandler
        Dim i As Long
        Dim reply_data(3) As Byte
        Dim transmit_data(250) As Byte
        For i = 0 To 47
            LoadFloat2ByteArray(CAL.fp(i), i * 4, transmit_data)
        Next
        For i = 0 To 3
            LoadFloat2ByteArray(CAL.config_input_float(i), 192 + (i * 4), transmit_data)
        Next
        For i = 0 To 3
            TransfertwoByteInterger2ByteArray(CAL.config_input_byte(i), 208 + (i * 2), transmit_data)
        Next
        LoadString2ByteArray(CAL.title, 16, 216, transmit_data)
        LoadString2ByteArray(CAL.units, 4, 232, transmit_data)
        ftStatus = Open_Port_ecodin_Communications(dSerial)
        If ftStatus = FT_ERRORS.FT_OK Then
            ' The payload length 236 matches the read, so a sensor block written here comes back
            ' unchanged through Command_READ_ECODIN_SENSOR_DATA at the same memory_address.
            ftStatus = Build_block_message((device_address), COMMAND_FUNCTION.WRITE_DATA, 236, memory_address, transmit_data, False)
            If ftStatus = FT_ERRORS.FT_OK Then
                ftStatus = Send_ecodin_block_Message(transmit_data, False, device_address)
                If ftStatus = FT_ERRORS.FT_OK Then
                    If ftStatus = FT_ERRORS.FT_OK Then
                        ' After the exchange, transmit_data holds the reply, and a status byte
                        ' other than 1 is reported as FT_IO_ERROR.
                        If transmit_data(2) <> 1 Then
                            ftStatus = FT_ERRORS.FT_IO_ERROR
                        End If
                    End If
                End If
            End If
        End If
        Close_Port()
        Command_WRITE_ECODIN_SENSOR_DATA = ftStatus
        Exit Function
Errorhandler:
        Close_Port()
    End Function

    ''' <summary>
    ''' Reads 158 bytes into the shared ecodin_float, ecodin_int and ecodin_tag_number, replacing
    ''' their previous contents on success.
    ''' </summary>
    Public Function Command_READ_ECODIN_DATA(ByVal dSerial As String, ByVal device_address As Byte, ByVal memory_address As Integer) As FT_ERRORS
        On Error GoTo Errorhandler

        Dim reply_data(3) As Byte
        Dim i As Byte
        Dim spare(3) As Long
        ftStatus = Open_Port_ecodin_Communications(dSerial)
        If ftStatus = FT_ERRORS.FT_OK Then
            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.READ_DATA, 158, memory_address, reply_data, True)
            If (ftStatus = FT_ERRORS.FT_OK) Then
                ftStatus = Send_ecodin_block_Message(reply_data, False, device_address)
                If (ftStatus = FT_ERRORS.FT_OK) Then
                    If (reply_data(1) <> COMMAND_RESPONSE.COMMAND_COMPLETE) Then
                        ftStatus = FT_ERRORS.FT_IO_ERROR
                    Else
                        For i = 0 To 15
                            ' Each float is rounded to three decimals by formatting and parsing it
                            ' back; for example, 12.34567 becomes "12.346" and then 12.346. Format
                            ' and CDec both use the current culture, so the decimal separator
                            ' survives the round trip.
                            ecodin_float(i) = CDec(Format(TransferByteArray2Float((3 + i * 4), reply_data), "###0.000"))
                        Next
                        For i = 0 To 15
                            ' Integer k comes from the two bytes at 67 + 2k, so the sixteen
                            ' integers span 67 to 98.
                            ecodin_int(i) = TransferByteArray2twoByteInterger(67 + i * 2, reply_data)
                        Next
                        For i = 0 To 23
                            ' The tag is the 24 bytes at 99 to 122. The statement does not depend
                            ' on i, so each of the 24 passes gives the same string.
                            ecodin_tag_number = TransferByteArray2String(99, 122, reply_data, False, False)
                        Next

                    End If
                End If
            End If
        End If

        Command_READ_ECODIN_DATA = (ftStatus)
        Close_Port()
        Exit Function
Errorhandler:
        Close_Port()
        Command_READ_ECODIN_DATA = FT_ERRORS.FT_IO_ERROR
    End Function
    ''' <summary>
    ''' Packs the shared floats, integers and tag with the read offsets of Command_READ_ECODIN_DATA
    ''' minus 3, and writes them to memory_address.
    ''' </summary>
    Public Function Command_SET_ECODIN_DATA(ByVal dSerial As String, ByVal device_address As Byte, ByVal memory_address As Integer) As FT_ERRORS
        On Error GoTo Errorhandler
        Dim i As Long
        Dim reply_data(3) As Byte
        Dim transmit_data(158) As Byte
        ' These two slots are overwritten on every set, so tag_manifest wins over whatever the
        ' last read stored there.
        ecodin_int(13) = tag_manifest.Log_Type
        ecodin_int(14) = tag_manifest.Log_Rate

        For i = 0 To 15
            ' Floats go at 4k (0 to 63), integers at 64 + 2k (64 to 95), and the 24-byte tag at 96
            ' to 119.
            LoadFloat2ByteArray(ecodin_float(i), 0 + i * 4, transmit_data)
        Next

        For i = 0 To 15
            TransfertwoByteInterger2ByteArray(ecodin_int(i), 64 + i * 2, transmit_data)
        Next

        For i = 0 To 23
            LoadString2ByteArray(ecodin_tag_number, 24, (96), transmit_data)

        Next

        ftStatus = Open_Port_ecodin_Communications(dSerial)
        If ftStatus = FT_ERRORS.FT_OK Then
            ' The declared payload length is 155, and this method fills bytes 0 to 119 of it.
            ftStatus = Build_block_message((device_address), COMMAND_FUNCTION.WRITE_DATA, 155, memory_address, transmit_data, False)
            If ftStatus = FT_ERRORS.FT_OK Then
                ftStatus = Send_ecodin_block_Message(transmit_data, False, device_address)
                If ftStatus = FT_ERRORS.FT_OK Then
                    If ftStatus = FT_ERRORS.FT_OK Then
                        If transmit_data(2) <> 1 Then
                            ftStatus = FT_ERRORS.FT_IO_ERROR
                        End If
                    End If
                End If
            End If
        End If

        Close_Port()
        Command_SET_ECODIN_DATA = ftStatus
        Exit Function
Errorhandler:
        Close_Port()
    End Function
    ''' <summary>
    ''' Fills ECODIN_PROFILE_CONFIG from an XML file read into a DataSet. There is no error handler,
    ''' so a missing file, table, column or row, or a value that cannot be converted, raises to the
    ''' caller.
    ''' </summary>
    Public Sub get_ecodin_rtd_xml(ByVal filename_input As String)
        Dim ds As New Data.DataSet
        Dim settings As New System.Xml.XmlReaderSettings
        ' DTDs are rejected, and no external resources are resolved while the file is read.
        settings.DtdProcessing = System.Xml.DtdProcessing.Prohibit
        settings.XmlResolver = Nothing
        Using reader As System.Xml.XmlReader = System.Xml.XmlReader.Create(filename_input, settings)
            ds.ReadXml(reader)
        End Using
        Dim i As Integer
        i = 0
        If ds.Tables.Count > 0 Then

            ' The row count comes from table 0, but values are read by the same row index from
            ' tables 1 to 13, so each of those tables needs at least that many rows. Every
            ' accepted row overwrites the same ECODIN_PROFILE_CONFIG, so the last row with RANGE
            ' below 5 decides the result.
            For i = 0 To (ds.Tables.Item(0).Rows.Count - 1)
                ' A RANGE of 5 or more shows a modal message and leaves the configuration as the
                ' previous row left it; the loop continues after the box is closed.
                If ds.Tables.Item(2).Rows(i)("RANGE") < 5 Then
                    ECODIN_PROFILE_CONFIG.title = ds.Tables.Item(1).Rows(i)("NAME")
                    ECODIN_PROFILE_CONFIG.config_input_float(1) = Convert.ToDecimal(ds.Tables.Item(2).Rows(i)("HIGH_LIMIT"), System.Globalization.CultureInfo.InvariantCulture)
                    ECODIN_PROFILE_CONFIG.config_input_float(0) = Convert.ToDecimal(ds.Tables.Item(2).Rows(i)("LOW_LIMIT"), System.Globalization.CultureInfo.InvariantCulture)

                    ' Assigning a Decimal to these Integer slots rounds it with VB's conversion,
                    ' which rounds halves to even; for example, 2.5 becomes 2.
                    ECODIN_PROFILE_CONFIG.config_input_byte(3) = Convert.ToDecimal(ds.Tables.Item(2).Rows(i)("RANGE"), System.Globalization.CultureInfo.InvariantCulture)
                    ECODIN_PROFILE_CONFIG.config_input_byte(0) = Convert.ToDecimal(ds.Tables.Item(3).Rows(i)("TYPE"), System.Globalization.CultureInfo.InvariantCulture)
                    ECODIN_PROFILE_CONFIG.config_input_byte(1) = Convert.ToDecimal(ds.Tables.Item(4).Rows(i)("ORDER"), System.Globalization.CultureInfo.InvariantCulture)
                    ECODIN_PROFILE_CONFIG.config_input_byte(2) = Convert.ToDecimal(ds.Tables.Item(5).Rows(i)("SEGMENT"), System.Globalization.CultureInfo.InvariantCulture)


                    ECODIN_PROFILE_CONFIG.config_input_float(3) = Convert.ToDecimal(ds.Tables.Item(6).Rows(i)("HIGH_LIMIT"), System.Globalization.CultureInfo.InvariantCulture)
                    ECODIN_PROFILE_CONFIG.config_input_float(2) = Convert.ToDecimal(ds.Tables.Item(6).Rows(i)("LOW_LIMIT"), System.Globalization.CultureInfo.InvariantCulture)

                    ECODIN_PROFILE_CONFIG.units = ds.Tables.Item(7).Rows(i)("NAME")
                    Dim ii As Byte
                    ' fp is zeroed first, so fp(47) ends as 0, because nothing below writes past
                    ' fp(46).
                    For ii = 0 To 47
                        ECODIN_PROFILE_CONFIG.fp(ii) = 0
                    Next

                    For ii = 1 To 44
                        ' Columns C1 to C44 fill fp(0) to fp(43); for example, ii = 44 reads
                        ' column "C44" into fp(43). The VALUE from table 10 then replaces fp(43),
                        ' and tables 11 to 13 set fp(44) to fp(46).
                        ECODIN_PROFILE_CONFIG.fp(ii - 1) = Convert.ToDecimal(ds.Tables(9).Rows(i)("C" & Trim(ii.ToString)), System.Globalization.CultureInfo.InvariantCulture)

                    Next

                    '44 43
                    ECODIN_PROFILE_CONFIG.fp(43) = Convert.ToDecimal(ds.Tables(10).Rows(i)("VALUE"), System.Globalization.CultureInfo.InvariantCulture)

                    '45 44
                    ECODIN_PROFILE_CONFIG.fp(44) = Convert.ToDecimal(ds.Tables(11).Rows(i)("VALUE"), System.Globalization.CultureInfo.InvariantCulture)
                    '46 45
                    ECODIN_PROFILE_CONFIG.fp(45) = Convert.ToDecimal(ds.Tables(12).Rows(i)("VALUE"), System.Globalization.CultureInfo.InvariantCulture)
                    ' 47  46
                    ECODIN_PROFILE_CONFIG.fp(46) = Convert.ToDecimal(ds.Tables(13).Rows(i)("VALUE"), System.Globalization.CultureInfo.InvariantCulture)
                Else
                    ' This box is modal, so processing of the remaining rows waits until it is
                    ' dismissed.
                    MessageBox.Show("ERROR")

                End If
            Next
        End If

    End Sub
    ''' <summary>
    ''' Examines only the device at index 0, checks that its serial number equals dSerial, opens it
    ''' by description, resets it and sets the line parameters. On the first failure the whole
    ''' sequence restarts once from rescan.
    ''' </summary>
    Public Function Open_Port_ecodin_Communications(ByVal dSerial As String) As FT_ERRORS
        Dim device_index As Integer

        On Error GoTo errorfound
        Dim device_string As String
        Dim first_attempt As Boolean = True
rescan:

        Open_Port_ecodin_Communications = FT_ERRORS.FT_OK
        ' Any handle left open is closed first. The close status becomes the provisional result,
        ' but FT_OK replaces it on success, so a failed close does not stop the open.
        Open_Port_ecodin_Communications = FT_Close(FT_Handle)

        ' This example supports only one FTDI device connected to the host.
        FT_Status = FT_GetNumberOfDevices(0, vbNullChar, &H80000000)
        ' Any nonzero status converts to True and counts as a failure.
        If (FT_Status) Then GoTo errorfound

        ' The serial number is fetched into a 16-character buffer for the device at index 0.
        device_string = Space(16)
        ' device_index is never assigned, so only the device at index 0 is examined.
        FT_Status = FT_GetDeviceString(device_index, device_string, &H40000001)
        ' If the returned string has no null character, InStr gives 0 and Left gets -1, which
        ' raises; On Error sends that to errorfound as well.
        If (FT_Status) Then GoTo errorfound

        ' strip off the null character (Throw away all the entries from the “original” string 
        ' that appear with or following the first occurring null character.)
        FT_Serial_Number = Left(device_string, InStr(1, device_string, vbNullChar) - 1)

        ' If Serial number doesnt match get out// This is a multidevice but it can only do one at a time the CODE does not do parallel
        If (FT_Serial_Number <> dSerial) Then
            ' A serial mismatch is forced into the error path with a nonzero status. That path
            ' rescans once and then fails, because no other device index is tried.
            FT_Status = 2
            GoTo errorfound
        End If
        ' Get the FTDI device Description
        device_string = Space(64)
        ' The description is fetched into a 64-character buffer and trimmed at its first null in
        ' the same way as the serial.
        FT_Status = FT_GetDeviceString(device_index, device_string, &H40000002)


        If (FT_Status) Then GoTo errorfound

        FT_Description = Left(device_string, InStr(1, device_string, vbNullChar) - 1)

        ' The device is opened by description, so the serial check above applies to whichever
        ' device sits at index 0.
        FT_Status = FT_OpenByDescription(FT_Description, FT_OPEN_BY_DESCRIPTION, FT_Handle)
        If (FT_Status) Then GoTo errorfound

        ' This reset is checked through FT_Status, and the next one through the function's own
        ' value.
        FT_Status = FT_ResetDevice(FT_Handle)
        If (FT_Status) Then GoTo errorfound

        Open_Port_ecodin_Communications = FT_ResetDevice(FT_Handle)
        If (Open_Port_ecodin_Communications <> FT_ERRORS.FT_OK) Then GoTo errorfound

        ' The line runs at 19200 baud with 8 data bits. In the D2XX calls below, 0 and 0 select 1
        ' stop bit and no parity, and there is no flow control. Read and write timeouts are 250
        ' ms, and the 3 ms latency timer makes the driver pass short replies up quickly.
        Open_Port_ecodin_Communications = FT_SetBaudRate(FT_Handle, 19200)
        If (Open_Port_ecodin_Communications <> FT_ERRORS.FT_OK) Then GoTo errorfound

        Open_Port_ecodin_Communications = FT_SetDataCharacteristics(FT_Handle, 8, 0, 0)
        If (Open_Port_ecodin_Communications <> FT_ERRORS.FT_OK) Then GoTo errorfound

        Open_Port_ecodin_Communications = FT_SetFlowControl(FT_Handle, FT_FLOW_NONE, 0, 0)
        If (Open_Port_ecodin_Communications <> FT_ERRORS.FT_OK) Then GoTo errorfound

        Open_Port_ecodin_Communications = FT_SetTimeouts(FT_Handle, 250, 250)
        If (Open_Port_ecodin_Communications <> FT_ERRORS.FT_OK) Then GoTo errorfound

        Open_Port_ecodin_Communications = FT_SetLatencyTimer(FT_Handle, 3)
        If (Open_Port_ecodin_Communications <> FT_ERRORS.FT_OK) Then GoTo errorfound

        Open_Port_ecodin_Communications = FT_ERRORS.FT_OK
        Exit Function

        ' Handle the error.
errorfound:
        ' The first failure clears the error, marks the result FT_INVALID_HANDLE and jumps to
        ' rescan, so the sequence runs at most twice.
        If first_attempt Then
            first_attempt = False
            Err.Clear()
            Open_Port_ecodin_Communications = FT_ERRORS.FT_INVALID_HANDLE
            GoTo rescan
        End If

        ' After the second failure, the result is whatever the last call assigned to the function.
        ' If that was still FT_OK, because the failure came through FT_Status or a raised error,
        ' it becomes FT_INVALID_HANDLE.
        If Open_Port_ecodin_Communications = FT_ERRORS.FT_OK Then
            Open_Port_ecodin_Communications = FT_ERRORS.FT_INVALID_HANDLE
        End If
        ' Resume Next keeps a failing close from raising inside the handler.
        On Error Resume Next
        FT_Close(FT_Handle)
    End Function
    ''' <summary>
    ''' Sends ByteArray and rebuilds the reply byte by byte with a state machine until a block for
    ''' device_address arrives with a good CRC. On success the caller's array is replaced with the
    ''' reply; after four unanswered transmissions the result is FT_TIMEOUT.
    ''' </summary>
    Public Function Send_ecodin_block_Message(ByRef ByteArray() As Byte, ByVal flag_crc_errors As Boolean, ByVal device_address As Byte) As FT_ERRORS
        Dim endtime As Decimal
        Dim BytesInrxQueue As Long
        Dim data_byte_count As Byte
        Dim data_bytes_received As Integer
        ' Each read requests at most 262 bytes, and these 281-byte buffers leave headroom for it.
        Dim un_formatted_RX_BUFFER(280) As Byte
        Dim RXed_block_data(280) As Byte
        Dim formatted_RC_state As COMMS_RX_STATE
        Dim fomatted_Rx_count As Integer
        Dim formatted_RX_byte As Byte
        Dim formatted_RX_pointer As Integer

        Dim data_pointer, i As Integer
        On Error GoTo errorhandler
        Dim v_CRC As Boolean
        Dim retries As Byte
        ' retries drops by one after each timeout, and the message is resent while it stays above
        ' 0, giving at most four transmissions. Worst case, the caller waits about 4 × (50 ms +
        ' 2.5 s) before FT_TIMEOUT.
        retries = 4
retransmit:

        System.Threading.Thread.Sleep(50)
        ' This deadline falls 2.5 seconds after each transmission, not after the first.
        endtime = CDec(System.Diagnostics.Stopwatch.GetTimestamp() / System.Diagnostics.Stopwatch.Frequency + 2.5)
        ' The parser state is reset on every attempt, so a partial block left from the previous
        ' attempt is discarded.
        v_CRC = False

        BytesInrxQueue = 0
        Dim initial_response As Boolean = False
        formatted_RX_pointer = 0
        formatted_RC_state = COMMS_RX_STATE.WAITING
        ftStatus = SendOutBytesDirect(ByteArray)
        Sleep(200)



        ' endtime was fixed before these sleeps, so their 250 ms come out of the 2.5 s window.
        Sleep(50)
        'Wait for response(s) and exit on timeout
        Do Until System.Diagnostics.Stopwatch.GetTimestamp() / System.Diagnostics.Stopwatch.Frequency >= endtime Or v_CRC

            'Get number of bytes in the input buffer
            ftStatus = FT_GetQueueStatus(FT_Handle, BytesInrxQueue)
            ' The parser state survives across reads, so a block split over several reads is still
            ' assembled correctly.
            If BytesInrxQueue <> 0 Then
                ' Each read fills the buffer from index 0, and the loop below walks the first
                ' BytesInrxQueue entries.
                ftStatus = FT_Read_Bytes(FT_Handle, un_formatted_RX_BUFFER(0), 262, BytesInrxQueue)

                For data_pointer = 0 To BytesInrxQueue - 1
                    formatted_RX_byte = un_formatted_RX_BUFFER(data_pointer)
                    Select Case (formatted_RC_state)
                        Case COMMS_RX_STATE.WAITING
                            'wait for the address byte from specified device
                            If (formatted_RX_byte = device_address) Then
                                ' Bytes before the address byte are discarded. A matching byte
                                ' restarts the block at index 0 and clears the data counters.
                                formatted_RX_pointer = 0
                                RXed_block_data(formatted_RX_pointer) = formatted_RX_byte
                                formatted_RX_pointer += 1

                                formatted_RC_state = COMMS_RX_STATE.GET_FUNCTION
                                data_bytes_received = 0
                                fomatted_Rx_count = 0
                            End If
                        ' A function byte above 127 marks an error reply that carries one code
                        ' byte and no count, so the code byte is followed directly by the CRC.
                        ' Otherwise a count byte follows.
                        Case COMMS_RX_STATE.GET_FUNCTION
                            RXed_block_data(formatted_RX_pointer) = formatted_RX_byte

                            formatted_RX_pointer += 1
                            If (formatted_RX_byte > 127) Then
                                formatted_RC_state = COMMS_RX_STATE.GET_CODE
                            Else

                                formatted_RC_state = COMMS_RX_STATE.NO_BYTES
                            End If

                        Case COMMS_RX_STATE.GET_CODE
                            RXed_block_data(formatted_RX_pointer) = formatted_RX_byte

                            formatted_RX_pointer += 1
                            formatted_RC_state = COMMS_RX_STATE.GET_CRC_LOW


                        ' The count byte is stored at index 2 and gives the number of data bytes
                        ' that follow.
                        Case COMMS_RX_STATE.NO_BYTES
                            data_byte_count = formatted_RX_byte
                            RXed_block_data(formatted_RX_pointer) = formatted_RX_byte

                            formatted_RX_pointer += 1
                            formatted_RC_state = COMMS_RX_STATE.GET_BYTES
                        Case COMMS_RX_STATE.GET_BYTES
                            ' Once count data bytes are in, the next byte is the CRC low byte,
                            ' stored in the else branch before the jump to GET_CRC_HIGH. For
                            ' example, count 4 puts data at 3 to 6, CRC low at 7 and CRC high at
                            ' 8, leaving formatted_RX_pointer at 9.
                            If (data_bytes_received < data_byte_count) Then
                                data_bytes_received += 1
                                RXed_block_data(formatted_RX_pointer) = formatted_RX_byte
                                formatted_RX_pointer += 1
                            Else  'We have got all bytes AT THIS POINT WE WILL CHECK CRC
                                RXed_block_data(formatted_RX_pointer) = formatted_RX_byte
                                formatted_RX_pointer += 1
                                formatted_RC_state = COMMS_RX_STATE.GET_CRC_HIGH
                            End If
                        Case COMMS_RX_STATE.GET_CRC_LOW
                            RXed_block_data(formatted_RX_pointer) = formatted_RX_byte

                            formatted_RX_pointer += 1
                            formatted_RC_state = COMMS_RX_STATE.GET_CRC_HIGH

                        ' An error reply ends here after 5 bytes (address, function, code, CRC
                        ' low, CRC high); a normal reply ends after count + 5 bytes.
                        Case COMMS_RX_STATE.GET_CRC_HIGH
                            RXed_block_data(formatted_RX_pointer) = formatted_RX_byte

                            formatted_RX_pointer += 1
                            ' ENGAGED ignores every later byte. When flag_crc_errors is False, a
                            ' bad CRC leaves the loop idle until the deadline, and then the
                            ' message is sent again.
                            formatted_RC_state = COMMS_RX_STATE.ENGAGED
                            If Not (ECODIN_CRC_PASS(RXed_block_data, formatted_RX_pointer)) Then
                                If flag_crc_errors = False Then
                                    v_CRC = False
                                Else
                                    ftStatus = FT_ERRORS.FT_IO_ERROR
                                    v_CRC = True
                                End If
                            Else
                                ' ByteArray is ByRef, so resizing it to exactly the block length
                                ' hands the complete reply, CRC included, back to the caller.
                                ReDim ByteArray(formatted_RX_pointer - 1)
                                For i = 0 To UBound(ByteArray)
                                    ByteArray(i) = RXed_block_data(i)
                                Next
                                v_CRC = True
                            End If
                        Case COMMS_RX_STATE.ENGAGED
                    End Select

                Next


            End If
        Loop
        ' On success the result is ftStatus: the status of the last FT_Read_Bytes, or FT_IO_ERROR
        ' for a bad CRC when flag_crc_errors is True.
        If v_CRC Then
            GoTo exit_
        End If
        retries -= 1
        If retries > 0 Then
            ' Both driver buffers are purged before resending, so late bytes from the previous
            ' attempt are not parsed as the new reply. The shared RetryCounter counts each resend.
            ftStatus = FT_Purge(FT_Handle, PURGE_RX + PURGE_TX)
            RetryCounter += 1

            GoTo retransmit

        End If


        Send_ecodin_block_Message = FT_ERRORS.FT_TIMEOUT
        Exit Function
exit_:

        Send_ecodin_block_Message = ftStatus

        Exit Function

' This handler closes the port itself, and the calling command's handler or exit path then calls
' Close_Port again.
errorhandler:
        If Err.Number <> 0 Then Send_ecodin_block_Message = FT_ERRORS.FT_IO_ERROR
        Close_Port()
    End Function
    ''' <summary>
    ''' Compares the CRC that add_CRC computes over the first RX_Pointer - 2 bytes with a word built
    ''' from RX_Data(RX_Pointer - 1) as high byte and RX_Data(RX_Pointer - 2) as low byte. Any exception
    ''' lands on bad_crc and returns False.
    ''' </summary>
    Public Function ECODIN_CRC_PASS(ByRef RX_Data() As Byte, ByVal RX_Pointer As Integer) As Boolean
        On Error GoTo bad_crc
        Dim calculated_crc, received_crc As Long
        calculated_crc = USB_FTDI.add_CRC(RX_Data, RX_Pointer - 3, False)
        ' Each byte becomes two hex digits, padded with "0" when needed (5 becomes "05"). For
        ' example, a low byte &H34 at RX_Pointer - 2 and a high byte &H12 at RX_Pointer - 1 give
        ' "&H1234", which is 4660.
        received_crc = CLng("&H" & Right("0" & Hex(RX_Data(RX_Pointer - 1)), 2) & Right("0" & Hex((RX_Data(RX_Pointer - 2))), 2))

        If calculated_crc <> received_crc Then
            ' This box is modal and halts the receive loop until dismissed, while the
            ' deadline keeps running.
            MsgBox("CRC bad")
            Return False
        End If
        Return True
bad_crc:
    End Function
    ''' <summary>
    ''' Sends ecodin_date in bytes 0 to 7 and ecodin_time in bytes 8 to 15 as a WRITE_TIME_DATA
    ''' block with a declared length of 50 at address 0. Each loop repeats the same call, so one
    ''' pass would give the same bytes.
    ''' </summary>
    Public Function Command_SYNC_ECODIN_RTC(ByVal dSerial As String, ByVal device_address As Byte) As FT_ERRORS
        On Error GoTo Errorhandler
        Dim i As Long
        Dim reply_data(3) As Byte
        Dim transmit_data(50) As Byte

        For i = 0 To 7
            LoadString2ByteArray(ecodin_date, 8, (0), transmit_data)
        Next
        For i = 0 To 7
            LoadString2ByteArray(ecodin_time, 8, 8, transmit_data)

        Next

        ftStatus = Open_Port_ecodin_Communications(dSerial)
        If ftStatus = FT_ERRORS.FT_OK Then
            ftStatus = Build_block_message((device_address), COMMAND_FUNCTION.WRITE_TIME_DATA, 50, 0, transmit_data, False)
            If ftStatus = FT_ERRORS.FT_OK Then
                ftStatus = Send_ecodin_block_Message(transmit_data, False, device_address)
                If ftStatus = FT_ERRORS.FT_OK Then
                    If ftStatus = FT_ERRORS.FT_OK Then
                        If transmit_data(2) <> 1 Then
                            ftStatus = FT_ERRORS.FT_IO_ERROR
                        End If
                    End If
                End If
            End If
        End If

        Close_Port()
        Command_SYNC_ECODIN_RTC = ftStatus
        Exit Function
Errorhandler:
        Close_Port()
    End Function
    ''' <summary>
    ''' Reads 13 consecutive 128-byte blocks starting at memory_address into ecodin_Log_buffer,
    ''' opening and closing the port separately for each block.
    ''' </summary>
    Public Function Command_READ_ECODIN_LOG_DATA(ByVal dSerial As String, ByVal device_address As Byte, ByVal memory_address As Integer) As FT_ERRORS
        On Error GoTo Errorhandler

        Dim reply_data(3) As Byte
        Dim i, JJ As Integer
        Dim log_status As FT_ERRORS = FT_ERRORS.FT_OK
        Dim spare(3) As Long

        ' Blocks 0 to 12 cover 1664 bytes. For example, block 5 reads device address
        ' memory_address + 640 into buffer indices 640 to 767.
        For i = 0 To 12
            If i = 12 Then
                i = 12
            End If
            ' The port is opened separately for each block, so one failed block does not stop the
            ' blocks after it.
            ftStatus = Open_Port_ecodin_Communications(dSerial)
            Dim offset_result As Integer = i * 128
            ' zero data block for next run
            ReDim reply_data(3)
            'they come in as 128 bytes at a time

            If ftStatus = FT_ERRORS.FT_OK Then
                ' reply_data is recreated at 4 bytes before each request, because the previous
                ' reply replaced it.
                ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.READ_DATA, 128, memory_address + offset_result, reply_data, True)
                If (ftStatus = FT_ERRORS.FT_OK) Then
                    ftStatus = Send_ecodin_block_Message(reply_data, False, device_address)
                    If (ftStatus = FT_ERRORS.FT_OK) Then
                        If reply_data(1) <> COMMAND_RESPONSE.COMMAND_COMPLETE Then
                            ftStatus = FT_ERRORS.FT_IO_ERROR
                        Else
                            For JJ = 0 To 127
                                ' The 128 data bytes sit at reply indices 3 to 130, after the
                                ' header.
                                ecodin_Log_buffer(JJ + offset_result) = reply_data(3 + JJ)
                            Next
                        End If
                    End If

                End If

            End If
            Close_Port()
            If ftStatus <> FT_ERRORS.FT_OK AndAlso log_status = FT_ERRORS.FT_OK Then
                log_status = ftStatus
            End If
        Next
        Close_Port()
        ' The returned value is that of the first block that failed, or FT_OK when all succeed.
        ' A block that failed leaves its part of the buffer as it was.
        Command_READ_ECODIN_LOG_DATA = log_status
        Exit Function
Errorhandler:
        Close_Port()
        Command_READ_ECODIN_LOG_DATA = FT_ERRORS.FT_IO_ERROR
    End Function
    ''' <summary>
    ''' Writes RATE as two bytes at payload offset 0 in a WRITE_RATE_DATA block with a declared
    ''' length of 4. Is_Error is checked before the status byte, and a status other than 1 gives
    ''' FT_FAILED_TO_WRITE_DEVICE.
    ''' </summary>
    Public Function Command_ECODIN_UPDATE_LOG_RATE(ByVal dSerial As String, ByVal RATE As Integer, ByVal device_address As Byte) As FT_ERRORS
        On Error GoTo Errorhandler
        Dim transmit_data(35) As Byte
        TransfertwoByteInterger2ByteArray(RATE, 0, transmit_data)
        ftStatus = Open_Port_ecodin_Communications(dSerial)
        If ftStatus = FT_ERRORS.FT_OK Then

            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.WRITE_RATE_DATA, 4, 0, transmit_data, False)
            If ftStatus = FT_ERRORS.FT_OK Then
                ftStatus = Send_ecodin_block_Message(transmit_data, False, device_address)

                If ftStatus = FT_ERRORS.FT_OK Then
                    ftStatus = Is_Error(transmit_data)
                    If ftStatus = FT_ERRORS.FT_OK Then
                        If transmit_data(2) <> 1 Then
                            ftStatus = FT_ERRORS.FT_FAILED_TO_WRITE_DEVICE
                        End If
                    End If
                End If
            End If
        End If
        Command_ECODIN_UPDATE_LOG_RATE = ftStatus
        Close_Port()
        Exit Function
' The handler closes the port and reports through RaiseError but assigns no result, so the
' FT_ERRORS default is returned.
Errorhandler:
        Close_Port()
        Call RaiseError(Err.Number, Err.Description, "Update Rate Error", "")
    End Function
    ''' <summary>
    ''' Reads 6 bytes from device address 51 * 32 = 1632 into tag_manifest.log_time_now.
    ''' </summary>
    Public Function Command_READ_ECODIN_TIME(ByVal dSerial As String, ByVal device_address As Byte) As FT_ERRORS
        On Error GoTo Errorhandler

        Dim reply_data(3) As Byte
        Dim spare(3) As Long

        ftStatus = Open_Port_ecodin_Communications(dSerial)
        If ftStatus = FT_ERRORS.FT_OK Then

            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.READ_DATA, 6, 51 * 32, reply_data, True)
            If (ftStatus = FT_ERRORS.FT_OK) Then
                ftStatus = Send_ecodin_block_Message(reply_data, False, device_address)
                If (ftStatus = FT_ERRORS.FT_OK) Then
                    If (reply_data(1) <> COMMAND_RESPONSE.COMMAND_COMPLETE) Then
                        ' As in the process read, a reply that is not COMMAND_COMPLETE returns
                        ' FT_INVALID_PARAMETER.
                        ftStatus = FT_ERRORS.FT_INVALID_PARAMETER
                    Else
                        ' Reply bytes 3 to 8 hold seconds, minutes, hours, day, month and year, in
                        ' that order.
                        tag_manifest.log_time_now.seconds = reply_data(3)
                        tag_manifest.log_time_now.minutes = reply_data(4)
                        tag_manifest.log_time_now.hours = reply_data(5)
                        tag_manifest.log_time_now.day = reply_data(6)
                        tag_manifest.log_time_now.month = reply_data(7)
                        tag_manifest.log_time_now.year = reply_data(8)
                    End If
                End If
            End If
        End If
        Command_READ_ECODIN_TIME = ftStatus
        Close_Port()
        Exit Function
Errorhandler:
        Close_Port()
        Command_READ_ECODIN_TIME = FT_ERRORS.FT_IO_ERROR
    End Function
    ''' <summary>
    ''' The body matches get_ecodin_rtd_xml step for step and writes the same ECODIN_PROFILE_CONFIG,
    ''' so whichever runs last decides its contents. Missing tables or columns raise to the caller.
    ''' </summary>
    Public Sub get_ecodin_profile_xml(ByVal filename_input As String)
        Dim ds As New Data.DataSet
        Dim settings As New System.Xml.XmlReaderSettings
        settings.DtdProcessing = System.Xml.DtdProcessing.Prohibit
        settings.XmlResolver = Nothing
        Using reader As System.Xml.XmlReader = System.Xml.XmlReader.Create(filename_input, settings)
            ds.ReadXml(reader)
        End Using
        Dim i As Integer
        i = 0
        If ds.Tables.Count > 0 Then

            For i = 0 To (ds.Tables.Item(0).Rows.Count - 1)
                ' As in the other loader, a RANGE of 5 or more shows "ERROR" and the row is
                ' skipped.
                If ds.Tables.Item(2).Rows(i)("RANGE") < 5 Then
                    ECODIN_PROFILE_CONFIG.title = ds.Tables.Item(1).Rows(i)("NAME")
                    ECODIN_PROFILE_CONFIG.config_input_float(1) = Convert.ToDecimal(ds.Tables.Item(2).Rows(i)("HIGH_LIMIT"), System.Globalization.CultureInfo.InvariantCulture)
                    ECODIN_PROFILE_CONFIG.config_input_float(0) = Convert.ToDecimal(ds.Tables.Item(2).Rows(i)("LOW_LIMIT"), System.Globalization.CultureInfo.InvariantCulture)

                    ECODIN_PROFILE_CONFIG.config_input_byte(3) = Convert.ToDecimal(ds.Tables.Item(2).Rows(i)("RANGE"), System.Globalization.CultureInfo.InvariantCulture)
                    ECODIN_PROFILE_CONFIG.config_input_byte(0) = Convert.ToDecimal(ds.Tables.Item(3).Rows(i)("TYPE"), System.Globalization.CultureInfo.InvariantCulture)
                    ECODIN_PROFILE_CONFIG.config_input_byte(1) = Convert.ToDecimal(ds.Tables.Item(4).Rows(i)("ORDER"), System.Globalization.CultureInfo.InvariantCulture)
                    ECODIN_PROFILE_CONFIG.config_input_byte(2) = Convert.ToDecimal(ds.Tables.Item(5).Rows(i)("SEGMENT"), System.Globalization.CultureInfo.InvariantCulture)


                    ECODIN_PROFILE_CONFIG.config_input_float(3) = Convert.ToDecimal(ds.Tables.Item(6).Rows(i)("HIGH_LIMIT"), System.Globalization.CultureInfo.InvariantCulture)
                    ECODIN_PROFILE_CONFIG.config_input_float(2) = Convert.ToDecimal(ds.Tables.Item(6).Rows(i)("LOW_LIMIT"), System.Globalization.CultureInfo.InvariantCulture)

                    ECODIN_PROFILE_CONFIG.units = ds.Tables.Item(7).Rows(i)("NAME")
                    Dim ii As Byte
                    For ii = 0 To 47
                        ECODIN_PROFILE_CONFIG.fp(ii) = 0
                    Next

                    For ii = 1 To 44
                        ' Columns C1 to C44 fill fp(0) to fp(43), and the VALUE from table 10
                        ' below then replaces fp(43).
                        ECODIN_PROFILE_CONFIG.fp(ii - 1) = Convert.ToDecimal(ds.Tables(9).Rows(i)("C" & Trim(ii.ToString)), System.Globalization.CultureInfo.InvariantCulture)

                    Next

                    '44 43
                    ECODIN_PROFILE_CONFIG.fp(43) = Convert.ToDecimal(ds.Tables(10).Rows(i)("VALUE"), System.Globalization.CultureInfo.InvariantCulture)

                    '45 44
                    ECODIN_PROFILE_CONFIG.fp(44) = Convert.ToDecimal(ds.Tables(11).Rows(i)("VALUE"), System.Globalization.CultureInfo.InvariantCulture)
                    '46 45
                    ECODIN_PROFILE_CONFIG.fp(45) = Convert.ToDecimal(ds.Tables(12).Rows(i)("VALUE"), System.Globalization.CultureInfo.InvariantCulture)
                    ' 47  46
                    ECODIN_PROFILE_CONFIG.fp(46) = Convert.ToDecimal(ds.Tables(13).Rows(i)("VALUE"), System.Globalization.CultureInfo.InvariantCulture)
                Else
                    MessageBox.Show("ERROR")

                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Sends the single byte CAL_POINT as a SELF_CAL_INPUT payload of length 1. reply_data serves
    ''' as the request and is then replaced by the reply.
    ''' </summary>
    Public Function Command_ECODIN_SELF_CAL_ADDRESS_INPUT_POINT(ByVal dSerial As String, ByVal CAL_POINT As Byte, ByVal device_address As Byte) As FT_ERRORS
        On Error GoTo Errorhandler

        Dim reply_data(3) As Byte
        reply_data(0) = CAL_POINT

        ftStatus = Open_Port_ecodin_Communications(dSerial)
        If ftStatus = FT_ERRORS.FT_OK Then
            ftStatus = Build_block_message((device_address), COMMAND_FUNCTION.SELF_CAL_INPUT, 1, 0, reply_data, False)
            If ftStatus = FT_ERRORS.FT_OK Then

                ftStatus = Send_ecodin_block_Message(reply_data, False, device_address)
                If ftStatus = FT_ERRORS.FT_OK Then
                    ' Is_Error inspects the reply first, and only when it returns FT_OK is the
                    ' status byte at index 2 required to be 1.
                    ftStatus = Is_Error(reply_data)
                    If ftStatus = FT_ERRORS.FT_OK Then
                        If reply_data(2) <> 1 Then
                            ftStatus = FT_ERRORS.FT_IO_ERROR
                        End If
                    End If
                End If
            End If
        End If
        Command_ECODIN_SELF_CAL_ADDRESS_INPUT_POINT = ftStatus
        Close_Port()
        Exit Function
Errorhandler:
        Close_Port()
        Call RaiseError(Err.Number, Err.Description, "error doing  Command_SELF_CAL_INPUT", "")
    End Function
    ''' <summary>
    ''' Packs PRESET as a 4-byte float at offset 0 and sends it as a PRESET block at address 0. The
    ''' reply is checked with Is_Error and then for status 1.
    ''' </summary>
    Public Function Command_ECODIN_PRESET_ADDRESS_OUTPUT(ByVal dSerial As String, ByVal PRESET As Single, ByVal device_address As Byte) As FT_ERRORS
        On Error GoTo Errorhandler

        Dim reply_data(3) As Byte
        LoadFloat2ByteArray(PRESET, 0, reply_data)
        ftStatus = Open_Port_ecodin_Communications(dSerial)
        If ftStatus = FT_ERRORS.FT_OK Then
            ftStatus = Build_block_message((device_address), COMMAND_FUNCTION.PRESET, 4, 0, reply_data, False)
            If ftStatus = FT_ERRORS.FT_OK Then

                ftStatus = Send_ecodin_block_Message(reply_data, False, device_address)
                If ftStatus = FT_ERRORS.FT_OK Then
                    ftStatus = Is_Error(reply_data)
                    If ftStatus = FT_ERRORS.FT_OK Then

                        If reply_data(2) <> 1 Then
                            ftStatus = FT_ERRORS.FT_FAILED_TO_WRITE_DEVICE
                        End If
                    End If
                End If
            End If
        End If
        Command_ECODIN_PRESET_ADDRESS_OUTPUT = ftStatus
        Close_Port()
        Exit Function
Errorhandler:
        Close_Port()
        Call RaiseError(Err.Number, Err.Description, "cal error", "")
    End Function
    ''' <summary>
    ''' Sends MA_CAL as a 4-byte float in a CAL_OUT block addressed at start_address. A status other
    ''' than 1 gives FT_FAILED_TO_WRITE_DEVICE.
    ''' </summary>
    Public Function Command_ECODIN_WRITE_ADDRESS_OUTPUT_CAL(ByVal dSerial As String, ByVal MA_CAL As Single, ByVal start_address As Long, ByVal device_address As Byte) As FT_ERRORS
        On Error GoTo Errorhandler
        Dim reply_data(3) As Byte
        LoadFloat2ByteArray(MA_CAL, 0, reply_data)
        ftStatus = Open_Port_ecodin_Communications(dSerial)
        If ftStatus = FT_ERRORS.FT_OK Then
            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.CAL_OUT, 4, start_address, reply_data, False)
            If ftStatus = FT_ERRORS.FT_OK Then
                ftStatus = Send_ecodin_block_Message(reply_data, False, device_address)
                If ftStatus = FT_ERRORS.FT_OK Then
                    ftStatus = Is_Error(reply_data)
                    If ftStatus = FT_ERRORS.FT_OK Then
                        If reply_data(2) <> 1 Then
                            ftStatus = FT_ERRORS.FT_FAILED_TO_WRITE_DEVICE
                        End If
                    End If
                End If
            End If
        End If
        Command_ECODIN_WRITE_ADDRESS_OUTPUT_CAL = ftStatus
        Close_Port()
        Exit Function
Errorhandler:
        Close_Port()
        Call RaiseError(Err.Number, Err.Description, "Command Output CAL", "")
    End Function
    ''' <summary>
    ''' Works like Command_SET_ECODIN_DATA, adding two 10-byte unit strings after the tag. It packs
    ''' 140 bytes and declares a payload length of 175.
    ''' </summary>
    Public Function Command_SET_ECODIN_DATA_UNITS(ByVal dSerial As String, ByVal device_address As Byte, ByVal memory_address As Integer) As FT_ERRORS
        On Error GoTo Errorhandler
        Dim i As Long
        Dim reply_data(3) As Byte
        Dim transmit_data(178) As Byte
        ' As in the other set, tag_manifest replaces whatever ecodin_int(13) and ecodin_int(14)
        ' held.
        ecodin_int(13) = tag_manifest.Log_Type
        ecodin_int(14) = tag_manifest.Log_Rate

        For i = 0 To 15
            LoadFloat2ByteArray(ecodin_float(i), 0 + i * 4, transmit_data)
        Next

        For i = 0 To 15
            TransfertwoByteInterger2ByteArray(ecodin_int(i), 64 + i * 2, transmit_data)
        Next

        For i = 0 To 23
            LoadString2ByteArray(ecodin_tag_number, 24, (96), transmit_data)

        Next
        ' another 20 bytes
        LoadString2ByteArray(my_process_units, 10, (120), transmit_data)
        ' Process units go at 120 to 129 and profile units at 130 to 139;
        ' Command_READ_ECODIN_DATA_UNITS reads them back 3 bytes later.
        LoadString2ByteArray(my_profile_units, 10, (130), transmit_data)

        ftStatus = Open_Port_ecodin_Communications(dSerial)
        If ftStatus = FT_ERRORS.FT_OK Then
            ftStatus = Build_block_message((device_address), COMMAND_FUNCTION.WRITE_DATA, 175, memory_address, transmit_data, False)
            If ftStatus = FT_ERRORS.FT_OK Then
                ftStatus = Send_ecodin_block_Message(transmit_data, False, device_address)
                If ftStatus = FT_ERRORS.FT_OK Then
                    If ftStatus = FT_ERRORS.FT_OK Then
                        If transmit_data(2) <> 1 Then
                            ftStatus = FT_ERRORS.FT_IO_ERROR
                        End If
                    End If
                End If
            End If
        End If

        Close_Port()
        Command_SET_ECODIN_DATA_UNITS = ftStatus
        Exit Function
Errorhandler:
        Close_Port()
    End Function
    ''' <summary>
    ''' Reads 178 bytes with the layout of Command_READ_ECODIN_DATA, and also reads the two unit
    ''' strings into my_process_units and my_profile_units.
    ''' </summary>
    Public Function Command_READ_ECODIN_DATA_UNITS(ByVal dSerial As String, ByVal device_address As Byte, ByVal memory_address As Integer) As FT_ERRORS
        On Error GoTo Errorhandler

        Dim reply_data(3) As Byte
        Dim i As Byte
        Dim spare(3) As Long
        ftStatus = Open_Port_ecodin_Communications(dSerial)
        If ftStatus = FT_ERRORS.FT_OK Then
            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.READ_DATA, 178, memory_address, reply_data, True)
            If (ftStatus = FT_ERRORS.FT_OK) Then
                ftStatus = Send_ecodin_block_Message(reply_data, False, device_address)
                If (ftStatus = FT_ERRORS.FT_OK) Then
                    If (reply_data(1) <> COMMAND_RESPONSE.COMMAND_COMPLETE) Then
                        ftStatus = FT_ERRORS.FT_IO_ERROR
                    Else
                        For i = 0 To 15
                            ' The same three-decimal rounding as in Command_READ_ECODIN_DATA; for
                            ' example, 0.12349 becomes 0.123.
                            ecodin_float(i) = CDec(Format(TransferByteArray2Float((3 + i * 4), reply_data), "###0.000"))
                        Next
                        For i = 0 To 15
                            ecodin_int(i) = TransferByteArray2twoByteInterger(67 + i * 2, reply_data)
                        Next
                        For i = 0 To 23
                            ecodin_tag_number = TransferByteArray2String(99, 122, reply_data, False, False)
                        Next
                        ' The unit strings come from 123 to 132 and 133 to 142, the write offsets
                        ' 120 and 130 plus the 3 header bytes.
                        my_process_units = TransferByteArray2String(123, 132, reply_data, False, False)
                        my_profile_units = TransferByteArray2String(133, 142, reply_data, False, False)

                    End If
                End If
            End If
        End If

        Command_READ_ECODIN_DATA_UNITS = (ftStatus)
        Close_Port()
        Exit Function
' Any runtime error closes the port and returns FT_IO_ERROR; the shared globals keep whatever was
' unpacked before the error.
Errorhandler:
        Close_Port()
        Command_READ_ECODIN_DATA_UNITS = FT_ERRORS.FT_IO_ERROR
    End Function
End Module
