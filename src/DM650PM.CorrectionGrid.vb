' Handles part of a pressure display configuration form. It copies stored message settings into
' controls and keeps a two-column correction table in step with the
' DM6x0PM_CORRECTION.calibration_correction array. It also turns range, unit and decimal edits
' into rescaling and redraw calls. The array holds value pairs: indices 0 and 1 take the lower
' five-percent limit, each table row fills the next pair, and the pair after the last row takes
' the upper limit, so X_Y_Table1, update_segments and Grid_CellValueChanged must share that
' layout. Most device handlers stop Timer1 and show a wait cursor around commands on dserial, then
' restore both, and most handlers return at once while the shared loading flag is True.
Imports System.Management.Instrumentation
Imports System.Globalization
Imports System.Net.Mail
Imports SysaRex.Smart_Display_comms
Imports System.Security
Imports System.Convert
Imports System.Resources
Imports System.Runtime.InteropServices


Partial Public Class DM650PM
    Inherits System.Windows.Forms.Form


#Region "Global Variables"

#End Region


#Region " Advanced Messaging"

    Private Sub SetAdvancedMessaging()

        ' Skipped while the form is being populated, so the controls are not overwritten part way
        ' through a load.
        If loading = True Then Exit Sub

        ' put messages onto form 

        TextBoxmessage0.Text = DM600_config.display_message(0).TrimEnd
        ' Seven message text boxes are filled here (indices 0 to 6), while the alert check boxes
        ' and both combo box sets below cover indices 0 to 7.
        TextBoxmessage1.Text = DM600_config.display_message(1).TrimEnd
        TextBoxmessage2.Text = DM600_config.display_message(2).TrimEnd
        TextBoxmessage3.Text = DM600_config.display_message(3).TrimEnd
        TextBoxmessage4.Text = DM600_config.display_message(4).TrimEnd
        TextBoxmessage5.Text = DM600_config.display_message(5).TrimEnd
        TextBoxmessage6.Text = DM600_config.display_message(6).TrimEnd

        CheckBoxAlert0.Checked = DM600_config.display_alert(0)
        CheckBoxAlert1.Checked = DM600_config.display_alert(1)
        CheckBoxAlert2.Checked = DM600_config.display_alert(2)
        CheckBoxAlert3.Checked = DM600_config.display_alert(3)
        CheckBoxAlert4.Checked = DM600_config.display_alert(4)
        CheckBoxAlert5.Checked = DM600_config.display_alert(5)
        CheckBoxAlert6.Checked = DM600_config.display_alert(6)
        CheckBoxAlert7.Checked = DM600_config.display_alert(7)

        ' The stored value is used directly as the list position; a value outside the combo box's
        ' item range makes SelectedIndex throw ArgumentOutOfRangeException.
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

#End Region

#Region "X-Y Table"

    ''' <summary>
    ''' Runs before an edited cell is committed; setting e.Cancel keeps the user in the cell until
    ''' the value passes. The two columns are checked separately against TX_min_BAR_five_percent and
    ''' TX_max_BAR_five_percent.
    ''' </summary>
    Private Sub Grid_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles Grid.CellValidating

        Dim rowIdx As Integer
        Dim previousAVGPressure As Decimal
        Dim Pressure As Decimal

        If e.ColumnIndex = 0 Then    ' Uncorrected TX Pressure bar column

            ' The row is taken from the grid's current cell, not from e.RowIndex.
            rowIdx = Grid.CurrentCellAddress.Y

            If Not IsNumeric(e.FormattedValue) Then
                MessageBox.Show("Value must be numeric")
                e.Cancel = True
            Else
                Grid.Rows(e.RowIndex).ErrorText = Nothing

                ' For column 0 the range check only applies when the current row is not the first
                ' one; on the first row only the numeric test is made.
                If rowIdx > 0 Then
                    previousAVGPressure = Grid.Rows(rowIdx - 1).Cells(1).Value

                    Pressure = e.FormattedValue
                    ' FormattedValue is an Object, so this comparison is late bound. For example,
                    ' with limits of -0.5 and 10.5, typing 11 shows the message and cancels the
                    ' edit.
                    If e.FormattedValue > TX_max_BAR_five_percent Or e.FormattedValue < TX_min_BAR_five_percent Then
                        MessageBox.Show("Value must be between " & TX_min_BAR_five_percent & " and " & TX_max_BAR_five_percent)
                        e.Cancel = True
                    Else
                        Grid.Rows(e.RowIndex).ErrorText = Nothing
                    End If
                End If
            End If
            ' end row one check

        End If  'e.colindex

        If e.ColumnIndex = 1 Then   ' channel 41 column

            If Not IsNumeric(e.FormattedValue) Then
                MessageBox.Show("Value must be numeric")
                e.Cancel = True
            Else
                Grid.Rows(e.RowIndex).ErrorText = Nothing
                ' Unlike column 0, column 1 is range checked on every row, including the first.
                If e.FormattedValue > TX_max_BAR_five_percent Or e.FormattedValue < TX_min_BAR_five_percent Then
                    MessageBox.Show("Value must be between " & TX_min_BAR_five_percent & " and " & TX_max_BAR_five_percent)
                    e.Cancel = True
                    Exit Sub
                Else
                    Grid.Rows(e.RowIndex).ErrorText = Nothing
                End If
            End If
        End If
        ' channel 41 column end


    End Sub


    ''' <summary>
    ''' Builds the table bound to the correction grid from the array, one row per segment, skipping
    ''' the lower limit pair at indices 0 and 1.
    ''' </summary>
    Public Function X_Y_Table1() As DataTable

        Dim count As Byte
        Dim i As Byte

        Dim Termsdt As New DataTable
        count = 0

        Termsdt.Columns.Add("Uncorrected TX Pressure bar", GetType(Decimal))
        Termsdt.Columns.Add("Cal Point Pressure bar", GetType(Decimal))

        For i = 0 To DM6x0PM_CORRECTION.segments_correction - 1

            ' count rises by one each pass while i also rises, so the indices work out to 2 + 2i
            ' and 3 + 2i: row 0 reads 2 and 3, row 1 reads 4 and 5, row 2 reads 6 and 7. Format$
            ' rounds each value to three decimals, and the resulting string is converted back to
            ' Decimal by the column type.
            Termsdt.Rows.Add(Format$(DM6x0PM_CORRECTION.calibration_correction(i + 2 + count), "###0.000"), Format$(DM6x0PM_CORRECTION.calibration_correction(i + 3 + count), "####0.000"))
            count = count + 1
        Next i

        Return Termsdt

    End Function

    ''' <summary>
    ''' Resets the correction array to an even straight line, where each input equals its output,
    ''' and then redraws both grids.
    ''' </summary>
    Private Sub update_segments()
        ' populates default segments on x-y table

        Dim segments As Integer
        Dim segment_value, segments_max_min As Decimal
        Dim i As Byte
        Dim j As Integer

        ' segments is the number of gaps between points, one less than the number of points.
        segments = DM6x0PM_CORRECTION.segments_correction - 1

        ' Span between the two stored configuration values.
        segment_value = DM600_config.floats(14) - DM600_config.floats(13)
        segments_max_min = segment_value

        i = 2

        DM6x0PM_CORRECTION.calibration_correction(0) = TX_min_BAR_five_percent
        DM6x0PM_CORRECTION.calibration_correction(1) = TX_min_BAR_five_percent

        ' Each point gets the same value in both halves of its pair. For example, with five
        ' points, a span of 10 and TX_min_BAR of 0, the step is 10 / 4 = 2.5 and the points are 0,
        ' 2.5, 5, 7.5 and 10, stored at indices 2 to 11.
        For j = 0 To DM6x0PM_CORRECTION.segments_correction - 1
            DM6x0PM_CORRECTION.calibration_correction(i) = TX_min_BAR + (segment_value / segments) * j
            DM6x0PM_CORRECTION.calibration_correction(i + 1) = TX_min_BAR + (segment_value / segments) * j
            i = i + 2
        Next

        ' After the loop i points just past the last segment pair (index 12 in the five-point
        ' example), where the upper limit pair goes.
        DM6x0PM_CORRECTION.calibration_correction(i) = TX_max_BAR_five_percent
        DM6x0PM_CORRECTION.calibration_correction(i + 1) = TX_max_BAR_five_percent


        ' The grids are redrawn from the array just written, so the array must be complete before
        ' these calls.
        Draw_X_Y_Grid_Profile()
        Draw_X_Y_Grid1()

    End Sub

    ''' <summary>
    ''' Reads live process values from the device and shows them. If the user accepts, it puts the
    ''' raw pressure into the selected input cell and runs the write handler, then steps down the
    ''' input column.
    ''' </summary>
    Private Sub CalSample_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalSample.Click
        ' apply calibration offset on Uncorrected TX pressure when calibrate button is pressed
        Dim Question1 As String
        Dim Grid_Column, Grid_Row As Integer
        Dim nextRowIdx As Integer
        ' Nothing is sent while the form is loading or when no device has been read.
        If loading = True Then Exit Sub

        If valid_device_connected = False Then
            MessageBox.Show("No device connected or connected device not read")
            Exit Sub
        End If

        Timer1.Enabled = False

        Me.Cursor = Cursors.WaitCursor
        ' From here any runtime error, including the grid steps further down, jumps to the handler
        ' that reports a communication error and restores the timer, cursor and panel.
        On Error GoTo Error_in_communication

        Me.Cursor = Cursors.WaitCursor

        Dim status As FT_ERRORS
        status = Command_READ_SMART_DISPLAY_PROCESS(dserial, 0)

        ' If the read fails, the error is reported and no sample is offered.
        If status = FT_ERRORS.FT_OK Then
            ' set pressure on screen and temperature on screen
            PressureCount.Text = Format$(DM600_PROCESS_DATA.DATA(0), "###0.0")
            ' DATA(1) is the raw pressure and DATA(2) the pressure shown beside it; DATA(1) is the
            ' value later offered as the sample.
            RawPressure.Text = Format(DM600_PROCESS_DATA.DATA(1), "###0.000") & " bar   "
            Pressure.Text = Format(DM600_PROCESS_DATA.DATA(2), "###0.000") & " bar   "

            If temperature_units = 0 Then
                Temperature.Text = Format$(DM600_PROCESS_DATA.DATA(5), "###0.0") & " Deg C   "
            Else
                ' Converts Celsius to Fahrenheit: for example 20 gives 32 + 20 * 1.8 = 68.0.
                Temperature.Text = Format$(32 + ToDouble(DM600_PROCESS_DATA.DATA(5)) * 1.8, "###0.0") & " Deg F"
            End If

            temperature_count.Text = Format$(DM600_PROCESS_DATA.DATA(4), "###0.0")

            ' Any non-zero value in DATA(6) is shown as On.
            If DM600_PROCESS_DATA.DATA(6) = 0 Then
                Relay.Text = "Off"
            Else
                Relay.Text = "On"
            End If

        Else
            MsgBox("Error reading process data")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' complete update readings displayed

        ActiveSamplePanel.Visible = True
        Me.Cursor = Cursors.Default

        ' This highlights row 1, but the cell used below comes from CurrentCellAddress, which this
        ' line does not move.
        Grid.Rows(1).Selected = True
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        ' first check what cell is selected and where move cursor within grid
        Grid_Column = Grid.CurrentCellAddress.X
        Grid_Row = Grid.CurrentCellAddress.Y

        nextRowIdx = Grid_Row + 1

        ' Clamps to the last row, so pressing the button on the bottom row leaves the cursor
        ' there. For example, with five rows, current row 2 moves to 3, while row 4 stays at 4.
        If nextRowIdx > Grid.RowCount - 1 Then nextRowIdx = Grid.RowCount - 1

        If Grid_Column = 0 Then
            Question1 = "Do you want to accept sample ?"
            If MsgBox(Question1, MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                ActiveSamplePanel.Visible = False
                ' update cal point offset later save the value to cell of column 
                Grid.CurrentCell.Value = Format$(DM600_PROCESS_DATA.DATA(1), "####0.000")
                Me.Refresh()

                ' Runs the same handler as the write toolbar button, passing 1 as the sender.
                Call ToolStripButtonWrite_Click(1, Nothing)
            End If
        Else
            MessageBox.Show("Please select a input signal cell")
        End If

        ActiveSamplePanel.Visible = False

        ' Always moves to column 0 of the next row, so repeated presses step down the input column
        ' one sample at a time.
        Grid.CurrentCell = Grid(0, nextRowIdx)
        Exit Sub

' Reached only through On Error; it restores the state changed at the start of the routine.
Error_in_communication:
        MsgBox("Error in communication")
        ActiveSamplePanel.Visible = False
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it runs only where it is attached elsewhere with AddHandler. It
    ''' shows a message and leaves the event arguments unchanged.
    ''' </summary>
    Private Sub DataGridRange_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs)
        MessageBox.Show("Please ensure you have entered a valid value")
        Exit Sub

    End Sub

    Private Sub ConverterBarPressure_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConverterBarPressure.ValueChanged
        ' Converts bar to psi: 2 bar becomes 29.0076 psi. Setting the psi box raises its own
        ' ValueChanged, which writes back to this box. NumericUpDown raises ValueChanged only when
        ' the value changes, so the exchange settles, and a value beyond the box's Minimum or
        ' Maximum throws.
        ConvertPsiPressure.Value = ToDouble(ConverterBarPressure.Value) * 14.5038
    End Sub

    Private Sub ConvertPsiPressure_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConvertPsiPressure.ValueChanged
        If loading = True Then Exit Sub
        ' Only this direction is guarded by loading, so during a load a change to the bar box
        ' still updates the psi box.
        ConverterBarPressure.Value = ConvertPsiPressure.Value / 14.5038
    End Sub

#End Region

#Region "Cliping"

    ''' <summary>
    ''' Stores the chosen number of decimal places and rebuilds every range that depends on it.
    ''' </summary>
    Private Sub cboDecimalPlaces_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDecimalPlaces.SelectedIndexChanged
        If loading = True Then Exit Sub
        DM600_config.int(10) = cboDecimalPlaces.SelectedIndex

        ' decimalChange is shared state, True only for the two calls in between, so they can tell
        ' a decimal place change from other rescaling.
        decimalChange = True
        set_display_range()
        InputRangedValuesFromSensor()
        decimalChange = False

        Draw_X_Y_Grid_Profile()

        ' Outputs 1 to 7 are re-sorted after the ranges are rebuilt, as in the other range
        ' handlers.
        For selected_output As Integer = 1 To 7
            SortRangedValues(selected_output)           ' a - output displayed
        Next selected_output

        Draw_X_Y_Grid_Sections()

        ToolStripWarning.Visible = True

    End Sub

    Private Sub lo_display_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lo_display.ValueChanged
        If loading = True Then Exit Sub
        ToolStripWarning.Visible = True
        ' The new low display value goes to both the working variable and floats(2) before
        ' scale_ranges, which runs ahead of the sensor range and sort steps.
        scale_min_PV = lo_display.Value
        DM600_config.floats(2) = scale_min_PV
        scale_ranges()
        InputRangedValuesFromSensor()
        For selected_output As Integer = 1 To 7
            SortRangedValues(selected_output)           ' a - output displayed
        Next selected_output
    End Sub

    Private Sub High_display_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles High_display.ValueChanged
        If loading = True Then Exit Sub
        ToolStripWarning.Visible = True
        ' Same order as the low value handler, with the high value stored in floats(3).
        scale_max_PV = High_display.Value
        DM600_config.floats(3) = scale_max_PV
        scale_ranges()
        InputRangedValuesFromSensor()
        For selected_output As Integer = 1 To 7
            SortRangedValues(selected_output)           ' a - output displayed
        Next selected_output
    End Sub

    Private Sub cboSelectUnits_BackColorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSelectUnits.BackColorChanged

    End Sub

    Private Sub cboSelectUnits_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSelectUnits.SelectedIndexChanged
        If loading = True Then Exit Sub
        ' convert units to bar metric do calculation to convert and back convert when result is displayed and load back DM600_config value
        DM600_config.int(2) = cboSelectUnits.SelectedIndex
        scale_to_units()
        scale_ranges()
        InputRangedValuesFromSensor() ' take span and add 20 percent
        Draw_X_Y_Grid_Profile()
        X_Y_Table_sections()
        Draw_X_Y_Grid_Sections()
        For selected_output As Integer = 1 To 7
            SortRangedValues(selected_output)           ' a - output displayed
        Next selected_output

    End Sub

    Private Sub DataGridProfile_RowPostPaint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DataGridProfile.RowPostPaint
        ' numbers the rows
        'This procedures handles the RowPostPaint event and draws the header number 
        'in the RowPostPaint event handler using the RowBounds
        Using b As SolidBrush = New SolidBrush(DataGridProfile.RowHeadersDefaultCellStyle.ForeColor)
            ' 1.ToString gives the string "1", and adding it to the Integer row index is a
            ' late-bound numeric addition, so row index 4 draws "5". The text is placed 20 pixels
            ' right and 4 pixels down from the row's top-left corner.
            e.Graphics.DrawString((e.RowIndex + 1.ToString(CultureInfo.CurrentUICulture)), DataGridProfile.DefaultCellStyle.Font, b, _
                                                            e.RowBounds.Location.X + 20, e.RowBounds.Location.Y + 4)
        End Using
    End Sub

#End Region


    Private Sub temperatureunits_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles temperatureunits.SelectedIndexChanged
        If loading = True Then Exit Sub
        ' Stores both the index and the displayed text of the temperature unit choice.
        DM600_config.int(8) = temperatureunits.SelectedIndex
        temperature_units_string = temperatureunits.SelectedItem.ToString
        ToolStripWarning.Visible = True
    End Sub

#Region "Units"

    Private Sub PV_units_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PV_units.GotFocus
        If loading = True Then Exit Sub
        ' Trims stray spaces as soon as the box is entered.
        PV_units.Text = PV_units.Text.Trim
    End Sub

    Private Sub PV_units_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PV_units.TextChanged
        If loading = True Then Exit Sub
        ' Runs on every keystroke. Each edit is cleaned, stored in DM600_config.relay_b_title, and
        ' redrawn in both the profile and section grids.
        pressure_units_string = Clean_string(PV_units.Text)
        DM600_config.relay_b_title = pressure_units_string
        Draw_X_Y_Grid_Profile()
        X_Y_Table_sections()
        Draw_X_Y_Grid_Sections()

        ToolStripWarning.Visible = True

    End Sub

#End Region

    ''' <summary>
    ''' Rebuilds the whole correction array from the grid after any cell change, using the same pair
    ''' layout as X_Y_Table1.
    ''' </summary>
    Private Sub Grid_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid.CellValueChanged
        ' to account for spikes and changes when flow is present to account for no flow value shift and span shift
        ' need to ramp up pressure between readings equal lengths have function to display profile need to display graph
        If loading = True Then Exit Sub
        Dim col_num, row_num As Integer
        Dim i As Integer
        Dim term1, term2 As Decimal
        Dim count As Byte
        Dim Row, col As Integer

        ' Indices 0 to 13 are zeroed first, so slots past the new upper limit pair do not keep
        ' older values within that range.
        For i = 0 To 13
            DM6x0PM_CORRECTION.calibration_correction(i) = 0
        Next

        count = 0

        DM6x0PM_CORRECTION.calibration_correction(0) = TX_min_BAR_five_percent
        DM6x0PM_CORRECTION.calibration_correction(1) = TX_min_BAR_five_percent

        For Row = 0 To DM6x0PM_CORRECTION.segments_correction - 1

            ' Both cells of every row are converted to Decimal, so each row up to
            ' segments_correction must hold a numeric value.
            term1 = Grid.Rows(Row).Cells(0).Value
            term2 = Grid.Rows(Row).Cells(1).Value

            ' count rises by two each row, so row 0 fills indices 2 and 3, row 1 fills 4 and 5,
            ' and so on.
            DM6x0PM_CORRECTION.calibration_correction(count + 2) = term1
            DM6x0PM_CORRECTION.calibration_correction(count + 3) = term2
            count = count + 2
        Next

        ' The upper limit pair follows straight after the last row.
        DM6x0PM_CORRECTION.calibration_correction(count + 2) = TX_max_BAR_five_percent
        DM6x0PM_CORRECTION.calibration_correction(count + 3) = TX_max_BAR_five_percent

    End Sub

    ''' <summary>
    ''' Asks for confirmation and then sends the clear command to the device.
    ''' </summary>
    Private Sub clrMaxMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clrMaxMin.Click
        Dim status As FT_ERRORS

        ' MessageBox.Show returns a DialogResult, stored here as its integer value and compared
        ' against the enum below.
        Dim result As Integer = MessageBox.Show("Are you sure you wish to clear Max / Min? (Note - Please allow 10 seconds update period  before reading cleared Max/Min values.)", "Clear Max / Min", MessageBoxButtons.YesNo)

        If result = DialogResult.No Then Return
        If result = DialogResult.Yes Then

            On Error GoTo Error_in_communication
            Timer1.Enabled = False
            Me.Cursor = Cursors.WaitCursor

            ' This status is replaced by that of the clear command on the next line, so only the
            ' clear result decides the message.
            status = Command_READ_DM600_LOG_MANIFEST(dserial, 1)
            status = Command_CLR_DM600_MAXMIN(dserial, 0)
            If status <> FT_ERRORS.FT_OK Then ' there was an error
                MsgBox("Clear Max Min did not work")
            End If
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default

            Exit Sub

Error_in_communication:

            MsgBox("Clear Max Min did not work")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            ' Resume Next carries on at the statement after the one that failed. For example, a
            ' failure in the manifest read still leads on to the clear command, and the timer and
            ' cursor are then restored again.
            Resume Next
        End If

    End Sub

    ''' <summary>
    ''' Reads the manifest and shows its tag number and web address. Unlike the other device
    ''' handlers it leaves Timer1 running.
    ''' </summary>
    Private Sub ReadTagButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadTagButton.Click

        Dim status As FT_ERRORS
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo Error_in_communication

        status = Command_READ_DM600_LOG_MANIFEST(dserial, 1)   ' gets logging port manifest the whole lot no checksum required

        If status = FT_ERRORS.FT_OK Then
            Tag_No.Text = smart_display_tag_manifest.Tag_No

            Contact.Text = smart_display_tag_manifest.web_address

        Else
            MsgBox("Error reading calibration")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Me.Cursor = Cursors.Default
        Exit Sub

Error_in_communication:
        MsgBox("Error reading calibration")
        Me.Cursor = Cursors.Default

    End Sub

#Region "Password and ID"

#Region "Set Passkey"

    ''' <summary>
    ''' Reads the manifest first so that the write sends back the values just read, with only the ID
    ''' changed.
    ''' </summary>
    Private Sub SetPassKeyButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetPassKeyButton.Click
        On Error GoTo Error_in_communication
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        Dim status As FT_ERRORS
        status = Command_READ_DM600_LOG_MANIFEST(dserial, 1)
        If status <> FT_ERRORS.FT_OK Then
            MsgBox("Error Setting Passkey")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' The four digits are joined as text after a leading "1": boxes holding 2, 0, 5 and 9 give
        ' "12059".
        smart_display_tag_manifest.ID = "1" & NumericUpDownPassword1.Value & NumericUpDownPassword2.Value & NumericUpDownPassword3.Value & NumericUpDownPassword4.Value

        status = Command_WRITE_SMART_DISPLAY_MANIFEST(dserial, 1)
        If status <> FT_ERRORS.FT_OK Then
            MsgBox("Error Setting Passkey")
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

Error_in_communication:

        MsgBox("Error Setting Passkey")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' Nothing after the failed statement runs, so no write follows a failed read.
        Exit Sub

    End Sub
#End Region

#Region "Read ID"

    ''' <summary>
    ''' Reads the manifest and splits its ID into the four passkey boxes.
    ''' </summary>
    Private Sub ReadID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadID.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo Error_in_communication

        Dim status As FT_ERRORS
        status = Command_READ_DM600_LOG_MANIFEST(dserial, 1)
        If status <> FT_ERRORS.FT_OK Then
            MsgBox("Error Reading ID")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default

            Exit Sub
        End If

        ' A valid ID is "1" followed by four digits, so no value outside 10000 to 19999 is accepted.
        If smart_display_tag_manifest.ID > 19999 Or smart_display_tag_manifest.ID < 10000 Then
            MsgBox("Error Reading ID")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub

        End If

        ' Characters 1 to 4 are the passkey digits; character 0 is the leading 1. For example,
        ' 11234 fills the boxes with 1, 2, 3 and 4. The range check above ensures five characters.
        NumericUpDownPassword1.Value = smart_display_tag_manifest.ID.ToString.Substring(1, 1)
        NumericUpDownPassword2.Value = smart_display_tag_manifest.ID.ToString.Substring(2, 1)
        NumericUpDownPassword3.Value = smart_display_tag_manifest.ID.ToString.Substring(3, 1)
        NumericUpDownPassword4.Value = smart_display_tag_manifest.ID.ToString.Substring(4, 1)


        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

' A runtime error here restores the timer and cursor without showing a message, and the passkey
' boxes keep their earlier values.
Error_in_communication:

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

    End Sub


#End Region

#End Region


End Class
