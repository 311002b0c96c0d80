' Handles the calibration and factory-reset controls of the VALNOTRA320ATEX form and copies the
' editor's controls into the shared configuration data. Calibration reads and input/output
' self-calibration steps each exchange one HART command through hart_device_block_comms, using
' Globals.dserial, and compare its status with FT_OK. Input points are done one button at a time:
' a button hides itself on success, so the buttons still showing are the points left to do.
' Resistance mode and factory reset rebuild the configuration and then write it with
' ToolStripButtonWrite_Click. Every device exchange stops Timer1 first and restarts it afterwards,
' and the loading flag keeps handlers from writing while the form is being filled.
Partial Public Class VALNOTRA320ATEX
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Reads the calibration block with Command_READ_HART_CAL and shows the ten input points from
    ''' in_cal(0..9) and the two output points from out_cal(0..1). The format always gives three
    ''' decimals, so 49.98765 appears as "49.988". Input indexes 0 to 5 are the same point numbers
    ''' that the ButtonCal handlers send, for example 4 for 0 mV and 5 for 200 mV.
    ''' </summary>
    Private Sub cmdReadCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReadCal.Click
        ' On any runtime error the handler shows a message and restores the timer and cursor.
        ' Resume Next then carries on at the statement after the one that failed, so the rest of
        ' the method still runs.
        On Error GoTo err_handler

        ' Timer1 stays off for the whole exchange so its Tick handler cannot run in the middle of
        ' it. Each exit path below turns it back on.
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor

        Dim m_hart_stat As Globals.FT_ERRORS

        m_hart_stat = hart_device_block_comms.Command_READ_HART_CAL(Globals.dserial, Globals.CALIB, 1)
        ' Any status other than FT_OK leaves every textbox holding whatever it showed before.
        If m_hart_stat <> Globals.FT_ERRORS.FT_OK Then
            MsgBox("Error reading calibration")
        Else

            textCal50R.Text = Format(hart_device_block_comms.HART_CAL.in_cal(0), "###0.000")
            textCal500R.Text = Format(hart_device_block_comms.HART_CAL.in_cal(1), "###0.000")
            textCal2000R.Text = Format(hart_device_block_comms.HART_CAL.in_cal(2), "###0.000")
            textCal10000R.Text = Format(hart_device_block_comms.HART_CAL.in_cal(3), "###0.000")
            txtCal0m_A.Text = Format(hart_device_block_comms.HART_CAL.in_cal(4), "##0.000")
            textCal200mV_A.Text = Format(hart_device_block_comms.HART_CAL.in_cal(5), "###0.000")
            TxtCal1000mV_A.Text = Format(hart_device_block_comms.HART_CAL.in_cal(6), "##0.000")
            txtcal_0mV_B.Text = Format(hart_device_block_comms.HART_CAL.in_cal(7), "##0.000")
            txtCal_200mV_B.Text = Format(hart_device_block_comms.HART_CAL.in_cal(8), "###0.000")
            TxtCal1000mV_B.Text = Format(hart_device_block_comms.HART_CAL.in_cal(9), "##0.000")

            TxtCalData_0_5mA_1.Text = Format(hart_device_block_comms.HART_CAL.out_cal(0), "###0.000")
            TxtCalData_19_5mA_1.Text = Format(hart_device_block_comms.HART_CAL.out_cal(1), "##0.000")

        End If

        Timer1.Enabled = True
        Cursor = Cursors.Default

        Exit Sub
err_handler:
        MsgBox("Error reading calibration")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Resume Next

    End Sub

    ''' <summary>
    ''' Resets the editor to defaults and writes them to the device. DefaultToEditor fills the
    ''' controls, clear_process_data clears live values, and editor_to_config reads the controls
    ''' into the arrays. The order matters: editor_to_config reads the controls, so the defaults
    ''' must be in them before it runs. The cursor is set to the wait cursor again after each
    ''' helper.
    ''' </summary>
    Private Sub ButtonFactoryReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFactoryReset.Click
        Dim m_hart_stat As Boolean

        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor

        TextboxTag.Focus()

        DefaultToEditor()
        Cursor = Cursors.WaitCursor

        ' The error handler is only set up from here on. An error raised in DefaultToEditor or
        ' earlier goes back to the caller instead of this handler.
        On Error GoTo err_handler

        clear_process_data()
        Cursor = Cursors.WaitCursor

        editor_to_config()


        ' m_hart_stat is declared without being assigned, so it is False and the write branch is
        ' the one taken.
        If m_hart_stat = False Then


            ' Calls the toolbar Write handler directly, with 1 as sender and Nothing as e, to send
            ' the configuration just built.
            ToolStripButtonWrite_Click(1, Nothing)

            If m_hart_stat <> False Then
                GoTo err_handler
            End If


            Timer1.Enabled = True
            Cursor = Cursors.Default

        Else
            GoTo err_handler
        End If


        Exit Sub
' There is no Resume here, so after the message and restoring the timer and cursor the method
' simply ends.
err_handler:
        MsgBox("error loading data")
        Cursor = Cursors.Default

        Timer1.Enabled = True
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Switches to resistance calibration by showing the four resistance buttons and hiding the
    ''' millivolt ones. Outside loading it also sets the device up for a 4-wire RTD. hart_int(1)=1
    ''' is the 4-wire code, the same one editor_to_config uses. hart_int(5) and hart_int(14) are the
    ''' slots that editor_to_config fills from CboSelectSensor and cboDecimalPlaces.
    ''' </summary>
    Private Sub ButtonCalResistance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCalResistance.Click

        ButtonCal50R.Visible = True
        ButtonCal500R.Visible = True
        ButtonCal2000R.Visible = True
        ButtonCal10000R.Visible = True
        ButtonCal200mV.Visible = False
        ButtonCal0mV.Visible = False
        ButtonCal1000mV.Visible = False

        If loading = False Then
            ScaleOff.Checked = True
            hart_int(5) = 0
            hart_int(14) = 3
            RadioButton4Wire.Checked = True
            hart_int(1) = 1

            ' The dependent steps run in order: signal change, linearisation profile and grid,
            ' scaling, then re-reading sensor ranges. config_to_editor comes before the write so
            ' the controls show the values set above, and a later editor_to_config will not undo
            ' them.
            update_for_PV_signal_change()
            HART_PROFILE_CONFIG.config_input_byte(1) = 0
            set_lin_profile()
            Draw_X_Y_Grid_Sections()
            scale_range()
            ' need to re=read sensor ranges
            InputRangedValuesFromSensor()


            config_to_editor()
            update_hart_data()
            ToolStripButtonWrite_Click(1, Nothing)

        End If
        ' This reminder is shown even while loading, when nothing is written to the device.
        MessageBox.Show("Please ensure " & VALNOTRA320_MODEL & " is wired with a 4 wire RTD")

    End Sub

    ''' <summary>
    ''' Millivolt mode only swaps which buttons are visible. Unlike resistance mode, it does not
    ''' change or write the device configuration.
    ''' </summary>
    Private Sub ButtonCalmV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCalmV.Click

        ButtonCal50R.Visible = False
        ButtonCal500R.Visible = False
        ButtonCal2000R.Visible = False
        ButtonCal10000R.Visible = False
        ButtonCal200mV.Visible = True
        ButtonCal0mV.Visible = True
        ButtonCal1000mV.Visible = True

    End Sub

    ''' <summary>
    ''' Sends self-calibration for input point 0. The handlers use 50R=0, 500R=1, 2000R=2, 10000R=3,
    ''' 0mV=4 and 200mV=5. On success the button is hidden; on a communication failure it stays
    ''' visible so the point can be tried again.
    ''' </summary>
    Private Sub ButtonCal50R_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal50R.Click
        On Error GoTo err_handler
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor

        ' Waits 100 ms through d2xx.Sleep before sending the command.
        d2xx.Sleep(100)
        Dim m_hart_stat As Globals.FT_ERRORS

        m_hart_stat = hart_device_block_comms.Command_HART_SELF_CAL_ADDRESS_INPUT_POINT(Globals.dserial, 0, 1)

        If m_hart_stat <> Globals.FT_ERRORS.FT_OK Then
            MsgBox(" Cal 50R did not work due to communication error")
            ButtonCal50R.Visible = True
        Else
            ButtonCal50R.Visible = False
        End If

        ' Refreshes the live readings after every attempt that reaches this line, whether or not
        ' it succeeded.
        ReadLiveData_Click(1, Nothing)

        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
' This handler ends without Resume, so an error skips the live-data refresh.
err_handler:
        MsgBox(" Cal 50R did not work")
        Timer1.Enabled = True
        Cursor = Cursors.Default

        Exit Sub
    End Sub

    ''' <summary>
    ''' Works like the 50R handler but sends point index 1.
    ''' </summary>
    Private Sub ButtonCal500R_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal500R.Click

        On Error GoTo err_handler
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor

        d2xx.Sleep(100)
        Dim m_hart_stat As Globals.FT_ERRORS

        m_hart_stat = hart_device_block_comms.Command_HART_SELF_CAL_ADDRESS_INPUT_POINT(Globals.dserial, 1, 1)
        If m_hart_stat <> Globals.FT_ERRORS.FT_OK Then

            MsgBox(" Cal 500R did not work due to communication error")
            ButtonCal500R.Visible = True
        Else
            ButtonCal500R.Visible = False
        End If

        ReadLiveData_Click(1, Nothing)

        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
err_handler:
        MsgBox(" Cal 500R did not work")
        Timer1.Enabled = True
        Cursor = Cursors.Default

        Exit Sub

    End Sub

    ''' <summary>
    ''' Works like the 50R handler but sends point index 2.
    ''' </summary>
    Private Sub ButtonCal2000R_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal2000R.Click
        On Error GoTo err_handler
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor

        d2xx.Sleep(100)
        Dim m_hart_stat As Globals.FT_ERRORS

        m_hart_stat = hart_device_block_comms.Command_HART_SELF_CAL_ADDRESS_INPUT_POINT(Globals.dserial, 2, 1)
        If m_hart_stat <> Globals.FT_ERRORS.FT_OK Then

            MsgBox(" Cal 2000R did not work due to communication error")
            ButtonCal2000R.Visible = True
        Else
            ButtonCal2000R.Visible = False
        End If

        ReadLiveData_Click(1, Nothing)
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
err_handler:
        MsgBox(" Cal 2000R  did not work")
        Timer1.Enabled = True
        Cursor = Cursors.Default

        Exit Sub
    End Sub

    ''' <summary>
    ''' Works like the 50R handler but sends point index 3.
    ''' </summary>
    Private Sub ButtonCal10000R_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal10000R.Click
        On Error GoTo err_handler
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor

        d2xx.Sleep(100)
        Dim m_hart_stat As Globals.FT_ERRORS

        m_hart_stat = hart_device_block_comms.Command_HART_SELF_CAL_ADDRESS_INPUT_POINT(Globals.dserial, 3, 1)
        If m_hart_stat <> Globals.FT_ERRORS.FT_OK Then

            MsgBox(" Cal 10000R did not work due to communication error")
            ButtonCal10000R.Visible = True
        Else
            ButtonCal10000R.Visible = False
        End If

        ReadLiveData_Click(1, Nothing)
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
err_handler:
        MsgBox(" Cal 10000R did not work")
        Timer1.Enabled = True
        Cursor = Cursors.Default

        Exit Sub
    End Sub

    ''' <summary>
    ''' Works like the 50R handler but sends point index 4, the same slot cal_0m_A shows from
    ''' in_cal(4).
    ''' </summary>
    Private Sub ButtonCal0mV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal0mV.Click
        On Error GoTo err_handler
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor

        d2xx.Sleep(100)
        Dim m_hart_stat As Globals.FT_ERRORS

        m_hart_stat = hart_device_block_comms.Command_HART_SELF_CAL_ADDRESS_INPUT_POINT(Globals.dserial, 4, 1)
        If m_hart_stat <> Globals.FT_ERRORS.FT_OK Then

            MsgBox(" Cal 0mV did not work due to communication error")
            ButtonCal0mV.Visible = True
        Else
            ButtonCal0mV.Visible = False
        End If

        ReadLiveData_Click(1, Nothing)
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
err_handler:
        MsgBox(" Cal 0mV did not work")
        Timer1.Enabled = True
        Cursor = Cursors.Default

        Exit Sub
    End Sub

    ''' <summary>
    ''' Works like the 50R handler but sends point index 5.
    ''' </summary>
    Private Sub ButtonCal200mV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal200mV.Click
        On Error GoTo err_handler
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor

        d2xx.Sleep(100)
        Dim m_hart_stat As Globals.FT_ERRORS

        m_hart_stat = hart_device_block_comms.Command_HART_SELF_CAL_ADDRESS_INPUT_POINT(Globals.dserial, 5, 1)
        If m_hart_stat <> Globals.FT_ERRORS.FT_OK Then

            MsgBox(" Cal 200mV did not work due to communication error")
            ButtonCal200mV.Visible = True
        Else
            ButtonCal200mV.Visible = False
        End If

        ReadLiveData_Click(1, Nothing)
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
err_handler:
        MsgBox(" Cal 200mV did not work")
        Timer1.Enabled = True
        Cursor = Cursors.Default

        Exit Sub
    End Sub


    ''' <summary>
    ''' Hides the calibration panel only; nothing is sent to the device.
    ''' </summary>
    Private Sub ExitCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitCal.Click
        PanelCal.Visible = False
    End Sub

    ''' <summary>
    ''' Trims the low output point. The value in txtCalSample_1 must lie between 3.7 and 4.6
    ''' inclusive before it is sent with output index 0. For example, 4.02 is sent but 3.65 is
    ''' rejected with a message.
    ''' </summary>
    Private Sub ButtonCal4_0mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal4_0mA_1.Click
        On Error GoTo err_handler
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor

        ' Comparing the Text with numbers makes Visual Basic convert the string to a number. Empty
        ' or non-numeric text raises a conversion error, which err_handler handles.
        If txtCalSample_1.Text < 3.7 Or txtCalSample_1.Text > 4.6 Then
            MsgBox("Cal 4.0 mA out of range please check ")
            Timer1.Enabled = True
            Cursor = Cursors.Default
            Exit Sub
        End If

        Dim m_hart_stat As Globals.FT_ERRORS

        ' The low point uses output index 0 and the high point uses index 4. The text is converted
        ' to the command's parameter type when it is passed.
        m_hart_stat = hart_device_block_comms.Command_HART_WRITE_ADDRESS_OUTPUT_CAL(Globals.dserial, txtCalSample_1.Text, 0, 1)
        If m_hart_stat <> Globals.FT_ERRORS.FT_OK Then

            MsgBox("cal 4.0 mA did not work")

        End If

        ' Both output buttons are hidden and the sample box is cleared after every sent command,
        ' whether it succeeded or not.
        ButtonCal4_0mA_1.Visible = False
        ButtonCal20_0mA_1.Visible = False
        txtCalSample_1.Text = ""
        Timer1.Enabled = True
        Cursor = Cursors.Default
        txtCalSample_1.Text = ""
        Exit Sub
err_handler:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Cursor = Cursors.Default

        ' Resume Next continues after the statement that failed, so the button hiding and clearing
        ' below an error still run.
        Resume Next
    End Sub

    ''' <summary>
    ''' Trims the high output point. The entry must lie between 19.1 and 21 inclusive, so 20.05 is
    ''' sent with output index 4 and 18.9 is rejected.
    ''' </summary>
    Private Sub ButtonCal20_0mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal20_0mA_1.Click
        On Error GoTo err_handler
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        If txtCalSample_1.Text < 19.1 Or txtCalSample_1.Text > 21 Then
            MsgBox("Cal 20.0 mA out of range please check ")
            Timer1.Enabled = True
            Cursor = Cursors.Default
            Exit Sub
        End If

        Dim m_hart_stat As Globals.FT_ERRORS

        m_hart_stat = hart_device_block_comms.Command_HART_WRITE_ADDRESS_OUTPUT_CAL(Globals.dserial, txtCalSample_1.Text, 4, 1)
        If m_hart_stat <> Globals.FT_ERRORS.FT_OK Then

            MsgBox("cal 20.0 mA did not work")

        End If

        ButtonCal4_0mA_1.Visible = False
        ButtonCal20_0mA_1.Visible = False
        txtCalSample_1.Text = ""
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
err_handler:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Cursor = Cursors.Default

        Resume Next
    End Sub

    ''' <summary>
    ''' Turns the wiring choice into hart_int(1): 3-wire gives 0, 2-wire gives 2 and anything else
    ''' gives 1, the same mapping editor_to_config uses. It only runs on the 2-wire button's
    ''' CheckedChanged, and it is skipped during loading.
    ''' </summary>
    Private Sub RadioButton2Wire_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2Wire.CheckedChanged
        If loading = False Then
            If RadioButton3Wire.Checked = True Then
                hart_int(1) = 0
            ElseIf RadioButton2Wire.Checked = True Then
                hart_int(1) = 2
            Else
                hart_int(1) = 1
            End If

            update_hart_data()
        End If
    End Sub

    ''' <summary>
    ''' Copies every editor control into the shared structures: message_data, hpsSlaveInfo,
    ''' poll_address, hart_float, hart_int, HART_PROFILE_CONFIG and VALNOTRA320_display. It sends
    ''' nothing itself; callers write afterwards. It also shows or hides the loop panels to match
    ''' the options chosen.
    ''' </summary>
    Private Sub editor_to_config()

        Dim m_msg_data(3) As Byte
        m_msg_data(0) = 0
        m_msg_data(1) = 0
        m_msg_data(2) = 0
        m_msg_data(3) = 0
        Dim tmp_byte As Byte
        Dim sx, sy As Decimal
        Dim m_HART_index As Integer

        ' Fixed-width text fields are padded with spaces to 8, 32, 32 and 16 characters. PadRight
        ' never shortens text, so longer input stays longer.
        message_data.tag = TextboxTag.Text.PadRight(8, " ")
        message_data.message = TextBoxMessage.Text.PadRight(32, " ")
        message_data.long_tag = TextBoxLongTag.Text.PadRight(32, " ")
        message_data.description = TextboxDescription.Text.PadRight(16, " ")
        message_data.tag_date.day = CByte(TagDateDay.Value)
        message_data.tag_date.month = CByte(TagDatemonth.Value)
        ' The year is stored as an offset from the control's Minimum, so it fits in a byte. For
        ' example, a Minimum of 1900 and a value of 2010 gives 110. Offsets above 255 make CByte
        ' raise an overflow error.
        message_data.tag_date.year = CByte(TagDateyear.Value - TagDateyear.Minimum)

        hpsSlaveInfo.AssemblyNumber = CULng(FinalAssyNumber.Value)

        poll_address = CInt(cboPollingAddress.Value)

        poll_address = cboPollingAddress.Value
        ' The "#0" format rounds the filter to a whole number before it is stored, so 2.6 becomes
        ' 3.
        hart_float(0) = Format(filter.Value, "#0")
        hart_float(1) = Setpoint.Value
        hart_float(2) = SensorOffset.Value
        hart_float(12) = SensorOffset_2.Value
        hart_float(5) = FixedCJ_value.Value
        hart_float(6) = MinLoopCurrent.Value
        hart_float(7) = MaxLoopCurrent.Value
        hart_float(8) = PresetOutputValue.Value
        hart_float(9) = 23
        hart_float(10) = PVLow.Value
        hart_float(11) = PVHigh.Value

        ' The preset-output flag set here is set again further down from the same checkbox.
        If PresetOutputcheckBox.Checked = False Then
            hart_int(0) = 0
        Else : hart_int(0) = 1
        End If

        If RadioButton2Wire.Checked = True Then
            hart_int(1) = 2
        ElseIf RadioButton4Wire.Checked = True Then
            hart_int(1) = 1
        Else
            hart_int(1) = 0
        End If

        hart_float(3) = SensorA_Fail.Value
        hart_float(4) = SensorB_fail.Value

        If PresetInput.Checked = False Then
            hart_int(2) = 0
        Else
            hart_int(2) = 1
        End If

        If RadioButtonCJAuto.Checked = True Then
            hart_int(4) = 0
        Else
            hart_int(4) = 1
        End If
        hart_int(3) = 7

        If CheckBoxNamur43.Checked = True Then
            hart_int(10) = 1
        Else
            hart_int(10) = 0
        End If


        hart_int(13) = mADisplay.SelectedIndex
        hart_int(14) = cboDecimalPlaces.SelectedIndex

        If WriteProtect.Checked = True Then
            hart_int(15) = 1
        Else
            hart_int(15) = 0
        End If

        If PresetOutputcheckBox.Checked = True Then
            Panel_Loop_Range.Visible = False
            PresetOutputValue.Visible = True
            hart_int(0) = 1
        Else
            Panel_Loop_Range.Visible = True
            PresetOutputValue.Visible = False
            hart_int(0) = 0
        End If
        ' need to reset the input A and B
        hart_int(5) = CboSelectSensor.SelectedIndex

        HART_PROFILE_CONFIG.config_input_byte(3) = CboPVUnits.SelectedIndex
        HART_PROFILE_CONFIG.config_input_byte(2) = CInt(segments.Value)

        poll_address = CInt(cboPollingAddress.Value)
        ' Address 0 sets the 4 bit in deviceMask, puts 0 in hart_int(12) and shows the loop output
        ' panel. Any other address clears that bit (251 keeps every other bit), puts 1 in
        ' hart_int(12) and stores the address plus 256, so 5 becomes 261.
        If cboPollingAddress.Value = 0 Then
            deviceMask = deviceMask Or 4
            hart_int(12) = 0
            Panel_Loop_output.Visible = True
            poll_address = CInt(cboPollingAddress.Value)
        Else
            deviceMask = deviceMask And 251
            hart_int(12) = 1
            Panel_Loop_output.Visible = False
            poll_address = CInt(cboPollingAddress.Value + 256)
        End If

        ' PV-Low = HART_FLOAT(10)
        '  PV-High = HART_FLOAT(11)

        For m_HART_index = 0 To 47
            ' All 48 profile slots are cleared first so slots beyond the segments in use read as
            ' zero.
            HART_PROFILE_CONFIG.fp(m_HART_index) = 0
        Next

        tmp_byte = 0
        ' Each grid row i becomes an x,y pair at fp(2i) and fp(2i+1), so 3 segments fill fp(0) to
        ' fp(5). The grid must have at least as many rows as the segments value. Above 22 segments
        ' the pairs run into slots 44 to 47, which the next lines set.
        For m_HART_index = 0 To HART_PROFILE_CONFIG.config_input_byte(2) - 1
            sx = CDec(DataGridChannel.Rows(m_HART_index).Cells(0).Value)
            sy = CDec(DataGridChannel.Rows(m_HART_index).Cells(1).Value)

            HART_PROFILE_CONFIG.fp(tmp_byte) = sx
            HART_PROFILE_CONFIG.fp(tmp_byte + 1) = sy

            tmp_byte = tmp_byte + 2
        Next

        ' Slots 44 to 47 hold the profile's input and output low and high limits, after the
        ' segment pairs.
        HART_PROFILE_CONFIG.fp(44) = ProfileInLo.Value
        HART_PROFILE_CONFIG.fp(45) = ProfileInHi.Value
        HART_PROFILE_CONFIG.fp(46) = ProfileOutLo.Value
        HART_PROFILE_CONFIG.fp(47) = ProfileOutHi.Value


        ' Seven range values go to the display, followed by eight on/off choices each for A and B.
        VALNOTRA320_display.display_message_float(0) = NumericUpDownRange1.Value
        VALNOTRA320_display.display_message_float(1) = NumericUpDownRange2.Value
        VALNOTRA320_display.display_message_float(2) = NumericUpDownRange3.Value
        VALNOTRA320_display.display_message_float(3) = NumericUpDownRange4.Value
        VALNOTRA320_display.display_message_float(4) = NumericUpDownRange5.Value
        VALNOTRA320_display.display_message_float(5) = NumericUpDownRange6.Value
        VALNOTRA320_display.display_message_float(6) = NumericUpDownRange7.Value

        ' SelectedItem.ToString needs every message combo to have a selection; a combo with
        ' nothing selected raises an error here.
        VALNOTRA320_display.display_messageA_on(0) = ComboBoxMsgA0.SelectedItem.ToString
        VALNOTRA320_display.display_messageA_on(1) = ComboBoxMsgA1.SelectedItem.ToString
        VALNOTRA320_display.display_messageA_on(2) = ComboBoxMsgA2.SelectedItem.ToString
        VALNOTRA320_display.display_messageA_on(3) = ComboBoxMsgA3.SelectedItem.ToString
        VALNOTRA320_display.display_messageA_on(4) = ComboBoxMsgA4.SelectedItem.ToString
        VALNOTRA320_display.display_messageA_on(5) = ComboBoxMsgA5.SelectedItem.ToString
        VALNOTRA320_display.display_messageA_on(6) = ComboBoxMsgA6.SelectedItem.ToString
        VALNOTRA320_display.display_messageA_on(7) = ComboBoxMsgA7.SelectedItem.ToString

        VALNOTRA320_display.display_messageB_on(0) = ComboBoxMsgB0.SelectedItem.ToString
        VALNOTRA320_display.display_messageB_on(1) = ComboBoxMsgB1.SelectedItem.ToString
        VALNOTRA320_display.display_messageB_on(2) = ComboBoxMsgB2.SelectedItem.ToString
        VALNOTRA320_display.display_messageB_on(3) = ComboBoxMsgB3.SelectedItem.ToString
        VALNOTRA320_display.display_messageB_on(4) = ComboBoxMsgB4.SelectedItem.ToString
        VALNOTRA320_display.display_messageB_on(5) = ComboBoxMsgB5.SelectedItem.ToString
        VALNOTRA320_display.display_messageB_on(6) = ComboBoxMsgB6.SelectedItem.ToString
        VALNOTRA320_display.display_messageB_on(7) = ComboBoxMsgB7.SelectedItem.ToString

        ' The six display messages are padded with spaces to 33 characters.
        VALNOTRA320_display.display_message(0) = TextBoxmessage0.Text.PadRight(33, " ")
        VALNOTRA320_display.display_message(1) = TextBoxmessage1.Text.PadRight(33, " ")
        VALNOTRA320_display.display_message(2) = TextBoxmessage2.Text.PadRight(33, " ")
        VALNOTRA320_display.display_message(3) = TextBoxmessage3.Text.PadRight(33, " ")
        VALNOTRA320_display.display_message(4) = TextBoxmessage4.Text.PadRight(33, " ")
        VALNOTRA320_display.display_message(5) = TextBoxmessage5.Text.PadRight(33, " ")


    End Sub


End Class
