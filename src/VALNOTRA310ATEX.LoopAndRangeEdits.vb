' Builds the log table of recorded readings shown in DataGrid, and handles the form's
' configuration controls and the history read. Most numeric fields follow a two-step pattern:
' ValueChanged shows the Warning label to flag an unsent edit, and Leave writes the configuration
' through update_hart_data and hides the label again. update_hart_data and update_sensor_data
' pause Timer1, copy the editor into the configuration with editor_to_config, send one command
' over dserial, then restart Timer1. Both do nothing while connection is False. The control
' handlers skip their work while the shared loading flag is True, so filling controls from code
' does not start device writes.
Partial Public Class VALNOTRA310ATEX
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebinds DataGrid to a fresh table from X_Y_Table1_log, then colours each log column from its
    ''' status in row 0. "Off" and "OK" columns get black on white, and any other status, which is
    ''' "!!!" from X_Y_Table1_log, gets MistyRose on all four rows. Rows 0 to 3 must exist, which
    ''' the four fixed rows of that table guarantee.
    ''' </summary>
    Sub Draw_X_Y_log()
        Dim I As Integer
        Dim alarm As Boolean = False
        DataGrid.DataSource = Nothing
        DataGrid.DataSource = X_Y_Table1_log()
        DataGrid.Visible = True
        ' Column 0 holds the row labels, so only the data columns 1 to ColumnCount - 1 are styled.
        For I = 1 To DataGrid.ColumnCount - 1
            If CStr(DataGrid.Rows(0).Cells(I).Value) = "Off" Then
                DataGrid.Rows(0).Cells(I).Style.ForeColor = System.Drawing.Color.Black
                DataGrid.Rows(0).Cells(I).Style.BackColor = System.Drawing.Color.White
                DataGrid.Rows(1).Cells(I).Style.ForeColor = System.Drawing.Color.Black
                DataGrid.Rows(1).Cells(I).Style.BackColor = System.Drawing.Color.White
                DataGrid.Rows(2).Cells(I).Style.ForeColor = System.Drawing.Color.Black
                DataGrid.Rows(2).Cells(I).Style.BackColor = System.Drawing.Color.White
                DataGrid.Rows(3).Cells(I).Style.ForeColor = System.Drawing.Color.Black
                DataGrid.Rows(3).Cells(I).Style.BackColor = System.Drawing.Color.White
                alarm = True
            ElseIf CStr(DataGrid.Rows(0).Cells(I).Value) = "OK" Then
                DataGrid.Rows(0).Cells(I).Style.ForeColor = System.Drawing.Color.Black
                DataGrid.Rows(0).Cells(I).Style.BackColor = System.Drawing.Color.White
                DataGrid.Rows(1).Cells(I).Style.ForeColor = System.Drawing.Color.Black
                DataGrid.Rows(1).Cells(I).Style.BackColor = System.Drawing.Color.White
                DataGrid.Rows(2).Cells(I).Style.ForeColor = System.Drawing.Color.Black
                DataGrid.Rows(2).Cells(I).Style.BackColor = System.Drawing.Color.White
                DataGrid.Rows(3).Cells(I).Style.ForeColor = System.Drawing.Color.Black
                DataGrid.Rows(3).Cells(I).Style.BackColor = System.Drawing.Color.White
                ' The "OK" text is blanked after styling, so a normal entry shows an empty status
                ' cell and only "Off" and "!!!" stay visible.
                DataGrid.Rows(0).Cells(I).Value = ""
            Else
                DataGrid.Rows(0).Cells(I).Style.ForeColor = System.Drawing.Color.Black
                DataGrid.Rows(0).Cells(I).Style.BackColor = System.Drawing.Color.MistyRose
                DataGrid.Rows(1).Cells(I).Style.ForeColor = System.Drawing.Color.Black
                DataGrid.Rows(1).Cells(I).Style.BackColor = System.Drawing.Color.MistyRose
                DataGrid.Rows(2).Cells(I).Style.ForeColor = System.Drawing.Color.Black
                DataGrid.Rows(2).Cells(I).Style.BackColor = System.Drawing.Color.MistyRose
                DataGrid.Rows(3).Cells(I).Style.ForeColor = System.Drawing.Color.Black
                DataGrid.Rows(3).Cells(I).Style.BackColor = System.Drawing.Color.MistyRose
            End If
        Next
    End Sub

    Function X_Y_Table1_log() As DataTable
        Dim table As New DataTable
        table.Clear()
        Dim I As Integer
        table.Columns.Add("Log")
        For I = 1 To chart_log_No
            table.Columns.Add(Format(chart_log_No + 1 - I, "###0"))
        Next
        ' Adding a row with one value fills only the first column, so each row starts with its
        ' label and the data cells are filled by the loop below.
        table.Rows.Add("Status")
        table.Rows.Add("PV")
        table.Rows.Add("Cold Junction (°C)")
        table.Rows.Add("mA Out")
        For I = 1 To chart_log_No
            ' State 1 gives "OK" and state 2 gives "!!!", both with readings. Any other state
            ' gives "Off" with blank readings.
            If chart_state(I - 1) = 1 Then
                table.Rows(0)(I) = "OK"
                table.Rows(1)(I) = Format(chart_PV(I - 1), "#0.00")
                table.Rows(2)(I) = Format(chart_TV(I - 1), "#0.0")
                table.Rows(3)(I) = Format(chart_mA(I - 1), "#0.000")
            ElseIf chart_state(I - 1) = 2 Then
                table.Rows(0)(I) = "!!!"
                table.Rows(1)(I) = Format(chart_PV(I - 1), "#0.00")
                table.Rows(2)(I) = Format(chart_TV(I - 1), "#0.0")
                table.Rows(3)(I) = Format(chart_mA(I - 1), "#0.000")
            Else
                table.Rows(0)(I) = "Off"
                table.Rows(1)(I) = ""
                table.Rows(2)(I) = ""
                table.Rows(3)(I) = ""
            End If
        Next
        Return table
    End Function

    ''' <summary>
    ''' Checking the box hides the sensor configuration and selection panels and the range labels,
    ''' and dims the sensor labels to light blue. Unchecking restores them, showing the out-of-range
    ''' label only when ScaleOff is checked. Both cases then write at once through update_hart_data
    ''' and update_device instead of waiting for a Leave event.
    ''' </summary>
    Private Sub PresetInput_CheckedChanged(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles PresetInput.CheckedChanged
        If loading = True Then Exit Sub
        If PresetInput.Checked = True Then
            PanelSensorConfig.Visible = False
            lblsensorrange_profile.Visible = False
            Lbl_Profile_in_Range.Visible = False
            Lbl_Profile_out_Range.Visible = False
            PanelSensorSelect.Visible = False
            SensorA.ForeColor = System.Drawing.Color.FromArgb(167, 205, 248)
            SensorB.ForeColor = System.Drawing.Color.FromArgb(167, 205, 248)
        Else
            PanelSensorConfig.Visible = True
            lblsensorrange_profile.Visible = True
            Lbl_Profile_in_Range.Visible = True
            If ScaleOff.Checked = True Then
                Lbl_Profile_out_Range.Visible = True
            Else
                Lbl_Profile_out_Range.Visible = False
            End If
            PanelSensorSelect.Visible = True
            SensorA.ForeColor = System.Drawing.Color.Black
            SensorB.ForeColor = System.Drawing.Color.Black
        End If
        update_hart_data()
        update_device()
    End Sub

    ''' <summary>
    ''' The two cold-junction radio buttons both fire when the selection moves, and each calls
    ''' update_hart_data, so one switch can produce two writes. Either way, FixedCJ_value is visible
    ''' only in fixed mode.
    ''' </summary>
    Private Sub RadioButtonCJAuto_CheckedChanged(ByVal sender As System.Object, _
       ByVal e As System.EventArgs) Handles RadioButtonCJAuto.CheckedChanged
        If loading = True Then Exit Sub
        If RadioButtonCJAuto.Checked = True Then
            FixedCJ_value.Visible = False
        Else
            FixedCJ_value.Visible = True
        End If
        update_hart_data()
    End Sub

    Private Sub RadioButtonCJFixed_CheckedChanged(ByVal sender As System.Object, _
       ByVal e As System.EventArgs) Handles RadioButtonCJFixed.CheckedChanged
        If loading = True Then Exit Sub
        If RadioButtonCJFixed.Checked = True Then
            FixedCJ_value.Visible = True
        Else
            FixedCJ_value.Visible = False
        End If
        update_hart_data()
    End Sub

    ''' <summary>
    ''' The preset output value replaces the loop range panel while checked, and hart_int(0) is set
    ''' to 1 or 0 before update_hart_data runs.
    ''' </summary>
    Private Sub PresetOutputcheckBox_CheckedChanged_1(ByVal sender As System.Object, _
       ByVal e As System.EventArgs) Handles PresetOutputcheckBox.CheckedChanged
        If loading = True Then Exit Sub
        If PresetOutputcheckBox.Checked = True Then
            Panel_Loop_Range.Visible = False
            PresetOutputValue.Visible = True
            hart_int(0) = 1
        Else
            Panel_Loop_Range.Visible = True
            PresetOutputValue.Visible = False
            hart_int(0) = 0
        End If
        update_hart_data()
    End Sub

    ''' <summary>
    ''' Leaving the field commits the edit to the device and clears the pending-change warning. The
    ''' matching ValueChanged handler only shows the warning.
    ''' </summary>
    Private Sub PresetOutputValue_Leave(ByVal sender As System.Object, _
 ByVal e As System.EventArgs) Handles PresetOutputValue.Leave
        If loading = True Then Exit Sub
        update_hart_data()
        Warning.Visible = False
    End Sub

    Private Sub PresetOutputValue_ValueChanged(ByVal sender As System.Object, _
       ByVal e As System.EventArgs) Handles PresetOutputValue.ValueChanged
        If loading = True Then Exit Sub
        Warning.Visible = True
    End Sub

    Private Sub ErrorOutSignal_Leave(ByVal sender As System.Object, _
     ByVal e As System.EventArgs)
        If loading = True Then Exit Sub
        update_hart_data()
        Warning.Visible = False
    End Sub

    Private Sub ErrorOutSignal_ValueChanged_1(ByVal sender As System.Object, _
       ByVal e As System.EventArgs)
        If loading = True Then Exit Sub
        Warning.Visible = True
    End Sub

    Private Sub MinLoopCurrent_Leave(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles MinLoopCurrent.Leave
        If loading = True Then Exit Sub
        update_hart_data()
        Warning.Visible = False
    End Sub

    Private Sub MinLoopCurrent_ValueChanged(ByVal sender As System.Object, _
       ByVal e As System.EventArgs) Handles MinLoopCurrent.ValueChanged
        If loading = True Then Exit Sub
        Warning.Visible = True
    End Sub

    Private Sub MaxLoopCurrent_Leave(ByVal sender As System.Object, _
 ByVal e As System.EventArgs) Handles MaxLoopCurrent.Leave
        If loading = True Then Exit Sub
        update_hart_data()
        Warning.Visible = False
    End Sub

    Private Sub MaxLoopCurrent_ValueChanged(ByVal sender As System.Object, _
       ByVal e As System.EventArgs) Handles MaxLoopCurrent.ValueChanged
        If loading = True Then Exit Sub
        Warning.Visible = True
    End Sub

    Private Sub PVLow_Leave(ByVal sender As System.Object, _
  ByVal e As System.EventArgs) Handles PVLow.Leave
        If loading = True Then Exit Sub
        update_hart_data()
        Warning.Visible = False
    End Sub

    ''' <summary>
    ''' Rebuilds the allowed range of both limit controls from the active scaling mode, then repairs
    ''' a zero span. ScaleOff uses profile_in_min and profile_in_max. ScaleOn uses the
    ''' ProfileOutLo/ProfileOutHi pair in ascending order, so Lo 100 and Hi 0 give the range 0 to
    ''' 100. Nothing is sent to the device here; that happens in PVLow_Leave.
    ''' </summary>
    Private Sub PVLow_ValueChanged(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles PVLow.ValueChanged
        Dim row As DataGridViewRow
        If loading = False Then
            If ScaleOff.Checked = True Then
                ' Narrowing Minimum or Maximum can pull a NumericUpDown Value into the new range,
                ' which raises ValueChanged again.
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
                ' Column 1 of the profile table sets the allowed limit range. MaxValProfile and
                ' MinValProfile are recalculated from the rows on each call.
                Dim firstVal As Boolean = True
                For Each row In DataGridChannel.Rows
                    ' Non-numeric and empty cells are skipped. If no row is numeric, MinValProfile
                    ' and MaxValProfile keep their earlier values.
                    If Not IsNumeric(row.Cells(1).Value) Then Continue For
                    ' firstVal lets the first numeric row seed both extremes. For example, column
                    ' values 5, "x", -2, 8 give a minimum of -2 and a maximum of 8.
                    If firstVal OrElse row.Cells(1).Value > MaxValProfile Then
                        MaxValProfile = row.Cells(1).Value
                    End If
                    If firstVal OrElse row.Cells(1).Value < MinValProfile Then
                        MinValProfile = row.Cells(1).Value
                    End If
                    firstVal = False
                Next
                PVLow.Minimum = MinValProfile
                PVLow.Maximum = MaxValProfile
                PVHigh.Minimum = MinValProfile
                PVHigh.Maximum = MaxValProfile
            End If
            ' Zero-span repair. If both limits sit at the bottom of the range, High moves up by 1
            ' (range 0..100 with both at 0 gives Low 0, High 1).
            ' At the top, Low drops by 1 with no message. Otherwise High is put one above Low.
            ' Each of these assignments raises the ValueChanged handlers again.
            If (PVLow.Value = PVHigh.Value) And (PVHigh.Value = PVLow.Minimum) Then
                MessageBox.Show("Your span will be zero, please enter span > 0")
                PVHigh.Value = PVLow.Minimum + 1
            ElseIf (PVLow.Value = PVHigh.Value) And (PVHigh.Value = PVLow.Maximum) Then
                PVLow.Value = PVLow.Maximum - 1
            ElseIf PVHigh.Value = PVLow.Value Then
                PVHigh.Value = PVLow.Value + 1
                MessageBox.Show("Your span will be zero, please enter span > 0")
            End If
            ' The warning is shown even after a repair, because the new limits still wait for the
            ' Leave write.
            Warning.Visible = True
        End If
    End Sub

    Private Sub PVHigh_Leave(ByVal sender As System.Object, _
   ByVal e As System.EventArgs) Handles PVHigh.Leave
        If loading = True Then Exit Sub
        update_hart_data()
        Warning.Visible = False
    End Sub

    ''' <summary>
    ''' Mirrors PVLow_ValueChanged, so whichever limit is edited, both controls get the same bounds.
    ''' For example, with the range 0 to 100 and both limits at 100, Low becomes 99 and High stays
    ''' 100.
    ''' </summary>
    Private Sub PVHigh_ValueChanged(ByVal sender As System.Object, _
       ByVal e As System.EventArgs) Handles PVHigh.ValueChanged
        Dim row As DataGridViewRow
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
                Dim firstVal As Boolean = True
                ' Same scan of column 1 as in PVLow_ValueChanged, rebuilding MinValProfile and
                ' MaxValProfile.
                For Each row In DataGridChannel.Rows
                    If Not IsNumeric(row.Cells(1).Value) Then Continue For
                    If firstVal OrElse row.Cells(1).Value > MaxValProfile Then
                        MaxValProfile = row.Cells(1).Value
                    End If
                    If firstVal OrElse row.Cells(1).Value < MinValProfile Then
                        MinValProfile = row.Cells(1).Value
                    End If
                    firstVal = False
                Next
                PVLow.Minimum = MinValProfile
                PVLow.Maximum = MaxValProfile
                PVHigh.Minimum = MinValProfile
                PVHigh.Maximum = MaxValProfile
            End If
            ' The same repair seen from High. At the bottom High becomes Minimum + 1. At the top
            ' Low becomes Maximum - 1. Otherwise High is set to Low + 1.
            If (PVHigh.Value = PVLow.Value) And (PVLow.Value = PVHigh.Minimum) Then
                MessageBox.Show("Your span will be zero, please enter span > 0")
                PVHigh.Value = PVHigh.Minimum + 1
            ElseIf (PVHigh.Value = PVLow.Value) And (PVLow.Value = PVHigh.Maximum) Then
                PVLow.Value = PVHigh.Maximum - 1
            ElseIf PVHigh.Value = PVLow.Value Then
                PVHigh.Value = PVLow.Value + 1
                MessageBox.Show("Your span will be zero, please enter span > 0")
            End If
            Warning.Visible = True
        End If
    End Sub

    Private Sub SensorOffset_Leave(ByVal sender As System.Object, _
       ByVal e As System.EventArgs) Handles SensorOffset.Leave
        If loading = True Then Exit Sub
        update_hart_data()
        Warning.Visible = False
    End Sub

    Private Sub SensorOffset_ValueChanged(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles SensorOffset.ValueChanged
        If loading = True Then Exit Sub
        Warning.Visible = True
    End Sub

    ''' <summary>
    ''' The second sensor offset uses the same commit-on-Leave pattern as SensorOffset.
    ''' </summary>
    Private Sub SensorOffset_2_Leave(ByVal sender As System.Object, _
       ByVal e As System.EventArgs) Handles SensorOffset_2.Leave
        If loading = True Then Exit Sub
        update_hart_data()
        Warning.Visible = False
    End Sub

    Private Sub SensorOffset_2_ValueChanged(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles SensorOffset_2.ValueChanged
        If loading = True Then Exit Sub
        Warning.Visible = True
    End Sub

    ''' <summary>
    ''' The setpoint is written only when the field loses focus. ValueChanged just flags the pending
    ''' edit.
    ''' </summary>
    Private Sub Setpoint_Leave(ByVal sender As System.Object, _
     ByVal e As System.EventArgs) Handles Setpoint.Leave
        If loading = True Then Exit Sub
        update_hart_data()
        Warning.Visible = False
    End Sub

    Private Sub Setpoint_ValueChanged(ByVal sender As System.Object, _
     ByVal e As System.EventArgs) Handles Setpoint.ValueChanged
        If loading = True Then Exit Sub
        Warning.Visible = True
    End Sub

    ''' <summary>
    ''' Unlike the other numeric fields, filter writes on every value change and again in
    ''' filter_Leave, so one edit can produce two writes.
    ''' </summary>
    Private Sub filter_ValueChanged(ByVal sender As System.Object, _
   ByVal e As System.EventArgs) Handles filter.ValueChanged
        If loading = True Then Exit Sub
        update_hart_data()
    End Sub

    Private Sub FixedCJ_value_Leave(ByVal sender As System.Object, _
     ByVal e As System.EventArgs) Handles FixedCJ_value.Leave
        If loading = True Then Exit Sub
        update_hart_data()
        Warning.Visible = False
    End Sub

    Private Sub FixedCJ_value_ValueChanged(ByVal sender As System.Object, _
     ByVal e As System.EventArgs) Handles FixedCJ_value.ValueChanged
        If loading = True Then Exit Sub
        Warning.Visible = True
    End Sub

    Private Sub DataGridChannel_CellValueChanged(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridChannel.CellValueChanged

    End Sub

    ''' <summary>
    ''' Runs the write in a fixed order. Polling stops, the form repaints and shows a wait cursor,
    ''' focus moves to TextboxTag, process data is cleared, and the configuration is rebuilt from
    ''' the controls just before Command_SET_HART_DATA. Any result other than FT_OK shows a message.
    ''' </summary>
    Private Sub update_hart_data()
        Dim ft_error_code As FT_ERRORS
        If connection = True Then
            Timer1.Enabled = False 'Stop any communications with the Device (as well as any reads)
            Me.Refresh()
            Me.Cursor = Cursors.WaitCursor
            TextboxTag.Focus()
            clear_process_data()
            editor_to_config()
            ft_error_code = Command_SET_HART_DATA(dserial, 1)
            If ft_error_code = FT_ERRORS.FT_OK Then
            Else
                MessageBox.Show("Operation did not work")
            End If
            ' Timer1 and the cursor are restored whether or not the command succeeded.
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
        End If
    End Sub


    ''' <summary>
    ''' Follows the same sequence as update_hart_data, but sends HART_PROFILE_CONFIG through
    ''' Command_WRITE_HART_SENSOR_DATA with the given constant.
    ''' </summary>
    Private Sub update_sensor_data()
        Dim ft_error_code As FT_ERRORS
        If connection = True Then
            Timer1.Enabled = False 'Stop any communications with the Device (as well as any reads)
            Me.Refresh()
            Me.Cursor = Cursors.WaitCursor
            TextboxTag.Focus()
            clear_process_data()
            editor_to_config()
            ft_error_code = Command_WRITE_HART_SENSOR_DATA(dserial, HART_PROFILE_CONFIG, 1, 21760) '21760 = 0x5500
            If ft_error_code = FT_ERRORS.FT_OK Then
            Else
                MessageBox.Show("Operation did not work")
            End If
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Leaving the filter field writes again, even though filter_ValueChanged has already written
    ''' each change.
    ''' </summary>
    Private Sub filter_Leave(ByVal sender As System.Object, _
   ByVal e As System.EventArgs) Handles filter.Leave
        If loading = True Then Exit Sub
        update_hart_data()
        Warning.Visible = False
    End Sub

    Private Sub filter_ValueChanged_1(ByVal sender As System.Object, _
 ByVal e As System.EventArgs)
        If loading = True Then Exit Sub
        Warning.Visible = True
    End Sub

    ''' <summary>
    ''' Reads the device history and fills the history fields: PV extremes, both operating times, PV
    ''' units, wire and ADC error text, serial number and calibration details. If the read fails,
    ''' ReadRefreshTimer is also stopped and CheckTimerState runs before Timer1 and the cursor are
    ''' restored.
    ''' </summary>
    Private Sub ButtonReadHistory_Click(ByVal sender As System.Object, _
          ByVal e As System.EventArgs) Handles ButtonReadHistory.Click
        ' When a runtime error occurs below, err1 shows a message, and Resume Next continues at
        ' the statement after the failing one. The remaining fields are still filled and the
        ' handler can reach its normal end.
        On Error GoTo err1
        Timer1.Enabled = False 'Stop any communications with the Device (as well as any reads)
        Me.Cursor = Cursors.WaitCursor
        Dim ft_error_code As FT_ERRORS
        ft_error_code = Command_READ_HART_HISTORY(dserial, 1)
        If ft_error_code <> FT_ERRORS.FT_OK Then
            ReadRefreshTimer.Enabled = False
            CheckTimerState()
            MsgBox("Error reading History")

            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        TxtMaxPV.Text = Max_PV
        TxtMinPV.Text = Min_PV
        Dim days As Long = 0
        Dim hours As Long = 0
        Dim minutes As Long = 0
        Dim seconds As Long = 0
        Dim yrs As Long = 0

        ' Splits a seconds count by integer division: &H1E13380 seconds per 365 days, &H15180 per
        ' day, &HE10 per hour and 60 per minute, each remainder feeding the next step. For
        ' example, 90061 seconds give 0 years, 1 day, 1 hour, 1 minute and 1 second.
        yrs += (Total_Operation_time) \ &H1E13380
        seconds = Total_Operation_time - (yrs * &H1E13380)

        days += seconds \ &H15180
        seconds = seconds - days * &H15180

        hours += seconds \ &HE10
        seconds = seconds - hours * &HE10

        minutes += seconds \ 60
        seconds = seconds - (minutes * 60)

        TxtTotalOperationTime.Text = "Years " & Format(yrs, "00") & " ; Days " & Format(days, "000") & " ; Hours " & Format(hours, "00") & " ; Mins " & Format(minutes, "00") & " ; Secs " & Format(seconds, "00")
        ' The counters are reset because each step adds with += rather than assigning.
        days = 0
        yrs = 0
        seconds = 0
        minutes = 0
        hours = 0
        yrs += (operation_time) \ &H1E13380

        seconds = operation_time - (yrs * &H1E13380)

        days += seconds \ &H15180
        seconds = seconds - days * &H15180

        hours += seconds \ &HE10
        seconds = seconds - hours * &HE10

        minutes += seconds \ 60
        seconds = seconds - (minutes * 60)



        TxtOperationTime.Text = "Years " & Format(yrs, "00") & " ; Days " & Format(days, "000") & " ; Hours " & Format(hours, "00") & " ; Mins " & Format(minutes, "00") & " ; Secs " & Format(seconds, "00")
        lblHistoryUnits.Text = "PV units = " & Convert_to_PV_units(logged_PV_units)
        Dim temp_error_string As String = ""
        ' Bits &H10 to &H80 of diagnostics_error all give the same "WIRE ERROR" text. Bits &H20,
        ' &H40 and &H80 also set terms36, terms4 and terms5; this handler only ever sets them to
        ' True. For example, &H60 sets terms36 and terms4.
        If (diagnostics_error And &H10UL) = &H10UL Then temp_error_string = "WIRE ERROR"
        If (diagnostics_error And &H20UL) <> 0 Then
            temp_error_string = "WIRE ERROR"
            terms36 = True
        End If
        If (diagnostics_error And &H40UL) <> 0 Then
            temp_error_string = "WIRE ERROR"
            terms4 = True
        End If
        If (diagnostics_error And &H80UL) <> 0 Then
            temp_error_string = "WIRE ERROR"
            terms5 = True
        End If
        lblSensorWireError.Text = ""
        ' The background turns yellow when there is any error text and AliceBlue when there is
        ' none.
        If temp_error_string = "" Then lblSensorWireError.BackColor = System.Drawing.Color.AliceBlue Else lblSensorWireError.BackColor = System.Drawing.Color.Yellow
        lblSensorWireError.Text = temp_error_string
        temp_error_string = ""
        ' The ADC bits add their texts in order, so &H6 gives "(ADC) (ADC crc) ". Bit &H1 assigns
        ' rather than appends, but it is checked first, so nothing is lost.
        If (ADC_error And &H1UL) = &H1UL Then temp_error_string = "(No Loop or ADC) "
        If (ADC_error And &H2UL) = &H2UL Then temp_error_string += "(ADC) "
        If (ADC_error And &H4UL) = &H4UL Then temp_error_string += "(ADC crc) "
        If (ADC_error And &H8UL) = &H8UL Then temp_error_string += "(ADC timeout) "
        txtLoopAdcError.Text = ""
        If temp_error_string = "" Then txtLoopAdcError.BackColor = System.Drawing.Color.AliceBlue Else txtLoopAdcError.BackColor = System.Drawing.Color.Yellow
        txtLoopAdcError.Text = temp_error_string

        lblSerialNumber_1.Value = Serial_Number
        ' loading is True around these assignments, so handlers that check it skip their work
        ' while the calibration fields are filled from code.
        loading = True
        LblCalDate.Text = calibration_date
        txtCalCertNumber.Text = calibration_cert
        txtCalBy.Text = cal_by
        loading = False
        Timer1.Enabled = True
        ' The formatted operating-time strings are also stored in form-level fields for use
        ' outside this handler.
        Operating_time_from_manufacture = TxtTotalOperationTime.Text
        Operating_time = TxtOperationTime.Text
        Me.Cursor = Cursors.Default
        ' Exit Sub keeps the normal path from running into the err1 block.
        Exit Sub
err1:
        MsgBox("Error reading calibration")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub


End Class
