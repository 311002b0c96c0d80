' Copies a connected device's identity, configuration and status from Globals and
' hart_device_block_comms into the editor form's controls, and builds the profile point grid.
' config_to_editor does the bulk load while Globals.loading is True, so the change handlers below
' do not show the Warning label for values the code itself wrote. Once loading is cleared, any
' edit to a bound control makes Warning visible. Draw_X_Y_Grid_1 binds X_Y_Table to
' DataGridChannel and runs only when loading is False, which is why config_to_editor clears the
' flag before calling it.
Imports System.Runtime.InteropServices.Marshal
Imports System.Management
Imports DotNetUpdater
Imports System.Globalization
Imports System.Data.OleDb
Imports System.ComponentModel
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D

Partial Public Class VALNOTRA315
    Inherits System.Windows.Forms.Form

    Private Sub config_to_editor()

        Dim UARTClk As UInt32 = &H6DDD000
        Dim BusClk As UInt32 = &H1D4C00
        Dim timePerBlock As UInt32 = &H7D00

        ' Timer1 stays off until the last line of this method, so it cannot fire while the
        ' controls are half filled; an exception before that line leaves the timer disabled.
        Timer1.Enabled = False

        TextboxTag.Text = Globals.message_data.tag.TrimEnd
        TextBoxMessage.Text = Globals.message_data.message.TrimEnd
        TextBoxLongTag.Text = Globals.message_data.long_tag.TrimEnd
        TextboxDescription.Text = Globals.message_data.description.TrimEnd
        TagDateDay.Value = Globals.message_data.tag_date.day
        TagDatemonth.Value = Globals.message_data.tag_date.month
        ' The stored year is an offset from the control's minimum, so with a Minimum of 1900 and a
        ' stored year of 100 the control shows 2000.
        TagDateyear.Value = TagDateyear.Minimum + Globals.message_data.tag_date.year

        ' Each device id byte is padded to two hex digits. For example,
        ' DeviceId(0) = 5 adds "05". The padded per-byte labels below are read from
        ' Globals.hpsNetmanInfo instead.
        lblUnqID.Text = Hex(hart_device_block_comms.currentLongAddress.ExpandedDeviceType) & Hex(hart_device_block_comms.currentLongAddress.DeviceId(0)).PadLeft(2, "0"c) & Hex(hart_device_block_comms.currentLongAddress.DeviceId(1)).PadLeft(2, "0"c) & Hex(hart_device_block_comms.currentLongAddress.DeviceId(2)).PadLeft(2, "0"c)

        ' Shows only the low byte of the expanded device type, so &H1234 is displayed as "34".
        lblShortDeviceID.Text = Hex(hart_device_block_comms.currentLongAddress.ExpandedDeviceType And &HFF)

        ' Masking keeps the high byte and dividing by 256 shifts it down, so &H1234 gives 18.0,
        ' which Hex shows as "12"; the result is a whole number because the masked low byte is
        ' zero.
        lblManfID.Text = Hex((hart_device_block_comms.currentLongAddress.ExpandedDeviceType And &HFF00&) / 256.0)

        If Globals.hpsNetmanInfo.LongSlaveAddress.DeviceId(0) < &H10 Then
            lblID_0.Text = "0" & Hex(Globals.hpsNetmanInfo.LongSlaveAddress.DeviceId(0))
        Else
            lblID_0.Text = Hex(Globals.hpsNetmanInfo.LongSlaveAddress.DeviceId(0))

        End If

        If Globals.hpsNetmanInfo.LongSlaveAddress.DeviceId(1) < &H10 Then
            lblID_1.Text = "0" & Hex(Globals.hpsNetmanInfo.LongSlaveAddress.DeviceId(1))
        Else
            lblID_1.Text = Hex(Globals.hpsNetmanInfo.LongSlaveAddress.DeviceId(1))
        End If

        If Globals.hpsNetmanInfo.LongSlaveAddress.DeviceId(2) < &H10 Then
            lblID_2.Text = "0" & Hex(Globals.hpsNetmanInfo.LongSlaveAddress.DeviceId(2))
        Else
            lblID_2.Text = Hex(Globals.hpsNetmanInfo.LongSlaveAddress.DeviceId(2))
        End If


        ' Joins the five parts with dashes, for example "12 - 34 - 05 - A0 - 0F".
        lblUN_ID.Text = lblManfID.Text & " - " & lblShortDeviceID.Text & " - " & lblID_0.Text & " - " & lblID_1.Text & " - " & lblID_2.Text

        lblMaxVar.Text = hart_device_block_comms.Number_of_device_variables
        lblConfigChange.Text = hart_device_block_comms.configurationChangedCounter
        NoPreAmblesRequest.Text = Globals.hpsSlaveInfo.NumOfRequestPreambles
        NoPreAmblesResponce.Text = Globals.hpsNetmanInfo.NumOfResponsePreambles
        lblHartVersion.Text = Globals.hpsSlaveInfo.RevisionInfo.UniversalCommandDocument.ToString
        lblDevRev.Text = Globals.hpsSlaveInfo.RevisionInfo.TransmitterSpecificDocument.ToString
        lblSoftWareRev.Text = Globals.hpsSlaveInfo.RevisionInfo.SoftwareRevisionLevel.ToString
        lblHardwareRev.Text = Globals.hpsSlaveInfo.RevisionInfo.HardwareRevisionLevel.ToString
        lblextDevStatus.Text = hart_device_block_comms.extended_device_status
        lblExtdManID.Text = Hex((Globals.hpsSlaveInfo.ManufacturerId And &HFF00&) / 256.0)
        lblExtdDistrID.Text = Hex((Globals.hpsSlaveInfo.DistributerId And &HFF00&) / 256.0)
        lblDeviceProfile.Text = Globals.hpsSlaveInfo.DeviceProfile
        FinalAssyNumber.Value = Globals.hpsSlaveInfo.AssemblyNumber
        ' Masking with &HFEFF clears bit 8 (value 256) and leaves the rest, so a stored &H105 is
        ' shown as polling address 5.
        cboPollingAddress.Value = hart_device_block_comms.poll_address And &HFEFF

        ' Address 0 sets bit &H4 in deviceMask, and the block near the end of this method reads
        ' that bit to word lblLoopEnabled, so the two must agree; the &HFB mask in the other
        ' branch also clears any bits above bit 7.
        If cboPollingAddress.Value = 0 Then
            hart_device_block_comms.deviceMask = hart_device_block_comms.deviceMask Or &H4
            hart_device_block_comms.hart_int(12) = 0
            Panel_Loop_output.Visible = True
        Else
            hart_device_block_comms.deviceMask = hart_device_block_comms.deviceMask And &HFB
            hart_device_block_comms.hart_int(12) = 1
            Panel_Loop_output.Visible = False
        End If

        ' Keeps the change handlers quiet while the numeric controls are assigned from the shared
        ' float array.
        Globals.loading = True
        filter.Value = hart_device_block_comms.hart_float(0)
        Setpoint.Value = hart_device_block_comms.hart_float(1)
        SensorOffset.Value = hart_device_block_comms.hart_float(2)
        SensorOffset_2.Value = hart_device_block_comms.hart_float(12)
        FixedCJ_value.Value = hart_device_block_comms.hart_float(5)
        MinLoopCurrent.Value = hart_device_block_comms.hart_float(6)
        MaxLoopCurrent.Value = hart_device_block_comms.hart_float(7)

        ' Raises the stored preset output to at least 3.5 in the shared array itself, so later
        ' readers of hart_float(8) also see the raised value.
        If (CType(hart_device_block_comms.hart_float(8), Double)) < 3.5 Then hart_device_block_comms.hart_float(8) = 3.5

        PresetOutputValue.Value = CDec(hart_device_block_comms.hart_float(8))

        PVLow.Value = hart_device_block_comms.hart_float(10)
        PVHigh.Value = hart_device_block_comms.hart_float(11)

        ' This visibility choice is repeated from hart_int(0) further down, and that later block
        ' sets the final state.
        If CType(hart_device_block_comms.hart_int(0), Int16) = 0 Then
            Panel_Loop_Range.Visible = True
            PresetOutputValue.Visible = False
        Else
            Panel_Loop_Range.Visible = False
            PresetOutputValue.Visible = True
        End If

        ' config_input_byte(1) chooses the PV scaling mode: 0 hides scaling, 1 shows the scaling
        ' panel, and any other value shows the segment panel and point grid. Each branch ends by
        ' setting loading to False.
        If Globals.HART_PROFILE_CONFIG.config_input_byte(1) = 0 Then
            update_for_PV_signal_load()
            PanelScaling.Visible = False
            PanelSegments.Visible = False
            DataGridChannel.Visible = False
            LblInfoProcessRange.Visible = True
            Lbl_Profile_out_Range.Visible = True
            CboPVUnits.Visible = False
            lblInfoProcessUnits.Visible = False
            Globals.loading = True
            ScaleOff.Checked = True
            ScaleOn.Checked = False
            ScalieProfileOn.Checked = False


            Globals.loading = False
        ElseIf Globals.HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then
            update_for_PV_signal_load()
            PanelScaling.Visible = True
            PanelSegments.Visible = False
            DataGridChannel.Visible = False
            LblInfoProcessRange.Visible = False
            Lbl_Profile_out_Range.Visible = False
            CboPVUnits.Visible = True
            lblInfoProcessUnits.Visible = True
            Globals.loading = True
            ScaleOff.Checked = False
            ScaleOn.Checked = True
            ScalieProfileOn.Checked = False
            Globals.loading = False
        Else
            update_for_PV_signal_load()
            PanelScaling.Visible = False
            PanelSegments.Visible = True
            DataGridChannel.Visible = True
            LblInfoProcessRange.Visible = False
            Lbl_Profile_out_Range.Visible = False
            CboPVUnits.Visible = True
            lblInfoProcessUnits.Visible = True
            Globals.loading = True
            ScaleOff.Checked = False
            ScaleOn.Checked = False
            ScalieProfileOn.Checked = True
            Globals.loading = False
        End If

        ' hart_int(1) selects the wiring: 2 checks 2-wire, 1 checks 4-wire, and any other value
        ' checks 3-wire. loading is False at this point, so these assignments happen with it
        ' cleared.
        If hart_device_block_comms.hart_int(1) = 2 Then

            RadioButton3Wire.Checked = False
            RadioButton2Wire.Checked = True
            RadioButton4Wire.Checked = False

        ElseIf hart_device_block_comms.hart_int(1) = 1 Then

            RadioButton3Wire.Checked = False
            RadioButton2Wire.Checked = False
            RadioButton4Wire.Checked = True

        Else

            RadioButton3Wire.Checked = True
            RadioButton2Wire.Checked = False
            RadioButton4Wire.Checked = False

        End If

        Globals.loading = True
        ' A non-zero hart_int(2) means a preset input, so the sensor panels are hidden and both
        ' sensor labels are drawn in a pale blue instead of black.
        If hart_device_block_comms.hart_int(2) = 0 Then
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

        SensorA_Fail.Value = hart_device_block_comms.hart_float(3)
        SensorB_fail.Value = hart_device_block_comms.hart_float(4)


        ' Reads the bit set or cleared above from the polling address and shows the matching loop
        ' text and output panel.
        If (hart_device_block_comms.deviceMask And &H4) <> 0 Then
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

        ' hart_int(4) equal to 0 selects automatic cold junction and hides the fixed value; any
        ' other value shows it.
        If hart_device_block_comms.hart_int(4) = 0 Then
            RadioButtonCJAuto.Checked = True
            FixedCJ_value.Visible = False
        Else
            RadioButtonCJFixed.Checked = True
            FixedCJ_value.Visible = True
        End If

        ' Final say on the loop range and preset output visibility: 1 shows the preset value and
        ' any other value shows the range panel.
        If hart_device_block_comms.hart_int(0) = 1 Then
            PresetOutputcheckBox.Checked = True
            Panel_Loop_Range.Visible = False
            PresetOutputValue.Visible = True
        Else
            PresetOutputcheckBox.Checked = False
            Panel_Loop_Range.Visible = True
            PresetOutputValue.Visible = False
        End If

        If hart_device_block_comms.hart_int(10) = 1 Then

            CheckBoxNamur43.Checked = True
        Else
            CheckBoxNamur43.Checked = False
        End If
        ' The NAMUR checkbox is shown only for software revision 3 and above, although its checked
        ' state is always loaded.
        If Globals.hpsSlaveInfo.RevisionInfo.SoftwareRevisionLevel >= 3 Then
            CheckBoxNamur43.Visible = True
        Else
            CheckBoxNamur43.Visible = False
        End If



        Globals.loading = True
        ' hart_int(5) must be a valid index into the combo's items, or the SelectedIndex setter
        ' throws.
        CboSelectSensor.SelectedIndex = hart_device_block_comms.hart_int(5)
        Globals.loading = False
        If hart_device_block_comms.hart_int(15) = 1 Then
            WriteProtect.Checked = True
            WriteProtect.ForeColor = Color.Red
        Else
            WriteProtect.Checked = False
            WriteProtect.ForeColor = Color.Black
        End If

        device_status = hart_device_block_comms.hart_int(7)

        ' Format rounds to three decimals before the text is converted into the control's value,
        ' so 4.00049 loads as 4.000.
        TrimOutLow.Value = Format(hart_device_block_comms.loopCurrentTrimPoint.lowerActual, "#0.000")
        TrimOutHigh.Value = Format(hart_device_block_comms.loopCurrentTrimPoint.upperActual, "#0.000")
        ' A marker is shown only when the stored trim value differs from the actual value at that
        ' end of the range.
        If hart_device_block_comms.loopCurrentTrimPoint.lowerTrim = hart_device_block_comms.loopCurrentTrimPoint.lowerActual Then
            LowTrimApplied.Visible = False
        Else
            LowTrimApplied.Visible = True
        End If

        If hart_device_block_comms.loopCurrentTrimPoint.upperActual = hart_device_block_comms.loopCurrentTrimPoint.upperTrim Then
            HighTrimApplied.Visible = False
        Else
            HighTrimApplied.Visible = True
        End If

        ' Being Static, the ToolTip is created once per form and reused on each reload, so the
        ' same object replaces each picture box's tooltip text.
        Static toolTip1 As New ToolTip


        CfgChangeCount.Text = hart_device_block_comms.configurationChangedCounter

        ' Each test requires every bit of the mask to be set. The first three bits use the named
        ' FIELD_DEVICE_STATUS flags, and the rest use the literal masks &H8 through &H80.
        If (Globals.hpsSlaveInfo.FieldDeviceStatus And hart_device_block_comms.FIELD_DEVICE_STATUS.NonPVOutOfLimit) = hart_device_block_comms.FIELD_DEVICE_STATUS.NonPVOutOfLimit Then
            DevStaBit0PicBox.Image = My.Resources.Resources.stateon
            toolTip1.SetToolTip(DevStaBit0PicBox, "ON")

        Else
            DevStaBit0PicBox.Image = My.Resources.Resources.stateoff
            toolTip1.SetToolTip(DevStaBit0PicBox, "OFF")
        End If

        If (Globals.hpsSlaveInfo.FieldDeviceStatus And hart_device_block_comms.FIELD_DEVICE_STATUS.LoopCurrentSaturated) = hart_device_block_comms.FIELD_DEVICE_STATUS.LoopCurrentSaturated Then
            DevStaBit1PicBox.Image = My.Resources.Resources.stateon
            toolTip1.SetToolTip(DevStaBit1PicBox, "ON")
        Else
            DevStaBit1PicBox.Image = My.Resources.Resources.stateoff
            toolTip1.SetToolTip(DevStaBit1PicBox, "OFF")
        End If

        If (Globals.hpsSlaveInfo.FieldDeviceStatus And hart_device_block_comms.FIELD_DEVICE_STATUS.MoreStatusAvailable) = hart_device_block_comms.FIELD_DEVICE_STATUS.MoreStatusAvailable Then
            DevStaBit2PicBox.Image = My.Resources.Resources.stateon
            toolTip1.SetToolTip(DevStaBit2PicBox, "ON")
        Else
            DevStaBit2PicBox.Image = My.Resources.Resources.stateoff
            toolTip1.SetToolTip(DevStaBit2PicBox, "OFF")
        End If
        If (Globals.hpsSlaveInfo.FieldDeviceStatus And &H8) = &H8 Then
            DevStaBit3PicBox.Image = My.Resources.Resources.stateon
            toolTip1.SetToolTip(DevStaBit3PicBox, "ON")

        Else
            DevStaBit3PicBox.Image = My.Resources.Resources.stateoff
            toolTip1.SetToolTip(DevStaBit3PicBox, "OFF")
        End If
        If (Globals.hpsSlaveInfo.FieldDeviceStatus And &H10) = &H10 Then
            DevStaBit4PicBox.Image = My.Resources.Resources.stateon
            toolTip1.SetToolTip(DevStaBit4PicBox, "ON")
        Else
            DevStaBit4PicBox.Image = My.Resources.Resources.stateoff
            toolTip1.SetToolTip(DevStaBit4PicBox, "OFF")
        End If

        If (Globals.hpsSlaveInfo.FieldDeviceStatus And &H20) = &H20 Then
            DevStaBit5PicBox.Image = My.Resources.Resources.stateon
            toolTip1.SetToolTip(DevStaBit5PicBox, "ON")

        Else
            DevStaBit5PicBox.Image = My.Resources.Resources.stateoff
            toolTip1.SetToolTip(DevStaBit5PicBox, "OFF")

        End If
        If (Globals.hpsSlaveInfo.FieldDeviceStatus And &H40) = &H40 Then

            DevStaBit6PicBox.Image = My.Resources.Resources.stateon

            toolTip1.SetToolTip(DevStaBit6PicBox, "ON")
        Else
            DevStaBit6PicBox.Image = My.Resources.Resources.stateoff
            toolTip1.SetToolTip(DevStaBit6PicBox, "OFF")
        End If

        If (Globals.hpsSlaveInfo.FieldDeviceStatus And &H80) = &H80 Then
            DevStaBit7PicBox.Image = My.Resources.Resources.stateon

            toolTip1.SetToolTip(DevStaBit7PicBox, "ON")
        Else
            DevStaBit7PicBox.Image = My.Resources.Resources.stateoff
            toolTip1.SetToolTip(DevStaBit7PicBox, "OFF")

        End If

        ' Shifts each of the low five extended status bits into bit 0; a non-zero result counts as
        ' True and shows the "on" image.
        If ((hart_device_block_comms.extended_device_status >> 0) And &H1) Then
            EXDevStaBit0PicBox.Image = My.Resources.Resources.stateon
            toolTip1.SetToolTip(EXDevStaBit0PicBox, "ON")

        Else
            EXDevStaBit0PicBox.Image = My.Resources.Resources.stateoff
            toolTip1.SetToolTip(EXDevStaBit0PicBox, "OFF")
        End If
        If ((hart_device_block_comms.extended_device_status >> 1) And &H1) Then
            EXDevStaBit1PicBox.Image = My.Resources.Resources.stateon

            toolTip1.SetToolTip(EXDevStaBit1PicBox, "ON")

        Else
            EXDevStaBit1PicBox.Image = My.Resources.Resources.stateoff

            toolTip1.SetToolTip(EXDevStaBit1PicBox, "OFF")

        End If
        If ((hart_device_block_comms.extended_device_status >> 2) And &H1) Then
            EXDevStaBit2PicBox.Image = My.Resources.Resources.stateon

            toolTip1.SetToolTip(EXDevStaBit2PicBox, "ON")

        Else
            EXDevStaBit2PicBox.Image = My.Resources.Resources.stateoff

            toolTip1.SetToolTip(EXDevStaBit2PicBox, "OFF")

        End If

        If ((hart_device_block_comms.extended_device_status >> 3) And &H1) Then
            EXDevStaBit3PicBox.Image = My.Resources.Resources.stateon

            toolTip1.SetToolTip(EXDevStaBit3PicBox, "ON")

        Else
            EXDevStaBit3PicBox.Image = My.Resources.Resources.stateoff

            toolTip1.SetToolTip(EXDevStaBit3PicBox, "OFF")

        End If
        If ((hart_device_block_comms.extended_device_status >> 4) And &H1) Then
            EXDevStaBit4PicBox.Image = My.Resources.Resources.stateon
            toolTip1.SetToolTip(EXDevStaBit4PicBox, "ON")

        Else
            EXDevStaBit4PicBox.Image = My.Resources.Resources.stateoff
            toolTip1.SetToolTip(EXDevStaBit4PicBox, "OFF")

        End If

        ' The segment count is the number of points X_Y_Table reads from the profile array.
        segments.Value = Globals.HART_PROFILE_CONFIG.config_input_byte(2)

        ' loading must be False before Draw_X_Y_Grid_1, which does nothing while the flag is set.
        Globals.loading = False
        Draw_X_Y_Grid_1()
        Timer1.Enabled = True

    End Sub
    ''' <summary>
    ''' Blanks the identity and header fields and resets the dates to their minimums;
    ''' clear_process_data handles the rest of the form.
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
    ''' Like the handlers after it, this shows Warning only for user edits and ignores changes made
    ''' while loading is True.
    ''' </summary>
    Private Sub TextboxTag_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxTag.TextChanged
        If Globals.loading = False Then Warning.Visible = True
    End Sub
    Private Sub cboPollingAddress_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Globals.loading = False Then Warning.Visible = True
    End Sub
    Private Sub TextboxDescription_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxDescription.TextChanged
        If Globals.loading = False Then Warning.Visible = True
    End Sub
    Private Sub TagDateDay_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TagDateDay.ValueChanged
        If Globals.loading = False Then Warning.Visible = True
    End Sub
    Private Sub TagDatemonth_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TagDatemonth.ValueChanged
        If Globals.loading = False Then Warning.Visible = True
    End Sub
    Private Sub TagDateyear_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TagDateyear.ValueChanged
        If Globals.loading = False Then Warning.Visible = True
    End Sub
    Private Sub TextBoxLongTag_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxLongTag.TextChanged
        If Globals.loading = False Then Warning.Visible = True
    End Sub
    Private Sub FinalAssyNumber_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FinalAssyNumber.ValueChanged
        If Globals.loading = False Then Warning.Visible = True
    End Sub
    Private Sub TextBoxMessage_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxMessage.TextChanged
        If Globals.loading = False Then Warning.Visible = True
    End Sub
    ''' <summary>
    ''' Sets loading around the Warning update so any handler raised during it sees the flag set,
    ''' then clears it again.
    ''' </summary>
    Private Sub CurrentDate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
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
        If Globals.loading = False Then Warning.Visible = True
    End Sub
    Private Sub LastSetTime_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Globals.loading = False Then Warning.Visible = True
    End Sub
    Private Sub TimePicker_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Globals.loading = False Then Warning.Visible = True
    End Sub

    ''' <summary>
    ''' TV_units is chosen from TX_CONFIG byte 3: 0 gives "ohms" and any other value gives "mV". The
    ''' label ends up with the combo's selected item, which throws if nothing is selected.
    ''' </summary>
    Private Sub updateSensorRange()

        If Globals.TX_CONFIG.config_input_byte(3) = 0 Then
            TV_units = "ohms"
        Else
            TV_units = "mV"
        End If
        lblPV_Out_Range_Units.Text = PV_units
        lblPV_Out_Range_Units.Text = CboPVUnits.SelectedItem.ToString
    End Sub
    ''' <summary>
    ''' Like the other unit handlers below, this refreshes the range label and shows Warning only
    ''' when the user changes the selection.
    ''' </summary>
    Private Sub units_c_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If Globals.loading = False Then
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
    ''' <summary>
    ''' During loading the preset value's visibility is left to config_to_editor.
    ''' </summary>
    Private Sub PresetOutputcheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If Globals.loading = False Then
            If PresetOutputcheckBox.Checked = True Then

                PresetOutputValue.Visible = True
            Else

                PresetOutputValue.Visible = False
            End If
        End If

    End Sub
    ''' <summary>
    ''' Rebuilds the profile grid from the current profile data and sorts it by the first column in
    ''' ascending order.
    ''' </summary>
    Public Sub Draw_X_Y_Grid_1()


        If Globals.loading = False Then

            ' The header font is replaced with a regular-style copy of the panel font. The old
            ' font is disposed only when it is not one of the fonts still referenced by the panel
            ' or grid.
            Dim oldHeaderFont As Font = DataGridChannel.ColumnHeadersDefaultCellStyle.Font
            DataGridChannel.ColumnHeadersDefaultCellStyle.Font = New Font(PanelProfile.Font, FontStyle.Regular)
            If oldHeaderFont IsNot Nothing AndAlso oldHeaderFont IsNot PanelProfile.Font AndAlso oldHeaderFont IsNot DataGridChannel.Font AndAlso oldHeaderFont IsNot DataGridChannel.DefaultCellStyle.Font Then oldHeaderFont.Dispose()
            DataGridChannel.DataSource = X_Y_Table()

            DataGridChannel.Columns(0).Width = 60
            DataGridChannel.Columns(0).DefaultCellStyle.ForeColor = Color.Blue

            DataGridChannel.Columns(1).Width = 140
            DataGridChannel.Columns(1).DefaultCellStyle.ForeColor = Color.Crimson

            DataGridChannel.Sort(DataGridChannel.Columns(0), ListSortDirection.Ascending)
        End If


    End Sub

    ''' <summary>
    ''' Builds a two-column Decimal table of profile points, with the input value in the first
    ''' column and the PV value in the second.
    ''' </summary>
    Public Function X_Y_Table() As DataTable

        Dim i As Byte
        ' Declare variables.
        Dim myTable As New DataTable()

        Dim Y1 As Decimal
        Dim X1 As Decimal


        myTable.Clear()

        myTable.Columns.Add(profile_input_Units, GetType(System.Decimal))

        myTable.Columns.Add("(PV) " & PV_units, GetType(System.Decimal))

        ' Point i takes its input from fp(2(i-1)) and its PV from fp(2(i-1)+1), so point 3 reads
        ' fp(4) and fp(5); a count of 0 gives an empty table.
        For i = 1 To Globals.HART_PROFILE_CONFIG.config_input_byte(2)

            ' Create a new row and add data to the row.
            myTable.Rows.Add(Format(Globals.HART_PROFILE_CONFIG.fp((i - 1) * 2), "#0.0"), Format(Globals.HART_PROFILE_CONFIG.fp((i - 1) * 2 + 1), "######0.00"))

        Next

        Return myTable

    End Function
    ''' <summary>
    ''' Any header click rebuilds the grid, so the display always returns to ascending order by the
    ''' first column, whichever column was clicked.
    ''' </summary>
    Private Sub DataGridChannel_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridChannel.ColumnHeaderMouseClick
        Draw_X_Y_Grid_1()
    End Sub
    Private Sub DataGridChannel_RowPostPaint(ByVal sender As Object, ByVal e As DataGridViewRowPostPaintEventArgs) Handles DataGridChannel.RowPostPaint

        Using b As New SolidBrush(DataGridChannel.RowHeadersDefaultCellStyle.ForeColor)
            ' Draws a one-based row number in the row header, so row index 0 is labelled 1.
            e.Graphics.DrawString((e.RowIndex + 1.ToString(CultureInfo.CurrentUICulture)), DataGridChannel.DefaultCellStyle.Font, b, e.RowBounds.Location.X + 20, e.RowBounds.Location.Y + 4)
        End Using

    End Sub

End Class
