' Copies the device configuration held in VALNOTRA1600F_DATA (its byte_data and float_data arrays
' and three unit strings) into the editor's controls, and derives the range fields min_process,
' max_process, min_setpoint and max_setpoint from the same arrays. The whole load is guarded by
' Globals.loading: the function sets it to stop control handlers that check the flag, but clears
' it around the input type, CountActions and output type assignments. Set_Update runs before the
' guard and again before the output type buttons are set. Draw_X_Y_Grid1 runs only after a
' completed load. Any run-time error ends in one handler that reports it, closes the USB port and
' clears the flag.
Imports SysaRex.ftdi
Partial Public Class VALNOTRA1600F
    Inherits System.Windows.Forms.Form
#Region "File"
    ''' <summary>
    ''' Shows the configuration held in VALNOTRA1600F_DATA in the editor controls. Returns True only when
    ''' an error was caught; success and the already-loading case both return False.
    ''' </summary>
    Private Function write_VALNOTRA1600F_config_to_editor() As Boolean
        ' Any run-time error from here on jumps to L0, including an out-of-range SelectedIndex or
        ' NumericUpDown Value taken straight from the arrays. Controls assigned before the failing
        ' line keep their new values, so the editor can be left partly filled.
        On Error GoTo L0
        ' Runs before the Globals.loading test, so it is also called on the path that returns
        ' without loading anything.
        Set_Update()

        ' If the flag is already set, no control is touched. The Else branch below closes the
        ' port, clears the flag and returns False, which is the same result as a successful load.
        If Globals.loading = False Then
            Globals.loading = True
            ' The byte is used directly as the list index, so a stored value beyond the last item
            ' raises an error and the load ends at L0.
            ControlActiveAction.SelectedIndex = VALNOTRA1600F_DATA.byte_data(2)
            ' The preset flags accept only exactly 1 as on. Any other value, not just 0, unchecks
            ' the box and hides the preset field.
            If VALNOTRA1600F_DATA.byte_data(10) = 1 Then
                SetPresetA.Checked = True
                PresetA.Visible = True
            Else
                SetPresetA.Checked = False
                PresetA.Visible = False
            End If

            If VALNOTRA1600F_DATA.byte_data(20) = 1 Then
                SetPresetB.Checked = True
                PresetB.Visible = True
            Else
                SetPresetB.Checked = False
                PresetB.Visible = False
            End If
            PresetA.Value = VALNOTRA1600F_DATA.float_data(4)
            PresetB.Value = VALNOTRA1600F_DATA.float_data(20)

            ' For the three reset flags, any nonzero byte counts as checked, unlike the preset
            ' flags above, which need exactly 1.
            If VALNOTRA1600F_DATA.byte_data(36) = 0 Then
                RstTotalA.Checked = False
            Else
                RstTotalA.Checked = True
            End If

            If VALNOTRA1600F_DATA.byte_data(37) = 0 Then
                rstBatch.Checked = False
            Else
                rstBatch.Checked = True
            End If
            If VALNOTRA1600F_DATA.byte_data(38) = 0 Then
                rstRelay.Checked = False
            Else
                rstRelay.Checked = True
            End If
            ' Globals.loading is cleared around the input type and CountActions assignments. Any
            ' handler that checks the flag will act on these two changes.
            Globals.loading = False
            ' Only 0 selects the first input type. Every other stored value maps to index 1.
            If VALNOTRA1600F_DATA.byte_data(0) = 0 Then
                cboSelectInputType.SelectedIndex = 0
            Else
                cboSelectInputType.SelectedIndex = 1
            End If
            CountActions.SelectedIndex = VALNOTRA1600F_DATA.byte_data(4)
            ' Suppression is restored before the range calculations and the remaining control
            ' assignments.
            Globals.loading = True
            ' byte_data(34) also becomes the OutputSource index further down. Codes 0, 2 and 4
            ' take their process range from channel A (float_data 5/6), from channel B (21/22), or
            ' from both channels combined.
            If VALNOTRA1600F_DATA.byte_data(34) = 0 Then
                min_process = Format(VALNOTRA1600F_DATA.float_data(5), "##########0.000")
                max_process = Format(VALNOTRA1600F_DATA.float_data(6), "##########0.000")
            ElseIf VALNOTRA1600F_DATA.byte_data(34) = 2 Then
                min_process = Format(VALNOTRA1600F_DATA.float_data(21), "##########0.000")
                max_process = Format(VALNOTRA1600F_DATA.float_data(22), "##########0.000")
            ElseIf VALNOTRA1600F_DATA.byte_data(34) = 4 Then
                ' byte_data(27) is the same byte later shown as the RateFunction index. 0 adds the
                ' channel ranges: A 0..100 with B -20..50 gives -20..150. 1 subtracts B from A
                ' crosswise: min 0-50 = -50 and max 100-(-20) = 120.
                If VALNOTRA1600F_DATA.byte_data(27) = 0 Then
                    min_process = Format(VALNOTRA1600F_DATA.float_data(5) + VALNOTRA1600F_DATA.float_data(21), "##########0.000")
                    max_process = Format(VALNOTRA1600F_DATA.float_data(6) + VALNOTRA1600F_DATA.float_data(22), "##########0.000")
                ElseIf VALNOTRA1600F_DATA.byte_data(27) = 1 Then
                    min_process = Format(VALNOTRA1600F_DATA.float_data(5) - VALNOTRA1600F_DATA.float_data(22), "##########0.000")
                    max_process = Format(VALNOTRA1600F_DATA.float_data(6) - VALNOTRA1600F_DATA.float_data(21), "##########0.000")
                Else
                    ' For any other RateFunction code, the range spans all four limits. The
                    ' running minimum starts at float_data(5) and is lowered by each smaller
                    ' value, and the running maximum is built the same way. With 0, 100, -20 and
                    ' 50 this gives -20..100.
                    min_process = Format(VALNOTRA1600F_DATA.float_data(5), "##########0.000")
                    If VALNOTRA1600F_DATA.float_data(21) < min_process Then
                        min_process = Format(VALNOTRA1600F_DATA.float_data(21), "##########0.000")
                    End If
                    If VALNOTRA1600F_DATA.float_data(6) < min_process Then
                        min_process = Format(VALNOTRA1600F_DATA.float_data(6), "##########0.000")
                    End If
                    If VALNOTRA1600F_DATA.float_data(22) < min_process Then
                        min_process = Format(VALNOTRA1600F_DATA.float_data(22), "##########0.000")
                    End If
                    max_process = VALNOTRA1600F_DATA.float_data(5)
                    If VALNOTRA1600F_DATA.float_data(21) > max_process Then
                        max_process = Format(VALNOTRA1600F_DATA.float_data(21), "##########0.000")
                    End If
                    If VALNOTRA1600F_DATA.float_data(6) > max_process Then
                        max_process = Format(VALNOTRA1600F_DATA.float_data(6), "##########0.000")
                    End If
                    If VALNOTRA1600F_DATA.float_data(22) > max_process Then
                        max_process = Format(VALNOTRA1600F_DATA.float_data(22), "##########0.000")
                    End If
                End If
            ElseIf VALNOTRA1600F_DATA.byte_data(34) = 1 Then
                ' Source codes 1, 3 and any value not handled above get a fixed range of -1000000
                ' to 1000000.
                min_process = -1000000
                max_process = 1000000

            ElseIf VALNOTRA1600F_DATA.byte_data(34) = 3 Then
                min_process = -1000000
                max_process = 1000000

            Else
                min_process = -1000000
                max_process = 1000000
            End If
            ' RelayActions codes 0 to 2 take the setpoint range from the relay source in
            ' byte_data(29). Codes 3 and higher use the channel totals instead, whatever the relay
            ' source is.
            If VALNOTRA1600F_DATA.byte_data(30) < 3 Then
                If VALNOTRA1600F_DATA.byte_data(29) = 0 Then
                    min_setpoint = Format(VALNOTRA1600F_DATA.float_data(5), "##########0.000")
                    max_setpoint = Format(VALNOTRA1600F_DATA.float_data(6), "##########0.000")
                ElseIf VALNOTRA1600F_DATA.byte_data(29) = 1 Then
                    min_setpoint = Format(VALNOTRA1600F_DATA.float_data(9), "##########0.000")
                    max_setpoint = Format(VALNOTRA1600F_DATA.float_data(8), "##########0.000")
                ElseIf VALNOTRA1600F_DATA.byte_data(29) = 2 Then
                    min_setpoint = Format(VALNOTRA1600F_DATA.float_data(21), "##########0.000")
                    max_setpoint = Format(VALNOTRA1600F_DATA.float_data(22), "##########0.000")
                ElseIf VALNOTRA1600F_DATA.byte_data(29) = 3 Then
                    min_setpoint = Format(VALNOTRA1600F_DATA.float_data(25), "##########0.000")
                    max_setpoint = Format(VALNOTRA1600F_DATA.float_data(24), "##########0.000")
                ElseIf VALNOTRA1600F_DATA.byte_data(29) = 4 Then
                    ' Combines the channel ranges using the same RateFunction rules as the process
                    ' range above.
                    If VALNOTRA1600F_DATA.byte_data(27) = 0 Then
                        min_setpoint = Format(VALNOTRA1600F_DATA.float_data(5) + VALNOTRA1600F_DATA.float_data(21), "##########0.000")
                        max_setpoint = Format(VALNOTRA1600F_DATA.float_data(6) + VALNOTRA1600F_DATA.float_data(22), "##########0.000")
                    ElseIf VALNOTRA1600F_DATA.byte_data(27) = 1 Then
                        min_setpoint = Format(VALNOTRA1600F_DATA.float_data(5) - VALNOTRA1600F_DATA.float_data(22), "##########0.000")
                        max_setpoint = Format(VALNOTRA1600F_DATA.float_data(6) - VALNOTRA1600F_DATA.float_data(21), "##########0.000")
                    Else
                        min_setpoint = Format(VALNOTRA1600F_DATA.float_data(5), "##########0.000")
                        If VALNOTRA1600F_DATA.float_data(21) < min_setpoint Then
                            min_setpoint = Format(VALNOTRA1600F_DATA.float_data(21), "##########0.000")
                        End If
                        If VALNOTRA1600F_DATA.float_data(6) < min_setpoint Then
                            min_setpoint = Format(VALNOTRA1600F_DATA.float_data(6), "##########0.000")
                        End If
                        If VALNOTRA1600F_DATA.float_data(22) < min_setpoint Then
                            min_setpoint = Format(VALNOTRA1600F_DATA.float_data(22), "##########0.000")
                        End If
                        max_setpoint = VALNOTRA1600F_DATA.float_data(5)
                        If VALNOTRA1600F_DATA.float_data(21) > max_setpoint Then
                            max_setpoint = Format(VALNOTRA1600F_DATA.float_data(21), "##########0.000")
                        End If
                        If VALNOTRA1600F_DATA.float_data(6) > max_setpoint Then
                            max_setpoint = Format(VALNOTRA1600F_DATA.float_data(6), "##########0.000")
                        End If
                        If VALNOTRA1600F_DATA.float_data(22) > max_setpoint Then
                            max_setpoint = Format(VALNOTRA1600F_DATA.float_data(22), "##########0.000")
                        End If
                    End If
                Else
                    ' Relay source codes above 4 fall back to the fixed range of -1000000 to
                    ' 1000000.
                    min_setpoint = -1000000
                    max_setpoint = 1000000
                End If

            Else
                ' Only action code 4 uses channel A's totals. Code 3, and any code of 5 or more,
                ' uses channel B's totals (float_data 25 and 24).
                If VALNOTRA1600F_DATA.byte_data(30) = 4 Then
                    min_setpoint = Format(VALNOTRA1600F_DATA.float_data(9), "##########0.000")
                    max_setpoint = Format(VALNOTRA1600F_DATA.float_data(8), "##########0.000")
                Else
                    min_setpoint = Format(VALNOTRA1600F_DATA.float_data(25), "##########0.000")
                    max_setpoint = Format(VALNOTRA1600F_DATA.float_data(24), "##########0.000")
                End If
            End If
            totalUnits.Text = VALNOTRA1600F_DATA.total_units
            RateUnits_A.Text = VALNOTRA1600F_DATA.rate_units
            TagNumber.Text = VALNOTRA1600F_DATA.tag_number

            ' Source codes 0, 2 and 4, the rate-based ones above, label the output in rate units.
            ' Every other code uses total units.
            If VALNOTRA1600F_DATA.byte_data(34) = 0 Or VALNOTRA1600F_DATA.byte_data(34) = 2 Or VALNOTRA1600F_DATA.byte_data(34) = 4 Then
                lblProcessOutUnits.Text = VALNOTRA1600F_DATA.rate_units
            Else
                lblProcessOutUnits.Text = VALNOTRA1600F_DATA.total_units
            End If
            ' Relay sources 0, 2 and 4 are rate ranges, and 1, 3 and any other code are total
            ' ranges, so the labels follow that split.
            If VALNOTRA1600F_DATA.byte_data(29) = 0 Or VALNOTRA1600F_DATA.byte_data(29) = 2 Or VALNOTRA1600F_DATA.byte_data(29) = 4 Then
                lblRelayUnits1.Text = VALNOTRA1600F_DATA.rate_units
                lblRelayUnits2.Text = VALNOTRA1600F_DATA.rate_units
            Else
                lblRelayUnits1.Text = VALNOTRA1600F_DATA.total_units
                lblRelayUnits2.Text = VALNOTRA1600F_DATA.total_units
            End If

            Globals.loading = True
            ' Channel A's settings begin here. Its scaling uses float_data 0 to 3 and 5 to 11, and
            ' its time base is float_data(12).
            SignalType_A.SelectedIndex = VALNOTRA1600F_DATA.byte_data(7)
            Excitation_A.SelectedIndex = VALNOTRA1600F_DATA.byte_data(8)
            If VALNOTRA1600F_DATA.byte_data(9) = 0 Then
                SampleTime_A.SelectedIndex = 0
            Else
                SampleTime_A.SelectedIndex = 1
            End If

            ' Format rounds each value to the shown decimals before it is assigned to the control.
            ' For example, 4.567 becomes 4.57 for the signal and cut fields, while the process
            ' fields keep three decimals.
            SignalInLow_A.Value = Format(VALNOTRA1600F_DATA.float_data(0), "###0.00")
            SignalInHigh_A.Value = Format(VALNOTRA1600F_DATA.float_data(1), "###0.00")
            CutLow_A.Value = Format(VALNOTRA1600F_DATA.float_data(2), "###0.00")
            CutHigh_A.Value = Format(VALNOTRA1600F_DATA.float_data(3), "###0.00")
            ProcessLow_A.Value = Format(VALNOTRA1600F_DATA.float_data(5), "###0.000")
            ProcessHigh_A.Value = Format(VALNOTRA1600F_DATA.float_data(6), "###0.000")

            ' Count direction: 0 is up, 1 is down, and any other value is halted. Exactly one of
            ' the three options ends up checked.
            If VALNOTRA1600F_DATA.byte_data(13) = 0 Then
                CountUp_A.Checked = True
                CountDown_A.Checked = False
                CountHalted_A.Checked = False
            Else
                If VALNOTRA1600F_DATA.byte_data(13) = 1 Then
                    CountUp_A.Checked = False
                    CountDown_A.Checked = True
                    CountHalted_A.Checked = False
                Else
                    CountUp_A.Checked = False
                    CountDown_A.Checked = False
                    CountHalted_A.Checked = True
                End If
            End If
            totalstart_A.Value = Format(VALNOTRA1600F_DATA.float_data(7), "###0.000")
            TotalReset_A.Value = Format(VALNOTRA1600F_DATA.float_data(8), "###0.000")
            TotalReset_A_count_down.Value = Format(VALNOTRA1600F_DATA.float_data(9), "###0.000")
            Divisor_A.Value = Format(VALNOTRA1600F_DATA.float_data(10), "###0.00")
            Factor_A.Value = Format(VALNOTRA1600F_DATA.float_data(11), "###0.00")

            ' CInt rounds the stored time base first, so 59.6 becomes 60 and selects index 1.
            ' Exactly 1 selects index 0, and any other value selects index 2.
            If CInt(VALNOTRA1600F_DATA.float_data(12)) = 1 Then
                TimeBase_A.SelectedIndex = 0
            Else
                If CInt(VALNOTRA1600F_DATA.float_data(12)) = 60 Then
                    TimeBase_A.SelectedIndex = 1
                Else
                    TimeBase_A.SelectedIndex = 2
                End If
            End If
            TotalReset_A_count_down.Value = Format(VALNOTRA1600F_DATA.float_data(9), "###0.000")


            ' CountActions is assigned again, this time with Globals.loading set. The first
            ' assignment above was made with the flag cleared.
            CountActions.SelectedIndex = VALNOTRA1600F_DATA.byte_data(4)

            ' B tab
            SignalType_B.SelectedIndex = VALNOTRA1600F_DATA.byte_data(17)
            sampletime_B.SelectedIndex = VALNOTRA1600F_DATA.byte_data(19)
            SignalInLow_B.Value = Format(VALNOTRA1600F_DATA.float_data(16), "###0.00")
            SignalInHigh_B.Value = Format(VALNOTRA1600F_DATA.float_data(17), "###0.00")
            cutlow_B.Value = Format(VALNOTRA1600F_DATA.float_data(18), "###0.00")
            CutHigh_B.Value = Format(VALNOTRA1600F_DATA.float_data(19), "###0.00")
            ProcessLow_B.Value = Format(VALNOTRA1600F_DATA.float_data(21), "###0.000")
            ProcessHigh_B.Value = Format(VALNOTRA1600F_DATA.float_data(22), "###0.000")
            ' Same direction scheme as channel A: 0 is up, 1 is down, and any other value is
            ' halted.
            If VALNOTRA1600F_DATA.byte_data(23) = 0 Then
                CountDown_B.Checked = False
                CountUp_B.Checked = True
                CountHalted_B.Checked = False
            Else
                If VALNOTRA1600F_DATA.byte_data(23) = 1 Then
                    CountDown_B.Checked = True
                    CountUp_B.Checked = False
                    CountHalted_B.Checked = False
                Else
                    CountDown_B.Checked = False
                    CountUp_B.Checked = False
                    CountHalted_B.Checked = True
                End If
            End If
            totalreset_B.Value = Format(VALNOTRA1600F_DATA.float_data(24), "###0.000")
            totalreset_B_count_down.Value = Format(VALNOTRA1600F_DATA.float_data(25), "###0.000")

            TotalStart_B.Value = Format(VALNOTRA1600F_DATA.float_data(23), "###0.000")
            Divisor_B.Value = Format(VALNOTRA1600F_DATA.float_data(26), "###0.00")
            Factor_B.Value = Format(VALNOTRA1600F_DATA.float_data(27), "###0.00")
            ' Same time base mapping as channel A, applied to float_data(28).
            If CInt(VALNOTRA1600F_DATA.float_data(28)) = 1 Then
                TimeBase_B.SelectedIndex = 0
            Else
                If CInt(VALNOTRA1600F_DATA.float_data(28)) = 60 Then
                    TimeBase_B.SelectedIndex = 1
                Else
                    TimeBase_B.SelectedIndex = 2
                End If
            End If
            ' These three indices come from the same bytes that chose the combining rule (27), the
            ' relay source (29) and the setpoint branch above.
            RateFunction.SelectedIndex = VALNOTRA1600F_DATA.byte_data(27)
            TotalFunction.SelectedIndex = VALNOTRA1600F_DATA.byte_data(28)
            RelaySource.SelectedIndex = VALNOTRA1600F_DATA.byte_data(29)
            ' An out-of-range setpoint is replaced with max_setpoint in VALNOTRA1600F_DATA itself, not
            ' only in the control. A later write therefore sends the replaced value.
            If VALNOTRA1600F_DATA.float_data(32) > RelaySetpoint.Maximum Or VALNOTRA1600F_DATA.float_data(32) < RelaySetpoint.Minimum Then
                VALNOTRA1600F_DATA.float_data(32) = max_setpoint
            End If
            ' The stored setpoint has already been brought into the control's range, so this
            ' assignment can only fail if the replacement max_setpoint is itself outside that
            ' range.
            RelaySetpoint.Value = Format(VALNOTRA1600F_DATA.float_data(32), "###0.00")
            ' byte_data(30) also chooses the setpoint range above and the relay field visibility
            ' at the end of the load.
            RelayActions.SelectedIndex = VALNOTRA1600F_DATA.byte_data(30)
            RelayHyst.Value = Format(VALNOTRA1600F_DATA.float_data(33), "###0.00")
            PulseDuration.Value = (VALNOTRA1600F_DATA.float_data(34))
            NoCorrectionPoints.Value = VALNOTRA1600F_DATA.byte_data(15)

            ' The user linearisation panel is only shown here. The K factor test below hides it
            ' again whenever K factor mode is off, whatever byte_data(14) holds.
            If VALNOTRA1600F_DATA.byte_data(14) = 1 Then
                Panel_User_Lin_A.Visible = True
                CheckBoxUserLin_A.Checked = True
            Else
                Panel_User_Lin_A.Visible = False
                CheckBoxUserLin_A.Checked = False
            End If

            KfactorA.Value = Format(VALNOTRA1600F_DATA.float_data(14), "###0.000")

            ' Only a value of exactly 1 turns on K factor mode. It hides the frequency and process
            ' range inputs for both channels and shows the K factor fields. Every other value
            ' restores the range inputs and hides the K factor fields.
            If VALNOTRA1600F_DATA.byte_data(11) = 1 Then

                Use_K_factor_A.Checked = True
                Label_lowA.Text = "K Factor"
                CheckBoxUserLin_A.Visible = True
                Low_labelA.Visible = False
                LabelHigh_A.Visible = False
                ProcessHigh_A.Visible = False
                ProcessLow_A.Visible = False
                SignalInHigh_A.Visible = False
                SignalInLow_A.Visible = False
                KfactorA.Visible = True
                Label_A_1.Visible = False
                Label_A_2.Visible = False
                Use_K_factor_A.Checked = True
                Label_LowB.Text = "K Factor"
                Low_labelB.Visible = False
                LabelHigh_B.Visible = False
                ProcessHigh_B.Visible = False
                ProcessLow_B.Visible = False
                SignalInHigh_B.Visible = False
                SignalInLow_B.Visible = False
                KfactorB.Visible = True
                Label_b_1.Visible = False
                Label_b_2.Visible = False
            Else
                Use_K_factor_A.Checked = False
                CheckBoxUserLin_A.Visible = False
                Panel_User_Lin_A.Visible = False
                Label_lowA.Text = "(Hz)"
                Low_labelA.Visible = True
                LabelHigh_A.Visible = True
                ProcessHigh_A.Visible = True
                ProcessLow_A.Visible = True
                SignalInHigh_A.Visible = True
                SignalInLow_A.Visible = True
                KfactorA.Visible = False
                Label_A_1.Visible = True
                Label_A_2.Visible = True
                Use_K_factor_A.Checked = False
                Label_LowB.Text = "(Hz)"
                Low_labelB.Visible = True
                LabelHigh_B.Visible = True
                ProcessHigh_B.Visible = True
                ProcessLow_B.Visible = True
                SignalInHigh_B.Visible = True
                SignalInLow_B.Visible = True
                KfactorB.Visible = False
                Label_b_1.Visible = True
                Label_b_2.Visible = True

            End If
            BatchReset.Value = VALNOTRA1600F_DATA.float_data(35)
            ' The output limits are clamped into the controls' ranges and written back to
            ' VALNOTRA1600F_DATA. Setting Value directly would otherwise raise an error and abort the
            ' load.
            If VALNOTRA1600F_DATA.float_data(38) > ProcessOutLow.Maximum Then
                ' If both bounds are crossed, Maximum is applied first and Minimum second, so the
                ' value ends inside the control's range.
                VALNOTRA1600F_DATA.float_data(38) = ProcessOutLow.Maximum
            End If
            If VALNOTRA1600F_DATA.float_data(38) < ProcessOutLow.Minimum Then
                VALNOTRA1600F_DATA.float_data(38) = ProcessOutLow.Minimum
            End If
            If VALNOTRA1600F_DATA.float_data(39) > ProcessOutHigh.Maximum Then
                VALNOTRA1600F_DATA.float_data(39) = ProcessOutHigh.Maximum
            End If

            If VALNOTRA1600F_DATA.float_data(39) < ProcessOutHigh.Minimum Then
                VALNOTRA1600F_DATA.float_data(39) = ProcessOutHigh.Minimum
            End If

            ' The values written back above are the ones displayed here and kept in
            ' VALNOTRA1600F_DATA.
            ProcessOutLow.Value = Format(VALNOTRA1600F_DATA.float_data(38), "###0.000")
            ProcessOutHigh.Value = Format(VALNOTRA1600F_DATA.float_data(39), "###0.000")
            Set_Update()
            ' Globals.loading is cleared while the output type radio buttons are set, so their
            ' handlers are not suppressed by the flag.
            Globals.loading = False
            ' Output type 0 is current output with " mA" units. Type 1 is voltage, and any other
            ' value is bipolar voltage. Both voltage types use " V" as the outputUnits suffix.
            If VALNOTRA1600F_DATA.byte_data(32) = 0 Then
                mAOut.Checked = True
                VoltsOut.Checked = False
                BipolarVoltsOut.Checked = False
                outputUnits = " mA"
            Else
                If VALNOTRA1600F_DATA.byte_data(32) = 1 Then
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
            End If
            Globals.loading = True
            SignalOutLow.Value = Format(VALNOTRA1600F_DATA.float_data(40), "###0.000")
            SignalOutHigh.Value = Format(VALNOTRA1600F_DATA.float_data(41), "###0.000")
            ' The output source index is set while Globals.loading is set again.
            OutputSource.SelectedIndex = VALNOTRA1600F_DATA.byte_data(34)

            ' The unit labels are recomputed with the same rules as before, now after OutputSource
            ' and RelaySource hold their loaded indices.
            If VALNOTRA1600F_DATA.byte_data(34) = 0 Or VALNOTRA1600F_DATA.byte_data(34) = 2 Or VALNOTRA1600F_DATA.byte_data(34) = 4 Then
                lblProcessOutUnits.Text = VALNOTRA1600F_DATA.rate_units
            Else
                lblProcessOutUnits.Text = VALNOTRA1600F_DATA.total_units
            End If
            If VALNOTRA1600F_DATA.byte_data(29) = 0 Or VALNOTRA1600F_DATA.byte_data(29) = 2 Or VALNOTRA1600F_DATA.byte_data(29) = 4 Then
                lblRelayUnits1.Text = VALNOTRA1600F_DATA.rate_units
                lblRelayUnits2.Text = VALNOTRA1600F_DATA.rate_units
            Else
                lblRelayUnits1.Text = VALNOTRA1600F_DATA.total_units
                lblRelayUnits2.Text = VALNOTRA1600F_DATA.total_units
            End If
            ' Relay actions above 3 are pulse modes. They hide the source and hysteresis fields
            ' and show the pulse duration field. Actions 0 to 3 do the reverse.
            If VALNOTRA1600F_DATA.byte_data(30) > 3 Then
                RelaySource.Visible = False
                LabelRelaySource.Visible = False
                LabelHyst.Visible = False
                RelayHyst.Visible = False
                lblRelayUnits2.Visible = False
                LabelRelaySource.Visible = False
                LabelPulse.Visible = True
                PulseDuration.Visible = True
            Else
                RelaySource.Visible = True
                LabelRelaySource.Visible = True
                LabelHyst.Visible = True
                RelayHyst.Visible = True
                lblRelayUnits2.Visible = True
                LabelRelaySource.Visible = True
                LabelPulse.Visible = False
                PulseDuration.Visible = False
            End If
            Globals.loading = False
        Else
            ' Reached only when Globals.loading was already set on entry. The flag is cleared
            ' here, so the next call will go through with the load.
            USB_FTDI.Close_Port()
            Globals.loading = False
            Return False
        End If
        ' The grid is drawn only after a completed load, once all the ranges and values above have
        ' been set.
        Draw_X_Y_Grid1()
        write_VALNOTRA1600F_config_to_editor = False
        Globals.loading = False
        Exit Function
' The error path also closes the port and clears Globals.loading, so a failed read does not block
' the next load.
L0:

        ' Reports the failure without saying which field caused it. Returning True is the only way
        ' the caller can tell that the load failed.
        MessageBox.Show("Error  reading config")
        USB_FTDI.Close_Port()
        write_VALNOTRA1600F_config_to_editor = True
        Globals.loading = False
    End Function
#End Region
End Class
