' Finds a connected USB configurator, reads its configuration into the shared TX_CONFIG, shows it
' in the editor controls, writes edits back, and reads live process values. A read goes
' read_device_into_TX_CONFIG, then a model check on config_output_int(0) and (1), then
' write_TX_config_to_editor. A write goes through a model query, then write_editor_into_TX_config,
' then write_TX_config_to_device. The helpers return True on failure, and handlers turn Timer1 off
' during device work and back on at the end. TX_CONFIG, dserial, Mode, in_min/in_max, input_units
' and loading are shared by all these methods.
Imports System.Data.OleDb
Partial Public Class VALNOTRA206CW
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Polls on every Timer1 tick. The timer is switched off first and back on at the end, so a
    ''' slow USB probe and the Sleep below can't overlap with another tick.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False

        Dim mydevicestate As Globals.FT_ERRORS
        ' Tries the "USBCON" serial first, then "USBCON_KOS"; the one found goes into
        ' Globals.dserial, which every later device call uses.
        mydevicestate = USB_FTDI.IsDeviceConnected("USBCON")

        If mydevicestate = Globals.FT_ERRORS.FT_OK Then

            Globals.dserial = "USBCON"

            ToolStripButtonWrite.Enabled = True
            ToolStripButtonWrite.Visible = True
            ToolStripButtonRead.Enabled = True
            ToolStripButtonRead.Visible = True

            READPROCESS.Enabled = True
            READPROCESS.Visible = True
            ToolStripButtonScan.Visible = True
            ToolStripButtonScan.Enabled = True

            ' connection shows "SYNC DEVICE" only when the state changes from disconnected to
            ' connected, not on every tick.
            If connection = False Then
                Warning.Text = "SYNC DEVICE"
                Warning.Visible = True
                connection = True

            End If
            Panel3.Visible = True
            ' This runs on the UI thread, so the form stops responding for 200 ms on each tick
            ' while a device is present.
            System.Threading.Thread.Sleep(200)
            ToolStripSeparator1.Visible = True
            ToolStripSeparator2.Visible = True
        Else

            mydevicestate = USB_FTDI.IsDeviceConnected("USBCON_KOS")

            If mydevicestate = Globals.FT_ERRORS.FT_OK Then

                Globals.dserial = "USBCON_KOS"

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
                System.Threading.Thread.Sleep(200)
                ToolStripSeparator1.Visible = True
                ToolStripSeparator2.Visible = True
            Else

                ' With no device, Read and Write stay visible but disabled, while READPROCESS,
                ' Scan, Panel3 and the separators are hidden and the port is closed.
                Globals.dserial = "NO_DEVICE"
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
                USB_FTDI.Close_Port()
            End If
        End If


        Timer1.Enabled = True

    End Sub

    ''' <summary>
    ''' Reads the device config and loads it into the editor, but only if the model bytes match and
    ''' the device is in process mode.
    ''' </summary>
    Private Sub ToolStripButtonRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.Click

        txtTagNumber1.Focus()
        Timer1.Enabled = False
        Me.Refresh()
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' From here on, any runtime error jumps to err_trap. That path re-enables Timer1, restores
        ' the cursor and calls Set_Update instead of clr_update.
        On Error GoTo err_trap


        clear_process_data()

        Dim result As Boolean
        result = read_device_into_TX_CONFIG()
        If result = True Then
            ' The helper has already shown its own message, so the user sees a second, generic
            ' "error reading data".
            GoTo err_trap

        End If
        ' The model is accepted only when config_output_int(1) is 230 and config_output_int(0) is
        ' 0. write_editor_into_TX_config stamps the same 230 before a write.
        If TX_CONFIG.config_output_int(1) = 230 And TX_CONFIG.config_output_int(0) = 0 Then

            ' A config_input_byte(0) of 0 is the value write_TX_config_to_editor treats as PROCESS
            ' mode. Any other value is treated as temperature (RTD) mode.
            If TX_CONFIG.config_input_byte(0) = 0 Then

                result = write_TX_config_to_editor()
                If result = True Then GoTo err_trap

                Warning.Visible = False

            Else
                Dim response As MsgBoxResult

                response = MsgBox("Device set in temperature mode, do you wish to change to process mode ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Quit")
                If response = MsgBoxResult.Yes Then
                    Me.Refresh()
                    DefaultToEditor()
                    ' Calling the Write handler directly runs its own model query, Timer1 handling
                    ' and messages. The defaults set by DefaultToEditor therefore go straight to
                    ' the device.
                    ToolStripButtonWrite_Click(ToolStripButtonWrite, System.EventArgs.Empty)
                Else
                    MessageBox.Show("Please close this form and select temperature mode  form")

                End If
            End If

        Else

            MessageBox.Show("Incorrect device connected - please check label for correct model type")
            Warning.Visible = True

        End If
        ' On success clr_update runs. The error path below calls Set_Update instead and leaves
        ' Warning showing.
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Timer1.Enabled = True
        clr_update()
        Exit Sub
err_trap:
        MsgBox("error reading data")
        Timer1.Enabled = True
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Set_Update()
        Warning.Visible = True


    End Sub

    ''' <summary>
    ''' Checks the model first, then copies the editor into TX_CONFIG, then sends TX_CONFIG. If the
    ''' model query fails, nothing is written.
    ''' </summary>
    Private Sub ToolStripButtonWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.Click

        txtTagNumber1.Focus()
        Timer1.Enabled = False
        Me.Refresh()
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        On Error GoTo err_trap

        clear_process_data()

        Dim result As Boolean
        Dim xx As FT_ERRORS

        ' Asks for the model using the same 230 and 0 values that the Read handler checks in
        ' config_output_int.
        xx = USB_LOOP.Command_READ_TTx200_MODEL(dserial, 230, 0)

        If xx = FT_ERRORS.FT_OK Then
            ' Any exception raised inside write_editor_into_TX_config has no handler there, so it
            ' lands in this handler's err_trap.
            result = write_editor_into_TX_config()
            If result = True Then GoTo err_trap

            result = write_TX_config_to_device()
            If result = True Then GoTo err_trap

            Timer1.Enabled = True
            Me.Cursor = System.Windows.Forms.Cursors.Default
            clr_update()
            Warning.Visible = False

            MessageBox.Show("Configuration Successfully Sent To Device")
        Else

            MessageBox.Show("Incorrect model connected, Write abandoned")
            Me.Cursor = System.Windows.Forms.Cursors.Default

            Timer1.Enabled = True
            Set_Update()
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Warning.Visible = True

        End If

        Exit Sub
err_trap:
        MsgBox("error loading data")
        Me.Cursor = System.Windows.Forms.Cursors.Default

        Timer1.Enabled = True
        Set_Update()
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Warning.Visible = True


    End Sub


    ''' <summary>
    ''' Takes a single process reading. If the USB status isn't FT_OK, the empty branch leaves all
    ''' labels and Data_ fields as they were.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.Click
        Timer1.Enabled = False
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        On Error GoTo err_trap

        Dim Process_result As FT_ERRORS
        Dim Signal_Units As String

        ' MY_PROCESS_DATA is filled by the call. Index 1 is the input signal, 2 the process value,
        ' 3 the percent output and 4 the output in mA, going by the labels set below.
        Process_result = USB_LOOP.Command_READ_TTx200_PROCESS(dserial, MY_PROCESS_DATA)

        Signal_Units = " %"
        If Process_result <> FT_ERRORS.FT_OK Then

        Else


            ' Values are shown only when TX_CONFIG holds the accepted model bytes, so a config
            ' must already have been read or loaded.
            If TX_CONFIG.config_output_int(1) = 230 And TX_CONFIG.config_output_int(0) = 0 Then

                ' The input is checked against the limits set by write_TX_config_to_editor. For
                ' example, with config_input_byte(3)=1 the range is -0.5 to 100.5, so a reading of
                ' 101 shows "Range" for both input and process.
                If MY_PROCESS_DATA.PROCESS_DATA(1) > in_max Or MY_PROCESS_DATA.PROCESS_DATA(1) < in_min Then
                    lblIn1Signal.Text = "Range"
                    Data_1 = "Range"
                    lblCh1Proces.Text = "Range"
                    Data_2 = "Range"
                Else
                    lblIn1Signal.Text = (Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.00") & Signal_Units)
                    Data_1 = (Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000"))
                    lblCh1Proces.Text = (Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.00") & " " & TX_CONFIG.units)
                    Data_2 = (Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.00"))

                End If

                ' Output mA and percent are shown even when the input is out of range.
                lblOut1Signal.Text = (Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000") & " mA")
                Data_3 = (Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000"))
                lblCh1PerOut.Text = (Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00"))
                Data_4 = (Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00"))

                Data_5 = ""
                Data_6 = ""
                Data_7 = ""
                Data_8 = ""

            End If

        End If

        Timer1.Enabled = True
        Me.Cursor = System.Windows.Forms.Cursors.Default

        Exit Sub
err_trap:
        Timer1.Enabled = True
        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub

    ''' <summary>
    ''' Rebuilds the grid from TX_CONFIG.fp unless loading is True. It then sorts by signal value,
    ''' so rows are in ascending order when write_editor_into_TX_config reads them by index.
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
    ''' Builds one row for each segment point from the interleaved fp array. Row i takes fp(2(i-1))
    ''' as the signal and fp(2(i-1)+1) as the process value. With config_input_byte(2)=3, rows come
    ''' from fp(0,1), fp(2,3) and fp(4,5). With 0, the table has no rows.
    ''' </summary>
    Public Function X_Y_Table1() As DataTable
        Dim i As Byte

        X_Y_Table1 = New DataTable

        ' The first column's name is whatever input_units holds at that moment. After a Timerscan
        ' tick this is " Ω" or " %", not "ohms" or "%".
        X_Y_Table1.Columns.Add(input_units, GetType(Decimal))
        X_Y_Table1.Columns.Add("(" + TX_CONFIG.units + ")", GetType(Decimal))

        Dim lastposition As Byte
        lastposition = TX_CONFIG.config_input_byte(2)

        For i = 1 To lastposition

            X_Y_Table1.Rows.Add(Format(TX_CONFIG.fp((i - 1) * 2), "####0.000"), Format(TX_CONFIG.fp(1 + (i - 1) * 2), "#####0.000"))

        Next i

    End Function

    ''' <summary>
    ''' Rejects a non-numeric or out-of-range entry by setting e.Cancel, which keeps the user in the
    ''' cell. Column 0 must lie within in_min..in_max, and column 1 within ±100000000.
    ''' </summary>
    Private Sub DataGridChannel1_CellValidating(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DataGridChannel1.CellValidating
        If e.ColumnIndex = 0 Then

            Dim A As Integer
            Dim PT1 As Point
            Dim x_2 As Decimal
            Dim x_1 As Decimal

            PT1 = DataGridChannel1.CurrentCellAddress
            A = PT1.Y

            If Not IsNumeric(e.FormattedValue) Then
                MessageBox.Show("Signal value must be a numeric value.")
                e.Cancel = True


            Else

                DataGridChannel1.Rows(e.RowIndex).ErrorText = Nothing

                ' A is the current cell's row; the range check runs for every row.
                If A > 0 Then
                    x_1 = DataGridChannel1.Rows(A - 1).Cells(1).Value
                End If
                x_2 = e.FormattedValue
                ' Both bounds are inclusive. With ohms input (in_min -0.1, in_max 10050), 10050 is
                ' accepted and 10050.1 is rejected.
                If e.FormattedValue > in_max Or e.FormattedValue < in_min Then
                    MessageBox.Show("Values must be withing  input signal range")
                    e.Cancel = True

                Else
                    DataGridChannel1.Rows(e.RowIndex).ErrorText = Nothing

                End If

            End If

        End If

        If e.ColumnIndex = 1 Then

            If Not IsNumeric(e.FormattedValue) Then
                MessageBox.Show("Process value must be a numeric value.")
                e.Cancel = True


            Else

                DataGridChannel1.Rows(e.RowIndex).ErrorText = Nothing

                ' For example, 100000000 is accepted and 100000001 is rejected.
                If e.FormattedValue > 100000000.0 Or e.FormattedValue < -100000000.0 Then
                    MessageBox.Show("Values must be withing  process range of -100000000.0 to 100000000.0 units")
                    e.Cancel = True

                Else
                    DataGridChannel1.Rows(e.RowIndex).ErrorText = Nothing

                End If

            End If

        End If
    End Sub

    ''' <summary>
    ''' Returns True on failure and False on success. Both failure paths show a message and close
    ''' the port.
    ''' </summary>
    Private Function read_device_into_TX_CONFIG() As Boolean
        On Error GoTo err_trap
        Dim RESULT As FT_ERRORS
        RESULT = USB_LOOP.Command_READ_TTx200_CONFIG(dserial, TX_CONFIG)

        If RESULT <> FT_ERRORS.FT_OK Then
            On Error GoTo err_trap
            MsgBox("Error reading Config", MsgBoxStyle.Exclamation)
            read_device_into_TX_CONFIG = True
            USB_FTDI.Close_Port()
            Exit Function

        End If
        read_device_into_TX_CONFIG = False
        Exit Function
err_trap:
        MessageBox.Show("Error  reading device")
        USB_FTDI.Close_Port()
        read_device_into_TX_CONFIG = True
        Exit Function
    End Function

    ''' <summary>
    ''' Uses the same convention as the read helper: True means the send failed and the port has
    ''' been closed.
    ''' </summary>
    Private Function write_TX_config_to_device() As Boolean
        On Error GoTo err_trap

        Dim RESULT As FT_ERRORS

        RESULT = USB_LOOP.Command_SET_TTx200_CONFIG(dserial, TX_CONFIG)

        If RESULT <> FT_ERRORS.FT_OK Then
            On Error GoTo err_trap
            MsgBox("Error writing config", MsgBoxStyle.Exclamation)
            write_TX_config_to_device = True
            USB_FTDI.Close_Port()
            Exit Function

        End If
        write_TX_config_to_device = False
        Exit Function
err_trap:
        MsgBox("Error writing config", MsgBoxStyle.Exclamation)
        write_TX_config_to_device = True
        USB_FTDI.Close_Port()
    End Function

    ''' <summary>
    ''' Loads TX_CONFIG into the editor controls and sets the input limits used by validation and
    ''' display. It returns True only on failure; otherwise the return value stays at the default
    ''' False.
    ''' </summary>
    Private Function write_TX_config_to_editor() As Boolean

        On Error GoTo err_trap
        Dim user_out As Decimal
        Set_Update()

        ' While loading is True the editor is left untouched, the port is closed and True is
        ' returned. Read Click then reports an error.
        If loading = True Then
            USB_FTDI.Close_Port()
            write_TX_config_to_editor = True
            Exit Function
        End If

        Set_Update()

        If TX_CONFIG.config_input_byte(0) = 0 Then

            Mode = "PROCESS"
            If TX_CONFIG.config_input_byte(3) = 0 Then
                input_units = "ohms"
            Else
                input_units = "%"

            End If


            loading = True
            loading = False
            lblsegments1.Visible = True
            Segments.Visible = True
            DataGridChannel1.Visible = True

            ' config_input_byte(3) chooses the input limits: 0 gives -0.1..10050 ohms, 1 gives
            ' -0.5..100.5 %, and any other value gives -105..205 with "%" units.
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

            LBLtITLE.Text = TX_CONFIG.title
            txtIn1ProcessUnits.Visible = True
            txtIn1ProcessUnits.Text = TX_CONFIG.units

            lblOut1ProcessUnits.Visible = True


            ' NumericUpDown raises an error if the value is outside its Minimum..Maximum. That
            ' sends execution to err_trap, which closes the port.
            Segments.Value = TX_CONFIG.config_input_byte(2)

            min_process = VALNOTRA1600_min_process(TX_CONFIG.config_input_byte(2))
            max_process = VALNOTRA1600_max_process(TX_CONFIG.config_input_byte(2))

            ' The limits are rounded to 2 decimals before being applied to the output spinners.
            UpDownOutLow.Minimum = Math.Round(min_process, 2)
            UpDownOutLow.Maximum = Math.Round(max_process, 2)
            UpDownOutHigh.Minimum = Math.Round(min_process, 2)
            UpDownOutHigh.Maximum = Math.Round(max_process, 2)


            ' Widens the process range by 10% on each side. With a min of 0 and a max of 100, the
            ' floats become -10 and 110.
            TX_CONFIG.config_input_float(2) = (min_process) - (max_process - min_process) * (0.1)
            TX_CONFIG.config_input_float(3) = (max_process) + (max_process - min_process) * (0.1)

            X_Y_Table1()
            ' Redraws the grid from the fp pairs, using the segment count set above.
            Draw_X_Y_Grid1()


        Else

            Mode = "RTD"
            LBLtITLE.Text = TX_CONFIG.title
            If TX_CONFIG.config_input_byte(3) = 0 Then
                input_units = "ohms"
            Else
                input_units = "%"

            End If
            lblsegments1.Visible = False
            Segments.Visible = False
            DataGridChannel1.Visible = False

            ' RTD limits are stored in °C. When deg_F is nonzero they are converted for display,
            ' so 100 becomes 100*1.8+32 = 212.
            If deg_F <> 0 Then
                min_process = TX_CONFIG.config_input_float(2) * (1.8) + 32
                max_process = TX_CONFIG.config_input_float(3) * (1.8) + 32

            Else

                min_process = TX_CONFIG.config_input_float(2)
                max_process = TX_CONFIG.config_input_float(3)

            End If

            UpDownOutLow.Minimum = min_process
            UpDownOutLow.Maximum = max_process
            UpDownOutHigh.Minimum = min_process
            UpDownOutHigh.Maximum = max_process
            ' In RTD mode the input limits come from config_input_float(0) and (1), not from the
            ' fixed values used in process mode.
            in_min = TX_CONFIG.config_input_float(0)
            in_max = TX_CONFIG.config_input_float(1)

            txtIn1ProcessUnits.Visible = False
            lblOut1ProcessUnits.Visible = False

        End If

        txtTagNumber1.Text = TX_CONFIG.tag_number
        ' A stored filter of 1 means 0 in the editor; any other stored value is divided by 4, so 8
        ' shows as 2. write_editor_into_TX_config does the reverse.
        If TX_CONFIG.config_output_int(2) = 1 Then
            filter.Value = 0
        Else
            filter.Value = TX_CONFIG.config_output_int(2) / 4
        End If

        ' The output values are set after the Minimum/Maximum changes above, so they are checked
        ' against the new limits. A value outside them goes to err_trap.
        UpDownOutLow.Value = TX_CONFIG.config_output_floats(0)
        UpDownOutHigh.Value = TX_CONFIG.config_output_floats(1)

        Exit Function
err_trap:
        MessageBox.Show("Error  reading config")
        USB_FTDI.Close_Port()
        write_TX_config_to_editor = True
    End Function

    ''' <summary>
    ''' Copies the editor controls into TX_CONFIG for sending. It always returns False, and errors
    ''' go to the caller's handler.
    ''' </summary>
    Public Function write_editor_into_TX_config() As Boolean

        TX_CONFIG.tag_number = CleanString(txtTagNumber1.Text)

        If filter.Value = 0 Then
            TX_CONFIG.config_output_int(2) = 1
        Else
            TX_CONFIG.config_output_int(2) = filter.Value * 4
        End If

        TX_CONFIG.config_output_int(3) = 0

        If Mode = "PROCESS" Then
            TX_CONFIG.config_input_byte(2) = Segments.Value
        End If

        TX_CONFIG.units = CleanString(txtIn1ProcessUnits.Text)
        ' Stamps the model value that Read Click later requires in config_output_int(1).
        TX_CONFIG.config_output_int(1) = 230

        ' Converts °F back to °C. For example, (212-32)*0.55555556 gives 100.0000008.
        If deg_F <> 0 Then
            TX_CONFIG.config_output_floats(0) = ((UpDownOutLow.Value) - 32.0) * 0.55555556

            TX_CONFIG.config_output_floats(1) = ((UpDownOutHigh.Value) - 32.0) * 0.55555556
        Else
            TX_CONFIG.config_output_floats(0) = UpDownOutLow.Value
            TX_CONFIG.config_output_floats(1) = UpDownOutHigh.Value

        End If

        ' Output floats 4 and 5 are always set to 4 and 20, whatever the editor holds.
        TX_CONFIG.config_output_floats(4) = 4
        TX_CONFIG.config_output_floats(5) = 20

        If Mode = "PROCESS" Then
            Dim X As Integer
            ' Clears all 48 fp slots (24 signal/process pairs), so points beyond the new segment
            ' count are sent as zero.
            For X = 0 To 47
                TX_CONFIG.fp(X) = 0
            Next X

            Dim i As Integer
            Dim nextbyte As Byte
            Dim LastPosition As Integer
            Dim Loop_X As Decimal
            Dim Loop_Y As Decimal

            nextbyte = 0

            ' Reads the points in the grid's current row order. The grid needs at least
            ' config_input_byte(2) rows, or Rows(i) fails.
            For i = 0 To TX_CONFIG.config_input_byte(2) - 1

                Loop_X = DataGridChannel1.Rows(i).Cells(0).Value
                Loop_Y = DataGridChannel1.Rows(i).Cells(1).Value


                TX_CONFIG.fp(nextbyte) = Loop_X
                TX_CONFIG.fp(nextbyte + 1) = Loop_Y

                nextbyte = nextbyte + 2
            Next i


            min_process = VALNOTRA1600_min_process(TX_CONFIG.config_input_byte(2))
            max_process = VALNOTRA1600_max_process(TX_CONFIG.config_input_byte(2))


            ' Applies the same 10% widening that write_TX_config_to_editor uses, so loading and
            ' saving give the same limits.
            TX_CONFIG.config_input_float(2) = (min_process) - (max_process - min_process) * (0.1)
            TX_CONFIG.config_input_float(3) = (max_process) + (max_process - min_process) * (0.1)


        Else

            ' In RTD mode the stored limits are used as they are, without the °F conversion
            ' applied when loading.
            min_process = TX_CONFIG.config_input_float(2)
            max_process = TX_CONFIG.config_input_float(3)

        End If

        ' This runs after the output floats were copied. Changing Minimum/Maximum on a
        ' NumericUpDown can adjust its current Value to fit the new range.
        UpDownOutLow.Minimum = min_process
        UpDownOutLow.Maximum = max_process
        UpDownOutHigh.Minimum = min_process
        UpDownOutHigh.Maximum = max_process

        write_editor_into_TX_config = False


    End Function
    ''' <summary>
    ''' Fills the shared config from get_VALNOTRA16xx_xml for SELECTED_MODEL and loads it into the
    ''' editor. No model check is made, and the editor's True/False result is ignored.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.Click
        txtTagNumber1.Focus()
        Timer1.Enabled = False
        Me.Refresh()

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        XML_file_Handler.get_VALNOTRA16xx_xml(True, SELECTED_MODEL)

        write_TX_config_to_editor()


        Me.Cursor = System.Windows.Forms.Cursors.Default
        Timer1.Enabled = True
        Set_Update()

    End Sub

    ''' <summary>
    ''' Sorts again on any content click, so rows stay in signal order for the next write.
    ''' </summary>
    Private Sub DataGridChannel1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridChannel1.CellContentClick
        DataGridChannel1.Sort(DataGridChannel1.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
        Warning.Visible = True
    End Sub

    Private Sub Timerscan_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timerscan.Disposed

    End Sub

    ''' <summary>
    ''' Does the same as the READPROCESS handler, but also logs each accepted reading. It updates
    ''' input_units, which X_Y_Table1 uses as a column name.
    ''' </summary>
    Private Sub Timerscan_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timerscan.Tick
        Timer1.Enabled = False
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        On Error GoTo err_trap

        Dim proc As FT_ERRORS

        proc = USB_LOOP.Command_READ_TTx200_PROCESS(Globals.dserial, Globals.MY_PROCESS_DATA)
        If TX_CONFIG.config_input_byte(3) = 0 Then
            input_units = " Ω"
        Else
            input_units = " %"

        End If
        If proc <> FT_ERRORS.FT_OK Then

        Else

            If TX_CONFIG.config_output_int(1) = 230 And TX_CONFIG.config_output_int(0) = 0 Then

                If MY_PROCESS_DATA.PROCESS_DATA(1) > in_max Or MY_PROCESS_DATA.PROCESS_DATA(1) < in_min Then
                    lblIn1Signal.Text = "Range"
                    Data_1 = "Range"
                    lblCh1Proces.Text = "Range"
                    Data_2 = "Range"
                Else
                    lblIn1Signal.Text = (Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.00") & input_units)
                    Data_1 = (Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000"))
                    lblCh1Proces.Text = (Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.00") & " " & TX_CONFIG.units)
                    Data_2 = (Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.00"))

                End If

                lblOut1Signal.Text = (Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000") & " mA")
                Data_3 = (Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000"))


                lblCh1PerOut.Text = (Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00"))
                Data_4 = (Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00"))

                Data_5 = ""
                Data_6 = ""
                Data_7 = ""
                Data_8 = ""

                ' Data_9 and Data_10 are passed to the log but are never set in this method.
                Logger.log(EventCount, Data_1, Data_2, Data_3, Data_4, Data_5,
                           Data_6, Data_7, Data_8, Data_9, Data_10, False, SELECTED_MODEL, Customise.Supplier_Name)
                ' EventCount only increases when a reading has been displayed and logged.
                EventCount = EventCount + 1

            End If

        End If

        Timer1.Enabled = True
        Me.Cursor = System.Windows.Forms.Cursors.Default

        Exit Sub
err_trap:

        Timer1.Enabled = True
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Only shows and labels the monitor panel. It doesn't start Timerscan itself.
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
End Class
