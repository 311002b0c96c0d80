' Moves settings between the form's editor controls and VALNOTRA1600F_DATA, saves and loads them
' as XML, and polls the device for live readings to show and log.
' write_editor_into_VALNOTRA1600F_DATA is the single path from controls into the shared byte_data,
' float_data and Lin_data arrays. Both save buttons call it before Save_VALNOTRA1600F_Xml and stop
' if it reports an error. Loading runs the other way: get_VALNOTRA1600F_xml fills the data,
' write_VALNOTRA1600F_config_to_editor refreshes the controls, then Set_Update runs. start_scan
' writes a log header and a first reading, then enables Timerscan, whose ticks repeat the read,
' display and log steps; Globals.loading keeps value-change handlers quiet while code rather than
' the user changes controls.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Management
Partial Public Class VALNOTRA1600F
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies every editor control into VALNOTRA1600F_DATA. Returns False on success and True on
    ''' failure, so a caller testing for True is testing for an error. Globals.loading stays True
    ''' throughout, so handlers that check it neither write back nor call Set_Update while the
    ''' controls are read.
    ''' </summary>
    Public Function write_editor_into_VALNOTRA1600F_DATA() As Boolean

        ' Any runtime error below jumps to L0, so a failure partway leaves the fields already
        ' written changed and the rest untouched.
        On Error GoTo L0

        Globals.loading = True


        ' A check box becomes 1 when checked and 0 otherwise; bytes 20, 36, 37, 38 and 11 follow
        ' the same pattern.
        If SetPresetA.Checked = True Then
            VALNOTRA1600F_DATA.byte_data(10) = 1
        Else
            VALNOTRA1600F_DATA.byte_data(10) = 0
        End If

        If SetPresetB.Checked = True Then
            VALNOTRA1600F_DATA.byte_data(20) = 1
        Else
            VALNOTRA1600F_DATA.byte_data(20) = 0
        End If

        VALNOTRA1600F_DATA.float_data(4) = PresetA.Value()
        VALNOTRA1600F_DATA.float_data(20) = PresetB.Value()
        Globals.loading = True

        ' Byte 4 is cleared here and only set from CountActions further down, so if an error
        ' occurs in between it stays 0.
        VALNOTRA1600F_DATA.byte_data(1) = 1
        VALNOTRA1600F_DATA.byte_data(2) = ControlActiveAction.SelectedIndex
        VALNOTRA1600F_DATA.byte_data(4) = 0

        If RstTotalA.Checked = True Then
            VALNOTRA1600F_DATA.byte_data(36) = 1
        Else
            VALNOTRA1600F_DATA.byte_data(36) = 0
        End If

        If rstBatch.Checked = True Then
            VALNOTRA1600F_DATA.byte_data(37) = 1
        Else
            VALNOTRA1600F_DATA.byte_data(37) = 0
        End If

        If rstRelay.Checked = True Then
            VALNOTRA1600F_DATA.byte_data(38) = 1
        Else
            VALNOTRA1600F_DATA.byte_data(38) = 0
        End If

        ' The units strings are stored as typed; the scan display appends them to the rate and
        ' total readings.
        VALNOTRA1600F_DATA.total_units = totalUnits.Text
        VALNOTRA1600F_DATA.rate_units = RateUnits_A.Text
        ' Only the tag number goes through CleanString before it is stored.
        VALNOTRA1600F_DATA.tag_number = XML_file_Handler.CleanString(TagNumber.Text)
        VALNOTRA1600F_DATA.byte_data(7) = SignalType_A.SelectedIndex

        VALNOTRA1600F_DATA.byte_data(8) = Excitation_A.SelectedIndex

        ' Index 0 stores 0 and any other index, including -1 when nothing is selected, stores 1;
        ' channel B's sample time further down stores the raw index instead.
        If SampleTime_A.SelectedIndex() = 0 Then
            VALNOTRA1600F_DATA.byte_data(9) = 0
        Else
            VALNOTRA1600F_DATA.byte_data(9) = 1
        End If

        VALNOTRA1600F_DATA.float_data(0) = (SignalInLow_A.Value)
        VALNOTRA1600F_DATA.float_data(1) = (SignalInHigh_A.Value)
        VALNOTRA1600F_DATA.float_data(2) = (CutLow_A.Value)
        VALNOTRA1600F_DATA.float_data(3) = (CutHigh_A.Value)
        VALNOTRA1600F_DATA.float_data(5) = (ProcessLow_A.Value)
        VALNOTRA1600F_DATA.float_data(6) = (ProcessHigh_A.Value)
        VALNOTRA1600F_DATA.float_data(14) = KfactorA.Value

        ' This runs in the opposite direction: byte 14 is not written in this method, and it
        ' decides whether the channel A user linearization panel and its check box are shown.
        ' Checked is set while Globals.loading is still True.
        If VALNOTRA1600F_DATA.byte_data(14) = 1 Then
            Panel_User_Lin_A.Visible = True
            CheckBoxUserLin_A.Checked = True
        Else
            Panel_User_Lin_A.Visible = False
            CheckBoxUserLin_A.Checked = False
        End If

        If Use_K_factor_A.Checked = True Then
            VALNOTRA1600F_DATA.byte_data(11) = 1
        Else
            VALNOTRA1600F_DATA.byte_data(11) = 0
        End If


        VALNOTRA1600F_DATA.float_data(7) = totalstart_A.Value
        VALNOTRA1600F_DATA.float_data(8) = TotalReset_A.Value

        VALNOTRA1600F_DATA.float_data(9) = TotalReset_A_count_down.Value

        VALNOTRA1600F_DATA.float_data(10) = Divisor_A.Value
        VALNOTRA1600F_DATA.float_data(11) = Factor_A.Value
        ' The time base is stored as a seconds multiplier. Index 0 gives 1 and index 1 gives 60.
        ' Every other index, including -1 with no selection, gives 3600. Channel B uses the same
        ' mapping into float 28.
        If TimeBase_A.SelectedIndex = 0 Then
            VALNOTRA1600F_DATA.float_data(12) = 1
        ElseIf TimeBase_A.SelectedIndex = 1 Then
            VALNOTRA1600F_DATA.float_data(12) = 60
        Else
            VALNOTRA1600F_DATA.float_data(12) = 3600
        End If

        VALNOTRA1600F_DATA.byte_data(4) = CountActions.SelectedIndex
        VALNOTRA1600F_DATA.byte_data(17) = SignalType_B.SelectedIndex
        VALNOTRA1600F_DATA.byte_data(19) = sampletime_B.SelectedIndex
        VALNOTRA1600F_DATA.float_data(16) = SignalInLow_B.Value
        VALNOTRA1600F_DATA.float_data(17) = SignalInHigh_B.Value
        VALNOTRA1600F_DATA.float_data(18) = cutlow_B.Value
        VALNOTRA1600F_DATA.float_data(19) = CutHigh_B.Value
        VALNOTRA1600F_DATA.float_data(21) = ProcessLow_B.Value
        VALNOTRA1600F_DATA.float_data(22) = ProcessHigh_B.Value
        VALNOTRA1600F_DATA.float_data(30) = KfactorB.Value
        VALNOTRA1600F_DATA.float_data(23) = TotalStart_B.Value

        VALNOTRA1600F_DATA.float_data(24) = totalreset_B.Value
        VALNOTRA1600F_DATA.float_data(25) = totalreset_B_count_down.Value

        VALNOTRA1600F_DATA.float_data(26) = Divisor_B.Value
        VALNOTRA1600F_DATA.float_data(27) = Factor_B.Value
        If TimeBase_B.SelectedIndex = 0 Then
            VALNOTRA1600F_DATA.float_data(28) = 1
        ElseIf TimeBase_B.SelectedIndex = 1 Then
            VALNOTRA1600F_DATA.float_data(28) = 60
        Else
            VALNOTRA1600F_DATA.float_data(28) = 3600
        End If
        VALNOTRA1600F_DATA.byte_data(27) = RateFunction.SelectedIndex
        VALNOTRA1600F_DATA.byte_data(28) = TotalFunction.SelectedIndex
        VALNOTRA1600F_DATA.byte_data(29) = RelaySource.SelectedIndex

        VALNOTRA1600F_DATA.float_data(32) = RelaySetpoint.Value
        VALNOTRA1600F_DATA.byte_data(30) = RelayActions.SelectedIndex
        VALNOTRA1600F_DATA.float_data(33) = RelayHyst.Value
        VALNOTRA1600F_DATA.float_data(34) = PulseDuration.Value
        VALNOTRA1600F_DATA.float_data(35) = BatchReset.Value
        ' Output type code: 0 when mA is checked, 1 for volts, 2 when neither is checked; mA takes
        ' precedence if both are checked.
        If (mAOut.Checked) Then
            VALNOTRA1600F_DATA.byte_data(32) = 0
        Else
            If (VoltsOut.Checked) Then
                VALNOTRA1600F_DATA.byte_data(32) = 1
            Else
                VALNOTRA1600F_DATA.byte_data(32) = 2
            End If
        End If
        VALNOTRA1600F_DATA.byte_data(34) = OutputSource.SelectedIndex
        VALNOTRA1600F_DATA.float_data(38) = ProcessOutLow.Value
        VALNOTRA1600F_DATA.float_data(39) = ProcessOutHigh.Value
        VALNOTRA1600F_DATA.float_data(40) = SignalOutLow.Value
        VALNOTRA1600F_DATA.float_data(41) = SignalOutHigh.Value

        ' c is the write position in Lin_data, advancing by two for each table row.
        Dim c As Byte = 0
        Dim x, y As Decimal

        ' Byte 15 gives the number of linearization rows; with 0 the range is 0 To -1 and nothing
        ' is copied. Row i lands in Lin_data(2i) and Lin_data(2i+1), so three rows fill indices 0
        ' to 5. A row count beyond the grid's rows, or a cell that cannot convert to Decimal,
        ' raises an error that goes to L0.
        For i As Integer = 0 To (VALNOTRA1600F_DATA.byte_data(15) - 1)
            x = CDec(DataGridChannel1.Rows(i).Cells(0).Value())
            y = CDec(DataGridChannel1.Rows(i).Cells(1).Value())
            VALNOTRA1600F_DATA.Lin_data(c) = x
            VALNOTRA1600F_DATA.Lin_data(c + 1) = y

            c = c + 2
        Next
        ' False is the success result.
        write_editor_into_VALNOTRA1600F_DATA = False

        Globals.loading = False
        Exit Function
' Error path: reports the failure, calls Close_Port, returns True so the save callers stop, and
' clears Globals.loading so later user edits are handled again.
L0:
        MessageBox.Show("Error  writing editor into config")
        Close_Port()
        write_editor_into_VALNOTRA1600F_DATA = True
        Globals.loading = False
    End Function
    ''' <summary>
    ''' Passing True to get_VALNOTRA1600F_xml pairs this with the working save button, which saves
    ''' with True; the file buttons use False. The editor is refreshed from the loaded data before
    ''' Set_Update runs.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1WorkingLoad.Click


        Me.Cursor = Cursors.WaitCursor

        get_VALNOTRA1600F_xml(True, VALNOTRA1600F_MODEL)
        write_VALNOTRA1600F_config_to_editor()
        Me.Cursor = Cursors.Default
        Set_Update()
    End Sub
    ''' <summary>
    ''' Runs on each Timerscan tick once start_scan has enabled it, repeating start_scan's read,
    ''' display and log steps without the header. Timer1 is held off and the wait cursor shown while
    ''' the device is read.
    ''' </summary>
    Private Sub Timerscan_Tick(sender As System.Object, e As System.EventArgs) Handles Timerscan.Tick

        Dim ftStatus As Globals.FT_ERRORS

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor


        On Error GoTo L0

        ' On a status other than FT_OK nothing is shown or logged and EventCount does not advance;
        ' Timer1 is still re-enabled below.
        ftStatus = Command_READ_CHANNEL_PROCESS(dserial, MY_PROCESS_DATA, 1)
        If ftStatus <> Globals.FT_ERRORS.FT_OK Then

        Else

            ' A channel A frequency above 65010 is shown as out of range: the three labels read
            ' "Range" and the logged total is blank. TotalFunctionData is updated only in the
            ' normal branch, so it keeps its last value here.
            If MY_PROCESS_DATA.PROCESS_DATA(0) > 65010 Then
                Frequency_A.Text = "Range"
                Data_2 = "Range"
                rate_A.Text = "Range"
                Data_3 = "Range"
                total_A.Text = "Range"
                Data_4 = ""
            Else
                ' "####0.000" rounds to three decimals with at least one integer digit, so 12.3456
                ' shows as "12.346  Hz"; the logged frequency uses two decimals, giving "12.35".
                Frequency_A.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(0), "####0.000") & "  Hz"
                Data_2 = Format(MY_PROCESS_DATA.PROCESS_DATA(0), "####0.00")
                rate_A.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000") & " " & VALNOTRA1600F_DATA.rate_units
                Data_3 = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")
                total_A.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.000") & " " & VALNOTRA1600F_DATA.total_units
                Data_4 = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.000")
                TotalFunctionData.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(8), "####0")
            End If
            ' A byte_data(0) of 0 treats the second input as frequency channel B with rate, total
            ' and function readings; any other value treats it as a discrete input.
            If (VALNOTRA1600F_DATA.byte_data(0) = 0) Then
                ' In the Range case for B, RateFunction_Data, TotalFunction_Data, Data_8 and
                ' Data_9 are not updated, so they are logged with their previous values.
                If MY_PROCESS_DATA.PROCESS_DATA(3) > 65010 Then
                    Frequency_B.Text = "Range"
                    Data_5 = "Range"
                    rate_B.Text = "Range"
                    Data_6 = "Range"
                    total_B.Text = "Range"
                    Data_7 = ""
                Else
                    Frequency_B.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.000") & "  Hz"
                    Data_5 = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")
                    rate_B.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000") & " " & VALNOTRA1600F_DATA.rate_units
                    Data_6 = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000")
                    total_B.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(5), "####0.000") & " " & VALNOTRA1600F_DATA.total_units
                    Data_7 = Format(MY_PROCESS_DATA.PROCESS_DATA(5), "####0.000")
                    RateFunction_Data.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(6), "####0.000") & " " & VALNOTRA1600F_DATA.rate_units
                    Data_8 = Format(MY_PROCESS_DATA.PROCESS_DATA(6), "####0.000")
                    TotalFunction_Data.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(7), "####0.000") & " " & VALNOTRA1600F_DATA.total_units
                    Data_9 = Format(MY_PROCESS_DATA.PROCESS_DATA(7), "####0.000")
                End If
            Else

                ' As a discrete input, a reading of 0 shows Low and any other value shows High;
                ' the B rate, total and function fields are all forced to "0".
                If MY_PROCESS_DATA.PROCESS_DATA(3) = 0 Then
                    Frequency_B.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0") & " =  Low"
                Else
                    Frequency_B.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0") & " =  High"
                End If
                Data_5 = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0")
                rate_B.Text = "0"
                Data_6 = "0"
                total_B.Text = "0"
                Data_7 = "0"
                RateFunction_Data.Text = "0"
                Data_8 = "0"
                TotalFunction_Data.Text = "0"
                Data_9 = "0"

            End If
            ' Reading index 9 is the output signal, shown with outputUnits and logged as the first
            ' data column.
            OutSignal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(9), "####0.000") & " " & outputUnits
            Data_1 = Format(MY_PROCESS_DATA.PROCESS_DATA(9), "####0.000")
            ' Data_10 is not assigned here and is logged as it stands. The False flag marks a data
            ' row, unlike the header that start_scan writes with True.
            Logger.log(CStr(EventCount), Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, False, VALNOTRA1600F_MODEL, Supplier_Name)
            EventCount = EventCount + 1


        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Return
' On an error only Timer1 and the cursor are restored; Timerscan stays enabled, so the next tick
' tries again.
L0:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Only shows the monitor panel in its Record state; it does not start polling.
    ''' </summary>
    Private Sub ToolStripButtonScan_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonScan.Click

        PanelMonitor.Visible = True

        ButtonHalt.Visible = False
        ButtonScreen.Visible = True
        ButtonScreen.BackColor = Color.LightGray

        lblMonitor.Text = "RECORD"
        lblMonitor.ForeColor = Color.Black

    End Sub
    ''' <summary>
    ''' Starts a recording: writes the log header, takes one reading the same way a tick does, and
    ''' enables Timerscan if no error occurred.
    ''' </summary>
    Private Sub start_scan()

        Dim ftStatus As Globals.FT_ERRORS

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo L0
        ' The header's column names follow the order of Data_1 to Data_9 in the data rows; with a
        ' discrete second input the B columns shrink to one "Discrete Input" column followed by
        ' blanks.
        If (VALNOTRA1600F_DATA.byte_data(0) = 0) Then
            Logger.log("Event", "Signal Out (" & outputUnits & ")", "Sensor A (Hz)", "Rate A (" & VALNOTRA1600F_DATA.rate_units & ")", "Total A ( " & VALNOTRA1600F_DATA.total_units & ")", "Sensor B (Hz)", "Rate B (" & VALNOTRA1600F_DATA.rate_units & ")", "Total B (" & VALNOTRA1600F_DATA.total_units & ")", "Rate Fn 1 (" & VALNOTRA1600F_DATA.rate_units & ")", "Total Fn (" & VALNOTRA1600F_DATA.total_units & ")", "", True, VALNOTRA1600F_MODEL, Supplier_Name)
        Else
            Logger.log("Event", "Signal Out (" & outputUnits & ")", "Sensor A (Hz)", "Rate A (" & VALNOTRA1600F_DATA.rate_units & ")", "Total A ( " & VALNOTRA1600F_DATA.total_units & ")", "Discrete Input", "", "", "", "", "", True, VALNOTRA1600F_MODEL, Supplier_Name)
        End If

        ftStatus = Command_READ_CHANNEL_PROCESS(dserial, MY_PROCESS_DATA, 1)
        If ftStatus <> Globals.FT_ERRORS.FT_OK Then

        Else

            If MY_PROCESS_DATA.PROCESS_DATA(0) > 65010 Then
                Frequency_A.Text = "Range"
                Data_2 = "Range"
                rate_A.Text = "Range"
                Data_3 = "Range"
                total_A.Text = "Range"
                Data_4 = ""
            Else
                Frequency_A.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(0), "####0.000") & "  Hz"
                Data_2 = Format(MY_PROCESS_DATA.PROCESS_DATA(0), "####0.00")
                rate_A.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000") & " " & VALNOTRA1600F_DATA.rate_units
                Data_3 = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")
                total_A.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.000") & " " & VALNOTRA1600F_DATA.total_units
                Data_4 = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.000")
                TotalFunctionData.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(8), "####0")
            End If
            If (VALNOTRA1600F_DATA.byte_data(0) = 0) Then
                If MY_PROCESS_DATA.PROCESS_DATA(3) > 65010 Then
                    Frequency_B.Text = "Range"
                    Data_5 = "Range"
                    rate_B.Text = "Range"
                    Data_6 = "Range"
                    total_B.Text = "Range"
                    Data_7 = ""
                Else
                    Frequency_B.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.000") & "  Hz"
                    Data_5 = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")
                    rate_B.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000") & " " & VALNOTRA1600F_DATA.rate_units
                    Data_6 = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000")
                    total_B.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(5), "####0.000") & " " & VALNOTRA1600F_DATA.total_units
                    Data_7 = Format(MY_PROCESS_DATA.PROCESS_DATA(5), "####0.000")
                    RateFunction_Data.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(6), "####0.000") & " " & VALNOTRA1600F_DATA.rate_units
                    Data_8 = Format(MY_PROCESS_DATA.PROCESS_DATA(6), "####0.000")
                    TotalFunction_Data.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(7), "####0.000") & " " & VALNOTRA1600F_DATA.total_units
                    Data_9 = Format(MY_PROCESS_DATA.PROCESS_DATA(7), "####0.000")
                End If
            Else

                If MY_PROCESS_DATA.PROCESS_DATA(3) = 0 Then
                    Frequency_B.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0") & " =  Low"
                Else
                    Frequency_B.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0") & " =  High"
                End If
                Data_5 = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0")
                rate_B.Text = "0"
                Data_6 = "0"
                total_B.Text = "0"
                Data_7 = "0"
                RateFunction_Data.Text = "0"
                Data_8 = "0"
                TotalFunction_Data.Text = "0"
                Data_9 = "0"

            End If
            OutSignal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(9), "####0.000") & " " & outputUnits
            Data_1 = Format(MY_PROCESS_DATA.PROCESS_DATA(9), "####0.000")
            Logger.log(CStr(EventCount), Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, False, VALNOTRA1600F_MODEL, Supplier_Name)
            EventCount = EventCount + 1


        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' Timerscan is enabled whenever the first pass ran without a runtime error, including when
        ' the read status was not FT_OK.
        Timerscan.Enabled = True

        Return
L0:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' Unlike an error during a tick, an error here leaves Timerscan disabled, so polling does
        ' not start.
        Timerscan.Enabled = False
    End Sub
    ''' <summary>
    ''' Writes float 40 straight into VALNOTRA1600F_DATA, the same slot
    ''' write_editor_into_VALNOTRA1600F_DATA fills from this control. It is skipped while
    ''' Globals.loading is True, so programmatic loads do not call Set_Update.
    ''' </summary>
    Private Sub SignalOutLow_ValueChanged(sender As Object, e As EventArgs)
        If (Not Globals.loading) Then
            VALNOTRA1600F_DATA.float_data(40) = SignalOutLow.Value

            Set_Update()
        End If
    End Sub

    Private Sub SignalOutHigh_ValueChanged(sender As Object, e As EventArgs)
        If (Not Globals.loading) Then

            VALNOTRA1600F_DATA.float_data(41) = SignalOutHigh.Value

            Set_Update()
        End If
    End Sub

    ''' <summary>
    ''' The key's character code is passed to TrapKey as a decimal string, so "5" becomes "53"; a
    ''' True result discards the key. The other KeyPress handlers below work the same way.
    ''' </summary>
    Private Sub txtOut1ProcessHigh_KeyPress1(sender As Object, e As KeyPressEventArgs)
        e.Handled = TrapKey(CStr(Asc(e.KeyChar)))
    End Sub
    Private Sub txtOut1ProcessLow_KeyPress1(sender As Object, e As KeyPressEventArgs)
        e.Handled = TrapKey(CStr(Asc(e.KeyChar)))
    End Sub
    Private Sub txtIn1ProcessLow_KeyPress(sender As Object, e As KeyPressEventArgs)
        e.Handled = TrapKey(CStr(Asc(e.KeyChar)))
    End Sub

    Private Sub txtIn1ProcessHigh_KeyPress(sender As Object, e As KeyPressEventArgs)
        e.Handled = TrapKey(CStr(Asc(e.KeyChar)))
    End Sub

    ''' <summary>
    ''' Calls Set_Update with no Globals.loading check, unlike the ValueChanged handlers.
    ''' </summary>
    Private Sub txtIn1ProcessHigh_lostfocus(sender As Object, e As EventArgs)
        Set_Update()
    End Sub
    Private Sub txtOut1ProcessLow_KeyPress(sender As Object, e As KeyPressEventArgs)
        e.Handled = TrapKey(CStr(Asc(e.KeyChar)))
    End Sub

    Private Sub txtOut1ProcessHigh_KeyPress(sender As Object, e As KeyPressEventArgs)
        e.Handled = TrapKey(CStr(Asc(e.KeyChar)))
    End Sub

    ''' <summary>
    ''' Moving focus to TagNumber first makes the control being edited lose focus before its value
    ''' is read. The XML is saved only when write_editor_into_VALNOTRA1600F_DATA returns False.
    ''' </summary>
    Private Sub ToolStripButtonFileSave_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonFileSave.Click
        TagNumber.Focus()
        Me.Cursor = Cursors.WaitCursor
        If write_editor_into_VALNOTRA1600F_DATA() Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        Save_VALNOTRA1600F_Xml(False, VALNOTRA1600F_MODEL)
        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Same sequence as the working load, but with False passed to get_VALNOTRA1600F_xml.
    ''' </summary>
    Private Sub ToolStripButtonFileLoad_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonFileLoad.Click
        Me.Cursor = Cursors.WaitCursor

        get_VALNOTRA1600F_xml(False, VALNOTRA1600F_MODEL)
        write_VALNOTRA1600F_config_to_editor()
        Me.Cursor = Cursors.Default
        Set_Update()

    End Sub
    Private Sub ToolStripButton1WorkingSave_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1WorkingSave.Click
        ' The working load button turns red as soon as a working save starts, before the editor is
        ' copied.
        ToolStripButton1WorkingLoad.ForeColor = Color.Red
        TagNumber.Focus()
        Me.Cursor = Cursors.WaitCursor
        If write_editor_into_VALNOTRA1600F_DATA() Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        Save_VALNOTRA1600F_Xml(True, VALNOTRA1600F_MODEL)
        Me.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Brings VALNOTRA1600F_DATA in line with every control before this field is edited.
    ''' </summary>
    Private Sub ProcessOutLow_GotFocus(sender As Object, e As EventArgs) Handles ProcessOutLow.GotFocus
        write_editor_into_VALNOTRA1600F_DATA()
    End Sub

    ''' <summary>
    ''' The True result on failure is ignored here; the error message and Close_Port still happen
    ''' inside the call.
    ''' </summary>
    Private Sub ProcessOutHigh_GotFocus(sender As Object, e As EventArgs) Handles ProcessOutHigh.GotFocus
        write_editor_into_VALNOTRA1600F_DATA()
    End Sub

    ''' <summary>
    ''' The new value is not stored here; it reaches float 39 at the next
    ''' write_editor_into_VALNOTRA1600F_DATA call. Set_Update and the warning follow user edits
    ''' only.
    ''' </summary>
    Private Sub ProcessOutHigh_ValueChanged(sender As Object, e As EventArgs)
        If (Not Globals.loading) Then
            Set_Update()
            ToolStripWarning.Visible = True

        End If
    End Sub

    ''' <summary>
    ''' Calls Set_Update on every text change without checking Globals.loading.
    ''' </summary>
    Private Sub txtIn1ProcessLow_TextChanged(sender As Object, e As EventArgs)
        Set_Update()
    End Sub
    ''' <summary>
    ''' Mirrors the high-end handler; the value reaches float 38 only at the next
    ''' write_editor_into_VALNOTRA1600F_DATA call.
    ''' </summary>
    Private Sub ProcessOutLow_ValueChanged(sender As Object, e As EventArgs)
        If Globals.loading = False Then
            Set_Update()
            ToolStripWarning.Visible = True

        End If
    End Sub
    ''' <summary>
    ''' Same as the ProcessOut focus handlers: copies all controls into the data before this field
    ''' is edited.
    ''' </summary>
    Private Sub Tare_GotFocus(sender As Object, e As EventArgs)
        write_editor_into_VALNOTRA1600F_DATA()
    End Sub
    ''' <summary>
    ''' The new divisor reaches VALNOTRA1600F_DATA only at the next write_editor_into_VALNOTRA1600F_DATA call.
    ''' </summary>
    Private Sub Divisor_A_ValueChanged(sender As Object, e As EventArgs)
        ' The warning is raised only for user edits, not while Globals.loading is True.
        If Not Globals.loading Then ToolStripWarning.Visible = True

    End Sub


End Class
