' Runs the VALNOTRA2000 editor form. Load sizes the two-element input, trip and output arrays,
' sets the caption, tooltips and Help button, and draws the X-Y grid; while Timer1 runs, it polls
' for the MODCON device and sets dserial and the toolbar to match. The Read button calls
' device_to_my_registers, which sends the configuration read and then the system read to dserial
' at my_device_address and calls register_to_config. Only after both succeed does config_to_editor
' copy VELNOTRO_SYSTEM into the controls. While loading is True, the input-type handler and the
' grid drawing return at once.
Partial Public Class VALNOTRA2000
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The caption is built from VELNOTRO_MODEL and VELNOTRO_TITLE in Customise, so both must be
    ''' set before this form loads. If they are still Nothing, VB's &amp; treats them as empty and
    ''' the caption is a single space.
    ''' </summary>
    Private Sub VALNOTRA2000_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = VELNOTRO_MODEL & " " & VELNOTRO_TITLE
        ' The two inputs' register images, sized as register_to_config fills them (nothing else sizes them).
        With VELNOTRO_INPUT_UNI
            ReDim .InputType(1), .LinIndexRTD(1), .LinIndexTC(1), .LinIndexVI(1), .filterFactor(1), .userOffset(1), .tempUnits(1),
                  .inputRangeI(1), .inputRangeV(1), .engLow(1), .engHigh(1), .units(1), .tag(1), .inputStatus(1), .burnout(1)
        End With
        With VELNOTRO_TRIP
            ' Each array gets upper bound 1, giving indices 0 and 1. Because Preserve is not used,
            ' running Load again discards any values already held.
            ReDim .setpointA(1), .hystA(1), .deviationA(1), .delayA(1), .alarmActionA(1), .alarmconfigA(1),
                  .setpointB(1), .hystB(1), .deviationB(1), .delayB(1), .alarmActionB(1), .alarmconfigB(1)
        End With
        With VELNOTRO_OUT
            ReDim .RXstatus(1), .rxLow(1), .rxHigh(1), .rxPreset(1), .rxType(1)
        End With

        ' Both read commands in device_to_my_registers are sent to this address; nothing in this
        ' file changes it from 1.
        my_device_address = 1
        Dim toolTip1 As New ToolTip()
        toolTip1.ShowAlways = True
        ' Set up the ToolTip text for the object.
        toolTip1.SetToolTip(Me.TagNumber, "Enter tag Number (up to 12 characters)")
        toolTip1.SetToolTip(Me.ProcessOutLow, "Select or enter the low scale process output value")
        toolTip1.SetToolTip(Me.ProcessOutHigh, "Select or enter the high scale process output value")
        toolTip1.SetToolTip(Me.ProcessOutLowCal, "Configure Low scale process output against live input signal")
        toolTip1.SetToolTip(Me.ProcessOutHighCal, "Configure high scale process output against live input signal")
        toolTip1.SetToolTip(Me.mAOut, "Select mA output signal- full range (0 to 20) mA")
        toolTip1.SetToolTip(Me.VoltsOut, "Select V output signal- full range (0 to 10) V")
        toolTip1.SetToolTip(Me.BipolarVoltsOut, "Select ±V output signal- full range (-10 to 10) V")
        toolTip1.SetToolTip(Me.SignalOutLow, "Select or enter low scale output signal")
        toolTip1.SetToolTip(Me.SignalOutHigh, "Select or enter high scale output signal")
        toolTip1.SetToolTip(Me.ScanRate, "Select or enter desired record update period in minutes")
        Me.ScanRate.Value = 1
        If HELP_ON = True Then
            Me.Help.Visible = True
        Else
            Me.Help.Visible = False

        End If

        loading = True
        loading = False


        DefaultToEditor()
        ' Loading is already False at this point, so Draw_X_Y_Grid1 does not return early and
        ' binds the grid from TX_CONFIG during Load.
        Draw_X_Y_Grid1()
    End Sub


    Public Sub DefaultToEditor()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Stopping the timer and restarting it at the end of both branches makes the next interval
        ' begin only after this tick's work, including the 200 ms sleep, is done.
        Timer1.Enabled = False
        Dim detect_present As Byte

        detect_present = IsDeviceConnected("MODCON")
        If detect_present = FT_ERRORS.FT_OK Then
            dserial = "MODCON"
            ToolStripButtonWrite.Enabled = True
            ToolStripButtonWrite.Visible = True
            ToolStripButtonRead.Enabled = True
            ToolStripButtonRead.Visible = True
            READPROCESS.Enabled = True
            READPROCESS.Visible = True
            ToolStripButtonScan.Visible = True
            ToolStripButtonScan.Enabled = True
            ' This blocks the UI thread for 200 ms on every tick that finds the device.
            Threading.Thread.Sleep(200)
            ToolStripSeparator1.Visible = True
            ToolStripSeparator2.Visible = True

        Else
            dserial = "NO_DEVICE"

            ' With no device, Write and Read stay visible but disabled, while READPROCESS, Scan,
            ' Warning and both separators are hidden, and the port is closed on each such tick.
            ToolStripButtonWrite.Enabled = False
            ToolStripButtonWrite.Visible = True
            ToolStripButtonRead.Enabled = False
            ToolStripButtonRead.Visible = True
            READPROCESS.Enabled = False
            READPROCESS.Visible = False
            ToolStripButtonScan.Visible = False
            ToolStripButtonScan.Enabled = False
            Warning.Visible = False
            ToolStripSeparator1.Visible = False
            ToolStripSeparator2.Visible = False

            Close_Port()

        End If

        Timer1.Enabled = True


    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

    ''' <summary>Reads the device's registers and shows its settings (config_to_editor, which nothing called).</summary>
    Private Sub ToolStripButtonRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.Click
        ' device_to_my_registers returns False after any failed read and has already shown its own
        ' message, so the editor is refreshed only when both reads succeed.
        If device_to_my_registers() Then config_to_editor()
    End Sub

    Private Sub ToolStripButton1_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Close()
    End Sub

    ''' <summary>
    ''' With no declared return type, this returns an Object holding True or False, which the If in
    ''' the Read click converts to Boolean. Timer1 is switched off on every path and nothing here
    ''' turns it back on, so connection polling stops after a read.
    ''' </summary>
    Private Function device_to_my_registers()
        ' The handler covers the whole function, including register_to_config and get_float, so a
        ' run-time error in either also ends with the generic message and a False result.
        On Error GoTo Whoops       ' if the comport is not there
        Timer1.Enabled = False  'turn off timer tick

        Dim f1 As Decimal
        Dim read_ret As FT_ERRORS


        read_ret = Command_READ_VALNOTRA2000_CONFIG(dserial, my_device_address)

        If (read_ret <> FT_ERRORS.FT_OK) Then
            On Error GoTo Whoops       ' if the comport is not there
            MsgBox("Error reading Config", 0 + 48)
            device_to_my_registers = False
            Timer1.Enabled = False
            Close_Port()
            Exit Function
        End If

        read_ret = Command_READ_VALNOTRA2000_SYSTEM(dserial, my_device_address)
        If (read_ret <> FT_ERRORS.FT_OK) Then
            On Error GoTo Whoops       ' if the comport is not there
            MsgBox("Error reading Config", 0 + 48)
            device_to_my_registers = False
            Timer1.Enabled = False
            Close_Port()
            Exit Function
        End If
        device_to_my_registers = True
        Timer1.Enabled = False
        register_to_config()
        f1 = get_float(1)
        ' Exit Function stops the success path from running on into Whoops, which would overwrite
        ' the True result with False.
        Exit Function

Whoops:
        MessageBox.Show("Error  reading device")
        device_to_my_registers = False
        Timer1.Enabled = False
    End Function


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The result is discarded and config_to_editor is not called, so the device is read into
        ' the registers without changing the editor.
        device_to_my_registers()
    End Sub

    ''' <summary>
    ''' Baud rate and wire count are used directly as list positions, so a stored 0 selects the
    ''' first entry; a value at or past the list's item count is rejected by SelectedIndex.
    ''' </summary>
    Private Sub config_to_editor()
        ' this sub does the transfer from registers into the editor fields.

        cbo_Baud_Rate.SelectedIndex = VELNOTRO_SYSTEM.BaudRate

        Ud_Device_Number.Value = VELNOTRO_SYSTEM.deviceNumber
        cbo_No_Wire.SelectedIndex = VELNOTRO_SYSTEM.NoWires
        txt_Tag.Text = VELNOTRO_SYSTEM.deviceTag


    End Sub

    ''' <summary>
    ''' Index 0 or 1 shows the temperature panel and hides the process panel and grid. Any other
    ''' index, including -1 when nothing is selected, shows the process panel, and the X-Y grid
    ''' appears only when cboProcessLinearisation1 is at index 4.
    ''' </summary>
    Private Sub cboInputType1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboInputType1.SelectedIndexChanged
        If loading = True Then Exit Sub
        ' 0- mA input 1-4 - 20 mA input     -specific temp
        If cboInputType1.SelectedIndex = 0 Then
            panelTempIn1.Visible = True
            PanelProcessIn1.Visible = False
            DataGridChannel1.Visible = False

        ElseIf cboInputType1.SelectedIndex = 1 Then
            panelTempIn1.Visible = True
            PanelProcessIn1.Visible = False
            DataGridChannel1.Visible = False

        ElseIf cboInputType1.SelectedIndex = 1 Then  '4 to 20 mA 
            panelTempIn1.Visible = False
            PanelProcessIn1.Visible = True

            If cboProcessLinearisation1.SelectedIndex = 4 Then
                DataGridChannel1.Visible = True
            Else
                DataGridChannel1.Visible = False
            End If
        Else   '4 to 20 mA 
            'specific temp
            panelTempIn1.Visible = False
            PanelProcessIn1.Visible = True

            If cboProcessLinearisation1.SelectedIndex = 4 Then
                DataGridChannel1.Visible = True
            Else
                DataGridChannel1.Visible = False
            End If

        End If

    End Sub

    Public Sub Draw_X_Y_Grid1()

        If loading = True Then Exit Sub

        ' A new table is built on every call, so the grid shows TX_CONFIG as it is now. Columns 0
        ' and 1 exist to be sized only once the table is bound.
        DataGridChannel1.DataSource = X_Y_Table1()
        DataGridChannel1.Columns(0).Width = 80
        DataGridChannel1.Columns(1).Width = 140
        ' The sort orders only the view. For example, points stored as (20, 100) then (4, 0) are
        ' shown with 4 first, and TX_CONFIG.fp keeps its own order.
        DataGridChannel1.Sort(DataGridChannel1.Columns(0), System.ComponentModel.ListSortDirection.Ascending)

    End Sub


    Public Function X_Y_Table1() As System.Data.DataTable
        Dim b As Byte
        Dim _Y_Table = New DataTable

        ' The first column is headed with input_units as it stands, and the second with
        ' TX_CONFIG.units in brackets, so units "bar" give "(bar)".
        _Y_Table.Columns.Add(input_units, GetType(Decimal))
        _Y_Table.Columns.Add("(" & TX_CONFIG.units & ")", GetType(Decimal))

        ' config_input_byte(2) supplies the point count; a count of 0 leaves a table with headers
        ' but no rows.
        For b = 1 To TX_CONFIG.config_input_byte(2) ' # points in linearisation

            ' Point b takes x from fp(2b-2) and y from fp(2b-1), so 3 points read fp(0) to fp(5),
            ' and the third row holds fp(4) and fp(5).
            _Y_Table.Rows.Add(TX_CONFIG.fp((b - 1) * 2), TX_CONFIG.fp((1 + ((b - 1) * 2))))
        Next

        Return _Y_Table

    End Function
End Class
