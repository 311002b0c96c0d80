' Reads, charts and saves the device's data log, and handles the HART-configuration and
' calibration controls on the form. Reading the log fetches a 150-record ring buffer and unrolls
' it into the log_* arrays: index 149 takes the slot at last_log_address and lower indices walk
' backward around the ring. get_chart then copies the used records into chart arrays, syncs the
' log-rate combo, draws the chart and can append the records to a text file. Each device-command
' handler turns off Timer1 and shows a wait cursor, restoring both before it returns. Many field
' handlers show Warning only when loading is False, so loading must be True while the form is
' filled from code.
Imports System.IO
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class VALNOTRA310ATEX
    Inherits System.Windows.Forms.Form

    '  Log Data

    ' Chart data

    Private Sub ButtonReadLog_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonReadLog.Click

        On Error GoTo handler

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        DataGrid.Visible = False

        Dim No_of_bytes As Integer

        Dim ftStatus As FT_ERRORS

        ' The command fills hart_device_block_comms.Log_buffer; ToolStripButtonRead_Click runs
        ' before ftStatus is checked, so it runs whether or not the read succeeded.
        ftStatus = Command_READ_LOG_DATA(dserial, 1)

        ToolStripButtonRead_Click(1, Nothing)

        If Not ftStatus = FT_ERRORS.FT_OK Then
            MsgBox("Error reading calibration")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' Translate the byte array to long floating point readings 
        Dim log_read As Integer
        log_read = last_log_address
        Dim log As Integer
        For log = 149 To 0 Step -1


            ' Each record takes 13 bytes, so the offset is the ring slot times 13. Example: with
            ' last_log_address 10, log 149 reads offset (149-10)*13 = 1807; log_read then steps
            ' down to 0 (offset 1937, log 139) and wraps to 149 (offset 0, log 138).
            No_of_bytes = (149 - log_read) * 13


            ' Record layout: byte 0 is the state, followed by three 4-byte floats at +1, +5 and
            ' +9, which are stored as text with two decimals.
            log_state(log) = hart_device_block_comms.Log_buffer(No_of_bytes)

            log_PV(log) = Format(TransferByteArray2Float(No_of_bytes + 1, hart_device_block_comms.Log_buffer), "#########0.00")
            log_TV(log) = Format(TransferByteArray2Float(No_of_bytes + 5, hart_device_block_comms.Log_buffer), "#########0.00")
            log_mA(log) = Format(TransferByteArray2Float(No_of_bytes + 9, hart_device_block_comms.Log_buffer), "#########0.00")

            log_read = log_read - 1

            ' Wrapping from slot 0 back to 149 walks the whole ring exactly once across the 150
            ' iterations.
            If log_read < 0 Then log_read = 149

        Next log

        Timer1.Enabled = True

        ' get_chart reads the log_* arrays just filled, so it must run after the loop.
        get_chart()

        Me.Cursor = Cursors.Default

        Exit Sub

handler:
        MsgBox("Error reading calibration")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' The handler leaves the sub after the message, so the rest of the routine does not run.
        Exit Sub
    End Sub


    Private Sub ClearLoggedData_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearLoggedData.Click

        On Error GoTo handler

        Timer1.Enabled = False

        DataGrid.Visible = False

        Me.Cursor = Cursors.WaitCursor

        ' Answering No returns with the timer and cursor restored, and nothing is sent to the
        ' device.
        Dim result As Object = MsgBox("Clear log and set new log period ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Reset")

        If result = MsgBoxResult.No Then
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Dim ftStatus As FT_ERRORS
        Dim log_period As Single

        ' Maps combo index to a period in seconds. Index 9, and any other index including -1 when
        ' nothing is selected, gives 3600. The table in get_chart maps the other way and must stay
        ' in step with this one.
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

        ' Sends the new period to the device. The prompt says the log is cleared, but the only
        ' command shown here is the rate update.
        ftStatus = Command_HART_UPDATE_LOG_RATE(dserial, log_period, 1)

        If Not ftStatus = FT_ERRORS.FT_OK Then
            MsgBox("Read logged data did not work")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub

handler:
        MsgBox("Read logged data did not work ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' Resume Next carries on from the statement after the one that raised, with the timer and
        ' cursor already restored.
        Resume Next
    End Sub


    ''' <summary>
    ''' Leave commits the edit to the device through update_hart_data and clears Warning.
    ''' ValueChanged below only raises Warning, so a change is sent only when focus leaves the
    ''' control.
    ''' </summary>
    Private Sub SensorA_Fail_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles SensorA_Fail.Leave
        If loading = False Then

            update_hart_data()


            Warning.Visible = False
        End If
    End Sub

    Private Sub SensorA_Fail_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SensorA_Fail.ValueChanged

        If loading = False Then
            Warning.Visible = True
        End If

    End Sub


    Private Sub SensorB_fail_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles SensorB_fail.Leave
        If loading = False Then

            update_hart_data()


            Warning.Visible = False
        End If
    End Sub

    Private Sub SensorB_fail_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SensorB_fail.ValueChanged
        If loading = False Then
            Warning.Visible = True
        End If
    End Sub


    ''' <summary>
    ''' Polling address 0 sets bit value 4 in deviceMask, sets hart_int(12) to 0 and shows the loop
    ''' output panel. Any other address does the opposite.
    ''' </summary>
    Private Sub cboPollingAddress_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPollingAddress.ValueChanged

        If loading = False Then

            Warning.Visible = True

            If (cboPollingAddress.Value = 0) Then
                deviceMask = deviceMask Or 4L
                hart_int(12) = 0

                Panel_Loop_output.Visible = True

                poll_address = cboPollingAddress.Value

            Else
                ' And 251 clears bit value 4 and also every bit above the low eight, e.g. a mask
                ' of 260 becomes 0.
                deviceMask = deviceMask And 251L
                hart_int(12) = 1


                Panel_Loop_output.Visible = False
                ' Non-zero addresses are stored offset by 256, e.g. address 3 gives poll_address
                ' 259, while address 0 is stored as 0.
                poll_address = cboPollingAddress.Value + 256

            End If
        End If
    End Sub

    ''' <summary>
    ''' This handler and the similar ones below only flag an unsaved edit; they send nothing to the
    ''' device.
    ''' </summary>
    Private Sub TextboxTag_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If loading = False Then

            Warning.Visible = True

        End If

    End Sub


    Private Sub TextboxDescription_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If loading = False Then

            Warning.Visible = True

        End If
    End Sub


    Private Sub TagDateDay_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If loading = False Then

            Warning.Visible = True

        End If
    End Sub

    Private Sub TagDatemonth_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If loading = False Then

            Warning.Visible = True

        End If
    End Sub


    Private Sub TagDateyear_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If loading = False Then

            Warning.Visible = True

        End If
    End Sub

    Private Sub TextBoxMessage_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If loading = False Then

            Warning.Visible = True

        End If
    End Sub


    Private Sub FinalAssyNumber_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If loading = False Then

            Warning.Visible = True

        End If
    End Sub


    Private Sub TextBoxLongTag_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If loading = False Then

            Warning.Visible = True

        End If

    End Sub


    Private Sub CurrentDate_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub RadioButt_Hart6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If loading = False Then

            Warning.Visible = True

        End If

    End Sub

    Private Sub RadioButt_Hart7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If loading = False Then

            Warning.Visible = True

        End If

    End Sub


    Private Sub WriteProtect_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WriteProtect.CheckedChanged

        If loading = False Then

            Warning.Visible = True


            ' Red text marks the write-protect box while it is checked.
            If WriteProtect.Checked = True Then
                WriteProtect.ForeColor = System.Drawing.Color.Red

            Else
                WriteProtect.ForeColor = System.Drawing.Color.Black
            End If
        End If

    End Sub


    ''' <summary>
    ''' The prompt appears only for user changes, not during loading, and neither answer leads to
    ''' any further action here.
    ''' </summary>
    Private Sub CalDateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If loading = False Then

            Dim result As Object

            result = MsgBox("Write new calibration data ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Reset")

            If result = MsgBoxResult.No Then
                Exit Sub

            Else

            End If
        End If

    End Sub


    Private Sub ButtonResetOperationData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonResetOperationData.Click


        Timer1.Enabled = False
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor
        ' Moving focus raises the Leave event of the control being edited, so handlers such as
        ' SensorA_Fail_Leave push their value before editor_to_config runs.
        TextBoxLongTag.Focus()

        On Error GoTo handler

        ' Because On Error is set just above, a failure here or in the command jumps to handler,
        ' which restores the timer and cursor and then falls through to End Sub.
        editor_to_config()

        If Command_HART_RESET_OP_DATA(dserial, 1) <> FT_ERRORS.FT_OK Then MsgBox("Reset operation data did not work due to communication error")

        Timer1.Enabled = True

        Me.Cursor = Cursors.Default

        Exit Sub

handler:
        MsgBox("error loading data")
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub ButtonResetCalDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonResetCalDate.Click

        Dim cal_date As String


        Timer1.Enabled = False
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor
        TextBoxLongTag.Focus()

        On Error GoTo handler


        Dim Today As DateTime = DateTime.Now
        ' The escaped slash writes a literal "/" whatever the culture's date separator is, giving
        ' two-digit day, two-digit month and four-digit year.
        cal_date = Today.ToString("dd\/MM\/yyyy")

        calibration_date = cal_date
        calibration_cert = txtCalCertNumber.Text
        cal_by = txtCalBy.Text


        editor_to_config()

        If Command_HART_RESET_CAL_DATE(dserial, 1) <> FT_ERRORS.FT_OK Then MsgBox("Reset calibration date did not work due to communication error")

        ' Re-reading the history shows the reset date and certificate that the device now holds.
        ButtonReadHistory_Click(1, Nothing)


        Timer1.Enabled = True

        Me.Cursor = Cursors.Default

        Exit Sub

handler:
        MsgBox("error loading data")
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

    End Sub


    ''' <summary>
    ''' Builds the chart arrays from the log_* arrays, sets the rate combo from the device's period
    ''' and draws the chart. It then offers to append the records to a per-device text file on the
    ''' desktop.
    ''' </summary>
    Private Sub get_chart()
        Dim result As DialogResult
        Dim folderFinder As New specialfolder
        Dim Default_Path As String
        Dim Default_file As String
        Dim msg As String
        Dim Log_str As String

        ' Shrinking to one element clears any earlier read before the arrays are rebuilt with
        ' ReDim Preserve.
        ReDim chart_PV(0)
        ReDim chart_TV(0)
        ReDim chart_mA(0)
        ReDim chart_state(0)
        ReDim log(0)

        ' set up a data array to chart the data as words

        chart_log_No = 0

        Dim log_No As Integer
        For log_No = 149 To 0 Step -1

            ' A state of 255 marks the first unused slot, and copying stops there. Chart index 0
            ' is log 149, chart index 1 is log 148, and so on.
            If log_state(log_No) = 255 Then
                Exit For
            End If

            ReDim Preserve log(chart_log_No)
            ReDim Preserve chart_PV(chart_log_No)
            ReDim Preserve chart_TV(chart_log_No)
            ReDim Preserve chart_mA(chart_log_No)
            ReDim Preserve chart_state(chart_log_No)

            log(chart_log_No) = chart_log_No
            chart_PV(chart_log_No) = log_PV(log_No)
            chart_TV(chart_log_No) = log_TV(log_No)
            chart_mA(chart_log_No) = log_mA(log_No)
            chart_state(chart_log_No) = log_state(log_No)

            chart_log_No = chart_log_No + 1

        Next

        ' A period that matches none of the listed values selects index 9, the same entry that
        ' ClearLoggedData_Click_1 sends as 3600.
        If hart_device_block_comms.log_period = 5 Then
            CboDataLogRate.SelectedIndex = 0
        ElseIf hart_device_block_comms.log_period = 15 Then
            CboDataLogRate.SelectedIndex = 1
        ElseIf hart_device_block_comms.log_period = 30 Then
            CboDataLogRate.SelectedIndex = 2
        ElseIf hart_device_block_comms.log_period = 60 Then
            CboDataLogRate.SelectedIndex = 3
        ElseIf hart_device_block_comms.log_period = 120 Then
            CboDataLogRate.SelectedIndex = 4
        ElseIf hart_device_block_comms.log_period = 300 Then
            CboDataLogRate.SelectedIndex = 5
        ElseIf hart_device_block_comms.log_period = 600 Then
            CboDataLogRate.SelectedIndex = 6
        ElseIf hart_device_block_comms.log_period = 1200 Then
            CboDataLogRate.SelectedIndex = 7
        ElseIf hart_device_block_comms.log_period = 1800 Then
            CboDataLogRate.SelectedIndex = 8
        Else : CboDataLogRate.SelectedIndex = 9
        End If


        ' The chart is drawn before the save prompt, so declining to save still leaves it on
        ' screen.
        Draw_X_Y_log()

        msg = "Save log Data to file?"
        If MsgBox(msg, MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            Default_Path = folderFinder.GetSpecialFolderLocation _
                (specialfolder.CSIDL.DESKTOP)
            Me.Cursor = Cursors.WaitCursor
            ' The folder name is built from model and supplier, with a fixed subfolder, and is
            ' created when it does not exist.
            Log_str = System.IO.Path.Combine(Default_Path, Customise.VALNOTRA310X_MODEL + " " + Customise.Supplier_Name + "\Diagnostics Log (.txt format)")
            If Not IO.Directory.Exists(Log_str) Then
                IO.Directory.CreateDirectory(Log_str)
            Else
            End If

            ' Hex does not pad, so a DeviceId byte of 5 adds "5" and not "05" to the file name.
            Default_file = System.IO.Path.Combine(Log_str, _
                Hex(currentLongAddress.ExpandedDeviceType) + _
                Hex(currentLongAddress.DeviceId(0)) + _
                Hex(currentLongAddress.DeviceId(1)) + _
                Hex(currentLongAddress.DeviceId(2)) + " Log.txt")
            If File.Exists(Default_file) Then

                msg = "Log file already exists, do you wish to start a new log file?"

                If MsgBox(msg, MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then

                    Dim filedeleted As Boolean = False
                    ' Deleting is retried until it succeeds; each IOException shows a message so
                    ' the user can close the file in the other program.
                    While filedeleted = False
                        Try
                            File.Delete(Default_file)

                        Catch ex As IO.IOException
                            MessageBox.Show("File is open within another application, please close before continuing")
                            Application.DoEvents()
                            Continue While
                        End Try
                        filedeleted = True
                    End While
                End If
            Else
            End If

            ' save the data
            Welcome.SaveFileDialog.Title = "Save File"
            Welcome.SaveFileDialog.Filter = "All files (*.txt)|*.txt|All files (*.txt)|*.txt"
            Welcome.SaveFileDialog.FileName = Default_file
            ' Both filter entries are the same *.txt pattern, so index 2 behaves the same as index
            ' 1.
            Welcome.SaveFileDialog.FilterIndex = 2
            Welcome.SaveFileDialog.RestoreDirectory = True
            Welcome.SaveFileDialog.InitialDirectory = Log_str

            result = Welcome.SaveFileDialog.ShowDialog

            If result = DialogResult.OK Then

                ' config_apppath is overwritten with the log file path as well as my_filename.
                my_filename = Welcome.SaveFileDialog.FileName
                config_apppath = Welcome.SaveFileDialog.FileName

            Else
                MessageBox.Show("File save abandoned")
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

        Else
            Me.Cursor = Cursors.Default
            Exit Sub


        End If


        ' log all data to a text file (record 0 is the oldest unless logging has just started)

        Dim i As Integer
        Dim state As String

        chart_log_No = 0

        ' The writer opens in append mode, so when the existing file was kept the new header and
        ' records are added after its old content.
        Using writer As New IO.StreamWriter(my_filename, True)
            writer.WriteLine(";Transducer S/No ;" + Format(Globals.Serial_Number, "00000000#") + ";;;")
            writer.WriteLine(";Tag No ;" + Globals.message_data.long_tag + ";;;")
            writer.WriteLine(";Log Read Date ;" + System.DateTime.Now.ToString("ddd d MMM  yyyy HH:mm") + ";;;")
            writer.WriteLine(";Log Period (Seconds) ;" + Format(hart_device_block_comms.log_period, "0#") + ";;;")
            writer.WriteLine(";;;;;")
            writer.WriteLine("log No ; Status ;Process Variable (" + Convert_to_PV_units(hart_device_block_comms.logged_PV_units) + ");Cold Junction (Deg C);mA Out")

            For i = 149 To 0 Step -1

                ' The first unused slot ends the file. The sub exits here, inside the Using block,
                ' which still disposes the writer.
                If log_state(i) = 255 Then
                    writer.Close()
                    Exit Sub
                End If

                state = ""
                If log_state(i) = 0 Then
                    state = "Off"
                ElseIf log_state(i) = 1 Then
                    state = "Ok"
                Else : state = "Error"
                End If

                ' Records are numbered downward from 150, so log 149 is written as 150 and log 148
                ' as 149. State 0 prints Off, 1 prints Ok and any other value prints Error.
                writer.WriteLine(150 - chart_log_No & ";" & state & " ;" & log_PV(i) & ";" & log_TV(i) & ";" & Format(log_mA(i), "#0.000"))
                chart_log_No = chart_log_No + 1
            Next i
            writer.Close()
        End Using


    End Sub

    Private Sub ButtonCal1000mV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal1000mV.Click

        On Error GoTo handler

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        d2xx.Sleep(100)

        Dim ftStatus As FT_ERRORS
        ' Requests the device's self-calibration at input point 6.
        ftStatus = Command_HART_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 6, 1)


        If Not ftStatus = FT_ERRORS.FT_OK Then

            MsgBox(" Cal 1000mV did not work due to communication error")
            ' On failure the button stays visible so the user can retry. On success it is hidden.
            ButtonCal1000mV.Visible = True

        Else
            ButtonCal1000mV.Visible = False
        End If

        Timer1.Enabled = True
        ' The live read runs after the timer is re-enabled and shows the values measured with the
        ' new calibration.
        ReadLiveData_Click(1, Nothing)

        Me.Cursor = Cursors.Default

        Exit Sub

handler:

        MsgBox(" Cal 1000mV did not work")

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

    End Sub


    Private Sub DegC2DegFunits_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DegC2DegFunits.Click
        If loading = False Then
            ' Both profile ends are scaled by 1.8 with no offset, e.g. 100 becomes 180. Units
            ' index 33 is then selected.
            ProfileOutLo.Value = ProfileInLo.Value * 1.8
            ProfileOutHi.Value = ProfileInHi.Value * 1.8
            CboPVUnits.SelectedIndex = 33
            Me.Refresh()
            loading = False
            ' Calling the change handlers directly runs their dependent updates for the new values
            ' and units.
            ProfileOutLo_ValueChanged(sender, New EventArgs)
            ProfileOutHi_ValueChanged(sender, New EventArgs())
            PVLow_ValueChanged(sender, New EventArgs)
            PVHigh_ValueChanged(sender, New EventArgs())
        End If
    End Sub

    Private Sub DegC2DegRunit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DegC2DegRunit.Click

        If loading = False Then
            ' Uses the same 1.8 scaling as DegC2DegFunits_Click but selects units index 34.
            ProfileOutLo.Value = ProfileInLo.Value * 1.8
            ProfileOutHi.Value = ProfileInHi.Value * 1.8
            CboPVUnits.SelectedIndex = 34
            loading = False
            Me.Refresh()
            ProfileOutLo_ValueChanged(sender, New EventArgs)
            ProfileOutHi_ValueChanged(sender, New EventArgs())
            PVLow_ValueChanged(sender, New EventArgs)
            PVHigh_ValueChanged(sender, New EventArgs())
        End If

    End Sub

End Class
