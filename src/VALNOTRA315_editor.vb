' Handles the editor form's events for one HART transmitter. It keeps the profile input and output
' spans non-zero and the PV limits in step with them, sends ID, serial number, loop-current trim,
' burnout and calibration-reset commands, reads the whole configuration back, and animates toolbar
' icons. Profile edits take two steps: ValueChanged handlers fix ranges and show the Warning
' indicator, then Leave handlers recompute with calculate_lin_profile, write with update_device
' and hide Warning. The edit handlers skip all of this while the shared loading flag is set, so
' filling the form in code sends nothing. Warning's visibility starts and stops Timer5's blinking.
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Management
Imports System.Drawing.Printing
Imports System.Text

Partial Public Class VALNOTRA315
    Inherits System.Windows.Forms.Form

    '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
    '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
    '*******     PROFILE Custon configuration

    Private Sub ProfileInLo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProfileInLo.Leave
        ' Runs when focus leaves the control, which commits the edit: it rebuilds the profile,
        ' writes it to the device and hides Warning because editor and device now agree.
        If loading = False Then
            calculate_lin_profile()
            update_device()
            Warning.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Keeps the input span non-zero. If ProfileInLo is made equal to ProfileInHi, it moves Lo by
    ''' one unit away from the equal value, inward when that value sits at a limit. For example,
    ''' with min 0 and Hi 0, setting Lo to 0 makes it 1. Changing Lo here raises this handler again,
    ''' but Lo no longer equals Hi, so that second pass only sets Warning.
    ''' </summary>
    Private Sub ProfileInLo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProfileInLo.ValueChanged
        If loading = False Then
            ' The limits are set again on every change, so inputs stay within
            ' profile_in_min..profile_in_max and outputs within ±1,000,000,000, whatever values
            ' were loaded before.
            ProfileInLo.Minimum = profile_in_min
            ProfileInLo.Maximum = profile_in_max
            ProfileInHi.Minimum = profile_in_min
            ProfileInHi.Maximum = profile_in_max
            ProfileOutLo.Maximum = 1000000000
            ProfileOutLo.Minimum = -1000000000
            ProfileOutHi.Maximum = 1000000000
            ProfileOutHi.Minimum = -1000000000

            ' Check order matters: the equal-at-minimum and equal-at-maximum cases are caught
            ' first, so the step never pushes Lo past a limit. Any other equal value gets +1.
            If ProfileInLo.Value = ProfileInHi.Value And ProfileInHi.Value = profile_in_min Then
                ProfileInLo.Value += 1
                MessageBox.Show("Your span will be zero, please enter span > 0")
            ElseIf ProfileInLo.Value = ProfileInHi.Value And ProfileInHi.Value = profile_in_max Then
                ProfileInLo.Value -= 1
                MessageBox.Show("Your span will be zero, please enter span > 0")
            ElseIf ProfileInLo.Value = ProfileInHi.Value Then
                ProfileInLo.Value += 1
                MessageBox.Show("Your span will be zero, please enter span > 0")
            End If
            ' Stays visible until a Leave handler writes the change to the device.
            Warning.Visible = True
        End If
    End Sub

    Private Sub ProfileInHi_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProfileInHi.Leave
        If loading = False Then
            calculate_lin_profile()
            update_device()
            Warning.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Mirrors ProfileInLo_ValueChanged with the roles swapped, so Hi steps away when it equals Lo.
    ''' Unlike the Lo handler, it also recomputes the profile on every change, not only on Leave.
    ''' </summary>
    Private Sub ProfileInHi_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProfileInHi.ValueChanged
        If loading = False Then
            ProfileInLo.Minimum = profile_in_min
            ProfileInLo.Maximum = profile_in_max
            ProfileInHi.Minimum = profile_in_min
            ProfileInHi.Maximum = profile_in_max
            ProfileOutLo.Maximum = 1000000000
            ProfileOutLo.Minimum = -1000000000
            ProfileOutHi.Maximum = 1000000000
            ProfileOutHi.Minimum = -1000000000
            If ProfileInHi.Value = ProfileInLo.Value And ProfileInLo.Value = profile_in_min Then
                ProfileInHi.Value += 1
                MessageBox.Show("Your span will be zero, please enter span > 0")
            ElseIf ProfileInHi.Value = ProfileInLo.Value And ProfileInLo.Value = profile_in_max Then
                ProfileInHi.Value -= 1
                MessageBox.Show("Your span will be zero, please enter span > 0")
            ElseIf ProfileInHi.Value = ProfileInLo.Value Then
                ProfileInHi.Value += 1
                MessageBox.Show("Your span will be zero, please enter span > 0")
            End If
            ' Recomputed before Leave, so the profile follows Hi while the user is still editing
            ' it.
            calculate_lin_profile()
            Warning.Visible = True
        End If
    End Sub

    Private Sub ProfileOutLo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProfileOutLo.Leave
        If loading = False Then
            calculate_lin_profile()
            update_device()
            Warning.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Keeps the output span non-zero, then fits the PV limits to the output range. The outputs may
    ''' be inverted: with OutLo 100 and OutHi 0, PVLow and PVHigh both get Minimum 0 and Maximum
    ''' 100.
    ''' </summary>
    Private Sub ProfileOutLo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProfileOutLo.ValueChanged
        If loading = False Then
            ProfileInLo.Minimum = profile_in_min
            ProfileInLo.Maximum = profile_in_max
            ProfileInHi.Minimum = profile_in_min
            ProfileInHi.Maximum = profile_in_max
            ProfileOutLo.Maximum = 1000000000
            ProfileOutLo.Minimum = -1000000000
            ProfileOutHi.Maximum = 1000000000
            ProfileOutHi.Minimum = -1000000000
            ' Limit checks use the control's own fixed ±1,000,000,000 bounds, not profile values.
            ' In the general equal case Lo steps down, not up as on the input side.
            If ProfileOutLo.Value = ProfileOutHi.Value And ProfileOutHi.Value = ProfileOutLo.Minimum Then
                ProfileOutLo.Value += 1
                MessageBox.Show("Your span will be zero, please enter span > 0")
            ElseIf ProfileOutLo.Value = ProfileOutHi.Value And ProfileOutHi.Value = ProfileOutLo.Maximum Then
                ProfileOutLo.Value -= 1
                MessageBox.Show("Your span will be zero, please enter span > 0")
            ElseIf ProfileOutLo.Value = ProfileOutHi.Value Then
                ProfileOutLo.Value -= 1
                MessageBox.Show("Your span will be zero, please enter span > 0")
            End If
            ' Puts the smaller output first, so PV Minimum never exceeds PV Maximum whichever way
            ' the range runs.
            If ProfileOutLo.Value < ProfileOutHi.Value Then
                PVLow.Minimum = ProfileOutLo.Value
                PVHigh.Minimum = ProfileOutLo.Value
                PVHigh.Maximum = ProfileOutHi.Value
                PVLow.Maximum = ProfileOutHi.Value
            Else
                PVLow.Minimum = ProfileOutHi.Value
                PVHigh.Minimum = ProfileOutHi.Value
                PVHigh.Maximum = ProfileOutLo.Value
                PVLow.Maximum = ProfileOutLo.Value
            End If
            ' PVLow is raised to the smaller output value when it falls below it. It is never lowered here.
            If PVLow.Value < PVLow.Minimum Then
                PVLow.Value = PVLow.Minimum
            End If
            ' Marks the change as not yet written; the Leave handler recomputes, writes and clears
            ' it.
            Warning.Visible = True
        End If
    End Sub

    Private Sub ProfileOutHi_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProfileOutHi.Leave
        If loading = False Then
            calculate_lin_profile()
            update_device()
            Warning.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same as ProfileOutLo_ValueChanged with Hi as the moving value: Hi steps up in the general
    ''' equal case and down only at the maximum. This handler has no separate PVLow raise after the
    ''' limits are set.
    ''' </summary>
    Private Sub ProfileOutHi_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProfileOutHi.ValueChanged
        If loading = False Then
            ProfileInLo.Minimum = profile_in_min
            ProfileInLo.Maximum = profile_in_max
            ProfileInHi.Minimum = profile_in_min
            ProfileInHi.Maximum = profile_in_max
            ProfileOutLo.Minimum = -1000000000
            ProfileOutLo.Maximum = 1000000000
            ProfileOutHi.Minimum = -1000000000
            ProfileOutHi.Maximum = 1000000000

            If ProfileOutHi.Value = ProfileOutLo.Value And ProfileOutLo.Value = ProfileOutHi.Minimum Then
                ProfileOutHi.Value += 1
                MessageBox.Show("Your span will be zero, please enter span > 0")
            ElseIf ProfileOutHi.Value = ProfileOutLo.Value And ProfileOutLo.Value = ProfileOutHi.Maximum Then
                ProfileOutHi.Value -= 1
                MessageBox.Show("Your span will be zero, please enter span > 0")
            ElseIf ProfileOutHi.Value = ProfileOutLo.Value Then
                ProfileOutHi.Value += 1
                MessageBox.Show("Your span will be zero, please enter span > 0")
            End If
            ' Ordered exactly as in the Lo handler, so PV limits come out the same whichever
            ' output was edited.
            If ProfileOutLo.Value < ProfileOutHi.Value Then
                PVLow.Minimum = ProfileOutLo.Value
                PVHigh.Minimum = ProfileOutLo.Value
                PVHigh.Maximum = ProfileOutHi.Value
                PVLow.Maximum = ProfileOutHi.Value
            Else
                PVLow.Minimum = ProfileOutHi.Value
                PVHigh.Minimum = ProfileOutHi.Value
                PVHigh.Maximum = ProfileOutLo.Value
                PVLow.Maximum = ProfileOutLo.Value
            End If
            Warning.Visible = True
        End If
    End Sub

    '*******     End of PROFILE Custon configuration
    '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
    '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
    '*******     Editor calibration
    Private Sub DataGridChannel_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridChannel.Leave
        ' Leaving the channel grid writes its edits to the device and clears Warning, guarded by
        ' loading like the profile fields.
        If loading = False Then
            update_device()
            Warning.Visible = False
        End If
    End Sub

    Private Sub DataGridChannel_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridChannel.CellMouseLeave
        ' Forces the grid to repaint each time the pointer leaves a cell.
        DataGridChannel.Invalidate()
    End Sub

    ''' <summary>
    ''' Builds a device ID from the whole minutes elapsed since a fixed tick count. The while loop
    ''' waits until that count differs from last_minutes_elapsed_used, so the value taken differs
    ''' from the stored one.
    ''' </summary>
    Private Sub SetID_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SetID.Click
        Dim Start_Time As New DateTime(635567904000000000L)
        Dim Now_Time As Date = DateTime.Now
        minutes_elapsed = DateDiff(DateInterval.Minute, Start_Time, Now_Time)
        MessageBox.Show("Please wait for new ID to be generated, within the next 50 seconds")
        ' Busy-wait on the UI thread: the form does not respond until the minute changes, and the
        ' wait cursor is set again on each pass.
        While minutes_elapsed = last_minutes_elapsed_used
            Me.Cursor = Cursors.WaitCursor
            Now_Time = DateTime.Now
            minutes_elapsed = DateDiff(DateInterval.Minute, Start_Time, Now_Time)
        End While
        Me.Cursor = Cursors.Default
        ' Only the three lowest bytes of the minute count go into DeviceId, and higher bytes are
        ' dropped. For example, 0x012345 gives byte 0 = 0x45, byte 1 = 0x23, byte 2 = 0x01.
        Dim buffer_bytes As Byte() = BitConverter.GetBytes(minutes_elapsed)
        hpsNetmanInfo.LongSlaveAddress.DeviceId(0) = buffer_bytes(0)
        hpsNetmanInfo.LongSlaveAddress.DeviceId(1) = buffer_bytes(1)
        hpsNetmanInfo.LongSlaveAddress.DeviceId(2) = buffer_bytes(2)
        ' Displayed in reverse order: ID_2 shows DeviceId(0) and ID_0 shows DeviceId(2), the same
        ' mapping ReadID_Click uses. X2 pads each byte to two hex digits.
        ID_2.Text = buffer_bytes(0).ToString("X2")
        ID_1.Text = buffer_bytes(1).ToString("X2")
        ID_0.Text = buffer_bytes(2).ToString("X2")
        ' Sends the new ID to the device right away; it is not left for Leave.
        write_ID()

    End Sub

    ''' <summary>
    ''' Reloads the device's whole configuration into the editor. Timer1 is stopped for the whole
    ''' sequence and is turned back on in both the success path and the error path.
    ''' </summary>
    Private Sub ReadID_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReadID.Click

        Timer1.Enabled = False
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor
        ' Moving focus raises Leave on the control that had it, so an edit pending there is
        ' committed by its own handler before the form is reset.
        TextboxTag.Focus()

        ' Any runtime error jumps to READ_ERROR. A failed command does not raise an error,
        ' so each call below checks ftStatus, and the first non-OK status skips all later reads.
        On Error GoTo READ_ERROR
        clear_process_data()
        ' Err.Number is non-zero only if clear_process_data raised an error that On Error caught.
        If Err.Number Then
            GoTo READ_ERROR
        End If
        reset_form()
        Me.Refresh()
        ' Reads run in a fixed order: device, info, time/date, then three sensor configurations,
        ' process data and history. All of them must succeed before config_to_editor runs.
        Command_READ_HART_DEVICE(dserial, message_data, 1)
        If ftStatus <> FT_ERRORS.FT_OK Then
            GoTo READ_ERROR
        End If
        Command_READ_HART_INFO(dserial, message_data, 1)
        If ftStatus <> FT_ERRORS.FT_OK Then
            GoTo READ_ERROR
        End If
        Command_READ_HART_TIME_DATE(dserial, time_data, 1)
        If ftStatus <> FT_ERRORS.FT_OK Then
            GoTo READ_ERROR
        End If
        ' The same command fills three different configuration structures. Each call's last
        ' argument selects which one is read.
        Command_HART_SENSOR_DATA(dserial, HART_PROFILE_CONFIG, 1, &H5500)
        If ftStatus <> FT_ERRORS.FT_OK Then
            GoTo READ_ERROR
        End If
        Command_HART_SENSOR_DATA(dserial, HART_TC_CONFIG, 1, &H5400)
        If ftStatus <> FT_ERRORS.FT_OK Then
            GoTo READ_ERROR
        End If
        Command_HART_SENSOR_DATA(dserial, HART_RTD_CONFIG, 1, &H5300)
        If ftStatus <> FT_ERRORS.FT_OK Then
            GoTo READ_ERROR
        End If
        Command_READ_HART_DATA(dserial, 1)
        If ftStatus <> FT_ERRORS.FT_OK Then
            GoTo READ_ERROR
        End If

        Command_READ_HART_HISTORY(dserial, 1)
        If ftStatus <> FT_ERRORS.FT_OK Then
            GoTo READ_ERROR
        End If
        ' Copies the data just read into the controls, then fetches live process values.
        config_to_editor()
        ReadLiveData_Click(1, Nothing)
        Warning.Visible = False
        ' Pads each ID byte to two hex digits, for example 0x0A becomes "0A". DeviceId(0) goes to
        ' ID_2, matching SetID_Click.
        If hpsNetmanInfo.LongSlaveAddress.DeviceId(0) < 16 Then
            ID_2.Text = "0" & Hex(hpsNetmanInfo.LongSlaveAddress.DeviceId(0))
        Else
            ID_2.Text = Hex(hpsNetmanInfo.LongSlaveAddress.DeviceId(0))
        End If
        If hpsNetmanInfo.LongSlaveAddress.DeviceId(1) < 16 Then
            ID_1.Text = "0" & Hex(hpsNetmanInfo.LongSlaveAddress.DeviceId(1))
        Else
            ID_1.Text = Hex(hpsNetmanInfo.LongSlaveAddress.DeviceId(1))
        End If

        If hpsNetmanInfo.LongSlaveAddress.DeviceId(2) < 16 Then
            ID_0.Text = "0" & Hex(hpsNetmanInfo.LongSlaveAddress.DeviceId(2))
        Else
            ID_0.Text = Hex(hpsNetmanInfo.LongSlaveAddress.DeviceId(2))
        End If
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Exit Sub
' Reached on the first failed status or runtime error. It stops the live-refresh timer and
' restores Timer1 and the cursor, but leaves Warning as it was.
READ_ERROR:
        ReadRefreshTimer.Enabled = False
        CheckTimerState()
        MsgBox("error reading data")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub write_ID()
        ' Pattern shared by the write helpers: stop Timer1 so it does not fire during the command,
        ' repaint so the form is drawn before the blocking call, then restore.
        Timer1.Enabled = False
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor
        Command_HART_WRITE_ID(dserial, 1)
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub write_TX_SerialNumber()
        Timer1.Enabled = False
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor
        Command_TX_SERIAL(dserial, 1)
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub SetSerialNumber_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SetSerialNumber.Click
        ' Convert.ToInt64 on the control value rounds any fraction to the nearest whole number,
        ' with halves going to the even one.
        Serial_Number = Convert.ToInt64(lblSerialNumber_1.Value)
        write_TX_SerialNumber()
    End Sub

    Private Sub ResetTrim_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ResetTrim.Click
        ' Resets both trim points so actual equals trimmed at 4 and 20 mA, and sets m to 1 and n
        ' to 0. It then writes with update_hart_data, reads back and hides every trim control.
        loopCurrentTrimPoint.lowerActual = 4
        loopCurrentTrimPoint.lowerTrim = 4
        loopCurrentTrimPoint.upperActual = 20
        loopCurrentTrimPoint.upperTrim = 20
        loopCurrentTrim.m = 1
        loopCurrentTrim.n = 0
        update_hart_data()
        ToolStripButtonRead_Click(1, Nothing)
        Trim4mA.Visible = False
        Trim20mA.Visible = False
        mATrimLbl1.Visible = False
        mATrimLbl2.Visible = False
        TrimOutLow.Visible = False
        TrimOutHigh.Visible = False
    End Sub

    Private Sub Trim4mA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Trim4mA.Click
        ' Takes the user's entered value as the lower trim point and refreshes live data. It then
        ' sends the 4 mA trim, reads the result back and hides the trim controls.
        loopCurrentTrimPoint.lowerTrim = TrimOutLow.Value
        ReadLiveData_Click(1, Nothing)
        set_4mA_Trim()
        ToolStripButtonRead_Click(1, Nothing)
        Trim4mA.Visible = False
        Trim20mA.Visible = False
        mATrimLbl1.Visible = False
        mATrimLbl2.Visible = False
        TrimOutLow.Visible = False
        TrimOutHigh.Visible = False
    End Sub

    Private Sub Trim20mA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Trim20mA.Click

        ' Same sequence as the 4 mA trim, applied to the upper point and the 20 mA command.
        loopCurrentTrimPoint.upperTrim = TrimOutHigh.Value
        ReadLiveData_Click(1, Nothing)
        set_20mA_Trim()
        ToolStripButtonRead_Click(1, Nothing)
        Trim4mA.Visible = False
        Trim20mA.Visible = False
        mATrimLbl1.Visible = False
        mATrimLbl2.Visible = False
        TrimOutLow.Visible = False
        TrimOutHigh.Visible = False
    End Sub

    Private Sub set_4mA_Trim()
        Timer1.Enabled = False
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor
        Command_TRIM_4mA(dserial, 1)
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub set_20mA_Trim()
        Timer1.Enabled = False
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor
        Command_TRIM_20mA(dserial, 1)
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same wrapper as the other write helpers, around the assembly-number command.
    ''' </summary>
    Private Sub write_final_assembly_number()
        Timer1.Enabled = False
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor
        Command_TX_ASSY_NO(dserial, 1)
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ToolStripButton1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseEnter
        Me.ToolStripButton1.Image = My.Resources.power26_red
    End Sub


    Private Sub ToolStripButton1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseLeave
        Me.ToolStripButton1.Image = My.Resources.power26
    End Sub

    Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' Runs every 200 ms while the pointer is over the write button, swapping between two
        ' images. writeicon keeps its state, so the next hover starts where the last one stopped.
        If writeicon = True Then
            Me.ToolStripButtonWrite.Image = My.Resources.download61_blue
        Else
            Me.ToolStripButtonWrite.Image = My.Resources.download61_blue_no_arrow
        End If
        writeicon = Not writeicon
    End Sub
    Private Sub ToolStripButtonWrite_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseEnter
        Timer2.Enabled = True
        Timer2.Interval = 200
    End Sub


    Private Sub ToolStripButtonWrite_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseLeave
        ' Stops blinking and puts back the plain icon, whichever image was showing.
        Timer2.Enabled = False
        Me.ToolStripButtonWrite.Image = My.Resources.download61
    End Sub

    Private Sub Timer3_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        ' Read-button blink, the same scheme as Timer2 with its own readicon flag.
        If readicon = True Then
            Me.ToolStripButtonRead.Image = My.Resources.upload36_blue_no_arrow
        Else
            Me.ToolStripButtonRead.Image = My.Resources.upload36
        End If
        readicon = Not readicon
    End Sub
    Private Sub ToolStripButtonRead_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.MouseEnter
        Timer3.Enabled = True
        Timer3.Interval = 200
    End Sub

    Private Sub ToolStripButtonRead_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.MouseLeave
        Timer3.Enabled = False
        Me.ToolStripButtonRead.Image = My.Resources.upload36
    End Sub


    Private Sub ToolStripButton1WorkingSave_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseEnter
        Me.ToolStripButton1WorkingSave.ForeColor = Color.Blue
    End Sub

    Private Sub ToolStripButton1WorkingSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseLeave
        Me.ToolStripButton1WorkingSave.ForeColor = Color.Black
    End Sub

    Private Sub ToolStripButton1WorkingLoad_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseEnter
        ' Only a black label turns blue, so a colour other than black set elsewhere is kept on
        ' hover.
        If ToolStripButton1WorkingLoad.ForeColor = Color.Black Then
            Me.ToolStripButton1WorkingLoad.ForeColor = Color.Blue
        Else
        End If
    End Sub

    Private Sub ToolStripButton1WorkingLoad_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseLeave
        ' Only blue goes back to black, for the same reason as on MouseEnter.
        If ToolStripButton1WorkingLoad.ForeColor = Color.Blue Then
            Me.ToolStripButton1WorkingLoad.ForeColor = Color.Black
        Else
        End If
    End Sub

    Private Sub Help_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Help.MouseEnter
        Me.Help.Image = My.Resources.question3blue
    End Sub

    Private Sub Help_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Help.MouseLeave
        Me.Help.Image = My.Resources.question3
    End Sub

    Private Sub Timer5_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        ' Rotates the sync icon between two images while Warning is visible.
        If sync = True Then
            Me.Warning.Image = My.Resources.synchronization5_red
        Else
            Me.Warning.Image = My.Resources.synchronization5_red_90
        End If
        sync = Not sync
    End Sub
    ''' <summary>
    ''' Has no Handles clause, so it runs only if attached with AddHandler. While it is attached,
    ''' showing Warning starts the 200 ms blink and hiding it stops the blink.
    ''' </summary>
    Public Sub ToolStripWarning_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If (Warning.Visible = True) Then
            Me.Timer5.Interval = 200
            Me.Timer5.Enabled = True
        Else
            Me.Timer5.Enabled = False
        End If

    End Sub

    Private Sub ToolStripButtonFileSave_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseEnter
        Me.ToolStripButtonFileSave.Image = My.Resources.floppy1_blue
    End Sub

    Private Sub ToolStripButtonFileSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseLeave
        Me.ToolStripButtonFileSave.Image = My.Resources.floppy1
    End Sub

    Private Sub ReadLiveData_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReadLiveData.MouseEnter
        Me.ReadLiveData.Image = My.Resources.teacherreading_red
    End Sub

    Private Sub ReadLiveData_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReadLiveData.MouseLeave
        Me.ReadLiveData.Image = My.Resources.teacherreading
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ConnectionDiagramButton.Click
        ' Opens the wizard without blocking, a new instance on each click.
        Dim wizard As New VALNOTRA315VALNOTRA1615ConnectionWizard
        wizard.Show()
    End Sub


    Private Sub Start_4mA_Trim_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Start_4mA_Trim.Click
        ' A trim may start only when the live loop current, HART_PROCESS_DATA(4), is above 3.8 and
        ' at most 4.2. For example, 4.1 passes but exactly 3.8 is rejected.
        If (Convert.ToDouble(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(4)) <= 4.2 AndAlso Convert.ToDouble(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(4)) > 3.8) = True Then
            If loading = False Then
                ' Clears only the lower trim point and the offset n, leaving the upper point and m
                ' as they are. It writes these, reads back, then shows only the 4 mA trim
                ' controls.
                loopCurrentTrimPoint.lowerActual = 4
                loopCurrentTrimPoint.lowerTrim = 4
                loopCurrentTrim.n = 0
                update_hart_data()
                ToolStripButtonRead_Click(1, Nothing)
                Trim4mA.Visible = True
                Trim20mA.Visible = False
                mATrimLbl1.Visible = True
                mATrimLbl2.Visible = False
                TrimOutLow.Visible = True
                TrimOutHigh.Visible = False
            End If
        Else
            MessageBox.Show("Loop outside possible trim range ( > 3.8 mA And < 4.2 mA)")
        End If
    End Sub

    Private Sub Start_20mA_Trim_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Start_20mA_Trim.Click

        ' Same window check as the 4 mA trim, here above 19.8 and at most 20.2. The reset touches
        ' only the upper point and the gain m.
        If (Convert.ToDouble(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(4)) <= 20.2 AndAlso Convert.ToDouble(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(4)) > 19.8) = True Then
            If loading = False Then
                loopCurrentTrimPoint.upperActual = 20
                loopCurrentTrimPoint.upperTrim = 20
                loopCurrentTrim.m = 1

                update_hart_data()
                ToolStripButtonRead_Click(1, Nothing)
                Trim4mA.Visible = False
                Trim20mA.Visible = True
                mATrimLbl1.Visible = False
                mATrimLbl2.Visible = True
                TrimOutLow.Visible = False
                TrimOutHigh.Visible = True
            End If
        Else
            MessageBox.Show("Loop outside possible trim range ( > 19.8 mA And < 20.2 mA)")
        End If
    End Sub

    Private Sub ResetCal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ResetCal.Click
        Dim reset_ini_answer As String
        ' Style 36 shows Yes and No buttons. Any answer other than No carries on with the reset.
        reset_ini_answer = CStr(MsgBox("All cal data will be lost, Continue ?", 36, "?"))
        If reset_ini_answer = vbNo Then
        Else
            ' Writes a fixed default table of 8 output and 16 input calibration values in one
            ' command, then reads the calibration back so the display matches the device.
            HART_CAL.out_cal(0) = 4
            HART_CAL.out_cal(1) = 20
            HART_CAL.out_cal(2) = 0
            HART_CAL.out_cal(3) = 10
            HART_CAL.out_cal(4) = 0
            HART_CAL.out_cal(5) = 0
            HART_CAL.out_cal(6) = 0
            HART_CAL.out_cal(7) = 0
            HART_CAL.in_cal(0) = 0
            HART_CAL.in_cal(1) = 499
            HART_CAL.in_cal(2) = 499
            HART_CAL.in_cal(3) = 499
            HART_CAL.in_cal(4) = 0
            HART_CAL.in_cal(5) = 200
            HART_CAL.in_cal(6) = 1000
            HART_CAL.in_cal(7) = 0
            HART_CAL.in_cal(8) = 200
            HART_CAL.in_cal(9) = 1000
            HART_CAL.in_cal(10) = 0
            HART_CAL.in_cal(11) = 0
            HART_CAL.in_cal(12) = 0
            HART_CAL.in_cal(13) = 0
            HART_CAL.in_cal(14) = 0
            HART_CAL.in_cal(15) = 0
            Command_WRITE_HART_CAL_DATA(dserial, 1, &H1880)
            cmdReadCal_Click(1, Nothing) ' a dummy value is sent
            Me.Cursor = Cursors.Default
        End If
        Exit Sub
    End Sub


    Private Sub mA_value_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mA_value.TextChanged

    End Sub


    Private Sub butSenABurnLow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butSenABurnLow.Click
        ' Sets Sensor A's failure value to the low burnout level and writes it at once with
        ' update_hart_data, unlike the profile fields, which wait for Leave.
        SensorA_Fail.Value = -2000
        If loading = False Then
            update_hart_data()
            Warning.Visible = False
        End If
    End Sub

    Private Sub butSenABurnHigh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butSenABurnHigh.Click
        ' High burnout level for Sensor A, written at once in the same way.
        SensorA_Fail.Value = 12000

        If loading = False Then
            update_hart_data()
            Warning.Visible = False
        End If
    End Sub

    Private Sub butSenBBurnLow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butSenBBurnLow.Click
        ' Low burnout level for Sensor B, written at once.
        SensorB_fail.Value = -2000

        If loading = False Then
            update_hart_data()
            Warning.Visible = False
        End If
    End Sub

    Private Sub butSenBBurnHigh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butSenBBurnHigh.Click
        ' High burnout level for Sensor B, written at once.
        SensorB_fail.Value = 12000

        If loading = False Then
            update_hart_data()
            Warning.Visible = False
        End If
    End Sub


    Private Sub ReadRefreshTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadRefreshTimer.Tick
        ' Re-reads live data on each tick. ReadID_Click's error path turns this timer off, which
        ' ends the polling.
        If ReadRefreshTimer.Enabled = True Then
            ReadLiveData_Click(sender, New System.EventArgs)

        ElseIf ReadRefreshTimer.Enabled = False Then

        End If
    End Sub

End Class
