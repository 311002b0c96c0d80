' Reads the transmitter and display settings held in DM600_config into the form, maintains the
' calibration correction table in DM6x0PM_CORRECTION.calibration_correction, takes a live sample
' from the device, and applies display-setting edits. decode_TX_Model sets TX_min_BAR_five_percent
' and TX_max_BAR_five_percent, which Grid_CellValidating and update_segments then use as bounds,
' so it has to run first. update_segments fills the correction array and redraws the grid from it
' through X_Y_Table1 and Draw_X_Y_Grid1. The settings handlers store the new value in the
' DM600_config arrays, rerun the range and grid routines, and show ToolStripWarning because
' nothing has been sent to the display yet. Most handlers do nothing while the shared loading flag
' is set.
Imports System.Runtime.InteropServices
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class DM670PM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the range, scale and profile floats as three-decimal text, decodes the packed model
    ''' word TX_model_int, and derives the plus or minus 5 percent entry limits used by the
    ''' correction grid and PresetValue.
    ''' </summary>
    Private Sub decode_TX_Model()

        ' floats(13) and floats(14) give the transmitter range in bar. Every range value here is
        ' rounded to three decimals by the format string.
        TX_min_BAR = Format$(DM600_config.floats(13), "###0.000")
        TX_max_BAR = Format$(DM600_config.floats(14), "###0.000")

        scale_min_BAR = Format$(DM600_config.floats(0), "###0.000")
        scale_max_BAR = Format$(DM600_config.floats(1), "###0.000")
        scale_min_PV = Format$(DM600_config.floats(2), "###0.000")
        scale_max_PV = Format$(DM600_config.floats(3), "###0.000")
        ' The profile limits come from the separate config_input_float array, not from floats.
        profile_min_PV = Format$(DM600_config.config_input_float(0), "###0.000")
        profile_max_PV = Format$(DM600_config.config_input_float(1), "###0.000")
        profile_out_min = Format$(DM600_config.config_input_float(2), "###0.000")
        profile_out_max = Format$(DM600_config.config_input_float(3), "###0.000")

        ' Bits 0 and 1 select the type: 0 is PR, 1 is gauge sealed (PA), 2 is absolute (PAA), and
        ' 3 falls to the AUX branch.
        TX_model = TX_model_int And &H3 'last 2 bits = TX type

        If TX_model = 0 Then
            TX_Title = "TX Type: "
            PressureTxType.Text = "PR"
        ElseIf TX_model = 1 Then
            TX_Title = "TX Type : Gauge Sealed"
            PressureTxType.Text = "PA"
        ElseIf TX_model = 2 Then
            TX_Title = "TX Type :  Absolute"
            PressureTxType.Text = "PAA"
        Else
            TX_Title = "TX Type : AUX"
            PressureTxType.Text = "TX Type : AUX"
        End If

        lblGaugeAbsolute.Text = TX_Title

        ' The calibration date is packed into the same word: a 5-bit year offset, a 4-bit month
        ' and a 5-bit day. Each is masked and then shifted down to bit 0.
        TX_cal_year = (TX_model_int And &HF800&) >> 11 'bits 11 to 15
        TX_cal_month = (TX_model_int And &H780&) >> 7 'bits 7 to 10
        TX_cal_day = (TX_model_int And &H7C) >> 2 'bits 2 to 6

        Dim year As String
        ' The year field is an offset from 2010, so its 5 bits cover 32 consecutive years from
        ' that base.
        year = 2010 + TX_cal_year
        Dim month As String
        ' Months and days below 10 are zero-padded so the label keeps a fixed dd/mm/yyyy width, so
        ' 3 becomes "03" and 12 stays "12".
        If TX_cal_month <= 9 Then
            month = "0" & TX_cal_month
        Else
            month = TX_cal_month
        End If
        Dim day As String
        If TX_cal_day <= 9 Then
            day = "0" & TX_cal_day
        Else
            day = TX_cal_day
        End If

        TX_Cal.Text = day & "/" & month & "/" & year
        TX_Range.Text = "( " & TX_min_BAR & " to " & TX_max_BAR & " ) bar"
        If pressure_units = 0 Then
        Else
        End If
        lblPressureRangeBarlo.Text = TX_min_BAR
        lblPressureRangeBarHi.Text = TX_max_BAR

        ' The relaxed limits widen the transmitter range by 5 percent of its span on each side.
        ' For a range of 0 to 10 bar that is 0.5, which gives limits of -0.5 and 10.5.
        Dim five_percent As Decimal
        ' this code to set TX min and max with 5% relaxed for data entry error checking
        five_percent = (TX_max_BAR - TX_min_BAR) * 0.05

        TX_min_BAR_five_percent = TX_min_BAR - five_percent
        TX_max_BAR_five_percent = TX_max_BAR + five_percent

        ' Value must lie within Minimum..Maximum, or NumericUpDown throws. The new limits are set
        ' first, and Value is then 0, or the nearer limit when 0 is outside the new range.
        PresetValue.Maximum = TX_max_BAR_five_percent
        PresetValue.Minimum = TX_min_BAR_five_percent
        PresetValue.Value = Math.Max(PresetValue.Minimum, Math.Min(PresetValue.Maximum, 0D))
    End Sub
    ''' <summary>
    ''' Any click on a profile cell's content marks the configuration as changed.
    ''' </summary>
    Private Sub DataGridProfile_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridProfile.CellContentClick
        ToolStripWarning.Visible = True
    End Sub
    ''' <summary>
    ''' Rebuilds the correction grid from the correction array through X_Y_Table1, styling both
    ''' columns alike. It is skipped while loading.
    ''' </summary>
    Sub Draw_X_Y_Grid1()
        If loading Then
        Else
            Dim result As System.Data.DataTable = X_Y_Table1()
            Grid.DataSource = result

            ' Change the color of the alternating rows.
            Grid.AlternatingRowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue

            Grid.Columns(0).Width = 250
            Grid.Columns(0).DefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
            Grid.Columns(0).DefaultCellStyle.BackColor = Color.White

            Grid.Columns(1).Width = 250
            Grid.Columns(1).DefaultCellStyle.BackColor = Color.White
            Grid.Columns(1).DefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
        End If
    End Sub
    ''' <summary>
    ''' Copies the display messages and alert options into their controls: seven message texts (0 to
    ''' 6), and eight alert flags and eight A and B combo choices (0 to 7). Trailing padding is
    ''' trimmed from the message texts. A stored value outside a combo's item count makes setting
    ''' SelectedIndex throw.
    ''' </summary>
    Private Sub SetAdvancedMessaging()
        If loading Then Exit Sub

        TextBoxmessage0.Text = DM600_config.display_message(0).TrimEnd()
        TextBoxmessage1.Text = DM600_config.display_message(1).TrimEnd()
        TextBoxmessage2.Text = DM600_config.display_message(2).TrimEnd()
        TextBoxmessage3.Text = DM600_config.display_message(3).TrimEnd()
        TextBoxmessage4.Text = DM600_config.display_message(4).TrimEnd()
        TextBoxmessage5.Text = DM600_config.display_message(5).TrimEnd()
        TextBoxmessage6.Text = DM600_config.display_message(6).TrimEnd()
        CheckBoxAlert0.Checked = DM600_config.display_alert(0)
        CheckBoxAlert1.Checked = DM600_config.display_alert(1)
        CheckBoxAlert2.Checked = DM600_config.display_alert(2)
        CheckBoxAlert3.Checked = DM600_config.display_alert(3)
        CheckBoxAlert4.Checked = DM600_config.display_alert(4)
        CheckBoxAlert5.Checked = DM600_config.display_alert(5)
        CheckBoxAlert6.Checked = DM600_config.display_alert(6)
        CheckBoxAlert7.Checked = DM600_config.display_alert(7)
        ComboBoxMsgA0.SelectedIndex = DM600_config.display_messageA_on(0)
        ComboBoxMsgA1.SelectedIndex = DM600_config.display_messageA_on(1)
        ComboBoxMsgA2.SelectedIndex = DM600_config.display_messageA_on(2)
        ComboBoxMsgA3.SelectedIndex = DM600_config.display_messageA_on(3)
        ComboBoxMsgA4.SelectedIndex = DM600_config.display_messageA_on(4)
        ComboBoxMsgA5.SelectedIndex = DM600_config.display_messageA_on(5)
        ComboBoxMsgA6.SelectedIndex = DM600_config.display_messageA_on(6)
        ComboBoxMsgA7.SelectedIndex = DM600_config.display_messageA_on(7)
        ComboBoxMsgB0.SelectedIndex = DM600_config.display_messageB_on(0)
        ComboBoxMsgB1.SelectedIndex = DM600_config.display_messageB_on(1)
        ComboBoxMsgB2.SelectedIndex = DM600_config.display_messageB_on(2)
        ComboBoxMsgB3.SelectedIndex = DM600_config.display_messageB_on(3)
        ComboBoxMsgB4.SelectedIndex = DM600_config.display_messageB_on(4)
        ComboBoxMsgB5.SelectedIndex = DM600_config.display_messageB_on(5)
        ComboBoxMsgB6.SelectedIndex = DM600_config.display_messageB_on(6)
        ComboBoxMsgB7.SelectedIndex = DM600_config.display_messageB_on(7)
    End Sub
#Region "Grid"
    ''' <summary>
    ''' Checks correction-grid edits before they are committed. Setting e.Cancel keeps the user in
    ''' the cell until a valid value is entered.
    ''' </summary>
    Private Sub Grid_CellValidating(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles Grid.CellValidating
        If (e.ColumnIndex = 0) Then
            ' Whether the range check runs depends on the grid's current row, not e.RowIndex. So
            ' in column 0, the first row only has to be numeric, and later rows must also fall
            ' within the relaxed transmitter limits.
            Dim currentCell As Point = Grid.CurrentCellAddress
            Dim cellRow As Integer = currentCell.Y
            If Not IsNumeric(e.FormattedValue) Then
                MessageBox.Show("Value must be numeric")
                e.Cancel = True
            Else
                Grid.Rows(e.RowIndex).ErrorText = Nothing
                Dim Last_point_out As Decimal
                Dim Last_point_in As Decimal
                If cellRow > 0 Then
                    Last_point_out = Grid.Rows(cellRow - 1).Cells(1).Value
                    Last_point_in = e.FormattedValue
                    If (e.FormattedValue > TX_max_BAR_five_percent) Or (e.FormattedValue < TX_min_BAR_five_percent) Then
                        MessageBox.Show("Value must be between " & TX_min_BAR_five_percent & " and " & TX_max_BAR_five_percent)
                        e.Cancel = True
                    Else
                        Grid.Rows(e.RowIndex).ErrorText = Nothing

                    End If
                End If
            End If
        ElseIf e.ColumnIndex = 1 Then
            If Not IsNumeric(e.FormattedValue) Then
                MessageBox.Show("Value must be numeric")
                e.Cancel = True
            Else
                Grid.Rows(e.RowIndex).ErrorText = Nothing
                ' the pressure entered into the grid cannot be outside the TX range

                If (e.FormattedValue > TX_max_BAR_five_percent) Or (e.FormattedValue < TX_min_BAR_five_percent) Then
                    MessageBox.Show("Value must be between " & TX_min_BAR_five_percent & " and " & TX_max_BAR_five_percent)
                    e.Cancel = True
                Else
                    Grid.Rows(e.RowIndex).ErrorText = Nothing
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds one row per correction segment from the interleaved array. Because Xinc rises with
    ''' Yinc, row n reads indices 2n+2 and 2n+3, so row 0 uses 2 and 3, and row 1 uses 4 and 5.
    ''' </summary>
    Function X_Y_Table1() As System.Data.DataTable
        Dim Xinc As Byte
        Dim Yinc As Byte

        Dim dt As New System.Data.DataTable

        Xinc = 0
        dt.Columns.Add("Uncorrected TX Pressure bar", GetType(Decimal))
        dt.Columns.Add("Cal Point Pressure bar", GetType(Decimal))

        ' The bookend pairs at indices 0 and 1 and after the last segment are never shown. The
        ' text values are converted back to Decimal by the typed columns.
        For Yinc = 0 To DM6x0PM_CORRECTION.segments_correction - 1
            dt.Rows.Add(Format$(DM6x0PM_CORRECTION.calibration_correction(Yinc + 2 + Xinc), "###0.000"), Format$(DM6x0PM_CORRECTION.calibration_correction(Yinc + 3 + Xinc), "####0.000"))
            Xinc = Xinc + 1
        Next Yinc


        Return dt


    End Function
    ''' <summary>
    ''' Resets the correction array to a straight line: each segment's even (pressure) and odd
    ''' (percent) slots get the same value. It then redraws both grids.
    ''' </summary>
    Private Sub update_segments()
        ' Here segments counts the gaps between points and is the divisor, so segments_correction
        ' must be at least 2.
        Dim segments As Integer = DM6x0PM_CORRECTION.segments_correction - 1
        Dim Yinc As Byte = 2
        Dim Input_Pressure_range As Decimal
        ' The span comes from the raw floats, while TX_min_BAR is the copy rounded to three
        ' decimals.
        Input_Pressure_range = DM600_config.floats(14) - DM600_config.floats(13)
        Dim d As Decimal = Input_Pressure_range

        'initialise segment defaults

        DM6x0PM_CORRECTION.calibration_correction(0) = TX_min_BAR_five_percent 'pressure data
        ' Indices 0 and 1 hold the lower relaxed limit below the first real point.
        DM6x0PM_CORRECTION.calibration_correction(1) = TX_min_BAR_five_percent ' percent data
        ' Example: a range of 0 to 10 bar and segments_correction of 6 give a step of 2. That puts
        ' the points 0, 2, 4, 6, 8 and 10 in index pairs 2 to 13, so the last point lands exactly
        ' on TX_max_BAR.
        For Xinc As Integer = 0 To DM6x0PM_CORRECTION.segments_correction - 1
            'pressure is in even positions
            DM6x0PM_CORRECTION.calibration_correction(Yinc) = TX_min_BAR + Input_Pressure_range / segments * Xinc
            ' percent in odd positions
            DM6x0PM_CORRECTION.calibration_correction(Yinc + 1) = TX_min_BAR + Input_Pressure_range / segments * Xinc
            ' Yinc is a Byte, so it overflows once 2 plus twice segments_correction passes 255.
            ' This caps segments_correction at 126.
            Yinc = Yinc + 2
        Next Xinc
        ' After the loop, Yinc points just past the last real pair, and the upper relaxed limit is
        ' stored there. The array therefore needs 2 times segments_correction plus 4 entries.
        DM6x0PM_CORRECTION.calibration_correction(Yinc) = TX_max_BAR_five_percent ' pressure data
        DM6x0PM_CORRECTION.calibration_correction(Yinc + 1) = TX_max_BAR_five_percent ' percent data
        Draw_X_Y_Grid_Profile()
        Draw_X_Y_Grid1()
    End Sub

#End Region
#Region "Active Sample"
    ''' <summary>
    ''' Reads one process sample from the device and shows it. It then offers to write the raw
    ''' pressure into the selected column 0 cell of the correction grid and moves the selection one
    ''' row down. Timer1 is paused during the device read.
    ''' </summary>
    Private Sub CalSample_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalSample.Click
        If loading Then Exit Sub

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        ' Any run-time error from here jumps to error1, which restarts Timer1, restores the cursor and reports the error.
        On Error GoTo error1
        Dim ft_error1 As FT_ERRORS = FT_ERRORS.FT_OK

        Me.Cursor = Cursors.WaitCursor

        ' On success DATA holds the sample: 0 is the pressure count, 1 the raw pressure, 2 the
        ' pressure, 3 the display value, 4 the temperature count, 5 the temperature in Celsius, 6
        ' and 7 the relay states, and 10 the average pressure.
        ft_error1 = Command_READ_SMART_DISPLAY_PROCESS(dserial, 0)

        If ft_error1 = FT_ERRORS.FT_OK Then
            PressureCount.Text = Format$(DM600_PROCESS_DATA.DATA(0), "###0.0") ' Pressure count IADC (0-4095)
            RawPressure.Text = Format$(DM600_PROCESS_DATA.DATA(1), "###0.000") & " bar" & "   " ' pressure 
            Pressure.Text = Format$(DM600_PROCESS_DATA.DATA(2), "###0.000") & " bar" & "   " ' pressure 

            If temperature_units = 0 Then  ' Celcius
                Temperature.Text = Format$(DM600_PROCESS_DATA.DATA(5), "###0.0") & " Deg C" & "   "
            Else ' Ferinheight
                ' Celsius is converted with F = 32 + 1.8 × C, so 25 becomes 77.0 Deg F.
                Temperature.Text = Format$(32 + DM600_PROCESS_DATA.DATA(5) * 1.8, "###0.0") & " Deg F"
            End If
            temperature_count.Text = Format$(DM600_PROCESS_DATA.DATA(4), "###0.0") 'temperature count

            ' DM600_config.int(10), set by cboDecimalPlaces, picks the digits: values 2 to 5 give
            ' that many decimals, and any other value gives one.
            If DM600_config.int(10) = 5 Then
                Display_PV.Text = Format$(DM600_PROCESS_DATA.DATA(3), "###0.00000") & " " & smart_display_tag_manifest.log_unit_string.TrimEnd()
                AvgPressure.Text = Format$(DM600_PROCESS_DATA.DATA(10), "###0.00000") & " " & pressure_units_string
            Else
                If DM600_config.int(10) = 4 Then
                    Display_PV.Text = Format$(DM600_PROCESS_DATA.DATA(3), "###0.0000") & " " & smart_display_tag_manifest.log_unit_string.TrimEnd()
                    AvgPressure.Text = Format$(DM600_PROCESS_DATA.DATA(10), "###0.0000") & " " & pressure_units_string
                Else
                    If DM600_config.int(10) = 3 Then
                        Display_PV.Text = Format$(DM600_PROCESS_DATA.DATA(3), "###0.000") & " " & smart_display_tag_manifest.log_unit_string.TrimEnd()
                        AvgPressure.Text = Format$(DM600_PROCESS_DATA.DATA(10), "###0.000") & " " & pressure_units_string
                    Else
                        If DM600_config.int(10) = 2 Then
                            Display_PV.Text = Format$(DM600_PROCESS_DATA.DATA(3), "###0.00") & " " & smart_display_tag_manifest.log_unit_string.TrimEnd()
                            AvgPressure.Text = Format$(DM600_PROCESS_DATA.DATA(10), "###0.00") & " " & pressure_units_string
                        Else
                            Display_PV.Text = Format$(DM600_PROCESS_DATA.DATA(3), "###0.0") & " " & smart_display_tag_manifest.log_unit_string.TrimEnd()
                            AvgPressure.Text = Format$(DM600_PROCESS_DATA.DATA(10), "###0.0") & " " & pressure_units_string
                        End If
                    End If
                End If
            End If

            If DM600_PROCESS_DATA.DATA(6) = 0 Then
                RelayA.Text = "Off" 'relayA on off
            Else
                RelayA.Text = "On"
            End If
            If DM600_PROCESS_DATA.DATA(7) = 0 Then
                RelayB.Text = "Off" 'relayb on off
            Else
                RelayB.Text = "On"
            End If
        End If
        ActiveSamplePanel.Visible = True
        Me.Cursor = Cursors.Default
        ' The grid must have at least two rows here, or the error handler takes over. Timer1
        ' restarts before the user is prompted.
        Grid.Rows(1).Selected = True
        Timer1.Enabled = True

        Me.Cursor = Cursors.Default


        Dim thispoint As Point = Grid.CurrentCellAddress

        Dim nextcellcolumn As Integer
        Dim nextcellrow As Integer

        nextcellcolumn = thispoint.X
        ' The next row is clamped so the selection stays on the last row at the end of the grid.
        nextcellrow = thispoint.Y + 1
        If nextcellrow > Grid.RowCount - 1 Then
            nextcellrow = Grid.RowCount - 1

        End If
        If nextcellcolumn = 0 Then
            Dim Msgboxmessage As String = "Do you want to accept sample ?"
            If MsgBox(Msgboxmessage, MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                ActiveSamplePanel.Visible = False
                ' Only the raw, uncorrected pressure (DATA(1)) is stored, matching column 0's
                ' uncorrected heading. The write routine is then called directly with 1 as sender.
                Grid.CurrentCell.Value = Format$(DM600_PROCESS_DATA.DATA(1), "####0.000")
                Me.Refresh()
                Call ToolStripButtonWrite_Click(1, Nothing)
            End If
        Else
            MessageBox.Show("Please select a input signal cell")
        End If
        ActiveSamplePanel.Visible = False
        Grid.CurrentCell = Grid.Item(0, nextcellrow)

        ' Exit Sub keeps the success path from falling into the error handler.
        Exit Sub
error1:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        MessageBox.Show("Sample failed: " & Err.Description)
    End Sub
    ''' <summary>
    ''' Stores the chosen index in int(10), which the sample display reads as its decimal count. It
    ''' then recalculates the ranges and redraws the profile and section grids, sorting ranged
    ''' values 1 to 7 in between.
    ''' </summary>
    Private Sub cboDecimalPlaces_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDecimalPlaces.SelectedIndexChanged
        Dim i As Byte
        If loading Then Exit Sub
        ' Note: This parameter is not written to the display until WriteSmartDisplayConfig is executed.
        DM600_config.int(10) = cboDecimalPlaces.SelectedIndex
        set_display_range()


        Call scale_ranges()
        InputRangedValuesFromSensor()
        Draw_X_Y_Grid_Profile()
        For i = 1 To 7
            SortRangedValues(i)
        Next

        Draw_X_Y_Grid_Sections()
        ToolStripWarning.Visible = True

    End Sub

    ''' <summary>
    ''' The new low display value goes into both scale_min_PV and floats(2), the slot
    ''' decode_TX_Model reads it from. The preset and offset handlers are then run directly so they
    ''' pick up the changed scale.
    ''' </summary>
    Private Sub lo_display_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lo_display.ValueChanged
        If loading Then Exit Sub
        Dim i As Integer


        ToolStripWarning.Visible = True
        scale_min_PV = lo_display.Value
        DM600_config.floats(2) = scale_min_PV
        scale_ranges()
        InputRangedValuesFromSensor()
        ' Note: This parameter is not written to the display until WriteSmartDisplayConfig is executed.
        PresetValue_ValueChanged(sender, New System.EventArgs())
        offset_setpoint_value_ValueChanged(sender, New System.EventArgs())
        For i = 1 To 7
            SortRangedValues(i)

        Next
    End Sub
    ''' <summary>
    ''' Same as lo_display_ValueChanged, but for the high end, stored in scale_max_PV and floats(3).
    ''' </summary>
    Private Sub High_display_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles High_display.ValueChanged
        If loading Then Exit Sub
        ToolStripWarning.Visible = True
        scale_max_PV = High_display.Value
        DM600_config.floats(3) = scale_max_PV
        scale_ranges()
        InputRangedValuesFromSensor()

        ' Note: This parameter is not written to the display until WriteSmartDisplayConfig is executed.
        PresetValue_ValueChanged(sender, New System.EventArgs())
        offset_setpoint_value_ValueChanged(sender, New System.EventArgs())

        Dim i As Integer
        For i = 1 To 7
            SortRangedValues(i)

        Next
    End Sub
    ''' <summary>
    ''' Stores the unit choice in int(2), then rescales and rebuilds the profile grid and the
    ''' section table. The table is rebuilt before its grid is drawn.
    ''' </summary>
    Private Sub cboSelectUnits_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSelectUnits.SelectedIndexChanged
        If loading Then Exit Sub
        Dim i As Integer
        DM600_config.int(2) = cboSelectUnits.SelectedIndex

        scale_to_units()
        set_display_range()


        scale_ranges()
        InputRangedValuesFromSensor()
        Draw_X_Y_Grid_Profile()

        X_Y_Table_sections()

        Draw_X_Y_Grid_Sections()
        For i = 1 To 7
            SortRangedValues(i)
        Next


    End Sub
#End Region
#Region "Profile"
    Private Sub DataGridProfile_RowPostPaint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DataGridProfile.RowPostPaint
        Using b As SolidBrush = New SolidBrush(DataGridProfile.RowHeadersDefaultCellStyle.ForeColor)
            ' 1.ToString binds before +, giving "1", and VB's + then adds it numerically to
            ' RowIndex. So the first row is labelled 1, drawn 20 and 4 pixels into the row.
            e.Graphics.DrawString((e.RowIndex + 1.ToString(System.Globalization.CultureInfo.CurrentUICulture)), DataGridProfile.DefaultCellStyle.Font, b, e.RowBounds.Location.X + 20, e.RowBounds.Location.Y + 4)
        End Using
    End Sub
    ''' <summary>
    ''' Stores the temperature unit index in int(8) and keeps its item text as the unit label.
    ''' </summary>
    Private Sub temperatureunits_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles temperatureunits.SelectedIndexChanged
        If loading Then Exit Sub
        ' Note: This parameter is not written to the display until WriteSmartDisplayConfig is executed.
        DM600_config.int(8) = temperatureunits.SelectedIndex
        temperature_units_string = temperatureunits.SelectedItem.ToString
        ToolStripWarning.Visible = True

    End Sub
    ''' <summary>
    ''' Stores the chosen display variable index in int(0).
    ''' </summary>
    Private Sub DisplayVariables_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisplayVariables.SelectedIndexChanged
        If loading Then Exit Sub
        ' Note: This parameter is not written to the display until WriteSmartDisplayConfig is executed.
        DM600_config.int(0) = DisplayVariables.SelectedIndex
        ToolStripWarning.Visible = True
    End Sub
#End Region


    ''' <summary>
    ''' This handler has no loading check, so it also runs while loading. Index 0 hides the relay A
    ''' settings panel, and any other index shows it. Both relay diagrams are then redrawn.
    ''' </summary>
    Private Sub cboRelayA_Action_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboRelayA_Action.SelectedIndexChanged
        If cboRelayA_Action.SelectedIndex = 0 Then
            PanelArelay.Visible = False
        Else
            PanelArelay.Visible = True
        End If

        check_range_config()
        'here because may create a silent error if note updated
        ToolStripWarning.Visible = True
        changediagramsrlya()
        changediagramsrlyb()
    End Sub
End Class
