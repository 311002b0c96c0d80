' Validates a sample value typed into txtCalSample and writes it as a channel 2 calibration point
' over USB, with one handler for the 0V point and one for the 10V point. Each handler fills in a
' default and stops if the box is empty, rejects non-numeric or out-of-range text, and otherwise
' sets USB_Busy around write_cal with BLOCK_ADDRESS reset to zero.
Partial Public Class VALNOTRA160V
    Inherits System.Windows.Forms.Form

    Private Sub CalCH2_0V_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalCH2_0V.Click

        Dim lValue As Single

        ' Nothing equals an empty string here, so an empty box gets the default, which is written
        ' only when the button is clicked again.
        If txtCalSample.Text = Nothing Then
            txtCalSample.Text = "0.000"
            MessageBox.Show("Please ensure you enter a value into the text box, default has been set")
            Exit Sub
        End If

        ' Conversion to Single; non-numeric text is rejected before the range check.
        If Not Single.TryParse(txtCalSample.Text, lValue) Then
            MessageBox.Show(" invalid value, Please re-enter")
            Exit Sub
        End If
        ' Both bounds are inclusive, so 0.0 and 1.0 are accepted, while 1.05 is rejected.
        If lValue > 1.0 Or lValue < 0.0 Then
            MessageBox.Show(" value out of range, Please re-enter")
        Else
            USB_Timeout()
            USB_Busy = True
            initiliseUsbTimeout()

            BLOCK_ADDRESS = &H0

            write_cal(&H2, &H10, lValue, VendorID, ProductID)   'channel 2 0V
            USB_Busy = False

            ' Once the point is written, its button is hidden.
            CalCH2_0V.Visible = False

            ' With the box cleared, the next click on either button fills in that button's default
            ' instead of reusing this value.
            txtCalSample.Text = ""
        End If

    End Sub

    Private Sub CalCH2_10V_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalCH2_10V.Click

        Dim lValue As Single

        If txtCalSample.Text = Nothing Then
            txtCalSample.Text = "10.000"
            MessageBox.Show("Please ensure you enter a value into the text box, default has been set")
            Exit Sub
        End If

        If Not Single.TryParse(txtCalSample.Text, lValue) Then
            MessageBox.Show(" invalid value, Please re-enter")
            Exit Sub
        End If
        ' The accepted range is 9.0 to 10.5 inclusive, so 10.6 is rejected.
        If lValue > 10.5 Or lValue < 9.0 Then
            MessageBox.Show(" value out of range, Please re-enter")
        Else
            USB_Timeout()
            USB_Busy = True
            initiliseUsbTimeout()

            BLOCK_ADDRESS = &H0

            ' This differs from the 0V write only in the second argument, &H11 instead of &H10.
            write_cal(&H2, &H11, lValue, VendorID, ProductID)   'channel 2 10V
            USB_Busy = False

            CalCH2_10V.Visible = False

            txtCalSample.Text = ""
        End If

    End Sub

End Class
