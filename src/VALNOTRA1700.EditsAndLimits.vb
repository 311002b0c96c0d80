' Handles the editor's control events and keeps VALNOTRA1700_CONFIG and the on-screen controls
' consistent. Every handler except Timer1_Tick checks the shared loading flag. Code that sets
' controls itself raises loading first, so handlers skip writing back; a user edit stores the
' control's value into VALNOTRA1700_CONFIG and shows ToolStripWarning. Selection changes that
' alter other fields (output type, input type, units, fault direction) also call ConfigToEditor to
' refresh the controls. limit_values fits control bounds and config values to the current scale.
' Timer1_Tick polls USB_FTDI for an attached device and sets dserial, the toolbar state and the
' connection flag.
Partial Public Class VALNOTRA1700
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Picks the analogue output type from the selected index and stores that type's default signal
    ''' range and fault level in VALNOTRA1700_CONFIG. Index 0 gives 4 to 20 mA and index 1 gives 0
    ''' to 20 mA. Index 2 starts at 0 to 20 mA but shows the low/high controls for editing. Index 3
    ''' gives 0 to 10 V. Any other index, including -1 when nothing is selected, gives an editable 0
    ''' to 10 V range. The fault signal is 21.5 for the mA types and 10.5 for the volt types.
    ''' </summary>
    Private Sub cboAnaOutType_SelectedIndexChanged(ByVal sender As System.Object, _
                                                   ByVal e As System.EventArgs) Handles ComboBoxAnaOutType.SelectedIndexChanged
        ' Skipped while loading, so code that sets the selection does not overwrite a stored range
        ' with these defaults.
        If (Not loading) Then
            If ComboBoxAnaOutType.SelectedIndex = 0 Then
                CheckBoxOptComp.Visible = False
                NumUpDownOutputLoad.Visible = False
                LabelLoadUnits.Visible = False
                LabelOutputUnit1.Text = "mA"
                LabelOutputUnits2.Text = "mA"
                ' For the fixed ranges the low/high output controls are hidden; they appear only
                ' for index 2 and the final branch.
                NumUpDownLowSignalOut.Visible = False
                NumUpDownHighSignalOut.Visible = False
                LabelAnalogueRangeTo.Visible = False
                LabelOutputUnit1.Visible = False
                VALNOTRA1700_CONFIG.output_type = 0
                VALNOTRA1700_CONFIG.user_output_lo = 4
                VALNOTRA1700_CONFIG.user_output_hi = 20
                VALNOTRA1700_CONFIG.user_set_fault_signal = 21.5
            ElseIf ComboBoxAnaOutType.SelectedIndex = 1 Then
                CheckBoxOptComp.Visible = False
                NumUpDownOutputLoad.Visible = False
                LabelLoadUnits.Visible = False
                LabelOutputUnit1.Text = "mA"
                LabelOutputUnits2.Text = "mA"
                NumUpDownLowSignalOut.Visible = False
                NumUpDownHighSignalOut.Visible = False
                LabelAnalogueRangeTo.Visible = False
                LabelOutputUnit1.Visible = False
                VALNOTRA1700_CONFIG.output_type = 1
                VALNOTRA1700_CONFIG.user_output_lo = 0
                VALNOTRA1700_CONFIG.user_output_hi = 20
                VALNOTRA1700_CONFIG.user_set_fault_signal = 21.5
            ElseIf ComboBoxAnaOutType.SelectedIndex = 2 Then
                CheckBoxOptComp.Visible = False
                NumUpDownOutputLoad.Visible = False
                LabelLoadUnits.Visible = False
                LabelOutputUnit1.Text = "mA"
                LabelOutputUnits2.Text = "mA"
                NumUpDownLowSignalOut.Visible = True
                NumUpDownHighSignalOut.Visible = True
                LabelAnalogueRangeTo.Visible = True
                LabelOutputUnit1.Visible = True
                VALNOTRA1700_CONFIG.output_type = 2
                VALNOTRA1700_CONFIG.user_output_lo = 0
                VALNOTRA1700_CONFIG.user_output_hi = 20
                VALNOTRA1700_CONFIG.user_set_fault_signal = 21.5
            ElseIf ComboBoxAnaOutType.SelectedIndex = 3 Then
                ' Only the volt types show CheckBoxOptComp and NumUpDownOutputLoad, while
                ' LabelLoadUnits stays hidden in every branch.
                CheckBoxOptComp.Visible = True
                NumUpDownOutputLoad.Visible = True
                LabelLoadUnits.Visible = False
                LabelOutputUnit1.Text = "V"
                LabelOutputUnits2.Text = "V"
                NumUpDownLowSignalOut.Visible = False
                NumUpDownHighSignalOut.Visible = False
                LabelAnalogueRangeTo.Visible = False
                LabelOutputUnit1.Visible = False
                VALNOTRA1700_CONFIG.output_type = 3
                VALNOTRA1700_CONFIG.user_output_lo = 0
                VALNOTRA1700_CONFIG.user_output_hi = 10
                VALNOTRA1700_CONFIG.user_set_fault_signal = 10.5
            Else
                CheckBoxOptComp.Visible = True
                NumUpDownOutputLoad.Visible = True
                LabelLoadUnits.Visible = False
                LabelOutputUnit1.Text = "V"
                LabelOutputUnits2.Text = "V"
                NumUpDownLowSignalOut.Visible = True
                NumUpDownHighSignalOut.Visible = True
                LabelAnalogueRangeTo.Visible = True
                LabelOutputUnit1.Visible = True
                VALNOTRA1700_CONFIG.output_type = 4
                VALNOTRA1700_CONFIG.user_output_lo = 0
                VALNOTRA1700_CONFIG.user_output_hi = 10
                VALNOTRA1700_CONFIG.user_set_fault_signal = 10.5
            End If
            ' Refills the controls from the defaults just stored, so the visible low, high and
            ' fault values match the new type.
            ConfigToEditor()
        End If
    End Sub

    Private Sub cboOutErrorSignal_SelectedIndexChanged(ByVal sender As System.Object, _
                                                       ByVal e As System.EventArgs) Handles ComboBoxOutErrorSignal.SelectedIndexChanged

        If (Not loading) Then
            ToolStripWarning.Visible = True
            ' up_scale takes the raw SelectedIndex, so the order of the combo's items decides the
            ' stored value.
            VALNOTRA1700_CONFIG.up_scale = ComboBoxOutErrorSignal.SelectedIndex
            ConfigToEditor()
        End If
    End Sub

    Private Sub cboTcSelect_SelectedIndexChanged(ByVal sender As System.Object, _
                                                 ByVal e As System.EventArgs) Handles ComboBoxTcSelect.SelectedIndexChanged
        If (Not loading) Then
            ToolStripWarning.Visible = True
            ' These three input-selection handlers write nothing to VALNOTRA1700_CONFIG
            ' themselves. configure_for_input_type runs first, and ConfigToEditor then refills the
            ' controls after it.
            configure_for_input_type()
            ConfigToEditor()
        End If
    End Sub

    Private Sub CboRtdSelect_SelectedIndexChanged(ByVal sender As System.Object, _
                                                  ByVal e As System.EventArgs) Handles ComboBoxRtdSelect.SelectedIndexChanged
        If (Not loading) Then
            ToolStripWarning.Visible = True
            configure_for_input_type()
            ConfigToEditor()
        End If
    End Sub

    Private Sub cboProcessType_SelectedIndexChanged(ByVal sender As System.Object, _
                                                  ByVal e As System.EventArgs) Handles CheckBoxProcessType.SelectedIndexChanged
        If (Not loading) Then
            ToolStripWarning.Visible = True
            configure_for_input_type()
            ConfigToEditor()
        End If
    End Sub

    Private Sub cboInputUnits_SelectedIndexChanged(ByVal sender As System.Object, _
                                                 ByVal e As System.EventArgs) Handles ComboBoxInputUnits.SelectedIndexChanged
        If (Not loading) Then
            ' units is stored before configure_for_input_type and ConfigToEditor run, so both
            ' already see the new value.
            VALNOTRA1700_CONFIG.units = ComboBoxInputUnits.SelectedIndex
            configure_for_input_type()
            ConfigToEditor()
            ToolStripWarning.Visible = True
        End If
    End Sub

    ' Each editor control below writes its value back into the field of VALNOTRA1700_CONFIG that
    ' ConfigToEditor fills it from, so Write, M+ and File Save carry the edit.
    Private Sub TextBoxTag_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxTag.TextChanged
        If (Not loading) Then
            ToolStripWarning.Visible = True
            VALNOTRA1700_CONFIG.device_tag = TextBoxTag.Text
        End If
    End Sub

    Private Sub ComboBoxButtons_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxButtons.SelectedIndexChanged
        If (Not loading) Then
            ToolStripWarning.Visible = True
            ' lock_trim, like the two trip actions and up_scale, is stored as the raw combo index.
            VALNOTRA1700_CONFIG.lock_trim = ComboBoxButtons.SelectedIndex
        End If
    End Sub

    Private Sub NumUpDownSetpoint1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumUpDownSetpoint1.ValueChanged
        If (Not loading) Then
            ToolStripWarning.Visible = True
            ' The control's Decimal Value is stored as is. limit_values sets this control's bounds
            ' to the active scale and resets an out-of-range trip1_setpoint.
            VALNOTRA1700_CONFIG.trip1_setpoint = NumUpDownSetpoint1.Value
        End If
    End Sub

    Private Sub NumUpDownSetpoint2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumUpDownSetpoint2.ValueChanged
        If (Not loading) Then
            ToolStripWarning.Visible = True
            VALNOTRA1700_CONFIG.trip2_setpoint = NumUpDownSetpoint2.Value
        End If
    End Sub

    Private Sub NumUpDownDeadBand1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumUpDownDeadBand1.ValueChanged
        If (Not loading) Then
            ToolStripWarning.Visible = True
            ' The hysteresis and delay controls are not among those whose bounds limit_values
            ' sets.
            VALNOTRA1700_CONFIG.trip1_Hyst = NumUpDownDeadBand1.Value
        End If
    End Sub

    Private Sub NumUpDownDeadBand2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumUpDownDeadBand2.ValueChanged
        If (Not loading) Then
            ToolStripWarning.Visible = True
            VALNOTRA1700_CONFIG.trip2_Hyst = NumUpDownDeadBand2.Value
        End If
    End Sub

    Private Sub NumUpDownDelayOn1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumUpDownDelayOn1.ValueChanged
        If (Not loading) Then
            ToolStripWarning.Visible = True
            VALNOTRA1700_CONFIG.trip_1_on_delay = NumUpDownDelayOn1.Value
        End If
    End Sub

    Private Sub NumUpDownDelayOn2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumUpDownDelayOn2.ValueChanged
        If (Not loading) Then
            ToolStripWarning.Visible = True
            VALNOTRA1700_CONFIG.trip_2_on_delay = NumUpDownDelayOn2.Value
        End If
    End Sub

    Private Sub NumUpDownDelayOff1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumUpDownDelayOff1.ValueChanged
        If (Not loading) Then
            ToolStripWarning.Visible = True
            VALNOTRA1700_CONFIG.trip_1_off_delay = NumUpDownDelayOff1.Value
        End If
    End Sub

    Private Sub NumUpDownDelayOff2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumUpDownDelayOff2.ValueChanged
        If (Not loading) Then
            ToolStripWarning.Visible = True
            VALNOTRA1700_CONFIG.trip_2_off_delay = NumUpDownDelayOff2.Value
        End If
    End Sub

    Private Sub ComboBoxTripAction1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxTripAction1.SelectedIndexChanged
        If (Not loading) Then
            ToolStripWarning.Visible = True
            VALNOTRA1700_CONFIG.trip_1_action = ComboBoxTripAction1.SelectedIndex
        End If
    End Sub

    Private Sub ComboBoxTripAction2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxTripAction2.SelectedIndexChanged
        If (Not loading) Then
            ToolStripWarning.Visible = True
            VALNOTRA1700_CONFIG.trip_2_action = ComboBoxTripAction2.SelectedIndex
        End If
    End Sub

    Private Sub NumUpDownErrorSignal_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumUpDownErrorSignal.ValueChanged
        If (Not loading) Then
            ToolStripWarning.Visible = True
            ' limit_values bounds this control to 0 to 21.5 for the mA types and 0 to 10.5 for the
            ' volt types. cboAnaOutType overwrites the stored value with its default whenever the
            ' output type changes.
            VALNOTRA1700_CONFIG.user_set_fault_signal = NumUpDownErrorSignal.Value
        End If
    End Sub

    Private Sub NumericUpDownLowSignal_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownLowSignal.ValueChanged
        If (Not loading) Then
            ToolStripWarning.Visible = True
            ' display_lo_in and display_hi_in are the bounds limit_values uses when range_code is
            ' 29 or less. This handler does not call limit_values, so the setpoint and process-out
            ' bounds change only when it next runs.
            VALNOTRA1700_CONFIG.display_lo_in = NumericUpDownLowSignal.Value
        End If
    End Sub

    Private Sub NumUpDownHighSignal_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumUpDownHighSignal.ValueChanged
        If (Not loading) Then
            ToolStripWarning.Visible = True
            VALNOTRA1700_CONFIG.display_hi_in = NumUpDownHighSignal.Value
        End If
    End Sub

    Private Sub NumUpDownLowProcess_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumUpDownLowProcess.ValueChanged
        If (Not loading) Then
            ToolStripWarning.Visible = True
            ' display_lo_scale and display_hi_scale are the bounds limit_values uses when
            ' range_code is above 29.
            VALNOTRA1700_CONFIG.display_lo_scale = NumUpDownLowProcess.Value
        End If
    End Sub

    Private Sub NumUpDownHighProcess_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumUpDownHighProcess.ValueChanged
        If (Not loading) Then
            ToolStripWarning.Visible = True
            VALNOTRA1700_CONFIG.display_hi_scale = NumUpDownHighProcess.Value
        End If
    End Sub

    Private Sub NumUpDownProcessOutLow_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumUpDownProcessOutLow.ValueChanged
        If (Not loading) Then
            ToolStripWarning.Visible = True
            ' limit_values resets output_lo_range to one end of the active scale when it falls
            ' outside it.
            VALNOTRA1700_CONFIG.output_lo_range = NumUpDownProcessOutLow.Value
        End If
    End Sub

    Private Sub NumUpDownProcessOutHigh_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumUpDownProcessOutHigh.ValueChanged
        If (Not loading) Then
            ToolStripWarning.Visible = True
            VALNOTRA1700_CONFIG.output_hi_range = NumUpDownProcessOutHigh.Value
        End If
    End Sub

    Private Sub NumUpDownLowSignalOut_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumUpDownLowSignalOut.ValueChanged
        If (Not loading) Then
            ToolStripWarning.Visible = True
            ' This control is visible only for output index 2 and the final branch of
            ' cboAnaOutType.
            VALNOTRA1700_CONFIG.user_output_lo = NumUpDownLowSignalOut.Value
        End If
    End Sub

    Private Sub NumUpDownHighSignalOut_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumUpDownHighSignalOut.ValueChanged
        If (Not loading) Then
            ToolStripWarning.Visible = True
            VALNOTRA1700_CONFIG.user_output_hi = NumUpDownHighSignalOut.Value
        End If
    End Sub

    ' The inverse of ConfigToEditor's resolution mapping: entry 2 is 10, entry 1 is 4, entry 0 is 1.
    Private Sub ComboBoxSample_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxSample.SelectedIndexChanged
        If (Not loading) Then
            ToolStripWarning.Visible = True
            ' Any index other than 1 or 2, including -1, stores 1.
            VALNOTRA1700_CONFIG.resolution = If(ComboBoxSample.SelectedIndex = 2, 10, If(ComboBoxSample.SelectedIndex = 1, 4, 1))
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, _
                            ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The timer is disabled for the whole probe and re-enabled at the end, so the next
        ' interval is counted from when this handler finishes, including any 200 ms sleep.
        Timer1.Enabled = False

        ' Probes run in a fixed order: VALNOTRA1700, then DIN_UNIV, then KOS1700. The first one found
        ' sets dserial, and the rest are not tried.
        If USB_FTDI.IsDeviceConnected("VALNOTRA1700") = FT_ERRORS.FT_OK Then

            ' Each of the three device branches sets the same toolbar and panel state; only
            ' dserial differs.
            dserial = "VALNOTRA1700"
            ToolStripButtonWrite.Enabled = True
            ToolStripButtonWrite.Visible = True
            ToolStripButtonRead.Enabled = True
            ToolStripButtonRead.Visible = True
            ToolStripButtonReadProcess.Enabled = True
            ToolStripButtonReadProcess.Visible = True
            ToolStripButtonScan.Visible = True
            ToolStripButtonScan.Enabled = True
            Panel3.Visible = True

            ' Sleep runs on the UI thread, so the form does not respond for 200 ms on each tick
            ' that finds a device.
            System.Threading.Thread.Sleep(200)

            ToolStripSeparator1.Visible = True
            ' connection records that a device was already seen. Timer5 and the warning are
            ' therefore started only on the first tick after a device appears, not on every poll.
            If Not connection Then
                Timer5.Enabled = True
                ToolStripWarning.Visible = True
                connection = True
            End If

        ElseIf USB_FTDI.IsDeviceConnected("DIN_UNIV") = FT_ERRORS.FT_OK Then

            dserial = "DIN_UNIV"
            ToolStripButtonWrite.Enabled = True
            ToolStripButtonWrite.Visible = True
            ToolStripButtonRead.Enabled = True
            ToolStripButtonRead.Visible = True
            ToolStripButtonReadProcess.Enabled = True
            ToolStripButtonReadProcess.Visible = True
            ToolStripButtonScan.Visible = True
            ToolStripButtonScan.Enabled = True
            Panel3.Visible = True

            System.Threading.Thread.Sleep(200)

            ToolStripSeparator1.Visible = True
            If Not connection Then
                Timer5.Enabled = True
                ToolStripWarning.Visible = True
                connection = True
            End If
        ElseIf USB_FTDI.IsDeviceConnected("KOS1700") = FT_ERRORS.FT_OK Then

            dserial = "KOS1700"
            ToolStripButtonWrite.Enabled = True
            ToolStripButtonWrite.Visible = True
            ToolStripButtonRead.Enabled = True
            ToolStripButtonRead.Visible = True
            ToolStripButtonReadProcess.Enabled = True
            ToolStripButtonReadProcess.Visible = True
            ToolStripButtonScan.Visible = True
            ToolStripButtonScan.Enabled = True
            Panel3.Visible = True

            System.Threading.Thread.Sleep(200)

            ToolStripSeparator1.Visible = True
            If Not connection Then
                Timer5.Enabled = True
                ToolStripWarning.Visible = True
                connection = True
            End If
        Else
            ' With no device, Write and Read stay visible but disabled, while ReadProcess, Scan,
            ' the separator and Panel3 are hidden.
            dserial = "NO_DEVICE"
            ToolStripButtonWrite.Enabled = False
            ToolStripButtonWrite.Visible = True
            ToolStripButtonRead.Enabled = False
            ToolStripButtonRead.Visible = True
            ToolStripButtonReadProcess.Enabled = False
            ToolStripButtonReadProcess.Visible = False
            ToolStripButtonScan.Visible = False
            ToolStripButtonScan.Enabled = False
            ToolStripSeparator1.Visible = False
            Panel3.Visible = False
            ' The warning and Timer5 are switched off and then on again, so the net result is the
            ' warning shown and Timer5 enabled. connection is cleared, so the next device found
            ' passes the first-tick check again.
            ToolStripWarning.Visible = False
            Timer5.Enabled = False
            connection = False
            ToolStripWarning.Visible = True
            Timer5.Enabled = True
            ' Close_Port is called on every tick that finds no device, not only once when a device
            ' goes away.
            USB_FTDI.Close_Port()
        End If
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Fits the process-range, setpoint and output-signal controls, and the matching VALNOTRA1700_CONFIG
    ''' values, to the current scale. When range_code is above 29 the bounds come from
    ''' display_lo_scale/display_hi_scale, otherwise from display_lo_in/display_hi_in. A config
    ''' value outside the bounds is reset to one end rather than clamped to the nearest end. For
    ''' example, with bounds -50 to 150 a trip1_setpoint of 200 becomes -50.
    ''' </summary>
    Private Sub limit_values()

        ' range_code above 29 selects the display_*_scale pair as bounds, otherwise display_*_in.
        ' Each branch handles an ascending and a descending pair separately, swapping them so
        ' every control gets its smaller value as Minimum.
        If (VALNOTRA1700_CONFIG.range_code > 29) Then
            If (VALNOTRA1700_CONFIG.display_lo_scale < VALNOTRA1700_CONFIG.display_hi_scale) Then
                ' loading is raised around the bound changes because a NumericUpDown moves its
                ' Value inside a new Minimum or Maximum and raises ValueChanged. Without it, the
                ' handlers above would write the moved value into VALNOTRA1700_CONFIG.
                loading = True
                NumUpDownProcessOutLow.Minimum = VALNOTRA1700_CONFIG.display_lo_scale
                NumUpDownProcessOutLow.Maximum = VALNOTRA1700_CONFIG.display_hi_scale
                NumUpDownProcessOutHigh.Minimum = VALNOTRA1700_CONFIG.display_lo_scale
                NumUpDownProcessOutHigh.Maximum = VALNOTRA1700_CONFIG.display_hi_scale
                NumUpDownSetpoint1.Minimum = VALNOTRA1700_CONFIG.display_lo_scale
                NumUpDownSetpoint1.Maximum = VALNOTRA1700_CONFIG.display_hi_scale
                NumUpDownSetpoint2.Minimum = VALNOTRA1700_CONFIG.display_lo_scale
                NumUpDownSetpoint2.Maximum = VALNOTRA1700_CONFIG.display_hi_scale
                loading = False

                ' In the ascending case output_lo_range goes to the low end, output_hi_range to
                ' the high end, and both setpoints to the low end.
                If VALNOTRA1700_CONFIG.output_lo_range < VALNOTRA1700_CONFIG.display_lo_scale Or _
                   VALNOTRA1700_CONFIG.output_lo_range > VALNOTRA1700_CONFIG.display_hi_scale Then
                    VALNOTRA1700_CONFIG.output_lo_range = VALNOTRA1700_CONFIG.display_lo_scale
                End If

                If VALNOTRA1700_CONFIG.output_hi_range < VALNOTRA1700_CONFIG.display_lo_scale Or _
                   VALNOTRA1700_CONFIG.output_hi_range > VALNOTRA1700_CONFIG.display_hi_scale Then
                    VALNOTRA1700_CONFIG.output_hi_range = VALNOTRA1700_CONFIG.display_hi_scale
                End If

                If VALNOTRA1700_CONFIG.trip1_setpoint < VALNOTRA1700_CONFIG.display_lo_scale Or _
                   VALNOTRA1700_CONFIG.trip1_setpoint > VALNOTRA1700_CONFIG.display_hi_scale Then
                    VALNOTRA1700_CONFIG.trip1_setpoint = VALNOTRA1700_CONFIG.display_lo_scale
                End If

                If VALNOTRA1700_CONFIG.trip2_setpoint < VALNOTRA1700_CONFIG.display_lo_scale Or _
                   VALNOTRA1700_CONFIG.trip2_setpoint > VALNOTRA1700_CONFIG.display_hi_scale Then
                    VALNOTRA1700_CONFIG.trip2_setpoint = VALNOTRA1700_CONFIG.display_lo_scale
                End If
            Else
                ' When display_lo_scale is not below display_hi_scale, the controls get
                ' display_hi_scale as Minimum. Equal values give a one-point range, and any config
                ' value that differs from it is reset.
                loading = True
                NumUpDownProcessOutLow.Minimum = VALNOTRA1700_CONFIG.display_hi_scale
                NumUpDownProcessOutLow.Maximum = VALNOTRA1700_CONFIG.display_lo_scale
                NumUpDownProcessOutHigh.Minimum = VALNOTRA1700_CONFIG.display_hi_scale
                NumUpDownProcessOutHigh.Maximum = VALNOTRA1700_CONFIG.display_lo_scale
                NumUpDownSetpoint1.Minimum = VALNOTRA1700_CONFIG.display_hi_scale
                NumUpDownSetpoint1.Maximum = VALNOTRA1700_CONFIG.display_lo_scale
                NumUpDownSetpoint2.Minimum = VALNOTRA1700_CONFIG.display_hi_scale
                NumUpDownSetpoint2.Maximum = VALNOTRA1700_CONFIG.display_lo_scale
                loading = False

                ' Here output_lo_range goes to display_lo_scale, the larger end, while
                ' output_hi_range and both setpoints go to display_hi_scale, the smaller. For
                ' example, with display_lo_scale 100 and display_hi_scale 0, an output_lo_range of
                ' -5 becomes 100 and a trip1_setpoint of 150 becomes 0.
                If VALNOTRA1700_CONFIG.output_lo_range > VALNOTRA1700_CONFIG.display_lo_scale Or _
                    VALNOTRA1700_CONFIG.output_lo_range < VALNOTRA1700_CONFIG.display_hi_scale Then
                    VALNOTRA1700_CONFIG.output_lo_range = VALNOTRA1700_CONFIG.display_lo_scale
                End If

                If VALNOTRA1700_CONFIG.output_hi_range > VALNOTRA1700_CONFIG.display_lo_scale Or _
                   VALNOTRA1700_CONFIG.output_hi_range < VALNOTRA1700_CONFIG.display_hi_scale Then
                    VALNOTRA1700_CONFIG.output_hi_range = VALNOTRA1700_CONFIG.display_hi_scale
                End If

                If VALNOTRA1700_CONFIG.trip1_setpoint > VALNOTRA1700_CONFIG.display_lo_scale Or _
                   VALNOTRA1700_CONFIG.trip1_setpoint < VALNOTRA1700_CONFIG.display_hi_scale Then
                    VALNOTRA1700_CONFIG.trip1_setpoint = VALNOTRA1700_CONFIG.display_hi_scale
                End If

                If VALNOTRA1700_CONFIG.trip2_setpoint > VALNOTRA1700_CONFIG.display_lo_scale Or _
                   VALNOTRA1700_CONFIG.trip2_setpoint < VALNOTRA1700_CONFIG.display_hi_scale Then
                    VALNOTRA1700_CONFIG.trip2_setpoint = VALNOTRA1700_CONFIG.display_hi_scale
                End If

            End If

        Else
            ' Same pattern as the scale branch, with display_lo_in and display_hi_in as the
            ' bounds.
            If (VALNOTRA1700_CONFIG.display_lo_in < VALNOTRA1700_CONFIG.display_hi_in) Then
                loading = True
                NumUpDownProcessOutLow.Minimum = VALNOTRA1700_CONFIG.display_lo_in
                NumUpDownProcessOutLow.Maximum = VALNOTRA1700_CONFIG.display_hi_in
                NumUpDownProcessOutHigh.Minimum = VALNOTRA1700_CONFIG.display_lo_in
                NumUpDownProcessOutHigh.Maximum = VALNOTRA1700_CONFIG.display_hi_in
                NumUpDownSetpoint1.Minimum = VALNOTRA1700_CONFIG.display_lo_in
                NumUpDownSetpoint1.Maximum = VALNOTRA1700_CONFIG.display_hi_in
                NumUpDownSetpoint2.Minimum = VALNOTRA1700_CONFIG.display_lo_in
                NumUpDownSetpoint2.Maximum = VALNOTRA1700_CONFIG.display_hi_in
                loading = False

                If VALNOTRA1700_CONFIG.output_lo_range < VALNOTRA1700_CONFIG.display_lo_in Or _
                   VALNOTRA1700_CONFIG.output_lo_range > VALNOTRA1700_CONFIG.display_hi_in Then
                    VALNOTRA1700_CONFIG.output_lo_range = VALNOTRA1700_CONFIG.display_lo_in
                End If

                If VALNOTRA1700_CONFIG.output_hi_range < VALNOTRA1700_CONFIG.display_lo_in Or _
                   VALNOTRA1700_CONFIG.output_hi_range > VALNOTRA1700_CONFIG.display_hi_in Then
                    VALNOTRA1700_CONFIG.output_hi_range = VALNOTRA1700_CONFIG.display_hi_in
                End If

                If VALNOTRA1700_CONFIG.trip1_setpoint < VALNOTRA1700_CONFIG.display_lo_in Or _
                   VALNOTRA1700_CONFIG.trip1_setpoint > VALNOTRA1700_CONFIG.display_hi_in Then
                    VALNOTRA1700_CONFIG.trip1_setpoint = VALNOTRA1700_CONFIG.display_lo_in
                End If

                If VALNOTRA1700_CONFIG.trip2_setpoint < VALNOTRA1700_CONFIG.display_lo_in Or _
                   VALNOTRA1700_CONFIG.trip2_setpoint > VALNOTRA1700_CONFIG.display_hi_in Then
                    VALNOTRA1700_CONFIG.trip2_setpoint = VALNOTRA1700_CONFIG.display_lo_in
                End If
            Else
                loading = True
                NumUpDownProcessOutLow.Minimum = VALNOTRA1700_CONFIG.display_hi_in
                NumUpDownProcessOutLow.Maximum = VALNOTRA1700_CONFIG.display_lo_in
                NumUpDownProcessOutHigh.Minimum = VALNOTRA1700_CONFIG.display_hi_in
                NumUpDownProcessOutHigh.Maximum = VALNOTRA1700_CONFIG.display_lo_in
                NumUpDownSetpoint1.Minimum = VALNOTRA1700_CONFIG.display_hi_in
                NumUpDownSetpoint1.Maximum = VALNOTRA1700_CONFIG.display_lo_in
                NumUpDownSetpoint2.Minimum = VALNOTRA1700_CONFIG.display_hi_in
                NumUpDownSetpoint2.Maximum = VALNOTRA1700_CONFIG.display_lo_in
                loading = False

                ' In this descending case output_lo_range is reset to display_hi_in,
                ' output_hi_range to display_lo_in, and both setpoints to display_hi_in, the
                ' smaller end. For example, with display_lo_in 20 and display_hi_in 4, an
                ' output_hi_range of 25 becomes 20 and an output_lo_range of 2 becomes 4.
                If VALNOTRA1700_CONFIG.output_lo_range > VALNOTRA1700_CONFIG.display_lo_in Or _
                   VALNOTRA1700_CONFIG.output_lo_range < VALNOTRA1700_CONFIG.display_hi_in Then
                    VALNOTRA1700_CONFIG.output_lo_range = VALNOTRA1700_CONFIG.display_hi_in
                End If

                If VALNOTRA1700_CONFIG.output_hi_range > VALNOTRA1700_CONFIG.display_lo_in Or _
                   VALNOTRA1700_CONFIG.output_hi_range < VALNOTRA1700_CONFIG.display_hi_in Then
                    VALNOTRA1700_CONFIG.output_hi_range = VALNOTRA1700_CONFIG.display_lo_in
                End If

                If VALNOTRA1700_CONFIG.trip1_setpoint > VALNOTRA1700_CONFIG.display_lo_in Or _
                   VALNOTRA1700_CONFIG.trip1_setpoint < VALNOTRA1700_CONFIG.display_hi_in Then
                    VALNOTRA1700_CONFIG.trip1_setpoint = VALNOTRA1700_CONFIG.display_hi_in
                End If

                If VALNOTRA1700_CONFIG.trip2_setpoint > VALNOTRA1700_CONFIG.display_lo_in Or _
                   VALNOTRA1700_CONFIG.trip2_setpoint < VALNOTRA1700_CONFIG.display_hi_in Then
                    VALNOTRA1700_CONFIG.trip2_setpoint = VALNOTRA1700_CONFIG.display_hi_in
                End If

            End If

            If (VALNOTRA1700_CONFIG.display_lo_in < VALNOTRA1700_CONFIG.display_hi_in) Then
            If VALNOTRA1700_CONFIG.output_lo_range < VALNOTRA1700_CONFIG.display_lo_in Or _
               VALNOTRA1700_CONFIG.output_lo_range > VALNOTRA1700_CONFIG.display_hi_in Then
                VALNOTRA1700_CONFIG.output_lo_range = VALNOTRA1700_CONFIG.display_lo_in
            End If

            If VALNOTRA1700_CONFIG.output_hi_range < VALNOTRA1700_CONFIG.display_lo_in Or _
               VALNOTRA1700_CONFIG.output_hi_range > VALNOTRA1700_CONFIG.display_hi_in Then
                VALNOTRA1700_CONFIG.output_hi_range = VALNOTRA1700_CONFIG.display_hi_in
            End If


            If VALNOTRA1700_CONFIG.trip1_setpoint < VALNOTRA1700_CONFIG.display_lo_in Or _
               VALNOTRA1700_CONFIG.trip1_setpoint > VALNOTRA1700_CONFIG.display_hi_in Then
                VALNOTRA1700_CONFIG.trip1_setpoint = VALNOTRA1700_CONFIG.display_lo_in
            End If

            If VALNOTRA1700_CONFIG.trip2_setpoint < VALNOTRA1700_CONFIG.display_lo_in Or _
               VALNOTRA1700_CONFIG.trip2_setpoint > VALNOTRA1700_CONFIG.display_hi_in Then
                VALNOTRA1700_CONFIG.trip2_setpoint = VALNOTRA1700_CONFIG.display_lo_in
            End If
            End If

        End If
        ' The signal bounds depend only on output_type: below 3 means the mA types with a 21.5
        ' ceiling, and 3 or above means the volt types with 10.5. loading again hides any
        ' ValueChanged these assignments raise.
        loading = True
        If VALNOTRA1700_CONFIG.output_type < 3 Then
            NumUpDownLowSignalOut.Minimum = 0
            NumUpDownLowSignalOut.Maximum = 21.5
            NumUpDownHighSignalOut.Minimum = 0
            NumUpDownHighSignalOut.Maximum = 21.5
            NumUpDownErrorSignal.Minimum = 0
            NumUpDownErrorSignal.Maximum = 21.5
        Else
            NumUpDownLowSignalOut.Minimum = 0
            NumUpDownLowSignalOut.Maximum = 10.5
            NumUpDownHighSignalOut.Minimum = 0
            NumUpDownHighSignalOut.Maximum = 10.5
            NumUpDownErrorSignal.Minimum = 0
            NumUpDownErrorSignal.Maximum = 10.5
        End If
        loading = False
        ' These resets change only VALNOTRA1700_CONFIG, not the controls, so they can run after loading
        ' is lowered.
        If VALNOTRA1700_CONFIG.user_output_lo < NumUpDownLowSignalOut.Minimum Or _
           VALNOTRA1700_CONFIG.user_output_lo > NumUpDownLowSignalOut.Maximum Then
            ' user_output_lo resets to 0, the minimum, while user_output_hi and
            ' user_set_fault_signal reset to the maximum, 21.5 or 10.5.
            VALNOTRA1700_CONFIG.user_output_lo = NumUpDownLowSignalOut.Minimum
        End If
        ' user_output_hi and the fault signal are checked against NumUpDownLowSignalOut's maximum,
        ' which equals the maximum just given to NumUpDownHighSignalOut and NumUpDownErrorSignal.
        ' For example, a volt type with user_output_hi 20 lies above 10.5 and becomes 10.5.
        If VALNOTRA1700_CONFIG.user_output_hi < NumUpDownLowSignalOut.Minimum Or _
           VALNOTRA1700_CONFIG.user_output_hi > NumUpDownLowSignalOut.Maximum Then
            VALNOTRA1700_CONFIG.user_output_hi = NumUpDownLowSignalOut.Maximum
        End If
        If VALNOTRA1700_CONFIG.user_set_fault_signal < NumUpDownErrorSignal.Minimum Or _
            VALNOTRA1700_CONFIG.user_set_fault_signal > NumUpDownErrorSignal.Maximum Then
            VALNOTRA1700_CONFIG.user_set_fault_signal = NumUpDownLowSignalOut.Maximum
        End If
    End Sub

    ''' <summary>
    ''' Copies LabelProcessUnits' text into my_process_Units and the three other unit labels, but
    ''' only when not loading.
    ''' </summary>
    Private Sub ProcessUnits_TextChanged(ByVal sender As System.Object, _
                                         ByVal e As System.EventArgs) Handles LabelProcessUnits.TextChanged
        If (Not loading) Then
            my_process_Units = LabelProcessUnits.Text
            LabelProcessUnits1.Text = LabelProcessUnits.Text
            LabelProcessUnits2.Text = LabelProcessUnits.Text
            LabelProcessUnits3.Text = LabelProcessUnits.Text
        End If

        ' The warning is shown on every text change, even while loading, because this line is
        ' outside the check.
        ToolStripWarning.Visible = True
    End Sub

End Class
