' Moves the device configuration between the DM650RT editor form and its configuration record. One
' function loads the DM600_config integer, float and string slots from Smart_Display_comms into
' the form controls. The other reads the controls back into DM600_config. Integer slots hold flags
' and combo indexes, float slots hold signal limits, setpoints, bands and totaliser values, and fp
' holds the X/Y profile points as interleaved pairs. Both functions use the same slot numbers and
' the same code tables (pulse duration 2/4/8/16/32 and time base 1/60/3600), so a change to one
' mapping must be mirrored in the other. The shared loading flag is set while the controls are
' filled, and the load path clears it on each of its exits.
Imports System.IO.Ports
Imports Microsoft.Win32
Partial Public Class DM650RT
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Fills the editor from Smart_Display_comms.DM600_config. It returns True when the fill is
    ''' skipped because loading is already set, or when any step raises an error. A completed fill
    ''' leaves the result at its default of False. Controls receive their ranges before their
    ''' values, so a stored value outside the range raises an error that lands in ErrVal.
    ''' </summary>
    Private Function write_DM650RT_config_to_editor() As Boolean

        ' Any exception below jumps to ErrVal, for example a SelectedIndex outside a combo's item
        ' list or a NumericUpDown value outside its Minimum and Maximum. ErrVal reports the error,
        ' calls Close_Port and returns True.
        On Error GoTo ErrVal
        PV_Units.Text = Smart_Display_comms.DM650RT_Process_units
        TotalUnits.Text = Smart_Display_comms.DM650RT_total_units


        ' The totaliser decimal-place setting is applied before the loading guard, so it runs even
        ' on a re-entrant call. The slot value must be a valid index of cboTotalDP, or the
        ' assignment raises.
        cboTotalDP.SelectedIndex = Smart_Display_comms.DM600_config.int(11)


        Smart_Display_comms.total_decimal_place = Smart_Display_comms.DM600_config.int(11)


        ' Picks the totaliser range and spin-box step from the decimal places, and each extra
        ' place divides the range by ten. For example, 2 gives ±100000 with steps of 0.01. Only 0,
        ' 1 and 2 are matched; every other value falls through to 3 places with ±10000.
        If Smart_Display_comms.total_decimal_place = 0 Then
            total_display_range.Text = "Display Full range (-10000000 to 10000000)"
            min_total_display_value = -10000000
            max_total_display_value = 10000000
            total_display_default = 10000000
            totalstart_A.Increment = 1
            totalstart_A.DecimalPlaces = 0
            TotalReset_A.Increment = 1
            TotalReset_A.DecimalPlaces = 0
            TotalReset_A_count_down.Increment = 1
            TotalReset_A_count_down.DecimalPlaces = 0
        Else
            If Smart_Display_comms.total_decimal_place = 1 Then
                total_display_range.Text = "Display Full range (-1000000.0 to 1000000.0)"
                min_total_display_value = -1000000
                max_total_display_value = 1000000
                total_display_default = 1000000
                totalstart_A.Increment = 0.1
                totalstart_A.DecimalPlaces = 1
                TotalReset_A.Increment = 0.1
                TotalReset_A.DecimalPlaces = 1
                TotalReset_A_count_down.Increment = 0.1
                TotalReset_A_count_down.DecimalPlaces = 1
            Else
                If Smart_Display_comms.total_decimal_place = 2 Then
                    total_display_range.Text = "Display Full range (-100000.00 to 100000.00)"
                    min_total_display_value = -100000
                    max_total_display_value = 100000
                    total_display_default = 100000
                    totalstart_A.Increment = 0.01
                    totalstart_A.DecimalPlaces = 2
                    TotalReset_A.Increment = 0.01
                    TotalReset_A.DecimalPlaces = 2
                    TotalReset_A_count_down.Increment = 0.01
                    TotalReset_A_count_down.DecimalPlaces = 2
                Else
                    total_display_range.Text = "Display Full range (-10000.000 to 10000.000)"
                    min_total_display_value = -10000
                    max_total_display_value = 10000
                    total_display_default = 10000
                    totalstart_A.Increment = 0.001
                    totalstart_A.DecimalPlaces = 3
                    TotalReset_A.Increment = 0.001
                    TotalReset_A.DecimalPlaces = 3
                    TotalReset_A_count_down.Increment = 0.001
                    TotalReset_A_count_down.DecimalPlaces = 3
                End If

            End If
        End If

        ' Re-entrancy guard: only a call made while loading is False fills the rest of the form. A
        ' call made while loading is True returns True at once and clears the flag.
        If loading = False Then

            loading = True

            ToolStripWarning.Visible = True


            MinSignal.Value = Smart_Display_comms.DM600_config.floats(0)
            MaxSignal.Value = Smart_Display_comms.DM600_config.floats(1)


            ' in_min and in_max come from config_input_float(2) and (3), not from the floats
            ' array. InputRangedValuesFromSensor uses them, so they must be set before that call.
            in_min = Smart_Display_comms.DM600_config.config_input_float(2)
            in_max = Smart_Display_comms.DM600_config.config_input_float(3)
            InputRangedValuesFromSensor()

            ' int(0) above zero selects preset-input mode, which shows PresetValue and hides the
            ' signal panel. write_editor_into_DM650RT_config stores this flag as 1 or 0.
            If Smart_Display_comms.DM600_config.int(0) > 0 Then
                PresetValue.Visible = True
                PanelSignalSet.Visible = False
                PresetInput.Checked = True
            Else
                PresetInput.Checked = False
                PresetValue.Visible = False
                PanelSignalSet.Visible = True
            End If

            ' int(1) set to any non-zero value enables the X/Y profile and shows the segment panel
            ' and grid.
            If Smart_Display_comms.DM600_config.int(1) = 0 Then
                SetX_Y.Checked = False
                PanelSegments.Visible = False
                DataGridProfile.Visible = False
            Else
                SetX_Y.Checked = True
                PanelSegments.Visible = True
                DataGridProfile.Visible = True
            End If

            ' int(2) equal to 0 means a current input and any other value means volts. input_units
            ' is set here as well, so later code sees the matching unit text.
            If Smart_Display_comms.DM600_config.int(2) = 0 Then
                input_units = "mA"
                RadButtInmA.Checked = True
            Else
                input_units = "V"
                RadButtInVolts.Checked = True
            End If

            If Smart_Display_comms.DM600_config.int(12) = 1 Then
                TripAlert.Checked = True
            Else
                TripAlert.Checked = False
            End If


            ' CheckForAdvanced runs after the advanced action index is set and before
            ' DisplayVariables receives its index.
            CboAdvancedDisplayAction.SelectedIndex = Smart_Display_comms.DM600_config.int(4)
            CheckForAdvanced()
            DisplayVariables.SelectedIndex = Smart_Display_comms.DM600_config.int(5)

            RelaySource.SelectedIndex = Smart_Display_comms.DM600_config.int(6)
            ' Converts the stored pulse duration into a combo index: 2, 4, 8 and 16 map to indexes
            ' 0 to 3, and any other value, such as 32 or 0, maps to index 4. The write function
            ' turns index 4 into 32, so an unknown stored value becomes 32 after a round trip.
            If Smart_Display_comms.DM600_config.int(8) = 2 Then
                CboPulseDuration.SelectedIndex = 0
            Else
                If Smart_Display_comms.DM600_config.int(8) = 4 Then
                    CboPulseDuration.SelectedIndex = 1
                Else
                    If Smart_Display_comms.DM600_config.int(8) = 8 Then
                        CboPulseDuration.SelectedIndex = 2
                    Else
                        If Smart_Display_comms.DM600_config.int(8) = 16 Then
                            CboPulseDuration.SelectedIndex = 3
                        Else
                            CboPulseDuration.SelectedIndex = 4
                        End If
                    End If


                End If


            End If
            cboRelay_Action.SelectedIndex = Smart_Display_comms.DM600_config.int(7)


            check_range_config()

            If Smart_Display_comms.DM600_config.int(9) = 1 Then
                AlertMessageCheckBox.Checked = True
            Else
                AlertMessageCheckBox.Checked = False
            End If

            If Smart_Display_comms.DM600_config.int(10) = 1 Then
                BatteryAlert.Checked = True
            Else
                BatteryAlert.Checked = False
            End If


            cboUp_down.SelectedIndex = Smart_Display_comms.DM600_config.int(13)

            cboDecimalPlaces.SelectedIndex = Smart_Display_comms.DM600_config.int(14)
            ' The display decimal places set the process-value range, and each place divides
            ' ±900000 by ten; 3 gives ±900.000 with steps of 0.001. Indexes 0 to 2 leave
            ' display_default unchanged, while 3 and 4 set it to 100 and 10. Any index above 4
            ' takes the 5-place branch and sets display_default to 1.
            If Smart_Display_comms.DM600_config.int(14) = 0 Then
                DisplayRange.Text = "Display Full range (-900000 to 900000)"
                min_display_value = -900000
                max_display_value = 900000
                ProfileOutLo.DecimalPlaces = 0
                ProfileOutLo.Increment = 1
                ProfileOutHi.DecimalPlaces = 0
                ProfileOutHi.Increment = 1
            Else
                If Smart_Display_comms.DM600_config.int(14) = 1 Then
                    DisplayRange.Text = "Display Full range (-90000.0 to 90000.0)"
                    min_display_value = -90000
                    max_display_value = 90000
                    ProfileOutLo.DecimalPlaces = 1
                    ProfileOutLo.Increment = 0.1
                    ProfileOutHi.DecimalPlaces = 1
                    ProfileOutHi.Increment = 0.1
                Else
                    If Smart_Display_comms.DM600_config.int(14) = 2 Then
                        DisplayRange.Text = "Display Full range (-9000.00 to 9000.00)"
                        min_display_value = -9000
                        max_display_value = 9000
                        ProfileOutLo.DecimalPlaces = 2
                        ProfileOutLo.Increment = 0.01
                        ProfileOutHi.DecimalPlaces = 2
                        ProfileOutHi.Increment = 0.01

                    Else
                        If Smart_Display_comms.DM600_config.int(14) = 3 Then
                            DisplayRange.Text = "Display Full range (-900.000 to 900.000)"
                            min_display_value = -900
                            max_display_value = 900
                            display_default = 100
                            ProfileOutLo.DecimalPlaces = 3
                            ProfileOutLo.Increment = 0.001
                            ProfileOutHi.DecimalPlaces = 3
                            ProfileOutHi.Increment = 0.001
                        Else
                            If Smart_Display_comms.DM600_config.int(14) = 4 Then
                                DisplayRange.Text = "Display Full range (-90.0000 to 90.0000)"
                                min_display_value = -90
                                max_display_value = 90
                                display_default = 10
                                ProfileOutLo.DecimalPlaces = 4
                                ProfileOutLo.Increment = 0.0001
                                ProfileOutHi.DecimalPlaces = 4
                                ProfileOutHi.Increment = 0.0001
                            Else
                                DisplayRange.Text = "Display Full range (-9.00000 to 9.00000)"
                                min_display_value = -9
                                max_display_value = 9
                                display_default = 1
                                ProfileOutLo.DecimalPlaces = 5
                                ProfileOutLo.Increment = 0.00001
                                ProfileOutHi.DecimalPlaces = 5
                                ProfileOutHi.Increment = 0.00001
                            End If

                        End If
                    End If

                End If
            End If
            ' The values are zeroed before the new Minimum and Maximum are applied, and the stored
            ' values are assigned only afterwards. This checks each stored value against the range
            ' for the current decimal places, and a value outside it raises and goes to ErrVal.
            ProfileOutLo.Value = 0
            ProfileOutHi.Value = 0
            ProfileOutLo.Minimum = min_display_value
            ProfileOutLo.Maximum = max_display_value
            ProfileOutHi.Minimum = min_display_value
            ProfileOutHi.Maximum = max_display_value


            PV_low = Smart_Display_comms.DM600_config.floats(2)
            ProfileOutLo.Value = PV_low


            PV_high = Smart_Display_comms.DM600_config.floats(3)
            ProfileOutHi.Value = PV_high


            ' SetPoint and both bands follow the same zero, then range, then value order as the
            ' profile outputs. DeadBand gets no range here and keeps whatever limits it already
            ' has.
            SetPoint.Value = 0
            SetPoint.Minimum = min_display_value
            SetPoint.Maximum = max_display_value


            HighBand.Value = 0
            HighBand.Minimum = min_display_value
            HighBand.Maximum = max_display_value
            LowBand.Value = 0
            LowBand.Minimum = min_display_value
            LowBand.Maximum = max_display_value

            ' HighBand comes from floats(7) and LowBand from floats(6), which are the same slots
            ' the write function fills.
            SetPoint.Value = Smart_Display_comms.DM600_config.floats(4)
            HighBand.Value = Smart_Display_comms.DM600_config.floats(7)
            LowBand.Value = Smart_Display_comms.DM600_config.floats(6)
            DeadBand.Value = Smart_Display_comms.DM600_config.floats(5)

            ' int(15) equal to 1 selects BarGraph_Log_Vol and any other value selects BarGraph_mA.
            ' Both boxes are set together, so exactly one ends up checked.
            If (Smart_Display_comms.DM600_config.int(15) = 1) Then
                BarGraph_Log_Vol.Checked = True
                BarGraph_mA.Checked = False
            Else
                BarGraph_mA.Checked = True
                BarGraph_Log_Vol.Checked = False
            End If

            ComboBoxrelaymessage_on_A.SelectedIndex = Smart_Display_comms.DM600_config.relay_message_on_A(0)
            ComboBoxrelaymessage_off_A.SelectedIndex = Smart_Display_comms.DM600_config.relay_message_on_A(1)
            Relay_title.Text = Smart_Display_comms.DM600_config.relay_A_title
            Relay_title.Text = Smart_Display_comms.DM600_config.relay_A_title
            Preset_signal_value.Value = Smart_Display_comms.DM600_config.floats(15)

            PV_Units.Text = Smart_Display_comms.DM650RT_Process_units
            TotalUnits.Text = Smart_Display_comms.DM650RT_total_units
            ' The process unit text is also copied into the tag manifest's log_unit_string and the
            ' output label, so all three show the same units.
            Smart_Display_comms.smart_display_tag_manifest.log_unit_string = PV_Units.Text

            lblOut1ProcessUnits.Text = PV_Units.Text
            ' Divisor and factor are rounded to two decimals before they reach the spin boxes, so
            ' 2.456 shows as 2.46. Saving without editing then writes back the rounded value.
            Divisor_A.Value = Math.Round(Smart_Display_comms.DM600_config.floats(9), 2)
            Factor_A.Value = Math.Round(Smart_Display_comms.DM600_config.floats(10), 2)

            ' The time base is stored in seconds, and rounding first lets a value such as 59.7
            ' match 60. A value of 1 gives index 0 and 60 gives index 1. Anything else, such as
            ' 3600, gives index 2, which the write function stores as 3600.
            If Math.Round(Smart_Display_comms.DM600_config.floats(8), 0) = 1 Then
                TimeBase_A.SelectedIndex = 0
            Else
                If Math.Round(Smart_Display_comms.DM600_config.floats(8), 0) = 60 Then
                    TimeBase_A.SelectedIndex = 1
                Else
                    TimeBase_A.SelectedIndex = 2
                End If

            End If

            totalstart_A.Value = Smart_Display_comms.DM600_config.floats(11)

            TotalReset_A.Value = Smart_Display_comms.DM600_config.floats(12)
            TotalReset_A_count_down.Value = Smart_Display_comms.DM600_config.floats(13)

            BatchReset.Value = Smart_Display_comms.DM600_config.floats(14)

            ' set_form runs while loading is still True, and the flag is cleared only after it
            ' returns.
            set_form()
            loading = False


        Else
            write_DM650RT_config_to_editor = True
            loading = False
            Exit Function
        End If

        loading = False
        ' The grids are drawn after loading has been cleared, and only on the path that completed
        ' the fill.
        Draw_X_Y_Grid_Sections()

        Draw_X_Y_Grid1()


        Exit Function
' Error exit: the message is shown, the port is closed and the function returns True. loading is
' cleared so that the guard does not block a later fill.
ErrVal:
        MessageBox.Show("Error  reading config")
        Close_Port()


        write_DM650RT_config_to_editor = True
        loading = False

    End Function

    ''' <summary>
    ''' Copies the editor controls into DM600_config, the reverse of write_DM650RT_config_to_editor,
    ''' and returns False. It has no error handler, so a failure such as a message combo with no
    ''' selection raises to the caller.
    ''' </summary>
    Public Function write_editor_into_DM650RT_config() As Boolean

        Dim i3 As Byte
        Dim i6 As Byte

        device_mode = 1
        ' total_decimal_place is refreshed from the combo so that it and int(11) agree with the
        ' editor.
        total_decimal_place = cboTotalDP.SelectedIndex


        DM600_config.int(11) = total_decimal_place

        DM600_config.floats(0) = MinSignal.Value
        DM600_config.floats(1) = MaxSignal.Value

        PV_low = ProfileOutLo.Value
        DM600_config.floats(2) = PV_low
        PV_high = ProfileOutHi.Value
        DM600_config.floats(3) = PV_high


        ' config_input_byte(2) holds the number of profile segments and sets the bound of the copy
        ' loop below. The other three bytes are always written as 0.
        DM600_config.config_input_byte(0) = 0
        DM600_config.config_input_byte(1) = 0
        DM600_config.config_input_byte(2) = segments.Value
        DM600_config.config_input_byte(3) = 0


        ' All 48 profile slots are cleared first, so points from an earlier, longer profile do not
        ' remain beyond the current segment count.
        For i6 = 0 To 47
            DM600_config.fp(i6) = 0
        Next

        ' Each grid row becomes an interleaved x,y pair. With 3 segments, fp(0..5) receive
        ' x0,y0,x1,y1,x2,y2 and fp(6..47) stay 0. Rows are read by index, so DataGridProfile needs
        ' at least as many rows as segments, and 24 rows fill all 48 slots.
        Dim ix As Byte
        Dim x, y As Decimal
        ix = 0
        For i3 = 0 To DM600_config.config_input_byte(2) - 1
            x = DataGridProfile.Rows(i3).Cells(0).Value
            y = DataGridProfile.Rows(i3).Cells(1).Value

            DM600_config.fp(ix) = x
            DM600_config.fp(ix + 1) = y
            ix = ix + 2
        Next i3


        ' Units are left-padded to six characters before Clean_string, so "mA" becomes four spaces
        ' followed by mA. PadLeft does not shorten longer text.
        DM650RT_Process_units = Clean_string(PV_Units.Text.PadLeft(6, " "c))
        DM650RT_total_units = Clean_string(TotalUnits.Text.PadLeft(6, " "c))


        ' The preset panels are brought in line with the checkbox here as well, matching the load
        ' path.
        If PresetInput.Checked = True Then
            PresetValue.Visible = True
            PanelSignalSet.Visible = False
            DM600_config.int(0) = 1
        Else
            PresetValue.Visible = False
            PanelSignalSet.Visible = True
            DM600_config.int(0) = 0
        End If

        If SetX_Y.Checked = False Then
            DM600_config.int(1) = 0
        Else
            DM600_config.int(1) = 1
        End If

        If RadButtInmA.Checked = True Then
            input_units = "mA"
            DM600_config.int(2) = 0
        Else
            input_units = "V"
            DM600_config.int(2) = 1
        End If

        If TripAlert.Checked = True Then
            DM600_config.int(12) = 1
        Else
            DM600_config.int(12) = 0
        End If

        DM600_config.int(4) = CboAdvancedDisplayAction.SelectedIndex

        DM600_config.int(5) = DisplayVariables.SelectedIndex

        DM600_config.int(6) = RelaySource.SelectedIndex

        DM600_config.int(7) = cboRelay_Action.SelectedIndex
        If AlertMessageCheckBox.Checked = True Then
            DM600_config.int(9) = 1
        Else
            DM600_config.int(9) = 0
        End If

        If BatteryAlert.Checked = True Then
            DM600_config.int(10) = 1
        Else
            DM600_config.int(10) = 0
        End If


        DM600_config.int(13) = cboUp_down.SelectedIndex


        DM600_config.int(14) = cboDecimalPlaces.SelectedIndex

        If BarGraph_Log_Vol.Checked = True Then
            DM600_config.int(15) = 1
        Else
            DM600_config.int(15) = 0
        End If


        DM600_config.floats(9) = Divisor_A.Value
        DM600_config.floats(10) = Factor_A.Value

        PV_low = ProfileOutLo.Value
        DM600_config.floats(2) = PV_low
        PV_high = ProfileOutHi.Value
        DM600_config.floats(3) = PV_high

        DM600_config.floats(4) = SetPoint.Value
        DM600_config.floats(5) = DeadBand.Value
        DM600_config.floats(6) = LowBand.Value
        DM600_config.floats(7) = HighBand.Value
        DM600_config.floats(11) = totalstart_A.Value

        DM600_config.floats(12) = TotalReset_A.Value
        DM600_config.floats(13) = TotalReset_A_count_down.Value

        ' Time base index 0 maps to 1 second, index 1 to 60, and any other index to 3600. This
        ' matches the rounding table in the load path.
        If TimeBase_A.SelectedIndex = 0 Then
            DM600_config.floats(8) = 1
        Else

            If TimeBase_A.SelectedIndex = 1 Then
                DM600_config.floats(8) = 60
            Else

                DM600_config.floats(8) = 3600

            End If


        End If

        ' Pulse indexes 0 to 3 become 2, 4, 8 and 16. Any other index, including -1 when nothing
        ' is selected, becomes 32.
        If CboPulseDuration.SelectedIndex = 0 Then
            DM600_config.int(8) = 2
        Else
            If CboPulseDuration.SelectedIndex = 1 Then
                DM600_config.int(8) = 4
            Else
                If CboPulseDuration.SelectedIndex = 2 Then
                    DM600_config.int(8) = 8
                Else
                    If CboPulseDuration.SelectedIndex = 3 Then
                        DM600_config.int(8) = 16
                    Else
                        DM600_config.int(8) = 32
                    End If
                End If
            End If
        End If


        DM600_config.floats(14) = BatchReset.Value


        DM600_config.floats(15) = Preset_signal_value.Value


        DM600_config.display_message_float(0) = NumericUpDownRange1.Value
        DM600_config.display_message_float(1) = NumericUpDownRange2.Value
        DM600_config.display_message_float(2) = NumericUpDownRange3.Value
        DM600_config.display_message_float(3) = NumericUpDownRange4.Value
        DM600_config.display_message_float(4) = NumericUpDownRange5.Value
        DM600_config.display_message_float(5) = NumericUpDownRange6.Value
        DM600_config.display_message_float(6) = NumericUpDownRange7.Value


        ' CheckState is stored as its enum number: Unchecked is 0, Checked is 1 and Indeterminate
        ' is 2.
        DM600_config.display_alert(0) = CheckBoxAlert0.CheckState
        DM600_config.display_alert(1) = CheckBoxAlert1.CheckState
        DM600_config.display_alert(2) = CheckBoxAlert2.CheckState
        DM600_config.display_alert(3) = CheckBoxAlert3.CheckState
        DM600_config.display_alert(4) = CheckBoxAlert4.CheckState
        DM600_config.display_alert(5) = CheckBoxAlert5.CheckState
        DM600_config.display_alert(6) = CheckBoxAlert6.CheckState
        DM600_config.display_alert(7) = CheckBoxAlert7.CheckState


        ' SelectedItem.ToString needs every message combo to have a selection. A combo with none
        ' raises here and stops the copy partway, leaving the fields copied so far already
        ' updated.
        DM600_config.display_messageA_on(0) = ComboBoxMsgA0.SelectedItem.ToString
        DM600_config.display_messageA_on(1) = ComboBoxMsgA1.SelectedItem.ToString
        DM600_config.display_messageA_on(2) = ComboBoxMsgA2.SelectedItem.ToString
        DM600_config.display_messageA_on(3) = ComboBoxMsgA3.SelectedItem.ToString
        DM600_config.display_messageA_on(4) = ComboBoxMsgA4.SelectedItem.ToString
        DM600_config.display_messageA_on(5) = ComboBoxMsgA5.SelectedItem.ToString
        DM600_config.display_messageA_on(6) = ComboBoxMsgA6.SelectedItem.ToString
        DM600_config.display_messageA_on(7) = ComboBoxMsgA7.SelectedItem.ToString


        DM600_config.display_messageB_on(0) = ComboBoxMsgB0.SelectedItem.ToString
        DM600_config.display_messageB_on(1) = ComboBoxMsgB1.SelectedItem.ToString
        DM600_config.display_messageB_on(2) = ComboBoxMsgB2.SelectedItem.ToString
        DM600_config.display_messageB_on(3) = ComboBoxMsgB3.SelectedItem.ToString
        DM600_config.display_messageB_on(4) = ComboBoxMsgB4.SelectedItem.ToString
        DM600_config.display_messageB_on(5) = ComboBoxMsgB5.SelectedItem.ToString
        DM600_config.display_messageB_on(6) = ComboBoxMsgB6.SelectedItem.ToString
        DM600_config.display_messageB_on(7) = ComboBoxMsgB7.SelectedItem.ToString

        ' Relay on and off messages are stored as combo indexes, not as text, matching how the
        ' load path restores them.
        DM600_config.relay_message_on_A(0) = ComboBoxrelaymessage_on_A.SelectedIndex
        DM600_config.relay_message_on_A(1) = ComboBoxrelaymessage_off_A.SelectedIndex

        ' Messages are right-padded to 33 characters, so "HIGH" becomes HIGH followed by 29
        ' spaces. Longer text is kept whole, because PadRight never truncates.
        DM600_config.display_message(0) = TextBoxmessage0.Text.PadRight(33, " "c)
        DM600_config.display_message(1) = TextBoxmessage1.Text.PadRight(33, " "c)
        DM600_config.display_message(2) = TextBoxmessage2.Text.PadRight(33, " "c)
        DM600_config.display_message(3) = TextBoxmessage3.Text.PadRight(33, " "c)
        DM600_config.display_message(4) = TextBoxmessage4.Text.PadRight(33, " "c)
        DM600_config.display_message(5) = TextBoxmessage5.Text.PadRight(33, " "c)
        DM600_config.display_message(6) = TextBoxmessage6.Text.PadRight(33, " "c)

        DM600_config.relay_message_on_A(0) = ComboBoxrelaymessage_on_A.SelectedIndex
        DM600_config.relay_message_on_A(1) = ComboBoxrelaymessage_off_A.SelectedIndex

        ' The relay title is right-padded to 10 characters in the same way, and longer titles pass
        ' through unchanged.
        DM600_config.relay_A_title = Relay_title.Text.PadRight(10, " "c)


        ' This path returns False and also clears loading.
        write_editor_into_DM650RT_config = False
        loading = False

        Exit Function

    End Function

End Class
