' Sets up the PV signal load view of the form from values already held in shared device and
' configuration data. It picks one of 21 control layouts from the code in
' hart_device_block_comms.hart_int(5), or a default layout for any other code. Each layout sets
' the input units, the input range from min_process/max_process, the editability of the output
' boxes and which sensor panels show. It then loads the four profile boxes either from
' HART_PROFILE_CONFIG.fp or from 0/100 defaults, and builds the range texts. Finally it hands off
' to calculate_lin_profile, so that call sees the limits and values set here.
Imports System.IO.Ports
Imports Microsoft.Win32
Imports System.Resources
Imports System.ComponentModel
Partial Public Class VALNOTRA315
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the profile input and output controls and their range labels for the current input
    ''' type. The fields it sets (profile_input_Units, profile_in_min/max, title, PV_units,
    ''' sensor_rangeText) are shared with the rest of the form, and calculate_lin_profile runs last
    ''' so it sees all of them.
    ''' </summary>
    Private Sub update_for_PV_signal_load()
        ' Runs before any control is touched, so every step below starts from a cleared state.
        clear_process_data()

        ' The input boxes get a fixed -2000 to 12000 window. The values assigned later from fp(2)
        ' and fp(4) must fall inside it, because a NumericUpDown throws when Value is set outside
        ' Minimum..Maximum.
        ProfileInLo.Minimum = -2000
        ProfileInLo.Maximum = 12000
        ProfileInHi.Minimum = -2000
        ProfileInHi.Maximum = 12000

        ' The output boxes are opened to ±10,000,000 before fp(3) and fp(5) are loaded, so a large
        ' stored value can be assigned without throwing. After loading they are narrowed to
        ' ±1,000,000.
        ProfileOutLo.Maximum = 10000000
        ProfileOutLo.Minimum = -10000000
        ProfileOutHi.Maximum = 10000000
        ProfileOutHi.Minimum = -10000000

        ' These hold the range printed in the sensor range list. They are set in every branch,
        ' either directly from the tables or copied from profile_in_min/max.
        Dim temp_min, temp_max As Decimal
        ' Stays True through all control and combo box changes below, and is cleared just before
        ' the range texts are built and the profile is recalculated.
        loading = True

        ' Code 0 is the only branch that labels the input "ohms" and sets title to "Ohms ", which
        ' later turns on lblOhmsNote. It uses table entry 0 for the range.
        If (hart_device_block_comms.hart_int(5) = 0) Then
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = True
            Panel_Res_wires.Visible = True
            Panel_TC_Select.Visible = False
            profile_input_Units = "ohms"
            profile_in_min = min_process(0)
            profile_in_max = max_process(0)
            temp_min = min_process(0)
            temp_max = max_process(0)
            ' Branches 0, 1, 2 and 5 to 9 leave the output boxes editable, white, and stepping by
            ' 1. All other codes lock them.
            ProfileOutLo.ReadOnly = False
            ProfileOutHi.ReadOnly = False
            ProfileOutLo.Increment = 1.0
            ProfileOutHi.Increment = 1.0
            ProfileOutLo.BackColor = Color.White
            ProfileOutHi.BackColor = Color.White
            PanelTempWizard.Visible = False
            LblTempWizard.Visible = False
            ' The trailing space is part of the value. The comparison at the end of this method
            ' matches "Ohms " exactly.
            title = "Ohms "
            Panel_sensor_b.Visible = False
            SensorB.Visible = False
            lblSensorB.Visible = False
        ElseIf (hart_device_block_comms.hart_int(5) = 1) Then
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "%"
            profile_in_min = min_process(1)
            profile_in_max = max_process(1)
            temp_min = min_process(1)
            temp_max = max_process(1)
            ProfileOutLo.ReadOnly = False
            ProfileOutHi.ReadOnly = False
            ProfileOutLo.Increment = 1.0
            ProfileOutHi.Increment = 1.0
            ProfileOutLo.BackColor = Color.White
            ProfileOutHi.BackColor = Color.White
            PanelTempWizard.Visible = False
            LblTempWizard.Visible = False
            title = "Slide Wire "
            Panel_sensor_b.Visible = False
            SensorB.Visible = False
            lblSensorB.Visible = False
        ElseIf (hart_device_block_comms.hart_int(5) = 2) Then
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "mV"
            profile_in_min = min_process(2)
            profile_in_max = max_process(2)
            temp_min = min_process(2)
            temp_max = max_process(2)
            ProfileOutLo.ReadOnly = False
            ProfileOutHi.ReadOnly = False
            ProfileOutLo.Increment = 1.0
            ProfileOutHi.Increment = 1.0
            ProfileOutLo.BackColor = Color.White
            ProfileOutHi.BackColor = Color.White
            PanelTempWizard.Visible = False
            LblTempWizard.Visible = False
            title = "mV "
            Panel_sensor_b.Visible = False
            SensorB.Visible = False
            lblSensorB.Visible = False

        ElseIf (hart_device_block_comms.hart_int(5) = 3) Then
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True
            profile_input_Units = "Deg C"
            profile_in_min = min_process(3)
            profile_in_max = max_process(3)
            temp_min = min_process(3)
            temp_max = max_process(3)
            ' In the Deg C layouts the output boxes are read-only and grey, so they can only
            ' display values.
            ProfileOutLo.ReadOnly = True
            ProfileOutHi.ReadOnly = True
            ' ReadOnly blocks typing, but the spin buttons still work on a NumericUpDown. An
            ' increment of 0 makes those buttons leave the value unchanged.
            ProfileOutLo.Increment = 0.0
            ProfileOutHi.Increment = 0.0
            ProfileOutLo.BackColor = Color.LightGray
            ProfileOutHi.BackColor = Color.LightGray
            ' The temperature wizard panel appears only in the Deg C layouts, and only when
            ' config_input_byte(1) is 1. The same flag decides below whether the stored fp values
            ' or the 0/100 defaults are loaded.
            If (HART_PROFILE_CONFIG.config_input_byte(1) = 1) Then
                PanelTempWizard.Visible = True
                LblTempWizard.Visible = True
            Else
                PanelTempWizard.Visible = False
                LblTempWizard.Visible = False
            End If
            ' title feeds the sensor range list and sensor_rangeText at the end of the method.
            title = HART_TC_CONFIG.title
            Panel_sensor_b.Visible = False
            SensorB.Visible = False
            lblSensorB.Visible = False

        ElseIf (hart_device_block_comms.hart_int(5) = 4) Then
            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = True
            Panel_Res_wires.Visible = True
            Panel_TC_Select.Visible = False
            profile_input_Units = "Deg C"
            profile_in_min = min_process(4)
            profile_in_max = max_process(4)
            temp_min = min_process(4)
            temp_max = max_process(4)
            ProfileOutLo.ReadOnly = True
            ProfileOutHi.ReadOnly = True
            ProfileOutLo.Increment = 0.0
            ProfileOutHi.Increment = 0.0
            ProfileOutLo.BackColor = Color.LightGray
            ProfileOutHi.BackColor = Color.LightGray
            If (HART_PROFILE_CONFIG.config_input_byte(1) = 1) Then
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
            '---------------------------DUAL Sensor-------------------------------------------------------
        ElseIf (hart_device_block_comms.hart_int(5) = 5) Then
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "mV"
            ' The mean of the same entry with itself equals that entry, so this range matches code
            ' 2. For example, min -10 and max 100 give (-10 + -10) / 2 = -10 and (100 + 100) / 2 =
            ' 100.
            profile_in_min = (min_process(2) + min_process(2)) / 2.0
            profile_in_max = (max_process(2) + max_process(2)) / 2.0
            temp_min = profile_in_min
            temp_max = profile_in_max
            ProfileOutLo.ReadOnly = False
            ProfileOutHi.ReadOnly = False
            ProfileOutLo.Increment = 1.0
            ProfileOutHi.Increment = 1.0
            ProfileOutLo.BackColor = Color.White
            ProfileOutHi.BackColor = Color.White
            PanelTempWizard.Visible = False
            LblTempWizard.Visible = False
            title = "mV "
            ' The sensor B panel, box and label are shown together in codes 5 to 20 and hidden
            ' together in all other cases.
            Panel_sensor_b.Visible = True
            SensorB.Visible = True
            lblSensorB.Visible = True
        ElseIf (hart_device_block_comms.hart_int(5) = 6) Then
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "mV"
            ' With min -10 and max 100 this gives -20 to 200.
            profile_in_min = min_process(2) + min_process(2)
            profile_in_max = max_process(2) + max_process(2)
            temp_min = profile_in_min
            temp_max = profile_in_max
            ProfileOutLo.ReadOnly = False
            ProfileOutHi.ReadOnly = False
            ProfileOutLo.Increment = 1.0
            ProfileOutHi.Increment = 1.0
            ProfileOutLo.BackColor = Color.White
            ProfileOutHi.BackColor = Color.White
            PanelTempWizard.Visible = False
            LblTempWizard.Visible = False
            title = "mV "
            Panel_sensor_b.Visible = True
            SensorB.Visible = True
            lblSensorB.Visible = True
        ElseIf (hart_device_block_comms.hart_int(5) = 7) Then
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "mV"
            ' Low is min minus max and high is max minus min, so the result is symmetric about
            ' zero. With min -10 and max 100 this gives -110 to 110.
            profile_in_min = min_process(2) - max_process(2)
            profile_in_max = max_process(2) - min_process(2)
            temp_min = profile_in_min
            temp_max = profile_in_max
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
        ElseIf (hart_device_block_comms.hart_int(5) = 8) Then
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "mV"
            profile_in_min = min_process(2)
            profile_in_max = max_process(2)
            temp_min = profile_in_min
            temp_max = profile_in_max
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
        ElseIf (hart_device_block_comms.hart_int(5) = 9) Then
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "mV"
            profile_in_min = min_process(2)
            profile_in_max = max_process(2)
            temp_min = profile_in_min
            temp_max = profile_in_max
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
        ElseIf (hart_device_block_comms.hart_int(5) = 10) Then
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            ' Panel_TC_Select is shown only in codes 3 and 10 to 15.
            Panel_TC_Select.Visible = True
            profile_input_Units = "Deg C"
            profile_in_min = min_process(3)
            profile_in_max = max_process(3)
            temp_min = profile_in_min
            temp_max = profile_in_max
            ProfileOutLo.ReadOnly = True
            ProfileOutHi.ReadOnly = True
            ProfileOutLo.Increment = 0.0
            ProfileOutHi.Increment = 0.0
            ProfileOutLo.BackColor = Color.LightGray
            ProfileOutHi.BackColor = Color.LightGray
            If (HART_PROFILE_CONFIG.config_input_byte(1) = 1) Then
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
        ElseIf (hart_device_block_comms.hart_int(5) = 11) Then
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True
            profile_input_Units = "Deg C"
            ' For example, min -200 and max 1200 stay -200 and 1200 after (x + x) / 2.0.
            profile_in_min = (min_process(3) + min_process(3)) / 2.0
            profile_in_max = (max_process(3) + max_process(3)) / 2.0
            temp_min = profile_in_min
            temp_max = profile_in_max
            ProfileOutLo.ReadOnly = True
            ProfileOutHi.ReadOnly = True
            ProfileOutLo.Increment = 0.0
            ProfileOutHi.Increment = 0.0
            ProfileOutLo.BackColor = Color.LightGray
            ProfileOutHi.BackColor = Color.LightGray
            If (HART_PROFILE_CONFIG.config_input_byte(1) = 1) Then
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
        ElseIf (hart_device_block_comms.hart_int(5) = 12) Then
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True
            profile_input_Units = "Deg C"
            ' For example, min -200 and max 1200 become -400 and 2400.
            profile_in_min = min_process(3) + min_process(3)
            profile_in_max = max_process(3) + max_process(3)
            temp_min = profile_in_min
            temp_max = profile_in_max
            ProfileOutLo.ReadOnly = True
            ProfileOutHi.ReadOnly = True
            ProfileOutLo.Increment = 0.0
            ProfileOutHi.Increment = 0.0
            ProfileOutLo.BackColor = Color.LightGray
            ProfileOutHi.BackColor = Color.LightGray
            If (HART_PROFILE_CONFIG.config_input_byte(1) = 1) Then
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
        ElseIf (hart_device_block_comms.hart_int(5) = 13) Then
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True
            profile_input_Units = "Deg C"
            ' For example, min -200 and max 1200 give -1400 to 1400.
            profile_in_min = min_process(3) - max_process(3)
            profile_in_max = max_process(3) - min_process(3)
            temp_min = profile_in_min
            temp_max = profile_in_max
            ProfileOutLo.ReadOnly = True
            ProfileOutHi.ReadOnly = True
            ProfileOutLo.Increment = 0.0
            ProfileOutHi.Increment = 0.0
            ProfileOutLo.BackColor = Color.LightGray
            ProfileOutHi.BackColor = Color.LightGray
            If (HART_PROFILE_CONFIG.config_input_byte(1) = 1) Then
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
        ElseIf (hart_device_block_comms.hart_int(5) = 14) Then
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True
            profile_input_Units = "Deg C"
            profile_in_min = min_process(3)
            profile_in_max = max_process(3)
            temp_min = profile_in_min
            temp_max = profile_in_max
            ProfileOutLo.ReadOnly = True
            ProfileOutHi.ReadOnly = True
            ProfileOutLo.Increment = 0.0
            ProfileOutHi.Increment = 0.0
            ProfileOutLo.BackColor = Color.LightGray
            ProfileOutHi.BackColor = Color.LightGray
            If (HART_PROFILE_CONFIG.config_input_byte(1) = 1) Then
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
        ElseIf (hart_device_block_comms.hart_int(5) = 15) Then
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True
            profile_input_Units = "Deg C"
            profile_in_min = min_process(3)
            profile_in_max = max_process(3)
            temp_min = profile_in_min
            temp_max = profile_in_max
            ProfileOutLo.ReadOnly = True
            ProfileOutHi.ReadOnly = True
            ProfileOutLo.Increment = 0.0
            ProfileOutHi.Increment = 0.0
            ProfileOutLo.BackColor = Color.LightGray
            ProfileOutHi.BackColor = Color.LightGray
            If (HART_PROFILE_CONFIG.config_input_byte(1) = 1) Then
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
        ElseIf (hart_device_block_comms.hart_int(5) = 16) Then
            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "Deg C"
            ' This average of entry 4 with itself equals the code 4 range.
            profile_in_min = (min_process(4) + min_process(4)) / 2.0
            profile_in_max = (max_process(4) + max_process(4)) / 2.0
            temp_min = profile_in_min
            temp_max = profile_in_max
            ProfileOutLo.ReadOnly = True
            ProfileOutHi.ReadOnly = True
            ProfileOutLo.Increment = 0.0
            ProfileOutHi.Increment = 0.0
            ProfileOutLo.BackColor = Color.LightGray
            ProfileOutHi.BackColor = Color.LightGray
            If (HART_PROFILE_CONFIG.config_input_byte(1) = 1) Then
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
        ElseIf (hart_device_block_comms.hart_int(5) = 17) Then
            Panel_RTD_Ohms_Select.Visible = True

            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "Deg C"
            profile_in_min = min_process(4) + min_process(4)
            profile_in_max = max_process(4) + max_process(4)
            temp_min = profile_in_min
            temp_max = profile_in_max
            ProfileOutLo.ReadOnly = True
            ProfileOutHi.ReadOnly = True
            ProfileOutLo.Increment = 0.0
            ProfileOutHi.Increment = 0.0
            ProfileOutLo.BackColor = Color.LightGray
            ProfileOutHi.BackColor = Color.LightGray
            If (HART_PROFILE_CONFIG.config_input_byte(1) = 1) Then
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
        ElseIf (hart_device_block_comms.hart_int(5) = 18) Then
            Panel_RTD_Ohms_Select.Visible = True

            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "Deg C"
            ' For example, min -50 and max 400 give -450 to 450.
            profile_in_min = min_process(4) - max_process(4)
            profile_in_max = max_process(4) - min_process(4)
            temp_min = profile_in_min
            temp_max = profile_in_max
            ProfileOutLo.ReadOnly = True
            ProfileOutHi.ReadOnly = True
            ProfileOutLo.Increment = 0.0
            ProfileOutHi.Increment = 0.0
            ProfileOutLo.BackColor = Color.LightGray
            ProfileOutHi.BackColor = Color.LightGray
            If (HART_PROFILE_CONFIG.config_input_byte(1) = 1) Then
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
        ElseIf (hart_device_block_comms.hart_int(5) = 19) Then
            Panel_RTD_Ohms_Select.Visible = True

            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "Deg C"
            profile_in_min = min_process(4)
            profile_in_max = max_process(4)
            temp_min = profile_in_min
            temp_max = profile_in_max
            ProfileOutLo.ReadOnly = True
            ProfileOutHi.ReadOnly = True
            ProfileOutLo.Increment = 0.0
            ProfileOutHi.Increment = 0.0
            ProfileOutLo.BackColor = Color.LightGray
            ProfileOutHi.BackColor = Color.LightGray
            If (HART_PROFILE_CONFIG.config_input_byte(1) = 1) Then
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
        ElseIf (hart_device_block_comms.hart_int(5) = 20) Then
            Panel_RTD_Ohms_Select.Visible = True

            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "Deg C"
            profile_in_min = min_process(4)
            profile_in_max = max_process(4)
            temp_min = profile_in_min
            temp_max = profile_in_max
            ProfileOutLo.ReadOnly = True
            ProfileOutHi.ReadOnly = True
            ProfileOutLo.Increment = 0.0
            ProfileOutHi.Increment = 0.0
            ProfileOutLo.BackColor = Color.LightGray
            ProfileOutHi.BackColor = Color.LightGray
            If (HART_PROFILE_CONFIG.config_input_byte(1) = 1) Then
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
            temp_min = profile_in_min
            temp_max = profile_in_max
            ProfileOutLo.ReadOnly = True
            ProfileOutHi.ReadOnly = True
            ProfileOutLo.Increment = 0.0
            ProfileOutHi.Increment = 0.0
            ProfileOutLo.BackColor = Color.LightGray
            ProfileOutHi.BackColor = Color.LightGray
            If (HART_PROFILE_CONFIG.config_input_byte(1) = 1) Then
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


        ' When the flag is set, the stored points fill the boxes: fp(2) and fp(4) for the inputs,
        ' fp(3) and fp(5) for the outputs. Otherwise each pair gets 0 and 100, so the default
        ' profile maps 0 to 0 and 100 to 100.
        If (HART_PROFILE_CONFIG.config_input_byte(1) = 1) Then
            ProfileInLo.Value = HART_PROFILE_CONFIG.fp(2)
            ProfileInHi.Value = HART_PROFILE_CONFIG.fp(4)
            ProfileOutLo.Value = HART_PROFILE_CONFIG.fp(3)
            ProfileOutHi.Value = HART_PROFILE_CONFIG.fp(5)
        Else
            ' Both 0 and 100 lie inside the input window of -2000..12000 and inside the temporary
            ' ±10,000,000 output window, so these assignments cannot throw.
            ProfileInLo.Value = 0
            ProfileInHi.Value = 100
            ProfileOutLo.Value = 0
            ProfileOutHi.Value = 100
        End If

        ' The byte is used directly as a list position. It must be smaller than the combo box item
        ' count, because SelectedIndex throws for an index past the last item. It is set while
        ' loading is still True.
        CboPVUnits.SelectedIndex = HART_PROFILE_CONFIG.config_input_byte(3)
        ' The same byte is converted to the units text that lblPVUnits shows at the end.
        PV_units = Convert_to_PV_units(HART_PROFILE_CONFIG.config_input_byte(3))
        LblProfileInUnits.Text = profile_input_Units

        ' Narrowing after the values are set means an output loaded from fp(3) or fp(5) beyond
        ' ±1,000,000 is pulled to the nearest limit instead of throwing. For example, 2,500,000
        ' becomes 1,000,000.
        ProfileOutLo.Maximum = 1000000
        ProfileOutLo.Minimum = -1000000
        ProfileOutHi.Maximum = 1000000
        ProfileOutHi.Minimum = -1000000
        ' Cleared before the list is rebuilt and before calculate_lin_profile runs. Everything
        ' after this line therefore runs with loading False.
        loading = False
        ' The list is emptied first, so it holds exactly one range entry after each call.
        lblSensor_Range.Items.Clear()

        ' Both branches add the same text. The only difference is whether lblOhmsNote shows, which
        ' happens only when title is exactly "Ohms ", as set by code 0.
        If ((title = "Ohms ")) Then
            lblSensor_Range.Items.Add(title + " Range (" + Format(temp_min, "###0.0") + " to " + Format(temp_max, "###0.0") + ")")
            lblOhmsNote.Visible = True
        Else
            lblSensor_Range.Items.Add(title + " Range (" + Format(temp_min, "###0.0") + " to " + Format(temp_max, "###0.0") + ")")
            lblOhmsNote.Visible = False
        End If
        ' "###0.0" always prints one decimal and at least one integer digit. For example, 12.345
        ' gives "12.3", -5 gives "-5.0", and 0.04 gives "0.0".
        sensor_rangeText = title + " Range (" + Format(temp_min, "###0.0") + " to " + Format(temp_max, "###0.0") + ")"
        ' Uses profile_in_min/max, which every branch sets equal to temp_min/max, followed by the
        ' input units. For example, -10 and 100 in mV give "(-10.0 to 100.0) mV".
        Lbl_Profile_in_Range.Text = "(" + Format(profile_in_min, "###0.0") + " to " + Format(profile_in_max, "###0.0") + ") " + profile_input_Units
        ' The output range label copies the input range text unchanged, including the input units.
        Lbl_Profile_out_Range.Text = Lbl_Profile_in_Range.Text
        lblPVUnits.Text = PV_units
        ' Runs last, after every box value, limit and shared field above is in place.
        calculate_lin_profile()
    End Sub
End Class
