' Configures a model 161 transmitter through an FTDI USB configurator and shows its live readings.
' Timer1 polls for the configurator and turns the toolbar and panels on or off to match. Read
' pulls the config, device and alignment records into shared structures, and config_to_editor
' copies them into the controls. Write goes the other way, through editorToconfig, then
' config_to_device, then alignment_to_device. Every device action turns Timer1 off while it runs
' and back on afterwards, so polling never runs in the middle of a transfer, and every action
' addresses the device through the serial held in dserial.
Imports System.Threading
Imports System.Management

Partial Public Class VALNOTRA161
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WinForms raises FormClosed only when FormClosing did not cancel, so this runs for closes
    ''' other than a user close, such as application exit or shutdown.
    ''' </summary>
    Private Sub VALNOTRA161_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Timer1.Enabled = False
        Timerscan.Enabled = False
        USB_FTDI.Close_Port()

    End Sub

    ''' <summary>
    ''' A user close is always cancelled, so the form is only hidden and the same instance is reused next
    ''' time. Timers stop first so no poll or scan tick touches the port after it is closed.
    ''' </summary>
    Private Sub VALNOTRA161_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only a user close is cancelled. Any other close reason continues, and FormClosed then
        ' runs as well.
        If e.CloseReason = CloseReason.UserClosing Then e.Cancel = True
        Timerscan.Enabled = False
        Timer1.Enabled = False
        USB_FTDI.Close_Port()
        Me.Hide()
        ' CallingForm is cleared after it is shown again, so a later hide cannot bring back a form
        ' from an earlier opening.
        If IsNothing(CallingForm) = False Then CallingForm.Show()
        CallingForm = Nothing
    End Sub

    Private Sub VALNOTRA161_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The Help and Calibration buttons follow global flags that are read once, when the form
        ' first loads.
        If HELP_ON = True Then
            Help.Visible = True
        Else
            Help.Visible = False
        End If


        If CALIBRATION_ON = False Then
            Calibration.Visible = False
        Else
            Calibration.Visible = True
        End If

        PanelCal.Visible = False
        Me.Text = VALNOTRA161_MODEL & " " & VALNOTRA161_TITLE
        ' The ToolTip is local, but SetToolTip ties it to the controls, so the tips stay active
        ' after Load returns.
        Dim ToolTip1 As New ToolTip()

        ToolTip1.SetToolTip(Ch1Select, " Select units ")
        ToolTip1.SetToolTip(Ch1FullLow, " Low scale temperature/signal ")
        ToolTip1.SetToolTip(Ch1FullHigh, " High scale temperature/signal ")
        ToolTip1.SetToolTip(Ch1Low, "Select or enter low ramge temperature/process value for 4mA output")
        ToolTip1.SetToolTip(Ch1High, "Select or enter high ramge temperature/process value for 20mA output")
        ToolTip1.SetToolTip(ScanRate, "Select or enter desired record update period in minutes")
        ToolTip1.SetToolTip(ButtonScreen, "Start recording - Begin recording data.")
        ToolTip1.SetToolTip(ButtonHalt, "Stop recording - Stop recording data.")

        ScanRate.Value = 1
        PanelTemperatureAlignment.Visible = False
        PanelRHAlignment.Visible = False
        PanelProcessData.Visible = False

        ' loading is True while the controls get their presets and False again before
        ' DefaultToEditor, so the editor fill below runs with loading False.
        loading = True

        Timerscan.Enabled = False
        Me.Cursor = Cursors.Default
        ' Only the connection poll starts here. Timerscan stays off until recording is started.
        Timer1.Enabled = True

        ' Read and Write stay visible but disabled until the first Timer1 tick finds the
        ' configurator.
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
        VALNOTRA161_Tag.Text = ""
        lblDate.Text = Today.ToShortDateString
        Ch1Select.SelectedIndex = 1
        Warning.Visible = False

        PanelMonitor.Visible = False
        ButtonHalt.Visible = False
        ButtonScreen.Visible = False
        ButtonScreen.BackColor = Color.LightGray
        ScanRate.Value = 1
        ToolStripButtonScan.Visible = False

        ' Index 0 on both alignment selectors keeps their panels hidden, because Timer1 shows a
        ' panel only at index 1.
        RHAlignmentSelect.SelectedIndex = 0
        TEMPAlignmentselect.SelectedIndex = 0
        ' These presets match the alignment points that DefaultToEditor stores: 10 and 90 for RH,
        ' 0 and 50 for temperature.
        RHLowPoint.Value = 10
        RHHighPoint.Value = 90

        TempLowPoint.Value = 0
        TempHighpoint.Value = 50

        loading = False

        DefaultToEditor()
    End Sub

    ''' <summary>
    ''' Resets all three shared structures to model 161 defaults and pushes them into the controls.
    ''' model_type is set to 161, the value the Read handler requires. The device install date
    ''' becomes today, but the config copy holds a single space.
    ''' </summary>
    Public Sub DefaultToEditor()
        VALNOTRA160_CONFIG.ch1_output_range = 1
        VALNOTRA160_CONFIG.ch2_output_range = 2
        VALNOTRA160_CONFIG.board_ID = 0
        VALNOTRA160_CONFIG.display_units = 0                 ' current display units
        VALNOTRA160_CONFIG.high_ch1_range = 100
        VALNOTRA160_CONFIG.low_ch1_range = 0

        VALNOTRA160_CONFIG.install_date = " "
        VALNOTRA160_CONFIG.low_ch2_range = -30
        VALNOTRA160_CONFIG.high_ch2_range = 70
        VALNOTRA160_CONFIG.model_type = 161
        VALNOTRA160_CONFIG.not_used2 = 0
        VALNOTRA160_CONFIG.up_scale = 1
        VALNOTRA160_CONFIG.user_alignment_rh = 0
        VALNOTRA160_CONFIG.user_alignment_t = 0

        ' board_ID becomes a single space, and config_to_editor copies it into the tag box, so the
        ' tag shows a space, not an empty box.
        VALNOTRA160_DEVICE.board_ID = " "
        VALNOTRA160_DEVICE.install_date = Today.ToShortDateString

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
    ''' Reads VALNOTRA1700_PROCESS, not VALNOTRA160_DATA, and shows three decimals: elec_value goes
    ''' to the RH box and process_variable to the °C box.
    ''' </summary>
    Private Sub ProcessToEditor()
        RH_data.Text = Format(VALNOTRA1700_PROCESS.elec_value, "###0.000")
        Tamb_DataC.Text = Format(VALNOTRA1700_PROCESS.process_variable, "###0.000")
    End Sub

    ''' <summary>
    ''' The timer stops itself while it checks and restarts at the end, so the interval is counted
    ''' from the end of one poll.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        Dim ftStatus As Byte
        ' A connected configurator puts "USBCON" in dserial, and every later read and write
        ' command uses it. A failed check stores "NO_DEVICE" instead.
        ftStatus = IsDeviceConnected("USBCON")
        If ftStatus = FT_ERRORS.FT_OK Then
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
            ' This blocks the UI thread for 200 ms on every tick that finds the device.
            Thread.Sleep(200)
            ToolStripSeparator1.Visible = True
            ToolStripSeparator2.Visible = True
            ' The alignment panels show only while connected and only when their selector is at
            ' index 1.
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


            ' connection makes "SYNC DEVICE" appear only on the change from disconnected to
            ' connected. Example: ticks that give OK, OK, fail, OK show the prompt on the first
            ' and fourth ticks. Ticks in between leave Warning as it was.
            If Not connection Then
                Warning.Text = "SYNC DEVICE"
                Warning.Visible = True
                connection = True
            End If
        Else
            dserial = "NO_DEVICE"
            ToolStripButtonWrite.Enabled = False
            ToolStripButtonWrite.Visible = True
            ToolStripButtonRead.Enabled = False
            ToolStripButtonRead.Visible = True

            READPROCESS.Enabled = False
            READPROCESS.Visible = False
            ToolStripButtonScan.Visible = False
            ToolStripButtonScan.Enabled = False
            PanelProcessData.Visible = False
            connection = False
            Warning.Visible = True
            Warning.Text = "NO CONFIGURATOR"
            ToolStripSeparator1.Visible = False
            ToolStripSeparator2.Visible = False
            PanelRHAlignment.Visible = False
            PanelTemperatureAlignment.Visible = False
            ' The port is closed on every tick that fails, not only on the first failure.
            Close_Port()
        End If
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Reads config, then device, then alignment, and stops at the first status that is not OK. The
    ''' editor is refreshed only after all three reads succeed and the model check passes.
    ''' </summary>
    Private Sub ToolStripButtonRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.Click

        Dim ftStatus As FT_ERRORS
        Me.Cursor = Cursors.WaitCursor
        Timer1.Enabled = False

        ftStatus = Command_READ_VALNOTRA160_CONFIG(dserial, VALNOTRA160_CONFIG)
        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("UpLoad did not work, check device is connected")
            Timer1.Enabled = True
            Warning.Visible = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ftStatus = Command_READ_VALNOTRA160_DEVICE(dserial, VALNOTRA160_DEVICE)
        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("UpLoad did not work, check device is connected")
            Timer1.Enabled = True
            Warning.Visible = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ftStatus = Command_READ_VALNOTRA160_ALIGNMENT(dserial, VALNOTRA160_ALIGNMENT)
        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("UpLoad did not work, check device is connected")
            Timer1.Enabled = True
            Warning.Visible = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' model_type is checked only after all three reads. loading is held True just while
        ' config_to_editor runs.
        If VALNOTRA160_CONFIG.model_type = 161 Then
            loading = True
            config_to_editor()
            loading = False
        Else
            MsgBox("Wrong device connected")
            Timer1.Enabled = True
            Warning.Visible = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' Warning is hidden only on full success. Every failure path leaves it visible and turns
        ' Timer1 back on.
        Warning.Visible = False
    End Sub

    ''' <summary>
    ''' On Error sends any runtime error to L1. This includes CDec inside editorToconfig failing on
    ''' text in a correction box that is not a number. Each helper returns True on failure, so the
    ''' chain stops at the first True.
    ''' </summary>
    Private Sub ToolStripButtonWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo L1
        clear_process_data()

        ' editorToconfig returns flag_invalid, which it never sets, so this step reaches L1 only
        ' through a raised error.
        If editorToconfig() = True Then GoTo L1
        ' config_to_device closes the port on every path, including success, before the alignment
        ' write is sent.
        If config_to_device() = True Then GoTo L1
        If alignment_to_device() = True Then GoTo L1
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Warning.Visible = False
        MessageBox.Show("Configuration Successfully Sent To Device")
        Exit Sub
' A helper that fails has already shown its own message, so a failed write shows two message
' boxes.
L1:
        MsgBox("error loading data")
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Warning.Visible = True
        Me.Cursor = Cursors.Default
        Warning.Visible = True
    End Sub

    ''' <summary>
    ''' Reads the live values once. Data_1 to Data_5 keep the same values as strings. Example:
    ''' ch1_mA_out 12.3456 shows as "12.346" in CH1_data, but Data_5 holds "12.3". A status that is
    ''' not OK changes nothing, and no message appears.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo L0
        Me.Cursor = Cursors.WaitCursor
        Dim ftStatus As FT_ERRORS
        ftStatus = Command_READ_VALNOTRA160_PROCESS(dserial, VALNOTRA160_DATA)
        If ftStatus = FT_ERRORS.FT_OK Then
            RH_data.Text = Format(VALNOTRA160_DATA.relative_humidity, "###0.0")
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
            Data_6 = " "
            Data_7 = ""
            Data_8 = ""

        End If
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
' A runtime error only restores the timer and cursor, without any message.
L0:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' A status that is not OK shows a message, closes the port and returns False, the same value
    ''' success returns. Only a runtime error that reaches L0 returns True.
    ''' </summary>
    Private Function read_device_into_TX_CONFIG() As Boolean
        On Error GoTo L0
        Dim ftStatus As FT_ERRORS
        ftStatus = Command_READ_CONFIG(dserial, TX_CONFIG, 1)
        If ftStatus <> FT_ERRORS.FT_OK Then
            On Error GoTo L0
            MsgBox("Error reading Config", MsgBoxStyle.Exclamation)
            read_device_into_TX_CONFIG = False
            Close_Port()
            Exit Function
        End If
        Exit Function
L0:
        MessageBox.Show("Error  reading device")
        Close_Port()
        read_device_into_TX_CONFIG = True
    End Function

    ''' <summary>
    ''' Returns True on failure, the convention the Write chain checks. The device record is written
    ''' only if the config write succeeded. The port is closed on every exit.
    ''' </summary>
    Private Function config_to_device() As Boolean
        On Error GoTo L0
        Dim ftStatus As FT_ERRORS
        ftStatus = Command_WRITE_VALNOTRA160_CONFIG(dserial, VALNOTRA160_CONFIG)
        If ftStatus <> FT_ERRORS.FT_OK Then
            On Error GoTo L0
            MsgBox("Error writing config", MsgBoxStyle.Exclamation)
            config_to_device = True
            Close_Port()
            Exit Function
        End If

        ftStatus = Command_WRITE_VALNOTRA160_DEVICE(dserial, VALNOTRA160_DEVICE)
        If ftStatus <> FT_ERRORS.FT_OK Then
            On Error GoTo L0
            MsgBox("Error writing config", MsgBoxStyle.Exclamation)
            config_to_device = True
            Close_Port()
            Exit Function
        End If

        config_to_device = False
        Close_Port()
        Exit Function
L0:
        MsgBox("Error writing config", MsgBoxStyle.Exclamation)
        config_to_device = True
        Close_Port()
    End Function

    ''' <summary>
    ''' Uses the same convention as config_to_device: True means failure, and the port is closed on
    ''' every exit.
    ''' </summary>
    Private Function alignment_to_device() As Boolean
        On Error GoTo L0
        Dim ftStatus As FT_ERRORS
        ftStatus = Command_WRITE_VALNOTRA160_ALIGNMENT(dserial, VALNOTRA160_ALIGNMENT)
        If ftStatus <> FT_ERRORS.FT_OK Then
            On Error GoTo L0
            MsgBox("Error writing config", MsgBoxStyle.Exclamation)
            alignment_to_device = True
            Close_Port()
            Exit Function
        End If

        alignment_to_device = False
        Close_Port()
        Exit Function
L0:
        MsgBox("Error writing config", MsgBoxStyle.Exclamation)
        alignment_to_device = True
        Close_Port()
    End Function

    ''' <summary>
    ''' A stored index outside a ComboBox's items throws ArgumentOutOfRangeException, which L0
    ''' catches. Example: user_alignment_rh = 1 selects the second item, and Timer1 then shows the
    ''' RH panel. InputSetup runs after the units index is set and before the channel 1 range values
    ''' are assigned.
    ''' </summary>
    Private Function config_to_editor() As Boolean

        On Error GoTo L0
        RHAlignmentSelect.SelectedIndex = VALNOTRA160_CONFIG.user_alignment_rh
        TEMPAlignmentselect.SelectedIndex = VALNOTRA160_CONFIG.user_alignment_t
        Ch1Select.SelectedIndex = VALNOTRA160_CONFIG.ch1_output_range
        InputSetup()


        ' Each value goes through a string with one decimal before NumericUpDown converts it back,
        ' so 12.34 becomes 12.3. A value outside the control's limits throws and lands in L0.
        Ch1Low.Value = Format(VALNOTRA160_CONFIG.low_ch1_range, "0.0")
        Ch1High.Value = Format(VALNOTRA160_CONFIG.high_ch1_range, "0.0")


        RHalignCalLow.Text = Format(VALNOTRA160_ALIGNMENT.rh_alignment_1_correction, "0.0")
        RHalignCalhigh.Text = Format(VALNOTRA160_ALIGNMENT.rh_alignment_2_correction, "0.0")
        RHLowPoint.Value = Format(VALNOTRA160_ALIGNMENT.rh_alignment_1_point, "0.0")
        RHHighPoint.Value = Format(VALNOTRA160_ALIGNMENT.rh_alignment_2_point, "0.0")

        TempAlignCalLow.Text = Format(VALNOTRA160_ALIGNMENT.temperature_alignment_1_correction, "0.0")
        TempAlignCalHigh.Text = Format(VALNOTRA160_ALIGNMENT.temperature_alignment_2_correction, "0.0")
        TempLowPoint.Value = Format(VALNOTRA160_ALIGNMENT.temperature_alignment_1_point, "0.0")
        TempHighpoint.Value = Format(VALNOTRA160_ALIGNMENT.temperature_alignment_2_point, "0.0")


        VALNOTRA161_Tag.Text = VALNOTRA160_DEVICE.board_ID
        lblDate.Text = VALNOTRA160_DEVICE.install_date
        sort_display()

        ' Warning is shown after every successful fill. The Read handler hides it again only after
        ' its own steps succeed.
        Warning.Visible = True
        config_to_editor = False
        Exit Function
' The port is closed and True is returned, the failure value used by the other helpers.
L0:
        MessageBox.Show("Error  reading config")
        Close_Port()
        config_to_editor = True
    End Function

    ''' <summary>
    ''' Does the reverse of config_to_editor. It takes the control values as they are, with no
    ''' rounding. Channel 2 range and display units are forced to 0, replacing the -30/70 defaults.
    ''' It has no error handler, so a CDec failure rises to the caller's On Error.
    ''' </summary>
    Public Function editorToconfig() As Boolean
        Dim flag_invalid As Boolean = False

        'alignment
        VALNOTRA160_CONFIG.user_alignment_rh = RHAlignmentSelect.SelectedIndex
        VALNOTRA160_CONFIG.user_alignment_t = TEMPAlignmentselect.SelectedIndex
        VALNOTRA160_CONFIG.ch1_output_range = Ch1Select.SelectedIndex
        VALNOTRA160_CONFIG.ch2_output_range = 0
        VALNOTRA160_CONFIG.display_units = 0    ' set display units same as output
        VALNOTRA160_CONFIG.low_ch1_range = Ch1Low.Value
        VALNOTRA160_CONFIG.high_ch1_range = Ch1High.Value
        VALNOTRA160_CONFIG.low_ch2_range = 0
        VALNOTRA160_CONFIG.high_ch2_range = 0

        ' CDec throws on text that is not numeric. Example: "1.5" gives 1.5D, but "abc" raises an
        ' InvalidCastException.
        VALNOTRA160_ALIGNMENT.rh_alignment_1_correction = CDec(RHalignCalLow.Text)
        VALNOTRA160_ALIGNMENT.rh_alignment_2_correction = CDec(RHalignCalhigh.Text)
        VALNOTRA160_ALIGNMENT.rh_alignment_1_point = RHLowPoint.Value
        VALNOTRA160_ALIGNMENT.rh_alignment_2_point = RHHighPoint.Value

        VALNOTRA160_ALIGNMENT.temperature_alignment_1_correction = CDec(TempAlignCalLow.Text)
        VALNOTRA160_ALIGNMENT.temperature_alignment_2_correction = CDec(TempAlignCalHigh.Text)
        VALNOTRA160_ALIGNMENT.temperature_alignment_1_point = TempLowPoint.Value
        VALNOTRA160_ALIGNMENT.temperature_alignment_2_point = TempHighpoint.Value

        VALNOTRA160_DEVICE.board_ID = VALNOTRA161_Tag.Text
        VALNOTRA160_DEVICE.install_date = lblDate.Text

        ' VALNOTRA16x0_CONFIG mirrors the channel 1 units and range alongside VALNOTRA160_CONFIG.
        VALNOTRA16x0_CONFIG.units = Ch1Select.SelectedIndex
        VALNOTRA16x0_CONFIG.high_range = Ch1High.Value
        VALNOTRA16x0_CONFIG.low_range = Ch1Low.Value

        editorToconfig = flag_invalid
    End Function

    ''' <summary>
    ''' Unlike the Read handler, this runs config_to_editor with loading left False. Timer1 stays
    ''' off until the editor is filled.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.Click

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        ' config_to_editor shows whatever the structures hold after get_VALNOTRA161_xml returns.
        get_VALNOTRA161_xml(True, VALNOTRA161_MODEL)
        config_to_editor()
        Me.Cursor = Cursors.Default
        Warning.Visible = True
        Timer1.Enabled = True
    End Sub


    ''' <summary>
    ''' Does the same read as READPROCESS and also logs one row for each successful read. Timer1
    ''' stays off during the read, but Timerscan itself keeps running.
    ''' </summary>
    Private Sub Timerscan_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timerscan.Tick
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo L0
        Dim ftStatus As FT_ERRORS
        ftStatus = Command_READ_VALNOTRA160_PROCESS(dserial, VALNOTRA160_DATA)
        If ftStatus = FT_ERRORS.FT_OK Then
            RH_data.Text = Format(VALNOTRA160_DATA.relative_humidity, "###0.0")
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
            Data_6 = ""
            Data_7 = ""
            Data_8 = ""
            ' Data_9 and Data_10 are passed on unchanged, so they carry whatever other code last
            ' stored in them.
            Logger.log(CStr(EventCount), Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, False, VALNOTRA161_MODEL, Supplier_Name)
            ' EventCount goes up only after a logged read, so failed reads leave no gaps in the
            ' numbering.
            EventCount += 1
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
L0:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' This only shows the monitor panel with the record button and hides ButtonHalt. Nothing here
    ''' starts Timerscan.
    ''' </summary>
    Private Sub ToolStripButtonScan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.Click
        Me.Refresh()

        PanelMonitor.Visible = True
        ButtonHalt.Visible = False
        ButtonScreen.Visible = True
        ButtonScreen.BackColor = Color.LightGray
        lblMonitor.Visible = True
        lblMonitor.Text = "RECORD"
        lblMonitor.ForeColor = Color.Black

    End Sub


End Class
