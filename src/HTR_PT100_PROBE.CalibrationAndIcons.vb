' Handles the calibration and look of the probe configuration form: capturing live output range
' end points, two-point output current calibration, four-point resistance self-calibration,
' reading stored calibration back, factory reset, starting and stopping scan recording, and hover
' and flashing icons. Each direct USB_LOOP call goes to dserial with Timer1 stopped and a wait
' cursor shown, and both are undone on every exit path. Set_Update and clr_update hide and show
' the same live-capture controls, so edits to the configuration remove them until a successful
' factory reset brings them back. Output calibration needs a preset click before its matching Cal
' button appears, and most changes make Warning visible, which starts its flashing.
Partial Public Class HTR_PT100_PROBE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Captures the live process value as the lower output range point: reads process data from the
    ''' device and copies element 2 into UpDownOutLow when it lies strictly inside that control's
    ''' limits. Warning is shown on both the success and the error path.
    ''' </summary>
    Private Sub cmdCal4mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCal4mA.Click

        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        On Error GoTo oops6

        Dim cal_send_FT As FT_ERRORS
        ' A non-OK status skips the range check, so UpDownOutLow keeps its previous value.
        cal_send_FT = USB_LOOP.Command_READ_TTx200_PROCESS(dserial, MY_PROCESS_DATA)
        If cal_send_FT <> FT_ERRORS.FT_OK Then
            GoTo oops6
        End If

        ' Both bounds are strict, so a reading equal to Minimum or Maximum is refused; with the
        ' ±1000000 limits set by ButtonCalResistance_Click, a reading of 215.3 is accepted and
        ' exactly 1000000 is not.
        If MY_PROCESS_DATA.PROCESS_DATA(2) < UpDownOutLow.Maximum And MY_PROCESS_DATA.PROCESS_DATA(2) > UpDownOutLow.Minimum Then
            UpDownOutLow.Value = MY_PROCESS_DATA.PROCESS_DATA(2)
        Else
            MessageBox.Show("value outside process range!")
        End If
        Timer1.Enabled = True


        Cursor = Cursors.Default
        Warning.Visible = True
        Exit Sub
oops6:
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Warning.Visible = True
    End Sub
    ''' <summary>
    ''' Same capture as cmdCal4mA_Click, but element 2 of the process data goes to UpDownOutHigh as
    ''' the upper output range point, checked against that control's own limits.
    ''' </summary>
    Private Sub cmdCal20mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCal20mA.Click


        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        On Error GoTo oops6


        Dim cal_send_FT As FT_ERRORS
        cal_send_FT = USB_LOOP.Command_READ_TTx200_PROCESS(dserial, MY_PROCESS_DATA)
        If cal_send_FT <> FT_ERRORS.FT_OK Then
            GoTo oops6
        End If


        If MY_PROCESS_DATA.PROCESS_DATA(2) < UpDownOutHigh.Maximum And MY_PROCESS_DATA.PROCESS_DATA(2) > UpDownOutHigh.Minimum Then
            UpDownOutHigh.Value = MY_PROCESS_DATA.PROCESS_DATA(2)
        Else
            MessageBox.Show("value outside process range!")
        End If
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Warning.Visible = True
        Exit Sub
oops6:
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Warning.Visible = True
    End Sub
    ''' <summary>
    ''' Resets the four live-reading labels to "0.0" so readings taken under the previous
    ''' configuration do not stay on screen; ButtonFactoryReset_Click is its caller.
    ''' </summary>
    Private Sub clear_process_data()

        ' in screen set the process input fields to  zero   
        lblIn1Signal.Text = "0.0"
        lblCh1Proces.Text = "0.0"
        lblOut1Signal.Text = "0.0"
        lblCh1PerOut.Text = "0.0"

    End Sub
    ''' <summary>
    ''' Offset edits go through Set_Update, so the live-capture buttons disappear until clr_update
    ''' brings them back.
    ''' </summary>
    Private Sub SensorOffset_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SensorOffset.ValueChanged
        Set_Update()
        Warning.Visible = True
    End Sub
    ''' <summary>
    ''' Filter edits take the same path as offset edits.
    ''' </summary>
    Private Sub filter_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles filter.ValueChanged
        Set_Update()
        Warning.Visible = True
    End Sub
    Private Sub ToolStripButtonHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonHelp.Click

        ' help

        MessageBox.Show("For additional help please refer to suppliers web site for the latest issue data sheet and user manual. Web site address is printed on the product label.")
    End Sub
    ''' <summary>
    ''' Inverse of clr_update; it also shows Warning, whose VisibleChanged handler starts the
    ''' flashing in Timer5_Tick.
    ''' </summary>
    Private Sub Set_Update()

        ' screen is changed  cal data is no longer valid
        cmdCal4mA.Enabled = False
        cmdCal4mA.Visible = False
        cmdCal20mA.Enabled = False
        cmdCal20mA.Visible = False
        labelLiveCal.Visible = False

        Warning.Visible = True
    End Sub
    ''' <summary>
    ''' Shows and enables the two live-capture buttons and their label again; only the successful
    ''' end of ButtonFactoryReset_Click calls it, and it leaves Warning as it is.
    ''' </summary>
    Private Sub clr_update()
        cmdCal4mA.Enabled = True
        cmdCal4mA.Visible = True
        cmdCal20mA.Enabled = True
        cmdCal20mA.Visible = True
        labelLiveCal.Visible = True


    End Sub
    Private Sub ToolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Starts a recording run: Timer4 flashes the scan icon, EventCount restarts from zero,
    ''' Timerscan gets its interval and start_scan is called before the monitor panel and Halt
    ''' button appear.
    ''' </summary>
    Private Sub ButtonScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonScreen.Click

        Timer4.Enabled = True
        EventCount = 0
        lblMonitor.Text = "RECORDING"
        lblMonitor.ForeColor = Color.Red
        ' ScanRate is in minutes, e.g. ScanRate 5 gives 5 × 60000 = 300000 ms between scans.
        Timerscan.Interval = (ScanRate.Value * 60000)
        Call start_scan()

        ToolStripButtonScan.ForeColor = Color.Black
        PanelMonitor.Visible = True
        ButtonHalt.Visible = True
        ButtonScreen.Visible = False
        ' Focus moves to Halt because ButtonScreen has just been hidden.
        ButtonHalt.Focus()

    End Sub


    ''' <summary>
    ''' Stops recording: Timer4's flashing and Timerscan both stop, the scan icon returns to its
    ''' idle image and the monitor panel and label are hidden.
    ''' </summary>
    Private Sub ButtonHalt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonHalt.Click
        Timer4.Enabled = False

        ToolStripButtonScan.Image = My.Resources.record8
        PanelMonitor.Visible = False
        ButtonHalt.Visible = False
        ButtonScreen.Visible = False
        ButtonScreen.BackColor = Color.LightGray
        Timerscan.Enabled = False
        lblMonitor.ForeColor = Color.Black
        lblMonitor.Visible = False

    End Sub

    Private Sub ScanRate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScanRate.ValueChanged

        ' Keeps Timerscan in step with ScanRate, even during a run, using the same
        ' minutes-to-milliseconds factor as ButtonScreen_Click.
        Timerscan.Interval = (ScanRate.Value * 60000)

    End Sub

    ''' <summary>
    ''' Range edits do not call Set_Update, so the live-capture buttons stay available; only Warning
    ''' is raised.
    ''' </summary>
    Private Sub upDownOut1Low_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles upDownOut1Low.ValueChanged
        Warning.Visible = True

    End Sub
    Private Sub UpDownOut1High_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpDownOut1High.ValueChanged
        Warning.Visible = True
    End Sub
    ''' <summary>
    ''' Calibration and ExitCal only show and hide PanelCal; no device traffic happens there.
    ''' </summary>
    Private Sub Calibration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calibration.Click
        PanelCal.Visible = True

    End Sub
    Private Sub ExitCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitCal.Click

        PanelCal.Visible = False

    End Sub
    ''' <summary>
    ''' First step of the lower output calibration: clears the old sample, sends a fixed preset to
    ''' the output and, on an OK status, reveals ButtonCal4_5mA_1 so the measured current can be
    ''' entered. Clearing txtCalSample_1 first keeps a reading taken at the other point from being
    ''' sent for this one.
    ''' </summary>
    Private Sub ButtonPreset0_5mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPreset4_5mA_1.Click


        On Error GoTo oops_ss
        txtCalSample_1.Text = ""
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor


        Dim preset As Single
        preset = 12738
        Dim cal_send_FT As FT_ERRORS
        cal_send_FT = USB_LOOP.Command_PRESET_OUTPUT(dserial, preset)
        If cal_send_FT <> FT_ERRORS.FT_OK Then

            ' On a communication error the Cal button's visibility is left unchanged, so the
            ' preset has to be repeated before calibrating.
            MsgBox("preset 4.5mA  did not work due to communication error")
        Else
            ButtonCal4_5mA_1.Visible = True

        End If
        Timer1.Enabled = True
        Cursor = Cursors.Default

        Exit Sub
oops_ss:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        ' The handler ends here, so a failed preset leaves the Cal button for this point hidden.
        Exit Sub


    End Sub
    ''' <summary>
    ''' Upper counterpart of the lower preset: same sequence with a different fixed preset value,
    ''' revealing ButtonCal19_5mA_1 on success.
    ''' </summary>
    Private Sub ButtonPreset19_5mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPreset19_5mA_1.Click
        On Error GoTo oops_ss
        txtCalSample_1.Text = ""
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor


        Dim preset As Single
        preset = 55200
        Dim cal_send_FT As FT_ERRORS
        cal_send_FT = USB_LOOP.Command_PRESET_OUTPUT(dserial, preset)
        If cal_send_FT <> FT_ERRORS.FT_OK Then

            MsgBox("preset 19.5mA  did not work due to communication error")
        Else
            ButtonCal19_5mA_1.Visible = True

        End If
        Timer1.Enabled = True
        Cursor = Cursors.Default

        Exit Sub
oops_ss:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub

    End Sub
    ''' <summary>
    ''' Second step of the lower output calibration: the measured current typed into txtCalSample_1
    ''' must lie from 3.8 to 5 inclusive before it is written, e.g. 4.52 is sent while 3.7 gets the
    ''' out-of-range message and nothing is written.
    ''' </summary>
    Private Sub ButtonCal0_5mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal4_5mA_1.Click

        On Error GoTo oops_nk


        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor

        ' The text is converted to a number for each comparison, so text that is not numeric
        ' raises an error that goes to oops_nk.
        If txtCalSample_1.Text < 3.8 Or txtCalSample_1.Text > 5 Then
            MsgBox("Cal 4.5 mA out of range please check ")
            Timer1.Enabled = True
            Cursor = Cursors.Default
            Exit Sub
        End If
        Dim cal_send_FT As FT_ERRORS
        cal_send_FT = USB_LOOP.Command_WRITE_TTx200_4_5MA_CAL(dserial, txtCalSample_1.Text)
        If cal_send_FT <> FT_ERRORS.FT_OK Then
            MsgBox("cal 4.5 mA did not work")
        End If

        ' Both Cal buttons are hidden and the sample cleared whether or not the write succeeded,
        ' so every further attempt starts again from a preset button.
        ButtonCal4_5mA_1.Visible = False
        ButtonCal19_5mA_1.Visible = False
        txtCalSample_1.Text = ""
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub

oops_nk:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Resume Next


    End Sub
    ''' <summary>
    ''' Switches the device to a resistance input: reveals the four self-calibration buttons, loads
    ''' editor defaults, then overwrites the input range with 10 to 10000 ohms, zeroes the upper fp
    ''' entries and widens the output range controls before pushing the result to the editor and
    ''' device.
    ''' </summary>
    Private Sub ButtonCalResistance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCalResistance.Click

        ButtonCal50R.Visible = True
        ButtonCal500R.Visible = True
        ButtonCal2000R.Visible = True
        ButtonCal10000R.Visible = True

        ' DefaultToEditor runs first so that every setting assigned below overrides its default
        ' rather than being overwritten by it.
        DefaultToEditor()


        Mode = "PROCESS"
        LBLtITLE.Text = "Resistance"

        TX_CONFIG.config_input_byte(0) = 0
        TX_CONFIG.config_input_byte(3) = 0
        Mode = "PROCESS"
        TX_CONFIG.title = "Resistance"
        TX_CONFIG.config_input_float(0) = 10
        TX_CONFIG.config_input_float(1) = 10000
        TX_CONFIG.config_input_byte(3) = 0


        ' ************************ 'WRITE NEW RANGE form SELECTION  to editior

        txtSignalRangeLow.Text = 10.0
        txtSignalRangeHigh.Text = 10000.0


        input_units = "ohms"


        TX_CONFIG.title = "Resistance"
        TX_CONFIG.units = "PV"


        Dim irange As Integer
        ' in_min and in_max bracket the 10 to 10000 span: 0.1 below zero at the bottom and 50
        ' above the top.
        in_min = -0.1

        in_max = 10050


        'put back into array

        TX_CONFIG.fp(0) = 10 ' filter frequency - setting is low 'Not Used by PIC
        TX_CONFIG.fp(1) = 10 '  read speed  
        TX_CONFIG.fp(2) = 10000 ' Resistance
        TX_CONFIG.fp(3) = 10000 ' Temperature
        ' Indices 4 to 43 of fp are set to zero, leaving only the first four entries assigned
        ' above.
        For irange = 4 To 43
            TX_CONFIG.fp(irange) = 0.0
        Next irange

        TX_CONFIG.config_output_floats(0) = 10
        TX_CONFIG.config_output_floats(1) = 10000
        ' min_process and max_process become the limits of both output range controls below; a
        ' NumericUpDown clamps its Value into the new range when its limits change.
        min_process = -1000000
        max_process = 1000000

        ' Error-output and offset controls are hidden for this input type.
        Labelerrorout.Visible = False
        ErrorOutSignal.Visible = False
        LabelOffset.Visible = False
        SensorOffset.Visible = False

        UpDownOutLow.Minimum = min_process
        UpDownOutLow.Maximum = max_process
        UpDownOutHigh.Minimum = min_process
        UpDownOutHigh.Maximum = max_process

        ' Order matters: the editor is filled from TX_CONFIG, Set_Update then hides the
        ' live-capture buttons, and only then is the write handler invoked with a sender of 1 and
        ' no event arguments.
        Call write_TX_config_to_editor()

        Call Set_Update()


        Call ToolStripButtonWrite_Click(1, Nothing)

    End Sub
    ''' <summary>
    ''' Reads the stored calibration block and shows it: IN_CAL_DATA indexes 0 to 3 match the point
    ''' numbers sent by the four self-calibration buttons, and OUT_CAL_DATA(0) and (1) fill the two
    ''' output points. The "###0.000" pattern gives at least one whole digit and three decimals,
    ''' e.g. 49.98765 shows as 49.988 and 0.5 as 0.500.
    ''' </summary>
    Private Sub cmdReadCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReadCal.Click


        On Error GoTo oops
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        Dim cal_send_FT As FT_ERRORS
        cal_send_FT = USB_LOOP.Command_READ_TTx200_CAL(dserial, CALIB)
        If cal_send_FT <> FT_ERRORS.FT_OK Then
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
        Cursor = Cursors.Default


        Exit Sub

oops:
        MsgBox("Error reading calibration")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub


    End Sub
    ''' <summary>
    ''' Second step of the upper output calibration, accepting a measured current from 18 to 20
    ''' inclusive, e.g. 19.47 is written and 20.1 is refused; the rest mirrors
    ''' ButtonCal0_5mA_1_Click, including hiding both Cal buttons afterwards.
    ''' </summary>
    Private Sub ButtonCal19_5mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal19_5mA_1.Click

        On Error GoTo oops_nk


        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        If txtCalSample_1.Text < 18 Or txtCalSample_1.Text > 20 Then
            MsgBox("Cal 19.5mA out of range please check ")
            Timer1.Enabled = True
            Cursor = Cursors.Default
            Exit Sub
        End If


        Dim cal_send_FT As FT_ERRORS
        cal_send_FT = USB_LOOP.Command_WRITE_TTx200_19_5MA_CAL(dserial, txtCalSample_1.Text)
        If cal_send_FT <> FT_ERRORS.FT_OK Then
            MsgBox("cal 19.5mA did not work")

        End If



        ButtonCal4_5mA_1.Visible = False
        ButtonCal19_5mA_1.Visible = False
        txtCalSample_1.Text = ""
        Timer1.Enabled = True
        Cursor = Cursors.Default

        Exit Sub

oops_nk:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Resume Next


    End Sub
    ''' <summary>
    ''' Self-calibrates resistance point 0 on the device. The button hides itself on success and
    ''' stays visible after a communication error so the point can be retried; the other three
    ''' points use indexes 1 to 3 the same way.
    ''' </summary>
    Private Sub ButtonCal50R_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal50R.Click
        ' cal 50R on ch 1
        On Error GoTo oops
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        Sleep(100)
        Dim cal_send_FT As FT_ERRORS
        cal_send_FT = USB_LOOP.Command_SELF_CAL_INPUT_POINT(dserial, 0)
        If cal_send_FT <> FT_ERRORS.FT_OK Then
            MsgBox(" Cal 50R did not work due to communication error")
            ButtonCal50R.Visible = True
        Else
            ButtonCal50R.Visible = False
        End If
        Timer1.Enabled = True
        Cursor = Cursors.Default

        Exit Sub

oops:
        MsgBox(" Cal 50R did not work")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub

    End Sub
    ''' <summary>
    ''' Point 1, otherwise identical to ButtonCal50R_Click.
    ''' </summary>
    Private Sub ButtonCal500R_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal500R.Click
        ' cal 500R on ch 1
        On Error GoTo oops
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        Sleep(100)

        Dim cal_send_FT As FT_ERRORS
        cal_send_FT = USB_LOOP.Command_SELF_CAL_INPUT_POINT(dserial, 1)
        If cal_send_FT <> FT_ERRORS.FT_OK Then
            MsgBox(" Cal 500R did not work due to communication error")
            ButtonCal500R.Visible = True
        Else
            ButtonCal500R.Visible = False
        End If

        Timer1.Enabled = True
        Cursor = Cursors.Default


        Exit Sub
oops:
        MsgBox(" Cal 500R did not work")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub


    End Sub
    ''' <summary>
    ''' Point 2, otherwise identical to ButtonCal50R_Click.
    ''' </summary>
    Private Sub ButtonCal2000R_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal2000R.Click
        ' cal 2000R on ch 1
        On Error GoTo oops
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        Sleep(100)

        Dim cal_send_FT As FT_ERRORS
        cal_send_FT = USB_LOOP.Command_SELF_CAL_INPUT_POINT(dserial, 2)
        If cal_send_FT <> FT_ERRORS.FT_OK Then
            MsgBox(" Cal 2000R did not work due to communication error")
            ButtonCal2000R.Visible = True
        Else
            ButtonCal2000R.Visible = False
        End If
        Timer1.Enabled = True
        Cursor = Cursors.Default

        Exit Sub
oops:
        MsgBox(" Cal 2000R  did not work")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub

    End Sub
    ''' <summary>
    ''' Point 3, otherwise identical to ButtonCal50R_Click.
    ''' </summary>
    Private Sub ButtonCal10000R_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal10000R.Click
        ' cal 10000R on ch 1
        On Error GoTo oops
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        Sleep(100)

        Dim cal_send_FT As FT_ERRORS
        cal_send_FT = USB_LOOP.Command_SELF_CAL_INPUT_POINT(dserial, 3)
        If cal_send_FT <> FT_ERRORS.FT_OK Then
            MsgBox(" Cal 10000R did not work due to communication error")
            ButtonCal10000R.Visible = True
        Else
            ButtonCal10000R.Visible = False
        End If
        Timer1.Enabled = True
        Cursor = Cursors.Default

        Exit Sub
oops:
        MsgBox(" Cal 10000R did not work")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
    End Sub

    ''' <summary>
    ''' Restores defaults on the device: the editor is reset, live readings are cleared, the editor
    ''' is copied into TX_CONFIG and then written to the device, each step returning True on error.
    ''' Only a fully successful write calls clr_update; any failure ends in Set_Update, leaving the
    ''' live-capture buttons hidden and Warning shown.
    ''' </summary>
    Private Sub ButtonFactoryReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFactoryReset.Click

        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor


        txtTagNumber1.Focus()

        ' Writes 1000 ohms, 2 wire to config setting's
        Call DefaultToEditor()


        Cursor = Cursors.WaitCursor
        On Error GoTo oops
        ' clear process data data displayed on screen
        Call clear_process_data()

        '****************************************
        Cursor = Cursors.WaitCursor
        '***send data to device
        Cursor = Cursors.WaitCursor
        Dim error_FOUND As Boolean
        ' wite current editor config to TX_CONFIGS data structures


        error_FOUND = write_editor_into_TX_config()
        ' The device write is skipped when write_editor_into_TX_config reports an error.
        If error_FOUND = True Then
            GoTo oops

        End If

        ' write config data to DEVICE
        error_FOUND = write_TX_config_to_device()
        If error_FOUND = True Then GoTo oops
        Timer1.Enabled = True
        Cursor = Cursors.Default

        ' ******************************************
        Call clr_update()

        Exit Sub
oops:
        MsgBox("error loading data")
        Cursor = Cursors.Default
        Timer1.Enabled = True
        ' reconnect screen active - but data no longer valid - warning screen

        Call Set_Update()
        Cursor = Cursors.Default


    End Sub
    ''' <summary>
    ''' Hover swaps the power icon for its red variant and MouseLeave restores it.
    ''' </summary>
    Private Sub ToolStripButton1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseEnter

        ToolStripButton1.Image = My.Resources.power26_red

    End Sub
    Private Sub ToolStripButton1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseLeave
        ToolStripButton1.Image = My.Resources.power26
    End Sub
    ''' <summary>
    ''' Each tick alternates the write icon between its arrow and no-arrow versions by flipping
    ''' writeicon; the MouseEnter and MouseLeave handlers below start and stop it at 200 ms.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick

        ' flash icon

        If writeicon = True Then
            ToolStripButtonWrite.Image = My.Resources.download61_blue
        Else
            ToolStripButtonWrite.Image = My.Resources.download61_blue_no_arrow
        End If

        writeicon = Not (writeicon)

    End Sub
    Private Sub ToolStripButtonWrite_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseEnter

        Timer2.Enabled = True
        Timer2.Interval = 200

    End Sub
    Private Sub ToolStripButtonWrite_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseLeave

        Timer2.Enabled = False
        ' Leave stops the flashing and sets a third, plain image, so the button never stays on a
        ' flashing frame.
        ToolStripButtonWrite.Image = My.Resources.download61

    End Sub
    ''' <summary>
    ''' Same alternation for the read icon with readicon; here the rest image upload36 is also one
    ''' of the two frames.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick

        'flash icon
        If readicon = True Then
            ToolStripButtonRead.Image = My.Resources.upload36_blue_no_arrow
        Else
            ToolStripButtonRead.Image = My.Resources.upload36
        End If

        readicon = Not (readicon)

    End Sub
    Private Sub ToolStripButtonRead_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.MouseEnter

        Timer3.Enabled = True
        Timer3.Interval = 200

    End Sub
    Private Sub ToolStripButtonRead_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.MouseLeave

        Timer3.Enabled = False
        ToolStripButtonRead.Image = My.Resources.upload36

    End Sub
    ''' <summary>
    ''' Flashes the scan icon while recording; ButtonScreen_Click enables Timer4 and
    ''' ButtonHalt_Click disables it.
    ''' </summary>
    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick

        'flash icon
        If recordicon = True Then
            ToolStripButtonScan.Image = My.Resources.record8red
        Else
            ToolStripButtonScan.Image = My.Resources.record8withoutcircle
        End If

        recordicon = Not (recordicon)

    End Sub
    ''' <summary>
    ''' While Timer4 is running, its next tick replaces whichever image hovering sets.
    ''' </summary>
    Private Sub ToolStripButtonScan_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.MouseEnter

        ToolStripButtonScan.Image = My.Resources.record8red

    End Sub
    Private Sub ToolStripButtonScan_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.MouseLeave

        ToolStripButtonScan.Image = My.Resources.record8

    End Sub
    Private Sub ButtonScreen_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonScreen.MouseEnter

        ButtonScreen.Image = My.Resources.player4_green

    End Sub
    Private Sub ButtonScreen_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonScreen.MouseLeave

        ButtonScreen.Image = My.Resources.player4

    End Sub
    Private Sub ToolStripButton1WorkingSave_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseEnter

        ToolStripButton1WorkingSave.ForeColor = Color.Blue

    End Sub
    Private Sub ToolStripButton1WorkingSave_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseLeave

        ToolStripButton1WorkingSave.ForeColor = Color.Black

    End Sub
    ''' <summary>
    ''' Only black turns blue here, and on leave only blue turns black, so any other colour given to
    ''' this button survives hovering.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseEnter

        If ToolStripButton1WorkingLoad.ForeColor = Color.Black Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Blue
        Else

        End If

    End Sub
    Private Sub ToolStripButton1WorkingLoad_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseLeave

        If ToolStripButton1WorkingLoad.ForeColor = Color.Blue Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Black
        Else

        End If

    End Sub

    Private Sub ToolStripButtonHelp_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonHelp.MouseEnter

        ToolStripButtonHelp.Image = My.Resources.question3blue

    End Sub
    Private Sub ToolStripButtonHelp_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonHelp.MouseLeave

        ToolStripButtonHelp.Image = My.Resources.question3

    End Sub
    Private Sub READPROCESS_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.MouseEnter

        READPROCESS.Image = My.Resources.teacherreading_red

    End Sub
    Private Sub READPROCESS_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.MouseLeave

        READPROCESS.Image = My.Resources.teacherreading

    End Sub
    ''' <summary>
    ''' Flashes the Warning icon between two rotated sync images by flipping sync on each tick.
    ''' </summary>
    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick

        'flash icon
        If sync = True Then
            Warning.Image = My.Resources.synchronization5_red
        Else
            Warning.Image = My.Resources.synchronization5_red_90
        End If

        sync = Not (sync)

    End Sub
    ''' <summary>
    ''' Runs on every visibility change, hiding included, and starts Timer5 at 200 ms; setting
    ''' Visible to True when it already is raises no event, so repeated calls leave the timer as it
    ''' is.
    ''' </summary>
    Private Sub Warning_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Warning.VisibleChanged
        Timer5.Interval = 200
        Timer5.Enabled = True
    End Sub
    ''' <summary>
    ''' Hover swaps the save icon for its blue variant and MouseLeave restores the plain one.
    ''' </summary>
    Private Sub ToolStripButtonFileSave_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseEnter

        ToolStripButtonFileSave.Image = My.Resources.floppy1_blue

    End Sub
    Private Sub ToolStripButtonFileSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseLeave

        ToolStripButtonFileSave.Image = My.Resources.floppy1

    End Sub
End Class
