' Configures a thermocouple temperature transmitter through a USB configurator, and shows and logs
' its live readings. Timer1 polls for a configurator on every tick, storing the answering port
' name in dserial and enabling the toolbar only while one is present. Read copies the device
' configuration into the shared TX_CONFIG and then into the editor controls. Write goes the other
' way (editor, then TX_CONFIG, then device) after the model is confirmed. Process reads, one-off
' or via Timerscan, fill the labels and append a log row. Each device exchange disables Timer1
' first and re-enables it afterwards.
Option Explicit On
Option Infer Off

Partial Public Class TTC_HTC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' For a user close the close is cancelled and the form is only hidden, so it can be shown
    ''' again. For any other close reason the close goes ahead, but the same cleanup still runs:
    ''' both timers stop, the port closes and the caller reappears.
    ''' </summary>
    Private Sub TTC_HTC_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then e.Cancel = True 'this cancels the close event.
        Timerscan.Enabled = False   ' if click red x whilst logging ack timer off to continue collecting data
        Timer1.Enabled = False
        USB_FTDI.Close_Port()
        Me.Hide()
        If Not IsNothing(CallingForm) Then CallingForm.Show()
        ' Cleared after it is shown, so a later hide will not bring the caller back unless it is
        ' set again.
        CallingForm = Nothing
    End Sub

    Private Sub TTC_HTC_HandleDestroyed(sender As Object, e As System.EventArgs) Handles Me.HandleDestroyed
    End Sub

    ''' <summary>
    ''' Sets the title from the selected model, and sets the Help and Calibration visibility from
    ''' global flags. Every device-dependent toolbar item starts disabled or hidden until Timer1
    ''' finds a configurator, and the editor is then filled with the default type K setup.
    ''' </summary>
    Private Sub TTC_HTC_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' LOAD PAGE AND SET DEFAULTS
        Me.Text = SELECTED_MODEL & " " & SELECTED_MODEL_DESCRIPTION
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
        panelPrinterList.Visible = False
        Dim toolTips As ToolTip = New ToolTip()
        toolTips.ShowAlways = True
        toolTips.SetToolTip(Me.cboTC, " Select thermocouple sensor type  ")
        Warning.Visible = True
        toolTips.SetToolTip(Me.txtSignalRangeLow, " Low scale ")
        toolTips.SetToolTip(Me.txtSignalRangeHigh, "high scale ")
        toolTips.SetToolTip(Me.filter, "Set filter Time Constant in seconds")
        toolTips.SetToolTip(Me.SensorOffset, "Select sensor offset - max range ± 10.0 deg")
        toolTips.SetToolTip(Me.txtTagNumber1, "Enter tag Number (up to 20 characters)")
        toolTips.SetToolTip(Me.ButtonScreen, "Start recording - Begin recording data.")
        toolTips.SetToolTip(Me.ButtonHalt, "Stop recording - Stop recording data.")
        toolTips.SetToolTip(Me.UpDownOutLow, "Select or enter the low scale process output value")
        toolTips.SetToolTip(Me.UpDownOutHigh, "Select or enter the high scale process output value")
        toolTips.SetToolTip(Me.cmdCal4mA, "Configure Low scale process output against live input signal")
        toolTips.SetToolTip(Me.cmdCal20mA, "Configure high scale process output against live input signal")
        toolTips.SetToolTip(Me.ErrorOutSignal, "Select or enter Error output signal")
        ' While loading is True, write_TX_config_to_editor abandons without touching the controls.
        ' The flag is cleared again before DefaultToEditor, so that call fills the editor fully.
        loading = True
        Cursor = Cursors.Default
        toolTips.SetToolTip(Me.ScanRate, "Select or enter desired record update period in minutes")
        ScanRate.Value = CDec(1)
        PanelMonitor.Visible = False
        ButtonHalt.Visible = False
        ButtonScreen.Visible = False
        ButtonScreen.BackColor = Color.LightGray
        ScanRate.Value = CDec(1)
        ToolStripButtonScan.Visible = False
        ' Starts the connection polling; the first tick decides which toolbar items become usable.
        Timer1.Enabled = True
        ToolStripSeparator1.Visible = False     ' hide everything until connect
        ToolStripSeparator2.Visible = False     'hide everything until connect
        ToolStripButtonWrite.Enabled = False
        ToolStripButtonWrite.Visible = True
        ToolStripButtonRead.Enabled = False
        ToolStripButtonRead.Visible = True
        READPROCESS.Enabled = False
        READPROCESS.Visible = False
        ToolStripButtonScan.Visible = False     'hide everything until connect
        ToolStripButtonScan.Enabled = False
        Panel3.Visible = False

        clr_update()
        cboTC.Visible = False
        lblMonitor.Visible = False
        loading = False
        DefaultToEditor()

    End Sub
    ''' <summary>
    ''' Reads Type_K_C.xml from the common application data folder, then overwrites TX_CONFIG with
    ''' fixed thermocouple defaults and pushes them into the editor. Because On Error Resume Next is
    ''' active, a missing file or a failing step does not stop the routine, and the remaining
    ''' assignments still run.
    ''' </summary>
    Sub DefaultToEditor()
        Dim filename As String
        Dim f As New specialfolder
        On Error Resume Next
        filename = Nothing
        Cursor = Cursors.WaitCursor
        filename = f.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\" & "USB_Link\Lin\Master_Lin\" & "Type_K_C.xml"
        input_xml.get_input_xml(filename)  ' returns my_input structures
        ' set tx_config as defult to Type_K_C.xml
        Mode = "TC"
        input_units = "mV"
        TX_CONFIG.units = "°C (°F)"
        deg_F = 0
        ' Input byte 0 = 1 marks thermocouple input, the value Read checks before accepting a
        ' device's configuration.
        TX_CONFIG.config_input_byte(0) = 1
        in_min = TX_CONFIG.config_input_float(0)
        in_max = TX_CONFIG.config_input_float(1)
        ' Output floats 0 and 1 become UpDownOutLow/High, 2 the error output and 3 the sensor
        ' offset. Floats 4 and 5 are the same fixed 4 and 20 that write_editor_into_TX_config
        ' always stores.
        TX_CONFIG.config_output_floats(0) = CDec(0)
        TX_CONFIG.config_output_floats(1) = CDec(1000)
        TX_CONFIG.config_output_floats(2) = CDec(20.5)
        TX_CONFIG.config_output_floats(3) = CDec(0)
        TX_CONFIG.config_output_floats(4) = CDec(4)
        TX_CONFIG.config_output_floats(5) = CDec(20)
        TX_CONFIG.config_output_floats(6) = CDec(0)
        TX_CONFIG.config_output_floats(7) = CDec(0)
        TX_CONFIG.config_output_int(0) = 0
        ' The pair int(1)=24 and int(0)=0 is the model signature that the Read and process
        ' handlers test for. int(2)=1 is the filter code that the editor shows as 0 seconds.
        TX_CONFIG.config_output_int(1) = 24
        TX_CONFIG.config_output_int(2) = 1
        TX_CONFIG.config_output_int(3) = 0

        TX_CONFIG.units = "°C (°F)"
        Cursor = Cursors.Default
        ' The allowed process range comes from input floats 2 and 3, and it bounds both the °C and
        ' the °F spinners.
        min_process = TX_CONFIG.config_input_float(2)        ' por_min
        max_process = TX_CONFIG.config_input_float(3)
        UpDownOutLow.Minimum = min_process
        ' °F = °C × 1.8 + 32; for example, a min_process of -200 gives a °F minimum of -328, and
        ' 1000 gives 1832.
        updownlow_degF.Minimum = CDec(Convert.ToDouble(min_process) * 1.8 + 32.0)
        UpDownOutLow.Maximum = max_process
        updownlow_degF.Maximum = CDec(Convert.ToDouble(max_process) * 1.8 + 32.0)
        UpDownOutHigh.Minimum = min_process
        updownhigh_degF.Minimum = CDec(Convert.ToDouble(min_process) * 1.8 + 32.0)
        UpDownOutHigh.Maximum = max_process
        updownhigh_degF.Maximum = CDec(Convert.ToDouble(max_process) * 1.8 + 32.0)
        write_TX_config_to_editor()
        updownhigh_degF.Visible = True
        updownlow_degF.Visible = True

    End Sub
    ''' <summary>
    ''' Copies the first four PROCESS_1 values to the live labels, each to three decimals.
    ''' </summary>
    Private Sub ProcessToEditor()
        lblIn1Signal.Text = Format(PROCESS_1.processValue(1), "0.000")           ' 1=mV, 2=process value, 3=% output, 4=current output, 5=cj
        lblCh1Proces.Text = Format(PROCESS_1.processValue(2), "0.000")
        lblCh1PerOut.Text = Format(PROCESS_1.processValue(3), "0.000")
        lblOut1Signal.Text = Format(PROCESS_1.processValue(4), "0.000")
    End Sub

    ''' <summary>
    ''' Stops itself while probing and restarts at the end. USBCON is tried before USBCON_KOS, and
    ''' the first one answering FT_OK becomes dserial, which every later device command uses.
    ''' </summary>
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        If (IsDeviceConnected("USBCON") = FT_ERRORS.FT_OK) Then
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
            ' Blocks the UI thread for 200 ms on every tick that finds a configurator.
            Threading.Thread.Sleep(200)
            ToolStripSeparator1.Visible = True
            ToolStripSeparator2.Visible = True
            ' connection stays True while a device keeps answering, so SYNC DEVICE is raised once
            ' per plug-in, not on every tick.
            If connection = False Then   'if connection goes from false to true we have just plug in the device. Need to sync
                Warning.Text = "SYNC DEVICE"
                Warning.Visible = True
                connection = True
            End If

        ElseIf (IsDeviceConnected("USBCON_KOS") = FT_ERRORS.FT_OK) Then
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
            Threading.Thread.Sleep(200)
            ToolStripSeparator1.Visible = True
            ToolStripSeparator2.Visible = True
            If connection = False Then        'if connection goes from false to true we have just plug in the device. Need to sync
                Warning.Text = "SYNC DEVICE"
                Warning.Visible = True
                connection = True
            End If

        Else
            ' With no configurator found, the port is closed on every tick, and connection is
            ' reset so the next detection raises SYNC DEVICE again.
            dserial = "NO_DEVICE"
            connection = False          'no device connected dont try and talk to it.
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
            ToolStripSeparator1.Visible = False     ' hide everything until connect
            ToolStripSeparator2.Visible = False     'hide everything until connect
            USB_FTDI.Close_Port()
        End If
        Timer1.Enabled = True
    End Sub
    ''' <summary>
    ''' Reads the device configuration into TX_CONFIG and accepts it only if the model signature
    ''' matches and the input is thermocouple. If the device is in process mode, answering Yes
    ''' replaces it with the defaults and writes them back through the Write handler.
    ''' </summary>
    Private Sub ToolStripButtonRead_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonRead.Click        'read config
        txtTagNumber1.Focus()
        Dim ret As Int32
        Dim ret1 As Boolean
        Timer1.Enabled = False
        Refresh()
        Cursor = Cursors.WaitCursor
        On Error GoTo RDERR
        clear_process_data()
        ret1 = read_device_into_TX_CONFIG()
        ' read_device_into_TX_CONFIG returns True on failure. It has already shown its own
        ' message, so RDERR adds a second one.
        If ret1 = True Then GoTo RDERR
        ' Looks OK then config suitable then filter handles different model types.
        If TX_CONFIG.config_output_int(1) = 24 And TX_CONFIG.config_output_int(0) = 0 Then
            If TX_CONFIG.config_input_byte(0) = 1 Then          '1= TC .. TX_CONFIG.config_input_byte(0) is input type
                ret1 = write_TX_config_to_editor() ' we talking to a tmp model so write config to editor
                Warning.Visible = False
            Else
                ret = MsgBox("Device set in process mode, do you wish to change to temperature mode ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "?")
                If ret = vbNo Then
                    MessageBox.Show("Please close this form and select process mode  form")
                Else
                    Refresh()
                    DefaultToEditor()
                    ' Calling the Write handler directly means the model is re-checked and Timer1
                    ' is restarted by that handler.
                    ToolStripButtonWrite_Click(ToolStripButtonWrite, EventArgs.Empty)
                End If


            End If
        Else
            MessageBox.Show("Incorrect device connected - please check label for correct model type")
            Warning.Visible = True
            ' we not talking to a tmp model so dont write config to editor
        End If
        Cursor = Cursors.Default
        Timer1.Enabled = True
        clr_update()
        Exit Sub
' Reached for runtime errors and for a failed read; the timer and cursor are restored either way.
RDERR:
        MsgBox("error reading data")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        clr_update()
        Warning.Visible = True
    End Sub

    ''' <summary>
    ''' Asks the device to confirm the model signature 24/0 before anything is sent. The editor is
    ''' then copied into TX_CONFIG and TX_CONFIG is sent to the device, and either helper returning
    ''' True ends at WDERR.
    ''' </summary>
    Private Sub ToolStripButtonWrite_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonWrite.Click      'write config
        txtTagNumber1.Focus()
        Dim ret0 As FT_ERRORS
        Dim ret1 As Boolean
        Timer1.Enabled = False
        Refresh()
        Cursor = Cursors.WaitCursor
        On Error GoTo WDERR
        clear_process_data()
        ret0 = Command_READ_TTx200_MODEL(dserial, 24, 0)
        If ret0 = FT_ERRORS.FT_OK Then   ' correct type connected to unit.
            ret1 = write_editor_into_TX_config()  ' write config to editor
            If ret1 Then GoTo WDERR
            ret1 = write_TX_config_to_device() ' write config to device
            If ret1 Then GoTo WDERR
            Timer1.Enabled = True
            Cursor = Cursors.Default
            clr_update()
            Warning.Visible = False
            MessageBox.Show("Configuration Successfully Sent To Device")
        Else  ' no detect model type --- dont write config to device
            MessageBox.Show("Incorrect model connected, Write abandoned")
            Cursor = Cursors.Default
            Timer1.Enabled = True
            ' The failure paths call Set_Update, while the success path calls clr_update.
            Set_Update()
            Cursor = Cursors.Default
            Warning.Visible = True
        End If

        Exit Sub

WDERR:
        MsgBox("error loading data")
        Cursor = Cursors.Default
        Timer1.Enabled = True
        Set_Update()
        Cursor = Cursors.Default
        Warning.Visible = True
    End Sub
    ''' <summary>
    ''' Makes a single process read. The model check uses the TX_CONFIG held in memory (last read,
    ''' defaults or loaded file), not a fresh device reply. A non-OK reply leaves the labels
    ''' unchanged and logs nothing.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles READPROCESS.Click
        Dim success As FT_ERRORS
        txtTagNumber1.Focus()
        Refresh()
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        On Error GoTo RDPERR
        success = Command_READ_TTx200_PROCESS(dserial, MY_PROCESS_DATA)
        If success = FT_ERRORS.FT_OK Then
            If TX_CONFIG.config_output_int(1) = 24 And TX_CONFIG.config_output_int(0) = 0 Then '2009 model  tmp_x200  2009 library
                ' PROCESS_DATA(1) is the input in mV, checked against in_min/in_max. For example,
                ' with in_max of 50, a reading of 52.1 shows "Range" for the input and the process
                ' value, and the °F label keeps its previous text.
                If MY_PROCESS_DATA.PROCESS_DATA(1) > in_max Or MY_PROCESS_DATA.PROCESS_DATA(1) < in_min Then
                    lblIn1Signal.Text = "Range"
                    Data_1 = "Range"
                    lblCh1Proces.Text = "Range"
                    Data_2 = "Range"
                Else
                    lblIn1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000 mV")
                    Data_1 = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")
                    lblCh1Proces.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0 °C")
                    ' For example, 100.0 °C is shown as 212.0 °F.
                    lblCh1Process_degF.Text = Format(Convert.ToDouble(MY_PROCESS_DATA.PROCESS_DATA(2)) * 1.8 + 32.0, "####0.0 °F")
                    Data_2 = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0")
                End If
                ' The output current and percent output are shown and logged even when the input
                ' is out of range.
                lblOut1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000 mA")
                Data_3 = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000")
                lblCh1PerOut.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")
                Data_4 = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")
                lblcj.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(5), "####0.0 °C")
                Data_5 = ""
                Data_6 = ""
                Data_7 = ""
                Data_8 = ""

                ' Data_5 to Data_8 are blanked for this single-channel model, and Data_9/Data_10
                ' pass through unchanged. EventCount numbers the rows and grows by one per logged
                ' read.
                log(EventCount, Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, False, SELECTED_MODEL, Supplier_Name)
                EventCount = EventCount + 1
            End If

        End If
        Timer1.Enabled = True  'start again
        Cursor = Cursors.Default
        Exit Sub
' Errors are swallowed silently; only the timer and cursor are restored.
RDPERR:
        Timer1.Enabled = True
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Returns True on failure, whether the command gives a non-OK status or raises an error. In
    ''' both cases a message is shown and the port is closed.
    ''' </summary>
    Private Function read_device_into_TX_CONFIG() As Boolean
        On Error GoTo RDERR
        Dim ret As FT_ERRORS
        ret = Command_READ_TTx200_CONFIG(dserial, TX_CONFIG)
        If ret <> FT_ERRORS.FT_OK Then
            On Error GoTo RDERR
            MsgBox("Error reading Config", vbExclamation)
            read_device_into_TX_CONFIG = True
            USB_FTDI.Close_Port()
            Exit Function
        Else
            read_device_into_TX_CONFIG = False
            Exit Function
        End If
RDERR:
        MessageBox.Show("Error  reading device")
        USB_FTDI.Close_Port()
        read_device_into_TX_CONFIG = True
        Exit Function
    End Function
    ''' <summary>
    ''' Uses the same True-on-failure convention as the read helper, closing the port on a non-OK
    ''' status or an error.
    ''' </summary>
    Private Function write_TX_config_to_device() As Boolean
        Dim ret As FT_ERRORS
        On Error GoTo WTERR
        ret = Command_SET_TTx200_CONFIG(dserial, TX_CONFIG)
        If ret <> FT_ERRORS.FT_OK Then
            On Error GoTo WTERR
            MsgBox("Error writing config", MsgBoxStyle.Exclamation)
            write_TX_config_to_device = True
            USB_FTDI.Close_Port()
            Exit Function
        Else
            write_TX_config_to_device = False
            Exit Function

        End If
WTERR:
        MsgBox("Error writing config", MsgBoxStyle.Exclamation)
        write_TX_config_to_device = True
        USB_FTDI.Close_Port()
        Exit Function
    End Function
    ''' <summary>
    ''' Fills the editor from TX_CONFIG and returns True on failure. While loading is set, it closes
    ''' the port and returns True without touching any control.
    ''' </summary>
    Private Function write_TX_config_to_editor() As Boolean
        On Error GoTo WRERR
        If Not loading Then ' this is used to correct windows errors as in this form not called from mainform.
            Mode = "TC"
            min_process = TX_CONFIG.config_input_float(2)        ' por_min
            max_process = TX_CONFIG.config_input_float(3)
            LBLtITLE.Text = TX_CONFIG.title
            input_units = "mV"
            TX_CONFIG.units = "°C (°F)"
            ' The bounds are set before any value is assigned. If a value still falls outside
            ' them, NumericUpDown throws, WRERR runs, and the remaining controls stay unfilled.
            UpDownOutLow.Minimum = min_process
            updownlow_degF.Minimum = CDec(Convert.ToDouble(min_process) * 1.8 + 32.0)
            UpDownOutLow.Maximum = max_process
            updownlow_degF.Maximum = CDec(Convert.ToDouble(max_process) * 1.8 + 32.0)
            UpDownOutHigh.Minimum = min_process
            updownhigh_degF.Minimum = CDec(Convert.ToDouble(min_process) * 1.8 + 32.0)
            UpDownOutHigh.Maximum = max_process
            updownhigh_degF.Maximum = CDec(Convert.ToDouble(max_process) * 1.8 + 32.0)
            in_min = TX_CONFIG.config_input_float(0)          ' mv
            in_max = TX_CONFIG.config_input_float(1)          ' mv
            txtSignalRangeLow.Text = Format(min_process, "###0.0")
            txtSignalRangeHigh.Text = Format(max_process, "###0.0")
            Labelerrorout.Visible = True
            ErrorOutSignal.Visible = True
            LabelOffset.Visible = True
            SensorOffset.Visible = True
            SensorOffset.Value = TX_CONFIG.config_output_floats(3)
            txtTagNumber1.Text = TX_CONFIG.tag_number
            ' Filter code 1 means 0 s; any other code is a count of quarter seconds, so 8 shows as
            ' 2 s.
            If TX_CONFIG.config_output_int(2) = 1 Then      'output int(2)='1' filter is in sec
                filter.Value = CDec(0)
            Else
                filter.Value = CDec(TX_CONFIG.config_output_int(2) / 4) 'need to divide by 4
            End If
            ' Now set values to fit inside the vb.net paramaters
            If TX_CONFIG.config_output_floats(2) > ErrorOutSignal.Maximum Then
                ErrorOutSignal.Value = ErrorOutSignal.Maximum
            ElseIf TX_CONFIG.config_output_floats(2) < ErrorOutSignal.Minimum Then
                ErrorOutSignal.Value = ErrorOutSignal.Minimum
            Else
                ErrorOutSignal.Value = CDec(Format(TX_CONFIG.config_output_floats(2), "#0.0"))
            End If
            ' The low and high outputs are not clamped, so a stored value outside
            ' min_process..max_process raises and goes to WRERR.
            UpDownOutLow.Value = TX_CONFIG.config_output_floats(0)
            updownlow_degF.Value = CDec(Convert.ToDouble(TX_CONFIG.config_output_floats(0)) * 1.8 + 32.0)
            UpDownOutHigh.Value = TX_CONFIG.config_output_floats(1)
            updownhigh_degF.Value = CDec(Convert.ToDouble(TX_CONFIG.config_output_floats(1)) * 1.8 + 32.0)
        Else
            ' abandon process if just loading config
            USB_FTDI.Close_Port()
            write_TX_config_to_editor = True
            Exit Function
        End If
        Exit Function
WRERR:
        MessageBox.Show("Error  reading config")
        USB_FTDI.Close_Port()
        write_TX_config_to_editor = True
        Exit Function
    End Function
    ''' <summary>
    ''' Copies the editor back into TX_CONFIG and always returns False. It has no handler of its
    ''' own, so an error raised here reaches the Write handler's WDERR.
    ''' </summary>
    Function write_editor_into_TX_config() As Boolean
        TX_CONFIG.tag_number = CleanString(txtTagNumber1.Text)
        If filter.Value = CDec(0) Then
            TX_CONFIG.config_output_int(2) = 1
        Else
            ' Stores quarter seconds; for example, 2.5 s becomes 10. A setting of 0.25 s also
            ' encodes as 1, which write_TX_config_to_editor reads back as 0.
            TX_CONFIG.config_output_int(2) = Convert.ToInt32(filter.Value * 4)            ' Multiply by 4 config file requires filter to be multiplied by four
        End If
        ' int(1) is forced to 24 but int(0) is left as read or defaulted, so the model signature
        ' sent depends on what TX_CONFIG already held.
        TX_CONFIG.config_output_int(3) = 0
        TX_CONFIG.config_output_int(1) = 24
        TX_CONFIG.units = "°C (°F)"
        TX_CONFIG.config_output_floats(2) = ErrorOutSignal.Value
        TX_CONFIG.config_output_floats(3) = SensorOffset.Value
        TX_CONFIG.config_output_floats(4) = CDec(4)
        TX_CONFIG.config_output_floats(5) = CDec(20)
        ' Resetting Minimum/Maximum moves a NumericUpDown value that lies outside the new range
        ' onto the nearer limit. The low and high values read below are therefore always within
        ' min_process..max_process.
        min_process = TX_CONFIG.config_input_float(2)        ' por_min
        max_process = TX_CONFIG.config_input_float(3)
        UpDownOutLow.Minimum = min_process
        updownlow_degF.Minimum = CDec(Convert.ToDouble(min_process) * 1.8 + 32.0)
        UpDownOutLow.Maximum = max_process
        updownlow_degF.Maximum = CDec(Convert.ToDouble(max_process) * 1.8 + 32.0)
        UpDownOutHigh.Minimum = min_process
        updownhigh_degF.Minimum = CDec(Convert.ToDouble(min_process) * 1.8 + 32.0)
        UpDownOutHigh.Maximum = max_process
        updownhigh_degF.Maximum = CDec(Convert.ToDouble(max_process) * 1.8 + 32.0)
        TX_CONFIG.config_output_floats(0) = UpDownOutLow.Value
        TX_CONFIG.config_output_floats(1) = UpDownOutHigh.Value
        write_editor_into_TX_config = False
    End Function
    ''' <summary>
    ''' Loads the configuration for SELECTED_MODEL through get_VALNOTRA16xx_xml and shows it in the
    ''' editor without contacting the device. The warning stays visible because the device has not
    ''' yet received it.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1WorkingLoad.Click
        Timer1.Enabled = False
        Refresh()
        Cursor = Cursors.WaitCursor
        txtTagNumber1.Focus()
        Warning.Visible = True  ' this alreadly visible as baloon window relates to the button just clicked
        get_VALNOTRA16xx_xml(True, SELECTED_MODEL)      ' returns config files
        write_TX_config_to_editor()
        Cursor = Cursors.Default
        Timer1.Enabled = True
        Set_Update()
    End Sub
    ''' <summary>
    ''' Makes the same read, range check, display and log as the READPROCESS handler, repeated on
    ''' each Timerscan tick. Timer1 is paused during the read so connection polling does not run in
    ''' between.
    ''' </summary>
    Private Sub Timerscan_Tick(sender As System.Object, e As System.EventArgs) Handles Timerscan.Tick
        Dim success As FT_ERRORS
        Timer1.Enabled = False      ' stop monitoring for another usb
        Cursor = Cursors.WaitCursor
        On Error GoTo RDERR
        success = Command_READ_TTx200_PROCESS(dserial, MY_PROCESS_DATA)
        If success = FT_ERRORS.FT_OK Then
            If TX_CONFIG.config_output_int(1) = 24 And TX_CONFIG.config_output_int(0) = 0 Then '2009 model  tmp_x200  2009 library
                If MY_PROCESS_DATA.PROCESS_DATA(1) > in_max Or MY_PROCESS_DATA.PROCESS_DATA(1) < in_min Then   'in_min and in_max = out of range of selected signal
                    lblIn1Signal.Text = "Range"
                    Data_1 = "Range"
                    lblCh1Proces.Text = "Range"
                    Data_2 = "Range"
                Else
                    lblIn1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000 mV")
                    Data_1 = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")
                    lblCh1Proces.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0 °C")
                    lblCh1Process_degF.Text = Format(Convert.ToDouble(MY_PROCESS_DATA.PROCESS_DATA(2)) * 1.8 + 32.0, "####0.0 °F")
                    Data_2 = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0")
                End If
                lblOut1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000 mA")
                Data_3 = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000")
                lblCh1PerOut.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")
                Data_4 = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")
                lblcj.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(5), "####0.0 °C")
                Data_5 = ""
                Data_6 = ""
                Data_7 = ""
                Data_8 = ""
                Data_5 = ""
                Data_6 = ""
                Data_7 = ""
                Data_8 = ""
                log(EventCount, Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, False, SELECTED_MODEL, Supplier_Name)
                EventCount = EventCount + 1
            End If
        End If
        Timer1.Enabled = True       'start trying to find another port if usb unplugged
        Cursor = Cursors.Default
        Exit Sub
RDERR:
        Timer1.Enabled = True       'start trying to find another port if usb unplugged
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Only reveals the monitoring panel and the RECORD button; it reads nothing and starts no
    ''' timer itself.
    ''' </summary>
    Private Sub ToolStripButtonScan_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonScan.Click
        txtTagNumber1.Focus()
        Refresh()
        PanelMonitor.Visible = True
        ButtonHalt.Visible = False
        ButtonScreen.Visible = True
        ButtonScreen.BackColor = Color.LightGray
        lblMonitor.Visible = True
        lblMonitor.Text = "RECORD"
        lblMonitor.ForeColor = Color.Black

    End Sub


End Class
