' Checks a typed calibration sample and sends it to the device with
' Command_WRITE_TTx200_19_5MA_CAL, pausing Timer1 and showing a wait cursor until it finishes.
Partial Public Class VALNOTRA206CW
    Inherits System.Windows.Forms.Form

    Private Sub ButtonCal19_5mA_1_Click(sender As Object, e As EventArgs) Handles ButtonCal19_5mA_1.Click
        On Error GoTo err_handler
        Me.Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' Text is converted to a number for these comparisons; only 18 to 20 inclusive passes, and
        ' text that can't convert raises an error that goes to err_handler.
        If (Me.txtCalSample_1.Text < 18 Or Me.txtCalSample_1.Text > 20.0) Then
            MsgBox("Cal 19.5mA out of range please check ")
            Me.Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Dim ret As FT_ERRORS
        ret = Command_WRITE_TTx200_19_5MA_CAL(dserial, CSng(Me.txtCalSample_1.Text))
        If ret <> FT_ERRORS.FT_OK Then
            MsgBox("cal 19.5mA did not work")
        End If
        ' Both calibration buttons are hidden even when the write reported an error.
        Me.ButtonCal4_5mA_1.Visible = False
        Me.ButtonCal19_5mA_1.Visible = False
        Me.txtCalSample_1.Text = ""
        Me.Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
err_handler:
        MsgBox("Exit Cal ")
        Me.Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' Resume Next carries on from the statement after the one that failed.
        Resume Next
    End Sub

End Class
