' Drives the form's timed auto-read mode and validates edits in the channel grid. The auto-read
' button flips autoReadVis, shows or hides the interval controls, and starts or stops
' ReadRefreshTimer. AutoRead turns the step in autoReadSecState into a timer interval and label
' text, and the plus and minus buttons change that step and call AutoRead again. CheckTimerState
' brings the button, controls and autoReadVis into line with the state the timer is already in.
' Cell validation rejects non-numeric or out-of-range entries in the first two columns, then
' recomputes MinValProfile and MaxValProfile from column 1 to bound PVLow and PVHigh.
Partial Public Class VALNOTRA310
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Toggles on autoReadVis rather than on the timer itself, so the flag must stay in step with
    ''' ReadRefreshTimer.Enabled, and CheckTimerState restores that match. Starting goes through
    ''' AutoRead, which both enables the timer and applies the interval chosen by the current step.
    ''' </summary>
    Private Sub ButtonAutoRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAutoRead.Click
        If autoReadVis = False Then
            ButtonMiniusSeconds.Visible = True
            ButtonPlusSeconds.Visible = True
            lblAutoReadSeconds.Visible = True
            autoReadVis = True
            ButtonAutoRead.Image = My.Resources._stop
            Call AutoRead()
            ButtonAutoRead.Text = "Stop Auto Read"
        ElseIf autoReadVis = True Then
            ButtonMiniusSeconds.Visible = False
            ButtonPlusSeconds.Visible = False
            lblAutoReadSeconds.Visible = False
            autoReadVis = False
            ButtonAutoRead.Image = My.Resources.player4
            ' Disabling the timer is the only stop action, and autoReadSecState is kept, so the
            ' next start resumes at the same interval.
            ReadRefreshTimer.Enabled = False
            ButtonAutoRead.Text = "Auto Read"
        End If
    End Sub

    ''' <summary>
    ''' Reads the timer's current Enabled value and redraws the auto-read controls to match. When
    ''' the timer is running, AutoRead re-applies the interval from autoReadSecState, so a step
    ''' changed elsewhere takes effect here.
    ''' </summary>
    Public Sub CheckTimerState()
        If ReadRefreshTimer.Enabled = True Then
            ButtonMiniusSeconds.Visible = True
            ButtonPlusSeconds.Visible = True
            lblAutoReadSeconds.Visible = True
            autoReadVis = True
            ButtonAutoRead.Image = My.Resources._stop
            Call AutoRead()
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
    ''' Enables the timer before choosing the interval, then maps steps 1 to 15 onto a fixed table
    ''' running from 500 ms to 25000 ms, with label text to match. For example, step 4 gives 2000 ms
    ''' and "2.0 Seconds Refresh".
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
        Else
            If autoReadSecState < 1 Then
                autoReadSecState = 1
            Else
                If autoReadSecState > 15 Then
                    autoReadSecState = 15
                End If
            End If
        End If
    End Sub

    Private Sub ButtonMiniusSeconds_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMiniusSeconds.Click
        ' No bound check is done here, because AutoRead clamps a step that drops below 1.
        autoReadSecState = autoReadSecState - 1
        Call AutoRead()
    End Sub

    Private Sub ButtonPlusSeconds_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPlusSeconds.Click
        autoReadSecState = autoReadSecState + 1
        Call AutoRead()

    End Sub

   
    ''' <summary>
    ''' Column 0 must be numeric and, unless gridLoad is True while a profile is loading, must lie
    ''' within profile_in_min to profile_in_max. Column 1 must be numeric and within plus or minus
    ''' 1000000000. Setting e.Cancel keeps the user in the cell, and each rejection exits before the
    ''' profile bounds below are touched.
    ''' </summary>
    Private Sub DataGridChannel_Validating(sender As System.Object, e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DataGridChannel.CellValidating
        If e.ColumnIndex = 0 Then
            Dim cell_address As Point = Me.DataGridChannel.CurrentCellAddress
            Dim Row As Integer = cell_address.Y
            If Not IsNumeric(e.FormattedValue) Then
                MessageBox.Show("Signal value must be a numeric value.")
                e.Cancel = True '//try to stay the same column you currently are in
                Exit Sub
            Else
                Me.DataGridChannel.Rows(e.RowIndex).ErrorText = Nothing
                Dim val As Decimal = e.FormattedValue

                'IF DATA GRID IS NOT LOADING IN PROFILE CHECK AGAINST PROFILE LIMITS
                If gridLoad = False Then
                    ' Example: with limits 4 and 20, typing 25 fails here and the edit is
                    ' cancelled.
                    If e.FormattedValue > profile_in_max Or e.FormattedValue < profile_in_min Then
                        MessageBox.Show("Value must be between " & profile_in_min.ToString & " to " & profile_in_max.ToString)
                        e.Cancel = True
                        Exit Sub
                    Else
                        Me.DataGridChannel.Rows(e.RowIndex).ErrorText = Nothing
                    End If
                End If
            End If
        ElseIf e.ColumnIndex = 1 Then
            If Not IsNumeric(e.FormattedValue) Then
                MessageBox.Show("Signal value must be a numeric value.")
                e.Cancel = True '//try to stay the same column you currently are in
                Exit Sub
            Else
                Me.DataGridChannel.Rows(e.RowIndex).ErrorText = Nothing
                If e.FormattedValue > 1000000000.0 Or e.FormattedValue < -1000000000.0 Then
                    MessageBox.Show("Values must be withing  process range of " & "-1000000000" & ".0 to " & "1000000000" & ".0 units")
                    e.Cancel = True
                    Exit Sub

                Else
                    Me.DataGridChannel.Rows(e.RowIndex).ErrorText = Nothing
                End If
            End If
        End If

        Dim gridRow As DataGridViewRow

        ' Validating fires before the edited value is committed, so this scan takes the value just
        ' typed from e for the edited cell of column 1.
        Dim firstVal As Boolean = True
        For Each gridRow In Me.DataGridChannel.Rows()
            Dim outVal As Object = gridRow.Cells(1).Value
            If e.ColumnIndex = 1 AndAlso gridRow.Index = e.RowIndex Then outVal = e.FormattedValue
            ' Rows whose column 1 is empty or non-numeric, such as the new-row placeholder, are
            ' skipped. If no row is numeric, MinValProfile and MaxValProfile keep their prior
            ' values.
            If Not IsNumeric(outVal) Then Continue For
            ' The profile bounds are recalculated from the rows on each pass.
            If firstVal OrElse outVal > MaxValProfile Then
                MaxValProfile = outVal
            End If
            If firstVal OrElse outVal < MinValProfile Then
                MinValProfile = outVal
            End If
            firstVal = False
        Next

        ' Example: column 1 holding 5 and -3, with 12 just typed in another row, gives
        ' MinValProfile -3 and MaxValProfile 12, so PVLow and PVHigh are both bounded to -3
        ' through 12.
        PVLow.Minimum = MinValProfile
        PVHigh.Minimum = MinValProfile
        PVHigh.Maximum = MaxValProfile
        PVLow.Maximum = MaxValProfile
    End Sub

    ''' <summary>
    ''' The handler body is empty, so the panel paints only its default look.
    ''' </summary>
    Private Sub Panel4_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles Panel4.Paint

    End Sub


    Private Sub lblPV_Out_Range_Units_Click(sender As System.Object, e As System.EventArgs) Handles lblPV_Out_Range_Units.Click

    End Sub
End Class
