' Drives a USB NFC reader over a serial port and shows what a tag holds on this form. Timer1 looks
' up the reader's serial port through WMI and opens it at 115200 baud. Received bytes arrive on
' the port's DataReceived thread and are queued under a lock. The 1 ms timerBackground drains them
' on the UI thread, where parseSerialCommand cuts them into frames of an &HFE start byte, a
' command byte, a length byte and the payload. processCommand dispatches each frame by its command
' byte, stitching RW_PAYLOAD_DATA frames into smart_display_Log_buffer; update_manifeast then
' decodes that buffer and butReadDeviceInformation formats it into the labels, while outgoing
' frames of the same shape go through SendCommand and NFC_elapse drops a half-finished read after
' five seconds without frames.
Imports System.IO.Ports
Public Class DM645TM


#Region "variables"
    Dim data_to_write As Boolean
    Dim strConnectedDevice As String = "No Device"
    Dim manifeast_only As Boolean
    ''' <summary>
    ''' Hands received bytes from the serial port's DataReceived thread to the UI-thread parser;
    ''' both sides lock its SyncRoot because the non-generic Queue is not thread-safe, and its
    ''' elements are boxed Bytes that are converted back with CByte.
    ''' </summary>
    Private serialDataQueue As New Queue()
    ''' <summary>
    ''' Held by SendCommand while it builds and writes a frame, so two callers cannot interleave
    ''' their bytes on the port.
    ''' </summary>
    Public transmitMutex As New Threading.Mutex
    Public loading As Boolean
    Public NDefLength As Integer = 0
    Dim min_display_value As Decimal
    Dim max_display_value As Decimal
    Dim display_default As Decimal
    Public write_data As Boolean
    Dim ui8TxPacket() As Byte
    Dim ui8CurrentMode() As Byte
    Dim my_string As String
    Dim my_port_no As String
    Dim comm_port_connected As Boolean
    ''' <summary>
    ''' Runs the receive parser on the UI thread; it is created and started in DM645TM_Load with a 1
    ''' ms interval.
    ''' </summary>
    Private WithEvents timerBackground As System.Windows.Forms.Timer


#End Region
    ''' <summary>
    ''' One-shot watchdog for multi-frame tag reads: each RW_PAYLOAD_DATA frame restarts it, and its
    ''' tick resets the reassembly state.
    ''' </summary>
    Private WithEvents NFC_elapse As System.Windows.Forms.Timer
#Region "Event Handlers"

    Public Event ScanDataRecieved(ByVal data As String)

#End Region


    ''' <summary>
    ''' Declared WithEvents, so reassigning it (Load creates an unopened port, Timer1_Tick replaces
    ''' it with the opened one) moves the DataReceived handler to the new object automatically.
    ''' </summary>
    Private WithEvents serialPort1 As System.IO.Ports.SerialPort
    Sub New()

        InitializeComponent()

    End Sub
    Private CurrentTime As Date = DateTime.Now
    ''' <summary>
    ''' Starts as 250 bytes of spaces; update_data reads fixed offsets up to 235 from it, but the
    ''' calibration buttons ReDim it to a 4- or 5-byte array holding a command text.
    ''' </summary>
    Private data_buffer() As Byte = CreateSpecialByteArray(250)
    ''' <summary>
    ''' Returns a byte array of the given length with every element set to the space character's
    ''' code, 32; a length of 0 gives an empty array because the upper bound becomes -1.
    ''' </summary>
    Shared Function CreateSpecialByteArray(ByVal length As Integer) As Byte()

        ' Array that will hold the values.
        Dim array(length - 1) As Byte

        ' Fill the array.
        For i As Integer = 0 To array.Length - 1
            array(i) = Asc(" ")
        Next

        Return array

    End Function




#Region "declarations for NFC"

    ''' <summary>
    ''' Frames and writes one host command: byte 0 is the start byte &amp;HFE, byte 1 the command,
    ''' byte 2 the payload length, then packet_length bytes copied from data. For example,
    ''' COMM_START with length 0 goes out as the three bytes FE 80 00, and RW_START_CMD with the
    ''' 3-byte mode array goes out as six bytes. Nothing is written while the port is closed.
    ''' </summary>
    Private Sub SendCommand(ByVal data() As Byte, ByVal eNFCHostCmd As eNFCHostCommands, ByVal packet_length As Integer)

        Dim ui8Packet() As Byte
        transmitMutex.WaitOne()

        ' An upper bound of packet_length + 2 gives the three header bytes plus the payload.
        ReDim ui8Packet(packet_length + 2)

        If packet_length > 256 Then Exit Sub

        ui8Packet(0) = &HFE
        ui8Packet(1) = eNFCHostCmd
        ' The length travels in a single byte, which parseSerialCommand reads back from index 2 of
        ' incoming frames in the same way.
        ui8Packet(2) = packet_length

        ' data may be Nothing only when packet_length is 0, as in the COMM_START call, because the
        ' copy is skipped then.
        If packet_length > 0 Then Array.Copy(data, 0, ui8Packet, 3, packet_length)
        If serialPort1.IsOpen Then
            Try
                serialPort1.Write(ui8Packet, 0, packet_length + 3)
            Catch
                ' A failed write clears gui_connect_flag, which timerBackground_Tick checks; the
                ' frame is not retried.
                gui_connect_flag = False

            End Try
        End If

        transmitMutex.ReleaseMutex()

    End Sub

#End Region

#Region "comms"

    ''' <summary>
    ''' Drains every queued byte into incomingByte and assembles frames using bytesReceived and
    ''' serialPacketLength. These persist between calls, so a frame split across several
    ''' DataReceived events is completed on a later tick.
    ''' </summary>
    Private Sub parseSerialCommand()

        Dim incomingByteCount As Integer

        ' The lock is held for the whole drain, so DataReceived waits to enqueue until the batch
        ' is parsed, including any processCommand work it triggers.
        SyncLock serialDataQueue.SyncRoot

            incomingByteCount = serialDataQueue.Count

            Do While incomingByteCount <> 0

                incomingByteCount -= 1

                ' Each byte is written at index bytesReceived, and the index advances only once
                ' slot 0 holds &HFE. Until then, stray bytes keep overwriting slot 0 until a start
                ' byte lines the stream up.
                incomingByte(bytesReceived) = CByte(serialDataQueue.Dequeue)

                If incomingByte(0) = &HFE Then

                    bytesReceived += 1

                End If

                ' After the start, command and length bytes have arrived, index 2 gives the
                ' payload length.
                If bytesReceived = 3 Then

                    serialPacketLength = incomingByte(2)

                End If

                If bytesReceived > 2 Then

                    ' A frame is complete at payload length + 3 bytes. Example: FE 01 04 followed
                    ' by four bytes sets serialPacketLength to 4 at the third byte and completes
                    ' at the seventh, calling processCommand with command 1, start 3 and length 4.
                    If bytesReceived = serialPacketLength + 3 Then

                        serialPacketLength = bytesReceived

                        processCommand(incomingByte(1), 3, incomingByte, serialPacketLength - 3)

                        ' Resetting here makes the next byte land in slot 0 again, where it must
                        ' be &HFE to start a new frame.
                        bytesReceived = 0

                    End If

                End If

                ' If we are receiving bytes but havent got a valid command in 

                If bytesReceived = 258 Then

                    ' 258 is the size of a frame with the largest one-byte length, 255 + 3, so the
                    ' count is restarted rather than allowed past it.
                    bytesReceived = 0

                End If

            Loop

        End SyncLock

    End Sub

    ''' <summary>
    ''' SerialPort raises this on a worker thread, not the UI thread, so it only copies bytes into
    ''' serialDataQueue; all parsing and control updates wait for timerBackground.
    ''' </summary>
    Private Sub comPort_DataReceived(ByVal sender As Object, ByVal e As SerialDataReceivedEventArgs) Handles serialPort1.DataReceived

        Dim incomingBytes As Integer = serialPort1.BytesToRead

        ' With zero bytes to read the upper bound is -1, giving an empty array, and the If below
        ' skips the read.
        Dim inbytes(incomingBytes - 1) As Byte

        If incomingBytes > 0 Then

            Try

                incomingBytes = serialPort1.Read(inbytes, 0, inbytes.Length)

                ' Read can return fewer bytes than BytesToRead reported, so the array is trimmed
                ' to what actually arrived before queuing.
                If incomingBytes < inbytes.Length Then Array.Resize(inbytes, incomingBytes)

                SyncLock serialDataQueue.SyncRoot

                    For i = 0 To incomingBytes - 1

                        ' Enqueues a byte to the array

                        serialDataQueue.Enqueue(inbytes(i))

                    Next

                End SyncLock

            Catch

                ' a data received event with zero bytes to read is fired when the usb device is removed.

            End Try

        End If

    End Sub


    ''' <summary>
    ''' Unpacks data_buffer into DeviceData at fixed offsets: ID from offset 0, two 24-byte strings
    ''' at 2 and 26, single bytes 50–69, eight integers at even offsets 70–84, fourteen floats from
    ''' 86, two 6-byte strings at 142 and 148, three 6-byte times from 154, and sixteen floats from
    ''' 172 to 235. It needs data_buffer to hold at least 236 bytes.
    ''' </summary>
    Private Sub update_data()


        DeviceData.ID = TransferByteArray2twoByteInterger(0, data_buffer)

        Dim my_nfc_char_array(23) As Byte
        For i = 0 To 23



            my_nfc_char_array(i) = data_buffer(2 + i)


        Next
        ' Encoding.Default decodes all 24 bytes, so unused trailing bytes such as spaces or zeros
        ' stay in the string.
        DeviceData.Tag_No = System.Text.Encoding.Default.GetString(my_nfc_char_array)
        For i = 0 To 23


            my_nfc_char_array(i) = data_buffer(26 + i)


        Next
        DeviceData.web_address = System.Text.Encoding.Default.GetString(my_nfc_char_array)

        DeviceData.password_byte_0 = data_buffer(50)
        DeviceData.password_byte_1 = data_buffer(51)
        DeviceData.password_byte_2 = data_buffer(52)
        DeviceData.password_byte_3 = data_buffer(53)
        DeviceData.model = data_buffer(54)
        DeviceData.var = data_buffer(55)
        DeviceData.sensor = data_buffer(56)
        DeviceData.config_byte_3 = data_buffer(57)
        DeviceData.config_byte_4 = data_buffer(58)
        DeviceData.config_byte_5 = data_buffer(59)
        DeviceData.config_byte_6 = data_buffer(60)
        DeviceData.config_byte_7 = data_buffer(61)
        DeviceData.config_byte_8 = data_buffer(62)
        DeviceData.config_byte_9 = data_buffer(63)
        DeviceData.config_byte_10 = data_buffer(64)
        DeviceData.config_byte_11 = data_buffer(65)
        DeviceData.config_byte_12 = data_buffer(66)
        DeviceData.config_byte_13 = data_buffer(67)
        DeviceData.config_byte_14 = data_buffer(68)
        DeviceData.config_byte_15 = data_buffer(69)
        DeviceData.config_int_0 = TransferByteArray2twoByteInterger(70, data_buffer)
        DeviceData.config_int_1 = TransferByteArray2twoByteInterger(72, data_buffer)
        DeviceData.config_int_2 = TransferByteArray2twoByteInterger(74, data_buffer)
        DeviceData.config_int_3 = TransferByteArray2twoByteInterger(76, data_buffer)
        DeviceData.config_int_4 = TransferByteArray2twoByteInterger(78, data_buffer)
        DeviceData.config_int_5 = TransferByteArray2twoByteInterger(80, data_buffer)
        DeviceData.config_int_6 = TransferByteArray2twoByteInterger(82, data_buffer)
        DeviceData.config_int_7 = TransferByteArray2twoByteInterger(84, data_buffer)

        ' Each float takes four bytes, read by BitConverter in the machine's byte order; 86 + 13 ×
        ' 4 = 138 puts the last of the fourteen at bytes 138–141.
        DeviceData.config_float_0 = BitConverter.ToSingle(data_buffer, 86)
        DeviceData.config_float_1 = BitConverter.ToSingle(data_buffer, 90)
        DeviceData.config_float_2 = BitConverter.ToSingle(data_buffer, 94)
        DeviceData.config_float_3 = BitConverter.ToSingle(data_buffer, 98)
        DeviceData.config_float_4 = BitConverter.ToSingle(data_buffer, 102)
        DeviceData.config_float_5 = BitConverter.ToSingle(data_buffer, 106)
        DeviceData.config_float_6 = BitConverter.ToSingle(data_buffer, 110)
        DeviceData.config_float_7 = BitConverter.ToSingle(data_buffer, 114)
        DeviceData.config_float_8 = BitConverter.ToSingle(data_buffer, 118)
        DeviceData.config_float_9 = BitConverter.ToSingle(data_buffer, 122)
        DeviceData.config_float_10 = BitConverter.ToSingle(data_buffer, 126)
        DeviceData.config_float_11 = BitConverter.ToSingle(data_buffer, 130)
        DeviceData.config_float_12 = BitConverter.ToSingle(data_buffer, 134)
        DeviceData.config_float_13 = BitConverter.ToSingle(data_buffer, 138)


        ' The 6-byte strings at 142–147 and 148–153 share one scratch array, which is fully
        ' overwritten before each decode.
        Dim my_nfc_char_array_1(5) As Byte
        For i = 0 To 5



            my_nfc_char_array_1(i) = data_buffer(142 + i)


        Next
        DeviceData.config_string_1 = System.Text.Encoding.Default.GetString(my_nfc_char_array_1)
        For i = 0 To 5


            my_nfc_char_array_1(i) = data_buffer(148 + i)


        Next
        DeviceData.config_string_2 = System.Text.Encoding.Default.GetString(my_nfc_char_array_1)

        ' Each time is six single bytes in day, month, year, hours, minutes, seconds order.
        DeviceData.sync_time.day = data_buffer(154)
        DeviceData.sync_time.month = data_buffer(155)
        DeviceData.sync_time.year = data_buffer(156)
        DeviceData.sync_time.hours = data_buffer(157)
        DeviceData.sync_time.minutes = data_buffer(158)
        DeviceData.sync_time.seconds = data_buffer(159)
        DeviceData.min_log_time.day = data_buffer(160)
        DeviceData.min_log_time.month = data_buffer(161)
        DeviceData.min_log_time.year = data_buffer(162)
        DeviceData.min_log_time.hours = data_buffer(163)
        DeviceData.min_log_time.minutes = data_buffer(164)
        DeviceData.min_log_time.seconds = data_buffer(165)
        DeviceData.max_log_time.day = data_buffer(166)
        DeviceData.max_log_time.month = data_buffer(167)
        DeviceData.max_log_time.year = data_buffer(168)
        DeviceData.max_log_time.hours = data_buffer(169)
        DeviceData.max_log_time.minutes = data_buffer(170)
        DeviceData.max_log_time.seconds = data_buffer(171)
        ' cal_float values fill 172–203, then process_float values fill 204–235, the last bytes
        ' read.
        DeviceData.cal_float_0 = BitConverter.ToSingle(data_buffer, 172)
        DeviceData.cal_float_1 = BitConverter.ToSingle(data_buffer, 176)
        DeviceData.cal_float_2 = BitConverter.ToSingle(data_buffer, 180)
        DeviceData.cal_float_3 = BitConverter.ToSingle(data_buffer, 184)
        DeviceData.cal_float_4 = BitConverter.ToSingle(data_buffer, 188)
        DeviceData.cal_float_5 = BitConverter.ToSingle(data_buffer, 192)
        DeviceData.cal_float_6 = BitConverter.ToSingle(data_buffer, 196)
        DeviceData.cal_float_7 = BitConverter.ToSingle(data_buffer, 200)
        DeviceData.process_float_0 = BitConverter.ToSingle(data_buffer, 204)
        DeviceData.process_float_1 = BitConverter.ToSingle(data_buffer, 208)
        DeviceData.process_float_2 = BitConverter.ToSingle(data_buffer, 212)
        DeviceData.process_float_3 = BitConverter.ToSingle(data_buffer, 216)
        DeviceData.process_float_4 = BitConverter.ToSingle(data_buffer, 220)
        DeviceData.process_float_5 = BitConverter.ToSingle(data_buffer, 224)
        DeviceData.process_float_6 = BitConverter.ToSingle(data_buffer, 228)
        DeviceData.process_float_7 = BitConverter.ToSingle(data_buffer, 232)

    End Sub
    ''' <summary>
    ''' Zeroes all 250 positions of data_buffer, so the buffer must have at least that length;
    ''' TAG_DATA_READ ends at 0.
    ''' </summary>
    Sub clean_data_buffer()
        For i = 0 To 249
            data_buffer(i) = 0
            TAG_DATA_READ = 0
        Next
    End Sub



    ''' <summary>
    ''' Acts on one complete frame from parseSerialCommand. pui8Data is the whole receive buffer,
    ''' with the payload starting at index 3 and running for ui8PayLoadLength bytes. Commands
    ''' without a listed case, and those whose branch is empty, are ignored. All of this runs on the
    ''' UI thread because it is reached only from the timerBackground tick.
    ''' </summary>
    Sub processCommand(ByVal eControllerCmd As eNFCControllerCommands, ByVal payloadStartIndex As Byte, ByVal pui8Data() As Byte, ByVal ui8PayLoadLength As Byte)

        '
        ' Local variables
        '

        ' the encoding being used for the string data.

        Dim ascii_encoding As System.Text.Encoding = System.Text.Encoding.ASCII

        Dim ui8idx As Integer = 0


        Select Case eControllerCmd

            Case eNFCControllerCommands.FW_VERSION_CMD


                If True Then

                    toolStripStatusConnectionLabel.Text = my_port_no + " Connected"
                    toolStripStatusConnectionLabel.BackColor = Color.LightGreen

                    ' Get the chars for the user friendly software version.

                    Dim chars(ascii_encoding.GetCharCount(pui8Data, 3, ui8PayLoadLength) - 1) As Char
                    ' The payload bytes from index 3 are decoded as ASCII into
                    ' ToolStripStatusSoftwareVersion, and fw_version_flag then records that this
                    ' reply arrived.
                    ascii_encoding.GetChars(pui8Data, 3, ui8PayLoadLength, chars, 0)

                    Dim strVersion As New String(chars)
                    ToolStripStatusSoftwareVersion.Text = strVersion

                    ToolStripStatusSoftwareVersion.BackColor = Color.LightGreen

                    fw_version_flag = True

                Else

                End If

            Case eNFCControllerCommands.NFC_CONFIGURATION

                If True Then

                Else

                End If



            ' Clears every device label so nothing from the last tag stays on screen once this
            ' command arrives.
            Case eNFCControllerCommands.NFC_MODE_LOST

                If True Then

                    ToolStripStatusLinked.Text = "No Device"
                    ToolStripStatusLinked.BackColor = Color.White

                    labelWriteReply.Text = ""

                    ToolStripStatusLinked.Text = "No Device"


                    lblDeviceIdentity.Text = ""
                    lblDeviceTag.Text = ""
                    lblDeviceContact.Text = ""
                    lblDeviceLogRate.Text = ""
                    lblDeviceLogType.Text = ""
                    lblDeviceLogCount.Text = ""
                    lblDeviceMinReading.Text = ""
                    lblDeviceMaxReading.Text = ""
                    lblDeviceDateTime.Text = ""
                    lblDeviceDelayStart.Text = ""
                    information.Text = " No device detected, make contact with device to read data"


                Else
                End If


            Case eNFCControllerCommands.CE_TECH_DATA

                If True Then

                Else

                End If

            Case eNFCControllerCommands.CE_BITR_DATA

                If True Then

                Else

                End If


            Case eNFCControllerCommands.CE_RSSI_DATA

                If True Then

                Else

                End If


            Case eNFCControllerCommands.RW_TECH_DATA

                If True Then

                Else

                End If

            Case eNFCControllerCommands.RW_BITR_DATA

                If True Then

                Else

                End If


            Case eNFCControllerCommands.RW_RSSI_DATA

                If True Then

                Else

                End If

            ' Only updates the link status; the tag contents come in RW_PAYLOAD_DATA frames.
            Case eNFCControllerCommands.RW_TYPE_DATA

                If True Then
                    ToolStripStatusLinked.BackColor = Color.LightGreen
                    ToolStripStatusLinked.Text = "Device detected"
                Else

                End If

            ' Reassembles a tag record that may span several frames. The first frame carries the
            ' record length big-endian in bytes 7–8 and data from byte 13; later frames carry data
            ' from byte 3. Records up to 179 are shown as manifest only, up to 249 as manifest and
            ' log, and longer ones are stitched into smart_display_Log_buffer block by block until
            ' the remainder fits.
            Case eNFCControllerCommands.RW_PAYLOAD_DATA

                If True Then
                    If TAG_DATA_READ = 6 Then
                        TAG_DATA_READ = 6
                    End If


                    ' Toggling Enabled restarts the five-second NFC_elapse countdown, so the
                    ' reassembly state is kept only while frames keep arriving.
                    NFC_elapse.Enabled = False
                    NFC_elapse.Enabled = True

                    ' new_tag is 0 for the first frame of a record; it returns to 0 when a record
                    ' finishes or when NFC_elapse fires.
                    If new_tag = 0 Then
                        ' Example: bytes 7 and 8 of 02 58 give 2 × 256 + 88 = 600.
                        ui8RecordLength = pui8Data(7) * 256 + pui8Data(8)
                        new_tag = 1

                        ' The copies below read pui8Data from index i + t, so 13 skips the first
                        ' frame's header bytes.
                        t = 13
                        data_block = 1
                        data_offset = 0
                        manifeast_only = False

                        NFC_elapse.Enabled = False
                        NFC_elapse.Enabled = True

                        TAG_DATA_READ = 0
                        manifeast_only = False
                        Me.Cursor = Cursors.WaitCursor
                    End If


                    ' Example: a record length of 170 copies 170 − 8 = 162 bytes, from
                    ' pui8Data(13) through pui8Data(174), into smart_display_Log_buffer from index
                    ' 0.
                    If ui8RecordLength <= 179 Then
                        information.Text = ""
                        information.Text = "Device data"

                        For i = 0 To ui8RecordLength - 8 - 1

                            ' Stops at the end of either buffer, so a length larger than the data
                            ' received cannot index past them.
                            If i >= smart_display_Log_buffer.Length OrElse i + t >= pui8Data.Length Then Exit For
                            smart_display_Log_buffer(i) = pui8Data(i + t)

                        Next
                        t = 0
                        ' Marks the read as manifest only before the display is refreshed.
                        manifeast_only = True
                        update_manifeast()
                        butReadDeviceInformation()
                        new_tag = 0
                        Me.Cursor = Cursors.Default

                    ElseIf ui8RecordLength <= 249 Then
                        ' Uses the same single-frame copy as above, but sets TAG_DATA_READ to 1 to
                        ' record that log data came too.
                        information.Text = "Device data and log read"
                        For i = 0 To ui8RecordLength - 8 - 1

                            If i >= smart_display_Log_buffer.Length OrElse i + t >= pui8Data.Length Then Exit For
                            smart_display_Log_buffer(i) = pui8Data(i + t)

                        Next
                        t = 0


                        update_manifeast()
                        butReadDeviceInformation()
                        TAG_DATA_READ = 1
                        new_tag = 0
                        Me.Cursor = Cursors.Default
                    Else
                        information.Text = ""
                        information.Text = "Device data and log read"


                        If data_offset < ui8RecordLength - 8 Then
                            ' The remaining bytes fit in this frame, so this is the last block of
                            ' the record.
                            If ui8RecordLength - 8 - data_offset < 250 Then
                                ui8idx = ui8RecordLength - 8 - data_offset + 1

                                For i = 0 To ui8idx - 1

                                    If i + data_offset >= smart_display_Log_buffer.Length OrElse i + t >= pui8Data.Length Then Exit For
                                    smart_display_Log_buffer(i + data_offset) = pui8Data(i + t)

                                Next
                                t = 0
                                update_manifeast()
                                butReadDeviceInformation()

                                TAG_DATA_READ = 1
                                new_tag = 0

                            Else
                                ' A full block is 249 bytes, with i running from 0 to 248.
                                ui8idx = 248
                                For i = 0 To ui8idx

                                    If i + data_offset >= smart_display_Log_buffer.Length OrElse i + t >= pui8Data.Length Then Exit For
                                    smart_display_Log_buffer(i + data_offset) = pui8Data(i + t)

                                Next

                                ' The first block advances the offset by 239 and later blocks by
                                ' 249. From here on, data is read from index 3 because later
                                ' frames lack the first frame's longer header.
                                If data_block = 1 Then
                                    data_offset += 239
                                    t = 3
                                Else
                                    data_offset += 249
                                    t = 3
                                End If

                                ' Zeroes indices 0–260 of pui8Data. ByVal still passes the array
                                ' reference, so this is the same incomingByte array that
                                ' parseSerialCommand fills, and it must have at least 261
                                ' elements.
                                For i = 0 To 260
                                    pui8Data(i) = 0
                                Next i


                                ' data_block counts frames of the current record; only the value 1
                                ' selects the 239-byte step.
                                data_block += 1
                            End If

                        Else


                            data_block = data_block


                        End If


                    End If
                Else

                End If

            Case eNFCControllerCommands.RW_STATUS_DATA

                If True Then

                Else

                End If
            Case Else


        End Select

    End Sub


#End Region

#Region "form load and closing"


    ''' <summary>
    ''' Stops device polling and releases the port once the form has closed; the port is closed only
    ''' if Timer1_Tick marked it connected.
    ''' </summary>
    Private Sub DM645TM_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed


        Timer1.Enabled = False

        If serialPort1.IsOpen And comm_port_connected = True Then

            serialPort1.Close()

        End If

    End Sub
    ''' <summary>
    ''' Stops the parser timer and resets the connection label; e.Cancel is not set, so closing
    ''' continues on to FormClosed.
    ''' </summary>
    Private Sub DM645TM_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        timerBackground.Enabled = False
        toolStripStatusConnectionLabel.Text = "Not connected"
        toolStripStatusConnectionLabel.BackColor = Color.White

        Me.Hide()

    End Sub
#End Region

#Region "form background"

    ''' <summary>
    ''' Runs on the UI thread, so processCommand can update controls directly. The timer is stopped
    ''' while parsing because butReadDeviceInformation can show a MessageBox. That MessageBox's
    ''' modal loop would otherwise let this handler run again inside itself.
    ''' </summary>
    Private Sub timerBackground_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timerBackground.Tick

        timerBackground.Stop()
        parseSerialCommand()
        timerBackground.Start()

        ' timeOutCounter counts ticks down to 0, then parks at -1. Timer1_Tick sets it to 2000 on
        ' connect, so it reaches 0 after 2000 ticks.
        If timeOutCounter > 0 Then

            timeOutCounter -= 1

        ElseIf timeOutCounter = 0 Then

            timeOutCounter = -1

        End If

        ' Returns early once the firmware reply has arrived but gui_connect_flag is False, which
        ' SendCommand sets when a write throws.
        If fw_version_flag = True And gui_connect_flag = False Then
            ' no command or fw version to check
            Exit Sub

        End If
        If fw_version_flag = True And gui_connect_flag = True Then
            ' a command received or set

        End If
    End Sub

#End Region
    Sub open_form()

    End Sub
    ''' <summary>
    ''' Replaces character codes 0–31, 33–47, 91–96 and 123–255 with spaces and keeps the rest: the
    ''' space itself, digits, codes 58 to 64 and letters. Example: "A-b#1" becomes "A b 1".
    ''' </summary>
    Function Clean_string(ByVal s As String) As String
        Dim cleanstring As String
        Dim c As Integer
        cleanstring = s
        For c = 0 To 31
            cleanstring = cleanstring.Replace(CStr(Chr(c)), " ")
        Next
        For c = 33 To 47
            cleanstring = cleanstring.Replace(CStr(Chr(c)), " ")
        Next
        For c = 14 To 31
            cleanstring = cleanstring.Replace(CStr(Chr(c)), " ")
        Next
        For c = 91 To 96
            cleanstring = cleanstring.Replace(CStr(Chr(c)), " ")
        Next
        For c = 123 To 255
            cleanstring = cleanstring.Replace(CStr(Chr(c)), " ")
        Next
        Return cleanstring
    End Function

    ''' <summary>
    ''' Command byte of frames from the reader, found at index 1 of each frame parseSerialCommand
    ''' completes; the values fall in the groups &amp;H01–&amp;H03, &amp;H20–&amp;H26,
    ''' &amp;H40–&amp;H45 and &amp;H60–&amp;H66.
    ''' </summary>
    Enum eNFCControllerCommands As Byte
        FW_VERSION_CMD = &H1
        NFC_CONFIGURATION = &H2
        NFC_MODE_LOST = &H3
        P2P_TECH_DATA = &H20
        P2P_BITR_DATA = &H21
        P2P_RSSI_DATA = &H22
        P2P_MODE_DATA = &H23
        P2P_RX_SIZE_DATA = &H24
        P2P_NDEF_TOTAL_SIZE = &H25
        P2P_PAYLOAD_DATA = &H26

        CE_TECH_DATA = &H40
        CE_BITR_DATA = &H41
        CE_RSSI_DATA = &H42
        CE_TYPE_DATA = &H43
        CE_UID_DATA = &H44
        CE_FILE_STATUS = &H45

        RW_TECH_DATA = &H60
        RW_BITR_DATA = &H61
        RW_RSSI_DATA = &H62
        RW_TYPE_DATA = &H63
        RW_UID_DATA = &H64
        RW_PAYLOAD_DATA = &H65
        RW_STATUS_DATA = &H66
    End Enum

    ''' <summary>
    ''' Command byte placed at index 1 of frames sent by SendCommand, grouped as &amp;H80–&amp;H83,
    ''' &amp;HA0–&amp;HA2, &amp;HC0–&amp;HC2 and &amp;HE0–&amp;HE3.
    ''' </summary>
    Private Enum eNFCHostCommands As Byte

        COMM_START = &H80
        COMM_END = &H81
        NFC_TEST_CONFIG = &H82
        TRF_SETTINGS = &H83

        P2P_START_CMD = &HA0
        P2P_STOP_CMD = &HA1
        P2P_PUSH_PAYLOAD = &HA2

        CE_START_CMD = &HC0
        CE_STOP_CMD = &HC1
        CE_NDEF_CONFIG = &HC2

        RW_START_CMD = &HE0
        RW_STOP_CMD = &HE1
        RW_FORMAT_TAG = &HE2
        RW_WRITE_TAG = &HE3

    End Enum

    ''' <summary>
    ''' Selects the record layout in transmitRWNDEF, where only RTD_TEXT builds and sends anything.
    ''' </summary>
    Private Enum eRTDTypes As Byte

        RTD_TEXT = &H1
        RTD_LONG_TEXT = &H2
        RTD_URI = &H3
        RTD_SMARTPOSTER = &H4
        RTD_MIME = &H5

    End Enum


    ''' <summary>
    ''' Byte values &amp;H00 to &amp;H24 for a URI record's identifier code, numbered consecutively.
    ''' </summary>
    Private Enum eNDEF_URIRecord_IDCode As Byte

        UNABRIDGE = &H0
        HTTP_WWW = &H1
        HTTPS_WWW = &H2
        HTTP = &H3
        HTTPS = &H4
        TEL = &H5
        MAILTO = &H6
        FTP_ANONYMOUS = &H7
        FTP_FTP = &H8
        FTPS = &H9
        SFTP = &HA
        SMB = &HB
        NFS = &HC
        FTP = &HD
        DAV = &HE
        NEWS = &HF
        TELNET = &H10
        IMAP = &H11
        RTSP = &H12
        URN = &H13
        POP = &H14
        SIP = &H15
        SIPS = &H16
        TFTP = &H17
        BTSPP = &H18
        BTL2CAP = &H19
        BTGOEP = &H1A
        TCPOBEX = &H1B
        IRDAOBEX = &H1C
        FILE = &H1D
        URN_EPC_ID = &H1E
        URN_EPC_TAG = &H1F
        URN_EPC_PAT = &H20
        URN_EPC_RAW = &H21
        URN_EPC = &H22
        URN_NFC = &H23
        RFU = &H24

    End Enum


    ' Local Implementations
    Private Sub transmitRWNDEF(ByVal ui8Payload() As Byte, ByVal eRTDType As eRTDTypes)
        ' Wraps ui8Payload in a fixed record header and sends it as an RW_WRITE_TAG command. The
        ' buffer is ui8Payload.Length + 11 bytes: 7 header bytes, the payload copied at index 7,
        ' and 4 trailing zero bytes, all of which are sent. Example: the 5-byte CAL1 buffer gives
        ' a 16-byte packet, so SendCommand writes 19 bytes including its own header.
        Dim ui8StaticBytes As Byte

        ' Example Write Tag command; Packet Type, Transfer ID, Command, Phy Type

        Select Case eRTDType

            Case eRTDTypes.RTD_TEXT

                ' Configure NDEF Record for Text
                ' Length Includes heade rbytes

                ui8StaticBytes = 10
                ' An upper bound of Length + 10 makes Length + 11 elements. SendCommand sends
                ' nothing for packets over 256 bytes, so the payload must stay under 246 bytes.
                ReDim ui8TxPacket(ui8Payload.Length + ui8StaticBytes)

                ui8TxPacket(0) = &HD1 ' MB, ME, SR, TNF
                ui8TxPacket(1) = &H1 ' Type Field length
                ui8TxPacket(2) = &HF2   ' Payload Length
                ui8TxPacket(3) = &H54   '

                ui8TxPacket(4) = &H2 '

                'Text Encoding and Identifier code
                ui8TxPacket(5) = &H65   '
                ui8TxPacket(6) = &H6E   '

                ' Write the Tag Text String
                Array.Copy(ui8Payload, 0, ui8TxPacket, 7, ui8Payload.Length)

                write_data = True
                ' The whole packet length is passed, trailing zeros included.
                SendCommand(ui8TxPacket, eNFCHostCommands.RW_WRITE_TAG, ui8TxPacket.Length)

            ' These record types build and send nothing.
            Case eRTDTypes.RTD_LONG_TEXT


            Case eRTDTypes.RTD_URI


            Case eRTDTypes.RTD_SMARTPOSTER


            Case eRTDTypes.RTD_MIME


        End Select

    End Sub


#Region "Form Load"

    ''' <summary>
    ''' Sets up the receive machinery before any reader is found: a placeholder port, the reassembly
    ''' watchdog and the parser timer. Timer1, enabled first, finds and opens the real port on its
    ''' later ticks.
    ''' </summary>
    Private Sub DM645TM_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        PanelCal.Visible = True
        Timer1.Enabled = True
        comm_port_connected = False
        information.Text = " No device detected, make contact with device to read data"

        ' An unopened placeholder, so the IsOpen checks in SendCommand and FormClosed have an
        ' object before Timer1_Tick opens the real port.
        serialPort1 = New System.IO.Ports.SerialPort()


        ReDim ui8TxPacket(500)
        ReDim ui8CurrentMode(5)

        NFC_elapse = New System.Windows.Forms.Timer()
        ' 5000 ms is the gap without payload frames after which NFC_elapse_Tick abandons a partial
        ' tag read.
        NFC_elapse.Interval = 5000
        NFC_elapse.Enabled = True
        NFC_elapse.Start()


        timerBackground = New System.Windows.Forms.Timer()

        ' Polls the receive queue as often as the Windows Forms timer allows.
        timerBackground.Interval = 1
        timerBackground.Enabled = True

        timerBackground.Start()


        ' Turn on RW Mode
        ui8CurrentMode(0) = &HFF
        ui8CurrentMode(1) = &H7
        ui8CurrentMode(2) = &HF

        ' serialPort1 is still the unopened placeholder here, so SendCommand's IsOpen test skips
        ' this write.
        SendCommand(ui8CurrentMode, eNFCHostCommands.RW_START_CMD, 3)

    End Sub
#End Region

    ''' <summary>
    ''' Each calibration button follows the same pattern: clear the reply label, put a short command
    ''' text in data_buffer and send it as a text record. ReDim data_buffer(4) makes five bytes, so
    ''' the four letters are followed by a zero byte.
    ''' </summary>
    Private Sub Button1Cal249R_Click(sender As System.Object, e As System.EventArgs) Handles Button1Cal249R.Click

        labelWriteReply.Text = ""


        ' This replaces the shared 250-byte data_buffer, and the array stays this short until
        ' something assigns a new one.
        ReDim data_buffer(4)
        data_buffer(0) = &H43 'C
        data_buffer(1) = &H41 'A
        data_buffer(2) = &H4C 'L
        data_buffer(3) = &H31 '1

        data_to_write = True
        Dim eRTDType As eRTDTypes = eRTDTypes.RTD_TEXT

        transmitRWNDEF(data_buffer, eRTDType)
    End Sub

    Private Sub ButtonCal100R_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCal100R.Click
        labelWriteReply.Text = ""


        ReDim data_buffer(4)
        data_buffer(0) = &H43 'C
        data_buffer(1) = &H41 'A
        data_buffer(2) = &H4C 'L
        data_buffer(3) = &H32 '2

        data_to_write = True
        Dim eRTDType As eRTDTypes = eRTDTypes.RTD_TEXT

        transmitRWNDEF(data_buffer, eRTDType)
    End Sub

    Private Sub ButtonCal0mV_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCal0mV.Click
        labelWriteReply.Text = ""


        ReDim data_buffer(4)
        data_buffer(0) = &H43 'C
        data_buffer(1) = &H41 'A
        data_buffer(2) = &H4C 'L
        data_buffer(3) = &H33 '3

        data_to_write = True
        Dim eRTDType As eRTDTypes = eRTDTypes.RTD_TEXT

        transmitRWNDEF(data_buffer, eRTDType)
    End Sub

    Private Sub ButtonCal200mV_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCal200mV.Click
        labelWriteReply.Text = ""


        ReDim data_buffer(4)
        data_buffer(0) = &H43 'C
        data_buffer(1) = &H41 'A
        data_buffer(2) = &H4C 'L
        data_buffer(3) = &H34 '4
        data_to_write = True
        Dim eRTDType As eRTDTypes = eRTDTypes.RTD_TEXT

        transmitRWNDEF(data_buffer, eRTDType)

    End Sub

    ''' <summary>
    ''' ReDim data_buffer(3) gives four bytes: three letters followed by a zero byte.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles ButtonMax.Click
        labelWriteReply.Text = ""


        ReDim data_buffer(3)
        data_buffer(0) = &H4D 'M
        data_buffer(1) = &H41 'A
        data_buffer(2) = &H58 'X

        data_to_write = True
        Dim eRTDType As eRTDTypes = eRTDTypes.RTD_TEXT

        transmitRWNDEF(data_buffer, eRTDType)

    End Sub

    ''' <summary>
    ''' Follows the same pattern with a three-letter command text.
    ''' </summary>
    Private Sub ButtonClrMaxMin_Click(sender As System.Object, e As System.EventArgs) Handles ButtonClrMaxMin.Click
        labelWriteReply.Text = ""


        ReDim data_buffer(3)
        data_buffer(0) = &H43 'C
        data_buffer(1) = &H4C 'L
        data_buffer(2) = &H52 'R

        data_to_write = True
        Dim eRTDType As eRTDTypes = eRTDTypes.RTD_TEXT

        transmitRWNDEF(data_buffer, eRTDType)

    End Sub

    ''' <summary>
    ''' Finds the reader among the serial ports listed by WMI, opens it when first seen, and shuts
    ''' the application down if it disappears while connected. The timer is disabled for the whole
    ''' tick so a slow query or a MessageBox cannot start another tick, and it is re-enabled at the
    ''' end.
    ''' </summary>
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick

        Me.Timer1.Enabled = False
        my_string = ""
        my_port_no = ""
        Dim my_device_detected As Boolean = False

        Try
            ' Retrieve the set of serial ports associated with the USB library device
            Dim searcher = New Management.ManagementObjectSearcher("root\cimv2", "SELECT * FROM Win32_SerialPort")
            For Each port As Management.ManagementObject In searcher.Get()
                my_string = port("PNPDeviceID")

                ' For USB devices, the 13 characters starting at index 8 of PNPDeviceID are kept
                ' and compared with the reader's identifier below; other IDs are compared whole.
                If my_string.Substring(0, 3) = "USB" Then
                    my_string = port("PNPDeviceID").substring(8, 13)

                End If

                If my_string = "2047&PID_0300" Then
                    my_device_detected = True

                    ' Only the first sighting after a disconnect opens the port; later ticks just
                    ' record that the reader is still present.
                    If comm_port_connected = False Then


                        my_port_no = port("DeviceID")

                        ' Resets the handshake state: timeOutCounter starts its 2000-tick
                        ' countdown in timerBackground_Tick, and fw_version_flag waits for the
                        ' FW_VERSION_CMD reply.
                        timeOutCounter = 2000
                        fw_version_flag = False
                        rw_mode_enabled = False
                        nfc_test_mode_enabled = False

                        gui_connect_flag = True

                        Try
                            ' OpenSerialPort returns a port already open at 115200 baud; assigning
                            ' it to the WithEvents field attaches comPort_DataReceived to it.
                            serialPort1 = My.Computer.Ports.OpenSerialPort(my_port_no, 115200)
                        Catch ex As UnauthorizedAccessException
                            ' serialPort1 keeps the closed port it had, so the next tick tries again.
                        Catch ex As System.IO.IOException
                        End Try

                        ' open com port if not connected
                        If serialPort1.IsOpen Then

                            ' The first frame on a new connection is COMM_START with no payload,
                            ' three bytes in all.
                            comm_port_connected = True

                            ' begin transmitting commmand requests

                            SendCommand(Nothing, eNFCHostCommands.COMM_START, 0)

                        Else

                        End If
                    Else

                    End If
                End If
            Next
        Catch ex As Management.ManagementException
            MessageBox.Show("An error occurred while querying for WMI data: " + ex.Message)
        End Try

        ' my_device_detected is False only if no listed port matched, so a connected reader that
        ' has vanished ends the application.
        If my_device_detected = False Then
            ''device not detected
            If comm_port_connected = True Then
                comm_port_connected = False

                'cant find nfc reader device so it must have been removed
                toolStripStatusConnectionLabel.Text = ""
                toolStripStatusConnectionLabel.BackColor = Color.Gainsboro

                ToolStripStatusSoftwareVersion.Text = ""
                ToolStripStatusSoftwareVersion.BackColor = Color.Gainsboro

                MessageBox.Show("The NFC reader module has been disconnected, the application will now close down ")
                Me.Timer1.Enabled = False
                Application.Exit()
            End If
        End If

        ' Re-enabled at the end of the tick so polling continues.
        Me.Timer1.Enabled = True

    End Sub

    ''' <summary>
    ''' Decodes smart_display_Log_buffer into smart_display_tag_manifest. Two-byte values are
    ''' little-endian, with the high byte at the odd index: bytes 52 = 44 and 53 = 1 give Log_Rate 1
    ''' × 256 + 44 = 300. Layout: ID at 0–1, strings at 2 and 26, mostly two-byte values at 50–71,
    ''' floats at 72–103, two-byte values at 104–107, password at 108–111, five 6-byte times at
    ''' 112–141, a 10-byte unit string at 142–151 and the delayed start time at 152–157.
    ''' </summary>
    Private Sub update_manifeast()

        smart_display_tag_manifest.ID = smart_display_Log_buffer(1) * 256 + smart_display_Log_buffer(0)
        Dim my_nfc_char_array(23) As Byte
        For i = 0 To 23



            my_nfc_char_array(i) = smart_display_Log_buffer(2 + i)


        Next
        smart_display_tag_manifest.Tag_No = System.Text.Encoding.Default.GetString(my_nfc_char_array)
        For i = 0 To 23


            my_nfc_char_array(i) = smart_display_Log_buffer(26 + i)


        Next
        smart_display_tag_manifest.web_address = System.Text.Encoding.Default.GetString(my_nfc_char_array)

        Me.Cursor = Cursors.Default
        smart_display_tag_manifest.log_pointer = smart_display_Log_buffer(51) * 256 + smart_display_Log_buffer(50)
        smart_display_tag_manifest.Log_Rate = smart_display_Log_buffer(53) * 256 + smart_display_Log_buffer(52)
        smart_display_tag_manifest.Log_Type = smart_display_Log_buffer(55) * 256 + smart_display_Log_buffer(54)
        smart_display_tag_manifest.model = smart_display_Log_buffer(57) * 256 + smart_display_Log_buffer(56)
        smart_display_tag_manifest.sensor = smart_display_Log_buffer(59) * 256 + smart_display_Log_buffer(58)
        smart_display_tag_manifest.battery = smart_display_Log_buffer(61) * 256 + smart_display_Log_buffer(60)
        smart_display_tag_manifest.delayed_start = smart_display_Log_buffer(62)
        smart_display_tag_manifest.delayed_start_state = smart_display_Log_buffer(63)
        smart_display_tag_manifest.log_full = smart_display_Log_buffer(65) * 256 + smart_display_Log_buffer(64)
        smart_display_tag_manifest.Log_rollover = smart_display_Log_buffer(67) * 256 + smart_display_Log_buffer(66)
        smart_display_tag_manifest.file_No_Logs = smart_display_Log_buffer(69) * 256 + smart_display_Log_buffer(68)
        smart_display_tag_manifest.Max_Logs = smart_display_Log_buffer(71) * 256 + smart_display_Log_buffer(70)
        ' Floats use BitConverter in the machine's byte order, four bytes each, so this group runs
        ' from 72 through 103.
        smart_display_tag_manifest.latitude = BitConverter.ToSingle(smart_display_Log_buffer, 72)
        smart_display_tag_manifest.longitude = BitConverter.ToSingle(smart_display_Log_buffer, 76)
        smart_display_tag_manifest.low_PV_range = BitConverter.ToSingle(smart_display_Log_buffer, 80)

        smart_display_tag_manifest.high_PV_range = BitConverter.ToSingle(smart_display_Log_buffer, 84)
        smart_display_tag_manifest.min_PV_range = BitConverter.ToSingle(smart_display_Log_buffer, 88)
        smart_display_tag_manifest.max_PV_range = BitConverter.ToSingle(smart_display_Log_buffer, 92)
        smart_display_tag_manifest.float_1 = BitConverter.ToSingle(smart_display_Log_buffer, 96)

        smart_display_tag_manifest.PV = BitConverter.ToSingle(smart_display_Log_buffer, 100)

        smart_display_tag_manifest.no_logs = smart_display_Log_buffer(105) * 256 + smart_display_Log_buffer(104)
        smart_display_tag_manifest.spare_int = smart_display_Log_buffer(107) * 256 + smart_display_Log_buffer(106)
        smart_display_tag_manifest.password_byte_0 = smart_display_Log_buffer(108)
        smart_display_tag_manifest.password_byte_1 = smart_display_Log_buffer(109)
        smart_display_tag_manifest.password_byte_2 = smart_display_Log_buffer(110)
        smart_display_tag_manifest.password_byte_3 = smart_display_Log_buffer(111)
        smart_display_tag_manifest.log_time_now.day = smart_display_Log_buffer(112)
        smart_display_tag_manifest.log_time_now.month = smart_display_Log_buffer(113)
        smart_display_tag_manifest.log_time_now.year = smart_display_Log_buffer(114)
        smart_display_tag_manifest.log_time_now.hours = smart_display_Log_buffer(115)
        smart_display_tag_manifest.log_time_now.minutes = smart_display_Log_buffer(116)
        smart_display_tag_manifest.log_time_now.seconds = smart_display_Log_buffer(117)
        smart_display_tag_manifest.start_time.day = smart_display_Log_buffer(118)
        smart_display_tag_manifest.start_time.month = smart_display_Log_buffer(119)
        smart_display_tag_manifest.start_time.year = smart_display_Log_buffer(120)
        smart_display_tag_manifest.start_time.hours = smart_display_Log_buffer(121)
        smart_display_tag_manifest.start_time.minutes = smart_display_Log_buffer(122)
        smart_display_tag_manifest.start_time.seconds = smart_display_Log_buffer(123)
        smart_display_tag_manifest.stop_time.day = smart_display_Log_buffer(124)
        smart_display_tag_manifest.stop_time.month = smart_display_Log_buffer(125)
        smart_display_tag_manifest.stop_time.year = smart_display_Log_buffer(126)
        smart_display_tag_manifest.stop_time.hours = smart_display_Log_buffer(127)
        smart_display_tag_manifest.stop_time.minutes = smart_display_Log_buffer(128)
        smart_display_tag_manifest.stop_time.seconds = smart_display_Log_buffer(129)
        smart_display_tag_manifest.min_log_time.day = smart_display_Log_buffer(130)
        smart_display_tag_manifest.min_log_time.month = smart_display_Log_buffer(131)
        smart_display_tag_manifest.min_log_time.year = smart_display_Log_buffer(132)
        smart_display_tag_manifest.min_log_time.hours = smart_display_Log_buffer(133)
        smart_display_tag_manifest.min_log_time.minutes = smart_display_Log_buffer(134)
        smart_display_tag_manifest.min_log_time.seconds = smart_display_Log_buffer(135)
        smart_display_tag_manifest.max_log_time.day = smart_display_Log_buffer(136)
        smart_display_tag_manifest.max_log_time.month = smart_display_Log_buffer(137)
        smart_display_tag_manifest.max_log_time.year = smart_display_Log_buffer(138)
        smart_display_tag_manifest.max_log_time.hours = smart_display_Log_buffer(139)
        smart_display_tag_manifest.max_log_time.minutes = smart_display_Log_buffer(140)
        smart_display_tag_manifest.max_log_time.seconds = smart_display_Log_buffer(141)

        ' The ten unit bytes may be padded; butReadDeviceInformation trims trailing whitespace
        ' before display.
        Dim my_nfc_char_array_1(9) As Byte
        For i = 0 To 9



            my_nfc_char_array_1(i) = smart_display_Log_buffer(142 + i)


        Next
        smart_display_tag_manifest.log_unit_string = System.Text.Encoding.Default.GetString(my_nfc_char_array_1)

        smart_display_tag_manifest.delayed_start_time.day = smart_display_Log_buffer(152)
        smart_display_tag_manifest.delayed_start_time.month = smart_display_Log_buffer(153)
        smart_display_tag_manifest.delayed_start_time.year = smart_display_Log_buffer(154)
        smart_display_tag_manifest.delayed_start_time.hours = smart_display_Log_buffer(155)
        smart_display_tag_manifest.delayed_start_time.minutes = smart_display_Log_buffer(156)
        smart_display_tag_manifest.delayed_start_time.seconds = smart_display_Log_buffer(157)


    End Sub

    ''' <summary>
    ''' Formats smart_display_tag_manifest into the device labels, so update_manifeast must run
    ''' first. Any runtime error jumps to err_handler, which only restores the cursor. Labels set
    ''' before the error keep their values and the rest stay blank.
    ''' </summary>
    Private Sub butReadDeviceInformation()
        Dim minutes_text, seconds_text, hours_text, day_text, month_text As String
        Dim time_text, date_text, unit_string As String

        lblDeviceIdentity.Text = ""
        lblDeviceTag.Text = ""
        lblDeviceContact.Text = ""
        lblDeviceLogRate.Text = ""
        lblDeviceLogType.Text = ""
        lblDeviceLogCount.Text = ""
        lblDeviceMinReading.Text = ""
        lblDeviceMaxReading.Text = ""
        lblDeviceDateTime.Text = ""
        lblDeviceDelayStart.Text = ""
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo err_handler
        ' Only model 2 gets the product name. Any other model shows a message box and "Error", but
        ' the remaining labels are still filled.
        If smart_display_tag_manifest.model = 2 Then
            If manifeast_only = False Then


            End If

            lblDeviceIdentity.Text = Customise.DM650TM_MODEL

        Else
            MessageBox.Show("No device connected", "Device Status")

            lblDeviceIdentity.Text = "Error"

        End If


        lblDeviceTag.Text = smart_display_tag_manifest.Tag_No
        lblDeviceContact.Text = smart_display_tag_manifest.web_address
        Dim lat, [long], log_rate As String

        lat = smart_display_tag_manifest.latitude.ToString
        [long] = smart_display_tag_manifest.longitude.ToString


        lblDeviceLongitude.Text = [long]
        lblDeviceLatitude.Text = lat

        'add logging information to tag here
        If smart_display_tag_manifest.Log_Rate < 60 Then
            ' Rates under a minute show in seconds, with 0 meaning logging is off.
            log_rate = CStr(smart_display_tag_manifest.Log_Rate)
            If log_rate = 0 Then
                lblDeviceLogRate.Text = "Log Off"
            Else
                lblDeviceLogRate.Text = log_rate + " Seconds"
            End If
        Else
            If smart_display_tag_manifest.Log_Rate < 3600 Then
                ' The / operator divides in floating point, so 90 gives 1.5 Minutes here and 5400
                ' gives 1.5 Hours in the next branch.
                lblDeviceLogRate.Text = CStr(smart_display_tag_manifest.Log_Rate / 60) + " Minutes"

            Else
                lblDeviceLogRate.Text = CStr(smart_display_tag_manifest.Log_Rate / 3600) + " Hours"

            End If

        End If


        ' Log_Type 0 shows count / maximum. Any other value is rolling, and once no_logs reaches
        ' Max_Logs a plus is added; for example, 500 of 500 shows "500+  / 500".
        If smart_display_tag_manifest.Log_Type = 0 Then
            lblDeviceLogType.Text = "Fixed Log Period"
            lblDeviceLogCount.Text = smart_display_tag_manifest.no_logs.ToString + " / " + smart_display_tag_manifest.Max_Logs.ToString


        Else
            lblDeviceLogType.Text = "Rolling Log Period"
            Dim my_rolling As String
            my_rolling = ""

            If smart_display_tag_manifest.no_logs >= smart_display_tag_manifest.Max_Logs Then
                my_rolling = "+ "


            Else
                my_rolling = ""
            End If

            lblDeviceLogCount.Text = smart_display_tag_manifest.no_logs.ToString + my_rolling + " / " + smart_display_tag_manifest.Max_Logs.ToString

        End If


        ' Each time field under 10 gets a leading zero, so 7 becomes 07; the year is shown as
        ' stored, with no padding.
        If smart_display_tag_manifest.min_log_time.hours > 9 Then

            hours_text = smart_display_tag_manifest.min_log_time.hours

        Else

            hours_text = "0" + CStr((smart_display_tag_manifest.min_log_time.hours))


        End If
        If smart_display_tag_manifest.min_log_time.minutes > 9 Then

            minutes_text = CStr(smart_display_tag_manifest.min_log_time.minutes)

        Else

            minutes_text = "0" + CStr(smart_display_tag_manifest.min_log_time.minutes)

        End If
        If smart_display_tag_manifest.min_log_time.seconds > 9 Then

            seconds_text = CStr(smart_display_tag_manifest.min_log_time.seconds)

        Else

            seconds_text = "0" + CStr(smart_display_tag_manifest.min_log_time.seconds)

        End If
        If smart_display_tag_manifest.min_log_time.day > 9 Then

            day_text = CStr(smart_display_tag_manifest.min_log_time.day)
        Else

            day_text = "0" + CStr(smart_display_tag_manifest.min_log_time.day)

        End If


        If smart_display_tag_manifest.min_log_time.month > 9 Then

            month_text = CStr(smart_display_tag_manifest.min_log_time.month)
        Else

            month_text = "0" + CStr(smart_display_tag_manifest.min_log_time.month)

        End If

        time_text = hours_text + ":" + minutes_text + ":" + seconds_text
        date_text = day_text + "/" + month_text + "/" + CStr(smart_display_tag_manifest.min_log_time.year)
        ' TrimEnd removes the whitespace that pads the fixed 10-byte unit field.
        unit_string = smart_display_tag_manifest.log_unit_string.TrimEnd()

        ' For models 4, 5, 7 and 8, the battery field sets the decimal places: 2 to 5 directly and
        ' 1 for any other value, so 12.34567 with battery 3 shows 12.346. Model 6 shows nothing.
        ' Every other model is shown in °C with °F added, so 25 gives 25.0°C (77.0 °F).
        If smart_display_tag_manifest.model = 8 Or smart_display_tag_manifest.model = 4 Then
            If smart_display_tag_manifest.battery = 5 Then
                lblDeviceMinReading.Text = FormatNumber(smart_display_tag_manifest.min_PV_range, 5) + " " + unit_string + " @ " + time_text + " on " + date_text
            ElseIf smart_display_tag_manifest.battery = 4 Then
                lblDeviceMinReading.Text = FormatNumber(smart_display_tag_manifest.min_PV_range, 4) + " " + unit_string + " @ " + time_text + " on " + date_text
            ElseIf smart_display_tag_manifest.battery = 3 Then
                lblDeviceMinReading.Text = FormatNumber(smart_display_tag_manifest.min_PV_range, 3) + " " + unit_string + " @ " + time_text + " on " + date_text
            ElseIf smart_display_tag_manifest.battery = 2 Then
                lblDeviceMinReading.Text = FormatNumber(smart_display_tag_manifest.min_PV_range, 2) + " " + unit_string + " @ " + time_text + " on " + date_text
            Else
                lblDeviceMinReading.Text = FormatNumber(smart_display_tag_manifest.min_PV_range, 1) + " " + unit_string + " @ " + time_text + " on " + date_text
            End If
        ElseIf smart_display_tag_manifest.model = 5 Or smart_display_tag_manifest.model = 7 Then
            If smart_display_tag_manifest.battery = 5 Then
                lblDeviceMinReading.Text = FormatNumber(smart_display_tag_manifest.min_PV_range, 5) + " " + unit_string + " @ " + time_text + " on " + date_text
            ElseIf smart_display_tag_manifest.battery = 4 Then
                lblDeviceMinReading.Text = FormatNumber(smart_display_tag_manifest.min_PV_range, 4) + " " + unit_string + " @ " + time_text + " on " + date_text
            ElseIf smart_display_tag_manifest.battery = 3 Then
                lblDeviceMinReading.Text = FormatNumber(smart_display_tag_manifest.min_PV_range, 3) + " " + unit_string + " @ " + time_text + " on " + date_text
            ElseIf smart_display_tag_manifest.battery = 2 Then
                lblDeviceMinReading.Text = FormatNumber(smart_display_tag_manifest.min_PV_range, 2) + " " + unit_string + " @ " + time_text + " on " + date_text
            Else
                lblDeviceMinReading.Text = FormatNumber(smart_display_tag_manifest.min_PV_range, 1) + " " + unit_string + " @ " + time_text + " on " + date_text
            End If
        ElseIf smart_display_tag_manifest.model = 6 Then
            lblDeviceMinReading.Text = ""
        Else
            lblDeviceMinReading.Text = FormatNumber(smart_display_tag_manifest.min_PV_range, 1) + "°C (" + FormatNumber(CDbl(smart_display_tag_manifest.min_PV_range) * 1.8 + 32, 1) + " °F) @ " + time_text + " on " + date_text
        End If


        ' The maximum reading and its time go through the same padding and per-model formatting as
        ' the minimum above.
        If smart_display_tag_manifest.max_log_time.hours > 9 Then

            hours_text = CStr(smart_display_tag_manifest.max_log_time.hours)


        Else

            hours_text = "0" + CStr(smart_display_tag_manifest.max_log_time.hours)

        End If
        If smart_display_tag_manifest.max_log_time.minutes > 9 Then

            minutes_text = CStr(smart_display_tag_manifest.max_log_time.minutes)

        Else

            minutes_text = "0" + CStr(smart_display_tag_manifest.max_log_time.minutes)

        End If
        If smart_display_tag_manifest.max_log_time.seconds > 9 Then

            seconds_text = CStr(smart_display_tag_manifest.max_log_time.seconds)

        Else

            seconds_text = "0" + CStr(smart_display_tag_manifest.max_log_time.seconds)

        End If

        If smart_display_tag_manifest.max_log_time.day > 9 Then

            day_text = CStr(smart_display_tag_manifest.max_log_time.day)


        Else

            day_text = "0" + CStr(smart_display_tag_manifest.max_log_time.day)
        End If
        If smart_display_tag_manifest.max_log_time.month > 9 Then

            month_text = CStr(smart_display_tag_manifest.max_log_time.month)
        Else

            month_text = "0" + CStr(smart_display_tag_manifest.max_log_time.month)

        End If


        time_text = hours_text + ":" + minutes_text + ":" + seconds_text
        date_text = day_text + "/" + month_text + "/" + CStr(smart_display_tag_manifest.max_log_time.year)

        If smart_display_tag_manifest.model = 8 Or smart_display_tag_manifest.model = 4 Then
            If smart_display_tag_manifest.battery = 5 Then
                lblDeviceMaxReading.Text = FormatNumber(smart_display_tag_manifest.max_PV_range, 5) + " " + unit_string + " @ " + time_text + " on " + date_text
            ElseIf smart_display_tag_manifest.battery = 4 Then
                lblDeviceMaxReading.Text = FormatNumber(smart_display_tag_manifest.max_PV_range, 4) + " " + unit_string + " @ " + time_text + " on " + date_text
            ElseIf smart_display_tag_manifest.battery = 3 Then
                lblDeviceMaxReading.Text = FormatNumber(smart_display_tag_manifest.max_PV_range, 3) + " " + unit_string + " @ " + time_text + " on " + date_text
            ElseIf smart_display_tag_manifest.battery = 2 Then
                lblDeviceMaxReading.Text = FormatNumber(smart_display_tag_manifest.max_PV_range, 2) + " " + unit_string + " @ " + time_text + " on " + date_text
            Else
                lblDeviceMaxReading.Text = FormatNumber(smart_display_tag_manifest.max_PV_range, 1) + " " + unit_string + " @ " + time_text + " on " + date_text
            End If
        ElseIf smart_display_tag_manifest.model = 5 Or smart_display_tag_manifest.model = 7 Then
            If smart_display_tag_manifest.battery = 5 Then
                lblDeviceMaxReading.Text = FormatNumber(smart_display_tag_manifest.max_PV_range, 5) + " " + unit_string + " @ " + time_text + " on " + date_text
            ElseIf smart_display_tag_manifest.battery = 4 Then
                lblDeviceMaxReading.Text = FormatNumber(smart_display_tag_manifest.max_PV_range, 4) + " " + unit_string + " @ " + time_text + " on " + date_text
            ElseIf smart_display_tag_manifest.battery = 3 Then
                lblDeviceMaxReading.Text = FormatNumber(smart_display_tag_manifest.max_PV_range, 3) + " " + unit_string + " @ " + time_text + " on " + date_text
            ElseIf smart_display_tag_manifest.battery = 2 Then
                lblDeviceMaxReading.Text = FormatNumber(smart_display_tag_manifest.max_PV_range, 2) + " " + unit_string + " @ " + time_text + " on " + date_text
            Else
                lblDeviceMaxReading.Text = FormatNumber(smart_display_tag_manifest.max_PV_range, 1) + " " + unit_string + " @ " + time_text + " on " + date_text
            End If
        ElseIf smart_display_tag_manifest.model = 6 Then
            lblDeviceMaxReading.Text = ""
        Else
            lblDeviceMaxReading.Text = FormatNumber(smart_display_tag_manifest.max_PV_range, 1) + "°C (" + FormatNumber(CDbl(smart_display_tag_manifest.max_PV_range) * 1.8 + 32, 1) + " °F) @ " + time_text + " on " + date_text
        End If

        If smart_display_tag_manifest.delayed_start = 0 Then

            lblDeviceDelayStart.Text = "Delay Start Off"


        Else
            ' Delay start values are printed without zero padding, so 9 hours 5 minutes shows "@ 9
            ' : 5".
            lblDeviceDelayStart.Text = " Day of month: " + smart_display_tag_manifest.delayed_start_time.day.ToString + " @ " + smart_display_tag_manifest.delayed_start_time.hours.ToString + " : " + smart_display_tag_manifest.delayed_start_time.minutes.ToString
        End If

        If smart_display_tag_manifest.log_time_now.hours > 9 Then

            hours_text = CStr(smart_display_tag_manifest.log_time_now.hours)

        Else

            hours_text = "0" + CStr(smart_display_tag_manifest.log_time_now.hours)

        End If
        If smart_display_tag_manifest.log_time_now.minutes > 9 Then

            minutes_text = CStr(smart_display_tag_manifest.log_time_now.minutes)


        Else

            minutes_text = "0" + CStr(smart_display_tag_manifest.log_time_now.minutes)

        End If
        If smart_display_tag_manifest.log_time_now.seconds > 9 Then

            seconds_text = CStr(smart_display_tag_manifest.log_time_now.seconds)


        Else

            seconds_text = "0" + CStr(smart_display_tag_manifest.log_time_now.seconds)

        End If

        If smart_display_tag_manifest.log_time_now.day > 9 Then

            day_text = CStr(smart_display_tag_manifest.log_time_now.day)
        Else

            day_text = "0" + CStr(smart_display_tag_manifest.log_time_now.day)

        End If


        If smart_display_tag_manifest.log_time_now.month > 9 Then

            month_text = CStr(smart_display_tag_manifest.log_time_now.month)
        Else
            month_text = "0" + CStr(smart_display_tag_manifest.log_time_now.month)
        End If

        ' The tag clock is shown as hh:mm:ss, two spaces, then dd/mm/year.
        lblDeviceDateTime.Text = hours_text + ":" + minutes_text + ":" + seconds_text + "  " + day_text + "/" + month_text + "/" + CStr(smart_display_tag_manifest.log_time_now.year)


        Me.Cursor = Cursors.Default

        Me.Refresh()

        Exit Sub
' Reached on any runtime error after On Error GoTo; only the cursor is reset.
err_handler:
        Me.Cursor = Cursors.Default

    End Sub
    'buttons
#Region "NFC control buttons"


    ''' <summary>
    ''' Fires five seconds after the last RW_PAYLOAD_DATA frame. Resetting data_block, data_offset
    ''' and new_tag makes the next payload frame count as the first frame of a new record. Disabling
    ''' keeps this a single shot until processCommand restarts it.
    ''' </summary>
    Public Sub NFC_elapse_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NFC_elapse.Tick

        data_block = 1
        data_offset = 0
        new_tag = 0
        NFC_elapse.Enabled = False

    End Sub

    ''' <summary>
    ''' Shows the location the tag holds (as read) on a map.
    ''' </summary>
    Private Sub butLookUpLocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butLookUpLocation.Click
        ' Opens a map search through the shell for the latitude and longitude, using the label
        ' text exactly as butReadDeviceInformation formatted it.
        Process.Start("https://www.google.com/maps/place/" & lblDeviceLatitude.Text & "," & lblDeviceLongitude.Text)
    End Sub
#End Region

End Class
