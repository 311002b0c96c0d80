' Edits, loads, saves and writes the configuration of a USB-connected transmitter, and reads and
' records its live values. The shared TX_CONFIG record is at the centre.
' read_device_into_TX_CONFIG and the XML loads fill it, write_TX_config_to_editor copies it into
' the controls, write_editor_into_TX_config copies the controls back, and
' write_TX_config_to_device sends it. Timer1 polls for a configurator and stores its serial in
' dserial, which every USB_LOOP call uses, so each device action stops Timer1 while it runs. The
' global loading flag lets code set controls without their change handlers resetting TX_CONFIG.
' Set_Update and clr_update track whether the editor still matches the device.
Imports System.IO
Imports System.IO.Ports
Imports System.Threading
Imports System.Globalization

''' <summary>
''' Every Boolean helper in this class returns False when it succeeded and True when it failed and
''' its caller should stop; the helper has already shown any message.
''' </summary>
Public Class TTR_PRO

    ''' <summary>
    ''' True once Timer1 has found a configurator. Because of it, the SYNC DEVICE prompt is raised
    ''' once per connection and not on every poll; it is cleared when no device is found.
    ''' </summary>
    Private connection As Boolean
    Private preview As Boolean
    Private edit As Boolean
    Private offset As Boolean
    Private edit_sensor As Boolean
    Private my_filename As String
    Private filename As String
    Private logTimer As Integer
    Private logRate As Integer
    Private my_time As String
    Private my_date As String
    Private Lin_Type As Byte
    Public PresentTab As Byte
    Public setup As Boolean
    Public max_segments As Byte
    Public max_poly_coefficients As Byte
    Public max_X_Y_coefficients As Byte
    Private CallingForm As Object
    Private mlabel() As System.Windows.Forms.Label
    Private ConnectedTodevice As Boolean
    ''' <summary>
    ''' The accepted input signal window. The grid's signal column refuses values outside it, and
    ''' live reads show Range instead of a value outside it. It is set by the input type: ohms,
    ''' slide wire or temperature.
    ''' </summary>
    Private in_min As Decimal
    Private in_max As Decimal
    ''' <summary>
    ''' X_Y_Table1 uses this as the name of the grid's first column. The live read paths in
    ''' Timerscan_Tick and start_scan overwrite it with a unit suffix.
    ''' </summary>
    Private input_units As String
    ''' <summary>
    ''' Holds PROCESS or RTD and is set by write_TX_config_to_editor and the input radio buttons.
    ''' Only in PROCESS does write_editor_into_TX_config copy the point count and grid points into
    ''' TX_CONFIG.
    ''' </summary>
    Private Mode As String
    ''' <summary>
    ''' Limits applied to both output scale spinners. In process mode the same values, widened by 10
    ''' percent, are stored in config_input_float(2) and (3).
    ''' </summary>
    Private min_process As Decimal
    Private max_process As Decimal
    ''' <summary>
    ''' When nonzero, the process limits and output scale are shown in Fahrenheit and converted back
    ''' to Celsius before they are stored.
    ''' </summary>
    Private deg_F As Byte
    ''' <summary>
    ''' Text of one live reading, passed to log as its columns. Data_1 to Data_4 hold the signal,
    ''' process value, mA output and percent output; Data_5 to Data_8 are blanked on each read, and
    ''' Data_9 and Data_10 are passed as they stand.
    ''' </summary>
    Private Data_1 As String
    Private Data_2 As String
    Private Data_3 As String
    Private Data_4 As String
    Private Data_5 As String
    Private Data_6 As String
    Private Data_7 As String
    Private Data_8 As String
    Private Data_9 As String
    Private Data_10 As String
    Private msrStreamToPrint As System.IO.StreamReader
    Private mftPrintFont As System.Drawing.Font

    ''' <summary>
    ''' Both timers are stopped before Close_Port, so no poll or record tick runs against the link
    ''' after it is closed.
    ''' </summary>
    Private Sub TTR_HTR_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        'close USB link 
        Timer1.Enabled = False
        Timerscan.Enabled = False
        Close_Port()
    End Sub
    Private Sub TTR_HTR_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A user close is always cancelled; the form is only hidden, so this instance and its TX_CONFIG
        ' edits survive and the calling form is shown again in its place.
        If e.CloseReason = CloseReason.UserClosing Then e.Cancel = True
        ' Timers stop before the port closes, so no tick touches the link while the form is
        ' hidden.
        Timerscan.Enabled = False
        Timer1.Enabled = False
        Close_Port()
        Me.Hide()
        If Not IsNothing(CallingForm) Then
            CallingForm.Show()
        End If
        ' Cleared so that a later close does not show the calling form a second time.
        CallingForm = Nothing
    End Sub
    Private Sub TTR_HTR_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
    End Sub
    ''' <summary>
    ''' Sets the title and tooltips, then disables or hides the device actions until Timer1 finds a
    ''' configurator. Finally it loads the default resistance configuration and draws its grid.
    ''' </summary>
    Private Sub TTR_HTR_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Text = SELECTED_MODEL & " " & SELECTED_MODEL_DESCRIPTION
        If HELP_ON Then
            Help.Visible = True
        Else
            Help.Visible = False
        End If

        ' Create the ToolTip and associate with the Form container.
        Dim toolTip1 As New ToolTip()
        toolTip1.ShowAlways = True
        Warning.Visible = True

        ' Set up the ToolTip text for the Object.

        toolTip1.SetToolTip(Me.txtSignalRangeLow, _
        " Low scale ")
        toolTip1.SetToolTip(Me.txtSignalRangeHigh, _
        "high scale ")
        toolTip1.SetToolTip(Me.filter, _
        "Set filter Time Constant in seconds")
        toolTip1.SetToolTip(Me.txtIn1ProcessUnits, _
        "Enter process units (up to 4 characters)")
        toolTip1.SetToolTip(Me.txtTagNumber1, _
       "Enter tag Number (up to 20 characters)")
        toolTip1.SetToolTip(Me.RadButtInKohms, _
      "Select ohms process input")
        toolTip1.SetToolTip(Me.RadButtInSlide, _
      "Select slide wire process input")
        toolTip1.SetToolTip(Me.DataGridChannel1, _
      "User Linearisation - Use data grid to enter up to 22 segments of (signal to process) variables")
        toolTip1.SetToolTip(Me.Segments, _
       "Select the number of segments required for user lin function")
        toolTip1.SetToolTip(Me.UpDownOutLow, _
      "Select or enter the low scale process output value")
        toolTip1.SetToolTip(Me.UpDownOutHigh, _
     "Select or enter the high scale process output value")
        toolTip1.SetToolTip(Me.cmdCal4mA, _
     "Configure Low scale process output against live input signal")
        toolTip1.SetToolTip(Me.cmdCal20mA, _
    "Configure high scale process output against live input signal")
        toolTip1.SetToolTip(Me.ButtonScreen, _
   "Start recording - Begin recording data.")
        toolTip1.SetToolTip(Me.ButtonHalt, _
   "Stop recording - Stop recording data.")

        ' While loading is set, the handlers and helpers that check it skip their work, so the
        ' control setup below does not reset TX_CONFIG or redraw the grid.
        loading = True
        Me.Cursor = Cursors.Default

        toolTip1.SetToolTip(Me.ScanRate, _
        "Select or enter desired record update period in minutes")

        ScanRate.Value = 1
        PanelMonitor.Visible = False
        ButtonHalt.Visible = False
        ButtonScreen.Visible = False
        ButtonScreen.BackColor = Color.LightGray
        ScanRate.Value = 1
        ToolStripButtonScan.Visible = False
        ' Starts the connection poll; its first tick enables the device buttons if a configurator
        ' is present.
        Timer1.Enabled = True
        DataGridChannel1.Visible = True
        Segments.Visible = True
        lblsegments1.Visible = True
        ToolStripSeparator1.Visible = False
        ToolStripSeparator2.Visible = False
        ToolStripButtonWrite.Enabled = False
        ToolStripButtonWrite.Visible = True
        ToolStripButtonRead.Enabled = False
        ToolStripButtonRead.Visible = True
        READPROCESS.Enabled = False
        READPROCESS.Visible = False
        ToolStripButtonScan.Visible = False
        ToolStripButtonScan.Enabled = False
        Panel3.Visible = False
        clr_update()
        txtIn1ProcessUnits.Visible = False
        lblMonitor.Visible = False
        lblMonitor.Text = ""
        lblMonitor.ForeColor = Color.Red

        loading = False

        DefaultToEditor()

        ' Draw_X_Y_Grid1 returns without drawing while loading is set, so both this call and
        ' DefaultToEditor run after loading is cleared.
        Draw_X_Y_Grid1()

    End Sub

    ''' <summary>
    ''' Resets TX_CONFIG to a resistance input in process mode with a four-point table and loads it
    ''' into the controls. The radio button is checked under loading, so
    ''' RadButtInKohms_CheckedChanged skips its own defaults. Any call it makes to
    ''' write_TX_config_to_editor returns at once while loading is still set.
    ''' </summary>
    Public Sub DefaultToEditor()

        LBLtITLE.Text = "Resistance"
        ' This is a wide default range of -1,000,000 to 1,000,000. write_TX_config_to_editor later
        ' replaces it with limits taken from the point table.
        min_process = -1000000
        max_process = 1000000
        UpDownOutLow.Minimum = min_process
        UpDownOutLow.Maximum = max_process
        UpDownOutHigh.Minimum = min_process
        UpDownOutHigh.Maximum = max_process


        loading = True
        RadButtInKohms.Checked = True
        loading = False

        ' The output scale is 10 to 10500 in process units. config_output_floats(4) and (5) get 4
        ' and 20, the same values write_editor_into_TX_config always stores. config_output_int(0)
        ' = 0 is one of the two values the read paths require.
        TX_CONFIG.config_output_floats(0) = 10
        TX_CONFIG.config_output_floats(1) = 10500
        TX_CONFIG.config_output_floats(4) = 4
        TX_CONFIG.config_output_floats(5) = 20
        TX_CONFIG.config_output_int(0) = 0

        If loading = False Then
            TX_CONFIG.config_input_byte(0) = 0
            TX_CONFIG.config_input_byte(3) = 0

            ' Input floats 0 and 1 hold the signal range shown in the range boxes. Floats 2 and 3
            ' hold the widened process range, which write_TX_config_to_editor recomputes.
            TX_CONFIG.config_input_float(0) = 10
            TX_CONFIG.config_input_float(1) = 10500
            TX_CONFIG.config_input_float(2) = 10
            TX_CONFIG.config_input_float(3) = 10500
            txtSignalRangeLow.Text = CSng(10)
            txtSignalRangeLow.Text = CSng(10500)
            TX_CONFIG.title = "Resistance"
            TX_CONFIG.units = "PV"
            ' These bound the values the grid accepts in its signal column.
            in_min = -0.1
            in_max = 10502


            ' Four breakpoints are stored as signal/process pairs in fp: (5,5), (10,10),
            ' (1000,1000) and (10502,10502), a one-to-one line. The entries up to fp(43) are
            ' zeroed, which is room for 22 pairs in all.
            TX_CONFIG.config_input_byte(2) = 4
            Segments.Value = 4
            TX_CONFIG.fp(0) = 5
            TX_CONFIG.fp(1) = 5
            TX_CONFIG.fp(2) = 10
            TX_CONFIG.fp(3) = 10
            TX_CONFIG.fp(4) = 1000
            TX_CONFIG.fp(5) = 1000
            TX_CONFIG.fp(6) = 10502
            TX_CONFIG.fp(7) = 10502
            For i As Integer = 8 To 43
                TX_CONFIG.fp(i) = 0
            Next i
        End If

        If loading = False Then
            write_TX_config_to_editor()
        End If
        ' Sorting by signal keeps the rows ascending, and write_editor_into_TX_config copies them
        ' into fp in that row order.
        DataGridChannel1.Sort(DataGridChannel1.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Shows PROCESS_1.processValue entries 1 to 4 in the signal, process, percent and output
    ''' labels, each with three decimals.
    ''' </summary>
    Private Sub ProcessToEditor()
        lblIn1Signal.Text = Format(PROCESS_1.processValue(1), "0.000")

        lblCh1Proces.Text = Format(PROCESS_1.processValue(2), "0.000")

        lblCh1PerOut.Text = Format(PROCESS_1.processValue(3), "0.000")

        lblOut1Signal.Text = Format(PROCESS_1.processValue(4), "0.000")

    End Sub


    ''' <summary>
    ''' Polls for a configurator on each tick, trying the USBCON serial first and USBCON_KOS second.
    ''' The first one present is stored in dserial for all later USB_LOOP calls and enables the
    ''' device buttons. When neither is present, dserial becomes NO_DEVICE, the device actions are
    ''' disabled and the port is closed. The timer stops itself on entry and is restarted on each of
    ''' the three exit paths.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        Timer1.Enabled = False
        If USB_FTDI.IsDeviceConnected("USBCON") = FT_ERRORS.FT_OK Then
            dserial = "USBCON"
            ToolStripButtonWrite.Enabled = True
            ToolStripButtonWrite.Visible = True
            ToolStripButtonRead.Enabled = True
            ToolStripButtonRead.Visible = True
            READPROCESS.Enabled = True
            READPROCESS.Visible = True
            ToolStripButtonScan.Visible = True
            ToolStripButtonScan.Enabled = True
            ' Only the first tick after a connect raises SYNC DEVICE, prompting once per
            ' connection for a read or write.
            If connection = False Then
                Warning.Text = "SYNC DEVICE"
                Warning.Visible = True
                connection = True
            End If

            Panel3.Visible = True
            Thread.Sleep(200)
            ToolStripSeparator1.Visible = True
            ToolStripSeparator2.Visible = True

            Timer1.Enabled = True
            Exit Sub
        End If


        If USB_FTDI.IsDeviceConnected("USBCON_KOS") = FT_ERRORS.FT_OK Then
            dserial = "USBCON_KOS"
            ToolStripButtonWrite.Enabled = True
            ToolStripButtonWrite.Visible = True
            ToolStripButtonRead.Enabled = True
            ToolStripButtonRead.Visible = True
            READPROCESS.Enabled = True
            READPROCESS.Visible = True
            ToolStripButtonScan.Visible = True
            ToolStripButtonScan.Enabled = True
            If connection = False Then
                Warning.Text = "SYNC DEVICE"
                Warning.Visible = True
                connection = True
            End If

            Panel3.Visible = True
            Thread.Sleep(200)
            ToolStripSeparator1.Visible = True
            ToolStripSeparator2.Visible = True

            Timer1.Enabled = True
            Exit Sub
        End If

        ' No configurator answered under either serial, so later USB_LOOP calls get NO_DEVICE
        ' until a tick finds one again.
        dserial = "NO_DEVICE"
        connection = False
        Warning.Visible = True
        Warning.Text = "NO CONFIGURATOR"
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
        Close_Port()
        Timer1.Enabled = True

    End Sub

    ''' <summary>
    ''' Reads the device configuration into TX_CONFIG and checks for model code 19 with
    ''' config_output_int(0) = 0. In process mode (config_input_byte(0) = 0) it loads the editor. A
    ''' device in temperature mode is left alone if the user declines. If the user agrees,
    ''' DefaultToEditor sets the default resistance configuration and a programmatic Write click
    ''' sends it to the device.
    ''' </summary>
    Private Sub ToolStripButtonRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.Click

        ' Moving focus off the grid and spinners first ends any pending edit, so their validation
        ' and focus handlers run before the read.
        Me.txtTagNumber1.Focus()
        ' Timer1 is stopped so the poll cannot run during the transfer, for example while a
        ' message box is pumping messages. A poll tick could otherwise close the port or change
        ' dserial.
        Timer1.Enabled = False
        Refresh()
        Me.Cursor = Cursors.WaitCursor
        ' Any exception jumps to ERROR_HANDLER, which restores Timer1 and the cursor and marks the
        ' editor as changed.
        On Error GoTo ERROR_HANDLER

        clear_process_data()

        ' True means the read failed; the helper has already reported it and closed the port.
        If read_device_into_TX_CONFIG() Then
            Me.Cursor = Cursors.Default
            Timer1.Enabled = True
            Exit Sub
        End If

        If TX_CONFIG.config_output_int(1) = 19 And TX_CONFIG.config_output_int(0) = 0 Then

            If TX_CONFIG.config_input_byte(0) = 0 Then 'process
                If write_TX_config_to_editor() Then Exit Sub
                Warning.Visible = False
            Else
                Dim MYMSG As Integer
                MYMSG = MsgBox("Device set in temperature mode, do you wish to change to process mode ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Quit")
                If MYMSG = vbNo Then
                    MessageBox.Show("Please close this form and select temperature mode  form")
                Else

                    Me.Refresh()

                    DefaultToEditor()
                    ' The write handler checks the model again and sends the defaults just set, so
                    ' the device ends in process mode.
                    ToolStripButtonWrite_Click(ToolStripButtonWrite, EventArgs.Empty)
                End If


            End If
        Else

            MessageBox.Show("Incorrect device connected - please check label for correct model type")
            Warning.Visible = True

        End If

        ' After the read, clr_update shows the live calibration buttons again.
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        clr_update()

        Exit Sub
ERROR_HANDLER:
        MsgBox("error reading data")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Set_Update()

        Warning.Visible = True

    End Sub

    ''' <summary>
    ''' Checks the connected model with Command_READ_TTx200_MODEL for code 19, copies the controls
    ''' into TX_CONFIG and sends it. On success, clr_update re-enables live calibration and the
    ''' Warning icon is hidden. A different model abandons the write and leaves the editor marked as
    ''' changed.
    ''' </summary>
    Private Sub ToolStripButtonWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.Click

        Me.txtTagNumber1.Focus()
        Timer1.Enabled = False
        Refresh()
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo ERROR_HANDLER

        clear_process_data()


        ' check that transmitter connected is correct model
        Dim status As FT_ERRORS = USB_LOOP.Command_READ_TTx200_MODEL(dserial, 19, 0)
        If status = FT_ERRORS.FT_OK Then
            If write_editor_into_TX_config() Then Exit Sub
            ' True means the device did not return FT_OK or an error occurred; the helper has
            ' reported it and closed the port.
            If write_TX_config_to_device() Then
                Me.Cursor = Cursors.Default
                Timer1.Enabled = True
                Exit Sub
            End If
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            clr_update()
            Warning.Visible = False
            MessageBox.Show("Configuration Successfully Sent To Device")
            Exit Sub
        End If

        MessageBox.Show("Incorrect model connected, Write abandoned")
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Set_Update()
        Me.Cursor = Cursors.Default
        Warning.Visible = True

        Exit Sub

ERROR_HANDLER:
        MsgBox("error loading data")
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Set_Update()
        Me.Cursor = Cursors.Default
        Warning.Visible = True

    End Sub

    ''' <summary>
    ''' Reads one set of live values into MY_PROCESS_DATA and shows them. PROCESS_DATA(1) is the
    ''' input signal, (2) the process value, (3) the percent output and (4) the mA output, as the
    ''' label formats show. Values are shown only when TX_CONFIG, as last read or edited, holds
    ''' model code 19 with config_output_int(0) = 0.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.Click
        Dim units As String
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo ERROR_HANDLER
        Dim status As FT_ERRORS = USB_LOOP.Command_READ_TTx200_PROCESS(dserial, MY_PROCESS_DATA)

        ' The suffix follows config_input_byte(3): 0 is a resistance input shown in ohms, and any
        ' other value is shown in percent.
        If TX_CONFIG.config_input_byte(3) = 0 Then
            units = " Ω"
        Else
            units = " %"
        End If

        If status = FT_ERRORS.FT_OK Then


            If TX_CONFIG.config_output_int(1) = 19 And TX_CONFIG.config_output_int(0) = 0 Then

                ' A signal outside in_min..in_max shows Range in place of both the signal and the
                ' process value. With the resistance window -0.1 to 10050, a reading of 10100
                ' shows Range, while both output values are still shown.
                If MY_PROCESS_DATA.PROCESS_DATA(1) > in_max Or MY_PROCESS_DATA.PROCESS_DATA(1) < in_min Then
                    lblIn1Signal.Text = "Range"
                    Data_1 = "Range"
                    lblCh1Proces.Text = "Range"
                    Data_2 = "Range"

                Else
                    lblIn1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000" & units)
                    Data_1 = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")
                    lblCh1Proces.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.00 " & TX_CONFIG.units)
                    Data_2 = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.00")
                End If
                lblOut1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000 mA")
                Data_3 = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000")
                lblCh1PerOut.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")
                Data_4 = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")
                ' The remaining log columns are blanked so each record carries only these four
                ' values.
                Data_5 = ""
                Data_6 = ""
                Data_7 = ""
                Data_8 = ""

            End If

            ' A status other than FT_OK falls through into ERROR_HANDLER, which restores the same
            ' timer and cursor state without a message.
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub

        End If

ERROR_HANDLER:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Rebinds the grid to a new table built from TX_CONFIG.fp and re-sorts it by signal. It does
    ''' nothing while loading is set, so controls can be changed during setup without rebuilding the
    ''' grid.
    ''' </summary>
    Public Sub Draw_X_Y_Grid1()
        If loading = False Then
           DataGridChannel1.DataSource = X_Y_Table1()

            DataGridChannel1.Columns(0).Width = 80
            DataGridChannel1.Columns(1).Width = 140

            DataGridChannel1.Sort(DataGridChannel1.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
        End If
    End Sub

    ''' <summary>
    ''' Builds a two-column Decimal table from the first config_input_byte(2) pairs in fp. Row i
    ''' takes fp(2(i-1)) as its signal and fp(2(i-1)+1) as its process value, so 4 breaks read fp(0)
    ''' to fp(7). A count of 0 gives a table with headers and no rows. Format rounds each value to
    ''' three decimals as text, and the table converts that text back to Decimal.
    ''' </summary>
    Public Function X_Y_Table1() As DataTable

        Dim breaks As Byte

        Dim dt As New DataTable()
        ' The first column takes its name from input_units and the second from TX_CONFIG.units in
        ' brackets, so changing either needs a rebuild to update the headers.
        dt.Columns.Add(input_units, GetType(Decimal))
        dt.Columns.Add("(" & TX_CONFIG.units & ")", GetType(Decimal))

        breaks = TX_CONFIG.config_input_byte(2)
        For i As Byte = 1 To breaks

            dt.Rows.Add _
            (Format(TX_CONFIG.fp((i - 1) * 2), "####0.000"), _
            Format(TX_CONFIG.fp(1 + (i - 1) * 2), "#####0.000"))

        Next

        Return dt

    End Function

    ''' <summary>
    ''' Refuses a cell edit by setting e.Cancel, which keeps the cell in edit mode until a valid
    ''' value is entered. Signal cells must be numeric and within in_min..in_max. Process cells must
    ''' be numeric and within plus or minus 100,000,000.
    ''' </summary>
    Private Sub DataGridChannel1_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DataGridChannel1.CellValidating


        If e.ColumnIndex = 0 Then

            Dim cell As Point = DataGridChannel1.CurrentCellAddress
            Dim row, prev As Integer
            Dim xprev As Decimal
            Dim x_new As Decimal

            row = cell.Y

            ' The numeric check comes first because the range comparisons below convert the text
            ' to a number.
            If Not IsNumeric(e.FormattedValue) Then

                System.Windows.Forms.MessageBox.Show("Signal value must be a numeric value.")
                e.Cancel = True

                Exit Sub
            Else
                DataGridChannel1.Rows(e.RowIndex).ErrorText = Nothing
            End If

            If row > 0 Then

                xprev = CDec(DataGridChannel1.Rows(row - 1).Cells(1).Value)
            End If
            x_new = CDec(e.FormattedValue)

            ' Example: with the slide wire window of -0.5 to 105, an entry of 110 is refused.
            If e.FormattedValue > in_max Or e.FormattedValue < in_min Then
                System.Windows.Forms.MessageBox.Show("Values must be withing  input signal range")
                e.Cancel = True

            Else
                DataGridChannel1.Rows(e.RowIndex).ErrorText = Nothing
            End If

        End If
        If e.ColumnIndex = 1 Then

            If Not IsNumeric(e.FormattedValue) Then
                System.Windows.Forms.MessageBox.Show("Process value must be a numeric value.")
                e.Cancel = True
                Exit Sub
            Else
                DataGridChannel1.Rows(e.RowIndex).ErrorText = Nothing
            End If
            If e.FormattedValue > 100000000.0 Or e.FormattedValue < -100000000.0 Then
                System.Windows.Forms.MessageBox.Show("Values must be withing  process range of -100000000.0 to 100000000.0 units")
                e.Cancel = True

            Else
                DataGridChannel1.Rows(e.RowIndex).ErrorText = Nothing
            End If
        End If


    End Sub

    ''' <summary>
    ''' Fills TX_CONFIG from the device over dserial. It returns False on FT_OK. On any other
    ''' status, or on an exception, it shows a message, closes the port and returns True.
    ''' </summary>
    Private Function read_device_into_TX_CONFIG() As Boolean

        Dim status As FT_ERRORS
        Dim yy As FT_ERRORS
        On Error GoTo ERROR_HANDLER
        status = USB_LOOP.Command_READ_TTx200_CONFIG(dserial, TX_CONFIG)

        If status = FT_ERRORS.FT_OK Then
            Return False
        End If

        On Error GoTo ERROR_HANDLER

        MsgBox("Error reading Config", MsgBoxStyle.Exclamation)
        read_device_into_TX_CONFIG = True
        Close_Port()

        Exit Function
ERROR_HANDLER:
        MessageBox.Show("Error  reading device")
        Close_Port()
        Return (True)

    End Function

    ''' <summary>
    ''' Sends TX_CONFIG over dserial and returns False on FT_OK. Any other status runs on into
    ''' ERROR_HANDLER, which shows a message, closes the port and returns True, exactly as an
    ''' exception does.
    ''' </summary>
    Private Function write_TX_config_to_device() As Boolean
        Dim status As FT_ERRORS
        On Error GoTo ERROR_HANDLER
        status = USB_LOOP.Command_SET_TTx200_CONFIG(dserial, TX_CONFIG)

        If status = FT_ERRORS.FT_OK Then
            Return False
        End If


ERROR_HANDLER:
        MsgBox("Error writing config", MsgBoxStyle.Exclamation)
        write_TX_config_to_device = True
        Close_Port()

    End Function

    ''' <summary>
    ''' Copies TX_CONFIG into the controls and derives the working limits from it. It calls
    ''' Set_Update first, so a freshly loaded configuration stays marked as changed until a read or
    ''' write clears it. It returns False after loading the controls. It returns True without
    ''' touching them when loading is set or after an exception, closing the port in both cases.
    ''' </summary>
    Private Function write_TX_config_to_editor() As Boolean
        Dim t As Decimal
        Dim breaks, i, x, c As Integer
        Dim bre As Byte
        Dim calibration As FT_ERRORS
        On Error GoTo ERROR_HANDLER
        Set_Update()
        If loading = False Then
            Set_Update()

            If TX_CONFIG.config_input_byte(0) = 0 Then 'process
                Mode = "PROCESS"
                If TX_CONFIG.config_input_byte(3) = 0 Then
                    input_units = "ohms"
                Else
                    input_units = "%"
                End If

                RadButtInKohms.Visible = True
                RadButtInSlide.Visible = True
                ' loading is set while the radio button is checked so its CheckedChanged handler
                ' does not reset TX_CONFIG to defaults. Its nested call back into this function
                ' then returns at once.
                loading = True
                If TX_CONFIG.config_input_byte(3) = 0 Then
                    RadButtInKohms.Checked = True
                Else
                    RadButtInSlide.Checked = True
                End If

                loading = False
                lblsegments1.Visible = True
                Segments.Visible = True
                DataGridChannel1.Visible = True

                ' The signal window depends on the input type: 0 (ohms) gives -0.1 to 10050, 1
                ' (slide wire percent) gives -0.5 to 100.5, and any other value gives -105 to 205.
                If TX_CONFIG.config_input_byte(3) = 0 Then
                    in_min = -0.1
                    in_max = 10050
                Else
                    If TX_CONFIG.config_input_byte(3) = 1 Then
                        in_min = -0.5
                        in_max = 100.5
                    Else
                        in_min = -105
                        in_max = 205
                    End If

                End If
                txtSignalRangeLow.Text = Format(TX_CONFIG.config_input_float(0), "###0.0")
                txtSignalRangeHigh.Text = Format(TX_CONFIG.config_input_float(1), "###0.0")

                LBLtITLE.Text = TX_CONFIG.title
                txtIn1ProcessUnits.Visible = True
                txtIn1ProcessUnits.Text = TX_CONFIG.units
                lblOut1ProcessUnits.Visible = True

                ' When the value changes, Segments_ValueChanged writes the same count back to
                ' config_input_byte(2) and redraws the grid.
                Segments.Value = TX_CONFIG.config_input_byte(2)
                ' Process limits come from VALNOTRA1600_min_process and VALNOTRA1600_max_process
                ' for the current point count. The spinners get them rounded to two decimals.
                ' config_input_float(2) and (3) get them widened by 10 percent of the span on each
                ' side, so limits 0 and 100 become -10 and 110.
                min_process = VALNOTRA1600_min_process(TX_CONFIG.config_input_byte(2))
                max_process = VALNOTRA1600_max_process(TX_CONFIG.config_input_byte(2))
                UpDownOutLow.Minimum = Math.Round(min_process, 2)
                UpDownOutLow.Maximum = Math.Round(max_process, 2)
                UpDownOutHigh.Minimum = Math.Round(min_process, 2)
                UpDownOutHigh.Maximum = Math.Round(max_process, 2)
                TX_CONFIG.config_input_float(2) = min_process - ((max_process - min_process) * 0.1)
                TX_CONFIG.config_input_float(3) = max_process + ((max_process - min_process) * 0.1)

                X_Y_Table1()
                Draw_X_Y_Grid1()
            Else
                ' In the non-process mode there are no input type buttons and no table. The input
                ' floats supply both the signal window (floats 0 and 1) and the process limits
                ' (floats 2 and 3).
                Mode = "RTD"
                LBLtITLE.Text = TX_CONFIG.title
                RadButtInKohms.Visible = False
                RadButtInSlide.Visible = False
                If TX_CONFIG.config_input_byte(3) = 0 Then
                    input_units = "ohms"
                Else
                    input_units = "%"
                End If
                lblsegments1.Visible = False
                Segments.Visible = False

                DataGridChannel1.Visible = False

                ' Fahrenheit uses F = C x 1.8 + 32, so a stored 100 shows as 212.
                If deg_F Then
                    min_process = ((TX_CONFIG.config_input_float(2)) * 1.8) + 32
                    max_process = ((TX_CONFIG.config_input_float(3)) * 1.8) + 32
                Else
                    min_process = TX_CONFIG.config_input_float(2)
                    max_process = TX_CONFIG.config_input_float(3)
                End If


                UpDownOutLow.Minimum = min_process
                UpDownOutLow.Maximum = max_process
                UpDownOutHigh.Minimum = min_process
                UpDownOutHigh.Maximum = max_process
                in_min = TX_CONFIG.config_input_float(0)
                in_max = TX_CONFIG.config_input_float(1)
                txtIn1ProcessUnits.Visible = False
                lblOut1ProcessUnits.Visible = False

                txtSignalRangeLow.Text = Format(min_process, "###0.0")
                txtSignalRangeHigh.Text = Format(max_process, "###0.0")

            End If

            txtTagNumber1.Text = TX_CONFIG.tag_number

            ' The filter time is stored in quarter seconds, with 1 meaning off. A stored 10 shows
            ' as 2.5 and a stored 1 shows as 0.
            If TX_CONFIG.config_output_int(2) = 1 Then
                filter.Value = 0
            Else
                filter.Value = TX_CONFIG.config_output_int(2) / 4
            End If

            ' Both output values must lie inside the spinner limits set above. NumericUpDown
            ' throws otherwise, which lands in ERROR_HANDLER with the reading config message.
            UpDownOutLow.Value = TX_CONFIG.config_output_floats(0)
            UpDownOutHigh.Value = TX_CONFIG.config_output_floats(1)

            Exit Function

        End If

        ' Reached only while loading is set.
        USB_FTDI.Close_Port()
        Return (True)

ERROR_HANDLER:
        MessageBox.Show("Error  reading config")
        Close_Port()
        Return (True)
    End Function
    ''' <summary>
    ''' Copies the controls back into TX_CONFIG: tag, filter, units, model code 19, output scale
    ''' and, in process mode, the point count and grid points. It returns False, and the grid rows
    ''' are read in their displayed order. An exception here has no local handler and propagates to
    ''' the caller.
    ''' </summary>
    Public Function write_editor_into_TX_config() As Boolean

        Dim t As Byte
        Dim breaks, i As Integer
        Dim y, x, x_new As Decimal

        TX_CONFIG.tag_number = XML_file_Handler.CleanString(txtTagNumber1.Text)

        ' A filter of 0 is stored as 1, and any other value as seconds times 4, so 2.5 becomes 10.
        ' write_TX_config_to_editor reverses this conversion.
        If filter.Value = 0 Then
            TX_CONFIG.config_output_int(2) = 1
        Else
            TX_CONFIG.config_output_int(2) = filter.Value * 4
        End If
        ' lin off ---'
        TX_CONFIG.config_output_int(3) = 0

        If (Mode = "PROCESS") Then
            TX_CONFIG.config_input_byte(2) = Segments.Value
        End If

        TX_CONFIG.units = XML_file_Handler.CleanString(txtIn1ProcessUnits.Text)
        ' 19 is the model code that the read, live read and write paths check for.
        TX_CONFIG.config_output_int(1) = 19
        If deg_F Then
            ' Fahrenheit spinner values are converted back to Celsius: 212 gives (212 - 32) x
            ' 0.55555556, about 100.
            TX_CONFIG.config_output_floats(0) = (UpDownOutLow.Value - 32.0) * 0.55555556
            TX_CONFIG.config_output_floats(1) = (UpDownOutHigh.Value - 32.0) * 0.55555556
        Else
            TX_CONFIG.config_output_floats(0) = UpDownOutLow.Value
            TX_CONFIG.config_output_floats(1) = UpDownOutHigh.Value
        End If


        TX_CONFIG.config_output_floats(4) = 4
        TX_CONFIG.config_output_floats(5) = 20

        If (Mode = "PROCESS") Then

            ' All 48 fp entries are cleared first, so pairs beyond the new point count end up
            ' zero.
            For i = 0 To 47
                TX_CONFIG.fp(i) = 0
            Next i

            t = 0
            ' Grid row i goes to fp(2i) and fp(2i+1), so 4 rows fill fp(0) to fp(7). The grid must
            ' have at least as many rows as the point count; Segments_ValueChanged redraws it to
            ' that count.
            For i = 0 To TX_CONFIG.config_input_byte(2) - 1
                x = CDec(DataGridChannel1.Rows(i).Cells(0).Value)
                y = CDec(DataGridChannel1.Rows(i).Cells(1).Value)
                TX_CONFIG.fp(t) = x
                TX_CONFIG.fp(t + 1) = y
                t = t + 2

            Next i
            ' Same derivation as in write_TX_config_to_editor: limits from the point count,
            ' widened by 10 percent of their span.
            min_process = VALNOTRA1600_min_process(TX_CONFIG.config_input_byte(2))
            max_process = VALNOTRA1600_max_process(TX_CONFIG.config_input_byte(2))
            TX_CONFIG.config_input_float(2) = min_process - ((max_process - min_process) * 0.1)
            TX_CONFIG.config_input_float(3) = max_process + ((max_process - min_process) * 0.1)
        Else

            min_process = TX_CONFIG.config_input_float(2)
            max_process = TX_CONFIG.config_input_float(3)
        End If


        ' When NumericUpDown limits change, a current value that falls outside them moves to the
        ' nearest limit and raises ValueChanged, which calls Set_Update.
        UpDownOutLow.Minimum = min_process
        UpDownOutLow.Maximum = max_process
        UpDownOutHigh.Minimum = min_process
        UpDownOutHigh.Maximum = max_process

        Return (False)

    End Function


    ''' <summary>
    ''' Loads a configuration from XML into TX_CONFIG for the selected model, shows it and marks the
    ''' editor as changed. get_VALNOTRA16xx_xml gets True here and False in
    ''' ToolStripButtonFileLoad_Click.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.Click
        Me.txtTagNumber1.Focus()
        Timer1.Enabled = False
        Refresh()
        Me.Cursor = Cursors.WaitCursor
        XML_file_Handler.get_VALNOTRA16xx_xml(True, Globals.SELECTED_MODEL)
        write_TX_config_to_editor()
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Set_Update()
    End Sub

    ''' <summary>
    ''' A click re-sorts the rows by signal so they stay ascending, and marks the editor as changed.
    ''' </summary>
    Private Sub DataGridChannel1_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridChannel1.CellContentClick
        DataGridChannel1.Sort(DataGridChannel1.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
        Warning.Visible = True

    End Sub

    ''' <summary>
    ''' Runs once per record period. It reads the live values, shows them as ToolStripButton1_Click
    ''' does, and appends one row numbered EventCount through log before incrementing the count. A
    ''' row is logged only when the read returns FT_OK and TX_CONFIG holds model code 19 with
    ''' config_output_int(0) = 0.
    ''' </summary>
    Private Sub Timerscan_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timerscan.Tick

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo ERROR_HANDLER

        Dim status As FT_ERRORS = USB_LOOP.Command_READ_TTx200_PROCESS(dserial, MY_PROCESS_DATA)

        ' This overwrites the shared input_units field, which X_Y_Table1 also uses as the grid's
        ' first column name.
        If TX_CONFIG.config_input_byte(3) = 0 Then
            input_units = " Ω"

        Else
            input_units = " %"

        End If

        If status = FT_ERRORS.FT_OK Then

            If TX_CONFIG.config_output_int(1) = 19 And TX_CONFIG.config_output_int(0) = 0 Then

                If MY_PROCESS_DATA.PROCESS_DATA(1) > in_max Or MY_PROCESS_DATA.PROCESS_DATA(1) < in_min Then
                    lblIn1Signal.Text = "Range"
                    Data_1 = "Range"
                    lblCh1Proces.Text = "Range"
                    Data_2 = "Range"

                Else
                    lblIn1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000" & input_units)
                    Data_1 = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")
                    lblCh1Proces.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.00 " & TX_CONFIG.units)
                    Data_2 = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.00")

                End If
                lblOut1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000 mA")
                Data_3 = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000")
                lblCh1PerOut.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")
                Data_4 = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")
                Data_5 = ""
                Data_6 = ""
                Data_7 = ""
                Data_8 = ""
                log(EventCount, Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, False, Globals.SELECTED_MODEL, Customise.Supplier_Name)
                EventCount = EventCount + 1

            End If

            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

ERROR_HANDLER:

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Only opens the record panel and its start button; recording itself begins in
    ''' ButtonScreen_Click.
    ''' </summary>
    Private Sub ToolStripButtonScan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.Click
        PanelMonitor.Visible = True
        ButtonHalt.Visible = False
        ButtonScreen.Visible = True
        ButtonScreen.BackColor = Color.LightGray
        lblMonitor.Visible = True
        lblMonitor.Text = "RECORD"
        lblMonitor.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Writes the header row (last flag True) and reads the configuration again through the Read
    ''' handler. It then reads the live values and logs the first row as row EventCount. Timerscan
    ''' stays enabled only if that read returns FT_OK; a different status or an error disables it.
    ''' </summary>
    Private Sub start_scan()

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo ERROR_HANDLER

        log("Event", "Signal", "Temperature.", "mAOutput", "% Output", "", "", "", "", "", "", True, Globals.SELECTED_MODEL, Customise.Supplier_Name)
        ToolStripButtonScan.ForeColor = Color.Green
        ' The Read handler uses neither its sender nor its arguments, and it re-enables Timer1 and
        ' restores the cursor itself before returning.
        ToolStripButtonRead_Click(1, Nothing)

        Dim status As FT_ERRORS = USB_LOOP.Command_READ_TTx200_PROCESS(dserial, MY_PROCESS_DATA)

        If TX_CONFIG.config_input_byte(3) = 0 Then
            input_units = " Ω"
        Else
            input_units = " %"
        End If

        If status = FT_ERRORS.FT_OK Then

            If TX_CONFIG.config_output_int(1) = 19 And TX_CONFIG.config_output_int(0) = 0 Then

                If MY_PROCESS_DATA.PROCESS_DATA(1) > in_max Or MY_PROCESS_DATA.PROCESS_DATA(1) < in_min Then
                    lblIn1Signal.Text = "Range"
                    Data_1 = "Range"
                    lblCh1Proces.Text = "Range"
                    Data_2 = "Range"

                Else
                    lblIn1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000" & input_units)
                    Data_1 = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")
                    lblCh1Proces.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.00 " & TX_CONFIG.units)
                    Data_2 = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.00")

                End If
                lblOut1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000 mA")
                Data_3 = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000")
                lblCh1PerOut.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")
                Data_4 = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")
                Data_5 = ""
                Data_6 = ""
                Data_7 = ""
                Data_8 = ""
                log(EventCount, Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, False, Globals.SELECTED_MODEL, Customise.Supplier_Name)
                EventCount = EventCount + 1

            End If

            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Timerscan.Enabled = True
            Exit Sub
        End If

ERROR_HANDLER:

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Timerscan.Enabled = False
    End Sub

    ''' <summary>
    ''' Passes each keystroke through XML_file_Handler.TrapKey; when it returns True, the key is
    ''' discarded.
    ''' </summary>
    Private Sub txtOut1ProcessHigh_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = XML_file_Handler.TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub txtOut1ProcessLow_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = XML_file_Handler.TrapKey(Asc(e.KeyChar))
    End Sub

    ''' <summary>
    ''' Each keystroke stores the cleaned tag in TX_CONFIG at once and marks the editor as changed.
    ''' </summary>
    Private Sub txtTagNumber1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTagNumber1.TextChanged
        TX_CONFIG.tag_number = XML_file_Handler.CleanString(txtTagNumber1.Text)
        Set_Update()
    End Sub

    ''' <summary>
    ''' A units change renames the grid's process column, so the grid is rebuilt from TX_CONFIG.fp
    ''' to show the new header.
    ''' </summary>
    Private Sub txtIn1ProcessUnits_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn1ProcessUnits.TextChanged
        TX_CONFIG.units = XML_file_Handler.CleanString(txtIn1ProcessUnits.Text)
        lblOut1ProcessUnits.Text = TX_CONFIG.units
        X_Y_Table1()
        Draw_X_Y_Grid1()
        Warning.Visible = True
    End Sub

    Private Sub txtOut1ProcessLow_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = XML_file_Handler.TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub txtOut1ProcessHigh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = XML_file_Handler.TrapKey(Asc(e.KeyChar))
    End Sub

    ''' <summary>
    ''' Copies the controls into TX_CONFIG before saving, so the file holds what is on screen.
    ''' Save_VALNOTRA16xx_Xml gets False here and True in the working save.
    ''' </summary>
    Private Sub ToolStripButtonFileSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.Click
        Me.txtTagNumber1.Focus()
        Timer1.Enabled = False
        Refresh()
        Me.Cursor = Cursors.WaitCursor
        write_editor_into_TX_config()
        XML_file_Handler.Save_VALNOTRA16xx_Xml(False, Globals.SELECTED_MODEL)
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True

    End Sub

    ''' <summary>
    ''' Loads from XML with False as the first argument, unlike the working load, then shows the
    ''' result and marks the editor as changed.
    ''' </summary>
    Private Sub ToolStripButtonFileLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileLoad.Click
        Me.txtTagNumber1.Focus()
        Timer1.Enabled = False
        Refresh()
        Me.Cursor = Cursors.WaitCursor
        XML_file_Handler.get_VALNOTRA16xx_xml(False, SELECTED_MODEL)
        write_TX_config_to_editor()
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Set_Update()
    End Sub

    ''' <summary>
    ''' Turns the working load button red. Its mouse handlers only swap black and blue, so the red
    ''' stays after hovering.
    ''' </summary>
    Private Sub ToolStripButton1WorkingSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.Click
        Me.ToolStripButton1WorkingLoad.ForeColor = Color.Red
        Me.txtTagNumber1.Focus()
        Timer1.Enabled = False
        Refresh()
        Me.Cursor = Cursors.WaitCursor
        Me.txtTagNumber1.Focus()
        write_editor_into_TX_config()
        XML_file_Handler.Save_VALNOTRA16xx_Xml(True, SELECTED_MODEL)
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True

    End Sub

    ''' <summary>
    ''' Switching to a resistance input resets TX_CONFIG to a 10 to 10500 ohm signal range and an
    ''' output scale of 10 to 10500. fp(0) to fp(3) get the pairs (10,10) and (10500,10500), and the
    ''' remaining entries up to fp(43) are zeroed. The editor is then reloaded. Under loading, only
    ''' the title changes before the reload returns early.
    ''' </summary>
    Private Sub RadButtInKohms_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadButtInKohms.CheckedChanged

        If RadButtInKohms.Checked = True Then

            Mode = "PROCESS"
            TX_CONFIG.title = "Resistance"
            LBLtITLE.Text = "Resistance"

           
            If loading = False Then
                TX_CONFIG.config_input_float(0) = 10
                TX_CONFIG.config_input_float(1) = 10500
                TX_CONFIG.config_input_byte(3) = 0
                txtSignalRangeLow.Text = CSng(10)
                txtSignalRangeHigh.Text = CSng(10500)
                input_units = "ohms"
                in_min = 5
                in_max = 10050
                TX_CONFIG.fp(0) = 10
                TX_CONFIG.fp(1) = 10
                TX_CONFIG.fp(2) = 10500
                TX_CONFIG.fp(3) = 10500
                For i As Integer = 4 To 43
                    TX_CONFIG.fp(i) = 0
                Next i
                TX_CONFIG.config_output_floats(0) = 10
                TX_CONFIG.config_output_floats(1) = 10500
                min_process = -1000000
                max_process = 1000000
                UpDownOutLow.Minimum = min_process
                UpDownOutLow.Maximum = max_process
                UpDownOutHigh.Minimum = min_process
                UpDownOutHigh.Maximum = max_process
            End If

            Warning.Visible = True
            write_TX_config_to_editor()

        End If

    End Sub

    ''' <summary>
    ''' Switching to slide wire resets TX_CONFIG to a stored input range of -0.5 to 100.5 percent
    ''' and an output scale of 0 to 100. It sets four points: (-0.5,0), (0,0), (100,100) and
    ''' (100.5,100). The editor is then reloaded, which redraws the grid from these points.
    ''' </summary>
    Private Sub RadButtInSlide_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadButtInSlide.CheckedChanged

        If RadButtInSlide.Checked = True Then
            Mode = "PROCESS"
            TX_CONFIG.title = "Slide Wire"
            LBLtITLE.Text = "Slide Wire"

            If loading = False Then
                TX_CONFIG.config_input_float(0) = -0.5
                TX_CONFIG.config_input_float(1) = 100.5
                TX_CONFIG.config_input_byte(3) = 1
                txtSignalRangeLow.Text = CSng(0)
                txtSignalRangeHigh.Text = CSng(100)
                ' When the count changes, Segments_ValueChanged stores 4 in config_input_byte(2)
                ' and draws the grid before the new points are written. write_TX_config_to_editor
                ' below draws it again from them.
                Segments.Value = 4
                input_units = "%"
                TX_CONFIG.units = "PV"
                in_min = -0.5
                in_max = 105
                TX_CONFIG.fp(0) = -0.5
                TX_CONFIG.fp(1) = 0
                TX_CONFIG.fp(2) = 0
                TX_CONFIG.fp(3) = 0
                TX_CONFIG.fp(4) = 100
                TX_CONFIG.fp(5) = 100
                TX_CONFIG.fp(6) = 100.5
                TX_CONFIG.fp(7) = 100
                For i As Integer = 8 To 43
                    TX_CONFIG.fp(i) = 0
                Next i
                TX_CONFIG.config_output_floats(0) = 0
                TX_CONFIG.config_output_floats(1) = 100
                min_process = -1000000
                max_process = 1000000
                UpDownOutLow.Minimum = min_process
                UpDownOutLow.Maximum = max_process
                UpDownOutHigh.Minimum = min_process
                UpDownOutHigh.Maximum = max_process
            End If

            write_TX_config_to_editor()
            Warning.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Leaving the grid copies its rows into TX_CONFIG, so fp follows the table without a separate
    ''' save step.
    ''' </summary>
    Private Sub DataGridChannel1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridChannel1.LostFocus
        write_editor_into_TX_config()
    End Sub

    ''' <summary>
    ''' Gaining focus copies the editor into TX_CONFIG, which also resets both spinners' limits from
    ''' the current table.
    ''' </summary>
    Private Sub UpDownOutLow_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpDownOutLow.GotFocus
        write_editor_into_TX_config()
    End Sub

    ''' <summary>
    ''' Any change to the output scale marks the editor as changed.
    ''' </summary>
    Private Sub UpDownOutLow_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpDownOutLow.ValueChanged

        Set_Update()

    End Sub

    Private Sub UpDownOutHigh_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpDownOutHigh.GotFocus
        write_editor_into_TX_config()
    End Sub

    Private Sub UpDownOutHigh_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpDownOutHigh.ValueChanged
        Set_Update()

    End Sub

    Private Sub cmdCal4mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCal4mA.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo ERROR_HANDLER
        Dim status As Integer
        ' Reads live values into MY_PROCESS_DATA, and that handler re-enables Timer1 itself. A
        ' second read supplies the status and the process value taken as the new low scale.
        ToolStripButton1_Click(1, Nothing)
        status = USB_LOOP.Command_READ_TTx200_PROCESS(dserial, MY_PROCESS_DATA)

        If status = FT_ERRORS.FT_OK Then
            ' Both limits are exclusive: with limits 0 and 100, a reading of exactly 100 is
            ' refused.
            If (MY_PROCESS_DATA.PROCESS_DATA(2) < UpDownOutLow.Maximum And MY_PROCESS_DATA.PROCESS_DATA(2) > UpDownOutLow.Minimum) Then
                UpDownOutLow.Value = MY_PROCESS_DATA.PROCESS_DATA(2)
            Else
                MessageBox.Show("value outside process range!")
            End If

        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Warning.Visible = True
        Exit Sub

ERROR_HANDLER:

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Warning.Visible = True
        Exit Sub


    End Sub

    Private Sub cmdCal20mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCal20mA.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo ERROR_HANDLER
        Dim status As Integer
        ToolStripButton1_Click(1, Nothing)
        status = USB_LOOP.Command_READ_TTx200_PROCESS(dserial, MY_PROCESS_DATA)
        If status = FT_ERRORS.FT_OK Then
            ' Same exclusive check against the high spinner's limits; an accepted reading becomes
            ' the new high scale.
            If (MY_PROCESS_DATA.PROCESS_DATA(2) < UpDownOutHigh.Maximum And MY_PROCESS_DATA.PROCESS_DATA(2) > UpDownOutHigh.Minimum) Then
                UpDownOutHigh.Value = MY_PROCESS_DATA.PROCESS_DATA(2)
            Else
                MessageBox.Show("value outside process range!")
            End If

        End If


        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Warning.Visible = True
        Exit Sub

ERROR_HANDLER:

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Warning.Visible = True
        Exit Sub


    End Sub

    Private Sub clear_process_data()
        lblIn1Signal.Text = ""
        lblCh1Proces.Text = ""
        lblOut1Signal.Text = ""
        lblCh1PerOut.Text = ""
    End Sub

    ''' <summary>
    ''' A filter change marks the editor as changed; the value is stored by
    ''' write_editor_into_TX_config.
    ''' </summary>
    Private Sub filter_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles filter.ValueChanged
        Set_Update()
    End Sub


    ''' <summary>
    ''' Stores the new point count and redraws the grid with that many rows from fp. Raising the
    ''' count shows the stored pairs beyond the old count, which are zero after an editor write.
    ''' </summary>
    Private Sub Segments_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Segments.ValueChanged
        TX_CONFIG.config_input_byte(2) = Convert.ToInt32(Segments.Value)
        Draw_X_Y_Grid1()
        Set_Update()

    End Sub

    Private Sub DataGridChannel1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridChannel1.GotFocus

    End Sub


    ''' <summary>
    ''' Builds the help file path under the common application data folder, inside a folder named by
    ''' Supplier_Name. Process.Start opens the file with its default viewer.
    ''' </summary>
    Private Sub ToolStripButtonHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim path As String

        Dim objfolder As New specialfolder
        path = objfolder.GetSpecialFolderLocation(objfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Help\TTR200_Help.pdf"

        System.Diagnostics.Process.Start(path)

    End Sub

    ''' <summary>
    ''' Marks the editor as not matching the device: the Warning icon shows and the live calibration
    ''' buttons stay hidden until clr_update runs.
    ''' </summary>
    Private Sub Set_Update()
        Warning.Visible = True
        cmdCal4mA.Enabled = False
        cmdCal4mA.Visible = False
        cmdCal20mA.Enabled = False
        cmdCal20mA.Visible = False
        labelLiveCal.Visible = False
    End Sub
    ''' <summary>
    ''' Shows the live calibration buttons again; it is called after a device read, after a
    ''' successful write and at load.
    ''' </summary>
    Private Sub clr_update()
        cmdCal4mA.Enabled = True
        cmdCal4mA.Visible = True
        cmdCal20mA.Enabled = True
        cmdCal20mA.Visible = True
        labelLiveCal.Visible = True
    End Sub

    Private Sub UserGuideToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UserGuideToolStripMenuItem.Click
        Dim path As String
        Dim objfolder As New specialfolder
        path = objfolder.GetSpecialFolderLocation(objfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Help\TTR200_Help.pdf"

        System.Diagnostics.Process.Start(path)
    End Sub

    Private Sub EditorGuideToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim path As String
        Dim objfolder As New specialfolder
        path = objfolder.GetSpecialFolderLocation(objfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Help\TTR200 User Guide.pdf"

        System.Diagnostics.Process.Start(path)
    End Sub

    Private Sub UserGuideTransmitterHeadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim path As String
        Dim objfolder As New specialfolder
        path = objfolder.GetSpecialFolderLocation(objfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Help\HTR200 User Guide.pdf"

        System.Diagnostics.Process.Start(path)
    End Sub

    Private Sub UserGuideATEXTransmitterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim path As String
        Dim objfolder As New specialfolder
        path = objfolder.GetSpecialFolderLocation(objfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Help\TTR200X User Guide.pdf"

        System.Diagnostics.Process.Start(path)
    End Sub

    ''' <summary>
    ''' Starts recording. Timer4 blinks the record icon and EventCount restarts at 0. The period is
    ''' converted from minutes to milliseconds, so a ScanRate of 5 gives 300000. start_scan then
    ''' writes the header and first row, and turns Timerscan off again if that read fails.
    ''' </summary>
    Private Sub ButtonScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonScreen.Click
        Timer4.Enabled = True
        EventCount = 0
        Timerscan.Interval = ScanRate.Value * 60000
        Timerscan.Enabled = True
        start_scan()

        ToolStripButtonScan.ForeColor = Color.Black
        PanelMonitor.Visible = True
        ButtonHalt.Visible = True
        ButtonScreen.Visible = False
        lblMonitor.Visible = True
        lblMonitor.Text = "RECORDING"
        lblMonitor.ForeColor = Color.Red
        ButtonHalt.Focus()

    End Sub
    ''' <summary>
    ''' Stops recording and its icon blink, restores the record icon and hides the record panel.
    ''' </summary>
    Private Sub ButtonHalt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonHalt.Click
        Timer4.Enabled = False
        ToolStripButtonScan.Image = My.Resources.record8
        lblMonitor.Visible = False
        lblMonitor.Text = ""
        lblMonitor.ForeColor = Color.Black

        PanelMonitor.Visible = False
        ButtonHalt.Visible = False
        ButtonScreen.Visible = False
        ButtonScreen.BackColor = Color.LightGray
        Timerscan.Enabled = False
    End Sub

    ''' <summary>
    ''' The new period applies to Timerscan at once, even while recording.
    ''' </summary>
    Private Sub ScanRate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScanRate.ValueChanged
        Timerscan.Interval = ScanRate.Value * 60000
    End Sub

    ''' <summary>
    ''' Close raises FormClosing, which hides the form and shows the calling form.
    ''' </summary>
    Private Sub ToolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Draws a 1-based row number in each row header. The + converts the text 1 back to a number
    ''' and adds it, so row index 0 shows 1.
    ''' </summary>
    Private Sub DataGridChannel1_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DataGridChannel1.RowPostPaint

        Using brush As New SolidBrush(DataGridChannel1.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString((e.RowIndex + 1.ToString(System.Globalization.CultureInfo.CurrentUICulture)), DataGridChannel1.DefaultCellStyle.Font, brush, e.RowBounds.Location.X + 20, e.RowBounds.Location.Y + 4)
        End Using

    End Sub

    Private Sub ToolStripButton1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseEnter
        Me.ToolStripButton1.Image = My.Resources.power26_red
    End Sub

    Private Sub ToolStripButton1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseLeave
        Me.ToolStripButton1.Image = My.Resources.power26
    End Sub
    Dim writeicon As Boolean
    ''' <summary>
    ''' Alternates the write icon on each tick; Timer2 runs at 200 ms from MouseEnter to MouseLeave,
    ''' and leaving restores the plain icon.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        If writeicon = True Then
            Me.ToolStripButtonWrite.Image = My.Resources.download61_blue
        Else
            Me.ToolStripButtonWrite.Image = My.Resources.download61_blue_no_arrow
        End If
        writeicon = Not writeicon
    End Sub

    Private Sub ToolStripButtonWrite_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseEnter
        Timer2.Enabled = True
        Me.Timer2.Interval = 200
    End Sub

    Private Sub ToolStripButtonWrite_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseLeave
        Timer2.Enabled = False
        Me.ToolStripButtonWrite.Image = My.Resources.download61
    End Sub
    Dim readicon As Boolean
    ''' <summary>
    ''' Alternates the read icon on each tick; Timer3 runs at 200 ms while the pointer is over the
    ''' read button.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        If readicon = True Then
            Me.ToolStripButtonRead.Image = My.Resources.upload36_blue_no_arrow
        Else
            Me.ToolStripButtonRead.Image = My.Resources.upload36
        End If
        readicon = Not readicon
    End Sub

    Private Sub ToolStripButtonRead_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.MouseEnter
        Timer3.Enabled = True
        Me.Timer3.Interval = 200
    End Sub

    Private Sub ToolStripButtonRead_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.MouseLeave
        Timer3.Enabled = False
        Me.ToolStripButtonRead.Image = My.Resources.upload36
    End Sub
    Dim recordicon As Boolean
    ''' <summary>
    ''' Alternates the record icon while recording; Timer4 runs from ButtonScreen_Click to
    ''' ButtonHalt_Click.
    ''' </summary>
    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        If recordicon = True Then
            Me.ToolStripButtonScan.Image = My.Resources.record8red
        Else
            Me.ToolStripButtonScan.Image = My.Resources.record8withoutcircle
        End If
        recordicon = Not recordicon
    End Sub

    Private Sub ToolStripButtonScan_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.MouseEnter
        Me.ToolStripButtonScan.Image = My.Resources.record8red
    End Sub

    Private Sub ToolStripButtonScan_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.MouseLeave
        Me.ToolStripButtonScan.Image = My.Resources.record8
    End Sub

    Private Sub ButtonScreen_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonScreen.MouseEnter
        Me.ButtonScreen.Image = My.Resources.player4_green
    End Sub

    Private Sub ButtonScreen_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonScreen.MouseLeave
        Me.ButtonScreen.Image = My.Resources.player4
    End Sub

    Private Sub ToolStripButton1WorkingSave_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseEnter
        Me.ToolStripButton1WorkingSave.ForeColor = Color.Blue
    End Sub

    Private Sub ToolStripButton1WorkingSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseLeave
        Me.ToolStripButton1WorkingSave.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Blue only replaces black, so the red set by a working save survives hovering.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseEnter
        If Me.ToolStripButton1WorkingLoad.ForeColor = Color.Black Then
            Me.ToolStripButton1WorkingLoad.ForeColor = Color.Blue
        Else

        End If
    End Sub

    Private Sub ToolStripButton1WorkingLoad_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseLeave
        If Me.ToolStripButton1WorkingLoad.ForeColor = Color.Blue Then
            Me.ToolStripButton1WorkingLoad.ForeColor = Color.Black
        Else

        End If
    End Sub

    Private Sub Help_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Help.MouseEnter
        Me.Help.Image = My.Resources.question3blue
    End Sub

    Private Sub Help_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Help.MouseLeave
        Me.Help.Image = My.Resources.question3
    End Sub

    Private Sub READPROCESS_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles READPROCESS.MouseEnter
        Me.READPROCESS.Image = My.Resources.teacherreading_red
    End Sub

    Private Sub READPROCESS_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles READPROCESS.MouseLeave
        Me.READPROCESS.Image = My.Resources.teacherreading
    End Sub
    Dim sync As Boolean
    ''' <summary>
    ''' Alternates between two rotations of the sync icon on each tick, giving the Warning icon a
    ''' turning look.
    ''' </summary>
    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        If sync = True Then
            Me.Warning.Image = My.Resources.synchronization5_red
        Else
            Me.Warning.Image = My.Resources.synchronization5_red_90
        End If
        sync = Not sync

    End Sub

    ''' <summary>
    ''' Any visibility change, showing or hiding, sets the 200 ms interval and starts the sync icon
    ''' blink.
    ''' </summary>
    Private Sub Warning_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Warning.VisibleChanged
        Me.Timer5.Interval = 200
        Me.Timer5.Enabled = True
    End Sub

    Private Sub ToolStripButtonFileSave_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseEnter
        Me.ToolStripButtonFileSave.Image = My.Resources.floppy1_blue
    End Sub

    Private Sub ToolStripButtonFileSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseLeave
        Me.ToolStripButtonFileSave.Image = My.Resources.floppy1
    End Sub
End Class
