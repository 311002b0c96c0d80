' Handles a form's relative-humidity calibration buttons, its RH and Ta preset controls, and the
' minimums of its range boxes. Each calibration button runs the same USB sequence: USB_Timeout,
' set USB_Busy, initiliseUsbTimeout, zero BLOCK_ADDRESS, then write_cal with a command number and
' a sample value, then clear USB_Busy. The preset handlers change nothing while loading is True.
' Otherwise they show ToolStripWarning, and the checkboxes also store 1 or 0 in
' DATA_VALNOTRA160.config_ints.
Imports System.IO.Ports
Partial Public Class VALNOTRA160
    Inherits System.Windows.Forms.Form

    Private Sub Cal_high_RH_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cal_high_RH.Click
        ' Although the variable is named Low_cal, it takes HighRH_sample, which write_cal sends
        ' with command 13.
        Dim Low_cal As Single = HighRH_sample.Value

        USB_Timeout()
        USB_Busy = True
        initiliseUsbTimeout()
        ' BLOCK_ADDRESS is reset to 0 just before write_cal, as in the other calibration button.
        BLOCK_ADDRESS = 0
        write_cal(1, 13, Low_cal, VendorID, ProductID)
        USB_Busy = False
    End Sub
    Private Sub PresetRH_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetRH.CheckedChanged
        ' Skipping this while loading is True means that setting the checkbox from code leaves
        ' config_ints and the warning untouched.
        If loading = False Then
            ToolStripWarning.Visible = True
            If PresetRH.Checked = True Then
                NumericUpDownPreset_RH.Visible = True
                ' Slot 2 holds the RH preset flag: 1 when checked, 0 when unchecked.
                DATA_VALNOTRA160.config_ints(2) = 1
            Else
                NumericUpDownPreset_RH.Visible = False
                DATA_VALNOTRA160.config_ints(2) = 0
            End If
        End If
    End Sub
    Private Sub NumericUpDownPreset_RH_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownPreset_RH.ValueChanged
        If loading = False Then
            ToolStripWarning.Visible = True
        End If
    End Sub

    Private Sub NumericUpDownPreset_Ta_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownPreset_Ta.ValueChanged
        If loading = False Then
            ToolStripWarning.Visible = True
        End If
    End Sub

    Private Sub Preset_Ta_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset_Ta.CheckedChanged
        If loading = False Then
            ToolStripWarning.Visible = True
            If Preset_Ta.Checked = True Then
                NumericUpDownPreset_Ta.Visible = True
                ' Slot 6 holds the Ta preset flag, which is set the same way as slot 2.
                DATA_VALNOTRA160.config_ints(6) = 1
            Else
                NumericUpDownPreset_Ta.Visible = False
                DATA_VALNOTRA160.config_ints(6) = 0

            End If
        End If
    End Sub

    Private Sub ButtonresetCorrection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonresetCorrection.Click
        Dim Low_cal As Single = LowRH_sample.Value
        USB_Timeout()
        USB_Busy = True
        initiliseUsbTimeout()
        BLOCK_ADDRESS = 0
        ' Uses command 100 with the LowRH_sample value, through the same busy and timeout sequence
        ' as command 13.
        write_cal(1, 100, Low_cal, VendorID, ProductID)
        USB_Busy = False
    End Sub
    Private Sub Ch1Lowrange_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Ch1Lowrange.Enter
        ' Index 0 allows no negatives. Any other index, including -1 when nothing is selected,
        ' lowers the floor to -30.
        If CH1OutputSelect.SelectedIndex = 0 Then
            Ch1Lowrange.Minimum = 0
        Else
            Ch1Lowrange.Minimum = -30
        End If
    End Sub
    Private Sub LK1LowRange_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles LK1LowRange.Enter
        ' The high range minimum is set here too, so it only changes when the low range box gets
        ' focus.
        If Lk1Source.SelectedIndex = 0 Then
            LK1LowRange.Minimum = 0
            LK1HighRange.Minimum = 0
        Else
            LK1LowRange.Minimum = -30
            LK1HighRange.Minimum = -30
        End If
    End Sub
    Private Sub LK2LowRange_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles LK2LowRange.Enter
        ' Same rule as link 1, driven by Lk2Source.
        If Lk2Source.SelectedIndex = 0 Then
            LK2LowRange.Minimum = 0
            LK2HighRange.Minimum = 0
        Else
            LK2LowRange.Minimum = -30
            LK2HighRange.Minimum = -30
        End If
    End Sub

    Private Sub LK3LowRange_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles LK3LowRange.Enter
        ' Same rule, driven by Lk3Source.
        If Lk3Source.SelectedIndex = 0 Then
            LK3LowRange.Minimum = 0
            LK3HighRange.Minimum = 0
        Else
            LK3LowRange.Minimum = -30
            LK3HighRange.Minimum = -30
        End If
    End Sub

    Private Sub LK4LowRange_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles LK4LowRange.Enter
        ' Same rule, driven by Lk4Source.
        If Lk4Source.SelectedIndex = 0 Then
            LK4LowRange.Minimum = 0
            LK4HighRange.Minimum = 0
        Else
            LK4LowRange.Minimum = -30
            LK4HighRange.Minimum = -30
        End If
    End Sub

End Class
