' Links a HID USB instrument to this configuration form. Plug, unplug and change notifications
' turn the toolbar and channel panels on or off, and the toolbar buttons start a device read, a
' write, a process-value read, an XML load or save, or timed scan logging. Each transfer sets
' USB_Busy, restarts Timer1, sets BLOCK_ADDRESS and read_switch, then calls read_data. OnRead
' gathers the reply into dataInBuff, checks three CRCs and routes it by BLOCK_ADDRESS. The editor
' handlers write into DATA_1 and DATA_2 and show ToolStripWarning to flag unsent changes, and they
' do nothing while loading is True.
Imports System.ComponentModel
Imports System.Threading

Partial Public Class VALNOTRA1720T
    Inherits System.Windows.Forms.Form

    Sub OnPlugged(ByVal pHandle As Integer)
        'need to redraw screen
        Dim Dev_VALNOTRA1720T As SysaRex.VALNOTRA1720T = New SysaRex.VALNOTRA1720T
        Dim ifDevice As Boolean
        Dim choice As String
        Dim strNow As Date = Date.Now
        ' A notification counts as this device only when both the vendor and product IDs match;
        ' any other HID device leaves the form unchanged.
        ifDevice = ((hidGetVendorID(pHandle) = VendorID) And (hidGetProductID(pHandle) = ProductID))
        If ifDevice Then
            Thread.Sleep(200)
            ButtonWrite.Enabled = True
            ButtonWrite.Visible = True
            ButtonRead.Enabled = True
            ButtonRead.Visible = True
            User_default.Visible = True
            User_default.Enabled = True
            DropDownMenuFile.Visible = True
            DropDownMenuFile.Enabled = True
            READPROCESS.Enabled = True
            READPROCESS.Visible = True
            ToolStripButtonScan.Enabled = True
            ToolStripButtonScan.Visible = True
            CH1InputData.Visible = True
            CH2InputData.Visible = True
            DropDownMenuFile.Visible = True
            Thread.Sleep(200)
            ConnectedTodevice = True
            ' Answering No leaves the controls enabled and shows the sync warning without reading,
            ' so the editor may not match the device until Read is pressed.
            choice = MsgBox("Device connecting, do you wish to read the device into the configuration form?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "New Device Has Connected")
            If choice = vbNo Then
                MessageBox.Show("Device connected but not read")
                ToolStripWarning.Visible = True
                Exit Sub
            End If
            ' A read starts only when no transfer is in flight. If one is, no read is made and the
            ' flag is cleared so that the next user action can start one.
            If USB_Busy = False Then
                USB_Busy = True
                initiliseUsbTimeout()
                ' BLOCK_ADDRESS 1 is below 5, so OnRead passes the completed reply to DecodeReply.
                BLOCK_ADDRESS = 1
                read_switch = 1
                Call read_data(1, 0, 3, 0, 4, VendorID, ProductID)
                Delay(0.2)
            Else
                USB_Busy = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Restarts the 1 s timer that clears USB_Busy and blinks the sync warning. USB_Busy stays
    ''' set, as the callers have set it, until a reply or that tick clears it.
    ''' </summary>
    Sub initiliseUsbTimeout()
        ' The first tick comes 1 s after this call. Timer1_Tick then drops the interval to 500 ms,
        ' so every later tick is half a second apart until this method runs again.
        Timer1.Enabled = True
        Timer1.Interval = 1000
        USB_Busy = True
    End Sub

    ''' <summary>
    ''' Builds one reply from successive HID reports. Each report adds its bytes 2 to 63, which is
    ''' 62 bytes, so nine reports fill the 558-byte buffer (9 × 62 = 558).
    ''' </summary>
    Sub OnRead(ByVal pHandle As Integer)
        Dim z As Long
        Dim x As Long
        On Error GoTo err_Renamed
        ' Reports are ignored once the buffer is full or a checked message is waiting. This keeps
        ' a finished reply from being overwritten before it is handled.
        If ((dataReceived < 558) And (messageToRead = False)) Then
            hidRead(pHandle, BufferIn(0))
            For i As Short = 2 To 63
                dataInBuff(dataReceived) = BufferIn(i)
                dataReceived = dataReceived + 1
            Next
        Else
            Exit Sub
        End If

        ' have we received all of our data
        If (dataReceived = 558) Then

            ' The buffer is checked in three CRC spans: bytes 0–199, 200–399 and 400–549. Each CRC
            ' is stored high byte first. For example, bytes 551 = &H12 and 552 = &H34 give &H12 ×
            ' 256 + &H34 = 4660.
            z = Generate_CRC(dataInBuff, 0, 199)
            x = dataInBuff(551) * 256 + dataInBuff(552)
            If z = x Then
            Else
                ' On any mismatch the method returns with messageToRead False and dataReceived at
                ' 558. The first test then turns away every further report while dataReceived
                ' stays there.
                Exit Sub
            End If
            '
            z = Generate_CRC(dataInBuff, 200, 399)
            x = dataInBuff(553) * 256 + dataInBuff(554)
            If z = x Then
            Else
                Exit Sub
            End If
            '
            z = Generate_CRC(dataInBuff, 400, 549)
            x = dataInBuff(555) * 256 + dataInBuff(556)
            If z = x Then
            Else
                Exit Sub
            End If
            ' messageToRead is set only after all three spans pass, and it blocks new reports
            ' until the reply has been handled.
            messageToRead = True

            ' The reply is routed by BLOCK_ADDRESS. Values 0 to 4 (process read, read, write) go
            ' to DecodeReply, 5 to 98 go to the preset buffer, and 99 or more move on to the next
            ' write block.
            If BLOCK_ADDRESS < 5 Then
                DecodeReply()
            Else
                If BLOCK_ADDRESS < 99 Then
                    read_all_preset_data_to_preset_buffer()
                Else
                    next_device_write_block()
                End If
            End If
        End If
        Exit Sub
' Any runtime error in the read path resumes at the statement after the one that failed, instead
' of raising.
err_Renamed:
        Resume Next
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Every tick clears USB_Busy, so a transfer that never completes frees the link after at
        ' most one tick.
        USB_Busy = False

        Timer1.Enabled = True
        Timer1.Interval = 500
        ' Flipping the text between empty and "! Sync Device" on each tick makes the warning
        ' blink.
        If ToolStripWarning.Text = "" Then
            ToolStripWarning.Text = "! Sync Device"
        Else
            ToolStripWarning.Text = ""
        End If
    End Sub

    Sub OnUnplugged(ByVal pHandle As Integer)
        ' Only the configured device is handled, so unplugging any other HID device changes
        ' nothing.
        If Not ((hidGetVendorID(pHandle) = VendorID) And (hidGetProductID(pHandle) = ProductID)) Then Exit Sub

        Dim strNow As Date = Date.Now
        ' Turns off read notification for the handle found from the same two fixed constants that
        ' OnChanged uses to turn it back on.
        hidSetReadNotify(hidGetHandle(&H2047, &H88F), False)
        ConnectedTodevice = False
        ' Read, Write and User_default stay visible but disabled. Scanning, the process read, the
        ' file menu and both channel input panels are hidden.
        ButtonWrite.Enabled = False
        ButtonWrite.Visible = True
        ButtonRead.Enabled = False
        ButtonRead.Visible = True
        User_default.Visible = True
        User_default.Enabled = False
        DropDownMenuFile.Visible = True
        DropDownMenuFile.Enabled = False
        ToolStripButtonScan.Visible = False
        DropDownMenuFile.Visible = False
        READPROCESS.Enabled = False
        READPROCESS.Visible = False
        ToolStripWarning.Visible = True
        CH1InputData.Visible = False
        CH2InputData.Visible = False

    End Sub

    Sub OnChanged()
        Dim ID As Integer
        ID = hidGetHandle(&H2047, &H88F)
        ' Re-arms read notification after a device change, so that OnRead receives reports again.
        hidSetReadNotify(hidGetHandle(&H2047, &H88F), True)

    End Sub

    Private Sub ToolStripButtonRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRead.Click

        ' Moving focus to the tag box first lets the control being edited give up focus before the
        ' read starts.
        txtTagNumber1.Focus()
        Me.Cursor = Cursors.WaitCursor
        USB_Timeout()
        Active_operation = True
        USB_Busy = True
        initiliseUsbTimeout()
        ' Clears the live readouts so that only values from this read are shown.
        CJ_1.Text = " "
        CJ_2.Text = " "
        Perout_1.Text = " "
        SignalOut_1.Text = " "
        SignalOut_2.Text = " "
        TempOut_1.Text = ""
        TempOut_2.Text = ""
        Perout_1.Text = " "
        PerOut_2.Text = " "
        TempIn_1.Text = " "
        TempIn_2.Text = " "

        BLOCK_ADDRESS = 1
        read_switch = 1
        ' BLOCK_ADDRESS 1 sends the reply to DecodeReply, which fills the editor from the device.
        Call read_data(1, 0, 3, 0, 4, VendorID, ProductID)
        Delay(0.2)
        Me.Cursor = Cursors.Default
        ' Hiding the warning marks the editor as in step with the device after the read.
        ToolStripWarning.Visible = False
    End Sub

    Private Sub ToolStripButtonWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonWrite.Click
        Me.Cursor = Cursors.WaitCursor
        ' Moving focus off the current control commits a value typed into a NumericUpDown before
        ' EditorToConfig copies the editor into both channel configs.
        txtTagNumber1.Focus()
        USB_Timeout()
        USB_Busy = True
        initiliseUsbTimeout()
        BLOCK_ADDRESS = 1
        Call EditorToConfig(1)
        Call EditorToConfig(2)
        ' BLOCK_ADDRESS 3 is still below 5, so the device's reply to the write also goes through
        ' DecodeReply.
        BLOCK_ADDRESS = 3
        read_switch = 1
        Call read_data(1, 0, 3, 0, 4, VendorID, ProductID)
        Me.Cursor = Cursors.Default
        ' write_data leaves dataReceived at 0 only once the whole request has gone out; when it
        ' has not, read_data has already said the communication failed.
        If dataReceived = 0 Then
            ToolStripWarning.Visible = False
            MessageBox.Show("Configuration Successfully Sent To Device")
        End If
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.Click
        Active_operation = True
        Me.Cursor = Cursors.WaitCursor
        USB_Timeout()
        USB_Busy = True
        initiliseUsbTimeout()
        Me.Cursor = Cursors.WaitCursor

        CJ_1.Text = " "
        CJ_2.Text = " "
        Perout_1.Text = " "
        SignalOut_1.Text = " "
        SignalOut_2.Text = " "
        TempOut_1.Text = ""
        TempOut_2.Text = ""
        Perout_1.Text = " "
        PerOut_2.Text = " "
        TempIn_1.Text = " "
        TempIn_2.Text = " "
        lblDevicePowered.Text = ""

        ' BLOCK_ADDRESS 0 asks for process values. Its reply is also below 5 and so goes to
        ' DecodeReply.
        BLOCK_ADDRESS = 0
        read_switch = 1
        Call read_data(1, 0, 3, 0, 4, VendorID, ProductID)
        Delay(0.2)
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub txtIn1ProcessLow_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' TrapKey decides per character; when it returns True, Handled drops the key from the box.
        ' The eight KeyPress handlers in this run all filter the input and output process limit
        ' boxes the same way.
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub txtIn1ProcessHigh_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub txtIn2ProcessLow_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub txtIn2ProcessHigh_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub txtOut1ProcessLow_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub txtOut1ProcessHigh_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub txtOut2ProcessLow_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub txtOut2ProcessHigh_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub ToolStripButton1WorkingLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RecallMem.Click

        Me.Cursor = Cursors.WaitCursor

        CJ_1.Text = " "
        CJ_1.Text = " "
        CJ_2.Text = " "
        Perout_1.Text = " "
        SignalOut_1.Text = " "
        SignalOut_2.Text = " "
        TempOut_1.Text = ""
        TempOut_2.Text = ""
        Perout_1.Text = " "
        PerOut_2.Text = " "
        TempIn_1.Text = " "
        TempIn_2.Text = " "

        ' Loads the saved working configuration from XML and copies it into both channel editors.
        ' The warning is shown because the editor may now differ from the device.
        get_xml(True, VALNOTRA1720_MODEL)
        ConfigToEditor(1)
        ConfigToEditor(2)
        Me.Cursor = Cursors.Default
        ToolStripWarning.Visible = True
    End Sub

    Private Sub ToolStripButton1WorkingSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveMem.Click
        Me.Cursor = Cursors.WaitCursor
        txtTagNumber1.Focus()
        Call EditorToConfig(1)
        Call EditorToConfig(2)
        ' Both channels are copied from the editor into the config before saving, so the XML holds
        ' what is currently on screen.
        Call Save_Xml(True, VALNOTRA1720_MODEL)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ToolStripButtonScan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.Click

        PanelMonitor.Visible = True
        ButtonHalt.Visible = False
        ButtonScreen.Visible = True
        ButtonScreen.BackColor = Color.LightGray
        ' Opens the monitor panel ready for Start, with the scan rate reset to 1, which is 60000
        ' ms.
        ScanRate.Value = 1
    End Sub


    Private Sub start_scan()
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo err_Renamed
        ToolStripButtonScan.ForeColor = Color.Green
        ' ScanRate is in minutes: 1 gives 60000 ms and 2.5 gives 150000 ms.
        Timerscan.Interval() = Convert.ToInt32(ScanRate.Value * 60000) ' this is currently in minutes
        ' The call with True writes the column header row. The call with False after the read
        ' writes one data row numbered by EventCount.
        log("Event", "Ch1 Temperature In", "Ch1 Cold Junction", "Ch1 Temperature Out", "Ch1 % Out ", "CH1 Signal Out", "Ch2 Temperature In", "Ch2 Cold Junction", "Ch2 Temperature Out", "Ch2 % Out", "CH2 Signal Out", True, VALNOTRA1720_MODEL, Supplier_Name)
        USB_Timeout()
        USB_Busy = True
        initiliseUsbTimeout()
        Me.Cursor = Cursors.WaitCursor
        CJ_1.Text = " "
        CJ_2.Text = " "
        Perout_1.Text = " "
        SignalOut_1.Text = " "
        SignalOut_2.Text = " "
        TempOut_1.Text = ""
        TempOut_2.Text = ""
        Perout_1.Text = " "
        PerOut_2.Text = " "
        TempIn_1.Text = " "
        TempIn_2.Text = " "
        BLOCK_ADDRESS = 0
        read_switch = 1
        ' The process read runs before the row is logged, so the row takes the Data_1X to Data_10X
        ' values as they stand once read_data returns.
        Call read_data(1, 0, 3, 0, 4, VendorID, ProductID)
        log(EventCount, Data_1X, Data_2X, Data_3X, Data_4X, Data_5X, Data_6X, Data_7X, Data_8X, Data_9X, Data_10X, False, VALNOTRA1720_MODEL, Supplier_Name)
        EventCount = EventCount + 1
        Me.Cursor = Cursors.Default
        Timerscan.Enabled = True
        Me.Cursor = Cursors.Default
        Timerscan.Enabled = True
        Exit Sub
err_Renamed:
        ' On any error the scan stops, the timer is disabled and the button colour is reset, so no
        ' further ticks log rows.
        Me.Cursor = Cursors.Default
        Timerscan.Enabled = False
        ToolStripButtonScan.ForeColor = Color.Black
    End Sub

    Private Sub Timerscan_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timerscan.Tick

        Me.Cursor = Cursors.WaitCursor
        ' RECORD_HALT = 1 ends logging here: the timer stops, the panel closes and EventCount
        ' returns to 0.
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
            USB_Timeout()
            USB_Busy = True
            initiliseUsbTimeout()
            ' The timer is paused during the read and logging. Re-enabling it afterwards starts
            ' the interval again, so the next sample comes a full interval after this one ends.
            Timerscan.Enabled = False
            Me.Cursor = Cursors.WaitCursor
            CJ_1.Text = " "
            CJ_2.Text = " "
            Perout_1.Text = " "
            SignalOut_1.Text = " "
            SignalOut_2.Text = " "
            TempOut_1.Text = ""
            TempOut_2.Text = ""
            Perout_1.Text = " "
            PerOut_2.Text = " "
            TempIn_1.Text = " "
            TempIn_2.Text = " "
            BLOCK_ADDRESS = 0
            read_switch = 1
            Call read_data(1, 0, 3, 0, 4, VendorID, ProductID)
            log(EventCount, Data_1X, Data_2X, Data_3X, Data_4X, Data_5X, Data_6X, Data_7X, Data_8X, Data_9X, Data_10X, False, VALNOTRA1720_MODEL, Supplier_Name)
            EventCount = EventCount + 1
            Timerscan.Enabled = True
            Me.Cursor = Cursors.Default
        End If
    End Sub


    Private Sub UpDownOut2Low_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles UpDownOut2Low.Validating
        ' Controls(1) is the NumericUpDown's text box. If the user empties it, the current value
        ' is written back in "###0.000" form, so 4 shows as "4.000".
        If UpDownOut2Low.Controls(1).Text = "" Then
            UpDownOut2Low.Controls(1).Text = Format(UpDownOut2Low.Value, "###0.000")
        End If
    End Sub

    Private Sub UpDownOut2Low_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpDownOut2Low.ValueChanged
        If loading = True Then Exit Sub
        ' Index 4 holds channel 2's output low value and index 5 its high value.
        DATA_2.outAnaValue(4) = UpDownOut2Low.Value
        ToolStripWarning.Visible = True
    End Sub

    Private Sub UpDownOut2High_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles UpDownOut2High.Validating
        If UpDownOut2High.Controls(1).Text = "" Then
            UpDownOut2High.Controls(1).Text = Format(UpDownOut2High.Value, "###0.000")
        End If
    End Sub

    Private Sub UpDownOut2High_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpDownOut2High.ValueChanged
        If loading = True Then Exit Sub
        DATA_2.outAnaValue(5) = UpDownOut2High.Value
        ToolStripWarning.Visible = True
    End Sub

    Private Sub RadButtOut1mA_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadButtOut1mA.CheckedChanged
        If loading = True Then Exit Sub

        If RadButtOut1mA.Checked = True Then
            ' Current mode: both limits range from 0 to 21.5 and default to 4–20. The fixed output
            ' test value is set to 12.
            upDownOut1Low.Minimum = 0

            upDownOut1Low.Maximum = 21.5

            UpDownOut1High.Minimum = 0
            UpDownOut1High.Maximum = 21.5

            FixedOutputSignal_1.Value = 0
            FixedOutputSignal_1.Minimum = 0
            FixedOutputSignal_1.Maximum = 21.5
            FixedOutputSignal_1.Value = 12.0#

            If loading = False Then
                ' outAnaInt(0) is 0 for current and 1 for voltage. outAnaValue(2) is set to 21.5
                ' here and to 10.05 in voltage mode.
                DATA_1.outAnaInt(0) = 0
                DATA_1.outAnaValue(4) = 4
                DATA_1.outAnaValue(5) = 20
                DATA_1.outAnaValue(2) = 21.5
                upDownOut1Low.Value = 4.0#
                UpDownOut1High.Value = 20.0#

            End If

            ' Load compensation is shown only for voltage output, so it is hidden in current mode.
            lblLoadCompCH1.Visible = False
            ValueLoadComCH1.Visible = False
            ToolStripWarning.Visible = True

        End If
    End Sub

    Private Sub RadButtOut1Volts_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadButtOut1Volts.CheckedChanged
        If loading = True Then Exit Sub

        If RadButtOut1Volts.Checked = True Then

            ' Voltage mode: both limits range from 0 to 10.1 and default to 0–10. The fixed output
            ' test value ranges up to 10.5 and is set to 5.
            upDownOut1Low.Minimum = 0
            upDownOut1Low.Maximum = 10.1
            UpDownOut1High.Minimum = 0
            UpDownOut1High.Maximum = 10.1
            FixedOutputSignal_1.Value = 0
            FixedOutputSignal_1.Minimum = 0
            FixedOutputSignal_1.Maximum = 10.5
            FixedOutputSignal_1.Value = 5.0#

            If loading = False Then
                DATA_1.outAnaInt(0) = 1
                DATA_1.outAnaValue(4) = 0
                DATA_1.outAnaValue(5) = 10
                DATA_1.outAnaValue(2) = 10.05

                upDownOut1Low.Value = 0#
                UpDownOut1High.Value = 10#
            End If
            ToolStripWarning.Visible = True
            lblLoadCompCH1.Visible = True
            ValueLoadComCH1.Visible = True
        End If

    End Sub

    Private Sub RadButtOut2mA_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadButtOut2mA.CheckedChanged
        If loading = True Then Exit Sub

        If RadButtOut2mA.Checked = True Then
            UpDownOut2Low.Minimum = 0
            UpDownOut2Low.Maximum = 21.5
            UpDownOut2High.Minimum = 0
            UpDownOut2High.Maximum = 21.5
            FixedOutputSignal_2.Value = 0
            FixedOutputSignal_2.Minimum = 0
            FixedOutputSignal_2.Maximum = 21.5
            FixedOutputSignal_2.Value = 12.0#
            If loading = False Then
                DATA_2.outAnaInt(0) = 0
                DATA_2.outAnaValue(4) = 4
                DATA_2.outAnaValue(5) = 20
                DATA_2.outAnaValue(2) = 21.5
                ' Setting these values raises UpDownOut2Low_ValueChanged and
                ' UpDownOut2High_ValueChanged, which store the same 4 and 20 into outAnaValue(4)
                ' and (5) again.
                UpDownOut2Low.Value = 4.0#
                UpDownOut2High.Value = 20.0#
            End If

            ToolStripWarning.Visible = True
            lblLoadCompCH2.Visible = False
            ValueLoadComCH2.Visible = False
        End If

    End Sub

    Private Sub RadButtOut2Volts_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadButtOut2Volts.CheckedChanged
        If loading = True Then Exit Sub

        If RadButtOut2Volts.Checked = True Then

            UpDownOut2Low.Minimum = 0
            UpDownOut2Low.Maximum = 10.1
            UpDownOut2High.Minimum = 0
            UpDownOut2High.Maximum = 10.1
            FixedOutputSignal_2.Value = 0
            FixedOutputSignal_2.Minimum = 0
            FixedOutputSignal_2.Maximum = 10.5
            FixedOutputSignal_2.Value = 5.0#
            If loading = False Then
                DATA_2.outAnaInt(0) = 1
                DATA_2.outAnaValue(4) = 0
                DATA_2.outAnaValue(5) = 10
                DATA_2.outAnaValue(2) = 10.05
                UpDownOut2Low.Value = 0#
                UpDownOut2High.Value = 10#
            End If

            ToolStripWarning.Visible = True
            lblLoadCompCH2.Visible = True
            ValueLoadComCH2.Visible = True
        End If

    End Sub

    Private Sub txtIn1ProcessLow_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' active sync
        ToolStripWarning.Visible = True
    End Sub

    Private Sub txtIn2ProcessLow_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' active sync
        ToolStripWarning.Visible = True
    End Sub

    Private Sub txtIn2ProcessHigh_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' active sync
        ToolStripWarning.Visible = True
    End Sub

    Private Sub USB_Timeout()
        ' The Static counter keeps its value between calls. On the 100001st call since it last
        ' reset, it clears USB_Busy and goes back to 0.
        Static NoComsCount As Int32 = 0
        NoComsCount = NoComsCount + 1
        If NoComsCount > 100000 Then
            USB_Busy = False
            NoComsCount = 0
        End If
    End Sub

    Private Sub ButtonScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonScreen.Click
        EventCount = 0
        ToolStripButtonScan.ForeColor = Color.Black
        ' The timer is enabled before start_scan runs. start_scan takes the first sample at once,
        ' and later samples follow every ScanRate minutes.
        Timerscan.Enabled = True
        start_scan()
        PanelMonitor.Visible = True
        ButtonHalt.Visible = True
        ButtonScreen.Visible = False
        ButtonHalt.Focus()
        ' RECORD_HALT is cleared after the first sample, so Timerscan_Tick keeps logging until a
        ' halt is set.
        RECORD_HALT = 0
    End Sub

    Private Sub ButtonHalt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonHalt.Click

        PanelMonitor.Visible = False
        ButtonHalt.Visible = False
        ButtonScreen.Visible = False
        ButtonScreen.BackColor = Color.LightGray
        ' Halting stops the timer directly, without going through RECORD_HALT, and resets
        ' EventCount so that the next run numbers its rows from 0.
        Timerscan.Enabled = False
        ButtonScreen.Text = "START"
        EventCount = 0
    End Sub


    Private Sub ScanRate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScanRate.ValueChanged
        ' Timer.Interval must be at least 1, so ScanRate has to stay above 0. A value of 0.5 gives
        ' 30000 ms.
        Timerscan.Interval() = Convert.ToInt32(ScanRate.Value * 60000) ' this is currently in minutes
    End Sub

    Private Sub ToolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitForm.Click
        Me.Close()
    End Sub


    Private Sub sort_limits()
        ' Leaves max_maths and min_maths holding the largest and smallest of Limit(0) to Limit(3).
        ' For example, 5, -2, 9, 0 gives max 9 and min -2. On ties the earlier entry is kept.
        max_maths = Limit(0)
        If max_maths < Limit(1) Then
            max_maths = Limit(1)
        End If
        If max_maths < Limit(2) Then
            max_maths = Limit(2)
        End If
        If max_maths < Limit(3) Then
            max_maths = Limit(3)
        End If
        min_maths = Limit(0)
        If min_maths > Limit(1) Then
            min_maths = Limit(1)
        End If
        If min_maths > Limit(2) Then
            min_maths = Limit(2)
        End If
        If min_maths > Limit(3) Then
            min_maths = Limit(3)
        End If

    End Sub

    Private Sub ToolStripButtonHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonHelp.Click
        Dim path As String
        Dim Folder As specialfolder = New specialfolder
        ' The help PDF path is built from the common application data folder, Supplier_Name and a
        ' fixed subpath. Process.Start then opens that path.
        path = Folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Supplier_Name + "\USB Speed Link Data\USB_Link\Help\VALNOTRA1720 Help.pdf"
        Process.Start(path)
    End Sub


    Private Sub RadButtIn1RTD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadButtIn1RTD.CheckedChanged
        If loading = True Then Exit Sub
        'rewrite all settings associated with this channel

        If RadButtIn1RTD.Checked = True Then
            CboRtdSelect_1.Visible = True
            cboTcSelect_1.Visible = False
            ' expantionInt(0) marks channel 1's input type: 0 for RTD and 1 for thermocouple. It
            ' must be set before configure_for_input_type and update_output_range read the
            ' channel.
            DATA_1.expantionInt(0) = 0
            Call configure_for_input_type(1)
            Call update_output_range(1)
            ' Both channel editors are refreshed because the new input type can change the stored
            ' configuration.
            ConfigToEditor(1)
            ConfigToEditor(2)
            ToolStripWarning.Visible = True
        End If
    End Sub


    Private Sub RadButtIn1TC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadButtIn1TC.CheckedChanged
        If loading = True Then Exit Sub
        If RadButtIn1TC.Checked = True Then
            CboRtdSelect_1.Visible = False
            cboTcSelect_1.Visible = True
            DATA_1.expantionInt(0) = 1
            Call configure_for_input_type(1)
            Call update_output_range(1)
            ConfigToEditor(1)
            ConfigToEditor(2)
            ToolStripWarning.Visible = True
        End If
    End Sub

    Private Sub CboRtdSelect_1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CboRtdSelect_1.SelectedIndexChanged
        If loading = True Then Exit Sub

        ToolStripWarning.Visible = True
        ' A different RTD selection reconfigures channel 1 the same way, but leaves
        ' expantionInt(0) unchanged.
        Call configure_for_input_type(1)
        Call update_output_range(1)
        ConfigToEditor(1)
        ConfigToEditor(2)
    End Sub


End Class
