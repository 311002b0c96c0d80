' Handles closing of the form: a user close is cancelled and becomes a hide that returns to the
' calling form, while other closes run to completion.
Imports System.Threading
Imports System.Management
Imports System.IO.Ports
Imports System.Drawing.Printing
Imports System.Windows.Forms.DataVisualization.Charting
Imports DotNetUpdater

Partial Class VALNOTRA1600VI
    Inherits System.Windows.Forms.Form

    Public WithEvents txt20mACal_1 As System.Windows.Forms.TextBox

    Private Sub VALNOTRA1600VI_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        Timer1.Enabled = False
        Timerscan.Enabled = False
        Close_Port() 'Close usb port

    End Sub

    Private Sub VALNOTRA1600VI_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Only user closes are intercepted; other close reasons fall through to FormClosed, which
        ' stops the timers and closes the port.
        If e.CloseReason <> System.Windows.Forms.CloseReason.UserClosing Then Exit Sub
        e.Cancel = True

        Timerscan.Enabled = False
        Timer1.Enabled = False

        Close_Port() 'Close usb port

        Me.Hide()
        If Not IsNothing(CallingForm) Then
            CallingForm.Show()
        End If
        ' Cleared so that a later close does not show this caller again unless CallingForm is set
        ' anew.
        CallingForm = Nothing
    End Sub
End Class
