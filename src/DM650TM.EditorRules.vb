' Event handlers for a device configuration form. They filter keystrokes in text fields, and they
' show or hide the relay set-point controls and diagrams according to the chosen relay function.
' They keep paired Celsius and Fahrenheit numeric controls in step, copy the values into the
' DM600_config arrays, and read log data in blocks into smart_display_Log_buffer. The shared
' loading flag makes handlers return early while values are being set in code, so one control can
' update its twin without that twin's handler firing back. Every handler that changes
' configuration shows ToolStripWarning.
Imports System.IO.Ports
Imports System.Runtime.InteropServices
Imports System.Math
Partial Public Class DM650TM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The loading guard keeps values set in code during form load from being treated as user
    ''' edits. Each of these three mode handlers recomputes the display mode and raises the warning.
    ''' </summary>
    Private Sub Disply_Temp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = True Then Exit Sub
        update_display_mode()
        ToolStripWarning.Visible = True

    End Sub

    Private Sub Temp_Max_min_Time_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = True Then Exit Sub
        update_display_mode()
        ToolStripWarning.Visible = True

    End Sub

    Private Sub Advanced_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = True Then Exit Sub
        update_display_mode()
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' Only chkAdvancedMode is read, so the mode stored in DM600_config.int(4) is either 1 or 0,
    ''' whatever the other two options show.
    ''' </summary>
    Private Sub update_display_mode()
        If chkAdvancedMode.Checked Then
            DM600_config.int(4) = 1
        Else
            DM600_config.int(4) = 0
        End If

    End Sub

    ''' <summary>
    ''' Keystroke filter for the message text boxes. Setting e.Handled to True discards the
    ''' character before it reaches the box. Backspace returns early, leaving Handled at its default
    ''' of False, so it is always accepted.
    ''' </summary>
    Private Sub TextBoxmessage0_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxmessage0.KeyPress
        If Asc(e.KeyChar) = Keys.Back Then 'allow backspace key
            Exit Sub
        End If

        ' The range starts at "/" rather than "0", so the slash is accepted together with the
        ' digits. For example, "." (code 46) sits just below "/" (47) and falls through to the
        ' final Else, and "@" (64), between "9" and "A", is rejected the same way.
        If Asc(e.KeyChar) >= Asc("/") And Asc(e.KeyChar) <= Asc("9") Then
            e.Handled = False
        ElseIf Asc(e.KeyChar) >= Asc("A") And Asc(e.KeyChar) <= Asc("Z") Then
            e.Handled = False
        ElseIf Asc(e.KeyChar) >= Asc("a") And Asc(e.KeyChar) <= Asc("z") Then
            e.Handled = False
        ElseIf Asc(e.KeyChar) = Asc("-") Or Asc(e.KeyChar) = Asc(":") Or Asc(e.KeyChar) = Asc("_") Or Asc(e.KeyChar) = Asc("\") Or Asc(e.KeyChar) = &H0 Or Asc(e.KeyChar) = &H14 Or Asc(e.KeyChar) = 32 Or Asc(e.KeyChar) = 127 Then
            e.Handled = False
        Else
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Same character filter as TextBoxmessage0_KeyPress, applied to the second message box.
    ''' </summary>
    Private Sub TextBoxmessage1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxmessage1.KeyPress
        If Asc(e.KeyChar) = Keys.Back Then 'allow backspace key
            Exit Sub
        End If

        If Asc(e.KeyChar) >= Asc("/") And Asc(e.KeyChar) <= Asc("9") Then
            e.Handled = False
        ElseIf Asc(e.KeyChar) >= Asc("A") And Asc(e.KeyChar) <= Asc("Z") Then
            e.Handled = False
        ElseIf Asc(e.KeyChar) >= Asc("a") And Asc(e.KeyChar) <= Asc("z") Then
            e.Handled = False
        ElseIf Asc(e.KeyChar) = Asc("-") Or Asc(e.KeyChar) = Asc(":") Or Asc(e.KeyChar) = Asc("_") Or Asc(e.KeyChar) = Asc("\") Or Asc(e.KeyChar) = &H0 Or Asc(e.KeyChar) = &H14 Or Asc(e.KeyChar) = 32 Or Asc(e.KeyChar) = 127 Then
            e.Handled = False
        Else
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Same character filter as TextBoxmessage0_KeyPress.
    ''' </summary>
    Private Sub TextBoxmessage2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxmessage2.KeyPress
        If Asc(e.KeyChar) = Keys.Back Then 'allow backspace key
            Exit Sub
        End If

        If Asc(e.KeyChar) >= Asc("/") And Asc(e.KeyChar) <= Asc("9") Then
            e.Handled = False
        ElseIf Asc(e.KeyChar) >= Asc("A") And Asc(e.KeyChar) <= Asc("Z") Then
            e.Handled = False
        ElseIf Asc(e.KeyChar) >= Asc("a") And Asc(e.KeyChar) <= Asc("z") Then
            e.Handled = False
        ElseIf Asc(e.KeyChar) = Asc("-") Or Asc(e.KeyChar) = Asc(":") Or Asc(e.KeyChar) = Asc("_") Or Asc(e.KeyChar) = Asc("\") Or Asc(e.KeyChar) = &H0 Or Asc(e.KeyChar) = &H14 Or Asc(e.KeyChar) = 32 Or Asc(e.KeyChar) = 127 Then
            e.Handled = False
        Else
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Same character filter as TextBoxmessage0_KeyPress.
    ''' </summary>
    Private Sub TextBoxmessage3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxmessage3.KeyPress
        If Asc(e.KeyChar) = Keys.Back Then 'allow backspace key
            Exit Sub
        End If

        If Asc(e.KeyChar) >= Asc("/") And Asc(e.KeyChar) <= Asc("9") Then
            e.Handled = False
        ElseIf Asc(e.KeyChar) >= Asc("A") And Asc(e.KeyChar) <= Asc("Z") Then
            e.Handled = False
        ElseIf Asc(e.KeyChar) >= Asc("a") And Asc(e.KeyChar) <= Asc("z") Then
            e.Handled = False
        ElseIf Asc(e.KeyChar) = Asc("-") Or Asc(e.KeyChar) = Asc(":") Or Asc(e.KeyChar) = Asc("_") Or Asc(e.KeyChar) = Asc("\") Or Asc(e.KeyChar) = &H0 Or Asc(e.KeyChar) = &H14 Or Asc(e.KeyChar) = 32 Or Asc(e.KeyChar) = 127 Then
            e.Handled = False
        Else
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Same character filter as TextBoxmessage0_KeyPress.
    ''' </summary>
    Private Sub TextBoxmessage4_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxmessage4.KeyPress
        If Asc(e.KeyChar) = Keys.Back Then 'allow backspace key
            Exit Sub
        End If

        If Asc(e.KeyChar) >= Asc("/") And Asc(e.KeyChar) <= Asc("9") Then
            e.Handled = False
        ElseIf Asc(e.KeyChar) >= Asc("A") And Asc(e.KeyChar) <= Asc("Z") Then
            e.Handled = False
        ElseIf Asc(e.KeyChar) >= Asc("a") And Asc(e.KeyChar) <= Asc("z") Then
            e.Handled = False
        ElseIf Asc(e.KeyChar) = Asc("-") Or Asc(e.KeyChar) = Asc(":") Or Asc(e.KeyChar) = Asc("_") Or Asc(e.KeyChar) = Asc("\") Or Asc(e.KeyChar) = &H0 Or Asc(e.KeyChar) = &H14 Or Asc(e.KeyChar) = 32 Or Asc(e.KeyChar) = 127 Then
            e.Handled = False
        Else
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Same character filter as TextBoxmessage0_KeyPress.
    ''' </summary>
    Private Sub TextBoxmessage5_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxmessage5.KeyPress
        If Asc(e.KeyChar) = Keys.Back Then 'allow backspace key
            Exit Sub
        End If

        If Asc(e.KeyChar) >= Asc("/") And Asc(e.KeyChar) <= Asc("9") Then
            e.Handled = False
        ElseIf Asc(e.KeyChar) >= Asc("A") And Asc(e.KeyChar) <= Asc("Z") Then
            e.Handled = False
        ElseIf Asc(e.KeyChar) >= Asc("a") And Asc(e.KeyChar) <= Asc("z") Then
            e.Handled = False
        ElseIf Asc(e.KeyChar) = Asc("-") Or Asc(e.KeyChar) = Asc(":") Or Asc(e.KeyChar) = Asc("_") Or Asc(e.KeyChar) = Asc("\") Or Asc(e.KeyChar) = &H0 Or Asc(e.KeyChar) = &H14 Or Asc(e.KeyChar) = 32 Or Asc(e.KeyChar) = 127 Then
            e.Handled = False
        Else
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Same character filter as TextBoxmessage0_KeyPress.
    ''' </summary>
    Private Sub TextBoxmessage6_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxmessage6.KeyPress
        If Asc(e.KeyChar) = Keys.Back Then 'allow backspace key
            Exit Sub
        End If

        If Asc(e.KeyChar) >= Asc("/") And Asc(e.KeyChar) <= Asc("9") Then
            e.Handled = False
        ElseIf Asc(e.KeyChar) >= Asc("A") And Asc(e.KeyChar) <= Asc("Z") Then
            e.Handled = False
        ElseIf Asc(e.KeyChar) >= Asc("a") And Asc(e.KeyChar) <= Asc("z") Then
            e.Handled = False
        ElseIf Asc(e.KeyChar) = Asc("-") Or Asc(e.KeyChar) = Asc(":") Or Asc(e.KeyChar) = Asc("_") Or Asc(e.KeyChar) = Asc("\") Or Asc(e.KeyChar) = &H0 Or Asc(e.KeyChar) = &H14 Or Asc(e.KeyChar) = 32 Or Asc(e.KeyChar) = 127 Then
            e.Handled = False
        Else
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Shows the set-point, band and dead-band controls that fit the relay function in
    ''' cboRelayFunctionSelection. Except for indices 0 and 7, panel visibility is left to the
    ''' caller.
    ''' </summary>
    Private Sub check_range_config()
        If loading = True Then Exit Sub

        ' The degree labels are made visible first, so only index 7 needs to hide them again. Any
        ' other selection leaves them showing.
        lblRely1Cel.Visible = True
        lblRely1Fah.Visible = True

        If cboRelayFunctionSelection.SelectedIndex = 0 Then
            PanelrelayA.Visible = False
        ElseIf cboRelayFunctionSelection.SelectedIndex = 1 Or cboRelayFunctionSelection.SelectedIndex = 2 Or cboRelayFunctionSelection.SelectedIndex = 3 Or cboRelayFunctionSelection.SelectedIndex = 4 Then
            'alarm High/low alarm control

            SetPoint_A.Visible = True
            SetPoint_A_F.Visible = True
            HighBand_A.Visible = False
            HighBand_A_F.Visible = False
            LowBand_A.Visible = False
            LowBand_A_F.Visible = False
            lblHighBandA.Text = ""
            lblSetpointA.Text = "Set Point :"
            lblDeadBandA.Visible = True
            DeadBand_A.Visible = True
            DeadBand_A_F.Visible = True

        ElseIf cboRelayFunctionSelection.SelectedIndex = 5 Or cboRelayFunctionSelection.SelectedIndex = 6 Then  ' band
            SetPoint_A.Visible = False
            SetPoint_A_F.Visible = False
            HighBand_A.Visible = True
            HighBand_A_F.Visible = True
            LowBand_A.Visible = True
            LowBand_A_F.Visible = True
            lblHighBandA.Text = "Low Band :"
            lblSetpointA.Text = "High Band :"
            lblDeadBandA.Visible = True
            DeadBand_A.Visible = True
            DeadBand_A_F.Visible = True
        ElseIf cboRelayFunctionSelection.SelectedIndex = 7 Then ' app
            PanelrelayA.Visible = True

            SetPoint_A.Visible = False
            SetPoint_A_F.Visible = False
            lblSetpointA.Text = ""
            lblHighBandA.Text = ""

            lblDeadBandA.Visible = False
            HighBand_A.Visible = False
            HighBand_A_F.Visible = False
            LowBand_A.Visible = False
            LowBand_A_F.Visible = False
            DeadBand_A.Visible = False
            DeadBand_A_F.Visible = False

            lblRely1Cel.Visible = False
            lblRely1Fah.Visible = False
        End If

    End Sub


    ''' <summary>
    ''' Index 0 hides the relay panel and skips check_range_config. Any other index shows the panel
    ''' before configuring its fields. The diagram and warning are updated in every case.
    ''' </summary>
    Private Sub cboTripAction_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboRelayFunctionSelection.SelectedIndexChanged

        If cboRelayFunctionSelection.SelectedIndex = 0 Or cboRelayFunctionSelection.SelectedIndex = 0 Then
            PanelrelayA.Visible = False
        Else
            PanelrelayA.Visible = True
            check_range_config()
        End If
        ' The diagrams are refreshed even when the panel is hidden, so index 0 also clears the
        ' pictures.
        changediagramsrlya()
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' Picks the relay diagram image for the selected function. The key diagram is shown by default
    ''' and cleared again only for indices 0 and 7, which have no function diagram.
    ''' </summary>
    Private Sub changediagramsrlya()

        LabelRlyKeyDia.Visible = True
        PictureBoxRlyKeyDia.Image = My.Resources.rly_dia_key

        ' Indices 1 to 6 each map to exactly one image resource. An index above 7 matches no
        ' branch and keeps the key diagram and the previous function image.
        If cboRelayFunctionSelection.SelectedIndex = 0 Then
            LabelRly1Dia.Visible = False
            PictureBoxRly1Dia.Image = Nothing
            LabelRlyKeyDia.Visible = False
            PictureBoxRlyKeyDia.Image = Nothing
        ElseIf cboRelayFunctionSelection.SelectedIndex = 1 Then
            LabelRly1Dia.Visible = True
            PictureBoxRly1Dia.Image = My.Resources.rly_dia_high_alarm
        ElseIf cboRelayFunctionSelection.SelectedIndex = 2 Then

            LabelRly1Dia.Visible = True
            PictureBoxRly1Dia.Image = My.Resources.rly_dia_high_control
        ElseIf cboRelayFunctionSelection.SelectedIndex = 3 Then

            LabelRly1Dia.Visible = True
            PictureBoxRly1Dia.Image = My.Resources.rly_dia_low_alarm
        ElseIf cboRelayFunctionSelection.SelectedIndex = 4 Then

            LabelRly1Dia.Visible = True
            PictureBoxRly1Dia.Image = My.Resources.rly_dia_low_control
        ElseIf cboRelayFunctionSelection.SelectedIndex = 5 Then
            LabelRly1Dia.Visible = True
            PictureBoxRly1Dia.Image = My.Resources.rly_dia_band_inside
        ElseIf cboRelayFunctionSelection.SelectedIndex = 6 Then
            LabelRly1Dia.Visible = True
            PictureBoxRly1Dia.Image = My.Resources.rly_dia_band_outside
        ElseIf cboRelayFunctionSelection.SelectedIndex = 7 Then
            LabelRly1Dia.Visible = False
            PictureBoxRly1Dia.Image = Nothing
            LabelRlyKeyDia.Visible = False
            PictureBoxRlyKeyDia.Image = Nothing
        End If

    End Sub


    ''' <summary>
    ''' Handles a change to the Celsius high band. The bands are reordered first, then the
    ''' Fahrenheit twin is updated and both band values are stored.
    ''' </summary>
    Private Sub HighBand_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HighBand_A.ValueChanged
        'Range high band
        If loading = True Then Exit Sub

        ' Mode 1 swaps the Celsius values if needed so that low never exceeds high. For example,
        ' entering a high of 10 while the low is 20 leaves low = 10 and high = 20.
        SortBands_A(1)

        ' loading is set around the assignment so HighBand_F_ValueChanged returns at once instead
        ' of converting back and sorting again. For example, 25 °C * 1.8 + 32 gives 77 °F.
        loading = True
        HighBand_A_F.Value = (Convert.ToDouble(HighBand_A.Value) * 1.8) + 32
        loading = False
        ' Both indices are written because the sort may have moved the new value into the low-band
        ' control.
        DM600_config.floats(7) = HighBand_A.Value 'high band
        DM600_config.floats(6) = LowBand_A.Value 'low band
        ToolStripWarning.Visible = True
    End Sub


    ''' <summary>
    ''' Converts the alarm set point to Fahrenheit and stores the Celsius value in floats(4). No
    ''' sorting is needed because there is only one value.
    ''' </summary>
    Private Sub SetPoint_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetPoint_A.ValueChanged
        'Alarm Setpoint

        If loading = True Then Exit Sub
        loading = True
        SetPoint_A_F.Value = (Convert.ToDouble(SetPoint_A.Value) * 1.8) + 32
        loading = False
        DM600_config.floats(4) = SetPoint_A.Value 'set point
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' Mirror of HighBand_ValueChanged for the low band, using sort mode 2. The same swap applies,
    ''' so both floats(6) and floats(7) are refreshed.
    ''' </summary>
    Private Sub LowBand_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LowBand_A.ValueChanged
        'low band / range
        If loading = True Then Exit Sub

        SortBands_A(2)

        loading = True
        LowBand_A_F.Value = (Convert.ToDouble(LowBand_A.Value) * 1.8) + 32
        loading = False
        DM600_config.floats(6) = LowBand_A.Value 'low band
        DM600_config.floats(7) = HighBand_A.Value 'high band
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' Puts the band pair in order. Modes 1 and 2 sort the Celsius pair and derive Fahrenheit from
    ''' it, and modes 3 and 4 sort the Fahrenheit pair and derive Celsius. Any other value changes
    ''' nothing.
    ''' </summary>
    Private Sub SortBands_A(ByVal ComboSelection As Integer)

        ' Use "Array.Sort" to Sort by C 
        Dim iarray() As Decimal
        Dim fahrarry() As Decimal
        Dim highC As Decimal
        Dim highF As Decimal
        Dim lowC As Decimal
        Dim lowF As Decimal

        ' Setting loading stops the four assignments below from re-entering the ValueChanged
        ' handlers.
        loading = True
        highC = HighBand_A.Value
        lowC = LowBand_A.Value
        highF = HighBand_A_F.Value
        lowF = LowBand_A_F.Value
        iarray = {highC, lowC}
        fahrarry = {highF, lowF}

        ' Each array holds just the two values, so after sorting, index 0 is the lower one and
        ' index 1 the higher one.
        Array.Sort(iarray)
        Array.Sort(fahrarry)
        If ComboSelection = 1 Then

            LowBand_A.Value = iarray(0)

            HighBand_A.Value = iarray(1)
            LowBand_A_F.Value = (Convert.ToDouble(LowBand_A.Value) * 1.8) + 32
            HighBand_A_F.Value = (Convert.ToDouble(HighBand_A.Value) * 1.8) + 32

        ElseIf ComboSelection = 2 Then
            LowBand_A.Value = iarray(0)

            HighBand_A.Value = iarray(1)
            LowBand_A_F.Value = (Convert.ToDouble(LowBand_A.Value) * 1.8) + 32
            HighBand_A_F.Value = (Convert.ToDouble(HighBand_A.Value) * 1.8) + 32

        ElseIf ComboSelection = 3 Then
            LowBand_A_F.Value = fahrarry(0)

            HighBand_A_F.Value = fahrarry(1)
            ' Format returns a string rounded to two decimals, which is converted back to Decimal
            ' on assignment. For example, 77 °F gives (45 * 5) / 9 = 25.00 °C.
            LowBand_A.Value = Format(((LowBand_A_F.Value - 32) * 5) / 9, "#0000.00")
            HighBand_A.Value = Format(((LowBand_A_F.Value - 32) * 5) / 9, "#0000.00")


        ElseIf ComboSelection = 4 Then
            LowBand_A_F.Value = fahrarry(0)

            HighBand_A_F.Value = fahrarry(1)
            LowBand_A.Value = Format(((LowBand_A_F.Value - 32) * 5) / 9, "#0000.00")
            HighBand_A.Value = Format(((HighBand_A_F.Value - 32) * 5) / 9, "#0000.00")
        End If

        loading = True
    End Sub

    ''' <summary>
    ''' The dead band is a width, not an absolute temperature, so it is scaled by 1.8 with no +32
    ''' offset. For example, 5 °C of hysteresis becomes 9 °F.
    ''' </summary>
    Private Sub DeadBand_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeadBand_A.ValueChanged
        'Alarm Dead Band
        If loading = True Then Exit Sub
        loading = True
        DeadBand_A_F.Value = (Convert.ToDouble(DeadBand_A.Value) * 1.8)
        loading = False
        DM600_config.floats(5) = DeadBand_A.Value ' dead band
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' Handles an edit in Fahrenheit. It sorts by Fahrenheit (mode 3), then recomputes the Celsius
    ''' high band with loading set so the Celsius handler does not run.
    ''' </summary>
    Private Sub HighBand_F_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HighBand_A_F.ValueChanged

        If loading = True Then Exit Sub
        SortBands_A(3)
        loading = True
        ' The "#0000.0" format rounds to one decimal. For example, 100 °F gives 37.777…, which is
        ' stored as 37.8 °C.
        HighBand_A.Value = Format(((HighBand_A_F.Value - 32) * 5) / 9, "#0000.0")
        loading = False
        DM600_config.floats(7) = HighBand_A.Value ' high band
        DM600_config.floats(6) = LowBand_A.Value ' low band
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' Converts the Fahrenheit set point back to Celsius, rounded to two decimals. For example, 212
    ''' °F gives 100.00 °C. Only the Celsius value is stored in floats(4).
    ''' </summary>
    Private Sub SetPoint_F_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetPoint_A_F.ValueChanged

        If loading = True Then Exit Sub
        loading = True
        SetPoint_A.Value = Format(((SetPoint_A_F.Value - 32) * 5) / 9, "#0000.00")
        loading = False

        DM600_config.floats(4) = SetPoint_A.Value ' Set Point
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' Fahrenheit low-band edit. It sorts by Fahrenheit (mode 4), then stores both Celsius band
    ''' values, since either may have moved.
    ''' </summary>
    Private Sub LowBand_F_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LowBand_A_F.ValueChanged

        If loading = True Then Exit Sub
        SortBands_A(4)
        loading = True
        LowBand_A.Value = Format(((LowBand_A_F.Value - 32) * 5) / 9, "#0000.00")
        loading = False
        DM600_config.floats(6) = LowBand_A.Value ' low band
        DM600_config.floats(7) = HighBand_A.Value ' high band
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' The inverse of the dead-band scaling, with no offset. For example, 9 °F * 5 / 9 gives 5.0
    ''' °C, rounded to one decimal.
    ''' </summary>
    Private Sub DeadBand_F_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeadBand_A_F.ValueChanged

        If loading = True Then Exit Sub
        loading = True
        DeadBand_A.Value = Format((DeadBand_A_F.Value * 5) / 9, "#0000.0")
        loading = False
        DM600_config.floats(5) = DeadBand_A.Value ' dead band
        ToolStripWarning.Visible = True
    End Sub


    ''' <summary>
    ''' Same character filter as the message boxes, applied to the relay title.
    ''' </summary>
    Private Sub RelayA_title_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRelayTitle.KeyPress
        If Asc(e.KeyChar) = Keys.Back Then 'allow backspace key
            Exit Sub
        End If

        If Asc(e.KeyChar) >= Asc("/") And Asc(e.KeyChar) <= Asc("9") Then
            e.Handled = False
        ElseIf Asc(e.KeyChar) >= Asc("A") And Asc(e.KeyChar) <= Asc("Z") Then
            e.Handled = False
        ElseIf Asc(e.KeyChar) >= Asc("a") And Asc(e.KeyChar) <= Asc("z") Then
            e.Handled = False
        ElseIf Asc(e.KeyChar) = Asc("-") Or Asc(e.KeyChar) = Asc(":") Or Asc(e.KeyChar) = Asc("_") Or Asc(e.KeyChar) = Asc("\") Or Asc(e.KeyChar) = &H0 Or Asc(e.KeyChar) = &H14 Or Asc(e.KeyChar) = 32 Or Asc(e.KeyChar) = 127 Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same character filter as RelayA_title_KeyPress.
    ''' </summary>
    Private Sub RelayB_Title_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Asc(e.KeyChar) = Keys.Back Then 'allow backspace key
            Exit Sub
        End If

        If Asc(e.KeyChar) >= Asc("/") And Asc(e.KeyChar) <= Asc("9") Then
            e.Handled = False
        ElseIf Asc(e.KeyChar) >= Asc("A") And Asc(e.KeyChar) <= Asc("Z") Then
            e.Handled = False
        ElseIf Asc(e.KeyChar) >= Asc("a") And Asc(e.KeyChar) <= Asc("z") Then
            e.Handled = False
        ElseIf Asc(e.KeyChar) = Asc("-") Or Asc(e.KeyChar) = Asc(":") Or Asc(e.KeyChar) = Asc("_") Or Asc(e.KeyChar) = Asc("\") Or Asc(e.KeyChar) = &H0 Or Asc(e.KeyChar) = &H14 Or Asc(e.KeyChar) = 32 Or Asc(e.KeyChar) = 127 Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Reads No_logs eleven-byte log records into smart_display_Log_buffer in 240-byte blocks and
    ''' returns an FT_ERRORS status.
    ''' </summary>
    Private Function Command_READ_DM650TM_LOG_DATA(ByVal dSerial As String, ByVal device_address As Byte, ByVal memory_address As Integer, ByVal No_logs As Integer) As FT_ERRORS
        ' On Error GoTo sends any runtime error in the body to err_handler below.
        On Error GoTo err_handler
        Dim i As Integer
        Dim Message(3) As Byte
        Dim tempint As Integer
        Dim tempvalue(3) As Long
        Const No_errors As Integer = 4

        ' Each log takes 11 bytes. For 100 logs, (1100 + 239) \ 240 = 5, and the loop below runs
        ' i = 0 to 4, which is five block reads covering 1200 bytes.
        Dim no_block_reads As Long = (No_logs * 11 + 239) \ 240
        Dim address As Integer
        ' The port is opened and closed once for each block rather than held open for the whole
        ' transfer.
        For i = 0 To no_block_reads - 1
            ' Network_Layer.ftStatus is overwritten on every pass, so the value returned after the
            ' loop reflects only the last block.
            Network_Layer.ftStatus = Open_Port_For_smart_display_Communications(dSerial)
            ' The buffer offset grows by 240 per block, while the device address passed below,
            ' memory_address + i, grows by one per block.
            address = i * 240
            ' Message is reallocated at four bytes before each request, so no data from the
            ' previous block is carried over.
            ReDim Message(3)

            If Network_Layer.ftStatus = FT_ERRORS.FT_OK Then

                Network_Layer.ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.READ_DATA, 240, memory_address + i, Message, True)
                If Network_Layer.ftStatus = FT_ERRORS.FT_OK Then
                    Network_Layer.ftStatus = Send_smart_display_block_Message(Message, False, device_address)

                    If Network_Layer.ftStatus = FT_ERRORS.FT_OK Then
                        ' The reply's second byte must equal 4. Any other value makes this block
                        ' an I/O error and nothing is copied.
                        If Message(1) <> No_errors Then
                            ' Tell user need new handset software

                            Network_Layer.ftStatus = FT_ERRORS.FT_IO_ERROR
                        Else
                            ' The 240 payload bytes start at index 3 of the reply, after three
                            ' leading bytes, and land at buffer offset address. For example, block
                            ' 2 fills buffer entries 480 to 719.
                            For tempint = 0 To 239
                                smart_display_Log_buffer(tempint + address) = Message(3 + tempint)
                            Next
                        End If
                    End If
                End If
            End If

            ' Closed here whether or not the block succeeded, so a failed block does not leave the
            ' port open for the next pass.
            Close_Port_smart_display()

        Next
        'close down comms

        Close_Port_smart_display()
        ' Close_Port_smart_display is called again after the loop, following the per-block close
        ' above.
        Return Network_Layer.ftStatus

' Any runtime error jumps here, so the port is closed and the function returns FT_IO_ERROR.
err_handler:
        Close_Port_smart_display()
        Return FT_ERRORS.FT_IO_ERROR

    End Function

End Class
