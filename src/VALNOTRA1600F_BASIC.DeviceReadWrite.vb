' Moves one device configuration between three places: the shared VALNOTRA1600F_DATA record, the
' form's controls, and the device reached through USB_FTDI. Timer1 polls for the device by the
' serial "DIN_FRQ" and turns the toolbar buttons on or off to match. A read fills the record from
' the device, checks its mode byte and then copies the record into the controls; a write gathers
' the controls into the record and then sends it. The three helper functions shown here return
' True on failure, and callers jump to their error label when they see True. Each button handler
' stops Timer1 while it works and starts it again on every way out.
Partial Public Class VALNOTRA1600F_BASIC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads factory defaults into VALNOTRA1600F_DATA and shows them in the controls. Nothing is sent to
    ''' the device here; the caller must write them afterwards.
    ''' </summary>
    Sub DefaultToEditor()

        ' Clears the strings and overwrites every byte, float and Lin_data slot listed below, so
        ' none of these slots keeps a value from an earlier read.
        VALNOTRA1600F_DATA.rate_units = ""
        VALNOTRA1600F_DATA.tag_number = ""
        VALNOTRA1600F_DATA.total_units = ""


        ' byte_data(1) is the mode byte that ToolStripButtonRead_Click tests. A 0 here passes that
        ' test without a prompt.
        VALNOTRA1600F_DATA.byte_data(0) = 1      '1 = current
        VALNOTRA1600F_DATA.byte_data(1) = 0      '0 =  basic



        VALNOTRA1600F_DATA.byte_data(2) = 0  '0 = No action

        VALNOTRA1600F_DATA.byte_data(3) = 0
        VALNOTRA1600F_DATA.byte_data(4) = 0
        VALNOTRA1600F_DATA.byte_data(5) = 0
        VALNOTRA1600F_DATA.byte_data(6) = 0
        VALNOTRA1600F_DATA.byte_data(7) = 0
        VALNOTRA1600F_DATA.byte_data(8) = 0
        VALNOTRA1600F_DATA.byte_data(9) = 0
        'freq------------------------------

        VALNOTRA1600F_DATA.byte_data(10) = 0 '0= not use preset
        VALNOTRA1600F_DATA.byte_data(11) = 0 '0 = live value
        VALNOTRA1600F_DATA.byte_data(12) = 1 '1= analog
        VALNOTRA1600F_DATA.byte_data(13) = 0 '0= no sample time
        VALNOTRA1600F_DATA.byte_data(14) = 0
        VALNOTRA1600F_DATA.byte_data(15) = 12 '12 = 4-20mA
        VALNOTRA1600F_DATA.byte_data(16) = 0
        VALNOTRA1600F_DATA.byte_data(17) = 0
        VALNOTRA1600F_DATA.byte_data(18) = 0
        VALNOTRA1600F_DATA.byte_data(19) = 0
        VALNOTRA1600F_DATA.byte_data(20) = 0
        VALNOTRA1600F_DATA.byte_data(21) = 0
        VALNOTRA1600F_DATA.byte_data(22) = 0
        VALNOTRA1600F_DATA.byte_data(23) = 0
        VALNOTRA1600F_DATA.byte_data(24) = 0
        VALNOTRA1600F_DATA.byte_data(25) = 0
        VALNOTRA1600F_DATA.byte_data(26) = 0
        VALNOTRA1600F_DATA.byte_data(27) = 0
        VALNOTRA1600F_DATA.byte_data(28) = 0
        VALNOTRA1600F_DATA.byte_data(29) = 0
        VALNOTRA1600F_DATA.byte_data(30) = 0
        VALNOTRA1600F_DATA.byte_data(31) = 0
        'Relay-------------------------------
        VALNOTRA1600F_DATA.byte_data(32) = 0 'relay deactivated
        VALNOTRA1600F_DATA.byte_data(33) = 0 'relay follow unit

        VALNOTRA1600F_DATA.byte_data(33) = 0 'scaled analog (4-20mA)
        VALNOTRA1600F_DATA.byte_data(34) = 0 '0 = no sample time
        VALNOTRA1600F_DATA.byte_data(35) = 0
        VALNOTRA1600F_DATA.byte_data(36) = 0 '0= basic
        VALNOTRA1600F_DATA.byte_data(37) = 0
        VALNOTRA1600F_DATA.byte_data(38) = 1 '1= OUT
        VALNOTRA1600F_DATA.byte_data(39) = 0 'Analog output action Direct

        'Process input 1 (frequency)
        VALNOTRA1600F_DATA.float_data(0) = 0 'cut_low
        ' The frequency cut and process limits default to a span of 0 to 65000. This matches the
        ' max_process value set in write_VALNOTRA1600F_config_to_editor.
        VALNOTRA1600F_DATA.float_data(1) = 65000 'cut-high
        VALNOTRA1600F_DATA.float_data(2) = 0.01
        VALNOTRA1600F_DATA.float_data(3) = 65000
        VALNOTRA1600F_DATA.float_data(4) = 0
        VALNOTRA1600F_DATA.float_data(5) = 0 'process_low
        VALNOTRA1600F_DATA.float_data(6) = 65000 'process_high

        VALNOTRA1600F_DATA.float_data(7) = 0 'Sample time not used
        'Process input 2 (counter)------------------------------------
        VALNOTRA1600F_DATA.float_data(8) = 1000000
        VALNOTRA1600F_DATA.float_data(9) = -1000000
        VALNOTRA1600F_DATA.float_data(10) = 1
        VALNOTRA1600F_DATA.float_data(11) = 1 '12.255
        VALNOTRA1600F_DATA.float_data(12) = 1 '12.255
        VALNOTRA1600F_DATA.float_data(13) = 1 '12.255
        VALNOTRA1600F_DATA.float_data(14) = 1 '12.255
        VALNOTRA1600F_DATA.float_data(15) = 0 'preset process value

        VALNOTRA1600F_DATA.float_data(16) = 0 'Process low
        VALNOTRA1600F_DATA.float_data(17) = 1000 'Process high
        VALNOTRA1600F_DATA.float_data(18) = 0.01 '0.01
        VALNOTRA1600F_DATA.float_data(19) = 65000 'freq_high
        VALNOTRA1600F_DATA.float_data(20) = 0 'rate time
        VALNOTRA1600F_DATA.float_data(21) = 0
        VALNOTRA1600F_DATA.float_data(22) = 1000 '100
        VALNOTRA1600F_DATA.float_data(23) = 0 'Sample time not used
        'process input 3 (timer)--------------------------------
        VALNOTRA1600F_DATA.float_data(24) = 1000000
        VALNOTRA1600F_DATA.float_data(25) = -1000000
        VALNOTRA1600F_DATA.float_data(26) = 1  '(scale value for totalizing)
        VALNOTRA1600F_DATA.float_data(27) = 1  '12.255 (scale value for engineering value)
        VALNOTRA1600F_DATA.float_data(28) = 1  '12.255 (scale value for engineering value)
        VALNOTRA1600F_DATA.float_data(29) = 1  '12.255 (scale value for engineering value)
        VALNOTRA1600F_DATA.float_data(30) = 1  '12.255 (scale value for engineering value)
        VALNOTRA1600F_DATA.float_data(31) = 0  ' preset process value

        ' When shown, this setpoint is checked against the RelaySetpoint limits and is replaced by
        ' max_setpoint if it falls outside them.
        VALNOTRA1600F_DATA.float_data(32) = 1000  'Setpoint 1
        VALNOTRA1600F_DATA.float_data(33) = 1 'Hysteresis 1
        VALNOTRA1600F_DATA.float_data(34) = 100 'Delay 1
        VALNOTRA1600F_DATA.float_data(35) = 1 '(scale value for engineering value)
        VALNOTRA1600F_DATA.float_data(36) = 0 '(scale value for engineering value) 
        VALNOTRA1600F_DATA.float_data(37) = 0 '(scale value for engineering value) 
        ' write_VALNOTRA1600F_config_to_editor clamps float_data(38) and float_data(39) to the
        ' ProcessOutLow and ProcessOutHigh limits.
        VALNOTRA1600F_DATA.float_data(38) = 0 'process low104
        VALNOTRA1600F_DATA.float_data(39) = 10000 'process high
        ' These values appear in SignalOutLow and SignalOutHigh. Because byte_data(32) is 0, they
        ' are shown with the " mA" units.
        VALNOTRA1600F_DATA.float_data(40) = 4
        VALNOTRA1600F_DATA.float_data(41) = 20
        VALNOTRA1600F_DATA.float_data(42) = 0
        VALNOTRA1600F_DATA.float_data(43) = 0
        VALNOTRA1600F_DATA.float_data(44) = 0
        VALNOTRA1600F_DATA.float_data(45) = 0

        ' Lin_data holds 15 pairs: an even slot with a value and an odd slot holding 1. The values
        ' rise by 5000 from 5000 to 65000, then 65000 repeats and the last pair is 65010.
        VALNOTRA1600F_DATA.Lin_data(0) = 5000
        VALNOTRA1600F_DATA.Lin_data(1) = 1
        VALNOTRA1600F_DATA.Lin_data(2) = 10000
        VALNOTRA1600F_DATA.Lin_data(3) = 1
        VALNOTRA1600F_DATA.Lin_data(4) = 15000
        VALNOTRA1600F_DATA.Lin_data(5) = 1
        VALNOTRA1600F_DATA.Lin_data(6) = 20000
        VALNOTRA1600F_DATA.Lin_data(7) = 1
        VALNOTRA1600F_DATA.Lin_data(8) = 25000
        VALNOTRA1600F_DATA.Lin_data(9) = 1
        VALNOTRA1600F_DATA.Lin_data(10) = 30000
        VALNOTRA1600F_DATA.Lin_data(11) = 1
        VALNOTRA1600F_DATA.Lin_data(12) = 35000
        VALNOTRA1600F_DATA.Lin_data(13) = 1
        VALNOTRA1600F_DATA.Lin_data(14) = 40000
        VALNOTRA1600F_DATA.Lin_data(15) = 1
        VALNOTRA1600F_DATA.Lin_data(16) = 45000
        VALNOTRA1600F_DATA.Lin_data(17) = 1
        VALNOTRA1600F_DATA.Lin_data(18) = 50000
        VALNOTRA1600F_DATA.Lin_data(19) = 1
        VALNOTRA1600F_DATA.Lin_data(20) = 55000
        VALNOTRA1600F_DATA.Lin_data(21) = 1
        VALNOTRA1600F_DATA.Lin_data(22) = 60000
        VALNOTRA1600F_DATA.Lin_data(23) = 1
        VALNOTRA1600F_DATA.Lin_data(24) = 65000
        VALNOTRA1600F_DATA.Lin_data(25) = 1
        VALNOTRA1600F_DATA.Lin_data(26) = 65000
        VALNOTRA1600F_DATA.Lin_data(27) = 1
        VALNOTRA1600F_DATA.Lin_data(28) = 65010
        VALNOTRA1600F_DATA.Lin_data(29) = 1

        ' Defaults reach the controls only through this call. Its return value is dropped, so if
        ' filling the controls fails, the error message still appears but DefaultToEditor carries
        ' on.
        write_VALNOTRA1600F_config_to_editor()
    End Sub
    ''' <summary>
    ''' Checks once per tick whether the device is present. The timer is stopped at entry and
    ''' started again at the end, so polling resumes only after this body, including the 200 ms
    ''' sleep, has finished.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        Dim deviceStatus As Byte = USB_FTDI.IsDeviceConnected("DIN_FRQ") 'find model serial #
        ' A status of 0 is handled as the device being present and the buttons are enabled. Any
        ' other value is handled as no device.
        If deviceStatus = FT_ERRORS.FT_OK Then
            dserial = "DIN_FRQ"
            ToolStripButtonWrite.Enabled = True
            ToolStripButtonWrite.Visible = True
            ToolStripButtonRead.Enabled = True
            ToolStripButtonRead.Visible = True
            READPROCESS.Enabled = True ' read Process
            READPROCESS.Visible = True

            ToolStripButtonScan.Visible = True
            ToolStripButtonScan.Enabled = True
            Threading.Thread.Sleep(200)
            ToolStripSeparator1.Visible = True
            ToolStripSeparator2.Visible = True

            ' connection holds the result of the previous poll. "SYNC DEVICE" is set only when the
            ' device goes from absent to present, so later ticks leave the warning as the read and
            ' write handlers last left it.
            If connection = False Then
                ToolStripWarning.Text = "SYNC DEVICE"

                connection = True
                ToolStripWarning.Visible = True
            End If
        Else
            ' Every USB_FTDI command in this form takes dserial. It is reset here at the same time
            ' as the buttons that would send those commands are disabled.
            dserial = "NO_DEVICE" ' clear serial #
            clr_update()
            ToolStripButtonWrite.Enabled = False
            ToolStripButtonWrite.Visible = True
            ToolStripButtonRead.Enabled = False
            ToolStripButtonRead.Visible = True
            READPROCESS.Enabled = False
            READPROCESS.Visible = False
            ToolStripButtonScan.Visible = False
            ToolStripButtonScan.Enabled = False
            ToolStripWarning.Visible = False
            ToolStripSeparator1.Visible = False
            ToolStripSeparator2.Visible = False


            connection = False
            ToolStripWarning.Visible = True

            ToolStripWarning.Text = "NO DEVICE CONNECTED"
            ' The port is closed on every tick for as long as no device is found.
            USB_FTDI.Close_Port()

        End If
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Order is clear_process_data, read, mode check, then display. ReadingConfig stays True for
    ''' the whole run and is set back to False on each way out.
    ''' </summary>
    Private Sub ToolStripButtonRead_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.Click
        ReadingConfig = True
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        On Error GoTo L1

        clear_process_data()

        ' A True result comes from an exception or a non-OK status inside the read, and the read
        ' has already shown its own message.
        If read_device_into_VALNOTRA1600F_CONFIG() = True Then
            GoTo L1
        End If
        Dim result As Integer
        ' Mode byte 0 goes straight on to the display. Mode 1 is reported as advanced frequency
        ' mode, and any other value as counter mode; for example, 2 gives the counter prompt.
        If VALNOTRA1600F_DATA.byte_data(1) = 0 Then
            ' if basic mode 

        ElseIf VALNOTRA1600F_DATA.byte_data(1) = 1 Then
            result = MsgBox("Device set in advanced frequency  mode, do you wish to change to basic frequency mode ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "?")
            If result = vbNo Then
                MessageBox.Show("Please close this form and select process mode  form")
                ReadingConfig = False
                Timer1.Enabled = True
                Me.Cursor = Cursors.Default
                Exit Sub
            Else
                Refresh()
                ' On Yes, defaults replace the record just read and are shown in the controls. The
                ' write handler then gathers the controls and sends them, which puts the device
                ' into basic mode. The write handler shows its own success or error message and
                ' restarts Timer1.
                DefaultToEditor()
                ToolStripButtonWrite_Click(ToolStripButtonWrite, EventArgs.Empty)

            End If
        Else
            result = MsgBox("Device set in counter mode, do you wish to change to basic frequency mode ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "?")
            If result = vbNo Then
                MessageBox.Show("Please close this form and select process mode  form")
                ReadingConfig = False
                Timer1.Enabled = True
                Me.Cursor = Cursors.Default
                Exit Sub
            Else
                Refresh()
                DefaultToEditor()
                ToolStripButtonWrite_Click(ToolStripButtonWrite, EventArgs.Empty)
                ReadingConfig = False
            End If
        End If


        ' After the Yes path this shows the record that the write handler gathered from the
        ' controls, not what was read from the device.
        If write_VALNOTRA1600F_config_to_editor() = True Then GoTo L1

        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        clr_update()

        ToolStripWarning.Visible = False

        ReadingConfig = False
        Exit Sub
' Reached after a run-time error, a failed read or a failed display. A failed read has already
' shown its own message, so the user sees two messages.
L1:
        MsgBox("error reading data")
        ReadingConfig = False
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        clr_update()

        ReadingConfig = False

    End Sub


    ''' <summary>
    ''' Gathering comes first and each step can jump to L1, so the device is written only when the
    ''' controls were copied into the record without error.
    ''' </summary>
    Private Sub ToolStripButtonWrite_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.Click
        ' Moving focus away from the control being edited lets that control finish its edit before
        ' the values are gathered.
        TagNumber.Focus()
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        Me.Refresh()
        Cursor = Cursors.WaitCursor

        On Error GoTo L1

        clear_process_data()


        If write_editor_into_VALNOTRA1600F_DATA() = True Then GoTo L1

        If write_VALNOTRA1600F_DATA_to_device() = True Then GoTo L1


        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        clr_update()

        ToolStripWarning.Visible = False

        MessageBox.Show("Configuration Successfully Sent To Device")


        Exit Sub

' This error path calls Set_Update, while the success path calls clr_update.
L1:
        MsgBox("error loading data")
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Set_Update()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Reads the config through the read handler first, so the mode prompt can appear here too and
    ''' outputUnits is up to date before the labels are filled. Then it reads live values with the
    ''' same dserial. Failures go to L0, which restores the timer and cursor without a message.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles READPROCESS.Click
        Dim errors As FT_ERRORS
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        On Error GoTo L0
        ' The nested handler deals with its own errors and returns normally. It also starts Timer1
        ' again and resets the cursor, so the process read below runs with polling on.
        ToolStripButtonRead_Click(1, Nothing)
        errors = USB_FTDI.Command_READ_CHANNEL_PROCESS(dserial, MY_PROCESS_DATA, 1)
        If errors <> FT_ERRORS.FT_OK Then GoTo L0




        ' Example: 65010.5 shows "Range". 1234.5 shows "1234.500  Hz" and stores "1234.50" in
        ' Data_2.
        If MY_PROCESS_DATA.PROCESS_DATA(0) > 65010 Then
            Frequency_A.Text = "Range"
            Data_2 = "Range"
        Else
            Frequency_A.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(0), "####0.000") & "  Hz"
            Data_2 = Format(MY_PROCESS_DATA.PROCESS_DATA(0), "####0.00")
        End If


        ' Any value other than 0 counts as High; for example, 1 gives "1 = High".
        If MY_PROCESS_DATA.PROCESS_DATA(3) = 0 Then
            Discrete_state.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0") & " = Low"
        Else
            Discrete_state.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0") & " = High"
        End If
        Data_3 = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0")

        ' outputUnits already starts with a space, so 12 in mA gives "12.000  mA".
        OutSignal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(9), "####0.000") & " " & outputUnits

        Data_1 = Format(MY_PROCESS_DATA.PROCESS_DATA(9), "####0.000")


        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
L0:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Returns True when an exception was raised or a non-OK status came back; both show a message
    ''' and return True. Both paths close the port.
    ''' </summary>
    Private Function read_device_into_VALNOTRA1600F_CONFIG() As Boolean
        Dim errors As FT_ERRORS
        On Error GoTo L0
        ' The command fills the shared record in place. The port is left open on success and
        ' closed only on failure.
        errors = USB_FTDI.Command_READ_VALNOTRA1600F_CONFIG(dserial, VALNOTRA1600F_DATA, 1)
        If errors <> FT_ERRORS.FT_OK Then
            On Error GoTo L0
            MsgBox("Error reading Config", MsgBoxStyle.Exclamation)
            read_device_into_VALNOTRA1600F_CONFIG = True

            USB_FTDI.Close_Port()

            Exit Function
        End If

        read_device_into_VALNOTRA1600F_CONFIG = False

        Exit Function

L0:
        MessageBox.Show("Error  reading device")
        USB_FTDI.Close_Port()

        read_device_into_VALNOTRA1600F_CONFIG = True
    End Function

    ''' <summary>
    ''' Same convention as the read: True after an exception or a non-OK status. Both close the
    ''' port.
    ''' </summary>
    Private Function write_VALNOTRA1600F_DATA_to_device() As Boolean
        Dim errors As FT_ERRORS
        On Error GoTo L0

        ' Sends whatever the record holds now, so callers must fill it from the controls first.
        errors = USB_FTDI.Command_WRITE_VALNOTRA1600F_CONFIG(dserial, VALNOTRA1600F_DATA, 1)
        If errors <> FT_ERRORS.FT_OK Then
            On Error GoTo L0
            MsgBox("Error writing config", MsgBoxStyle.Exclamation)
            write_VALNOTRA1600F_DATA_to_device = True
            USB_FTDI.Close_Port()
            Exit Function
        End If

        write_VALNOTRA1600F_DATA_to_device = False

        Exit Function

L0:
        MsgBox("Error writing config", MsgBoxStyle.Exclamation)

        write_VALNOTRA1600F_DATA_to_device = True
        USB_FTDI.Close_Port()

    End Function

    ''' <summary>
    ''' Copies VALNOTRA1600F_DATA into the controls and sets outputUnits. A call made while loading is
    ''' already True leaves the controls alone, closes the port and returns False.
    ''' </summary>
    Private Function write_VALNOTRA1600F_config_to_editor() As Boolean

        ' This function assumes the VALNOTRA1600F data has just been read from device.
        'It assumes the data placed into VALNOTRA1600F_DATA has been placed properly.

        On Error GoTo L0

        ' Set_Update runs at the start and again after the numeric controls are filled.
        Set_Update()
        ' loading is raised while controls are assigned. A nested call made during that time takes
        ' the Else branch and leaves the controls alone.
        If Not loading Then

            loading = True
            ' The byte goes straight into SelectedIndex. An index past the list's items raises an
            ' error, which lands on L0 and returns True.
            ControlActiveAction.SelectedIndex = VALNOTRA1600F_DATA.byte_data(2)
            If VALNOTRA1600F_DATA.byte_data(10) = 1 Then
                SetPresetA.Checked = True
                PresetA.Visible = True
            Else
                SetPresetA.Checked = False
                PresetA.Visible = False
            End If
            ' The preset value is set even when PresetA is hidden, so the stored preset is kept.
            PresetA.Value = VALNOTRA1600F_DATA.float_data(4)
            SignalType_B.SelectedIndex = VALNOTRA1600F_DATA.byte_data(17)
            loading = False

            loading = True
            min_process = 0
            max_process = 65000

            TagNumber.Text = VALNOTRA1600F_DATA.tag_number
            loading = True

            SignalType_A.SelectedIndex = VALNOTRA1600F_DATA.byte_data(7)
            Excitation_A.SelectedIndex = VALNOTRA1600F_DATA.byte_data(8)
            ' Any nonzero byte_data(9) selects the second item.
            If VALNOTRA1600F_DATA.byte_data(9) = 0 Then
                SampleTime_A.SelectedIndex = 0 'time disabled
            Else
                SampleTime_A.SelectedIndex = 1


            End If


            ' A value below Minimum is also replaced by max_setpoint, not by Minimum. The
            ' replacement is written back into the record, so the next write sends it to the
            ' device.
            If VALNOTRA1600F_DATA.float_data(32) > RelaySetpoint.Maximum Or VALNOTRA1600F_DATA.float_data(32) < RelaySetpoint.Minimum Then VALNOTRA1600F_DATA.float_data(32) = max_setpoint
            ' The value is formatted to two decimals before being assigned to the control; for
            ' example, 1000 becomes "1000.00".
            RelaySetpoint.Value = Format(VALNOTRA1600F_DATA.float_data(32), "###0.00")
            RelayActions.SelectedIndex = VALNOTRA1600F_DATA.byte_data(30)
            RelayHyst.Value = Format(VALNOTRA1600F_DATA.float_data(33), "###0.00")

            ' The clamped value is also stored back into VALNOTRA1600F_DATA, so it replaces the device
            ' value there.
            If VALNOTRA1600F_DATA.float_data(38) > ProcessOutLow.Maximum Then VALNOTRA1600F_DATA.float_data(38) = ProcessOutLow.Maximum
            If VALNOTRA1600F_DATA.float_data(38) < ProcessOutLow.Minimum Then VALNOTRA1600F_DATA.float_data(38) = ProcessOutLow.Minimum
            If VALNOTRA1600F_DATA.float_data(39) > ProcessOutHigh.Maximum Then VALNOTRA1600F_DATA.float_data(39) = ProcessOutHigh.Maximum
            If VALNOTRA1600F_DATA.float_data(39) < ProcessOutHigh.Minimum Then VALNOTRA1600F_DATA.float_data(39) = ProcessOutHigh.Minimum

            ' Three-decimal formatting: 10000 becomes "10000.000".
            ProcessOutLow.Value = Format(VALNOTRA1600F_DATA.float_data(38), "###0.000")
            ProcessOutHigh.Value = Format(VALNOTRA1600F_DATA.float_data(39), "###0.000")

            CutLow_A.Value = Format(VALNOTRA1600F_DATA.float_data(2), "###0.000")
            CutHigh_A.Value = Format(VALNOTRA1600F_DATA.float_data(3), "###0.000")
            Set_Update()
            loading = False

            ' byte_data(32) picks the output radio button and outputUnits. 0 gives mA, 1 gives
            ' volts, and any other value gives bipolar volts, which also uses " V".
            If VALNOTRA1600F_DATA.byte_data(32) = 0 Then
                mAOut.Checked = True
                VoltsOut.Checked = False
                BipolarVoltsOut.Checked = False
                outputUnits = " mA"
            ElseIf VALNOTRA1600F_DATA.byte_data(32) = 1 Then
                mAOut.Checked = False
                VoltsOut.Checked = True
                BipolarVoltsOut.Checked = False
                outputUnits = " V"
            Else
                mAOut.Checked = False
                VoltsOut.Checked = False
                BipolarVoltsOut.Checked = True
                outputUnits = " V"
            End If


            ' Unlike the process limits above, these two values are not clamped before they are
            ' assigned.
            SignalOutLow.Value = Format(VALNOTRA1600F_DATA.float_data(40), "###0.000")
            SignalOutHigh.Value = Format(VALNOTRA1600F_DATA.float_data(41), "###0.000")

            loading = True

            LabelHyst.Visible = True
            RelayHyst.Visible = True
            lblRelayUnits2.Visible = True


            loading = False


        Else
            ' In the reentrant case loading is cleared here, even though the outer call that
            ' raised it is still running.
            USB_FTDI.Close_Port()
            loading = False
            write_VALNOTRA1600F_config_to_editor = False
            Exit Function
        End If

        ' False means success; the error label below is the only path that returns True.
        write_VALNOTRA1600F_config_to_editor = False

        loading = False

        Exit Function

' Any run-time error while the controls are filled closes the port and returns True. Controls
' already assigned keep their new values.
L0:
        MessageBox.Show("Error  reading config")
        USB_FTDI.Close_Port()
        write_VALNOTRA1600F_config_to_editor = True
        loading = False
    End Function

End Class
