' Reconfigures the form for a newly loaded process-variable signal type. The type code in
' hart_int(5) decides which input panels are shown, which units label the profile input, and which
' slot of min_process and max_process supplies the signal, profile and sensor limits. After the
' branch, the stored profile points fp(44) to fp(47) and the unit byte config_input_byte(3) are
' pushed into the controls. The sensor range list and labels are then rebuilt from the chosen
' limits, and set_lin_profile runs last on the finished form-level state.
Partial Public Class VALNOTRA320ATEX
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Must run after hart_int, HART_PROFILE_CONFIG and the min_process/max_process arrays hold the
    ''' loaded data, because the branches and the final control assignments read them directly.
    ''' Codes 0 to 20 each have their own branch. Any other code, including a negative one, falls to
    ''' the RTD-style fallback at the end.
    ''' </summary>
    Private Sub update_for_PV_signal_load()
        Dim signal_type As Integer
        ' Called before any limit or control value is written, so whatever it clears is cleared
        ' ahead of the new values and cannot wipe them afterwards.
        clear_process_data()
        ' Minimum and Maximum are widened before any Value is assigned near the end. A
        ' NumericUpDown throws ArgumentOutOfRangeException for a Value outside its limits, so
        ' fp(44) and fp(45) must lie within -2000 to 12000.
        ProfileInLo.Minimum = -2000
        ProfileInLo.Maximum = 12000
        ProfileInHi.Minimum = -2000
        ProfileInHi.Maximum = 12000
        ' The output limits follow the same rule: fp(46) and fp(47) must lie within -9999 to
        ' 99999, or the assignments after the branch throw.
        ProfileOutLo.Maximum = 99999
        ProfileOutLo.Minimum = -9999
        ProfileOutHi.Maximum = 99999
        ProfileOutHi.Minimum = -9999
        ' Stays True through every branch and through the Value and SelectedIndex assignments. It
        ' is lowered only just before the range text is built.
        loading = True
        ' The device's signal type code. It alone picks the branch; no other input changes which
        ' limits are used.
        signal_type = hart_int(5)
        ' Ohms: limits come straight from slot 0, the resistance-wire panel is shown and the
        ' outputs stay editable. title is set to the exact string "Ohms ", which the check after
        ' the branch uses to decide whether to show lblOhmsNote.
        If signal_type = 0 Then 'ohms 
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = True
            Panel_Res_wires.Visible = True
            Panel_TC_Select.Visible = False
            profile_input_Units = "ohms"
            ' Signal, profile and sensor range start out equal here. For example, min_process(0)
            ' of 10 and max_process(0) of 400 give all three ranges 10 to 400.
            signal_min = min_process(0)
            signal_max = max_process(0)
            profile_min = min_process(0)
            profile_max = max_process(0)
            min_sensor_range = min_process(0)
            max_sensor_range = max_process(0)
            ' Editable outputs get ReadOnly False, step 1 and a white background. The temperature
            ' branches set the opposite trio: read-only, step 0 and light gray.
            ProfileOutLo.ReadOnly = False
            ProfileOutHi.ReadOnly = False
            ProfileOutLo.Increment = 1
            ProfileOutHi.Increment = 1
            ProfileOutLo.BackColor = Color.White
            ProfileOutHi.BackColor = Color.White
            PanelTempWizard.Visible = False
            LblTempWizard.Visible = False
            title = "Ohms "
            ' Codes 0 to 4 and the fallback hide the whole sensor B group, while codes 5 to 20
            ' show it.
            Panel_sensor_b.Visible = False
            SensorB.Visible = False
            lblSensorB.Visible = False
            ' Every branch shows the sensor A fail label and control, whatever the type.
            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True
            ' Each branch ends with get_PV_units once its limits and title are set. PV_units is
            ' assigned again after the branch from config_input_byte(3).
            get_PV_units()
        ElseIf signal_type = 1 Then '2-wire Slide
            ' Slide wire: limits come from slot 1 and outputs stay editable. This is the only
            ' branch that touches lblSlidewireWarning, and it only ever sets it visible.
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "%"
            signal_min = min_process(1)
            signal_max = max_process(1)
            profile_min = min_process(1)
            profile_max = max_process(1)
            min_sensor_range = min_process(1)
            max_sensor_range = max_process(1)
            ProfileOutLo.ReadOnly = False
            ProfileOutHi.ReadOnly = False
            ProfileOutLo.Increment = 1
            ProfileOutHi.Increment = 1
            ProfileOutLo.BackColor = Color.White
            ProfileOutHi.BackColor = Color.White
            PanelTempWizard.Visible = False
            LblTempWizard.Visible = False
            title = "Slide Wire "
            lblSlidewireWarning.Visible = True
            Panel_sensor_b.Visible = False
            SensorB.Visible = False
            lblSensorB.Visible = False
            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True
            get_PV_units()
        ElseIf signal_type = 2 Then 'mV
            ' Plain mV input: slot 2 supplies every limit, sensor B is hidden and the outputs are
            ' editable. Slot 2 is also the base for the paired slide-wire and transducer codes 5
            ' to 9.
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "mV"
            signal_min = min_process(2)
            signal_max = max_process(2)
            profile_min = min_process(2)
            profile_max = max_process(2)
            min_sensor_range = min_process(2)
            max_sensor_range = max_process(2)
            ProfileOutLo.ReadOnly = False
            ProfileOutHi.ReadOnly = False
            ProfileOutLo.Increment = 1
            ProfileOutHi.Increment = 1
            ProfileOutLo.BackColor = Color.White
            ProfileOutHi.BackColor = Color.White
            PanelTempWizard.Visible = False
            LblTempWizard.Visible = False
            title = "mV "
            Panel_sensor_b.Visible = False
            SensorB.Visible = False
            lblSensorB.Visible = False
            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True
            get_PV_units()
        ElseIf signal_type = 3 Then 'k type thermocouple
            ' Thermocouple: slot 3 limits, the TC selection panel shown and the outputs locked.
            ' title is copied from HART_TC_CONFIG.title, so the range text shows whatever that
            ' object holds at this moment.
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True
            profile_input_Units = "Deg C"
            signal_min = min_process(3)
            signal_max = max_process(3)
            profile_min = min_process(3)
            profile_max = max_process(3)
            min_sensor_range = min_process(3)
            max_sensor_range = max_process(3)
            ' With ReadOnly set and Increment 0, neither typing nor the spin arrows can move the
            ' outputs. Only code assignments, such as the fp(46) and fp(47) loads below, set them.
            ProfileOutLo.ReadOnly = True
            ProfileOutHi.ReadOnly = True
            ProfileOutLo.Increment = 0
            ProfileOutHi.Increment = 0
            ProfileOutLo.BackColor = Color.LightGray
            ProfileOutHi.BackColor = Color.LightGray
            ' The temperature wizard panel and its label appear only when config_input_byte(1)
            ' equals 1; any other byte value hides both. Every thermocouple and RTD branch, and
            ' the fallback, repeats this same test.
            If HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then
                PanelTempWizard.Visible = True
                LblTempWizard.Visible = True
            Else
                PanelTempWizard.Visible = False
                LblTempWizard.Visible = False
            End If
            title = HART_TC_CONFIG.title
            Panel_sensor_b.Visible = False
            SensorB.Visible = False
            lblSensorB.Visible = False
            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True
            get_PV_units()
        ElseIf signal_type = 4 Then 'rtd pt 100
            ' Single RTD: shows both the RTD/ohms selection panel and the resistance-wire panel,
            ' uses slot 4 limits with HART_RTD_CONFIG.title, and hides sensor B.
            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = True
            Panel_Res_wires.Visible = True
            Panel_TC_Select.Visible = False
            profile_input_Units = "Deg C"
            signal_min = min_process(4)
            signal_max = max_process(4)
            profile_min = min_process(4)
            profile_max = max_process(4)
            min_sensor_range = min_process(4)
            max_sensor_range = max_process(4)
            ProfileOutLo.ReadOnly = True
            ProfileOutHi.ReadOnly = True
            ProfileOutLo.Increment = 0
            ProfileOutHi.Increment = 0
            ProfileOutLo.BackColor = Color.LightGray
            ProfileOutHi.BackColor = Color.LightGray
            If HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then
                PanelTempWizard.Visible = True
                LblTempWizard.Visible = True
            Else
                PanelTempWizard.Visible = False
                LblTempWizard.Visible = False
            End If
            title = HART_RTD_CONFIG.title
            Panel_sensor_b.Visible = False
            SensorB.Visible = False
            lblSensorB.Visible = False
            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True
            get_PV_units()
        ElseIf signal_type = 5 Then '(2 wire) differential input 2 slidewires
            ' Averaged pair on slot 2: each limit is the mean of two equal slot-2 values, so it
            ' equals that value. With min_process(2) of -10 and max_process(2) of 50, the signal
            ' and profile ranges come out as -10 to 50. Sensor B controls are shown.
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "mV"
            signal_min = (min_process(2) + min_process(2)) / 2.0
            signal_max = (max_process(2) + max_process(2)) / 2.0
            profile_min = (min_process(2) + min_process(2)) / 2.0
            profile_max = (max_process(2) + max_process(2)) / 2.0
            min_sensor_range = min_process(2)
            max_sensor_range = max_process(2)
            ' The sensor range is reassigned from the profile limits, replacing the two
            ' assignments just above. Here that still gives the slot-2 values.
            min_sensor_range = profile_min
            max_sensor_range = profile_max
            ProfileOutLo.ReadOnly = False
            ProfileOutHi.ReadOnly = False
            ProfileOutLo.Increment = 1
            ProfileOutHi.Increment = 1
            ProfileOutLo.BackColor = Color.White
            ProfileOutHi.BackColor = Color.White
            PanelTempWizard.Visible = False
            LblTempWizard.Visible = False
            title = "mV "
            Panel_sensor_b.Visible = True
            SensorB.Visible = True
            lblSensorB.Visible = True
            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True
            get_PV_units()
        ElseIf signal_type = 6 Then '(+) differential input 2 slidewires
            ' Summed pair: the limits are doubled slot-2 values, so -10 and 50 become a signal and
            ' profile range of -20 to 100. The sensor range stays at the single-sensor -10 to 50.
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "mV"
            signal_min = min_process(2) + min_process(2)
            signal_max = max_process(2) + max_process(2)
            profile_min = min_process(2) + min_process(2)
            profile_max = max_process(2) + max_process(2)
            min_sensor_range = min_process(2)
            max_sensor_range = max_process(2)
            ProfileOutLo.ReadOnly = False
            ProfileOutHi.ReadOnly = False
            ProfileOutLo.Increment = 1
            ProfileOutHi.Increment = 1
            ProfileOutLo.BackColor = Color.White
            ProfileOutHi.BackColor = Color.White
            PanelTempWizard.Visible = False
            LblTempWizard.Visible = False
            title = "mV "
            Panel_sensor_b.Visible = True
            SensorB.Visible = True
            lblSensorB.Visible = True
            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True
            get_PV_units()
        ElseIf signal_type = 7 Then '(-) differential input 2 slidewires
            ' Difference of two sensors: the low end is A at its minimum minus B at its maximum,
            ' and the high end is the reverse. So -10 and 50 give -60 to 60, and the result is
            ' always symmetric about zero.
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "mV"
            signal_min = min_process(2) - max_process(2)
            signal_max = max_process(2) - min_process(2)
            profile_min = min_process(2) - max_process(2)
            profile_max = max_process(2) - min_process(2)
            min_sensor_range = min_process(2)
            max_sensor_range = max_process(2)
            ProfileOutLo.ReadOnly = False
            ProfileOutHi.ReadOnly = False
            ProfileOutLo.Increment = 1
            ProfileOutHi.Increment = 1
            ProfileOutLo.BackColor = Color.White
            ProfileOutHi.BackColor = Color.White
            PanelTempWizard.Visible = False
            LblTempWizard.Visible = False
            title = "mV "
            Panel_sensor_b.Visible = True
            SensorB.Visible = True
            lblSensorB.Visible = True
            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True
            get_PV_units()
        ElseIf signal_type = 8 Then 'differential input XDCR
            ' Transducer codes 8 and 9 take the slot-2 limits unchanged. They differ from code 2
            ' only in showing the sensor B controls.
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "mV"
            signal_min = min_process(2)
            signal_max = max_process(2)
            profile_min = min_process(2)
            profile_max = max_process(2)
            min_sensor_range = min_process(2)
            max_sensor_range = max_process(2)
            ProfileOutLo.ReadOnly = False
            ProfileOutHi.ReadOnly = False
            ProfileOutLo.Increment = 1
            ProfileOutHi.Increment = 1
            ProfileOutLo.BackColor = Color.White
            ProfileOutHi.BackColor = Color.White
            PanelTempWizard.Visible = False
            LblTempWizard.Visible = False
            title = "mV "
            Panel_sensor_b.Visible = True
            SensorB.Visible = True
            lblSensorB.Visible = True
            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True
            get_PV_units()
        ElseIf signal_type = 9 Then 'differential input XDCR NO LIN
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "mV"
            signal_min = min_process(2)
            signal_max = max_process(2)
            profile_min = min_process(2)
            profile_max = max_process(2)
            min_sensor_range = min_process(2)
            max_sensor_range = max_process(2)
            ProfileOutLo.ReadOnly = False
            ProfileOutHi.ReadOnly = False
            ProfileOutLo.Increment = 1
            ProfileOutHi.Increment = 1
            ProfileOutLo.BackColor = Color.White
            ProfileOutHi.BackColor = Color.White
            PanelTempWizard.Visible = False
            LblTempWizard.Visible = False
            title = "mV "
            Panel_sensor_b.Visible = True
            SensorB.Visible = True
            lblSensorB.Visible = True
            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True
            get_PV_units()
        ElseIf signal_type = 10 Then 'k type thermocouple (+) differential 
            ' Same slot-3 limits and locked outputs as code 3, but with the sensor B controls
            ' shown.
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True
            profile_input_Units = "Deg C"
            signal_min = min_process(3)
            signal_max = max_process(3)
            profile_min = min_process(3)
            profile_max = max_process(3)
            min_sensor_range = min_process(3)
            max_sensor_range = max_process(3)
            ProfileOutLo.ReadOnly = True
            ProfileOutHi.ReadOnly = True
            ProfileOutLo.Increment = 0
            ProfileOutHi.Increment = 0
            ProfileOutLo.BackColor = Color.LightGray
            ProfileOutHi.BackColor = Color.LightGray
            If HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then
                PanelTempWizard.Visible = True
                LblTempWizard.Visible = True
            Else
                PanelTempWizard.Visible = False
                LblTempWizard.Visible = False
            End If
            Panel_sensor_b.Visible = True
            SensorB.Visible = True
            lblSensorB.Visible = True

            title = HART_TC_CONFIG.title
            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True
            get_PV_units()
        ElseIf signal_type = 11 Then 'k type thermocouple (+) differential 
            ' Averaged thermocouple pair: the mean of two equal slot-3 values leaves the limits at
            ' slot 3, so 0 and 1000 stay 0 to 1000.
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True
            profile_input_Units = "Deg C"
            signal_min = (min_process(3) + min_process(3)) / 2.0
            signal_max = (max_process(3) + max_process(3)) / 2.0
            profile_min = (min_process(3) + min_process(3)) / 2.0
            profile_max = (max_process(3) + max_process(3)) / 2.0
            min_sensor_range = min_process(3)
            max_sensor_range = max_process(3)
            ProfileOutLo.ReadOnly = True
            ProfileOutHi.ReadOnly = True
            ProfileOutLo.Increment = 0
            ProfileOutHi.Increment = 0
            ProfileOutLo.BackColor = Color.LightGray
            ProfileOutHi.BackColor = Color.LightGray
            If HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then
                PanelTempWizard.Visible = True
                LblTempWizard.Visible = True
            Else
                PanelTempWizard.Visible = False
                LblTempWizard.Visible = False
            End If

            title = HART_TC_CONFIG.title

            Panel_sensor_b.Visible = True
            SensorB.Visible = True
            lblSensorB.Visible = True
            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True
            get_PV_units()
        ElseIf signal_type = 12 Then '(+) differential input 2 thermocouples
            ' Summed thermocouple pair: the limits are doubled slot-3 values, so 0 and 1000 become
            ' 0 to 2000 for signal and profile. The sensor range stays at 0 to 1000.
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True
            profile_input_Units = "Deg C"
            signal_min = (min_process(3) + min_process(3))
            signal_max = (max_process(3) + max_process(3))
            profile_min = (min_process(3) + min_process(3))
            profile_max = (max_process(3) + max_process(3))
            min_sensor_range = min_process(3)
            max_sensor_range = max_process(3)
            ProfileOutLo.ReadOnly = True
            ProfileOutHi.ReadOnly = True
            ProfileOutLo.Increment = 0
            ProfileOutHi.Increment = 0
            ProfileOutLo.BackColor = Color.LightGray
            ProfileOutHi.BackColor = Color.LightGray
            If HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then
                PanelTempWizard.Visible = True
                LblTempWizard.Visible = True
            Else
                PanelTempWizard.Visible = False
                LblTempWizard.Visible = False
            End If
            title = HART_TC_CONFIG.title
            Panel_sensor_b.Visible = True
            SensorB.Visible = True
            lblSensorB.Visible = True
            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True
            get_PV_units()
        ElseIf signal_type = 13 Then '(-) differential input 2 thermocouples
            ' Difference of two thermocouples: minimum minus maximum up to maximum minus minimum,
            ' so 0 and 1000 give -1000 to 1000 for signal and profile.
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True
            profile_input_Units = "Deg C"
            signal_min = (min_process(3) - max_process(3))
            signal_max = (max_process(3) - min_process(3))
            profile_min = (min_process(3) - max_process(3))
            profile_max = (max_process(3) - min_process(3))
            min_sensor_range = min_process(3)
            max_sensor_range = max_process(3)
            ProfileOutLo.ReadOnly = True
            ProfileOutHi.ReadOnly = True
            ProfileOutLo.Increment = 0
            ProfileOutHi.Increment = 0
            ProfileOutLo.BackColor = Color.LightGray
            ProfileOutHi.BackColor = Color.LightGray
            If HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then
                PanelTempWizard.Visible = True
                LblTempWizard.Visible = True
            Else
                PanelTempWizard.Visible = False
                LblTempWizard.Visible = False
            End If
            title = HART_TC_CONFIG.title
            Panel_sensor_b.Visible = True
            SensorB.Visible = True
            lblSensorB.Visible = True
            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True
            get_PV_units()
        ElseIf signal_type = 14 Then 'Differential XDCR thermocouple A - B
            ' Codes 14 and 15 configure exactly like code 10: unchanged slot-3 limits, the TC
            ' panel and sensor B shown, and the outputs locked.
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True
            profile_input_Units = "Deg C"
            signal_min = min_process(3)
            signal_max = max_process(3)
            profile_min = min_process(3)
            profile_max = max_process(3)
            min_sensor_range = min_process(3)
            max_sensor_range = max_process(3)
            ProfileOutLo.ReadOnly = True
            ProfileOutHi.ReadOnly = True
            ProfileOutLo.Increment = 0
            ProfileOutHi.Increment = 0
            ProfileOutLo.BackColor = Color.LightGray
            ProfileOutHi.BackColor = Color.LightGray
            If HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then
                PanelTempWizard.Visible = True
                LblTempWizard.Visible = True
            Else
                PanelTempWizard.Visible = False
                LblTempWizard.Visible = False
            End If
            title = HART_TC_CONFIG.title
            Panel_sensor_b.Visible = True
            SensorB.Visible = True
            lblSensorB.Visible = True
            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True
            get_PV_units()
        ElseIf signal_type = 15 Then 'Differential XDCR thermocouple
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True
            profile_input_Units = "Deg C"
            signal_min = min_process(3)
            signal_max = max_process(3)
            profile_min = min_process(3)
            profile_max = max_process(3)
            min_sensor_range = min_process(3)
            max_sensor_range = max_process(3)
            ProfileOutLo.ReadOnly = True
            ProfileOutHi.ReadOnly = True
            ProfileOutLo.Increment = 0
            ProfileOutHi.Increment = 0
            ProfileOutLo.BackColor = Color.LightGray
            ProfileOutHi.BackColor = Color.LightGray
            If HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then
                PanelTempWizard.Visible = True
                LblTempWizard.Visible = True
            Else
                PanelTempWizard.Visible = False
                LblTempWizard.Visible = False
            End If
            title = HART_TC_CONFIG.title
            Panel_sensor_b.Visible = True
            SensorB.Visible = True
            lblSensorB.Visible = True
            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True
            get_PV_units()
        ElseIf signal_type = 16 Then 'rtd pt 1000
            ' Averaged RTD pair: the limits stay at the slot-4 values. Unlike code 4, the
            ' resistance-wire panel is hidden and sensor B is shown.
            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "Deg C"
            signal_min = (min_process(4) + min_process(4)) / 2.0
            signal_max = (max_process(4) + max_process(4)) / 2.0
            profile_min = (min_process(4) + min_process(4)) / 2.0
            profile_max = (max_process(4) + max_process(4)) / 2.0
            min_sensor_range = min_process(4)
            max_sensor_range = max_process(4)
            ProfileOutLo.ReadOnly = True
            ProfileOutHi.ReadOnly = True
            ProfileOutLo.Increment = 0
            ProfileOutHi.Increment = 0
            ProfileOutLo.BackColor = Color.LightGray
            ProfileOutHi.BackColor = Color.LightGray
            If HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then
                PanelTempWizard.Visible = True
                LblTempWizard.Visible = True
            Else
                PanelTempWizard.Visible = False
                LblTempWizard.Visible = False
            End If
            Panel_sensor_b.Visible = True
            SensorB.Visible = True
            lblSensorB.Visible = True
            title = HART_RTD_CONFIG.title
            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True
            get_PV_units()
        ElseIf signal_type = 17 Then '(+) differential rtd pt 1000 
            ' Summed RTD pair: the limits are doubled slot-4 values, so -100 and 500 become -200
            ' to 1000. The sensor range is left at the single-sensor span.
            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "Deg C"
            signal_min = (min_process(4) + min_process(4))
            signal_max = (max_process(4) + max_process(4))
            profile_min = (min_process(4) + min_process(4))
            profile_max = (max_process(4) + max_process(4))
            min_sensor_range = min_process(4)
            max_sensor_range = max_process(4)
            ProfileOutLo.ReadOnly = True
            ProfileOutHi.ReadOnly = True
            ProfileOutLo.Increment = 0
            ProfileOutHi.Increment = 0
            ProfileOutLo.BackColor = Color.LightGray
            ProfileOutHi.BackColor = Color.LightGray
            If HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then
                PanelTempWizard.Visible = True
                LblTempWizard.Visible = True
            Else
                PanelTempWizard.Visible = False
                LblTempWizard.Visible = False
            End If
            Panel_sensor_b.Visible = True
            SensorB.Visible = True
            lblSensorB.Visible = True
            title = HART_RTD_CONFIG.title
            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True
            get_PV_units()
        ElseIf signal_type = 18 Then '(-) differential rtd pt 1000 
            ' Difference of two RTDs: minimum minus maximum up to maximum minus minimum, so -100
            ' and 500 give -600 to 600 for signal and profile.
            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "Deg C"
            signal_min = (min_process(4) - max_process(4))
            signal_max = (max_process(4) - min_process(4))
            profile_min = (min_process(4) - max_process(4))
            profile_max = (max_process(4) - min_process(4))
            min_sensor_range = min_process(4)
            max_sensor_range = max_process(4)
            ProfileOutLo.ReadOnly = True
            ProfileOutHi.ReadOnly = True
            ProfileOutLo.Increment = 0
            ProfileOutHi.Increment = 0
            ProfileOutLo.BackColor = Color.LightGray
            ProfileOutHi.BackColor = Color.LightGray
            If HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then
                PanelTempWizard.Visible = True
                LblTempWizard.Visible = True
            Else
                PanelTempWizard.Visible = False
                LblTempWizard.Visible = False
            End If
            title = HART_RTD_CONFIG.title
            Panel_sensor_b.Visible = True
            SensorB.Visible = True
            lblSensorB.Visible = True
            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True
            get_PV_units()
        ElseIf signal_type = 19 Then 'rtd pt 1000 FIXED LIN
            ' Plain slot-4 limits with sensor B shown. The unit text here is "DegC", and that
            ' exact string is copied into LblProfileInUnits and Lbl_Profile_in_Range.
            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "DegC"
            signal_min = min_process(4)
            signal_max = max_process(4)
            profile_min = min_process(4)
            profile_max = max_process(4)
            min_sensor_range = min_process(4)
            max_sensor_range = max_process(4)
            ProfileOutLo.ReadOnly = True
            ProfileOutHi.ReadOnly = True
            ProfileOutLo.Increment = 0
            ProfileOutHi.Increment = 0
            ProfileOutLo.BackColor = Color.LightGray
            ProfileOutHi.BackColor = Color.LightGray
            If HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then
                PanelTempWizard.Visible = True
                LblTempWizard.Visible = True
            Else
                PanelTempWizard.Visible = False
                LblTempWizard.Visible = False
            End If
            title = HART_RTD_CONFIG.title
            Panel_sensor_b.Visible = True
            SensorB.Visible = True
            lblSensorB.Visible = True
            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True
            get_PV_units()
        ElseIf signal_type = 20 Then 'rtd pt 100 NO LIN
            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "DegC"
            signal_min = min_process(4)
            signal_max = max_process(4)
            profile_min = min_process(4)
            profile_max = max_process(4)
            min_sensor_range = min_process(4)
            max_sensor_range = max_process(4)
            ' Only code 20 writes the four user scale fields, setting both input and output to 0
            ' to 100. Every other code leaves whatever values those fields already hold.
            user_in_low = 0
            user_in_high = 100
            user_out_low = 0
            user_out_high = 100
            ProfileOutLo.ReadOnly = True
            ProfileOutHi.ReadOnly = True
            ProfileOutLo.Increment = 0
            ProfileOutHi.Increment = 0
            ProfileOutLo.BackColor = Color.LightGray
            ProfileOutHi.BackColor = Color.LightGray
            If HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then
                PanelTempWizard.Visible = True
                LblTempWizard.Visible = True
            Else
                PanelTempWizard.Visible = False
                LblTempWizard.Visible = False
            End If
            title = HART_RTD_CONFIG.title
            Panel_sensor_b.Visible = True
            SensorB.Visible = True
            lblSensorB.Visible = True
            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True
            get_PV_units()
        Else
            ' Fallback for any code outside 0 to 20: slot-4 limits, the RTD and resistance-wire
            ' panels shown, sensor B hidden and the outputs locked. It matches code 4 except for
            ' the "DegC" unit text.
            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = True
            Panel_TC_Select.Visible = False
            profile_input_Units = "DegC"
            signal_min = min_process(4)
            signal_max = max_process(4)
            profile_min = min_process(4)
            profile_max = max_process(4)
            min_sensor_range = min_process(4)
            max_sensor_range = max_process(4)
            ProfileOutLo.ReadOnly = True
            ProfileOutHi.ReadOnly = True
            ProfileOutLo.Increment = 0
            ProfileOutHi.Increment = 0
            ProfileOutLo.BackColor = Color.LightGray
            ProfileOutHi.BackColor = Color.LightGray
            If HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then
                PanelTempWizard.Visible = True
                LblTempWizard.Visible = True
            Else
                PanelTempWizard.Visible = False
                LblTempWizard.Visible = False
            End If
            title = HART_RTD_CONFIG.title
            Panel_sensor_b.Visible = False
            SensorB.Visible = False
            lblSensorB.Visible = False
            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True
            get_PV_units()
        End If
        ' The stored profile points load only after the limits are in place. fp(44) and fp(45)
        ' fill the input end-points and fp(46) and fp(47) the outputs, and any value outside the
        ' Minimum/Maximum set at the top throws.
        ProfileInLo.Value = HART_PROFILE_CONFIG.fp(44)
        ProfileInHi.Value = HART_PROFILE_CONFIG.fp(45)
        ProfileOutLo.Value = HART_PROFILE_CONFIG.fp(46)
        ProfileOutHi.Value = HART_PROFILE_CONFIG.fp(47)
        ' config_input_byte(3) is used twice: as the combo index and as the code passed to
        ' Convert_to_PV_units. A value at or beyond the item count makes SelectedIndex throw
        ' ArgumentOutOfRangeException.
        CboPVUnits.SelectedIndex = HART_PROFILE_CONFIG.config_input_byte(3)
        ' This assignment follows every branch's get_PV_units call, so it decides the text
        ' lblPVUnits displays.
        PV_units = Convert_to_PV_units(HART_PROFILE_CONFIG.config_input_byte(3))
        LblProfileInUnits.Text = profile_input_Units
        ' Lowered before the range text is built and before set_lin_profile runs, so that call
        ' sees loading as False.
        loading = False
        ' Clearing first means the list holds exactly one entry after each load instead of gaining
        ' one per call. The "###0.0" format gives one decimal place, so 12.34 becomes "12.3" and 0
        ' becomes "0.0".
        lblSensor_Range.Items.Clear()
        ' Both arms add the identical range entry. The comparison with "Ohms " only decides
        ' lblOhmsNote's visibility, so the note appears just when title is that exact string.
        If title = "Ohms " Then
            lblSensor_Range.Items.Add(title + " Range (" + Format(min_sensor_range, "###0.0") + " to " + _
                                      Format(max_sensor_range, "###0.0") + ")")
            lblOhmsNote.Visible = True
        Else
            lblSensor_Range.Items.Add(title + " Range (" + Format(min_sensor_range, "###0.0") + " to " + _
                                      Format(max_sensor_range, "###0.0") + ")")
            lblOhmsNote.Visible = False
        End If
        ' Holds the same text as the list entry. For example, title "Ohms " with 10 and 400 gives
        ' "Ohms  Range (10.0 to 400.0)", with two spaces because title already ends in one.
        sensor_rangeText = title + " Range (" + Format(min_sensor_range, "###0.0") + " to " + Format(max_sensor_range, "###0.0") + ")"
        ' Both profile range labels show the sensor range, not the signal or profile range. So for
        ' code 6 with slot 2 at -10 and 50 they read "(-10.0 to 50.0) mV", even though the profile
        ' limits are -20 to 100.
        Lbl_Profile_in_Range.Text = "(" + Format(min_sensor_range, "###0.0") + " to " + Format(max_sensor_range, "###0.0") + ") " + profile_input_Units
        ' The output label copies the input label verbatim, including the input units.
        Lbl_Profile_out_Range.Text = Lbl_Profile_in_Range.Text
        lblPVUnits.Text = PV_units
        ' Runs last, so it sees every limit, control value, unit string and range text set above.
        set_lin_profile()
    End Sub


End Class
