' Handles the events of the transmitter editor and calibration form. The paired °C and °F spinners
' convert into each other through the shared loading flag, which stops their ValueChanged handlers
' from calling back and forth. The calibration handlers send one device command each through
' USB_LOOP using dserial. Each one switches Timer1 off and sets a wait cursor before the exchange,
' then restores both on every exit path. Set_Update hides the live-calibration buttons and shows
' Warning after any edit, and clr_update shows them again only after a successful write to the
' device. Recording runs Timerscan at ScanRate minutes, while Timer2, Timer3 and Timer4 only swap
' toolbar images.
Imports System.Xml
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Management
Imports System.Security.Permissions

Partial Public Class VALNOTRA206TH
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Calls ToolStripButton1_Click, then reads the live process block and copies PROCESS_DATA(2)
    ''' into the high output spinner so the current reading becomes the upper range value.
    ''' </summary>
    Private Sub cmdCal20mA_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCal20mA.Click
        Dim ftStatus As Globals.FT_ERRORS

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        ' Any runtime error jumps to ErrorLabel. That path restores the timer and cursor but shows
        ' no message.
        On Error GoTo ErrorLabel

        ToolStripButton1_Click(1, Nothing)
        ftStatus = Command_READ_TTx200_PROCESS(dserial, MY_PROCESS_DATA)

        If (ftStatus = Globals.FT_ERRORS.FT_OK) Then

            ' Both comparisons are strict, so a reading exactly on the spinner's Minimum or
            ' Maximum is rejected. For example, with Maximum 480 a reading of 480 shows the
            ' message instead of being copied.
            If (Globals.MY_PROCESS_DATA.PROCESS_DATA(2) < UpDownOutHigh.Maximum And Globals.MY_PROCESS_DATA.PROCESS_DATA(2) > UpDownOutHigh.Minimum) Then
                UpDownOutHigh.Value = Globals.MY_PROCESS_DATA.PROCESS_DATA(2)
            Else
                MessageBox.Show("value outside process range!")
            End If
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default

            Warning.Visible = True
            Exit Sub
        End If

' Reached both on a runtime error and when the read returns a status other than FT_OK. Either way
' the user gets no message, only the Warning label.
ErrorLabel:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Warning.Visible = True

    End Sub

    Private Sub ToolStripButtonHelp_Click(ByVal sender As Object, ByVal e As EventArgs)

        Dim folder As New specialfolder

    End Sub

    ''' <summary>
    ''' Marks the editor as changed and hides the live 4 mA and 20 mA capture buttons and their
    ''' label. The Integer literals convert to Boolean, so 0 means False.
    ''' </summary>
    Private Sub Set_Update()
        Warning.Visible = True
        cmdCal4mA.Enabled = 0
        cmdCal4mA.Visible = 0
        cmdCal20mA.Enabled = 0
        cmdCal20mA.Visible = 0
        labelLiveCal.Visible = False

    End Sub

    ''' <summary>
    ''' Reverses Set_Update. Any nonzero Integer converts to True. It is called after the editor has
    ''' been written to the device without error.
    ''' </summary>
    Private Sub clr_update()
        cmdCal4mA.Enabled = 1
        cmdCal4mA.Visible = 1
        cmdCal20mA.Enabled = 1
        cmdCal20mA.Visible = 1
        labelLiveCal.Visible = True
    End Sub

    ''' <summary>
    ''' Builds the help PDF path under the common application data folder and the supplier name.
    ''' Process.Start then opens the file with whatever program the shell associates with it.
    ''' </summary>
    Private Sub UserGuideToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles UserGuideToolStripMenuItem.Click

        Dim folder As New specialfolder
        Dim Zz As String
        Zz = folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Help\VALNOTRA206TH_Help.pdf"

        Process.Start(Zz)
    End Sub

    ''' <summary>
    ''' Starts recording. ScanRate is in minutes and Timerscan takes milliseconds, so 0.5 becomes
    ''' 30000 ms and 2 becomes 120000 ms. Timer4 makes the scan icon blink until ButtonHalt stops
    ''' it.
    ''' </summary>
    Private Sub ButtonScreen_Click(sender As System.Object, e As System.EventArgs) Handles ButtonScreen.Click

        Timer4.Enabled = True
        EventCount = 0
        lblMonitor.Visible = 1
        lblMonitor.Text = "RECORDING"
        lblMonitor.ForeColor = Color.Red

        ' The interval is set before start_scan is called.
        Timerscan.Interval = Convert.ToInt32(Me.ScanRate.Value * 60000)
        start_scan()

        ToolStripButtonScan.ForeColor = Color.Black

        PanelMonitor.Visible = True
        ButtonHalt.Visible = True
        ButtonScreen.Visible = False
        ButtonHalt.Focus()
    End Sub

    ''' <summary>
    ''' Stops the icon blinking and the scan timer. It puts back the plain record8 image, because
    ''' Timer4 may have stopped on either blink image. Both ButtonHalt and ButtonScreen end up
    ''' hidden.
    ''' </summary>
    Private Sub ButtonHalt_Click(sender As System.Object, e As System.EventArgs) Handles ButtonHalt.Click
        Timer4.Enabled = False
        ToolStripButtonScan.Image = My.Resources.record8
        PanelMonitor.Visible = False
        ButtonHalt.Visible = False
        ButtonScreen.Visible = False
        ButtonScreen.BackColor = Color.LightGray
        Timerscan.Enabled = False
        lblMonitor.Visible = 0
        lblMonitor.Text = ""
        lblMonitor.ForeColor = Color.Black
    End Sub

    Private Sub ScanRate_ValueChanged(sender As System.Object, e As System.EventArgs) Handles ScanRate.ValueChanged
        ' Keeps the scan interval in step with ScanRate while recording. A Windows Forms Timer
        ' rejects an interval below 1 ms, and Convert.ToInt32 throws when the result goes past
        ' Int32.MaxValue.
        Timerscan.Interval = Convert.ToInt32(Me.ScanRate.Value * 60000)
    End Sub

    Private Sub ToolStripButton1_Click_1(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1.Click

        Me.Close()
    End Sub

    Private Sub upDownOut1Low_ValueChanged(ByVal sender As Object, ByVal e As EventArgs)
        Warning.Visible = True
    End Sub

    Private Sub UpDownOut1High_ValueChanged(ByVal sender As Object, ByVal e As EventArgs)
        Warning.Visible = True
    End Sub

    ''' <summary>
    ''' Converts the °F low value to °C, using 0.55555 as an approximation of 5/9. For example, 212
    ''' °F gives 180 × 0.55555 = 99.999 °C. The Decimal Value setter throws if the result falls
    ''' outside the spinner's Minimum or Maximum.
    ''' </summary>
    Private Sub updownlow_degF_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles updownlow_degF.LostFocus
        Set_Update()
        If (loading = False) Then
            ' Setting UpDownOutLow.Value raises its ValueChanged event. With loading True that
            ' handler skips its °C to °F step, so 99.999 is not turned back into 211.998 °F and
            ' the field does not drift.
            loading = True
            UpDownOutLow.Value = ((Convert.ToDouble(updownlow_degF.Value) - 32) * 0.55555)
            loading = False
        End If
    End Sub

    ''' <summary>
    ''' Same conversion as on focus loss, applied on every change. Unlike the LostFocus handler,
    ''' this one does not call Set_Update.
    ''' </summary>
    Private Sub updownlow_degF_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles updownlow_degF.ValueChanged
        If (loading = False) Then
            loading = True
            UpDownOutLow.Value = ((Convert.ToDouble(updownlow_degF.Value) - 32) * 0.55555)
            loading = False
        End If
    End Sub

    ''' <summary>
    ''' °F to °C conversion for the high value, guarded by loading the same way as the low value. It
    ''' also shows Warning.
    ''' </summary>
    Private Sub updownhigh_degF_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles updownhigh_degF.LostFocus
        If (loading = False) Then
            loading = True
            UpDownOutHigh.Value = ((Convert.ToDouble(updownhigh_degF.Value) - 32) * 0.55555)
            loading = False
            Warning.Visible = True

        End If
    End Sub

    Private Sub updownhigh_degF_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles updownhigh_degF.ValueChanged
        If (loading = False) Then
            loading = True
            UpDownOutHigh.Value = ((Convert.ToDouble(updownhigh_degF.Value) - 32) * 0.55555)
            loading = False
            Warning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Asks for a thermistor linearisation XML file, loads it through input_xml, and resets the
    ''' output settings to fixed defaults. The process spinners are then bounded by the loaded
    ''' range.
    ''' </summary>
    Private Sub ChangeSensor_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ChangeSensor.Click

        Dim support_file As New specialfolder
        Dim lin_file As String

        ' With Resume Next, a failing statement is skipped and the handler carries on with
        ' whatever TX_CONFIG holds at that point.
        On Error Resume Next
        lin_file = Nothing

        ' loading stays True while the dialog is open, so no paired-spinner handler converts
        ' values meanwhile. Cancelling clears it again before leaving.
        loading = True
        Me.Cursor = Cursors.WaitCursor
        Welcome.LoadFileDialog.Title = "Open thermistor lin file"
        Welcome.LoadFileDialog.InitialDirectory = support_file.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Extended_Lin\Thermistor_Lin"
        Welcome.LoadFileDialog.Filter = "xml files (*.xml)|*.xml"

        If (Welcome.LoadFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            lin_file = Welcome.LoadFileDialog.FileName
        Else
            MessageBox.Show(" Error loading ")
            loading = False
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        loading = False
        input_xml.get_input_xml(lin_file)

        Mode = "RTD"
        input_units = "ohms"
        ' These input limits are read after get_input_xml, so they take whatever it left in
        ' TX_CONFIG.config_input_float.
        in_min = TX_CONFIG.config_input_float(0)
        in_max = TX_CONFIG.config_input_float(1)
        ' These are the same output defaults that Button1_Click writes. Slot 2 is also the slot
        ' ErrorOutSignal edits.
        TX_CONFIG.config_output_floats(0) = 0
        TX_CONFIG.config_output_floats(1) = 100
        TX_CONFIG.config_output_floats(2) = 21
        TX_CONFIG.config_output_floats(3) = 0
        TX_CONFIG.config_output_floats(4) = 4
        TX_CONFIG.config_output_floats(5) = 20
        TX_CONFIG.config_output_floats(6) = 0
        TX_CONFIG.config_output_floats(7) = 0


        TX_CONFIG.config_output_int(0) = &H0
        TX_CONFIG.config_output_int(1) = &HBE
        TX_CONFIG.config_output_int(2) = &H1
        TX_CONFIG.config_output_int(3) = &H0

        Me.Cursor = Cursors.Default

        deg_F = 0
        min_process = TX_CONFIG.config_input_float(2)
        max_process = TX_CONFIG.config_input_float(3)
        min_process = TX_CONFIG.config_input_float(2)
        max_process = TX_CONFIG.config_input_float(3)

        ' Each °F bound follows F = C × 1.8 + 32, so a range of 0..480 °C gives 32..896 °F.
        ' Narrowing Minimum or Maximum clamps the current Value. That raises ValueChanged while
        ' loading is False, so the paired °F spinner is updated as well.
        UpDownOutLow.Minimum = min_process
        updownlow_degF.Minimum = (Convert.ToDouble(min_process) * 1.8) + 32
        UpDownOutLow.Maximum = max_process
        updownlow_degF.Maximum = (Convert.ToDouble(max_process) * 1.8) + 32

        UpDownOutHigh.Minimum = min_process
        updownhigh_degF.Minimum = (Convert.ToDouble(min_process) * 1.8) + 32
        UpDownOutHigh.Maximum = max_process
        updownhigh_degF.Maximum = (Convert.ToDouble(max_process) * 1.8) + 32

        ' After the editor is refreshed from TX_CONFIG, Set_Update hides the capture buttons until
        ' the new settings are written.
        write_TX_config_to_editor()
        Set_Update()

        Me.Cursor = Cursors.Default
        Labelerrorout.Visible = 1
        ErrorOutSignal.Visible = 1

        Warning.Visible = True
    End Sub
    ''' <summary>
    ''' Blanks the live input, process, output and percent readouts. Factory reset calls it so stale
    ''' readings are not shown against default settings.
    ''' </summary>
    Private Sub clear_process_data()

        lblIn1Signal.Text = ""
        lblCh1Proces.Text = ""
        lblCh1Process_degF.Text = ""
        lblOut1Signal.Text = ""
        lblCh1PerOut.Text = ""
    End Sub

    Private Sub UpDownOutLow_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpDownOutLow.LostFocus
        If (loading = False) Then
            loading = True

            ' °C to °F. For example, 100 °C × 1.8 + 32 gives 212 °F. The loading guard stops the
            ' °F handler from converting back.
            updownlow_degF.Value = (Convert.ToDouble(UpDownOutLow.Value) * 1.8) + 32
            loading = False
        End If
    End Sub

    Private Sub UpDownOutLow_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles UpDownOutLow.ValueChanged
        If (loading = False) Then
            loading = True

            ' Only the ValueChanged path shows Warning. A focus change on its own does not mark
            ' the editor as changed.
            updownlow_degF.Value = (Convert.ToDouble(UpDownOutLow.Value) * 1.8) + 32
            loading = False
            Warning.Visible = True

        End If
    End Sub

    Private Sub UpDownOutHigh_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpDownOutHigh.GotFocus
        ' Copies the editor into TX_CONFIG every time the high spinner gains focus. The Boolean
        ' error result is ignored here.
        write_editor_into_TX_config()

    End Sub

    Private Sub UpDownOutHigh_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpDownOutHigh.LostFocus
        If (loading = False) Then
            loading = True
            updownhigh_degF.Value = (Convert.ToDouble(UpDownOutHigh.Value) * 1.8) + 32
            loading = False
        End If
    End Sub

    Private Sub UpDownOutHigh_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles UpDownOutHigh.ValueChanged
        If (loading = False) Then
            loading = True
            ' Same °C to °F mapping as the low spinner, for example 480 °C gives 896 °F.
            updownhigh_degF.Value = (Convert.ToDouble(UpDownOutHigh.Value) * 1.8) + 32
            loading = False
            Warning.Visible = True

        End If
    End Sub

    Private Sub ErrorOutSignal_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ErrorOutSignal.ValueChanged
        ' Writes the error output value straight into config_output_floats(2), without waiting for
        ' a full editor-to-config copy. That is the slot the defaults set to 21.
        TX_CONFIG.config_output_floats(2) = ErrorOutSignal.Value
        Set_Update()
        Warning.Visible = True
    End Sub

    Private Sub Calibration_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Calibration.Click
        PanelCal.Visible = True

    End Sub

    Private Sub ExitCal_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExitCal.Click
        PanelCal.Visible = 0

    End Sub

    ''' <summary>
    ''' Although named 0_5, this is wired to ButtonPreset4_5mA_1. It sends the fixed raw value 5875
    ''' through Command_PRESET_OUTPUT. On FT_OK it shows ButtonCal4_5mA_1 so the user can enter the
    ''' current they measured.
    ''' </summary>
    Private Sub ButtonPreset0_5mA_1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonPreset4_5mA_1.Click

        On Error GoTo errorlabel
        ' Clears any old sample first, so a reading typed for the other calibration point is not
        ' reused.
        txtCalSample_1.Text = ""
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        Dim ftStatus As Globals.FT_ERRORS
        Dim lValue As Single

        lValue = 5875

        ftStatus = USB_LOOP.Command_PRESET_OUTPUT(dserial, lValue)
        If (ftStatus <> Globals.FT_ERRORS.FT_OK) Then
            MsgBox("preset 4.5mA  did not work due to communication error")
        Else
            ButtonCal4_5mA_1.Visible = 1
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

' Resume Next continues at the statement after the one that failed. The statements that follow it
' in the handler still run.
errorlabel:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next

    End Sub

    ''' <summary>
    ''' Same sequence as the lower preset but with the raw value 29370. On success it shows
    ''' ButtonCal19_5mA_1.
    ''' </summary>
    Private Sub ButtonPreset19_5mA_1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonPreset19_5mA_1.Click

        On Error GoTo errorlabel
        txtCalSample_1.Text = ""
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        Dim ftStatus As Globals.FT_ERRORS
        Dim lValue As Single
        lValue = 29370
        ftStatus = USB_LOOP.Command_PRESET_OUTPUT(dserial, lValue)
        If (ftStatus <> Globals.FT_ERRORS.FT_OK) Then
            MsgBox("preset 19.5mA  did not work due to communication error")
        Else
            ButtonCal19_5mA_1.Visible = 1
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

errorlabel:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Wired to ButtonCal4_5mA_1. It accepts the meter reading typed into txtCalSample_1 only when
    ''' it is between 3.8 and 4.2 inclusive. For example, 4.05 is sent and 4.3 is refused.
    ''' </summary>
    Private Sub ButtonCal0_5mA_1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonCal4_5mA_1.Click

        On Error GoTo errorlabel

        Dim ftStatus As Globals.FT_ERRORS
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor


        ' CDbl throws on empty or non-numeric text, which sends control to errorlabel.
        If (CDbl(txtCalSample_1.Text) < 3.8 Or CDbl(txtCalSample_1.Text) > 4.2) Then
            MsgBox("Cal 4.5 mA out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ftStatus = USB_LOOP.Command_WRITE_TTx200_4_5MA_CAL(Globals.dserial, CSng(txtCalSample_1.Text))
        If (ftStatus <> Globals.FT_ERRORS.FT_OK) Then
            MsgBox("cal 4.5 mA did not work")
        End If
        ' Both capture buttons are hidden whether or not the write succeeded. Another calibration
        ' therefore needs a fresh preset first.
        ButtonCal4_5mA_1.Visible = 0
        ButtonCal19_5mA_1.Visible = 0
        txtCalSample_1.Text = ""
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

errorlabel:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Reads the stored calibration block into CALIB and shows two input values and two output
    ''' values to three decimals. For example, 12.3456 is shown as "12.346".
    ''' </summary>
    Private Sub cmdReadCal_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdReadCal.Click
        Dim ftStatus As Globals.FT_ERRORS

        On Error GoTo errorlabel

        Timer1.Enabled = 0
        Me.Cursor = Cursors.WaitCursor

        ftStatus = USB_LOOP.Command_READ_TTx200_CAL(dserial, CALIB)
        If (ftStatus <> Globals.FT_ERRORS.FT_OK) Then
            MsgBox("Error reading calibration")
        Else
            textCal50R.Text = Format(CALIB.IN_CAL_DATA(0), "###0.000")
            textCal500R.Text = Format(CALIB.IN_CAL_DATA(1), "###0.000")
            TxtCalData_0_5mA_1.Text = Format(CALIB.OUT_CAL_DATA(0), "###0.000")
            TxtCalData_19_5mA_1.Text = Format(CALIB.OUT_CAL_DATA(1), "##0.000")

        End If

        Timer1.Enabled = 1
        Me.Cursor = Cursors.Default
        Exit Sub

errorlabel:
        MsgBox("Error reading calibration")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Accepts a typed reading between 18 and 21.5 inclusive, for example 19.48, before sending it
    ''' with Command_WRITE_TTx200_19_5MA_CAL.
    ''' </summary>
    Private Sub ButtonCal19_5mA_1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonCal19_5mA_1.Click
        On Error GoTo errorlabel

        Dim ftStatus As Globals.FT_ERRORS
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor


        If (CDbl(txtCalSample_1.Text) < 18 Or CDbl(txtCalSample_1.Text) > 21.5) Then
            MsgBox("Cal 19.5mA out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ftStatus = USB_LOOP.Command_WRITE_TTx200_19_5MA_CAL(dserial, CSng(txtCalSample_1.Text))
        If (ftStatus <> Globals.FT_ERRORS.FT_OK) Then
            MsgBox("cal 19.5mA did not work")
        End If
        ' Hides both capture buttons, as the lower calibration point does.
        ButtonCal4_5mA_1.Visible = 0
        ButtonCal19_5mA_1.Visible = 0
        txtCalSample_1.Text = ""
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

errorlabel:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Wired to ButtonCal1270_27R. After a 100 ms pause it asks the device to self-calibrate input
    ''' point 0. A failed status gets a communication message and an exception gets a different one.
    ''' </summary>
    Private Sub ButtonCal50R_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonCal1270_27R.Click

        On Error GoTo errorlabel

        Dim ftStatus As Globals.FT_ERRORS

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Sleep(100)


        ftStatus = USB_LOOP.Command_SELF_CAL_INPUT_POINT(dserial, 0)

        If (ftStatus <> Globals.FT_ERRORS.FT_OK) Then
            MsgBox(" Cal 50R did not work due to communication error")
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub
errorlabel:
        MsgBox(" Cal 50R did not work")

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Wired to ButtonCalopen_circuit. Same steps as the other input point, but for point index 1.
    ''' </summary>
    Private Sub ButtonCal500R_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonCalopen_circuit.Click
        On Error GoTo errorlabel
        Dim ftStatus As Globals.FT_ERRORS

        Timer1.Enabled = 0
        Me.Cursor = Cursors.WaitCursor
        Sleep(100)
        ftStatus = USB_LOOP.Command_SELF_CAL_INPUT_POINT(dserial, 1)
        If (ftStatus <> Globals.FT_ERRORS.FT_OK) Then
            MsgBox(" Cal 500R did not work due to communication error")
        End If
        Timer1.Enabled = 1

        Me.Cursor = Cursors.Default
        Exit Sub
errorlabel:
        MsgBox(" Cal 500R did not work")

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Loads the default settings into the editor, copies the editor into TX_CONFIG, and writes
    ''' TX_CONFIG to the device. Only a clean write brings back the capture buttons through
    ''' clr_update. Any failure shows a message and calls Set_Update.
    ''' </summary>
    Private Sub ButtonFactoryReset_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonFactoryReset.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        txtTagNumber1.Focus()
        DefaultToEditor()
        Me.Cursor = Cursors.WaitCursor

        ' The handler is installed only after DefaultToEditor and clear_process_data's setup. An
        ' exception raised by DefaultToEditor is not routed to errorlabel.
        On Error GoTo errorlabel
        clear_process_data()
        Me.Cursor = Cursors.WaitCursor


        Me.Cursor = Cursors.WaitCursor

        Dim error_data As Boolean


        ' Both writers return True on error, so False means success. A failure in the editor copy
        ' skips the device write entirely.
        error_data = write_editor_into_TX_config()
        If (error_data = False) Then
            error_data = write_TX_config_to_device()
            If (error_data = True) Then GoTo errorlabel
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            clr_update()
            Exit Sub
        End If

errorlabel:

        MsgBox("error loading data")
        Me.Cursor = Cursors.Default

        Timer1.Enabled = True
        Set_Update()
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Builds a default RTD configuration directly in TX_CONFIG. It zeroes all 48 fp entries and
    ''' then sets fp(1) to 1. The input and process ranges become 0..480, the output floats match
    ''' ChangeSensor's defaults, and the units are set to C.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        Me.Cursor = Cursors.WaitCursor

        Mode = "RTD"
        input_units = "ohms"

        deg_F = 0
        Dim ii As Byte
        For ii = 0 To 47
            TX_CONFIG.fp(ii) = 0
        Next
        TX_CONFIG.fp(1) = CDec(1)

        TX_CONFIG.config_input_float(0) = 0
        TX_CONFIG.config_input_float(1) = 480
        TX_CONFIG.config_input_float(2) = 0
        TX_CONFIG.config_input_float(3) = 480
        TX_CONFIG.config_input_byte(0) = 1
        TX_CONFIG.config_input_byte(1) = 3
        TX_CONFIG.config_input_byte(2) = 1
        TX_CONFIG.config_input_byte(3) = 4
        in_min = TX_CONFIG.config_input_float(0)
        in_max = TX_CONFIG.config_input_float(1)
        TX_CONFIG.config_output_floats(0) = 0
        TX_CONFIG.config_output_floats(1) = 100
        TX_CONFIG.config_output_floats(2) = 21
        TX_CONFIG.config_output_floats(3) = 0
        TX_CONFIG.config_output_floats(4) = 4
        TX_CONFIG.config_output_floats(5) = 20
        TX_CONFIG.config_output_floats(6) = 0
        TX_CONFIG.config_output_floats(7) = 0


        TX_CONFIG.config_output_int(0) = &H0
        TX_CONFIG.config_output_int(1) = &HBE
        TX_CONFIG.config_output_int(2) = &H1
        TX_CONFIG.config_output_int(3) = &H0
        TX_CONFIG.units = "C"

        Me.Cursor = Cursors.Default

        min_process = -205
        max_process = 1000


        ' These overwrite the values just assigned, so the spinner bounds end up as 0..480 °C,
        ' which is 32..896 °F.
        min_process = TX_CONFIG.config_input_float(2)
        max_process = TX_CONFIG.config_input_float(3)

        UpDownOutLow.Minimum = min_process
        updownlow_degF.Minimum = (Convert.ToDouble(min_process) * 1.8) + 32
        UpDownOutLow.Maximum = max_process
        updownlow_degF.Maximum = (Convert.ToDouble(max_process) * 1.8) + 32

        UpDownOutHigh.Minimum = min_process
        updownhigh_degF.Minimum = (Convert.ToDouble(min_process) * 1.8) + 32
        UpDownOutHigh.Maximum = max_process
        updownhigh_degF.Maximum = (Convert.ToDouble(max_process) * 1.8) + 32

        lblMonitor.Visible = 0
        lblMonitor.Text = ""
        lblMonitor.ForeColor = Color.Black
        ' Unlike ChangeSensor, this does not call Set_Update, so the capture buttons keep their
        ' current state.
        write_TX_config_to_editor()

    End Sub

    Private Sub SensorOffset_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles SensorOffset.ValueChanged
        If (loading = False) Then
            loading = True

            ' An offset is a temperature difference, so it is scaled by 1.8 with no +32. For
            ' example, 5 °C becomes 9 °F.
            Sensor_offset_F.Value = SensorOffset.Value * 1.8
            loading = False
            Warning.Visible = True

        End If
    End Sub

    Private Sub Sensor_offset_F_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Sensor_offset_F.ValueChanged
        If (loading = False) Then
            loading = True

            ' The reverse scale uses 0.55555, so 9 °F gives 4.99995 °C. Unlike the °C handler,
            ' this one does not set Warning.
            SensorOffset.Value = (Convert.ToDouble(Sensor_offset_F.Value) * 0.55555)
            loading = False
        End If
    End Sub

    Private Sub Help_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Help.Click
        MessageBox.Show("For additional help please refer to suppliers web site for the latest issue data sheet and user manual. Web site address is printed on the product label.")
    End Sub

    Private Sub ToolStripButton1_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton1.MouseEnter
        ToolStripButton1.Image = My.Resources.power26_red
    End Sub

    Private Sub ToolStripButton1_MouseLeave(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1.MouseLeave
        ToolStripButton1.Image = My.Resources.power26
    End Sub

    ''' <summary>
    ''' Swaps the write icon image on each tick. At the 200 ms interval set on hover, one full blink
    ''' takes 400 ms.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer2.Tick
        If writeicon = True Then
            ToolStripButtonWrite.Image = My.Resources.download61_blue
        Else
            ToolStripButtonWrite.Image = My.Resources.download61_blue_no_arrow
        End If
        writeicon = Not writeicon
    End Sub

    Private Sub ToolStripButtonWrite_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonWrite.MouseEnter
        Timer2.Enabled = True
        Timer2.Interval = 200


    End Sub

    Private Sub ToolStripButtonWrite_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonWrite.MouseLeave
        ' Stopping the timer alone could leave either blink image showing, so the base image is
        ' put back.
        Timer2.Enabled = False
        ToolStripButtonWrite.Image = My.Resources.download61
    End Sub

    ''' <summary>
    ''' Blinks the read icon on each tick while the mouse is over it, in the same way as Timer2.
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
        Timer3.Enabled = False
        ToolStripButtonRead.Image = My.Resources.upload36
    End Sub

    ''' <summary>
    ''' Blinks the scan icon while recording. ButtonScreen enables this timer and ButtonHalt
    ''' disables it.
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
        ' Hovering also sets this image, so while recording the next Timer4 tick can replace it.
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

    Private Sub ToolStripSplitButton1_MouseEnter(sender As System.Object, e As System.EventArgs) Handles ToolStripSplitButton1.MouseEnter
        ToolStripSplitButton1.Image = My.Resources.floppy1_blue
    End Sub

    Private Sub ToolStripSplitButton1_MouseLeave(sender As System.Object, e As System.EventArgs) Handles ToolStripSplitButton1.MouseLeave
        ToolStripSplitButton1.Image = My.Resources.floppy1
    End Sub

    Private Sub ToolStripButton1WorkingSave_MouseEnter(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseEnter
        ToolStripButton1WorkingSave.ForeColor = Color.Blue

    End Sub

    Private Sub ToolStripButton1WorkingSave_MouseLeave(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseLeave

        ToolStripButton1WorkingSave.ForeColor = Color.Black

    End Sub

    Private Sub ToolStripButton1WorkingLoad_MouseEnter(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseEnter
        ' The colour only changes when it is exactly Black, so any other colour set on this item
        ' is kept during hover.
        If (ToolStripButton1WorkingLoad.ForeColor = Color.Black) Then ToolStripButton1WorkingLoad.ForeColor = Color.Blue

    End Sub

    Private Sub ToolStripButton1WorkingLoad_MouseLeave(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseLeave
        ' The hover colour is only undone when it is Blue, for the same reason.
        If (ToolStripButton1WorkingLoad.ForeColor = Color.Blue) Then ToolStripButton1WorkingLoad.ForeColor = Color.Black
    End Sub

    Private Sub Help_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles Help.MouseEnter
        Help.Image = My.Resources.question3blue
    End Sub

    Private Sub Help_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles Help.MouseLeave
        Help.Image = My.Resources.question3
    End Sub

End Class
