' Edits, sends and monitors one transmitter channel's configuration through a shared TX_CONFIG
' record and a USB device link. write_TX_config_to_editor copies TX_CONFIG into the controls and
' the calibration grid. write_editor_into_TX_config copies them back, and
' write_TX_config_to_device sends the record. Control event handlers that would normally change
' TX_CONFIG check the shared loading flag, so filling the controls from code does not overwrite
' the record. Reads and scans fetch live readings into MY_PROCESS_DATA, format them into labels
' and the Data_ fields, and the scan path also logs each sample.
Imports System.IO.Ports
Imports System.ComponentModel


Imports System.Windows.Forms.DataVisualization
Imports System.Windows.Forms.DataVisualization.Charting

Imports Microsoft.Win32
Imports Microsoft.Win32.SafeHandles
Partial Public Class VALNOTRA1600T_PRO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sends the editor to the device in two steps: copy controls into TX_CONFIG, then send
    ''' TX_CONFIG. Each helper returns True on failure, and a thrown error jumps to the same
    ''' handler. Timer1 is switched off for the transfer and switched back on in both the success
    ''' path and the handler.
    ''' </summary>
    Private Sub ToolStripButtonWrite_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonWrite.Click

		Timer1.Enabled = False
		Refresh()
		Cursor = Cursors.WaitCursor

		' Moving focus off the grid makes a cell that is still being edited validate and commit.
		' That way the value the user typed is in the grid before write_editor_into_TX_config
		' reads the rows.
		txtTagNumber1.Focus()

		On Error GoTo ERROR_HANDLER

		clear_process_data()

		Dim errors As Boolean = write_editor_into_TX_config()
		If errors Then
			GoTo ERROR_HANDLER
		End If
		errors = write_TX_config_to_device()
		If errors Then
			GoTo ERROR_HANDLER
		End If
		Timer1.Enabled = True
		' A hidden Warning means the device now matches the editor. The handler path shows it
		' again because the send did not complete.
		Warning.Visible = False
		Cursor = Cursors.Default
		clr_update()
		MessageBox.Show("Configuration Successfully Sent To Device")
		Exit Sub

ERROR_HANDLER:
		MsgBox("error loading data")
		Cursor = Cursors.Default
		Timer1.Enabled = True
		Set_Update()
		Cursor = Cursors.Default
		Warning.Visible = True

	End Sub

	''' <summary>
	''' Reads one live sample and shows it without logging it. It uses the same formatting as
	''' Timerscan_Tick and start_scan. If the read does not return FT_OK, control falls through to
	''' the handler, which only restores the timer and cursor.
	''' </summary>
	Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As EventArgs) _
		Handles READPROCESS.Click

		Timer1.Enabled = False
		Cursor = Cursors.WaitCursor
		On Error GoTo ERROR_HANDLER

		Dim ret = USB_FTDI.Command_READ_CHANNEL_PROCESS(dserial, MY_PROCESS_DATA, 1)
		If ret = FT_ERRORS.FT_OK Then
			' PROCESS_DATA(1) is checked against the input-type limits set in
			' write_TX_config_to_editor. For example, on the mV range (-105 to 205), a reading of
			' 250 shows "Range" in both the signal and process labels.
			If MY_PROCESS_DATA.PROCESS_DATA(1) > in_max Or MY_PROCESS_DATA.PROCESS_DATA(1) < in_min Then
				lblIn1Signal.Text = "Range"
				Data_1 = "Range"

				lblCh1Proces.Text = "Range"
				Data_2 = "Range"
			Else
				lblIn1Signal.Text = Format((MY_PROCESS_DATA.PROCESS_DATA(1)), "####0.00")
				Data_1 = Format((MY_PROCESS_DATA.PROCESS_DATA(1)), "####0.00")

				lblCh1Proces.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.00")
				Data_2 = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.00")
			End If

			lblOut1Signal.Text = Format((MY_PROCESS_DATA.PROCESS_DATA(4)), "####0.000")
			Data_3 = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.000")

			lblCh1PerOut.Text = Format((MY_PROCESS_DATA.PROCESS_DATA(3)), "####0.00")
			Data_4 = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.00")
			Data_5 = Format(MY_PROCESS_DATA.PROCESS_DATA(5), "####0.00")
			Data_6 = ""
			Data_7 = ""
			Data_8 = ""


			Timer1.Enabled = True
			Cursor = Cursors.Default
			Exit Sub
		End If

ERROR_HANDLER:
		Timer1.Enabled = True
		Cursor = Cursors.Default
	End Sub

	''' <summary>
	''' Rebinds the grid to a new table built from TX_CONFIG.fp and sorts it by signal value.
	''' Nothing happens while loading is True. Because the grid is rebound, any grid edits not yet
	''' copied into fp are replaced.
	''' </summary>
	Public Sub Draw_X_Y_Grid1()

		If (loading = False) Then
			DataGridChannel1.DataSource = X_Y_Table1()


			DataGridChannel1.Columns(0).Width = 80
			DataGridChannel1.Columns(1).Width = 140

			DataGridChannel1.Sort(DataGridChannel1.Columns(0), System.ComponentModel.ListSortDirection.Ascending)

		End If


	End Sub

	''' <summary>
	''' TX_CONFIG.fp holds the calibration points as interleaved pairs: fp(2k) is the signal and
	''' fp(2k+1) is the process value of point k+1. With three segments, fp(0) to fp(5) give three
	''' rows. A count of 0 gives an empty table. The column headers come from input_units and from
	''' TX_CONFIG.units in parentheses.
	''' </summary>
	Public Function X_Y_Table1() As System.Data.DataTable
		Dim numpoints As Byte
		Dim x As Byte
		Dim table As New DataTable()
		table.Columns.Add(input_units, GetType(Decimal))
		table.Columns.Add("(" & TX_CONFIG.units & ")", GetType(Decimal))

		numpoints = TX_CONFIG.config_input_byte(2)

		For x = 1 To numpoints
			table.Rows.Add(Format(TX_CONFIG.fp((x - 1) * 2), "##0.000"), Format(TX_CONFIG.fp(1 + (x - 1) * 2), "#####0.000"))
		Next

		Return table
	End Function

	''' <summary>
	''' Column 0 must be numeric and lie within in_min..in_max for the current input type. Column 1
	''' must lie within ±100000000. Setting e.Cancel keeps the user in the cell until the value
	''' passes.
	''' </summary>
	Private Sub DataGridChannel1_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DataGridChannel1.CellValidating

		Dim row As Integer
		Dim temp As Point
		Dim signal_value As Decimal
		Dim process_value As Decimal

		If e.ColumnIndex = 0 Then
			temp = DataGridChannel1.CurrentCellAddress
			row = temp.Y

			If Not IsNumeric(e.FormattedValue) Then
				MessageBox.Show("Signal value must be a numeric value.")
				e.Cancel = True
			Else
				DataGridChannel1.Rows(e.RowIndex).ErrorText = Nothing

				' The range check on the signal column is applied to every row. The previous row's
				' process value is read only when the current row is past the first.
				If (row > 0) Then
					process_value = Me.DataGridChannel1.Rows(row - 1).Cells(1).Value
				End If

				signal_value = e.FormattedValue

				' For example, with the ohms input (-0.1 to 10502), entering 11000 is rejected.
				' The same value would be rejected on the percent range, whose limit is 100.5.
				If e.FormattedValue > in_max Or e.FormattedValue < in_min Then
					MessageBox.Show("Values must be withing selected input signal range")
					e.Cancel = True
				Else
					DataGridChannel1.Rows(e.RowIndex).ErrorText = Nothing
				End If

			End If
		End If
		If e.ColumnIndex = 1 Then
			If Not IsNumeric(e.FormattedValue) Then
				MessageBox.Show("Signal value must be a numeric value.")
				e.Cancel = True
				Exit Sub
			Else
				DataGridChannel1.Rows(e.RowIndex).ErrorText = Nothing
			End If
			If e.FormattedValue > 100000000.0 Or e.FormattedValue < -100000000.0 Then
				MessageBox.Show("Values must be withing  process range of -100000000.0 to 100000000.0 units")
				e.Cancel = True
			Else
				DataGridChannel1.Rows(e.RowIndex).ErrorText = Nothing
			End If

		End If

	End Sub

	''' <summary>
	''' Follows the same convention as the other helpers: True means failure. On any failure,
	''' including a non-FT_OK result, it closes the port after telling the user.
	''' </summary>
	Private Function read_device_into_TX_CONFIG() As Boolean
		On Error GoTo ERROR_HANDLER

		Dim ret = USB_FTDI.Command_READ_CONFIG(dserial, TX_CONFIG, 1)
		If ret <> FT_ERRORS.FT_OK Then

			On Error GoTo ERROR_HANDLER

			MsgBox("Error reading Config", MsgBoxStyle.Exclamation)
			USB_FTDI.Close_Port()

			Return True
		End If
		Return False

ERROR_HANDLER:
		MessageBox.Show("Error  reading device")
		USB_FTDI.Close_Port()

		Return True

	End Function

	''' <summary>
	''' Returns True on failure after closing the port. On success it only clears the Warning
	''' indicator, so the caller decides what else to refresh.
	''' </summary>
	Private Function write_TX_config_to_device() As Boolean

		On Error GoTo ERROR_HANDLER

		Dim ret = USB_FTDI.Command_WRITE_CONFIG(dserial, TX_CONFIG, 1)
		If ret <> FT_ERRORS.FT_OK Then

			On Error GoTo ERROR_HANDLER

			MsgBox("Error writing config", MsgBoxStyle.Exclamation)

			USB_FTDI.Close_Port()

			Return True
		End If

		Warning.Visible = False

		Return False

ERROR_HANDLER:
		MsgBox("Error writing config", MsgBoxStyle.Exclamation)

		USB_FTDI.Close_Port()

		Return True

	End Function
	''' <summary>
	''' Fills the editor from TX_CONFIG. It returns True without changing anything if loading is
	''' already set, and False when the fill completes.
	''' </summary>
	Private Function write_TX_config_to_editor() As Boolean
		On Error GoTo ERROR_HANDLER
		Set_Update()
		If Not loading Then

			Set_Update()

			' The process limits are derived from the segment count. They are written back into
			' config_input_float(2) and (3) later, once the input controls are filled.
			min_process = VALNOTRA1600_min_process(TX_CONFIG.config_input_byte(2))
			max_process = VALNOTRA1600_max_process(TX_CONFIG.config_input_byte(2))
			UpDownOutLow.Minimum = min_process
			UpDownOutLow.Maximum = max_process
			UpDownOutHigh.Minimum = min_process
			UpDownOutHigh.Maximum = max_process

			txtIn1ProcessUnits.Text = TX_CONFIG.units
			lblOutputProcessUnits.Text = TX_CONFIG.units

			' loading is raised while radio buttons are checked from code. That stops the output
			' CheckedChanged handlers from replacing TX_CONFIG outputs with their defaults.
			loading = True
			' config_input_byte(3) selects the input type: 0 is ohms (-0.1 to 10502), 1 is percent
			' (-0.5 to 100.5), and any other value is mV (-105 to 205). These limits drive grid
			' validation and the "Range" display.
			If TX_CONFIG.config_input_byte(3) = 0 Then
				RadButtInKohms.Checked = True
				in_min = -0.1
				in_max = 10502.0
				input_units = "ohms"
			Else
				If TX_CONFIG.config_input_byte(3) = 1 Then
					RadButtInSlide.Checked = True
					in_min = -0.5
					in_max = 100.5
					input_units = "%"
				Else
					RadioButtonmV.Checked = True
					in_min = -105.0
					in_max = 205.0
					input_units = "mV"
				End If
			End If
			lblInputUnits.Text = input_units

			txtSignalRangeLow.Text = Format(TX_CONFIG.config_input_float(0), "###0.0")
			txtSignalRangeHigh.Text = Format(TX_CONFIG.config_input_float(1), "###0.0")
			LBLtITLE.Text = TX_CONFIG.title
			Segments.Value = TX_CONFIG.config_input_byte(2)
			TX_CONFIG.config_input_float(2) = min_process
			TX_CONFIG.config_input_float(3) = max_process
			loading = False

			X_Y_Table1()
			Draw_X_Y_Grid1()

			txtTagNumber1.Text = TX_CONFIG.tag_number
			' A stored filter of 1 stands for a filter setting of 0, and any other value is the
			' setting multiplied by 16. For example, 48 reads back as 3.
			If TX_CONFIG.config_output_int(2) = 1 Then
				filter.Value = 0
			Else
				filter.Value = TX_CONFIG.config_output_int(2) / 16.0
			End If
			txtIn1ProcessUnits.Text = TX_CONFIG.units

			' Stored output limits outside the process range are reset before they are assigned,
			' because a NumericUpDown throws when Value is outside Minimum..Maximum. An
			' out-of-range low becomes min_process and an out-of-range high becomes max_process.
			If (TX_CONFIG.config_output_floats(0) < min_process) Or (TX_CONFIG.config_output_floats(0) > max_process) Then
				TX_CONFIG.config_output_floats(0) = min_process
			End If

			If (TX_CONFIG.config_output_floats(1) < min_process) Or (TX_CONFIG.config_output_floats(1) > max_process) Then
				TX_CONFIG.config_output_floats(1) = max_process
			End If

			UpDownOutLow.Value = (TX_CONFIG.config_output_floats(0))
			UpDownOutHigh.Value = (TX_CONFIG.config_output_floats(1))


			loading = True

			If TX_CONFIG.config_output_int(0) = 0 Then
				RadButtOut1mA.Checked = True
				RadButtOut1Volts.Checked = False
				RadButtOut1BipolarVolts.Checked = False
			Else
				If TX_CONFIG.config_output_int(0) = 1 Then
					RadButtOut1mA.Checked = False
					RadButtOut1Volts.Checked = True
					RadButtOut1BipolarVolts.Checked = False
				Else
					RadButtOut1mA.Checked = False
					RadButtOut1Volts.Checked = False
					RadButtOut1BipolarVolts.Checked = True

				End If
			End If
			loading = False

			' These are assigned after the radio block. By then the checked radio's handler has
			' set the Minimum and Maximum of these controls for mA, V or bipolar V.
			upDownOut1Low.Value = (TX_CONFIG.config_output_floats(4))
			UpDownOut1High.Value = (TX_CONFIG.config_output_floats(5))


		Else
			Return True
		End If
		Return False

ERROR_HANDLER:
		MessageBox.Show("Error  reading config")
		USB_FTDI.Close_Port()

		Return True

	End Function

	''' <summary>
	''' Copies every editor control into TX_CONFIG and always returns False. Exceptions are not
	''' handled here, such as a grid holding fewer rows than Segments; they reach the caller's error
	''' handler.
	''' </summary>
	Public Function write_editor_into_TX_config() As Boolean

		TX_CONFIG.tag_number = CleanString(txtTagNumber1.Text)

		' This is the inverse of the mapping in write_TX_config_to_editor. A setting of 0 is
		' stored as 1, and a setting of 3 is stored as 48.
		If filter.Value = 0 Then
			TX_CONFIG.config_output_int(2) = 1
		Else
			TX_CONFIG.config_output_int(2) = (filter.Value * (16))
		End If

		TX_CONFIG.config_output_int(3) = 0
		TX_CONFIG.config_input_byte(2) = Segments.Value


		TX_CONFIG.units = CleanString(txtIn1ProcessUnits.Text)
		TX_CONFIG.config_output_int(1) = 0

		' When deg_F is set, the Fahrenheit limits are converted to Celsius as (F − 32) × 5/9. For
		' example, 212 becomes about 100.
		If deg_F <> 0 Then
			TX_CONFIG.config_output_floats(0) = ((UpDownOutLow.Value - 32.0) * 0.55555556)
			TX_CONFIG.config_output_floats(1) = ((UpDownOutHigh.Value - 32.0) * 0.55555556)
		Else
			TX_CONFIG.config_output_floats(0) = (UpDownOutLow.Value)
			TX_CONFIG.config_output_floats(1) = (UpDownOutHigh.Value)
		End If

		' The output type code is 0 for mA, 1 for volts and 2 for bipolar volts. This matches the
		' decoding in write_TX_config_to_editor.
		If RadButtOut1mA.Checked Then
			TX_CONFIG.config_output_int(0) = 0
		Else
			If RadButtOut1Volts.Checked Then
				TX_CONFIG.config_output_int(0) = 1
			Else
				TX_CONFIG.config_output_int(0) = 2
			End If
		End If

		TX_CONFIG.config_output_floats(3) = Nothing
		TX_CONFIG.config_output_floats(4) = (upDownOut1Low.Value)
		TX_CONFIG.config_output_floats(5) = (UpDownOut1High.Value)

		Dim blankcount As Integer

		' All 48 fp slots (24 signal/process pairs) are cleared first, so points beyond the new
		' segment count do not keep old values.
		For blankcount = 0 To 47
			TX_CONFIG.fp(blankcount) = Nothing
		Next

		Dim count As Byte = 0

		' Grid row i fills fp(2i) and fp(2i+1). count steps by 2 and reaches at most 48 with 24
		' points, so the Byte does not overflow.
		For i = 0 To (TX_CONFIG.config_input_byte(2) - 1)
			Dim signal_value As Decimal = Me.DataGridChannel1.Rows(i).Cells(0).Value
			Dim process_value As Decimal

			process_value = Me.DataGridChannel1.Rows(i).Cells(1).Value
			TX_CONFIG.fp(count) = signal_value
			TX_CONFIG.fp(count + 1) = process_value

			count = count + 2
		Next

		min_process = VALNOTRA1600_min_process(TX_CONFIG.config_input_byte(2))
		max_process = VALNOTRA1600_max_process(TX_CONFIG.config_input_byte(2))

		TX_CONFIG.config_input_float(2) = min_process
		TX_CONFIG.config_input_float(3) = max_process

		' The limits are rounded to two decimals before they bound the process up-down controls.
		UpDownOutLow.Minimum = Math.Round(min_process, 2)
		UpDownOutLow.Maximum = Math.Round(max_process, 2)
		UpDownOutHigh.Minimum = Math.Round(min_process, 2)
		UpDownOutHigh.Maximum = Math.Round(max_process, 2)



		Return False

	End Function

	''' <summary>
	''' After the get_VALNOTRA16xx_xml call, the editor is refreshed from whatever TX_CONFIG then
	''' holds.
	''' </summary>
	Private Sub ToolStripButton1WorkingLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.Click

		Cursor = Cursors.WaitCursor

		get_VALNOTRA16xx_xml(True, VALNOTRA1600T_MODEL)
		write_TX_config_to_editor()

		Cursor = Cursors.Default
		Set_Update()

	End Sub

	''' <summary>
	''' Re-sorts by signal value on any cell click and marks the editor as differing from the
	''' device.
	''' </summary>
	Private Sub DataGridChannel1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridChannel1.CellContentClick

		DataGridChannel1.Sort(DataGridChannel1.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
		Warning.Visible = True
	End Sub

	''' <summary>
	''' Runs once per scan interval after start_scan enables Timerscan. Each FT_OK read logs one row
	''' tagged with EventCount and then increments the counter. A failed read logs nothing but still
	''' shows RECORD.
	''' </summary>
	Private Sub Timerscan_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timerscan.Tick

		Timer1.Enabled = False
		Cursor = Cursors.WaitCursor
		On Error GoTo ERROR_HANDLER

		Dim ret = USB_FTDI.Command_READ_CHANNEL_PROCESS(dserial, MY_PROCESS_DATA, 1)
		If ret = FT_ERRORS.FT_OK Then
			If MY_PROCESS_DATA.PROCESS_DATA(1) > in_max Or MY_PROCESS_DATA.PROCESS_DATA(1) < in_min Then
				lblIn1Signal.Text = "Range"
				Data_1 = "Range"

				lblCh1Proces.Text = "Range"
				Data_2 = "Range"
			Else
				lblIn1Signal.Text = Format((MY_PROCESS_DATA.PROCESS_DATA(1)), "####0.00")
				Data_1 = Format((MY_PROCESS_DATA.PROCESS_DATA(1)), "####0.00")

				lblCh1Proces.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.00")
				Data_2 = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.00")
			End If

			lblOut1Signal.Text = Format((MY_PROCESS_DATA.PROCESS_DATA(4)), "####0.000")
			Data_3 = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.000")

			lblCh1PerOut.Text = Format((MY_PROCESS_DATA.PROCESS_DATA(3)), "####0.00")
			Data_4 = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.00")
			Data_5 = Format(MY_PROCESS_DATA.PROCESS_DATA(5), "####0.00")
			Data_6 = ""
			Data_7 = ""
			Data_8 = ""


			Call log(CStr(EventCount), Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, _
				False, VALNOTRA1600T_MODEL, Supplier_Name)
			EventCount = EventCount + 1
		End If
		lblMonitor.ForeColor = Color.Red
		lblMonitor.Text = "RECORD"
		Timer1.Enabled = True
		Cursor = Cursors.Default

		Exit Sub
ERROR_HANDLER:
		Timer1.Enabled = True
		Cursor = Cursors.Default
	End Sub


	''' <summary>
	''' Only shows the monitor panel in its RECORD state. Sampling and logging begin in start_scan,
	''' which enables Timerscan.
	''' </summary>
	Private Sub ToolStripButtonScan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.Click

		txtTagNumber1.Focus()
		Refresh()

		PanelMonitor.Visible = True
		ButtonHalt.Visible = False
		ButtonScreen.Visible = True
		ButtonScreen.BackColor = Color.LightGray

		lblMonitor.Visible = True
		lblMonitor.Text = "RECORD"

		lblMonitor.ForeColor = Color.Black

	End Sub

	''' <summary>
	''' Logs a header row of column titles (passed with True), then takes and logs a first sample,
	''' then enables Timerscan. An error leaves Timerscan disabled so no further ticks run.
	''' </summary>
	Private Sub start_scan()

		Timer1.Enabled = False
		Cursor = Cursors.WaitCursor
		On Error GoTo ERROR_HANDLER

		Call log("Event", "Signal In", "Process", "Signal Out", _
		   "% Signal Out", "CJ (Tamb °C)", "", "", "", "", "", _
		   True, VALNOTRA1600T_MODEL, Supplier_Name)


		ToolStripButtonScan.ForeColor = Color.Green

		ToolStripButtonRead_Click(1, Nothing)

		Dim ret = USB_FTDI.Command_READ_CHANNEL_PROCESS(dserial, MY_PROCESS_DATA, 1)
		If ret = FT_ERRORS.FT_OK Then
			If MY_PROCESS_DATA.PROCESS_DATA(1) > in_max Or MY_PROCESS_DATA.PROCESS_DATA(1) < in_min Then
				lblIn1Signal.Text = "Range"
				Data_1 = "Range"

				lblCh1Proces.Text = "Range"
				Data_2 = "Range"
			Else
				lblIn1Signal.Text = Format((MY_PROCESS_DATA.PROCESS_DATA(1)), "####0.00")
				Data_1 = Format((MY_PROCESS_DATA.PROCESS_DATA(1)), "####0.00")

				lblCh1Proces.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.00")
				Data_2 = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.00")
			End If

			lblOut1Signal.Text = Format((MY_PROCESS_DATA.PROCESS_DATA(4)), "####0.000")
			Data_3 = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.000")

			lblCh1PerOut.Text = Format((MY_PROCESS_DATA.PROCESS_DATA(3)), "####0.00")
			Data_4 = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.00")
			Data_5 = Format(MY_PROCESS_DATA.PROCESS_DATA(5), "####0.00")
			Data_6 = ""
			Data_7 = ""
			Data_8 = ""

			Call log(CStr(EventCount), Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, _
							   False, VALNOTRA1600T_MODEL, Supplier_Name)
			EventCount = EventCount + 1
		End If

		Timer1.Enabled = True
		Cursor = Cursors.Default
		Timerscan.Enabled = True

		Exit Sub
ERROR_HANDLER:

		Timer1.Enabled = True
		Cursor = Cursors.Default

		Timerscan.Enabled = False

	End Sub

	Private Sub upDownOut1Low_GotFocus1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles upDownOut1Low.GotFocus

	End Sub

	''' <summary>
	''' The value is stored in TX_CONFIG only for user changes. Programmatic changes made while
	''' loading is True are ignored.
	''' </summary>
	Private Sub upDownOut1Low_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles upDownOut1Low.ValueChanged
		If Not loading Then
			TX_CONFIG.config_output_floats(4) = (upDownOut1Low.Value)
			Set_Update()
			Warning.Visible = True
		End If
	End Sub

	Private Sub UpDownOut1High_GotFocus1(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpDownOut1High.GotFocus

	End Sub

	Private Sub UpDownOut1High_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpDownOut1High.ValueChanged
		If Not loading Then
			TX_CONFIG.config_output_floats(5) = (UpDownOut1High.Value)
			Set_Update()
			Warning.Visible = True
		End If
	End Sub

	''' <summary>
	''' The Minimum and Maximum are set before Value, because assigning a Value outside the current
	''' range throws. The range is set even while loading, so values assigned later during a load
	''' fit the mA limits of 0 to 21.5.
	''' </summary>
	Private Sub RadButtOut1mA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadButtOut1mA.CheckedChanged
		If RadButtOut1mA.Checked Then
				upDownOut1Low.Minimum = 0
				upDownOut1Low.Maximum = 21.5
				UpDownOut1High.Minimum = 0
				UpDownOut1High.Maximum = 21.5

			' Switching to mA by hand resets the outputs to a 4–20 mA span mapped to process
			' 0–100.
			If (Not loading) Then
				TX_CONFIG.config_output_floats(0) = 0.0
				TX_CONFIG.config_output_floats(1) = 100.0

				TX_CONFIG.config_output_floats(4) = 4.0
				TX_CONFIG.config_output_floats(5) = 20.0

				TX_CONFIG.config_output_floats(2) = 21.5
				UpDownOut1High.Value = 20.0
				upDownOut1Low.Value = 4.0

			End If
		End If

		' This also runs when the button is being unchecked, because CheckedChanged fires for both
		' transitions.
		Set_Update()
		Warning.Visible = True
	End Sub

	Private Sub RadButtOut1Volts_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadButtOut1Volts.CheckedChanged
		If RadButtOut1Volts.Checked Then
			upDownOut1Low.Minimum = 0
			upDownOut1Low.Maximum = 10.1
			UpDownOut1High.Minimum = 0
			UpDownOut1High.Maximum = 10.1

			' Switching to volts by hand resets the output to 0–10 V across process 0–100.
			' floats(2) holds the 10.1 upper limit.
			If (Not loading) Then
				TX_CONFIG.config_output_floats(0) = 0.0
				TX_CONFIG.config_output_floats(1) = 100.0

				TX_CONFIG.config_output_floats(4) = 0.0
				TX_CONFIG.config_output_floats(5) = 10.0

				TX_CONFIG.config_output_floats(2) = 10.1
				UpDownOut1High.Value = 10.0
				upDownOut1Low.Value = 0.0
			End If
		End If

		Set_Update()
		Warning.Visible = True
	End Sub

	Private Sub RadButtOut1BipolarVolts_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadButtOut1BipolarVolts.CheckedChanged
		If RadButtOut1BipolarVolts.Checked Then
			upDownOut1Low.Minimum = -10
			upDownOut1Low.Maximum = 10.1
			UpDownOut1High.Minimum = -10.1
			UpDownOut1High.Maximum = 10.1

			' Switching to bipolar volts by hand resets the output to -10 to 10 V across process
			' 0–100.
			If (Not loading) Then
				TX_CONFIG.config_output_floats(0) = 0.0
				TX_CONFIG.config_output_floats(1) = 100.0

				TX_CONFIG.config_output_floats(4) = -10.0
				TX_CONFIG.config_output_floats(5) = 10.0

				TX_CONFIG.config_output_floats(2) = 10.1
				UpDownOut1High.Value = 10.0
				upDownOut1Low.Value = -10.0
			End If
		End If
		Set_Update()
		Warning.Visible = True
	End Sub

	''' <summary>
	''' TrapKey receives the key's character code as a decimal string, for example "53" for the key
	''' 5. A True result sets e.Handled and discards the key.
	''' </summary>
	Private Sub txtOut1ProcessHigh_KeyPress1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
		e.Handled = TrapKey(CStr(Asc(e.KeyChar)))
	End Sub

	Private Sub txtOut1ProcessLow_KeyPress1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
		e.Handled = TrapKey(CStr(Asc(e.KeyChar)))
	End Sub


	''' <summary>
	''' The tag number is stored on every keystroke, so TX_CONFIG always holds the cleaned text.
	''' </summary>
	Private Sub txtTagNumber1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTagNumber1.TextChanged
		TX_CONFIG.tag_number = CleanString(txtTagNumber1.Text)

		Set_Update()
	End Sub

	''' <summary>
	''' The grid is rebuilt so its process column header shows the new units. It is rebuilt from
	''' TX_CONFIG.fp, not from the grid's current cells.
	''' </summary>
	Private Sub txtIn1ProcessUnits_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIn1ProcessUnits.TextChanged
		TX_CONFIG.units = CleanString(txtIn1ProcessUnits.Text)
		lblOutputProcessUnits.Text = TX_CONFIG.units
		X_Y_Table1()
		Draw_X_Y_Grid1()
		Warning.Visible = True
	End Sub
End Class
