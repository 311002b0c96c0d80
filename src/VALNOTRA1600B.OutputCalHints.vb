' A Windows Forms handler set that drives transmitter calibration and configures the form's
' toolbar feedback. For the input, the Cal button loads a fixed configuration and reveals two
' point buttons, each sending one self-calibration command. For the output, each point is a
' two-step sequence: a Preset button drives the output to a raw value and reveals its Cal button,
' which sends the operator's measured reading. The Cal handlers stop Timer1 and show a wait cursor
' for the duration of the device exchange, and restore both on their exit paths. Factory reset,
' process-range editing and the blinking toolbar icons share the editor, the TX_CONFIG record and
' the module flags.
Partial Public Class VALNOTRA1600B
    Inherits System.Windows.Forms.Form

    Private Sub ButtonCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal.Click

        ' Only these two input point buttons are revealed; each hides itself once its own command
        ' succeeds.
        ButtonCal18mV.Visible = True
        ButtonCal38mV.Visible = True

        Dim i As Byte
        ' Elements 0 to 7 get fixed values and 8 to 43 are cleared, so fp must hold at least 44
        ' elements or the loop raises an out-of-range error.
        TX_CONFIG.fp(0) = -38.5
        TX_CONFIG.fp(1) = -385
        TX_CONFIG.fp(2) = 0 ' don't care
        TX_CONFIG.fp(3) = 0
        TX_CONFIG.fp(4) = 10.0
        TX_CONFIG.fp(5) = 100.0
        TX_CONFIG.fp(6) = 38.5
        TX_CONFIG.fp(7) = 385
        ' The loop counter is a Byte, which is enough because the upper bound is 43.
        For i = 8 To 43
            TX_CONFIG.fp(i) = 0
        Next
        TX_CONFIG.Title = "Model ?"
        TX_CONFIG.tag_number = ""
        TX_CONFIG.units = "PV"

        TX_CONFIG.config_input_float(0) = 0
        TX_CONFIG.config_input_float(1) = 2
        TX_CONFIG.config_input_float(2) = 0 ' don't care
        TX_CONFIG.config_input_float(3) = 0


        TX_CONFIG.config_input_byte(0) = 0
        TX_CONFIG.config_input_byte(1) = 0
        TX_CONFIG.config_input_byte(2) = 2
        TX_CONFIG.config_input_byte(3) = 6


        TX_CONFIG.config_output_floats(0) = 0
        TX_CONFIG.config_output_floats(1) = 100
        TX_CONFIG.config_output_floats(2) = 0
        TX_CONFIG.config_output_floats(3) = 0

        TX_CONFIG.config_output_floats(4) = 4.0
        TX_CONFIG.config_output_floats(5) = 20.0
        TX_CONFIG.config_output_floats(6) = 0
        TX_CONFIG.config_output_floats(7) = 0


        TX_CONFIG.config_output_int(0) = 0
        'normal 1 = 4 _ decreasing
        TX_CONFIG.config_output_int(1) = 1
        TX_CONFIG.config_output_int(2) = 0
        TX_CONFIG.config_output_int(3) = 0

        ' The values above only take effect in the editor through this call; nothing is sent to
        ' the device here.
        write_TX_config_to_editor()


    End Sub


    Private Sub ButtonCal18mV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal18mV.Click
        ' The handler restores Timer1 and the cursor itself and leaves the button shown, so the
        ' point can be retried.
        On Error GoTo ctrl
        ' Timer1 stays off from here until one of the exits below turns it back on, so its ticks
        ' cannot run during the exchange.
        Timer1.Enabled = False

        Me.Cursor = Cursors.WaitCursor
        ' Waits 100 ms before the command is sent.
        d2xx.Sleep(100)
        Dim error_message As FT_ERRORS
        ' Sends input point 1; the 38 mV handler uses point 2, and these match the IN_CAL_DATA
        ' indices that cmdReadCal displays.
        error_message = Command_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 1, 1)
        If error_message <> FT_ERRORS.FT_OK Then
            MsgBox(" Cal 15 mV did not work due to communication error")
            ' On a communication failure the button stays visible so the operator can try again.
            ButtonCal18mV.Visible = True
        Else
            ButtonCal18mV.Visible = False

        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
ctrl:
        MsgBox(" Cal15mV did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub
    Private Sub ButtonCal38mV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal38mV.Click
        ' Any runtime error jumps to ctrl, which reports it and restores Timer1 and the cursor
        ' without changing the button's visibility.
        On Error GoTo ctrl
        Timer1.Enabled = False

        Me.Cursor = Cursors.WaitCursor
        d2xx.Sleep(100)
        Dim error_message As FT_ERRORS
        ' The same command as the 18 mV handler with point 2 instead of 1.
        error_message = Command_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 2, 1)
        If error_message <> FT_ERRORS.FT_OK Then
            MsgBox(" Cal 38 mV did not work due to communication error")
            ButtonCal38mV.Visible = True
        Else
            ButtonCal38mV.Visible = False

        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
ctrl:
        MsgBox(" Cal 38 mV did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub


    Private Sub ButtonPreset0_5mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPreset0_5mA_1.Click
        On Error GoTo ctrl
        ' Clearing the sample box forces the operator to enter a fresh reading measured at this
        ' preset before the matching Cal button can be used.
        txtCalSample_1.Text = ""
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim i As Single
        ' The raw preset value is held in a Single and passed as is; each of the four preset
        ' handlers sends its own fixed number.
        i = 33428
        Dim error_message As FT_ERRORS
        error_message = Command_PRESET_ADDRESS_OUTPUT(dserial, i, 1)
        If error_message <> FT_ERRORS.FT_OK Then
            MsgBox("preset 0.5mA  did not work due to communication error")
        Else
            ' This Cal button is revealed only when the preset reached the device, which enforces
            ' preset-then-calibrate order.
            ButtonCal0_5mA_1.Visible = True

        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default


        Exit Sub

ctrl:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub
    Private Sub ButtonPreset19_5mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPreset19_5mA_1.Click
        On Error GoTo ctrl
        txtCalSample_1.Text = ""
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim i As Single
        ' Same flow as the 0.5 mA preset, with its own raw value, revealing the 19.5 mA Cal
        ' button.
        i = 58328
        Dim error_message As FT_ERRORS
        error_message = Command_PRESET_ADDRESS_OUTPUT(dserial, i, 1)

        If error_message <> FT_ERRORS.FT_OK Then
            MsgBox("preset  did not work due to communication error")
        Else
            ButtonCal19_5mA_1.Visible = True

        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default


        Exit Sub

ctrl:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub
    Private Sub ButtonPreset0_0V_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPreset0_0V_1.Click
        On Error GoTo ctrl
        txtCalSample_1.Text = ""
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim i As Single
        ' Same flow, revealing the 0.0 V Cal button on success.
        i = 32768
        Dim error_message As FT_ERRORS
        error_message = Command_PRESET_ADDRESS_OUTPUT(dserial, i, 1)
        If error_message <> FT_ERRORS.FT_OK Then
            MsgBox("preset  did not work due to communication error")
        Else
            ButtonCal0_0V_1.Visible = True

        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub

ctrl:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub
    Private Sub ButtonPreset10_0V_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPreset10_0V_1.Click
        On Error GoTo ctrl
        txtCalSample_1.Text = ""

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim i As Single
        ' Same flow, revealing the 10.0 V Cal button on success.
        i = 62222
        Dim error_message As FT_ERRORS
        error_message = Command_PRESET_ADDRESS_OUTPUT(dserial, i, 1)
        If error_message <> FT_ERRORS.FT_OK Then
            MsgBox("preset  did not work due to communication error")
        Else
            ButtonCal10_0V_1.Visible = True

        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

ctrl:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub

    Private Sub ButtonCal0_5mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal0_5mA_1.Click
        On Error GoTo ctrl
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' The text is compared with numbers through implicit conversion; for example 0.65 passes
        ' (not below 0.2, not above 0.8) while 0.9 is rejected here and nothing is sent; text that
        ' cannot convert raises an error and goes to ctrl.
        If txtCalSample_1.Text < 0.2 Or txtCalSample_1.Text > 0.8 Then
            MsgBox("Cal 0.5mA out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        Dim error_message As FT_ERRORS

        ' The operator's reading is sent with code 34; the other output points use 38, 42 and 46.
        error_message = Command_WRITE_ADDRESS_OUTPUT_CAL(dserial, txtCalSample_1.Text, 34, 1)
        If error_message <> FT_ERRORS.FT_OK Then
            MsgBox("cal 0.5 mA did not work")
        End If
        ' All four output Cal buttons are hidden whether or not the write succeeded, so every new
        ' point needs its Preset button pressed again.
        ButtonCal0_5mA_1.Visible = False
        ButtonCal19_5mA_1.Visible = False
        ButtonCal10_0V_1.Visible = False
        ButtonCal0_0V_1.Visible = False
        txtCalSample_1.Text = ""
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        txtCalSample_1.Text = ""

        Exit Sub
ctrl:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' Unlike the preset handlers, this handler resumes after the failing statement instead of
        ' leaving the method.
        Resume Next

    End Sub

    Private Sub ButtonCal19_5mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal19_5mA_1.Click
        On Error GoTo ctrl
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' Accepted window is 18.8 to 20 inclusive; for example 19.47 passes and 20.1 is rejected.
        If txtCalSample_1.Text < 18.8 Or txtCalSample_1.Text > 20 Then
            MsgBox("Cal 19.5 mA out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        Dim error_message As FT_ERRORS

        ' Sends the reading with code 38.
        error_message = Command_WRITE_ADDRESS_OUTPUT_CAL(dserial, txtCalSample_1.Text, 38, 1)
        If error_message <> FT_ERRORS.FT_OK Then
            MsgBox("cal 19.5 mA did not work")
        End If
        ButtonCal0_5mA_1.Visible = False
        ButtonCal19_5mA_1.Visible = False
        ButtonCal10_0V_1.Visible = False
        ButtonCal0_0V_1.Visible = False
        txtCalSample_1.Text = ""
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
ctrl:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next

    End Sub

    Private Sub ButtonCal0_0V_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal0_0V_1.Click
        On Error GoTo ctrl
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' Accepted window is -0.08 to 0.8; for example 0.02 passes and -0.1 is rejected.
        If txtCalSample_1.Text < -0.08 Or txtCalSample_1.Text > 0.8 Then
            MsgBox("Cal 0.0 V out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        Dim error_message As FT_ERRORS

        ' Sends the reading with code 42.
        error_message = Command_WRITE_ADDRESS_OUTPUT_CAL(dserial, txtCalSample_1.Text, 42, 1)
        If error_message <> FT_ERRORS.FT_OK Then
            MsgBox("cal 0.0 V did not work")
        End If

        ButtonCal0_5mA_1.Visible = False
        ButtonCal19_5mA_1.Visible = False
        ButtonCal10_0V_1.Visible = False
        ButtonCal0_0V_1.Visible = False
        txtCalSample_1.Text = ""
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
ctrl:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next

    End Sub

    Private Sub ButtonCal10_0V_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal10_0V_1.Click
        On Error GoTo ctrl
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' Accepted window is 9 to 11; for example 10.03 passes and 11.2 is rejected.
        If txtCalSample_1.Text < 9 Or txtCalSample_1.Text > 11 Then
            MsgBox("Cal 10.0 V out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        Dim error_message As FT_ERRORS

        ' Sends the reading with code 46.
        error_message = Command_WRITE_ADDRESS_OUTPUT_CAL(dserial, txtCalSample_1.Text, 46, 1)
        If error_message <> FT_ERRORS.FT_OK Then
            MsgBox("cal 10.0 V did not work")
        End If

        ButtonCal0_5mA_1.Visible = False
        ButtonCal19_5mA_1.Visible = False
        ButtonCal10_0V_1.Visible = False
        ButtonCal0_0V_1.Visible = False
        txtCalSample_1.Text = ""
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
ctrl:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next

    End Sub


    Private Sub cmdReadCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReadCal.Click
        On Error GoTo ctrl
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim error_message As FT_ERRORS
        ' Fills CALIB from the device; the boxes below are updated only when the read reports
        ' FT_OK, so on failure they keep their old text.
        error_message = Command_READ_CHANNEL_CAL(dserial, CALIB, 1)
        If error_message <> FT_ERRORS.FT_OK Then
            MsgBox("Error reading calibration")
        Else
            ' Input points are shown from indices 1 and 2, the same numbers passed by the two
            ' input Cal handlers.
            txt18mV.Text = Format(CALIB.IN_CAL_DATA(1), "###0.000")
            txt38mv.Text = Format(CALIB.IN_CAL_DATA(2), "###0.000")
            ' Output indices 0 to 3 map in order to the 0.5 mA, 19.5 mA, 0.0 V and 10.0 V points;
            ' both format strings give three decimals with at least one integer digit, so 0.5
            ' shows as 0.500.
            TxtCalData_0_5mA_1.Text = Format(CALIB.OUT_CAL_DATA(0), "###0.000")
            TxtCalData_19_5mA_1.Text = Format(CALIB.OUT_CAL_DATA(1), "##0.000")
            TxtCalData_0_0V_1.Text = Format(CALIB.OUT_CAL_DATA(2), "###0.000")
            TxtCalData_10_0V_1.Text = Format(CALIB.OUT_CAL_DATA(3), "##0.000")

        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
ctrl:
        MsgBox("Error reading calibration")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub
    End Sub

    Private Sub ButtonFactoryReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFactoryReset.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' The tag box gets focus before the defaults are loaded into the editor.
        txtTagNumber1.Focus()
        DefaultToEditor()
        Me.Cursor = Cursors.WaitCursor


        ' The error handler is set only after DefaultToEditor, so errors in the steps above are
        ' not caught by ctrl.
        On Error GoTo ctrl
        clear_process_data()


        Me.Cursor = Cursors.WaitCursor

        Dim warning As Boolean
        ' A True result from this call means the editor contents could not be turned into
        ' TX_CONFIG, and the device write is skipped.
        warning = write_editor_into_TX_config()
        If warning = True Then
        Else
            ' Here a False result means the device write succeeded; only that case clears the
            ' update flag and leaves before ctrl.
            warning = write_TX_config_to_device()
            If warning = False Then
                Timer1.Enabled = True
                Me.Cursor = Cursors.Default
                Call clr_update()
                Exit Sub
            End If
        End If
' Reached both by a runtime error and by falling through when either write step reports a warning,
' so every failure shows the same message and calls Set_Update.
ctrl:
        MsgBox("error loading data")
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Call Set_Update()
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub Calibration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calibration.Click
        ' These five controls are shown together here and hidden together by ExitCal.
        PanelCalInput.Visible = True

        PanelCalOutput.Visible = True
        cmdReadCal.Visible = True
        ButtonFactoryReset.Visible = True
        ExitCal.Visible = True


    End Sub

    Private Sub ExitCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitCal.Click
        ' Hides the same five controls that Calibration_Click shows; the calibration point buttons
        ' keep their own visibility.
        PanelCalInput.Visible = False
        PanelCalOutput.Visible = False
        cmdReadCal.Visible = False
        ButtonFactoryReset.Visible = False
        ExitCal.Visible = False

    End Sub

    Private Sub Grid_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid.CellContentClick

    End Sub

    Private Sub ToolStripButton1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseEnter
        ' Swaps to the red icon while the pointer is over the button, and the leave handler puts
        ' back the plain one.
        Me.ToolStripButton1.Image = My.Resources.Resources.power26_red
    End Sub

    Private Sub ToolStripButton1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseLeave
        Me.ToolStripButton1.Image = My.Resources.Resources.power26

    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' Each tick shows one frame and flips writeicon, so with the 200 ms interval each frame
        ' lasts 200 ms and one full blink takes 400 ms.
        If writeicon = True Then

            Me.ToolStripButtonWrite.Image = My.Resources.Resources.download61_blue

        Else

            Me.ToolStripButtonWrite.Image = My.Resources.Resources.download61_blue_no_arrow


        End If

        writeicon = Not writeicon
    End Sub

    Private Sub ToolStripButtonWrite_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseEnter
        ' The timer is enabled before its interval is set, so the first tick may use the previous
        ' interval.
        Timer2.Enabled = True
        Timer2.Interval = 200


    End Sub

    Private Sub ToolStripButtonWrite_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseLeave

        Timer2.Enabled = False
        ' Leaving stops the blink and restores the base download icon, which is neither of the two
        ' blink frames.
        Me.ToolStripButtonWrite.Image = My.Resources.Resources.download61
    End Sub


    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        ' Works like Timer2 with readicon, alternating between the two upload frames.
        If readicon = True Then

            Me.ToolStripButtonRead.Image = My.Resources.Resources.upload36_blue_no_arrow

        Else

            Me.ToolStripButtonRead.Image = My.Resources.Resources.upload36


        End If

        readicon = Not readicon

    End Sub

    Private Sub ToolStripButtonRead_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.MouseEnter
        Timer3.Enabled = True
        Timer3.Interval = 200


    End Sub

    Private Sub ToolStripButtonRead_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.MouseLeave
        ' The restored image is one of the blink frames, so the icon always comes to rest as
        ' upload36.
        Timer3.Enabled = False
        Me.ToolStripButtonRead.Image = My.Resources.Resources.upload36

    End Sub


    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        ' Alternates the record icon frames on each tick by flipping recordicon.
        If recordicon = True Then
            Me.ToolStripButtonScan.Image = My.Resources.Resources.record8red

        Else

            Me.ToolStripButtonScan.Image = My.Resources.Resources.record8withoutcircle

        End If

        recordicon = Not recordicon

    End Sub

    Private Sub ToolStripButtonScan_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.MouseEnter
        ' A plain hover swap; it does not touch Timer4.
        Me.ToolStripButtonScan.Image = My.Resources.Resources.record8red
    End Sub

    Private Sub ToolStripButtonScan_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.MouseLeave
        Me.ToolStripButtonScan.Image = My.Resources.Resources.record8
    End Sub

    Private Sub ButtonScreen_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonScreen.MouseEnter
        Me.ButtonScreen.Image = My.Resources.Resources.player4_green
    End Sub

    Private Sub ButtonScreen_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonScreen.MouseLeave
        Me.ButtonScreen.Image = My.Resources.Resources.player4

    End Sub

    Private Sub ToolStripButton1WorkingSave_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseEnter
        ' This button's hover feedback changes text colour rather than its image.
        Me.ToolStripButton1WorkingSave.ForeColor = Color.Blue
    End Sub

    Private Sub ToolStripButton1WorkingSave_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseLeave
        Me.ToolStripButton1WorkingSave.ForeColor = Color.Black
    End Sub

    Private Sub ToolStripButton1WorkingLoad_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseEnter
        ' The colour doubles as state: only black turns blue on hover, so any other colour is
        ' kept.
        If Me.ToolStripButton1WorkingLoad.ForeColor = Color.Black Then
            Me.ToolStripButton1WorkingLoad.ForeColor = Color.Blue
        Else
            ' leave at red mean read occured
        End If
    End Sub

    Private Sub ToolStripButton1WorkingLoad_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseLeave
        ' Only the hover blue goes back to black, which keeps any other colour after the pointer
        ' leaves.
        If Me.ToolStripButton1WorkingLoad.ForeColor = Color.Blue Then
            Me.ToolStripButton1WorkingLoad.ForeColor = Color.Black
        Else
            ' leave at red mean read occured
        End If
    End Sub


    Private Sub Help_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Help.MouseEnter
        Me.Help.Image = My.Resources.Resources.question3blue

    End Sub

    Private Sub Help_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Help.MouseLeave
        Me.Help.Image = My.Resources.Resources.question3

    End Sub

    Private Sub READPROCESS_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.MouseEnter
        Me.READPROCESS.Image = My.Resources.Resources.teacherreading_red

    End Sub

    Private Sub READPROCESS_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.MouseLeave
        Me.READPROCESS.Image = My.Resources.Resources.teacherreading

    End Sub


    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        ' Flips between the two sync frames on each tick to animate the warning icon.
        If sync = True Then
            Me.ToolStripWarning.Image = My.Resources.Resources.synchronization5_red
        Else
            Me.ToolStripWarning.Image = My.Resources.Resources.synchronization5_red_90

        End If

        sync = Not sync
    End Sub


    Private Sub ToolStripWarning_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripWarning.VisibleChanged
        ' VisibleChanged fires when the warning is shown and when it is hidden, and in both cases
        ' the timer is started.
        Timer5.Interval = 200 '5hz
        Timer5.Enabled = True
    End Sub

    Private Sub ToolStripButtonFileSave_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseEnter
        Me.ToolStripButtonFileSave.Image = My.Resources.Resources.floppy1_blue

    End Sub

    Private Sub ToolStripButtonFileSave_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseLeave
        Me.ToolStripButtonFileSave.Image = My.Resources.Resources.floppy1

    End Sub


    Private Sub ProcessOutHigh_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProcessOutHigh.GotFocus

    End Sub

    Private Sub ProcessOutHigh_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProcessOutHigh.ValueChanged
        ' The loading flag keeps these checks from running while values are set during loading.
        If loading = False Then
            Call Set_Update()
            ' A zero span is refused: for example, if low is 20 and high is set to 20, both are
            ' reset to min_process and max_process; these assignments raise ValueChanged again
            ' while loading is still False.
            If ProcessOutLow.Value = ProcessOutHigh.Value Then
                ProcessOutLow.Value = min_process
                ProcessOutHigh.Value = max_process
                MessageBox.Show("Process range cannot have a span of zero, min max range set")
            End If
            ' Showing the warning icon starts its blink through ToolStripWarning_VisibleChanged.
            ToolStripWarning.Visible = True
        End If
    End Sub

    Private Sub ProcessOutLow_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProcessOutLow.GotFocus
        'Must write editor data to TX_CONFIG 
        Dim value As Boolean
        ' The returned warning flag is stored but not checked, so a failed transfer goes
        ' unreported here.
        value = write_editor_into_TX_config()

    End Sub

    Private Sub ProcessOutLow_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProcessOutLow.ValueChanged
        ' Mirrors ProcessOutHigh_ValueChanged, so a change from either control runs the same
        ' zero-span check.
        If loading = False Then
            Call Set_Update()

            If ProcessOutLow.Value = ProcessOutHigh.Value Then
                ProcessOutLow.Value = min_process
                ProcessOutHigh.Value = max_process
                MessageBox.Show("Process range cannot have a span of zero, min max range set")
            End If
            ToolStripWarning.Visible = True
        End If
    End Sub


End Class
