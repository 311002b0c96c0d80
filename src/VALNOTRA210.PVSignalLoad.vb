' Sets up the process-signal page of the VALNOTRA210 form from the input-type code in
' hart_device_block_comms.hart_int(5), then loads the stored profile end points and refreshes the
' range texts. The code decides which sensor panels show, what the input units are, what input
' span comes from the min_process and max_process tables, and whether the output end points can be
' edited. The profile end points come from HART_PROFILE_CONFIG.fp when
' HART_PROFILE_CONFIG.config_input_byte(1) is 1, and from fixed defaults otherwise. The results go
' into shared form fields such as title, profile_input_Units, profile_in_min, profile_in_max,
' PV_units and sensor_rangeText. calculate_lin_profile runs last, so it sees the finished values.
Imports System.IO.Ports
Imports DotNetUpdater.Updater

Partial Public Class VALNOTRA210
    Inherits Form

    ''' <summary>
    ''' Each call starts with clear_process_data and ends with calculate_lin_profile. The spin-box
    ''' limits are widened before any Value is written, and the output limits are narrowed only
    ''' afterwards, because a NumericUpDown throws ArgumentOutOfRangeException when given a Value
    ''' outside its Minimum to Maximum range.
    ''' </summary>
    Private Sub update_for_PV_signal_load()

        clear_process_data()
        ' The input spin boxes keep this -2000 to 12000 range after the load too, so a stored fp
        ' value outside it would make the input Value assignments further down throw.
        ProfileInLo.Minimum = -2000
        ProfileInLo.Maximum = 12000
        ProfileInHi.Minimum = -2000
        ProfileInHi.Maximum = 12000
        ' The output limits open to plus or minus 10,000,000 only for the load, so stored output
        ' end points fit while they are written; they are cut back to plus or minus 1,000,000 near
        ' the end. Maximum is raised before Minimum is lowered on each box.
        ProfileOutLo.Maximum = 10000000
        ProfileOutLo.Minimum = -10000000
        ProfileOutHi.Maximum = 10000000
        ProfileOutHi.Minimum = -10000000
        ' loading stays True until the end points, units and combo index are all written, and it
        ' is cleared before the range texts are built and calculate_lin_profile runs.
        loading = True

        ' In every branch these locals get the same numbers as profile_in_min and profile_in_max,
        ' and they feed only the sensor-range texts at the end.
        Dim profile_in_min_local As Decimal
        Dim profile_in_max_local As Decimal

        ' Every test reads the input-type code from hart_int(5). Codes 0 to 20 each have their own
        ' branch, and any other value falls to the final Else. Every branch sets the same group of
        ' panels, fields and spin-box properties, so a new code must set all of them or the
        ' previous layout stays partly visible.
        If (hart_device_block_comms.hart_int(2 + 3) = 0) Then ' res

            ' Resistance input (code 0) shows the wire-count panel but hides the RTD and
            ' thermocouple selectors, and takes its span from index 0 of the min_process and
            ' max_process tables.
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = True
            Panel_Res_wires.Visible = True
            Panel_TC_Select.Visible = False

            profile_input_Units = "ohms"
            profile_in_min = min_process(0)
            profile_in_max = max_process(0)

            profile_in_min_local = min_process(0)
            profile_in_max_local = max_process(0)

            ' Non-temperature inputs leave the output end points editable in steps of 1 on a white
            ' background; the temperature branches below make them read-only, zero-step and light
            ' grey.
            ProfileOutLo.ReadOnly = False
            ProfileOutHi.ReadOnly = False
            ProfileOutLo.Increment = 1
            ProfileOutHi.Increment = 1
            ProfileOutLo.BackColor = Color.White
            ProfileOutHi.BackColor = Color.White

            PanelTempWizard.Visible = False
            LblTempWizard.Visible = False
            ' At the end title is compared with the exact text "Ohms " to decide whether
            ' lblOhmsNote shows, so the trailing space is part of the match.
            title = "Ohms "
            Panel_sensor_b.Visible = False
            SensorB.Visible = False
            lblSensorB.Visible = False

        ElseIf (hart_device_block_comms.hart_int(2 + 3) = 1) Then 'Slide


            ' Slide-wire input (code 1) shows no sensor sub-panels, uses percent units and takes
            ' its span from table index 1.
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False

            profile_input_Units = "%"
            profile_in_min = min_process(1)
            profile_in_max = max_process(1)

            profile_in_min_local = min_process(1)
            profile_in_max_local = max_process(1)


            ProfileOutLo.ReadOnly = False
            ProfileOutHi.ReadOnly = False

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


        ElseIf (hart_device_block_comms.hart_int(2 + 3) = 2) Then 'mV

            ' Millivolt input (code 2) uses table index 2; codes 5 to 9 reuse this same index for
            ' their two-sensor forms.
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False

            profile_input_Units = "mV"
            profile_in_min = min_process(2)
            profile_in_max = max_process(2)

            profile_in_min_local = min_process(2)
            profile_in_max_local = max_process(2)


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


        ElseIf (hart_device_block_comms.hart_int(2 + 3) = 3) Then ' internal temp
            ' Temperature input (code 3) shows the TC selector, uses Deg C and takes its span from
            ' table index 3, the index that codes 10 to 15 also use.
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True

            profile_input_Units = "Deg C"
            profile_in_min = min_process(3)
            profile_in_max = max_process(3)


            profile_in_min_local = min_process(3)
            profile_in_max_local = max_process(3)


            ' Temperature branches lock the output end points, and an Increment of 0 also stops
            ' the spin arrows from changing them.
            ProfileOutLo.ReadOnly = True
            ProfileOutHi.ReadOnly = True

            ProfileOutLo.Increment = 0
            ProfileOutHi.Increment = 0
            ProfileOutLo.BackColor = Color.LightGray
            ProfileOutHi.BackColor = Color.LightGray

            ' The temperature wizard panel and its label appear only when config_input_byte(1) is
            ' 1, the same flag that later chooses stored end points over the defaults.
            If (HART_PROFILE_CONFIG.config_input_byte(0 + 1) = 1) Then

                PanelTempWizard.Visible = True
                LblTempWizard.Visible = True

            Else

                PanelTempWizard.Visible = False
                LblTempWizard.Visible = False

            End If

            ' For these inputs the title is read from HART_TC_CONFIG rather than a fixed string,
            ' so the range texts show whatever that object holds at the time of the call.
            title = HART_TC_CONFIG.title
            Panel_sensor_b.Visible = False
            SensorB.Visible = False
            lblSensorB.Visible = False

        ElseIf (hart_device_block_comms.hart_int(2 + 3) = 4) Then ' RTD
            ' RTD input (code 4) shows both the RTD selector and the wire-count panel and takes
            ' its span from table index 4, which codes 16 to 20 and the Else branch share.
            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = True
            Panel_Res_wires.Visible = True
            Panel_TC_Select.Visible = False

            profile_input_Units = "Deg C"
            profile_in_min = min_process(4)
            profile_in_max = max_process(4)

            profile_in_min_local = min_process(4)
            profile_in_max_local = max_process(4)


            ProfileOutLo.ReadOnly = True
            ProfileOutHi.ReadOnly = True

            ProfileOutLo.Increment = 0
            ProfileOutHi.Increment = 0
            ProfileOutLo.BackColor = Color.LightGray
            ProfileOutHi.BackColor = Color.LightGray

            If (HART_PROFILE_CONFIG.config_input_byte(0 + 1) = 1) Then

                PanelTempWizard.Visible = True
                LblTempWizard.Visible = True

            Else

                PanelTempWizard.Visible = False
                LblTempWizard.Visible = False

            End If

            ' RTD-family branches take their title from HART_RTD_CONFIG instead of HART_TC_CONFIG.
            title = HART_RTD_CONFIG.title

            Panel_sensor_b.Visible = False
            SensorB.Visible = False
            lblSensorB.Visible = False


        ElseIf (hart_device_block_comms.hart_int(2 + 3) = 5) Then 'Average of 2 mV

            ' Code 5 averages two reads of table index 2 for each end. With min_process(2) = -10
            ' and max_process(2) = 100, the span is (-10 + -10) / 2 = -10 to (100 + 100) / 2 =
            ' 100, the same as code 2.
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False

            profile_input_Units = "mV"
            profile_in_min = (min_process(2) + min_process(2)) / 2.0
            profile_in_max = (max_process(2) + max_process(2)) / 2.0


            profile_in_min_local = profile_in_min
            profile_in_max_local = profile_in_max


            ProfileOutLo.ReadOnly = False
            ProfileOutHi.ReadOnly = False
            ProfileOutLo.Increment = 1
            ProfileOutHi.Increment = 1
            ProfileOutLo.BackColor = Color.White
            ProfileOutHi.BackColor = Color.White

            PanelTempWizard.Visible = False
            LblTempWizard.Visible = False
            title = "mV "
            ' From code 5 onward the second-sensor panel, control and label are shown; codes 0 to
            ' 4 and the Else branch hide them.
            Panel_sensor_b.Visible = True
            SensorB.Visible = True
            lblSensorB.Visible = True

        ElseIf (hart_device_block_comms.hart_int(2 + 3) = 6) Then 'Sum of 2 mV

            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False

            profile_input_Units = "mV"
            ' Code 6 adds the end points, so -10 and 100 in table index 2 give a span of -20 to
            ' 200.
            profile_in_min = (min_process(2) + min_process(2))
            profile_in_max = (max_process(2) + max_process(2))


            profile_in_min_local = profile_in_min
            profile_in_max_local = profile_in_max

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

        ElseIf (hart_device_block_comms.hart_int(2 + 3) = 7) Then 'Difference of 2 mV

            ProfileOutLo.ReadOnly = False
            ProfileOutHi.ReadOnly = False
            ProfileOutLo.Increment = 1
            ProfileOutHi.Increment = 1
            ProfileOutLo.BackColor = Color.White
            ProfileOutHi.BackColor = Color.White

            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False

            profile_input_Units = "mV"
            ' Code 7 takes the widest possible difference: lowest minus highest for the bottom and
            ' highest minus lowest for the top. So -10 and 100 give -110 to 110, a span symmetric
            ' about zero.
            profile_in_min = (min_process(2) - max_process(2))
            profile_in_max = (max_process(2) - min_process(2))


            profile_in_min_local = profile_in_min
            profile_in_max_local = profile_in_max

            PanelTempWizard.Visible = False
            LblTempWizard.Visible = False
            title = "mV "
            Panel_sensor_b.Visible = True
            SensorB.Visible = True
            lblSensorB.Visible = True

        ElseIf (hart_device_block_comms.hart_int(2 + 3) = 8) Then 'A - mV

            ProfileOutLo.ReadOnly = False
            ProfileOutHi.ReadOnly = False
            ProfileOutLo.Increment = 1
            ProfileOutHi.Increment = 1
            ProfileOutLo.BackColor = Color.White
            ProfileOutHi.BackColor = Color.White

            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False

            profile_input_Units = "mV"
            ' Codes 8 and 9 keep the single-sensor span of table index 2 but still show the
            ' second-sensor controls.
            profile_in_min = min_process(2)
            profile_in_max = max_process(2)

            profile_in_min_local = profile_in_min
            profile_in_max_local = profile_in_max

            PanelTempWizard.Visible = False
            LblTempWizard.Visible = False
            title = "mV "
            Panel_sensor_b.Visible = True
            SensorB.Visible = True
            lblSensorB.Visible = True

        ElseIf (hart_device_block_comms.hart_int(2 + 3) = 9) Then 'B - mV

            ProfileOutLo.ReadOnly = False
            ProfileOutHi.ReadOnly = False
            ProfileOutLo.Increment = 1
            ProfileOutHi.Increment = 1
            ProfileOutLo.BackColor = Color.White
            ProfileOutHi.BackColor = Color.White

            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False

            profile_input_Units = "mV"
            profile_in_min = min_process(2)
            profile_in_max = max_process(2)
            profile_in_min_local = profile_in_min
            profile_in_max_local = profile_in_max


            PanelTempWizard.Visible = False
            LblTempWizard.Visible = False
            title = "mV "
            Panel_sensor_b.Visible = True
            SensorB.Visible = True
            lblSensorB.Visible = True

        ElseIf (hart_device_block_comms.hart_int(2 + 3) = 10) Then ' B - TC C
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True

            profile_input_Units = "Deg C"
            profile_in_min = min_process(3)
            profile_in_max = max_process(3)


            profile_in_min_local = min_process(3)
            profile_in_max_local = max_process(3)


            ProfileOutLo.ReadOnly = True
            ProfileOutHi.ReadOnly = True

            ProfileOutLo.Increment = 0
            ProfileOutHi.Increment = 0
            ProfileOutLo.BackColor = Color.LightGray
            ProfileOutHi.BackColor = Color.LightGray

            If (HART_PROFILE_CONFIG.config_input_byte(0 + 1) = 1) Then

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

        ElseIf (hart_device_block_comms.hart_int(2 + 3) = 11) Then ' Average(A,B) TC C
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True

            profile_input_Units = "Deg C"
            ' Code 11 averages index 3 the same way code 5 does for index 2, so end points of -200
            ' and 1300 stay -200 to 1300.
            profile_in_min = (min_process(3) + min_process(3)) / 2.0
            profile_in_max = (max_process(3) + max_process(3)) / 2.0

            profile_in_min_local = profile_in_min
            profile_in_max_local = profile_in_max

            ProfileOutLo.ReadOnly = True
            ProfileOutHi.ReadOnly = True

            ProfileOutLo.Increment = 0
            ProfileOutHi.Increment = 0
            ProfileOutLo.BackColor = Color.LightGray
            ProfileOutHi.BackColor = Color.LightGray

            If (HART_PROFILE_CONFIG.config_input_byte(0 + 1) = 1) Then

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

        ElseIf (hart_device_block_comms.hart_int(2 + 3) = 12) Then ' Sum(A,B) TC C
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True

            profile_input_Units = "Deg C"
            ' Code 12 doubles the index 3 end points, so -200 and 1300 give -400 to 2600.
            profile_in_min = (min_process(3) + min_process(3))
            profile_in_max = (max_process(3) + max_process(3))

            profile_in_min_local = profile_in_min
            profile_in_max_local = profile_in_max


            ProfileOutLo.ReadOnly = True
            ProfileOutHi.ReadOnly = True

            ProfileOutLo.Increment = 0
            ProfileOutHi.Increment = 0
            ProfileOutLo.BackColor = Color.LightGray
            ProfileOutHi.BackColor = Color.LightGray

            If (HART_PROFILE_CONFIG.config_input_byte(0 + 1) = 1) Then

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

        ElseIf (hart_device_block_comms.hart_int(2 + 3) = 13) Then ' Difference(A,B) TC C
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True

            profile_input_Units = "Deg C"
            ' Code 13 uses lowest minus highest and highest minus lowest, so -200 and 1300 give
            ' -1500 to 1500.
            profile_in_min = (min_process(3) - max_process(3))
            profile_in_max = (max_process(3) - min_process(3))

            profile_in_min_local = profile_in_min
            profile_in_max_local = profile_in_max


            ProfileOutLo.ReadOnly = True
            ProfileOutHi.ReadOnly = True

            ProfileOutLo.Increment = 0
            ProfileOutHi.Increment = 0
            ProfileOutLo.BackColor = Color.LightGray
            ProfileOutHi.BackColor = Color.LightGray

            If (HART_PROFILE_CONFIG.config_input_byte(0 + 1) = 1) Then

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

        ElseIf (hart_device_block_comms.hart_int(2 + 3) = 14) Then
            ' Code 14 has the same layout as codes 10 and 15: the single index 3 span, with the TC
            ' selector and second-sensor controls shown.
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True

            profile_input_Units = "Deg C"
            profile_in_min = min_process(3)
            profile_in_max = max_process(3)


            profile_in_min_local = min_process(3)
            profile_in_max_local = max_process(3)


            ProfileOutLo.ReadOnly = True
            ProfileOutHi.ReadOnly = True

            ProfileOutLo.Increment = 0
            ProfileOutHi.Increment = 0
            ProfileOutLo.BackColor = Color.LightGray
            ProfileOutHi.BackColor = Color.LightGray

            If (HART_PROFILE_CONFIG.config_input_byte(0 + 1) = 1) Then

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

        ElseIf (hart_device_block_comms.hart_int(2 + 3) = 15) Then 'A - TC C
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True

            profile_input_Units = "Deg C"
            profile_in_min = min_process(3)
            profile_in_max = max_process(3)


            profile_in_min_local = min_process(3)
            profile_in_max_local = max_process(3)


            ProfileOutLo.ReadOnly = True
            ProfileOutHi.ReadOnly = True

            ProfileOutLo.Increment = 0
            ProfileOutHi.Increment = 0
            ProfileOutLo.BackColor = Color.LightGray
            ProfileOutHi.BackColor = Color.LightGray

            If (HART_PROFILE_CONFIG.config_input_byte(0 + 1) = 1) Then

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

        ElseIf (hart_device_block_comms.hart_int(2 + 3) = 16) Then 'Avg of 2 RTD
            ' In the two-RTD codes 16 to 20 the RTD selector shows but the wire-count panel stays
            ' hidden, unlike code 4 and the Else branch.
            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False

            profile_input_Units = "Deg C"
            ' Averaging index 4 with itself leaves the single RTD span unchanged, so 0 and 400
            ' stay 0 to 400.
            profile_in_min = (min_process(4) + min_process(4)) / 2.0
            profile_in_max = (max_process(4) + max_process(4)) / 2.0

            profile_in_min_local = profile_in_min
            profile_in_max_local = profile_in_max


            ProfileOutLo.ReadOnly = True
            ProfileOutHi.ReadOnly = True

            ProfileOutLo.Increment = 0
            ProfileOutHi.Increment = 0
            ProfileOutLo.BackColor = Color.LightGray
            ProfileOutHi.BackColor = Color.LightGray

            If (HART_PROFILE_CONFIG.config_input_byte(0 + 1) = 1) Then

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

        ElseIf (hart_device_block_comms.hart_int(2 + 3) = 17) Then 'Sum of RTD
            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False

            profile_input_Units = "Deg C"
            ' Summing doubles the span, so 0 and 400 become 0 to 800.
            profile_in_min = (min_process(4) + min_process(4))
            profile_in_max = (max_process(4) + max_process(4))


            profile_in_min_local = profile_in_min
            profile_in_max_local = profile_in_max


            ProfileOutLo.ReadOnly = True
            ProfileOutHi.ReadOnly = True

            ProfileOutLo.Increment = 0
            ProfileOutHi.Increment = 0
            ProfileOutLo.BackColor = Color.LightGray
            ProfileOutHi.BackColor = Color.LightGray

            If (HART_PROFILE_CONFIG.config_input_byte(0 + 1) = 1) Then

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

        ElseIf (hart_device_block_comms.hart_int(2 + 3) = 18) Then 'Differnce of 2 RTD
            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False

            profile_input_Units = "Deg C"
            ' The difference form turns the same table values into 0 - 400 = -400 to 400 - 0 =
            ' 400.
            profile_in_min = (min_process(4) - max_process(4))
            profile_in_max = (max_process(4) - min_process(4))

            profile_in_min_local = profile_in_min
            profile_in_max_local = profile_in_max


            ProfileOutLo.ReadOnly = True
            ProfileOutHi.ReadOnly = True

            ProfileOutLo.Increment = 0
            ProfileOutHi.Increment = 0
            ProfileOutLo.BackColor = Color.LightGray
            ProfileOutHi.BackColor = Color.LightGray

            If (HART_PROFILE_CONFIG.config_input_byte(0 + 1) = 1) Then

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

        ElseIf (hart_device_block_comms.hart_int(2 + 3) = 19) Then 'A - RTD
            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False

            profile_input_Units = "Deg C"
            profile_in_min = (min_process(4))
            profile_in_max = (max_process(4))
            profile_in_min_local = profile_in_min
            profile_in_max_local = profile_in_max


            ProfileOutLo.ReadOnly = True
            ProfileOutHi.ReadOnly = True

            ProfileOutLo.Increment = 0
            ProfileOutHi.Increment = 0
            ProfileOutLo.BackColor = Color.LightGray
            ProfileOutHi.BackColor = Color.LightGray

            If (HART_PROFILE_CONFIG.config_input_byte(0 + 1) = 1) Then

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

        ElseIf (hart_device_block_comms.hart_int(2 + 3) = 20) Then ' B - RTD
            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False

            profile_input_Units = "Deg C"
            profile_in_min = min_process(4)
            profile_in_max = max_process(4)
            profile_in_min_local = profile_in_min
            profile_in_max_local = profile_in_max

            ProfileOutLo.ReadOnly = True
            ProfileOutHi.ReadOnly = True

            ProfileOutLo.Increment = 0
            ProfileOutHi.Increment = 0
            ProfileOutLo.BackColor = Color.LightGray
            ProfileOutHi.BackColor = Color.LightGray

            If (HART_PROFILE_CONFIG.config_input_byte(0 + 1) = 1) Then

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
        Else

            ' Any code outside 0 to 20, negative codes included, gets the code 4 RTD layout with
            ' the wire-count panel and with the second-sensor controls hidden.
            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = True
            Panel_TC_Select.Visible = False

            profile_input_Units = "Deg C"
            profile_in_min = min_process(4)
            profile_in_max = max_process(4)

            profile_in_min_local = profile_in_min
            profile_in_max_local = profile_in_max


            ProfileOutLo.ReadOnly = True
            ProfileOutHi.ReadOnly = True

            ProfileOutLo.Increment = 0
            ProfileOutHi.Increment = 0
            ProfileOutLo.BackColor = Color.LightGray
            ProfileOutHi.BackColor = Color.LightGray


            If (HART_PROFILE_CONFIG.config_input_byte(0 + 1) = 1) Then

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

        End If

        ' When config_input_byte(1) is 1, input low, input high, output low and output high come
        ' from fp(2), fp(4), fp(3) and fp(5) in that order; otherwise both pairs default to 0 and
        ' 100. Each stored value must lie inside the spin-box limits set at the top, or
        ' NumericUpDown throws ArgumentOutOfRangeException.
        If (HART_PROFILE_CONFIG.config_input_byte(0 + 1) = 1) Then
            ProfileInLo.Value = HART_PROFILE_CONFIG.fp(1 + 1)
            ProfileInHi.Value = HART_PROFILE_CONFIG.fp(2 + 2)

            ProfileOutLo.Value = HART_PROFILE_CONFIG.fp(1 + 2)
            ProfileOutHi.Value = HART_PROFILE_CONFIG.fp(2 + 3)
        Else
            ProfileInLo.Value = 0
            ProfileInHi.Value = 100

            ProfileOutLo.Value = 0
            ProfileOutHi.Value = 100

        End If

        ' config_input_byte(3) is both the combo index and the argument to Convert_to_PV_units, so
        ' one code drives both the shown selection and PV_units. An index past the last list item
        ' makes the SelectedIndex assignment throw.
        CboPVUnits.SelectedIndex = HART_PROFILE_CONFIG.config_input_byte(2 + 1)
        PV_units = Convert_to_PV_units(HART_PROFILE_CONFIG.config_input_byte(2 + 1))
        LblProfileInUnits.Text = profile_input_Units

        ' Because NumericUpDown moves Value inside a newly set Minimum or Maximum, narrowing the
        ' output limits after the values are in pulls any stored output end point beyond plus or
        ' minus 1,000,000 back to the nearer limit.
        ProfileOutLo.Maximum = 1000000
        ProfileOutLo.Minimum = -1000000
        ProfileOutHi.Maximum = 1000000
        ProfileOutHi.Minimum = -1000000

        loading = False
        ' The sensor-range list is cleared first, so repeated calls leave exactly one entry. Both
        ' branches add the same text; title decides only whether lblOhmsNote shows.
        lblSensor_Range.Items.Clear()
        If title = "Ohms " Then
            lblSensor_Range.Items.Add(title & " Range (" & Format(profile_in_min_local, "###0.0") & " to " & Format(profile_in_max_local, "###0.0") & ")")
            lblOhmsNote.Visible = True
        Else
            lblSensor_Range.Items.Add(title & " Range (" & Format(profile_in_min_local, "###0.0") & " to " & Format(profile_in_max_local, "###0.0") & ")")
            lblOhmsNote.Visible = False
        End If
        ' The same sensor-range text is kept in sensor_rangeText. The format "###0.0" gives one
        ' decimal place, so a span of -10 to 1234.56 with the title "mV " reads "mV  Range (-10.0
        ' to 1234.6)".
        sensor_rangeText = title & " Range (" & Format(profile_in_min_local, "###0.0") & " to " & Format(profile_in_max_local, "###0.0") & ")"
        ' The profile range label uses profile_in_min and profile_in_max followed by the input
        ' units, and the output range label gets the identical text, input units included.
        Lbl_Profile_in_Range.Text = "(" & Format(profile_in_min, "###0.0") & " to " & Format(profile_in_max, "###0.0") & ") " & profile_input_Units
        Lbl_Profile_out_Range.Text = Lbl_Profile_in_Range.Text
        lblPVUnits.Text = PV_units
        ' calculate_lin_profile runs last, after loading is cleared and every end point, unit and
        ' range value above is in place.
        calculate_lin_profile()


    End Sub



End Class
