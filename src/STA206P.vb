' Drives a configuration window for a USB-connected transmitter. It polls for the configurator,
' reads and writes the device configuration held in CON, saves and loads that configuration as
' XML, logs process readings on a timer, and runs the output-current and resistance calibration
' steps. CON is the hub: device uploads, XML loads and DefaultToEditor fill it and then call
' config_to_editor to show it, while writes and saves first call editorToconfig to copy the
' controls back into it. Timer1 polls the connection, and handlers that talk to the device stop it
' first and restart it afterwards. Warning is shown whenever the editor may differ from the
' device, and it is hidden after a successful upload or download from the toolbar.
Imports System.IO
Imports System.Xml
Public Class STA206P
    ''' <summary>
    ''' Set when the configurator is first detected, so Timer1_Tick raises the "SYNC DEVICE" prompt
    ''' only once per connection; it is cleared whenever the poll fails.
    ''' </summary>
    Dim connection As Boolean
    Private preview As Boolean
    Private edit As Boolean
    Private offset As Boolean
    Private edit_sensor As Boolean
    Private my_filename As String
    Private filename As String
    Private logTimer As Integer
    Private logRate As Integer
    Private my_time As String
    Private my_date As String
    Private my_units As String
    Public PresentTab As Byte
    Public setup As Boolean

    ''' <summary>
    ''' Working copy of the device configuration. The editor controls, device writes and XML files
    ''' all exchange values through it.
    ''' </summary>
    Dim CON As USB_FTDI.CONFIG_DATA
    ''' <summary>
    ''' Form to show again when this one is closed by the user; it is cleared after use so it is
    ''' shown only once.
    ''' </summary>
    Private CallingForm As Object

    Dim mlabel() As Label


    Private ConnectedTodevice As Boolean

    ' Temperature
    Dim in_min As Decimal
    Dim in_max As Decimal
    ''' <summary>
    ''' Range limits for the selected unit, set by InputSetup and applied to both range boxes.
    ''' </summary>
    Dim max_process As Decimal
    Dim min_process As Decimal
    ''' <summary>
    ''' Cells of one log row: Data_1 to Data_3 hold the signal, process value and mA output
    ''' formatted to three decimals, Data_4 to Data_8 are blanked before each row, and Data_9 and
    ''' Data_10 are not assigned in this class.
    ''' </summary>
    Private Data_1 As String
    Private Data_2 As String
    Private Data_3 As String
    Private Data_4 As String
    Private Data_5 As String
    Private Data_6 As String
    Private Data_7 As String
    Private Data_8 As String
    Private Data_9 As String
    Private Data_10 As String

    ''' <summary>
    ''' Blink phases for the write, read and record icons and the Warning image; each tick of the
    ''' matching timer flips one of them.
    ''' </summary>
    Private writeicon As Boolean
    Private readicon As Boolean
    Private recordicon As Boolean
    Private sync As Boolean

    ''' <summary>
    ''' Final teardown: both device timers stop before the port is released, so neither can start
    ''' another device call after the port is closed.
    ''' </summary>
    Private Sub STA206P_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Timer1.Enabled = False
        Timerscan.Enabled = False
        USB_FTDI.Close_Port()
    End Sub
    ''' <summary>
    ''' A close requested by the user is cancelled and turned into a hide, so the form and its
    ''' editor state survive to be shown again; other close reasons go ahead. In both cases the
    ''' timers stop and the port closes, and CallingForm, if one was set, is shown again and then
    ''' forgotten.
    ''' </summary>
    Private Sub STA206P_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then e.Cancel = True
        Timerscan.Enabled = False
        Timer1.Enabled = False
        USB_FTDI.Close_Port()
        Me.Hide()
        If Not IsNothing(CallingForm) Then
            CallingForm.Show()
        End If
        CallingForm = Nothing
    End Sub
    ''' <summary>
    ''' Opens with the device buttons disabled or hidden; Timer1 enables them once the configurator
    ''' answers. The loading flag is raised while the controls are initialised, and DefaultToEditor
    ''' runs last so the editor opens on the built-in defaults.
    ''' </summary>
    Private Sub STA206P_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim myToolTips As ToolTip

        'HELP 
        If HELP_ON = True Then
            Help.Visible = True
        Else
            Help.Visible = False
        End If

        'CALIBRATION
        If CALIBRATION_ON = False Then
            Calibration.Visible = False
        Else
            Calibration.Visible = True
        End If
        Panelcal.Visible = False



        Me.Text = Customise.STA206P_MODEL & " " & Customise.STA206P_TITLE
        myToolTips = New ToolTip()
        Warning.Visible = True
        ' Set up the ToolTip text for the Object.
        myToolTips.SetToolTip(cboUnitsEdit, " Select units ")
        myToolTips.SetToolTip(txtSignalRangeLow, " Low scale temperature/signal ")
        myToolTips.SetToolTip(txtSignalRangeHigh, " High scale temperature/signal ")
        myToolTips.SetToolTip(LowRange, "Select or enter low range temperature/process value for 4mA output")
        myToolTips.SetToolTip(HighRange, "Select or enter high range temperature/process value for 20mA output")
        myToolTips.SetToolTip(ErrorSignal, "Select either upscale or downscale error signal on sensor failure")
        myToolTips.SetToolTip(ScanRate, "Select or enter desired record update period in minutes")

        ' Set up the ToolTip text for the Object.
        myToolTips.SetToolTip(ButtonScreen, "Start recording - Begin recording data.")
        myToolTips.SetToolTip(ButtonHalt, "Stop recording - Stop recording data.")

        ' One-minute record period by default; ScanRate_ValueChanged turns it into a 60000 ms
        ' Timerscan interval.
        ScanRate.Value = 1
        loading = True

        Timerscan.Enabled = False

        Me.Cursor = Cursors.Default

        ' Starts the connection poll, which enables the read and write buttons when the
        ' configurator is found.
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
        ' If the index changes, this raises cboUnitsEdit_SelectedIndexChanged, which runs
        ' InputSetup so the range limits exist before DefaultToEditor loads values into them.
        cboUnitsEdit.SelectedIndex = 0

        ' Set up the ToolTip text for the Object.
        myToolTips.SetToolTip(ScanRate, "Select or enter desired record update period in minutes")
        ScanRate.Value = 1

        ' Set up the ToolTip text for the Object.
        myToolTips.SetToolTip(ScanRate, "Select or enter desired record update period in minutes")
        ScanRate.Value = 1
        PanelMonitor.Visible = False
        ButtonHalt.Visible = False
        ButtonScreen.Visible = False
        ButtonScreen.BackColor = Color.LightGray
        ScanRate.Value = 1
        ToolStripButtonScan.Visible = False
        loading = False
        DefaultToEditor()
    End Sub

    ''' <summary>
    ''' Loads fixed defaults into CON and shows them: a 0 to 100 range, units index 0, error-signal
    ''' index 1, zero trims, and both trip setpoints at 100 with 0.1 hysteresis. It is used at
    ''' start-up and by the factory reset, which then writes these values to the device.
    ''' </summary>
    Public Sub DefaultToEditor()
        CON.tc_code = 0
        CON.up_scale = 1
        CON.units = 0
        CON.model_type = 0
        CON.vout_range = 0
        CON.action_A = 0
        CON.action_B = 0
        CON.spare = 0
        CON.low_range = 0
        CON.high_range = 100
        CON.low_trim = 0
        CON.high_trim = 0
        CON.setpoint_A = 100
        CON.hyst_A = 0.1D
        CON.setpoint_B = 100
        CON.hyst_B = 0.1D
        config_to_editor()
    End Sub

    ''' <summary>
    ''' Shows the last process reading without talking to the device, taking the values from
    ''' VALNOTRA1700_PROCESS as filled by the latest Command_READ_PROCESS.
    ''' </summary>
    Private Sub ProcessToEditor()

        ElectricalSiganl.Text = Format(VALNOTRA1700_PROCESS.elec_value, "###0.000")
        ProcessData.Text = Format(VALNOTRA1700_PROCESS.process_variable, "###0.000")


    End Sub
    ''' <summary>
    ''' Connection poll. The timer is stopped for the whole handler, including the 200 ms pause, and
    ''' restarted at the end, so a slow check does not pile up further ticks. A detected
    ''' configurator sets dserial to "USBCON" for all later device calls; otherwise dserial becomes
    ''' "NO_DEVICE", the device buttons are disabled and the port is closed.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        Dim ftStatus As Byte
        Timer1.Enabled = False

        ' IsDeviceConnected returns an FT_ERRORS status as a byte; FT_OK means the configurator
        ' named "USBCON" is present.
        ftStatus = USB_FTDI.IsDeviceConnected("USBCON")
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
            Panel3.Visible = True
            System.Threading.Thread.Sleep(200)
            ToolStripSeparator1.Visible = True
            ToolStripSeparator2.Visible = True

            ' connection equals 0 (False) only on the first successful tick after a loss, so the
            ' sync prompt is raised once; later ticks leave Warning as the editor last set it.
            If connection = 0 Then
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
            Panel3.Visible = False
            ToolStripSeparator1.Visible = False
            ToolStripSeparator2.Visible = False
            USB_FTDI.Close_Port()
        End If

        Timer1.Enabled = True

    End Sub

    ''' <summary>
    ''' Uploads the device configuration into a fresh CONFIG_DATA and copies it into CON only when
    ''' it passes the model check, so another model's settings never reach the editor. loading is
    ''' held True while config_to_editor fills the controls. A successful upload hides Warning
    ''' because the editor and device now match. READPROCESS and start_scan also call this to
    ''' refresh the editor before reading process data.
    ''' </summary>
    Private Sub ToolStripButtonRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.Click


        Me.Cursor = Cursors.WaitCursor
        Timer1.Enabled = False
        Dim ftStatus As FT_ERRORS
        Dim dev_config As USB_FTDI.CONFIG_DATA = New USB_FTDI.CONFIG_DATA()

        ftStatus = USB_LOOP.Command_READ_VALNOTRA2XX_CONFIG(dserial, dev_config)

        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("UpLoad did not work, check device is connected")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Warning.Visible = True
            Exit Sub
        End If
        ' 16 is the model_type that editorToconfig writes; any other value is refused and CON is
        ' left as it was.
        If dev_config.model_type = 16 Then
            CON = dev_config
            loading = True

            config_to_editor()
            loading = False
            Warning.Visible = False
        Else
            MsgBox("Wrong device connected")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Warning.Visible = True
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default


    End Sub

    ''' <summary>
    ''' Downloads the editor to the device. The displayed readings are zeroed because they predate
    ''' the new settings, editorToconfig copies the controls into CON, and config_to_device sends
    ''' it. Runtime errors jump to L1 through On Error, as does a failed write, so both show "error
    ''' loading data" and leave Warning visible.
    ''' </summary>
    Private Sub ToolStripButtonWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.Click

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        On Error GoTo L1
        clear_process_data()
        ' editorToconfig returns False, so the Else branch is the normal route; the empty Then
        ' keeps a True result on the error path.
        If editorToconfig() Then
        Else
            ' config_to_device returns True after a failed write or an exception. Both helpers use True for
            ' failure.
            If config_to_device() Then GoTo L1
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Warning.Visible = False
            MessageBox.Show("Configuration Successfully Sent To Device")
            Exit Sub
        End If
L1:
        MsgBox("error loading data")
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Warning.Visible = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Refreshes the configuration first through ToolStripButtonRead_Click, which resets the cursor
    ''' on its way out, so the wait cursor is set again before the process read. A good read shows
    ''' the electrical signal, process value and mA output to three decimals (4.00625 shows as
    ''' "4.006") and keeps the same strings in Data_1 to Data_3. A failed read leaves the previous
    ''' figures on screen.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.Click

        Dim ftStatus As FT_ERRORS
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        ToolStripButtonRead_Click(1, Nothing)

        On Error GoTo L0
        Me.Cursor = Cursors.WaitCursor

        ftStatus = USB_LOOP.Command_READ_PROCESS(dserial, VALNOTRA1700_PROCESS)

        If ftStatus = FT_ERRORS.FT_OK Then

            ElectricalSiganl.Text = Format(VALNOTRA1700_PROCESS.elec_value, "###0.000")
            Data_1 = Format(VALNOTRA1700_PROCESS.elec_value, "###0.000")
            ProcessData.Text = Format(VALNOTRA1700_PROCESS.process_variable, "###0.000")
            Data_2 = Format(VALNOTRA1700_PROCESS.process_variable, "###0.000")
            mAOUT.Text = Format(VALNOTRA1700_PROCESS.ma_out, "###0.000")
            Data_3 = Format(VALNOTRA1700_PROCESS.ma_out, "###0.000")
            Data_4 = ""
            Data_5 = ""
            Data_6 = ""
            Data_7 = ""
            Data_8 = ""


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
    ''' Reads the general configuration into TX_CONFIG through Command_READ_CONFIG and closes the
    ''' port on any failure. A bad status returns False after a message, an exception returns True
    ''' via L0, and success leaves the default False.
    ''' </summary>
    Private Function read_device_into_TX_CONFIG() As Boolean
        Dim ftStatus As FT_ERRORS

        On Error GoTo L0
        ftStatus = Command_READ_CONFIG(dserial, TX_CONFIG, 1)   ' check for successful read

        If ftStatus <> FT_ERRORS.FT_OK Then
            On Error GoTo L0
            MsgBox("Error reading Config", MsgBoxStyle.Exclamation)
            read_device_into_TX_CONFIG = False
            USB_FTDI.Close_Port()
            Exit Function
        End If
        Exit Function
L0:
        MessageBox.Show("Error  reading device")
        USB_FTDI.Close_Port()
        read_device_into_TX_CONFIG = True
        Exit Function
    End Function

    ''' <summary>
    ''' Sends CON to the device with Command_WRITE_VALNOTRA2XX_CONFIG. A bad status and an exception
    ''' both show the same message and close the port; success returns the default False.
    ''' </summary>
    Private Function config_to_device() As Boolean

        Dim ftStatus As FT_ERRORS

        On Error GoTo L0
        ftStatus = Command_WRITE_VALNOTRA2XX_CONFIG(dserial, CON)

        If ftStatus <> FT_ERRORS.FT_OK Then
            On Error GoTo L0
            MsgBox("Error writing config", MsgBoxStyle.Exclamation)
            config_to_device = True
            USB_FTDI.Close_Port()
            Exit Function
        End If
        Exit Function
L0:

        MsgBox("Error writing config", MsgBoxStyle.Exclamation)
        config_to_device = True
        USB_FTDI.Close_Port()
        Exit Function
    End Function

    ''' <summary>
    ''' Shows CON in the controls. Units are set first, and InputSetup then sets that unit's limits
    ''' and resets both ranges to full span. Only after that are CON's ranges written, so they land
    ''' inside the new limits instead of being overwritten. A range outside the limits, or a units
    ''' or up_scale index outside its list, throws into L0, which reports the error, closes the port
    ''' and returns True.
    ''' </summary>
    Private Function config_to_editor() As Boolean

        On Error GoTo L0
        ' If the index actually changes, cboUnitsEdit_SelectedIndexChanged runs InputSetup as
        ' well; the explicit call below covers the case where it does not change.
        cboUnitsEdit.SelectedIndex = CON.units

        InputSetup()

        ' Format yields a string that converts back to Decimal, so the low range keeps two
        ' decimals and the high range one: 12.347 becomes 12.35 as a low value or 12.3 as a high
        ' value.
        LowRange.Value = Format(CON.low_range, "###0.00")
        HighRange.Value = Format(CON.high_range, "###0.0")
        ErrorSignal.SelectedIndex = CON.up_scale

        Exit Function
L0:
        MessageBox.Show("Error  reading config")
        USB_FTDI.Close_Port()
        config_to_editor = True
        Exit Function
    End Function
    ''' <summary>
    ''' Copies the units, both range ends and the error-signal choice from the controls into CON,
    ''' and forces tc_code, vout_range and both trip actions to 0 and model_type to 16, the value
    ''' the upload check requires. Trims, setpoints, hysteresis, serial number and comment keep
    ''' whatever CON already holds from the last read, load or default. Returns False.
    ''' </summary>
    Function editorToconfig() As Boolean
        Dim error_in_load As Boolean = False

        CON.tc_code = 0

        CON.model_type = 16

        CON.vout_range = 0
        CON.action_A = 0
        CON.action_B = 0
        CON.units = cboUnitsEdit.SelectedIndex
        CON.high_range = HighRange.Value
        CON.low_range = LowRange.Value
        CON.up_scale = ErrorSignal.SelectedIndex
        Return (error_in_load)

    End Function

    ''' <summary>
    ''' Restores the quick-save file for this model into CON and the editor, and raises Warning
    ''' because the editor may now differ from the device. If no quick file exists, CON is unchanged
    ''' and config_to_editor simply redraws it.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.Click

        Timer1.Enabled = False
        Warning.Visible = True
        Me.Cursor = Cursors.WaitCursor
        get_STA206P_xml(True, STA206P_MODEL)
        config_to_editor()
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True


    End Sub


    ''' <summary>
    ''' One logging period: reads the process values, shows them, appends a row numbered with the
    ''' current EventCount, and then increments EventCount. Timer1 is held off during the read. A
    ''' failed read skips the row without advancing EventCount, and Timerscan keeps running, so
    ''' recording resumes at the next period.
    ''' </summary>
    Private Sub Timerscan_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timerscan.Tick

        Dim ftStatus As FT_ERRORS

        Timer1.Enabled = False

        Me.Cursor = Cursors.WaitCursor

        On Error GoTo L0
        Me.Cursor = Cursors.WaitCursor

        ftStatus = USB_LOOP.Command_READ_PROCESS(dserial, VALNOTRA1700_PROCESS)

        If ftStatus = FT_ERRORS.FT_OK Then

            ElectricalSiganl.Text = Format(VALNOTRA1700_PROCESS.elec_value, "###0.000")
            Data_1 = Format(VALNOTRA1700_PROCESS.elec_value, "###0.000")
            ProcessData.Text = Format(VALNOTRA1700_PROCESS.process_variable, "###0.000")
            Data_2 = Format(VALNOTRA1700_PROCESS.process_variable, "###0.000")
            mAOUT.Text = Format(VALNOTRA1700_PROCESS.ma_out, "###0.000")
            Data_3 = Format(VALNOTRA1700_PROCESS.ma_out, "###0.000")
            Data_4 = ""
            Data_5 = ""
            Data_6 = ""
            Data_7 = ""
            Data_8 = ""
            ' The logger receives the row number first, then the ten cells, then False for a data
            ' row, and then the model and supplier names.
            Logger.log(EventCount, Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, False, STA206P_MODEL, Supplier_Name)
            EventCount = EventCount + 1
        Else
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
L0:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Only opens the recording panel with its start button; recording itself begins in
    ''' ButtonScreen_Click.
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

    ''' <summary>
    ''' Begins a recording. It writes the header row, refreshes the configuration, takes the first
    ''' reading and logs it as row EventCount, then enables Timerscan for later rows. Any failure,
    ''' including a bad read status, goes to L0 and leaves Timerscan disabled, which
    ''' ButtonScreen_Click checks to undo the recording display.
    ''' </summary>
    Private Sub start_scan()

        Dim ftStatus As FT_ERRORS
        Timer1.Enabled = False

        Me.Cursor = Cursors.WaitCursor

        On Error GoTo L0
        ' The header passes True where data rows pass False. Its titles Event, Signal, Temperature
        ' and mAOutput line up with EventCount and Data_1 to Data_3 in each data row.
        log("Event", "Signal", "Temperature", "mAOutput", "", "", "", "", "", "", "", True, STA206P_MODEL, Supplier_Name)
        ToolStripButtonScan.ForeColor = Color.Green
        ToolStripButtonRead_Click(1, Nothing)

        ftStatus = USB_LOOP.Command_READ_PROCESS(dserial, VALNOTRA1700_PROCESS)

        If ftStatus <> FT_ERRORS.FT_OK Then
            GoTo L0
        End If

        ElectricalSiganl.Text = Format(VALNOTRA1700_PROCESS.elec_value, "###0.000")
        Data_1 = Format(VALNOTRA1700_PROCESS.elec_value, "###0.000")
        ProcessData.Text = Format(VALNOTRA1700_PROCESS.process_variable, "###0.000")
        Data_2 = Format(VALNOTRA1700_PROCESS.process_variable, "###0.000")
        mAOUT.Text = Format(VALNOTRA1700_PROCESS.ma_out, "###0.000")
        Data_3 = Format(VALNOTRA1700_PROCESS.ma_out, "###0.000")
        Data_4 = ""
        Data_5 = ""
        Data_6 = ""
        Data_7 = ""
        Data_8 = ""
        log(EventCount, Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, False, STA206P_MODEL, Supplier_Name)
        EventCount = EventCount + 1
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Timerscan.Enabled = True

        Exit Sub
L0:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Timerscan.Enabled = False
    End Sub


    ''' <summary>
    ''' TrapKey's result becomes e.Handled, so a True result discards the keystroke before it
    ''' reaches the text box.
    ''' </summary>
    Private Sub txtOut1ProcessHigh_KeyPress1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))

    End Sub
    Private Sub txtOut1ProcessLow_KeyPress1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub txtOut1ProcessLow_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub txtOut1ProcessHigh_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub
    ''' <summary>
    ''' Saves the current editor values to an XML file chosen in a dialog.
    ''' </summary>
    Private Sub ToolStripButtonFileSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.Click

        Me.Cursor = Cursors.WaitCursor
        ' Moving focus to the units box makes a range NumericUpDown commit any text still being
        ' typed into its Value before editorToconfig reads it.
        cboUnitsEdit.Focus()
        editorToconfig()


        Save_VALNOTRA1603P_Xml(False, STA206P_MODEL)

        Me.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Loads a chosen XML file into CON and the editor, and raises Warning because the device has
    ''' not received those values.
    ''' </summary>
    Private Sub ToolStripButtonFileLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileLoad.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        get_STA206P_xml(False, STA206P_MODEL)
        config_to_editor()
        Me.Cursor = Cursors.Default
        Warning.Visible = True
        Timer1.Enabled = True
    End Sub


    ''' <summary>
    ''' Quick-saves to the fixed per-model file. The load button turns red as a marker and stays
    ''' red, because its hover handlers only swap between black and blue.
    ''' </summary>
    Private Sub ToolStripButton1WorkingSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.Click
        ToolStripButton1WorkingLoad.ForeColor = Color.Red
        Me.Cursor = Cursors.WaitCursor
        editorToconfig()
        Save_VALNOTRA1603P_Xml(True, STA206P_MODEL)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Zeroes the three reading displays so values from before a configuration write are not
    ''' mistaken for current ones.
    ''' </summary>
    Private Sub clear_process_data()

        ElectricalSiganl.Text = "0.0"
        ProcessData.Text = "0.0"
        mAOUT.Text = "0.0"
    End Sub

    Private Sub ToolStripButtonHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Help.Click
        Dim message As String
        message = "For additional help please refer to suppliers web site for the latest issue data sheet and user manual. Web site address is printed on the product label."
        MessageBox.Show(message)
    End Sub

    ''' <summary>
    ''' Sets the range limits for the selected unit. Index 0 gives -200 to 850 °C, and any other
    ''' index gives -328 to 1562 °F, which is the same span converted (-200 × 9/5 + 32 = -328, 850 ×
    ''' 9/5 + 32 = 1562). Both range boxes share these limits and are reset to the full span, so a
    ''' units change discards the entered range. The value changes also raise the range handlers,
    ''' which show Warning.
    ''' </summary>
    Private Sub InputSetup()


        If cboUnitsEdit.SelectedIndex = 0 Then
            min_process = -200
            max_process = 850
            my_units = "°C"
        Else
            min_process = -328
            max_process = 1562
            my_units = "°F"
        End If

        txtSignalRangeLow.Text = min_process
        txtSignalRangeHigh.Text = max_process

        lblUnits1.Text = my_units
        lblUnits2.Text = my_units
        ' Minimum and Maximum are set before Value because NumericUpDown rejects a Value outside
        ' its limits.
        LowRange.Minimum = min_process
        LowRange.Maximum = max_process
        HighRange.Minimum = min_process
        HighRange.Maximum = max_process
        LowRange.Value = min_process
        HighRange.Value = max_process

    End Sub

    ''' <summary>
    ''' A units change resets the ranges to the new unit's full span and marks the editor as
    ''' differing from the device.
    ''' </summary>
    Private Sub cboUnitsEdit_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboUnitsEdit.SelectedIndexChanged

        InputSetup()
        Warning.Visible = True
    End Sub

    ''' <summary>
    ''' Writes CON as an XML DataSet: a root holding DATE, FILE and MODEL blocks, followed by CONFIG
    ''' with one element per CON field. quick True writes to the fixed per-model path under the
    ''' common application-data folder. Otherwise the save dialog picks the file, and its path is
    ''' kept in config_apppath for the next dialog. Cancelling shows a message and writes nothing.
    ''' </summary>
    Sub Save_VALNOTRA1603P_Xml(ByVal quick As Boolean, ByVal filename_quick As String)

        Dim XMLDOC As XmlDocument
        Dim folders As New specialfolder()

        Dim my_date As Date = Date.Now
        Dim my_filename As String
        my_filename = Nothing

        XMLDOC = New XmlDocument

        If quick Then
            ' With filename_quick set to the model string, the file is quick\<model>.xml, the same
            ' path get_STA206P_xml checks before loading.
            my_filename = folders.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\quick\" + filename_quick + ".xml"
        Else
            With Welcome.SaveFileDialog
                .Title = "Save File"
                .Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
                .FileName = config_apppath
                .FilterIndex = 2
                .RestoreDirectory = True

                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    my_filename = Welcome.SaveFileDialog.FileName
                    config_apppath = Welcome.SaveFileDialog.FileName
                Else
                    MessageBox.Show("File save abandoned")
                    Exit Sub
                End If

            End With
        End If

        ' XmlTextWriter creates or overwrites the file as soon as it is constructed.
        Dim xmlw As New XmlTextWriter(my_filename, System.Text.Encoding.UTF8)

        xmlw.WriteStartDocument(True)

        xmlw.Formatting = Formatting.Indented
        xmlw.Indentation = 2

        xmlw.WriteStartElement("DataSet") 'Start root Node

        xmlw.WriteStartElement("DATE")
        xmlw.WriteStartElement("FILE_CREATED")
        xmlw.WriteString(my_date)
        xmlw.WriteEndElement() 'End Node
        xmlw.WriteEndElement() 'End Node

        xmlw.WriteStartElement("FILE")
        xmlw.WriteStartElement("NAME")
        xmlw.WriteString(my_filename)
        xmlw.WriteEndElement() 'End Node
        xmlw.WriteEndElement() 'End Node

        ' MODEL/TYPE holds the model string that get_STA206P_xml compares before accepting the
        ' file. Keep DATE, FILE, MODEL and CONFIG in this order, because the loader addresses the
        ' inferred tables by position, 2 for MODEL and 3 for CONFIG.
        xmlw.WriteStartElement("MODEL")
        xmlw.WriteStartElement("TYPE")
        xmlw.WriteString(filename_quick)
        xmlw.WriteEndElement() 'End Node
        xmlw.WriteEndElement() 'End Node


        xmlw.WriteStartElement("CONFIG")

        ' Element names differ from CON field names: RANGE holds tc_code, ERROR holds up_scale,
        ' OUTPUT_RANGE holds vout_range, and the DEADBAND elements hold the hysteresis values. The
        ' loader maps them back the same way.
        xmlw.WriteStartElement("RANGE") 'start of T/C ID
        xmlw.WriteValue(CON.tc_code)
        xmlw.WriteEndElement()

        xmlw.WriteStartElement("ERROR")
        xmlw.WriteValue(CON.up_scale)
        xmlw.WriteEndElement()

        xmlw.WriteStartElement("UNITS")
        xmlw.WriteString(CStr(CON.units))
        xmlw.WriteEndElement()

        xmlw.WriteStartElement("MODEL")
        xmlw.WriteValue(CON.model_type)
        xmlw.WriteEndElement()

        xmlw.WriteStartElement("OUTPUT_RANGE")
        xmlw.WriteValue(CON.vout_range)
        xmlw.WriteEndElement()

        xmlw.WriteStartElement("TRIP_A_ACTION")
        xmlw.WriteString(CStr(CON.action_A))
        xmlw.WriteEndElement()

        xmlw.WriteStartElement("TRIP_B_ACTION")
        xmlw.WriteString(CStr(CON.action_B))
        xmlw.WriteEndElement()

        xmlw.WriteStartElement("SPARE")
        xmlw.WriteValue(CON.spare)
        xmlw.WriteEndElement()

        ' WriteValue writes decimals in invariant form with a dot separator, which is why the
        ' loader converts these elements with InvariantCulture.
        xmlw.WriteStartElement("LOW_RANGE")
        xmlw.WriteValue(CON.low_range)
        xmlw.WriteEndElement()

        xmlw.WriteStartElement("HIGH_RANGE")
        xmlw.WriteValue(CON.high_range)
        xmlw.WriteEndElement()

        xmlw.WriteStartElement("LOW_TRIM")
        xmlw.WriteValue(CON.low_trim)
        xmlw.WriteEndElement()

        xmlw.WriteStartElement("HIGH_TRIM")
        xmlw.WriteValue(CON.high_trim)
        xmlw.WriteEndElement()

        xmlw.WriteStartElement("TRIP_A_SETPOINT")
        xmlw.WriteValue(CON.setpoint_A)
        xmlw.WriteEndElement()

        xmlw.WriteStartElement("TRIP_A_DEADBAND")
        xmlw.WriteValue(CON.hyst_A)
        xmlw.WriteEndElement()

        xmlw.WriteStartElement("TRIP_B_SETPOINT")
        xmlw.WriteValue(CON.setpoint_B)
        xmlw.WriteEndElement()

        xmlw.WriteStartElement("TRIP_B_DEADBAND")
        xmlw.WriteValue(CON.hyst_B)
        xmlw.WriteEndElement()

        xmlw.WriteStartElement("SERIAL_NUMBER")
        xmlw.WriteString(CON.Serial_number)
        xmlw.WriteEndElement()

        xmlw.WriteStartElement("COMMENT")
        xmlw.WriteString(CON.comment)
        xmlw.WriteEndElement()

        xmlw.WriteEndElement() 'End CONFIG
        xmlw.WriteEndElement() 'End DATASET
        'end the construction of the document ( write the end tag )
        xmlw.WriteEndDocument()
        'finally, close the XmlTextWriter, else the document will remain open

        xmlw.Close()

    End Sub

    ''' <summary>
    ''' Fills CON from a saved XML file. quick True uses the per-model file and reports "Memory is
    ''' empty." when that file does not exist; otherwise a dialog picks the file, and cancelling
    ''' returns quietly. The file is read into a DataSet whose inferred tables follow the saved
    ''' layout. Any exception while parsing or converting shows "Error reading file".
    ''' </summary>
    Sub get_STA206P_xml(ByVal quick As Boolean, ByVal filename_quick As String)
        Dim ds As New DataSet
        Dim i As Integer
        Dim my_filename As String
        Dim folders As New specialfolder()

        my_filename = ""
        If quick Then
            my_filename = folders.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\quick\" + filename_quick + ".xml"
            If System.IO.File.Exists(my_filename) Then
            Else
                MessageBox.Show("Memory is empty.")
                Exit Sub
            End If
        Else
            With Welcome.LoadFileDialog
                .Title = "Open Existing File"
                .FileName = config_apppath
                .Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
                .FilterIndex = 2
                .RestoreDirectory = True

                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    my_filename = Welcome.LoadFileDialog.FileName
                    config_apppath = Welcome.LoadFileDialog.FileName
                Else
                    Exit Sub
                End If

            End With
        End If


        Dim settings As New XmlReaderSettings()
        ' DTDs are refused and no resolver is set, so the reader fetches no external entities; a
        ' file containing a DTD throws and ends in "Error reading file".
        settings.DtdProcessing = DtdProcessing.Prohibit
        settings.XmlResolver = Nothing
        Try
        Using reader As XmlReader = XmlReader.Create(my_filename, settings)
            ds.ReadXml(reader)
        End Using

        If ds.Tables.Count > 0 Then
            ' Rows are counted on table 0, the DATE block, which a saved file holds once, so the
            ' loop runs once per file. A TYPE different from filename_quick shows a message and
            ' leaves CON as it was.
            For i = 0 To ds.Tables(0).Rows.Count - 1

                If ds.Tables(2).Rows(i).Item("TYPE") = filename_quick Then
                    ' Fields are assigned one by one, so a missing element or an unconvertible
                    ' value throws partway through and leaves the earlier fields already changed
                    ' in CON.
                    CON.tc_code = ds.Tables(3).Rows(i).Item("RANGE")
                    CON.up_scale = ds.Tables(3).Rows(i).Item("ERROR")
                    CON.units = ds.Tables(3).Rows(i).Item("UNITS")
                    CON.model_type = ds.Tables(3).Rows(i).Item("MODEL")
                    CON.vout_range = ds.Tables(3).Rows(i).Item("OUTPUT_RANGE")
                    CON.action_A = ds.Tables(3).Rows(i).Item("TRIP_A_ACTION")
                    CON.action_B = ds.Tables(3).Rows(i).Item("TRIP_B_ACTION")
                    CON.spare = ds.Tables(3).Rows(i).Item("SPARE")
                    CON.low_range = Convert.ToDecimal(ds.Tables(3).Rows(i).Item("LOW_RANGE"), System.Globalization.CultureInfo.InvariantCulture)
                    CON.high_range = Convert.ToDecimal(ds.Tables(3).Rows(i).Item("HIGH_RANGE"), System.Globalization.CultureInfo.InvariantCulture)
                    CON.low_trim = Convert.ToDecimal(ds.Tables(3).Rows(i).Item("LOW_TRIM"), System.Globalization.CultureInfo.InvariantCulture)
                    CON.high_trim = Convert.ToDecimal(ds.Tables(3).Rows(i).Item("HIGH_TRIM"), System.Globalization.CultureInfo.InvariantCulture)
                    CON.setpoint_A = Convert.ToDecimal(ds.Tables(3).Rows(i).Item("TRIP_A_SETPOINT"), System.Globalization.CultureInfo.InvariantCulture)
                    CON.hyst_A = Convert.ToDecimal(ds.Tables(3).Rows(i).Item("TRIP_A_DEADBAND"), System.Globalization.CultureInfo.InvariantCulture)
                    CON.setpoint_B = Convert.ToDecimal(ds.Tables(3).Rows(i).Item("TRIP_B_SETPOINT"), System.Globalization.CultureInfo.InvariantCulture)
                    CON.hyst_B = Convert.ToDecimal(ds.Tables(3).Rows(i).Item("TRIP_B_DEADBAND"), System.Globalization.CultureInfo.InvariantCulture)
                    CON.Serial_number = ds.Tables(3).Rows(i).Item("SERIAL_NUMBER")
                    CON.comment = ds.Tables(3).Rows(i).Item("COMMENT")

                Else
                    MessageBox.Show("Incorrect  file for this model")
                End If
            Next

        End If
        Catch ex As Exception
            MessageBox.Show("Error reading file")
        End Try
    End Sub
    ''' <summary>
    ''' Any edit to a range or to the error signal shows Warning, marking the editor as not yet
    ''' written to the device.
    ''' </summary>
    Private Sub LowRange_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LowRange.ValueChanged
        Warning.Visible = True
    End Sub


    Private Sub HighRange_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles HighRange.ValueChanged
        Warning.Visible = True
    End Sub

    Private Sub ErrorSignal_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ErrorSignal.SelectedIndexChanged
        Warning.Visible = True
    End Sub
    Private Sub Panel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel2.Paint

    End Sub


    ''' <summary>
    ''' Starts recording. EventCount restarts at 0, the period is ScanRate minutes in milliseconds
    ''' (2 minutes gives 120000), and start_scan logs the header and the first row. If start_scan
    ''' left Timerscan disabled, the recording display is rolled back and the start button stays;
    ''' otherwise the halt button replaces it.
    ''' </summary>
    Private Sub ButtonScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonScreen.Click
        Timer4.Enabled = True
        EventCount = 0
        lblMonitor.Text = "RECORDING"
        lblMonitor.ForeColor = Color.Red
        ' Timer.Interval accepts only positive values, so ScanRate must be at least 1 here.
        Timerscan.Interval = ScanRate.Value * 60000
        start_scan()
        ToolStripButtonScan.ForeColor = Color.Black
        If Not Timerscan.Enabled Then
            Timer4.Enabled = False
            ToolStripButtonScan.Image = My.Resources.record8
            lblMonitor.Text = "RECORD"
            lblMonitor.ForeColor = Color.Black
            Exit Sub
        End If
        Timerscan.Enabled = True
        PanelMonitor.Visible = True
        ButtonHalt.Visible = True
        ButtonScreen.Visible = False
        ButtonHalt.Focus()

    End Sub

    ''' <summary>
    ''' Stops periodic logging and the record-icon blink and closes the recording panel; a new
    ''' recording starts again from the scan button, and ButtonScreen_Click resets EventCount.
    ''' </summary>
    Private Sub ButtonHalt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonHalt.Click
        Timer4.Enabled = False
        ToolStripButtonScan.Image = My.Resources.record8
        PanelMonitor.Visible = False
        ButtonHalt.Visible = False
        ButtonScreen.Visible = False
        ButtonScreen.BackColor = Color.LightGray
        Timerscan.Enabled = False
        lblMonitor.ForeColor = Color.Black
        lblMonitor.Visible = False

    End Sub

    Private Sub ScanRate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ScanRate.ValueChanged

        ' Updating the Interval directly lets a period change apply to a recording that is already
        ' running.
        Timerscan.Interval = ScanRate.Value * 60000
    End Sub


    ''' <summary>
    ''' Form.Close reports UserClosing, so FormClosing hides the form instead of disposing it.
    ''' </summary>
    Private Sub ToolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub

    Private Sub ProcessData_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ProcessData.Click

    End Sub

    ''' <summary>
    ''' Opens the calibration panel, whose button is visible only when CALIBRATION_ON was set at
    ''' load.
    ''' </summary>
    Private Sub Calibration_Click(sender As System.Object, e As System.EventArgs) Handles Calibration.Click
        Panelcal.Visible = True
    End Sub


    Private Sub ExitCal_Click(sender As System.Object, e As System.EventArgs) Handles ExitCal.Click
        Panelcal.Visible = False
    End Sub


    ''' <summary>
    ''' Reads the calibration record and shows its two resistance points to one decimal and its 4 mA
    ''' and 20 mA points to three decimals. A bad status goes to L1, which only restores the timer
    ''' and cursor; an exception goes to L0 with the same message.
    ''' </summary>
    Private Sub cmdReadCal_Click(sender As System.Object, e As System.EventArgs) Handles cmdReadCal.Click

        Dim ftStatus As FT_ERRORS
        Dim cal_data As UNIVERSAL_CALIBRATION

        On Error GoTo L0
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ftStatus = USB_LOOP.Command_READ_UNIVERSAL_CAL(dserial, cal_data)   '' check for successful read
        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("Error reading calibration")
            GoTo L1
        End If

        txtCal0_0mV.Text = Format(cal_data.lo_rtd, "###0.0")
        txtCal200_0mV.Text = Format(cal_data.hi_rtd, "###0.0")
        TxtCalData_4_0mA_1.Text = Format(cal_data.lo_ma, "###0.000")
        TxtCalData_19_5mA_1.Text = Format(cal_data.hi_mA, "##0.000")
L1:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
L0:
        MsgBox("Error reading calibration")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub


    ''' <summary>
    ''' Second step of the 4 mA trim, after ButtonPreset4_5mA_1. The measured current typed in
    ''' txtCalSample must be 3.8 to 4.2 mA, so 4.03 passes and 4.25 is refused. The record is read,
    ''' only lo_ma is replaced, and the whole record is written back, so the other points keep their
    ''' values. Retransmission is then re-enabled even if the write failed. Empty or non-numeric
    ''' text fails the comparison and ends at L0 with "Exit Cal".
    ''' </summary>
    Private Sub ButtonCal4mA_1_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCal4mA_1.Click

        Dim ftStatus As FT_ERRORS
        Timer1.Enabled = False
        Dim cal_data As UNIVERSAL_CALIBRATION

        On Error GoTo L0
        Me.Cursor = Cursors.WaitCursor
        If txtCalSample.Text < 3.8 Or txtCalSample.Text > 4.2 Then
            MsgBox("Cal 4.0 mA out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ftStatus = USB_LOOP.Command_READ_UNIVERSAL_CAL(dserial, cal_data)   '' check for successful read
        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("Cal did not work ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' The range check above has already parsed this text, so the conversion to the field's
        ' numeric type succeeds.
        cal_data.lo_ma = txtCalSample.Text

        ftStatus = USB_LOOP.Command_SET_CAL(dserial, cal_data)
        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("Cal did not work ")
        End If
        ftStatus = USB_LOOP.Command_ENABLE_RETRAN(dserial)
        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("Enable re-tran  did not work due to communication error")
        End If
        ButtonCal4mA_1.Visible = False
        ButtonCal19_5mA_1.Visible = False
        txtCalSample.Text = ""
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub
L0:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub
    ''' <summary>
    ''' Same read-modify-write sequence for the high point: it accepts 18.1 to 21.1 mA and replaces
    ''' hi_mA. ButtonPreset19_5mA_1 must run first to show this button.
    ''' </summary>
    Private Sub ButtonCal19_5mA_1_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCal19_5mA_1.Click

        Dim ftStatus As FT_ERRORS
        Timer1.Enabled = False
        Dim cal_data As UNIVERSAL_CALIBRATION


        On Error GoTo L0
        Me.Cursor = Cursors.WaitCursor
        If txtCalSample.Text < 18.1 Or txtCalSample.Text > 21.1 Then
            MsgBox("Cal 20.0 mA out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ftStatus = USB_LOOP.Command_READ_UNIVERSAL_CAL(dserial, cal_data)   '' check for successful read
        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("Cal did not work ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        cal_data.hi_mA = txtCalSample.Text

        ftStatus = USB_LOOP.Command_SET_CAL(dserial, cal_data)
        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("Cal did not work ")
        End If
        ftStatus = USB_LOOP.Command_ENABLE_RETRAN(dserial)
        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("Enable re-tran  did not work due to communication error")
        End If
        ButtonCal4mA_1.Visible = False
        ButtonCal19_5mA_1.Visible = False
        txtCalSample.Text = ""
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub
L0:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub
    ''' <summary>
    ''' First step of the 4 mA trim: asks the device to drive its preset output count, then shows
    ''' ButtonCal4mA_1 so the measured value can be entered. The button is shown even when the
    ''' command reports an error. After an exception, L0 reports it and Resume Next continues after
    ''' the failing statement, so the remaining steps still run.
    ''' </summary>
    Private Sub ButtonPreset4_5mA_1_Click(sender As System.Object, e As System.EventArgs) Handles ButtonPreset4_5mA_1.Click
        Dim ftStatus As FT_ERRORS

        On Error GoTo L0
        txtCalSample.Text = ""
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ftStatus = USB_LOOP.Command_PRESET_4mA_COUNT(dserial)
        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("Cal 4mA  did not work due to communication error")
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ButtonCal4mA_1.Visible = True
        Exit Sub
L0:
        MsgBox("Cal 4mA  did not work ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub
    ''' <summary>
    ''' High-point counterpart: presets the 20 mA count and shows ButtonCal19_5mA_1, with the same
    ''' error and Resume Next handling.
    ''' </summary>
    Private Sub ButtonPreset19_5mA_1_Click(sender As System.Object, e As System.EventArgs) Handles ButtonPreset19_5mA_1.Click
        Dim ftStatus As FT_ERRORS
        On Error GoTo L0
        txtCalSample.Text = ""
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ftStatus = USB_LOOP.Command_PRESET_20mA_COUNT(dserial)
        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("Cal 20 mA  did not work due to communication error")
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ButtonCal19_5mA_1.Visible = True
        Exit Sub
L0:
        MsgBox("Cal 20 mA  did not work ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub


    ''' <summary>
    ''' Starts the device's 100R self-calibration, waits with Sleep(2000), then reuses the
    ''' READPROCESS handler to reload the configuration and show fresh readings. A bad status
    ''' returns before the wait, and an exception resumes at the next statement after its message.
    ''' </summary>
    Private Sub ButtonCalmV_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCalmV.Click

        Dim ftStatus As FT_ERRORS
        Dim cal_object As USB_FTDI.CONFIG_DATA
        cal_object = New USB_FTDI.CONFIG_DATA()
        On Error GoTo L0

        On Error GoTo L0

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ftStatus = USB_LOOP.Command_SELF_CAL_VALNOTRA2XX_100R(dserial)

        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("100R  Cal did not work due to communication error")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Sleep(2000)
        ToolStripButton1_Click(1, Nothing)


        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
L0:
        MsgBox("100 R  Cal did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub



    ''' <summary>
    ''' Same sequence as ButtonCalmV_Click, using the 300R self-calibration command.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Dim ftStatus As FT_ERRORS
        Dim cal_object As USB_FTDI.CONFIG_DATA
        cal_object = New USB_FTDI.CONFIG_DATA()
        On Error GoTo L0

        On Error GoTo L0

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ftStatus = USB_LOOP.Command_SELF_CAL_VALNOTRA2XX_300R(dserial)

        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("300 R Cal did not work due to communication error")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Sleep(2000)
        ToolStripButton1_Click(1, Nothing)

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
L0:
        MsgBox("300R   Cal did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next

    End Sub


    ''' <summary>
    ''' Restores DefaultToEditor's values and writes them to the device through the same
    ''' editorToconfig and config_to_device steps as the write button. Because editorToconfig reads
    ''' the controls after DefaultToEditor has filled them, the device receives the defaults.
    ''' Success clears the Warning text rather than hiding it, and failure sets it to "UPDATE
    ''' DEVICE".
    ''' </summary>
    Private Sub ButtonFactoryReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFactoryReset.Click

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        DefaultToEditor()
        Me.Cursor = Cursors.WaitCursor

        On Error GoTo L1
        clear_process_data()
        If editorToconfig() Then
        Else
            If config_to_device() Then GoTo L1
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Warning.Text = ""
            Exit Sub
        End If
L1:
        MsgBox("error loading data")
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Warning.Visible = True
        Me.Cursor = Cursors.Default
        Warning.Text = "UPDATE DEVICE"
    End Sub

    Private Sub ToolStripButton1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseEnter
        ToolStripButton1.Image = My.Resources.power26_red
    End Sub

    Private Sub ToolStripButton1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseLeave
        ToolStripButton1.Image = My.Resources.power26
    End Sub
    ''' <summary>
    ''' Alternates the write icon on each tick, every 200 ms while the pointer is over the button;
    ''' MouseLeave stops the timer and restores the plain icon.
    ''' </summary>
    Private Sub Timer2_Tick(sender As System.Object, e As System.EventArgs) Handles Timer2.Tick
        If writeicon Then
            ToolStripButtonWrite.Image = My.Resources.download61_blue
        Else
            ToolStripButtonWrite.Image = My.Resources.download61_blue_no_arrow
        End If
        writeicon = Not writeicon
    End Sub
    Private Sub ToolStripButtonWrite_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseEnter
        Timer2.Enabled = True
        Timer2.Interval = 200

    End Sub

    Private Sub ToolStripButtonWrite_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseLeave
        Timer2.Enabled = False
        ToolStripButtonWrite.Image = My.Resources.download61
    End Sub
    ''' <summary>
    ''' Same blink for the read icon, driven by the read button's hover handlers.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer3.Tick

        If readicon Then
            ToolStripButtonRead.Image = My.Resources.upload36_blue_no_arrow
        Else
            ToolStripButtonRead.Image = My.Resources.upload36
        End If
        readicon = Not readicon
    End Sub

    Private Sub ToolStripButtonRead_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.MouseEnter
        Timer3.Enabled = True
        Timer3.Interval = 200
    End Sub

    Private Sub ToolStripButtonRead_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.MouseLeave
        Timer3.Enabled = False
        ToolStripButtonRead.Image = My.Resources.upload36
    End Sub
    ''' <summary>
    ''' Blinks the record icon while recording; ButtonScreen_Click starts it, and ButtonHalt_Click
    ''' or a failed start stops it.
    ''' </summary>
    Private Sub Timer4_Tick(sender As System.Object, e As System.EventArgs) Handles Timer4.Tick
        If recordicon Then
            ToolStripButtonScan.Image = My.Resources.record8red
        Else
            ToolStripButtonScan.Image = My.Resources.record8withoutcircle
        End If
        recordicon = Not recordicon
    End Sub

    Private Sub ToolStripButtonScan_MouseEnter(sender As Object, e As System.EventArgs) Handles ToolStripButtonScan.MouseEnter
        ToolStripButtonScan.Image = My.Resources.record8red
    End Sub

    Private Sub ToolStripButtonScan_MouseLeave(sender As Object, e As System.EventArgs) Handles ToolStripButtonScan.MouseLeave
        ToolStripButtonScan.Image = My.Resources.record8
    End Sub

    Private Sub ButtonScreen_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonScreen.MouseEnter
        ButtonScreen.Image = My.Resources.player4_green
    End Sub
    Private Sub ButtonScreen_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonScreen.MouseLeave
        ButtonScreen.Image = My.Resources.player4
    End Sub
    Private Sub ToolStripButton1WorkingSave_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseEnter
        ToolStripButton1WorkingSave.ForeColor = Color.Blue

    End Sub

    Private Sub ToolStripButton1WorkingSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseLeave
        ToolStripButton1WorkingSave.ForeColor = Color.Black

    End Sub
    ''' <summary>
    ''' Only a black label turns blue on hover, so the red quick-save marker is kept.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseEnter
        If ToolStripButton1WorkingLoad.ForeColor = Color.Black Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Blue
        Else
        End If

    End Sub

    Private Sub ToolStripButton1WorkingLoad_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseLeave
        If ToolStripButton1WorkingLoad.ForeColor = Color.Blue Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Black
        Else
        End If

    End Sub


    Private Sub Help_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Help.MouseEnter
        Help.Image = My.Resources.question3blue
    End Sub

    Private Sub THelp_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Help.MouseLeave
        Help.Image = My.Resources.question3
    End Sub

    Private Sub READPROCESS_MouseEnter(sender As Object, e As System.EventArgs) Handles READPROCESS.MouseEnter
        READPROCESS.Image = My.Resources.teacherreading_red

    End Sub

    Private Sub READPROCESS_MouseLeave(sender As Object, e As System.EventArgs) Handles READPROCESS.MouseLeave
        READPROCESS.Image = My.Resources.teacherreading
    End Sub


    ''' <summary>
    ''' Alternates between two Warning images to animate the sync prompt.
    ''' </summary>
    Private Sub Timer5_Tick(sender As System.Object, e As System.EventArgs) Handles Timer5.Tick
        If sync Then
            Warning.Image = My.Resources.synchronization5_red
        Else
            Warning.Image = My.Resources.synchronization5_red_90
        End If
        sync = Not sync
    End Sub
    ''' <summary>
    ''' Restarts the 200 ms animation whenever Warning is shown or hidden.
    ''' </summary>
    Private Sub Warning_VisibleChanged(sender As System.Object, e As System.EventArgs) Handles Warning.VisibleChanged
        Timer5.Interval = 200
        Timer5.Enabled = True
    End Sub

    Private Sub ToolStripButtonFileSave_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseEnter
        ToolStripButtonFileSave.Image = My.Resources.floppy1_blue
    End Sub

    Private Sub ToolStripButtonFileSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseLeave
        ToolStripButtonFileSave.Image = My.Resources.floppy1
    End Sub
End Class
