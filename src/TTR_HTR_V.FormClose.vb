Imports SysaRex.UtilityFt
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Drawing.Imaging

Partial Public Class TTR_HTR_V
    Inherits System.Windows.Forms.Form

    Public WithEvents textCal50R As System.Windows.Forms.TextBox

    ''' <summary>
    ''' This handler runs only when a close goes through uncancelled. It repeats the timer stop and
    ''' the port close from the closing handler.
    ''' </summary>
    Private Sub TTR_HTR_V_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        Timer1.Enabled = False
        Timerscan.Enabled = False

        USB_FTDI.Close_Port()


    End Sub

    Private Sub TTR_HTR_V_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Cancelling a user close keeps this form and its settings alive, so closing only hides it
        ' and the same instance can be shown again.
        If e.CloseReason = CloseReason.UserClosing Then e.Cancel = True

        ' Timers are stopped before the port is closed so that no tick fires after the port is
        ' shut.
        Timerscan.Enabled = False
        Timer1.Enabled = False

        USB_FTDI.Close_Port()
        Me.Hide()
        ' Control goes back to the window that opened this one, if any was recorded.
        If Not IsNothing(CallingForm) Then CallingForm.Show()


        ' The reference is cleared after the calling window is shown, so a later close does not
        ' reshow it unless the caller sets it again.
        CallingForm = Nothing

    End Sub

    Private Sub TTR_HTR_V_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed

    End Sub


End Class
