' Links the editor controls of this form to the shared TX_CONFIG record, to XML load and save, and
' to a timed read-and-log monitor. write_editor_into_TX_config is the central step. The save
' handlers, the grid's focus-leave handler, the process range boxes and the focus handlers on the
' trip controls all call it to copy every control into TX_CONFIG and then reset the trip controls'
' allowed ranges from min_process and max_process. Individual change handlers update single
' TX_CONFIG fields and show ToolStripWarning. Loads run the other way: XML goes into TX_CONFIG,
' then write_TX_config_to_editor puts it into the controls. Monitoring starts at ButtonScreen,
' which writes a header row and a first reading, then leaves Timerscan to read, display and log
' one reading per tick until ButtonHalt.
Partial Class VALNOTRA1636
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the editor controls into TX_CONFIG and narrows the trip controls to the resulting
    ''' process range, returning False on every path. Text boxes are assigned straight into numeric
    ''' slots, so text that cannot convert to a number, an empty box included, raises a conversion
    ''' error that this function does not catch. When a slot is written twice below, the later
    ''' assignment is the value that stays.
    ''' </summary>
    Function write_editor_into_TX_config() As Boolean

        ' The title and config_input_byte(3) are set to the same fixed values on every write,
        ' whatever a loaded file held.
        TX_CONFIG.title = "VALNOTRA1636"
        ' This stores the text through CleanString, as the TextChanged handler does.
        TX_CONFIG.tag_number = CleanString(txtTagNumber1.Text)
        Dim i As Integer

        TX_CONFIG.config_input_byte(3) = 4


        TX_CONFIG.config_input_float(0) = txtSignalRangeLow.Text
        TX_CONFIG.config_input_float(1) = txtSignalRangeHigh.Text

        ' A filter value of 0 is stored as 1. Any other value is multiplied by 8 and rounded by
        ' Convert.ToInt32, so 3 gives 24 and 0.5 gives 4.
        If filter.Value = 0 Then
            TX_CONFIG.config_output_int(2) = 1                         '10% guaranteed settling time (ts) linear output
        Else
            TX_CONFIG.config_output_int(2) = Convert.ToInt32(filter.Value * 8)     '10% guaranteed settling time (ts) linear output
        End If

        ' The maths option is stored by its list position, so reordering the cboMaths1 items
        ' changes what each stored number means.
        TX_CONFIG.config_output_int(3) = cboMaths1.SelectedIndex

        ' Both bytes start at 0 here. Byte 0 is set again further down, according to
        ' CheckBoxUserLin.
        TX_CONFIG.config_input_byte(0) = 0 '' 0=edit 3=linear
        TX_CONFIG.config_input_byte(1) = 0 '' 0=edit 3=linear

        ' The segment count also bounds the table loop below: only the first Segments.Value grid
        ' rows are read.
        TX_CONFIG.config_input_byte(2) = Segments.Value ''number of segments

        ' This stores the text through CleanString, as the TextChanged handler does.
        TX_CONFIG.units = CleanString(txtIn1ProcessUnits.Text)

        TX_CONFIG.config_input_float(2) = txtIn1ProcessLow.Text
        TX_CONFIG.config_input_float(3) = txtIn1ProcessHigh.Text

        TX_CONFIG.config_output_int(1) = 0
        TX_CONFIG.config_output_floats(2) = 22      ''clear avc_threshhold
        TX_CONFIG.config_output_floats(3) = 0       ''clear avc_shift

        ' Channel A uses output float slots 0 to 3 and channel B uses slots 4 to 7, in the order
        ' set point, dead band, low band, high band.
        TX_CONFIG.config_output_floats(0) = SetPointA.Text
        TX_CONFIG.config_output_floats(1) = DeadBandA.Text

        TX_CONFIG.config_output_floats(4) = SetPointB.Text
        TX_CONFIG.config_output_floats(5) = DeadBandB.Text

        TX_CONFIG.config_output_floats(2) = LowBandA.Text
        TX_CONFIG.config_output_floats(3) = HighBandA.Text

        TX_CONFIG.config_output_floats(6) = LowBandB.Text
        TX_CONFIG.config_output_floats(7) = HighBandB.Text


        ' Trip actions are stored by list index. check_range_config treats indexes 4 and 5 as band
        ' modes.
        TX_CONFIG.config_output_int(0) = cboTripActionA.SelectedIndex
        TX_CONFIG.config_output_int(1) = cboTripActionB.SelectedIndex


        ' With the user table on, the process range comes from the table instead of the two
        ' process text boxes.
        If CheckBoxUserLin.Checked = True Then

            ' All 48 slots are zeroed first, so pairs from a previously larger table are cleared.
            ' A table of n segments then fills slots 0 to 2n-1.
            For i = 0 To 47
                TX_CONFIG.fp(i) = 0
            Next

            Dim j As Byte = 0
            Dim seg As Integer


            ' Each grid row becomes one process/ratio pair. With 3 segments, row 0 goes to fp(0)
            ' and fp(1), row 1 to fp(2) and fp(3), and row 2 to fp(4) and fp(5). The grid needs at
            ' least as many rows as the segment count, otherwise Rows(seg) throws.
            For seg = 0 To TX_CONFIG.config_input_byte(2) - 1

                Dim processval As Decimal = DataGridChannel1.Rows(seg).Cells(0).Value
                Dim ratioval As Decimal = DataGridChannel1.Rows(seg).Cells(1).Value

                TX_CONFIG.fp(j) = processval
                TX_CONFIG.fp(j + 1) = ratioval

                j += 2
            Next

            ' The limits for the current segment count come from VALNOTRA1600_min_process and
            ' VALNOTRA1600_max_process. They replace the process range written from the text boxes
            ' above.
            min_process = VALNOTRA1600_min_process(TX_CONFIG.config_input_byte(2))
            max_process = VALNOTRA1600_max_process(TX_CONFIG.config_input_byte(2))

            TX_CONFIG.config_input_float(2) = min_process
            TX_CONFIG.config_input_float(3) = max_process


            TX_CONFIG.config_input_byte(0) = 0 '' 0=edit 3=linear

        Else

            ' Without the table, the range is the one just read from txtIn1ProcessLow and
            ' txtIn1ProcessHigh.
            min_process = TX_CONFIG.config_input_float(2)
            max_process = TX_CONFIG.config_input_float(3)
            TX_CONFIG.config_input_byte(0) = 3 '' 0=edit 3=linear

        End If

        ' Set points and bands of both channels are limited to the process range, and dead bands
        ' run from 0 up to the process maximum. The GotFocus handlers call this function, so these
        ' limits are refreshed each time one of these controls is entered.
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

        write_editor_into_TX_config = False

    End Function

    ''' <summary>
    ''' Loads the working copy (the True flag) into TX_CONFIG, then pushes it back into the
    ''' controls, with Timer1 paused meanwhile and the warning shown afterwards.
    ''' ToolStripButtonFileLoad_Click passes False to select the other XML source.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.Click

        Timer1.Enabled = False

        Me.Cursor = Cursors.WaitCursor   ' Show the wait mouse icon

        XML_file_Handler.get_VALNOTRA16xx_xml(True, VALNOTRA1636_MODEL)
        write_TX_config_to_editor()  '' for formatting reasons

        Me.Cursor = Cursors.Default      ' Show normal mouse icon
        ToolStripWarning.Visible = True

        Timer1.Enabled = True

    End Sub

    ''' <summary>
    ''' A click on any cell content re-sorts the table ascending by the process column. This keeps
    ''' rows in the order write_editor_into_TX_config reads them into fp.
    ''' </summary>
    Private Sub DataGridChannel1_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridChannel1.CellContentClick
        DataGridChannel1.Sort(DataGridChannel1.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
        ToolStripWarning.Visible = True
    End Sub


    ''' <summary>
    ''' Reads one process sample from the device, shows it and appends it as a log row. Timer1 stays
    ''' off during the read and is re-enabled on both exits. Any runtime error jumps to L0, which
    ''' skips logging and leaves EventCount unchanged.
    ''' </summary>
    Private Sub Timerscan_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timerscan.Tick

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor   ' Show the wait mouse icon


        On Error GoTo L0

        Dim ss As FT_ERRORS

        ' A result other than FT_OK leaves the labels and the log untouched for this tick.
        ss = Command_READ_CHANNEL_PROCESS(dserial, MY_PROCESS_DATA, 1)
        If ss <> FT_ERRORS.FT_OK Then
        Else

            ' When the maths signal is out of range, the three labels show "Range" and Data_1 to
            ' Data_3 carry "Range" into the log row below.
            If MY_PROCESS_DATA.PROCESS_DATA(1) > in_max Then
                Data_1 = "Range" : Data_2 = "Range" : Data_3 = "Range"
                lblInSignal.Text = "Range"
                lblProcess.Text = "Range"
                lblelecvalue.Text = "Range"
            Else
                ' "####0.000" always shows at least one integer digit and rounds to three
                ' decimals, so 12.3456 shows as "12.346". The process value uses one decimal and
                ' shows as "12.3".
                lblInSignal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(0), "####0.000")
                Data_1 = Format(MY_PROCESS_DATA.PROCESS_DATA(0), "####0.000")
                lblelecvalue.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")
                Data_2 = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")
                lblProcess.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0")
                Data_3 = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0")

            End If

            ' Zero means the relay is off (green) and any other value means on (red). The log
            ' records 0 or 1.
            If MY_PROCESS_DATA.PROCESS_DATA(3) = 0 Then
                TripAState.Text = "OFF"
                Data_4 = "0"
                TripAState.ForeColor = Color.SpringGreen
            Else
                TripAState.Text = "ON"
                Data_4 = "1"
                TripAState.ForeColor = Color.Red

            End If

            If MY_PROCESS_DATA.PROCESS_DATA(4) = 0 Then
                TripBState.Text = "OFF"
                Data_5 = "0"
                TripBState.ForeColor = Color.SpringGreen
            Else
                TripBState.Text = "ON"
                Data_5 = "1"
                TripBState.ForeColor = Color.Red

            End If

            ' Data_9 and Data_10 are logged with whatever values they already hold.
            Data_6 = "" : Data_7 = "" : Data_8 = "" '' keep these blank

            Logger.log(EventCount, Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, False, VALNOTRA1636_MODEL, Supplier_Name)

            ' The event number advances only after a successful read, so failed reads leave no gap
            ' in the numbering.
            EventCount = EventCount + 1

        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub
L0:

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Only puts the monitor panel into its ready state. Recording itself starts from
    ''' ButtonScreen_Click.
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
    ''' Writes the log header row (the True flag), takes a first reading and then enables Timerscan
    ''' for the periodic readings. On error it returns with Timerscan off.
    ''' </summary>
    Private Sub start_scan()

        Timer1.Enabled = False

        Me.Cursor = Cursors.WaitCursor   ' Show the wait mouse icon

        On Error GoTo L0

        Logger.log("Event", "Signal", "Maths Signal", "Process", "Relay A", "Relay B", "", "", "", "", "", True, VALNOTRA1636_MODEL, Supplier_Name)


        ToolStripButtonScan.ForeColor = Color.Green
        ' Called twice, with a dummy sender, before the first process read.
        ToolStripButtonRead_Click(1, Nothing)
        ToolStripButtonRead_Click(1, Nothing)

        Dim ss As FT_ERRORS

        ss = Command_READ_CHANNEL_PROCESS(dserial, MY_PROCESS_DATA, 1)
        If ss <> FT_ERRORS.FT_OK Then
        Else

            ' Unlike the tick handler, an out-of-range reading here sets only the labels. Data_1
            ' to Data_3 keep whatever they held when the first row is logged.
            If MY_PROCESS_DATA.PROCESS_DATA(1) > in_max Then
                lblInSignal.Text = "Range"
                lblProcess.Text = "Range"
                lblelecvalue.Text = "Range"
            Else
                lblInSignal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(0), "####0.000")
                Data_1 = Format(MY_PROCESS_DATA.PROCESS_DATA(0), "####0.000")
                lblelecvalue.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")
                Data_2 = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")
                lblProcess.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0")
                Data_3 = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0")
            End If

            If MY_PROCESS_DATA.PROCESS_DATA(3) = 0 Then
                TripAState.Text = "OFF"
                Data_4 = "0"
                TripAState.ForeColor = Color.SpringGreen
            Else
                TripAState.Text = "ON"
                Data_4 = "1"
                TripAState.ForeColor = Color.Red

            End If

            If MY_PROCESS_DATA.PROCESS_DATA(4) = 0 Then
                TripBState.Text = "OFF"
                Data_5 = "0"
                TripBState.ForeColor = Color.SpringGreen
            Else
                TripBState.Text = "ON"
                Data_5 = "1"
                TripBState.ForeColor = Color.Red
            End If


            Data_6 = "" : Data_7 = "" : Data_8 = "" '' keep these blank

            Logger.log(EventCount, Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, False, VALNOTRA1636_MODEL, Supplier_Name)

            EventCount = EventCount + 1

        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default  ' Show normal mouse icon

        Timerscan.Enabled = True   ' leave on all time
        Exit Sub

' An error anywhere after the header restores Timer1 and the cursor and stops Timerscan.
L0:     Timer1.Enabled = True
        Me.Cursor = Cursors.Default  ' Show normal mouse icon
        Timerscan.Enabled = False

    End Sub
    Private Sub txtOut1ProcessHigh_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' When TrapKey returns True, the keystroke is marked handled and never reaches the text
        ' box.
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub txtOut1ProcessLow_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub


    ''' <summary>
    ''' Each edit is stored immediately, so TX_CONFIG.tag_number is current even before
    ''' write_editor_into_TX_config runs.
    ''' </summary>
    Private Sub txtTagNumber1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTagNumber1.TextChanged
        TX_CONFIG.tag_number = CleanString(txtTagNumber1.Text)
        ToolStripWarning.Visible = True
    End Sub

    Private Sub txtIn1ProcessUnits_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtIn1ProcessUnits.MouseUp


    End Sub

    ''' <summary>
    ''' The cleaned units go to both output unit labels, then the X-Y table and grid are rebuilt so
    ''' they show the new units.
    ''' </summary>
    Private Sub txtIn1ProcessUnits_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIn1ProcessUnits.TextChanged

        TX_CONFIG.units = CleanString(txtIn1ProcessUnits.Text)
        lblOut1ProcessUnits.Text = TX_CONFIG.units
        lblOut1ProcessUnits_2.Text = TX_CONFIG.units

        X_Y_Table1()
        Draw_X_Y_Grid1()

        ToolStripWarning.Visible = True

    End Sub

    Private Sub txtOut1ProcessLow_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub
    Private Sub txtOut1ProcessHigh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub

    ''' <summary>
    ''' Focusing txtTagNumber1 first moves focus off the control being edited, so any focus-leave
    ''' handler of that control runs before the config is rebuilt and written to XML with the False
    ''' flag. ToolStripButton1WorkingSave_Click does the same with True.
    ''' </summary>
    Private Sub ToolStripButtonFileSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.Click

        Timer1.Enabled = False

        Me.Cursor = Cursors.WaitCursor ' Show the wait mouse icon
        txtTagNumber1.Focus()
        write_editor_into_TX_config()
        XML_file_Handler.Save_VALNOTRA16xx_Xml(False, VALNOTRA1636_MODEL)
        Me.Cursor = Cursors.Default  ' Show normal mouse icon

        Timer1.Enabled = True

    End Sub

    Private Sub ToolStripButtonFileLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileLoad.Click

        Timer1.Enabled = False

        Me.Cursor = Cursors.WaitCursor   ' Show the wait mouse icon

        XML_file_Handler.get_VALNOTRA16xx_xml(False, VALNOTRA1636_MODEL)
        write_TX_config_to_editor() '' for layout reasons

        Me.Cursor = Cursors.Default      ' Show normal mouse icon
        ToolStripWarning.Visible = True

        Timer1.Enabled = True

    End Sub

    ''' <summary>
    ''' Also turns the working-load button red once a working copy has been saved.
    ''' </summary>
    Private Sub ToolStripButton1WorkingSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.Click


        Timer1.Enabled = False

        ToolStripButton1WorkingLoad.ForeColor = Color.Red

        Me.Cursor = Cursors.WaitCursor ' Show the wait mouse icon
        txtTagNumber1.Focus()
        write_editor_into_TX_config()
        XML_file_Handler.Save_VALNOTRA16xx_Xml(True, VALNOTRA1636_MODEL)
        Me.Cursor = Cursors.Default  ' Show normal mouse icon
        Timer1.Enabled = True


    End Sub


    ''' <summary>
    ''' Trip action indexes 4 and 5 replace a channel's single set point with a pair of band
    ''' controls and relabel them. Any other index shows only the set point. Nothing is changed
    ''' while loading is True.
    ''' </summary>
    Private Sub check_range_config()

        If loading = False Then

            If (cboTripActionA.SelectedIndex = 4) Or (cboTripActionA.SelectedIndex = 5) Then
                SetPointA.Visible = False
                HighBandA.Visible = True
                LowBandA.Visible = True
                lblHighBandA.Text = "Low Band"
                lblSetpointA.Text = "High Band"
            Else
                SetPointA.Visible = True
                HighBandA.Visible = False
                LowBandA.Visible = False
                lblHighBandA.Text = ""
                lblSetpointA.Text = "Set Point"
            End If

            If (cboTripActionB.SelectedIndex = 4) Or (cboTripActionB.SelectedIndex = 5) Then
                SetPointB.Visible = False
                HighBandB.Visible = True
                LowBandB.Visible = True
                lblHighBandB.Text = "Low Band"
                lblSetpointB.Text = "High Band"
            Else
                SetPointB.Visible = True
                HighBandB.Visible = False
                LowBandB.Visible = False
                lblHighBandB.Text = ""
                lblSetpointB.Text = "Set Point"
            End If

        End If

    End Sub

    Private Sub cboTripActionA_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTripActionA.SelectedIndexChanged

        check_range_config()
        ToolStripWarning.Visible = True
    End Sub

    Private Sub cboTripActionB_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTripActionB.SelectedIndexChanged

        check_range_config()
        ToolStripWarning.Visible = True

    End Sub

    ''' <summary>
    ''' Leaving the table rebuilds TX_CONFIG, including fp and the process range taken from the
    ''' table.
    ''' </summary>
    Private Sub DataGridChannel1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridChannel1.LostFocus
        write_editor_into_TX_config()
    End Sub

    ''' <summary>
    ''' Entering any set point, band or dead band control first rebuilds TX_CONFIG, so the control's
    ''' limits match the current process range.
    ''' </summary>
    Private Sub HighBandA_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles HighBandA.GotFocus
        write_editor_into_TX_config()
    End Sub
    Private Sub SetPointA_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SetPointA.GotFocus
        write_editor_into_TX_config()
    End Sub
    Private Sub LowBandA_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles LowBandA.GotFocus
        write_editor_into_TX_config()
    End Sub
    Private Sub DeadBandA_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeadBandA.GotFocus
        write_editor_into_TX_config()
    End Sub
    Private Sub HighBandB_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles HighBandB.GotFocus
        write_editor_into_TX_config()
    End Sub
    Private Sub SetPointB_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SetPointB.GotFocus
        write_editor_into_TX_config()
    End Sub
    Private Sub LowBandB_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles LowBandB.GotFocus
        write_editor_into_TX_config()
    End Sub
    Private Sub DeadBandB_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeadBandB.GotFocus
        write_editor_into_TX_config()
    End Sub
    Private Sub cmdProcess_ControlRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.ControlEventArgs)

    End Sub
    Private Sub txtIn1ProcessLow_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn1ProcessLow.KeyPress
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub txtIn1ProcessHigh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn1ProcessHigh.KeyPress
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub


    ''' <summary>
    ''' Value edits here only show ToolStripWarning. The values reach TX_CONFIG through
    ''' write_editor_into_TX_config.
    ''' </summary>
    Private Sub HighBandA_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HighBandA.ValueChanged
        ToolStripWarning.Visible = True
    End Sub

    Private Sub SetPointA_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetPointA.ValueChanged
        ToolStripWarning.Visible = True
    End Sub

    Private Sub LowBandA_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LowBandA.ValueChanged
        ToolStripWarning.Visible = True
    End Sub

    Private Sub DeadBandA_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeadBandA.ValueChanged
        ToolStripWarning.Visible = True
    End Sub

    Private Sub HighBandB_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HighBandB.ValueChanged
        ToolStripWarning.Visible = True
    End Sub

    Private Sub SetPointB_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetPointB.ValueChanged
        ToolStripWarning.Visible = True
    End Sub
    Private Sub LowBandB_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LowBandB.ValueChanged
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' Blanks the live readings and resets both relay labels to the off colour.
    ''' </summary>
    Private Sub clear_process_data()

        lblInSignal.Text = ""
        lblProcess.Text = ""
        lblelecvalue.Text = ""
        TripAState.Text = ""
        TripAState.ForeColor = Color.SpringGreen
        TripBState.Text = ""
        TripBState.ForeColor = Color.SpringGreen

    End Sub
    ''' <summary>
    ''' The new count is stored at once and the grid is redrawn, so the drawing follows the count
    ''' before any save.
    ''' </summary>
    Private Sub Segments_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Segments.ValueChanged

        TX_CONFIG.config_input_byte(2) = Segments.Value
        ToolStripWarning.Visible = True
        Draw_X_Y_Grid1()
    End Sub

    Private Sub cboMaths1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMaths1.GotFocus
        MathsNote.Visible = True
    End Sub

    Private Sub cboMaths1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMaths1.LostFocus
        MathsNote.Visible = False
    End Sub

    Private Sub cboMaths1_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMaths1.SelectedIndexChanged

        TX_CONFIG.config_output_int(3) = cboMaths1.SelectedIndex
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' Switches between the segment table and the two process range boxes, and sets
    ''' config_input_byte(0) to match: 0 with the table and 3 without. These are the same values
    ''' write_editor_into_TX_config chooses.
    ''' </summary>
    Private Sub CheckBoxUserLin_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxUserLin.CheckedChanged


        If CheckBoxUserLin.Checked = True Then

            DataGridChannel1.Visible = True
            Segments.Visible = True
            lblsegments1.Visible = True

            txtIn1ProcessLow.Visible = False
            txtIn1ProcessHigh.Visible = False
            Label33.Visible = False
            TX_CONFIG.config_input_byte(0) = 0
        Else

            DataGridChannel1.Visible = False
            Segments.Visible = False
            lblsegments1.Visible = False

            txtIn1ProcessLow.Visible = True
            txtIn1ProcessHigh.Visible = True

            TX_CONFIG.config_input_byte(0) = 3
            Label33.Visible = True
        End If

        ToolStripWarning.Visible = True

    End Sub

    Private Sub filter_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles filter.ValueChanged

        ToolStripWarning.Visible = True

    End Sub

    ''' <summary>
    ''' Builds the help path in the common application data folder, under a folder named by
    ''' Supplier_Name, and hands it to Process.Start, which opens the file with its associated
    ''' program.
    ''' </summary>
    Private Sub ToolStripButtonHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim mySpecial As specialfolder
        Dim myfolder As String
        mySpecial = New specialfolder()
        myfolder = mySpecial.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & _
       "\" & Supplier_Name & _
       "\USB Speed Link Data\USB_Link\Help\1636_Help.pdf"

        System.Diagnostics.Process.Start(myfolder)

    End Sub

    ''' <summary>
    ''' Empty text is skipped because converting "" into the float slot would raise an error.
    ''' Anything else is stored as typed.
    ''' </summary>
    Private Sub txtIn1ProcessLow_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIn1ProcessLow.TextChanged
        If txtIn1ProcessLow.Text = "" Then
        Else
            TX_CONFIG.config_input_float(2) = txtIn1ProcessLow.Text
        End If

        ToolStripWarning.Visible = True

    End Sub

    ''' <summary>
    ''' An emptied box is refilled with "0", and its TextChanged then stores 0 in
    ''' config_input_float(2). Otherwise the whole config is rebuilt.
    ''' </summary>
    Private Sub txtIn1ProcessLow_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn1ProcessLow.LostFocus
        If txtIn1ProcessLow.Text = Nothing Then

            txtIn1ProcessLow.Text = "0"

        Else

            write_editor_into_TX_config()

        End If
    End Sub

    ''' <summary>
    ''' Follows the same pattern with a default of "100.0", which txtIn1ProcessHigh_TextChanged
    ''' stores in config_input_float(3).
    ''' </summary>
    Private Sub txtIn1ProcessHigh_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn1ProcessHigh.LostFocus
        If txtIn1ProcessHigh.Text = "" Then

            txtIn1ProcessHigh.Text = "100.0"

        Else

            write_editor_into_TX_config()

        End If
    End Sub


    Private Sub txtIn1ProcessHigh_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIn1ProcessHigh.TextChanged

        If txtIn1ProcessHigh.Text = "" Then
        Else
            TX_CONFIG.config_input_float(3) = txtIn1ProcessHigh.Text
        End If
        ToolStripWarning.Visible = True

    End Sub

    Private Sub UserGuideToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim mySpecial As specialfolder
        Dim myfolder As String
        mySpecial = New specialfolder()
        myfolder = mySpecial.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & _
         "\" & Supplier_Name & _
         "\USB Speed Link Data\USB_Link\Help\1636 User Guide.pdf"

        System.Diagnostics.Process.Start(myfolder)
    End Sub


    Private Sub EditorGuideToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditorGuideToolStripMenuItem.Click

        Dim mySpecial As specialfolder
        Dim myfolder As String
        mySpecial = New specialfolder()
        myfolder = mySpecial.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & _
         "\" & Supplier_Name & _
         "\USB Speed Link Data\USB_Link\Help\1636_Help.pdf"

        System.Diagnostics.Process.Start(myfolder)

    End Sub

    ''' <summary>
    ''' Starts recording with EventCount back at 0. The interval treats ScanRate as minutes, so 2
    ''' gives 120000 ms, and a ScanRate of 0 gives an interval the Windows Forms timer rejects with
    ''' an exception. Timerscan is enabled again after start_scan, even when start_scan turned it
    ''' off on error.
    ''' </summary>
    Private Sub ButtonScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonScreen.Click

        Timer4.Enabled = True
        EventCount = 0
        lblMonitor.Text = "RECORDING"
        lblMonitor.ForeColor = Color.Red
        Timerscan.Interval = ScanRate.Value * 60000
        start_scan()

        ToolStripButtonScan.ForeColor = Color.Black
        Timerscan.Enabled = True
        PanelMonitor.Visible = True
        ButtonHalt.Visible = True
        ButtonScreen.Visible = False
        ButtonHalt.Focus()

    End Sub

    ''' <summary>
    ''' Stops both Timer4 and Timerscan and hides the monitor panel and both buttons.
    ''' ToolStripButtonScan_Click shows them again.
    ''' </summary>
    Private Sub ButtonHalt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonHalt.Click

        Timer4.Enabled = False
        ToolStripButtonScan.Image = My.Resources.Resources.record8
        PanelMonitor.Visible = False
        ButtonHalt.Visible = False
        ButtonScreen.Visible = False
        ButtonScreen.BackColor = Color.LightGray
        Timerscan.Enabled = False
        lblMonitor.ForeColor = Color.Black

        lblMonitor.Visible = False

    End Sub

    ''' <summary>
    ''' The new interval applies while recording continues, so 5 gives 300000 ms.
    ''' </summary>
    Private Sub ScanRate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScanRate.ValueChanged

        Timerscan.Interval = ScanRate.Value * 60000

    End Sub

    Private Sub ToolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()

    End Sub

    Private Sub lblIn1Signal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblInSignal.Click

    End Sub

    Private Sub DeadBandB_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeadBandB.ValueChanged
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' Paints each row's 1-based number into the row header, 20 pixels in and 4 down from the row's
    ''' corner. The string "1" is converted and added to the row index as a number, so row 0 shows
    ''' 1.
    ''' </summary>
    Private Sub DataGridChannel1_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DataGridChannel1.RowPostPaint

        Using ba As New SolidBrush(DataGridChannel1.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString((e.RowIndex + 1.ToString(System.Globalization.CultureInfo.CurrentUICulture)), DataGridChannel1.DefaultCellStyle.Font, ba, e.RowBounds.Location.X + 20, e.RowBounds.Location.Y + 4)
        End Using

    End Sub

    ''' <summary>
    ''' Only shows PanelCal.
    ''' </summary>
    Private Sub Calibration_Click(sender As Object, e As EventArgs) Handles Calibration.Click

        PanelCal.Visible = True

    End Sub
End Class
