' Reads the instrument's 150-record data log over the serial link, charts it and can save it as a
' semicolon-separated text file on the desktop; it also handles resetting operation data and the
' calibration date, a 1000 mV self-calibration, and the deg C to F/R range shortcuts.
' ButtonReadLog_Click_1 unpacks the raw Log_buffer into the log_state/log_PV/log_TV/log_mA slot
' arrays, and Get_Chart then walks those slots from 149 downward into the chart arrays and the
' file. Most handlers first check the shared loading flag, so that changes made by code while the
' form is being filled don't mark the page as edited. Each device command disables Timer1 for the
' exchange, shows the wait cursor, and restores both on every exit path.
Partial Public Class VALNOTRA1615
    Inherits System.Windows.Forms.Form

    Friend WithEvents Diagnostics As System.Windows.Forms.TabPage
    Friend WithEvents CboDataLogRate As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonCal1000mV As System.Windows.Forms.Button

    ''' <summary>
    ''' Full path picked in the save dialog; Get_Chart opens the StreamWriter on it in append mode.
    ''' </summary>
    Dim my_filename As String

    Private Sub ButtonReadLog_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonReadLog.Click
        ' After an error the message is shown and the routine ends without running the
        ' remaining steps.
        On Error GoTo message

        ' Stopping Timer1 keeps its Tick handler from running while the log is read and unpacked.
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        DataGrid.Visible = False
        Dim status As FT_ERRORS
        status = Command_READ_LOG_DATA(dserial, 1)
        ' Runs before the status check, so the read toolbar action happens whether or not the log
        ' command succeeded.
        ToolStripButtonRead_Click(1, Nothing)

        If status <> FT_ERRORS.FT_OK Then
            MsgBox("Error reading calibration")
            Timer1.Enabled = True
            Cursor = Cursors.Default
            Exit Sub

        End If
        Dim buffer_adr As Integer
        Dim start_block As Integer
        ' The walk begins at last_log_address and moves backwards through the ring, wrapping from
        ' 0 to 149, while the destination slot counts down from 149 to 0, so slot 149 always
        ' receives the record at last_log_address.
        Dim log_buffer_index As Integer = last_log_address
        ' load up the log array
        start_block = 149
        Do While start_block >= 0

            ' Each record is 13 bytes: one state byte followed by three 4-byte floats, stored in
            ' reverse index order. For example, with last_log_address 10, slot 149 reads from
            ' offset 1 + 139*13 = 1808 with its state at byte 1807; index 0 maps to offset 1938,
            ' and after the wrap to 149 the next slot reads from offset 1.
            buffer_adr = 1 + (149 - log_buffer_index) * 13
            log_state(start_block) = Log_buffer(buffer_adr - 1)
            log_PV(start_block) = Format(TransferByteArray2Float(buffer_adr, Log_buffer), "#########0.00")
            log_TV(start_block) = Format(TransferByteArray2Float(buffer_adr + 4, Log_buffer), "#########0.00")
            log_mA(start_block) = Format(TransferByteArray2Float(buffer_adr + 8, Log_buffer), "#########0.00")
            log_buffer_index -= 1
            If log_buffer_index < 0 Then log_buffer_index = 149
            start_block -= 1
        Loop
        ' Timer1 is turned back on before Get_Chart. Get_Chart has no handler of its own, so an
        ' error raised inside it is caught by the handler below and reported as a read error.
        Timer1.Enabled = True
        Get_Chart()

        Cursor = Cursors.Default
        Exit Sub

message:
        MsgBox("Error reading calibration")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
    End Sub
    Private Sub ClearLoggedData_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearLoggedData.Click

        ' Unlike the other handlers, this one ends with Resume Next, so after an error execution
        ' continues with the statement that follows the failing one.
        On Error GoTo message
        Timer1.Enabled = False
        DataGrid.Visible = False
        Cursor = Cursors.WaitCursor
        Dim answer As Object
        ' Style 36 means Yes/No buttons with a question icon; any answer other than No goes on to
        ' send the new rate.
        answer = MsgBox("Clear log and set new log period ?", 36, "Reset")
        If answer = MsgBoxResult.No Then
        Else
            Cursor = Cursors.WaitCursor
            Dim log_period As Single
            ' Maps combo index 0 to 8 onto 5, 15, 30, 60, 120, 300, 600, 1200 and 1800 seconds.
            ' Any other index, including -1 when nothing is selected, sends 3600. Get_Chart maps
            ' these values back to the same indices.
            If CboDataLogRate.SelectedIndex = 0 Then
                log_period = 5
            ElseIf CboDataLogRate.SelectedIndex = 1 Then
                log_period = 15
            ElseIf CboDataLogRate.SelectedIndex = 2 Then
                log_period = 30
            ElseIf CboDataLogRate.SelectedIndex = 3 Then
                log_period = 60
            ElseIf CboDataLogRate.SelectedIndex = 4 Then
                log_period = 120
            ElseIf CboDataLogRate.SelectedIndex = 5 Then
                log_period = 300
            ElseIf CboDataLogRate.SelectedIndex = 6 Then
                log_period = 600
            ElseIf CboDataLogRate.SelectedIndex = 7 Then
                log_period = 1200
            ElseIf CboDataLogRate.SelectedIndex = 8 Then
                log_period = 1800
            Else : log_period = 3600


            End If
            Dim status As FT_ERRORS

            ' The period sent here is the local variable declared above.
            status = Command_HART_UPDATE_LOG_RATE(dserial, log_period, 1)
            If status <> FT_ERRORS.FT_OK Then
                MsgBox("Read logged data did not work")
                Timer1.Enabled = True
            Else
                Timer1.Enabled = True
            End If
        End If

        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub

message:
        MsgBox("Read logged data did not work ")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Resume Next

    End Sub

    Private Sub SensorA_Fail_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles SensorA_Fail.Leave
        ' The sensor fail value is sent to the device only when focus leaves the control;
        ' ValueChanged merely shows Warning until that happens.
        If loading = True Then Exit Sub
        update_hart_data()
        Warning.Visible = False
    End Sub
    Private Sub SensorA_Fail_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SensorA_Fail.ValueChanged
        If loading = True Then Exit Sub
        Warning.Visible = True
    End Sub
    Private Sub SensorB_fail_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles SensorB_fail.Leave
        If loading = True Then Exit Sub
        update_hart_data()
        Warning.Visible = False
    End Sub
    Private Sub SensorB_fail_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SensorB_fail.ValueChanged
        If loading = True Then Exit Sub
        Warning.Visible = True
    End Sub

    Private Sub TextboxTag_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Like the handlers below it, this shows the unsaved-change Warning only for edits the
        ' user makes, not while loading is True.
        If loading = True Then Exit Sub
        Warning.Visible = True
    End Sub
    Private Sub TextboxDescription_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = True Then Exit Sub
        Warning.Visible = True
    End Sub
    Private Sub TagDateDay_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = True Then Exit Sub
        Warning.Visible = True
    End Sub
    Private Sub TagDatemonth_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = True Then Exit Sub
        Warning.Visible = True
    End Sub
    Private Sub TagDateyear_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = True Then Exit Sub
        Warning.Visible = True
    End Sub
    Private Sub TextBoxMessage_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = True Then Exit Sub
        Warning.Visible = True
    End Sub
    Private Sub FinalAssyNumber_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = True Then Exit Sub
        Warning.Visible = True
    End Sub
    Private Sub TextBoxLongTag_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = True Then Exit Sub
        Warning.Visible = True
    End Sub

    Private Sub CurrentDate_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub RadioButt_Hart6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = True Then Exit Sub
        Warning.Visible = True
    End Sub
    Private Sub RadioButt_Hart7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = True Then Exit Sub
        Warning.Visible = True
    End Sub
    Private Sub WriteProtect_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = True Then Exit Sub
        Warning.Visible = True
    End Sub


    Private Sub CalDateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim answer As Object
        If loading = False Then
            answer = MsgBox("Write new calibartion data ?", 36, "Reset")
            If answer = MsgBoxResult.No Then
            Else
            End If
        End If
    End Sub
    Private Sub ButtonResetOperationData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonResetOperationData.Click


        Timer1.Enabled = False
        ' Repainting before the wait cursor and the blocking command lets the form redraw first.
        Me.Refresh()
        Cursor = Cursors.WaitCursor
        On Error GoTo message
        ' The editor contents are applied with editor_to_config before the reset command is sent.
        editor_to_config()
        Dim status As FT_ERRORS
        status = Command_HART_RESET_OP_DATA(dserial, 1)
        If status <> FT_ERRORS.FT_OK Then
            MsgBox("Reset operation data did not work due to communication error")
        End If
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub


message:
        MsgBox("error loading data")
        Cursor = Cursors.Default
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub


    End Sub
    Private Sub ButtonResetCalDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonResetCalDate.Click

        Timer1.Enabled = False
        Me.Refresh()
        Cursor = Cursors.WaitCursor
        On Error GoTo message
        Dim calDate As Date = Date.Now
        ' The escaped slash is written as a literal '/' rather than the culture's date separator,
        ' so day 5 of month 3 always becomes "05/03/" followed by the four-digit year.
        calibration_date = calDate.ToString("dd\/MM\/yyyy")
        calibration_cert = txtCalCertNumber.Text
        cal_by = txtCalBy.Text
        editor_to_config()
        Dim status As FT_ERRORS
        status = Command_HART_RESET_CAL_DATE(dserial, 1)
        If status <> FT_ERRORS.FT_OK Then
            MsgBox("Reset calibration date did not work due to communication error")
        End If
        ' The history is re-read even when the reset failed, so the displayed history reflects
        ' what the device actually holds.
        ButtonReadHistory_Click(1, Nothing)
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub


message:
        MsgBox("error loading data")
        Cursor = Cursors.Default
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub


    End Sub
    Private Sub Get_Chart()
        ' load the data

        Dim specialfolders As New specialfolder
        ' Each chart array is reset to a single element and then grown by one with ReDim Preserve
        ' for every record copied. If slot 149 already holds state 255, they stay at length one
        ' with default values and chart_log_No stays 0.
        ReDim chart_PV(0)
        ReDim chart_TV(0)
        ReDim chart_mA(0)
        ReDim chart_state(0)
        ReDim log(0)
        chart_log_No = 0
        Dim log_index As Integer = 149
        ' A state byte of 255 ends the walk; otherwise it stops after slot 0. So only the unbroken
        ' run of non-255 slots counting down from 149 is charted.
        Do While log_state(log_index) <> 255
            ReDim Preserve log(chart_log_No)
            ReDim Preserve chart_PV(chart_log_No)
            ReDim Preserve chart_TV(chart_log_No)
            ReDim Preserve chart_mA(chart_log_No)
            ReDim Preserve chart_state(chart_log_No)

            ' The X value is simply the running record count, 0, 1, 2 and so on.
            log(chart_log_No) = chart_log_No
            chart_PV(chart_log_No) = log_PV(log_index)
            chart_TV(chart_log_No) = log_TV(log_index)
            chart_mA(chart_log_No) = log_mA(log_index)
            chart_state(chart_log_No) = log_state(log_index)
            chart_log_No += 1
            log_index -= 1
            If log_index < 0 Then Exit Do
        Loop
        ' get the log period
        If log_period = 5 Then
            CboDataLogRate.SelectedIndex = 0
        ElseIf log_period = 15 Then
            CboDataLogRate.SelectedIndex = 1
        ElseIf log_period = 30 Then
            CboDataLogRate.SelectedIndex = 2
        ElseIf log_period = 60 Then
            CboDataLogRate.SelectedIndex = 3
        ElseIf log_period = 120 Then
            CboDataLogRate.SelectedIndex = 4
        ElseIf log_period = 300 Then
            CboDataLogRate.SelectedIndex = 5
        ElseIf log_period = 600 Then
            CboDataLogRate.SelectedIndex = 6
        ElseIf log_period = 1200 Then
            CboDataLogRate.SelectedIndex = 7
        ElseIf log_period = 1800 Then
            CboDataLogRate.SelectedIndex = 8
        Else
            CboDataLogRate.SelectedIndex = 9
        End If

        Draw_X_Y_log()


        Dim question As String = "Save log Data to file?"

        Dim answer As Object
        answer = MsgBox(question, 36)
        ' Anything but Yes ends here after the chart is drawn, so nothing is written to disk.
        If answer <> MsgBoxResult.Yes Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If


        ' do the default Log Data file
        Dim log_folder As String = Nothing
        Dim filename As String = Nothing
        Dim desktop As String = specialfolders.GetSpecialFolderLocation(specialfolder.CSIDL.DESKTOP)
        ' Try to create the directory.
        Me.Cursor = Cursors.WaitCursor
        ' The folder sits on the desktop and is named from the model and supplier, with a
        ' "Diagnostics Log (.txt format)" subfolder. CreateDirectory also creates any missing
        ' parent folders.
        log_folder = System.IO.Path.Combine(desktop, Customise.VALNOTRA1615_MODEL + " " + Customise.Supplier_Name + "\Diagnostics Log (.txt format)")

        If System.IO.Directory.Exists((log_folder)) = False Then
            System.IO.Directory.CreateDirectory(log_folder)
        Else
        End If
        ' Hex gives digits without padding, so a device type of &H1234 with ID bytes 5, &H1F and 0
        ' produces "123451F0 Log.txt".
        filename = System.IO.Path.Combine(log_folder, (Hex(currentLongAddress.ExpandedDeviceType) + Hex(currentLongAddress.DeviceId(0)) + Hex(currentLongAddress.DeviceId(1)) + Hex(currentLongAddress.DeviceId(2))) + " " + "Log.txt")
        If System.IO.File.Exists((filename)) = True Then
            question = "Log file already exists, do you wish to start a new log file?"

            answer = MsgBox(question, 36)
            If answer = MsgBoxResult.Yes Then
                ' An IOException while deleting shows a message, pumps pending messages and then
                ' retries the delete, looping until it succeeds. Other exceptions are not caught
                ' here.
                Do
                    Try
                        System.IO.File.Delete(filename)

                    Catch ex As System.IO.IOException
                        MessageBox.Show("File is open within another application, please close before continuing")
                        GoTo TryAgainCal

                    End Try
                    Exit Do
TryAgainCal:
                    Application.DoEvents()
                Loop
            Else
            End If
        Else
        End If

        Welcome.SaveFileDialog.Title = "Save File"
        Welcome.SaveFileDialog.Filter = "All files (*.txt)|*.txt|All files (*.txt)|*.txt"
        Welcome.SaveFileDialog.FileName = filename
        ' Set the filter to display only text files
        Welcome.SaveFileDialog.FilterIndex = 2
        Welcome.SaveFileDialog.RestoreDirectory = True
        Welcome.SaveFileDialog.InitialDirectory = log_folder

        If Welcome.SaveFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            my_filename = Welcome.SaveFileDialog.FileName
            config_apppath = Welcome.SaveFileDialog.FileName
        Else
            MessageBox.Show("File save abandoned")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        chart_log_No = 0
        Dim state_text As String
        Using LogOutputFile As System.IO.StreamWriter = _
                      New System.IO.StreamWriter(my_filename, True)
            ' Each header row is padded with empty fields so it has the same number of semicolon
            ' columns as the data rows. The format pads the serial number to nine digits, so 1234
            ' becomes "000001234".
            LogOutputFile.WriteLine(";" + "Transducer S/No ;" + Format(Serial_Number, "00000000#") + ";;;")
            LogOutputFile.WriteLine(";" + "Tag No ;" + message_data.long_tag + ";;;")
            LogOutputFile.WriteLine(";" + "Log Read Date ;" + Date.Now.ToString("ddd d MMM  yyyy HH:mm") + ";;;")
            ' The "0#" format gives at least two digits, so a period of 5 is written as "05".
            LogOutputFile.WriteLine(";" + "Log Period (Seconds) ;" + Format(log_period, "0#") + ";;;")
            LogOutputFile.WriteLine(";;;;;")
            LogOutputFile.WriteLine("log No ; Status ;Process Variable (" + Convert_to_PV_units(logged_PV_units) + ");Cold Junction (Deg C);mA Out")
            ' This walk uses the same 255 stop rule as the chart loop above, so the file holds
            ' exactly the records that were charted.
            log_index = 149
            Do While log_state(log_index) <> 255

                state_text = ""
                ' State 0 is written as Off, 1 as Ok, and every other value as Error. A state of
                ' 255 never reaches this line because the loop stops on it.
                If log_state(log_index) = 0 Then
                    state_text = "Off"
                ElseIf log_state(log_index) = 1 Then
                    state_text = "Ok"
                Else : state_text = "Error"
                End If
                ' Records are numbered downward from 150, so slot 149 is record 150, slot 148 is
                ' record 149, and so on.
                LogOutputFile.WriteLine((150 - chart_log_No) & ";" & state_text + " ;" & log_PV(log_index) & ";" & log_TV(log_index) & ";" & Format(log_mA(log_index), "#0.000"))
                chart_log_No += 1
                log_index -= 1
                If log_index < 0 Then Exit Do
            Loop
            LogOutputFile.Close()
        End Using
        Exit Sub

    End Sub

    Private Sub ButtonCal1000mV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal1000mV.Click
        On Error GoTo message
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        ' Pauses 100 ms before the self-calibration command is sent.
        Sleep(100)
        Dim status As FT_ERRORS
        ' On success the button is hidden so the calibration can't be triggered again from this
        ' view; on failure it stays visible so the user can retry.
        status = Command_HART_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 6, 1)
        If status <> FT_ERRORS.FT_OK Then
            MsgBox(" Cal 1000mV did not work due to communication error")
            ButtonCal1000mV.Visible = True
            ' unsuccessful
        Else
            ButtonCal1000mV.Visible = False
        End If
        Timer1.Enabled = True


        ' Live data is re-read after Timer1 is re-enabled, so the display shows the
        ' post-calibration readings.
        ReadLiveData_Click(1, Nothing)
        Cursor = Cursors.Default
        Exit Sub
message:
        MsgBox(" Cal 1000mV did not work")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub

    End Sub


    Private Sub DegC2DegFunits_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DegC2DegFunits.Click
        If loading = True Then Exit Sub

        ' Both range ends are scaled by 1.8 only, so an input span of 0 to 100 becomes 0 to 180.
        ProfileOutLo.Value = ProfileInLo.Value * 1.8
        ProfileOutHi.Value = ProfileInHi.Value * 1.8

        CboPVUnits.SelectedIndex = 33

        Me.Refresh()
        loading = False
        ' The ValueChanged handlers are called directly so their logic runs even when setting
        ' Value left it unchanged and raised no event.
        ProfileOutLo_ValueChanged(sender, New System.EventArgs())
        ProfileOutHi_ValueChanged(sender, New System.EventArgs())


    End Sub


    Private Sub DegC2DegRunit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DegC2DegRunit.Click
        If loading = True Then Exit Sub

        ProfileOutLo.Value = ProfileInLo.Value * 1.8
        ProfileOutHi.Value = ProfileInHi.Value * 1.8

        ' Same as the deg F handler, except that it selects units index 34 instead of 33.
        CboPVUnits.SelectedIndex = 34
        loading = False
        Me.Refresh()
        ProfileOutLo_ValueChanged(sender, New System.EventArgs())
        ProfileOutHi_ValueChanged(sender, New System.EventArgs())


    End Sub


End Class
