' Implements the settings editor of the form and its read-outs from the connected device. For most
' numeric controls, ValueChanged only shows the Warning label to mark an unsent edit, and Leave
' sends the whole configuration through update_hart_data and hides the label again, so a value
' goes out when focus moves away rather than on every step. The edit handlers test the shared
' loading flag and do nothing while it is True, which lets code fill controls without starting
' writes. update_hart_data pauses Timer1, copies the editor into the configuration with
' editor_to_config and sends it with Command_SET_HART_DATA. X_Y_Table1_log turns the chart_state,
' chart_PV, chart_TV and chart_mA arrays into a four-row table that Draw_X_Y_log binds and
' colours, and ButtonReadHistory_Click reads the device history and splits its operating times
' into years, days, hours, minutes and seconds.
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class VALNOTRA210ATEX
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebinds DataGrid to a freshly built log table, then colours each entry column by its Status
    ''' cell. Columns with status Off or OK get black text on white in all four rows, and OK columns
    ''' also have their Status text blanked. Any other status is highlighted with a MistyRose
    ''' background across the whole column.
    ''' </summary>
    Public Sub Draw_X_Y_log()
        Dim i As Integer
        Dim secondary_axis As Boolean = False
        ' Clearing the binding before assigning the new table makes the grid take its columns from
        ' the new table, whose column count follows chart_log_No.
        DataGrid.DataSource = Nothing
        DataGrid.DataSource = X_Y_Table1_log()
        DataGrid.Visible = True

        ' The loop starts at 1 because column 0 holds the row labels. Rows 0 to 3 can be indexed
        ' directly because X_Y_Table1_log always adds exactly four rows.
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
                secondary_axis = True
            ElseIf CStr(DataGrid.Rows(0).Cells(i).Value) = "OK" Then
                ' The status is tested before it is blanked, so an OK column ends with an empty
                ' Status cell and only the other states stay labelled in the grid.
                DataGrid.Rows(0).Cells(i).Style.ForeColor = Color.Black
                DataGrid.Rows(0).Cells(i).Style.BackColor = Color.White
                DataGrid.Rows(1).Cells(i).Style.ForeColor = Color.Black
                DataGrid.Rows(1).Cells(i).Style.BackColor = Color.White
                DataGrid.Rows(2).Cells(i).Style.ForeColor = Color.Black
                DataGrid.Rows(2).Cells(i).Style.BackColor = Color.White
                DataGrid.Rows(3).Cells(i).Style.ForeColor = Color.Black
                DataGrid.Rows(3).Cells(i).Style.BackColor = Color.White
                DataGrid.Rows(0).Cells(i).Value = ""
            Else
                ' X_Y_Table1_log only writes OK, No Loop or Off into the Status row, so in
                ' practice this branch marks No Loop columns.
                DataGrid.Rows(0).Cells(i).Style.ForeColor = Color.Black
                DataGrid.Rows(0).Cells(i).Style.BackColor = Color.MistyRose
                DataGrid.Rows(1).Cells(i).Style.ForeColor = Color.Black
                DataGrid.Rows(1).Cells(i).Style.BackColor = Color.MistyRose
                DataGrid.Rows(2).Cells(i).Style.ForeColor = Color.Black
                DataGrid.Rows(2).Cells(i).Style.BackColor = Color.MistyRose
                DataGrid.Rows(3).Cells(i).Style.ForeColor = Color.Black
                DataGrid.Rows(3).Cells(i).Style.BackColor = Color.MistyRose
            End If
        Next i

    End Sub

    ''' <summary>
    ''' Builds a table with a Log label column followed by chart_log_No entry columns. Entry column
    ''' i is filled from index i - 1 of chart_state, chart_PV, chart_TV and chart_mA, so each array
    ''' must hold at least chart_log_No items. State 1 writes OK and three formatted readings. State
    ''' 2 writes No Loop and leaves the reading cells unset. Any other state writes Off and empty
    ''' strings.
    ''' </summary>
    Public Function X_Y_Table1_log() As System.Data.DataTable
        Dim i As Integer
        Dim X_Y_Table1 As New DataTable
        ' Create a DataTable to contain the series values
        X_Y_Table1.Clear()

        X_Y_Table1.Columns.Add("Log")
        For i = 1 To chart_log_No
            ' Headers count down. With chart_log_No = 3 the loop gives 3, 2, 1, so data index 0
            ' sits under the highest number. The pattern ###0 prints a plain integer, for example
            ' 10 as 10.
            X_Y_Table1.Columns.Add(Format(chart_log_No + 1 - i, "###0"))
        Next

        ' Rows.Add with one value fills only the label column. The entry cells are set by index
        ' below, and Draw_X_Y_log relies on this order: Status, PV, Cold Junction, mA Out.
        X_Y_Table1.Rows.Add("Status")
        X_Y_Table1.Rows.Add("PV")
        X_Y_Table1.Rows.Add("Cold Junction (°C)")
        X_Y_Table1.Rows.Add("mA Out")

        For i = 1 To chart_log_No
            ' Column index i matches array index i - 1 because column 0 is the label column.
            If chart_state(i - 1) = 1 Then
                X_Y_Table1.Rows(0).Item(i) = "OK"
                ' Precision differs per row: PV gets two decimals, cold junction one and mA three.
                ' For example, 4 mA is shown as 4.000.
                X_Y_Table1.Rows(1).Item(i) = Format(chart_PV(i - 1), "#0.00")
                X_Y_Table1.Rows(2).Item(i) = Format(chart_TV(i - 1), "#0.0")
                X_Y_Table1.Rows(3).Item(i) = Format(chart_mA(i - 1), "#0.000")
            ElseIf chart_state(i - 1) = 2 Then
                X_Y_Table1.Rows(0).Item(i) = "No Loop"
            Else
                X_Y_Table1.Rows(0).Item(i) = "Off"
                X_Y_Table1.Rows(1).Item(i) = ""
                X_Y_Table1.Rows(2).Item(i) = ""
                X_Y_Table1.Rows(3).Item(i) = ""
            End If
        Next

        Return X_Y_Table1

    End Function


    ''' <summary>
    ''' When PresetInput is checked, this hides the sensor configuration and selection panels and
    ''' the range labels, and sets SensorA and SensorB to a pale colour. When it is cleared, it
    ''' shows them again, but shows Lbl_Profile_out_Range only if ScaleOff is checked. Unlike the
    ''' numeric controls, the change is sent at once through update_hart_data and then
    ''' update_device.
    ''' </summary>
    Private Sub PresetInput_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetInput.CheckedChanged
        If loading = False Then
            If PresetInput.Checked = True Then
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
                If ScaleOff.Checked = True Then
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
    ''' FixedCJ_value is shown only when automatic cold junction is not selected. This handler and
    ''' RadioButtonCJFixed_CheckedChanged set its visibility the same way, and each sends the
    ''' configuration immediately rather than waiting for Leave.
    ''' </summary>
    Private Sub RadioButtonCJAuto_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonCJAuto.CheckedChanged
        If loading = False Then
            If RadioButtonCJAuto.Checked = True Then
                FixedCJ_value.Visible = False
            Else
                FixedCJ_value.Visible = True
            End If
            update_hart_data()
        End If
    End Sub

    Private Sub RadioButtonCJFixed_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonCJFixed.CheckedChanged
        If loading = False Then
            If RadioButtonCJFixed.Checked = True Then
                FixedCJ_value.Visible = True
            Else
                FixedCJ_value.Visible = False
            End If
            update_hart_data()
        End If
    End Sub

    ''' <summary>
    ''' Switches between the loop range panel and PresetOutputValue. It also writes the preset flag
    ''' directly into hart_device_block_comms.hart_int(0), 1 when checked and 0 when cleared, before
    ''' update_hart_data runs, so the flag is in place for that send.
    ''' </summary>
    Private Sub PresetOutputcheckBox_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetOutputcheckBox.CheckedChanged
        If loading = False Then
            If PresetOutputcheckBox.Checked = True Then
                Panel_Loop_Range.Visible = False
                PresetOutputValue.Visible = True
                hart_device_block_comms.hart_int(0) = 1
            Else
                Panel_Loop_Range.Visible = True
                PresetOutputValue.Visible = False
                hart_device_block_comms.hart_int(0) = 0
            End If
            update_hart_data()
        End If
    End Sub
    ''' <summary>
    ''' Sends the full configuration, not just this value, once focus leaves the control. Hiding
    ''' Warning afterwards marks the edit as delivered.
    ''' </summary>
    Private Sub PresetOutputValue_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetOutputValue.Leave
        If loading = False Then
            update_hart_data()
            Warning.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Only marks the edit as pending. Nothing reaches the device until the Leave handler runs.
    ''' </summary>
    Private Sub PresetOutputValue_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetOutputValue.ValueChanged
        If loading = False Then
            Warning.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Uses the same send-on-leave pattern as the other value controls.
    ''' </summary>
    Private Sub ErrorOutSignal_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = False Then
            update_hart_data()
            Warning.Visible = False
        End If
    End Sub
    Private Sub ErrorOutSignal_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = False Then
            Warning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Only the control's own Minimum and Maximum limit this value before it is sent on Leave.
    ''' </summary>
    Private Sub MinLoopCurrent_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MinLoopCurrent.Leave
        If loading = False Then
            update_hart_data()
            Warning.Visible = False
        End If
    End Sub

    Private Sub MinLoopCurrent_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MinLoopCurrent.ValueChanged
        If loading = False Then
            Warning.Visible = True
        End If
    End Sub
    Private Sub MaxLoopCurrent_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MaxLoopCurrent.Leave
        If loading = False Then
            update_hart_data()
            Warning.Visible = False
        End If
    End Sub
    Private Sub MaxLoopCurrent_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MaxLoopCurrent.ValueChanged
        If loading = False Then
            Warning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Sends the configuration, including the lower range value, once focus leaves PVLow.
    ''' </summary>
    Private Sub PVLow_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PVLow.Leave
        If loading = False Then
            update_hart_data()
            Warning.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Before the zero-span check, resets the limits of both PVLow and PVHigh from the active
    ''' scaling mode. ScaleOff uses profile_in_min and profile_in_max. ScaleOn uses ProfileOutLo and
    ''' ProfileOutHi, smaller value first. ScalieProfileOn uses the extremes of column 1 in
    ''' DataGridChannel. If none of the three is checked, the limits stay as they were.
    ''' </summary>
    Private Sub PVLow_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PVLow.ValueChanged
        If loading = False Then
            If ScaleOff.Checked = True Then
                PVLow.Minimum = profile_in_min
                PVLow.Maximum = profile_in_max
                PVHigh.Minimum = profile_in_min
                PVHigh.Maximum = profile_in_max

            ElseIf ScaleOn.Checked = True Then
                ' Ordering the pair keeps a reversed output profile usable. With ProfileOutLo =
                ' 100 and ProfileOutHi = 0, both controls get limits 0 to 100.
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
                ' The limits come from the largest and smallest values in column 1 across every
                ' row of DataGridChannel. MinValProfile and MaxValProfile are recalculated on each
                ' scan.
                Dim firstVal As Boolean = True
                ' Cells that are not numeric, such as blank rows, are skipped. firstVal makes the
                ' first numeric cell seed both extremes, so values left over from an earlier scan
                ' cannot widen the range. For example, cells 5, x, -2 and 30 give a minimum of -2
                ' and a maximum of 30.
                For Each param As DataGridViewRow In DataGridChannel.Rows
                    If Not IsNumeric(param.Cells(1).Value) Then Continue For

                    If firstVal OrElse param.Cells(1).Value > MaxValProfile Then
                        MaxValProfile = param.Cells(1).Value
                    End If

                    If firstVal OrElse param.Cells(1).Value < MinValProfile Then
                        MinValProfile = param.Cells(1).Value
                    End If
                    firstVal = False


                Next

                ' If column 1 held no numeric cell, MinValProfile and MaxValProfile keep the
                ' values they already had, and those become the limits.
                PVLow.Minimum = MinValProfile
                PVLow.Maximum = MaxValProfile
                PVHigh.Minimum = MinValProfile
                PVHigh.Maximum = MaxValProfile

            End If

            ' Zero-span guard. If both values sit at the lower limit, PVHigh is raised by 1: with
            ' limits 0 to 100 and both at 0, PVHigh becomes 1. If both sit at the upper limit,
            ' PVLow is lowered by 1 without a message. Otherwise PVHigh is raised to PVLow + 1.
            ' After any of these the two values differ, so the guard does not fire again on the
            ' next change.
            If (PVLow.Value = PVHigh.Value) And PVHigh.Value = PVLow.Minimum Then
                MessageBox.Show("Your span will be zero, please enter span > 0")
                PVHigh.Value = PVLow.Minimum + 1
            ElseIf (PVLow.Value = PVHigh.Value) And PVHigh.Value = PVLow.Maximum Then
                PVLow.Value = PVLow.Maximum - 1
            ElseIf (PVHigh.Value = PVLow.Value) Then
                PVHigh.Value = PVLow.Value + 1
                MessageBox.Show("Your span will be zero, please enter span > 0")
            End If
            ' Warning is shown after any change, including one made by the guard itself. It is
            ' hidden only when a Leave handler sends the data.
            Warning.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Sends the configuration, including the upper range value, once focus leaves PVHigh.
    ''' </summary>
    Private Sub PVHigh_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PVHigh.Leave
        If loading = False Then
            update_hart_data()
            Warning.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Mirrors PVLow_ValueChanged: the limits are recalculated per scaling mode in the same way.
    ''' The guard below tests PVHigh's limits, which were just set equal to PVLow's.
    ''' </summary>
    Private Sub PVHigh_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PVHigh.ValueChanged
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
                ' Uses the same scan of column 1 as PVLow_ValueChanged. When no cell is numeric,
                ' the limits fall back to the values MinValProfile and MaxValProfile already hold.
                Dim firstVal As Boolean = True
                For Each param As DataGridViewRow In DataGridChannel.Rows
                    If Not IsNumeric(param.Cells(1).Value) Then Continue For

                    If firstVal OrElse param.Cells(1).Value > MaxValProfile Then
                        MaxValProfile = param.Cells(1).Value
                    End If

                    If firstVal OrElse param.Cells(1).Value < MinValProfile Then
                        MinValProfile = param.Cells(1).Value
                    End If
                    firstVal = False
                Next

                PVLow.Minimum = MinValProfile
                PVLow.Maximum = MaxValProfile
                PVHigh.Minimum = MinValProfile
                PVHigh.Maximum = MaxValProfile

            End If
            ' Same zero-span guard as in PVLow_ValueChanged.
            If (PVHigh.Value = PVLow.Value) And PVLow.Value = PVHigh.Minimum Then
                MessageBox.Show("Your span will be zero, please enter span > 0")
                PVHigh.Value = PVHigh.Minimum + 1
            ElseIf (PVHigh.Value = PVLow.Value) And PVLow.Value = PVHigh.Maximum Then
                PVLow.Value = PVHigh.Maximum - 1
            ElseIf (PVHigh.Value = PVLow.Value) Then
                PVHigh.Value = PVLow.Value + 1
                MessageBox.Show("Your span will be zero, please enter span > 0")
            End If
            Warning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Sends the first sensor offset when focus leaves the control.
    ''' </summary>
    Private Sub SensorOffset_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SensorOffset.Leave
        If loading = False Then
            update_hart_data()
            Warning.Visible = False
        End If
    End Sub

    Private Sub SensorOffset_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SensorOffset.ValueChanged
        If loading = False Then
            Warning.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Sends the second sensor offset with the same Leave pattern as SensorOffset.
    ''' </summary>
    Private Sub SensorOffset_2_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SensorOffset_2.Leave
        If loading = False Then
            update_hart_data()
            Warning.Visible = False
        End If
    End Sub

    Private Sub SensorOffset_2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SensorOffset_2.ValueChanged
        If loading = False Then
            Warning.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Sends the setpoint when focus leaves the control.
    ''' </summary>
    Private Sub Setpoint_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Setpoint.Leave
        If loading = False Then
            update_hart_data()
            Warning.Visible = False
        End If
    End Sub

    Private Sub Setpoint_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Setpoint.ValueChanged
        If loading = False Then
            Warning.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Unlike the other numeric controls, filter sends on every value change, not only on Leave.
    ''' </summary>
    Private Sub filter_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles filter.ValueChanged
        If loading = False Then
            update_hart_data()

        End If
    End Sub

    ''' <summary>
    ''' Sends the fixed cold junction value on Leave. The control is visible only when fixed cold
    ''' junction is selected.
    ''' </summary>
    Private Sub FixedCJ_value_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FixedCJ_value.Leave
        If loading = False Then
            update_hart_data()
            Warning.Visible = False
        End If
    End Sub

    Private Sub FixedCJ_value_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FixedCJ_value.ValueChanged
        If loading = False Then
            Warning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Cell edits in DataGridChannel send nothing by themselves. The profile limits taken from its
    ''' column 1 are read again the next time PVLow or PVHigh changes.
    ''' </summary>
    Private Sub DataGridChannel_CellValueChanged(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridChannel.CellValueChanged

    End Sub

    ''' <summary>
    ''' Does nothing unless connection is True, so edits made offline stay only in the controls.
    ''' While Timer1 is disabled, this shows the wait cursor, clears process data, copies the editor
    ''' with editor_to_config and sends it with Command_SET_HART_DATA. A result other than FT_OK
    ''' only shows a message. Timer1 and the cursor are restored in both cases.
    ''' </summary>
    Private Sub update_hart_data()
        If connection = True Then
            Timer1.Enabled = False
            Me.Refresh()
            Me.Cursor = Cursors.WaitCursor
            ' Moving focus to TextboxTag before editor_to_config takes focus off the control being
            ' edited, which raises that control's Leave event.
            TextboxTag.Focus()

            clear_process_data()
            editor_to_config()
            Dim retval As Globals.FT_ERRORS = hart_device_block_comms.Command_SET_HART_DATA(Globals.dserial, 1)
            If retval = Globals.FT_ERRORS.FT_OK Then
            Else
                MessageBox.Show("Operation did not work")
            End If
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default

        End If
    End Sub

    ''' <summary>
    ''' Follows the same sequence as update_hart_data, but writes sensor data with
    ''' Command_WRITE_HART_SENSOR_DATA, passing Globals.HART_PROFILE_CONFIG and the constant
    ''' &amp;H5500. Here focus is moved before the form is refreshed.
    ''' </summary>
    Private Sub update_sensor_data()
        If connection = True Then
            Timer1.Enabled = False
            TextboxTag.Focus()
            Me.Refresh()
            Me.Cursor = Cursors.WaitCursor

            clear_process_data()
            editor_to_config()
            Dim retval As Globals.FT_ERRORS = hart_device_block_comms.Command_WRITE_HART_SENSOR_DATA(Globals.dserial, Globals.HART_PROFILE_CONFIG, 1, (&H5500))
            If retval = Globals.FT_ERRORS.FT_OK Then
            Else
                MessageBox.Show("Operation did not work")
            End If
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Sends again when focus leaves filter and hides Warning, as the other Leave handlers do.
    ''' </summary>
    Private Sub filter_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles filter.Leave
        If loading = False Then
            update_hart_data()
            Warning.Visible = False
        End If
    End Sub

    Private Sub filter_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = False Then
            Warning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Reads the device history with Command_READ_HART_HISTORY, then fills the history display from
    ''' fields of hart_device_block_comms: maximum and minimum PV, two operating times, PV units,
    ''' wire and ADC error texts, and the calibration details. Timer1 is stopped for the whole read
    ''' and restarted on every exit path.
    ''' </summary>
    Private Sub ButtonReadHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonReadHistory.Click


        ' Any runtime error after this point jumps to Cal_Fault. Its Resume Next continues at the
        ' statement after the one that failed, so the remaining fields are still filled.
        On Error GoTo Cal_Fault
        Dim Operating_time_from_manufacture_sec As Long = 0
        Dim Operating_time_from_manufacture_years As Long = 0
        Dim Operating_time_from_manufacture_days As Long = 0
        Dim Operating_time_from_manufacture_hours As Long = 0
        Dim Operating_time_from_manufacture_min As Long = 0
        Dim Operating_time_from_manufacture_sec2 As Long = 0
        Dim error_text As String

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        Dim retval As Globals.FT_ERRORS = hart_device_block_comms.Command_READ_HART_HISTORY(Globals.dserial, 1)

        ' On a failed read, ReadRefreshTimer is stopped and CheckTimerState is called before
        ' returning, so nothing below runs with stale fields.
        If retval <> Globals.FT_ERRORS.FT_OK Then
            ReadRefreshTimer.Enabled = False
            CheckTimerState()
            MsgBox("Error reading History")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        TxtMaxPV.Text = hart_device_block_comms.Max_PV
        TxtMinPV.Text = hart_device_block_comms.Min_PV

        ' The counters are zeroed because each is added to below rather than assigned.
        Operating_time_from_manufacture_days = 0
        Operating_time_from_manufacture_years = 0
        Operating_time_from_manufacture_sec = 0

        Operating_time_from_manufacture_min = 0
        Operating_time_from_manufacture_hours = 0

        ' Splits the total seconds with integer division, using 365-day years of 31536000 s and no
        ' leap days. For example, 100000000 s gives 3 years with 5392000 s left. That gives 62
        ' days with 35200 s left, then 9 hours with 2800 s left, then 46 minutes and 40 s.
        Operating_time_from_manufacture_years = Operating_time_from_manufacture_years + (hart_device_block_comms.Total_Operation_time \ 31536000)
        Operating_time_from_manufacture_sec = hart_device_block_comms.Total_Operation_time - (Operating_time_from_manufacture_years * 31536000)
        Operating_time_from_manufacture_days = Operating_time_from_manufacture_days + (Operating_time_from_manufacture_sec \ 86400)
        Operating_time_from_manufacture_sec = Operating_time_from_manufacture_sec - (Operating_time_from_manufacture_days * 86400)
        Operating_time_from_manufacture_hours = Operating_time_from_manufacture_hours + (Operating_time_from_manufacture_sec \ 3600)
        Operating_time_from_manufacture_sec = Operating_time_from_manufacture_sec - (Operating_time_from_manufacture_hours * 3600)
        Operating_time_from_manufacture_min = Operating_time_from_manufacture_min + (Operating_time_from_manufacture_sec \ 60)
        Operating_time_from_manufacture_sec = Operating_time_from_manufacture_sec - (Operating_time_from_manufacture_min * 60)

        ' The pattern 00 pads to two digits and 000 pads days to three, so 62 days shows as 062
        ' and 9 hours as 09.
        TxtTotalOperationTime.Text = "Years " & Format(Operating_time_from_manufacture_years, "00") & " ; Days " & _
            Format(Operating_time_from_manufacture_days, "000") & " ; Hours " & Format(Operating_time_from_manufacture_hours, "00") & " ; Mins " & _
            Format(Operating_time_from_manufacture_min, "00") & " ; Secs " & Format(Operating_time_from_manufacture_sec, "00")


        ' Resets the counters for the second breakdown, which splits operation_time into sec2
        ' using the same steps as above.
        Operating_time_from_manufacture_sec = 0
        Operating_time_from_manufacture_sec2 = 0
        Operating_time_from_manufacture_years = 0
        Operating_time_from_manufacture_days = 0
        Operating_time_from_manufacture_sec = 0

        Operating_time_from_manufacture_min = 0
        Operating_time_from_manufacture_hours = 0

        Operating_time_from_manufacture_years = Operating_time_from_manufacture_years + (hart_device_block_comms.operation_time \ 31536000)
        Operating_time_from_manufacture_sec2 = hart_device_block_comms.operation_time - (Operating_time_from_manufacture_years * 31536000)
        Operating_time_from_manufacture_days = Operating_time_from_manufacture_days + (Operating_time_from_manufacture_sec2 \ 86400)
        Operating_time_from_manufacture_sec2 = Operating_time_from_manufacture_sec2 - (Operating_time_from_manufacture_days * 86400)
        Operating_time_from_manufacture_hours = Operating_time_from_manufacture_hours + (Operating_time_from_manufacture_sec2 \ 3600)
        Operating_time_from_manufacture_sec2 = Operating_time_from_manufacture_sec2 - (Operating_time_from_manufacture_hours * 3600)
        Operating_time_from_manufacture_min = Operating_time_from_manufacture_min + (Operating_time_from_manufacture_sec2 \ 60)
        Operating_time_from_manufacture_sec2 = Operating_time_from_manufacture_sec2 - (Operating_time_from_manufacture_min * 60)

        TxtOperationTime.Text = "Years " & Format(Operating_time_from_manufacture_years, "00") & " ; Days " & _
            Format(Operating_time_from_manufacture_days, "000") & " ; Hours " & Format(Operating_time_from_manufacture_hours, "00") & " ; Mins " & _
            Format(Operating_time_from_manufacture_min, "00") & " ; Secs " & Format(Operating_time_from_manufacture_sec2, "00")

        ' Labels the history readings with the text Convert_to_PV_units returns for
        ' logged_PV_units.
        lblHistoryUnits.Text = "PV units = " & Convert_to_PV_units(hart_device_block_comms.logged_PV_units)


        error_text = ""

        ' Any of the bits &H10, &H20, &H40 or &H80 in diagnostics_error gives the same text, so
        ' the label shows only that some wire error is set, not which one. Comparing with the mask
        ' and comparing with zero are equivalent for a single bit.
        If (hart_device_block_comms.diagnostics_error And &H10) = &H10 Then
            error_text = "WIRE ERROR"
        End If
        If (hart_device_block_comms.diagnostics_error And &H20) <> 0 Then
            error_text = "WIRE ERROR"
        End If
        If (hart_device_block_comms.diagnostics_error And &H40) <> 0 Then
            error_text = "WIRE ERROR"
        End If
        If (hart_device_block_comms.diagnostics_error And &H80) <> 0 Then
            error_text = "WIRE ERROR"
        End If

        ' A yellow background marks any wire error. AliceBlue means none of the four bits is set.
        lblSensorWireError.Text = ""
        If error_text = "" Then
            lblSensorWireError.BackColor = Color.AliceBlue
        Else
            lblSensorWireError.BackColor = Color.Yellow
        End If
        lblSensorWireError.Text = error_text

        error_text = ""
        ' ADC error texts are appended, so several can show at once. For example, a value of &H5
        ' gives (No Loop or ADC) (ADC crc).
        If (hart_device_block_comms.ADC_error And &H1) = &H1 Then
            error_text = "(No Loop or ADC) "
        End If
        If (hart_device_block_comms.ADC_error And &H2) = &H2 Then
            error_text = error_text + "(ADC) "
        End If
        If (hart_device_block_comms.ADC_error And &H4) = &H4 Then
            error_text = error_text + "(ADC crc) "
        End If
        If (hart_device_block_comms.ADC_error And &H8) = &H8 Then
            error_text = error_text + "(ADC timeout) "
        End If

        txtLoopAdcError.Text = ""
        If error_text = "" Then
            txtLoopAdcError.BackColor = Color.AliceBlue
        Else
            txtLoopAdcError.BackColor = Color.Yellow
        End If
        txtLoopAdcError.Text = error_text

        ' loading is set while the calibration fields are filled, so handlers that test it treat
        ' these assignments as loading rather than as user edits.
        loading = True
        LblCalDate.Text = hart_device_block_comms.calibration_date
        txtCalCertNumber.Text = hart_device_block_comms.calibration_cert
        txtCalBy.Text = hart_device_block_comms.cal_by
        loading = False

        Timer1.Enabled = True
        ' Keeps the formatted display strings, not the raw seconds, in
        ' Operating_time_from_manufacture and Operating_time.
        Operating_time_from_manufacture = TxtTotalOperationTime.Text
        Operating_time = TxtOperationTime.Text

        Me.Cursor = Cursors.Default
        Exit Sub
' Shows the calibration message whichever statement failed, restores Timer1 and the cursor, then
' resumes after the failing statement.
Cal_Fault:
        MsgBox("Error reading calibration")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

End Class
