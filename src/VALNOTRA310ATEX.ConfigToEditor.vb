' Copies the device configuration held in the form's shared state (message_data,
' currentLongAddress, hpsSlaveInfo, hpsNetmanInfo, hart_int, hart_float, HART_PROFILE_CONFIG and
' the status values) into the editor's controls, and reset_form blanks them again. The shared
' loading flag links the parts: config_to_editor sets it True around its control writes, and the
' change handlers show the Warning label only when loading is False, so they react to user edits
' rather than to a refresh. config_to_editor stops Timer1 for the whole refresh. It ends by
' clearing loading and calling Draw_X_Y_Grid_1, which rebuilds the profile grid from X_Y_Table
' only when loading is False.
Option Explicit On

Partial Public Class VALNOTRA310ATEX
    Inherits System.Windows.Forms.Form

    Private Sub config_to_editor()
        Dim baud_rate_options As UInt32 = 115200000 'get all factors to ensure you can do 5, 4, 3 and 2ms bits ??

        Dim baud_rate_1920k As UInt32 = 1920 * 1000
        Dim baud_rate_32k As UInt32 = 32 * 1000

        ' Timer1 stays off for the whole refresh and is turned back on only as the last step, so
        ' it does not run while the controls are half filled.
        Timer1.Enabled = False

        ' TrimEnd with no characters given strips trailing white space, so padded fixed-width
        ' fields show without their trailing blanks.
        TextboxTag.Text = message_data.tag.TrimEnd(Nothing)
        TextBoxMessage.Text = message_data.message.TrimEnd(Nothing)
        TextBoxLongTag.Text = message_data.long_tag.TrimEnd(Nothing)
        TextboxDescription.Text = message_data.description.TrimEnd(Nothing)

        TagDateDay.Value = message_data.tag_date.day
        TagDatemonth.Value = message_data.tag_date.month
        ' The year is held as an offset from the control's Minimum. A stored 0 shows as Minimum,
        ' and each unit adds one year. reset_form relies on the same mapping when it sets Minimum
        ' for an empty record.
        TagDateyear.Value = message_data.tag_date.year + TagDateyear.Minimum

        ' The expanded device type is written in hex without padding, then each of the three
        ' DeviceId bytes is padded to two digits. For example, bytes 5, &HAB and &H10 give the
        ' tail "05AB10".
        lblUnqID.Text = Hex(currentLongAddress.ExpandedDeviceType) + Hex(currentLongAddress.DeviceId(0)).PadLeft(2, "0"c) + Hex(currentLongAddress.DeviceId(1)).PadLeft(2, "0"c) + Hex(currentLongAddress.DeviceId(2)).PadLeft(2, "0"c)
        ' The low byte of ExpandedDeviceType becomes the short device ID, and the next line takes
        ' the high byte by masking and dividing by 256. For &H1A2B this gives "2B" and "1A". The
        ' division is exact because the masked value is a multiple of 256.
        lblShortDeviceID.Text = Hex(currentLongAddress.ExpandedDeviceType And &HFFL)
        lblManfID.Text = Hex((currentLongAddress.ExpandedDeviceType And &HFF00) / 256)

        ' These labels take their bytes from hpsNetmanInfo.LongSlaveAddress, not from
        ' currentLongAddress as used above. A byte under 16 gets a leading zero, so &H0A shows as
        ' "0A" and every part has two digits.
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

        ' Joins the parts set above as manufacturer, short ID and the three ID bytes, separated by
        ' " - ".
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

        ' As with lblManfID, only the high byte of each 16-bit ID is shown. For example, &H2600
        ' gives "26".
        lblExtdManID.Text = Hex((hpsSlaveInfo.ManufacturerId And &HFF00L) / 256)
        lblExtdDistrID.Text = Hex((hpsSlaveInfo.DistributerId And &HFF00L) / 256)
        lblDeviceProfile.Text = hpsSlaveInfo.DeviceProfile

        FinalAssyNumber.Value = hpsSlaveInfo.AssemblyNumber

        ' The mask clears bit 8 and keeps the other low 16 bits, so a poll_address of &H105 shows
        ' as 5.
        cboPollingAddress.Value = poll_address And &HFEFF

        ' Poll address 0 sets bit &H4 in deviceMask, sets hart_int(12) to 0 and shows the
        ' loop-output panel. Any other address clears that bit, sets hart_int(12) to 1 and hides
        ' the panel. Masking with &HFB also drops every bit above bit 7, so a deviceMask of &H10F
        ' becomes &HB.
        If cboPollingAddress.Value = 0 Then
            deviceMask = deviceMask Or &H4L
            hart_int(12) = 0
            Panel_Loop_output.Visible = True
        Else
            deviceMask = deviceMask And &HFBL
            hart_int(12) = 1
            Panel_Loop_output.Visible = False
        End If

        ' From here the handlers that check loading do not raise Warning while controls are
        ' filled.
        loading = True

        filter.Value = hart_float(0)
        Setpoint.Value = hart_float(1)
        SensorOffset.Value = hart_float(2)
        SensorOffset_2.Value = hart_float(12)

        FixedCJ_value.Value = hart_float(5)
        MinLoopCurrent.Value = hart_float(6)
        MaxLoopCurrent.Value = hart_float(7)

        ' A preset output below 3.5 is raised to 3.5 before display. The clamped value is also
        ' written back into hart_float(8), so a stored 2.0 becomes 3.5 in the array as well.
        If hart_float(8) < 3.5 Then
            hart_float(8) = 3.5
        End If
        PresetOutputValue.Value = hart_float(8)

        PVLow.Value = hart_float(10)
        PVHigh.Value = hart_float(11)

        ' Only 0 means loop range here, and any other value shows the preset value. The block
        ' after the Namur-free checks below sets the same controls again using a test for exactly
        ' 1.
        If hart_int(0) = 0 Then  'Preset or Normal
            Panel_Loop_Range.Visible = True
            PresetOutputValue.Visible = False
        Else
            Panel_Loop_Range.Visible = False
            PresetOutputValue.Visible = True
        End If

        ' config_input_byte(1) selects the PV mode: 0 shows no scaling panels, 1 shows the linear
        ' scaling panel, and any other value shows the segment panel and data grid. Each branch
        ' first calls update_for_PV_signal_load, then checks exactly one of the three mode buttons
        ' while loading is True. Each branch leaves loading False.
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
            ' The Integer values 0 and 1 convert to False and True. hart_int(1) = 2 selects
            ' 2-wire, 1 selects 4-wire, and any other value, including 0, selects 3-wire.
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
        ' hart_int(2) = 0 shows the sensor configuration and selection panels and paints the
        ' sensor labels black. Any other value ticks PresetInput, hides the panels and paints the
        ' labels light blue.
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
        ' Reads back the bit &H4 set or cleared in deviceMask above, so the loop label and loop
        ' panel always agree with the polling-address decision.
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

        ' 0 selects automatic cold-junction compensation and hides the fixed value. Any other
        ' value selects the fixed mode and shows FixedCJ_value. Only the chosen radio button is
        ' set here.
        If hart_int(4) = 0 Then
            RadioButtonCJAuto.Checked = 1
            FixedCJ_value.Visible = False
        Else
            RadioButtonCJFixed.Checked = 1
            FixedCJ_value.Visible = True
        End If

        ' This test runs after the hart_int(0) block above and decides the final state. For
        ' hart_int(0) = 2, the earlier block shows the preset value, but this one unticks the
        ' check box and shows the loop range.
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
            CheckBoxNamur43.Checked = 1
        Else
            CheckBoxNamur43.Checked = 0
        End If

        ' The NAMUR check box is set from hart_int(10) either way, but it is visible only when the
        ' software revision is 3 or higher.
        If hpsSlaveInfo.RevisionInfo.SoftwareRevisionLevel >= 3 Then
            CheckBoxNamur43.Visible = True
        Else
            CheckBoxNamur43.Visible = False
        End If

        loading = True
        ' hart_int(5) must be a valid item index of CboSelectSensor (or -1). SelectedIndex rejects
        ' any other value with an exception. loading is True so the selection change is not
        ' treated as an edit.
        CboSelectSensor.SelectedIndex = hart_int(5)
        loading = False

        ' A value of 1 ticks WriteProtect and paints it red. Any other value unticks it and paints
        ' it black.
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
        ' Format rounds to three decimals and returns a string that converts back into the numeric
        ' control, so 20.00049 shows as 20.000.
        TrimOutHigh.Value = Format(loopCurrentTrimPoint.upperActual, "#0.000")
        ' The "trim applied" marks appear only when the trim value differs from the actual value
        ' at that end of the loop range.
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

        ' Static keeps this one ToolTip for the life of the form, so repeated refreshes reuse it
        ' instead of creating a new one each time.
        Static tt As New ToolTip()

        'Status Byte
        CfgChangeCount.Text = configurationChangedCounter
        ' Each test ANDs the status with one flag and compares the result to the flag, so a
        ' picture shows "ON" only when every bit of that flag is set.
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

        ' config_input_byte(2) is the number of profile points. X_Y_Table uses the same byte as
        ' its row count.
        segments.Value = HART_PROFILE_CONFIG.config_input_byte(2)

        ' loading must be False before Draw_X_Y_Grid_1, which does nothing while loading is True.
        loading = False

        Draw_X_Y_Grid_1()

        Timer1.Enabled = True

    End Sub

    ''' <summary>
    ''' Blanks the identity fields and sets the date to day 1, month 1 and the year control's
    ''' Minimum, which is the stored year offset 0. It then hands the process values to
    ''' clear_process_data. loading is not changed here, so the change handlers react to these
    ''' assignments according to its current value.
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
    ''' This and the following handlers mark the form as edited by showing Warning. A change made
    ''' while loading is True, which is how config_to_editor fills the controls, leaves Warning as
    ''' it is.
    ''' </summary>
    Private Sub TextboxTag_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxTag.TextChanged
        If loading = False Then
            Warning.Visible = True
        End If
    End Sub

    Private Sub cboPollingAddress_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = False Then
            Warning.Visible = True
        End If
    End Sub

    Private Sub TextboxDescription_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxDescription.TextChanged
        If loading = False Then
            Warning.Visible = True
        End If
    End Sub

    Private Sub TagDateDay_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TagDateDay.ValueChanged
        If loading = False Then
            Warning.Visible = True
        End If
    End Sub

    Private Sub TagDatemonth_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TagDatemonth.ValueChanged
        If loading = False Then
            Warning.Visible = True
        End If
    End Sub

    Private Sub TagDateyear_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TagDateyear.ValueChanged
        If loading = False Then
            Warning.Visible = True
        End If
    End Sub

    Private Sub TextBoxLongTag_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxLongTag.TextChanged
        If loading = False Then
            Warning.Visible = True
        End If
    End Sub

    Private Sub FinalAssyNumber_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FinalAssyNumber.ValueChanged
        If loading = False Then
            Warning.Visible = True
        End If
    End Sub

    Private Sub TextBoxMessage_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxMessage.TextChanged
        If loading = False Then
            Warning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Holds loading True while Warning is shown and then sets it back to False, so these handlers
    ''' only ever leave loading False.
    ''' </summary>
    Private Sub CurrentDate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = False Then
            loading = True

            Warning.Visible = True

            loading = False
        End If
    End Sub

    Private Sub CurrentTime_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = False Then
            loading = True
            Warning.Visible = True
            loading = False
        End If
    End Sub

    Private Sub LastSetDate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = False Then
            Warning.Visible = True
        End If
    End Sub

    Private Sub LastSetTime_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = False Then
            Warning.Visible = True
        End If
    End Sub

    Private Sub TimePicker_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = False Then
            Warning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' TV_units becomes "ohms" when TX_CONFIG.config_input_byte(3) is 0 and "mV" for any other
    ''' value. The range-units label is set from PV_units and then replaced by the combo's selected
    ''' item, so the combo wins. CboPVUnits must have a selection, or SelectedItem.ToString throws.
    ''' </summary>
    Private Sub updateSensorRange()
        If TX_CONFIG.config_input_byte(3) = 0 Then
            TV_units = "ohms"
        Else
            TV_units = "mV"
        End If
        '3/11/16 as a quick fix I asign lblPV_Out_Range_Units (preset scaled input/output.
        lblPV_Out_Range_Units.Text = PV_units

        'end 3/11/16

        lblPV_Out_Range_Units.Text = CboPVUnits.SelectedItem.ToString

    End Sub

    ''' <summary>
    ''' Each units handler recomputes the range units and shows Warning, but only for user changes
    ''' made outside a load.
    ''' </summary>
    Private Sub units_c_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = False Then
            updateSensorRange()
            Warning.Visible = True
        End If
    End Sub

    Private Sub units_f_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = False Then
            updateSensorRange()
            Warning.Visible = True
        End If
    End Sub

    Private Sub units_k_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = False Then
            updateSensorRange()
            Warning.Visible = True
        End If
    End Sub

    Private Sub units_r_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = False Then
            updateSensorRange()
            Warning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Outside a load, this only shows or hides the preset value. Unlike config_to_editor, it
    ''' leaves Panel_Loop_Range as it is.
    ''' </summary>
    Private Sub PresetOutputcheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = False Then
            If PresetOutputcheckBox.Checked = True Then
                PresetOutputValue.Visible = True
            Else
                PresetOutputValue.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the profile grid only when loading is False. It binds a fresh table from X_Y_Table,
    ''' then sets column widths and colours and sorts by the input column in ascending order.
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
            ' The old header font is disposed only when it is not one of the fonts still in use by
            ' the panel, the grid or the default cell style, so a font object that is still in use
            ' stays alive.
            DataGridChannel.ColumnHeadersDefaultCellStyle.Font = New Font(PanelProfile.Font, FontStyle.Regular)
            If oldHeaderFont IsNot Nothing AndAlso oldHeaderFont IsNot PanelProfile.Font AndAlso oldHeaderFont IsNot DataGridChannel.Font AndAlso oldHeaderFont IsNot DataGridChannel.DefaultCellStyle.Font Then oldHeaderFont.Dispose()
            DataGridChannel.DataSource = X_Y_Table()

            DataGridChannel.Columns(0).Width = 60
            DataGridChannel.Columns(0).DefaultCellStyle.ForeColor = System.Drawing.Color.Blue

            DataGridChannel.Columns(1).Width = 140
            DataGridChannel.Columns(1).DefaultCellStyle.ForeColor = System.Drawing.Color.Crimson

            DataGridChannel.Sort(DataGridChannel.Columns(0), System.ComponentModel.ListSortDirection.Ascending)

        End If

    End Sub

    ''' <summary>
    ''' Builds a two-column Decimal table: one column is headed by profile_input_Units and the other
    ''' by "(PV) " plus PV_units. Row x pairs fp(2(x-1)) as input with fp(2(x-1)+1) as PV, so row 3
    ''' holds fp(4) and fp(5). The formatted strings round the input to one decimal and the PV to
    ''' two before the table converts them to Decimal. A point count of 0 gives an empty table.
    ''' </summary>
    Public Function X_Y_Table() As Data.DataTable
        Dim x As Byte 'iterator
        Dim dt As New Data.DataTable

        dt.Clear()
        dt.Columns.Add(profile_input_Units, GetType(Decimal))
        dt.Columns.Add("(PV) " + PV_units, GetType(Decimal))

        For x = 1 To HART_PROFILE_CONFIG.config_input_byte(2)
            dt.Rows.Add(Format(HART_PROFILE_CONFIG.fp(((x - 1) * 2)), "#0.0"), Format(HART_PROFILE_CONFIG.fp((1 + (x - 1) * 2)), "######0.00"))
        Next

        Return dt
    End Function

    ''' <summary>
    ''' A header click rebuilds and re-sorts the grid, so the order always returns to ascending by
    ''' the input column.
    ''' </summary>
    Private Sub DataGridChannel_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridChannel.ColumnHeaderMouseClick
        Draw_X_Y_Grid_1()
    End Sub

    Private Sub DataGridChannel_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DataGridChannel.RowPostPaint
        Using _brush As System.Drawing.SolidBrush = New System.Drawing.SolidBrush(DataGridChannel.RowHeadersDefaultCellStyle.ForeColor)
            ' The numeral 1 is turned into a string first, and with Option Strict off, adding it
            ' to RowIndex is numeric addition. Row index 4 is therefore drawn as "5", 20 pixels
            ' right of and 4 pixels below the row's top-left corner.
            e.Graphics.DrawString((e.RowIndex + 1.ToString(System.Globalization.CultureInfo.CurrentUICulture)), DataGridChannel.DefaultCellStyle.Font, _brush, e.RowBounds.Location.X + 20, e.RowBounds.Location.Y + 4)
        End Using
    End Sub
End Class
