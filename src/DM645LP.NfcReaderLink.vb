' Links the DM645LP form to an NFC reader over a serial port, using frames made of a start byte
' 254, a command byte, a length byte and that many payload bytes. SendCommand builds and writes
' these frames under transmitMutex. comPort_DataReceived queues raw bytes under serialDataQueue's
' lock, and parseSerialCommand drains that queue, rebuilds frames in NfcLink.incomingByte and
' hands each complete frame to processCommand. For tag payload frames, processCommand copies the
' record into data_buffer, decodes it into NfcLink.DeviceData with update_data and shows it only
' for model 50. NfcLink holds the shared reassembly and tag-read state, which the NFC_elapse tick
' resets.
Imports System.Text
Imports System
Imports System.IO.Ports
Imports System.Threading.Thread
Imports System.Threading
Imports System.Threading.Mutex
Imports System.Drawing
Imports System.Drawing.Color

Partial Public Class DM645LP
    Inherits System.Windows.Forms.Form

#Region "Variable declarations"

#End Region

#Region "NFC event handlers"

#End Region

#Region "Serial port Communication"

    ''' <summary>
    ''' Declared WithEvents so that comPort_DataReceived can attach to its DataReceived event
    ''' through a Handles clause.
    ''' </summary>
    Private WithEvents serialPort1 As SerialPort
    Private WithEvents timerBackground As System.Windows.Forms.Timer

#End Region

    ''' <summary>
    ''' One-shot timer: its Tick handler resets the tag reassembly state and then disables the
    ''' timer.
    ''' </summary>
    Private WithEvents NFC_elapse As New System.Windows.Forms.Timer

    ''' <summary>
    ''' Returns a buffer of the given length filled with 32, the ASCII space, so unused text fields
    ''' read as blanks instead of NULs. A length of 0 gives an empty array.
    ''' </summary>
    Public Shared Function CreateSpecialByteArray(ByVal length As Integer) As Byte()
        Dim bytes(length - 1) As Byte
        Dim i As Integer
        For i = 0 To bytes.Length - 1
            bytes(i) = 32
        Next
        Return bytes
    End Function

    ''' <summary>
    ''' Frames the payload as 254, command, length, payload and writes it, holding transmitMutex so
    ''' frames from different callers cannot interleave on the port. packet_length is both the
    ''' payload byte count and the third header byte. For example, a 2-byte payload gives a 5-byte
    ''' write.
    ''' </summary>
    Private Sub SendCommand(ByVal data() As Byte, ByVal eNFCHostCmd As eNFCHostCommands, ByVal packet_length As Integer)
        transmitMutex.WaitOne()
        Dim packet(packet_length + 2) As Byte
        If packet_length > 256 Then
        Else
            packet(0) = 254
            packet(1) = CByte(eNFCHostCmd)
            packet(2) = CByte(packet_length)
            ' Skipped for zero-length commands, so data may then be an empty array.
            If packet_length > 0 Then Array.Copy(data, 0, packet, 3, packet_length)
            ' If the port is closed, the frame is dropped without an error, but the mutex is still
            ' released.
            If serialPort1.IsOpen Then
                Try
                    serialPort1.Write(packet, 0, packet_length + 3)
                Catch ex As Exception
                    ' A failed write only clears NfcLink.gui_connect_flag; the exception is not
                    ' rethrown.
                    NfcLink.gui_connect_flag = False
                End Try
            End If
            transmitMutex.ReleaseMutex()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds frames one byte at a time. Until a 254 start byte arrives, bytesReceived stays 0,
    ''' so each stray byte overwrites index 0. Once index 3 is reached, index 2 gives the payload
    ''' length, and the frame is complete at length+3 bytes. For example, 254, 5, 2, a, b: after the
    ''' third byte the length is 2, and after b bytesReceived is 5, so processCommand gets command
    ''' 5, start 3 and payload length 2.
    ''' </summary>
    Private Sub parseSerialCommand()
        Dim count As Integer
        ' Holds the same lock that comPort_DataReceived enqueues under, so the count taken here
        ' cannot go stale during the loop.
        SyncLock serialDataQueue.SyncRoot
            count = serialDataQueue.Count
            While count <> 0
                count = count - 1
                NfcLink.incomingByte(NfcLink.bytesReceived) = CByte(serialDataQueue.Dequeue())
                If NfcLink.incomingByte(0) = 254 Then NfcLink.bytesReceived = NfcLink.bytesReceived + 1
                If NfcLink.bytesReceived = 3 Then NfcLink.serialPacketLength = NfcLink.incomingByte(2)
                If NfcLink.bytesReceived > 2 Then
                    If NfcLink.bytesReceived = NfcLink.serialPacketLength + 3 Then
                        ' Reused here as the full frame size, so the payload length passed on is
                        ' that size minus the 3 header bytes.
                        NfcLink.serialPacketLength = NfcLink.bytesReceived
                        processCommand(CType(NfcLink.incomingByte(1), eNFCControllerCommands), 3, NfcLink.incomingByte, CByte(NfcLink.serialPacketLength - 3))
                        NfcLink.bytesReceived = 0
                    End If
                End If
                ' 258 is the largest possible frame, a 3-byte header plus 255 payload bytes, so
                ' the index is forced back to 0 at that point.
                If NfcLink.bytesReceived = 258 Then NfcLink.bytesReceived = 0
            End While
        End SyncLock
    End Sub

    ''' <summary>
    ''' Only moves bytes from the port into serialDataQueue and does no parsing. If Read returns
    ''' fewer bytes than BytesToRead reported, the buffer is trimmed so that only the bytes actually
    ''' read are queued.
    ''' </summary>
    Private Sub comPort_DataReceived(ByVal sender As Object, ByVal e As SerialDataReceivedEventArgs) Handles serialPort1.DataReceived
        Dim bytesRead As Integer = serialPort1.BytesToRead
        Dim buffer(bytesRead - 1) As Byte
        Dim i As Integer
        If bytesRead > 0 Then
            Try
                bytesRead = serialPort1.Read(buffer, 0, buffer.Length)
                If bytesRead < buffer.Length Then Array.Resize(buffer, bytesRead)
                SyncLock serialDataQueue.SyncRoot
                    For i = 0 To bytesRead - 1
                        serialDataQueue.Enqueue(buffer(i))
                    Next
                End SyncLock
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Decodes the tag record in data_buffer at fixed offsets. The layout is: 0–1 ID, 2–25 and
    ''' 26–49 text, 50–53 password bytes, 54 model, 55 var, 56 sensor, 57–69 config bytes, 70–85
    ''' eight two-byte ints, 86–141 fourteen singles, 142–153 two 6-byte strings, 154–171 three
    ''' 6-byte timestamps, and 172–235 sixteen singles. Any change to the tag layout must shift
    ''' these offsets together.
    ''' </summary>
    Private Sub update_data()
        NfcLink.DeviceData.ID = ByteArrays.TransferByteArray2twoByteInterger(0, data_buffer)
        Dim i As Integer
        Dim text_bytes(23) As Byte
        For i = 0 To 23
            text_bytes(i) = data_buffer(i + 2)
        Next
        ' Encoding.Default uses the system ANSI code page, so the same bytes can give different
        ' text on another machine.
        NfcLink.DeviceData.Tag_No = Encoding.Default.GetString(text_bytes)
        For i = 0 To 23
            text_bytes(i) = data_buffer(i + 26)
        Next
        NfcLink.DeviceData.web_address = Encoding.Default.GetString(text_bytes)
        NfcLink.DeviceData.password_byte_0 = data_buffer(50)
        NfcLink.DeviceData.password_byte_1 = data_buffer(51)
        NfcLink.DeviceData.password_byte_2 = data_buffer(52)
        NfcLink.DeviceData.password_byte_3 = data_buffer(53)
        NfcLink.DeviceData.model = data_buffer(54)
        NfcLink.DeviceData.var = data_buffer(55)
        NfcLink.DeviceData.sensor = data_buffer(56)
        NfcLink.DeviceData.config_byte_3 = data_buffer(57)
        NfcLink.DeviceData.config_byte_4 = data_buffer(58)
        NfcLink.DeviceData.config_byte_5 = data_buffer(59)
        NfcLink.DeviceData.config_byte_6 = data_buffer(60)
        NfcLink.DeviceData.config_byte_7 = data_buffer(61)
        NfcLink.DeviceData.config_byte_8 = data_buffer(62)
        NfcLink.DeviceData.config_byte_9 = data_buffer(63)
        NfcLink.DeviceData.config_byte_10 = data_buffer(64)
        NfcLink.DeviceData.config_byte_11 = data_buffer(65)
        NfcLink.DeviceData.config_byte_12 = data_buffer(66)
        NfcLink.DeviceData.config_byte_13 = data_buffer(67)
        NfcLink.DeviceData.config_byte_14 = data_buffer(68)
        NfcLink.DeviceData.config_byte_15 = data_buffer(69)
        NfcLink.DeviceData.config_int_0 = ByteArrays.TransferByteArray2twoByteInterger(70, data_buffer)
        NfcLink.DeviceData.config_int_1 = ByteArrays.TransferByteArray2twoByteInterger(72, data_buffer)
        NfcLink.DeviceData.config_int_2 = ByteArrays.TransferByteArray2twoByteInterger(74, data_buffer)
        NfcLink.DeviceData.config_int_3 = ByteArrays.TransferByteArray2twoByteInterger(76, data_buffer)
        NfcLink.DeviceData.config_int_4 = ByteArrays.TransferByteArray2twoByteInterger(78, data_buffer)
        NfcLink.DeviceData.config_int_5 = ByteArrays.TransferByteArray2twoByteInterger(80, data_buffer)
        NfcLink.DeviceData.config_int_6 = ByteArrays.TransferByteArray2twoByteInterger(82, data_buffer)
        NfcLink.DeviceData.config_int_7 = ByteArrays.TransferByteArray2twoByteInterger(84, data_buffer)
        ' BitConverter reads in the machine's byte order. CDec throws OverflowException for NaN,
        ' infinity or values outside the Decimal range.
        NfcLink.DeviceData.config_float_0 = CDec(BitConverter.ToSingle(data_buffer, 86))
        NfcLink.DeviceData.config_float_1 = CDec(BitConverter.ToSingle(data_buffer, 90))
        NfcLink.DeviceData.config_float_2 = CDec(BitConverter.ToSingle(data_buffer, 94))
        NfcLink.DeviceData.config_float_3 = CDec(BitConverter.ToSingle(data_buffer, 98))
        NfcLink.DeviceData.config_float_4 = CDec(BitConverter.ToSingle(data_buffer, 102))
        NfcLink.DeviceData.config_float_5 = CDec(BitConverter.ToSingle(data_buffer, 106))
        NfcLink.DeviceData.config_float_6 = CDec(BitConverter.ToSingle(data_buffer, 110))
        NfcLink.DeviceData.config_float_7 = CDec(BitConverter.ToSingle(data_buffer, 114))
        NfcLink.DeviceData.config_float_8 = CDec(BitConverter.ToSingle(data_buffer, 118))
        NfcLink.DeviceData.config_float_9 = CDec(BitConverter.ToSingle(data_buffer, 122))
        NfcLink.DeviceData.config_float_10 = CDec(BitConverter.ToSingle(data_buffer, 126))
        NfcLink.DeviceData.config_float_11 = CDec(BitConverter.ToSingle(data_buffer, 130))
        NfcLink.DeviceData.config_float_12 = CDec(BitConverter.ToSingle(data_buffer, 134))
        NfcLink.DeviceData.config_float_13 = CDec(BitConverter.ToSingle(data_buffer, 138))
        Dim string_bytes(5) As Byte
        For i = 0 To 5
            string_bytes(i) = data_buffer(i + 142)
        Next
        NfcLink.DeviceData.config_string_1 = Encoding.Default.GetString(string_bytes)
        For i = 0 To 5
            string_bytes(i) = data_buffer(i + 148)
        Next
        NfcLink.DeviceData.config_string_2 = Encoding.Default.GetString(string_bytes)
        ' Each timestamp is six single bytes in the order day, month, year, hours, minutes,
        ' seconds, so the year is held in one byte.
        NfcLink.DeviceData.sync_time.day = data_buffer(154)
        NfcLink.DeviceData.sync_time.month = data_buffer(155)
        NfcLink.DeviceData.sync_time.year = data_buffer(156)
        NfcLink.DeviceData.sync_time.hours = data_buffer(157)
        NfcLink.DeviceData.sync_time.minutes = data_buffer(158)
        NfcLink.DeviceData.sync_time.seconds = data_buffer(159)
        NfcLink.DeviceData.min_log_time.day = data_buffer(160)
        NfcLink.DeviceData.min_log_time.month = data_buffer(161)
        NfcLink.DeviceData.min_log_time.year = data_buffer(162)
        NfcLink.DeviceData.min_log_time.hours = data_buffer(163)
        NfcLink.DeviceData.min_log_time.minutes = data_buffer(164)
        NfcLink.DeviceData.min_log_time.seconds = data_buffer(165)
        NfcLink.DeviceData.max_log_time.day = data_buffer(166)
        NfcLink.DeviceData.max_log_time.month = data_buffer(167)
        NfcLink.DeviceData.max_log_time.year = data_buffer(168)
        NfcLink.DeviceData.max_log_time.hours = data_buffer(169)
        NfcLink.DeviceData.max_log_time.minutes = data_buffer(170)
        NfcLink.DeviceData.max_log_time.seconds = data_buffer(171)
        NfcLink.DeviceData.cal_float_0 = CDec(BitConverter.ToSingle(data_buffer, 172))
        NfcLink.DeviceData.cal_float_1 = CDec(BitConverter.ToSingle(data_buffer, 176))
        NfcLink.DeviceData.cal_float_2 = CDec(BitConverter.ToSingle(data_buffer, 180))
        NfcLink.DeviceData.cal_float_3 = CDec(BitConverter.ToSingle(data_buffer, 184))
        NfcLink.DeviceData.cal_float_4 = CDec(BitConverter.ToSingle(data_buffer, 188))
        NfcLink.DeviceData.cal_float_5 = CDec(BitConverter.ToSingle(data_buffer, 192))
        NfcLink.DeviceData.cal_float_6 = CDec(BitConverter.ToSingle(data_buffer, 196))
        NfcLink.DeviceData.cal_float_7 = CDec(BitConverter.ToSingle(data_buffer, 200))
        NfcLink.DeviceData.process_float_0 = CDec(BitConverter.ToSingle(data_buffer, 204))
        NfcLink.DeviceData.process_float_1 = CDec(BitConverter.ToSingle(data_buffer, 208))
        NfcLink.DeviceData.process_float_2 = CDec(BitConverter.ToSingle(data_buffer, 212))
        NfcLink.DeviceData.process_float_3 = CDec(BitConverter.ToSingle(data_buffer, 216))
        NfcLink.DeviceData.process_float_4 = CDec(BitConverter.ToSingle(data_buffer, 220))
        NfcLink.DeviceData.process_float_5 = CDec(BitConverter.ToSingle(data_buffer, 224))
        NfcLink.DeviceData.process_float_6 = CDec(BitConverter.ToSingle(data_buffer, 228))
        NfcLink.DeviceData.process_float_7 = CDec(BitConverter.ToSingle(data_buffer, 232))
    End Sub

    Private Sub update_form_data()
        ' "#000.000" pads to at least three integer digits and three decimals, so 4.5 shows as
        ' 004.500.
        Cal_float_0.Text = Format(NfcLink.DeviceData.cal_float_0, "#000.000")
        Cal_float_1.Text = Format(NfcLink.DeviceData.cal_float_1, "#000.000")
        mA_reading.Text = Format(NfcLink.DeviceData.process_float_0, "#000.000")
        Display_PV.Text = Format(NfcLink.DeviceData.process_float_1, "#000.000")
    End Sub

    Public Sub clr_form_data()
        Cal_float_0.Text = ""
        Cal_float_1.Text = ""
        mA_reading.Text = ""
        Display_PV.Text = ""
    End Sub

    ''' <summary>
    ''' Puts reassembly back to its start state: block 1, offset 0 and no tag in progress.
    ''' </summary>
    Public Sub NFC_elapse_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles NFC_elapse.Tick
        NfcLink.data_block = 1
        NfcLink.data_offset = 0
        NfcLink.new_tag = 0
        NFC_elapse.Enabled = False
    End Sub

    ''' <summary>
    ''' Zeros indices 0 to 249 only. The buffer allocated in processCommand has 251 elements, so
    ''' index 250 is left as allocated.
    ''' </summary>
    Public Sub clean_data_buffer()
        Dim i As Integer
        For i = 0 To 249
            data_buffer(i) = 0
            NfcLink.TAG_DATA_READ = 0
        Next
    End Sub

    ''' <summary>
    ''' Acts on one complete frame. The payload is read from index 3 of pui8Data; the FW_VERSION_CMD
    ''' and RW_STATUS_DATA branches use the literal 3 and not payloadStartIndex. Commands not listed
    ''' here, and the ones that Exit Sub, change nothing.
    ''' </summary>
    Public Sub processCommand(ByVal eControllerCmd As eNFCControllerCommands, ByVal payloadStartIndex As Byte, ByVal pui8Data() As Byte, ByVal ui8PayLoadLength As Byte)
        Dim ascii As Encoding = Encoding.ASCII
        Dim i As Integer = 0

        Select Case eControllerCmd
            Case eNFCControllerCommands.FW_VERSION_CMD
                toolStripStatusConnectionLabel.Text = my_port_no & " Connected"
                toolStripStatusConnectionLabel.BackColor = Color.LightGreen
                ' The char array is sized from the payload first, so GetChars fills it exactly and
                ' the status strip shows the version text with no trailing padding.
                Dim version_chars(ascii.GetCharCount(pui8Data, 3, ui8PayLoadLength) - 1) As Char
                ascii.GetChars(pui8Data, 3, ui8PayLoadLength, version_chars, 0)
                Dim version As String = New String(version_chars)
                ToolStripStatusSoftwareVersion.Text = version
                ToolStripStatusSoftwareVersion.BackColor = Color.LightGreen
                NfcLink.fw_version_flag = True
            Case eNFCControllerCommands.NFC_CONFIGURATION
                Exit Sub
            Case eNFCControllerCommands.NFC_MODE_LOST
                clr_form_data()
                ToolStripStatusLinked.Text = "No Device"
                ToolStripStatusLinked.BackColor = Color.White
                labelWriteReply.Text = ""
            Case eNFCControllerCommands.CE_TECH_DATA
                Exit Sub
            Case eNFCControllerCommands.CE_BITR_DATA
                Exit Sub
            Case eNFCControllerCommands.CE_RSSI_DATA
                Exit Sub
            Case eNFCControllerCommands.RW_TECH_DATA
                Exit Sub
            Case eNFCControllerCommands.RW_BITR_DATA
                Exit Sub
            Case eNFCControllerCommands.RW_RSSI_DATA
                Exit Sub
            Case eNFCControllerCommands.RW_TYPE_DATA
                ToolStripStatusLinked.BackColor = Color.LightGreen
                ToolStripStatusLinked.Text = "Device detected"
            Case eNFCControllerCommands.RW_PAYLOAD_DATA
                ' Only frames whose first payload byte has the 16 bit set carry tag data; other
                ' RW_PAYLOAD_DATA frames are ignored.
                If (pui8Data(3) And 16) > 0 Then
                    If NfcLink.new_tag = 0 Then
                        data_buffer = New Byte(250) {}
                        NfcLink.ui8RecordLength = pui8Data(5)
                        NfcLink.new_tag = 1
                        ' In a new-tag frame the record data starts at frame index 11, and the
                        ' record length is read from index 5.
                        NfcLink.t = 11
                        clean_data_buffer()
                        NfcLink.TAG_DATA_READ = 0
                    End If
                    ' Accepts a record length of at most 242, which copies 242 − 5 = 237 bytes to
                    ' data_buffer 0–236. That covers every offset update_data reads, 0–235, and
                    ' reads the frame no further than index 247.
                    If NfcLink.ui8RecordLength <= 242 Then
                        For i = 0 To NfcLink.ui8RecordLength - 6
                            data_buffer(i) = pui8Data(i + NfcLink.t)
                        Next
                        NfcLink.t = 0
                        update_data()
                        ' Only model 50 is treated as this form's device. Reassembly restarts
                        ' after the If whatever the model is.
                        If NfcLink.DeviceData.model = 50 Then
                            update_form_data()
                            write_config_to_read_editor()
                            open_form()
                            NfcLink.TAG_DATA_READ = 1
                        Else
                            MessageBox.Show("Wrong device - please close this form  and select applicable form for your device")
                        End If
                        ' Clearing new_tag means the next payload frame allocates and fills a
                        ' fresh buffer.
                        NfcLink.new_tag = 0
                    Else
                        ' A record over 242 bytes is dropped, and reassembly restarts at the next
                        ' frame.
                        NfcLink.new_tag = 0
                    End If
                End If
            Case eNFCControllerCommands.RW_STATUS_DATA
                Dim status_chars(ascii.GetCharCount(pui8Data, 3, ui8PayLoadLength) - 1) As Char
                ascii.GetChars(pui8Data, 3, ui8PayLoadLength, status_chars, 0)
                Dim status As String = New String(status_chars)
                ' Replies shorter than 10 characters are not shown, so labelWriteReply keeps its
                ' previous text.
                If status.Length < 10 Then
                Else
                    labelWriteReply.Text = status
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Runs after FormClosing. It closes the port only when it is open and comm_port_connected is
    ''' set.
    ''' </summary>
    Private Sub DM645LP_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        Timer1.Enabled = False
        If serialPort1.IsOpen And comm_port_connected Then serialPort1.Close()
    End Sub

    ''' <summary>
    ''' Stops the background timer and resets the connection label, then hides the form.
    ''' </summary>
    Private Sub DM645LP_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        timerBackground.Enabled = False
        toolStripStatusConnectionLabel.Text = "Not connected"
        toolStripStatusConnectionLabel.BackColor = Color.White
        Me.Hide()
    End Sub

End Class
