' Event handlers on the form that read the device's 150-entry circular log, unpack each 13-byte
' record into the log_state, log_PV, log_TV and log_mA arrays, then chart the entries and
' optionally append them to a semicolon-separated text file. Other handlers send log-rate, reset
' and self-calibration commands, and show the Warning label when a HART field is edited. The
' loading flag keeps those handlers quiet while the form is filled by code. Timer1 is turned off
' around each device exchange and turned back on afterwards. get_chart relies on
' ButtonReadLog_Click_1 having filled the log arrays first.
Partial Public Class VALNOTRA310
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the log buffer, refreshes the rest of the form, then rebuilds the four log arrays so
    ''' that slot 149 holds the record at last_log_address and lower slots hold older records. Any
    ''' runtime error goes to bad2, which shows a message, restores the timer and cursor, and skips
    ''' the chart.
    ''' </summary>
    Private Sub ButtonReadLog_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonReadLog.Click
        On Error GoTo bad2

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        DataGrid.Visible = False

        Dim byte_counter As Integer
        Dim BufferIndex As Integer
        Dim ft_status As FT_ERRORS

        Dim log_index As Integer


        ft_status = Command_READ_LOG_DATA(dserial, 1)

        ' This refresh runs before the log read status is tested, so it happens even when the read
        ' fails.
        ToolStripButtonRead_Click(1, Nothing)

        If ft_status <> FT_ERRORS.FT_OK Then
            MsgBox("Error reading calibration")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If


        ' The walk starts at the newest record, last_log_address, and steps back through the ring
        ' once for each of the 150 slots.
        BufferIndex = last_log_address

        log_index = 149

        Do

            ' Records are stored in reverse address order, 13 bytes each. Address 149 is at offset
            ' 0 and address 0 is at offset 149*13 = 1937, so Log_buffer must hold at least 1950
            ' bytes. For example, BufferIndex 10 gives (149-10)*13 = 1807.
            byte_counter = (149 - BufferIndex) * 13

            ' Byte 0 of a record is its state. get_chart treats &HFF as an empty slot, file rows
            ' show 0 as Off and 1 as Ok, and any other value is written as Error.
            log_state(log_index) = Log_buffer(byte_counter)

            'find the PV line
            log_PV(log_index) = Format(ByteArrays.TransferByteArray2Float((byte_counter + 1), Log_buffer), "#########0.00")

            ' Bytes 5 to 8 hold the second float. The saved file labels this column Cold Junction
            ' (Deg C).
            log_TV(log_index) = Format(ByteArrays.TransferByteArray2Float((byte_counter + 5), Log_buffer), "#########0.00")

            'find the mA line
            log_mA(log_index) = Format(ByteArrays.TransferByteArray2Float((byte_counter + 9), Log_buffer), "#########0.00")

            BufferIndex = BufferIndex - 1
            ' Wraps the ring from address 0 back to 149. Because log_index counts exactly 150
            ' slots, each address is read once.
            If BufferIndex < 0 Then BufferIndex = 149 'max number of logged items
            log_index -= 1

        Loop While log_index >= 0

        Timer1.Enabled = True

        ' Called after Timer1 is back on. get_chart can show dialogs and wait on the user.
        get_chart()


        Me.Cursor = Cursors.Default
        Exit Sub

bad2:
        MsgBox("Error reading calibration")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' The handler leaves the sub after the message, so later steps, including get_chart, do
        ' not run.
        Exit Sub
    End Sub


    ''' <summary>
    ''' After a Yes, turns the chosen combo entry into a log period in seconds and sends it to the
    ''' device. A No leaves the device untouched.
    ''' </summary>
    Private Sub ClearLoggedData_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearLoggedData.Click

        On Error GoTo bad2

        Timer1.Enabled = False

        DataGrid.Visible = False

        Me.Cursor = Cursors.WaitCursor

        Dim result As Object
        Dim rate As Single
        Dim ft_status As FT_ERRORS

        result = MsgBox("Clear log and set new log period ?", CType(MsgBoxStyle.YesNo + MsgBoxStyle.Question, Microsoft.VisualBasic.MsgBoxStyle), "Reset")

        If result = vbNo Then
            'No, do nothing
        Else
            Me.Cursor = Cursors.WaitCursor

            ' Indexes 0 to 8 give 5, 15, 30, 60, 120, 300, 600, 1200 and 1800 seconds. Any other
            ' index, including -1 when nothing is selected, gives 3600. get_chart applies the
            ' reverse mapping when it selects the combo entry.
            If CboDataLogRate.SelectedIndex = 0 Then
                rate = 5
            ElseIf CboDataLogRate.SelectedIndex = 1 Then
                rate = 15
            ElseIf CboDataLogRate.SelectedIndex = 2 Then
                rate = 30
            ElseIf CboDataLogRate.SelectedIndex = 3 Then
                rate = 60
            ElseIf CboDataLogRate.SelectedIndex = 4 Then
                rate = 120
            ElseIf CboDataLogRate.SelectedIndex = 5 Then
                rate = 300
            ElseIf CboDataLogRate.SelectedIndex = 6 Then
                rate = 600
            ElseIf CboDataLogRate.SelectedIndex = 7 Then
                rate = 1200
            ElseIf CboDataLogRate.SelectedIndex = 8 Then
                rate = 1800
            Else : rate = 3600
            End If

            ft_status = Command_HART_UPDATE_LOG_RATE(dserial, rate, 1)

            If ft_status <> FT_ERRORS.FT_OK Then
                MsgBox("Read logged data did not work")
                Timer1.Enabled = True
            Else
                Timer1.Enabled = True
            End If
        End If

        Timer1.Enabled = True


        Me.Cursor = Cursors.Default
        Exit Sub

bad2:
        MsgBox("Read logged data did not work ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        ' Resume Next continues at the statement after the one that failed, so the rest of the
        ' handler still runs after the message.
        Resume Next

    End Sub

    ''' <summary>
    ''' Leaving the field sends the HART settings at once through update_hart_data and clears the
    ''' pending-edit warning. ValueChanged below only raises the warning.
    ''' </summary>
    Private Sub SensorA_Fail_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SensorA_Fail.Leave
        If loading = False Then
            update_hart_data()
            Warning.Visible = False
        End If
    End Sub

    Private Sub SensorA_Fail_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SensorA_Fail.ValueChanged
        If loading = False Then Warning.Visible = True
    End Sub

    Private Sub SensorB_fail_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SensorB_fail.Leave
        If loading = False Then
            update_hart_data()
            Warning.Visible = False
        End If
    End Sub

    Private Sub SensorB_fail_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SensorB_fail.ValueChanged
        If loading = False Then Warning.Visible = True
    End Sub

    'Polling address
    Private Sub cboPollingAddress_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPollingAddress.ValueChanged
        ' Address 0 sets bit 2 of deviceMask, stores 0 in hart_int(12) and shows the loop output
        ' panel. Any other address does the opposite.
        If loading = False Then
            Warning.Visible = True
            If cboPollingAddress.Value = 0 Then
                deviceMask = CInt(deviceMask Or 4L)
                hart_int(12) = 0
                Panel_Loop_output.Visible = True
                poll_address = Convert.ToInt32(cboPollingAddress.Value)
            Else
                ' ANDing with &HFB clears bit 2 and also clears every bit above bit 7 of
                ' deviceMask.
                deviceMask = CInt(deviceMask And &HFBL)
                hart_int(12) = 1
                Panel_Loop_output.Visible = False
                ' Nonzero addresses are stored with 256 added, so address 3 gives 259 while
                ' address 0 stays 0.
                poll_address = Convert.ToInt32(cboPollingAddress.Value + 256)
            End If
        End If
    End Sub

    Private Sub TextboxTag_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxTag.TextChanged
        If loading = False Then Warning.Visible = True
    End Sub

    Private Sub TextboxDescription_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxDescription.TextChanged
        If loading = False Then Warning.Visible = True
    End Sub

    Private Sub TagDateDay_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TagDateDay.ValueChanged
        If loading = False Then Warning.Visible = True
    End Sub

    Private Sub TagDatemonth_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TagDatemonth.ValueChanged
        If loading = False Then Warning.Visible = True
    End Sub

    Private Sub TagDateyear_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TagDateyear.ValueChanged
        If loading = False Then Warning.Visible = True
    End Sub

    Private Sub TextBoxMessage_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxMessage.TextChanged
        If loading = False Then Warning.Visible = True
    End Sub

    Private Sub FinalAssyNumber_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FinalAssyNumber.ValueChanged
        If loading = False Then Warning.Visible = True
    End Sub

    Private Sub TextBoxLongTag_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxLongTag.TextChanged
        If loading = False Then Warning.Visible = True
    End Sub

    Private Sub CurrentDate_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub RadioButt_Hart6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = False Then Warning.Visible = True
    End Sub

    Private Sub RadioButt_Hart7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = False Then Warning.Visible = True
    End Sub

    ''' <summary>
    ''' Besides raising the warning, shows write protection in red while it is checked.
    ''' </summary>
    Private Sub WriteProtect_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WriteProtect.CheckedChanged
        If loading = False Then
            Warning.Visible = True
            If WriteProtect.Checked = True Then
                WriteProtect.ForeColor = Color.Red
            Else
                WriteProtect.ForeColor = Color.Black
            End If
        End If
    End Sub

    Private Sub CalDateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = False Then
            Dim result As Object = MsgBox("Write new calibration data ?", CType(MsgBoxStyle.YesNo + MsgBoxStyle.Question, Microsoft.VisualBasic.MsgBoxStyle), "Reset")
            If result = vbNo Then
            Else
            End If
        End If
    End Sub

    ''' <summary>
    ''' Moving focus to TextBoxLongTag raises Leave on the control being edited. For SensorA_Fail or
    ''' SensorB_fail, that sends the edit through update_hart_data before the reset. The error
    ''' handler is only set after this point.
    ''' </summary>
    Private Sub ButtonResetOperationData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonResetOperationData.Click

        Timer1.Enabled = False
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor
        TextBoxLongTag.Focus()

        On Error GoTo bad2

        editor_to_config()
        ' A failed status only shows a message. The timer and cursor are restored in both cases.
        If Command_HART_RESET_OP_DATA(dserial, 1) <> FT_ERRORS.FT_OK Then MsgBox("Reset operation data did not work due to communication error")

        Timer1.Enabled = True

        Me.Cursor = Cursors.Default

        Exit Sub
bad2:
        MsgBox("error loading data")
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Stores today's date with the certificate number and calibrator name, pushes them through
    ''' editor_to_config, sends the reset command, then re-reads the history display.
    ''' </summary>
    Private Sub ButtonResetCalDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonResetCalDate.Click
        Timer1.Enabled = False
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor
        TextBoxLongTag.Focus()
        On Error GoTo bad2
        Dim currentDate As Date = Date.Now
        ' The escaped slashes are literal, so the text is always day/month/year with two-digit day
        ' and month, whatever date separator the culture uses.
        calibration_date = currentDate.ToString("dd\/MM\/yyyy")
        calibration_cert = txtCalCertNumber.Text
        cal_by = txtCalBy.Text

        editor_to_config()
        If Command_HART_RESET_CAL_DATE(dserial, 1) <> FT_ERRORS.FT_OK Then MsgBox("Reset calibration date did not work due to communication error")
        ButtonReadHistory_Click(1, Nothing)

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
bad2:
        MsgBox("error loading data")
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Copies the log slots into the chart arrays, newest first, until the first blank slot. It
    ''' then selects the log period in the combo, draws the plot and offers to append the entries to
    ''' a text file.
    ''' </summary>
    Private Sub get_chart()


        Dim SF As New specialfolder
        Dim SAVdest As String
        Dim initialpath As String
        Dim LogMessage As String

        ' Resets each chart array to one zero element. If slot 149 is already blank, the plot gets
        ' that single point and chart_log_No stays 0.
        chart_PV = New Decimal() {0}
        chart_TV = New Decimal() {0}
        chart_mA = New Decimal() {0}
        chart_state = New Decimal() {0}
        log = New Decimal() {0}
        chart_log_No = 0


        Dim log_item As Integer

        For log_item = 149 To 0 Step -1

            ' Stops at the first blank slot. Any non-blank slots below it are not charted.
            If log_state(log_item) = &HFF Then Exit For   '0xff means this item in the list is blank

            ' Grows each array by one element per entry, keeping earlier values, so every array
            ' ends with chart_log_No elements.
            ReDim Preserve log(chart_log_No)
            ReDim Preserve chart_PV(chart_log_No)
            ReDim Preserve chart_TV(chart_log_No)
            ReDim Preserve chart_mA(chart_log_No)
            ReDim Preserve chart_state(chart_log_No)

            log(chart_log_No) = chart_log_No
            chart_PV(chart_log_No) = log_PV(log_item)
            chart_TV(chart_log_No) = log_TV(log_item)
            chart_mA(chart_log_No) = log_mA(log_item)
            chart_state(chart_log_No) = log_state(log_item)
            chart_log_No += 1
        Next

        ' The reverse of the rate mapping in ClearLoggedData_Click_1. Any period not listed
        ' selects index 9, the 3600 entry.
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

        Draw_X_Y_log()   'display as an x-y plot


        LogMessage = "Save log Data to file?"
        'save log data
        If MsgBox(LogMessage, CType(MsgBoxStyle.YesNo + MsgBoxStyle.Question, Microsoft.VisualBasic.MsgBoxStyle)) = _
            MsgBoxResult.Yes Then

            initialpath = (SF.GetSpecialFolderLocation(specialfolder.CSIDL.DESKTOP))

            Me.Cursor = Cursors.WaitCursor

            ' The folder sits on the desktop and is named from the Customise model and supplier
            ' values plus a subfolder. CreateDirectory also creates any missing parent folder.
            SAVdest = System.IO.Path.Combine(initialpath, Customise.VALNOTRA310_MODEL & " " & Customise.Supplier_Name & "\Diagnostics Log (.txt format)")
            If Not IO.Directory.Exists(SAVdest) Then
                IO.Directory.CreateDirectory(SAVdest)
            Else
            End If

            ' The file name joins the hex of the expanded device type and three device ID bytes.
            ' Hex does not pad, so a byte of &H0A adds "A" rather than "0A".
            Dim filename As String = Hex(currentLongAddress.ExpandedDeviceType) & Hex(currentLongAddress.DeviceId(0)) & Hex(currentLongAddress.DeviceId(1)) & Hex(currentLongAddress.DeviceId(2))

            Dim full As String = System.IO.Path.Combine(SAVdest, filename & " Log.txt")

            If System.IO.File.Exists(full) Then

                LogMessage = "Log file already exists, do you wish to start a new log file?"

                If MsgBox(LogMessage, CType(MsgBoxStyle.YesNo + MsgBoxStyle.Question, Microsoft.VisualBasic.MsgBoxStyle)) =
                    MsgBoxResult.Yes Then
                    'new log file
                    Do
                        ' Keeps retrying the delete until it succeeds. Each IOException shows a
                        ' message and lets the UI run, so the user can close the file. Other
                        ' exceptions leave get_chart and reach the caller's On Error handler.
                        Try
                            IO.File.Delete(full)
                            Exit Do
                        Catch ex As IO.IOException
                            MessageBox.Show("File is open within another application, please close before continuing")
                        End Try
                        Application.DoEvents()
                    Loop
                Else
                    'append log file

                End If
            Else
                'new log file
            End If

            ' The dialog opens on the suggested path, but the user may pick any file. Cancelling
            ' leaves without writing, while a chosen name is kept in my_filename and
            ' config_apppath.
            With Welcome.SaveFileDialog
                .Title = "Save File"
                .Filter = "All files (*.txt)|*.txt|All files (*.txt)|*.txt"
                .FileName = full
                .FilterIndex = 2
                .RestoreDirectory = True
                .InitialDirectory = SAVdest

                If .ShowDialog() = DialogResult.OK Then
                    my_filename = (.FileName())
                    config_apppath = Welcome.SaveFileDialog.FileName

                Else
                    MessageBox.Show("File save abandoned")
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
            End With
        Else
            'do not save log data
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        chart_log_No = 0
        ' Opens in append mode. If the user chose to keep an existing log, a new header block and
        ' rows go after the old content. A deleted or new file is created.
        Using writer As System.IO.StreamWriter = New System.IO.StreamWriter(my_filename, True)
            ' The serial number is padded to at least nine digits, and the log period below to at
            ' least two.
            writer.WriteLine(";Transducer S/No ;" & Format(Serial_Number, "00000000#") & ";;;")
            writer.WriteLine(";Tag No ;" & message_data.long_tag & ";;;")
            writer.WriteLine(";Log Read Date ;" & System.DateTime.Now.ToString("ddd d MMM  yyyy HH:mm") & ";;;")
            writer.WriteLine(";Log Period (Seconds) ;" & Format(log_period, "0#") & ";;;")
            writer.WriteLine(";;;;;") 'blank line
            writer.WriteLine("log No ; Status ;Process Variable (" & Convert_to_PV_units(logged_PV_units) & ");Cold Junction (Deg C);mA Out")


            ' Walks the slots in the same order and with the same blank-slot stop as the chart
            ' loop, so the file rows match the plotted points.
            For log_item = 149 To 0 Step -1

                If log_state(log_item) = &HFF Then
                    writer.Close()
                    Exit Sub                   '0xff means this item in the list is blank
                End If

                LogMessage = ""
                If log_state(log_item) = 0 Then
                    LogMessage = "Off"
                ElseIf log_state(log_item) = 1 Then
                    LogMessage = "Ok"
                Else
                    LogMessage = "Error"
                End If

                ' Rows are numbered down from 150, so the newest entry is 150, the next 149, and
                ' so on. The mA column uses the "#0.000" pattern.
                writer.WriteLine(150 - chart_log_No & ";" & LogMessage & " ;" & log_PV(log_item) & ";" & log_TV(log_item) & ";" & Format(log_mA(log_item), "#0.000"))
                chart_log_No += 1
            Next
            writer.Close()
        End Using
    End Sub


    ''' <summary>
    ''' Sends the self-calibration input point command with address &amp;H6 after a 100 ms pause. On
    ''' success the button is hidden, and on failure it stays visible so the step can be tried
    ''' again. Live data is re-read after the timer is restored.
    ''' </summary>
    Private Sub ButtonCal1000mV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal1000mV.Click
        On Error GoTo bad2
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        Sleep(100)
        Dim possible_fail As FT_ERRORS = Command_HART_SELF_CAL_ADDRESS_INPUT_POINT(dserial, &H6, 1)
        If possible_fail <> FT_ERRORS.FT_OK Then
            MsgBox(" Cal 1000mV did not work due to communication error")
            ButtonCal1000mV.Visible = True
        Else
            ButtonCal1000mV.Visible = False
        End If

        Timer1.Enabled = True
        ReadLiveData_Click(1, Nothing)

        Me.Cursor = Cursors.Default
        Exit Sub

bad2:
        MsgBox(" Cal 1000mV did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

    End Sub

    ''' <summary>
    ''' Scales the input profile limits by 9/5 into the output limits with no offset, so 100 becomes
    ''' 180. It then selects PV unit index 33.
    ''' </summary>
    Private Sub DegC2DegFunits_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DegC2DegFunits.Click
        If loading = True Then Exit Sub
        ProfileOutLo.Value = ProfileInLo.Value * (9 / 5)
        ProfileOutHi.Value = ProfileInHi.Value * (9 / 5)
        ' set both the output and individual unit of PV
        CboPVUnits.SelectedIndex = 33
        Me.Refresh()

        ' The ValueChanged handlers are called directly so their logic runs even when the new
        ' values equal the old ones and no event fires.
        loading = False
        ProfileOutLo_ValueChanged(sender, New EventArgs())
        ProfileOutHi_ValueChanged(sender, New EventArgs())
        PVLow_ValueChanged(sender, New EventArgs())
        PVHigh_ValueChanged(sender, New EventArgs())


    End Sub


    ''' <summary>
    ''' Same as DegC2DegFunits_Click, except it selects PV unit index 34 and refreshes the form
    ''' after clearing loading.
    ''' </summary>
    Private Sub DegC2DegRunit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DegC2DegRunit.Click
        If loading = True Then Exit Sub

        ProfileOutLo.Value = ProfileInLo.Value * (9 / 5)
        ProfileOutHi.Value = ProfileInHi.Value * (9 / 5)

        ' set both the output and individual unit of PV
        CboPVUnits.SelectedIndex = 34

        loading = False

        Me.Refresh()
        ProfileOutLo_ValueChanged(sender, New EventArgs())
        ProfileOutHi_ValueChanged(sender, New EventArgs())
        PVLow_ValueChanged(sender, New EventArgs())
        PVHigh_ValueChanged(sender, New EventArgs())
    End Sub
End Class
