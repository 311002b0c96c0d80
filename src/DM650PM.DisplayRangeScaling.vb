' Turns a connected display's configuration into this form's display-range text, signal and
' process limits, default profile arrays and transducer details. set_display_range picks a
' decimal-place mode from DM600_config.int(10) and sets the display limits and formats. It then
' calls scale_ranges, which widens the configured scale by 5% on each side, preloads the
' DM600_config arrays and redraws the grids. decode_TX_Model unpacks a packed transducer word and
' the scale floats into labels and PresetValue limits. The remaining handlers check profile grid
' entries against the limits scale_ranges computed, set flags or bits in DM600_config.int and show
' ToolStripWarning; every handler except the content-click one does nothing while the shared
' loading flag is True, so code can change controls without setting them off.
Imports System.IO.Ports
Imports Microsoft.Win32
Imports System.Windows.Forms.DataVisualization.Charting
Partial Public Class DM650PM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Replaces every character in the listed code ranges with a space, one for one, so the result
    ''' is always as long as the input. Space, digits, codes 58 to 64 and the letters A to Z and a
    ''' to z are kept. For example "A-1.5" becomes "A 1 5", because '-' and '.' fall in 33 to 47. An
    ''' empty string comes back empty, and Nothing throws on the first Replace.
    ''' </summary>
    Public Function Clean_string(ByVal s As String) As String

        Dim m As String = s
        Dim i As Integer


        For i = 0 To 31
            m = m.Replace(Chr(i), " ")
        Next i

        For i = 33 To 47
            m = m.Replace(Chr(i), " ")
        Next i

        For i = 14 To 31
            m = m.Replace(Chr(i), " ")
        Next i

        For i = 91 To 96
            m = m.Replace(Chr(i), " ")
        Next i

        For i = 123 To 255
            m = m.Replace(Chr(i), " ")
        Next i


        Return m


    End Function


    ''' <summary>
    ''' Column 0 holds the signal value and is limited to profile_min_PV..profile_max_PV; column 1
    ''' holds the process value and is limited to profile_out_min..profile_out_max. Both limit pairs
    ''' come from scale_ranges. A rejected entry cancels validation, so the cell keeps focus, and
    ''' the cell value is reset.
    ''' </summary>
    Private Sub DataGridProfile_CellValidating(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DataGridProfile.CellValidating

        If loading = False Then                                 ' do this when connected to a serial port (not loading menu)
            If e.ColumnIndex = 0 Then

                Dim c As Point = DataGridProfile.CurrentCellAddress
                Dim row As Integer = c.Y                        ' save the selected row


                ' A non-numeric entry resets the cell to 0.0 and stops here, so the range test
                ' below only ever sees numeric input.
                If Not IsNumeric(e.FormattedValue) Then
                    e.Cancel = True
                    MessageBox.Show("Signal value must be a numeric value.")
                    DataGridProfile.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = 0.0
                    Exit Sub
                Else
                    DataGridProfile.Rows(e.RowIndex).ErrorText = Nothing
                End If

                Dim temp As Decimal = DataGridProfile.CurrentCell.Value

                ' An out-of-range entry is pulled to the nearer limit. For example, with limits
                ' 3.2 to 20.8 an entry of 25 sets the cell to 20.8 and an entry of 1 sets it to
                ' 3.2.
                If (e.FormattedValue > profile_max_PV Or e.FormattedValue < profile_min_PV) Then   ' signal value
                    e.Cancel = True
                    MessageBox.Show("Value must be between " & Format(profile_min_PV, "###0.000") & " to " & Format(profile_max_PV, "###0.000"))

                    If (e.FormattedValue > profile_max_PV) Then
                        DataGridProfile.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = profile_max_PV
                    Else
                        DataGridProfile.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = profile_min_PV
                    End If

                    Exit Sub

                Else
                    DataGridProfile.Rows(e.RowIndex).ErrorText = Nothing
                End If

            ElseIf e.ColumnIndex = 1 Then
                If Not IsNumeric(e.FormattedValue) Then
                    e.Cancel = True
                    MessageBox.Show("Signal value must be a numeric value.")
                    DataGridProfile.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = 0.0
                    Exit Sub
                Else
                    DataGridProfile.Rows(e.RowIndex).ErrorText = Nothing
                End If


                ' Same clamp as column 0, but against the widened process range. Nothing follows
                ' this block, so no Exit Sub is needed.
                If (e.FormattedValue > profile_out_max Or e.FormattedValue < profile_out_min) Then   ' process value
                    e.Cancel = True
                    MessageBox.Show("Values must be withing  process range of " & Format(profile_out_min, "###0.0") & " to " & Format(profile_out_max, "###0.0"))

                    If (e.FormattedValue > profile_out_max) Then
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
    ''' Each branch of DM600_config.int(10) stands for a number of decimal places (0 to 4, anything
    ''' else 5). The scale fits only if both ends stay within six digits at that precision. For
    ''' example, mode 2 with a 0 to 12000 scale exceeds 9999.99 and shows the red "Range too large".
    ''' Mode 2 with 0 to 250 shows "Display range (0.00 to 250.00)" followed by the units. loading
    ''' is held True so that setting cboDecimalPlaces does not run its handlers.
    ''' </summary>
    Private Sub set_display_range()
        loading = True

        DisplayRange.ForeColor = Color.Blue

        If DM600_config.int(10) = 0 Then

            If (scale_max_PV > 999999 Or scale_min_PV > 999999 Or scale_min_PV < -999999 Or scale_max_PV < -999999) Then
                DisplayRange.Text = "Range too large"
                DisplayRange.ForeColor = Color.Red
            Else
                DisplayRange.Text = "Display range (" & Format(scale_min_PV, "#####0") & " to " & Format(scale_max_PV, "#####0") & ")  " & pressure_units_string
            End If

            ' The display limits are ±999999 divided by 10 to the power of the decimal places,
            ' such as ±9999.99 for mode 2, paired with the matching .NET "n"/"N" format.
            min_display_value = -999999
            max_display_value = 999999
            display_default = 10000
            display_format_string = "n0"
            PanelNullDigits.Visible = True

            PV_units.Text = ""

        ElseIf DM600_config.int(10) = 1 Then

            Dim tempd As Double
            tempd = scale_max_PV
            If (tempd > 99999.9 Or scale_min_PV > 99999.9 Or scale_min_PV < -99999.9 Or scale_max_PV < -99999.9) Then
                DisplayRange.Text = "Range too large"
                DisplayRange.ForeColor = Color.Red
            Else
                DisplayRange.Text = "Display range (" & Format(scale_min_PV, "#####0.0") & " to " & Format(scale_max_PV, "#####0.0") & ")  " & pressure_units_string
            End If
            min_display_value = -999999 / 10.0
            max_display_value = 999999 / 10.0
            display_default = 1000
            display_format_string = "N1"
            PanelNullDigits.Visible = True

            PV_units.Text = ""

        ElseIf DM600_config.int(10) = 2 Then

            If (scale_max_PV > 9999.99 Or scale_min_PV > 9999.99 Or scale_min_PV < -9999.99 Or scale_max_PV < -9999.99) Then
                DisplayRange.Text = "Range too large"
                DisplayRange.ForeColor = Color.Red
            Else
                DisplayRange.Text = "Display range (" & Format(scale_min_PV, "#####0.00") & " to " & Format(scale_max_PV, "#####0.00") & ")  " & pressure_units_string
            End If

            min_display_value = -999999 / 100.0
            max_display_value = 999999 / 100.0
            display_default = 100
            display_format_string = "N2"
            PanelNullDigits.Visible = True

            PV_units.Text = ""

        ElseIf DM600_config.int(10) = 3 Then

            If (scale_max_PV > 999.999 Or scale_min_PV > 999.999 Or scale_min_PV < -999.999 Or scale_max_PV < -999.999) Then
                DisplayRange.Text = "Range too large"
                DisplayRange.ForeColor = Color.Red
            Else
                DisplayRange.Text = "Display range (" & Format(scale_min_PV, "#####0.000") & " to " & Format(scale_max_PV, "#####0.000") & ")  " & pressure_units_string
            End If

            min_display_value = -999999 / 1000.0
            max_display_value = 999999 / 1000.0
            display_default = 100
            display_format_string = "N3"
            PanelNullDigits.Visible = True

            PV_units.Text = ""

        ElseIf DM600_config.int(10) = 4 Then

            If (scale_max_PV > 99.9999 Or scale_min_PV > 99.9999 Or scale_min_PV < -99.9999 Or scale_max_PV < -99.9999) Then
                DisplayRange.Text = "Range too large"
                DisplayRange.ForeColor = Color.Red
            Else
                DisplayRange.Text = "Display range (" & Format(scale_min_PV, "#####0.0000") & " to " & Format(scale_max_PV, "#####0.0000") & ")  " & pressure_units_string
            End If

            min_display_value = -999999 / 10000.0
            max_display_value = 999999 / 10000.0
            display_default = 10
            display_format_string = "N4"
            PanelNullDigits.Visible = True

            PV_units.Text = ""
        Else

            If (scale_max_PV > 9.99999 Or scale_min_PV > 9.99999 Or scale_min_PV < -9.99999 Or scale_max_PV < -9.99999) Then
                DisplayRange.Text = "Range too large"
                DisplayRange.ForeColor = Color.Red
            Else
                DisplayRange.Text = "Display range (" & Format(scale_min_PV, "#####0.00000") & " to " & Format(scale_max_PV, "#####0.00000") & ")  " & pressure_units_string
            End If

            min_display_value = -999999 / 100000.0
            max_display_value = 999999 / 100000.0
            display_default = 1
            display_format_string = "N5"
            PanelNullDigits.Visible = True

            PV_units.Text = ""
        End If

        ' The combo box is resynchronised only when the change did not come from the combo itself,
        ' which avoids writing back to the control the user just changed.
        If decimalChange = False Then
            cboDecimalPlaces.SelectedIndex = DM600_config.int(10)
        End If

        ' loading must be cleared before scale_ranges, because scale_ranges fills the editor and
        ' grids through routines that check it.
        loading = False
        scale_ranges()
        Draw_X_Y_Grid_Profile()
        Draw_X_Y_Grid_Sections()


    End Sub

    ''' <summary>
    ''' floats(0)/(1) are the signal scale min/max and floats(2)/(3) the process scale min/max. Each
    ''' pair is widened by delta/20, which is 5% on each side. For example, a signal scale of 4 to
    ''' 20 gives delta 16 and a widening of 0.8, so the profile limits become 3.2 to 20.8. Results
    ''' are rounded to three decimals through Format before they are stored.
    ''' </summary>
    Private Sub scale_ranges()                                  ' uses the scale values from the Smart Display and applies a 5% over range to the signal / process values

        Dim delta As Decimal = DM600_config.floats(1) - DM600_config.floats(0)
        Dim delta_five_percent As Decimal = delta / 20          ' 5% increase in signal values 
        profile_min_PV = Format(DM600_config.floats(0) - delta_five_percent, "###0.000")
        profile_max_PV = Format(DM600_config.floats(1) + delta_five_percent, "###0.000")


        Dim delta_out As Decimal = DM600_config.floats(3) - DM600_config.floats(2)
        Dim delta_five_percent_out As Decimal = delta_out / 20      ' 5% increase in process values 
        profile_out_min = Format(DM600_config.floats(2) - delta_five_percent_out, "###0.000")
        profile_out_max = Format(DM600_config.floats(3) + delta_five_percent_out, "###0.000")

        ' fp layout: 0/1 are the widened minimums (signal, process), 2 to 5 are the scale end
        ' points as signal/process pairs, and 6/7 are the widened maximums.
        DM600_config.fp(0) = profile_min_PV                         ' preload arrays
        DM600_config.fp(1) = profile_out_min
        DM600_config.fp(2) = DM600_config.floats(0)                 ' scale min / max
        DM600_config.fp(3) = DM600_config.floats(2)
        DM600_config.fp(4) = DM600_config.floats(1)
        DM600_config.fp(5) = DM600_config.floats(3)
        DM600_config.fp(6) = profile_max_PV
        DM600_config.fp(7) = profile_out_max

        ' The loop writes fp(8) through fp(43), 18 signal/process pairs, each preset to the bottom
        ' of the scale.
        For a = 8 To 42 Step 2
            DM600_config.fp(a) = DM600_config.floats(0)
            DM600_config.fp(a + 1) = DM600_config.floats(2)
        Next

        DM600_config.units = "PV"

        DM600_config.config_input_float(0) = profile_min_PV         ' Default profile values
        DM600_config.config_input_float(1) = profile_max_PV
        DM600_config.config_input_float(2) = profile_out_min
        DM600_config.config_input_float(3) = profile_out_max

        loading = True
        loading = False


        ' Seven evenly spaced process points from the scale minimum to the maximum in sixths. For
        ' example, 0 to 600 gives 0, 100, 200, 300, 400, 500, 600. The last point is set from
        ' floats(3) rather than by another increment.
        DM600_config.display_message_float(0) = DM600_config.floats(2) ' process value
        DM600_config.display_message_float(1) = DM600_config.floats(2) + delta_out / 6    ' text 1 and value 1
        DM600_config.display_message_float(2) = DM600_config.display_message_float(1) + delta_out / 6
        DM600_config.display_message_float(3) = DM600_config.display_message_float(2) + delta_out / 6
        DM600_config.display_message_float(4) = DM600_config.display_message_float(3) + delta_out / 6
        DM600_config.display_message_float(5) = DM600_config.display_message_float(4) + delta_out / 6
        DM600_config.display_message_float(6) = DM600_config.floats(3)

        lblOut1ProcessUnits.Text = DM600_config.relay_b_title
        LabelRangeHeader.Text = "Range " & lblOut1ProcessUnits.Text

        ' Redraws the grids, pushes the new values into the editor, then re-sorts the ranged
        ' values, so the arrays above must be filled first.
        Draw_X_Y_Grid_Profile()                 ' Draw X-Y grid
        Draw_X_Y_Grid_Sections()
        write_DM650PM_config_to_editor()
        SortRangedValues(1)
    End Sub


    ''' <summary>
    ''' Like the other option handlers, this acts only on user changes and marks the configuration
    ''' as changed through ToolStripWarning.
    ''' </summary>
    Private Sub basic_display_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If loading = False Then                                 ' do this when connected to a serial port (not loading menu)

            update_display_mode()
            ToolStripWarning.Visible = True

        End If

    End Sub

    Private Sub Advanced_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = False Then                                 ' do this when connected to a serial port (not loading menu)
            update_display_mode()
            ToolStripWarning.Visible = True

        End If

    End Sub

    ''' <summary>
    ''' Bit 1 (value 2) of int(11) holds the alert-message option. The &amp;HFD mask clears that bit
    ''' and also zeroes any bits above bit 7, which keeps int(11) within one byte.
    ''' </summary>
    Private Sub AlertMessageCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = False Then                                 ' do this when connected to a serial port (not loading menu)
            If AlertMessageCheckBox.Checked Then
                DM600_config.int(11) = DM600_config.int(11) Or 2
            Else
                DM600_config.int(11) = DM600_config.int(11) And &HFD
            End If
            ToolStripWarning.Visible = True
        End If

    End Sub
    ''' <summary>
    ''' int(14) is a plain 0/1 flag, not a bit field.
    ''' </summary>
    Private Sub BatteryAlert_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BatteryAlert.CheckedChanged
        If loading = False Then                                 ' do this when connected to a serial port (not loading menu)
            If (BatteryAlert.Checked) Then
                DM600_config.int(14) = 1
            Else
                DM600_config.int(14) = 0
            End If

            ToolStripWarning.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Bit 0 (value 1) of int(11) holds the trip alert. It shares the byte with the alert-message
    ''' bit, so each handler changes only its own bit.
    ''' </summary>
    Private Sub TripAlert_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TripAlert.CheckedChanged
        If loading = False Then                                 ' do this when connected to a serial port (not loading menu)
            If TripAlert.Checked Then
                DM600_config.int(11) = DM600_config.int(11) Or 1
            Else
                DM600_config.int(11) = DM600_config.int(11) And &HFE
            End If
            ToolStripWarning.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' The correction option may be enabled only after a device has been read. It also shows or
    ''' hides PanelCorrect and stores 1/0 in int(9).
    ''' </summary>
    Private Sub UserCorrection_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UserCorrection.CheckedChanged
        If loading = False Then
            If valid_device_connected Then
                If UserCorrection.Checked Then
                    PanelCorrect.Visible = True
                    DM600_config.int(9) = 1
                Else
                    PanelCorrect.Visible = False
                    DM600_config.int(9) = 0
                End If
                ToolStripWarning.Visible = True
            Else
                System.Windows.Forms.MessageBox.Show("No device connected or device has not been read")
                ' The checkbox is unticked with loading set, so the CheckedChanged this raises
                ' re-enters the handler and does nothing.
                loading = True
                UserCorrection.Checked = False
                loading = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Copies the transducer and scale floats into three-decimal text, then unpacks TX_model_int.
    ''' Bits 0 to 1 are the type, bits 2 to 6 the day, bits 7 to 10 the month and bits 11 to 15 the
    ''' year offset. For example, a word with type 2, day 15 and month 6 decodes as "Absolute"/"PAA"
    ''' and shows "15/06/" followed by the year.
    ''' </summary>
    Private Sub decode_TX_Model()                               ' decodes master smart display transducer information
        TX_min_BAR = Format(DM600_config.floats(13), "###0.000")
        TX_max_BAR = Format(DM600_config.floats(14), "###0.000")

        scale_min_BAR = Format(DM600_config.floats(0), "###0.000")
        scale_max_BAR = Format(DM600_config.floats(1), "###0.000")

        scale_min_PV = Format(DM600_config.floats(2), "###0.000")
        scale_max_PV = Format(DM600_config.floats(3), "###0.000")

        profile_min_PV = Format(DM600_config.config_input_float(0), "###0.000")
        profile_max_PV = Format(DM600_config.config_input_float(1), "###0.000")
        profile_out_min = Format(DM600_config.config_input_float(2), "###0.000")
        profile_out_max = Format(DM600_config.config_input_float(3), "###0.000")

        TX_model = (TX_model_int >> 0) And &H3

        If (TX_model = &H0) Then
            TX_Title = "TX Type: "
            PressureTxType.Text = "PR"
        ElseIf (TX_model = &H1) Then
            TX_Title = "TX Type : Gauge Sealed"
            PressureTxType.Text = "PA"
        ElseIf (TX_model = &H2) Then
            TX_Title = "TX Type :  Absolute"
            PressureTxType.Text = "PAA"
        Else
            TX_Title = "TX Type : AUX"
            PressureTxType.Text = "AUX"
        End If

        LblGaugeAbsolute.Text = TX_Title

        ' The year field is an offset added to a fixed base constant below. Day and month are
        ' zero-padded to two digits so the date always reads dd/mm/yyyy.
        TX_cal_year = (TX_model_int >> 11) And &H1F
        TX_cal_month = (TX_model_int >> 7) And &HF
        TX_cal_day = (TX_model_int >> 2) And &H1F

        Dim tempi As Integer

        tempi = &H7DA + TX_cal_year
        Dim tempy As String = tempi
        Dim tempm As String
        Dim tempd As String

        If TX_cal_month <= 9 Then
            tempm = "0" & TX_cal_month
        Else
            tempm = TX_cal_month
        End If
        If TX_cal_day <= 9 Then
            tempd = "0" & TX_cal_day
        Else
            tempd = TX_cal_day
        End If

        TX_Cal.Text = tempd & "/" & tempm & "/" & tempy

        TX_Range.Text = "( " & TX_min_BAR & " to " & TX_max_BAR & " ) bar"

        ' Only the bar unit (pressure_units 0) rewrites the working-range text. For other units
        ' the existing text is kept and only turned blue.
        If (pressure_units = 0) Then
            LabelWorkingRangeForDisplay.ForeColor = Color.Black
            LabelWorkingRangeForDisplay.Text = TX_min_BAR & " to " & TX_max_BAR & " bar"
        Else
            LabelWorkingRangeForDisplay.ForeColor = Color.Blue
        End If

        lblPressureRangeBarlo.Text = TX_min_BAR
        lblPressureRangeBarHi.Text = TX_max_BAR

        Dim five_percent As Decimal

        ' PresetValue gets the transducer range widened by 5% each way. For example, 0 to 10 bar
        ' gives five_percent 0.5, so the limits are -0.5 to 10.5.
        five_percent = (TX_max_BAR - TX_min_BAR) * 0.05

        TX_min_BAR_five_percent = TX_min_BAR - five_percent
        TX_max_BAR_five_percent = TX_max_BAR + five_percent

        ' The limits are set first. Value is then 0 clamped into the new
        ' Minimum..Maximum, so it is 0 only if the extended range includes 0.
        PresetValue.Maximum = TX_max_BAR_five_percent
        PresetValue.Minimum = TX_min_BAR_five_percent
        PresetValue.Value = Math.Min(Math.Max(0D, PresetValue.Minimum), PresetValue.Maximum)

    End Sub

    ''' <summary>
    ''' Any click on cell content marks the configuration as changed, even when no value is altered.
    ''' </summary>
    Private Sub DataGridProfile_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridProfile.CellContentClick

        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' Stores the chosen number of calibration points on the correction form, then rebuilds its
    ''' segments. Nothing happens while loading.
    ''' </summary>
    Private Sub NumberCalPoint_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumberCalPoint.ValueChanged
        If loading = False Then
            DM6x0PM_CORRECTION.segments_correction = NumberCalPoint.Value
            update_segments()
        End If
    End Sub

    ''' <summary>
    ''' The column widths and colours are reapplied after each bind, because binding a new table
    ''' builds the grid's columns again. The table from X_Y_Table1 must have at least two columns,
    ''' or Columns.Item(1) throws.
    ''' </summary>
    Public Sub Draw_X_Y_Grid1()
        If loading = False Then
            Grid.DataSource = X_Y_Table1()

            Grid.AlternatingRowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
            Grid.Columns.Item(0).Width = 250
            Grid.Columns.Item(0).DefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
            Grid.Columns(0).DefaultCellStyle.BackColor = Color.White  ' Set Default Cell Color for Column 0 will control Background

            Grid.Columns.Item(1).Width = 250
            Grid.Columns(1).DefaultCellStyle.BackColor = Color.White  ' Set Default Cell Color for Column 1 will control Background
            Grid.Columns(1).DefaultCellStyle.SelectionBackColor = Color.LightSkyBlue

        End If

    End Sub

End Class
