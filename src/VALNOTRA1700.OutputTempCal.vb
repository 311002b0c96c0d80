' Calibrates a VALNOTRA1700 device and shows its stored calibration, working through the serial
' handle dserial and the shared records CAL_VALNOTRA1700 and VALNOTRA1700_CONFIG. Each device
' handler stops Timer1 and shows a wait cursor before talking to the device, and restores both on
' every way out. The output calibration handlers follow a fixed order: read the stored
' calibration, replace one output field with the value typed in txtCalSample, write the record
' back, then re-enable retransmission. The input calibration handlers load a fixed configuration
' into VALNOTRA1700_CONFIG, push it into the editor, write it, wait, run the device
' self-calibration, then call ToolStripButton1_Click twice.
Partial Public Class VALNOTRA1700
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The home button only closes this form.
    ''' </summary>
    Private Sub ToolStripButtonHome_Click(sender As Object, e As EventArgs) Handles ToolStripButtonHome.Click
        Me.Close()
    End Sub


    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs) Handles Panel1.Paint

    End Sub


    ''' <summary>
    ''' Any change to the box, checking or unchecking, shows the warning; nothing in this file hides
    ''' it again.
    ''' </summary>
    Private Sub optComp_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxOptComp.CheckedChanged

        ToolStripWarning.Visible = True

    End Sub


    ''' <summary>
    ''' Only shows the calibration panel; nothing in this file hides it.
    ''' </summary>
    Private Sub Calibration_Click(sender As Object, e As EventArgs) Handles Calibration.Click
        PanelCal.Visible = True
    End Sub


    ''' <summary>
    ''' Reads the calibration record from the device into CAL_VALNOTRA1700 and shows each field in
    ''' its text box. On a failed read no box is changed, so the boxes keep whatever they showed
    ''' before.
    ''' </summary>
    Private Sub cmdReadCal_Click(sender As Object, e As EventArgs) Handles cmdReadCal.Click
        On Error GoTo L0
        Dim ret As FT_ERRORS
        ' Timer1 stays off for the whole exchange so its ticks cannot run while the device is
        ' being read.
        Timer1.Enabled = False


        Me.Cursor = Cursors.WaitCursor
        ret = Command_READ_DM2000_CAL(dserial, CAL_VALNOTRA1700)
        If ret <> FT_ERRORS.FT_OK Then
            MsgBox("Error reading calibration")
        Else
            ' Input fields use one decimal place. For example, a stored 49.96 shows as "50.0" and
            ' 0.04 shows as "0.0".
            txtCal0mV.Text = Format(CAL_VALNOTRA1700.lo_mv, "###0.0")
            txtCal50mV.Text = Format(CAL_VALNOTRA1700.hi_mv, "###0.0")
            txtCal200mV.Text = Format(CAL_VALNOTRA1700.hi_200mV_in, "##0.0")
            txtCal100R.Text = Format(CAL_VALNOTRA1700.lo_rtd, "###0.0")
            txtCal300R.Text = Format(CAL_VALNOTRA1700.hi_rtd, "###0.0")
            txtCal0mA.Text = Format(CAL_VALNOTRA1700.lo_mA_in, "##0.0")
            txtCal20mA.Text = Format(CAL_VALNOTRA1700.hi_mA_in, "##0.0")
            txt1VCal.Text = Format(CAL_VALNOTRA1700.hi_1V_in, "##0.0")
            txtCal10V.Text = Format(CAL_VALNOTRA1700.hi_10V_in, "##0.0")
            txtCalW.Text = Format(CAL_VALNOTRA1700.hi_cal_slide_wire, "##0.0")
            ' Output calibration fields use three decimals, so 19.9876 shows as "19.988".
            TxtCalOutput4mA.Text = Format(CAL_VALNOTRA1700.lo_ma, "###0.000")
            TxtCalOutput20mA.Text = Format(CAL_VALNOTRA1700.hi_mA, "##0.000")
            TxtCalOutput10V.Text = Format(CAL_VALNOTRA1700.hi_voltage_output, "##0.000")
        End If
        Timer1.Enabled = True   'Reset new config timer
        Me.Cursor = Cursors.Default
        Exit Sub
' Resume Next continues at the statement after the one that raised the error, so the handler goes
' on from that point after the message.
L0:
        MsgBox("Error reading calibration")
        Timer1.Enabled = True   'Reset new config timer
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub



    ''' <summary>
    ''' Sends the 4 mA preset command. txtCalSample is then set to "????" whether or not the command
    ''' worked, so the user must type a measured value before ButtonCalOut4mA will pass its range
    ''' check.
    ''' </summary>
    Private Sub ButtonPreset4mA_Click(sender As Object, e As EventArgs) Handles ButtonPreset4mA.Click
        On Error GoTo L0
        Dim ret As FT_ERRORS
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        ret = Command_PRESET_VALNOTRA16xx_4mA_COUNT(dserial)
        If ret <> FT_ERRORS.FT_OK Then
            MsgBox("Cal 2 mA  did not work due to communication error")
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        txtCalSample.Text = "????"
        Exit Sub
L0:
        MsgBox("Cal 2mA  did not work ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub


    ''' <summary>
    ''' Sends the 20 mA preset command and, as in the 4 mA case, sets txtCalSample to "????"
    ''' afterwards, whatever the result.
    ''' </summary>
    Private Sub ButtonPreset20mA_Click(sender As Object, e As EventArgs) Handles ButtonPreset20mA.Click
        On Error GoTo L0
        Dim ret As FT_ERRORS
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        ret = Command_PRESET_VALNOTRA16xx_20mA_COUNT(dserial)
        If ret <> FT_ERRORS.FT_OK Then
            MsgBox("Cal 20 mA  did not work due to communication error")
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        txtCalSample.Text = "????"
        Exit Sub
L0:
        MsgBox("Cal 20 mA  did not work ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Runs the preset step that comes before ButtonCalOut10V and ends by setting txtCalSample to
    ''' "????".
    ''' </summary>
    Private Sub ButtonPreset10V_Click(sender As Object, e As EventArgs) Handles ButtonPreset10V.Click
        On Error GoTo L0
        Dim ret As FT_ERRORS
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        ret = Command_PRESET_VALNOTRA16xx_20mA_COUNT(dserial)
        If ret <> FT_ERRORS.FT_OK Then
            MsgBox("Cal 10V   did not work due to communication error")
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        txtCalSample.Text = "????"
        Exit Sub
L0:
        MsgBox("Cal 10V did not work ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Stores the measured low output from txtCalSample into lo_ma in three device steps: read
    ''' calibration, write calibration, enable retransmission.
    ''' </summary>
    Private Sub ButtonCalOut4mA_Click(sender As Object, e As EventArgs) Handles ButtonCalOut4mA.Click


        On Error GoTo L0
        Dim ret As FT_ERRORS
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' The text is converted to a number for the comparison, and both ends are accepted: "2.03"
        ' passes, "1.5" passes and "2.6" is rejected. Text that is not a number, such as "????",
        ' raises a conversion error that jumps to L0.
        If txtCalSample.Text < 1.5 Or txtCalSample.Text > 2.5 Then
            MsgBox("Cal out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' The stored calibration is read back first, so Command_SET_VALNOTRA1700_CAL writes the
        ' device's own values for every field except lo_ma. Otherwise it would send whatever
        ' CAL_VALNOTRA1700 last held.
        ret = Command_READ_DM2000_CAL(dserial, CAL_VALNOTRA1700)
        If ret <> FT_ERRORS.FT_OK Then
            MsgBox("Cal did not work ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            txtCalSample.Text = "Error"
            Exit Sub
        End If
        ' The text is converted to the type of lo_ma. Only this field differs from what was just
        ' read from the device.
        CAL_VALNOTRA1700.lo_ma = txtCalSample.Text

        ret = Command_SET_VALNOTRA1700_CAL(dserial, CAL_VALNOTRA1700)
        If ret <> FT_ERRORS.FT_OK Then
            MsgBox("Cal did not work ")
            ' The "Error" marker is tested at the end of the handler to decide whether the box is
            ' cleared.
            txtCalSample.Text = "Error"

        End If
        ' Retransmission is enabled even when the calibration write failed, so the device does not
        ' stay in the preset state.
        ret = Command_ENABLE_VALNOTRA16xx_RETRAN(dserial)
        If ret <> FT_ERRORS.FT_OK Then
            MsgBox("Enable re-tran  did not work due to communication error")
            txtCalSample.Text = "Error"

        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' After a full success the box is cleared, so the value cannot be reused by accident.
        ' After any failure it keeps "Error".
        If txtCalSample.Text <> "Error" Then txtCalSample.Text = ""
        Exit Sub
' Unlike the preset handlers, this handler exits here instead of resuming, so no later device step
' runs after an error.
L0:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

    End Sub

    ''' <summary>
    ''' Same sequence as ButtonCalOut4mA, but the measured value goes into hi_mA.
    ''' </summary>
    Private Sub ButtonCalOut20mA_Click(sender As Object, e As EventArgs) Handles ButtonCalOut20mA.Click

        On Error GoTo L0
        Dim ret As FT_ERRORS
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' The accepted range is 18.5 to 21 inclusive. For example, "20.02" passes and "21.3" is
        ' rejected.
        If txtCalSample.Text < 18.5 Or txtCalSample.Text > 21 Then
            MsgBox("Cal out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ret = Command_READ_DM2000_CAL(dserial, CAL_VALNOTRA1700)
        If ret <> FT_ERRORS.FT_OK Then
            MsgBox("Cal did not work ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            txtCalSample.Text = "Error"
            Exit Sub
        End If
        ' Only hi_mA replaces the value read back. lo_ma and the other fields keep the device's
        ' stored values.
        CAL_VALNOTRA1700.hi_mA = txtCalSample.Text

        ret = Command_SET_VALNOTRA1700_CAL(dserial, CAL_VALNOTRA1700)
        If ret <> FT_ERRORS.FT_OK Then
            MsgBox("Cal did not work ")
            txtCalSample.Text = "Error"

        End If
        ret = Command_ENABLE_VALNOTRA16xx_RETRAN(dserial)
        If ret <> FT_ERRORS.FT_OK Then
            MsgBox("Enable re-tran  did not work due to communication error")
            txtCalSample.Text = "Error"

        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        If txtCalSample.Text <> "Error" Then txtCalSample.Text = ""
        Exit Sub
L0:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

    End Sub


    ''' <summary>
    ''' Same sequence as ButtonCalOut4mA, but the measured value goes into hi_voltage_output.
    ''' </summary>
    Private Sub ButtonCalOut10V_Click(sender As Object, e As EventArgs) Handles ButtonCalOut10V.Click

        On Error GoTo L0
        Dim ret As FT_ERRORS
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' The accepted range is 9 to 11 volts inclusive. For example, "10.01" passes and "8.9" is
        ' rejected.
        If txtCalSample.Text < 9 Or txtCalSample.Text > 11 Then
            MsgBox("Cal out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ret = Command_READ_DM2000_CAL(dserial, CAL_VALNOTRA1700)
        If ret <> FT_ERRORS.FT_OK Then
            MsgBox("Cal did not work ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            txtCalSample.Text = "Error"
            Exit Sub
        End If
        ' Only hi_voltage_output replaces the value read back before the record is written.
        CAL_VALNOTRA1700.hi_voltage_output = txtCalSample.Text

        ret = Command_SET_VALNOTRA1700_CAL(dserial, CAL_VALNOTRA1700)
        If ret <> FT_ERRORS.FT_OK Then
            MsgBox("Cal did not work ")
            txtCalSample.Text = "Error"

        End If
        ret = Command_ENABLE_VALNOTRA16xx_RETRAN(dserial)
        If ret <> FT_ERRORS.FT_OK Then
            MsgBox("Enable re-tran  did not work due to communication error")
            txtCalSample.Text = "Error"

        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        If txtCalSample.Text <> "Error" Then txtCalSample.Text = ""
        Exit Sub
L0:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

    End Sub

    ''' <summary>
    ''' Runs the 100 ohm input calibration. It writes a fixed RTD setup to the device, waits, starts
    ''' the 100 ohm self-calibration, then calls ToolStripButton1_Click twice with pauses between
    ''' the calls.
    ''' </summary>
    Private Sub ButtonCal100R_Click(sender As Object, e As EventArgs) Handles ButtonCal100R.Click
        On Error GoTo L0
        Dim ret As FT_ERRORS
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' loading stays True while VALNOTRA1700_CONFIG is filled and is cleared before ConfigToEditor
        ' copies it into the editor.
        loading = True
        'RTD 0-400
        input_type = 36
        VALNOTRA1700_CONFIG.range_code = 36
        VALNOTRA1700_CONFIG.units = 0
        VALNOTRA1700_CONFIG.resolution = 1

        ' Display input and scale cover the same 100 to 300 span, so the displayed value equals
        ' the measured value. For example, 100 ohms displays as 100.
        VALNOTRA1700_CONFIG.display_lo_in = 100
        VALNOTRA1700_CONFIG.display_hi_in = 300
        VALNOTRA1700_CONFIG.display_lo_scale = 100
        VALNOTRA1700_CONFIG.display_hi_scale = 300


        ' Both trips are set to the low end of the span with no action and no delays.
        VALNOTRA1700_CONFIG.trip1_setpoint = 100
        VALNOTRA1700_CONFIG.trip1_Hyst = 0.1
        VALNOTRA1700_CONFIG.trip_1_action = 0
        VALNOTRA1700_CONFIG.trip_1_off_delay = 0
        VALNOTRA1700_CONFIG.trip_1_on_delay = 0

        VALNOTRA1700_CONFIG.trip2_setpoint = 100
        VALNOTRA1700_CONFIG.trip2_Hyst = 0.1
        VALNOTRA1700_CONFIG.trip_2_action = 0
        VALNOTRA1700_CONFIG.trip_2_on_delay = 0
        VALNOTRA1700_CONFIG.trip_2_off_delay = 0

        ' The output range spans the same 100 to 300 as the display, with trims, damping and lock
        ' cleared. The user output is 4 to 20 with a 21.5 fault signal.
        VALNOTRA1700_CONFIG.output_type = 0
        VALNOTRA1700_CONFIG.output_lo_range = 100
        VALNOTRA1700_CONFIG.output_hi_range = 300
        VALNOTRA1700_CONFIG.output_lo_trim = 0
        VALNOTRA1700_CONFIG.output_hi_trim = 0
        VALNOTRA1700_CONFIG.Damp_raise = 0
        VALNOTRA1700_CONFIG.Damp_lower = 0
        VALNOTRA1700_CONFIG.up_scale = 0
        VALNOTRA1700_CONFIG.User_voltage_load = 100000
        VALNOTRA1700_CONFIG.user_output_lo = 4
        VALNOTRA1700_CONFIG.user_output_hi = 20
        VALNOTRA1700_CONFIG.user_set_fault_signal = 21.5
        VALNOTRA1700_CONFIG.lock_trim = 0
        ' The tag records which calibration configuration was written. It is the only
        ' configuration field that differs between the 100 ohm and 300 ohm handlers.
        VALNOTRA1700_CONFIG.device_tag = "100 Ohms Calibration "
        loading = False
        ' ConfigToEditor runs only after loading is cleared, and the write handler then runs after
        ' the editor has been updated.
        ConfigToEditor()
        Me.Refresh()
        ' The write handler is called directly with 1 as sender and Nothing as event arguments.
        ToolStripButtonWrite_Click(1, Nothing)
        ' The wait cursor is set again so it shows during the sleeps that follow the write.
        Me.Cursor = Cursors.WaitCursor
        Sleep(4000) ' wait for config to send
        ' The self-calibration starts only after the 4 second wait for the written configuration.
        ret = Command_SELF_CAL_VALNOTRA16xx_100R(dserial)
        ' On failure the handler returns without calling ToolStripButton1_Click.
        If ret <> FT_ERRORS.FT_OK Then
            MsgBox("100 R  Cal did not work")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        Sleep(1000) ' wait for Calibration
        ToolStripButton1_Click(1, Nothing)
        Sleep(1000) ' wait for config to send
        ToolStripButton1_Click(1, Nothing)

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub
' Resume Next continues at the statement after the one that raised the error, so the rest of the
' sequence may still run after the message.
L0:
        MsgBox("100R  Cal did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next

    End Sub

    ''' <summary>
    ''' Same sequence and configuration as ButtonCal100R, except for the tag and the 300 ohm
    ''' self-calibration command.
    ''' </summary>
    Private Sub ButtonCal300R_Click(sender As Object, e As EventArgs) Handles ButtonCal300R.Click

        On Error GoTo L0
        Dim ret As FT_ERRORS
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        loading = True
        'RTD 0-400
        input_type = 36
        VALNOTRA1700_CONFIG.range_code = 36
        VALNOTRA1700_CONFIG.units = 0
        VALNOTRA1700_CONFIG.resolution = 1

        VALNOTRA1700_CONFIG.display_lo_in = 100
        VALNOTRA1700_CONFIG.display_hi_in = 300
        VALNOTRA1700_CONFIG.display_lo_scale = 100
        VALNOTRA1700_CONFIG.display_hi_scale = 300


        VALNOTRA1700_CONFIG.trip1_setpoint = 100
        VALNOTRA1700_CONFIG.trip1_Hyst = 0.1
        VALNOTRA1700_CONFIG.trip_1_action = 0
        VALNOTRA1700_CONFIG.trip_1_off_delay = 0
        VALNOTRA1700_CONFIG.trip_1_on_delay = 0

        VALNOTRA1700_CONFIG.trip2_setpoint = 100
        VALNOTRA1700_CONFIG.trip2_Hyst = 0.1
        VALNOTRA1700_CONFIG.trip_2_action = 0
        VALNOTRA1700_CONFIG.trip_2_on_delay = 0
        VALNOTRA1700_CONFIG.trip_2_off_delay = 0

        VALNOTRA1700_CONFIG.output_type = 0
        VALNOTRA1700_CONFIG.output_lo_range = 100
        VALNOTRA1700_CONFIG.output_hi_range = 300
        VALNOTRA1700_CONFIG.output_lo_trim = 0
        VALNOTRA1700_CONFIG.output_hi_trim = 0
        VALNOTRA1700_CONFIG.Damp_raise = 0
        VALNOTRA1700_CONFIG.Damp_lower = 0
        VALNOTRA1700_CONFIG.up_scale = 0
        VALNOTRA1700_CONFIG.User_voltage_load = 100000
        VALNOTRA1700_CONFIG.user_output_lo = 4
        VALNOTRA1700_CONFIG.user_output_hi = 20
        VALNOTRA1700_CONFIG.user_set_fault_signal = 21.5
        VALNOTRA1700_CONFIG.lock_trim = 0
        VALNOTRA1700_CONFIG.device_tag = "300 Ohms Calibration "
        loading = False
        ConfigToEditor()
        Me.Refresh()
        ToolStripButtonWrite_Click(1, Nothing)
        Me.Cursor = Cursors.WaitCursor
        Sleep(4000) ' wait for config to send
        ret = Command_SELF_CAL_VALNOTRA16xx_300R(dserial)
        If ret <> FT_ERRORS.FT_OK Then
            MsgBox("300 R  Cal did not work")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        Sleep(1000) ' wait for Calibration
        ToolStripButton1_Click(1, Nothing)
        Sleep(1000) ' wait for config to send
        ToolStripButton1_Click(1, Nothing)

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub
L0:
        MsgBox("300R  Cal did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next

    End Sub

    ''' <summary>
    ''' Runs the 0 mV input calibration with the same sequence as the resistance handlers, but uses
    ''' range code 30 and a 0 to 50 span.
    ''' </summary>
    Private Sub ButtonCal0mV_Click(sender As Object, e As EventArgs) Handles ButtonCal0mV.Click

        On Error GoTo L0
        Dim ret As FT_ERRORS
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        loading = True
        input_type = 30
        VALNOTRA1700_CONFIG.range_code = 30
        VALNOTRA1700_CONFIG.units = 0
        VALNOTRA1700_CONFIG.resolution = 1

        ' Display input and scale both cover 0 to 50, so an input of 25 displays as 25.
        VALNOTRA1700_CONFIG.display_lo_in = 0
        VALNOTRA1700_CONFIG.display_hi_in = 50
        VALNOTRA1700_CONFIG.display_lo_scale = 0
        VALNOTRA1700_CONFIG.display_hi_scale = 50


        ' Both trip setpoints sit at 25, the middle of the 0 to 50 span.
        VALNOTRA1700_CONFIG.trip1_setpoint = 25
        VALNOTRA1700_CONFIG.trip1_Hyst = 0.1
        VALNOTRA1700_CONFIG.trip_1_action = 0
        VALNOTRA1700_CONFIG.trip_1_off_delay = 0
        VALNOTRA1700_CONFIG.trip_1_on_delay = 0

        VALNOTRA1700_CONFIG.trip2_setpoint = 25
        VALNOTRA1700_CONFIG.trip2_Hyst = 0.1
        VALNOTRA1700_CONFIG.trip_2_action = 0
        VALNOTRA1700_CONFIG.trip_2_on_delay = 0
        VALNOTRA1700_CONFIG.trip_2_off_delay = 0

        VALNOTRA1700_CONFIG.output_type = 0
        VALNOTRA1700_CONFIG.output_lo_range = 0
        VALNOTRA1700_CONFIG.output_hi_range = 50
        VALNOTRA1700_CONFIG.output_lo_trim = 0
        VALNOTRA1700_CONFIG.output_hi_trim = 0
        VALNOTRA1700_CONFIG.Damp_raise = 0
        VALNOTRA1700_CONFIG.Damp_lower = 0
        VALNOTRA1700_CONFIG.up_scale = 0
        VALNOTRA1700_CONFIG.User_voltage_load = 100000
        VALNOTRA1700_CONFIG.user_output_lo = 4
        VALNOTRA1700_CONFIG.user_output_hi = 20
        VALNOTRA1700_CONFIG.user_set_fault_signal = 21.5
        VALNOTRA1700_CONFIG.lock_trim = 0
        VALNOTRA1700_CONFIG.device_tag = " 0mV Calibration "
        loading = False
        ConfigToEditor()
        Me.Refresh()
        ToolStripButtonWrite_Click(1, Nothing)
        Me.Cursor = Cursors.WaitCursor
        Sleep(4000) ' wait for config to send
        ' The 0 mV self-calibration runs after the configuration write and the 4 second wait.
        ret = Command_SELF_CAL_VALNOTRA16xx_0mV(dserial)
        If ret <> FT_ERRORS.FT_OK Then
            MsgBox("0mV Cal did not work")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        Sleep(1000) ' wait for Calibration
        ToolStripButton1_Click(1, Nothing)
        Sleep(1000) ' wait for config to send
        ToolStripButton1_Click(1, Nothing)

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub
L0:
        MsgBox("0mV  Cal did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next


    End Sub

    ''' <summary>
    ''' Writes the same configuration as ButtonCal0mV apart from the tag, then runs the 50 mV
    ''' self-calibration.
    ''' </summary>
    Private Sub ButtonCal50mV_Click(sender As Object, e As EventArgs) Handles ButtonCal50mV.Click
        On Error GoTo L0
        Dim ret As FT_ERRORS
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        loading = True
        input_type = 30
        VALNOTRA1700_CONFIG.range_code = 30
        VALNOTRA1700_CONFIG.units = 0
        VALNOTRA1700_CONFIG.resolution = 1

        VALNOTRA1700_CONFIG.display_lo_in = 0
        VALNOTRA1700_CONFIG.display_hi_in = 50
        VALNOTRA1700_CONFIG.display_lo_scale = 0
        VALNOTRA1700_CONFIG.display_hi_scale = 50


        VALNOTRA1700_CONFIG.trip1_setpoint = 25
        VALNOTRA1700_CONFIG.trip1_Hyst = 0.1
        VALNOTRA1700_CONFIG.trip_1_action = 0
        VALNOTRA1700_CONFIG.trip_1_off_delay = 0
        VALNOTRA1700_CONFIG.trip_1_on_delay = 0

        VALNOTRA1700_CONFIG.trip2_setpoint = 25
        VALNOTRA1700_CONFIG.trip2_Hyst = 0.1
        VALNOTRA1700_CONFIG.trip_2_action = 0
        VALNOTRA1700_CONFIG.trip_2_on_delay = 0
        VALNOTRA1700_CONFIG.trip_2_off_delay = 0

        VALNOTRA1700_CONFIG.output_type = 0
        VALNOTRA1700_CONFIG.output_lo_range = 0
        VALNOTRA1700_CONFIG.output_hi_range = 50
        VALNOTRA1700_CONFIG.output_lo_trim = 0
        VALNOTRA1700_CONFIG.output_hi_trim = 0
        VALNOTRA1700_CONFIG.Damp_raise = 0
        VALNOTRA1700_CONFIG.Damp_lower = 0
        VALNOTRA1700_CONFIG.up_scale = 0
        VALNOTRA1700_CONFIG.User_voltage_load = 100000
        VALNOTRA1700_CONFIG.user_output_lo = 4
        VALNOTRA1700_CONFIG.user_output_hi = 20
        VALNOTRA1700_CONFIG.user_set_fault_signal = 21.5
        VALNOTRA1700_CONFIG.lock_trim = 0
        VALNOTRA1700_CONFIG.device_tag = " 50mV Calibration "
        loading = False
        ConfigToEditor()
        Me.Refresh()
        ToolStripButtonWrite_Click(1, Nothing)
        Me.Cursor = Cursors.WaitCursor
        Sleep(4000) ' wait for config to send
        ' The self-calibration runs only after the configuration has been written and the 4 second
        ' wait has passed.
        ret = Command_SELF_CAL_VALNOTRA16xx_50mV(dserial)
        If ret <> FT_ERRORS.FT_OK Then
            MsgBox("50mV Cal did not work")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        Sleep(1000) ' wait for Calibration
        ToolStripButton1_Click(1, Nothing)
        Sleep(1000) ' wait for config to send
        ToolStripButton1_Click(1, Nothing)

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub
' Resume Next continues at the statement after the one that raised the error, as in the other
' input calibration handlers.
L0:
        MsgBox("50mV  Cal did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub
End Class
