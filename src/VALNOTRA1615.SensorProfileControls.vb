' Edits device settings from the sensor, scaling, cold-junction and loop-current controls, shows a
' table of logged readings, and reads device history and diagnostics. Most numeric controls follow
' one pattern: ValueChanged shows Warning to flag an unsent edit, and Leave sends the whole editor
' state through update_hart_data and hides Warning. update_hart_data pauses Timer1, rebuilds the
' configuration from the controls with editor_to_config, then writes it to the device. The shared
' loading flag makes every handler return early while the form is filled from code, so filling it
' does not start device writes. The connection field blocks all writes while it is False.
Imports System.Threading
Imports System.Windows.Forms.DataVisualization
Imports System.IO.Ports
Imports Microsoft.Win32
Imports System.Security.Permissions
Imports System.Xml.Serialization
Imports System.Management

Partial Public Class VALNOTRA1615
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checked first by update_hart_data and update_sensor_data; while it is False neither of them
    ''' pauses the timer or talks to the device.
    ''' </summary>
    Private connection As Boolean
    ''' <summary>
    ''' Hold copies of the formatted operating-time strings that ButtonReadHistory_Click last wrote
    ''' to its text boxes.
    ''' </summary>
    Private Operating_time_from_manufacture As String
    Private Operating_time As String

    ''' <summary>
    ''' Number of log entries X_Y_Table1_log turns into columns; each column reads entry x - 1 of
    ''' chart_state, chart_PV, chart_TV and chart_mA, so those arrays need at least this many
    ''' elements.
    ''' </summary>
    Private chart_log_No As Integer

    Friend WithEvents lblSensorWireError As System.Windows.Forms.TextBox
    Friend WithEvents txtLoopAdcError As System.Windows.Forms.TextBox
    Friend WithEvents SensorB As System.Windows.Forms.TextBox
    Friend WithEvents SensorA As System.Windows.Forms.TextBox
    Friend WithEvents PresetInput As System.Windows.Forms.CheckBox
    Friend WithEvents PanelSensorConfig As System.Windows.Forms.Panel
    Friend WithEvents PanelSensorSelect As System.Windows.Forms.Panel
    Friend WithEvents FixedCJ_value As System.Windows.Forms.NumericUpDown
    Friend WithEvents RadioButtonCJFixed As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonCJAuto As System.Windows.Forms.RadioButton
    Friend WithEvents Lbl_Profile_out_Range As System.Windows.Forms.Label
    Friend WithEvents ScalieProfileOn As System.Windows.Forms.RadioButton
    Friend WithEvents ScaleOn As System.Windows.Forms.RadioButton
    Friend WithEvents ScaleOff As System.Windows.Forms.RadioButton
    Friend WithEvents Lbl_Profile_in_Range As System.Windows.Forms.Label
    Friend WithEvents ProfileOutHi As System.Windows.Forms.NumericUpDown
    Friend WithEvents ProfileOutLo As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblsensorrange_profile As System.Windows.Forms.Label
    Friend WithEvents DataGridChannel As System.Windows.Forms.DataGridView
    Friend WithEvents Panel_Loop_Range As System.Windows.Forms.Panel
    Friend WithEvents PresetOutputValue As System.Windows.Forms.NumericUpDown
    Friend WithEvents PresetOutputcheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents TextboxTag As System.Windows.Forms.TextBox
    Friend WithEvents PVLow As System.Windows.Forms.NumericUpDown
    Friend WithEvents PVHigh As System.Windows.Forms.NumericUpDown
    Friend WithEvents LblCalDate As System.Windows.Forms.TextBox
    Friend WithEvents txtCalBy As System.Windows.Forms.TextBox
    Friend WithEvents txtCalCertNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblHistoryUnits As System.Windows.Forms.Label
    Friend WithEvents TxtMaxPV As System.Windows.Forms.TextBox
    Friend WithEvents TxtMinPV As System.Windows.Forms.TextBox
    Friend WithEvents TxtOperationTime As System.Windows.Forms.TextBox
    Friend WithEvents TxtTotalOperationTime As System.Windows.Forms.TextBox
    Friend WithEvents DataGrid As System.Windows.Forms.DataGridView

    ''' <summary>
    ''' Rebinds DataGrid to a fresh log table and colours each data column from its status cell,
    ''' skipping column 0, which holds the row labels.
    ''' </summary>
    Sub Draw_X_Y_log()
        Dim colindex As Integer
        Dim status_not_okay As Boolean = False
        ' Clearing the binding first makes the grid build its columns again from the new table,
        ' whose column count follows chart_log_No.
        DataGrid.DataSource = Nothing
        DataGrid.DataSource = X_Y_Table1_log()
        DataGrid.Visible = True
        ' The fixed row indexes 0 to 3 are valid because X_Y_Table1_log always adds exactly four
        ' rows. With chart_log_No = 0 the table has only the label column, so this loop does not
        ' run.
        For colindex = 1 To DataGrid.ColumnCount - 1
            ' The status text from X_Y_Table1_log ("OK", "!!!" or "Off") sets the colours for all
            ' four rows of the column.
            If CStr(DataGrid.Rows(0).Cells(colindex).Value) = "Off" Then
                DataGrid.Rows(0).Cells(colindex).Style.ForeColor = Color.Black
                DataGrid.Rows(0).Cells(colindex).Style.BackColor = Color.White
                DataGrid.Rows(1).Cells(colindex).Style.ForeColor = Color.Black
                DataGrid.Rows(1).Cells(colindex).Style.BackColor = Color.White
                DataGrid.Rows(2).Cells(colindex).Style.ForeColor = Color.Black
                DataGrid.Rows(2).Cells(colindex).Style.BackColor = Color.White
                DataGrid.Rows(3).Cells(colindex).Style.ForeColor = Color.Black
                DataGrid.Rows(3).Cells(colindex).Style.BackColor = Color.White
                status_not_okay = True
            ElseIf CStr(DataGrid.Rows(0).Cells(colindex).Value) = "OK" Then
                DataGrid.Rows(0).Cells(colindex).Style.ForeColor = Color.Black
                DataGrid.Rows(0).Cells(colindex).Style.BackColor = Color.White
                DataGrid.Rows(1).Cells(colindex).Style.ForeColor = Color.Black
                DataGrid.Rows(1).Cells(colindex).Style.BackColor = Color.White
                DataGrid.Rows(2).Cells(colindex).Style.ForeColor = Color.Black
                DataGrid.Rows(2).Cells(colindex).Style.BackColor = Color.White
                DataGrid.Rows(3).Cells(colindex).Style.ForeColor = Color.Black
                DataGrid.Rows(3).Cells(colindex).Style.BackColor = Color.White
                ' An OK status is blanked after colouring, so only "Off" and "!!!" text is left in
                ' the status row.
                DataGrid.Rows(0).Cells(colindex).Value = ""
            Else
                DataGrid.Rows(0).Cells(colindex).Style.ForeColor = Color.Black
                DataGrid.Rows(0).Cells(colindex).Style.BackColor = Color.MistyRose
                DataGrid.Rows(1).Cells(colindex).Style.ForeColor = Color.Black
                DataGrid.Rows(1).Cells(colindex).Style.BackColor = Color.MistyRose
                DataGrid.Rows(2).Cells(colindex).Style.ForeColor = Color.Black
                DataGrid.Rows(2).Cells(colindex).Style.BackColor = Color.MistyRose
                DataGrid.Rows(3).Cells(colindex).Style.ForeColor = Color.Black
                DataGrid.Rows(3).Cells(colindex).Style.BackColor = Color.MistyRose
            End If
        Next colindex
    End Sub

    ''' <summary>
    ''' Builds a four-row table with a "Log" label column followed by one column per log entry.
    ''' Column x is headed chart_log_No + 1 - x, so the newest header comes first. With chart_log_No
    ''' = 3 the headers read "3", "2", "1", and the column headed "3" shows element 0 of the chart
    ''' arrays.
    ''' </summary>
    Public Function X_Y_Table1_log() As DataTable
        Dim x As Integer
        Dim table As New DataTable
        table.Clear()
        table.Columns.Add("Log")

        For x = 1 To (chart_log_No)    'Adds Columns to the DataGrid
            table.Columns.Add(Format((chart_log_No + 1 - x), "###0"))
        Next
        table.Rows.Add(New Object() {"Status"})    'Adds rows to the DataGrid
        table.Rows.Add(New Object() {"PV"})
        table.Rows.Add(New Object() {"Cold Junction (°C)"})
        table.Rows.Add(New Object() {"mA Out"})
        ' State 1 becomes "OK" and state 2 becomes "!!!", and both show their values. Any other
        ' state becomes "Off" with blank value cells.
        For x = 1 To (chart_log_No)    'loop thru's the data and makes a table
            If (chart_state(x - 1) = 1) Then
                table.Rows(0).Item(x) = "OK"
                ' PV is shown with two decimals, cold junction with one and loop current with
                ' three, so 4 mA shows as "4.000".
                table.Rows(1).Item(x) = Format(chart_PV(x - 1), "#0.00")
                table.Rows(2).Item(x) = Format(chart_TV(x - 1), "#0.0")
                table.Rows(3).Item(x) = Format(chart_mA(x - 1), "#0.000")
            ElseIf (chart_state(x - 1) = 2) Then
                table.Rows(0).Item(x) = "!!!"
                table.Rows(1).Item(x) = Format(chart_PV(x - 1), "#0.00")
                table.Rows(2).Item(x) = Format(chart_TV(x - 1), "#0.0")
                table.Rows(3).Item(x) = Format(chart_mA(x - 1), "#0.000")
            Else
                table.Rows(0).Item(x) = "Off"
                table.Rows(1).Item(x) = ""
                table.Rows(2).Item(x) = ""
                table.Rows(3).Item(x) = ""
            End If
        Next
        X_Y_Table1_log = table
    End Function

    ''' <summary>
    ''' Preset input hides the sensor-selection and range panels and dims the sensor boxes.
    ''' Unchecking restores them, but the output-range label is shown only under ScaleOff. Both
    ''' paths then write the settings and call update_device.
    ''' </summary>
    Private Sub PresetInput_CheckedChanged(sender As Object, e As EventArgs) Handles PresetInput.CheckedChanged
        If loading Then Exit Sub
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
    End Sub

    Private Sub RadioButtonCJAuto_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButtonCJAuto.CheckedChanged
        If loading Then Exit Sub
        ' Only the fixed cold-junction mode uses FixedCJ_value, so the box is shown just when that
        ' mode is selected. The write runs whichever way the button changed.
        If RadioButtonCJAuto.Checked Then
            FixedCJ_value.Visible = False
        Else
            FixedCJ_value.Visible = True
        End If
        Call update_hart_data()
    End Sub

    Private Sub RadioButtonCJFixed_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButtonCJFixed.CheckedChanged
        If loading Then Exit Sub
        If RadioButtonCJFixed.Checked Then
            FixedCJ_value.Visible = True
        Else
            FixedCJ_value.Visible = False
        End If
        Call update_hart_data()
    End Sub

    ''' <summary>
    ''' hart_int(0) is set before update_hart_data, so the new preset-output flag is already in
    ''' place when the editor state is converted and sent.
    ''' </summary>
    Private Sub PresetOutputcheckBox_CheckedChanged_1(sender As Object, e As EventArgs) Handles PresetOutputcheckBox.CheckedChanged
        If loading Then Exit Sub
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
    End Sub

    Private Sub PresetOutputValue_Leave(sender As Object, e As EventArgs) Handles PresetOutputValue.Leave
        If loading Then Exit Sub
        Call update_hart_data()
        Warning.Visible = False
    End Sub

    ''' <summary>
    ''' Showing Warning here and clearing it in the matching Leave handler marks a value that has
    ''' been typed but not yet sent.
    ''' </summary>
    Private Sub PresetOutputValue_ValueChanged(sender As Object, e As EventArgs) Handles PresetOutputValue.ValueChanged
        If loading Then Exit Sub
        Warning.Visible = True
    End Sub

    Private Sub ErrorOutSignal_Leave(sender As Object, e As EventArgs)
        If loading Then Exit Sub
        Call update_hart_data()
        Warning.Visible = False
    End Sub

    Private Sub ErrorOutSignal_ValueChanged_1(sender As Object, e As EventArgs)
        If loading Then Exit Sub
        Warning.Visible = True
    End Sub

    Private Sub MinLoopCurrent_Leave(sender As Object, e As EventArgs) Handles MinLoopCurrent.Leave
        If loading Then Exit Sub
        Call update_hart_data()
        Warning.Visible = False
    End Sub

    Private Sub MinLoopCurrent_ValueChanged(sender As Object, e As EventArgs) Handles MinLoopCurrent.ValueChanged
        If loading Then Exit Sub
        Warning.Visible = True
    End Sub

    Private Sub MaxLoopCurrent_Leave(sender As Object, e As EventArgs) Handles MaxLoopCurrent.Leave
        If loading Then Exit Sub
        Call update_hart_data()
        Warning.Visible = False
    End Sub

    Private Sub MaxLoopCurrent_ValueChanged(sender As Object, e As EventArgs) Handles MaxLoopCurrent.ValueChanged
        If loading Then Exit Sub
        Warning.Visible = True
    End Sub

    Private Sub PVLow_Leave(sender As Object, e As EventArgs) Handles PVLow.Leave
        If loading Then Exit Sub
        Call update_hart_data()
        Warning.Visible = False
    End Sub

    ''' <summary>
    ''' Resets the allowed range of both PV controls according to the selected scaling mode, then
    ''' prevents a zero span. Assigning Minimum or Maximum on a NumericUpDown clamps its Value into
    ''' the new range, and that can raise ValueChanged on PVLow or PVHigh again.
    ''' </summary>
    Private Sub PVLow_ValueChanged(sender As Object, e As EventArgs) Handles PVLow.ValueChanged
        Dim row As DataGridViewRow
        If loading Then Exit Sub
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
            ' MinValProfile and MaxValProfile are recalculated from the rows on each pass.
            Dim firstVal As Boolean = True
            ' Takes the minimum and maximum of the numeric cells in column 1 of the profile grid.
            ' Non-numeric cells, such as the empty new row, are skipped. If no cell is numeric,
            ' MinValProfile and MaxValProfile keep their earlier values.
            For Each row In DataGridChannel.Rows
                If Not IsNumeric(row.Cells(1).Value) Then Continue For
                If firstVal OrElse row.Cells(1).Value > MaxValProfile Then
                    MaxValProfile = row.Cells(1).Value
                End If
                If firstVal OrElse row.Cells(1).Value < MinValProfile Then
                    MinValProfile = row.Cells(1).Value
                End If
                firstVal = False
            Next row
            PVLow.Minimum = MinValProfile
            PVLow.Maximum = MaxValProfile
            PVHigh.Minimum = MinValProfile
            PVHigh.Maximum = MaxValProfile
        End If
        ' Three zero-span cases. When both values sit at the bottom of the range, PVHigh moves up
        ' by 1. When both sit at the top, PVLow moves down by 1 and no message is shown. Otherwise
        ' PVHigh becomes PVLow + 1. Example: with a range of 0 to 100 and both values at 100,
        ' PVLow becomes 99. Each assignment raises the other control's ValueChanged, which runs
        ' the same check again.
        If (PVLow.Value = PVHigh.Value And PVHigh.Value = PVLow.Minimum) Then
            MessageBox.Show("Your span will be zero, please enter span > 0")
            PVHigh.Value = PVLow.Minimum + 1
        ElseIf (PVLow.Value = PVHigh.Value And PVHigh.Value = PVLow.Maximum) Then
            PVLow.Value = PVLow.Maximum - 1
        ElseIf (PVHigh.Value = PVLow.Value) Then
            PVHigh.Value = PVLow.Value + 1
            MessageBox.Show("Your span will be zero, please enter span > 0")

        End If
        Warning.Visible = True
    End Sub

    Private Sub PVHigh_Leave(sender As Object, e As EventArgs) Handles PVHigh.Leave
        If loading Then Exit Sub
        Call update_hart_data()
        Warning.Visible = False
    End Sub

    ''' <summary>
    ''' Mirrors PVLow_ValueChanged but wraps the body in If Not loading. Because both controls have
    ''' just been given the same bounds, comparing against PVHigh's Minimum and Maximum gives the
    ''' same results as the PVLow version.
    ''' </summary>
    Private Sub PVHigh_ValueChanged(sender As Object, e As EventArgs) Handles PVHigh.ValueChanged
        Dim row As DataGridViewRow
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
                Dim firstVal As Boolean = True
                For Each row In DataGridChannel.Rows
                    If Not IsNumeric(row.Cells(1).Value) Then Continue For
                    If firstVal OrElse row.Cells(1).Value > MaxValProfile Then
                        MaxValProfile = row.Cells(1).Value
                    End If
                    If firstVal OrElse row.Cells(1).Value < MinValProfile Then
                        MinValProfile = row.Cells(1).Value
                    End If
                    firstVal = False
                Next row
                PVLow.Minimum = MinValProfile
                PVLow.Maximum = MaxValProfile
                PVHigh.Minimum = MinValProfile
                PVHigh.Maximum = MaxValProfile
            End If
            If (PVHigh.Value = PVLow.Value And PVLow.Value = PVHigh.Minimum) Then
                MessageBox.Show("Your span will be zero, please enter span > 0")
                ' Same zero-span handling as PVLow_ValueChanged.
                PVHigh.Value = PVHigh.Minimum + 1
            ElseIf (PVHigh.Value = PVLow.Value And PVLow.Value = PVHigh.Maximum) Then
                PVLow.Value = PVHigh.Maximum - 1
            ElseIf (PVHigh.Value = PVLow.Value) Then
                PVHigh.Value = PVLow.Value + 1
                MessageBox.Show("Your span will be zero, please enter span > 0")
            End If
            Warning.Visible = True
        End If
    End Sub

    Private Sub SensorOffset_Leave(sender As Object, e As EventArgs) Handles SensorOffset.Leave
        If loading Then Exit Sub
        Call update_hart_data()
        Warning.Visible = False
    End Sub

    Private Sub SensorOffset_ValueChanged(sender As Object, e As EventArgs) Handles SensorOffset.ValueChanged
        If loading Then Exit Sub
        Warning.Visible = True
    End Sub

    Private Sub SensorOffset_2_Leave(sender As Object, e As EventArgs) Handles SensorOffset_2.Leave
        If loading Then Exit Sub
        Call update_hart_data()
        Warning.Visible = False
    End Sub

    Private Sub SensorOffset_2_ValueChanged(sender As Object, e As EventArgs) Handles SensorOffset_2.ValueChanged
        If loading Then Exit Sub
        Warning.Visible = True
    End Sub

    Private Sub Setpoint_Leave(sender As Object, e As EventArgs) Handles Setpoint.Leave
        If loading Then Exit Sub
        Call update_hart_data()
        Warning.Visible = False
    End Sub

    Private Sub Setpoint_ValueChanged(sender As Object, e As EventArgs) Handles Setpoint.ValueChanged
        If loading Then Exit Sub
        Warning.Visible = True
    End Sub

    ''' <summary>
    ''' The filter value is sent on every change and again when the control loses focus, unlike the
    ''' other numeric controls, which send only on Leave.
    ''' </summary>
    Private Sub filter_ValueChanged(sender As Object, e As EventArgs) Handles filter.ValueChanged
        If loading Then Exit Sub
        Call update_hart_data()
    End Sub

    Private Sub FixedCJ_value_Leave(sender As Object, e As EventArgs) Handles FixedCJ_value.Leave
        If loading Then Exit Sub
        Call update_hart_data()
        Warning.Visible = False
    End Sub

    Private Sub FixedCJ_value_ValueChanged(sender As Object, e As EventArgs) Handles FixedCJ_value.ValueChanged
        If loading Then Exit Sub
        Warning.Visible = True
    End Sub

    Private Sub DataGridChannel_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridChannel.CellValueChanged
    End Sub

    ''' <summary>
    ''' Used by every Leave handler and by the mode switches. Timer1 is stopped so its ticks do not
    ''' run during the write, and a wait cursor is shown. clear_process_data and editor_to_config
    ''' run before the send so the outgoing data reflects the controls. Timer1 and the cursor are
    ''' restored whether or not the device returns FT_OK.
    ''' </summary>
    Private Sub update_hart_data()
        Dim return_value As FT_ERRORS
        If Not connection Then Exit Sub

        Timer1.Enabled = False
        Me.Refresh()
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        TextboxTag.Focus()
        Call clear_process_data()
        Call editor_to_config()
        ' A result other than FT_OK only shows a message. The controls keep the values the user
        ' entered.
        return_value = Command_SET_HART_DATA(dserial, 1)
        If (return_value = FT_ERRORS.FT_OK) Then
        Else
            MessageBox.Show("Operation did not work")
        End If
        Timer1.Enabled = True
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Same order of steps as update_hart_data, but writes the HART_PROFILE_CONFIG block with
    ''' Command_WRITE_HART_SENSOR_DATA instead of the general settings.
    ''' </summary>
    Private Sub update_sensor_data()
        Dim return_value As FT_ERRORS
        If Not connection Then Exit Sub

        Timer1.Enabled = False
        TextboxTag.Focus()
        Me.Refresh()
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Call clear_process_data()
        Call editor_to_config()
        return_value = Command_WRITE_HART_SENSOR_DATA(dserial, HART_PROFILE_CONFIG, 1, 21760)
        If (return_value = FT_ERRORS.FT_OK) Then
        Else
            MessageBox.Show("Operation did not work")
        End If
        Timer1.Enabled = True
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub filter_Leave(sender As Object, e As EventArgs) Handles filter.Leave
        If loading Then Exit Sub
        Call update_hart_data()
        Warning.Visible = False
    End Sub

    Private Sub filter_ValueChanged_1(sender As Object, e As EventArgs)
        If loading Then Exit Sub
        Warning.Visible = True
    End Sub

    ''' <summary>
    ''' Reads the device history, then fills the PV extremes, the two operating-time displays, the
    ''' diagnostic boxes and the calibration fields. Any runtime error after the On Error line jumps
    ''' to err.
    ''' </summary>
    Private Sub ButtonReadHistory_Click(sender As Object, e As EventArgs) Handles ButtonReadHistory.Click
        On Error GoTo err

        Timer1.Enabled = False
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Dim return_value As FT_ERRORS
        Dim seconds_div_time, temp_time, hour_time, min_time, day_time As Long
        Dim diagnostics_err As String

        return_value = Command_READ_HART_HISTORY(dserial, 1)
        ' If the history read fails, ReadRefreshTimer is disabled and CheckTimerState runs before
        ' Timer1 and the cursor are restored and the method returns.
        If Not (return_value = FT_ERRORS.FT_OK) Then
            ReadRefreshTimer.Enabled = False
            CheckTimerState()
            MsgBox("Error reading History")
            Timer1.Enabled = True
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If

        TxtMaxPV.Text = Max_PV
        TxtMinPV.Text = Min_PV

        ' The counters are reset because each one is built by adding to its own previous value.
        day_time = 0 : hour_time = 0 : min_time = 0 : seconds_div_time = 0 : temp_time = 0
        ' Splits a count of seconds into 365-day years, days, hours, minutes and seconds. 86400 *
        ' 365 = 31,536,000, which fits in an Integer. Example: 90061 seconds gives 0 years and 1
        ' day, which leaves 3661, then 1 hour, which leaves 61, then 1 minute and 1 second. That
        ' displays as "Years 00 ; Days 001 ; Hours 01 ; Mins 01 ; Secs 01".
        temp_time = temp_time + Total_Operation_time \ (86400 * 365)
        seconds_div_time = Total_Operation_time - (temp_time * (86400 * 365))
        day_time = day_time + seconds_div_time \ 86400
        seconds_div_time = seconds_div_time - (day_time * 86400)
        hour_time = hour_time + seconds_div_time \ 3600
        seconds_div_time = seconds_div_time - (hour_time * 3600)
        min_time = min_time + seconds_div_time \ 60
        seconds_div_time = seconds_div_time - (min_time * 60)
        TxtTotalOperationTime.Text = "Years " + Format(temp_time, "00") + " ; Days " + Format(day_time, "000") + " ; Hours " + Format(hour_time, "00") + " ; Mins " + Format(min_time, "00") + " ; Secs " + Format(seconds_div_time, "00")

        day_time = 0 : hour_time = 0 : min_time = 0 : seconds_div_time = 0 : temp_time = 0
        ' The same breakdown, applied to operation_time for the second display.
        temp_time = temp_time + operation_time \ (86400 * 365)
        seconds_div_time = operation_time - (temp_time * (86400 * 365))
        day_time = day_time + seconds_div_time \ 86400
        seconds_div_time = seconds_div_time - (day_time * 86400)
        hour_time = hour_time + seconds_div_time \ 3600
        seconds_div_time = seconds_div_time - (hour_time * 3600)
        min_time = min_time + seconds_div_time \ 60
        seconds_div_time = seconds_div_time - (min_time * 60)
        TxtOperationTime.Text = "Years " + Format(temp_time, "00") + " ; Days " + Format(day_time, "000") + " ; Hours " + Format(hour_time, "00") + " ; Mins " + Format(min_time, "00") + " ; Secs " + Format(seconds_div_time, "00")
        lblHistoryUnits.Text = "PV units = " + Convert_to_PV_units(logged_PV_units)

        diagnostics_err = ""
        ' Any of bits &H10, &H20, &H40 or &H80 gives the same "WIRE ERROR" text. For example, &H24
        ' has bit &H20 set, so the text appears.
        If (diagnostics_error And &H10) = &H10 Then diagnostics_err = "WIRE ERROR"
        If (diagnostics_error And &H20) <> 0 Then diagnostics_err = "WIRE ERROR"
        If (diagnostics_error And &H40) <> 0 Then diagnostics_err = "WIRE ERROR"
        If (diagnostics_error And &H80) <> 0 Then diagnostics_err = "WIRE ERROR"
        ' The box turns yellow when there is error text and AliceBlue when there is none.
        lblSensorWireError.Text = ""
        If diagnostics_err = "" Then
            lblSensorWireError.BackColor = Color.AliceBlue
        Else
            lblSensorWireError.BackColor = Color.Yellow
        End If
        lblSensorWireError.Text = diagnostics_err

        diagnostics_err = ""
        ' Bit &H1 sets the text and each later bit appends to it, so &H5 gives "(No Loop or ADC)
        ' (ADC crc) ", which keeps a trailing space.
        If (ADC_error And &H1) = &H1 Then diagnostics_err = "(No Loop or ADC) "
        If (ADC_error And &H2) = &H2 Then diagnostics_err = diagnostics_err & "(ADC) "
        If (ADC_error And &H4) = &H4 Then diagnostics_err = diagnostics_err & "(ADC crc) "
        If (ADC_error And &H8) = &H8 Then diagnostics_err = diagnostics_err & "(ADC timeout) "


        txtLoopAdcError.Text = ""
        If diagnostics_err = "" Then
            txtLoopAdcError.BackColor = Color.AliceBlue
        Else
            txtLoopAdcError.BackColor = Color.Yellow
        End If
        txtLoopAdcError.Text = diagnostics_err

        ' loading is held True while the calibration boxes are filled, so any handler that checks
        ' it skips device writes for these assignments.
        loading = True
        LblCalDate.Text = calibration_date
        txtCalCertNumber.Text = calibration_cert
        txtCalBy.Text = cal_by
        loading = False

        Timer1.Enabled = True
        ' The formatted strings are copied into fields after the boxes are filled.
        Operating_time_from_manufacture = TxtTotalOperationTime.Text
        Operating_time = TxtOperationTime.Text

        Me.Cursor = System.Windows.Forms.Cursors.Default
        Exit Sub
' Every runtime error in the method ends up here, not only calibration errors. Resume Next
' continues at the statement after the one that failed, so the remaining steps still run and the
' timer and cursor are set again at the end.
err:
        MsgBox("Error reading calibration")
        Timer1.Enabled = True
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Resume Next
    End Sub

End Class
