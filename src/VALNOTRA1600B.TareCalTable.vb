' Provides the calibration and live-sampling handlers for this transmitter editor form. Most
' handlers skip their work while the shared loading flag is set, copy control values into the
' shared TX_CONFIG arrays, and call Set_Update to flag unsaved changes and hide the live
' calibration buttons. The calibration table lives in TX_CONFIG.fp as mV/process pairs starting at
' index 2, with the count in config_input_byte(2). X_Y_Table1 and Draw_X_Y_Grid1 show that table
' in Grid, and Grid_CellValueChanged reads it back, adds end points at -38.5 and 38.5 mV, and
' saves it. Live readings come from Command_READ_CHANNEL_PROCESS with Timer1 paused during the
' read, and separate timers drive the recording screen.
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports SysaRex.USB_FTDI
Imports System.Timers
Imports System.Drawing
Imports Microsoft.Win32

Partial Public Class VALNOTRA1600B
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Asks for confirmation, then zeroes the tare in config_output_floats(7) and on the TareOffset
    ''' control, and writes the configuration at once rather than waiting for the user to press
    ''' Write.
    ''' </summary>
    Private Sub CmdCLRTare_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCLRTare.Click
        Dim message As String
        message = "Are you sure you want to clear the Tare offset?"
        If MsgBox(message, MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If
        Set_Update()
        TX_CONFIG.config_output_floats(7) = 0
        ' If the control value actually changes and loading is False, this raises
        ' TareOffset_ValueChanged, which stores the new value into config_output_floats(6).
        TareOffset.Value = 0
        ToolStripButtonWrite_Click(1, Nothing)
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' Takes the current live process value as the low output point. Timer1 is stopped first so its
    ''' polling cannot run during the read, and both exit paths turn it back on and restore the
    ''' cursor.
    ''' </summary>
    Private Sub cmdCal4mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCal4mA.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' Any run-time error jumps to label 100, so a failed read still turns Timer1 back on and
        ' resets the cursor.
        On Error GoTo 100
        Dim ftErrorCondition As FT_ERRORS = Command_READ_CHANNEL_PROCESS(dserial, MY_PROCESS_DATA, 1)
        If ftErrorCondition = FT_ERRORS.FT_OK Then
            ' The bounds are exclusive, so a reading exactly equal to the control's Minimum or
            ' Maximum is rejected. Assigning it would otherwise throw, because NumericUpDown only
            ' accepts values inside its range.
            If MY_PROCESS_DATA.PROCESS_DATA(2) < ProcessOutLow.Maximum And MY_PROCESS_DATA.PROCESS_DATA(2) > ProcessOutLow.Minimum Then
                ProcessOutLow.Value = MY_PROCESS_DATA.PROCESS_DATA(2)
            Else
                MessageBox.Show("value outside signal range!")
            End If
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
100:    Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Works like cmdCal4mA_Click, but the live process value PROCESS_DATA(2) becomes the high
    ''' output point ProcessOutHigh.
    ''' </summary>
    Private Sub cmdCal20mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCal20mA.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo 100
        Dim ftErrorCondition As FT_ERRORS = Command_READ_CHANNEL_PROCESS(dserial, MY_PROCESS_DATA, 1)
        If ftErrorCondition = FT_ERRORS.FT_OK Then
            If MY_PROCESS_DATA.PROCESS_DATA(2) < ProcessOutHigh.Maximum And MY_PROCESS_DATA.PROCESS_DATA(2) > ProcessOutHigh.Minimum Then
                ProcessOutHigh.Value = MY_PROCESS_DATA.PROCESS_DATA(2)
            Else
                MessageBox.Show("Value outside signal range!")
            End If
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
100:    Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Blanks the five live-reading labels that point1_Click and Button1_Click fill in.
    ''' </summary>
    Private Sub clear_process_data()
        lblInSignal.Text = ""
        lbFilteredSignal.Text = ""
        lblOutSignal.Text = ""
        lblPerOut.Text = ""
        lblProcess.Text = ""
    End Sub

    ''' <summary>
    ''' Although named for the rise damping, this handler is wired to the Filter control. It only
    ''' flags the change, because no filter value is stored into TX_CONFIG here.
    ''' </summary>
    Private Sub DampingRise_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Filter.ValueChanged
        If loading = False Then
            Set_Update()
            ToolStripWarning.Visible = True
        End If
    End Sub

    Private Sub DampingFall_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Set_Update()
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' Marks the configuration as changed. The live 4 mA and 20 mA capture buttons are hidden while
    ''' unsaved edits exist, and clr_update shows them again.
    ''' </summary>
    Private Sub Set_Update()
        ToolStripWarning.Visible = True
        cmdCal4mA.Enabled = False
        cmdCal4mA.Visible = False
        cmdCal20mA.Enabled = False
        cmdCal20mA.Visible = False
        Me.labelLiveCal.Visible = False
    End Sub

    Private Sub clr_update()
        ToolStripWarning.Visible = False
        Me.cmdCal4mA.Enabled = True
        Me.cmdCal4mA.Visible = True
        Me.cmdCal20mA.Enabled = True
        Me.cmdCal20mA.Visible = True
        Me.labelLiveCal.Visible = True
    End Sub

    ''' <summary>
    ''' Starts the recording screen. ScanRate is in minutes and becomes a millisecond interval, so
    ''' 0.5 gives 30000 ms. Timer4 runs at 400 ms and EventCount restarts at zero.
    ''' </summary>
    Private Sub ButtonScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonScreen.Click
        Timer4.Enabled = True
        Timer4.Interval = 400
        EventCount = 0
        ' Start the Recording Screen.
        Timerscan.Interval = CInt(ScanRate.Value * 60000D)
        start_scan()
        ToolStripButtonScan.ForeColor = Color.Black
        ' start_scan decides whether recording actually begins. If Timerscan was not enabled,
        ' Timer4 is stopped again and the panel stays hidden.
        If Not Timerscan.Enabled Then
            Timer4.Enabled = False
            Exit Sub
        End If
        PanelMonitor.Visible = True
        ButtonHalt.Visible = True
        ButtonScreen.Visible = False
        lblMonitor.Text = "RECORDING"
        lblMonitor.ForeColor = Color.Red
        ButtonHalt.Focus()
    End Sub

    ''' <summary>
    ''' Stops recording by disabling both Timer4 and Timerscan. It also hides the monitor panel and
    ''' both the Halt and Screen buttons.
    ''' </summary>
    Private Sub ButtonHalt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonHalt.Click
        Timer4.Enabled = False
        ToolStripButtonScan.Image = My.Resources.record8
        PanelMonitor.Visible = False
        ButtonHalt.Visible = False
        ButtonScreen.Visible = False
        ButtonScreen.BackColor = Color.LightGray
        Timerscan.Enabled = False
    End Sub

    ''' <summary>
    ''' Keeps a running scan in step with the control, using the same minutes-to-milliseconds
    ''' conversion as ButtonScreen_Click.
    ''' </summary>
    Private Sub ScanRate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScanRate.ValueChanged
        ' Deal with user scan rate changes.
        Timerscan.Interval = CInt(ScanRate.Value * 60000D)
    End Sub

    Private Sub ToolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds the help PDF path under the common application data folder, in a folder named by
    ''' Customise.Supplier_Name. Process.Start then opens the file with whatever program the shell
    ''' associates with PDF files.
    ''' </summary>
    Private Sub EditorGuideToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditorGuideToolStripMenuItem.Click
        Dim start_path As String
        Dim MyDocument As New specialfolder
        start_path = (MyDocument.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA)) & "\" & Customise.Supplier_Name & _
    "\USB Speed Link Data\USB_Link\Help\1600B Help.pdf"
        System.Diagnostics.Process.Start(start_path)
    End Sub

    ''' <summary>
    ''' Same path scheme as the editor guide, but it opens the user guide PDF.
    ''' </summary>
    Private Sub UserGuideToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim start_path As String
        Dim MyDocument As New specialfolder
        start_path = (MyDocument.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA)) & "\" & Customise.Supplier_Name & _
    "\USB Speed Link Data\USB_Link\Help\1600B User Guide.pdf"
        System.Diagnostics.Process.Start(start_path)
    End Sub

    Private Sub cboRate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboRate.SelectedIndexChanged
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' A change of the calibration factor resets the table to two points. The first pair is
    ''' balance×5 mV with 0 process units, and the second is factor×5 mV with 100 units. For
    ''' example, balance 0.1 and factor 2 give the pairs (0.5, 0) and (10, 100).
    ''' </summary>
    Private Sub CalibationFactor_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalibationFactor.ValueChanged
        ToolStripWarning.Visible = True
        If loading = False Then
            ' The format string appends literal text after the number, so a factor of 2 shows as
            ' "10.000 update sensitivity".
            Me.lblSensitivityValue.Text = Format(CalibationFactor.Value * (5.0), "###.000' update sensitivity")
            TX_CONFIG.config_input_float(1) = CalibationFactor.Value
            TX_CONFIG.fp(2) = TX_CONFIG.config_input_float(0) * (5.0)
            TX_CONFIG.fp(3) = 0
            TX_CONFIG.fp(4) = TX_CONFIG.config_input_float(1) * (5.0)
            TX_CONFIG.fp(5) = 100
            ' Setting NumberCalPoint while loading is False raises NumberCalPoint_ValueChanged
            ' when the value changes. That handler respreads the points, so the pairs written just
            ' above matter mainly when the count is already 2.
            NumberCalPoint.Value = 2
            TX_CONFIG.config_input_byte(2) = 2
            Draw_X_Y_Grid1()
            Set_Update()
        End If
    End Sub

    ''' <summary>
    ''' Builds the grid's data source from fp. Row k takes mV from fp(2k) and process from fp(2k+1),
    ''' so row 1 uses fp(2) and fp(3), and row 2 uses fp(4) and fp(5). Format produces strings,
    ''' which the Decimal columns convert on Rows.Add. A point count of 0 gives an empty table.
    ''' </summary>
    Public Function X_Y_Table1() As DataTable
        Dim x_y_table As New DataTable
        Dim count As Byte
        x_y_table.Columns.Add("mV", GetType(Decimal))
        ' The second column's header is the current process units text, which is why a change to
        ' the units rebuilds the grid.
        x_y_table.Columns.Add(TX_CONFIG.units, GetType(Decimal))
        For count = 1 To TX_CONFIG.config_input_byte(2)
            x_y_table.Rows.Add(Format(TX_CONFIG.fp(((count - 1) * 2) + 2), "###0.000"), Format(TX_CONFIG.fp(3 + ((count - 1) * 2)), "####0.000"))
        Next
        Return x_y_table
    End Function

    ''' <summary>
    ''' Rebinding replaces every row, so anything typed into the grid and not yet copied to fp is
    ''' lost. Column widths and colours are reapplied after each bind.
    ''' </summary>
    Public Sub Draw_X_Y_Grid1()
        If loading = False Then
            Grid.DataSource = X_Y_Table1()
            Grid.AlternatingRowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
            Grid.Columns(0).Width = 60
            Grid.Columns(0).DefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
            Grid.Columns(0).DefaultCellStyle.BackColor = Color.White
            Grid.Columns(1).Width = 110
            Grid.Columns(1).DefaultCellStyle.BackColor = Color.White
            Grid.Columns(1).DefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
        End If
    End Sub

    ''' <summary>
    ''' Checks each edited cell before it is committed. mV entries in column 0 must lie within
    ''' ±38.5, and process entries in column 1 within ±1000000. Setting e.Cancel keeps the user in
    ''' the cell until the value passes.
    ''' </summary>
    Private Sub Grid_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles Grid.CellValidating

        If e.ColumnIndex = 0 Then
            Dim rowselect As Integer
            rowselect = Grid.CurrentCellAddress.Y
            If Not IsNumeric(e.FormattedValue) Then
                MessageBox.Show("Value must be numeric")
                e.Cancel = True
            Else
                Grid.Rows(e.RowIndex).ErrorText = Nothing
                If rowselect >= 0 Then
                    Dim temp, temp1 As Decimal
                    If rowselect > 0 Then temp = Grid.Rows(rowselect - 1).Cells(1).Value
                    temp1 = e.FormattedValue
                    ' FormattedValue is an Object, so these comparisons rely on late-bound
                    ' conversion of the typed text. That only works here because IsNumeric has
                    ' already passed.
                    If e.FormattedValue > 38.5 Or e.FormattedValue < (-38.5) Then
                        MessageBox.Show("Value must be between -38.5 and 38.5 mV")
                        e.Cancel = True
                    Else
                        Grid.Rows(e.RowIndex).ErrorText = Nothing
                    End If

                End If
            End If
        End If
        If e.ColumnIndex = 1 Then
            If Not IsNumeric(e.FormattedValue) Then
                MessageBox.Show("Value must be numeric")
                e.Cancel = True
            Else
                Grid.Rows(e.RowIndex).ErrorText = Nothing
                If e.FormattedValue > 1000000 Or e.FormattedValue < (-1000000) Then
                    MessageBox.Show("Value must be between -1000000  and 1000000 process units")
                    e.Cancel = True
                Else
                    Grid.Rows(e.RowIndex).ErrorText = Nothing
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Spreads the chosen number of points evenly from balance×5 mV to factor×5 mV, with process
    ''' values from 0 to 100. For example, balance 0, factor 2 and 3 points give temp = 10 and point
    ''' = 2. The loop then writes (0, 0), (5, 50) and (10, 100) into fp(2) through fp(7).
    ''' </summary>
    Private Sub NumberCalPoint_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumberCalPoint.ValueChanged
        If loading = False Then
            TX_CONFIG.config_input_byte(2) = NumberCalPoint.Value
            Dim point As Integer
            point = TX_CONFIG.config_input_byte(2) - 1
            Dim temp, temp1 As Decimal
            temp = (((TX_CONFIG.config_input_float(1) * 5) - (TX_CONFIG.config_input_float(0) * 5)))
            temp1 = 100
            Dim y, x As Integer
            Dim rowno As Byte
            rowno = 2
            For x = 0 To TX_CONFIG.config_input_byte(2) - 1
                TX_CONFIG.fp(rowno) = ((TX_CONFIG.config_input_float(0) * 5) + (temp / (point) * (x)))
                TX_CONFIG.fp(rowno + 1) = (temp1 / (point) * (x))
                rowno = rowno + 2
            Next
            ' The grid must be redrawn before the call below, because Grid_CellValueChanged reads
            ' the points back from the grid rows, not from fp.
            Draw_X_Y_Grid1()
            ' Calling the handler directly recomputes the end points and min/max and saves, just
            ' as a manual cell edit would.
            Grid_CellValueChanged(1, Nothing)
            Set_Update()
        End If
    End Sub


    ''' <summary>
    ''' CleanString filters the typed units before they are stored, and the result is shown on both
    ''' units labels. The table is then rebound so the second column header follows the new units.
    ''' </summary>
    Private Sub ProcessUnits_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProcessUnits.TextChanged
        If loading = False Then
            TX_CONFIG.units = XML_file_Handler.CleanString(ProcessUnits.Text)
            lblprocessUnits.Text = TX_CONFIG.units
            Set_Update()
            lblOut1ProcessUnits.Text = TX_CONFIG.units
            Call X_Y_Table1()
            Draw_X_Y_Grid1()
        End If
    End Sub

    ''' <summary>
    ''' Changing the sensor balance resets the table to the same two default points as a change of
    ''' calibration factor, using the new balance for the first mV value.
    ''' </summary>
    Private Sub SensorBalance_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SensorBalance.ValueChanged
        ToolStripWarning.Visible = True
        If loading = False Then
            TX_CONFIG.config_input_float(0) = SensorBalance.Value
            TX_CONFIG.fp(2) = TX_CONFIG.config_input_float(0) * (5)
            TX_CONFIG.fp(3) = 0
            TX_CONFIG.fp(4) = TX_CONFIG.config_input_float(1) * (5.0)
            TX_CONFIG.fp(5) = 100
            NumberCalPoint.Value = 2
            TX_CONFIG.config_input_byte(2) = 2
            Draw_X_Y_Grid1()
            Set_Update()
        End If
    End Sub

    Private Sub SensorModel_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SensorModel.TextChanged
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' The selected index itself, starting at 0, is stored as the tare-lock setting in
    ''' config_output_int(2).
    ''' </summary>
    Private Sub TareLock_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TareLock.SelectedIndexChanged
        If loading = False Then
            ToolStripWarning.Visible = True
            TX_CONFIG.config_output_int(2) = TareLock.SelectedIndex
        End If
    End Sub

    Private Sub TareOffset_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TareOffset.ValueChanged
        If loading = False Then
            ToolStripWarning.Visible = True
            Set_Update()
            TX_CONFIG.config_output_floats(6) = TareOffset.Value
        End If
    End Sub

    ''' <summary>
    ''' Stores the selected index as the button-lock setting in config_output_int(3).
    ''' </summary>
    Private Sub cboButtonLock_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLock.SelectedIndexChanged
        If loading = False Then
            TX_CONFIG.config_output_int(3) = ButtonLock.SelectedIndex
            ToolStripWarning.Visible = True
            Set_Update()
        End If
    End Sub

    ''' <summary>
    ''' Takes one live sample and, if the user accepts, writes its mV value into the selected
    ''' column-0 cell. Readings beyond ±38 mV mark every live label and Data_1 to Data_5 as "Error"
    ''' and stop without touching the grid.
    ''' </summary>
    Private Sub point1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalSample.Click
        If loading = False Then
            Timer1.Enabled = False
            Me.Cursor = Cursors.WaitCursor
            On Error GoTo 100
            Dim message As String
            Dim column, row As Integer
            Dim ftErrorCondition As FT_ERRORS = Command_READ_CHANNEL_PROCESS(dserial, MY_PROCESS_DATA, 1)
            If ftErrorCondition = FT_ERRORS.FT_OK Then
                Me.lblSamplemV.Visible = True
                If MY_PROCESS_DATA.PROCESS_DATA(1) > 38 Or MY_PROCESS_DATA.PROCESS_DATA(1) < (-38) Then
                    lblInSignal.Text = "Error"
                    Data_1 = "Error"
                    Me.lblSamplemV.Text = "Error"
                    lblProcess.Text = "Error"
                    Data_3 = "Error"
                    lbFilteredSignal.Text = "Error"
                    Data_2 = "Error"
                    lblOutSignal.Text = "Error"
                    Data_4 = "Error"
                    lblPerOut.Text = "Error"
                    Data_5 = "Error"
                    Timer1.Enabled = True
                    Me.Cursor = Cursors.Default
                    Exit Sub
                Else
                    ' Data_1 to Data_5 receive the same text as the labels. In order they hold raw
                    ' mV from index 1, filtered from 5, process from 2, output from 4 and percent
                    ' from 3, and Data_6 to Data_8 are cleared.
                    lblInSignal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")
                    Data_1 = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")
                    Me.lblSamplemV.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000") & "  mV"
                    lblProcess.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.000")
                    Data_3 = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.000")
                    lbFilteredSignal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(5), "####0.000")
                    Data_2 = Format(MY_PROCESS_DATA.PROCESS_DATA(5), "####0.000")
                    lblOutSignal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000")
                    Data_4 = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000")
                    lblPerOut.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")
                    Data_5 = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")
                    Data_6 = ""
                    Data_7 = ""
                    Data_8 = ""
                    Grid.Rows(1).Selected = True
                    Timer1.Enabled = True
                    Me.Cursor = Cursors.Default
                    column = Grid.CurrentCellAddress.X
                    ' Computes the row below the current cell, clamped to the last row. On 3 rows
                    ' with the cursor on row 2, for example, it stays on row 2.
                    row = Grid.CurrentCellAddress.Y + 1
                    If row > Grid.RowCount - 1 Then
                        row = Grid.RowCount - 1
                    End If
                    If column = 0 Then
                        message = "Do you want to accept sample ?"
                        If MsgBox(message, MsgBoxStyle.Question + vbYesNo) = MsgBoxResult.Yes Then
                            lblSamplemV.Visible = False
                            ' Writing the cell raises Grid_CellValueChanged, which rebuilds fp
                            ' from the grid, checks the ordering and saves the XML. Four decimals
                            ' are kept here, while the table shows three.
                            Me.Grid.CurrentCell.Value = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.0000")
                            Me.Refresh()
                            ' The accepted sample is then written straight away by the same
                            ' routine the Write button uses.
                            ToolStripButtonWrite_Click(1, Nothing)
                        Else
                        End If
                    Else
                        MessageBox.Show("Please select a input signal cell")
                    End If
                End If
                lblSamplemV.Visible = False
                ' After any non-error sample, accepted or not, the current cell moves to column 0
                ' of the clamped next row, ready for the next point.
                Grid.CurrentCell = Grid(0, row)
                Exit Sub
            End If
100:        Timer1.Enabled = True
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Reads and displays one live sample exactly as point1_Click does, but it never offers to
    ''' write the value into the grid.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = False Then
            Timer1.Enabled = False
            Me.Cursor = Cursors.WaitCursor
            On Error GoTo 100
            Dim ftErrorCondition As FT_ERRORS = Command_READ_CHANNEL_PROCESS(dserial, MY_PROCESS_DATA, 1)
            If ftErrorCondition = FT_ERRORS.FT_OK Then
                If MY_PROCESS_DATA.PROCESS_DATA(1) > 38 Or MY_PROCESS_DATA.PROCESS_DATA(1) < (-38) Then
                    lblInSignal.Text = "Error"
                    Data_1 = "Error"
                    lblProcess.Text = "Error"
                    Data_3 = "Error"
                    lbFilteredSignal.Text = "Error"
                    Data_2 = "Error"
                    lblOutSignal.Text = "Error"
                    Data_4 = "Error"
                    lblPerOut.Text = "Error"
                    Data_5 = "Error"
                    Timer1.Enabled = True
                    Me.Cursor = Cursors.Default
                    Exit Sub
                Else
                    lblInSignal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")
                    Data_1 = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")
                    lblProcess.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.000")
                    Data_3 = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.000")
                    lbFilteredSignal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(5), "####0.000")
                    Data_2 = Format(MY_PROCESS_DATA.PROCESS_DATA(5), "####0.000")
                    lblOutSignal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000")
                    Data_4 = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000")
                    lblPerOut.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")
                    Data_5 = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")
                    lblOutSignal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000")
                    Data_4 = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000")
                    lblPerOut.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")
                    Data_5 = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")
                    Data_6 = ""
                    Data_7 = ""
                    Data_8 = ""
                    Grid.Rows(1).Selected = True
                    Timer1.Enabled = True
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
            End If
100:        Timer1.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Checks that the mV points fp(2), fp(4)... strictly ascend. Equal neighbours fail, and fewer
    ''' than two points return True. With three points it compares fp(2) with fp(4) and fp(4) with
    ''' fp(6).
    ''' </summary>
    Private Function Check_data_acsends()
        ' Checks that the mV points strictly ascend. It returns an untyped Object holding True or
        ' False, which the caller tests with Not.
        Dim x As Integer
        For x = 2 To (TX_CONFIG.config_input_byte(2) - 1) * 2 Step 2
            If TX_CONFIG.fp(x) >= TX_CONFIG.fp(x + 2) Then Return (False)
        Next
        Return (True)
    End Function

    ''' <summary>
    ''' Rebuilds the whole fp table from the grid, adds end points, records the process range and
    ''' saves. Indices 0 to 47 are zeroed first, so no point left over from a larger table survives
    ''' a shrink.
    ''' </summary>
    Private Sub Grid_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid.CellValueChanged
        If loading = False Then
            Dim x As Integer
            Dim rowno As Byte
            For x = 0 To 47
                TX_CONFIG.fp(x) = 0
            Next
            rowno = 2
            For x = 0 To TX_CONFIG.config_input_byte(2) - 1
                Dim temp, temp1 As Decimal
                temp = Grid.Rows(x).Cells(0).Value
                temp1 = Grid.Rows(x).Cells(1).Value
                TX_CONFIG.fp(rowno) = temp
                TX_CONFIG.fp(rowno + 1) = temp1
                rowno = rowno + 2
            Next
            ' The low end point is fixed at -38.5 mV. Its process value fp(1) is the slope of the
            ' first segment multiplied by -38.5. With the points (0, 0) and (10, 100), the slope
            ' is 10 and fp(1) = -385.
            TX_CONFIG.fp(0) = -38.5!
            ' Every pair of neighbouring mV points is compared here. On failure the method leaves before
            ' anything is written or saved, but fp has already been refilled from the grid.
            If TX_CONFIG.fp(4) - TX_CONFIG.fp(2) <= 0 Or Not Check_data_acsends() Then
                MessageBox.Show("Calibration point entry incorrect - Please check mV calibration points are in asending order and values are different.")
                Exit Sub
            Else
                TX_CONFIG.fp(1) = (TX_CONFIG.fp(5) - TX_CONFIG.fp(3)) / (TX_CONFIG.fp(4) - TX_CONFIG.fp(2)) * (-38.5)
            End If
            ' rowno now sits just past the last pair, so with 2 points it is 6. The high end point
            ' is fixed at 38.5 mV in fp(6).
            TX_CONFIG.fp(rowno) = 38.5
            ' When the last two process values rise by less than 0.001, the end value is set to 1.
            ' Otherwise it is the slope of the last segment multiplied by 38.5. With (0, 0) and
            ' (10, 100), fp(7) = 10 × 38.5 = 385.
            If (TX_CONFIG.fp(rowno - 1) - TX_CONFIG.fp(rowno - 3)) < 0.001 Then
                TX_CONFIG.fp(rowno + 1) = 1
            Else
                TX_CONFIG.fp(rowno + 1) = ((TX_CONFIG.fp(rowno - 1) - TX_CONFIG.fp(rowno - 3)) / (TX_CONFIG.fp(rowno - 2) - TX_CONFIG.fp(rowno - 4))) * (38.5)
            End If
            ' The loop runs over odd indices from 3 to 2n+1, so min_process and max_process cover
            ' only the user's table points and not the extrapolated end values. With 2 points,
            ' only fp(3) and fp(5) are checked.
            min_process = 100000000
            For x = 3 To (TX_CONFIG.config_input_byte(2) * 2) + 2 Step 2
                If TX_CONFIG.fp(x) < min_process Then min_process = TX_CONFIG.fp(x)
            Next
            max_process = -10000000
            For x = 3 To (TX_CONFIG.config_input_byte(2) * 2) + 2 Step 2
                If TX_CONFIG.fp(x) > max_process Then max_process = TX_CONFIG.fp(x)
            Next
            ' The rebuilt table is copied into the transmitter configuration first, and only then
            ' is it saved to the XML file for this model.
            write_editor_into_TX_config()
            Call XML_file_Handler.Save_VALNOTRA16xx_Xml(True, Customise.VALNOTRA1600B_MODEL)
        End If
    End Sub

End Class
