Imports System.IO.Ports
Partial Public Class DM650PM
    Inherits System.Windows.Forms.Form


    Private Sub DM650PM_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing is refused while any connection diagram window is open anywhere in the
        ' application; the user has to close that window first.
        If Application.OpenForms.OfType(Of DM650ConnectionWizard).Any Then
            MessageBox.Show("Please close connection diagram before exiting")
            e.Cancel = True
            Exit Sub
        End If

        ' A close by the user is cancelled, so this form is hidden rather than disposed and the same
        ' instance can be shown again later.
        If e.CloseReason <> System.Windows.Forms.CloseReason.UserClosing Then Exit Sub
        e.Cancel = True
        ' Polling stops before the port closes so no later timer tick works on a closed port.
        Timer1.Enabled = False
        USB_FTDI.Close_Port()
        Me.Hide()
        ' A form opened without a caller just hides, and nothing else is shown.
        If Not IsNothing(CallingForm) Then
            CallingForm.Show()
        End If
        ' The caller is cleared on every close, so whoever shows this form next must set
        ' CallingForm again, or nothing reappears when it closes.
        CallingForm = Nothing
    End Sub

    ''' <summary>
    ''' This runs only when a close goes through without being cancelled. It repeats the same
    ''' shutdown so the timer and port are also stopped on that path.
    ''' </summary>
    Private Sub DM650PM_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Timer1.Enabled = False
        USB_FTDI.Close_Port()
    End Sub


    Private Sub DM650PM_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

End Class
