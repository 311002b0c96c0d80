' Rebuilds the transmitter input setup on the form whenever the input type code in
' hart_device_block_comms.hart_int(5) changes. The single routine clears old process data and
' resets every range box to wide defaults. It then takes one branch per code to pick the input
' units, the range limits from min_process/max_process, the PV units entry, the panels, and
' whether the output boxes can be edited. Afterwards it writes the range captions and
' sensor_rangeText and finally runs calculate_lin_profile. The gridLoad and Globals.loading flags
' are shared with the rest of the form and bracket the whole rebuild.
Imports DotNetUpdater
Imports System.ComponentModel
Imports System.Management
Imports System.Windows.Forms.DataVisualization.Charting
Imports SysaRex.HartSharedComponent.HartDevice

Partial Public Class VALNOTRA310
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Updates input ranges and signals when change made to transmitter type or input class
    ''' </summary>
    Private Sub update_for_PV_signal_change()
        ' Local limits used only to build the sensor range caption and sensor_rangeText. Every
        ' branch, including the final Else, assigns both before they are read, so no path formats
        ' an unset value.
        Dim defined_range_max As Decimal
        Dim defined_range_min As Decimal

        ' gridLoad stays True until after calculate_lin_profile. Globals.loading is cleared earlier,
        ' before the range text and profile are rebuilt. Neither flag is reset by a Try/Finally,
        ' so an exception part way through leaves both set.
        gridLoad = True

        'clear any existing process inputs and outputs
        clear_process_data()

        ' The input boxes restart from one fixed window of -2000 to 12000 on every call, whatever
        ' the previous input type left behind. NumericUpDown's Minimum and Maximum setters adjust
        ' each other and clamp Value instead of throwing, so these resets cannot fail even if
        ' Value was outside the new window.
        ProfileInLo.Minimum = -2000
        ProfileInLo.Maximum = 12000
        ProfileInHi.Minimum = -2000
        ProfileInHi.Maximum = 12000
        ' The output boxes get ±1,000,000,000 here, again inside each branch, and once more after
        ' the branch. This keeps them wide enough for any Value the branch assigns from
        ' profile_in_min or profile_in_max.
        ProfileOutLo.Maximum = 1000000000
        ProfileOutLo.Minimum = -1000000000
        ProfileOutHi.Maximum = 1000000000
        ProfileOutHi.Minimum = -1000000000
        ' The PV low and high boxes are forced back to 0 and 100 on every type change. No branch
        ' below touches them again, so any earlier PV span is discarded.
        PVLow.Value = 0
        PVHigh.Value = 100

        ' Loading is raised only after the clear and the bound resets. Every SelectedIndex change,
        ' Value assignment and get_PV_units call made inside the branch below therefore runs while
        ' it is True.
        Globals.loading = True

        ' Hidden up front so that only the slide wire branch, code 1, shows it. Every other branch
        ' leaves it hidden.
        lblSlidewireWarning.Visible = False

        ' hart_int(5) is read again by each ElseIf test. The codes seen here are 0 ohms, 1 slide
        ' wire, 2 mV, 3 TC and 4 RTD, then 5 to 9 mV, 10 to 15 TC and 16 to 20 RTD, where the last
        ' three groups show the sensor B controls. Any other value, including negatives or
        ' anything above 20, takes the final Else.
        If hart_device_block_comms.hart_int(5) = 0 Then
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = True
            Panel_Res_wires.Visible = True
            Panel_TC_Select.Visible = False

            ' This string appears in LblProfileInUnits and at the end of Lbl_Profile_in_Range
            ' after the branch, for example "(0.0 to 400.0) ohms".
            profile_input_Units = "ohms"


            ' Index 0 of min_process and max_process feeds this branch. Branch 1 uses index 1,
            ' branches 2 and 5 to 9 use index 2, branches 3 and 10 to 15 use index 3, and branches
            ' 4, 16 to 20 and the Else use index 4.
            profile_in_min = min_process(0)
            profile_in_max = max_process(0)


            defined_range_min = min_process(0)
            defined_range_max = max_process(0)

            ' Minimum is set before Maximum. If the new minimum is above the current maximum, the
            ' Minimum setter first raises Maximum to match, and the next line then sets the real
            ' maximum. Either order ends with the intended bounds because the setters never throw.
            ProfileInLo.Minimum = profile_in_min
            ProfileInLo.Maximum = profile_in_max
            ProfileInHi.Minimum = profile_in_min
            ProfileInHi.Maximum = profile_in_max

            ProfileOutLo.Minimum = -1000000000
            ProfileOutLo.Maximum = 1000000000
            ProfileOutHi.Minimum = -1000000000
            ProfileOutHi.Maximum = 1000000000


            ' Value setters throw ArgumentOutOfRangeException when outside Minimum and Maximum.
            ' The input values equal the bounds just set, so they always fit. The output values
            ' fit as long as the process limits stay within ±1,000,000,000. Output low and high
            ' start equal to input low and high.
            ProfileInLo.Value = profile_in_min
            ProfileOutLo.Value = profile_in_min
            ProfileInHi.Value = profile_in_max
            ProfileOutHi.Value = profile_in_max

            ' The ohms branch leaves the output boxes editable with a step of 1. The white
            ' background matches the unlocked state described at the TC branch.
            ProfileOutLo.ReadOnly = False
            ProfileOutHi.ReadOnly = False
            ProfileOutLo.Increment = 1
            ProfileOutHi.Increment = 1
            ProfileOutLo.BackColor = Color.White
            ProfileOutHi.BackColor = Color.White

            ' The temperature wizard is always hidden for ohms, slide wire and every mV code. Only
            ' the TC and RTD branches can show it, and only when the profile config byte allows
            ' it.
            PanelTempWizard.Visible = False
            LblTempWizard.Visible = False

            ' The trailing space matters: after the branch, title is compared with exactly "Ohms "
            ' to decide whether lblOhmsNote is shown. The space also gives a double space before
            ' "Range" in the caption.
            title = "Ohms "
            ' Setting SelectedIndex raises SelectedIndexChanged, and the event runs while
            ' Globals.loading is True. The combo must hold at least 38 items, or the assignment
            ' throws ArgumentOutOfRangeException.
            CboPVUnits.SelectedIndex = 37 'ohms

            'configure the drop down lists 
            Panel_sensor_b.Visible = False
            ' Single-input branches (codes 0 to 4 and the Else) hide every sensor B control. The
            ' sensor A fail controls are shown in every branch.
            SensorB.Visible = False
            lblSensorB.Visible = False
            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True
            ' Each branch calls this after it has set CboPVUnits.SelectedIndex, so the call sees
            ' the branch's own units entry. lblPVUnits later shows PV_units as it stands after
            ' this call.
            get_PV_units()

        ElseIf hart_device_block_comms.hart_int(5) = 1 Then
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            ' Slide wire inputs are labelled in percent, so the range label reads, for example,
            ' "(0.0 to 100.0) %".
            profile_input_Units = "%"

            ' Slide wire limits come from index 1, the only branch that reads that slot.
            profile_in_min = min_process(1)
            profile_in_max = max_process(1)


            defined_range_min = min_process(1)
            defined_range_max = max_process(1)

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

            ' This is the one place the slide wire warning is switched on. The opening reset hides
            ' it again on the next call for any other code.
            lblSlidewireWarning.Visible = True
            ' Index 57 requires the PV units combo to hold at least 58 entries. A shorter list
            ' would make this assignment throw.
            CboPVUnits.SelectedIndex = 57 'slidewire

            'configure the drop down lists 
            Panel_sensor_b.Visible = False
            SensorB.Visible = False
            lblSensorB.Visible = False
            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True
            get_PV_units()

        ElseIf hart_device_block_comms.hart_int(5) = 2 Then
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            ' The plain mV branch uses index 2 limits directly. Codes 5 to 9 reuse the same index
            ' but derive their limits differently.
            profile_input_Units = "mV"

            ' The plain mV branch reads index 2 limits directly, so its input range equals the
            ' defined range.
            profile_in_min = min_process(2)
            profile_in_max = max_process(2)


            defined_range_min = min_process(2)
            defined_range_max = max_process(2)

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
            CboPVUnits.SelectedIndex = 36 'mV

            'configure the drop down lists 
            Panel_sensor_b.Visible = False
            SensorB.Visible = False
            lblSensorB.Visible = False
            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True
            get_PV_units()

        ElseIf hart_device_block_comms.hart_int(5) = 3 Then
            'TC
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            ' The TC branches, code 3 and codes 10 to 15, are the ones that show the thermocouple
            ' selection panel.
            Panel_TC_Select.Visible = True
            ' All TC branches label the input "Deg C" with a space. Codes 19, 20 and the Else use
            ' "DegC" instead, and that text is shown as it stands in both unit labels.
            profile_input_Units = "Deg C"


            profile_in_min = min_process(3)
            profile_in_max = max_process(3)


            defined_range_min = min_process(3)
            defined_range_max = max_process(3)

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

            ' ReadOnly on a NumericUpDown only blocks typing. The up/down buttons and arrow keys
            ' can still change the value. Increment = 0 makes those steps do nothing, and the grey
            ' background marks the box as fixed. The TC and RTD branches lock the outputs this
            ' way. The ohms, slide wire and mV branches 0, 1, 2 and 5 to 9 unlock them with
            ' Increment 1 and a white background.
            ProfileOutLo.ReadOnly = True
            ProfileOutHi.ReadOnly = True

            ProfileOutLo.Increment = 0
            ProfileOutHi.Increment = 0

            ProfileOutLo.BackColor = Color.LightGray
            ProfileOutHi.BackColor = Color.LightGray

            ' For temperature inputs the wizard depends on config_input_byte(1) of the shared
            ' profile config. A value of 1 shows the panel and its label, and any other value
            ' hides both.
            If Globals.HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then
                PanelTempWizard.Visible = True
                LblTempWizard.Visible = True
            Else
                PanelTempWizard.Visible = False
                LblTempWizard.Visible = False
            End If

            ' The title comes from the shared TC config rather than a literal. Unless that string
            ' is exactly "Ohms ", lblOhmsNote stays hidden and the caption begins with whatever
            ' the config title holds.
            title = Globals.HART_TC_CONFIG.title
            'configure the drop down lists 

            CboPVUnits.SelectedIndex = 32 '"Deg C"

            Panel_sensor_b.Visible = False
            SensorB.Visible = False
            lblSensorB.Visible = False
            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True
            get_PV_units()

        ElseIf hart_device_block_comms.hart_int(5) = 4 Then
            'RTD single sensor
            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = True
            Panel_Res_wires.Visible = True
            Panel_TC_Select.Visible = False
            profile_input_Units = "Deg C"
            ' RTD limits come from index 4, shared with codes 16 to 20 and the Else.
            profile_in_min = min_process(4)
            profile_in_max = max_process(4)


            defined_range_min = min_process(4)
            defined_range_max = max_process(4)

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

            If Globals.HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then
                PanelTempWizard.Visible = True
                LblTempWizard.Visible = True
            Else
                PanelTempWizard.Visible = False
                LblTempWizard.Visible = False
            End If

            ' RTD branches take their caption prefix from the shared RTD config title.
            title = Globals.HART_RTD_CONFIG.title
            'configure the drop down lists 

            CboPVUnits.SelectedIndex = 32 '"Deg C"

            Panel_sensor_b.Visible = False
            SensorB.Visible = False
            lblSensorB.Visible = False
            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True
            get_PV_units()

        ElseIf hart_device_block_comms.hart_int(5) = 5 Then
            'MV one sensor average

            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "mV"

            ' This averages index 2 with itself, so the result equals the index 2 limit. For a min
            ' of -10 and a max of 100: (-10 + -10) / 2.0 = -10 and (100 + 100) / 2.0 = 100. The
            ' division runs in Double before CDec converts the result back.
            profile_in_min = CDec((min_process(2) + min_process(2)) / 2.0)
            profile_in_max = CDec((max_process(2) + max_process(2)) / 2.0)

            ' In the derived branches the defined range is copied from the profile input range.
            ' The caption and the profile label therefore show the same numbers.
            defined_range_min = profile_in_min
            defined_range_max = profile_in_max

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
            CboPVUnits.SelectedIndex = 36 'mV
            'configure the drop down lists 
            Panel_sensor_b.Visible = True
            'sensor A Drop down list
            SensorB.Visible = True
            lblSensorB.Visible = True
            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True
            get_PV_units()

        ElseIf hart_device_block_comms.hart_int(5) = 6 Then

            'MV one sensor use lower limit
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "mV"

            ' This doubles each index 2 limit. For a min of -10 and a max of 100, the input range
            ' becomes -20 to 200, and both the input boxes and the caption use these doubled
            ' values.
            profile_in_min = (min_process(2) + min_process(2))
            profile_in_max = (max_process(2) + max_process(2))

            defined_range_min = profile_in_min
            defined_range_max = profile_in_max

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
            CboPVUnits.SelectedIndex = 36 'mV

            Panel_sensor_b.Visible = True
            'sensor A 
            SensorB.Visible = True
            lblSensorB.Visible = True
            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True
            get_PV_units()

        ElseIf hart_device_block_comms.hart_int(5) = 7 Then

            'MV one sensor Low minus upper

            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "mV"

            ' Each limit is the difference of the opposite limits, which gives a range symmetric
            ' about zero. For a min of -10 and a max of 100: -10 - 100 = -110 and 100 - (-10) =
            ' 110. If min_process(2) is above max_process(2), profile_in_min ends up positive and
            ' above profile_in_max.
            profile_in_min = (min_process(2) - max_process(2))
            profile_in_max = (max_process(2) - min_process(2))

            defined_range_min = profile_in_min
            defined_range_max = profile_in_max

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
            CboPVUnits.SelectedIndex = 36 'mV

            Panel_sensor_b.Visible = True
            'sensor A 
            SensorB.Visible = True
            lblSensorB.Visible = True
            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True
            get_PV_units()

        ElseIf hart_device_block_comms.hart_int(5) = 8 Then

            'MV dual Sensor 1

            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "mV"

            ' Code 8 takes the index 2 limits unchanged, the same as code 2. It differs from code
            ' 2 only in showing the sensor B controls.
            profile_in_min = (min_process(2))
            profile_in_max = (max_process(2))

            defined_range_min = profile_in_min
            defined_range_max = profile_in_max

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
            CboPVUnits.SelectedIndex = 36 'mV

            Panel_sensor_b.Visible = True
            'sensor A 
            SensorB.Visible = True
            lblSensorB.Visible = True

            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True
            get_PV_units()

        ElseIf hart_device_block_comms.hart_int(5) = 9 Then

            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "mV"

            ' Code 9 sets every control exactly as code 8 does.
            profile_in_min = (min_process(2))
            profile_in_max = (max_process(2))

            defined_range_min = profile_in_min
            defined_range_max = profile_in_max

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
            CboPVUnits.SelectedIndex = 36 'mV

            'configure the drop down lists 
            Panel_sensor_b.Visible = True
            'sensor A 
            SensorB.Visible = True
            lblSensorB.Visible = True
            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True
            get_PV_units()

        ElseIf hart_device_block_comms.hart_int(5) = 10 Then
            'TC dual Sensor 1

            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            ' Code 10 keeps the single TC limits from index 3. Unlike code 3, it shows the sensor
            ' B controls.
            Panel_TC_Select.Visible = True
            profile_input_Units = "Deg C"

            profile_in_min = min_process(3)
            profile_in_max = max_process(3)

            defined_range_min = profile_in_min
            defined_range_max = profile_in_max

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

            ' All TC and RTD branches, including this one, lock the output boxes with Increment 0
            ' and a grey background.
            ProfileOutLo.ReadOnly = True
            ProfileOutHi.ReadOnly = True
            ProfileOutLo.Increment = 0
            ProfileOutHi.Increment = 0

            ProfileOutLo.BackColor = Color.LightGray
            ProfileOutHi.BackColor = Color.LightGray

            If Globals.HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then
                PanelTempWizard.Visible = True
                LblTempWizard.Visible = True
            Else
                PanelTempWizard.Visible = False
                LblTempWizard.Visible = False
            End If

            ' Here the units entry is selected before the title is set, the reverse of the single
            ' TC branch. Nothing between the two reads title, so the order has no effect on the
            ' result.
            CboPVUnits.SelectedIndex = 32 '"Deg C"
            Panel_sensor_b.Visible = True
            'sensor A 
            SensorB.Visible = True
            lblSensorB.Visible = True
            title = Globals.HART_TC_CONFIG.title
            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True
            get_PV_units()

        ElseIf hart_device_block_comms.hart_int(5) = 11 Then
            'TC dual average
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True
            profile_input_Units = "Deg C"

            ' This averages index 3 with itself, so it returns the index 3 limits. For -200 and
            ' 1300 the result is (-200 + -200) / 2.0 = -200 and (1300 + 1300) / 2.0 = 1300,
            ' converted back to Decimal with CDec.
            profile_in_min = CDec((min_process(3) + min_process(3)) / 2.0)
            profile_in_max = CDec((max_process(3) + max_process(3)) / 2.0)

            defined_range_min = profile_in_min
            defined_range_max = profile_in_max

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

            If Globals.HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then
                PanelTempWizard.Visible = True
                LblTempWizard.Visible = True
            Else
                PanelTempWizard.Visible = False
                LblTempWizard.Visible = False

            End If


            title = Globals.HART_TC_CONFIG.title


            CboPVUnits.SelectedIndex = 32 '"Deg C"

            'configure the drop down lists 
            Panel_sensor_b.Visible = True
            'sensor A Drop down list
            SensorB.Visible = True
            lblSensorB.Visible = True
            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True
            get_PV_units()

        ElseIf hart_device_block_comms.hart_int(5) = 12 Then
            'TC dual use lower value

            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True
            profile_input_Units = "Deg C"

            ' This doubles each index 3 limit. For -200 and 1300 the input boxes span -400 to
            ' 2600, and the caption shows "(-400.0 to 2600.0)".
            profile_in_min = (min_process(3) + min_process(3))
            profile_in_max = (max_process(3) + max_process(3))

            defined_range_min = profile_in_min
            defined_range_max = profile_in_max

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


            If Globals.HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then
                PanelTempWizard.Visible = True
                LblTempWizard.Visible = True
            Else
                PanelTempWizard.Visible = False
                LblTempWizard.Visible = False
            End If

            title = Globals.HART_TC_CONFIG.title

            CboPVUnits.SelectedIndex = 32 '"Deg C"

            'configure the drop down lists 
            Panel_sensor_b.Visible = True
            'sensor A Drop down list
            SensorB.Visible = True
            lblSensorB.Visible = True
            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True
            get_PV_units()

        ElseIf hart_device_block_comms.hart_int(5) = 13 Then
            'TC dual low - high

            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True
            profile_input_Units = "Deg C"

            ' The range is the differences of the index 3 limits. For -200 and 1300: -200 - 1300 =
            ' -1500 and 1300 - (-200) = 1500, so the input boxes span -1500 to 1500.
            profile_in_min = (min_process(3) - max_process(3))
            profile_in_max = (max_process(3) - min_process(3))

            defined_range_min = profile_in_min
            defined_range_max = profile_in_max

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

            If Globals.HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then
                PanelTempWizard.Visible = True
                LblTempWizard.Visible = True
            Else
                PanelTempWizard.Visible = False
                LblTempWizard.Visible = False
            End If

            title = Globals.HART_TC_CONFIG.title

            'configure the drop down lists 
            CboPVUnits.SelectedIndex = 32 '"Deg C"
            Panel_sensor_b.Visible = True
            'sensor A Drop down list
            SensorB.Visible = True
            lblSensorB.Visible = True
            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True
            get_PV_units()

        ElseIf hart_device_block_comms.hart_int(5) = 14 Then 'tc

            'TC Both Sensor 1 only

            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True
            profile_input_Units = "Deg C"

            ' Codes 14 and 15 both take the plain index 3 limits. They set every control
            ' identically and differ from code 10 only in code value.
            profile_in_min = min_process(3)
            profile_in_max = max_process(3)

            defined_range_min = profile_in_min
            defined_range_max = profile_in_max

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


            If Globals.HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then
                PanelTempWizard.Visible = True
                LblTempWizard.Visible = True
            Else
                PanelTempWizard.Visible = False
                LblTempWizard.Visible = False
            End If

            title = Globals.HART_TC_CONFIG.title

            CboPVUnits.SelectedIndex = 32 '"Deg C"

            'configure the drop down lists 
            Panel_sensor_b.Visible = True
            'sensor A Drop down list
            SensorB.Visible = True
            lblSensorB.Visible = True
            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True
            get_PV_units()

        ElseIf hart_device_block_comms.hart_int(5) = 15 Then 'tc

            'TC Both Sensor 2 only

            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True
            profile_input_Units = "Deg C"

            ' Identical to code 14 in every assignment.
            profile_in_min = min_process(3)
            profile_in_max = max_process(3)

            defined_range_min = profile_in_min
            defined_range_max = profile_in_max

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


            If Globals.HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then
                PanelTempWizard.Visible = True
                LblTempWizard.Visible = True
            Else
                PanelTempWizard.Visible = False
                LblTempWizard.Visible = False
            End If

            title = Globals.HART_TC_CONFIG.title

            CboPVUnits.SelectedIndex = 32 '"Deg C"

            'configure the drop down lists 
            Panel_sensor_b.Visible = True
            'sensor A Drop down list
            SensorB.Visible = True
            lblSensorB.Visible = True
            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True
            get_PV_units()


        ElseIf hart_device_block_comms.hart_int(5) = 16 Then
            'RTD dual average

            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "Deg C"

            ' This averages index 4 with itself, so it returns the index 4 limits unchanged. For 0
            ' and 400: (0 + 0) / 2.0 = 0 and (400 + 400) / 2.0 = 400.
            profile_in_min = CDec((min_process(4) + min_process(4)) / 2.0)
            profile_in_max = CDec((max_process(4) + max_process(4)) / 2.0)

            defined_range_min = profile_in_min
            defined_range_max = profile_in_max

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

            If Globals.HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then
                PanelTempWizard.Visible = True
                LblTempWizard.Visible = True
            Else
                PanelTempWizard.Visible = False
                LblTempWizard.Visible = False
            End If


            CboPVUnits.SelectedIndex = 32 '"Deg C"

            'configure the drop down lists 
            Panel_sensor_b.Visible = True
            'sensor A Drop down list
            SensorB.Visible = True
            lblSensorB.Visible = True
            ' The title is assigned after the sensor B controls here. Nothing in between reads
            ' title, so the caption still uses the RTD config title.
            title = Globals.HART_RTD_CONFIG.title
            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True
            get_PV_units()

        ElseIf hart_device_block_comms.hart_int(5) = 17 Then
            'RTD dual use lower

            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "Deg C"

            ' This doubles each index 4 limit. For 0 and 400 the input range becomes 0 to 800.
            profile_in_min = (min_process(4) + min_process(4))
            profile_in_max = (max_process(4) + max_process(4))

            defined_range_min = profile_in_min
            defined_range_max = profile_in_max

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

            If Globals.HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then
                PanelTempWizard.Visible = True
                LblTempWizard.Visible = True
            Else
                PanelTempWizard.Visible = False
                LblTempWizard.Visible = False
            End If


            CboPVUnits.SelectedIndex = 32 '"Deg C"

            'configure the drop down lists 
            Panel_sensor_b.Visible = True
            'sensor A Drop down list
            SensorB.Visible = True
            lblSensorB.Visible = True
            title = Globals.HART_RTD_CONFIG.title
            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True
            get_PV_units()

        ElseIf hart_device_block_comms.hart_int(5) = 18 Then
            'RTD dual low - high

            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "Deg C"

            ' The range is the differences of the index 4 limits. For 0 and 400: 0 - 400 = -400
            ' and 400 - 0 = 400, so the range spans -400 to 400.
            profile_in_min = (min_process(4) - max_process(4))
            profile_in_max = (max_process(4) - min_process(4))

            defined_range_min = profile_in_min
            defined_range_max = profile_in_max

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

            If Globals.HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then
                PanelTempWizard.Visible = True
                LblTempWizard.Visible = True
            Else
                PanelTempWizard.Visible = False
                LblTempWizard.Visible = False
            End If


            title = Globals.HART_RTD_CONFIG.title

            CboPVUnits.SelectedIndex = 32 '"Deg C"

            'configure the drop down lists 
            Panel_sensor_b.Visible = True
            'sensor A Drop down list
            SensorB.Visible = True
            lblSensorB.Visible = True

            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True
            get_PV_units()

        ElseIf hart_device_block_comms.hart_int(5) = 19 Then 'rtd

            'RTD dual both sensor 1 only 

            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            ' This unit text has no space, unlike the "Deg C" used by codes 3, 4 and 10 to 18.
            ' LblProfileInUnits and the profile range label show it exactly as written.
            profile_input_Units = "DegC"

            profile_in_min = min_process(4)
            profile_in_max = max_process(4)

            defined_range_min = profile_in_min
            defined_range_max = profile_in_max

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


            If Globals.HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then
                PanelTempWizard.Visible = True
                LblTempWizard.Visible = True
            Else
                PanelTempWizard.Visible = False
                LblTempWizard.Visible = False
            End If

            title = Globals.HART_RTD_CONFIG.title

            CboPVUnits.SelectedIndex = 32 '"Deg C"

            'configure the drop down lists 
            Panel_sensor_b.Visible = True
            'sensor A Drop down list
            SensorB.Visible = True
            lblSensorB.Visible = True
            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True
            get_PV_units()

        ElseIf hart_device_block_comms.hart_int(5) = 20 Then
            'RTD dual both sensor 2 only

            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "DegC"

            ' Code 20 sets every control the same way as code 19.
            profile_in_min = min_process(4)
            profile_in_max = max_process(4)

            defined_range_min = profile_in_min
            defined_range_max = profile_in_max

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

            If Globals.HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then
                PanelTempWizard.Visible = True
                LblTempWizard.Visible = True
            Else
                PanelTempWizard.Visible = False
                LblTempWizard.Visible = False
            End If

            title = Globals.HART_RTD_CONFIG.title
            CboPVUnits.SelectedIndex = 32 '"Deg C"

            'configure the drop down lists 
            Panel_sensor_b.Visible = True
            'sensor A Drop down list
            SensorB.Visible = True
            lblSensorB.Visible = True
            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True
            get_PV_units()

        Else

            ' The Else handles any code not matched above. It builds a single RTD setup with index
            ' 4 limits, both RTD panels, locked outputs and sensor B hidden. It is the same as
            ' code 4 except that the unit text is "DegC".
            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = True
            Panel_TC_Select.Visible = False
            profile_input_Units = "DegC"

            profile_in_min = min_process(4)
            profile_in_max = max_process(4)

            defined_range_min = min_process(4)
            defined_range_max = max_process(4)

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

            If Globals.HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then
                PanelTempWizard.Visible = True
                LblTempWizard.Visible = True
            Else
                PanelTempWizard.Visible = False
                LblTempWizard.Visible = False
            End If

            title = Globals.HART_RTD_CONFIG.title

            CboPVUnits.SelectedIndex = 32 '"Deg C"

            'configure the drop down lists 
            Panel_sensor_b.Visible = False
            'sensor A Drop down list
            SensorB.Visible = False
            lblSensorB.Visible = False
            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True
            get_PV_units()
        End If


        'sets the range items for the profile and process data
        LblProfileInUnits.Text = profile_input_Units
        ' The output bounds are reapplied after the branch. Any edit to a branch's output bounds
        ' is overwritten here, so the final output window is always ±1,000,000,000.
        ProfileOutLo.Maximum = 1000000000
        ProfileOutLo.Minimum = -1000000000
        ProfileOutHi.Maximum = 1000000000
        ProfileOutHi.Minimum = -1000000000

        ' Loading is cleared before the range list, captions, PV units label and
        ' calculate_lin_profile are updated. Handlers triggered by those steps run with loading
        ' False.
        Globals.loading = False

        ' Clearing first means the list holds exactly one caption after every call, never a
        ' leftover from an earlier input type.
        lblSensor_Range.Items.Clear()

        ' Both paths add the same caption text. Only the ohms note visibility differs, and it is
        ' shown solely when title is exactly "Ohms ", which only branch 0 sets.
        If title = "Ohms " Then
            ' Format with "###0.0" always gives one decimal and at least one integer digit. With
            ' title "Ohms ", a min of 0 and a max of 400, this adds "Ohms  Range (0.0 to 400.0)".
            ' A value such as 1234.56 is shown as 1234.6.
            lblSensor_Range.Items.Add(title + " Range (" + Format(defined_range_min, "###0.0") + " to " + Format(defined_range_max, "###0.0") + ")")
            lblOhmsNote.Visible = True

        Else
            lblSensor_Range.Items.Add(title + " Range (" + Format(defined_range_min, "###0.0") + " to " + Format(defined_range_max, "###0.0") + ")")
            lblOhmsNote.Visible = False
        End If

        ' The same caption is kept in sensor_rangeText for use outside this routine. For code 2
        ' with limits -10 and 100, it holds "mV  Range (-10.0 to 100.0)".
        sensor_rangeText = title + " Range (" + Format(defined_range_min, "###0.0") + " to " + Format(defined_range_max, "###0.0") + ")"

        ' The label is built from the profile limits, not from the current box values. For code 7
        ' with index 2 limits -10 and 100, it reads "(-110.0 to 110.0) mV".
        Lbl_Profile_in_Range.Text = "(" + Format(profile_in_min, "###0.0") + " to " + Format(profile_in_max, "###0.0") + ") " + profile_input_Units
        ' The output range label copies the input label text. It always shows the input limits,
        ' even though the output boxes allow ±1,000,000,000.
        Lbl_Profile_out_Range.Text = Lbl_Profile_in_Range.Text

        ' The PV units label shows PV_units after the branch's get_PV_units call has run.
        lblPVUnits.Text = PV_units

        ' The profile calculation is the last step, so it runs only after every box, label and
        ' units entry has its new value for this input type.
        calculate_lin_profile()
        ' gridLoad drops only after the calculation returns. The whole rebuild, including
        ' calculate_lin_profile, therefore runs with gridLoad True.
        gridLoad = False

    End Sub


End Class
