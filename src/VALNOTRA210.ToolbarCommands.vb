' Manages a HART configuration form's link to the USB head. It resets the editor to defaults,
' polls for the device, reads and writes the full configuration, loads and saves XML copies, and
' shows live process values. dserial, set by Timer1_Tick, is the target of every device command,
' and the connection flag makes the read prompt appear only once per plug-in. Read, write and scan
' code turns Timer1 off first and back on at the end, so polling never runs between device
' commands. Writes copy the editor into the config structures first, and reads finish by copying
' them back with config_to_editor.
Imports System.Threading
Partial Public Class VALNOTRA210
    Inherits Form

    Sub DefaultToEditor()

        Dim sDefaultFile As String
        Dim sspecialfolder As New specialfolder

        ' Any runtime error below, including one inside the XML loads, is skipped and the next
        ' statement runs. A failed load therefore leaves whatever the config structures already
        ' held, and the hard-coded defaults are still applied.
        On Error Resume Next

        sDefaultFile = Nothing
        ' Actual and trim values are equal at both the 4 and the 20 point, and the coefficients
        ' start at 1 and 0 to match those equal points.
        hart_device_block_comms.loopCurrentTrimPoint.lowerActual = 4
        hart_device_block_comms.loopCurrentTrimPoint.lowerTrim = 4
        hart_device_block_comms.loopCurrentTrimPoint.upperActual = 20
        hart_device_block_comms.loopCurrentTrimPoint.upperTrim = 20
        hart_device_block_comms.loopCurrentTrim.m = 1
        hart_device_block_comms.loopCurrentTrim.n = 0

        ' Each index is one input type, 0 to 4, with its units and limits. Slots 3 and 4 share
        ' "Deg C". The values given here to in_min(3) and in_max(3) are replaced further down by
        ' the thermocouple XML. Slot 4 and min_process/max_process(3) get their values only from
        ' the XML.
        input_units(0) = "ohms"
        input_units(1) = "%"
        input_units(2) = "mV"
        input_units(3) = "Deg C"
        input_units(4) = "Deg C"
        in_min(0) = 0
        in_min(1) = -0.1
        in_min(2) = -100
        in_min(3) = -1010
        in_max(0) = 10500
        in_max(1) = 100.1
        in_max(2) = 150
        in_max(3) = 1010
        min_process(0) = 0
        min_process(1) = -0.1
        min_process(2) = -1010
        max_process(0) = 10500
        max_process(1) = 100.1
        max_process(2) = 1010
        Me.Cursor = Cursors.WaitCursor

        ' The path is the common application data folder, then the supplier name, a fixed
        ' subfolder and the file name. Its four config_input_float values become the slot 3 input
        ' and process limits. Units and config_input_byte(0) are forced after the load, overriding
        ' the file.
        sDefaultFile = sspecialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\" & "Type_K_C.xml"
        get_hart_tc_xml(sDefaultFile)
        HART_TC_CONFIG.units = "Deg C"
        HART_TC_CONFIG.config_input_byte(0) = 1
        in_min(3) = HART_TC_CONFIG.config_input_float(0)
        in_max(3) = HART_TC_CONFIG.config_input_float(1)
        min_process(3) = HART_TC_CONFIG.config_input_float(2)
        max_process(3) = HART_TC_CONFIG.config_input_float(3)
        ' Repeats the thermocouple step for the RTD file and fills slot 4.
        sDefaultFile = sspecialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\" & "PT100_3851_C.xml"
        get_hart_rtd_xml(sDefaultFile)
        HART_RTD_CONFIG.units = "Deg C"
        HART_RTD_CONFIG.config_input_byte(0) = 1
        in_min(4) = HART_RTD_CONFIG.config_input_float(0)
        in_max(4) = HART_RTD_CONFIG.config_input_float(1)
        min_process(4) = HART_RTD_CONFIG.config_input_float(2)
        max_process(4) = HART_RTD_CONFIG.config_input_float(3)
        ' The first eight profile points form pairs of equal values at -210, 0, 100 and 860.
        ' Entries 8 to 43 are cleared, so fp must hold at least 44 values. The same -210 to 860
        ' span goes into config_input_float 0 to 3 below.
        HART_PROFILE_CONFIG.fp(0) = (-210)
        HART_PROFILE_CONFIG.fp(1) = (-210)
        HART_PROFILE_CONFIG.fp(2) = 0
        HART_PROFILE_CONFIG.fp(3) = 0
        HART_PROFILE_CONFIG.fp(4) = 100
        HART_PROFILE_CONFIG.fp(5) = 100
        HART_PROFILE_CONFIG.fp(6) = 860
        HART_PROFILE_CONFIG.fp(7) = 860
        For a As Integer = 8 To 43
            HART_PROFILE_CONFIG.fp(a) = 0
        Next
        HART_PROFILE_CONFIG.units = "Deg C"
        HART_PROFILE_CONFIG.config_input_float(0) = (-210)
        HART_PROFILE_CONFIG.config_input_float(1) = (860)
        HART_PROFILE_CONFIG.config_input_float(2) = (-210)
        HART_PROFILE_CONFIG.config_input_float(3) = (860)

        HART_PROFILE_CONFIG.config_input_byte(0) = 1
        HART_PROFILE_CONFIG.config_input_byte(1) = 0
        HART_PROFILE_CONFIG.config_input_byte(2) = 4
        HART_PROFILE_CONFIG.config_input_byte(3) = 0

        Me.Cursor = Cursors.Default

        ' Device block defaults. hart_int indexes 3 and 6 to 8 are not touched here and keep their
        ' previous values.
        hart_device_block_comms.hart_float(0) = 0.2
        hart_device_block_comms.hart_float(1) = 0
        hart_device_block_comms.hart_float(2) = 0
        hart_device_block_comms.hart_float(3) = 12000
        hart_device_block_comms.hart_float(4) = 12000

        hart_device_block_comms.hart_float(5) = 20
        hart_device_block_comms.hart_float(6) = 3.5
        hart_device_block_comms.hart_float(7) = 23
        hart_device_block_comms.hart_float(8) = 12
        hart_device_block_comms.hart_float(9) = 23

        hart_device_block_comms.hart_float(10) = 0
        hart_device_block_comms.hart_float(11) = 100
        hart_device_block_comms.hart_float(12) = 0
        hart_device_block_comms.hart_int(0) = 0
        hart_device_block_comms.hart_int(1) = 0
        hart_device_block_comms.hart_int(2) = 0
        hart_device_block_comms.hart_int(5) = 4
        hart_device_block_comms.hart_int(4) = 0

        hart_device_block_comms.hart_int(9) = 1
        hart_device_block_comms.hart_int(10) = 1

        PanelScaling.Visible = False
        PanelSegments.Visible = False
        DataGridChannel.Visible = False

        ' Raising loading during the programmatic check change makes handlers that test it, such
        ' as the load buttons in this file, return early.
        loading = True
        ScaleOff.Checked = True
        loading = False

        ' calculate_lin_profile runs again inside the If below. The second pass and
        ' config_to_editor run only if none of these calls left loading set.
        update_for_PV_signal_change()
        calculate_lin_profile()

        lblPV_Out_Range_Units.Text = "Deg C"

        Draw_X_Y_Grid_1()
        If loading = False Then
            calculate_lin_profile()

            config_to_editor()
        End If

    End Sub

    ''' <summary>
    ''' Timer1 is switched off while the tick runs. The modal prompt and the device reads pump
    ''' messages, and further ticks could otherwise re-enter this handler.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick


        Dim u As Byte
        Timer1.Enabled = False

        ' A return value of 0 is treated as the USB head being present. Any other value takes the
        ' disconnected branch.
        u = USB_FTDI.IsDeviceConnected("USB_HEAD")


        If u = 0 Then

            ' Every Command_* call in this form targets dserial, so this assignment is what points
            ' reads and writes at the head.
            dserial = "USB_HEAD"
            ToolStripButtonWrite.Enabled = True
            ToolStripButtonWrite.Visible = True
            ToolStripButtonRead.Enabled = True
            ToolStripButtonRead.Visible = True
            ReadLiveData.Enabled = True
            ReadLiveData.Visible = True
            ToolStripSeparator1.Visible = True
            ToolStripSeparator2.Visible = True
            Panel_USB_Connected_Data.Visible = True


            ' connection is False only after a disconnected tick or at start-up. The prompt
            ' therefore appears once per new connection, and later ticks just keep the flag set.
            If connection = False Then
                Thread.Sleep(200)
                Dim answer As String
                answer = MsgBox("New device connected, read device ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Device Connected")

                ' 7 is the No result of MsgBox. Declining leaves the warning shown until a later
                ' successful read or write hides it. The read handler ignores its sender, so
                ' passing the write button has no effect. The full read runs twice in a row.
                If answer = 7 Then
                    Warning.Visible = True
                Else
                    Me.Cursor = Cursors.WaitCursor
                    ToolStripButtonRead_Click(ToolStripButtonWrite, EventArgs.Empty)
                    ToolStripButtonRead_Click(ToolStripButtonWrite, EventArgs.Empty)
                    Me.Cursor = Cursors.Default
                End If
                connection = True
            Else
                connection = True
            End If
            ' While the calibration panel is open, only 3-wire can be chosen.
            If PanelCal.Visible = True Then
                RadioButton2Wire.Enabled = False
                RadioButton3Wire.Enabled = True
                RadioButton4Wire.Enabled = False
            Else
                RadioButton2Wire.Enabled = True
                RadioButton3Wire.Enabled = True
                RadioButton4Wire.Enabled = True
            End If
        Else
            ' The buttons stay visible but disabled. Clearing connection makes the next detected
            ' head trigger the read prompt again, and the port is closed so it can be reopened
            ' then.
            dserial = "NO_DEVICE"
            ToolStripButtonWrite.Enabled = False
            ToolStripButtonWrite.Visible = True
            ToolStripButtonRead.Enabled = False
            ToolStripButtonRead.Visible = True
            ReadLiveData.Enabled = False
            ReadLiveData.Visible = False
            ToolStripSeparator1.Visible = False
            ToolStripSeparator2.Visible = False
            connection = False

            Warning.Text = "No Device Connected"
            Panel_USB_Connected_Data.Visible = False
            USB_FTDI.Close_Port()

        End If

        Timer1.Enabled = True
    End Sub


    ''' <summary>
    ''' Reads the whole device into the config structures and the editor. Each command reports
    ''' through Network_Layer.ftStatus rather than a return value, so the status is checked after
    ''' every call. Any non-OK status, or any runtime error, ends at L1.
    ''' </summary>
    Private Sub ToolStripButtonRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.Click

        Dim gResult As Boolean
        Timer1.Enabled = False

        ' Moving focus makes the previously focused control leave, so its pending edit events run
        ' before the form is reset.
        TextboxTag.Focus()
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo L1
        clear_process_data()

        If gResult = True Then
            Exit Sub
        End If
        reset_form()
        Me.Refresh()
        ' The order is fixed: device, info, time and date, then the profile, thermocouple and RTD
        ' sensor blocks, each with its own &H value, then data and history. Only when all of them
        ' succeed is the editor refreshed and one live read done.
        Command_READ_HART_DEVICE(dserial, message_data, 1)
        If Network_Layer.ftStatus = FT_ERRORS.FT_OK Then
            Command_READ_HART_INFO(dserial, message_data, 1)
            If Network_Layer.ftStatus = FT_ERRORS.FT_OK Then
                Command_READ_HART_TIME_DATE(dserial, time_data, 1)
                If Network_Layer.ftStatus = FT_ERRORS.FT_OK Then
                    hart_device_block_comms.Command_HART_SENSOR_DATA(dserial, HART_PROFILE_CONFIG, 1, &H5500)
                    If Network_Layer.ftStatus = FT_ERRORS.FT_OK Then
                        hart_device_block_comms.Command_HART_SENSOR_DATA(dserial, HART_TC_CONFIG, 1, &H5400)
                        If Network_Layer.ftStatus = FT_ERRORS.FT_OK Then
                            hart_device_block_comms.Command_HART_SENSOR_DATA(dserial, HART_RTD_CONFIG, 1, &H5300)
                            If Network_Layer.ftStatus = FT_ERRORS.FT_OK Then
                                Command_READ_HART_DATA(dserial, 1)
                                If Network_Layer.ftStatus = FT_ERRORS.FT_OK Then
                                    Command_READ_HART_HISTORY(dserial, 1)
                                    If Network_Layer.ftStatus = FT_ERRORS.FT_OK Then
                                        config_to_editor()
                                        ReadLiveData_Click(1, Nothing)
                                    Else
                                        GoTo L1
                                    End If
                                Else
                                    GoTo L1
                                End If
                            Else
                                GoTo L1
                            End If
                        Else
                            GoTo L1
                        End If
                    Else
                        GoTo L1
                    End If
                Else
                    GoTo L1
                End If
            Else
                GoTo L1
            End If
        Else
            GoTo L1
        End If

        ' The NAMUR 43 option appears only for slave software revision 3 or later, and this is
        ' checked only after a full successful read.
        If hpsSlaveInfo.RevisionInfo.SoftwareRevisionLevel >= 3 Then
            CheckBoxNamur43.Visible = True

        Else
            CheckBoxNamur43.Visible = False
        End If
        Warning.Visible = False

        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Exit Sub

' Stops the refresh timer and re-enables polling. The editor may be left partly reset or partly
' filled, depending on which command failed.
L1:
        ReadRefreshTimer.Enabled = False
        CheckTimerState()
        MsgBox("error reading data")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Sends the editor's configuration to the device. Unlike the read, these commands return their
    ''' status directly. A failure part-way through leaves the earlier blocks already written, and
    ''' the warning is shown.
    ''' </summary>
    Private Sub ToolStripButtonWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.Click

        Timer1.Enabled = False
        TextboxTag.Focus()
        Me.Refresh()

        Me.Cursor = Cursors.WaitCursor
        On Error GoTo L1
        clear_process_data()
        ' Commits any open grid cell edit so editor_to_config sees it.
        DataGridChannel.EndEdit()
        Dim ftStatus As FT_ERRORS

        editor_to_config()
        ' Write order: device settings, device data, then the profile, thermocouple and RTD blocks
        ' with the same &H values as the read. Serial number and final assembly number are written
        ' only after all five succeed.
        ftStatus = Command_SET_HART_DEVICE(dserial, message_data, 1)

        If ftStatus = FT_ERRORS.FT_OK Then
            ftStatus = Command_SET_HART_DATA(dserial, 1)
            If ftStatus = FT_ERRORS.FT_OK Then
                ftStatus = hart_device_block_comms.Command_WRITE_HART_SENSOR_DATA(dserial, HART_PROFILE_CONFIG, 1, &H5500)
                If ftStatus = FT_ERRORS.FT_OK Then

                    ftStatus = hart_device_block_comms.Command_WRITE_HART_SENSOR_DATA(dserial, HART_TC_CONFIG, 1, &H5400)
                    If ftStatus = FT_ERRORS.FT_OK Then
                        ftStatus = hart_device_block_comms.Command_WRITE_HART_SENSOR_DATA(dserial, HART_RTD_CONFIG, 1, &H5300)
                        If ftStatus = FT_ERRORS.FT_OK Then
                            SetSerialNumber_Click(1, Nothing)
                            write_final_assembly_number()
                        Else
                            GoTo L1
                        End If
                    Else
                        GoTo L1
                    End If
                Else
                    GoTo L1
                End If
            Else
                GoTo L1
            End If
        Else
            GoTo L1
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Warning.Visible = False

        ' gridLoad suppresses the success message. The rest of the success path is unchanged.
        If gridLoad = False Then
            MessageBox.Show("Configuration Successfully Sent To Device")
        End If
        Exit Sub

L1:

        MsgBox("error loading data")
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Warning.Visible = True
    End Sub

    Private Sub ToolStripButton1WorkingLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.Click

        If loading = True Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        ' Passes True to the XML loader, where the file load button passes False with the same
        ' model.
        get_hart_xml(True, Customise.VALNOTRA210_MODEL)
        config_to_editor()
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub Timerscan_Disposed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timerscan.Disposed


    End Sub

    ''' <summary>
    ''' One live scan step. It reads history, then the channel process values, and updates the
    ''' display and the Data_ strings. On a failed read it only restores Timer1 and the cursor.
    ''' Timerscan stays enabled, so the next tick tries again, unlike start_scan, which stops it.
    ''' </summary>
    Private Sub Timerscan_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timerscan.Tick

        Timer1.Enabled = False

        Me.Cursor = Cursors.WaitCursor
        On Error GoTo L1
        ButtonReadHistory_Click(1, Nothing)

        Dim ftStatus As FT_ERRORS
        ftStatus = Command_READ_HART_CHANNEL_PROCESS(dserial, MY_HART_PROCESS_DATA, 1)

        If ftStatus <> FT_ERRORS.FT_OK Then
            GoTo L1
        End If

        ' 0 in slot 16 takes the display branch. Any other value clears the readings and shows
        ' "Loop Off".
        If MY_HART_PROCESS_DATA.HART_PROCESS_DATA(16) = 0 Then 'if loop off do not read anything
            clear_process_data()
            ' hart_int(5) selects the precision of the input values. Up to 3 gives three decimals,
            ' so 23.45678 shows as "23.457". Higher values give one decimal, "23.5".
            If hart_int(5) <= 3 Then
                ProfileIn.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "###0.000") & " " & profile_input_Units
                SensorA.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(14), "###0.000") & " " & profile_input_Units
                SensorB.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.000") & " " & profile_input_Units
                Data_1 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "####0.000")
            Else
                ProfileIn.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "###0.0") & " " & profile_input_Units
                SensorA.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(14), "###0.0") & " " & profile_input_Units
                SensorB.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.0") & " " & profile_input_Units
                Data_1 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "####0.0")
            End If
            ' Slot 2 is PV, 3 is percent output, 4 is mA and 5 is ambient temperature. Slots 10 to
            ' 13 are raw readings shown without units. Data_6 to Data_8 are cleared because only
            ' five columns are filled.
            PV_value.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "###0.00") & " " & PV_units
            Data_2 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "####0.00")
            Percent_out_value.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(3), "###0.000") & " %"
            Data_3 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(3), "####0.000")
            mA_value.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(4), "###0.000") & " mA"
            Data_4 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(4), "####0.000")
            ambient_value.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(5), "###0.0") & " °C"
            Data_5 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(5), "####0.0")
            Data_6 = ""
            Data_7 = ""
            Data_8 = ""
            lbl_raw_ohms.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(10), "####0.000")
            lbl_raw_sw.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(11), "####0.000")
            lbl_raw_mV.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(12), "####0.000")
            lbl_raw_TC_mV.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(13), "####0.000")

            ' The multidrop check runs here only when the loop branch was taken. start_scan checks
            ' it in both cases.
            If MY_HART_PROCESS_DATA.HART_PROCESS_DATA(19) > 0.1 Then 'multidrop mode
                lblLoopOff.Text = "Multidrop mode. Loop not enabled."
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

L1:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Starts a logging run. It writes a header row (the True flag) with the column titles, does a
    ''' full device read, takes one process reading, logs it as row EventCount, and then enables
    ''' Timerscan for the ticks that follow.
    ''' </summary>
    Private Sub start_scan()
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo L1
        ButtonReadHistory_Click(1, Nothing)
        Logger.log("Event", "Signal In (SV)", "Process signal (PV)", "% output", "Signal Out", "Tamb °C (TV)", "", "", "", "", "", True, Customise.VALNOTRA210_MODEL, Customise.Supplier_Name)
        ' The full read turns Timer1 back on when it finishes, so polling is already running again
        ' during the process read below.
        ToolStripButtonRead_Click(1, Nothing)

        Dim ftStatus As FT_ERRORS
        ftStatus = Command_READ_HART_CHANNEL_PROCESS(dserial, MY_HART_PROCESS_DATA, 1)

        If ftStatus <> FT_ERRORS.FT_OK Then
            GoTo L1
        End If

        If MY_HART_PROCESS_DATA.HART_PROCESS_DATA(16) = 0 Then 'if loop off do not read anything
            clear_process_data()

            If hart_int(5) <= 3 Then
                ProfileIn.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "###0.000") & " " & profile_input_Units
                SensorA.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(14), "###0.000") & " " & profile_input_Units
                SensorB.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.000") & " " & profile_input_Units
                Data_1 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "####0.000")
            Else
                ProfileIn.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "###0.0") & " " & profile_input_Units
                SensorA.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(14), "###0.0") & " " & profile_input_Units
                SensorB.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.0") & " " & profile_input_Units
                Data_1 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "####0.0")
            End If
            PV_value.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "###0.00") & " " & PV_units
            Data_2 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "####0.00")
            Percent_out_value.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(3), "###0.000") & " %"
            Data_3 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(3), "####0.000")
            mA_value.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(4), "###0.000") & " mA"
            Data_4 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(4), "####0.000")
            ambient_value.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(5), "###0.0") & " °C"
            Data_5 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(5), "####0.0")
            Data_6 = ""
            Data_7 = ""
            Data_8 = ""
            lbl_raw_ohms.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(10), "####0.000")
            lbl_raw_sw.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(11), "####0.000")
            lbl_raw_mV.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(12), "####0.000")
            lbl_raw_TC_mV.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(13), "####0.000")
        Else
            clear_process_data()
            SensorA.Text = "Loop Off"
        End If


        If MY_HART_PROCESS_DATA.HART_PROCESS_DATA(19) > 0.1 Then 'multidrop mode
            lblLoopOff.Text = "Multidrop mode. Loop not enabled."
        Else
            lblLoopOff.Text = ""
        End If
        ' Data_9 and Data_10 are not set in this file and are logged with whatever they hold.
        Logger.log(EventCount, Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, False, Customise.VALNOTRA210_MODEL, Customise.Supplier_Name)
        EventCount = 1 + EventCount
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Timerscan.Enabled = True
        Exit Sub

' A failed first reading stops the scan timer, so no periodic scanning starts.
L1:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Timerscan.Enabled = False
    End Sub

    Private Sub txtOut1ProcessHigh_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        ' The Boolean returned by TrapKey becomes Handled. True suppresses the keystroke, so only
        ' keys TrapKey lets through reach the box. The three handlers below do the same.
        e.Handled = TrapKey(Asc(e.KeyChar))

    End Sub

    Private Sub txtOut1ProcessLow_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        e.Handled = TrapKey(Asc(e.KeyChar))

    End Sub

    Private Sub txtOut1ProcessLow_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub txtOut1ProcessHigh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub ToolStripButtonFileSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.Click

        Me.Cursor = Cursors.WaitCursor
        DataGridChannel.EndEdit()
        ' Clearing the active control removes focus from the edited control, so its leave and
        ' validation events run before editor_to_config reads the editor.
        Me.ActiveControl = Nothing

        editor_to_config()
        ' False selects the file copy, where the working save below passes True.
        Save_Hart_Xml(False, Customise.VALNOTRA210_MODEL)
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub ToolStripButtonFileLoad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileLoad.Click

        If loading = True Then Exit Sub

        Me.Cursor = Cursors.WaitCursor
        get_hart_xml(False, Customise.VALNOTRA210_MODEL)
        config_to_editor()
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub ToolStripButton1WorkingSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.Click

        ' Turns the working-load button red after a working-copy save.
        ToolStripButton1WorkingLoad.ForeColor = Color.Red
        Me.Cursor = Cursors.WaitCursor
        DataGridChannel.EndEdit()
        Me.ActiveControl = Nothing

        editor_to_config()
        Save_Hart_Xml(True, Customise.VALNOTRA210_MODEL)
        Me.Cursor = Cursors.Default


    End Sub

    Private Sub DataGridChannel1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Copies the editor into the config structures whenever the grid loses focus, so they stay
        ' in step with the on-screen values.
        editor_to_config()

    End Sub

    Private Sub UpDownOutLow_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Copies the editor into the config structures when the low output box gains focus. The
        ' high box handler below does the same.
        editor_to_config()

    End Sub

    Private Sub UpDownOutHigh_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        editor_to_config()

    End Sub


End Class
