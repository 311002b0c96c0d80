' Manages the form's link to a single USB device named "PRESS_IND1". A polling timer detects the
' device, switches the screen between a greyed evaluation look and a connected look, and starts a
' configuration download the first time it finds the device. Toolbar handlers move configuration
' between the editor controls, the device and a working XML file, and read live process values for
' display. Device commands return FT_ERRORS codes. Each transfer handler pauses Timer1 for its
' steps and restarts it afterwards. Shared state such as dserial, connection,
' smart_display_tag_manifest and DM600_PROCESS_DATA carries values between the handlers.
Imports System.IO.Ports
Imports System.Threading
Imports System.Drawing.Printing

Imports DotNetUpdater
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class DM650PM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Greys out the screen and disables the toolbar's read, write, file and help actions.
    ''' ConnectionMode works on the same controls in reverse, so a control added to one list should
    ''' also be added to the other.
    ''' </summary>
    Private Sub EvaluationMode()
        'BALANCE OF SCREEN
        Me.Text = DM650PM_MODEL + " No Device Connected - Evaluation Mode"
        ToolStripButtonWrite.Enabled = False
        ToolStripButtonRead.Enabled = False
        ToolStripButton1WorkingSave.Enabled = False
        ToolStripButton1WorkingLoad.Enabled = False
        ToolStripButtonFileSave.Enabled = False
        ToolStripButtonFileLoad.Enabled = False
        Help.Enabled = False

        ' READPROCESS is the button whose click reads process values, so disabling it here stops
        ' live reads.
        READPROCESS.Enabled = False

        TabControl1.TabPages(0).BackColor = Color.LightGray
        TabControl1.TabPages(1).BackColor = Color.LightGray
        TabControl1.TabPages(2).BackColor = Color.LightGray
        TabControl1.TabPages(3).BackColor = Color.LightGray
        TabControl1.TabPages(4).BackColor = Color.LightGray
        TabControl1.TabPages(5).BackColor = Color.LightGray
        pnlDisplayOptions.BackColor = Color.LightGray

        PanelLedOptions.BackColor = Color.LightGray

        Grid.BackgroundColor = Color.LightGray
        loScaleBar.BackColor = Color.LightGray
        hiScaleBar.BackColor = Color.LightGray
        DataGridProfile.BackgroundColor = Color.LightGray

        min_unit_pressure.BackColor = Color.LightGray
        max_unit_pressure.BackColor = Color.LightGray
        stdPressure_units.BackColor = Color.LightGray

        TextBoxMsgDisplay.BackColor = Color.LightGray
        TextBoxSensorError.BackColor = Color.LightGray
        TextBoxTimeDateNow.BackColor = Color.LightGray
        PanelTagContact.BackColor = Color.LightGray


        PanelAndroidPasskey.BackColor = Color.LightGray
        PanelMinMax.BackColor = Color.LightGray
        pnlLatLong.BackColor = Color.LightGray

        LabelMinDeviceReading.BackColor = Color.LightGray
        LabelMaximumDeviceReading.BackColor = Color.LightGray


    End Sub

    ''' <summary>
    ''' Restores the connected background colors and enables the toolbar. It is the only method
    ''' shown that sets valid_device_connected to True.
    ''' </summary>
    Private Sub ConnectionMode()
        'BALANCE OF SCREEN
        Me.Text = DM650PM_MODEL + " " + DM650PM_TITLE + " "
        ToolStripButtonWrite.Enabled = True
        ToolStripButtonRead.Enabled = True
        ToolStripButton1WorkingSave.Enabled = True
        ToolStripButton1WorkingLoad.Enabled = True
        ToolStripButtonFileSave.Enabled = True
        ToolStripButtonFileLoad.Enabled = True
        Help.Enabled = True

        READPROCESS.Enabled = True

        TabControl1.TabPages(0).BackColor = Color.FromArgb(167, 205, 248)
        TabControl1.TabPages(1).BackColor = Color.FromArgb(167, 205, 248)
        TabControl1.TabPages(2).BackColor = Color.FromArgb(167, 205, 248)
        TabControl1.TabPages(3).BackColor = Color.FromArgb(167, 205, 248)
        TabControl1.TabPages(4).BackColor = Color.FromArgb(167, 205, 248)
        TabControl1.TabPages(5).BackColor = Color.FromArgb(167, 205, 248)
        pnlDisplayOptions.BackColor = Color.FromArgb(167, 205, 248)

        PanelLedOptions.BackColor = Color.LightCyan

        Grid.BackgroundColor = Color.FromArgb(167, 205, 248)
        loScaleBar.BackColor = Color.FromArgb(167, 205, 248)
        hiScaleBar.BackColor = Color.FromArgb(167, 205, 248)
        DataGridProfile.BackgroundColor = Color.FromArgb(167, 205, 248)


        min_unit_pressure.BackColor = Color.FromArgb(167, 205, 248)
        max_unit_pressure.BackColor = Color.FromArgb(167, 205, 248)
        stdPressure_units.BackColor = Color.FromArgb(167, 205, 248)

        ' pnlDisplayOptions already received the FromArgb background above; this later assignment
        ' wins, so the panel ends up LightCyan.
        pnlDisplayOptions.BackColor = Color.LightCyan

        TextBoxMsgDisplay.BackColor = Color.FromArgb(167, 205, 248)
        TextBoxSensorError.BackColor = Color.FromArgb(167, 205, 248)
        TextBoxTimeDateNow.BackColor = Color.FromArgb(167, 205, 248)
        PanelTagContact.BackColor = Color.FromArgb(167, 205, 248)


        PanelAndroidPasskey.BackColor = Color.FromArgb(167, 205, 248)
        PanelMinMax.BackColor = Color.FromArgb(167, 205, 248)
        pnlLatLong.BackColor = Color.FromArgb(167, 205, 248)


        LabelMinDeviceReading.BackColor = Color.FromArgb(167, 205, 248)
        LabelMaximumDeviceReading.BackColor = Color.FromArgb(167, 205, 248)

        valid_device_connected = True
    End Sub
    ''' <summary>
    ''' Sets a known starting state before any device is seen: the evaluation look, bar units,
    ''' hidden advanced and relay panels, a zeroed tag manifest and calibration tables, and then the
    ''' editor defaults. The loading flag stays True while the controls are set up and is cleared
    ''' just before DefaultToEditor.
    ''' </summary>
    Private Sub DM650PM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Globals.HELP_ON = True Then
            Help.Visible = True
        Else
            Help.Visible = False
        End If

        ' HELP_ON and CALIBRATION_ON decide whether those buttons appear at all. PanelCal always
        ' starts hidden and is opened only through Calibration_Click.
        If CALIBRATION_ON = False Then
            Calibration.Visible = False
        Else
            Calibration.Visible = True
        End If
        PanelCal.Visible = False
        Me.Text = DM650PM_MODEL + " " + DM650PM_TITLE + ""
        ' EvaluationMode runs before Timer1 is enabled below, so the form opens greyed out.
        EvaluationMode()

        Dim toolTip1 As New ToolTip()
        toolTip1.SetToolTip(Me.CalSample, " Select cell in left column and press the Active Sample button to apply calibration.")

        Panel_area.Visible = False

        loading = True
        TextBoxLatitude.Text = "0.0"
        TextBoxLongitude.Text = "0.0"

        panelUserSetScale.Visible = False
        PanelstdDisplayRange.Visible = True

        ' The units selector, the display label, pressure_units_string and the range header are
        ' all set to bar together.
        cboSelectUnits.SelectedIndex = 0
        PV_units.Text = "bar"
        pressure_units_string = "bar"
        LabelRangeHeader.Text = "Range :- " + PV_units.Text

        stdPressure_units.Text = "bar"

        PanelCorrect.Visible = False
        UserCorrection.Checked = False

        Me.Cursor = Cursors.Default

        ' Timer1 starts here, so the first device check comes after loading finishes. Read and
        ' write are left disabled.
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

        SetPoint.Visible = True
        HighBand.Visible = False
        LowBand.Visible = False
        lblHighBandA.Text = ""
        lblSetpointA.Text = "Set Point :"
        Panelrelay.Visible = False

        ComboBoxrelaymessage_off_A.SelectedIndex = 1
        ComboBoxrelaymessage_on_A.SelectedIndex = 0

        DM600_config.int(9) = 0
        SetX_Y.Checked = False

        PanelSignalSet.Visible = True

        cboDecimalPlaces.SelectedIndex = 0
        ComboBoxNullDigits.SelectedIndex = 0


        ToolStripWarning.Visible = False


        ' Only the element at index 3700 of each log array is assigned; every other element keeps
        ' its current value.
        log_Year(3700) = 0
        log_Pressure(3700) = 0D
        log_Temperature(3700) = 0D
        log_Seconds(3700) = 0
        log_day(3700) = 0
        log_month(3700) = 0
        log_minutes(3700) = 0
        log_hours(3700) = 0
        log_alarm_flag(3700) = 0

        ' Each tag manifest field is cleared to zero or Nothing, so the editor starts empty. Later
        ' device reads or working-file loads fill it again.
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

        smart_display_tag_manifest.latitude = 0D
        smart_display_tag_manifest.longitude = 0D
        smart_display_tag_manifest.low_PV_range = 0D
        smart_display_tag_manifest.high_PV_range = 0D
        smart_display_tag_manifest.min_PV_range = 0D
        smart_display_tag_manifest.max_PV_range = 0D
        smart_display_tag_manifest.float_1 = 0D
        smart_display_tag_manifest.PV = 0D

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

        ' The title and units strings are padded with trailing spaces to fixed widths.
        DM600_config.title = "bar             "
        DM600_config.units = "C   "

        ' Both eight-entry calibration tables, out_cal and in_cal, start at zero.
        DM600_CAL.out_cal(0) = 0D
        DM600_CAL.out_cal(1) = 0D
        DM600_CAL.out_cal(2) = 0D
        DM600_CAL.out_cal(3) = 0D
        DM600_CAL.out_cal(4) = 0D
        DM600_CAL.out_cal(5) = 0D
        DM600_CAL.out_cal(6) = 0D
        DM600_CAL.out_cal(7) = 0D
        DM600_CAL.in_cal(0) = 0D
        DM600_CAL.in_cal(1) = 0D
        DM600_CAL.in_cal(2) = 0D
        DM600_CAL.in_cal(3) = 0D
        DM600_CAL.in_cal(4) = 0D
        DM600_CAL.in_cal(5) = 0D
        DM600_CAL.in_cal(6) = 0D
        DM600_CAL.in_cal(7) = 0D

        DM600_config.int(7) = 0

        ' CheckForAdvanced and the displayVariable selection run while loading is still True.
        ' Loading is then cleared before DefaultToEditor, Draw_X_Y_Grid_Sections and
        ' SetAdvancedMessaging run.
        CheckForAdvanced()
        displayVariable.SelectedIndex = 0
        loading = False

        DefaultToEditor()

        Draw_X_Y_Grid_Sections()
        SetAdvancedMessaging()
    End Sub
    ''' <summary>
    ''' Copies the two process values into the editor with three decimals. For example, an
    ''' elec_value of 1.23456 shows as "1.235".
    ''' </summary>
    Private Sub ProcessToEditor()
        PressureCount.Text = Format(VALNOTRA1700_PROCESS.elec_value, "0.000")
        Pressure.Text = Format(VALNOTRA1700_PROCESS.process_variable, "0.000")
    End Sub
    ''' <summary>
    ''' On each tick, checks for the device. On the first tick that finds it while connection is
    ''' False, it shows the download button, runs that button's click handler, reveals the
    ''' live-reading controls, waits 200 ms and sets connection. Later successful ticks only keep
    ''' connection True. A failed check resets the screen to evaluation mode, closes the port and
    ''' clears the readings, so the next successful check repeats the first-connection path.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim res1 As Integer
        ' The timer stays stopped for the whole check and is restarted at the end, so no tick is
        ' raised while the blocking download below runs.
        Timer1.Enabled = False

        res1 = IsDeviceConnected("PRESS_IND1")

        If res1 = FT_ERRORS.FT_OK Then
            dserial = "PRESS_IND1"

            ' With connection False, this comparison with 0 is true, so the download runs once per
            ' detection rather than on every tick.
            If connection = 0 Then

                ToolStripButtonDownloadConfig.Visible = True
                ' Calls the download button's handler directly, as though the button had been
                ' clicked.
                ToolStripButtonDownloadConfig_Click(ToolStripButtonDownloadConfig, EventArgs.Empty)
                READPROCESS.Enabled = True
                READPROCESS.Visible = True
                Panel3.Visible = True
                ToolStripSeparator1.Visible = True
                ToolStripSeparator2.Visible = True

                System.Threading.Thread.Sleep(200)

                connection = True
            Else
                connection = True
            End If

        Else
            ToolStripButtonDownloadConfig.Visible = False

            connection = False
            ToolStripWarning.Visible = True
            ToolStripWarning.Text = "NO DEVICE CONNECTED"
            dserial = "NO_DEVICE"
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

            EvaluationMode()
            Close_Port()
            clear_process_data()
        End If
        Timer1.Enabled = True
    End Sub
    ''' <summary>
    ''' Uploads the configuration first and the display correction second. The editor is filled only
    ''' when both uploads succeed. Either failure shows a message, restarts the timer and leaves the
    ''' editor unchanged.
    ''' </summary>
    Private Sub ToolStripButtonRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.Click
        Dim result As FT_ERRORS
        Me.Cursor = Cursors.WaitCursor

        ' Moving focus away from the current input control ends any edit in progress before the
        ' editor is updated.
        TabControl1.Focus()
        LabelWorkingRangeForDisplay.Focus()

        Timer1.Enabled = False

        result = Command_READ_SMART_DISPLAY_CONFIG(dserial, 0)
        If result <> FT_ERRORS.FT_OK Then
            MsgBox("UpLoad did not work, check device is connected")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        result = Command_READ_DM6x0PM_DISPLAY_CORRECTION(dserial, 0, 6400)
        If result <> FT_ERRORS.FT_OK Then
            MsgBox("UpLoad did not work, check device is connected")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' CheckForAdvanced runs again once the uploaded values are in the editor.
        write_DM650PM_config_to_editor()
        CheckForAdvanced()
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ToolStripWarning.Visible = False
    End Sub
    ''' <summary>
    ''' Copies the editor into the shared configuration and sends it with config_to_device. Both
    ''' helpers return True on failure. That jumps to L1, the same as a runtime error under On
    ''' Error. The success path reports success and exits before L1.
    ''' </summary>
    Private Sub ToolStripButtonWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.Click

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        TabControl1.Focus()
        LabelWorkingRangeForDisplay.Focus()
        ' Refresh repaints the form so the wait cursor and the focus change appear before the
        ' blocking transfer starts.
        Me.Refresh()
        On Error GoTo L1

        ' Readings are cleared before anything is sent, so a failed write also leaves the reading
        ' fields empty.
        clear_process_data()

        If write_editor_into_DM650PM_config() Then GoTo L1

        If config_to_device() Then GoTo L1

        Timer1.Enabled = True

        Me.Cursor = Cursors.Default
        ToolStripWarning.Visible = False
        MessageBox.Show("Configuration Successfully Sent To Device")
        ' Without this Exit Sub, the success path would fall through into L1 and report an error.
        Exit Sub
L1:
        MsgBox("error loading data")
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        ' After a failed write, the warning stays visible.
        ToolStripWarning.Visible = True
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Reads the log manifest, then the process data. When the process read succeeds, it formats
    ''' the DATA entries: 0 is the pressure count, 1 raw pressure, 2 pressure, 3 the displayed
    ''' value, 4 the temperature count, 5 temperature, 6 relay state and 8 display temperature. A
    ''' runtime error jumps to L0, which only restores the timer and the cursor.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.Click
        Timer1.Enabled = False
        Dim result As FT_ERRORS
        Me.Cursor = Cursors.WaitCursor

        On Error GoTo L0

        Me.Cursor = Cursors.WaitCursor
        ' The next call overwrites this manifest read's return value, so only the process read
        ' decides whether the fields below update.
        result = Command_READ_DM600_LOG_MANIFEST(dserial, 1)

        result = Command_READ_SMART_DISPLAY_PROCESS(dserial, 0)

        If result = FT_ERRORS.FT_OK Then

            PressureCount.Text = Format(DM600_PROCESS_DATA.DATA(0), "###0.0")
            RawPressure.Text = Format(DM600_PROCESS_DATA.DATA(1), "###0.000") & " bar   "
            Pressure.Text = Format(DM600_PROCESS_DATA.DATA(2), "###0.000") & " bar   "

            ' A temperature_units value of 0 keeps Celsius; any other value converts. For example,
            ' a DATA(5) of 25 gives 32 + 25 × 1.8 = 77.0 Deg F.
            If temperature_units = 0 Then
                Temperature.Text = Format(DM600_PROCESS_DATA.DATA(5), "###0.0") & " Deg C   "
            Else
                Temperature.Text = Format(32.0 + CDbl(DM600_PROCESS_DATA.DATA(5)) * 1.8, "###0.0") & " Deg F"
            End If

            temperature_count.Text = Format(DM600_PROCESS_DATA.DATA(4), "###0.0")

            ' The manifest's battery field sets the number of decimals. The values 5, 4, 3 and 2
            ' give that many digits; anything else gives one. For example, 12.3456 with battery 3
            ' shows "12.346" followed by the trimmed log_unit_string.
            If smart_display_tag_manifest.battery = 5 Then
                Display_PV.Text = Format(DM600_PROCESS_DATA.DATA(3), "###0.00000") & " " & (smart_display_tag_manifest.log_unit_string.TrimEnd)
            Else
                If smart_display_tag_manifest.battery = 4 Then
                    Display_PV.Text = Format(DM600_PROCESS_DATA.DATA(3), "###0.0000") & " " & (smart_display_tag_manifest.log_unit_string.TrimEnd)
                Else
                    If smart_display_tag_manifest.battery = 3 Then
                        Display_PV.Text = Format(DM600_PROCESS_DATA.DATA(3), "###0.000") & " " & (smart_display_tag_manifest.log_unit_string.TrimEnd)
                    Else
                        If smart_display_tag_manifest.battery = 2 Then
                            Display_PV.Text = Format(DM600_PROCESS_DATA.DATA(3), "###0.00") & " " & (smart_display_tag_manifest.log_unit_string.TrimEnd)
                        Else
                            Display_PV.Text = Format(DM600_PROCESS_DATA.DATA(3), "###0.0") & " " & (smart_display_tag_manifest.log_unit_string.TrimEnd)
                        End If
                    End If
                End If
            End If

            Display_Temp.Text = Format(DM600_PROCESS_DATA.DATA(8), "###0.0") & " " & temperature_units_string

            ' The relay shows Off only for exactly zero; any non-zero value shows On.
            If DM600_PROCESS_DATA.DATA(6) = 0 Then
                Relay.Text = "Off"
            Else
                Relay.Text = "On"
            End If

            read_clock()
        End If

        Me.Cursor = Cursors.Default

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub
L0:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Writes configuration, then display correction, stopping at the first failure and closing the
    ''' port. True reaches the caller on any failure, including the runtime-error handler at L0,
    ''' which sends Write and Factory Reset to their error message.
    ''' </summary>
    Private Function config_to_device() As Boolean
        Dim result As FT_ERRORS

        On Error GoTo L0
        result = Command_WRITE_SMART_DISPLAY_CONFIG(dserial, 0)
        If result <> FT_ERRORS.FT_OK Then
            On Error GoTo L0
            MsgBox("Error writing config", MsgBoxStyle.Exclamation)
            config_to_device = True
            Close_Port()
            Exit Function
        End If

        result = Command_WRITE_DM6x0PM_DISPLAY_CORRECTION(dserial, 0)
        If result <> FT_ERRORS.FT_OK Then
            On Error GoTo L0
            MsgBox("Error writing config", MsgBoxStyle.Exclamation)
            config_to_device = True
            Close_Port()
            Exit Function
        End If

        ' This Return is the only exit from the success path. It keeps execution out of L0, which
        ' would show the error message, return True and close the port.
        Return False
L0:
        MsgBox("Error writing config", MsgBoxStyle.Exclamation)
        config_to_device = True
        Close_Port()
    End Function

    ''' <summary>
    ''' Reads the working XML for this model into the shared configuration and copies it to the
    ''' editor. It then fills the tag, contact, password and coordinate controls from the tag
    ''' manifest. The timer is paused during the load, and the warning is left visible.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        get_DM650PM_xml(True, DM650PM_MODEL)
        write_DM650PM_config_to_editor()

        Tag_No.Text = smart_display_tag_manifest.Tag_No
        Contact.Text = smart_display_tag_manifest.web_address

        NumericUpDownPassword1.Value = smart_display_tag_manifest.password_byte_0
        NumericUpDownPassword2.Value = smart_display_tag_manifest.password_byte_1
        NumericUpDownPassword3.Value = smart_display_tag_manifest.password_byte_2
        NumericUpDownPassword4.Value = smart_display_tag_manifest.password_byte_3

        ' The numeric latitude and longitude are converted to text implicitly.
        TextBoxLatitude.Text = smart_display_tag_manifest.latitude
        TextBoxLongitude.Text = smart_display_tag_manifest.longitude


        Me.Cursor = Cursors.Default
        ToolStripWarning.Visible = True
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Does the reverse of the working load: editor values go into the shared configuration and tag
    ''' manifest, then Save_DM650PM_Xml writes them for this model. The Load button's text turns
    ''' red. The timer is not paused here.
    ''' </summary>
    Private Sub ToolStripButton1WorkingSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.Click

        ToolStripButton1WorkingLoad.ForeColor = Color.Red
        Me.Cursor = Cursors.WaitCursor

        ' The helper's result is not checked here, unlike in Write, so saving goes on even when it
        ' returns True.
        write_editor_into_DM650PM_config()

        smart_display_tag_manifest.Tag_No = Tag_No.Text
        smart_display_tag_manifest.web_address = Contact.Text

        smart_display_tag_manifest.password_byte_0 = NumericUpDownPassword1.Value
        smart_display_tag_manifest.password_byte_1 = NumericUpDownPassword2.Value
        smart_display_tag_manifest.password_byte_2 = NumericUpDownPassword3.Value
        smart_display_tag_manifest.password_byte_3 = NumericUpDownPassword4.Value

        ' The text in these boxes is converted implicitly into the manifest's numeric coordinate
        ' fields.
        smart_display_tag_manifest.latitude = TextBoxLatitude.Text
        smart_display_tag_manifest.longitude = TextBoxLongitude.Text

        Save_DM650PM_Xml(True, DM650PM_MODEL)

        Me.Cursor = Cursors.Default
        ToolStripWarning.Visible = True
    End Sub
    ''' <summary>
    ''' Blanks the reading fields. RawPressure and temperature_count are not among them and keep
    ''' their last text.
    ''' </summary>
    Private Sub clear_process_data()
        PressureCount.Text = ""
        Pressure.Text = ""
        Display_PV.Text = ""
        Display_Temp.Text = ""
        Temperature.Text = ""
        Relay.Text = ""
        ReadDate.Text = ""
        ReadTime.Text = ""
    End Sub
    ''' <summary>
    ''' Builds a path under the common application data folder returned by the specialfolder helper.
    ''' Process.Start then hands the file to the program registered for its type.
    ''' </summary>
    Private Sub ToolStripButtonHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim FilePath As String
        Dim ob As New specialfolder
        FilePath = ob.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\USB Speed Link Data\USB_Link\Help\710_Help.pdf"

        Process.Start(FilePath)
    End Sub

    ''' <summary>
    ''' Follows the same path-building pattern as the help handler, for a different document.
    ''' </summary>
    Private Sub UserGuideATEXTransmitterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim FilePath As String
        Dim ob As New specialfolder
        FilePath = ob.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\USB Speed Link Data\USB_Link\Help\SCH4 Data Sheet.pdf"

        Process.Start(FilePath)
    End Sub
    ''' <summary>
    ''' Uses the same path-building pattern again, for the enclosure document.
    ''' </summary>
    Private Sub DataSheetStainlessSteelEnclosureToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim FilePath As String
        Dim ob As New specialfolder
        FilePath = ob.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\USB Speed Link Data\USB_Link\Help\Stainless.pdf"

        Process.Start(FilePath)
    End Sub
    Private Sub ToolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Shows the calibration panel; ExitCal_Click hides it again.
    ''' </summary>
    Private Sub Calibration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calibration.Click
        PanelCal.Visible = True
    End Sub

    Private Sub ExitCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitCal.Click
        PanelCal.Visible = False
    End Sub
    ''' <summary>
    ''' Resets the editor with DefaultToEditor, then calls write_DM650PM_config_to_editor and
    ''' config_to_device in turn. A True result from either call, or a runtime error, counts as
    ''' failure and goes to L1. Unlike Write, it shows no success message and leaves the warning
    ''' unchanged.
    ''' </summary>
    Private Sub ButtonFactoryReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFactoryReset.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        DefaultToEditor()

        Me.Cursor = Cursors.WaitCursor
        On Error GoTo L1

        clear_process_data()

        If write_DM650PM_config_to_editor() Then GoTo L1

        If config_to_device() Then GoTo L1

        Timer1.Enabled = True

        Me.Cursor = Cursors.Default
        ' This Exit Sub keeps the success path from falling into L1.
        Exit Sub
L1:
        MsgBox("error loading data")
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Puts the device into a fixed mV input configuration, waits, then sends the 0 mV
    ''' self-calibration command. It refreshes the readings by calling the READPROCESS handler
    ''' directly. Each failure shows its own message and restores the timer and the cursor.
    ''' </summary>
    Private Sub ButtonCal0mV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim set_config As CONFIG_DATA
        Dim result As FT_ERRORS

        On Error GoTo L0

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' These fixed CONFIG_DATA values are sent exactly as set here.
        set_config.tc_code = 7
        set_config.up_scale = 1
        set_config.units = 2
        set_config.spare = 0
        set_config.low_range = 0D
        set_config.high_range = 50
        set_config.low_trim = 0D
        set_config.high_trim = 0D

        result = Command_WRITE_VALNOTRA16X0_CONFIG(dserial, set_config)
        If result <> FT_ERRORS.FT_OK Then
            MsgBox("device did not load correctly to mV input, check device is connected", MsgBoxStyle.Exclamation)
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' The calibration command is sent only after this wait finishes.
        d2xx.Sleep(10000)

        result = Command_SELF_CAL_VALNOTRA16xx_0mV(dserial)


        If result <> FT_ERRORS.FT_OK Then
            MsgBox("0mV  Cal did not work due to communication error")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' That handler uses neither argument. It re-enables Timer1 and resets the cursor itself
        ' before returning.
        ToolStripButton1_Click(1, Nothing)

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub
L0:
        MsgBox("0mV  Cal did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' The handler ends the routine here, so later steps do not run after this message.
        Exit Sub
    End Sub

End Class
