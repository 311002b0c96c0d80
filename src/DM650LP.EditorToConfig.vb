' Moves settings between the form's controls and the shared DM600_config and
' smart_display_tag_manifest stores, and fills DataTables from those stores.
' write_editor_into_DM650LP_config copies control values into the config. DefaultToEditor loads
' fixed factory values and then, unless loading is set, hands them to
' write_DM650LP_config_to_editor. Draw_X_Y_Grid1 copies message texts, alert flags and message
' selections back into the controls, and the DataTable builders read the same arrays. The loading
' flag gates the redraw and change handlers, and SyncClock_Click sends the PC clock to the device
' with Timer1 paused.
Partial Public Class DM650LP
    Inherits Form

#Region "code for the Default DM650LP_config"
    ''' <summary>
    ''' Always returns False, so callers get no success or failure signal from the result, and it
    ''' clears loading on the way out. It assumes every ComboBoxMsg control has a selected item,
    ''' because SelectedItem.ToString runs on each one.
    ''' </summary>
    Public Function write_editor_into_DM650LP_config() As Boolean
        ' These two input constants are fixed here whatever the editor shows; only the segment
        ' count and the profile points come from the form.
        DM600_config.config_input_float(0) = 2.8
        DM600_config.config_input_float(1) = 25

        ' PV_low and PV_high keep a copy of the profile output limits as well as floats(2) and
        ' floats(3), and both are read again below.
        PV_low = ProfileOutLo.Value
        DM600_config.floats(2) = PV_low

        PV_high = ProfileOutHi.Value

        DM600_config.floats(3) = PV_high
        DM600_config.config_input_byte(0) = 0
        DM600_config.config_input_byte(1) = 0
        ' The segment count stored here is also the upper bound of the profile copy loop below, so
        ' the grid must hold at least this many rows.
        DM600_config.config_input_byte(2) = segments.Value
        DM600_config.config_input_byte(3) = 5

        Dim config_cnt As Byte
        Dim config_ptr As Byte
        Dim input_xx As Decimal
        Dim output_yy As Decimal


        ' Clears all 48 profile slots first, so points left over from a longer earlier profile do
        ' not survive when fewer segments are written.
        For config_cnt = 0 To 47
            DM600_config.fp(config_cnt) = 0
        Next
        config_ptr = 0
        ' Each segment fills two consecutive fp slots as an x,y pair. For example, with 3 segments
        ' rows 0 to 2 land in fp(0..5) as x0,y0,x1,y1,x2,y2, and fp(6..47) stay zero.
        For config_cnt = 0 To (DM600_config.config_input_byte(2) - 1)

            input_xx = DataGridProfile.Rows(config_cnt).Cells(0).Value
            output_yy = DataGridProfile.Rows(config_cnt).Cells(1).Value


            DM600_config.fp(config_ptr) = input_xx
            DM600_config.fp(config_ptr + 1) = output_yy

            config_ptr += 2
        Next
        If AlertMessageCheckBox.Checked = True Then
            DM600_config.int(9) = 1
        Else
            DM600_config.int(9) = 0
        End If

        If PresetInput.Checked = True Then
            DM600_config.int(0) = 1
        Else
            DM600_config.int(0) = 0
        End If

        If SetX_Y.Checked = False Then
            DM600_config.int(1) = 0
        Else
            DM600_config.int(1) = 1    ' set through LabView only

        End If

        ' int(5) is written again further down from the same control, so both writes give the same
        ' value.
        DM600_config.int(5) = TemperatureIcon.SelectedIndex

        DM600_config.int(2) = cboMaths1.SelectedIndex
        ' Clean_string output is padded to 11 characters for the relay B title, while the log unit
        ' string keeps the unpadded text.
        DM600_config.relay_b_title = Clean_string(PV_Units.Text).PadRight(11, " ")
        smart_display_tag_manifest.log_unit_string = Clean_string(PV_Units.Text)

        ' Maps the null digits choice to a bit mask, as the binary notes show: index 1 sets three
        ' bits (7), index 2 sets two bits (3), and index 3 sets one bit (1). Any other index
        ' leaves int(12) as it was.
        If ComboBoxNullDigits.SelectedIndex() = 0 Then
            'zero digits
            DM600_config.int(12) = 0
        ElseIf ComboBoxNullDigits.SelectedIndex() = 1 Then
            DM600_config.int(12) = 7  '111
        ElseIf ComboBoxNullDigits.SelectedIndex() = 2 Then
            DM600_config.int(12) = 3  '011
        ElseIf ComboBoxNullDigits.SelectedIndex() = 3 Then
            DM600_config.int(12) = 1  '001
        End If

        DM600_config.int(14) = cboDecimalPlaces.SelectedIndex

        DM600_config.floats(15) = Preset_mA_value.Value
        If BarGraph_Log_Vol.Checked = True Then
            DM600_config.int(15) = 1

        Else
            DM600_config.int(15) = 0
        End If


        DM600_config.int(5) = TemperatureIcon.SelectedIndex

        ' floats(2) and floats(3) are rewritten from the same controls as above, so the later
        ' values match the earlier ones.
        DM600_config.floats(0) = 0
        DM600_config.floats(1) = 0

        PV_low = ProfileOutLo.Value
        DM600_config.floats(2) = PV_low

        PV_high = ProfileOutHi.Value
        DM600_config.floats(3) = PV_high

        If AdvancedModeCheckBox.Checked = True Then
            DM600_config.int(4) = 1
        Else
            DM600_config.int(4) = 0
        End If

        ' These zeros are only interim values, because floats(5) to floats(7) are overwritten from
        ' DeadBand, LowBand and HighBand further down.
        DM600_config.floats(5) = 0
        DM600_config.floats(6) = 0
        DM600_config.floats(7) = 0

        DM600_config.int(7) = cboRelay_Action.SelectedIndex

        DM600_config.display_message_float(0) = NumericUpDownRange1.Value
        DM600_config.display_message_float(1) = NumericUpDownRange2.Value
        DM600_config.display_message_float(2) = NumericUpDownRange3.Value
        DM600_config.display_message_float(3) = NumericUpDownRange4.Value
        DM600_config.display_message_float(4) = NumericUpDownRange5.Value
        DM600_config.display_message_float(5) = NumericUpDownRange6.Value
        DM600_config.display_message_float(6) = NumericUpDownRange7.Value

        ' CheckState as a number is 0 for unchecked and 1 for checked, so the alert flag stores 0
        ' or 1 for a two-state box.
        DM600_config.display_alert(0) = Math.Abs(CheckBoxAlert0.CheckState)
        DM600_config.display_alert(1) = Math.Abs(CheckBoxAlert1.CheckState)
        DM600_config.display_alert(2) = Math.Abs(CheckBoxAlert2.CheckState)
        DM600_config.display_alert(3) = Math.Abs(CheckBoxAlert3.CheckState)
        DM600_config.display_alert(4) = Math.Abs(CheckBoxAlert4.CheckState)
        DM600_config.display_alert(5) = Math.Abs(CheckBoxAlert5.CheckState)
        DM600_config.display_alert(6) = Math.Abs(CheckBoxAlert6.CheckState)
        DM600_config.display_alert(7) = Math.Abs(CheckBoxAlert7.CheckState)

        ' Stores the text of the chosen item, not its index. Draw_X_Y_Grid1 later uses this value
        ' as SelectedIndex, so the round trip only holds while the item at index n reads n.
        DM600_config.display_messageA_on(0) = ComboBoxMsgA0.SelectedItem.ToString
        DM600_config.display_messageA_on(1) = ComboBoxMsgA1.SelectedItem.ToString
        DM600_config.display_messageA_on(2) = ComboBoxMsgA2.SelectedItem.ToString
        DM600_config.display_messageA_on(3) = ComboBoxMsgA3.SelectedItem.ToString
        DM600_config.display_messageA_on(4) = ComboBoxMsgA4.SelectedItem.ToString
        DM600_config.display_messageA_on(5) = ComboBoxMsgA5.SelectedItem.ToString
        DM600_config.display_messageA_on(6) = ComboBoxMsgA6.SelectedItem.ToString
        DM600_config.display_messageA_on(7) = ComboBoxMsgA7.SelectedItem.ToString

        DM600_config.display_messageB_on(0) = ComboBoxMsgB0.SelectedItem.ToString
        DM600_config.display_messageB_on(1) = ComboBoxMsgB1.SelectedItem.ToString
        DM600_config.display_messageB_on(2) = ComboBoxMsgB2.SelectedItem.ToString
        DM600_config.display_messageB_on(3) = ComboBoxMsgB3.SelectedItem.ToString
        DM600_config.display_messageB_on(4) = ComboBoxMsgB4.SelectedItem.ToString
        DM600_config.display_messageB_on(5) = ComboBoxMsgB5.SelectedItem.ToString
        DM600_config.display_messageB_on(6) = ComboBoxMsgB6.SelectedItem.ToString
        DM600_config.display_messageB_on(7) = ComboBoxMsgB7.SelectedItem.ToString

        DM600_config.relay_message_on_A(0) = ComboBoxrelaymessage_on_A.SelectedIndex
        DM600_config.relay_message_on_A(1) = ComboBoxrelaymessage_off_A.SelectedIndex

        ' PadRight only pads: texts shorter than 33 characters are filled with spaces to 33, and
        ' longer texts are kept at their full length.
        DM600_config.display_message(0) = TextBoxmessage0.Text.PadRight(33, " ")
        DM600_config.display_message(1) = TextBoxmessage1.Text.PadRight(33, " ")
        DM600_config.display_message(2) = TextBoxmessage2.Text.PadRight(33, " ")
        DM600_config.display_message(3) = TextBoxmessage3.Text.PadRight(33, " ")
        DM600_config.display_message(4) = TextBoxmessage4.Text.PadRight(33, " ")
        DM600_config.display_message(5) = TextBoxmessage5.Text.PadRight(33, " ")
        DM600_config.display_message(6) = TextBoxmessage6.Text.PadRight(33, " ")

        DM600_config.int(8) = MessageLoopLoss.SelectedIndex

        ' floats(5), (6) and (7) take DeadBand, LowBand and HighBand here, replacing the zeros
        ' written earlier.
        DM600_config.floats(4) = SetPoint.Value
        DM600_config.floats(7) = HighBand.Value
        DM600_config.floats(6) = LowBand.Value
        DM600_config.floats(5) = DeadBand.Value

        ' The same two relay message indexes as above are written again, so their values do not
        ' change.
        DM600_config.relay_message_on_A(0) = ComboBoxrelaymessage_on_A.SelectedIndex
        DM600_config.relay_message_on_A(1) = ComboBoxrelaymessage_off_A.SelectedIndex
        DM600_config.relay_A_title = Relay_title.Text.PadRight(10, " ")

        'TripAlert
        If TripAlert.Checked = True Then
            DM600_config.int(3) = 1
        Else
            DM600_config.int(3) = 0
        End If

        loading = False

        Return False
    End Function
#End Region
#Region "new menu management"

    ''' <summary>
    ''' Writes fixed factory values into DM600_config and smart_display_tag_manifest, redraws the
    ''' profile grid and ranges, and then pushes everything into the editor unless loading is set.
    ''' On Error Resume Next makes any failing statement, including a ComboBox assignment, be
    ''' skipped silently.
    ''' </summary>
    Public Sub DefaultToEditor()

        Dim sPath As String
        Dim special_folder As New specialfolder
        On Error Resume Next

        '**************************************
        '   first delete the contents of the default editor
        '***************************************

        sPath = Nothing

        Cursor = Cursors.WaitCursor

        ' The first eight profile slots take set values, and the loop below fills the rest in
        ' pairs.
        DM600_config.fp(0) = 2.8
        DM600_config.fp(1) = -75
        DM600_config.fp(2) = 4
        DM600_config.fp(3) = 0
        DM600_config.fp(4) = 20
        DM600_config.fp(5) = 100
        DM600_config.fp(6) = 25
        DM600_config.fp(7) = 13.125

        ' The counter runs 8, 10, ..., 42, which is 18 pairs. Each pair gets 4 in its even slot
        ' and 0 in the odd slot, so slots 8 to 43 are covered.
        For profile_write_counter As Byte = 8 To 42 Step 2
            DM600_config.fp(profile_write_counter) = 4
            DM600_config.fp(profile_write_counter + 1) = 0
        Next


        DM600_config.title = "mA"
        DM600_config.units = "   "
        DM600_config.config_input_float(0) = 2.8
        DM600_config.config_input_float(1) = 25
        DM600_config.config_input_float(2) = -75
        DM600_config.config_input_float(3) = 13.125
        DM600_config.config_input_byte(0) = 0
        DM600_config.config_input_byte(1) = 0
        DM600_config.config_input_byte(2) = 4
        DM600_config.config_input_byte(3) = 5

        DM600_config.floats(0) = 0
        DM600_config.floats(1) = 0
        DM600_config.floats(2) = 0
        DM600_config.floats(3) = 100
        DM600_config.floats(4) = 25
        DM600_config.floats(5) = 1
        DM600_config.floats(6) = 20
        DM600_config.floats(7) = 30
        DM600_config.floats(8) = 0
        DM600_config.floats(9) = 0
        DM600_config.floats(10) = 0
        DM600_config.floats(11) = 0
        DM600_config.floats(12) = 500
        DM600_config.floats(13) = 30
        DM600_config.floats(14) = 0
        DM600_config.floats(15) = 12

        ' int(6) is not set here, so it keeps whatever value it had before.
        DM600_config.int(0) = 0
        DM600_config.int(1) = 0
        DM600_config.int(2) = 0
        DM600_config.int(3) = 1
        DM600_config.int(4) = 0
        DM600_config.int(5) = 0
        DM600_config.int(7) = 0
        DM600_config.int(8) = 0
        DM600_config.int(9) = 0
        DM600_config.int(10) = 0           '  DM650LP_ENABLE_ILLUMINATION_EDITOR=10
        DM600_config.int(11) = 0
        DM600_config.int(12) = 0
        DM600_config.int(13) = 0
        DM600_config.int(14) = 0
        DM600_config.int(15) = 0

        ' The input limits are set to ±9999.9 for the default configuration.
        in_min = -9999.9
        in_max = 9999.9
        Cursor = Cursors.Default

        'default tag numbers to editor
        DM600_config.display_message(0) = "Custom Message 1               "
        DM600_config.display_message(1) = "Custom Message 2               "
        DM600_config.display_message(2) = "Custom Message 3               "
        DM600_config.display_message(3) = "Custom Message 4               "
        DM600_config.display_message(4) = "Custom Message 5               "
        DM600_config.display_message(5) = "Custom Message 6               "
        DM600_config.display_message(6) = "Custom Message 7               "

        DM600_config.display_temperature_on(0) = 1
        DM600_config.display_temperature_on(1) = 1
        DM600_config.display_temperature_on(2) = 1
        DM600_config.display_temperature_on(3) = 1
        DM600_config.display_temperature_on(4) = 1
        DM600_config.display_temperature_on(5) = 1
        DM600_config.display_temperature_on(6) = 1
        DM600_config.display_temperature_on(7) = 1

        DM600_config.display_alert(0) = 0
        DM600_config.display_alert(1) = 0
        DM600_config.display_alert(2) = 0
        DM600_config.display_alert(3) = 0
        DM600_config.display_alert(4) = 0
        DM600_config.display_alert(5) = 0
        DM600_config.display_alert(6) = 0

        DM600_config.display_alert(7) = 0

        DM600_config.display_messageA_on(0) = 0
        DM600_config.display_messageA_on(1) = 0
        DM600_config.display_messageA_on(2) = 0
        DM600_config.display_messageA_on(3) = 0
        DM600_config.display_messageA_on(4) = 0
        DM600_config.display_messageA_on(5) = 0
        DM600_config.display_messageA_on(6) = 0
        DM600_config.display_messageA_on(7) = 0

        DM600_config.display_messageB_on(0) = 0
        DM600_config.display_messageB_on(1) = 0
        DM600_config.display_messageB_on(2) = 0
        DM600_config.display_messageB_on(3) = 0
        DM600_config.display_messageB_on(4) = 0
        DM600_config.display_messageB_on(5) = 0
        DM600_config.display_messageB_on(6) = 0
        DM600_config.display_messageB_on(7) = 0

        ' The ComboBoxes are set by item text "0", which matches the zeroed message selections
        ' only if such an item exists in each list.
        ComboBoxMsgA0.SelectedItem = "0"
        ComboBoxMsgA1.SelectedItem = "0"
        ComboBoxMsgA2.SelectedItem = "0"
        ComboBoxMsgA3.SelectedItem = "0"
        ComboBoxMsgA4.SelectedItem = "0"
        ComboBoxMsgA5.SelectedItem = "0"
        ComboBoxMsgA6.SelectedItem = "0"
        ComboBoxMsgA7.SelectedItem = "0"

        ComboBoxMsgB0.SelectedItem = "0"
        ComboBoxMsgB1.SelectedItem = "0"
        ComboBoxMsgB2.SelectedItem = "0"
        ComboBoxMsgB3.SelectedItem = "0"
        ComboBoxMsgB4.SelectedItem = "0"
        ComboBoxMsgB5.SelectedItem = "0"
        ComboBoxMsgB6.SelectedItem = "0"
        ComboBoxMsgB7.SelectedItem = "0"

        'set L7 to L8 1 & 2 alarms


        DM600_config.relay_message_on_A(0) = 6
        DM600_config.relay_message_on_A(1) = 7

        'Log Rate 0 disabled 1 30 seconds 2 60 seconds 3 five minutes etc...
        smart_display_tag_manifest.Log_Rate = 0

        'Log Roll over 0 = No, 1 = Yes
        smart_display_tag_manifest.Log_rollover = 0

        'Max Logs
        smart_display_tag_manifest.Max_Logs = 5000

        smart_display_tag_manifest.delayed_start = 0

        smart_display_tag_manifest.password_byte_0 = 0
        smart_display_tag_manifest.password_byte_1 = 0
        smart_display_tag_manifest.password_byte_2 = 0
        smart_display_tag_manifest.password_byte_3 = 0

        DM600_config.relay_A_title = "RELAY     "

        ' These placeholder strings stand until a read from the device replaces them.
        smart_display_tag_manifest.Tag_No = "Click 'Read' to download"
        smart_display_tag_manifest.web_address = "Click 'Read' to download"

        Draw_X_Y_Grid_Profile()

        ' The display range and scaling are worked out before the early exit, so they are
        ' refreshed even while loading.
        Call set_display_range(1)
        scale_ranges()
        If loading = True Then Exit Sub

        'load the default settings to the editor
        write_DM650LP_config_to_editor()

    End Sub

#End Region
#Region "Draw Grid set datatable for labview writes and draw text box"

    ''' <summary>
    ''' Copies message texts, alert flags and A/B message selections from DM600_config into the
    ''' controls, and does nothing while loading. TrimEnd removes the spaces added by PadRight(33)
    ''' when saving, so the text boxes show the bare messages.
    ''' </summary>
    Public Sub Draw_X_Y_Grid1()

        If loading = True Then Exit Sub
        TextBoxmessage0.Text = DM600_config.display_message(0).TrimEnd
        TextBoxmessage1.Text = DM600_config.display_message(1).TrimEnd
        TextBoxmessage2.Text = DM600_config.display_message(2).TrimEnd
        TextBoxmessage3.Text = DM600_config.display_message(3).TrimEnd
        TextBoxmessage4.Text = DM600_config.display_message(4).TrimEnd
        TextBoxmessage5.Text = DM600_config.display_message(5).TrimEnd
        TextBoxmessage6.Text = DM600_config.display_message(6).TrimEnd

        ' A nonzero alert value checks the box and zero clears it.
        CheckBoxAlert0.Checked = DM600_config.display_alert(0)
        CheckBoxAlert1.Checked = DM600_config.display_alert(1)
        CheckBoxAlert2.Checked = DM600_config.display_alert(2)
        CheckBoxAlert3.Checked = DM600_config.display_alert(3)
        CheckBoxAlert4.Checked = DM600_config.display_alert(4)
        CheckBoxAlert5.Checked = DM600_config.display_alert(5)
        CheckBoxAlert6.Checked = DM600_config.display_alert(6)
        CheckBoxAlert7.Checked = DM600_config.display_alert(7)
        ' The stored value is used as the list position, so a value past the end of a list raises
        ' an error when it is assigned.
        ComboBoxMsgA0.SelectedIndex = DM600_config.display_messageA_on(0)
        ComboBoxMsgA1.SelectedIndex = DM600_config.display_messageA_on(1)
        ComboBoxMsgA2.SelectedIndex = DM600_config.display_messageA_on(2)
        ComboBoxMsgA3.SelectedIndex = DM600_config.display_messageA_on(3)
        ComboBoxMsgA4.SelectedIndex = DM600_config.display_messageA_on(4)
        ComboBoxMsgA5.SelectedIndex = DM600_config.display_messageA_on(5)
        ComboBoxMsgA6.SelectedIndex = DM600_config.display_messageA_on(6)
        ComboBoxMsgA7.SelectedIndex = DM600_config.display_messageA_on(7)

        ComboBoxMsgB0.SelectedIndex = DM600_config.display_messageB_on(0)
        ComboBoxMsgB1.SelectedIndex = DM600_config.display_messageB_on(1)
        ComboBoxMsgB2.SelectedIndex = DM600_config.display_messageB_on(2)
        ComboBoxMsgB3.SelectedIndex = DM600_config.display_messageB_on(3)
        ComboBoxMsgB4.SelectedIndex = DM600_config.display_messageB_on(4)
        ComboBoxMsgB5.SelectedIndex = DM600_config.display_messageB_on(5)
        ComboBoxMsgB6.SelectedIndex = DM600_config.display_messageB_on(6)
        ComboBoxMsgB7.SelectedIndex = DM600_config.display_messageB_on(7)

    End Sub

#End Region

    ''' <summary>
    ''' Same as the message part of Draw_X_Y_Grid1 but without TrimEnd, so the padding spaces stay
    ''' in the text boxes.
    ''' </summary>
    Public Sub Draw_X_Y_Grid_Sections()
        If loading = True Then Exit Sub
        TextBoxmessage0.Text = DM600_config.display_message(0)
        TextBoxmessage1.Text = DM600_config.display_message(1)
        TextBoxmessage2.Text = DM600_config.display_message(2)
        TextBoxmessage3.Text = DM600_config.display_message(3)
        TextBoxmessage4.Text = DM600_config.display_message(4)
        TextBoxmessage5.Text = DM600_config.display_message(5)
        TextBoxmessage6.Text = DM600_config.display_message(6)

    End Sub

    ''' <summary>
    ''' Builds a single Decimal column titled with the current input units and holds seven range
    ''' values from display_message_float(0..6). Each value goes through a two-decimal format and is
    ''' converted back to Decimal, so 3.5 is stored as 3.50.
    ''' </summary>
    Public Function X_Y_Table_sections() As DataTable
        Dim my_table As New DataTable

        my_table.Columns.Add("Range " & input_units, GetType(Decimal))
        For q As Byte = 1 To 7
            my_table.Rows.Add(Format(DM600_config.display_message_float(q - 1), "##0.00"))
        Next q
        Return my_table

    End Function
    ''' <summary>
    ''' Gives eight Boolean rows, where row q-1 holds display_temperature_on(q-1) and nonzero reads
    ''' as True.
    ''' </summary>
    Public Function temperature_selection() As DataTable
        Dim my_table As New DataTable

        my_table.Columns.Add("temperature_select", GetType(Boolean))
        For q As Byte = 1 To 8
            my_table.Rows.Add(DM600_config.display_temperature_on(q - 1))
        Next q
        Return my_table

    End Function
    ''' <summary>
    ''' Gives eight Boolean rows, where row q-1 holds display_alert(q-1) and nonzero reads as True.
    ''' </summary>
    Public Function alert_selection() As DataTable
        Dim my_table As New DataTable

        my_table.Columns.Add("alert_select", GetType(Boolean))
        For q As Byte = 1 To 8
            my_table.Rows.Add(DM600_config.display_alert(q - 1))
        Next q
        Return my_table

    End Function

    ''' <summary>
    ''' Gives eight Byte rows from display_messageA_on, so each stored value must convert to a
    ''' number from 0 to 255.
    ''' </summary>
    Public Function message_selection_A() As DataTable
        Dim my_table As New DataTable

        my_table.Columns.Add("Message", GetType(Byte))
        For q As Byte = 1 To 8
            my_table.Rows.Add(DM600_config.display_messageA_on(q - 1))
        Next q
        Return my_table

    End Function
    ''' <summary>
    ''' Gives eight Byte rows from display_messageB_on, with the same 0 to 255 rule as the A table.
    ''' </summary>
    Public Function message_selection_B() As DataTable
        Dim my_table As New DataTable

        my_table.Columns.Add("Message", GetType(Byte))
        For q As Byte = 1 To 8
            my_table.Rows.Add(DM600_config.display_messageB_on(q - 1))
        Next q
        Return my_table

    End Function


    ''' <summary>
    ''' Ignored while loading, so text set by code does not raise the unsaved-change warning.
    ''' </summary>
    Private Sub txtTagNumber1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading Then Exit Sub
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' Timer1 is stopped during the exchange and restarted on both the success and the failure
    ''' path, and the cursor is restored on both as well.
    ''' </summary>
    Private Sub SyncClock_Click(sender As Object, e As EventArgs) Handles SyncClock.Click
        Timer1.Enabled = 0
        Cursor = Cursors.WaitCursor

        ' The backslash makes the slash a literal character, so the date is dd/MM/yy whatever the
        ' culture's separator is. The time uses the 24-hour clock.
        Economy_DIN_Comms.ecodin_date = Date.Now.ToString("dd\/MM\/yy")
        Economy_DIN_Comms.ecodin_time = Date.Now.ToString("HH:mm:ss")

        ' Weekday counts Sunday as 1 by default, so after subtracting 1 Sunday is 0 and Saturday
        ' is 6.
        Economy_DIN_Comms.ecodin_Day = Weekday(Date.Now) - 1

        Dim ftstatus As Globals.FT_ERRORS

        ' Any status other than FT_OK jumps to label a, which shows a message before it restores
        ' the timer and the cursor.
        ftstatus = Command_SYNC_DM600_RTC(dserial, 1)
        If ftstatus = Globals.FT_ERRORS.FT_OK Then
        Else : GoTo a
        End If

        Timer1.Enabled = 1
        Cursor = Cursors.Default

        Exit Sub
a:      MsgBox("Clear Max Min did not work")

        Timer1.Enabled = 1

        Cursor = Cursors.Default
        Exit Sub

    End Sub

End Class
