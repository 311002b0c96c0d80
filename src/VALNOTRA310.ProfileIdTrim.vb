' Event handlers for the VALNOTRA310 form: profile range editing, device ID and serial number
' writes, loop-current trim, calibration reset, sensor-fail presets and toolbar hover effects. A
' change to a profile range control re-applies the control limits, blocks a zero span and shows
' Warning to mark an unsent edit. Leaving that control runs calculate_lin_profile and
' update_device, then hides Warning again. Device commands all go through dserial, with Timer1
' turned off and a wait cursor shown while they run. The shared loading flag makes the profile,
' grid, trim-start and fail-value handlers skip their work while loading is True.
Imports System
Imports System.Drawing
Imports System.Windows.Forms
Imports System.IO.Ports
Imports System.Security.Cryptography
Imports System.Text
Imports System.Runtime.Serialization.Formatters.Binary
Imports Microsoft.VisualBasic.Devices
Imports Microsoft.VisualBasic
Imports System.Math
Imports System.Data.OleDb
Imports System.Convert

Partial Public Class VALNOTRA310
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Leaving the field is the point where an edited input-low value is recalculated and sent to
    ''' the device. Hiding Warning clears the pending-edit marker that the ValueChanged handler set.
    ''' </summary>
    Private Sub ProfileInLo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProfileInLo.Leave
        If loading = True Then
            Exit Sub
        End If

        calculate_lin_profile()
        update_device()
        Warning.Visible = False
    End Sub

    Private Sub ProfileInLo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProfileInLo.ValueChanged

        If loading = True Then
            Exit Sub
        End If

        ' Limits are re-applied before the span check, so the comparisons with profile_in_min and
        ' profile_in_max see the current bounds.
        ProfileInLo.Minimum = profile_in_min
        ProfileInLo.Maximum = profile_in_max
        ProfileInHi.Minimum = profile_in_min
        ProfileInHi.Maximum = profile_in_max

        ProfileOutLo.Maximum = 1000000000
        ProfileOutLo.Minimum = -1000000000
        ProfileOutHi.Maximum = 1000000000
        ProfileOutHi.Minimum = -1000000000
        ' Equal low and high values would give a zero span, so Lo is nudged by one step away from
        ' the limit it sits on. For example, with Lo = Hi = 50 and neither at a limit, Lo becomes
        ' 51. Setting Value can raise this handler again, but by then the values differ and no
        ' branch fires.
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

        ' The edit has not been sent yet; Warning stays visible until a Leave handler calls
        ' update_device.
        Warning.Visible = True

    End Sub


    Private Sub ProfileInHi_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProfileInHi.Leave
        If loading = True Then
            Exit Sub
        End If

        ' Same commit path as ProfileInLo_Leave: recalculate, write to the device, clear the
        ' pending marker.
        calculate_lin_profile()
        update_device()
        Warning.Visible = False


    End Sub

    Private Sub ProfileInHi_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProfileInHi.ValueChanged
        If loading = True Then
            Exit Sub
        End If

        ProfileInLo.Minimum = profile_in_min
        ProfileInLo.Maximum = profile_in_max
        ProfileInHi.Minimum = profile_in_min
        ProfileInHi.Maximum = profile_in_max

        ProfileOutLo.Maximum = 1000000000
        ProfileOutLo.Minimum = -1000000000
        ProfileOutHi.Maximum = 1000000000
        ProfileOutHi.Minimum = -1000000000


        ' This mirrors the input-low guard but nudges Hi instead. For example, with Hi = Lo =
        ' profile_in_max, Hi becomes profile_in_max - 1.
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


        ' Unlike input-low, an input-high edit recalculates the profile at once; the device write
        ' still waits for Leave.
        calculate_lin_profile()

        Warning.Visible = True

    End Sub

    Private Sub ProfileOutLo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProfileOutLo.Leave
        If loading = True Then
            Exit Sub
        End If
        calculate_lin_profile()
        update_device()
        Warning.Visible = False

    End Sub

    Private Sub ProfileOutLo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProfileOutLo.ValueChanged
        If loading = True Then
            Exit Sub
        End If

        ProfileInLo.Minimum = profile_in_min
        ProfileInLo.Maximum = profile_in_max
        ProfileInHi.Minimum = profile_in_min
        ProfileInHi.Maximum = profile_in_max
        ProfileOutLo.Maximum = 1000000000
        ProfileOutLo.Minimum = -1000000000
        ProfileOutHi.Maximum = 1000000000
        ProfileOutHi.Minimum = -1000000000


        ' The zero-span guard here compares against the output control limits. In the general case Lo
        ' moves down by 1.
        If ProfileOutLo.Value = ProfileOutHi.Value And ProfileOutHi.Value = ProfileOutLo.Minimum Then
            ' At the lower output limit Lo can only move up, and at the upper limit it can only
            ' move down.
            ProfileOutLo.Value = ProfileOutLo.Value + 1
            MessageBox.Show("Your span will be zero, please enter span > 0")
        ElseIf ProfileOutLo.Value = ProfileOutHi.Value And ProfileOutHi.Value = ProfileOutLo.Maximum Then
            ProfileOutLo.Value = ProfileOutLo.Value - 1
            MessageBox.Show("Your span will be zero, please enter span > 0")
        ElseIf ProfileOutLo.Value = ProfileOutHi.Value Then
            ProfileOutLo.Value = ProfileOutLo.Value - 1
            MessageBox.Show("Your span will be zero, please enter span > 0")
        End If

        ' PVLow and PVHigh are bounded by the output span whichever end is larger, so a reversed
        ' output still gives a valid range. For example, OutLo = 100 and OutHi = 0 gives both PV
        ' controls the range 0 to 100.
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

        ' Keeps PVLow at or above the smaller output value after the limits change.
        If PVLow.Value < PVLow.Minimum Then
            PVLow.Value = PVLow.Minimum
        End If


        Warning.Visible = True

    End Sub

    Private Sub ProfileOutHi_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProfileOutHi.Leave
        If loading = True Then
            Exit Sub
        End If
        calculate_lin_profile()
        update_device()
        Warning.Visible = False

    End Sub

    Private Sub ProfileOutHi_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProfileOutHi.ValueChanged
        If loading = True Then
            Exit Sub
        End If

        ProfileInLo.Minimum = profile_in_min
        ProfileInLo.Maximum = profile_in_max
        ProfileInHi.Minimum = profile_in_min
        ProfileInHi.Maximum = profile_in_max
        ProfileOutLo.Minimum = -1000000000
        ProfileOutLo.Maximum = 1000000000
        ProfileOutHi.Minimum = -1000000000
        ProfileOutHi.Maximum = 1000000000


        ' In the general case Hi moves up by 1, so Lo = Hi = 100 leaves Hi at 101.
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
        ' Same PV range rule as in ProfileOutLo_ValueChanged. This handler does not pull PVLow up
        ' to its new minimum afterwards.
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


    End Sub


    Private Sub DataGridChannel_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridChannel.Leave
        If loading = True Then
            Exit Sub
        End If
        ' Grid edits are sent to the device when the grid loses focus. No profile recalculation is
        ' needed here.
        update_device()
        Warning.Visible = False
    End Sub

    Private Sub DataGridChannel_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridChannel.CellMouseLeave
        ' Forces the grid to repaint after the pointer leaves a cell.
        DataGridChannel.Invalidate()
    End Sub

    Private Sub SetID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetID.Click

        Dim myDateTime1 As DateTime
        Dim myDateTime2 As DateTime
        Dim bytes() As Byte
        myDateTime2 = DateTime.Now
        ' The new ID counts whole minutes since this fixed reference instant.
        myDateTime1 = New DateTime(635567904000000000)
        minutes_elapsed = DateDiff(DateInterval.Minute, myDateTime1, myDateTime2)
        MessageBox.Show("Please wait for new ID to be generated, within the next 50 seconds")
        ' Waits until the minute count differs from last_minutes_elapsed_used. Two ID requests
        ' within the same minute therefore cannot produce the same value.
        Do Until minutes_elapsed <> last_minutes_elapsed_used
            Me.Cursor = Cursors.WaitCursor
            myDateTime2 = DateTime.Now
            minutes_elapsed = DateDiff(DateInterval.Minute, myDateTime1, myDateTime2)
        Loop
        Me.Cursor = Cursors.Default


        ' Only the first three bytes of the minute count become the three DeviceId bytes; higher
        ' bytes are dropped.
        bytes = BitConverter.GetBytes(minutes_elapsed)

        hpsNetmanInfo.LongSlaveAddress.DeviceId(0) = bytes(0)
        hpsNetmanInfo.LongSlaveAddress.DeviceId(1) = bytes(1)
        hpsNetmanInfo.LongSlaveAddress.DeviceId(2) = bytes(2)
        ' Byte 0 is shown in ID_2 and byte 2 in ID_0, so the display order is the reverse of the
        ' array order. Each byte is padded to two hex digits, so 10 is shown as "0A".
        ID_2.Text = Hex(bytes(0)).PadLeft(2, "0"c)
        ID_1.Text = Hex(bytes(1)).PadLeft(2, "0"c)
        ID_0.Text = Hex(bytes(2)).PadLeft(2, "0"c)

        ' The new ID is sent only after the in-memory address and the display have been updated.
        write_ID()

    End Sub

    Private Sub ReadID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadID.Click
        Dim address_changed As Boolean
        Timer1.Enabled = False
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor

        TextboxTag.Focus()
        ' Runtime errors from here on jump to the same start_over handler that a failed command
        ' status uses.
        On Error GoTo start_over
        clear_process_data()
        If address_changed = True Then
            Exit Sub

        Else
            reset_form()
            Me.Refresh()

            ' Each read runs only if every previous command left ftStatus at FT_OK. The first
            ' failure skips the remaining reads and jumps to start_over.
            Command_READ_HART_DEVICE(dserial, message_data, 1)
            If ftStatus = FT_ERRORS.FT_OK Then
                Command_READ_HART_INFO(dserial, message_data, 1)
                If ftStatus = FT_ERRORS.FT_OK Then

                    Command_READ_HART_TIME_DATE(dserial, time_data, 1)
                    If ftStatus = FT_ERRORS.FT_OK Then

                        ' The three sensor configuration blocks are read with the fixed codes
                        ' passed in the last argument.
                        Command_HART_SENSOR_DATA(dserial, HART_PROFILE_CONFIG, 1, &H5500)
                        If ftStatus = FT_ERRORS.FT_OK Then
                            Command_HART_SENSOR_DATA(dserial, HART_TC_CONFIG, 1, &H5400)
                            If ftStatus = FT_ERRORS.FT_OK Then
                                Command_HART_SENSOR_DATA(dserial, HART_RTD_CONFIG, 1, &H5300)
                                If ftStatus = FT_ERRORS.FT_OK Then
                                    Command_READ_HART_DATA(dserial, 1)
                                    If ftStatus = FT_ERRORS.FT_OK Then
                                        Command_READ_HART_HISTORY(dserial, 1)
                                        If ftStatus = FT_ERRORS.FT_OK Then
                                            ' The editor is filled from the read configuration
                                            ' before live data is fetched.
                                            config_to_editor()

                                            ReadLiveData_Click(1, Nothing)

                                        Else
                                            GoTo start_over
                                        End If

                                    Else
                                        GoTo start_over
                                    End If
                                Else
                                    GoTo start_over
                                End If
                            Else
                                GoTo start_over
                            End If
                        Else
                            GoTo start_over
                        End If

                    Else
                        GoTo start_over
                    End If

                Else
                    GoTo start_over
                End If
            Else
                GoTo start_over
            End If
            Warning.Visible = False

            ' Each DeviceId byte is shown as two hex digits, with a leading zero added below 16,
            ' in the same reversed order that SetID_Click uses.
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

            ' Returning here keeps the success path from falling through into start_over.
            Exit Sub
        End If
' A failed command and a runtime error both end here. Refresh polling is stopped, the error is
' reported, and Timer1 and the cursor are restored.
start_over:
        ReadRefreshTimer.Enabled = False
        CheckTimerState()
        MsgBox("error reading data")
        Timer1.Enabled = True

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Timer1 is stopped for the ID write and restarted afterwards. Refresh paints the form before
    ''' the blocking command runs, and the wait cursor is shown meanwhile.
    ''' </summary>
    Private Sub write_ID()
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

    Private Sub SetSerialNumber_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetSerialNumber.Click
        ' Convert.ToInt64 rounds any fractional control value to a whole number before the serial
        ' number is written.
        Serial_Number = Convert.ToInt64(lblSerialNumber_1.Value)
        write_TX_SerialNumber()

    End Sub

    Private Sub ResetTrim_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ResetTrim.Click

        ' Resets both trim points to 4 and 20, sets m to 1 and n to 0, sends the result with
        ' update_hart_data, and reads back. All trim-entry controls are then hidden.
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

    Private Sub Trim4mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Trim4mA.Click
        ' The value entered in TrimOutLow is stored as the lower trim. Live data is read before
        ' the trim command is sent, and the device is read again afterwards.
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

    Private Sub Trim20mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Trim20mA.Click

        ' Same sequence as Trim4mA_Click, using the upper trim point and TrimOutHigh.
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

    ''' <summary>
    ''' Bracketed by Timer1 off/on and a wait cursor, in the same way as write_ID.
    ''' </summary>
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
    ''' Same pattern as write_ID, for the final assembly number command.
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
        ToolStripButton1.Image = My.Resources.power26_red

    End Sub

    Private Sub ToolStripButton1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseLeave
        ToolStripButton1.Image = My.Resources.power26
    End Sub


    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' Toggles between two images on each tick, which makes the write button blink while the
        ' pointer is over it.
        If writeicon = True Then
            ToolStripButtonWrite.Image = My.Resources.download61_blue

        Else
            ToolStripButtonWrite.Image = My.Resources.download61_blue_no_arrow
        End If
        writeicon = Not (writeicon)
    End Sub


    Private Sub ToolStripButtonWrite_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseEnter
        ' Hovering the write button starts the blink at 200 ms per frame. Leaving it stops the
        ' timer and restores the static image.
        Timer2.Enabled = True
        Timer2.Interval = 200

    End Sub

    Private Sub ToolStripButtonWrite_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseLeave
        Timer2.Enabled = False
        ToolStripButtonWrite.Image = My.Resources.download61
    End Sub

    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        ' Toggles the read button image on each tick, like Timer2 does for the write button.
        If readicon = True Then
            ToolStripButtonRead.Image = My.Resources.upload36_blue_no_arrow
        Else
            ToolStripButtonRead.Image = My.Resources.upload36
        End If
        readicon = Not (readicon)


    End Sub

    Private Sub ToolStripButtonRead_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.MouseEnter
        Timer3.Enabled = True
        Timer3.Interval = 200


    End Sub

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

    Private Sub ToolStripButton1WorkingLoad_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseEnter
        ' Turns blue only from black, so a load button shown in any other color keeps that color
        ' on hover.
        If ToolStripButton1WorkingLoad.ForeColor = Color.Black Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Blue
        Else

        End If
    End Sub

    Private Sub ToolStripButton1WorkingLoad_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseLeave
        ' Restores black only when the color is blue, matching the MouseEnter rule.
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

    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        ' While Warning is visible, its icon alternates between two images on each tick, which
        ' animates the pending-change marker.
        If sync = True Then
            Warning.Image = My.Resources.synchronization5_red
        Else
            Warning.Image = My.Resources.synchronization5_red_90
        End If
        sync = Not (sync)
    End Sub

    Public Sub ToolStripWarning_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Showing Warning starts the 200 ms animation; hiding it stops the timer.
        If Warning.Visible = True Then

            Timer5.Interval = 200
            Timer5.Enabled = True

        Else
            Timer5.Enabled = False
        End If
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

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConnectionDiagramButton.Click
        ' Every click opens a new, non-modal wizard window.
        Dim wizard As New VALNOTRA310ConnectionWizard
        wizard.Show()
    End Sub

    Private Sub Start_4mA_Trim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Start_4mA_Trim.Click

        ' A 4 mA trim may start only when process value 4 is above 3.8 and at most 4.2. For
        ' example, 4.1 passes and 3.8 is rejected.
        If ToDouble(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(4)) <= 4.2 AndAlso ToDouble(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(4)) > 3.8 Then
            If loading = True Then
                Exit Sub
            End If
            ' Only the lower trim point and n are reset here; the upper point and m are kept.
            loopCurrentTrimPoint.lowerActual = 4
            loopCurrentTrimPoint.lowerTrim = 4
            loopCurrentTrim.n = 0


            update_hart_data()
            ToolStripButtonRead_Click(1, Nothing)

            ' Only the controls for the 4 mA step are shown, so Trim4mA_Click is the next step.
            Trim4mA.Visible = True
            Trim20mA.Visible = False
            mATrimLbl1.Visible = True
            mATrimLbl2.Visible = False
            TrimOutLow.Visible = True
            TrimOutHigh.Visible = False
        Else
            MessageBox.Show("Loop outside possible trim range ( > 3.8 mA And < 4.2 mA)")

        End If

    End Sub

    Private Sub Start_20mA_Trim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Start_20mA_Trim.Click
        ' Same check for 20 mA: above 19.8 and at most 20.2.
        If ToDouble(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(4)) <= 20.2 AndAlso ToDouble(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(4)) > 19.8 Then

            If loading = True Then
                Exit Sub
            End If

            ' Only the upper trim point and m are reset here; the lower point and n are kept.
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
        Else
            MessageBox.Show("Loop outside possible trim range ( > 19.8 mA And < 20.2 mA)")

        End If

    End Sub

    Private Sub ResetCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetCal.Click
        Dim result As String
        result = MsgBox("All cal data will be lost, Continue ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "?")

        ' 7 is the No result of MsgBox; answering No leaves the calibration untouched.
        If result = 7 Then Exit Sub

        ' Default output and input calibration tables are written to the device with the fixed
        ' code below, then read back so the display shows what the device now holds.
        HART_CAL.out_cal(0) = 4
        HART_CAL.out_cal(1) = 20
        HART_CAL.out_cal(2) = 0
        HART_CAL.out_cal(3) = 10
        HART_CAL.out_cal(4) = 2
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
        cmdReadCal_Click(1, Nothing)
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub mA_value_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mA_value.TextChanged

    End Sub

    Private Sub butSenABurnLow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSenABurnLow.Click
        ' The fail value is set on the form even while loading; it is only sent to the device when
        ' loading is False.
        SensorA_Fail.Value = -2000

        If loading = True Then
            Exit Sub
        End If

        update_hart_data()
        Warning.Visible = False

    End Sub

    Private Sub butSenABurnHigh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSenABurnHigh.Click
        ' Same as the low preset, but with the high fail value 12000.
        SensorA_Fail.Value = 12000

        If loading = True Then
            Exit Sub
        End If

        update_hart_data()
        Warning.Visible = False

    End Sub

    Private Sub butSenBBurnLow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSenBBurnLow.Click
        ' Sensor B low preset: sets -2000 and sends it to the device only when not loading.
        SensorB_fail.Value = -2000


        If loading = True Then

            Exit Sub
        End If

        update_hart_data()
        Warning.Visible = False
    End Sub

    Private Sub butSenBBurnHigh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSenBBurnHigh.Click
        ' Sensor B high preset: sets 12000 and sends it to the device only when not loading.
        SensorB_fail.Value = 12000


        If loading = True Then

            Exit Sub
        End If


        update_hart_data()
        Warning.Visible = False

    End Sub

    Private Sub ReadRefreshTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReadRefreshTimer.Tick


        ' Each tick triggers a live-data read while the timer is enabled. On a failed read,
        ' ReadID_Click's error path turns this timer off.
        If ReadRefreshTimer.Enabled = True Then
            ReadLiveData_Click(sender, New EventArgs)

        ElseIf ReadRefreshTimer.Enabled = False Then
        End If


    End Sub

End Class
