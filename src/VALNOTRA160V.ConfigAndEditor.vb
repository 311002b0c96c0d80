' Loads the device record Globals.DATA_VALNOTRA160 into the form's controls and writes the
' controls back into that record. ConfigToEditor first picks a range span for each of the five
' range pairs (CH1 and LK1 to LK4) from the stored source index, then loads the selections, the
' values and the tag. EditorToConfig copies the same controls to the same array slots. It also
' forces the CH1 signal span to 0 and 10, clears both signal arrays and stores the tag. The only
' state the two methods share is the global record and the controls, so saving without loading
' first writes back whatever the controls hold.
Partial Public Class VALNOTRA160V
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Copies the device settings in Globals.DATA_VALNOTRA160 into the controls. The range limits for each
    ''' channel are chosen before its values are loaded.
    ''' </summary>
    Public Sub ConfigToEditor()

        ' The warning is shown on every load, and nothing in this file hides it again.
        ToolStripWarning.Visible = True

        'CH1

        If Globals.DATA_VALNOTRA160.CH1_Source(0) = 0 Then

            ' Source index 0 gives a 0 to 100 span, and any other index gives -30 to 100. The
            ' current value is clamped into the new span before Minimum and Maximum change, so it
            ' stays inside the limits. For example, a value of -12 left over from an earlier load
            ' becomes 0 when the source is 0.
            If Ch1Lowrange.Value < 0 Then Ch1Lowrange.Value = 0
            If Ch1Lowrange.Value > 100 Then Ch1Lowrange.Value = 100

            If Ch1HighRange.Value > 100 Then Ch1HighRange.Value = 100
            If Ch1HighRange.Value < 0 Then Ch1HighRange.Value = 0

            Ch1Lowrange.Minimum = 0
            Ch1HighRange.Minimum = 0
            Ch1Lowrange.Maximum = 100
            Ch1HighRange.Maximum = 100

        Else

            ' Any nonzero source index, not just 1, takes this wider span with a floor of -30.
            If Ch1Lowrange.Value < -30 Then Ch1Lowrange.Value = -30
            If Ch1Lowrange.Value > 100 Then Ch1Lowrange.Value = 100

            If Ch1HighRange.Value > 100 Then Ch1HighRange.Value = 100
            If Ch1HighRange.Value < -30 Then Ch1HighRange.Value = -30

            Ch1Lowrange.Minimum = -30
            Ch1HighRange.Minimum = -30
            Ch1Lowrange.Maximum = 100
            Ch1HighRange.Maximum = 100

        End If

        'LK1

        If Globals.DATA_VALNOTRA160.CH2_Source(0) = 0 Then

            ' The LK rows are keyed by CH2_Source, with LK1 to LK4 mapping to indices 0 to 3. The
            ' same clamp-then-limit pattern as CH1 is used.
            If LK1LowRange.Value < 0 Then LK1LowRange.Value = 0
            If LK1LowRange.Value > 100 Then LK1LowRange.Value = 100

            If LK1HighRange.Value > 100 Then LK1HighRange.Value = 100
            If LK1HighRange.Value < 0 Then LK1HighRange.Value = 0

            LK1LowRange.Minimum = 0
            LK1HighRange.Minimum = 0
            LK1LowRange.Maximum = 100
            LK1HighRange.Maximum = 100

        Else

            ' A nonzero CH2_Source(0) lets LK1's ranges go down to -30.
            If LK1LowRange.Value < -30 Then LK1LowRange.Value = -30
            If LK1LowRange.Value > 100 Then LK1LowRange.Value = 100

            If LK1HighRange.Value > 100 Then LK1HighRange.Value = 100
            If LK1HighRange.Value < -30 Then LK1HighRange.Value = -30

            LK1LowRange.Minimum = -30
            LK1HighRange.Minimum = -30
            LK1LowRange.Maximum = 100
            LK1HighRange.Maximum = 100

        End If

        'LK2

        If Globals.DATA_VALNOTRA160.CH2_Source(1) = 0 Then

            ' LK2 reads CH2_Source(1).
            If LK2LowRange.Value < 0 Then LK2LowRange.Value = 0
            If LK2LowRange.Value > 100 Then LK2LowRange.Value = 100

            If LK2HighRange.Value > 100 Then LK2HighRange.Value = 100
            If LK2HighRange.Value < 0 Then LK2HighRange.Value = 0

            LK2LowRange.Minimum = 0
            LK2HighRange.Minimum = 0
            LK2LowRange.Maximum = 100
            LK2HighRange.Maximum = 100

        Else

            If LK2LowRange.Value < -30 Then LK2LowRange.Value = -30
            If LK2LowRange.Value > 100 Then LK2LowRange.Value = 100

            If LK2HighRange.Value > 100 Then LK2HighRange.Value = 100
            If LK2HighRange.Value < -30 Then LK2HighRange.Value = -30

            LK2LowRange.Minimum = -30
            LK2HighRange.Minimum = -30
            LK2LowRange.Maximum = 100
            LK2HighRange.Maximum = 100

        End If

        'LK3

        If Globals.DATA_VALNOTRA160.CH2_Source(2) = 0 Then

            ' LK3 reads CH2_Source(2).
            If LK3LowRange.Value < 0 Then LK3LowRange.Value = 0
            If LK3LowRange.Value > 100 Then LK3LowRange.Value = 100

            If LK3HighRange.Value > 100 Then LK3HighRange.Value = 100
            If LK3HighRange.Value < 0 Then LK3HighRange.Value = 0

            LK3LowRange.Minimum = 0
            LK3HighRange.Minimum = 0
            LK3LowRange.Maximum = 100
            LK3HighRange.Maximum = 100

        Else

            If LK3LowRange.Value < -30 Then LK3LowRange.Value = -30
            If LK3LowRange.Value > 100 Then LK3LowRange.Value = 100

            If LK3HighRange.Value > 100 Then LK3HighRange.Value = 100
            If LK3HighRange.Value < -30 Then LK3HighRange.Value = -30

            LK3LowRange.Minimum = -30
            LK3HighRange.Minimum = -30
            LK3LowRange.Maximum = 100
            LK3HighRange.Maximum = 100

        End If

        '-----------------------------------------------------------------

        'LK4

        If Globals.DATA_VALNOTRA160.CH2_Source(3) = 0 Then

            ' LK4 reads CH2_Source(3), the last of the four CH2 slots.
            If LK4LowRange.Value < 0 Then LK4LowRange.Value = 0
            If LK4LowRange.Value > 100 Then LK4LowRange.Value = 100

            If LK4HighRange.Value > 100 Then LK4HighRange.Value = 100
            If LK4HighRange.Value < 0 Then LK4HighRange.Value = 0

            LK4LowRange.Minimum = 0
            LK4HighRange.Minimum = 0
            LK4LowRange.Maximum = 100
            LK4HighRange.Maximum = 100

        Else

            If LK4LowRange.Value < -30 Then LK4LowRange.Value = -30
            If LK4LowRange.Value > 100 Then LK4LowRange.Value = 100

            If LK4HighRange.Value > 100 Then LK4HighRange.Value = 100
            If LK4HighRange.Value < -30 Then LK4HighRange.Value = -30

            LK4LowRange.Minimum = -30
            LK4HighRange.Minimum = -30
            LK4LowRange.Maximum = 100
            LK4HighRange.Maximum = 100

        End If

        ' The combos are filled after the limits are set, and the limits were chosen from the
        ' stored source, not from these combos. A stored index must be -1 or a valid item index,
        ' or the ComboBox assignment throws.
        Lk1Source.SelectedIndex = Globals.DATA_VALNOTRA160.CH2_Source(0)
        Lk2Source.SelectedIndex = Globals.DATA_VALNOTRA160.CH2_Source(1)
        Lk3Source.SelectedIndex = Globals.DATA_VALNOTRA160.CH2_Source(2)
        Lk4Source.SelectedIndex = Globals.DATA_VALNOTRA160.CH2_Source(3)

        ' Format rounds each value to one decimal as a string, and the assignment converts it
        ' back. For example, 12.345 shows as 12.3, and that rounded value is what a later save
        ' writes back. Range values must already fit the limits set above, because they are not
        ' clamped again here.
        LK1LowRange.Value = Format(Globals.DATA_VALNOTRA160.CH2_low_Range(0), "0.0")
        LK1HighRange.Value = Format(Globals.DATA_VALNOTRA160.CH2_High_Range(0), "0.0")
        ' LK1's low signal control is named SignalLow, with no LK1 prefix. No limits are set on
        ' any signal or error control in this method.
        SignalLow.Value = Format(Globals.DATA_VALNOTRA160.CH2_low_Signal(0), "0.0")
        LK1Signalhigh.Value = Format(Globals.DATA_VALNOTRA160.CH2_High_Signal(0), "0.0")
        LK1ErrorSignal.Value = Format(Globals.DATA_VALNOTRA160.CH2_Error_Signal(0), "0.0")

        LK2LowRange.Value = Format(Globals.DATA_VALNOTRA160.CH2_low_Range(1), "0.0")
        LK2HighRange.Value = Format(Globals.DATA_VALNOTRA160.CH2_High_Range(1), "0.0")
        LK2SignalLow.Value = Format(Globals.DATA_VALNOTRA160.CH2_low_Signal(1), "0.0")
        LK2Signalhigh.Value = Format(Globals.DATA_VALNOTRA160.CH2_High_Signal(1), "0.0")
        LK2ErrorSignal.Value = Format(Globals.DATA_VALNOTRA160.CH2_Error_Signal(1), "0.0")

        LK3LowRange.Value = Format(Globals.DATA_VALNOTRA160.CH2_low_Range(2), "0.0")
        LK3HighRange.Value = Format(Globals.DATA_VALNOTRA160.CH2_High_Range(2), "0.0")
        LK3SignalLow.Value = Format(Globals.DATA_VALNOTRA160.CH2_low_Signal(2), "0.0")
        LK3Signalhigh.Value = Format(Globals.DATA_VALNOTRA160.CH2_High_Signal(2), "0.0")
        LK3ErrorSignal.Value = Format(Globals.DATA_VALNOTRA160.CH2_Error_Signal(2), "0.0")

        LK4LowRange.Value = Format(Globals.DATA_VALNOTRA160.CH2_low_Range(3), "0.0")
        LK4HighRange.Value = Format(Globals.DATA_VALNOTRA160.CH2_High_Range(3), "0.0")
        LK4SignalLow.Value = Format(Globals.DATA_VALNOTRA160.CH2_low_Signal(3), "0.0")
        LK4Signalhigh.Value = Format(Globals.DATA_VALNOTRA160.CH2_High_Signal(3), "0.0")
        LK4ErrorSignal.Value = Format(Globals.DATA_VALNOTRA160.CH2_Error_Signal(3), "0.0")

        '-----------------------------------------------------------------

        CH1OutputSelect.SelectedIndex = Globals.DATA_VALNOTRA160.CH1_Source(0)

        ' The CH1 span was fixed above from CH1_Source(0), the same value that selects
        ' CH1OutputSelect's item.
        Ch1Lowrange.Value = Format(Globals.DATA_VALNOTRA160.CH1_low_Range(0), "0.0")
        Ch1HighRange.Value = Format(Globals.DATA_VALNOTRA160.CH1_High_Range(0), "0.0")
        ' The CH1 signal span is always shown as 0 to 10, and the stored CH1_low_Signal and
        ' CH1_High_Signal are not read.
        CH1SignalLow.Value = Format(0, "0.0")
        CH1highSignal.Value = Format(10, "0.0")
        Ch1ErrorSignal.Value = Format(Globals.DATA_VALNOTRA160.CH1_Error_Signal(0), "0.0")

        '---------------------------tag number--------------------

        txtTagNumber1.Text = Globals.DATA_VALNOTRA160.Tag

        ' Only slots 0 and 2 of input_config_floats are shown. Slot 1 is neither loaded nor saved
        ' in this file.
        HumidityOffset.Value = Format(Globals.DATA_VALNOTRA160.input_config_floats(0), "0.0")
        TemperatureOffset.Value = Format(Globals.DATA_VALNOTRA160.input_config_floats(2), "0.0")

    End Sub

    ''' <summary>
    ''' Writes the control values back to Globals.DATA_VALNOTRA160. Ranges are not checked again here and
    ''' rely on the Minimum and Maximum set in ConfigToEditor. A range's low value is not checked
    ''' against its high value.
    ''' </summary>
    Public Sub EditorToConfig()

        ' SelectedIndex is stored as is, so -1 is written if a combo has no selection.
        Globals.DATA_VALNOTRA160.CH2_Source(0) = Lk1Source.SelectedIndex
        Globals.DATA_VALNOTRA160.CH2_Source(1) = Lk2Source.SelectedIndex
        Globals.DATA_VALNOTRA160.CH2_Source(2) = Lk3Source.SelectedIndex
        Globals.DATA_VALNOTRA160.CH2_Source(3) = Lk4Source.SelectedIndex

        'LK1
        Globals.DATA_VALNOTRA160.CH2_low_Range(0) = LK1LowRange.Value
        ' Each LK row writes back to the same slot index it was loaded from, so a load followed by
        ' a save keeps rows aligned. Values come back at the one-decimal precision they were
        ' loaded with, unless the user edited them.
        Globals.DATA_VALNOTRA160.CH2_High_Range(0) = LK1HighRange.Value
        ' SignalLow feeds CH2_low_Signal(0), the same pairing used when loading.
        Globals.DATA_VALNOTRA160.CH2_low_Signal(0) = SignalLow.Value
        Globals.DATA_VALNOTRA160.CH2_High_Signal(0) = LK1Signalhigh.Value
        Globals.DATA_VALNOTRA160.CH2_Error_Signal(0) = LK1ErrorSignal.Value

        'LK2
        Globals.DATA_VALNOTRA160.CH2_low_Range(1) = LK2LowRange.Value
        ' LK2 saves to index 1.
        Globals.DATA_VALNOTRA160.CH2_High_Range(1) = LK2HighRange.Value
        Globals.DATA_VALNOTRA160.CH2_low_Signal(1) = LK2SignalLow.Value
        Globals.DATA_VALNOTRA160.CH2_High_Signal(1) = LK2Signalhigh.Value
        Globals.DATA_VALNOTRA160.CH2_Error_Signal(1) = LK2ErrorSignal.Value

        'LK3
        Globals.DATA_VALNOTRA160.CH2_low_Range(2) = LK3LowRange.Value
        ' LK3 saves to index 2.
        Globals.DATA_VALNOTRA160.CH2_High_Range(2) = LK3HighRange.Value
        Globals.DATA_VALNOTRA160.CH2_low_Signal(2) = LK3SignalLow.Value
        Globals.DATA_VALNOTRA160.CH2_High_Signal(2) = LK3Signalhigh.Value
        Globals.DATA_VALNOTRA160.CH2_Error_Signal(2) = LK3ErrorSignal.Value

        'LK4
        Globals.DATA_VALNOTRA160.CH2_low_Range(3) = LK4LowRange.Value
        ' LK4 saves to index 3.
        Globals.DATA_VALNOTRA160.CH2_High_Range(3) = LK4HighRange.Value
        Globals.DATA_VALNOTRA160.CH2_low_Signal(3) = LK4SignalLow.Value
        Globals.DATA_VALNOTRA160.CH2_High_Signal(3) = LK4Signalhigh.Value
        Globals.DATA_VALNOTRA160.CH2_Error_Signal(3) = LK4ErrorSignal.Value

        '------------------------------------------------------------------------------------------------------------------

        Globals.DATA_VALNOTRA160.CH1_Source(0) = CH1OutputSelect.SelectedIndex

        'Channle1
        Globals.DATA_VALNOTRA160.CH1_low_Range(0) = Ch1Lowrange.Value
        ' A low value above its high value is accepted and stored as entered. For example, low 80
        ' and high 20 is saved unchanged.
        Globals.DATA_VALNOTRA160.CH1_High_Range(0) = Ch1HighRange.Value
        ' These constants match the fixed 0 and 10 shown by ConfigToEditor, and they overwrite any
        ' other span stored in the record.
        Globals.DATA_VALNOTRA160.CH1_low_Signal(0) = 0
        Globals.DATA_VALNOTRA160.CH1_High_Signal(0) = 10
        Globals.DATA_VALNOTRA160.CH1_Error_Signal(0) = Ch1ErrorSignal.Value

        '--------------------humidty/temperature-----------------
        Globals.DATA_VALNOTRA160.input_config_floats(0) = HumidityOffset.Value
        ' Slot 1 of input_config_floats keeps whatever the record already held.
        Globals.DATA_VALNOTRA160.input_config_floats(2) = TemperatureOffset.Value

        ' All four CH1_signal entries are reset to 0 on every save, whatever they held before. No
        ' control in this file reads or shows them.
        Globals.DATA_VALNOTRA160.CH1_signal(0) = 0
        Globals.DATA_VALNOTRA160.CH1_signal(1) = 0
        Globals.DATA_VALNOTRA160.CH1_signal(2) = 0
        Globals.DATA_VALNOTRA160.CH1_signal(3) = 0

        ' CH2_signal is cleared the same way, indices 0 to 3, matching the four LK rows.
        Globals.DATA_VALNOTRA160.CH2_signal(0) = 0
        Globals.DATA_VALNOTRA160.CH2_signal(1) = 0
        Globals.DATA_VALNOTRA160.CH2_signal(2) = 0
        Globals.DATA_VALNOTRA160.CH2_signal(3) = 0



        '----------------------------------------Tag number------------
        Globals.DATA_VALNOTRA160.Tag = txtTagNumber1.Text

    End Sub


End Class
