' Rebuilds the input-profile part of the form whenever the process-variable signal type held in
' hart_int(5) changes. The method first resets the profile spin controls to wide bounds. It then
' runs one branch for each signal code from 0 to 20, plus a fallback for any other value. Each
' branch takes its input limits from min_process/max_process, sets the units, the sensor title and
' the PV unit index, chooses which sensor panels show, and decides whether the output limits can
' be edited. After the branches, the range labels are written from the chosen limits and
' calculate_lin_profile runs. gridLoad stays True for the whole call, and loading stays True only
' while the controls are being rewritten.
Imports System.IO.Ports
Imports System.Management
Imports System.IO.MemoryMappedFiles
Imports System.Math
Imports Microsoft.Win32


Partial Public Class VALNOTRA315
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Gets its result from two inputs: the signal code in hart_int(5) and the limit tables
    ''' min_process/max_process. Codes 0 to 4 read their own table slot, in the order given by the
    ''' existing branch comments: resistance, slide wire, mV, tc and rtd. The two-sensor codes 5 to
    ''' 20 reuse slot 2, 3 or 4. Some of them use the slot as it is, and others combine it with
    ''' itself by averaging, adding or subtracting. Every branch ends by calling get_PV_units. The
    ''' shared tail then formats the labels and calls calculate_lin_profile. That call therefore
    ''' always sees input and output values that were just set from the chosen limits.
    ''' </summary>
    Private Sub update_for_PV_signal_change()

        ' gridLoad is raised before clear_process_data runs and is not cleared until the last
        ' statement. It therefore covers the data clear, every control change and the
        ' linearisation call at the end.
        gridLoad = True
        clear_process_data()

        ' These wide bounds give each branch a known starting range before it narrows the input
        ' controls to the sensor's own limits. The starting range does not depend on whatever
        ' limits an earlier signal type left behind.
        ProfileInLo.Minimum = -2000
        ProfileInLo.Maximum = 12000

        ProfileInHi.Minimum = -2000    ' resistance device testing
        ProfileInHi.Maximum = 12000


        ' The output bounds are plus or minus 1,000,000,000. They are set here, again inside every
        ' branch, and a third time after the branches. The output controls therefore leave this
        ' method with these bounds whichever path was taken.
        ProfileOutLo.Maximum = 1000000000
        ProfileOutLo.Minimum = -1000000000

        ProfileOutHi.Maximum = 1000000000
        ProfileOutHi.Minimum = -1000000000

        ' The PV low and high values return to 0 and 100 on every signal change, whatever the new
        ' signal type is.
        PVLow.Value = 0
        PVHigh.Value = 100

        ' loading stays True until the branches and the unit label are done, and it is cleared
        ' before the range labels and calculate_lin_profile. Code that reads the flag in the
        ' meantime sees the controls partway through the update.
        loading = True

        ' The slide-wire warning is hidden here by default. Only the hart_int(5) = 1 branch shows
        ' it again, so it never survives a switch to another signal type.
        lblSlidewireWarning.Visible = False

        ' These locals hold the sensor limits that the chosen branch picks. Only the sensor range
        ' text near the end reads them, while the profile range label reads the profile_in_min/max
        ' fields.
        Dim min_in_data As Decimal
        Dim max_in_data As Decimal

        If hart_int(5) = 0 Then 'resistance

            ' For resistance, the wire-count panel shows and the RTD and thermocouple selection
            ' panels are hidden. Codes 4 and the fallback branch also show the wire panel. All
            ' other codes hide it.
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = True
            Panel_Res_wires.Visible = True
            Panel_TC_Select.Visible = False

            ' In codes 0 to 4 the profile input limits and the sensor limits both come straight
            ' from the same table slot. Here that is slot 0, so the profile covers the sensor's
            ' full range by default.
            profile_input_Units = "ohms"
            profile_in_min = min_process(0)
            profile_in_max = max_process(0)
            min_in_data = min_process(0)
            max_in_data = max_process(0)

            ' Each branch sets Minimum and Maximum before it assigns any Value, so the values it
            ' assigns fall inside the bounds that were just set.
            ProfileInLo.Minimum = profile_in_min
            ProfileInLo.Maximum = profile_in_max

            ProfileInHi.Minimum = profile_in_min
            ProfileInHi.Maximum = profile_in_max

            ProfileOutLo.Minimum = -1000000000
            ProfileOutLo.Maximum = 1000000000
            ProfileOutHi.Minimum = -1000000000
            ProfileOutHi.Maximum = 1000000000

            ' The output low and high take the same numbers as the input limits, which gives a
            ' one-to-one starting profile. For example, if min_process(0) were 0 and
            ' max_process(0) were 4000, then input 0 maps to output 0 and input 4000 maps to
            ' output 4000.
            ProfileInLo.Value = profile_in_min
            ProfileOutLo.Value = profile_in_min
            ProfileInHi.Value = profile_in_max
            ProfileOutHi.Value = profile_in_max


            ' For resistance the output limits stay editable: not read-only, stepping by 1, on a
            ' white background. Codes 1, 2 and 5 to 9 do the same. Temperature codes lock these
            ' controls instead.
            ProfileOutLo.ReadOnly = False
            ProfileOutHi.ReadOnly = False
            ProfileOutLo.Increment = 1
            ProfileOutHi.Increment = 1
            ProfileOutLo.BackColor = Color.White
            ProfileOutHi.BackColor = Color.White
            PanelTempWizard.Visible = False
            LblTempWizard.Visible = False
            title = "Ohms "
            ' The PV unit index chosen per signal type is 37 here, 57 for slide wire, 36 for every
            ' mV code and 32 for every temperature code. It is set before get_PV_units runs in the
            ' same branch.
            CboPVUnits.SelectedIndex = 37


            ' Code 0 is a single-sensor type, so the sensor B controls are hidden. The sensor A
            ' failure controls are made visible in every branch, including the fallback.
            Panel_sensor_b.Visible = False
            SensorB.Visible = False
            lblSensorB.Visible = False

            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True

            ' Every branch calls get_PV_units as its last step, after CboPVUnits.SelectedIndex has
            ' been set. lblPVUnits later shows PV_units after this call.
            get_PV_units()

        ElseIf hart_int(5) = 1 Then   ' slide wire

            ' Slide wire shows none of the three sensor selection panels, and its limits come from
            ' slot 1, with the units shown as "%".
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "%"
            profile_in_min = min_process(1)
            profile_in_max = max_process(1)
            min_in_data = min_process(1)
            max_in_data = max_process(1)

            ProfileInLo.Minimum = profile_in_min
            ProfileInLo.Maximum = profile_in_max

            ProfileInHi.Minimum = profile_in_min
            ProfileInHi.Maximum = profile_in_max

            ProfileOutLo.Minimum = -1000000000
            ProfileOutLo.Maximum = 1000000000
            ProfileOutHi.Minimum = -1000000000
            ProfileOutHi.Maximum = 1000000000

            ProfileInLo.Value = profile_in_min
            ProfileOutLo.Value = profile_in_min
            ProfileInHi.Value = profile_in_max
            ProfileOutHi.Value = profile_in_max


            ProfileOutLo.ReadOnly = False
            ProfileOutHi.ReadOnly = False
            ProfileOutLo.Increment = 1
            ProfileOutHi.Increment = 1
            ProfileOutLo.BackColor = Color.White
            ProfileOutHi.BackColor = Color.White

            PanelTempWizard.Visible = False
            LblTempWizard.Visible = False
            title = "Slide Wire "
            ' This is the only branch that shows the slide-wire warning hidden at the top of the
            ' method.
            lblSlidewireWarning.Visible = True
            CboPVUnits.SelectedIndex = 57


            Panel_sensor_b.Visible = False
            SensorB.Visible = False
            lblSensorB.Visible = False

            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True

            get_PV_units()

        ElseIf hart_int(5) = 2 Then   'mV
            ' Single-sensor mV uses slot 2 unchanged. Its output limits stay editable, and its
            ' title is the fixed string "mV ".
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "mV"
            profile_in_min = min_process(2)
            profile_in_max = max_process(2)
            min_in_data = min_process(2)
            max_in_data = max_process(2)

            ProfileInLo.Minimum = profile_in_min
            ProfileInLo.Maximum = profile_in_max

            ProfileInHi.Minimum = profile_in_min
            ProfileInHi.Maximum = profile_in_max

            ProfileOutLo.Minimum = -1000000000
            ProfileOutLo.Maximum = 1000000000
            ProfileOutHi.Minimum = -1000000000
            ProfileOutHi.Maximum = 1000000000

            ProfileInLo.Value = profile_in_min
            ProfileOutLo.Value = profile_in_min
            ProfileInHi.Value = profile_in_max
            ProfileOutHi.Value = profile_in_max


            ProfileOutLo.ReadOnly = False
            ProfileOutHi.ReadOnly = False
            ProfileOutLo.Increment = 1
            ProfileOutHi.Increment = 1
            ProfileOutLo.BackColor = Color.White
            ProfileOutHi.BackColor = Color.White

            PanelTempWizard.Visible = False
            LblTempWizard.Visible = False
            title = "mV "
            CboPVUnits.SelectedIndex = 36

            Panel_sensor_b.Visible = False
            SensorB.Visible = False
            lblSensorB.Visible = False

            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True

            get_PV_units()
        ElseIf hart_int(5) = 3 Then  'tc
            ' Single thermocouple shows the thermocouple selection panel and reads slot 3. Codes
            ' 10 to 15 show the same panel.
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True
            profile_input_Units = "Deg C"
            profile_in_min = min_process(3)
            profile_in_max = max_process(3)
            min_in_data = min_process(3)
            max_in_data = max_process(3)

            ProfileInLo.Minimum = profile_in_min
            ProfileInLo.Maximum = profile_in_max

            ProfileInHi.Minimum = profile_in_min
            ProfileInHi.Maximum = profile_in_max

            ProfileOutLo.Minimum = -1000000000
            ProfileOutLo.Maximum = 1000000000
            ProfileOutHi.Minimum = -1000000000
            ProfileOutHi.Maximum = 1000000000

            ProfileInLo.Value = profile_in_min
            ProfileOutLo.Value = profile_in_min
            ProfileInHi.Value = profile_in_max
            ProfileOutHi.Value = profile_in_max


            ' For temperature types the output limits are locked: read-only, an increment of 0 so
            ' the spin buttons cannot step them, and grey. They keep the values copied from the
            ' input limits just above.
            ProfileOutLo.ReadOnly = True
            ProfileOutHi.ReadOnly = True
            ProfileOutLo.Increment = 0
            ProfileOutHi.Increment = 0
            ProfileOutLo.BackColor = Color.LightGray
            ProfileOutHi.BackColor = Color.LightGray

            ' The temperature wizard appears only when byte 1 of
            ' HART_PROFILE_CONFIG.config_input_byte equals 1. Every temperature branch repeats
            ' this test, and non-temperature branches always hide the wizard.
            If HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then 'temp wizard
                PanelTempWizard.Visible = True
                LblTempWizard.Visible = True
            Else
                PanelTempWizard.Visible = False
                LblTempWizard.Visible = False
            End If


            ' The thermocouple title is taken from HART_TC_CONFIG instead of a fixed string. The
            ' range text built after the branches therefore starts with that configured title.
            title = HART_TC_CONFIG.title
            CboPVUnits.SelectedIndex = 32


            Panel_sensor_b.Visible = False
            SensorB.Visible = False
            lblSensorB.Visible = False

            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True

            get_PV_units()
        ElseIf hart_int(5) = 4 Then  'rtd
            ' Single RTD shows both the RTD selection panel and the wire-count panel and reads
            ' slot 4. Codes 16 to 20 show the RTD selection panel but hide the wire panel.
            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = True
            Panel_Res_wires.Visible = True
            Panel_TC_Select.Visible = False
            profile_input_Units = "Deg C"
            profile_in_min = min_process(4)
            profile_in_max = max_process(4)
            min_in_data = min_process(4)
            max_in_data = max_process(4)

            ProfileInLo.Minimum = profile_in_min
            ProfileInLo.Maximum = profile_in_max

            ProfileInHi.Minimum = profile_in_min
            ProfileInHi.Maximum = profile_in_max

            ProfileOutLo.Minimum = -1000000000
            ProfileOutLo.Maximum = 1000000000
            ProfileOutHi.Minimum = -1000000000
            ProfileOutHi.Maximum = 1000000000

            ProfileInLo.Value = profile_in_min
            ProfileOutLo.Value = profile_in_min
            ProfileInHi.Value = profile_in_max
            ProfileOutHi.Value = profile_in_max


            ProfileOutLo.ReadOnly = True
            ProfileOutHi.ReadOnly = True
            ProfileOutLo.Increment = 0
            ProfileOutHi.Increment = 0
            ProfileOutLo.BackColor = Color.LightGray
            ProfileOutHi.BackColor = Color.LightGray


            If HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then 'temp wizard
                PanelTempWizard.Visible = True
                LblTempWizard.Visible = True
            Else
                PanelTempWizard.Visible = False
                LblTempWizard.Visible = False
            End If
            ' RTD branches take their title from HART_RTD_CONFIG. Codes 4, 16 to 20 and the
            ' fallback all use it.
            title = HART_RTD_CONFIG.title


            CboPVUnits.SelectedIndex = 32


            Panel_sensor_b.Visible = False
            SensorB.Visible = False
            lblSensorB.Visible = False

            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True

            get_PV_units()
        ElseIf hart_int(5) = 5 Then   ' mV differential
            ' Codes 5 to 9 are the two-sensor mV types. They use the mV slot 2, keep the outputs
            ' editable and show the sensor B controls.
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "mV"
            ' This adds the slot value to itself and halves it, which returns the same number. For
            ' example, if min_process(2) were -10, the result is (-10 + -10) / 2.0 = -10. Dividing
            ' by the Double literal 2.0 produces a Double, which CDec converts back to Decimal.
            profile_in_min = CDec((min_process(2) + min_process(2)) / 2.0)
            profile_in_max = CDec((max_process(2) + max_process(2)) / 2.0)
            min_in_data = profile_in_min
            max_in_data = profile_in_max

            ProfileInLo.Minimum = profile_in_min
            ProfileInLo.Maximum = profile_in_max
            ProfileInHi.Minimum = profile_in_min
            ProfileInHi.Maximum = profile_in_max

            ProfileOutLo.Minimum = -1000000000
            ProfileOutLo.Maximum = 1000000000
            ProfileOutHi.Minimum = -1000000000
            ProfileOutHi.Maximum = 1000000000

            ProfileInLo.Value = profile_in_min
            ProfileOutLo.Value = profile_in_min
            ProfileInHi.Value = profile_in_max
            ProfileOutHi.Value = profile_in_max


            ProfileOutLo.ReadOnly = False
            ProfileOutHi.ReadOnly = False
            ProfileOutLo.Increment = 1
            ProfileOutHi.Increment = 1
            ProfileOutLo.BackColor = Color.White
            ProfileOutHi.BackColor = Color.White

            PanelTempWizard.Visible = False
            LblTempWizard.Visible = False
            title = "mV "
            CboPVUnits.SelectedIndex = 36

            ' The sensor B panel, value and label are shown for every code from 5 to 20. They are
            ' hidden for codes 0 to 4 and for the fallback.
            Panel_sensor_b.Visible = True
            SensorB.Visible = True
            lblSensorB.Visible = True

            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True

            get_PV_units()
        ElseIf hart_int(5) = 6 Then   ' mV average
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "mV"
            ' This adds the slot to itself with no halving, so the span doubles. If min_process(2)
            ' were -10 and max_process(2) were 100, the limits become -20 and 200.
            profile_in_min = (min_process(2) + min_process(2))
            profile_in_max = (max_process(2) + max_process(2))
            min_in_data = profile_in_min
            max_in_data = profile_in_max

            ProfileInLo.Minimum = profile_in_min
            ProfileInLo.Maximum = profile_in_max
            ProfileInHi.Minimum = profile_in_min
            ProfileInHi.Maximum = profile_in_max

            ProfileOutLo.Minimum = -1000000000
            ProfileOutLo.Maximum = 1000000000
            ProfileOutHi.Minimum = -1000000000
            ProfileOutHi.Maximum = 1000000000

            ProfileInLo.Value = profile_in_min
            ProfileOutLo.Value = profile_in_min
            ProfileInHi.Value = profile_in_max
            ProfileOutHi.Value = profile_in_max


            ProfileOutLo.ReadOnly = False
            ProfileOutHi.ReadOnly = False
            ProfileOutLo.Increment = 1
            ProfileOutHi.Increment = 1
            ProfileOutLo.BackColor = Color.White
            ProfileOutHi.BackColor = Color.White

            PanelTempWizard.Visible = False
            LblTempWizard.Visible = False
            title = "mV "
            CboPVUnits.SelectedIndex = 36

            Panel_sensor_b.Visible = True
            SensorB.Visible = True
            lblSensorB.Visible = True

            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True

            get_PV_units()

        ElseIf hart_int(5) = 7 Then   ' mV difference
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "mV"
            ' The low limit is min minus max and the high limit is max minus min, which gives a
            ' range symmetric about zero. With -10 and 100 the limits are -110 and 110.
            profile_in_min = (min_process(2) - max_process(2))
            profile_in_max = (max_process(2) - min_process(2))
            min_in_data = profile_in_min
            max_in_data = profile_in_max

            ProfileInLo.Minimum = profile_in_min
            ProfileInLo.Maximum = profile_in_max
            ProfileInHi.Minimum = profile_in_min
            ProfileInHi.Maximum = profile_in_max

            ProfileOutLo.Minimum = -1000000000
            ProfileOutLo.Maximum = 1000000000
            ProfileOutHi.Minimum = -1000000000
            ProfileOutHi.Maximum = 1000000000

            ProfileInLo.Value = profile_in_min
            ProfileOutLo.Value = profile_in_min
            ProfileInHi.Value = profile_in_max
            ProfileOutHi.Value = profile_in_max

            ProfileOutLo.ReadOnly = False
            ProfileOutHi.ReadOnly = False
            ProfileOutLo.Increment = 1
            ProfileOutHi.Increment = 1
            ProfileOutLo.BackColor = Color.White
            ProfileOutHi.BackColor = Color.White
            PanelTempWizard.Visible = False
            LblTempWizard.Visible = False

            title = "mV "
            CboPVUnits.SelectedIndex = 36

            Panel_sensor_b.Visible = True
            SensorB.Visible = True
            lblSensorB.Visible = True

            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True

            get_PV_units()
        ElseIf hart_int(5) = 8 Then   ' mV sensor b
            ' Code 8 uses slot 2 unchanged, so its limits match single-sensor mV. The difference
            ' is that the sensor B controls are shown.
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "mV"
            profile_in_min = min_process(2)
            profile_in_max = max_process(2)
            min_in_data = profile_in_min
            max_in_data = profile_in_max

            ProfileInLo.Minimum = profile_in_min
            ProfileInLo.Maximum = profile_in_max

            ProfileInHi.Minimum = profile_in_min
            ProfileInHi.Maximum = profile_in_max

            ProfileOutLo.Minimum = -1000000000
            ProfileOutLo.Maximum = 1000000000
            ProfileOutHi.Minimum = -1000000000
            ProfileOutHi.Maximum = 1000000000

            ProfileInLo.Value = profile_in_min
            ProfileOutLo.Value = profile_in_min
            ProfileInHi.Value = profile_in_max
            ProfileOutHi.Value = profile_in_max

            ProfileOutLo.ReadOnly = False
            ProfileOutHi.ReadOnly = False
            ProfileOutLo.Increment = 1
            ProfileOutHi.Increment = 1
            ProfileOutLo.BackColor = Color.White
            ProfileOutHi.BackColor = Color.White
            PanelTempWizard.Visible = False
            LblTempWizard.Visible = False
            title = "mV "
            CboPVUnits.SelectedIndex = 36

            Panel_sensor_b.Visible = True
            SensorB.Visible = True
            lblSensorB.Visible = True

            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True

            get_PV_units()

        ElseIf hart_int(5) = 9 Then   ' mV sensor c
            ' Code 9 sets the same limits, units, title, panels and unit index as code 8.
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "mV"
            profile_in_min = min_process(2)
            profile_in_max = max_process(2)
            min_in_data = profile_in_min
            max_in_data = profile_in_max

            ProfileInLo.Minimum = profile_in_min
            ProfileInLo.Maximum = profile_in_max

            ProfileInHi.Minimum = profile_in_min
            ProfileInHi.Maximum = profile_in_max

            ProfileOutLo.Minimum = -1000000000
            ProfileOutLo.Maximum = 1000000000
            ProfileOutHi.Minimum = -1000000000
            ProfileOutHi.Maximum = 1000000000

            ProfileInLo.Value = profile_in_min
            ProfileOutLo.Value = profile_in_min
            ProfileInHi.Value = profile_in_max
            ProfileOutHi.Value = profile_in_max


            ProfileOutLo.ReadOnly = False
            ProfileOutHi.ReadOnly = False
            ProfileOutLo.Increment = 1
            ProfileOutHi.Increment = 1
            ProfileOutLo.BackColor = Color.White
            ProfileOutHi.BackColor = Color.White
            PanelTempWizard.Visible = False
            LblTempWizard.Visible = False
            title = "mV "
            CboPVUnits.SelectedIndex = 36


            Panel_sensor_b.Visible = True
            SensorB.Visible = True
            lblSensorB.Visible = True

            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True

            get_PV_units()
        ElseIf hart_int(5) = 10 Then  ' tc differential Sensor A - Sensor B
            ' Code 10 uses slot 3 unchanged with the thermocouple panel, locked outputs and sensor
            ' B shown. It sets the title later in the branch than code 3 does. Since nothing reads
            ' the title until after the branches, that order has no effect.
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True
            profile_input_Units = "Deg C"
            profile_in_min = min_process(3)
            profile_in_max = max_process(3)
            min_in_data = profile_in_min
            max_in_data = profile_in_max

            ProfileInLo.Minimum = profile_in_min
            ProfileInLo.Maximum = profile_in_max

            ProfileInHi.Minimum = profile_in_min
            ProfileInHi.Maximum = profile_in_max

            ProfileOutLo.Minimum = -1000000000
            ProfileOutLo.Maximum = 1000000000
            ProfileOutHi.Minimum = -1000000000
            ProfileOutHi.Maximum = 1000000000

            ProfileInLo.Value = profile_in_min
            ProfileOutLo.Value = profile_in_min
            ProfileInHi.Value = profile_in_max
            ProfileOutHi.Value = profile_in_max


            ProfileOutLo.ReadOnly = True
            ProfileOutHi.ReadOnly = True
            ProfileOutLo.Increment = 0
            ProfileOutHi.Increment = 0
            ProfileOutLo.BackColor = Color.LightGray
            ProfileOutHi.BackColor = Color.LightGray
            If HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then 'temp wizard
                PanelTempWizard.Visible = True
                LblTempWizard.Visible = True
            Else
                PanelTempWizard.Visible = False
                LblTempWizard.Visible = False
            End If


            ' The unit index 32 matches the other temperature codes.
            CboPVUnits.SelectedIndex = 32


            Panel_sensor_b.Visible = True
            SensorB.Visible = True
            lblSensorB.Visible = True

            title = HART_TC_CONFIG.title

            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True

            get_PV_units()

        ElseIf hart_int(5) = 11 Then 'tc average of the two sensors
            ' Code 11 averages slot 3 with itself the same way code 5 does for mV. A minimum of
            ' -200 stays -200 after (-400) / 2.0 and the CDec conversion.
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True
            profile_input_Units = "Deg C"
            profile_in_min = CDec((min_process(3) + min_process(3)) / 2.0)
            profile_in_max = CDec((max_process(3) + max_process(3)) / 2.0)
            min_in_data = profile_in_min
            max_in_data = profile_in_max

            ProfileInLo.Minimum = profile_in_min
            ProfileInLo.Maximum = profile_in_max

            ProfileInHi.Minimum = profile_in_min
            ProfileInHi.Maximum = profile_in_max

            ProfileOutLo.Minimum = -1000000000
            ProfileOutLo.Maximum = 1000000000
            ProfileOutHi.Minimum = -1000000000
            ProfileOutHi.Maximum = 1000000000

            ProfileInLo.Value = profile_in_min
            ProfileOutLo.Value = profile_in_min
            ProfileInHi.Value = profile_in_max
            ProfileOutHi.Value = profile_in_max


            ProfileOutLo.ReadOnly = True
            ProfileOutHi.ReadOnly = True
            ProfileOutLo.Increment = 0
            ProfileOutHi.Increment = 0
            ProfileOutLo.BackColor = Color.LightGray
            ProfileOutHi.BackColor = Color.LightGray

            If HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then 'temp wizard
                PanelTempWizard.Visible = True
                LblTempWizard.Visible = True
            Else
                PanelTempWizard.Visible = False
                LblTempWizard.Visible = False
            End If

            title = HART_TC_CONFIG.title
            CboPVUnits.SelectedIndex = 32


            Panel_sensor_b.Visible = True
            SensorB.Visible = True
            lblSensorB.Visible = True


            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True

            get_PV_units()
        ElseIf hart_int(5) = 12 Then ' tc difference
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True
            profile_input_Units = "Deg C"
            ' Code 12 adds slot 3 to itself with no halving. If the slot limits were -200 and
            ' 1300, the profile limits become -400 and 2600.
            profile_in_min = (min_process(3) + min_process(3))
            profile_in_max = (max_process(3) + max_process(3))
            min_in_data = profile_in_min
            max_in_data = profile_in_max

            ProfileInLo.Minimum = profile_in_min
            ProfileInLo.Maximum = profile_in_max

            ProfileInHi.Minimum = profile_in_min
            ProfileInHi.Maximum = profile_in_max

            ProfileOutLo.Minimum = -1000000000
            ProfileOutLo.Maximum = 1000000000
            ProfileOutHi.Minimum = -1000000000
            ProfileOutHi.Maximum = 1000000000

            ProfileInLo.Value = profile_in_min
            ProfileOutLo.Value = profile_in_min
            ProfileInHi.Value = profile_in_max
            ProfileOutHi.Value = profile_in_max


            ProfileOutLo.ReadOnly = True
            ProfileOutHi.ReadOnly = True
            ProfileOutLo.Increment = 0
            ProfileOutHi.Increment = 0
            ProfileOutLo.BackColor = Color.LightGray
            ProfileOutHi.BackColor = Color.LightGray
            If HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then 'temp wizard
                PanelTempWizard.Visible = True
                LblTempWizard.Visible = True
            Else
                PanelTempWizard.Visible = False
                LblTempWizard.Visible = False
            End If
            title = HART_TC_CONFIG.title
            CboPVUnits.SelectedIndex = 32


            Panel_sensor_b.Visible = True
            SensorB.Visible = True
            lblSensorB.Visible = True


            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True


            get_PV_units()
        ElseIf hart_int(5) = 13 Then ' tc sensor b
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True
            profile_input_Units = "Deg C"
            ' Code 13 uses the min minus max and max minus min pattern on slot 3. Limits of -200
            ' and 1300 give -1500 and 1500.
            profile_in_min = (min_process(3) - max_process(3))
            profile_in_max = (max_process(3) - min_process(3))
            min_in_data = profile_in_min
            max_in_data = profile_in_max

            ProfileInLo.Minimum = profile_in_min
            ProfileInLo.Maximum = profile_in_max

            ProfileInHi.Minimum = profile_in_min
            ProfileInHi.Maximum = profile_in_max

            ProfileOutLo.Minimum = -1000000000
            ProfileOutLo.Maximum = 1000000000
            ProfileOutHi.Minimum = -1000000000
            ProfileOutHi.Maximum = 1000000000

            ProfileInLo.Value = profile_in_min
            ProfileOutLo.Value = profile_in_min
            ProfileInHi.Value = profile_in_max
            ProfileOutHi.Value = profile_in_max


            ProfileOutLo.ReadOnly = True
            ProfileOutHi.ReadOnly = True
            ProfileOutLo.Increment = 0
            ProfileOutHi.Increment = 0
            ProfileOutLo.BackColor = Color.LightGray
            ProfileOutHi.BackColor = Color.LightGray
            If HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then 'temp wizard
                PanelTempWizard.Visible = True
                LblTempWizard.Visible = True
            Else
                PanelTempWizard.Visible = False
                LblTempWizard.Visible = False
            End If
            title = HART_TC_CONFIG.title
            CboPVUnits.SelectedIndex = 32


            Panel_sensor_b.Visible = True
            SensorB.Visible = True
            lblSensorB.Visible = True

            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True

            get_PV_units()


        ElseIf hart_int(5) = 14 Then ' tc sensor c
            ' Code 14 uses slot 3 unchanged, so its limits equal those of code 3, but the sensor B
            ' controls are shown.
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True
            profile_input_Units = "Deg C"
            profile_in_min = min_process(3)
            profile_in_max = max_process(3)
            min_in_data = profile_in_min
            max_in_data = profile_in_max

            ProfileInLo.Minimum = profile_in_min
            ProfileInLo.Maximum = profile_in_max

            ProfileInHi.Minimum = profile_in_min
            ProfileInHi.Maximum = profile_in_max

            ProfileOutLo.Minimum = -1000000000
            ProfileOutLo.Maximum = 1000000000
            ProfileOutHi.Minimum = -1000000000
            ProfileOutHi.Maximum = 1000000000

            ProfileInLo.Value = profile_in_min
            ProfileOutLo.Value = profile_in_min
            ProfileInHi.Value = profile_in_max
            ProfileOutHi.Value = profile_in_max

            ProfileOutLo.ReadOnly = True
            ProfileOutHi.ReadOnly = True
            ProfileOutLo.Increment = 0
            ProfileOutHi.Increment = 0
            ProfileOutLo.BackColor = Color.LightGray
            ProfileOutHi.BackColor = Color.LightGray
            If HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then 'temp wizard
                PanelTempWizard.Visible = True
                LblTempWizard.Visible = True
            Else
                PanelTempWizard.Visible = False
                LblTempWizard.Visible = False
            End If
            title = HART_TC_CONFIG.title
            CboPVUnits.SelectedIndex = 32

            Panel_sensor_b.Visible = True
            SensorB.Visible = True
            lblSensorB.Visible = True

            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True

            get_PV_units()

        ElseIf hart_int(5) = 15 Then ' tc sensor c
            ' Code 15 sets the same limits, panels, title and locked outputs as code 14.
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True
            profile_input_Units = "Deg C"
            profile_in_min = min_process(3)
            profile_in_max = max_process(3)
            min_in_data = profile_in_min
            max_in_data = profile_in_max

            ProfileInLo.Minimum = profile_in_min
            ProfileInLo.Maximum = profile_in_max

            ProfileInHi.Minimum = profile_in_min
            ProfileInHi.Maximum = profile_in_max

            ProfileOutLo.Minimum = -1000000000
            ProfileOutLo.Maximum = 1000000000
            ProfileOutHi.Minimum = -1000000000
            ProfileOutHi.Maximum = 1000000000

            ProfileInLo.Value = profile_in_min
            ProfileOutLo.Value = profile_in_min
            ProfileInHi.Value = profile_in_max
            ProfileOutHi.Value = profile_in_max

            ProfileOutLo.ReadOnly = True
            ProfileOutHi.ReadOnly = True
            ProfileOutLo.Increment = 0
            ProfileOutHi.Increment = 0
            ProfileOutLo.BackColor = Color.LightGray
            ProfileOutHi.BackColor = Color.LightGray
            If HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then 'temp wizard
                PanelTempWizard.Visible = True
                LblTempWizard.Visible = True
            Else
                PanelTempWizard.Visible = False
                LblTempWizard.Visible = False
            End If
            title = HART_TC_CONFIG.title
            CboPVUnits.SelectedIndex = 32

            Panel_sensor_b.Visible = True
            SensorB.Visible = True
            lblSensorB.Visible = True

            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True

            get_PV_units()

        ElseIf hart_int(5) = 16 Then  ' rtd avearage
            ' Code 16 shows the RTD selection panel but not the wire-count panel. It averages slot
            ' 4 with itself, which returns the slot's own limits, as in code 5.
            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "Deg C"
            profile_in_min = CDec((min_process(4) + min_process(4)) / 2.0)
            profile_in_max = CDec((max_process(4) + max_process(4)) / 2.0)
            min_in_data = profile_in_min
            max_in_data = profile_in_max

            ProfileInLo.Minimum = profile_in_min
            ProfileInLo.Maximum = profile_in_max

            ProfileInHi.Minimum = profile_in_min
            ProfileInHi.Maximum = profile_in_max

            ProfileOutLo.Minimum = -1000000000
            ProfileOutLo.Maximum = 1000000000
            ProfileOutHi.Minimum = -1000000000
            ProfileOutHi.Maximum = 1000000000

            ProfileInLo.Value = profile_in_min
            ProfileOutLo.Value = profile_in_min
            ProfileInHi.Value = profile_in_max
            ProfileOutHi.Value = profile_in_max


            ProfileOutLo.ReadOnly = True
            ProfileOutHi.ReadOnly = True
            ProfileOutLo.Increment = 0
            ProfileOutHi.Increment = 0
            ProfileOutLo.BackColor = Color.LightGray
            ProfileOutHi.BackColor = Color.LightGray

            If HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then 'temp wizard
                PanelTempWizard.Visible = True
                LblTempWizard.Visible = True
            Else
                PanelTempWizard.Visible = False
                LblTempWizard.Visible = False
            End If

            CboPVUnits.SelectedIndex = 32


            Panel_sensor_b.Visible = True
            SensorB.Visible = True
            lblSensorB.Visible = True
            title = HART_RTD_CONFIG.title

            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True

            get_PV_units()
        ElseIf hart_int(5) = 17 Then  'rtd difference (Sensor A + Sensor B)
            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "Deg C"
            ' Code 17 adds slot 4 to itself, doubling both limits. If the slot limits were -200
            ' and 850, the result is -400 and 1700.
            profile_in_min = (min_process(4) + min_process(4))
            profile_in_max = (max_process(4) + max_process(4))
            min_in_data = profile_in_min
            max_in_data = profile_in_max

            ProfileInLo.Minimum = profile_in_min
            ProfileInLo.Maximum = profile_in_max

            ProfileInHi.Minimum = profile_in_min
            ProfileInHi.Maximum = profile_in_max

            ProfileOutLo.Minimum = -1000000000
            ProfileOutLo.Maximum = 1000000000
            ProfileOutHi.Minimum = -1000000000
            ProfileOutHi.Maximum = 1000000000

            ProfileInLo.Value = profile_in_min
            ProfileOutLo.Value = profile_in_min
            ProfileInHi.Value = profile_in_max
            ProfileOutHi.Value = profile_in_max


            ProfileOutLo.ReadOnly = True
            ProfileOutHi.ReadOnly = True
            ProfileOutLo.Increment = 0
            ProfileOutHi.Increment = 0
            ProfileOutLo.BackColor = Color.LightGray
            ProfileOutHi.BackColor = Color.LightGray

            If HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then 'temp wizard
                PanelTempWizard.Visible = True
                LblTempWizard.Visible = True
            Else
                PanelTempWizard.Visible = False
                LblTempWizard.Visible = False
            End If


            CboPVUnits.SelectedIndex = 32


            Panel_sensor_b.Visible = True
            SensorB.Visible = True
            lblSensorB.Visible = True
            title = HART_RTD_CONFIG.title

            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True

            get_PV_units()

        ElseIf hart_int(5) = 18 Then  'rtd difference (Sensor A - Sensor B)  sensor a - sensor b
            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "Deg C"
            ' Code 18 uses the symmetric-difference pattern on slot 4. Limits of -200 and 850 give
            ' -1050 and 1050.
            profile_in_min = (min_process(4) - max_process(4))
            profile_in_max = (max_process(4) - min_process(4))
            min_in_data = profile_in_min
            max_in_data = profile_in_max

            ProfileInLo.Minimum = profile_in_min
            ProfileInLo.Maximum = profile_in_max

            ProfileInHi.Minimum = profile_in_min
            ProfileInHi.Maximum = profile_in_max

            ProfileOutLo.Minimum = -1000000000
            ProfileOutLo.Maximum = 1000000000
            ProfileOutHi.Minimum = -1000000000
            ProfileOutHi.Maximum = 1000000000

            ProfileInLo.Value = profile_in_min
            ProfileOutLo.Value = profile_in_min
            ProfileInHi.Value = profile_in_max
            ProfileOutHi.Value = profile_in_max


            ProfileOutLo.ReadOnly = True
            ProfileOutHi.ReadOnly = True
            ProfileOutLo.Increment = 0
            ProfileOutHi.Increment = 0
            ProfileOutLo.BackColor = Color.LightGray
            ProfileOutHi.BackColor = Color.LightGray

            If HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then 'temp wizard
                PanelTempWizard.Visible = True
                LblTempWizard.Visible = True
            Else
                PanelTempWizard.Visible = False
                LblTempWizard.Visible = False
            End If
            title = HART_RTD_CONFIG.title

            CboPVUnits.SelectedIndex = 32


            Panel_sensor_b.Visible = True
            SensorB.Visible = True
            lblSensorB.Visible = True


            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True


            get_PV_units()
        ElseIf hart_int(5) = 19 Then  'rtd sensor A
            ' Code 19 uses slot 4 unchanged with sensor B shown. The units string written here is
            ' "DegC".
            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "DegC"
            profile_in_min = min_process(4)
            profile_in_max = max_process(4)
            min_in_data = profile_in_min
            max_in_data = profile_in_max

            ProfileInLo.Minimum = profile_in_min
            ProfileInLo.Maximum = profile_in_max

            ProfileInHi.Minimum = profile_in_min
            ProfileInHi.Maximum = profile_in_max

            ProfileOutLo.Minimum = -1000000000
            ProfileOutLo.Maximum = 1000000000
            ProfileOutHi.Minimum = -1000000000
            ProfileOutHi.Maximum = 1000000000

            ProfileInLo.Value = profile_in_min
            ProfileOutLo.Value = profile_in_min
            ProfileInHi.Value = profile_in_max
            ProfileOutHi.Value = profile_in_max

            ProfileOutLo.ReadOnly = True
            ProfileOutHi.ReadOnly = True
            ProfileOutLo.Increment = 0
            ProfileOutHi.Increment = 0
            ProfileOutLo.BackColor = Color.LightGray
            ProfileOutHi.BackColor = Color.LightGray

            If HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then 'temp wizard
                PanelTempWizard.Visible = True
                LblTempWizard.Visible = True
            Else
                PanelTempWizard.Visible = False
                LblTempWizard.Visible = False
            End If
            title = HART_RTD_CONFIG.title

            CboPVUnits.SelectedIndex = 32


            Panel_sensor_b.Visible = True
            SensorB.Visible = True
            lblSensorB.Visible = True

            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True

            get_PV_units()

        ElseIf hart_int(5) = 20 Then  'rtd sensor c
            ' Code 20 sets the same limits, panels, title and unit index as code 19.
            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "DegC"
            profile_in_min = min_process(4)
            profile_in_max = max_process(4)
            min_in_data = profile_in_min
            max_in_data = profile_in_max

            ProfileInLo.Minimum = profile_in_min
            ProfileInLo.Maximum = profile_in_max

            ProfileInHi.Minimum = profile_in_min
            ProfileInHi.Maximum = profile_in_max

            ProfileOutLo.Minimum = -1000000000
            ProfileOutLo.Maximum = 1000000000
            ProfileOutHi.Minimum = -1000000000
            ProfileOutHi.Maximum = 1000000000

            ProfileInLo.Value = profile_in_min
            ProfileOutLo.Value = profile_in_min
            ProfileInHi.Value = profile_in_max
            ProfileOutHi.Value = profile_in_max

            ProfileOutLo.ReadOnly = True
            ProfileOutHi.ReadOnly = True
            ProfileOutLo.Increment = 0
            ProfileOutHi.Increment = 0
            ProfileOutLo.BackColor = Color.LightGray
            ProfileOutHi.BackColor = Color.LightGray

            If HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then 'temp wizard
                PanelTempWizard.Visible = True
                LblTempWizard.Visible = True
            Else
                PanelTempWizard.Visible = False
                LblTempWizard.Visible = False
            End If

            title = HART_RTD_CONFIG.title
            CboPVUnits.SelectedIndex = 32


            Panel_sensor_b.Visible = True
            SensorB.Visible = True
            lblSensorB.Visible = True

            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True


            get_PV_units()

        Else
            ' Any other code, including negative ones or values above 20, falls here. This branch
            ' repeats the single-RTD setup of code 4: both RTD panels shown, slot 4 limits, locked
            ' outputs and sensor B hidden.
            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = True
            Panel_TC_Select.Visible = False
            profile_input_Units = "DegC"
            profile_in_min = min_process(4)
            profile_in_max = max_process(4)
            min_in_data = min_process(4)
            max_in_data = max_process(4)

            ProfileInLo.Minimum = profile_in_min
            ProfileInLo.Maximum = profile_in_max

            ProfileInHi.Minimum = profile_in_min
            ProfileInHi.Maximum = profile_in_max

            ProfileOutLo.Minimum = -1000000000
            ProfileOutLo.Maximum = 1000000000
            ProfileOutHi.Minimum = -1000000000
            ProfileOutHi.Maximum = 1000000000

            ProfileInLo.Value = profile_in_min
            ProfileOutLo.Value = profile_in_min
            ProfileInHi.Value = profile_in_max
            ProfileOutHi.Value = profile_in_max

            ProfileOutLo.ReadOnly = True
            ProfileOutHi.ReadOnly = True
            ProfileOutLo.Increment = 0
            ProfileOutHi.Increment = 0
            ProfileOutLo.BackColor = Color.LightGray
            ProfileOutHi.BackColor = Color.LightGray
            If HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then 'temp wizard
                PanelTempWizard.Visible = True
                LblTempWizard.Visible = True
            Else
                PanelTempWizard.Visible = False
                LblTempWizard.Visible = False
            End If
            title = HART_RTD_CONFIG.title
            CboPVUnits.SelectedIndex = 32


            Panel_sensor_b.Visible = False
            SensorB.Visible = False
            lblSensorB.Visible = False

            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True

            get_PV_units()

        End If
        ' The input units label shows the unit string the chosen branch stored in
        ' profile_input_Units.
        LblProfileInUnits.Text = profile_input_Units
        ' The output bounds are reapplied after the branches. The output controls end with plus or
        ' minus 1,000,000,000 before loading is cleared, whichever branch ran.
        ProfileOutLo.Maximum = 1000000000
        ProfileOutLo.Minimum = -1000000000
        ProfileOutHi.Maximum = 1000000000
        ProfileOutHi.Minimum = -1000000000

        ' loading is cleared here, before the labels are built and calculate_lin_profile runs,
        ' while gridLoad is still True.
        loading = False

        'label the range for the device based on selected sensor

        lblSensor_Range.Items.Clear()
        ' Both arms add the same range text to the list, which was emptied just above. They differ
        ' only in whether lblOhmsNote shows. title equals "Ohms " when the resistance branch ran,
        ' since that branch sets exactly this string. If min_process(0) were 0 and max_process(0)
        ' were 4000, the entry is "Ohms " followed by " Range (0.0 to 4000.0)".
        If title = "Ohms " Then
            lblSensor_Range.Items.Add(title + " Range (" + Format(min_in_data, "###0.0") + " to " + Format(max_in_data, "###0.0") + ")")
            lblOhmsNote.Visible = True
        Else
            lblSensor_Range.Items.Add(title + " Range (" + Format(min_in_data, "###0.0") + " to " + Format(max_in_data, "###0.0") + ")")
            lblOhmsNote.Visible = False
        End If

        ' The same range string is also stored in sensor_rangeText. It uses the local sensor
        ' limits from the branch, not the live control values.
        sensor_rangeText = title + " Range (" + Format(min_in_data, "###0.0") + " to " + Format(max_in_data, "###0.0") + ")"

        ' The "###0.0" format always gives one decimal place and rounds: -200 becomes "-200.0" and
        ' 1372.46 becomes "1372.5". The output range label copies this text, which matches the
        ' one-to-one output values that every branch set.
        Lbl_Profile_in_Range.Text = "(" + Format(profile_in_min, "###0.0") + " to " + Format(profile_in_max, "###0.0") + ") " + profile_input_Units
        Lbl_Profile_out_Range.Text = Lbl_Profile_in_Range.Text
        ' PV_units is read after the get_PV_units call in whichever branch ran, so the label
        ' reflects the unit index that branch chose.
        lblPVUnits.Text = PV_units
        ' calculate_lin_profile runs only after all four profile values and their bounds are
        ' final, and while gridLoad is still True.
        calculate_lin_profile()
        ' gridLoad is cleared last, which ends the update that began with clear_process_data at
        ' the top.
        gridLoad = False



    End Sub

End Class
