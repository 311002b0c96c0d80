' Drives the advanced-settings and device-maintenance parts of the DM650TM form. CheckForAdvanced
' switches a block of range, message and display controls on or off together. The range boxes are
' filled from DM600_config and re-sorted through their ValueChanged handlers. Most button handlers
' first call Command_READ_DM600_LOG_MANIFEST over dserial, which fills the shared
' smart_display_tag_manifest; they then either show its fields or edit a few and write the whole
' manifest back. Most device handlers also stop Timer1 and show a wait cursor, restoring both on
' every exit path, and the loading flag keeps changes made in code from triggering display updates
' or sorting.
Partial Public Class DM650TM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both branches touch exactly the same controls, one with True and one with False, so a
    ''' control added to one branch must be added to the other or it will stay stuck in its last
    ''' state. Of the range boxes, only the Fahrenheit _F boxes are toggled here;
    ''' NumericUpDownRange1 to 7 keep whatever Enabled state they already have.
    ''' </summary>
    Sub CheckForAdvanced()
        ' The checkbox state is read each time rather than passed in, so this can be called from
        ' the checkbox handler or from setup code and it will always match what the user sees.
        If chkAdvancedMode.Checked Then

            NumericUpDownRange1_F.Enabled = True
            NumericUpDownRange2_F.Enabled = True
            NumericUpDownRange3_F.Enabled = True
            NumericUpDownRange4_F.Enabled = True
            NumericUpDownRange5_F.Enabled = True
            NumericUpDownRange6_F.Enabled = True
            NumericUpDownRange7_F.Enabled = True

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
            LabelNumber9.Enabled = True
            LabelNumber10.Enabled = True
            LabelNumber11.Enabled = True

            TextBoxMsgDisplay.Enabled = True
            TextBoxmessage0.Enabled = True
            TextBoxmessage1.Enabled = True
            TextBoxmessage1.Enabled = True
            TextBoxmessage2.Enabled = True
            TextBoxmessage3.Enabled = True
            TextBoxmessage4.Enabled = True
            TextBoxmessage5.Enabled = True
            TextBoxmessage6.Enabled = True
            TextBoxSensorError.Enabled = True
            TextBoxMsgAmb.Enabled = True
            TextBoxTimeDateNow.Enabled = True
            lblRelayMessage.Enabled = True
            LabelDisplayMenu.Enabled = True
            AlertMessageCheckBox.Enabled = True
            ComboBoxrelaymessage_on_A.Enabled = True
            ComboBoxrelaymessage_off_A.Enabled = True

            ' While loading is set, only the Enabled flags change, so restoring a saved mode at
            ' start-up neither refreshes the display mode nor raises the warning.
            If Not loading Then
                update_display_mode()
                ' The warning strip is shown after any user toggle, whichever direction it went.
                ToolStripWarning.Visible = True
            End If
        Else
            NumericUpDownRange1_F.Enabled = False
            NumericUpDownRange2_F.Enabled = False
            NumericUpDownRange3_F.Enabled = False
            NumericUpDownRange4_F.Enabled = False
            NumericUpDownRange5_F.Enabled = False
            NumericUpDownRange6_F.Enabled = False
            NumericUpDownRange7_F.Enabled = False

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
            LabelNumber9.Enabled = False
            LabelNumber10.Enabled = False
            LabelNumber11.Enabled = False

            TextBoxMsgDisplay.Enabled = False
            TextBoxmessage0.Enabled = False
            TextBoxmessage1.Enabled = False
            TextBoxmessage1.Enabled = False
            TextBoxmessage2.Enabled = False
            TextBoxmessage3.Enabled = False
            TextBoxmessage4.Enabled = False
            TextBoxmessage5.Enabled = False
            TextBoxmessage6.Enabled = False
            TextBoxSensorError.Enabled = False
            TextBoxMsgAmb.Enabled = False
            TextBoxTimeDateNow.Enabled = False
            lblRelayMessage.Enabled = False
            LabelDisplayMenu.Enabled = False
            AlertMessageCheckBox.Enabled = False
            ComboBoxrelaymessage_on_A.Enabled = False
            ComboBoxrelaymessage_off_A.Enabled = False

            ' Same guard as the enabling branch, so switching advanced mode off at runtime also
            ' refreshes the display mode and shows the warning.
            If Not loading Then
                update_display_mode()
                ToolStripWarning.Visible = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Copies the seven stored range values from DM600_config.display_message_float(0..6) into the
    ''' Celsius boxes, then derives each Fahrenheit box from the Celsius value just set.
    ''' </summary>
    Sub InputRangedValuesFromSensor()
        Dim I As Integer
        For I = 1 To 3
            ' Format returns a string such as "25.00", which VB converts back to Decimal for
            ' Value; a result outside a box's Minimum..Maximum makes NumericUpDown throw. Each
            ' assignment that changes a value raises ValueChanged, which calls SortRangedValues
            ' unless loading is set.
            NumericUpDownRange1.Value = Format(DM600_config.display_message_float(0), "##0.00")
            NumericUpDownRange2.Value = Format(DM600_config.display_message_float(1), "##0.00")
            NumericUpDownRange3.Value = Format(DM600_config.display_message_float(2), "##0.00")
            NumericUpDownRange4.Value = Format(DM600_config.display_message_float(3), "##0.00")
            NumericUpDownRange5.Value = Format(DM600_config.display_message_float(4), "##0.00")
            NumericUpDownRange6.Value = Format(DM600_config.display_message_float(5), "##0.00")
            NumericUpDownRange7.Value = Format(DM600_config.display_message_float(6), "##0.00")

            ' Fahrenheit is Celsius times 1.8 plus 32, so a Celsius box holding 25.00 puts 77.00
            ' in its _F box; the F value is taken from the already rounded Celsius box, not from
            ' the raw float.
            NumericUpDownRange1_F.Value = (NumericUpDownRange1.Value * 1.8) + 32
            NumericUpDownRange2_F.Value = (NumericUpDownRange2.Value * 1.8) + 32
            NumericUpDownRange3_F.Value = (NumericUpDownRange3.Value * 1.8) + 32
            NumericUpDownRange4_F.Value = (NumericUpDownRange4.Value * 1.8) + 32
            NumericUpDownRange5_F.Value = (NumericUpDownRange5.Value * 1.8) + 32
            NumericUpDownRange6_F.Value = (NumericUpDownRange6.Value * 1.8) + 32
            NumericUpDownRange7_F.Value = (NumericUpDownRange7.Value * 1.8) + 32
        Next I
    End Sub

    ''' <summary>
    ''' Restores the range table to the values held in DM600_config and puts the alert and message
    ''' columns back to fixed defaults.
    ''' </summary>
    Private Sub ResetRangesButton_Click(sender As System.Object, e As System.EventArgs) Handles ResetRangesButton.Click
        InputRangedValuesFromSensor()

        ' All eight alert checkboxes, rows 0 to 7, are cleared.
        CheckBoxAlert0.Checked = False
        CheckBoxAlert1.Checked = False
        CheckBoxAlert2.Checked = False
        CheckBoxAlert3.Checked = False
        CheckBoxAlert4.Checked = False
        CheckBoxAlert5.Checked = False
        CheckBoxAlert6.Checked = False
        CheckBoxAlert7.Checked = False
        ' The message combos get index 8 in the first and last rows (0 and 7) of both the A and B
        ' columns and index 0 in rows 1 to 6, so each combo must hold at least nine items or these
        ' assignments throw.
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
    ''' Each of the seven handlers passes its own box number (1 to 7) to SortRangedValues. The
    ''' loading check skips sorting while values are being filled in by code at start-up.
    ''' </summary>
    Private Sub NumericUpDownRange1_ValueChanged(sender As System.Object, e As System.EventArgs) Handles NumericUpDownRange1.ValueChanged
        If loading = False Then
            Call SortRangedValues(1)
        End If
    End Sub

    Private Sub NumericUpDownRange2_ValueChanged(sender As System.Object, e As System.EventArgs) Handles NumericUpDownRange2.ValueChanged
        If loading = False Then
            Call SortRangedValues(2)
        End If
    End Sub

    Private Sub NumericUpDownRange3_ValueChanged(sender As System.Object, e As System.EventArgs) Handles NumericUpDownRange3.ValueChanged
        If loading = False Then
            Call SortRangedValues(3)
        End If
    End Sub


    Private Sub NumericUpDownRange4_ValueChanged(sender As System.Object, e As System.EventArgs) Handles NumericUpDownRange4.ValueChanged
        If loading = False Then
            Call SortRangedValues(4)
        End If
    End Sub


    Private Sub NumericUpDownRange5_ValueChanged(sender As System.Object, e As System.EventArgs) Handles NumericUpDownRange5.ValueChanged
        If loading = False Then
            Call SortRangedValues(5)
        End If
    End Sub
    Private Sub NumericUpDownRange6_ValueChanged(sender As System.Object, e As System.EventArgs) Handles NumericUpDownRange6.ValueChanged
        If loading = False Then
            Call SortRangedValues(6)
        End If
    End Sub

    Private Sub NumericUpDownRange7_ValueChanged(sender As System.Object, e As System.EventArgs) Handles NumericUpDownRange7.ValueChanged
        If loading = False Then
            Call SortRangedValues(7)
        End If
    End Sub
    ''' <summary>
    ''' Filters typed characters against allowedChars. Keys that are not allowed are swallowed
    ''' before they reach the text box.
    ''' </summary>
    Private Sub TextBoxmessage6_KeyPress_1(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs)


        ' Character code 8 is Backspace, which is always let through so the user can delete text
        ' even though it is not in allowedChars.
        If Asc(e.KeyChar) = 8 Then

        Else

            ' The key is lowercased before the lookup, so "A" is checked as "a" and upper and
            ' lower case of a letter are accepted or refused together.
            If Not allowedChars.Contains(e.KeyChar.ToString.ToLower()) Then
                ' Handle the keypress
                e.KeyChar = ChrW(0)
                e.Handled = True
            End If

        End If
    End Sub


    ''' <summary>
    ''' Reads the device manifest and shows its Tag_No and web_address fields in the Tag_No and
    ''' Contact boxes.
    ''' </summary>
    Private Sub ReadTagButton_Click(sender As System.Object, e As System.EventArgs) Handles ReadTagButton.Click
        Dim ftstat As FT_ERRORS
        Me.Cursor = Cursors.WaitCursor

        ' Any runtime error jumps to Err_Handler, which only restores the cursor and shows no
        ' message. The success path also falls through into that label, so the cursor reset there
        ' serves both paths.
        On Error GoTo Err_Handler
        ftstat = Command_READ_DM600_LOG_MANIFEST(dserial, 1)
        If ftstat <> FT_ERRORS.FT_OK Then
            MsgBox("Error reading calibration")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        Tag_No.Text = smart_display_tag_manifest.Tag_No
        Contact.Text = smart_display_tag_manifest.web_address

Err_Handler:
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Read-modify-write: the manifest is read first, so the write-back carries the fields just
    ''' read, with only the tag number and contact replaced from the form.
    ''' </summary>
    Private Sub SetTagContactButton_Click(sender As System.Object, e As System.EventArgs) Handles SetTagContactButton.Click
        Dim ftstat As FT_ERRORS

        On Error GoTo Err_Handler
        Me.Cursor = Cursors.WaitCursor

        ftstat = Command_READ_DM600_LOG_MANIFEST(dserial, 1)
        If ftstat <> FT_ERRORS.FT_OK Then
            MsgBox("Error Sending Configuration")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' Text from the form is copied as typed; no length or content check is done here before
        ' the manifest is sent.
        smart_display_tag_manifest.Tag_No = Tag_No.Text
        smart_display_tag_manifest.web_address = Contact.Text

        ftstat = Command_WRITE_SMART_DISPLAY_MANIFEST(dserial, 1)
        If ftstat <> FT_ERRORS.FT_OK Then
            MsgBox("Error Sending Configuration")
        Else
        End If
        Me.Cursor = Cursors.Default
        Exit Sub

Err_Handler:
        MsgBox("Error Sending Configuration")
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub

    ''' <summary>
    ''' Reads the device manifest and shows its minimum and maximum process values, each with the
    ''' time it was logged. Timer1 stays off while the device is being read.
    ''' </summary>
    Private Sub ReadSetup_Click(sender As System.Object, e As System.EventArgs) Handles ReadSetup.Click
        Dim ftstat As FT_ERRORS
        Dim date_s, date_d, time_s, time_m, time_h As String
        Dim time_con, date_con, message As String

        Timer1.Enabled = False

        Me.Cursor = Cursors.WaitCursor
        On Error GoTo Err_Handler

        ftstat = Command_READ_DM600_LOG_MANIFEST(dserial, 1)
        If ftstat <> FT_ERRORS.FT_OK Then
            MsgBox("Error reading calibration")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' Each time part below 10 gets a leading zero, so hours 8, minutes 5 and seconds 9 become
        ' "08:05:09", while values of 10 or more are used as they are.
        If smart_display_tag_manifest.min_log_time.hours > 9 Then
            time_h = smart_display_tag_manifest.min_log_time.hours
        Else
            time_h = "0" & smart_display_tag_manifest.min_log_time.hours
        End If
        If smart_display_tag_manifest.min_log_time.minutes > 9 Then
            time_m = smart_display_tag_manifest.min_log_time.minutes
        Else
            time_m = "0" & smart_display_tag_manifest.min_log_time.minutes
        End If

        If smart_display_tag_manifest.min_log_time.seconds > 9 Then
            time_s = smart_display_tag_manifest.min_log_time.seconds
        Else
            time_s = "0" & smart_display_tag_manifest.min_log_time.seconds
        End If

        If smart_display_tag_manifest.min_log_time.day > 9 Then
            date_d = smart_display_tag_manifest.min_log_time.day
        Else
            date_d = "0" & smart_display_tag_manifest.min_log_time.day
        End If
        If smart_display_tag_manifest.min_log_time.month > 9 Then
            date_s = smart_display_tag_manifest.min_log_time.month
        Else
            date_s = "0" & smart_display_tag_manifest.min_log_time.month
        End If


        time_con = time_h & ":" & time_m & ":" & time_s
        ' The date is built as day/month/year; the year is appended without padding.
        date_con = date_d & "/" & date_s & "/" & smart_display_tag_manifest.min_log_time.year

        ' Example: a min_PV_range of 21.5 gives "21.5°C (70.7 °F)", because 21.5 × 1.8 + 32 =
        ' 70.7, followed by the padded time and date.
        LabelMinDeviceReading.Text = Format(smart_display_tag_manifest.min_PV_range, "###0.0") & "°C (" & Format((smart_display_tag_manifest.min_PV_range * 1.8) + 32, "###0.0") & " °F) @ " & time_con & " on " & date_con

        ' The maximum reading repeats the same padding steps on max_log_time, reusing the time and
        ' date variables already used for the minimum.
        If smart_display_tag_manifest.max_log_time.hours > 9 Then
            time_h = smart_display_tag_manifest.max_log_time.hours
        Else
            time_h = "0" & smart_display_tag_manifest.max_log_time.hours
        End If
        If smart_display_tag_manifest.max_log_time.minutes > 9 Then
            time_m = smart_display_tag_manifest.max_log_time.minutes
        Else
            time_m = "0" & smart_display_tag_manifest.max_log_time.minutes
        End If

        If smart_display_tag_manifest.max_log_time.seconds > 9 Then
            time_s = smart_display_tag_manifest.max_log_time.seconds
        Else
            time_s = "0" & smart_display_tag_manifest.max_log_time.seconds
        End If

        If smart_display_tag_manifest.max_log_time.day > 9 Then
            date_d = smart_display_tag_manifest.max_log_time.day
        Else
            date_d = "0" & smart_display_tag_manifest.max_log_time.day
        End If
        If smart_display_tag_manifest.max_log_time.month > 9 Then
            date_s = smart_display_tag_manifest.max_log_time.month
        Else
            date_s = "0" & smart_display_tag_manifest.max_log_time.month
        End If


        time_con = time_h & ":" & time_m & ":" & time_s
        date_con = date_d & "/" & date_s & "/" & smart_display_tag_manifest.max_log_time.year

        LabelMaximumDeviceReading.Text = Format(smart_display_tag_manifest.max_PV_range, "###0.0") & "°C (" & Format((smart_display_tag_manifest.max_PV_range * 1.8) + 32, "###0.0") & " °F) @ " & time_con & " on " & date_con


        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

' On a runtime error the labels may be left half updated; the handler only restarts Timer1 and
' restores the cursor, and shows no message.
Err_Handler:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Reads the device ID from the manifest and splits it into the four passkey boxes.
    ''' </summary>
    Private Sub ReadID_Click(sender As System.Object, e As System.EventArgs) Handles ReadID.Click
        Dim ftstat As FT_ERRORS

        Timer1.Enabled = False

        Me.Cursor = Cursors.WaitCursor
        On Error GoTo Err_Handler


        ftstat = Command_READ_DM600_LOG_MANIFEST(dserial, 1)
        If ftstat <> FT_ERRORS.FT_OK Then
            MsgBox("Error Reading ID")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' Only IDs from 10000 to 19999 fit the "1" plus four digits layout. Anything else is
        ' reported as a read error and no passkey box is changed.
        If smart_display_tag_manifest.ID > 19999 Or smart_display_tag_manifest.ID < 10000 Then
            MsgBox("Error Reading ID")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        Else
            ' The model is set only in the in-memory manifest here; nothing in this handler writes
            ' it to the device.
            smart_display_tag_manifest.model = enumSmartDisplayModel.DM650_TM
            ' Characters 1 to 4 skip the leading "1" added by SetPassKeyButton_Click, so ID 12047
            ' fills the boxes with 2, 0, 4, 7.
            NumericUpDownPassword1.Value = (smart_display_tag_manifest.ID.ToString.Substring(1, 1))
            NumericUpDownPassword2.Value = (smart_display_tag_manifest.ID.ToString.Substring(2, 1))
            NumericUpDownPassword3.Value = (smart_display_tag_manifest.ID.ToString.Substring(3, 1))
            NumericUpDownPassword4.Value = (smart_display_tag_manifest.ID.ToString.Substring(4, 1))
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

Err_Handler:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Builds the ID from the four passkey digits and writes it with the model code into the
    ''' freshly read manifest.
    ''' </summary>
    Private Sub SetPassKeyButton_Click(sender As System.Object, e As System.EventArgs) Handles SetPassKeyButton.Click
        Dim ftstat As FT_ERRORS

        On Error GoTo Err_Handler
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        ftstat = Command_READ_DM600_LOG_MANIFEST(dserial, 1)
        If ftstat <> FT_ERRORS.FT_OK Then
            MsgBox("Error Setting Passkey")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        smart_display_tag_manifest.model = enumSmartDisplayModel.DM650_TM
        ' The string "1" plus the four box values is converted to the ID field, so digits 2, 0, 4,
        ' 7 give 12047, which is inside the 10000 to 19999 range that ReadID_Click accepts.
        smart_display_tag_manifest.ID = "1" & NumericUpDownPassword1.Value & NumericUpDownPassword2.Value & NumericUpDownPassword3.Value & NumericUpDownPassword4.Value
        ftstat = Command_WRITE_SMART_DISPLAY_MANIFEST(dserial, 1)
        If ftstat <> FT_ERRORS.FT_OK Then
            MsgBox("Error Setting Passkey")
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub

Err_Handler:
        MsgBox("Error Setting Passkey")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub

    ''' <summary>
    ''' Asks for confirmation before clearing the device's stored maximum and minimum readings.
    ''' </summary>
    Private Sub clrMaxMin_Click(sender As System.Object, e As System.EventArgs) Handles clrMaxMin.Click
        Dim reply As Integer
        Dim ftstat As FT_ERRORS


        ' MessageBox.Show returns a DialogResult whose Yes and No values are 6 and 7, the same as
        ' vbYes and vbNo, so the comparisons below work.
        reply = MessageBox.Show("Are you sure you wish to clear Max / Min?", "Clear Max / Min", MessageBoxButtons.YesNo)

        If reply = vbNo Then
            Exit Sub
        End If

        If reply = vbYes Then

            On Error GoTo Err_Handler
            Timer1.Enabled = False
            Me.Cursor = Cursors.WaitCursor

            ftstat = Command_READ_DM600_LOG_MANIFEST(dserial, 1)

            ' The clear command is sent with a second argument of 0, and its own status decides
            ' whether the failure message appears.
            ftstat = Command_CLR_DM600_MAXMIN(dserial, 0)
            If ftstat <> FT_ERRORS.FT_OK Then
                MsgBox("Clear Max Min did not work")
            End If

            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub

Err_Handler:
            MsgBox("Clear Max Min did not work")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            ' Resume Next continues at the statement after the one that failed, so the later lines
            ' of the Yes branch still run after the message.
            Resume Next
        End If
    End Sub


    ''' <summary>
    ''' Reads the manifest and shows its stored latitude and longitude; unlike ReadTagButton_Click,
    ''' a runtime error here does show a message.
    ''' </summary>
    Private Sub ButtonGetCoordianates_Click(sender As System.Object, e As System.EventArgs) Handles ButtonGetCoordianates.Click
        Dim ftstat As FT_ERRORS
        Me.Cursor = Cursors.WaitCursor

        On Error GoTo Err_Handler
        ftstat = Command_READ_DM600_LOG_MANIFEST(dserial, 1)
        If ftstat <> FT_ERRORS.FT_OK Then
            MsgBox("Error reading calibration")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        TextBoxLatitude.Text = smart_display_tag_manifest.latitude
        TextBoxLongitude.Text = smart_display_tag_manifest.longitude
        Me.Cursor = Cursors.Default
        Exit Sub

Err_Handler:
        Me.Cursor = Cursors.Default
        MsgBox("Error reading calibration")
    End Sub

    ''' <summary>
    ''' Runs the device self-calibration command with a point argument of 0, then refreshes the
    ''' signal readings.
    ''' </summary>
    Private Sub ButtonCal249R_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCal249R.Click
        Dim ftstat As FT_ERRORS

        On Error GoTo Err_Handler
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        Sleep(100)

        ' ButtonCal100R_Click sends the same command with 1 in this position; otherwise the two
        ' calibration handlers follow the same steps.
        ftstat = Command_SMART_DISPLAY_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 0, 1)
        If ftstat <> FT_ERRORS.FT_OK Then
            MsgBox(" Cal 249R did not work due to communication error")
        End If

        ' The readings are refreshed even if the calibration command failed. signal_read_Click
        ' turns Timer1 back on itself, before the line after this call runs.
        Call signal_read_Click(1, Nothing)
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

Err_Handler:
        MsgBox(" Cal 249R did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' After the message, Resume Next carries on with the next statement, so the refresh and
        ' the Timer1 and cursor lines still run.
        Resume Next
    End Sub

    ''' <summary>
    ''' Reads the process data block and shows elements 8 and 9 in OhmsSignal and mVSignal to three
    ''' decimals. Also called directly by both calibration handlers.
    ''' </summary>
    Private Sub signal_read_Click(sender As System.Object, e As System.EventArgs) Handles signal_read.Click
        Dim ftstat As FT_ERRORS
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        On Error GoTo Err_Handler
        Me.Cursor = Cursors.WaitCursor
        ftstat = Command_READ_SMART_DISPLAY_PROCESS(dserial, 0)
        ' On a failed status the two labels keep their previous text and no message is shown.
        If ftstat = FT_ERRORS.FT_OK Then
            OhmsSignal.Text = Format(DM600_PROCESS_DATA.DATA(8), "###0.000")
            mVSignal.Text = Format(DM600_PROCESS_DATA.DATA(9), "###0.000")

        End If
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Exit Sub
Err_Handler:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ButtonCal100R_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCal100R.Click
        Dim ftstat As FT_ERRORS

        On Error GoTo Err_Handler
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        Sleep(100)

        ' Second argument 1 selects the other calibration point from ButtonCal249R_Click, which
        ' sends 0.
        ftstat = Command_SMART_DISPLAY_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 1, 1)
        If ftstat <> FT_ERRORS.FT_OK Then
            MsgBox(" Cal 100R did not work due to communication error")
        End If

        ' As in the 249R handler, the readings are refreshed whatever the command's status was.
        Call signal_read_Click(1, Nothing)


        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

Err_Handler:
        MsgBox(" Cal 100R did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub


    ''' <summary>Model code kept in smart_display_tag_manifest.model (2 is shown as DM650TM).</summary>
    Enum enumSmartDisplayModel
        ''' <summary>
        ''' ReadID_Click and SetPassKeyButton_Click both put this value into
        ''' smart_display_tag_manifest.model.
        ''' </summary>
        DM650_TM = 2
    End Enum

End Class
