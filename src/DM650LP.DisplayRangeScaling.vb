' Edits the display-range and scaling settings of a form that configures a smart display device
' over a serial link, keeping the settings in the shared DM600_config arrays. set_display_range
' picks limits, defaults and decimal places from the mode in int(14) and seeds the profile low and
' high values in floats(2) and floats(3). scale_ranges then turns that span into the mA-to-display
' break points and the display_min and display_max limits, which the grid validation of column 1
' checks against. The shared loading flag makes the change handlers do nothing while code is
' setting controls itself. Most handlers only change DM600_config and show ToolStripWarning, while
' the calibration and preset handlers send commands to the device straight away.
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class DM650LP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Column 0 holds the input signal in mA and column 1 the process value. A rejected entry sets
    ''' e.Cancel, which keeps focus in the cell, and the clamped or zeroed value is written into the
    ''' cell as the suggested correction.
    ''' </summary>
    Private Sub DataGridChannel_CellValidating1(sender As System.Object, e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DataGridProfile.CellValidating
        Dim row As Integer
        Dim target As Point

        If (loading = False) Then

            If (e.ColumnIndex = 0) Then
                target = DataGridProfile.CurrentCellAddress
                row = target.Y

                ' FormattedValue is the edited text, not yet parsed, so non-numeric input is
                ' caught here before any comparison and the cell is reset to 0.0.
                If (IsNumeric(e.FormattedValue) = False) Then
                    e.Cancel = True
                    MessageBox.Show("Signal value must be a numeric value.")
                    DataGridProfile.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = 0.0
                    Exit Sub
                Else
                    DataGridProfile.Rows(e.RowIndex).ErrorText = Nothing
                End If

                ' Relies on late-bound comparison of the Object value. The IsNumeric check above
                ' keeps this from throwing on text. Column 0 accepts -0.1 to 25.0 mA; a value that
                ' is too high becomes 25.0 and one that is too low becomes 0.0.
                If e.FormattedValue > 25.0 Or e.FormattedValue < -0.1 Then
                    e.Cancel = True
                    MessageBox.Show("Value must be between 0.0 to 25.0 ")

                    If e.FormattedValue > 25.0 Then
                        DataGridProfile.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = 25.0
                    Else
                        DataGridProfile.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = 0.0
                    End If

                    Exit Sub
                Else
                    DataGridProfile.Rows(e.RowIndex).ErrorText = Nothing
                End If
            End If

            If (e.ColumnIndex = 1) Then
                If (IsNumeric(e.FormattedValue) = False) Then
                    e.Cancel = True
                    MessageBox.Show("Signal value must be a numeric value.")
                    DataGridProfile.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = 0.0
                    Exit Sub
                Else
                    DataGridProfile.Rows(e.RowIndex).ErrorText = Nothing
                End If

                ' The bounds come from scale_ranges, not from the profile low and high, so column
                ' 1 accepts values past both ends of the profile. For example, floats(2)=0 and
                ' floats(3)=1000 give display_min=-75 and display_max=1312.5. Out-of-range entries
                ' are replaced by the nearer bound.
                If (e.FormattedValue > display_max) Or (e.FormattedValue < display_min) Then
                    e.Cancel = True
                    ' The "###0.0" format always shows one decimal, whatever decimal-place mode is
                    ' selected, so the bounds shown may be rounded compared with the ones checked.
                    MessageBox.Show("Values must be withing  process range of " + Format(display_min, "###0.0") + " to " + Format(display_max, "###0.0"))

                    If e.FormattedValue > display_max Then
                        DataGridProfile.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = display_max
                    Else
                        DataGridProfile.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = display_min
                    End If
                    Exit Sub
                Else
                    DataGridProfile.Rows(e.RowIndex).ErrorText = Nothing
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Timer1 is stopped for the whole exchange so its ticks do not run during the calibration
    ''' command. This button sends 7 where the 4 mA button sends 6, with otherwise identical steps.
    ''' After the command, ToolStripButton1_Click is called before polling resumes.
    ''' </summary>
    Private Sub ButtonCal20mA_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCal20mA.Click
        Dim FTstatus As FT_ERRORS

        On Error GoTo cal_20ma_error
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        d2xx.Sleep(100)
        ' Communication failure comes back as an FT_ERRORS status rather than an exception, so a
        ' non-OK status only shows a message and the rest of the steps still run.
        FTstatus = Command_SMART_DISPLAY_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 7, 1)
        If (FTstatus <> FT_ERRORS.FT_OK) Then
            MsgBox(" Cal 20mA did not work due to communication error")
        Else
        End If
        Call ToolStripButton1_Click(1, Nothing)
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
' Reached only on a run-time error. Timer and cursor are restored here, and Resume Next then
' continues with the statement after the one that failed, so the remaining normal-path lines still
' execute.
cal_20ma_error:
        MsgBox(" Cal 20 mA did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Same sequence as the 20 mA button, with 6 as the second argument.
    ''' </summary>
    Private Sub ButtonCal4mA_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCal4mA.Click
        Dim FTstatus As FT_ERRORS

        On Error GoTo cal_4ma_error
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        d2xx.Sleep(100)
        FTstatus = Command_SMART_DISPLAY_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 6, 1)
        If (FTstatus <> FT_ERRORS.FT_OK) Then
            MsgBox(" Cal 4mA did not work due to communication error")
        Else
        End If
        Call ToolStripButton1_Click(1, Nothing)
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
cal_4ma_error:
        MsgBox(" Cal 4mA did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Stores the selected index as the decimal-place mode, then set_display_range(1) resets limits
    ''' and defaults before the ranges are rescaled, refreshed and redrawn.
    ''' </summary>
    Private Sub cboDecimalPlaces_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboDecimalPlaces.SelectedIndexChanged
        If loading = False Then
            DM600_config.int(14) = cboDecimalPlaces.SelectedIndex
            set_display_range(1)
            scale_ranges()
            InputRangedValuesFromSensor()
            Draw_X_Y_Grid_Profile()
            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' A full value above 0 resets the profile, setpoint and band values to defaults for the mode;
    ''' 0 only moves their limits. Modes are checked in order 0 to 5, and any other value of int(14)
    ''' takes the last branch.
    ''' </summary>
    Private Sub set_display_range(ByVal full As Byte)
        ' Held True so that assignments to the numeric controls and to cboDecimalPlaces below do
        ' not run their change handlers; otherwise setting SelectedIndex would call back into this
        ' method.
        loading = True
        ' The range controls get one decimal fewer than the mode number. For example, mode 3 gives
        ' 2 and mode 1 gives 0. Mode 0 adds the 1 back, so those controls get 0 decimals while
        ' ProfileOutLo and ProfileOutHi show 1.
        intTempDecPlace = DM600_config.int(14) - 1

        ' Mode 0 is the temperature mode: the units label comes from int(5), where 0, 1 and 2 pick
        ' C, F and Rankine and any other value shows Kelvin. Every other mode uses relay_b_title
        ' as the units.
        If DM600_config.int(14) = 0 Then 'm0.
            DisplayRange.Text = "Display Full range (-9999.9 to 9999.9)"
            min_display_value = CDec(-9900)
            max_display_value = CDec(9900)
            display_default = CDec(1000)
            intTempDecPlace = intTempDecPlace + 1
            ProfileOutLo.DecimalPlaces = 1 ' decifips
            ProfileOutLo.Increment = 0.1 ' interval
            ProfileOutHi.DecimalPlaces = 1 ' decifips
            ProfileOutHi.Increment = 0.1 ' interval
            PanelNullDigits.Visible = False
            display_format_string = "n1"
            PanelFixedIcon.Visible = True
            If DM600_config.int(5) = 0 Then 'degc.
                PV_Units.Text = "Deg C     "
            Else
                If DM600_config.int(5) = 1 Then  'degf.
                    PV_Units.Text = "Deg F     "
                Else
                    If DM600_config.int(5) = 2 Then 'deg rankine.
                        PV_Units.Text = "Deg R     "
                    Else 'kelvin.
                        PV_Units.Text = "Kelvin    "
                    End If
                End If
            End If
        Else
            If DM600_config.int(14) = 1 Then 'm1.
                DisplayRange.Text = "Display Full range (-999999 to 999999)"
                min_display_value = CDec(-900000)
                max_display_value = CDec(900000)
                display_default = CDec(100000)
                ProfileOutLo.DecimalPlaces = 0 ' decifips
                ProfileOutLo.Increment = 1 ' interval
                ProfileOutHi.DecimalPlaces = 0 ' decifips
                ProfileOutHi.Increment = 1 ' interval
                display_format_string = "n0"
                PanelNullDigits.Visible = True
                PanelFixedIcon.Visible = False
                PV_Units.Text = DM600_config.relay_b_title
            Else
                If DM600_config.int(14) = 2 Then 'm2.
                    DisplayRange.Text = "Display Full range (-99999.9 to 99999.9)"
                    min_display_value = CDec(-90000)
                    max_display_value = CDec(90000)
                    display_default = CDec(10000)
                    ProfileOutLo.DecimalPlaces = 1 ' decifips
                    ProfileOutLo.Increment = 0.1 ' interval
                    ProfileOutHi.DecimalPlaces = 1 ' decifips
                    ProfileOutHi.Increment = 0.1 ' interval
                    display_format_string = "N1"
                    PanelNullDigits.Visible = True
                    PanelFixedIcon.Visible = False
                    PV_Units.Text = DM600_config.relay_b_title
                Else
                    If DM600_config.int(14) = 3 Then 'm3.
                        DisplayRange.Text = "Display Full range (-9999.99 to 9999.99)"
                        min_display_value = CDec(-9000)
                        max_display_value = CDec(9000)
                        display_default = CDec(1000)
                        ProfileOutLo.DecimalPlaces = 2 ' decifips
                        ProfileOutLo.Increment = 0.01 ' interval
                        ProfileOutHi.DecimalPlaces = 2 ' decifips
                        ProfileOutHi.Increment = 0.01 ' interval
                        display_format_string = "N2"
                        PanelNullDigits.Visible = True
                        PanelFixedIcon.Visible = False
                        PV_Units.Text = DM600_config.relay_b_title
                    Else
                        If DM600_config.int(14) = 4 Then 'm4.
                            DisplayRange.Text = "Display Full range (-999.999 to 999.999)"
                            min_display_value = CDec(-900)
                            max_display_value = CDec(900)
                            display_default = CDec(100)
                            ProfileOutLo.DecimalPlaces = 3 ' decifips
                            ProfileOutLo.Increment = 0.001 ' interval
                            ProfileOutHi.DecimalPlaces = 3 ' decifips
                            ProfileOutHi.Increment = 0.001 ' interval
                            display_format_string = "N3"
                            PanelNullDigits.Visible = True
                            PanelFixedIcon.Visible = False
                            PV_Units.Text = DM600_config.relay_b_title
                        Else
                            If DM600_config.int(14) = 5 Then 'm5.
                                DisplayRange.Text = "Display Full range (-99.9999 to 99.9999)"
                                min_display_value = CDec(-90)
                                max_display_value = CDec(90)
                                display_default = CDec(10)
                                ProfileOutLo.DecimalPlaces = 4 ' decifips
                                ProfileOutLo.Increment = 0.0001 ' interval
                                ProfileOutHi.DecimalPlaces = 4 ' decifips
                                ProfileOutHi.Increment = 0.0001 ' interval
                                display_format_string = "N4"
                                PanelNullDigits.Visible = True
                                PanelFixedIcon.Visible = False
                                PV_Units.Text = DM600_config.relay_b_title
                            Else 'm6.
                                DisplayRange.Text = "Display Full range (-9.99999 to 9.99999)"


                                min_display_value = CDec(-9)
                                max_display_value = CDec(9)
                                display_default = CDec(1)
                                ProfileOutLo.DecimalPlaces = 5 ' decifips
                                ProfileOutLo.Increment = 0.00001 ' interval
                                ProfileOutHi.DecimalPlaces = 5 ' decifips
                                ProfileOutHi.Increment = 0.00001 ' interval
                                display_format_string = "N5"
                                PanelNullDigits.Visible = True
                                PanelFixedIcon.Visible = False
                                PV_Units.Text = DM600_config.relay_b_title
                            End If
                        End If
                    End If
                End If
            End If
        End If

        ' All seven range controls share the precision worked out above.
        NumericUpDownRange1.DecimalPlaces = intTempDecPlace
        NumericUpDownRange2.DecimalPlaces = intTempDecPlace
        NumericUpDownRange3.DecimalPlaces = intTempDecPlace
        NumericUpDownRange4.DecimalPlaces = intTempDecPlace
        NumericUpDownRange5.DecimalPlaces = intTempDecPlace
        NumericUpDownRange6.DecimalPlaces = intTempDecPlace
        NumericUpDownRange7.DecimalPlaces = intTempDecPlace

        'need to sort the ranged values for proper display
        SortRangedValues(1)

        ' Every mode's range contains 0, so zeroing Value before moving Minimum and Maximum keeps
        ' each control inside both its old and new limits. The defaults set afterwards also fit;
        ' for example, mode 6 limits of ±9 hold 1, 0.5, 0.75 and 0.25.
        If full > 0 Then
            ProfileOutLo.Value = CDec(0.0)
            ProfileOutHi.Value = CDec(0.0)


            ProfileOutLo.Minimum = min_display_value
            ProfileOutLo.Maximum = max_display_value
            ProfileOutHi.Minimum = min_display_value
            ProfileOutHi.Maximum = max_display_value
            ProfileOutLo.Value = CDec(0.0)
            ' floats(2) and floats(3) mirror the profile low and high, and scale_ranges derives
            ' every range from them, so they must be set before it runs.
            DM600_config.floats(2) = 0
            ProfileOutHi.Value = display_default
            DM600_config.floats(3) = display_default

            SetPoint.Value = CDec(0.0)
            SetPoint.Minimum = min_display_value
            SetPoint.Maximum = max_display_value
            ' The setpoint and bands are fixed fractions of the default high. For example, mode 3
            ' with a default of 1000 gives a setpoint of 500, a high band of 750 and a low band of
            ' 250.
            SetPoint.Value = CDec(display_default * 0.5)


            HighBand.Value = CDec(0.0)
            HighBand.Minimum = min_display_value
            HighBand.Maximum = max_display_value
            HighBand.Value = CDec(display_default * 0.75)

            LowBand.Value = CDec(0.0)
            LowBand.Minimum = min_display_value
            LowBand.Maximum = max_display_value
            LowBand.Value = CDec(display_default * 0.25)

            ' Keeps the combo box in step with int(14). With loading still True, its handler does
            ' nothing.
            cboDecimalPlaces.SelectedIndex = DM600_config.int(14)

        Else
            ' Current values are kept. If one lies outside the new limits, NumericUpDown moves it
            ' to the nearer limit when Minimum or Maximum is assigned.
            ProfileOutLo.Minimum = min_display_value
            ProfileOutLo.Maximum = max_display_value
            ProfileOutHi.Minimum = min_display_value
            ProfileOutHi.Maximum = max_display_value
            SetPoint.Minimum = min_display_value
            SetPoint.Maximum = max_display_value
            HighBand.Minimum = min_display_value
            HighBand.Maximum = max_display_value
            LowBand.Minimum = min_display_value
            LowBand.Maximum = max_display_value
        End If
        ' Cleared before rescaling and redrawing so those steps run with handlers active again.
        loading = False
        Call scale_ranges()
        Call Draw_X_Y_Grid_Profile()
        Call Draw_X_Y_Grid_Sections()
    End Sub

    ''' <summary>
    ''' Unchecking is destructive and needs confirmation. Answering No puts the check back under
    ''' loading, so this handler does not run again, and keeps int(1)=1. Answering Yes sets int(1)=0
    ''' and hides the segment panel and grid.
    ''' </summary>
    Private Sub SetX_Y_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles SetX_Y.CheckedChanged
        Dim a As String
        If loading = False Then
            ToolStripWarning.Visible = True
            If SetX_Y.Checked = False Then
                a = MsgBox("Present X - Y data will be lost, do you wish to proceed?", CType(MsgBoxStyle.YesNo + MsgBoxStyle.Question, MsgBoxStyle), "?")
                If a = vbNo Then
                    loading = True
                    SetX_Y.Checked = True
                    DM600_config.int(1) = 1
                    PanelSegments.Visible = True
                    DataGridProfile.Visible = True
                    loading = False
                    Exit Sub
                Else
                    DM600_config.int(1) = 0
                    PanelSegments.Visible = False
                    DataGridProfile.Visible = False
                End If
            Else
                DM600_config.int(1) = 1
                PanelSegments.Visible = True
                DataGridProfile.Visible = True
            End If
            ' Both the confirmed uncheck and the check path rescale and redraw. The cancelled path
            ' left the method earlier.
            scale_ranges()
            InputRangedValuesFromSensor()
            Draw_X_Y_Grid_Profile()
            Draw_X_Y_Grid_Sections()
        End If
    End Sub

    Private Sub scale_ranges()
        ' from display range config values
        ' and the selected units and decimal places
        ' scale the input signal ranges
        Dim range_avg As Decimal ' average value for range setting used initially to configure start to end

        range_avg = (DM600_config.floats(3) - DM600_config.floats(2)) / 16
        display_min = DM600_config.floats(2) - (range_avg * 1.2)
        display_max = DM600_config.floats(3) + (range_avg * 5.0)

        ' fill the ranged config values
        DM600_config.fp(0) = CDec(2.8)   '  iXB = 28; //  0 // X range break point.
        DM600_config.fp(1) = display_min            '  iXS = 26320; //  1 // Display X range start value.
        DM600_config.fp(2) = CDec(4.0)  '  iPS = 4; //  2 // Profile range start data point.
        DM600_config.fp(3) = DM600_config.floats(2)   '  iPS1 = i_window1_start; //  3 // Display range start value.
        DM600_config.fp(4) = CDec(20.0) '  iPE = 20; //  4 // Profile range end data point.
        DM600_config.fp(5) = DM600_config.floats(3)   '  iPE1 = i_window1_end; //  5 // Display range end value.
        DM600_config.fp(6) = CDec(25.0) '  iXE = 25; //  6 // X range end data point.
        DM600_config.fp(7) = display_max           '  iXE1 = i_upper_range_limit; //  7 // Display X range end value.
        Dim ri As Integer
        ' ri runs 8, 10, … 42, so eighteen pairs fill fp(8) to fp(43), each with 4.0 followed by
        ' 0.0.
        For ri = 8 To 42 Step 2
            DM600_config.fp(ri) = CDec(4.0)
            DM600_config.fp(ri + 1) = CDec(0.0)
        Next

        ' and the ranged process input ranges
        DM600_config.title = "mA"
        DM600_config.units = "PV"

        ' The input span repeats the outer break points: 2.8 to 25 mA maps onto display_min to
        ' display_max.
        DM600_config.config_input_float(0) = CDec(2.8)
        DM600_config.config_input_float(1) = CDec(25.0)
        DM600_config.config_input_float(2) = display_min
        DM600_config.config_input_float(3) = display_max
        DM600_config.config_input_byte(0) = 0 'INPUT_TYPE_CURRENT;
        DM600_config.config_input_byte(1) = 1 'INPUT_RANGE_4_20mA;
        ' CInt rounds the segment count to the nearest whole number before it is stored as a byte
        ' setting.
        DM600_config.config_input_byte(2) = CInt(segments.Value)

        DM600_config.config_input_byte(3) = 4 ' 4 decimal places

        ' Seven message points split the profile span into six equal steps of (8/3)·range_avg,
        ' which is span / 6. For 0 to 1000 they are 0, 166.67, 333.33, 500, 666.67, 833.33 and
        ' 1000. The last point is taken straight from floats(3), so rounding in the sums cannot
        ' move it.
        DM600_config.display_message_float(0) = DM600_config.floats(2)
        DM600_config.display_message_float(1) = DM600_config.floats(2) + ((8 / 3) * range_avg)
        DM600_config.display_message_float(2) = DM600_config.display_message_float(1) + ((8 / 3) * range_avg)
        DM600_config.display_message_float(3) = DM600_config.display_message_float(2) + ((8 / 3) * range_avg)
        DM600_config.display_message_float(4) = DM600_config.display_message_float(3) + ((8 / 3) * range_avg)
        DM600_config.display_message_float(5) = DM600_config.display_message_float(4) + ((8 / 3) * range_avg)
        DM600_config.display_message_float(6) = DM600_config.floats(3)

        ' The same units text goes to the tag manifest and to the three labels, so all of them
        ' match relay_b_title.
        smart_display_tag_manifest.log_unit_string = DM600_config.relay_b_title

        lblOut1ProcessUnits.Text = DM600_config.relay_b_title
        LabelRangeHeader.Text = "Range :- " + DM600_config.relay_b_title
        TextBoxPV_units_message.Text = "          " + DM600_config.relay_b_title

        ' Redraws and sorts here too, so callers that redraw again afterwards repeat this work.
        Call Draw_X_Y_Grid_Profile()
        Call Draw_X_Y_Grid_Sections()
        Call SortRangedValues(1)
    End Sub

    ''' <summary>
    ''' This handler and the log-voltage one write the same int(15) setting: a checked mA box gives
    ''' 0, and a checked log-voltage box gives 1.
    ''' </summary>
    Private Sub BarGraph_mA_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BarGraph_mA.CheckedChanged
        If loading = False Then
            If BarGraph_mA.Checked = True Then
                DM600_config.int(15) = 0 ' BARGRAPH_MODE_LINEAR_CURRENT
            Else
                DM600_config.int(15) = 1 ' BARGRAPH_MODE_LOGARITHMIC_VOLTAGE
            End If
            ToolStripWarning.Visible = True
        End If
    End Sub

    Private Sub BarGraph_Log_Vol_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BarGraph_Log_Vol.CheckedChanged
        If loading = False Then
            If (BarGraph_Log_Vol.Checked) Then
                DM600_config.int(15) = 1
            Else
                DM600_config.int(15) = 0
            End If
            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Both display-mode handlers leave the choice of mode to update_display_mode and only mark
    ''' that there are unsaved changes.
    ''' </summary>
    Private Sub basic_display_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = False Then
            Call update_display_mode()
            ToolStripWarning.Visible = True
        End If
    End Sub

    Private Sub Advanced_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = False Then
            Call update_display_mode()
            ToolStripWarning.Visible = True
        End If
    End Sub

    Private Sub AlertMessageCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlertMessageCheckBox.CheckedChanged
        If loading = False Then
            If AlertMessageCheckBox.Checked = True Then
                DM600_config.int(9) = 1 'DM600PM.SHOWN;
            Else
                DM600_config.int(9) = 0 'DM600PM.HIDDEN;
            End If
            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' The selected index becomes int(5), which set_display_range also reads to choose the units
    ''' label in mode 0. The ranges are rescaled and refreshed at once.
    ''' </summary>
    Private Sub TemperatureIcon_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TemperatureIcon.SelectedIndexChanged
        If loading = False Then
            DM600_config.int(5) = TemperatureIcon.SelectedIndex
            ' DM600PM.DEGC Temperature display units 0=degrees C
            ' DM600PM.DEGF Temperature display units 1=degrees F
            ' DM600PM.DEGR Temperature display units 2=degrees Rankine
            ' DM600PM.KELVIN Temperature display units 3=Kelvin

            scale_ranges()
            InputRangedValuesFromSensor()
            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' TripAlert stores 1 when checked and 0 when cleared in int(3). Like most handlers here, it
    ''' only marks unsaved changes and sends nothing.
    ''' </summary>
    Private Sub TripAlert_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TripAlert.CheckedChanged
        If loading = False Then
            If TripAlert.Checked = True Then
                DM600_config.int(3) = 1 'DM600PM.TRIPPED
            Else
                DM600_config.int(3) = 0 'DM600PM.NOT_TRIPPED
            End If
            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Unlike most settings here, this one is also written to the device at once through
    ''' Command_WRITE_DM6x0PM_INT, with the wait cursor shown during the call.
    ''' </summary>
    Private Sub PresetInput_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetInput.CheckedChanged
        If loading = False Then
            If PresetInput.Checked = True Then
                DM600_config.int(0) = 1
            Else
                DM600_config.int(0) = 0
            End If
            ToolStripWarning.Visible = True
            Me.Cursor = Cursors.WaitCursor
            Command_WRITE_DM6x0PM_INT(dserial, 0, 53548, CDec(DM600_config.int(0)))
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub Preset_mA_value_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset_mA_value.ValueChanged
        If loading = False Then
            loading = True
            loading = False

            ' The preset mA value is stored in floats(15) and sent to the device straight away as
            ' a float.
            DM600_config.floats(15) = Preset_mA_value.Value
            Me.Cursor = Cursors.WaitCursor
            Command_WRITE_DM6x0PM_FLOAT(dserial, 0, 53544, DM600_config.floats(15))
            Me.Cursor = Cursors.Default
        End If
    End Sub

End Class
