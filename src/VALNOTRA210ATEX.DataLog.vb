' Handles the diagnostics page of the form. It reads the instrument's 150-record data log over
' HART, charts it and can append it to a semicolon-separated text file. It also sends the
' reset-operation-data, reset-calibration-date and 1000 mV self-calibration commands and converts
' the profile ranges to other temperature units. ButtonReadLog fills the shared log_state, log_PV,
' log_TV and log_mA arrays from Log_buffer, starting at last_log_address, then passes control to
' get_chart, which builds the chart arrays and writes the file. Each device command stops Timer1
' and shows a wait cursor, and restores both before leaving, including from its error handler.
Option Explicit On

Imports System.IO

Partial Public Class VALNOTRA210ATEX
    Inherits System.Windows.Forms.Form

#Region "Diagnostics"

    ''' <summary>
    ''' Each log record is 13 bytes in Log_buffer: one state byte, then three 4-byte floats at
    ''' offsets 1, 5 and 9. Each float is stored as a string with two decimals, and the 150 records
    ''' are read as a ring starting from last_log_address.
    ''' </summary>
    Private Sub ButtonReadLog_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonReadLog.Click
        On Error GoTo errorhandler
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        DataGrid.Visible = False
        Dim i As Integer
        Dim addr As Integer
        Dim ft_status As FT_ERRORS
        Dim last_log_read As Integer
        ft_status = hart_device_block_comms.Command_READ_LOG_DATA(dserial, 1)
        ' This refresh runs straight after the log command, before its status is checked, so it
        ' also runs when the read failed.
        ToolStripButtonRead_Click(1, Nothing)
        If ft_status <> FT_ERRORS.FT_OK Then
            MsgBox("Error reading calibration")
            Timer1.Enabled = True
            Cursor = Cursors.Default
            Exit Sub
        End If


        last_log_read = last_log_address
        For i = 149 To 0 Step -1
            ' Worked example: with last_log_address = 10, slot 149 reads offset (149-10)*13 = 1807
            ' and slot 148 reads 1820. Slot 139 reads 149*13 = 1937, the last record. After the
            ' wrap below, slot 138 reads offset 0.
            addr = ((149 - last_log_read)) * 13
            log_state(i) = Log_buffer(addr)
            log_PV(i) = Format(ByteArrays.TransferByteArray2Float(addr + 1, Log_buffer), "#########0.00")
            log_TV(i) = Format(ByteArrays.TransferByteArray2Float(addr + 5, Log_buffer), "#########0.00")
            log_mA(i) = Format(ByteArrays.TransferByteArray2Float(addr + 9, Log_buffer), "#########0.00")

            ' Stepping the counter down moves the byte offset up by 13. Resetting it to 149 after
            ' 0 makes the offset jump back to the start of the buffer.
            last_log_read = last_log_read - 1
            If last_log_read < 0 Then
                last_log_read = 149
            End If
        Next
        ' The timer is back on before get_chart, so it can tick while the save prompts and file
        ' dialog are open.
        Timer1.Enabled = True

        ' get_chart has no handler of its own. Any exception it raises, such as a non-IO file
        ' error, lands in this sub's errorhandler and shows the calibration message.
        get_chart()
        Cursor = Cursors.Default
        Exit Sub
errorhandler:
        MsgBox("Error reading calibration")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        ' The handler leaves the sub after the message, so the remaining loop steps and get_chart
        ' do not run.
        Exit Sub
    End Sub


    ''' <summary>
    ''' Leaving the control sends the edited value with update_hart_data and clears the
    ''' pending-change Warning that ValueChanged raised.
    ''' </summary>
    Private Sub SensorA_Fail_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles SensorA_Fail.Leave
        If loading = False Then
            update_hart_data()
            Warning.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Only flags an unsent change. Nothing goes to the device until the control loses focus.
    ''' </summary>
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
    ''' This handler and the similar ones after it declare no Handles clause. Each one just shows
    ''' Warning while loading is False, so values set during loading raise no flag.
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

    Private Sub WriteProtect_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = False Then
            Warning.Visible = True
        End If
    End Sub

    Private Sub CalDateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim Result As Object
        If loading = False Then
            Result = MsgBox("Write new calibartion data ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Reset")
            If Result = MsgBoxResult.No Then
                Exit Sub
            End If

        End If
    End Sub

    ''' <summary>
    ''' The device command runs only after editor_to_config returns. An error in either one jumps to
    ''' errorhandler.
    ''' </summary>
    Private Sub ButtonResetOperationData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonResetOperationData.Click
        Timer1.Enabled = False
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo errorhandler
        editor_to_config()

        ' A failed command only shows a message. The timer and cursor are restored the same way as
        ' on success.
        If Command_HART_RESET_OP_DATA(dserial, 1) <> FT_ERRORS.FT_OK Then MsgBox("Reset operation data did not work due to communication error")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub
errorhandler:
        MsgBox("error loading data")
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Stores today's date together with the certificate number and technician typed on the form,
    ''' then sends the reset command and rereads the history.
    ''' </summary>
    Private Sub ButtonResetCalDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonResetCalDate.Click
        Timer1.Enabled = False
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo errorhandler
        ' The backslash makes the slash literal, so the date always uses "/" even where the
        ' culture's date separator is "." or "-".
        calibration_date = Date.Now.ToString("dd\/MM\/yyyy")
        calibration_cert = txtCalCertNumber.Text
        cal_by = txtCalBy.Text

        ' The three fields are set before editor_to_config and the reset command run.
        editor_to_config()
        If Command_HART_RESET_CAL_DATE(dserial, 1) <> FT_ERRORS.FT_OK Then MsgBox("Reset calibration date did not work due to communication error")
        ' The history is reread even when the reset command failed.
        ButtonReadHistory_Click(1, Nothing)
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
errorhandler:
        MsgBox("error loading data")
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Copies the log into the chart arrays and draws them. Then, if the user agrees, it appends
    ''' the same records to a text file named after the device's long address.
    ''' </summary>
    Private Sub get_chart()
        Dim i As Integer
        Dim msg As String
        Dim newPATH As New specialfolder
        Dim filePath As String
        Dim folderPath As String

        ' Each array starts with one element. If slot 149 already holds state 255, they keep that
        ' single default element and chart_log_No stays 0.
        ReDim chart_PV(0)
        ReDim chart_TV(0)
        ReDim chart_mA(0)
        ReDim chart_state(0)
        ReDim log(0)
        chart_log_No = 0
        ' A state of 255 ends the scan. If slots 149 to 140 are valid and slot 139 is 255, the
        ' chart gets entries 0 to 9, with entry 0 taken from slot 149.
        For i = 149 To 0 Step -1
            If log_state(i) = 255 Then
                Exit For
            End If
            ReDim Preserve log(chart_log_No)
            ReDim Preserve chart_PV(chart_log_No)
            ReDim Preserve chart_TV(chart_log_No)
            ReDim Preserve chart_mA(chart_log_No)
            ReDim Preserve chart_state(chart_log_No)
            log(chart_log_No) = chart_log_No
            chart_PV(chart_log_No) = log_PV(i)
            chart_TV(chart_log_No) = log_TV(i)
            chart_mA(chart_log_No) = log_mA(i)
            chart_state(chart_log_No) = log_state(i)
            chart_log_No = chart_log_No + 1
        Next
        ' Only the nine listed periods in seconds select their own entry. Any other value,
        ' including 0, selects index 9.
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

        msg = "Save log Data to file?"
        If MsgBox(msg, MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            ' Create Directory if it doesn't exist
            filePath = newPATH.GetSpecialFolderLocation(specialfolder.CSIDL.DESKTOP)
            Cursor = Cursors.WaitCursor
            ' The folder sits on the desktop under the model and supplier names and is created if
            ' absent.
            folderPath = Path.Combine(filePath, Customise.VALNOTRA210X_MODEL + " " + Customise.Supplier_Name + "\Diagnostics Log (.txt format)")
            If (System.IO.Directory.Exists(folderPath) = False) Then
                System.IO.Directory.CreateDirectory(folderPath)
            Else
            End If
            ' Hex adds no leading zeros, so a device ID byte of 0x05 adds just "5" to the name.
            filePath = Path.Combine(folderPath, Hex(currentLongAddress.ExpandedDeviceType) & Hex(currentLongAddress.DeviceId(0)) & Hex(currentLongAddress.DeviceId(1)) & Hex(currentLongAddress.DeviceId(2)) & " Log.txt")

            If (System.IO.File.Exists(filePath)) Then
                msg = "Log file already exists, do you wish to start a new log file?"

                If MsgBox(msg, MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                    ' The loop ends only when the delete succeeds. While the file is locked, it
                    ' shows the message, lets the UI process events and tries again.
                    Do
                        Try
                            System.IO.File.Delete(filePath)
                            Exit Do
                        Catch ex As IO.IOException
                            System.Windows.Forms.MessageBox.Show("File is open within another application, please close before continuing")
                        End Try
                        Application.DoEvents()
                    Loop

                Else
                    ' Do Nothing
                End If
            Else

            End If
            Welcome.SaveFileDialog.Title = "Save File"
            Welcome.SaveFileDialog.Filter = "All files (*.txt)|*.txt|All files (*.txt)|*.txt"
            Welcome.SaveFileDialog.FileName = filePath
            ' Both filter entries are identical, so index 2 selects the second copy. The computed
            ' path is offered as the default name.
            Welcome.SaveFileDialog.FilterIndex = 2
            Welcome.SaveFileDialog.RestoreDirectory = True
            Welcome.SaveFileDialog.InitialDirectory = folderPath
            If Welcome.SaveFileDialog.ShowDialog() = DialogResult.OK Then
                ' The chosen name also becomes config_apppath, so the rest of the program sees
                ' this file as the current path.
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
        chart_log_No = 0
        ' The file is opened for appending. If the old file was kept, or another existing file was
        ' chosen, the new header and records follow its current contents.
        Using writetext = New StreamWriter(my_filename, True) ' Last argument sets whether to append
            ' The format pads the serial number to nine digits, for example 12345 becomes
            ' 000012345.
            writetext.WriteLine(";Transducer S/No ;" + Format(Serial_Number, "00000000#") + ";;;")
            writetext.WriteLine(";Tag No ;" + message_data.long_tag + ";;;")
            writetext.WriteLine(";Log Read Date ;" + Date.Now.ToString("ddd d MMM  yyyy HH:mm") + ";;;")
            ' The period is written with at least two digits, so 5 becomes 05.
            writetext.WriteLine(";Log Period (Seconds) ;" + Format(log_period, "0#") + ";;;")
            writetext.WriteLine(";;;;;")
            writetext.WriteLine("log No ; Status ;Process Variable (" + Convert_to_PV_units(logged_PV_units) + ");Cold Junction (Deg C);mA Out")

            ' Walks the slots in the same order as the chart and stops at the first state 255.
            ' Records are numbered downward from 150, so slot 149 is written as 150 and slot 148
            ' as 149.
            For i = 149 To 0 Step -1
                If log_state(i) = 255 Then
                    writetext.Close()
                    Exit Sub
                End If
                msg = ""
                ' State 0 is written as Off and 1 as Ok. Every other value except 255 is written
                ' as Error.
                If log_state(i) = 0 Then
                    msg = "Off"
                ElseIf log_state(i) = 1 Then
                    msg = "Ok"
                Else
                    msg = "Error"
                End If

                writetext.WriteLine(150 - chart_log_No & ";" & msg & " ;" & log_PV(i) & ";" & log_TV(i) & ";" & Format(log_mA(i), "#0.000"))
                chart_log_No = chart_log_No + 1

            Next
            writetext.Close()
        End Using

    End Sub
    ''' <summary>
    ''' Sends the self-calibration command with arguments 6 and 1, then rereads the live data.
    ''' </summary>
    Private Sub ButtonCal1000mV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal1000mV.Click

        On Error GoTo errorhandler
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        d2xx.Sleep(100)
        Dim ft_status As FT_ERRORS
        ft_status = Command_HART_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 6, 1)
        If ft_status <> FT_ERRORS.FT_OK Then
            MsgBox(" Cal 1000mV did not work due to communication error")
            ' The button stays visible only after a failed command, so the user can retry. A
            ' success hides it.
            ButtonCal1000mV.Visible = True
        Else
            ButtonCal1000mV.Visible = False
        End If
        Timer1.Enabled = True
        ' Live data is reread after both success and failure, once the timer is running again.
        ReadLiveData_Click(1, Nothing)
        Cursor = Cursors.Default
        Exit Sub
errorhandler:
        MsgBox(" Cal 1000mV did not work")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub

    End Sub


    ''' <summary>
    ''' Scales the input range by 1.8 into the output range. For example, inputs of 0 and 100 give
    ''' outputs of 0 and 180. It then selects unit index 33.
    ''' </summary>
    Private Sub DegC2DegFunits_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DegC2DegFunits.Click
        If loading = False Then
            ProfileOutLo.Value = ProfileInLo.Value * 1.8
            ProfileOutHi.Value = ProfileInHi.Value * 1.8
            CboPVUnits.SelectedIndex = 33 '  Degrees F
            Me.Refresh()
            loading = False
            ' The handlers are called directly, in this order, so the output range and PV limits
            ' are processed with the new values.
            ProfileOutLo_ValueChanged(sender, New System.EventArgs)
            ProfileOutHi_ValueChanged(sender, New System.EventArgs)
            PVLow_ValueChanged(sender, New System.EventArgs)
            PVHigh_ValueChanged(sender, New System.EventArgs)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same 1.8 scaling as the Fahrenheit handler but selects unit index 34, then calls
    ''' the same four handlers in the same order.
    ''' </summary>
    Private Sub DegC2DegRunit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DegC2DegRunit.Click
        If loading = False Then
            ProfileOutLo.Value = ProfileInLo.Value * 1.8
            ProfileOutHi.Value = ProfileInHi.Value * 1.8
            CboPVUnits.SelectedIndex = 34 ' Degrees R
            loading = False
            Me.Refresh()
            ProfileOutLo_ValueChanged(sender, New System.EventArgs)
            ProfileOutHi_ValueChanged(sender, New System.EventArgs)
            PVLow_ValueChanged(sender, New System.EventArgs)
            PVHigh_ValueChanged(sender, New System.EventArgs)
        End If
    End Sub


#End Region

End Class
