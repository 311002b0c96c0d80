' Rebuilds the profile section of the form for the primary input type held in hart_int(5). A long
' If/ElseIf chain sets which sensor panels are visible, the input units, the input range taken
' from the min_process/max_process tables, the title, and whether the output limit boxes can be
' edited. For two-sensor codes the range is built by combining two copies of one table entry. The
' stored profile limits are then loaded from HART_PROFILE_CONFIG, or reset to 0–100. The range
' labels are built from the chosen limits, and calculate_lin_profile runs last. The output limits
' are widened before the values are loaded and narrowed afterwards, and the loading flag stays
' True across those control updates.
Imports System
Imports System.Data.OleDb
Imports Microsoft.Win32
Imports System.Drawing.Bitmap
Imports System.Drawing.Imaging
Imports System.Math

Partial Public Class VALNOTRA310
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no arguments. It reads form-level state (hart_int, min_process, max_process and the
    ''' HART_*_CONFIG objects). It writes its results to controls and to the fields
    ''' profile_input_Units, profile_in_min, profile_in_max, title, PV_units and sensor_rangeText.
    ''' </summary>
    Private Sub update_for_PV_signal_load()

        ' Runs before any panel or limit is touched, so the reconfiguration below starts from
        ' cleared process data.
        clear_process_data()

        ' The input limits are fixed at -2000 to 12000 before any value is assigned. A
        ' NumericUpDown throws ArgumentOutOfRangeException when Value is set outside
        ' Minimum..Maximum, so fp(2) and fp(4), loaded below, must fall inside this span.
        ProfileInLo.Minimum = -2000
        ProfileInLo.Maximum = 12000
        ProfileInHi.Minimum = -2000
        ProfileInHi.Maximum = 12000

        ' The output limits are opened to ±10,000,000 so that fp(3) and fp(5) can be assigned
        ' below without failing the range check. They are narrowed to ±1,000,000 further down, and
        ' NumericUpDown then pulls any larger Value back to the new bound. For example, a stored
        ' 2,500,000 ends up as 1,000,000.
        ProfileOutLo.Maximum = 10000000
        ProfileOutLo.Minimum = -10000000
        ProfileOutHi.Maximum = 10000000
        ProfileOutHi.Minimum = -10000000

        ' Stays True through every panel, limit and value change until just before the range
        ' labels are written.
        loading = True

        ' Local only. Every branch gives these the same values as profile_in_min and
        ' profile_in_max, and they are used only in the sensor range text.
        Dim rangeMax, rangeMin As Decimal

        ' hart_int(5) is the input-type code. Codes 0 to 4 are single inputs: 0 ohms, 1 slide wire
        ' in %, 2 mV, 3 TC and 4 RTD. Each reads its range from the matching index of
        ' min_process/max_process.
        If hart_int(5) = 0 Then
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = True
            Panel_Res_wires.Visible = True
            Panel_TC_Select.Visible = False
            profile_input_Units = "ohms"
            ' Code 0 is the only one that reads index 0. It is also the only one whose title is
            ' the literal "Ohms ", which later switches on lblOhmsNote.
            profile_in_min = min_process(0)
            profile_in_max = max_process(0)
            rangeMin = min_process(0)
            rangeMax = max_process(0)
            ' For non-temperature inputs the output limits stay editable, with a step of 1 and a
            ' white background.
            ProfileOutLo.ReadOnly = False
            ProfileOutHi.ReadOnly = False
            ProfileOutLo.Increment = 1
            ProfileOutHi.Increment = 1
            ProfileOutLo.BackColor = Color.White
            ProfileOutHi.BackColor = Color.White
            PanelTempWizard.Visible = False
            LblTempWizard.Visible = False
            title = "Ohms "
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
            rangeMin = min_process(1)
            rangeMax = max_process(1)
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
            rangeMin = min_process(2)
            rangeMax = max_process(2)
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
            ' For temperature inputs the output limit boxes are locked (ReadOnly, Increment 0,
            ' LightGray).
            Panel_TC_Select.Visible = True
            profile_input_Units = "Deg C"
            profile_in_min = min_process(3)
            profile_in_max = max_process(3)
            rangeMin = min_process(3)
            rangeMax = max_process(3)
            ProfileOutLo.ReadOnly = True
            ProfileOutHi.ReadOnly = True
            ProfileOutLo.Increment = 0
            ProfileOutHi.Increment = 0
            ProfileOutLo.BackColor = Color.LightGray
            ProfileOutHi.BackColor = Color.LightGray
            ' The temperature wizard is shown only when config_input_byte(1) is 1. The same flag
            ' decides further down whether stored profile values are loaded.
            If HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then
                PanelTempWizard.Visible = True
                LblTempWizard.Visible = True
            Else
                PanelTempWizard.Visible = False
                LblTempWizard.Visible = False
            End If
            ' The title is whatever HART_TC_CONFIG.title holds at this moment, not a fixed string,
            ' and it heads the sensor range text.
            title = HART_TC_CONFIG.title
            Panel_sensor_b.Visible = False
            SensorB.Visible = False
            lblSensorB.Visible = False
        ElseIf hart_int(5) = 4 Then
            ' Code 4 shows both the RTD/ohms selector and the resistance-wire panel. The
            ' two-sensor RTD codes 16 to 20 show the selector but hide the wire panel.
            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = True
            Panel_Res_wires.Visible = True
            Panel_TC_Select.Visible = False
            profile_input_Units = "Deg C"
            profile_in_min = min_process(4)
            profile_in_max = max_process(4)
            rangeMin = min_process(4)
            rangeMax = max_process(4)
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
            profile_in_min = ((min_process(2) + min_process(2)) / 2.0)
            profile_in_max = ((max_process(2) + max_process(2)) / 2.0)
            rangeMin = profile_in_min
            rangeMax = profile_in_max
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
            rangeMin = profile_in_min
            rangeMax = profile_in_max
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
            rangeMin = profile_in_min
            rangeMax = profile_in_max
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
            rangeMin = profile_in_min
            rangeMax = profile_in_max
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
            rangeMin = profile_in_min
            rangeMax = profile_in_max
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
            rangeMin = profile_in_min
            rangeMax = profile_in_max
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
            ' The mean of two copies equals the entry itself: with min_process(3) = -50 and
            ' max_process(3) = 400 the range stays -50 to 400.
            profile_in_min = (((min_process(3) + min_process(3))) / 2.0)
            profile_in_max = (((max_process(3) + max_process(3))) / 2.0)
            rangeMin = profile_in_min
            rangeMax = profile_in_max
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
            ' Doubled bounds: -50..400 becomes -100..800.
            profile_in_min = (min_process(3) + min_process(3))
            profile_in_max = (max_process(3) + max_process(3))
            rangeMin = profile_in_min
            rangeMax = profile_in_max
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
            ' Symmetric difference: -50..400 gives -450..450.
            profile_in_min = (min_process(3) - max_process(3))
            profile_in_max = (max_process(3) - min_process(3))
            rangeMin = profile_in_min
            rangeMax = profile_in_max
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
            rangeMin = profile_in_min
            rangeMax = profile_in_max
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
            rangeMin = profile_in_min
            rangeMax = profile_in_max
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
            profile_in_min = ((min_process(4) + min_process(4)) / 2.0)
            profile_in_max = ((max_process(4) + max_process(4)) / 2.0)
            rangeMin = profile_in_min
            rangeMax = profile_in_max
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
            rangeMin = profile_in_min
            rangeMax = profile_in_max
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
            ' With min_process(4) = -100 and max_process(4) = 500 this yields -600 to 600.
            profile_in_min = (min_process(4) - max_process(4))
            profile_in_max = (max_process(4) - min_process(4))
            rangeMin = profile_in_min
            rangeMax = profile_in_max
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
            profile_in_min = (min_process(4))
            profile_in_max = ((max_process(4)))
            rangeMin = profile_in_min
            rangeMax = profile_in_max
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
            rangeMin = profile_in_min
            rangeMax = profile_in_max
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
            rangeMin = profile_in_min
            rangeMax = profile_in_max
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
        ' Stored profile limits are loaded only when the flag is 1. Input low/high come from
        ' fp(2)/fp(4) and output low/high from fp(3)/fp(5), so the indices alternate between input
        ' and output. ReadOnly on the output boxes blocks only typing, so these assignments still
        ' take effect for the temperature codes.
        If HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then

            ProfileInLo.Value = HART_PROFILE_CONFIG.fp(2)
            ProfileInHi.Value = HART_PROFILE_CONFIG.fp(4)
            ProfileOutLo.Value = HART_PROFILE_CONFIG.fp(3)
            ProfileOutHi.Value = HART_PROFILE_CONFIG.fp(5)
        Else
            ' Without stored values the profile resets to a straight 0–100 input to 0–100 output
            ' mapping.
            ProfileInLo.Value = 0
            ProfileInHi.Value = 100
            ProfileOutLo.Value = 0
            ProfileOutHi.Value = 100
        End If
        ' config_input_byte(3) serves both as the combo index and as the argument to
        ' Convert_to_PV_units. SelectedIndex throws ArgumentOutOfRangeException for an index at or
        ' beyond the item count.
        CboPVUnits.SelectedIndex = HART_PROFILE_CONFIG.config_input_byte(3)
        PV_units = Convert_to_PV_units(HART_PROFILE_CONFIG.config_input_byte(3))
        LblProfileInUnits.Text = profile_input_Units
        ' Done while loading is still True, so any clamping of the output values caused by the
        ' narrower bounds happens inside the loading window.
        ProfileOutLo.Maximum = 1000000
        ProfileOutLo.Minimum = -1000000
        ProfileOutHi.Maximum = 1000000
        ProfileOutHi.Minimum = -1000000
        ' Cleared before the labels are written and before calculate_lin_profile, so that call
        ' runs with loading False.
        loading = False


        ' Emptied first, so the list holds exactly one range entry after each call.
        lblSensor_Range.Items.Clear()
        ' The line added is the same either way; this branch decides only lblOhmsNote. Because
        ' title ends in a space, the entry reads with two spaces, for example "Ohms  Range (0.0 to
        ' 4000.0)".
        If (title = "Ohms ") Then
            lblSensor_Range.Items.Add(title + " Range (" + Format(rangeMin, "###0.0") + " to " + Format(rangeMax, "###0.0") + ")")
            lblOhmsNote.Visible = True
        Else
            ' "###0.0" always prints one decimal and at least one integer digit: -110 gives
            ' "-110.0", 0 gives "0.0" and 12.34 gives "12.3".
            lblSensor_Range.Items.Add(title + " Range (" + Format(rangeMin, "###0.0") + " to " + Format(rangeMax, "###0.0") + ")")
            lblOhmsNote.Visible = False
        End If

        ' The same text as the list entry, kept in the form field sensor_rangeText.
        sensor_rangeText = title + " Range (" + Format(rangeMin, "###0.0") + " to " + Format(rangeMax, "###0.0") + ")"
        ' Built from profile_in_min/max and the units chosen above. For example, code 6 with an
        ' index-2 range of -10..100 shows "(-20.0 to 200.0) mV".
        Lbl_Profile_in_Range.Text = "(" + Format(profile_in_min, "###0.0") + " to " + Format(profile_in_max, "###0.0") + ") " + profile_input_Units
        ' The output range label copies the input text. It therefore shows the input units and
        ' limits, not the ±1,000,000 bounds of the output boxes.
        Lbl_Profile_out_Range.Text = Lbl_Profile_in_Range.Text
        lblPVUnits.Text = PV_units

        ' Called last, once loading is False and the profile boxes, units and range fields all
        ' hold the values set above.
        calculate_lin_profile()

    End Sub

End Class
