' Rebuilds the profile and process-variable area of the form for the input type coded in
' hart_int(5). After clearing process data and widening the spinner bounds, an If/ElseIf chain
' picks that type's input limits from min_process and max_process, combining them for summed,
' averaged or difference inputs. The same chain sets the profile spinner bounds and starting
' values, locks or unlocks the output spinners, and shows or hides the sensor, wire, thermocouple,
' RTD and wizard panels. Each branch ends with get_PV_units, then a shared tail writes the unit
' and range labels and calls calculate_lin_profile. gridLoad and loading stay True while the
' controls are reset.
Imports System.IO.Ports

Partial Public Class VALNOTRA1615
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no arguments and returns nothing; all input comes from form state. It reads
    ''' hart_int(5), the min_process and max_process pairs, HART_PROFILE_CONFIG.config_input_byte(1)
    ''' and the TC and RTD config titles. It writes results straight into controls and into
    ''' profile_input_Units, profile_in_min, profile_in_max, title and sensor_rangeText, which other
    ''' code in the class can read afterwards.
    ''' </summary>
    Private Sub update_for_PV_signal_change()

        ' Every branch assigns both inlow and inhigh. They are read only after the chain, to build
        ' the range list entry and sensor_rangeText, and no control limit depends on them.
        Dim inlow As Decimal
        Dim inhigh As Decimal

        ' gridLoad is raised before any control is touched and lowered only on the last line, so
        ' it also covers calculate_lin_profile. No Try/Finally surrounds the work, so an exception
        ' thrown part way returns with gridLoad, and possibly loading, still True.
        gridLoad = True

        Call clear_process_data()
        ' Temporary wide bounds, -2000 to 12000 for the input spinners and plus or minus one
        ' billion for the outputs, are set before any branch writes its own limits. Each branch
        ' then sets Minimum before Maximum and puts Value exactly on the new edges, so these
        ' bounds give a neutral starting range whatever the previous input type left behind.
        ProfileInLo.Minimum = -2000
        ProfileInLo.Maximum = 12000
        ProfileInHi.Minimum = -2000
        ProfileInHi.Maximum = 12000
        ProfileOutLo.Maximum = 1000000000
        ProfileOutLo.Minimum = -1000000000
        ProfileOutHi.Maximum = 1000000000
        ProfileOutHi.Minimum = -1000000000
        ' PVLow and PVHigh go back to 0 and 100 on every input-type change, and no branch below
        ' changes them again.
        PVLow.Value = 0
        PVHigh.Value = 100



        ' loading is raised after the bound resets and lowered right after the branch chain and
        ' the output-bound reset. It is therefore already False while the range text is built and
        ' calculate_lin_profile runs. gridLoad, by contrast, spans the whole method.
        loading = True
        ' The slide-wire warning is hidden up front, so only the hart_int(5) = 1 branch needs to
        ' turn it on. Every other branch leaves it hidden.
        lblSlidewireWarning.Visible = False

        ' hart_int(5) selects the layout. Values 0 to 20 each have their own branch. Any other
        ' value, negative ones included, falls to the final Else, which lays out a single RTD
        ' input with sensor B hidden.
        If hart_int(5) = 0 Then '  Resistance, two wires
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = True
            Panel_Res_wires.Visible = True
            Panel_TC_Select.Visible = False
            ' profile_input_Units is the text put into LblProfileInUnits and appended to
            ' Lbl_Profile_in_Range after the chain, so whatever string a branch writes here is
            ' shown verbatim.
            profile_input_Units = "ohms"
            ' Index 0 of min_process and max_process is read only by this branch. The same pair
            ' becomes the spinner limits, the spinner starting values and the printed sensor
            ' range.
            profile_in_min = min_process(0)
            profile_in_max = max_process(0)
            inlow = min_process(0)
            inhigh = max_process(0)

            ProfileInLo.Minimum = profile_in_min
            ProfileInLo.Maximum = profile_in_max
            ProfileInHi.Minimum = profile_in_min
            ProfileInHi.Maximum = profile_in_max
            ProfileOutLo.Minimum = -1000000000
            ProfileOutLo.Maximum = 1000000000
            ProfileOutHi.Minimum = -1000000000
            ProfileOutHi.Maximum = 1000000000

            ' The input and output spinners both start at the input limits. For example, with
            ' limits 0 and 400, In Lo and Out Lo are both 0 and In Hi and Out Hi are both 400. The
            ' output values fit because the output bounds were just set to plus or minus one
            ' billion.
            ProfileInLo.Value = profile_in_min
            ProfileOutLo.Value = profile_in_min
            ProfileInHi.Value = profile_in_max
            ProfileOutHi.Value = profile_in_max

            ' The resistance, slide-wire and mV branches leave the output spinners editable, with
            ' step 1 and a white background. The TC and RTD branches instead make them read-only
            ' with step 0 and a light grey background.
            ProfileOutLo.ReadOnly = False
            ProfileOutHi.ReadOnly = False
            ProfileOutLo.Increment = 1
            ProfileOutHi.Increment = 1
            ProfileOutLo.BackColor = Color.White
            ProfileOutHi.BackColor = Color.White

            PanelTempWizard.Visible = False
            LblTempWizard.Visible = False
            ' "Ohms " keeps its trailing space. After the chain it is compared character for
            ' character to decide whether lblOhmsNote is shown, and it also gives a double space
            ' before "Range" in the range text.
            title = "Ohms "

            ' Each input family sets its own CboPVUnits index before get_PV_units runs: 37 here,
            ' 57 for slide wire, 36 for every mV branch and 32 for every TC and RTD branch.
            CboPVUnits.SelectedIndex = 37
            ' Sensor B's panel, box and label are hidden for the single-input branches 0 to 4 and
            ' the final Else. Branches 5 to 20 show them. The sensor A fail label and control are
            ' made visible in every branch.
            Panel_sensor_b.Visible = False
            SensorB.Visible = False
            lblSensorB.Visible = False
            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True
            ' get_PV_units is the last step of every branch and always follows the new CboPVUnits
            ' index. lblPVUnits takes PV_units only after the whole chain has finished.
            Call get_PV_units()


        ElseIf hart_int(5) = 1 Then ' Resistance, three wires  termays- slide wire
            ' The slide-wire layout hides the RTD, wire and TC panels and labels its profile input
            ' in "%", using index 1 of the limit arrays.
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "%"
            profile_in_min = min_process(1)
            profile_in_max = max_process(1)
            inlow = min_process(1)
            inhigh = max_process(1)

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
            ' This is the only branch that makes lblSlidewireWarning visible; the warning was
            ' hidden before the chain.
            lblSlidewireWarning.Visible = True
            CboPVUnits.SelectedIndex = 57
            Panel_sensor_b.Visible = False
            SensorB.Visible = False
            lblSensorB.Visible = False
            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True
            Call get_PV_units()

        ElseIf hart_int(5) = 2 Then ' mV
            ' The single mV input uses index 2. The combined mV branches 5 to 9 also derive their
            ' limits from this same index 2 pair, so changing that pair moves all of them.
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "mV"
            profile_in_min = min_process(2)
            profile_in_max = max_process(2)
            inlow = min_process(2)
            inhigh = max_process(2)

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
            Call get_PV_units()

        ElseIf hart_int(5) = 3 Then ' TC
            ' Thermocouple layout: the TC select panel is shown and the input limits come from
            ' index 3.
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True
            profile_input_Units = "Deg C"
            profile_in_min = min_process(3)
            profile_in_max = max_process(3)
            inlow = min_process(3)
            inhigh = max_process(3)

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

            ' In temperature layouts the output spinners are locked. Read-only with Increment 0
            ' means the up/down buttons cannot change them either, so they stay at the input
            ' limits written just above unless other code changes them.
            ProfileOutLo.ReadOnly = True
            ProfileOutHi.ReadOnly = True
            ProfileOutLo.Increment = 0
            ProfileOutHi.Increment = 0
            ProfileOutLo.BackColor = Color.LightGray
            ProfileOutHi.BackColor = Color.LightGray

            ' The temperature wizard panel and label are shown only when config_input_byte(1)
            ' equals 1; any other value hides both. Every TC and RTD branch repeats this test,
            ' while the resistance and mV branches always hide the wizard.
            If HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then
                PanelTempWizard.Visible = True
                LblTempWizard.Visible = True
            Else
                PanelTempWizard.Visible = False
                LblTempWizard.Visible = False
            End If
            ' TC branches copy their title from HART_TC_CONFIG.title, so the range text shows that
            ' string rather than a fixed word.
            title = HART_TC_CONFIG.title
            CboPVUnits.SelectedIndex = 32
            Panel_sensor_b.Visible = False
            SensorB.Visible = False
            lblSensorB.Visible = False
            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True
            Call get_PV_units()

        ElseIf hart_int(5) = 4 Then ' RTD
            ' Single RTD layout: both the RTD select panel and the wire panel are shown, and the
            ' limits come from index 4.
            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = True

            Panel_Res_wires.Visible = True
            Panel_TC_Select.Visible = False
            profile_input_Units = "Deg C"
            profile_in_min = min_process(4)
            profile_in_max = max_process(4)
            inlow = min_process(4)
            inhigh = max_process(4)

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
            Call get_PV_units()

        ElseIf hart_int(5) = 5 Then ' Averaged mV NOTE:  the averaging reduces the range so the max and min can differ
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "mV"
            profile_in_min = (min_process(2) + min_process(2)) / 2.0
            profile_in_max = (max_process(2) + max_process(2)) / 2.0
            ' In the combined branches, inlow and inhigh are copied from the computed profile
            ' limits. The printed range therefore shows the combined span, not the single-sensor
            ' span.
            inlow = profile_in_min
            inhigh = profile_in_max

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
            ' Showing the sensor B panel, box and label is what sets the two-input branches apart
            ' from the single mV layout.
            Panel_sensor_b.Visible = True
            SensorB.Visible = True
            lblSensorB.Visible = True
            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True
            Call get_PV_units()

        ElseIf hart_int(5) = 6 Then '  added mV SUM
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "mV"
            ' The summed mV limits are double the single limits: -10 and 100 become -20 and 200.
            profile_in_min = (min_process(2) + min_process(2))
            profile_in_max = (max_process(2) + max_process(2))
            inlow = profile_in_min
            inhigh = profile_in_max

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
            Call get_PV_units()

        ElseIf hart_int(5) = 7 Then '  added mV Difference
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "mV"
            ' The difference limits run from min - max to max - min, so they are always symmetric
            ' about zero. For example, -10 and 100 give -110 and 110.
            profile_in_min = (min_process(2) - max_process(2))
            profile_in_max = (max_process(2) - min_process(2))
            inlow = profile_in_min
            inhigh = profile_in_max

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
            Call get_PV_units()

        ElseIf hart_int(5) = 8 Then
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "mV"
            profile_in_min = (min_process(2))
            profile_in_max = (max_process(2))
            inlow = profile_in_min
            inhigh = profile_in_max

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


            PanelTempWizard.Visible = False
            LblTempWizard.Visible = False
            title = "mV "

            CboPVUnits.SelectedIndex = 36
            Panel_sensor_b.Visible = True
            SensorB.Visible = True
            lblSensorB.Visible = True
            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True
            ProfileOutLo.ReadOnly = False
            ProfileOutHi.ReadOnly = False
            ProfileOutLo.Increment = 1
            ProfileOutHi.Increment = 1
            ProfileOutLo.BackColor = Color.White
            ProfileOutHi.BackColor = Color.White
            Call get_PV_units()

        ElseIf hart_int(5) = 9 Then
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "mV"
            profile_in_min = (min_process(2))
            profile_in_max = (max_process(2))
            inlow = profile_in_min
            inhigh = profile_in_max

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


            PanelTempWizard.Visible = False
            LblTempWizard.Visible = False
            title = "mV "

            CboPVUnits.SelectedIndex = 36
            Panel_sensor_b.Visible = True
            SensorB.Visible = True
            lblSensorB.Visible = True
            SensorAFailLabel.Visible = True
            SensorA_Fail.Visible = True
            ProfileOutLo.ReadOnly = False
            ProfileOutHi.ReadOnly = False
            ProfileOutLo.Increment = 1
            ProfileOutHi.Increment = 1
            ProfileOutLo.BackColor = Color.White
            ProfileOutHi.BackColor = Color.White
            Call get_PV_units()

        ElseIf hart_int(5) = 10 Then ' added TC DIFF
            ' This TC difference branch (10) keeps the single TC range, unlike branch 13, which
            ' computes a difference span. Both show sensor B and lock the outputs.
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True
            profile_input_Units = "Deg C"
            profile_in_min = min_process(3)
            profile_in_max = max_process(3)
            inlow = profile_in_min
            inhigh = profile_in_max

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
            Call get_PV_units()


        ElseIf hart_int(5) = 11 Then ' added TC avg
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True
            profile_input_Units = "Deg C"
            ' For averaged TC, (a + a) / 2 equals a, so the limits match the single TC range. For
            ' example, -200 and 1300 stay -200 and 1300.
            profile_in_min = (min_process(3) + min_process(3)) / 2.0
            profile_in_max = (max_process(3) + max_process(3)) / 2.0
            inlow = profile_in_min
            inhigh = profile_in_max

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
            Call get_PV_units()

        ElseIf hart_int(5) = 12 Then ' added TC sum
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True
            profile_input_Units = "Deg C"
            ' Summed TC limits are doubled. For example, -200 and 1300 become -400 and 2600, and
            ' the input spinners accept that whole span.
            profile_in_min = (min_process(3) + min_process(3))
            profile_in_max = (max_process(3) + max_process(3))
            inlow = profile_in_min
            inhigh = profile_in_max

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
            Call get_PV_units()


        ElseIf hart_int(5) = 13 Then ' added TC diff ( need to compute the setpoint)
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True
            profile_input_Units = "Deg C"
            ' The TC difference span is min - max to max - min. For example, -200 and 1300 give
            ' -1500 and 1500.
            profile_in_min = (min_process(3) - max_process(3))
            profile_in_max = (max_process(3) - min_process(3))
            inlow = profile_in_min
            inhigh = profile_in_max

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
            Call get_PV_units()


        ElseIf hart_int(5) = 14 Then ' added TC avmin
            ' Branches 14 and 15 both keep the single TC limits from index 3 while showing sensor
            ' B. Apart from that, they are laid out exactly like the other two-input TC branches.
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True
            profile_input_Units = "Deg C"
            profile_in_min = min_process(3)
            profile_in_max = max_process(3)
            inlow = profile_in_min
            inhigh = profile_in_max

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
            Call get_PV_units()

        ElseIf hart_int(5) = 15 Then ' added TC avmax
            Panel_RTD_Ohms_Select.Visible = False
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = True
            profile_input_Units = "Deg C"
            profile_in_min = min_process(3)
            profile_in_max = max_process(3)
            inlow = profile_in_min
            inhigh = profile_in_max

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
            Call get_PV_units()


        ElseIf hart_int(5) = 16 Then ' RTD AVG

            ' RTD branches 16 to 20 show the RTD select panel but hide the wire panel. Single RTD
            ' (branch 4) and the Else show both panels.
            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "Deg C"
            ' For averaged RTD, (a + a) / 2 equals a, so the limits are the single RTD limits from
            ' index 4.
            profile_in_min = (min_process(4) + min_process(4)) / 2.0
            profile_in_max = (max_process(4) + max_process(4)) / 2.0
            inlow = profile_in_min
            inhigh = profile_in_max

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
            Call get_PV_units()

        ElseIf hart_int(5) = 17 Then ' RTD SUM
            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "Deg C"
            ' Summed RTD limits are doubled. For example, 0 and 400 become 0 and 800.
            profile_in_min = (min_process(4) + min_process(4))
            profile_in_max = (max_process(4) + max_process(4))
            inlow = profile_in_min
            inhigh = profile_in_max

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
            Call get_PV_units()

        ElseIf hart_int(5) = 18 Then ' RTD diff
            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "Deg C"
            ' The RTD difference span is symmetric about zero. For example, 0 and 400 give -400
            ' and 400.
            profile_in_min = (min_process(4) - max_process(4))
            profile_in_max = (max_process(4) - min_process(4))
            inlow = profile_in_min
            inhigh = profile_in_max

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
            Call get_PV_units()

        ElseIf hart_int(5) = 19 Then ' added Single RTD limit
            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            ' Branches 19, 20 and the Else spell the unit "DegC" without a space. That exact text
            ' is what LblProfileInUnits and Lbl_Profile_in_Range show for them.
            profile_input_Units = "DegC"
            profile_in_min = min_process(4)
            profile_in_max = max_process(4)
            inlow = profile_in_min
            inhigh = profile_in_max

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
            Call get_PV_units()
        ElseIf hart_int(5) = 20 Then ' added Single RTD LimitMIN
            ' Branch 20 matches branch 19 in every assignment, including the single RTD limits and
            ' the visible sensor B controls.
            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = False
            Panel_TC_Select.Visible = False
            profile_input_Units = "DegC"
            profile_in_min = min_process(4)
            profile_in_max = max_process(4)
            inlow = profile_in_min
            inhigh = profile_in_max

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
            Call get_PV_units()

        Else
            ' Fallback for any unmatched hart_int(5). It uses the single RTD limits from index 4,
            ' shows both the RTD select and wire panels, hides sensor B and locks the outputs, as
            ' branch 4 does, but its unit text is "DegC".
            Panel_RTD_Ohms_Select.Visible = True
            Panel_Res_wires.Visible = True
            Panel_TC_Select.Visible = False
            profile_input_Units = "DegC"
            profile_in_min = min_process(4)
            profile_in_max = max_process(4)
            inlow = min_process(4)
            inhigh = max_process(4)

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
            Call get_PV_units()

        End If

        ' Written once after the chain, so the units label always shows the string the branch that
        ' ran assigned to profile_input_Units.
        LblProfileInUnits.Text = profile_input_Units




        ' Every branch already wrote these output bounds. Setting them again here keeps the output
        ' spinners at plus or minus one billion whichever branch ran.
        ProfileOutLo.Maximum = 1000000000
        ProfileOutLo.Minimum = -1000000000
        ProfileOutHi.Maximum = 1000000000
        ProfileOutHi.Minimum = -1000000000

        ' loading is lowered before the range list, the labels and calculate_lin_profile are
        ' updated.
        loading = False

        ' The list is cleared first, so after this method it holds exactly one range entry instead
        ' of accumulating one per input-type change.
        lblSensor_Range.Items.Clear()

        ' Both arms add the identical range text; they differ only in lblOhmsNote. The note shows
        ' only when title is exactly "Ohms ", which branch 0 sets; TC and RTD titles come from the
        ' config objects.
        If title = "Ohms " Then
            ' "###0.0" prints one decimal place, so -10 becomes "-10.0" and 1234.56 becomes
            ' "1234.6". With title "mV ", the entry reads "mV  Range (-10.0 to 100.0)".
            lblSensor_Range.Items.Add(title & " Range (" _
             & Format$(inlow, "###0.0") & " to " & Format$(inhigh, "###0.0") & ")")

            lblOhmsNote.Visible = True
        Else
            lblSensor_Range.Items.Add(title & " Range (" _
            & Format$(inlow, "###0.0") & " to " & Format$(inhigh, "###0.0") & ")")

            lblOhmsNote.Visible = False

        End If
        ' sensor_rangeText is built from the same title, limits and format as the list entry, so
        ' both texts match character for character.
        sensor_rangeText = title & " Range (" & Format$(inlow, "###0.0") & " to" _
            & " " & Format$(inhigh, "###0.0") & ")"

        ' profile_in_min and profile_in_max hold the same values as inlow and inhigh in every
        ' branch, and the unit string is appended after a space. For example, summed mV with -10
        ' and 100 gives "(-20.0 to 200.0) mV".
        Lbl_Profile_in_Range.Text = "(" & Format$(profile_in_min, "###0.0") & " to" _
        & " " & Format$(profile_in_max, "###0.0") & ") " & profile_input_Units

        ' The output range label copies the input range text, consistent with each branch starting
        ' the output spinners at the input limits.
        Lbl_Profile_out_Range.Text = Lbl_Profile_in_Range.Text

        ' PV_units is read only here, after the branch's get_PV_units call, so the label reflects
        ' the units chosen for the new input type.
        lblPVUnits.Text = PV_units


        ' calculate_lin_profile runs last, after every spinner limit and value and the labels have
        ' been set, so it sees the final state for the new input type. gridLoad is still True
        ' while it runs and is cleared only afterwards.
        calculate_lin_profile()
        gridLoad = False

    End Sub
End Class
