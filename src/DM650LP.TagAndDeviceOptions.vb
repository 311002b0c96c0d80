' Configures this form's display-range controls from the stored device configuration and handles
' the buttons that read and write the device's tag, contact, passkey ID and max/min record.
' set_form picks limits, decimal places and a number format from DM600_config.int(14), sets the
' shared min_display_value, max_display_value, display_default and display_format_string, then
' loads the stored floats into the numeric boxes. Each button handler first fills the shared
' smart_display_tag_manifest with Command_READ_DM600_LOG_MANIFEST. The write handlers then change
' only their own fields and send it back with Command_WRITE_SMART_DISPLAY_MANIFEST, so the other
' fields go out as last read. Four of the six device handlers stop Timer1 while they work, and the
' loading flag keeps change handlers quiet while set_form fills the controls.
Imports System.Math
Partial Public Class DM650LP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads DM600_config.int(14) as a decimal-places choice from 0 to 5, with any other value
    ''' taking the five-place branch, then applies the new limits to every numeric box and loads the
    ''' stored values. loading stays True until all values are in, so
    ''' AdvancedModeCheckBox_CheckedChanged and CheckForAdvanced skip their config and display work
    ''' while the controls are being filled.
    ''' </summary>
    Private Sub set_form()
        loading = True
        ' Case 0 is the one-decimal temperature mode. From case 1 on, each extra decimal place
        ' cuts the limits tenfold (900000, 90000, 9000, 900, 90, 9), while the increment shrinks
        ' to match.
        If DM600_config.int(14) = 0 Then
            DisplayRange.Text = "Display Full range (-9999.9 to 9999.9)"
            min_display_value = -9900 '(Full Range)
            max_display_value = 9900  '(Full Range)
            display_default = 100
            ProfileOutLo.DecimalPlaces = 1
            ' New Decimal(1, 0, 0, False, 1) is 1 with a scale of one, which is 0.1. Scales 2 to 5
            ' below give 0.01 down to 0.00001, so each step matches DecimalPlaces.
            ProfileOutLo.Increment = New Decimal(1, 0, 0, False, 1)
            ProfileOutHi.DecimalPlaces = 1
            ProfileOutHi.Increment = New Decimal(1, 0, 0, False, 1)
            PanelNullDigits.Visible = False
            ' "n1" and the upper-case "N1" used in the other branches produce the same grouped
            ' numeric format.
            display_format_string = "n1"
            PanelFixedIcon.Visible = True
            ' int(5) picks the unit only in this temperature mode. 0, 1 and 2 give C, F and R, and
            ' any other value falls to Kelvin. Each text is padded with spaces to ten characters.
            If (DM600_config.int(5) = 0) Then
                PV_Units.Text = "Deg C     "
            ElseIf (DM600_config.int(5) = 1) Then
                PV_Units.Text = "Deg F     "
            ElseIf (DM600_config.int(5) = 2) Then
                PV_Units.Text = "Deg R     "
            Else
                PV_Units.Text = "Kelvin    "
            End If

        ElseIf DM600_config.int(14) = 1 Then
            DisplayRange.Text = "Display Full range (-999999 to 999999)"
            min_display_value = -900000 '(Full Range)
            max_display_value = 900000  '(Full Range)
            display_default = 100000
            ProfileOutLo.DecimalPlaces = 0
            ProfileOutLo.Increment = 1
            ProfileOutHi.DecimalPlaces = 0
            ProfileOutHi.Increment = 1
            display_format_string = "n0"
            PanelNullDigits.Visible = True
            PanelFixedIcon.Visible = False
            ' Outside the temperature mode, the unit text comes from relay_b_title instead of a
            ' fixed unit name.
            PV_Units.Text = DM600_config.relay_b_title
        ElseIf DM600_config.int(14) = 2 Then
            DisplayRange.Text = "Display Full range (-99999.9 to 99999.9)"
            min_display_value = -90000 '(Full Range)
            max_display_value = 90000  '(Full Range)
            display_default = 10000
            ProfileOutLo.DecimalPlaces = 1
            ProfileOutLo.Increment = New Decimal(1, 0, 0, False, 1)
            ProfileOutHi.DecimalPlaces = 1
            ProfileOutHi.Increment = New Decimal(1, 0, 0, False, 1)
            display_format_string = "N1"
            PanelNullDigits.Visible = True
            PanelFixedIcon.Visible = False
            PV_Units.Text = DM600_config.relay_b_title
        ElseIf DM600_config.int(14) = 3 Then
            DisplayRange.Text = "Display Full range (-9999.99 to 9999.99)"
            min_display_value = -9000 '(Full Range)
            max_display_value = 9000  '(Full Range)
            display_default = 1000
            ProfileOutLo.DecimalPlaces = 2
            ProfileOutLo.Increment = New Decimal(1, 0, 0, False, 2)
            ProfileOutHi.DecimalPlaces = 2
            ProfileOutHi.Increment = New Decimal(1, 0, 0, False, 2)
            display_format_string = "N2"
            PanelNullDigits.Visible = True
            PanelFixedIcon.Visible = False
            PV_Units.Text = DM600_config.relay_b_title
        ElseIf DM600_config.int(14) = 4 Then
            DisplayRange.Text = "Display Full range (-999.999 to 999.999)"
            min_display_value = -900 '(Full Range)
            max_display_value = 900  '(Full Range)
            display_default = 100
            ProfileOutLo.DecimalPlaces = 3
            ProfileOutLo.Increment = New Decimal(1, 0, 0, False, 3)
            ProfileOutHi.DecimalPlaces = 3
            ProfileOutHi.Increment = New Decimal(1, 0, 0, False, 3)
            display_format_string = "N3"
            PanelNullDigits.Visible = True
            PanelFixedIcon.Visible = False
            PV_Units.Text = DM600_config.relay_b_title
        ElseIf DM600_config.int(14) = 5 Then
            DisplayRange.Text = "Display Full range (-99.9999 to 99.9999)"
            min_display_value = -90 '(Full Range)
            max_display_value = 90  '(Full Range)
            display_default = 10
            ProfileOutLo.DecimalPlaces = 4
            ProfileOutLo.Increment = New Decimal(1, 0, 0, False, 4)
            ProfileOutHi.DecimalPlaces = 4
            ProfileOutHi.Increment = New Decimal(1, 0, 0, False, 4)
            display_format_string = "N4"
            PanelNullDigits.Visible = True
            PanelFixedIcon.Visible = False
            PV_Units.Text = DM600_config.relay_b_title
        Else
            DisplayRange.Text = "Display Full range (-9.99999 to 9.99999)"
            min_display_value = -9 '(Full Range)
            max_display_value = 9  '(Full Range)
            display_default = 1
            ProfileOutLo.DecimalPlaces = 5
            ProfileOutLo.Increment = New Decimal(1, 0, 0, False, 5)
            ProfileOutHi.DecimalPlaces = 5
            ProfileOutHi.Increment = New Decimal(1, 0, 0, False, 5)
            display_format_string = "N5"
            PanelNullDigits.Visible = True
            PanelFixedIcon.Visible = False
            ' Only the five-place branch clears the stored set point and both bands, so those
            ' config entries are zero from here on.
            DM600_config.floats(4) = 0
            DM600_config.floats(6) = 0
            DM600_config.floats(7) = 0
            SetPoint.Value = DM600_config.floats(4)
            HighBand.Value = DM600_config.floats(7)
            LowBand.Value = DM600_config.floats(6)
        End If
        ' Value is set to 0 first because 0 lies inside every range chosen above. The limit
        ' changes below therefore cannot clamp an old value to an edge before the stored float is
        ' loaded.
        ProfileOutLo.Value = 0
        ProfileOutHi.Value = 0

        ProfileOutLo.Minimum = min_display_value
        ProfileOutLo.Maximum = max_display_value
        ProfileOutHi.Minimum = min_display_value
        ProfileOutHi.Maximum = max_display_value

        ' The stored floats go in only after the limits are set. NumericUpDown throws
        ' ArgumentOutOfRangeException for a value outside them, for example a stored 12.5 under
        ' the five-place limits of ±9.
        ProfileOutLo.Value = DM600_config.floats(2)
        ProfileOutHi.Value = DM600_config.floats(3)

        ' The set point and both bands follow the same order as the profile boxes: zero first,
        ' then the limits, then the stored value.
        SetPoint.Value = 0
        SetPoint.Minimum = min_display_value
        SetPoint.Maximum = max_display_value
        SetPoint.Value = DM600_config.floats(4)
        HighBand.Value = 0
        HighBand.Minimum = min_display_value
        HighBand.Maximum = max_display_value
        HighBand.Value = DM600_config.floats(6)
        LowBand.Value = 0
        LowBand.Minimum = min_display_value
        LowBand.Maximum = max_display_value
        LowBand.Value = DM600_config.floats(7)
        ' The combo's position mirrors int(14), so list entry n stands for the branch taken when
        ' int(14) is n.
        cboDecimalPlaces.SelectedIndex = DM600_config.int(14)
        loading = False
        ' The grids are drawn only after loading is cleared, so they use the limits and values
        ' just set.
        Draw_X_Y_Grid_Profile()
        Draw_X_Y_Grid_Sections()

    End Sub

    ''' <summary>
    ''' Asks for confirmation, then reads the manifest and sends the clear command while Timer1 is
    ''' stopped and the cursor shows wait. Only the clear command's result decides whether the
    ''' failure message appears. The timer and cursor are restored on both outcomes.
    ''' </summary>
    Private Sub clrMaxMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clrMaxMin.Click
        Dim ft_error As FT_ERRORS
        Dim reply As Integer
        reply = MessageBox.Show("Are you sure you wish to clear Max / Min?", "Clear Max / Min", MessageBoxButtons.YesNo)
        ' MessageBox.Show returns a DialogResult, and vbNo has the same value as DialogResult.No.
        ' A No answer therefore leaves before any device traffic.
        If reply = vbNo Then Exit Sub


        If reply = DialogResult.Yes Then
            Timer1.Enabled = False
            Me.Cursor = Cursors.WaitCursor
            ft_error = Command_READ_DM600_LOG_MANIFEST(dserial, 1)
            ft_error = Command_CLR_DM600_MAXMIN(dserial, 0)
            If ft_error <> FT_ERRORS.FT_OK Then
                MsgBox("Clear Max Min did not work")
            End If
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
            MsgBox("Clear Max Min did not work")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Resume Next
        End If
    End Sub

    ''' <summary>
    ''' Overwrites only Tag_No and web_address in the shared manifest and writes it back to the
    ''' device. Timer1 is left running throughout.
    ''' </summary>
    Private Sub SetTagContactButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetTagContactButton.Click
        Dim ft_error As FT_ERRORS
        On Error GoTo skip

        Me.Cursor = Cursors.WaitCursor
        ' The manifest is read first, so the write carries the other fields as last read and
        ' changes only the tag and contact. A failed read stops before the write.
        ft_error = Command_READ_DM600_LOG_MANIFEST(dserial, 1)
        If ft_error <> FT_ERRORS.FT_OK Then
            MsgBox("Error Sending Configuration")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' The text box contents replace the two fields just read, so the write sends the fresh
        ' manifest with only these changed.
        smart_display_tag_manifest.Tag_No = Tag_No.Text
        smart_display_tag_manifest.web_address = Contact.Text
        ft_error = Command_WRITE_SMART_DISPLAY_MANIFEST(dserial, 1)
        If ft_error <> FT_ERRORS.FT_OK Then
            MsgBox("Error Sending Configuration")
        End If

        Me.Cursor = Cursors.Default
        Exit Sub
skip:
        ' After this message the handler leaves the sub, so the remaining steps do not run.
        MsgBox("Error Sending Configuration")
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub

    ''' <summary>
    ''' Reads the manifest and shows the stored minimum and maximum readings, each with the time and
    ''' date it was logged. The fail label restores Timer1 and the cursor without a message, so a
    ''' label not yet written keeps its old text.
    ''' </summary>
    Private Sub ReadSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadSetup.Click
        Dim ft_error As FT_ERRORS
        Dim min_date, min_time, max_date, max_time, min_month, max_month As String
        Dim min_minutes, min_hours, min_seconds As String
        Dim max_minutes, max_hours, max_seconds As String

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo fail
        ft_error = Command_READ_DM600_LOG_MANIFEST(dserial, 1)
        If ft_error <> FT_ERRORS.FT_OK Then
            MsgBox("Error reading calibration")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' Each time and date part is padded to two digits: 7 becomes "07", while 12 stays "12".
        If smart_display_tag_manifest.min_log_time.hours > 9 Then
            min_hours = smart_display_tag_manifest.min_log_time.hours
        Else
            min_hours = "0" & smart_display_tag_manifest.min_log_time.hours
        End If
        If smart_display_tag_manifest.min_log_time.minutes > 9 Then
            min_minutes = smart_display_tag_manifest.min_log_time.minutes
        Else
            min_minutes = "0" & smart_display_tag_manifest.min_log_time.minutes
        End If
        If smart_display_tag_manifest.min_log_time.seconds > 9 Then
            min_seconds = smart_display_tag_manifest.min_log_time.seconds
        Else
            min_seconds = "0" & smart_display_tag_manifest.min_log_time.seconds
        End If
        If smart_display_tag_manifest.min_log_time.day > 9 Then
            min_date = smart_display_tag_manifest.min_log_time.day
        Else
            min_date = "0" & smart_display_tag_manifest.min_log_time.day
        End If
        If smart_display_tag_manifest.min_log_time.month > 9 Then
            min_month = smart_display_tag_manifest.min_log_time.month
        Else
            min_month = "0" & smart_display_tag_manifest.min_log_time.month
        End If


        ' Hours 7, minutes 5 and seconds 30 give "07:05:30". The date below is built day first,
        ' then month, then the year as stored, all joined by slashes.
        min_time = min_hours & ":" & min_minutes & ":" & min_seconds
        min_date = min_date & "/" & min_month & "/" & smart_display_tag_manifest.min_log_time.year

        ' min_PV_range is shown as Celsius with its Fahrenheit value beside it. A reading of 20.0
        ' gives "20.0°C (68.0 °F)", and -5.0 gives "-5.0°C (23.0 °F)".
        LabelMinDeviceReading.Text = Format(smart_display_tag_manifest.min_PV_range, "###0.0") & "°C" & " (" & Format((smart_display_tag_manifest.min_PV_range * 1.8) + 32, "###0.0") & " °F) @ " & min_time & " on " & min_date

        ' The maximum is built the same way and reuses the min_ locals, which from here on hold
        ' the maximum's parts.
        If smart_display_tag_manifest.max_log_time.hours > 9 Then
            min_hours = smart_display_tag_manifest.max_log_time.hours
        Else
            min_hours = "0" & smart_display_tag_manifest.max_log_time.hours
        End If
        If smart_display_tag_manifest.max_log_time.minutes > 9 Then
            min_minutes = smart_display_tag_manifest.max_log_time.minutes
        Else
            min_minutes = "0" & smart_display_tag_manifest.max_log_time.minutes
        End If
        If smart_display_tag_manifest.max_log_time.seconds > 9 Then
            min_seconds = smart_display_tag_manifest.max_log_time.seconds
        Else
            min_seconds = "0" & smart_display_tag_manifest.max_log_time.seconds
        End If
        If smart_display_tag_manifest.max_log_time.day > 9 Then
            min_date = smart_display_tag_manifest.max_log_time.day
        Else
            min_date = "0" & smart_display_tag_manifest.max_log_time.day
        End If
        If smart_display_tag_manifest.max_log_time.month > 9 Then
            min_month = smart_display_tag_manifest.max_log_time.month
        Else
            min_month = "0" & smart_display_tag_manifest.max_log_time.month
        End If

        min_time = min_hours & ":" & min_minutes & ":" & min_seconds
        min_date = min_date & "/" & min_month & "/" & smart_display_tag_manifest.max_log_time.year

        ' Same Celsius and Fahrenheit layout as the minimum label, taken from max_PV_range.
        LabelMaximumDeviceReading.Text = Format(smart_display_tag_manifest.max_PV_range, "###0.0") & "°C" & " (" & Format((smart_display_tag_manifest.max_PV_range * 1.8) + 32, "###0.0") & " °F) @ " & min_time & " on " & min_date

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
' Any runtime error after On Error is set lands here. The timer and cursor are restored and no
' message is shown.
fail:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Reads the manifest, replaces only ID with a value built from the four digit boxes, and
    ''' writes it back, with Timer1 stopped meanwhile. Every failure path shows the same message and
    ''' restores the timer and cursor.
    ''' </summary>
    Private Sub SetPassKeyButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetPassKeyButton.Click
        Dim ft_error As FT_ERRORS
        On Error GoTo skip
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ft_error = Command_READ_DM600_LOG_MANIFEST(dserial, 1)
        If ft_error <> FT_ERRORS.FT_OK Then
            MsgBox("Error Setting Passkey")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' A leading "1" goes before the four box values, so digits 0, 0, 4 and 2 give "10042".
        ' That is the 10000 to 19999 form that ReadID_Click accepts.
        smart_display_tag_manifest.ID = "1" & NumericUpDownPassword1.Value & NumericUpDownPassword2.Value & NumericUpDownPassword3.Value & NumericUpDownPassword4.Value
        ft_error = Command_WRITE_SMART_DISPLAY_MANIFEST(dserial, 1)
        If ft_error <> FT_ERRORS.FT_OK Then
            MsgBox("Error Setting Passkey")
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
skip:
        MsgBox("Error Setting Passkey")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub

    ''' <summary>
    ''' Reads the manifest and splits its ID back into the four passkey boxes, the reverse of
    ''' SetPassKeyButton_Click.
    ''' </summary>
    Private Sub ReadID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadID.Click
        Dim ft_error As FT_ERRORS
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo fail
        ft_error = Command_READ_DM600_LOG_MANIFEST(dserial, 1)
        If ft_error <> FT_ERRORS.FT_OK Then
            MsgBox("Error Reading ID")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' An ID above 19999 or below 10000 cannot be "1" followed by four digits, so it is
        ' rejected before any digit is taken.
        If smart_display_tag_manifest.ID > 19999 Or smart_display_tag_manifest.ID < 10000 Then
            MsgBox("Error Reading ID")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' Characters 1 to 4 skip the leading 1, so 10042 fills the boxes with 0, 0, 4 and 2.
        NumericUpDownPassword1.Value = smart_display_tag_manifest.ID.ToString.Substring(1, 1)
        NumericUpDownPassword2.Value = smart_display_tag_manifest.ID.ToString.Substring(2, 1)
        NumericUpDownPassword3.Value = smart_display_tag_manifest.ID.ToString.Substring(3, 1)
        NumericUpDownPassword4.Value = smart_display_tag_manifest.ID.ToString.Substring(4, 1)
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
' A runtime error in the read or the digit split lands here. The timer and cursor are restored and
' no message is shown.
fail:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Fills the tag and contact boxes from the device. Errors show a message and restore the cursor,
    ''' and Timer1 is not touched here.
    ''' </summary>
    Private Sub ReadTagButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadTagButton.Click
        Dim ft_error As FT_ERRORS
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo fail
        ft_error = Command_READ_DM600_LOG_MANIFEST(dserial, 1)
        If ft_error <> FT_ERRORS.FT_OK Then
            MsgBox("Error reading calibration")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' The boxes take the tag and contact straight from the manifest just read. Nothing is
        ' written back to the device.
        Tag_No.Text = smart_display_tag_manifest.Tag_No
        Contact.Text = smart_display_tag_manifest.web_address
        Me.Cursor = Cursors.Default
        Exit Sub
fail:
        MsgBox("Error reading calibration")
        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Ignored while loading is True, so set_form can run without the checkbox changing
    ''' DM600_config.int(4). Otherwise int(4) stores 1 for checked and 0 for unchecked before
    ''' CheckForAdvanced updates the controls.
    ''' </summary>
    Private Sub AdvancedModeCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvancedModeCheckBox.CheckedChanged
        If loading = False Then
            If AdvancedModeCheckBox.Checked Then
                DM600_config.int(4) = 1
            Else
                DM600_config.int(4) = 0
            End If
            CheckForAdvanced()
        End If
    End Sub
    ''' <summary>
    ''' Enables or disables the whole group of range, message and relay controls to match the
    ''' checkbox. It reads Checked, not DM600_config.int(4). Both branches cover the same controls,
    ''' so a control added to one branch needs the matching line in the other.
    ''' </summary>
    Public Sub CheckForAdvanced()


        If AdvancedModeCheckBox.Checked = True Then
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
            LabelNumber12.Enabled = True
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
            ' When not loading, each mode switch also refreshes the display mode and shows
            ' ToolStripWarning. While loading, only the Enabled states change.
            If loading = False Then
                update_display_mode()
                ToolStripWarning.Visible = True
            End If
            LabelDisplayMsgNumCurrentLoop.Enabled = True
            TextBoxSignalError.Enabled = True
            TextBoxPV_units_message.Enabled = True
            TextBoxDateTimeNow.Enabled = True
            lblRelayMessage.Enabled = True
            labelMessage11On.Enabled = True
            labelMessage11Off.Enabled = True
            MessageLoopLoss.Enabled = True
            TextBoxMsgNotDisplayed.Enabled = True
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
            LabelNumber9.Enabled = False
            LabelNumber10.Enabled = False
            LabelNumber11.Enabled = False
            LabelNumber12.Enabled = False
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
            ' Same rule as the enabling branch: the display-mode refresh and the warning happen
            ' only outside loading.
            If loading = False Then
                update_display_mode()
                ToolStripWarning.Visible = True
            End If
            LabelDisplayMsgNumCurrentLoop.Enabled = False
            TextBoxSignalError.Enabled = False
            TextBoxPV_units_message.Enabled = False
            TextBoxDateTimeNow.Enabled = False
            lblRelayMessage.Enabled = False
            labelMessage11On.Enabled = False
            labelMessage11Off.Enabled = False
            MessageLoopLoss.Enabled = False
            TextBoxMsgNotDisplayed.Enabled = False
        End If
    End Sub
End Class
