' Reads the device's diagnostic log, charts it and can save it to a text file; it also sends
' log-rate, reset and self-calibration commands, and marks unsaved edits on the metadata tab.
' ButtonReadLog_Click_1 reorders the raw log bytes into the log_state, log_PV, log_TV and log_mA
' arrays, and get_chart then reads those arrays to build the chart arrays, draw the chart and
' write the file. Most device-command handlers stop Timer1 and show a wait cursor, then restore
' both on success, on failure and in the error handler. The shared loading flag stops the change
' handlers from marking edits while controls are being filled.
Imports System.IO
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class VALNOTRA315
    Inherits System.Windows.Forms.Form

#Region "Controls"
#End Region

#Region "My variables declaration"


#Region "Operation"

#End Region

#Region "Diagnostics"
    'Diagnostic Variables.

#Region "Chart"
#End Region

#Region "Datalogger"

#End Region

#End Region


#End Region

#Region "DIAGNOSTICS functions"

    Private Sub ButtonReadLog_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonReadLog.Click
        ' After an error the handler shows the message and the routine ends without running the
        ' remaining steps.
        On Error GoTo error_handler
        ' Timer1 stays off for the whole read and is turned back on in every exit path below,
        ' including the error handler.
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        DataGrid.Visible = False
        Dim ret As FT_ERRORS
        Dim source As Integer
        Dim index As Integer

        ret = Command_READ_LOG_DATA(dserial, 1)

        ' This runs before ret is checked, so it runs even when the log read has failed.
        ToolStripButtonRead_Click(1, Nothing)
        If (ret <> FT_ERRORS.FT_OK) Then
            MsgBox("Error reading calibration")
            Timer1.Enabled = True
            Cursor = Cursors.Default
            Exit Sub
        End If




        ' The walk starts at last_log_address and moves backwards, wrapping from -1 to 149, so the
        ' ring of 150 records is unrolled into fixed slots.
        index = last_log_address

        ' Log_buffer holds 150 records of 13 bytes each: a state byte followed by three 4-byte
        ' floats at offsets 1, 5 and 9.
        For x As Integer = 149 To 0 Step -1
            ' Record i starts at byte (149 - i) * 13. For example, with last_log_address = 10,
            ' slot 149 takes bytes from 1807; after index wraps to 149, a later slot takes the
            ' record at byte 0.
            source = ((149 - index) * 13)
            log_state(x) = Log_buffer(source)
            ' Format rounds each float to two decimals before it is stored.
            log_PV(x) = Format(ByteArrays.TransferByteArray2Float(source + 1, Log_buffer), "#########0.00")
            log_TV(x) = Format(ByteArrays.TransferByteArray2Float(source + 5, Log_buffer), "#########0.00")
            log_mA(x) = Format(ByteArrays.TransferByteArray2Float(source + 9, Log_buffer), "#########0.00")
            index = index - 1
            If (index < 0) Then
                index = 149
            End If
        Next
        'update the screen
        Timer1.Enabled = True
        ' get_chart consumes the arrays just filled. It draws the chart and then offers to save
        ' the log.
        get_chart()
        Cursor = Cursors.Default
        Exit Sub
' Any runtime error after On Error lands here. The routine shows the message, restores the timer
' and cursor, and exits.
error_handler:
        MsgBox("Error reading calibration")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
    End Sub


    Private Sub ClearLoggedData_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearLoggedData.Click

        On Error GoTo error_handler
        Timer1.Enabled = False
        Dim ret As FT_ERRORS
        DataGrid.Visible = False
        Cursor = Cursors.WaitCursor


        Dim result_c As MsgBoxResult = MsgBox("Clear log and set new log period ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Reset")
        ' Answering No skips the command, but control still falls through to restore Timer1 and
        ' the cursor.
        If (result_c = MsgBoxResult.No) Then
        Else

            Cursor = Cursors.WaitCursor

            Dim logger As Single

            ' This maps the combo index to a log period in seconds; for example, index 4 gives
            ' 120. Index 9, and any other index including -1, gives 3600. get_chart holds the
            ' reverse mapping, so the two must stay in step.
            If (CboDataLogRate.SelectedIndex = 0) Then
                logger = 5
            ElseIf (CboDataLogRate.SelectedIndex = 1) Then
                logger = 15
            ElseIf (CboDataLogRate.SelectedIndex = 2) Then
                logger = 30
            ElseIf (CboDataLogRate.SelectedIndex = 3) Then
                logger = 60
            ElseIf (CboDataLogRate.SelectedIndex = 4) Then
                logger = 120
            ElseIf (CboDataLogRate.SelectedIndex = 5) Then
                logger = 300
            ElseIf (CboDataLogRate.SelectedIndex = 6) Then
                logger = 600
            ElseIf (CboDataLogRate.SelectedIndex = 7) Then
                logger = 1200
            ElseIf (CboDataLogRate.SelectedIndex = 8) Then
                logger = 1800
            Else
                logger = 3600
            End If

            ' The command receives the period as a Single in seconds.
            ret = Command_HART_UPDATE_LOG_RATE(dserial, logger, 1)

            If (ret <> FT_ERRORS.FT_OK) Then
                MsgBox("Read logged data did not work")
                Timer1.Enabled = True
            Else
                Timer1.Enabled = True
            End If
        End If

        Timer1.Enabled = True
        Cursor = Cursors.Default

        Exit Sub

error_handler:
        MsgBox("Read logged data did not work ")
        Timer1.Enabled = True
        Cursor = Cursors.Default

        ' Resume Next carries on at the statement after the one that failed, so the routine keeps
        ' going after the message instead of exiting.
        Resume Next
    End Sub

#End Region

#Region "Metadata tab"

    ''' <summary>
    ''' Leaving the control sends the edit through update_hart_data and clears Warning. The matching
    ''' ValueChanged handler only raises Warning.
    ''' </summary>
    Private Sub SensorA_Fail_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles SensorA_Fail.Leave
        If (loading = False) Then
            update_hart_data()
            Warning.Visible = False
        End If
    End Sub

    Private Sub SensorA_Fail_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SensorA_Fail.ValueChanged
        If (loading = False) Then
            Warning.Visible = True
        End If
    End Sub

    Private Sub SensorB_fail_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles SensorB_fail.Leave
        If (loading = False) Then
            update_hart_data()
            Warning.Visible = False
        End If

    End Sub

    Private Sub SensorB_fail_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SensorB_fail.ValueChanged
        If (loading = False) Then
            Warning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Only local state changes here; Warning shows that the change has not been written yet.
    ''' </summary>
    Private Sub cboPollingAddress_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPollingAddress.ValueChanged
        'This is just collecting the data
        If (loading = False) Then
            Warning.Visible = True

            ' Address 0 sets bit &H4 in deviceMask, stores 0 in hart_int(12) and shows the
            ' loop-output panel.
            If (cboPollingAddress.Value = 0) Then
                deviceMask = deviceMask Or &H4
                hart_int(12) = 0
                Panel_Loop_output.Visible = True
                poll_address = Convert.ToInt32(cboPollingAddress.Value)
            Else
                ' And &HFB also clears any bits above bit 7; for example, &H10F becomes &HB. The
                ' stored address is offset by 256, so address 3 gives poll_address 259.
                deviceMask = deviceMask And &HFB
                hart_int(12) = 1
                Panel_Loop_output.Visible = False
                poll_address = Convert.ToInt32(cboPollingAddress.Value + 256)
            End If


        End If


    End Sub

    ''' <summary>
    ''' This handler and the similar ones below only raise Warning while loading is False; nothing
    ''' is sent to the device.
    ''' </summary>
    Private Sub TextboxTag_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If (loading = False) Then
            Warning.Visible = True

        End If


    End Sub

    Private Sub TextboxDescription_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)


        If (loading = False) Then
            Warning.Visible = True
        End If


    End Sub


    Private Sub TagDateDay_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If (loading = False) Then
            'Something has changed
            Warning.Visible = True
        End If

    End Sub

    Private Sub TagDatemonth_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If (loading = False) Then
            'Something has changed
            Warning.Visible = True
        End If

    End Sub

    Private Sub TagDateyear_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If (loading = False) Then
            'Something has changed
            Warning.Visible = True
        End If

    End Sub


    Private Sub TextBoxMessage_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (loading = False) Then
            'Something has changed
            Warning.Visible = True
        End If
    End Sub


    Private Sub FinalAssyNumber_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If (loading = False) Then
            'Something has changed
            Warning.Visible = True
        End If


    End Sub

    Private Sub TextBoxLongTag_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If (loading = False) Then
            'Something has changed
            Warning.Visible = True
        End If

    End Sub

    Private Sub CurrentDate_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub RadioButt_Hart6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (loading = False) Then
            'Something has changed
            Warning.Visible = True
        End If
    End Sub



    Private Sub RadioButt_Hart7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If (loading = False) Then
            'Something has changed
            Warning.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' The red text makes an active write protection stand out.
    ''' </summary>
    Private Sub WriteProtect_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WriteProtect.CheckedChanged

        If (loading = False) Then
            'Something has changed
            Warning.Visible = True
            If (WriteProtect.Checked) Then
                WriteProtect.ForeColor = Drawing.Color.Red
            Else
                WriteProtect.ForeColor = Drawing.Color.Black
            End If

        End If

    End Sub


    Private Sub CalDateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If (loading = False) Then
            Dim result_cal As MsgBoxResult = MsgBox("Write new calibration data ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Reset")
            If (result_cal = MsgBoxResult.No) Then
                Exit Sub
            End If
        End If

    End Sub

    Private Sub ButtonResetOperationData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonResetOperationData.Click


        Timer1.Enabled = False
        Refresh()
        Cursor = Cursors.WaitCursor

        ' Moving focus raises Leave on the control that had it, so a pending SensorA_Fail or
        ' SensorB_fail edit goes through update_hart_data before editor_to_config runs.
        TextBoxLongTag.Focus()

        On Error GoTo error_handler

        editor_to_config()

        ' A communication failure only shows a message; the timer and cursor are still restored
        ' below.
        If Command_HART_RESET_OP_DATA(dserial, 1) <> FT_ERRORS.FT_OK Then MsgBox("Reset operation data did not work due to communication error")
        Timer1.Enabled = True
        Cursor = Cursors.Default

        Exit Sub
error_handler:
        MsgBox("error loading data")
        Cursor = Cursors.Default
        Timer1.Enabled = True
        Cursor = Cursors.Default
    End Sub

    Private Sub ButtonResetCalDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonResetCalDate.Click


        Timer1.Enabled = False
        Refresh()
        Cursor = Cursors.WaitCursor

        TextBoxLongTag.Focus()

        On Error GoTo error_handler

        'Get the current date to set the date
        Dim date1 As Date = Date.Now
        ' The escaped slash writes a literal "/" whatever the culture's date separator is, so the
        ' day 5 of month 3 becomes "05/03/" plus the four-digit year.
        calibration_date = date1.ToString("dd\/MM\/yyyy")
        ' These fields are set before editor_to_config runs.
        calibration_cert = txtCalCertNumber.Text
        cal_by = txtCalBy.Text

        'Update the configuration
        editor_to_config()

        If Command_HART_RESET_CAL_DATE(dserial, 1) <> FT_ERRORS.FT_OK Then MsgBox("Reset calibration date did not work due to communication error")

        ' The history view is re-read even if the reset command failed.
        ButtonReadHistory_Click(1, Nothing)


        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub

error_handler:

        MsgBox("error loading data")
        Cursor = Cursors.Default
        Timer1.Enabled = True
        Cursor = Cursors.Default
    End Sub

#End Region

#Region " Diagnostic Functions "

    ''' <summary>
    ''' This copies log slots from 149 downward into the chart arrays and stops at the first slot
    ''' whose state is &amp;HFF. Chart index 0 therefore holds slot 149. If slot 149 is already
    ''' &amp;HFF, the arrays keep one default element and chart_log_No stays 0.
    ''' </summary>
    Private Sub get_chart()
        Dim my_docs As New specialfolder

        ReDim chart_PV(0)
        ReDim chart_TV(0)
        ReDim chart_mA(0)
        ReDim chart_state(0)
        ReDim log(0)
        chart_log_No = 0
        For x As Integer = 149 To 0 Step -1
            If (log_state(x) = &HFF) Then Exit For
            ' Each array grows by one element per record, and Preserve keeps the entries already
            ' copied.
            ReDim Preserve log(chart_log_No)
            ReDim Preserve chart_PV(chart_log_No)
            ReDim Preserve chart_TV(chart_log_No)
            ReDim Preserve chart_mA(chart_log_No)
            ReDim Preserve chart_state(chart_log_No)
            log(chart_log_No) = chart_log_No
            chart_PV(chart_log_No) = log_PV(x)
            chart_TV(chart_log_No) = log_TV(x)
            chart_mA(chart_log_No) = log_mA(x)
            chart_state(chart_log_No) = log_state(x)
            chart_log_No = chart_log_No + 1
        Next

        ' This is the reverse of the mapping in ClearLoggedData_Click_1. Any period not listed
        ' selects index 9.
        If (log_period = 5) Then
            CboDataLogRate.SelectedIndex = 0
        ElseIf (log_period = 15) Then
            CboDataLogRate.SelectedIndex = 1
        ElseIf (log_period = 30) Then
            CboDataLogRate.SelectedIndex = 2
        ElseIf (log_period = 60) Then
            CboDataLogRate.SelectedIndex = 3
        ElseIf (log_period = 120) Then
            CboDataLogRate.SelectedIndex = 4
        ElseIf (log_period = 300) Then
            CboDataLogRate.SelectedIndex = 5
        ElseIf (log_period = 600) Then
            CboDataLogRate.SelectedIndex = 6
        ElseIf (log_period = 1200) Then
            CboDataLogRate.SelectedIndex = 7
        ElseIf (log_period = 1800) Then
            CboDataLogRate.SelectedIndex = 8
        Else
            CboDataLogRate.SelectedIndex = 9
        End If
        Draw_X_Y_log()

        Dim message As String = "Save log Data to file?"

        If (MsgBox(message, CType(MsgBoxStyle.Question + MsgBoxStyle.YesNo, MsgBoxStyle), Nothing) = MsgBoxResult.Yes) Then

            ' The target folder is built under the desktop path returned by specialfolder.
            Dim my_path As String = my_docs.GetSpecialFolderLocation(specialfolder.CSIDL.DESKTOP)
            Cursor = Cursors.WaitCursor
            Dim dir As String = Path.Combine(my_path, VALNOTRA315_MODEL & " " & Supplier_Name & "\Diagnostics Log (.txt format)")
            ' Lets see if the directory already exists :

            If (Directory.Exists(dir) = False) Then
                ' Create the directory :
                Directory.CreateDirectory(dir)
            End If

            ' Hex does not pad its output, so DeviceId bytes &H0A and &H01 add "A1" to the name
            ' rather than "0A01".
            Dim designation As String = Path.Combine(dir, Hex(currentLongAddress.ExpandedDeviceType) & Hex(currentLongAddress.DeviceId(0)) & Hex(currentLongAddress.DeviceId(1)) & Hex(currentLongAddress.DeviceId(2)) & " Log.txt")

            If System.IO.File.Exists(designation) Then
                message = "Log file already exists, do you wish to start a new log file?"

                If (MsgBox(message, CType(MsgBoxStyle.Question + MsgBoxStyle.YesNo, MsgBoxStyle), Nothing) = MsgBoxResult.Yes) Then
                    ' The loop retries the delete until it succeeds. An IOException shows a prompt
                    ' and DoEvents lets the user close the file first; other exception types are
                    ' not caught here.
                    While True
                        Try

                            File.Delete(designation)
                            Exit While

                        Catch e As IOException
                            MessageBox.Show("File is open within another application, please close before continuing")


                        End Try
                        Application.DoEvents()
                    End While
                End If

            End If

            Welcome.SaveFileDialog.Title = "Save File"
            Welcome.SaveFileDialog.Filter = "All files (*.txt)|*.txt|All files (*.txt)|*.txt"
            ' The dialog opens on the proposed name. The chosen path is kept in both my_filename
            ' and config_apppath.
            Welcome.SaveFileDialog.FileName = designation
            Welcome.SaveFileDialog.FilterIndex = 2
            Welcome.SaveFileDialog.RestoreDirectory = True
            Welcome.SaveFileDialog.InitialDirectory = dir

            If Welcome.SaveFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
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


        Dim state As String
        chart_log_No = 0
        ' Append mode means that, when the user keeps an existing file, a new header and rows are
        ' added after the old content.
        Using write As New StreamWriter(my_filename, True)

            ' The format pads the serial number to nine digits, so 1234 becomes "000001234".
            write.WriteLine(";Transducer S/No ;" & Format(Serial_Number, "00000000#") & ";;;")
            write.WriteLine(";Tag No ;" & message_data.long_tag & ";;;")
            write.WriteLine(";Log Read Date ;" & Date.Now.ToString("ddd d MMM  yyyy HH:mm") & ";;;")
            write.WriteLine(";Log Period (Seconds) ;" & Format(log_period, "0#") & ";;;")

            write.WriteLine(";;;;;")
            write.WriteLine("log No ; Status ;Process Variable (" & Convert_to_PV_units(logged_PV_units) & ");Cold Junction (Deg C);mA Out")


            ' The traversal is the same as the chart loop above. The first &HFF slot closes the
            ' writer and leaves the routine.
            For x As Integer = 149 To 0 Step -1

                If (log_state(x) = &HFF) Then
                    write.Close()
                    Exit Sub
                End If
                state = ""
                ' State 0 is written as Off and 1 as Ok; any other value except &HFF is written as
                ' Error.
                If (log_state(x) = 0) Then
                    state = "Off"
                ElseIf (log_state(x) = 1) Then
                    state = "Ok"
                Else
                    state = "Error"
                End If
                ' Row numbers count down from 150, so slot 149 is written as log 150, slot 148 as
                ' log 149, and so on.
                write.WriteLine((150 - chart_log_No) & ";" & state & " ;" & log_PV(x) & ";" & log_TV(x) & ";" & Format(log_mA(x), "#0.000"))

                chart_log_No = chart_log_No + 1
            Next
            write.Close()
        End Using

    End Sub

    Private Sub ButtonCal1000mV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal1000mV.Click

        On Error GoTo error_handler

        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor

        Dim ret As FT_ERRORS
        d2xx.Sleep(100)
        ' Input point 6 is sent as the self-calibration target.
        ret = Command_HART_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 6, 1)


        If (ret <> FT_ERRORS.FT_OK) Then
            MsgBox(" Cal 1000mV did not work due to communication error")
            ' The button stays visible after a communication failure so the step can be retried;
            ' it is hidden only on success.
            ButtonCal1000mV.Visible = True
        Else
            ButtonCal1000mV.Visible = False
        End If
        Timer1.Enabled = True
        ' The live readings are re-read after the attempt, whether or not it succeeded.
        ReadLiveData_Click(1, Nothing)
        Cursor = Cursors.Default


        Exit Sub

error_handler:
        MsgBox(" Cal 1000mV did not work")
        Timer1.Enabled = True
        Cursor = Cursors.Default

        Exit Sub

    End Sub

#End Region



    Private Sub DegC2DegFunits_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DegC2DegFunits.Click
        If (loading = False) Then

            ' Only the factor 1.8 is applied, with no offset, so an input range of 0 to 100
            ' becomes an output range of 0 to 180.
            ProfileOutLo.Value = CDbl(ProfileInLo.Value) * 1.8
            ProfileOutHi.Value = CDbl(ProfileInHi.Value) * 1.8
            CboPVUnits.SelectedIndex = 33
            Refresh()
            loading = False
            ' The change handlers are called directly so their logic runs for the values just set.
            ProfileOutLo_ValueChanged(sender, New EventArgs)
            ProfileOutHi_ValueChanged(sender, New EventArgs)
            PVLow_ValueChanged(sender, New EventArgs)
            PVHigh_ValueChanged(sender, New EventArgs)
        End If
    End Sub

    Private Sub DegC2DegRunit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DegC2DegRunit.Click
        If (loading = False) Then

            ProfileOutLo.Value = CDbl(ProfileInLo.Value) * 1.8
            ProfileOutHi.Value = CDbl(ProfileInHi.Value) * 1.8
            ' This matches the handler above except that unit index 34 is selected.
            CboPVUnits.SelectedIndex = 34
            loading = False
            Refresh()
            ProfileOutLo_ValueChanged(sender, New EventArgs)
            ProfileOutHi_ValueChanged(sender, New EventArgs)
            PVLow_ValueChanged(sender, New EventArgs)
            PVHigh_ValueChanged(sender, New EventArgs)


        End If
    End Sub

End Class
