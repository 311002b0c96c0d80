' Edits the configuration of a single-channel device reached through a serial link named "DIN_VI",
' and shows and logs its live readings. The configuration is held in TX_CONFIG and moves between
' the device, the on-screen controls, a saved XML working file and a grid of input/process point
' pairs. Reading goes device to TX_CONFIG (read_device_into_TX_CONFIG), then TX_CONFIG to controls
' (write_TX_config_to_editor); writing goes controls to TX_CONFIG (write_editor_into_TX_config),
' then TX_CONFIG to device (write_TX_config_to_device). These helpers return True for failure and
' False for success. The shared loading flag stops the radio-button handlers from resetting
' TX_CONFIG to defaults while the editor is being filled.
Partial Public Class VALNOTRA1600VI_AVA
    Inherits System.Windows.Forms.Form

#Region "Loading File Path"

#Region "AVA"

    ''' <summary>
    ''' Choosing a current input resets the whole configuration to 4–20 mA defaults, unless loading
    ''' is True, when only units and ranges change. CheckedChanged also fires on the button being
    ''' unchecked, and the Checked test limits the work to the newly chosen button.
    ''' </summary>
    Private Sub RadButtIn1mA_CheckedChanged(sender As Object, e As System.EventArgs) Handles RadButtIn1mA.CheckedChanged
        Warning.Visible = True
        If RadButtIn1mA.Checked = True Then
            input_units = "mA"
            TX_CONFIG.title = "mA"
            LBLtITLE.Text = "Current"
            ' Widening both process up-downs to ±1,000,000 lets any value they hold fit;
            ' write_TX_config_to_editor later narrows them from the segment count.
            min_process = -1000000
            max_process = 1000000
            upDownProcessOutLow.Minimum = min_process
            upDownProcessOutLow.Maximum = max_process
            UpDownProcessOutHigh.Minimum = min_process
            UpDownProcessOutHigh.Maximum = max_process
            If loading = False Then
                ' Sets the input span to 4 to 20. config_input_byte(3) = 4 is the code that
                ' write_TX_config_to_editor tests to select the mA button.
                TX_CONFIG.config_input_float(0) = 4
                TX_CONFIG.config_input_float(1) = 20
                TX_CONFIG.config_input_byte(3) = 4
                UpDownIn1Low.Value = 4
                UpDownIn1High.Value = 20

                ' fp holds the grid table as X,Y pairs, where row k uses fp(2k-2) and fp(2k-1).
                ' These defaults give four rows: (-55,-55), (4,4), (20,20), (50.5,55).
                TX_CONFIG.fp(0) = -55
                TX_CONFIG.fp(1) = -55
                TX_CONFIG.fp(2) = 4
                TX_CONFIG.fp(3) = 4
                TX_CONFIG.fp(4) = 20
                TX_CONFIG.fp(5) = 20
                TX_CONFIG.fp(6) = 50.5
                TX_CONFIG.fp(7) = 55

                ' Clears pairs past the four default rows; write_editor_into_TX_config clears
                ' through index 47.
                For l = 8 To 43
                    TX_CONFIG.fp(l) = 0
                Next

                ' Entries 0 and 1 feed the process low/high up-downs when the editor is refilled.
                TX_CONFIG.config_output_floats(0) = 4
                TX_CONFIG.config_output_floats(1) = 20
                TX_CONFIG.config_output_floats(2) = 4
                TX_CONFIG.config_output_floats(3) = 20

                ' config_input_byte(2) = 4 is the segment count, which is the number of grid rows
                ' X_Y_Table1 builds. config_output_int(3) = 0 selects the first cboMaths1 entry.
                TX_CONFIG.config_input_byte(0) = 0
                TX_CONFIG.config_input_byte(1) = 1
                TX_CONFIG.config_input_byte(2) = 4
                TX_CONFIG.config_input_byte(3) = 4
                TX_CONFIG.config_output_int(3) = 0
            End If
            ' write_TX_config_to_editor sets loading True while it sets the radio buttons. A
            ' nested run of this handler therefore skips the reset, and its own call to
            ' write_TX_config_to_editor only closes the port and returns True.
            write_TX_config_to_editor()
            Set_Update()
        End If
    End Sub
    ''' <summary>
    ''' Voltage counterpart of the mA handler: same flow with 0–10 defaults and input code 5.
    ''' </summary>
    Private Sub RadButtIn1Volts_CheckedChanged(sender As Object, e As System.EventArgs) Handles RadButtIn1Volts.CheckedChanged
        Warning.Visible = True
        If RadButtIn1Volts.Checked = True Then
            input_units = "V"
            TX_CONFIG.title = "V"
            LBLtITLE.Text = "Voltage"
            min_process = -1000000
            max_process = 1000000
            upDownProcessOutLow.Minimum = min_process
            upDownProcessOutLow.Maximum = max_process
            UpDownProcessOutHigh.Minimum = min_process
            UpDownProcessOutHigh.Maximum = max_process
            If loading = False Then
                ' Unlike the mA handler, this also sets config_input_float(2) and (3), here to 0
                ' and 10.
                TX_CONFIG.config_input_float(0) = 0
                TX_CONFIG.config_input_float(1) = 10
                TX_CONFIG.config_input_float(2) = 0
                TX_CONFIG.config_input_float(3) = 10
                TX_CONFIG.config_input_byte(3) = 5
                UpDownIn1Low.Value = 0
                UpDownIn1High.Value = 10

                ' Default pairs are (-55,-55), (0,0), (10,10), (55,55), giving four rows to match
                ' config_input_byte(2) = 4.
                TX_CONFIG.fp(0) = -55
                TX_CONFIG.fp(1) = -55
                TX_CONFIG.fp(2) = 0
                TX_CONFIG.fp(3) = 0
                TX_CONFIG.fp(4) = 10
                TX_CONFIG.fp(5) = 10
                TX_CONFIG.fp(6) = 55.0
                TX_CONFIG.fp(7) = 55.0

                For l = 8 To 43
                    TX_CONFIG.fp(l) = 0
                Next

                ' Only the first two entries follow the 0–10 input; entries 2 and 3 stay 4 and 20,
                ' as in the mA defaults.
                TX_CONFIG.config_output_floats(0) = 0
                TX_CONFIG.config_output_floats(1) = 10
                TX_CONFIG.config_output_floats(2) = 4
                TX_CONFIG.config_output_floats(3) = 20

                TX_CONFIG.config_input_byte(0) = 0
                TX_CONFIG.config_input_byte(1) = 1
                TX_CONFIG.config_input_byte(2) = 4
                TX_CONFIG.config_input_byte(3) = 5
                TX_CONFIG.config_output_int(3) = 0
            End If
            write_TX_config_to_editor()

            Set_Update()
        End If
    End Sub
#End Region

#End Region

#Region "AVA"
#Region "Serial Sub functions VALNOTRA1600VI AVA"


    ''' <summary>
    ''' Shows PROCESS_1.processValue entries 1 to 4 with three decimals in the live-reading labels.
    ''' </summary>
    Private Sub ProcessToEditor()
        lblIn1Signal.Text = Format(PROCESS_1.processValue(1), "0.000")
        lblCh1Proces.Text = Format(PROCESS_1.processValue(2), "0.000")
        lblCh1PerOut.Text = Format(PROCESS_1.processValue(3), "0.000")
        lblOut1Signal.Text = Format(PROCESS_1.processValue(4), "0.000")
    End Sub
    ''' <summary>
    ''' Polls for the device. Timer1 is off for the length of the check, including the 200 ms sleep,
    ''' and is restarted at the end.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim ErrCode0 As Byte
        Timer1.Enabled = False
        ErrCode0 = CByte(IsDeviceConnected("DIN_VI"))

        ' dserial becomes the port name that every Command_ call below uses.
        If ErrCode0 = FT_OK Then
            dserial = "DIN_VI"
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
            ' connection is reset to 0 whenever the device is lost. While it stays 0, each tick
            ' repeats the SYNC DEVICE prompt, and any nonzero value is set to 1.
            If connection = 0 Then
                Warning.Text = "SYNC DEVICE"
            Else
                connection = 1
            End If
        Else
            ' With no device, dserial holds "NO_DEVICE". Read and write stay visible but disabled,
            ' live-read and scan are hidden, and the port is closed.
            dserial = "NO_DEVICE"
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


            ToolStripSeparator1.Visible = False
            ToolStripSeparator2.Visible = False

            clr_update()

            connection = 0
            Warning.Visible = True
            Warning.Text = "NO DEVICE CONNECTED"
            Close_Port()
        End If
        Timer1.Enabled = True
    End Sub


#End Region
#End Region

#Region "Serial Console All"
#Region "Tool Strip buttons"

#Region "AVA"
    ''' <summary>
    ''' Read flow. Any runtime error here or in the helpers it calls jumps to L1, as does a True
    ''' result from either helper.
    ''' </summary>
    Private Sub ToolStripButtonRead_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonRead.Click
        Timer1.Enabled = False
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor
        txtTagNumber1.Focus()
        On Error GoTo L1
        clear_process_data()
        ' The empty Then branch sends a True (failed) read straight to L1. A False result goes on
        ' to fill the editor.
        If read_device_into_TX_CONFIG() = True Then
        Else
            If write_TX_config_to_editor() = True Then
                GoTo L1
            Else
                Me.Cursor = Cursors.Default
                Timer1.Enabled = True
                clr_update()
                ' Hiding Warning marks the editor as matching the device. Edits and failures show
                ' it again.
                Warning.Visible = False


                Exit Sub
            End If
        End If
L1:
        MsgBox("error reading data")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        clr_update()
        Warning.Visible = True
    End Sub
    ''' <summary>
    ''' Write flow. write_editor_into_TX_config returns False unless it raises, for example when the
    ''' grid has fewer rows than Segments, and On Error sends that to L1.
    ''' </summary>
    Private Sub ToolStripButtonWrite_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonWrite.Click
        Timer1.Enabled = False
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor
        txtTagNumber1.Focus()
        On Error GoTo L1


        clear_process_data()
        If write_editor_into_TX_config() = True Then
        Else
            If write_TX_config_to_device() = True Then
                GoTo L1
            Else

                Timer1.Enabled = True
                Me.Cursor = Cursors.Default
                clr_update()
                Warning.Visible = False

                ' Reached only when both helpers returned False.
                MessageBox.Show("Configuration Successfully Sent To Device")
                Exit Sub
            End If
        End If
L1:
        MsgBox("error loading data")
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Set_Update()
        Me.Cursor = Cursors.Default
        Warning.Visible = True
    End Sub
    ''' <summary>
    ''' Live read. It first reruns the read handler, so the configuration is reread and the editor
    ''' refreshed, then takes one process reading.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles READPROCESS.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        On Error GoTo L0
        ToolStripButtonRead_Click(1, Nothing)
        Dim ftErrCode As FT_ERRORS
        ' PROCESS_DATA entries used: 5 input signal, 1 shown in lblch1EleVal, 2 in lblCh1Proces, 4
        ' output signal and 3 percent output.
        ftErrCode = Command_READ_CHANNEL_PROCESS(dserial, MY_PROCESS_DATA, 1)

        If ftErrCode = FT_OK Then
            ' An input signal beyond ±51.5 shows "Range" in the input, process and electrical
            ' labels; the output labels still show numbers. Note lblCh1Proces pairs with Data_3
            ' and lblch1EleVal with Data_2.
            If (System.Convert.ToDouble(MY_PROCESS_DATA.PROCESS_DATA(5)) > 51.5) Or (System.Convert.ToDouble(MY_PROCESS_DATA.PROCESS_DATA(5)) < -51.5) Then
                lblIn1Signal.Text = "Range"
                Data_1 = "Range"
                lblCh1Proces.Text = "Range"
                Data_2 = "Range"
                lblch1EleVal.Text = "Range"
                Data_3 = "Range"
            Else
                lblIn1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(5), "####0.000")
                Data_1 = Format(MY_PROCESS_DATA.PROCESS_DATA(5), "####0.000")
                lblCh1Proces.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.000")
                Data_3 = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.000")
                lblch1EleVal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")
                Data_2 = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")
            End If
            lblOut1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000")
            Data_4 = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000")
            lblCh1PerOut.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")
            Data_5 = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")
            Data_6 = ""
            Data_7 = ""

            ' Logs one row numbered by EventCount. Data_8 to Data_10 are not set here and carry
            ' whatever they last held.
            Logger.log(EventCount, Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, False, VALNOTRA1600VI_MODEL, Supplier_Name)
            EventCount = EventCount + 1
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
L0:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Does nothing while loading, so write_TX_config_to_editor draws the grid only after clearing
    ''' loading. The ascending sort on the input column is the order write_editor_into_TX_config
    ''' later reads rows in.
    ''' </summary>
    Public Sub Draw_X_Y_Grid1()
        If loading = False Then

            DataGridChannel1.DataSource = X_Y_Table1()
            DataGridChannel1.Columns(0).Width = 50
            DataGridChannel1.Columns(1).Width = 140

            DataGridChannel1.Sort(DataGridChannel1.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
        End If
    End Sub
    ''' <summary>
    ''' Builds the grid's table, with column headers taken from input_units and TX_CONFIG.units in
    ''' brackets.
    ''' </summary>
    Public Function X_Y_Table1() As DataTable
        Dim process_count As Byte

        Dim MyDataTable As DataTable = New DataTable() 'table created in memory
        MyDataTable.Columns.Add(input_units, GetType(Decimal))
        MyDataTable.Columns.Add("(" & TX_CONFIG.units & ")", GetType(Decimal))

        ' Row count is the segment count. A count of 0 yields an empty table, because the loop
        ' from 1 to 0 does not run.
        For process_count = 1 To CByte(TX_CONFIG.config_input_byte(2))

            ' Example: row 3 reads fp(4) and fp(5). Both are formatted to three decimals, and the
            ' Decimal columns convert the text back.
            MyDataTable.Rows.Add(Format(TX_CONFIG.fp((process_count - 1) * 2), "#0.000"), Format(TX_CONFIG.fp(1 + (process_count - 1) * 2), "#####0.000"))

        Next
        Return MyDataTable
    End Function

    ''' <summary>
    ''' Column 0 (input) must be numeric and within ±55; column 1 (process) must be numeric and
    ''' within ±100,000,000. e.Cancel keeps the user in the cell until the value passes.
    ''' </summary>
    Private Sub DataGridChannel1_CellValidating(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DataGridChannel1.CellValidating
        Dim Count As Integer
        If e.ColumnIndex = 0 Then
            Dim pt As Point
            pt = Me.DataGridChannel1.CurrentCellAddress

            Count = pt.Y

            If (Not IsNumeric(e.FormattedValue)) Then

                MessageBox.Show("Process value must be a numeric value.")
                e.Cancel = True
                Exit Sub

            Else
                Me.DataGridChannel1.Rows(e.RowIndex).ErrorText = Nothing
            End If

            ' The ±55 input limit is checked for every row.
            If Count > 0 Then

                Dim cell As Decimal = DataGridChannel1.Rows(Count - 1).Cells(1).Value 'previous cell
            End If
            Dim process_value As Decimal = e.FormattedValue
            ' Reached only after IsNumeric passes, so the comparisons convert the entered text to
            ' a number.
            If e.FormattedValue > 55.0 Or e.FormattedValue < -55.0 Then

                MessageBox.Show("Values must be withing selected input signal range")
                e.Cancel = True
                Exit Sub

            Else
                Me.DataGridChannel1.Rows(e.RowIndex).ErrorText = Nothing
            End If
        End If

        If e.ColumnIndex = 1 Then
            If (Not IsNumeric(e.FormattedValue)) Then

                MessageBox.Show("Process value must be a numeric value.")
                e.Cancel = True
                Exit Sub

            Else
                Me.DataGridChannel1.Rows(e.RowIndex).ErrorText = Nothing
            End If

            ' Process limit check, applied to column 1 only.
            If (e.FormattedValue > 100000000) Or (e.FormattedValue < -100000000) Then

                MessageBox.Show("Values must be withing  process range of -100000000.0 to 100000000.0 units")
                e.Cancel = True
                Exit Sub

            Else
                Me.DataGridChannel1.Rows(e.RowIndex).ErrorText = Nothing
            End If

        End If
    End Sub


    ''' <summary>
    ''' Returns False on success. On a non-OK code or a runtime error, it shows a message, closes
    ''' the port and returns True.
    ''' </summary>
    Private Function read_device_into_TX_CONFIG() As Boolean
        On Error GoTo L0
        Dim ftErrCode As FT_ERRORS
        ftErrCode = Command_READ_CONFIG(dserial, TX_CONFIG, 1)
        If ftErrCode <> FT_OK Then
            On Error GoTo L0
            MsgBox("Error reading Config", MsgBoxStyle.Exclamation)
            read_device_into_TX_CONFIG = True
            Close_Port()
            Exit Function
        End If
        Exit Function

L0:
        MessageBox.Show("Error  reading device")
        Close_Port()
        Return True

    End Function
    Private Function write_TX_config_to_device() As Boolean
        On Error GoTo L0

        ' config_input_byte(1) is forced to 1 on every send, whatever the editor or XML held.
        TX_CONFIG.config_input_byte(1) = 1
        Dim ftErrCode As FT_ERRORS
        ftErrCode = Command_WRITE_CONFIG(dserial, TX_CONFIG, 1)
        If ftErrCode <> FT_OK Then
            On Error GoTo L0
            MsgBox("Error writing config", MsgBoxStyle.Exclamation)
            write_TX_config_to_device = True
            Close_Port()
            Exit Function
        End If

        Exit Function

L0:
        MsgBox("Error writing config", MsgBoxStyle.Exclamation)
        write_TX_config_to_device = True
        Close_Port()

    End Function
    ''' <summary>
    ''' Fills the controls from TX_CONFIG and returns False on success. A runtime error or entry
    ''' while loading closes the port and returns True.
    ''' </summary>
    Private Function write_TX_config_to_editor() As Boolean
        On Error GoTo L0
        Set_Update()

        If loading = False Then
            ' Limits come from the segment count and are set before any values, because a
            ' NumericUpDown value outside Minimum/Maximum raises an error, which would jump to L0.
            min_process = VALNOTRA1600_min_process(TX_CONFIG.config_input_byte(2))
            max_process = VALNOTRA1600_max_process(TX_CONFIG.config_input_byte(2))
            upDownProcessOutLow.Minimum = min_process
            upDownProcessOutLow.Maximum = max_process
            UpDownProcessOutHigh.Minimum = min_process
            UpDownProcessOutHigh.Maximum = max_process

            Set_Update()
            txtTagNumber1.Text = TX_CONFIG.tag_number

            ' Setting loading True here stops the radio handlers from resetting TX_CONFIG when
            ' their buttons change below.
            loading = True
            If TX_CONFIG.config_input_byte(3) = 4 Then
                RadButtIn1mA.Checked = True
                RadButtIn1Volts.Checked = False
                input_units = "mA"
            Else
                RadButtIn1mA.Checked = False
                RadButtIn1Volts.Checked = True
                input_units = "V"
            End If

            ' Output type code: 0 is mA, 1 is volts, and any other value is bipolar volts.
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
            UpDownIn1Low.Value = TX_CONFIG.config_input_float(0)
            UpDownIn1High.Value = TX_CONFIG.config_input_float(1)
            DampingRise.Value = TX_CONFIG.config_output_int(1)
            DampingFall.Value = TX_CONFIG.config_output_int(2)
            cboMaths1.SelectedIndex = TX_CONFIG.config_output_int(3)
            Segments.Value = TX_CONFIG.config_input_byte(2)
            ' loading is cleared before the grid is drawn at the end, since Draw_X_Y_Grid1 skips
            ' its work while loading is True.
            loading = False
            txtIn1ProcessUnits.Text = TX_CONFIG.units
            lblOutProcessUnits.Text = TX_CONFIG.units


            Dim PInLow, PInHigh As Decimal

            PInLow = TX_CONFIG.config_input_float(2)
            PInHigh = TX_CONFIG.config_input_float(3)

            upDownProcessOutLow.Value = TX_CONFIG.config_output_floats(0)
            UpDownProcessOutHigh.Value = TX_CONFIG.config_output_floats(1)

            upDownOut1Low.Value = TX_CONFIG.config_output_floats(4)
            UpDownOut1High.Value = TX_CONFIG.config_output_floats(5)
        Else
            ' A call made while loading is already True, as from a nested radio handler, changes
            ' no controls.
            Close_Port()
            Return True
        End If

        Draw_X_Y_Grid1()

        Exit Function

L0:
        MessageBox.Show("Error  reading config")
        Close_Port()
        Return True
    End Function

    ''' <summary>
    ''' Reverse of write_TX_config_to_editor. It has no error handler, so exceptions pass to the
    ''' caller's On Error.
    ''' </summary>
    Function write_editor_into_TX_config() As Boolean
        Dim XX, YY As Decimal
        Dim i As Byte
        Dim n As Integer


        TX_CONFIG.title = input_units

        TX_CONFIG.tag_number = CleanString(txtTagNumber1.Text)

        If RadButtIn1mA.Checked = True Then
            TX_CONFIG.config_input_byte(3) = 4
        Else
            TX_CONFIG.config_input_byte(3) = 5
        End If
        TX_CONFIG.config_input_float(0) = UpDownIn1Low.Value
        TX_CONFIG.config_input_float(1) = UpDownIn1High.Value

        TX_CONFIG.config_output_int(1) = DampingRise.Value
        TX_CONFIG.config_output_int(2) = DampingFall.Value
        TX_CONFIG.config_output_int(3) = cboMaths1.SelectedIndex
        TX_CONFIG.config_input_byte(2) = Segments.Value
        ' Replaced further down by the limits derived from the segment count.
        TX_CONFIG.config_input_float(2) = -50.0
        TX_CONFIG.config_input_float(3) = 50.0

        TX_CONFIG.units = CleanString(txtIn1ProcessUnits.Text)

        TX_CONFIG.config_output_floats(0) = upDownProcessOutLow.Value
        TX_CONFIG.config_output_floats(1) = UpDownProcessOutHigh.Value

        TX_CONFIG.config_output_floats(2) = 22
        TX_CONFIG.config_output_floats(3) = 0

        If RadButtOut1mA.Checked = True Then
            TX_CONFIG.config_output_int(0) = 0
        Else
            If RadButtOut1Volts.Checked = True Then
                TX_CONFIG.config_output_int(0) = 1
            Else
                TX_CONFIG.config_output_int(0) = 2
            End If
        End If
        TX_CONFIG.config_output_floats(4) = upDownOut1Low.Value
        TX_CONFIG.config_output_floats(5) = UpDownOut1High.Value


        ' Zeroes all 48 entries (24 pairs), so rows beyond a smaller new segment count do not keep
        ' old values.
        For n = 0 To 47
            TX_CONFIG.fp(n) = 0
        Next

        i = 0

        ' Reads the first Segments rows in display order into consecutive pairs. Example: Segments
        ' = 3 fills fp(0) to fp(5). The grid must hold at least that many rows.
        For count = 0 To TX_CONFIG.config_input_byte(2) - 1

            XX = DataGridChannel1.Rows(count).Cells(0).Value
            YY = DataGridChannel1.Rows(count).Cells(1).Value

            TX_CONFIG.fp(i) = XX
            TX_CONFIG.fp(i + 1) = YY
            i += 2
        Next

        min_process = VALNOTRA1600_min_process(TX_CONFIG.config_input_byte(2))
        max_process = VALNOTRA1600_max_process(TX_CONFIG.config_input_byte(2))

        TX_CONFIG.config_input_float(2) = min_process
        TX_CONFIG.config_input_float(3) = max_process
        TX_CONFIG.config_input_byte(0) = 0

        ' The same segment-based limits, rounded to three decimals, are applied to the process
        ' up-downs.
        upDownProcessOutLow.Minimum = Math.Round(min_process, 3)
        upDownProcessOutLow.Maximum = Math.Round(max_process, 3)
        UpDownProcessOutHigh.Minimum = Math.Round(min_process, 3)
        UpDownProcessOutHigh.Maximum = Math.Round(max_process, 3)
        Return False
    End Function

    ''' <summary>
    ''' Loads the saved working file for the model name plus " AVA" into TX_CONFIG, then shows it.
    ''' Warning stays visible because the device has not been written.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_Click(sender As Object, e As EventArgs) Handles ToolStripButton1WorkingLoad.Click
        Me.Cursor = Cursors.WaitCursor

        get_VALNOTRA16xx_xml(True, VALNOTRA1600VI_MODEL & " AVA")

        write_TX_config_to_editor()
        Me.Cursor = Cursors.Default
        Set_Update()
        Warning.Visible = True
    End Sub

#End Region
#End Region
#End Region
#Region "Process Scan"
#Region "Process Scan Button"
    ''' <summary>
    ''' Any content click re-sorts by input and flags the editor as changed.
    ''' </summary>
    Private Sub DataGridChannel1_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridChannel1.CellContentClick

        DataGridChannel1.Sort(DataGridChannel1.Columns(0), System.ComponentModel.ListSortDirection.Ascending)

        Warning.Visible = True
    End Sub

    ''' <summary>
    ''' Same reading as the live-read button, without rereading the configuration, and with a ±55
    ''' limit instead of ±51.5.
    ''' </summary>
    Private Sub Timerscan_Tick(sender As System.Object, e As System.EventArgs) Handles Timerscan.Tick
        Timer1.Enabled = False

        Me.Cursor = Cursors.WaitCursor

        On Error GoTo L0


        Dim ftErrCode As FT_ERRORS
        ftErrCode = Command_READ_CHANNEL_PROCESS(dserial, MY_PROCESS_DATA, 1)

        If ftErrCode = FT_OK Then
            If (System.Convert.ToDouble(MY_PROCESS_DATA.PROCESS_DATA(5)) > 55.0) Or (System.Convert.ToDouble(MY_PROCESS_DATA.PROCESS_DATA(5)) < -55.0) Then
                lblIn1Signal.Text = "Range"
                Data_1 = "Range"
                lblCh1Proces.Text = "Range"
                Data_3 = "Range"
                lblch1EleVal.Text = "Range"
                Data_2 = "Range"
            Else
                lblIn1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(5), "####0.000")
                Data_1 = Format(MY_PROCESS_DATA.PROCESS_DATA(5), "####0.000")
                lblCh1Proces.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.000")
                Data_3 = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.000")
                lblch1EleVal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")
                Data_2 = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")
            End If
            lblOut1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000")
            Data_4 = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000")
            lblCh1PerOut.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")
            Data_5 = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")
            Data_6 = ""
            Data_7 = ""

            ' Logged like a live read, with EventCount advanced after each successful reading.
            Logger.log(EventCount, Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, False, VALNOTRA1600VI_MODEL, Supplier_Name)

            EventCount = EventCount + 1
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
L0:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub

    ''' <summary>
    ''' Only shows the monitor panel in its RECORD state with Halt hidden; this handler does not
    ''' start Timerscan.
    ''' </summary>
    Private Sub ToolStripButtonScan_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonScan.Click

        txtTagNumber1.Focus()
        Me.Refresh()
        PanelMonitor.Visible = True
        ButtonHalt.Visible = False
        ButtonScreen.Visible = True
        ButtonScreen.BackColor = System.Drawing.Color.LightGray
        lblMonitor.Visible = True
        lblMonitor.Text = "RECORD"
        lblMonitor.ForeColor = System.Drawing.Color.Black
    End Sub


#End Region
#End Region

End Class
