' Relays A and B, the input ranges and several meter settings are edited on this DM670PM form,
' which copies each change into the shared DM600_config and DM6x0PM_CORRECTION arrays and shows
' ToolStripWarning. The relay action combo boxes pick which picture diagrams and key images are
' shown. Most handlers return at once while the shared loading flag is True, so that filling the
' controls from configuration does not write back or raise the warning. The seven range controls
' and the two band controls keep their values in ascending order by sorting and rewriting
' themselves after each edit. The preset-input toggle differs from the rest: it writes the mode
' straight to the meter over dserial.
Imports SysaRex.Globals
Imports SysaRex.Smart_Display_comms
Imports System.Math
Imports System.Runtime.InteropServices


Partial Public Class DM670PM
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Shows the relay A diagram for the current action index and shows the shared key picture.
    ''' Indices 1 to 6 and 7 to 12 use the same six diagram kinds in the same order, the second run
    ''' using the latched images. Index 0 clears relay A's diagram. Any other index, such as -1,
    ''' leaves the previous image in place while the key stays visible.
    ''' </summary>
    Private Sub changediagramsrlya()
        LabelRlyKeyDia.Visible = True
        PictureBoxRlyKeyDia.Image = My.Resources.rly_dia_key

        If cboRelayA_Action.SelectedIndex = 0 Then

            LabelRly1Dia.Visible = False
            PictureBoxRly1Dia.Image = Nothing
            ' The shared key is hidden only when neither relay has an action; here relay B counts
            ' as off only at index 0, not 13.
            If cboRelayB_Action.SelectedIndex = 0 Then
                LabelRlyKeyDia.Visible = False
                PictureBoxRlyKeyDia.Image = Nothing
            End If
        ElseIf cboRelayA_Action.SelectedIndex = 1 Then
            LabelRly1Dia.Visible = True

            PictureBoxRly1Dia.Image = My.Resources.rly_dia_high_alarm
        ElseIf cboRelayA_Action.SelectedIndex = 2 Then
            LabelRly1Dia.Visible = True
            PictureBoxRly1Dia.Image = My.Resources.rly_dia_high_control
        ElseIf cboRelayA_Action.SelectedIndex = 3 Then
            LabelRly1Dia.Visible = True
            PictureBoxRly1Dia.Image = My.Resources.rly_dia_low_alarm
        ElseIf cboRelayA_Action.SelectedIndex = 4 Then
            LabelRly1Dia.Visible = True
            PictureBoxRly1Dia.Image = My.Resources.rly_dia_low_control
        ElseIf cboRelayA_Action.SelectedIndex = 5 Then
            LabelRly1Dia.Visible = True
            PictureBoxRly1Dia.Image = My.Resources.rly_dia_band_inside
        ElseIf cboRelayA_Action.SelectedIndex = 6 Then
            LabelRly1Dia.Visible = True
            PictureBoxRly1Dia.Image = My.Resources.rly_dia_band_outside

        ElseIf cboRelayA_Action.SelectedIndex = 7 Then

            ' Indices 7 to 12 repeat 1 to 6 with latched images, and they are also what
            ' changedigramlatchekey tests for the latched key.
            LabelRly1Dia.Visible = True
            PictureBoxRly1Dia.Image = My.Resources.rly_dia_latched_high_alarm
        ElseIf cboRelayA_Action.SelectedIndex = 8 Then
            LabelRly1Dia.Visible = True
            PictureBoxRly1Dia.Image = My.Resources.rly_dia_latched_high_control
        ElseIf cboRelayA_Action.SelectedIndex = 9 Then
            LabelRly1Dia.Visible = True
            PictureBoxRly1Dia.Image = My.Resources.rly_dia_latched_low_alarm
        ElseIf cboRelayA_Action.SelectedIndex = 10 Then
            LabelRly1Dia.Visible = True
            PictureBoxRly1Dia.Image = My.Resources.rly_dia_latched_low_control
        ElseIf cboRelayA_Action.SelectedIndex = 11 Then
            LabelRly1Dia.Visible = True
            PictureBoxRly1Dia.Image = My.Resources.rly_dia_latched_band_inside
        ElseIf cboRelayA_Action.SelectedIndex = 12 Then
            LabelRly1Dia.Visible = True
            PictureBoxRly1Dia.Image = My.Resources.rly_dia_latched_band_outside
        End If
        ' Called after either branch so the latched key always reflects both relays together, not
        ' just relay A.
        changedigramlatchekey()
    End Sub

    ''' <summary>
    ''' Shows the latched-behaviour key when either relay's action index is between 7 and 12
    ''' inclusive, and clears it otherwise. For example, A = 2 and B = 9 shows the key, while A = 2
    ''' and B = 13 clears it.
    ''' </summary>
    Private Sub changedigramlatchekey()
        If cboRelayA_Action.SelectedIndex = 7 _
        Or cboRelayA_Action.SelectedIndex = 8 _
         Or cboRelayA_Action.SelectedIndex = 9 _
         Or cboRelayA_Action.SelectedIndex = 10 _
        Or cboRelayA_Action.SelectedIndex = 11 _
          Or cboRelayA_Action.SelectedIndex = 12 _
            Or cboRelayB_Action.SelectedIndex = 7 _
          Or cboRelayB_Action.SelectedIndex = 8 _
         Or cboRelayB_Action.SelectedIndex = 9 _
         Or cboRelayB_Action.SelectedIndex = 10 _
        Or cboRelayB_Action.SelectedIndex = 11 _
          Or cboRelayB_Action.SelectedIndex = 12 _
          Then


            PictureBoxRlyKeyDiaLatched.Image = My.Resources.rly_dia_lat_key
        Else
            PictureBoxRlyKeyDiaLatched.Image = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Mirrors changediagramsrlya for relay B, with one extra case: index 13 is handled like index
    ''' 0, clearing B's diagram and hiding the shared key if relay A is at index 0.
    ''' </summary>
    Private Sub changediagramsrlyb()
        LabelRlyKeyDia.Visible = True
        PictureBoxRlyKeyDia.Image = My.Resources.rly_dia_key

        If cboRelayB_Action.SelectedIndex = 0 Then

            LabelRly2Dia.Visible = False
            PictureBoxRly2Dia.Image = Nothing
            If cboRelayA_Action.SelectedIndex = 0 Then
                LabelRlyKeyDia.Visible = False
                PictureBoxRlyKeyDia.Image = Nothing
            End If
        ElseIf cboRelayB_Action.SelectedIndex = 1 Then

            LabelRly2Dia.Visible = True
            PictureBoxRly2Dia.Image = My.Resources.rly_dia_high_alarm
        ElseIf cboRelayB_Action.SelectedIndex = 2 Then
            LabelRly2Dia.Visible = True
            PictureBoxRly2Dia.Image = My.Resources.rly_dia_high_control
        ElseIf cboRelayB_Action.SelectedIndex = 3 Then
            LabelRly2Dia.Visible = True
            PictureBoxRly2Dia.Image = My.Resources.rly_dia_low_alarm
        ElseIf cboRelayB_Action.SelectedIndex = 4 Then
            LabelRly2Dia.Visible = True
            PictureBoxRly2Dia.Image = My.Resources.rly_dia_low_control
        ElseIf cboRelayB_Action.SelectedIndex = 5 Then
            LabelRly2Dia.Visible = True
            PictureBoxRly2Dia.Image = My.Resources.rly_dia_band_inside
        ElseIf cboRelayB_Action.SelectedIndex = 6 Then
            LabelRly2Dia.Visible = True
            PictureBoxRly2Dia.Image = My.Resources.rly_dia_band_outside
        ElseIf cboRelayB_Action.SelectedIndex = 7 Then
            LabelRly2Dia.Visible = True
            PictureBoxRly2Dia.Image = My.Resources.rly_dia_latched_high_alarm
        ElseIf cboRelayB_Action.SelectedIndex = 8 Then
            LabelRly2Dia.Visible = True
            PictureBoxRly2Dia.Image = My.Resources.rly_dia_latched_high_control
        ElseIf cboRelayB_Action.SelectedIndex = 9 Then
            LabelRly2Dia.Visible = True
            PictureBoxRly2Dia.Image = My.Resources.rly_dia_latched_low_alarm
        ElseIf cboRelayB_Action.SelectedIndex = 10 Then
            LabelRly2Dia.Visible = True
            PictureBoxRly2Dia.Image = My.Resources.rly_dia_latched_low_control
        ElseIf cboRelayB_Action.SelectedIndex = 11 Then
            LabelRly2Dia.Visible = True
            PictureBoxRly2Dia.Image = My.Resources.rly_dia_latched_band_inside
        ElseIf cboRelayB_Action.SelectedIndex = 12 Then
            LabelRly2Dia.Visible = True
            PictureBoxRly2Dia.Image = My.Resources.rly_dia_latched_band_outside

        ElseIf cboRelayB_Action.SelectedIndex = 13 Then
            ' Relay A's method hides the shared key only when B is exactly 0, so with B at 13 the
            ' result depends on which method ran last.
            LabelRly2Dia.Visible = False
            PictureBoxRly2Dia.Image = Nothing
            If cboRelayA_Action.SelectedIndex = 0 Then
                LabelRlyKeyDia.Visible = False
                PictureBoxRlyKeyDia.Image = Nothing
            End If
        End If
        changedigramlatchekey()
    End Sub
    ''' <summary>
    ''' Set point A is stored in floats(4) as the control's decimal value.
    ''' </summary>
    Private Sub SetPoint_A_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetPoint_A.ValueChanged
        If loading Then Exit Sub
        DM600_config.floats(4) = SetPoint_A.Value
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' Sorts the two band values first, so floats(7) always receives the larger value and floats(6)
    ''' the smaller, whichever control was edited.
    ''' </summary>
    Private Sub HighBandA_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HighBandA.ValueChanged
        If loading Then Exit Sub
        SortBands_A(1)
        ' loading is held True while the floats are copied so that nothing triggered here
        ' re-enters the handlers, then it is cleared.
        loading = True
        DM600_config.floats(7) = HighBandA.Value
        DM600_config.floats(6) = LowBandA.Value
        loading = False
        ToolStripWarning.Visible = True
    End Sub

    Private Sub LowBandA_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LowBandA.ValueChanged
        If loading Then Exit Sub
        SortBands_A(2)
        loading = True
        DM600_config.floats(6) = LowBandA.Value
        DM600_config.floats(7) = HighBandA.Value
        loading = False
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' Puts the smaller of the two band values into LowBandA and the larger into HighBandA. For
    ''' example, High = 2 and Low = 5 sorts to {2, 5}, giving Low = 2 and High = 5. Both selections
    ''' 1 and 2 do the same; any other value only sets loading.
    ''' </summary>
    Private Sub SortBands_A(ByVal ComboSelection As Integer)
        ' Setting loading first makes the writes below return early in the band handlers instead
        ' of sorting again. The method leaves loading True and the calling handlers clear it.
        loading = True
        Dim high = HighBandA.Value
        Dim low = LowBandA.Value
        Dim A() As Decimal = New Decimal() {high, low}
        Array.Sort(A)

        If ComboSelection = 1 Then
            LowBandA.Value = A(0)
            HighBandA.Value = A(1)
        ElseIf ComboSelection = 2 Then
            LowBandA.Value = A(0)
            HighBandA.Value = A(1)
        End If
        loading = True
    End Sub

    ''' <summary>
    ''' Dead band A is stored in floats(5).
    ''' </summary>
    Private Sub DeadBandA_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeadBandA.ValueChanged
        If loading Then Exit Sub
        DM600_config.floats(5) = DeadBandA.Value
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' Unlike most handlers here, this one does not check loading, so it also runs while the form
    ''' is being filled.
    ''' </summary>
    Private Sub cboRelayB_Action_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboRelayB_Action.SelectedIndexChanged
        If cboRelayB_Action.SelectedIndex = 0 Then
            PanelBrelay.Visible = False
        Else
            PanelBrelay.Visible = True
        End If
        ' check_range_config runs after the panel visibility is set and before the diagrams are
        ' redrawn.
        check_range_config()
        ToolStripWarning.Visible = True
        ' Both diagram methods are called, A first and then B, because the shared key's visibility
        ' depends on both relays and relay B's method decides it last.
        changediagramsrlya()
        changediagramsrlyb()
    End Sub

    ''' <summary>
    ''' Maps the list index to the value stored in int(13): 0 to 10, 1 to 20, 2 to 30, 3 to 60, 4 to
    ''' 120, 5 to 300, 6 to 600, 7 to 1800 and 8 to 3600. Any other index, including -1, stores
    ''' 7200.
    ''' </summary>
    Private Sub cboAvgLogUpdateRate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAvgLogUpdateRate.SelectedIndexChanged
        If loading = False Then
            ToolStripWarning.Visible = True
            If cboAvgLogUpdateRate.SelectedIndex = 0 Then
                DM600_config.int(13) = 10
            ElseIf cboAvgLogUpdateRate.SelectedIndex = 1 Then
                DM600_config.int(13) = 20
            ElseIf cboAvgLogUpdateRate.SelectedIndex = 2 Then
                DM600_config.int(13) = 30
            ElseIf cboAvgLogUpdateRate.SelectedIndex = 3 Then
                DM600_config.int(13) = 60
            ElseIf cboAvgLogUpdateRate.SelectedIndex = 4 Then
                DM600_config.int(13) = 120
            ElseIf cboAvgLogUpdateRate.SelectedIndex = 5 Then
                DM600_config.int(13) = 300
            ElseIf cboAvgLogUpdateRate.SelectedIndex = 6 Then
                DM600_config.int(13) = 600
            ElseIf cboAvgLogUpdateRate.SelectedIndex = 7 Then
                DM600_config.int(13) = 1800
            ElseIf cboAvgLogUpdateRate.SelectedIndex = 8 Then
                DM600_config.int(13) = 3600
            Else
                DM600_config.int(13) = 7200
            End If
        End If

    End Sub

    ''' <summary>
    ''' Stores the averaging reading count in int(12).
    ''' </summary>
    Private Sub NoAvgReadings_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NoAvgReadings.ValueChanged
        If loading Then Exit Sub
        ToolStripWarning.Visible = True
        DM600_config.int(12) = NoAvgReadings.Value
    End Sub

    'sensor setup

    Private Sub PresetInput_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetInput.CheckedChanged
        ' Order matters here. int(1) is set to 1 for preset input or 0 for transducer input, then
        ' PresetValue_ValueChanged is called, and last the mode is written to the meter at
        ' register 53550 over dserial. The write reads int(1), so it must come after the
        ' assignment.
        If loading Then Exit Sub
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        If PresetInput.Checked Then
            PanelPresetPressure.Visible = True
            TransducerPanel.Visible = False
            DM600_config.int(1) = 1
        Else
            PanelPresetPressure.Visible = False
            TransducerPanel.Visible = True
            DM600_config.int(1) = 0
        End If

        'if preset input has been selected
        'write the pressure value to the transducer
        PresetValue_ValueChanged(sender, New System.EventArgs)

        'Write mode to meter
        Call Command_WRITE_DM6x0PM_INT(dserial, 0, 53550, DM600_config.int(1))
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub PresetValue_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetValue.Enter
        If loading Then Exit Sub
    End Sub

    ''' <summary>
    ''' Trimming on focus means the user edits the text without leading or trailing spaces.
    ''' </summary>
    Private Sub PV_units_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PV_units.GotFocus
        PV_units.Text = PV_units.Text.Trim()
    End Sub

    Private Sub PV_units_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PV_units.LostFocus
        If loading Then Exit Sub

        ' The raw text is kept in pressure_units_string, while DM600_config.title gets the
        ' Clean_string version of it.
        pressure_units_string = PV_units.Text
        DM600_config.title = Clean_string(pressure_units_string)
        ' The profile grid and section grids are redrawn so they show the new units text.
        Draw_X_Y_Grid_Profile()
        X_Y_Table_sections()
        Draw_X_Y_Grid_Sections()

    End Sub

    ''' <summary>
    ''' Rebuilds the correction table from the grid as x,y pairs. Pair 0 is fixed at
    ''' TX_min_BAR_five_percent, each grid row adds one pair, and a closing pair at
    ''' TX_max_BAR_five_percent follows. For example, segments_correction = 3 puts the rows at
    ''' indices 2-3, 4-5 and 6-7 and the closing pair at 8-9. With 5 segments the closing pair lands
    ''' at 12-13, the last indices cleared.
    ''' </summary>
    Private Sub Grid_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid.CellValueChanged
        If loading = True Then Exit Sub

        Dim x0 As Decimal
        Dim y0 As Decimal

        'clear corr array
        For ii = 0 To 13
            ' Clearing all fourteen entries first means slots left from a previous, larger segment
            ' count read as zero.
            DM6x0PM_CORRECTION.calibration_correction(ii) = 0.0
        Next

        'set start point always 5%
        Dim slot As Byte
        ' slot advances by 2 per grid row and gives the x slot offset; the y slot is one above it.
        slot = 0
        DM6x0PM_CORRECTION.calibration_correction(0) = TX_min_BAR_five_percent
        DM6x0PM_CORRECTION.calibration_correction(1) = TX_min_BAR_five_percent

        'requested calibration points
        For ii = 0 To DM6x0PM_CORRECTION.segments_correction - 1
            ' Only the first segments_correction rows are read, so the grid must hold at least
            ' that many rows.
            x0 = Grid.Rows(ii).Cells(0).Value
            y0 = Grid.Rows(ii).Cells(1).Value


            DM6x0PM_CORRECTION.calibration_correction(slot + 2) = x0
            DM6x0PM_CORRECTION.calibration_correction(slot + 3) = y0
            slot = slot + 2
        Next

        'set last to 95%
        DM6x0PM_CORRECTION.calibration_correction(slot + 2) = TX_max_BAR_five_percent
        ' Both x and y of the closing pair are set to the same value, as with the opening pair.
        DM6x0PM_CORRECTION.calibration_correction(slot + 3) = TX_max_BAR_five_percent

    End Sub

    'calibration correction
    Private Sub NumberCalPoint_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumberCalPoint.ValueChanged
        If loading Then Exit Sub
        ' update_segments runs after the new count is stored, so it sees the updated
        ' segments_correction.
        DM6x0PM_CORRECTION.segments_correction = NumberCalPoint.Value
        update_segments()
    End Sub

    ''' <summary>
    ''' Each of the three display-mode handlers writes its own code to int(5): 1 here, 0 for
    ''' MaxMinAvgDate and 3 for max_buttons_off. They run whenever Checked changes in either
    ''' direction and do not read Checked.
    ''' </summary>
    Private Sub MaxMin_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MaxMin.CheckedChanged
        If loading Then Exit Sub
        DM600_config.int(5) = 1
        PanelPresetOffset.Visible = False
        ToolStripWarning.Visible = True

    End Sub

    Private Sub MaxMinAvgDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MaxMinAvgDate.CheckedChanged
        If loading Then Exit Sub
        DM600_config.int(5) = 0
        PanelPresetOffset.Visible = False
        ToolStripWarning.Visible = True
    End Sub

    Private Sub buttons_off_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles max_buttons_off.CheckedChanged
        If loading Then Exit Sub
        DM600_config.int(5) = 3
        PanelPresetOffset.Visible = False
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' int(14) is coded 1 for Relay_button, 0 for Relay_on_timestamp and 2 for Relay_button_off,
    ''' written on any Checked change, like the int(5) handlers.
    ''' </summary>
    Private Sub Relay_button_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Relay_button.CheckedChanged
        If loading Then Exit Sub
        DM600_config.int(14) = 1
        ToolStripWarning.Visible = True
    End Sub
    Private Sub Relay_on_timestamp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Relay_on_timestamp.CheckedChanged
        If loading Then Exit Sub
        DM600_config.int(14) = 0
        ToolStripWarning.Visible = True
    End Sub

    Private Sub Realy_button_off_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Relay_button_off.CheckedChanged
        If loading Then Exit Sub
        DM600_config.int(14) = 2
        ToolStripWarning.Visible = True
    End Sub


    ''' <summary>
    ''' Shows a generic prompt when the grid cannot accept a cell value.
    ''' </summary>
    Private Sub DataGridRange_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs)
        MessageBox.Show("Please ensure you have entered a valid value")
    End Sub

    Public Sub InputRangedValuesFromSensor()

        ' int(10) is the decimal-place count used both for these controls and for the label format
        ' in SortRangedValues.
        Dim number_decimal_points As Integer = DM600_config.int(10)
        ' Each assignment that changes a value raises that control's ValueChanged, which resorts
        ' all seven controls through SortRangedValues. One pass can therefore leave values moved,
        ' so the same seven assignments run eight times. Each value must lie within the control's
        ' Minimum and Maximum, or NumericUpDown throws.
        For ii = 1 To 8
            NumericUpDownRange1.Value = DM600_config.display_message_float(0)
            NumericUpDownRange2.Value = DM600_config.display_message_float(1)
            NumericUpDownRange3.Value = DM600_config.display_message_float(2)
            NumericUpDownRange4.Value = DM600_config.display_message_float(3)
            NumericUpDownRange5.Value = DM600_config.display_message_float(4)
            NumericUpDownRange6.Value = DM600_config.display_message_float(5)
            NumericUpDownRange7.Value = DM600_config.display_message_float(6)

        Next
        ' DecimalPlaces is applied after the values are set. It changes how many places are shown,
        ' not the stored values.
        NumericUpDownRange1.DecimalPlaces = number_decimal_points
        NumericUpDownRange2.DecimalPlaces = number_decimal_points
        NumericUpDownRange3.DecimalPlaces = number_decimal_points
        NumericUpDownRange4.DecimalPlaces = number_decimal_points
        NumericUpDownRange5.DecimalPlaces = number_decimal_points
        NumericUpDownRange6.DecimalPlaces = number_decimal_points
        NumericUpDownRange7.DecimalPlaces = number_decimal_points

    End Sub

    Private Sub ResetRangesButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetRangesButton.Click

        ' Reloads the seven range values from display_message_float before the alerts and messages
        ' are reset.
        InputRangedValuesFromSensor()

        CheckBoxAlert0.Checked = False
        CheckBoxAlert1.Checked = False
        CheckBoxAlert2.Checked = False
        CheckBoxAlert3.Checked = False
        CheckBoxAlert4.Checked = False
        CheckBoxAlert5.Checked = False
        CheckBoxAlert6.Checked = False
        CheckBoxAlert7.Checked = False

        ' The reset pattern is the same for both message sets: index 8 for the first and last rows
        ' and index 0 for the six between them.
        ComboBoxMsgA0.SelectedIndex = 8
        ComboBoxMsgA1.SelectedIndex = 0
        ComboBoxMsgA2.SelectedIndex = 0
        ComboBoxMsgA3.SelectedIndex = 0
        ComboBoxMsgA4.SelectedIndex = 0
        ComboBoxMsgA5.SelectedIndex = 0
        ComboBoxMsgA6.SelectedIndex = 0
        ComboBoxMsgA7.SelectedIndex = 8


        ComboBoxMsgB0.SelectedIndex = 8
        ComboBoxMsgB1.SelectedIndex = 0
        ComboBoxMsgB2.SelectedIndex = 0
        ComboBoxMsgB3.SelectedIndex = 0
        ComboBoxMsgB4.SelectedIndex = 0
        ComboBoxMsgB5.SelectedIndex = 0
        ComboBoxMsgB6.SelectedIndex = 0
        ComboBoxMsgB7.SelectedIndex = 8

    End Sub
    ''' <summary>
    ''' Sorts the seven range controls ascending, mirrors them into the LabelCopyRange labels and
    ''' returns focus to the control that now holds the value just edited. For example, with the
    ''' others at 2 to 7, setting Range1 to 9 sorts to 2..7, 9, so Range7 gets 9 and the focus.
    ''' </summary>
    Public Sub SortRangedValues(ByVal ComboSelection As Integer)

        Dim decimal_format As String
        ' Stays 0 when ComboSelection is outside 1 to 7; focus then goes to the first control
        ' holding 0, if any.
        Dim x0_before_update As Decimal = 0

        If ComboSelection = 1 Then
            x0_before_update = NumericUpDownRange1.Value

        ElseIf ComboSelection = 2 Then
            x0_before_update = NumericUpDownRange2.Value

        ElseIf ComboSelection = 3 Then
            x0_before_update = NumericUpDownRange3.Value

        ElseIf ComboSelection = 4 Then
            x0_before_update = NumericUpDownRange4.Value

        ElseIf ComboSelection = 5 Then
            x0_before_update = NumericUpDownRange5.Value

        ElseIf ComboSelection = 6 Then
            x0_before_update = NumericUpDownRange6.Value
        ElseIf ComboSelection = 7 Then
            x0_before_update = NumericUpDownRange7.Value
        End If

        ' All seven values are read before any write, because the writes below change the
        ' controls.
        Dim u0 As Decimal = NumericUpDownRange1.Value
        Dim u1 As Decimal = NumericUpDownRange2.Value
        Dim u2 As Decimal = NumericUpDownRange3.Value
        Dim u3 As Decimal = NumericUpDownRange4.Value
        Dim u4 As Decimal = NumericUpDownRange5.Value
        Dim u5 As Decimal = NumericUpDownRange6.Value
        Dim u6 As Decimal = NumericUpDownRange7.Value

        Dim A() As Decimal = New Decimal() {u0, u1, u2, u3, u4, u5, u6}
        Array.Sort(A)

        ' Any write that changes a value raises that control's ValueChanged and re-enters this
        ' method before the next line runs. The nested call sorts whatever the controls hold at
        ' that moment.
        NumericUpDownRange1.Value = A(0)
        NumericUpDownRange2.Value = A(1)
        NumericUpDownRange3.Value = A(2)
        NumericUpDownRange4.Value = A(3)
        NumericUpDownRange5.Value = A(4)
        NumericUpDownRange6.Value = A(5)
        NumericUpDownRange7.Value = A(6)

        ' int(10) values 0 to 4 give that many decimal places, and any other value gives five. For
        ' example, 2 formats 12.5 as "12.50".
        If DM600_config.int(10) = 0 Then
            decimal_format = "###0"
        ElseIf DM600_config.int(10) = 1 Then
            decimal_format = "###0.0"
        ElseIf DM600_config.int(10) = 2 Then
            decimal_format = "###0.00"
        ElseIf DM600_config.int(10) = 3 Then
            decimal_format = "###0.000"
        ElseIf DM600_config.int(10) = 4 Then
            decimal_format = "###0.0000"
        Else
            decimal_format = "###0.00000"
        End If
        LabelCopyRange0.Text = Format(NumericUpDownRange1.Value, decimal_format)
        LabelCopyRange1.Text = Format(NumericUpDownRange2.Value, decimal_format)
        LabelCopyRange2.Text = Format(NumericUpDownRange3.Value, decimal_format)
        LabelCopyRange3.Text = Format(NumericUpDownRange4.Value, decimal_format)
        LabelCopyRange4.Text = Format(NumericUpDownRange5.Value, decimal_format)
        LabelCopyRange5.Text = Format(NumericUpDownRange6.Value, decimal_format)
        LabelCopyRange6.Text = Format(NumericUpDownRange7.Value, decimal_format)

        ' When several controls hold the edited value, the first in order receives focus.
        If NumericUpDownRange1.Value = x0_before_update Then
            NumericUpDownRange1.Select()
        ElseIf NumericUpDownRange2.Value = x0_before_update Then
            NumericUpDownRange2.Select()
        ElseIf NumericUpDownRange3.Value = x0_before_update Then
            NumericUpDownRange3.Select()
        ElseIf NumericUpDownRange4.Value = x0_before_update Then
            NumericUpDownRange4.Select()
        ElseIf NumericUpDownRange5.Value = x0_before_update Then
            NumericUpDownRange5.Select()
        ElseIf NumericUpDownRange6.Value = x0_before_update Then
            NumericUpDownRange6.Select()
        ElseIf NumericUpDownRange7.Value = x0_before_update Then
            NumericUpDownRange7.Select()
        End If

    End Sub

    ''' <summary>
    ''' Each range control passes its own position, 1 to 7, so the sort can find where the edited
    ''' value ended up.
    ''' </summary>
    Private Sub NumericUpDownRange1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownRange1.ValueChanged

        SortRangedValues(1)

    End Sub

    Private Sub NumericUpDownRange2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownRange2.ValueChanged

        SortRangedValues(2)

    End Sub

    Private Sub NumericUpDownRange3_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownRange3.ValueChanged

        SortRangedValues(3)

    End Sub

    Private Sub NumericUpDownRange4_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownRange4.ValueChanged

        SortRangedValues(4)


    End Sub

    Private Sub NumericUpDownRange5_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownRange5.ValueChanged

        SortRangedValues(5)


    End Sub

    Private Sub NumericUpDownRange6_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownRange6.ValueChanged

        SortRangedValues(6)


    End Sub
    Private Sub NumericUpDownRange7_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownRange7.ValueChanged

        SortRangedValues(7)


    End Sub

    ''' <summary>
    ''' Stores the advanced-mode flag in int(4) as 1 or 0 before CheckForAdvanced runs, so that
    ''' method sees the new setting.
    ''' </summary>
    Private Sub AdvancedModeCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdvancedModeCheckBox.CheckedChanged

        If loading Then Exit Sub
        If AdvancedModeCheckBox.Checked Then
            DM600_config.int(4) = 1
        Else
            DM600_config.int(4) = 0
        End If

        CheckForAdvanced()


    End Sub


End Class
