' Moves a transmitter configuration held in TX_CONFIG between the device, this editor form and XML
' files, and runs a timed live readout that logs each reading. write_TX_config_to_editor fills the
' controls from TX_CONFIG and derives the process limits from the calibration points, while
' write_editor_into_TX_config copies the controls back. The save buttons call
' write_editor_into_TX_config before writing XML, and the load buttons read XML and then call the
' fill. The shared loading flag keeps the control change handlers from writing back into TX_CONFIG
' while the form is being filled. start_scan logs a heading row and one reading, then enables
' Timerscan, whose ticks repeat the same read, display and log step.
Option Strict Off
Option Explicit On

Imports System.IO
Imports System


Partial Public Class VALNOTRA1600B
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sends TX_CONFIG to the device on dserial and returns True on failure and False on success,
    ''' so callers treat True as the error case. The non-OK status path and any runtime error both
    ''' show the same message and close the port. The blink indicator is stopped once the command
    ''' returns, whether or not it succeeded.
    ''' </summary>
    Private Function write_TX_config_to_device() As Boolean

        On Error GoTo ErrorHandle
        Dim writebuffer As FT_ERRORS = Command_WRITE_CONFIG(dserial, TX_CONFIG, 1)
        If withBlinkObject IsNot Nothing Then
            withBlinkObject.Blink = False
        End If

        If writebuffer <> FT_ERRORS.FT_OK Then
            On Error GoTo ErrorHandle
            MsgBox("Error writing config", MsgBoxStyle.Exclamation)
            write_TX_config_to_device = True
            Close_Port()
            Exit Function
        Else
            ' Success leaves the return value at its default of False.
            Exit Function
        End If
' Reached for runtime errors raised by the write call or the blink update, and behaves the same as
' the non-OK branch.
ErrorHandle:

        MsgBox("Error writing config", MsgBoxStyle.Exclamation)
        write_TX_config_to_device = True
        Close_Port()
        Exit Function
    End Function
    ''' <summary>
    ''' Fills the editor controls from TX_CONFIG, but only while loading is False. If loading is
    ''' already set, it closes the port and returns False without touching the screen. It returns
    ''' True only after a runtime error, once it has reset loading and closed the port. loading is
    ''' raised around the assignments whose change handlers would otherwise write defaults or
    ''' warnings back.
    ''' </summary>
    Private Function write_TX_config_to_editor() As Boolean

        On Error GoTo ErrorHandle

        'turn off event handling until screen updated

        Set_Update()


        If loading = False Then
            Dim x As Integer
            Dim y As Integer
            Dim Max_X As Integer
            Dim Max_Y As Integer

            'work out screen limits
            min_process = 100000000
            ' The calibration table in fp is read at odd indices starting at 3, one per point, so
            ' the loop end is twice the point count plus 2. With config_input_byte(2) = 3 the end
            ' is 8 and x visits 3, 5 and 7. The minimum starts far above any expected value, so
            ' the first point replaces it.
            Max_X = (TX_CONFIG.config_input_byte(2) * 2) + 2
            For x = 3 To Max_X Step 2
                If TX_CONFIG.fp(x) < min_process Then min_process = TX_CONFIG.fp(x)

            Next x

            ' The maximum uses the same odd-index walk, starting far below any expected value.
            ' With no calibration points neither loop runs and both keep their starting values.
            max_process = -10000000
            Max_Y = (TX_CONFIG.config_input_byte(2) * 2) + 2
            For x = 3 To Max_Y Step 2
                If TX_CONFIG.fp(x) > max_process Then max_process = TX_CONFIG.fp(x)
            Next x

            'everything else
            ProcessOutLow.Minimum = min_process - ((max_process - min_process) / 10)
            ' Each process output limit extends the calibration span by a tenth on both sides, so
            ' with min 0 and max 100 the control allows -10 to 110.
            ProcessOutLow.Maximum = max_process + ((max_process - min_process) / 10)

            ProcessOutHigh.Minimum = min_process - ((max_process - min_process) / 10)
            ProcessOutHigh.Maximum = max_process + ((max_process - min_process) / 10)

            ' Tare and TareOffset are limited to the calibration span itself, with no margin, and
            ' share the same limits.
            TareOffset.Minimum = min_process
            TareOffset.Maximum = max_process
            Tare.Minimum = min_process
            Tare.Maximum = max_process

            'screen not set so stop event handling off
            loading = True
            'everything else
            If TX_CONFIG.config_input_byte(1) = 0 Then
                ' A config_input_byte(1) of zero picks the first rate entry, and any other value
                ' picks the second.
                cboRate.SelectedIndex = 0
            Else
                cboRate.SelectedIndex = 1
            End If

            ' write_editor_into_TX_config stores this point count back into config_input_byte(2).
            NumberCalPoint.Value = TX_CONFIG.config_input_byte(2)

            ' Format rounds to three decimals and returns text, which Option Strict Off converts
            ' into the control's Value.
            SensorBalance.Value = Format(TX_CONFIG.config_input_float(0), "###0.000")
            CalibationFactor.Value = Format(TX_CONFIG.config_input_float(1), "###0.000")

            'turn off event handling until screen updated

            Set_Update()

            ' Setting a radio button runs its CheckedChanged handler. With loading True, those
            ' handlers only set the SignalOut limits for the mode and skip their defaults, so the
            ' stored SignalOut values assigned later are checked against the right limits. Output
            ' mode 0 is mA, 1 is volts, and any other value is bipolar volts.
            If TX_CONFIG.config_output_int(0) = 0 Then
                RadButtOut1mA.Checked = True
                RadButtOut1Volts.Checked = False
                RadButtOut1BipolarVolts.Checked = False

                outputUnits = "mA"

            ElseIf TX_CONFIG.config_output_int(0) = 1 Then
                RadButtOut1mA.Checked = False
                RadButtOut1Volts.Checked = True
                RadButtOut1BipolarVolts.Checked = False

                outputUnits = "V"
            Else
                RadButtOut1mA.Checked = False
                RadButtOut1Volts.Checked = False
                RadButtOut1BipolarVolts.Checked = True

                outputUnits = "V"

            End If

            ' start_scan also uses outputUnits in the Signal Out column heading of the log.
            lblOutputSignalUnits.Text = outputUnits

            'screen not set so stop event handling off
            loading = False

            ' The stored filter value is one above the control value, and
            ' write_editor_into_TX_config adds the 1 back, so a stored 3 shows as 2.
            Filter.Value = TX_CONFIG.config_output_int(1) - 1 ' translate from index into real value
            ' The lock settings are stored directly as list indexes.
            TareLock.SelectedIndex = TX_CONFIG.config_output_int(2)
            ButtonLock.SelectedIndex = TX_CONFIG.config_output_int(3)

            'Bound values within limits
            If TX_CONFIG.config_output_floats(0) > Me.ProcessOutLow.Maximum Then TX_CONFIG.config_output_floats(0) = Format(ProcessOutLow.Maximum, "######0.000")
            ' Stored values are clamped to the limits just set before they reach the controls, and
            ' the clamped, rounded value replaces the stored one. For example, with limits of -10
            ' to 110, a stored 150 becomes 110.000 and -20 becomes -10.000.
            If TX_CONFIG.config_output_floats(0) < Me.ProcessOutLow.Minimum Then TX_CONFIG.config_output_floats(0) = Format(ProcessOutLow.Minimum, "######0.000")

            If TX_CONFIG.config_output_floats(1) > Me.ProcessOutHigh.Maximum Then TX_CONFIG.config_output_floats(1) = Format(ProcessOutHigh.Maximum, "######0.000")
            If TX_CONFIG.config_output_floats(1) < Me.ProcessOutHigh.Minimum Then TX_CONFIG.config_output_floats(1) = Format(ProcessOutHigh.Minimum, "######0.000")

            'Bound values within limits
            If TX_CONFIG.config_output_floats(0) > Me.ProcessOutLow.Maximum Then TX_CONFIG.config_output_floats(0) = Format(ProcessOutLow.Maximum, "######0.000")
            If TX_CONFIG.config_output_floats(0) < Me.ProcessOutLow.Minimum Then TX_CONFIG.config_output_floats(0) = Format(ProcessOutLow.Minimum, "######0.000")

            If TX_CONFIG.config_output_floats(1) > Me.ProcessOutHigh.Maximum Then TX_CONFIG.config_output_floats(1) = Format(ProcessOutHigh.Maximum, "######0.000")
            If TX_CONFIG.config_output_floats(1) < Me.ProcessOutHigh.Minimum Then TX_CONFIG.config_output_floats(1) = Format(ProcessOutHigh.Minimum, "######0.000")

            'Bound values within limits
            If TX_CONFIG.config_output_floats(6) > Me.TareOffset.Maximum Then TX_CONFIG.config_output_floats(6) = Format(TareOffset.Maximum, "######0.000")
            ' floats(6) and floats(7) are checked against the TareOffset and Tare limits, which
            ' are both min_process to max_process, so either pairing clamps the same way.
            If TX_CONFIG.config_output_floats(6) < Me.TareOffset.Minimum Then TX_CONFIG.config_output_floats(6) = Format(TareOffset.Minimum, "######0.000")

            If TX_CONFIG.config_output_floats(7) > Me.Tare.Maximum Then TX_CONFIG.config_output_floats(7) = Format(Tare.Maximum, "######0.000")
            If TX_CONFIG.config_output_floats(7) < Me.Tare.Minimum Then TX_CONFIG.config_output_floats(7) = Format(Tare.Minimum, "######0.000")

            ' These assignments rely on the clamps above to keep each value within the control
            ' limits.
            ProcessOutLow.Value = TX_CONFIG.config_output_floats(0)
            ProcessOutHigh.Value = TX_CONFIG.config_output_floats(1)

            ' loading is False again from here, so the SignalOut assignments below also run their
            ' ValueChanged handlers. The tare values are assigned with loading set.
            SignalOutLow.Value = Format(TX_CONFIG.config_output_floats(4), "##0.000")
            SignalOutHigh.Value = Format(TX_CONFIG.config_output_floats(5), "##0.000")

            ' With loading set, Tare_ValueChanged neither shows ToolStripWarning nor calls
            ' Set_Update during a fill.
            loading = True
            Tare.Value = Format(TX_CONFIG.config_output_floats(6), "######0.000")
            TareOffset.Value = Format(TX_CONFIG.config_output_floats(7), "######0.000")
            loading = False

            ' Text fields are copied as stored, and the units string feeds three labels.
            SensorModel.Text = TX_CONFIG.title
            lblOut1ProcessUnits.Text = TX_CONFIG.units
            ProcessUnits.Text = TX_CONFIG.units
            lblprocessUnits.Text = TX_CONFIG.units
            txtTagNumber1.Text = TX_CONFIG.tag_number


            ' Sensitivity is shown as the calibration factor times 5, so a factor of 2.000
            ' displays as 10.000.
            lblSensitivityValue.Text = Format(CDbl(CalibationFactor.Value) * 5, "###.000") ' update sensitivity

        Else
            'no config
            Close_Port()
            ' This refusal also returns False, the same value as a completed fill, so the result
            ' alone does not tell the two apart.
            write_TX_config_to_editor = False
            loading = False
            Exit Function

        End If


        ' The grid is redrawn only after a completed fill.
        Draw_X_Y_Grid1()

        loading = False
        Exit Function
' Any runtime error during the fill lands here and leaves loading False, so later edits are
' handled again.
ErrorHandle:
        MessageBox.Show("Error  reading config")
        loading = False
        Close_Port()
        write_TX_config_to_editor = True
        Exit Function

    End Function

    ''' <summary>
    ''' Copies every editor control back into TX_CONFIG, reversing write_TX_config_to_editor. The
    ''' output-mode buttons map back to 0, 1 or 2, the filter gets its 1 added back, and the units
    ''' and tag text pass through CleanString. It then reapplies the process and tare limits from
    ''' the min_process and max_process left by the last fill, without rereading the calibration
    ''' table. With no explicit return, it returns False.
    ''' </summary>
    Public Function write_editor_into_TX_config() As Boolean


        TX_CONFIG.config_input_float(0) = SensorBalance.Value
        TX_CONFIG.config_input_float(1) = CalibationFactor.Value

        ' Output floats 2 and 3 are always stored as zero.
        TX_CONFIG.config_output_floats(2) = 0
        TX_CONFIG.config_output_floats(3) = 0

        ' Byte 0 is always 0 and byte 3 always 6, while bytes 1 and 2 carry the rate index and the
        ' point count.
        TX_CONFIG.config_input_byte(0) = 0
        TX_CONFIG.config_input_byte(1) = cboRate.SelectedIndex
        TX_CONFIG.config_input_byte(2) = NumberCalPoint.Value

        TX_CONFIG.config_input_byte(3) = CInt(6) 'proabbley more

        'var registers

        If RadButtOut1mA.Checked = True Then
            TX_CONFIG.config_output_int(0) = CInt(0)
        ElseIf RadButtOut1Volts.Checked = True Then
            TX_CONFIG.config_output_int(0) = CInt(1)
        Else
            TX_CONFIG.config_output_int(0) = CInt(2)
        End If
        TX_CONFIG.config_output_int(1) = Filter.Value + 1
        TX_CONFIG.config_output_int(2) = CInt(TareLock.SelectedIndex)
        TX_CONFIG.config_output_int(3) = CInt(ButtonLock.SelectedIndex)


        TX_CONFIG.config_output_floats(0) = ProcessOutLow.Value
        TX_CONFIG.config_output_floats(1) = ProcessOutHigh.Value
        TX_CONFIG.config_output_floats(2) = 0.0
        TX_CONFIG.config_output_floats(3) = 0.0


        TX_CONFIG.config_output_floats(4) = SignalOutLow.Value
        TX_CONFIG.config_output_floats(5) = SignalOutHigh.Value

        TX_CONFIG.config_output_floats(6) = Tare.Value
        TX_CONFIG.config_output_floats(7) = TareOffset.Value

        'text variables
        TX_CONFIG.units = CleanString(ProcessUnits.Text)
        TX_CONFIG.title = SensorModel.Text
        TX_CONFIG.tag_number = CleanString(txtTagNumber1.Text)


        ' The limits are recomputed with the same tenth-of-span margin used during the fill.
        ProcessOutLow.Minimum = min_process - ((max_process - min_process) / 10)
        ProcessOutLow.Maximum = max_process + ((max_process - min_process) / 10)

        ProcessOutHigh.Minimum = min_process - ((max_process - min_process) / 10)
        ProcessOutHigh.Maximum = max_process + ((max_process - min_process) / 10)

        TareOffset.Minimum = min_process
        TareOffset.Maximum = max_process
        Tare.Minimum = min_process
        Tare.Maximum = max_process

    End Function

    ''' <summary>
    ''' Reads the XML selected by a first argument of True into TX_CONFIG, then fills the editor
    ''' from it. The FileLoad and FileSave buttons pass False instead.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.Click
        'Load working xml file

        Cursor = Cursors.WaitCursor

        get_VALNOTRA16xx_xml(True, VALNOTRA1600B_MODEL)

        write_TX_config_to_editor()

        Cursor = Cursors.Default

        Set_Update()


    End Sub
    ''' <summary>
    ''' Each tick reads one set of process values from the device, then shows and logs them. Timer1
    ''' is paused for the read and re-enabled on every exit path. A failed read leaves the labels
    ''' unchanged, logs nothing and does not advance EventCount. Only a successful read, in range or
    ''' not, writes a row.
    ''' </summary>
    Private Sub Timerscan_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timerscan.Tick


        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        On Error GoTo skiput1

        Dim writebuffer As FT_ERRORS = Command_READ_CHANNEL_PROCESS(dserial, MY_PROCESS_DATA, 1)
        If withBlinkObject IsNot Nothing Then
            withBlinkObject.Blink = False
        End If

        If writebuffer <> FT_ERRORS.FT_OK Then

            'something when is wrong - Lets do nothing at the moment
        Else
            ' An input reading beyond ±38 marks the whole row as Error instead of numbers, while
            ' exactly 38 is still shown.
            If MY_PROCESS_DATA.PROCESS_DATA(1) > 38 Or MY_PROCESS_DATA.PROCESS_DATA(1) < -38 Then
                'error occured

                lblInSignal.Text = "Error"
                Data_1 = "Error"


                lblProcess.Text = "Error"
                Data_3 = "Error"

                lbFilteredSignal.Text = "Error"
                Data_2 = "Error"

                lblOutSignal.Text = "Error"
                Data_4 = "Error"

                lblPerOut.Text = "Error"
                Data_5 = "Error"

            Else

                ' Data_1 to Data_5 follow the column order written by start_scan: input, filtered
                ' input from index 5, process from index 2, signal out from index 4, and percent
                ' from index 3 with two decimals. A reading of 12.3456 shows as 12.346.
                lblInSignal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")
                Data_1 = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")

                lblProcess.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.000")
                Data_3 = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.000")


                lbFilteredSignal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(5), "####0.000")
                Data_2 = Format(MY_PROCESS_DATA.PROCESS_DATA(5), "####0.000")

                lblOutSignal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000")
                Data_4 = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000")

                lblPerOut.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")
                Data_5 = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")

            End If


            ' write to file
            Data_6 = ""
            ' Columns 6 to 8 are blanked on each row, while Data_9 and Data_10 are passed as they
            ' stand.
            Data_7 = ""
            Data_8 = ""
            ' Data rows pass False here, while start_scan passes True with the column titles.
            log(EventCount, Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, False, VALNOTRA1600B_MODEL, Supplier_Name)

            'eventcount = number of measurements made
            EventCount = 1 + EventCount

        End If



        Timer1.Enabled = True
        Cursor = Cursors.Default


        Exit Sub
' On a runtime error Timer1 is restored but Timerscan keeps running, so the next tick tries again.
skiput1:
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub


    End Sub


    ''' <summary>
    ''' Only shows the monitor panel in its RECORD state and does not start reading.
    ''' </summary>
    Private Sub ToolStripButtonScan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.Click
        PanelMonitor.Visible = True
        ButtonHalt.Visible = False
        ButtonScreen.Visible = True
        ButtonScreen.BackColor = Color.LightGray
        lblMonitor.Text = "RECORD"
        lblMonitor.ForeColor = Color.Black
    End Sub
    ''' <summary>
    ''' Starts recording by writing the column heading row with the current process and output
    ''' units. It then takes one reading the same way as Timerscan_Tick and finally enables
    ''' Timerscan so readings continue. If any step raises an error, Timerscan is left off and
    ''' nothing further is recorded.
    ''' </summary>
    Private Sub start_scan()
        'dserial = COM port
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        On Error GoTo skiput1
        ' This heading order fixes the meaning of Data_1 to Data_5 in every later row.
        log("Event", "In (mV)", "Filtered In (mV) ", "Process (" & TX_CONFIG.units & ")", "Signal Out (" & outputUnits & ")", "% Signal Out", "", "", "", "", "", True, VALNOTRA1600B_MODEL, Supplier_Name)


        Dim writebuffer As FT_ERRORS = Command_READ_CHANNEL_PROCESS(dserial, MY_PROCESS_DATA, 1)
        If withBlinkObject IsNot Nothing Then
            withBlinkObject.Blink = False
        End If

        If writebuffer <> FT_ERRORS.FT_OK Then

            'something when is wrong - Lets do nothing at the moment
        Else
            ' Uses the same ±38 out-of-range rule as the timer tick.
            If MY_PROCESS_DATA.PROCESS_DATA(1) > 38 Or MY_PROCESS_DATA.PROCESS_DATA(1) < -38 Then
                'error occured

                lblInSignal.Text = "Error"
                Data_1 = "Error"


                lblProcess.Text = "Error"
                Data_3 = "Error"

                lbFilteredSignal.Text = "Error"
                Data_2 = "Error"

                lblOutSignal.Text = "Error"
                Data_4 = "Error"

                lblPerOut.Text = "Error"
                Data_5 = "Error"

            Else

                lblInSignal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")
                Data_1 = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")

                lblProcess.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.000")
                Data_3 = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.000")


                lbFilteredSignal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(5), "####0.000")
                Data_2 = Format(MY_PROCESS_DATA.PROCESS_DATA(5), "####0.000")

                lblOutSignal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000")
                Data_4 = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000")

                lblPerOut.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")
                Data_5 = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")

            End If


            ' write to file
            Data_6 = ""
            Data_7 = ""
            Data_8 = ""
            log(EventCount, Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, False, VALNOTRA1600B_MODEL, Supplier_Name)

            'eventcount = number of measurements made
            EventCount = 1 + EventCount

        End If

        Timer1.Enabled = True
        Cursor = Cursors.Default
        ' Timerscan is enabled after the first reading, and also when that read returned a non-OK
        ' status.
        Timerscan.Enabled = True
        Exit Sub
skiput1:
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Timerscan.Enabled = False
        Exit Sub


    End Sub

    Private Sub upDownOut1Low_GotFocus1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SignalOutLow.GotFocus

    End Sub
    ''' <summary>
    ''' Keeps floats(4) in step with user edits. While loading is True, the stored value is left as
    ''' it is.
    ''' </summary>
    Private Sub upDownOut1Low_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SignalOutLow.ValueChanged
        If loading = False Then
            TX_CONFIG.config_output_floats(4) = SignalOutLow.Value
            Set_Update()
            Exit Sub

        End If
    End Sub

    Private Sub UpDownOut1High_GotFocus1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SignalOutHigh.GotFocus

    End Sub
    ''' <summary>
    ''' Mirrors the low handler for floats(5).
    ''' </summary>
    Private Sub UpDownOut1High_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SignalOutHigh.ValueChanged

        If loading = False Then
            TX_CONFIG.config_output_floats(5) = SignalOutHigh.Value
            Set_Update()
            Exit Sub
        End If
    End Sub


    ''' <summary>
    ''' CheckedChanged fires for the button being cleared as well as the one being set, so only the
    ''' checked case sets limits, but Set_Update runs in both. The limits apply even while loading.
    ''' The mA defaults, process 0 to 100 mapped to 4 to 20 mA, are written only for a user change.
    ''' Assigning the SignalOut values runs their ValueChanged handlers, which store the same 4 and
    ''' 20 again.
    ''' </summary>
    Private Sub RadButtOut1mA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadButtOut1mA.CheckedChanged
        If RadButtOut1mA.Checked = True Then
            SignalOutLow.Minimum = 0
            SignalOutLow.Maximum = 21.5
            SignalOutHigh.Minimum = 0
            SignalOutHigh.Maximum = 21.5

            If loading = False Then
                TX_CONFIG.config_output_floats(0) = 0.0
                TX_CONFIG.config_output_floats(1) = 100.0
                TX_CONFIG.config_output_floats(4) = 4.0
                TX_CONFIG.config_output_floats(5) = 20.0
                SignalOutHigh.Value = 20.0
                SignalOutLow.Value = 4.0


                outputUnits = "mA"
                lblOutputSignalUnits.Text = outputUnits  'next to filter output frequency
            End If
        End If
        Set_Update()
    End Sub
    ''' <summary>
    ''' Same pattern for a unipolar volt output, with limits up to 10.1 and defaults of 0 to 10 V
    ''' over process 0 to 100.
    ''' </summary>
    Private Sub RadButtOut1Volts_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadButtOut1Volts.CheckedChanged
        ' output is 0 to 10v
        If RadButtOut1Volts.Checked = True Then
            SignalOutLow.Minimum = 0
            SignalOutLow.Maximum = 10.1
            SignalOutHigh.Minimum = 0
            SignalOutHigh.Maximum = 10.1


            If loading = False Then
                TX_CONFIG.config_output_floats(0) = 0.0
                TX_CONFIG.config_output_floats(1) = 100
                TX_CONFIG.config_output_floats(4) = 0.0
                TX_CONFIG.config_output_floats(5) = 10.0
                SignalOutHigh.Value = 10.0
                SignalOutLow.Value = 0.0
                outputUnits = "V"
                lblOutputSignalUnits.Text = outputUnits

            End If
        End If
        Set_Update()
    End Sub
    ''' <summary>
    ''' Bipolar mode allows -10.1 to 10.1 and defaults to -10 V at process 0 and 10 V at process
    ''' 100.
    ''' </summary>
    Private Sub RadButtOut1BipolarVolts_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadButtOut1BipolarVolts.CheckedChanged
        If RadButtOut1BipolarVolts.Checked = True Then
            SignalOutLow.Minimum = -10.1
            SignalOutLow.Maximum = 10.1
            SignalOutHigh.Minimum = -10.1
            SignalOutHigh.Maximum = 10.1

            If loading = False Then
                TX_CONFIG.config_output_floats(0) = 0.0
                TX_CONFIG.config_output_floats(1) = 100
                TX_CONFIG.config_output_floats(4) = -10.0
                TX_CONFIG.config_output_floats(5) = 10.0
                SignalOutHigh.Value = 10
                SignalOutLow.Value = -10
                outputUnits = "V"
                lblOutputSignalUnits.Text = outputUnits
            End If
        End If
        Set_Update()
    End Sub

    ''' <summary>
    ''' Sets Handled from TrapKey, so a True result stops the character from reaching the text box.
    ''' These key handlers have no Handles clause and act only when attached with AddHandler.
    ''' </summary>
    Private Sub txtOut1ProcessHigh_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))

    End Sub
    Private Sub txtOut1ProcessLow_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub
    Private Sub txtIn1ProcessLow_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub
    Private Sub txtIn1ProcessHigh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub
    Private Sub txtIn1ProcessHigh_lostfocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Set_Update()
    End Sub
    ''' <summary>
    ''' While not loading, every keystroke stores the tag text straight into TX_CONFIG.
    ''' </summary>
    Private Sub txtTagNumber1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTagNumber1.TextChanged
        If loading = False Then
            ' write_editor_into_TX_config stores the text through CleanString too.
            TX_CONFIG.tag_number = CleanString(txtTagNumber1.Text)
            Set_Update()
        End If

    End Sub
    Private Sub txtOut1ProcessLow_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub
    Private Sub txtOut1ProcessHigh_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub


    ''' <summary>
    ''' Copies the editor into TX_CONFIG before Check_data_acsends runs, and a result of 0 stops the
    ''' save with a message. The copy is repeated before Save_VALNOTRA16xx_Xml writes with False as
    ''' its first argument.
    ''' </summary>
    Private Sub ToolStripButtonFileSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.Click

        txtTagNumber1.Focus()
        write_editor_into_TX_config()

        If Check_data_acsends() = 0 Then
            MessageBox.Show("Enter mV data in acsending order")
            Exit Sub
        End If


        Cursor = Cursors.WaitCursor
        write_editor_into_TX_config()
        Save_VALNOTRA16xx_Xml(False, VALNOTRA1600B_MODEL)
        Cursor = Cursors.Default


    End Sub
    ''' <summary>
    ''' Reads the XML selected by False into TX_CONFIG, fills the editor, then calls Set_Update.
    ''' </summary>
    Private Sub ToolStripButtonFileLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileLoad.Click
        'Load confic file from director
        Cursor = Cursors.WaitCursor

        get_VALNOTRA16xx_xml(False, VALNOTRA1600B_MODEL)

        write_TX_config_to_editor()

        Cursor = Cursors.Default


        Set_Update()


    End Sub
    ''' <summary>
    ''' Follows the same sequence as the file save but writes with True, the choice
    ''' ToolStripButton1WorkingLoad reads. The load button turns red first, even when the ascending
    ''' check then stops the save.
    ''' </summary>
    Private Sub ToolStripButton1WorkingSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.Click

        ToolStripButton1WorkingLoad.ForeColor = Color.Red
        txtTagNumber1.Focus()
        write_editor_into_TX_config()

        If Check_data_acsends() = 0 Then
            MessageBox.Show("Enter mV data in acsending order")
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor
        write_editor_into_TX_config()
        Save_VALNOTRA16xx_Xml(True, VALNOTRA1600B_MODEL)
        Cursor = Cursors.Default


    End Sub
    Private Sub txtIn1ProcessLow_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Set_Update()


    End Sub

    ''' <summary>
    ''' Entering the Tare box first copies the whole editor into TX_CONFIG.
    ''' </summary>
    Private Sub Tare_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tare.GotFocus
        write_editor_into_TX_config()
    End Sub
    ''' <summary>
    ''' A user change shows ToolStripWarning, calls Set_Update and then stores the new tare in
    ''' floats(6). While loading is True, none of this happens.
    ''' </summary>
    Private Sub Tare_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tare.ValueChanged
        If loading = False Then
            ToolStripWarning.Visible = True
            Set_Update()
            TX_CONFIG.config_output_floats(6) = Tare.Value
        End If

    End Sub


End Class
