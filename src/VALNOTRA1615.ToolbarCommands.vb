' Toolbar, timer and file commands for the configuration form, moving a HART device's setup
' between the USB link, the on-screen editor and XML files. A polling timer (Timer1) watches for
' the USB device, shows or hides the read, write and live-data controls, and offers to read a
' newly connected device. Reading fills the shared config structures (message data, profile,
' thermocouple and RTD blocks) through a fixed chain of commands and then calls config_to_editor.
' Writing runs the reverse path: editor_to_config, then the matching write commands. Every long
' USB operation turns Timer1 off first and back on at each exit, so polling never runs in the
' middle of a transfer.
Imports System.IO

Partial Public Class VALNOTRA1615
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads factory defaults into the editor. Slots 0–2 of the range arrays are fixed here; slots
    ''' 3 and 4 come from the thermocouple and RTD XML files. Then the profile config, hart_float
    ''' and hart_int get their defaults and the editor is redrawn from them.
    ''' </summary>
    Sub DefaultToEditor()
        Dim folderstring As String
        Dim sf As New specialfolder
        ' Resume Next lets a missing or unreadable XML file, or any other failing step, fall
        ' through to the next line, so the defaults are still applied and the cursor is reset.
        On Error Resume Next
        folderstring = Nothing

        hart_device_block_comms.loopCurrentTrimPoint.lowerActual = 4
        hart_device_block_comms.loopCurrentTrimPoint.lowerTrim = 4
        hart_device_block_comms.loopCurrentTrimPoint.upperActual = 20
        hart_device_block_comms.loopCurrentTrimPoint.upperTrim = 20
        hart_device_block_comms.loopCurrentTrim.m = 1
        hart_device_block_comms.loopCurrentTrim.n = 0

        ' Units, input limits and process limits share an index: 0 ohms, 1 percent, 2 mV, 3
        ' thermocouple, 4 RTD. min_process and max_process get no slot 3 or 4 here; the XML loads
        ' below fill those.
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

        'set up thermocouples
        folderstring = (sf.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & _
             "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_K_C.xml")
        input_xml.get_hart_tc_xml(folderstring)
        ' input 
        Globals.HART_TC_CONFIG.units = "Deg C"
        ' Units and the first config byte are forced after the load, so they hold these values
        ' whatever the file contained.
        Globals.HART_TC_CONFIG.config_input_byte(0) = 1

        ' Floats 0–3 of the sensor config go, in order, to input minimum, input maximum, process
        ' minimum and process maximum. The RTD block below uses the same layout for slot 4.
        in_min(3) = Globals.HART_TC_CONFIG.config_input_float(0)
        in_max(3) = Globals.HART_TC_CONFIG.config_input_float(1)
        min_process(3) = Globals.HART_TC_CONFIG.config_input_float(2)
        max_process(3) = Globals.HART_TC_CONFIG.config_input_float(3)


        'set up pt100 
        folderstring = (sf.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & _
             "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\PT100_3851_C.xml")
        input_xml.get_hart_rtd_xml(folderstring)
        ' input 
        Globals.HART_RTD_CONFIG.units = "Deg C"
        Globals.HART_RTD_CONFIG.config_input_byte(0) = 1

        in_min(4) = Globals.HART_RTD_CONFIG.config_input_float(0)
        in_max(4) = Globals.HART_RTD_CONFIG.config_input_float(1)
        min_process(4) = Globals.HART_RTD_CONFIG.config_input_float(2)
        max_process(4) = Globals.HART_RTD_CONFIG.config_input_float(3)

        ' Profile defaults: indexes 0–3 and 4–7 get paired values, every index from 8 to 43 is
        ' cleared, and the range floats are set to -210 and 860 Deg C.
        With Globals.HART_PROFILE_CONFIG
            .fp(0) = -210
            .fp(1) = -210
            .fp(2) = 0
            .fp(3) = 0
            .fp(0 + 4) = 100
            .fp(1 + 4) = 100
            .fp(2 + 4) = 860
            .fp(3 + 4) = 860
            For hart_count As Integer = 8 To 43
                .fp(hart_count) = 0.0
            Next
            .units = "Deg C"
            .config_input_float(0) = -210
            .config_input_float(1) = 860
            .config_input_float(2) = -210
            .config_input_float(3) = 860
            .config_input_byte(0) = 1
            .config_input_byte(1) = 0
            .config_input_byte(2) = 4
            .config_input_byte(3) = 0

        End With
        Me.Cursor = Cursors.Default

            ' hart_int(5) is set to 4 here. Timerscan_Tick and start_scan test hart_int(5) <= 3 to
            ' choose the display precision, so with these defaults live readings show one decimal
            ' place.
            hart_float(0) = 0.2
            hart_float(1) = 0
            hart_float(2) = 0
            hart_float(3) = 12000
            hart_float(4) = 12000
            hart_float(5) = 20
            hart_float(6) = 3.5
            hart_float(7) = 23
            hart_float(8) = 12
            hart_float(9) = 23
            hart_float(10) = 0
            hart_float(11) = 100
            hart_float(12) = 0
            hart_int(0) = 0
            hart_int(1) = 0
            hart_int(2) = 0
            hart_int(5) = 4
            hart_int(4) = 0
            hart_int(9) = 1
            hart_int(10) = 1

            PanelScaling.Visible = False
            PanelSegments.Visible = False
            DataGridChannel.Visible = False
            ' loading is True only while ScaleOff is checked. Code that tests loading, as the load
            ' handlers in this file do, sees the form as busy during that change.
            loading = True

            ScaleOff.Checked = True
            loading = False
            update_for_PV_signal_change()
            calculate_lin_profile()
            lblPV_Out_Range_Units.Text = "Deg C"
            Draw_X_Y_Grid_1()
        ' calculate_lin_profile and config_to_editor run again here only if loading is still False
        ' at this point, which refreshes the editor from the config just built.
        If loading = False Then
            calculate_lin_profile()
            config_to_editor()
        End If

    End Sub


    ''' <summary>
    ''' Polling tick that keeps the toolbar in step with whether the USB device is present. Tick
    ''' handling pauses while the body runs and resumes at the end, so a slow read started from here
    ''' cannot be re-entered by the next tick.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        Dim answer As String
        Dim my_byte As Byte

        Timer1.Enabled = False ' de_bounce timer bug fix
        my_byte = IsDeviceConnected("USB_DIN_TX")
        ' A result of 0 from IsDeviceConnected is taken as "present". dserial then names the
        ' device, and every later Command_ call in this form uses it.
        If my_byte = 0 Then
            dserial = "USB_DIN_TX"
            ToolStripButtonWrite.Enabled = True
            ToolStripButtonWrite.Visible = True
            ToolStripButtonRead.Enabled = True
            ToolStripButtonRead.Visible = True
            ReadLiveData.Enabled = True
            ReadLiveData.Visible = True
            ToolStripSeparator1.Visible = True
            ToolStripSeparator2.Visible = True
            Panel_USB_Connected_Data.Visible = True
            ' connection is False only on the first tick after the device appears, so the prompt
            ' is shown once per connection. Both branches set connection to True, and only the
            ' absent branch clears it.
            If connection = False Then
                answer = MsgBox("New device connected, read device ?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Device Connected")
                If answer = vbNo Then
                    Warning.Visible = True
                Else

                    Me.Cursor = Cursors.WaitCursor
                    ' Answering Yes runs the whole read handler twice in a row. Each run toggles
                    ' Timer1 itself, and this handler re-enables it again at the end.
                    ToolStripButtonRead_Click(ToolStripButtonWrite, System.EventArgs.Empty)
                    ToolStripButtonRead_Click(ToolStripButtonWrite, System.EventArgs.Empty)
                    Me.Cursor = Cursors.Default
                End If
                connection = True
            Else
                connection = True
            End If

            ' While the calibration panel is visible, only the 3-wire option can be chosen.
            ' Otherwise all three wiring options are open.
            If PanelCal.Visible Then
                RadioButton2Wire.Enabled = False
                RadioButton3Wire.Enabled = True
                RadioButton4Wire.Enabled = False
            Else
                RadioButton2Wire.Enabled = True
                RadioButton3Wire.Enabled = True
                RadioButton4Wire.Enabled = True
            End If


        Else
            ' Device absent: dserial becomes a marker value, write and read are greyed out, live
            ' data is hidden, connection is cleared so the next detection prompts again, and the
            ' port is closed.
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
            Close_Port()
        End If

        Timer1.Enabled = True

    End Sub


    ''' <summary>
    ''' Reads the full device configuration in a fixed order: device, info, time/date, the profile,
    ''' thermocouple and RTD sensor blocks, write data, then history. It pushes the result into the
    ''' editor and takes one live reading. The first failing step jumps to READ_ERROR, which stops
    ''' the refresh timer and reports the error. The config stays partly filled in that case.
    ''' </summary>
    Private Sub ToolStripButtonRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.Click
        Dim error_return As FT_ERRORS
        Dim end_read As Boolean    'used as a quit message to allow to program to carry on working if there is a programming error

        Timer1.Enabled = False ' de_bounce timer bug fix

        ' Moving focus to the tag box and refreshing lets the form finish any pending edit and
        ' repaint before the blocking USB calls begin.
        TextboxTag.Focus()
        Me.Refresh()

        Me.Cursor = Cursors.WaitCursor

        On Error GoTo READ_ERROR

        ' Old process values and the form are cleared first, so no stale data from a previous
        ' device is left showing if the read stops part way.
        clear_process_data()

        If end_read Then GoTo READ_ERROR 'abort
        reset_form()
        Me.Refresh()

        error_return = Command_READ_HART_DEVICE(dserial, message_data, 1)
        If ftStatus <> FT_ERRORS.FT_OK Then GoTo READ_ERROR
        error_return = Command_READ_HART_INFO(dserial, message_data, 1)
        If ftStatus <> FT_ERRORS.FT_OK Then GoTo READ_ERROR

        error_return = Command_READ_HART_TIME_DATE(dserial, time_data, 1)
        If ftStatus <> FT_ERRORS.FT_OK Then GoTo READ_ERROR

        ' Each sensor block is read from its own address constant. The write handler uses the same
        ' three constants, so a block read from one address is written back to that same address.
        error_return = Command_HART_SENSOR_DATA(dserial, Globals.HART_PROFILE_CONFIG, 1, &H5500)
        'This reads setup data of the fixed sensor. (Profile sensors)
        If ftStatus <> FT_ERRORS.FT_OK Then GoTo READ_ERROR

        error_return = Command_HART_SENSOR_DATA(dserial, Globals.HART_TC_CONFIG, 1, &H5400)
        'This reads setup data of the 1st thermocouple sensor.
        If ftStatus <> FT_ERRORS.FT_OK Then GoTo READ_ERROR

        error_return = Command_HART_SENSOR_DATA(dserial, Globals.HART_RTD_CONFIG, 1, &H5300)
        'This reads setup data of the 1st RTD sensor.
        If ftStatus <> FT_ERRORS.FT_OK Then GoTo READ_ERROR

        error_return = Command_READ_HART_DATA(dserial, 1)
        'This reads "write data" of the device.
        If ftStatus <> FT_ERRORS.FT_OK Then GoTo READ_ERROR

        error_return = Command_READ_HART_HISTORY(dserial, 1)
        'This reads history records of the device.
        If ftStatus <> FT_ERRORS.FT_OK Then GoTo READ_ERROR

        config_to_editor()

        ' Live data is read only after config_to_editor, so the live display uses the settings
        ' just loaded.
        ReadLiveData_Click(1, Nothing)

        ' The NAMUR 43 option is shown only when the slave reports a software revision of 3 or
        ' higher.
        If hpsSlaveInfo.RevisionInfo.SoftwareRevisionLevel >= 3 Then
            CheckBoxNamur43.Visible = True
        Else
            CheckBoxNamur43.Visible = False
        End If


        Warning.Visible = False
        Me.Cursor = Cursors.Default

        Timer1.Enabled = True ' de_bounce timer bug fix

        Exit Sub

READ_ERROR:

        ReadRefreshTimer.Enabled = False
        CheckTimerState()

        MsgBox("error reading data")

        Timer1.Enabled = True ' de_bounce timer bug fix
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Sends the editor's settings to the device. It copies the editor into the config structures
    ''' first, then writes the device, the write data, and the profile, thermocouple and RTD blocks
    ''' in that order. After those come the serial number and the final assembly number. The first
    ''' command not returning FT_OK jumps to WRITE_ERROR, and the commands before it have already
    ''' been sent.
    ''' </summary>
    Private Sub ToolStripButtonWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.Click

        Dim WRITE_STATUS As FT_ERRORS     'check ok to write the device

        Timer1.Enabled = False ' de_bounce timer bug fix

        TextboxTag.Focus()
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor

        On Error GoTo WRITE_ERROR

        clear_process_data()
        DataGridChannel.EndEdit() 'important to be before first config_to_editor

        ' editor_to_config must run after EndEdit and before any write, because the Command_ calls
        ' send the config structures and not the controls.
        editor_to_config()

        WRITE_STATUS = Command_SET_HART_DEVICE(dserial, message_data, 1)
        If WRITE_STATUS <> FT_ERRORS.FT_OK Then GoTo WRITE_ERROR
        WRITE_STATUS = Command_SET_HART_DATA(dserial, 1)
        If WRITE_STATUS <> FT_ERRORS.FT_OK Then GoTo WRITE_ERROR
        WRITE_STATUS = Command_WRITE_HART_SENSOR_DATA(dserial, Globals.HART_PROFILE_CONFIG, 1, &H5500)
        If WRITE_STATUS <> FT_ERRORS.FT_OK Then GoTo WRITE_ERROR


        WRITE_STATUS = Command_WRITE_HART_SENSOR_DATA(dserial, Globals.HART_TC_CONFIG, 1, &H5400)
        If WRITE_STATUS <> FT_ERRORS.FT_OK Then GoTo WRITE_ERROR

        WRITE_STATUS = Command_WRITE_HART_SENSOR_DATA(dserial, Globals.HART_RTD_CONFIG, 1, &H5300)
        If WRITE_STATUS <> FT_ERRORS.FT_OK Then GoTo WRITE_ERROR

        ' The serial number and final assembly number are written only after all five protocol
        ' writes return FT_OK.
        SetSerialNumber_Click(1, Nothing)

        write_final_assembly_number()

        Timer1.Enabled = True ' de_bounce timer bug fix
        Me.Cursor = Cursors.Default
        Warning.Visible = False
        MessageBox.Show("Configuration Successfully Sent To Device")

        Exit Sub

WRITE_ERROR:

        MsgBox("error loading data")

        Me.Cursor = Cursors.Default
        Timer1.Enabled = True ' de_bounce timer bug fix
        Me.Cursor = Cursors.Default
        ' Warning stays visible after a failed write, showing the user that the device may not
        ' match the editor.
        Warning.Visible = True



    End Sub

    ''' <summary>
    ''' Loads the working-protocol XML (flag True) into the config, then shows it in the editor.
    ''' Nothing happens while loading is True.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.Click

        If loading = False Then

            Me.Cursor = Cursors.WaitCursor

            XML_file_Handler.get_hart_xml(True, Customise.VALNOTRA1615_MODEL)
            config_to_editor()

            Me.Cursor = Cursors.Default

        End If

    End Sub

    Private Sub Timerscan_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timerscan.Disposed

    End Sub
    ''' <summary>
    ''' Repeating live-data poll. Each tick reloads history, reads the channel process data and
    ''' formats it into the display labels and the Data_1 to Data_5 strings. A failed read just
    ''' resets the cursor and Timer1 and leaves the labels as they were.
    ''' </summary>
    Private Sub Timerscan_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timerscan.Tick

        Dim error_return As FT_ERRORS

        Timer1.Enabled = False ' de_bounce timer bug fix
        Me.Cursor = Cursors.WaitCursor

        On Error GoTo reading_error

        ButtonReadHistory_Click(1, Nothing)

        error_return = Command_READ_HART_CHANNEL_PROCESS(dserial, MY_HART_PROCESS_DATA, 1)
        If error_return <> FT_ERRORS.FT_OK Then GoTo reading_error

        ' Process value 16 must be 0 for readings to be shown. Any other value clears the display
        ' and shows "Loop Off".
        If MY_HART_PROCESS_DATA.HART_PROCESS_DATA(16) = 0 Then
            clear_process_data()

            ' With hart_int(5) at 3 or less, input values get three decimals, for example 12.3456
            ' becomes "12.346". Above 3 they get one decimal, so 25.04 becomes "25.0".
            If hart_int(5) <= 3 Then
                ProfileIn.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "###0.000") & " " & profile_input_Units
                SensorA.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(14), "###0.000") & " " & profile_input_Units
                SensorB.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.000") & " " & profile_input_Units
                ' The Data_ strings keep the numbers without units so that start_scan can pass
                ' them straight to the logger.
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

            ' Process value 19 above 0.1 means the loop current is off in multidrop mode. The
            ' threshold avoids reacting to small non-zero readings.
            If MY_HART_PROCESS_DATA.HART_PROCESS_DATA(19) > 0.1 Then

                lblLoopOff.Text = "Multidrop mode. Loop not enabled."
            Else
                lblLoopOff.Text = ""

            End If
        Else
            clear_process_data()
            SensorA.Text = "Loop Off"
        End If
        Timer1.Enabled = True ' de_bounce timer bug fix
        Me.Cursor = Cursors.Default

        Exit Sub

reading_error:

        Timer1.Enabled = True ' de_bounce timer bug fix
        Me.Cursor = Cursors.Default


    End Sub

    ''' <summary>
    ''' Starts a logged scan. It writes a header row (the True flag), reads the full configuration
    ''' and one set of process data, then logs one data row numbered by EventCount. After that it
    ''' enables Timerscan for the repeated readings. On a read failure Timerscan is switched off, so
    ''' no polling begins.
    ''' </summary>
    Private Sub start_scan()

        Dim error_return As FT_ERRORS

        Timer1.Enabled = False ' de_bounce timer bug fix

        Me.Cursor = Cursors.WaitCursor
        On Error GoTo reading_error


        ButtonReadHistory_Click(1, Nothing) 'Needed to reload Events information
        Logger.log("Event", "Signal In (SV)", "Process signal (PV)", "% output", "Signal Out", "Tamb °C (TV)", "", "", "", "", "", True, Customise.VALNOTRA1615_MODEL, Customise.Supplier_Name)

        ' A full configuration read comes before the first sample, so units and precision match
        ' the connected device.
        ToolStripButtonRead_Click(1, Nothing)

        error_return = Command_READ_HART_CHANNEL_PROCESS(dserial, MY_HART_PROCESS_DATA, 1)
        If error_return <> FT_ERRORS.FT_OK Then GoTo reading_error

        If MY_HART_PROCESS_DATA.HART_PROCESS_DATA(16) = 0 Then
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

        ' Unlike in Timerscan_Tick, the multidrop message here is updated even when the loop-off
        ' branch was taken.
        If MY_HART_PROCESS_DATA.HART_PROCESS_DATA(19) > 0.1 Then

            lblLoopOff.Text = "Multidrop mode. Loop not enabled."
        Else
            lblLoopOff.Text = ""
        End If

        Logger.log(EventCount, Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, False, Customise.VALNOTRA1615_MODEL, Customise.Supplier_Name)

        ' EventCount goes up only after a row is logged successfully, so row numbers have no gaps
        ' from failed reads.
        EventCount += 1
        Timer1.Enabled = True ' de_bounce timer bug fix
        Me.Cursor = Cursors.Default

        Timerscan.Enabled = True 'enable next readings


        Exit Sub

reading_error:
        Timer1.Enabled = True ' de_bounce timer bug fix
        Me.Cursor = Cursors.Default
        Timerscan.Enabled = False

    End Sub

    Private Sub txtOut1ProcessHigh_KeyPress1(ByVal sender As System.Object, _
          ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' TrapKey decides from the character code whether the key is blocked. Setting Handled to
        ' True stops the character from reaching the text box.
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub txtOut1ProcessLow_KeyPress1(ByVal sender As System.Object, _
          ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub txtOut1ProcessLow_KeyPress(ByVal sender As System.Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub txtOut1ProcessHigh_KeyPress(ByVal sender As System.Object, _
            ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub


    'Save a file containing HART parameters and data
    Private Sub ToolStripButtonFileSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.Click

        ' Saves the current editor contents as a normal parameter file (flag False).
        Me.Cursor = Cursors.WaitCursor
        DataGridChannel.EndEdit() 'important to be before first config_to_editor
        ' Clearing ActiveControl takes focus away from the control being edited, so its value is
        ' committed before editor_to_config copies the editor into the config.
        Me.ActiveControl = Nothing                                                              'bug fix to transfer last data entered before xml save
        editor_to_config()

        XML_file_Handler.Save_Hart_Xml(False, Customise.VALNOTRA1615_MODEL)

        Me.Cursor = Cursors.Default

    End Sub


    'Open a file containing HART parameters and data
    Private Sub ToolStripButtonFileLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileLoad.Click

        If loading = False Then

            Me.Cursor = Cursors.WaitCursor
            XML_file_Handler.get_hart_xml(False, Customise.VALNOTRA1615_MODEL)
            config_to_editor()

            Me.Cursor = Cursors.Default

        End If

    End Sub

    'save load file for working protocol
    Private Sub ToolStripButton1WorkingSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.Click

        ' The red colour on the working-load button marks that a working file has been saved and
        ' can now be loaded.
        ToolStripButton1WorkingLoad.ForeColor = Color.Red 'activates open button
        Me.Cursor = Cursors.WaitCursor
        DataGridChannel.EndEdit() 'important to be before first config_to_editor
        Me.ActiveControl = Nothing
        editor_to_config()
        ' The True flag sends the save to the working-protocol file that
        ' ToolStripButton1WorkingLoad_Click reads.
        XML_file_Handler.Save_Hart_Xml(True, Customise.VALNOTRA1615_MODEL)

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Keeps the config structures in step with the grid when focus leaves it, so later writes and
    ''' saves see the latest cell values.
    ''' </summary>
    Private Sub DataGridChannel1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        editor_to_config()
    End Sub

    ''' <summary>
    ''' Copying the editor into the config when an output limit gets focus makes sure that control
    ''' starts from the current config state.
    ''' </summary>
    Private Sub UpDownOutLow_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        editor_to_config()
    End Sub

    Private Sub UpDownOutHigh_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        editor_to_config()
    End Sub

End Class
