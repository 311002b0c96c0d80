' Runs a configuration form for a device reached through the USB_FTDI port object. The shared
' TX_CONFIG structure is the hub: it is filled with defaults or read from the device, pushed into
' the editor controls, and read back from the editor before being written to the device. Timer1
' polls for a device named LOOPTRIP and enables or hides the read, write and process buttons to
' match. The loading flag must be False before the editor is filled, because while it is set
' write_TX_config_to_editor closes the port and fails, and Draw_X_Y_Grid1 does nothing. The read,
' write and process-read handlers pause Timer1 while they use the port and re-enable it on both
' their success and error exits.
Option Strict Off
Option Explicit On


Partial Public Class VALNOTRA1636
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only a user-initiated close is intercepted: it is cancelled and the form is hidden instead,
    ''' so the form object survives for reuse, while closes for any other reason go ahead untouched.
    ''' Both timers are stopped and the port closed first, so polling does not keep using the port
    ''' while the form is hidden.
    ''' </summary>
    Private Sub VALNOTRA1636_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Cancel the Closing event from closing the form.
        If e.CloseReason <> System.Windows.Forms.CloseReason.UserClosing Then Exit Sub
        e.Cancel = True
        Timerscan.Enabled = False
        Timer1.Enabled = False
        USB_FTDI.Close_Port()
        ' Hide this form.
        Me.Hide()

        ' show the calling form
        If Not IsNothing(CallingForm) Then
            CallingForm.Show()
        End If
        ' CallingForm is cleared once it has been shown again, so whoever shows this form next
        ' must set it, or closing will return to no form.
        CallingForm = Nothing

    End Sub
    Private Sub VALNOTRA1633_HandleDestroyed(sender As Object, e As System.EventArgs) Handles Me.HandleDestroyed
    End Sub
    ''' <summary>
    ''' Handles the Load event of the VALNOTRA1636 form.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="EventArgs" /> instance containing the event data.</param>
    Private Sub VALNOTRA1636_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Dim BT As ToolTip
        Dim I As Integer
        Timer5.Enabled = True
        ToolStripWarning.Visible = True
        If HELP_ON = True Then
            Help.Visible = True
        Else
            Help.Visible = False
        End If
        If CALIBRATION_ON = False Then
            Calibration.Visible = False
        Else
            Calibration.Visible = True
        End If
        PanelCal.Visible = False
        MathsNote.Visible = False

        Me.Text = VALNOTRA1636_MODEL & " " & VALNOTRA1636_TITLE


        BT = New ToolTip()
        BT.ShowAlways = True

        ' Set up ToolTip text for object1 and object2.
        BT.SetToolTip(txtSignalRangeLow, " Low scale ")
        BT.SetToolTip(txtSignalRangeHigh, "high scale ")
        BT.SetToolTip(filter, "Set filter Time Constant in seconds")
        BT.SetToolTip(cboMaths1, "Set required Maths function, Use user lin function can be used to limit process range. Select Linear if maths function not required")
        BT.SetToolTip(txtIn1ProcessUnits, "Enter process units (up to 4 characters)")
        BT.SetToolTip(txtTagNumber1, "Enter tag Number (up to 20 characters)")
        BT.SetToolTip(DataGridChannel1, "User Linearisation - Use data grid to enter up to 22 segments of (signal to process) variables")
        BT.SetToolTip(Segments, "Select the number of segments required for user lin function")

        BT.SetToolTip(SetPointA, "Select or enter setpoint A in process units")
        BT.SetToolTip(SetPointB, "Select or enter setpoint B in process units")
        BT.SetToolTip(HighBandA, "Select or enter high band A in process units")
        BT.SetToolTip(HighBandB, "Select or enter high band B in process units")
        BT.SetToolTip(LowBandA, "Select or enter low band A in process units")
        BT.SetToolTip(LowBandB, "Select or enter low band B in process units")
        BT.SetToolTip(DeadBandA, "Select or enter dead band A in process units")
        BT.SetToolTip(DeadBandB, "Select or enter dead band B in process units")
        BT.SetToolTip(cboTripActionA, "Select Relay A action")

        BT.SetToolTip(cboTripActionB, "Select Relay B action")

        BT.SetToolTip(ButtonScreen, "Start recording - Begin recording data.")
        BT.SetToolTip(ButtonHalt, "Stop recording - Stop recording data.")
        BT.SetToolTip(ScanRate, "Select or enter desired record update period in minutes")


        ScanRate.Value = 1

        ' loading stays True while the controls are toggled so that Draw_X_Y_Grid1 skips work. It
        ' must be False again before DefaultToEditor, whose write_TX_config_to_editor treats a set
        ' flag as a lost-comms state.
        loading = True
        Timerscan.Enabled = False
        Me.Cursor = Cursors.Default
        PanelMonitor.Visible = False

        ButtonHalt.Visible = False
        ButtonScreen.Visible = False
        ButtonScreen.BackColor = Color.LightGray
        ScanRate.Value = 1

        ToolStripButtonScan.Visible = False
        ' Starting Timer1 begins the device polling in Timer1_Tick, which later enables the read,
        ' write and scan buttons disabled here once the device is found.
        Timer1.Enabled = True
        DataGridChannel1.Visible = True
        Segments.Visible = True
        lblsegments1.Visible = True
        ToolStripButtonWrite.Enabled = False
        ToolStripButtonWrite.Visible = True
        ToolStripButtonRead.Enabled = False
        ToolStripButtonRead.Visible = True
        READPROCESS.Enabled = False
        READPROCESS.Visible = False
        ToolStripButtonScan.Visible = False
        ToolStripButtonScan.Enabled = False
        Panel3.Visible = False
        ToolStripSeparator1.Visible = False
        ToolStripSeparator2.Visible = False


        loading = False
        ' DefaultToEditor fills TX_CONFIG and the controls with defaults. The code below then
        ' hides the linearisation grid and widens the band controls to ±10,000,000. The second
        ' write_TX_config_to_editor at the end narrows them again to the process range, which is 0
        ' to 100 with the defaults.
        DefaultToEditor()

        Call Draw_X_Y_Grid1()
        MODE = "PROCESS"

        lblsegments1.Visible = False
        Segments.Visible = False
        DataGridChannel1.Visible = False


        SetPointA.Maximum = 10000000
        SetPointA.Minimum = -10000000
        SetPointA.Value = 0
        DeadBandA.Maximum = 1000
        DeadBandA.Minimum = 0
        DeadBandA.Value = 0
        HighBandA.Maximum = 10000000
        HighBandA.Minimum = -10000000
        HighBandA.Value = 0
        LowBandA.Maximum = 10000000
        LowBandA.Minimum = -10000000
        LowBandA.Value = 0

        SetPointB.Maximum = 10000000
        SetPointB.Minimum = -10000000
        SetPointB.Value = 0
        DeadBandB.Maximum = 1000
        DeadBandB.Minimum = 0
        DeadBandB.Value = 0
        HighBandB.Maximum = 10000000
        HighBandB.Minimum = -10000000
        HighBandB.Value = 0
        LowBandB.Maximum = 10000000
        LowBandB.Minimum = -10000000
        LowBandB.Value = 0
        LBLtITLE.Text = "Current"
        MODE = "PROCESS"
        TX_CONFIG.TITLE = "Current"
        txtSignalRangeLow.Text = 4.0
        txtSignalRangeHigh.Text = 20.0
        input_units = "mA"
        lblInputUnits.Text = "mA"

        ' in_min and in_max bound the signal column in DataGridChannel1_CellValidating, and in_max
        ' marks an over-range reading in the process read. The values 3.5 to 23 bracket the 4 to
        ' 20 mA span.
        in_min = 3.5
        in_max = 23

        ' fp holds the linearisation table as pairs: fp(2k) is the mA signal and fp(2k+1) its
        ' process value. These four points lie on one line: 4 mA gives 0 and 20 mA gives 100, so
        ' 6.25 per mA, which makes 3.5 mA give -3.125 and 23 mA give 118.75.
        TX_CONFIG.fp(0) = 3.5
        TX_CONFIG.fp(1) = -3.125
        ' 3 point setting ...
        TX_CONFIG.fp(2) = 4
        TX_CONFIG.fp(3) = 0
        TX_CONFIG.fp(4) = 20
        TX_CONFIG.fp(5) = 100
        TX_CONFIG.fp(6) = 23
        TX_CONFIG.fp(7) = 118.75
        For I = 8 To 43
            TX_CONFIG.fp(I) = 4
            I = I + 1
            TX_CONFIG.fp(I) = 0
        Next
        write_TX_config_to_editor()
    End Sub

    ''' <summary>
    ''' Sets TX_CONFIG to a 4 to 20 mA input scaled 0 to 100 % and pushes it into the controls. The
    ''' read handler also uses it to replace a device config whose config_input_byte(3) is not 4.
    ''' Under On Error Resume Next a failing assignment is skipped and the rest still runs.
    ''' </summary>
    Public Sub DefaultToEditor()
        Dim I As Integer

        On Error Resume Next
        TX_CONFIG.fp(0) = 3.5
        TX_CONFIG.fp(1) = -3.125
        ' 3 point setting ...
        TX_CONFIG.fp(2) = 4
        TX_CONFIG.fp(3) = 0

        TX_CONFIG.fp(4) = 20
        TX_CONFIG.fp(5) = 100
        TX_CONFIG.fp(6) = 23
        TX_CONFIG.fp(7) = 118.75
        For I = 8 To 43
            TX_CONFIG.fp(I) = 4
            I = I + 1
            TX_CONFIG.fp(I) = 0
        Next
        TX_CONFIG.TITLE = "mA"
        TX_CONFIG.tag_number = " TAG "
        TX_CONFIG.units = "%"

        ' Signal low and high (4, 20) come first, then process low and high (0, 100). The process
        ' pair becomes the setpoint and band range when config_input_byte(0) is nonzero.
        TX_CONFIG.config_input_float(0) = 4
        TX_CONFIG.config_input_float(1) = 20
        TX_CONFIG.config_input_float(2) = 0
        TX_CONFIG.config_input_float(3) = 100

        ' config_input_byte(2) is the active segment count, giving 4 grid rows that match the four
        ' fp pairs. config_input_byte(3) = 4 is the value ToolStripButtonRead_Click expects from a
        ' device.
        TX_CONFIG.config_input_byte(0) = 1
        TX_CONFIG.config_input_byte(1) = 1
        TX_CONFIG.config_input_byte(2) = 4
        TX_CONFIG.config_input_byte(3) = 4

        ' Output floats come in two blocks of four, one per relay: set point, dead band, low band,
        ' high band. Relay A uses indices 0 to 3 and relay B uses 4 to 7, matching where
        ' write_TX_config_to_editor puts them.
        TX_CONFIG.config_output_floats(0) = 50
        TX_CONFIG.config_output_floats(1) = 0.1
        TX_CONFIG.config_output_floats(2) = 25
        TX_CONFIG.config_output_floats(3) = 75

        TX_CONFIG.config_output_floats(4) = 50
        TX_CONFIG.config_output_floats(5) = 0.1
        TX_CONFIG.config_output_floats(6) = 25
        TX_CONFIG.config_output_floats(7) = 75

        ' Indices (0) and (1) index the trip-action lists for relays A and B. Index (2) is the
        ' filter code: 1 is shown as 0 and any other value is divided by 8. Index (3) indexes the
        ' maths function list.
        TX_CONFIG.config_output_int(0) = 0
        TX_CONFIG.config_output_int(1) = 0
        TX_CONFIG.config_output_int(2) = 1
        TX_CONFIG.config_output_int(3) = 0

        Me.Cursor = Cursors.Default
        write_TX_config_to_editor()

        ' Sorting by the signal column shows the grid rows in ascending mA order, whatever order
        ' they were built or edited in.
        DataGridChannel1.Sort(DataGridChannel1.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
    End Sub

    ''' <summary>
    ''' Shows the input and process values from PROCESS_1 with three decimals. It maps trip flags 3
    ''' and 4 of MY_PROCESS_DATA to OFF (green) or ON (red) and stores "0" or "1" in Data_4 and
    ''' Data_5, the same mapping the process-read handler uses.
    ''' </summary>
    Private Sub ProcessToEditor()
        lblInSignal.Text = Format(PROCESS_1.processValue(1), "0.000")
        lblProcess.Text = Format(PROCESS_1.processValue(2), "0.000")


        If MY_PROCESS_DATA.PROCESS_DATA(3) = 0 Then
            TripAState.Text = "OFF"
            Data_4 = "0"
            TripAState.ForeColor = System.Drawing.Color.SpringGreen
        Else
            TripAState.Text = "ON"
            Data_4 = "1"
            TripAState.ForeColor = Color.Red
        End If
        If MY_PROCESS_DATA.PROCESS_DATA(4) = 0 Then
            TripBState.Text = "OFF"
            Data_5 = "0"
            TripBState.ForeColor = System.Drawing.Color.SpringGreen
        Else
            TripBState.Text = "ON"
            Data_5 = "1"
            TripBState.ForeColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' Disabling Timer1 for the length of the tick and re-enabling it at the end restarts the
    ''' interval after each check. A return of 0 from IsDeviceConnected is treated as the device
    ''' being present.
    ''' </summary>
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        Dim connected As Byte
        Timer1.Enabled = False

        connected = USB_FTDI.IsDeviceConnected("LOOPTRIP")
        If connected = 0 Then
            ' dserial is the device name passed to every USB_FTDI command in this form. It becomes
            ' "NO_DEVICE" when the device is missing.
            dserial = "LOOPTRIP"
            ToolStripButtonWrite.Enabled = True
            ToolStripButtonWrite.Visible = True
            ToolStripButtonRead.Enabled = True
            ToolStripButtonRead.Visible = True
            READPROCESS.Enabled = True
            READPROCESS.Visible = True
            ToolStripButtonScan.Visible = True
            ToolStripButtonScan.Enabled = True
            Panel3.Visible = True
            System.Threading.Thread.Sleep(200)
            ToolStripSeparator1.Visible = True
            ToolStripSeparator2.Visible = True
            ' connection is cleared whenever the device is missing. A device that is unplugged and
            ' plugged back in therefore shows the SYNC DEVICE prompt again.
            If connection = False Then
                ToolStripWarning.Text = "SYNC DEVICE"
            Else
                connection = True
            End If

        Else

            dserial = "NO_DEVICE"
            connection = False
            ToolStripWarning.Visible = True
            ToolStripWarning.Text = "NO DEVICE CONNECTED"
            ToolStripButtonWrite.Enabled = False
            ToolStripButtonWrite.Visible = True
            ToolStripButtonRead.Enabled = False
            ToolStripButtonRead.Visible = True
            READPROCESS.Enabled = False
            READPROCESS.Visible = False
            ToolStripButtonScan.Visible = False
            ToolStripButtonScan.Enabled = False
            ToolStripSeparator1.Visible = False
            ToolStripSeparator2.Visible = False
            Panel3.Visible = False
            USB_FTDI.Close_Port()
        End If
        Timer1.Enabled = True
    End Sub


    ''' <summary>
    ''' read_device_into_TX_CONFIG and write_TX_config_to_editor both return True on failure, so a
    ''' True result jumps to L1. Errors raised inside these steps land at L1 too, which reports the
    ''' error, restarts polling and leaves the warning visible.
    ''' </summary>
    Private Sub ToolStripButtonRead_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonRead.Click
        Dim temp As Object
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo L1
        Call clear_process_data()
        ' Read config from device
        If read_device_into_TX_CONFIG() = True Then GoTo L1

        ' 4 is the input type DefaultToEditor sets. For any other value, TX_CONFIG and the editor
        ' are reset to the defaults, which are then sent to the device through the write handler
        ' before the editor is refreshed.
        If TX_CONFIG.config_input_byte(3) <> 4 Then
            MessageBox.Show("Device connected is not configured for current loop  use - default process setting will now be downloaded to device")
            DefaultToEditor()

            ToolStripButtonWrite_Click(ToolStripButtonWrite, System.EventArgs.Empty)
        End If

        If write_TX_config_to_editor() = True Then GoTo L1

        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        ToolStripWarning.Visible = False
        Exit Sub
L1:
        temp = MsgBox("error reading data")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ToolStripWarning.Visible = True
    End Sub


    ''' <summary>
    ''' Pauses polling, clears process data, copies the editor into TX_CONFIG and sends it to the
    ''' device. Either step returning True counts as failure and jumps to L1, which reports the
    ''' error and restarts Timer1.
    ''' </summary>
    Private Sub ToolStripButtonWrite_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonWrite.Click
        Dim temp As Object

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        txtTagNumber1.Focus() '' This kicks off a dataverified event if the  if  textbox datachanged property is true - see updateTX_config. 
        On Error GoTo L1
        Call clear_process_data()

        ' Now fill in the editor ....

        If write_editor_into_TX_config() = True Then GoTo L1

        If write_TX_config_to_device() = True Then GoTo L1

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ToolStripWarning.Visible = False


        MessageBox.Show("Configuration Successfully Sent To Device")

        Exit Sub
L1:
        temp = MsgBox("error loading data")
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        ToolStripWarning.Visible = True

        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' First reruns the config read handler, refreshing TX_CONFIG and the editor from the device,
    ''' then requests the channel 1 process data. Index 0 is shown as the input signal, 1 as the
    ''' electrical value, 2 as the process value, and 3 and 4 as trip flags. Data_1 to Data_5 keep
    ''' the same text and Data_6 to Data_8 are blanked. A non-OK status or a raised error skips the
    ''' display and only restores the timer and cursor.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles READPROCESS.Click

        Dim ret As FT_ERRORS
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        On Error GoTo L0
        ToolStripButtonRead_Click(1, Nothing)

        ret = USB_FTDI.Command_READ_CHANNEL_PROCESS(dserial, MY_PROCESS_DATA, 1)
        If ret = FT_ERRORS.FT_OK Then
            ' When index 1 exceeds in_max (23 after Load), all three value labels show "Range":
            ' 24.1 shows Range, while 22.9 would be formatted as 22.900. The trip states below are
            ' updated in either case.
            If MY_PROCESS_DATA.PROCESS_DATA(1) > in_max Then
                lblInSignal.Text = "Range"

                ' read in range process
                lblProcess.Text = "Range"
                lblelecvalue.Text = "Range"

            Else

                lblInSignal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(0), "####0.000")
                Data_1 = Format(MY_PROCESS_DATA.PROCESS_DATA(0), "####0.000")

                lblelecvalue.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")
                Data_2 = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")

                ' The process value is shown to one decimal, while the signal values use three.
                lblProcess.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0")
                Data_3 = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0")
            End If

            If MY_PROCESS_DATA.PROCESS_DATA(3) = 0 Then
                TripAState.Text = "OFF"
                Data_4 = "0"
                TripAState.ForeColor = System.Drawing.Color.SpringGreen


            Else
                TripAState.Text = "ON"
                Data_4 = "1"
                TripAState.ForeColor = Color.Red


            End If

            If MY_PROCESS_DATA.PROCESS_DATA(4) = 0 Then
                TripBState.Text = "OFF"
                Data_5 = "0"
                TripBState.ForeColor = System.Drawing.Color.SpringGreen

            Else
                TripBState.Text = "ON"
                Data_5 = "1"
                TripBState.ForeColor = Color.Red

            End If
            Data_6 = ""
            Data_7 = ""
            Data_8 = ""
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
L0:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from TX_CONFIG only when loading is False, so calls made during Load's
    ''' setup leave it untouched. Column widths and the ascending sort are set after each new
    ''' DataSource.
    ''' </summary>
    Public Sub Draw_X_Y_Grid1()
        If loading = True Then
        Else
            DataGridChannel1.DataSource = X_Y_Table1()
            DataGridChannel1.Columns(0).Width = 80
            DataGridChannel1.Columns(1).Width = 140
            DataGridChannel1.Sort(DataGridChannel1.Columns(0), System.ComponentModel.ListSortDirection.Ascending)

        End If
    End Sub

    ''' <summary>
    ''' Builds a two-column Decimal table whose second header is the process units in brackets, with
    ''' one row per active segment; row i reads fp(2(i-1)) and fp(2(i-1)+1). With the defaults (4
    ''' segments) the rows are (3.5, -3.125), (4, 0), (20, 100) and (23, 118.75). A segment count of
    ''' 0 gives an empty table because the loop runs no times.
    ''' </summary>
    Public Function X_Y_Table1() As DataTable

        Dim Y_Table As New DataTable()
        Dim i As Byte
        Y_Table.Columns.Add(("mA"), GetType(Decimal))
        Y_Table.Columns.Add("(" & TX_CONFIG.units & ")", GetType(Decimal))
        For i = 1 To TX_CONFIG.config_input_byte(2)
            Y_Table.Rows.Add(Format(TX_CONFIG.fp((i - 1) * 2), "#0.000"), Format(TX_CONFIG.fp(1 + (i - 1) * 2), "#####0.000"))
        Next i
        Return Y_Table
    End Function


    Private Sub DataGridChannel1_CellFormatting(sender As Object, e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DataGridChannel1.CellFormatting
    End Sub


    ''' <summary>
    ''' Setting e.Cancel keeps focus in the cell until a valid value is entered. Column 0 (mA) must
    ''' be numeric and within in_min to in_max; for example, 2.0 is rejected after Load because it
    ''' is below 3.5. Column 1 (process) must be numeric and within ±100,000,000.
    ''' </summary>
    Private Sub DataGridChannel1_CellValidating(sender As Object, e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DataGridChannel1.CellValidating
        Dim current As Integer
        If e.ColumnIndex = 0 Then

            ' CurrentCellAddress.Y is the row index of the cell being edited.
            current = DataGridChannel1.CurrentCellAddress.Y


            If (Not IsNumeric(e.FormattedValue)) Then
                MessageBox.Show("Signal value must be a numeric value.")
                e.Cancel = True
                Exit Sub
            Else
                ' If initial test passed, I clear the error text in the cell

                DataGridChannel1.Rows(e.RowIndex).ErrorText = Nothing
                ' Every row is checked against in_min and in_max (3.5 to 23 at load).
                If current > 0 Then
                    '   quick test on corresponding process value of previous
                    Dim process As Decimal = DataGridChannel1.Rows(current - 1).Cells(1).Value
                End If
                Dim signal As Decimal = e.FormattedValue
                ' do range test
                If e.FormattedValue > in_max Or e.FormattedValue < in_min Then
                    MessageBox.Show("Values must be input signal range")
                    e.Cancel = True
                    Exit Sub
                Else
                    ' If initial test passed, I clear the error text in the cell
                    DataGridChannel1.Rows(e.RowIndex).ErrorText = Nothing
                End If
            End If
        ElseIf e.ColumnIndex = 1 Then


            ' Confirm that the cell is not empty.
            If (Not IsNumeric(e.FormattedValue)) Then
                MessageBox.Show("Process value must be a numeric value.")
                e.Cancel = True
                Exit Sub
            Else
                ' If initial test passed, I clear the error text in the cell


                DataGridChannel1.Rows(e.RowIndex).ErrorText = Nothing

                If (e.FormattedValue > 100000000.0 Or e.FormattedValue < -100000000.0) Then
                    MessageBox.Show("Values must be withing  process range of -100000000.0 to 100000000.0 units")
                    e.Cancel = True
                Else
                    ' If initial test passed, I clear the error text in the cell

                    DataGridChannel1.Rows(e.RowIndex).ErrorText = Nothing
                    Exit Sub
                End If

            End If

        End If
    End Sub
    ''' <summary>
    ''' Passes TX_CONFIG to Command_READ_CONFIG. It returns True on failure, following the "True
    ''' means error" convention of the other helpers, and both a non-OK status and a raised error
    ''' close the port. Success returns the default False.
    ''' </summary>
    Private Function read_device_into_TX_CONFIG() As Boolean
        Dim temp As Object
        Dim ret As FT_ERRORS
        On Error GoTo L0

        ret = USB_FTDI.Command_READ_CONFIG(dserial, TX_CONFIG, 1)
        If ret <> FT_ERRORS.FT_OK Then
            On Error GoTo L0
            temp = MsgBox("Error reading Config", MsgBoxStyle.Exclamation)
            read_device_into_TX_CONFIG = True
            USB_FTDI.Close_Port()
            Exit Function
        End If

        Exit Function
L0:
        MessageBox.Show("Error  reading device")
        USB_FTDI.Close_Port()
        ' Under Option Strict Off, Return 1 converts to True, the error result.
        Return 1
    End Function
    ''' <summary>
    ''' Follows the same convention: True with the port closed on a non-OK status or raised error,
    ''' and False (Return 0) on success.
    ''' </summary>
    Private Function write_TX_config_to_device() As Boolean
        Dim temp As Object
        Dim ret As FT_ERRORS
        On Error GoTo L0

        ret = USB_FTDI.Command_WRITE_CONFIG(dserial, TX_CONFIG, 1)
        If ret <> FT_ERRORS.FT_OK Then
            On Error GoTo L0
            temp = MsgBox("Error writing config", MsgBoxStyle.Exclamation)
            write_TX_config_to_device = True
            USB_FTDI.Close_Port()
            Exit Function
        End If
        Return 0
L0:
        temp = MsgBox("Error writing config", MsgBoxStyle.Exclamation)
        write_TX_config_to_device = True
        USB_FTDI.Close_Port()
    End Function

    ''' <summary>
    ''' Copies TX_CONFIG into the controls and returns True on failure. When config_input_byte(0) is
    ''' 0, the setpoint and band limits come from the built-in min/max tables indexed by the segment
    ''' count; otherwise they come from process low and high (floats 2 and 3). Ranges are set before
    ''' the values are assigned, and dead bands always start at 0.
    ''' </summary>
    Private Function write_TX_config_to_editor() As Boolean


        On Error GoTo L0
        If loading = False Then
            ' Write to screen the values in the TX config structure

            If TX_CONFIG.config_input_byte(0) = 0 Then
                ' using standard lins - service modes
                min_process = VALNOTRA1600_min_process(TX_CONFIG.config_input_byte(2))
                max_process = VALNOTRA1600_max_process(TX_CONFIG.config_input_byte(2))
            Else
                ' using special user limit function
                min_process = TX_CONFIG.config_input_float(2)
                max_process = TX_CONFIG.config_input_float(3)
            End If
            SetPointA.Maximum = max_process
            SetPointA.Minimum = min_process
            DeadBandA.Maximum = max_process
            DeadBandA.Minimum = 0
            HighBandA.Maximum = max_process
            HighBandA.Minimum = min_process
            LowBandA.Maximum = max_process
            LowBandA.Minimum = min_process

            SetPointB.Maximum = max_process
            SetPointB.Minimum = min_process
            DeadBandB.Maximum = max_process
            DeadBandB.Minimum = 0
            HighBandB.Maximum = max_process
            HighBandB.Minimum = min_process
            LowBandB.Maximum = max_process
            LowBandB.Minimum = min_process
            input_units = TX_CONFIG.units
            txtSignalRangeLow.Text = Format((TX_CONFIG.config_input_float(0)), "#0.000")
            txtSignalRangeHigh.Text = Format((TX_CONFIG.config_input_float(1)), "#0.000")
            ' A code of 1 shows a filter of 0; any other code is divided by 8, so 16 shows 2 and
            ' 40 shows 5.
            If TX_CONFIG.config_output_int(2) = 1 Then
                filter.Value = 0
            Else
                filter.Value = TX_CONFIG.config_output_int(2) / 8

            End If
            cboMaths1.SelectedIndex = TX_CONFIG.config_output_int(3)
            Segments.Value = TX_CONFIG.config_input_byte(2)
            ' The box is ticked in the same case (config_input_byte(0) = 0) that takes the limits
            ' from the built-in tables above.
            If TX_CONFIG.config_input_byte(0) = 0 Then
                CheckBoxUserLin.Checked = True
            Else
                CheckBoxUserLin.Checked = False

            End If
            txtIn1ProcessUnits.Text = TX_CONFIG.units
            lblOut1ProcessUnits.Text = TX_CONFIG.units
            Dim min As Decimal
            Dim max As Decimal
            min = TX_CONFIG.config_input_float(2)
            max = TX_CONFIG.config_input_float(3)

            txtIn1ProcessLow.Text = Format(TX_CONFIG.config_input_float(2), "######0.000")
            txtIn1ProcessHigh.Text = Format(TX_CONFIG.config_input_float(3), "######0.000")
            txtIn1ProcessUnits.Text = TX_CONFIG.units
            lblOut1ProcessUnits.Text = TX_CONFIG.units
            lblOut1ProcessUnits_2.Text = TX_CONFIG.units
            ' The Single values are converted to text implicitly under Option Strict Off. Relay A
            ' takes output floats 0 to 3 and relay B takes 4 to 7.
            SetPointA.Text = TX_CONFIG.config_output_floats(0)
            DeadBandA.Text = TX_CONFIG.config_output_floats(1)
            ' Set point B

            SetPointB.Text = TX_CONFIG.config_output_floats(4)
            DeadBandB.Text = TX_CONFIG.config_output_floats(5)

            ' LowBand A
            LowBandA.Text = TX_CONFIG.config_output_floats(2)
            HighBandA.Text = TX_CONFIG.config_output_floats(3)
            ' LowBand B
            LowBandB.Text = TX_CONFIG.config_output_floats(6)
            HighBandB.Text = TX_CONFIG.config_output_floats(7)

            cboTripActionA.SelectedIndex = TX_CONFIG.config_output_int(0)
            cboTripActionB.SelectedIndex = TX_CONFIG.config_output_int(1)
            txtTagNumber1.Text = TX_CONFIG.tag_number
        Else
            ' if commms is lost then in the middle of an update of the editor then the loading flag can be left set! 
            ' test for this state and drop out 
            USB_FTDI.Close_Port()
            Return 1
        End If

        ' The grid is redrawn only after the controls are filled, so it shows the same TX_CONFIG,
        ' including the current units in its second column header.
        Call Draw_X_Y_Grid1()
        Exit Function
L0:
        MessageBox.Show("Error  reading config")
        USB_FTDI.Close_Port()
        Return 1
    End Function

End Class
