' Drives the device form for a USB humidity and temperature display. It detects the device, reads
' its configuration, live readings and clock, and writes edited configuration back. Timer1 polls
' for the device on each tick, switches the toolbar on or off, and offers a read when a device
' newly appears. The read, write and process handlers stop Timer1 while they exchange data with
' the device, so the poll cannot run in the middle of a transfer. State is shared through dserial,
' the connection flag, DM600_config, DM600_PROCESS_DATA and smart_display_tag_manifest, which the
' Command_ calls fill and the editor routines copy to and from the controls.
Imports System.Security.Permissions
Imports System.IO
Imports System.Threading 'to allow "system.thread.sleep(500)
Imports System.Math
Imports System.Net.Sockets
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class DM650HM
    Inherits System.Windows.Forms.Form

    Private Sub DM650_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        'No code
    End Sub
    ''' <summary>
    ''' Runs only when FormClosing lets a close through, for example when the close reason is not
    ''' UserClosing. Polling stops before the port is closed, so no later tick touches the device.
    ''' </summary>
    Private Sub DM600_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Timer1.Enabled = False
        Close_Port()
    End Sub
    ''' <summary>
    ''' A user close is always cancelled in both branches, so the form is only ever hidden and keeps its
    ''' state for the next Show. The calling form is shown again and the reference is dropped, so a
    ''' later close does not show it twice.
    ''' </summary>
    Private Sub DM600_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' While the connection wizard is open, every close is cancelled, whatever the close
        ' reason.
        If (Application.OpenForms().OfType(Of DM650ConnectionWizard).Any) Then
            MessageBox.Show("Please close connection diagram before exiting")
            e.Cancel = True
        Else
            ' Non-user reasons, such as application shutdown, are not cancelled, so FormClosed
            ' then runs and closes the port.
            If e.CloseReason <> System.Windows.Forms.CloseReason.UserClosing Then Exit Sub
            e.Cancel = True

            Timer1.Enabled = False
            Close_Port()
            Hide()

            If Not IsNothing(CallingForm) Then
                CallingForm.Show()
            End If

            CallingForm = Nothing
        End If
    End Sub
    Private Sub DM650HM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '**************************************************************
        'check for help, calibration and any other customised areas

        If HELP_ON Then
            Help.Visible = True
        Else
            Help.Visible = False
        End If

        If Not CALIBRATION_ON Then
            Calibration.Visible = False
        Else
            Calibration.Visible = True
        End If

        PanelCal.Visible = False

        Me.Text = DM650HM_MODEL + " " + DM650HM_TITLE

        '****************************************************
        'create the tool tips for the window

        Dim formToolTip As ToolTip
        formToolTip = New ToolTip()

        '****************************************************

        loading = True 'stop auto events caused by reading data from the DM600

        TextBoxLatitude.Text = "0.0"
        TextBoxLongitude.Text = "0.0"

        Me.Cursor = Cursors.Default

        ' The first tick does the connection check, so the read and write buttons stay disabled,
        ' as set below, until a device is found.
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

        RadioButton_degC.Checked = True
        ToolStripWarning.Visible = False

        cboMasterVariable.SelectedIndex = 0

        ToolStripWarning.Visible = False

        'clear logged out data

        loading = False

        ' Only element 5100 of each log array is written, so each array must already hold at least
        ' 5101 elements.
        log_year(5100) = 0
        log_RH(5100) = 0
        log_Ta(5100) = 0
        log_Seconds(5100) = 0
        log_day(5100) = 0
        log_month(5100) = 0
        log_minutes(5100) = 0
        log_hours(5100) = 0
        log_alarm_flag(5100) = 0

        ' Every manifest field is reset to zero or Nothing before DefaultToEditor, so no values
        ' from an earlier device or file are left in it.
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

        'remove the alarms
        SetPoint_A.Visible = True
        HighBand_A.Visible = False
        LowBand_A.Visible = False
        lblHighBandA.Text = ""
        lblSetpointA.Text = "Set Point :"
        Panelrelay.Visible = False
        ' Config slots 7 and 9 are zeroed while the relay panel is hidden and the relay combo
        ' boxes are set to their first defaults.
        DM600_config.int(7) = 0
        ComboBoxrelaymessage_off_A.SelectedIndex = 1
        ComboBoxrelaymessage_on_A.SelectedIndex = 0
        cboRelaySource.SelectedIndex = 0
        Panelrelay.Visible = False
        DM600_config.int(9) = 0

        'put the data into the tag editor
        DefaultToEditor()

        'Create the grid 
        Draw_X_Y_Grid1()

        ' Runs after DefaultToEditor, so it checks the editor's freshly loaded defaults.
        CheckForAdvanced()

    End Sub

    ''' <summary>
    ''' Shows the process variable with three decimals, so 45.5 appears as "45.500".
    ''' </summary>
    Private Sub ProcessToEditor()
        'display the process meeasurement on the screen
        RH_reading.Text = Format(VALNOTRA1700_PROCESS.process_variable, "###0.000")
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' The timer is stopped for the whole tick because the MsgBox below runs a modal loop.
        ' Without this, further ticks would re-enter this handler while the prompt is open.
        Timer1.Enabled = False

        ' Only a device with serial "RH_TEMP_IND1" is accepted. Its serial becomes dserial, which
        ' every later Command_ call uses.
        If (IsDeviceConnected("RH_TEMP_IND1") = FT_OK) Then
            dserial = "RH_TEMP_IND1"
            ToolStripButtonWrite.Enabled = True
            ToolStripButtonWrite.Visible = True
            ToolStripButtonRead.Enabled = True
            ToolStripButtonRead.Visible = True
            READPROCESS.Enabled = True
            READPROCESS.Visible = True
            Panel3.Visible = True
            ToolStripSeparator1.Visible = True
            ToolStripSeparator2.Visible = True

            ' connection is False only on the first tick after the device appears. It is set True
            ' whatever the answer, so the prompt is not repeated while the device stays plugged
            ' in.
            If connection = False Then

                System.Threading.Thread.Sleep(200)
                Dim ans As String
                ans = MsgBox("New device connected, read device ?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "?")
                If (ans = vbNo) Then
                    ' Answering No leaves "SYNC DEVICE" showing, because the editor has not been
                    ' loaded from this device.
                    ToolStripWarning.Visible = True
                    ToolStripWarning.Text = "SYNC DEVICE"

                Else
                    Me.Cursor = Cursors.WaitCursor
                    ToolStripButtonRead_Click(ToolStripButtonWrite, EventArgs.Empty)
                    Me.Cursor = Cursors.Default
                End If

                connection = True
            Else
                connection = True

            End If
        Else
            ' Resetting connection means the next reconnection prompts again. The readouts are
            ' blanked and the port is closed so no stale values remain on screen.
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
            clear_process_data()
            Close_Port()
        End If
        Timer1.Enabled = True
    End Sub

    Private Sub ToolStripButtonRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.Click
        Me.Cursor = Cursors.WaitCursor
        TabControl1.Focus()
        Timer1.Enabled = False
        Dim ftstat As FT_ERRORS
        ' Fills DM600_config and the manifest from the device. The editor is updated from them
        ' only if this returns FT_OK.
        ftstat = Command_READ_SMART_DISPLAY_CONFIG(dserial, 0)

        ' On failure the timer and cursor are restored before leaving, and the editor keeps its
        ' previous contents.
        If ftstat <> FT_OK Then
            MsgBox("UpLoad did not work, check device is connected")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        write_DM600_config_to_editor()
        CheckForAdvanced()

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' The sync warning is cleared only here, on success, because the editor now matches the
        ' device.
        ToolStripWarning.Visible = False
    End Sub

    Private Sub ToolStripButtonWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        TabControl1.Focus()
        Me.Refresh()

        ' Runtime errors from here on jump to HandleED1, which restores the timer and cursor.
        On Error GoTo HandleED1
        clear_process_data()

        'see if there's any errors in the data
        If write_editor_into_DM600_config() = True Then
            GoTo HandleED1
        End If

        ' config_to_device returns True on failure, after showing its own message and closing the
        ' port.
        If config_to_device() Then GoTo HandleED1

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ToolStripWarning.Visible = False
        System.Windows.Forms.MessageBox.Show("Configuration Successfully Sent To Device")

        Exit Sub

' This handler is shared by invalid data, a failed send and runtime errors. In each case the sync
' warning stays visible because the device may not match the editor.
HandleED1:
        MsgBox("error loading data")
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        ToolStripWarning.Visible = True
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        On Error GoTo HandleED1

        Me.Cursor = Cursors.WaitCursor

        Dim ftstat As FT_ERRORS
        ' Fills DM600_PROCESS_DATA.DATA. Index 0 holds humidity, 1 temperature, 3 dew point and 6
        ' the relay state, all in Celsius where temperatures apply.
        ftstat = Command_READ_SMART_DISPLAY_PROCESS(dserial, 0)
        If ftstat <> FT_OK Then
            clear_process_data()
            GoTo HandleED1
        End If

        RH_reading.Text = (Format(DM600_PROCESS_DATA.DATA(0), "###0.0")) + " %"

        ' DM600_config.int(2) selects the display units: 0 for Celsius, anything else for
        ' Fahrenheit. The choice follows the last configuration read or edited.
        If (DM600_config.int(2) = 0) Then
            Temperature_reading.Text = (Format(DM600_PROCESS_DATA.DATA(1), "###0.0")) + " °C"
            DewPointReading.Text = (Format(DM600_PROCESS_DATA.DATA(3), "###0.0")) + " °C "
            Dim current_reading_temp_diff As Decimal
            current_reading_temp_diff = (DM600_PROCESS_DATA.DATA(1) - DM600_PROCESS_DATA.DATA(3))
            Reading_temp_diff.Text = (Format(current_reading_temp_diff, "###0.0")) + " °C "
        Else
            ' Fahrenheit uses C*1.8+32, so a reading of 20.0 shows as "68.0 °F".
            Temperature_reading.Text = (Format((DM600_PROCESS_DATA.DATA(1) * 1.8) + 32, "###0.0")) + " °F"
            DewPointReading.Text = (Format((DM600_PROCESS_DATA.DATA(3) * 1.8) + 32, "###0.0")) + " °F"
            Dim current_reading_temp_diff As Decimal
            current_reading_temp_diff = (DM600_PROCESS_DATA.DATA(1) - DM600_PROCESS_DATA.DATA(3))
            ' A difference between two temperatures is scaled without the +32 offset. For example,
            ' 20.0 and 12.0 give 8.0 °C, which shows as "14.4 °F".
            Reading_temp_diff.Text = (Format(current_reading_temp_diff * 1.8, "###0.0")) + " °F"
        End If

        ' Any nonzero relay value shows "On".
        If (CBool(DM600_PROCESS_DATA.DATA(6))) Then
            RLYA.Text = "On"
        Else
            RLYA.Text = "Off"
        End If

        ' read_clock handles its own timer and cursor. A clock failure leaves the readings above
        ' in place and only the date and time unchanged.
        read_clock()

        Me.Cursor = Cursors.Default

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub

' When the command fails, the readouts were blanked before the jump. A runtime error partway
' through can leave some readouts updated and others old.
HandleED1:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub read_clock()

        Me.ActiveControl = Nothing
        Timer1.Enabled = False

        Me.Cursor = Cursors.WaitCursor
        On Error GoTo HandleED1

        Dim ftstat As FT_ERRORS
        ' Fills smart_display_tag_manifest.log_time_now, which the formatting below reads.
        ftstat = Command_READ_DM600_TIME(dserial, 1)

        If ftstat <> FT_OK Then
            GoTo HandleED1
        End If

        Dim day As String, hour As String, min As String, sec As String, mon As String

        ' Fields of 9 or less get a leading zero, so hour 7 becomes "07" and 14 stays "14". The
        ' year is used as it comes.
        If (smart_display_tag_manifest.log_time_now.hours <= 9) Then
            hour = "0" & smart_display_tag_manifest.log_time_now.hours
        Else
            hour = smart_display_tag_manifest.log_time_now.hours
        End If

        If (smart_display_tag_manifest.log_time_now.minutes <= 9) Then
            min = "0" & smart_display_tag_manifest.log_time_now.minutes
        Else
            min = smart_display_tag_manifest.log_time_now.minutes
        End If

        If (smart_display_tag_manifest.log_time_now.seconds <= 9) Then
            sec = "0" & smart_display_tag_manifest.log_time_now.seconds
        Else
            sec = smart_display_tag_manifest.log_time_now.seconds
        End If

        If (smart_display_tag_manifest.log_time_now.day <= 9) Then
            day = "0" & smart_display_tag_manifest.log_time_now.day
        Else
            day = smart_display_tag_manifest.log_time_now.day
        End If

        If (smart_display_tag_manifest.log_time_now.month <= 9) Then
            mon = "0" & smart_display_tag_manifest.log_time_now.month
        Else
            mon = smart_display_tag_manifest.log_time_now.month
        End If

        ' For example, 7:05:09 on day 3 of month 11 gives "07:05:09" and "03/11/" followed by the
        ' year. Both are kept in the shared ecodin fields as well as shown.
        ecodin_time = hour + ":" + min + ":" + sec
        ecodin_date = day + "/" + mon + "/" & smart_display_tag_manifest.log_time_now.year

        'read the dm600 registers and show on the screen
        ReadTime.Text = ecodin_time
        ReadDate.Text = ecodin_date

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

' On failure the date and time labels keep whatever they held before.
HandleED1:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Returns True on failure and False on success, since a Boolean function result starts as
    ''' False. Callers treat True as an error.
    ''' </summary>
    Private Function config_to_device() As Boolean
        On Error GoTo HandleED1

        'write the config
        Dim ftstat As FT_ERRORS
        ftstat = Command_WRITE_SMART_DISPLAY_CONFIG(dserial, 0)

        If ftstat <> FT_OK Then
            On Error GoTo HandleED1
            MsgBox("Error writing config", MsgBoxStyle.Exclamation)
            config_to_device = True
            ' The port is closed after a failed write, so the next command starts a fresh
            ' connection.
            Close_Port()

            Exit Function
        End If
        Exit Function

HandleED1:
        MsgBox("Error writing config", MsgBoxStyle.Exclamation)
        config_to_device = True
        Close_Port()

        Exit Function


    End Function

    Private Sub ToolStripButton1WorkingLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        ' Replaces the configuration with the one saved in the file and shows it. The warning is
        ' raised because the editor may now differ from the device.
        Get_DM650_xml(True, DM650_MODEL)
        write_DM600_config_to_editor()

        Me.Cursor = Cursors.Default
        ToolStripWarning.Visible = True
        Timer1.Enabled = True
    End Sub
    Private Sub ToolStripButton1WorkingSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.Click
        ' The Load button turns red after a save.
        ToolStripButton1WorkingLoad.ForeColor = Color.Red
        Me.Cursor = Cursors.WaitCursor

        ' The editor is copied into DM600_config first. Then the tag, web address, password bytes
        ' and location, which are separate manifest fields, are copied before both are written to
        ' XML.
        write_editor_into_DM600_config()

        smart_display_tag_manifest.Tag_No = ReadTag.Text
        smart_display_tag_manifest.web_address = ReadWebAddress.Text

        smart_display_tag_manifest.password_byte_0 = NumericUpDownPassword1.Value
        smart_display_tag_manifest.password_byte_1 = NumericUpDownPassword2.Value
        smart_display_tag_manifest.password_byte_2 = NumericUpDownPassword3.Value
        smart_display_tag_manifest.password_byte_3 = NumericUpDownPassword4.Value

        smart_display_tag_manifest.latitude = TextBoxLatitude.Text
        smart_display_tag_manifest.longitude = TextBoxLongitude.Text
        Save_DM600_Xml(True, DM650_MODEL)

        Me.Cursor = Cursors.Default
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' Blanks every readout filled by the process read and read_clock. Used on disconnect, before a
    ''' write, and after a failed process read.
    ''' </summary>
    Private Sub clear_process_data()

        RLYA.Text = ""
        RH_reading.Text = ""
        Temperature_reading.Text = ""
        DewPointReading.Text = ""
        Reading_temp_diff.Text = ""
        ReadDate.Text = ""
        ReadTime.Text = ""

    End Sub

    Private Sub ToolStripButtonHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim special As New specialfolder
        Dim path As String = special.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA)

        ' Help files sit under the common application data folder, in a subfolder named after
        ' Supplier_Name. Process.Start opens each one with the viewer Windows associates with PDF
        ' files.
        path = path + "\" + Supplier_Name + "\USB Speed Link Data\USB_Link\Help\710_Help.pdf"
        Process.Start(path)

    End Sub

    Private Sub InputSetup()
        ' Changing the input type or units only raises the sync warning, marking the editor as
        ' changed since the last read or write.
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

    Private Sub UserGuideATEXTransmitterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim special As New specialfolder
        Dim path As String = special.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA)

        path = path + "\" + Supplier_Name + "\USB Speed Link Data\USB_Link\Help\SCH4 Data Sheet.pdf"
        Process.Start(path)

    End Sub

    Private Sub DataSheetStainlessSteelEnclosureToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim special As New specialfolder
        Dim path As String = special.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA)

        path = path + "\" + Supplier_Name + "\USB Speed Link Data\USB_Link\Help\Stainless.pdf"
        Process.Start(path)

    End Sub

    Private Sub ToolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Close() raises FormClosing with a UserClosing reason, so this hides the form and returns
        ' to the calling form rather than disposing it.
        Me.Close()
    End Sub

    Private Sub Calibration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calibration.Click
        ' The calibration panel is shown over the editor and hidden again by ExitCal. It starts
        ' hidden on load, whether or not the Calibration button is visible.
        PanelCal.Visible = True
    End Sub

    Private Sub ExitCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitCal.Click
        PanelCal.Visible = False
    End Sub

End Class
