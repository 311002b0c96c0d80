' Handles the DM650HM form's device buttons and its range and message table. The buttons read or
' change the tag, web address, passkey and logged minimum and maximum readings held in
' smart_display_tag_manifest. Each button first calls Command_READ_DM600_LOG_MANIFEST over dserial
' and, where something changes, then calls Command_WRITE_SMART_DISPLAY_MANIFEST or
' Command_CLR_DM600_MAXMIN. Each button shows a wait cursor while it runs, and some also pause
' Timer1; both are put back on the normal and error exits. The seven range spinners are kept in
' ascending order by SortRangedValues, and advanced-mode and A-message edits are copied into
' DM600_config. While the shared loading flag is True, the spinner, combo and checkbox handlers do
' nothing, so the form can be filled without re-sorting or rewriting the config.
Imports SysaRex.Globals
Imports SysaRex.Smart_Display_comms
Imports SysaRex.Smart_Display_graphics
Imports SysaRex.Global_Variables
Imports System.Management

Partial Public Class DM650HM
    Inherits System.Windows.Forms.Form

    '############################################################
    '#
    '#    Sub Programs and functions
    '#
    '############################################################
#Region "Sub Programs and functions"
    ''' <summary>
    ''' Writes the tag number and web address typed in ReadTag and ReadWebAddress into
    ''' smart_display_tag_manifest and sends the manifest to the device. The write is only tried
    ''' after the manifest read returns FT_OK, so a failed read never leads to a write.
    ''' </summary>
    Private Sub SetTagContactButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetTagContactButton.Click
        Dim EI As FT_ERRORS
        On Error GoTo ErrHandler
        Cursor = Cursors.WaitCursor
        EI = Command_READ_DM600_LOG_MANIFEST(dserial, 1)
        If EI <> FT_ERRORS.FT_OK Then
            MsgBox("Error Sending Configuration")
            Cursor = Cursors.Default
            Exit Sub
        End If
        ' Tag_No and web_address are the only manifest fields replaced here; every other field is
        ' sent as it stands after the read.
        smart_display_tag_manifest.Tag_No = ReadTag.Text
        smart_display_tag_manifest.web_address = ReadWebAddress.Text

        EI = Command_WRITE_SMART_DISPLAY_MANIFEST(dserial, 1)

        ' The read result was checked above. EI now holds the write result.
        If EI <> FT_ERRORS.FT_OK Then
            MsgBox("Error Sending Configuration")
        End If
        Cursor = Cursors.Default
        Exit Sub
' After the message is shown the handler leaves the sub, so the remaining steps do not run.
ErrHandler:
        MsgBox("Error Sending Configuration")
        Cursor = Cursors.Default
        Exit Sub
    End Sub

    ''' <summary>
    ''' Reads the manifest and copies Tag_No and web_address into the same two text boxes that
    ''' SetTagContactButton_Click sends from.
    ''' </summary>
    Private Sub ReadTagButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadTagButton.Click
        Dim EI As FT_ERRORS

        Cursor = Cursors.WaitCursor
        On Error GoTo ErrHandler
        EI = Command_READ_DM600_LOG_MANIFEST(dserial, 1)

        If EI <> FT_ERRORS.FT_OK Then
            MsgBox("Error reading calibration")
            Cursor = Cursors.Default
            Exit Sub
        End If
        ReadTag.Text = smart_display_tag_manifest.Tag_No
        ReadWebAddress.Text = smart_display_tag_manifest.web_address
        Cursor = Cursors.Default
        Exit Sub
' A run-time error here shows a message and restores the cursor.
ErrHandler:
        MsgBox("Error reading calibration")
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Builds an ID from a leading 1 and the four password spinners and writes it to the device.
    ''' Timer1 is stopped during the exchange.
    ''' </summary>
    Private Sub SetPassKeyButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetPassKeyButton.Click
        Dim EI As FT_ERRORS
        On Error GoTo ErrHandler
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        EI = Command_READ_DM600_LOG_MANIFEST(dserial, 1)
        If EI <> FT_ERRORS.FT_OK Then
            MsgBox("Error Setting Passkey")
            Timer1.Enabled = True
            Cursor = Cursors.Default
            Exit Sub
        End If
        ' The & operator joins text rather than adding, so spinners 3, 5, 7, 9 give "13579", which
        ' is then stored in ID. ReadID_Click splits the value back one character per spinner, so
        ' each spinner must hold a single digit. The leading 1 keeps a first digit of 0 from being
        ' lost: 0, 4, 2, 7 gives 10427 rather than 427.
        smart_display_tag_manifest.ID = 1 & NumericUpDownPassword1.Value & NumericUpDownPassword2.Value & NumericUpDownPassword3.Value & NumericUpDownPassword4.Value
        EI = Command_WRITE_SMART_DISPLAY_MANIFEST(dserial, 1)
        If EI <> FT_ERRORS.FT_OK Then
            MsgBox("Error Setting Passkey")
        End If
        ' Timer1 is restarted whether the write succeeded or not.
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
ErrHandler:
        MsgBox("Error Setting Passkey")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
    End Sub
    ''' <summary>
    ''' Reads the manifest and spreads the ID's last four digits across the password spinners,
    ''' reversing the encoding done in SetPassKeyButton_Click.
    ''' </summary>
    Private Sub ReadID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadID.Click
        Dim EI As FT_ERRORS
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        On Error GoTo ErrHandler
        EI = Command_READ_DM600_LOG_MANIFEST(dserial, 1)
        If EI <> FT_ERRORS.FT_OK Then
            MsgBox("Error Reading ID")
            Timer1.Enabled = True
            Cursor = Cursors.Default
            Exit Sub
        End If
        ' An ID above 19999 or below 10000 cannot have the "1" plus four digits form written by
        ' SetPassKeyButton_Click, so it is reported as a read error.
        If smart_display_tag_manifest.ID > 19999 Or smart_display_tag_manifest.ID < 10000 Then
            MsgBox("Error Reading ID")
            Timer1.Enabled = True
            Cursor = Cursors.Default
            Exit Sub
        End If
        ' Character 0 is the leading 1 and is skipped, so ID 13579 puts 3, 5, 7 and 9 into the
        ' four spinners. Each one-character string is converted to the spinner's Decimal Value.
        NumericUpDownPassword1.Value = smart_display_tag_manifest.ID.ToString.Substring(1, 1)
        NumericUpDownPassword2.Value = smart_display_tag_manifest.ID.ToString.Substring(2, 1)
        NumericUpDownPassword3.Value = smart_display_tag_manifest.ID.ToString.Substring(3, 1)
        NumericUpDownPassword4.Value = smart_display_tag_manifest.ID.ToString.Substring(4, 1)

        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
' A run-time error, such as a digit outside a spinner's range, only restores the timer and cursor;
' unlike the checks above, it shows no message.
ErrHandler:
        Timer1.Enabled = True
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Reads the manifest and shows the minimum and maximum logged readings in
    ''' LabelMinDeviceReading and LabelMaximumDeviceReading. Each reading is shown in Celsius and
    ''' Fahrenheit, with the time and date it was logged.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim EI As FT_ERRORS
        Dim I_o, I_m, I_s, o_day, o_month, i_time, i_date As String

        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        On Error GoTo ErrHandler
        EI = Command_READ_DM600_LOG_MANIFEST(dserial, 1)

        If EI <> FT_ERRORS.FT_OK Then
            MsgBox("Error reading calibration")
            Timer1.Enabled = True
            Cursor = Cursors.Default
            Exit Sub
        End If
        ' Each time and date part below 10 gets a leading "0" so every field has two digits. Hours
        ' 7, minutes 5 and seconds 30 become "07:05:30", while 10 and above are used as they are.
        If smart_display_tag_manifest.min_log_time.hours > 9 Then
            I_o = smart_display_tag_manifest.min_log_time.hours
        Else
            I_o = "0" & smart_display_tag_manifest.min_log_time.hours
        End If
        If smart_display_tag_manifest.min_log_time.minutes > 9 Then
            I_m = smart_display_tag_manifest.min_log_time.minutes
        Else
            I_m = "0" & smart_display_tag_manifest.min_log_time.minutes
        End If
        If smart_display_tag_manifest.min_log_time.seconds > 9 Then
            I_s = smart_display_tag_manifest.min_log_time.seconds
        Else
            I_s = "0" & smart_display_tag_manifest.min_log_time.seconds
        End If

        If smart_display_tag_manifest.min_log_time.day > 9 Then
            o_day = smart_display_tag_manifest.min_log_time.day
        Else
            o_day = "0" & smart_display_tag_manifest.min_log_time.day
        End If
        If smart_display_tag_manifest.min_log_time.month > 9 Then
            o_month = smart_display_tag_manifest.min_log_time.month
        Else
            o_month = "0" & smart_display_tag_manifest.min_log_time.month
        End If

        i_time = I_o & ":" & I_m & ":" & I_s
        ' The date is written day first, then month, then the year as stored, separated by
        ' slashes; the year gets no padding.
        i_date = o_day & "/" & o_month & "/" & smart_display_tag_manifest.min_log_time.year
        ' Fahrenheit is the Celsius value times 1.8 plus 32, and both are formatted to one decimal
        ' place. A min_PV_range of 25 gives "25.0°C (77.0 °F)", and -40 gives "-40.0°C (-40.0
        ' °F)".
        LabelMinDeviceReading.Text = Format(smart_display_tag_manifest.min_PV_range, "###0.0") & "°C (" & Format((Convert.ToDouble(smart_display_tag_manifest.min_PV_range) * (1.8) + 32), "###0.0") & " °F) @ " & i_time & " on " & i_date

        ' The same padding is repeated for max_log_time, reusing the string variables already
        ' filled for the minimum reading.
        If smart_display_tag_manifest.max_log_time.hours > 9 Then
            I_o = smart_display_tag_manifest.max_log_time.hours
        Else
            I_o = "0" & smart_display_tag_manifest.max_log_time.hours
        End If
        If smart_display_tag_manifest.max_log_time.minutes > 9 Then
            I_m = smart_display_tag_manifest.max_log_time.minutes
        Else
            I_m = "0" & smart_display_tag_manifest.max_log_time.minutes
        End If
        If smart_display_tag_manifest.max_log_time.seconds > 9 Then
            I_s = smart_display_tag_manifest.max_log_time.seconds
        Else
            I_s = "0" & smart_display_tag_manifest.max_log_time.seconds
        End If

        If smart_display_tag_manifest.max_log_time.day > 9 Then
            o_day = smart_display_tag_manifest.max_log_time.day
        Else
            o_day = "0" & smart_display_tag_manifest.max_log_time.day
        End If
        If smart_display_tag_manifest.max_log_time.month > 9 Then
            o_month = smart_display_tag_manifest.max_log_time.month
        Else
            o_month = "0" & smart_display_tag_manifest.max_log_time.month
        End If

        i_time = I_o & ":" & I_m & ":" & I_s
        i_date = o_day & "/" & o_month & "/" & smart_display_tag_manifest.max_log_time.year
        LabelMaximumDeviceReading.Text = Format(smart_display_tag_manifest.max_PV_range, "###0.0") & "°C (" & Format((Convert.ToDouble(smart_display_tag_manifest.max_PV_range) * (1.8) + 32), "###0.0") & " °F) @ " & i_time & " on " & i_date

        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
' A run-time error while formatting restores the timer and cursor; any label not yet written keeps
' its previous text.
ErrHandler:
        Timer1.Enabled = True
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Asks for a Yes/No confirmation, then stops Timer1 and sends Command_CLR_DM600_MAXMIN with
    ''' argument 0. Answering No leaves without touching the timer, the cursor or the device.
    ''' </summary>
    Private Sub clrMaxMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clrMaxMin.Click
        Dim EI As FT_ERRORS

        Select Case MessageBox.Show("Are you sure you wish to clear Max / Min?", "Clear Max / Min", MessageBoxButtons.YesNo)
            Case Windows.Forms.DialogResult.No
                Exit Sub
            Case Windows.Forms.DialogResult.Yes

                Timer1.Enabled = False
                Cursor = Cursors.WaitCursor
                EI = Command_READ_DM600_LOG_MANIFEST(dserial, 1)
                ' EI is overwritten here, so the message below reflects only the result of the
                ' clear command.
                EI = Command_CLR_DM600_MAXMIN(dserial, 0)

                If EI <> FT_ERRORS.FT_OK Then
                    MsgBox("Clear Max Min did not work")
                End If
                Timer1.Enabled = True
                Cursor = Cursors.Default
                Exit Sub
                MsgBox("Clear Max Min did not work")
                Timer1.Enabled = True
                Cursor = Cursors.Default
                Resume Next
        End Select
    End Sub
    ''' <summary>
    ''' Restores the range spinners from DM600_config and clears all eight alert boxes. Every
    ''' message combo is set to index 0, except the first and last rows of both columns, which get
    ''' index 8.
    ''' </summary>
    Private Sub ResetRangesButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetRangesButton.Click
        InputRangedValuesFromSensor()

        CheckBoxAlert0.Checked = False
        CheckBoxAlert1.Checked = False
        CheckBoxAlert2.Checked = False
        CheckBoxAlert3.Checked = False
        CheckBoxAlert4.Checked = False
        CheckBoxAlert5.Checked = False
        CheckBoxAlert6.Checked = False
        CheckBoxAlert7.Checked = False

        ' Setting SelectedIndex raises SelectedIndexChanged when the index changes. So, while
        ' loading is False, the A-column choices made here are also copied into
        ' DM600_config.display_messageA_on by the ComboBoxMsgA handlers.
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
    ''' Loads the seven range spinners from DM600_config.display_message_float. Each value is
    ''' rounded to two decimals by Format, so 21.456 becomes the text "21.46" and then the Decimal
    ''' 21.46.
    ''' </summary>
    Sub InputRangedValuesFromSensor()
        ' Each assignment that changes a spinner raises its ValueChanged, which re-sorts all seven
        ' spinners when loading is False. Each later pass writes the stored values again over any
        ' reordering caused by the previous pass.
        For i = 1 To 3
            ' A value outside a spinner's Minimum to Maximum range makes the Value assignment
            ' throw ArgumentOutOfRangeException.
            NumericUpDownRange1_C.Value = Format(DM600_config.display_message_float(0), "##0.00")
            NumericUpDownRange2_C.Value = Format(DM600_config.display_message_float(1), "##0.00")
            NumericUpDownRange3_C.Value = Format(DM600_config.display_message_float(2), "##0.00")
            NumericUpDownRange4_C.Value = Format(DM600_config.display_message_float(3), "##0.00")
            NumericUpDownRange5_C.Value = Format(DM600_config.display_message_float(4), "##0.00")
            NumericUpDownRange6_C.Value = Format(DM600_config.display_message_float(5), "##0.00")
            NumericUpDownRange7_C.Value = Format(DM600_config.display_message_float(6), "##0.00")
        Next

    End Sub
    ''' <summary>
    ''' Keeps the seven range spinners in ascending order after one of them changes and mirrors
    ''' their values into LabelCopyRange0 to 6. It then moves focus to the spinner that now holds
    ''' the edited value. ComboSelection is the 1-based position of the spinner that changed.
    ''' </summary>
    Sub SortRangedValues(ByVal ComboSelection As Integer)
        ' Nothing for a Decimal is 0, so a ComboSelection outside 1 to 7 leaves Number at 0, and
        ' focus goes to a spinner holding 0, if there is one.
        Dim Number As Decimal = Nothing
        If ComboSelection = 1 Then
            Number = NumericUpDownRange1_C.Value
        ElseIf ComboSelection = 2 Then
            Number = NumericUpDownRange2_C.Value
        ElseIf ComboSelection = 3 Then
            Number = NumericUpDownRange3_C.Value
        ElseIf ComboSelection = 4 Then
            Number = NumericUpDownRange4_C.Value
        ElseIf ComboSelection = 5 Then
            Number = NumericUpDownRange5_C.Value
        ElseIf ComboSelection = 6 Then
            Number = NumericUpDownRange6_C.Value
        ElseIf ComboSelection = 7 Then
            Number = NumericUpDownRange7_C.Value
        End If
        Dim n1 As Decimal = NumericUpDownRange1_C.Value
        Dim n2 As Decimal = NumericUpDownRange2_C.Value
        Dim n3 As Decimal = NumericUpDownRange3_C.Value
        Dim n4 As Decimal = NumericUpDownRange4_C.Value
        Dim n5 As Decimal = NumericUpDownRange5_C.Value
        Dim n6 As Decimal = NumericUpDownRange6_C.Value
        Dim n7 As Decimal = NumericUpDownRange7_C.Value

        Dim numbs = {n1, n2, n3, n4, n5, n6, n7}
        ' Values are sorted numerically and then written back in order. For example, spinners
        ' holding 1 to 7 with the second changed to 5.5 end up as 1, 3, 4, 5, 5.5, 6, 7.
        Array.Sort(numbs)

        ' Each assignment that changes a value raises that spinner's ValueChanged, which calls
        ' this method again while loading is False.
        NumericUpDownRange1_C.Value = numbs(0)
        NumericUpDownRange2_C.Value = numbs(1)
        NumericUpDownRange3_C.Value = numbs(2)
        NumericUpDownRange4_C.Value = numbs(3)
        NumericUpDownRange5_C.Value = numbs(4)
        NumericUpDownRange6_C.Value = numbs(5)
        NumericUpDownRange7_C.Value = numbs(6)
        ' "N1" gives one decimal place with the current culture's group separator, so 1234.56
        ' shows as 1,234.6 in an English culture.
        LabelCopyRange0.Text = NumericUpDownRange1_C.Value.ToString("N1")
        LabelCopyRange1.Text = NumericUpDownRange2_C.Value.ToString("N1")
        LabelCopyRange2.Text = NumericUpDownRange3_C.Value.ToString("N1")
        LabelCopyRange3.Text = NumericUpDownRange4_C.Value.ToString("N1")
        LabelCopyRange4.Text = NumericUpDownRange5_C.Value.ToString("N1")
        LabelCopyRange5.Text = NumericUpDownRange6_C.Value.ToString("N1")
        LabelCopyRange6.Text = NumericUpDownRange7_C.Value.ToString("N1")

        ' Number was captured before sorting, so the first spinner now equal to it gets focus, and
        ' with duplicate values the lowest-numbered match wins. In the example above, spinner 5 is
        ' selected.
        If NumericUpDownRange1_C.Value = Number Then
            NumericUpDownRange1_C.Select()

        ElseIf NumericUpDownRange2_C.Value = Number Then

            NumericUpDownRange2_C.Select()
        ElseIf NumericUpDownRange3_C.Value = Number Then
            NumericUpDownRange3_C.Select()

        ElseIf NumericUpDownRange4_C.Value = Number Then
            NumericUpDownRange4_C.Select()

        ElseIf NumericUpDownRange5_C.Value = Number Then
            NumericUpDownRange5_C.Select()

        ElseIf NumericUpDownRange6_C.Value = Number Then
            NumericUpDownRange6_C.Select()

        ElseIf NumericUpDownRange7_C.Value = Number Then
            NumericUpDownRange7_C.Select()

        End If
    End Sub
    ''' <summary>
    ''' Each spinner's handler passes its own 1-based position. While loading is True no sorting
    ''' happens, so the form can be filled without the spinners swapping values.
    ''' </summary>
    Private Sub NumericUpDownRange1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownRange1_C.ValueChanged
        If loading Then
            'do nothing
        Else
            SortRangedValues(1)
        End If
    End Sub
    Private Sub NumericUpDownRange2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownRange2_C.ValueChanged
        If loading Then
            'do nothing
        Else
            SortRangedValues(2)
        End If
    End Sub
    Private Sub NumericUpDownRange3_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownRange3_C.ValueChanged
        If loading Then
            'do nothing
        Else
            SortRangedValues(3)
        End If
    End Sub
    Private Sub NumericUpDownRange4_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownRange4_C.ValueChanged
        If loading Then
            'do nothing
        Else
            SortRangedValues(4)
        End If
    End Sub
    Private Sub NumericUpDownRange5_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownRange5_C.ValueChanged
        If loading Then
            'do nothing
        Else
            SortRangedValues(5)
        End If
    End Sub
    Private Sub NumericUpDownRange6_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownRange6_C.ValueChanged
        If loading Then
            'do nothing
        Else
            SortRangedValues(6)
        End If
    End Sub
    Private Sub NumericUpDownRange7_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownRange7_C.ValueChanged
        If loading Then
            'do nothing
        Else
            SortRangedValues(7)
        End If
    End Sub
    ''' <summary>
    ''' Stores the advanced-mode choice as 1 or 0 in DM600_config.int(4), then updates the controls
    ''' through CheckForAdvanced; while loading is True, neither happens.
    ''' </summary>
    Private Sub AdvancedModeCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdvancedModeCheckBox.CheckedChanged

        If loading Then
            'do nothing
        Else
            If AdvancedModeCheckBox.Checked = True Then
                DM600_config.int(4) = 1
            Else
                DM600_config.int(4) = 0
            End If
            CheckForAdvanced()

        End If
    End Sub
    ''' <summary>
    ''' Runs SetAdvancedRangeUnit, then enables or disables the range table and message controls
    ''' together according to AdvancedModeCheckBox. Outside loading, both branches call
    ''' update_display_mode and show ToolStripWarning, so turning advanced mode off is flagged as
    ''' well as turning it on.
    ''' </summary>
    Sub CheckForAdvanced()


        SetAdvancedRangeUnit()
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
            lblRangeUnit.Enabled = True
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
            cboMasterVariable.Enabled = True 'condition to show advanced selection for master variable 

            labelMessage10On.Enabled = True 'set labels for combo box condition statement
            labelMessage10Off.Enabled = True

            ' During loading only the Enabled states change, so opening the form neither calls
            ' update_display_mode nor shows the warning.
            If Not loading Then
                update_display_mode()
                ToolStripWarning.Visible = True

            End If


        Else
            ' This branch repeats the list above with False, so a control added to one list also
            ' has to be added to the other.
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
            lblRangeUnit.Enabled = False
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
            cboMasterVariable.Enabled = False
            labelMessage10On.Enabled = False
            labelMessage10Off.Enabled = False

            If Not loading Then
                update_display_mode()
                ToolStripWarning.Visible = True

            End If
        End If

    End Sub
    ''' <summary>
    ''' Filters keys typed into the seven message boxes. Backspace, code 8, always passes; any other
    ''' character passes only if its lower-case form is in allowedChars.
    ''' </summary>
    Private Sub TextBoxmessage1_KeyPress_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxmessage6.KeyPress, TextBoxmessage5.KeyPress, TextBoxmessage4.KeyPress, TextBoxmessage3.KeyPress, TextBoxmessage2.KeyPress, TextBoxmessage0.KeyPress, TextBoxmessage1.KeyPress
        If (Asc(e.KeyChar) = 8) Then ' allow backspace key
            'do nothing
        Else
            ' The check uses the lower-case form but keeps the character as typed, so "A" is
            ' accepted whenever "a" is allowed.
            If allowedChars.Contains(e.KeyChar.ToString.ToLower) Then
                ' wanted char
            Else
                ' unwanted char
                e.KeyChar = ChrW(0)
                ' Setting the character to zero and marking the event handled stops the text box
                ' from inserting it.
                e.Handled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Sets My.Settings.DM650HMConnectionDiagramSelection to True, then opens a new
    ''' DM650ConnectionWizard without blocking this form, so each call opens another window.
    ''' </summary>
    Private Sub ButtonConDiagram_Click(sender As System.Object, e As System.EventArgs)
        My.Settings.DM650HMConnectionDiagramSelection = True
        Dim DM650ConWizFrm As New DM650ConnectionWizard
        DM650ConWizFrm.Show()
    End Sub
    ''' <summary>
    ''' Each ComboBoxMsgA handler copies its SelectedIndex into the matching slot, 0 to 7, of
    ''' DM600_config.display_messageA_on unless loading is True. SelectedIndex is -1 when nothing is
    ''' selected, and that value is stored as well.
    ''' </summary>
    Private Sub ComboBoxMsgA0_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMsgA0.SelectedIndexChanged
        If loading Then
            'do nothing
        Else
            DM600_config.display_messageA_on(0) = ComboBoxMsgA0.SelectedIndex
        End If
    End Sub
    Private Sub ComboBoxMsgA1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMsgA1.SelectedIndexChanged
        If loading Then
            'do nothing
        Else
            DM600_config.display_messageA_on(1) = ComboBoxMsgA1.SelectedIndex
        End If
    End Sub
    Private Sub ComboBoxMsgA2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMsgA2.SelectedIndexChanged
        If loading Then
            'do nothing
        Else
            DM600_config.display_messageA_on(2) = ComboBoxMsgA2.SelectedIndex
        End If
    End Sub
    Private Sub ComboBoxMsgA3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMsgA3.SelectedIndexChanged
        If loading Then
            'do nothing
        Else
            DM600_config.display_messageA_on(3) = ComboBoxMsgA3.SelectedIndex
        End If
    End Sub
    Private Sub ComboBoxMsgA4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMsgA4.SelectedIndexChanged
        If loading Then
            'do nothing
        Else
            DM600_config.display_messageA_on(4) = ComboBoxMsgA4.SelectedIndex
        End If
    End Sub
    Private Sub ComboBoxMsgA5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMsgA5.SelectedIndexChanged
        If loading Then
            'do nothing
        Else
            DM600_config.display_messageA_on(5) = ComboBoxMsgA5.SelectedIndex
        End If
    End Sub
    Private Sub ComboBoxMsgA6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMsgA6.SelectedIndexChanged
        If loading Then
            'do nothing
        Else
            DM600_config.display_messageA_on(6) = ComboBoxMsgA6.SelectedIndex
        End If
    End Sub
    Private Sub ComboBoxMsgA7_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMsgA7.SelectedIndexChanged
        If loading Then
            'do nothing
        Else
            DM600_config.display_messageA_on(7) = ComboBoxMsgA7.SelectedIndex
        End If
    End Sub
#End Region

End Class
