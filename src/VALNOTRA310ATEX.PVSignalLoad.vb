' Reconfigures the process-variable signal page of the form to match the sensor type that the
' device block reports in hart_device_block_comms.hart_int(5). A single If/ElseIf chain picks the
' input units, the input range taken from min_process/max_process, which panels are shown, and
' whether the output limits can be edited. It then loads the four profile end points, either from
' HART_PROFILE_CONFIG or as 0..100 defaults. The limits of the output controls are widened while
' values are written and narrowed afterwards. The method ends by calling calculate_lin_profile,
' which therefore sees the fully populated controls.
Imports System.IO.Ports
Imports System.Management

Imports System.ComponentModel

Partial Public Class VALNOTRA310ATEX
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the whole PV signal page from the current device and profile data; it reads
    ''' hart_int(5), config_input_byte(1), config_input_byte(3) and fp(2..5), and it writes
    ''' profile_input_Units, profile_in_min, profile_in_max, title, PV_units and sensor_rangeText.
    ''' </summary>
    Private Sub update_for_PV_signal_load()
        ' Process data is cleared before any range or control is rebuilt, so no reading from the
        ' previous sensor type stays on screen.
        clear_process_data()
        ' The input limits are set before any Value is assigned further down, so the profile input
        ' values written later must lie within -2000..12000.
        ProfileInLo.Minimum = -2000
        ProfileInLo.Maximum = 12000
        ProfileInHi.Minimum = -2000
        ProfileInHi.Maximum = 12000

        ' The output limits are opened to plus or minus 10,000,000 only while the values are
        ' written, and they are narrowed to plus or minus 1,000,000 near the end; stored profile
        ' outputs can therefore be assigned before the final limits apply.
        ProfileOutLo.Maximum = 10000000
        ProfileOutLo.Minimum = -10000000
        ProfileOutHi.Maximum = 10000000
        ProfileOutHi.Minimum = -10000000

        ' loading stays True from here until every control has been populated and the output
        ' limits narrowed, and it is cleared only after that.
        loading = True
        'check the sensor index and set the ranges
        Dim min As Decimal
        ' min and max copy the input range chosen by the branch and are used only to build the
        ' sensor range text at the end.
        Dim max As Decimal

        ' hart_int(5) selects the sensor configuration; values 0 to 20 each have their own branch,
        ' and any other value, including negative numbers, falls to the final Else.
        If hart_device_block_comms.hart_int(5) = 0 Then
            ' Case 0 is the resistance input: the resistance-wire panel is shown, the RTD and
            ' thermocouple selectors are hidden, and the range comes from slot 0 of
            ' min_process/max_process.
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = True
            Panel_Res_wires.Visible = True
            Panel_TC_Select.Visible = False

            ' Slot 0 of min_process and max_process holds the ohms range; slot 1 is used for "%",
            ' slot 2 for mV, slot 3 for thermocouple and slot 4 for RTD in the branches below.
            profile_input_Units = "ohms"
            profile_in_min = min_process(0)
            profile_in_max = max_process(0)
            min = min_process(0)
            max = max_process(0)

            ' For non-temperature inputs the output end points stay editable, with an increment of
            ' 1 and a white background.
            ProfileOutLo.ReadOnly = False
            ProfileOutHi.ReadOnly = False

            ProfileOutLo.Increment = 1
            ProfileOutHi.Increment = 1
            ProfileOutLo.BackColor = Color.White
            ProfileOutHi.BackColor = Color.White

            ' The temperature wizard panel is hidden for every non-temperature branch, whatever
            ' config_input_byte(1) holds.
            PanelTempWizard.Visible = False
            LblTempWizard.Visible = False
            ' The trailing space in "Ohms " matters, because the comparison near the end of the
            ' method tests for this exact string to show the ohms note.
            title = "Ohms "
            Panel_sensor_b.Visible = False
            SensorB.Visible = False
            lblSensorB.Visible = False

        ElseIf hart_device_block_comms.hart_int(5) = 1 Then
            ' Case 1 uses slot 1 of min_process/max_process with "%" units and shows none of the
            ' sensor-specific panels.
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "%"
            profile_in_min = min_process(1)
            profile_in_max = max_process(1)
            min = min_process(1)
            max = max_process(1)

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

        ElseIf hart_device_block_comms.hart_int(5) = 2 Then
            ' Case 2 is a single mV input on slot 2, with no second-sensor controls.
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False

            profile_input_Units = "mV"
            profile_in_min = min_process(2)
            profile_in_max = max_process(2)
            min = min_process(2)
            max = max_process(2)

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

        ElseIf hart_device_block_comms.hart_int(5) = 3 Then

            ' Case 3 is a single thermocouple input; the thermocouple selector is shown and the
            ' range comes from slot 3 in Deg C.
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True

            'TC  A
            profile_input_Units = "Deg C"
            profile_in_min = min_process(3)
            profile_in_max = max_process(3)
            min = min_process(3)
            max = max_process(3)
            ' Temperature branches lock the output end points: they become read-only, the
            ' increment drops to 0 and the background turns light grey, so the outputs can only be
            ' changed by code.
            ProfileOutLo.ReadOnly = True
            ProfileOutHi.ReadOnly = True

            ProfileOutLo.Increment = 0
            ProfileOutHi.Increment = 0
            ProfileOutLo.BackColor = Color.LightGray
            ProfileOutHi.BackColor = Color.LightGray

            ' The wizard panel and its label are shown only when config_input_byte(1) is 1, which
            ' is the same flag that later decides whether the stored profile values in fp are
            ' loaded.
            If HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then
                PanelTempWizard.Visible = True
                LblTempWizard.Visible = True
            Else
                PanelTempWizard.Visible = False
                LblTempWizard.Visible = False
            End If

            ' The title comes from the thermocouple configuration rather than a fixed string, so
            ' the sensor range text names the thermocouple set up there.
            title = HART_TC_CONFIG.title
            Panel_sensor_b.Visible = False
            SensorB.Visible = False
            lblSensorB.Visible = False



        ElseIf hart_device_block_comms.hart_int(5) = 4 Then
            ' Case 4 is a single RTD input on slot 4; it shows both the RTD/ohms selector and the
            ' resistance-wire panel.
            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = True
            Panel_Res_wires.Visible = True
            Panel_TC_Select.Visible = False

            profile_input_Units = "Deg C"
            profile_in_min = min_process(4)
            profile_in_max = max_process(4)
            min = min_process(4)
            max = max_process(4)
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

        ElseIf hart_device_block_comms.hart_int(5) = 5 Then
            ' Cases 5 to 20 all show the sensor B panel, its control and its label; cases 0 to 4
            ' and the final Else hide them.
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False

            profile_input_Units = "mV"
            ' Adding the slot-2 value to itself and halving it gives that same value, e.g.
            ' min_process(2) = -10 gives (-10 + -10) / 2.0 = -10, so the case 5 range matches case
            ' 2.
            profile_in_min = (min_process(2) + min_process(2)) / 2.0
            profile_in_max = (max_process(2) + max_process(2)) / 2.0
            min = profile_in_min
            max = profile_in_max

            ProfileOutLo.ReadOnly = False
            ProfileOutHi.ReadOnly = False

            ProfileOutLo.Increment = 1
            ProfileOutHi.Increment = 1
            ProfileOutLo.BackColor = Color.White
            ProfileOutHi.BackColor = Color.White
            PanelTempWizard.Visible = False
            LblTempWizard.Visible = False
            title = "mV "
            ' Sensor B controls are made visible here for the mV cases 5 to 9.
            Panel_sensor_b.Visible = True
            SensorB.Visible = True
            lblSensorB.Visible = True

        ElseIf hart_device_block_comms.hart_int(5) = 6 Then

            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False

            profile_input_Units = "mV"
            ' Case 6 doubles both ends of the slot-2 range, e.g. 0..100 mV becomes 0..200 mV.
            profile_in_min = min_process(2) + min_process(2)
            profile_in_max = max_process(2) + max_process(2)
            min = profile_in_min
            max = profile_in_max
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

        ElseIf hart_device_block_comms.hart_int(5) = 7 Then

            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False

            profile_input_Units = "mV"
            ' Case 7 builds a range that is symmetric about zero from the span, e.g. slot 2 at
            ' 0..100 gives min 0 - 100 = -100 and max 100 - 0 = 100.
            profile_in_min = min_process(2) - max_process(2)
            profile_in_max = max_process(2) - min_process(2)
            min = profile_in_min
            max = profile_in_max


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


        ElseIf hart_device_block_comms.hart_int(5) = 8 Then

            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False

            profile_input_Units = "mV"
            ' Case 8 uses the slot-2 range unchanged; case 9 below applies exactly the same
            ' settings.
            profile_in_min = (min_process(2))
            profile_in_max = (max_process(2))
            min = profile_in_min
            max = profile_in_max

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

        ElseIf hart_device_block_comms.hart_int(5) = 9 Then

            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False

            profile_input_Units = "mV"
            profile_in_min = (min_process(2))
            profile_in_max = (max_process(2))
            min = profile_in_min
            max = profile_in_max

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

        ElseIf hart_device_block_comms.hart_int(5) = 10 Then

            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            ' Case 10 is a thermocouple input with sensor B shown, using the slot-3 range
            ' unchanged.
            Panel_TC_Select.Visible = True

            profile_input_Units = "Deg C"
            profile_in_min = min_process(3)
            profile_in_max = max_process(3)
            min = profile_in_min
            max = profile_in_max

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
            ' Unlike cases 3 and 4, every temperature case from 10 to 20 shows the sensor B
            ' controls.
            Panel_sensor_b.Visible = True
            SensorB.Visible = True
            lblSensorB.Visible = True

            title = HART_TC_CONFIG.title

        ElseIf hart_device_block_comms.hart_int(5) = 11 Then

            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True

            'TC  A
            profile_input_Units = "Deg C"
            ' As in case 5, the average of a value with itself is that value, so the case 11 range
            ' equals the slot-3 range.
            profile_in_min = (min_process(3) + min_process(3)) / 2.0
            profile_in_max = (max_process(3) + max_process(3)) / 2.0
            min = profile_in_min
            max = profile_in_max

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

        ElseIf hart_device_block_comms.hart_int(5) = 12 Then

            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True

            profile_input_Units = "Deg C"
            ' Case 12 doubles the thermocouple range, e.g. 0..400 Deg C becomes 0..800 Deg C.
            profile_in_min = min_process(3) + min_process(3)
            profile_in_max = max_process(3) + max_process(3)
            min = profile_in_min
            max = profile_in_max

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

        ElseIf hart_device_block_comms.hart_int(5) = 13 Then

            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True

            'TC  A
            profile_input_Units = "Deg C"
            ' Case 13 gives a symmetric thermocouple range from the span, e.g. slot 3 at -50..350
            ' gives -400..400.
            profile_in_min = (min_process(3)) - max_process(3)
            profile_in_max = (max_process(3)) - min_process(3)
            min = profile_in_min
            max = profile_in_max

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

        ElseIf hart_device_block_comms.hart_int(5) = 14 Then

            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True

            'TC  A
            profile_input_Units = "Deg C"
            ' Case 14 uses the slot-3 range unchanged; case 15 below sets exactly the same values.
            profile_in_min = (min_process(3))
            profile_in_max = (max_process(3))
            min = profile_in_min
            max = profile_in_max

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

        ElseIf hart_device_block_comms.hart_int(5) = 15 Then

            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True

            'TC  A
            profile_input_Units = "Deg C"
            profile_in_min = (min_process(3))
            profile_in_max = (max_process(3))
            min = profile_in_min
            max = profile_in_max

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

        ElseIf hart_device_block_comms.hart_int(5) = 16 Then

            ' Cases 16 to 20 are the RTD counterparts of cases 11 to 15; they show the RTD/ohms
            ' selector but not the resistance-wire panel.
            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False

            profile_input_Units = "Deg C"
            ' The halved sum equals min_process(4) itself, so case 16 keeps the single RTD range.
            profile_in_min = (min_process(4) + min_process(4)) / 2.0
            profile_in_max = (max_process(4) + max_process(4)) / 2.0

            min = profile_in_min
            max = profile_in_max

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

        ElseIf hart_device_block_comms.hart_int(5) = 17 Then

            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "Deg C"
            ' Case 17 doubles the RTD range, e.g. -200..850 becomes -400..1700.
            profile_in_min = min_process(4) + min_process(4)
            profile_in_max = max_process(4) + max_process(4)
            min = profile_in_min
            max = profile_in_max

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

        ElseIf hart_device_block_comms.hart_int(5) = 18 Then

            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "Deg C"

            ' Case 18 is symmetric about zero, e.g. an RTD range of -200..850 gives -1050..1050.
            profile_in_min = (min_process(4)) - max_process(4)
            profile_in_max = (max_process(4)) - min_process(4)

            min = profile_in_min
            max = profile_in_max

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

        ElseIf hart_device_block_comms.hart_int(5) = 19 Then

            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "Deg C"

            ' Cases 19 and 20 both keep the slot-4 range unchanged and apply identical settings.
            profile_in_min = (min_process(4))
            profile_in_max = (max_process(4))

            min = profile_in_min
            max = profile_in_max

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


        ElseIf hart_device_block_comms.hart_int(5) = 20 Then

            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "Deg C"
            profile_in_min = (min_process(4))
            profile_in_max = (max_process(4))

            min = profile_in_min
            max = profile_in_max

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
            ' Any unlisted hart_int(5) value is treated as a single RTD input like case 4, with
            ' both the RTD/ohms selector and the resistance-wire panel shown and sensor B hidden.
            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = True
            Panel_TC_Select.Visible = False
            profile_input_Units = "Deg C"
            profile_in_min = (min_process(4))
            profile_in_max = (max_process(4))
            min = profile_in_min
            max = profile_in_max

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

        'PV Profile
        If HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then
            ' The stored end points are interleaved in fp: index 2 is input low, 3 is output low,
            ' 4 is input high and 5 is output high. Each one must fit the limits set at the top of
            ' the method before it is assigned.
            ProfileInLo.Value = HART_PROFILE_CONFIG.fp(2)
            ProfileInHi.Value = HART_PROFILE_CONFIG.fp(4)
            ProfileOutLo.Value = HART_PROFILE_CONFIG.fp(3)
            ProfileOutHi.Value = HART_PROFILE_CONFIG.fp(5)
        Else
            ' When config_input_byte(1) is not 1, a default one-to-one profile of 0..100 in to
            ' 0..100 out is shown instead of the stored values.
            ProfileInLo.Value = 0
            ProfileInHi.Value = 100
            ProfileOutLo.Value = 0
            ProfileOutHi.Value = 100
        End If
        ' config_input_byte(3) is used directly as the list position, so it must lie within the
        ' number of items in CboPVUnits; a ComboBox rejects an index outside that range.
        CboPVUnits.SelectedIndex = HART_PROFILE_CONFIG.config_input_byte(3)
        ' The same byte is turned into the unit text kept in PV_units, which is shown in
        ' lblPVUnits at the end.
        PV_units = Convert_to_PV_units(HART_PROFILE_CONFIG.config_input_byte(3))
        LblProfileInUnits.Text = profile_input_Units


        ' The output limits are narrowed only after the values are in place; the stored outputs
        ' should lie within plus or minus 1,000,000 to fit the final limits.
        ProfileOutLo.Maximum = 1000000
        ProfileOutLo.Minimum = -1000000
        ProfileOutHi.Maximum = 1000000
        ProfileOutHi.Minimum = -1000000
        ' loading is cleared only after the controls and limits are final, so that everything
        ' changed above happens while it is True.
        loading = False

        ' The range list is cleared first, so repeated calls leave exactly one entry.
        lblSensor_Range.Items.Clear()

        ' Both branches add the same range text; the only difference is whether lblOhmsNote is
        ' shown, which happens only when title is "Ohms " from case 0.
        If title = "Ohms " Then
            lblSensor_Range.Items.Add(title + " Range (" & Format(min, "###0.0") & " to " & Format(max, "###0.0") & ")")
            lblOhmsNote.Visible = True
        Else
            lblSensor_Range.Items.Add(title + " Range (" & Format(min, "###0.0") & " to " & Format(max, "###0.0") & ")")
            lblOhmsNote.Visible = False
        End If
        ' "###0.0" always gives at least one integer digit and exactly one decimal, e.g. 0 gives
        ' "0.0" and 12.345 gives "12.3".
        sensor_rangeText = title + " Range (" & Format(min, "###0.0") & " to " & Format(max, "###0.0") & ")"
        ' The input range label uses profile_in_min and profile_in_max with the branch's unit
        ' text, e.g. "(0.0 to 100.0) mV".
        Lbl_Profile_in_Range.Text = "(" & Format(profile_in_min, "###0.0") & " to " & Format(profile_in_max, "###0.0") & ") " + profile_input_Units
        ' The output range label copies the input range text exactly, units included.
        Lbl_Profile_out_Range.Text = Lbl_Profile_in_Range.Text
        lblPVUnits.Text = PV_units


        ' The linear profile is recalculated last, once the end points, limits, units and ranges
        ' set above are all in place.
        calculate_lin_profile()

    End Sub



End Class
