' Keeps the form's range, message, alert, relay and display controls in step with the shared
' DM600_config arrays, and reads or writes the device's location manifest. Most handlers check the
' shared loading flag first, so code that fills controls from the configuration can set loading to
' True to stop those writes echoing back; set_display_relay does this itself. The seven range spin
' boxes are kept in ascending order by SortRangedValues, which each of their ValueChanged handlers
' calls. Their label copies are formatted with the decimal count in intTempDecPlace, which
' set_display_relay derives from int(14). Coordinate and log buttons talk to the device through
' dserial and restore the cursor on every exit.
Partial Public Class DM650LP
    Inherits System.Windows.Forms.Form


#Region "Smart Display Manifest"

#Region "Sort Ranged Values Low to High"
    ''' <summary>
    ''' Puts the seven range values in ascending order across NumericUpDownRange1 to 7, refreshes
    ''' the label copies, then moves focus to the control that now holds the value just edited.
    ''' ComboSelection names the edited control, 1 to 7. Any other number leaves a1 at 0, so focus
    ''' goes to the first control holding 0, or nowhere if none does.
    ''' </summary>
    Public Sub SortRangedValues(ComboSelection As Integer)  'sort different formats of entry 1.201 or 001.201

        ' a1 is captured before the sort because the sort moves values between controls, and it is
        ' the only link back to the entry the user changed.
        Dim a1 As Decimal = 0
        If ComboSelection = 1 Then a1 = NumericUpDownRange1.Value
        If ComboSelection = 2 Then a1 = NumericUpDownRange2.Value
        If ComboSelection = 3 Then a1 = NumericUpDownRange3.Value
        If ComboSelection = 4 Then a1 = NumericUpDownRange4.Value
        If ComboSelection = 5 Then a1 = NumericUpDownRange5.Value
        If ComboSelection = 6 Then a1 = NumericUpDownRange6.Value
        If ComboSelection = 7 Then a1 = NumericUpDownRange7.Value

        Dim DecRange1 As Decimal = NumericUpDownRange1.Value
        Dim DecRange2 As Decimal = NumericUpDownRange2.Value
        Dim DecRange3 As Decimal = NumericUpDownRange3.Value
        Dim DecRange4 As Decimal = NumericUpDownRange4.Value
        Dim DecRange5 As Decimal = NumericUpDownRange5.Value
        Dim DecRange6 As Decimal = NumericUpDownRange6.Value
        Dim DecRange7 As Decimal = NumericUpDownRange7.Value

        ' Array.Sort on Decimal orders numerically, so entries typed as 1.201 or 001.201 compare
        ' as the same number. Example: 5, 2, 9, 1, 7, 3, 4 becomes 1, 2, 3, 4, 5, 7, 9.
        Dim NumberList As Decimal() = New Decimal() {DecRange1, DecRange2, DecRange3, DecRange4, DecRange5, DecRange6, DecRange7}
        Array.Sort(NumberList)

        ' Each assignment that changes a Value raises that control's ValueChanged, whose handler
        ' calls back into this method while loading is False. An assignment that leaves the value
        ' unchanged raises nothing. Assigning a value outside a control's Minimum to Maximum
        ' throws ArgumentOutOfRangeException.
        NumericUpDownRange1.Value = NumberList(0)
        NumericUpDownRange2.Value = NumberList(1)
        NumericUpDownRange3.Value = NumberList(2)
        NumericUpDownRange4.Value = NumberList(3)
        NumericUpDownRange5.Value = NumberList(4)
        NumericUpDownRange6.Value = NumberList(5)
        NumericUpDownRange7.Value = NumberList(6)

        ' intTempDecPlace 1 to 5 selects the N1 to N5 format, and 0, negatives or anything above 5
        ' fall to N0 in the Else branch. The N format follows the current culture and inserts
        ' group separators, so 1234.5 with N2 shows as 1,234.50 under an English culture.
        If intTempDecPlace = 1 Then
            LabelCopyRange0.Text = NumericUpDownRange1.Value.ToString("N1")    'change format to 113.4
            LabelCopyRange1.Text = NumericUpDownRange2.Value.ToString("N1") 'to show correct
            LabelCopyRange2.Text = NumericUpDownRange3.Value.ToString("N1") 'format for
            LabelCopyRange3.Text = NumericUpDownRange4.Value.ToString("N1") 'the number of
            LabelCopyRange4.Text = NumericUpDownRange5.Value.ToString("N1") 'decimal places
            LabelCopyRange5.Text = NumericUpDownRange6.Value.ToString("N1")
            LabelCopyRange6.Text = NumericUpDownRange7.Value.ToString("N1")
        ElseIf intTempDecPlace = 2 Then
            LabelCopyRange0.Text = NumericUpDownRange1.Value.ToString("N2")    'change format to 113.42
            LabelCopyRange1.Text = NumericUpDownRange2.Value.ToString("N2")
            LabelCopyRange2.Text = NumericUpDownRange3.Value.ToString("N2")
            LabelCopyRange3.Text = NumericUpDownRange4.Value.ToString("N2")
            LabelCopyRange4.Text = NumericUpDownRange5.Value.ToString("N2")
            LabelCopyRange5.Text = NumericUpDownRange6.Value.ToString("N2")
            LabelCopyRange6.Text = NumericUpDownRange7.Value.ToString("N2")
        ElseIf intTempDecPlace = 3 Then
            LabelCopyRange0.Text = NumericUpDownRange1.Value.ToString("N3")    'change format to 113.421
            LabelCopyRange1.Text = NumericUpDownRange2.Value.ToString("N3")
            LabelCopyRange2.Text = NumericUpDownRange3.Value.ToString("N3")
            LabelCopyRange3.Text = NumericUpDownRange4.Value.ToString("N3")
            LabelCopyRange4.Text = NumericUpDownRange5.Value.ToString("N3")
            LabelCopyRange5.Text = NumericUpDownRange6.Value.ToString("N3")
            LabelCopyRange6.Text = NumericUpDownRange7.Value.ToString("N3")
        ElseIf intTempDecPlace = 4 Then
            LabelCopyRange0.Text = NumericUpDownRange1.Value.ToString("N4")    'change format to 113.4211
            LabelCopyRange1.Text = NumericUpDownRange2.Value.ToString("N4")
            LabelCopyRange2.Text = NumericUpDownRange3.Value.ToString("N4")
            LabelCopyRange3.Text = NumericUpDownRange4.Value.ToString("N4")
            LabelCopyRange4.Text = NumericUpDownRange5.Value.ToString("N4")
            LabelCopyRange5.Text = NumericUpDownRange6.Value.ToString("N4")
            LabelCopyRange6.Text = NumericUpDownRange7.Value.ToString("N4")
        ElseIf intTempDecPlace = 5 Then
            LabelCopyRange0.Text = NumericUpDownRange1.Value.ToString("N5")    'change format to 113.42111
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


        ' The first control whose sorted value equals a1 gets focus, so the edit follows its
        ' value. Example: with 1 to 7 in order, Range2 changed to 9 sorts to 1, 3, 4, 5, 6, 7, 9,
        ' and Range7 is selected. With duplicate values, the lowest-numbered match wins.
        If NumericUpDownRange1.Value = a1 Then
            NumericUpDownRange1.Select()
        ElseIf NumericUpDownRange2.Value = a1 Then
            NumericUpDownRange2.Select()
        ElseIf NumericUpDownRange3.Value = a1 Then
            NumericUpDownRange3.Select()
        ElseIf NumericUpDownRange4.Value = a1 Then
            NumericUpDownRange4.Select()
        ElseIf NumericUpDownRange5.Value = a1 Then
            NumericUpDownRange5.Select()
        ElseIf NumericUpDownRange6.Value = a1 Then
            NumericUpDownRange6.Select()
        ElseIf NumericUpDownRange7.Value = a1 Then
            NumericUpDownRange7.Select()
        End If
    End Sub

    ''' <summary>
    ''' Each of the seven handlers passes its own position, so SortRangedValues knows which entry
    ''' was edited. The loading check keeps bulk loads from re-sorting.
    ''' </summary>
    Private Sub NumericUpDownRange1_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDownRange1.ValueChanged
        If loading = False Then SortRangedValues(1)
    End Sub

    Private Sub NumericUpDownRange2_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDownRange2.ValueChanged
        If loading = False Then SortRangedValues(2)
    End Sub

    Private Sub NumericUpDownRange3_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDownRange3.ValueChanged
        If loading = False Then SortRangedValues(3)
    End Sub

    Private Sub NumericUpDownRange4_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDownRange4.ValueChanged
        If loading = False Then SortRangedValues(4)
    End Sub

    Private Sub NumericUpDownRange5_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDownRange5.ValueChanged
        If loading = False Then SortRangedValues(5)
    End Sub

    Private Sub NumericUpDownRange6_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDownRange6.ValueChanged
        If loading = False Then SortRangedValues(6)
    End Sub

    Private Sub NumericUpDownRange7_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDownRange7.ValueChanged
        If loading = False Then SortRangedValues(7)
    End Sub

    ''' <summary>
    ''' Restores the range values from DM600_config, then clears the eight alert boxes and resets
    ''' both message combo sets. Because loading is not set here, each change that actually alters a
    ''' control runs its handler and is written back to display_alert, display_messageA_on or
    ''' display_messageb_on.
    ''' </summary>
    Private Sub ResetRangesButton_Click(sender As Object, e As EventArgs) Handles ResetRangesButton.Click
        InputRangedValuesFromSensor()
        CheckBoxAlert0.Checked = False
        CheckBoxAlert1.Checked = False
        CheckBoxAlert2.Checked = False
        CheckBoxAlert3.Checked = False
        CheckBoxAlert4.Checked = False
        CheckBoxAlert5.Checked = False
        CheckBoxAlert6.Checked = False
        CheckBoxAlert7.Checked = False
        ' Slots 0 and 7 of both sets go to index 8, and slots 1 to 6 go to index 0. Setting
        ' SelectedIndex to 8 throws ArgumentOutOfRangeException unless the combo holds at least
        ' nine items.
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
    ''' Loads the seven range spin boxes from display_message_float(0) to (6) and gives them a
    ''' decimal count from int(14). A value of 0 gives 1; otherwise the count is int(14) minus 1, so
    ''' 3 gives 2 and 1 gives 0. set_display_relay uses the same rule for intTempDecPlace, which
    ''' keeps the label copies and the spin boxes showing the same places.
    ''' </summary>
    Public Sub InputRangedValuesFromSensor()
        Dim decplace As Integer
        If DM600_config.int(14) = 0 Then
            decplace = 1
        Else
            decplace = DM600_config.int(14) - 1
        End If

        ' index is not used in the body, and every pass assigns the same seven values. Passes
        ' after the first therefore leave the controls unchanged and raise no ValueChanged. While
        ' loading is False, each change in the first pass calls SortRangedValues.
        For index = 1 To 8
            NumericUpDownRange1.Value = DM600_config.display_message_float(0)
            NumericUpDownRange2.Value = DM600_config.display_message_float(1)
            NumericUpDownRange3.Value = DM600_config.display_message_float(2)
            NumericUpDownRange4.Value = DM600_config.display_message_float(3)
            NumericUpDownRange5.Value = DM600_config.display_message_float(4)
            NumericUpDownRange6.Value = DM600_config.display_message_float(5)
            NumericUpDownRange7.Value = DM600_config.display_message_float(6)
        Next

        ' DecimalPlaces is set after the values and controls how many digits each spin box
        ' displays.
        NumericUpDownRange1.DecimalPlaces = decplace
        NumericUpDownRange2.DecimalPlaces = decplace
        NumericUpDownRange3.DecimalPlaces = decplace
        NumericUpDownRange4.DecimalPlaces = decplace
        NumericUpDownRange5.DecimalPlaces = decplace
        NumericUpDownRange6.DecimalPlaces = decplace
        NumericUpDownRange7.DecimalPlaces = decplace
    End Sub
#End Region

#Region "DM Display Text messages"

    ''' <summary>
    ''' Filters typed keys against allowedChars. Backspace (code 8) always passes, and any other key
    ''' is lowercased before the lookup, so an upper-case letter is accepted when its lower-case
    ''' form is listed. A rejected key is replaced by character 0 and marked Handled so the text box
    ''' does not insert it.
    ''' </summary>
    Private Sub TextBoxmessage6_KeyPress_2(sender As Object, e As KeyPressEventArgs)
        If Not Asc(e.KeyChar) = 8 Then 'the allowable characters can be typed
            If Not allowedChars.Contains(e.KeyChar.ToString().ToLower()) Then 'If illegal character then clear
                e.KeyChar = ChrW(0)                                                 'remove offending key
                e.Handled = True                                                    'and deal with it here, do not process the key
            End If
        End If
    End Sub

    ''' <summary>
    ''' The setting is written before the wizard is created, so it is already True when the wizard
    ''' starts. Show opens the wizard without blocking, so this form stays usable alongside it.
    ''' </summary>
    Private Sub ButtonConDiagram_Click(sender As Object, e As EventArgs) Handles ButtonConDiagram.Click  'Select connection diagrams
        My.Settings.DM650LPConnectionDiagramSelection = True
        Dim dm650LPWiz As New DM650ConnectionWizard 'Open Diagram
        dm650LPWiz.Show()
    End Sub

    ''' <summary>
    ''' Each of the sixteen message combos copies its SelectedIndex into display_messageA_on or
    ''' display_messageb_on at the slot matching its suffix, 0 to 7. A cleared selection stores -1.
    ''' </summary>
    Private Sub ComboBoxMsgA0_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxMsgA0.SelectedIndexChanged
        If loading = False Then DM600_config.display_messageA_on(0) = ComboBoxMsgA0.SelectedIndex
    End Sub

    Private Sub ComboBoxMsgA1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxMsgA1.SelectedIndexChanged
        If loading = False Then DM600_config.display_messageA_on(1) = ComboBoxMsgA1.SelectedIndex
    End Sub

    Private Sub ComboBoxMsgA2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxMsgA2.SelectedIndexChanged
        If loading = False Then DM600_config.display_messageA_on(2) = ComboBoxMsgA2.SelectedIndex
    End Sub

    Private Sub ComboBoxMsgA3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxMsgA3.SelectedIndexChanged
        If loading = False Then DM600_config.display_messageA_on(3) = ComboBoxMsgA3.SelectedIndex
    End Sub

    Private Sub ComboBoxMsgA4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxMsgA4.SelectedIndexChanged
        If loading = False Then DM600_config.display_messageA_on(4) = ComboBoxMsgA4.SelectedIndex
    End Sub

    Private Sub ComboBoxMsgA5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxMsgA5.SelectedIndexChanged
        If loading = False Then DM600_config.display_messageA_on(5) = ComboBoxMsgA5.SelectedIndex
    End Sub

    Private Sub ComboBoxMsgA6_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxMsgA6.SelectedIndexChanged
        If loading = False Then DM600_config.display_messageA_on(6) = ComboBoxMsgA6.SelectedIndex
    End Sub

    Private Sub ComboBoxMsgA7_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxMsgA7.SelectedIndexChanged
        If loading = False Then DM600_config.display_messageA_on(7) = ComboBoxMsgA7.SelectedIndex
    End Sub

    Private Sub ComboBoxMsgB0_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxMsgB0.SelectedIndexChanged
        If loading = False Then DM600_config.display_messageb_on(0) = ComboBoxMsgB0.SelectedIndex
    End Sub

    Private Sub ComboBoxMsgB1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxMsgB1.SelectedIndexChanged
        If loading = False Then DM600_config.display_messageb_on(1) = ComboBoxMsgB1.SelectedIndex
    End Sub

    Private Sub ComboBoxMsgB2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxMsgB2.SelectedIndexChanged
        If loading = False Then DM600_config.display_messageb_on(2) = ComboBoxMsgB2.SelectedIndex
    End Sub

    Private Sub ComboBoxMsgB3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxMsgB3.SelectedIndexChanged
        If loading = False Then DM600_config.display_messageb_on(3) = ComboBoxMsgB3.SelectedIndex
    End Sub

    Private Sub ComboBoxMsgB4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxMsgB4.SelectedIndexChanged
        If loading = False Then DM600_config.display_messageb_on(4) = ComboBoxMsgB4.SelectedIndex
    End Sub

    Private Sub ComboBoxMsgB5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxMsgB5.SelectedIndexChanged
        If loading = False Then DM600_config.display_messageb_on(5) = ComboBoxMsgB5.SelectedIndex
    End Sub

    Private Sub ComboBoxMsgB6_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxMsgB6.SelectedIndexChanged
        If loading = False Then DM600_config.display_messageb_on(6) = ComboBoxMsgB6.SelectedIndex
    End Sub

    Private Sub ComboBoxMsgB7_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxMsgB7.SelectedIndexChanged
        If loading = False Then DM600_config.display_messageb_on(7) = ComboBoxMsgB7.SelectedIndex
    End Sub

    ''' <summary>
    ''' CheckState is stored as its integer value: Unchecked 0, Checked 1, Indeterminate 2.
    ''' </summary>
    Private Sub CheckBoxAlert0_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxAlert0.CheckedChanged
        If loading = False Then DM600_config.display_alert(0) = CheckBoxAlert0.CheckState
    End Sub

    Private Sub CheckBoxAlert1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxAlert1.CheckedChanged
        If loading = False Then DM600_config.display_alert(1) = CheckBoxAlert1.CheckState
    End Sub

    Private Sub CheckBoxAlert2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxAlert2.CheckedChanged
        If loading = False Then DM600_config.display_alert(2) = CheckBoxAlert2.CheckState
    End Sub

    Private Sub CheckBoxAlert3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxAlert3.CheckedChanged
        If loading = False Then DM600_config.display_alert(3) = CheckBoxAlert3.CheckState
    End Sub

    Private Sub CheckBoxAlert4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxAlert4.CheckedChanged
        If loading = False Then DM600_config.display_alert(4) = CheckBoxAlert4.CheckState
    End Sub

    Private Sub CheckBoxAlert5_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxAlert5.CheckedChanged
        If loading = False Then DM600_config.display_alert(5) = CheckBoxAlert5.CheckState
    End Sub

    Private Sub CheckBoxAlert6_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxAlert6.CheckedChanged
        If loading = False Then DM600_config.display_alert(6) = CheckBoxAlert6.CheckState
    End Sub

    Private Sub CheckBoxAlert7_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxAlert7.CheckedChanged
        If loading = False Then DM600_config.display_alert(7) = CheckBoxAlert7.CheckState
    End Sub

    ''' <summary>
    ''' PadRight(33) pads the text with spaces to at least 33 characters and never shortens it. For
    ''' example, "PUMP ON" (7 characters) is stored with 26 trailing spaces, while longer text is
    ''' stored whole. Each of the seven boxes writes to the display_message slot matching its
    ''' suffix, 0 to 6.
    ''' </summary>
    Private Sub TextBoxmessage0_TextChanged(sender As Object, e As EventArgs) Handles TextBoxmessage0.TextChanged
        If loading = False Then DM600_config.display_message(0) = TextBoxmessage0.Text.PadRight(33, " "c)
    End Sub

    Private Sub TextBoxmessage1_TextChanged(sender As Object, e As EventArgs) Handles TextBoxmessage1.TextChanged
        If loading = False Then DM600_config.display_message(1) = TextBoxmessage1.Text.PadRight(33, " "c)
    End Sub

    Private Sub TextBoxmessage2_TextChanged(sender As Object, e As EventArgs) Handles TextBoxmessage2.TextChanged
        If loading = False Then DM600_config.display_message(2) = TextBoxmessage2.Text.PadRight(33, " "c)
    End Sub

    Private Sub TextBoxmessage3_TextChanged(sender As Object, e As EventArgs) Handles TextBoxmessage3.TextChanged
        If loading = False Then DM600_config.display_message(3) = TextBoxmessage3.Text.PadRight(33, " "c)
    End Sub

    Private Sub TextBoxmessage4_TextChanged(sender As Object, e As EventArgs) Handles TextBoxmessage4.TextChanged
        If loading = False Then DM600_config.display_message(4) = TextBoxmessage4.Text.PadRight(33, " "c)
    End Sub

    Private Sub TextBoxmessage5_TextChanged(sender As Object, e As EventArgs) Handles TextBoxmessage5.TextChanged
        If loading = False Then DM600_config.display_message(5) = TextBoxmessage5.Text.PadRight(33, " "c)
    End Sub

    Private Sub TextBoxmessage6_TextChanged(sender As Object, e As EventArgs) Handles TextBoxmessage6.TextChanged
        If loading = False Then DM600_config.display_message(6) = TextBoxmessage6.Text.PadRight(33, " "c)
    End Sub

#End Region

#Region "DM Relay on and off message"

    ''' <summary>
    ''' The on and off relay message combos share relay_message_on_A: the on choice goes to slot 0,
    ''' and the off choice in the next handler goes to slot 1.
    ''' </summary>
    Private Sub ComboBoxrelaymessage_on_A_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxrelaymessage_on_A.SelectedIndexChanged
        If loading = False Then DM600_config.relay_message_on_A(0) = ComboBoxrelaymessage_on_A.SelectedIndex
    End Sub

    Private Sub ComboBoxrelaymessage_off_A_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxrelaymessage_off_A.SelectedIndexChanged
        If loading = False Then DM600_config.relay_message_on_A(1) = ComboBoxrelaymessage_off_A.SelectedIndex
    End Sub

    ''' <summary>
    ''' int(9) holds 1 when AlertMessageCheckBox is ticked and 0 otherwise.
    ''' </summary>
    Private Sub AlertMessageCheckBox_CheckedChanged_1(sender As Object, e As EventArgs)
        If loading = False Then
            If AlertMessageCheckBox.Checked = True Then DM600_config.int(9) = 1 Else DM600_config.int(9) = 0
        End If
    End Sub

    ''' <summary>
    ''' The relay title is stored as typed, without the 33-character padding that the display
    ''' messages get.
    ''' </summary>
    Private Sub Relay_title_TextChanged(sender As Object, e As EventArgs) Handles Relay_title.TextChanged
        If loading = False Then DM600_config.relay_A_title = Relay_title.Text
    End Sub

#End Region

#Region "Display Configuration"
    ''' <summary>
    ''' Maps the list position to the stored int(12) value: index 0 gives 0, 1 gives 7, 2 gives 3
    ''' and 3 gives 1. Any other index, including -1, leaves int(12) unchanged.
    ''' </summary>
    Private Sub ComboBoxNullDigits_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxNullDigits.SelectedIndexChanged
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
        End If
        ' ToolStripWarning is shown on every index change, including those made while loading is
        ' True, because it sits outside the loading check.
        ToolStripWarning.Visible = True
    End Sub
#End Region


#End Region

    ''' <summary>
    ''' Any run-time error jumps to closeport, which restores the cursor and shows an error message.
    ''' </summary>
    Private Sub ButtonGetCoordianates_Click(sender As Object, e As EventArgs) Handles ButtonGetCoordianates.Click
        Dim ftStatus As FT_ERRORS
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo closeport
        ' The read fills smart_display_tag_manifest, and the latitude and longitude strings are
        ' copied from it. A status other than FT_OK stops before the text boxes change.
        ftStatus = Command_READ_DM600_LOG_MANIFEST(dserial, 1)
        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("Error reading calibration")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        TextBoxLatitude.Text = smart_display_tag_manifest.latitude
        TextBoxLongitude.Text = smart_display_tag_manifest.longitude
        Me.Cursor = Cursors.Default
        Exit Sub
closeport:
        MsgBox("Error reading calibration")
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub

    Private Sub ButtonWriteCoordianates_Click(sender As Object, e As EventArgs) Handles ButtonWriteCoordianates.Click

        Dim ftStatus As FT_ERRORS
        On Error GoTo closeport

        ' Timer1 is stopped for the whole read, change and write sequence. Every exit path,
        ' including the error label, turns it back on and restores the default cursor.
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' Text passes when upper-casing and lower-casing give the same string, meaning it holds no
        ' cased letters. So 51.5074 and -0.1278 pass, while 51.5N fails because N and n differ.
        ' Digits, signs, spaces and punctuation all pass, so a string such as 1..2 also gets
        ' through.
        If TextBoxLatitude.Text.ToUpper = TextBoxLatitude.Text.ToLower Then
        Else
            MessageBox.Show("Latitude contains invalid characters")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        If TextBoxLongitude.Text.ToUpper = TextBoxLongitude.Text.ToLower Then
        Else
            MessageBox.Show("Longitude contains invalid characters")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' The manifest is read first and then only its latitude and longitude are replaced from
        ' the text boxes. The other fields therefore hold what the device just returned when the
        ' write command runs.
        ftStatus = Command_READ_DM600_LOG_MANIFEST(dserial, 1)
        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("Error Setting Location")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        smart_display_tag_manifest.latitude = TextBoxLatitude.Text
        smart_display_tag_manifest.longitude = TextBoxLongitude.Text

        ' A status other than FT_OK from the write shows the same message as a failed read.
        ftStatus = Command_WRITE_SMART_DISPLAY_MANIFEST(dserial, 1)
        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("Error Setting Location")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
closeport:
        MsgBox("Error Setting Location")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' Exit Sub ends the handler after this message, so the later steps, including the write,
        ' do not run.
        Exit Sub
    End Sub

    ''' <summary>
    ''' Process.Start hands the address to the shell, which opens it with the default handler for
    ''' web links.
    ''' </summary>
    Private Sub LinkLabelLongLatSite_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabelLongLatSite.LinkClicked
        System.Diagnostics.Process.Start("http://www.latlong.net/")
    End Sub

    Private Sub LinkLabelViewOnMaps_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabelViewOnMaps.LinkClicked
        ' Builds the map address from the two text boxes as they stand, joined by a comma. For
        ' example, a latitude of 51.5 and a longitude of -0.12 give a place path of 51.5,-0.12.
        System.Diagnostics.Process.Start("https://www.google.com/maps/place/" & TextBoxLatitude.Text & "," & TextBoxLongitude.Text)
    End Sub


    Private Sub SetX_Y_Click(sender As Object, e As EventArgs) Handles SetX_Y.Click

    End Sub

#Region "Display Setup for digital display"

    ''' <summary>
    ''' Sets the Minimum, Maximum and starting Value of SetPoint, HighBand and LowBand from int(14),
    ''' and sets intTempDecPlace for the range labels. loading stays True throughout, so handlers
    ''' that check it do not act on these changes.
    ''' </summary>
    Private Sub set_display_relay()

        loading = True
        ' int(14) = 0 makes intTempDecPlace 1, matching the one decimal place that
        ' InputRangedValuesFromSensor gives those controls.
        intTempDecPlace = DM600_config.int(14) - 1
        If DM600_config.int(14) = 0 Then intTempDecPlace = 1
        ' An int(14) of 0 gives ±9900. Values 1 to 5 narrow the range tenfold per step, from
        ' ±900000 down to ±90. Anything outside 0 to 5 falls to ±9 with a default of 1.
        If DM600_config.int(14) = 0 Then
            min_display_value = -9900
            max_display_value = 9900
            display_default = 1000
        ElseIf DM600_config.int(14) = 1 Then
            min_display_value = -900000
            max_display_value = 900000
            display_default = 1000
        ElseIf DM600_config.int(14) = 2 Then
            min_display_value = -90000
            max_display_value = 90000
            display_default = 1000
        ElseIf DM600_config.int(14) = 3 Then
            min_display_value = -9000
            max_display_value = 9000
            display_default = 1000
        ElseIf DM600_config.int(14) = 4 Then
            min_display_value = -900
            max_display_value = 900
            display_default = 100
        ElseIf DM600_config.int(14) = 5 Then
            min_display_value = -90
            max_display_value = 90
            display_default = 10
        Else
            min_display_value = -9
            max_display_value = 9
            display_default = 1
        End If

        ' Value is zeroed before Minimum and Maximum move; 0 lies inside every range chosen above,
        ' and the final Value is then set inside the new range. Example: int(14) = 4 gives ±900
        ' and a default of 100, so SetPoint is 50, HighBand 75 and LowBand 25.
        SetPoint.Value = 0
        SetPoint.Minimum = min_display_value
        SetPoint.Maximum = max_display_value
        SetPoint.Value = display_default * 0.5
        HighBand.Value = 0
        HighBand.Minimum = min_display_value
        HighBand.Maximum = max_display_value
        HighBand.Value = display_default * 0.75
        LowBand.Value = 0
        LowBand.Minimum = min_display_value
        LowBand.Maximum = max_display_value
        LowBand.Value = display_default * 0.25

        ' loading is cleared only at the end, so every handler guarded by it stays quiet until all
        ' three controls are set.
        loading = False
    End Sub

    ''' <summary>
    ''' Any choice other than the first shows the maths explanation once per change. Index 0, and
    ''' changes made while loading, show nothing.
    ''' </summary>
    Private Sub cboMaths1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboMaths1.SelectedIndexChanged
        If loading = False Then
            If cboMaths1.SelectedIndex >= 1 Then
                MessageBox.Show("Maths functions. The signal is converted to ( 0 to 1) scale prior to the maths function being applied.  Once applied the resulting value is then converted back to the original signal scale. Root functions always act on 0 to 1 scale. Note input currents below 4 mA will be treated as 4 mA")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the null-digits combo, this one shows ToolStripWarning only when the change is
    ''' written, not during loads.
    ''' </summary>
    Private Sub MessageLoopLoss_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles MessageLoopLoss.SelectedIndexChanged
        If loading = False Then
            DM600_config.int(8) = MessageLoopLoss.SelectedIndex
            ToolStripWarning.Visible = True
        End If
    End Sub

    Private Sub ButtonDisplayTest_Click(sender As Object, e As EventArgs) Handles ButtonDisplayTest.Click
        ' Sends the value 1 through Command_WRITE_DM6x0PM_FLOAT with the arguments 0 and 6588, and
        ' only when loading is False.
        If loading = False Then Command_WRITE_DM6x0PM_FLOAT(dserial, 0, 6588, 1D)
    End Sub

#End Region

    ''' <summary>The clear-log button of the sibling DM650VI, which this screen had no code for.</summary>
    Private Sub ClearLogData_Click(sender As System.Object, e As System.EventArgs) Handles ClearLogData.Click
        ' Timer1 is stopped and the wait cursor shown while the clear command runs. A status other
        ' than FT_OK only produces a message, and the timer and cursor are restored on both
        ' outcomes.
        Timer1.Enabled = False
        Cursor = Windows.Forms.Cursors.WaitCursor
        If Smart_Display_comms.Command_CLR_DM600_log(dserial, 0) <> FT_ERRORS.FT_OK Then MsgBox("Clear log did not work")
        Timer1.Enabled = True
        Cursor = Windows.Forms.Cursors.Default
    End Sub

End Class
