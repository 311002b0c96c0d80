' Lets the user calibrate a HART device and move its whole configuration between the form's editor
' controls and the device over dserial. Controls are copied into shared structures by
' editor_to_config (message_data, hart_float, hart_int, HART_PROFILE_CONFIG, HART_TC_CONFIG,
' HART_RTD_CONFIG), and the write handler sends them. The read handler fills the same structures
' and config_to_editor copies them back to the controls. Calibration buttons send one
' self-calibration point or one output trim value each. Each device exchange stops Timer1 and
' shows the wait cursor first, and restores both on its success path and on its error path.
Partial Public Class VALNOTRA315
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the calibration block and shows HART_CAL.in_cal slots 0 to 9 and out_cal slots 0 and 1
    ''' in their text boxes; a non-OK status leaves the boxes unchanged.
    ''' </summary>
    Private Sub cmdReadCal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdReadCal.Click
        ' Any runtime error, from the command or from formatting, jumps to skip2, which shows the
        ' same message as a bad status and restores the timer and cursor.
        On Error GoTo skip2
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim temp1 As FT_ERRORS

        temp1 = Command_READ_HART_CAL(dserial, CALIB, 1)
        If temp1 <> FT_ERRORS.FT_OK Then
            MsgBox("Error reading calibration")
        Else
            ' Both the "###0.000" and "##0.000" patterns print three decimals without limiting the
            ' whole digits, so 10000.5 shows as "10000.500".
            textCal50R.Text = Format(HART_CAL.in_cal(0), "###0.000")
            textCal500R.Text = Format(HART_CAL.in_cal(1), "###0.000")
            textCal2000R.Text = Format(HART_CAL.in_cal(2), "###0.000")
            textCal10000R.Text = Format(HART_CAL.in_cal(3), "###0.000")
            txtCal0m_A.Text = Format(HART_CAL.in_cal(4), "##0.000")
            textCal200mV_A.Text = Format(HART_CAL.in_cal(5), "###0.000")
            TxtCal1000mV_A.Text = Format(HART_CAL.in_cal(6), "##0.000")
            txtcal_0mV_B.Text = Format(HART_CAL.in_cal(7), "##0.000")
            txtCal_200mV_B.Text = Format(HART_CAL.in_cal(8), "###0.000")
            TxtCal1000mV_B.Text = Format(HART_CAL.in_cal(9), "##0.000")
            'A1
            TxtCalData_0_5mA_1.Text = Format(HART_CAL.out_cal(0), "###0.000")
            TxtCalData_19_5mA_1.Text = Format(HART_CAL.out_cal(1), "##0.000")

        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
skip2:
        MsgBox("Error reading calibration")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Restores factory settings: DefaultToEditor loads the default tables and values,
    ''' editor_to_config copies the editor state into the shared structures, and the write handler
    ''' sends them.
    ''' </summary>
    Private Sub ButtonFactoryReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonFactoryReset.Click
        Dim Error_flag As Boolean
        Timer1.Enabled = False

        Me.Cursor = Cursors.WaitCursor
        ' Moving focus to the tag box takes it away from any control still being edited before the
        ' defaults are loaded.
        TextboxTag.Focus()

        DefaultToEditor()
        Me.Cursor = Cursors.WaitCursor
        ' Errors raised before this line are not sent to skip2; DefaultToEditor handles its own
        ' errors with Resume Next.
        On Error GoTo skip2
        clear_process_data()
        Me.Cursor = Cursors.WaitCursor
        editor_to_config()

        If Error_flag Then

        Else
            ' The write handler repeats editor_to_config, traps its own errors and shows its own
            ' messages, so a failed write does not reach skip2 here.
            ToolStripButtonWrite_Click(1, Nothing)

            If Error_flag Then GoTo skip2

            Timer1.Enabled = True

            Me.Cursor = Cursors.Default
            Exit Sub

        End If
skip2:
        MsgBox("error loading data")
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Puts the panel in resistance mode by showing the four resistance point buttons and hiding
    ''' the mV buttons.
    ''' </summary>
    Private Sub ButtonCalResistance_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonCalResistance.Click

        ButtonCal50R.Visible = True
        ButtonCal500R.Visible = True
        ButtonCal2000R.Visible = True
        ButtonCal10000R.Visible = True
        ButtonCal200mV.Visible = False
        ButtonCal0mV.Visible = False
        ButtonCal1000mV.Visible = False
        ' While the form is loading the wiring is left alone. Otherwise 4-wire, code 1, is
        ' selected and sent through update_hart_data.
        If loading = False Then
            RadioButton4Wire.Checked = True
            hart_int(1) = 1
            update_hart_data()
        End If
        ' The wiring reminder appears even while loading, when the wiring setting is left
        ' unchanged.
        MessageBox.Show("Please ensure " & VALNOTRA315_MODEL & " is wired with a 4 wire RTD")


    End Sub

    ''' <summary>
    ''' Puts the panel in mV mode. Unlike resistance mode, it leaves the wiring setting and the
    ''' device unchanged.
    ''' </summary>
    Private Sub ButtonCalmV_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonCalmV.Click
        ButtonCal50R.Visible = False
        ButtonCal500R.Visible = False
        ButtonCal2000R.Visible = False
        ButtonCal10000R.Visible = False
        ButtonCal200mV.Visible = True
        ButtonCal0mV.Visible = True
        ButtonCal1000mV.Visible = True
    End Sub
    ''' <summary>
    ''' Runs self-calibration point 0. The point numbers match the in_cal slots shown by cmdReadCal:
    ''' 50R=0, 500R=1, 2000R=2, 10000R=3, 0mV=4, 200mV=5.
    ''' </summary>
    Private Sub ButtonCal50R_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonCal50R.Click
        Dim temp2 As FT_ERRORS

        On Error GoTo skip2
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Sleep(100)
        temp2 = Command_HART_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 0, 1)
        If temp2 <> FT_ERRORS.FT_OK Then
            MsgBox(" Cal 50R did not work due to communication error")
            ' On a failed status the button stays visible so the point can be tried again; a
            ' successful point hides its button.
            ButtonCal50R.Visible = True
        Else
            ButtonCal50R.Visible = False
        End If
        ' Live readings are refreshed whether or not the point succeeded.
        ReadLiveData_Click(1, Nothing)
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
skip2:
        MsgBox(" Cal 50R did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same sequence as the 50R point, using point 1.
    ''' </summary>
    Private Sub ButtonCal500R_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonCal500R.Click
        Dim temp2 As FT_ERRORS

        On Error GoTo skip2
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Sleep(100)
        temp2 = Command_HART_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 1, 1)
        If temp2 <> FT_ERRORS.FT_OK Then
            MsgBox(" Cal 500R did not work due to communication error")
            ButtonCal500R.Visible = True

        Else
            ButtonCal500R.Visible = False

        End If
        ReadLiveData_Click(1, Nothing)
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default


        Exit Sub
skip2:
        MsgBox(" Cal 500R did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same sequence as the 50R point, using point 2.
    ''' </summary>
    Private Sub ButtonCal2000R_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonCal2000R.Click

        Dim temp2 As FT_ERRORS

        On Error GoTo skip2
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Sleep(100)
        temp2 = Command_HART_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 2, 1)
        If temp2 <> FT_ERRORS.FT_OK Then
            MsgBox(" Cal 2000R did not work due to communication error")
            ButtonCal2000R.Visible = True
        Else
            ButtonCal2000R.Visible = False

        End If
        ReadLiveData_Click(1, Nothing)
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default


        Exit Sub
skip2:
        MsgBox(" Cal 2000R  did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same sequence as the 50R point, using point 3.
    ''' </summary>
    Private Sub ButtonCal10000R_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonCal10000R.Click
        Dim temp2 As FT_ERRORS

        On Error GoTo skip2
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Sleep(100)
        temp2 = Command_HART_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 3, 1)
        If temp2 <> FT_ERRORS.FT_OK Then
            MsgBox(" Cal 10000R did not work due to communication error")
            ButtonCal10000R.Visible = True
        Else
            ButtonCal10000R.Visible = False
        End If

        ReadLiveData_Click(1, Nothing)
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default



        Exit Sub
skip2:
        MsgBox(" Cal 10000R did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same sequence as the 50R point, using point 4.
    ''' </summary>
    Private Sub ButtonCal0mV_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonCal0mV.Click
        Dim temp2 As FT_ERRORS

        On Error GoTo skip2
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Sleep(100)
        temp2 = Command_HART_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 4, 1)
        If temp2 <> FT_ERRORS.FT_OK Then
            MsgBox(" Cal 0mV did not work due to communication error")
            ButtonCal0mV.Visible = True
        Else
            ButtonCal0mV.Visible = False
        End If
        ReadLiveData_Click(1, Nothing)

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
skip2:
        MsgBox(" Cal 0mV did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Same sequence as the 50R point, using point 5.
    ''' </summary>
    Private Sub ButtonCal200mV_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonCal200mV.Click
        Dim temp2 As FT_ERRORS

        On Error GoTo skip2
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Sleep(100)
        temp2 = Command_HART_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 5, 1)
        If temp2 <> FT_ERRORS.FT_OK Then
            MsgBox(" Cal 200mV did not work due to communication error")
            ButtonCal200mV.Visible = True
        Else
            ButtonCal200mV.Visible = False
        End If
        ReadLiveData_Click(1, Nothing)

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub
skip2:
        MsgBox(" Cal 200mV did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Only hides the calibration panel; nothing is sent to the device.
    ''' </summary>
    Private Sub ExitCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitCal.Click
        PanelCal.Visible = False
    End Sub
    ''' <summary>
    ''' Sends the measured output current for the 4 mA trim point, slot 0. The 20 mA button uses
    ''' slot 4.
    ''' </summary>
    Private Sub ButtonCal4_0mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal4_0mA_1.Click
        Dim temp2 As FT_ERRORS
        On Error GoTo skip2
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' The text is converted implicitly to a number for the range test: "4.02" passes and "4.7"
        ' is rejected. Empty or non-numeric text raises a cast error, which lands on skip2.
        If txtCalSample_1.Text < 3.7 Or txtCalSample_1.Text > 4.6 Then
            MsgBox("Cal 4.0 mA out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        temp2 = Command_HART_WRITE_ADDRESS_OUTPUT_CAL(dserial, txtCalSample_1.Text, 0, 1)


        If temp2 <> FT_ERRORS.FT_OK Then

            MsgBox("cal 4.0 mA did not work")

        End If

        ' Both trim buttons are hidden and the sample is cleared whatever the command status was.
        ButtonCal4_0mA_1.Visible = False
        ButtonCal20_0mA_1.Visible = False
        txtCalSample_1.Text = ""
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        txtCalSample_1.Text = ""

        Exit Sub
skip2:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Sends the measured output current for the 20 mA trim point in slot 4, using the same checks
    ''' and cleanup as the 4 mA button.
    ''' </summary>
    Private Sub ButtonCal20_0mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal20_0mA_1.Click
        Dim temp2 As FT_ERRORS
        On Error GoTo skip2
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' The accepted window is 19.1 to 21, so "20.05" is sent and "18.9" is refused before any
        ' command.
        If txtCalSample_1.Text < 19.1 Or txtCalSample_1.Text > 21 Then
            MsgBox("Cal 20.0 mA out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        temp2 = Command_HART_WRITE_ADDRESS_OUTPUT_CAL(dserial, txtCalSample_1.Text, 4, 1)

        If temp2 <> FT_ERRORS.FT_OK Then

            MsgBox("cal 20.0 mA did not work")

        End If
        ButtonCal4_0mA_1.Visible = False
        ButtonCal20_0mA_1.Visible = False

        txtCalSample_1.Text = ""
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub
skip2:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Runs whenever the 2-wire button becomes checked or unchecked. It maps the wiring choice to
    ''' hart_int(1) (3-wire 0, 2-wire 2, otherwise 4-wire 1), the same codes editor_to_config uses.
    ''' While loading is True nothing is sent, so filling the form does not write to the device.
    ''' </summary>
    Private Sub RadioButton2Wire_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2Wire.CheckedChanged
        If loading = False Then
            If RadioButton3Wire.Checked Then
                hart_int(1) = 0

            ElseIf RadioButton2Wire.Checked Then
                hart_int(1) = 2

            Else
                hart_int(1) = 1

            End If
            update_hart_data()
        End If
    End Sub
    ''' <summary>
    ''' Copies every editor control into the shared configuration structures that the write commands
    ''' send. It also sets the visibility of the preset-output and loop panels to match the chosen
    ''' options.
    ''' </summary>
    Private Sub editor_to_config()

        Dim temp_dec1 As Decimal
        Dim temp_dec2 As Decimal

        Dim index As Integer
        Dim loop_index As Integer
        Dim byte_index As Byte
        Dim spare() As Byte = {0, 0, 0, 0}

        ' Text is padded with spaces to fixed widths of 8, 32, 32 and 16. PadRight does not
        ' shorten longer text.
        message_data.tag = TextboxTag.Text.PadRight(8, " ")
        message_data.message = TextBoxMessage.Text.PadRight(32, " ")
        message_data.long_tag = TextBoxLongTag.Text.PadRight(32, " ")
        message_data.description = TextboxDescription.Text.PadRight(16, " ")


        message_data.tag_date.day = Convert.ToByte(TagDateDay.Value)
        message_data.tag_date.month = Convert.ToByte(TagDatemonth.Value)
        ' The year is stored as its offset from the control's minimum. An offset above 255 makes
        ' Convert.ToByte raise OverflowException.
        message_data.tag_date.year = Convert.ToByte(TagDateyear.Value - TagDateyear.Minimum)

        hpsSlaveInfo.AssemblyNumber = Convert.ToUInt64(FinalAssyNumber.Value)


        poll_address = cboPollingAddress.Value
        poll_address = cboPollingAddress.Value

        ' The filter value is formatted as a whole number and converted back, so 2.6 is stored as
        ' 3 and 0.4 as 0.
        hart_float(0) = Format(filter.Value, "#0")

        hart_float(1) = Setpoint.Value
        hart_float(2) = SensorOffset.Value
        hart_float(12) = SensorOffset_2.Value
        hart_float(5) = FixedCJ_value.Value

        hart_float(6) = MinLoopCurrent.Value
        hart_float(7) = MaxLoopCurrent.Value
        hart_float(8) = PresetOutputValue.Value
        ' Slot 9 is always 23, whatever the controls hold.
        hart_float(9) = 23
        hart_float(10) = PVLow.Value
        hart_float(11) = PVHigh.Value

        If CheckBoxNamur43.Checked = True Then
            hart_int(10) = 1
        Else
            hart_int(10) = 0
        End If

        If PresetOutputcheckBox.Checked = False Then
            hart_int(0) = 0
        Else
            hart_int(0) = 1

        End If
        ' Wiring codes: 2-wire 2, 4-wire 1, otherwise 0.
        If RadioButton2Wire.Checked Then
            hart_int(1) = 2
        Else
            If RadioButton4Wire.Checked Then
                hart_int(1) = 1
            Else
                hart_int(1) = 0
            End If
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
        If WriteProtect.Checked = True Then
            hart_int(15) = 1
        Else
            hart_int(15) = 0
        End If

        ' Repeats the hart_int(0) choice and also shows either the loop range panel or the preset
        ' value, never both.
        If PresetOutputcheckBox.Checked = True Then
            Panel_Loop_Range.Visible = False
            PresetOutputValue.Visible = True
            hart_int(0) = 1
        Else
            Panel_Loop_Range.Visible = True
            PresetOutputValue.Visible = False
            hart_int(0) = 0
        End If
        ' The combo index is stored as is, so no selection gives -1.
        hart_int(5) = CboSelectSensor.SelectedIndex


        HART_PROFILE_CONFIG.config_input_byte(3) = CboPVUnits.SelectedIndex
        ' The segment count also bounds the grid copy at the end of this method.
        HART_PROFILE_CONFIG.config_input_byte(2) = segments.Value

        poll_address = cboPollingAddress.Value
        ' Polling address 0 sets bit &H4 in deviceMask, hart_int(12) to 0 and shows the loop
        ' output panel. Any other address clears that bit, sets hart_int(12) to 1 and adds 256, so
        ' address 5 becomes 261.
        If cboPollingAddress.Value = 0 Then
            deviceMask = deviceMask Or (&H4)  '  analogue out is mode 1
            hart_int(12) = 0
            Panel_Loop_output.Visible = True
            poll_address = cboPollingAddress.Value
        Else
            deviceMask = deviceMask And (&HFB)
            hart_int(12) = 1
            Panel_Loop_output.Visible = False
            poll_address = cboPollingAddress.Value + 256

        End If
        ' All 48 profile values are zeroed first, so points beyond the current segment count are
        ' sent as 0.
        For index = 0 To 47
            HART_PROFILE_CONFIG.fp(index) = 0

        Next

        byte_index = 0
        ' Grid row i fills fp(2i) and fp(2i+1). With 4 segments, rows 0 to 3 fill fp(0) to fp(7),
        ' and 0 segments copy nothing. The grid needs at least that many rows.
        For loop_index = 0 To HART_PROFILE_CONFIG.config_input_byte(2) - 1

            temp_dec1 = DataGridChannel.Rows(loop_index).Cells(0).Value
            temp_dec2 = DataGridChannel.Rows(loop_index).Cells(1).Value

            HART_PROFILE_CONFIG.fp(byte_index) = temp_dec1
            HART_PROFILE_CONFIG.fp(byte_index + 1) = temp_dec2
            byte_index = byte_index + 2
        Next

    End Sub

    ''' <summary>
    ''' Blanks the live reading labels so old values are not shown during a read or write.
    ''' </summary>
    Private Sub clear_process_data()
        SensorA.Text = ""
        SensorB.Text = ""
        ProfileIn.Text = ""
        ambient_value.Text = ""
        PV_value.Text = ""
        Percent_out_value.Text = ""
        mA_value.Text = ""
        lblLoopOff.Text = ""
    End Sub

    ''' <summary>
    ''' Reads the whole setup in a fixed order; the first failing step stops the read.
    ''' </summary>
    Private Sub ToolStripButtonRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.Click
        ' Each step is judged by the shared ftStatus after the call, not by a return value. The
        ' order is device, info, time and date, the profile block at &H5500, the TC block at
        ' &H5400, the RTD block at &H5300, process data and history. config_to_editor then fills
        ' the controls.
        Timer1.Enabled = False
        TextboxTag.Focus()
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo READ_ERROR
        clear_process_data()
        reset_form()
        Me.Refresh()
        Command_READ_HART_DEVICE(dserial, message_data, 1)
        If ftStatus <> FT_ERRORS.FT_OK Then GoTo READ_ERROR
        Command_READ_HART_INFO(dserial, message_data, 1)
        If ftStatus <> FT_ERRORS.FT_OK Then GoTo READ_ERROR
        Command_READ_HART_TIME_DATE(dserial, time_data, 1)
        If ftStatus <> FT_ERRORS.FT_OK Then GoTo READ_ERROR
        Command_HART_SENSOR_DATA(dserial, HART_PROFILE_CONFIG, 1, &H5500)
        If ftStatus <> FT_ERRORS.FT_OK Then GoTo READ_ERROR
        Command_HART_SENSOR_DATA(dserial, HART_TC_CONFIG, 1, &H5400)
        If ftStatus <> FT_ERRORS.FT_OK Then GoTo READ_ERROR
        Command_HART_SENSOR_DATA(dserial, HART_RTD_CONFIG, 1, &H5300)
        If ftStatus <> FT_ERRORS.FT_OK Then GoTo READ_ERROR
        Command_READ_HART_DATA(dserial, 1)
        If ftStatus <> FT_ERRORS.FT_OK Then GoTo READ_ERROR
        Command_READ_HART_HISTORY(dserial, 1)
        If ftStatus <> FT_ERRORS.FT_OK Then GoTo READ_ERROR
        config_to_editor()
        ReadLiveData_Click(1, Nothing)
        ' The Namur 43 option is shown only for software revision 3 or later; revision 2 hides it.
        CheckBoxNamur43.Visible = (hpsSlaveInfo.RevisionInfo.SoftwareRevisionLevel >= 3)
        Warning.Visible = False
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Exit Sub
READ_ERROR:
        ' Only the error path stops ReadRefreshTimer and calls CheckTimerState.
        ReadRefreshTimer.Enabled = False
        CheckTimerState()
        MsgBox("error reading data")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Writes the editor to the device, the same blocks and addresses as the read.
    ''' </summary>
    Private Sub ToolStripButtonWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.Click
        ' Unlike the read, each write step is checked through the command's own return value, and
        ' any non-OK status jumps to WRITE_ERROR.
        Timer1.Enabled = False
        TextboxTag.Focus()
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo WRITE_ERROR
        clear_process_data()
        ' Commits the cell being edited before editor_to_config copies the grid.
        DataGridChannel.EndEdit()
        editor_to_config()
        If Command_SET_HART_DEVICE(dserial, message_data, 1) <> FT_ERRORS.FT_OK Then GoTo WRITE_ERROR
        If Command_SET_HART_DATA(dserial, 1) <> FT_ERRORS.FT_OK Then GoTo WRITE_ERROR
        If Command_WRITE_HART_SENSOR_DATA(dserial, HART_PROFILE_CONFIG, 1, &H5500) <> FT_ERRORS.FT_OK Then GoTo WRITE_ERROR
        If Command_WRITE_HART_SENSOR_DATA(dserial, HART_TC_CONFIG, 1, &H5400) <> FT_ERRORS.FT_OK Then GoTo WRITE_ERROR
        If Command_WRITE_HART_SENSOR_DATA(dserial, HART_RTD_CONFIG, 1, &H5300) <> FT_ERRORS.FT_OK Then GoTo WRITE_ERROR
        ' The serial number and final assembly number are written after the blocks, and their
        ' outcome is not checked here.
        SetSerialNumber_Click(1, Nothing)
        write_final_assembly_number()
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Warning.Visible = False
        ' Callers that write after a grid load set gridLoad to skip the message.
        If gridLoad = False Then MessageBox.Show("Configuration Successfully Sent To Device")
        Exit Sub
WRITE_ERROR:
        MsgBox("error loading data")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' Warning is shown after a failed write and hidden after a successful one.
        Warning.Visible = True
    End Sub

    ''' <summary>
    ''' Loads the default configuration into the editor: Type K and PT100 tables, a four-point
    ''' profile from -210 to 860 Deg C, damping and loop settings.
    ''' </summary>
    Sub DefaultToEditor()
        ' Defaults are written into the shared structures, after which the editor is refreshed
        ' from them.
        Dim sf As New specialfolder
        Dim folderstring As String
        ' A missing table file skips only the failing statement.
        On Error Resume Next
        ' The trim points are set so actual equals trimmed at both 4 and 20 mA.
        loopCurrentTrimPoint.lowerActual = 4
        loopCurrentTrimPoint.lowerTrim = 4
        loopCurrentTrimPoint.upperActual = 20
        loopCurrentTrimPoint.upperTrim = 20
        loopCurrentTrim.m = 1
        loopCurrentTrim.n = 0
        input_units(3) = "Deg C"
        in_min(0) = 0
        in_min(1) = -0.1
        in_min(2) = -100
        in_min(3) = -1010
        in_max(0) = 10500
        in_max(2) = 100.1
        in_max(3) = 1010
        min_process(0) = 0
        min_process(1) = -0.1
        min_process(2) = -1010
        max_process(0) = 10500
        max_process(1) = 100.1
        max_process(2) = 1010
        Me.Cursor = Cursors.WaitCursor
        ' Both table files come from the supplier's folder under the common application data
        ' folder.
        folderstring = sf.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\"
        get_hart_tc_xml(folderstring & "Type_K_C.xml")
        HART_TC_CONFIG.units = "Deg C"
        HART_TC_CONFIG.config_input_byte(0) = 1
        ' Slots 3 and 4 take their ranges from the tables just loaded.
        in_min(3) = HART_TC_CONFIG.config_input_float(0)
        in_max(3) = HART_TC_CONFIG.config_input_float(1)
        min_process(3) = HART_TC_CONFIG.config_input_float(2)
        max_process(3) = HART_TC_CONFIG.config_input_float(3)
        get_hart_rtd_xml(folderstring & "PT100_3851_C.xml")
        HART_RTD_CONFIG.units = "Deg C"
        HART_RTD_CONFIG.config_input_byte(0) = 1
        ' Slot 4 takes its limits from the RTD table, just as slot 3 takes them from the TC table.
        in_min(4) = HART_RTD_CONFIG.config_input_float(0)
        in_max(4) = HART_RTD_CONFIG.config_input_float(1)
        min_process(4) = HART_RTD_CONFIG.config_input_float(2)
        max_process(4) = HART_RTD_CONFIG.config_input_float(3)
        ' The default profile has four pairs, each with equal values: -210, 0, 100 and 860.
        ' config_input_byte(2) is set to 4 to match them.
        With HART_PROFILE_CONFIG
            .fp(0) = -210
            .fp(1) = -210
            .fp(2) = 0
            .fp(3) = 0
            .fp(4) = 100
            .fp(5) = 100
            .fp(6) = 860
            .fp(7) = 860
            ' Entries 8 to 43 are zeroed here; entries 44 to 47 are left as they were.
            For a As Integer = 8 To 43
                .fp(a) = 0
            Next
            .units = "Deg C"
            .config_input_float(0) = -210
            .config_input_float(1) = 860
            .config_input_float(2) = -210
            .config_input_float(3) = 860
            .config_input_byte(0) = 1
            .config_input_byte(1) = 0
            .config_input_byte(2) = 4
            .config_input_byte(3) = 0
        End With
        Me.Cursor = Cursors.Default
        ' Default settings: filter 0.2, sensor fail values 12000, fixed CJ 20, loop current limits
        ' 3.5 to 23, preset output 12 and PV range 0 to 100.
        hart_float(0) = 0.2
        hart_float(1) = 0
        hart_float(2) = 0
        hart_float(3) = 12000
        hart_float(4) = 12000
        hart_float(5) = 20
        hart_float(6) = 3.5
        hart_float(7) = 23
        hart_float(8) = 12
        hart_float(9) = 23
        hart_float(10) = 0
        hart_float(11) = 100
        hart_float(12) = 0
        hart_int(0) = 0
        hart_int(1) = 0
        hart_int(2) = 0
        hart_int(4) = 0
        hart_int(5) = 4
        hart_int(9) = 1
        hart_int(10) = 1
        PanelScaling.Visible = False
        PanelSegments.Visible = False
        DataGridChannel.Visible = False
        ' loading is True while ScaleOff changes, so handlers that test loading, as the wiring
        ' handlers here do, skip their device updates.
        loading = True
        ScaleOff.Checked = True
        loading = False
        update_for_PV_signal_change()
        calculate_lin_profile()
        lblPV_Out_Range_Units.Text = "Deg C"
        Draw_X_Y_Grid_1()
        ' config_to_editor runs only if loading is still False after the profile calculation and
        ' redraw.
        If loading = False Then
            calculate_lin_profile()
            config_to_editor()
        End If
    End Sub
End Class
