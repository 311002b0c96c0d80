' Settings page of the form: it builds and colours a read-only log table from the shared chart
' arrays, reacts to edits in the configuration controls, and reads device history. Most numeric
' editors follow one pattern: ValueChanged only shows Warning to mark a pending edit, and Leave
' sends the settings through update_hart_data and hides Warning again. update_hart_data pauses
' Timer1, copies the editors into the configuration with editor_to_config, and sends it with
' Command_SET_HART_DATA. Every handler first checks the shared loading flag, so values set from
' code while loading is True cause no writes.
Partial Public Class VALNOTRA210
    Inherits System.Windows.Forms.Form

    ' Operating time 


    'for Data profile


    Public Sub Draw_X_Y_log()
        Dim Start_B As Boolean = False

        ' Clearing DataSource first makes the grid rebind to the new table, so its columns are
        ' rebuilt from X_Y_Table1_log instead of kept from the old binding.
        DataGrid.DataSource = Nothing
        DataGrid.DataSource = X_Y_Table1_log()
        DataGrid.Visible = True
        ' Column 0 holds the row labels, so styling starts at column 1. Rows 0 to 3 are the four
        ' fixed rows that X_Y_Table1_log adds. "Off" and "OK" columns get white, and any other
        ' status (the "!!!" of state 2) gets MistyRose in all four rows. If chart_log_No is 0, the
        ' loop runs from 1 to 0 and does nothing.
        For i = 1 To (DataGrid.ColumnCount - 1)
            If (CStr(DataGrid.Rows(0).Cells(i).Value) = "Off") Then
                DataGrid.Rows(0).Cells(i).Style.ForeColor = Color.Black
                DataGrid.Rows(0).Cells(i).Style.BackColor = Color.White
                DataGrid.Rows(1).Cells(i).Style.ForeColor = Color.Black
                DataGrid.Rows(1).Cells(i).Style.BackColor = Color.White
                DataGrid.Rows(2).Cells(i).Style.ForeColor = Color.Black
                DataGrid.Rows(2).Cells(i).Style.BackColor = Color.White
                DataGrid.Rows(3).Cells(i).Style.ForeColor = Color.Black
                DataGrid.Rows(3).Cells(i).Style.BackColor = Color.White
                Start_B = True

            ElseIf (CStr(DataGrid.Rows(0).Cells(i).Value) = "OK") Then
                DataGrid.Rows(0).Cells(i).Style.ForeColor = Color.Black
                DataGrid.Rows(0).Cells(i).Style.BackColor = Color.White
                DataGrid.Rows(1).Cells(i).Style.ForeColor = Color.Black
                DataGrid.Rows(1).Cells(i).Style.BackColor = Color.White
                DataGrid.Rows(2).Cells(i).Style.ForeColor = Color.Black
                DataGrid.Rows(2).Cells(i).Style.BackColor = Color.White
                DataGrid.Rows(3).Cells(i).Style.ForeColor = Color.Black
                DataGrid.Rows(3).Cells(i).Style.BackColor = Color.White
                ' An "OK" status is blanked after its colours are set, so the status row only
                ' shows text for "Off" and "!!!" columns. The blank is written into the bound
                ' DataTable.
                DataGrid.Rows(0).Cells(i).Value = ""

            Else
                DataGrid.Rows(0).Cells(i).Style.ForeColor = Color.Black
                DataGrid.Rows(0).Cells(i).Style.BackColor = Color.MistyRose
                DataGrid.Rows(1).Cells(i).Style.ForeColor = Color.Black
                DataGrid.Rows(1).Cells(i).Style.BackColor = Color.MistyRose
                DataGrid.Rows(2).Cells(i).Style.ForeColor = Color.Black
                DataGrid.Rows(2).Cells(i).Style.BackColor = Color.MistyRose
                DataGrid.Rows(3).Cells(i).Style.ForeColor = Color.Black
                DataGrid.Rows(3).Cells(i).Style.BackColor = Color.MistyRose

            End If

        Next

    End Sub

    ''' <summary>
    ''' Builds one label column plus one column per log entry. Headers count down while data goes in
    ''' by ascending array index. With chart_log_No = 3 the headers are "Log", "3", "2", "1", and
    ''' column "3" holds chart index 0. A chart_state of 1 gives "OK" and 2 gives "!!!", both with
    ''' values. Any other state gives "Off" with empty cells. PV is shown with two decimals, the
    ''' cold junction value with one, and mA with three.
    ''' </summary>
    Function X_Y_Table1_log() As DataTable

        Dim dt1 As New DataTable
        dt1.Clear()
        dt1.Columns.Add("Log")
        For j = 1 To (chart_log_No)
            dt1.Columns.Add(Format(chart_log_No + 1 - j, "###0"))
        Next

        ' Each Rows.Add with one value fills only the label column, and the loop below fills the
        ' rest. Draw_X_Y_log styles these rows by index, so their order must stay Status, PV, Cold
        ' Junction, mA Out.
        dt1.Rows.Add("Status")
        dt1.Rows.Add("PV")
        dt1.Rows.Add("Cold Junction (°C)")
        dt1.Rows.Add("mA Out")

        For i = 1 To (chart_log_No)
            If (chart_state(i - 1) = 1) Then
                dt1.Rows(0)(i) = "OK"
                dt1.Rows(1)(i) = Format(chart_PV(i - 1), "#0.00")
                dt1.Rows(2)(i) = Format(chart_TV(i - 1), "#0.0")
                dt1.Rows(3)(i) = Format(chart_mA(i - 1), "#0.000")
            ElseIf (chart_state(i - 1) = 2) Then
                dt1.Rows(0)(i) = "!!!"
                dt1.Rows(1)(i) = Format(chart_PV(i - 1), "#0.00")
                dt1.Rows(2)(i) = Format(chart_TV(i - 1), "#0.0")
                dt1.Rows(3)(i) = Format(chart_mA(i - 1), "#0.000")
            Else
                dt1.Rows(0)(i) = "Off"
                dt1.Rows(1)(i) = ""
                dt1.Rows(2)(i) = ""
                dt1.Rows(3)(i) = ""
            End If
        Next
        Return dt1


    End Function

    ''' <summary>
    ''' When checked, this hides the sensor configuration panels and range labels and greys the
    ''' sensor selector text. When unchecked, it restores them, showing the out-of-range label only
    ''' while ScaleOff is checked. Settings are written first, then update_device runs.
    ''' </summary>
    Private Sub PresetInput_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles PresetInput.CheckedChanged
        If loading = False Then
            If PresetInput.Checked Then

                PanelSensorConfig.Visible = False
                lblsensorrange_profile.Visible = False
                Lbl_Profile_in_Range.Visible = False
                Lbl_Profile_out_Range.Visible = False
                PanelSensorSelect.Visible = False
                SensorA.ForeColor = Color.FromArgb(167, 205, 248)
                SensorB.ForeColor = Color.FromArgb(167, 205, 248)

            Else
                PanelSensorConfig.Visible = True
                lblsensorrange_profile.Visible = True
                Lbl_Profile_in_Range.Visible = True
                If ScaleOff.Checked Then
                    Lbl_Profile_out_Range.Visible = True
                Else
                    Lbl_Profile_out_Range.Visible = False

                End If

                PanelSensorSelect.Visible = True
                SensorA.ForeColor = Color.Black
                SensorB.ForeColor = Color.Black

            End If

            Call update_hart_data()
            Call update_device()
        End If
    End Sub

    ''' <summary>
    ''' Switching between the two CJ radio buttons raises CheckedChanged on both, so
    ''' update_hart_data runs once from each handler. Both set FixedCJ_value visible only when the
    ''' fixed option is selected.
    ''' </summary>
    Private Sub RadioButtonCJAuto_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButtonCJAuto.CheckedChanged
        If loading = False Then
            If RadioButtonCJAuto.Checked Then
                FixedCJ_value.Visible = False
            Else
                FixedCJ_value.Visible = True
            End If
            Call update_hart_data()
        End If
    End Sub

    Private Sub RadioButtonCJFixed_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButtonCJFixed.CheckedChanged
        If loading = False Then
            If RadioButtonCJFixed.Checked = True Then
                FixedCJ_value.Visible = True
            Else
                FixedCJ_value.Visible = False
            End If
            Call update_hart_data()
        End If
    End Sub

    ''' <summary>
    ''' hart_int(0) is set to 1 for a preset output and 0 otherwise, before update_hart_data runs,
    ''' so the new value is in place when the write happens.
    ''' </summary>
    Private Sub PresetOutputcheckBox_CheckedChanged_1(sender As System.Object, e As System.EventArgs) Handles PresetOutputcheckBox.CheckedChanged
        If loading = False Then
            If PresetOutputcheckBox.Checked = True Then
                Panel_Loop_Range.Visible = False
                PresetOutputValue.Visible = True
                hart_int(0) = 1

            Else
                Panel_Loop_Range.Visible = True
                PresetOutputValue.Visible = False
                hart_int(0) = 0
            End If
            Call update_hart_data()
        End If
    End Sub

    ''' <summary>
    ''' The write happens when focus leaves the editor, not on each ValueChanged. Typing several
    ''' digits therefore sends one write, and Warning stays visible until then.
    ''' </summary>
    Private Sub PresetOutputValue_Leave(sender As System.Object, e As System.EventArgs) Handles PresetOutputValue.Leave
        If loading = False Then
            Call update_hart_data()
            Warning.Visible = False
        End If
    End Sub

    Private Sub PresetOutputValue_ValueChanged(sender As System.Object, e As System.EventArgs) Handles PresetOutputValue.ValueChanged
        If loading = False Then
            Warning.Visible = True

        End If

    End Sub

    Private Sub ErrorOutSignal_Leave(sender As System.Object, e As System.EventArgs)
        If loading = False Then
            Call update_hart_data()
            Warning.Visible = False

        End If
    End Sub

    Private Sub ErrorOutSignal_ValueChanged_1(sender As System.Object, e As System.EventArgs)
        If loading = False Then
            Warning.Visible = True
        End If
    End Sub

    Private Sub MinLoopCurrent_Leave(sender As System.Object, e As System.EventArgs) Handles MinLoopCurrent.Leave
        If loading = False Then
            Call update_hart_data()
            Warning.Visible = False

        End If
    End Sub

    Private Sub MinLoopCurrent_ValueChanged(sender As System.Object, e As System.EventArgs) Handles MinLoopCurrent.ValueChanged
        If loading = False Then
            Warning.Visible = True

        End If
    End Sub

    Private Sub MaxLoopCurrent_Leave(sender As System.Object, e As System.EventArgs) Handles MaxLoopCurrent.Leave
        If loading = False Then
            update_hart_data()
            Warning.Visible = False

        End If
    End Sub

    Private Sub MaxLoopCurrent_ValueChanged(sender As System.Object, e As System.EventArgs) Handles MaxLoopCurrent.ValueChanged
        If loading = False Then
            Warning.Visible = True

        End If
    End Sub

    Private Sub PVLow_Leave(sender As System.Object, e As System.EventArgs) Handles PVLow.Leave
        If loading = False Then
            Call update_hart_data()
            Warning.Visible = False

        End If
    End Sub

    ''' <summary>
    ''' First recomputes the shared limits of PVLow and PVHigh for the active scale mode, then
    ''' applies the zero-span guard. Setting Minimum or Maximum on a NumericUpDown clamps Value when
    ''' it falls outside, and a clamp can raise ValueChanged on either editor again.
    ''' </summary>
    Private Sub PVLow_ValueChanged(sender As System.Object, e As System.EventArgs) Handles PVLow.ValueChanged
        If loading = False Then
            If ScaleOff.Checked = True Then
                PVLow.Minimum = profile_in_min
                PVLow.Maximum = profile_in_max
                PVHigh.Minimum = profile_in_min
                PVHigh.Maximum = profile_in_max
            ElseIf ScaleOn.Checked = True Then
                If ProfileOutLo.Value < ProfileOutHi.Value Then
                    PVLow.Minimum = ProfileOutLo.Value
                    PVHigh.Minimum = ProfileOutLo.Value
                    PVHigh.Maximum = ProfileOutHi.Value
                    PVLow.Maximum = ProfileOutHi.Value
                Else
                    PVLow.Minimum = ProfileOutHi.Value
                    PVHigh.Minimum = ProfileOutHi.Value
                    PVHigh.Maximum = ProfileOutLo.Value
                    PVLow.Maximum = ProfileOutLo.Value
                End If
            ElseIf ScalieProfileOn.Checked = True Then
                ' The field values are recalculated from the rows on each scan.
                Dim firstVal As Boolean = True
                For Each row2 As DataGridViewRow In DataGridChannel.Rows
                    If Not IsNumeric(row2.Cells(1).Value) Then Continue For
                    ' firstVal makes the first numeric cell seed both MaxValProfile and
                    ' MinValProfile, so results from an earlier scan do not carry over.
                    ' Non-numeric cells are skipped. If no cell in column 1 is numeric, both
                    ' fields keep their previous values.
                    If firstVal OrElse (row2.Cells(1).Value > MaxValProfile) Then MaxValProfile = row2.Cells(1).Value
                    If firstVal OrElse (row2.Cells(1).Value < MinValProfile) Then MinValProfile = row2.Cells(1).Value
                    firstVal = False
                Next
                PVLow.Minimum = MinValProfile
                PVLow.Maximum = MaxValProfile
                PVHigh.Minimum = MinValProfile
                PVHigh.Maximum = MaxValProfile
            End If

            ' Zero-span guard. Both editors share the same limits, so equal values at the minimum
            ' move PVHigh up by 1, and equal values at the maximum move PVLow down by 1. Otherwise
            ' PVHigh becomes PVLow + 1. For example, with limits 0..100 and both values at 100,
            ' PVLow becomes 99.
            If PVLow.Value = PVHigh.Value And PVHigh.Value = PVLow.Minimum Then
                MessageBox.Show("Your span will be zero, please enter span > 0")
                PVHigh.Value = PVLow.Minimum + 1
            ElseIf PVLow.Value = PVHigh.Value And PVHigh.Value = PVLow.Maximum Then
                ' This branch moves PVLow down without showing a message, unlike the other two.
                PVLow.Value = PVLow.Maximum - 1
            ElseIf PVHigh.Value = PVLow.Value Then
                ' General case: both values equal somewhere inside the limits. For example, both
                ' at 40 makes PVHigh 41, and then the message is shown.
                PVHigh.Value = PVLow.Value + 1
                MessageBox.Show("Your span will be zero, please enter span > 0")
            End If

            ' Warning stays visible until PVLow_Leave sends the settings.
            Warning.Visible = True
        End If

    End Sub

    Private Sub PVHigh_Leave(sender As System.Object, e As System.EventArgs) Handles PVHigh.Leave
        If loading = False Then
            Call update_hart_data()
            Warning.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same limit recalculation as PVLow_ValueChanged, so whichever editor changes, both get the
    ''' same limits for the active scale mode.
    ''' </summary>
    Private Sub PVHigh_ValueChanged(sender As System.Object, e As System.EventArgs) Handles PVHigh.ValueChanged
        If loading = False Then
            If ScaleOff.Checked = True Then
                PVLow.Minimum = profile_in_min
                PVLow.Maximum = profile_in_max
                PVHigh.Minimum = profile_in_min
                PVHigh.Maximum = profile_in_max
            ElseIf ScaleOn.Checked = True Then

                If ProfileOutLo.Value < ProfileOutHi.Value Then
                    PVLow.Minimum = ProfileOutLo.Value
                    PVHigh.Minimum = ProfileOutLo.Value
                    PVHigh.Maximum = ProfileOutHi.Value
                    PVLow.Maximum = ProfileOutHi.Value
                Else
                    PVLow.Minimum = ProfileOutHi.Value
                    PVHigh.Minimum = ProfileOutHi.Value
                    PVHigh.Maximum = ProfileOutLo.Value
                    PVLow.Maximum = ProfileOutLo.Value
                End If
            ElseIf ScalieProfileOn.Checked = True Then
                ' Same scan as in PVLow_ValueChanged: the first numeric cell of column 1 seeds the
                ' min and max, and later numeric cells widen them.
                Dim firstVal As Boolean = True
                For Each row2 As DataGridViewRow In DataGridChannel.Rows
                    If Not IsNumeric(row2.Cells(1).Value) Then Continue For
                    If firstVal OrElse (row2.Cells(1).Value > MaxValProfile) Then MaxValProfile = row2.Cells(1).Value
                    If firstVal OrElse (row2.Cells(1).Value < MinValProfile) Then MinValProfile = row2.Cells(1).Value
                    firstVal = False
                Next
                PVLow.Minimum = MinValProfile
                PVLow.Maximum = MaxValProfile
                PVHigh.Minimum = MinValProfile
                PVHigh.Maximum = MaxValProfile
            End If

            ' Mirror of the PVLow guard. Setting Value inside this
            ' handler raises ValueChanged again, and that run passes because the span is no longer
            ' zero.
            If PVHigh.Value = PVLow.Value And PVLow.Value = PVHigh.Minimum Then
                MessageBox.Show("Your span will be zero, please enter span > 0")
                ' For example, with limits 0..100 and both values at 0, PVHigh becomes 1.
                PVHigh.Value = PVHigh.Minimum + 1
            ElseIf PVHigh.Value = PVLow.Value And PVLow.Value = PVHigh.Maximum Then
                PVLow.Value = PVHigh.Maximum - 1
            ElseIf PVHigh.Value = PVLow.Value Then

                PVHigh.Value = PVLow.Value + 1
                MessageBox.Show("Your span will be zero, please enter span > 0")
            End If
            Warning.Visible = True
        End If


    End Sub

    Private Sub SensorOffset_Leave(sender As System.Object, e As System.EventArgs) Handles SensorOffset.Leave
        If loading = False Then
            Call update_hart_data()
            Warning.Visible = False
        End If
    End Sub

    Private Sub SensorOffset_ValueChanged(sender As System.Object, e As System.EventArgs) Handles SensorOffset.ValueChanged
        If loading = False Then
            Warning.Visible = True
        End If
    End Sub

    Private Sub SensorOffset_2_Leave(sender As System.Object, e As System.EventArgs) Handles SensorOffset_2.Leave
        If loading = False Then
            Call update_hart_data()
            Warning.Visible = False
        End If
    End Sub

    Private Sub SensorOffset_2_ValueChanged(sender As System.Object, e As System.EventArgs) Handles SensorOffset_2.ValueChanged
        If loading = False Then
            Warning.Visible = True
        End If
    End Sub

    Private Sub Setpoint_Leave(sender As System.Object, e As System.EventArgs) Handles Setpoint.Leave
        If loading = False Then
            Call update_hart_data()
            Warning.Visible = False
        End If
    End Sub

    Private Sub Setpoint_ValueChanged(sender As System.Object, e As System.EventArgs) Handles Setpoint.ValueChanged
        If loading = False Then
            Warning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other editors, filter writes on every ValueChanged, and filter_Leave writes
    ''' again. A change followed by leaving the editor sends two writes.
    ''' </summary>
    Private Sub filter_ValueChanged(sender As System.Object, e As System.EventArgs) Handles filter.ValueChanged
        If loading = False Then
            update_hart_data()

        End If
    End Sub

    Private Sub FixedCJ_value_Leave(sender As System.Object, e As System.EventArgs) Handles FixedCJ_value.Leave
        If loading = False Then
            update_hart_data()
            Warning.Visible = False
        End If
    End Sub

    Private Sub FixedCJ_value_ValueChanged(sender As System.Object, e As System.EventArgs) Handles FixedCJ_value.ValueChanged
        If loading = False Then
            Warning.Visible = True
        End If
    End Sub

    Private Sub DataGridChannel_CellValueChanged(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridChannel.CellValueChanged

    End Sub

    ''' <summary>
    ''' Returns at once when connection is False, so edits stay only in the controls. Timer1 is off
    ''' during the write and is turned back on whatever the result. Refresh repaints the form before
    ''' the blocking call, and the wait cursor is shown meanwhile.
    ''' </summary>
    Private Sub update_hart_data()


        If connection = False Then Return

        Dim Return_State As FT_ERRORS

        Timer1.Enabled = False
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor
        ' Focus moves to TextboxTag before editor_to_config reads the editors.
        TextboxTag.Focus()

        ' Order matters: the configuration is built from the editors before Command_SET_HART_DATA
        ' sends it.
        clear_process_data()
        editor_to_config()

        Return_State = Command_SET_HART_DATA(dserial, 1) ' this writes max min etc
        ' Only FT_OK counts as success. Any other result shows one message box, and the write is
        ' not retried.
        If Return_State <> FT_ERRORS.FT_OK Then

            MessageBox.Show("Operation did not work")
        Else

        End If

        Timer1.Enabled = True

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same sequence as update_hart_data, but it sends HART_PROFILE_CONFIG through
    ''' Command_WRITE_HART_SENSOR_DATA with the constant &amp;H5500. Here focus moves before the
    ''' refresh.
    ''' </summary>
    Private Sub update_sensor_data()


        If connection = False Then Return

        Dim Return_State As FT_ERRORS

        Timer1.Enabled = False

        TextboxTag.Focus()
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor


        clear_process_data()
        editor_to_config()

        Return_State = Command_WRITE_HART_SENSOR_DATA(dserial, HART_PROFILE_CONFIG, 1, &H5500)
        If Return_State <> FT_ERRORS.FT_OK Then
            MessageBox.Show("Operation did not work")
        Else


        End If

        Timer1.Enabled = True

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub filter_Leave(sender As System.Object, e As System.EventArgs) Handles filter.Leave
        If loading = False Then
            update_hart_data()
            Warning.Visible = False
        End If
    End Sub

    Private Sub filter_ValueChanged_1(sender As System.Object, e As System.EventArgs)
        If loading = False Then
            Warning.Visible = True

        End If
    End Sub

    ''' <summary>
    ''' Reads history from the device and fills the history panel from the shared fields Max_PV,
    ''' Min_PV, Total_Operation_time, operation_time, diagnostics_error, ADC_error and the
    ''' calibration fields. Timer1 is paused during the read. On a failed read, ReadRefreshTimer is
    ''' also stopped before returning.
    ''' </summary>
    Private Sub ButtonReadHistory_Click(sender As System.Object, e As System.EventArgs) Handles ButtonReadHistory.Click
        Dim Return_State As FT_ERRORS
        Dim Total_seconds, secondsToDays, secondstohours, secondstominutes, secondsToYears As Long
        Dim wire_error, loop_adc_error As String

        On Error GoTo ErrorException
        Timer1.Enabled = False



        Me.Cursor = Cursors.WaitCursor
        Return_State = Command_READ_HART_HISTORY(dserial, 1)


        If Return_State <> FT_ERRORS.FT_OK Then
            ReadRefreshTimer.Enabled = False
            CheckTimerState()
            MsgBox("Error reading History")
            Timer1.Enabled = True

            Me.Cursor = Cursors.Default
            Return
        Else
            TxtMaxPV.Text = Max_PV
            TxtMinPV.Text = Min_PV

            Total_seconds = 0
            secondsToDays = 0
            secondstohours = 0
            secondstominutes = 0
            secondsToYears = 0
            ' Splits seconds into 365-day years, days, hours, minutes and seconds with integer
            ' division (\). Leap days are ignored. For example, 90061 seconds gives 0 years and 1
            ' day with 3661 left, then 1 hour with 61 left, then 1 minute and 1 second. That shows
            ' as "Years 00 ; Days 001 ; Hours 01 ; Mins 01 ; Secs 01".
            secondsToYears = secondsToYears + (Total_Operation_time \ (365 * 24 * 60 * 60))
            Total_seconds = CLng(Total_Operation_time - secondsToYears * (365 * 24 * 60 * 60))
            secondsToDays = secondsToDays + (Total_seconds \ (24 * 60 * 60))
            Total_seconds = Total_seconds - (secondsToDays * (24 * 60 * 60))
            secondstohours = secondstohours + (Total_seconds \ 3600)
            Total_seconds = Total_seconds - (secondstohours * 3600)
            secondstominutes = secondstominutes + (Total_seconds \ 60)
            Total_seconds = Total_seconds - (secondstominutes * 60)
            TxtTotalOperationTime.Text = "Years " & Format(secondsToYears, "00") & " ; Days " & Format(secondsToDays, "000") & " ; Hours " & Format(secondstohours, "00") & " ; Mins " & Format(secondstominutes, "00") & " ; Secs " & Format(Total_seconds, "00")

            Total_seconds = 0
            secondsToDays = 0
            secondstohours = 0
            secondstominutes = 0
            secondsToYears = 0
            ' Same breakdown as above, applied to operation_time for the second display.
            secondsToYears = secondsToYears + (operation_time \ (365 * 24 * 60 * 60))
            Total_seconds = CLng(operation_time - secondsToYears * (365 * 24 * 60 * 60))
            secondsToDays = secondsToDays + (Total_seconds \ (24 * 60 * 60))
            Total_seconds = Total_seconds - (secondsToDays * (24 * 60 * 60))
            secondstohours = secondstohours + (Total_seconds \ 3600)
            Total_seconds = Total_seconds - (secondstohours * 3600)
            secondstominutes = secondstominutes + (Total_seconds \ 60)
            Total_seconds = Total_seconds - (secondstominutes * 60)
            TxtOperationTime.Text = "Years " & Format(secondsToYears, "00") & " ; Days " & Format(secondsToDays, "000") & " ; Hours " & Format(secondstohours, "00") & " ; Mins " & Format(secondstominutes, "00") & " ; Secs " & Format(Total_seconds, "00")
            lblHistoryUnits.Text = "PV units = " & Convert_to_PV_units(logged_PV_units)
            wire_error = ""

            ' Any of bits 16, 32, 64 or 128 gives the same "WIRE ERROR" text. The next three tests
            ' rely on a nonzero And result converting to True. For example, diagnostics_error = 48
            ' gives "WIRE ERROR".
            If ((diagnostics_error And 16UL) = 16UL) Then wire_error = "WIRE ERROR"
            If (diagnostics_error And 32UL) Then wire_error = "WIRE ERROR"
            If (diagnostics_error And 64UL) Then wire_error = "WIRE ERROR"
            If (diagnostics_error And 128UL) Then wire_error = "WIRE ERROR"

            lblSensorWireError.Text = ""
            If wire_error = "" Then
                lblSensorWireError.BackColor = Color.AliceBlue
            Else
                lblSensorWireError.BackColor = Color.Yellow
            End If

            lblSensorWireError.Text = wire_error

            loop_adc_error = ""

            ' ADC bits add their labels in order, so several can show at once. For example,
            ' ADC_error = 5 gives "(No Loop or ADC) (ADC crc) ".
            If ((ADC_error And 1) = 1) Then loop_adc_error = "(No Loop or ADC) "
            If ((ADC_error And 2) = 2) Then loop_adc_error = loop_adc_error & "(ADC) "
            If ((ADC_error And 4) = 4) Then loop_adc_error = loop_adc_error & "(ADC crc) "
            If ((ADC_error And 8) = 8) Then loop_adc_error = loop_adc_error & "(ADC timeout) "

            txtLoopAdcError.Text = ""
            If loop_adc_error = "" Then
                txtLoopAdcError.BackColor = Color.AliceBlue
            Else
                txtLoopAdcError.BackColor = Color.Yellow
            End If

            txtLoopAdcError.Text = loop_adc_error
            ' loading is True while the calibration fields are filled, so handlers that check
            ' loading skip their work for these changes.
            loading = True
            LblCalDate.Text = calibration_date
            txtCalCertNumber.Text = calibration_cert
            txtCalBy.Text = cal_by


            loading = False


        End If
        Timer1.Enabled = True
        ' These copies take the displayed text. The failed-read path returns before this point, so
        ' they keep their previous values then.
        Operating_time_from_manufacture = TxtTotalOperationTime.Text
        Operating_time = TxtOperationTime.Text

        Me.Cursor = Cursors.Default

        Exit Sub

' Runs for an error raised anywhere after On Error. It restores Timer1 and the cursor, then Resume
' Next continues with the statement after the one that failed, so the remaining steps still run up
' to Exit Sub.
ErrorException:

        MsgBox("Error reading calibration")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next

    End Sub


End Class
