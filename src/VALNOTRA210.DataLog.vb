' Handles the diagnostic-log and maintenance buttons on the device form. These read the device's
' 150-entry circular log, clear it with a new log period, reset operation data and calibration
' date, self-calibrate an input point, and rescale the profile range for Fahrenheit or Rankine.
' Each device-command handler pauses Timer1 and shows a wait cursor, then re-enables the timer and
' restores the cursor on its normal, failure and error paths. ButtonReadLog_Click_1 unpacks the
' raw buffer into log_state, log_PV, log_TV and log_mA. get_chart then compacts those arrays for
' the chart and can write them to a semicolon-separated text file. The edit handlers check the
' shared loading flag so that filling controls from code does not raise the unsaved-changes
' Warning label.
Imports DotNetUpdater
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Interaction
Imports System
Imports System.IO
Imports System.Math
Imports System.Windows.Forms
Imports System.Threading
Imports System.Deployment.Application
Imports FTD2XX_NET.FTDI
Imports System.Drawing.Printing 'used for logged data report
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Drawing

Partial Public Class VALNOTRA210
  Inherits System.Windows.Forms.Form

#Region "Dashpanel"

  ''' <summary>
  ''' Reads the log from the device and unwraps its ring buffer so that the arrays run in ring order
  ''' ending at index 149, then hands them to get_chart.
  ''' </summary>
  Private Sub ButtonReadLog_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonReadLog.Click
    On Error GoTo Error1
    Timer1.Enabled = False
    Me.Cursor = Cursors.WaitCursor
    DataGrid.Visible = False
    Dim ft_ret_state As Globals.FT_ERRORS
    Dim ft_buf_pointer As Integer
    Dim i, j, z, k As Integer
    ' Log_buffer and last_log_address are read from hart_device_block_comms after this call.
    ft_ret_state = hart_device_block_comms.Command_READ_LOG_DATA(Globals.dserial, 1)
    ' ToolStripButtonRead_Click runs before the status check, so it is called whether or not the
    ' log read succeeded.
    ToolStripButtonRead_Click(1, Nothing)
    If ft_ret_state <> Globals.FT_ERRORS.FT_OK Then
      MsgBox("Error reading calibration")
      Timer1.Enabled = True
      Me.Cursor = Cursors.Default
      Exit Sub
    End If
    'copy logged data to log array
    z = hart_device_block_comms.last_log_address
    ' Each record is 13 bytes: a state byte, then three 4-byte floats at offsets 1, 5 and 9. With
    ' last_log_address 10, j=149 takes record 139 (offset 1807) and j=148 takes record 140. At
    ' j=139, z is 0 and the record is 149. z then wraps to 149, so j=138 takes record 0.
    For j = 149 To 0 Step -1
      ft_buf_pointer = (149 - z) * 13
      log_state(j) = hart_device_block_comms.Log_buffer(ft_buf_pointer)
      ' Values are stored as text rounded to two decimals, so the chart and the file see the
      ' rounded figures.
      log_PV(j) = Format(ByteArrays.TransferByteArray2Float(ft_buf_pointer + 1, hart_device_block_comms.Log_buffer), "#########0.00")
      log_TV(j) = Format(ByteArrays.TransferByteArray2Float(ft_buf_pointer + 5, hart_device_block_comms.Log_buffer), "#########0.00")
      log_mA(j) = Format(ByteArrays.TransferByteArray2Float(ft_buf_pointer + 9, hart_device_block_comms.Log_buffer), "#########0.00")
      z -= 1
      If z < 0 Then z = 149 'circular
    Next
    Timer1.Enabled = True
    get_chart()
    Me.Cursor = Cursors.Default
    Exit Sub
Error1:
    MsgBox("Error reading calibration")
    Timer1.Enabled = True
    Me.Cursor = Cursors.Default
    ' The handler leaves the sub after the message, so later steps do not run.
    Exit Sub
  End Sub
  ''' <summary>
  ''' Any answer other than No sends the selected rate to the device, which the prompt presents as
  ''' clearing the log.
  ''' </summary>
  Private Sub ClearLoggedData_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearLoggedData.Click
    On Error GoTo Error1
    Timer1.Enabled = False
    DataGrid.Visible = False
    Me.Cursor = Cursors.WaitCursor
    Select Case MsgBox("Clear log and set new log period ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Reset")
      Case MsgBoxResult.No
        'do nothing
      Case Else
        Me.Cursor = Cursors.WaitCursor
        Dim new_log_period As Single
        ' Maps the combo index to the log period in seconds: indexes 0 to 8 give 5, 15, 30, 60,
        ' 120, 300, 600, 1200 and 1800. Index 9, or no selection (-1), falls to 3600. get_chart
        ' applies the reverse mapping, so both tables must change together.
        Select Case CboDataLogRate.SelectedIndex
          Case 0
            new_log_period = 5
          Case 1
            new_log_period = 15
          Case 2
            new_log_period = 30
          Case 3
            new_log_period = 60
          Case 4
            new_log_period = 60 * 2
          Case 5
            new_log_period = 60 * 5
          Case 6
            new_log_period = 60 * 10
          Case 7
            new_log_period = 60 * 20
          Case 8
            new_log_period = 60 * 30
          Case Else
            new_log_period = 60 * 60
        End Select
        Dim ft_ret_state As Globals.FT_ERRORS
        ft_ret_state = hart_device_block_comms.Command_HART_UPDATE_LOG_RATE(Globals.dserial, new_log_period, 1)
        If ft_ret_state <> Globals.FT_ERRORS.FT_OK Then
          MsgBox("Read logged data did not work")
          Timer1.Enabled = True
        Else
          Timer1.Enabled = True
        End If
    End Select
    ' Also reached on the No branch, so the timer always restarts after the prompt.
    Timer1.Enabled = True
    Me.Cursor = Cursors.Default
    Exit Sub
Error1:
    MsgBox("Read logged data did not work ")
    Timer1.Enabled = True
    Me.Cursor = Cursors.Default
    ' Resume Next continues with the statement after the one that failed, so after the message the
    ' handler carries on rather than leaving.
    Resume Next
  End Sub
  ''' <summary>
  ''' Leaving a sensor-fail control writes the values through update_hart_data and hides Warning.
  ''' ValueChanged only shows Warning, so while it is visible it marks an edit not yet written.
  ''' </summary>
  Private Sub SensorA_Fail_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SensorA_Fail.Leave
    If loading Then Exit Sub
    update_hart_data()
    Warning.Visible = False
  End Sub
  Private Sub SensorA_Fail_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SensorA_Fail.ValueChanged
    If loading Then Exit Sub
    Warning.Visible = True
  End Sub
  Private Sub SensorB_fail_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SensorB_fail.Leave
    If loading Then Exit Sub
    update_hart_data()
    Warning.Visible = False
  End Sub

  Private Sub SensorB_fail_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SensorB_fail.ValueChanged
    If loading Then Exit Sub
    Warning.Visible = True
  End Sub
  ''' <summary>
  ''' Like the change handlers below, shows Warning only when loading is False, so values set by
  ''' code are not flagged as edits.
  ''' </summary>
  Private Sub TextboxTag_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
    If loading Then Exit Sub
    Warning.Visible = True
  End Sub
  Private Sub TextboxDescription_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
    If loading Then Exit Sub
    Warning.Visible = True
  End Sub
  Private Sub TagDateDay_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
    If loading Then Exit Sub
    Warning.Visible = True
  End Sub
  Private Sub TagDatemonth_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
    If loading Then Exit Sub
    Warning.Visible = True
  End Sub
  Private Sub TagDateyear_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
    If loading Then Exit Sub
    Warning.Visible = True
  End Sub
  Private Sub TextBoxMessage_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
    If loading Then Exit Sub
    Warning.Visible = True
  End Sub
  Private Sub FinalAssyNumber_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
    If loading Then Exit Sub
    Warning.Visible = True
  End Sub
  Private Sub TextBoxLongTag_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
    If loading Then Exit Sub
    Warning.Visible = True
  End Sub
  Private Sub CurrentDate_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

  End Sub
  Private Sub RadioButt_Hart6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    If loading Then Exit Sub
    Warning.Visible = True
  End Sub
  Private Sub RadioButt_Hart7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    If loading Then Exit Sub
    Warning.Visible = True
  End Sub
  Private Sub WriteProtect_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    If loading Then Exit Sub
    Warning.Visible = True
  End Sub
  Private Sub CalDateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    If loading = False Then
      Select Case MsgBox("Write new calibartion data ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Reset")
        Case MsgBoxResult.No
          'do nothing
        Case Else
      End Select
    End If
  End Sub

  Private Sub ButtonResetOperationData_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonResetOperationData.Click
    Timer1.Enabled = False
    Refresh()

    Me.Cursor = Cursors.WaitCursor

    On Error GoTo Error1

    ' Write block3 from our arrays

    editor_to_config()
    Dim ft_ret_state As Globals.FT_ERRORS
    ' editor_to_config runs first, so the editor values are copied into the config before the
    ' reset command is sent.
    ft_ret_state = hart_device_block_comms.Command_HART_RESET_OP_DATA(Globals.dserial, 1)
    If ft_ret_state <> Globals.FT_ERRORS.FT_OK Then
      MsgBox("Reset operation data did not work due to communication error")
    End If

    Timer1.Enabled = True
    Me.Cursor = Cursors.Default
    Exit Sub
' The error path runs on to End Sub after restoring the cursor and the timer.
Error1:
    MsgBox("error loading data")
    Me.Cursor = Cursors.Default

    Timer1.Enabled = True
    Me.Cursor = Cursors.Default

  End Sub

  Private Sub ButtonResetCalDate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonResetCalDate.Click
    Timer1.Enabled = False
    Refresh()
    Me.Cursor = Cursors.WaitCursor

    On Error GoTo Error1

    Dim vDate As Date = Date.Now()
    ' The escaped slashes are literal, so the text is always day/month/four-digit year with "/"
    ' whatever the culture's date separator; day 5 of month 3 starts "05/03/".
    hart_device_block_comms.calibration_date = vDate.ToString("dd\/MM\/yyyy")

    ' The certificate number and calibrator name are stored with the new date before the command
    ' is sent.
    hart_device_block_comms.calibration_cert = txtCalCertNumber.Text
    hart_device_block_comms.cal_by = txtCalBy.Text


    ' Write block3 from our arrays

    editor_to_config()
    Dim ft_ret_state As Globals.FT_ERRORS
    ft_ret_state = hart_device_block_comms.Command_HART_RESET_CAL_DATE(Globals.dserial, 1)
    If ft_ret_state <> Globals.FT_ERRORS.FT_OK Then
      MsgBox("Reset calibration date did not work due to communication error")
    End If
    ' The history is re-read afterwards so the form shows what the device now holds; this also
    ' runs when the command failed.
    ButtonReadHistory_Click(1, Nothing)
    Timer1.Enabled = True
    Me.Cursor = Cursors.Default
    Exit Sub
Error1:
    MsgBox("error loading data")
    Me.Cursor = Cursors.Default

    Timer1.Enabled = True
    Me.Cursor = Cursors.Default

  End Sub

  ''' <summary>
  ''' Copies entries from log index 149 downward into zero-based chart arrays, stopping at the first
  ''' state of 255. Chart index 0 is therefore log index 149, and chart_log_No ends as the number
  ''' copied. If log_state(140) is 255, nine entries (149 to 141) are copied.
  ''' </summary>
  Private Sub get_chart()
    Dim i As Integer
    Dim myStr, desktoppath, directory_path, save_log_file_location As String
    Dim specFolder As New specialfolder
    ' Resetting to one element means an empty log leaves a single default entry with chart_log_No
    ' at 0.
    ReDim chart_PV(0)
    ReDim chart_TV(0)
    ReDim chart_mA(0)
    ReDim chart_state(0)
    ReDim log(0)
    chart_log_No = 0
    For i = 149 To 0 Step -1
      If log_state(i) = 255 Then Exit For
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

      chart_log_No += 1

    Next
    'code checks for log_period retrieved from device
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

    ' The chart is drawn before the save prompt, so declining to save still leaves it updated.
    Draw_X_Y_log()
    myStr = "Save log Data to file?"
    If MsgBox(myStr, vbQuestion + vbYesNo) = vbYes Then
      desktoppath = specFolder.GetSpecialFolderLocation(specialfolder.CSIDL.DESKTOP)
      Me.Cursor = Cursors.WaitCursor
      directory_path = Path.Combine(desktoppath, VALNOTRA210_MODEL & " " & Supplier_Name & "\Diagnostics Log (.txt format)")
      If Not System.IO.Directory.Exists(directory_path) Then
        System.IO.Directory.CreateDirectory(directory_path)
      End If
      ' The name joins the hex of the expanded device type and of three device-id bytes. Hex does
      ' not zero-pad, so a byte of 10 appears as "A".
      save_log_file_location = Path.Combine(directory_path, ((Hex(currentLongAddress.ExpandedDeviceType)) _
                   + Hex(currentLongAddress.DeviceId(0)) _
                   + Hex(currentLongAddress.DeviceId(1)) _
                   + Hex(currentLongAddress.DeviceId(2))) & " Log.txt")
      If System.IO.File.Exists(save_log_file_location) = True Then
        myStr = "Log file already exists, do you wish to start a new log file?"
        If MsgBox(myStr, vbQuestion + vbYesNo) = vbYes Then
          ' Retries the delete until it succeeds. On IOException it shows the message, pumps
          ' events with DoEvents and tries again; Exit Do is reached only after a successful
          ' delete.
          Do
            Try
              System.IO.File.Delete(save_log_file_location)
            Catch ex As IOException
              MessageBox.Show("File is open within another application, please close before continuing")
              GoTo move_on
            End Try
            Exit Do
move_on:
            System.Windows.Forms.Application.DoEvents()
          Loop
        Else
        End If

      Else
      End If

      Welcome.SaveFileDialog.Title = "Save File"
      Welcome.SaveFileDialog.Filter = "All files (*.txt)|*.txt|All files (*.txt)|*.txt"
      Welcome.SaveFileDialog.FileName = save_log_file_location
      Welcome.SaveFileDialog.FilterIndex = 2
      Welcome.SaveFileDialog.RestoreDirectory = True
      Welcome.SaveFileDialog.InitialDirectory = directory_path
      ' The name chosen in the dialog replaces the computed path; cancelling ends without writing.
      If Welcome.SaveFileDialog.ShowDialog() = DialogResult.OK Then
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

    chart_log_No = 0
    ' Opened in append mode, so if the existing file was kept the header and rows follow its
    ' current contents.
    Using sw = New StreamWriter(my_filename, True)
      ' The serial number is padded with leading zeros to nine digits.
      sw.WriteLine(";Transducer S/No ;" & Format(Serial_Number, "00000000#") & ";;;")
      sw.WriteLine(";Tag No ;" & message_data.long_tag & ";;;")
      sw.WriteLine(";Log Read Date ;" & Date.Now.ToString("ddd d MMM  yyyy HH:mm") & ";;;")
      sw.WriteLine(";Log Period (Seconds) ;" & Format(log_period, "0#") & ";;;")
      sw.WriteLine(";;;;;")
      sw.WriteLine("log No ; Status ;Process Variable (" & Convert_to_PV_units(logged_PV_units) & "); Cold Junction (Deg C)  ;mA Out")
      ' Same traversal as the chart loop. Rows are numbered from 150 downward, so log index 149 is
      ' written as 150. A state of 255 closes the writer and returns.
      For i = 149 To 0 Step -1
        If log_state(i) = 255 Then
          sw.Close()
          Exit Sub
        End If
        myStr = ""
        ' State 0 is written as Off, 1 as Ok, and anything else as Error.
        If log_state(i) = 0 Then
          myStr = "Off"
        ElseIf log_state(i) = 1 Then
          myStr = "Ok"
        Else
          myStr = "Error"
        End If
        sw.WriteLine(150 - chart_log_No & ";" & myStr & " ;" _
                     & log_PV(i) & ";" & log_TV(i) & ";" & Format(log_mA(i), "#0.000"))
        chart_log_No += 1
      Next
      sw.Close()
      Exit Sub
    End Using


  End Sub

  ''' <summary>
  ''' Sends self-calibration for input point 6. The button is hidden on success and shown again on a
  ''' communication failure, so it stays available for a retry.
  ''' </summary>
  Private Sub ButtonCal1000mV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal1000mV.Click
    On Error GoTo Error1
    Timer1.Enabled = False
    Me.Cursor = Cursors.WaitCursor
    Sleep(100)
    Dim ft_ret_state As Globals.FT_ERRORS
    ft_ret_state = hart_device_block_comms.Command_HART_SELF_CAL_ADDRESS_INPUT_POINT(Globals.dserial, 6, 1)
    If ft_ret_state <> Globals.FT_ERRORS.FT_OK Then
      MsgBox(" Cal 1000mV did not work due to communication error")
      ButtonCal1000mV.Visible = True
    Else : ButtonCal1000mV.Visible = False
    End If
    Timer1.Enabled = True
    ' Live data is re-read after the timer restarts, so the display shows the reading after
    ' calibration.
    ReadLiveData_Click(1, Nothing)

    Me.Cursor = Cursors.Default
    Exit Sub
Error1:
    MsgBox(" Cal 1000mV did not work")
    Timer1.Enabled = True
    Me.Cursor = Cursors.Default
    Exit Sub
  End Sub
  ''' <summary>
  ''' Multiplies the profile input range by 1.8 into the output range, so 0 to 100 becomes 0 to 180,
  ''' and selects unit index 33. It then calls the range handlers directly so that their dependent
  ''' updates run as if the user had edited the values.
  ''' </summary>
  Private Sub DegC2DegFunits_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DegC2DegFunits.Click
    If loading Then Exit Sub
    ProfileOutLo.Value = Convert.ToDouble(ProfileInLo.Value) * 1.8
    ProfileOutHi.Value = Convert.ToDouble(ProfileInHi.Value) * 1.8
    CboPVUnits.SelectedIndex = 33 'Deg F

    Refresh()
    loading = False
    ProfileOutLo_ValueChanged(sender, New System.EventArgs())
    ProfileOutHi_ValueChanged(sender, New System.EventArgs())
    PVLow_ValueChanged(sender, New System.EventArgs())
    PVHigh_ValueChanged(sender, New System.EventArgs())

  End Sub
  ''' <summary>
  ''' Same 1.8 scaling and handler chain as the Fahrenheit button, but selects unit index 34.
  ''' </summary>
  Private Sub DegC2DegRunit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DegC2DegRunit.Click
    If loading Then Exit Sub
    ProfileOutLo.Value = Convert.ToDouble(ProfileInLo.Value) * 1.8
    ProfileOutHi.Value = Convert.ToDouble(ProfileInHi.Value) * 1.8
    CboPVUnits.SelectedIndex = 34 'Deg R
    loading = False
    Refresh()
    ProfileOutLo_ValueChanged(sender, New System.EventArgs())
    ProfileOutHi_ValueChanged(sender, New System.EventArgs())
    PVLow_ValueChanged(sender, New System.EventArgs())
    PVHigh_ValueChanged(sender, New System.EventArgs())
  End Sub
#End Region
End Class
