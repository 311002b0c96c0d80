' Runs the main form of a pressure display configurator: it sets up the editor on load, polls for
' the USB device on a timer, and moves configuration, correction, process readings and clock data
' between the device, the editor controls and XML working files. Timer1 is the pacemaker, and
' every long operation turns it off and back on so that polling does not run in the middle of a
' transfer. The shared flags `connection` and `dserial` carry the link state between ticks and
' button handlers. A device round trip always goes through the shared manifest, config and process
' structures before the editor or labels are filled.
Option Explicit On
Imports System.Threading
Imports SysaRex.USB_FTDI
Imports SysaRex.d2xx


Partial Public Class DM670PM
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Sets every control to a known starting state, clears the shared manifest and calibration
    ''' structures, and then starts polling. Control defaults are set while `loading` is True. The
    ''' flag is cleared before DefaultToEditor, the grid drawing and the messaging setup, so those
    ''' run with `loading` False.
    ''' </summary>
    Private Sub DM670PM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If HELP_ON = True Then Help.Visible = True Else Help.Visible = False

        If CALIBRATION_ON = False Then Calibration.Visible = False Else Calibration.Visible = True

        ' EvaluationMode runs here and again whenever the poll finds no device, so the form opens
        ' in the same state as a disconnected one.
        EvaluationMode()
        PanelCal.Visible = False
        Me.Text = "" & DM670PM_MODEL & " " & DM670PM_TITLE
        Dim MyToolTip As New System.Windows.Forms.ToolTip
        MyToolTip.SetToolTip(CalSample, " Select cell in left column and press the Active Sample button to apply calibration.")

        loading = True


        TextBoxLatitude.Text = "0.0"
        TextBoxLongitude.Text = "0.0"

        Panel_area.Visible = False
        panelUserSetScale.Visible = False

        ' turn on user range as standard
        PanelstdDisplayRange.Visible = True
        ' Index 1 is paired with the literal "bar" in the three unit fields below. If the item
        ' order in cboSelectUnits changes, these lines must change with it.
        cboSelectUnits.SelectedIndex = 1

        PV_units.Text = "bar"
        pressure_units_string = "bar"
        stdPressure_units.Text = "bar"


        PanelCorrect.Visible = False
        UserCorrection.Checked = False

        Me.Cursor = System.Windows.Forms.Cursors.Default
        ' Starts the connection poll. Read and Write stay disabled here and are not re-enabled
        ' anywhere in this file.
        Timer1.Enabled = True
        ToolStripButtonWrite.Enabled = False
        ToolStripButtonWrite.Visible = True
        ToolStripButtonRead.Enabled = False
        ToolStripButtonRead.Visible = True

        ToolStripSeparator1.Visible = False
        ToolStripSeparator2.Visible = False

        READPROCESS.Enabled = False
        READPROCESS.Visible = False
        Panel3.Visible = False

        AdvancedModeCheckBox.Checked = False
        ActiveSamplePanel.Visible = False

        ToolStripWarning.Visible = False

        SetPoint_A.Visible = True
        HighBandA.Visible = False
        LowBandA.Visible = False

        lblHighBandA.Text = ""
        lblSetpointA.Text = "Set Point :"

        PanelArelay.Visible = False

        'Relay switch config
        ComboBoxrelaymessage_off_A.SelectedIndex = 1
        ComboBoxrelaymessage_on_A.SelectedIndex = 0
        ComboBoxrelaymessage_off_B.SelectedIndex = 1
        ComboBoxrelaymessage_on_B.SelectedIndex = 0
        ' new alarm config options
        cboRelayA_Action.SelectedIndex = 0
        cboRelayB_Action.SelectedIndex = 0

        SetX_Y.Checked = False
        PanelSignalSet.Visible = True


        cboDecimalPlaces.SelectedIndex = 0
        ComboBoxNullDigits.SelectedIndex = 0

        ToolStripWarning.Visible = False


        ' initial the log to zero
        log_year(3700) = 0
        log_Pressure(3700) = 0
        log_Temperature(3700) = 0
        log_Seconds(3700) = 0
        log_day(3700) = 0
        log_month(3700) = 0
        log_minutes(3700) = 0
        log_hours(3700) = 0
        log_alarm_flag(3700) = 0

        ' Every manifest field is zeroed or set to Nothing, so nothing left over from an earlier
        ' session shows up before the first device read.
        smart_display_tag_manifest.ID = 0
        smart_display_tag_manifest.Tag_No = Nothing
        smart_display_tag_manifest.web_address = Nothing
        smart_display_tag_manifest.log_pointer = 0
        smart_display_tag_manifest.Log_Rate = 0
        smart_display_tag_manifest.Log_Type = 0
        smart_display_tag_manifest.model = 0
        smart_display_tag_manifest.sensor = 0
        smart_display_tag_manifest.battery = 0
        smart_display_tag_manifest.delayed_start = 0
        smart_display_tag_manifest.delayed_start_state = 0
        smart_display_tag_manifest.log_full = 0
        smart_display_tag_manifest.Log_rollover = 0
        smart_display_tag_manifest.file_No_Logs = 0
        smart_display_tag_manifest.Max_Logs = 0
        smart_display_tag_manifest.latitude = 0
        smart_display_tag_manifest.longitude = 0
        smart_display_tag_manifest.low_PV_range = 0
        smart_display_tag_manifest.high_PV_range = 0
        smart_display_tag_manifest.min_PV_range = 0
        smart_display_tag_manifest.max_PV_range = 0
        smart_display_tag_manifest.float_1 = 0
        smart_display_tag_manifest.PV = 0
        smart_display_tag_manifest.no_logs = 0
        smart_display_tag_manifest.spare_int = 0
        smart_display_tag_manifest.password_byte_0 = 0
        smart_display_tag_manifest.password_byte_1 = 0
        smart_display_tag_manifest.password_byte_2 = 0
        smart_display_tag_manifest.password_byte_3 = 0
        smart_display_tag_manifest.start_time = Nothing
        smart_display_tag_manifest.log_time_now = Nothing
        smart_display_tag_manifest.stop_time = Nothing
        smart_display_tag_manifest.min_log_time = Nothing
        smart_display_tag_manifest.max_log_time = Nothing

        DM600_CAL.out_cal(0) = 0
        DM600_CAL.out_cal(1) = 0
        DM600_CAL.out_cal(2) = 0
        DM600_CAL.out_cal(3) = 0
        DM600_CAL.out_cal(4) = 0
        DM600_CAL.out_cal(5) = 0
        DM600_CAL.out_cal(6) = 0
        DM600_CAL.out_cal(7) = 0

        DM600_CAL.in_cal(0) = 0
        DM600_CAL.in_cal(1) = 0
        DM600_CAL.in_cal(2) = 0
        DM600_CAL.in_cal(3) = 0
        DM600_CAL.in_cal(4) = 0
        DM600_CAL.in_cal(5) = 0
        DM600_CAL.in_cal(6) = 0
        DM600_CAL.in_cal(7) = 0

        DM600_config.int(7) = 0

        CheckForAdvanced()

        DisplayVariables.SelectedIndex = 0
        loading = False
        DefaultToEditor()
        Draw_X_Y_Grid_Sections()

        SetAdvancedMessaging()


        ' decode device info
        decode_TX_Model()

    End Sub
    ''' <summary>
    ''' Shows the two process values with three decimals. For example, 12.3456 is shown as "12.346".
    ''' </summary>
    Private Sub ProcessToEditor()

        PressureCount.Text = Format(VALNOTRA1700_PROCESS.elec_value, "0.000")
        Pressure.Text = Format(VALNOTRA1700_PROCESS.process_variable, "0.000")

    End Sub
    ''' <summary>
    ''' Polls once for the device named "PRESS_IND2". The first tick that finds it downloads the
    ''' configuration and shows the process controls. Later ticks only keep `connection` True. A
    ''' tick that does not find it resets the link and blanks the display, so the next detection
    ''' downloads again.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' The timer is off for the whole tick, including the download, the 200 ms sleep and any
        ' message box. This stops another tick from queuing up and re-running the connection logic
        ' part way through.
        Timer1.Enabled = False

        'os/usb/serial port must be present

        If IsDeviceConnected("PRESS_IND2") = FT_ERRORS.FT_OK Then

            ' Every device command in this form uses `dserial`, so it must be set before the
            ' download below.
            dserial = "PRESS_IND2"

            ' Only a change from disconnected to connected triggers the download. This stops the
            ' configuration from being re-read every tick.
            If connection = False Then

                ToolStripButtonDownloadConfig.Visible = True
                ToolStripButtonDownloadConfig_Click(ToolStripButtonDownloadConfig, System.EventArgs.Empty)

                READPROCESS.Enabled = True
                READPROCESS.Visible = True
                Panel3.Visible = True

                ToolStripSeparator1.Visible = True
                ToolStripSeparator2.Visible = True
                Thread.Sleep(200)

                connection = True

            Else
                connection = True
            End If

        Else

            ' Clearing `connection` is what makes the next successful detection run the download
            ' branch again.
            connection = False

            ToolStripWarning.Visible = True
            ToolStripWarning.Text = "NO DEVICE CONNECTED"

            dserial = "NO_DEVICE"
            ' clear_process_data already blanks Pressure, Temperature, Display_PV and the relays.
            ' The assignments at the end of this branch repeat that after EvaluationMode and
            ' Close_Port.
            clear_process_data()

            ToolStripWarning.Visible = True

            ToolStripButtonWrite.Enabled = False
            ToolStripButtonWrite.Visible = True
            ToolStripButtonRead.Enabled = False
            ToolStripButtonRead.Visible = True

            READPROCESS.Enabled = False
            READPROCESS.Visible = False

            ToolStripSeparator1.Visible = False
            ToolStripSeparator2.Visible = False
            Panel3.Visible = False

            ToolStripButtonDownloadConfig.Visible = False
            EvaluationMode()
            Close_Port()

            Pressure.Text = ""
            Temperature.Text = ""
            Display_PV.Text = ""
            RelayA.Text = ""
            RelayB.Text = ""

        End If
        Timer1.Enabled = True
    End Sub
    ''' <summary>
    ''' Uploads the display configuration and then the correction table. It fills the editor only
    ''' when both reads return FT_OK. If the first read fails, the second is not tried.
    ''' </summary>
    Private Sub ToolStripButtonRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.Click
        Me.Cursor = Cursors.WaitCursor

        TabControl1.Focus()
        Timer1.Enabled = False

        If Smart_Display_comms.Command_READ_SMART_DISPLAY_CONFIG(dserial, 0) <> FT_ERRORS.FT_OK Then
            MsgBox("UpLoad did not work, check device is connected")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
        Else
            ' The correction read runs only after the config read has succeeded. Either failure
            ' gives the same message and leaves the editor untouched.
            If Smart_Display_comms.Command_READ_DM6x0PM_DISPLAY_CORRECTION(dserial, 0, &H1900) <> FT_ERRORS.FT_OK Then
                MsgBox("UpLoad did not work, check device is connected")
                Timer1.Enabled = True
                Me.Cursor = Cursors.Default
            Else
                write_DM670PM_config_to_editor()
                CheckForAdvanced()
                ' ReadSetup_Click is passed 1 as sender and Nothing as its event arguments.
                ReadSetup_Click(1, Nothing)
                Timer1.Enabled = True
                Me.Cursor = Cursors.Default
                ToolStripWarning.Visible = False

            End If

        End If

    End Sub
    ''' <summary>
    ''' Copies the editor into the shared config and sends it. Both helpers report failure by
    ''' returning True, which is why the success path sits in the Else branches. Any runtime error
    ''' also lands at write_error.
    ''' </summary>
    Private Sub ToolStripButtonWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.Click

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        TabControl1.Focus()
        Me.Refresh()

        On Error GoTo write_error
        ' Old readings are blanked before the write, so nothing on screen can be taken for a value
        ' from the new configuration.
        clear_process_data()
        If write_editor_into_DM670PM_config() = True Then
        Else
            ' config_to_device returns True only on failure. It has already shown its own message
            ' and closed the port before the jump here adds "error loading data".
            If config_to_device() = True Then GoTo write_error
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            ToolStripWarning.Visible = False

            MessageBox.Show("Configuration Successfully Sent To Device")

            Exit Sub
        End If

write_error:
        MsgBox("error loading data")
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        ' The warning stays visible after a failed write, which marks the editor as not matching
        ' the device.
        ToolStripWarning.Visible = True

        Me.Cursor = Cursors.Default


    End Sub
    ''' <summary>
    ''' Reads the log manifest and then the live process block, and formats each process slot into
    ''' its label. DATA(0) and DATA(4) are counts, DATA(1) to DATA(3), DATA(5) and DATA(10) are
    ''' values, and DATA(6) and DATA(7) are relay states.
    ''' </summary>
    Private Sub READPROCESS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.Click

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo READ_PROCESS_ERROR

        Me.Cursor = Cursors.WaitCursor

        ' The manifest read comes first, and its failure abandons the whole update. Display_PV
        ' later appends smart_display_tag_manifest.log_unit_string.
        If Smart_Display_comms.Command_READ_DM600_LOG_MANIFEST(dserial, 1) <> FT_ERRORS.FT_OK Then GoTo READ_PROCESS_ERROR

        If Smart_Display_comms.Command_READ_SMART_DISPLAY_PROCESS(dserial, 0) = FT_ERRORS.FT_OK Then

            PressureCount.Text = Format(DM600_PROCESS_DATA.DATA(0), "###0.0")
            ' The raw and corrected pressure labels always say "bar", while AvgPressure uses
            ' pressure_units_string.
            RawPressure.Text = Format(DM600_PROCESS_DATA.DATA(1), "###0.000") & " bar   "
            Pressure.Text = Format(DM600_PROCESS_DATA.DATA(2), "###0.000") & " bar   "


            If temperature_units = 0 Then
                Temperature.Text = Format(DM600_PROCESS_DATA.DATA(5), "###0.0") & " " & "Deg C   "
            Else
                ' Converts Celsius to Fahrenheit as 32 + C × 1.8. For example, 25.0 gives 77.0 Deg
                ' F. Any nonzero temperature_units selects Fahrenheit.
                Temperature.Text = Format(32 + (DM600_PROCESS_DATA.DATA(5) * 1.8), "###0.0") & " " & "Deg F"
            End If

            temperature_count.Text = Format(DM600_PROCESS_DATA.DATA(4), "###0.0")

            '*****************************************************************************
            ' this should give a better resolution for LPO values
            ' The 5 digit was to allow for TRAK on mbar probe using bar units.
            '*****************************************************************************

            If DM600_config.int(10) = 5 Then
                Display_PV.Text = Format(DM600_PROCESS_DATA.DATA(3), "###0.00000") & " " & smart_display_tag_manifest.log_unit_string.TrimEnd
                AvgPressure.Text = Format(DM600_PROCESS_DATA.DATA(10), "###0.00000") & " " & pressure_units_string
            ElseIf DM600_config.int(10) = 4 Then
                Display_PV.Text = Format(DM600_PROCESS_DATA.DATA(3), "###0.0000") & " " & smart_display_tag_manifest.log_unit_string.TrimEnd
                AvgPressure.Text = Format(DM600_PROCESS_DATA.DATA(10), "###0.0000") & " " & pressure_units_string
            ElseIf DM600_config.int(10) = 3 Then
                Display_PV.Text = Format(DM600_PROCESS_DATA.DATA(3), "###0.000") & " " & smart_display_tag_manifest.log_unit_string.TrimEnd
                AvgPressure.Text = Format(DM600_PROCESS_DATA.DATA(10), "###0.000") & " " & pressure_units_string
            ElseIf DM600_config.int(10) = 2 Then
                Display_PV.Text = Format(DM600_PROCESS_DATA.DATA(3), "###0.00") & " " & smart_display_tag_manifest.log_unit_string.TrimEnd
                AvgPressure.Text = Format(DM600_PROCESS_DATA.DATA(10), "###0.00") & " " & pressure_units_string
            Else
                Display_PV.Text = Format(DM600_PROCESS_DATA.DATA(3), "###0.0") & " " & smart_display_tag_manifest.log_unit_string.TrimEnd
                AvgPressure.Text = Format(DM600_PROCESS_DATA.DATA(10), "###0.0") & " " & pressure_units_string
            End If


            ' Zero means Off, and any other value means On.
            If DM600_PROCESS_DATA.DATA(6) = 0 Then
                RelayA.Text = "Off"
            Else
                RelayA.Text = "On"
            End If


            If DM600_PROCESS_DATA.DATA(7) = 0 Then
                RelayB.Text = "Off"
            Else
                RelayB.Text = "On"
            End If

            ' read_clock turns Timer1 back on when it finishes, whether it succeeds or fails, so
            ' polling resumes from that point on.
            read_clock()
        End If

        Me.Cursor = Cursors.Default

        Timer1.Enabled = True

        Me.Cursor = Cursors.Default
        Exit Sub
' A failed process read leaves the fields as they were. A failed manifest read or a runtime error jumps here.
READ_PROCESS_ERROR:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Writes the configuration, then the correction table, then clears the stored max/min values,
    ''' stopping at the first command that does not return FT_OK. It returns False only when all
    ''' three succeed. Any failure or runtime error shows a message, closes the port and returns
    ''' True. For example, if the correction write fails, the new configuration is already on the
    ''' device and max/min is not cleared.
    ''' </summary>
    Private Function config_to_device() As Boolean
        Dim com_res As FT_ERRORS

        On Error GoTo ERR
        com_res = Smart_Display_comms.Command_WRITE_SMART_DISPLAY_CONFIG(dserial, 0)

        If com_res <> FT_ERRORS.FT_OK Then GoTo ERR
        com_res = Smart_Display_comms.Command_WRITE_DM6x0PM_DISPLAY_CORRECTION(dserial, 0)
        If com_res <> FT_ERRORS.FT_OK Then GoTo ERR
        com_res = Smart_Display_comms.Command_CLR_DM600_MAXMIN(dserial, 0)
        If com_res <> FT_ERRORS.FT_OK Then GoTo ERR
        Return False
ERR:
        MsgBox("Error writing config", MsgBoxStyle.Exclamation)

        ' Assigning to the function name sets the return value, and execution then runs on to
        ' Close_Port.
        config_to_device = True
        Call Close_Port()

    End Function
    ''' <summary>
    ''' Loads the working XML file for DM670PM_MODEL into the shared config and then shows it in the
    ''' editor. The device is not touched, so the warning is shown.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        get_DM670PM_xml(True, DM670PM_MODEL)
        write_DM670PM_config_to_editor()
        Me.Cursor = Cursors.Default
        ToolStripWarning.Visible = True
        Timer1.Enabled = True
    End Sub
    ''' <summary>
    ''' Colours the Load button red, copies the editor into the shared config and saves it to the
    ''' working XML file for Customise.DM670PM_MODEL.
    ''' </summary>
    Private Sub ToolStripButton1WorkingSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.Click
        ToolStripButton1WorkingLoad.ForeColor = Color.Red
        Me.Cursor = Cursors.WaitCursor
        write_editor_into_DM670PM_config()
        Save_DM670PM_Xml(True, Customise.DM670PM_MODEL)
        Me.Cursor = Cursors.Default
        ToolStripWarning.Visible = True
    End Sub
    ''' <summary>
    ''' Blanks every live reading, including date and time, so stale values never remain after a
    ''' disconnect or before a write.
    ''' </summary>
    Private Sub clear_process_data()
        PressureCount.Text = ""
        Pressure.Text = ""
        Display_PV.Text = ""
        Temperature.Text = ""
        RelayA.Text = ""
        RelayB.Text = ""
        AvgPressure.Text = ""
        ReadDate.Text = ""
        ReadTime.Text = ""
    End Sub

    ''' <summary>
    ''' Reads the device clock into log_time_now and shows it as hh:mm:ss and dd/mm/yyyy. It also
    ''' stores the two strings in ecodin_time and ecodin_date for other code to use.
    ''' </summary>
    Private Sub read_clock()
        Dim yy As String
        Dim mm As String
        Dim ss As String
        Dim dd As String
        Dim hh As String
        Dim mins As String

        ' Clearing ActiveControl takes focus away from any editor field before the blocking read.
        Me.ActiveControl = Nothing
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo read_time_error

        ' On failure, the labels and the two shared strings keep their previous values.
        If Command_READ_DM600_TIME(dserial, 1) <> FT_ERRORS.FT_OK Then GoTo read_time_error

        ' Each field below 10 gets a leading "0", so 7 becomes "07" while 14 stays "14". The year
        ' is not padded.
        If smart_display_tag_manifest.log_time_now.hours > 9 Then
            hh = (smart_display_tag_manifest.log_time_now.hours)
        Else
            hh = "0" & CStr((smart_display_tag_manifest.log_time_now.hours))
        End If
        If smart_display_tag_manifest.log_time_now.minutes > 9 Then
            mins = (smart_display_tag_manifest.log_time_now.minutes)
        Else
            mins = "0" & CStr((smart_display_tag_manifest.log_time_now.minutes))
        End If
        If smart_display_tag_manifest.log_time_now.seconds > 9 Then
            ss = (smart_display_tag_manifest.log_time_now.seconds)
        Else
            ss = "0" & CStr((smart_display_tag_manifest.log_time_now.seconds))
        End If


        If (smart_display_tag_manifest.log_time_now.day) > 9 Then
            dd = (smart_display_tag_manifest.log_time_now.day)
        Else
            dd = "0" & CStr((smart_display_tag_manifest.log_time_now.day))
        End If
        If (smart_display_tag_manifest.log_time_now.month) > 9 Then
            mm = (smart_display_tag_manifest.log_time_now.month)
        Else
            mm = "0" & CStr((smart_display_tag_manifest.log_time_now.month))
        End If

        yy = CStr(smart_display_tag_manifest.log_time_now.year)

        ecodin_time = hh & ":" & mins & ":" & ss
        ecodin_date = dd & "/" & mm & "/" & yy

        ReadTime.Text = ecodin_time


        ReadDate.Text = ecodin_date


        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
read_time_error:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Builds a path under the common application data folder, using Customise.Supplier_Name and a
    ''' fixed help subfolder. It opens the PDF with the program Windows associates with that file
    ''' type. Process.Start throws if the file is missing, and this handler does not catch the
    ''' exception.
    ''' </summary>
    Private Sub ToolStripButtonHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim result As String
        Dim specialfolder As specialfolder = New specialfolder() ' This is the class in my subdirectory

        result = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Help\710_Help.pdf"


        Process.Start(result)

    End Sub
    ''' <summary>
    ''' Uses the same path pattern as the help button, pointing to a different PDF in the same
    ''' folder.
    ''' </summary>
    Private Sub UserGuideATEXTransmitterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim result As String
        Dim specialfolder As specialfolder = New specialfolder() ' This is the class in my subdirectory

        result = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Help\SCH4 Data Sheet.pdf"


        Process.Start(result)

    End Sub
    ''' <summary>
    ''' Uses the same path pattern again, for a third PDF.
    ''' </summary>
    Private Sub DataSheetStainlessSteelEnclosureToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim result As String
        Dim specialfolder As specialfolder = New specialfolder() ' This is the class in my subdirectory

        result = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Help\Stainless.pdf"


        Process.Start(result)

    End Sub
    Private Sub ToolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub
    Private Sub Calibration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calibration.Click
        PanelCal.Visible = True
    End Sub
    Private Sub ExitCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitCal.Click
        PanelCal.Visible = False
    End Sub

    ''' <summary>
    ''' Puts the defaults into the editor and then follows the same shape as the write button. A
    ''' True result from the editor step or from config_to_device ends at write_error, and success
    ''' shows no message.
    ''' </summary>
    Private Sub ButtonFactoryReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFactoryReset.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        DefaultToEditor()
        Me.Cursor = Cursors.WaitCursor

        On Error GoTo write_error
        clear_process_data()
        If write_DM670PM_config_to_editor() = True Then
        Else
            If config_to_device() = True Then GoTo write_error
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

write_error:
        MsgBox("error loading data")
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True

        Me.Cursor = Cursors.Default


    End Sub
    ''' <summary>
    ''' Sends a fixed millivolt input configuration, waits 10 seconds, asks the device to calibrate
    ''' itself at 0 mV, and then refreshes the readings. A failed config write means the calibration
    ''' command is never sent.
    ''' </summary>
    Private Sub ButtonCal0mV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim sconfig As CONFIG_DATA
        Dim res As FT_ERRORS
        sconfig = Nothing
        On Error GoTo ERR_HANDLER

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        ' These eight fields form the fixed input setup used by both millivolt calibration
        ' buttons, with a range of 0 to 50. If one is edited, the other must be edited to match.
        sconfig.tc_code = 7
        sconfig.up_scale = 1
        sconfig.units = 2
        sconfig.spare = 0
        sconfig.low_range = 0
        sconfig.high_range = 50
        sconfig.low_trim = 0
        sconfig.high_trim = 0

        res = Command_WRITE_VALNOTRA16X0_CONFIG(dserial, sconfig)
        If res <> FT_ERRORS.FT_OK Then
            MsgBox("device did not load correctly to mV input, check device is connected", MsgBoxStyle.Exclamation)
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' The 10-second wait runs on the UI thread, so the form is frozen until it ends. It comes
        ' between the input change and the calibration command.
        Sleep(10000)

        res = Command_SELF_CAL_VALNOTRA16xx_0mV(dserial)

        If res <> FT_ERRORS.FT_OK Then
            MsgBox("0mV  Cal did not work due to communication error")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' READPROCESS_Click re-enables Timer1 itself, so polling can resume before this method's
        ' own cleanup lines run.
        READPROCESS_Click(1, Nothing)


        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

' The handler leaves the calibration after this message, so the remaining
' steps do not run.
ERR_HANDLER:
        MsgBox("0mV  Cal did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub
    ''' <summary>
    ''' Works the same way as the 0 mV button, sending the same fixed configuration, but issues the
    ''' 50 mV self-calibration command instead.
    ''' </summary>
    Private Sub ButtonCal50mV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim sconfig As CONFIG_DATA
        Dim res As FT_ERRORS
        sconfig = Nothing
        On Error GoTo ERR_HANDLER

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        sconfig.tc_code = 7
        sconfig.up_scale = 1
        sconfig.units = 2
        sconfig.spare = 0
        sconfig.low_range = 0
        sconfig.high_range = 50
        sconfig.low_trim = 0
        sconfig.high_trim = 0

        res = Command_WRITE_VALNOTRA16X0_CONFIG(dserial, sconfig)
        If res <> FT_ERRORS.FT_OK Then
            MsgBox("device did not load correctly to mV input, check device is connected", MsgBoxStyle.Exclamation)
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' Uses the same 10-second blocking wait between the configuration write and the
        ' calibration command as the 0 mV path.
        Sleep(10000)

        res = Command_SELF_CAL_VALNOTRA16xx_50mV(dserial)

        If res <> FT_ERRORS.FT_OK Then
            MsgBox("50mV  Cal did not work due to communication error")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        READPROCESS_Click(1, Nothing)

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub

' As with the 0 mV handler, the calibration is left after this message.
ERR_HANDLER:
        MsgBox("50mV  Cal did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub

    ''' <summary>
    ''' Shows a fixed message pointing the user to the supplier's data sheet and manual.
    ''' </summary>
    Private Sub Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Help.Click
        MessageBox.Show("For additional help please refer to suppliers web site for the latest issue data sheet and user manual. Web site address is printed on the product label.")
    End Sub
End Class
