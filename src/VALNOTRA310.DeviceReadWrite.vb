' Moves the VALNOTRA310 setup between the device and this form. ToolStripButtonRead_Click reads
' each block into shared module records, and config_to_editor copies those records into the
' controls. ToolStripButtonWrite_Click runs editor_to_config and sends the same blocks back to the
' same addresses. The shared hart_int, hart_float and HART_PROFILE_CONFIG records carry the setup
' between these steps, and the loading flag, raised while controls are filled, keeps the PV limit
' handlers and Draw_X_Y_Grid_1 from reacting. Timer1 is switched off for every exchange with the
' device and back on afterwards, and Warning shows after an edit and hides after a good read or
' write.
Partial Public Class VALNOTRA310
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Empties every live-reading label so old figures are not left showing. Read, write,
    ''' reset_form, get_PV_units, update_hart_data and ReadLiveData_Click all call it before filling
    ''' or sending anything.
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
        ' Timer1 stays off for the whole read; the success path and READ_ERROR both switch it back
        ' on before leaving.
        Timer1.Enabled = False
        TextboxTag.Focus()
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor
        ' From here any runtime exception lands on READ_ERROR, the same place as a non-OK ftStatus
        ' after a command.
        On Error GoTo READ_ERROR
        clear_process_data()
        ' reset_form blanks the identity and tag fields first, so after a failed command the form
        ' shows empty fields rather than values left from the previous device.
        reset_form()
        Me.Refresh()
        ' ftStatus is tested after each command, and the first result other than FT_OK jumps to
        ' READ_ERROR and skips the rest. The order is device, info, time and date, the profile, TC
        ' and RTD blocks, data, then history.
        Command_READ_HART_DEVICE(dserial, message_data, 1)
        If ftStatus <> FT_ERRORS.FT_OK Then GoTo READ_ERROR
        Command_READ_HART_INFO(dserial, message_data, 1)
        If ftStatus <> FT_ERRORS.FT_OK Then GoTo READ_ERROR
        Command_READ_HART_TIME_DATE(dserial, time_data, 1)
        If ftStatus <> FT_ERRORS.FT_OK Then GoTo READ_ERROR
        ' The profile, TC and RTD blocks are read from &H5500, &H5400 and &H5300;
        ' ToolStripButtonWrite_Click writes each block back to the same address.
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
        ' The editor is filled only after all eight commands return FT_OK, so on this path
        ' config_to_editor works from one complete read.
        config_to_editor()
        ' Passing 1 as sender reuses the button handler, which also refreshes the history panel
        ' before the live values are read.
        ReadLiveData_Click(1, Nothing)
        ' The same revision test config_to_editor applies: the NAMUR option is shown only from
        ' software revision 3 up.
        CheckBoxNamur43.Visible = (hpsSlaveInfo.RevisionInfo.SoftwareRevisionLevel >= 3)
        Warning.Visible = False
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Exit Sub
' On failure the periodic refresh is stopped and CheckTimerState runs before the message; Warning
' keeps the state it had.
READ_ERROR:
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
        ' As in the read, Timer1 is off until one of the two exits turns it on again.
        Timer1.Enabled = False
        TextboxTag.Focus()
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor
        ' Any exception, as well as a non-OK return from the SET and WRITE commands below, jumps
        ' to WRITE_ERROR.
        On Error GoTo WRITE_ERROR
        clear_process_data()
        ' Commits the cell being edited before editor_to_config copies the grid.
        DataGridChannel.EndEdit()
        ' editor_to_config fills the shared records from the controls; the commands below send
        ' those records.
        editor_to_config()
        ' Blocks go out in the order device, data, profile, TC, RTD. The first failure stops the
        ' rest, so blocks sent before it are already on the device when the error message appears.
        If Command_SET_HART_DEVICE(dserial, message_data, 1) <> FT_ERRORS.FT_OK Then GoTo WRITE_ERROR
        If Command_SET_HART_DATA(dserial, 1) <> FT_ERRORS.FT_OK Then GoTo WRITE_ERROR
        If Command_WRITE_HART_SENSOR_DATA(dserial, HART_PROFILE_CONFIG, 1, &H5500) <> FT_ERRORS.FT_OK Then GoTo WRITE_ERROR
        If Command_WRITE_HART_SENSOR_DATA(dserial, HART_TC_CONFIG, 1, &H5400) <> FT_ERRORS.FT_OK Then GoTo WRITE_ERROR
        If Command_WRITE_HART_SENSOR_DATA(dserial, HART_RTD_CONFIG, 1, &H5300) <> FT_ERRORS.FT_OK Then GoTo WRITE_ERROR
        ' The serial number and the final assembly number are written last, by their own routines,
        ' after all five blocks have gone.
        SetSerialNumber_Click(1, Nothing)
        write_final_assembly_number()
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' Hidden only on this success path; WRITE_ERROR shows it instead.
        Warning.Visible = False
        ' Callers that write after a grid load set gridLoad to skip the message.
        If gridLoad = False Then MessageBox.Show("Configuration Successfully Sent To Device")
        Exit Sub
WRITE_ERROR:
        MsgBox("error loading data")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Warning.Visible = True
    End Sub

    ''' <summary>
    ''' Copies the shared device records into the controls. The loading flag is raised around groups
    ''' of updates so that handlers which test it do nothing. Draw_X_Y_Grid_1 runs last, after
    ''' loading is cleared, because it draws nothing while loading is True.
    ''' </summary>
    Private Sub config_to_editor()
        Dim baud_rate_options As UInt32 = 115200000 'get all factors to ensure you can do 5, 4, 3 and 2ms bits ??

        Dim baud_rate_1920k As UInt32 = 1920 * 1000
        Dim baud_rate_32k As UInt32 = 32 * 1000

        Timer1.Enabled = False

        ' TrimEnd(Nothing) strips trailing white space from each text field.
        TextboxTag.Text = message_data.tag.TrimEnd(Nothing)
        TextBoxMessage.Text = message_data.message.TrimEnd(Nothing)
        TextBoxLongTag.Text = message_data.long_tag.TrimEnd(Nothing)
        TextboxDescription.Text = message_data.description.TrimEnd(Nothing)

        TagDateDay.Value = message_data.tag_date.day
        TagDatemonth.Value = message_data.tag_date.month
        ' The year is stored as an offset from the year control's Minimum, so a stored 0 shows the
        ' Minimum; reset_form uses the same base.
        TagDateyear.Value = message_data.tag_date.year + TagDateyear.Minimum

        ' The unique ID is the device type in hex with no padding, followed by each ID byte padded
        ' to two digits. Type &H1A2B with IDs 5, &HC3 and 0 gives 1A2B05C300.
        lblUnqID.Text = Hex(currentLongAddress.ExpandedDeviceType) + Hex(currentLongAddress.DeviceId(0)).PadLeft(2, "0"c) + Hex(currentLongAddress.DeviceId(1)).PadLeft(2, "0"c) + Hex(currentLongAddress.DeviceId(2)).PadLeft(2, "0"c)
        ' The low byte of the expanded device type is shown as the short device ID and the high
        ' byte as the manufacturer ID, so &H1A2B gives 2B and 1A. Masking with &HFF00 first makes
        ' the division by 256 exact.
        lblShortDeviceID.Text = Hex(currentLongAddress.ExpandedDeviceType And &HFFL)
        lblManfID.Text = Hex((currentLongAddress.ExpandedDeviceType And &HFF00) / 256)

        ' These three bytes come from hpsNetmanInfo's slave address, not from currentLongAddress
        ' used above. Values under 16 get a leading zero, so 7 shows as 07 and &HC3 as C3.
        If hpsNetmanInfo.LongSlaveAddress.DeviceId(0) < 16 Then
            lblID_0.Text = "0" + Hex(hpsNetmanInfo.LongSlaveAddress.DeviceId(0))
        Else
            lblID_0.Text = Hex(hpsNetmanInfo.LongSlaveAddress.DeviceId(0))
        End If
        If hpsNetmanInfo.LongSlaveAddress.DeviceId(1) < 16 Then
            lblID_1.Text = "0" + Hex(hpsNetmanInfo.LongSlaveAddress.DeviceId(1))
        Else
            lblID_1.Text = Hex(hpsNetmanInfo.LongSlaveAddress.DeviceId(1))
        End If
        If hpsNetmanInfo.LongSlaveAddress.DeviceId(2) < 16 Then
            lblID_2.Text = "0" + Hex(hpsNetmanInfo.LongSlaveAddress.DeviceId(2))
        Else
            lblID_2.Text = Hex(hpsNetmanInfo.LongSlaveAddress.DeviceId(2))
        End If

        ' For example, manufacturer 1A, short ID 2B and IDs 05, C3 and 00 give 1A - 2B - 05 - C3 -
        ' 00.
        lblUN_ID.Text = lblManfID.Text + " - " + lblShortDeviceID.Text + " - " + lblID_0.Text + " - " + lblID_1.Text + " - " + lblID_2.Text

        lblMaxVar.Text = Number_of_device_variables
        lblConfigChange.Text = configurationChangedCounter

        NoPreAmblesRequest.Text = hpsSlaveInfo.NumOfRequestPreambles ' reuqest preamble for my interface is the same as responce preamble from the interface being emulated
        NoPreAmblesResponce.Text = hpsNetmanInfo.NumOfResponsePreambles

        lblHartVersion.Text = hpsSlaveInfo.RevisionInfo.UniversalCommandDocument.ToString
        lblDevRev.Text = hpsSlaveInfo.RevisionInfo.TransmitterSpecificDocument.ToString
        lblSoftWareRev.Text = hpsSlaveInfo.RevisionInfo.SoftwareRevisionLevel.ToString
        lblHardwareRev.Text = hpsSlaveInfo.RevisionInfo.HardwareRevisionLevel.ToString

        lblextDevStatus.Text = extended_device_status

        ' Only the high byte of each 16-bit ID is shown, so a ManufacturerId of &H1A2B shows as
        ' 1A.
        lblExtdManID.Text = Hex((hpsSlaveInfo.ManufacturerId And &HFF00L) / 256)
        lblExtdDistrID.Text = Hex((hpsSlaveInfo.DistributerId And &HFF00L) / 256)
        lblDeviceProfile.Text = hpsSlaveInfo.DeviceProfile

        FinalAssyNumber.Value = hpsSlaveInfo.AssemblyNumber

        ' Bit 8 (&H100) is cleared before display, so a stored &H0105 shows as 5.
        cboPollingAddress.Value = poll_address And &HFEFF

        ' Address 0 sets bit 2 of deviceMask, sets hart_int(12) to 0 and shows the loop panel. Any
        ' other address clears bit 2 with &HFB, which also drops every bit above 7, and sets
        ' hart_int(12) to 1. The deviceMask test further down picks the loop label from this bit.
        If cboPollingAddress.Value = 0 Then
            deviceMask = deviceMask Or &H4L
            hart_int(12) = 0
            Panel_Loop_output.Visible = True
        Else
            deviceMask = deviceMask And &HFBL
            hart_int(12) = 1
            Panel_Loop_output.Visible = False
        End If

        ' From here, handlers that test loading do nothing. The scaling branches and the loop
        ' label code below clear it partway through, so not every later step runs with it raised.
        loading = True

        filter.Value = hart_float(0)
        Setpoint.Value = hart_float(1)
        SensorOffset.Value = hart_float(2)
        SensorOffset_2.Value = hart_float(12)

        FixedCJ_value.Value = hart_float(5)
        MinLoopCurrent.Value = hart_float(6)
        MaxLoopCurrent.Value = hart_float(7)

        ' A preset output below 3.5 is raised to 3.5 in hart_float itself as well as in the
        ' control; for example, a stored 2.0 becomes 3.5.
        If hart_float(8) < 3.5 Then
            hart_float(8) = 3.5
        End If
        PresetOutputValue.Value = hart_float(8)

        PVLow.Value = hart_float(10)
        PVHigh.Value = hart_float(11)

        ' In hart_int(0), 0 means normal output with the loop range panel and nonzero means preset
        ' output. The same flag is applied again further down, together with its checkbox.
        If hart_int(0) = 0 Then  'Preset or Normal
            Panel_Loop_Range.Visible = True
            PresetOutputValue.Visible = False
        Else
            Panel_Loop_Range.Visible = False
            PresetOutputValue.Visible = True
        End If

        ' config_input_byte(1) picks the scaling mode: 0 means no scaling, 1 linear scaling with
        ' PV units, and any other value the segment profile with its grid. Each branch sets the
        ' three radio buttons with loading raised and clears loading afterwards.
        If HART_PROFILE_CONFIG.config_input_byte(1) = 0 Then
            update_for_PV_signal_load()
            PanelScaling.Visible = False
            PanelSegments.Visible = False
            DataGridChannel.Visible = False
            LblInfoProcessRange.Visible = True
            Lbl_Profile_out_Range.Visible = True
            CboPVUnits.Visible = False
            lblInfoProcessUnits.Visible = False
            loading = True
            ScaleOff.Checked = True
            ScaleOn.Checked = False
            ScalieProfileOn.Checked = False
            loading = False
        ElseIf HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then
            update_for_PV_signal_load()
            PanelScaling.Visible = True
            PanelSegments.Visible = False
            DataGridChannel.Visible = False
            LblInfoProcessRange.Visible = False
            Lbl_Profile_out_Range.Visible = False
            CboPVUnits.Visible = True
            lblInfoProcessUnits.Visible = True
            loading = True
            ScaleOff.Checked = False
            ScaleOn.Checked = True
            ScalieProfileOn.Checked = False
            loading = False
        Else
            update_for_PV_signal_load()
            PanelScaling.Visible = False
            PanelSegments.Visible = True
            DataGridChannel.Visible = True
            LblInfoProcessRange.Visible = False
            Lbl_Profile_out_Range.Visible = False
            CboPVUnits.Visible = True
            lblInfoProcessUnits.Visible = True
            loading = True
            ScaleOff.Checked = False
            ScaleOn.Checked = False
            ScalieProfileOn.Checked = True
            loading = False
        End If

        'Sensor Offset/ Compensation
        If hart_int(1) = 2 Then
            ' hart_int(1) selects the wiring: 2 means 2-wire, 1 means 4-wire, and any other value
            ' 3-wire. Checked takes 0 or 1, converted to False or True. loading is False at this
            ' point, so handlers on these buttons that test it will run.
            RadioButton3Wire.Checked = 0
            RadioButton2Wire.Checked = 1
            RadioButton4Wire.Checked = 0
        ElseIf hart_int(1) = 1 Then
            RadioButton3Wire.Checked = 0
            RadioButton2Wire.Checked = 0
            RadioButton4Wire.Checked = 1
        Else
            RadioButton3Wire.Checked = 1
            RadioButton2Wire.Checked = 0
            RadioButton4Wire.Checked = 0
        End If

        'Sensor Configuration  DONE BELOW IN 1 GO.
        loading = True
        ' A nonzero hart_int(2) means preset input: the sensor panels are hidden and the sensor
        ' readings turn light blue. A value of 0 shows the panels and puts the readings back in
        ' black.
        If hart_int(2) = 0 Then
            PresetInput.Checked = 0
            PanelSensorConfig.Visible = True
            lblsensorrange_profile.Visible = True
            PanelSensorSelect.Visible = True
            SensorA.ForeColor = Color.Black   'is grey when not visible it is set to grey in the initialise form
            SensorB.ForeColor = Color.Black   'is grey when not visible it is set to grey in the initialise form
        Else
            PresetInput.Checked = 1
            PanelSensorConfig.Visible = False
            lblsensorrange_profile.Visible = False
            PanelSensorSelect.Visible = False
            SensorA.ForeColor = Color.FromArgb(167, 205, 248)
            SensorB.ForeColor = Color.FromArgb(167, 205, 248)
        End If

        SensorA_Fail.Value = hart_float(3)
        SensorB_fail.Value = hart_float(4)
        ' The loop label follows bit 2 of deviceMask as set above from the polling address.
        ' loading is cleared after the label is set, so the steps that follow run with it False.
        If (deviceMask And &H4L) <> 0 Then
            loading = True
            lblLoopEnabled.Text = "Poll Address = 0, Loop Active"
            loading = False
            Panel_Loop_output.Visible = True
        Else
            loading = True
            lblLoopEnabled.Text = "Poll Address > 0, Loop off"
            loading = False
            Panel_Loop_output.Visible = False
        End If

        ' In hart_int(4), 0 means automatic cold junction and nonzero means fixed, with the fixed
        ' value control shown.
        If hart_int(4) = 0 Then
            RadioButtonCJAuto.Checked = 1
            FixedCJ_value.Visible = False
        Else
            RadioButtonCJFixed.Checked = 1
            FixedCJ_value.Visible = True
        End If

        ' Repeats the hart_int(0) panel choice made above and also sets the preset checkbox to
        ' match.
        If hart_int(0) = 1 Then
            PresetOutputcheckBox.Checked = 1
            Panel_Loop_Range.Visible = False
            PresetOutputValue.Visible = True
        Else
            PresetOutputcheckBox.Checked = 0
            Panel_Loop_Range.Visible = True
            PresetOutputValue.Visible = False
        End If

        ' Namur
        If hart_int(10) = 1 Then
            ' Only a value of exactly 1 ticks NAMUR 43; any other value clears it.
            CheckBoxNamur43.Checked = 1
        Else
            CheckBoxNamur43.Checked = 0
        End If

        ' The NAMUR checkbox is shown only for devices reporting software revision 3 or higher.
        If hpsSlaveInfo.RevisionInfo.SoftwareRevisionLevel >= 3 Then
            CheckBoxNamur43.Visible = True
        Else
            CheckBoxNamur43.Visible = False
        End If

        loading = True
        ' hart_int(5) is used directly as the index into the sensor list, so it must be less than
        ' the list's item count, or setting SelectedIndex throws. loading is raised around it so
        ' the selection handler ignores the change.
        CboSelectSensor.SelectedIndex = hart_int(5)
        loading = False

        ' Only a value of exactly 1 counts as write-protected; it is shown ticked and in red.
        If hart_int(15) = 1 Then
            WriteProtect.Checked = 1
            WriteProtect.ForeColor = Color.Red
        Else
            WriteProtect.Checked = 0
            WriteProtect.ForeColor = Color.Black
        End If

        device_status = hart_int(7)

        'should be more low accuracy but more resolution. loop should hit about 50ppm if accurate.
        TrimOutLow.Value = Format(loopCurrentTrimPoint.lowerActual, "#0.000")
        ' Both trim points show the actual loop current to three decimals. Each Applied mark
        ' appears when the trim value differs from the actual one; for example, a low actual of
        ' 4.000 with a low trim of 4.012 shows LowTrimApplied.
        TrimOutHigh.Value = Format(loopCurrentTrimPoint.upperActual, "#0.000")
        If loopCurrentTrimPoint.lowerTrim = loopCurrentTrimPoint.lowerActual Then
            LowTrimApplied.Visible = False
        Else
            LowTrimApplied.Visible = True
        End If
        If loopCurrentTrimPoint.upperActual = loopCurrentTrimPoint.upperTrim Then
            HighTrimApplied.Visible = False
        Else
            HighTrimApplied.Visible = True
        End If

        ' Static, so one ToolTip is created on the first call and reused by every later call; each
        ' lamp's tip is replaced rather than added to a new ToolTip.
        Static tt As New ToolTip()

        'Status Byte
        CfgChangeCount.Text = configurationChangedCounter
        ' Each field device status flag is tested with And, then compared to the flag, so every
        ' bit of that flag must be set for its lamp to show ON. Each lamp gets a matching ON or
        ' OFF tip.
        If (hpsSlaveInfo.FieldDeviceStatus And FIELD_DEVICE_STATUS.NonPVOutOfLimit) = FIELD_DEVICE_STATUS.NonPVOutOfLimit Then
            DevStaBit0PicBox.Image = My.Resources.stateon
            tt.SetToolTip(DevStaBit0PicBox, "ON")
        Else
            DevStaBit0PicBox.Image = My.Resources.stateoff
            tt.SetToolTip(DevStaBit0PicBox, "OFF")
        End If
        If (hpsSlaveInfo.FieldDeviceStatus And FIELD_DEVICE_STATUS.LoopCurrentSaturated) = FIELD_DEVICE_STATUS.LoopCurrentSaturated Then
            DevStaBit1PicBox.Image = My.Resources.stateon
            tt.SetToolTip(DevStaBit1PicBox, "ON")
        Else
            DevStaBit1PicBox.Image = My.Resources.stateoff
            tt.SetToolTip(DevStaBit1PicBox, "OFF")
        End If

        If (hpsSlaveInfo.FieldDeviceStatus And FIELD_DEVICE_STATUS.MoreStatusAvailable) = FIELD_DEVICE_STATUS.MoreStatusAvailable Then
            DevStaBit2PicBox.Image = My.Resources.stateon
            tt.SetToolTip(DevStaBit2PicBox, "ON")
        Else
            DevStaBit2PicBox.Image = My.Resources.stateoff
            tt.SetToolTip(DevStaBit2PicBox, "OFF")
        End If


        If (hpsSlaveInfo.FieldDeviceStatus And FIELD_DEVICE_STATUS.FatalSensorFailure) = FIELD_DEVICE_STATUS.FatalSensorFailure Then
            DevStaBit3PicBox.Image = My.Resources.stateon
            tt.SetToolTip(DevStaBit3PicBox, "ON")
        Else
            DevStaBit3PicBox.Image = My.Resources.stateoff
            tt.SetToolTip(DevStaBit3PicBox, "OFF")
        End If
        If (hpsSlaveInfo.FieldDeviceStatus And FIELD_DEVICE_STATUS.HardwareFailure) = FIELD_DEVICE_STATUS.HardwareFailure Then
            DevStaBit4PicBox.Image = My.Resources.stateon
            tt.SetToolTip(DevStaBit4PicBox, "ON")
        Else
            DevStaBit4PicBox.Image = My.Resources.stateoff
            tt.SetToolTip(DevStaBit4PicBox, "OFF")
        End If
        If (hpsSlaveInfo.FieldDeviceStatus And FIELD_DEVICE_STATUS.DeviceConfigChanged) = FIELD_DEVICE_STATUS.DeviceConfigChanged Then
            DevStaBit5PicBox.Image = My.Resources.stateon
            tt.SetToolTip(DevStaBit5PicBox, "ON")
        Else
            DevStaBit5PicBox.Image = My.Resources.stateoff
            tt.SetToolTip(DevStaBit5PicBox, "OFF")
        End If

        If (hpsSlaveInfo.FieldDeviceStatus And FIELD_DEVICE_STATUS.ColdStart) = FIELD_DEVICE_STATUS.ColdStart Then
            DevStaBit6PicBox.Image = My.Resources.stateon
            tt.SetToolTip(DevStaBit6PicBox, "ON")
        Else
            DevStaBit6PicBox.Image = My.Resources.stateoff
            tt.SetToolTip(DevStaBit6PicBox, "OFF")
        End If
        If (hpsSlaveInfo.FieldDeviceStatus And FIELD_DEVICE_STATUS.NonPvOutOfLimits) = FIELD_DEVICE_STATUS.NonPvOutOfLimits Then
            DevStaBit7PicBox.Image = My.Resources.stateon
            tt.SetToolTip(DevStaBit7PicBox, "ON")
        Else
            DevStaBit7PicBox.Image = My.Resources.stateoff
            tt.SetToolTip(DevStaBit7PicBox, "OFF")
        End If
        'step through the bits in turn
        If (extended_device_status >> 0) And &H1 Then
            ' Each of extended status bits 0 to 4 is shifted down and masked with 1, and any
            ' nonzero result counts as True; a value of &H5 lights the lamps for bits 0 and 2.
            EXDevStaBit0PicBox.Image = My.Resources.stateon
            tt.SetToolTip(EXDevStaBit0PicBox, "ON")
        Else
            EXDevStaBit0PicBox.Image = My.Resources.stateoff
            tt.SetToolTip(EXDevStaBit0PicBox, "OFF")
        End If
        If (extended_device_status >> 1) And &H1 Then
            EXDevStaBit1PicBox.Image = My.Resources.stateon
            tt.SetToolTip(EXDevStaBit1PicBox, "ON")
        Else
            EXDevStaBit1PicBox.Image = My.Resources.stateoff
            tt.SetToolTip(EXDevStaBit1PicBox, "OFF")
        End If
        If (extended_device_status >> 2) And &H1 Then
            EXDevStaBit2PicBox.Image = My.Resources.stateon
            tt.SetToolTip(EXDevStaBit2PicBox, "ON")
        Else
            EXDevStaBit2PicBox.Image = My.Resources.stateoff
            tt.SetToolTip(EXDevStaBit2PicBox, "OFF")
        End If
        If (extended_device_status >> 3) And &H1 Then
            EXDevStaBit3PicBox.Image = My.Resources.stateon
            tt.SetToolTip(EXDevStaBit3PicBox, "ON")
        Else
            EXDevStaBit3PicBox.Image = My.Resources.stateoff
            tt.SetToolTip(EXDevStaBit3PicBox, "OFF")
        End If
        If (extended_device_status >> 4) And &H1 Then
            EXDevStaBit4PicBox.Image = My.Resources.stateon
            tt.SetToolTip(EXDevStaBit4PicBox, "ON")
        Else
            EXDevStaBit4PicBox.Image = My.Resources.stateoff
            tt.SetToolTip(EXDevStaBit4PicBox, "OFF")
        End If

        ' X_Y_Table builds one grid row per segment from this same byte.
        segments.Value = HART_PROFILE_CONFIG.config_input_byte(2)

        loading = False

        ' Must follow loading = False, because Draw_X_Y_Grid_1 does nothing while loading is True.
        Draw_X_Y_Grid_1()

        Timer1.Enabled = True

    End Sub

    ''' <summary>
    ''' Blanks the identity and tag fields before a read. The date goes back to day 1, month 1 at
    ''' the year control's base, and the polling address to 0.
    ''' </summary>
    Private Sub reset_form()
        TextboxTag.Text = ""
        TextBoxMessage.Text = ""
        TextBoxLongTag.Text = ""
        TextboxDescription.Text = ""

        TagDateDay.Value = 1
        TagDatemonth.Value = 1
        TagDateyear.Value = TagDateyear.Minimum

        lblManfID.Text = ""
        NoPreAmblesRequest.Text = ""
        NoPreAmblesResponce.Text = ""
        lblHartVersion.Text = ""
        lblDevRev.Text = ""
        lblSoftWareRev.Text = ""
        lblShortDeviceID.Text = ""
        lblUnqID.Text = ""
        lblID_0.Text = ""
        lblID_1.Text = ""
        lblID_2.Text = ""
        lblHardwareRev.Text = ""
        lblMaxVar.Text = ""
        lblConfigChange.Text = ""

        lblextDevStatus.Text = ""

        lblExtdManID.Text = ""
        lblExtdDistrID.Text = ""
        lblDeviceProfile.Text = ""
        FinalAssyNumber.Value = 0

        cboPollingAddress.Value = 0

        clear_process_data()
    End Sub

    ''' <summary>
    ''' Rebinds the profile grid to a fresh X_Y_Table and styles it. It does nothing while loading
    ''' is True, so config_to_editor and calculate_lin_profile call it only after their updates.
    ''' </summary>
    Sub Draw_X_Y_Grid_1() 'a duplication from top of form code see Transmitter Pv should be added //2/(orig)3 as a Function call
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '1 Check that system has loaded.
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        If loading = False Then
            'without a checkpoint it appears to loop upto the first datarecord down the second.
            'it also appeared to carry on the polynomial scaling current range to 2mA when I already was at 4mA.

            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            '2 Set up Datagrid display and access values for Input OutputGrid
            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

            Dim oldHeaderFont As Font = DataGridChannel.ColumnHeadersDefaultCellStyle.Font
            ' A new header font is created on each call. The old one is disposed unless it is the
            ' panel's font, the grid's font or the default cell style's font, which other controls
            ' still use.
            DataGridChannel.ColumnHeadersDefaultCellStyle.Font = New Font(PanelProfile.Font, FontStyle.Regular)
            If oldHeaderFont IsNot Nothing AndAlso oldHeaderFont IsNot PanelProfile.Font AndAlso oldHeaderFont IsNot DataGridChannel.Font AndAlso oldHeaderFont IsNot DataGridChannel.DefaultCellStyle.Font Then oldHeaderFont.Dispose()
            ' A new table replaces the bound one, so the grid shows HART_PROFILE_CONFIG as it
            ' stands at this call.
            DataGridChannel.DataSource = X_Y_Table()

            DataGridChannel.Columns(0).Width = 60
            DataGridChannel.Columns(0).DefaultCellStyle.ForeColor = System.Drawing.Color.Blue

            DataGridChannel.Columns(1).Width = 140
            DataGridChannel.Columns(1).DefaultCellStyle.ForeColor = System.Drawing.Color.Crimson

            ' Sorted ascending on the input column, so breakpoints are listed in input order
            ' whatever their order in fp.
            DataGridChannel.Sort(DataGridChannel.Columns(0), System.ComponentModel.ListSortDirection.Ascending)

        End If

    End Sub

    ''' <summary>
    ''' Turns the user's linear scaling into a four-point profile in HART_PROFILE_CONFIG. A line
    ''' through (ProfileInLo, ProfileOutLo) and (ProfileInHi, ProfileOutHi) is extended to the
    ''' profile's full input range. The method returns at once when config_input_byte(1) is 2.
    ''' </summary>
    Private Sub calculate_lin_profile()
        If HART_PROFILE_CONFIG.config_input_byte(1) = 2 Then    'log linear - not relevant to a profile in
            Exit Sub
        End If

        Dim input_lin_gradient As Decimal
        Dim profile_to_use As Byte = hart_int(5)
        user_in_low = ProfileInLo.Value
        user_in_high = ProfileInHi.Value
        user_out_low = ProfileOutLo.Value
        user_out_high = ProfileOutHi.Value
        ' Equal input ends would make the gradient below a division by zero, so the profile is
        ' left unchanged.
        If user_in_high = user_in_low Then Exit Sub

        'clear fp
        For i = 0 To 43
            HART_PROFILE_CONFIG.fp(i) = 0
        Next
        'add the input low and high to the profile data
        input_lin_gradient = (user_out_high - user_out_low) / (user_in_high - user_in_low)

        ' The four breakpoints are the profile minimum and maximum, each extrapolated along the
        ' user line, with the user's two points in between. Every value is rounded to two decimals
        ' through Format before it is stored.
        HART_PROFILE_CONFIG.fp(0) = Format(profile_in_min, "####0.00")
        HART_PROFILE_CONFIG.fp(1) = Format(((profile_in_min - user_in_low) * input_lin_gradient) + (user_out_low), "####0.00")
        HART_PROFILE_CONFIG.fp(2) = Format(user_in_low, "####0.00")
        HART_PROFILE_CONFIG.fp(3) = Format(user_out_low, "####0.00")
        HART_PROFILE_CONFIG.fp(4) = Format(user_in_high, "####0.00")
        HART_PROFILE_CONFIG.fp(5) = Format(user_out_high, "####0.00")
        HART_PROFILE_CONFIG.fp(6) = Format(profile_in_max, "####0.00")
        HART_PROFILE_CONFIG.fp(7) = Format(((profile_in_max - user_in_low) * input_lin_gradient) + (user_out_low), "####0.00")

        For i = 8 To 43
            HART_PROFILE_CONFIG.fp(i) = 0
        Next
        get_PV_units()
        HART_PROFILE_CONFIG.units = PV_units
        ' The input range and the extrapolated outputs at both ends are also stored as the
        ' profile's range floats.
        HART_PROFILE_CONFIG.config_input_float(0) = Format(profile_in_min, "####0.00")
        HART_PROFILE_CONFIG.config_input_float(1) = Format(profile_in_max, "####0.00")
        HART_PROFILE_CONFIG.config_input_float(2) = HART_PROFILE_CONFIG.fp(1)
        HART_PROFILE_CONFIG.config_input_float(3) = HART_PROFILE_CONFIG.fp(7)

        ' Four segments match the four points above, because X_Y_Table reads config_input_byte(2)
        ' input and PV pairs from fp.
        HART_PROFILE_CONFIG.config_input_byte(0) = 1
        HART_PROFILE_CONFIG.config_input_byte(2) = 4
        HART_PROFILE_CONFIG.config_input_byte(3) = CboPVUnits.SelectedIndex

        get_PV_units()
        lblPVUnits.Text = PV_units   'uni_pv
        segments.Value = 4
        lblPV_Out_Range_Units.Text = PV_units  'units
        ' This overwrites the line above, so the units label shows the selected combo text.
        lblPV_Out_Range_Units.Text = CboPVUnits.SelectedItem.ToString
        Draw_X_Y_Grid_1()
    End Sub

    ''' <summary>
    ''' Clears the live labels, then stores the selected PV units index in config_input_byte(3) and
    ''' its name in PV_units.
    ''' </summary>
    Private Sub get_PV_units()
        Dim i As Integer
        clear_process_data()
        i = CboPVUnits.SelectedIndex
        HART_PROFILE_CONFIG.config_input_byte(3) = CboPVUnits.SelectedIndex
        PV_units = Convert_to_PV_units(i)

    End Sub

    ''' <summary>
    ''' Sends only the HART data block, and only while connection is True. The device, profile, TC
    ''' and RTD blocks are not sent, and a failure shows a message and nothing more.
    ''' </summary>
    Private Sub update_hart_data()
        Dim ft_error_code As FT_ERRORS
        If connection = True Then
            Timer1.Enabled = False 'Stop any communications with the Device (as well as any reads)
            Me.Refresh()
            Me.Cursor = Cursors.WaitCursor
            TextboxTag.Focus()
            clear_process_data()
            editor_to_config()
            ft_error_code = Command_SET_HART_DATA(dserial, 1)
            If ft_error_code = FT_ERRORS.FT_OK Then
            Else
                MessageBox.Show("Operation did not work")
            End If
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Runs on each change of the low PV limit while not loading. First it sets the range of both
    ''' limit controls from the scaling mode: the profile's full input range with no scaling, the
    ''' scaled output range with linear scaling, or the span of the table's PV column with segment
    ''' scaling. Then it repairs a zero span and shows Warning.
    ''' </summary>
    Private Sub PVLow_ValueChanged(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles PVLow.ValueChanged
        Dim row As DataGridViewRow
        If loading = False Then
            If ScaleOff.Checked = True Then
                PVLow.Minimum = profile_in_min
                PVLow.Maximum = profile_in_max
                PVHigh.Minimum = profile_in_min
                PVHigh.Maximum = profile_in_max
            ElseIf ScaleOn.Checked = True Then
                ' Whichever of ProfileOutLo and ProfileOutHi is smaller becomes the Minimum, so a
                ' reversed output range such as 100 to 0 still gives limits of 0 to 100.
                If ProfileOutLo.Value < ProfileOutHi.Value Then
                    PVLow.Minimum = ProfileOutLo.Value
                    PVHigh.Minimum = ProfileOutLo.Value
                    PVHigh.Maximum = ProfileOutHi.Value
                    PVLow.Maximum = ProfileOutHi.Value
                Else
                    PVLow.Minimum = ProfileOutHi.Value
                    PVHigh.Minimum = ProfileOutHi.Value
                    PVHigh.Maximum = ProfileOutLo.Value
                    PVLow.Maximum = ProfileOutLo.Value
                End If
            ElseIf ScalieProfileOn.Checked = True Then
                ' Column 1 of the profile table sets the allowed limit range. MaxValProfile and
                ' MinValProfile are recalculated from the rows on each call.
                Dim firstVal As Boolean = True
                For Each row In DataGridChannel.Rows
                    If Not IsNumeric(row.Cells(1).Value) Then Continue For
                    ' firstVal lets the first numeric row seed both bounds. Rows 0, 250 and 500
                    ' give limits of 0 to 500, and with no numeric rows the previous MaxValProfile
                    ' and MinValProfile are kept.
                    If firstVal OrElse row.Cells(1).Value > MaxValProfile Then
                        MaxValProfile = row.Cells(1).Value
                    End If
                    If firstVal OrElse row.Cells(1).Value < MinValProfile Then
                        MinValProfile = row.Cells(1).Value
                    End If
                    firstVal = False
                Next
                PVLow.Minimum = MinValProfile
                PVLow.Maximum = MaxValProfile
                PVHigh.Minimum = MinValProfile
                PVHigh.Maximum = MaxValProfile
            End If
            ' Zero-span repair. If both limits sit at the bottom of the range, High moves up by 1
            ' (range 0..100 with both at 0 gives Low 0, High 1).
            ' At the top, Low drops by 1 with no message. Otherwise High is put one above Low.
            ' Each of these assignments raises the ValueChanged handlers again.
            If (PVLow.Value = PVHigh.Value) And (PVHigh.Value = PVLow.Minimum) Then
                MessageBox.Show("Your span will be zero, please enter span > 0")
                PVHigh.Value = PVLow.Minimum + 1
            ElseIf (PVLow.Value = PVHigh.Value) And (PVHigh.Value = PVLow.Maximum) Then
                PVLow.Value = PVLow.Maximum - 1
            ElseIf PVHigh.Value = PVLow.Value Then
                PVHigh.Value = PVLow.Value + 1
                MessageBox.Show("Your span will be zero, please enter span > 0")
            End If
            ' Warning is shown after any limit change; a good read or write hides it again.
            Warning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Mirror of PVLow_ValueChanged for the high limit. Both controls get the same Minimum and
    ''' Maximum, so the repair below reaches the same result from either side.
    ''' </summary>
    Private Sub PVHigh_ValueChanged(ByVal sender As System.Object, _
       ByVal e As System.EventArgs) Handles PVHigh.ValueChanged
        Dim row As DataGridViewRow
        If loading = False Then
            If ScaleOff.Checked = True Then
                PVLow.Minimum = profile_in_min
                PVLow.Maximum = profile_in_max
                PVHigh.Minimum = profile_in_min
                PVHigh.Maximum = profile_in_max
            ElseIf ScaleOn.Checked = True Then
                If ProfileOutLo.Value < ProfileOutHi.Value Then
                    PVLow.Minimum = ProfileOutLo.Value
                    PVHigh.Minimum = ProfileOutLo.Value
                    PVHigh.Maximum = ProfileOutHi.Value
                    PVLow.Maximum = ProfileOutHi.Value
                Else
                    PVLow.Minimum = ProfileOutHi.Value
                    PVHigh.Minimum = ProfileOutHi.Value
                    PVHigh.Maximum = ProfileOutLo.Value
                    PVLow.Maximum = ProfileOutLo.Value
                End If
            ElseIf ScalieProfileOn.Checked = True Then
                Dim firstVal As Boolean = True
                For Each row In DataGridChannel.Rows
                    If Not IsNumeric(row.Cells(1).Value) Then Continue For
                    If firstVal OrElse row.Cells(1).Value > MaxValProfile Then
                        MaxValProfile = row.Cells(1).Value
                    End If
                    If firstVal OrElse row.Cells(1).Value < MinValProfile Then
                        MinValProfile = row.Cells(1).Value
                    End If
                    firstVal = False
                Next
                PVLow.Minimum = MinValProfile
                PVLow.Maximum = MaxValProfile
                PVHigh.Minimum = MinValProfile
                PVHigh.Maximum = MaxValProfile
            End If
            ' The same repair seen from High. At the bottom High becomes Minimum + 1. At the top
            ' Low becomes Maximum - 1. Otherwise High is set to Low + 1.
            If (PVHigh.Value = PVLow.Value) And (PVLow.Value = PVHigh.Minimum) Then
                MessageBox.Show("Your span will be zero, please enter span > 0")
                PVHigh.Value = PVHigh.Minimum + 1
            ElseIf (PVHigh.Value = PVLow.Value) And (PVLow.Value = PVHigh.Maximum) Then
                PVLow.Value = PVHigh.Maximum - 1
            ElseIf PVHigh.Value = PVLow.Value Then
                PVHigh.Value = PVLow.Value + 1
                MessageBox.Show("Your span will be zero, please enter span > 0")
            End If
            ' As with the low limit, Warning is shown until a good read or write.
            Warning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Reads the device history and fills the PV extremes, the operating times, the wire and ADC
    ''' errors, and the calibration fields.
    ''' </summary>
    Private Sub ButtonReadHistory_Click(ByVal sender As System.Object, _
          ByVal e As System.EventArgs) Handles ButtonReadHistory.Click
        ' On an exception, err1 shows its message and Resume Next continues with the statement
        ' after the one that failed, so the fields after that point are still filled.
        On Error GoTo err1
        Timer1.Enabled = False 'Stop any communications with the Device (as well as any reads)
        Me.Cursor = Cursors.WaitCursor
        Dim ft_error_code As FT_ERRORS
        ft_error_code = Command_READ_HART_HISTORY(dserial, 1)
        ' A non-OK history read stops the periodic refresh and leaves all the history fields as
        ' they were.
        If ft_error_code <> FT_ERRORS.FT_OK Then
            ReadRefreshTimer.Enabled = False
            CheckTimerState()
            MsgBox("Error reading History")

            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        TxtMaxPV.Text = Max_PV
        TxtMinPV.Text = Min_PV
        Dim days As Long = 0
        Dim hours As Long = 0
        Dim minutes As Long = 0
        Dim seconds As Long = 0
        Dim yrs As Long = 0

        ' Seconds are split into 365-day years of 31,536,000 s, days of 86,400 s, hours of 3,600
        ' s, then minutes. For example, 31,626,061 s gives 1 year, 1 day, 1 hour, 1 minute and 1
        ' second.
        yrs += (Total_Operation_time) \ &H1E13380
        seconds = Total_Operation_time - (yrs * &H1E13380)

        days += seconds \ &H15180
        seconds = seconds - days * &H15180

        hours += seconds \ &HE10
        seconds = seconds - hours * &HE10

        minutes += seconds \ 60
        seconds = seconds - (minutes * 60)

        TxtTotalOperationTime.Text = "Years " & Format(yrs, "00") & " ; Days " & Format(days, "000") & " ; Hours " & Format(hours, "00") & " ; Mins " & Format(minutes, "00") & " ; Secs " & Format(seconds, "00")
        ' The counters are zeroed because each one is added to, not assigned, before the second
        ' split.
        days = 0
        yrs = 0
        seconds = 0
        minutes = 0
        hours = 0
        yrs += (operation_time) \ &H1E13380

        seconds = operation_time - (yrs * &H1E13380)

        days += seconds \ &H15180
        seconds = seconds - days * &H15180

        hours += seconds \ &HE10
        seconds = seconds - hours * &HE10

        minutes += seconds \ 60
        seconds = seconds - (minutes * 60)



        TxtOperationTime.Text = "Years " & Format(yrs, "00") & " ; Days " & Format(days, "000") & " ; Hours " & Format(hours, "00") & " ; Mins " & Format(minutes, "00") & " ; Secs " & Format(seconds, "00")
        ' logged_PV_units is turned into a name by the same conversion get_PV_units uses.
        lblHistoryUnits.Text = "PV units = " & Convert_to_PV_units(logged_PV_units)
        Dim temp_error_string As String = ""
        ' Any of bits &H10, &H20, &H40 or &H80 gives the single text WIRE ERROR. Bits &H20, &H40
        ' and &H80 also set terms36, terms4 and terms5 to True.
        If (diagnostics_error And &H10UL) = &H10UL Then temp_error_string = "WIRE ERROR"
        If (diagnostics_error And &H20UL) <> 0 Then
            temp_error_string = "WIRE ERROR"
            terms36 = True
        End If
        If (diagnostics_error And &H40UL) <> 0 Then
            temp_error_string = "WIRE ERROR"
            terms4 = True
        End If
        If (diagnostics_error And &H80UL) <> 0 Then
            temp_error_string = "WIRE ERROR"
            terms5 = True
        End If
        lblSensorWireError.Text = ""
        ' The label turns yellow when there is any error text and AliceBlue when there is none.
        If temp_error_string = "" Then lblSensorWireError.BackColor = System.Drawing.Color.AliceBlue Else lblSensorWireError.BackColor = System.Drawing.Color.Yellow
        lblSensorWireError.Text = temp_error_string
        temp_error_string = ""
        ' The first bit replaces the text and later bits append to it, so ADC_error = &H5 gives
        ' "(No Loop or ADC) (ADC crc) " on a yellow box. With no bits set the box is empty and
        ' AliceBlue.
        If (ADC_error And &H1UL) = &H1UL Then temp_error_string = "(No Loop or ADC) "
        If (ADC_error And &H2UL) = &H2UL Then temp_error_string += "(ADC) "
        If (ADC_error And &H4UL) = &H4UL Then temp_error_string += "(ADC crc) "
        If (ADC_error And &H8UL) = &H8UL Then temp_error_string += "(ADC timeout) "
        txtLoopAdcError.Text = ""
        If temp_error_string = "" Then txtLoopAdcError.BackColor = System.Drawing.Color.AliceBlue Else txtLoopAdcError.BackColor = System.Drawing.Color.Yellow
        txtLoopAdcError.Text = temp_error_string

        ' The serial number and calibration details come from the same history read.
        lblSerialNumber_1.Value = Serial_Number
        ' loading is raised so handlers that test it ignore the calibration text being set.
        loading = True
        LblCalDate.Text = calibration_date
        txtCalCertNumber.Text = calibration_cert
        txtCalBy.Text = cal_by
        loading = False
        Timer1.Enabled = True
        Operating_time_from_manufacture = TxtTotalOperationTime.Text
        Operating_time = TxtOperationTime.Text
        Me.Cursor = Cursors.Default
        Exit Sub
err1:
        MsgBox("Error reading calibration")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Binds the logged chart table and colours each log column by its status row. Off and OK
    ''' columns are black on white, with OK's status text blanked; any other status, such as "!!!",
    ''' is marked MistyRose. Column 0 holds the row labels and is skipped.
    ''' </summary>
    Sub Draw_X_Y_log()
        Dim I As Integer
        Dim alarm As Boolean = False
        DataGrid.DataSource = Nothing
        DataGrid.DataSource = X_Y_Table1_log()
        DataGrid.Visible = True
        ' Rows 0 to 3 always exist, because X_Y_Table1_log adds all four rows before filling any
        ' column.
        For I = 1 To DataGrid.ColumnCount - 1
            If CStr(DataGrid.Rows(0).Cells(I).Value) = "Off" Then
                DataGrid.Rows(0).Cells(I).Style.ForeColor = System.Drawing.Color.Black
                DataGrid.Rows(0).Cells(I).Style.BackColor = System.Drawing.Color.White
                DataGrid.Rows(1).Cells(I).Style.ForeColor = System.Drawing.Color.Black
                DataGrid.Rows(1).Cells(I).Style.BackColor = System.Drawing.Color.White
                DataGrid.Rows(2).Cells(I).Style.ForeColor = System.Drawing.Color.Black
                DataGrid.Rows(2).Cells(I).Style.BackColor = System.Drawing.Color.White
                DataGrid.Rows(3).Cells(I).Style.ForeColor = System.Drawing.Color.Black
                DataGrid.Rows(3).Cells(I).Style.BackColor = System.Drawing.Color.White
                alarm = True
            ElseIf CStr(DataGrid.Rows(0).Cells(I).Value) = "OK" Then
                DataGrid.Rows(0).Cells(I).Style.ForeColor = System.Drawing.Color.Black
                DataGrid.Rows(0).Cells(I).Style.BackColor = System.Drawing.Color.White
                DataGrid.Rows(1).Cells(I).Style.ForeColor = System.Drawing.Color.Black
                DataGrid.Rows(1).Cells(I).Style.BackColor = System.Drawing.Color.White
                DataGrid.Rows(2).Cells(I).Style.ForeColor = System.Drawing.Color.Black
                DataGrid.Rows(2).Cells(I).Style.BackColor = System.Drawing.Color.White
                DataGrid.Rows(3).Cells(I).Style.ForeColor = System.Drawing.Color.Black
                DataGrid.Rows(3).Cells(I).Style.BackColor = System.Drawing.Color.White
                DataGrid.Rows(0).Cells(I).Value = ""
            Else
                DataGrid.Rows(0).Cells(I).Style.ForeColor = System.Drawing.Color.Black
                DataGrid.Rows(0).Cells(I).Style.BackColor = System.Drawing.Color.MistyRose
                DataGrid.Rows(1).Cells(I).Style.ForeColor = System.Drawing.Color.Black
                DataGrid.Rows(1).Cells(I).Style.BackColor = System.Drawing.Color.MistyRose
                DataGrid.Rows(2).Cells(I).Style.ForeColor = System.Drawing.Color.Black
                DataGrid.Rows(2).Cells(I).Style.BackColor = System.Drawing.Color.MistyRose
                DataGrid.Rows(3).Cells(I).Style.ForeColor = System.Drawing.Color.Black
                DataGrid.Rows(3).Cells(I).Style.BackColor = System.Drawing.Color.MistyRose
            End If
        Next
    End Sub

    ''' <summary>
    ''' Reads history, then the channel process data, and shows each live reading formatted for the
    ''' selected sensor type. Any error or non-OK status goes to skip, which only restores the timer
    ''' and the cursor.
    ''' </summary>
    Private Sub ReadLiveData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadLiveData.Click

        Me.ActiveControl = Nothing
        Timer1.Enabled = False

        Cursor = Cursors.WaitCursor
        On Error GoTo skip
        ' History is read first. That handler turns Timer1 back on when it finishes, so the timer
        ' is already running again during the process read below.
        ButtonReadHistory_Click(1, Nothing)

        Dim ft_Status As FT_ERRORS


        ' A non-OK result leaves every label as it was and goes to skip.
        ft_Status = Command_READ_HART_CHANNEL_PROCESS(dserial, MY_HART_PROCESS_DATA, 1)

        If ft_Status <> FT_ERRORS.FT_OK Then
            GoTo skip

        End If


        ' Element 16 must be 0 for the readings to be shown; any other value clears the labels and
        ' shows Loop Off in SensorA.
        If (MY_HART_PROCESS_DATA.HART_PROCESS_DATA(16) = 0) Then

            Me.clear_process_data()

            ' hart_int(5) sets the decimals: 0 gives two, 1 gives one, 15 gives three for readings
            ' from -200 up to but not including 200 and one beyond that, and all others one.
            ' Data_1 and Data_2 keep the same text without units.
            If hart_int(5) = 0 Then
                ProfileIn.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "###0.00") & " " & profile_input_Units
                SensorA.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(14), "###0.00") & " " & profile_input_Units
                SensorB.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.00") & " " & profile_input_Units
                Data_1 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "####0.00")
                PV_value.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "###0.00") & " " & PV_units
                Data_2 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "####0.00")
            ElseIf hart_int(5) = 1 Then
                ProfileIn.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "###0.0") & " " & profile_input_Units
                SensorA.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(14), "###0.0") & " " & profile_input_Units
                SensorB.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.0") & " " & profile_input_Units
                Data_1 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "####0.0")
                PV_value.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "###0.0") & " " & PV_units
                Data_2 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "####0.0")
            ElseIf hart_int(5) = 15 Then 'RTD 4 - 20mA, 1 200m
                'standard sensor a and b so 3 decimal places
                If Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(14), "###0.000") >= -200 And Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(14), "###0.000") < 200 Then
                    ProfileIn.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "###0.000") & " " & profile_input_Units
                    SensorA.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(14), "###0.000") & " " & profile_input_Units
                    Data_1 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "####0.000")
                    PV_value.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "###0.000") & " " & PV_units
                    Data_2 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "####0.000")
                Else
                    ProfileIn.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "###0.0") & " " & profile_input_Units
                    SensorA.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(14), "###0.0") & " " & profile_input_Units
                    Data_1 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "####0.0")
                    PV_value.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "###0.0") & " " & PV_units
                    Data_2 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "####0.0")
                End If

                ' Format returns text, which is converted back to a number for the range test:
                ' 123.4567 becomes 123.457 and keeps three decimals, while 250.1 falls outside the
                ' range and gets one.
                If Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.000") >= -200 And Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.000") < 200 Then
                    SensorB.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.000") & " " & profile_input_Units
                Else
                    SensorB.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.0") & " " & profile_input_Units
                End If

            ElseIf hart_int(5) = 15 Then 'RTD 20 - 4mA
                ProfileIn.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "###0.0") & " " & profile_input_Units
                SensorA.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(14), "###0.0") & " " & profile_input_Units
                SensorB.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.0") & " " & profile_input_Units
                Data_1 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "####0.0")
                PV_value.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "###0.0") & " " & PV_units
                Data_2 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "####0.0")
            ElseIf hart_int(5) = 23 Then 'thermocouples
                ProfileIn.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "###0.0") & " " & profile_input_Units
                SensorA.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(14), "###0.0") & " " & profile_input_Units
                SensorB.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.0") & " " & profile_input_Units
                Data_1 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "####0.0")
                PV_value.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "###0.0") & " " & PV_units
                Data_2 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "####0.0")
            Else
                ProfileIn.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "###0.0") & " " & profile_input_Units
                SensorA.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(14), "###0.0") & " " & profile_input_Units
                SensorB.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.0") & " " & profile_input_Units
                Data_1 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "####0.0")
                PV_value.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "###0.0") & " " & PV_units
                Data_2 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "####0.0")
            End If

            ' Percent output, loop mA and ambient are formatted the same way for every sensor
            ' type. Data_3 to Data_5 keep the text without units, and Data_6 to Data_8 are
            ' emptied.
            Percent_out_value.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(3), "###0.000") & " %"
            Data_3 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(3), "####0.000")
            mA_value.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(4), "###0.000") & " mA"
            Data_4 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(4), "####0.000")
            ambient_value.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(5), "###0.0") & " °C"
            Data_5 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(5), "####0.0")

            Data_6 = ""
            Data_7 = ""
            Data_8 = ""

            ' Elements 10 to 13 are shown without units, always to three decimals.
            lbl_raw_ohms.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(10), "####0.000")
            lbl_raw_sw.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(11), "####0.000")
            lbl_raw_mV.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(12), "####0.000")
            lbl_raw_TC_mV.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(13), "####0.000")
            ' A value above 0.1 in element 19 is taken to mean multidrop, with the loop not
            ' enabled.
            If (MY_HART_PROCESS_DATA.HART_PROCESS_DATA(19)) > 0.1 Then
                lblLoopOff.Text = "Multidrop mode. Loop not enabled."
            Else
                lblLoopOff.Text = ""
            End If

        Else
            ' The readings are not shown; only the Loop Off text appears, in SensorA.
            Me.clear_process_data()
            SensorA.Text = "Loop Off"
        End If

        Timer1.Enabled = True

        Cursor = Cursors.Default
        Exit Sub
skip:
        ' Reached on a non-OK channel read or any exception. The labels keep whatever they held,
        ' and only the timer and cursor are restored.
        Timer1.Enabled = True
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Builds the profile table: the first column is named by the profile input units and the
    ''' second by the PV units. Each row is one input and PV breakpoint pair from
    ''' HART_PROFILE_CONFIG.fp.
    ''' </summary>
    Public Function X_Y_Table() As Data.DataTable
        Dim x As Byte 'iterator
        Dim dt As New Data.DataTable

        dt.Clear()
        dt.Columns.Add(profile_input_Units, GetType(Decimal))
        dt.Columns.Add("(PV) " + PV_units, GetType(Decimal))

        ' Row x pairs fp(2x-2) as the input with fp(2x-1) as the PV, so 4 segments take rows from
        ' fp(0) to fp(7). A count of 0 gives an empty table, and inputs are rounded to one decimal
        ' and PVs to two.
        For x = 1 To HART_PROFILE_CONFIG.config_input_byte(2)
            dt.Rows.Add(Format(HART_PROFILE_CONFIG.fp(((x - 1) * 2)), "#0.0"), Format(HART_PROFILE_CONFIG.fp((1 + (x - 1) * 2)), "######0.00"))
        Next

        Return dt
    End Function

    ''' <summary>
    ''' Builds the logged chart table: one label column, then one column per entry, with the four
    ''' rows Status, PV, Cold Junction and mA Out.
    ''' </summary>
    Function X_Y_Table1_log() As DataTable
        Dim table As New DataTable
        table.Clear()
        Dim I As Integer
        table.Columns.Add("Log")
        For I = 1 To chart_log_No
            table.Columns.Add(Format(chart_log_No + 1 - I, "###0"))
        Next
        table.Rows.Add("Status")
        table.Rows.Add("PV")
        table.Rows.Add("Cold Junction (°C)")
        table.Rows.Add("mA Out")
        For I = 1 To chart_log_No
            ' A chart_state of 1 gives OK and 2 gives "!!!", both with their values filled. Any
            ' other state gives Off with the three value cells left blank.
            If chart_state(I - 1) = 1 Then
                table.Rows(0)(I) = "OK"
                table.Rows(1)(I) = Format(chart_PV(I - 1), "#0.00")
                table.Rows(2)(I) = Format(chart_TV(I - 1), "#0.0")
                table.Rows(3)(I) = Format(chart_mA(I - 1), "#0.000")
            ElseIf chart_state(I - 1) = 2 Then
                table.Rows(0)(I) = "!!!"
                table.Rows(1)(I) = Format(chart_PV(I - 1), "#0.00")
                table.Rows(2)(I) = Format(chart_TV(I - 1), "#0.0")
                table.Rows(3)(I) = Format(chart_mA(I - 1), "#0.000")
            Else
                table.Rows(0)(I) = "Off"
                table.Rows(1)(I) = ""
                table.Rows(2)(I) = ""
                table.Rows(3)(I) = ""
            End If
        Next
        Return table
    End Function
End Class
