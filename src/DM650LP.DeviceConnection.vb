' Manages the form's link to the indicator over the FTDI USB driver, plus the matching UI state.
' Timer1 polls for a device with a fixed serial. When one is found it enables the read, write and
' process controls and stores that serial in dserial. When none is found it blanks everything and
' closes the port. Read, write and process-read handlers pause Timer1 around their device calls
' and restart it afterwards. The editor, the shared DM600_config and smart_display_tag_manifest
' structures, and an XML working file all pass through them. Closing is turned into hiding, so one
' instance is reused.
Imports SysaRex.Smart_Display_comms

Partial Public Class DM650LP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Polling stops before the port is closed, so no later tick queries the device once the form
    ''' is gone.
    ''' </summary>
    Private Sub DM650LP_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        Timer1.Enabled = False
        Call USB_FTDI.Close_Port()
    End Sub

    ''' <summary>
    ''' A user close is always cancelled, and the form is hidden so the same instance can be shown again.
    ''' The form that opened it is shown again and the reference is dropped. Closing is refused
    ''' while the connection diagram is open.
    ''' </summary>
    Private Sub DM650LP_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Looks across every open form in the application, not just forms owned by this one.
        If Application.OpenForms.OfType(Of DM650ConnectionWizard)().Any Then
            MessageBox.Show("Please close connection diagram before exiting")
            e.Cancel = True
        Else
            ' Other close reasons, such as application or Windows shutdown, return without
            ' cancelling, so the form really closes and FormClosed then shuts the port.
            If e.CloseReason <> System.Windows.Forms.CloseReason.UserClosing Then Exit Sub
            e.Cancel = True
            ' Polling and the port are shut down here because the hidden form stays alive and
            ' would otherwise keep querying the device.
            Timer1.Enabled = False
            Call USB_FTDI.Close_Port()
            Me.Hide()
            If Not IsNothing(CallingForm) = True Then
                CallingForm.Show()
            End If
            ' Clearing the reference means whoever shows this form next must set CallingForm
            ' again, or no form reappears when it is hidden.
            CallingForm = Nothing
        End If
    End Sub

    Private Sub DM650LP_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If HELP_ON = True Then
            Help.Visible = True
        Else
            Help.Visible = False
        End If

        ' The ground-loop warning is shown modally while the setting is False, with polling
        ' stopped so no device prompt appears behind the dialog.
        If My.Settings.DM650LPAlert = False Then
            Timer1.Enabled = False
            My.Settings.groundloopwarningproductcode = "DM650LP"
            ' The loading flag is raised around programmatic control setup here, and is set and
            ' cleared again further down.
            loading = True
            Dim frmgroundloop As New DM650LPGroundLoopWarning
            frmgroundloop.ShowDialog()

        End If
        If CALIBRATION_ON = False Then
            Calibration.Visible = False
        Else
            Calibration.Visible = True
        End If
        PanelCal.Visible = False
        Me.Text = DM650LP_MODEL & " " & DM650LP_TITLE
        Dim tooltip1 As New ToolTip()
        loading = True

        TextBoxLatitude.Text = "0.0"
        TextBoxLongitude.Text = "0.0"

        Me.Cursor = Cursors.Default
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
        ToolStripWarning.Visible = False
        ToolStripWarning.Visible = False
        loading = False
        ' Only the element at index 5100 of each log array is written, so the arrays must hold at
        ' least 5101 entries; other elements keep their values.
        log_year(5100) = 0
        log_PV(5100) = 0
        log_Seconds(5100) = 0
        log_day(5100) = 0
        log_month(5100) = 0
        log_minutes(5100) = 0
        log_hours(5100) = 0
        log_alarm_flag(5100) = 0

        ' Every manifest field is reset to zero or Nothing, so a reopened session starts from an
        ' empty manifest rather than a previous device's data.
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
        ' Relay display defaults to a single set point with both bands hidden and the relay panel
        ' closed.
        SetPoint.Visible = True
        HighBand.Visible = False
        LowBand.Visible = False
        lblHighBandA.Text = ""
        lblSetpointA.Text = "Set Point :"
        Panelrelay.Visible = False
        ' Reset before CheckForAdvanced and DefaultToEditor run, so both see the cleared value.
        DM600_config.int(7) = 0


        Call CheckForAdvanced()

        ' Needs at least two items in each relay message combo; an index past the end throws.
        ComboBoxrelaymessage_off_A.SelectedIndex = 1
        ComboBoxrelaymessage_on_A.SelectedIndex = 0
        loading = True
        DM600_config.int(9) = 0
        SetX_Y.Checked = False
        cboDecimalPlaces.SelectedIndex = 0


        ' The editor is filled from defaults while loading is still set; the X/Y grid is drawn
        ' only after that.
        Call DefaultToEditor()
        loading = False

        Call Draw_X_Y_Grid_Sections()
        Call Draw_X_Y_Grid1()

    End Sub


    ''' <summary>
    ''' Uses format "###0.000": at least one integer digit and exactly three decimals, so 4.5 shows
    ''' as "4.500" and 12345.6789 as "12345.679".
    ''' </summary>
    Private Sub ProcessToEditor()

        ElectricalSignal.Text = Format(VALNOTRA1700_PROCESS.elec_value, "###0.000")
        mA_In.Text = Format(VALNOTRA1700_PROCESS.process_variable, "###0.000")

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Disabled on entry so no second tick can start while the read prompt or a device read is
        ' in progress; it is re-enabled on exit.
        Timer1.Enabled = False

        If USB_FTDI.IsDeviceConnected("mA_IND1") = FT_ERRORS.FT_OK Then

            dserial = "mA_IND1"

            ToolStripButtonWrite.Enabled = True
            ToolStripButtonWrite.Visible = True
            ToolStripButtonRead.Enabled = True
            ToolStripButtonRead.Visible = True
            READPROCESS.Enabled = True
            READPROCESS.Visible = True
            Panel3.Visible = True


            ToolStripSeparator1.Visible = True
            ToolStripSeparator2.Visible = True

            Dim answer As String
            ' connection works as an edge detector: 0 means no device was seen on the previous
            ' tick, so only the first tick after plugging in prompts; removal resets it to 0 so a
            ' reconnect prompts again.
            If connection = 0 Then
                'wait till stable connection
                Threading.Thread.Sleep(200)
                answer = MsgBox("New device connected, read device ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "?")
                If answer = vbNo Then
                    ToolStripWarning.Visible = True
                    ' Declining leaves the editor out of step with the device, which the warning
                    ' text reports.
                    ToolStripWarning.Text = "SYNC DEVICE"
                Else
                    Me.Cursor = Cursors.WaitCursor
                    ' Calls the read handler directly. That handler ignores its sender and
                    ' restarts Timer1 itself.
                    Call ToolStripButtonRead_Click(ToolStripButtonWrite, System.EventArgs.Empty)
                    Me.Cursor = Cursors.Default
                End If
                connection = 1
            Else
                connection = 1
            End If

        Else
            ' With no device, every device control is disabled, the process fields are blanked,
            ' and dserial is set to a placeholder so later commands don't reach the old serial.
            connection = 0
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
            clear_process_data()
            Call USB_FTDI.Close_Port()

        End If
        Timer1.Enabled = True
    End Sub

    Private Sub ToolStripButtonRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.Click
        Dim retcode As FT_ERRORS
        Me.Cursor = Cursors.WaitCursor
        ' Focus is moved off any editor control before the device call.
        TabControl1.Focus()
        Label7.Focus()
        Timer1.Enabled = False
        ' Fills the shared config from the device named by dserial, then the editor is refreshed
        ' from it.
        retcode = Command_READ_SMART_DISPLAY_CONFIG(dserial, 0)

        ' On failure the editor is left untouched and the warning keeps its current state.
        If retcode <> FT_ERRORS.FT_OK Then
            MsgBox("UpLoad did not work, check device is connected")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        Call write_DM650LP_config_to_editor()
        'copy manifest data to screen

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' The warning is hidden only after a successful read, marking the editor as matching the
        ' device.
        ToolStripWarning.Visible = False
    End Sub

    Private Sub ToolStripButtonWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.Click
        Dim error_pos As Boolean
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        TabControl1.Focus()
        Label7.Focus()

        'delete process data
        Me.Refresh()
        ' Runtime errors raised by either step land in the same handler as a True result from
        ' either step.
        On Error GoTo program_error
        Call clear_process_data()

        Me.Cursor = Cursors.WaitCursor
        ' Both helpers return True on failure. Config is built from the editor first, and only
        ' then sent, so a bad editor value stops the write before the device is touched.
        error_pos = write_editor_into_DM650LP_config()
        If error_pos = True Then GoTo program_error
        error_pos = config_to_device()
        If error_pos = True Then GoTo program_error

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ToolStripWarning.Visible = False
        MessageBox.Show("Configuration Successfully Sent To Device")
        Exit Sub


' The warning stays visible after any failure, because the device may not hold the editor's
' configuration.
program_error:
        MsgBox("error loading data")
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        ToolStripWarning.Visible = True
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.Click
        Dim retcode As FT_ERRORS
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo program_error
        Me.Cursor = Cursors.WaitCursor
        ' Fills DM600_PROCESS_DATA; fields are shown only on success, otherwise they keep their
        ' previous text.
        retcode = Command_READ_SMART_DISPLAY_PROCESS(dserial, 0)
        If retcode = FT_ERRORS.FT_OK Then
            ' DATA slots used: 0 electrical signal, 1 input mA, 2 corrected mA, 3 displayed PV, 7
            ' relay state.
            ElectricalSignal.Text = Format(DM600_PROCESS_DATA.DATA(0), "###0.000")
            mA_In.Text = Format(DM600_PROCESS_DATA.DATA(1), "###0.000") & " mA"
            Maths_corrected_mA.Text = Format(DM600_PROCESS_DATA.DATA(2), "###0.000") & " mA"
            ' The config value selects decimal places: 6 gives five, 5 gives four, 4 gives three,
            ' 3 gives two, and anything else gives one. For example, with 4, a PV of 12.34567
            ' shows as "12.346".
            If DM600_config.int(14) = 6 Then
                Display_PV.Text = Format(DM600_PROCESS_DATA.DATA(3), "###0.00000")
            ElseIf DM600_config.int(14) = 5 Then
                Display_PV.Text = Format(DM600_PROCESS_DATA.DATA(3), "###0.0000")
            ElseIf DM600_config.int(14) = 4 Then
                Display_PV.Text = Format(DM600_PROCESS_DATA.DATA(3), "###0.000")
            ElseIf DM600_config.int(14) = 3 Then
                Display_PV.Text = Format(DM600_PROCESS_DATA.DATA(3), "###0.00")
            Else
                Display_PV.Text = Format(DM600_PROCESS_DATA.DATA(3), "###0.0")
            End If

            If DM600_PROCESS_DATA.DATA(7) = 0 Then
                Relay.Text = "Off"
            Else
                Relay.Text = "On"
            End If
            ' The device clock is read after the process values. read_clock toggles Timer1 and the
            ' cursor itself, and this handler re-enables them afterwards.
            Call read_clock()

        End If
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
program_error:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub read_clock()
        Dim retcode As FT_ERRORS
        Dim time_hours As String
        Dim time_minutes As String
        Dim time_month As String
        Dim time_day As String
        Dim time_seconds As String

        Dim x As Control

        ' Clearing ActiveControl removes focus from every control on the form.
        x = Nothing
        ActiveControl = x
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        On Error GoTo program_error
        ' Fills smart_display_tag_manifest.log_time_now. On failure the time and date labels keep
        ' their old text.
        retcode = Command_READ_DM600_TIME(dserial, 1)
        If retcode <> FT_ERRORS.FT_OK Then
            GoTo program_error
        End If

        ' Values 0 to 9 get a leading zero, so hours 7 becomes "07" and 14 stays "14". The year is
        ' used as stored, without padding.
        If smart_display_tag_manifest.log_time_now.hours > 9 Then
            time_hours = CStr(smart_display_tag_manifest.log_time_now.hours)
        Else
            time_hours = "0" & CStr(smart_display_tag_manifest.log_time_now.hours)
        End If
        If smart_display_tag_manifest.log_time_now.minutes > 9 Then
            time_minutes = CStr(smart_display_tag_manifest.log_time_now.minutes)
        Else
            time_minutes = "0" & CStr(smart_display_tag_manifest.log_time_now.minutes)
        End If
        If smart_display_tag_manifest.log_time_now.seconds > 9 Then
            time_seconds = CStr(smart_display_tag_manifest.log_time_now.seconds)
        Else
            time_seconds = "0" & CStr(smart_display_tag_manifest.log_time_now.seconds)
        End If
        If smart_display_tag_manifest.log_time_now.day > 9 Then
            time_day = CStr(smart_display_tag_manifest.log_time_now.day)
        Else
            time_day = "0" & CStr(smart_display_tag_manifest.log_time_now.day)
        End If
        If smart_display_tag_manifest.log_time_now.month > 9 Then
            time_month = CStr(smart_display_tag_manifest.log_time_now.month)
        Else
            time_month = "0" & CStr(smart_display_tag_manifest.log_time_now.month)
        End If

        ' Hours 7, minutes 5 and seconds 30 give "07:05:30". Both strings are also kept in shared
        ' fields, not only in the labels.
        ecodin_time = time_hours & ":" & time_minutes & ":" & time_seconds
        ecodin_date = time_day & "/" & time_month & "/" & smart_display_tag_manifest.log_time_now.year
        ReadTime.Text = ecodin_time
        ReadDate.Text = ecodin_date

        Timer1.Enabled = True

        Me.Cursor = Cursors.Default
        Exit Sub
program_error:
        Timer1.Enabled = True

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Returns False on success. A non-OK return code or a runtime error shows the same message,
    ''' returns True and closes the port.
    ''' </summary>
    Private Function config_to_device() As Boolean
        Dim retcode As FT_ERRORS
        On Error GoTo program_error
        retcode = Command_WRITE_SMART_DISPLAY_CONFIG(dserial, 0)
        If retcode <> FT_ERRORS.FT_OK Then
            On Error GoTo program_error
            MsgBox("Error writing config", MsgBoxStyle.Exclamation)
            config_to_device = True
            Call USB_FTDI.Close_Port()
            Exit Function
        End If
        config_to_device = False
        Exit Function
program_error:
        MsgBox("Error writing config", MsgBoxStyle.Exclamation)
        config_to_device = True
        Call USB_FTDI.Close_Port()
        Exit Function
    End Function
    Private Sub ToolStripButton1WorkingLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' Loads the XML working file into the shared config and manifest. The editor is then
        ' refreshed, and the tag, contact, password and location controls are set from the
        ' manifest.
        Call get_DM650LP_xml(True, DM650LP_MODEL)
        Call write_DM650LP_config_to_editor()
        Tag_No.Text = smart_display_tag_manifest.Tag_No
        Contact.Text = smart_display_tag_manifest.web_address
        ' NumericUpDown.Value throws if the stored byte lies outside the control's Minimum to
        ' Maximum range.
        NumericUpDownPassword1.Value = smart_display_tag_manifest.password_byte_0
        NumericUpDownPassword2.Value = smart_display_tag_manifest.password_byte_1
        NumericUpDownPassword3.Value = smart_display_tag_manifest.password_byte_2
        NumericUpDownPassword4.Value = smart_display_tag_manifest.password_byte_3

        TextBoxLatitude.Text = smart_display_tag_manifest.latitude
        TextBoxLongitude.Text = smart_display_tag_manifest.longitude

        Me.Cursor = Cursors.Default

        ' A loaded file has not yet been sent to the device, so the warning is shown.
        ToolStripWarning.Visible = True
        Timer1.Enabled = True
    End Sub

    Private Sub ToolStripButton1WorkingSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.Click
        ToolStripButton1WorkingLoad.ForeColor = System.Drawing.Color.Red
        Me.Cursor = Cursors.WaitCursor
        ' The editor is copied into the config first. Then the manifest fields are taken from the
        ' controls, so the saved file holds both.
        Call write_editor_into_DM650LP_config()
        smart_display_tag_manifest.Tag_No = Tag_No.Text
        smart_display_tag_manifest.web_address = Contact.Text
        smart_display_tag_manifest.password_byte_0 = NumericUpDownPassword1.Value
        smart_display_tag_manifest.password_byte_1 = NumericUpDownPassword2.Value
        smart_display_tag_manifest.password_byte_2 = NumericUpDownPassword3.Value
        smart_display_tag_manifest.password_byte_3 = NumericUpDownPassword4.Value

        smart_display_tag_manifest.latitude = TextBoxLatitude.Text
        smart_display_tag_manifest.longitude = TextBoxLongitude.Text

        Call Save_DM650LP_Xml(True, DM650LP_MODEL)
        Me.Cursor = Cursors.Default


        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' Blanks every process and clock display. It is called when the device is lost and before each
    ''' write.
    ''' </summary>
    Private Sub clear_process_data()
        ElectricalSignal.Text = ""
        mA_In.Text = ""
        Maths_corrected_mA.Text = " "
        Display_PV.Text = ""
        Relay.Text = ""
        ReadTime.Text = ""
        ReadDate.Text = ""

    End Sub

    ''' <summary>
    ''' Builds the path under the common application data folder and opens it through Process.Start,
    ''' so the system's file association picks the viewer.
    ''' </summary>
    Private Sub ToolStripButtonHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim folder = New specialfolder
        Dim locationstring As String
        Dim Locationpath As String

        locationstring = folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA)

        Locationpath = (locationstring & "\USB Speed Link Data\USB_Link\Help\710_Help.pdf")

        Process.Start(Locationpath)

    End Sub

    ''' <summary>
    ''' Only flags the editor as unsent.
    ''' </summary>
    Private Sub InputSetup()
        ToolStripWarning.Visible = True
    End Sub

    Private Sub cboTypeEdit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        InputSetup()
        ToolStripWarning.Visible = True
    End Sub

    Private Sub cboUnitsEdit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        InputSetup()
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' Same pattern as the help button, with a different PDF under the same folder.
    ''' </summary>
    Private Sub UserGuideATEXTransmitterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim folder = New specialfolder
        Dim locationstring As String
        Dim Locationpath As String

        locationstring = folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA)

        Locationpath = (locationstring & "\USB Speed Link Data\USB_Link\Help\SCH4 Data Sheet.pdf")

        Process.Start(Locationpath)
    End Sub

    Private Sub DataSheetStainlessSteelEnclosureToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim folder = New specialfolder
        Dim locationstring As String
        Dim Locationpath As String

        locationstring = folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA)

        Locationpath = (locationstring & "\USB Speed Link Data\USB_Link\Help\Stainless.pdf")

        Process.Start(Locationpath)
    End Sub

    ''' <summary>
    ''' Close raises FormClosing, so the wizard check and the close-reason test decide whether the
    ''' form hides or closes.
    ''' </summary>
    Private Sub ToolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' PanelCal is hidden at load. This button is visible only when CALIBRATION_ON is set.
    ''' </summary>
    Private Sub Calibration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calibration.Click
        PanelCal.Visible = True
    End Sub

    Private Sub ExitCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitCal.Click
        PanelCal.Visible = False
    End Sub

End Class
