' Configures a USB-connected device through an editor form that keeps its settings in the shared
' structure Globals.VALNOTRA16x0_CONFIG. On load the form hides the device-dependent controls,
' fills that structure with defaults and shows them in the editor. Timer1 then polls for a device
' by serial name: when one answers it enables Read, Write and scan and records the name in
' dserial; when none does it disables them and closes the port. Read uploads the device
' configuration into the shared structure and copies it to the controls, while Write copies the
' controls back and sends them. Each button handler stops Timer1 during the transfer and restarts
' it afterwards, so no poll runs in the middle of a read or write.
Partial Public Class VALNOTRA710
    Inherits System.Windows.Forms.Form

    Public WithEvents txtCal50R As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Both timers are stopped before the port is closed, so no later tick runs its device checks
    ''' after the port has been shut.
    ''' </summary>
    Private Sub VALNOTRA710_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Timer1.Enabled = False
        Timerscan.Enabled = False
        USB_FTDI.Close_Port()
    End Sub

    Private Sub VALNOTRA710_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only closes the user starts are intercepted; a close for any other reason goes through
        ' normally and reaches FormClosed.
        If e.CloseReason <> System.Windows.Forms.CloseReason.UserClosing Then Exit Sub
        ' Cancelling the close keeps this form instance alive so it can be shown again, and the
        ' form is hidden instead.
        e.Cancel = True
        Timerscan.Enabled = False
        Timer1.Enabled = False
        USB_FTDI.Close_Port()
        Me.Hide()
        If IsNothing(CallingForm) = False Then
            CallingForm.Show()
        End If
        ' CallingForm is cleared after it is shown, so a later close brings back a caller only if
        ' one has been set again.
        CallingForm = Nothing
    End Sub

    Private Sub VALNOTRA710_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        If Globals.HELP_ON = True Then Help.Visible = True Else Help.Visible = False
        If Customise.CALIBRATION_ON = False Then Calibration.Visible = False Else Calibration.Visible = True


        PanelCal.Visible = False
        Me.Text = Customise.VALNOTRA710_MODEL & " " & Customise.VALNOTRA710_TITLE
        Dim toolTips As ToolTip = New ToolTip
        toolTips.SetToolTip(Me.cboTypeEdit, " Select Input signal/sensor type ")
        toolTips.SetToolTip(Me.cboUnitsEdit, " Select units ")
        toolTips.SetToolTip(Me.txtSignalRangeLow, " Low scale temperature/signal ")
        toolTips.SetToolTip(Me.txtSignalRangeHigh, " High scale temperature/signal ")
        toolTips.SetToolTip(LowRange, "Select or enter low range temperature/process value for 4mA output")
        toolTips.SetToolTip(HighRange, "Select or enter high range temperature/process value for 20mA output")
        toolTips.SetToolTip(ErrorSignal, "Select either upscale or downscale error signal on sensor failure")
        toolTips.SetToolTip(cboUserTrim, "Set front panel user trim buttons on or off")
        toolTips.SetToolTip(ButtonScreen, "Start recording - Begin recording data.")
        toolTips.SetToolTip(ButtonHalt, "Stop recording - Stop recording data.")
        ' Globals.loading stays True while the combo boxes are set to their first entries, and is
        ' cleared before the defaults are loaded.
        Globals.loading = True
        ' Every device-dependent control starts disabled or hidden; Timer1_Tick turns them on once
        ' a device answers.
        Timerscan.Enabled = False
        Cursor = Cursors.Default
        Timer1.Enabled = True
        ToolStripButtonWrite.Enabled = False
        ToolStripButtonWrite.Visible = True
        ToolStripButtonRead.Enabled = False
        ToolStripButtonRead.Visible = True
        ToolStripSeparator1.Visible = False
        ToolStripSeparator2.Visible = False
        READPROCESS.Enabled = False
        READPROCESS.Visible = False
        ToolStripButtonScan.Visible = False
        ToolStripButtonScan.Enabled = False
        Panel3.Visible = False
        toolTips.SetToolTip(ScanRate, "Select or enter desired record update period in minutes")
        ScanRate.Value = 1
        PanelMonitor.Visible = False
        ButtonHalt.Visible = False
        ButtonScreen.Visible = False
        ButtonScreen.BackColor = Color.LightGray
        ScanRate.Value = 1
        ToolStripButtonScan.Visible = False
        ToolStripWarning.Visible = False

        ToolStripWarning.Visible = False
        DisplayReading.Visible = False
        cboUnitsEdit.SelectedIndex = 0
        cboTypeEdit.SelectedIndex = 0

        Globals.loading = False
        ' Unlike the Read path, the defaults are shown while Globals.loading is False.
        DefaultToEditor()
    End Sub
    ''' <summary>
    ''' Resets each field listed here in the shared config to fixed defaults, such as a 0 to 100
    ''' range, setpoints of 100 and hysteresis of 0.1, then shows them through config_to_editor. A
    ''' later Write sends whatever the editor holds at that point.
    ''' </summary>
    Public Sub DefaultToEditor()

        ' These are raw values stored as they are, with no conversion here.
        Globals.VALNOTRA16x0_CONFIG.tc_code = 8
        Globals.VALNOTRA16x0_CONFIG.up_scale = 1
        Globals.VALNOTRA16x0_CONFIG.units = 0
        Globals.VALNOTRA16x0_CONFIG.model_type = 0
        Globals.VALNOTRA16x0_CONFIG.vout_range = 0

        Globals.VALNOTRA16x0_CONFIG.action_A = 1
        Globals.VALNOTRA16x0_CONFIG.action_B = 1
        Globals.VALNOTRA16x0_CONFIG.spare = 0
        Globals.VALNOTRA16x0_CONFIG.low_range = 0
        Globals.VALNOTRA16x0_CONFIG.high_range = 100
        Globals.VALNOTRA16x0_CONFIG.low_trim = 0
        Globals.VALNOTRA16x0_CONFIG.high_trim = 0
        Globals.VALNOTRA16x0_CONFIG.setpoint_A = 100
        Globals.VALNOTRA16x0_CONFIG.hyst_A = 0.1
        Globals.VALNOTRA16x0_CONFIG.setpoint_B = 100
        Globals.VALNOTRA16x0_CONFIG.hyst_B = 0.1
        ' With this True, ProcessToEditor shows process_variable to one decimal in DisplayReading
        ' instead of the mA output.
        display_temperature = True

        config_to_editor()
    End Sub
    ''' <summary>
    ''' Reads Globals.VALNOTRA1700_PROCESS, not the 16x0 config. The "###0.000" format always shows
    ''' three decimals and at least one integer digit, so 12.3456 becomes "12.346" and 0.5 becomes
    ''' "0.500".
    ''' </summary>
    Private Sub ProcessToEditor()
        ElectricalSiganl.Text = Format(Globals.VALNOTRA1700_PROCESS.elec_value, "###0.000")
        ProcessData.Text = Format(Globals.VALNOTRA1700_PROCESS.process_variable, "###0.000")
        mAOUT.Text = Format(Globals.VALNOTRA1700_PROCESS.ma_out, "###0.000")
        If display_temperature = True Then
            DisplayReading.Text = Format(Globals.VALNOTRA1700_PROCESS.process_variable, "###0.0")
        Else : DisplayReading.Text = Format(Globals.VALNOTRA1700_PROCESS.ma_out, "###0.000")
        End If
    End Sub
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        ' The timer is paused while the check runs, which includes a 200 ms sleep on the UI thread
        ' when a device is found, and it is re-enabled once at the end of every path.
        Timer1.Enabled = False
        ' The VALNOTRA710 serial is tried first and DISP_TX only if that fails. dserial records which
        ' one answered, and the Read button later uses it.
        If USB_FTDI.IsDeviceConnected("VALNOTRA710") = Globals.FT_ERRORS.FT_OK Then

            dserial = "VALNOTRA710"
            ToolStripButtonWrite.Enabled = True
            ToolStripButtonWrite.Visible = True
            ToolStripButtonRead.Enabled = True
            ToolStripButtonRead.Visible = True
            READPROCESS.Enabled = True
            READPROCESS.Visible = True
            ToolStripButtonScan.Visible = True
            ToolStripButtonScan.Enabled = True
            Panel3.Visible = True

            Threading.Thread.Sleep(200)
            ToolStripSeparator1.Visible = True
            ToolStripSeparator2.Visible = True

            DisplayReading.Visible = True

            ' connection marks the first tick after a device appears, so "SYNC DEVICE" is set only
            ' then; it is reset to False when no device answers, so a reconnect prompts again.
            If connection = False Then
                ToolStripWarning.Text = "SYNC DEVICE"

                ToolStripWarning.Visible = True

                connection = True
            End If

        Else
            ' DISP_TX is used only when the VALNOTRA710 serial does not answer.
            If USB_FTDI.IsDeviceConnected("DISP_TX") = Globals.FT_ERRORS.FT_OK Then
                dserial = "DISP_TX"
                ToolStripWarning.Visible = True
                ToolStripButtonWrite.Enabled = True
                ToolStripButtonWrite.Visible = True
                ToolStripButtonRead.Enabled = True
                ToolStripButtonRead.Visible = True
                READPROCESS.Enabled = True
                READPROCESS.Visible = True
                ToolStripButtonScan.Visible = True
                ToolStripButtonScan.Enabled = True
                Panel3.Visible = True

                Threading.Thread.Sleep(200)
                ToolStripSeparator1.Visible = True
                ToolStripSeparator2.Visible = True

                DisplayReading.Visible = True
                If connection = False Then
                    ToolStripWarning.Text = "SYNC DEVICE"
                    ToolStripWarning.Visible = True
                    connection = True
                End If


            Else
                ' With neither serial answering, dserial becomes "NO_DEVICE", the transfer
                ' controls are disabled and the port is closed.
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
                ToolStripButtonScan.Visible = False
                ToolStripButtonScan.Enabled = False
                ToolStripSeparator1.Visible = False
                ToolStripSeparator2.Visible = False
                Panel3.Visible = False
                DisplayReading.Visible = False

                USB_FTDI.Close_Port()
            End If

        End If


        Timer1.Enabled = True
    End Sub

    Private Sub ToolStripButtonRead_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonRead.Click

        Cursor = Cursors.WaitCursor

        Timer1.Enabled = False

        Dim readStatus As Globals.FT_ERRORS
        ' The config is read into the shared structure in place, using whichever serial the last
        ' tick recorded in dserial.
        readStatus = USB_FTDI.Command_READ_VALNOTRA16X0_CONFIG(dserial, Globals.VALNOTRA16x0_CONFIG)

        ' On failure, the timer and cursor are restored before leaving, and the editor controls
        ' are not touched.
        If readStatus <> Globals.FT_ERRORS.FT_OK Then
            MsgBox("UpLoad did not work, check device is connected")
            Timer1.Enabled = True
            Cursor = Cursors.Default
            Exit Sub
        End If
        ' Globals.loading is True only while the read configuration is copied into the editor
        ' controls.
        Globals.loading = True
        config_to_editor()
        Globals.loading = False

        Timer1.Enabled = True
        Cursor = Cursors.Default
        ' Hiding the warning after a good read clears the "SYNC DEVICE" prompt.
        ToolStripWarning.Visible = False
    End Sub

    Private Sub ToolStripButtonWrite_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonWrite.Click
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor

        ' Any runtime error jumps to L1, and so does a True return from editorToconfig or
        ' config_to_device, so True from either one means failure here.
        On Error GoTo L1


        clear_process_data()
        If editorToconfig() = True Then GoTo L1


        If config_to_device() = True Then GoTo L1

        ' The timer is restarted only after the whole transfer finishes, so polling cannot run
        ' while the config is being sent.
        Timer1.Enabled = True
        Cursor = Cursors.Default
        ToolStripWarning.Visible = False
        MessageBox.Show("Configuration Successfully Sent To Device")
        Exit Sub
' This is the shared error exit. It restores the cursor and timer and leaves the warning strip
' visible, still holding its last text.
L1:
        MsgBox("error loading data")
        Cursor = Cursors.Default
        Timer1.Enabled = True
        ToolStripWarning.Visible = True

        Cursor = Cursors.Default
        Exit Sub
    End Sub

End Class
