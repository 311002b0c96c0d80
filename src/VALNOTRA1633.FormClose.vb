Partial Class VALNOTRA1633
    Inherits System.Windows.Forms.Form

    Public WithEvents textCal50R As System.Windows.Forms.TextBox

    ''' <summary>
    ''' This repeats the shutdown from FormClosing. It runs only when a close is not cancelled, and
    ''' the FormClosing handler here cancels a user close.
    ''' </summary>
    Private Sub VALNOTRA1633_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        Timer1.Enabled = False
        Timerscan.Enabled = False
        Close_Port()

    End Sub

    Private Sub VALNOTRA1633_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Cancelling keeps the form instance alive. It is only hidden, so the same window and its
        ' control values can be shown again. Because the close is cancelled, FormClosed is not
        ' raised for it.
        If e.CloseReason <> System.Windows.Forms.CloseReason.UserClosing Then Exit Sub
        e.Cancel = True
        ' Both timers are stopped before the port is released so neither keeps ticking while the
        ' form sits hidden.
        Timerscan.Enabled = False
        Timer1.Enabled = False
        Close_Port()

        Me.Hide()
        ' With no calling form the window simply hides and no other window is shown.
        If IsNothing(CallingForm) = False Then
            CallingForm.Show()
        End If
        ' This is cleared on every close, so code that shows this form again must set CallingForm
        ' first, or no window returns on the next close.
        CallingForm = Nothing

    End Sub

    Private Sub VALNOTRA1633_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed


    End Sub

End Class
