' A form that edits and transfers settings for a device reached over USB. On load it fills the
' editor from defaults. A polling timer then checks each tick for the "USBCON" device and enables
' or hides the read, write, process and scan controls to match. Read loads the config, device and
' alignment blocks into shared structures and shows them only for model type 162. Write pushes
' editor values through editorToconfig, config_to_device and alignment_to_device in that order. A
' user close hides the form rather than disposing it, stops both timers, closes the port and shows
' the calling form again.
Partial Public Class VALNOTRA162
    Inherits System.Windows.Forms.Form

    Public WithEvents txtCal100R As System.Windows.Forms.TextBox

    Private Sub VALNOTRA162_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Both timers are stopped before Close_Port so that no later Timer1 tick probes the device
        ' again after the port is closed.
        Timer1.Enabled = False
        Timerscan.Enabled = False
        Close_Port()
    End Sub

    Private Sub VALNOTRA162_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A user close is cancelled, so the form stays alive and is only hidden below. Other close
        ' reasons go ahead, but the cleanup below runs in every case.
        If e.CloseReason = CloseReason.UserClosing Then e.Cancel = True
        Timerscan.Enabled = False
        Timer1.Enabled = False
        Close_Port()
        Me.Hide()
        If Not IsNothing(CallingForm) Then
            CallingForm.Show()
        End If
        ' CallingForm is cleared after it is shown, so a later close with no new caller shows
        ' nothing.
        CallingForm = Nothing
    End Sub

    Private Sub VALNOTRA162_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' HELP_ON and CALIBRATION_ON only switch the visibility of these controls; nothing else
        ' here depends on them.
        If HELP_ON Then
            Help.Visible = True
        Else
            Help.Visible = False
        End If
        If (CALIBRATION_ON = False) Then
            Calibration.Visible = False
        Else
            Calibration.Visible = True
        End If
        PanelCal.Visible = False
        Me.Text = VALNOTRA162_MODEL + " " + VALNOTRA162_TITLE
        Dim Tips As New ToolTip()
        Tips.SetToolTip(Me.Ch1Select, " Select units ")
        Tips.SetToolTip(Me.Ch1FullLow, " Low scale temperature/signal ")
        Tips.SetToolTip(Me.Ch1FullHigh, " High scale temperature/signal ")
        Tips.SetToolTip(Me.Ch1Low, "Select or enter low range temperature/process value for 4mA output")
        Tips.SetToolTip(Me.Ch1High, "Select or enter high range temperature/process value for 20mA output")
        Tips.SetToolTip(Me.ScanRate, "Select or enter desired record update period in minutes")
        Tips.SetToolTip(Me.ButtonScreen, "Start recording - Begin recording data.")
        Tips.SetToolTip(Me.ButtonHalt, "Stop recording - Stop recording data.")
        ScanRate.Value = 1
        PanelTemperatureAlignment.Visible = False
        PanelRHAlignment.Visible = False
        PanelProcessData.Visible = False
        ' loading stays True while the control values below are assigned and is cleared before
        ' DefaultToEditor runs.
        loading = True
        Timerscan.Enabled = False
        Cursor = Cursors.Default
        ' Timer1 drives device detection. Read, write and process controls stay disabled until a
        ' tick finds the device.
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
        PanelProcessData.Visible = False
        lblDate.Text = Today.ToShortDateString
        ' Indexes 1 and 2 match the ch1_output_range = 1 and ch2_output_range = 2 defaults set in
        ' DefaultToEditor.
        Ch1Select.SelectedIndex = 1
        Ch2Select.SelectedIndex = 2
        RHAlignmentSelect.SelectedIndex = 0
        TEMPAlignmentselect.SelectedIndex = 0
        PanelMonitor.Visible = False
        ButtonHalt.Visible = False
        ButtonScreen.Visible = False
        ButtonScreen.BackColor = Color.LightGray
        ScanRate.Value = 1
        ToolStripButtonScan.Visible = False
        ' These 10/90 RH and 0/50 temperature points match the alignment points that
        ' DefaultToEditor writes.
        RHLowPoint.Value = 10
        RHHighPoint.Value = 90
        TempLowPoint.Value = 0
        TempHighpoint.Value = 50
        loading = False
        DefaultToEditor()
        VALNOTRA162_Tag.Text = ""
    End Sub

    ''' <summary>
    ''' Resets all three shared structures and then copies the config to the controls through
    ''' config_to_editor. model_type is set to 162, the same value the read handler accepts. Every
    ''' alignment correction starts at zero, with points at 10/90 RH and 0/50 temperature.
    ''' </summary>
    Public Sub DefaultToEditor()
        VALNOTRA160_CONFIG.ch1_output_range = 1
        VALNOTRA160_CONFIG.ch2_output_range = 2
        VALNOTRA160_CONFIG.board_ID = 0
        VALNOTRA160_CONFIG.display_units = 0
        VALNOTRA160_CONFIG.high_ch1_range = 100
        VALNOTRA160_CONFIG.low_ch1_range = 0
        VALNOTRA160_CONFIG.install_date = " "
        VALNOTRA160_CONFIG.low_ch2_range = -30
        VALNOTRA160_CONFIG.high_ch2_range = 70
        VALNOTRA160_CONFIG.model_type = 162
        VALNOTRA160_CONFIG.not_used2 = 0
        VALNOTRA160_CONFIG.up_scale = 1
        VALNOTRA160_CONFIG.user_alignment_rh = 0
        VALNOTRA160_CONFIG.user_alignment_t = 0

        ' The device block gets a single space as board_ID and today's date as its install date,
        ' while the config block's install_date stays a single space.
        VALNOTRA160_DEVICE.board_ID = " "
        VALNOTRA160_DEVICE.install_date = (Today.ToShortDateString)

        VALNOTRA160_ALIGNMENT.rh_alignment_1_correction = 0
        VALNOTRA160_ALIGNMENT.rh_alignment_1_point = 10
        VALNOTRA160_ALIGNMENT.rh_alignment_2_correction = 0
        VALNOTRA160_ALIGNMENT.rh_alignment_2_point = 90
        VALNOTRA160_ALIGNMENT.temperature_alignment_1_correction = 0
        VALNOTRA160_ALIGNMENT.temperature_alignment_1_point = 0
        VALNOTRA160_ALIGNMENT.temperature_alignment_2_correction = 0
        VALNOTRA160_ALIGNMENT.temperature_alignment_2_point = 50
        config_to_editor()

    End Sub

    ''' <summary>
    ''' Reads the VALNOTRA1700_PROCESS structure, not VALNOTRA160_DATA. It shows two fields with
    ''' three decimals; for example, 12.5 becomes "12.500".
    ''' </summary>
    Private Sub ProcessToEditor()
        RH_data.Text = Format(VALNOTRA1700_PROCESS.elec_value, "###0.000")
        Tamb_DataC.Text = Format(VALNOTRA1700_PROCESS.process_variable, "###0.000")

    End Sub


    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        Dim Dev_status As Byte
        ' The timer is paused for the whole tick and re-enabled at the end, so a slow device probe
        ' or the 200 ms sleep cannot let ticks overlap.
        Timer1.Enabled = False
        Dev_status = IsDeviceConnected("USBCON")
        ' A status of 0 is taken as "device present". Any other value goes to the no-device
        ' branch.
        If Dev_status = 0 Then
            ' dserial is the identifier that every read and write command on this form uses, so it
            ' must be set here before those buttons are enabled.
            dserial = "USBCON"
            ToolStripButtonWrite.Enabled = True
            ToolStripButtonWrite.Visible = True
            ToolStripButtonRead.Enabled = True
            ToolStripButtonRead.Visible = True
            READPROCESS.Enabled = True
            READPROCESS.Visible = True
            ToolStripButtonScan.Visible = True
            ToolStripButtonScan.Enabled = True
            PanelProcessData.Visible = True
            Threading.Thread.Sleep(200)
            ToolStripSeparator1.Visible = True
            ToolStripSeparator2.Visible = True
            ' Alignment panels are re-evaluated every tick and appear only when a device is
            ' present and the matching selector is at index 1.
            If RHAlignmentSelect.SelectedIndex = 1 Then
                PanelRHAlignment.Visible = True
            Else
                PanelRHAlignment.Visible = False
            End If
            If TEMPAlignmentselect.SelectedIndex = 1 Then
                PanelTemperatureAlignment.Visible = True
            Else
                PanelTemperatureAlignment.Visible = False
            End If
            ' The connection flag makes "SYNC DEVICE" appear once per attach. When the device is
            ' lost, the flag is reset, so the next attach shows the message again.
            If connection = False Then
                Warning.Text = "SYNC DEVICE"
                Warning.Visible = True
                connection = True
            End If
        Else
            dserial = "NO_DEVICE"
            connection = False
            Warning.Visible = True
            Warning.Text = "NO CONFIGURATOR"
            ToolStripButtonWrite.Enabled = False
            ToolStripButtonWrite.Visible = True
            ToolStripButtonRead.Enabled = False
            ToolStripButtonRead.Visible = True
            READPROCESS.Enabled = False
            READPROCESS.Visible = False
            ToolStripButtonScan.Visible = False
            ToolStripButtonScan.Enabled = False
            PanelProcessData.Visible = False
            ToolStripSeparator1.Visible = False
            ToolStripSeparator2.Visible = False
            PanelRHAlignment.Visible = False
            PanelTemperatureAlignment.Visible = False
            ' With no device, the port is closed on every tick.
            Close_Port()
        End If
        Timer1.Enabled = True

    End Sub

    Private Sub ToolStripButtonRead_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonRead.Click
        'Send Read Data Command
        Cursor = Cursors.WaitCursor
        Dim ftStatus As FT_ERRORS

        ' The timer is paused so that detection ticks cannot touch the port in the middle of the
        ' three reads.
        Timer1.Enabled = False
        ' The three blocks are read in the order config, device, alignment. The first non-OK
        ' status shows a message and skips the rest, including the model check.
        ftStatus = Command_READ_VALNOTRA160_CONFIG(dserial, VALNOTRA160_CONFIG)
        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("UpLoad did not work, check device is connected")
            Timer1.Enabled = True
            Cursor = Cursors.Default
            Exit Sub
        End If
        ftStatus = Command_READ_VALNOTRA160_DEVICE(dserial, VALNOTRA160_DEVICE)
        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("UpLoad did not work, check device is connected")
            Timer1.Enabled = True
            Cursor = Cursors.Default

            Exit Sub
        End If
        ftStatus = Command_READ_VALNOTRA160_ALIGNMENT(dserial, VALNOTRA160_ALIGNMENT)
        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("UpLoad did not work, check device is connected")
            Timer1.Enabled = True
            Cursor = Cursors.Default

            Exit Sub
        End If
        ' The model check runs only after all three reads succeed. Values reach the screen only
        ' for model 162, with loading held True during the copy.
        If VALNOTRA160_CONFIG.model_type = 162 Then
            loading = True
            config_to_editor() 'copy data to screen
            loading = False
        Else
            MsgBox("Wrong device connected")
            Timer1.Enabled = True
            Cursor = Cursors.Default
            Exit Sub
        End If
        ' Clearing Warning marks a successful read; the tick does not show "SYNC DEVICE" again
        ' while the device stays attached.
        Warning.Visible = False
        Timer1.Enabled = True

        Cursor = Cursors.Default

    End Sub

    Private Sub ToolStripButtonWrite_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonWrite.Click
        'Send WriteData command to device
        Dim A_Error As Boolean

        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        ' Runtime errors jump to the same exit as a True (error) result from the three steps
        ' below.
        On Error GoTo get_out
        clear_process_data()
        ' Each step returns True on error and stops the sequence. A failure in alignment_to_device
        ' therefore comes after config_to_device has already run.
        A_Error = editorToconfig()
        If A_Error = True Then
            GoTo get_out
        End If
        A_Error = config_to_device()
        If A_Error = True Then
            GoTo get_out
        End If
        A_Error = alignment_to_device()
        If A_Error = True Then
            GoTo get_out
        End If

        Timer1.Enabled = True
        Cursor = Cursors.Default
        Warning.Visible = False
        MessageBox.Show("Configuration Successfully Sent To Device")
        Exit Sub

get_out:
        MsgBox("error loading data")
        Cursor = Cursors.Default
        Timer1.Enabled = True
        ' Warning is left visible after a failed write.
        Warning.Visible = True

        Cursor = Cursors.Default

    End Sub


    ''' <summary>
    ''' Handles READPROCESS: reads one process sample, shows it and logs it. Nothing is shown and no
    ''' message appears when the status is not OK.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles READPROCESS.Click
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor


        On Error GoTo get_out
        Cursor = Cursors.WaitCursor

        Dim ftStatus As FT_ERRORS
        ftStatus = Command_READ_VALNOTRA160_PROCESS(dserial, VALNOTRA160_DATA)
        If ftStatus = FT_ERRORS.FT_OK Then
            RH_data.Text = Format(VALNOTRA160_DATA.relative_humidity, "###0.0")
            ' Log values use one decimal. The mA channels below show three decimals on screen but
            ' only one in the log; for example, 4.0125 displays as "4.013" and logs as "4.0".
            Data_1 = Format(VALNOTRA160_DATA.relative_humidity, "###0.0")
            Tamb_DataC.Text = Format(VALNOTRA160_DATA.PT100_temperature_C, "###0.0")
            Data_2 = Format(VALNOTRA160_DATA.PT100_temperature_C, "###0.0")
            Tamb_DataF.Text = Format(VALNOTRA160_DATA.PT100_temperature_F, "###0.0")
            Tdiff_data_c.Text = Format(VALNOTRA160_DATA.deltaT_C, "###0.0")
            Data_3 = Format(VALNOTRA160_DATA.deltaT_C, "###0.0")
            Tdiff_data_F.Text = Format(VALNOTRA160_DATA.deltaT_F, "###0.0")
            DewPointC.Text = Format(VALNOTRA160_DATA.dew_point_C, "###0.0")
            Data_4 = Format(VALNOTRA160_DATA.dew_point_C, "###0.0")
            DewPointF.Text = Format(VALNOTRA160_DATA.dew_point_F, "###0.0")
            CH1_data.Text = Format(VALNOTRA160_DATA.ch1_mA_out, "###0.000")
            Data_5 = Format(VALNOTRA160_DATA.ch1_mA_out, "###0.0")
            CH2_Data.Text = Format(VALNOTRA160_DATA.ch2_mA_out, "###0.000")
            Data_6 = Format(VALNOTRA160_DATA.ch2_mA_out, "###0.0")
            ' Data_7 and Data_8 are blanked, while Data_9 and Data_10 are passed with whatever
            ' values they already hold.
            Data_7 = ""
            Data_8 = ""

            log(CStr(EventCount), Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, _
                  Data_9, Data_10, False, VALNOTRA162_MODEL, Supplier_Name)
            ' EventCount advances only after a successful read, so logged numbers run in sequence
            ' without gaps.
            EventCount += 1
        End If
        Cursor = Cursors.Default
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
get_out:
        Timer1.Enabled = True
        Cursor = Cursors.Default

    End Sub



    ''' <summary>
    ''' Returns False both on success and when the status is not OK; the latter also shows a message
    ''' and closes the port. It returns True only when a runtime error reaches get_out. The result
    ''' alone therefore does not separate a failed status from a good read.
    ''' </summary>
    Private Function read_device_into_TX_CONFIG() As Boolean
        On Error GoTo get_out
        Dim status As FT_ERRORS
        status = Command_READ_CONFIG(dserial, TX_CONFIG, 1)
        If status <> FT_ERRORS.FT_OK Then
            On Error GoTo get_out
            MsgBox("Error reading Config", MsgBoxStyle.Exclamation)
            read_device_into_TX_CONFIG = False
            ' The port is closed on both failure paths, so a later command must reopen it.
            USB_FTDI.Close_Port()
            Exit Function
        Else
            read_device_into_TX_CONFIG = False
        End If
        Exit Function
get_out:
        MessageBox.Show("Error  reading device")
        USB_FTDI.Close_Port()
        read_device_into_TX_CONFIG = True

    End Function

End Class
