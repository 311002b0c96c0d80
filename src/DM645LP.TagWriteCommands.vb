' Packs configuration and calibration commands into data_buffer, wraps them in an NDEF Text record
' and passes them to SendCommand as a reader/writer tag-write command, and uses a timer to poll
' WMI for the USB serial NFC reader. The write buttons fill data_buffer and set data_to_write,
' then call transmitRWNDEF, which builds ui8TxPacket and sets write_data before sending. Timer1
' opens serialPort1 when the reader first appears and sends COMM_START. It closes the application
' if a connected reader disappears. data_buffer, ui8TxPacket, serialPort1 and the connection flags
' are shared class state, and each write button replaces data_buffer.
Imports System.IO
Imports System.Management 'used fot getting avaialble com ports
Imports SysaRex.NfcLink
Imports System.Drawing
Imports System.Windows.Forms
Imports System.IO.Ports

Partial Public Class DM645LP
    Inherits System.Windows.Forms.Form

    Public Delegate Sub ScanDataRecievedEventHandler(ByVal data As String)
    ''' <summary>
    ''' Only fills data_buffer with a 207-byte configuration image (indices 0 to 206); the caller
    ''' sends it. Fields sit at fixed offsets, and each offset equals the previous offset plus that
    ''' field's size, so resizing one field means shifting every later offset and the ReDim bound.
    ''' </summary>
    Private Sub send_config_to_device()

        ReDim data_buffer(206)
        ' Runs before any field is copied, so whatever it stores in DeviceData is what gets
        ' packed.
        Call write_editor_to_config()

        ' The ASCII header "CON" marks a configuration image, where the calibration buttons use
        ' "CAL".
        data_buffer(0) = Asc("C")
        data_buffer(1) = Asc("O")
        data_buffer(2) = Asc("N")
        ' The two-byte ID fills indices 3 and 4; Tag_No starts at 5.
        TransfertwoByteInterger2ByteArray(DeviceData.ID, 3, data_buffer)
        ' Arguments are string, field length, start index: 24 bytes at 5 end at 28, so web_address
        ' starts at 29 and ends at 52.
        LoadString2ByteArray(DeviceData.Tag_No, 24, 5, data_buffer) 'added 11-9-17
        LoadString2ByteArray(DeviceData.web_address, 24, 29, data_buffer) 'added 11-9-17
        ' Single bytes follow from 53 to 72: four password bytes, then model, var, sensor and
        ' config bytes 3 to 15.
        data_buffer(53) = DeviceData.password_byte_0
        data_buffer(54) = DeviceData.password_byte_1
        data_buffer(55) = DeviceData.password_byte_2
        data_buffer(56) = DeviceData.password_byte_3
        data_buffer(57) = DeviceData.model
        data_buffer(58) = DeviceData.var
        data_buffer(59) = DeviceData.sensor
        data_buffer(60) = DeviceData.config_byte_3
        data_buffer(61) = DeviceData.config_byte_4 'sensor specific byte
        data_buffer(62) = DeviceData.config_byte_5
        data_buffer(63) = DeviceData.config_byte_6
        data_buffer(64) = DeviceData.config_byte_7
        data_buffer(65) = DeviceData.config_byte_8
        data_buffer(66) = DeviceData.config_byte_9
        data_buffer(67) = DeviceData.config_byte_10 'Sample time
        data_buffer(68) = DeviceData.config_byte_11
        data_buffer(69) = DeviceData.config_byte_12
        data_buffer(70) = DeviceData.config_byte_13
        data_buffer(71) = DeviceData.config_byte_14
        data_buffer(72) = DeviceData.config_byte_15 'sensor specific byte
        ' Eight two-byte integers run from 73 to 88, each two after the last.
        TransfertwoByteInterger2ByteArray(DeviceData.config_int_0, 73, data_buffer) 'Sensor constant (dmm rang of sensor)
        TransfertwoByteInterger2ByteArray(DeviceData.config_int_1, 75, data_buffer) 'used obn analogue option
        TransfertwoByteInterger2ByteArray(DeviceData.config_int_2, 77, data_buffer)
        TransfertwoByteInterger2ByteArray(DeviceData.config_int_3, 79, data_buffer) 'sensor specific integer
        TransfertwoByteInterger2ByteArray(DeviceData.config_int_4, 81, data_buffer)
        TransfertwoByteInterger2ByteArray(DeviceData.config_int_5, 83, data_buffer)
        TransfertwoByteInterger2ByteArray(DeviceData.config_int_6, 85, data_buffer) 'sensor specific integer
        TransfertwoByteInterger2ByteArray(DeviceData.config_int_7, 87, data_buffer)
        ' Fourteen four-byte floats run from 89 to 144, so the first six-byte string starts at
        ' 145.
        LoadFloat2ByteArray(DeviceData.config_float_0, 89, data_buffer)
        LoadFloat2ByteArray(DeviceData.config_float_1, 93, data_buffer)
        LoadFloat2ByteArray(DeviceData.config_float_2, 97, data_buffer)
        LoadFloat2ByteArray(DeviceData.config_float_3, 101, data_buffer)
        LoadFloat2ByteArray(DeviceData.config_float_4, 105, data_buffer)
        LoadFloat2ByteArray(DeviceData.config_float_5, 109, data_buffer) 'sensor specific float
        LoadFloat2ByteArray(DeviceData.config_float_6, 113, data_buffer)
        LoadFloat2ByteArray(DeviceData.config_float_7, 117, data_buffer)
        LoadFloat2ByteArray(DeviceData.config_float_8, 121, data_buffer)
        LoadFloat2ByteArray(DeviceData.config_float_9, 125, data_buffer)
        LoadFloat2ByteArray(DeviceData.config_float_10, 129, data_buffer)
        LoadFloat2ByteArray(DeviceData.config_float_11, 133, data_buffer)
        LoadFloat2ByteArray(DeviceData.config_float_12, 137, data_buffer)
        LoadFloat2ByteArray(DeviceData.config_float_13, 141, data_buffer)
        ' Two six-byte strings fill 145 to 150 and 151 to 156.
        LoadString2ByteArray(DeviceData.config_string_1, 6, 145, data_buffer)
        LoadString2ByteArray(DeviceData.config_string_2, 6, 151, data_buffer)
        ' Three timestamps of six single bytes each (day, month, year, hours, minutes, seconds)
        ' fill 157 to 174, so the year occupies one byte.
        data_buffer(157) = DeviceData.sync_time.day
        data_buffer(158) = DeviceData.sync_time.month
        data_buffer(159) = DeviceData.sync_time.year
        data_buffer(160) = DeviceData.sync_time.hours
        data_buffer(161) = DeviceData.sync_time.minutes
        data_buffer(162) = DeviceData.sync_time.seconds
        data_buffer(163) = DeviceData.min_log_time.day
        data_buffer(164) = DeviceData.min_log_time.month
        data_buffer(165) = DeviceData.min_log_time.year
        data_buffer(166) = DeviceData.min_log_time.hours
        data_buffer(167) = DeviceData.min_log_time.minutes
        data_buffer(168) = DeviceData.min_log_time.seconds
        data_buffer(169) = DeviceData.max_log_time.day
        data_buffer(170) = DeviceData.max_log_time.month
        data_buffer(171) = DeviceData.max_log_time.year
        data_buffer(172) = DeviceData.max_log_time.hours
        data_buffer(173) = DeviceData.max_log_time.minutes
        data_buffer(174) = DeviceData.max_log_time.seconds
        ' Eight calibration floats fill 175 to 206; the last one, at 203, ends exactly on the
        ' final index of the ReDim(206) buffer.
        LoadFloat2ByteArray(DeviceData.cal_float_0, 175, data_buffer)
        LoadFloat2ByteArray(DeviceData.cal_float_1, 179, data_buffer)
        LoadFloat2ByteArray(DeviceData.cal_float_2, 183, data_buffer)
        LoadFloat2ByteArray(DeviceData.cal_float_3, 187, data_buffer)
        LoadFloat2ByteArray(DeviceData.cal_float_4, 191, data_buffer)
        LoadFloat2ByteArray(DeviceData.cal_float_5, 195, data_buffer)
        LoadFloat2ByteArray(DeviceData.cal_float_6, 199, data_buffer)
        LoadFloat2ByteArray(DeviceData.cal_float_7, 203, data_buffer)


    End Sub

    ''' <summary>
    ''' The buffer is built first, then the reply label is cleared and data_to_write is set, so the
    ''' flag is already true when the packet goes out.
    ''' </summary>
    Private Sub ButtonwriteData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonwriteData.Click
        Call send_config_to_device()
        labelWriteReply.Text = ""
        data_to_write = True

        ' RTD_TEXT selects the only branch of transmitRWNDEF that builds and sends a packet.
        transmitRWNDEF(data_buffer, eRTDTypes.RTD_TEXT) 'type not used in this context but still included

    End Sub

    ''' <summary>
    ''' Values follow the NFC Forum URI record identifier codes that prefix a URI payload.
    ''' </summary>
    Private Enum eNDEF_URIRecord_IDCode As Byte
        UNABRIDGE = 0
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

    ''' <summary>
    ''' Command codes passed to SendCommand, grouped by mode in the high nibble: 0x8 general, 0xA
    ''' peer-to-peer, 0xC card emulation, 0xE reader/writer.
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
    ''' Codes from the controller use the same grouping in lower ranges; RW_STATUS_DATA is written
    ''' in decimal, and 102 equals 0x66, continuing the 0x6x reader/writer run.
    ''' </summary>
    Public Enum eNFCControllerCommands As Byte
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
        RW_STATUS_DATA = 102
    End Enum

    Private Enum eRTDTypes As Byte
        RTD_TEXT = &H1
        RTD_LONG_TEXT = &H2
        RTD_URI = &H3
        RTD_SMARTPOSTER = &H4
        RTD_MIME = &H5
    End Enum

    ''' <summary>
    ''' ReDim(len + 10) gives len + 11 bytes: a 7-byte header, the payload from index 7, and 4
    ''' trailing zero bytes. A 207-byte configuration image gives a 218-byte packet; a 5-byte
    ''' calibration buffer gives 16.
    ''' </summary>
    Private Sub transmitRWNDEF(ByVal ui8Payload() As Byte, ByVal eRTDType As eRTDTypes)

        Select Case eRTDType
            Case eRTDTypes.RTD_TEXT

                ReDim ui8TxPacket(ui8Payload.Length + 10)

                ' 0xD1 is an NDEF record header with message-begin, message-end and short-record
                ' set and TNF 1 (well-known). Byte 1 is the type length, 1. Byte 2, the payload
                ' length, is the constant 0xF2 whatever the payload size. Byte 3, 0x54, is the
                ' type "T".
                ui8TxPacket(0) = &HD1
                ui8TxPacket(1) = 1
                ui8TxPacket(2) = &HF2
                ui8TxPacket(3) = &H54
                ' The value 2 sits in the Text record status-byte position, and it equals the
                ' length of the two language bytes "en" that follow.
                ui8TxPacket(4) = eNDEF_URIRecord_IDCode.HTTPS_WWW 'this isn't used just set to anyhting
                ui8TxPacket(5) = &H65
                ui8TxPacket(6) = &H6E
                ' Throws if ui8Payload is Nothing, before anything is sent.
                Array.Copy(ui8Payload, 0, ui8TxPacket, 7, ui8Payload.Length)


                write_data = True
                ' The length passed counts the whole packet, including the four zero bytes after
                ' the payload.
                SendCommand(ui8TxPacket, eNFCHostCommands.RW_WRITE_TAG, ui8TxPacket.Length)

            ' These types build no packet and send nothing.
            Case eRTDTypes.RTD_LONG_TEXT
            Case eRTDTypes.RTD_URI
            Case eRTDTypes.RTD_SMARTPOSTER
            Case eRTDTypes.RTD_MIME
        End Select

    End Sub

    Private Sub ButtonCal4mA_Click(sender As Object, e As EventArgs) Handles ButtonCal4mA.Click
        Me.Cursor = Cursors.WaitCursor ' Change the mouse cursor to an hourglass type shape indicating waiting during loop  

        labelWriteReply.Text = ""

        ' ReDim(4) gives five bytes, so index 4 stays zero after the four ASCII bytes "CAL1".
        ReDim data_buffer(4)

        data_buffer(0) = Asc("C")
        data_buffer(1) = Asc("A")
        data_buffer(2) = Asc("L")
        data_buffer(3) = Asc("1")

        data_to_write = True

        ' The send runs synchronously, so the wait cursor covers it and is restored afterwards.
        transmitRWNDEF(data_buffer, eRTDTypes.RTD_TEXT) 'type not used in this context but still included
        Me.Cursor = Cursors.Default ' reset the mouse cursor
    End Sub

    Private Sub ButtonCal20mA_Click(sender As Object, e As EventArgs) Handles ButtonCal20mA.Click
        labelWriteReply.Text = ""

        ' Same five-byte layout as the 4 mA command, but ending in "2" instead of "1".
        ReDim data_buffer(4)

        data_buffer(0) = Asc("C")
        data_buffer(1) = Asc("A")
        data_buffer(2) = Asc("L")
        data_buffer(3) = Asc("2")

        data_to_write = True

        transmitRWNDEF(data_buffer, eRTDTypes.RTD_TEXT) 'type not used in this context but still included
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        Dim search As ManagementObjectSearcher
        Dim same_devpice_ID As Boolean
        ' Disabled while the tick runs and re-enabled only at the end, so no second tick starts
        ' while this one is still running, for example while its message box is open.
        Timer1.Enabled = False
        my_string = ""
        my_port_no = ""
        same_devpice_ID = False
        Try
            search = New ManagementObjectSearcher("root\cimv2", "SELECT * FROM Win32_SerialPort") ' added 29-3-16

            For Each port As ManagementObject In search.Get()
                my_string = port("PNPDeviceID")

                ' For USB devices, 13 characters from index 8 are kept:
                ' "USB\VID_2047&PID_0300\..." becomes "2047&PID_0300". Non-USB IDs are compared
                ' unchanged.
                If my_string.Substring(0, 3) = "USB" Then
                    my_string = port("PNPDeviceID").substring(8, 13)
                End If
                ' Any matching port marks the reader as present, even when already connected; that
                ' alone keeps the disconnect branch below from firing.
                If my_string = "2047&PID_0300" Then
                    same_devpice_ID = True
                    ' Handshake flags are reset only when opening a new connection, not on every
                    ' tick that sees the reader.
                    If Not comm_port_connected Then
                        my_port_no = port("DeviceID")
                        timeOutCounter = 2000
                        fw_version_flag = False
                        rw_mode_enabled = False
                        nfc_test_mode_enabled = False
                        gui_connect_flag = True




                        Try
                            ' Opens at 115200 baud.
                            serialPort1 = My.Computer.Ports.OpenSerialPort(my_port_no, 115200) 'added 22-4-2019
                        Catch ex As UnauthorizedAccessException
                            ' serialPort1 keeps the closed port it had, so the next tick tries again.
                        Catch ex As IOException
                        End Try
                        ' Only an open port counts as connected; COMM_START is then sent with no
                        ' payload and length 0.
                        If serialPort1.IsOpen Then
                            comm_port_connected = True
                            SendCommand(Nothing, eNFCHostCommands.COMM_START, 0)


                        Else

                        End If


                    End If
                End If

            Next
        Catch err As ManagementException
            ' Only WMI errors are caught here; errors from opening the port are handled where
            ' the port is opened.
            MessageBox.Show("An error occurred while querying for WMI data: " & err.Message)
        End Try
        ' No matching port was found while connected. This path resets the status labels, tells
        ' the user and exits. With no reader and no connection, polling simply continues.
        If Not same_devpice_ID Then
            If comm_port_connected Then
                comm_port_connected = False

                toolStripStatusConnectionLabel.Text = ""
                toolStripStatusConnectionLabel.BackColor = Color.Gainsboro


                ToolStripStatusSoftwareVersion.Text = ""
                ToolStripStatusSoftwareVersion.BackColor = Color.Gainsboro


                MessageBox.Show("The NFC reader module has been disconnected, the application will now close down ")

                ' Exit Sub skips re-enabling the timer while the application shuts down.
                Application.Exit()
                Exit Sub
            End If


        End If
        Timer1.Enabled = True
    End Sub

    Private Sub Calibration_Click(sender As Object, e As EventArgs) Handles Calibration.Click

        ' Only shows the calibration panel; ExitCal hides it again.
        PanelCal.Visible = True
    End Sub

    Private Sub ExitCal_Click(sender As Object, e As EventArgs) Handles ExitCal.Click
        PanelCal.Visible = False
    End Sub

End Class
