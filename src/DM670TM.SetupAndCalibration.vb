' Runs the setup and calibration parts of the DM670TM form: seven range boxes with Fahrenheit
' copies, an advanced-mode switch that enables or disables the range and message controls, and
' buttons that exchange data with the device over dserial. Most device actions follow one pattern:
' stop Timer1, show the wait cursor, call a Command_ function, compare its FT_ERRORS status with
' FT_OK, then restore the timer and cursor on each exit path. Writes first read the log manifest
' into the shared smart_display_tag_manifest, change only the fields taken from the form, and send
' the whole manifest back. The loading flag stops handlers and display updates while the form is
' being populated.
Imports SysaRex.Globals
Imports SysaRex.Smart_Display_comms
Imports SysaRex.graph
Imports System.Windows.Forms.DataVisualization.Charting
Imports DotNetUpdater

Partial Public Class DM670TM
    Inherits System.Windows.Forms.Form

#Region " UDT - Processed/Unprocessed - Display "


#Region " ranged values "

    ''' <summary>
    ''' While loading is set the handler returns at once, so values written into the range boxes
    ''' during population do not re-run SortRangedValues; otherwise the row number of the changed
    ''' box, here 5, is passed on.
    ''' </summary>
    Private Sub NumericUpDownRange5_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDownRange5.ValueChanged
        If loading Then
            Return
        End If

        Call SortRangedValues(5)
    End Sub

    ''' <summary>
    ''' Same loading guard as range 5; a change to range 6 passes 6 to SortRangedValues.
    ''' </summary>
    Private Sub NumericUpDownRange6_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDownRange6.ValueChanged
        If loading Then
            Return
        End If

        Call SortRangedValues(6)
    End Sub

    ''' <summary>
    ''' Same loading guard; a change to range 7 passes 7 to SortRangedValues.
    ''' </summary>
    Private Sub NumericUpDownRange7_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDownRange7.ValueChanged
        If loading Then
            Return
        End If

        Call SortRangedValues(7)
    End Sub

    ''' <summary>
    ''' Fills the seven Celsius range boxes from entries 0 to 6 of
    ''' DM600_config.display_message_float, then derives each Fahrenheit box from its Celsius box.
    ''' ResetRangesButton_Click calls it, so a reset puts back whatever the config array currently
    ''' holds rather than the user's edits.
    ''' </summary>
    Public Sub InputRangedValuesFromSensor()

        For int As Integer = 1 To 3
            ' Format rounds to two decimals before the string becomes the Decimal Value, e.g.
            ' 21.456 gives "21.46" and then 21.46. A value outside a box's Minimum to Maximum
            ' makes NumericUpDown throw ArgumentOutOfRangeException, and a changed value in boxes
            ' 5 to 7 raises ValueChanged, which reaches SortRangedValues unless loading is set.
            NumericUpDownRange1.Value = Format(DM600_config.display_message_float(0), "##0.00")
            NumericUpDownRange2.Value = Format(DM600_config.display_message_float(1), "##0.00")
            NumericUpDownRange3.Value = Format(DM600_config.display_message_float(2), "##0.00")
            NumericUpDownRange4.Value = Format(DM600_config.display_message_float(3), "##0.00")
            NumericUpDownRange5.Value = Format(DM600_config.display_message_float(4), "##0.00")
            NumericUpDownRange6.Value = Format(DM600_config.display_message_float(5), "##0.00")
            NumericUpDownRange7.Value = Format(DM600_config.display_message_float(6), "##0.00")

            'Conversion to F
            NumericUpDownRange1_F.Value = CDec(NumericUpDownRange1.Value) * 1.8 + 32
            ' Each Fahrenheit box uses F = C × 1.8 + 32 on the already rounded Celsius value, e.g.
            ' 25.00 °C gives 77 and -40 gives -40.
            NumericUpDownRange2_F.Value = CDec(NumericUpDownRange2.Value) * 1.8 + 32
            NumericUpDownRange3_F.Value = CDec(NumericUpDownRange3.Value) * 1.8 + 32
            NumericUpDownRange4_F.Value = CDec(NumericUpDownRange4.Value) * 1.8 + 32
            NumericUpDownRange5_F.Value = CDec(NumericUpDownRange5.Value) * 1.8 + 32
            NumericUpDownRange6_F.Value = CDec(NumericUpDownRange6.Value) * 1.8 + 32
            NumericUpDownRange7_F.Value = CDec(NumericUpDownRange7.Value) * 1.8 + 32
        Next

    End Sub


#End Region


#Region " Checkboxes Hide Controls "


    ''' <summary>
    ''' Restores the default range table: ranges are reloaded from DM600_config, every alert
    ''' checkbox is cleared, and messages A and B get index 0 for rows 1 to 6 and index 8 for rows 0
    ''' and 7. Each of these combo boxes must hold at least nine items, since a SelectedIndex past
    ''' the item count throws ArgumentOutOfRangeException.
    ''' </summary>
    Private Sub ResetRangesButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetRangesButton.Click

        Call InputRangedValuesFromSensor()

        CheckBoxAlert0.Checked = False
        CheckBoxAlert1.Checked = False
        CheckBoxAlert2.Checked = False
        CheckBoxAlert3.Checked = False
        CheckBoxAlert4.Checked = False
        CheckBoxAlert5.Checked = False
        CheckBoxAlert6.Checked = False
        CheckBoxAlert7.Checked = False

        ComboBoxMsgA0.SelectedIndex = 8 'SENSOR ERROR
        ComboBoxMsgA1.SelectedIndex = 0 'NORMAL
        ComboBoxMsgA2.SelectedIndex = 0 'NORMAL
        ComboBoxMsgA3.SelectedIndex = 0 'NORMAL
        ComboBoxMsgA4.SelectedIndex = 0 'NORMAL
        ComboBoxMsgA5.SelectedIndex = 0 'NORMAL
        ComboBoxMsgA6.SelectedIndex = 0 'NORMAL
        ComboBoxMsgA7.SelectedIndex = 8 'SENSOR ERROR

        ComboBoxMsgB0.SelectedIndex = 8 '(DISP SENSOR ERROR)
        ComboBoxMsgB1.SelectedIndex = 0
        ComboBoxMsgB2.SelectedIndex = 0
        ComboBoxMsgB3.SelectedIndex = 0
        ComboBoxMsgB4.SelectedIndex = 0
        ComboBoxMsgB5.SelectedIndex = 0
        ComboBoxMsgB6.SelectedIndex = 0
        ComboBoxMsgB7.SelectedIndex = 8 '(DISP SENSOR ERROR)

    End Sub

    'check box
    Private Sub AdvancedModeCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvancedModeCheckBox.CheckedChanged

        ' Changes made while loading is set leave both DM600_config.int(4) and the enabled state
        ' of the controls untouched.
        If loading Then
            Return
        End If

        ' The box state is stored as 1 or 0 in DM600_config.int(4) before CheckForAdvanced runs,
        ' so the flag already matches the box when update_display_mode is called from there.
        If AdvancedModeCheckBox.Checked = True Then
            DM600_config.int(4) = 1
        Else
            DM600_config.int(4) = 0
        End If

        Call CheckForAdvanced()

    End Sub

    'show hide if advanced
    Public Sub CheckForAdvanced()

        ' The two branches set the same list of controls, True in the first and False in the
        ' second, so a control added to one list must also be added to the other or it will stay
        ' in whatever state it last had.
        If AdvancedModeCheckBox.Checked Then
            RangedTablePanel.Enabled = True
            NumericUpDownRange1_F.Enabled = True
            NumericUpDownRange2_F.Enabled = True
            NumericUpDownRange3_F.Enabled = True
            NumericUpDownRange4_F.Enabled = True
            NumericUpDownRange5_F.Enabled = True
            NumericUpDownRange6_F.Enabled = True
            NumericUpDownRange7_F.Enabled = True

            'Copy Ranges
            LabelCopyRange0.Enabled = True
            LabelCopyRange1.Enabled = True
            LabelCopyRange2.Enabled = True
            LabelCopyRange3.Enabled = True
            LabelCopyRange4.Enabled = True
            LabelCopyRange5.Enabled = True
            LabelCopyRange6.Enabled = True

            'message range grid
            lblRange0.Enabled = True
            lblRange1.Enabled = True
            lblRange2.Enabled = True
            lblRange3.Enabled = True
            lblRange4.Enabled = True
            lblRange5.Enabled = True
            lblRange6.Enabled = True
            lblRange7.Enabled = True

            'Labels
            LabelRangeHeader.Enabled = True
            LabelAlertHeader.Enabled = True
            LabelMsgAHeader.Enabled = True
            LabelMsgBHeader.Enabled = True
            ResetRangesButton.Enabled = True

            'Display Messages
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
            LabelNumber12.Enabled = True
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

            'Alert Messages
            lblRelayMessage.Enabled = True
            LabelDisplayMenu.Enabled = True
            AlertMessageCheckBox.Enabled = True
            AlertMessageCheckBox.Enabled = True
            ComboBoxrelaymessage_on_A.Enabled = True
            ComboBoxrelaymessage_off_A.Enabled = True
            lblRelayBMessage.Enabled = True
            labelMessage11On.Enabled = True
            labelMessage11Off.Enabled = True
            labelMessage12On.Enabled = True
            labelMessage12Off.Enabled = True
            ComboBoxrelaymessage_on_B.Enabled = True
            ComboBoxrelaymessage_off_B.Enabled = True

            ' Outside loading the new mode is passed on through update_display_mode and
            ' ToolStripWarning is shown; during loading only the enabled states change, so
            ' populating the form triggers no display update.
            If Not loading Then
                Call update_display_mode()
                ToolStripWarning.Visible = True
            End If
        Else
            RangedTablePanel.Enabled = False
            NumericUpDownRange1_F.Enabled = False
            NumericUpDownRange2_F.Enabled = False
            NumericUpDownRange3_F.Enabled = False
            NumericUpDownRange4_F.Enabled = False
            NumericUpDownRange5_F.Enabled = False
            NumericUpDownRange6_F.Enabled = False
            NumericUpDownRange7_F.Enabled = False

            'Copy Ranges
            LabelCopyRange0.Enabled = False
            LabelCopyRange1.Enabled = False
            LabelCopyRange2.Enabled = False
            LabelCopyRange3.Enabled = False
            LabelCopyRange4.Enabled = False
            LabelCopyRange5.Enabled = False
            LabelCopyRange6.Enabled = False

            'message range grid
            lblRange0.Enabled = False
            lblRange1.Enabled = False
            lblRange2.Enabled = False
            lblRange3.Enabled = False
            lblRange4.Enabled = False
            lblRange5.Enabled = False
            lblRange6.Enabled = False
            lblRange7.Enabled = False

            'Labels
            LabelRangeHeader.Enabled = False
            LabelAlertHeader.Enabled = False
            LabelMsgAHeader.Enabled = False
            LabelMsgBHeader.Enabled = False
            ResetRangesButton.Enabled = False

            'Display Messages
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
            LabelNumber12.Enabled = False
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

            'Alert Messages
            lblRelayMessage.Enabled = False
            LabelDisplayMenu.Enabled = False
            AlertMessageCheckBox.Enabled = False
            AlertMessageCheckBox.Enabled = False
            ComboBoxrelaymessage_on_A.Enabled = False
            ComboBoxrelaymessage_off_A.Enabled = False
            lblRelayBMessage.Enabled = False
            labelMessage11On.Enabled = False
            labelMessage11Off.Enabled = False
            labelMessage12On.Enabled = False
            labelMessage12Off.Enabled = False
            ComboBoxrelaymessage_on_B.Enabled = False
            ComboBoxrelaymessage_off_B.Enabled = False

            ' As in the enabled branch, the display update and warning happen only outside
            ' loading.
            If Not loading Then
                Call update_display_mode()
                ToolStripWarning.Visible = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Backspace (character code 8) always passes; any other key is looked up in lower case in
    ''' allowedChars, so an upper-case letter passes whenever its lower-case form is allowed, and a
    ''' key not found is marked handled so the text box ignores it.
    ''' </summary>
    Private Sub TextBoxmessage6_KeyPress_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Not Asc(e.KeyChar) = 8 Then
            If (allowedChars.Contains(e.KeyChar.ToString.ToLower) = False) Then
                e.KeyChar = ""
                e.Handled = True
            End If
        End If
    End Sub


#End Region


#End Region


#Region " Menu UDT "


    ''' <summary>
    ''' Asks for confirmation, then sends the clear max/min command to the device on dserial with
    ''' Timer1 stopped and the wait cursor shown.
    ''' </summary>
    Private Sub clrMaxMin_Click(ByVal sender As Object, ByVal e As EventArgs) Handles clrMaxMin.Click

        ' MessageBox.Show returns a DialogResult, stored here as Integer and compared with
        ' DialogResult.No and Yes; with YesNo buttons these are the two possible outcomes.
        Dim answer As Integer = MessageBox.Show("Are you sure you wish to clear Max / Min?", "Clear Max / Min", MessageBoxButtons.YesNo)

        If answer = DialogResult.No Then
            Return

        ElseIf answer = DialogResult.Yes Then
            Timer1.Enabled = 0
            Me.Cursor = Cursors.WaitCursor
            Dim FT_Status As FT_ERRORS
            ' This status is overwritten by the next call, so only the clear command's status
            ' decides whether the failure message appears.
            FT_Status = Command_READ_DM600_LOG_MANIFEST(dserial, 1)

            FT_Status = Command_CLR_DM600_MAXMIN(dserial, 0)

            If FT_Status <> FT_ERRORS.FT_OK Then
                MsgBox("Clear Max Min did not work")
            End If

            ' Timer1 and the cursor are restored whether or not the clear succeeded.
            Timer1.Enabled = 1
            Me.Cursor = Cursors.Default
            Exit Sub

Write_er:
            MsgBox("Clear Max Min did not work")
            Timer1.Enabled = 1
            Me.Cursor = Cursors.Default
            Resume Next
        End If

    End Sub

    ''' <summary>
    ''' Writes Support Email
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub SetTagContactButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SetTagContactButton.Click

        ' Any run-time error jumps to write_er, which reports it, restores the cursor and uses
        ' Resume Next to continue with the statement after the one that failed, so the rest of the
        ' method still runs.
        On Error GoTo write_er

        Me.Cursor = Cursors.WaitCursor
        Dim FT_Status As FT_ERRORS
        ' Reading the manifest into the shared smart_display_tag_manifest first means the manifest
        ' written back below carries the device's current values for every field except the two
        ' taken from the form.
        FT_Status = Command_READ_DM600_LOG_MANIFEST(dserial, 1)
        If FT_Status <> FT_ERRORS.FT_OK Then
            MsgBox("Error Sending Configuration")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' Only Tag_No and web_address are replaced from the text boxes before
        ' Command_WRITE_SMART_DISPLAY_MANIFEST sends the whole manifest.
        smart_display_tag_manifest.Tag_No = Tag_No.Text
        smart_display_tag_manifest.web_address = Contact.Text
        FT_Status = Command_WRITE_SMART_DISPLAY_MANIFEST(dserial, 1)

        If FT_Status <> FT_ERRORS.FT_OK Then
            MsgBox("Error Sending Configuration")
        Else
        End If

        Me.Cursor = Cursors.Default
        Exit Sub

write_er:
        MsgBox("Error Sending Configuration")
        Me.Cursor = Cursors.Default
        Resume Next

    End Sub

    ''' <summary>
    ''' read Support Email
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ReadTagButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ReadTagButton.Click

        ' Unlike most device handlers here, Timer1 is left running; only the cursor changes while
        ' the manifest is read.
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo read_er

        Dim FT_Status As FT_ERRORS
        FT_Status = Command_READ_DM600_LOG_MANIFEST(dserial, 1)
        If FT_Status <> FT_ERRORS.FT_OK Then
            MsgBox("Error reading calibration")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' The text boxes show the fields filled in by the manifest read just above; on a failed
        ' read they are left unchanged.
        Tag_No.Text = smart_display_tag_manifest.Tag_No
        Contact.Text = smart_display_tag_manifest.web_address

        Me.Cursor = Cursors.Default
        Exit Sub

' Errors here are reported and the cursor is restored.
read_er:
        MsgBox("Error reading calibration")
        Me.Cursor = Cursors.Default

    End Sub

#Region " Passkey "

    ''' <summary>
    ''' Writes PassKey
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub SetPassKeyButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SetPassKeyButton.Click

        ' write_er reports the error, restarts Timer1, restores the cursor and resumes at the
        ' statement after the failing one.
        On Error GoTo write_er

        Timer1.Enabled = 0
        Me.Cursor = Cursors.WaitCursor
        Dim FT_Status As FT_ERRORS
        ' Read first so that writing the manifest back changes only ID and keeps the other fields
        ' as the device holds them.
        FT_Status = Command_READ_DM600_LOG_MANIFEST(dserial, 1)
        If FT_Status <> FT_ERRORS.FT_OK Then
            MsgBox("Error Setting Passkey")
            Timer1.Enabled = 1
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' The four digit boxes are joined behind a leading "1" so zeros at the front survive the
        ' integer conversion: digits 0, 0, 1, 5 give "10015" and ID 10015, where without the
        ' prefix they would give 15. ReadID_Click relies on this layout to split the digits again.
        smart_display_tag_manifest.ID = CInt("1" & NumericUpDownPassword1.Value & NumericUpDownPassword2.Value & NumericUpDownPassword3.Value & NumericUpDownPassword4.Value)
        ' Sends the whole manifest, now holding the new ID.
        FT_Status = Command_WRITE_SMART_DISPLAY_MANIFEST(dserial, 1)
        If FT_Status <> FT_ERRORS.FT_OK Then
            MsgBox("Error Setting Passkey")
        End If

        Timer1.Enabled = 1
        Me.Cursor = Cursors.Default
        Exit Sub

write_er:
        MsgBox("Error Setting Passkey")
        Timer1.Enabled = 1
        Me.Cursor = Cursors.Default
        Resume Next

    End Sub

    ''' <summary>
    ''' Reads Passkey
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ReadID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadID.Click

        ' Timer1 is stopped before the manifest read and restarted on each exit path, including
        ' read_er.
        Timer1.Enabled = 0
        Me.Cursor = Cursors.WaitCursor

        On Error GoTo read_er

        Dim FT_Status As FT_ERRORS
        FT_Status = Command_READ_DM600_LOG_MANIFEST(dserial, 1)
        If FT_Status <> FT_ERRORS.FT_OK Then
            MsgBox("Error Reading ID")
            Timer1.Enabled = 1
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' IDs below 10000 or of 20000 or more cannot have come from the "1" prefix scheme used when
        ' writing, so they are reported as a read error.
        If smart_display_tag_manifest.ID < 10000 OrElse smart_display_tag_manifest.ID >= 20000 Then
            MsgBox("Error Reading ID")
            Timer1.Enabled = 1
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' Character 0 is the leading "1" added by SetPassKeyButton_Click, so digits are taken from
        ' positions 1 to 4; for example, ID 10472 gives 0, 4, 7 and 2. IDs below 10000 are rejected
        ' above, so every ID reaching here has five characters.
        NumericUpDownPassword1.Value = smart_display_tag_manifest.ID.ToString.Substring(1, 1)
        NumericUpDownPassword2.Value = smart_display_tag_manifest.ID.ToString.Substring(2, 1)
        NumericUpDownPassword3.Value = smart_display_tag_manifest.ID.ToString.Substring(3, 1)
        NumericUpDownPassword4.Value = smart_display_tag_manifest.ID.ToString.Substring(4, 1)

        Timer1.Enabled = 1
        Me.Cursor = Cursors.Default
        Exit Sub

' Errors end the method here with the timer and cursor restored and no message shown; any digit
' boxes set before the error keep their new values.
read_er:
        Timer1.Enabled = 1
        Me.Cursor = Cursors.Default

    End Sub

#End Region


    ''' <summary>
    ''' Maxmin
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ReadSetup_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ReadSetup.Click

        ' Reads the manifest and shows the logged minimum and maximum readings, each with the time
        ' and date it was logged.
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        On Error GoTo read_er
        Dim FT_status As FT_ERRORS
        FT_status = Command_READ_DM600_LOG_MANIFEST(dserial, 1)
        If FT_status <> FT_ERRORS.FT_OK Then
            MsgBox("Error reading calibration")
            Timer1.Enabled = 1
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' Two-character strings for each time and date part; the same variables are reused for the
        ' maximum below.
        Dim min_time_month As String
        Dim min_time_day As String
        Dim min_time_hour As String
        Dim min_time_minute As String
        Dim min_time_seconds As String

        ' Values from 0 to 9 get a leading "0" so each part has two characters, e.g. hours 7
        ' becomes "07" while 14 stays "14".
        If smart_display_tag_manifest.min_log_time.hours > 9 Then
            min_time_hour = smart_display_tag_manifest.min_log_time.hours
        Else
            min_time_hour = "0" & smart_display_tag_manifest.min_log_time.hours
        End If

        If smart_display_tag_manifest.min_log_time.minutes > 9 Then
            min_time_minute = smart_display_tag_manifest.min_log_time.minutes
        Else
            min_time_minute = "0" & smart_display_tag_manifest.min_log_time.minutes
        End If

        If smart_display_tag_manifest.min_log_time.seconds > 9 Then
            min_time_seconds = smart_display_tag_manifest.min_log_time.seconds
        Else
            min_time_seconds = "0" & smart_display_tag_manifest.min_log_time.seconds
        End If

        If smart_display_tag_manifest.min_log_time.day > 9 Then
            min_time_day = smart_display_tag_manifest.min_log_time.day
        Else
            min_time_day = "0" & smart_display_tag_manifest.min_log_time.day
        End If

        If smart_display_tag_manifest.min_log_time.month > 9 Then
            min_time_month = smart_display_tag_manifest.min_log_time.month
        Else
            min_time_month = "0" & smart_display_tag_manifest.min_log_time.month
        End If

        ' With hours 7, minutes 5 and seconds 30 this gives "07:05:30"; the date below is
        ' day/month/year, with the year added unpadded.
        Dim dt As String = min_time_hour & ":" & min_time_minute & ":" & min_time_seconds
        Dim d As String = min_time_day & "/" & min_time_month & "/" & smart_display_tag_manifest.min_log_time.year

        ' Shows the minimum in °C with one decimal and in °F by F = C × 1.8 + 32, e.g.
        ' min_PV_range -12.5 gives "-12.5°C (9.5 °F)" followed by the time and date.
        LabelMinDeviceReading.Text = Format(smart_display_tag_manifest.min_PV_range, "###0.0") & "°C (" & Format(((smart_display_tag_manifest.min_PV_range * 1.8) + 32), "###0.0") & " °F) @ " & dt & " on " & d

        ' The min_time_ variables are reused for the maximum's timestamp, with the same padding
        ' rule.
        If smart_display_tag_manifest.max_log_time.hours > 9 Then
            min_time_hour = smart_display_tag_manifest.max_log_time.hours
        Else
            min_time_hour = "0" & smart_display_tag_manifest.max_log_time.hours
        End If

        If smart_display_tag_manifest.max_log_time.minutes > 9 Then
            min_time_minute = smart_display_tag_manifest.max_log_time.minutes
        Else
            min_time_minute = "0" & smart_display_tag_manifest.max_log_time.minutes
        End If

        If smart_display_tag_manifest.max_log_time.seconds > 9 Then
            min_time_seconds = smart_display_tag_manifest.max_log_time.seconds
        Else
            min_time_seconds = "0" & smart_display_tag_manifest.max_log_time.seconds
        End If

        If smart_display_tag_manifest.max_log_time.day > 9 Then
            min_time_day = smart_display_tag_manifest.max_log_time.day
        Else
            min_time_day = "0" & smart_display_tag_manifest.max_log_time.day
        End If

        If smart_display_tag_manifest.max_log_time.month > 9 Then
            min_time_month = smart_display_tag_manifest.max_log_time.month
        Else
            min_time_month = "0" & smart_display_tag_manifest.max_log_time.month
        End If

        dt = min_time_hour & ":" & min_time_minute & ":" & min_time_seconds
        d = min_time_day & "/" & min_time_month & "/" & smart_display_tag_manifest.max_log_time.year

        ' Same layout for the maximum, e.g. max_PV_range 85 gives "85.0°C (185.0 °F)".
        LabelMaximumDeviceReading.Text = Format(smart_display_tag_manifest.max_PV_range, "###0.0") & "°C (" & Format(((smart_display_tag_manifest.max_PV_range * 1.8) + 32), "###0.0") & " °F) @ " & dt & " on " & d

        Timer1.Enabled = 1
        Me.Cursor = Cursors.Default
        Exit Sub

' Any error ends the method here with the timer and cursor restored and no message; the labels
' keep whatever text they had before the failing statement.
read_er:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

    End Sub

#End Region


#Region " Calibration "

#Region " Calibration - Auto Cal "

    ''' <summary>
    ''' Reads live process data and shows entries 8 and 9 of DM600_PROCESS_DATA.DATA with three
    ''' decimals in OhmsSignal and mVSignal. The three calibration buttons call it after their
    ''' command to refresh these readings.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Timer1.Enabled = 0
        Me.Cursor = Cursors.WaitCursor

        On Error GoTo read_er

        Me.Cursor = Cursors.WaitCursor
        Dim FT_Status As FT_ERRORS = Command_READ_SMART_DISPLAY_PROCESS(dserial, 0)

        ' On a failed read the two fields keep their previous text and no message is shown.
        If FT_Status = FT_ERRORS.FT_OK Then
            OhmsSignal.Text = Format(DM600_PROCESS_DATA.DATA(8), "###0.000")
            mVSignal.Text = Format(DM600_PROCESS_DATA.DATA(9), "###0.000")
        End If

        Me.Cursor = Cursors.Default
        Timer1.Enabled = 1
        Exit Sub

' Errors restore the timer and cursor without a message.
read_er:
        Timer1.Enabled = 1
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Cal 249R
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ButtonCal249R_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal249R.Click

        ' Errors go to read_er, which reports the failure, restarts Timer1, restores the cursor
        ' and resumes at the statement after the failing one.
        On Error GoTo read_er

        Timer1.Enabled = 0
        Me.Cursor = Cursors.WaitCursor

        ' Sleep(100) runs with Timer1 already stopped, before the calibration command is sent.
        Sleep(100)

        ' The second argument selects the input point: 0 for this button, 1 for ButtonCal0R and 2
        ' for ButtonCal0mV; the third argument is 1 in all three.
        Dim FT_Status As FT_ERRORS = Command_SMART_DISPLAY_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 0, 1)
        If FT_Status <> FT_ERRORS.FT_OK Then
            MsgBox(" Cal 249R did not work due to communication error")
        End If

        ' The ohms and mV fields are refreshed even when the command failed. Button1_Click has its
        ' own On Error handler, so a failed read there does not reach this read_er, and it
        ' re-enables Timer1 and resets the cursor itself before returning.
        Button1_Click(1, Nothing)
        Timer1.Enabled = 1
        Me.Cursor = Cursors.Default
        Exit Sub

read_er:
        MsgBox(" Cal 249R did not work")
        Timer1.Enabled = 1
        Me.Cursor = Cursors.Default
        Resume Next

    End Sub

    ''' <summary>
    ''' Cal 0R
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ButtonCal0R_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal0R.Click

        ' Same sequence as ButtonCal249R_Click, with input point 1.
        On Error GoTo read_er

        Timer1.Enabled = 0
        Me.Cursor = Cursors.WaitCursor

        Sleep(100)

        Dim FT_Status As FT_ERRORS = Command_SMART_DISPLAY_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 1, 1)
        If FT_Status <> FT_ERRORS.FT_OK Then
            MsgBox(" Cal 100R did not work due to communication error")
        End If

        ' Refreshes the readings as in ButtonCal249R_Click.
        Button1_Click(1, Nothing)
        Timer1.Enabled = 1
        Me.Cursor = Cursors.Default
        Exit Sub

read_er:
        MsgBox(" Cal 100R did not work")
        Timer1.Enabled = 1
        Me.Cursor = Cursors.Default
        Resume Next

    End Sub

    ''' <summary>
    ''' Cal 0mV
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ButtonCal0mV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal0mV.Click

        ' Same sequence as ButtonCal249R_Click, with input point 2.
        On Error GoTo read_er

        Timer1.Enabled = 0
        Me.Cursor = Cursors.WaitCursor

        Sleep(100)

        Dim FT_Status As FT_ERRORS = Command_SMART_DISPLAY_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 2, 1)
        If FT_Status <> FT_ERRORS.FT_OK Then
            MsgBox(" Cal 0mV did not work due to communication error")
        End If

        ' Refreshes the readings after the command, whether or not it succeeded.
        Button1_Click(1, Nothing)
        Timer1.Enabled = 1
        Me.Cursor = Cursors.Default 'Reset the cursor

        Exit Sub

read_er:
        MsgBox(" Cal 0mV did not work")
        Timer1.Enabled = 1
        Me.Cursor = Cursors.Default
        Resume Next

    End Sub


#End Region


#End Region


End Class
