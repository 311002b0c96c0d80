' Links the device configuration held in DM600_config to the form's profile grid, range labels,
' set-point controls and alarm flags, and writes user edits back into it. scale_ranges turns the
' span in DM600_config.floats into widened input and output limits, rebuilds a default X-Y profile
' in fp and seven evenly spaced display_message_float values, then refreshes labels and grids.
' set_display_range picks display limits from the decimal-place setting in int(10) and then calls
' scale_ranges. X_Y_Table_Profile presents the fp pairs as a two-column table, and
' DataGridProfile_CellValidating checks edits against the limits scale_ranges computed, so those
' limits hold only after scale_ranges has run. The shared loading flag is set while the code
' changes controls itself, and most handlers here act only while it is False.
Imports System.Data.OleDb
Partial Public Class DM670PM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Transmitter range in bar; here it is only shown in the TX_Pressure_Range label.
    ''' </summary>
    Dim TX_min_BAR As Decimal
    Dim TX_max_BAR As Decimal
    ''' <summary>
    ''' Scaled process range, checked in set_display_range against what the chosen number of decimal
    ''' places can show.
    ''' </summary>
    Dim scale_min_PV As Decimal
    Dim scale_max_PV As Decimal
    ''' <summary>
    ''' Input limits for profile points, widened 5% past the span in scale_ranges and enforced on
    ''' grid column 0.
    ''' </summary>
    Dim profile_min_PV As Decimal
    Dim profile_max_PV As Decimal
    ''' <summary>
    ''' Output limits for profile points, widened the same way and enforced on grid column 1.
    ''' </summary>
    Dim profile_out_min As Decimal
    Dim profile_out_max As Decimal

    ''' <summary>
    ''' Limits given to every set-point and band control, set in set_display_range from the
    ''' decimal-place setting.
    ''' </summary>
    Dim max_display_value As Decimal
    Dim min_display_value As Decimal
    Dim display_default As Decimal

    Public Function X_Y_Table_Profile() As DataTable
        Dim table As DataTable = New DataTable()
        Dim format_string As String
        table.Clear()
        ' int(14) selects the PV column's decimals: 6 gives five places, 5 four, 4 three, 3 two,
        ' and any other value one.
        If DM600_config.int(14) = 6 Then
            format_string = "###0.00000"
        ElseIf DM600_config.int(14) = 5 Then
            format_string = "###0.0000"
        ElseIf DM600_config.int(14) = 4 Then
            format_string = "###0.000"
        ElseIf DM600_config.int(14) = 3 Then
            format_string = "###0.00"
        Else
            format_string = "###0.0"
        End If

        table.Columns.Add(input_units, GetType(Decimal))
        table.Columns.Add("(PV) " & smart_display_tag_manifest.log_unit_string, GetType(Decimal))
        ' One row per configured segment point; a count of zero gives a table with columns but no
        ' rows.
        For i As Byte = 1 To DM600_config.config_input_byte(2)
            ' Point i uses fp(2i-2) as input and fp(2i-1) as PV, so row 3 reads fp(4) and fp(5);
            ' the formatted strings are converted back into the Decimal columns.
            table.Rows.Add(Format(DM600_config.fp((i - 1) * 2), "#0.000"), Format(DM600_config.fp(1 + (i - 1) * 2), format_string))
        Next
        Return (table)
    End Function
    Private Sub segments_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles segments.ValueChanged
        If loading = False Then
            ' The new point count governs how many fp pairs X_Y_Table_Profile turns into rows.
            DM600_config.config_input_byte(2) = segments.Value
            Draw_X_Y_Grid_Profile()
            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Replaces with a space every character outside space, digits, the symbols 58 to 64 (colon to
    ''' at-sign) and plain letters, so "a-b_c" becomes "a b c".
    ''' </summary>
    Function Clean_string(ByVal s As String) As String
        Dim ok As String
        ok = s
        For c As Integer = 0 To 31
            ok = ok.Replace(Chr(c), " ")
        Next
        For c As Integer = 33 To 47
            ok = ok.Replace(Chr(c), " ")
        Next
        For c As Integer = 14 To 31
            ok = ok.Replace(Chr(c), " ")
        Next
        For c As Integer = 91 To 96
            ok = ok.Replace(Chr(c), " ")
        Next
        For c As Integer = 123 To 255
            ok = ok.Replace(Chr(c), " ")
        Next
        Return ok

    End Function


    Private Sub DataGridProfile_CellStateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellStateChangedEventArgs) Handles DataGridProfile.CellStateChanged
    End Sub

    Private Sub DataGridProfile_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DataGridProfile.CellValidating

        Dim reading As Decimal
        Dim shold_be_point As Integer
        Dim ABS_point_row As Point
        If loading = False Then

            ' Column 0 holds the input value; it must be numeric and within profile_min_PV to
            ' profile_max_PV.
            If e.ColumnIndex = 0 Then
                ABS_point_row = DataGridProfile.CurrentCellAddress
                shold_be_point = ABS_point_row.Y
                If Not IsNumeric(e.FormattedValue) Then
                    e.Cancel = True
                    MessageBox.Show("Signal value must be a numeric value.")
                    ' A non-numeric entry cancels the edit, so the cell keeps focus, puts 0 into
                    ' it and skips the range check.
                    DataGridProfile.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = 0.0
                    Exit Sub
                Else
                    DataGridProfile.Rows(e.RowIndex).ErrorText = Nothing
                    reading = CDec(DataGridProfile.CurrentCell.Value)
                End If

                If e.FormattedValue > profile_max_PV Or e.FormattedValue < profile_min_PV Then
                    e.Cancel = True
                    MessageBox.Show("Value must be between " & Format(profile_min_PV, "###0.000") & " to " & Format(profile_max_PV, "###0.000"))
                    ' An out-of-range entry is clamped to the nearer limit: with limits -0.5 to
                    ' 10.5, entering 12 puts 10.5 into the cell.
                    If e.FormattedValue > profile_max_PV Then
                        DataGridProfile.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = profile_max_PV
                    Else
                        DataGridProfile.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = profile_min_PV
                    End If
                Else
                    DataGridProfile.Rows(e.RowIndex).ErrorText = Nothing
                End If

            End If

            ' Column 1 holds the PV output, checked the same way against profile_out_min to
            ' profile_out_max.
            If e.ColumnIndex = 1 Then
                If Not IsNumeric(e.FormattedValue) Then
                    e.Cancel = True
                    MessageBox.Show("Signal value must be a numeric value.")
                    DataGridProfile.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = 0.0
                    Exit Sub
                Else
                    DataGridProfile.Rows(e.RowIndex).ErrorText = Nothing
                End If

                If e.FormattedValue > profile_out_max Or e.FormattedValue < profile_out_min Then
                    e.Cancel = True
                    MessageBox.Show("Values must be withing  process range of " & Format(profile_out_min, "###0.0") & " to " & Format(profile_out_max, "###0.0"))
                    If e.FormattedValue > profile_out_max Then
                        DataGridProfile.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = profile_out_max
                    Else
                        DataGridProfile.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = profile_out_min
                    End If
                Else
                    DataGridProfile.Rows(e.RowIndex).ErrorText = Nothing
                End If
            End If
        End If
    End Sub
 

    ''' <summary>
    ''' The limits follow a six-digit display: with n decimals, the largest value is 999999 / 10^n,
    ''' so two decimals allow -9999.99 to 9999.99.
    ''' </summary>
    Private Sub set_display_range()
     
        ' loading stays True while the controls are rewritten, so their change handlers take no
        ' action until the limits are all set.
        loading = True
        DisplayRange.ForeColor = Color.Blue
        If DM600_config.int(10) = 0 Then

            ' If the scaled range does not fit, the label turns red, but the display limits below
            ' are still set.
            If scale_max_PV > CDec(999999) Or scale_min_PV > CDec(999999) Or scale_min_PV < CDec(-999999) Or scale_max_PV < CDec(-999999) Then
                DisplayRange.Text = "Range too large"
                DisplayRange.ForeColor = Color.Red
            Else
                DisplayRange.Text = "Display range (" & Format(scale_min_PV, "#####0") & " to " & Format(scale_max_PV, "#####0") & ")  " & pressure_units_string
            End If
            min_display_value = CDec(-999999)
            max_display_value = CDec(999999)
            display_default = CDec(10000)
            display_format_string = "n0"
            PanelNullDigits.Visible = True
            PV_units.Text = ""
        ElseIf DM600_config.int(10) = 1 Then
            If scale_max_PV > 99999.9 Or scale_min_PV > 99999.9 Or scale_min_PV < -99999.9 Or scale_max_PV < -99999.9 Then
                DisplayRange.Text = "Range too large"
                DisplayRange.ForeColor = Color.Red
            Else
                DisplayRange.Text = "Display range (" & Format(scale_min_PV, "#####0.0") & " to " & Format(scale_max_PV, "#####0.0") & ")  " & pressure_units_string
            End If

            min_display_value = CDec(-999999) / 10
            max_display_value = CDec(999999) / 10
            display_default = CDec(1000)
            display_format_string = "N1"
            PanelNullDigits.Visible = True
            PV_units.Text = ""
        ElseIf DM600_config.int(10) = 2 Then
            If scale_max_PV > 9999.99 Or scale_min_PV > 9999.99 Or scale_min_PV < -9999.99 Or scale_max_PV < -9999.99 Then
                DisplayRange.Text = "Range too large"
                DisplayRange.ForeColor = Color.Red
            Else
                DisplayRange.Text = "Display range (" & Format(scale_min_PV, "#####0.00") & " to " & Format(scale_max_PV, "#####0.00") & ")  " & pressure_units_string
            End If
            min_display_value = CDec(-999999) / 100
            max_display_value = CDec(999999) / 100
            display_default = CDec(100)
            display_format_string = "N2"
            PanelNullDigits.Visible = True
        ElseIf DM600_config.int(10) = 3 Then
            If scale_max_PV > 999.999 Or scale_min_PV > 999.999 Or scale_min_PV < -999.999 Or scale_max_PV < -999.999 Then
                DisplayRange.Text = "Range too large"
                DisplayRange.ForeColor = Color.Red
            Else
                DisplayRange.Text = "Display range (" & Format(scale_min_PV, "#####0.000") & " to " & Format(scale_max_PV, "#####0.000") & ")  " & pressure_units_string
            End If
            min_display_value = CDec(-999999) / 1000
            max_display_value = CDec(999999) / 1000
            display_default = CDec(100)
            display_format_string = "N3"
            PanelNullDigits.Visible = True
        ElseIf DM600_config.int(10) = 4 Then
            If scale_max_PV > 99.9999 Or scale_min_PV > 99.9999 Or scale_min_PV < -99.9999 Or scale_max_PV < -99.9999 Then
                DisplayRange.Text = "Range too large"
                DisplayRange.ForeColor = Color.Red
            Else
                DisplayRange.Text = "Display range (" & Format(scale_min_PV, "#####0.0000") & " to " & Format(scale_max_PV, "#####0.0000") & ")  " & pressure_units_string
            End If
            min_display_value = CDec(-999999) / 10000
            max_display_value = CDec(999999) / 10000
            display_default = CDec(10)
            display_format_string = "N4"
            PanelNullDigits.Visible = True
        Else
            ' FOR TEMP
        End If


        ' Value is set to zero first because zero lies inside every range used here, so changing
        ' Minimum and Maximum never leaves an old value outside the new range.
        SetPoint_A.Value = 0
        SetPoint_A.Minimum = min_display_value
        SetPoint_A.Maximum = max_display_value
        ' The set point goes to the middle of the range and the bands to the quarter points: for
        ' zero decimals this gives 0, 499999.5 and -499999.5.
        SetPoint_A.Value =  ((max_display_value - min_display_value) * 0.5 + min_display_value)

        HighBandA.Value = 0
        HighBandA.Minimum = min_display_value
        HighBandA.Maximum = max_display_value
        HighBandA.Value = ((max_display_value - min_display_value) * 0.75 + min_display_value)

        LowBandA.Value = 0
        LowBandA.Minimum = min_display_value
        LowBandA.Maximum = max_display_value
        LowBandA.Value = ((max_display_value - min_display_value) * 0.25 + min_display_value)

        SetPoint_B.Value = 0
        SetPoint_B.Minimum = min_display_value
        SetPoint_B.Maximum = max_display_value
        SetPoint_B.Value = ((max_display_value - min_display_value) * 0.5 + min_display_value)

        HighBandB.Value = 0
        HighBandB.Minimum = min_display_value
        HighBandB.Maximum = max_display_value
        HighBandB.Value = ((max_display_value - min_display_value) * 0.75 + min_display_value)

        LowBandB.Value = 0
        LowBandB.Minimum = min_display_value
        LowBandB.Maximum = max_display_value
        LowBandB.Value = ((max_display_value - min_display_value) * 0.25 + min_display_value)


        ' The combo index equals int(10), so its items are expected in 0-to-4 decimal order.
        cboDecimalPlaces.SelectedIndex = DM600_config.int(10)
        loading = False

        ' scale_ranges runs after loading is cleared, and it rewrites the profile points and
        ' labels before the grids are drawn.
        scale_ranges()
        Draw_X_Y_Grid_Profile()
        Draw_X_Y_Grid_Sections()
    End Sub
    ''' <summary>
    ''' Turning X-Y mode off asks first; turning it on needs no confirmation.
    ''' </summary>
    Private Sub SetX_Y_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetX_Y.CheckedChanged
        Dim result As String

        If loading = False Then
            ToolStripWarning.Visible = True
            If SetX_Y.Checked = False Then
                result = MsgBox("Present X - Y data will be lost, do you wish to proceed?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "?")
                If result = vbNo Then
                    ' Setting Checked back re-enters this handler with loading True, so the
                    ' existing X-Y data is kept.
                    loading = True
                    SetX_Y.Checked = True
                    loading = False
                    Exit Sub
                Else
                    loading = True
                    ' config_input_byte(3) stores the mode: 0 for X-Y off, 1 for on.
                    DM600_config.config_input_byte(3) = 0
                    PanelSegments.Visible = False
                    DataGridProfile.Visible = False
                    loading = False
                End If
            Else
                loading = True
                DM600_config.config_input_byte(3) = 1
                PanelSegments.Visible = True
                DataGridProfile.Visible = True
                loading = False
            End If

            ' scale_ranges rewrites every fp pair, so each change of mode resets the profile to
            ' its default line.
            scale_ranges()
            InputRangedValuesFromSensor()
            Draw_X_Y_Grid_Profile()
            Draw_X_Y_Grid_Sections()
        End If
    End Sub
    ''' <summary>
    ''' Every call overwrites the whole profile in fp, the stored limits and the display message
    ''' values from DM600_config.floats, discarding any edited points.
    ''' </summary>
    Private Sub scale_ranges()

        Dim delta As Decimal
        Dim delta2 As Decimal
        delta = DM600_config.floats(1) - DM600_config.floats(0)
        ' Each limit is widened by a twentieth of the span and rounded to three places: with a
        ' span of 0 to 10, delta is 10, giving -0.5 and 10.5.
        profile_min_PV = Format(DM600_config.floats(0) - (delta / 20), "###0.000")
        profile_max_PV = Format(DM600_config.floats(1) + (delta / 20), "###0.000")

        delta2 = DM600_config.floats(3) - DM600_config.floats(2)
        profile_out_min = Format(DM600_config.floats(2) - (delta2 / 20), "###0.000")
        profile_out_max = Format(DM600_config.floats(3) + (delta2 / 20), "###0.000")

        ' The first four points form the default line: (profile_min, out_min), (span start, output
        ' start), (span end, output end), (profile_max, out_max).
        DM600_config.fp(0) = profile_min_PV
        DM600_config.fp(1) = profile_out_min

        DM600_config.fp(2) = DM600_config.floats(0)
        DM600_config.fp(3) = DM600_config.floats(2)

        DM600_config.fp(4) = DM600_config.floats(1)
        DM600_config.fp(5) = DM600_config.floats(3)

        DM600_config.fp(6) = profile_max_PV
        DM600_config.fp(7) = profile_out_max

        ' Pairs 8 to 43, points 5 to 22, are all set to the span start so unused points hold a
        ' known value.
        For i = 8 To 42 Step 2
            DM600_config.fp(i) = DM600_config.floats(0)
            DM600_config.fp(i + 1) = DM600_config.floats(2)
        Next

        ' The widened limits are stored in the configuration alongside the profile.
        DM600_config.config_input_float(0) = profile_min_PV
        DM600_config.config_input_float(1) = profile_max_PV
        DM600_config.config_input_float(2) = profile_out_min
        DM600_config.config_input_float(3) = profile_out_max


        ' Seven values split the output span into sixths: for an output of 4 to 20, delta2/6 is
        ' 2.6667, giving 4, 6.667, 9.333, 12, 14.667, 17.333, 20.
        DM600_config.display_message_float(0) = DM600_config.floats(2)
        DM600_config.display_message_float(1) = DM600_config.floats(2) + delta2 / 6
        DM600_config.display_message_float(2) = DM600_config.display_message_float(1) + delta2 / 6
        DM600_config.display_message_float(3) = DM600_config.display_message_float(2) + delta2 / 6
        DM600_config.display_message_float(4) = DM600_config.display_message_float(3) + delta2 / 6
        DM600_config.display_message_float(5) = DM600_config.display_message_float(4) + delta2 / 6
        ' The last value is taken directly from floats(3) rather than adding a sixth again, so it
        ' matches the span end exactly.
        DM600_config.display_message_float(6) = DM600_config.floats(3)


        pressure_units_string = DM600_config.title
        PV_units.Text = pressure_units_string
        lblOut1ProcessUnits.Text = pressure_units_string
        lblOut2ProcessUnits.Text = pressure_units_string
        LabelRangeHeader.Text = "Range :- " & (pressure_units_string)
        TX_Pressure_Range.Text = "TX Range " & Format(TX_min_BAR, "0.000") & " To " & Format(TX_max_BAR, "0.000") & " bar"
        Display_PressureRange.Text = "Display Range " & Format(scale_min_PV, "0.000") & " To " & Format(scale_max_PV, "0.000") & " " & pressure_units_string
        Draw_X_Y_Grid_Profile()
        Draw_X_Y_Grid_Sections()
        ' The grids are redrawn from the new fp values before the configuration is written to the
        ' editor and the ranged values are sorted.
        write_DM670PM_config_to_editor()
        SortRangedValues(1)

    End Sub
    ''' <summary>
    ''' Both display-mode handlers call update_display_mode and show ToolStripWarning only when the
    ''' user, not the loading code, made the change.
    ''' </summary>
    Private Sub basic_display_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = False Then
            update_display_mode()
            ToolStripWarning.Visible = True
        End If
    End Sub

    Private Sub Advanced_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = False Then
            update_display_mode()
            ToolStripWarning.Visible = True
        End If
    End Sub

    Private Sub AlertMessageCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = False Then
            If AlertMessageCheckBox.Checked Then
                ' Bit 1 (value 2) of int(11) holds the alert-message flag; And 253 clears it and
                ' keeps the other low bits, including TripAlert's bit 0.
                DM600_config.int(11) = DM600_config.int(11) Or 2
            Else
                DM600_config.int(11) = DM600_config.int(11) And 253
            End If
            ToolStripWarning.Visible = True
        End If
    End Sub

    Private Sub TripAlert_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TripAlert.CheckedChanged
        If loading = False Then
            If TripAlert.Checked = True Then
                ' Bit 0 (value 1) of int(11) holds the trip-alert flag; And 254 clears only that
                ' bit among the low eight.
                DM600_config.int(11) = DM600_config.int(11) Or 1
            Else
                DM600_config.int(11) = DM600_config.int(11) And 254
            End If
            ToolStripWarning.Visible = True
        End If
    End Sub
    Private Sub clrMaxMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim myreturn As FT_ERRORS
        ' Timer1 is stopped while the clear command runs on dserial and restarted afterwards, so
        ' no timer tick runs during the call.
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        myreturn = Command_CLR_DM600_MAXMIN(dserial, 0)
        ' Any result other than FT_OK is reported, but the timer and cursor are restored either
        ' way.
        If myreturn <> FT_ERRORS.FT_OK Then
            MsgBox("Clear Max Min did not work")
        End If
        Timer1.Enabled = True
        Cursor = Cursors.Default

        Exit Sub
        MsgBox("Clear Max Min did not work")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' int(9) holds the user-correction setting, 1 for on and 0 for off, and the panel's visibility
    ''' follows it.
    ''' </summary>
    Private Sub UserCorrection_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UserCorrection.CheckedChanged
        If loading = False Then
            If UserCorrection.Checked = True Then
                PanelCorrect.Visible = True
                DM600_config.int(9) = 1
            Else
                PanelCorrect.Visible = False
                DM600_config.int(9) = 0
            End If
            update_segments()
        End If
        ' This line sits outside the loading check, so ToolStripWarning is shown even when the
        ' check box changes during loading.
        ToolStripWarning.Visible = True
    End Sub
End Class
