' Part of a Windows Forms form that edits a device's linear profile range, channel table, sensor
' fail values and calibration, and can read live data on a timer. Each ValueChanged handler on the
' four range spinners re-applies their limits, pushes apart equal low and high values, bounds the
' PV controls and shows the Warning indicator. The matching Leave handlers call
' calculate_lin_profile and then update_device, and hide Warning, so an edit is sent once focus
' moves away. The loading flag gates most handlers, so filling controls from code triggers no
' writes or warnings. Auto read runs ReadRefreshTimer at an interval chosen by autoReadSecState
' through AutoRead, while Timer2, Timer3 and Timer5 swap images back and forth to animate icons.
Partial Public Class VALNOTRA210
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Commits the input-low edit when focus leaves. update_device runs after
    ''' calculate_lin_profile, so whatever that call changes is already in place before the write,
    ''' and Warning is hidden only after the write has been issued.
    ''' </summary>
    Private Sub ProfileInLo_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProfileInLo.Leave
        If Not loading Then
            calculate_lin_profile()
            update_device()
            Warning.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Runs on every change, including the re-entrant change made below. The input spinners are
    ''' held to profile_in_min..profile_in_max and the output spinners to plus or minus 1e9 before
    ''' any comparison is made.
    ''' </summary>
    Private Sub ProfileInLo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProfileInLo.ValueChanged
        If Not loading Then
            ProfileInLo.Minimum = profile_in_min
            ProfileInLo.Maximum = profile_in_max
            ProfileInHi.Minimum = profile_in_min
            ProfileInHi.Maximum = profile_in_max

            ProfileOutLo.Maximum = 1000000000
            ProfileOutLo.Minimum = -1000000000
            ProfileOutHi.Maximum = 1000000000
            ProfileOutHi.Minimum = -1000000000


            ' Equal low and high values are moved apart by 1, stepping inward at a limit so the
            ' new Value stays inside the spinner range. With a minimum of 0 and both at 0, Lo
            ' becomes 1; with both at 10 away from the limits, Lo also becomes 11. Setting Value
            ' raises ValueChanged again before the message box appears, and that nested pass finds
            ' the values unequal and falls through.
            If ProfileInLo.Value = ProfileInHi.Value And ProfileInHi.Value = profile_in_min Then
                ProfileInLo.Value = ProfileInLo.Value + 1
                MessageBox.Show("Your span will be zero, please enter span > 0")
            ElseIf ProfileInLo.Value = ProfileInHi.Value And ProfileInHi.Value = profile_in_max Then
                ProfileInLo.Value = ProfileInLo.Value - 1
                MessageBox.Show("Your span will be zero, please enter span > 0")
            ElseIf ProfileInLo.Value = ProfileInHi.Value Then
                ProfileInLo.Value = ProfileInLo.Value + 1
                MessageBox.Show("Your span will be zero, please enter span > 0")

            End If

            ' Marks unsent changes only. Unlike the Hi handler, the profile is not recalculated
            ' here; that waits for Leave.
            Warning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Same commit sequence as the other Leave handlers: recalculate, write, then clear Warning.
    ''' </summary>
    Private Sub ProfileInHi_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProfileInHi.Leave
        If Not loading Then
            calculate_lin_profile()
            update_device()
            Warning.Visible = False
        End If
    End Sub


    ''' <summary>
    ''' Mirror of the input-low handler, but here Hi is the value that gets moved when the two are
    ''' equal.
    ''' </summary>
    Private Sub ProfileInHi_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProfileInHi.ValueChanged
        If Not loading Then
            ProfileInLo.Minimum = profile_in_min
            ProfileInLo.Maximum = profile_in_max
            ProfileInHi.Minimum = profile_in_min
            ProfileInHi.Maximum = profile_in_max

            ProfileOutLo.Maximum = 1000000000
            ProfileOutLo.Minimum = -1000000000
            ProfileOutHi.Maximum = 1000000000
            ProfileOutHi.Minimum = -1000000000

            ' With a minimum of 0, Lo at 0 and Hi set to 0, Hi becomes 1; with a maximum of 100
            ' and both at 100, Hi becomes 99. Each assignment re-enters this handler, which then
            ' finds the values unequal.
            If ProfileInHi.Value = ProfileInLo.Value And ProfileInLo.Value = profile_in_min Then
                ProfileInHi.Value = ProfileInHi.Value + 1
                MessageBox.Show("Your span will be zero, please enter span > 0")
            ElseIf ProfileInHi.Value = ProfileInLo.Value And ProfileInLo.Value = profile_in_max Then
                ProfileInHi.Value = ProfileInHi.Value - 1
                MessageBox.Show("Your span will be zero, please enter span > 0")
            ElseIf ProfileInHi.Value = ProfileInLo.Value Then
                ProfileInHi.Value = ProfileInHi.Value + 1
                MessageBox.Show("Your span will be zero, please enter span > 0")
            End If
            ' The profile is recalculated on every input-high change, before Leave writes it to
            ' the device.
            calculate_lin_profile()
            Warning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Commits the output-low edit with the same recalculate, write and clear-Warning order.
    ''' </summary>
    Private Sub ProfileOutLo_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProfileOutLo.Leave
        If Not loading Then
            calculate_lin_profile()
            update_device()
            Warning.Visible = False
        End If
    End Sub

    Private Sub ProfileOutLo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProfileOutLo.ValueChanged
        If Not loading Then
            ProfileInLo.Minimum = profile_in_min
            ProfileInLo.Maximum = profile_in_max
            ProfileInHi.Minimum = profile_in_min
            ProfileInHi.Maximum = profile_in_max

            ProfileOutLo.Maximum = 1000000000
            ProfileOutLo.Minimum = -1000000000
            ProfileOutHi.Maximum = 1000000000
            ProfileOutHi.Minimum = -1000000000

            ' Equal output values are separated by 1 in the same re-entrant way, and the limits
            ' tested here are the output control limits. In the general case Lo steps
            ' down, so Lo 50 and Hi 50 gives Lo 49.
            If ProfileOutLo.Value = ProfileOutHi.Value And ProfileOutHi.Value = ProfileOutLo.Minimum Then
                ProfileOutLo.Value = ProfileOutLo.Value + 1
                MessageBox.Show("Your span will be zero, please enter span > 0")
            ElseIf ProfileOutLo.Value = ProfileOutHi.Value And ProfileOutHi.Value = ProfileOutLo.Maximum Then
                ProfileOutLo.Value = ProfileOutLo.Value - 1
                MessageBox.Show("Your span will be zero, please enter span > 0")
            ElseIf ProfileOutLo.Value = ProfileOutHi.Value Then
                ProfileOutLo.Value = ProfileOutLo.Value - 1
                MessageBox.Show("Your span will be zero, please enter span > 0")
            End If

            ' PVLow and PVHigh are bounded by the ordered output range, whichever spinner holds
            ' the larger value. Lo 100 and Hi 20 give both PV controls the range 20..100. Minimum
            ' is assigned before Maximum; NumericUpDown raises its Maximum to any new Minimum
            ' above it, so the pair ends at the intended range either way.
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

            ' Only the lower PV value is checked here; PVLow is raised to the smaller output value
            ' when it is below it.
            If PVLow.Value < PVLow.Minimum Then
                PVLow.Value = PVLow.Minimum
            End If

            ' Flags pending changes; the device write happens on Leave.
            Warning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Commits the output-high edit the same way as the other range spinners.
    ''' </summary>
    Private Sub ProfileOutHi_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProfileOutHi.Leave
        If Not loading Then
            calculate_lin_profile()
            update_device()
            Warning.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Mirror of the output-low handler, with the same limit reset and the same PV bounding.
    ''' </summary>
    Private Sub ProfileOutHi_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProfileOutHi.ValueChanged
        If Not loading Then
            ProfileInLo.Minimum = profile_in_min
            ProfileInLo.Maximum = profile_in_max
            ProfileInHi.Minimum = profile_in_min
            ProfileInHi.Maximum = profile_in_max

            ProfileOutLo.Minimum = -1000000000
            ProfileOutLo.Maximum = 1000000000
            ProfileOutHi.Minimum = -1000000000
            ProfileOutHi.Maximum = 1000000000



            ' Here Hi is moved, and in the general case it steps up: Lo 50 and Hi 50 give Hi 51.
            ' At the control minimum it also steps up, and at the maximum it steps down. Each
            ' assignment re-enters this handler once.
            If ProfileOutHi.Value = ProfileOutLo.Value And ProfileOutLo.Value = ProfileOutHi.Minimum Then
                ProfileOutHi.Value = ProfileOutHi.Value + 1
                MessageBox.Show("Your span will be zero, please enter span > 0")
            ElseIf ProfileOutHi.Value = ProfileOutLo.Value And ProfileOutLo.Value = ProfileOutHi.Maximum Then
                ProfileOutHi.Value = ProfileOutHi.Value - 1
                MessageBox.Show("Your span will be zero, please enter span > 0")
            ElseIf ProfileOutHi.Value = ProfileOutLo.Value Then
                ProfileOutHi.Value = ProfileOutHi.Value + 1
                MessageBox.Show("Your span will be zero, please enter span > 0")

            End If


            ' Same ordered PV bounding as in the output-low handler. No explicit PVLow adjustment
            ' follows here.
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
    ''' Leaving the channel table writes to the device without calling calculate_lin_profile, then
    ''' clears Warning.
    ''' </summary>
    Private Sub DataGridChannel_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGridChannel.Leave
        If Not loading Then
            update_device()
            Warning.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Forces the table to repaint each time the pointer leaves a cell.
    ''' </summary>
    Private Sub DataGridChannel_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridChannel.CellMouseLeave
        DataGridChannel.Invalidate()
    End Sub

    ''' <summary>
    ''' Timer1 is stopped for the whole command and restarted afterward. Refresh repaints the form
    ''' before the call blocks, and the wait cursor shows during it. There is no Try/Finally, so if
    ''' the command raises an exception, Timer1 stays disabled and the wait cursor remains.
    ''' </summary>
    Private Sub write_ID()
        Timer1.Enabled = False
        Me.Refresh()
        Cursor = Cursors.WaitCursor
        Command_HART_WRITE_ID(dserial, 1)
        Timer1.Enabled = True
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same stop-timer, wait-cursor pattern as write_ID, sending the transmitter serial number
    ''' command.
    ''' </summary>
    Private Sub write_TX_SerialNumber()
        Timer1.Enabled = False
        Me.Refresh()
        Cursor = Cursors.WaitCursor
        Command_TX_SERIAL(dserial, 1)
        Timer1.Enabled = True
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Delegates to write_TX_SerialNumber.
    ''' </summary>
    Private Sub SetSerialNumber_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        write_TX_SerialNumber()
    End Sub

    ''' <summary>
    ''' Same stop-timer, wait-cursor pattern, sending the final assembly number command.
    ''' </summary>
    Private Sub write_final_assembly_number()
        Timer1.Enabled = False
        Me.Refresh()
        Cursor = Cursors.WaitCursor
        Command_TX_ASSY_NO(dserial, 1)
        Timer1.Enabled = True
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Hover feedback: a red power icon while the pointer is over the button; MouseLeave restores
    ''' the plain icon.
    ''' </summary>
    Private Sub ToolStripButton1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseEnter
        ToolStripButton1.Image = My.Resources.power26_red
    End Sub

    Private Sub ToolStripButton1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseLeave
        ToolStripButton1.Image = My.Resources.power26
    End Sub

    ''' <summary>
    ''' Each tick shows one of two images and flips writeicon, so the write button alternates frames
    ''' while Timer2 runs.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        If writeicon Then
            ToolStripButtonWrite.Image = My.Resources.download61_blue
        Else
            ToolStripButtonWrite.Image = My.Resources.download61_blue_no_arrow
        End If
        writeicon = Not writeicon
    End Sub
    ''' <summary>
    ''' Hovering starts the animation at 200 ms per frame.
    ''' </summary>
    Private Sub ToolStripButtonWrite_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseEnter
        Timer2.Enabled = True
        Timer2.Interval = 200
    End Sub

    ''' <summary>
    ''' Stopping the timer can leave either frame showing, so the plain image is set explicitly.
    ''' </summary>
    Private Sub ToolStripButtonWrite_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseLeave
        Timer2.Enabled = False
        ToolStripButtonWrite.Image = My.Resources.download61
    End Sub

    ''' <summary>
    ''' Same two-frame animation for the read button, driven by readicon and Timer3.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        If readicon Then
            ToolStripButtonRead.Image = My.Resources.upload36_blue_no_arrow
        Else
            ToolStripButtonRead.Image = My.Resources.upload36
        End If
        readicon = Not readicon
    End Sub

    ''' <summary>
    ''' Hovering starts the read-button animation at 200 ms per frame.
    ''' </summary>
    Private Sub ToolStripButtonRead_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.MouseEnter
        Timer3.Enabled = True
        Timer3.Interval = 200
    End Sub

    ''' <summary>
    ''' Stops the animation and restores the plain read image, whichever frame was showing.
    ''' </summary>
    Private Sub ToolStripButtonRead_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.MouseLeave
        Timer3.Enabled = False
        ToolStripButtonRead.Image = My.Resources.upload36
    End Sub

    ''' <summary>
    ''' Hover highlights the text in blue; MouseLeave sets it back to black.
    ''' </summary>
    Private Sub ToolStripButton1WorkingSave_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseEnter
        ToolStripButton1WorkingSave.ForeColor = Color.Blue
    End Sub

    Private Sub ToolStripButton1WorkingSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseLeave
        ToolStripButton1WorkingSave.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' The color changes only when it is currently black, so any other color set on this button is
    ''' left alone on hover.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseEnter
        If ToolStripButton1WorkingLoad.ForeColor = Color.Black Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Blue
        End If
    End Sub

    ''' <summary>
    ''' Reverts only the blue hover color, leaving any other color untouched.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseLeave
        If ToolStripButton1WorkingLoad.ForeColor = Color.Blue Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Black
        End If
    End Sub

    ''' <summary>
    ''' Hover swaps in the blue help icon; MouseLeave restores the plain one.
    ''' </summary>
    Private Sub Help_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Help.MouseEnter
        Help.Image = My.Resources.question3blue
    End Sub

    Private Sub Help_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Help.MouseLeave
        Help.Image = My.Resources.question3
    End Sub

    ''' <summary>
    ''' Alternates the Warning image between two frames on each tick, flipping sync, so the
    ''' indicator animates while Timer5 runs.
    ''' </summary>
    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        If sync Then
            Warning.Image = My.Resources.synchronization5_red
        Else
            Warning.Image = My.Resources.synchronization5_red_90
        End If
        sync = Not sync
    End Sub

    ''' <summary>
    ''' When called, starts the Warning animation at 200 ms per frame; nothing here stops it.
    ''' </summary>
    Private Sub ToolStripWarning_VisibleChanged(sender As Object, e As EventArgs)
        Timer5.Interval = 200
        Timer5.Enabled = True
    End Sub

    ''' <summary>
    ''' Hover feedback for the file save button, reverted on MouseLeave.
    ''' </summary>
    Private Sub ToolStripButtonFileSave_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseEnter
        ToolStripButtonFileSave.Image = My.Resources.floppy1_blue
    End Sub

    Private Sub ToolStripButtonFileSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseLeave
        ToolStripButtonFileSave.Image = My.Resources.floppy1
    End Sub

    ''' <summary>
    ''' Hover feedback for the live-read button, reverted on MouseLeave.
    ''' </summary>
    Private Sub ReadLiveData_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReadLiveData.MouseEnter
        ReadLiveData.Image = My.Resources.teacherreading_red
    End Sub

    Private Sub ReadLiveData_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReadLiveData.MouseLeave
        ReadLiveData.Image = My.Resources.teacherreading
    End Sub

    ''' <summary>
    ''' Opens the connection wizard without blocking. Clearing oForm drops only this reference; the
    ''' shown window stays open.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConnectionDiagramButton.Click
        oForm = New VALNOTRA310ConnectionWizard
        oForm.Show()
        oForm = Nothing

    End Sub

    ''' <summary>
    ''' Any text change outside loading marks the form as holding unsent changes.
    ''' </summary>
    Private Sub TextboxTag_TextChanged_2(sender As Object, e As System.EventArgs)
        If Not loading Then
            Warning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Only a Yes answer goes on; No leaves the calibration untouched. On Yes, every slot of
    ''' out_cal (0..7) and in_cal (0..15) is overwritten with fixed defaults, sent to the device,
    ''' then read back.
    ''' </summary>
    Private Sub ResetCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetCal.Click
        Dim Resp As String
        Resp = MsgBox("All cal data will be lost, Continue ?", vbYesNo + vbQuestion, "?")
        If Resp = vbNo Then
        Else
            ' Output calibration defaults; slots 4 to 7 are zeroed.
            HART_CAL.out_cal(0) = 4 '4.00 units
            HART_CAL.out_cal(1) = 20 '20.00 units
            HART_CAL.out_cal(2) = 0 '0.00 degC
            HART_CAL.out_cal(3) = 10 '10.00 degC
            HART_CAL.out_cal(4) = 0 '0.00 units
            HART_CAL.out_cal(5) = 0
            HART_CAL.out_cal(6) = 0
            HART_CAL.out_cal(7) = 0

            ' Input calibration defaults; slots 10 to 15 are zeroed.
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


            ' All array values must be assigned before this call, since it sends the HART_CAL
            ' arrays in one command.
            Command_WRITE_HART_CAL_DATA(dserial, 1, 6272)

            ' Reading back refreshes the form from the device after the write. The cursor is then
            ' reset to the default.
            cmdReadCal_Click(1, Nothing)
            'readback
            Cursor = Cursors.Default
        End If


    End Sub

    ''' <summary>
    ''' Sets sensor A's fail value to the low setting, -2000. Like the other fail buttons, it only
    ''' flags Warning and does not write to the device.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonSensorALow.Click
        SensorA_Fail.Value = -2000
        If Not loading Then
            Warning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Sets sensor A's fail value to the high setting, 12000.
    ''' </summary>
    Private Sub ButtonSensorAHigh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSensorAHigh.Click
        SensorA_Fail.Value = 12000
        If Not loading Then
            Warning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Sets sensor B's fail value to the low setting, -2000.
    ''' </summary>
    Private Sub butSenBBurnLow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSenBBurnLow.Click
        SensorB_fail.Value = -2000
        If Not loading Then
            Warning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Sets sensor B's fail value to the high setting, 12000.
    ''' </summary>
    Private Sub butSenBBurnHigh_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSenBBurnHigh.Click
        SensorB_fail.Value = 12000
        If Not loading Then
            Warning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Checks edits in the channel table before they are committed. Column 0 must be numeric and,
    ''' unless gridLoad is set, within profile_in_min..profile_in_max. Column 1 must be numeric
    ''' within plus or minus 1e9. Any rejection sets e.Cancel, which keeps the cell in edit, and
    ''' returns before the PV bounds are rescanned.
    ''' </summary>
    Private Sub DataGridChannel_Validating(ByVal sender As Object, _
        ByVal e As DataGridViewCellValidatingEventArgs) Handles DataGridChannel.CellValidating
        If e.ColumnIndex = 0 Then
            Dim pt As Point = DataGridChannel.CurrentCellAddress
            Dim iRow As Integer = pt.Y


            ' IsNumeric is tested on the formatted text, so an empty or non-numeric entry is
            ' refused here.
            If Not IsNumeric(e.FormattedValue) Then
                MessageBox.Show("Signal value must be a numeric value.")
                e.Cancel = True
                Return
            Else
                DataGridChannel.Rows(e.RowIndex).ErrorText = Nothing
            End If
            Dim newInteger As Decimal = CDec(e.FormattedValue)
            ' The range check is skipped while gridLoad is True, so values placed in the table
            ' from code are not rejected. With a range of 0..100, typing 150 shows the message and
            ' cancels the edit.
            If gridLoad = False Then
                If e.FormattedValue > profile_in_max _
                    Or e.FormattedValue < profile_in_min Then
                    MessageBox.Show("Value must be between " & profile_in_min.ToString _
                         & " to " & profile_in_max.ToString)
                    e.Cancel = True
                    Return
                Else
                    DataGridChannel.Rows(e.RowIndex).ErrorText = Nothing
                End If
            End If

        End If

        'PV

        If e.ColumnIndex = 1 Then


            ' PV column: the same numeric check as the input column.
            If Not IsNumeric(e.FormattedValue) Then
                MessageBox.Show("Signal value must be a numeric value.")
                e.Cancel = True
                Return
            Else
                DataGridChannel.Rows(e.RowIndex).ErrorText = Nothing
            End If

            ' The accepted PV range matches the plus or minus 1e9 limits set on the output
            ' spinners.
            If e.FormattedValue > 1000000000.0 _
                Or e.FormattedValue < -1000000000.0 Then

                MessageBox.Show("Values must be withing  process range of -1000000000.0 to 1000000000.0 units")
                e.Cancel = True
                Return
            Else
                DataGridChannel.Rows(e.RowIndex).ErrorText = Nothing
            End If

        End If

        ' The scan reads stored cell values, except that an edited output cell counts with its new
        ' value. MinValProfile and MaxValProfile are recalculated from the rows on each pass. The
        ' scan runs after validating either column.
        Dim firstVal As Boolean = True
        For Each r As DataGridViewRow In DataGridChannel.Rows
            Dim outVal As Object = r.Cells(1).Value
            If e.ColumnIndex = 1 AndAlso r.Index = e.RowIndex Then outVal = e.FormattedValue
            If Not IsNumeric(outVal) Then Continue For
            ' firstVal makes the first numeric row seed both extremes, so old values do not carry
            ' over. Rows holding 10, 50 and -5 give MinValProfile -5 and MaxValProfile 50. If no
            ' row is numeric, both keep their previous values.
            If firstVal OrElse outVal > MaxValProfile Then MaxValProfile = outVal
            If firstVal OrElse outVal < MinValProfile Then MinValProfile = outVal
            firstVal = False
        Next

        ' PVLow and PVHigh are then bounded by the table's extent, with Minimum set before Maximum
        ' as in the range handlers.
        PVLow.Minimum = MinValProfile
        PVHigh.Minimum = MinValProfile
        PVHigh.Maximum = MaxValProfile
        PVLow.Maximum = MaxValProfile

    End Sub

    ''' <summary>
    ''' Each tick of the running timer triggers one live-data read through the ReadLiveData click
    ''' handler.
    ''' </summary>
    Private Sub ReadRefreshTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadRefreshTimer.Tick
        If ReadRefreshTimer.Enabled = True Then
            ReadLiveData_Click(sender, New System.EventArgs)
        End If
    End Sub

    ''' <summary>
    ''' Toggles auto read, with autoReadVis as the state. Starting shows the interval controls and
    ''' calls AutoRead, which enables the timer at the stored interval. Stopping hides the controls
    ''' and disables the timer.
    ''' </summary>
    Private Sub ButtonAutoRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAutoRead.Click
        If autoReadVis = False Then
            ButtonMiniusSeconds.Visible = True
            ButtonPlusSeconds.Visible = True
            lblAutoReadSeconds.Visible = True
            autoReadVis = True
            ButtonAutoRead.Image = My.Resources._stop
            AutoRead()
            ButtonAutoRead.Text = "Stop Auto Read"
        ElseIf autoReadVis = True Then
            ButtonMiniusSeconds.Visible = False
            ButtonPlusSeconds.Visible = False
            lblAutoReadSeconds.Visible = False
            autoReadVis = False
            ButtonAutoRead.Image = My.Resources.player4
            ReadRefreshTimer.Enabled = False
            ButtonAutoRead.Text = "Auto Read"
        End If
    End Sub

    ''' <summary>
    ''' Brings the toolbar in line with whether ReadRefreshTimer is running. When it is running,
    ''' AutoRead re-applies the interval for the stored state. When it is stopped, the button text
    ''' goes back to Auto Read.
    ''' </summary>
    Sub CheckTimerState()
        ' The running branch leaves ButtonAutoRead.Text as it is; only the stopped branch sets it.
        If ReadRefreshTimer.Enabled = True Then
            ButtonMiniusSeconds.Visible = True
            ButtonPlusSeconds.Visible = True
            lblAutoReadSeconds.Visible = True
            autoReadVis = True
            ButtonAutoRead.Image = My.Resources._stop
            AutoRead()
        ElseIf ReadRefreshTimer.Enabled = False Then
            ButtonMiniusSeconds.Visible = False
            ButtonPlusSeconds.Visible = False
            lblAutoReadSeconds.Visible = False
            autoReadVis = False
            ButtonAutoRead.Image = My.Resources.player4
            ReadRefreshTimer.Enabled = False
            ButtonAutoRead.Text = "Auto Read"
        End If
    End Sub
    ''' <summary>
    ''' Enables the timer first, then maps autoReadSecState 1..15 to an interval from 500 ms up to
    ''' 25000 ms and to a matching label. A state outside 1..15 is clamped back into range, but that
    ''' call leaves the interval and label as they were. For example, pressing minus at 1 gives 0,
    ''' which is reset to 1 while the 500 ms interval stays.
    ''' </summary>
    Sub AutoRead()
        ReadRefreshTimer.Enabled = True
        If autoReadSecState = 1 Then
            lblAutoReadSeconds.Text = "0.5 Seconds Refresh"
            ReadRefreshTimer.Interval = 500
        ElseIf autoReadSecState = 2 Then
            lblAutoReadSeconds.Text = "0.75 Seconds Refresh"
            ReadRefreshTimer.Interval = 750
        ElseIf autoReadSecState = 3 Then
            lblAutoReadSeconds.Text = "1.0 Seconds Refresh"
            ReadRefreshTimer.Interval = 1000
        ElseIf autoReadSecState = 4 Then
            lblAutoReadSeconds.Text = "2.0 Seconds Refresh"
            ReadRefreshTimer.Interval = 2000
        ElseIf autoReadSecState = 5 Then
            lblAutoReadSeconds.Text = "3.0 Seconds Refresh"
            ReadRefreshTimer.Interval = 3000
        ElseIf autoReadSecState = 6 Then
            lblAutoReadSeconds.Text = "4.0 Seconds Refresh"
            ReadRefreshTimer.Interval = 4000
        ElseIf autoReadSecState = 7 Then
            lblAutoReadSeconds.Text = "5.0 Seconds Refresh"
            ReadRefreshTimer.Interval = 5000
        ElseIf autoReadSecState = 8 Then
            lblAutoReadSeconds.Text = "6.0 Seconds Refresh"
            ReadRefreshTimer.Interval = 6000
        ElseIf autoReadSecState = 9 Then
            lblAutoReadSeconds.Text = "7.0 Seconds Refresh"
            ReadRefreshTimer.Interval = 7000
        ElseIf autoReadSecState = 10 Then
            lblAutoReadSeconds.Text = "8.0 Seconds Refresh"
            ReadRefreshTimer.Interval = 8000
        ElseIf autoReadSecState = 11 Then
            lblAutoReadSeconds.Text = "9.0 Seconds Refresh"
            ReadRefreshTimer.Interval = 9000
        ElseIf autoReadSecState = 12 Then
            lblAutoReadSeconds.Text = "10.0 Seconds Refresh"
            ReadRefreshTimer.Interval = 10000
        ElseIf autoReadSecState = 13 Then
            lblAutoReadSeconds.Text = "15.0 Seconds Refresh"
            ReadRefreshTimer.Interval = 15000
        ElseIf autoReadSecState = 14 Then
            lblAutoReadSeconds.Text = "20.0 Seconds Refresh"
            ReadRefreshTimer.Interval = 20000
        ElseIf autoReadSecState = 15 Then
            lblAutoReadSeconds.Text = "25.0 Seconds Refresh"
            ReadRefreshTimer.Interval = 25000
        ElseIf autoReadSecState < 1 Then
            autoReadSecState = 1
        ElseIf autoReadSecState > 15 Then
            autoReadSecState = 15
        End If
    End Sub
    ''' <summary>
    ''' Steps the interval down one state and re-applies it; AutoRead does the bounds clamping.
    ''' </summary>
    Private Sub ButtonMiniusSeconds_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMiniusSeconds.Click
        autoReadSecState = autoReadSecState - 1
        Debug.Print(autoReadSecState)

        AutoRead()
    End Sub

    ''' <summary>
    ''' Steps the interval up one state; a state above 15 is clamped back by AutoRead.
    ''' </summary>
    Private Sub ButtonPlusSeconds_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPlusSeconds.Click
        autoReadSecState = autoReadSecState + 1
        AutoRead()
    End Sub
    Private Sub PanelTempWizard_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelTempWizard.Paint

    End Sub

    ''' <summary>
    ''' Stores the checkbox in hart_int(10) as 1 or 0. Unlike most editors on this form, it neither
    ''' shows Warning nor writes to the device.
    ''' </summary>
    Private Sub CheckBoxNamur43_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxNamur43.CheckedChanged
        If Not loading Then
            If CheckBoxNamur43.Checked = True Then
                hart_int(10) = 1
            Else
                hart_int(10) = 0
            End If
        End If
    End Sub
End Class
