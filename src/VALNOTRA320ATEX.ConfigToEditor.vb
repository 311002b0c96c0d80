' Copies a device configuration that is already held in shared globals (Globals,
' hart_device_block_comms, hpsSlaveInfo, hpsNetmanInfo, the hart_int and hart_float arrays,
' HART_PROFILE_CONFIG and the VALNOTRA320_display arrays) into the controls of this editor form,
' and also blanks those controls again. config_to_editor stops Timer1, fills every control,
' redraws the grids and restarts the timer only at the end. It uses the shared Globals.loading
' flag to mark writes made by the program. The change handlers show the Warning label only when
' that flag is False, so the label appears for user edits and not while the form is being filled.
' reset_form clears the identity fields and hands the process data to clear_process_data.
Option Strict Off
Option Explicit On
Imports SysaRex.Globals
Imports SysaRex.hart_device_block_comms
Imports SysaRex.hart_display_comms

Partial Public Class VALNOTRA320ATEX
	Inherits System.Windows.Forms.Form

	'****************************************************************
    'Sub to Discover configuration from Device - From  EEPROM
    '
    'Should be called any time new editor is launched or jumper changes
    '
    '****************************************************************

    '****************************************************************
    'Routine to collect device configuration from EEPROM data
    ' Assumes Data Flash read once copied into buffer
    '****************************************************************

	Private Sub config_to_editor()

		' Timer1 stays off for the whole fill and is switched back on as the last step, so its
		' tick cannot run while the controls are only partly loaded.
		Timer1.Enabled = False

		' Trailing padding is trimmed in place, so the global title and units strings themselves
		' change, not just what the form shows.
		Globals.HART_RTD_CONFIG.title = Globals.HART_RTD_CONFIG.title.TrimEnd()
		Globals.HART_TC_CONFIG.title = Globals.HART_TC_CONFIG.title.TrimEnd()
		Globals.HART_RTD_CONFIG.units = Globals.HART_RTD_CONFIG.units.TrimEnd()
		Globals.HART_TC_CONFIG.units = Globals.HART_TC_CONFIG.units.TrimEnd()

		TextboxTag.Text = Globals.message_data.tag.TrimEnd()
		TextBoxMessage.Text = Globals.message_data.message.TrimEnd()
		TextBoxLongTag.Text = Globals.message_data.long_tag.TrimEnd()
		TextboxDescription.Text = Globals.message_data.description.TrimEnd()
		'-------------------------------------------------------
		TagDateDay.Value = Globals.message_data.tag_date.day
		TagDatemonth.Value = Globals.message_data.tag_date.month
		' The stored year is an offset from the control's Minimum. For example, with a Minimum of
		' 1900 a stored 124 shows as 2024. reset_form puts the control back to Minimum, which is
		' an offset of 0.
		TagDateyear.Value = CDec(Globals.message_data.tag_date.year) + TagDateyear.Minimum

        ' Hex is not padded here, so a device ID byte of &H05 adds "5" rather than "05". The bytes
        ' come from currentLongAddress, while the padded lblID_ labels below read
        ' hpsNetmanInfo.LongSlaveAddress.
        lblUnqID.Text = Hex(hart_device_block_comms.currentLongAddress.ExpandedDeviceType) & _
            Hex(hart_device_block_comms.currentLongAddress.DeviceId(0)) & _
            Hex(hart_device_block_comms.currentLongAddress.DeviceId(1)) & _
            Hex(hart_device_block_comms.currentLongAddress.DeviceId(2))
        ' Masking with 255 keeps the low byte of ExpandedDeviceType. For example, &H1A2B shows as
        ' "2B".
        lblShortDeviceID.Text = Hex(hart_device_block_comms.currentLongAddress.ExpandedDeviceType And 255)
        ' The high byte is masked and then divided by 256. &H1A2B And &HFF00 gives &H1A00, and
        ' dividing by 256 gives 26, which shows as "1A". The masked value is always a multiple of
        ' 256, so the floating-point "/" gives an exact whole number.
        lblManfID.Text = Hex((hart_device_block_comms.currentLongAddress.ExpandedDeviceType And 65280) / 256)

        ' Each ID byte is padded to two hex digits, so 7 shows as "07" and 171 as "AB". This keeps
        ' the combined label below at a fixed width.
        If hpsNetmanInfo.LongSlaveAddress.DeviceId(0) < 16 Then
            lblID_0.Text = "0" & Hex(hpsNetmanInfo.LongSlaveAddress.DeviceId(0))
        Else
            lblID_0.Text = Hex(hpsNetmanInfo.LongSlaveAddress.DeviceId(0))
        End If
        If hpsNetmanInfo.LongSlaveAddress.DeviceId(1) < 16 Then
            lblID_1.Text = "0" & Hex(hpsNetmanInfo.LongSlaveAddress.DeviceId(1))
        Else
            lblID_1.Text = Hex(hpsNetmanInfo.LongSlaveAddress.DeviceId(1))
        End If
        If hpsNetmanInfo.LongSlaveAddress.DeviceId(2) < 16 Then
            lblID_2.Text = "0" & Hex(hpsNetmanInfo.LongSlaveAddress.DeviceId(2))
        Else
            lblID_2.Text = Hex(hpsNetmanInfo.LongSlaveAddress.DeviceId(2))
        End If

        ' Builds the combined ID from the labels just set, for example "1A - 2B - 07 - AB - 10".
        lblUN_ID.Text = lblManfID.Text & " - " & _
            lblShortDeviceID.Text & " - " & lblID_0.Text & " - " & _
            lblID_1.Text & " - " & lblID_2.Text

        lblMaxVar.Text = CStr(Number_of_device_variables)
        lblConfigChange.Text = CStr(configurationChangedCounter)
        NoPreAmblesRequest.Text = CStr(hpsSlaveInfo.NumOfRequestPreambles)
        NoPreAmblesResponce.Text = CStr(hpsNetmanInfo.NumOfResponsePreambles)
        lblHartVersion.Text = hpsSlaveInfo.RevisionInfo.UniversalCommandDocument.ToString
        lblDevRev.Text = hpsSlaveInfo.RevisionInfo.TransmitterSpecificDocument.ToString
        lblSoftWareRev.Text = hpsSlaveInfo.RevisionInfo.SoftwareRevisionLevel.ToString
        lblHardwareRev.Text = hpsSlaveInfo.RevisionInfo.HardwareRevisionLevel.ToString
        lblextDevStatus.Text = CStr(extended_device_status)
        lblExtdManID.Text = Hex((hpsSlaveInfo.ManufacturerId And &HFF00) / 256)
        ' The high byte is masked and divided by 256, as for the manufacturer ID, so &H1234 shows
        ' as "12".
        lblExtdDistrID.Text = Hex((hpsSlaveInfo.DistributerId And &HFF00) / 256)
        lblDeviceProfile.Text = CStr(hpsSlaveInfo.DeviceProfile)
        FinalAssyNumber.Value = hpsSlaveInfo.AssemblyNumber

        ' And &HFEFF clears bit 8 (value 256) before the address is shown, so &H0105 displays as
        ' 5. Address 0 sets bit 2 (&H4) of deviceMask and puts 0 in hart_int(12). Any other
        ' address clears that bit and puts 1 in hart_int(12).
        cboPollingAddress.Value = CDec(hart_device_block_comms.poll_address And &HFEFF)
        If cboPollingAddress.Value = 0 Then
            hart_device_block_comms.deviceMask = hart_device_block_comms.deviceMask Or &H4
            hart_int(12) = 0
            Panel_Loop_output.Visible = True
        Else
            ' &HFB is the Integer 251, so this And clears bit 2 and also every bit above bit 7 of
            ' deviceMask.
            hart_device_block_comms.deviceMask = hart_device_block_comms.deviceMask And &HFB
            hart_int(12) = 1
            Panel_Loop_output.Visible = False
        End If
        'sensor configuration variables
        Globals.loading = True

        filter.Value = hart_float(0)
        Setpoint.Value = hart_float(1)
        SensorOffset.Value = hart_float(2)
        SensorOffset_2.Value = hart_float(12)
        FixedCJ_value.Value = hart_float(5)
        MinLoopCurrent.Value = hart_float(6)
        MaxLoopCurrent.Value = hart_float(7)
        ' Preset outputs below 3.5 are raised to 3.5 in the global array itself, not only in the
        ' control. For example, a stored 2.0 becomes 3.5 and stays 3.5 for later reads.
        If (hart_float(8) < 3.5) Then hart_float(8) = 3.5
        PresetOutputValue.Value = hart_float(8)

        PVLow.Value = hart_float(10)
        PVHigh.Value = hart_float(11)

        ' hart_int(0) also decides these two visibilities in the preset block further down, and
        ' that later block wins. For a value other than 0 or 1, this block shows the preset value
        ' but the later one ends with the loop range shown.
        If hart_int(0) = 0 Then
            Panel_Loop_Range.Visible = True
            PresetOutputValue.Visible = False
        Else
            Panel_Loop_Range.Visible = False
            PresetOutputValue.Visible = True
        End If

        '--------------
        'If configuration has output to pv
        If HART_PROFILE_CONFIG.config_input_byte(1) = 0 Then  'no profile PV(Out from input) is single output
            update_for_PV_signal_load()
            PanelScaling.Visible = False
            PanelSegments.Visible = False
            DataGridChannel.Visible = False
            LblInfoProcessRange.Visible = True
            Lbl_Profile_out_Range.Visible = True
            Globals.loading = True
            CboPVUnits.Visible = False
            Globals.loading = False
            lblInfoProcessUnits.Visible = False

            Globals.loading = True
            ScaleOff.Checked = True
            ScaleOn.Checked = False
            ScalieProfileOn.Checked = False
            Globals.loading = False
        ElseIf HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then  'Scaling used
            'display Scaling panel
            update_for_PV_signal_load()
            PanelScaling.Visible = True
            PanelSegments.Visible = False
            DataGridChannel.Visible = False
            LblInfoProcessRange.Visible = False
            Lbl_Profile_out_Range.Visible = False
            Globals.loading = True
            CboPVUnits.Visible = True
            Globals.loading = False
            lblInfoProcessUnits.Visible = True

            Globals.loading = True
            ScaleOff.Checked = False
            ScaleOn.Checked = True
            ScalieProfileOn.Checked = False
            Globals.loading = False
        Else
            'display Segments
            update_for_PV_signal_load()
            PanelScaling.Visible = False
            PanelSegments.Visible = True
            DataGridChannel.Visible = True
            LblInfoProcessRange.Visible = False
            Lbl_Profile_out_Range.Visible = False
            Globals.loading = True
            CboPVUnits.Visible = True
            Globals.loading = False
            lblInfoProcessUnits.Visible = True
            Globals.loading = True
            ScaleOff.Checked = False
            ScaleOn.Checked = False
            ScalieProfileOn.Checked = True
            Globals.loading = False
        End If

        Globals.loading = True
        ' hart_int(1) maps 2 to 2-wire and 1 to 4-wire. Any other value, including 0, falls
        ' through to 3-wire.
        If hart_int(1) = 2 Then
            RadioButton3Wire.Checked = False
            RadioButton2Wire.Checked = True
            RadioButton4Wire.Checked = False
        ElseIf hart_int(1) = 1 Then
            RadioButton3Wire.Checked = False
            RadioButton2Wire.Checked = False
            RadioButton4Wire.Checked = True
        Else
            RadioButton3Wire.Checked = True
            RadioButton2Wire.Checked = False
            RadioButton4Wire.Checked = False
        End If


        Globals.loading = True
        ' A nonzero hart_int(2) means preset input. In that case the sensor panels are hidden and
        ' the SensorA and SensorB labels are drawn in a pale blue instead of black.
        If hart_int(2) = 0 Then
            PresetInput.Checked = False
            PanelSensorConfig.Visible = True
            lblsensorrange_profile.Visible = True
            PanelSensorSelect.Visible = True
            SensorA.ForeColor = Color.Black
            SensorB.ForeColor = Color.Black
        Else
            PresetInput.Checked = True
            PanelSensorConfig.Visible = False
            lblsensorrange_profile.Visible = False
            PanelSensorSelect.Visible = False
            SensorA.ForeColor = Color.FromArgb(167, 205, 248)
            SensorB.ForeColor = Color.FromArgb(167, 205, 248)
        End If

        SensorA_Fail.Value = hart_float(3)
        SensorB_fail.Value = hart_float(4)

        ' This reads bit 2 of deviceMask, which the polling-address code above has just set or
        ' cleared, so the label always matches the address shown.
        If (deviceMask And &H4) <> 0 Then
            Globals.loading = True
            lblLoopEnabled.Text = "Poll Address = 0, Loop Active"
            Globals.loading = False
            Panel_Loop_output.Visible = True
        Else
            Globals.loading = True
            lblLoopEnabled.Text = "Poll Address > 0, Loop off"
            Globals.loading = False
            Panel_Loop_output.Visible = False
        End If

        ' hart_int(4) of 0 selects automatic cold junction. Any other value selects a fixed cold
        ' junction and shows FixedCJ_value, which was loaded from hart_float(5).
        If hart_int(4) = 0 Then
            RadioButtonCJAuto.Checked = True
            FixedCJ_value.Visible = False
        Else
            RadioButtonCJFixed.Checked = True
            FixedCJ_value.Visible = True
        End If

        'Loop Output Value Config
        '================================================

        If hart_int(0) = 1 Then
            PresetOutputcheckBox.Checked = True
            Panel_Loop_Range.Visible = False
            PresetOutputValue.Visible = True
        Else
            PresetOutputcheckBox.Checked = False
            Panel_Loop_Range.Visible = True
            PresetOutputValue.Visible = False
        End If

        Globals.loading = True
        ' ComboBox.SelectedIndex throws ArgumentOutOfRangeException for a value below -1 or at or
        ' above the item count. hart_int(5) must therefore be a valid index into CboSelectSensor.
        CboSelectSensor.SelectedIndex = hart_int(5)
        Globals.loading = False

        ' Only a value of 1 counts as write protected. Any other value shows the box unchecked.
        If hart_int(15) = 1 Then
            WriteProtect.Checked = True
            WriteProtect.ForeColor = Color.Red
        Else
            WriteProtect.Checked = False
            WriteProtect.ForeColor = Color.Black
        End If

        device_status = hart_int(7)

        ' Format$ rounds to three decimals and returns a string, which is converted back to the
        ' control's Value because Option Strict is off. For example, 4.00049 loads as 4.000.
        TrimOutLow.Value = Format$(loopCurrentTrimPoint.lowerActual, "#0.000")
        TrimOutHigh.Value = Format$(loopCurrentTrimPoint.upperActual, "#0.000")

        ' A trim-applied marker is shown only when the trimmed point differs from the actual
        ' point.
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

        ' hart_int(14) must be a valid index for cboDecimalPlaces. The range label is refreshed
        ' right after, so it picks up the new decimal setting.
        cboDecimalPlaces.SelectedIndex = hart_int(14)
        update_display_range_label()

        If hart_int(10) = 1 Then
            CheckBoxNamur43.Checked = True
        Else
            CheckBoxNamur43.Checked = False
        End If


        'ADD STATUS
        'add status display condition for the current condition
        Static tooltip1 As New ToolTip()

        CfgChangeCount.Text = CStr(hart_device_block_comms.configurationChangedCounter)

        'mA display enable
        mADisplay.SelectedIndex = hart_int(13)

        ' Each field device status bit drives an on or off image and a matching "ON" or "OFF"
        ' tooltip. Bits 0 to 2 are tested through named FIELD_DEVICE_STATUS members, and bits 3 to
        ' 7 (values 8 to 128) through numeric casts.
        If (hpsSlaveInfo.FieldDeviceStatus And FIELD_DEVICE_STATUS.NonPVOutOfLimit) = FIELD_DEVICE_STATUS.NonPVOutOfLimit Then
            DevStaBit0PicBox.Image = My.Resources.stateon
            tooltip1.SetToolTip(DevStaBit0PicBox, "ON")
        Else
            DevStaBit0PicBox.Image = My.Resources.stateoff
            tooltip1.SetToolTip(DevStaBit0PicBox, "OFF")
        End If

        If (hpsSlaveInfo.FieldDeviceStatus And FIELD_DEVICE_STATUS.LoopCurrentSaturated) = FIELD_DEVICE_STATUS.LoopCurrentSaturated Then
            DevStaBit1PicBox.Image = My.Resources.stateon
            tooltip1.SetToolTip(DevStaBit1PicBox, "ON")
        Else
            DevStaBit1PicBox.Image = My.Resources.stateoff
            tooltip1.SetToolTip(DevStaBit1PicBox, "OFF")
        End If

        If (hpsSlaveInfo.FieldDeviceStatus And FIELD_DEVICE_STATUS.MoreStatusAvailable) = FIELD_DEVICE_STATUS.MoreStatusAvailable Then
            DevStaBit2PicBox.Image = My.Resources.stateon
            tooltip1.SetToolTip(DevStaBit2PicBox, "ON")
        Else
            DevStaBit2PicBox.Image = My.Resources.stateoff
            tooltip1.SetToolTip(DevStaBit2PicBox, "OFF")
        End If

        If (hpsSlaveInfo.FieldDeviceStatus And CType(8, FIELD_DEVICE_STATUS)) = CType(8, FIELD_DEVICE_STATUS) Then
            DevStaBit3PicBox.Image = My.Resources.stateon
            tooltip1.SetToolTip(DevStaBit3PicBox, "ON")
        Else
            DevStaBit3PicBox.Image = My.Resources.stateoff
            tooltip1.SetToolTip(DevStaBit3PicBox, "OFF")
        End If

        If (hpsSlaveInfo.FieldDeviceStatus And CType(16, FIELD_DEVICE_STATUS)) = CType(16, FIELD_DEVICE_STATUS) Then
            DevStaBit4PicBox.Image = My.Resources.stateon
            tooltip1.SetToolTip(DevStaBit4PicBox, "ON")
        Else
            DevStaBit4PicBox.Image = My.Resources.stateoff
            tooltip1.SetToolTip(DevStaBit4PicBox, "OFF")
        End If

        If (hpsSlaveInfo.FieldDeviceStatus And CType(32, FIELD_DEVICE_STATUS)) = CType(32, FIELD_DEVICE_STATUS) Then
            DevStaBit5PicBox.Image = My.Resources.stateon
            tooltip1.SetToolTip(DevStaBit5PicBox, "ON")
        Else
            DevStaBit5PicBox.Image = My.Resources.stateoff
            tooltip1.SetToolTip(DevStaBit5PicBox, "OFF")
        End If

        If (hpsSlaveInfo.FieldDeviceStatus And CType(64, FIELD_DEVICE_STATUS)) = CType(64, FIELD_DEVICE_STATUS) Then
            DevStaBit6PicBox.Image = My.Resources.stateon
            tooltip1.SetToolTip(DevStaBit6PicBox, "ON")
        Else
            DevStaBit6PicBox.Image = My.Resources.stateoff
            tooltip1.SetToolTip(DevStaBit6PicBox, "OFF")
        End If

        If (hpsSlaveInfo.FieldDeviceStatus And CType(128, FIELD_DEVICE_STATUS)) = CType(128, FIELD_DEVICE_STATUS) Then
            DevStaBit7PicBox.Image = My.Resources.stateon
            tooltip1.SetToolTip(DevStaBit7PicBox, "ON")
        Else
            DevStaBit7PicBox.Image = My.Resources.stateoff
            tooltip1.SetToolTip(DevStaBit7PicBox, "OFF")
        End If
        'Lsb first so as write compare our display reflects this correctly
        If (extended_device_status >> 0) And 1 Then   ' Bit setting = on
            EXDevStaBit0PicBox.Image = My.Resources.stateon
            tooltip1.SetToolTip(EXDevStaBit0PicBox, "ON")
        Else
            EXDevStaBit0PicBox.Image = My.Resources.stateoff
            tooltip1.SetToolTip(EXDevStaBit0PicBox, "OFF")
        End If

        If (extended_device_status >> 1) And 1 Then  ' Bit setting = on
            EXDevStaBit1PicBox.Image = My.Resources.stateon
            tooltip1.SetToolTip(EXDevStaBit1PicBox, "ON")
        Else
            EXDevStaBit1PicBox.Image = My.Resources.stateoff
            tooltip1.SetToolTip(EXDevStaBit1PicBox, "OFF")
        End If

        If (extended_device_status >> 2) And 1 Then
            EXDevStaBit2PicBox.Image = My.Resources.stateon
            tooltip1.SetToolTip(EXDevStaBit2PicBox, "ON")
        Else
            EXDevStaBit2PicBox.Image = My.Resources.stateoff
            tooltip1.SetToolTip(EXDevStaBit2PicBox, "OFF")
        End If


        If (extended_device_status >> 3) And 1 Then   ' Bit setting = on
            EXDevStaBit3PicBox.Image = My.Resources.stateon
            tooltip1.SetToolTip(EXDevStaBit3PicBox, "ON")
        Else
            EXDevStaBit3PicBox.Image = My.Resources.stateoff
            tooltip1.SetToolTip(EXDevStaBit3PicBox, "OFF")
        End If

        If (extended_device_status >> 4) And 1 Then
            EXDevStaBit4PicBox.Image = My.Resources.stateon
            tooltip1.SetToolTip(EXDevStaBit4PicBox, "ON")
        Else
            EXDevStaBit4PicBox.Image = My.Resources.stateoff
            tooltip1.SetToolTip(EXDevStaBit4PicBox, "OFF")
        End If

        ' Bits 5 to 7 are always shown off, whatever extended_device_status holds, and no tooltip
        ' is set for them.
        EXDevStaBit5PicBox.Image = My.Resources.stateoff
        EXDevStaBit6PicBox.Image = My.Resources.stateoff
        EXDevStaBit7PicBox.Image = My.Resources.stateoff

        ' The segment count comes from config_input_byte(2) and must lie within the range of the
        ' segments control.
        segments.Value = HART_PROFILE_CONFIG.config_input_byte(2)
        '--------------------------------------------- 

        NumericUpDownRange1.Value = VALNOTRA320_display.display_message_float(0)
        NumericUpDownRange2.Value = VALNOTRA320_display.display_message_float(1)
        NumericUpDownRange3.Value = VALNOTRA320_display.display_message_float(2)
        NumericUpDownRange4.Value = VALNOTRA320_display.display_message_float(3)
        NumericUpDownRange5.Value = VALNOTRA320_display.display_message_float(4)
        NumericUpDownRange6.Value = VALNOTRA320_display.display_message_float(5)
        NumericUpDownRange7.Value = VALNOTRA320_display.display_message_float(6)

        ' SelectedItem finds the item with Equals, so the stored value must have the same type and
        ' value as an entry in each combo's list.
        ComboBoxMsgA0.SelectedItem = VALNOTRA320_display.display_messageA_on(0)
        ComboBoxMsgA1.SelectedItem = VALNOTRA320_display.display_messageA_on(1)
        ComboBoxMsgA2.SelectedItem = VALNOTRA320_display.display_messageA_on(2)
        ComboBoxMsgA3.SelectedItem = VALNOTRA320_display.display_messageA_on(3)
        ComboBoxMsgA4.SelectedItem = VALNOTRA320_display.display_messageA_on(4)
        ComboBoxMsgA5.SelectedItem = VALNOTRA320_display.display_messageA_on(5)
        ComboBoxMsgA6.SelectedItem = VALNOTRA320_display.display_messageA_on(6)
        ComboBoxMsgA7.SelectedItem = VALNOTRA320_display.display_messageA_on(7)

        ComboBoxMsgB0.SelectedItem = VALNOTRA320_display.display_messageB_on(0)
        ComboBoxMsgB1.SelectedItem = VALNOTRA320_display.display_messageB_on(1)
        ComboBoxMsgB2.SelectedItem = VALNOTRA320_display.display_messageB_on(2)
        ComboBoxMsgB3.SelectedItem = VALNOTRA320_display.display_messageB_on(3)
        ComboBoxMsgB4.SelectedItem = VALNOTRA320_display.display_messageB_on(4)
        ComboBoxMsgB5.SelectedItem = VALNOTRA320_display.display_messageB_on(5)
        ComboBoxMsgB6.SelectedItem = VALNOTRA320_display.display_messageB_on(6)
        ComboBoxMsgB7.SelectedItem = VALNOTRA320_display.display_messageB_on(7)

        TextBoxmessage0.Text = VALNOTRA320_display.display_message(0)
        TextBoxmessage1.Text = VALNOTRA320_display.display_message(1)
        TextBoxmessage2.Text = VALNOTRA320_display.display_message(2)
        TextBoxmessage3.Text = VALNOTRA320_display.display_message(3)
        TextBoxmessage4.Text = VALNOTRA320_display.display_message(4)
        TextBoxmessage5.Text = VALNOTRA320_display.display_message(5)

        ' Globals.loading is cleared before the sensor-range defaults are recomputed and the grids
        ' are redrawn, so any control changes these steps make run their handlers as user edits.
        Globals.loading = False
         ' Input Ranged DEFAULT numbers
        InputRangedValuesFromSensor() ' due to pv and sensor changes
        '--------------------------------------------------------------------------
        Draw_X_Y_Grid_Sections()

        ' The three grid-drawing calls run only after every segment and range value above has been
        ' loaded.
        Draw_X_Y_Grid1()

        Draw_X_Y_Grid_1()

        Timer1.Enabled = True
    End Sub

    '****************************************************************
    'Sub to reset application form - called after device change is detected
    '
    '****************************************************************

	Private Sub reset_form()
		'INITIALISE FORM MOSTLY TO BLANK ENTRIES EXCEPT POLL ADDRESS TO 0 

		TextboxTag.Text = ""
		' reset_form does not set Globals.loading. Each blanking step therefore reaches the change
		' handlers below with whatever value the flag has at that moment.
		TextBoxMessage.Text = ""
		TextBoxLongTag.Text = ""
		TextboxDescription.Text = ""

		' The day and month go back to 1, and the year goes back to Minimum, which is a stored
		' offset of 0.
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

		' The polling address returns to 0, but deviceMask and hart_int(12) are not touched here.
		cboPollingAddress.Value = 0

		' clear_process_data is left to blank the process values once the identity fields are
		' cleared.
		clear_process_data()

	End Sub
	'****************************************************************
	'DETECT ANY CHANGES IN THE DATA
	'****************************************************************
	Private Sub TextboxTag_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextboxTag.TextChanged
		' Every handler of this kind follows the same rule: the Warning label appears only for
		' changes made while Globals.loading is False.
		If Globals.loading = False Then
			Warning.Visible = True
		End If
	End Sub

	Private Sub cboPollingAddress_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
		If Globals.loading = False Then
			Warning.Visible = True
		End If
	End Sub
	Private Sub TextboxDescription_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextboxDescription.TextChanged
		If Globals.loading = False Then
			Warning.Visible = True
		End If
	End Sub
	Private Sub TagDateDay_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TagDateDay.ValueChanged
		If Globals.loading = False Then
			Warning.Visible = True
		End If
	End Sub
	Private Sub TagDatemonth_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TagDatemonth.ValueChanged
		If Globals.loading = False Then
			Warning.Visible = True
		End If
	End Sub
	Private Sub TagDateyear_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TagDateyear.ValueChanged
		If Globals.loading = False Then
			Warning.Visible = True
		End If
	End Sub
	Private Sub TextBoxLongTag_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxLongTag.TextChanged
		If Globals.loading = False Then
			Warning.Visible = True
		End If
	End Sub

	Private Sub FinalAssyNumber_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FinalAssyNumber.ValueChanged
		If Globals.loading = False Then
			Warning.Visible = True
		End If
	End Sub
	Private Sub TextBoxMessage_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxMessage.TextChanged
		If Globals.loading = False Then
			Warning.Visible = True
		End If
	End Sub

	Private Sub CurrentDate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

		' Globals.loading is raised only around showing the Warning label, so no handler that
		' fires from that change treats it as a user edit.
		If Globals.loading = False Then
			Globals.loading = True
			Warning.Visible = True
			Globals.loading = False
		End If
	End Sub

	Private Sub CurrentTime_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

		If Globals.loading = False Then
			Globals.loading = True
			Warning.Visible = True
			Globals.loading = False

		End If
	End Sub

	Private Sub LastSetDate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
		If Globals.loading = False Then
			Warning.Visible = True
		End If
	End Sub

	Private Sub LastSetTime_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
		If Globals.loading = False Then
			Warning.Visible = True
		End If
	End Sub

	Private Sub TimePicker_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
		If Globals.loading = False Then
			Warning.Visible = True
		End If
	End Sub

	'-----------------------------------------------
	'Updating sensor range according to the sensor

	Private Sub updateSensorRange()

		' A config_input_byte(3) of 0 means ohms, and any other value means mV.
		If TX_CONFIG.config_input_byte(3) = 0 Then
			TV_units = "ohms"
		Else
			TV_units = "mV"
		End If
		' This assignment is overwritten at once by the next line. The label ends up with the PV
		' unit selected in CboPVUnits, so that combo must have a selected item, or calling
		' ToString on Nothing throws.
		lblPV_Out_Range_Units.Text = PV_units
		lblPV_Out_Range_Units.Text = CboPVUnits.SelectedItem.ToString

	End Sub

	Private Sub units_c_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
		If Globals.loading = False Then
			' Each unit handler refreshes the range units and then shows the Warning label, but
			' only for user changes.
			updateSensorRange()
			Warning.Visible = True
		End If
	End Sub

	Private Sub units_f_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
		If Globals.loading = False Then
			updateSensorRange()
			Warning.Visible = True
		End If
	End Sub

	Private Sub units_k_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
		If Globals.loading = False Then
			updateSensorRange()
			Warning.Visible = True
		End If
	End Sub

	Private Sub units_r_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
		If Globals.loading = False Then
			updateSensorRange()
			Warning.Visible = True
		End If
	End Sub

	'-------------------------------------------------------------
	'Do NOT Change the colours of the label here, they are totally 
	' reliant on the item in the GUI not some soft change that
	' does not involve the GUI

	Private Sub PresetOutputcheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

		' Programmatic changes made during loading return at once, so the visibility set by
		' config_to_editor is kept.
		If Globals.loading Then
			Return
		End If

		' Only the preset value box is toggled here. Panel_Loop_Range keeps whatever visibility it
		' already had.
		If PresetOutputcheckBox.Checked = True Then

			PresetOutputValue.Visible = True


		Else
			PresetOutputValue.Visible = False


		End If

	End Sub


	End Class
