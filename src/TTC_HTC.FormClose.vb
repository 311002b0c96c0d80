' When the form closes, its two timers are switched off and the USB_FTDI port is closed.
Option Strict Off

Imports System
Imports System.Windows
Imports System.Security.Permissions
Imports System.Management
Imports System.Security
Imports System.Threading
Imports System.Deployment.Application
Imports System.Windows.Forms

Imports System.Drawing.Printing

Partial Public Class TTC_HTC
    Inherits System.Windows.Forms.Form

    Private Sub TTC_HTC_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Timer1.Enabled = False
        Timerscan.Enabled = False
        ' The timers are disabled first, so neither is left running once the port has been closed.
        USB_FTDI.Close_Port()
    End Sub
End Class
