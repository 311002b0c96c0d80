''' <summary>
''' Pt100 resistance and temperature by the Callendar-Van Dusen equation with the IEC 60751
''' coefficients. The field the user last clicked is the source, as in Temperature_Converter.
''' </summary>
Public Class RTD_Calc

    Const R0 As Double = 100
    Const A As Double = 0.0039083
    Const B As Double = -0.0000005775
    Const C As Double = -0.000000000004183

    ''' <summary>
    ''' Source field: 0 is temperature, 1 is resistance.
    ''' </summary>
    Dim intRTDSelection As Integer = 0

    Private Sub txtTemperature_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTemperature.Click
        lblTemperatureHeader.ForeColor = Color.Red
        lblResistanceHeader.ForeColor = Color.White
        intRTDSelection = 0
    End Sub

    Private Sub txtResistance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtResistance.Click
        lblTemperatureHeader.ForeColor = Color.White
        lblResistanceHeader.ForeColor = Color.Red
        intRTDSelection = 1
    End Sub

    ''' <summary>
    ''' Resistance at t °C. The C term applies below 0 °C only.
    ''' </summary>
    Private Function Resistance(ByVal t As Double) As Double
        Resistance = R0 * (1 + A * t + B * t * t)
        If t < 0 Then Resistance = Resistance + R0 * C * (t - 100) * t * t * t
    End Function

    ''' <summary>
    ''' Temperature for a resistance: the quadratic root is exact at and above 0 °C; below it,
    ''' Newton steps on Resistance() take up the C term.
    ''' </summary>
    Private Function Temperature(ByVal r As Double) As Double
        Dim t As Double = (-A + Math.Sqrt(A * A - 4 * B * (1 - r / R0))) / (2 * B)
        If r < R0 Then
            For i As Integer = 1 To 10
                t = t - (Resistance(t) - r) / (R0 * (A + 2 * B * t + C * (4 * t - 300) * t * t))
            Next
        End If
        Return t
    End Function

    Private Sub butCalculate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCalculate.Click
        Try
            If intRTDSelection = 0 Then
                txtResistance.Text = Format(Resistance(CDbl(txtTemperature.Text)), "0.000")
            Else
                txtTemperature.Text = Format(Temperature(CDbl(txtResistance.Text)), "0.000")
            End If
        Catch ex As Exception
            MessageBox.Show("Please enter a number")
        End Try
    End Sub
End Class
