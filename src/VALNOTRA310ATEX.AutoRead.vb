' Drives the VALNOTRA310ATEX form's auto-read mode, checks edits in the channel grid and writes a
' few device settings. The auto-read button toggles the autoReadVis flag, shows or hides the step
' controls and starts or stops ReadRefreshTimer, and CheckTimerState brings that same UI into line
' with the timer's current state. AutoRead turns the step number autoReadSecState (1 to 15) into a
' label text and a timer interval, and the plus and minus buttons change the step and call it
' again. Cell validation range-checks input and output values, then recomputes MaxValProfile and
' MinValProfile and passes them to the PVLow and PVHigh bounds. The identity radio buttons ask for
' confirmation, set a code in hart_device_block_comms.HART_CAL.out_cal(4) and write the
' calibration data, while the Namur checkbox sets hart_int(10).
Partial Public Class VALNOTRA310ATEX
    Inherits System.Windows.Forms.Form

    Private Sub ButtonAutoRead_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAutoRead.Click
        ' autoReadVis is the on/off flag for auto-read, so each click flips between the start
        ' branch and the stop branch.
        If autoReadVis = False Then
            ButtonMiniusSeconds.Visible = True
            ButtonPlusSeconds.Visible = True
            lblAutoReadSeconds.Visible = True

            autoReadVis = True

            ButtonAutoRead.Image = My.Resources._stop
            ' AutoRead enables the timer with the interval for the current autoReadSecState, so a
            ' restart resumes at the step last chosen.
            AutoRead()
            ButtonAutoRead.Text = "Stop Auto Read"
        ElseIf autoReadVis = True Then
            ButtonMiniusSeconds.Visible = False
            ButtonPlusSeconds.Visible = False
            lblAutoReadSeconds.Visible = False
            autoReadVis = False
            ButtonAutoRead.Image = My.Resources.player4
            ' Stopping only disables the timer and leaves autoReadSecState as it is, so the next
            ' start uses the same interval again.
            ReadRefreshTimer.Enabled = False

            ButtonAutoRead.Text = "Auto Read"
        End If
    End Sub

    ''' <summary>
    ''' Unlike the button handler, this takes its state from ReadRefreshTimer.Enabled, so it can be
    ''' called to make the buttons, label and flag match a timer that is already running or stopped.
    ''' </summary>
    Public Sub CheckTimerState()
        If ReadRefreshTimer.Enabled = True Then
            ButtonMiniusSeconds.Visible = True
            ButtonPlusSeconds.Visible = True
            lblAutoReadSeconds.Visible = True

            autoReadVis = True

            ButtonAutoRead.Image = My.Resources._stop
            AutoRead()
            ButtonAutoRead.Text = "Stop Auto Read"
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
    ''' Each step from 1 to 15 gives a longer interval, from 500 ms up to 25000 ms. For example,
    ''' step 4 sets the label to "2.0 Seconds Refresh" and the interval to 2000 ms.
    ''' </summary>
    Public Sub AutoRead()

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

    Private Sub ButtonMiniusSeconds_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonMiniusSeconds.Click
        ' Each press moves exactly one step, and AutoRead's clamp keeps the stored step within 1
        ' to 15.
        autoReadSecState = autoReadSecState - 1
        Debug.Print(autoReadSecState)
        AutoRead()
    End Sub

    Private Sub ButtonPlusSeconds_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonPlusSeconds.Click
        autoReadSecState = autoReadSecState + 1
        AutoRead()
    End Sub

    ''' <summary>
    ''' Setting e.Cancel keeps the cell in edit mode, so an invalid value cannot be committed.
    ''' </summary>
    Private Sub DataGridChannel_Validating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DataGridChannel.CellValidating


        If e.ColumnIndex = 0 Then

            Dim cell_address As Point = DataGridChannel.CurrentCellAddress
            Dim currentrow As Integer = cell_address.Y
            ' The numeric check comes first, so the Decimal conversion and range comparisons below
            ' only see numeric text.
            If Not IsNumeric(e.FormattedValue) Then 'add new row
                MessageBox.Show("Signal value must be a numeric value.")
                e.Cancel = True
                Exit Sub
            Else
                DataGridChannel.Rows(e.RowIndex).ErrorText = Nothing
            End If

            Dim number As Decimal = e.FormattedValue

            ' While gridLoad is True, only the numeric check applies. Otherwise a value outside
            ' profile_in_min to profile_in_max is rejected; with 4 to 20, entering 25 is cancelled
            ' and 20 is accepted.
            If gridLoad = False Then
                If e.FormattedValue > profile_in_max Or e.FormattedValue < profile_in_min Then
                    MessageBox.Show("Value must be between " + profile_in_min.ToString + " to " + profile_in_max.ToString)
                    e.Cancel = True
                    Exit Sub
                Else
                    DataGridChannel.Rows(e.RowIndex).ErrorText = Nothing
                End If
            End If
        End If

        If e.ColumnIndex = 1 Then
            If Not IsNumeric(e.FormattedValue) Then 'add new row
                MessageBox.Show("Signal value must be a numeric value.")
                e.Cancel = True
                Exit Sub
            Else
                DataGridChannel.Rows(e.RowIndex).ErrorText = Nothing
            End If

            ' The comparisons are strict, so exactly 1000000000.0 or -1000000000.0 passes.
            If e.FormattedValue > 1000000000.0 Or e.FormattedValue < -1000000000.0 Then
                MessageBox.Show("Values must be withing  process range of -10000001000000000000.0 to 1000000000.0 units")
                e.Cancel = True
                Exit Sub
            Else
                DataGridChannel.Rows(e.RowIndex).ErrorText = Nothing
            End If
        End If
        ' MaxValProfile and MinValProfile are recalculated from the rows on each pass, with the
        ' edited output cell's new value.
        Dim firstVal As Boolean = True
        ' Rows whose output cell is not numeric, such as the empty new row, are skipped. firstVal
        ' lets the first numeric value seed both limits, so outputs 0, 50 and 100 give Min 0 and
        ' Max 100. If no row is numeric, the old limits are kept.
        For Each row As DataGridViewRow In DataGridChannel.Rows
            Dim outVal As Object = row.Cells(1).Value
            ' During validation the cell's Value still holds the old entry, so the edited row uses
            ' e.FormattedValue instead.
            If e.ColumnIndex = 1 AndAlso row.Index = e.RowIndex Then outVal = e.FormattedValue
            If Not IsNumeric(outVal) Then Continue For
            If firstVal OrElse outVal > MaxValProfile Then
                MaxValProfile = outVal
            End If
            If firstVal OrElse outVal < MinValProfile Then
                MinValProfile = outVal
            End If
            firstVal = False
        Next
        ' Both PV controls get the same bounds, the span of output values now in the grid.
        PVLow.Minimum = MinValProfile
        PVHigh.Minimum = MinValProfile
        PVHigh.Maximum = MaxValProfile
        PVLow.Maximum = MaxValProfile
    End Sub

    Private Sub RadVALNOTRA210X_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadVALNOTRA210X.Click
        Dim answer As String
        answer = CStr(MsgBox("Are you sure you wish to set the identity as a VALNOTRA210X ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "?"))
        ' 7 is the numeric value of MsgBoxResult.No, so a No answer leaves the device untouched.
        If answer = 7 Then
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor
        ' Identity code 1 goes into out_cal(4), and then the calibration block is written for the
        ' device in Globals.dserial. The wait cursor covers the write, which runs on the UI
        ' thread.
        hart_device_block_comms.HART_CAL.out_cal(4) = 1
        hart_device_block_comms.Command_WRITE_HART_CAL_DATA(Globals.dserial, 1, 6272)
        Cursor = Cursors.Default
    End Sub
    Private Sub RadVALNOTRA310X_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadVALNOTRA310X.Click
        Dim answer As String
        answer = CStr(MsgBox("Are you sure you wish to set the identity as a VALNOTRA310X ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "?"))
        If answer = 7 Then
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor
        ' This is the same sequence as RadVALNOTRA210X_Click, with identity code 2.
        hart_device_block_comms.HART_CAL.out_cal(4) = 2
        hart_device_block_comms.Command_WRITE_HART_CAL_DATA(Globals.dserial, 1, 6272)
        Cursor = Cursors.Default
    End Sub

    Private Sub CheckBoxNamur43_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxNamur43.CheckedChanged
        ' While Globals.loading is True, the checkbox can change without altering hart_int(10).
        If Globals.loading = True Then
            Exit Sub
        End If

        ' This only sets hart_int(10) to 1 or 0; the handler itself sends nothing to the device.
        If CheckBoxNamur43.Checked Then
            hart_device_block_comms.hart_int(10) = 1
        Else
            hart_device_block_comms.hart_int(10) = 0
        End If
    End Sub
End Class
