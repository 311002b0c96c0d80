' Moves the DM650VI configuration in both directions between the shared
' Smart_Display_comms.DM600_config record and the editor form's controls.
' write_DM650VI_config_to_editor copies record fields into controls and then calls the
' grid-drawing routines that fill the message, alert and profile grids.
' write_editor_into_DM650VI_config reads the same controls back into the same record slots. The
' form-level loading flag is shared state: while it is True the drawing routines return at once,
' and the load routine raises it while it writes controls. The load therefore has to clear loading
' before its final drawing calls, and a save needs at least as many profile grid rows as the
' segment count.
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Windows.Forms.DataVisualization
Imports System.ComponentModel
Imports System.IO.Ports
Imports System.Xml.XPath
Partial Public Class DM650VI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns False after a full load and True when any step raises an error. The error path shows
    ''' a message, closes the USB port and clears loading so later calls are not blocked.
    ''' </summary>
    Private Function write_DM650VI_config_to_editor() As Boolean

        'load config 
        'populate the form
        On Error GoTo gid_err
        ' A call made while a load is already running returns at once with False, the same value a
        ' finished load returns.
        If loading = True Then Exit Function
        loading = True

        ' An int(0) of 1 selects a preset input value; the same slot is applied again further
        ' down, together with panel visibility.
        If Smart_Display_comms.DM600_config.int(0) = 1 Then
            PresetInput.Checked = True
        Else : PresetInput.Checked = False
        End If

        ' An int(1) of 0 hides the segment panel and the profile grid; any other value shows them.
        If Smart_Display_comms.DM600_config.int(1) = 0 Then
            SetX_Y.Checked = False
            PanelSegments.Visible = False
            DataGridProfile.Visible = False
        Else
            SetX_Y.Checked = True
            PanelSegments.Visible = True
            DataGridProfile.Visible = True

        End If


        set_display_range(0)
        ' The PV units text is kept in the record's relay_b_title slot.
        PV_Units.Text = Smart_Display_comms.DM600_config.relay_b_title

        Preset_signal_value.Value = Smart_Display_comms.DM600_config.floats(14)

        ' An int(15) of 1 selects the log-volume bar graph; every other value selects mA.
        If Smart_Display_comms.DM600_config.int(15) = 1 Then BarGraph_Log_Vol.Checked = True : BarGraph_mA.Checked = False Else BarGraph_mA.Checked = True : BarGraph_Log_Vol.Checked = False

        TemperatureIcon.SelectedIndex = Smart_Display_comms.DM600_config.int(5)
        ToolStripWarning.Visible = True


        in_min = Smart_Display_comms.DM600_config.config_input_float(2)
        in_max = Smart_Display_comms.DM600_config.config_input_float(3)

        InputRangedValuesFromSensor()
        ' Any nonzero int(4) turns advanced mode on, while the save writes back only 1 or 0.
        If Smart_Display_comms.DM600_config.int(4) <> 0 Then AdvancedModeCheckBox.Checked = True Else AdvancedModeCheckBox.Checked = False
        CheckForAdvanced()
        ' The icon index is applied again after InputRangedValuesFromSensor and CheckForAdvanced
        ' have run.
        TemperatureIcon.SelectedIndex = Smart_Display_comms.DM600_config.int(5)

        'this is not a y/n config thing
        If (Smart_Display_comms.DM600_config.int(12) And 4) Then ComboBoxNullDigits.SelectedIndex = 1 Else If (Smart_Display_comms.DM600_config.int(12) And 2) Then ComboBoxNullDigits.SelectedIndex = 2 Else If (Smart_Display_comms.DM600_config.int(12) And 1) Then ComboBoxNullDigits.SelectedIndex = 3 Else ComboBoxNullDigits.SelectedIndex = 0

        ' int(9) must equal exactly 1 to tick the alert-message box.
        If Smart_Display_comms.DM600_config.int(9) = 1 Then AlertMessageCheckBox.Checked = True Else AlertMessageCheckBox.Checked = False
        CheckForAdvanced()

        ' An int(2) of 0 means mA input; any other value means volts.
        If Smart_Display_comms.DM600_config.int(2) = 0 Then RadButtInmA.Checked = True : RadButtInVolts.Checked = False Else RadButtInmA.Checked = False : RadButtInVolts.Checked = True

        ' Stored values are used directly as list positions, so an index outside a combo's item
        ' range raises an error and ends the load at gid_err.
        cbo_I_phone.SelectedIndex = Smart_Display_comms.DM600_config.int(13)
        cboDisplayUpdate.SelectedIndex = Smart_Display_comms.DM600_config.int(11)

        ' the min and max in ma
        MinSignal.Value = Smart_Display_comms.DM600_config.floats(8)
        MaxSignal.Value = Smart_Display_comms.DM600_config.floats(9)

        ' Besides reapplying the preset flag with its panel visibility, this rewrites any int(0)
        ' other than 1 as 0 in the record itself, so loading can change the config.
        If Smart_Display_comms.DM600_config.int(0) = 1 Then PresetInput.Checked = True : PresetValue.Visible = True : PanelSignalSet.Visible = False Else PresetInput.Checked = False : PresetValue.Visible = False : PanelSignalSet.Visible = True : Smart_Display_comms.DM600_config.int(0) = 0

        SetPoint.Value = Smart_Display_comms.DM600_config.floats(4)
        DeadBand.Value = Smart_Display_comms.DM600_config.floats(5)
        cboRelay_Action.SelectedIndex = Smart_Display_comms.DM600_config.int(7)
        ' relay_message_on_A holds two indices: slot 0 for the relay-on message and slot 1 for the
        ' relay-off message.
        ComboBoxrelaymessage_on_A.SelectedIndex = Smart_Display_comms.DM600_config.relay_message_on_A(0)
        ComboBoxrelaymessage_off_A.SelectedIndex = Smart_Display_comms.DM600_config.relay_message_on_A(1)

        Relay_title.Text = Smart_Display_comms.DM600_config.relay_A_title


        ' floats(2) and (3) are the output range that the save later reads back from ProfileOutLo
        ' and ProfileOutHi.
        PV_low = Smart_Display_comms.DM600_config.floats(2)
        PV_high = Smart_Display_comms.DM600_config.floats(3)
        Relay_title.Text = Smart_Display_comms.DM600_config.relay_A_title
        ' The PV units are copied into the tag manifest's log unit string and into every label
        ' that shows them.
        Smart_Display_comms.smart_display_tag_manifest.log_unit_string = PV_Units.Text
        lblOut1ProcessUnits.Text = PV_Units.Text
        TextBoxPV_units_message.Text = "PV Units " & PV_Units.Text
        set_form()
        If Smart_Display_comms.DM600_config.int(10) = 1 Then BatteryAlert.Checked = True Else BatteryAlert.Checked = False
        If Smart_Display_comms.DM600_config.int(3) = 1 Then TripAlert.Checked = True Else TripAlert.Checked = False

        ' loading is cleared here, so code that tests the flag sees False when the decimal-place
        ' selection changes on the next line.
        loading = False

        cboDecimalPlaces.SelectedIndex = Smart_Display_comms.DM600_config.int(14)
        LabelRangeHeader.Text = "Range :- " + PV_Units.Text

        loading = False
        ' The drawing routines return at once while loading is True, so these calls must stay
        ' after the flag is cleared.
        SortRangedValues(1)
        Draw_X_Y_Grid_Sections()
        Draw_X_Y_Grid1()
        Draw_X_Y_Grid_Profile()
        Exit Function
gid_err:

        MessageBox.Show("Error  reading config")
        USB_FTDI.Close_Port()
        ' Assigning the function name sets the return value to True, the failure result.
        write_DM650VI_config_to_editor = True
        ' Clearing loading here keeps an aborted load from blocking later loads and grid redraws.
        loading = False
        Exit Function
    End Function
    ''' <summary>
    ''' Copies the editor controls into DM600_config and returns False. There is no error handler,
    ''' so an exception from any control leaves the record partly written and passes to the caller.
    ''' </summary>
    Function write_editor_into_DM650VI_config() As Boolean
        Dim i As Byte
        Me.Cursor = Cursors.WaitCursor

        'save config
        PV_low = ProfileOutLo.Value
        ' floats(2) and (3) are written here and again further down from the same controls.
        Smart_Display_comms.DM600_config.floats(2) = PV_low
        PV_high = ProfileOutHi.Value
        Smart_Display_comms.DM600_config.floats(3) = PV_high

        ' config_input_byte(0) and (1) are always zeroed; (2) holds the segment count that sizes
        ' the loop below.
        Smart_Display_comms.DM600_config.config_input_byte(0) = 0

        Smart_Display_comms.DM600_config.config_input_byte(1) = 0

        Smart_Display_comms.DM600_config.config_input_byte(2) = segments.Value

        ' All 48 fp slots are cleared first, so slots past the last segment pair read as zero
        ' instead of keeping values from an earlier profile; the cleared block covers 24 x/y
        ' pairs.
        For i = 0 To 47 : Smart_Display_comms.DM600_config.fp(i) = 0 : Next
        Dim x_value, y_value As Decimal
        Dim index As Byte = 0
        ' Each row fills two slots. For example, with 3 segments, rows 0 to 2 go to fp(0)/fp(1),
        ' fp(2)/fp(3) and fp(4)/fp(5). Rows are read in display order, which Draw_X_Y_Grid_Profile
        ' sorts by the first column.
        For i = 0 To Smart_Display_comms.DM600_config.config_input_byte(2) - 1
            x_value = DataGridProfile.Rows(i).Cells(0).Value
            y_value = DataGridProfile.Rows(i).Cells(1).Value
            Smart_Display_comms.DM600_config.fp(index) = x_value
            Smart_Display_comms.DM600_config.fp(index + 1) = y_value
            index = index + 2
        Next

        If AlertMessageCheckBox.Checked = True Then Smart_Display_comms.DM600_config.int(9) = 1 Else Smart_Display_comms.DM600_config.int(9) = 0
        ' Uses 0 for mA and 1 for volts, matching the load.
        If RadButtInmA.Checked = True Then Smart_Display_comms.DM600_config.int(2) = 0 Else Smart_Display_comms.DM600_config.int(2) = 1

        Smart_Display_comms.DM600_config.floats(8) = MinSignal.Value
        Smart_Display_comms.DM600_config.floats(9) = MaxSignal.Value

        ' Besides writing int(0), this sets panel visibility the same way the load does.
        If PresetInput.Checked = True Then PresetValue.Visible = True : PanelSignalSet.Visible = False : Smart_Display_comms.DM600_config.int(0) = 1 Else PresetValue.Visible = False : PanelSignalSet.Visible = True : Smart_Display_comms.DM600_config.int(0) = 0

        Smart_Display_comms.DM600_config.int(5) = TemperatureIcon.SelectedIndex 'Local Processing Units
        ' The cleaned PV units go in the relay_b_title slot, padded to 11 characters; longer text
        ' is not cut.
        Smart_Display_comms.DM600_config.relay_b_title = Clean_string(PV_Units.Text).PadRight(11, " ")
        Smart_Display_comms.DM600_config.int(11) = cboDisplayUpdate.SelectedIndex

        ' int(12) is written as a low-bit mask: index 1 gives 7, 2 gives 3, 3 gives 1 and 0 gives
        ' 0. The load tests 4, then 2, then 1, so 7 reads back as index 1, 3 as 2 and 1 as 3. Any
        ' other index leaves int(12) unchanged.
        If ComboBoxNullDigits.SelectedIndex = 0 Then
            Smart_Display_comms.DM600_config.int(12) = &H0
        ElseIf ComboBoxNullDigits.SelectedIndex = 1 Then
            Smart_Display_comms.DM600_config.int(12) = &H7
        ElseIf ComboBoxNullDigits.SelectedIndex = 2 Then
            Smart_Display_comms.DM600_config.int(12) = &H3
        ElseIf ComboBoxNullDigits.SelectedIndex = 3 Then
            Smart_Display_comms.DM600_config.int(12) = &H1
        End If
        Smart_Display_comms.DM600_config.int(13) = cbo_I_phone.SelectedIndex

        Smart_Display_comms.DM600_config.floats(14) = Preset_signal_value.Value

        ' The save writes 1 for log-volume and 0 otherwise, and the load treats only 1 as
        ' log-volume.
        If BarGraph_Log_Vol.Checked = True Then Smart_Display_comms.DM600_config.int(15) = 1 Else Smart_Display_comms.DM600_config.int(15) = 0

        Smart_Display_comms.DM600_config.int(5) = TemperatureIcon.SelectedIndex 'Local Processing Units
        ' floats(0) and (1) are always saved as zero.
        Smart_Display_comms.DM600_config.floats(0) = 0
        Smart_Display_comms.DM600_config.floats(1) = 0

        PV_low = ProfileOutLo.Value
        Smart_Display_comms.DM600_config.floats(2) = PV_low


        PV_high = ProfileOutHi.Value
        Smart_Display_comms.DM600_config.floats(3) = PV_high

        If AdvancedModeCheckBox.Checked = True Then Smart_Display_comms.DM600_config.int(4) = 1 Else Smart_Display_comms.DM600_config.int(4) = 0

        ' These zeros are overwritten by DeadBand, LowBand and HighBand near the end of the
        ' function, so the saved values come from those controls.
        Smart_Display_comms.DM600_config.floats(5) = 0
        Smart_Display_comms.DM600_config.floats(6) = 0
        Smart_Display_comms.DM600_config.floats(7) = 0

        ' NumericUpDownRange1 to 7 fill display_message_float slots 0 to 6 in order.
        Smart_Display_comms.DM600_config.display_message_float(0) = NumericUpDownRange1.Value
        Smart_Display_comms.DM600_config.display_message_float(1) = NumericUpDownRange2.Value
        Smart_Display_comms.DM600_config.display_message_float(2) = NumericUpDownRange3.Value
        Smart_Display_comms.DM600_config.display_message_float(3) = NumericUpDownRange4.Value
        Smart_Display_comms.DM600_config.display_message_float(4) = NumericUpDownRange5.Value
        Smart_Display_comms.DM600_config.display_message_float(5) = NumericUpDownRange6.Value
        Smart_Display_comms.DM600_config.display_message_float(6) = NumericUpDownRange7.Value


        ' CheckState stores 0 for unchecked, 1 for checked and 2 for indeterminate. Draw_X_Y_Grid1
        ' assigns each slot to Checked, so any nonzero value reads back as ticked.
        Smart_Display_comms.DM600_config.display_alert(0) = CheckBoxAlert0.CheckState
        Smart_Display_comms.DM600_config.display_alert(1) = CheckBoxAlert1.CheckState
        Smart_Display_comms.DM600_config.display_alert(2) = CheckBoxAlert2.CheckState
        Smart_Display_comms.DM600_config.display_alert(3) = CheckBoxAlert3.CheckState
        Smart_Display_comms.DM600_config.display_alert(4) = CheckBoxAlert4.CheckState
        Smart_Display_comms.DM600_config.display_alert(5) = CheckBoxAlert5.CheckState
        Smart_Display_comms.DM600_config.display_alert(6) = CheckBoxAlert6.CheckState
        Smart_Display_comms.DM600_config.display_alert(7) = CheckBoxAlert7.CheckState

        ' Stores the selected item's text, while Draw_X_Y_Grid1 assigns the same slot to
        ' SelectedIndex, so a selection survives a round trip only if each item's text converts to
        ' its own position. Each combo needs an item selected, or SelectedItem.ToString throws.
        Smart_Display_comms.DM600_config.display_messageA_on(0) = ComboBoxMsgA0.SelectedItem.ToString
        Smart_Display_comms.DM600_config.display_messageA_on(1) = ComboBoxMsgA1.SelectedItem.ToString
        Smart_Display_comms.DM600_config.display_messageA_on(2) = ComboBoxMsgA2.SelectedItem.ToString
        Smart_Display_comms.DM600_config.display_messageA_on(3) = ComboBoxMsgA3.SelectedItem.ToString
        Smart_Display_comms.DM600_config.display_messageA_on(4) = ComboBoxMsgA4.SelectedItem.ToString
        Smart_Display_comms.DM600_config.display_messageA_on(5) = ComboBoxMsgA5.SelectedItem.ToString
        Smart_Display_comms.DM600_config.display_messageA_on(6) = ComboBoxMsgA6.SelectedItem.ToString
        Smart_Display_comms.DM600_config.display_messageA_on(7) = ComboBoxMsgA7.SelectedItem.ToString


        Smart_Display_comms.DM600_config.display_messageB_on(0) = ComboBoxMsgB0.SelectedItem.ToString
        Smart_Display_comms.DM600_config.display_messageB_on(1) = ComboBoxMsgB1.SelectedItem.ToString
        Smart_Display_comms.DM600_config.display_messageB_on(2) = ComboBoxMsgB2.SelectedItem.ToString
        Smart_Display_comms.DM600_config.display_messageB_on(3) = ComboBoxMsgB3.SelectedItem.ToString
        Smart_Display_comms.DM600_config.display_messageB_on(4) = ComboBoxMsgB4.SelectedItem.ToString
        Smart_Display_comms.DM600_config.display_messageB_on(5) = ComboBoxMsgB5.SelectedItem.ToString
        Smart_Display_comms.DM600_config.display_messageB_on(6) = ComboBoxMsgB6.SelectedItem.ToString
        Smart_Display_comms.DM600_config.display_messageB_on(7) = ComboBoxMsgB7.SelectedItem.ToString

        Smart_Display_comms.DM600_config.relay_message_on_A(0) = ComboBoxrelaymessage_on_A.SelectedIndex
        Smart_Display_comms.DM600_config.relay_message_on_A(1) = ComboBoxrelaymessage_off_A.SelectedIndex


        ' Messages are padded to 33 characters, and longer text is kept whole. The load trims
        ' trailing spaces, so any the user typed at the end are lost.
        Smart_Display_comms.DM600_config.display_message(0) = TextBoxmessage0.Text.PadRight(33, " ")
        Smart_Display_comms.DM600_config.display_message(1) = TextBoxmessage1.Text.PadRight(33, " ")
        Smart_Display_comms.DM600_config.display_message(2) = TextBoxmessage2.Text.PadRight(33, " ")
        Smart_Display_comms.DM600_config.display_message(3) = TextBoxmessage3.Text.PadRight(33, " ")
        Smart_Display_comms.DM600_config.display_message(4) = TextBoxmessage4.Text.PadRight(33, " ")
        Smart_Display_comms.DM600_config.display_message(5) = TextBoxmessage5.Text.PadRight(33, " ")
        Smart_Display_comms.DM600_config.display_message(6) = TextBoxmessage6.Text.PadRight(33, " ")

        Smart_Display_comms.DM600_config.floats(4) = SetPoint.Value
        Smart_Display_comms.DM600_config.floats(7) = HighBand.Value
        Smart_Display_comms.DM600_config.floats(6) = LowBand.Value
        Smart_Display_comms.DM600_config.floats(5) = DeadBand.Value

        Smart_Display_comms.DM600_config.int(7) = cboRelay_Action.SelectedIndex

        Smart_Display_comms.DM600_config.relay_message_on_A(0) = ComboBoxrelaymessage_on_A.SelectedIndex
        Smart_Display_comms.DM600_config.relay_message_on_A(1) = ComboBoxrelaymessage_off_A.SelectedIndex
        ' The relay title is padded to 10 characters, not the 11 used for PV units, and is not
        ' passed through Clean_string.
        Smart_Display_comms.DM600_config.relay_A_title = Relay_title.Text.PadRight(10, " ")

        If BatteryAlert.Checked = True Then Smart_Display_comms.DM600_config.int(10) = 1 Else Smart_Display_comms.DM600_config.int(10) = 0
        If TripAlert.Checked = True Then Smart_Display_comms.DM600_config.int(3) = 1 Else Smart_Display_comms.DM600_config.int(3) = 0
        Smart_Display_comms.DM600_config.int(14) = cboDecimalPlaces.SelectedIndex
        ' Returns False on completion and clears loading, even though this function does not set
        ' the flag itself.
        write_editor_into_DM650VI_config = False
        loading = False
    End Function
    ''' <summary>
    ''' Rebinds the profile grid to a new table from X_Y_Table_Profile, styles its two columns and
    ''' sorts it by the first column; it does nothing while loading is set.
    ''' </summary>
    Sub Draw_X_Y_Grid_Profile()
        If loading = True Then Exit Sub

        ' The header font is replaced by a regular-style copy of the form font. The old font is
        ' disposed only when it is not the same object as the form font, the grid font or the
        ' default cell font, since those are still in use.
        Dim oldHeaderFont As Font = DataGridProfile.ColumnHeadersDefaultCellStyle.Font
        DataGridProfile.ColumnHeadersDefaultCellStyle.Font = New Font(Font, FontStyle.Regular)
        If oldHeaderFont IsNot Nothing AndAlso oldHeaderFont IsNot Font AndAlso oldHeaderFont IsNot DataGridProfile.Font AndAlso oldHeaderFont IsNot DataGridProfile.DefaultCellStyle.Font Then oldHeaderFont.Dispose()
        ' loading is raised only around the DataSource assignment, so code that tests the flag
        ' during rebinding sees True, and it is lowered again before the columns are styled.
        loading = True
        DataGridProfile.DataSource = X_Y_Table_Profile()
        loading = False
        DataGridProfile.Columns.Item(0).Width = 60
        DataGridProfile.Columns.Item(0).DefaultCellStyle.ForeColor = Color.Blue
        DataGridProfile.Columns.Item(1).Width = 140
        DataGridProfile.Columns.Item(1).DefaultCellStyle.ForeColor = Color.Crimson
        ' Values in the second column are shown with display_format_string.
        DataGridProfile.Columns.Item(1).DefaultCellStyle.Format = display_format_string

        ' The ascending sort on the first column sets the row order that the save reads fp pairs
        ' in.
        DataGridProfile.Sort(DataGridProfile.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
    End Sub
    ''' <summary>
    ''' Fills seven message boxes, eight alert boxes and sixteen message combos from the record, and
    ''' returns at once while loading is set.
    ''' </summary>
    Sub Draw_X_Y_Grid1()
        If loading = True Then Exit Sub

        ' TrimEnd removes the padding added when the messages were saved.
        TextBoxmessage0.Text = Smart_Display_comms.DM600_config.display_message(0).TrimEnd
        TextBoxmessage1.Text = Smart_Display_comms.DM600_config.display_message(1).TrimEnd
        TextBoxmessage2.Text = Smart_Display_comms.DM600_config.display_message(2).TrimEnd
        TextBoxmessage3.Text = Smart_Display_comms.DM600_config.display_message(3).TrimEnd
        TextBoxmessage4.Text = Smart_Display_comms.DM600_config.display_message(4).TrimEnd
        TextBoxmessage5.Text = Smart_Display_comms.DM600_config.display_message(5).TrimEnd
        TextBoxmessage6.Text = Smart_Display_comms.DM600_config.display_message(6).TrimEnd


        ' A nonzero alert value ticks its box.
        CheckBoxAlert0.Checked = Smart_Display_comms.DM600_config.display_alert(0)
        CheckBoxAlert1.Checked = Smart_Display_comms.DM600_config.display_alert(1)
        CheckBoxAlert2.Checked = Smart_Display_comms.DM600_config.display_alert(2)
        CheckBoxAlert3.Checked = Smart_Display_comms.DM600_config.display_alert(3)
        CheckBoxAlert4.Checked = Smart_Display_comms.DM600_config.display_alert(4)
        CheckBoxAlert5.Checked = Smart_Display_comms.DM600_config.display_alert(5)
        CheckBoxAlert6.Checked = Smart_Display_comms.DM600_config.display_alert(6)
        CheckBoxAlert7.Checked = Smart_Display_comms.DM600_config.display_alert(7)


        ' Stored values are used as indices; one outside a combo's range raises an error, which
        ' reaches gid_err when this runs from write_DM650VI_config_to_editor.
        ComboBoxMsgA0.SelectedIndex = Smart_Display_comms.DM600_config.display_messageA_on(0)
        ComboBoxMsgA1.SelectedIndex = Smart_Display_comms.DM600_config.display_messageA_on(1)
        ComboBoxMsgA2.SelectedIndex = Smart_Display_comms.DM600_config.display_messageA_on(2)
        ComboBoxMsgA3.SelectedIndex = Smart_Display_comms.DM600_config.display_messageA_on(3)
        ComboBoxMsgA4.SelectedIndex = Smart_Display_comms.DM600_config.display_messageA_on(4)
        ComboBoxMsgA5.SelectedIndex = Smart_Display_comms.DM600_config.display_messageA_on(5)
        ComboBoxMsgA6.SelectedIndex = Smart_Display_comms.DM600_config.display_messageA_on(6)
        ComboBoxMsgA7.SelectedIndex = Smart_Display_comms.DM600_config.display_messageA_on(7)


        ComboBoxMsgB0.SelectedIndex = Smart_Display_comms.DM600_config.display_messageB_on(0)
        ComboBoxMsgB1.SelectedIndex = Smart_Display_comms.DM600_config.display_messageB_on(1)
        ComboBoxMsgB2.SelectedIndex = Smart_Display_comms.DM600_config.display_messageB_on(2)
        ComboBoxMsgB3.SelectedIndex = Smart_Display_comms.DM600_config.display_messageB_on(3)
        ComboBoxMsgB4.SelectedIndex = Smart_Display_comms.DM600_config.display_messageB_on(4)
        ComboBoxMsgB5.SelectedIndex = Smart_Display_comms.DM600_config.display_messageB_on(5)
        ComboBoxMsgB6.SelectedIndex = Smart_Display_comms.DM600_config.display_messageB_on(6)
        ComboBoxMsgB7.SelectedIndex = Smart_Display_comms.DM600_config.display_messageB_on(7)
    End Sub
End Class
