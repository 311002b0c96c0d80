''' <summary>
''' Menu form whose five buttons each open a new instance of a different tool form without blocking,
''' then close the menu.
''' </summary>
Public Class Tools_Menu
    Private Sub butPVtoSignal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butPVtoSignal.Click
        Dim f As New Calculators
        f.Show()
        ' Clearing this local reference does not close the new form, which stays open until its
        ' user closes it.
        f = Nothing
        ' Show returns at once, so the menu closes while the chosen tool stays on screen; every
        ' handler below follows this order.
        Me.Close()
    End Sub
    Private Sub butTemperatureConverter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butTemperatureConverter.Click
        Dim f As New Temperature_Converter
        f.Show()
        f = Nothing
        Me.Close()
    End Sub
    Private Sub butTCCableSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butTCCableSearch.Click
        Dim f As New Thermcouple_Cable_Search
        f.Show()
        f = Nothing
        Me.Close()
    End Sub

    Private Sub butRTDCalculator_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butRTDCalculator.Click
        Dim f As New RTD_Calc
        f.Show()
        f = Nothing
        Me.Close()
    End Sub

    Private Sub butPressureConverter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butPressureConverter.Click
        Dim f As New Pressure_Converter
        f.Show()
        f = Nothing
        Me.Close()
    End Sub
End Class
