' Resets the profile and sensor-range controls of the VALNOTRA210 form for the input type given by
' the code in hart_device_block_comms.hart_int(5). update_for_PV_signal_change picks limits from
' the min_process and max_process tables, which hold one entry per input family: index 0
' resistance, 1 slide wire, 2 mV, 3 thermocouple and 4 RTD. From those limits it sets the profile
' input spinners, the profile output spinners, the unit combo box and which sensor panels are
' visible. Dual-sensor codes derive their limits from a single table entry by averaging, doubling
' or differencing it. The gridLoad and loading flags stay raised while the controls change. After
' that the range list and labels are written, and calculate_lin_profile recalculates the linear
' profile from the new values.
Imports System.ComponentModel
Imports System.IO.Ports
Imports System.Management
Imports System.Data.SqlClient
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ToolBar
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.StatusBar
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ProgressBar
Imports System.Data.SqlTypes
Imports Microsoft.VisualBasic.DateAndTime
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Drawing.Printing
Imports System.Math

Partial Public Class VALNOTRA210
    Inherits Form

    ''' <summary>
    ''' Reconfigures the form for the code in hart_int(5). Codes 0 to 20 each have their own branch,
    ''' and any other value falls to the final Else, which sets up a single RTD. Every branch
    ''' follows the same order: panel visibility, unit text, limits, spinner limits, spinner values,
    ''' output editability, temperature wizard, title, unit index, and finally get_PV_units.
    ''' Reordering limits after values inside a branch would let a value land outside the current
    ''' limits.
    ''' </summary>
    Private Sub update_for_PV_signal_change()
        ' gridLoad is set here and cleared only after calculate_lin_profile at the very end, so
        ' the flag brackets every control change the method makes.
        gridLoad = True
        ' Runs before any spinner limit or value is touched, so the clearing happens while the
        ' controls still hold the previous type's settings.
        clear_process_data()
        ' The input spinners start from a fixed window of -2000 to 12000, and each branch then
        ' narrows it to its own limits. A spin control clamps Value when a limit moves past it and
        ' rejects a Value assigned outside its limits. That is why every branch sets Minimum and
        ' Maximum before Value.
        ProfileInLo.Minimum = -2000
        ProfileInLo.Maximum = 12000
        ProfileInHi.Minimum = -2000
        ProfileInHi.Maximum = 12000
        ' The output spinners get limits of plus or minus one billion. With limits this wide,
        ' setting Maximum before Minimum leaves both ends exactly as written.
        ProfileOutLo.Maximum = 1000000000
        ProfileOutLo.Minimum = -1000000000
        ProfileOutHi.Maximum = 1000000000
        ProfileOutHi.Minimum = -1000000000

        ' PVLow and PVHigh go back to 0 and 100 on every call, whatever sensor limits the branch
        ' below chooses.
        PVLow.Value = 0
        PVHigh.Value = 100
        ' loading is raised before the combo box index and spinner values change, and it is
        ' lowered again before the range text is written and the profile is recalculated.
        loading = True
        ' The slide-wire warning is hidden at the start and only the code 1 branch shows it again,
        ' so switching away from slide wire always removes it.
        lblSlidewireWarning.Visible = False
        ' sensor_min and sensor_max feed only the sensor range text at the end. For the
        ' single-input branches and the Else they are taken straight from the table. For codes 5
        ' to 20 they copy the derived profile limits.
        Dim sensor_min As Decimal
        Dim sensor_max As Decimal


        ' Code 0, resistance input. Limits come from table index 0 and the output ends stay
        ' editable. This branch also assigns the literal "Ohms " title that later turns on the
        ' ohms note.
        If hart_device_block_comms.hart_int(5) = 0 Then 'ohms
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = True
            Panel_Res_wires.Visible = True
            Panel_TC_Select.Visible = False
            profile_input_Units = "ohms"

            ' The table pair at index 0 becomes both the profile input limits and the sensor range
            ' shown in the range list.
            profile_in_min = min_process(0)
            profile_in_max = max_process(0)
            sensor_min = min_process(0)
            sensor_max = max_process(0)
            ' Minimum is set before Maximum on each input spinner. If profile_in_min is above the
            ' old Maximum, the control raises Maximum to match, and the next line then sets the
            ' real upper limit.
            ProfileInLo.Minimum = profile_in_min
            ProfileInLo.Maximum = profile_in_max
            ProfileInHi.Minimum = profile_in_min
            ProfileInHi.Maximum = profile_in_max
            ProfileOutLo.Minimum = -1000000000
            ProfileOutLo.Maximum = 1000000000
            ProfileOutHi.Minimum = -1000000000
            ProfileOutHi.Maximum = 1000000000
            ' Each end of the profile starts as a one-to-one mapping. Low input and low output
            ' both equal profile_in_min, and high input and high output both equal profile_in_max.
            ' For example, limits of 0 and 400 give a profile from (0, 0) to (400, 400). Both
            ' output values fit easily inside the plus or minus one billion limits set just above.
            ProfileInLo.Value = profile_in_min
            ProfileOutLo.Value = profile_in_min
            ProfileInHi.Value = profile_in_max
            ProfileOutHi.Value = profile_in_max
            ' For the electrical inputs (codes 0, 1, 2 and 5 to 9) the output ends stay editable
            ' with a step of 1 and a white background. The user can therefore rescale the profile
            ' output anywhere within plus or minus one billion.
            ProfileOutLo.ReadOnly = False
            ProfileOutHi.ReadOnly = False
            ProfileOutLo.Increment = 1
            ProfileOutHi.Increment = 1
            ProfileOutLo.BackColor = Color.White
            ProfileOutHi.BackColor = Color.White
            ' For non-temperature inputs the temperature wizard is hidden unconditionally,
            ' whatever HART_PROFILE_CONFIG.config_input_byte(1) holds.
            PanelTempWizard.Visible = False
            LblTempWizard.Visible = False

            title = "Ohms "
            ' The unit combo box index is fixed per input family: 37 for resistance, 57 for slide
            ' wire, 36 for every mV code and 32 for every temperature code. A change of
            ' SelectedIndex can raise the combo box's selection event, and that happens while
            ' loading is still True.
            CboPVUnits.SelectedIndex = 37
            ' Single-sensor codes hide sensor B together with its panel and label. The sensor A
            ' failure label and control are made visible in every branch.
            Panel_sensor_b.Visible = False
            SensorB.Visible = False
            lblSensorB.Visible = False
            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True
            ' In every branch, get_PV_units is called only after CboPVUnits.SelectedIndex has been
            ' set for the new type.
            get_PV_units()


        ElseIf hart_device_block_comms.hart_int(5) = 1 Then  'slide wire
            ' Code 1, slide wire. Limits come from table index 1, the profile input unit is "%",
            ' the output ends are editable, and the unit index is 57.
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "%"

            ' The slide-wire table entry supplies both the profile limits and the sensor range
            ' text.
            profile_in_min = min_process(1)
            profile_in_max = max_process(1)
            sensor_min = min_process(1)
            sensor_max = max_process(1)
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
            ' Only this branch makes the warning visible again after it was hidden at the top of
            ' the method.
            lblSlidewireWarning.Visible = True
            CboPVUnits.SelectedIndex = 57
            Panel_sensor_b.Visible = False
            SensorB.Visible = False
            lblSensorB.Visible = False
            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True
            get_PV_units()


        ElseIf hart_device_block_comms.hart_int(5) = 2 Then ' mV
            ' Code 2, single mV input. Limits come from table index 2 with editable outputs and
            ' unit index 36. Codes 5 to 9 reuse this same table entry for their two-input mV
            ' modes.
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "mV"

            ' Index 2 is the mV entry. Its min and max are used unchanged here, so the sensor
            ' range and the profile input range match.
            profile_in_min = min_process(2)
            profile_in_max = max_process(2)
            sensor_min = min_process(2)
            sensor_max = max_process(2)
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

        ElseIf hart_device_block_comms.hart_int(5) = 3 Then 'TC
            ' Code 3, single thermocouple. The thermocouple selection panel is shown and limits
            ' come from table index 3 in Deg C. The title is read from HART_TC_CONFIG.title
            ' instead of a fixed string.
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True
            profile_input_Units = "Deg C"

            ' Index 3 is the thermocouple entry. Every thermocouple code from 10 to 15 derives its
            ' limits from this same pair.
            profile_in_min = min_process(3)
            profile_in_max = max_process(3)
            sensor_min = min_process(3)
            sensor_max = max_process(3)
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
            ' For temperature inputs the output ends are locked. ReadOnly stops typing, Increment
            ' 0 makes the arrow buttons change nothing, and the grey background marks them as
            ' fixed. Together these keep the output ends equal to the input limits set just above.
            ProfileOutLo.ReadOnly = True
            ProfileOutHi.ReadOnly = True
            ProfileOutLo.Increment = 0
            ProfileOutHi.Increment = 0
            ProfileOutLo.BackColor = Color.LightGray
            ProfileOutHi.BackColor = Color.LightGray

            ' The temperature wizard appears only when byte 1 of
            ' HART_PROFILE_CONFIG.config_input_byte equals exactly 1; any other value hides it.
            ' Every temperature branch repeats this check.
            If HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then
                PanelTempWizard.Visible = True
                LblTempWizard.Visible = True
            Else
                PanelTempWizard.Visible = False
                LblTempWizard.Visible = False
            End If

            ' The title text here, and so the range text built at the end, is whatever
            ' HART_TC_CONFIG.title holds at the moment this runs.
            title = HART_TC_CONFIG.title
            CboPVUnits.SelectedIndex = 32
            Panel_sensor_b.Visible = False
            SensorB.Visible = False
            lblSensorB.Visible = False
            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True
            get_PV_units()

        ElseIf hart_device_block_comms.hart_int(5) = 4 Then 'RTD
            ' Code 4, single RTD. The RTD/ohms selection panel and the resistance-wires panel are
            ' both shown, the outputs are locked, and the title comes from HART_RTD_CONFIG.title.
            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = True
            Panel_Res_wires.Visible = True
            Panel_TC_Select.Visible = False
            profile_input_Units = "Deg C"

            ' Index 4 is the RTD entry. The dual RTD codes 16 to 20 and the final Else all start
            ' from this pair.
            profile_in_min = min_process(4)
            profile_in_max = max_process(4)
            sensor_min = min_process(4)
            sensor_max = max_process(4)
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

            If HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then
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

        ElseIf hart_device_block_comms.hart_int(5) = 5 Then 'mV Averaging
            ' Code 5, two mV inputs averaged. Both limits are the mean of the index 2 entry with
            ' itself, so they equal the single mV limits. For example, -10 and 100 give (-10 +
            ' -10) / 2 = -10 and (100 + 100) / 2 = 100.
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "mV"

            profile_in_min = (min_process(2) + min_process(2)) / 2.0
            profile_in_max = (max_process(2) + max_process(2)) / 2.0
            ' For the two-input codes the sensor range text shows these derived limits rather than
            ' the raw table entry.
            sensor_min = profile_in_min
            sensor_max = profile_in_max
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
            ' Codes 5 to 20 all show sensor B, its panel and its label alongside sensor A. Codes 0
            ' to 4 and the Else hide them.
            Panel_sensor_b.Visible = True
            SensorB.Visible = True
            lblSensorB.Visible = True
            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True
            get_PV_units()

        ElseIf hart_device_block_comms.hart_int(5) = 6 Then  'mv Hybrid
            ' Code 6, mV hybrid. Each limit is the mV entry added to itself, which doubles both
            ' ends, so -10 and 100 become -20 and 200.
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "mV"

            ' The input spinners take the doubled values as their limits, so the profile can span
            ' twice the single-sensor range.
            profile_in_min = (min_process(2) + min_process(2))
            profile_in_max = (max_process(2) + max_process(2))
            sensor_min = profile_in_min
            sensor_max = profile_in_max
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

        ElseIf hart_device_block_comms.hart_int(5) = 7 Then 'mV Diff
            ' Code 7, mV difference. The lowest result is min minus max and the highest is max
            ' minus min, giving a span symmetric about zero. With -10 and 100 this gives -110 to
            ' 110.
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "mV"

            ' A difference span is always symmetric: the low limit is the negative of the high
            ' limit whenever max is at least min.
            profile_in_min = (min_process(2) - max_process(2))
            profile_in_max = (max_process(2) - min_process(2))
            sensor_min = profile_in_min
            sensor_max = profile_in_max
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

        ElseIf hart_device_block_comms.hart_int(5) = 8 Then 'mv differential avg
            ' Code 8 uses the mV limits unchanged. The profile range therefore matches a single mV
            ' input, but sensor B is shown.
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "mV"

            profile_in_min = (min_process(2))
            profile_in_max = (max_process(2))
            sensor_min = profile_in_min
            sensor_max = profile_in_max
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

        ElseIf hart_device_block_comms.hart_int(5) = 9 Then 'mv differential hybrid
            ' Code 9 also keeps the single mV limits unchanged, with sensor B shown and editable
            ' outputs.
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "mV"

            profile_in_min = min_process(2)
            profile_in_max = max_process(2)
            sensor_min = profile_in_min
            sensor_max = profile_in_max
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

        ElseIf hart_device_block_comms.hart_int(5) = 10 Then ' TC - TC difference
            ' Code 10, thermocouple-to-thermocouple difference. Unlike code 13, which differences
            ' the limits, this branch keeps the single thermocouple limits from index 3 as they
            ' are.
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True
            profile_input_Units = "Deg C"

            ' With unchanged limits, the sensor range and profile range equal the single
            ' thermocouple case, for example -200 to 1300 if those are the table values.
            profile_in_min = min_process(3)
            profile_in_max = max_process(3)
            sensor_min = profile_in_min
            sensor_max = profile_in_max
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

            If HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then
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
            title = HART_TC_CONFIG.title
            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True
            get_PV_units()

        ElseIf hart_device_block_comms.hart_int(5) = 11 Then ' TC - TC Average
            ' Code 11, thermocouple average. The mean of index 3 with itself equals the single
            ' thermocouple limits, so -200 and 1300 stay -200 and 1300.
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True
            profile_input_Units = "Deg C"

            profile_in_min = (min_process(3) + min_process(3)) / 2.0
            profile_in_max = (max_process(3) + max_process(3)) / 2.0
            sensor_min = profile_in_min
            sensor_max = profile_in_max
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

            If HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then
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

        ElseIf hart_device_block_comms.hart_int(5) = 12 Then 'TC - TC Hybrid
            ' Code 12, thermocouple hybrid. Both ends are doubled, so -200 and 1300 become -400
            ' and 2600. The outputs are locked to these doubled values.
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True
            profile_input_Units = "Deg C"

            ' Because the outputs are locked, the profile output ends follow these doubled input
            ' limits exactly.
            profile_in_min = (min_process(3) + min_process(3))
            profile_in_max = (max_process(3) + max_process(3))
            sensor_min = profile_in_min
            sensor_max = profile_in_max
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

            If HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then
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

        ElseIf hart_device_block_comms.hart_int(5) = 13 Then 'TC - TC Diff
            ' Code 13, thermocouple difference. The range runs from min minus max to max minus
            ' min, so -200 and 1300 give -1500 to 1500.
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True
            profile_input_Units = "Deg C"

            ' The negative low limit lets the profile represent either thermocouple reading above
            ' the other.
            profile_in_min = (min_process(3) - max_process(3))
            profile_in_max = (max_process(3) - min_process(3))
            sensor_min = profile_in_min
            sensor_max = profile_in_max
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

            If HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then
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


        ElseIf hart_device_block_comms.hart_int(5) = 14 Then 'TC - TC Backup
            ' Code 14 uses the single thermocouple limits from index 3 with sensor B shown and the
            ' outputs locked.
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True
            profile_input_Units = "Deg C"

            ' The limits are the table pair unchanged. Only the visibility of sensor B differs
            ' from code 3.
            profile_in_min = min_process(3)
            profile_in_max = max_process(3)
            sensor_min = profile_in_min
            sensor_max = profile_in_max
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

            If HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then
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

        ElseIf hart_device_block_comms.hart_int(5) = 15 Then 'TC - TC Y with Fallback
            ' Code 15 has the same limits, locked outputs, wizard check and title source as code
            ' 14.
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True
            profile_input_Units = "Deg C"

            ' The limits again come straight from index 3, so the range text matches codes 3, 10
            ' and 14.
            profile_in_min = min_process(3)
            profile_in_max = max_process(3)
            sensor_min = profile_in_min
            sensor_max = profile_in_max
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

            If HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then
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

        ElseIf hart_device_block_comms.hart_int(5) = 16 Then 'RTD - RTD Average 
            ' Code 16, RTD average. Only the RTD/ohms selection panel is shown; codes 16 to 20
            ' hide the resistance-wires panel that codes 0 and 4 show. The mean of index 4 with
            ' itself equals the single RTD limits.
            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "Deg C"

            ' For example, -200 and 850 give (-200 + -200) / 2 = -200 and (850 + 850) / 2 = 850.
            profile_in_min = (min_process(4) + min_process(4)) / 2.0
            profile_in_max = (max_process(4) + max_process(4)) / 2.0
            sensor_min = profile_in_min
            sensor_max = profile_in_max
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

            If HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then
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

        ElseIf hart_device_block_comms.hart_int(5) = 17 Then 'RTD - RTD Hybrid
            ' Code 17, RTD hybrid. The RTD limits are doubled, so -200 and 850 become -400 and
            ' 1700.
            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "Deg C"

            ' The doubled values become both the spinner limits and the sensor range text.
            profile_in_min = (min_process(4) + min_process(4))
            profile_in_max = (max_process(4) + max_process(4))
            sensor_min = profile_in_min
            sensor_max = profile_in_max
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

            If HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then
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

        ElseIf hart_device_block_comms.hart_int(5) = 18 Then 'RTD RTD Difference
            ' Code 18, RTD difference. The span is symmetric about zero, so -200 and 850 give
            ' -1050 to 1050.
            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "Deg C"

            ' Low is min minus max and high is max minus min, mirroring codes 7 and 13.
            profile_in_min = (min_process(4) - max_process(4))
            profile_in_max = (max_process(4) - min_process(4))
            sensor_min = profile_in_min
            sensor_max = profile_in_max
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

            If HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then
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

        ElseIf hart_device_block_comms.hart_int(5) = 19 Then ' Backup RTD
            ' Code 19 uses the single RTD limits from index 4 with sensor B shown and the outputs
            ' locked.
            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "DegC"

            ' The limits are the RTD table pair unchanged, as in code 4.
            profile_in_min = min_process(4)
            profile_in_max = max_process(4)
            sensor_min = profile_in_min
            sensor_max = profile_in_max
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

            If HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then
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

        ElseIf hart_device_block_comms.hart_int(5) = 20 Then ' Backup RTD with fallback
            ' Code 20 gets the same setup as code 19: RTD limits, locked outputs and sensor B
            ' shown.
            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "DegC"

            ' The limits are again the unchanged index 4 pair.
            profile_in_min = min_process(4)
            profile_in_max = max_process(4)
            sensor_min = profile_in_min
            sensor_max = profile_in_max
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

            If HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then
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
            ' Any code outside 0 to 20 is set up as a single RTD from index 4. Both RTD panels are
            ' shown, sensor B is hidden and the outputs are locked, matching the layout of code 4.
            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = True
            Panel_TC_Select.Visible = False
            profile_input_Units = "DegC"

            ' The Else reads the table directly for the sensor range, as codes 0 to 4 do.
            profile_in_min = min_process(4)
            profile_in_max = max_process(4)
            sensor_min = min_process(4)
            sensor_max = max_process(4)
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

            If HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then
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

        ' The unit text chosen by the branch labels the profile input spinners.
        LblProfileInUnits.Text = profile_input_Units
        ' Whichever branch ran, the output spinners end with limits of plus or minus one billion,
        ' so any profile output within that span is accepted.
        ProfileOutLo.Maximum = 1000000000
        ProfileOutLo.Minimum = -1000000000
        ProfileOutHi.Maximum = 1000000000
        ProfileOutHi.Minimum = -1000000000

        ' loading is cleared here, before the range list and labels are written and before
        ' calculate_lin_profile runs.
        loading = False

        ' The list is cleared and then given exactly one entry, so repeated calls never accumulate
        ' ranges.
        lblSensor_Range.Items.Clear()
        ' Of the branches, only code 0 assigns the literal "Ohms " as title, so the ohms note
        ' shows for resistance input and is hidden for every other code. Both paths add the same
        ' kind of range entry.
        If title = "Ohms " Then
            ' The "###0.0" format prints one decimal place and at least one integer digit. So -200
            ' shows as -200.0 and 0.5 as 0.5, giving the title followed by text such as Range (0.0
            ' to 400.0).
            lblSensor_Range.Items.Add(title & " Range (" & Format(sensor_min, "###0.0") & " to " & Format(sensor_max, "###0.0") & ")")
            lblOhmsNote.Visible = True
        Else
            lblSensor_Range.Items.Add(title & " Range (" & Format(sensor_min, "###0.0") & " to " & Format(sensor_max, "###0.0") & ")")
            lblOhmsNote.Visible = False
        End If

        ' sensor_rangeText holds the same string that was just added to the list.
        sensor_rangeText = title & " Range (" & Format(sensor_min, "###0.0") & " to " & Format(sensor_max, "###0.0") & ")"
        ' The profile input range uses the possibly derived profile limits followed by the unit
        ' text. For example, code 13 with thermocouple limits -200 and 1300 gives "(-1500.0 to
        ' 1500.0) Deg C".
        Lbl_Profile_in_Range.Text = "(" & Format(profile_in_min, "###0.0") & " to " & Format(profile_in_max, "###0.0") & ") " & profile_input_Units
        ' The output range label copies the input range text, not the plus or minus one billion
        ' limits of the output spinners.
        Me.Lbl_Profile_out_Range.Text = Me.Lbl_Profile_in_Range.Text
        ' lblPVUnits shows PV_units as it stands after the branch's get_PV_units call.
        lblPVUnits.Text = PV_units

        ' calculate_lin_profile runs last, once every spinner limit and value and every range
        ' label is final, and while gridLoad is still True.
        calculate_lin_profile()
        ' gridLoad is released only after the profile has been recalculated, which ends the
        ' bracket opened at the top of the method.
        gridLoad = False

    End Sub


End Class
