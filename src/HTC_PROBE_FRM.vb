' Windows Forms editor that configures a USB-connected temperature probe transmitter, shows its
' live readings and logs them to a file. A shared configuration record, CON, sits at the centre.
' It is filled from defaults, from the device or from an XML file, pushed into the editor controls
' by config_to_editor, read back by editorToconfig, and then written to the device or saved to
' XML. Timer1 polls for one of two configurator interfaces and enables or disables the device
' buttons, and each button or timer handler that issues device commands switches Timer1 off first
' and back on afterwards. Recording writes a header row, takes one sample at once, then lets
' Timerscan log one row per scan period through Logger.log. The Warning indicator is shown
' whenever the editor may differ from the device and is hidden after a successful device read or
' write.
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Drawing.Printing
Imports System.IO
Imports System.Xml
Imports System.Threading
Imports System.Data.OleDb

Public Class HTC_PROBE_FRM

    ''' <summary>
    ''' Becomes True the first time a Timer1 tick finds a configurator, so the SYNC DEVICE prompt is
    ''' raised once per connection; it is reset to False whenever no configurator is found.
    ''' </summary>
    Private connection As Boolean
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
    ''' Working configuration shared by the editor, device transfers and XML files; config_to_editor
    ''' and editorToconfig convert between it and the controls.
    ''' </summary>
    Private CON As CONFIG_DATA
    Private CallingForm As Object        ' Form variable to hold which form called the setup
    Private mlabel() As Label
    Private ConnectedTodevice As Boolean
    Private in_min As Decimal
    Private in_max As Decimal
    ''' <summary>
    ''' Signal span chosen by InputSetup for the current type and units; it becomes the limits of
    ''' both range controls.
    ''' </summary>
    Private max_process As Decimal
    Private min_process As Decimal
    ''' <summary>
    ''' Data_1 to Data_8 hold the latest sample as text columns for Logger.log: electrical value,
    ''' process variable, mA output and cold junction, then four blank columns.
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
    Private msrStreamToPrint As StreamReader
    Private mftPrintFont As Font
    ''' <summary>
    ''' Phase flags for the blinking icons: each tick of Timer2, Timer3, Timer4 or Timer5 flips its
    ''' flag and swaps between two images.
    ''' </summary>
    Dim writeicon As Boolean
    Dim readicon As Boolean
    Dim recordicon As Boolean
    Dim sync As Boolean

    ''' <summary>
    ''' Runs once the form has really closed: it stops the poll and scan timers so no later tick
    ''' touches the port, then closes the port.
    ''' </summary>
    Private Sub HTC_PROBE_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Timer1.Enabled = False
        Timerscan.Enabled = False

        Call Close_Port()

    End Sub

    ''' <summary>
    ''' A user close is cancelled so the form instance survives to be shown again; in every case the
    ''' timers stop, the port closes and the form hides, and the calling form, if one is set, is
    ''' shown and the reference cleared.
    ''' </summary>
    Private Sub HTC_PROBE_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'Stops user closing the form. (you cannot use Me.Hide in the Form_Closed event)
        If e.CloseReason = CloseReason.UserClosing Then e.Cancel = True
        Timerscan.Enabled = False
        Timer1.Enabled = False
        Call Close_Port()
        Me.Hide()
        If Not IsNothing(CallingForm) Then
            CallingForm.Show()      ' Show the form that called the setup
        End If
        CallingForm = Nothing

    End Sub


    ''' <summary>
    ''' Starts with the device buttons disabled and hidden until Timer1 sees a configurator, then
    ''' fills the editor from the default settings.
    ''' </summary>
    Private Sub HTC_PROBE_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' HELP_ON is a shared setting that decides whether the help button appears.
        If HELP_ON Then
            Help.Visible = True
        Else
            Help.Visible = False
        End If

        Me.Text = Customise.TC_PROBE_MODEL & " " & Customise.TC_PROBE

        'set tooltips for select controls
        Dim toolTips As ToolTip = New ToolTip
        Warning.Visible = True
        'configuration parameters

        toolTips.SetToolTip(filter, " Select filterbetween (0 to 60) Seconds ")
        toolTips.SetToolTip(cboTypeEdit, " Select Input signal/sensor type ")

        toolTips.SetToolTip(cboUnitsEdit, " Select units ")

        toolTips.SetToolTip(txtSignalRangeLow, " Low scale temperature/signal ")

        toolTips.SetToolTip(txtSignalRangeHigh, " High scale temperature/signal ")
        toolTips.SetToolTip(LowRange, "Select or enter low range temperature/process value for 4mA output")
        toolTips.SetToolTip(HighRange, "Select or enter high range temperature/process value for 20mA output")
        toolTips.SetToolTip(ErrorSignal, "Select either upscale or downscale error signal on sensor failure")
        toolTips.SetToolTip(SensorOffset, "Enter offset to correct any sensor error")
        'monitor
        loading = True
        toolTips.SetToolTip(ButtonScreen, "Start recording - Begin recording data.")
        toolTips.SetToolTip(ButtonHalt, "Stop recording - Stop recording data.")

        SensorOffset.Visible = True
        lblsensoroffset.Visible = True

        Timerscan.Enabled = False
        Me.Cursor = Cursors.Default
        ' Connection polling starts here; the first tick decides which device buttons become
        ' usable.
        Timer1.Enabled = True
        toolTips.SetToolTip(ScanRate, "Select or enter desired record update period in minutes")

        ' A ScanRate of 1 gives a scan period of 60000 ms once recording starts.
        ScanRate.Value = 1

        'set up monitoring panel
        PanelMonitor.Visible = False
        ButtonHalt.Visible = False
        ButtonScreen.Visible = False
        ButtonScreen.BackColor = Color.LightGray
        ScanRate.Value = 1

        ToolStripButtonScan.Visible = False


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


        ' Warning is hidden here, but DefaultToEditor shows it again through config_to_editor, and
        ' each change of its visibility starts the Timer5 animation.
        Warning.Visible = False

        ' Setting the units box and then the type box to index 0 runs InputSetup through their
        ' change handlers, and the last of these calls leaves the type K °C span in place before
        ' the defaults are applied.
        cboUnitsEdit.SelectedIndex = 0
        cboTypeEdit.SelectedIndex = 0
        loading = False


        DefaultToEditor()

    End Sub

    ''' <summary>
    ''' Loads fixed defaults into CON and shows them. Traced: tc_code 0 and units 0 select type K in
    ''' °C, which InputSetup gives a span of -200 to 1370. A low of 0 and a high of 1000 fall inside
    ''' that span, so the range controls receive 0 and 1000, the filter receives hyst_A 0, the error
    ''' signal index becomes 1 and the offset shows setpoint_B as 0.00. The trip actions, trims and
    ''' setpoint_A have no control; they are only carried in CON and saved to XML.
    ''' </summary>
    Sub DefaultToEditor()


        CON.tc_code = 0
        CON.up_scale = 1
        CON.units = 0
        CON.model_type = 26
        CON.vout_range = 0
        CON.action_A = 1
        CON.action_B = 1
        CON.spare = 0
        CON.low_range = 0
        CON.high_range = 1000
        CON.low_trim = 0
        CON.high_trim = 0
        CON.setpoint_A = 0
        CON.hyst_A = 0
        CON.setpoint_B = 0
        CON.hyst_B = 0
        config_to_editor()
    End Sub

    ''' <summary>
    ''' Formats the last process reading held in VALNOTRA1700_PROCESS into the monitor labels and
    ''' the Data_ log columns. It uses three decimals for the electrical value, where the read and
    ''' scan handlers use two: an elec_value of 5.5 shows as 5.500 mV.
    ''' </summary>
    Private Sub ProcessToEditor()
        ElectricalSiganl.Text = Format(VALNOTRA1700_PROCESS.elec_value, "###0.000") & " mV "
        Data_1 = Format(VALNOTRA1700_PROCESS.elec_value, "###0.000")

        ' A tc_code of 7 shows the process variable in mV. Otherwise a units value above 0 selects
        ' °F and 0 selects °C, and the cold junction label follows the same units choice.
        If CON.tc_code = 7 Then
            ProcessData.Text = Format(VALNOTRA1700_PROCESS.process_variable, "0.000") & " mV "
        Else
            If CON.units > 0 Then
                ProcessData.Text = Format(VALNOTRA1700_PROCESS.process_variable, "0.0") & " °F"
            Else
                ProcessData.Text = Format(VALNOTRA1700_PROCESS.process_variable, "0.0") & " °C"
            End If
        End If
        ' The logged process value drops the unit suffix and keeps one decimal, so 23.46 becomes
        ' 23.5.
        Data_2 = Format(VALNOTRA1700_PROCESS.process_variable, "###0.0")

        mAOUT.Text = Format(VALNOTRA1700_PROCESS.ma_out, "###0.000") & " mA "
        Data_3 = Format(VALNOTRA1700_PROCESS.ma_out, "###0.000")

        If CON.units > 0 Then
            ColdJunction.Text = Format(VALNOTRA1700_PROCESS.cj_temp, "0.0") & " °F"
        Else
            ColdJunction.Text = Format(VALNOTRA1700_PROCESS.cj_temp, "0.0") & " °C"

        End If

        Data_4 = Format(VALNOTRA1700_PROCESS.cj_temp, "0.0")
        Data_5 = ""
        Data_6 = ""
        Data_7 = ""
        Data_8 = ""
    End Sub

    ''' <summary>
    ''' Polls for a configurator on each tick. USBCON is tried first and USBCON_KOS only if that
    ''' fails, and the name that answers is stored in dserial for every later device command. The
    ''' timer is off while the tick runs, so the next poll is timed from the end of this one.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        Timer1.Enabled = False

        If IsDeviceConnected("USBCON") = FT_ERRORS.FT_OK Then    'check if the correct device type is connected and has a connection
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
            ' Blocks the UI thread for 200 ms on each tick that finds a device, before the
            ' separators appear.
            Thread.Sleep(200)
            ToolStripSeparator1.Visible = True
            ToolStripSeparator2.Visible = True


            ' Only the change from no device to a device raises the SYNC DEVICE prompt; later
            ' ticks leave Warning as the other handlers set it.
            If connection = False Then
                Warning.Text = "SYNC DEVICE"
                Warning.Visible = True

                connection = True


            End If

        ElseIf IsDeviceConnected("USBCON_KOS") = FT_ERRORS.FT_OK Then    'check if the correct device type is connected and has a connection

            dserial = "USBCON_KOS"
            ToolStripButtonWrite.Enabled = True
            ToolStripButtonWrite.Visible = True
            ToolStripButtonRead.Enabled = True
            ToolStripButtonRead.Visible = True
            READPROCESS.Enabled = True
            READPROCESS.Visible = True
            ToolStripButtonScan.Visible = True
            ToolStripButtonScan.Enabled = True
            Panel3.Visible = True
            Thread.Sleep(200)
            ToolStripSeparator1.Visible = True
            ToolStripSeparator2.Visible = True

            If connection = False Then
                Warning.Text = "SYNC DEVICE"
                Warning.Visible = True

                connection = True

            End If

        Else
            ' With no configurator, dserial becomes NO_DEVICE and connection is reset so the next
            ' detection prompts again. The port is closed on every such tick.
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

            Call Close_Port()


        End If
        Timer1.Enabled = True

    End Sub

    ''' <summary>
    ''' Reads the device configuration into a fresh record and copies it into CON only when its
    ''' model_type is 26, so the editor never shows another model's settings. On a failed reply the
    ''' poll timer and the cursor are restored before leaving.
    ''' </summary>
    Private Sub ToolStripButtonRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.Click

        Me.Cursor = Cursors.WaitCursor
        Timer1.Enabled = False
        Dim reply As FT_ERRORS
        Dim dev_config As CONFIG_DATA = New CONFIG_DATA()
        reply = Command_READ_VALNOTRA2XX_CONFIG(dserial, dev_config)

        If reply <> FT_ERRORS.FT_OK Then
            MsgBox("UpLoad did not work, check device is connected")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        'now need to load editor from CON
        If dev_config.model_type = 26 Then
            ' loading is raised while config_to_editor sets the combo boxes and range controls, as
            ' Load does.
            CON = dev_config
            loading = True
            config_to_editor()
            loading = False
            ' After a successful read the editor matches the device, so the Warning indicator is
            ' cleared.
            Warning.Visible = False
        Else
            ' CON and the editor keep their previous values.
            MsgBox("Wrong device connected")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Warning.Visible = True
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Sends the edited configuration in three steps: it reads the device's current configuration
    ''' straight into CON, overlays the edited fields with editorToconfig, and writes the result.
    ''' Fields the editor does not cover, such as the trip actions, trims, setpoint_A and hyst_B,
    ''' are therefore written back with the device's own values. Because the read goes into CON
    ''' directly, CON already holds the device's data when the model check below fails.
    ''' </summary>
    Private Sub ToolStripButtonWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.Click

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' From here on any runtime error jumps to error_code, which restores the timer, the cursor
        ' and the warning.
        On Error GoTo error_code
        'read existsing config into CON
        clear_process_data()

        Dim reply As FT_ERRORS
        reply = Command_READ_VALNOTRA2XX_CONFIG(dserial, CON)

        If reply <> FT_ERRORS.FT_OK Then
            MsgBox("UpLoad did not work, check device is connected")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        'now need to load editor from CON
        If CON.model_type = 26 Then

            'read user input back into configuration CON.
            Dim failed As Boolean
            ' editorToconfig returns False on every path, so only a raised error or
            ' config_to_device's result reaches error_code.
            failed = editorToconfig()
            If failed = True Then
                GoTo error_code
            End If

            ' config_to_device shows its own message and closes the port before returning True, so
            ' a failed write shows two messages.
            failed = config_to_device()
            If failed = True Then
                GoTo error_code
            End If

            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Warning.Visible = False
            MessageBox.Show("Configuration Successfully Sent To Device")
            Exit Sub
        Else


            MsgBox("Wrong device connected")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Warning.Visible = True

        End If

        Exit Sub

error_code:
        MsgBox("error loading data")
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Warning.Visible = True
        Me.Cursor = Cursors.Default
        Warning.Visible = True
        Exit Sub


    End Sub

    ''' <summary>
    ''' Refreshes CON from the device through the Read handler first, so the unit and mV choices
    ''' below follow the device's settings, then reads one live sample and shows it. The nested call
    ''' restores the default cursor and re-enables Timer1, so the wait cursor is set again
    ''' afterwards.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.Click

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        On Error GoTo error_exit

        ToolStripButtonRead_Click(1, Nothing)
        Me.Cursor = Cursors.WaitCursor
        Dim reply As FT_ERRORS
        reply = Command_READ_PROCESS(dserial, VALNOTRA1700_PROCESS)
        ' On a non-OK reply the labels keep their previous values; raised errors go to error_exit.
        If reply = FT_ERRORS.FT_OK Then


            ' Same formatting as the scan path: two decimals for the electrical value and for a
            ' process value in mV, one for temperatures and three for mA, so an ma_out of 4 shows
            ' as 4.000 mA.
            ElectricalSiganl.Text = Format(VALNOTRA1700_PROCESS.elec_value, "###0.00") & " mV "
            Data_1 = Format(VALNOTRA1700_PROCESS.elec_value, "###0.00")

            If CON.tc_code = 7 Then
                ProcessData.Text = Format(VALNOTRA1700_PROCESS.process_variable, "0.00") & " mV "
            Else
                If CON.units > 0 Then
                    ProcessData.Text = Format(VALNOTRA1700_PROCESS.process_variable, "0.0") & " °F"
                Else
                    ProcessData.Text = Format(VALNOTRA1700_PROCESS.process_variable, "0.0") & " °C"
                End If
            End If
            Data_2 = Format(VALNOTRA1700_PROCESS.process_variable, "###0.0")

            mAOUT.Text = Format(VALNOTRA1700_PROCESS.ma_out, "###0.000") & " mA "
            Data_3 = Format(VALNOTRA1700_PROCESS.ma_out, "###0.000")

            If CON.units > 0 Then
                ColdJunction.Text = Format(VALNOTRA1700_PROCESS.cj_temp, "0.0") & " °F"
            Else
                ColdJunction.Text = Format(VALNOTRA1700_PROCESS.cj_temp, "0.0") & " °C"

            End If

            Data_4 = Format(VALNOTRA1700_PROCESS.cj_temp, "0.0")
            Data_5 = ""
            Data_6 = ""
            Data_7 = ""
            Data_8 = ""

        End If
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub


error_exit:

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

    End Sub

    ''' <summary>
    ''' Reads the device configuration into the shared TX_CONFIG record, passing 1 as the extra
    ''' argument, rather than into CON. A raised error shows a message, closes the port and returns
    ''' True.
    ''' </summary>
    Private Function read_device_into_TX_CONFIG() As Boolean

        On Error GoTo error_exit

        'get latest data from the device CON
        'if ok updates display
        'no PID limit checking
        Dim reply As FT_ERRORS
        reply = Command_READ_CONFIG(dserial, TX_CONFIG, 1)
        If reply <> FT_ERRORS.FT_OK Then
            On Error GoTo error_exit
            MsgBox("Error reading Config", MsgBoxStyle.Exclamation)
            read_device_into_TX_CONFIG = False          'failed read
            Call Close_Port()
            Exit Function
        End If
        Return False      'success

error_exit:
        MessageBox.Show("Error  reading device")
        Call Close_Port()

        Return True       'exit within parent with out close or error

    End Function

    ''' <summary>
    ''' Writes CON to the device. It returns True when an exception is raised or the reply is not
    ''' OK. A non-OK reply shows a message, closes the port and returns True.
    ''' </summary>
    Private Function config_to_device() As Boolean

        'send config to device
        On Error GoTo error_exit

        Dim reply As FT_ERRORS
        ' The device receives CON exactly as it stands, so editorToconfig must run first for the
        ' edits to be included.
        reply = Command_WRITE_VALNOTRA2XX_CONFIG(dserial, CON)

        If reply <> FT_ERRORS.FT_OK Then
            On Error GoTo error_exit
            MsgBox("Error writing config", MsgBoxStyle.Exclamation)
            config_to_device = True          'failed read
            Call Close_Port()
            Exit Function
        End If

        Return False      'success

error_exit:
        MsgBox("Error writing config", MsgBoxStyle.Exclamation)

        config_to_device = True            'failed read

        Call Close_Port()
        Exit Function

    End Function

    ''' <summary>
    ''' Pushes CON into the editor controls in a fixed order. The combo indexes are set first.
    ''' Setting them raises their change handlers, but InputSetup is also called directly so the
    ''' range limits are rebuilt even when an index did not change. InputSetup resets both range
    ''' values to the full span, so CON's ranges are clamped and applied only after it runs.
    ''' </summary>
    Private Function config_to_editor() As Boolean
        On Error GoTo error_exit

        'set all editor fields to equal configuration
        If CON.tc_code > 6 Then
            ' A code above 6 is replaced by 0 in CON itself before it selects a combo entry.
            CON.tc_code = 0
        End If
        'set all controls to values read from tranmitter
        cboTypeEdit.SelectedIndex = CON.tc_code
        cboUnitsEdit.SelectedIndex = CON.units
        '
        InputSetup()
        ' The range controls reject values outside their limits, so each bound is clamped first,
        ' and the clamp also rewrites CON. With type K in °C (-200 to 1370), a low_range of -250
        ' becomes -200 and a high_range of 1500 becomes 1370.
        If CON.low_range < LowRange.Minimum Then
            CON.low_range = LowRange.Minimum
        End If
        If CON.low_range > LowRange.Maximum Then
            CON.low_range = LowRange.Maximum
        End If
        If CON.high_range < HighRange.Minimum Then
            CON.high_range = HighRange.Minimum
        End If
        If CON.high_range > HighRange.Maximum Then
            CON.high_range = HighRange.Maximum
        End If
        ' hyst_A is not clamped: a value outside the filter control's limits raises an error and
        ' lands in error_exit.
        filter.Value = CON.hyst_A

        ' The ranges pass through Format, so the low value is rounded to two decimals and the high
        ' value to one before the text is turned back into a number. For example, 12.347 gives
        ' 12.35 and 999.96 gives 1000.0.
        LowRange.Value = Format(CON.low_range, "###0.00")
        HighRange.Value = Format(CON.high_range, "###0.0")

        ErrorSignal.SelectedIndex = CON.up_scale
        '
        txtserialNumber.Text = CON.Serial_number
        SensorOffset.Text = Format(CON.setpoint_B, "###0.00")
        SensorOffset.Visible = True
        lblsensoroffset.Visible = True
        ' Any reload of the editor marks it as possibly differing from the device; the Read
        ' handler hides the warning again after a successful device read.
        Warning.Visible = True
        Return False      'success

' A rejected value leaves the editor part-filled and the port closed, and the result True reports
' that the load failed.
error_exit:
        MessageBox.Show("Error  reading config")
        Call Close_Port()
        Return True       'exit within parent with out close or error

    End Function

    ''' <summary>
    ''' Copies the editor back into CON, the reverse of config_to_editor: the filter value travels
    ''' in hyst_A and the sensor offset in setpoint_B. spare, vout_range and model_type are forced
    ''' to fixed values whatever the device reported, and fields with no control keep what CON
    ''' already held. It returns False on every path.
    ''' </summary>
    Function editorToconfig() As Boolean

        'set config values from editor changes

        CON.hyst_A = filter.Value

        CON.tc_code = cboTypeEdit.SelectedIndex
        CON.units = cboUnitsEdit.SelectedIndex
        CON.high_range = HighRange.Value
        CON.low_range = LowRange.Value
        CON.up_scale = ErrorSignal.SelectedIndex
        CON.spare = 0
        CON.vout_range = 0
        CON.model_type = 26
        CON.Serial_number = txtserialNumber.Text
        CON.setpoint_B = SensorOffset.Value
        Return False

    End Function

    ''' <summary>
    ''' Loads the quick-save file for this model into CON and shows it. A missing file leaves CON as
    ''' it was, and config_to_editor still refreshes the editor from it.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        get_VALNOTRA206TC_xml(True, Customise.TC_PROBE_MODEL)
        config_to_editor()

        Me.Cursor = Cursors.Default
        Warning.Visible = True
        Timer1.Enabled = True

    End Sub

    ''' <summary>
    ''' Takes one logged sample per scan period. A failed reply skips both the display update and
    ''' the log row, so EventCount only counts rows written. For example, with a 1-minute period and
    ''' a failed read at minute 3, the row at minute 4 gets number 3.
    ''' </summary>
    Private Sub Timerscan_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timerscan.Tick
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim reply As FT_ERRORS
        On Error GoTo error_exit

        reply = Command_READ_PROCESS(dserial, VALNOTRA1700_PROCESS)
        If reply <> FT_ERRORS.FT_OK Then
        Else

            ElectricalSiganl.Text = Format(VALNOTRA1700_PROCESS.elec_value, "###0.00") & " mV "
            Data_1 = Format(VALNOTRA1700_PROCESS.elec_value, "###0.00")

            If CON.tc_code = 7 Then
                ProcessData.Text = Format(VALNOTRA1700_PROCESS.process_variable, "0.00") & " mV "
            Else
                If CON.units > 0 Then
                    ProcessData.Text = Format(VALNOTRA1700_PROCESS.process_variable, "0.0") & " °F"
                Else
                    ProcessData.Text = Format(VALNOTRA1700_PROCESS.process_variable, "0.0") & " °C"
                End If
            End If
            Data_2 = Format(VALNOTRA1700_PROCESS.process_variable, "###0.0")

            mAOUT.Text = Format(VALNOTRA1700_PROCESS.ma_out, "###0.000") & " mA "
            Data_3 = Format(VALNOTRA1700_PROCESS.ma_out, "###0.000")

            If CON.units > 0 Then
                ColdJunction.Text = Format(VALNOTRA1700_PROCESS.cj_temp, "0.0") & " °F"
            Else
                ColdJunction.Text = Format(VALNOTRA1700_PROCESS.cj_temp, "0.0") & " °C"

            End If

            Data_4 = Format(VALNOTRA1700_PROCESS.cj_temp, "0.0")
            Data_5 = ""
            Data_6 = ""
            Data_7 = ""
            Data_8 = ""

            ' The False flag marks a data row, where start_scan's header call passes True.
            Logger.log(EventCount, Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, False, Customise.TC_PROBE_MODEL, Customise.Supplier_Name)

            EventCount = EventCount + 1
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub


error_exit:

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub

    End Sub

    ''' <summary>
    ''' Only opens the monitor panel in its ready state; recording starts from ButtonScreen.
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
    ''' Begins a recording. It writes the column header row, refreshes CON from the device, logs one
    ''' sample at once and only then enables Timerscan, whose interval ButtonScreen_Click has
    ''' already set. If a raised error interrupts any of this, Timerscan stays off, but a non-OK
    ''' sample reply still lets recording start.
    ''' </summary>
    Private Sub start_scan()

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' Start Scan

        On Error GoTo error_exit
        ' The header names match the Data_1 to Data_4 columns written for each sample.
        Logger.log("Event", "Signal", "Temperature", "mAOutput", "Cold Junction", "", "", "", "", "", "", True, Customise.TC_PROBE_MODEL, Customise.Supplier_Name)
        ToolStripButtonScan.ForeColor = Color.Green

        ' Reading the configuration first makes the unit labels follow the device; the nested call
        ' also re-enables Timer1 and resets the cursor.
        ToolStripButtonRead_Click(1, Nothing)
        Dim reply As FT_ERRORS

        reply = Command_READ_PROCESS(dserial, VALNOTRA1700_PROCESS)

        If reply <> FT_ERRORS.FT_OK Then
        Else


            ElectricalSiganl.Text = Format(VALNOTRA1700_PROCESS.elec_value, "###0.00") & " mV "
            Data_1 = Format(VALNOTRA1700_PROCESS.elec_value, "###0.00")

            If CON.tc_code = 7 Then
                ProcessData.Text = Format(VALNOTRA1700_PROCESS.process_variable, "0.00") & " mV "
            Else
                If CON.units > 0 Then
                    ProcessData.Text = Format(VALNOTRA1700_PROCESS.process_variable, "0.0") & " °F"
                Else
                    ProcessData.Text = Format(VALNOTRA1700_PROCESS.process_variable, "0.0") & " °C"
                End If
            End If
            Data_2 = Format(VALNOTRA1700_PROCESS.process_variable, "###0.0")

            mAOUT.Text = Format(VALNOTRA1700_PROCESS.ma_out, "###0.000") & " mA "
            Data_3 = Format(VALNOTRA1700_PROCESS.ma_out, "###0.000")

            If CON.units > 0 Then
                ColdJunction.Text = Format(VALNOTRA1700_PROCESS.cj_temp, "0.0") & " °F"
            Else
                ColdJunction.Text = Format(VALNOTRA1700_PROCESS.cj_temp, "0.0") & " °C"

            End If

            Data_4 = Format(VALNOTRA1700_PROCESS.cj_temp, "0.0")
            Data_5 = ""
            Data_6 = ""
            Data_7 = ""
            Data_8 = ""

            ' The first sample is logged as event 0, because ButtonScreen_Click resets EventCount
            ' before calling here.
            Logger.log(EventCount, Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, False, Customise.TC_PROBE_MODEL, Customise.Supplier_Name)

            EventCount = EventCount + 1

        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Timerscan.Enabled = True
        Exit Sub

error_exit:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Timerscan.Enabled = False
        Exit Sub
    End Sub

    ''' <summary>
    ''' Each of these key press handlers sets e.Handled from TrapKey, so a True result discards the
    ''' character before it reaches the box.
    ''' </summary>
    Private Sub txtOut1ProcessHigh_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        'test for numberic numbers only

        e.Handled = TrapKey(Asc(e.KeyChar))

    End Sub

    Private Sub txtOut1ProcessLow_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub
    Private Sub txtOut1ProcessLow_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))

    End Sub
    Private Sub txtOut1ProcessHigh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))

    End Sub


    ''' <summary>
    ''' Saves the current editor contents, not what is on the device: editorToconfig refreshes CON
    ''' first, and the save dialog is used because quick is False.
    ''' </summary>
    Private Sub ToolStripButtonFileSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonFileSave.Click

        Me.Cursor = Cursors.WaitCursor
        cboTypeEdit.Focus()

        editorToconfig()
        Call Save_VALNOTRA206TC_Xml(False, Customise.TC_PROBE_MODEL)

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Loads a user-chosen XML file into CON and shows it. A cancelled dialog or a file for another
    ''' model leaves CON unchanged, but the editor is still reloaded from CON.
    ''' </summary>
    Private Sub ToolStripButtonFileLoad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileLoad.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        get_VALNOTRA206TC_xml(False, Customise.TC_PROBE_MODEL)
        config_to_editor()

        Me.Cursor = Cursors.Default
        Warning.Visible = True
        Timer1.Enabled = True

    End Sub

    ''' <summary>
    ''' Quick-saves the editor to the per-model file and turns the working-load button red. Its
    ''' hover handlers only swap between black and blue, so the red mark survives hovering.
    ''' </summary>
    Private Sub ToolStripButton1WorkingSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.Click

        ToolStripButton1WorkingLoad.ForeColor = Color.Red
        Me.Cursor = Cursors.WaitCursor
        cboTypeEdit.Focus()
        editorToconfig()
        Save_VALNOTRA206TC_Xml(True, Customise.TC_PROBE_MODEL)
        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Blanks the four live-reading labels; the Data_ log columns keep their values.
    ''' </summary>
    Private Sub clear_process_data()
        ElectricalSiganl.Text = ""
        ProcessData.Text = ""
        ColdJunction.Text = ""
        mAOUT.Text = ""
    End Sub

    Private Sub ToolStripButtonHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Help.Click
        MessageBox.Show("For additional help please refer to suppliers web site for the latest issue data sheet and user manual. Web site address is printed on the product label.")
    End Sub


    ''' <summary>
    ''' Derives the allowed signal span from the selected sensor type and units and applies it to
    ''' both range controls. Indexes 5 and 6 share one span, and any index outside 0 to 6 hides the
    ''' units box and uses -10 to 70 mV. The °F spans are the °C spans converted: for type K, -200
    ''' °C × 1.8 + 32 = -328 °F, and 1370 °C gives 2498 °F.
    ''' </summary>
    Private Sub InputSetup()

        ' Only index 0 (°C) and index 1 (°F) are handled. Any other units index is forced back to
        ' 0, which raises the units change handler and runs InputSetup once more before this call
        ' carries on.
        If cboUnitsEdit.SelectedIndex > 1 Then
            cboUnitsEdit.SelectedIndex = 0
        End If


        If cboTypeEdit.SelectedIndex = 0 Then
            'TYPE K
            cboUnitsEdit.Visible = True
            If cboUnitsEdit.SelectedIndex = 0 Then
                min_process = -200
                max_process = 1370
                my_units = "°C"
            Else

                min_process = -328
                max_process = 2498
                my_units = "°F"
            End If

        ElseIf cboTypeEdit.SelectedIndex = 1 Then
            'TYPE J
            cboUnitsEdit.Visible = True
            If cboUnitsEdit.SelectedIndex = 0 Then

                min_process = -100
                max_process = 1200
                my_units = "°C"
            Else


                min_process = -148
                max_process = 2192
                my_units = "°F"
            End If

        ElseIf cboTypeEdit.SelectedIndex = 2 Then
            'TYPE E
            cboUnitsEdit.Visible = True
            If cboUnitsEdit.SelectedIndex = 0 Then

                min_process = -100
                max_process = 1000
                my_units = "°C"
            Else

                min_process = -148
                max_process = 1832
                my_units = "°F"
            End If
        ElseIf cboTypeEdit.SelectedIndex = 3 Then
            'TYPE N
            cboUnitsEdit.Visible = True
            If cboUnitsEdit.SelectedIndex = 0 Then

                min_process = -180
                max_process = 1300
                my_units = "°C"
            Else

                min_process = -292
                max_process = 2372
                my_units = "°F"
            End If
        ElseIf cboTypeEdit.SelectedIndex = 4 Then
            'TYPE T
            cboUnitsEdit.Visible = True
            If cboUnitsEdit.SelectedIndex = 0 Then

                min_process = -200
                max_process = 400
                my_units = "°C"
            Else

                min_process = -328
                max_process = 752
                my_units = "°F"
            End If
        ElseIf cboTypeEdit.SelectedIndex = 5 Or cboTypeEdit.SelectedIndex = 6 Then
            'TYPE R/S
            cboUnitsEdit.Visible = True
            If cboUnitsEdit.SelectedIndex = 0 Then

                min_process = -10
                max_process = 1760
                my_units = "°C"
            Else

                min_process = 14
                max_process = 3200
                my_units = "°F"
            End If
        Else
            cboUnitsEdit.Visible = False
            min_process = -10
            max_process = 70
            my_units = "mV"
        End If
        txtSignalRangeLow.Text = min_process
        txtSignalRangeHigh.Text = max_process

        lblUnits1.Text = my_units
        lblUnits2.Text = my_units
        ' The limits are set before the values. Both controls get the same span and their values
        ' are reset to its ends, so a change of type or units discards any ranges the user entered
        ' and raises their ValueChanged handlers.
        LowRange.Minimum = min_process
        LowRange.Maximum = max_process
        HighRange.Minimum = min_process
        HighRange.Maximum = max_process
        LowRange.Value = min_process
        HighRange.Value = max_process
    End Sub

    ''' <summary>
    ''' A new sensor type rebuilds the range limits and marks the editor as differing from the
    ''' device.
    ''' </summary>
    Private Sub cboTypeEdit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTypeEdit.SelectedIndexChanged

        InputSetup()
        Warning.Visible = True
    End Sub

    ''' <summary>
    ''' A units change rebuilds the range limits; the warning then comes from the range controls'
    ''' ValueChanged handlers.
    ''' </summary>
    Private Sub cboUnitsEdit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboUnitsEdit.SelectedIndexChanged
        InputSetup()

    End Sub

    ''' <summary>
    ''' Writes CON as an XML DataSet document, either to the per-model quick file under the common
    ''' application data folder or to a path chosen in the shared save dialog. The model name passed
    ''' in is stored as TYPE, and the loader compares it against its own argument, so a file only
    ''' loads for the same model.
    ''' </summary>
    Public Sub Save_VALNOTRA206TC_Xml(ByVal quick As Boolean, ByVal filename_quick As String)
        Dim special_folder As New specialfolder
        Dim created_time As DateTime
        created_time = Now

        Dim xml_path As String
        xml_path = Nothing

        Dim my_xml_doc As New XmlDocument

        If (quick) Then
            ' There is one quick file per model name, and each quick save replaces it.
            xml_path = special_folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\quick\" & filename_quick & ".xml"
        Else
            Welcome.SaveFileDialog.Title = "Save File"
            Welcome.SaveFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
            ' config_apppath is shared with the load dialog, so both dialogs open at the last file
            ' used.
            Welcome.SaveFileDialog.FileName = config_apppath
            Welcome.SaveFileDialog.FilterIndex = 2
            Welcome.SaveFileDialog.RestoreDirectory = True
            If Welcome.SaveFileDialog.ShowDialog = DialogResult.OK Then
                xml_path = Welcome.SaveFileDialog.FileName
                config_apppath = Welcome.SaveFileDialog.FileName
            Else
                MessageBox.Show("File save abandoned")
                Exit Sub
            End If
        End If

        ' Creating the writer replaces any existing file at this path.
        Dim textWriter As XmlTextWriter = New XmlTextWriter(xml_path, System.Text.Encoding.UTF8)

        textWriter.WriteStartDocument(True)
        textWriter.Formatting = Formatting.Indented
        textWriter.Indentation = 2
        'START xML
        textWriter.WriteStartElement("DataSet")

        ' get_VALNOTRA206TC_xml looks up TYPE in Tables(2) and the settings in Tables(3) by position,
        ' so the set and order of top-level elements written here must stay as they are.
        textWriter.WriteStartElement("DATE")
        'WRITE FILE CREATED
        textWriter.WriteStartElement("FILE_CREATED")
        ' created_time is turned into text with the current culture; the loader does not read it
        ' back.
        textWriter.WriteString(created_time)
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        'add file name
        textWriter.WriteStartElement("FILE")
        textWriter.WriteStartElement("NAME")
        textWriter.WriteString(xml_path)
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        'add model
        textWriter.WriteStartElement("MODEL")
        textWriter.WriteStartElement("TYPE")
        textWriter.WriteString(filename_quick)
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        'add config
        textWriter.WriteStartElement("CONFIG")

        'ADD TC_CODE
        textWriter.WriteStartElement("RANGE")
        ' Settings are written in this element order inside CONFIG, and the loader reads them by
        ' element name within that table.
        textWriter.WriteValue(CON.tc_code)
        textWriter.WriteEndElement()

        'ADD up scale
        textWriter.WriteStartElement("ERROR")
        textWriter.WriteValue(CON.up_scale)
        textWriter.WriteEndElement()

        'ADD UNITS
        textWriter.WriteStartElement("UNITS")
        textWriter.WriteString(CON.units)
        textWriter.WriteEndElement()

        'ADD MODEL TYPE
        textWriter.WriteStartElement("MODEL")
        textWriter.WriteValue(CON.model_type)
        textWriter.WriteEndElement()

        'ADD OUTPUT RANGE
        textWriter.WriteStartElement("OUTPUT_RANGE")
        textWriter.WriteValue(CON.vout_range)
        textWriter.WriteEndElement()

        'ADD ACTION A
        textWriter.WriteStartElement("TRIP_A_ACTION")
        textWriter.WriteString(CON.action_A)
        textWriter.WriteEndElement()

        'ADD ACTION B
        textWriter.WriteStartElement("TRIP_B_ACTION")
        textWriter.WriteString(CON.action_B)
        textWriter.WriteEndElement()

        'ADD SPARE
        textWriter.WriteStartElement("SPARE")
        textWriter.WriteValue(CON.spare)
        textWriter.WriteEndElement()

        'ADD LOW RANGE
        textWriter.WriteStartElement("LOW_RANGE")
        ' WriteValue writes decimals in XML's culture-neutral form, which matches the
        ' InvariantCulture parsing in get_VALNOTRA206TC_xml.
        textWriter.WriteValue(CON.low_range)
        textWriter.WriteEndElement()

        'ADD HIGH RANGE
        textWriter.WriteStartElement("HIGH_RANGE")
        textWriter.WriteValue(CON.high_range)
        textWriter.WriteEndElement()

        'ADD LOW TRIM
        textWriter.WriteStartElement("LOW_TRIM")
        textWriter.WriteValue(CON.low_trim)
        textWriter.WriteEndElement()

        'ADD HIGH  TRIM
        textWriter.WriteStartElement("HIGH_TRIM")
        textWriter.WriteValue(CON.high_trim)
        textWriter.WriteEndElement()

        'ADD SET POINT A
        textWriter.WriteStartElement("TRIP_A_SETPOINT")
        textWriter.WriteValue(CON.setpoint_A)
        textWriter.WriteEndElement()

        'ADD HYST  A
        textWriter.WriteStartElement("TRIP_A_DEADBAND")
        textWriter.WriteValue(CON.hyst_A)
        textWriter.WriteEndElement()

        'ADD SET POINT B
        textWriter.WriteStartElement("TRIP_B_SETPOINT")
        textWriter.WriteValue(CON.setpoint_B)
        textWriter.WriteEndElement()

        'ADD HYST  B
        textWriter.WriteStartElement("TRIP_B_DEADBAND")
        textWriter.WriteValue(CON.hyst_B)
        textWriter.WriteEndElement()

        'end config
        textWriter.WriteEndElement()
        'end dataset
        textWriter.WriteEndElement()

        textWriter.WriteEndDocument()

        ' Closing the writer flushes the document and releases the file.
        textWriter.Close()
    End Sub

    ''' <summary>
    ''' Reads a file written by Save_VALNOTRA206TC_Xml into CON through a DataSet, which turns the
    ''' top-level elements into tables. The quick path is used without a dialog and reports an empty
    ''' memory when the file does not exist, while the dialog path simply returns on cancel.
    ''' </summary>
    Public Sub get_VALNOTRA206TC_xml(ByVal quick As Boolean, ByVal filename_quick As String)
        Dim special_folder As specialfolder = New specialfolder
        Dim ds As System.Data.DataSet = New DataSet
        Dim i As Integer
        Dim xml_path As String
        xml_path = ""

        If (quick) Then
            xml_path = special_folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\quick\" & filename_quick & ".xml"
            If (System.IO.File.Exists(xml_path)) Then
            Else

                MessageBox.Show("Memory is empty.")
                Exit Sub

            End If
        Else

            Welcome.LoadFileDialog.Title = "Open Existing File"
            Welcome.LoadFileDialog.FileName = config_apppath
            Welcome.LoadFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
            Welcome.LoadFileDialog.FilterIndex = 2
            Welcome.LoadFileDialog.RestoreDirectory = True
            If Welcome.LoadFileDialog.ShowDialog() = DialogResult.OK Then
                xml_path = Welcome.LoadFileDialog.FileName
                config_apppath = Welcome.LoadFileDialog.FileName
            Else
                Exit Sub
            End If
        End If

        Dim readerSettings As New XmlReaderSettings()
        ' DTDs are refused and no resolver is used, so a document with a DOCTYPE raises an error
        ' that the Catch below reports.
        readerSettings.DtdProcessing = DtdProcessing.Prohibit
        readerSettings.XmlResolver = Nothing
        Try
        Using reader As XmlReader = XmlReader.Create(xml_path, readerSettings)
            ds.ReadXml(reader)
        End Using
        If (ds.Tables.Count > 0) Then

            ' Walk the subset and read the Name
            For i = 0 To ds.Tables(0).Rows.Count - 1

                ' The loop runs once per row of the first table and pairs row i of the MODEL table
                ' with row i of the CONFIG table. A file saved for another model only shows a
                ' message and changes nothing. A conversion error part-way through keeps the
                ' fields already assigned in CON.
                If (ds.Tables(2).Rows(i).Item("TYPE") = filename_quick) Then


                    'ADD TC_CODE
                    CON.tc_code = ds.Tables(3).Rows(i).Item("RANGE")
                    'ADD UP SCALE
                    CON.up_scale = ds.Tables(3).Rows(i).Item("ERROR")
                    'ADD UNITS
                    CON.units = ds.Tables(3).Rows(i).Item("UNITS")
                    'ADD MODEL TYPE
                    CON.model_type = ds.Tables(3).Rows(i).Item("MODEL")
                    'ADD OUTPUT RANGE
                    CON.vout_range = ds.Tables(3).Rows(i).Item("OUTPUT_RANGE")
                    'ADD ACTION A
                    CON.action_A = ds.Tables(3).Rows(i).Item("TRIP_A_ACTION")
                    'ADD ACTION B
                    CON.action_B = ds.Tables(3).Rows(i).Item("TRIP_B_ACTION")
                    'ADD SPARE
                    CON.spare = ds.Tables(3).Rows(i).Item("SPARE")
                    'ADD LOW RANGE
                    CON.low_range = Convert.ToDecimal(ds.Tables(3).Rows(i).Item("LOW_RANGE"), System.Globalization.CultureInfo.InvariantCulture)
                    'ADD HIGH RANGE
                    CON.high_range = Convert.ToDecimal(ds.Tables(3).Rows(i).Item("HIGH_RANGE"), System.Globalization.CultureInfo.InvariantCulture)
                    'ADD LOW TRIM
                    CON.low_trim = Convert.ToDecimal(ds.Tables(3).Rows(i).Item("LOW_TRIM"), System.Globalization.CultureInfo.InvariantCulture)
                    'ADD HIGH  TRIM
                    CON.high_trim = Convert.ToDecimal(ds.Tables(3).Rows(i).Item("HIGH_TRIM"), System.Globalization.CultureInfo.InvariantCulture)
                    'ADD SET POINT A
                    CON.setpoint_A = Convert.ToDecimal(ds.Tables(3).Rows(i).Item("TRIP_A_SETPOINT"), System.Globalization.CultureInfo.InvariantCulture)
                    'ADD HYST  A
                    CON.hyst_A = Convert.ToDecimal(ds.Tables(3).Rows(i).Item("TRIP_A_DEADBAND"), System.Globalization.CultureInfo.InvariantCulture)
                    'ADD SET POINT B
                    CON.setpoint_B = Convert.ToDecimal(ds.Tables(3).Rows(i).Item("TRIP_B_SETPOINT"), System.Globalization.CultureInfo.InvariantCulture)
                    'ADD HYST  B
                    CON.hyst_B = Convert.ToDecimal(ds.Tables(3).Rows(i).Item("TRIP_B_DEADBAND"), System.Globalization.CultureInfo.InvariantCulture)
                Else
                    MessageBox.Show("Incorrect  file for this model")
                End If
            Next
        End If 'If (ds.Tables.Count > 0) Then
        Catch ex As Exception
            ' Missing tables, rows or columns, unreadable XML and failed conversions all end here
            ' with one message.
            MessageBox.Show("Error reading file")
        End Try
    End Sub

    ''' <summary>
    ''' Any change to either range marks the editor as differing from the device, including the
    ''' resets InputSetup makes.
    ''' </summary>
    Private Sub LowRange_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LowRange.ValueChanged
        Warning.Visible = True
    End Sub

    Private Sub HighRange_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HighRange.ValueChanged
        Warning.Visible = True
    End Sub

    ''' <summary>
    ''' A change of the error signal choice also shows the warning.
    ''' </summary>
    Private Sub ErrorSignal_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ErrorSignal.SelectedIndexChanged
        Warning.Visible = True
    End Sub

    ''' <summary>
    ''' Starts recording: the record icon begins blinking, event numbering restarts at 0, and the
    ''' scan interval is set from ScanRate before start_scan enables Timerscan. With ScanRate at 5
    ''' the interval is 300000 ms, giving one logged row every five minutes after the first.
    ''' </summary>
    Private Sub ButtonScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonScreen.Click
        'clear scroll down box to initial condition 

        Timer4.Enabled = True
        EventCount = 0

        lblMonitor.Text = "RECORDING"
        lblMonitor.ForeColor = Color.Red
        Timerscan.Interval = (ScanRate.Value * 60000)

        start_scan()

        ToolStripButtonScan.ForeColor = Color.Black

        PanelMonitor.Visible = True
        ButtonHalt.Visible = True
        ButtonScreen.Visible = False
        ButtonHalt.Focus()

    End Sub

    ''' <summary>
    ''' Stops recording and the icon blink and restores the static record icon. ButtonScreen is
    ''' hidden as well, so a new recording starts again through the Scan toolbar button.
    ''' </summary>
    Private Sub ButtonHalt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonHalt.Click
        ' If halt is pressed stop timer and use screen again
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

    ''' <summary>
    ''' Keeps the scan interval in step with ScanRate, also while a recording runs.
    ''' </summary>
    Private Sub ScanRate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScanRate.ValueChanged

        Timerscan.Interval = (ScanRate.Value * 60000)

    End Sub


    ''' <summary>
    ''' Close raises FormClosing, which hides this form and shows the calling form.
    ''' </summary>
    Private Sub ToolStripButton1_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click


        Me.Close()


    End Sub

    ''' <summary>
    ''' Captures the live process value as the 4 mA point. It is copied into LowRange only when it
    ''' lies strictly between the control's limits, so a reading exactly at a limit is refused: for
    ''' type K in °C, 25.3 is accepted and -200 is refused. Only the editor changes; the device
    ''' keeps its setting until the configuration is written.
    ''' </summary>
    Private Sub cmdCal4mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCal4mA.Click

        Timer1.Enabled = False

        Me.Cursor = Cursors.WaitCursor

        Dim reply As FT_ERRORS

        On Error GoTo error_exit

        reply = Command_READ_PROCESS(dserial, VALNOTRA1700_PROCESS)

        ' A non-OK reply falls through to error_exit, which does the same clean-up without a
        ' message.
        If reply <> FT_ERRORS.FT_OK Then
        Else

            If VALNOTRA1700_PROCESS.process_variable < LowRange.Maximum And VALNOTRA1700_PROCESS.process_variable > LowRange.Minimum Then
                LowRange.Value = VALNOTRA1700_PROCESS.process_variable
                MessageBox.Show("Please remeber to click the write Tx button to update transmitter with new value")
            Else
                MessageBox.Show("value outside process range!")

            End If

            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Warning.Visible = True
            Exit Sub

        End If

error_exit:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Warning.Visible = True
        Exit Sub


    End Sub

    ''' <summary>
    ''' Works like the 4 mA capture, but for HighRange and the 20 mA point.
    ''' </summary>
    Private Sub cmdCal20mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCal20mA.Click

        Timer1.Enabled = False

        Me.Cursor = Cursors.WaitCursor

        Dim reply As FT_ERRORS

        On Error GoTo error_exit

        reply = Command_READ_PROCESS(dserial, VALNOTRA1700_PROCESS)

        If reply <> FT_ERRORS.FT_OK Then
        Else

            If VALNOTRA1700_PROCESS.process_variable < HighRange.Maximum And VALNOTRA1700_PROCESS.process_variable > HighRange.Minimum Then
                HighRange.Value = VALNOTRA1700_PROCESS.process_variable
                MessageBox.Show("Please remeber to click the write Tx button to update transmitter with new value")
            Else
                MessageBox.Show("value outside process range!")

            End If

            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Warning.Visible = True
            Exit Sub

        End If

error_exit:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Warning.Visible = True
        Exit Sub
    End Sub

    Private Sub ToolStripButton1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseEnter
        ToolStripButton1.Image = My.Resources.power26_red
    End Sub

    Private Sub ToolStripButton1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseLeave
        ToolStripButton1.Image = My.Resources.power26
    End Sub

    ''' <summary>
    ''' Blinks the write icon on every tick while the pointer is over the button.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        If writeicon = True Then
            ToolStripButtonWrite.Image = My.Resources.download61_blue
        Else
            ToolStripButtonWrite.Image = My.Resources.download61_blue_no_arrow
        End If
        writeicon = Not writeicon
    End Sub

    ''' <summary>
    ''' Hovering starts the blink at 200 ms; leaving stops it and restores the plain icon.
    ''' </summary>
    Private Sub ToolStripButtonWrite_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseEnter
        Timer2.Enabled = True
        Timer2.Interval = 200
    End Sub

    Private Sub ToolStripButtonWrite_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseLeave
        Timer2.Enabled = False
        ToolStripButtonWrite.Image = My.Resources.download61
    End Sub


    ''' <summary>
    ''' Blinks the read icon the same way while the button is hovered.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        If readicon = True Then
            ToolStripButtonRead.Image = My.Resources.upload36_blue_no_arrow
        Else
            ToolStripButtonRead.Image = My.Resources.upload36
        End If
        readicon = Not readicon
    End Sub

    Private Sub ToolStripButtonRead_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.MouseEnter
        Timer3.Enabled = True
        Timer3.Interval = 200
    End Sub

    Private Sub ToolStripButtonRead_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.MouseLeave
        Timer3.Enabled = False
        ToolStripButtonRead.Image = My.Resources.upload36
    End Sub

    ''' <summary>
    ''' Blinks the record icon while recording; ButtonScreen starts this timer and ButtonHalt stops
    ''' it.
    ''' </summary>
    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        If recordicon = True Then
            ToolStripButtonScan.Image = My.Resources.record8red
        Else
            ToolStripButtonScan.Image = My.Resources.record8withoutcircle
        End If
        recordicon = Not recordicon
    End Sub

    ''' <summary>
    ''' Hovering only swaps the record image; during recording, Timer4 replaces it on its next tick.
    ''' </summary>
    Private Sub ToolStripButtonScan_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.MouseEnter
        ToolStripButtonScan.Image = My.Resources.record8red
    End Sub

    Private Sub ToolStripButtonScan_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.MouseLeave
        ToolStripButtonScan.Image = My.Resources.record8
    End Sub

    Private Sub ButtonScreen_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonScreen.MouseEnter
        ButtonScreen.Image = My.Resources.player4_green
    End Sub

    Private Sub ButtonScreen_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonScreen.MouseLeave
        ButtonScreen.Image = My.Resources.player4
    End Sub

    Private Sub ToolStripButton1WorkingSave_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseEnter
        ToolStripButton1WorkingSave.ForeColor = Color.Blue
    End Sub

    Private Sub ToolStripButton1WorkingSave_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseLeave
        ToolStripButton1WorkingSave.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' The blue hover colour is applied only over black, so the red mark set by a quick save is
    ''' left alone.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseEnter
        If ToolStripButton1WorkingLoad.ForeColor = Color.Black Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Blue
        Else
        End If
    End Sub

    Private Sub ToolStripButton1WorkingLoad_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseLeave
        If ToolStripButton1WorkingLoad.ForeColor = Color.Blue Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Black
        Else
        End If
    End Sub

    Private Sub Help_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Help.MouseEnter
        Help.Image = My.Resources.question3blue
    End Sub

    Private Sub Help_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Help.MouseLeave
        Help.Image = My.Resources.question3
    End Sub

    Private Sub READPROCESS_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.MouseEnter
        READPROCESS.Image = My.Resources.teacherreading_red
    End Sub

    Private Sub READPROCESS_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.MouseLeave
        READPROCESS.Image = My.Resources.teacherreading
    End Sub

    ''' <summary>
    ''' Rocks the sync image between two orientations on each tick.
    ''' </summary>
    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        If sync = True Then
            Warning.Image = My.Resources.synchronization5_red
        Else
            Warning.Image = My.Resources.synchronization5_red_90
        End If
        sync = Not sync
    End Sub

    ''' <summary>
    ''' Any show or hide of Warning starts its 200 ms animation, or restarts it if it is already
    ''' running.
    ''' </summary>
    Private Sub Warning_VisibleChanged(sender As System.Object, e As EventArgs) Handles Warning.VisibleChanged
        Timer5.Interval = 200
        Timer5.Enabled = True
    End Sub

    Private Sub ToolStripButtonFileSave_MouseEnter(sender As Object, e As EventArgs) Handles ToolStripButtonFileSave.MouseEnter
        ToolStripButtonFileSave.Image = My.Resources.floppy1_blue
    End Sub

    Private Sub ToolStripButtonFileSave_MouseLeave(sender As Object, e As EventArgs) Handles ToolStripButtonFileSave.MouseLeave
        ToolStripButtonFileSave.Image = My.Resources.floppy1
    End Sub
End Class
