' Releases the serial-port link and stops both timers when the form closes, and turns a user's
' close into hiding this form and showing the form that opened it.
Imports System.Data.OleDb
Imports System.Threading.Thread
Imports System.Globalization.CultureInfo
Imports System.IO.Ports
Imports System.Windows.Forms.DataVisualization.Charting

Partial Class VALNOTRA1700
    Inherits System.Windows.Forms.Form

    Public WithEvents txtCal100R As System.Windows.Forms.TextBox
    Public WithEvents txtCal0mA As System.Windows.Forms.TextBox

    Private Sub VALNOTRA1700_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        USB_FTDI.Close_Port()
        Timer1.Enabled = False
        Timerscan.Enabled = False
    End Sub
    Private Sub VALNOTRA1700_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only a user-initiated close is intercepted; other close reasons proceed and reach
        ' FormClosed, which does the same cleanup.
        If e.CloseReason <> System.Windows.Forms.CloseReason.UserClosing Then Exit Sub
        ' Cancelling keeps the form instance alive, so it is hidden rather than disposed.
        e.Cancel = True
        Timer1.Enabled = False
        Timerscan.Enabled = False
        USB_FTDI.Close_Port()
        Me.Hide()
        If Not IsNothing(CallingForm) Then CallingForm.Show()
        ' Clearing the reference means a later close shows no form unless CallingForm is set
        ' again.
        CallingForm = Nothing
    End Sub
 
End Class
