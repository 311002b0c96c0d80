' Part of the DM670PM form that enables the advanced ranged-table controls, runs setup buttons
' that talk to the device through the Command_* routines, and copies band, mode and message
' choices into DM600_config. The device handlers share one pattern: show the wait cursor, read the
' log manifest, then either show fields of smart_display_tag_manifest or change some of them and
' write the manifest back, restoring the cursor on each way out. The shared loading flag gates the
' change handlers: while it is True, control events store nothing, so code can set controls
' without their handlers writing values back. Most edits to DM600_config also show
' ToolStripWarning, but the I-phone and message combo handlers store their value without showing
' it.
Imports SysaRex.SysaRex_Common
Imports System.Drawing.Printing
Imports System.Management
Imports NetUpdater
Partial Public Class DM670PM
    Inherits System.Windows.Forms.Form

#Region "Ranged Table"
    'simplfy code - when advanced menu selected - modify menu items
    Public Sub CheckForAdvanced()
        ' The enabled state of every ranged-table control follows AdvancedModeCheckBox, and the
        ' Else branch sets the same list to False, so a control added to one branch belongs in the
        ' other as well.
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
            TextBoxTimeDateNow.Enabled = True
            lblRelayMessage.Enabled = True
            LabelDisplayMenu.Enabled = True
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
            ' While the form is loading, controls are only enabled; otherwise the display mode is
            ' refreshed and the warning item is shown.
            If loading = False Then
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
            TextBoxTimeDateNow.Enabled = False
            lblRelayMessage.Enabled = False
            LabelDisplayMenu.Enabled = False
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
            ' Same step as in the enabled branch, so switching advanced mode off also refreshes
            ' the display mode outside loading.
            If loading = False Then
                update_display_mode()
                ToolStripWarning.Visible = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Filters typed characters for a message text box: backspace always passes, and any other key
    ''' is kept only if its lower-case form appears in allowedChars.
    ''' </summary>
    Private Sub TextBoxmessage6_KeyPress_1(sender As Object, e As System.Windows.Forms.KeyPressEventArgs)
        If Asc(e.KeyChar) = 8 Then
            ' You should allow backspace, though it isn't
            ' really text.
        Else
            ' The check is done on the lower-case string, so typing "A" is accepted whenever
            ' allowedChars contains "a".
            If Not allowedChars.Contains(e.KeyChar.ToString().ToLower()) Then
                ' Replacing the character with Chr(0) and setting Handled to True stops the text
                ' box from inserting the key.
                e.KeyChar = Chr(0)
                e.Handled = True
            End If
        End If
    End Sub

#End Region

#Region "Setup"

    ''' <summary>
    ''' The manifest is read first, and if that read fails nothing is written. After that, the
    ''' Tag_No and Contact texts replace Tag_No and web_address in smart_display_tag_manifest, and
    ''' the manifest is sent with Command_WRITE_SMART_DISPLAY_MANIFEST. A failed read, a failed
    ''' write and any runtime error all show the same message.
    ''' </summary>
    Private Sub SetTagContactButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetTagContactButton.Click
        'Writes Tag Number and Contact
        On Error GoTo error_handler
        Dim status As FT_ERRORS
        ' The wait cursor is reset on each of the three exit paths below.
        Me.Cursor = Cursors.WaitCursor

        status = Command_READ_DM600_LOG_MANIFEST(dserial, 1)
        If status <> FT_ERRORS.FT_OK Then
            Interaction.MsgBox("Error Sending Configuration")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        smart_display_tag_manifest.Tag_No = Tag_No.Text
        smart_display_tag_manifest.web_address = Contact.Text

        ' Only the write status decides the message; success shows nothing.
        status = Command_WRITE_SMART_DISPLAY_MANIFEST(dserial, 1)

        If status <> FT_ERRORS.FT_OK Then
            Interaction.MsgBox("Error Sending Configuration")
        Else

        End If
        Me.Cursor = Cursors.Default
        Exit Sub

' Reached through On Error for any runtime error in the body. It shows the message and restores
' the cursor.
error_handler:
        Interaction.MsgBox("Error Sending Configuration")

        Me.Cursor = Cursors.Default
        Exit Sub

    End Sub

    ''' <summary>
    ''' Reverses SetTagContactButton_Click: after a successful manifest read, the Tag_No and
    ''' web_address fields of smart_display_tag_manifest are copied into the two text boxes.
    ''' </summary>
    Private Sub ReadTagButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadTagButton.Click
        Me.Cursor = Cursors.WaitCursor

        On Error GoTo error_handler
        Dim status As FT_ERRORS

        'read calibration
        status = Command_READ_DM600_LOG_MANIFEST(dserial, 1)
        If status <> FT_ERRORS.FT_OK Then
            Interaction.MsgBox("Error reading calibration")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' The text boxes change only after a good read, so a failed read leaves their previous
        ' contents.
        Tag_No.Text = smart_display_tag_manifest.Tag_No
        Contact.Text = smart_display_tag_manifest.web_address
        Me.Cursor = Cursors.Default
        Exit Sub

error_handler:
        Interaction.MsgBox("Error reading calibration")
        Me.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Builds a five-character passkey from the four password spinners and writes it as the
    ''' manifest ID. Timer1 is stopped for the exchange and restarted on every exit path, including
    ''' the error handler.
    ''' </summary>
    Private Sub SetPassKeyButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetPassKeyButton.Click
        On Error GoTo error_handler
        Dim status As FT_ERRORS

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        status = Command_READ_DM600_LOG_MANIFEST(dserial, 1)
        If status <> FT_ERRORS.FT_OK Then
            Interaction.MsgBox("Error Setting Passkey")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' A leading "1" is put in front of the four spinner values, so 4, 9, 0 and 1 give "14901".
        ' Because of that digit the ID keeps five characters even when the first spinner is 0,
        ' which ReadID_Click relies on when it range-checks the ID and splits it by position.
        smart_display_tag_manifest.ID = "1" & NumericUpDownPassword1.Value & NumericUpDownPassword2.Value & NumericUpDownPassword3.Value & NumericUpDownPassword4.Value

        status = Command_WRITE_SMART_DISPLAY_MANIFEST(dserial, 1)
        If status <> FT_ERRORS.FT_OK Then
            Interaction.MsgBox("Error Setting Passkey")
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

error_handler:
        Interaction.MsgBox("Error Setting Passkey")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub

    ''' <summary>
    ''' Loads the stored passkey back into the four spinners. It reads the manifest, range-checks
    ''' the ID and then takes one character per spinner.
    ''' </summary>
    Private Sub ReadID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadID.Click

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        On Error GoTo error_handler
        Dim status As FT_ERRORS

        'read calibration
        status = Command_READ_DM600_LOG_MANIFEST(dserial, 1)
        If status <> FT_ERRORS.FT_OK Then
            Interaction.MsgBox("Error Reading ID")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' Any value below 10000 or above 19999 cannot have the "1dddd" form written by
        ' SetPassKeyButton_Click, so it is rejected before the digits are split.
        If smart_display_tag_manifest.ID < 10000 Or smart_display_tag_manifest.ID > 19999 Then
            Interaction.MsgBox("Error Reading ID")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' Position 0 holds the leading 1 and is skipped. For 13072 the spinners get 3, 0, 7 and 2.
        NumericUpDownPassword1.Value = CStr(smart_display_tag_manifest.ID).Substring(1, 1)
        NumericUpDownPassword2.Value = CStr(smart_display_tag_manifest.ID).Substring(2, 1)
        NumericUpDownPassword3.Value = CStr(smart_display_tag_manifest.ID).Substring(3, 1)
        NumericUpDownPassword4.Value = CStr(smart_display_tag_manifest.ID).Substring(4, 1)

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

' Any runtime error, such as a spinner rejecting a value, ends here and only restores the timer
' and cursor, with no message.
error_handler:

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Asks for confirmation first. No does nothing, and Yes reads the manifest and then sends
    ''' Command_CLR_DM600_MAXMIN with argument 0.
    ''' </summary>
    Private Sub clrMaxMin_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clrMaxMin.Click
        Dim result As Integer

        'clears Max / Min
        result = MessageBox.Show("Are you sure you wish to clear Max / Min?", "Clear Max / Min", MessageBoxButtons.YesNo)
        ' The No branch is empty on purpose, so only Yes goes on to reach the device.
        If result = DialogResult.No Then
        ElseIf result = DialogResult.Yes Then
            ' The error trap is set only inside the Yes branch, so it covers just the device
            ' exchange.
            On Error GoTo error_handler
            Timer1.Enabled = False
            Me.Cursor = Cursors.WaitCursor

            Dim status As FT_ERRORS
            status = Command_READ_DM600_LOG_MANIFEST(dserial, 1)

            ' Only the status of the clear command is tested. The read status above is overwritten
            ' here.
            status = Command_CLR_DM600_MAXMIN(dserial, 0)
            If status <> FT_ERRORS.FT_OK Then
                Interaction.MsgBox("Clear Max Min did not work")
            End If
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
' Resume Next returns to the statement after the one that failed, so the rest of the Yes branch
' still runs after the message.
error_handler:
            Interaction.MsgBox("Clear Max Min did not work")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Resume Next
        End If

    End Sub

    ''' <summary>
    ''' Reads the manifest and fills the minimum and maximum reading labels. Each label shows the
    ''' value, the unit, a time and a date, in the form "value unit @ hh:mm:ss on dd/mm/year".
    ''' </summary>
    Private Sub ReadSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadSetup.Click

        Dim log_year, log_month, log_day As String
        Dim log_hours_t, log_minutes_t, log_seconds_t As String
        Dim log_date_and_time As String
        Dim unit As String

        ' Timer1 stays off during the exchange and is turned back on on each exit path.
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        On Error GoTo error_handler
        Dim status As FT_ERRORS

        'read calibration
        status = Command_READ_DM600_LOG_MANIFEST(dserial, 1)
        If status <> FT_ERRORS.FT_OK Then
            Interaction.MsgBox("Error reading calibration")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        'sort out the time and date
        If smart_display_tag_manifest.min_log_time.hours <= 9 Then
            log_hours_t = "0" & smart_display_tag_manifest.min_log_time.hours
        Else
            log_hours_t = smart_display_tag_manifest.min_log_time.hours
        End If

        If smart_display_tag_manifest.min_log_time.minutes <= 9 Then
            log_minutes_t = "0" & smart_display_tag_manifest.min_log_time.minutes
        Else
            log_minutes_t = smart_display_tag_manifest.min_log_time.minutes
        End If

        If smart_display_tag_manifest.min_log_time.seconds <= 9 Then
            log_seconds_t = "0" & smart_display_tag_manifest.min_log_time.seconds
        Else
            log_seconds_t = smart_display_tag_manifest.min_log_time.seconds
        End If

        If smart_display_tag_manifest.min_log_time.day <= 9 Then
            log_day = "0" & smart_display_tag_manifest.min_log_time.day
        Else
            log_day = smart_display_tag_manifest.min_log_time.day
        End If

        If smart_display_tag_manifest.min_log_time.month <= 9 Then
            log_month = "0" & smart_display_tag_manifest.min_log_time.month
        Else
            log_month = smart_display_tag_manifest.min_log_time.month
        End If

        ' Despite its name, log_year holds the whole date. Day 5 and month 3 give "05/03/"
        ' followed by the year exactly as stored, without padding.
        log_date_and_time = log_hours_t & ":" & log_minutes_t & ":" & log_seconds_t
        log_year = log_day & "/" & log_month & "/" & smart_display_tag_manifest.min_log_time.year


        ' Trailing whitespace is removed from the unit once and reused for both labels.
        unit = smart_display_tag_manifest.log_unit_string.TrimEnd

        ' The battery field chooses how many decimals are shown: 5 to 2 give that many places, and
        ' any other value gives one. For example, min_PV_range 12.34567 with battery 3 shows
        ' "12.346", and the "0" before the point keeps "0.500" for 0.5.
        If smart_display_tag_manifest.battery = 5 Then
            LabelMinDeviceReading.Text = Format(smart_display_tag_manifest.min_PV_range, "###0.00000") & " " & unit & " @ " & log_date_and_time & " on " & log_year
        ElseIf smart_display_tag_manifest.battery = 4 Then
            LabelMinDeviceReading.Text = Format(smart_display_tag_manifest.min_PV_range, "###0.0000") & " " & unit & " @ " & log_date_and_time & " on " & log_year
        ElseIf smart_display_tag_manifest.battery = 3 Then
            LabelMinDeviceReading.Text = Format(smart_display_tag_manifest.min_PV_range, "###0.000") & " " & unit & " @ " & log_date_and_time & " on " & log_year
        ElseIf smart_display_tag_manifest.battery = 2 Then
            LabelMinDeviceReading.Text = Format(smart_display_tag_manifest.min_PV_range, "###0.00") & " " & unit & " @ " & log_date_and_time & " on " & log_year
        Else
            LabelMinDeviceReading.Text = Format(smart_display_tag_manifest.min_PV_range, "###0.0") & " " & unit & " @ " & log_date_and_time & " on " & log_year
        End If

        ' The same padding is repeated for the maximum timestamp, reusing the variables after the
        ' minimum label has already been built.
        If smart_display_tag_manifest.max_log_time.hours <= 9 Then
            log_hours_t = "0" & smart_display_tag_manifest.max_log_time.hours
        Else
            log_hours_t = smart_display_tag_manifest.max_log_time.hours
        End If

        If smart_display_tag_manifest.max_log_time.minutes <= 9 Then
            log_minutes_t = "0" & smart_display_tag_manifest.max_log_time.minutes
        Else
            log_minutes_t = smart_display_tag_manifest.max_log_time.minutes
        End If

        If smart_display_tag_manifest.max_log_time.seconds <= 9 Then
            log_seconds_t = "0" & smart_display_tag_manifest.max_log_time.seconds
        Else
            log_seconds_t = smart_display_tag_manifest.max_log_time.seconds
        End If

        If smart_display_tag_manifest.max_log_time.day <= 9 Then
            log_day = "0" & smart_display_tag_manifest.max_log_time.day
        Else
            log_day = smart_display_tag_manifest.max_log_time.day
        End If

        If smart_display_tag_manifest.max_log_time.month <= 9 Then
            log_month = "0" & smart_display_tag_manifest.max_log_time.month
        Else
            log_month = smart_display_tag_manifest.max_log_time.month
        End If

        log_date_and_time = log_hours_t & ":" & log_minutes_t & ":" & log_seconds_t
        log_year = log_day & "/" & log_month & "/" & smart_display_tag_manifest.max_log_time.year

        ' The decimal choice here is the same as for the minimum label, so both readings show the
        ' same precision.
        If smart_display_tag_manifest.battery = 5 Then
            LabelMaximumDeviceReading.Text = Format(smart_display_tag_manifest.max_PV_range, "###0.00000") & " " & unit & " @ " & log_date_and_time & " on " & log_year
        ElseIf smart_display_tag_manifest.battery = 4 Then
            LabelMaximumDeviceReading.Text = Format(smart_display_tag_manifest.max_PV_range, "###0.0000") & " " & unit & " @ " & log_date_and_time & " on " & log_year
        ElseIf smart_display_tag_manifest.battery = 3 Then
            LabelMaximumDeviceReading.Text = Format(smart_display_tag_manifest.max_PV_range, "###0.000") & " " & unit & " @ " & log_date_and_time & " on " & log_year
        ElseIf smart_display_tag_manifest.battery = 2 Then
            LabelMaximumDeviceReading.Text = Format(smart_display_tag_manifest.max_PV_range, "###0.00") & " " & unit & " @ " & log_date_and_time & " on " & log_year
        Else
            LabelMaximumDeviceReading.Text = Format(smart_display_tag_manifest.max_PV_range, "###0.0") & " " & unit & " @ " & log_date_and_time & " on " & log_year
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

' Any runtime error skips the remaining labels, which keep whatever text they had, and only
' restores the timer and cursor.
error_handler:

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

    End Sub

#End Region

#Region "Band settings"

    ''' <summary>
    ''' Changing the high limit first orders the two B limits, then stores both. For example, high
    ''' 20 with low 50 becomes low 20 and high 50, so floats(10) gets 20 and floats(11) gets 50.
    ''' </summary>
    Private Sub HighBandB_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HighBandB.ValueChanged
        'B limit
        If loading = False Then
            SortBands_B(1)
            ' loading is held True while the floats are copied, and then set back to False.
            ' SortBands_B also returns with loading True, so this reset is what re-enables the
            ' band handlers.
            loading = True
            ' Both limits are written, not just the edited one, because the sort may have swapped
            ' them.
            DM600_config.floats(11) = HighBandB.Value
            DM600_config.floats(10) = LowBandB.Value
            loading = False
            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' The B set point is stored directly in floats(8), with no ordering against the band limits.
    ''' </summary>
    Private Sub SetPoint_B_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetPoint_B.ValueChanged
        If loading = False Then
            DM600_config.floats(8) = SetPoint_B.Value
            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Mirror of HighBandB_ValueChanged for the low limit, and it writes the same two floats after
    ''' sorting.
    ''' </summary>
    Private Sub LowBandB_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LowBandB.ValueChanged
        'B limit
        If loading = False Then
            SortBands_B(2)
            loading = True
            DM600_config.floats(10) = LowBandB.Value
            DM600_config.floats(11) = HighBandB.Value
            loading = False
            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Sorts the two B limit values so that LowBandB is never above HighBandB. Selections 1 and 2
    ''' do the same thing, and any other value leaves the controls unchanged. loading is set True
    ''' first, so the ValueChanged events raised by these assignments are ignored, and it is still
    ''' True when the method returns.
    ''' </summary>
    Private Sub SortBands_B(ByVal ComboSelection As Integer)
        Dim myArray() As Decimal
        Dim highB, lowB As Decimal
        loading = True

        highB = HighBandB.Value
        lowB = LowBandB.Value
        myArray = New Decimal() {highB, lowB}
        ' Array.Sort orders ascending, so index 0 is the smaller limit and index 1 the larger.
        Array.Sort(myArray)
        If ComboSelection = 1 Then
            LowBandB.Value = myArray(0)
            HighBandB.Value = myArray(1)
        ElseIf ComboSelection = 2 Then
            LowBandB.Value = myArray(0)
            HighBandB.Value = myArray(1)
        End If
        loading = True
    End Sub

    ''' <summary>
    ''' The B dead band goes to floats(9) without any check against the band width.
    ''' </summary>
    Private Sub DeadBandB_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeadBandB.ValueChanged

        If loading = False Then
            DM600_config.floats(9) = DeadBandB.Value
            ToolStripWarning.Visible = True
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Picks the number of decimals from the larger of floats(3) and floats(2), stores it in
    ''' int(10) and selects it in cboDecimalPlaces. Larger ranges get fewer decimals.
    ''' </summary>
    Private Sub range_decimal_point()

        Dim range As Decimal

        If DM600_config.floats(3) > DM600_config.floats(2) Then
            range = DM600_config.floats(3)
        Else
            range = DM600_config.floats(2)
        End If

        ' Worked thresholds: a range of 1500 is above 999.999, giving 2; 150.5 gives 3; 50 gives
        ' 4; 5 gives 5; and anything above 99999.9 gives 0.
        If range > 99999.9 Then
            DM600_config.int(10) = 0
        ElseIf range > 9999.99 Then
            DM600_config.int(10) = 1
        ElseIf range > 999.999 Then
            DM600_config.int(10) = 2
        ElseIf range > 99.9999 Then
            DM600_config.int(10) = 3
        ElseIf range > 9.99999 Then
            DM600_config.int(10) = 4
        Else
            DM600_config.int(10) = 5
        End If

        ' loading is raised around the SelectedIndex change so that handlers testing it ignore
        ' this code-driven selection. Refresh repaints before the flag drops.
        loading = True
        cboDecimalPlaces.SelectedIndex = DM600_config.int(10)
        Refresh()
        loading = False

    End Sub

#Region "Mode Setup"



    ''' <summary>
    ''' Stores the selected index in int(11). Unlike cboUpdateRate, it does not show
    ''' ToolStripWarning.
    ''' </summary>
    Private Sub cbo_I_phone_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_I_phone.SelectedIndexChanged
        If loading = False Then
            DM600_config.int(11) = cbo_I_phone.SelectedIndex
        End If
    End Sub

    ''' <summary>
    ''' The selected index, not the item text, is stored in int(3), so the order of items in the
    ''' combo defines the stored value.
    ''' </summary>
    Private Sub cboUpdateRate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboUpdateRate.SelectedIndexChanged
        If loading = False Then
            DM600_config.int(3) = cboUpdateRate.SelectedIndex
            ToolStripWarning.Visible = True
        End If
    End Sub


    ''' <summary>
    ''' Each ComboBoxMsgA handler below stores its selected index in the matching slot of
    ''' display_messageA_on, from 0 for ComboBoxMsgA0 to 7 for ComboBoxMsgA7.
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
    ''' The B handlers fill display_messageB_on slots 0 to 2 in the same way, and like the A
    ''' handlers they do not show ToolStripWarning.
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


#End Region

End Class
