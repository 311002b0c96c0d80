' Handles events on the DM650RT form's tab for the ranged display thresholds, relay options and
' totaliser settings. Most handlers act only when the shared Loading flag is clear. They copy a
' control value into a DM600_config slot and show ToolStripWarning. Many then call scale_ranges,
' reload the seven threshold boxes through InputRangedValuesFromSensor and redraw both grids.
' SortRangedValues keeps the seven NumericUpDownRange boxes in ascending order and is called from
' each box's ValueChanged. The ID, clear-log, total and batch buttons stop Timer1 and show a wait
' cursor around their dserial command, then restore both on every exit.
Option Strict On
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Threading.Timer
Imports System.Math
Imports System.Data.OleDb
Imports SysaRex.Common
Imports SysaRex.Smart_Display_comms
Imports SysaRex.DM600_config_functions
Imports SysaRex.Globals


Partial Public Class DM650RT
    Inherits System.Windows.Forms.Form

    Private Sub ReadID_Click(sender As System.Object, e As System.EventArgs) Handles ReadID.Click
        ' Timer1 is stopped for the device read, and each exit path below turns it back on,
        ' including the error path.
        Timer1.Enabled = False
        Dim ft As FT_ERRORS
        Cursor = Cursors.WaitCursor
        On Error GoTo ER
        ' The read fills smart_display_tag_manifest, which the ID checks below then read.
        ft = Command_READ_DM600_LOG_MANIFEST(dserial, 1)
        If ft <> FT_ERRORS.FT_OK Then
            MsgBox("Error Reading ID")
            Timer1.Enabled = True
            Cursor = Cursors.Default
            Exit Sub
        End If
        ' Values outside 10000 to 19999 are reported as a read failure rather than shown.
        If smart_display_tag_manifest.ID > 19999 OrElse smart_display_tag_manifest.ID < 10000 Then
            MsgBox("Error Reading ID")
            Timer1.Enabled = True
            Cursor = Cursors.Default
            Exit Sub
        End If
        ' ID is 10000 to 19999 here, so its text is five characters. The first character is
        ' skipped and characters 1 to 4 fill the four boxes, e.g. 12345 gives 2, 3, 4, 5. An ID
        ' shorter than five characters is rejected above.
        NumericUpDownPassword1.Value = CType(smart_display_tag_manifest.ID.ToString.Substring(1, 1), Decimal)
        NumericUpDownPassword2.Value = CType(smart_display_tag_manifest.ID.ToString.Substring(2, 1), Decimal)
        NumericUpDownPassword3.Value = CType(smart_display_tag_manifest.ID.ToString.Substring(3, 1), Decimal)
        NumericUpDownPassword4.Value = CType(smart_display_tag_manifest.ID.ToString.Substring(4, 1), Decimal)
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
' A runtime error lands here and restores only the timer and cursor, so unlike the ft failure
' above no message is shown.
ER:
        Timer1.Enabled = True

        Cursor = Cursors.Default
    End Sub


    Private Sub ReadTagButton_Click(sender As System.Object, e As System.EventArgs) Handles ReadTagButton.Click
        Dim ft As FT_ERRORS
        Cursor = Cursors.WaitCursor

        On Error GoTo ER
        ' This uses the same manifest read as ReadID_Click, but here only the tag number and web
        ' address are copied out.
        ft = Command_READ_DM600_LOG_MANIFEST(dserial, 1)
        If ft <> FT_ERRORS.FT_OK Then
            MsgBox("Error reading calibration")
            Cursor = Cursors.Default
            Exit Sub
        End If

        ' Web_address is shown in the Contact box.
        Tag_No.Text = smart_display_tag_manifest.Tag_No
        Contact.Text = smart_display_tag_manifest.web_address
        Cursor = Cursors.Default
        Exit Sub
ER:
        MsgBox("Error reading calibration")
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Enables the whole ranged-message table when CboAdvancedDisplayAction has any entry past
    ''' index 0, and disables it at index 0.
    ''' </summary>
    Sub CheckForAdvanced()
        If CboAdvancedDisplayAction.SelectedIndex > 0 Then
            RangedTablePanel.Enabled = True
            LabelCopyRange0.Enabled = True
            LabelCopyRange1.Enabled = True
            LabelCopyRange2.Enabled = True
            LabelCopyRange3.Enabled = True
            LabelCopyRange4.Enabled = True
            LabelCopyRange5.Enabled = True
            LabelCopyRange6.Enabled = True
            lblRange0.Enabled = True
            lblRange1.Enabled = True
            lblRange2.Enabled = True
            lblRange3.Enabled = True
            lblRange4.Enabled = True
            lblRange5.Enabled = True
            lblRange6.Enabled = True
            lblRange7.Enabled = True
            LabelRangeHeader.Enabled = True
            LabelAlertHeader.Enabled = True
            LabelMsgAHeader.Enabled = True
            LabelMsgBHeader.Enabled = True
            ResetRangesButton.Enabled = True
            LabelNumberHeader.Enabled = True
            LabelMessageHeader.Enabled = True
            LabelNumber0.Enabled = True
            LabelNumber1.Enabled = True
            LabelNumber2.Enabled = True
            LabelNumber3.Enabled = True
            LabelNumber4.Enabled = True
            LabelNumber5.Enabled = True
            LabelNumber6.Enabled = True
            LabelNumber7.Enabled = True
            LabelNumber8.Enabled = True
            LabelNumber10.Enabled = True
            LabelNumber11.Enabled = True
            TextBoxmessage0.Enabled = True
            TextBoxmessage1.Enabled = True
            TextBoxmessage1.Enabled = True
            TextBoxmessage2.Enabled = True
            TextBoxmessage3.Enabled = True
            TextBoxmessage4.Enabled = True
            TextBoxmessage5.Enabled = True
            TextBoxmessage6.Enabled = True
            TextBoxSensorError.Enabled = True
            LabelDisplayMenu.Enabled = True
            AlertMessageCheckBox.Enabled = True
            ComboBoxrelaymessage_on_A.Enabled = True
            ComboBoxrelaymessage_off_A.Enabled = True
            ' While the form is loading, only the controls' Enabled state changes, with no
            ' display-mode update and no warning.
            If Loading = False Then
                update_display_mode()
                ToolStripWarning.Visible = True
            End If
        Else
            RangedTablePanel.Enabled = False
            LabelCopyRange0.Enabled = False
            LabelCopyRange1.Enabled = False
            LabelCopyRange2.Enabled = False
            LabelCopyRange3.Enabled = False
            LabelCopyRange4.Enabled = False
            LabelCopyRange5.Enabled = False
            LabelCopyRange6.Enabled = False
            lblRange0.Enabled = False
            lblRange1.Enabled = False
            lblRange2.Enabled = False
            lblRange3.Enabled = False
            lblRange4.Enabled = False
            lblRange5.Enabled = False
            lblRange6.Enabled = False
            lblRange7.Enabled = False
            LabelRangeHeader.Enabled = False
            LabelAlertHeader.Enabled = False
            LabelMsgAHeader.Enabled = False
            LabelMsgBHeader.Enabled = False
            ResetRangesButton.Enabled = False
            LabelNumberHeader.Enabled = False
            LabelMessageHeader.Enabled = False
            LabelNumber0.Enabled = False
            LabelNumber1.Enabled = False
            LabelNumber2.Enabled = False
            LabelNumber3.Enabled = False
            LabelNumber4.Enabled = False
            LabelNumber5.Enabled = False
            LabelNumber6.Enabled = False
            LabelNumber7.Enabled = False
            LabelNumber8.Enabled = False
            LabelNumber10.Enabled = False
            LabelNumber11.Enabled = False
            TextBoxmessage0.Enabled = False
            TextBoxmessage1.Enabled = False
            TextBoxmessage1.Enabled = False
            TextBoxmessage2.Enabled = False
            TextBoxmessage3.Enabled = False
            TextBoxmessage4.Enabled = False
            TextBoxmessage5.Enabled = False
            TextBoxmessage6.Enabled = False
            TextBoxSensorError.Enabled = False
            LabelDisplayMenu.Enabled = False
            AlertMessageCheckBox.Enabled = False
            ComboBoxrelaymessage_on_A.Enabled = False
            ComboBoxrelaymessage_off_A.Enabled = False
            ' Both branches call update_display_mode when not loading, so switching advanced mode
            ' either way refreshes the display mode.
            If Loading = False Then
                update_display_mode()
                ToolStripWarning.Visible = True
            End If
        End If


    End Sub
    ''' <summary>
    ''' ComboSelection is the 1-based number of the box that changed. Any other value leaves
    ''' selected_value at 0, so focus then goes to the first box holding 0, if any.
    ''' </summary>
    Sub SortRangedValues(ByVal ComboSelection As Integer)
        Dim selected_value As Decimal = 0
        If ComboSelection = 1 _
        Then
            selected_value = NumericUpDownRange1.Value
        ElseIf ComboSelection = 2 _
        Then
            selected_value = NumericUpDownRange2.Value
        ElseIf ComboSelection = 3 _
        Then
            selected_value = NumericUpDownRange3.Value
        ElseIf ComboSelection = 4 _
        Then
            selected_value = NumericUpDownRange4.Value
        ElseIf ComboSelection = 5 _
        Then
            selected_value = NumericUpDownRange5.Value
        ElseIf ComboSelection = 6 _
        Then
            selected_value = NumericUpDownRange6.Value
        ElseIf ComboSelection = 7 _
        Then
            selected_value = NumericUpDownRange7.Value
        End If


        ' The seven values are sorted ascending and written back, so box 1 always holds the
        ' smallest. Writing a different value raises that box's ValueChanged, which re-enters this
        ' method. The nested calls stop once the values are in order, because assigning an
        ' unchanged Value raises no event.
        Dim Range0 As Decimal = NumericUpDownRange1.Value
        Dim Range1 As Decimal = NumericUpDownRange2.Value
        Dim Range2 As Decimal = NumericUpDownRange3.Value
        Dim Range3 As Decimal = NumericUpDownRange4.Value
        Dim Range4 As Decimal = NumericUpDownRange5.Value
        Dim Range5 As Decimal = NumericUpDownRange6.Value
        Dim Range6 As Decimal = NumericUpDownRange7.Value
        Dim myDecimalNumbers As Decimal() = New Decimal() {Range0, Range1, Range2, Range3, Range4, Range5, Range6}
        Array.Sort(myDecimalNumbers)

        NumericUpDownRange1.Value = myDecimalNumbers(0)
        NumericUpDownRange2.Value = myDecimalNumbers(1)
        NumericUpDownRange3.Value = myDecimalNumbers(2)
        NumericUpDownRange4.Value = myDecimalNumbers(3)
        NumericUpDownRange5.Value = myDecimalNumbers(4)
        NumericUpDownRange6.Value = myDecimalNumbers(5)
        NumericUpDownRange7.Value = myDecimalNumbers(6)
        ' Picks a fixed-decimals pattern for the read-only copy labels. When DM600_config.int(4)
        ' is 2 the count comes from total_decimal_place, otherwise from DM600_config.int(14). Any
        ' count of 5 or more, or negative, uses five decimals.
        Dim f As String
        If DM600_config.int(4) = 2 Then
            If total_decimal_place = 0 Then
                f = "###0"
            ElseIf total_decimal_place = 1 Then
                f = "###0.0"
            ElseIf total_decimal_place = 2 Then
                f = "###0.00"
            ElseIf total_decimal_place = 3 Then
                f = "###0.000"
            ElseIf total_decimal_place = 4 Then
                f = "###0.0000"
            Else
                f = "###0.00000"
            End If
        Else
            If DM600_config.int(14) = 0 Then
                f = "###0"
            ElseIf DM600_config.int(14) = 1 Then
                f = "###0.0"
            ElseIf DM600_config.int(14) = 2 Then
                f = "###0.00"
            ElseIf DM600_config.int(14) = 3 Then
                f = "###0.000"
            ElseIf DM600_config.int(14) = 4 Then
                f = "###0.0000"
            Else
                f = "###0.00000"
            End If
        End If
        ' The labels are built from the boxes after the sort, so label n always mirrors box n+1.
        LabelCopyRange0.Text = Format(NumericUpDownRange1.Value, f)
        LabelCopyRange1.Text = Format(NumericUpDownRange2.Value, f)
        LabelCopyRange2.Text = Format(NumericUpDownRange3.Value, f)
        LabelCopyRange3.Text = Format(NumericUpDownRange4.Value, f)
        LabelCopyRange4.Text = Format(NumericUpDownRange5.Value, f)
        LabelCopyRange5.Text = Format(NumericUpDownRange6.Value, f)
        LabelCopyRange6.Text = Format(NumericUpDownRange7.Value, f)
        ' Focus follows the value the user just entered to its new sorted place. For example, with
        ' boxes 10,20,30,40,50,60,70, changing box 2 to 45 sorts to 10,30,40,45,50,60,70 and
        ' selects box 4. With duplicates, the topmost matching box wins.
        If NumericUpDownRange1.Value = selected_value Then
            NumericUpDownRange1.Select()
        ElseIf NumericUpDownRange2.Value = selected_value Then
            NumericUpDownRange2.Select()
        ElseIf NumericUpDownRange3.Value = selected_value Then
            NumericUpDownRange3.Select()
        ElseIf NumericUpDownRange4.Value = selected_value Then
            NumericUpDownRange4.Select()
        ElseIf NumericUpDownRange5.Value = selected_value Then
            NumericUpDownRange5.Select()
        ElseIf NumericUpDownRange6.Value = selected_value Then
            NumericUpDownRange6.Select()
        ElseIf NumericUpDownRange7.Value = selected_value Then
            NumericUpDownRange7.Select()
        End If
    End Sub
    Private Sub NumericUpDownRange1_ValueChanged(sender As System.Object, e As System.EventArgs) Handles NumericUpDownRange1.ValueChanged
        SortRangedValues(1)

    End Sub

    Private Sub NumericUpDownRange2_ValueChanged(sender As System.Object, e As System.EventArgs) Handles NumericUpDownRange2.ValueChanged
        SortRangedValues(2)
    End Sub

    Private Sub NumericUpDownRange3_ValueChanged(sender As System.Object, e As System.EventArgs) Handles NumericUpDownRange3.ValueChanged
        SortRangedValues(3)
    End Sub

    Private Sub NumericUpDownRange4_ValueChanged(sender As System.Object, e As System.EventArgs) Handles NumericUpDownRange4.ValueChanged
        SortRangedValues(4)
    End Sub

    Private Sub NumericUpDownRange5_ValueChanged(sender As System.Object, e As System.EventArgs) Handles NumericUpDownRange5.ValueChanged
        SortRangedValues(5)
    End Sub
    Private Sub NumericUpDownRange6_ValueChanged(sender As System.Object, e As System.EventArgs) Handles NumericUpDownRange6.ValueChanged
        SortRangedValues(6)
    End Sub

    Private Sub NumericUpDownRange7_ValueChanged(sender As System.Object, e As System.EventArgs) Handles NumericUpDownRange7.ValueChanged
        SortRangedValues(7)
    End Sub

    ''' <summary>
    ''' Reloads the seven thresholds from DM600_config and clears every alert tick box. It also
    ''' resets the message choices: rows 0 and 7 get combo index 8, and rows 1 to 6 get index 0.
    ''' </summary>
    Private Sub ResetRangesButton_Click(sender As System.Object, e As System.EventArgs) Handles ResetRangesButton.Click
        InputRangedValuesFromSensor()
        CheckBoxAlert0.Checked = False
        CheckBoxAlert1.Checked = False
        CheckBoxAlert2.Checked = False
        CheckBoxAlert3.Checked = False
        CheckBoxAlert4.Checked = False
        CheckBoxAlert5.Checked = False
        CheckBoxAlert6.Checked = False
        CheckBoxAlert7.Checked = False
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
    ''' DecimalPlaces is set on every box before its Value is loaded. Each Value assignment can
    ''' raise ValueChanged and so run SortRangedValues, which reorders the boxes and refreshes the
    ''' copy labels. A stored value outside a box's Minimum/Maximum makes the assignment throw.
    ''' </summary>
    Sub InputRangedValuesFromSensor()
        Dim dp As Integer
        If DM600_config.int(4) = 2 Then
            dp = total_decimal_place
        Else
            ' Unlike the label format in SortRangedValues, a DM600_config.int(14) of 6 or more
            ' gives one decimal place here rather than five.
            If DM600_config.int(14) < 6 Then
                dp = DM600_config.int(14)
            Else
                dp = 1
            End If
        End If
        NumericUpDownRange1.DecimalPlaces = dp
        NumericUpDownRange2.DecimalPlaces = dp
        NumericUpDownRange3.DecimalPlaces = dp
        NumericUpDownRange4.DecimalPlaces = dp
        NumericUpDownRange5.DecimalPlaces = dp
        NumericUpDownRange6.DecimalPlaces = dp
        NumericUpDownRange7.DecimalPlaces = dp
        NumericUpDownRange1.Value = DM600_config.display_message_float(0)
        NumericUpDownRange2.Value = DM600_config.display_message_float(1)
        NumericUpDownRange3.Value = DM600_config.display_message_float(2)
        NumericUpDownRange4.Value = DM600_config.display_message_float(3)
        NumericUpDownRange5.Value = DM600_config.display_message_float(4)
        NumericUpDownRange6.Value = DM600_config.display_message_float(5)
        NumericUpDownRange7.Value = DM600_config.display_message_float(6)
    End Sub

    Private Sub TextBoxmessage6_KeyPress_2(sender As Object, e As System.Windows.Forms.KeyPressEventArgs)
        ' Backspace (code 8) is always let through. Any other key must appear in allowedChars
        ' after lower-casing, so 'A' is tested as "a". A rejected key is blanked to Chr(0) and
        ' marked handled so the text box ignores it.
        If Not Asc(e.KeyChar) = 8 Then
            If Not allowedChars.Contains(e.KeyChar.ToString.ToLower) Then
                e.KeyChar = Chr(0)
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub ButtonConDiagram_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonConDiagram.Click
        ' The setting is written before the wizard is created, so the wizard can already read it.
        ' Show opens it modelessly, and this form stays usable.
        My.Settings.DM650LPConnectionDiagramSelection = True
        Dim ConWizard As New DM650ConnectionWizard
        ConWizard.Show()

    End Sub
    Private Sub TimeBase_A_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles TimeBase_A.SelectedIndexChanged
        If Not Loading Then
            ToolStripWarning.Visible = True
            ' Index 0 stores 1, index 1 stores 60, and any other index, including -1 for no
            ' selection, stores 3600 in DM600_config.floats(8).
            If TimeBase_A.SelectedIndex = 0 Then
                DM600_config.floats(8) = 1
            ElseIf TimeBase_A.SelectedIndex = 1 Then
                DM600_config.floats(8) = 60
            Else
                DM600_config.floats(8) = 3600
            End If
        End If
    End Sub

    Private Sub Factor_A_ValueChanged(sender As System.Object, e As System.EventArgs) Handles Factor_A.ValueChanged
        If Loading = False Then
            ToolStripWarning.Visible = True
            ' The factor is stored before scale_ranges runs, so the rescale and the threshold
            ' reload that follows both see the new value.
            DM600_config.floats(10) = Factor_A.Value
            scale_ranges()
            InputRangedValuesFromSensor()
            Draw_X_Y_Grid_Profile()
            Draw_X_Y_Grid_Sections()
        End If
    End Sub

    Private Sub Divisor_A_ValueChanged(sender As System.Object, e As System.EventArgs) Handles Divisor_A.ValueChanged
        If Loading = False Then
            ToolStripWarning.Visible = True
            ' Mirrors Factor_A_ValueChanged, but writes the divisor into DM600_config.floats(9).
            DM600_config.floats(9) = Divisor_A.Value
            scale_ranges()
            InputRangedValuesFromSensor()
            Draw_X_Y_Grid_Profile()
            Draw_X_Y_Grid_Sections()
        End If
    End Sub

    Private Sub RelaySource_BackColorChanged(sender As System.Object, e As System.EventArgs) Handles RelaySource.BackColorChanged
    End Sub

    Private Sub BatchReset_ValueChanged(sender As System.Object, e As System.EventArgs) Handles BatchReset.ValueChanged
        If Not Loading Then
            ' The batch reset value goes into DM600_config.floats(14), followed by the same
            ' rescale, reload and redraw sequence as the factor and divisor handlers.
            DM600_config.floats(14) = BatchReset.Value

            scale_ranges()
            InputRangedValuesFromSensor()
            Draw_X_Y_Grid_Profile()
            Draw_X_Y_Grid_Sections()
        End If
    End Sub

    Private Sub TotalReset_A_ValueChanged(sender As System.Object, e As System.EventArgs) Handles TotalReset_A.ValueChanged
        If Not Loading Then
            ' TotalReset_A, TotalReset_A_count_down and totalstart_A write floats(12), floats(13)
            ' and floats(11). While Loading is set, as during cboTotalDP's rescale, none of these
            ' writes happen.
            DM600_config.floats(12) = TotalReset_A.Value

            scale_ranges()
            InputRangedValuesFromSensor()
            Draw_X_Y_Grid_Profile()
            Draw_X_Y_Grid_Sections()
        End If
    End Sub

    Private Sub TotalReset_A_count_down_ValueChanged(sender As System.Object, e As System.EventArgs) Handles TotalReset_A_count_down.ValueChanged
        If Not Loading Then
            DM600_config.floats(13) = TotalReset_A_count_down.Value

            scale_ranges()
            InputRangedValuesFromSensor()
            Draw_X_Y_Grid_Profile()
            Draw_X_Y_Grid_Sections()
        End If
    End Sub


    Private Sub totalstart_A_ValueChanged(sender As System.Object, e As System.EventArgs) Handles totalstart_A.ValueChanged
        If Not Loading Then
            DM600_config.floats(11) = totalstart_A.Value

            scale_ranges()
            InputRangedValuesFromSensor()
            Draw_X_Y_Grid_Profile()
            Draw_X_Y_Grid_Sections()
        End If
    End Sub

    Private Sub cboRelay_Action_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboRelay_Action.SelectedIndexChanged
        If Loading = False Then

            ' The relay action index is stored as-is in DM600_config.int(7). check_range_config
            ' runs after the store, so it sees the new setting.
            DM600_config.int(7) = cboRelay_Action.SelectedIndex

            Panelrelay.Visible = True
            check_range_config()
        End If
        ' This line sits outside the Loading check, so the warning also appears when the combo
        ' changes during loading.
        ToolStripWarning.Visible = True

    End Sub

    Private Sub RelaySource_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles RelaySource.SelectedIndexChanged
        If Not Loading Then
            ' Indexes 0 and 1 hide both panels, index 2 shows only Panelrelay, and any higher
            ' index shows only PanelPulseDuration.
            If RelaySource.SelectedIndex = 0 Then
                Panelrelay.Visible = False
                PanelPulseDuration.Visible = False
            ElseIf RelaySource.SelectedIndex = 1 Then
                Panelrelay.Visible = False
                PanelPulseDuration.Visible = False
            ElseIf RelaySource.SelectedIndex = 2 Then
                Panelrelay.Visible = True
                PanelPulseDuration.Visible = False
            Else
                Panelrelay.Visible = False
                PanelPulseDuration.Visible = True
            End If

            ' The raw index is stored after the panels are set, then check_range_config runs
            ' against the new DM600_config.int(6).
            DM600_config.int(6) = RelaySource.SelectedIndex


            check_range_config()
            ToolStripWarning.Visible = True
        End If

    End Sub

    Private Sub ClearLogData_Click(sender As System.Object, e As System.EventArgs) Handles ClearLogData.Click
        Timer1.Enabled = False
        Dim s As Boolean
        Dim ft As FT_ERRORS
        Cursor = Cursors.WaitCursor

        On Error GoTo ER
        ' The second argument passes 0 to the clear command. A non-OK status only shows a message
        ' and then falls through to the normal restore of timer and cursor.
        ft = Command_CLR_DM600_log(dserial, 0)
        If ft <> FT_ERRORS.FT_OK Then
            MsgBox("Clear log did not work")
        End If
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
' After the message and restore, Resume Next continues at the statement after the one that raised,
' so the remaining normal-path lines also run.
ER:
        MsgBox("Clear log did not work")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Resume Next
    End Sub

    Private Sub ResetTotal_Click(sender As System.Object, e As System.EventArgs) Handles ResetTotal.Click
        Timer1.Enabled = False
        Dim s As Boolean
        Dim ft As FT_ERRORS
        Cursor = Cursors.WaitCursor

        On Error GoTo ER
        ' Same pattern as ClearLogData_Click: stop Timer1, send the command, report a non-OK
        ' status, restore, and resume after any runtime error.
        ft = Command_Reset_DM600_TOTAL(dserial, 0)
        If ft <> FT_ERRORS.FT_OK Then
            MsgBox("Reset total did not work")
        End If
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
ER:
        MsgBox("Reset total did not work")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Resume Next
    End Sub
    Private Sub Panelrelay_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles Panelrelay.Paint

    End Sub

    Private Sub PanelPulseDuration_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles PanelPulseDuration.Paint

    End Sub

    Private Sub Label20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label20.Click

    End Sub

    Private Sub Label90_Click(sender As System.Object, e As System.EventArgs) Handles Label90.Click

    End Sub

    Private Sub Relay_title_TextChanged(sender As System.Object, e As System.EventArgs) Handles Relay_title.TextChanged

    End Sub
    Private Sub DisplayVariables_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles DisplayVariables.SelectedIndexChanged
        If Not Loading Then
            DM600_config.int(5) = DisplayVariables.SelectedIndex
            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Trims leading and trailing spaces when the box gains focus. If trimming changes the text,
    ''' TextChanged fires and the padded units are stored again.
    ''' </summary>
    Private Sub TotalUnits_GotFocus(sender As System.Object, e As System.EventArgs) Handles TotalUnits.GotFocus
        If Not Loading Then
            TotalUnits.Text = TotalUnits.Text.Trim
        End If
    End Sub

    Private Sub TotalUnits_TextChanged(sender As System.Object, e As System.EventArgs) Handles TotalUnits.TextChanged
        If Not Loading Then
            ' The text is left-padded with spaces to at least six characters before Clean_string,
            ' so "kg" becomes four spaces then "kg". Longer text is passed through unpadded.
            DM650RT_total_units = Clean_string(TotalUnits.Text.PadLeft(6, " "c))
            scale_ranges()
            InputRangedValuesFromSensor()
            Draw_X_Y_Grid_Profile()
            Draw_X_Y_Grid_Sections()
            ToolStripWarning.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Sets the totaliser range and step for the current total_decimal_place: 0 gives ±999999999 in
    ''' steps of 1, 1 gives ±99999999.9 in steps of 0.1, and 2 gives ±9999999.99 in steps of 0.01.
    ''' Any other value takes the three-decimal branch.
    ''' </summary>
    Private Sub scale_total()
        If total_decimal_place = 0 Then
            total_display_range.Text = "Display Full range (-999999999 to 999999999)"
            min_total_display_value = -999999999
            max_total_display_value = 999999999
            total_display_default = 100000000

            totalstart_A.Increment = 1
            totalstart_A.DecimalPlaces = 0

            TotalReset_A.Increment = 1
            TotalReset_A.DecimalPlaces = 0
            TotalReset_A_count_down.Increment = 1
            TotalReset_A_count_down.DecimalPlaces = 0

        ElseIf total_decimal_place = 1 Then
            total_display_range.Text = "Display Full range (-99999999.9 to 99999999.9)"
            min_total_display_value = -99999999.9D
            max_total_display_value = 99999999.9D
            total_display_default = 10000000D
            totalstart_A.Increment = 0.1D
            totalstart_A.DecimalPlaces = 1

            TotalReset_A.Increment = 0.1D
            TotalReset_A.DecimalPlaces = 1
            TotalReset_A_count_down.Increment = 0.1D
            TotalReset_A_count_down.DecimalPlaces = 1
        ElseIf total_decimal_place = 2 Then
            total_display_range.Text = "Display Full range (-999999.99 to 9999999.99)"
            min_total_display_value = -9999999.99D
            max_total_display_value = 9999999.99D
            total_display_default = 1000000D
            totalstart_A.Increment = 0.01D

            totalstart_A.DecimalPlaces = 2

            TotalReset_A.Increment = 0.01D

            TotalReset_A.DecimalPlaces = 2

            TotalReset_A_count_down.Increment = 0.01D

            TotalReset_A_count_down.DecimalPlaces = 2
        Else
            total_display_range.Text = "Display Full range (-99999.999 to 999999.999)"
            min_total_display_value = -999999.999D
            max_total_display_value = 999999.999D

            total_display_default = 100000D
            totalstart_A.Increment = 0.001D
            totalstart_A.DecimalPlaces = 3

            TotalReset_A.Increment = 0.001D
            TotalReset_A.DecimalPlaces = 3

            TotalReset_A_count_down.Increment = 0.001D
            TotalReset_A_count_down.DecimalPlaces = 3

        End If
        ' Each box is parked at 0 before its limits change. Zero lies inside every range used
        ' here, so the new Maximum and Minimum never clamp a stale value. The default is then
        ' assigned inside the new limits.
        totalstart_A.Value = 0
        totalstart_A.Maximum = max_total_display_value
        totalstart_A.Minimum = min_total_display_value
        totalstart_A.Value = 0
        TotalReset_A.Value = 0
        TotalReset_A.Maximum = max_total_display_value
        TotalReset_A.Minimum = min_total_display_value
        ' The reset box starts at the positive default and the count-down box at its negative. For
        ' example, total_decimal_place 2 gives 1000000 and -1000000.
        TotalReset_A.Value = total_display_default
        TotalReset_A_count_down.Value = 0
        TotalReset_A_count_down.Maximum = max_total_display_value
        TotalReset_A_count_down.Minimum = min_total_display_value
        TotalReset_A_count_down.Value = CDec(-1.0 * total_display_default)
    End Sub
    ''' <summary>
    ''' Stores the selected total decimal count both in total_decimal_place and in
    ''' DM600_config.int(11).
    ''' </summary>
    Private Sub cboTotalDP_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboTotalDP.SelectedIndexChanged
        If Not Loading Then
            total_decimal_place = cboTotalDP.SelectedIndex

            DM600_config.int(11) = total_decimal_place
            ' Loading is raised while the total boxes are rescaled, so their ValueChanged handlers
            ' skip the config writes and the repeated rescale and redraw. It is cleared again
            ' before the warning is shown.
            Loading = True
            scale_ranges()
            scale_total()
            InputRangedValuesFromSensor()

            Draw_X_Y_Grid_Profile()
            Draw_X_Y_Grid_Sections()
            Loading = False


            ToolStripWarning.Visible = True
        End If
    End Sub

    Private Sub CboPulseDuration_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CboPulseDuration.SelectedIndexChanged
        If Loading = False Then
            ' Each index doubles the stored value: 0 to 3 store 2, 4, 8 and 16, and any other
            ' index stores 32 in DM600_config.int(8).
            If CboPulseDuration.SelectedIndex = 0 Then
                DM600_config.int(8) = 2
            ElseIf CboPulseDuration.SelectedIndex = 1 Then
                DM600_config.int(8) = 4
            ElseIf CboPulseDuration.SelectedIndex = 2 Then
                DM600_config.int(8) = 8
            ElseIf CboPulseDuration.SelectedIndex = 3 Then
                DM600_config.int(8) = 16
            Else
                DM600_config.int(8) = 32
            End If
        End If
    End Sub

    Private Sub CboAdvancedDisplayAction_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CboAdvancedDisplayAction.SelectedIndexChanged
        If Loading = False Then
            ' The mode is stored first, because CheckForAdvanced reads the combo and
            ' InputRangedValuesFromSensor reads DM600_config.int(4) to choose its decimal places.
            DM600_config.int(4) = CboAdvancedDisplayAction.SelectedIndex
            CheckForAdvanced()

            scale_ranges()
            InputRangedValuesFromSensor()

            Draw_X_Y_Grid_Profile()
            Draw_X_Y_Grid_Sections()
        End If
    End Sub

    Private Sub Label28_Click(sender As System.Object, e As System.EventArgs) Handles Label28.Click

    End Sub

    ''' <summary>
    ''' Handles the reset_batch button by sending the batch reset command, following the same
    ''' stop-timer, restore and Resume Next pattern as ResetTotal_Click.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles reset_batch.Click
        Timer1.Enabled = False
        Dim s As Boolean
        Dim ft As FT_ERRORS
        Cursor = Cursors.WaitCursor

        On Error GoTo ER
        ft = Command_Reset_DM600_BATCH(dserial, 0)
        If ft <> FT_ERRORS.FT_OK Then
            MsgBox("Reset total did not work")
        End If
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
ER:
        MsgBox("Reset total did not work")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Resume Next
    End Sub


    Private Sub RadButtInmA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadButtInmA.CheckedChanged
        If Loading = False Then
            ' CheckedChanged fires both when the button is checked and when it is unchecked. Only
            ' the checked case stores "mA" in input_units and 0 in DM600_config.int(2) before
            ' rescaling.
            If RadButtInmA.Checked Then
                If Loading = False Then
                    input_units = "mA"
                    DM600_config.int(2) = 0
                    scale_ranges()

                End If
                ToolStripWarning.Visible = True
            End If
        End If
    End Sub


End Class
