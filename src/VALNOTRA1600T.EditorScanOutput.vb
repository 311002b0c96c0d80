' Moves a transmitter configuration record, TX_CONFIG, between the editor controls and XML copies,
' and runs a timed scan that reads channel process data and logs it. write_TX_config_to_editor
' fills the controls from TX_CONFIG, and write_editor_into_TX_config copies them back before a
' save. While the controls are being filled, the shared loading flag is set so that the change
' handlers leave TX_CONFIG alone. start_scan writes a header row, refreshes the configuration,
' takes one reading and then enables Timerscan, whose ticks repeat the reading and logging. The
' output-type radio buttons reset the output ranges, and when the user makes the change they also
' reset the defaults.
Imports System.IO.Ports
Imports System.Threading
Partial Public Class VALNOTRA1600T
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Returns True only through err_. A normal fill, or an early exit because loading was already
    ''' set, leaves the default False.
    ''' </summary>
    Private Function write_TX_config_to_editor() As Boolean  ' writes out

        On Error GoTo err_

        Set_Update()


        ' When loading is already set, the function returns before touching any control, so a call
        ' made during a fill does nothing.
        If loading Then
            Exit Function
        Else

            Set_Update()

            ' TX_CONFIG holds the input range in °C. For display it becomes F = C × 1.8 + 32, so
            ' 0..100 °C shows as 32..212 °F.
            If deg_F Then
                min_process = CDec(TX_CONFIG.config_input_float(2) * 1.8 + 32)
                max_process = CDec(TX_CONFIG.config_input_float(3) * 1.8 + 32)
                lblOutputProcessUnits.Text = "°F"
            Else
                min_process = TX_CONFIG.config_input_float(2)
                max_process = TX_CONFIG.config_input_float(3)
                lblOutputProcessUnits.Text = "°C"
            End If

            ' Limits are set before the Value assignments at 65–66. A NumericUpDown throws if
            ' Value falls outside Minimum..Maximum, and that exception would jump to err_.
            UpDownOutLow.Minimum = min_process
            UpDownOutLow.Maximum = max_process

            UpDownOutHigh.Minimum = min_process
            UpDownOutHigh.Maximum = max_process


            ' Suppresses the ValueChanged handlers while the title, offset and signal range are
            ' written, so these assignments do not write back into TX_CONFIG.
            loading = True


            LBLtITLE.Text = TX_CONFIG.title


            SensorOffset.Value = (CDec(TX_CONFIG.config_output_floats(3))) ' this is automatically converted
            ' An offset is a difference, so it is scaled by 1.8 without the +32. A 2 °C offset
            ' shows as 3.6 °F.
            SensorOffset_degF.Value = CDec(SensorOffset.Value * 1.8) ' do manual degF conversion

            ' in_min and in_max keep the raw °C input range, which the scan uses for its
            ' out-of-range test.
            in_min = TX_CONFIG.config_input_float(2)
            in_max = TX_CONFIG.config_input_float(3)


            txtSignalRangeLow.Text = Format(min_process, "###0.0")
            txtSignalRangeHigh.Text = Format(max_process, "###0.0")

            ' loading is clear for the tag, filter and process-range assignments.
            ' txtTagNumber1_TextChanged therefore runs here, writes the cleaned tag back and shows
            ' Warning.
            loading = False

            txtTagNumber1.Text = TX_CONFIG.tag_number

            ' A stored value of 1 means filter 0. Any other stored value is filter × 16, so a
            ' stored 48 shows as filter 3. write_editor_into_TX_config does the reverse.
            If TX_CONFIG.config_output_int(2) = 1 Then ' Filter msg to int message  converstion as filter is shared with higher priced TX.
                filter.Value = 0
            Else
                filter.Value = TX_CONFIG.config_output_int(2) / 16
            End If

            UpDownOutLow.Value = CDec(TX_CONFIG.config_output_floats(0))
            UpDownOutHigh.Value = CDec(TX_CONFIG.config_output_floats(1))

            ' loading stays set while a radio button is checked. Its CheckedChanged handler then
            ' only sets the output limits that upDownOut1Low, UpDownOut1High and ErrorOutSignal
            ' need, and does not overwrite TX_CONFIG with its defaults.
            loading = True

            ' config_output_int(0) is 0 for mA and 1 for volts. Any other value selects bipolar
            ' volts.
            If TX_CONFIG.config_output_int(0) = 0 Then
                RadButtOut1mA.Checked = True
                RadButtOut1Volts.Checked = False
                RadButtOut1BipolarVolts.Checked = False

            Else
                If TX_CONFIG.config_output_int(0) = 1 Then

                    RadButtOut1mA.Checked = False
                    RadButtOut1Volts.Checked = True
                    RadButtOut1BipolarVolts.Checked = False

                Else

                    RadButtOut1mA.Checked = False
                    RadButtOut1Volts.Checked = False
                    RadButtOut1BipolarVolts.Checked = True

                End If

            End If

            ' Cleared before the output values are assigned. The upDownOut1 ValueChanged handlers
            ' therefore write the same values back into floats(4) and (5) and show Warning.
            loading = False

            upDownOut1Low.Value = CDec(TX_CONFIG.config_output_floats(4))
            UpDownOut1High.Value = CDec(TX_CONFIG.config_output_floats(5))


            ' Clamps the stored error output to the limits the radio handler just set. With mA
            ' selected, a stored 25 becomes 22 and a stored -1 becomes 0.
            If TX_CONFIG.config_output_floats(2) > ErrorOutSignal.Maximum Then
                ErrorOutSignal.Value = ErrorOutSignal.Maximum
            Else
                If TX_CONFIG.config_output_floats(2) < ErrorOutSignal.Minimum Then
                    ErrorOutSignal.Value = ErrorOutSignal.Minimum
                Else
                    ' Format rounds to one decimal and returns a string, which VB converts back to
                    ' Decimal on assignment, so 21.47 becomes 21.5.
                    ErrorOutSignal.Value = Format((TX_CONFIG.config_output_floats(2)), "#0.0")
                End If
            End If

        End If


    Exit_here:
        loading = False
        Exit Function

' Any error on the path shows a message, closes the port and returns True. Exit_here clears
' loading so the change handlers are not left suppressed.
err_:
        MessageBox.Show("Error  reading config")
        Close_Port()
        write_TX_config_to_editor = True
        GoTo Exit_here


    End Function

    ''' <summary>
    ''' Copies the controls into TX_CONFIG and always returns False. Only SensorOffset is read back;
    ''' SensorOffset_degF is not.
    ''' </summary>
    Public Function write_editor_into_TX_config() As Boolean  ' writes out  to 

        'this lot are txt box entries so can be written into the screen without issue as we dont have acces to the transmitter

        TX_CONFIG.tag_number = CleanString(txtTagNumber1.Text)

        ' Filter 0 is stored as 1, and any other setting is stored as filter × 16, so a filter of
        ' 2 is stored as 32.
        If filter.Value = 0 Then
            TX_CONFIG.config_output_int(2) = 1  '  filter  input msg 0 not allowed
        Else
            TX_CONFIG.config_output_int(2) = filter.Value * 16 ' Filter 
        End If

        ' config_output_int(3) and config_output_int(1) are forced to 0 on every write, whatever
        ' was loaded.
        TX_CONFIG.config_output_int(3) = 0 'readback is always off for thie TX
        TX_CONFIG.config_output_int(1) = 0

        If deg_F Then
            ' Converts °F back to °C with (F − 32) × 0.55555556, so 212 °F is stored as about 100
            ' °C.
            TX_CONFIG.config_output_floats(0) = CDec(((UpDownOutLow.Value - 32) * 0.55555556))
            TX_CONFIG.config_output_floats(1) = CDec(((UpDownOutHigh.Value - 32) * 0.55555556))
        Else
            TX_CONFIG.config_output_floats(0) = UpDownOutLow.Value
            TX_CONFIG.config_output_floats(1) = UpDownOutHigh.Value
        End If


        TX_CONFIG.config_output_floats(2) = ErrorOutSignal.Value

        ' Reverses the mapping used when loading: mA gives 0, volts gives 1, and anything else
        ' gives 2 (bipolar).
        If RadButtOut1mA.Checked Then
            TX_CONFIG.config_output_int(0) = 0
        Else
            If RadButtOut1Volts.Checked Then
                TX_CONFIG.config_output_int(0) = 1
            Else
                TX_CONFIG.config_output_int(0) = 2
            End If

        End If

        TX_CONFIG.config_output_floats(3) = CDec(SensorOffset.Value)
        TX_CONFIG.config_output_floats(4) = CDec(upDownOut1Low.Value)
        TX_CONFIG.config_output_floats(5) = CDec(UpDownOut1High.Value)


        TX_CONFIG.config_output_floats(2) = CDec(ErrorOutSignal.Value)

        ' Resets the process-range limits to the raw °C input range, whatever deg_F is set to.
        min_process = TX_CONFIG.config_input_float(2)
        max_process = TX_CONFIG.config_input_float(3)

        UpDownOutLow.Minimum = min_process
        UpDownOutLow.Maximum = max_process

        UpDownOutHigh.Minimum = min_process
        UpDownOutHigh.Maximum = max_process

        write_editor_into_TX_config = False
        loading = False

    End Function

    ''' <summary>
    ''' Clears deg_F so the working copy is shown in °C, then reads the working XML (True) and
    ''' refills the editor.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.Click
        Me.Cursor = Cursors.WaitCursor

        deg_F = 0

        get_VALNOTRA16xx_xml(True, VALNOTRA1600T_MODEL)
        write_TX_config_to_editor()

        Me.Cursor = Cursors.Default
        Set_Update()

    End Sub

    ''' <summary>
    ''' Each tick turns Timer1 off during the read and back on afterwards. Only an FT_OK result
    ''' updates the labels and logs a row, and any other result is ignored.
    ''' </summary>
    Private Sub Timerscan_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timerscan.Tick
        Dim data_string1 As String

        Timer1.Enabled = False

        Me.Cursor = Cursors.WaitCursor

        On Error GoTo ErrorHandler


        Select Case Command_READ_CHANNEL_PROCESS(dserial, MY_PROCESS_DATA, 1)
            Case FT_ERRORS.FT_OK
                ' hard codes engineering units to Deg C
                If in_max > in_min Then 'test to see if inverted input is possible

                    If MY_PROCESS_DATA.PROCESS_DATA(2) > in_max Or MY_PROCESS_DATA.PROCESS_DATA(2) < in_min Then
                        lblIn1Signal.Text = "Range"
                        Data_1 = "Range"

                        lblCh1Proces.Text = "Range"
                        Data_2 = "Range"
                    Else
                        lblIn1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000 " & input_units)
                        Data_1 = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")

                        lblCh1Proces.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0 °C")
                        Data_2 = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0")
                    End If
                Else
                    ' Inverted range, where in_min ≥ in_max. Valid readings lie from in_max up to
                    ' in_min; with in_min 100 and in_max 0, 120 gives "Range" and 50 is shown.
                    If MY_PROCESS_DATA.PROCESS_DATA(2) > in_min Or MY_PROCESS_DATA.PROCESS_DATA(2) < in_max Then
                        lblIn1Signal.Text = "Range"
                        Data_1 = "Range"

                        lblCh1Proces.Text = "Range"
                        Data_2 = "Range"
                    Else
                        lblIn1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000 " & input_units)
                        Data_1 = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")

                        lblCh1Proces.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0 °C")
                        Data_2 = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0")
                    End If
                End If

                ' Only output type 0 gets " mA". Types 1 and 2 both get " V".
                If TX_CONFIG.config_output_int(0) = 0 Then
                    data_string1 = " mA"
                Else
                    data_string1 = " V"
                End If
                ' The output label shows PROCESS_DATA(4) while Data_3 logs PROCESS_DATA(3).
                ' lblCh1PerOut and Data_4 use those two indexes the other way round.
                lblOut1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000" & data_string1)
                Data_3 = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.000")

                lblCh1PerOut.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")
                Data_4 = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.00")


                ColdJunction.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(5), "####0.0 °C")
                Data_5 = Format(MY_PROCESS_DATA.PROCESS_DATA(5), "####0.0")


                ' Columns 6–8 are logged blank. Data_9 and Data_10 are passed as they stand.
                Data_6 = ""
                Data_7 = ""
                Data_8 = ""

                ' The False flag marks a data row, where start_scan passes True for the header.
                ' EventCount numbers each logged row.
                log(EventCount, Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, False, VALNOTRA1600T_MODEL, Supplier_Name)
                EventCount = EventCount + 1

            Case Else

        End Select


        ' Set after every tick, including ticks where the read did not return FT_OK.
        lblMonitor.ForeColor = Color.Red
        lblMonitor.Text = "RECORDING"


        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub
ErrorHandler:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

    End Sub

    ''' <summary>
    ''' Only prepares the monitor panel and the RECORD label. It does not enable Timerscan.
    ''' </summary>
    Private Sub ToolStripButtonScan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.Click
        'forces first element in focus - the tagname on logger page
        txtTagNumber1.Focus()
        Me.Refresh() ' ensures the screen is redraw to eliminate ghosting if for some reason two forms are overlapping


        PanelMonitor.Visible = True
        ButtonHalt.Visible = False
        ButtonScreen.Visible = True
        ButtonScreen.BackColor = Color.LightGray

        lblMonitor.Visible = True
        lblMonitor.Text = "RECORD"
        lblMonitor.ForeColor = Color.Black

    End Sub


    ''' <summary>
    ''' Works in a fixed order: header row, configuration refresh, one reading, then Timerscan. An
    ''' error anywhere leaves Timerscan disabled.
    ''' </summary>
    Private Sub start_scan()

        Dim data_string2 As String

        Timer1.Enabled = False


        Me.Cursor = Cursors.WaitCursor

        On Error GoTo ErrorHandler


        ' The header row's first five column titles match Data_1..Data_5 in the data rows.
        log("Event", "Signal In", "Process", "Signal Out", "% Signal Out", "CJ (Tamb °C)", "", "", "", "", "", True, VALNOTRA1600T_MODEL, Supplier_Name)

        ToolStripButtonScan.ForeColor = Color.Green


        ' Runs before the first read so that the range test and unit suffix below use whatever
        ' this handler leaves in in_min, in_max and TX_CONFIG.
        ToolStripButtonRead_Click(1, Nothing)  ' clicks the Form Load Loads up the local tx_config with the current transmitter settings


        Select Case Command_READ_CHANNEL_PROCESS(dserial, MY_PROCESS_DATA, 1)
            Case FT_ERRORS.FT_OK

                ' hard codes engineering units to Deg C
                If in_max > in_min Then 'test to see if inverted input is possible
                    If MY_PROCESS_DATA.PROCESS_DATA(2) > in_max Or MY_PROCESS_DATA.PROCESS_DATA(2) < in_min Then
                        lblIn1Signal.Text = "Range"
                        Data_1 = "Range"

                        lblCh1Proces.Text = "Range"
                        Data_2 = "Range"
                    Else
                        lblIn1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000 " & input_units)
                        Data_1 = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")

                        lblCh1Proces.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0 °C")
                        Data_2 = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0")
                    End If
                Else
                    If MY_PROCESS_DATA.PROCESS_DATA(2) > in_min Or MY_PROCESS_DATA.PROCESS_DATA(2) < in_max Then
                        lblIn1Signal.Text = "Range"
                        Data_1 = "Range"

                        lblCh1Proces.Text = "Range"
                        Data_2 = "Range"
                    Else
                        lblIn1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000 " & input_units)
                        Data_1 = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")

                        lblCh1Proces.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0 °C")
                        Data_2 = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0")
                    End If
                End If


                If TX_CONFIG.config_output_int(0) = 0 Then
                    data_string2 = " mA"
                Else
                    data_string2 = " V"
                End If
                lblOut1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000" & data_string2)
                Data_3 = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.000")


                lblCh1PerOut.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")
                Data_4 = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.00")

                ColdJunction.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(5), "####0.0 °C")
                Data_5 = Format(MY_PROCESS_DATA.PROCESS_DATA(5), "####0.0")

                Data_6 = ""
                Data_7 = ""
                Data_8 = ""

                log(EventCount, Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, False, VALNOTRA1600T_MODEL, Supplier_Name)
                EventCount = 1 + EventCount
            Case Else
        End Select

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        ' Reached only when no error was raised, whatever the read result was, so the timed scan
        ' then starts.
        Timerscan.Enabled = True



        Exit Sub
ErrorHandler:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' On error the periodic scan stays off, while Timer1 and the cursor are restored.
        Timerscan.Enabled = False


    End Sub


    Private Sub upDownOut1Low_GotFocus1(ByVal sender As Object, ByVal e As System.EventArgs) Handles upDownOut1Low.GotFocus

    End Sub

    ''' <summary>
    ''' Writes floats(4) only for changes made while loading is clear, and shows Warning to mark
    ''' unsent edits.
    ''' </summary>
    Private Sub upDownOut1Low_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles upDownOut1Low.ValueChanged

        If loading = False Then

            TX_CONFIG.config_output_floats(4) = CDec(upDownOut1Low.Value)
            Set_Update()
            Warning.Visible = True
        End If
    End Sub

    Private Sub UpDownOut1High_GotFocus1(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpDownOut1High.GotFocus

    End Sub


    ''' <summary>
    ''' Works the same way for the high end, which is stored in floats(5).
    ''' </summary>
    Private Sub UpDownOut1High_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpDownOut1High.ValueChanged

        If loading = False Then

            TX_CONFIG.config_output_floats(5) = CDec(UpDownOut1High.Value)
            Set_Update()
            Warning.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' The limits are applied even while loading, so the values write_TX_config_to_editor assigns
    ''' afterwards fit. Set_Update and Warning also run when the button is unchecked, so a switch
    ''' raises two events.
    ''' </summary>
    Private Sub RadButtOut1mA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadButtOut1mA.CheckedChanged


        If RadButtOut1mA.Checked = True Then

            'make this changeable but safe
            upDownOut1Low.Minimum = 0
            upDownOut1Low.Maximum = 21.5

            UpDownOut1High.Minimum = 0
            UpDownOut1High.Maximum = 21.5

            ErrorOutSignal.Minimum = 0
            ErrorOutSignal.Maximum = 22

            If loading = False Then

                ' Defaults for a user switch: 0..100 process maps to 4..20 mA, and the error
                ' output is 21.5 mA.
                TX_CONFIG.config_output_floats(0) = 0     '  4 mA
                TX_CONFIG.config_output_floats(1) = 100   '  20 mA
                TX_CONFIG.config_output_floats(4) = 4     '  4 mA
                TX_CONFIG.config_output_floats(5) = 20   '  20 mA
                'strong safe limit

                TX_CONFIG.config_output_floats(2) = CDec(21.5)
                ' These assignments also run the ValueChanged handlers, which write the same 4 and
                ' 20 into floats(4) and (5) again.
                ErrorOutSignal.Value = 21.5

                UpDownOut1High.Value = 20
                upDownOut1Low.Value = 4

            End If

        End If
        Set_Update()
        Warning.Visible = True
    End Sub

    ''' <summary>
    ''' Volts mode limits the output to 0..10.1 and the error output to 0..10.2. A user switch sets
    ''' 0..10 V with an error output of 10.1 V.
    ''' </summary>
    Private Sub RadButtOut1Volts_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadButtOut1Volts.CheckedChanged
        If RadButtOut1Volts.Checked = True Then


            'make this changeable but safe
            upDownOut1Low.Minimum = 0
            upDownOut1Low.Maximum = 10.1

            UpDownOut1High.Minimum = 0
            UpDownOut1High.Maximum = 10.1

            ErrorOutSignal.Minimum = 0
            ErrorOutSignal.Maximum = 10.2


            If loading = False Then

                TX_CONFIG.config_output_floats(0) = 0     '  0 V
                TX_CONFIG.config_output_floats(1) = 100   '  100 %
                TX_CONFIG.config_output_floats(4) = 0     '  0 V
                TX_CONFIG.config_output_floats(5) = 10    '  10 V
                'strong safe limit
                TX_CONFIG.config_output_floats(2) = CDec(10.1)
                ErrorOutSignal.Value = 10.1
                UpDownOut1High.Value = 10
                upDownOut1Low.Value = 0

            End If

        End If
        Set_Update()
        Warning.Visible = True


    End Sub

    ''' <summary>
    ''' Bipolar mode uses a lower limit of −10 for the low end and −10.1 for the high end. A user
    ''' switch sets −10..10 V with an error output of 10.1 V.
    ''' </summary>
    Private Sub RadButtOut1BipolarVolts_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadButtOut1BipolarVolts.CheckedChanged
        If RadButtOut1BipolarVolts.Checked = True Then


            'make this changeable but safe
            upDownOut1Low.Minimum = -10
            upDownOut1Low.Maximum = 10.1

            UpDownOut1High.Minimum = -10.1
            UpDownOut1High.Maximum = 10.1

            ErrorOutSignal.Minimum = -10.1
            ErrorOutSignal.Maximum = 10.2


            If loading = False Then

                TX_CONFIG.config_output_floats(0) = 0     '  0 V
                TX_CONFIG.config_output_floats(1) = 100   '  100 %
                TX_CONFIG.config_output_floats(4) = -10     '  -10 V
                TX_CONFIG.config_output_floats(5) = 10    '  10 V
                'strong safe limit
                TX_CONFIG.config_output_floats(2) = CDec(10.1)
                ErrorOutSignal.Value = 10.1
                UpDownOut1High.Value = 10
                upDownOut1Low.Value = -10

            End If

        End If
        Set_Update()
        Warning.Visible = True


    End Sub
    ''' <summary>
    ''' When TrapKey returns True, setting e.Handled discards the typed character.
    ''' </summary>
    Private Sub txtOut1ProcessHigh_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = XML_file_Handler.TrapKey(Asc(e.KeyChar))
    End Sub


    Private Sub txtOut1ProcessLow_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = XML_file_Handler.TrapKey(Asc(e.KeyChar))
    End Sub

    ''' <summary>
    ''' Runs on every keystroke and during a fill, and stores the tag after CleanString.
    ''' </summary>
    Private Sub txtTagNumber1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTagNumber1.TextChanged

        TX_CONFIG.tag_number = CleanString(txtTagNumber1.Text)
        Set_Update()
        Warning.Visible = True
    End Sub


    Private Sub txtIn1ProcessUnits_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)


    End Sub

    Private Sub txtOut1ProcessLow_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = XML_file_Handler.TrapKey(Asc(e.KeyChar))
    End Sub

    ''' <summary>
    ''' Copies upDownOut1Low into process-range slot floats(0), not into floats(4).
    ''' </summary>
    Private Sub txtOut1ProcessLow_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        TX_CONFIG.config_output_floats(0) = upDownOut1Low.Value

    End Sub

    Private Sub txtOut1ProcessHigh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = XML_file_Handler.TrapKey(Asc(e.KeyChar))
    End Sub

    ''' <summary>
    ''' Copies UpDownOut1High into floats(1), in the same way.
    ''' </summary>
    Private Sub txtOut1ProcessHigh_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        TX_CONFIG.config_output_floats(1) = UpDownOut1High.Value

    End Sub

    Private Sub ToolStripButtonFileSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.Click
        Me.Cursor = Cursors.WaitCursor

        ' Moving focus away commits any value still being typed in an up-down control before
        ' write_editor_into_TX_config reads it.
        txtTagNumber1.Focus()
        write_editor_into_TX_config()
        ' False selects the file copy, where the working-copy buttons pass True.
        Call Save_VALNOTRA16xx_Xml(False, VALNOTRA1600T_MODEL)
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub ToolStripButtonFileLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileLoad.Click

        Me.Cursor = Cursors.WaitCursor
        Call get_VALNOTRA16xx_xml(False, VALNOTRA1600T_MODEL)
        write_TX_config_to_editor()
        Me.Cursor = Cursors.Default

        Set_Update()
    End Sub

    Private Sub ToolStripButton1WorkingSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.Click
        ' Turns the working-load button red after a working save.
        ToolStripButton1WorkingLoad.ForeColor = Color.Red
        Me.Cursor = Cursors.WaitCursor

        txtTagNumber1.Focus()
        write_editor_into_TX_config()
        Call Save_VALNOTRA16xx_Xml(True, VALNOTRA1600T_MODEL)
        Me.Cursor = Cursors.Default

    End Sub


End Class
