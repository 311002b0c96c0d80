''' <summary>
''' Converts between a process value and a linear instrument signal, in both directions, using the
''' ranges set in PVLow/PVHigh and SignalLow/SignalHigh. Editing ConverterPV writes its scaled
''' signal to Output_Signal, and editing ConverterSignal writes its scaled process value to
''' Process_Value. Changing any of the four range bounds recomputes both outputs from the current
''' converter inputs. All results use Single arithmetic and are shown with three decimals.
''' </summary>
Public Class Calculators

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each assignment fires that control's ValueChanged handler, so both outputs are
        ' recalculated as the default 0–100 to 4–20 ranges are set.
        PVLow.Value = 0
        PVHigh.Value = 100
        SignalLow.Value = 4
        SignalHigh.Value = 20
    End Sub

    Private Sub ConverterPV_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConverterPV.ValueChanged
        ' The value's offset from PVLow is multiplied by the ratio of the two spans and shifted by
        ' SignalLow: PV 50 on 0–100 gives 50 × 16/100 + 4 = 12.000. If the PV span is zero, the
        ' Single division gives Infinity or NaN instead of raising an error.
        Dim PV_High_Low As Single = CSng(PVHigh.Value - PVLow.Value)
        Dim Signal_High_Low As Single = CSng(SignalHigh.Value - SignalLow.Value)
        Output_Signal.Text = Format(CSng(((ConverterPV.Value - PVLow.Value) * (Signal_High_Low / PV_High_Low)) + SignalLow.Value), "####0.000")

    End Sub

    Private Sub ConverterSignal_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConverterSignal.ValueChanged
        ' This is the inverse mapping: signal 12 on 4–20 gives (12 − 4) × 100/16 + 0 = 50.000.
        Dim PV_High_Low As Single = CSng(PVHigh.Value - PVLow.Value)
        Dim Signal_High_Low As Single = CSng(SignalHigh.Value - SignalLow.Value)
        Process_Value.Text = Format(CSng(((ConverterSignal.Value - SignalLow.Value) * (PV_High_Low / Signal_High_Low)) + PVLow.Value), "####0.000")

    End Sub

    Private Sub mA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SignalLow.Value = 4
        SignalHigh.Value = 20
        ' Setting the signal to the midpoint of the new range also fires
        ' ConverterSignal_ValueChanged, which refreshes Process_Value.
        ConverterSignal.Value = 12
    End Sub

    Private Sub Volts_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SignalLow.Value = 0
        SignalHigh.Value = 10
        ConverterSignal.Value = 5
    End Sub

    Private Sub PVLow_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PVLow.ValueChanged
        ' Both directions are recomputed because a bound change affects both the forward and the
        ' inverse scaling.
        Dim PV_High_Low As Single = CSng(PVHigh.Value - PVLow.Value)
        Dim Signal_High_Low As Single = CSng(SignalHigh.Value - SignalLow.Value)
        Output_Signal.Text = Format(CSng(((ConverterPV.Value - PVLow.Value) * (Signal_High_Low / PV_High_Low)) + SignalLow.Value), "####0.000")
        Process_Value.Text = Format(CSng(((ConverterSignal.Value - SignalLow.Value) * (PV_High_Low / Signal_High_Low)) + PVLow.Value), "####0.000")
    End Sub

    Private Sub PVHigh_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PVHigh.ValueChanged
        Dim PV_High_Low As Single = CSng(PVHigh.Value - PVLow.Value)
        Dim Signal_High_Low As Single = CSng(SignalHigh.Value - SignalLow.Value)
        Output_Signal.Text = Format(CSng(((ConverterPV.Value - PVLow.Value) * (Signal_High_Low / PV_High_Low)) + SignalLow.Value), "####0.000")
        Process_Value.Text = Format(CSng(((ConverterSignal.Value - SignalLow.Value) * (PV_High_Low / Signal_High_Low)) + PVLow.Value), "####0.000")
    End Sub

    Private Sub SignalLow_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SignalLow.ValueChanged
        Dim PV_High_Low As Single = CSng(PVHigh.Value - PVLow.Value)
        Dim Signal_High_Low As Single = CSng(SignalHigh.Value - SignalLow.Value)
        Output_Signal.Text = Format(CSng(((ConverterPV.Value - PVLow.Value) * (Signal_High_Low / PV_High_Low)) + SignalLow.Value), "####0.000")
        Process_Value.Text = Format(CSng(((ConverterSignal.Value - SignalLow.Value) * (PV_High_Low / Signal_High_Low)) + PVLow.Value), "####0.000")
    End Sub

    Private Sub SignalHigh_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SignalHigh.ValueChanged
        Dim PV_High_Low As Single = CSng(PVHigh.Value - PVLow.Value)
        Dim Signal_High_Low As Single = CSng(SignalHigh.Value - SignalLow.Value)
        Output_Signal.Text = Format(CSng(((ConverterPV.Value - PVLow.Value) * (Signal_High_Low / PV_High_Low)) + SignalLow.Value), "####0.000")
        Process_Value.Text = Format(CSng(((ConverterSignal.Value - SignalLow.Value) * (PV_High_Low / Signal_High_Low)) + PVLow.Value), "####0.000")
    End Sub

    Private Sub Label13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label13.Click

    End Sub
End Class
