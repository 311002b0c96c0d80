' Handles the form's edits for totalizer channel B, sensor A, the relay and the analog output,
' plus reset commands and toolbar hover and blink effects. Most edit handlers share one pattern:
' when loading is False they show ToolStripWarning as the pending-change flag, some copy the
' control value into a byte_data or float_data slot of VALNOTRA1600F_DATA, and some then call
' write_VALNOTRA1600F_config_to_editor. Output handlers also check ReadingConfig so that reading a
' configuration does not overwrite stored limits or load default values. Reset handlers pause
' Timer1, send a command over dserial, report a non-FT_OK result and then restore Timer1 and the
' cursor. Timers 2 to 5 blink icons by swapping between two images on each tick under a Boolean
' flag.
Imports System.Threading
Imports System.Management
Partial Public Class VALNOTRA1600F_BASIC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The B channel handlers only raise the pending-change warning and copy nothing into
    ''' VALNOTRA1600F_DATA. The loading check keeps controls being filled from a device or file from
    ''' flagging a change.
    ''' </summary>
    Private Sub ProcessLow_B_ValueChanged(sender As System.Object, e As System.EventArgs)
        If loading = False Then
            ToolStripWarning.Visible = True
        End If

        End Sub

    Private Sub SignalInHigh_B_ValueChanged(sender As System.Object, e As System.EventArgs)
        If loading = False Then
            ToolStripWarning.Visible = True
        End If

        End Sub

    Private Sub ProcessHigh_B_ValueChanged(sender As System.Object, e As System.EventArgs)
        If loading = False Then
            ToolStripWarning.Visible = True
        End If


    End Sub

    ''' <summary>
    ''' TextChanged fires for every keystroke, so the warning appears on the first character typed
    ''' into TotalUnits_B.
    ''' </summary>
    Private Sub TotalUnits_B_TextChanged(sender As System.Object, e As System.EventArgs)
        If loading = False Then
            ToolStripWarning.Visible = True
        End If

        End Sub

    Private Sub TimeBase_B_SelectedIndexChanged(sender As System.Object, e As System.EventArgs)
        If loading = False Then
            ToolStripWarning.Visible = True
        End If

        End Sub


    Private Sub Factor_B_ValueChanged(sender As System.Object, e As System.EventArgs)
        If loading = False Then
            ToolStripWarning.Visible = True
        End If
    End Sub

    Private Sub Divisor_B_ValueChanged(sender As System.Object, e As System.EventArgs)
        If loading = False Then
            ToolStripWarning.Visible = True
        End If
    End Sub

    Private Sub CountDown_B_CheckedChanged(sender As System.Object, e As System.EventArgs)
        If loading = False Then
            ToolStripWarning.Visible = True
        End If
    End Sub

    Private Sub CountUp_B_CheckedChanged(sender As System.Object, e As System.EventArgs)
        If loading = False Then
            ToolStripWarning.Visible = True
        End If
    End Sub

    Private Sub TotalStart_B_ValueChanged(sender As System.Object, e As System.EventArgs)
        If loading = False Then
            ToolStripWarning.Visible = True
        End If
    End Sub

    Private Sub totalreset_B_ValueChanged(sender As System.Object, e As System.EventArgs)
        If loading = False Then
            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Sends reset address 1 through Command_RESET_TOTAL_ADDRESS_MODE. The reset handlers in this
    ''' file differ only in the address they send (1, 2, 3, 4 or 7) and the wording of their
    ''' message. Timer1 is stopped before the command and restarted on both the normal path and the
    ''' error path. The wait cursor is shown while the call blocks.
    ''' </summary>
    Private Sub ResetTotalA_Click(sender As System.Object, e As System.EventArgs)
        On Error GoTo EndError
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim Address As Decimal
        Dim return_code As FT_ERRORS
        Address = 1
        return_code = Command_RESET_TOTAL_ADDRESS_MODE(dserial, Address, 1)
        ' Only a result other than FT_OK produces this message. A successful reset shows no
        ' confirmation.
        If return_code <> FT_ERRORS.FT_OK Then
            MsgBox("Reset  did not work due to communication error")
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub
' Resume Next returns to the statement after the one that raised the error. The rest of the body
' therefore still runs through to Exit Sub, after the message and after the timer and cursor have
' been restored here.
EndError:
        MsgBox("Exit Reset ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next

    End Sub

    ''' <summary>
    ''' Same sequence as ResetTotalA_Click, with address 2.
    ''' </summary>
    Private Sub ResetTotalB_Click(sender As System.Object, e As System.EventArgs)
        On Error GoTo EndError
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim Address As Decimal
        Dim return_code As FT_ERRORS
        Address = 2
        return_code = Command_RESET_TOTAL_ADDRESS_MODE(dserial, Address, 1)
        If return_code <> FT_ERRORS.FT_OK Then
            MsgBox("Reste  did not work due to communication error")
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub
EndError:
        MsgBox("Exit Reset ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Same sequence as the other total resets, with address 4.
    ''' </summary>
    Private Sub ResetFunction_Click(sender As System.Object, e As System.EventArgs)
        On Error GoTo EndError
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim Address As Decimal
        Dim return_code As FT_ERRORS
        Address = 4
        return_code = Command_RESET_TOTAL_ADDRESS_MODE(dserial, Address, 1)
        If return_code <> FT_ERRORS.FT_OK Then
            MsgBox("Reste  did not work due to communication error")
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub
EndError:
        MsgBox("Exit Reset ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next

    End Sub

    ''' <summary>
    ''' Same sequence as the other total resets, with address 7.
    ''' </summary>
    Private Sub ResetAllTotals_Click(sender As System.Object, e As System.EventArgs)
        On Error GoTo EndError
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim Address As Decimal
        Dim return_code As FT_ERRORS
        Address = 7
        return_code = Command_RESET_TOTAL_ADDRESS_MODE(dserial, Address, 1)
        If return_code <> FT_ERRORS.FT_OK Then
            MsgBox("Reste  did not work due to communication error")
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub
EndError:
        MsgBox("Exit Reset ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next

    End Sub

    ''' <summary>
    ''' Matches ResetTotalA_Click, including address 1.
    ''' </summary>
    Private Sub ResetTotalA_Click_1(sender As System.Object, e As System.EventArgs)
        On Error GoTo EndError
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim Address As Decimal
        Dim return_code As FT_ERRORS
        Address = 1
        return_code = Command_RESET_TOTAL_ADDRESS_MODE(dserial, Address, 1)
        If return_code <> FT_ERRORS.FT_OK Then
            MsgBox("Reset  did not work due to communication error")
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub
EndError:
        MsgBox("Exit Reset ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Starts a recording session. Timer4 blinks the scan icon every 300 ms, and EventCount
    ''' restarts at zero. Timerscan's interval comes from ScanRate in minutes: for example, 5 gives
    ''' 5 × 60000 = 300000 ms. The interval is set before start_scan so that the first scan period
    ''' already uses the chosen rate.
    ''' </summary>
    Private Sub ButtonScreen_Click_1(sender As System.Object, e As System.EventArgs) Handles ButtonScreen.Click
        Timer4.Enabled = True
        Timer4.Interval = 300
        ToolStripButtonScan.Image = My.Resources.record8
        EventCount = 0
        ' Timer.Interval must come out above zero, because a Windows Forms Timer rejects zero or
        ' negative intervals.
        Timerscan.Interval = ScanRate.Value * 60000
        start_scan()
        ToolStripButtonScan.ForeColor = Color.Black
        ' Timerscan still being disabled after start_scan is taken as a failed start. The blinking
        ' stops, and the monitor panel and Halt button are never shown.
        If Not Timerscan.Enabled Then
            Timer4.Enabled = False
            Exit Sub
        End If
        PanelMonitor.Visible = True
        ButtonHalt.Visible = True
        ButtonScreen.Visible = False
        lblMonitor.Text = "RECORDING"
        lblMonitor.ForeColor = Color.Red
        ButtonHalt.Focus()
    End Sub

    ''' <summary>
    ''' Keeps Timerscan's period in step with ScanRate, so a change made during recording applies to
    ''' the running timer. The same minutes-to-milliseconds factor is used as in
    ''' ButtonScreen_Click_1.
    ''' </summary>
    Private Sub ScanRate_ValueChanged_1(sender As System.Object, e As System.EventArgs) Handles ScanRate.ValueChanged
        Timerscan.Interval = ScanRate.Value * 60000
    End Sub

    ''' <summary>
    ''' Ends recording by stopping both Timer4 and Timerscan and restoring the plain scan icon.
    ''' ButtonScreen is left hidden here, with its text reset to START and its colour reset to light
    ''' grey.
    ''' </summary>
    Private Sub ButtonHalt_Click_1(sender As System.Object, e As System.EventArgs) Handles ButtonHalt.Click
        Timer4.Enabled = False
        ToolStripButtonScan.Image = My.Resources.record8
        PanelMonitor.Visible = False
        ButtonHalt.Visible = False
        ButtonScreen.Visible = False
        ButtonScreen.BackColor = Color.LightGray
        Timerscan.Enabled = False
        ButtonScreen.Text = "START"
    End Sub

    ''' <summary>
    ''' Same sequence as ResetTotalB_Click, with address 2.
    ''' </summary>
    Private Sub ResetTotalB_Click_1(sender As System.Object, e As System.EventArgs)
        On Error GoTo EndError
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim Address As Decimal
        Dim return_code As FT_ERRORS
        Address = 2
        return_code = Command_RESET_TOTAL_ADDRESS_MODE(dserial, Address, 1)
        If return_code <> FT_ERRORS.FT_OK Then
            MsgBox("Reset  did not work due to communication error")
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub
EndError:
        MsgBox("Exit Reset ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Same sequence as ResetAllTotals_Click, with address 7.
    ''' </summary>
    Private Sub ResetAllTotals_Click_1(sender As System.Object, e As System.EventArgs)
        On Error GoTo EndError
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim Address As Decimal
        Dim return_code As FT_ERRORS
        Address = 7
        return_code = Command_RESET_TOTAL_ADDRESS_MODE(dserial, Address, 1)
        If return_code <> FT_ERRORS.FT_OK Then
            MsgBox("Reset  did not work due to communication error")
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub
EndError:
        MsgBox("Exit Reset ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next

    End Sub

    ''' <summary>
    ''' Unlike the other sensor A handlers, this one stores no value in VALNOTRA1600F_DATA. It only
    ''' flags the change and refreshes the editor.
    ''' </summary>
    Private Sub ProcessHigh_A_ValueChanged_1(sender As System.Object, e As System.EventArgs)
        If loading = False Then
            ToolStripWarning.Visible = True
            write_VALNOTRA1600F_config_to_editor()
            ' Visible is set again after the editor refresh, so the warning ends up True even if
            ' write_VALNOTRA1600F_config_to_editor changes it.
            ToolStripWarning.Visible = True

        End If
    End Sub

    ''' <summary>
    ''' The selected index is stored as a byte in byte_data(9). An index of -1 (no selection) or
    ''' above 255 would make CByte raise an OverflowException.
    ''' </summary>
    Private Sub SampleTime_A_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles SampleTime_A.SelectedIndexChanged
        If loading = False Then
            VALNOTRA1600F_DATA.byte_data(9) = CByte(SampleTime_A.SelectedIndex)
            ToolStripWarning.Visible = True
            write_VALNOTRA1600F_config_to_editor()
            ToolStripWarning.Visible = True

        End If
    End Sub

    Private Sub CutLow_A_ValueChanged_1(sender As System.Object, e As System.EventArgs) Handles CutLow_A.ValueChanged
        If loading = False Then
            ToolStripWarning.Visible = True
            ' The low cut-off goes to float_data(2), and CutHigh_A writes float_data(3). Both
            ' handlers then refresh the editor.
            VALNOTRA1600F_DATA.float_data(2) = CutLow_A.Value
            write_VALNOTRA1600F_config_to_editor()
            ToolStripWarning.Visible = True

        End If
    End Sub

    Private Sub CutHigh_A_ValueChanged_1(sender As System.Object, e As System.EventArgs) Handles CutHigh_A.ValueChanged
        If loading = False Then
            ToolStripWarning.Visible = True
            VALNOTRA1600F_DATA.float_data(3) = CutHigh_A.Value
            write_VALNOTRA1600F_config_to_editor()
            ToolStripWarning.Visible = True

        End If
    End Sub

    ''' <summary>
    ''' Setpoint goes to float_data(32). Unlike the cut-off handlers, this does not call
    ''' write_VALNOTRA1600F_config_to_editor.
    ''' </summary>
    Private Sub RelaySetpoint_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RelaySetpoint.ValueChanged
        If loading = False Then
            ToolStripWarning.Visible = True
            VALNOTRA1600F_DATA.float_data(32) = RelaySetpoint.Value
            ToolStripWarning.Visible = True

        End If

    End Sub

    ''' <summary>
    ''' Has no body. The ProcessOutLow value is stored by ProcessOutLow_ValueChanged, which handles
    ''' ProcessOutLow.ValueChanged further down.
    ''' </summary>
    Private Sub ProcessOutLow_ValueChanged_1(sender As System.Object, e As System.EventArgs)


    End Sub

    Private Sub ProcessOutHigh_ValueChanged_1(sender As System.Object, e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' tag_number is overwritten and the editor refreshed on every keystroke. Typing a
    ''' six-character tag therefore calls write_VALNOTRA1600F_config_to_editor six times.
    ''' </summary>
    Private Sub TagNumber_TextChanged_1(sender As System.Object, e As System.EventArgs) Handles TagNumber.TextChanged
        If loading = False Then
            ToolStripWarning.Visible = True
            VALNOTRA1600F_DATA.tag_number = TagNumber.Text
            write_VALNOTRA1600F_config_to_editor()
            ToolStripWarning.Visible = True

        End If
    End Sub

    ''' <summary>
    ''' Hysteresis goes to float_data(33), next to the setpoint in float_data(32). Like
    ''' RelaySetpoint, this handler does not refresh the editor.
    ''' </summary>
    Private Sub RelayHyst_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RelayHyst.ValueChanged
        If loading = False Then
            ToolStripWarning.Visible = True
            VALNOTRA1600F_DATA.float_data(33) = RelayHyst.Value
        End If

    End Sub

    ''' <summary>
    ''' Follows the reset pattern but calls Command_RESET_RELAY_ADDRESS_MODE, which takes no address
    ''' value.
    ''' </summary>
    Private Sub ResetRelay_Click(sender As System.Object, e As System.EventArgs) Handles ResetRelay.Click
        On Error GoTo EndError
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim return_code As FT_ERRORS
        return_code = Command_RESET_RELAY_ADDRESS_MODE(dserial, 1)
        If return_code <> FT_ERRORS.FT_OK Then
            MsgBox("Reset  did not work due to communication error")
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub
EndError:
        MsgBox("Exit Reset ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next

    End Sub

    ''' <summary>
    ''' Same reset sequence, with address 3.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs)
        On Error GoTo EndError
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim Address As Decimal
        Dim return_code As FT_ERRORS
        Address = 3
        return_code = Command_RESET_TOTAL_ADDRESS_MODE(dserial, Address, 1)
        If return_code <> FT_ERRORS.FT_OK Then
            MsgBox("Reset  did not work due to communication error")
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub
EndError:
        MsgBox("Exit Reset ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' A click on the calibration button counts as a pending change. Nothing is stored or sent
    ''' here.
    ''' </summary>
    Private Sub ProcessOutLowCal_Click(sender As System.Object, e As System.EventArgs)
        If loading = False Then
            ToolStripWarning.Visible = True

        End If
    End Sub

    Private Sub ProcessOutHighCal_Click(sender As System.Object, e As System.EventArgs)
        If loading = False Then
            ToolStripWarning.Visible = True

        End If
    End Sub


    ''' <summary>
    ''' The relay action index is stored in byte_data(30), and CByte overflows on -1 just as in
    ''' SampleTime_A. Every user choice makes the hysteresis controls visible and relabels the
    ''' setpoint "Relay @", whichever action is chosen. While loading, these controls keep their
    ''' previous state.
    ''' </summary>
    Private Sub RelayActions_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RelayActions.SelectedIndexChanged
        If loading = False Then ' user selected relay not loading device for editing
            ToolStripWarning.Visible = True
            ToolStripWarning.Visible = True
            VALNOTRA1600F_DATA.byte_data(30) = CByte(RelayActions.SelectedIndex)
            LabelHyst.Visible = True
            RelayHyst.Visible = True

            lblRelayUnits2.Visible = True
            LabelSetpoint.Text = "Relay @"
        End If

    End Sub

    ''' <summary>
    ''' Switches sensor A between preset mode (byte_data(10) = 1) and normal mode (0). Preset mode
    ''' shows PresetA and hides the signal type and sample time controls. The cut-off labels and
    ''' fields stay visible in both modes. The editor is not refreshed here.
    ''' </summary>
    Private Sub SetPresetA_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles SetPresetA.CheckedChanged
        If loading = False Then
            ToolStripWarning.Visible = True
            If SetPresetA.Checked = True Then
                PresetA.Visible = True
                LabelSensorAType.Visible = False
                LabelSensorASample.Visible = False
                LabelSensorAcutLow.Visible = True
                LabelSensorAcutHigh.Visible = True
                CutHigh_A.Visible = True
                CutLow_A.Visible = True
                SampleTime_A.Visible = False
                SignalType_A.Visible = False
                VALNOTRA1600F_DATA.byte_data(10) = 1

            Else
                PresetA.Visible = False
                LabelSensorAType.Visible = True
                LabelSensorASample.Visible = True
                LabelSensorAcutLow.Visible = True
                LabelSensorAcutHigh.Visible = True
                CutHigh_A.Visible = True
                CutLow_A.Visible = True
                SampleTime_A.Visible = True
                SignalType_A.Visible = True
                VALNOTRA1600F_DATA.byte_data(10) = 0
            End If
        End If

    End Sub

    ''' <summary>
    ''' Selecting mA output writes code 0 to byte_data(32) and sets both signal limits to a 0 to
    ''' 21.5 range. Set_Update runs on every CheckedChanged, including while loading and for the
    ''' button being unchecked.
    ''' </summary>
    Private Sub mAOut_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles mAOut.CheckedChanged
        If loading = False Then
            If mAOut.Checked = True Then
                ' The limits are changed before the defaults are assigned, so 20 and 4 already lie
                ' inside 0 to 21.5 when they are set.
                SignalOutLow.Minimum = 0.0
                SignalOutLow.Maximum = 21.5
                SignalOutHigh.Minimum = 0.0
                SignalOutHigh.Maximum = 21.5

                VALNOTRA1600F_DATA.byte_data(32) = 0
                ' Defaults are applied only when the change does not come from reading a
                ' configuration, so values read from the device are kept. Assigning the defaults
                ' raises the SignalOutHigh and SignalOutLow handlers, which store 20 in
                ' float_data(41) and 4 in float_data(40).
                If ReadingConfig = False Then
                    SignalOutHigh.Value = 20.0
                    SignalOutLow.Value = 4.0
                    ' The units text starts with a space so it can be appended directly after a
                    ' number.
                    outputUnits = " mA"
                    ToolStripWarning.Visible = True
                    write_VALNOTRA1600F_config_to_editor()
                End If
            End If
        End If
        Set_Update()

    End Sub


    ''' <summary>
    ''' Selecting volts output writes code 1 to byte_data(32) and uses a 0 to 10.1 range with
    ''' defaults of 0 and 10. It otherwise follows the same ReadingConfig and Set_Update rules as
    ''' mAOut_CheckedChanged.
    ''' </summary>
    Private Sub VoltsOut_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles VoltsOut.CheckedChanged
        If loading = False Then
            If VoltsOut.Checked = True Then
                SignalOutLow.Minimum = 0.0
                SignalOutLow.Maximum = 10.1
                SignalOutHigh.Minimum = 0.0
                SignalOutHigh.Maximum = 10.1

                VALNOTRA1600F_DATA.byte_data(32) = 1
                If ReadingConfig = False Then
                    SignalOutLow.Value = 0.0
                    SignalOutHigh.Value = 10.0
                    outputUnits = " V"
                    ToolStripWarning.Visible = True
                    write_VALNOTRA1600F_config_to_editor()

                End If
            End If
        End If
        Set_Update()

    End Sub

    ''' <summary>
    ''' Selecting bipolar output writes code 2 to byte_data(32) and uses a symmetric -10.1 to 10.1
    ''' range, so -10 and 10 both fit.
    ''' </summary>
    Private Sub BipolarVoltsOut_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles BipolarVoltsOut.CheckedChanged
        If loading = False Then
            If BipolarVoltsOut.Checked = True Then
                SignalOutLow.Minimum = -10.1
                SignalOutLow.Maximum = 10.1
                SignalOutHigh.Minimum = -10.1
                SignalOutHigh.Maximum = 10.1

                VALNOTRA1600F_DATA.byte_data(32) = 2
                If ReadingConfig = False Then
                    ' The limits are written into float_data(40) and (41) directly, as well as
                    ' through the control assignments that follow. The stored values are therefore
                    ' set even before SignalOutLow and SignalOutHigh raise their handlers.
                    VALNOTRA1600F_DATA.float_data(40) = -10.0
                    VALNOTRA1600F_DATA.float_data(41) = 10.0
                    SignalOutHigh.Value = 10.0
                    SignalOutLow.Value = -10.0

                    outputUnits = " V"
                    ToolStripWarning.Visible = True
                    write_VALNOTRA1600F_config_to_editor()
                End If

            End If
        End If
        Set_Update()

    End Sub



    Private Sub ToolStripButton1_MouseEnter(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1.MouseEnter
        ToolStripButton1.Image = My.Resources.power26_red
    End Sub


    Private Sub ToolStripButton1_MouseLeave(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1.MouseLeave
        ToolStripButton1.Image = My.Resources.power26
    End Sub

    ''' <summary>
    ''' Each tick swaps the write icon between two images and flips writeicon. At the 200 ms
    ''' interval set on hover, one full blink cycle takes 400 ms.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        If writeicon = True Then
            ToolStripButtonWrite.Image = My.Resources.download61_blue
        Else

            ToolStripButtonWrite.Image = My.Resources.download61_blue_no_arrow
        End If
        writeicon = Not writeicon
    End Sub

    Private Sub ToolStripButtonWrite_MouseEnter(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonWrite.MouseEnter
        ' Hovering starts the blink. Leaving stops Timer2 and restores the plain icon, so it is
        ' never left on a blink frame. writeicon is not reset, so the next hover resumes from the
        ' following frame.
        Timer2.Enabled = True
        Timer2.Interval = 200


    End Sub

    Private Sub ToolStripButtonWrite_MouseLeave(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonWrite.MouseLeave
        Timer2.Enabled = False
        ToolStripButtonWrite.Image = My.Resources.download61

    End Sub

    ''' <summary>
    ''' Same two-frame blink as Timer2, applied to the read button under the readicon flag.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        If readicon = True Then
            ToolStripButtonRead.Image = My.Resources.upload36_blue_no_arrow
        Else
            ToolStripButtonRead.Image = My.Resources.upload36
        End If
        readicon = Not readicon
    End Sub

    Private Sub ToolStripButtonRead_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ToolStripButtonRead.DragEnter

    End Sub

    ''' <summary>
    ''' Starts the read-icon blink at 200 ms. ToolStripButtonRead_MouseLeave stops it and restores
    ''' upload36.
    ''' </summary>
    Private Sub ToolStripButtonRead_MouseEnter(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonRead.MouseEnter
        Timer3.Enabled = True
        Timer3.Interval = 200

    End Sub

    Private Sub ToolStripButtonRead_MouseLeave(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonRead.MouseLeave
        Timer3.Enabled = False
        ToolStripButtonRead.Image = My.Resources.upload36

    End Sub

    ''' <summary>
    ''' Blinks the scan icon during recording. The timer is started by ButtonScreen_Click_1 at 300
    ''' ms and stopped by ButtonHalt_Click_1 or by a failed start.
    ''' </summary>
    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        If recordicon = True Then
            ToolStripButtonScan.Image = My.Resources.record8red
        Else
            ToolStripButtonScan.Image = My.Resources.record8withoutcircle

        End If
        recordicon = Not recordicon
    End Sub

    ''' <summary>
    ''' These hover images also apply during recording, but the next Timer4 tick replaces them with
    ''' a blink frame.
    ''' </summary>
    Private Sub ToolStripButtonScan_MouseEnter(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonScan.MouseEnter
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

    ''' <summary>
    ''' The link turns blue only when it is currently black, so a different colour set elsewhere is
    ''' not overwritten on hover. The leave handler likewise restores black only from blue.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_MouseEnter(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseEnter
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
    ''' Rotates the pending-change icon between two frames while Timer5 runs, under the sync flag.
    ''' </summary>
    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        If sync = True Then
            ToolStripWarning.Image = My.Resources.synchronization5_red
        Else
            ToolStripWarning.Image = My.Resources.synchronization5_red_90
        End If
        sync = Not sync
    End Sub

    ''' <summary>
    ''' VisibleChanged fires only when visibility actually changes. The many repeated Visible = True
    ''' assignments therefore restart this blink once, when the warning first appears. Timer5 is
    ''' also started when the warning is hidden.
    ''' </summary>
    Private Sub ToolStripWarning_VisibleChanged(sender As System.Object, e As System.EventArgs) Handles ToolStripWarning.VisibleChanged
        Timer5.Interval = 200
        Timer5.Enabled = True
    End Sub

    Private Sub ToolStripButtonFileSave_MouseEnter(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonFileSave.MouseEnter
        ToolStripButtonFileSave.Image = My.Resources.floppy1_blue
    End Sub

    Private Sub ToolStripButtonFileSave_MouseLeave(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonFileSave.MouseLeave
        ToolStripButtonFileSave.Image = My.Resources.floppy1
    End Sub


    ''' <summary>
    ''' The warning is shown even while a configuration is being read, but float_data(40) is updated
    ''' only when ReadingConfig is False. For example, choosing mA output sets this control to 4,
    ''' and this handler then stores 4 in float_data(40).
    ''' </summary>
    Private Sub SignalOutLow_ValueChanged(sender As System.Object, e As System.EventArgs) Handles SignalOutLow.ValueChanged
        If loading = False Then
            ToolStripWarning.Visible = True
            If ReadingConfig = False Then
                VALNOTRA1600F_DATA.float_data(40) = SignalOutLow.Value
            End If
        End If
    End Sub

    ''' <summary>
    ''' The high signal limit is stored in float_data(41) under the same loading and ReadingConfig
    ''' rules as SignalOutLow.
    ''' </summary>
    Private Sub SignalOutHigh_ValueChanged(sender As System.Object, e As System.EventArgs) Handles SignalOutHigh.ValueChanged
        If loading = False Then
            ToolStripWarning.Visible = True
            If ReadingConfig = False Then
                VALNOTRA1600F_DATA.float_data(41) = SignalOutHigh.Value
            End If
        End If
    End Sub

    ''' <summary>
    ''' The process range of the output maps ProcessOutLow to float_data(38) and ProcessOutHigh to
    ''' float_data(39). Neither handler refreshes the editor.
    ''' </summary>
    Private Sub ProcessOutLow_ValueChanged(sender As System.Object, e As System.EventArgs) Handles ProcessOutLow.ValueChanged
        If loading = False Then
            ToolStripWarning.Visible = True
            If ReadingConfig = False Then
                VALNOTRA1600F_DATA.float_data(38) = ProcessOutLow.Value
            End If
        End If
    End Sub

    Private Sub ProcessOutHigh_ValueChanged(sender As System.Object, e As System.EventArgs) Handles ProcessOutHigh.ValueChanged
        If loading = False Then
            ToolStripWarning.Visible = True
            If ReadingConfig = False Then
                VALNOTRA1600F_DATA.float_data(39) = ProcessOutHigh.Value
            End If
        End If
    End Sub

End Class
