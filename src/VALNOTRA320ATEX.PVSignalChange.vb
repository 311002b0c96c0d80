' Reconfigures the form's process-variable section for the input type code stored in hart_int(5).
' A single Select Case maps codes 0 to 20, plus a fallback for any other value, to a set of
' visible panels, a unit string, a title, a fixed units-list position and the class-level range
' fields signal_min/max, profile_min/max and min/max_sensor_range. Those fields come from the
' min_process and max_process tables, indexed 0 to 4. After the branch, the shared tail copies the
' range fields into the ProfileIn and ProfileOut controls, resets their values, writes the range
' text into labels and the sensor-range list, and finally calls set_lin_profile. The flags
' gridLoad and loading bracket the update, and clear_process_data runs before any range is
' touched.
Imports System.ComponentModel

Imports System.Management
Imports DotNetUpdater

Partial Public Class VALNOTRA320ATEX
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no arguments and returns nothing; all of its work is done by writing class fields and
    ''' form controls. Each branch of the Select assigns every one of signal_min, signal_max,
    ''' profile_min, profile_max, min_sensor_range, max_sensor_range, title and profile_input_Units,
    ''' so the shared tail never reads a value left over from an earlier input type. Each branch
    ''' also ends by calling get_PV_units after choosing a units-list entry.
    ''' </summary>
    Private Sub update_for_PV_signal_change()

        ' gridLoad is raised before any control is changed and is lowered only as the last
        ' statement, after set_lin_profile. Any code that reads gridLoad during this method
        ' therefore sees it set for the entire update.
        gridLoad = True
        ' Called before the range fields and controls below are rebuilt, so whatever it resets is
        ' done ahead of the new ranges rather than after them.
        clear_process_data()


        ProfileInLo.Minimum = -2000
        ProfileInLo.Maximum = 12000
        ProfileInHi.Minimum = -2000
        ProfileInHi.Maximum = 12000

        ' The output fields get the same fixed span of -9999 to 99999 here and again after the
        ' Select. This is because no branch derives output bounds from the sensor tables.
        ProfileOutLo.Maximum = 99999
        ProfileOutLo.Minimum = -9999
        ProfileOutHi.Maximum = 99999
        ProfileOutHi.Minimum = -9999

        ' Interim values that fit inside the widened bounds above. The final values come from
        ' user_in_low/high and user_out_low/high after the Select.
        ProfileInLo.Value = 0
        ProfileOutLo.Value = 0
        ProfileInHi.Value = 100
        ProfileOutHi.Value = 100

        ' PVLow and PVHigh are set only here in this method. The later code does not overwrite
        ' them per input type.
        PVLow.Value = 0
        PVHigh.Value = 100


        loading = True
        ' Hidden by default so that only the slide-wire branch shows it. Switching away from slide
        ' wire therefore removes the warning without any branch having to hide it.
        lblSlidewireWarning.Visible = False

        ' Set input type
        Select Case hart_int(5)
            ' hart_int(5) chooses the branch. In min_process and max_process, index 0 serves the
            ' Ohms branch, 1 slide wire, 2 every mV branch, 3 every TC branch, and 4 every RTD
            ' branch including Case Else. This branch shows the resistance-wire panel and hides
            ' the RTD and TC selectors.
            Case 0  'Ohms
                Panel_RTD_Ohms_Select.Visible = False
                Panel_Res_wires.Visible = True
                ' Assigning the same property twice leaves the panel visible. The second
                ' assignment has no further effect.
                Panel_Res_wires.Visible = True
                Panel_TC_Select.Visible = False

                profile_input_Units = "ohms"
                signal_min = min_process(0)
                signal_max = max_process(0)
                profile_min = min_process(0)
                profile_max = max_process(0)
                min_sensor_range = min_process(0)
                max_sensor_range = max_process(0)
                ' Every branch sets the same defaults: input 0 to 100 and output 0 to 100. After
                ' the Select, these become the Value of the four Profile fields.
                user_in_low = 0
                user_in_high = 100
                user_out_low = 0
                user_out_high = 100

                ' For the electrical input types (Ohms, slide wire and all mV variants), the
                ' output fields stay editable with a step of 1 and a white background. The
                ' temperature branches make them read-only and grey.
                ProfileOutLo.ReadOnly = False
                ProfileOutHi.ReadOnly = False
                ProfileOutLo.Increment = 1
                ProfileOutHi.Increment = 1
                ProfileOutLo.BackColor = Color.White
                ProfileOutHi.BackColor = Color.White

                ' The temperature wizard is never shown for a non-temperature input, whatever
                ' config_input_byte(1) holds.
                PanelTempWizard.Visible = False
                LblTempWizard.Visible = False

                title = "Ohms "
                ' The units entry is chosen by its fixed position in CboPVUnits, not by its text.
                ' get_PV_units is called only after the selection is made, in this branch and in
                ' every other one.
                CboPVUnits.SelectedIndex = 37
                ' Single-sensor input: every Sensor B control is hidden, while the Sensor A
                ' failure controls are shown in every branch.
                Panel_sensor_b.Visible = False
                SensorB.Visible = False
                lblSensorB.Visible = False
                SensorAFailLabel.Visible = True
                SensorA_Fail.Visible = True
                get_PV_units()

            ' Slide wire uses table index 1, a "%" unit label and editable outputs. It is the only
            ' branch that turns on lblSlidewireWarning.
            Case 1  ' Slide Wire
                Panel_RTD_Ohms_Select.Visible = False
                Panel_Res_wires.Visible = False
                Panel_TC_Select.Visible = False

                profile_input_Units = "%"
                signal_min = min_process(1)
                signal_max = max_process(1)
                profile_min = min_process(1)
                profile_max = max_process(1)
                min_sensor_range = min_process(1)
                max_sensor_range = max_process(1)
                user_in_low = 0
                user_in_high = 100
                user_out_low = 0
                user_out_high = 100

                ProfileOutLo.ReadOnly = False
                ProfileOutHi.ReadOnly = False
                ProfileOutLo.Increment = 1
                ProfileOutHi.Increment = 1
                ProfileOutLo.BackColor = Color.White
                ProfileOutHi.BackColor = Color.White

                PanelTempWizard.Visible = False
                LblTempWizard.Visible = False

                title = "Slide Wire "
                lblSlidewireWarning.Visible = True
                CboPVUnits.SelectedIndex = 57
                Panel_sensor_b.Visible = False
                SensorB.Visible = False
                lblSensorB.Visible = False
                SensorAFailLabel.Visible = True
                SensorA_Fail.Visible = True
                get_PV_units()

            ' A single mV input uses index 2. The mV variants for codes 5 to 9 reuse the same
            ' index and add the Sensor B controls.
            Case 2  ' mV
                Panel_RTD_Ohms_Select.Visible = False
                Panel_Res_wires.Visible = False
                Panel_TC_Select.Visible = False

                profile_input_Units = "mV"
                signal_min = min_process(2)
                signal_max = max_process(2)
                profile_min = min_process(2)
                profile_max = max_process(2)
                min_sensor_range = min_process(2)
                max_sensor_range = max_process(2)
                user_in_low = 0
                user_in_high = 100
                user_out_low = 0
                user_out_high = 100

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

            ' A single thermocouple input uses index 3. It shows the TC selector panel and hides
            ' both resistance panels.
            Case 3  ' TC
                Panel_RTD_Ohms_Select.Visible = False
                Panel_Res_wires.Visible = False
                Panel_TC_Select.Visible = True


                profile_input_Units = "Deg C"
                signal_min = min_process(3)
                signal_max = max_process(3)
                profile_min = min_process(3)
                profile_max = max_process(3)
                min_sensor_range = min_process(3)
                max_sensor_range = max_process(3)
                user_in_low = 0
                user_in_high = 100
                user_out_low = 0
                user_out_high = 100

                ' For temperature inputs the output span cannot be typed or stepped: ReadOnly is
                ' set, Increment is 0 and the fields are greyed. This pattern repeats in every TC
                ' and RTD branch, including Case Else.
                ProfileOutLo.ReadOnly = True
                ProfileOutHi.ReadOnly = True
                ProfileOutLo.Increment = 0
                ProfileOutHi.Increment = 0
                ProfileOutLo.BackColor = Color.LightGray
                ProfileOutHi.BackColor = Color.LightGray

                ' The temperature wizard appears only when config_input_byte(1) of
                ' HART_PROFILE_CONFIG equals 1. Any other value hides it, and this check is
                ' repeated in every temperature branch.
                If HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then
                    PanelTempWizard.Visible = True
                    LblTempWizard.Visible = True
                Else
                    PanelTempWizard.Visible = False
                    LblTempWizard.Visible = False
                End If

                ' The TC branches take their title from HART_TC_CONFIG and the RTD branches from
                ' HART_RTD_CONFIG. Because these titles are not "Ohms ", the Ohms note stays
                ' hidden for them.
                title = HART_TC_CONFIG.title
                CboPVUnits.SelectedIndex = 32
                Panel_sensor_b.Visible = False
                SensorB.Visible = False
                lblSensorB.Visible = False
                SensorAFailLabel.Visible = True
                SensorA_Fail.Visible = True
                get_PV_units()

            ' A single RTD input uses index 4. It is one of only three branches that show the
            ' resistance-wire panel; the others are Ohms and Case Else.
            Case 4  ' RTD larger than 250 ohms
                Panel_RTD_Ohms_Select.Visible = True
                Panel_Res_wires.Visible = True
                Panel_Res_wires.Visible = True
                Panel_TC_Select.Visible = False

                profile_input_Units = "Deg C"
                signal_min = min_process(4)
                signal_max = max_process(4)
                profile_min = min_process(4)
                profile_max = max_process(4)
                min_sensor_range = min_process(4)
                max_sensor_range = max_process(4)
                user_in_low = 0
                user_in_high = 100
                user_out_low = 0
                user_out_high = 100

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

            ' Dual-sensor mV average: it reuses index 2 and shows the Sensor B controls.
            Case 5  'mV ave
                Panel_RTD_Ohms_Select.Visible = False
                Panel_Res_wires.Visible = False
                Panel_TC_Select.Visible = False

                profile_input_Units = "mV"
                ' Both terms read the same table entry, so the result equals that entry. For
                ' example, min_process(2) = -10 gives (-10 + -10) / 2.0 = -10, so the averaged
                ' span matches the single-mV span.
                signal_min = (min_process(2) + min_process(2)) / 2.0
                signal_max = (max_process(2) + max_process(2)) / 2.0
                profile_min = (min_process(2) + min_process(2)) / 2.0
                profile_max = (max_process(2) + max_process(2)) / 2.0
                min_sensor_range = min_process(2)
                max_sensor_range = max_process(2)
                user_in_low = 0
                user_in_high = 100
                user_out_low = 0
                user_out_high = 100

                ' The sensor range shown in the list and labels is taken from the computed profile
                ' bounds, replacing the values assigned just above.
                min_sensor_range = profile_min
                max_sensor_range = profile_max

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
                ' Codes 5 to 20 all show the Sensor B panel, input and label. Codes 0 to 4 and
                ' Case Else hide them.
                Panel_sensor_b.Visible = True
                SensorB.Visible = True
                lblSensorB.Visible = True
                SensorAFailLabel.Visible = True
                SensorA_Fail.Visible = True
                get_PV_units()

            ' Dual-sensor mV sum: it reuses index 2, with the signal and profile spans doubled.
            Case 6  'mV sum
                Panel_RTD_Ohms_Select.Visible = False
                Panel_Res_wires.Visible = False
                Panel_TC_Select.Visible = False

                profile_input_Units = "mV"
                ' The entry is added to itself, doubling each bound. For example, min -10 and max
                ' 100 give a span of -20 to 200, while the sensor range stays at -10 to 100.
                signal_min = (min_process(2) + min_process(2))
                signal_max = (max_process(2) + max_process(2))
                profile_min = (min_process(2) + min_process(2))
                profile_max = (max_process(2) + max_process(2))
                min_sensor_range = min_process(2)
                max_sensor_range = max_process(2)
                user_in_low = 0
                user_in_high = 100
                user_out_low = 0
                user_out_high = 100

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

            ' Dual-sensor mV difference: it reuses index 2, with a span that runs symmetrically
            ' around zero.
            Case 7  'mV diff
                Panel_RTD_Ohms_Select.Visible = False
                Panel_Res_wires.Visible = False
                Panel_TC_Select.Visible = False

                profile_input_Units = "mV"
                ' The low bound is min minus max and the high bound is max minus min. For example,
                ' min -10 and max 100 give -110 to 110, the widest difference two sensors in the
                ' same range can produce.
                signal_min = (min_process(2) - max_process(2))
                signal_max = (max_process(2) - min_process(2))
                profile_min = (min_process(2) - max_process(2))
                profile_max = (max_process(2) - min_process(2))
                min_sensor_range = min_process(2)
                max_sensor_range = max_process(2)
                user_in_low = 0
                user_in_high = 100
                user_out_low = 0
                user_out_high = 100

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

            ' Redundant mV: the ranges are identical to the single mV case, and only the Sensor B
            ' controls differ.
            Case 8  'mV redundant
                Panel_RTD_Ohms_Select.Visible = False
                Panel_Res_wires.Visible = False
                Panel_TC_Select.Visible = False

                profile_input_Units = "mV"
                signal_min = min_process(2)
                signal_max = max_process(2)
                profile_min = min_process(2)
                profile_max = max_process(2)
                min_sensor_range = min_process(2)
                max_sensor_range = max_process(2)
                user_in_low = 0
                user_in_high = 100
                user_out_low = 0
                user_out_high = 100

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

            ' The mV minimum-of-two case keeps the single-sensor ranges unchanged and shows the
            ' Sensor B controls.
            Case 9  ' mV Min (actual min value of the two sensors)
                Panel_RTD_Ohms_Select.Visible = False
                Panel_Res_wires.Visible = False
                Panel_TC_Select.Visible = False

                profile_input_Units = "mV"
                signal_min = min_process(2)
                signal_max = max_process(2)
                profile_min = min_process(2)
                profile_max = max_process(2)
                min_sensor_range = min_process(2)
                max_sensor_range = max_process(2)
                user_in_low = 0
                user_in_high = 100
                user_out_low = 0
                user_out_high = 100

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

            ' This TC average branch takes the single-TC ranges directly, without the (a + a) /
            ' 2.0 form used by code 11. The resulting numbers are the same.
            Case 10  ' TC average
                Panel_RTD_Ohms_Select.Visible = False
                Panel_Res_wires.Visible = False
                Panel_TC_Select.Visible = True

                profile_input_Units = "Deg C"
                signal_min = min_process(3)
                signal_max = max_process(3)
                profile_min = min_process(3)
                profile_max = max_process(3)
                min_sensor_range = min_process(3)
                max_sensor_range = max_process(3)
                user_in_low = 0
                user_in_high = 100
                user_out_low = 0
                user_out_high = 100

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

            ' (min_process(3) + min_process(3)) / 2.0 equals min_process(3). For example, -200
            ' gives -200, so this branch yields the same span as code 10.
            Case 11  ' TC average 2
                Panel_RTD_Ohms_Select.Visible = False
                Panel_Res_wires.Visible = False
                Panel_TC_Select.Visible = True


                profile_input_Units = "Deg C"
                signal_min = (min_process(3) + min_process(3)) / 2.0
                signal_max = (max_process(3) + max_process(3)) / 2.0
                profile_min = (min_process(3) + min_process(3)) / 2.0
                profile_max = (max_process(3) + max_process(3)) / 2.0
                min_sensor_range = min_process(3)
                max_sensor_range = max_process(3)
                user_in_low = 0
                user_in_high = 100
                user_out_low = 0
                user_out_high = 100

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

            ' TC sum doubles the bounds. For example, -200 and 1300 become -400 and 2600 for the
            ' signal and profile spans, while the sensor range stays at -200 to 1300.
            Case 12  ' TC sum
                Panel_RTD_Ohms_Select.Visible = False
                Panel_Res_wires.Visible = False
                Panel_TC_Select.Visible = True


                profile_input_Units = "Deg C"
                signal_min = (min_process(3) + min_process(3))
                signal_max = (max_process(3) + max_process(3))
                profile_min = (min_process(3) + min_process(3))
                profile_max = (max_process(3) + max_process(3))
                min_sensor_range = min_process(3)
                max_sensor_range = max_process(3)
                user_in_low = 0
                user_in_high = 100
                user_out_low = 0
                user_out_high = 100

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

            ' TC difference gives a span of min minus max to max minus min. For example, -200 and
            ' 1300 give -1500 to 1500.
            Case 13  ' TC diff
                Panel_RTD_Ohms_Select.Visible = False
                Panel_Res_wires.Visible = False
                Panel_TC_Select.Visible = True


                profile_input_Units = "Deg C"
                signal_min = (min_process(3) - max_process(3))
                signal_max = (max_process(3) - min_process(3))
                profile_min = (min_process(3) - max_process(3))
                profile_max = (max_process(3) - min_process(3))
                min_sensor_range = min_process(3)
                max_sensor_range = max_process(3)
                user_in_low = 0
                user_in_high = 100
                user_out_low = 0
                user_out_high = 100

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

            ' Redundant TC: single-TC ranges with the Sensor B controls shown.
            Case 14 ' TC redundant
                Panel_RTD_Ohms_Select.Visible = False
                Panel_Res_wires.Visible = False
                Panel_TC_Select.Visible = True


                profile_input_Units = "Deg C"
                signal_min = min_process(3)
                signal_max = max_process(3)
                profile_min = min_process(3)
                profile_max = max_process(3)
                min_sensor_range = min_process(3)
                max_sensor_range = max_process(3)
                user_in_low = 0
                user_in_high = 100
                user_out_low = 0
                user_out_high = 100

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

            ' The TC minimum-of-two case keeps the single-TC ranges, as codes 14 and 10 do.
            Case 15  ' TC Min (actual min value of the two sensors)
                Panel_RTD_Ohms_Select.Visible = False
                Panel_Res_wires.Visible = False
                Panel_TC_Select.Visible = True


                profile_input_Units = "Deg C"
                signal_min = min_process(3)
                signal_max = max_process(3)
                profile_min = min_process(3)
                profile_max = max_process(3)
                min_sensor_range = min_process(3)
                max_sensor_range = max_process(3)
                user_in_low = 0
                user_in_high = 100
                user_out_low = 0
                user_out_high = 100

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

            ' The dual-sensor RTD branches (codes 16 to 20) show the RTD selector but hide the
            ' resistance-wire panel. Single RTD (code 4) and Case Else show both.
            Case 16  ' RTD ave 
                Panel_RTD_Ohms_Select.Visible = True
                Panel_Res_wires.Visible = False
                Panel_TC_Select.Visible = False

                profile_input_Units = "Deg C"
                ' Both terms are min_process(4), so the averaged bound equals it. For example,
                ' -200 stays -200.
                signal_min = (min_process(4) + min_process(4)) / 2.0
                signal_max = (max_process(4) + max_process(4)) / 2.0
                profile_min = (min_process(4) + min_process(4)) / 2.0
                profile_max = (max_process(4) + max_process(4)) / 2.0
                min_sensor_range = min_process(4)
                max_sensor_range = max_process(4)
                user_in_low = 0
                user_in_high = 100
                user_out_low = 0
                user_out_high = 100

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

            ' RTD sum doubles the table bounds for the signal and profile spans. The sensor range
            ' keeps the single-RTD span.
            Case 17  ' RTD sum
                Panel_RTD_Ohms_Select.Visible = True
                Panel_Res_wires.Visible = False
                Panel_TC_Select.Visible = False

                profile_input_Units = "Deg C"
                signal_min = (min_process(4) + min_process(4))
                signal_max = (max_process(4) + max_process(4))
                profile_min = (min_process(4) + min_process(4))
                profile_max = (max_process(4) + max_process(4))
                min_sensor_range = min_process(4)
                max_sensor_range = max_process(4)
                user_in_low = 0
                user_in_high = 100
                user_out_low = 0
                user_out_high = 100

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

            ' RTD difference gives a span symmetric around zero. For example, table bounds -200
            ' and 850 give -1050 to 1050.
            Case 18  ' RTD diff
                Panel_RTD_Ohms_Select.Visible = True
                Panel_Res_wires.Visible = False
                Panel_TC_Select.Visible = False

                profile_input_Units = "Deg C"
                signal_min = (min_process(4) - max_process(4))
                signal_max = (max_process(4) - min_process(4))
                profile_min = (min_process(4) - max_process(4))
                profile_max = (max_process(4) - min_process(4))
                min_sensor_range = min_process(4)
                max_sensor_range = max_process(4)
                user_in_low = 0
                user_in_high = 100
                user_out_low = 0
                user_out_high = 100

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

            ' Redundant RTD: single-RTD ranges with the Sensor B controls shown.
            Case 19  ' RTD redundant 
                Panel_RTD_Ohms_Select.Visible = True
                Panel_Res_wires.Visible = False
                Panel_TC_Select.Visible = False

                profile_input_Units = "DegC"
                signal_min = min_process(4)
                signal_max = max_process(4)
                profile_min = min_process(4)
                profile_max = max_process(4)
                min_sensor_range = min_process(4)
                max_sensor_range = max_process(4)
                user_in_low = 0
                user_in_high = 100
                user_out_low = 0
                user_out_high = 100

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

            ' The RTD minimum-of-two case keeps the single-RTD ranges.
            Case 20  ' RTD Min (actual min value of the two sensors)
                Panel_RTD_Ohms_Select.Visible = True
                Panel_Res_wires.Visible = False
                Panel_TC_Select.Visible = False

                profile_input_Units = "DegC"
                signal_min = min_process(4)
                signal_max = max_process(4)
                profile_min = min_process(4)
                profile_max = max_process(4)
                min_sensor_range = min_process(4)
                max_sensor_range = max_process(4)
                user_in_low = 0
                user_in_high = 100
                user_out_low = 0
                user_out_high = 100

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

            ' Catches every code not listed above, including negative values and values above 20.
            ' It behaves as a single RTD: index 4, both resistance panels shown, and Sensor B
            ' hidden.
            Case Else  ' RTD with max value < 250 ohms
                Panel_RTD_Ohms_Select.Visible = True
                Panel_Res_wires.Visible = True
                Panel_TC_Select.Visible = False

                profile_input_Units = "DegC"
                signal_min = min_process(4)
                signal_max = max_process(4)
                profile_min = min_process(4)
                profile_max = max_process(4)
                min_sensor_range = min_process(4)
                max_sensor_range = max_process(4)
                user_in_low = 0
                user_in_high = 100
                user_out_low = 0
                user_out_high = 100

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

        End Select

        ' The input fields now take the span computed by the chosen branch. The bounds are written
        ' before the values below so that the values are placed into the new range rather than the
        ' wide interim one.
        ProfileInLo.Minimum = signal_min
        ProfileInLo.Maximum = signal_max
        ProfileInHi.Minimum = signal_min
        ProfileInHi.Maximum = signal_max

        ' Repeats the fixed output span from the start. The branches change only editability and
        ' colour, never these bounds.
        ProfileOutLo.Maximum = 99999
        ProfileOutLo.Minimum = -9999
        ProfileOutHi.Maximum = 99999
        ProfileOutHi.Minimum = -9999

        ' Every branch set these to 0 and 100, so the four fields end at 0 to 100 regardless of
        ' input type.
        ProfileInLo.Value = user_in_low
        ProfileOutLo.Value = user_out_low
        ProfileInHi.Value = user_in_high
        ProfileOutHi.Value = user_out_high
        ' Shows the unit text chosen by the branch, for example "mV" or "%".
        LblProfileInUnits.Text = profile_input_Units

        ' Cleared before the list, labels and set_lin_profile are updated. Work that follows
        ' therefore runs with loading False while gridLoad is still True.
        loading = False
        ' Cleared first so the list holds exactly one entry after either Add below, however many
        ' times this method runs.
        lblSensor_Range.Items.Clear()

        ' Both branches add the identical text. The comparison decides only whether lblOhmsNote is
        ' shown, and it is True only for the Ohms branch.
        If title = "Ohms " Then
            ' The "###0.000" format always gives three decimals and at least one integer digit.
            ' For example, the Ohms branch with bounds 0 and 400 adds "Ohms  Range (0.000 to
            ' 400.000)"; the double space comes from the title's trailing space plus the literal's
            ' leading space.
            lblSensor_Range.Items.Add(title & " Range (" & Format(min_sensor_range, "###0.000") & " to " & Format(max_sensor_range, "###0.000") & ")")
            lblOhmsNote.Visible = True
        Else
            lblSensor_Range.Items.Add(title & " Range (" & Format(min_sensor_range, "###0.000") & " to " & Format(max_sensor_range, "###0.000") & ")")
            lblOhmsNote.Visible = False
        End If

        ' Keeps a copy of the same range text in sensor_rangeText, built from the same fields as
        ' the list entry.
        sensor_rangeText = title & " Range (" & Format(min_sensor_range, "###0.000") & " to " & Format(max_sensor_range, "###0.000") & ")"

        ' Uses the sensor range, not signal_min/max. For sum and difference inputs, this label can
        ' therefore show a narrower span than the input fields accept. For example, TC sum with
        ' -200 and 1300 gives "(-200.000 to 1300.000) Deg C" while the fields allow -400 to 2600.
        Lbl_Profile_in_Range.Text = "(" & Format(min_sensor_range, "###0.000") & " to " & Format(max_sensor_range, "###0.000") & ") " & profile_input_Units
        ' The output range label copies the input label's text exactly, units included.
        Lbl_Profile_out_Range.Text = Lbl_Profile_in_Range.Text
        ' Shows PV_units as it stands after the get_PV_units call made in the chosen branch.
        lblPVUnits.Text = PV_units
        ' Runs only after every range, value and label above is set, so set_lin_profile works from
        ' the new input type's state.
        set_lin_profile()

        ' Lowered only now, after set_lin_profile, which ends the window that was opened at the
        ' top of the method.
        gridLoad = False
    End Sub
End Class
