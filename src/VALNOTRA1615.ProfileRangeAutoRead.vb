' Form logic for editing a linear profile and driving its toolbar: the range controls and the
' channel grid keep their limits and a nonzero span, auto read polls live data on a timer, and
' hover or blink handlers swap toolbar images. Edits follow a two-step pattern: a ValueChanged or
' click handler adjusts values and shows Warning to flag unsent changes, and the matching Leave
' handler calls update_device and hides Warning again. The shared loading flag switches that
' pattern off while the form is being filled, so populating controls neither calls update_device
' nor raises the warning. Auto read keeps its state in autoReadVis and autoReadSecState, and
' AutoRead turns the latter into a ReadRefreshTimer interval whose ticks each trigger one live
' read.
Imports System.Management
Partial Public Class VALNOTRA1615
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so that the Handles clauses in this file can attach the hover, auto read
    ''' and interval step handlers to these toolbar items.
    ''' </summary>
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonWrite As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonRead As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonFileSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ReadLiveData As System.Windows.Forms.ToolStripButton
    Friend WithEvents ButtonPlusSeconds As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblAutoReadSeconds As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ButtonMiniusSeconds As System.Windows.Forms.ToolStripButton
    Friend WithEvents ButtonAutoRead As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1WorkingSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1WorkingLoad As System.Windows.Forms.ToolStripButton

    '' image object as toggle
    Private writeicon As Boolean
    ''' <summary>
    ''' Flips on every Timer3 tick so the read button alternates between two images. It starts
    ''' False, so the first tick shows the plain upload image.
    ''' </summary>
    Private readicon As Boolean
    ''' <summary>
    ''' Flips on every Timer5 tick to alternate the Warning image. It starts False, so the first
    ''' tick shows the rotated image.
    ''' </summary>
    Private sync As Boolean

    ''' <summary>
    ''' Leaving the control commits the edit: the profile is recalculated, update_device is called,
    ''' and Warning is hidden because the change has now been passed on.
    ''' </summary>
    Private Sub ProfileInLo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProfileInLo.Leave
        If loading = False Then
            calculate_lin_profile()
            update_device()
            Warning.Visible = False
        End If
    End Sub

    Private Sub ProfileInLo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProfileInLo.ValueChanged
        '' update lin linear values
        If loading = False Then

            ' The input limits are reapplied from profile_in_min and profile_in_max on every
            ' change, so the two input controls always follow the current shared range.
            ProfileInLo.Minimum = profile_in_min
            ProfileInLo.Maximum = profile_in_max

            ProfileInHi.Minimum = profile_in_min
            ProfileInHi.Maximum = profile_in_max

            ' The outputs get fixed limits of plus or minus one billion, the same bounds the grid
            ' enforces on its output column.
            ProfileOutLo.Maximum = 1000000000
            ProfileOutLo.Minimum = -1000000000

            ProfileOutHi.Maximum = 1000000000
            ProfileOutHi.Minimum = -1000000000


            ' Equal inputs would give a zero span, so Lo is moved one step away from Hi, in
            ' whichever direction stays inside the range. Example: with profile_in_min 0 and Hi at
            ' 0, entering 0 for Lo makes it 1. If the control raises ValueChanged again on this
            ' assignment, the nested pass finds the values unequal and shows no second message.
            If ProfileInLo.Value = ProfileInHi.Value And ProfileInHi.Value = profile_in_min Then ''*fix limit check in linear profile form
                ProfileInLo.Value += 1
                MessageBox.Show("Your span will be zero, please enter span > 0")
            ElseIf ProfileInLo.Value = ProfileInHi.Value And ProfileInHi.Value = profile_in_max Then ''*fix limit check in linear profile form
                ProfileInLo.Value -= 1
                MessageBox.Show("Your span will be zero, please enter span > 0")
            ElseIf ProfileInLo.Value = ProfileInHi.Value Then
                ProfileInLo.Value += 1
                MessageBox.Show("Your span will be zero, please enter span > 0") '' new message on 29-10-13 ''*fix limit check in linear profile form
            End If

            ' Unlike the InHi handler, this one does not recalculate the profile here.
            ' Recalculation waits for the Leave handler.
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
    ''' Mirrors the InLo handler, except that Hi is the value that moves and the profile is
    ''' recalculated at once.
    ''' </summary>
    Private Sub ProfileInHi_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProfileInHi.ValueChanged

        If loading = False Then
            '' update lin linear values

            ProfileInLo.Minimum = profile_in_min
            ProfileInLo.Maximum = profile_in_max

            ProfileInHi.Minimum = profile_in_min
            ProfileInHi.Maximum = profile_in_max

            ProfileOutLo.Maximum = 1000000000
            ProfileOutLo.Minimum = -1000000000

            ProfileOutHi.Maximum = 1000000000
            ProfileOutHi.Minimum = -1000000000

            ' Example: with Lo and Hi both at profile_in_max, Hi steps down to max minus 1. That
            ' leaves Hi one below Lo, so the span is reversed rather than zero.
            If ProfileInHi.Value = ProfileInLo.Value And ProfileInLo.Value = profile_in_min Then
                ProfileInHi.Value += 1
                MessageBox.Show("Your span will be zero, please enter span > 0") '' new message on 29-10-13 ''*fix limit check in linear profile form
            ElseIf ProfileInHi.Value = ProfileInLo.Value And ProfileInLo.Value = profile_in_max Then
                ProfileInHi.Value -= 1
                MessageBox.Show("Your span will be zero, please enter span > 0") '' new message on 29-10-13 ''*fix limit check in linear profile form
            ElseIf ProfileInHi.Value = ProfileInLo.Value Then
                ProfileInHi.Value += 1
                MessageBox.Show("Your span will be zero, please enter span > 0")
            End If

            ' Recalculating right after the span check lets the profile follow the new high input
            ' before the control loses focus.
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

    Private Sub ProfileOutLo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProfileOutLo.ValueChanged

        If loading = False Then
            '' update lin linear values

            ProfileInLo.Minimum = profile_in_min
            ProfileInLo.Maximum = profile_in_max

            ProfileInHi.Minimum = profile_in_min
            ProfileInHi.Maximum = profile_in_max

            ProfileOutLo.Maximum = 1000000000
            ProfileOutLo.Minimum = -1000000000

            ProfileOutHi.Maximum = 1000000000
            ProfileOutHi.Minimum = -1000000000

            ' Equal outputs are a zero span too. The step direction is decided by comparing the
            ' pair with the output control limits.
            If ProfileOutLo.Value = ProfileOutHi.Value And ProfileOutHi.Value = ProfileOutLo.Minimum Then
                ProfileOutLo.Value += 1
                MessageBox.Show("Your span will be zero, please enter span > 0") '' new message on 29-10-13 ''*fix limit check in linear profile form
            ElseIf ProfileOutLo.Value = ProfileOutHi.Value And ProfileOutHi.Value = ProfileOutLo.Maximum Then
                ProfileOutLo.Value -= 1
                MessageBox.Show("Your span will be zero, please enter span > 0") '' new message on 29-10-13 ''*fix limit check in linear profile form
            ElseIf ProfileOutLo.Value = ProfileOutHi.Value Then
                ' In the general case Lo steps down, whereas the input handlers step up. Example:
                ' both outputs at 50 gives Lo 49 and Hi 50.
                ProfileOutLo.Value -= 1
                MessageBox.Show("Your span will be zero, please enter span > 0")
            End If


            ' The PV controls are bounded by the ordered output pair, so they work whichever way
            ' round the profile runs. Example: OutLo 100 and OutHi 20 takes the Else branch,
            ' giving PV limits of 20 to 100.
            If (ProfileOutLo.Value < ProfileOutHi.Value) Then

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

            ' This can only raise PVLow, to the smaller output value.
            If PVLow.Value < PVLow.Minimum Then PVLow.Value = PVLow.Minimum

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
    ''' Same span and PV limit logic as the OutLo handler, with Hi as the value that moves. Unlike
    ''' that handler, PVLow is not clamped afterwards.
    ''' </summary>
    Private Sub ProfileOutHi_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProfileOutHi.ValueChanged

        If loading = False Then
            '' update lin linear values

            ProfileInLo.Minimum = profile_in_min
            ProfileInLo.Maximum = profile_in_max

            ProfileInHi.Minimum = profile_in_min
            ProfileInHi.Maximum = profile_in_max

            ProfileOutLo.Minimum = -1000000000
            ProfileOutLo.Maximum = 1000000000

            ProfileOutHi.Minimum = -1000000000
            ProfileOutHi.Maximum = 1000000000

            ' A collision at the lower limit, or anywhere inside the range, moves Hi up. Only a
            ' collision at the upper limit moves it down.
            If ProfileOutHi.Value = ProfileOutLo.Value And ProfileOutLo.Value = ProfileOutHi.Minimum Then
                ProfileOutHi.Value += 1
                MessageBox.Show("Your span will be zero, please enter span > 0") '' new message on 29-10-13 ''*fix limit check in linear profile form
            ElseIf ProfileOutHi.Value = ProfileOutLo.Value And ProfileOutLo.Value = ProfileOutHi.Maximum Then
                ProfileOutHi.Value -= 1
                MessageBox.Show("Your span will be zero, please enter span > 0") '' new message on 29-10-13 ''*fix limit check in linear profile form
            ElseIf ProfileOutHi.Value = ProfileOutLo.Value Then
                ProfileOutHi.Value += 1
                MessageBox.Show("Your span will be zero, please enter span > 0")
            End If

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
    ''' Grid edits are committed on leaving the grid. No profile recalculation is done here, only
    ''' update_device.
    ''' </summary>
    Private Sub DataGridChannel_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridChannel.Leave
        If loading = False Then
            update_device()
            Warning.Visible = False
        End If
    End Sub

    Private Sub DataGridChannel_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridChannel.CellMouseLeave
        ' Forces the grid to repaint once the pointer leaves a cell.
        DataGridChannel.Invalidate()
    End Sub

    ''' <summary>
    ''' All three device writes share one pattern. Timer1 is stopped, the form is repainted so it
    ''' looks current before the blocking call, and the wait cursor is shown. One command is then
    ''' sent over dserial with 1, after which Timer1 and the cursor are restored. The integers 0 and
    ''' 1 convert to False and True for Enabled.
    ''' </summary>
    Private Sub write_ID()
        Timer1.Enabled = 0
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor
        Command_HART_WRITE_ID(dserial, 1)
        Timer1.Enabled = 1
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub write_TX_SerialNumber()
        Timer1.Enabled = 0
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor
        ' Same pattern as write_ID, sending the transmitter serial number command.
        Command_TX_SERIAL(dserial, 1)
        Timer1.Enabled = 1
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub SetSerialNumber_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call write_TX_SerialNumber()
    End Sub

    Private Sub write_final_assembly_number()

        Timer1.Enabled = 0
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor
        ' Same pattern, sending the final assembly number command.
        Command_TX_ASSY_NO(dserial, 1)
        Timer1.Enabled = 1
        Me.Cursor = Cursors.Default
    End Sub

    '' image changing from red to black on hover

    Private Sub ToolStripButton1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseEnter

        ' Hover shows the red power icon, and leaving restores the normal one.
        ToolStripButton1.Image = My.Resources.power26_red

    End Sub

    Private Sub ToolStripButton1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseLeave

        ToolStripButton1.Image = My.Resources.power26

    End Sub

    '' timer for blinking image for write image
    ''  timer for button images by mouse over and mouse leave

    Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        '' timer 2 for write image of toolstrip button
        If writeicon = True Then

            ToolStripButtonWrite.Image = My.Resources.download61_blue

        Else

            ToolStripButtonWrite.Image = My.Resources.download61_blue_no_arrow

        End If

        ' Toggling after choosing the image alternates the two blue images every Interval
        ' milliseconds. writeicon is not reset on leave, so a later hover may start on either
        ' image.
        writeicon = Not writeicon
    End Sub

    Private Sub ToolStripButtonWrite_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseEnter
        '' show the mouse over icon via timer 2

        Timer2.Enabled = True

        ' 200 ms per tick gives a full blink cycle of two images every 400 ms.
        Timer2.Interval = 200

    End Sub

    Private Sub ToolStripButtonWrite_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseLeave
        '' set main image

        Timer2.Enabled = False

        ' Stopping the timer alone would leave whichever blink frame was last shown, so the
        ' resting image is set explicitly.
        ToolStripButtonWrite.Image = My.Resources.download61

    End Sub

    Private Sub Timer3_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer3.Tick

        '' timer 3  for toolstrip  read image from device

        If readicon = True Then

            ' One of the two alternating frames is upload36, which is also the resting image, so
            ' the blink looks like the arrow appearing and vanishing.
            ToolStripButtonRead.Image = My.Resources.upload36_blue_no_arrow

        Else

            ToolStripButtonRead.Image = My.Resources.upload36

        End If

        readicon = Not readicon

    End Sub

    Private Sub ToolStripButtonRead_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.MouseEnter
        '' show the mouse over icon via timer 3

        Timer3.Enabled = True

        Timer3.Interval = 200

    End Sub

    Private Sub ToolStripButtonRead_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.MouseLeave
        '' set main image

        Timer3.Enabled = False

        ' Restores the resting image after the blink timer stops, whichever frame was showing.
        ToolStripButtonRead.Image = My.Resources.upload36

    End Sub

    Private Sub ToolStripButton1WorkingSave_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseEnter

        ' Hover colours the text blue, and leaving sets it back to black.
        ToolStripButton1WorkingSave.ForeColor = Color.Blue
    End Sub

    Private Sub ToolStripButton1WorkingSave_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseLeave
        ToolStripButton1WorkingSave.ForeColor = Color.Black
    End Sub

    Private Sub ToolStripButton1WorkingLoad_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseEnter

        ' The colour changes only when it is currently black, so any other colour set on this
        ' button is left alone by hover.
        If ToolStripButton1WorkingLoad.ForeColor = Color.Black Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Blue
        Else

        End If

    End Sub

    Private Sub ToolStripButton1WorkingLoad_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseLeave
        ' Reverts only the blue set by hover, and leaves any other colour as it is.
        If ToolStripButton1WorkingLoad.ForeColor = Color.Blue Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Black
        Else

        End If
    End Sub

    Private Sub Help_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Help.MouseEnter
        ' Hover swaps in the blue help icon, and leaving restores the default.
        Help.Image = My.Resources.question3blue
    End Sub


    Private Sub Help_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Help.MouseLeave
        Help.Image = My.Resources.question3
    End Sub

    ''' <summary>
    ''' Alternates two warning images on each tick. The pace comes from the interval set when
    ''' Warning's visibility changes.
    ''' </summary>
    Private Sub Timer5_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        '' toolstrip warning image blink
        If sync = True Then

            Warning.Image = My.Resources.synchronization5_red
        Else

            Warning.Image = My.Resources.synchronization5_red_90
        End If
        sync = Not sync
    End Sub

    Private Sub ToolStripWarning_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Warning.VisibleChanged
        ' This runs on any visibility change, hiding included, and only ever enables Timer5.
        ' Nothing in this file stops it.
        Timer5.Interval = 200
        Timer5.Enabled = True
    End Sub


    Private Sub ToolStripButtonFileSave_MouseEnter(sender As Object, e As System.EventArgs) Handles ToolStripButtonFileSave.MouseEnter
        ' Hover swaps in the blue save icon, and leaving restores the default.
        ToolStripButtonFileSave.Image = My.Resources.floppy1_blue
    End Sub

    Private Sub ToolStripButtonFileSave_MouseLeave(sender As Object, e As System.EventArgs) Handles ToolStripButtonFileSave.MouseLeave

        ToolStripButtonFileSave.Image = My.Resources.floppy1

    End Sub

    Private Sub ReadLiveData_MouseEnter(sender As Object, e As System.EventArgs) Handles ReadLiveData.MouseEnter
        ' Hover swaps in the red live data icon, and leaving restores the default.
        ReadLiveData.Image = My.Resources.teacherreading_red
    End Sub

    Private Sub ReadLiveData_MouseLeave(sender As Object, e As System.EventArgs) Handles ReadLiveData.MouseLeave
        ReadLiveData.Image = My.Resources.teacherreading
    End Sub

    Private Sub Button1_Click(sender As Object, e As System.EventArgs) Handles ConnectionDiagramButton.Click

        ' The wizard is shown modeless. Setting the local variable to Nothing only drops this
        ' reference, and the open window stays.
        Dim VALNOTRA315VALNOTRA1615ConnectionWizard As New VALNOTRA315VALNOTRA1615ConnectionWizard
        VALNOTRA315VALNOTRA1615ConnectionWizard.Show()
        VALNOTRA315VALNOTRA1615ConnectionWizard = Nothing

    End Sub

    Private Sub TextboxTag_TextChanged_2(sender As Object, e As System.EventArgs)
        If loading = False Then
            Warning.Visible = True
        End If
    End Sub

    Private Sub ResetCal_Click(sender As System.Object, e As System.EventArgs) Handles ResetCal.Click
        ' MsgBox returns a MsgBoxResult, which is stored as text and compared with 7, the value of
        ' No. Any other answer, which here can only be Yes, resets the calibration.
        Dim answer As String = MsgBox("All cal data will be lost, Continue ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "?")
        If answer = 7 Then
        Else
            HART_CAL.out_cal(0) = 4 '' minimum
            HART_CAL.out_cal(1) = 20 '' maximum
            HART_CAL.out_cal(2) = 0
            HART_CAL.out_cal(3) = 10 '' span
            HART_CAL.out_cal(4) = 0 '' trim pv
            HART_CAL.out_cal(5) = 0
            HART_CAL.out_cal(6) = 0
            HART_CAL.out_cal(7) = 0
            HART_CAL.in_cal(0) = 0 '' minimum installed calibration length
            HART_CAL.in_cal(1) = 499 '' maximum
            HART_CAL.in_cal(2) = 499 '' pv length all
            HART_CAL.in_cal(3) = 499 '' sv length temp
            HART_CAL.in_cal(4) = 0 '' trim pv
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

            ' The reset values sit only in HART_CAL until this command sends them with dserial, 1
            ' and &H1880. cmdReadCal_Click is then invoked directly, with 1 as sender and no event
            ' args.
            Call Command_WRITE_HART_CAL_DATA(dserial, 1, &H1880)
            cmdReadCal_Click(1, Nothing)
            Me.Cursor = Cursors.Default
        End If

    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles buttonSensorALow.Click
        ' Each of the four burnout buttons puts a fixed preset into a sensor fail control. Nothing
        ' is sent here, so Warning is shown to flag the change unless the form is loading.
        SensorA_Fail.Value = -2000 ''3.6ma  -2000
        If loading = False Then
            Warning.Visible = True
        End If
    End Sub

    Private Sub ButtonSensorAHigh_Click(sender As System.Object, e As System.EventArgs) Handles ButtonSensorAHigh.Click

        SensorA_Fail.Value = 12000 '2.62   12000
        If loading = False Then
            Warning.Visible = True
        End If
    End Sub

    Private Sub butSenBBurnLow_Click(sender As System.Object, e As System.EventArgs) Handles butSenBBurnLow.Click
        ' Sensor B takes the same two presets as sensor A, -2000 for low and 12000 for high.
        SensorB_fail.Value = -2000 ''3.6
        If loading = False Then
            Warning.Visible = True
        End If

    End Sub

    Private Sub butSenBBurnHigh_Click_1(sender As System.Object, e As System.EventArgs) Handles butSenBBurnHigh.Click
        SensorB_fail.Value = 12000 '2.62

        If loading = False Then
            Warning.Visible = True
        End If

    End Sub


    Private Sub DataGridChannel_Validating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DataGridChannel.CellValidating
        '' new code 11-07-13  *fix limit check in linear profile form
        '' using LINEAR_PROFILE_IN_MAX AND LINEAR_PROFILE_IN_MIN

        If e.ColumnIndex = 0 Then '' input pv column
            '' all point verification done here
            Dim i As Integer = DataGridChannel.CurrentCellAddress.Y

            ' Cancelling keeps the edit open in the cell until a numeric entry is given.
            If Not (IsNumeric(e.FormattedValue)) Then
                MessageBox.Show("Signal value must be a numeric value.")
                e.Cancel = True
                Exit Sub
            Else
                '' First, clear the existing error message (if any).
                DataGridChannel.Rows(e.RowIndex).ErrorText = Nothing

                Dim checkProcess As Decimal = e.FormattedValue

                ' The range check is skipped while gridLoad is set, so rows filled by code are not
                ' checked against the input range. Example: with limits 0 and 499, typing 500
                ' shows the message and cancels the edit.
                If gridLoad = False Then
                    If e.FormattedValue > profile_in_max Or e.FormattedValue < profile_in_min Then
                        MessageBox.Show("Value must be between " + profile_in_min.ToString + " to " + profile_in_max.ToString)
                        e.Cancel = True
                        Exit Sub
                    Else
                        '' First, clear the existing error message (if any).
                        DataGridChannel.Rows(e.RowIndex).ErrorText = Nothing

                    End If
                End If

            End If

        End If
        ' Output column: numeric, then limited to plus or minus one billion, the same bounds as
        ' the output controls. Example: 2e9 passes IsNumeric but fails the range check.
        If e.ColumnIndex = 1 Then
            '' all point verification done here

            If Not (IsNumeric(e.FormattedValue)) Then
                MessageBox.Show("Signal value must be a numeric value.")
                e.Cancel = True
                Exit Sub
            Else
                '' First, clear the existing error message (if any).
                DataGridChannel.Rows(e.RowIndex).ErrorText = Nothing

            End If

            If e.FormattedValue > 1000000000.0 Or e.FormattedValue < -1000000000.0 Then ''' CHECK PROCESS VALIDATION = 1000000000
                MessageBox.Show("Values must be withing  process range of -10000001000000000000.0 to 1000000000.0 units")
                e.Cancel = True
                Exit Sub
            Else
                '' First, clear the existing error message (if any).
                DataGridChannel.Rows(e.RowIndex).ErrorText = Nothing

            End If

        End If

        ' This is reached only when the checks above passed. The loop reads committed cell values,
        ' except that an edited output cell counts with its new value. MinValProfile and
        ' MaxValProfile are recalculated from the rows on each pass.
        MinValProfile = 0
        MaxValProfile = 0
        Dim firstVal As Boolean = True
        For Each row As DataGridViewRow In DataGridChannel.Rows

            Dim outVal As Object = row.Cells(1).Value
            ' CellValidating runs before the new entry is stored, so the cell's Value still holds
            ' the old entry. That is why the edited output cell is replaced with its pending text.
            If e.ColumnIndex = 1 AndAlso row.Index = e.RowIndex Then outVal = e.FormattedValue
            ' Empty or non-numeric cells, such as a blank new row, take no part in the extremes.
            If Not IsNumeric(outVal) Then Continue For

            ' firstVal seeds both extremes from the first numeric row, so all-negative outputs do
            ' not leave the maximum at 0. Example: outputs -5, -2 and -9 give a minimum of -9 and
            ' a maximum of -2. With no numeric rows, both stay 0.
            If firstVal OrElse outVal > MaxValProfile Then
                MaxValProfile = outVal
            End If
            If firstVal OrElse outVal < MinValProfile Then
                MinValProfile = outVal
            End If
            firstVal = False

        Next


        ' The PV controls are bounded by the grid's output extremes, replacing any limits set
        ' earlier by the output range handlers. Example: outputs 0, 50 and 100 give PV limits of 0
        ' to 100.
        PVLow.Minimum = MinValProfile
        PVHigh.Minimum = MinValProfile

        PVHigh.Maximum = MaxValProfile
        PVLow.Maximum = MaxValProfile

    End Sub

    Private Sub ReadRefreshTimer_Tick(sender As System.Object, e As System.EventArgs) Handles ReadRefreshTimer.Tick

        If ReadRefreshTimer.Enabled = True Then

            ' Each tick performs one live read by calling the ReadLiveData click handler directly,
            ' so the read rate follows the interval that AutoRead set.
            ReadLiveData_Click(sender, New EventArgs)

        ElseIf ReadRefreshTimer.Enabled = False Then

        End If

    End Sub

    Private Sub ButtonAutoRead_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAutoRead.Click

        ' autoReadVis is the on/off state. Turning on shows the interval controls and calls
        ' AutoRead, which starts the timer. Turning off hides the controls and stops the timer.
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
    ''' This brings the toolbar in line with ReadRefreshTimer. When the timer is running it also
    ''' reapplies the interval for autoReadSecState. When it is stopped the button text goes back to
    ''' Auto Read.
    ''' </summary>
    Public Sub CheckTimerState()
        If ReadRefreshTimer.Enabled = True Then
            ButtonMiniusSeconds.Visible = True
            ButtonPlusSeconds.Visible = True
            lblAutoReadSeconds.Visible = True
            autoReadVis = True

            ButtonAutoRead.Image = My.Resources._stop

            ' Unlike ButtonAutoRead_Click, this branch does not change ButtonAutoRead.Text. Only
            ' the image switches to stop.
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

    Public Sub AutoRead()

        ' The timer is enabled before the interval is chosen, so any call, even an out-of-range
        ' one, leaves auto read running.
        ReadRefreshTimer.Enabled = True

        ' States 1 to 15 map to a label and an interval in milliseconds: 500 to 1000 in small
        ' steps, then whole seconds up to 10, then 5-second steps up to 25.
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

            ' An out-of-range state is only clamped, and neither the label nor the interval
            ' changes on this call. Example: at state 1, pressing minus gives 0, which is clamped
            ' back to 1, and the timer keeps 500 ms.
            autoReadSecState = 1

        ElseIf autoReadSecState > 15 Then

            autoReadSecState = 15

        End If

    End Sub


    Private Sub ButtonMiniusSeconds_Click(sender As System.Object, e As System.EventArgs) Handles ButtonMiniusSeconds.Click
        ' Steps to a shorter refresh. The bounds are enforced afterwards inside AutoRead.
        autoReadSecState -= 1
        Debug.Print(autoReadSecState)
        AutoRead()


    End Sub

    Private Sub ButtonPlusSeconds_Click(sender As System.Object, e As System.EventArgs) Handles ButtonPlusSeconds.Click
        ' Steps to a longer refresh. Past 15, AutoRead clamps the state without changing the
        ' interval.
        autoReadSecState += 1
        AutoRead()
    End Sub

    ''' <summary>
    ''' Sets hart_int(10) to 1 when checked and to 0 otherwise, except while loading. Unlike the
    ''' other edits in this file, it does not show Warning.
    ''' </summary>
    Private Sub CheckBoxNamur43_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBoxNamur43.CheckedChanged
        If loading = False Then
            If CheckBoxNamur43.Checked = True Then
                hart_int(10) = 1 ' 43Ma
            Else
                hart_int(10) = 0 ' 20Ma
            End If
        End If
    End Sub

End Class
