' Prints the transmitter configuration, runs the input and output calibration steps over dserial,
' and swaps toolbar icons on hover. For printing, SetPrinter fills the printer list and
' SetdefaultPrinter writes the chosen default; SendToPrinter then prints PrintDocument1, whose
' PrintPage handler first copies the editor into TX_CONFIG and draws a fixed-layout sheet from it.
' Each calibration handler pauses Timer1, shows a wait cursor, sends one command, checks the
' FT_ERRORS status and restores the timer and cursor on every exit. Output calibration needs a
' preset first, which reveals a Cal button that reads the measured mA from txtCalSample_1.
' Blinking icons come from Timer2 to Timer5 toggling a Boolean each tick.
Imports USB_MODULE
Imports USB_LOOP
Imports System.IO.Ports
Imports System.Drawing.Printing
Imports DotNetUpdater

Partial Public Class TTR_HTR
    Inherits System.Windows.Forms.Form

    Private Sub ErrorOutSignal_ValueChanged(sender As System.Object, e As System.EventArgs) Handles ErrorOutSignal.ValueChanged
        ' Index 2 of config_output_floats is the value printed as "Error Signal" in mA; Set_Update
        ' is called and Warning is made visible, which starts the Timer5 blink.
        TX_CONFIG.config_output_floats(2) = ErrorOutSignal.Value
        Set_Update()
        Warning.Visible = True

    End Sub


    Private Sub SensorOffset_ValueChanged(sender As System.Object, e As System.EventArgs) Handles SensorOffset.ValueChanged

        ' While loading is True the change is ignored. Setting it around the degF update stops a
        ' ValueChanged handler on the other control from writing back here and looping.
        If loading = True Then
            Exit Sub
        End If
        loading = True
        ' The offset is a temperature difference, so it scales by 1.8 with no +32; for example,
        ' 2.5 becomes 4.5.
        SensorOffset_degF.Value = SensorOffset.Value * 1.8
        loading = False
        Warning.Visible = True
    End Sub

    ''' <summary>
    ''' The list is cleared first, so each call shows the installed printers once.
    ''' </summary>
    Private Sub ListAvailablePrinters()
        ListBox1.Items.Clear()
        For Each strPrinterNames As String In PrinterSettings.InstalledPrinters

            ListBox1.Items.Add(strPrinterNames)

        Next
        ' A new PrintDocument starts with the system default printer, so the current default is
        ' the item that ends up highlighted.
        Dim pd As New PrintDocument
        ListBox1.SelectedItem = pd.DefaultPageSettings.PrinterSettings.PrinterName

    End Sub
    ''' <summary>
    ''' Sets the system default printer by writing the Device value in the "windows" section of the
    ''' profile, then broadcasting the change. Returns True without examining what either call
    ''' returned.
    ''' </summary>
    Private Function SetDefaultSystemPrinter3(ByVal strPrinterName As String) As Boolean

        'Add Comma(,) and left blank to indicate Default Device
        'Syntax : PrinterName, DeviceName, PortName

        strPrinterName = strPrinterName & ",,"

        ' The value has the form PrinterName,, . With no list selection, CStr(Nothing) is "", so
        ' the value written is just ",,".
        WriteProfileString("windows", "Device", strPrinterName)
        ' WM_WININICHANGE goes to every top-level window with "windows" naming the changed
        ' section, so running programs reload the default printer.
        SendMessage(HWND_BROADCAST, WM_WININICHANGE, 0&, "windows")

        Return True

    End Function
    Private Sub PrintDocument1_PrintPage(sender As System.Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Refreshes TX_CONFIG from the editor before drawing, so the sheet shows the values
        ' currently on screen.
        write_editor_into_TX_config()
        Dim fontTitle As New Font("Times New Roman", 14, FontStyle.Bold)
        Dim fontindicator As New Font("Times New Roman", 12, FontStyle.Bold)

        ' Coordinates use the printer Graphics default unit of hundredths of an inch. Labels sit
        ' at x=100 and values at x=400, in rows 30 apart; GENERAL, INPUT and OUTPUT head sections
        ' at y=40, 200 and 430.
        e.Graphics.DrawString("GENERAL", fontTitle, System.Drawing.Brushes.Black, 100, 40)
        e.Graphics.DrawString("Transmitter Model", fontTitle, System.Drawing.Brushes.Black, 100, 70)
        e.Graphics.DrawString(TTR200_MODEL, fontTitle, System.Drawing.Brushes.Black, 400, 70)

        e.Graphics.DrawString("Assembly Number", fontTitle, System.Drawing.Brushes.Black, 100, 100)
        e.Graphics.DrawString(txtTagNumber1.Text, fontTitle, System.Drawing.Brushes.Black, 400, 100)

        e.Graphics.DrawString("Date - Time", fontTitle, System.Drawing.Brushes.Black, 100, 130)
        ' DateTime.Now is converted to text implicitly, so the layout follows the current culture.
        e.Graphics.DrawString(DateTime.Now, fontTitle, System.Drawing.Brushes.Black, 400, 130)


        e.Graphics.DrawString("INPUT", fontindicator, System.Drawing.Brushes.Black, 100, 200)

        e.Graphics.DrawString("Type", fontTitle, System.Drawing.Brushes.Black, 100, 230)
        e.Graphics.DrawString(TX_CONFIG.title, fontTitle, System.Drawing.Brushes.Black, 400, 230)

        e.Graphics.DrawString("Full Range", fontTitle, System.Drawing.Brushes.Black, 100, 260)
        ' "###0.0" gives one decimal place; for example, -50 and 150 print as "-50.0 to 150.0 °C".
        e.Graphics.DrawString(Format(TX_CONFIG.config_input_float(2), "###0.0") & " to " & Format(TX_CONFIG.config_input_float(3), "###0.0") & " °C", fontTitle, System.Drawing.Brushes.Black, 400, 260)

        e.Graphics.DrawString("Filter", fontTitle, System.Drawing.Brushes.Black, 100, 290)
        ' When config_output_int(2) is 1 the filter prints as 0. Otherwise it prints
        ' config_input_byte(2) divided by 4, and "/" gives a Double, so 10 prints as 2.5.
        If TX_CONFIG.config_output_int(2) = 1 Then
            e.Graphics.DrawString(0, fontTitle, System.Drawing.Brushes.Black, 400, 290)
        Else
            e.Graphics.DrawString(TX_CONFIG.config_input_byte(2) / 4, fontTitle, System.Drawing.Brushes.Black, 400, 290)
        End If

        e.Graphics.DrawString("Units", fontTitle, System.Drawing.Brushes.Black, 100, 320)
        e.Graphics.DrawString("°C", fontTitle, System.Drawing.Brushes.Black, 400, 320)

        e.Graphics.DrawString("Sensor Offset", fontTitle, System.Drawing.Brushes.Black, 100, 350)
        ' Index 3 of config_output_floats is printed as the sensor offset in °C.
        e.Graphics.DrawString(Format(TX_CONFIG.config_output_floats(3), "###0.0") & " °C", fontTitle, System.Drawing.Brushes.Black, 400, 350)

        e.Graphics.DrawString("OUTPUT", fontindicator, System.Drawing.Brushes.Black, 100, 430)

        e.Graphics.DrawString("Type", fontTitle, System.Drawing.Brushes.Black, 100, 460)
        e.Graphics.DrawString("Two wire (4 to 20) mA", fontTitle, System.Drawing.Brushes.Black, 400, 460)

        e.Graphics.DrawString("Low range (4 mA)", fontTitle, System.Drawing.Brushes.Black, 100, 490)
        ' Indexes 0 and 1 of config_output_floats are the 4 mA and 20 mA range ends.
        e.Graphics.DrawString(Format(TX_CONFIG.config_output_floats(0), "###0.0") & " °C", fontTitle, System.Drawing.Brushes.Black, 400, 490)

        e.Graphics.DrawString("High range (20 mA)", fontTitle, System.Drawing.Brushes.Black, 100, 520)
        e.Graphics.DrawString(Format(TX_CONFIG.config_output_floats(1), "###0.0") & " °C", fontTitle, System.Drawing.Brushes.Black, 400, 520)


        e.Graphics.DrawString("Error Signal", fontTitle, System.Drawing.Brushes.Black, 100, 550)
        e.Graphics.DrawString(Format(TX_CONFIG.config_output_floats(2), "###0.0") & " " & "mA", fontTitle, System.Drawing.Brushes.Black, 400, 550)
        ' Both fonts are created on each page and released here; Brushes.Black is a shared stock
        ' brush and is not disposed.
        fontTitle.Dispose()
        fontindicator.Dispose()

    End Sub

    ''' <summary>
    ''' Shows the printer panel and refills the list, then at once rewrites the highlighted entry
    ''' (the current default) as the default. Picking another printer happens through
    ''' SetdefaultPrinter.
    ''' </summary>
    Private Sub SetPrinter_Click(sender As System.Object, e As System.EventArgs) Handles SetPrinter.Click
        panelPrinterList.Visible = True
        ListAvailablePrinters()
        If SetDefaultSystemPrinter3(CStr(ListBox1.SelectedItem)) = False Then
            MessageBox.Show("Error occured will trying to set the default printer!")

        End If
    End Sub

    Private Sub SendToPrinter_Click(sender As System.Object, e As System.EventArgs) Handles SendToPrinter.Click
        ' PrintPage never sets HasMorePages, so Print produces a single page.
        PrintDocument1.PrinterSettings.Copies = 1 'here you can instead pass a parameter - PrintCopy - specified by the used through an interaface or whatever.
        PrintDocument1.Print()
    End Sub

    Private Sub SetdefaultPrinter_Click(sender As System.Object, e As System.EventArgs) Handles SetdefaultPrinter.Click
        ' The panel is hidden after the attempt whatever the outcome.
        If SetDefaultSystemPrinter3(CStr(ListBox1.SelectedItem)) = False Then
            MessageBox.Show("Error occured will trying to set the default printer!")

        End If

        panelPrinterList.Visible = False


    End Sub
    Private Sub Calibration_Click(sender As System.Object, e As System.EventArgs) Handles Calibration.Click
        PanelCal.Visible = True
    End Sub

    Private Sub ExitCal_Click(sender As System.Object, e As System.EventArgs) Handles ExitCal.Click
        PanelCal.Visible = False

    End Sub

    Private Sub ButtonPreset0_5mA_1_Click(sender As System.Object, e As System.EventArgs) Handles ButtonPreset4_5mA_1.Click
        ' Any runtime error jumps to ERROR_TRAP, which restores Timer1 and the cursor before
        ' leaving.
        On Error GoTo ERROR_TRAP
        ' Clearing the sample box means the Cal handlers, which read it, cannot reuse a reading
        ' taken for the other point.
        txtCalSample_1.Text = ""
        ' Timer1 stays off for the whole device exchange so its ticks do not run in between; every
        ' path below turns it back on.
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim current4_5 As Single
        Dim status As FT_ERRORS
        current4_5 = 12738

        ' The raw preset value goes to Command_PRESET_OUTPUT as a Single; only FT_OK counts as
        ' success.
        status = Command_PRESET_OUTPUT(dserial, current4_5)
        If status <> FT_ERRORS.FT_OK Then
            MsgBox("preset 4.5mA  did not work due to communication error")
        Else
            ' The Cal button appears only after a successful preset, which enforces the
            ' preset-then-calibrate order.
            ButtonCal4_5mA_1.Visible = True
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
ERROR_TRAP:


        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' The handler ends here, so a failed preset leaves the Cal button for this point hidden.
        Exit Sub
    End Sub

    Private Sub ButtonPreset19_5mA_1_Click(sender As System.Object, e As System.EventArgs) Handles ButtonPreset19_5mA_1.Click
        On Error GoTo ERROR_TRAP
        txtCalSample_1.Text = ""
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim current19_5 As Single
        Dim status As FT_ERRORS
        current19_5 = 55200

        ' Same flow as the 4.5 mA preset, but on success it reveals the 19.5 mA Cal button.
        status = Command_PRESET_OUTPUT(dserial, current19_5)
        If status <> FT_ERRORS.FT_OK Then
            MsgBox("preset 19.5mA  did not work due to communication error")
        Else
            ButtonCal19_5mA_1.Visible = True
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
ERROR_TRAP:


        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub

    ''' <summary>
    ''' Writes the user's measured current for the 4.5 mA point after a preset has revealed this
    ''' button.
    ''' </summary>
    Private Sub ButtonCal0_5mA_1_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCal4_5mA_1.Click
        On Error GoTo ERROR_TRAP
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor


        ' Accepts 3.8 to 5 inclusive; for example, 4.52 passes and 5.1 is rejected with Timer1 and
        ' the cursor restored. Empty or non-numeric text makes CDbl throw, which goes to
        ' ERROR_TRAP.
        If (CDbl(txtCalSample_1.Text) < 3.8) Or (CDbl(txtCalSample_1.Text) > 5) Then
            MsgBox("Cal 4.5 mA out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Return
        End If
        Dim status As FT_ERRORS
        status = Command_WRITE_TTx200_4_5MA_CAL(dserial, txtCalSample_1.Text)
        If status <> FT_ERRORS.FT_OK Then
            MsgBox("cal 4.5 mA did not work")

        End If
        ' Both Cal buttons are hidden even when the write fails, so another preset is needed
        ' before the next calibration.
        ButtonCal4_5mA_1.Visible = False
        ButtonCal19_5mA_1.Visible = False
        txtCalSample_1.Text = ""

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
ERROR_TRAP:


        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' Resume Next returns to the statement after the one that raised the error, so the handler
        ' carries on after the message instead of leaving.
        Resume Next

    End Sub

    ''' <summary>
    ''' Puts the editor into a resistance mode spanning 10 to 10000 ohms. It reveals the four
    ''' input-point buttons and writes the result to the device. DefaultToEditor runs first so the
    ''' values set below override the defaults.
    ''' </summary>
    Private Sub ButtonCalResistance_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCalResistance.Click
        ButtonCal50R.Visible = True
        ButtonCal500R.Visible = True
        ButtonCal2000R.Visible = True
        ButtonCal10000R.Visible = True
        DefaultToEditor()

        Mode = "PROCESS"
        LBLtITLE.Text = "Resistance"
        TX_CONFIG.config_input_byte(0) = 0
        TX_CONFIG.config_input_byte(3) = 0
        cboRTD.Visible = False
        Mode = "PROCESS"

        TX_CONFIG.title = "Resistance"
        TX_CONFIG.config_input_float(0) = 10
        TX_CONFIG.config_input_float(1) = 10000
        TX_CONFIG.config_input_byte(3) = 0


        txtSignalRangeLow.Text = 10
        txtSignalRangeHigh.Text = 10000
        input_units = "ohms"
        TX_CONFIG.title = "Resistance"
        TX_CONFIG.units = "PV"

        ' in_min and in_max are set slightly outside the 10 to 10000 signal range, at -0.1 and
        ' 10050.
        in_min = -0.1
        in_max = 10050
        ' fp(0) to fp(3) become 10, 10, 10000, 10000, and entries 4 to 43 are zeroed, so no
        ' earlier table values remain.
        TX_CONFIG.fp(0) = 10
        TX_CONFIG.fp(1) = 10
        TX_CONFIG.fp(2) = 10000
        TX_CONFIG.fp(3) = 10000

        For x = 4 To 43
            TX_CONFIG.fp(x) = 0

        Next

        TX_CONFIG.config_output_floats(0) = 10
        TX_CONFIG.config_output_floats(1) = 10000

        ' A NumericUpDown rejects a Value outside Minimum..Maximum, so the limits are widened to
        ' ±1,000,000 before write_TX_config_to_editor runs.
        min_process = -1000000.0
        max_process = 1000000.0


        ' Error-signal and offset controls are hidden because this mode does not use them.
        Labelerrorout.Visible = False
        ErrorOutSignal.Visible = False

        LabelOffset.Visible = False
        SensorOffset.Visible = False

        UpDownOutLow.Minimum = min_process
        UpDownOutLow.Maximum = max_process
        UpDownOutHigh.Minimum = min_process
        UpDownOutHigh.Maximum = max_process
        write_TX_config_to_editor()
        Set_Update()
        ' Calls the write handler directly, with 1 as sender and no event args, so the new
        ' configuration is sent to the device at once.
        ToolStripButtonWrite_Click(1, Nothing)
    End Sub

    Private Sub cmdReadCal_Click(sender As System.Object, e As System.EventArgs) Handles cmdReadCal.Click
        On Error GoTo ERROR_TRAP
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim status As FT_ERRORS
        ' On FT_OK, CALIB's four input points and two output points are shown with three decimals;
        ' on failure the text boxes keep their old contents.
        status = Command_READ_TTx200_CAL(dserial, CALIB)
        If status <> FT_ERRORS.FT_OK Then
            MsgBox("Error reading calibration")
        Else
            textCal50R.Text = Format(CALIB.IN_CAL_DATA(0), "###0.000")
            textCal500R.Text = Format(CALIB.IN_CAL_DATA(1), "###0.000")
            textCal2000R.Text = Format(CALIB.IN_CAL_DATA(2), "###0.000")
            textCal10000R.Text = Format(CALIB.IN_CAL_DATA(3), "###0.000")

            TxtCalData_0_5mA_1.Text = Format(CALIB.OUT_CAL_DATA(0), "###0.000")
            TxtCalData_19_5mA_1.Text = Format(CALIB.OUT_CAL_DATA(1), "##0.000")
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

ERROR_TRAP:


        MsgBox("Error reading calibration")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub



    Private Sub ButtonCal19_5mA_1_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCal19_5mA_1.Click
        On Error GoTo ERROR_TRAP
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor


        ' Accepts 18 to 20 inclusive; for example, 19.48 passes and 20.2 is rejected. As with the
        ' 4.5 mA point, a failed CDbl goes to ERROR_TRAP.
        If (CDbl(txtCalSample_1.Text) < 18) Or (CDbl(txtCalSample_1.Text) > 20) Then
            MsgBox("Cal 19.5mA out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Return
        End If

        Dim status As FT_ERRORS
        status = Command_WRITE_TTx200_19_5MA_CAL(dserial, txtCalSample_1.Text)
        If status <> FT_ERRORS.FT_OK Then
            MsgBox("cal 19.5mA did not work")

        End If
        ButtonCal4_5mA_1.Visible = False
        ButtonCal19_5mA_1.Visible = False
        txtCalSample_1.Text = ""

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
ERROR_TRAP:


        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    Private Sub ButtonCal50R_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCal50R.Click
        On Error GoTo ERROR_TRAP
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' Waits 100 ms before sending the command.
        Sleep(100)
        Dim status As FT_ERRORS

        ' Point index 0 to 3 matches the 50R, 500R, 2000R and 10000R buttons. A button hides on
        ' success, so the visible ones are the points still to do; on failure it stays visible for
        ' a retry.
        status = Command_SELF_CAL_INPUT_POINT(dserial, 0)
        If status <> FT_ERRORS.FT_OK Then
            MsgBox(" Cal 50R did not work due to communication error")
            ButtonCal50R.Visible = True
        Else
            ButtonCal50R.Visible = False
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
ERROR_TRAP:

        MsgBox(" Cal 50R did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub

    Private Sub ButtonCal500R_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCal500R.Click
        On Error GoTo ERROR_TRAP
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Sleep(100)
        Dim status As FT_ERRORS

        ' Same flow as the 50R point, with index 1.
        status = Command_SELF_CAL_INPUT_POINT(dserial, 1)
        If status <> FT_ERRORS.FT_OK Then
            MsgBox(" Cal 500R did not work due to communication error")
            ButtonCal500R.Visible = True
        Else
            ButtonCal500R.Visible = False

        End If


        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
ERROR_TRAP:

        MsgBox(" Cal 500R did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub

    Private Sub ButtonCal2000R_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCal2000R.Click
        On Error GoTo ERROR_TRAP
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Sleep(100)
        Dim status As FT_ERRORS

        ' Same flow as the 50R point, with index 2.
        status = Command_SELF_CAL_INPUT_POINT(dserial, 2)
        If status <> FT_ERRORS.FT_OK Then
            MsgBox(" Cal 2000R did not work due to communication error")
            ButtonCal2000R.Visible = True
        Else
            ButtonCal2000R.Visible = False

        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
ERROR_TRAP:

        MsgBox(" Cal 2000R  did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub

    Private Sub ButtonCal10000R_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCal10000R.Click
        On Error GoTo ERROR_TRAP
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Sleep(100)
        Dim status As FT_ERRORS

        ' Same flow as the 50R point, with index 3.
        status = Command_SELF_CAL_INPUT_POINT(dserial, 3)
        If status <> FT_ERRORS.FT_OK Then
            MsgBox(" Cal 10000R did not work due to communication error")
            ButtonCal10000R.Visible = True

        Else
            ButtonCal10000R.Visible = False

        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
ERROR_TRAP:

        MsgBox(" Cal 10000R did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub

    ''' <summary>
    ''' Loads the editor defaults, clears process data, converts the editor into TX_CONFIG, then
    ''' writes it to the device. A False result from each step means success here. Errors raised
    ''' before the On Error line are not caught by ERROR_TRAP.
    ''' </summary>
    Private Sub ButtonFactoryReset_Click(sender As System.Object, e As System.EventArgs) Handles ButtonFactoryReset.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        txtTagNumber1.Focus()
        DefaultToEditor()
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo ERROR_TRAP
        Dim statusCode As Boolean
        clear_process_data()

        Me.Cursor = Cursors.WaitCursor


        Me.Cursor = Cursors.WaitCursor

        statusCode = write_editor_into_TX_config()

        ' A True result skips the device write and falls through to ERROR_TRAP, the same as a True
        ' result from write_TX_config_to_device.
        If statusCode Then

        Else

            statusCode = write_TX_config_to_device()

            If statusCode Then
                GoTo ERROR_TRAP

            Else
                ' On the success path the timer and cursor are restored, and clr_update runs
                ' instead of Set_Update.
                Timer1.Enabled = True
                Me.Cursor = Cursors.Default
                clr_update()
                Return
            End If

        End If


ERROR_TRAP:


        MsgBox("error loading data")
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        ' Set_Update marks the configuration as changed after a failed reset.
        Set_Update()
        Me.Cursor = Cursors.Default

        Exit Sub



    End Sub

    Private Sub ToolStripButton1_MouseEnter(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1.MouseEnter
        ' Hover swaps to the red image; MouseLeave restores the plain one.
        ToolStripButton1.Image = My.Resources.power26_red
    End Sub

    Private Sub ToolStripButton1_MouseLeave(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1.MouseLeave
        ToolStripButton1.Image = My.Resources.power26
    End Sub

    ''' <summary>
    ''' Toggling on each tick at the 200 ms interval alternates the two images, giving one full
    ''' blink every 400 ms.
    ''' </summary>
    Private Sub Timer2_Tick(sender As System.Object, e As System.EventArgs) Handles Timer2.Tick
        If writeicon = True Then
            ToolStripButtonWrite.Image = My.Resources.download61_blue
        Else
            ToolStripButtonWrite.Image = My.Resources.download61_blue_no_arrow
        End If
        writeicon = Not writeicon
    End Sub

    Private Sub ToolStripButtonWrite_MouseEnter(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonWrite.MouseEnter
        Timer2.Enabled = True
        Timer2.Interval = 200
    End Sub

    Private Sub ToolStripButtonWrite_MouseLeave(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonWrite.MouseLeave
        ' Stopping the timer can leave either image, so the plain one is set explicitly.
        Timer2.Enabled = False
        ToolStripButtonWrite.Image = My.Resources.download61
    End Sub

    ''' <summary>
    ''' Same blink pattern as Timer2, applied to the read button.
    ''' </summary>
    Private Sub Timer3_Tick(sender As System.Object, e As System.EventArgs) Handles Timer3.Tick
        If readicon = True Then
            ToolStripButtonRead.Image = My.Resources.upload36_blue_no_arrow
        Else
            ToolStripButtonRead.Image = My.Resources.upload36
        End If
        readicon = Not readicon
    End Sub



    Private Sub ToolStripButtonRead_MouseEnter(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonRead.MouseEnter
        Timer3.Enabled = True
        Timer3.Interval = 200
    End Sub

    Private Sub ToolStripButtonRead_MouseLeave(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonRead.MouseLeave
        ' Restores the static upload image regardless of the toggle state.
        Timer3.Enabled = False
        ToolStripButtonRead.Image = My.Resources.upload36
    End Sub

    ''' <summary>
    ''' Same toggle pattern for the scan button, alternating the red and no-circle record images.
    ''' </summary>
    Private Sub Timer4_Tick(sender As System.Object, e As System.EventArgs) Handles Timer4.Tick
        If recordicon = True Then
            ToolStripButtonScan.Image = My.Resources.record8red
        Else
            ToolStripButtonScan.Image = My.Resources.record8withoutcircle
        End If
        recordicon = Not recordicon
    End Sub

    Private Sub ToolStripButtonScan_MouseEnter(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonScan.MouseEnter
        ' Hovering the scan button sets a static red image rather than starting Timer4.
        ToolStripButtonScan.Image = My.Resources.record8red
    End Sub

    Private Sub ToolStripButtonScan_MouseLeave(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonScan.MouseLeave
        ToolStripButtonScan.Image = My.Resources.record8
    End Sub

    Private Sub ButtonScreen_MouseEnter(sender As System.Object, e As System.EventArgs) Handles ButtonScreen.MouseEnter
        ButtonScreen.Image = My.Resources.player4_green
    End Sub

    Private Sub ButtonScreen_MouseLeave(sender As System.Object, e As System.EventArgs) Handles ButtonScreen.MouseLeave
        ButtonScreen.Image = My.Resources.player4
    End Sub

    Private Sub ToolStripButton1WorkingSave_MouseEnter(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseEnter
        ToolStripButton1WorkingSave.ForeColor = Color.Blue
    End Sub



    Private Sub ToolStripButton1WorkingSave_MouseLeave(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseLeave
        ToolStripButton1WorkingSave.ForeColor = Color.Black
    End Sub



    Private Sub ToolStripButton1WorkingLoad_MouseEnter(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseEnter
        ' The colour changes only when it is black, so a different colour set elsewhere is left
        ' alone; MouseLeave only reverts blue.
        If ToolStripButton1WorkingLoad.ForeColor = Color.Black Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Blue
        Else
        End If
    End Sub

    Private Sub ToolStripButton1WorkingLoad_MouseLeave(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseLeave
        If ToolStripButton1WorkingLoad.ForeColor = Color.Blue Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Black
        Else
        End If
    End Sub

    Private Sub Help_MouseEnter(sender As System.Object, e As System.EventArgs) Handles Help.MouseEnter
        Help.Image = My.Resources.question3blue
    End Sub

    Private Sub Help_MouseLeave(sender As System.Object, e As System.EventArgs) Handles Help.MouseLeave
        Help.Image = My.Resources.question3
    End Sub

    Private Sub READPROCESS_MouseEnter(sender As System.Object, e As System.EventArgs) Handles READPROCESS.MouseEnter
        READPROCESS.Image = My.Resources.teacherreading_red
    End Sub

    Private Sub READPROCESS_MouseLeave(sender As System.Object, e As System.EventArgs) Handles READPROCESS.MouseLeave
        READPROCESS.Image = My.Resources.teacherreading
    End Sub

    ''' <summary>
    ''' Alternates two rotations of the sync image to make the Warning icon blink.
    ''' </summary>
    Private Sub Timer5_Tick(sender As System.Object, e As System.EventArgs) Handles Timer5.Tick
        If sync = True Then
            Warning.Image = My.Resources.synchronization5_red
        Else
            Warning.Image = My.Resources.synchronization5_red_90
        End If
        sync = Not sync
    End Sub

    Private Sub Warning_VisibleChanged(sender As System.Object, e As System.EventArgs) Handles Warning.VisibleChanged
        ' VisibleChanged fires whether Warning is shown or hidden, and either way Timer5 is
        ' started with a 200 ms interval.
        Timer5.Interval = 200
        Timer5.Enabled = True
    End Sub

    Private Sub ToolStripButtonFileSave_MouseEnter(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonFileSave.MouseEnter
        ToolStripButtonFileSave.Image = My.Resources.floppy1_blue
    End Sub

    Private Sub ToolStripButtonFileSave_MouseLeave(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonFileSave.MouseLeave
        ToolStripButtonFileSave.Image = My.Resources.floppy1
    End Sub

    Private Sub Print_doc_MouseEnter(sender As System.Object, e As System.EventArgs) Handles Print_doc.MouseEnter
        Print_doc.Image = My.Resources.printer11_blue
    End Sub

    Private Sub Print_doc_MouseLeave(sender As System.Object, e As System.EventArgs) Handles Print_doc.MouseLeave
        Print_doc.Image = My.Resources.printer11
    End Sub

    Private Sub lblCh1PerOut_Click(sender As System.Object, e As System.EventArgs) Handles lblCh1PerOut.Click

    End Sub
End Class
