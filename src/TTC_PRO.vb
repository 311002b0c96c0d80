''' <summary>
''' Process-mode editor of the TTC200 thermocouple transmitter (model code 24), as TTR_PRO is for
''' the TTR200: a mV input mapped through the X-Y table to the process value, and the process
''' values for 4 and 20 mA. TTC_HTC edits the same transmitter in temperature mode.
''' </summary>
Public Class TTC_PRO

    ''' <summary>
    ''' True once a tick has found a configurator, so SYNC DEVICE is raised once per connect.
    ''' </summary>
    Private connection As Boolean
    ''' <summary>
    ''' Input signal range in mV, taken from config_input_float(0) and (1) by
    ''' write_TX_config_to_editor. READPROCESS_Click and the grid validation test against it.
    ''' </summary>
    Private in_min As Decimal
    Private in_max As Decimal
    ''' <summary>
    ''' Process limits for the current segment count. They bound the output spinners and, padded by
    ''' 10%, fill config_input_float(2) and (3).
    ''' </summary>
    Private min_process As Decimal
    Private max_process As Decimal

    Private Sub TTC_PRO_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Timer1.Enabled = False
        Close_Port()
    End Sub

    Private Sub TTC_PRO_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = SELECTED_MODEL & " " & SELECTED_MODEL_DESCRIPTION
        Warning.Visible = True
        ToolStripButtonWrite.Enabled = False
        ToolStripButtonRead.Enabled = False
        READPROCESS.Enabled = False
        Timer1.Enabled = True
        ' loading must be False before DefaultToEditor, or Draw_X_Y_Grid1 would return without
        ' building the grid.
        loading = False
        DefaultToEditor()
    End Sub

    ''' <summary>
    ''' Process-mode defaults for a mV input: the table maps the -105 to 205 mV signal range one to
    ''' one, and 4 to 20 mA spans the same range.
    ''' </summary>
    Public Sub DefaultToEditor()
        ' Model code 24 together with config_output_int(0) = 0 is what ToolStripButtonRead_Click
        ' accepts as this transmitter.
        TX_CONFIG.config_output_int(0) = 0
        TX_CONFIG.config_output_int(1) = 24
        ' config_input_byte(0) = 0 selects process mode, and config_input_byte(2) = 2 gives the
        ' table two segments.
        TX_CONFIG.config_input_byte(0) = 0
        TX_CONFIG.config_input_byte(2) = 2
        TX_CONFIG.config_input_byte(3) = 3
        TX_CONFIG.config_input_float(0) = -105
        TX_CONFIG.config_input_float(1) = 205
        TX_CONFIG.title = "mV"
        TX_CONFIG.units = "PV"
        ' All 48 fp slots (24 pairs) are cleared before the two default pairs go in.
        For i As Integer = 0 To 47
            TX_CONFIG.fp(i) = 0
        Next i
        ' The pairs (-105, -105) and (205, 205) map each mV value to the same process value.
        TX_CONFIG.fp(0) = -105
        TX_CONFIG.fp(1) = -105
        TX_CONFIG.fp(2) = 205
        TX_CONFIG.fp(3) = 205
        TX_CONFIG.config_output_floats(0) = -105
        TX_CONFIG.config_output_floats(1) = 205
        ' Showing the defaults also resets in_min, in_max and the spinner limits.
        write_TX_config_to_editor()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        ' The same two configurator serials as the sister forms, tried in this order.
        For Each serial As String In New String() {"USBCON", "USBCON_KOS"}
            ' The first serial that answers wins and the tick ends there; the remaining serials
            ' are not tried.
            If USB_FTDI.IsDeviceConnected(serial) = FT_ERRORS.FT_OK Then
                dserial = serial
                ToolStripButtonWrite.Enabled = True
                ToolStripButtonRead.Enabled = True
                READPROCESS.Enabled = True
                ' The warning is raised only on the change from no device to device, not on every
                ' tick.
                If connection = False Then
                    Warning.Text = "SYNC DEVICE"
                    Warning.Visible = True
                    connection = True
                End If
                Timer1.Enabled = True
                Exit Sub
            End If
        Next
        ' No serial answered, so device commands are disabled and the port is closed until a later
        ' tick finds one.
        dserial = "NO_DEVICE"
        connection = False
        Warning.Visible = True
        Warning.Text = "NO CONFIGURATOR"
        ToolStripButtonWrite.Enabled = False
        ToolStripButtonRead.Enabled = False
        READPROCESS.Enabled = False
        Close_Port()
        Timer1.Enabled = True
    End Sub

    Private Sub ToolStripButtonRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.Click
        Me.txtTagNumber1.Focus()
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' Any runtime error jumps to ERROR_HANDLER, which restores the timer and the cursor.
        On Error GoTo ERROR_HANDLER
        ' Old live readings are cleared before the device is queried.
        clear_process_data()
        If USB_LOOP.Command_READ_TTx200_CONFIG(dserial, TX_CONFIG) <> FT_ERRORS.FT_OK Then
            MsgBox("Error reading Config", MsgBoxStyle.Exclamation)
            Close_Port()
        ElseIf TX_CONFIG.config_output_int(1) = 24 And TX_CONFIG.config_output_int(0) = 0 Then
            ' config_input_byte(0) = 0 is process mode; the temperature mode belongs to TTC_HTC.
            If TX_CONFIG.config_input_byte(0) = 0 Then
                write_TX_config_to_editor()
                Warning.Visible = False
            ElseIf MsgBox("Device set in temperature mode, do you wish to change to process mode ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Quit") = vbNo Then
                MessageBox.Show("Please close this form and select temperature mode  form")
            Else
                ' Agreeing loads the process defaults and writes them to the device at once,
                ' replacing its temperature-mode configuration.
                DefaultToEditor()
                ToolStripButtonWrite_Click(ToolStripButtonWrite, EventArgs.Empty)
            End If
        Else
            ' Any other model code or config_output_int(0) value ends here without touching the
            ' editor.
            MessageBox.Show("Incorrect device connected - please check label for correct model type")
            Warning.Visible = True
        End If
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Exit Sub
ERROR_HANDLER:
        MsgBox("error reading data")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Warning.Visible = True
    End Sub

    Private Sub ToolStripButtonWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.Click
        Me.txtTagNumber1.Focus()
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo ERROR_HANDLER
        clear_process_data()
        ' Refused unless a TTC200 answers to model code 24.
        If USB_LOOP.Command_READ_TTx200_MODEL(dserial, 24, 0) = FT_ERRORS.FT_OK Then
            ' The editor goes into TX_CONFIG only after the model check, so a refused write leaves
            ' TX_CONFIG as it was.
            write_editor_into_TX_config()
            If USB_LOOP.Command_SET_TTx200_CONFIG(dserial, TX_CONFIG) = FT_ERRORS.FT_OK Then
                Warning.Visible = False
                MessageBox.Show("Configuration Successfully Sent To Device")
            Else
                MsgBox("Error writing config", MsgBoxStyle.Exclamation)
                Close_Port()
            End If
        Else
            MessageBox.Show("Incorrect model connected, Write abandoned")
            Warning.Visible = True
        End If
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Exit Sub
ERROR_HANDLER:
        MsgBox("error loading data")
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Warning.Visible = True
    End Sub

    Private Sub READPROCESS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo ERROR_HANDLER
        ' A failed process read leaves the labels showing their previous values.
        If USB_LOOP.Command_READ_TTx200_PROCESS(dserial, MY_PROCESS_DATA) = FT_ERRORS.FT_OK Then
            ' PROCESS_DATA: 1 input signal, 2 process value, 3 % output, 4 mA output.
            If MY_PROCESS_DATA.PROCESS_DATA(1) > in_max Or MY_PROCESS_DATA.PROCESS_DATA(1) < in_min Then
                lblIn1Signal.Text = "Range"
                lblCh1Proces.Text = "Range"
            Else
                lblIn1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000 mV")
                lblCh1Proces.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.00 " & TX_CONFIG.units)
            End If
            lblOut1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000 mA")
            lblCh1PerOut.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")
        End If
' Success falls through into this label, so both paths re-enable the timer and restore the cursor.
ERROR_HANDLER:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub write_TX_config_to_editor()
        in_min = TX_CONFIG.config_input_float(0)
        in_max = TX_CONFIG.config_input_float(1)
        txtSignalRangeLow.Text = Format(in_min, "###0.0")
        txtSignalRangeHigh.Text = Format(in_max, "###0.0")
        LBLtITLE.Text = TX_CONFIG.title
        txtTagNumber1.Text = TX_CONFIG.tag_number
        txtIn1ProcessUnits.Text = TX_CONFIG.units
        ' The filter is stored as seconds × 4, with 1 standing for no filter.
        If TX_CONFIG.config_output_int(2) = 1 Then
            filter.Value = 0
        Else
            ' A stored 8, for example, shows as 2 seconds.
            filter.Value = TX_CONFIG.config_output_int(2) / 4
        End If
        ' The stored count is clamped to the spinner's limits. A change of value raises
        ' Segments_ValueChanged, which writes the clamped count back to config_input_byte(2) and
        ' redraws.
        Segments.Value = Math.Max(Segments.Minimum, Math.Min(Segments.Maximum, TX_CONFIG.config_input_byte(2)))
        ' Drawing here keeps the grid in step with fp even when the segment count did not change.
        Draw_X_Y_Grid1()
        min_process = VALNOTRA1600_min_process(TX_CONFIG.config_input_byte(2))
        max_process = VALNOTRA1600_max_process(TX_CONFIG.config_input_byte(2))
        ' The limits are set before the values, which must lie inside them.
        UpDownOutLow.Minimum = Math.Round(min_process, 2)
        UpDownOutLow.Maximum = Math.Round(max_process, 2)
        UpDownOutHigh.Minimum = Math.Round(min_process, 2)
        UpDownOutHigh.Maximum = Math.Round(max_process, 2)
        ' A stored value outside the rounded limits raises ArgumentOutOfRangeException.
        UpDownOutLow.Value = TX_CONFIG.config_output_floats(0)
        UpDownOutHigh.Value = TX_CONFIG.config_output_floats(1)
    End Sub

    Private Sub write_editor_into_TX_config()
        ' CleanString is applied to the tag and the units before they are stored.
        TX_CONFIG.tag_number = XML_file_Handler.CleanString(txtTagNumber1.Text)
        TX_CONFIG.units = XML_file_Handler.CleanString(txtIn1ProcessUnits.Text)
        ' Zero seconds is stored as 1; any other value as seconds × 4, e.g. 2.5 becomes 10.
        If filter.Value = 0 Then
            TX_CONFIG.config_output_int(2) = 1
        Else
            TX_CONFIG.config_output_int(2) = filter.Value * 4
        End If
        ' Model code 24, process mode and a zero in config_output_int(3) are set on every write,
        ' whatever was read.
        TX_CONFIG.config_output_int(3) = 0
        TX_CONFIG.config_output_int(1) = 24
        TX_CONFIG.config_input_byte(0) = 0
        TX_CONFIG.config_input_byte(2) = Segments.Value
        TX_CONFIG.config_output_floats(0) = UpDownOutLow.Value
        TX_CONFIG.config_output_floats(1) = UpDownOutHigh.Value
        ' The 4 and 20 mA endpoints are stored beside the two output values in
        ' config_output_floats(0) and (1).
        TX_CONFIG.config_output_floats(4) = 4
        TX_CONFIG.config_output_floats(5) = 20
        ' fp holds the table as (signal, process) pairs in grid order; unused pairs are cleared.
        For i As Integer = 0 To 47
            TX_CONFIG.fp(i) = 0
        Next i
        ' Grid rows are taken in their displayed order. The grid must hold at least
        ' config_input_byte(2) rows, or Rows(i) throws.
        For i As Integer = 0 To TX_CONFIG.config_input_byte(2) - 1
            TX_CONFIG.fp(2 * i) = CDec(DataGridChannel1.Rows(i).Cells(0).Value)
            TX_CONFIG.fp(2 * i + 1) = CDec(DataGridChannel1.Rows(i).Cells(1).Value)
        Next i
        min_process = VALNOTRA1600_min_process(TX_CONFIG.config_input_byte(2))
        max_process = VALNOTRA1600_max_process(TX_CONFIG.config_input_byte(2))
        ' The range is padded by a tenth of the span on each side, e.g. limits 0 and 100 give -10
        ' and 110.
        TX_CONFIG.config_input_float(2) = min_process - ((max_process - min_process) * 0.1)
        TX_CONFIG.config_input_float(3) = max_process + ((max_process - min_process) * 0.1)
    End Sub

    ''' <summary>
    ''' Rebinds the grid to one row per segment built from the (signal, process) pairs in fp.
    ''' </summary>
    Private Sub Draw_X_Y_Grid1()
        ' Skipped while loading is True; the load handler clears the flag before the first draw.
        If loading Then Exit Sub
        Dim dt As New DataTable()
        dt.Columns.Add("mV", GetType(Decimal))
        ' The second column header carries the units, e.g. "(PV)" for the default units.
        dt.Columns.Add("(" & TX_CONFIG.units & ")", GetType(Decimal))
        For i As Integer = 0 To TX_CONFIG.config_input_byte(2) - 1
            dt.Rows.Add(TX_CONFIG.fp(2 * i), TX_CONFIG.fp(2 * i + 1))
        Next
        ' A new DataTable replaces the old binding, so grid edits not yet copied into fp are lost.
        DataGridChannel1.DataSource = dt
        ' Rows are sorted ascending by mV.
        DataGridChannel1.Sort(DataGridChannel1.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
    End Sub

    Private Sub Segments_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Segments.ValueChanged
        ' The new count is stored before redrawing; rows beyond the old count show whatever fp
        ' holds, which is zeros after a clear.
        TX_CONFIG.config_input_byte(2) = Convert.ToInt32(Segments.Value)
        Draw_X_Y_Grid1()
        Warning.Visible = True
    End Sub

    Private Sub DataGridChannel1_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DataGridChannel1.CellValidating
        If Not IsNumeric(e.FormattedValue) Then
            System.Windows.Forms.MessageBox.Show("Values must be numeric.")
            e.Cancel = True
        ElseIf e.ColumnIndex = 0 And (e.FormattedValue > in_max Or e.FormattedValue < in_min) Then
            System.Windows.Forms.MessageBox.Show("Values must be withing  input signal range")
            e.Cancel = True
        End If
    End Sub

    Private Sub DataGridChannel1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridChannel1.LostFocus
        ' Leaving the grid copies the whole editor into TX_CONFIG, which is how table edits reach
        ' fp.
        write_editor_into_TX_config()
    End Sub

    Private Sub clear_process_data()
        lblIn1Signal.Text = ""
        lblCh1Proces.Text = ""
        lblOut1Signal.Text = ""
        lblCh1PerOut.Text = ""
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub
End Class
