' When the form closes, it disables Timer1 and Timerscan, then closes the USB_FTDI port.
Partial Public Class VALNOTRA1636
    Inherits System.Windows.Forms.Form

    Private Sub VALNOTRA1636_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        Timer1.Enabled = False
        Timerscan.Enabled = False
        USB_FTDI.Close_Port()

    End Sub


End Class
