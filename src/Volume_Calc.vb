''' <summary>
''' Volume of a cylindrical tank or vessel from its inside diameter and height (or length, for a
''' horizontal one), both in metres.
''' </summary>
Public Class Volume_Calc

    Private Sub butCalculate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCalculate.Click
        Try
            ' V = pi * d² / 4 * h; 1 m³ is 1000 litres.
            Dim volume As Double = Math.PI * CDbl(txtDiameter.Text) ^ 2 / 4 * CDbl(txtHeight.Text)
            lblVolume.Text = Format(volume, "0.000") & " m³   =   " & Format(volume * 1000, "0.0") & " litres"
        Catch ex As Exception
            MessageBox.Show("Please enter a number")
        End Try
    End Sub
End Class
