' The form reads the device's logged minimum and maximum readings and shows each with its time and
' date. It keeps seven range thresholds in ascending order and copies the message, alert and
' advanced-mode choices into the shared DM600_config structure. Most handlers return at once while
' loading is True, so filling the controls from code neither writes back into DM600_config nor
' re-sorts the ranges. DM600_config.int(10) sets the decimals in the min/max labels, the range
' copy labels and the range spinners. The two button handlers call Command_READ_DM600_LOG_MANIFEST
' before reading or changing fields of smart_display_tag_manifest.
Partial Public Class DM650PM
    Inherits System.Windows.Forms.Form

    Private Sub ReadSetup_Click(sender As Object, e As EventArgs) Handles ReadSetup.Click
        ' Timer1 is stopped for the whole read and restarted on every exit path: the device error,
        ' the normal end and the error label.
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor

        ' Any runtime error in the read or the formatting jumps to L0, which shows a message and
        ' restores the timer and cursor. A label already set keeps its new text.
        On Error GoTo L0
        Dim retCode As FT_ERRORS
        Dim tempstring As String
        Dim date_day As String
        Dim date_month As String
        Dim date_year As String
        Dim time_hours As String
        Dim time_minutes As String
        Dim time_seconds As String

        ' If the manifest read fails, the handler returns before touching either label, so both
        ' keep their earlier text.
        retCode = Command_READ_DM600_LOG_MANIFEST(dserial, 1)
        If retCode <> FT_ERRORS.FT_OK Then
            MsgBox("Error reading calibration")
            Timer1.Enabled = True
            Cursor = Cursors.Default
            Exit Sub
        End If

        ' Each time part is padded to two digits: hours 7 becomes "07", 0 becomes "00", and 12
        ' stays "12".
        If smart_display_tag_manifest.min_log_time.hours > 9 Then
            time_hours = CStr(smart_display_tag_manifest.min_log_time.hours)
        Else
            time_hours = "0" & CStr(smart_display_tag_manifest.min_log_time.hours)
        End If
        If smart_display_tag_manifest.min_log_time.minutes > 9 Then
            time_minutes = CStr(smart_display_tag_manifest.min_log_time.minutes)
        Else
            time_minutes = "0" & CStr(smart_display_tag_manifest.min_log_time.minutes)
        End If
        If smart_display_tag_manifest.min_log_time.seconds > 9 Then
            time_seconds = CStr(smart_display_tag_manifest.min_log_time.seconds)
        Else
            time_seconds = "0" & CStr(smart_display_tag_manifest.min_log_time.seconds)
        End If

        If smart_display_tag_manifest.min_log_time.day > 9 Then
            date_day = CStr(smart_display_tag_manifest.min_log_time.day)
        Else
            date_day = "0" & CStr(smart_display_tag_manifest.min_log_time.day)
        End If
        If smart_display_tag_manifest.min_log_time.month > 9 Then
            date_month = CStr(smart_display_tag_manifest.min_log_time.month)
        Else
            date_month = "0" & CStr(smart_display_tag_manifest.min_log_time.month)
        End If

        ' The time is built as hh:mm:ss and the date as dd/mm/year in date_year. The year is not
        ' padded, so it prints with whatever digits it has.
        tempstring = time_hours & ":" & time_minutes & ":" & time_seconds
        date_year = date_day & "/" & date_month & "/" & CStr(smart_display_tag_manifest.min_log_time.year)

        ' The units string is trimmed once and reused for both labels, so trailing spaces from
        ' relay_b_title never appear before the "@".
        Dim tempunits = DM600_config.relay_b_title.TrimEnd()

        ' Values 2 to 5 select that many decimals, and any other value, including 0 and 1, gives
        ' one decimal. For example, with int(10)=3 a min_PV_range of 12.3456 shows as "12.346".
        ' This ladder differs from the one in SortRangedValues, where 0 gives no decimals and
        ' unknown values give five.
        If DM600_config.int(10) = 5 Then
            LabelMinDeviceReading.Text = Format(smart_display_tag_manifest.min_PV_range, "###0.00000") & " " & tempunits & " @ " & tempstring & " on " & date_year
        ElseIf DM600_config.int(10) = 4 Then
            LabelMinDeviceReading.Text = Format(smart_display_tag_manifest.min_PV_range, "###0.0000") & " " & tempunits & " @ " & tempstring & " on " & date_year
        ElseIf DM600_config.int(10) = 3 Then
            LabelMinDeviceReading.Text = Format(smart_display_tag_manifest.min_PV_range, "###0.000") & " " & tempunits & " @ " & tempstring & " on " & date_year
        ElseIf DM600_config.int(10) = 2 Then
            LabelMinDeviceReading.Text = Format(smart_display_tag_manifest.min_PV_range, "###0.00") & " " & tempunits & " @ " & tempstring & " on " & date_year
        Else
            LabelMinDeviceReading.Text = Format(smart_display_tag_manifest.min_PV_range, "###0.0") & " " & tempunits & " @ " & tempstring & " on " & date_year
        End If


        ' The same time and date variables are overwritten with the maximum's timestamp, so the
        ' minimum label must already be set by this point.
        If smart_display_tag_manifest.max_log_time.hours > 9 Then
            time_hours = CStr(smart_display_tag_manifest.max_log_time.hours)
        Else
            time_hours = "0" & CStr(smart_display_tag_manifest.max_log_time.hours)
        End If
        If smart_display_tag_manifest.max_log_time.minutes > 9 Then
            time_minutes = CStr(smart_display_tag_manifest.max_log_time.minutes)
        Else
            time_minutes = "0" & CStr(smart_display_tag_manifest.max_log_time.minutes)
        End If
        If smart_display_tag_manifest.max_log_time.seconds > 9 Then
            time_seconds = CStr(smart_display_tag_manifest.max_log_time.seconds)
        Else
            time_seconds = "0" & CStr(smart_display_tag_manifest.max_log_time.seconds)
        End If

        If smart_display_tag_manifest.max_log_time.day > 9 Then
            date_day = CStr(smart_display_tag_manifest.max_log_time.day)
        Else
            date_day = "0" & CStr(smart_display_tag_manifest.max_log_time.day)
        End If
        If smart_display_tag_manifest.max_log_time.month > 9 Then
            date_month = CStr(smart_display_tag_manifest.max_log_time.month)
        Else
            date_month = "0" & CStr(smart_display_tag_manifest.max_log_time.month)
        End If
        tempstring = time_hours & ":" & time_minutes & ":" & time_seconds
        date_year = date_day & "/" & date_month & "/" & CStr(smart_display_tag_manifest.max_log_time.year)

        ' The same decimal ladder as for the minimum is used, so both labels always show the same
        ' precision.
        If DM600_config.int(10) = 5 Then
            LabelMaximumDeviceReading.Text = Format(smart_display_tag_manifest.max_PV_range, "###0.00000") & " " & tempunits & " @ " & tempstring & " on " & date_year
        ElseIf DM600_config.int(10) = 4 Then
            LabelMaximumDeviceReading.Text = Format(smart_display_tag_manifest.max_PV_range, "###0.0000") & " " & tempunits & " @ " & tempstring & " on " & date_year
        ElseIf DM600_config.int(10) = 3 Then
            LabelMaximumDeviceReading.Text = Format(smart_display_tag_manifest.max_PV_range, "###0.000") & " " & tempunits & " @ " & tempstring & " on " & date_year
        ElseIf DM600_config.int(10) = 2 Then
            LabelMaximumDeviceReading.Text = Format(smart_display_tag_manifest.max_PV_range, "###0.00") & " " & tempunits & " @ " & tempstring & " on " & date_year
        Else
            LabelMaximumDeviceReading.Text = Format(smart_display_tag_manifest.max_PV_range, "###0.0") & " " & tempunits & " @ " & tempstring & " on " & date_year
        End If

        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
' Reached by any runtime error after the On Error line, including one raised by Format or by a
' label assignment, not only by device failures.
L0:
        MsgBox("Error reading calibration")
        Timer1.Enabled = True
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Reloads the seven ranges from DM600_config, clears every alert and sets the message
    ''' selectors to fixed indexes. Each control change raises its own changed event, and while
    ''' loading is False those handlers write the new state back into display_alert,
    ''' display_messageA_on and display_messageB_on.
    ''' </summary>
    Private Sub ResetRangesButton_Click(sender As Object, e As EventArgs) Handles ResetRangesButton.Click
        InputRangedValuesFromSensor()
        ' Unchecking a box that is already unchecked raises no CheckedChanged, so only the alerts
        ' that were set get written as False.
        CheckBoxAlert0.Checked = False
        CheckBoxAlert1.Checked = False
        CheckBoxAlert2.Checked = False
        CheckBoxAlert3.Checked = False
        CheckBoxAlert4.Checked = False
        CheckBoxAlert5.Checked = False
        CheckBoxAlert6.Checked = False
        CheckBoxAlert7.Checked = False

        ' In each row the first and last selector go to index 8 and the six between go to 0. Every
        ' selector therefore needs at least nine items, or setting SelectedIndex throws
        ' ArgumentOutOfRangeException.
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
    ''' Copies display_message_float(0) through (6) into the seven range spinners and then sets
    ''' their decimal places from int(10). A value outside a spinner's Minimum..Maximum makes the
    ''' Value assignment throw ArgumentOutOfRangeException.
    ''' </summary>
    Public Sub InputRangedValuesFromSensor()

        ' The decimal count is read once and applied after all values are loaded.
        Dim decimal_places As Integer = DM600_config.int(10)

        ' The same seven assignments run three times. Each assignment that changes a spinner
        ' raises ValueChanged, and while loading is False that handler sorts all seven spinners
        ' before the next assignment runs.
        For q As Integer = 1 To 3
            NumericUpDownRange1.Value = DM600_config.display_message_float(0)
            NumericUpDownRange2.Value = DM600_config.display_message_float(1)
            NumericUpDownRange3.Value = DM600_config.display_message_float(2)
            NumericUpDownRange4.Value = DM600_config.display_message_float(3)
            NumericUpDownRange5.Value = DM600_config.display_message_float(4)
            NumericUpDownRange6.Value = DM600_config.display_message_float(5)
            NumericUpDownRange7.Value = DM600_config.display_message_float(6)

        Next

        ' NumericUpDown.DecimalPlaces only accepts 0 to 99, so a value of int(10) outside that
        ' range throws here.
        NumericUpDownRange1.DecimalPlaces = decimal_places
        NumericUpDownRange2.DecimalPlaces = decimal_places
        NumericUpDownRange3.DecimalPlaces = decimal_places
        NumericUpDownRange4.DecimalPlaces = decimal_places
        NumericUpDownRange5.DecimalPlaces = decimal_places
        NumericUpDownRange6.DecimalPlaces = decimal_places
        NumericUpDownRange7.DecimalPlaces = decimal_places

    End Sub

    ''' <summary>
    ''' Notes the value of the spinner named by ComboSelection, sorts all seven ascending, writes
    ''' them back in order and mirrors them into the copy labels. It then focuses the first spinner
    ''' holding the noted value. For example, if the values are 4,2,3,6,7,8,9 after spinner 1 was
    ''' set to 4, they become 2,3,4,6,7,8,9 and focus moves to spinner 3.
    ''' </summary>
    Public Sub SortRangedValues(ByVal ComboSelection As Integer)
        Dim CurrentRange As Decimal = 0D
        Dim RangePrecision As String

        'Setup
        If ComboSelection = 1 Then
            ' A ComboSelection outside 1..7 leaves CurrentRange at 0, so focus goes to the first
            ' spinner holding 0, or stays where it is if none does.
            CurrentRange = NumericUpDownRange1.Value
        ElseIf ComboSelection = 2 Then
            CurrentRange = NumericUpDownRange2.Value
        ElseIf ComboSelection = 3 Then
            CurrentRange = NumericUpDownRange3.Value
        ElseIf ComboSelection = 4 Then
            CurrentRange = NumericUpDownRange4.Value
        ElseIf ComboSelection = 5 Then
            CurrentRange = NumericUpDownRange5.Value
        ElseIf ComboSelection = 6 Then
            CurrentRange = NumericUpDownRange6.Value
        ElseIf ComboSelection = 7 Then
            CurrentRange = NumericUpDownRange7.Value
        End If

        Dim FixedSens0 = Me.NumericUpDownRange1.Value
        Dim FixedSens1 = Me.NumericUpDownRange2.Value
        Dim FixedSens2 = Me.NumericUpDownRange3.Value
        Dim FixedSens3 = Me.NumericUpDownRange4.Value
        Dim FixedSens4 = Me.NumericUpDownRange5.Value
        Dim FixedSens5 = Me.NumericUpDownRange6.Value
        Dim FixedSens6 = Me.NumericUpDownRange7.Value

        Dim sens() As Decimal = {FixedSens0, FixedSens1, FixedSens2, FixedSens3, FixedSens4, FixedSens5, FixedSens6}
        ' Array.Sort orders the Decimal values ascending in place. Equal values stay adjacent, so
        ' duplicates end up in neighbouring spinners.
        Array.Sort(sens)

        ' Each write that changes a spinner raises its ValueChanged and re-enters this method
        ' while loading is False. The nested call reads a partly written set of spinners and moves
        ' focus itself.
        Me.NumericUpDownRange1.Value = sens(0)
        Me.NumericUpDownRange2.Value = sens(1)
        Me.NumericUpDownRange3.Value = sens(2)
        Me.NumericUpDownRange4.Value = sens(3)
        Me.NumericUpDownRange5.Value = sens(4)
        Me.NumericUpDownRange6.Value = sens(5)
        Me.NumericUpDownRange7.Value = sens(6)

        ' The values 0 to 4 map to that many decimals, and any other value, negative or above 4,
        ' gives five.
        If DM600_config.int(10) = 0 Then
            RangePrecision = "###0"
        ElseIf DM600_config.int(10) = 1 Then
            RangePrecision = "###0.0"
        ElseIf DM600_config.int(10) = 2 Then
            RangePrecision = "###0.00"
        ElseIf DM600_config.int(10) = 3 Then
            RangePrecision = "###0.000"
        ElseIf DM600_config.int(10) = 4 Then
            RangePrecision = "###0.0000"
        Else
            RangePrecision = "###0.00000"
        End If

        ' The labels show the values with the chosen decimals. For example, "###0.00" turns 1234.5
        ' into "1234.50" and 0.5 into "0.50", because the 0 before the point always prints a
        ' digit.
        Me.LabelCopyRange0.Text = Format(NumericUpDownRange1.Value, RangePrecision)
        Me.LabelCopyRange1.Text = Format(NumericUpDownRange2.Value, RangePrecision)
        Me.LabelCopyRange2.Text = Format(NumericUpDownRange3.Value, RangePrecision)
        Me.LabelCopyRange3.Text = Format(NumericUpDownRange4.Value, RangePrecision)
        Me.LabelCopyRange4.Text = Format(NumericUpDownRange5.Value, RangePrecision)
        Me.LabelCopyRange5.Text = Format(NumericUpDownRange6.Value, RangePrecision)
        Me.LabelCopyRange6.Text = Format(NumericUpDownRange7.Value, RangePrecision)

        'Find the one that was changed 
        If NumericUpDownRange1.Value = CurrentRange Then
            NumericUpDownRange1.Select()
        ElseIf NumericUpDownRange2.Value = CurrentRange Then
            NumericUpDownRange2.Select()
        ElseIf NumericUpDownRange3.Value = CurrentRange Then
            NumericUpDownRange3.Select()
        ElseIf NumericUpDownRange4.Value = CurrentRange Then
            NumericUpDownRange4.Select()
        ElseIf NumericUpDownRange5.Value = CurrentRange Then
            NumericUpDownRange5.Select()
        ElseIf NumericUpDownRange6.Value = CurrentRange Then
            NumericUpDownRange6.Select()
        ElseIf NumericUpDownRange7.Value = CurrentRange Then
            NumericUpDownRange7.Select()
        End If

    End Sub

    ''' <summary>
    ''' Every range spinner handler skips sorting while loading, so the values loaded from code are
    ''' not re-sorted during a load.
    ''' </summary>
    Private Sub NumericUpDownRange1_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDownRange1.ValueChanged
        If loading Then Exit Sub
        SortRangedValues(1)
    End Sub
    Private Sub NumericUpDownRange2_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDownRange2.ValueChanged
        If loading Then Exit Sub
        SortRangedValues(2)
    End Sub

    Private Sub NumericUpDownRange3_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDownRange3.ValueChanged
        If loading Then Exit Sub
        SortRangedValues(3)
    End Sub

    Private Sub NumericUpDownRange4_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDownRange4.ValueChanged
        If loading Then Exit Sub
        SortRangedValues(4)
    End Sub

    Private Sub NumericUpDownRange5_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDownRange5.ValueChanged
        If loading Then Exit Sub
        SortRangedValues(5)
    End Sub

    Private Sub NumericUpDownRange6_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDownRange6.ValueChanged
        If loading Then Exit Sub
        SortRangedValues(6)
    End Sub

    Private Sub NumericUpDownRange7_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDownRange7.ValueChanged
        If loading Then Exit Sub
        SortRangedValues(7)
    End Sub

    ''' <summary>
    ''' Backspace (code 8) always passes. Any other key is kept only if its lower-case form is in
    ''' allowedChars, so upper-case letters pass when their lower-case form is listed, and the typed
    ''' case is kept. A rejected key is turned into NUL and marked Handled, so the TextBox does not
    ''' insert it.
    ''' </summary>
    Private Sub TextBoxmessage6_KeyPress_1(sender As Object, e As KeyPressEventArgs) Handles TextBoxmessage6.KeyPress, TextBoxmessage5.KeyPress, TextBoxmessage4.KeyPress, TextBoxmessage3.KeyPress, TextBoxmessage2.KeyPress, TextBoxmessage1.KeyPress, TextBoxmessage0.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If allowedChars.Contains(e.KeyChar.ToString.ToLower) = False Then
                e.KeyChar = ChrW(0)
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub ButtonConDiagram_Click(sender As Object, e As EventArgs) Handles ButtonConDiagram.Click
        ' The setting is set to True before the wizard is created, so it is already in place when
        ' the wizard starts.
        My.Settings.DM650PMConnectionDiagramSelection = True
        Dim DMConnectionWizard As New DM650ConnectionWizard
        ' Show is modeless and returns at once, so each click opens another wizard window.
        DMConnectionWizard.Show()
    End Sub

    ''' <summary>
    ''' Takes the larger of floats(3) and floats(2) and picks a decimal selector index from it. The
    ''' thresholds follow six-digit values, 99999.9, 9999.99 and so on down to 9.99999: 120000 gives
    ''' index 0, 1500 gives index 2 and 5 gives index 5.
    ''' </summary>
    Private Sub range_decimal_point()
        Dim TempMaxRange As Decimal

        ' On a tie or a smaller floats(3), floats(2) is used. Both values are equal on a tie, so
        ' the result is the same either way.
        If DM600_config.floats(3) > DM600_config.floats(2) Then
            TempMaxRange = DM600_config.floats(3)
        Else
            TempMaxRange = DM600_config.floats(2)
        End If

        If CDbl(TempMaxRange) > 99999.9 Then
            cboDecimalPlaces.SelectedIndex = 0
        ElseIf CDbl(TempMaxRange) > 9999.99 Then
            cboDecimalPlaces.SelectedIndex = 1
        ElseIf CDbl(TempMaxRange) > 999.999 Then
            cboDecimalPlaces.SelectedIndex = 2
        ElseIf CDbl(TempMaxRange) > 99.9999 Then
            ' Negative and zero maxima fall through every comparison to the last branch, index 5.
            cboDecimalPlaces.SelectedIndex = 3
        ElseIf CDbl(TempMaxRange) > 9.99999 Then
            cboDecimalPlaces.SelectedIndex = 4
        Else
            cboDecimalPlaces.SelectedIndex = 5
        End If

    End Sub

    ''' <summary>
    ''' Unlike ReadSetup_Click, this handler leaves Timer1 running during both device calls and
    ''' changes only the cursor.
    ''' </summary>
    Private Sub SetTagContactButton_Click(sender As Object, e As EventArgs) Handles SetTagContactButton.Click
        On Error GoTo L0

        Cursor = Cursors.WaitCursor

        Dim retCode As FT_ERRORS
        ' The manifest is read first, so smart_display_tag_manifest holds the device's current
        ' contents and only the two fields below are replaced before the write.
        retCode = Command_READ_DM600_LOG_MANIFEST(dserial, 1)
        If retCode <> FT_ERRORS.FT_OK Then
            MsgBox("Error Sending Configuration")
            Cursor = Cursors.Default
            Exit Sub
        End If

        smart_display_tag_manifest.Tag_No = Tag_No.Text ' set the Tag Number
        ' The contact text is stored in the manifest's web_address field.
        smart_display_tag_manifest.web_address = Contact.Text ' set the Contact Number

        ' If this write fails, the same message as for a failed read is shown, so the user cannot
        ' tell which step failed.
        retCode = Command_WRITE_SMART_DISPLAY_MANIFEST(dserial, 1) ' Set the Tag Number and Contact Number
        If retCode <> FT_ERRORS.FT_OK Then
            MsgBox("Error Sending Configuration")
            Cursor = Cursors.Default
            Exit Sub
        End If

        Cursor = Cursors.Default
        Exit Sub
' After a failed call the message is shown and the steps after it do not run.
L0:
        MsgBox("Error Sending Configuration")
        Cursor = Cursors.Default
        Exit Sub
    End Sub

    ''' <summary>
    ''' Each selector stores its SelectedIndex, as a Byte, in the display_messageA_on slot with the
    ''' same digit. CByte of -1, the index when nothing is selected, raises OverflowException, and
    ''' no handler here catches it.
    ''' </summary>
    Private Sub ComboBoxMsgA0_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxMsgA0.SelectedIndexChanged
        If loading Then Exit Sub
        DM600_config.display_messageA_on(0) = CByte(Me.ComboBoxMsgA0.SelectedIndex)
    End Sub
    Private Sub ComboBoxMsgA1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxMsgA1.SelectedIndexChanged
        If loading Then Exit Sub
        DM600_config.display_messageA_on(1) = CByte(Me.ComboBoxMsgA1.SelectedIndex)
    End Sub
    Private Sub ComboBoxMsgA2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxMsgA2.SelectedIndexChanged
        If loading Then Exit Sub
        DM600_config.display_messageA_on(2) = CByte(Me.ComboBoxMsgA2.SelectedIndex)
    End Sub
    Private Sub ComboBoxMsgA3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxMsgA3.SelectedIndexChanged
        If loading Then Exit Sub
        DM600_config.display_messageA_on(3) = CByte(Me.ComboBoxMsgA3.SelectedIndex)
    End Sub
    Private Sub ComboBoxMsgA4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxMsgA4.SelectedIndexChanged
        If loading Then Exit Sub
        DM600_config.display_messageA_on(4) = CByte(Me.ComboBoxMsgA4.SelectedIndex)
    End Sub
    Private Sub ComboBoxMsgA5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxMsgA5.SelectedIndexChanged
        If loading Then Exit Sub
        DM600_config.display_messageA_on(5) = CByte(Me.ComboBoxMsgA5.SelectedIndex)
    End Sub
    Private Sub ComboBoxMsgA6_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxMsgA6.SelectedIndexChanged
        If loading Then Exit Sub
        DM600_config.display_messageA_on(6) = CByte(Me.ComboBoxMsgA6.SelectedIndex)
    End Sub
    Private Sub ComboBoxMsgA7_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxMsgA7.SelectedIndexChanged
        If loading Then Exit Sub
        DM600_config.display_messageA_on(7) = CByte(Me.ComboBoxMsgA7.SelectedIndex)
    End Sub

    ''' <summary>
    ''' The B selectors fill display_messageB_on in the same way as the A row fills
    ''' display_messageA_on, slot for slot.
    ''' </summary>
    Private Sub ComboBoxMsgB0_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxMsgB0.SelectedIndexChanged
        If loading Then Exit Sub
        DM600_config.display_messageB_on(0) = CByte(Me.ComboBoxMsgB0.SelectedIndex)
    End Sub
    Private Sub ComboBoxMsgB1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxMsgB1.SelectedIndexChanged
        If loading Then Exit Sub
        DM600_config.display_messageB_on(1) = CByte(Me.ComboBoxMsgB1.SelectedIndex)
    End Sub
    Private Sub ComboBoxMsgB2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxMsgB2.SelectedIndexChanged
        If loading Then Exit Sub
        DM600_config.display_messageB_on(2) = CByte(Me.ComboBoxMsgB2.SelectedIndex)
    End Sub
    Private Sub ComboBoxMsgB3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxMsgB3.SelectedIndexChanged
        If loading Then Exit Sub
        DM600_config.display_messageB_on(3) = CByte(Me.ComboBoxMsgB3.SelectedIndex)
    End Sub
    Private Sub ComboBoxMsgB4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxMsgB4.SelectedIndexChanged
        If loading Then Exit Sub
        DM600_config.display_messageB_on(4) = CByte(Me.ComboBoxMsgB4.SelectedIndex)
    End Sub
    Private Sub ComboBoxMsgB5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxMsgB5.SelectedIndexChanged
        If loading Then Exit Sub
        DM600_config.display_messageB_on(5) = CByte(Me.ComboBoxMsgB5.SelectedIndex)
    End Sub
    Private Sub ComboBoxMsgB6_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxMsgB6.SelectedIndexChanged
        If loading Then Exit Sub
        DM600_config.display_messageB_on(6) = CByte(Me.ComboBoxMsgB6.SelectedIndex)
    End Sub
    Private Sub ComboBoxMsgB7_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxMsgB7.SelectedIndexChanged
        If loading Then Exit Sub
        DM600_config.display_messageB_on(7) = CByte(Me.ComboBoxMsgB7.SelectedIndex)
    End Sub

    ''' <summary>
    ''' CBool of the CheckState gives False for Unchecked (0) and True for Checked (1), and also
    ''' True for Indeterminate (2).
    ''' </summary>
    Private Sub CheckBoxAlert0_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxAlert0.CheckedChanged
        If loading Then Exit Sub
        DM600_config.display_alert(0) = CBool(Me.CheckBoxAlert0.CheckState)
    End Sub
    Private Sub CheckBoxAlert1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxAlert1.CheckedChanged
        If loading Then Exit Sub
        DM600_config.display_alert(1) = CBool(Me.CheckBoxAlert1.CheckState)
    End Sub
    Private Sub CheckBoxAlert2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxAlert2.CheckedChanged
        If loading Then Exit Sub
        DM600_config.display_alert(2) = CBool(Me.CheckBoxAlert2.CheckState)
    End Sub
    Private Sub CheckBoxAlert3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxAlert3.CheckedChanged
        If loading Then Exit Sub
        DM600_config.display_alert(3) = CBool(Me.CheckBoxAlert3.CheckState)
    End Sub
    Private Sub CheckBoxAlert4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxAlert4.CheckedChanged
        If loading Then Exit Sub
        DM600_config.display_alert(4) = CBool(Me.CheckBoxAlert4.CheckState)
    End Sub
    Private Sub CheckBoxAlert5_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxAlert5.CheckedChanged
        If loading Then Exit Sub
        DM600_config.display_alert(5) = CBool(Me.CheckBoxAlert5.CheckState)
    End Sub
    Private Sub CheckBoxAlert6_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxAlert6.CheckedChanged
        If loading Then Exit Sub
        DM600_config.display_alert(6) = CBool(Me.CheckBoxAlert6.CheckState)
    End Sub
    Private Sub CheckBoxAlert7_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxAlert7.CheckedChanged
        If loading Then Exit Sub
        DM600_config.display_alert(7) = CBool(Me.CheckBoxAlert7.CheckState)
    End Sub


    ''' <summary>
    ''' Advanced mode is stored as 1 or 0 in int(4). CheckForAdvanced is called only after that
    ''' write, so it runs with the new value in place.
    ''' </summary>
    Private Sub AdvancedModeCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles AdvancedModeCheckBox.CheckedChanged
        If loading Then Exit Sub
        If Me.AdvancedModeCheckBox.Checked Then
            DM600_config.int(4) = 1
        Else
            DM600_config.int(4) = 0
        End If
        CheckForAdvanced()
    End Sub

End Class
