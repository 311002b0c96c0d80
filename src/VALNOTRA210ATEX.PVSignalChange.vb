' Rebuilds the profile spin boxes, sensor panels and range labels whenever the primary-variable
' input type changes, keyed on the input-type code in element 5 of
' hart_device_block_comms.hart_int. The Sub first clears process data and widens all four profile
' spin boxes. One Select Case branch per code then picks a sensor range from row 0–4 of
' min_process/max_process, used as is, doubled or differenced for codes that show sensor B. The
' same branch sets panel visibility, units text, title and whether the outputs can be edited.
' Afterwards the Sub writes the range labels and calls calculate_lin_profile. The fields gridLoad
' and loading are both True while the controls are rewritten, and both are False by the time it
' returns.
Partial Public Class VALNOTRA210ATEX
    Inherits Form

    ''' <summary>
    ''' Takes no arguments; every input comes from shared state: the type code, the
    ''' min_process/max_process tables, HART_PROFILE_CONFIG.config_input_byte(1) and the TC and RTD
    ''' config titles. Its results are left in fields (profile_input_Units, profile_in_min,
    ''' profile_in_max, title, sensor_rangeText) and in the form's controls, all of which are set
    ''' before calculate_lin_profile runs at the end.
    ''' </summary>
    Private Sub update_for_PV_signal_change()
        ' gridLoad is raised before anything else and lowered only as the very last statement,
        ' after calculate_lin_profile, so every control write and call below happens while it
        ' reads True.
        gridLoad = True
        ' Called before any bound or value is touched, so whatever it clears is already cleared
        ' when the new ranges and starting values are written below.
        clear_process_data()
        ' Temporary wide input limits of -2000 to 12000, set before any branch narrows them. A
        ' NumericUpDown keeps Minimum <= Maximum by dragging the other bound along when one
        ' crosses it, and it pulls Value back inside the limits whenever a bound changes, so any
        ' old value outside this window is clamped here.
        ProfileInLo.Minimum = Convert.ToDecimal(-2000)
        ProfileInLo.Maximum = Convert.ToDecimal(12000)
        ProfileInHi.Minimum = Convert.ToDecimal(-2000)
        ProfileInHi.Maximum = Convert.ToDecimal(12000)
        ' Output limits of plus or minus one billion. Each branch and the code after the Select
        ' apply the same pair again, so the output spin boxes always end with these limits
        ' whatever the input type; any current value inside them is kept as it is.
        ProfileOutLo.Maximum = Convert.ToDecimal(1000000000)
        ProfileOutLo.Minimum = Convert.ToDecimal(-1000000000)
        ProfileOutHi.Maximum = Convert.ToDecimal(1000000000)
        ProfileOutHi.Minimum = Convert.ToDecimal(-1000000000)
        ' PV low and high are reset to 0 and 100 for every input type; no branch below changes
        ' them.
        PVLow.Value = 0
        PVHigh.Value = 100
        ' loading is raised only after the temporary widening above, so those first bound changes
        ' run with only gridLoad True. All writes inside the branches, including the unit combo
        ' selection, run with both flags True; loading is lowered right after the Select.
        loading = True
        ' Hidden up front so that only the percent branch (code 1), which shows it again, can
        ' leave it visible; every other code ends with the warning hidden.
        lblSlidewireWarning.Visible = False
        ' Decimal locals that feed only the sensor range text. Visual Basic starts them at 0, but
        ' every branch including Case Else assigns both, so the text never shows those defaults.
        Dim min, max As Decimal      'for sensor range labels
        ' Codes 0 to 4 are single-sensor layouts and Case Else matches them in that it also hides
        ' sensor B. Codes 5 to 20 show the sensor B controls: 5–9 use the mV row, 10–15 the
        ' thermocouple row and 16–20 the RTD row. Any value not listed, negative or above 20,
        ' falls to Case Else and is set up as a single RTD input.
        Select Case hart_device_block_comms.hart_int(5)
            ' Ohms input: range from row 0, resistance-wire panel shown and both RTD and
            ' thermocouple selectors hidden. This is the only branch that assigns the literal
            ' title "Ohms ", which later decides whether lblOhmsNote is shown.
            Case 0 ' ohms
                Panel_RTD_Ohms_Select.Visible = False
                Panel_Res_wires.Visible = True
                Panel_Res_wires.Visible = True
                Panel_TC_Select.Visible = False
                profile_input_Units = "ohms"
                ' profile_in_min and profile_in_max bound the input spin boxes and feed the
                ' profile range label; min and max carry the same numbers into the sensor range
                ' text. Every branch keeps the two pairs equal.
                profile_in_min = min_process(0)
                profile_in_max = max_process(0)
                min = min_process(0)
                max = max_process(0)
                ' Input limits become exactly the sensor range, so no profile input outside it can
                ' be entered. Minimum is set before Maximum; if the new minimum were above the
                ' temporary 12000, the control would raise Maximum to match first, and the next
                ' line still sets the requested maximum.
                ProfileInLo.Minimum = profile_in_min
                ProfileInLo.Maximum = profile_in_max
                ProfileInHi.Minimum = profile_in_min
                ProfileInHi.Maximum = profile_in_max
                ProfileOutLo.Minimum = Convert.ToDecimal(-1000000000)
                ProfileOutLo.Maximum = Convert.ToDecimal(1000000000)
                ProfileOutHi.Minimum = Convert.ToDecimal(-1000000000)
                ProfileOutHi.Maximum = Convert.ToDecimal(1000000000)
                ' Both input ends start at the range ends, and each output starts equal to its
                ' input, so the first profile maps input to output one to one: with a range of 10
                ' to 400, input 10 gives output 10 and input 400 gives output 400. Writing a Value
                ' outside Minimum..Maximum throws ArgumentOutOfRangeException; the inputs always
                ' fit because they equal the bounds just set, and the outputs fit while the range
                ' stays within plus or minus one billion.
                ProfileInLo.Value = profile_in_min
                ProfileOutLo.Value = profile_in_min
                ProfileInHi.Value = profile_in_max
                ProfileOutHi.Value = profile_in_max
                ' Non-temperature inputs leave the outputs editable: ReadOnly off, Increment 1,
                ' white background. The thermocouple and RTD branches flip all three settings
                ' together.
                ProfileOutLo.ReadOnly = False
                ProfileOutHi.ReadOnly = False
                ProfileOutLo.Increment = 1
                ProfileOutHi.Increment = 1
                ProfileOutLo.BackColor = Color.White
                ProfileOutHi.BackColor = Color.White
                ' The temperature wizard is hidden for this input; only thermocouple and RTD
                ' branches can show it.
                PanelTempWizard.Visible = False
                LblTempWizard.Visible = False
                title = "Ohms "
                ' Assigning SelectedIndex throws if the combo has fewer than index + 1 items, so
                ' the unit list must hold at least 38 entries here and 58 for the percent branch.
                ' The change raises SelectedIndexChanged, and any handler for it runs while
                ' loading and gridLoad are both True.
                CboPVUnits.SelectedIndex = 37 'Ohm
                Panel_sensor_b.Visible = False
                SensorB.Visible = False
                lblSensorB.Visible = False
                ' The sensor A failure label and control are shown by every branch, so they are
                ' always visible after this Sub; only the sensor B controls vary.
                SensorAFailLabel.Visible = True
                SensorA_Fail.Visible = True
                ' Called as the last step of every branch, after CboPVUnits has its new index.
                ' lblPVUnits, set after the Select, shows PV_units as it stands once this call
                ' returns.
                get_PV_units()
            ' Percent input: range from row 1. This is the only branch that shows the slide-wire
            ' warning, and the only one that uses unit index 57.
            Case 1 ' %
                Panel_RTD_Ohms_Select.Visible = False
                Panel_Res_wires.Visible = False
                Panel_TC_Select.Visible = False
                profile_input_Units = "%"
                profile_in_min = min_process(1)
                profile_in_max = max_process(1)
                min = min_process(1)
                max = max_process(1)
                ProfileInLo.Minimum = profile_in_min
                ProfileInLo.Maximum = profile_in_max
                ProfileInHi.Minimum = profile_in_min
                ProfileInHi.Maximum = profile_in_max
                ProfileOutLo.Minimum = Convert.ToDecimal(-1000000000)
                ProfileOutLo.Maximum = Convert.ToDecimal(1000000000)
                ProfileOutHi.Minimum = Convert.ToDecimal(-1000000000)
                ProfileOutHi.Maximum = Convert.ToDecimal(1000000000)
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
                ' Re-shows the warning that was hidden before the Select, so it is visible only
                ' while the code is 1.
                lblSlidewireWarning.Visible = True
                CboPVUnits.SelectedIndex = 57 ' % slide wire
                Panel_sensor_b.Visible = False
                SensorB.Visible = False
                lblSensorB.Visible = False
                SensorAFailLabel.Visible = True
                SensorA_Fail.Visible = True
                get_PV_units()
            ' Single mV input: range from row 2 and title "mV ". Unit index 36 is shared by every
            ' mV code, 2 and 5 to 9.
            Case 2 ' mv
                Panel_RTD_Ohms_Select.Visible = False
                Panel_Res_wires.Visible = False
                Panel_TC_Select.Visible = False
                profile_input_Units = "mV"
                profile_in_min = min_process(2)
                profile_in_max = max_process(2)
                min = min_process(2)
                max = max_process(2)
                ProfileInLo.Minimum = profile_in_min
                ProfileInLo.Maximum = profile_in_max
                ProfileInHi.Minimum = profile_in_min
                ProfileInHi.Maximum = profile_in_max
                ProfileOutLo.Minimum = Convert.ToDecimal(-1000000000)
                ProfileOutLo.Maximum = Convert.ToDecimal(1000000000)
                ProfileOutHi.Minimum = Convert.ToDecimal(-1000000000)
                ProfileOutHi.Maximum = Convert.ToDecimal(1000000000)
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
            ' Single thermocouple input: range from row 3, thermocouple selector shown, and
            ' outputs locked to the input values.
            Case 3 ' thermocouple
                Panel_RTD_Ohms_Select.Visible = False
                Panel_Res_wires.Visible = False
                Panel_TC_Select.Visible = True
                profile_input_Units = "Deg C"
                profile_in_min = min_process(3)
                profile_in_max = max_process(3)
                min = min_process(3)
                max = max_process(3)
                ProfileInLo.Minimum = profile_in_min
                ProfileInLo.Maximum = profile_in_max
                ProfileInHi.Minimum = profile_in_min
                ProfileInHi.Maximum = profile_in_max
                ProfileOutLo.Minimum = Convert.ToDecimal(-1000000000)
                ProfileOutLo.Maximum = Convert.ToDecimal(1000000000)
                ProfileOutHi.Minimum = Convert.ToDecimal(-1000000000)
                ProfileOutHi.Maximum = Convert.ToDecimal(1000000000)
                ProfileInLo.Value = profile_in_min
                ProfileOutLo.Value = profile_in_min
                ProfileInHi.Value = profile_in_max
                ProfileOutHi.Value = profile_in_max
                ' ReadOnly on a NumericUpDown stops typing but not the arrow buttons or arrow
                ' keys. An Increment of 0 makes those add nothing, so each output stays at the
                ' value copied from its input. The grey background marks the locked state.
                ProfileOutLo.ReadOnly = True
                ProfileOutHi.ReadOnly = True
                ProfileOutLo.Increment = 0
                ProfileOutHi.Increment = 0

                ProfileOutLo.BackColor = Color.LightGray
                ProfileOutHi.BackColor = Color.LightGray
                ' The wizard is shown only when config_input_byte(1) equals exactly 1; any other
                ' value, including 0, hides it. Every thermocouple and RTD branch repeats this
                ' same test.
                If (HART_PROFILE_CONFIG.config_input_byte(1) = 1) Then

                    PanelTempWizard.Visible = True
                    LblTempWizard.Visible = True
                Else

                    PanelTempWizard.Visible = False
                    LblTempWizard.Visible = False
                End If
                ' The title comes from HART_TC_CONFIG.title rather than a literal, so the sensor
                ' range text shows whatever that object holds at this moment. The Ohms note
                ' appears only when the title equals "Ohms " exactly.
                title = HART_TC_CONFIG.title
                ' Unit index 32 is used by every thermocouple and RTD branch, including Case Else.
                CboPVUnits.SelectedIndex = 32
                Panel_sensor_b.Visible = False
                SensorB.Visible = False
                lblSensorB.Visible = False
                SensorAFailLabel.Visible = True
                SensorA_Fail.Visible = True
                get_PV_units()
            ' Single RTD input: range from row 4. Both the RTD/ohms selector and the
            ' resistance-wire panel are shown, unlike codes 16 to 20, which hide the wire panel.
            Case 4 ' rtd
                Panel_RTD_Ohms_Select.Visible = True
                Panel_Res_wires.Visible = True
                Panel_Res_wires.Visible = True
                Panel_TC_Select.Visible = False
                profile_input_Units = "Deg C"
                profile_in_min = min_process(4)
                profile_in_max = max_process(4)
                min = min_process(4)
                max = max_process(4)
                ProfileInLo.Minimum = profile_in_min
                ProfileInLo.Maximum = profile_in_max
                ProfileInHi.Minimum = profile_in_min
                ProfileInHi.Maximum = profile_in_max
                ProfileOutLo.Minimum = Convert.ToDecimal(-1000000000)
                ProfileOutLo.Maximum = Convert.ToDecimal(1000000000)
                ProfileOutHi.Minimum = Convert.ToDecimal(-1000000000)
                ProfileOutHi.Maximum = Convert.ToDecimal(1000000000)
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
                If (HART_PROFILE_CONFIG.config_input_byte(1) = 1) Then

                    PanelTempWizard.Visible = True
                    LblTempWizard.Visible = True
                Else

                    PanelTempWizard.Visible = False
                    LblTempWizard.Visible = False
                End If

                ' The title is read from HART_RTD_CONFIG, as in every RTD branch.
                title = HART_RTD_CONFIG.title
                CboPVUnits.SelectedIndex = 32
                Panel_sensor_b.Visible = False
                SensorB.Visible = False
                lblSensorB.Visible = False
                SensorAFailLabel.Visible = True
                SensorA_Fail.Visible = True
                get_PV_units()
            ' mV code 5: the mean of each row-2 bound with itself. Adding a value to itself and
            ' halving gives the value back, so the range is row 2 unchanged: -10 to 100 gives (-10
            ' + -10) / 2 = -10 and (100 + 100) / 2 = 100.
            Case 5 ' diff mV
                Panel_RTD_Ohms_Select.Visible = False
                Panel_Res_wires.Visible = False
                Panel_TC_Select.Visible = False
                profile_input_Units = "mV"
                ' The 2.0 literal is a Double, so the division is done in Double before the result
                ' is stored in profile_in_min and then copied into the Decimal min.
                profile_in_min = (min_process(2) + min_process(2)) / 2.0
                profile_in_max = (max_process(2) + max_process(2)) / 2.0
                min = profile_in_min
                max = profile_in_max
                ProfileInLo.Minimum = profile_in_min
                ProfileInLo.Maximum = profile_in_max
                ProfileInHi.Minimum = profile_in_min
                ProfileInHi.Maximum = profile_in_max
                ProfileOutLo.Minimum = Convert.ToDecimal(-1000000000)
                ProfileOutLo.Maximum = Convert.ToDecimal(1000000000)
                ProfileOutHi.Minimum = Convert.ToDecimal(-1000000000)
                ProfileOutHi.Maximum = Convert.ToDecimal(1000000000)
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
                ' Codes 5 to 20 show the sensor B panel, control and label; codes 0 to 4 and Case
                ' Else hide them.
                Panel_sensor_b.Visible = True
                SensorB.Visible = True
                lblSensorB.Visible = True
                SensorAFailLabel.Visible = True
                SensorA_Fail.Visible = True
                get_PV_units()
            ' mV code 6: each bound is doubled, so a row-2 range of -10 to 100 becomes -20 to 200.
            Case 6 ' diff mV
                Panel_RTD_Ohms_Select.Visible = False
                Panel_Res_wires.Visible = False
                Panel_TC_Select.Visible = False
                profile_input_Units = "mV"
                profile_in_min = (min_process(2) + min_process(2))
                profile_in_max = (max_process(2) + max_process(2))
                min = profile_in_min
                max = profile_in_max
                ProfileInLo.Minimum = profile_in_min
                ProfileInLo.Maximum = profile_in_max
                ProfileInHi.Minimum = profile_in_min
                ProfileInHi.Maximum = profile_in_max
                ProfileOutLo.Minimum = Convert.ToDecimal(-1000000000)
                ProfileOutLo.Maximum = Convert.ToDecimal(1000000000)
                ProfileOutHi.Minimum = Convert.ToDecimal(-1000000000)
                ProfileOutHi.Maximum = Convert.ToDecimal(1000000000)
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
            ' mV code 7: the low end is row min minus row max, and the high end is row max minus
            ' row min. A row of -10 to 100 becomes -110 to 110, always centred on zero and twice
            ' as wide as the row.
            Case 7 ' diff mV
                Panel_RTD_Ohms_Select.Visible = False
                Panel_Res_wires.Visible = False
                Panel_TC_Select.Visible = False
                profile_input_Units = "mV"
                profile_in_min = (min_process(2) - max_process(2))
                profile_in_max = (max_process(2) - min_process(2))
                min = profile_in_min
                max = profile_in_max
                ProfileInLo.Minimum = profile_in_min
                ProfileInLo.Maximum = profile_in_max
                ProfileInHi.Minimum = profile_in_min
                ProfileInHi.Maximum = profile_in_max
                ProfileOutLo.Minimum = Convert.ToDecimal(-1000000000)
                ProfileOutLo.Maximum = Convert.ToDecimal(1000000000)
                ProfileOutHi.Minimum = Convert.ToDecimal(-1000000000)
                ProfileOutHi.Maximum = Convert.ToDecimal(1000000000)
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
            ' mV code 8 uses row 2 as is, exactly like code 9.
            Case 8 ' diff mV
                Panel_RTD_Ohms_Select.Visible = False
                Panel_Res_wires.Visible = False
                Panel_TC_Select.Visible = False
                profile_input_Units = "mV"
                profile_in_min = min_process(2)
                profile_in_max = max_process(2)
                min = profile_in_min
                max = profile_in_max
                ProfileInLo.Minimum = profile_in_min
                ProfileInLo.Maximum = profile_in_max
                ProfileInHi.Minimum = profile_in_min
                ProfileInHi.Maximum = profile_in_max
                ProfileOutLo.Minimum = Convert.ToDecimal(-1000000000)
                ProfileOutLo.Maximum = Convert.ToDecimal(1000000000)
                ProfileOutHi.Minimum = Convert.ToDecimal(-1000000000)
                ProfileOutHi.Maximum = Convert.ToDecimal(1000000000)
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
            ' Same setup as code 8: row-2 range unchanged, sensor B controls shown.
            Case 9 ' diff mV
                Panel_RTD_Ohms_Select.Visible = False
                Panel_Res_wires.Visible = False
                Panel_TC_Select.Visible = False
                profile_input_Units = "mV"
                profile_in_min = min_process(2)
                profile_in_max = max_process(2)
                min = profile_in_min
                max = profile_in_max
                ProfileInLo.Minimum = profile_in_min
                ProfileInLo.Maximum = profile_in_max
                ProfileInHi.Minimum = profile_in_min
                ProfileInHi.Maximum = profile_in_max
                ProfileOutLo.Minimum = Convert.ToDecimal(-1000000000)
                ProfileOutLo.Maximum = Convert.ToDecimal(1000000000)
                ProfileOutHi.Minimum = Convert.ToDecimal(-1000000000)
                ProfileOutHi.Maximum = Convert.ToDecimal(1000000000)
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
            ' Thermocouple code 10: row-3 range unchanged, with sensor B controls shown. Here the
            ' title is set after the sensor B lines; nothing between reads title, so the order
            ' does not change the result.
            Case 10 ' thermocouple
                Panel_RTD_Ohms_Select.Visible = False
                Panel_Res_wires.Visible = False
                ' The thermocouple selector is shown in codes 3 and 10 to 15 and hidden in every
                ' other branch.
                Panel_TC_Select.Visible = True
                profile_input_Units = "Deg C"
                profile_in_min = min_process(3)
                profile_in_max = max_process(3)
                min = profile_in_min
                max = profile_in_max
                ProfileInLo.Minimum = profile_in_min
                ProfileInLo.Maximum = profile_in_max
                ProfileInHi.Minimum = profile_in_min
                ProfileInHi.Maximum = profile_in_max
                ProfileOutLo.Minimum = Convert.ToDecimal(-1000000000)
                ProfileOutLo.Maximum = Convert.ToDecimal(1000000000)
                ProfileOutHi.Minimum = Convert.ToDecimal(-1000000000)
                ProfileOutHi.Maximum = Convert.ToDecimal(1000000000)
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
                If (HART_PROFILE_CONFIG.config_input_byte(1) = 1) Then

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
            ' Thermocouple code 11: the mean of each row-3 bound with itself, so the range is row
            ' 3 unchanged; -50 to 1000 stays -50 to 1000.
            Case 11
                Panel_RTD_Ohms_Select.Visible = False
                Panel_Res_wires.Visible = False
                Panel_TC_Select.Visible = True
                profile_input_Units = "Deg C"
                profile_in_min = (min_process(3) + min_process(3)) / 2.0
                profile_in_max = (max_process(3) + max_process(3)) / 2.0
                min = profile_in_min
                max = profile_in_max
                ProfileInLo.Minimum = profile_in_min
                ProfileInLo.Maximum = profile_in_max
                ProfileInHi.Minimum = profile_in_min
                ProfileInHi.Maximum = profile_in_max
                ProfileOutLo.Minimum = Convert.ToDecimal(-1000000000)
                ProfileOutLo.Maximum = Convert.ToDecimal(1000000000)
                ProfileOutHi.Minimum = Convert.ToDecimal(-1000000000)
                ProfileOutHi.Maximum = Convert.ToDecimal(1000000000)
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
                If (HART_PROFILE_CONFIG.config_input_byte(1) = 1) Then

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
            ' Thermocouple code 12: each row-3 bound is doubled, so -50 to 1000 becomes -100 to
            ' 2000.
            Case 12 ' thermocouple
                Panel_RTD_Ohms_Select.Visible = False
                Panel_Res_wires.Visible = False
                Panel_TC_Select.Visible = True
                profile_input_Units = "Deg C"
                profile_in_min = (min_process(3) + min_process(3))
                profile_in_max = (max_process(3) + max_process(3))
                min = profile_in_min
                max = profile_in_max
                ProfileInLo.Minimum = profile_in_min
                ProfileInLo.Maximum = profile_in_max
                ProfileInHi.Minimum = profile_in_min
                ProfileInHi.Maximum = profile_in_max
                ProfileOutLo.Minimum = Convert.ToDecimal(-1000000000)
                ProfileOutLo.Maximum = Convert.ToDecimal(1000000000)
                ProfileOutHi.Minimum = Convert.ToDecimal(-1000000000)
                ProfileOutHi.Maximum = Convert.ToDecimal(1000000000)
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
                If (HART_PROFILE_CONFIG.config_input_byte(1) = 1) Then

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
            ' Thermocouple code 13: low end min minus max, high end max minus min, so -50 to 1000
            ' becomes -1050 to 1050, symmetric about zero.
            Case 13 ' thermocouple
                Panel_RTD_Ohms_Select.Visible = False
                Panel_Res_wires.Visible = False
                Panel_TC_Select.Visible = True
                profile_input_Units = "Deg C"
                profile_in_min = (min_process(3) - max_process(3))
                profile_in_max = (max_process(3) - min_process(3))
                min = profile_in_min
                max = profile_in_max
                ProfileInLo.Minimum = profile_in_min
                ProfileInLo.Maximum = profile_in_max
                ProfileInHi.Minimum = profile_in_min
                ProfileInHi.Maximum = profile_in_max
                ProfileOutLo.Minimum = Convert.ToDecimal(-1000000000)
                ProfileOutLo.Maximum = Convert.ToDecimal(1000000000)
                ProfileOutHi.Minimum = Convert.ToDecimal(-1000000000)
                ProfileOutHi.Maximum = Convert.ToDecimal(1000000000)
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
                If (HART_PROFILE_CONFIG.config_input_byte(1) = 1) Then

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
            ' Thermocouple code 14: row-3 range unchanged, the same setup as codes 10 and 15.
            Case 14 ' thermocouple
                Panel_RTD_Ohms_Select.Visible = False
                Panel_Res_wires.Visible = False
                Panel_TC_Select.Visible = True
                profile_input_Units = "Deg C"
                profile_in_min = min_process(3)
                profile_in_max = max_process(3)
                min = profile_in_min
                max = profile_in_max
                ProfileInLo.Minimum = profile_in_min
                ProfileInLo.Maximum = profile_in_max
                ProfileInHi.Minimum = profile_in_min
                ProfileInHi.Maximum = profile_in_max
                ProfileOutLo.Minimum = Convert.ToDecimal(-1000000000)
                ProfileOutLo.Maximum = Convert.ToDecimal(1000000000)
                ProfileOutHi.Minimum = Convert.ToDecimal(-1000000000)
                ProfileOutHi.Maximum = Convert.ToDecimal(1000000000)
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
                If (HART_PROFILE_CONFIG.config_input_byte(1) = 1) Then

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
            ' Thermocouple code 15: identical to code 14.
            Case 15 ' thermocouple
                Panel_RTD_Ohms_Select.Visible = False
                Panel_Res_wires.Visible = False
                Panel_TC_Select.Visible = True
                profile_input_Units = "Deg C"
                profile_in_min = min_process(3)
                profile_in_max = max_process(3)
                min = profile_in_min
                max = profile_in_max
                ProfileInLo.Minimum = profile_in_min
                ProfileInLo.Maximum = profile_in_max
                ProfileInHi.Minimum = profile_in_min
                ProfileInHi.Maximum = profile_in_max
                ProfileOutLo.Minimum = Convert.ToDecimal(-1000000000)
                ProfileOutLo.Maximum = Convert.ToDecimal(1000000000)
                ProfileOutHi.Minimum = Convert.ToDecimal(-1000000000)
                ProfileOutHi.Maximum = Convert.ToDecimal(1000000000)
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
                If (HART_PROFILE_CONFIG.config_input_byte(1) = 1) Then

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
            ' RTD code 16: the mean of each row-4 bound with itself, so the range is row 4
            ' unchanged. The RTD/ohms selector is shown but the resistance-wire panel is hidden,
            ' as in codes 17 to 20.
            Case 16 ' rtd
                Panel_RTD_Ohms_Select.Visible = True
                Panel_Res_wires.Visible = False
                Panel_TC_Select.Visible = False
                profile_input_Units = "Deg C"
                profile_in_min = (min_process(4) + min_process(4)) / 2.0
                profile_in_max = (max_process(4) + max_process(4)) / 2.0
                min = profile_in_min
                max = profile_in_max
                ProfileInLo.Minimum = profile_in_min
                ProfileInLo.Maximum = profile_in_max
                ProfileInHi.Minimum = profile_in_min
                ProfileInHi.Maximum = profile_in_max
                ProfileOutLo.Minimum = Convert.ToDecimal(-1000000000)
                ProfileOutLo.Maximum = Convert.ToDecimal(1000000000)
                ProfileOutHi.Minimum = Convert.ToDecimal(-1000000000)
                ProfileOutHi.Maximum = Convert.ToDecimal(1000000000)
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
                If (HART_PROFILE_CONFIG.config_input_byte(1) = 1) Then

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
            ' RTD code 17: each row-4 bound is doubled, so -200 to 850 becomes -400 to 1700.
            Case 17 ' rtd
                Panel_RTD_Ohms_Select.Visible = True
                Panel_Res_wires.Visible = False
                Panel_TC_Select.Visible = False
                profile_input_Units = "Deg C"
                profile_in_min = (min_process(4) + min_process(4))
                profile_in_max = (max_process(4) + max_process(4))
                min = profile_in_min
                max = profile_in_max
                ProfileInLo.Minimum = profile_in_min
                ProfileInLo.Maximum = profile_in_max
                ProfileInHi.Minimum = profile_in_min
                ProfileInHi.Maximum = profile_in_max
                ProfileOutLo.Minimum = Convert.ToDecimal(-1000000000)
                ProfileOutLo.Maximum = Convert.ToDecimal(1000000000)
                ProfileOutHi.Minimum = Convert.ToDecimal(-1000000000)
                ProfileOutHi.Maximum = Convert.ToDecimal(1000000000)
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
                If (HART_PROFILE_CONFIG.config_input_byte(1) = 1) Then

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
            ' RTD code 18: low end min minus max, high end max minus min, so -200 to 850 becomes
            ' -1050 to 1050.
            Case 18 ' rtd
                Panel_RTD_Ohms_Select.Visible = True
                Panel_Res_wires.Visible = False
                Panel_TC_Select.Visible = False
                profile_input_Units = "Deg C"
                profile_in_min = (min_process(4) - max_process(4))
                profile_in_max = (max_process(4) - min_process(4))
                min = profile_in_min
                max = profile_in_max
                ProfileInLo.Minimum = profile_in_min
                ProfileInLo.Maximum = profile_in_max
                ProfileInHi.Minimum = profile_in_min
                ProfileInHi.Maximum = profile_in_max
                ProfileOutLo.Minimum = Convert.ToDecimal(-1000000000)
                ProfileOutLo.Maximum = Convert.ToDecimal(1000000000)
                ProfileOutHi.Minimum = Convert.ToDecimal(-1000000000)
                ProfileOutHi.Maximum = Convert.ToDecimal(1000000000)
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
                If (HART_PROFILE_CONFIG.config_input_byte(1) = 1) Then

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
            ' RTD code 19: row-4 range unchanged. The units string is "DegC" with no space here
            ' and in code 20 and Case Else. That exact string is what LblProfileInUnits and the
            ' profile range label show for these codes.
            Case 19 ' rtd
                Panel_RTD_Ohms_Select.Visible = True
                Panel_Res_wires.Visible = False
                Panel_TC_Select.Visible = False
                profile_input_Units = "DegC"
                profile_in_min = min_process(4)
                profile_in_max = max_process(4)
                min = profile_in_min
                max = profile_in_max
                ProfileInLo.Minimum = profile_in_min
                ProfileInLo.Maximum = profile_in_max
                ProfileInHi.Minimum = profile_in_min
                ProfileInHi.Maximum = profile_in_max
                ProfileOutLo.Minimum = Convert.ToDecimal(-1000000000)
                ProfileOutLo.Maximum = Convert.ToDecimal(1000000000)
                ProfileOutHi.Minimum = Convert.ToDecimal(-1000000000)
                ProfileOutHi.Maximum = Convert.ToDecimal(1000000000)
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
                If (HART_PROFILE_CONFIG.config_input_byte(1) = 1) Then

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
            ' RTD code 20: identical to code 19.
            Case 20 ' rtd
                Panel_RTD_Ohms_Select.Visible = True
                Panel_Res_wires.Visible = False
                Panel_TC_Select.Visible = False
                profile_input_Units = "DegC"
                profile_in_min = min_process(4)
                profile_in_max = max_process(4)
                min = profile_in_min
                max = profile_in_max
                ProfileInLo.Minimum = profile_in_min
                ProfileInLo.Maximum = profile_in_max
                ProfileInHi.Minimum = profile_in_min
                ProfileInHi.Maximum = profile_in_max
                ProfileOutLo.Minimum = Convert.ToDecimal(-1000000000)
                ProfileOutLo.Maximum = Convert.ToDecimal(1000000000)
                ProfileOutHi.Minimum = Convert.ToDecimal(-1000000000)
                ProfileOutHi.Maximum = Convert.ToDecimal(1000000000)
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
                If (HART_PROFILE_CONFIG.config_input_byte(1) = 1) Then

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
            ' Any code not matched above: a single RTD input with the wire panel shown and sensor
            ' B hidden. This is the same layout as code 4, except that the units read "DegC".
            Case Else ' rtd
                Panel_RTD_Ohms_Select.Visible = True
                Panel_Res_wires.Visible = True
                Panel_TC_Select.Visible = False
                profile_input_Units = "DegC"
                profile_in_min = min_process(4)
                profile_in_max = max_process(4)
                min = min_process(4)
                max = max_process(4)
                ProfileInLo.Minimum = profile_in_min
                ProfileInLo.Maximum = profile_in_max
                ProfileInHi.Minimum = profile_in_min
                ProfileInHi.Maximum = profile_in_max
                ProfileOutLo.Minimum = Convert.ToDecimal(-1000000000)
                ProfileOutLo.Maximum = Convert.ToDecimal(1000000000)
                ProfileOutHi.Minimum = Convert.ToDecimal(-1000000000)
                ProfileOutHi.Maximum = Convert.ToDecimal(1000000000)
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
                If (HART_PROFILE_CONFIG.config_input_byte(1) = 1) Then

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
        ' Shows the units string chosen by the branch, so this label always matches the unit text
        ' at the end of the profile range label below.
        LblProfileInUnits.Text = profile_input_Units
        ' Re-applies the same plus-or-minus one billion output limits after the branch, so they
        ' hold for every code, including any that a future branch leaves unset.
        ProfileOutLo.Maximum = Convert.ToDecimal(1000000000)
        ProfileOutLo.Minimum = Convert.ToDecimal(-1000000000)
        ProfileOutHi.Maximum = Convert.ToDecimal(1000000000)
        ProfileOutHi.Minimum = Convert.ToDecimal(-1000000000)
        ' loading is lowered before the range labels are written and before calculate_lin_profile
        ' runs, so those steps see loading False while gridLoad is still True.
        loading = False

        ' A list control: clearing it and adding one item leaves exactly one entry after each
        ' call, however many input-type changes came before.
        lblSensor_Range.Items.Clear()
        ' Both arms add the same text; they differ only in lblOhmsNote. The note is shown only
        ' when title is "Ohms " with its trailing space, a literal that only code 0 assigns.
        If (title = "Ohms ") Then
            ' "###0.0" prints at least one integer digit and exactly one decimal, with no group
            ' separator: -10 gives "-10.0" and 1234.56 gives "1234.6". With title "mV " the item
            ' reads "mV  Range (-10.0 to 100.0)", with two spaces because the title ends in a
            ' space and the literal starts with one.
            lblSensor_Range.Items.Add(title & " Range (" & Format(min, "###0.0") & " to " & Format(max, "###0.0") & ")") ' item number 0 for ohms arrays
            lblOhmsNote.Visible = True
        Else
            lblSensor_Range.Items.Add(title & " Range (" & Format(min, "###0.0") & " to " & Format(max, "###0.0") & ")") ' item number 0 for ohms arrays
            lblOhmsNote.Visible = False
        End If
        ' Keeps the same text as the list item in a field, built from the same parts in the same
        ' way, so the two always match.
        sensor_rangeText = title & " Range (" & Format(min, "###0.0") & " to " & Format(max, "###0.0") & ")"

        ' Built from profile_in_min and profile_in_max rather than min and max; every branch keeps
        ' the two pairs equal, so this label and the sensor range show the same numbers, e.g.
        ' "(-10.0 to 100.0) mV".
        Lbl_Profile_in_Range.Text = "(" & Format(profile_in_min, "###0.0") & " to " & Format(profile_in_max, "###0.0") & ") " & profile_input_Units
        ' Copies the input label text, so the output range label shows the sensor range and units,
        ' not the plus-or-minus one billion spin-box limits.
        Lbl_Profile_out_Range.Text = Lbl_Profile_in_Range.Text
        ' Shows PV_units as the branch's get_PV_units call left it.
        lblPVUnits.Text = PV_units
        ' Runs last, once the input and output spin boxes, units and labels all hold their new
        ' values, and while gridLoad is still True.
        calculate_lin_profile()

        ' Lowered only after calculate_lin_profile has returned, closing the span opened at the
        ' top of the Sub.
        gridLoad = False
    End Sub

End Class
