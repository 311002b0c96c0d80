' Sets up the PV signal-load part of the form from the device configuration held in hart_int and
' HART_PROFILE_CONFIG. hart_int(5) picks one of twenty-one input modes, 0 through 20; any other
' value falls to the RTD resistive-wire layout. Each mode sets which sensor panels show, the input
' unit text, the title and the input range taken from min_process/max_process. Dual-input modes
' derive that range by halving a sum, doubling or subtracting. The stored profile points, or 0–100
' defaults, then fill the four profile boxes, and PV units and range labels are set before
' calculate_lin_profile runs on the filled controls. The method writes form-level state (loading,
' title, profile_in_min/max, profile_input_Units, PV_units, sensor_rangeText).
Imports DotNetUpdater
Imports System.Management
Imports System.Data.SqlClient

Partial Public Class VALNOTRA1615
    Inherits Form

    ''' <summary>
    ''' Everything here is driven by hart_int(5), so hart_int, min_process/max_process and
    ''' HART_PROFILE_CONFIG must already hold the device data when this runs.
    ''' </summary>
    Private Sub update_for_PV_signal_load()
        ' Runs before any control is touched, so the mode chosen below starts from whatever state
        ' clear_process_data leaves.
        clear_process_data()
        ' The input boxes get a fixed -2000 to 12000 window before their values are set below,
        ' because a NumericUpDown throws when Value is assigned outside Minimum..Maximum; a stored
        ' fp(2) or fp(4) outside this window would make that assignment fail.
        ProfileInLo.Minimum = -2000
        ProfileInLo.Maximum = 12000
        ProfileInHi.Minimum = -2000
        ProfileInHi.Maximum = 12000
        ' The output boxes are opened to ±10,000,000 while fp(3) and fp(5) are loaded, then
        ' narrowed to ±1,000,000 near the end of the method.
        ProfileOutLo.Maximum = 10000000
        ProfileOutLo.Minimum = -10000000
        ProfileOutHi.Maximum = 10000000
        ProfileOutHi.Minimum = -10000000

        ' Held True while the controls are filled and cleared only after the output limits have
        ' been narrowed, so every value and limit change made here happens with loading set.
        loading = True
        ' Local copies of the chosen sensor range; in every branch they end equal to
        ' profile_in_min/max and feed the sensor range list entry and sensor_rangeText.
        Dim prof_max, prof_min As Decimal

        ' Modes 0, 1 and 2 each take a single stored range: index 0 for ohms, 1 for slide wire in
        ' %, 2 for mV.
        If hart_int(5) = 0 Then  ' base units
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = True
            Panel_Res_wires.Visible = True
            Panel_TC_Select.Visible = False
            profile_input_Units = "ohms"
            ' For ohms the input range is min_process(0) to max_process(0) with no further
            ' scaling.
            profile_in_min = min_process(0)
            profile_in_max = max_process(0)
            prof_min = min_process(0)
            prof_max = max_process(0)

            ' ReadOnly is Boolean, so 0 converts to False and the output points stay editable; 1
            ' in the temperature branches converts to True.
            ProfileOutLo.ReadOnly = 0
            ProfileOutHi.ReadOnly = 0
            ' An Increment of 1 lets the spin arrows move the value; the temperature branches set
            ' it to 0 so the arrows change nothing.
            ProfileOutLo.Increment = 1
            ProfileOutHi.Increment = 1
            ProfileOutLo.BackColor = Color.White
            ProfileOutHi.BackColor = Color.White
            ' The temperature wizard is only offered in TC and RTD modes; the non-temperature
            ' modes always hide it.
            PanelTempWizard.Visible = False
            LblTempWizard.Visible = False
            title = "Ohms "

            ' Modes 0 to 4 and the fallback mode hide the second-sensor controls; modes 5 to 20
            ' show them.
            Panel_sensor_b.Visible = False
            SensorB.Visible = False
            lblSensorB.Visible = False

        ElseIf hart_int(5) = 1 Then  ' SLide wire
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "%"
            profile_in_min = min_process(1)
            profile_in_max = max_process(1)
            prof_min = min_process(1)
            prof_max = max_process(1)

            ProfileOutLo.ReadOnly = 0
            ProfileOutHi.ReadOnly = 0
            ProfileOutLo.Increment = 1
            ProfileOutHi.Increment = 1
            ProfileOutLo.BackColor = Color.White
            ProfileOutHi.BackColor = Color.White

            PanelTempWizard.Visible = False
            LblTempWizard.Visible = False
            title = "Slide Wire "

            Panel_sensor_b.Visible = False
            SensorB.Visible = False
            lblSensorB.Visible = False

        ElseIf hart_int(5) = 2 Then  ' mV
            ' Mode 2 is the single mV input and is the source range that the dual-mV modes 5 to 9
            ' are built from.
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "mV"
            profile_in_min = min_process(2)
            profile_in_max = max_process(2)
            prof_min = min_process(2)
            prof_max = max_process(2)

            ProfileOutLo.ReadOnly = 0
            ProfileOutHi.ReadOnly = 0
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

        ElseIf hart_int(5) = 3 Then  ' tc in 
            ' Mode 3 is the only single-input mode that shows the TC selection panel; the TC
            ' dual-input modes 10 to 15 show it too.
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True
            profile_input_Units = "Deg C"
            profile_in_min = min_process(3)
            profile_in_max = max_process(3)
            prof_min = min_process(3)
            prof_max = max_process(3)

            ' In every TC and RTD mode the output points are locked and grayed.
            ProfileOutLo.ReadOnly = 1
            ProfileOutHi.ReadOnly = 1
            ProfileOutLo.Increment = 0
            ProfileOutHi.Increment = 0
            ProfileOutLo.BackColor = Color.LightGray
            ProfileOutHi.BackColor = Color.LightGray
            ' Both the wizard panel and its label follow config_input_byte(1), the same flag that
            ' later decides whether stored profile points or 0–100 defaults are loaded.
            If HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then
                PanelTempWizard.Visible = True
                LblTempWizard.Visible = True
            Else
                PanelTempWizard.Visible = False
                LblTempWizard.Visible = False
            End If

            ' In TC modes the title comes from HART_TC_CONFIG, so the range label shows that title
            ' instead of a fixed string.
            title = HART_TC_CONFIG.title

            Panel_sensor_b.Visible = False
            SensorB.Visible = False
            lblSensorB.Visible = False
        ElseIf hart_int(5) = 4 Then ' RTD in 
            ' Mode 4 is the single RTD input and shows both the RTD/ohms selection and the
            ' resistance-wire panel; the dual-RTD modes 16 to 20 show only the selection panel.
            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = True
            Panel_Res_wires.Visible = True
            Panel_TC_Select.Visible = False
            profile_input_Units = "Deg C"
            profile_in_min = min_process(4)
            profile_in_max = max_process(4)
            prof_min = min_process(4)
            prof_max = max_process(4)

            ProfileOutLo.ReadOnly = 1
            ProfileOutHi.ReadOnly = 1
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
        ElseIf hart_int(5) = 5 Then  ' mV
            ' NO LIMIT CODE, MV/2
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "mV"
            ' Adding the same mV limit to itself and halving gives back that limit, so with
            ' min_process(2) = -10 and max_process(2) = 50 the range stays -10 to 50; CDec keeps
            ' the Double division result as Decimal.
            profile_in_min = CDec(((min_process(2) + min_process(2)) / 2.0))  ' ALLOW LIMIT
            profile_in_max = CDec(((max_process(2) + max_process(2)) / 2.0))
            prof_min = profile_in_min
            prof_max = profile_in_max

            ProfileOutLo.ReadOnly = 0
            ProfileOutHi.ReadOnly = 0
            ProfileOutLo.Increment = 1
            ProfileOutHi.Increment = 1
            ProfileOutLo.BackColor = Color.White
            ProfileOutHi.BackColor = Color.White

            PanelTempWizard.Visible = False
            LblTempWizard.Visible = False
            title = "mV "


            ' Modes 5 to 9 share the mV unit and title with mode 2 but also show the sensor B
            ' controls.
            Panel_sensor_b.Visible = True
            SensorB.Visible = True
            lblSensorB.Visible = True


        ElseIf hart_int(5) = 6 Then  ' mV 2 input X 
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "mV"
            ' Doubling each limit covers the sum of two inputs: with min_process(2) = -10 and
            ' max_process(2) = 50 this mode spans -20 to 100.
            profile_in_min = min_process(2) + min_process(2)  ' MAX LIMIT
            profile_in_max = max_process(2) + max_process(2)
            prof_min = profile_in_min
            prof_max = profile_in_max

            ProfileOutLo.ReadOnly = 0
            ProfileOutHi.ReadOnly = 0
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

        ElseIf hart_int(5) = 7 Then  ' mV input_1 - input_2  mV DIFF  no limiting

            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "mV"
            ' The difference of two inputs runs from the lowest minus the highest to the highest
            ' minus the lowest: with -10 and 50 the range is -60 to 60, symmetric about zero.
            profile_in_min = min_process(2) - max_process(2)   ' NO LIMITING 
            profile_in_max = max_process(2) - min_process(2)
            prof_min = profile_in_min
            prof_max = profile_in_max

            ProfileOutLo.ReadOnly = 0
            ProfileOutHi.ReadOnly = 0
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

        ElseIf hart_int(5) = 8 Then 'Scaled mv input 1 hart_int(18) = any input setting ( just gain and offset)
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "mV"
            ' Modes 8 and 9 keep the plain single mV range unchanged.
            profile_in_min = min_process(2)   'no limiting 
            profile_in_max = max_process(2)
            prof_min = profile_in_min
            prof_max = profile_in_max

            ProfileOutLo.ReadOnly = 0
            ProfileOutHi.ReadOnly = 0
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
        ElseIf hart_int(5) = 9 Then   ' mv gain offset input 2    hart_int(18) = any input setting ( just gain and offset)
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "mV"
            ' Same range as mode 8; the two modes differ here only by their hart_int(5) value.
            profile_in_min = min_process(2)   'no limiting 
            profile_in_max = max_process(2)
            prof_min = profile_in_min
            prof_max = profile_in_max

            ProfileOutLo.ReadOnly = 0
            ProfileOutHi.ReadOnly = 0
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
        ElseIf hart_int(5) = 10 Then  ' tc in   'Gain and Offset  hart_int(18) = any input setting 
            ' Mode 10 uses the single TC range from index 3 but, unlike mode 3, also shows the
            ' sensor B controls.
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True
            profile_input_Units = "Deg C"
            profile_in_min = min_process(3)
            profile_in_max = max_process(3)
            prof_min = profile_in_min
            prof_max = profile_in_max
            ProfileOutLo.ReadOnly = 1
            ProfileOutHi.ReadOnly = 1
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
            ' In this branch the sensor B controls are set before the title, but all three end in
            ' the same state as in the other dual-input branches.
            Panel_sensor_b.Visible = True
            SensorB.Visible = True
            lblSensorB.Visible = True
            title = HART_TC_CONFIG.title

        ElseIf hart_int(5) = 11 Then  ' tc in   'HALF of 2 TC sensors Gain and Offset TC1 and TC2    hart_int(18) = any setting including scaling 
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True
            profile_input_Units = "Deg C"
            ' As in mode 5, the halved sum equals the single TC limit: min_process(3) = -200 and
            ' max_process(3) = 1200 give -200 to 1200.
            profile_in_min = CDec(((min_process(3) + min_process(3)) / 2.0))   'min_process(3) Are the max limits of the tc sensors
            profile_in_max = CDec(((max_process(3) + max_process(3)) / 2.0))
            prof_min = profile_in_min
            prof_max = profile_in_max
            ProfileOutLo.ReadOnly = 1
            ProfileOutHi.ReadOnly = 1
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
        ElseIf hart_int(5) = 12 Then  ' tc two inputs   'ADD 2 TC sensors     hart_int(18) = any setting 
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True
            profile_input_Units = "Deg C"
            ' With -200 and 1200 the doubled TC range is -400 to 2400.
            profile_in_min = min_process(3) + min_process(3)   ' min_process(3) Are the max limits of the tc sensors
            profile_in_max = max_process(3) + max_process(3)
            prof_min = profile_in_min
            prof_max = profile_in_max
            ProfileOutLo.ReadOnly = 1
            ProfileOutHi.ReadOnly = 1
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

        ElseIf hart_int(5) = 13 Then  ' tc two inputs X - Y    hart_int(18) = any setting 
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True
            profile_input_Units = "Deg C"
            ' With -200 and 1200 the TC difference range is -1400 to 1400.
            profile_in_min = min_process(3) - max_process(3)   ' min_process(3) Are the max limits of the tc sensors
            profile_in_max = max_process(3) - min_process(3)
            prof_min = profile_in_min
            prof_max = profile_in_max
            ProfileOutLo.ReadOnly = 1
            ProfileOutHi.ReadOnly = 1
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

        ElseIf hart_int(5) = 14 Then  'tc input_1 hart_int(18) = any setting 
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True
            profile_input_Units = "Deg C"
            ' Modes 14 and 15 keep the single TC range; they differ only by their hart_int(5)
            ' value.
            profile_in_min = min_process(3)   'regular basic 
            profile_in_max = max_process(3)
            prof_min = profile_in_min
            prof_max = profile_in_max
            ProfileOutLo.ReadOnly = 1
            ProfileOutHi.ReadOnly = 1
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
        ElseIf hart_int(5) = 15 Then  'tc input_2 hart_int(18) = any setting 
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True
            profile_input_Units = "Deg C"
            ' Same range and layout as mode 14.
            profile_in_min = min_process(3)   'regular basic 
            profile_in_max = max_process(3)
            prof_min = profile_in_min
            prof_max = profile_in_max
            ProfileOutLo.ReadOnly = 1
            ProfileOutHi.ReadOnly = 1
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
        ElseIf hart_int(5) = 16 Then 'RTD HALF of 2 rtd inputs hart_int(18) = any setting 
            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "Deg C"
            ' As with the TC and mV halved modes, the result equals the single RTD limits from
            ' index 4.
            profile_in_min = CDec(((min_process(4) + min_process(4)) / 2.0))
            profile_in_max = CDec(((max_process(4) + max_process(4)) / 2.0))
            prof_min = profile_in_min
            prof_max = profile_in_max
            ProfileOutLo.ReadOnly = 1
            ProfileOutHi.ReadOnly = 1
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
        ElseIf hart_int(5) = 17 Then 'RTD Double 2 RTD inputs hart_int(18) = any setting 
            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "Deg C"
            ' Doubled RTD limits: min_process(4) = -200 and max_process(4) = 850 give -400 to
            ' 1700.
            profile_in_min = min_process(4) + min_process(4)
            profile_in_max = max_process(4) + max_process(4)
            prof_min = profile_in_min
            prof_max = profile_in_max
            ProfileOutLo.ReadOnly = 1
            ProfileOutHi.ReadOnly = 1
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

        ElseIf hart_int(5) = 18 Then 'rtd input 1 - input 2  hart_int(18) = any setting 
            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "Deg C"
            ' With -200 and 850 the RTD difference range is -1050 to 1050.
            profile_in_min = min_process(4) - max_process(4)
            profile_in_max = max_process(4) - min_process(4)
            prof_min = profile_in_min
            prof_max = profile_in_max
            ProfileOutLo.ReadOnly = 1
            ProfileOutHi.ReadOnly = 1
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
        ElseIf hart_int(5) = 19 Then 'rtd RTD input_1 hart_int(18) = any setting 
            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "Deg C"
            ' Modes 19 and 20 keep the single RTD range; they differ only by their hart_int(5)
            ' value.
            profile_in_min = min_process(4)   'REGULAR BASIC
            profile_in_max = max_process(4)
            prof_min = profile_in_min
            prof_max = profile_in_max
            ProfileOutLo.ReadOnly = 1
            ProfileOutHi.ReadOnly = 1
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
        ElseIf hart_int(5) = 20 Then  'rtd RTD input_2 hart_int(18) = any setting 
            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "Deg C"
            ' Same range and layout as mode 19.
            profile_in_min = min_process(4)   'REGULAR BASIC
            profile_in_max = max_process(4)
            prof_min = profile_in_min
            prof_max = profile_in_max
            ProfileOutLo.ReadOnly = 1
            ProfileOutHi.ReadOnly = 1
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
        Else       ' RTD resistive wires  hart_int(18) = any setting 
            ' Any hart_int(5) not matched above, including negative values or values above 20,
            ' lands here with the single RTD range and both RTD panels showing.
            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = True
            Panel_TC_Select.Visible = False
            profile_input_Units = "Deg C"
            profile_in_min = min_process(4)
            profile_in_max = max_process(4)
            prof_min = profile_in_min
            prof_max = profile_in_max
            ProfileOutLo.ReadOnly = 1
            ProfileOutHi.ReadOnly = 1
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
            ' The fallback hides sensor B, so an unknown mode shows the single-sensor layout.
            Panel_sensor_b.Visible = False
            SensorB.Visible = False
            lblSensorB.Visible = False
        End If

        ' When config_input_byte(1) is 1 the four stored profile points are used; otherwise both
        ' the input and output pairs default to 0 and 100.
        If HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then
            ' The stored points are interleaved: fp(2) and fp(3) are the low input/output pair,
            ' fp(4) and fp(5) the high pair.
            ProfileInLo.Value = HART_PROFILE_CONFIG.fp(2)
            ProfileInHi.Value = HART_PROFILE_CONFIG.fp(4)
            ProfileOutLo.Value = HART_PROFILE_CONFIG.fp(3)
            ProfileOutHi.Value = HART_PROFILE_CONFIG.fp(5)
        Else
            ' The 0 and 100 defaults lie inside both the input window and the output limits, so
            ' these assignments cannot go out of range.
            ProfileInLo.Value = 0
            ProfileInHi.Value = 100
            ProfileOutLo.Value = 0
            ProfileOutHi.Value = 100
        End If


        ' The same byte both selects the combo entry and feeds Convert_to_PV_units; an index
        ' outside the combo's item count makes SelectedIndex throw.
        CboPVUnits.SelectedIndex = HART_PROFILE_CONFIG.config_input_byte(3)

        ' PV_units is written here and copied to lblPVUnits after the range labels are built.
        PV_units = Convert_to_PV_units(HART_PROFILE_CONFIG.config_input_byte(3))

        ' Shows the unit text chosen by the mode branch, for example mV or Deg C.
        LblProfileInUnits.Text = profile_input_Units

        ' The output limits are narrowed only after the values are set; a NumericUpDown whose
        ' Value lies beyond a new Maximum or Minimum has its Value moved to that limit, so a
        ' stored point such as 2,000,000 would end up shown as 1,000,000.
        ProfileOutLo.Maximum = 1000000
        ProfileOutLo.Minimum = -1000000
        ProfileOutHi.Maximum = 1000000
        ProfileOutHi.Minimum = -1000000

        ' Cleared before the labels are written and before calculate_lin_profile runs.
        loading = False
        ' The list is emptied first so it holds exactly one range entry after this method, not one
        ' per call.
        lblSensor_Range.Items.Clear()

        ' Only mode 0 sets the title to exactly "Ohms ", so the ohms note appears only in that
        ' mode; both branches add the same range text.
        If title = "Ohms " Then
            lblSensor_Range.Items.Add(title + " Range (" + Format(prof_min, "###0.0") + " to " + Format(prof_max, "###0.0") + ")")

            lblOhmsNote.Visible = True
        Else
            lblSensor_Range.Items.Add(title + " Range (" + Format(prof_min, "###0.0") + " to " + Format(prof_max, "###0.0") + ")")

            lblOhmsNote.Visible = False
        End If

        ' Built the same way as the list entry: a title of "mV " with -10 and 50 gives "mV  Range
        ' (-10.0 to 50.0)", and "###0.0" always prints one decimal place.
        sensor_rangeText = title + " Range (" + Format(prof_min, "###0.0") + " to " + Format(prof_max, "###0.0") + ")"

        ' Because prof_min/prof_max always equal profile_in_min/max, this label shows the same
        ' numbers as the sensor range, followed by the input unit.
        Lbl_Profile_in_Range.Text = "(" + Format(profile_in_min, "###0.0") + " to " + Format(profile_in_max, "###0.0") + ") " + profile_input_Units
        ' The output range label is given the same text as the input range label, including the
        ' input unit.
        Lbl_Profile_out_Range.Text = Lbl_Profile_in_Range.Text
        lblPVUnits.Text = PV_units
        ' Runs last, after the profile points, units and range fields are all set, so it works
        ' from the values loaded above.
        calculate_lin_profile()

    End Sub

End Class  'VALNOTRA1615
