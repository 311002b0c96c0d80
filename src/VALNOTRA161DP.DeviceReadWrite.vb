' A configuration form for one device model, reached over a USB link that is identified by the
' dserial string. Timer1 polls for the configurator and turns the read, write and process controls
' on or off. Read fills the shared VALNOTRA160_CONFIG, VALNOTRA160_DEVICE and
' VALNOTRA160_ALIGNMENT records, and config_to_editor copies them into the controls. Write goes
' the other way: editorToconfig, then config_to_device, then alignment_to_device. Every device
' action stops Timer1 first and restarts it on each exit path, so no connection poll runs during a
' transfer.
Imports SysaRex.Globals
Imports System.Threading


Partial Public Class VALNOTRA161DP
    Inherits System.Windows.Forms.Form

#Region " Windows Form ... "
    ''' <summary>
    ''' FormClosed follows only a close that FormClosing did not cancel, which means any reason
    ''' other than UserClosing. Timers stop again here, and the port is closed a second time.
    ''' </summary>
    Private Sub VALNOTRA161DP_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Timer1.Enabled = False
        Timerscan.Enabled = False
        USB_FTDI.Close_Port()
    End Sub
    ''' <summary>
    ''' A user close is always cancelled, so the form is only hidden and can be shown again. Timers stop
    ''' before the port is closed, so no tick touches it afterwards.
    ''' </summary>
    Private Sub VALNOTRA161DP_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then e.Cancel = True
        Timerscan.Enabled = False
        Timer1.Enabled = False
        USB_FTDI.Close_Port()
        Me.Hide()
        ' The calling form is shown again and the reference is then cleared, so a later close
        ' returns to no form unless CallingForm is set again.
        If Not IsNothing(CallingForm) Then
            CallingForm.Show()
        End If
        CallingForm = Nothing
    End Sub
    Private Sub VALNOTRA161DP_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The Help and Calibration buttons follow the global HELP_ON and CALIBRATION_ON flags each
        ' time the form loads.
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
        Me.Text = VALNOTRA161DP_MODEL + " " + VALNOTRA161DP_TITLE
        Dim t As New ToolTip
        t.SetToolTip(Ch1Select, " Select units ")
        t.SetToolTip(Ch1FullLow, " Low scale temperature/signal ")
        t.SetToolTip(Ch1FullHigh, " High scale temperature/signal ")
        t.SetToolTip(Ch1Low, "Select or enter low ramge temperature/process value for 4mA output")
        t.SetToolTip(Ch1High, "Select or enter high ramge temperature/process value for 20mA output")
        t.SetToolTip(ScanRate, "Select or enter desired record update period in minutes")
        t.SetToolTip(ButtonScreen, "Start recording - Begin recording data.")
        t.SetToolTip(ButtonHalt, "Stop recording - Stop recording data.")


        ScanRate.Value = 1


        PanelTemperatureAlignment.Visible = False
        PanelRHAlignment.Visible = False
        PanelProcessData.Visible = False

        ' The loading flag is True only while these control defaults are assigned, and it is
        ' cleared before DefaultToEditor runs. The Read button brackets config_to_editor with the
        ' same flag.
        loading = True
        Timerscan.Enabled = False
        Me.Cursor = Cursors.Default
        ' Polling starts here. The read, write and process buttons stay disabled until a Timer1
        ' tick finds the configurator.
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
        VALNOTRA161DP_Tag.Text = ""
        lblDate.Text = Today.ToShortDateString
        ' Index 1 matches the ch1_output_range of 1 that DefaultToEditor then writes, so the
        ' selector does not change when the defaults are pushed back into it.
        Ch1Select.SelectedIndex = 1
        PanelMonitor.Visible = False
        ButtonHalt.Visible = False
        ButtonScreen.Visible = False
        ButtonScreen.BackColor = Color.LightGray
        ScanRate.Value = 1

        ToolStripButtonScan.Visible = False
        RHAlignmentSelect.SelectedIndex = 0
        TEMPAlignmentselect.SelectedIndex = 0
        DisplaySelect.SelectedIndex = 0
        RHLowPoint.Value = 10
        RHHighPoint.Value = 90
        TempLowPoint.Value = 0
        TempHighpoint.Value = 50
        loading = False
        DefaultToEditor()
        Warning.Visible = False
    End Sub
    ''' <summary>
    ''' The alignment points here match the control defaults set in Load: RH 10 and 90, temperature
    ''' 0 and 50. The editor takes its date from VALNOTRA160_DEVICE, which is today, not from the blank
    ''' VALNOTRA160_CONFIG date.
    ''' </summary>
    Public Sub DefaultToEditor()

        ' These factory defaults go into the shared records, and config_to_editor then shows them.
        ' model_type &HA3 is the same value the Read button requires. The channel 2 values -30 and
        ' 70 stay in memory only: editorToconfig sets both to 0 before any Write sends the record.
        VALNOTRA160_CONFIG.ch1_output_range = 1
        VALNOTRA160_CONFIG.ch2_output_range = 2
        VALNOTRA160_CONFIG.board_ID = 0
        VALNOTRA160_CONFIG.display_units = 0
        VALNOTRA160_CONFIG.high_ch1_range = 100
        VALNOTRA160_CONFIG.low_ch1_range = 0
        VALNOTRA160_CONFIG.install_date = " "
        VALNOTRA160_CONFIG.low_ch2_range = -30
        VALNOTRA160_CONFIG.high_ch2_range = 70
        VALNOTRA160_CONFIG.model_type = &HA3
        VALNOTRA160_CONFIG.not_used2 = 0
        VALNOTRA160_CONFIG.up_scale = 1


        VALNOTRA160_CONFIG.user_alignment_rh = 0
        VALNOTRA160_CONFIG.user_alignment_t = 0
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
    Private Sub ProcessToEditor()
        ' Both values are shown with three decimals, so 12.5 becomes "12.500". The source record
        ' is VALNOTRA1700_PROCESS, not the VALNOTRA160_DATA record that READPROCESS fills.
        RH_data.Text = Format(VALNOTRA1700_PROCESS.elec_value, "###0.000")
        Tamb_DataC.Text = Format(VALNOTRA1700_PROCESS.process_variable, "###0.000")
    End Sub
#End Region
#Region "Open port to Scan for Hardware Connectionns"
    ' Scanning to find USB ports
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Disabling the timer here and enabling it at the end restarts its interval. The next poll
        ' therefore comes one full interval after this one finishes.
        Timer1.Enabled = False
        Dim dev_con As Byte = USB_FTDI.IsDeviceConnected("USBCON")
        ' A result of 0 from IsDeviceConnected is treated as connected. Any other value takes the
        ' disconnected branch and closes the port.
        If dev_con = 0 Then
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
            Thread.Sleep(200)
            ToolStripSeparator1.Visible = True
            ToolStripSeparator2.Visible = True
            ' Each alignment panel is shown only while its selector is at index 1, and only while
            ' a device is connected.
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
            ' connection is compared with False. "SYNC DEVICE" is therefore raised once on the
            ' first tick after a connect, and connection is then set True so later ticks leave
            ' Warning alone.
            If connection = CBool(0) Then
                Warning.Text = "SYNC DEVICE"
                Warning.Visible = True
                connection = True
            End If
        Else
            ' Clearing connection here means the next reconnect shows "SYNC DEVICE" again. Setting
            ' dserial to "NO_DEVICE" means any command sent before then names no real device.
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
            USB_FTDI.Close_Port()
        End If
        Timer1.Enabled = True
    End Sub
#End Region
#Region "ToolStripButtonRead_Click"

    Private Sub ToolStripButtonRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.Click
        Me.Cursor = Cursors.WaitCursor
        Timer1.Enabled = False
        Dim ftStatus As FT_ERRORS
        ' The three records are read in a fixed order: config, then device, then alignment. The
        ' first failure shows a message, restores the timer and cursor, and leaves the editor
        ' unchanged.
        ftStatus = USB_LOOP.Command_READ_VALNOTRA160_CONFIG(dserial, VALNOTRA160_CONFIG)
        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("UpLoad did not work, check device is connected")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ftStatus = USB_LOOP.Command_READ_VALNOTRA160_DEVICE(dserial, VALNOTRA160_DEVICE)
        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("UpLoad did not work, check device is connected")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ftStatus = USB_LOOP.Command_READ_VALNOTRA160_ALIGNMENT(dserial, VALNOTRA160_ALIGNMENT)
        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("UpLoad did not work, check device is connected")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' The model check runs only after all three reads succeed. For any model_type other than
        ' &HA3 the editor is not refreshed, even though the shared records already hold the new
        ' data.
        If VALNOTRA160_CONFIG.model_type = &HA3 Then
            loading = True
            config_to_editor()
            loading = False
        Else
            MsgBox("Wrong device connected")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Warning.Visible = False
    End Sub
#End Region
#Region "ToolStripButtonWrite_Click"

    Private Sub ToolStripButtonWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim ERR As Boolean
        ' Any runtime error in the steps below jumps to Final. For example, CDec on a blank or
        ' non-numeric alignment correction inside editorToconfig ends up there.
        On Error GoTo Final
        clear_process_data()
        ERR = editorToconfig()
        If ERR = True Then Exit Sub
        ' Alignment is written only after config and device both succeed. When a step fails, the
        ' user sees that function's own message and then "error loading data" from Final.
        ERR = config_to_device()
        If ERR = True Then GoTo Final
        ERR = alignment_to_device()
        If ERR = True Then GoTo Final

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Warning.Visible = False
        Exit Sub
Final:
        MsgBox("error loading data")
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Warning.Visible = True
        Me.Cursor = Cursors.Default
    End Sub
#End Region
#Region "ToolStripButton1_Click 1 cycle raw data readings"


    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo Final
        Me.Cursor = Cursors.WaitCursor
        Dim ftStatus As FT_ERRORS
        ' A single reading is taken. A status other than FT_OK changes nothing on screen and shows
        ' no message.
        ftStatus = USB_LOOP.Command_READ_VALNOTRA160_PROCESS(dserial, VALNOTRA160_DATA)
        If ftStatus = FT_ERRORS.FT_OK Then

            ' "###0.0" rounds to one decimal and always keeps at least one integer digit, so 0.04
            ' shows as "0.0" and 1234.56 as "1234.6". Data_1 to Data_5 receive the same strings as
            ' the labels.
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
            ' The mA label keeps three decimals, but Data_5 keeps only one. For example, 12.3456
            ' shows as "12.346" while Data_5 holds "12.3". Data_6 to Data_8 are blanked, so only
            ' five values carry data.
            CH1_data.Text = Format(VALNOTRA160_DATA.ch1_mA_out, "###0.000")
            Data_5 = Format(VALNOTRA160_DATA.ch1_mA_out, "###0.0")
            Data_6 = ""
            Data_7 = ""
            Data_8 = ""
        End If
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
Final:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub
#End Region
#Region "Communicate with USB device"
    ''' <summary>
    ''' This reads through USB_FTDI into TX_CONFIG with a count of 1, unlike the USB_LOOP reads
    ''' above. A non-OK status shows a message, closes the port and returns False. A runtime error
    ''' returns True.
    ''' </summary>
    Private Function read_device_into_TX_CONFIG() As Boolean
        On Error GoTo Final
        Dim Response As FT_ERRORS
        Response = USB_FTDI.Command_READ_CONFIG(dserial, TX_CONFIG, CInt(1))
        If Not (Response = FT_ERRORS.FT_OK) Then
            On Error GoTo Final
            MsgBox("Error reading Config", MsgBoxStyle.Exclamation)
            read_device_into_TX_CONFIG = False
            USB_FTDI.Close_Port()
            Exit Function
        End If
        Exit Function
Final:
        MessageBox.Show("Error  reading device")
        USB_FTDI.Close_Port()
        read_device_into_TX_CONFIG = True
    End Function
    ''' <summary>
    ''' The result is True on failure and False on success, the same convention alignment_to_device
    ''' uses. The port is closed on every exit path.
    ''' </summary>
    Private Function config_to_device() As Boolean
        On Error GoTo Final
        Dim Response As FT_ERRORS
        Response = USB_LOOP.Command_WRITE_VALNOTRA160_CONFIG(dserial, VALNOTRA160_CONFIG)
        If Not (Response = FT_ERRORS.FT_OK) Then
            On Error GoTo Final
            MsgBox("Error writing config", MsgBoxStyle.Exclamation)
            config_to_device = True
            USB_FTDI.Close_Port()
            Exit Function
        End If
        ' The device record, which holds the tag and install date, is sent only after the config
        ' record was accepted.
        Response = USB_LOOP.Command_WRITE_VALNOTRA160_DEVICE(dserial, VALNOTRA160_DEVICE)
        If Not (Response = FT_ERRORS.FT_OK) Then
            On Error GoTo Final
            MsgBox("Error writing config", MsgBoxStyle.Exclamation)
            config_to_device = True
            USB_FTDI.Close_Port()
            Exit Function
        End If

        config_to_device = False
        USB_FTDI.Close_Port()
        Exit Function
Final:
        MsgBox("Error writing config", MsgBoxStyle.Exclamation)
        config_to_device = True
        USB_FTDI.Close_Port()
        Exit Function
    End Function
    Private Function alignment_to_device() As Boolean
        On Error GoTo Final
        Dim Response As FT_ERRORS
        ' Only the alignment record is sent here. A non-OK status and a runtime error both end
        ' with the port closed and the function returning True.
        Response = USB_LOOP.Command_WRITE_VALNOTRA160_ALIGNMENT(dserial, VALNOTRA160_ALIGNMENT)
        If Not (Response = FT_ERRORS.FT_OK) Then
            On Error GoTo Final
            MsgBox("Error writing config", MsgBoxStyle.Exclamation)
            alignment_to_device = True
            USB_FTDI.Close_Port()
            Exit Function
        End If


        alignment_to_device = False
        USB_FTDI.Close_Port()
        Exit Function
Final:
        MsgBox("Error writing config", MsgBoxStyle.Exclamation)
        alignment_to_device = True
        USB_FTDI.Close_Port()
        Exit Function
    End Function
#End Region
    Private Function config_to_editor() As Boolean
        On Error GoTo Final

        ' The config bytes are used directly as selector indices. A value outside a combo box's
        ' item range raises an error, which jumps to Final, closes the port and returns True. On
        ' success the function returns False by default.
        RHAlignmentSelect.SelectedIndex = VALNOTRA160_CONFIG.user_alignment_rh
        TEMPAlignmentselect.SelectedIndex = VALNOTRA160_CONFIG.user_alignment_t
        Ch1Select.SelectedIndex = VALNOTRA160_CONFIG.ch1_output_range
        DisplaySelect.SelectedIndex = VALNOTRA160_CONFIG.display_units
        ' InputSetup runs after Ch1Select has its new index and before the channel 1 range values
        ' are loaded.
        InputSetup()
        ' Format rounds to one decimal before the string is converted back for Value. For example,
        ' 99.96 becomes "100.0" and then 100, so the editor can differ slightly from the device
        ' value.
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
        ' The tag and date come from the device record, not from the config record's install_date.
        VALNOTRA161DP_Tag.Text = VALNOTRA160_DEVICE.board_ID
        lblDate.Text = VALNOTRA160_DEVICE.install_date
        sort_display()
        ' Warning is made visible with whatever text it last held. The Read button hides it again
        ' once the whole read has succeeded.
        Warning.Visible = True
        Exit Function

Final:
        MessageBox.Show("Error  reading config")
        USB_FTDI.Close_Port()
        config_to_editor = True
    End Function
    Public Function editorToconfig() As Boolean

        ' The result starts as False and no later line in this function changes it. A bad
        ' correction text surfaces as a runtime error from CDec instead.
        editorToconfig = False
        VALNOTRA160_CONFIG.user_alignment_rh = RHAlignmentSelect.SelectedIndex
        VALNOTRA160_CONFIG.user_alignment_t = TEMPAlignmentselect.SelectedIndex
        VALNOTRA160_CONFIG.ch1_output_range = Ch1Select.SelectedIndex
        ' Channel 2 output and range are always sent as 0, whatever DefaultToEditor or a device
        ' read put there.
        VALNOTRA160_CONFIG.ch2_output_range = 0
        VALNOTRA160_CONFIG.display_units = DisplaySelect.SelectedIndex
        VALNOTRA160_CONFIG.low_ch1_range = Ch1Low.Value
        VALNOTRA160_CONFIG.high_ch1_range = Ch1High.Value
        VALNOTRA160_CONFIG.low_ch2_range = 0
        VALNOTRA160_CONFIG.high_ch2_range = 0

        ' CDec parses the text boxes using the current culture. An empty or non-numeric entry
        ' raises an error instead of storing 0.
        VALNOTRA160_ALIGNMENT.rh_alignment_1_correction = CDec(RHalignCalLow.Text)
        VALNOTRA160_ALIGNMENT.rh_alignment_2_correction = CDec(RHalignCalhigh.Text)

        VALNOTRA160_ALIGNMENT.rh_alignment_1_point = RHLowPoint.Value
        VALNOTRA160_ALIGNMENT.rh_alignment_2_point = RHHighPoint.Value

        VALNOTRA160_ALIGNMENT.temperature_alignment_1_correction = CDec(TempAlignCalLow.Text)
        VALNOTRA160_ALIGNMENT.temperature_alignment_2_correction = CDec(TempAlignCalHigh.Text)
        VALNOTRA160_ALIGNMENT.temperature_alignment_1_point = TempLowPoint.Value
        VALNOTRA160_ALIGNMENT.temperature_alignment_2_point = TempHighpoint.Value


        ' The tag label and the date label go back into the device record unchanged, so a date
        ' read from the device is written back as the same text.
        VALNOTRA160_DEVICE.board_ID = VALNOTRA161DP_Tag.Text
        VALNOTRA160_DEVICE.install_date = lblDate.Text

        ' Channel 1 units and range are mirrored into VALNOTRA16x0_CONFIG as well.
        VALNOTRA16x0_CONFIG.units = Ch1Select.SelectedIndex
        VALNOTRA16x0_CONFIG.high_range = Ch1High.Value
        VALNOTRA16x0_CONFIG.low_range = Ch1Low.Value
    End Function
    Private Sub ToolStripButton1WorkingLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' The form stops polling while get_VALNOTRA161DP_xml runs with True and the model name,
        ' and then config_to_editor shows whatever the shared records now hold. Nothing is sent to
        ' the device until Write is pressed.
        get_VALNOTRA161DP_xml(True, Customise.VALNOTRA161DP_MODEL)
        config_to_editor()
        Me.Cursor = Cursors.Default
        Warning.Visible = True
        Timer1.Enabled = True
        Exit Sub
    End Sub
#Region "Timers used to run diferent options as background tasks"

#End Region
End Class
