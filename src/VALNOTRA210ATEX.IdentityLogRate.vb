' Event handlers for three controls on this form, each changing shared device-related state. The
' identity button sets element 4 of HART_CAL.out_cal to 2 after a yes/no prompt and then issues
' the write command. The log-reset button pauses Timer1, maps the combo box selection to a log
' period and sends it, then re-enables Timer1 and the cursor on every exit path. The checkbox
' mirrors its state into hart_int(10), unless loading is set.
Partial Public Class VALNOTRA210ATEX
    Inherits System.Windows.Forms.Form

    Private Sub RadVALNOTRA310X_Click(sender As Object, e As EventArgs) Handles RadVALNOTRA310X.Click
        Dim answer As String = MsgBox("Are you sure you wish to set the identity as a VALNOTRA310X ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "?")
        ' Declining leaves out_cal unchanged and sends nothing.
        If answer = vbNo Then
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        HART_CAL.out_cal(4) = 2
        Call Command_WRITE_HART_CAL_DATA(dserial, 1, 6272)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ClearLoggedData_Click(sender As Object, e As EventArgs) Handles ClearLoggedData.Click
        ' Any runtime error jumps to err1, which still restarts Timer1 and restores the cursor.
        On Error GoTo err1
        Timer1.Enabled = False
        DataGrid.Visible = False
        Me.Cursor = Cursors.WaitCursor
        Dim answer = MsgBox("Clear log and set new log period ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Reset")
        If answer = vbNo Then
            Timer1.Enabled = True
        Else
            Me.Cursor = Cursors.WaitCursor
            Dim new_log_period As Single
            ' Index maps to a period, for example index 4 gives 2*60 = 120; an index outside 0–9
            ' (such as -1 with nothing selected) leaves 0 to be sent.
            If CboDataLogRate.SelectedIndex = 0 Then new_log_period = 5
            If CboDataLogRate.SelectedIndex = 1 Then new_log_period = 15
            If CboDataLogRate.SelectedIndex = 2 Then new_log_period = 30
            If CboDataLogRate.SelectedIndex = 3 Then new_log_period = 60
            If CboDataLogRate.SelectedIndex = 4 Then new_log_period = 2 * 60
            If CboDataLogRate.SelectedIndex = 5 Then new_log_period = 5 * 60
            If CboDataLogRate.SelectedIndex = 6 Then new_log_period = 10 * 60
            If CboDataLogRate.SelectedIndex = 7 Then new_log_period = 20 * 60
            If CboDataLogRate.SelectedIndex = 8 Then new_log_period = 30 * 60
            If CboDataLogRate.SelectedIndex = 9 Then new_log_period = 60 * 60

            Dim ft_status = Command_HART_UPDATE_LOG_RATE(dserial, new_log_period, 1)
            If ft_status <> FT_ERRORS.FT_OK Then
                MsgBox("Read logged data did not work")
                Timer1.Enabled = True
                Me.Cursor = Cursors.Default
                Exit Sub
            Else
                Timer1.Enabled = True
            End If
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
err1:

        MsgBox("Read logged data did not work ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub CheckBoxNamur43_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxNamur43.CheckedChanged
        ' Skips changes made while loading is set so they do not alter hart_int.
        If loading = True Then Exit Sub
        If CheckBoxNamur43.Checked = True Then
            hart_int(10) = 1
        Else
            hart_int(10) = 0

        End If
    End Sub
End Class
