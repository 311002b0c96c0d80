' Exports the instrument's stored log to a semicolon-separated .csv file and handles the form's
' configuration, calibration and relay-diagram controls. write_text asks for confirmation, makes a
' folder on the desktop and lets the user pick a file. It then writes header lines from
' Smart_Display_tag_manifest and one row per entry from the parallel log_* arrays. Most control
' handlers return at once while loading is True; otherwise they copy the control's state into
' DM600_config and show ToolStripWarning. The clear-log and calibration buttons stop Timer1, send
' one command over dserial, and restart the timer on both the normal and the error path.
Partial Public Class DM650HM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs in two phases: choosing the output path, which leaves the method early on any refusal
    ''' or cancel, and then writing. Only the writing phase reads the tag manifest and log arrays,
    ''' so nothing is read from them when the user backs out.
    ''' </summary>
    Private Sub write_text()
        Dim text_relay_state As String

        Dim D_TA As Decimal
        Dim D_DP As Decimal

        Dim text_RH_inst As String
        Dim text_Ta_inst As String
        Dim text_DP_inst As String

        Dim special_folder As New specialfolder
        Dim question As String
        question = "Save log Data to file?"

        ' A "No" here returns with the cursor restored, and no folder or file is touched.
        If MsgBox(question, MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Dim startPath As String = special_folder.GetSpecialFolderLocation(specialfolder.CSIDL.DESKTOP)
            Cursor = Cursors.WaitCursor
            ' The backslash inside the string adds two folder levels under the desktop, "<model>
            ' <supplier>" and then "Diagnostics Log (.csv format)". CreateDirectory below makes
            ' both levels if they are missing.
            Dim ParentFolderPath_Path As String = System.IO.Path.Combine(startPath, DM650HM_MODEL + " " + Supplier_Name + "\Diagnostics Log (.csv format)")

            If Not System.IO.Directory.Exists(ParentFolderPath_Path) Then
                System.IO.Directory.CreateDirectory(ParentFolderPath_Path)
            Else
                ' nothing to do
            End If

            Dim File_path As String = System.IO.Path.Combine(ParentFolderPath_Path, " Log1.csv")

            ' Only the default file name is checked here. A different file picked later in the
            ' dialog is not checked.
            If System.IO.File.Exists(File_path) Then
                question = "Log file already exists, do you wish to start a new log file?"
                If MsgBox(question, MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    ' Retries the delete until it succeeds, with one message per failed try.
                    ' DoEvents lets the user switch away and close the file between attempts. The
                    ' loop ends only through Exit While.
                    While (True)
                        Try
                            System.IO.File.Delete(File_path)
                            Exit While
                        Catch ex As System.IO.IOException
                            MessageBox.Show("File is open within another application, please close before continuing")
                        End Try
                        System.Windows.Forms.Application.DoEvents()
                    End While
                End If
            End If
            Welcome.SaveFileDialog.Title = "Save File"
            Welcome.SaveFileDialog.Filter = "All files (*.csv)|*.csv|All files (*.csv)|*.csv"
            ' The default path only pre-fills the dialog. The name the user confirms goes into
            ' my_filename, and that is the file written.
            Welcome.SaveFileDialog.FileName = File_path
            Welcome.SaveFileDialog.FilterIndex = 2
            Welcome.SaveFileDialog.RestoreDirectory = True
            Welcome.SaveFileDialog.InitialDirectory = ParentFolderPath_Path

            If Welcome.SaveFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' config_apppath gets the same chosen path as my_filename.
                my_filename = Welcome.SaveFileDialog.FileName
                config_apppath = Welcome.SaveFileDialog.FileName
            Else
                MessageBox.Show("File save abandoned")
                Cursor = Cursors.Default
                Exit Sub
            End If
        Else
            Cursor = Cursors.Default
            Exit Sub
        End If
        ' Reset before writing so that data rows are numbered from 1. Row n writes chart_log_No +
        ' 1 and then increments it.
        chart_log_No = 0
        ' The second argument opens the file in append mode. If the file was kept (answer "No" at
        ' the earlier prompt, or another existing file chosen), the new header and rows go after
        ' its old content. Otherwise a new file is created.
        Using DM650HM_data As New System.IO.StreamWriter(my_filename, True)
            Dim Hours As String
            Dim log_Seconds_temp As String
            Dim Minutes As String
            Dim day_temp As String
            Dim month_temp As String
            Dim year_temp As String

            ' Each date and time field of the read time is padded to two digits, so 7 becomes "07"
            ' and 12 stays "12".
            If Smart_Display_tag_manifest.log_time_now.hours <= 9 Then
                Hours = "0" + Convert.ToString(Smart_Display_tag_manifest.log_time_now.hours)
            Else
                Hours = Convert.ToString(Smart_Display_tag_manifest.log_time_now.hours)
            End If
            If Smart_Display_tag_manifest.log_time_now.minutes <= 9 Then
                Minutes = "0" + Convert.ToString(Smart_Display_tag_manifest.log_time_now.minutes)
            Else
                Minutes = Convert.ToString(Smart_Display_tag_manifest.log_time_now.minutes)
            End If
            If Smart_Display_tag_manifest.log_time_now.seconds <= 9 Then
                log_Seconds_temp = "0" + Convert.ToString(Smart_Display_tag_manifest.log_time_now.seconds)
            Else
                log_Seconds_temp = Convert.ToString(Smart_Display_tag_manifest.log_time_now.seconds)
            End If
            If Smart_Display_tag_manifest.log_time_now.day <= 9 Then
                day_temp = "0" + Convert.ToString(Smart_Display_tag_manifest.log_time_now.day)
            Else
                day_temp = Convert.ToString(Smart_Display_tag_manifest.log_time_now.day)
            End If
            If Smart_Display_tag_manifest.log_time_now.month <= 9 Then
                month_temp = "0" + Convert.ToString(Smart_Display_tag_manifest.log_time_now.month)
            Else
                month_temp = Convert.ToString(Smart_Display_tag_manifest.log_time_now.month)
            End If
            If Smart_Display_tag_manifest.log_time_now.year <= 9 Then
                year_temp = "0" + Convert.ToString(Smart_Display_tag_manifest.log_time_now.year)
            Else
                year_temp = Convert.ToString(Smart_Display_tag_manifest.log_time_now.year)
            End If
            Dim Date_temp As String
            Dim Time_temp As String

            ' Header lines use ";" as the field separator. The trailing semicolons pad the lines
            ' with empty fields.
            DM650HM_data.WriteLine("ID ;" + Convert.ToString(Smart_Display_tag_manifest.ID) + ";;;")
            DM650HM_data.WriteLine("Tag Number ;" + Smart_Display_tag_manifest.Tag_No + ";;;")
            DM650HM_data.WriteLine("Contact ;" + Smart_Display_tag_manifest.web_address + ";;")
            DM650HM_data.WriteLine("Read Time ;" + Hours + ":" + Minutes + ":" + log_Seconds_temp + ";;;")
            DM650HM_data.WriteLine("Read Date ;" + day_temp + "/" + month_temp + "/" + year_temp + ";;;")
            DM650HM_data.WriteLine("Log Rate ;" + Convert.ToString(Smart_Display_tag_manifest.Log_Rate) + " Seconds ;;;")

            ' In this method int(2) = 0 gives °C headings and values as logged. Any other value
            ' gives °F headings, and temperatures and dew points are converted per row.
            If DM600_config.int(2) = 0 Then
                DM650HM_data.WriteLine("Log No ;Date ;Time ;%RH ;Tamb °C ;Dew Point °C ;RLY")
            Else
                DM650HM_data.WriteLine("Log No ;Date ;Time ;%RH ;Tamb °F ;Dew Point °F ;RLY")
            End If

            ' A blank line separates the header block from the data rows.
            DM650HM_data.WriteLine("")

            ' Reads indexes 0 to no_logs - 1 from every log_* array, so each array must hold at
            ' least no_logs entries. With no_logs = 0 only the header lines are written.
            For loop_cnt As Integer = 0 To Smart_Display_tag_manifest.no_logs - 1

                ' Only bit 0 of the flag sets the relay column: 3 gives "On", 2 gives "Off".
                If (log_alarm_flag(loop_cnt)) And 1 Then
                    text_relay_state = "On"
                Else
                    text_relay_state = "Off"
                End If
                If log_hours(loop_cnt) <= 9 Then
                    Hours = "0" + Convert.ToString(log_hours(loop_cnt))
                Else
                    Hours = Convert.ToString(log_hours(loop_cnt))
                End If
                If log_minutes(loop_cnt) <= 9 Then
                    Minutes = "0" + Convert.ToString(log_minutes(loop_cnt))
                Else
                    Minutes = Convert.ToString(log_minutes(loop_cnt))
                End If
                If log_Seconds(loop_cnt) <= 9 Then
                    log_Seconds_temp = "0" + Convert.ToString(log_Seconds(loop_cnt))
                Else
                    log_Seconds_temp = Convert.ToString(log_Seconds(loop_cnt))
                End If
                If log_day(loop_cnt) <= 9 Then
                    day_temp = "0" + Convert.ToString(log_day(loop_cnt))
                Else
                    day_temp = Convert.ToString(log_day(loop_cnt))
                End If
                If log_month(loop_cnt) <= 9 Then
                    month_temp = "0" + Convert.ToString(log_month(loop_cnt))
                Else
                    month_temp = Convert.ToString(log_month(loop_cnt))
                End If

                Time_temp = ""
                Time_temp = Hours + ":" + Minutes + ":" + log_Seconds_temp
                ' Unlike the day and month, the year is written as stored, with no padding.
                Date_temp = day_temp + "/" + month_temp + "/" + Convert.ToString(log_year(loop_cnt))
                ' "#0.0" gives one decimal and at least one integer digit, so 45.67 becomes "45.7"
                ' and 0.4 stays "0.4".
                text_RH_inst = Format(log_RH(loop_cnt), "#0.0")

                If DM600_config.int(2) = 0 Then
                    text_Ta_inst = Format(log_Ta(loop_cnt), "#0.0")
                Else
                    ' 25 °C gives 25 × 1.8 + 32 = 77.0 °F.
                    text_Ta_inst = Format(Convert.ToDouble(log_Ta(loop_cnt)) * 1.8 + 32, "#0.0")
                End If

                ' Magnus dew point with constants 17.62 and 243.12 °C. The first term is
                ' ln(RH/100), because log10(RH) - 2 = log10(RH/100) and dividing by 0.4343 turns
                ' log10 into ln. Example: RH 50 and Ta 25 give -0.693 + 1.643 = 0.950. With no RH
                ' above zero there is no dew point (Log10(0) is negative infinity), so the field is
                ' left empty.
                If log_RH(loop_cnt) <= 0 Then
                    text_DP_inst = ""
                Else
                    ' log_Ta goes into the formula without conversion. The °F conversion of the
                    ' temperature column only affects its text, so the dew point is always
                    ' calculated in °C.
                    D_TA = Convert.ToDecimal((Math.Log10(Convert.ToDouble(log_RH(loop_cnt))) - 2) / 0.4343 + (17.62 * Convert.ToDouble(log_Ta(loop_cnt))) / (243.12 + Convert.ToDouble(log_Ta(loop_cnt))))
                    ' Solves the Magnus form for the dew point. The example value 0.950 gives
                    ' 243.12 × 0.950 / (17.62 − 0.950) ≈ 13.9 °C.
                    D_DP = Convert.ToDecimal(243.12 * Convert.ToDouble(D_TA) / (17.62 - Convert.ToDouble(D_TA)))
                    If DM600_config.int(2) = 0 Then
                        text_DP_inst = Format(D_DP, "#0.0")
                    Else
                        ' The dew point is converted only after it is calculated in °C, so 13.9 °C
                        ' is written as about 57.0 °F.
                        text_DP_inst = Format(Convert.ToDouble(D_DP) * 1.8 + 32.0#, "#0.0")
                    End If
                End If

                ' Field order matches the column heading: number, date, time, RH, temperature, dew
                ' point, relay. The dew point field is empty when RH was not above zero.
                DM650HM_data.WriteLine((chart_log_No + 1).ToString + ";" + Date_temp + ";" + Time_temp + ";" + text_RH_inst + ";" + text_Ta_inst + ";" + text_DP_inst + ";" + text_relay_state)
                chart_log_No = chart_log_No + 1

            Next
            ' Close flushes the rows. End Using then disposes the writer again, which is harmless
            ' for an already closed StreamWriter.
            DM650HM_data.Close()
        End Using
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Sends the clear-log command to the device on dserial. Timer1 is stopped for the duration of
    ''' the command.
    ''' </summary>
    Private Sub ClearLogData_Click(sender As Object, e As System.EventArgs) Handles ClearLogData.Click
        Dim FT_STATUS As FT_ERRORS
        ' Any runtime error jumps to ClearLogError. That path shows a failure message and also
        ' re-enables Timer1 and the cursor, so the timer is not left off.
        On Error GoTo ClearLogError
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        ' A non-OK status returns normally, so it is reported with the same message as a thrown
        ' error.
        FT_STATUS = Command_CLR_DM600_log(dserial, 0)
        If FT_STATUS <> FT_ERRORS.FT_OK Then
            MsgBox("Clear log did not work")
        End If

        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
ClearLogError:
        MsgBox("Clear log did not work")
        Timer1.Enabled = True
        Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Picks the display range and the seven tick values in display_message_float from the master
    ''' variable (int(9)) and the temperature unit (int(2)). It stores the range in floats(2) and
    ''' floats(3), then refreshes the editor and sorting.
    ''' </summary>
    Private Sub scale_ranges()
        ' RH is checked first, so int(2) only matters when the master variable is not RH. For RH
        ' the range -1 to 101 leaves one unit of margin around 0 to 100.
        If DM600_config.int(9) = 0 Then 'RH
            display_min = -1
            display_max = 101

            DM600_config.display_message_float(0) = 0
            DM600_config.display_message_float(1) = 10
            DM600_config.display_message_float(2) = 30
            DM600_config.display_message_float(3) = 50
            DM600_config.display_message_float(4) = 70
            DM600_config.display_message_float(5) = 90
            DM600_config.display_message_float(6) = 100


        ElseIf DM600_config.int(2) = 0 Then
            display_min = -273.15
            display_max = 300

            DM600_config.display_message_float(0) = 0
            DM600_config.display_message_float(1) = 10
            DM600_config.display_message_float(2) = 20
            DM600_config.display_message_float(3) = 40
            DM600_config.display_message_float(4) = 50
            DM600_config.display_message_float(5) = 60
            DM600_config.display_message_float(6) = 80
        Else
            ' These are the °C values converted: -273.15 → -459.67, 300 → 572, and ticks 0, 10,
            ' 20, 40, 50, 60, 80 → 32, 50, 68, 104, 122, 140, 176.
            display_min = -459.67
            display_max = 572
            DM600_config.display_message_float(0) = 32
            DM600_config.display_message_float(1) = 50
            DM600_config.display_message_float(2) = 68
            DM600_config.display_message_float(3) = 104
            DM600_config.display_message_float(4) = 122
            DM600_config.display_message_float(5) = 140
            DM600_config.display_message_float(6) = 176

        End If
        ' floats(3) holds the maximum and floats(2) the minimum. They are set before the two calls
        ' below run.
        DM600_config.floats(3) = display_max
        DM600_config.floats(2) = display_min


        write_DM600_config_to_editor()
        SortRangedValues(1)
    End Sub
    ''' <summary>
    ''' The same pattern is used by the toggle handlers that follow. They skip the handler while
    ''' loading is True, store 1 or 0 in one int slot of DM600_config, and show ToolStripWarning.
    ''' </summary>
    Private Sub BatteryAlert_CheckedChanged(sender As Object, e As System.EventArgs) Handles BatteryAlert.CheckedChanged
        If loading = True Then
            Exit Sub
        End If
        If BatteryAlert.Checked = True Then
            DM600_config.int(14) = 1
        Else
            DM600_config.int(14) = 0
        End If
        ToolStripWarning.Visible = True
    End Sub

    Private Sub TripAlert_CheckedChanged(sender As Object, e As System.EventArgs) Handles TripAlert.CheckedChanged
        If loading = True Then
            Exit Sub
        End If
        If TripAlert.Checked = True Then
            DM600_config.int(15) = 1
        Else
            DM600_config.int(15) = 0
        End If
        ToolStripWarning.Visible = True
    End Sub
    ''' <summary>
    ''' Instead of writing a config slot, this one hands over to update_display_mode.
    ''' </summary>
    Private Sub Disply_Temp_CheckedChanged_1(sender As Object, e As System.EventArgs)
        If loading = True Then
            Exit Sub
        End If
        update_display_mode()
        ToolStripWarning.Visible = True
    End Sub
    Private Sub Advanced_CheckedChanged_1(sender As Object, e As System.EventArgs)
        If loading = True Then
            Exit Sub
        End If
        update_display_mode()
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' Wired to Click, not CheckedChanged, so it runs only on a user click. It still tests loading
    ''' like the others.
    ''' </summary>
    Private Sub AlertMessageCheckBox_CheckedChanged(sender As Object, e As System.EventArgs) Handles AlertMessageCheckBox.Click
        If loading = True Then
            Exit Sub
        End If
        If AlertMessageCheckBox.Checked = True Then
            DM600_config.int(8) = 1
        Else
            DM600_config.int(8) = 0
        End If
        ToolStripWarning.Visible = True
    End Sub
    ''' <summary>
    ''' Sends the RH reset command with the fixed value 10 after a 100 ms pause. The error path and
    ''' timer handling match the clear-log button.
    ''' </summary>
    Private Sub ButtonresetCorrection_Click(sender As System.Object, e As System.EventArgs) Handles ButtonresetCorrection.Click
        Dim FT_STATUS As FT_ERRORS

        Dim c_value As Single
        c_value = 10
        On Error GoTo ButtonresetCorrectionError
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        d2xx.Sleep(100)

        FT_STATUS = Command_DM600_CORRECT_RH_RESET(dserial, c_value, 1)
        If FT_STATUS <> FT_ERRORS.FT_OK Then
            MsgBox(" Reset  did not work due to communication error")
        End If

        ' Called directly with sender 1 and no event args, after the command, whether or not the
        ' command succeeded.
        ToolStripButton1_Click(1, Nothing)
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
ButtonresetCorrectionError:
        MsgBox("Reset  did not work")
        Timer1.Enabled = True
        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Sends the low-point RH correction with the value from LowRH_sample. The mid and high buttons
    ''' below repeat the same steps with their own sample controls and commands.
    ''' </summary>
    Private Sub Cal_Low_RH_Click(sender As System.Object, e As System.EventArgs) Handles Cal_Low_RH.Click
        Dim FT_STATUS As FT_ERRORS

        Dim c_value As Single
        c_value = LowRH_sample.Value
        On Error GoTo Cal_Low_RHError
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        d2xx.Sleep(100)

        FT_STATUS = Command_DM600_CORRECT_RH_LOW(dserial, c_value, 1)
        If FT_STATUS <> FT_ERRORS.FT_OK Then
            MsgBox(" correction  did not work due to communication error")
        End If

        ToolStripButton1_Click(1, Nothing)
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
Cal_Low_RHError:
        MsgBox(" correction  did not work")
        Timer1.Enabled = True
        Cursor = Cursors.Default

    End Sub
    Private Sub Cal_Mid_RH_Click(sender As Object, e As System.EventArgs) Handles Cal_Mid_RH.Click
        Dim FT_STATUS As FT_ERRORS

        Dim c_value As Single
        c_value = MidRH_sample.Value
        On Error GoTo Cal_mid_RHError
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        d2xx.Sleep(100)

        FT_STATUS = Command_DM600_CORRECT_RH_MID(dserial, c_value, 1)
        If FT_STATUS <> FT_ERRORS.FT_OK Then
            MsgBox(" correction  did not work due to communication error")
        End If

        ToolStripButton1_Click(1, Nothing)
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
Cal_mid_RHError:
        MsgBox(" correction  did not work")
        Timer1.Enabled = True
        Cursor = Cursors.Default

    End Sub
    Private Sub Cal_high_RH_Click(sender As Object, e As System.EventArgs) Handles Cal_high_RH.Click
        Dim FT_STATUS As FT_ERRORS

        Dim c_value As Single
        c_value = HighRH_sample.Value
        On Error GoTo Cal_high_RHError
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        d2xx.Sleep(100)

        FT_STATUS = Command_DM600_CORRECT_RH_HIGH(dserial, c_value, 1)
        If FT_STATUS <> FT_ERRORS.FT_OK Then
            MsgBox(" correction  did not work due to communication error")
        End If

        ToolStripButton1_Click(1, Nothing)
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
Cal_high_RHError:
        MsgBox(" correction  did not work")
        Timer1.Enabled = True
        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' DisplayRH, DisplayT, DisplayDP and DisplayDT map to int slots 10, 11, 12 and 13 in that
    ''' order.
    ''' </summary>
    Private Sub DisplayRH_CheckedChanged(sender As Object, e As EventArgs) Handles DisplayRH.CheckedChanged
        If loading = True Then
            Exit Sub
        End If
        If DisplayRH.Checked = True Then
            DM600_config.int(10) = 1
        Else
            DM600_config.int(10) = 0
        End If
        ToolStripWarning.Visible = True
    End Sub

    Private Sub DisplayT_CheckedChanged(sender As Object, e As EventArgs) Handles DisplayT.CheckedChanged
        If loading = True Then
            Exit Sub
        End If
        If DisplayT.Checked = True Then
            DM600_config.int(11) = 1
        Else
            DM600_config.int(11) = 0
        End If
        ToolStripWarning.Visible = True
    End Sub

    Private Sub DisplayDP_CheckedChanged(sender As Object, e As EventArgs) Handles DisplayDP.CheckedChanged
        If loading = True Then
            Exit Sub
        End If
        If DisplayDP.Checked = True Then
            DM600_config.int(12) = 1
        Else
            DM600_config.int(12) = 0
        End If
        ToolStripWarning.Visible = True
    End Sub

    Private Sub DisplayDT_CheckedChanged(sender As Object, e As EventArgs) Handles DisplayDT.CheckedChanged
        If loading = True Then
            Exit Sub
        End If
        If DisplayDT.Checked = True Then
            DM600_config.int(13) = 1
        Else
            DM600_config.int(13) = 0
        End If
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' The preset handlers also show or hide the panel with the matching value entry.
    ''' </summary>
    Private Sub PresetRh_CheckedChanged(sender As Object, e As EventArgs) Handles PresetRh.CheckedChanged
        If loading = True Then
            Exit Sub
        End If
        If PresetRh.Checked = True Then
            DM600_config.int(0) = 1
            pnlRHPreset.Visible = True
        Else
            pnlRHPreset.Visible = False
            DM600_config.int(0) = 0
        End If
        ToolStripWarning.Visible = True
    End Sub

    Private Sub PresetTa_CheckedChanged(sender As Object, e As EventArgs) Handles PresetTa.CheckedChanged
        If loading = True Then
            Exit Sub
        End If
        If PresetTa.Checked = True Then
            DM600_config.int(1) = 1
            pnlTemperaturePreset.Visible = True
        Else
            DM600_config.int(1) = 0
            pnlTemperaturePreset.Visible = False
        End If
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' floats(0) gets the RH preset as entered. floats(1) gets the temperature preset, always in
    ''' °C.
    ''' </summary>
    Private Sub Preset_RH_value_ValueChanged(sender As Object, e As EventArgs) Handles Preset_RH_value.ValueChanged
        If loading = True Then
            Exit Sub
        End If
        ToolStripWarning.Visible = True
        DM600_config.floats(0) = Preset_RH_value.Value

    End Sub


    ''' <summary>
    ''' int(9) must be stored before scale_ranges runs, because scale_ranges reads int(9) to choose
    ''' the range.
    ''' </summary>
    Private Sub cboMasterVariable_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboMasterVariable.SelectedIndexChanged
        If loading = True Then
            Exit Sub
        End If
        ToolStripWarning.Visible = True
        DM600_config.int(9) = cboMasterVariable.SelectedIndex
        scale_ranges()
    End Sub
    ''' <summary>
    ''' Label text depends on the unit radio buttons and the master variable index 0 to 3. If
    ''' neither unit is checked, or the index is outside 0 to 3, the label keeps its old text.
    ''' </summary>
    Private Sub SetAdvancedRangeUnit()
        If RadioButton_degC.Checked Then
            If (cboMasterVariable.SelectedIndex = 0) Then  'RH
                lblRangeUnit.Text = "%RH"

            ElseIf (cboMasterVariable.SelectedIndex = 1) Then 'TEMP
                lblRangeUnit.Text = "Temperature ( °C )"
            ElseIf (cboMasterVariable.SelectedIndex = 2) Then
                lblRangeUnit.Text = "Dew Point ( °C )"
            ElseIf (cboMasterVariable.SelectedIndex = 3) Then
                lblRangeUnit.Text = "Delta Temperature ( °C )"

            End If
        ElseIf RadioButton_degF.Checked Then
            If (cboMasterVariable.SelectedIndex = 0) Then  'RH
                lblRangeUnit.Text = "%RH"
            ElseIf (cboMasterVariable.SelectedIndex = 1) Then 'TEMP
                lblRangeUnit.Text = "Temperature ( °F )"
            ElseIf (cboMasterVariable.SelectedIndex = 2) Then
                lblRangeUnit.Text = "Dew Point ( °F )"
            ElseIf (cboMasterVariable.SelectedIndex = 3) Then
                lblRangeUnit.Text = "Delta Temperature ( °F )"
            End If


        End If
    End Sub

    ''' <summary>
    ''' Stores the list position itself, so int(6) follows the order of the items in cboRelaySource.
    ''' </summary>
    Private Sub cboRelaySource_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboRelaySource.SelectedIndexChanged
        If loading = True Then
            Exit Sub
        End If
        DM600_config.int(6) = cboRelaySource.SelectedIndex
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' The °C and °F presets keep each other in step. loading is set around the cross write so the
    ''' partner handler returns at once instead of converting the value back. For example, 20 °C
    ''' sets the °F box to 68.
    ''' </summary>
    Private Sub Preset_Ta_value_ValueChanged(sender As Object, e As EventArgs) Handles Preset_Ta_value.ValueChanged
        If loading = True Then
            Exit Sub
        End If
        loading = True
        Preset_Ta_value_F.Value = Convert.ToDouble(Preset_Ta_value.Value) * 1.8 + 32
        loading = False
        DM600_config.floats(1) = Preset_Ta_value.Value
        ToolStripWarning.Visible = True
    End Sub

    Private Sub Preset_Ta_value_F_ValueChanged(sender As Object, e As EventArgs) Handles Preset_Ta_value_F.ValueChanged
        If loading = True Then
            Exit Sub
        End If
        loading = True
        ' 0.55556 is close to 5/9, so 68 °F gives about 20.0 °C. floats(1) is then taken from the
        ' °C box.
        Preset_Ta_value.Value = Convert.ToDouble(Preset_Ta_value_F.Value - 32) * 0.55556
        loading = False
        DM600_config.floats(1) = Preset_Ta_value.Value
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' This handler has no loading check, so it also runs when the selection is set from code.
    ''' Index 0 hides Panelrelay, and any other index shows it.
    ''' </summary>
    Private Sub cboRelay_A_Action_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboRelay_A_Action.SelectedIndexChanged
        If (cboRelay_A_Action.SelectedIndex = 0) Then
            Panelrelay.Visible = False
        Else
            Panelrelay.Visible = True
            check_range_config()
        End If
        ToolStripWarning.Visible = True
        check_range_config()
        changediagramsrlya()
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' The key diagram is shown first and then hidden again for indexes 0 and 7. Indexes 1 to 6
    ''' each show one relay diagram with the key. Any other index, such as -1, leaves the relay
    ''' diagram as it was and shows the key.
    ''' </summary>
    Private Sub changediagramsrlya()
        LabelRlyKeyDia.Visible = True
        PictureBoxRlyKeyDia.Image = My.Resources.rly_dia_key
        If (cboRelay_A_Action.SelectedIndex = 0) Then
            LabelRly1Dia.Visible = False
            PictureBoxRly1Dia.Image = Nothing
            LabelRlyKeyDia.Visible = False
            PictureBoxRlyKeyDia.Image = Nothing
        ElseIf (cboRelay_A_Action.SelectedIndex = 1) Then
            LabelRly1Dia.Visible = True
            PictureBoxRly1Dia.Image = My.Resources.rly_dia_high_alarm

        ElseIf (cboRelay_A_Action.SelectedIndex = 2) Then
            LabelRly1Dia.Visible = True
            PictureBoxRly1Dia.Image = My.Resources.rly_dia_high_control
        ElseIf (cboRelay_A_Action.SelectedIndex = 3) Then
            LabelRly1Dia.Visible = True
            PictureBoxRly1Dia.Image = My.Resources.rly_dia_low_alarm
        ElseIf (cboRelay_A_Action.SelectedIndex = 4) Then
            LabelRly1Dia.Visible = True
            PictureBoxRly1Dia.Image = My.Resources.rly_dia_low_control
        ElseIf (cboRelay_A_Action.SelectedIndex = 5) Then
            LabelRly1Dia.Visible = True
            PictureBoxRly1Dia.Image = My.Resources.rly_dia_band_inside
        ElseIf (cboRelay_A_Action.SelectedIndex = 6) Then
            LabelRly1Dia.Visible = True
            PictureBoxRly1Dia.Image = My.Resources.rly_dia_band_outside
        ElseIf (cboRelay_A_Action.SelectedIndex = 7) Then
            LabelRly1Dia.Visible = False
            PictureBoxRly1Dia.Image = Nothing
            LabelRlyKeyDia.Visible = False
            PictureBoxRlyKeyDia.Image = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Shows a prompt and nothing more. The event args are left unchanged.
    ''' </summary>
    Private Sub DataGridRange_DataError(sender As Object, e As DataGridViewDataErrorEventArgs)
        MessageBox.Show("Please ensure you have entered a valid value")
    End Sub
End Class
