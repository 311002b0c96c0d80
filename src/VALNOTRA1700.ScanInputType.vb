' Reads the instrument's live measurements into the form and keeps the input-range controls in
' step with the chosen input type. start_scan does one read with a title row in the log and then
' enables Timerscan, whose Tick handler repeats the same read, display and log step on each
' interval. Both stop Timer1 while they read and restart it afterwards, including on their error
' paths. Each successful read fills the four value boxes and Data_1 to Data_4, writes one log row
' and increments EventCount. configure_for_input_type turns the three selector combos into a
' range_code and display_lo_in/display_hi_in in VALNOTRA1700_CONFIG, then pushes those limits into
' the numeric editors and unit labels, using the shared loading flag so that handlers testing it
' ignore its own control changes.
Partial Public Class VALNOTRA1700
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts a scan by doing one read through the same steps as Timerscan_Tick, then enables
    ''' Timerscan to continue at its interval. Any runtime error jumps to error_handler, which
    ''' restores Timer1 and the cursor but leaves Timerscan off, so a failed start does not begin
    ''' periodic scanning.
    ''' </summary>
    Private Sub start_scan()
        'Just disable the viewing timer to avoid crossinterference
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        ' This call passes the column titles with True as its twelfth argument, while each data
        ' row below passes EventCount, Data_1 to Data_10 and False in the same positions.
        Logger.log("Event", "Signal", "Process", "Output", "Cj (Tamb°C)", "", "", "", "", "", "", True, VALNOTRA1700_MODEL, Supplier_Name)
        'Deal with any error thrown up 
        On Error GoTo error_handler

        ToolStripButtonScan.ForeColor = Color.Green

        ' The read button's click handler runs with 1 as sender and Nothing as event args before
        ' the process read, so its work happens first; any error it raises lands in error_handler
        ' because On Error is already set.
        ToolStripButtonRead_Click(1, Nothing)

        Dim my_status As FT_ERRORS

        ' Fills VALNOTRA1700_PROCESS from the device on dserial; for any status other than FT_OK
        ' the boxes, Data fields and log stay as they were and EventCount does not advance, yet
        ' Timerscan is still enabled below.
        my_status = Command_READ_VALNOTRA1700_PROCESS(dserial, VALNOTRA1700_PROCESS)
        If my_status = FT_ERRORS.FT_OK Then
            ' The ###0.000 pattern gives at least one integer digit and three decimals, so 12.3456
            ' shows as 12.346 and 0.5 as 0.500.
            elec_value.Text = Format(VALNOTRA1700_PROCESS.elec_value, "###0.000")
            Data_1 = Format(VALNOTRA1700_PROCESS.elec_value, "###0.000")
            ' Input type indexes 0 and 1 (the ComboBoxTcSelect and ComboBoxRtdSelect cases in
            ' configure_for_input_type) show the process value with one decimal; index 2 and
            ' above, the process scale case, show three.
            If ComboBoxInputType.SelectedIndex > 1 Then
                Process.Text = Format(VALNOTRA1700_PROCESS.process_variable, "###0.000")
                Data_2 = Format(VALNOTRA1700_PROCESS.process_variable, "###0.000")
            Else
                Process.Text = Format(VALNOTRA1700_PROCESS.process_variable, "###0.0")
                Data_2 = Format(VALNOTRA1700_PROCESS.process_variable, "###0.0")

            End If
            ' When output_type is above 2 the ma_out value is halved and shown with one decimal,
            ' so 20 becomes 10.0; otherwise it is shown unchanged with three decimals, so 20
            ' becomes 20.000.
            If VALNOTRA1700_CONFIG.output_type > 2 Then
                OutputSignal.Text = Format((VALNOTRA1700_PROCESS.ma_out / 2), "###0.0")
                Data_3 = Format((VALNOTRA1700_PROCESS.ma_out / 2), "###0.0")
            Else
                OutputSignal.Text = Format(VALNOTRA1700_PROCESS.ma_out, "###0.000")
                Data_3 = Format(VALNOTRA1700_PROCESS.ma_out, "###0.000")
            End If
            Cold_Junction.Text = Format(VALNOTRA1700_PROCESS.cj_temp, "###0.000")
            Data_4 = Format(VALNOTRA1700_PROCESS.cj_temp, "###0.000")
            ' Only four columns carry data; Data_5 to Data_8 are blanked on every read, while
            ' Data_9 and Data_10 are passed as they stand.
            Data_5 = ""
            Data_6 = ""
            Data_7 = ""
            Data_8 = ""
            Logger.log(EventCount, Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, False, VALNOTRA1700_MODEL, Supplier_Name)
            ' EventCount numbers the data rows and grows only after a row has been logged.
            EventCount = EventCount + 1
        End If
        Timer1.Enabled = True
        Cursor = Cursors.Default
        ' Enabling Timerscan hands later reads to Timerscan_Tick; this line is also reached after
        ' a non-FT_OK status, not only after a good read.
        Timerscan.Enabled = True
        Exit Sub

error_handler:
        Timer1.Enabled = True
        Cursor = Cursors.Default
        ' Unlike the error path in Timerscan_Tick, this one switches Timerscan off.
        Timerscan.Enabled = False
    End Sub
    ''' <summary>
    ''' Repeats the read, display and log steps of start_scan on each Timerscan interval, without
    ''' the title row or the read button call. Both methods hold their own copy of the formatting,
    ''' so a change to one must be made in the other by hand. On error Timerscan is left running, so
    ''' the next tick simply tries again.
    ''' </summary>
    Private Sub Timerscan_Tick(sender As Object, e As EventArgs) Handles Timerscan.Tick
        'Just disable the viewing timer to avoid crossinterference
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor


        'Deal with any error thrown up 
        On Error GoTo error_handler



        Dim my_status As FT_ERRORS

        ' A failed status skips the update for this tick only; Timer1 is still restarted below.
        my_status = Command_READ_VALNOTRA1700_PROCESS(dserial, VALNOTRA1700_PROCESS)
        If my_status = FT_ERRORS.FT_OK Then
            elec_value.Text = Format(VALNOTRA1700_PROCESS.elec_value, "###0.000")
            Data_1 = Format(VALNOTRA1700_PROCESS.elec_value, "###0.000")
            If ComboBoxInputType.SelectedIndex > 1 Then
                Process.Text = Format(VALNOTRA1700_PROCESS.process_variable, "###0.000")
                Data_2 = Format(VALNOTRA1700_PROCESS.process_variable, "###0.000")
            Else
                Process.Text = Format(VALNOTRA1700_PROCESS.process_variable, "###0.0")
                Data_2 = Format(VALNOTRA1700_PROCESS.process_variable, "###0.0")

            End If
            If VALNOTRA1700_CONFIG.output_type > 2 Then
                OutputSignal.Text = Format((VALNOTRA1700_PROCESS.ma_out / 2), "###0.0")
                Data_3 = Format((VALNOTRA1700_PROCESS.ma_out / 2), "###0.0")
            Else
                OutputSignal.Text = Format(VALNOTRA1700_PROCESS.ma_out, "###0.000")
                Data_3 = Format(VALNOTRA1700_PROCESS.ma_out, "###0.000")
            End If
            Cold_Junction.Text = Format(VALNOTRA1700_PROCESS.cj_temp, "###0.000")
            Data_4 = Format(VALNOTRA1700_PROCESS.cj_temp, "###0.000")
            Data_5 = ""
            Data_6 = ""
            Data_7 = ""
            Data_8 = ""
            Logger.log(EventCount, Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, False, VALNOTRA1700_MODEL, Supplier_Name)
            EventCount = EventCount + 1
        End If
        ' Timerscan is not touched here, so ticks keep coming until something disables it.
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub

error_handler:
        Timer1.Enabled = True
        Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Translates the three input selectors into range_code and the display_lo_in/display_hi_in
    ''' limits, picks the unit text and shows only the controls that apply; nothing happens while
    ''' loading is True. ComboBoxInputType index 0 uses ComboBoxTcSelect's index directly as the
    ''' code, index 1 adds 20 to ComboBoxRtdSelect's index, and every other index, including -1 with
    ''' nothing selected, adds 30 to CheckBoxProcessType's index. Results go only into
    ''' VALNOTRA1700_CONFIG and the form's controls.
    ''' </summary>
    Private Sub configure_for_input_type()
        'Enable or disable controls based on input type
        If loading = False Then
            'Input type LowLevel
            If ComboBoxInputType.SelectedIndex = 0 Then
                'Makes the correct controls visible
                PanelProcessScale.Visible = False
                ComboBoxInputUnits.Visible = True
                ComboBoxTcSelect.Visible = True
                ComboBoxRtdSelect.Visible = False
                CheckBoxProcessType.Visible = False

                'Set input type
                input_type = ComboBoxTcSelect.SelectedIndex
                ' range_code takes the same value as input_type, so the code matched below is the
                ' one stored in the configuration.
                VALNOTRA1700_CONFIG.range_code = input_type

                PanelInputProcessrange.Visible = True
                If input_type = 0 Then
                    ' In every unit test here, index 0 is Celsius, index 2 Kelvin, and any other
                    ' index, including 1 or -1 with no unit chosen, falls to Fahrenheit.
                    If ComboBoxInputUnits.SelectedIndex = 0 Then 'If Celsius
                        my_process_Units = "°C"
                        ' Kelvin limits are the Celsius ones plus 273 and Fahrenheit ones follow C
                        ' × 9/5 + 32: -200 °C gives 73 K and -328 °F, 1370 °C gives 1643 K and
                        ' 2498 °F.
                        VALNOTRA1700_CONFIG.display_lo_in = -200
                        VALNOTRA1700_CONFIG.display_hi_in = 1370
                    ElseIf ComboBoxInputUnits.SelectedIndex = 2 Then 'If Kelvin 
                        my_process_Units = "K"
                        VALNOTRA1700_CONFIG.display_lo_in = 73
                        VALNOTRA1700_CONFIG.display_hi_in = 1643
                    Else
                        my_process_Units = "°F" ' If Farenheit
                        VALNOTRA1700_CONFIG.display_lo_in = -328
                        VALNOTRA1700_CONFIG.display_hi_in = 2498
                    End If
                ElseIf input_type = 2 Then
                    If ComboBoxInputUnits.SelectedIndex = 0 Then ' If Celsius
                        my_process_Units = "°C"
                        VALNOTRA1700_CONFIG.display_lo_in = -200
                        VALNOTRA1700_CONFIG.display_hi_in = 1200
                    ElseIf ComboBoxInputUnits.SelectedIndex = 2 Then ' If Kelvin
                        my_process_Units = "K"
                        VALNOTRA1700_CONFIG.display_lo_in = 73
                        VALNOTRA1700_CONFIG.display_hi_in = 1473
                    Else
                        my_process_Units = "°F" 'If Farenheit
                        VALNOTRA1700_CONFIG.display_lo_in = -320
                        VALNOTRA1700_CONFIG.display_hi_in = 2190
                    End If
                ElseIf input_type = 4 Then
                    If ComboBoxInputUnits.SelectedIndex = 0 Then 'If celsius
                        my_process_Units = "°C"
                        VALNOTRA1700_CONFIG.display_lo_in = -200
                        VALNOTRA1700_CONFIG.display_hi_in = 1000
                    ElseIf ComboBoxInputUnits.SelectedIndex = 2 Then ' If Kelvin
                        my_process_Units = "K"
                        VALNOTRA1700_CONFIG.display_lo_in = 73
                        VALNOTRA1700_CONFIG.display_hi_in = 1273
                    Else 'If farenheit
                        my_process_Units = "°F"
                        VALNOTRA1700_CONFIG.display_lo_in = -320
                        VALNOTRA1700_CONFIG.display_hi_in = 1832
                    End If
                ElseIf input_type = 3 Then
                    If ComboBoxInputUnits.SelectedIndex = 0 Then 'If Celsius
                        my_process_Units = "°C" ' If Celsius
                        VALNOTRA1700_CONFIG.display_lo_in = -180
                        VALNOTRA1700_CONFIG.display_hi_in = 1300
                    ElseIf ComboBoxInputUnits.SelectedIndex = 2 Then ' If Kelvin
                        my_process_Units = "K"
                        VALNOTRA1700_CONFIG.display_lo_in = 93
                        VALNOTRA1700_CONFIG.display_hi_in = 1573
                    Else 'If farenheit
                        my_process_Units = "°F"
                        VALNOTRA1700_CONFIG.display_lo_in = -292
                        VALNOTRA1700_CONFIG.display_hi_in = 2372
                    End If

                ElseIf input_type = 1 Then
                    If ComboBoxInputUnits.SelectedIndex = 0 Then 'If Celsius
                        my_process_Units = "°C"
                        VALNOTRA1700_CONFIG.display_lo_in = -200
                        VALNOTRA1700_CONFIG.display_hi_in = 400
                    ElseIf ComboBoxInputUnits.SelectedIndex = 2 Then ' If Kelvin
                        my_process_Units = "K"
                        VALNOTRA1700_CONFIG.display_lo_in = 73
                        VALNOTRA1700_CONFIG.display_hi_in = 673
                    Else 'If farenheit
                        my_process_Units = "°F"
                        VALNOTRA1700_CONFIG.display_lo_in = -320
                        VALNOTRA1700_CONFIG.display_hi_in = 750
                    End If
                ElseIf input_type = 5 Or input_type = 6 Then
                    ' Codes 5 and 6 share one set of limits, as do 9, 10 and 11 further down.
                    If ComboBoxInputUnits.SelectedIndex = 0 Then 'If Celsius
                        my_process_Units = "°C"
                        VALNOTRA1700_CONFIG.display_lo_in = -10
                        VALNOTRA1700_CONFIG.display_hi_in = 1760
                    ElseIf ComboBoxInputUnits.SelectedIndex = 2 Then ' If Kelvin
                        my_process_Units = "K"
                        VALNOTRA1700_CONFIG.display_lo_in = 263
                        VALNOTRA1700_CONFIG.display_hi_in = 2033
                    Else 'If farenheit
                        my_process_Units = "°F"
                        VALNOTRA1700_CONFIG.display_lo_in = 14
                        VALNOTRA1700_CONFIG.display_hi_in = 3200
                    End If
                ElseIf input_type = 7 Then
                    If ComboBoxInputUnits.SelectedIndex = 0 Then 'If Celsius
                        my_process_Units = "°C"
                        VALNOTRA1700_CONFIG.display_lo_in = -100
                        VALNOTRA1700_CONFIG.display_hi_in = 600
                    ElseIf ComboBoxInputUnits.SelectedIndex = 2 Then ' If Kelvin
                        my_process_Units = "K"
                        VALNOTRA1700_CONFIG.display_lo_in = 173
                        VALNOTRA1700_CONFIG.display_hi_in = 873
                    Else 'If farenheit
                        my_process_Units = "°F"
                        VALNOTRA1700_CONFIG.display_lo_in = -148
                        VALNOTRA1700_CONFIG.display_hi_in = 1100
                    End If
                ElseIf input_type = 8 Then
                    If ComboBoxInputUnits.SelectedIndex = 0 Then 'If Celsius
                        my_process_Units = "°C"
                        VALNOTRA1700_CONFIG.display_lo_in = 0
                        VALNOTRA1700_CONFIG.display_hi_in = 1600
                    ElseIf ComboBoxInputUnits.SelectedIndex = 2 Then ' If Kelvin
                        my_process_Units = "K"
                        VALNOTRA1700_CONFIG.display_lo_in = 273
                        VALNOTRA1700_CONFIG.display_hi_in = 1873
                    Else 'If farenheit
                        my_process_Units = "°F"
                        VALNOTRA1700_CONFIG.display_lo_in = 32
                        VALNOTRA1700_CONFIG.display_hi_in = 3000
                    End If
                ElseIf input_type = 10 Or input_type = 11 Or input_type = 9 Then
                    If ComboBoxInputUnits.SelectedIndex = 0 Then 'If Celsius
                        my_process_Units = "°C"
                        VALNOTRA1700_CONFIG.display_lo_in = 0
                        VALNOTRA1700_CONFIG.display_hi_in = 2315
                    ElseIf ComboBoxInputUnits.SelectedIndex = 2 Then ' If Kelvin
                        my_process_Units = "K"
                        VALNOTRA1700_CONFIG.display_lo_in = 273
                        VALNOTRA1700_CONFIG.display_hi_in = 2573
                    Else 'If farenheit
                        my_process_Units = "°F"
                        VALNOTRA1700_CONFIG.display_lo_in = 32
                        VALNOTRA1700_CONFIG.display_hi_in = 4200

                    End If
                Else
                    ' Any code not listed, such as 12, or -1 when ComboBoxTcSelect has no
                    ' selection, gets the 0 to 600 °C limits.
                    If ComboBoxInputUnits.SelectedIndex = 0 Then 'If Celsius
                        my_process_Units = "°C"
                        VALNOTRA1700_CONFIG.display_lo_in = 0
                        VALNOTRA1700_CONFIG.display_hi_in = 600
                    ElseIf ComboBoxInputUnits.SelectedIndex = 2 Then ' If Kelvin
                        my_process_Units = "K"
                        VALNOTRA1700_CONFIG.display_lo_in = 273
                        VALNOTRA1700_CONFIG.display_hi_in = 873
                    Else 'If farenheit
                        my_process_Units = "°F"
                        VALNOTRA1700_CONFIG.display_lo_in = 32
                        VALNOTRA1700_CONFIG.display_hi_in = 1000
                    End If
                End If

            ElseIf ComboBoxInputType.SelectedIndex = 1 Then
                'Mekes the correct controls visible
                PanelInputProcessrange.Visible = True
                PanelProcessScale.Visible = False
                ComboBoxInputUnits.Visible = True
                ComboBoxTcSelect.Visible = False
                ComboBoxRtdSelect.Visible = True
                CheckBoxProcessType.Visible = False

                'Set input type
                input_type = ComboBoxRtdSelect.SelectedIndex + 20
                ' Adding 20 keeps these codes apart from the ComboBoxTcSelect codes, so the first
                ' entry is code 20 and the eighth 27; an empty selection gives 19 and lands in the
                ' final Else.
                VALNOTRA1700_CONFIG.range_code = input_type
                If input_type = 20 Then
                    If ComboBoxInputUnits.SelectedIndex = 0 Then 'If celsius
                        my_process_Units = "°C"
                        VALNOTRA1700_CONFIG.display_lo_in = -200
                        VALNOTRA1700_CONFIG.display_hi_in = 850
                    ElseIf ComboBoxInputUnits.SelectedIndex = 2 Then ' If Kelvin
                        my_process_Units = "K"
                        VALNOTRA1700_CONFIG.display_lo_in = 73
                        VALNOTRA1700_CONFIG.display_hi_in = 1123
                    Else 'If farenheit
                        my_process_Units = "°F"
                        VALNOTRA1700_CONFIG.display_lo_in = -320
                        VALNOTRA1700_CONFIG.display_hi_in = 1560
                    End If
                ElseIf input_type = 21 Then
                    If ComboBoxInputUnits.SelectedIndex = 0 Then 'If Celsius
                        my_process_Units = "°C" ' If Celsius
                        VALNOTRA1700_CONFIG.display_lo_in = -200
                        VALNOTRA1700_CONFIG.display_hi_in = 630
                    ElseIf ComboBoxInputUnits.SelectedIndex = 2 Then ' If Kelvin
                        my_process_Units = "K"
                        VALNOTRA1700_CONFIG.display_lo_in = 73
                        VALNOTRA1700_CONFIG.display_hi_in = 903
                    Else 'If farenheit
                        my_process_Units = "°F"
                        VALNOTRA1700_CONFIG.display_lo_in = -320
                        VALNOTRA1700_CONFIG.display_hi_in = 1166
                    End If
                ElseIf input_type = 22 Then
                    ' Code 22 uses the same limits as code 21 in all three units.
                    If ComboBoxInputUnits.SelectedIndex = 0 Then 'If celsius
                        my_process_Units = "°C"
                        VALNOTRA1700_CONFIG.display_lo_in = -200
                        VALNOTRA1700_CONFIG.display_hi_in = 630
                    ElseIf ComboBoxInputUnits.SelectedIndex = 2 Then ' If Kelvin
                        my_process_Units = "K"
                        VALNOTRA1700_CONFIG.display_lo_in = 73
                        VALNOTRA1700_CONFIG.display_hi_in = 903
                    Else 'If farenheit
                        my_process_Units = "°F"
                        VALNOTRA1700_CONFIG.display_lo_in = -320
                        VALNOTRA1700_CONFIG.display_hi_in = 1166
                    End If
                ElseIf input_type = 23 Then
                    If ComboBoxInputUnits.SelectedIndex = 0 Then 'If celsius
                        my_process_Units = "°C"
                        VALNOTRA1700_CONFIG.display_lo_in = -260
                        VALNOTRA1700_CONFIG.display_hi_in = 960
                    ElseIf ComboBoxInputUnits.SelectedIndex = 2 Then ' If Kelvin
                        my_process_Units = "K"
                        VALNOTRA1700_CONFIG.display_lo_in = 13
                        VALNOTRA1700_CONFIG.display_hi_in = 1233
                    Else 'If farenheit
                        my_process_Units = "°F"
                        VALNOTRA1700_CONFIG.display_lo_in = -436
                        VALNOTRA1700_CONFIG.display_hi_in = 1760
                    End If
                ElseIf input_type = 24 Then
                    If ComboBoxInputUnits.SelectedIndex = 0 Then 'If celsius
                        my_process_Units = "°C"
                        VALNOTRA1700_CONFIG.display_lo_in = -60
                        VALNOTRA1700_CONFIG.display_hi_in = 180
                    ElseIf ComboBoxInputUnits.SelectedIndex = 2 Then ' If Kelvin
                        my_process_Units = "K"
                        VALNOTRA1700_CONFIG.display_lo_in = 213
                        VALNOTRA1700_CONFIG.display_hi_in = 453
                    Else 'If farenheit
                        my_process_Units = "°F"
                        VALNOTRA1700_CONFIG.display_lo_in = -76
                        VALNOTRA1700_CONFIG.display_hi_in = 356
                    End If
                ElseIf input_type = 25 Then
                    If ComboBoxInputUnits.SelectedIndex = 0 Then 'If celsius
                        my_process_Units = "°C"
                        VALNOTRA1700_CONFIG.display_lo_in = -80
                        VALNOTRA1700_CONFIG.display_hi_in = 260
                    ElseIf ComboBoxInputUnits.SelectedIndex = 2 Then ' If Kelvin
                        my_process_Units = "K"
                        VALNOTRA1700_CONFIG.display_lo_in = 193
                        VALNOTRA1700_CONFIG.display_hi_in = 533
                    Else 'If farenheit
                        my_process_Units = "°F"

                        VALNOTRA1700_CONFIG.display_lo_in = -112
                        VALNOTRA1700_CONFIG.display_hi_in = 500
                    End If
                ElseIf input_type = 26 Then
                    If ComboBoxInputUnits.SelectedIndex = 0 Then 'If celsius
                        my_process_Units = "°C"
                        VALNOTRA1700_CONFIG.display_lo_in = -100
                        VALNOTRA1700_CONFIG.display_hi_in = 260
                    ElseIf ComboBoxInputUnits.SelectedIndex = 2 Then ' If Kelvin
                        my_process_Units = "K"
                        VALNOTRA1700_CONFIG.display_lo_in = 173
                        VALNOTRA1700_CONFIG.display_hi_in = 533
                    Else 'If farenheit
                        my_process_Units = "°F"
                        VALNOTRA1700_CONFIG.display_lo_in = -148
                        VALNOTRA1700_CONFIG.display_hi_in = 500
                    End If

                ElseIf input_type = 27 Then
                    If ComboBoxInputUnits.SelectedIndex = 0 Then 'If celsius
                        my_process_Units = "°C"
                        VALNOTRA1700_CONFIG.display_lo_in = -50
                        VALNOTRA1700_CONFIG.display_hi_in = 180
                    ElseIf ComboBoxInputUnits.SelectedIndex = 2 Then ' If Kelvin
                        my_process_Units = "K"
                        VALNOTRA1700_CONFIG.display_lo_in = 223
                        VALNOTRA1700_CONFIG.display_hi_in = 453
                    Else 'If farenheit
                        my_process_Units = "°F"
                        VALNOTRA1700_CONFIG.display_lo_in = -58
                        VALNOTRA1700_CONFIG.display_hi_in = 356
                    End If
                Else
                    ' Codes outside 20 to 27, such as 19 from an empty ComboBoxRtdSelect, take the
                    ' -100 to 260 °C limits, the same as code 26.
                    If ComboBoxInputUnits.SelectedIndex = 0 Then 'If celsius
                        my_process_Units = "°C"
                        VALNOTRA1700_CONFIG.display_lo_in = -100
                        VALNOTRA1700_CONFIG.display_hi_in = 260
                    ElseIf ComboBoxInputUnits.SelectedIndex = 2 Then ' If Kelvin
                        my_process_Units = "K"
                        VALNOTRA1700_CONFIG.display_lo_in = 173
                        VALNOTRA1700_CONFIG.display_hi_in = 533
                    Else 'If farenheit
                        my_process_Units = "°F"
                        VALNOTRA1700_CONFIG.display_lo_in = -148
                        VALNOTRA1700_CONFIG.display_hi_in = 500
                    End If


                End If
            Else
                'Makes the correct controls visible
                PanelProcessScale.Visible = True
                PanelInputProcessrange.Visible = False
                ComboBoxInputUnits.Visible = False
                ComboBoxTcSelect.Visible = False
                ComboBoxRtdSelect.Visible = False
                CheckBoxProcessType.Visible = True

                ' Only this branch sets display_lo_scale and display_hi_scale, resetting them to 0
                ' and 100 each time this input type is configured.
                VALNOTRA1700_CONFIG.display_lo_scale = 0
                VALNOTRA1700_CONFIG.display_hi_scale = 100


                'Set input type
                input_type = CheckBoxProcessType.SelectedIndex + 30
                ' CheckBoxProcessType is read by SelectedIndex, so index 0 gives code 30, index 4
                ' gives 34, and -1 gives 29, which reaches the final Else.
                VALNOTRA1700_CONFIG.range_code = input_type

                ' Every branch sets the unit text to PV and only the limits differ; most are
                ' symmetric about zero, e.g. code 33 spans -10.5 to 10.5.
                If input_type = 34 Then
                    my_process_Units = "PV" 'Process Variable
                    VALNOTRA1700_CONFIG.display_lo_in = -30
                    VALNOTRA1700_CONFIG.display_hi_in = 30
                ElseIf input_type = 30 Then
                    my_process_Units = "PV"  'Process Variable
                    VALNOTRA1700_CONFIG.display_lo_in = -75
                    VALNOTRA1700_CONFIG.display_hi_in = 75
                ElseIf input_type = 31 Then
                    my_process_Units = "PV"  'Process Variable
                    VALNOTRA1700_CONFIG.display_lo_in = -205
                    VALNOTRA1700_CONFIG.display_hi_in = 205
                ElseIf input_type = 32 Then
                    my_process_Units = "PV" 'Process Variable
                    VALNOTRA1700_CONFIG.display_lo_in = -1
                    VALNOTRA1700_CONFIG.display_hi_in = 1
                ElseIf input_type = 33 Then
                    my_process_Units = "PV"  'Process Variable
                    VALNOTRA1700_CONFIG.display_lo_in = -10.5
                    VALNOTRA1700_CONFIG.display_hi_in = 10.5
                ElseIf input_type = 35 Then
                    my_process_Units = "PV"  'Process Variable
                    VALNOTRA1700_CONFIG.display_lo_in = -0.5
                    VALNOTRA1700_CONFIG.display_hi_in = 100.5
                Else ' Always PV
                    ' Codes other than 30 to 35 share the -0.1 to 405 limits.
                    my_process_Units = "PV"
                    VALNOTRA1700_CONFIG.display_lo_in = -0.1
                    VALNOTRA1700_CONFIG.display_hi_in = 405
                End If

            End If

            ' loading is held True while the bounds change, so handlers that test loading,
            ' cboInputType_SelectedIndexChanged among them, skip any events these controls raise
            ' when their Value is pulled into the new range.
            loading = True
            ' A NumericUpDown clamps its Value to the new bounds, so a Value of 1000 drops to 600
            ' when Maximum becomes 600.
            NumericUpDownLowSignal.Minimum = VALNOTRA1700_CONFIG.display_lo_in
            NumericUpDownLowSignal.Maximum = VALNOTRA1700_CONFIG.display_hi_in
            NumUpDownHighSignal.Minimum = VALNOTRA1700_CONFIG.display_lo_in
            NumUpDownHighSignal.Maximum = VALNOTRA1700_CONFIG.display_hi_in
            ' loading is cleared before limit_values runs, so the events raised by anything that
            ' call changes are handled normally.
            loading = False
            limit_values()
            ' The 0.0 pattern shows one decimal, so -10.5 reads -10.5 and 1370 reads 1370.0.
            TextBoxTemperatureLow.Text = Format(VALNOTRA1700_CONFIG.display_lo_in, "0.0")
            TextBoxTemperatureHigh.Text = Format(VALNOTRA1700_CONFIG.display_hi_in, "0.0")
            ' All four unit labels take the same text, one of °C, °F, K or PV.
            LabelProcessUnits1.Text = my_process_Units
            LabelProcessUnits.Text = my_process_Units
            LabelProcessUnits2.Text = my_process_Units
            LabelProcessUnits3.Text = my_process_Units

        End If
        Exit Sub
        Resume Next
    End Sub
    ''' <summary>
    ''' configure_for_input_type runs first so that VALNOTRA1700_CONFIG holds the new range code and
    ''' limits when ConfigToEditor runs. While loading is True this handler does nothing, which also
    ''' covers the changes made inside configure_for_input_type.
    ''' </summary>
    Private Sub cboInputType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxInputType.SelectedIndexChanged
        If loading = False Then
            ToolStripWarning.Visible = True
            Call configure_for_input_type()
            Call ConfigToEditor()
        End If
    End Sub
End Class
