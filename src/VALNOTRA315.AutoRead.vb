' Runs a timed auto-read mode on the form and validates edits to the channel grid. The toggle
' button and CheckTimerState show or hide the interval controls and start or stop
' ReadRefreshTimer. AutoRead maps autoReadSecState (1 to 15) to a timer interval and label text,
' and the plus and minus buttons step that state and reapply it. Grid validation checks both
' columns for numbers in range, then rescans column 1 to set the bounds of PVLow and PVHigh. A
' checkbox writes a 0 or 1 flag into hart_int(10) when not loading.
Partial Public Class VALNOTRA315
    Inherits System.Windows.Forms.Form


    Private Sub ButtonAutoRead_Click(sender As Object, e As System.EventArgs) Handles ButtonAutoRead.Click

        ' autoReadVis picks the branch. Starting calls AutoRead, which enables the timer with the
        ' current interval. Stopping only disables the timer and leaves autoReadSecState
        ' unchanged, so the next start reuses the same interval.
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
    ''' Brings the buttons, label and autoReadVis in line with whatever ReadRefreshTimer.Enabled is
    ''' now. In the enabled branch it calls AutoRead, so the interval is reapplied from
    ''' autoReadSecState.
    ''' </summary>
    Public Sub CheckTimerState()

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
    ''' The timer is enabled before the interval is chosen. States 1 and 2 give 0.5 s and 0.75 s,
    ''' states 3 to 12 give whole seconds from 1 to 10, and states 13 to 15 go up in 5-second steps
    ''' to 25 s.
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

    Private Sub ButtonMiniusSeconds_Click(sender As Object, e As System.EventArgs) Handles ButtonMiniusSeconds.Click
        ' No lower bound is checked here. Stepping below 1 relies on the clamp in AutoRead, so 1
        ' becomes 0 and then 1 again, keeping 500 ms.
        autoReadSecState = autoReadSecState - 1
        Debug.Print(autoReadSecState)
        AutoRead()
    End Sub

    Private Sub ButtonPlusSeconds_Click(sender As Object, e As System.EventArgs) Handles ButtonPlusSeconds.Click
        ' Stepping above 15 relies on the same clamp in AutoRead, which pulls the state back to
        ' 15.
        autoReadSecState = autoReadSecState + 1
        AutoRead()
    End Sub

    Private Sub DataGridChannel_Validating(sender As Object, e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DataGridChannel.CellValidating

        If e.ColumnIndex = 0 Then
            Dim cellCoordinates As Point
            Dim currentRowIndex As Integer
            Dim signalValue As Decimal
            cellCoordinates = DataGridChannel.CurrentCellAddress
            currentRowIndex = cellCoordinates.Y
            ' Cancelling the event keeps the user in the cell until a numeric value is entered.
            If Not IsNumeric(e.FormattedValue) Then
                MessageBox.Show("Signal value must be a numeric value.")
                e.Cancel = True
                Return
            Else
                DataGridChannel.Rows(e.RowIndex).ErrorText = Nothing
                signalValue = e.FormattedValue
                ' The profile range check is skipped while gridLoad is set. Values written into
                ' the grid during loading are therefore not rejected against profile_in_min and
                ' profile_in_max.
                If Not gridLoad Then
                    If e.FormattedValue > profile_in_max Or e.FormattedValue < profile_in_min Then
                        MessageBox.Show("Value must be between " + profile_in_min.ToString + " to " + profile_in_max.ToString)
                        e.Cancel = True
                        Return
                    Else
                        DataGridChannel.Rows(e.RowIndex).ErrorText = Nothing
                    End If
                End If

            End If
        End If
        If e.ColumnIndex = 1 Then
            If Not IsNumeric(e.FormattedValue) Then
                MessageBox.Show("Signal value must be a numeric value.")
                e.Cancel = True
                Return
            Else

                DataGridChannel.Rows(e.RowIndex).ErrorText = Nothing
                ' Column 1 values are only limited to plus or minus one billion, with no profile
                ' limits.
                If e.FormattedValue > 1000000000.0 Or e.FormattedValue < -1000000000.0 Then
                    MessageBox.Show("Values must be withing  process range of -1000000000.0 to 1000000000.0 units")
                    e.Cancel = True
                    Return
                Else
                    DataGridChannel.Rows(e.RowIndex).ErrorText = Nothing
                End If

            End If
        End If

        'when exitting grid, set x axis of profile to max and min signals
        Dim firstVal As Boolean = True
        ' During CellValidating the edited cell's Value is not yet committed. For that reason, the
        ' pending FormattedValue is used for the row being edited in column 1. Non-numeric cells,
        ' such as an empty new row, are skipped.
        For Each DR As DataGridViewRow In DataGridChannel.Rows
            Dim outVal As Object = DR.Cells(1).Value
            If e.ColumnIndex = 1 AndAlso DR.Index = e.RowIndex Then outVal = e.FormattedValue
            If Not IsNumeric(outVal) Then Continue For
            ' firstVal makes the first numeric value set both bounds. For example, values 5, -2
            ' and 12 give MinValProfile -2 and MaxValProfile 12. If no row is numeric, both keep
            ' their previous values.
            If firstVal OrElse outVal > MaxValProfile Then
                MaxValProfile = outVal
            End If
            If firstVal OrElse outVal < MinValProfile Then
                MinValProfile = outVal
            End If
            firstVal = False
        Next
        ' Both PVLow and PVHigh receive the same minimum and maximum taken from column 1.
        PVLow.Minimum = MinValProfile
        PVHigh.Minimum = MinValProfile
        PVHigh.Maximum = MaxValProfile
        PVLow.Maximum = MaxValProfile
    End Sub

    Private Sub Panel4_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles Panel4.Paint

    End Sub

    Private Sub CheckBoxNamur43_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBoxNamur43.CheckedChanged
        ' The loading check stops a checkbox change made while the form is being filled from
        ' overwriting hart_int(10).
        If loading = False Then
            If CheckBoxNamur43.Checked = True Then
                hart_int(10) = 1
            Else
                hart_int(10) = 0
            End If
        End If
    End Sub


End Class
