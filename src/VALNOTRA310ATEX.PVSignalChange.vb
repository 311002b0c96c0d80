' Reconfigures the profile editor on VALNOTRA310ATEX when the primary-variable signal type
' changes, driven entirely by the code in hart_device_block_comms.hart_int(5). A single Select
' Case picks the input range for each code from min_process and max_process: as a single range,
' averaged back to itself, doubled for a sum, or mirrored about zero for a difference. Each branch
' then resets both profile endpoints to an identity mapping, locks or unlocks the output
' endpoints, shows the matching sensor panels, selects a unit entry and calls get_PV_units. After
' the branch the method writes the range text into lblSensor_Range, sensor_rangeText and the two
' range labels, and finally calls calculate_lin_profile. The flags gridLoad and Globals.loading,
' shared with the rest of the form, are raised at the start and lowered in a fixed order around
' these steps.
Imports System.IO
Imports System.IO.Ports
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.Drawing.Printing
Imports System.ComponentModel

'This VALNOTRA310ATEX file contains the code decalrations
Partial Public Class VALNOTRA310ATEX
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Rebuilds the profile and sensor controls for the signal type in
    ''' hart_device_block_comms.hart_int(5). gridLoad stays True until the last line and
    ''' Globals.loading stays True until the range text is built, so the limits, values and unit
    ''' choices below are all in place before calculate_lin_profile runs.
    ''' </summary>
    Private Sub update_for_PV_signal_change()

        gridLoad = True ' first set this to stop abuse of updating the calc'd fields during modification of the profiler

        ' Called first, while gridLoad is already True and before any control limit, value or
        ' panel below is changed.
        clear_process_data()
        ' Puts both input endpoints on a wide common window of -2000 to 12000 before the branch
        ' runs. Every branch, Case Else included, replaces these limits with its own
        ' profile_in_min and profile_in_max, so this window only holds until the Select Case.
        ProfileInLo.Minimum = -2000
        ProfileInLo.Maximum = 12000
        ProfileInHi.Minimum = -2000
        ProfileInHi.Maximum = 12000

        ' Output endpoints get limits of plus or minus one billion, wide enough for the branches
        ' to copy any input endpoint into them. Assigning a NumericUpDown Value outside its
        ' Minimum to Maximum throws ArgumentOutOfRangeException, so the input ranges read from
        ' min_process and max_process must stay inside these limits.
        ProfileOutLo.Maximum = 1000000000
        ProfileOutLo.Minimum = -1000000000

        ProfileOutHi.Maximum = 1000000000
        ProfileOutHi.Minimum = -1000000000


        ' PV range goes back to 0 to 100 for every signal type before the branch runs; no branch
        ' changes it again.
        PVLow.Value = 0
        PVHigh.Value = 100
        Globals.loading = True
        ' Hidden for every type here and shown again only by case 1, so switching away from the
        ' slide-wire type always clears the warning.
        lblSlidewireWarning.Visible = False
        ' temp_low and temp_high carry the sensor range into the text built after the Select Case.
        ' In every branch they end up equal to profile_in_min and profile_in_max, whether copied
        ' from those fields or read from the same array entries.
        Dim temp_low As Decimal
        Dim temp_high As Decimal

        ' Codes 0 to 20 each have their own branch. Any other value, negative ones included, falls
        ' to Case Else, which sets up a single RTD layout with sensor B hidden.
        Select Case hart_device_block_comms.hart_int(5)
            Case 0 '0 - Ohms (Single)
                ' Resistance input shows only the wire-count panel among the three sensor-setup
                ' panels; the RTD/ohms selection and thermocouple panels stay hidden.
                Panel_RTD_Ohms_Select.Visible = False
                Panel_Res_wires.Visible = True
                Panel_Res_wires.Visible = True
                Panel_TC_Select.Visible = False
                profile_input_Units = "ohms"
                ' Entry 0 of min_process and max_process gives the resistance range. The slide
                ' wire reads entry 1, all mV codes entry 2, all thermocouple codes entry 3, and
                ' all RTD codes and Case Else entry 4.
                profile_in_min = min_process(0)
                profile_in_max = max_process(0)
                temp_low = min_process(0)
                temp_high = max_process(0)

                ' On each endpoint Minimum is set before Maximum. A NumericUpDown raises Maximum
                ' when a new Minimum exceeds it, lowers Minimum when a new Maximum falls below it,
                ' and pulls its Value into the new range, so these four assignments do not throw.
                ProfileInLo.Minimum = profile_in_min
                ProfileInLo.Maximum = profile_in_max
                ProfileInHi.Minimum = profile_in_min
                ProfileInHi.Maximum = profile_in_max

                ProfileOutLo.Minimum = -1000000000
                ProfileOutLo.Maximum = 1000000000
                ProfileOutHi.Minimum = -1000000000
                ProfileOutHi.Maximum = 1000000000


                ' Both endpoint pairs start as an identity map, with output low equal to input low
                ' and output high equal to input high. For example, input limits of 10 to 400 give
                ' a profile running from (10, 10) to (400, 400). The input limits were just set to
                ' these same numbers, so the input Values are always in range.
                ProfileInLo.Value = profile_in_min
                ProfileOutLo.Value = profile_in_min
                ProfileInHi.Value = profile_in_max
                ProfileOutHi.Value = profile_in_max
                ' Output endpoints stay editable for this type, stepping by 1 and drawn white, so
                ' the user can map the resistance span onto any output scale. The temperature
                ' codes lock them instead.
                ProfileOutLo.ReadOnly = False
                ProfileOutHi.ReadOnly = False
                ProfileOutLo.Increment = 1
                ProfileOutHi.Increment = 1
                ProfileOutLo.BackColor = System.Drawing.Color.White
                ProfileOutHi.BackColor = System.Drawing.Color.White
                ' The temperature wizard is hidden for resistance input, whatever
                ' config_input_byte(1) holds.
                PanelTempWizard.Visible = False
                LblTempWizard.Visible = False
                'fix to make Titles show up like other PV's
                title = "Ohms "
                ' SelectedIndex is a position in CboPVUnits' item list, so the items must stay in
                ' the order this method expects. An index past the last item throws
                ' ArgumentOutOfRangeException. Setting it raises SelectedIndexChanged while
                ' Globals.loading is still True.
                CboPVUnits.SelectedIndex = 37
                ' Sensor B controls are hidden for this single-input type. The sensor A fail
                ' controls, set next, are shown in every branch.
                Panel_sensor_b.Visible = False
                SensorB.Visible = False
                lblSensorB.Visible = False
                SensorAFailLabel.Visible = True
                SensorA_Fail.Visible = True
                ' Each branch calls get_PV_units as its last step, after CboPVUnits.SelectedIndex
                ' has been set and while Globals.loading is still True.
                get_PV_units()

            Case 1 ' single Pot'

                ' Slide-wire input uses none of the three sensor-setup panels.
                Panel_RTD_Ohms_Select.Visible = False
                Panel_Res_wires.Visible = False
                Panel_TC_Select.Visible = False
                ' Input is in percent, ranged from entry 1 of min_process and max_process.
                profile_input_Units = "%"
                profile_in_min = min_process(1)
                profile_in_max = max_process(1)
                temp_low = min_process(1)
                temp_high = max_process(1)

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
                ' As with resistance and mV, the output endpoints stay editable with a step of 1
                ' and a white background.
                ProfileOutLo.ReadOnly = False
                ProfileOutHi.ReadOnly = False
                ProfileOutLo.Increment = 1
                ProfileOutHi.Increment = 1
                ProfileOutLo.BackColor = System.Drawing.Color.White
                ProfileOutHi.BackColor = System.Drawing.Color.White
                PanelTempWizard.Visible = False
                LblTempWizard.Visible = False
                title = "Slide Wire "
                ' Only this branch shows the slide-wire warning; it was hidden for all types
                ' before the Select Case.
                lblSlidewireWarning.Visible = True
                'fix to match firmware titles
                CboPVUnits.SelectedIndex = 57
                Panel_sensor_b.Visible = False
                SensorB.Visible = False
                lblSensorB.Visible = False
                SensorAFailLabel.Visible = True
                SensorA_Fail.Visible = True
                get_PV_units()

            Case 2 'mV single  2secondary_sensor

                ' Single mV input shows no sensor-setup panel and reads its range from entry 2 of
                ' the process arrays.
                Panel_RTD_Ohms_Select.Visible = False
                Panel_Res_wires.Visible = False
                Panel_TC_Select.Visible = False
                profile_input_Units = "mV"
                profile_in_min = min_process(2)
                profile_in_max = max_process(2)
                temp_low = min_process(2)
                temp_high = max_process(2)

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
                ' Every mV code keeps the output endpoints editable, so a mV span can be mapped to
                ' any output scale inside plus or minus one billion.
                ProfileOutLo.ReadOnly = False
                ProfileOutHi.ReadOnly = False
                ProfileOutLo.Increment = 1
                ProfileOutHi.Increment = 1
                ProfileOutLo.BackColor = System.Drawing.Color.White
                ProfileOutHi.BackColor = System.Drawing.Color.White
                PanelTempWizard.Visible = False
                LblTempWizard.Visible = False
                title = "mV "

                ' Index 36 is shared by every mV code, that is 2 and 5 to 9.
                CboPVUnits.SelectedIndex = 36
                ' Among the mV codes only 2 hides sensor B; codes 5 to 9 show it.
                Panel_sensor_b.Visible = False
                SensorB.Visible = False
                lblSensorB.Visible = False
                SensorAFailLabel.Visible = True
                SensorA_Fail.Visible = True
                get_PV_units()

            Case 3 'single TC  xsecondary_sensor
                'Ok
                Panel_RTD_Ohms_Select.Visible = False
                Panel_Res_wires.Visible = False
                ' Thermocouple layout: only the thermocouple panel is shown, and the input is
                ' labelled Deg C with its range taken from entry 3.
                Panel_TC_Select.Visible = True
                profile_input_Units = "Deg C"
                profile_in_min = min_process(3)
                profile_in_max = max_process(3)
                temp_low = min_process(3)
                temp_high = max_process(3)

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
                ' Output endpoints are locked for temperature types. ReadOnly stops typing, an
                ' Increment of 0 makes the spin arrows leave the value unchanged, and the grey
                ' background marks them as fixed. They keep the identity values just assigned, so
                ' the output span equals the input span.
                ProfileOutLo.ReadOnly = True
                ProfileOutHi.ReadOnly = True
                ProfileOutLo.Increment = 0
                ProfileOutHi.Increment = 0
                ProfileOutLo.BackColor = System.Drawing.Color.LightGray
                ProfileOutHi.BackColor = System.Drawing.Color.LightGray
                ' The wizard pair is shown only when config_input_byte(1) is exactly 1; any other
                ' value hides both. Every thermocouple and RTD branch, Case Else included, repeats
                ' this same test.
                If Globals.HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then ' This will require a pv value as degC or degf 
                    PanelTempWizard.Visible = True
                    LblTempWizard.Visible = True
                Else
                    PanelTempWizard.Visible = False
                    LblTempWizard.Visible = False
                End If
                ' Title is read from the thermocouple configuration instead of a fixed string, so
                ' the range text shows whatever that configuration holds when this method runs.
                title = Globals.HART_TC_CONFIG.title
                ' Index 32 is used by every thermocouple and RTD code and by Case Else.
                CboPVUnits.SelectedIndex = 32
                Panel_sensor_b.Visible = False
                SensorB.Visible = False
                lblSensorB.Visible = False
                SensorAFailLabel.Visible = True
                SensorA_Fail.Visible = True
                get_PV_units()

            Case 4
                ' Code 4 shows the RTD/ohms selection panel together with the wire-count panel.
                ' Codes 16 to 20 show the selection panel without the wire-count panel, and Case
                ' Else shows both, as here.
                Panel_RTD_Ohms_Select.Visible = True
                Panel_Res_wires.Visible = True
                Panel_Res_wires.Visible = True
                Panel_TC_Select.Visible = False
                'fix to match Hart Comm tool
                profile_input_Units = "Deg C"
                ' Entry 4 of the process arrays supplies the RTD range, here and in every later
                ' RTD branch.
                profile_in_min = min_process(4)
                profile_in_max = max_process(4)
                temp_low = min_process(4)
                temp_high = max_process(4)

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
                ' Output endpoints are locked to the input values, the same as for thermocouples.
                ProfileOutLo.ReadOnly = True
                ProfileOutHi.ReadOnly = True
                ProfileOutLo.Increment = 0
                ProfileOutHi.Increment = 0
                ProfileOutLo.BackColor = System.Drawing.Color.LightGray
                ProfileOutHi.BackColor = System.Drawing.Color.LightGray
                ' Same wizard rule as the thermocouple branches: shown only when
                ' config_input_byte(1) equals 1.
                If Globals.HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then
                    PanelTempWizard.Visible = True
                    LblTempWizard.Visible = True
                Else
                    PanelTempWizard.Visible = False
                    LblTempWizard.Visible = False
                End If
                ' Title comes from the RTD configuration, which codes 16 to 20 and Case Else also
                ' use.
                title = Globals.HART_RTD_CONFIG.title
                CboPVUnits.SelectedIndex = 32
                ' Sensor B stays hidden for this single RTD code.
                Panel_sensor_b.Visible = False
                SensorB.Visible = False
                lblSensorB.Visible = False
                SensorAFailLabel.Visible = True
                SensorA_Fail.Visible = True
                get_PV_units()


            Case 5 'Dif, Mv Single

                ' Code 5 shows the sensor B controls further down, but still reads its input range
                ' from entry 2.
                Panel_RTD_Ohms_Select.Visible = False
                Panel_Res_wires.Visible = False
                Panel_TC_Select.Visible = False
                profile_input_Units = "mV"
                ' Averaging an entry with itself leaves it unchanged. With min_process(2) = -10
                ' and max_process(2) = 100, the range is (-10 + -10) / 2.0 = -10 to (100 + 100) /
                ' 2.0 = 100, identical to the single mV range.
                profile_in_min = (min_process(2) + min_process(2)) / 2.0
                profile_in_max = (max_process(2) + max_process(2)) / 2.0
                temp_low = profile_in_min
                temp_high = profile_in_max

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
                ProfileOutLo.BackColor = System.Drawing.Color.White
                ProfileOutHi.BackColor = System.Drawing.Color.White
                PanelTempWizard.Visible = False
                LblTempWizard.Visible = False
                title = "mV "
                CboPVUnits.SelectedIndex = 36
                ' Sensor B controls are shown for every code from 5 to 20 and hidden for codes 0
                ' to 4 and Case Else.
                Panel_sensor_b.Visible = True
                SensorB.Visible = True
                lblSensorB.Visible = True
                SensorAFailLabel.Visible = True
                SensorA_Fail.Visible = True
                get_PV_units()

            Case 6 'Dif, mV Dual

                Panel_RTD_Ohms_Select.Visible = False
                Panel_Res_wires.Visible = False
                Panel_TC_Select.Visible = False
                profile_input_Units = "mV"
                ' A sum of two readings spans twice the single range. With min_process(2) = -10
                ' and max_process(2) = 100 the input runs from -20 to 200, and both endpoints copy
                ' those values.
                profile_in_min = (min_process(2) + min_process(2))
                profile_in_max = (max_process(2) + max_process(2))
                temp_low = profile_in_min
                temp_high = profile_in_max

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
                ' Output stays editable, as for every mV code.
                ProfileOutLo.ReadOnly = False
                ProfileOutHi.ReadOnly = False
                ProfileOutLo.Increment = 1
                ProfileOutHi.Increment = 1
                ProfileOutLo.BackColor = System.Drawing.Color.White
                ProfileOutHi.BackColor = System.Drawing.Color.White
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


            Case 7 'single dif mV

                Panel_RTD_Ohms_Select.Visible = False
                Panel_Res_wires.Visible = False
                Panel_TC_Select.Visible = False
                profile_input_Units = "mV"
                ' The difference range pairs one reading at its minimum with the other at its
                ' maximum. With -10 and 100 it runs from -10 - 100 = -110 to 100 - (-10) = 110, so
                ' the result is always symmetric about zero.
                profile_in_min = (min_process(2) - max_process(2))
                profile_in_max = (max_process(2) - min_process(2))
                temp_low = profile_in_min
                temp_high = profile_in_max

                ProfileInLo.Minimum = profile_in_min
                ProfileInLo.Maximum = profile_in_max
                ProfileInHi.Minimum = profile_in_min
                ProfileInHi.Maximum = profile_in_max
                ProfileOutLo.Minimum = -1000000000
                ProfileOutLo.Maximum = 1000000000
                ProfileOutHi.Minimum = -1000000000
                ProfileOutHi.Maximum = 1000000000


                ' Identity endpoints start at -110 and 110 in that example, well inside the plus
                ' or minus one billion output limits.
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
                ' Same mV unit index 36 as the other mV codes, set before get_PV_units runs.
                CboPVUnits.SelectedIndex = 36
                Panel_sensor_b.Visible = True
                SensorB.Visible = True
                lblSensorB.Visible = True
                SensorAFailLabel.Visible = True
                SensorA_Fail.Visible = True
                get_PV_units()

            Case 8 'single dif mV

                Panel_RTD_Ohms_Select.Visible = False
                Panel_Res_wires.Visible = False
                Panel_TC_Select.Visible = False
                profile_input_Units = "mV"
                ' Codes 8 and 9 use the plain single mV range from entry 2 while showing sensor B.
                ' Apart from the sensor B controls, their setup matches code 2.
                profile_in_min = min_process(2)
                profile_in_max = max_process(2)
                temp_low = profile_in_min
                temp_high = profile_in_max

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

            Case 9 'single dif mV

                Panel_RTD_Ohms_Select.Visible = False
                Panel_Res_wires.Visible = False
                Panel_TC_Select.Visible = False
                profile_input_Units = "mV"
                ' Same setup as code 8 in every control and value.
                profile_in_min = min_process(2)
                profile_in_max = max_process(2)
                temp_low = profile_in_min
                temp_high = profile_in_max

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

            Case 10 'single dif TC
                'ok
                Panel_RTD_Ohms_Select.Visible = False
                Panel_Res_wires.Visible = False
                ' Codes 10 to 15 are thermocouple layouts with sensor B shown. All of them show
                ' the thermocouple panel, read entry 3 and lock the output endpoints.
                Panel_TC_Select.Visible = True
                profile_input_Units = "Deg C"
                ' Code 10 uses the plain single thermocouple range.
                profile_in_min = min_process(3)
                profile_in_max = max_process(3)
                temp_low = profile_in_min
                temp_high = profile_in_max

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
                ProfileOutLo.BackColor = System.Drawing.Color.LightGray
                ProfileOutHi.BackColor = System.Drawing.Color.LightGray

                If Globals.HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then ' This will require a pv value as degC or degf 
                    PanelTempWizard.Visible = True
                    LblTempWizard.Visible = True
                Else
                    PanelTempWizard.Visible = False
                    LblTempWizard.Visible = False
                End If
                ' The unit index is set before title here, unlike code 3. Title is read by the
                ' range text after the Select Case, so this order does not change that text.
                CboPVUnits.SelectedIndex = 32
                Panel_sensor_b.Visible = True
                SensorB.Visible = True
                lblSensorB.Visible = True

                title = Globals.HART_TC_CONFIG.title
                SensorAFailLabel.Visible = True
                SensorA_Fail.Visible = True
                get_PV_units()

            Case 11 'single average   2secondary_sensor
                'ok
                Panel_RTD_Ohms_Select.Visible = False
                Panel_Res_wires.Visible = False
                Panel_TC_Select.Visible = True
                profile_input_Units = "Deg C"
                ' Averaging two thermocouple ranges gives the single range again. With
                ' min_process(3) = -200 and max_process(3) = 1200, (-200 + -200) / 2.0 = -200 and
                ' (1200 + 1200) / 2.0 = 1200.
                profile_in_min = (min_process(3) + min_process(3)) / 2.0
                profile_in_max = (max_process(3) + max_process(3)) / 2.0
                temp_low = profile_in_min
                temp_high = profile_in_max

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

                ' Locked output endpoints, as in every thermocouple branch.
                ProfileOutLo.ReadOnly = True
                ProfileOutHi.ReadOnly = True
                ProfileOutLo.Increment = 0
                ProfileOutHi.Increment = 0
                ProfileOutLo.BackColor = System.Drawing.Color.LightGray
                ProfileOutHi.BackColor = System.Drawing.Color.LightGray
                If Globals.HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then ' This will require a pv value as degC or degf 
                    PanelTempWizard.Visible = True
                    LblTempWizard.Visible = True
                Else
                    PanelTempWizard.Visible = False
                    LblTempWizard.Visible = False
                End If
                title = Globals.HART_TC_CONFIG.title
                CboPVUnits.SelectedIndex = 32
                Panel_sensor_b.Visible = True
                SensorB.Visible = True
                lblSensorB.Visible = True
                SensorAFailLabel.Visible = True
                SensorA_Fail.Visible = True

                get_PV_units()

            Case 12 'single Sum TC
                'ok
                Panel_RTD_Ohms_Select.Visible = False
                Panel_Res_wires.Visible = False
                Panel_TC_Select.Visible = True
                profile_input_Units = "Deg C"
                ' A sum doubles the single thermocouple range: -200 to 1200 becomes -400 to 2400.
                profile_in_min = (min_process(3) + min_process(3))
                profile_in_max = (max_process(3) + max_process(3))
                temp_low = profile_in_min
                temp_high = profile_in_max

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
                ProfileOutLo.BackColor = System.Drawing.Color.LightGray
                ProfileOutHi.BackColor = System.Drawing.Color.LightGray

                If Globals.HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then ' This will require a pv value as degC or degf 
                    PanelTempWizard.Visible = True
                    LblTempWizard.Visible = True
                Else
                    PanelTempWizard.Visible = False
                    LblTempWizard.Visible = False
                End If

                title = Globals.HART_TC_CONFIG.title
                CboPVUnits.SelectedIndex = 32

                Panel_sensor_b.Visible = True
                SensorB.Visible = True
                lblSensorB.Visible = True
                SensorAFailLabel.Visible = True
                SensorA_Fail.Visible = True

                get_PV_units()

            Case 13 'single Dif TC
                'ok
                Panel_RTD_Ohms_Select.Visible = False
                Panel_Res_wires.Visible = False
                Panel_TC_Select.Visible = True
                profile_input_Units = "Deg C"
                ' Difference range: -200 to 1200 becomes -200 - 1200 = -1400 to 1200 - (-200) =
                ' 1400, symmetric about zero.
                profile_in_min = (min_process(3) - max_process(3))
                profile_in_max = (max_process(3) - min_process(3))
                temp_low = profile_in_min
                temp_high = profile_in_max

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
                ProfileOutLo.BackColor = System.Drawing.Color.LightGray
                ProfileOutHi.BackColor = System.Drawing.Color.LightGray

                If Globals.HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then ' This will require a pv value as degC or degf 
                    PanelTempWizard.Visible = True
                    LblTempWizard.Visible = True
                Else
                    PanelTempWizard.Visible = False
                    LblTempWizard.Visible = False
                End If

                title = Globals.HART_TC_CONFIG.title
                CboPVUnits.SelectedIndex = 32

                Panel_sensor_b.Visible = True
                SensorB.Visible = True
                lblSensorB.Visible = True
                SensorAFailLabel.Visible = True
                SensorA_Fail.Visible = True

                get_PV_units()

            Case 14 'Dif TC
                'ok
                Panel_RTD_Ohms_Select.Visible = False
                Panel_Res_wires.Visible = False
                Panel_TC_Select.Visible = True
                profile_input_Units = "Deg C"
                ' Codes 14 and 15 use the plain single thermocouple range with sensor B shown, the
                ' same setup as code 10.
                profile_in_min = min_process(3)
                profile_in_max = max_process(3)
                temp_low = profile_in_min
                temp_high = profile_in_max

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
                ProfileOutLo.BackColor = System.Drawing.Color.LightGray
                ProfileOutHi.BackColor = System.Drawing.Color.LightGray


                If Globals.HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then ' This will require a pv value as degC or degf 
                    PanelTempWizard.Visible = True
                    LblTempWizard.Visible = True
                Else
                    PanelTempWizard.Visible = False
                    LblTempWizard.Visible = False
                End If

                title = Globals.HART_TC_CONFIG.title
                CboPVUnits.SelectedIndex = 32

                Panel_sensor_b.Visible = True
                SensorB.Visible = True
                lblSensorB.Visible = True
                SensorAFailLabel.Visible = True
                SensorA_Fail.Visible = True

                get_PV_units()

            Case 15 'single Dif TC
                'ok
                Panel_RTD_Ohms_Select.Visible = False
                Panel_Res_wires.Visible = False
                Panel_TC_Select.Visible = True
                profile_input_Units = "Deg C"
                ' Identical in every control and value to code 14.
                profile_in_min = min_process(3)
                profile_in_max = max_process(3)
                temp_low = profile_in_min
                temp_high = profile_in_max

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
                ProfileOutLo.BackColor = System.Drawing.Color.LightGray
                ProfileOutHi.BackColor = System.Drawing.Color.LightGray

                If Globals.HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then ' This will require a pv value as degC or degf 
                    PanelTempWizard.Visible = True
                    LblTempWizard.Visible = True
                Else
                    PanelTempWizard.Visible = False
                    LblTempWizard.Visible = False
                End If
                title = Globals.HART_TC_CONFIG.title
                CboPVUnits.SelectedIndex = 32
                Panel_sensor_b.Visible = True
                SensorB.Visible = True
                lblSensorB.Visible = True
                SensorAFailLabel.Visible = True
                SensorA_Fail.Visible = True

                get_PV_units()

            Case 16 '2secondary_sensor
                ' Codes 16 to 20 are RTD layouts with sensor B. The RTD/ohms selection panel is
                ' shown, the wire-count panel is hidden, and the range comes from entry 4.
                Panel_RTD_Ohms_Select.Visible = True
                Panel_Res_wires.Visible = False
                Panel_TC_Select.Visible = False
                profile_input_Units = "Deg C"
                ' Averaging the entry with itself leaves the single RTD range. For example, -200
                ' and 850 stay -200 and 850.
                profile_in_min = (min_process(4) + min_process(4)) / 2.0
                profile_in_max = (max_process(4) + max_process(4)) / 2.0
                temp_low = profile_in_min
                temp_high = profile_in_max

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
                ProfileOutLo.BackColor = System.Drawing.Color.LightGray
                ProfileOutHi.BackColor = System.Drawing.Color.LightGray
                If Globals.HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then ' This will require a pv value as degC or degf 
                    PanelTempWizard.Visible = True
                    LblTempWizard.Visible = True
                Else
                    PanelTempWizard.Visible = False
                    LblTempWizard.Visible = False
                End If
                ' As in code 10, the unit index is set before title is assigned.
                CboPVUnits.SelectedIndex = 32
                Panel_sensor_b.Visible = True
                SensorB.Visible = True
                lblSensorB.Visible = True

                title = Globals.HART_RTD_CONFIG.title
                SensorAFailLabel.Visible = True
                SensorA_Fail.Visible = True
                get_PV_units()


            Case 17 'Dif RTD
                Panel_RTD_Ohms_Select.Visible = True
                Panel_Res_wires.Visible = False
                Panel_TC_Select.Visible = False
                profile_input_Units = "Deg C"
                ' A sum doubles the RTD range: -200 to 850 gives -400 to 1700.
                profile_in_min = (min_process(4) + min_process(4))
                profile_in_max = (max_process(4) + max_process(4))
                temp_low = profile_in_min
                temp_high = profile_in_max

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
                ProfileOutLo.BackColor = System.Drawing.Color.LightGray
                ProfileOutHi.BackColor = System.Drawing.Color.LightGray

                If Globals.HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then ' This will require a pv value as degC or degf 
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
                title = Globals.HART_RTD_CONFIG.title
                SensorAFailLabel.Visible = True
                SensorA_Fail.Visible = True
                get_PV_units()

            Case 18 'sum dif rtd   i
                Panel_RTD_Ohms_Select.Visible = True
                Panel_Res_wires.Visible = False
                Panel_TC_Select.Visible = False
                profile_input_Units = "Deg C"
                ' Difference range: -200 to 850 gives -200 - 850 = -1050 to 850 - (-200) = 1050.
                profile_in_min = (min_process(4) - max_process(4))
                profile_in_max = (max_process(4) - min_process(4))
                temp_low = profile_in_min
                temp_high = profile_in_max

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
                ProfileOutLo.BackColor = System.Drawing.Color.LightGray
                ProfileOutHi.BackColor = System.Drawing.Color.LightGray

                If Globals.HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then ' This will require a pv value as degC or degf 
                    PanelTempWizard.Visible = True
                    LblTempWizard.Visible = True
                Else
                    PanelTempWizard.Visible = False
                    LblTempWizard.Visible = False
                End If
                title = Globals.HART_RTD_CONFIG.title
                CboPVUnits.SelectedIndex = 32
                Panel_sensor_b.Visible = True
                SensorB.Visible = True
                lblSensorB.Visible = True

                SensorAFailLabel.Visible = True
                SensorA_Fail.Visible = True
                get_PV_units()

            Case 19 ' single RTD  I
                Panel_RTD_Ohms_Select.Visible = True
                Panel_Res_wires.Visible = False
                Panel_TC_Select.Visible = False
                ' Codes 19, 20 and Case Else set the unit text to "DegC" without a space, while
                ' codes 3, 4 and 10 to 18 use "Deg C". The string appears as written in
                ' LblProfileInUnits and in both profile range labels.
                profile_input_Units = "DegC"
                ' Code 19 uses the plain single RTD range with sensor B shown.
                profile_in_min = min_process(4)
                profile_in_max = max_process(4)
                temp_low = profile_in_min
                temp_high = profile_in_max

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
                ProfileOutLo.BackColor = System.Drawing.Color.LightGray
                ProfileOutHi.BackColor = System.Drawing.Color.LightGray

                If Globals.HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then ' This will require a pv value as degC or degf 
                    PanelTempWizard.Visible = True
                    LblTempWizard.Visible = True
                Else
                    PanelTempWizard.Visible = False
                    LblTempWizard.Visible = False
                End If
                title = Globals.HART_RTD_CONFIG.title
                CboPVUnits.SelectedIndex = 32
                Panel_sensor_b.Visible = True
                SensorB.Visible = True
                lblSensorB.Visible = True

                SensorAFailLabel.Visible = True
                SensorA_Fail.Visible = True
                get_PV_units()

            Case 20 ' dif RTD   II
                Panel_RTD_Ohms_Select.Visible = True
                Panel_Res_wires.Visible = False
                Panel_TC_Select.Visible = False
                profile_input_Units = "DegC"
                ' Same setup as code 19 in every control and value.
                profile_in_min = min_process(4)
                profile_in_max = max_process(4)
                temp_low = profile_in_min
                temp_high = profile_in_max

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
                ProfileOutLo.BackColor = System.Drawing.Color.LightGray
                ProfileOutHi.BackColor = System.Drawing.Color.LightGray
                If Globals.HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then ' This will require a pv value as degC or degf 
                    PanelTempWizard.Visible = True
                    LblTempWizard.Visible = True
                Else
                    PanelTempWizard.Visible = False
                    LblTempWizard.Visible = False
                End If
                title = Globals.HART_RTD_CONFIG.title
                CboPVUnits.SelectedIndex = 32
                Panel_sensor_b.Visible = True
                SensorB.Visible = True
                lblSensorB.Visible = True
                SensorAFailLabel.Visible = True
                SensorA_Fail.Visible = True
                get_PV_units()


            Case Else 'sum single rtd   x

                ' This fallback catches any code not listed. Like code 4, it shows both the
                ' RTD/ohms selection and wire-count panels and hides sensor B, but its unit text
                ' is "DegC".
                Panel_RTD_Ohms_Select.Visible = True
                Panel_Res_wires.Visible = True
                Panel_TC_Select.Visible = False
                profile_input_Units = "DegC"
                profile_in_min = min_process(4)
                profile_in_max = max_process(4)
                temp_low = min_process(4)
                temp_high = max_process(4)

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
                ProfileOutLo.BackColor = System.Drawing.Color.LightGray
                ProfileOutHi.BackColor = System.Drawing.Color.LightGray

                If Globals.HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then ' This will require a pv value as degC or degf 
                    PanelTempWizard.Visible = True
                    LblTempWizard.Visible = True
                Else
                    PanelTempWizard.Visible = False
                    LblTempWizard.Visible = False
                End If
                title = Globals.HART_RTD_CONFIG.title
                CboPVUnits.SelectedIndex = 32
                ' Sensor B is hidden here, as for codes 0 to 4.
                Panel_sensor_b.Visible = False
                SensorB.Visible = False
                lblSensorB.Visible = False

                SensorAFailLabel.Visible = True
                SensorA_Fail.Visible = True
                get_PV_units()
        End Select


        LblProfileInUnits.Text = profile_input_Units ' just use one to set all since We set all to same

        ' Restores the plus or minus one billion output limits after the branch and its calls.
        ' Each branch already set these same values, so this only takes effect if something run
        ' inside the branch changed them.
        ProfileOutLo.Maximum = 1000000000
        ProfileOutLo.Minimum = -1000000000
        ProfileOutHi.Maximum = 1000000000
        ProfileOutHi.Minimum = -1000000000

        Globals.loading = False
        ' The range list is cleared and then refilled with exactly one entry, so repeated calls
        ' never add extra entries.
        lblSensor_Range.Items.Clear()
        ' The comparison needs "Ohms " with its trailing space, which case 0 sets. Both branches
        ' add the same text and differ only in lblOhmsNote. Format with "###0.0" gives one decimal
        ' place and no group separator, so -10 becomes -10.0 and 1234.56 becomes 1234.6.
        If title = "Ohms " Then
            lblSensor_Range.Items.Add(title & " Range (" & Format(temp_low, "###0.0") & " to " & Format(temp_high, "###0.0") & ")")
            lblOhmsNote.Visible = True
        Else
            lblSensor_Range.Items.Add(title & " Range (" & Format(temp_low, "###0.0") & " to " & Format(temp_high, "###0.0") & ")")
            lblOhmsNote.Visible = False
        End If
        ' Holds the same text as the list entry. Because "mV " ends in a space, a range of -10 to
        ' 100 gives "mV  Range (-10.0 to 100.0)" with two spaces.
        sensor_rangeText = title & " Range (" & Format(temp_low, "###0.0") & " to " & Format(temp_high, "###0.0") & ")"

        ' Builds the input range label, for example "(-10.0 to 100.0) mV". The output range label
        ' copies this text, so it shows the input span rather than the plus or minus one billion
        ' output limits.
        Lbl_Profile_in_Range.Text = "(" & Format(profile_in_min, "###0.0") & " to " & Format(profile_in_max, "###0.0") & ") " & profile_input_Units
        Lbl_Profile_out_Range.Text = Lbl_Profile_in_Range.Text

        ' Shows PV_units as it stands after the branch's call to get_PV_units.
        lblPVUnits.Text = PV_units

        ' Runs with gridLoad still True and Globals.loading already False, after every limit, value,
        ' unit and title above is in place.
        calculate_lin_profile()

        gridLoad = False ' Allow Profile Grid Cells to autofill the profiler bar settings

    End Sub


End Class
