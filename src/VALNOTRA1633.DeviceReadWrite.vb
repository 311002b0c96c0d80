' Partial form that edits one transmitter configuration held in the shared Globals.TX_CONFIG and
' exchanges it with a USB device. On load it fills TX_CONFIG from a default XML file and copies it
' into the controls through write_TX_config_to_editor. Timer1 then polls for the device and
' enables the Read, Write and process buttons only while it is present. Read copies device to
' TX_CONFIG to controls, Write copies controls to TX_CONFIG to device, and the process button runs
' Read before fetching live readings. The helpers shown return True on failure, and
' Globals.loading, when True, makes the grid and editor refresh do nothing.
Partial Public Class VALNOTRA1633
    Inherits System.Windows.Forms.Form

#Region "data"
#End Region

#Region "controls"
#End Region

#Region "initialise"

    ''' <summary>
    ''' Sets up the form's controls with loading held True, then clears loading before
    ''' DefaultToEditor and Draw_X_Y_Grid1, because both would do nothing while it is True.
    ''' </summary>
    Private Sub VALNOTRA1633_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If Globals.HELP_ON = True Then
            Me.Help.Visible = True
        Else
            Me.Help.Visible = False
        End If
        If CALIBRATION_ON = False Then
            Calibration.Visible = False
        Else
            Calibration.Visible = True
        End If
        PanelCal.Visible = False
        Me.Text = VALNOTRA1633_MODEL + " " + VALNOTRA1633_TITLE

        ' Create ToolTip and associate it with the controls.
        Dim Tip As New ToolTip()
        Tip.ShowAlways = True
        Tip.SetToolTip(Me.cmdProcess, " select input signal  ")
        Tip.SetToolTip(Me.cmdRTD, " select rtd sensor input  ")
        Tip.SetToolTip(Me.cboRTD, " Select RTD sensor type  ")
        Tip.SetToolTip(Me.txtSignalRangeLow, " Low scale ")
        Tip.SetToolTip(Me.txtSignalRangeHigh, "high scale ")
        Tip.SetToolTip(Me.filter, "Set filter Time Constant in seconds")
        Tip.SetToolTip(Me.txtIn1ProcessUnits, "Enter process units (up to 4 characters)")
        Tip.SetToolTip(Me.txtTagNumber1, "Enter tag Number (up to 20 characters)")
        Tip.SetToolTip(Me.RadButtInKohms, "Select ohms process input")
        Tip.SetToolTip(Me.RadButtInSlide, "Select slide wire process input")
        Tip.SetToolTip(Me.DegC, "Select °C units")
        Tip.SetToolTip(Me.DegF, "Select °F units")
        Tip.SetToolTip(Me.DataGridChannel1, "User Linearisation - Use data grid to enter up to 22 segments of (signal to process) variables")
        Tip.SetToolTip(Me.Segments, "Select the number of segments required for user lin function")
        Tip.SetToolTip(Me.SetPointA, "Select or enter setpoint A in process units")
        Tip.SetToolTip(Me.SetPointB, "Select or enter setpoint B in process units")
        Tip.SetToolTip(Me.HighBandA, "Select or enter high band A in process units")
        Tip.SetToolTip(Me.HighBandB, "Select or enter high band B in process units")
        Tip.SetToolTip(Me.LowBandA, "Select or enter low band A in process units")
        Tip.SetToolTip(Me.LowBandB, "Select or enter low band B in process units")
        Tip.SetToolTip(Me.DeadBandA, "Select or enter dead band A in process units")
        Tip.SetToolTip(Me.DeadBandB, "Select or enter dead band B in process units")
        Tip.SetToolTip(Me.cboTripActionA, "Select Relay A action")
        Tip.SetToolTip(Me.cboTripActionB, "Select Relay B action")
        Tip.SetToolTip(Me.ScanRate, "Select or enter desired record update period in minutes")
        Tip.SetToolTip(Me.ButtonScreen, "Start recording - Begin recording data.")
        Tip.SetToolTip(Me.ButtonHalt, "Stop recording - Stop recording data.")

        ' Both the Write and Read buttons start disabled here and are only enabled by Timer1_Tick
        ' once the device is found.
        ScanRate.Value = 1
        Globals.loading = True
        Timerscan.Enabled = False
        Me.Cursor = Cursors.Default
        cboRTD.Visible = False
        ' Starting Timer1 begins device polling; until the first tick the device buttons stay
        ' disabled.
        Timer1.Enabled = True
        DataGridChannel1.Visible = True
        Segments.Visible = True
        lblsegments1.Visible = True

        ToolStripButtonWrite.Enabled = False
        ToolStripButtonWrite.Visible = True

        ToolStripButtonRead.Enabled = False
        ToolStripButtonRead.Visible = True

        ToolStripSeparator1.Visible = False
        ToolStripSeparator2.Visible = False

        READPROCESS.Enabled = False
        READPROCESS.Visible = False

        ToolStripButtonScan.Visible = False
        ToolStripButtonScan.Enabled = False

        Panel3.Visible = False
        txtIn1ProcessUnits.Visible = False
        PanelTempUnits.Visible = True
        DegC.Checked = True
        txtIn1ProcessUnits.Visible = False
        PanelMonitor.Visible = False
        ButtonHalt.Visible = False
        ButtonScreen.Visible = False
        ButtonScreen.BackColor = Color.LightGray
        ScanRate.Value = 1
        ToolStripButtonScan.Visible = False
        ' This must come before DefaultToEditor: with loading still True,
        ' write_TX_config_to_editor would only close the port and return True without filling any
        ' control.
        Globals.loading = False

        DefaultToEditor()
        Draw_X_Y_Grid1()
    End Sub
    ''' <summary>
    ''' Loads the default RTD configuration into TX_CONFIG, overwrites the relay and filter settings
    ''' with fixed defaults, and pushes the result into the controls.
    ''' </summary>
    Sub DefaultToEditor()
        Dim myappfile As String, sp As New specialfolder

        ' Any runtime error here is skipped and the next statement runs, so a failed XML load
        ' leaves TX_CONFIG with whatever it held before.
        On Error Resume Next

        myappfile = Nothing

        Me.Cursor = Cursors.WaitCursor

        myappfile = sp.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\PT100_3851_C.xml"
        get_input_xml(myappfile)
        Mode = "RTD"
        input_units = "ohms"
        ' The signal limits used by the grid validation come from the first two input floats after
        ' the XML load.
        in_min = Globals.TX_CONFIG.config_input_float(0)
        in_max = Globals.TX_CONFIG.config_input_float(1)
        ' Relay A settings occupy output floats 0 to 3 and relay B settings 4 to 7, in the same
        ' order write_TX_config_to_editor reads them back.
        Globals.TX_CONFIG.config_output_floats(0) = 50.0 ' Setpoint A
        Globals.TX_CONFIG.config_output_floats(1) = 0.1 ' Deadband
        Globals.TX_CONFIG.config_output_floats(2) = 25.0 ' low Band A
        Globals.TX_CONFIG.config_output_floats(3) = 75.0 ' High band A

        Globals.TX_CONFIG.config_output_floats(4) = 50.0 ' Setpoint B
        Globals.TX_CONFIG.config_output_floats(5) = 0.1 ' Deadband
        Globals.TX_CONFIG.config_output_floats(6) = 25.0 ' low Band B
        Globals.TX_CONFIG.config_output_floats(7) = 75.0 ' High Band B

        ' Output ints 0 and 1 become the relay A and B action indexes in the editor; int 2 set to
        ' 1 shows as a filter of 0.
        Globals.TX_CONFIG.config_output_int(0) = 0
        Globals.TX_CONFIG.config_output_int(1) = 0
        Globals.TX_CONFIG.config_output_int(2) = 1
        Globals.TX_CONFIG.config_output_int(1) = 0 '  0 fahrenheit
        Me.Cursor = Cursors.Default
        write_TX_config_to_editor()
        ' Sorting by column 0 keeps the grid rows in ascending signal order.
        Me.DataGridChannel1.Sort(DataGridChannel1.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
    End Sub
    ''' <summary>
    ''' Shows the live signal and process values and the two relay states; a zero state shows OFF in
    ''' green, any other value shows ON in red, and Data_4/Data_5 are set to "0" or "1" to match.
    ''' </summary>
    Private Sub ProcessToEditor()
        Me.lblIn1Signal.Text = Format(PROCESS_1.processValue(1), "0.000")
        Me.lblCh1Proces.Text = Format(PROCESS_1.processValue(2), "0.000")
        If MY_PROCESS_DATA.PROCESS_DATA(3) = 0 Then
            Me.TripAState.Text = "OFF"
            Data_4 = "0"
            Me.TripAState.ForeColor = Color.SpringGreen
        Else
            Me.TripAState.Text = "ON"
            Data_4 = "1"
            Me.TripAState.ForeColor = Color.Red
        End If

        If MY_PROCESS_DATA.PROCESS_DATA(4) = 0 Then
            Me.TripBState.Text = "OFF"
            Data_5 = "0"
            Me.TripBState.ForeColor = Color.SpringGreen
        Else
            Me.TripBState.Text = "ON"
            Data_5 = "1"
            Me.TripBState.ForeColor = Color.Red
        End If

    End Sub
#End Region

#Region "read Write"
    ''' <summary>
    ''' Polls for the device on every tick. IsDeviceConnected returning 0 is the found case; it sets
    ''' dserial, which every later device command uses.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim i As Byte
        ' The timer is stopped while the check runs and re-enabled at the end of both branches.
        Timer1.Enabled = False
        i = CType(USB_FTDI.IsDeviceConnected("DINTRIP2"), Byte)
        If i = 0 Then

            dserial = "DINTRIP2"

            ToolStripButtonWrite.Enabled = True
            ToolStripButtonWrite.Visible = True

            ToolStripButtonRead.Enabled = True
            ToolStripButtonRead.Visible = True

            READPROCESS.Enabled = True
            READPROCESS.Visible = True

            ToolStripButtonScan.Visible = True
            ToolStripButtonScan.Enabled = True

            Panel3.Visible = True
            Threading.Thread.Sleep(200)

            ToolStripSeparator1.Visible = True
            ToolStripSeparator2.Visible = True
            ' A Boolean converts to 0 only when False, so Timer5 is started only when the previous
            ' state was not connected.
            If CType(connection, Integer) = 0 Then
                Timer5.Enabled = True
            Else
                connection = True
            End If

        Else
            ' With no device, dserial is set to a placeholder, the device buttons are disabled,
            ' the warning is shown and the port is closed.
            dserial = "NO_DEVICE"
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
            connection = False
            Warning.Visible = True
            Timer5.Enabled = True
            Close_Port()

        End If



        Timer1.Enabled = True
    End Sub
    ''' <summary>
    ''' Reads the configuration from the device and shows it. The timer is held off throughout, and
    ''' every exit path re-enables it and restores the cursor.
    ''' </summary>
    Private Sub ToolStripButtonRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo L1

        ' Units are reset to °C, with deg_F cleared to match, before the device values are
        ' displayed.
        DegC.Checked = True

        clear_process_data()

        deg_F = 0 ' fahrenheit

        Dim result As Boolean
        result = read_device_into_TX_CONFIG()
        ' True means the read failed; read_device_into_TX_CONFIG has already shown its own message
        ' and closed the port.
        If result Then
            Me.Cursor = Cursors.Default
            Timer1.Enabled = True
            Exit Sub
        End If
        ' A value above 3 in input byte 3 means the device is not set up for process use, so the
        ' defaults are loaded and written straight to it through the Write handler, which
        ' re-enables Timer1 itself.
        If Globals.TX_CONFIG.config_input_byte(3) > 3 Then
            MessageBox.Show("Device connected is not configured for process use - default process setting will now be downloaded to device")
            Call DefaultToEditor()
            ToolStripButtonWrite_Click(ToolStripButtonWrite, System.EventArgs.Empty)
        End If


        ' write_TX_config_to_editor sets Warning visible on success, so hiding it afterwards marks
        ' a completed read.
        result = write_TX_config_to_editor()
        If result Then GoTo L1

        Me.Cursor = Cursors.Default

        Timer1.Enabled = True
        Warning.Visible = False
        Exit Sub
L1:

        MsgBox("error reading data")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Warning.Visible = True
        Exit Sub
    End Sub
    ''' <summary>
    ''' Copies the controls into TX_CONFIG and sends it to the device, reporting success with a
    ''' message box.
    ''' </summary>
    Private Sub ToolStripButtonWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.Click
        Dim result As Boolean

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' Moving focus to another control lets the control currently being edited run its
        ' validation before the editor is read.
        txtTagNumber1.Focus()
        On Error GoTo L1

        clear_process_data()
        result = write_editor_into_TX_config()
        ' A True result leaves quietly without a message, because the device is not written.
        If result Then
            Me.Cursor = Cursors.Default
            Timer1.Enabled = True
            Exit Sub
        End If

        result = write_TX_config_to_device()
        If result Then GoTo L1
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Warning.Visible = False
        MessageBox.Show("Configuration Successfully Sent To Device")
        Exit Sub
L1:
        MsgBox("error loading data")
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Warning.Visible = True
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Runs a full configuration read first, which also sets in_min and in_max, then reads one
    ''' process sample with argument 1 into MY_PROCESS_DATA and displays it.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo L0
        Call ToolStripButtonRead_Click(1, Nothing)

        Dim ft As FT_ERRORS = Command_READ_CHANNEL_PROCESS(dserial, MY_PROCESS_DATA, 1)

        ' Any failed status jumps to L0, which only restores the timer and cursor without a
        ' message or any display change.
        If ft <> FT_ERRORS.FT_OK Then
            GoTo L0
        Else

            ' A signal outside the input limits shows "Range" for both values; for example, with
            ' ohms input (-0.1 to 10050) a reading of 10100 gives "Range".
            If MY_PROCESS_DATA.PROCESS_DATA(1) > in_max Or MY_PROCESS_DATA.PROCESS_DATA(1) < in_min Then
                lblIn1Signal.Text = "Range"
                Data_1 = "RANGE"
                lblCh1Proces.Text = "Range"
                Data_2 = "RANGE"

            Else
                lblIn1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")
                Data_1 = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")
                lblCh1Proces.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0")
                Data_2 = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0")
            End If

            If MY_PROCESS_DATA.PROCESS_DATA(3) = 0 Then
                Me.TripAState.Text = "OFF"
                Data_4 = "0"
                Me.TripAState.ForeColor = Color.SpringGreen
            Else
                Me.TripAState.Text = "ON"
                Data_4 = "1"
                Me.TripAState.ForeColor = Color.Red
            End If

            If MY_PROCESS_DATA.PROCESS_DATA(4) = 0 Then
                Me.TripBState.Text = "OFF"
                Data_5 = "0"
                Me.TripBState.ForeColor = Color.SpringGreen
            Else
                Me.TripBState.Text = "ON"
                Data_5 = "1"
                Me.TripBState.ForeColor = Color.Red
            End If
            ' Data_5 to Data_8 are all set to empty strings here, so Data_5 ends empty after being
            ' set from relay B above.
            Data_5 = ""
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

#End Region

#Region "x_y"
    ''' <summary>
    ''' Rebinds the grid to a freshly built table each call, then sets column widths and sorts by
    ''' signal. It does nothing while loading is True.
    ''' </summary>
    Public Sub Draw_X_Y_Grid1()
        If Globals.loading = True Then Exit Sub
        DataGridChannel1.DataSource = X_Y_Table1() 'drawing the table
        DataGridChannel1.Columns.Item(0).Width = 80
        DataGridChannel1.Columns.Item(1).Width = 140
        Me.DataGridChannel1.Sort(DataGridChannel1.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
    End Sub
    ''' <summary>
    ''' Builds the linearisation table from TX_CONFIG. Input byte 2 gives the row count, and fp
    ''' holds interleaved pairs: row i uses fp(2*(i-1)) as signal and fp(2*(i-1)+1) as process, so
    ''' row 3 reads fp(4) and fp(5).
    ''' </summary>
    Function X_Y_Table1() As DataTable
        Dim i As Byte, l As Byte
        ' Here we create a DataTable with two columns.
        Dim X_Y_Table As DataTable = New DataTable
        ' Column headers are the current input units and the process units in brackets; both
        ' columns are typed Decimal, so the formatted strings are converted back to numbers.
        X_Y_Table.Columns.Add(input_units, GetType(Decimal))
        X_Y_Table.Columns.Add("(" & Globals.TX_CONFIG.units & ")", GetType(Decimal))

        l = TX_CONFIG.config_input_byte(2)
        ' When the count byte is 0 the loop does not run and the table has headers only.
        For i = 1 To l
            X_Y_Table.Rows.Add( _
            Format(Globals.TX_CONFIG.fp(((i - 1) * 2)), "####0.000"), _
            Format(Globals.TX_CONFIG.fp(1 + ((i - 1) * 2)), "#####0.000") _
            )
        Next

        Return X_Y_Table

    End Function
    Private Sub DataGridChannel1_CellFormatting(ByVal sender As Object, _
            ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) _
            Handles DataGridChannel1.CellFormatting

    End Sub
    ''' <summary>
    ''' Validates grid edits before they commit; setting e.Cancel keeps the cell in edit until a
    ''' valid value is entered.
    ''' </summary>
    Private Sub DataGridChannel1_CellValidating(ByVal sender As Object, _
            ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) _
            Handles DataGridChannel1.CellValidating

        Dim g As Boolean
        Dim currentRow As Integer
        Dim currentValue As Decimal
        Dim previousValue As Decimal

        g = e.ColumnIndex = 0
        If g = True Then
            Dim pt As Point
            pt = DataGridChannel1.CurrentCellAddress
            currentRow = pt.Y
            g = Not IsNumeric(e.FormattedValue)
            If g = True Then
                MessageBox.Show("Signal value must be a numeric value.")
                e.Cancel = True
                Exit Sub
            Else
                DataGridChannel1.Rows(e.RowIndex).ErrorText = Nothing
            End If
            ' currentRow is the row of the current cell. The previous row is read only for rows after
            ' the first; the signal-range check runs for every row.
            g = currentRow > 0
            If g = True Then
                previousValue = CDec(DataGridChannel1.Rows(currentRow - 1).Cells(1).Value) 'last value in
            End If
            currentValue = CDec(e.FormattedValue) 'current cell valaue
            ' The signal must lie within in_min..in_max; in ohms process mode 10060 is rejected
            ' because the limit is 10050.
            g = e.FormattedValue > in_max Or e.FormattedValue < in_min
            If g = True Then
                MessageBox.Show("Values must be withing  input signal range")
                e.Cancel = True
                Exit Sub
            End If

            DataGridChannel1.Rows(e.RowIndex).ErrorText = Nothing

        End If
        g = e.ColumnIndex = 1
        If g = True Then

            g = Not IsNumeric(e.FormattedValue)
            If g = True Then
                MessageBox.Show("Process value must be a numeric value.")
                e.Cancel = True
                Exit Sub
            Else
                DataGridChannel1.Rows(e.RowIndex).ErrorText = Nothing
            End If
            ' Process values are limited to ±100000000; for example, 250000000 sets the row error
            ' text, shows it and cancels the edit.
            g = e.FormattedValue > 100000000.0 Or e.FormattedValue < -100000000.0
            If g = True Then
                DataGridChannel1.Rows(e.RowIndex).ErrorText = _
                "Values must be withing  process range of -100000000.0 to 100000000.0 units"
                MessageBox.Show(DataGridChannel1.Rows(e.RowIndex).ErrorText)
                e.Cancel = True
                Exit Sub
            End If
            DataGridChannel1.Rows(e.RowIndex).ErrorText = Nothing
        End If
    End Sub

#End Region

#Region "read write"
    ''' <summary>
    ''' Reads the device configuration into TX_CONFIG using dserial. It returns False on success and
    ''' leaves the port open; on a bad status or runtime error it shows a message, closes the port
    ''' and returns True.
    ''' </summary>
    Private Function read_device_into_TX_CONFIG() As Boolean
        Dim result As FT_ERRORS
        Dim failed As Boolean
        On Error GoTo L0
        result = Command_READ_CONFIG(dserial, TX_CONFIG, 1)
        If result <> FT_ERRORS.FT_OK Then

            On Error GoTo L0
            MsgBox("Error reading Config", MsgBoxStyle.Exclamation)
            failed = True
            GoTo cleanup

        End If
        Return False
cleanup:

        Close_Port()
        read_device_into_TX_CONFIG = failed
        Exit Function

L0:
        MessageBox.Show("Error  reading device")
        Close_Port()


        Return True
    End Function
    ''' <summary>
    ''' Sends TX_CONFIG to the device with the same contract as the read: False on success with the
    ''' port left open, True after a message and port close on any failure.
    ''' </summary>
    Private Function write_TX_config_to_device() As Boolean
        Dim result As FT_ERRORS
        Dim failed As Boolean

        On Error GoTo L0
        result = Command_WRITE_CONFIG(dserial, TX_CONFIG, 1)
        If result <> FT_ERRORS.FT_OK Then
            On Error GoTo L0
            MsgBox("Error writing config", MsgBoxStyle.Exclamation)
            failed = True
            GoTo cleanup
        End If

        Return False
cleanup:

        Close_Port()
        write_TX_config_to_device = failed
        Exit Function

L0:
        MsgBox("Error writing config", MsgBoxStyle.Exclamation)
        Close_Port()
        Return True
    End Function
    ''' <summary>
    ''' Copies TX_CONFIG into the editor controls and sets the mode, units and signal limits used
    ''' elsewhere. Returns False on success; returns True after closing the port if loading is set
    ''' or any statement fails.
    ''' </summary>
    Private Function write_TX_config_to_editor() As Boolean

        On Error GoTo L0

        If loading = False Then
            ' When config_input_byte(0) is 0 the unit is in process mode. The process limits then
            ' come from the VALNOTRA1600 tables indexed by config_input_byte(2); otherwise they come
            ' from config_input_float(2) and (3).
            If TX_CONFIG.config_input_byte(0) = 0 Then
                min_process = CDec(VALNOTRA1600_min_process(TX_CONFIG.config_input_byte(2)))
                max_process = CDec(VALNOTRA1600_max_process(TX_CONFIG.config_input_byte(2)))
            Else
                min_process = TX_CONFIG.config_input_float(2)
                max_process = TX_CONFIG.config_input_float(3)
            End If

            ' Setpoint and band controls take the process limits, while deadbands are allowed from
            ' 0 up to the process maximum.
            SetPointA.Maximum = max_process
            SetPointA.Minimum = min_process
            DeadBandA.Maximum = max_process
            DeadBandA.Minimum = 0.0
            HighBandA.Maximum = max_process
            HighBandA.Minimum = min_process
            LowBandA.Maximum = max_process
            LowBandA.Minimum = min_process
            SetPointB.Maximum = max_process
            SetPointB.Minimum = min_process
            DeadBandB.Maximum = max_process
            DeadBandB.Minimum = 0.0
            HighBandB.Maximum = max_process
            HighBandB.Minimum = min_process
            LowBandB.Maximum = max_process
            LowBandB.Minimum = min_process
            Warning.Visible = True


            txtIn1ProcessUnits.Text = Globals.TX_CONFIG.units

            If TX_CONFIG.config_input_byte(0) = 0 Then

                Mode = "PROCESS"
                cboRTD.Visible = False
                RadButtInKohms.Visible = True
                RadButtInSlide.Visible = True
                ' Holding loading True while the radio buttons are set makes Draw_X_Y_Grid1 and
                ' this method do nothing during that window.
                loading = True
                If TX_CONFIG.config_input_byte(3) = 0 Then
                    RadButtInKohms.Checked = True
                Else
                    RadButtInSlide.Checked = True
                End If
                loading = False
                lblsegments1.Visible = True
                Segments.Visible = True
                If TX_CONFIG.config_input_byte(3) = 0 Then
                    input_units = "ohms"
                Else
                    input_units = "%"
                End If
                DataGridChannel1.Visible = True
                ' Process-mode signal limits are fixed: -0.1 to 10050 for ohms input and -0.5 to
                ' 105 for slide-wire percent.
                If TX_CONFIG.config_input_byte(3) = 0 Then
                    in_min = -0.1
                    in_max = 10050.0

                Else
                    in_min = -0.5
                    in_max = 105.0
                End If
            Else
                RadButtInKohms.Visible = False
                RadButtInSlide.Visible = False

                lblsegments1.Visible = False
                Segments.Visible = False
                DataGridChannel1.Visible = False

                If TX_CONFIG.config_input_byte(3) = 0 Then
                    input_units = "ohms"
                Else
                    input_units = "%"
                End If
                ' Outside process mode, input byte 3 selects RTD when 0 and TC otherwise, and the
                ' signal limits come from the first two input floats.
                If TX_CONFIG.config_input_byte(3) = 0 Then
                    Mode = "RTD"
                Else
                    Mode = "TC"
                End If


                in_min = Globals.TX_CONFIG.config_input_float(0)
                in_max = Globals.TX_CONFIG.config_input_float(1)

            End If

            txtTagNumber1.Text = Globals.TX_CONFIG.tag_number

            ' Process mode shows the signal range and redraws the grid; other modes show the
            ' process range from input floats 2 and 3 instead.
            If Mode = "PROCESS" Then
                txtSignalRangeLow.Text = Format(Globals.TX_CONFIG.config_input_float(0), "#####0.000")
                txtSignalRangeHigh.Text = Format(Globals.TX_CONFIG.config_input_float(1), "#####0.000")

                LBLtITLE.Text = Globals.TX_CONFIG.title
                Segments.Value = CDec(Globals.TX_CONFIG.config_input_byte(2))
                ' draw grid

                X_Y_Table1()
                Draw_X_Y_Grid1()
            Else

                LBLtITLE.Text = Globals.TX_CONFIG.title
                txtSignalRangeLow.Text = Format(Globals.TX_CONFIG.config_input_float(2), "#####0.000")
                txtSignalRangeHigh.Text = Format(Globals.TX_CONFIG.config_input_float(3), "#####0.000")


            End If

            ' The filter stores quarter seconds, except that 1 shows as 0; for example, a stored 8
            ' displays as 2 and a stored 2 as 0.5.
            If TX_CONFIG.config_output_int(2) = 1 Then
                filter.Value = 0
            Else
                filter.Value = CDec(TX_CONFIG.config_output_int(2) / 4)
            End If
            txtIn1ProcessUnits.Text = Globals.TX_CONFIG.units

            SetPointA.Text = Globals.TX_CONFIG.config_output_floats(0)
            DeadBandA.Text = Globals.TX_CONFIG.config_output_floats(1)
            SetPointB.Text = Globals.TX_CONFIG.config_output_floats(4)
            DeadBandB.Text = Globals.TX_CONFIG.config_output_floats(5)
            LowBandA.Text = Globals.TX_CONFIG.config_output_floats(2)
            HighBandA.Text = Globals.TX_CONFIG.config_output_floats(3)
            LowBandB.Text = Globals.TX_CONFIG.config_output_floats(6)
            HighBandB.Text = Globals.TX_CONFIG.config_output_floats(7)
            ' A stored action index outside the combo's item range makes this assignment fail,
            ' which lands in L0 and returns True.
            cboTripActionA.SelectedIndex = Globals.TX_CONFIG.config_output_int(0)
            cboTripActionB.SelectedIndex = Globals.TX_CONFIG.config_output_int(1)

        Else
            Call Close_Port()
            Return True
        End If

        Return False

L0:
        MessageBox.Show("Error  reading config")

        Call Close_Port()

        Return True
    End Function

#End Region


End Class
