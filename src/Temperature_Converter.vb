''' <summary>
''' Converts a temperature typed into one of three text boxes into the other two scales. Clicking a
''' box turns its header red and records it as the source scale, and the calculate button then reads
''' that box. If no box was clicked, Celsius is the source.
''' </summary>
Public Class Temperature_Converter
    ''' <summary>
    ''' Source scale: 0 is Celsius, 1 is Fahrenheit and 2 is Kelvin. Only the three click handlers
    ''' change it.
    ''' </summary>
    Dim intTemperatureSelection As Integer = 0

    Private Sub txtCelsius_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCelsius.Click
        lblCelsiusHeader.ForeColor = Color.Red
        lblFahrenheitHeader.ForeColor = Color.White
        lblKelvinHeader.ForeColor = Color.White
        intTemperatureSelection = 0
    End Sub

    Private Sub txtFahrenheit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFahrenheit.Click
        lblCelsiusHeader.ForeColor = Color.White
        lblFahrenheitHeader.ForeColor = Color.Red
        lblKelvinHeader.ForeColor = Color.White
        intTemperatureSelection = 1
    End Sub

    Private Sub txtKelvin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtKelvin.Click
        lblCelsiusHeader.ForeColor = Color.White
        lblFahrenheitHeader.ForeColor = Color.White
        lblKelvinHeader.ForeColor = Color.Red
        intTemperatureSelection = 2
    End Sub

    Private Sub butCalculate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCalculate.Click
        If intTemperatureSelection = 0 Then 'celsius
            Try
                ' The box text is converted to a number implicitly, so non-numeric input throws
                ' and shows the message. For example, 100 gives 212 and 373.15.
                txtFahrenheit.Text = (txtCelsius.Text * 9 / 5) + 32
                txtKelvin.Text = txtCelsius.Text + 273.15
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf intTemperatureSelection = 1 Then 'fahrenheit
            Try
                txtCelsius.Text = (txtFahrenheit.Text - 32) * 5 / 9 'Fahrenheit to Celsius: (°F - 32) × 5/9 = °C
                ' Dividing by 1.8 is the same as multiplying by 5/9, so 212 gives 100 and 373.15.
                txtKelvin.Text = ((txtFahrenheit.Text - 32) / 1.8) + 273.15 'Fahrenheit to Kelvin: (°F - 32) ÷ 1.8 + 273.15 = K
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf intTemperatureSelection = 2 Then 'kelvin
            Try
                txtCelsius.Text = txtKelvin.Text - 273.15
                ' For example, 0 K gives -273.15 C and -459.67 F.
                txtFahrenheit.Text = ((txtKelvin.Text - 273.15) * 1.8) + 32
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        End If
    End Sub
End Class
