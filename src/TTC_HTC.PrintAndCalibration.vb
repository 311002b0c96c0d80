' Builds the one-page printed configuration report for the transmitter and drives the printer and
' calibration panels on the TTC_HTC form. Every device command here follows the same pattern:
' Timer1 is stopped and a wait cursor shown, the command is sent over dserial and its FT_ERRORS
' status checked, then Timer1 and the cursor are restored on every exit path, including the error
' handler. The output calibration needs a fixed order: press a preset button, measure the loop,
' type the reading into txtCalSample_1, then press the matching calibration button that the preset
' revealed. The remaining handlers only swap toolbar images or colours on hover, and three timers
' blink icons at 200 ms.
Imports System.Drawing.Printing
Imports SysaRex.d2xx
Imports SysaRex.Globals

Partial Public Class TTC_HTC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws the whole report onto one page; e.HasMorePages is never set, so printing ends after
    ''' this page. Labels sit at x=100 and values at x=400, with rows 30 units apart.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage


        'to get the actualised info of the configuration
        write_editor_into_TX_config()

        'font style for printing
        Dim printFont As New Font("Times New Roman", 14, FontStyle.Bold)
        ' The 12 pt font is used only for the INPUT and OUTPUT section headings; the 14 pt font is
        ' used for every other line.
        Dim printFont1 As New Font("Times New Roman", 12, FontStyle.Bold)

        'Draw Text in the first page using the font and brush you created and an X and Y Location:
        e.Graphics.DrawString("GENERAL", printFont, Brushes.Black, 100, 40)
        e.Graphics.DrawString("Transmitter Model", printFont, Brushes.Black, 100, 70)
        ' TTC200_MODEL comes from the imported globals rather than from the form.
        e.Graphics.DrawString(TTC200_MODEL, printFont, Brushes.Black, 400, 70)

        e.Graphics.DrawString("Assembly Number", printFont, Brushes.Black, 100, 100)
        ' The assembly number printed is whatever is in txtTagNumber1 at the moment of printing.
        e.Graphics.DrawString(txtTagNumber1.Text, printFont, Brushes.Black, 400, 100)
        e.Graphics.DrawString("Date - Time", printFont, Brushes.Black, 100, 130)
        ' The timestamp is the time of printing, in the machine's current culture format.
        e.Graphics.DrawString(CStr(Date.Now), printFont, Brushes.Black, 400, 130)

        e.Graphics.DrawString("INPUT", printFont1, Brushes.Black, 100, 200)
        e.Graphics.DrawString("Type", printFont, Brushes.Black, 100, 230)
        ' TX_CONFIG has just been refreshed from the editor at the top of this method, so the type
        ' and the values below match what is on screen.
        e.Graphics.DrawString(TX_CONFIG.title, printFont, Brushes.Black, 400, 230)


        e.Graphics.DrawString("Full Range", printFont, Brushes.Black, 100, 260)
        ' With format "###0.0", the range bounds show one decimal: for example, 12.34 prints as
        ' "12.3", and 0.04 prints as "0.0" because of the 0 before the point.
        e.Graphics.DrawString(Format(TX_CONFIG.config_input_float(2), "###0.0") & " to " & Format(TX_CONFIG.config_input_float(3), "###0.0") & " °C", printFont, Brushes.Black, 400, 260)

        e.Graphics.DrawString("Filter", printFont, Brushes.Black, 100, 290)
        ' When config_output_int(2) equals 1, the filter is printed as 0 whatever the stored byte
        ' holds.
        If TX_CONFIG.config_output_int(2) = 1 Then
            e.Graphics.DrawString(CStr(0), printFont, Brushes.Black, 400, 290)
        Else
            ' Otherwise the stored filter byte is divided by 4; for example, a byte of 10 prints
            ' as 2.5.
            e.Graphics.DrawString(CStr(TX_CONFIG.config_input_byte(2) / 4), printFont, Brushes.Black, 400, 290)
        End If

        e.Graphics.DrawString("Units", printFont, Brushes.Black, 100, 320)
        ' Units are always printed as °C here, regardless of the input type shown above.
        e.Graphics.DrawString("°C", printFont, Brushes.Black, 400, 320)

        e.Graphics.DrawString("Sensor Offset", printFont, Brushes.Black, 100, 350)
        ' The sensor offset is read from slot 3 of the output float array, not from the input
        ' arrays.
        e.Graphics.DrawString(Format(TX_CONFIG.config_output_floats(3), "###0.0") & " °C", printFont, Brushes.Black, 400, 350)

        e.Graphics.DrawString("OUTPUT", printFont1, Brushes.Black, 100, 430)
        e.Graphics.DrawString("Type", printFont, Brushes.Black, 100, 460)
        e.Graphics.DrawString("Two wire (4 to 20) mA", printFont, Brushes.Black, 400, 460)


        e.Graphics.DrawString("Low range (4 mA)", printFont, Brushes.Black, 100, 490)
        ' Slots 0, 1 and 2 of config_output_floats hold the 4 mA value, the 20 mA value and the
        ' error signal, in that order.
        e.Graphics.DrawString(Format(TX_CONFIG.config_output_floats(0), "###0.0") & " °C", printFont, Brushes.Black, 400, 490)
        e.Graphics.DrawString("High range (20 mA)", printFont, Brushes.Black, 100, 520)
        e.Graphics.DrawString(Format(TX_CONFIG.config_output_floats(1), "###0.0") & " °C", printFont, Brushes.Black, 400, 520)
        e.Graphics.DrawString("Error Signal", printFont, Brushes.Black, 100, 550)
        e.Graphics.DrawString(Format(TX_CONFIG.config_output_floats(2), "###0.0") & " mA", printFont, Brushes.Black, 400, 550)

        ' The fonts are released only at the end, after every DrawString call has used them.
        printFont.Dispose()
        printFont1.Dispose()

    End Sub

    ''' <summary>
    ''' Opens the printer panel and fills the list, then immediately applies whatever entry ListBox1
    ''' has selected at that point.
    ''' </summary>
    Private Sub SetPrinter_Click(sender As System.Object, e As System.EventArgs) Handles SetPrinter.Click
        panelPrinterList.Visible = True
        ListAvailablePrinters()

        'set default printer
        If Not SetDefaultSystemPrinter3(CStr(ListBox1.SelectedItem)) = True Then
            ' The error is only reported; the panel stays open so another printer can be chosen.
            MessageBox.Show("Error occured will trying to set the default printer!")
        End If

    End Sub

    ''' <summary>
    ''' Print() raises PrintDocument1.PrintPage, so the report content always comes from
    ''' PrintDocument1_PrintPage above.
    ''' </summary>
    Private Sub SendToPrinter_Click(sender As System.Object, e As System.EventArgs) Handles SendToPrinter.Click
        'printer properties

        PrintDocument1.PrinterSettings.Copies = 1

        PrintDocument1.Print()
    End Sub

    ''' <summary>
    ''' Confirms the selected printer and closes the panel whether or not setting it succeeded.
    ''' </summary>
    Private Sub SetdefaultPrinter_Click(sender As System.Object, e As System.EventArgs) Handles SetdefaultPrinter.Click

        'set default printer
        If Not SetDefaultSystemPrinter3(CStr(ListBox1.SelectedItem)) = True Then
            MessageBox.Show("Error occured will trying to set the default printer!")
        End If

        panelPrinterList.Visible = False
    End Sub


    ''' <summary>
    ''' Only toggles the calibration panel; no device command is sent until one of its buttons is
    ''' pressed.
    ''' </summary>
    Private Sub Calibration_Click(sender As System.Object, e As System.EventArgs) Handles Calibration.Click
        PanelCal.Visible = True
    End Sub

    Private Sub ExitCal_Click(sender As System.Object, e As System.EventArgs) Handles ExitCal.Click
        PanelCal.Visible = False
        'end of entering in calibration mode
    End Sub

    ''' <summary>
    ''' Reads the stored calibration from the device into CALIB and shows it with three decimals in
    ''' the four text boxes.
    ''' </summary>
    Private Sub cmdReadCal_Click(sender As System.Object, e As System.EventArgs) Handles cmdReadCal.Click
        On Error GoTo ErrorHandler

        ' Timer1 stays off for the whole exchange, so its ticks cannot interleave with this device
        ' command.
        Timer1.Enabled = False
        Dim ftStatus As FT_ERRORS
        Me.Cursor = Cursors.WaitCursor

        ' The text boxes are filled only when the status is FT_OK; on failure they keep their
        ' previous contents.
        ftStatus = Command_READ_TTx200_CAL(dserial, CALIB)
        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("Error reading calibration")
        Else
            txtCal0mV.Text = Format(CALIB.IN_CAL_DATA(0), "###0.000")
            txtCal200mV.Text = Format(CALIB.IN_CAL_DATA(1), "###0.000")
            TxtCalData_0_5mA_1.Text = Format(CALIB.OUT_CAL_DATA(0), "###0.000")
            ' Entries 0 and 1 of IN_CAL_DATA feed the two input boxes, and entries 0 and 1 of
            ' OUT_CAL_DATA feed the two output boxes.
            TxtCalData_19_5mA_1.Text = Format(CALIB.OUT_CAL_DATA(1), "##0.000")
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub
' Reached on any runtime error after On Error; it restores the timer and cursor just like the
' normal path.
ErrorHandler:
        ' Error-handling routine.
        MsgBox("Error reading calibration")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' Exit Sub ends the routine here, so a thrown error skips the rest of the routine.
        Exit Sub

    End Sub


    ''' <summary>
    ''' Resets the configuration to defaults and sends it to the device. Order matters: defaults go
    ''' into the editor first, then the editor is written into TX_CONFIG, and only then is TX_CONFIG
    ''' written to the device.
    ''' </summary>
    Private Sub ButtonFactoryReset_Click(sender As System.Object, e As System.EventArgs) Handles ButtonFactoryReset.Click
        Dim error_found As Boolean
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        ' Focus is moved to the tag box before the editor is rewritten by DefaultToEditor.
        txtTagNumber1.Focus()

        DefaultToEditor()

        ' the below procedure uses the editor ( reads then writes into the tx_config file)
        Me.Cursor = Cursors.WaitCursor
        ' The error handler is armed only after DefaultToEditor, so a runtime error in that call
        ' is not caught by this routine's handler.
        On Error GoTo ErrorHandler

        clear_process_data()

        Me.Cursor = Cursors.WaitCursor
        Me.Cursor = Cursors.WaitCursor

        ' Both write helpers return True on failure; each failure jumps to the same handler, and
        ' the device write is skipped if the editor write failed.
        error_found = write_editor_into_TX_config()
        'write_editor_into_TX_config changes the contents of tx_config

        If error_found = True Then GoTo ErrorHandler

        error_found = write_TX_config_to_device()

        'write_TX_config_to_device changes the contents of the device
        If error_found = True Then GoTo ErrorHandler


        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' clr_update runs only on full success; the error path calls Set_Update instead.
        clr_update()

        Exit Sub


' The handler has no Exit Sub, so it simply falls through to End Sub after restoring the timer and
' cursor.
ErrorHandler:
        ' Error-handling routine.

        MsgBox("error loading data")
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True

        Set_Update()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Drives the output to a fixed preset before the 4.5 mA point is measured. The shared sample
    ''' box is cleared so that a stale reading cannot be submitted.
    ''' </summary>
    Private Sub ButtonPreset4_5mA_1_Click(sender As System.Object, e As System.EventArgs) Handles ButtonPreset4_5mA_1.Click
        Dim preset As Single
        Dim ftStatus As FT_ERRORS

        On Error GoTo ErrorHandler

        'reset the value at 0 to save the entered value
        txtCalSample_1.Text = ""


        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        ' The preset is sent as the raw value 12738, not in mA.
        preset = 12738

        ftStatus = Command_PRESET_OUTPUT(dserial, preset)
        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("preset 4.5mA  did not work due to communication error")
        Else
            ' The 4.5 mA calibration button appears only after a successful preset, which enforces
            ' the preset-before-calibrate order.
            ButtonCal4_5mA_1.Visible = True
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
ErrorHandler:
        ' Error-handling routine.
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

    End Sub

    ''' <summary>
    ''' This is the same sequence as the 4.5 mA preset, but with the raw value 55200, and it reveals
    ''' the 19.5 mA calibration button.
    ''' </summary>
    Private Sub ButtonPreset19_5mA_1_Click(sender As System.Object, e As System.EventArgs) Handles ButtonPreset19_5mA_1.Click
        Dim preset As Single
        Dim ftStatus As FT_ERRORS

        On Error GoTo ErrorHandler

        'reset the value at 0 to save the entered value
        txtCalSample_1.Text = ""

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        preset = 55200

        ftStatus = Command_PRESET_OUTPUT(dserial, preset)
        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("preset 19.5mA  did not work due to communication error")
        Else
            ButtonCal19_5mA_1.Visible = True
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
ErrorHandler:
        ' Error-handling routine.
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub

    ''' <summary>
    ''' Asks the device to calibrate its input point 0 itself. The 100 ms pause comes before the
    ''' command.
    ''' </summary>
    Private Sub ButtonCal0mV_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCal0mV.Click
        Dim ftStatus As FT_ERRORS
        On Error GoTo ErrorHandler

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Sleep(100)
        ftStatus = Command_SELF_CAL_INPUT_POINT(dserial, 0)

        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox(" Cal 0mV did not work due to communication error")
            ButtonCal0mV.Visible = True
        Else
            ' The button is hidden on success, so each point is done once per mV setup; after a
            ' communication failure it stays visible for a retry.
            ButtonCal0mV.Visible = False
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
ErrorHandler:
        ' Error-handling routine.
        MsgBox(" Cal 0 mV did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub


    ''' <summary>
    ''' Sends the operator's measured reading for the 19.5 mA point. The reading must lie between 18
    ''' and 20 inclusive, so for example 19.47 is sent and 20.1 is rejected without any device call.
    ''' </summary>
    Private Sub ButtonCal19_5mA_1_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCal19_5mA_1.Click
        Dim ftStatus As FT_ERRORS
        On Error GoTo ErrorHandler
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        ' CDbl throws on a blank or non-numeric box, and that error goes to the handler below.
        If (CDbl(txtCalSample_1.Text) < 18 Or CDbl(txtCalSample_1.Text) > 20) Then
            MsgBox("Cal 19.5mA out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If


        ftStatus = Command_WRITE_TTx200_19_5MA_CAL(dserial, CSng(txtCalSample_1.Text))
        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("cal 19.5mA did not work")
        End If
        ' Both calibration buttons are hidden, and the box is cleared even when the write failed,
        ' so every new point needs a fresh preset.
        ButtonCal4_5mA_1.Visible = False
        ButtonCal19_5mA_1.Visible = False

        'reset the value at 0 to save the entered value
        txtCalSample_1.Text = ""


        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
ErrorHandler:
        ' Error-handling routine.
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' Resume Next returns execution to the statement after the one that raised the error,
        ' instead of leaving the routine as the other handlers in this file do.
        Resume Next                     ' Resume execution at same line
    End Sub

    ''' <summary>
    ''' This mirrors the 19.5 mA handler, but the accepted range is 3.8 to 5 inclusive; for example,
    ''' 4.52 is sent and 3.7 is rejected.
    ''' </summary>
    Private Sub ButtonCal4_5mA_1_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCal4_5mA_1.Click
        Dim ftStatus As FT_ERRORS
        On Error GoTo ErrorHandler
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor


        If (CDbl(txtCalSample_1.Text) < 3.8 Or CDbl(txtCalSample_1.Text) > 5) Then
            MsgBox("Cal 4.5 mA out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ftStatus = Command_WRITE_TTx200_4_5MA_CAL(dserial, CSng(txtCalSample_1.Text))
        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("cal 4.5 mA did not work")
        End If
        ButtonCal4_5mA_1.Visible = False
        ButtonCal19_5mA_1.Visible = False

        'reset the value at 0 to save the entered value
        txtCalSample_1.Text = ""

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
ErrorHandler:
        ' Error-handling routine.
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next                     ' Resume execution at same line
    End Sub

    ''' <summary>
    ''' Prepares the device for the input mV calibration. It shows both self-calibration buttons,
    ''' loads the defaults, overwrites TX_CONFIG with an mV setup, copies it back into the editor
    ''' and then runs the write-toolbar handler as if it had been clicked.
    ''' </summary>
    Private Sub ButtonCalmV_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCalmV.Click

        ButtonCal0mV.Visible = True
        ButtonCal50mV.Visible = True

        'calculate and transform the data format of the inputs and outputs
        DefaultToEditor()

        Mode = "PROCESS"
        LBLtITLE.Text = "mV"

        ' Input byte 3 is set to 3 here and again below; input byte 0 becomes 0.
        TX_CONFIG.config_input_byte(0) = 0
        TX_CONFIG.config_input_byte(3) = 3
        cboTC.Visible = False

        Mode = "PROCESS"
        TX_CONFIG.title = "mV"


        ' The input span is -105 to 205, and it is also mirrored into the first four linearisation
        ' points.
        TX_CONFIG.config_input_float(0) = -105
        TX_CONFIG.config_input_float(1) = 205
        TX_CONFIG.config_input_byte(3) = 3


        txtSignalRangeLow.Text = CStr(-105)
        txtSignalRangeLow.Text = CStr(205.0)

        input_units = "mV"
        TX_CONFIG.title = "mV "

        TX_CONFIG.units = "PV"

        in_min = -0.1D
        in_max = 10050


        'these are values which is used in the linearisation curve of the input
        TX_CONFIG.fp(0) = -105
        TX_CONFIG.fp(1) = -105
        TX_CONFIG.fp(2) = 205
        TX_CONFIG.fp(3) = 205

        'min max for the output linearsation curve
        For io As Integer = 4 To 43 Step 1
            TX_CONFIG.fp(io) = 0
        Next

        ' The output is scaled from -100 at the low end to 200 at the high end.
        TX_CONFIG.config_output_floats(0) = -100
        TX_CONFIG.config_output_floats(1) = 200

        ' The ±1000000 limits are applied to both output up-down controls, so the entered values
        ' are effectively unbounded while in this mode.
        min_process = -1000000
        max_process = 1000000

        ' The error-signal and offset controls are hidden because this mV setup does not use them.
        Labelerrorout.Visible = False
        ErrorOutSignal.Visible = False
        LabelOffset.Visible = False
        SensorOffset.Visible = False

        UpDownOutLow.Minimum = min_process
        UpDownOutLow.Maximum = max_process
        UpDownOutHigh.Minimum = min_process
        UpDownOutHigh.Maximum = max_process
        Warning.Text = "UPDATE DEVICE"
        ' The editor must be refreshed from TX_CONFIG before the write handler runs, because the
        ' values above exist only in TX_CONFIG until this call.
        write_TX_config_to_editor()

        ToolStripButtonWrite_Click(1, Nothing)
    End Sub

    ''' <summary>
    ''' This is the second self-calibration point: index 1, with the same pause, status check and
    ''' button hiding as the 0 mV point.
    ''' </summary>
    Private Sub ButtonCal50mV_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCal50mV.Click
        Dim ftStatus As FT_ERRORS

        On Error GoTo ErrorHandler

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Sleep(100)
        ftStatus = Command_SELF_CAL_INPUT_POINT(dserial, 1)
        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox(" Cal 50mV did not work due to communication error")
            ButtonCal50mV.Visible = True
        Else
            ButtonCal50mV.Visible = False
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
ErrorHandler:
        ' Error-handling routine.
        MsgBox(" Cal 50 mV did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub

    Private Sub ToolStripButton1_MouseEnter(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1.MouseEnter
        ' The power button shows a red icon only while the pointer is over it.
        ToolStripButton1.Image = My.Resources.Resources.power26_red
    End Sub

    Private Sub ToolStripButton1_MouseLeave(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1.MouseLeave
        ToolStripButton1.Image = My.Resources.Resources.power26
    End Sub

    ''' <summary>
    ''' Each tick swaps between the two blue write icons, so the write button blinks at the timer's
    ''' interval.
    ''' </summary>
    Private Sub Timer2_Tick(sender As System.Object, e As System.EventArgs) Handles Timer2.Tick
        If writeicon = True Then
            ToolStripButtonWrite.Image = My.Resources.Resources.download61_blue
        Else : ToolStripButtonWrite.Image = My.Resources.Resources.download61_blue_no_arrow
        End If
        writeicon = Not writeicon
    End Sub


    Private Sub ToolStripButtonWrite_MouseEnter(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonWrite.MouseEnter

        ' Blinking starts on hover at a 200 ms interval.
        Timer2.Enabled = True
        Timer2.Interval = 200
    End Sub

    Private Sub ToolStripButtonWrite_MouseLeave(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonWrite.MouseLeave
        ' Leaving the button stops the blink and restores a third, plain image rather than either
        ' blink frame.
        Timer2.Enabled = False
        ToolStripButtonWrite.Image = My.Resources.Resources.download61
    End Sub


    ''' <summary>
    ''' Alternates the read icon between its no-arrow frame and its plain frame on each tick.
    ''' </summary>
    Private Sub Timer3_Tick(sender As System.Object, e As System.EventArgs) Handles Timer3.Tick
        If readicon = True Then
            ToolStripButtonRead.Image = My.Resources.Resources.upload36_blue_no_arrow
        Else : ToolStripButtonRead.Image = My.Resources.Resources.upload36
        End If
        readicon = Not readicon
    End Sub

    Private Sub ToolStripButtonRead_MouseEnter(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonRead.MouseEnter

        ' The read button blinks at a 200 ms interval only while the pointer is over it.
        Timer3.Enabled = True
        Timer3.Interval = 200
    End Sub

    Private Sub ToolStripButtonRead_MouseLeave(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonRead.MouseLeave
        Timer3.Enabled = False
        ToolStripButtonRead.Image = My.Resources.Resources.upload36
    End Sub

    ''' <summary>
    ''' Alternates the scan icon between its red frame and its no-circle frame on each tick of
    ''' Timer4.
    ''' </summary>
    Private Sub Timer4_Tick(sender As System.Object, e As System.EventArgs) Handles Timer4.Tick
        If recordicon = True Then
            ToolStripButtonScan.Image = My.Resources.Resources.record8red
        Else : ToolStripButtonScan.Image = My.Resources.Resources.record8withoutcircle
        End If
        recordicon = Not recordicon

    End Sub

    Private Sub ToolStripButtonScan_MouseEnter(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonScan.MouseEnter
        ' The scan button switches to the red record icon on hover, with no blinking from this
        ' handler.
        ToolStripButtonScan.Image = My.Resources.Resources.record8red

    End Sub

    Private Sub ToolStripButtonScan_MouseLeave(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonScan.MouseLeave
        ToolStripButtonScan.Image = My.Resources.Resources.record8
    End Sub


    Private Sub ButtonScreen_MouseEnter(sender As System.Object, e As System.EventArgs) Handles ButtonScreen.MouseEnter
        ' The screen button shows a green icon only while the pointer is over it.
        ButtonScreen.Image = My.Resources.Resources.player4_green

    End Sub

    Private Sub ButtonScreen_MouseLeave(sender As System.Object, e As System.EventArgs) Handles ButtonScreen.MouseLeave
        ButtonScreen.Image = My.Resources.Resources.player4

    End Sub


    Private Sub ToolStripButton1WorkingSave_MouseEnter(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseEnter
        ' The working-save button is blue while hovered and black otherwise.
        ToolStripButton1WorkingSave.ForeColor = Color.Blue
    End Sub


    Private Sub ToolStripButton1WorkingSave_MouseLeave(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseLeave
        ToolStripButton1WorkingSave.ForeColor = Color.Black

    End Sub


    Private Sub ToolStripButton1WorkingLoad_MouseEnter(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseEnter
        ' The colour changes only from black to blue, so any other colour set elsewhere is left
        ' untouched by hovering.
        If ToolStripButton1WorkingLoad.ForeColor = Color.Black Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Blue
        Else
        End If

    End Sub

    Private Sub ToolStripButton1WorkingLoad_MouseLeave(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseLeave
        ' Likewise, only blue is turned back to black when the pointer leaves.
        If ToolStripButton1WorkingLoad.ForeColor = Color.Blue Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Black
        Else
        End If

    End Sub

    Private Sub Help_MouseEnter(sender As System.Object, e As System.EventArgs) Handles Help.MouseEnter
        ' The help button shows a blue icon while hovered.
        Help.Image = My.Resources.Resources.question3blue
    End Sub

    Private Sub Help_MouseLeave(sender As System.Object, e As System.EventArgs) Handles Help.MouseLeave
        Help.Image = My.Resources.Resources.question3
    End Sub


    Private Sub READPROCESS_MouseEnter(sender As System.Object, e As System.EventArgs) Handles READPROCESS.MouseEnter
        ' The read-process button shows a red icon while hovered.
        READPROCESS.Image = My.Resources.Resources.teacherreading_red

    End Sub

    Private Sub READPROCESS_MouseLeave(sender As System.Object, e As System.EventArgs) Handles READPROCESS.MouseLeave
        READPROCESS.Image = My.Resources.Resources.teacherreading
    End Sub


    ''' <summary>
    ''' Each tick alternates between the two red synchronisation images, which makes the Warning
    ''' icon appear to rotate.
    ''' </summary>
    Private Sub Timer5_Tick(sender As System.Object, e As System.EventArgs) Handles Timer5.Tick
        If sync = True Then
            Warning.Image = My.Resources.Resources.synchronization5_red
        Else : Warning.Image = My.Resources.Resources.synchronization5_red_90
        End If
        sync = Not sync
    End Sub


    ''' <summary>
    ''' Any change in Warning's visibility, whether shown or hidden, sets Timer5 to 200 ms and
    ''' starts it.
    ''' </summary>
    Private Sub Warning_VisibleChanged(sender As System.Object, e As System.EventArgs) Handles Warning.VisibleChanged
        Timer5.Interval = 200
        Timer5.Enabled = True
    End Sub


    Private Sub ToolStripButtonFileSave_MouseEnter(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonFileSave.MouseEnter
        ' The file-save button shows a blue floppy icon while hovered.
        ToolStripButtonFileSave.Image = My.Resources.Resources.floppy1_blue

    End Sub

    Private Sub ToolStripButtonFileSave_MouseLeave(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonFileSave.MouseLeave
        ToolStripButtonFileSave.Image = My.Resources.Resources.floppy1
    End Sub

    Private Sub Print_doc_MouseEnter(sender As System.Object, e As System.EventArgs) Handles Print_doc.MouseEnter
        ' The print button shows a blue printer icon while hovered.
        Print_doc.Image = My.Resources.Resources.printer11_blue

    End Sub


    Private Sub Print_doc_MouseLeave(sender As System.Object, e As System.EventArgs) Handles Print_doc.MouseLeave
        Print_doc.Image = My.Resources.Resources.printer11
    End Sub

End Class
