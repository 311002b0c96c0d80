' Handles the device-settings form's edits, its live-reading display and its reset, calibration
' and save commands. A ValueChanged or TextChanged handler only shows the Warning indicator for an
' unsaved edit. A Leave handler writes the change through update_hart_data and hides the indicator
' again. Every handler that reacts to edits first checks that loading is false, so values set by
' code are not treated as user edits. Each button that talks to the device disables Timer1 and
' shows the wait cursor while it runs, then restores both on success and on the On Error path.
Partial Public Class VALNOTRA320ATEX
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Leaving the field is the point where the edit is sent to the device; once update_hart_data
    ''' has returned, the warning shown by the matching ValueChanged handler is hidden.
    ''' </summary>
    Private Sub SensorA_Fail_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SensorA_Fail.Leave
        If (loading = False) Then
            update_hart_data()
            Warning.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Only flags the edit; nothing is sent until the control loses focus and the Leave handler
    ''' runs.
    ''' </summary>
    Private Sub SensorA_Fail_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SensorA_Fail.ValueChanged
        If (loading = False) Then
            Warning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Same write-on-leave pattern as sensor A: update_hart_data runs first, then the pending-edit
    ''' warning is hidden.
    ''' </summary>
    Private Sub SensorB_fail_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SensorB_fail.Leave
        If (loading = False) Then
            update_hart_data()
            Warning.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Flags a pending sensor B edit; the Leave handler above does the write.
    ''' </summary>
    Private Sub SensorB_fail_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SensorB_fail.ValueChanged
        If (loading = False) Then
            Warning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Reads the global loading flag rather than the form's own loading, unlike the other handlers
    ''' in this file.
    ''' </summary>
    Private Sub cboPollingAddress_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPollingAddress.ValueChanged
        If (Not Globals.loading) Then
            Warning.Visible = True
            ' Address 0 and nonzero addresses configure the device block in opposite ways: the
            ' mask bit, hart_int(12), panel visibility and the stored poll address all change
            ' together.
            If cboPollingAddress.Value = 0 Then

                ' OR with 4 sets the bit of value 4 in deviceMask and leaves every other bit
                ' unchanged.
                hart_device_block_comms.deviceMask = hart_device_block_comms.deviceMask Or 4L
                hart_device_block_comms.hart_int(12) = 0
                Panel_Loop_output.Visible = True
                ' With address 0 the stored poll address is 0 itself.
                hart_device_block_comms.poll_address = Convert.ToInt32(cboPollingAddress.Value)
            Else
                ' 251 is binary 11111011, so this AND clears the bit of value 4. It also clears
                ' every bit above the low eight, so the mask is at most 255 afterwards.
                hart_device_block_comms.deviceMask = hart_device_block_comms.deviceMask And 251L

                hart_device_block_comms.hart_int(12) = 1
                Panel_Loop_output.Visible = False
                ' Nonzero addresses are stored offset by 256; for example address 3 gives a
                ' poll_address of 259.
                hart_device_block_comms.poll_address = Convert.ToInt32(cboPollingAddress.Value + 256)
            End If

        End If
    End Sub

    ''' <summary>
    ''' This handler and the other text and value handlers down to the radio buttons all follow one
    ''' pattern: they only show the Warning indicator when loading is false.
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
            Warning.Visible = True
        End If
    End Sub

    Private Sub TagDatemonth_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (loading = False) Then
            Warning.Visible = True
        End If
    End Sub

    Private Sub TagDateyear_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (loading = False) Then
            Warning.Visible = True
        End If
    End Sub

    Private Sub TextBoxMessage_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (loading = False) Then
            Warning.Visible = True
        End If
    End Sub

    Private Sub FinalAssyNumber_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (loading = False) Then
            Warning.Visible = True
        End If
    End Sub

    Private Sub TextBoxLongTag_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (loading = False) Then
            Warning.Visible = True
        End If
    End Sub

    Private Sub CurrentDate_TextChanged_1(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub RadioButt_Hart6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (loading = False) Then
            Warning.Visible = True
        End If
    End Sub

    Private Sub RadioButt_Hart7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (loading = False) Then
            Warning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' The checkbox text turns red while write protection is checked and black when it is cleared,
    ''' so the state is visible at a glance.
    ''' </summary>
    Private Sub WriteProtect_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WriteProtect.CheckedChanged
        If (loading = False) Then
            Warning.Visible = True
            If WriteProtect.Checked Then
                WriteProtect.ForeColor = Color.Red
            Else
                WriteProtect.ForeColor = Color.Black
            End If
        End If
    End Sub

    Private Sub CalDateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (loading = False) Then

            Dim Result As Object = MsgBox("Write new calibration data ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Reset")
            If Result = MsgBoxResult.No Then
            Else
            End If
        End If
    End Sub

    ''' <summary>
    ''' Timer1 is stopped first so that its ticks cannot run while the reset command is in progress,
    ''' and it is restarted on both the success path and the error path.
    ''' </summary>
    Private Sub ButtonResetOperationData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonResetOperationData.Click
        Timer1.Enabled = False
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor
        'Focus to next textbox to enforce textbox leave and assure new value is saved to device
        TextBoxLongTag.Focus()
        On Error GoTo myerror
        ' The edited settings are copied into the configuration by editor_to_config before the
        ' reset command is sent.
        editor_to_config()
        ' Any return code other than FT_OK shows a message, but the method still continues
        ' normally; only a runtime error jumps to myerror.
        If hart_device_block_comms.Command_HART_RESET_OP_DATA(Globals.dserial, 1) <> FT_ERRORS.FT_OK Then MsgBox("Reset operation data did not work due to communication error")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
myerror:
        MsgBox("error loading data")
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Stamps the calibration record with the current date and the certificate number and name
    ''' typed on the form, then sends the reset command and reloads the history.
    ''' </summary>
    Private Sub ButtonResetCalDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonResetCalDate.Click
        Timer1.Enabled = False
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor
        'Focus to next textbox to enforce textbox leave and assure new value is saved to device
        TextBoxLongTag.Focus()
        On Error GoTo myerror
        Dim date1 As DateTime
        date1 = DateTime.Now
        ' Escaping the slashes makes them literal, so the text always reads day/month/year with
        ' two-digit day and month and a four-digit year, whatever the culture's date separator.
        hart_device_block_comms.calibration_date = date1.ToString("dd\/MM\/yyyy")
        hart_device_block_comms.calibration_cert = txtCalCertNumber.Text
        hart_device_block_comms.cal_by = txtCalBy.Text
        ' The new calibration fields are set before editor_to_config runs, so they are part of the
        ' configuration when the command is sent.
        editor_to_config()
        'Save Cal data to history
        If hart_device_block_comms.Command_HART_RESET_CAL_DATE(Globals.dserial, 1) <> FT_ERRORS.FT_OK Then MsgBox("Reset calibration date did not work due to communication error")
        ' The history is read back right away so that the form shows the entry that was just
        ' recorded.
        ButtonReadHistory_Click(1, Nothing)

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
myerror:
        MsgBox("error loading data")
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The error handler is installed before Timer1 is stopped, so any failure in this method still
    ''' re-enables the timer.
    ''' </summary>
    Private Sub ButtonCal1000mV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal1000mV.Click
        On Error GoTo myerror
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        ' Waits 100 ms before sending the self-calibration command with arguments 6 and 1.
        Sleep(100)
        Dim rc As FT_ERRORS = hart_device_block_comms.Command_HART_SELF_CAL_ADDRESS_INPUT_POINT(Globals.dserial, 6, 1)
        If (rc <> FT_ERRORS.FT_OK) Then
            MsgBox(" Cal 1000mV did not work due to communication error")
            ' On failure the button stays visible so the calibration can be retried. On success it
            ' is hidden so the step cannot be repeated by accident.
            ButtonCal1000mV.Visible = True
        Else
            ButtonCal1000mV.Visible = False
        End If

        Timer1.Enabled = True
        ' Timer1 is re-enabled before the live read, but ReadLiveData_Click disables it again for
        ' its own duration and restores it when it finishes.
        ReadLiveData_Click(1, Nothing)
        Me.Cursor = Cursors.Default
        Exit Sub
myerror:
        MsgBox(" Cal 1000mV did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

    End Sub

    ''' <summary>
    ''' Multiplies each profile input limit by 9/5 only, with no offset; for example an input limit
    ''' of 100 gives an output limit of 180. Each result goes to both the form control and
    ''' HART_PROFILE_CONFIG.fp(46) and fp(47).
    ''' </summary>
    Private Sub DegC2DegFunits_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DegC2DegFunits.Click
        If (loading = False) Then
            ProfileOutLo.Value = (Convert.ToDouble(ProfileInLo.Value) * (9.0 / 5.0))
            HART_PROFILE_CONFIG.fp(46) = Convert.ToDouble(ProfileInLo.Value) * (9.0 / 5.0)
            ProfileOutHi.Value = (Convert.ToDouble(ProfileInHi.Value) * (9.0 / 5.0))
            HART_PROFILE_CONFIG.fp(47) = Convert.ToDouble(ProfileInHi.Value) * (9.0 / 5.0)
            ' loading is set to true around the unit selection so that change handlers that test
            ' loading, as the ones in this file do, treat the change as coming from code and not
            ' from the user.
            loading = True
            CboPVUnits.SelectedIndex = 33
            Me.Refresh()
            loading = False
            ' After the unit change the profile is rebuilt, the ranged values are re-read and the
            ' device is updated, in that order, and then the history is reloaded.
            set_lin_profile()
            InputRangedValuesFromSensor()

            update_device()
            ButtonReadHistory_Click(sender, New System.EventArgs)
        End If
    End Sub

    ''' <summary>
    ''' Same 9/5 scaling of the profile limits as the Fahrenheit handler, but it selects unit index
    ''' 34 instead of 33.
    ''' </summary>
    Private Sub DegC2DegRunit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DegC2DegRunit.Click
        If (loading = False) Then
            ProfileOutLo.Value = (Convert.ToDouble(ProfileInLo.Value) * (9.0 / 5.0))
            HART_PROFILE_CONFIG.fp(46) = Convert.ToDouble(ProfileInLo.Value) * (9.0 / 5.0)
            ProfileOutHi.Value = (Convert.ToDouble(ProfileInHi.Value) * (9.0 / 5.0))
            HART_PROFILE_CONFIG.fp(47) = Convert.ToDouble(ProfileInHi.Value) * (9.0 / 5.0)

            ' In this handler loading is cleared before Me.Refresh, not after it as in the
            ' Fahrenheit handler.
            loading = True
            CboPVUnits.SelectedIndex = 34
            loading = False
            Me.Refresh()
            set_lin_profile()
            InputRangedValuesFromSensor()
            update_device()
            ButtonReadHistory_Click(sender, New System.EventArgs)
        End If
    End Sub

    Private Sub ReadLiveData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadLiveData.Click
        ' Clearing ActiveControl takes focus off the form, so any focused field's Leave handler
        ' runs before the read.
        Me.ActiveControl = Nothing
        Timer1.Enabled = False

        Me.Cursor = Cursors.WaitCursor
        On Error GoTo myerror

        ButtonReadHistory_Click(1, Nothing)
        ' A read that does not return FT_OK goes to myerror, which restores the timer and cursor
        ' without showing a message.
        Dim rc As FT_ERRORS = Command_READ_HART_CHANNEL_PROCESS(Globals.dserial, MY_HART_PROCESS_DATA, 1)
        If (rc <> FT_ERRORS.FT_OK) Then
            GoTo myerror
        End If

        ' A zero in HART_PROCESS_DATA(16) means live values are shown; any other value clears the
        ' display and shows "Loop Off" in SensorA.
        If MY_HART_PROCESS_DATA.HART_PROCESS_DATA(16) = 0 Then
            clear_process_data()

            ' hart_int(5) selects the display precision. Values 0 and 1 show three decimals, 15
            ' chooses by magnitude, and any other value shows two decimals.
            If hart_device_block_comms.hart_int(5) = 0 Then
                ProfileIn.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "###0.000") + " " + profile_input_Units
                SensorA.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(14), "###0.000") + " " + profile_input_Units
                SensorB.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.000") + " " + profile_input_Units

                Data_1 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "####0.000")
                PV_value.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "###0.000") + " " + PV_units
                Data_2 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "####0.000")
            ElseIf hart_device_block_comms.hart_int(5) = 1 Then
                ProfileIn.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "###0.000") + " " + profile_input_Units
                SensorA.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(14), "###0.000") + " " + profile_input_Units
                SensorB.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.000") + " " + profile_input_Units
                Data_1 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "####0.000")
                PV_value.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "###0.000") + " " + PV_units
                Data_2 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "####0.000")
            ElseIf hart_device_block_comms.hart_int(5) = 15 Then
                ' The formatted sensor A reading is compared with -200 and 200. Inside that range,
                ' the input, sensor A and PV are shown with three decimals. Outside it, PV and
                ' Data_1/Data_2 drop to one decimal while SensorA keeps three; for example, a
                ' reading of 250.5 shows PV with one decimal.
                If (Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(14), "###0.000") >= -200) And (Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(14), "###0.000") < 200) Then
                    ProfileIn.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "###0.000") + " " + profile_input_Units
                    SensorA.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(14), "###0.000") + " " + profile_input_Units
                    Data_1 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "####0.000")
                    PV_value.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "###0.000") + " " + PV_units
                    Data_2 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "####0.000")
                Else
                    ProfileIn.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "###0.000") + " " + profile_input_Units
                    SensorA.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(14), "###0.000") + " " + profile_input_Units
                    Data_1 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "####0.0")
                    PV_value.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "###0.0") + " " + PV_units
                    Data_2 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "####0.0")
                End If
                ' Sensor B is tested against the same ±200 range on its own, so it can show a
                ' different precision from sensor A.
                If (Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.000") >= -200) And (Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.000") < 200) Then
                    SensorB.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.000") + " " + profile_input_Units

                Else
                    SensorB.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.0") + " " + profile_input_Units

                End If

            ElseIf hart_device_block_comms.hart_int(5) = 15 Then
                ProfileIn.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "###0.00") + " " + profile_input_Units
                SensorA.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(14), "###0.00") + " " + profile_input_Units
                SensorB.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.00") + " " + profile_input_Units
                Data_1 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "####0.00")
                PV_value.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "###0.00") + " " + PV_units
                Data_2 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "####0.00")
            ElseIf hart_device_block_comms.hart_int(5) = 23 Then
                ProfileIn.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "###0.00") + " " + profile_input_Units
                SensorA.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(14), "###0.00") + " " + profile_input_Units
                SensorB.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.00") + " " + profile_input_Units
                Data_1 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "####0.00")
                PV_value.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "###0.00") + " " + PV_units
                Data_2 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "####0.00")
            Else
                ProfileIn.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "###0.00") + " " + profile_input_Units
                SensorA.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(14), "###0.00") + " " + profile_input_Units
                SensorB.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.00") + " " + profile_input_Units
                Data_1 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "####0.00")
                PV_value.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "###0.00") + " " + PV_units
                Data_2 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "####0.00")
            End If
            ' Percent output, mA and ambient are formatted the same way whatever the value of
            ' hart_int(5). Ambient is shown with one decimal and a °C suffix.
            Percent_out_value.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(3), "###0.000") + " %"
            Data_3 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(3), "####0.000")
            mA_value.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(4), "###0.000") + " mA"
            Data_4 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(4), "####0.000")
            ambient_value.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(5), "###0.0") + " °C"
            Data_5 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(5), "####0.0")
            ' Data_6 to Data_8 are emptied on each successful read, so they never hold values from
            ' an earlier read.
            Data_6 = ""
            Data_7 = ""
            Data_8 = ""
            'diagnostics page
            lbl_raw_ohms.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(10), "####0.000")
            lbl_raw_sw.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(11), "####0.000")
            lbl_raw_mV.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(12), "####0.000")
            lbl_raw_TC_mV.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(13), "####0.000")

            ' If HART_PROCESS_DATA(19) is above 0.1, the multidrop message is shown; otherwise the
            ' label is cleared.
            If Convert.ToDouble(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(19)) > 0.1 Then
                lblLoopOff.Text = "Multidrop mode Loop not enabled"
            Else
                lblLoopOff.Text = ""
            End If
        Else
            clear_process_data()
            SensorA.Text = "Loop Off"

        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
myerror:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Saves the calibration buffer to a .hex file: the user confirms, the device is read, a folder
    ''' is prepared and a file is chosen, and then the bytes are written.
    ''' </summary>
    Private Sub SaveCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveCal.Click
        Dim sfloc As New specialfolder

        Dim result As String
        On Error GoTo myerror
        Me.Cursor = Cursors.WaitCursor
        result = "Save Transducer Calibration to file?"
        If (MsgBox(result, (MsgBoxStyle.YesNo Or MsgBoxStyle.Question), Nothing) = MsgBoxResult.Yes) Then

            Me.Cursor = Cursors.WaitCursor
            'Get calibration and date stored in guage.
            'read cal
            ToolStripButtonRead_Click(1, Nothing)
            ' The wait cursor is set again after the reads, since the called handlers can reset
            ' it.
            cmdReadCal_Click(1, Nothing)
            Me.Cursor = Cursors.WaitCursor

            'write file to desktop somewhere reachable.
            Dim desktoppath As String
            Dim mydocumentspath As String
            desktoppath = sfloc.GetSpecialFolderLocation(specialfolder.CSIDL.DESKTOP)

            ' The save folder is built under the desktop from the model and supplier names, and
            ' CreateDirectory also creates any missing parent folders.
            mydocumentspath = System.IO.Path.Combine(desktoppath, VALNOTRA320_MODEL & " " & Supplier_Name & "\ Calibration")
            If Not System.IO.Directory.Exists(mydocumentspath) Then
                System.IO.Directory.CreateDirectory(mydocumentspath)
            Else

            End If
            Welcome.SaveFileDialog.Title = "Save File"
            Welcome.SaveFileDialog.Filter = "All files (*.hex)|*.hex|All files (*.hex)|*.hex"
            ' The suggested file name is the serial number followed by " Calibration.hex", placed
            ' in the folder built above.
            Welcome.SaveFileDialog.FileName = System.IO.Path.Combine(mydocumentspath, Serial_Number & " Calibration.hex")
            Welcome.SaveFileDialog.FilterIndex = 2
            Welcome.SaveFileDialog.RestoreDirectory = True
            Welcome.SaveFileDialog.InitialDirectory = mydocumentspath
            If Welcome.SaveFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' The chosen path is kept in both my_filename and config_apppath; the write below
                ' uses my_filename.
                my_filename = Welcome.SaveFileDialog.FileName
                config_apppath = Welcome.SaveFileDialog.FileName
            Else
                ' If the dialog is cancelled, nothing is written and the cursor is restored before
                ' leaving.
                MessageBox.Show("File save abandoned")
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

        Else
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' The write runs only after the user confirms and chooses a file; if it fails, control
        ' goes to myerror.
        System.IO.File.WriteAllBytes(my_filename, cal_hex_buffer)


        Me.Cursor = Cursors.Default
        Exit Sub

myerror:
        ' loading is cleared on error so the edit handlers respond to the user again. An error
        ' ends the save here, and the user is told that the file was not saved.
        loading = False
        Me.Cursor = Cursors.Default
        MessageBox.Show("Save did not work: " & Err.Description)
        Exit Sub

    End Sub

End Class
