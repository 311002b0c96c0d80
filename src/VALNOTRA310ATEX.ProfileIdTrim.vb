' Handles the VALNOTRA310ATEX form's events for profile editing, device ID and serial number,
' loop-current trim, calibration reset and toolbar effects, turning user actions into HART
' commands sent over dserial. Profile spin boxes are checked on every value change: one end is
' pushed by one step to avoid a zero span, and Warning is shown to mark an unsent edit. The edit
' is committed by calculate_lin_profile and update_device only when focus leaves the control,
' which also hides Warning. Handlers that send data do nothing while loading is True. Each command
' wrapper pauses Timer1 and shows a wait cursor around a blocking call, and ReadID chains reads
' that each run only while ftStatus reports FT_OK.
Imports System.Xml.XPath
Imports System.Text
Imports System.Drawing.Printing
Imports SysaRex.hart_device_block_comms
Imports SysaRex.Globals
Imports msxml2
Imports System.Windows.Forms.DataVisualization.Charting
Imports left_scope

Partial Public Class VALNOTRA310ATEX
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Commits the lower input point: recalculates the linear profile, sends the configuration,
    ''' then hides Warning because nothing is pending any more. The loading check means filling the
    ''' form from device data never sends it straight back.
    ''' </summary>
    Private Sub ProfileInLo_Leave(sender As Object, e As System.EventArgs) Handles ProfileInLo.Leave
        If (loading = False) Then
            calculate_lin_profile()
            update_device()
            Warning.Visible = False
        End If
    End Sub
    Private Sub ProfileInLo_ValueChanged(sender As Object, e As System.EventArgs) Handles ProfileInLo.ValueChanged
        If (loading = False) Then

            ' All ranges are reset on every change, the inputs to profile_in_min..profile_in_max
            ' and the outputs to ±1,000,000,000, so the zero-span checks below compare against
            ' current limits.
            ProfileInLo.Minimum = profile_in_min
            ProfileInLo.Maximum = profile_in_max
            ProfileInHi.Minimum = profile_in_min
            ProfileInHi.Maximum = profile_in_max

            ProfileOutLo.Maximum = 1000000000
            ProfileOutLo.Minimum = -1000000000
            ProfileOutHi.Maximum = 1000000000
            ProfileOutHi.Minimum = -1000000000

            'ensure no zero span
            If ProfileInLo.Value = ProfileInHi.Value And ProfileInHi.Value = profile_in_min Then  ' at min of range ?
                ' Example: with profile_in_min 0 and both ends at 0, Lo becomes 1. Setting Value
                ' raises ValueChanged again, but the ends now differ, so the nested call only
                ' resets ranges and shows Warning.
                ProfileInLo.Value = ProfileInLo.Value + 1 ' push away from min
                MessageBox.Show("Your span will be zero, please enter span > 0")
            ElseIf ProfileInLo.Value = ProfileInHi.Value And ProfileInHi.Value = profile_in_max Then  ' at max of range ?
                ' At the top of the range Lo cannot move up, so it steps down instead; for
                ' example, both ends at profile_in_max 100 gives Lo 99.
                ProfileInLo.Value = ProfileInLo.Value - 1 ' push away from max
                MessageBox.Show("Your span will be zero, please enter span > 0")
            ElseIf ProfileInLo.Value = ProfileInHi.Value Then

                ' Anywhere else Lo steps up, which leaves it one step above Hi; nothing here
                ' requires Lo to stay below Hi.
                ProfileInLo.Value = ProfileInLo.Value + 1 ' push away from equal to allow 1 increment from here
                MessageBox.Show("Your span will be zero, please enter span > 0")
            End If
            ' Warning stays visible until one of the Leave handlers commits the edit.
            Warning.Visible = True
        End If


    End Sub

    Private Sub ProfileInHi_Leave(sender As Object, e As System.EventArgs) Handles ProfileInHi.Leave
        If (loading = False) Then
            calculate_lin_profile()
            update_device()
            Warning.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Same checks as ProfileInLo_ValueChanged, but Hi is the end that moves. This handler also
    ''' recalculates the profile at once, while the device is still only updated on Leave.
    ''' </summary>
    Private Sub ProfileInHi_ValueChanged(sender As Object, e As System.EventArgs) Handles ProfileInHi.ValueChanged
        If (loading = False) Then

            ProfileInLo.Minimum = profile_in_min
            ProfileInLo.Maximum = profile_in_max
            ProfileInHi.Minimum = profile_in_min
            ProfileInHi.Maximum = profile_in_max

            ProfileOutLo.Maximum = 1000000000
            ProfileOutLo.Minimum = -1000000000
            ProfileOutHi.Maximum = 1000000000
            ProfileOutHi.Minimum = -1000000000

            'ensure no zero span
            If ProfileInHi.Value = ProfileInLo.Value And ProfileInLo.Value = profile_in_min Then  ' at min of range ?
                ProfileInHi.Value = ProfileInHi.Value + 1 ' push away from min
                MessageBox.Show("Your span will be zero, please enter span > 0")
            ElseIf ProfileInHi.Value = ProfileInLo.Value And ProfileInLo.Value = profile_in_max Then  ' at max of range ?
                ProfileInHi.Value = ProfileInHi.Value - 1 ' push away from max
                MessageBox.Show("Your span will be zero, please enter span > 0")
            ElseIf ProfileInHi.Value = ProfileInLo.Value Then

                ProfileInHi.Value = ProfileInHi.Value + 1 ' push away from equal to allow 1 increment from here
                MessageBox.Show("Your span will be zero, please enter span > 0")
            End If
            calculate_lin_profile()
            Warning.Visible = True
        End If
    End Sub

    Private Sub ProfileOutLo_Leave(sender As Object, e As System.EventArgs) Handles ProfileOutLo.Leave
        If (loading = False) Then
            calculate_lin_profile()
            update_device()
            Warning.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Besides the span check, this rebounds PVLow and PVHigh to the span between the two output
    ''' ends, so the process-value settings can only be set inside the profiled output.
    ''' </summary>
    Private Sub ProfileOutLo_ValueChanged(sender As Object, e As System.EventArgs) Handles ProfileOutLo.ValueChanged
        If (loading = False) Then

            'update the range of all associated controls
            ProfileInLo.Minimum = profile_in_min
            ProfileInLo.Maximum = profile_in_max
            ProfileInHi.Minimum = profile_in_min
            ProfileInHi.Maximum = profile_in_max

            ProfileOutLo.Maximum = 1000000000
            ProfileOutLo.Minimum = -1000000000
            ProfileOutHi.Maximum = 1000000000
            ProfileOutHi.Minimum = -1000000000

            'ensure no zero span
            If ProfileOutLo.Value = ProfileOutHi.Value And ProfileOutHi.Value = ProfileOutLo.Minimum Then  ' at min of range ?
                ' The bounds compared here are the control's own ±1,000,000,000, set just above.
                ProfileOutLo.Value = ProfileOutLo.Value + 1 ' push away from min
                MessageBox.Show("Your span will be zero, please enter span > 0")
            ElseIf ProfileOutLo.Value = ProfileOutHi.Value And ProfileOutHi.Value = ProfileOutLo.Maximum Then  ' at max of range ?
                ProfileOutLo.Value = ProfileOutLo.Value - 1 ' push away from max
                MessageBox.Show("Your span will be zero, please enter span > 0")
            ElseIf ProfileOutLo.Value = ProfileOutHi.Value Then

                ' Unlike the other three handlers, an equal pair away from the bounds moves Lo
                ' down. For example, both ends at 50 gives Lo 49 and Hi 50.
                ProfileOutLo.Value = ProfileOutLo.Value - 1 ' prevent lockout, favor going down in value since increase after profiling will increase more easy then decreasing
                MessageBox.Show("Your span will be zero, please enter span > 0")
            End If

            'updat the Output value settings, to allow setting to max and xmin of the profiled signal
            If (ProfileOutLo.Value < ProfileOutHi.Value) Then
                ' The smaller end becomes the minimum whichever control holds it. For example, Lo
                ' 100 and Hi 0 gives both PV controls the range 0 to 100.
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
            ' Keeps PVLow from sitting below the smaller output value after the limits change.
            If PVLow.Value < PVLow.Minimum Then PVLow.Value = PVLow.Minimum
            Warning.Visible = True
        End If
    End Sub

    Private Sub ProfileOutHi_Leave(sender As Object, e As System.EventArgs) Handles ProfileOutHi.Leave
        If (loading = False) Then
            calculate_lin_profile()
            update_device()
            Warning.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Mirrors ProfileOutLo_ValueChanged for the upper output end, including rebounding PVLow and
    ''' PVHigh to the output span.
    ''' </summary>
    Private Sub ProfileOutHi_ValueChanged(sender As Object, e As System.EventArgs) Handles ProfileOutHi.ValueChanged
        If (loading = False) Then
            ProfileInLo.Minimum = profile_in_min
            ProfileInLo.Maximum = profile_in_max
            ProfileInHi.Minimum = profile_in_min
            ProfileInHi.Maximum = profile_in_max
            ProfileOutLo.Minimum = -1000000000
            ProfileOutLo.Maximum = 1000000000
            ProfileOutHi.Minimum = -1000000000
            ProfileOutHi.Maximum = 1000000000

            ' Example: both ends at 0 are inside the bounds, so the third branch runs and Hi
            ' becomes 1.
            If ProfileOutHi.Value = ProfileOutLo.Value And ProfileOutLo.Value = ProfileOutHi.Minimum Then  ' at min of range ?
                ProfileOutHi.Value = ProfileOutHi.Value + 1 ' push away from min
                MessageBox.Show("Your span will be zero, please enter span > 0")
            ElseIf ProfileOutHi.Value = ProfileOutLo.Value And ProfileOutLo.Value = ProfileOutHi.Maximum Then  ' at max of range ?
                ProfileOutHi.Value = ProfileOutHi.Value - 1 ' push away from max
                MessageBox.Show("Your span will be zero, please enter span > 0")
            ElseIf ProfileOutHi.Value = ProfileOutLo.Value Then
                ProfileOutHi.Value = ProfileOutHi.Value + 1 ' push away from equal to allow 1 increment from here
                MessageBox.Show("Your span will be zero, please enter span > 0")
            End If

            'updat the Output value settings, to allow setting to max and xmin of the profiled signal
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

    ''' <summary>
    ''' Leaving the channel grid sends the configuration without recalculating the profile, because
    ''' grid edits do not change the profile ends.
    ''' </summary>
    Private Sub DataGridChannel_Leave(sender As Object, e As System.EventArgs) Handles DataGridChannel.Leave
        If (loading = False) Then
            update_device()
            Warning.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Invalidate repaints the whole grid each time the pointer leaves any cell.
    ''' </summary>
    Private Sub DataGridChannel_CellMouseLeave(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridChannel.CellMouseLeave
        DataGridChannel.Invalidate() 'allows paint event to execute quicker
    End Sub
    ''' <summary>
    ''' Builds a three-byte device ID from the minutes elapsed since a fixed base date, shows it in
    ''' the ID boxes and writes it to the device.
    ''' </summary>
    Private Sub SetID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetID.Click
        Dim now As DateTime = DateTime.Now
        Dim baseDate As DateTime = New DateTime(2015, 1, 14) 'base date, no device would have been made before this date

        minutes_elapsed = DateDiff(DateInterval.Minute, baseDate, now)
        MessageBox.Show("Please wait for new ID to be generated, within the next 50 seconds")
        ' Busy-waits until the minute count differs from last_minutes_elapsed_used, so a minute
        ' already used is not issued again. No events are processed inside the loop, so the UI is
        ' frozen until the next minute boundary.
        While (minutes_elapsed = last_minutes_elapsed_used)
            Me.Cursor = Cursors.WaitCursor 'turn cursor to a wait symbol
            now = DateTime.Now
            minutes_elapsed = DateDiff(DateInterval.Minute, baseDate, now)
        End While
        Me.Cursor = Cursors.Default 'change cursor back to the default curosor
        ' Only bytes 0 to 2 are used. On a little-endian machine BitConverter puts the least
        ' significant byte first, so the ID repeats every 2^24 = 16,777,216 minutes. Example:
        ' 0x012345 minutes gives DeviceId 45, 23, 01, and boxes ID_0, ID_1, ID_2 show 01, 23, 45,
        ' most significant first.
        Dim address As Byte() = BitConverter.GetBytes(minutes_elapsed)
        hpsNetmanInfo.LongSlaveAddress.DeviceId(0) = address(0)
        hpsNetmanInfo.LongSlaveAddress.DeviceId(1) = address(1)
        hpsNetmanInfo.LongSlaveAddress.DeviceId(2) = address(2)
        ID_0.Text = Hex(address(2)).PadLeft(2, "0"c)
        ID_1.Text = Hex(address(1)).PadLeft(2, "0"c)
        ID_2.Text = Hex(address(0)).PadLeft(2, "0"c)
        ' write_ID sends the DeviceId just stored in hpsNetmanInfo.
        write_ID()
    End Sub
    ''' <summary>
    ''' Wraps one blocking write: Timer1 stays off until the command returns, and the wait cursor
    ''' shows meanwhile. write_TX_SerialNumber, set_4mA_Trim, set_20mA_Trim and
    ''' write_final_assembly_number follow the same pattern with a different command.
    ''' </summary>
    Private Sub write_ID()
        Timer1.Enabled = False
        Me.Refresh() 'process all events in wait cue
        Me.Cursor = Cursors.WaitCursor 'turn cursor to a wait symbol

        Command_HART_WRITE_ID(dserial, variable_id_msg.DEVICE_ID) 'write the device ID
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default 'turn back the cursor
    End Sub
    Private Sub write_TX_SerialNumber()
        Timer1.Enabled = False
        Me.Refresh() 'process all events in wait cue
        Me.Cursor = Cursors.WaitCursor 'turn cursor to a wait symbol

        Command_TX_SERIAL(dserial, variable_id_msg.DEVICE_ID) 'write the TX serial number
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default 'turn back the cursor
    End Sub

    Private Sub SetSerialNumber_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetSerialNumber.Click
        ' write_TX_SerialNumber passes no value itself, so Serial_Number must be set before it is
        ' called.
        Serial_Number = Convert.ToInt64(lblSerialNumber_1.Value)
        write_TX_SerialNumber()
    End Sub

    ''' <summary>
    ''' Restores both trim points to 4 and 20 with m = 1 and n = 0, sends them with
    ''' update_hart_data, reads the device back and hides every trim entry control.
    ''' </summary>
    Private Sub ResetTrim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetTrim.Click
        With loopCurrentTrimPoint
            .lowerActual = 4
            .lowerTrim = 4
            .upperActual = 20
            .upperTrim = 20
        End With
        With loopCurrentTrim
            .m = 1
            .n = 0
        End With
        update_hart_data()
        ToolStripButtonRead_Click(1, Nothing)
        Trim4mA.Visible = False
        Trim20mA.Visible = False
        mATrimLbl1.Visible = False
        mATrimLbl2.Visible = False
        TrimOutLow.Visible = False
        TrimOutHigh.Visible = False
    End Sub
    ''' <summary>
    ''' Second step of the 4 mA trim begun by Start_4mA_Trim_Click. The loop current the user
    ''' measured and entered in TrimOutLow goes into lowerTrim, live data is refreshed, and then the
    ''' trim command is sent.
    ''' </summary>
    Private Sub Trim4mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Trim4mA.Click
        loopCurrentTrimPoint.lowerTrim = TrimOutLow.Value 'mA of loop is input here by user
        ReadLiveData_Click(1, Nothing)
        set_4mA_Trim()
        ToolStripButtonRead_Click(1, Nothing) 'read back live values, so that hart cal can be read back
        ' Hiding the entry controls ends the trim, so a new trim must start again from
        ' Start_4mA_Trim.
        Trim4mA.Visible = False
        Trim20mA.Visible = False
        mATrimLbl1.Visible = False
        mATrimLbl2.Visible = False
        TrimOutLow.Visible = False
        TrimOutHigh.Visible = False
    End Sub
    ''' <summary>
    ''' Second step of the 20 mA trim, using TrimOutHigh and upperTrim in the same order as
    ''' Trim4mA_Click.
    ''' </summary>
    Private Sub Trim20mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Trim20mA.Click
        loopCurrentTrimPoint.upperTrim = TrimOutHigh.Value 'mA of loop is input here by user
        ReadLiveData_Click(1, Nothing)
        set_20mA_Trim()
        ToolStripButtonRead_Click(1, Nothing) 'read back live values, so that hart cal can be read back
        Trim4mA.Visible = False
        Trim20mA.Visible = False
        mATrimLbl1.Visible = False
        mATrimLbl2.Visible = False
        TrimOutLow.Visible = False
        TrimOutHigh.Visible = False
    End Sub
    Private Sub set_4mA_Trim()
        Timer1.Enabled = False
        Me.Refresh() 'process all events in wait cue
        Me.Cursor = Cursors.WaitCursor 'turn cursor to a wait symbol

        Command_TRIM_4mA(dserial, variable_id_msg.DEVICE_ID) 'trim the 4mA output

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default 'turn back the cursor
    End Sub
    Private Sub set_20mA_Trim()
        Timer1.Enabled = False
        Me.Refresh() 'process all events in wait cue
        Me.Cursor = Cursors.WaitCursor 'turn cursor to a wait symbol

        Command_TRIM_20mA(dserial, variable_id_msg.DEVICE_ID) 'trim the 20mA output

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default 'turn back the cursor
    End Sub
    Private Sub write_final_assembly_number()
        Timer1.Enabled = False
        Me.Refresh() 'process all events in wait cue
        Me.Cursor = Cursors.WaitCursor 'turn cursor to a wait symbol

        Command_TX_ASSY_NO(dserial, variable_id_msg.DEVICE_ID) 'write the final assembly number
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default 'turn back the cursor
    End Sub

    Private Sub ToolStripButton1_MouseEnter(sender As Object, e As System.EventArgs) Handles ToolStripButton1.MouseEnter
        ToolStripButton1.Image = My.Resources.power26_red
    End Sub

    Private Sub ToolStripButton1_MouseLeave(sender As Object, e As System.EventArgs) Handles ToolStripButton1.MouseLeave
        ToolStripButton1.Image = My.Resources.power26
    End Sub
    ''' <summary>
    ''' Alternates the write button between two images on each tick, making it blink at the 200 ms
    ''' interval set on MouseEnter. MouseLeave stops the timer and restores the plain image,
    ''' whichever frame was showing.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As System.EventArgs) Handles Timer2.Tick
        If writeicon = True Then
            ToolStripButtonWrite.Image = My.Resources.download61_blue
        Else
            ToolStripButtonWrite.Image = My.Resources.download61_blue_no_arrow
        End If
        writeicon = Not writeicon
    End Sub
    Private Sub ToolStripButtonWrite_MouseEnter(sender As Object, e As EventArgs) Handles ToolStripButtonWrite.MouseEnter
        Timer2.Enabled = True
        Timer2.Interval = 200
    End Sub
    Private Sub ToolStripButtonWrite_MouseLeave(sender As Object, e As EventArgs) Handles ToolStripButtonWrite.MouseLeave
        Timer2.Enabled = False
        ToolStripButtonWrite.Image = My.Resources.download61
    End Sub
    ''' <summary>
    ''' Same blink for the read button, driven by Timer3 and readicon.
    ''' </summary>
    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        If readicon = True Then
            ToolStripButtonRead.Image = My.Resources.upload36_blue_no_arrow
        Else : ToolStripButtonRead.Image = My.Resources.upload36
        End If
        readicon = Not readicon
    End Sub
    Private Sub ToolStripButtonRead_MouseEnter(sender As Object, e As EventArgs) Handles ToolStripButtonRead.MouseEnter
        Timer3.Enabled = True
        Timer3.Interval = 200
    End Sub
    Private Sub ToolStripButtonRead_MouseLeave(sender As Object, e As EventArgs) Handles ToolStripButtonRead.MouseLeave
        Timer3.Enabled = False
        ToolStripButtonRead.Image = My.Resources.upload36
    End Sub
    Private Sub ToolStripButton1WorkingSave_MouseEnter(sender As Object, e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseEnter
        ToolStripButton1WorkingSave.ForeColor = Color.Blue
    End Sub

    Private Sub ToolStripButton1WorkingSave_MouseLeave(sender As Object, e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseLeave
        ToolStripButton1WorkingSave.ForeColor = System.Drawing.Color.Black
    End Sub
    ''' <summary>
    ''' The colour changes only from black to blue and back, so any other colour given to this
    ''' button stays as it is on hover.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_MouseEnter(sender As Object, e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseEnter
        If ToolStripButton1WorkingLoad.ForeColor = Color.Black Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Blue
        Else
        End If
    End Sub

    Private Sub ToolStripButton1WorkingLoad_MouseLeave(sender As Object, e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseLeave
        If ToolStripButton1WorkingLoad.ForeColor = Color.Blue Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Black
        Else
        End If
    End Sub
    Private Sub Help_MouseEnter(sender As Object, e As System.EventArgs) Handles Help.MouseEnter
        Help.Image = My.Resources.question3blue
    End Sub

    Private Sub Help_MouseLeave(sender As Object, e As System.EventArgs) Handles Help.MouseLeave
        Help.Image = My.Resources.question3
    End Sub

    ''' <summary>
    ''' Flips the Warning icon between two frames on each tick, animating it while an edit is
    ''' unsent.
    ''' </summary>
    Private Sub Timer5_Tick(sender As Object, e As System.EventArgs) Handles Timer5.Tick
        If sync = True Then
            Warning.Image = My.Resources.synchronization5_red
        Else
            Warning.Image = My.Resources.synchronization5_red_90
        End If
        sync = Not sync
    End Sub
    ''' <summary>
    ''' Has no Handles clause, so it runs only where it is attached to an event or called. Showing
    ''' Warning starts the 200 ms Timer5 animation; hiding it stops the timer and leaves the last
    ''' frame drawn.
    ''' </summary>
    Public Sub ToolStripWarning_VisibleChanged(sender As Object, e As System.EventArgs)
        If Warning.Visible = True Then
            Timer5.Interval = 200
            Timer5.Enabled = True
        Else
            Timer5.Enabled = False
        End If
    End Sub
    Private Sub ToolStripButtonFileSave_MouseEnter(sender As Object, e As EventArgs) Handles ToolStripButtonFileSave.MouseEnter
        ToolStripButtonFileSave.Image = My.Resources.Floppy1_blue
    End Sub
    Private Sub ToolStripButtonFileSave_MouseLeave(sender As Object, e As EventArgs) Handles ToolStripButtonFileSave.MouseLeave
        ToolStripButtonFileSave.Image = My.Resources.Floppy1
    End Sub
    Private Sub ReadLiveData_MouseEnter(sender As Object, e As System.EventArgs) Handles ReadLiveData.MouseEnter
        ReadLiveData.Image = My.Resources.teacherreading_red
    End Sub
    Private Sub ReadLiveData_MouseLeave(sender As Object, e As System.EventArgs) Handles ReadLiveData.MouseLeave
        ReadLiveData.Image = My.Resources.teacherreading
    End Sub

    ''' <summary>
    ''' Each click creates and shows a new, non-modal wizard window, so several can be open at once.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As System.EventArgs) Handles ConnectionDiagramButton.Click
        Dim wizard As New VALNOTRA310ConnectionWizard
        wizard.Show()   'shows connection wizard
    End Sub
    ''' <summary>
    ''' First step of the 4 mA trim. It is offered only when HART_PROCESS_DATA(4) is above 3.8 and
    ''' at most 4.2: a reading of 4.2 passes, while 3.8 and 4.25 fail.
    ''' </summary>
    Private Sub Start_4mA_Trim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Start_4mA_Trim.Click
        If (MY_HART_PROCESS_DATA.HART_PROCESS_DATA(4) <= 4.2 And MY_HART_PROCESS_DATA.HART_PROCESS_DATA(4) > 3.8) = True Then

            ' When loading is True this does nothing and shows no message, unlike a failed range
            ' check.
            If loading = False Then
                ' Only the lower trim point and n are reset; the upper point and m keep their
                ' values. The reset values are sent and read back before the 4 mA entry controls
                ' appear.
                With loopCurrentTrimPoint
                    .lowerActual = 4
                    .lowerTrim = 4
                End With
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
    ''' <summary>
    ''' Same flow for the upper point: the window is above 19.8 up to 20.2, and only upperActual,
    ''' upperTrim and m are reset.
    ''' </summary>
    Private Sub Start_20mA_Trim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Start_20mA_Trim.Click
        If (MY_HART_PROCESS_DATA.HART_PROCESS_DATA(4) <= 20.2 And MY_HART_PROCESS_DATA.HART_PROCESS_DATA(4) > 19.8) = True Then

            If loading = False Then
                With loopCurrentTrimPoint
                    .upperActual = 20
                    .upperTrim = 20
                End With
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
    ''' <summary>
    ''' After confirmation, resets every output and input calibration term to fixed defaults, writes
    ''' the whole table to the device and reads it back so the display shows what the device holds.
    ''' </summary>
    Private Sub ResetCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetCal.Click

        Dim resp As String = MsgBox("All cal data will be lost, Continue ?", vbQuestion + vbYesNo, "?")
        ' Any answer other than No continues with the reset.
        If resp = vbNo Then Exit Sub                 ' don't continue if no
        'reset all cal terms to their defaults
        HART_CAL.out_cal(CAL_AO_Span.mA_option) = 4
        HART_CAL.out_cal(CAL_AO_Span.mA_measured) = 20
        HART_CAL.out_cal(CAL_AO_Span.vA_option) = 0
        HART_CAL.out_cal(CAL_AO_Span.vA_measured) = 10
        HART_CAL.out_cal(CAL_AO_Span.vB_option) = 2
        HART_CAL.out_cal(CAL_AO_Span.vB_measured) = 0
        HART_CAL.out_cal(CAL_AO_Span.VC_option) = 0
        HART_CAL.out_cal(CAL_AO_Span.VC_measured) = 0
        ' The input table is reset in full as well, so a reset does not leave old input values
        ' next to new output values.
        HART_CAL.in_cal(CAL_AI_Span.signal0_20) = 0
        HART_CAL.in_cal(CAL_AI_Span.vA_option) = 499
        HART_CAL.in_cal(CAL_AI_Span.VA_measured) = 499
        HART_CAL.in_cal(CAL_AI_Span.VB_option) = 499
        HART_CAL.in_cal(CAL_AI_Span.VB_measured) = 0
        HART_CAL.in_cal(CAL_AI_Span.G_option) = 200
        HART_CAL.in_cal(CAL_AI_Span.G_measured) = 1000
        HART_CAL.in_cal(CAL_AI_Span.B_option) = 0
        HART_CAL.in_cal(CAL_AI_Span.B_measured) = 200
        HART_CAL.in_cal(CAL_AI_Span.VT) = 1000
        HART_CAL.in_cal(CAL_AI_Span.V_REF) = 0
        HART_CAL.in_cal(CAL_AI_Span.VRJ) = 0
        HART_CAL.in_cal(CAL_AI_Span.RTD_50ohm_option) = 0
        HART_CAL.in_cal(CAL_AI_Span.RTD_200ohm_option) = 0
        HART_CAL.in_cal(CAL_AI_Span.RTD_500ohm_option) = 0
        HART_CAL.in_cal(CAL_AI_Span.RTD_5000ohm_option) = 0

        'write cal to unit
        Command_WRITE_HART_CAL_DATA(dserial, variable_id_msg.DEVICE_ID, 6272)
        cmdReadCal_Click(1, Nothing)    ' now read it to refresh display
        Me.Cursor = Cursors.Default 'turn back the cursor 
    End Sub
    ''' <summary>
    ''' Reads the full device state in a fixed order: device, info, time and date, profile, TC and
    ''' RTD configuration, HART data, then history. Each command sets ftStatus, and the next one
    ''' runs only if it is FT_OK. The first failure jumps to ErrorHandler, as does any runtime error
    ''' through On Error.
    ''' </summary>
    Private Sub ReadID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadID.Click
        Timer1.Enabled = False
        Me.Refresh() 'process all events in wait cue
        Me.Cursor = Cursors.WaitCursor 'turn cursor to a wait symbol
        ' Moving focus to TextboxTag can fire Leave on the control that had focus, so a pending
        ' profile or grid edit is sent before the read replaces it.
        TextboxTag.Focus()
        On Error GoTo ErrorHandler
        clear_process_data()
        ' turn all the data displayed to blank, so that if comms fails the correct empty data is shown.
        reset_form()
        Me.Refresh()
        Command_READ_HART_DEVICE(dserial, message_data, variable_id_msg.DEVICE_ID)    'read all the HART data
        If (ftStatus = FT_ERRORS.FT_OK) Then
            Command_READ_HART_INFO(dserial, message_data, variable_id_msg.DEVICE_ID)    'read all the HART data
            If (ftStatus = FT_ERRORS.FT_OK) Then
                Command_READ_HART_TIME_DATE(dserial, time_data, variable_id_msg.DEVICE_ID)    'read all the HART data
                If (ftStatus = FT_ERRORS.FT_OK) Then
                    Command_HART_SENSOR_DATA(dserial, HART_PROFILE_CONFIG, variable_id_msg.DEVICE_ID, CAL_CONFIG_MEMORY_WRITE_START_LOCATION.HART_PROFILE_CONFIG)
                    If (ftStatus = FT_ERRORS.FT_OK) Then
                        Command_HART_SENSOR_DATA(dserial, HART_TC_CONFIG, variable_id_msg.DEVICE_ID, CAL_CONFIG_MEMORY_WRITE_START_LOCATION.HART_TC_CONFIG)
                        If (ftStatus = FT_ERRORS.FT_OK) Then
                            Command_HART_SENSOR_DATA(dserial, HART_RTD_CONFIG, variable_id_msg.DEVICE_ID, CAL_CONFIG_MEMORY_WRITE_START_LOCATION.HART_RTD_CONFIG)
                            If (ftStatus = FT_ERRORS.FT_OK) Then
                                Command_READ_HART_DATA(dserial, variable_id_msg.DEVICE_ID)    'read all the HART data


                                If (ftStatus = FT_ERRORS.FT_OK) Then
                                    Command_READ_HART_HISTORY(dserial, variable_id_msg.DEVICE_ID)    'read all the history data

                                    If (ftStatus = FT_ERRORS.FT_OK) Then
                                        ' Only after every read succeeds is the data copied into
                                        ' the editor controls and live data fetched. After a
                                        ' failure, the blanked form from reset_form stays as it
                                        ' is.
                                        config_to_editor()
                                        ReadLiveData_Click(1, Nothing)
                                    Else
                                        GoTo ErrorHandler
                                    End If
                                Else
                                    GoTo ErrorHandler
                                End If
                            Else
                                GoTo ErrorHandler
                            End If
                        Else
                            GoTo ErrorHandler
                        End If
                    Else
                        GoTo ErrorHandler
                    End If
                Else
                    GoTo ErrorHandler
                End If
            Else
                GoTo ErrorHandler
            End If
        Else : GoTo ErrorHandler
        End If
        ' A complete read leaves the form matching the device, so the pending-change warning is
        ' cleared.
        Warning.Visible = False
        If (hpsNetmanInfo.LongSlaveAddress.DeviceId(0) < &H10) Then 'smaller than 16, so must add a leading zero after conversion
            ' Example: DeviceId(0) = &H0A gives "0A". The display order matches SetID_Click, with
            ' ID_0 showing DeviceId(2).
            ID_2.Text = "0" & Hex$(hpsNetmanInfo.LongSlaveAddress.DeviceId(0))
        Else
            ID_2.Text = Hex$(hpsNetmanInfo.LongSlaveAddress.DeviceId(0))
        End If
        If (hpsNetmanInfo.LongSlaveAddress.DeviceId(1) < &H10) Then
            ID_1.Text = "0" & Hex$(hpsNetmanInfo.LongSlaveAddress.DeviceId(1))
        Else
            ID_1.Text = Hex$(hpsNetmanInfo.LongSlaveAddress.DeviceId(1))
        End If
        If (hpsNetmanInfo.LongSlaveAddress.DeviceId(2) < &H10) Then
            ID_0.Text = "0" & Hex$(hpsNetmanInfo.LongSlaveAddress.DeviceId(2))
        Else
            ID_0.Text = Hex$(hpsNetmanInfo.LongSlaveAddress.DeviceId(2))
        End If
        Me.Cursor = Cursors.Default 'turn back the cursor if reading successful
        Timer1.Enabled = True

        ' Return keeps the success path from falling into ErrorHandler.
        Return
ErrorHandler:
        ReadRefreshTimer.Enabled = False 'disable the data stream upon error
        CheckTimerState()                'reset the live data button if need be
        MsgBox("error reading data") 'oops error reading some data
        ' Timer1 and the cursor are restored on the error path as well, so the form returns to its
        ' normal state even after a failed read.
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default 'turn back the cursor
    End Sub
    Private Sub mA_value_TextChanged(sender As Object, e As System.EventArgs) Handles mA_value.TextChanged

    End Sub

    ''' <summary>
    ''' Sets the sensor A fail value to -2000 and sends it at once. No Leave step is needed to
    ''' commit it, so Warning is hidden straight away.
    ''' </summary>
    Private Sub butSenABurnLow_Click(sender As Object, e As EventArgs) Handles buttonSensorALow.Click
        SensorA_Fail.Value = -2000
        If loading = False Then
            update_hart_data()
            Warning.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same as the low button, but with the value 12000.
    ''' </summary>
    Private Sub butSenABurnHigh_Click(sender As Object, e As EventArgs) Handles ButtonSensorAHigh.Click
        SensorA_Fail.Value = 12000
        If loading = False Then
            update_hart_data()
            Warning.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Sensor B counterparts of the sensor A buttons, setting SensorB_fail to -2000 or 12000 and
    ''' sending it at once.
    ''' </summary>
    Private Sub butSenBBurnLow_Click(sender As Object, e As EventArgs) Handles butSenBBurnLow.Click
        SensorB_fail.Value = -2000
        If loading = False Then
            update_hart_data()
            Warning.Visible = False
        End If
    End Sub

    Private Sub butSenBBurnHigh_Click(sender As Object, e As EventArgs) Handles butSenBBurnHigh.Click
        SensorB_fail.Value = 12000
        If loading = False Then
            update_hart_data()
            Warning.Visible = False
        End If
    End Sub


    ''' <summary>
    ''' Polls live data on each tick by calling the ReadLiveData click handler. ReadID's error path
    ''' disables this timer, so polling stops after a failed read.
    ''' </summary>
    Private Sub ReadRefreshTimer_Tick(sender As Object, e As EventArgs) Handles ReadRefreshTimer.Tick
        If ReadRefreshTimer.Enabled = True Then
            ReadLiveData_Click(sender, New System.EventArgs)
        ElseIf ReadRefreshTimer.Enabled = False Then
            'nop
        End If
    End Sub
End Class
