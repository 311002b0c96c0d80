Imports System.Console
Imports System.Object
Imports System
Imports System.Management

Partial Public Class VALNOTRA2000
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the same timer stop and port close as FormClosing. Because FormClosing cancels
    ''' every close it handles, this is the only place these steps run when a close is not
    ''' cancelled.
    ''' </summary>
    Private Sub VALNOTRA2000_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Timer1.Enabled = False
        Timerscan.Enabled = False
        USB_FTDI.Close_Port()

    End Sub
    Private Sub VALNOTRA2000_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A user close is cancelled, so the form is only hidden and this instance stays
        ' alive for reuse. For the same reason, FormClosed does not follow a user close.
        If e.CloseReason <> System.Windows.Forms.CloseReason.UserClosing Then Exit Sub
        e.Cancel = True
        ' Both polling timers stop before the port is closed. Otherwise a later tick could try
        ' to reach the device through a closed port.
        Timerscan.Enabled = False
        Timer1.Enabled = False
        USB_FTDI.Close_Port()
        ' Hiding happens only after polling and the port are shut down, so a hidden form
        ' leaves no open link behind.
        Me.Hide()
        ' CallingForm can be Nothing if nothing set it before this form was shown. Then
        ' nothing is re-shown.
        If Not IsNothing(CallingForm) Then
            CallingForm.Show()
        End If
        ' Cleared so a second hide cannot bring back a stale caller. Whoever shows this form
        ' next must set CallingForm again to be returned to.
        CallingForm = Nothing

    End Sub
End Class
