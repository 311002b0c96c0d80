' Event handlers for one configuration form. They stop the input and output profile ends from
' forming a zero span, keep the PV limits inside the output range, check the channel grid, and
' send edits to the device when a control loses focus. A shared loading flag turns the edit
' handlers off while the form is being filled. Warning's visibility marks edits not yet sent:
' ValueChanged handlers and preset clicks show it, and Leave handlers hide it after
' calculate_lin_profile and update_device have run. The remaining handlers run the auto-read
' refresh timer, whose interval comes from a step index, and hover effects that swap or blink
' toolbar images using small timers and toggle flags.
Imports System.Runtime.Serialization.Formatters
Imports System.Runtime.Serialization.Formatters.Binary
Imports Microsoft.VisualBasic

Partial Public Class VALNOTRA210ATEX
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Commits an input-low edit once focus moves away, not on every keystroke or arrow click. The
    ''' profile is recalculated before update_device runs, and Warning is then cleared because the
    ''' form and device are back in step. This Leave handler and the other three profile ones do the
    ''' same work in the same order.
    ''' </summary>
    Private Sub ProfileInLo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProfileInLo.Leave
        If Not loading Then
            calculate_lin_profile()
            update_device()
            Warning.Visible = False
        End If


    End Sub

    ''' <summary>
    ''' Runs on every change to the input-low value, including the changes it makes itself. When the
    ''' two input ends meet, it moves the low end one step away so the span is never zero.
    ''' </summary>
    Private Sub ProfileInLo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProfileInLo.ValueChanged
        If Not loading Then
            ' The range of both input controls is set again from profile_in_min and profile_in_max
            ' on each change. The nudges below rely on these limits, because a NumericUpDown
            ' rejects a Value outside Minimum and Maximum.
            ProfileInLo.Minimum = profile_in_min
            ProfileInLo.Maximum = profile_in_max
            ProfileInHi.Minimum = profile_in_min
            ProfileInHi.Maximum = profile_in_max

            ' The output ends get fixed limits of plus and minus one billion. This matches the
            ' range that DataGridChannel_Validating accepts for output values.
            ProfileOutLo.Maximum = 1000000000
            ProfileOutLo.Minimum = -1000000000
            ProfileOutHi.Maximum = 1000000000
            ProfileOutHi.Minimum = -1000000000

            ' The direction of the nudge depends on where the two ends meet. At profile_in_min it
            ' can only go up, and at profile_in_max it can only go down. Anywhere else it goes up,
            ' which stays in range because the value is below the maximum. For example, with
            ' limits 0 to 100 and Hi at 100, setting Lo to 100 makes it 99.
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

            ' Marks the form as changed but not yet written. The matching Leave handler clears the
            ' mark once update_device has run.
            Warning.Visible = True

        End If
    End Sub

    ''' <summary>
    ''' Commits an input-high edit on focus loss, in the same order as ProfileInLo_Leave.
    ''' </summary>
    Private Sub ProfileInHi_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProfileInHi.Leave
        If Not loading Then
            calculate_lin_profile()
            update_device()
            Warning.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Mirror of ProfileInLo_ValueChanged, except that the high end is the one nudged when the ends
    ''' meet. Unlike the low-end handler, it also recalculates the profile straight away.
    ''' </summary>
    Private Sub ProfileInHi_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProfileInHi.ValueChanged
        If Not loading Then
            ProfileInLo.Minimum = profile_in_min
            ProfileInLo.Maximum = profile_in_max
            ProfileInHi.Minimum = profile_in_min
            ProfileInHi.Maximum = profile_in_max
            
            ProfileOutLo.Maximum = 1000000000
            ProfileOutLo.Minimum = -1000000000
            ProfileOutHi.Maximum = 1000000000
            ProfileOutHi.Minimum = -1000000000

            ' With limits 0 to 100 and Lo at 0, setting Hi to 0 moves Hi to 1. Setting Value here
            ' raises this handler again, and that pass finds the ends different.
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
            ' The profile is recomputed on each input-high change, while the device write still
            ' waits for the Leave handler.
            calculate_lin_profile()

            Warning.Visible = True


        End If
    End Sub

    ''' <summary>
    ''' Commits an output-low edit on focus loss. The PV limits were already set when the value
    ''' changed.
    ''' </summary>
    Private Sub ProfileOutLo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProfileOutLo.Leave
        If Not loading Then
            calculate_lin_profile()
            update_device()
            Warning.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Besides the zero-span guard, this handler resets the PV controls' limits from the two output
    ''' ends after each output-low change.
    ''' </summary>
    Private Sub ProfileOutLo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProfileOutLo.ValueChanged
        If Not loading Then
            ProfileInLo.Minimum = profile_in_min
            ProfileInLo.Maximum = profile_in_max
            ProfileInHi.Minimum = profile_in_min
            ProfileInHi.Maximum = profile_in_max

            ProfileOutLo.Maximum = 1000000000
            ProfileOutLo.Minimum = -1000000000
            ProfileOutHi.Maximum = 1000000000
            ProfileOutHi.Minimum = -1000000000

            ' The output span is checked against the output control limits here. Setting
            ' Value from inside this handler raises ValueChanged again, and the second pass finds
            ' the two ends different and stops.
            If ProfileOutLo.Value = ProfileOutHi.Value And ProfileOutHi.Value = ProfileOutLo.Minimum Then
                ' When the ends meet at the control's minimum, the low end must go up. At the
                ' maximum it must go down, and in the middle this handler steps it down by one.
                ProfileOutLo.Value = ProfileOutLo.Value + 1
                MessageBox.Show("Your span will be zero, please enter span > 0")
            ElseIf ProfileOutLo.Value = ProfileOutHi.Value And ProfileOutHi.Value = ProfileOutLo.Maximum Then
                ProfileOutLo.Value = ProfileOutLo.Value - 1
                MessageBox.Show("Your span will be zero, please enter span > 0")
            ElseIf ProfileOutLo.Value = ProfileOutHi.Value Then
                ProfileOutLo.Value = ProfileOutLo.Value - 1
                MessageBox.Show("Your span will be zero, please enter span > 0")
            End If

            ' The output ends may be given in either order, so the smaller one becomes the PV
            ' minimum and the larger one the maximum. For example, OutLo 100 and OutHi 0 give
            ' PVLow and PVHigh a range of 0 to 100. Equal ends cannot reach this point, because
            ' the guard above has already separated them.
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

            ' PVLow is kept from sitting below the smaller output value after the limits change.
            If PVLow.Value < PVLow.Minimum Then
                PVLow.Value = PVLow.Minimum
            End If

            Warning.Visible = True


        End If
    End Sub

    ''' <summary>
    ''' Commits an output-high edit on focus loss, in the same order as the other profile Leave
    ''' handlers.
    ''' </summary>
    Private Sub ProfileOutHi_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProfileOutHi.Leave
        If Not loading Then
            calculate_lin_profile()
            update_device()
            Warning.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Mirror of ProfileOutLo_ValueChanged, nudging the high end. A middle collision steps it up by
    ''' one.
    ''' </summary>
    Private Sub ProfileOutHi_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProfileOutHi.ValueChanged
        If Not loading Then
            ProfileInLo.Minimum = profile_in_min
            ProfileInLo.Maximum = profile_in_max
            ProfileInHi.Minimum = profile_in_min
            ProfileInHi.Maximum = profile_in_max

            ProfileOutLo.Minimum = -1000000000
            ProfileOutLo.Maximum = 1000000000
            ProfileOutHi.Minimum = -1000000000
            ProfileOutHi.Maximum = 1000000000

            ' The output span is checked against the output control limits here. Setting
            ' Value from inside this handler raises ValueChanged again, and the second pass finds
            ' the two ends different and stops.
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

            ' The same sorted-pair rule sets the PV limits here. There is no separate PVLow clamp
            ' after it.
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
    ''' Leaving the channel grid sends the table to the device and clears the changed mark. Cell
    ''' edits are checked beforehand by DataGridChannel_Validating.
    ''' </summary>
    Private Sub DataGridChannel_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridChannel.Leave
        If Not loading Then
            update_device()
            Warning.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Forces a repaint of the grid each time the pointer leaves a cell.
    ''' </summary>
    Private Sub DataGridChannel_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridChannel.CellMouseLeave
        DataGridChannel.Invalidate()
    End Sub

    ''' <summary>
    ''' Sends the HART ID write over dserial. Timer1 is stopped while the command runs and started
    ''' again afterwards. Refresh repaints the form first, and the wait cursor shows for the length
    ''' of the call.
    ''' </summary>
    Private Sub write_ID()
        Timer1.Enabled = False
        Refresh()
        Cursor = Cursors.WaitCursor

        Command_HART_WRITE_ID(dserial, 1)

        Timer1.Enabled = True
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Sends the transmitter serial number using the same Timer1, Refresh and cursor pattern as
    ''' write_ID.
    ''' </summary>
    Private Sub write_TX_SerialNumber()
        Timer1.Enabled = False
        Refresh()
        Cursor = Cursors.WaitCursor

        Command_TX_SERIAL(dserial, 1)

        Timer1.Enabled = True
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it runs only if it is wired up or called elsewhere. It just
    ''' forwards to write_TX_SerialNumber.
    ''' </summary>
    Private Sub SetSerialNumber_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        write_TX_SerialNumber()
    End Sub

    ''' <summary>
    ''' Sends the final assembly number, following the same Timer1 and cursor pattern as the other
    ''' write helpers.
    ''' </summary>
    Private Sub write_final_assembly_number()
        Timer1.Enabled = False
        Refresh()
        Cursor = Cursors.WaitCursor

        Command_TX_ASSY_NO(dserial, 1)

        Timer1.Enabled = True
        Cursor = Cursors.Default

    End Sub


    ''' <summary>
    ''' Shows the red power image while the pointer is over the button, and the MouseLeave handler
    ''' restores the normal one.
    ''' </summary>
    Private Sub ToolStripButton1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseEnter
        ToolStripButton1.Image = My.Resources.power26_red

    End Sub

    Private Sub ToolStripButton1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseLeave
        ToolStripButton1.Image = My.Resources.power26
    End Sub

    ''' <summary>
    ''' Each tick switches the write button between its two images and flips writeicon. This makes
    ''' the icon blink while Timer2 runs. The flag is not reset on MouseLeave, so the next hover
    ''' starts on whichever image comes next.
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
    ''' Starts the blink on hover with a 200 ms period.
    ''' </summary>
    Private Sub ToolStripButtonWrite_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseEnter
        Timer2.Enabled = True
        Timer2.Interval = 200
    End Sub

    ''' <summary>
    ''' Stops the blink and always shows the plain download image, whichever phase the blink was in.
    ''' </summary>
    Private Sub ToolStripButtonWrite_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseLeave
        Timer2.Enabled = False
        ToolStripButtonWrite.Image = My.Resources.download61
    End Sub

    ''' <summary>
    ''' Blinks the read button the same way Timer2 blinks the write button, using readicon as its
    ''' phase flag.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        If readicon Then
            ToolStripButtonRead.Image = My.Resources.upload36_blue_no_arrow
        Else
            ToolStripButtonRead.Image = My.Resources.upload36
        End If
        readicon = Not readicon
    End Sub

    Private Sub ToolStripButtonRead_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.MouseEnter
        Timer3.Enabled = True
        Timer3.Interval = 200
    End Sub

    ''' <summary>
    ''' Stops the read blink and restores the plain upload image.
    ''' </summary>
    Private Sub ToolStripButtonRead_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.MouseLeave
        Timer3.Enabled = False
        ToolStripButtonRead.Image = My.Resources.upload36

    End Sub

    Private Sub ToolStripButton1WorkingSave_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseEnter
        ToolStripButton1WorkingSave.ForeColor = Color.Blue
    End Sub

    Private Sub ToolStripButton1WorkingSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseLeave
        ToolStripButton1WorkingSave.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Turns the text blue only when it is currently black. Any other colour set on this button is
    ''' left alone by the hover.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseEnter
        If ToolStripButton1WorkingLoad.ForeColor = Color.Black Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Blue
        Else

        End If
    End Sub

    ''' <summary>
    ''' Turns blue text back to black on leave. Other colours are left unchanged, which matches the
    ''' check in MouseEnter.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseLeave
        If ToolStripButton1WorkingLoad.ForeColor = Color.Blue Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Black
        Else

        End If
    End Sub

    Private Sub Help_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Help.MouseEnter
        Help.Image = My.Resources.question3blue
    End Sub

    Private Sub Help_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Help.MouseLeave
        Help.Image = My.Resources.question3
    End Sub

    ''' <summary>
    ''' Alternates the Warning image between two rotations every tick to animate the changed mark.
    ''' The sync flag holds the current phase.
    ''' </summary>
    Private Sub Timer5_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        If sync Then
            Warning.Image = My.Resources.synchronization5_red
        Else
            Warning.Image = My.Resources.synchronization5_red_90
        End If
        sync = Not sync
    End Sub

    ''' <summary>
    ''' Fires whenever Warning's visibility changes, both when it is shown and when it is hidden.
    ''' Each time it sets the 200 ms interval and makes sure Timer5 is running.
    ''' </summary>
    Private Sub ToolStripWarning_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Warning.VisibleChanged
        Timer5.Interval = 200
        Timer5.Enabled = True
    End Sub

    Private Sub ToolStripButtonFileSave_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseEnter
        ToolStripButtonFileSave.Image = My.Resources.floppy1_blue
    End Sub

    Private Sub ToolStripButtonFileSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseLeave
        ToolStripButtonFileSave.Image = My.Resources.floppy1
    End Sub

    Private Sub ReadLiveData_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReadLiveData.MouseEnter
        ReadLiveData.Image = My.Resources.teacherreading_red
    End Sub

    Private Sub ReadLiveData_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReadLiveData.MouseLeave
        ReadLiveData.Image = My.Resources.teacherreading
    End Sub


    ''' <summary>
    ''' Opens the connection wizard as a modeless window. Clearing oForm afterwards drops only this
    ''' reference, and the shown form stays open on its own.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConnectionDiagramButton.Click
        oForm = New VALNOTRA310ConnectionWizard()
        oForm.Show()
        oForm = Nothing
    End Sub

    ''' <summary>
    ''' Has no Handles clause. When it is called, a text change marks the form as changed unless the
    ''' form is loading.
    ''' </summary>
    Private Sub TextboxTag_TextChanged_2(ByVal sender As Object, ByVal e As System.EventArgs)

        If Not loading Then
            Warning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Asks for confirmation, then overwrites every out_cal and in_cal entry shown here with fixed
    ''' defaults and writes the calibration block to the device. Answering No leaves HART_CAL and
    ''' the device untouched.
    ''' </summary>
    Private Sub ResetCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetCal.Click
        Dim Msg As String
        Msg = MsgBox("All cal data will be lost, Continue ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "?")
        If Msg = MsgBoxResult.No Then     ' Evaluate response.
            ' User chose No.
            Exit Sub
        Else    ' User chose Yes.

            HART_CAL.out_cal(0) = 4
            HART_CAL.out_cal(1) = 20
            HART_CAL.out_cal(2) = 0
            HART_CAL.out_cal(3) = 10
            HART_CAL.out_cal(4) = 1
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

            ' The reset writes 1 to out_cal(4), the same value the VALNOTRA210X identity button writes.
            ' A reset therefore also leaves that identity setting in place.
            Command_WRITE_HART_CAL_DATA(dserial, 1, 6272)
            ' Reads the calibration back straight after the write so the screen shows what the
            ' device now holds rather than the local array.
            cmdReadCal_Click(1, Nothing)

            ' The cursor is reset to Default here, although this handler never sets a wait cursor
            ' itself.
            Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Presets Sensor A's fail value to -2000 and marks the form as changed. The device is written
    ''' only later, by a Leave-driven update.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonSensorALow.Click
        SensorA_Fail.Value = -2000

        If Not loading Then
            Warning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Presets Sensor A's fail value to 12000, the upper of the two presets.
    ''' </summary>
    Private Sub ButtonSensorAHigh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSensorAHigh.Click
        SensorA_Fail.Value = 12000

        If Not loading Then
            Warning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Presets Sensor B's fail value to -2000, the same low value used for Sensor A.
    ''' </summary>
    Private Sub butSenBBurnLow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSenBBurnLow.Click
        SensorB_fail.Value = -2000

        If Not loading Then
            Warning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Presets Sensor B's fail value to 12000, the same high value used for Sensor A.
    ''' </summary>
    Private Sub butSenBBurnHigh_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSenBBurnHigh.Click
        SensorB_fail.Value = 12000

        If Not loading Then
            Warning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Checks each grid cell before it is committed. Column 0 holds input signals and column 1
    ''' holds output values. Setting e.Cancel keeps the focus in the cell until a valid value is
    ''' entered, and the Exit Sub that follows skips the PV update below.
    ''' </summary>
    Private Sub DataGridChannel_Validating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DataGridChannel.CellValidating
        If e.ColumnIndex = 0 Then
            Dim i As Integer = DataGridChannel.CurrentCellAddress.Y


            ' IsNumeric rejects empty and non-numeric text, so a blank input cell cannot be
            ' committed.
            If Not IsNumeric(e.FormattedValue) Then
                MessageBox.Show("Signal value must be a numeric value.")
                e.Cancel = True
                Exit Sub
            Else
                Me.DataGridChannel.Rows(e.RowIndex).ErrorText = Nothing

                Dim signal As Decimal = e.FormattedValue
                ' While gridLoad is True the input range check is skipped, so rows put in by code
                ' are not compared with profile_in_min and profile_in_max. For example, with
                ' limits 4 to 20, typing 25 is refused, and 20 is accepted because both ends are
                ' inclusive.
                If gridLoad = False Then


                    If e.FormattedValue > profile_in_max Or e.FormattedValue < profile_in_min Then
                        MessageBox.Show("Value must be between " + profile_in_min.ToString + " to " + profile_in_max.ToString)
                        e.Cancel = True
                        Exit Sub
                    Else
                        Me.DataGridChannel.Rows(e.RowIndex).ErrorText = Nothing
                    End If
                End If
            End If

        End If

        If e.ColumnIndex = 1 Then
            If Not IsNumeric(e.FormattedValue) Then
                MessageBox.Show("Signal value must be a numeric value.")
                e.Cancel = True
                Exit Sub
            Else
                Me.DataGridChannel.Rows(e.RowIndex).ErrorText = Nothing
                'value
                If e.FormattedValue > 1000000000.0 Or e.FormattedValue < -1000000000.0 Then
                    MessageBox.Show("Values must be withing  process range of -10000001000000000000.0 to 1000000000.0 units")
                    e.Cancel = True
                    Exit Sub
                Else
                    Me.DataGridChannel.Rows(e.RowIndex).ErrorText = Nothing


                End If
            End If
        End If

        ' MaxValProfile and MinValProfile are recalculated on each call. The scan reads committed
        ' cell values, except that an edited output cell counts with its new value.
        Dim firstVal As Boolean = True
        For Each row As DataGridViewRow In DataGridChannel.Rows
            Dim outVal As Object = row.Cells(1).Value
            If e.ColumnIndex = 1 AndAlso row.Index = e.RowIndex Then outVal = e.FormattedValue
            If Not IsNumeric(outVal) Then Continue For
            ' firstVal makes the first numeric row set both extremes, and later rows only widen
            ' them. For example, outputs 5, 20 and -3 give a minimum of -3 and a maximum of 20. If
            ' no row is numeric, both keep their earlier values.
            If firstVal OrElse outVal > MaxValProfile Then MaxValProfile = outVal
            If firstVal OrElse outVal < MinValProfile Then MinValProfile = outVal
            firstVal = False
        Next

        'Lets Change the PV on calibrate screen too. 
        PVLow.Minimum = MinValProfile
        PVHigh.Minimum = MinValProfile
        PVHigh.Maximum = MaxValProfile
        PVLow.Maximum = MaxValProfile

    End Sub

    ''' <summary>
    ''' While the timer is running, each tick calls ReadLiveData_Click with a new EventArgs, so an
    ''' auto-read cycle is the same as pressing the read button.
    ''' </summary>
    Private Sub ReadRefreshTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadRefreshTimer.Tick
        If ReadRefreshTimer.Enabled Then
            ReadLiveData_Click(sender, (New System.EventArgs))
        ElseIf Not ReadRefreshTimer.Enabled Then
        End If

    End Sub

    ''' <summary>
    ''' Switches auto read on or off, using autoReadVis as the state. Turning it on shows the
    ''' interval controls and starts the timer through AutoRead. Turning it off hides them and stops
    ''' the timer.
    ''' </summary>
    Private Sub ButtonAutoRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAutoRead.Click
        If Not autoReadVis Then
            ButtonMiniusSeconds.Visible = True
            ButtonPlusSeconds.Visible = True
            lblAutoReadSeconds.Visible = True
            autoReadVis = True
            ButtonAutoRead.Image = My.Resources._stop
            AutoRead()
            ButtonAutoRead.Text = "Stop Auto Read"

        ElseIf autoReadVis Then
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
    ''' Brings the auto-read buttons, label and autoReadVis into line with whether ReadRefreshTimer
    ''' is running. If it is running, AutoRead also applies the interval again.
    ''' </summary>
    Sub CheckTimerState()
        If ReadRefreshTimer.Enabled Then
            ButtonMiniusSeconds.Visible = True
            ButtonPlusSeconds.Visible = True
            lblAutoReadSeconds.Visible = True
            autoReadVis = True
            ButtonAutoRead.Image = My.Resources._stop
            AutoRead()

        ElseIf Not ReadRefreshTimer.Enabled Then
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
    ''' Enables the refresh timer, then sets its interval and label from autoReadSecState, where
    ''' steps 1 to 15 run from 0.5 s to 25 s. For example, step 13 gives 15000 ms. A step outside
    ''' that range is put back to the nearest end, and the interval and label stay as they were
    ''' until the next call.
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
    ''' Moves one step toward a faster refresh and applies it. Pressing this at step 1 sends the
    ''' state to 0, which AutoRead puts back to 1, so the 0.5 s setting stays.
    ''' </summary>
    Private Sub ButtonMiniusSeconds_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMiniusSeconds.Click
        autoReadSecState -= 1
        Debug.Print(autoReadSecState)
        AutoRead()
    End Sub

    ''' <summary>
    ''' Moves one step toward a slower refresh. At step 15 the extra step is put back to 15 by
    ''' AutoRead.
    ''' </summary>
    Private Sub ButtonPlusSeconds_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPlusSeconds.Click
        autoReadSecState += 1
        AutoRead()
    End Sub

    ''' <summary>
    ''' After confirmation, sets out_cal(4) to 1 and writes the calibration block. The other
    ''' HART_CAL entries are left as this form currently holds them.
    ''' </summary>
    Private Sub RadVALNOTRA210X_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadVALNOTRA210X.Click
        Dim Msg As String
        Msg = MsgBox("Are you sure you wish to set the identity as a VALNOTRA210X ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "?")
        If Msg = MsgBoxResult.No Then     ' Evaluate response.
            ' User chose No.
            Exit Sub
        Else    ' User chose Yes.

            Cursor = Cursors.WaitCursor


            'set the canner option to 1 to denote 210X board
            HART_CAL.out_cal(4) = 1

            ' Uses the same write call and arguments as ResetCal. Unlike ResetCal, no read-back
            ' follows, so the screen keeps the values it already had.
            Command_WRITE_HART_CAL_DATA(dserial, 1, 6272)


            Cursor = Cursors.Default
        End If
    End Sub
End Class
