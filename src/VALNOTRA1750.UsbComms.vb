' Handles USB HID communication with a two-channel device and keeps the editor form in step with
' it. Plug and unplug callbacks show or hide the device controls, and plugging starts a
' configuration read. Each reply arrives as several HID reports. OnRead collects them into
' dataInBuff until 558 bytes are held, checks three CRCs, and hands the message to DecodeReply.
' DecodeReply stores channel 1's data, asks for the same block from channel 2, and on channel 2's
' reply updates the editor and clears USB_Busy. USB_Busy keeps requests from overlapping, and
' Timer1 clears it after one second if no reply arrives; Timerscan repeats process reads and logs
' one row per reading.
Imports SysaRex.HIDDLLInterface

Partial Public Class VALNOTRA1750
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the latest process values of both channels as label text and copies them into Data_1X
    ''' to Data_4X for the logger. Index 1 is the input value and index 5 the output value.
    ''' </summary>
    Private Sub ProcessToEditor()
        ' When processValue(8) is 0, only the first input label changes. The other labels and
        ' Data_1X to Data_4X keep whatever they held, so a logged row repeats the previous
        ' reading.
        If PROCESS_1.processValue(8) = 0 Then
            lblIn1Signal.Text = "Power Off"
        Else


            ' An inputInt(3) of 4 is the mA input code set by RadButtIn1mA_CheckedChanged_1; the
            ' volts handler sets 5, and any value other than 4 is shown in volts.
            If DATA_1.inputInt(3) = 4 Then
                lblIn1Signal.Text = Format(PROCESS_1.processValue(1), "0.000") & " mA"
            Else
                lblIn1Signal.Text = Format(PROCESS_1.processValue(1), "0.000") & " V"
            End If
            ' The log value is the same rounded text without the unit; for example 12.3456 becomes
            ' "12.000" only if it was 12.0004, and 12.3456 becomes "12.346".
            Data_1X = Format(PROCESS_1.processValue(1), "0.000")
            ' An outAnaInt(0) of 0 means current output, as set by RadButtOut1mA; 1 means voltage.
            If DATA_1.outAnaInt(0) = 0 Then
                ' The clamp is written back into processValue(5), so later readers of the array
                ' also see the capped value; for example 22.1 mA is stored and shown as 21.500 mA.
                If PROCESS_1.processValue(5) > 21.5 Then PROCESS_1.processValue(5) = 21.5
                lblOut1Signal.Text = Format(PROCESS_1.processValue(5), "0.000") & " mA"
            Else
                If PROCESS_1.processValue(5) > 10.5 Then PROCESS_1.processValue(5) = 10.5
                lblOut1Signal.Text = Format(PROCESS_1.processValue(5), "0.000") & " V"
            End If
            Data_2X = Format(PROCESS_1.processValue(5), "0.000")


            ' Channel 2 follows the same pattern using its own input and output settings. Its
            ' input label is still written in splitter mode, where that label is hidden.
            If DATA_2.inputInt(3) = 4 Then
                lblIn2Signal.Text = Format(PROCESS_2.processValue(1), "0.000") & " mA"
            Else
                lblIn2Signal.Text = Format(PROCESS_2.processValue(1), "0.000") & " V"
            End If
            Data_3X = Format(PROCESS_2.processValue(1), "0.000")
            If DATA_2.outAnaInt(0) = 0 Then
                If PROCESS_2.processValue(5) > 21.5 Then PROCESS_2.processValue(5) = 21.5
                lblOut2Signal.Text = Format(PROCESS_2.processValue(5), "0.000") & " mA"
            Else
                If PROCESS_2.processValue(5) > 10.5 Then PROCESS_2.processValue(5) = 10.5
                lblOut2Signal.Text = Format(PROCESS_2.processValue(5), "0.000") & " V"
            End If
            Data_4X = Format(PROCESS_2.processValue(5), "0.000")
            ' The three extra log columns are cleared to match the empty column names in the
            ' header row that start_scan writes.
            Data_5X = ""
            Data_6X = ""
            Data_7X = ""


        End If
    End Sub
    ''' <summary>
    ''' Acts only for the HID device whose vendor and product IDs match VendorID and ProductID, so
    ''' plugging in other HID devices leaves the form unchanged.
    ''' </summary>
    Sub OnPlugged(ByVal pHandle As Integer)


        Dim Form1 As New VALNOTRA1750

        Dim d As System.DateTime = d.Now
        If HIDDLLInterface.hidGetVendorID(pHandle) = VendorID And _
       HIDDLLInterface.hidGetProductID(pHandle) = ProductID Then
            ToolStripButtonWrite.Enabled = True 'ENABLE BUTTONS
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
            Panel3.Visible = True
            Panel4.Visible = True
            ' Blocks the UI thread for 200 ms before the first request is sent.
            Threading.Thread.Sleep(200)

            ConnectedTodevice = True
            ' send read request
            If USB_Busy = False Then
                ' Claims the link, arms the one-second timeout, and asks for the configuration
                ' block of channel 1. BLOCK_ADDRESS must be set before read_data because
                ' DecodeReply reads it to interpret the reply and to chain the channel 2 request.
                USB_Busy = True
                initiliseUsbTimeout()
                BLOCK_ADDRESS = 1
                read_data(1, 0, 1, 2, 0, VendorID, ProductID)
            Else
                ' If a request is already pending, no read is sent here. Clearing the flag lets
                ' the next request go through.
                USB_Busy = False
            End If

        End If
    End Sub
    ''' <summary>
    ''' Arms Timer1 for one second. When it fires, Timer1_Tick clears USB_Busy and stops itself, so
    ''' a lost reply cannot block later requests indefinitely.
    ''' </summary>
    Sub initiliseUsbTimeout()


        Timer1.Enabled = True
        Timer1.Interval = 1000

    End Sub
    ''' <summary>
    ''' Runs for each HID read notification. It copies bytes 2 to 63 of the report, 62 bytes, onto
    ''' the end of dataInBuff. Nine reports make 9 × 62 = 558 bytes, which completes one message.
    ''' </summary>
    Sub OnRead(ByVal pHandle As Integer)
        Dim Index As Short

        ' Any runtime error here resumes at the statement after the failing one instead of leaving
        ' the handler, so a bad report is skipped piecemeal rather than raising an exception.
        On Error GoTo L0
        ' Once a full message has been taken, messageToRead is True and later reports are dropped
        ' until it is cleared again. A count that has reached 558 also stops further copying.
        If dataReceived < 558 And messageToRead = False Then
            ' The report is read into BufferIn starting at its first element. Bytes 0 and 1 of
            ' each report are not copied into the message.
            HIDDLLInterface.hidRead(pHandle, BufferIn(0))
            For Index = 2 To 63
                dataInBuff(dataReceived) = BufferIn(Index)

                dataReceived = dataReceived + 1
            Next Index
        Else
            Exit Sub
        End If

        If dataReceived = 558 Then

            Dim crcRead As Long
            Dim crcr As Long
            ' The message is checked in three segments given by the start and end arguments
            ' (0–199, 200–399, 400–549). Each result is compared with a 16-bit value stored high
            ' byte first after the data. For example, bytes 551 = &H12 and 552 = &H34 give 18 ×
            ' 256 + 52 = 4660.
            crcr = crc.Generate_CRC(dataInBuff, 0, 199)
            crcRead = (CInt(dataInBuff(551)) * 256) + CInt(dataInBuff(552))
            If crcr = crcRead Then


            Else
                ' On a mismatch the handler returns without decoding, so messageToRead stays False
                ' and no editor or flag update happens.
                Exit Sub
            End If
            crcr = crc.Generate_CRC(dataInBuff, 200, 399)
            crcRead = (CInt(dataInBuff(553)) * 256) + CInt(dataInBuff(554))
            If crcr = crcRead Then

            Else
                Exit Sub
            End If

            crcr = crc.Generate_CRC(dataInBuff, 400, 549)
            crcRead = (CInt(dataInBuff(555)) * 256) + CInt(dataInBuff(556))
            If crcr = crcRead Then

            Else
                Exit Sub
            End If
            ' messageToRead is set before decoding, so reports arriving while DecodeReply runs are
            ' ignored rather than appended past the 558-byte message.
            messageToRead = True
            DecodeReply()

        End If
        Exit Sub
L0:
        Resume Next

    End Sub
    ''' <summary>
    ''' Acts as the timeout path armed by initiliseUsbTimeout. Turning the timer off makes it a
    ''' one-shot, and USB_Busy is released whether or not a reply came.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        USB_Busy = False
        Timer1.Enabled = False
        Timer1.Interval = 1000
    End Sub
    ''' <summary>
    ''' Reverses OnPlugged for the matching device. Read notification is turned off for the handle
    ''' found by the fixed numbers 8263 and 2150, so OnRead stops being called.
    ''' </summary>
    Sub OnUnplugged(ByVal pHandle As Integer)

        Dim d As System.DateTime = d.Now ' determine the current date and time       
        'disable the controls if the connected device was unplugged
        If HIDDLLInterface.hidGetVendorID(pHandle) = VendorID And HIDDLLInterface.hidGetProductID(pHandle) = ProductID Then
            ' Disable Read notifiction for further onread events
            HIDDLLInterface.hidSetReadNotify(HIDDLLInterface.hidGetHandle(8263, 2150), False)
            ' Write and Read stay visible but disabled, while scan, process read, calibration and
            ' the panels are hidden.
            ConnectedTodevice = False
            ToolStripButtonWrite.Enabled = False
            ToolStripButtonWrite.Visible = True
            ToolStripButtonRead.Enabled = False
            ToolStripButtonRead.Visible = True
            ToolStripButtonScan.Visible = False
            ToolStripSeparator1.Visible = False
            ToolStripSeparator2.Visible = False
            Calibration.Visible = False
            READPROCESS.Enabled = False
            READPROCESS.Visible = False
            ToolStripButtonScan.Visible = False
            ToolStripButtonScan.Enabled = False
            Panel3.Visible = False
            Panel4.Visible = False

            ToolStripWarning.Visible = True

        End If
    End Sub

    ''' <summary>
    ''' Turns read notification back on for the handle found by the same fixed numbers used in
    ''' OnUnplugged. That notification is what leads to OnRead being called.
    ''' </summary>
    Sub OnChanged()
        Dim Handle As Integer
        Handle = HIDDLLInterface.hidGetHandle(8263, 2150)


        HIDDLLInterface.hidSetReadNotify(HIDDLLInterface.hidGetHandle(8263, 2150), True)


    End Sub


    ''' <summary>
    ''' Starts a configuration read for both channels, like the read in OnPlugged, but sets USB_Busy
    ''' without checking it first. The cursor is reset as soon as read_data returns, and DecodeReply
    ''' resets it again when channel 2's reply is decoded.
    ''' </summary>
    Private Sub ToolStripButtonRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.Click

        Me.Cursor = Cursors.WaitCursor
        USB_Timeout()
        USB_Busy = True
        initiliseUsbTimeout()
        BLOCK_ADDRESS = 1
        read_data(1, 0, 1, 2, 0, VendorID, ProductID)
        Me.Cursor = Cursors.Default
        ToolStripWarning.Visible = False
    End Sub

    ''' <summary>
    ''' Only channel 1 is written here. DecodeReply sends channel 2 when channel 1's acknowledge
    ''' (&amp;HFA with dataInBuff(2) = 1) arrives.
    ''' </summary>
    Private Sub ToolStripButtonWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.Click
        Me.Cursor = Cursors.WaitCursor
        USB_Timeout()

        ' Active_operation stays True until DecodeReply handles a reply from channel 2.
        Active_operation = True
        USB_Busy = True

        initiliseUsbTimeout()
        BLOCK_ADDRESS = 1
        ' Both channels' editor values must be copied into DATA_1 and DATA_2 now, because channel
        ' 2 is written later from DecodeReply using whatever DATA_2 holds then.
        EditorToConfig(1)
        EditorToConfig(2)
        write_config(1, VendorID, ProductID)
        Me.Cursor = Cursors.Default
        ' write_data leaves dataReceived at 0 only once the whole configuration has gone out.
        If dataReceived = 0 Then
            ToolStripWarning.Visible = False
            MessageBox.Show("Configuration Successfully Sent To Device")
        Else
            MessageBox.Show("Communication failed, please try again")
        End If
    End Sub


    ''' <summary>
    ''' Asks for the process block (BLOCK_ADDRESS 0) of channel 1. DecodeReply chains channel 2 and
    ''' then calls ProcessToEditor. The signal labels are blanked first, so a missing reply leaves
    ''' them empty rather than stale.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.Click
        Me.Cursor = Cursors.WaitCursor
        USB_Timeout()
        USB_Busy = True
        Active_operation = True
        initiliseUsbTimeout()
        Me.Cursor = Cursors.WaitCursor
        lblIn1Signal.Text = " "
        lblIn2Signal.Text = " "
        lblOut1Signal.Text = " "
        lblOut2Signal.Text = " "
        BLOCK_ADDRESS = 0
        read_data(1, 0, 0, 0, 48, VendorID, ProductID)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' In dual-channel mode channel 2 has its own input controls. Its outAnaInt(1) becomes 1, which
    ''' the input-type handlers use to decide that only the channel 1 range label follows channel 1.
    ''' Each range label follows its own channel's input code.
    ''' </summary>
    Private Sub RadioButtonDualChannel_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonDualChannel.CheckedChanged
        Label9.Visible = True
        Label25.Visible = True
        RadButtIn2mA.Visible = True
        RadButtIn2Volts.Visible = True
        Panel8.Visible = True
        Panel13.BackColor = Color.FromArgb(142, 165, 230)
        lblIn2Signal.Visible = True


        DATA_1.outAnaInt(1) = 0
        DATA_2.outAnaInt(1) = 1
        ToolStripWarning.Visible = True

        If DATA_1.inputInt(3) = 4 Then
            lblInfo_Output_1_range.Text = "Range 1 in mA"
        Else
            lblInfo_Output_1_range.Text = "Range 1 in Volts"
        End If


        If DATA_2.inputInt(3) = 4 Then

            lblInfo_Output_2_range.Text = "Range 2 in mA"

        Else

            lblInfo_Output_2_range.Text = "Range 2 in Volts"

        End If

    End Sub

    ''' <summary>
    ''' In splitter mode both outAnaInt(1) flags are 0 and the second input is hidden. Both range
    ''' labels follow channel 1's input code only.
    ''' </summary>
    Private Sub RadioButtonSplitter_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonSplitter.CheckedChanged

        Label9.Visible = False
        Label25.Visible = False
        RadButtIn2mA.Visible = False
        RadButtIn2Volts.Visible = False
        Panel8.Visible = False
        Panel13.BackColor = Color.FromArgb(167, 205, 248)
        lblIn2Signal.Visible = False

        DATA_1.outAnaInt(1) = 0
        DATA_2.outAnaInt(1) = 0
        ToolStripWarning.Visible = True
        'sync ranges 
        If DATA_1.inputInt(3) = 4 Then

            lblInfo_Output_1_range.Text = "Range 1 in mA"
            lblInfo_Output_2_range.Text = "Range 2 in mA"
        Else
            lblInfo_Output_1_range.Text = "Range 1 in Volts"
            lblInfo_Output_2_range.Text = "Range 2 in Volts"
        End If


    End Sub


    ''' <summary>
    ''' Loads a saved configuration (the False argument, as opposed to the working copy loaded with
    ''' True) into DATA_1 and DATA_2, then refreshes the editor for both channels.
    ''' </summary>
    Private Sub ToolStripButtonFileLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileLoad.Click
        Me.Cursor = Cursors.WaitCursor
        get_xml(False, VALNOTRA1750_MODEL)
        ConfigToEditor(1)
        ConfigToEditor(2)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The editor is copied into DATA_1 and DATA_2 before saving, so the file holds the values
    ''' shown on screen, not the last values read from the device.
    ''' </summary>
    Private Sub ToolStripButtonFileSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.Click
        Me.Cursor = Cursors.WaitCursor
        txtTagNumber1.Focus()
        EditorToConfig(1)
        EditorToConfig(2)
        Save_Xml(False, VALNOTRA1750_MODEL)
        Me.Cursor = Cursors.Default
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' Loads the working copy (True) and marks the editor as differing from the device by showing
    ''' the warning.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.Click
        Me.Cursor = Cursors.WaitCursor
        get_xml(True, VALNOTRA1750_MODEL)
        ConfigToEditor(1)
        ConfigToEditor(2)
        Me.Cursor = Cursors.Default
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' After a working copy is saved, the working-load button is turned red.
    ''' </summary>
    Private Sub ToolStripButton1WorkingSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.Click
        ToolStripButton1WorkingLoad.ForeColor = Color.Red
        Me.Cursor = Cursors.WaitCursor
        txtTagNumber1.Focus()
        EditorToConfig(1)
        EditorToConfig(2)
        Save_Xml(True, VALNOTRA1750_MODEL)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Only prepares the monitor panel and resets ScanRate to 1. Logging and Timerscan are started
    ''' by start_scan.
    ''' </summary>
    Private Sub ToolStripButtonScan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.Click
        PanelMonitor.Visible = True
        ButtonHalt.Visible = False
        ButtonScreen.Visible = True
        ButtonScreen.BackColor = Color.LightGray
        ScanRate.Value = 1
        lblMonitor.Text = "RECORD"
        lblMonitor.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Writes the log header row, requests a process reading, logs the first data row, then arms
    ''' Timer1 and Timerscan for the following rows. Any error jumps to L0, which leaves Timerscan
    ''' off and the scan button black.
    ''' </summary>
    Private Sub start_scan()


        Me.Cursor = Cursors.WaitCursor
        On Error GoTo L0
        Logger.log("Event", "Ch1 Input", "CH1 PV OUT", "Ch2 Input", "CH2 PV OUT", "", "", "", "", "", "", True, VALNOTRA1750_MODEL, Supplier_Name)
        ToolStripButtonScan.ForeColor = Color.Green
        USB_Timeout()
        initiliseUsbTimeout()
        Me.Cursor = Cursors.WaitCursor

        lblIn1Signal.Text = " "
        lblIn2Signal.Text = " "
        lblOut1Signal.Text = " "
        lblOut2Signal.Text = " "
        BLOCK_ADDRESS = 0
        read_data(1, 0, 0, 0, 48, VendorID, ProductID)
        read_data(1, 0, 0, 0, 48, VendorID, ProductID)

        ' The row holds whatever Data_1X to Data_10X contain when this line runs. If the reply has
        ' not yet been decoded by ProcessToEditor, these are the previous reading's values.
        Logger.log(EventCount, Data_1X, Data_2X, Data_3X, Data_4X, Data_5X, Data_6X, Data_7X, Data_8X, Data_9X, Data_10X, False, VALNOTRA1750_MODEL, Supplier_Name)
        ' EventCount numbers the rows and is reset to 0 only when recording is halted in
        ' Timerscan_Tick.
        EventCount = EventCount + 1

        Me.Cursor = Cursors.Default

        Timer1.Enabled = True 'one second timer
        Timerscan.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
L0:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Timerscan.Enabled = False
        ToolStripButtonScan.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Each tick either stops recording when RECORD_HALT is 1 or takes and logs one process
    ''' reading.
    ''' </summary>
    Private Sub Timerscan_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timerscan.Tick
        Me.Cursor = Cursors.WaitCursor
        If RECORD_HALT = 1 Then
            Timerscan.Enabled = False
            PanelMonitor.Visible = False
            ButtonHalt.Visible = False
            ButtonScreen.Visible = False
            ButtonScreen.BackColor = Color.LightGray
            Timerscan.Enabled = False
            ButtonScreen.Text = "START"
            EventCount = 0
        Else
            ' The timer is paused while the tick runs and re-armed at the end, so the next
            ' interval counts from the end of this tick.
            Timerscan.Enabled = False
            If USB_Busy = False Then

                USB_Busy = True
                initiliseUsbTimeout()
                Me.Cursor = Cursors.WaitCursor

                lblIn1Signal.Text = " "
                lblIn2Signal.Text = " "
                lblOut1Signal.Text = " "
                lblOut2Signal.Text = " "
                BLOCK_ADDRESS = 0

                read_data(1, 0, 0, 0, 48, VendorID, ProductID)
                ' As in start_scan, the logged values are those from the latest decoded process
                ' reply.
                Logger.log(EventCount, Data_1X, Data_2X, Data_3X, Data_4X, Data_5X, Data_6X, Data_7X, Data_8X, Data_9X, Data_10X, False, VALNOTRA1750_MODEL, Supplier_Name)
                EventCount = EventCount + 1
                Me.Cursor = Cursors.Default
            Else
                ' While a request is pending, this tick sends nothing and logs no row. Clearing
                ' the flag lets the next tick send, so a slow reply costs one row.
                USB_Busy = False
            End If
            Timerscan.Enabled = True
        End If
    End Sub


    ''' <summary>
    ''' CheckedChanged fires for both the button being checked and the one being unchecked, so only
    ''' the checked one acts. Nothing happens while loading is True. Channel 1's output is set to
    ''' current with a 4–20 range and a 21.5 cap.
    ''' </summary>
    Private Sub RadButtOut1mA_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadButtOut1mA.CheckedChanged
        If loading = False Then
            If RadButtOut1mA.Checked = True Then

                DATA_1.outAnaInt(0) = 0
                DATA_1.outAnaValue(4) = 4
                DATA_1.outAnaValue(5) = 20
                DATA_1.outAnaValue(2) = 21.5
                ' The spinner limits are set before their values because a NumericUpDown throws if
                ' Value is outside Minimum to Maximum. Setting 20 while an older, smaller Maximum
                ' is still in force would fail.
                upDownOut1Low.Minimum = 0
                upDownOut1Low.Maximum = 21.5
                UpDownOut1High.Minimum = 0
                UpDownOut1High.Maximum = 21.5
                outmax1 = 21.5
                outmin1 = 0
                upDownOut1Low.Value = 4
                UpDownOut1High.Value = 20
                loading = False
                ToolStripWarning.Visible = True
                lblLoadCompCH1.Visible = False
                ValueLoadComCH1.Visible = False

            End If
        End If
    End Sub

    ''' <summary>
    ''' Switches channel 1 to voltage output with a 0–10 range, a stored limit of 10.05, and
    ''' spinners allowing up to 10.1. Unlike current mode, it shows the load compensation controls.
    ''' </summary>
    Private Sub RadButtOut1Volts_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadButtOut1Volts.CheckedChanged
        If loading = False Then


            If RadButtOut1Volts.Checked = True Then
                DATA_1.outAnaInt(0) = 1
                DATA_1.outAnaValue(4) = 0
                DATA_1.outAnaValue(5) = 10
                DATA_1.outAnaValue(2) = 10.05
                upDownOut1Low.Minimum = 0
                upDownOut1Low.Maximum = 10.1
                UpDownOut1High.Minimum = 0
                UpDownOut1High.Maximum = 10.1
                outmax1 = 10.1
                outmin1 = 0

                upDownOut1Low.Value = 0
                UpDownOut1High.Value = 10
                loading = False
                ToolStripWarning.Visible = True
                lblLoadCompCH1.Visible = True
                ValueLoadComCH1.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Channel 2 counterpart of the current-output handler, using outmax2 and outmin2 and the
    ''' channel 2 spinners.
    ''' </summary>
    Private Sub RadButtOut2mA_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadButtOut2mA.CheckedChanged


        If loading = False Then
            If RadButtOut2mA.Checked = True Then
                DATA_2.outAnaInt(0) = 0
                DATA_2.outAnaValue(4) = 4
                DATA_2.outAnaValue(5) = 20
                DATA_2.outAnaValue(2) = 21.5
                UpDownOut2Low.Minimum = 0
                UpDownOut2Low.Maximum = 21.5
                UpDownOut2High.Minimum = 0
                UpDownOut2High.Maximum = 21.5
                outmax2 = 21.5
                outmin2 = 0

                UpDownOut2Low.Value = 4
                UpDownOut2High.Value = 20
                loading = False
                ToolStripWarning.Visible = True
                lblLoadCompCH2.Visible = False
                ValueLoadComCH2.Visible = False

            End If
        End If
    End Sub

    ''' <summary>
    ''' Channel 2 counterpart of the voltage-output handler. It shows channel 2's load compensation
    ''' controls.
    ''' </summary>
    Private Sub RadButtOut2V_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadButtOut2V.CheckedChanged
        If loading = False Then
            If RadButtOut2V.Checked = True Then
                DATA_2.outAnaInt(0) = 1
                DATA_2.outAnaValue(4) = 0
                DATA_2.outAnaValue(5) = 10
                DATA_2.outAnaValue(2) = 10.05
                UpDownOut2Low.Minimum = 0
                UpDownOut2Low.Maximum = 10.1
                UpDownOut2High.Minimum = 0
                UpDownOut2High.Maximum = 10.1
                UpDownOut2Low.Value = 0
                UpDownOut2High.Value = 10
                outmax2 = 10.1
                outmin2 = 0
                UpDownOut2Low.Value = 0
                UpDownOut2High.Value = 10
                loading = False
                ToolStripWarning.Visible = True
                lblLoadCompCH2.Visible = True
                ValueLoadComCH2.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets all of channel 1's configuration to mA-input defaults and then redraws channel 1 from
    ''' DATA_1. When DATA_2.outAnaInt(1) is 0 (splitter), channel 2's range label is updated too,
    ''' because it follows channel 1.
    ''' </summary>
    Private Sub RadButtIn1mA_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadButtIn1mA.CheckedChanged
        If loading = False Then

            If RadButtIn1mA.Checked = True Then
                If DATA_2.outAnaInt(1) = 0 Then  'sync the range labels
                    lblInfo_Output_1_range.Text = "Range 1 in mA"
                    lblInfo_Output_2_range.Text = "Range 2 in mA"
                Else
                    lblInfo_Output_1_range.Text = "Range 1 in mA"
                End If
                ' The first eight linearisation entries are set to pairs -55, 0, 55, 0, and
                ' entries 8 through 43 are zeroed. The volts handler uses the same table.
                DATA_1.inputLin(0) = -55
                DATA_1.inputLin(1) = -55    'calibration updated
                DATA_1.inputLin(2) = 0
                DATA_1.inputLin(3) = 0
                DATA_1.inputLin(4) = 55
                DATA_1.inputLin(5) = 55
                DATA_1.inputLin(6) = 0
                DATA_1.inputLin(7) = 0
                For count As Byte = 8 To 43
                    DATA_1.inputLin(count) = 0
                Next
                DATA_1.inputString = VALNOTRA1750_MODEL
                DATA_1.tag_number = "Channel 1"
                DATA_1.unitsString = "PV"

                ' The input and scaled ranges are both 4 to 20, and inputInt(3) = 4 marks mA,
                ' which ProcessToEditor and the range labels test.
                DATA_1.inputValue(0) = 4
                DATA_1.inputValue(1) = 20
                DATA_1.inputValue(2) = 4
                DATA_1.inputValue(3) = 20
                DATA_1.inputInt(0) = 0
                DATA_1.inputInt(1) = 1    'temp units C=0, F=1, K=2
                DATA_1.inputInt(2) = 3   ' filter
                DATA_1.inputInt(3) = 4
                DATA_1.outAnaValue(6) = 1000
                For count As Byte = 0 To 7
                    DATA_1.outTripValue(count) = 0
                Next
                For count As Byte = 0 To 7
                    DATA_1.outTripInt(count) = 0
                Next

                For count As Byte = 0 To 7
                    DATA_1.mathValue(count) = 0
                Next

                For count As Byte = 0 To 7
                    DATA_1.expansionValue(count) = 0
                Next
                For count As Byte = 0 To 7
                    DATA_1.expantionInt(count) = 0
                Next
                DATA_1.commsInt(7) = 0
                ' The editor is refreshed from the new defaults, so every channel 1 control now
                ' shows them.
                ConfigToEditor(1)
                ToolStripWarning.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same reset as the mA handler, but with 0 to 10 ranges and input code 5, so every test for 4
    ''' treats channel 1 as volts.
    ''' </summary>
    Private Sub RadButtIn1Volts_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadButtIn1Volts.CheckedChanged
        If loading = False Then
            If RadButtIn1Volts.Checked = True Then
                If DATA_2.outAnaInt(1) = 0 Then  'sync the range labels
                    lblInfo_Output_1_range.Text = "Range 1 in Volts"
                    lblInfo_Output_2_range.Text = "Range 2 in Volts"
                Else
                    lblInfo_Output_1_range.Text = "Range 1 in Volts"
                End If
                DATA_1.inputLin(0) = -55
                DATA_1.inputLin(1) = -55    'calibration updated
                DATA_1.inputLin(2) = 0
                DATA_1.inputLin(3) = 0
                DATA_1.inputLin(4) = 55
                DATA_1.inputLin(5) = 55
                DATA_1.inputLin(6) = 0
                DATA_1.inputLin(7) = 0
                For count As Byte = 8 To 43
                    DATA_1.inputLin(count) = 0
                Next
                DATA_1.inputString = VALNOTRA1750_MODEL
                DATA_1.tag_number = "Channel 1"
                DATA_1.unitsString = "PV"

                DATA_1.inputValue(0) = 0
                DATA_1.inputValue(1) = 10
                DATA_1.inputValue(2) = 0
                DATA_1.inputValue(3) = 10
                DATA_1.inputInt(0) = 0
                DATA_1.inputInt(1) = 1    'temp units C=0, F=1, K=2
                DATA_1.inputInt(2) = 3   ' filter
                DATA_1.inputInt(3) = 5
                DATA_1.outAnaValue(6) = 1000
                For count As Byte = 0 To 7
                    DATA_1.outTripValue(count) = 0
                Next
                For count As Byte = 0 To 7
                    DATA_1.outTripInt(count) = 0
                Next

                For count As Byte = 0 To 7
                    DATA_1.mathValue(count) = 0
                Next

                For count As Byte = 0 To 7
                    DATA_1.expansionValue(count) = 0
                Next
                For count As Byte = 0 To 7
                    DATA_1.expantionInt(count) = 0
                Next
                DATA_1.commsInt(7) = 0
                ConfigToEditor(1)
                ToolStripWarning.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handles one checked reply in dataInBuff: byte 0 is the channel (0 or 1), byte 1 the reply
    ''' type (&amp;H68 data, &amp;HFA write acknowledge). BLOCK_ADDRESS says what was asked for:
    ''' 0 process, 1 configuration, 2 calibration, 4 info.
    ''' </summary>
    Sub DecodeReply()
        ' Byte 0 selects the channel branch and byte 1 the reply type. Any other combination is
        ' ignored here and leaves USB_Busy to Timer1.
        Dim opcode1 As Byte = dataInBuff(0)
        Dim databyte As Byte = dataInBuff(1)
        ' A channel 1 data reply is stored and at once triggers the same request for channel 2, so
        ' each read is a two-step chain finished in the channel 2 branch. The info block (4) has
        ' no channel 2 step.
        If opcode1 = 0 Then
            If databyte = &H68 Then
                If BLOCK_ADDRESS = 0 Then
                    DataInBuffer_To_Process_Array(CHANNEL_1)
                    read_data(CHANNEL_2, 0, 0, 0, 48, VendorID, ProductID)
                ElseIf BLOCK_ADDRESS = 1 Then
                    DataInBuffer_To_Data_Array(CHANNEL_1)
                    read_data(CHANNEL_2, 0, 1, 2, 0, VendorID, ProductID)
                ElseIf BLOCK_ADDRESS = 4 Then
                    DataInBuffer_To_info()
                Else
                    DataInBuffer_To_Cal_Array(CHANNEL_1)
                    ' For other block numbers, such as calibration (2), channel 2 is asked for
                    ' that same block with a last argument of 128, where process reads use 48.
                    read_data(CHANNEL_2, 0, BLOCK_ADDRESS, 0, 128, VendorID, ProductID)
                End If
            ElseIf databyte = &HFA Then
                ' Channel 1 written: send channel 2.
                If BLOCK_ADDRESS = 1 And dataInBuff(2) = 1 Then write_config(CHANNEL_2, VendorID, ProductID)
            End If
        ElseIf opcode1 = 1 Then
            ' A channel 2 data reply is stored, and the editor is refreshed from both channels
            ' only after this second half has arrived.
            If databyte = &H68 Then
                If BLOCK_ADDRESS = 0 Then
                    DataInBuffer_To_Process_Array(CHANNEL_2)
                    ProcessToEditor()
                ElseIf BLOCK_ADDRESS = 1 Then
                    DataInBuffer_To_Data_Array(CHANNEL_2)
                    ConfigToEditor(1)
                    ConfigToEditor(2)
                ElseIf BLOCK_ADDRESS = 2 Then
                    DataInBuffer_To_Cal_Array(CHANNEL_2)
                End If
            End If
            ' Channel 2's reply ends the operation, so FACTORY RESET may write again.
            Active_operation = False
            ' The flags are cleared after any channel 2 reply, including a write acknowledge.
            ' After an info read, which sends no channel 2 request, USB_Busy is released only by
            ' Timer1.
            USB_Busy = False
            Me.Cursor = Cursors.Default
        End If
    End Sub

End Class
