' Manages the DM650VI configuration form's lifetime and its link to a USB device. Loading resets
' the editor controls and the shared configuration, calibration and manifest records, then starts
' a timer that polls for the device named VA_IND1. When the device appears, the read and write
' controls are enabled, and on first detection the user is offered a read that fills the editor
' and then reads the manifest. When the device disappears, the port is closed and process data
' cleared. Writing converts the editor into the configuration, then sends the manifest and then
' the configuration, and each transfer pauses and restarts the timer.
Imports System.IO.Ports

Imports System.Management

Partial Public Class DM650VI
    Inherits System.Windows.Forms.Form

    Private Sub DM650VI_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
    End Sub

    Private Sub DM650VI_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Runs only for closes that FormClosing lets through, because user closes are cancelled
        ' there and turned into a hide.
        Timer1.Enabled = False
        Close_Port()
    End Sub
    Private Sub DM650VI_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing is refused while any connection wizard form is open, whatever the close reason.
        Dim openConnectionWizards = Application.OpenForms().OfType(Of DM650ConnectionWizard).Any
        If openConnectionWizards Then
            MessageBox.Show("Please close connection diagram before exiting")
            e.Cancel = True
        Else
            ' Closes not started by the user, such as Windows shutdown or the application exiting,
            ' proceed normally and reach FormClosed.
            If e.CloseReason <> System.Windows.Forms.CloseReason.UserClosing Then Exit Sub
            ' A user close becomes a hide, so the form instance and its fields survive. The
            ' polling timer and port are therefore stopped here by hand instead of by FormClosed.
            e.Cancel = True ' match form closing of dm600
            Timer1.Enabled = False
            Close_Port()
            Me.Hide()
            ' Control returns to whichever form opened this one. The reference is then cleared so
            ' a later hide does not reshow a stale caller.
            If Not IsNothing(CallingForm) Then
                CallingForm.Show()
            End If
            CallingForm = Nothing
        End If
    End Sub
    Private Sub SEMDM650VI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If HELP_ON = True Then Help.Visible = True Else Help.Visible = False
        If CALIBRATION_ON = False Then Calibration.Visible = False Else Calibration.Visible = True
        PanelCal.Visible = False

        Me.Text = DM650VI_MODEL & " " & DM650VI_TITLE
        Dim MyToolTip As New ToolTip
        ' loading stays True while defaults are set, so Draw_X_Y_Grid_Sections, which returns
        ' early while loading is True, does nothing during the reset.
        loading = True
        TextBoxLatitude.Text = "0.0"
        TextBoxLongitude.Text = "0.0"
        Me.Cursor = Cursors.Default
        ' The timer starts polling now, but the read and write buttons stay disabled until a tick
        ' finds the device.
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
        PresetValue.Visible = False
        PanelSignalSet.Visible = True
        cboDecimalPlaces.SelectedIndex = 0
        ComboBoxNullDigits.SelectedIndex = 0
        ToolStripWarning.Visible = False

        log_year(5100) = 0
        log_PV(5100) = 0
        log_Seconds(5100) = 0
        log_day(5100) = 0
        log_month(5100) = 0
        log_minutes(5100) = 0
        log_hours(5100) = 0
        log_alarm_flag(5100) = 0

        ' Every manifest field is reset to Nothing so no value from an earlier read remains in the
        ' shared record until ReadManifest fills it again.
        smart_display_tag_manifest.ID = Nothing
        smart_display_tag_manifest.Tag_No = Nothing
        smart_display_tag_manifest.web_address = Nothing
        smart_display_tag_manifest.log_pointer = Nothing
        smart_display_tag_manifest.Log_Rate = Nothing
        smart_display_tag_manifest.Log_Type = Nothing
        smart_display_tag_manifest.model = Nothing
        smart_display_tag_manifest.sensor = Nothing
        smart_display_tag_manifest.battery = Nothing
        smart_display_tag_manifest.delayed_start = Nothing
        smart_display_tag_manifest.delayed_start_state = Nothing
        smart_display_tag_manifest.log_full = Nothing
        smart_display_tag_manifest.Log_rollover = Nothing
        smart_display_tag_manifest.file_No_Logs = Nothing
        smart_display_tag_manifest.Max_Logs = Nothing
        smart_display_tag_manifest.latitude = Nothing
        smart_display_tag_manifest.longitude = Nothing
        smart_display_tag_manifest.low_PV_range = Nothing
        smart_display_tag_manifest.high_PV_range = Nothing
        smart_display_tag_manifest.min_PV_range = Nothing
        smart_display_tag_manifest.max_PV_range = Nothing
        smart_display_tag_manifest.float_1 = Nothing
        smart_display_tag_manifest.PV = Nothing
        smart_display_tag_manifest.no_logs = Nothing
        smart_display_tag_manifest.spare_int = Nothing

        smart_display_tag_manifest.password_byte_0 = Nothing
        smart_display_tag_manifest.password_byte_2 = Nothing
        smart_display_tag_manifest.password_byte_3 = Nothing
        smart_display_tag_manifest.password_byte_1 = Nothing
        smart_display_tag_manifest.start_time = Nothing
        smart_display_tag_manifest.log_time_now = Nothing
        smart_display_tag_manifest.stop_time = Nothing
        smart_display_tag_manifest.min_log_time = Nothing
        smart_display_tag_manifest.max_log_time = Nothing

        ' Only indexes 0 to 7 of both calibration arrays are cleared.
        DM600_CAL.out_cal(0) = Nothing
        DM600_CAL.out_cal(1) = Nothing
        DM600_CAL.out_cal(2) = Nothing
        DM600_CAL.out_cal(3) = Nothing
        DM600_CAL.out_cal(4) = Nothing
        DM600_CAL.out_cal(5) = Nothing
        DM600_CAL.out_cal(6) = Nothing
        DM600_CAL.out_cal(7) = Nothing
        DM600_CAL.in_cal(0) = Nothing
        DM600_CAL.in_cal(1) = Nothing
        DM600_CAL.in_cal(2) = Nothing
        DM600_CAL.in_cal(3) = Nothing
        DM600_CAL.in_cal(4) = Nothing
        DM600_CAL.in_cal(5) = Nothing
        DM600_CAL.in_cal(6) = Nothing
        DM600_CAL.in_cal(7) = Nothing
        DM600_config.int(7) = Nothing
        ' loading is cleared before the drawing calls below, since the section routine does
        ' nothing while it is True.
        loading = False
        CheckForAdvanced()
        DefaultToEditor()
        Draw_X_Y_Grid_Sections()
        Draw_X_Y_Grid_Profile()
        Draw_X_Y_Grid1()
    End Sub

    Private Sub ProcessToEditor()
        ' The format "###0.000" always shows three decimals and at least one integer digit, so
        ' 0.25 becomes "0.250" and 1234.5678 becomes "1234.568".
        RawSignal.Text = Format(VALNOTRA1700_PROCESS.elec_value, "###0.000")
        mA_In.Text = Format(VALNOTRA1700_PROCESS.process_variable, "###0.000")
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The timer is stopped for the whole tick so the modal prompt and the device read below
        ' cannot start an overlapping tick. It is restarted at the end in both branches.
        Timer1.Enabled = False
        Dim reply As String
        If USB_FTDI.IsDeviceConnected("VA_IND1") = FT_ERRORS.FT_OK Then

            dserial = "VA_IND1"
            ToolStripButtonWrite.Enabled = True
            ToolStripButtonWrite.Visible = True
            ToolStripButtonRead.Enabled = True
            ToolStripButtonRead.Visible = True
            READPROCESS.Enabled = True
            READPROCESS.Visible = True
            Panel3.Visible = True
            ToolStripSeparator1.Visible = True
            ToolStripSeparator2.Visible = True
            ' connection is False until a device has been seen, so the prompt appears once per
            ' connection. Later ticks only keep the controls enabled.
            If connection = 0 Then
                System.Threading.Thread.Sleep(200)

                reply = MsgBox("New device connected, read device ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "?")

                ' Declining leaves a SYNC DEVICE warning on the toolbar, which stays until a
                ' successful read or write hides it.
                If reply = vbNo Then
                    ToolStripWarning.Visible = True
                    ToolStripWarning.Text = "SYNC DEVICE"
                Else
                    Me.Cursor = Cursors.WaitCursor
                    ' The read handler is called directly, with the write button as sender, which
                    ' the handler does not use. It restarts Timer1 itself before returning here.
                    ToolStripButtonRead_Click(ToolStripButtonWrite, EventArgs.Empty) 'load this into config then sync 
                    Me.Cursor = Cursors.Default
                End If
                connection = True
            Else
                connection = True
            End If
        Else
            ' Losing the device resets connection so the next detection prompts again. It also
            ' closes the port and clears process data so nothing from the removed device is kept.
            connection = False
            ToolStripWarning.Visible = True
            ToolStripWarning.Text = "NO DEVICE CONNECTED"
            dserial = "NO_DEVICE"
            ToolStripButtonWrite.Enabled = False
            ToolStripButtonWrite.Visible = True
            ToolStripButtonRead.Enabled = False
            ToolStripButtonRead.Visible = True
            READPROCESS.Enabled = False
            READPROCESS.Visible = False
            ToolStripSeparator1.Visible = False
            ToolStripSeparator2.Visible = False
            Panel3.Visible = False
            Close_Port()
            clear_process_data()
        End If
        Timer1.Enabled = True
    End Sub

    Public Sub ReadManifest()
        Me.Cursor = Cursors.WaitCursor
        Dim result As FT_ERRORS

        ' A runtime error jumps to err, which only restores the cursor and shows no message. A
        ' non-OK status from the command reports an error instead.
        On Error GoTo err
        result = Command_READ_DM600_LOG_MANIFEST(dserial, 1)
        If result <> FT_ERRORS.FT_OK Then
            MsgBox("Error reading calibration")
            Me.Cursor = Cursors.Default
            Exit Sub
        Else
        End If
        Me.Cursor = Cursors.Default
        Exit Sub

err:
        Me.Cursor = Cursors.Default

    End Sub

    Public Sub WriteManifest()
        ' A runtime error shows the send error and then uses Resume Next, so execution continues
        ' after the failing statement rather than leaving the sub.
        On Error GoTo err
        Me.Cursor = Cursors.WaitCursor
        Dim result As FT_ERRORS
        result = Command_WRITE_SMART_DISPLAY_MANIFEST(dserial, 1)

        If result <> FT_ERRORS.FT_OK Then 'blank card
            MsgBox("Error Sending Configuration")
        Else
        End If
        Me.Cursor = Cursors.Default

        Exit Sub
err:
        MsgBox("Error Sending Configuration")
        Me.Cursor = Cursors.Default

        Resume Next
    End Sub


    Public Sub Draw_X_Y_Grid_Sections()
        ' Returns early while the form is loading. Otherwise it copies display messages 0 to 6,
        ' seven in all, into their text boxes.
        If loading = True Then Exit Sub
        TextBoxmessage0.Text = DM600_config.display_message(0)
        TextBoxmessage1.Text = DM600_config.display_message(1)
        TextBoxmessage2.Text = DM600_config.display_message(2)
        TextBoxmessage3.Text = DM600_config.display_message(3)
        TextBoxmessage4.Text = DM600_config.display_message(4)
        TextBoxmessage5.Text = DM600_config.display_message(5)
        TextBoxmessage6.Text = DM600_config.display_message(6)
    End Sub


    Private Sub ToolStripButtonRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.Click
        Dim result As FT_ERRORS
        Me.Cursor = Cursors.WaitCursor
        ' Focus moves to a label before the read, taking it off whichever editor control held it.
        Label63.Focus()
        Timer1.Enabled = False
        ' The poll is paused for the transfer and restarted on both outcomes below.
        result = Command_READ_SMART_DISPLAY_CONFIG(dserial, 0)

        If result <> FT_ERRORS.FT_OK Then
            MsgBox("UpLoad did not work, check device is connected")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
        Else
            ' On success the configuration goes into the editor first, then the advanced check and
            ' the manifest read run. The manifest read reports its own errors and does not change
            ' the outcome here.
            write_DM650VI_config_to_editor()
            CheckForAdvanced()
            ReadManifest()

            Timer1.Enabled = True

            Me.Cursor = Cursors.Default
            ToolStripWarning.Visible = False
        End If
    End Sub
    Private Sub ToolStripButtonWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.Click
        ' result_out starts False. Both write_editor_into_DM650VI_config and config_to_device
        ' return True to signal failure, as the branches below show.
        Dim result_out As Boolean = Nothing
        Timer1.Enabled = False

        Me.Cursor = Cursors.WaitCursor
        ' Focus passes through the tab control to a label, and the form is repainted, before any
        ' data is taken from the editor.
        TabControl1.Focus()
        Label7.Focus()
        Me.Refresh()

        On Error GoTo err_labhel
        clear_process_data()
        Me.Cursor = Cursors.WaitCursor
        result_out = write_editor_into_DM650VI_config()
        ' The manifest is sent right after the editor conversion and before its result is checked,
        ' so it goes out even when the conversion reported failure.
        WriteManifest()
        Me.Cursor = Cursors.WaitCursor

        ' Only a successful conversion leads to sending the configuration. A conversion failure
        ' falls through to err_labhel.
        If Not result_out Then ' error loading config
            result_out = config_to_device()
            ' A True from config_to_device counts as failure and takes the same error path.
            If result_out = True Then GoTo err_labhel
            Timer1.Enabled = True

            Me.Cursor = Cursors.Default
            ToolStripWarning.Visible = False
            Exit Sub
        End If
' Reached on conversion failure, send failure or any runtime error. It reports the problem,
' restarts the timer and leaves the toolbar warning shown.
err_labhel:
        MsgBox("error loading data")
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        ToolStripWarning.Visible = True
        Me.Cursor = Cursors.Default
    End Sub
End Class
