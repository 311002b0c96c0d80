' Sets up the form's value ranges from a stored decimal-places setting, and exchanges a manifest
' with a connected display over the dserial handle to handle its tag, contact text, passkey and
' logged minimum and maximum readings. Each device action first calls
' Command_READ_DM600_LOG_MANIFEST and then reads fields from smart_display_tag_manifest or changes
' them. Changed fields are sent back with Command_WRITE_SMART_DISPLAY_MANIFEST. Most actions pause
' Timer1 and show a wait cursor, and undo both on every exit path they take. The loading flag is
' raised while set_form fills the controls, so the advanced-mode handlers do not call
' update_display_mode or show the warning during setup.
Partial Class DM650VI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Picks one of seven display modes from DM600_config.int(14): 0 to 5, with any other value
    ''' falling to the last branch. It sets the range text, the numeric limits, the decimal places
    ''' and step, the format string and which panels are visible. It then loads the profile,
    ''' set-point and band controls from DM600_config.floats using those limits. There is no error
    ''' handler, so every stored float it loads must lie inside the chosen limits, because
    ''' NumericUpDown.Value throws when given a value outside Minimum..Maximum.
    ''' </summary>
    Private Sub set_form()
        ' Kept True until every control value below is set, so handlers that check loading do not
        ' react to these programmatic changes.
        loading = True


        ' Mode 0 is the only mode that shows the fixed-icon panel and the temperature-units text,
        ' and the only one that hides the null-digits panel.
        If Smart_Display_comms.DM600_config.int(14) = 0 Then
            DisplayRange.Text = ("Display Full range (-9999.9 to 9999.9)")

            min_display_value = -9900
            max_display_value = 9900
            display_default = 100
            ProfileOutLo.DecimalPlaces = 1
            ProfileOutLo.Increment = 0.1
            ProfileOutHi.DecimalPlaces = 1
            ProfileOutHi.Increment = 0.1
            PanelNullDigits.Visible = False
            ' For .NET numeric format strings, "n1" and "N1" mean the same thing, so the lower
            ' case here behaves like the upper-case strings in the other branches.
            display_format_string = "n1"
            PanelFixedIcon.Visible = True
            ' DM600_config.int(5) selects the units label. The values 0, 1 and 2 each have their
            ' own text, and any other value shows Kelvin. The labels are padded with spaces to the
            ' same width.
            If Smart_Display_comms.DM600_config.int(5) = 0 Then
                PV_Units.Text = ("Deg C     ")
            ElseIf Smart_Display_comms.DM600_config.int(5) = 1 Then
                PV_Units.Text = ("Deg F     ")

            ElseIf Smart_Display_comms.DM600_config.int(5) = 2 Then
                PV_Units.Text = ("Deg R     ")
            Else
                PV_Units.Text = ("Kelvin    ")

            End If
        ElseIf Smart_Display_comms.DM600_config.int(14) = 1 Then
            ' Mode 1 shows whole numbers only, so both profile controls step by 1 with no decimal
            ' places.
            DisplayRange.Text = ("Display Full range (-999999 to 999999)")
            min_display_value = -900000
            max_display_value = 900000
            display_default = 100000
            ProfileOutLo.DecimalPlaces = 0
            ProfileOutLo.Increment = 1

            ProfileOutHi.DecimalPlaces = 0
            ProfileOutHi.Increment = 1
            display_format_string = "n0"
            PanelNullDigits.Visible = True
            PanelFixedIcon.Visible = False

        ElseIf Smart_Display_comms.DM600_config.int(14) = 2 Then
            DisplayRange.Text = ("Display Full range (-99999.9 to 99999.9)")
            min_display_value = -90000
            max_display_value = 90000
            display_default = 10000
            ProfileOutLo.DecimalPlaces = 1
            ProfileOutLo.Increment = 0.1
            ProfileOutHi.DecimalPlaces = 1
            ProfileOutHi.Increment = 0.1
            display_format_string = "N1"
            PanelNullDigits.Visible = True
            PanelFixedIcon.Visible = False
        ElseIf Smart_Display_comms.DM600_config.int(14) = 3 Then
            DisplayRange.Text = ("Display Full range (-9999.99 to 9999.99)")
            min_display_value = -9000
            max_display_value = 9000
            display_default = 1000
            ProfileOutLo.DecimalPlaces = 2
            ProfileOutLo.Increment = 0.01
            ProfileOutHi.DecimalPlaces = 2
            ProfileOutHi.Increment = 0.01
            display_format_string = "N2"
            PanelNullDigits.Visible = True
            PanelFixedIcon.Visible = False
        ElseIf Smart_Display_comms.DM600_config.int(14) = 4 Then
            DisplayRange.Text = ("Display Full range (-999.999 to 999.999)")
            min_display_value = -900
            max_display_value = 900
            display_default = 100
            ProfileOutLo.DecimalPlaces = 3
            ProfileOutLo.Increment = 0.001
            ProfileOutHi.DecimalPlaces = 3
            ProfileOutHi.Increment = 0.001
            display_format_string = "N3"
            PanelNullDigits.Visible = True
            PanelFixedIcon.Visible = False
        ElseIf Smart_Display_comms.DM600_config.int(14) = 5 Then
            DisplayRange.Text = ("Display Full range (-99.9999 to 99.9999)")
            min_display_value = -90
            max_display_value = 90
            display_default = 10
            ProfileOutLo.DecimalPlaces = 4
            ProfileOutLo.Increment = 0.0001
            ProfileOutHi.DecimalPlaces = 4
            ProfileOutHi.Increment = 0.0001
            display_format_string = "N4"
            PanelNullDigits.Visible = True
            PanelFixedIcon.Visible = False
        Else
            DisplayRange.Text = ("Display Full range (-9.99999 to 9.99999)")
            min_display_value = -9
            max_display_value = 9
            display_default = 1
            ProfileOutLo.DecimalPlaces = 5
            ProfileOutLo.Increment = 0.00001
            ProfileOutHi.DecimalPlaces = 5
            ProfileOutHi.Increment = 0.00001
            display_format_string = "N5"
            PanelNullDigits.Visible = True
            PanelFixedIcon.Visible = False
            ' Zeroing these three stored floats means SetPoint, HighBand and LowBand below always
            ' load as 0 in this mode. floats(2) and floats(3) are not zeroed and must already fit
            ' within ±9.
            Smart_Display_comms.DM600_config.floats(4) = 0
            Smart_Display_comms.DM600_config.floats(6) = 0
            Smart_Display_comms.DM600_config.floats(7) = 0
        End If
        ' Each control is set to 0 before its limits change. 0 lies inside every mode's range, so
        ' changing Minimum and Maximum never clips or rejects the old value whichever mode was
        ' active before.
        ProfileOutLo.Value = 0
        ProfileOutHi.Value = 0
        ProfileOutLo.Minimum = (min_display_value)
        ProfileOutLo.Maximum = (max_display_value)
        ProfileOutHi.Minimum = (min_display_value)
        ProfileOutHi.Maximum = (max_display_value)
        ' For example, in mode 3 a stored floats(2) of -50.25 fits within ±9000 and shows as
        ' -50.25 with two decimal places.
        ProfileOutLo.Value = (Smart_Display_comms.DM600_config.floats(2))
        ProfileOutHi.Value = (Smart_Display_comms.DM600_config.floats(3))

        SetPoint.Value = 0
        SetPoint.Minimum = (min_display_value)
        SetPoint.Maximum = (max_display_value)
        ' floats(4) feeds SetPoint, floats(6) feeds HighBand and floats(7) feeds LowBand. Each is
        ' reset to 0 and limited to the same mode range first.
        SetPoint.Value = (Smart_Display_comms.DM600_config.floats(4))


        HighBand.Value = 0
        HighBand.Minimum = (min_display_value)
        HighBand.Maximum = (max_display_value)
        HighBand.Value = (Smart_Display_comms.DM600_config.floats(6))


        LowBand.Value = 0
        LowBand.Minimum = (min_display_value)
        LowBand.Maximum = (max_display_value)
        LowBand.Value = (Smart_Display_comms.DM600_config.floats(7))

        ' The combo index mirrors int(14) directly and is set while loading is still True, so its
        ' selection maps one-to-one onto the mode branches above.
        cboDecimalPlaces.SelectedIndex = Smart_Display_comms.DM600_config.int(14)

        ' Cleared before the grids are redrawn, so the drawing and any handlers it triggers see
        ' the final control values.
        loading = False

        Draw_X_Y_Grid_Sections()
        Draw_X_Y_Grid_Profile()
        ' The signal limits are shown with three decimals: a MinSignal of 4 appears as "4.000"
        ' followed by input_units.
        lblLowDisplayRangeLabel.Text = "3. Enter Display Value @ ( " & Format(MinSignal.Value, "#0.000") & " " & input_units & ")"
        lblHighDisplayRangeLabel.Text = " @ High ( " & Format(MaxSignal.Value, "#0.000") & " " & input_units & ")"
    End Sub
    ''' <summary>
    ''' Asks for confirmation, then reads the manifest and sends the clear-max/min command with
    ''' argument 0. The read result is replaced by the clear result, so only the clear decides
    ''' whether the failure message appears.
    ''' </summary>
    Private Sub clrMaxMin_Click(ByVal sender As Object, ByVal e As EventArgs) Handles clrMaxMin.Click
        Dim myresponse As Integer
        myresponse = MessageBox.Show("Are you sure you wish to clear Max / Min?", "Clear Max / Min", MessageBoxButtons.YesNo)
        If myresponse = DialogResult.No Then Exit Sub 'Cancel
        If myresponse = DialogResult.Yes Then 'Start the receive engine
            ' The handler is installed only after the user confirms, so a failure in the dialog
            ' itself is not caught here.
            On Error GoTo ERROR_HANDLER

            Timer1.Enabled = False
            Me.Cursor = Windows.Forms.Cursors.WaitCursor
            Dim return_value As FT_ERRORS = Command_READ_DM600_LOG_MANIFEST(dserial, 1)
            return_value = Command_CLR_DM600_MAXMIN(dserial, 0)
            If return_value <> FT_ERRORS.FT_OK Then

                MsgBox("Clear Max Min did not work")

            End If

            Timer1.Enabled = True
            Me.Cursor = Windows.Forms.Cursors.Default
            Exit Sub
ERROR_HANDLER:

            MsgBox("Clear Max Min did not work")

            Timer1.Enabled = True
            Me.Cursor = Windows.Forms.Cursors.Default
            ' Resume Next continues at the statement after the one that failed. The rest of the
            ' normal path, including its own timer and cursor lines, still runs after this
            ' handler.
            Resume Next
        End If


    End Sub
    ''' <summary>
    ''' Reads the manifest first, so the write sends back the device's current fields with only
    ''' Tag_No and web_address replaced from the two text boxes. A failed read stops before anything
    ''' is written. Timer1 is left running in this handler.
    ''' </summary>
    Private Sub SetTagContactButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SetTagContactButton.Click
        On Error GoTo ERROR_HANDLER
        Me.Cursor = Windows.Forms.Cursors.WaitCursor
        Dim read_return_value As FT_ERRORS
        read_return_value = Command_READ_DM600_LOG_MANIFEST(dserial, 1)
        If read_return_value <> FT_ERRORS.FT_OK Then
            MsgBox("Error Sending Configuration")
            Me.Cursor = Windows.Forms.Cursors.Default
            Exit Sub
        End If
        ' The text boxes are copied into the shared manifest, which
        ' Command_WRITE_SMART_DISPLAY_MANIFEST then sends.
        smart_display_tag_manifest.Tag_No = Tag_No.Text
        smart_display_tag_manifest.web_address = Contact.Text

        read_return_value = Command_WRITE_SMART_DISPLAY_MANIFEST(dserial, 1)
        If read_return_value <> FT_ERRORS.FT_OK Then

            MsgBox("Error Sending Configuration")

        Else


        End If
        Me.Cursor = Windows.Forms.Cursors.Default
        Exit Sub
ERROR_HANDLER:

        MsgBox("Error Sending Configuration")


        Me.Cursor = Windows.Forms.Cursors.Default
        Exit Sub

    End Sub
    ''' <summary>
    ''' Fills the tag and contact boxes from a fresh manifest read. After the handler is installed,
    ''' a runtime error only restores the cursor and shows no message.
    ''' </summary>
    Private Sub ReadTagButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ReadTagButton.Click
        Me.Cursor = Windows.Forms.Cursors.WaitCursor
        On Error GoTo ERROR_HANDLER

        Dim read_return_value As FT_ERRORS
        read_return_value = Command_READ_DM600_LOG_MANIFEST(dserial, 1)
        If read_return_value <> FT_ERRORS.FT_OK Then

            MsgBox("Error reading calibration")
            Me.Cursor = Windows.Forms.Cursors.Default
            Exit Sub
        End If
        Tag_No.Text = smart_display_tag_manifest.Tag_No
        Contact.Text = smart_display_tag_manifest.web_address

        Me.Cursor = Windows.Forms.Cursors.Default
        Exit Sub
ERROR_HANDLER:
        Me.Cursor = Windows.Forms.Cursors.Default

    End Sub
    ''' <summary>
    ''' Reads the manifest, changes only its ID field, and writes the whole manifest back. Timer1 is
    ''' stopped for the exchange and re-enabled on every exit.
    ''' </summary>
    Private Sub SetPassKeyButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SetPassKeyButton.Click
        On Error GoTo ERROR_HANDLER
        Timer1.Enabled = False
        Me.Cursor = Windows.Forms.Cursors.WaitCursor
        Dim read_return_value As FT_ERRORS
        read_return_value = Command_READ_DM600_LOG_MANIFEST(dserial, 1)
        If read_return_value <> FT_ERRORS.FT_OK Then
            MsgBox("Error Setting Passkey")
            Timer1.Enabled = True
            Me.Cursor = Windows.Forms.Cursors.Default
            Exit Sub
        End If

        ' The four digits are prefixed with "1" so leading zeros survive the integer conversion.
        ' For example, 3,0,7,2 becomes "13072", which is 13072, and 0,0,0,5 becomes 10005.
        ' ReadID_Click reverses this split.
        smart_display_tag_manifest.ID = CInt("1" & NumericUpDownPassword1.Value & NumericUpDownPassword2.Value & NumericUpDownPassword3.Value & NumericUpDownPassword4.Value)

        read_return_value = Command_WRITE_SMART_DISPLAY_MANIFEST(dserial, 1)
        If read_return_value <> FT_ERRORS.FT_OK Then
            MsgBox("Error Setting Passkey")
        End If
        Timer1.Enabled = True


        Me.Cursor = Windows.Forms.Cursors.Default
        Exit Sub
ERROR_HANDLER:

        MsgBox("Error Setting Passkey")


        Timer1.Enabled = True
        Me.Cursor = Windows.Forms.Cursors.Default
        Exit Sub

    End Sub

    ''' <summary>
    ''' Reads the manifest and formats the logged minimum and maximum readings with their
    ''' timestamps. Each field is shown in °C and also converted to °F. A runtime error restores the
    ''' timer and cursor without a message.
    ''' </summary>
    Private Sub ReadSetup_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ReadSetup.Click
        Dim Day As String
        Dim Month As String
        Dim Hour As String
        Dim Minute As String
        Dim Seconds As String
        Dim Time As String
        Dim DateTime As String
        Timer1.Enabled = False
        Me.Cursor = Windows.Forms.Cursors.WaitCursor
        On Error GoTo ERROR_HANDLER
        Dim read_return_value As FT_ERRORS
        read_return_value = Command_READ_DM600_LOG_MANIFEST(dserial, 1)
        If read_return_value <> FT_ERRORS.FT_OK Then

            MsgBox("Error reading calibration")
            Timer1.Enabled = True
            Me.Cursor = Windows.Forms.Cursors.Default
            Exit Sub
        End If
        ' Each time or date part of 9 or less gets a leading zero, so 7 becomes "07" and 12 stays
        ' "12". Values above 9 are assigned as numbers and converted to strings implicitly.
        If smart_display_tag_manifest.min_log_time.hours <= 9 Then
            Hour = "0" & smart_display_tag_manifest.min_log_time.hours
        Else
            Hour = smart_display_tag_manifest.min_log_time.hours
        End If
        If smart_display_tag_manifest.min_log_time.minutes <= 9 Then
            Minute = "0" & smart_display_tag_manifest.min_log_time.minutes
        Else
            Minute = smart_display_tag_manifest.min_log_time.minutes
        End If
        If smart_display_tag_manifest.min_log_time.seconds <= 9 Then
            Seconds = "0" & smart_display_tag_manifest.min_log_time.seconds
        Else
            Seconds = smart_display_tag_manifest.min_log_time.seconds
        End If

        If smart_display_tag_manifest.min_log_time.day <= 9 Then
            Day = "0" & smart_display_tag_manifest.min_log_time.day
        Else
            Day = smart_display_tag_manifest.min_log_time.day
        End If
        If smart_display_tag_manifest.min_log_time.month <= 9 Then
            Month = "0" & smart_display_tag_manifest.min_log_time.month
        Else
            Month = smart_display_tag_manifest.min_log_time.month
        End If
        Time = Hour & ":" & Minute & ":" & Seconds
        ' The date is built as day/month/year. The year is appended unpadded.
        DateTime = Day & "/" & Month & "/" & smart_display_tag_manifest.min_log_time.year

        ' The Fahrenheit figure is °C × 1.8 + 32: a min_PV_range of 25.0 shows as "25.0°C (77.0
        ' °F)".
        LabelMinDeviceReading.Text = Format(smart_display_tag_manifest.min_PV_range, "###0.0") & "°C (" & Format((((smart_display_tag_manifest.min_PV_range) * 1.8) + 32), "###0.0") & " °F) @ " & Time & " on " & DateTime
        ' The same padding is repeated for max_log_time, overwriting the parts used for the
        ' minimum line above.
        If smart_display_tag_manifest.max_log_time.hours <= 9 Then
            Hour = "0" & smart_display_tag_manifest.max_log_time.hours
        Else
            Hour = smart_display_tag_manifest.max_log_time.hours
        End If
        If smart_display_tag_manifest.max_log_time.minutes <= 9 Then
            Minute = "0" & smart_display_tag_manifest.max_log_time.minutes
        Else
            Minute = smart_display_tag_manifest.max_log_time.minutes
        End If
        If smart_display_tag_manifest.max_log_time.seconds <= 9 Then
            Seconds = "0" & smart_display_tag_manifest.max_log_time.seconds
        Else
            Seconds = smart_display_tag_manifest.max_log_time.seconds
        End If

        If smart_display_tag_manifest.max_log_time.day <= 9 Then
            Day = "0" & smart_display_tag_manifest.max_log_time.day
        Else
            Day = smart_display_tag_manifest.max_log_time.day
        End If
        If smart_display_tag_manifest.max_log_time.month <= 9 Then
            Month = "0" & smart_display_tag_manifest.max_log_time.month
        Else
            Month = smart_display_tag_manifest.max_log_time.month
        End If
        Time = Hour & ":" & Minute & ":" & Seconds
        DateTime = Day & "/" & Month & "/" & smart_display_tag_manifest.max_log_time.year

        LabelMaximumDeviceReading.Text = Format(smart_display_tag_manifest.max_PV_range, "###0.0") & "°C (" & Format(((smart_display_tag_manifest.max_PV_range * 1.8) + 32), "###0.0") & " °F) @ " & Time & " on " & DateTime

        Timer1.Enabled = True
        Me.Cursor = Windows.Forms.Cursors.Default
        Exit Sub
ERROR_HANDLER:


        Timer1.Enabled = True
        Me.Cursor = Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Reads the manifest and splits a five-digit ID back into the four passkey digits. Read
    ''' failures and out-of-range IDs both show the same message and restore the timer and cursor.
    ''' </summary>
    Private Sub ReadID_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ReadID.Click

        Timer1.Enabled = False
        Me.Cursor = Windows.Forms.Cursors.WaitCursor
        On Error GoTo ERROR_HANDLER
        Dim read_return_value As FT_ERRORS = Command_READ_DM600_LOG_MANIFEST(dserial, 1)
        If read_return_value <> FT_ERRORS.FT_OK Then

            MsgBox("Error Reading ID")
            Timer1.Enabled = True
            Me.Cursor = Windows.Forms.Cursors.Default
            Exit Sub
        End If
        ' The "1" & four digits form lies from 10000 to 19999; any other ID is reported.
        If smart_display_tag_manifest.ID > 19999 Or smart_display_tag_manifest.ID < 10000 Then

            MsgBox("Error Reading ID")
            Timer1.Enabled = True
            Me.Cursor = Windows.Forms.Cursors.Default
            Exit Sub
        End If

        ' Substring(1, 1) skips the leading "1". For ID 13072, the four controls receive 3, 0, 7
        ' and 2.
        NumericUpDownPassword1.Value = CDec(smart_display_tag_manifest.ID.ToString.Substring(1, 1))

        NumericUpDownPassword2.Value = CDec(smart_display_tag_manifest.ID.ToString.Substring(2, 1))

        NumericUpDownPassword3.Value = CDec(smart_display_tag_manifest.ID.ToString.Substring(3, 1))

        NumericUpDownPassword4.Value = CDec(smart_display_tag_manifest.ID.ToString.Substring(4, 1))
        Timer1.Enabled = True
        Me.Cursor = Windows.Forms.Cursors.Default
        Exit Sub
ERROR_HANDLER:

        Timer1.Enabled = True
        Me.Cursor = Windows.Forms.Cursors.Default
    End Sub
    ''' <summary>
    ''' Backspace (character code 8) is always allowed. Any other key is lowercased and must appear
    ''' in allowedChars. A rejected key is turned into the null character and marked handled, so the
    ''' text box does not insert it.
    ''' </summary>
    Private Sub TextBoxmessage6_KeyPress_1(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        If (Asc(e.KeyChar) <> 8) Then
            If Not allowedChars.Contains(e.KeyChar.ToString().ToLower()) Then
                e.KeyChar = ChrW(0)
                e.Handled = True
            End If
        End If

    End Sub
    Private Sub Panel2_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles Panel2.Paint

    End Sub
    ''' <summary>
    ''' Both branches do the same thing. Outside loading, update_display_mode runs here and then
    ''' again inside CheckForAdvanced, which also sets the enabled state of the controls.
    ''' </summary>
    Private Sub AdvancedModeCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdvancedModeCheckBox.CheckedChanged
        If AdvancedModeCheckBox.Checked = True Then

            If Not loading Then
                update_display_mode()
                ToolStripWarning.Visible = True
            End If

        Else
            If Not loading Then
                update_display_mode()
                ToolStripWarning.Visible = True
            End If

        End If
        CheckForAdvanced()
    End Sub
    ''' <summary>
    ''' Enables or disables the ranged-message table, its headers, the message text boxes and the
    ''' relay-message controls together, matching AdvancedModeCheckBox. Because it is public, other
    ''' code can resync the controls with the checkbox without a change event.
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
            TextBoxMsgDisplay.Enabled = True
            TextBoxmessage0.Enabled = True
            TextBoxmessage1.Enabled = True
            TextBoxmessage1.Enabled = True
            TextBoxmessage2.Enabled = True
            TextBoxmessage3.Enabled = True
            TextBoxmessage4.Enabled = True
            TextBoxmessage5.Enabled = True
            TextBoxmessage6.Enabled = True
            TextBoxSignalError.Enabled = True
            TextBoxSensorError.Enabled = True
            TextBoxTimeDateNow.Enabled = True
            TextBoxPV_units_message.Enabled = True
            lblRelayMessage.Enabled = True
            LabelDisplayMenu.Enabled = True
            AlertMessageCheckBox.Enabled = True
            ComboBoxrelaymessage_on_A.Enabled = True
            ComboBoxrelaymessage_off_A.Enabled = True
            ' Guarded by loading, like the checkbox handler, so calls made during set_form change
            ' only control states and do not push a display update or show the warning.
            If Not loading Then
                update_display_mode()
                ToolStripWarning.Visible = True
            End If
            labelMessage11On.Enabled = True
            labelMessage11Off.Enabled = True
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
            TextBoxMsgDisplay.Enabled = False
            TextBoxmessage0.Enabled = False
            TextBoxmessage1.Enabled = False
            TextBoxmessage1.Enabled = False
            TextBoxmessage2.Enabled = False
            TextBoxmessage3.Enabled = False
            TextBoxmessage4.Enabled = False
            TextBoxmessage5.Enabled = False
            TextBoxmessage6.Enabled = False
            TextBoxSignalError.Enabled = False
            TextBoxSensorError.Enabled = False
            TextBoxPV_units_message.Enabled = False
            TextBoxTimeDateNow.Enabled = False
            lblRelayMessage.Enabled = False
            LabelDisplayMenu.Enabled = False
            AlertMessageCheckBox.Enabled = False
            ComboBoxrelaymessage_on_A.Enabled = False
            ComboBoxrelaymessage_off_A.Enabled = False
            If Not loading Then
                update_display_mode()
                ToolStripWarning.Visible = True
            End If
            labelMessage11On.Enabled = False
            labelMessage11Off.Enabled = False
        End If


    End Sub
    ''' <summary>
    ''' Reloads the ranged values through InputRangedValuesFromSensor, then clears all eight alert
    ''' checkboxes. It resets the message selections for both the A and B columns.
    ''' </summary>
    Private Sub ResetRangesButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ResetRangesButton.Click
        InputRangedValuesFromSensor()
        CheckBoxAlert0.Checked = False
        CheckBoxAlert1.Checked = False
        CheckBoxAlert2.Checked = False
        CheckBoxAlert3.Checked = False
        CheckBoxAlert4.Checked = False
        CheckBoxAlert5.Checked = False
        CheckBoxAlert6.Checked = False
        CheckBoxAlert7.Checked = False


        ' Rows 0 and 7 get item index 8 in both message columns, and rows 1 to 6 get index 0. The
        ' end rows therefore reset to a different message from the middle rows.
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


End Class
