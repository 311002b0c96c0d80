' Keeps seven numeric range boxes in ascending order, copies edits from the form's combo boxes,
' check boxes and text boxes into the shared DM600_config arrays, checks entries in the profile
' grid, and sends two device requests over dserial. InputRangedValuesFromSensor fills the range
' boxes from DM600_config and sets their precision. After that, each range box edit runs
' SortRangedValues, which reorders all seven boxes, refreshes the copy labels and moves focus to
' the value just edited. Most handlers test the shared loading flag first, so while loading is
' True, filling the controls writes nothing back into DM600_config and triggers no re-sort. Three
' handlers show ToolStripWarning when a setting changes. The calibration and coordinate buttons
' show a wait cursor and restore it on both the success path and the error path.
Option Explicit On
Partial Public Class DM650VI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies entries 0 to 6 of DM600_config.display_message_float into the seven range boxes, then
    ''' gives all seven the same decimal places. Each value must lie within its box's Minimum and
    ''' Maximum, or the NumericUpDown throws. Unless loading is True, each value that changes fires
    ''' that box's ValueChanged handler, and so runs SortRangedValues.
    ''' </summary>
    Public Sub InputRangedValuesFromSensor()

        ' i becomes the decimal-place count. When int(14) is 0, i is 1; for any other value, i is
        ' one less. For example, int(14)=3 gives 2 places and int(14)=1 gives 0 places.
        Dim i As Integer
        If DM600_config.int(14) = 0 Then
            i = 1
        Else
            i = DM600_config.int(14) - 1
        End If

        For j = 1 To 8
            NumericUpDownRange1.Value = DM600_config.display_message_float(0)
            NumericUpDownRange2.Value = DM600_config.display_message_float(1)
            NumericUpDownRange3.Value = DM600_config.display_message_float(2)
            NumericUpDownRange4.Value = DM600_config.display_message_float(3)
            NumericUpDownRange5.Value = DM600_config.display_message_float(4)
            NumericUpDownRange6.Value = DM600_config.display_message_float(5)
            NumericUpDownRange7.Value = DM600_config.display_message_float(6)
        Next

        ' All seven boxes take the same precision, so the range scale shows one consistent format.
        NumericUpDownRange1.DecimalPlaces = i
        NumericUpDownRange2.DecimalPlaces = i
        NumericUpDownRange3.DecimalPlaces = i
        NumericUpDownRange4.DecimalPlaces = i
        NumericUpDownRange5.DecimalPlaces = i
        NumericUpDownRange6.DecimalPlaces = i
        NumericUpDownRange7.DecimalPlaces = i

    End Sub

    ''' <summary>
    ''' Reorders the seven range boxes into ascending order, refreshes the seven copy labels, and
    ''' puts focus back on the value the user just changed. ComboSelection is the 1-based position
    ''' of the box that raised the change. Example: the boxes hold 10, 20, 30, 40, 50, 60, 70 and
    ''' box 2 is edited to 45. The boxes become 10, 30, 40, 45, 50, 60, 70, and box 4 receives focus
    ''' because it now holds 45.
    ''' </summary>
    Public Sub SortRangedValues(ByVal ComboSelection As Integer)

        ' For a Decimal, Nothing is 0. A ComboSelection outside 1 to 7 therefore leaves 0 here,
        ' and focus later goes to the first box that holds 0, if any box does.
        Dim Modifythisvalue As Decimal = Nothing
        If ComboSelection = 1 Then
            Modifythisvalue = NumericUpDownRange1.Value
        ElseIf ComboSelection = 2 Then
            Modifythisvalue = NumericUpDownRange2.Value
        ElseIf ComboSelection = 3 Then
            Modifythisvalue = NumericUpDownRange3.Value
        ElseIf ComboSelection = 4 Then
            Modifythisvalue = NumericUpDownRange4.Value
        ElseIf ComboSelection = 5 Then
            Modifythisvalue = NumericUpDownRange5.Value
        ElseIf ComboSelection = 6 Then
            Modifythisvalue = NumericUpDownRange6.Value
        ElseIf ComboSelection = 7 Then
            Modifythisvalue = NumericUpDownRange7.Value
        End If

        ' All seven values are read before any box is written back. Writing back changes the
        ' boxes, so they cannot be read part-way through the write.
        Dim Value1 As Decimal = NumericUpDownRange1.Value
        Dim Value2 As Decimal = NumericUpDownRange2.Value
        Dim Value3 As Decimal = NumericUpDownRange3.Value
        Dim Value4 As Decimal = NumericUpDownRange4.Value
        Dim Value5 As Decimal = NumericUpDownRange5.Value
        Dim Value6 As Decimal = NumericUpDownRange6.Value
        Dim Value7 As Decimal = NumericUpDownRange7.Value

        Dim myArr2(6) As Decimal
        myArr2(0) = Value1
        myArr2(1) = Value2
        myArr2(2) = Value3
        myArr2(3) = Value4
        myArr2(4) = Value5
        myArr2(5) = Value6
        myArr2(6) = Value7

        ' sortedArr and myArr2 are the same array. Array.Sort reorders it in place, ascending, and
        ' keeps equal values, so duplicates stay as separate entries.
        Dim sortedArr() As Decimal = myArr2
        Array.Sort(sortedArr)

        ' The write runs from the lowest box up. An assignment that changes a box's value raises
        ' that box's ValueChanged handler, which re-enters this method unless loading is True.
        NumericUpDownRange1.Value = sortedArr(0)
        NumericUpDownRange2.Value = sortedArr(1)
        NumericUpDownRange3.Value = sortedArr(2)
        NumericUpDownRange4.Value = sortedArr(3)
        NumericUpDownRange5.Value = sortedArr(4)
        NumericUpDownRange6.Value = sortedArr(5)
        NumericUpDownRange7.Value = sortedArr(6)

        ' DM600_config.int(10) selects a custom format: 0 to 4 give that many decimals, and any
        ' other value, including a negative one, gives five decimals.
        Dim Hold_Back_Format As String
        If DM600_config.int(10) = 0 Then
            Hold_Back_Format = "###0"
        ElseIf DM600_config.int(10) = 1 Then
            Hold_Back_Format = "###0.0"
        ElseIf DM600_config.int(10) = 2 Then
            Hold_Back_Format = "###0.00"
        ElseIf DM600_config.int(10) = 3 Then
            Hold_Back_Format = "###0.000"
        ElseIf DM600_config.int(10) = 4 Then
            Hold_Back_Format = "###0.0000"
        Else
            Hold_Back_Format = "###0.00000"
        End If

        ' intTempDecPlace from 1 to 5 picks the standard "N" format with that many decimals, and
        ' any other value gives "N0". "N" rounds and adds culture-specific group separators. For
        ' example, 1234.567 with intTempDecPlace = 2 shows as "1,234.57" under an en-US culture.
        If intTempDecPlace = 1 Then
            LabelCopyRange0.Text = NumericUpDownRange1.Value.ToString("N1")
            LabelCopyRange1.Text = NumericUpDownRange2.Value.ToString("N1")
            LabelCopyRange2.Text = NumericUpDownRange3.Value.ToString("N1")
            LabelCopyRange3.Text = NumericUpDownRange4.Value.ToString("N1")
            LabelCopyRange4.Text = NumericUpDownRange5.Value.ToString("N1")
            LabelCopyRange5.Text = NumericUpDownRange6.Value.ToString("N1")
            LabelCopyRange6.Text = NumericUpDownRange7.Value.ToString("N1")
        ElseIf intTempDecPlace = 2 Then
            LabelCopyRange0.Text = NumericUpDownRange1.Value.ToString("N2")
            LabelCopyRange1.Text = NumericUpDownRange2.Value.ToString("N2")
            LabelCopyRange2.Text = NumericUpDownRange3.Value.ToString("N2")
            LabelCopyRange3.Text = NumericUpDownRange4.Value.ToString("N2")
            LabelCopyRange4.Text = NumericUpDownRange5.Value.ToString("N2")
            LabelCopyRange5.Text = NumericUpDownRange6.Value.ToString("N2")
            LabelCopyRange6.Text = NumericUpDownRange7.Value.ToString("N2")
        ElseIf intTempDecPlace = 3 Then
            LabelCopyRange0.Text = NumericUpDownRange1.Value.ToString("N3")
            LabelCopyRange1.Text = NumericUpDownRange2.Value.ToString("N3")
            LabelCopyRange2.Text = NumericUpDownRange3.Value.ToString("N3")
            LabelCopyRange3.Text = NumericUpDownRange4.Value.ToString("N3")
            LabelCopyRange4.Text = NumericUpDownRange5.Value.ToString("N3")
            LabelCopyRange5.Text = NumericUpDownRange6.Value.ToString("N3")
            LabelCopyRange6.Text = NumericUpDownRange7.Value.ToString("N3")
        ElseIf intTempDecPlace = 4 Then
            LabelCopyRange0.Text = NumericUpDownRange1.Value.ToString("N4")
            LabelCopyRange1.Text = NumericUpDownRange2.Value.ToString("N4")
            LabelCopyRange2.Text = NumericUpDownRange3.Value.ToString("N4")
            LabelCopyRange3.Text = NumericUpDownRange4.Value.ToString("N4")
            LabelCopyRange4.Text = NumericUpDownRange5.Value.ToString("N4")
            LabelCopyRange5.Text = NumericUpDownRange6.Value.ToString("N4")
            LabelCopyRange6.Text = NumericUpDownRange7.Value.ToString("N4")
        ElseIf intTempDecPlace = 5 Then
            LabelCopyRange0.Text = NumericUpDownRange1.Value.ToString("N5")
            LabelCopyRange1.Text = NumericUpDownRange2.Value.ToString("N5")
            LabelCopyRange2.Text = NumericUpDownRange3.Value.ToString("N5")
            LabelCopyRange3.Text = NumericUpDownRange4.Value.ToString("N5")
            LabelCopyRange4.Text = NumericUpDownRange5.Value.ToString("N5")
            LabelCopyRange5.Text = NumericUpDownRange6.Value.ToString("N5")
            LabelCopyRange6.Text = NumericUpDownRange7.Value.ToString("N5")
        Else
            LabelCopyRange0.Text = NumericUpDownRange1.Value.ToString("N0")
            LabelCopyRange1.Text = NumericUpDownRange2.Value.ToString("N0")
            LabelCopyRange2.Text = NumericUpDownRange3.Value.ToString("N0")
            LabelCopyRange3.Text = NumericUpDownRange4.Value.ToString("N0")
            LabelCopyRange4.Text = NumericUpDownRange5.Value.ToString("N0")
            LabelCopyRange5.Text = NumericUpDownRange6.Value.ToString("N0")
            LabelCopyRange6.Text = NumericUpDownRange7.Value.ToString("N0")
        End If

        ' Focus goes to the first box, counting up from box 1, whose value equals the edited
        ' value. When duplicates exist, the lowest such box gets focus, which may not be the box
        ' the user typed in.
        If NumericUpDownRange1.Value = Modifythisvalue Then
            NumericUpDownRange1.Select()
        ElseIf NumericUpDownRange2.Value = Modifythisvalue Then
            NumericUpDownRange2.Select()
        ElseIf NumericUpDownRange3.Value = Modifythisvalue Then
            NumericUpDownRange3.Select()
        ElseIf NumericUpDownRange4.Value = Modifythisvalue Then
            NumericUpDownRange4.Select()
        ElseIf NumericUpDownRange5.Value = Modifythisvalue Then
            NumericUpDownRange5.Select()
        ElseIf NumericUpDownRange6.Value = Modifythisvalue Then
            NumericUpDownRange6.Select()
        ElseIf NumericUpDownRange7.Value = Modifythisvalue Then
            NumericUpDownRange7.Select()
        End If

    End Sub

    ''' <summary>
    ''' Each range handler passes its own position, 1 to 7, so the sort can locate the edited value
    ''' afterwards. When loading is True, the handler skips the sort so the boxes can be filled
    ''' without reordering.
    ''' </summary>
    Private Sub NumericUpDownRange1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownRange1.ValueChanged
        If loading = False Then
            Call SortRangedValues(1)
        End If
    End Sub

    Private Sub NumericUpDownRange2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownRange2.ValueChanged
        If loading = False Then
            Call SortRangedValues(2)
        End If
    End Sub
    Private Sub NumericUpDownRange3_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownRange3.ValueChanged
        If loading = False Then
            Call SortRangedValues(3)
        End If
    End Sub
    Private Sub NumericUpDownRange4_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownRange4.ValueChanged
        If loading = False Then
            Call SortRangedValues(4)
        End If
    End Sub

    Private Sub NumericUpDownRange5_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownRange5.ValueChanged
        If loading = False Then
            Call SortRangedValues(5)
        End If
    End Sub
    Private Sub NumericUpDownRange6_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownRange6.ValueChanged
        If loading = False Then
            Call SortRangedValues(6)
        End If
    End Sub
    Private Sub NumericUpDownRange7_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownRange7.ValueChanged
        If loading = False Then
            Call SortRangedValues(7)
        End If
    End Sub

    ''' <summary>
    ''' The selection setting is set to True before the wizard opens. Each click creates and shows a
    ''' new, non-modal wizard instance.
    ''' </summary>
    Private Sub ButtonConDiagram_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonConDiagram.Click
        My.Settings.DM650VIConnectionDiagramSelection = True
        Dim DM650ConForm As New DM650ConnectionWizard
        DM650ConForm.Show()
    End Sub

    ''' <summary>
    ''' Sends a self-calibration request with the fixed arguments 3 and 1, then runs
    ''' ToolStripButton1_Click. Timer1 is disabled for the whole sequence and re-enabled on both
    ''' exit paths, so the timer cannot run during the request.
    ''' </summary>
    Private Sub ButtonCal_20V_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal_20V.Click
        On Error GoTo Abort
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        ' A 100 ms pause runs after the timer stops and before the device command is sent.
        Sleep(100)
        ' A non-OK status only shows a message. Execution still continues to
        ' ToolStripButton1_Click below.
        Dim ftStatus As FT_ERRORS = Command_SMART_DISPLAY_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 3, 1)
        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox(" Cal 20V did not work due to communication error")
        Else
        End If

        ' Runs after every request that returns without a runtime error, whether the status was OK
        ' or not. The sender argument is 1 and the event args are Nothing.
        ToolStripButton1_Click(1, Nothing)
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
' Any runtime error from the command or from ToolStripButton1_Click lands here. The handler shows
' a message without a status and restores the timer and cursor, so the form is not left with
' Timer1 stopped.
Abort:  MsgBox(" Cal 20V did not work")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
    End Sub

    ''' <summary>
    ''' The selected index is stored directly in int(11), so the combo's item order must match the
    ''' values the configuration expects.
    ''' </summary>
    Private Sub cboDisplayUpdate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDisplayUpdate.SelectedIndexChanged
        If loading = True Then Exit Sub
        DM600_config.int(11) = cboDisplayUpdate.SelectedIndex
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' A click on any cell content marks the settings as changed. This handler does not test
    ''' loading.
    ''' </summary>
    Private Sub DataGridProfile_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridProfile.CellContentClick
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' Checks each edited cell before the grid commits it. Column 0 holds the signal value and
    ''' column 1 the process value, and other columns pass unchecked. Setting e.Cancel keeps the
    ''' user in the cell. The cell is also given a replacement value: 0 for non-numeric text, or a
    ''' limit for an out-of-range number.
    ''' </summary>
    Private Sub DataGridProfile_CellValidating(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DataGridProfile.CellValidating
        Dim current_row As Integer
        Dim min_value, max_value As Decimal
        Dim CellLocation As System.Drawing.Point
        'This routine checks that the values entered by the user are within MIN MAX limits.
        If loading = True Then Exit Sub

        If e.ColumnIndex = 0 Then   ' its signal value

            ' Get the edited row and column index from the CurrentCellAddress
            CellLocation = DataGridProfile.CurrentCellAddress
            current_row = CellLocation.Y

            ' IsNumeric runs first, so the comparisons with numbers that follow can convert
            ' FormattedValue without failing.
            If Not IsNumeric(e.FormattedValue) Then  ' Not numeric   
                e.Cancel = True
                MessageBox.Show("Signal value must be a numeric value.")
                DataGridProfile.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = CDbl(0)
                Exit Sub
            Else

                DataGridProfile.Rows(e.RowIndex).ErrorText = Nothing
            End If

            ' The accepted band is fixed at -55.0 to 55.0. For example, an entry of 60 is
            ' rejected, but 55 passes.
            If e.FormattedValue > 55.0 Or e.FormattedValue < -55.0 Then  ' not a valid number
                e.Cancel = True
                MessageBox.Show("Value must be between " & Format(55.0, "###0.0") & " to " & Format(-55.0, "###0.0"))
                ' The value written after a rejection comes from signal_max or signal_min, not
                ' from the ±55 bounds tested above. A value above 55 takes signal_max, and one
                ' below -55 takes signal_min.
                If e.FormattedValue > signal_max Then
                    DataGridProfile.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = signal_max
                Else
                    DataGridProfile.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = signal_min
                End If
                Exit Sub
            Else

                DataGridProfile.Rows(e.RowIndex).ErrorText = Nothing
            End If

        End If

        ' Process values use the same numeric test, followed by a range check against the display
        ' span.
        If e.ColumnIndex = 1 Then   ' its process value

            If Not IsNumeric(e.FormattedValue) Then  ' Not numeric   
                e.Cancel = True
                MessageBox.Show("Signal value must be a numeric value.")
                DataGridProfile.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = CDbl(0)
                Exit Sub
            Else

                DataGridProfile.Rows(e.RowIndex).ErrorText = Nothing
            End If
            ' The span is normalised so that an inverted display range still gives a valid band.
            ' For example, display_min = 100 and display_max = 0 yield min_value 0 and max_value
            ' 100. When the two are equal, only that exact value passes.
            If display_max > display_min Then
                min_value = display_min
                max_value = display_max
            Else
                min_value = display_max
                max_value = display_min
            End If

            ' A value outside the span is rejected and snapped to the nearer end. With the span 0
            ' to 100, an entry of 150 becomes 100 and an entry of -5 becomes 0.
            If e.FormattedValue > max_value Or e.FormattedValue < min_value Then  ' not a valid number
                e.Cancel = True
                MessageBox.Show("Values must be withing  process range of " & Format(min_value, "###0.0") & " to " & Format(max_value, "###0.0"))
                If e.FormattedValue > max_value Then
                    DataGridProfile.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = max_value
                Else
                    DataGridProfile.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = min_value
                End If
                Exit Sub
            Else

                DataGridProfile.Rows(e.RowIndex).ErrorText = Nothing
            End If

        End If

    End Sub

    ''' <summary>
    ''' The selected index goes into int(13). A cleared selection, index -1, is stored as -1.
    ''' </summary>
    Private Sub cbo_I_phone_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_I_phone.SelectedIndexChanged
        If loading = False Then
            DM600_config.int(13) = cbo_I_phone.SelectedIndex
        End If
    End Sub

    ''' <summary>
    ''' Each A message combo writes its index into the matching slot 0 to 7 of display_messageA_on.
    ''' The position in the control name is the array index.
    ''' </summary>
    Private Sub ComboBoxMsgA0_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMsgA0.SelectedIndexChanged
        If loading = False Then
            DM600_config.display_messageA_on(0) = ComboBoxMsgA0.SelectedIndex
        End If
    End Sub

    Private Sub ComboBoxMsgA1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMsgA1.SelectedIndexChanged
        If loading = False Then
            DM600_config.display_messageA_on(1) = ComboBoxMsgA1.SelectedIndex
        End If
    End Sub
    Private Sub ComboBoxMsgA2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMsgA2.SelectedIndexChanged
        If loading = False Then
            DM600_config.display_messageA_on(2) = ComboBoxMsgA2.SelectedIndex
        End If
    End Sub
    Private Sub ComboBoxMsgA3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMsgA3.SelectedIndexChanged
        If loading = False Then
            DM600_config.display_messageA_on(3) = ComboBoxMsgA3.SelectedIndex
        End If
    End Sub
    Private Sub ComboBoxMsgA4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMsgA4.SelectedIndexChanged
        If loading = False Then
            DM600_config.display_messageA_on(4) = ComboBoxMsgA4.SelectedIndex
        End If
    End Sub
    Private Sub ComboBoxMsgA5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMsgA5.SelectedIndexChanged
        If loading = False Then
            DM600_config.display_messageA_on(5) = ComboBoxMsgA5.SelectedIndex
        End If
    End Sub
    Private Sub ComboBoxMsgA6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMsgA6.SelectedIndexChanged
        If loading = False Then
            DM600_config.display_messageA_on(6) = ComboBoxMsgA6.SelectedIndex
        End If
    End Sub
    Private Sub ComboBoxMsgA7_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMsgA7.SelectedIndexChanged
        If loading = False Then
            DM600_config.display_messageA_on(7) = ComboBoxMsgA7.SelectedIndex
        End If
    End Sub

    ''' <summary>
    ''' The B combos follow the same pattern as the A combos, writing slots 0 to 7 of
    ''' display_messageB_on.
    ''' </summary>
    Private Sub ComboBoxMsgB0_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMsgB0.SelectedIndexChanged
        If loading = False Then
            DM600_config.display_messageB_on(0) = ComboBoxMsgB0.SelectedIndex
        End If
    End Sub

    Private Sub ComboBoxMsgB1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMsgB1.SelectedIndexChanged
        If loading = False Then
            DM600_config.display_messageB_on(1) = ComboBoxMsgB1.SelectedIndex
        End If
    End Sub
    Private Sub ComboBoxMsgB2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMsgB2.SelectedIndexChanged
        If loading = False Then
            DM600_config.display_messageB_on(2) = ComboBoxMsgB2.SelectedIndex
        End If
    End Sub
    Private Sub ComboBoxMsgB3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMsgB3.SelectedIndexChanged
        If loading = False Then
            DM600_config.display_messageB_on(3) = ComboBoxMsgB3.SelectedIndex
        End If
    End Sub
    Private Sub ComboBoxMsgB4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMsgB4.SelectedIndexChanged
        If loading = False Then
            DM600_config.display_messageB_on(4) = ComboBoxMsgB4.SelectedIndex
        End If
    End Sub
    Private Sub ComboBoxMsgB5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMsgB5.SelectedIndexChanged
        If loading = False Then
            DM600_config.display_messageB_on(5) = ComboBoxMsgB5.SelectedIndex
        End If
    End Sub
    Private Sub ComboBoxMsgB6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMsgB6.SelectedIndexChanged
        If loading = False Then
            DM600_config.display_messageB_on(6) = ComboBoxMsgB6.SelectedIndex
        End If
    End Sub
    Private Sub ComboBoxMsgB7_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMsgB7.SelectedIndexChanged
        If loading = False Then
            DM600_config.display_messageB_on(7) = ComboBoxMsgB7.SelectedIndex
        End If
    End Sub

    ''' <summary>
    ''' CheckState is stored as its enum value: 0 for unchecked, 1 for checked, and 2 for
    ''' indeterminate.
    ''' </summary>
    Private Sub CheckBoxAlert0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxAlert0.CheckedChanged
        If loading = False Then
            DM600_config.display_alert(0) = CheckBoxAlert0.CheckState
        End If
    End Sub

    Private Sub CheckBoxAlert1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxAlert1.CheckedChanged
        If loading = False Then
            DM600_config.display_alert(1) = CheckBoxAlert1.CheckState
        End If
    End Sub

    Private Sub CheckBoxAlert2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxAlert2.CheckedChanged
        If loading = False Then
            DM600_config.display_alert(2) = CheckBoxAlert2.CheckState
        End If
    End Sub
    Private Sub CheckBoxAlert3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxAlert3.CheckedChanged
        If loading = False Then
            DM600_config.display_alert(3) = CheckBoxAlert3.CheckState
        End If
    End Sub
    Private Sub CheckBoxAlert4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxAlert4.CheckedChanged
        If loading = False Then
            DM600_config.display_alert(4) = CheckBoxAlert4.CheckState
        End If
    End Sub
    Private Sub CheckBoxAlert5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxAlert5.CheckedChanged
        If loading = False Then
            DM600_config.display_alert(5) = CheckBoxAlert5.CheckState
        End If
    End Sub
    Private Sub CheckBoxAlert6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxAlert6.CheckedChanged
        If loading = False Then
            DM600_config.display_alert(6) = CheckBoxAlert6.CheckState
        End If
    End Sub
    Private Sub CheckBoxAlert7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxAlert7.CheckedChanged
        If loading = False Then
            DM600_config.display_alert(7) = CheckBoxAlert7.CheckState
        End If
    End Sub

    ''' <summary>
    ''' Each message text is padded on the right with spaces to 33 characters. For example, "Hi"
    ''' becomes "Hi" followed by 31 spaces. PadRight does not shorten text that is already longer
    ''' than 33 characters.
    ''' </summary>
    Private Sub TextBoxmessage0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxmessage0.TextChanged
        If loading = False Then
            DM600_config.display_message(0) = TextBoxmessage0.Text.PadRight(33, " "c)
        End If
    End Sub
    Private Sub TextBoxmessage1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxmessage1.TextChanged
        If loading = False Then
            DM600_config.display_message(1) = TextBoxmessage1.Text.PadRight(33, " "c)
        End If
    End Sub
    Private Sub TextBoxmessage2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxmessage2.TextChanged
        If loading = False Then
            DM600_config.display_message(2) = TextBoxmessage2.Text.PadRight(33, " "c)
        End If
    End Sub
    Private Sub TextBoxmessage3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxmessage3.TextChanged
        If loading = False Then
            DM600_config.display_message(3) = TextBoxmessage3.Text.PadRight(33, " "c)
        End If
    End Sub
    Private Sub TextBoxmessage4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxmessage4.TextChanged
        If loading = False Then
            DM600_config.display_message(4) = TextBoxmessage4.Text.PadRight(33, " "c)
        End If
    End Sub
    Private Sub TextBoxmessage5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxmessage5.TextChanged
        If loading = False Then
            DM600_config.display_message(5) = TextBoxmessage5.Text.PadRight(33, " "c)
        End If
    End Sub
    Private Sub TextBoxmessage6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxmessage6.TextChanged
        If loading = False Then
            DM600_config.display_message(6) = TextBoxmessage6.Text.PadRight(33, " "c)
        End If
    End Sub

    ''' <summary>
    ''' The "on" combo fills slot 0 of relay_message_on_A.
    ''' </summary>
    Private Sub ComboBoxrelaymessage_on_A_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxrelaymessage_on_A.SelectedIndexChanged
        If loading = False Then
            DM600_config.relay_message_on_A(0) = ComboBoxrelaymessage_on_A.SelectedIndex
        End If
    End Sub

    ''' <summary>
    ''' The "off" combo fills slot 1 of the same relay_message_on_A array, not a separate "off"
    ''' array.
    ''' </summary>
    Private Sub ComboBoxrelaymessage_off_A_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxrelaymessage_off_A.SelectedIndexChanged
        If loading = False Then
            DM600_config.relay_message_on_A(1) = ComboBoxrelaymessage_off_A.SelectedIndex
        End If
    End Sub

    ''' <summary>
    ''' The check state is stored as 1 when checked and 0 when unchecked, in int(9).
    ''' </summary>
    Private Sub AlertMessageCheckBox_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlertMessageCheckBox.CheckedChanged
        If loading = False Then
            If AlertMessageCheckBox.Checked = True Then
                DM600_config.int(9) = 1
            Else
                DM600_config.int(9) = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' The relay title is stored exactly as typed, with no padding and no Clean_string, unlike
    ''' PV_Units.
    ''' </summary>
    Private Sub Relay_title_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Relay_title.TextChanged
        If loading = False Then
            DM600_config.relay_A_title = Relay_title.Text
        End If
    End Sub

    ''' <summary>
    ''' Maps combo positions to stored codes: 0 to 0, 1 to 7, 2 to 3, 3 to 1. Any other index,
    ''' including -1, leaves int(12) as it was, but the warning is still shown.
    ''' </summary>
    Private Sub ComboBoxNullDigits_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxNullDigits.SelectedIndexChanged
        If loading = False Then
            If ComboBoxNullDigits.SelectedIndex = 0 Then
                DM600_config.int(12) = 0
            ElseIf ComboBoxNullDigits.SelectedIndex = 1 Then
                DM600_config.int(12) = 7
            ElseIf ComboBoxNullDigits.SelectedIndex = 2 Then
                DM600_config.int(12) = 3
            ElseIf ComboBoxNullDigits.SelectedIndex = 3 Then
                DM600_config.int(12) = 1
            End If
            ' The warning shows only when the selection changes outside a load.
            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Trimming here changes Text whenever spaces surround it. That change raises TextChanged, so
    ''' the trimmed text is pushed into the configuration as well.
    ''' </summary>
    Private Sub PV_Units_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PV_Units.GotFocus
        If loading = False Then
            PV_Units.Text = PV_Units.Text.Trim
        End If
    End Sub

    ''' <summary>
    ''' One edit updates four targets. relay_b_title receives the Clean_string result, while the
    ''' manifest unit string and both labels receive the raw text.
    ''' </summary>
    Private Sub PV_Units_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PV_Units.TextChanged
        If loading = False Then
            DM600_config.relay_b_title = Clean_string(PV_Units.Text)
            smart_display_tag_manifest.log_unit_string = PV_Units.Text
            LabelRangeHeader.Text = "Range :- " & PV_Units.Text
            lblOut1ProcessUnits.Text = PV_Units.Text
        End If
    End Sub

    ''' <summary>
    ''' A failed status shows a message and leaves the coordinate boxes unchanged. A runtime error
    ''' jumps to Not_Open, which restores the cursor and shows a message.
    ''' </summary>
    Private Sub ButtonGetCoordianates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGetCoordianates.Click
        ' The wait cursor is set before On Error is armed. Both the status-failure path and
        ' Not_Open restore the default cursor.
        Cursor = Cursors.WaitCursor
        On Error GoTo Not_Open

        ' The manifest read uses the fixed argument 1. Only an FT_OK status goes on to fill the
        ' coordinate boxes.
        Dim ftStatus As FT_ERRORS = Command_READ_DM600_LOG_MANIFEST(dserial, 1)
        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("Error reading calibration")
            Cursor = Cursors.Default
            Exit Sub
        End If
        ' The coordinates are copied from the shared smart_display_tag_manifest, so the boxes show
        ' whatever that object holds once the read returns.
        TextBoxLatitude.Text = smart_display_tag_manifest.latitude
        TextBoxLongitude.Text = smart_display_tag_manifest.longitude

        Cursor = Cursors.Default
        Exit Sub
Not_Open:
        Cursor = Cursors.Default
        MsgBox("Error reading calibration")
    End Sub

End Class
