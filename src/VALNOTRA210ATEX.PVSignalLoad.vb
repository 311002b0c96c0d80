' Rebuilds the PV signal-load part of the form from the sensor code in hart_int(5). A single
' If/ElseIf chain picks, for each code, which selection panels are visible, the input units, the
' input range taken from min_process/max_process (as a single value, an average, a sum or a
' difference), whether the output boxes can be edited, and the range title. It then fills the four
' profile boxes from HART_PROFILE_CONFIG.fp when config_input_byte(1) = 1, or with 0..100
' otherwise, and sets PV units from config_input_byte(3). The loading flag stays True while the
' control values are written and is cleared before the range labels are built and
' calculate_lin_profile runs last.
Imports System.Drawing.Printing
Imports System.Math


Partial Public Class VALNOTRA210ATEX
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Gets its result in four stages: widen the box limits, set the layout and range for the
    ''' sensor code, load the profile values and units, then narrow the output limits, write the
    ''' range text and recompute the linear profile. Apart from the first call, everything it
    ''' changes is form state, so calling it again for a new sensor code fully resets the section.
    ''' </summary>
    Private Sub update_for_PV_signal_load()
        clear_process_data()

        ' The input boxes are set to -2000..12000 before any Value is written, because a
        ' NumericUpDown rejects a Value outside Minimum..Maximum with ArgumentOutOfRangeException.
        ' The stored fp(2) and fp(4) written later must fall inside this span.
        ProfileInLo.Minimum = -2000
        ProfileInLo.Maximum = 12000
        ProfileInHi.Minimum = -2000
        ProfileInHi.Maximum = 12000


        ' The output limits are opened to ±10,000,000 for the load, wider than the ±1,000,000
        ' applied after the values are in. This lets a stored fp(3) or fp(5) be assigned before
        ' the tighter limits take effect.
        ProfileOutLo.Maximum = 10000000
        ProfileOutLo.Minimum = -10000000
        ProfileOutHi.Maximum = 10000000
        ProfileOutHi.Minimum = -10000000

        loading = True

        ' Hold the sensor range shown in the range list. In every branch they end up equal to
        ' profile_in_min and profile_in_max.
        Dim minimum As Decimal
        Dim maximum As Decimal

        ' Code 0 is the ohms input. It uses index 0 of min_process/max_process, shows the
        ' resistance-wire panel, and leaves the output boxes editable.
        If hart_int(5) = 0 Then
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = True
            Panel_Res_wires.Visible = True
            Panel_TC_Select.Visible = False

            profile_input_Units = "ohms"
            profile_in_min = min_process(0)
            profile_in_max = max_process(0)
            minimum = min_process(0)
            maximum = max_process(0)

            ' Branches with non-temperature units (codes 0, 1, 2, 5 to 9) leave the outputs
            ' editable with a step of 1 on a white background. Every "Deg C" branch makes them
            ' read-only, with Increment 0 and a gray background.
            ProfileOutLo.ReadOnly = False
            ProfileOutHi.ReadOnly = False
            ProfileOutLo.Increment = 1
            ProfileOutHi.Increment = 1

            ProfileOutLo.BackColor = Color.White
            ProfileOutHi.BackColor = Color.White

            PanelTempWizard.Visible = False
            LblTempWizard.Visible = False

            ' This exact string is checked after the chain to decide whether lblOhmsNote is shown.
            title = "Ohms "

            ' Codes 0 to 4 and the final Else hide the second-sensor controls. Codes 5 to 20 show
            ' them.
            Panel_sensor_b.Visible = False
            SensorB.Visible = False
            lblSensorB.Visible = False

        ElseIf hart_int(5) = 1 Then
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False


            profile_input_Units = "%"
            profile_in_min = min_process(1)
            profile_in_max = max_process(1)
            minimum = min_process(1)
            maximum = max_process(1)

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
        ElseIf hart_int(5) = 2 Then
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False


            profile_input_Units = "mV"
            profile_in_min = min_process(2)
            profile_in_max = max_process(2)
            minimum = min_process(2)
            maximum = max_process(2)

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

        ElseIf hart_int(5) = 3 Then
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True


            profile_input_Units = "Deg C"

            profile_in_min = min_process(3)
            profile_in_max = max_process(3)

            minimum = min_process(3)
            maximum = max_process(3)

            ProfileOutLo.ReadOnly = True
            ProfileOutHi.ReadOnly = True
            ProfileOutLo.Increment = 0
            ProfileOutHi.Increment = 0
            ProfileOutLo.BackColor = Color.LightGray
            ProfileOutHi.BackColor = Color.LightGray


            ' The temperature wizard is visible only when config_input_byte(1) = 1. The same test,
            ' after the chain, decides whether stored fp values are loaded, so the wizard and the
            ' stored profile appear together.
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


        ElseIf hart_int(5) = 4 Then
            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = True
            Panel_Res_wires.Visible = True
            Panel_TC_Select.Visible = False

            profile_input_Units = "Deg C"

            profile_in_min = min_process(4)
            profile_in_max = max_process(4)

            minimum = min_process(4)
            maximum = max_process(4)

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


        ElseIf hart_int(5) = 5 Then
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False


            profile_input_Units = "mV"
            profile_in_min = (min_process(2) + min_process(2)) / 2.0
            profile_in_max = (max_process(2) + max_process(2)) / 2.0
            minimum = profile_in_min
            maximum = profile_in_max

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
        ElseIf hart_int(5) = 6 Then
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False


            profile_input_Units = "mV"
            profile_in_min = (min_process(2) + min_process(2))
            profile_in_max = (max_process(2) + max_process(2))
            minimum = profile_in_min
            maximum = profile_in_max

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
        ElseIf hart_int(5) = 7 Then
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False


            profile_input_Units = "mV"
            profile_in_min = (min_process(2) - max_process(2))
            profile_in_max = (max_process(2) - min_process(2))
            minimum = profile_in_min
            maximum = profile_in_max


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
        ElseIf hart_int(5) = 8 Then
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False


            profile_input_Units = "mV"
            profile_in_min = min_process(2)
            profile_in_max = max_process(2)
            minimum = profile_in_min
            maximum = profile_in_max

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


        ElseIf hart_int(5) = 9 Then
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False


            profile_input_Units = "mV"
            profile_in_min = min_process(2)
            profile_in_max = max_process(2)
            minimum = profile_in_min
            maximum = profile_in_max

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

        ElseIf hart_int(5) = 10 Then
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True


            profile_input_Units = "Deg C"

            profile_in_min = min_process(3)
            profile_in_max = max_process(3)

            minimum = profile_in_min
            maximum = profile_in_max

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
        ElseIf hart_int(5) = 11 Then
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True

            profile_input_Units = "Deg C"

            profile_in_min = (min_process(3) + min_process(3)) / 2.0
            profile_in_max = (max_process(3) + max_process(3)) / 2.0
            minimum = profile_in_min
            maximum = profile_in_max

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


        ElseIf hart_int(5) = 12 Then
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True


            profile_input_Units = "Deg C"

            profile_in_min = (min_process(3) + min_process(3))
            profile_in_max = (max_process(3) + max_process(3))
            minimum = profile_in_min
            maximum = profile_in_max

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


        ElseIf hart_int(5) = 13 Then
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True


            profile_input_Units = "Deg C"

            profile_in_min = (min_process(3) - max_process(3))
            profile_in_max = (max_process(3) - min_process(3))
            minimum = profile_in_min
            maximum = profile_in_max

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

        ElseIf hart_int(5) = 14 Then
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True


            profile_input_Units = "Deg C"

            profile_in_min = min_process(3)
            profile_in_max = max_process(3)
            minimum = profile_in_min
            maximum = profile_in_max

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


        ElseIf hart_int(5) = 15 Then
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True


            profile_input_Units = "Deg C"

            profile_in_min = min_process(3)
            profile_in_max = max_process(3)
            minimum = profile_in_min
            maximum = profile_in_max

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


        ElseIf hart_int(5) = 16 Then
            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False

            profile_input_Units = "Deg C"

            profile_in_min = (min_process(4) + min_process(4)) / 2.0
            profile_in_max = (max_process(4) + max_process(4)) / 2.0
            minimum = profile_in_min
            maximum = profile_in_max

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

        ElseIf hart_int(5) = 17 Then
            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False


            profile_input_Units = "Deg C"

            profile_in_min = (min_process(4) + min_process(4))
            profile_in_max = (max_process(4) + max_process(4))
            minimum = profile_in_min
            maximum = profile_in_max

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

        ElseIf hart_int(5) = 18 Then
            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False


            profile_input_Units = "Deg C"

            profile_in_min = (min_process(4) - max_process(4))
            profile_in_max = (max_process(4) - min_process(4))
            minimum = profile_in_min
            maximum = profile_in_max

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

        ElseIf hart_int(5) = 19 Then
            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False


            profile_input_Units = "Deg C"

            profile_in_min = min_process(4)
            profile_in_max = max_process(4)
            minimum = profile_in_min
            maximum = profile_in_max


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


        ElseIf hart_int(5) = 20 Then
            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False


            profile_input_Units = "Deg C"

            profile_in_min = min_process(4)
            profile_in_max = max_process(4)
            minimum = profile_in_min
            maximum = profile_in_max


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

        Else
            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = True
            Panel_TC_Select.Visible = False


            profile_input_Units = "Deg C"

            profile_in_min = min_process(4)
            profile_in_max = max_process(4)
            minimum = profile_in_min
            maximum = profile_in_max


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

        End If


        ' When config_input_byte(1) = 1, the stored profile is loaded: fp(2) and fp(4) set input
        ' low and high, and fp(3) and fp(5) set output low and high. Otherwise both sides default
        ' to 0 to 100, which falls within the widened limits.
        If HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then
            ProfileInLo.Value = HART_PROFILE_CONFIG.fp(2)
            ProfileInHi.Value = HART_PROFILE_CONFIG.fp(4)
            ProfileOutLo.Value = HART_PROFILE_CONFIG.fp(3)
            ProfileOutHi.Value = HART_PROFILE_CONFIG.fp(5)


        Else
            ProfileInLo.Value = 0
            ProfileInHi.Value = 100

            ProfileOutLo.Value = 0
            ProfileOutHi.Value = 100

        End If

        ' The same config byte sets both the combo selection and the PV units text, so the two
        ' always agree. The byte must be a valid index into CboPVUnits (or -1), or the ComboBox
        ' throws ArgumentOutOfRangeException.
        CboPVUnits.SelectedIndex = HART_PROFILE_CONFIG.config_input_byte(3)

        PV_units = Convert_to_PV_units(HART_PROFILE_CONFIG.config_input_byte(3))

        LblProfileInUnits.Text = profile_input_Units

        ' The output limits are narrowed to ±1,000,000 only after the values are written. A
        ' NumericUpDown clamps its current Value when a limit moves past it, so a stored value of
        ' 2,000,000 would read back as 1,000,000.
        ProfileOutLo.Maximum = 1000000
        ProfileOutLo.Minimum = -1000000
        ProfileOutHi.Maximum = 1000000
        ProfileOutHi.Minimum = -1000000

        ' loading is cleared here, so the range text and the profile calculation below run after
        ' the flag is back to False.
        loading = False

        ' Cleared first so the list holds exactly one range entry after each call.
        lblSensor_Range.Items.Clear()

        ' Both branches add the same text to the list. The only difference is lblOhmsNote, shown
        ' only when title is exactly "Ohms ", which code 0 sets.
        If title = "Ohms " Then
            ' "###0.0" gives one decimal place and no group separator. For example, 1300 is
            ' written as "1300.0" and 5 as "5.0".
            lblSensor_Range.Items.Add(title & " Range (" & Format(minimum, "###0.0") & " to " & Format(maximum, "###0.0") & ")")
            lblOhmsNote.Visible = True
        Else
            lblSensor_Range.Items.Add(title & " Range (" & Format(minimum, "###0.0") & " to " & Format(maximum, "###0.0") & ")")
            lblOhmsNote.Visible = False
        End If
        ' Stores the same range string that was added to the list.
        sensor_rangeText = title & " Range (" & Format(minimum, "###0.0") & " to " & Format(maximum, "###0.0") & ")"
        ' Built from profile_in_min/max and the input units. Code 6 with index-2 limits of -10 and
        ' 100 shows "(-20.0 to 200.0) mV".
        Lbl_Profile_in_Range.Text = "(" & Format(profile_in_min, "###0.0") & " to " & Format(profile_in_max, "###0.0") & ") " & profile_input_Units
        ' The output label copies the input label, so both show the input range and units, not the
        ' output box limits.
        Lbl_Profile_out_Range.Text = Lbl_Profile_in_Range.Text


        ' Units and range labels are set before calculate_lin_profile, which runs last, once every
        ' box value, limit and the loading flag are final.
        lblPVUnits.Text = PV_units
        calculate_lin_profile()

    End Sub

End Class
