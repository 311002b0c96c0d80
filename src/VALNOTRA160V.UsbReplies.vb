' Drives the USB HID conversation between this form and the sensor, and moves the results into the
' shared Globals arrays and the editor controls. A plug event checks vendor, product and version,
' lays out the form for a single or dual output unit, and requests the configuration block. OnRead
' then gathers the reply reports into dataInBuff, verifies three checksums and calls DecodeReply,
' which uses BLOCK_ADDRESS to decide whether the bytes are process, configuration or calibration
' data. A configuration reply is followed at once by a process read. USB_Busy guards against
' overlapping requests: initiliseUsbTimeout sets it and arms Timer1, and either DecodeReply or the
' timer tick clears it.
Imports System.Threading


Partial Public Class VALNOTRA160V
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Loads factory defaults into the shared Globals.DATA_VALNOTRA160 arrays, not into the device,
    ''' and then refreshes the editor through ConfigToEditor. Every float is stored as a formatted
    ''' string, with "0.0" for ranges and offsets and "0.000" for signal levels, so Format(10.5,
    ''' "0.000") is stored as "10.500" in the current culture's decimal style.
    ''' </summary>
    Private Sub DefaultToEditor()
        Globals.DATA_VALNOTRA160.input_config_floats(0) = Format(0.0, "0.0")     'customer offset
        Globals.DATA_VALNOTRA160.input_config_floats(1) = Format(1.0, "0.0")     'customer gain
        Globals.DATA_VALNOTRA160.input_config_floats(2) = Format(0.0, "0.0")     'internal offset
        Globals.DATA_VALNOTRA160.input_config_floats(3) = Format(1.0, "0.0")     'internal gain

        Globals.DATA_VALNOTRA160.input_config_floats(4) = Format(0.0, "0.0")     'RH offset
        Globals.DATA_VALNOTRA160.input_config_floats(5) = Format(0.0, "0.0")     'Temperature offset

        Globals.DATA_VALNOTRA160.input_config_floats(6) = Format(0.0, "0.0")     'RH1 Range
        Globals.DATA_VALNOTRA160.input_config_floats(7) = Format(0.0, "0.0")     'RH2 Range

        Globals.DATA_VALNOTRA160.input_config_floats(8) = Format(0.0, "0.0")     'Temperature 1 Range
        Globals.DATA_VALNOTRA160.input_config_floats(9) = Format(0.0, "0.0")     'Temperature 2 Range

        Globals.DATA_VALNOTRA160.input_config_floats(10) = Format(0.0, "0.0")    'ch1_mA 1 Range
        Globals.DATA_VALNOTRA160.input_config_floats(11) = Format(0.0, "0.0")    'ch1_mA 2 Range

        Globals.DATA_VALNOTRA160.input_config_floats(12) = Format(0.0, "0.0")    'ch2_Ma1 Range
        Globals.DATA_VALNOTRA160.input_config_floats(13) = Format(0.0, "0.0")    'ch2_Ma2 Range

        Globals.DATA_VALNOTRA160.input_config_floats(14) = Format(0.0, "0.0")    'spare
        Globals.DATA_VALNOTRA160.input_config_floats(15) = Format(0.0, "0.0")    'spare


        ' Each config and modbus block holds eight integers, indices 0 to 7, and every default is
        ' 0 apart from config_ints(2).
        Globals.DATA_VALNOTRA160.config_ints(0) = 0 'CH1_output_Signal
        Globals.DATA_VALNOTRA160.config_ints(1) = 0 'CH2_output_Signal
        Globals.DATA_VALNOTRA160.config_ints(2) = 1 'Parameter that produces the CH2 signal
        Globals.DATA_VALNOTRA160.config_ints(3) = 0 'spare
        Globals.DATA_VALNOTRA160.config_ints(4) = 0 'spare
        Globals.DATA_VALNOTRA160.config_ints(5) = 0 'spare
        Globals.DATA_VALNOTRA160.config_ints(6) = 0 'spare
        Globals.DATA_VALNOTRA160.config_ints(7) = 0 'spare

        Globals.DATA_VALNOTRA160.modbus_ints(0) = 0 'modbus_address
        Globals.DATA_VALNOTRA160.modbus_ints(1) = 0 'baudrate
        Globals.DATA_VALNOTRA160.modbus_ints(2) = 0 'parity
        Globals.DATA_VALNOTRA160.modbus_ints(3) = 0 'Stop_bits
        Globals.DATA_VALNOTRA160.modbus_ints(4) = 0 'spare
        Globals.DATA_VALNOTRA160.modbus_ints(5) = 0 'spare
        Globals.DATA_VALNOTRA160.modbus_ints(6) = 0 'spare
        Globals.DATA_VALNOTRA160.modbus_ints(7) = 0 'spare


        ' CH1 and CH2 each keep four rows, indices 0 to 3, of source, signal, range and signal
        ' limits. Every row defaults to a 0.000 to 10.000 signal span with an error level of
        ' 10.500 above it, so only the source and range differ between rows.
        Globals.DATA_VALNOTRA160.CH1_Source(0) = 0
        Globals.DATA_VALNOTRA160.CH1_signal(0) = 0
        Globals.DATA_VALNOTRA160.CH1_low_Range(0) = Format(0.0, "0.0")
        Globals.DATA_VALNOTRA160.CH1_High_Range(0) = Format(100.0, "0.0")
        Globals.DATA_VALNOTRA160.CH1_low_Signal(0) = Format(0.0, "0.000")
        Globals.DATA_VALNOTRA160.CH1_High_Signal(0) = Format(10.0, "0.000")
        Globals.DATA_VALNOTRA160.CH1_Error_Signal(0) = Format(10.5, "0.000")

        Globals.DATA_VALNOTRA160.CH1_Source(1) = 0
        Globals.DATA_VALNOTRA160.CH1_signal(1) = 0
        Globals.DATA_VALNOTRA160.CH1_low_Range(1) = Format(10.0, "0.0")
        Globals.DATA_VALNOTRA160.CH1_High_Range(1) = Format(90.0, "0.0")
        Globals.DATA_VALNOTRA160.CH1_low_Signal(1) = Format(0.0, "0.000")
        Globals.DATA_VALNOTRA160.CH1_High_Signal(1) = Format(10.0, "0.000")
        Globals.DATA_VALNOTRA160.CH1_Error_Signal(1) = Format(10.5, "0.000")

        Globals.DATA_VALNOTRA160.CH1_Source(2) = 2
        Globals.DATA_VALNOTRA160.CH1_signal(2) = 0
        Globals.DATA_VALNOTRA160.CH1_low_Range(2) = Format(0.0, "0.0")
        Globals.DATA_VALNOTRA160.CH1_High_Range(2) = Format(50.0, "0.0")
        Globals.DATA_VALNOTRA160.CH1_low_Signal(2) = Format(0.0, "0.000")
        Globals.DATA_VALNOTRA160.CH1_High_Signal(2) = Format(10.0, "0.000")
        Globals.DATA_VALNOTRA160.CH1_Error_Signal(2) = Format(10.5, "0.000")

        Globals.DATA_VALNOTRA160.CH1_Source(3) = 3
        Globals.DATA_VALNOTRA160.CH1_signal(3) = 0
        Globals.DATA_VALNOTRA160.CH1_low_Range(3) = Format(0.0, "0.0")
        Globals.DATA_VALNOTRA160.CH1_High_Range(3) = Format(10.0, "0.0")
        Globals.DATA_VALNOTRA160.CH1_low_Signal(3) = Format(0.0, "0.000")
        Globals.DATA_VALNOTRA160.CH1_High_Signal(3) = Format(10.0, "0.000")
        Globals.DATA_VALNOTRA160.CH1_Error_Signal(3) = Format(10.5, "0.000")

        ' Every CH2 row uses source 1, and the rows differ only in their range limits: for
        ' example, row 1 spans -30.0 to 70.0 and row 3 spans -25.0 to 75.0.
        Globals.DATA_VALNOTRA160.CH2_Source(0) = 1
        Globals.DATA_VALNOTRA160.CH2_signal(0) = 0
        Globals.DATA_VALNOTRA160.CH2_low_Range(0) = Format(0.0, "0.0")
        Globals.DATA_VALNOTRA160.CH2_High_Range(0) = Format(50.0, "0.0")
        Globals.DATA_VALNOTRA160.CH2_low_Signal(0) = Format(0.0, "0.000")
        Globals.DATA_VALNOTRA160.CH2_High_Signal(0) = Format(10.0, "0.000")
        Globals.DATA_VALNOTRA160.CH2_Error_Signal(0) = Format(10.5, "0.000")

        Globals.DATA_VALNOTRA160.CH2_Source(1) = 1
        Globals.DATA_VALNOTRA160.CH2_signal(1) = 0
        Globals.DATA_VALNOTRA160.CH2_low_Range(1) = Format(-30.0, "0.0")
        Globals.DATA_VALNOTRA160.CH2_High_Range(1) = Format(70.0, "0.0")
        Globals.DATA_VALNOTRA160.CH2_low_Signal(1) = Format(0.0, "0.000")
        Globals.DATA_VALNOTRA160.CH2_High_Signal(1) = Format(10.0, "0.000")
        Globals.DATA_VALNOTRA160.CH2_Error_Signal(1) = Format(10.5, "0.000")


        Globals.DATA_VALNOTRA160.CH2_Source(2) = 1
        Globals.DATA_VALNOTRA160.CH2_signal(2) = 0
        Globals.DATA_VALNOTRA160.CH2_low_Range(2) = Format(0.0, "0.0")
        Globals.DATA_VALNOTRA160.CH2_High_Range(2) = Format(100.0, "0.0")
        Globals.DATA_VALNOTRA160.CH2_low_Signal(2) = Format(0.0, "0.000")
        Globals.DATA_VALNOTRA160.CH2_High_Signal(2) = Format(10.0, "0.000")
        Globals.DATA_VALNOTRA160.CH2_Error_Signal(2) = Format(10.5, "0.000")

        Globals.DATA_VALNOTRA160.CH2_Source(3) = 1 'dew pt
        Globals.DATA_VALNOTRA160.CH2_signal(3) = 0
        Globals.DATA_VALNOTRA160.CH2_low_Range(3) = Format(-25.0, "0.0")
        Globals.DATA_VALNOTRA160.CH2_High_Range(3) = Format(75.0, "0.0")
        Globals.DATA_VALNOTRA160.CH2_low_Signal(3) = Format(0.0, "0.000")
        Globals.DATA_VALNOTRA160.CH2_High_Signal(3) = Format(10.0, "0.000")
        Globals.DATA_VALNOTRA160.CH2_Error_Signal(3) = Format(10.5, "0.000")
        ' The four link panels are reset to the neutral colour. Only ProcessToEditor highlights
        ' one of them, and only on a dual unit.
        PanelLink4.BackColor = Color.WhiteSmoke
        PanelLink2.BackColor = Color.WhiteSmoke
        PanelLink3.BackColor = Color.WhiteSmoke
        PanelLink1.BackColor = Color.WhiteSmoke

        ' DecodeReply also calls ConfigToEditor after a configuration read, so defaults and device
        ' values reach the controls by the same path.
        ConfigToEditor()

    End Sub

    ''' <summary>
    ''' Copies the latest process values from Globals.PROCESS_1 into the display boxes and into the
    ''' Data_1X to Data_6X strings, using the same format for both so they match. Only indices 0, 1,
    ''' 2, 3, 5 and 8 are shown; readings use one decimal and the two mA values use three.
    ''' </summary>
    Private Sub ProcessToEditor()
        data_RH.Text = Format((Globals.PROCESS_1.processValue(0)), "0.0") 'RH
        Data_1X = Format((Globals.PROCESS_1.processValue(0)), "0.0")
        data_Tamb.Text = Format((Globals.PROCESS_1.processValue(1)), "0.0") 'TEMP
        Data_2X = Format((Globals.PROCESS_1.processValue(1)), "0.0")
        data_dew_point.Text = Format((Globals.PROCESS_1.processValue(2)), "0.0") 'DEW
        Data_3X = Format((Globals.PROCESS_1.processValue(2)), "0.0")
        data_deltaT.Text = Format((Globals.PROCESS_1.processValue(3)), "0.0") 'DeltaT
        Data_4X = Format((Globals.PROCESS_1.processValue(3)), "0.0")
        data_ch1_mA.Text = Format((Globals.PROCESS_1.processValue(5)), "0.000") 'mA
        Data_5X = Format((Globals.PROCESS_1.processValue(5)), "0.000")
        data_ch2_mA.Text = Format((Globals.PROCESS_1.processValue(8)), "0.000") 'extra mA
        Data_6X = Format((Globals.PROCESS_1.processValue(8)), "0.000")
        ' Version &H101 is the dual output unit as reported by hidGetVersion in OnPlugged; any
        ' other version leaves all four link panels neutral.
        If version = &H101 Then 'must be a dual version of the sensor

            'this only applies to the dual version of the communicator
            If Convert.ToDouble(Globals.PROCESS_1.processValue(11)) > 2.2 Then 'out of limits
                ' processValue(11) selects the highlighted link panel: above 2.2 gives panel 4,
                ' strictly between 1.9 and 2.1 gives panel 3, and strictly between 0.9 and 1.1
                ' gives panel 2. Anything else, such as 0, 1.5 or 2.15, gives panel 1, so a value
                ' of 2.0 lights panel 3 and clears the others.
                PanelLink1.BackColor = Color.WhiteSmoke
                PanelLink2.BackColor = Color.WhiteSmoke
                PanelLink3.BackColor = Color.WhiteSmoke
                PanelLink4.BackColor = Color.FromArgb(142, 165, 230)
            ElseIf Convert.ToDouble(Globals.PROCESS_1.processValue(11)) > 1.9 And Convert.ToDouble(Globals.PROCESS_1.processValue(11)) < 2.1 Then 'out of limits
                PanelLink1.BackColor = Color.WhiteSmoke
                PanelLink2.BackColor = Color.WhiteSmoke
                PanelLink3.BackColor = Color.FromArgb(142, 165, 230)
                PanelLink4.BackColor = Color.WhiteSmoke
            ElseIf Convert.ToDouble(Globals.PROCESS_1.processValue(11)) > 0.9 And Convert.ToDouble(Globals.PROCESS_1.processValue(11)) < 1.1 Then 'out of limits
                PanelLink1.BackColor = Color.WhiteSmoke
                PanelLink3.BackColor = Color.WhiteSmoke
                PanelLink2.BackColor = Color.FromArgb(142, 165, 230)
                PanelLink4.BackColor = Color.WhiteSmoke

            Else
                ' Each branch colours exactly one panel and resets the other three, so a value
                ' that moves between bands leaves no stale highlight.
                PanelLink4.BackColor = Color.WhiteSmoke
                PanelLink2.BackColor = Color.WhiteSmoke
                PanelLink3.BackColor = Color.WhiteSmoke
                PanelLink1.BackColor = Color.FromArgb(142, 165, 230)
            End If
        Else
            PanelLink4.BackColor = Color.WhiteSmoke
            PanelLink2.BackColor = Color.WhiteSmoke
            PanelLink3.BackColor = Color.WhiteSmoke
            PanelLink1.BackColor = Color.WhiteSmoke
        End If

    End Sub

    ''' <summary>
    ''' Interprets a complete, checksum-verified reply held in dataInBuff. The second byte selects
    ''' the reply kind; for &amp;H68, the BLOCK_ADDRESS set when the request was sent says which
    ''' decoder to run, since the reply bytes are not consulted for that. The sub always ends by
    ''' clearing USB_Busy and restoring the default cursor, whatever the reply kind.
    ''' </summary>
    Public Sub DecodeReply()
        Dim cmd, cmd_extend, reply_block As Byte

        cmd = dataInBuff(0)
        cmd_extend = dataInBuff(1)

        If cmd_extend = &H68 Then                               'Read PROCESS values
            ' Block 0 is process data, parsed by DataInBuffer_Process and shown by
            ' ProcessToEditor.
            If BLOCK_ADDRESS = 0 Then
                DataInBuffer_Process()
                ProcessToEditor()
                Me.Cursor = Cursors.Default
            ElseIf BLOCK_ADDRESS = 1 Then
                ' Block 1 is the configuration read started in OnPlugged. After loading and
                ' showing it, BLOCK_ADDRESS is set to 0 before the next read_data call, so the
                ' reply to that request is decoded as process data rather than as configuration.
                ReadComms.DataInBuffer_To_VALNOTRA160_Data_Array()
                ConfigToEditor()
                BLOCK_ADDRESS = 0
                ReadComms.read_data(1, 0, 0, 0, &H40, VendorID, ProductID)
                Me.Cursor = Cursors.Default
            ElseIf BLOCK_ADDRESS = 2 Then
                ' Block 2 fills the calibration array only; no editor refresh follows in this
                ' branch.
                DataInBuffer_To_Cal_Array()
                Me.Cursor = Cursors.Default
            End If
        ElseIf cmd_extend = &HFA Then
            ' For the other reply kinds, the third byte is taken as a block number into
            ' reply_block.
            reply_block = dataInBuff(2)
            If BLOCK_ADDRESS = 1 Then
                If reply_block = 1 Then
                Else
                End If
            End If
        ElseIf cmd_extend = &H92 Then                                   'Read PROCESS values 146
            reply_block = dataInBuff(2)
            If BLOCK_ADDRESS = False Then
                If reply_block = 1 Then
                Else
                End If
            End If
        ElseIf cmd_extend = &H97 Then                                   'Read PROCESS values 151
            reply_block = dataInBuff(2)
            If BLOCK_ADDRESS = False Then
                If reply_block = 1 Then
                Else
                End If
            End If
        ElseIf cmd_extend = &H94 Then                                   'Read PROCESS values 148
            reply_block = dataInBuff(2)
            If BLOCK_ADDRESS = False Then
                If reply_block = 1 Then
                Else
                End If
            End If
        ElseIf cmd_extend = &H95 Then                                   'Read Cal Values
            reply_block = dataInBuff(2)
            If BLOCK_ADDRESS = False Then
                If reply_block = 1 Then
                Else
                End If
            End If
        Else

        End If
        ' Clearing USB_Busy lets the next request start; Timer1_Tick does the same when no valid
        ' reply arrives.
        USB_Busy = False
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Handles a HID plug event, acting only on a device whose vendor and product IDs match
    ''' VendorID and ProductID. Its version word then decides the layout: &amp;H100 is single
    ''' output, &amp;H101 is dual output, and anything else is reported as the wrong device with the
    ''' tool buttons and panels hidden.
    ''' </summary>
    Public Sub OnPlugged(ByVal pHandle As Integer)
        'Do not use BW in assigning message reading
        Dim VALNOTRA1750A As New VALNOTRA1750
        Dim t0 As Date
        t0 = Date.Now
        If HIDDLLInterface.hidGetVendorID(pHandle) = VendorID And HIDDLLInterface.hidGetProductID(pHandle) = ProductID Then
            ' Read notification is turned off for the handle looked up by these fixed IDs while
            ' the form is set up; OnChanged turns it back on for the same handle.
            HIDDLLInterface.hidSetReadNotify(HIDDLLInterface.hidGetHandle(8263, 2209), False)
            ' ConnectedTodevice stays False until the layout is finished and the 200 ms pause has
            ' passed.
            ConnectedTodevice = False
            ' version is kept in a form field, and ProcessToEditor later uses it to decide whether
            ' the link panels apply.
            version = HIDDLLInterface.hidGetVersion(pHandle)

            If version = &H100 Then
                TextBoxType.Text = Customise.VALNOTRA160_MODEL & " Single Output Version"
                ToolStripButtonWrite.Enabled = True
                ToolStripButtonWrite.Visible = True
                ToolStripButtonRead.Enabled = True
                ToolStripButtonRead.Visible = True
                READPROCESS.Enabled = True
                READPROCESS.Visible = True
                ToolStripButtonScan.Visible = True
                ToolStripButtonScan.Enabled = True
                ToolStripButtonScan.Visible = True
                ToolStripSeparator1.Visible = True
                ToolStripSeparator2.Visible = True

                ' A single output unit has no second channel, so CH2 editing is disabled and the
                ' CH2 output and calibration panels are hidden.
                CH2_Panel.Enabled = False

                Panel_sensor_data.Visible = True
                CH1_Out_Panel.Visible = True
                Ch2_out_panel.Visible = False
                Panel_CH2_Cal.Visible = False

                PanelTag.Visible = True
                PanelOffset.Visible = True

                ToolStripWarning.Text = ""

                PanelLink4.BackColor = Color.WhiteSmoke
                PanelLink2.BackColor = Color.WhiteSmoke
                PanelLink3.BackColor = Color.WhiteSmoke
                PanelLink1.BackColor = Color.WhiteSmoke

                ' Sleep blocks the UI thread for 200 ms before the first request is sent.
                System.Threading.Thread.Sleep(200)
                ConnectedTodevice = True
                ' The configuration read is sent only if no other request is in flight. It sets
                ' BLOCK_ADDRESS to 1, so DecodeReply treats the reply as configuration and then
                ' chains a process read. If USB_Busy was already set, no request goes out and the
                ' flag is cleared instead, so a later action can send one.
                If USB_Busy = False Then
                    USB_Busy = True
                    initiliseUsbTimeout()
                    BLOCK_ADDRESS = 1
                    ReadComms.read_data(1, 0, 1, 2, 0, VendorID, ProductID)
                Else
                    USB_Busy = False
                End If
            ElseIf version = &H101 Then
                TextBoxType.Text = Customise.VALNOTRA160_MODEL & " Dual Output Version"
                ToolStripButtonWrite.Enabled = True
                ToolStripButtonWrite.Visible = True
                ToolStripButtonRead.Enabled = True
                ToolStripButtonRead.Visible = True
                READPROCESS.Enabled = True
                READPROCESS.Visible = True
                ToolStripButtonScan.Visible = True
                ToolStripButtonScan.Enabled = True
                ToolStripButtonScan.Visible = True
                ToolStripSeparator1.Visible = True
                ToolStripSeparator2.Visible = True

                ' The dual unit takes the same path as the single one, but keeps the CH2 controls
                ' enabled and visible.
                CH2_Panel.Enabled = True

                Panel_sensor_data.Visible = True

                CH1_Out_Panel.Visible = True
                Ch2_out_panel.Visible = True
                Panel_CH2_Cal.Visible = True

                PanelTag.Visible = True
                PanelOffset.Visible = True

                ToolStripWarning.Text = ""
                PanelLink4.BackColor = Color.WhiteSmoke
                PanelLink2.BackColor = Color.WhiteSmoke
                PanelLink3.BackColor = Color.WhiteSmoke
                PanelLink1.BackColor = Color.WhiteSmoke

                System.Threading.Thread.Sleep(200)
                ConnectedTodevice = True
                ' The same guarded configuration read as in the single output branch.
                If USB_Busy = False Then
                    USB_Busy = True
                    initiliseUsbTimeout()
                    BLOCK_ADDRESS = 1
                    ReadComms.read_data(1, 0, 1, 2, 0, VendorID, ProductID)
                Else
                    USB_Busy = False
                End If
            Else
                ' For an unknown version, every tool button and data panel is hidden, so nothing
                ' can be read from or written to the device through the toolbar.
                TextBoxType.Text = Customise.VALNOTRA160_MODEL & " Wrong Device Connected"
                ToolStripButtonWrite.Enabled = False
                ToolStripButtonWrite.Visible = False
                ToolStripButtonRead.Enabled = False
                ToolStripButtonRead.Visible = False
                READPROCESS.Enabled = False
                READPROCESS.Visible = False
                ToolStripButtonScan.Visible = False
                ToolStripButtonScan.Enabled = False
                ToolStripButtonScan.Visible = False

                ToolStripSeparator1.Visible = False
                ToolStripSeparator2.Visible = False
                CH2_Panel.Enabled = False
                Ch2_out_panel.Visible = False
                Panel_sensor_data.Visible = False
                CH1_Out_Panel.Visible = False
                Ch2_out_panel.Visible = False
                Panel_CH2_Cal.Visible = False

                PanelTag.Visible = False
                PanelOffset.Visible = False

                PanelLink4.BackColor = Color.WhiteSmoke
                PanelLink2.BackColor = Color.WhiteSmoke
                PanelLink3.BackColor = Color.WhiteSmoke
                PanelLink1.BackColor = Color.WhiteSmoke
                CH2_Panel.Enabled = True

            End If
        End If

    End Sub
    'this sub re-enables the usbtimer interrupt. if the PC or uc read or write corrupt
    'then no reply will come back. The timeout is then restored

    Public Sub initiliseUsbTimeout()
        ' Arms Timer1 as a one-second watchdog for the request about to be sent; if no valid reply
        ' arrives, Timer1_Tick clears USB_Busy after about 1000 ms. USB_Busy is set here as well
        ' as by the callers.
        Timer1.Enabled = True
        Timer1.Interval = 1000
        USB_Busy = True
    End Sub


    ''' <summary>
    ''' Called for each incoming HID report. Each report's payload, BufferIn indices 2 to 63 (62
    ''' bytes), is appended to dataInBuff at position dataReceived. Starting from zero, the ninth
    ''' report takes the count from 496 to 558, the full reply length checked below. Once
    ''' messageToRead is True or 558 bytes are held, further reports return without reading.
    ''' </summary>
    Public Sub OnRead(ByVal pHandle As Integer)
        'check to see that the computer is expecting messages
        'this is a flag set by the program, not windows
        On Error GoTo oops
        Dim checksum As Int64
        Dim checksum_calc As Int64

        Dim mval As Integer

        If dataReceived < 558 And messageToRead = False Then
            'tell us there has been a message
            'with a usb as well as others messages coming down the line
            'it has to test for a message and stock it in to an array for processing

            hidRead(pHandle, BufferIn(0))
            'dataInbuff(0) Is Not Used
            For mval = 2 To 63
                ' dataReceived counts bytes across reports, not reports, so it doubles as the
                ' write position in dataInBuff.
                dataInBuff(dataReceived) = BufferIn(mval)
                dataReceived = (dataReceived + 1)
            Next

        Else
            Exit Sub
        End If
        ' The reply is checked in three sections, each against a two-byte checksum stored high
        ' byte first: bytes 0 to 199 against 551 and 552, bytes 200 to 399 against 553 and 554,
        ' and bytes 400 to 549 against 555 and 556. For example, bytes &H12 and &H34 give 18 × 256
        ' + 52 = 4660. Any mismatch returns at once, leaving messageToRead False and USB_Busy set
        ' until Timer1 ticks.
        If dataReceived = 558 Then
            'time to read the data

            checksum_calc = Generate_CRC(dataInBuff, 0, 199)
            checksum = dataInBuff(551) * 256 + dataInBuff(552)
            If checksum = checksum_calc Then
                'continue
            Else
                Exit Sub
            End If


            checksum_calc = Generate_CRC(dataInBuff, 200, 399)
            checksum = dataInBuff(553) * 256 + dataInBuff(554)
            If checksum = checksum_calc Then
                'continue
            Else
                Exit Sub
            End If

            checksum_calc = Generate_CRC(dataInBuff, 400, 549)
            checksum = dataInBuff(555) * 256 + dataInBuff(556)
            If checksum = checksum_calc Then
                'continue
            Else
                Exit Sub
            End If

            ' messageToRead is set before decoding, so reports arriving meanwhile are turned away
            ' by the check at the top instead of overwriting dataInBuff.
            messageToRead = True
            DecodeReply()
        End If

        Exit Sub
' Resume Next continues at the statement after the one that raised the error, so a failing step is
' skipped and processing carries on.
oops:
        Resume Next
    End Sub


    ''' <summary>
    ''' One-shot timeout: the tick clears USB_Busy and disables Timer1, so it does not fire again
    ''' until initiliseUsbTimeout re-arms it. This is what frees the link when a request got no
    ''' valid reply, for example after a checksum mismatch in OnRead.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        USB_Busy = False
        Timer1.Enabled = False
        Timer1.Interval = 1000
        'make sure that the PC is always listening to the device
        'the Pc does not send requests all the time
        'this should be called when nothing has happened for a second usually then application is frozen

    End Sub

    ''' <summary>
    ''' Returns the form to the no-device state. Read and Write stay visible but disabled, Scan and
    ''' READPROCESS are hidden, and so are the sensor, output, tag and offset panels.
    ''' </summary>
    Public Sub OnUnplugged(ByVal pHandle As Integer)
        TextBoxType.Text = Customise.VALNOTRA160_MODEL & " No Device Connected"
        ToolStripButtonWrite.Enabled = False
        ToolStripButtonWrite.Visible = True


        ToolStripButtonRead.Enabled = False
        ToolStripButtonRead.Visible = True
        ToolStripButtonScan.Visible = False
        ToolStripSeparator1.Visible = False
        ToolStripSeparator2.Visible = False

        READPROCESS.Enabled = False
        READPROCESS.Visible = False

        ToolStripButtonScan.Visible = False
        ToolStripButtonScan.Enabled = False

        CH1_Out_Panel.Visible = False
        Ch2_out_panel.Visible = False
        Panel_sensor_data.Visible = False
        ' The warning strip is shown and cleared, then hidden again a few lines later, so it ends
        ' up empty and hidden.
        ToolStripWarning.Visible = True
        ToolStripWarning.Text = ""

        CH1_Out_Panel.Visible = False
        Ch2_out_panel.Visible = False
        Panel_sensor_data.Visible = False
        ToolStripWarning.Visible = False

        PanelTag.Visible = False
        PanelOffset.Visible = False

        CH2_Panel.Enabled = True

    End Sub

    ''' <summary>
    ''' Re-enables read notification for the handle found by the fixed IDs, undoing the False
    ''' setting made in OnPlugged.
    ''' </summary>
    Public Sub OnChanged()
        Dim handle As Integer
        handle = HIDDLLInterface.hidGetHandle(8263, 2209)
        HIDDLLInterface.hidSetReadNotify(HIDDLLInterface.hidGetHandle(8263, 2209), True)

    End Sub


End Class
