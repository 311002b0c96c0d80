' Handlers on the instrument form that read, write and calibrate the transmitter over the serial
' link dserial. editor_to_config copies the form controls into shared structures: message_data,
' hart_float, hart_int and HART_PROFILE_CONFIG. The write handler sends those structures to the
' device block by block. The read handler fills them from the device, and config_to_editor copies
' them back onto the form. Device handlers stop Timer1 and show a wait cursor while they run, then
' restore both on success and on error. Factory reset runs DefaultToEditor, then editor_to_config,
' then the write handler, in that order.
Imports System.Threading
Imports System.IO.Ports
Imports System.ComponentModel
Imports DotNetUpdater
Partial Public Class VALNOTRA310ATEX
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows input calibration point 0, filled from HART_CAL.in_cal(0) when calibration is read.
    ''' </summary>
    Public WithEvents textCal50R As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Reads the calibration block and fills the text boxes from HART_CAL: input points 0 to 9 and
    ''' output points 0 and 1. out_cal(4) selects which product radio button is checked.
    ''' </summary>
    Private Sub cmdReadCal_Click(sender As System.Object, e As System.EventArgs) Handles cmdReadCal.Click
        On Error GoTo e1
        Timer1.Enabled = False

        Me.Cursor = Cursors.WaitCursor
        Dim ftStatus As FT_ERRORS

        ' A non-OK status restores the timer and cursor and leaves every text box untouched.
        ftStatus = Command_READ_HART_CAL(dserial, CALIB, 1)
        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("Error reading calibration")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' The "###0.000" format always shows three decimals, so 50.1234 appears as 50.123 and 0.5
        ' as 0.500.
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
        TxtCalData_0_5mA_1.Text = Format(HART_CAL.out_cal(0), "###0.000")
        TxtCalData_19_5mA_1.Text = Format(HART_CAL.out_cal(1), "##0.000")

        ' The formatted text, such as "1.000", is compared as a number. A stored 1 checks the 210X
        ' button and a stored 2 checks the 310X button. Any other value leaves both buttons and
        ' trueProduct as they were.
        If Format(HART_CAL.out_cal(4), "##0.000") = 1 Then
            RadVALNOTRA210X.Checked = True
            RadVALNOTRA310X.Checked = False
            trueProduct = True

        ElseIf Format(HART_CAL.out_cal(4), "##0.000") = 2 Then
            RadVALNOTRA210X.Checked = False
            RadVALNOTRA310X.Checked = True
            trueProduct = False

        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
' Resume Next goes back to the statement after the one that raised the error, so the lines after
' the failing one still run once the message is shown.
e1:
        MsgBox("Error reading calibration")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next

    End Sub

    ''' <summary>
    ''' Sends the default configuration to the device. The defaults are loaded into the structures
    ''' and onto the form, copied back from the form into the structures, then written.
    ''' </summary>
    Private Sub ButtonFactoryReset_Click(sender As System.Object, e As System.EventArgs) Handles ButtonFactoryReset.Click

        Dim ErrorFlag As Boolean


        Timer1.Enabled = False

        Me.Cursor = Cursors.WaitCursor
        TextboxTag.Focus()

        ' Overwrites the structures with defaults. The editor_to_config call below then rebuilds
        ' the structures from the form, so the form must already show the defaults by then.
        DefaultToEditor()
        Me.Cursor = Cursors.WaitCursor

        On Error GoTo error_handler
        clear_process_data()

        Me.Cursor = Cursors.WaitCursor
        editor_to_config()

        If ErrorFlag = True Then
            GoTo error_handler
        End If

        ' Runs the full write sequence. Errors raised inside that handler are handled there, and
        ' that handler restores Timer1 and the cursor on both of its exit paths.
        ToolStripButtonWrite_Click(1, Nothing)

        If ErrorFlag = True Then
            GoTo error_handler
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
error_handler:
        MsgBox("error loading data")
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

    End Sub
    ''' <summary>
    ''' Shows only the four resistance calibration buttons, hiding the three mV ones. Outside form
    ''' loading it also switches the device to 4-wire before the resistance points are calibrated.
    ''' </summary>
    Private Sub ButtonCalResistance_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCalResistance.Click
        ButtonCal50R.Visible = True  'rtd 4 wire
        ButtonCal500R.Visible = True
        ButtonCal2000R.Visible = True
        ButtonCal10000R.Visible = True

        ButtonCal200mV.Visible = False
        ButtonCal0mV.Visible = False
        ButtonCal1000mV.Visible = False


        ' Nothing is sent while the form is loading. Otherwise the wiring is set to 4-wire (code
        ' 1) and pushed to the device at once. If 2-wire was checked, checking RadioButton4Wire
        ' also fires RadioButton2Wire_CheckedChanged.
        If (loading = False) Then
            RadioButton4Wire.Checked = True
            hart_int(1) = 1
            update_hart_data()
        End If

        ' Shown even while loading, because it sits outside the loading test.
        MessageBox.Show("Please ensure " & VALNOTRA310X_MODEL & " is wired with a 4 wire RTD")
    End Sub

    ''' <summary>
    ''' Mirror of ButtonCalResistance_Click: shows the three mV buttons and hides the resistance
    ''' ones. It sends nothing to the device and changes no wiring setting.
    ''' </summary>
    Private Sub ButtonCalmV_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCalmV.Click

        ButtonCal50R.Visible = False
        ButtonCal500R.Visible = False
        ButtonCal2000R.Visible = False
        ButtonCal10000R.Visible = False

        ButtonCal200mV.Visible = True
        ButtonCal0mV.Visible = True
        ButtonCal1000mV.Visible = True
    End Sub
    ''' <summary>
    ''' Triggers device self-calibration of input point 0, which is the same point read back as
    ''' in_cal(0) and shown in textCal50R. The buttons for 500R, 2000R, 10000R, 0mV and 200mV use
    ''' points 1 to 5, in the same order as the in_cal fields.
    ''' </summary>
    Private Sub ButtonCal50R_Click(sender As Object, e As System.EventArgs) Handles ButtonCal50R.Click
        'calibrate sensor as configured ! not already done in update_hart_data
        On Error GoTo e1
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim ftStatus As FT_ERRORS

        Sleep(100)
        ' The second argument selects the input point. Here 0 is the 50R point.
        ftStatus = Command_HART_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 0, 1)
        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox(" Cal 50R did not work due to communication error")
            ButtonCal50R.Visible = True
        Else
            ' Hiding the button after success leaves only the points still to be done visible.
            ' After a communication error the button stays visible so the point can be retried.
            ButtonCal50R.Visible = False
        End If

        ' Refreshes the live readings so the effect of the new calibration point can be seen at
        ' once.
        ReadLiveData_Click(1, Nothing)

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
e1:
        MsgBox(" Cal 50R did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next

    End Sub

    Private Sub ButtonCal500R_Click(sender As Object, e As System.EventArgs) Handles ButtonCal500R.Click
        'calibrate sensor as configured ! not already done in update_hart_data
        On Error GoTo e1
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim ftStatus As FT_ERRORS

        Sleep(100)
        ' Point 1, shown after a read as in_cal(1) in textCal500R.
        ftStatus = Command_HART_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 1, 1)
        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox(" Cal 500R did not work due to communication error")
            ButtonCal500R.Visible = True
        Else
            ButtonCal500R.Visible = False
        End If

        ReadLiveData_Click(1, Nothing)

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
e1:
        MsgBox(" Cal 500R did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next

    End Sub
    Private Sub ButtonCal2000R_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCal2000R.Click
        'calibrate sensor as configured ! not already done in update_hart_data
        On Error GoTo e1
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim ftStatus As FT_ERRORS

        Sleep(100)
        ' Point 2, shown after a read as in_cal(2) in textCal2000R.
        ftStatus = Command_HART_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 2, 1)
        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox(" Cal 2000R did not work due to communication error")
            ButtonCal2000R.Visible = True
        Else
            ButtonCal2000R.Visible = False
        End If

        ReadLiveData_Click(1, Nothing)

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
e1:
        MsgBox(" Cal 2000R  did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next

    End Sub
    Private Sub ButtonCal10000R_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCal10000R.Click
        'calibrate sensor as configured ! not already done in update_hart_data
        On Error GoTo e1
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim ftStatus As FT_ERRORS

        Sleep(100)
        ' Point 3, shown after a read as in_cal(3) in textCal10000R.
        ftStatus = Command_HART_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 3, 1)
        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox(" Cal 10000R did not work due to communication error")
            ButtonCal10000R.Visible = True
        Else
            ButtonCal10000R.Visible = False
        End If
        ReadLiveData_Click(1, Nothing)

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
e1:
        MsgBox(" Cal 10000R did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next

    End Sub
    Private Sub ButtonCal0mV_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCal0mV.Click
        'calibrate sensor as configured ! not already done in update_hart_data
        On Error GoTo e1
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim ftStatus As FT_ERRORS

        Sleep(100)
        ' Point 4, shown after a read as in_cal(4) in txtCal0m_A.
        ftStatus = Command_HART_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 4, 1)
        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox(" Cal 0mV did not work due to communication error")
            ButtonCal0mV.Visible = True
        Else
            ButtonCal0mV.Visible = False
        End If
        ReadLiveData_Click(1, Nothing)

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
e1:
        MsgBox(" Cal 0mV did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next

    End Sub

    Private Sub ButtonCal200mV_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCal200mV.Click
        'calibrate sensor as configured ! not already done in update_hart_data
        On Error GoTo e1
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim ftStatus As FT_ERRORS

        Sleep(100)
        ' Point 5, shown after a read as in_cal(5) in textCal200mV_A.
        ftStatus = Command_HART_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 5, 1)
        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox(" Cal 200mV did not work due to communication error")
            ButtonCal200mV.Visible = True
        Else
            ButtonCal200mV.Visible = False
        End If
        ReadLiveData_Click(1, Nothing)

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
e1:
        MsgBox(" Cal 200mV did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next

    End Sub

    ''' <summary>
    ''' Only hides the calibration panel. It sends nothing and leaves Timer1 as it is.
    ''' </summary>
    Private Sub ExitCal_Click(sender As System.Object, e As System.EventArgs) Handles ExitCal.Click
        PanelCal.Visible = False
    End Sub


    ''' <summary>
    ''' Writes the measured loop current entered for the 4 mA point of output channel 1. The value
    ''' must lie between 3.7 and 4.6 mA.
    ''' </summary>
    Private Sub ButtonCal4_0mA_1_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCal4_0mA_1.Click
        On Error GoTo e1
        Timer1.Enabled = False

        Me.Cursor = Cursors.WaitCursor
        Dim ftStatus As FT_ERRORS

        Dim channel As Integer
        channel = 1

        ' The text is converted to a number for the comparison. For example, 3.95 passes, while
        ' 3.6 or 4.8 shows the range message and returns without sending. Text that is not a
        ' number raises an error, which goes to e1.
        If txtCalSample_1.Text < 3.7 Or txtCalSample_1.Text > 4.6 Then
            MsgBox("Cal 4.0 mA out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' Position 0 receives the 4 mA reading. The 20 mA handler writes to position &H4 on the
        ' same channel.
        ftStatus = Command_HART_WRITE_ADDRESS_OUTPUT_CAL(dserial, CSng(Me.txtCalSample_1.Text), 0, channel)

        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("cal 4.0 mA did not work")

        End If
        ' Both output buttons are hidden after either point is sent, even when the status was not
        ' OK, and the sample box is cleared for the next entry.
        ButtonCal4_0mA_1.Visible = False
        ButtonCal20_0mA_1.Visible = False
        txtCalSample_1.Text = ""
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        txtCalSample_1.Text = ""
        Exit Sub

e1:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next

    End Sub


    ''' <summary>
    ''' Same as the 4 mA handler, but for the 20 mA point. The accepted range is 19.1 to 21.0 mA, so
    ''' for example 20.05 is sent and 18.9 is refused.
    ''' </summary>
    Private Sub ButtonCal20_0mA_1_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCal20_0mA_1.Click
        On Error GoTo e1
        Timer1.Enabled = False

        Me.Cursor = Cursors.WaitCursor
        Dim ftStatus As FT_ERRORS

        Dim channel As Integer
        channel = 1
        If txtCalSample_1.Text < 19.1 Or txtCalSample_1.Text > 21.0 Then
            MsgBox("Cal 20.0 mA out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' &H4 selects the 20 mA point. The 4 mA handler uses 0.
        ftStatus = Command_HART_WRITE_ADDRESS_OUTPUT_CAL(dserial, CSng(Me.txtCalSample_1.Text), &H4, channel)

        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("cal 20.0 mA did not work")

        End If

        ButtonCal4_0mA_1.Visible = False
        ButtonCal20_0mA_1.Visible = False
        txtCalSample_1.Text = ""

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default


        Exit Sub

e1:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub


    ''' <summary>
    ''' Maps the wiring radio buttons to hart_int(1): 3-wire gives 0, 2-wire gives 2 and anything
    ''' else (4-wire) gives 1. It then pushes the change to the device. editor_to_config uses the
    ''' same codes. During form load nothing is changed or sent.
    ''' </summary>
    Private Sub RadioButton2Wire_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton2Wire.CheckedChanged

        If (loading = False) Then
            If RadioButton3Wire.Checked = True Then
                hart_int(1) = 0
            Else
                If RadioButton2Wire.Checked = True Then
                    hart_int(1) = 2
                Else
                    hart_int(1) = 1
                End If
            End If

            update_hart_data()

        End If
    End Sub

    ''' <summary>
    ''' Copies every editor control into the shared structures that the write commands send. It also
    ''' shows or hides the loop panels to match the preset and polling settings. There is no error
    ''' handler here, so a conversion error goes to the caller's handler.
    ''' </summary>
    Private Sub editor_to_config()
        ' converts data from form to internal structures !

        Dim i As Integer
        Dim datay As Decimal
        Dim datax As Decimal
        Dim x As Integer
        Dim temp_bytes(3) As Byte
        Dim index As Byte
        temp_bytes(0) = 0
        temp_bytes(1) = 0
        temp_bytes(2) = 0
        temp_bytes(3) = 0


        ' PadRight only lengthens the text. A tag shorter than 8 characters is filled with spaces,
        ' and longer text is kept whole, with no truncation.
        message_data.tag = TextboxTag.Text.PadRight(8, " ")
        message_data.message = TextBoxMessage.Text.PadRight(32, " ")
        message_data.long_tag = TextBoxLongTag.Text.PadRight(32, " ")
        message_data.description = TextboxDescription.Text.PadRight(16, " ")

        message_data.tag_date.day = TagDateDay.Value
        message_data.tag_date.month = TagDatemonth.Value
        ' The year is stored as an offset from the control's minimum. A value 5 above Minimum is
        ' stored as 5.
        message_data.tag_date.year = (TagDateyear.Value - TagDateyear.Minimum)

        hpsSlaveInfo.AssemblyNumber = CULng(FinalAssyNumber.Value)
        poll_address = cboPollingAddress.Value


        poll_address = cboPollingAddress.Value
        ' The "#0" format rounds the filter value to a whole number before it is stored, so 2.6
        ' becomes 3.
        hart_float(0) = Format(filter.Value, "#0")
        hart_float(1) = Setpoint.Value
        hart_float(2) = SensorOffset.Value

        hart_float(12) = SensorOffset_2.Value
        hart_float(5) = FixedCJ_value.Value   'bug fix 7/12/2013 HART ID 5
        hart_float(6) = MinLoopCurrent.Value
        hart_float(7) = MaxLoopCurrent.Value
        hart_float(8) = PresetOutputValue.Value
        hart_float(9) = 23

        hart_float(10) = PVLow.Value
        hart_float(11) = PVHigh.Value

        If PresetOutputcheckBox.Checked = False Then
            hart_int(0) = 0
        Else
            hart_int(0) = 1
        End If

        ' Wiring codes: 2 for 2-wire, 1 for 4-wire and 0 for 3-wire. These match
        ' RadioButton2Wire_CheckedChanged.
        If RadioButton2Wire.Checked = True Then
            hart_int(1) = 2
        Else

            If RadioButton4Wire.Checked = True Then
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

        hart_int(3) = 7
        If CheckBoxNamur43.Checked = True Then
            hart_int(10) = 1

        Else

            hart_int(10) = 0
        End If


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

        hart_int(5) = CboSelectSensor.SelectedIndex

        HART_PROFILE_CONFIG.config_input_byte(3) = CboPVUnits.SelectedIndex  ' this is a profile

        HART_PROFILE_CONFIG.config_input_byte(2) = segments.Value

        poll_address = cboPollingAddress.Value

        ' Polling address 0 means analog loop output. It sets bit &H4 of deviceMask, clears
        ' hart_int(12) and shows the loop output panel.
        If cboPollingAddress.Value = 0 Then         ' 0 = Analog Ouput
            deviceMask = deviceMask Or &H4L
            hart_int(12) = 0
            Panel_Loop_output.Visible = True
            poll_address = cboPollingAddress.Value

        Else
            ' The And with &HFB clears bit &H4, and it also clears every bit above the lowest
            ' eight.
            deviceMask = deviceMask And &HFBL
            hart_int(12) = &H1
            Panel_Loop_output.Visible = False

            ' A non-zero address is stored with &H100 added, so address 5 becomes &H105 (261) and
            ' the higher byte marks the multidrop case.
            poll_address = cboPollingAddress.Value + &H100I

        End If

        ' Clears all 48 profile values before the grid rows are copied in, so points from an
        ' earlier, longer profile do not remain.
        For i = 0 To 47
            HART_PROFILE_CONFIG.fp(i) = 0
        Next
        index = 0
        ' Each grid row gives an x,y pair stored side by side. With 4 segments, rows 0 to 3 fill
        ' fp(0) to fp(7). With 0 segments the loop does not run. The grid needs at least as many
        ' rows as segments.
        For x = 0 To ((HART_PROFILE_CONFIG.config_input_byte(2) - 1))
            datax = DataGridChannel.Rows(x).Cells(0).Value
            datay = DataGridChannel.Rows(x).Cells(1).Value

            HART_PROFILE_CONFIG.fp(index) = datax
            HART_PROFILE_CONFIG.fp(index + 1) = datay
            index = index + 2
        Next


    End Sub

    ''' <summary>
    ''' Blanks the live value fields, so readings from before a read or write are not left on screen
    ''' while it runs.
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
        Timer1.Enabled = False
        TextboxTag.Focus()
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo READ_ERROR
        clear_process_data()
        ' Resets the form before the reads, so controls are rebuilt only from the data read from
        ' the device.
        reset_form()
        Me.Refresh()
        ' The return values are discarded. Each check reads the ftStatus field that the class
        ' shares, not a value returned to this method.
        Command_READ_HART_DEVICE(dserial, message_data, variable_id_msg.DEVICE_ID)
        If ftStatus <> FT_ERRORS.FT_OK Then GoTo READ_ERROR
        Command_READ_HART_INFO(dserial, message_data, variable_id_msg.DEVICE_ID)
        If ftStatus <> FT_ERRORS.FT_OK Then GoTo READ_ERROR
        Command_READ_HART_TIME_DATE(dserial, time_data, variable_id_msg.DEVICE_ID)
        If ftStatus <> FT_ERRORS.FT_OK Then GoTo READ_ERROR
        Command_HART_SENSOR_DATA(dserial, HART_PROFILE_CONFIG, variable_id_msg.DEVICE_ID, CAL_CONFIG_MEMORY_WRITE_START_LOCATION.HART_PROFILE_CONFIG)
        If ftStatus <> FT_ERRORS.FT_OK Then GoTo READ_ERROR
        Command_HART_SENSOR_DATA(dserial, HART_TC_CONFIG, variable_id_msg.DEVICE_ID, CAL_CONFIG_MEMORY_WRITE_START_LOCATION.HART_TC_CONFIG)
        If ftStatus <> FT_ERRORS.FT_OK Then GoTo READ_ERROR
        Command_HART_SENSOR_DATA(dserial, HART_RTD_CONFIG, variable_id_msg.DEVICE_ID, CAL_CONFIG_MEMORY_WRITE_START_LOCATION.HART_RTD_CONFIG)
        If ftStatus <> FT_ERRORS.FT_OK Then GoTo READ_ERROR
        Command_READ_HART_DATA(dserial, variable_id_msg.DEVICE_ID)
        If ftStatus <> FT_ERRORS.FT_OK Then GoTo READ_ERROR
        Command_READ_HART_HISTORY(dserial, variable_id_msg.DEVICE_ID)
        If ftStatus <> FT_ERRORS.FT_OK Then GoTo READ_ERROR
        config_to_editor()
        ReadLiveData_Click(1, Nothing)
        ' The Namur 43 option is offered only when the device software revision is 3 or higher.
        CheckBoxNamur43.Visible = (hpsSlaveInfo.RevisionInfo.SoftwareRevisionLevel >= 3)
        Warning.Visible = False
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Exit Sub
READ_ERROR:
        ' Stops the read refresh timer and calls CheckTimerState, which the success path does not
        ' do.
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
        ' Copies the editor into the structures, then sends the device block, the data block and
        ' the three sensor tables, stopping at the first non-OK status.
        Timer1.Enabled = False
        TextboxTag.Focus()
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo WRITE_ERROR
        clear_process_data()
        ' Commits the cell being edited before editor_to_config copies the grid.
        DataGridChannel.EndEdit()
        editor_to_config()
        If Command_SET_HART_DEVICE(dserial, message_data, variable_id_msg.DEVICE_ID) <> FT_ERRORS.FT_OK Then GoTo WRITE_ERROR
        If Command_SET_HART_DATA(dserial, variable_id_msg.DEVICE_ID) <> FT_ERRORS.FT_OK Then GoTo WRITE_ERROR
        If Command_WRITE_HART_SENSOR_DATA(dserial, HART_PROFILE_CONFIG, variable_id_msg.DEVICE_ID, CAL_CONFIG_MEMORY_WRITE_START_LOCATION.HART_PROFILE_CONFIG) <> FT_ERRORS.FT_OK Then GoTo WRITE_ERROR
        If Command_WRITE_HART_SENSOR_DATA(dserial, HART_TC_CONFIG, variable_id_msg.DEVICE_ID, CAL_CONFIG_MEMORY_WRITE_START_LOCATION.HART_TC_CONFIG) <> FT_ERRORS.FT_OK Then GoTo WRITE_ERROR
        If Command_WRITE_HART_SENSOR_DATA(dserial, HART_RTD_CONFIG, variable_id_msg.DEVICE_ID, CAL_CONFIG_MEMORY_WRITE_START_LOCATION.HART_RTD_CONFIG) <> FT_ERRORS.FT_OK Then GoTo WRITE_ERROR
        ' The serial number and final assembly number are written last. Their outcomes are not
        ' tested here.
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
        ' The warning stays visible after a failed write and is hidden after a successful write or
        ' read.
        Warning.Visible = True
    End Sub

    ''' <summary>
    ''' Loads the default configuration into the editor: Type K and PT100 tables, a four-point
    ''' profile from -210 to 860 Deg C, damping and loop settings.
    ''' </summary>
    Sub DefaultToEditor()
        ' Resets the trim points, the input and process ranges, the thermocouple and RTD tables,
        ' the linear profile and the hart_float and hart_int values. It then redraws the form from
        ' them.
        Dim sf As New specialfolder
        Dim folderstring As String
        ' A missing table file skips only the failing statement.
        On Error Resume Next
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
        ' Table files are read from the supplier's folder under the common application data
        ' location.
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
        in_min(4) = HART_RTD_CONFIG.config_input_float(0)
        in_max(4) = HART_RTD_CONFIG.config_input_float(1)
        min_process(4) = HART_RTD_CONFIG.config_input_float(2)
        max_process(4) = HART_RTD_CONFIG.config_input_float(3)
        ' Four x,y pairs with x equal to y, giving a straight-line profile at -210, 0, 100 and
        ' 860. config_input_byte(2) is set to 4 to match, and editor_to_config copies that many
        ' grid rows.
        With HART_PROFILE_CONFIG
            .fp(0) = -210
            .fp(1) = -210
            .fp(2) = 0
            .fp(3) = 0
            .fp(4) = 100
            .fp(5) = 100
            .fp(6) = 860
            .fp(7) = 860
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
        ' Index order matches editor_to_config: 0 filter, 1 setpoint, 2 and 12 sensor offsets, 3
        ' and 4 sensor fail values, 5 fixed cold junction, 6 and 7 minimum and maximum loop
        ' current (3.5 and 23), 8 preset output, 10 and 11 PV low and high.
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
        ' hart_int(5) = 4 becomes the sensor selector index, and hart_int(10) = 1 turns on the
        ' Namur 43 setting.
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
        ' loading is raised while ScaleOff is checked, so handlers that test the flag, as
        ' RadioButton2Wire_CheckedChanged does, send nothing.
        loading = True
        ScaleOff.Checked = True
        loading = False
        message_data.tag = Customise.VALNOTRA310X_MODEL
        message_data.message = ""
        message_data.long_tag = ""
        message_data.description = ""
        update_for_PV_signal_change()
        calculate_lin_profile()
        lblPV_Out_Range_Units.Text = "Deg C"
        Draw_X_Y_Grid_1()
        ' config_to_editor runs only if loading is still False after the profile and grid calls
        ' above. It copies the defaults onto the form.
        If loading = False Then
            calculate_lin_profile()
            config_to_editor()
        End If
    End Sub
End Class
