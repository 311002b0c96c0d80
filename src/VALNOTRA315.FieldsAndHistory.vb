' This partial form shows logged chart samples as a colour-coded grid, reacts to configuration
' controls by writing the edited configuration through a device command, and reads the device
' history into labels and text boxes. Numeric editors share one pattern: ValueChanged only shows
' Warning to flag an uncommitted edit, and Leave calls update_hart_data and hides Warning again.
' update_hart_data runs only while connection is set and pauses Timer1 around clear_process_data,
' editor_to_config and the command call. Every handler first checks the shared loading flag, so
' writes the code makes while loading is True do not start a device write. ButtonReadHistory_Click
' sets loading itself while it fills the calibration fields, and it splits two second counts into
' years, days, hours, minutes and seconds.
Partial Public Class VALNOTRA315
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebinds DataGrid to a freshly built log table, then colours each data column by the status
    ''' text in row 0: "Off" and "✓" columns get black on white, and any other text, such as "No
    ''' Loop", marks all four rows MistyRose. It indexes rows 0 to 3 directly, so it depends on
    ''' X_Y_Table1_log always adding exactly those four rows.
    ''' </summary>
    Public Sub Draw_X_Y_log()

        Dim i As Integer
        Dim _state As Boolean = False

        ' Clearing the binding first makes the grid build its columns again from the new table,
        ' whose column count follows chart_log_No.
        DataGrid.DataSource = Nothing
        DataGrid.DataSource = X_Y_Table1_log()
        DataGrid.Visible = True
        ' Column 0 holds the row labels, so colouring starts at the first sample column.
        For i = 1 To DataGrid.ColumnCount - 1
            If CStr(DataGrid.Rows(0).Cells(i).Value) = "Off" Then
                DataGrid.Rows(0).Cells(i).Style.ForeColor = Color.Black
                DataGrid.Rows(0).Cells(i).Style.BackColor = Color.White
                DataGrid.Rows(1).Cells(i).Style.ForeColor = Color.Black
                DataGrid.Rows(1).Cells(i).Style.BackColor = Color.White
                DataGrid.Rows(2).Cells(i).Style.ForeColor = Color.Black
                DataGrid.Rows(2).Cells(i).Style.BackColor = Color.White
                DataGrid.Rows(3).Cells(i).Style.ForeColor = Color.Black
                DataGrid.Rows(3).Cells(i).Style.BackColor = Color.White
                _state = True
            ElseIf CStr(DataGrid.Rows(0).Cells(i).Value) = "✓" Then
                DataGrid.Rows(0).Cells(i).Style.ForeColor = Color.Black
                DataGrid.Rows(0).Cells(i).Style.BackColor = Color.White
                DataGrid.Rows(1).Cells(i).Style.ForeColor = Color.Black
                DataGrid.Rows(1).Cells(i).Style.BackColor = Color.White
                DataGrid.Rows(2).Cells(i).Style.ForeColor = Color.Black
                DataGrid.Rows(2).Cells(i).Style.BackColor = Color.White
                DataGrid.Rows(3).Cells(i).Style.ForeColor = Color.Black
                DataGrid.Rows(3).Cells(i).Style.BackColor = Color.White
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
    ''' Builds a table with a "Log" label column plus one column per logged sample and four labelled
    ''' rows. Sample i-1 goes into column i, whose header is chart_log_No+1-i, so the headers count
    ''' down. With chart_log_No = 3 the headers read "Log", "3", "2", "1", and chart_PV(0) lands
    ''' under "3".
    ''' </summary>
    Public Function X_Y_Table1_log() As DataTable
        Dim dt As New DataTable
        Dim i As Integer
        dt.Clear()

        dt.Columns.Add("Log")
        ' If chart_log_No is zero or negative, this loop and the fill loop never run, and the
        ' table holds only the label column.
        For i = 1 To chart_log_No
            ' "###0" gives plain integer text with no grouping separator, for example "12".
            dt.Columns.Add(Format((chart_log_No + 1 - i), "###0"))
        Next
        dt.Rows.Add(New Object() {"Status"})
        dt.Rows.Add(New Object() {"PV"})
        dt.Rows.Add(New Object() {"Cold Junction (Deg C)"})
        dt.Rows.Add(New Object() {"mA Out"})


        ' chart_state, chart_PV, chart_TV and chart_mA are read at indexes 0 to chart_log_No-1, so
        ' each must hold at least chart_log_No entries.
        For i = 1 To chart_log_No
            ' State 1 fills all four rows. For example, PV 7.5, TV 21.26 and mA 4 display as
            ' "7.50", "21.3" and "4.000".
            If chart_state(i - 1) = 1 Then
                dt.Rows(0)(i) = "✓"
                dt.Rows(1)(i) = Format((chart_PV(i - 1)), "#0.00")
                dt.Rows(2)(i) = Format((chart_TV(i - 1)), "#0.0")
                dt.Rows(3)(i) = Format((chart_mA(i - 1)), "#0.000")
            ElseIf chart_state(i - 1) = 2 Then
                dt.Rows(0)(i) = "No Loop"
            Else
                dt.Rows(0)(i) = "Off"
                dt.Rows(1)(i) = ""
                dt.Rows(2)(i) = ""
                dt.Rows(3)(i) = ""
            End If
        Next
        Return dt

    End Function

    ''' <summary>
    ''' When checked, hides the sensor configuration panels and labels and dims the SensorA and
    ''' SensorB text. When unchecked, shows them again, but shows the output-range label only when
    ''' ScaleOff is checked. In both cases it then calls update_hart_data and update_device in that
    ''' order.
    ''' </summary>
    Private Sub PresetInput_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetInput.CheckedChanged
        ' ButtonReadHistory_Click raises loading while it writes fields, so handlers that check
        ' this flag skip the device write for those writes.
        If Not loading Then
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
            update_hart_data()
            update_device()
        End If
    End Sub


    ''' <summary>
    ''' Each CJ radio handler sets FixedCJ_value's visibility from its own checked state, so the box
    ''' ends up in the same state whichever of the two handlers runs.
    ''' </summary>
    Private Sub RadioButtonCJAuto_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonCJAuto.CheckedChanged
        If Not loading Then
            If RadioButtonCJAuto.Checked Then
                FixedCJ_value.Visible = False
            Else
                FixedCJ_value.Visible = True
            End If
            update_hart_data()
        End If
    End Sub

    Private Sub RadioButtonCJFixed_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonCJFixed.CheckedChanged
        If Not loading Then
            If RadioButtonCJFixed.Checked Then
                FixedCJ_value.Visible = True
            Else
                FixedCJ_value.Visible = False
            End If
            update_hart_data()
        End If
    End Sub

    ''' <summary>
    ''' Hides the loop range panel in favour of the preset output value. It stores the choice in
    ''' hart_int(0) as 1 or 0 before calling update_hart_data.
    ''' </summary>
    Private Sub PresetOutputcheckBox_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetOutputcheckBox.CheckedChanged
        If Not loading Then
            If PresetOutputcheckBox.Checked Then
                Panel_Loop_Range.Visible = False
                PresetOutputValue.Visible = True
                hart_int(0) = 1
            Else
                Panel_Loop_Range.Visible = True
                PresetOutputValue.Visible = False
                hart_int(0) = 0
            End If
            update_hart_data()
        End If
    End Sub

    ''' <summary>
    ''' Leave commits the edit and clears the Warning that PresetOutputValue_ValueChanged raised.
    ''' Edits that never lose focus are not written.
    ''' </summary>
    Private Sub PresetOutputValue_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetOutputValue.Leave
        If Not loading Then
            update_hart_data()
            Warning.Visible = False
        End If
    End Sub

    Private Sub PresetOutputValue_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetOutputValue.ValueChanged
        If Not loading Then
            Warning.Visible = True
        End If
    End Sub


    Private Sub ErrorOutSignal_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not loading Then
            update_hart_data()
            Warning.Visible = False
        End If
    End Sub

    Private Sub ErrorOutSignal_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not loading Then
            Warning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' MinLoopCurrent, MaxLoopCurrent, SensorOffset, SensorOffset_2, Setpoint and FixedCJ_value
    ''' follow the same ValueChanged-flags, Leave-commits pattern.
    ''' </summary>
    Private Sub MinLoopCurrent_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MinLoopCurrent.Leave
        If Not loading Then
            update_hart_data()
            Warning.Visible = False
        End If
    End Sub

    Private Sub MinLoopCurrent_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MinLoopCurrent.ValueChanged
        If Not loading Then
            Warning.Visible = True
        End If
    End Sub

    Private Sub MaxLoopCurrent_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MaxLoopCurrent.Leave
        If Not loading Then
            update_hart_data()
            Warning.Visible = False
        End If
    End Sub

    Private Sub MaxLoopCurrent_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MaxLoopCurrent.ValueChanged
        If Not loading Then
            Warning.Visible = True
        End If
    End Sub

    Private Sub PVLow_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PVLow.Leave
        If Not loading Then
            update_hart_data()
            Warning.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the shared bounds of PVLow and PVHigh for the active scaling mode, then forces a
    ''' span of at least 1. ScaleOff uses profile_in_min and profile_in_max. ScaleOn orders
    ''' ProfileOutLo and ProfileOutHi so that Minimum takes the smaller value; for example, Lo 100
    ''' and Hi 0 give Minimum 0 and Maximum 100. ScalieProfileOn uses the numeric range of column 1
    ''' in DataGridChannel.
    ''' </summary>
    Private Sub PVLow_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PVLow.ValueChanged
        If Not loading Then
            If ScaleOff.Checked Then
                PVLow.Minimum = profile_in_min
                PVLow.Maximum = profile_in_max
                PVHigh.Minimum = profile_in_min
                PVHigh.Maximum = profile_in_max
            ElseIf ScaleOn.Checked Then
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
            ElseIf ScalieProfileOn.Checked Then
                ' MinValProfile and MaxValProfile are recalculated from the rows on each scan.
                Dim dgvr As DataGridViewRow
                ' firstVal makes the first numeric cell seed both extremes, so results from an
                ' earlier scan cannot leak in. For cells 5, "x", -2 and 10 the result is Min -2
                ' and Max 10. If no cell is numeric, the previous MinValProfile and MaxValProfile
                ' are kept.
                Dim firstVal As Boolean = True
                For Each dgvr In DataGridChannel.Rows
                    ' Skips blank cells, text cells and the grid's empty new row, whose Value is
                    ' not numeric.
                    If Not IsNumeric(dgvr.Cells(1).Value) Then Continue For
                    ' The cell value is an Object, so this comparison is late-bound and converts
                    ' numeric text before comparing.
                    If firstVal OrElse dgvr.Cells(1).Value > MaxValProfile Then
                        MaxValProfile = dgvr.Cells(1).Value
                    End If
                    If firstVal OrElse dgvr.Cells(1).Value < MinValProfile Then
                        MinValProfile = dgvr.Cells(1).Value
                    End If
                    firstVal = False
                Next
                PVLow.Minimum = MinValProfile
                PVLow.Maximum = MaxValProfile
                PVHigh.Minimum = MinValProfile
                PVHigh.Maximum = MaxValProfile
            End If
            ' Equal values at the bottom of the range move PVHigh up by 1, and equal values at the
            ' top move PVLow down by 1, without a message. Any other equal pair moves PVHigh to PVLow
            ' + 1. Each assignment raises ValueChanged again.
            If PVLow.Value = PVHigh.Value And PVHigh.Value = PVLow.Minimum Then
                MessageBox.Show("Your span will be zero, please enter span > 0")
                PVHigh.Value = PVLow.Minimum + 1
            ElseIf PVLow.Value = PVHigh.Value And PVHigh.Value = PVLow.Maximum Then
                PVLow.Value = PVLow.Maximum - 1
            ElseIf PVHigh.Value = PVLow.Value Then
                PVHigh.Value = PVLow.Value + 1
                MessageBox.Show("Your span will be zero, please enter span > 0")
            End If
            ' Warning stays visible until a Leave handler commits the values.
            Warning.Visible = True
        End If

    End Sub

    Private Sub PVHigh_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PVHigh.Leave
        If Not loading Then
            update_hart_data()
            Warning.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Applies the same bounds computation as PVLow_ValueChanged, so both controls always end up
    ''' sharing one Minimum and Maximum whichever of them changed.
    ''' </summary>
    Private Sub PVHigh_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PVHigh.ValueChanged
        If Not loading Then
            If ScaleOff.Checked Then
                PVLow.Minimum = profile_in_min
                PVLow.Maximum = profile_in_max
                PVHigh.Minimum = profile_in_min
                PVHigh.Maximum = profile_in_max
            ElseIf ScaleOn.Checked Then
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
            ElseIf ScalieProfileOn.Checked Then
                Dim dgvr As DataGridViewRow
                Dim firstVal As Boolean = True
                For Each dgvr In DataGridChannel.Rows
                    If Not IsNumeric(dgvr.Cells(1).Value) Then Continue For
                    If firstVal OrElse dgvr.Cells(1).Value > MaxValProfile Then
                        MaxValProfile = dgvr.Cells(1).Value
                    End If
                    If firstVal OrElse dgvr.Cells(1).Value < MinValProfile Then
                        MinValProfile = dgvr.Cells(1).Value
                    End If
                    firstVal = False
                Next
                PVLow.Minimum = MinValProfile
                PVLow.Maximum = MaxValProfile
                PVHigh.Minimum = MinValProfile
                PVHigh.Maximum = MaxValProfile
            End If
            ' This mirrors the PVLow check.
            If PVHigh.Value = PVLow.Value And PVLow.Value = PVHigh.Minimum Then
                MessageBox.Show("Your span will be zero, please enter span > 0")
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

    Private Sub SensorOffset_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles SensorOffset.Leave
        If Not loading Then
            update_hart_data()
            Warning.Visible = False
        End If
    End Sub

    Private Sub SensorOffset_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SensorOffset.ValueChanged
        If Not loading Then
            Warning.Visible = True
        End If
    End Sub

    Private Sub SensorOffset_2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles SensorOffset_2.Leave
        If Not loading Then
            update_hart_data()
            Warning.Visible = False
        End If
    End Sub

    Private Sub SensorOffset_2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SensorOffset_2.ValueChanged
        If Not loading Then
            Warning.Visible = True
        End If
    End Sub

    Private Sub Setpoint_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Setpoint.Leave
        If Not loading Then
            update_hart_data()
            Warning.Visible = False
        End If
    End Sub

    Private Sub Setpoint_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Setpoint.ValueChanged
        If Not loading Then
            Warning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other editors, filter commits on every value change, and filter_Leave then
    ''' commits again and clears Warning.
    ''' </summary>
    Private Sub filter_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles filter.ValueChanged
        If Not loading Then
            update_hart_data()
        End If
    End Sub

    Private Sub FixedCJ_value_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles FixedCJ_value.Leave
        If Not loading Then
            update_hart_data()
            Warning.Visible = False
        End If
    End Sub

    Private Sub FixedCJ_value_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FixedCJ_value.ValueChanged
        If Not loading Then
            Warning.Visible = True
        End If
    End Sub

    Private Sub DataGridChannel_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridChannel.CellValueChanged

    End Sub

    ''' <summary>
    ''' Does nothing unless connection is set. Timer1 is stopped for the whole write, so its tick
    ''' cannot run between editor_to_config and the command. clear_process_data and editor_to_config
    ''' run before Command_SET_HART_DATA is called with dserial and 1. Any result other than FT_OK
    ''' only shows a message; the timer and cursor are restored either way.
    ''' </summary>
    Private Sub update_hart_data()
        If connection Then
            Dim ft As FT_ERRORS
            Timer1.Enabled = False
            Me.Refresh()
            Me.Cursor = Cursors.WaitCursor
            TextboxTag.Focus()
            clear_process_data()
            editor_to_config()

            ft = Command_SET_HART_DATA(dserial, 1)
            If ft = FT_ERRORS.FT_OK Then

            Else
                MessageBox.Show("Operation did not work")
            End If
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Follows the same sequence as update_hart_data but calls Command_WRITE_HART_SENSOR_DATA with
    ''' HART_PROFILE_CONFIG, 1 and &amp;H5500.
    ''' </summary>
    Private Sub update_sensor_data()
        If connection Then
            Dim ft As FT_ERRORS
            Timer1.Enabled = False
            Me.Refresh()
            Me.Cursor = Cursors.WaitCursor
            TextboxTag.Focus()
            clear_process_data()
            editor_to_config()

            ft = Command_WRITE_HART_SENSOR_DATA(dserial, HART_PROFILE_CONFIG, 1, &H5500)
            If ft = FT_ERRORS.FT_OK Then

            Else
                MessageBox.Show("Operation did not work")
            End If
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub filter_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles filter.Leave
        If Not loading Then
            update_hart_data()
            Warning.Visible = False
        End If
    End Sub

    Private Sub filter_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not loading Then
            Warning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Reads the history with Timer1 paused and a wait cursor, then fills the PV extremes, two
    ''' formatted operating times, the units label, the wire and ADC error flags, the serial number
    ''' and the calibration fields. On success it also copies both time strings into
    ''' Operating_time_from_manufacture and Operating_time.
    ''' </summary>
    Private Sub ButtonReadHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonReadHistory.Click


        Dim ft As FT_ERRORS
        Dim s As String
        ' A runtime error anywhere after this line jumps to Problem.
        On Error GoTo Problem
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ft = Command_READ_HART_HISTORY(dserial, 1)
        If ft = FT_ERRORS.FT_OK Then

            TxtMaxPV.Text = Max_PV
            TxtMinPV.Text = Min_PV
            Dim total_time As Long
            Dim total_time_rem As Long
            Dim total_time_days As Long
            Dim total_time_hours As Long
            Dim total_time_mins As Long

            total_time = 0
            total_time_rem = 0
            total_time_days = 0
            total_time_hours = 0
            total_time_mins = 0

            ' Years are fixed 365-day blocks with no leap days. For example, 90061 seconds gives 0
            ' years and 1 day with 3661 left, then 1 hour with 61 left, then 1 minute and 1
            ' second, shown as "Years 00 ; Days 001 ; Hours 01 ; Mins 01 ; Secs 01".
            total_time = total_time + (Total_Operation_time \ 31536000) ' 365 * 24 * 60 * 60 ' = 31536000
            total_time_rem = Total_Operation_time - (total_time * 31536000)

            total_time_days = total_time_days + (total_time_rem \ 86400)
            total_time_rem = total_time_rem - (total_time_days * 86400) ' 24 * 60 * 60 ' = 86400
            total_time_hours = total_time_hours + (total_time_rem \ 3600)
            total_time_rem = total_time_rem - (total_time_hours * 3600)

            total_time_mins = total_time_mins + (total_time_rem \ 60)
            total_time_rem = total_time_rem - (total_time_mins * 60)

            TxtTotalOperationTime.Text = "Years " & Format(total_time, "00") & " ; Days " & Format(total_time_days, "000") & " ; Hours " & Format(total_time_hours, "00") & " ; Mins " & Format(total_time_mins, "00") & " ; Secs " & Format(total_time_rem, "00")

            ' The working variables are reset here because the same accumulate-then-subtract steps
            ' are reused for operation_time.
            total_time_days = 0
            total_time = 0
            total_time_rem = 0
            total_time_mins = 0
            total_time_hours = 0

            total_time = total_time + (operation_time \ 31536000) ' 365 * 24 * 60 * 60 ' = 31536000
            total_time_rem = operation_time - (total_time * 31536000)

            total_time_days = total_time_days + (total_time_rem \ 86400)
            total_time_rem = total_time_rem - (total_time_days * 86400) ' 24 * 60 * 60 ' = 86400
            total_time_hours = total_time_hours + (total_time_rem \ 3600)
            total_time_rem = total_time_rem - (total_time_hours * 3600)

            total_time_mins = total_time_mins + (total_time_rem \ 60)
            total_time_rem = total_time_rem - (total_time_mins * 60)

            TxtOperationTime.Text = "Years " & Format(total_time, "00") & " ; Days " & Format(total_time_days, "000") & " ; Hours " & Format(total_time_hours, "00") & " ; Mins " & Format(total_time_mins, "00") & " ; Secs " & Format(total_time_rem, "00")

            lblHistoryUnits.Text = "PV units = " & Convert_to_PV_units(logged_PV_units)
            s = ""
            ' Bits 16, 32, 64 and 128 each give the same "WIRE ERROR" text, however many are set.
            ' Bits 32, 64 and 128 also set terms36, terms4 and terms5. This method only ever sets
            ' those three flags to True and never clears them.
            If (diagnostics_error And 16UL) = 16UL Then
                s = "WIRE ERROR"
            End If
            If (diagnostics_error And 32UL) <> 0UL Then
                s = "WIRE ERROR"
                terms36 = True
            End If
            If (diagnostics_error And 64UL) <> 0UL Then
                s = "WIRE ERROR"
                terms4 = True
            End If
            If (diagnostics_error And 128UL) <> 0UL Then
                s = "WIRE ERROR"
                terms5 = True
            End If
            lblSensorWireError.Text = ""
            If s = "" Then
                lblSensorWireError.BackColor = Color.AliceBlue
            Else
                lblSensorWireError.BackColor = Color.Yellow
            End If
            lblSensorWireError.Text = s
            s = ""
            ' ADC bits append their labels in bit order. For example, ADC_error = 5 gives "(No
            ' Loop or ADC) (ADC crc) ", and 0 leaves the text empty with an AliceBlue background.
            If (ADC_error And 1UL) = 1UL Then
                s = "(No Loop or ADC) "
            End If

            If (ADC_error And 2UL) = 2UL Then
                s = s & "(ADC) "
            End If
            If (ADC_error And 4UL) = 4UL Then
                s = s & "(ADC crc) "
            End If

            If (ADC_error And 8UL) = 8UL Then
                s = s & "(ADC timeout) "
            End If

            txtLoopAdcError.Text = ""
            If s = "" Then
                txtLoopAdcError.BackColor = Color.AliceBlue
            Else
                txtLoopAdcError.BackColor = Color.Yellow
            End If

            txtLoopAdcError.Text = s
            lblSerialNumber_1.Value = Serial_Number
            ' Raising loading around these writes makes any handler that checks it ignore the
            ' programmatic changes.
            loading = True
            LblCalDate.Text = calibration_date
            txtCalCertNumber.Text = calibration_cert
            txtCalBy.Text = cal_by
            loading = False
            Timer1.Enabled = True
            Operating_time_from_manufacture = TxtTotalOperationTime.Text
            Operating_time = TxtOperationTime.Text
            Me.Cursor = Cursors.Default
            Exit Sub
        Else
            ' A failed read also stops ReadRefreshTimer and calls CheckTimerState before reporting
            ' the error. Timer1 is still re-enabled.
            ReadRefreshTimer.Enabled = False
            CheckTimerState()

            MsgBox("Error reading History")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
' Problem shows its message, restores Timer1 and the cursor, then Resume Next continues with the
' statement after the one that failed. The rest of the success path can therefore still run and
' reach Exit Sub.
Problem:
        MsgBox("Error reading calibration")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub
End Class
