' Handles this form's life cycle and its USB link to a device whose serial is "DIN_UNI": loading
' sets tooltips and default thermocouple settings, and Timer1 polls for the device and shows or
' hides the toolbar to match. Read copies the device's configuration into TX_CONFIG and then into
' the editor, Write goes the other way (editor to TX_CONFIG to device), and READPROCESS shows live
' readings. TX_CONFIG, dserial, in_min/in_max and the loading flag are shared across these
' handlers. Each device operation first disables Timer1 and re-enables it on every exit path, so
' polling never runs in the middle of a transfer.
Option Explicit On
Partial Public Class VALNOTRA1600T
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on a real close, since FormClosing cancels only user closes; both timers stop before
    ''' the port closes so no tick reaches a closed port.
    ''' </summary>
    Private Sub VALNOTRA1600T_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Timer1.Enabled = False
        Timerscan.Enabled = False
        Call USB_FTDI.Close_Port()

    End Sub

    Private Sub VALNOTRA1600T_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' A user close is cancelled and the form is only hidden, so this instance and its state
        ' are reused next time it is shown. Polling stops and the port closes first so no tick
        ' touches the device while the form is hidden.
        If e.CloseReason <> System.Windows.Forms.CloseReason.UserClosing Then Exit Sub
        e.Cancel = True
        Timerscan.Enabled = False
        Timer1.Enabled = False
        Call USB_FTDI.Close_Port()
        Me.Hide()

        ' The caller is shown again and then cleared, so a later close of this reused instance
        ' does not re-show an old caller.
        If Not IsNothing(CallingForm) Then
            CallingForm.Show()
        End If

        CallingForm = Nothing

    End Sub

    ''' <summary>
    ''' Sets up tooltips and a disconnected-looking toolbar (Read and Write visible but disabled,
    ''' scan and process buttons hidden) until the first Timer1 tick finds the device.
    ''' </summary>
    Private Sub VALNOTRA1600T_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim oTooltip As ToolTip

        If Globals.HELP_ON = True Then
            Help.Visible = True
        Else
            Help.Visible = False
        End If

        Me.Text = Customise.VALNOTRA1600T_MODEL + " " + Customise.VALNOTRA1600T_TITLE

        oTooltip = New ToolTip
        oTooltip.ShowAlways = True
        oTooltip.SetToolTip(cmdRTD, " select rtd sensor input  ")
        oTooltip.SetToolTip(cmdTC, " select thermocouple sensor input  ")
        oTooltip.SetToolTip(cboRTD, " Select RTD sensor type  ")
        oTooltip.SetToolTip(cboTC, " Select thermocouple sensor type  ")
        oTooltip.SetToolTip(txtSignalRangeLow, " Low scale ")
        oTooltip.SetToolTip(txtSignalRangeHigh, "high scale ")
        oTooltip.SetToolTip(filter, "Set filter Time Constant in seconds")

        oTooltip.SetToolTip(txtTagNumber1, "Enter tag Number (up to 20 characters)")
        oTooltip.SetToolTip(ButtonScreen, "Start recording - Begin recording data.")
        oTooltip.SetToolTip(ButtonHalt, "Stop recording - Stop recording data.")

        oTooltip.SetToolTip(SensorOffset, "Select sensor offset - max range ± 10.0 deg")
        oTooltip.SetToolTip(UpDownOutLow, "Select or enter the low scale process output value")
        oTooltip.SetToolTip(UpDownOutHigh, "Select or enter the high scale process output value")
        oTooltip.SetToolTip(cmdCal4mA, "Configure Low scale process output against live input signal")
        oTooltip.SetToolTip(cmdCal20mA, "Configure high scale process output against live input signal")

        oTooltip.SetToolTip(RadButtOut1mA, "Select mA output signal- full range (0 to 20) mA")
        oTooltip.SetToolTip(RadButtOut1Volts, "Select V output signal- full range (0 to 10) V")
        oTooltip.SetToolTip(RadButtOut1BipolarVolts, "Select ±V output signal- full range (-10 to 10) V")
        oTooltip.SetToolTip(upDownOut1Low, "Select or enter low scale output signal")
        oTooltip.SetToolTip(UpDownOut1High, "Select or enter high scale output signal")
        oTooltip.SetToolTip(ErrorOutSignal, "Select or enter Error output signal")
        oTooltip.SetToolTip(ScanRate, "Select or enter desired record update period in minutes")
        ScanRate.Value = 1

        ' loading stays True while the controls are prepared and is cleared just before
        ' DefaultToEditor, so that call does push its defaults into the editor on first load.
        loading = True
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Warning.Visible = False

        PanelMonitor.Visible = False
        ButtonHalt.Visible = False
        ButtonScreen.Visible = False
        ButtonScreen.BackColor = Color.LightGray
        ScanRate.Value = 1
        ToolStripButtonScan.Visible = False

        ' Starts device polling; Timer1_Tick will enable the toolbar once the device answers.
        Timer1.Enabled = True
        Warning.Visible = True

        ToolStripSeparator1.Visible = False
        ToolStripSeparator2.Visible = False
        ToolStripButtonWrite.Enabled = False
        ToolStripButtonWrite.Visible = True
        ToolStripButtonRead.Enabled = False
        ToolStripButtonRead.Visible = True
        READPROCESS.Enabled = False
        READPROCESS.Visible = False
        ToolStripButtonScan.Visible = False
        ToolStripButtonScan.Enabled = False
        Panel3.Visible = False

        Call Set_Update()


        cboRTD.Visible = False
        cboTC.Visible = False
        cboRTD.SelectedIndex = 0
        cboTC.SelectedIndex = 0

        ' configure for calibration
        PanelCal.Visible = False

        ' The calibration controls appear only when Customise.CALIBRATION_ON is set; PanelCal
        ' starts hidden either way.
        If Not Customise.CALIBRATION_ON Then
            Calibration.Visible = False
        Else
            Calibration.Visible = True
        End If

        loading = False

        Call DefaultToEditor()

    End Sub

    ''' <summary>
    ''' Loads type K thermocouple input limits from an XML file under the common application-data
    ''' folder and fills TX_CONFIG with thermocouple-mode defaults. With On Error Resume Next below,
    ''' a failing step such as a missing file does not stop the rest, and in_min/in_max then take
    ''' whatever config_input_float holds.
    ''' </summary>
    Public Sub DefaultToEditor()
        Dim path As String
        Dim sp As New specialfolder

        On Error Resume Next
        path = Nothing
        Me.Cursor = Windows.Forms.Cursors.WaitCursor


        ' get thermocouple type from resource file
        path = sp.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_K_C.xml"
        Call get_input_xml(path)

        Mode = "TC"
        input_units = "mV"
        TX_CONFIG.units = "°C (°F)"
        deg_F = 0
        ' config_input_byte(0) = 1 is the value the Read handler checks to accept a device as
        ' being in temperature mode.
        TX_CONFIG.config_input_byte(0) = 1
        in_min = TX_CONFIG.config_input_float(0)
        in_max = TX_CONFIG.config_input_float(1)

        ' The output defaults below are plain numbers stored in TX_CONFIG; they only reach the
        ' device when Write is run.
        TX_CONFIG.config_output_floats(0) = 0
        TX_CONFIG.config_output_floats(1) = 1000
        TX_CONFIG.config_output_floats(2) = 20.5

        TX_CONFIG.config_output_floats(3) = 0
        TX_CONFIG.config_output_floats(4) = 4
        TX_CONFIG.config_output_floats(5) = 20

        TX_CONFIG.config_output_floats(6) = 0
        TX_CONFIG.config_output_floats(7) = 0

        ' config_output_int(0) = 0 selects the " mA" unit in the process display, and any other
        ' value selects " V".
        TX_CONFIG.config_output_int(0) = 0
        TX_CONFIG.config_output_int(1) = 24
        TX_CONFIG.config_output_int(2) = 1
        TX_CONFIG.config_output_int(3) = 0

        TX_CONFIG.units = "°C (°F)"

        Me.Cursor = Windows.Forms.Cursors.Default


        cboRTD.Visible = False
        cboTC.Visible = False

        ' These bounds limit both process-scale controls, so a value outside -205 to 1000 cannot
        ' be set through them.
        min_process = -205
        max_process = 1000

        UpDownOutLow.Minimum = min_process
        UpDownOutLow.Maximum = max_process
        UpDownOutHigh.Minimum = min_process
        UpDownOutHigh.Maximum = max_process


        lblOutputProcessUnits.Text = "°C"

        ' While loading is True the editor is left untouched; the returned failure flag only ends
        ' the method early, and no code follows it anyway.
        If Not loading Then
            If write_TX_config_to_editor() Then Exit Sub
        End If

    End Sub


    ''' <summary>
    ''' Formats PROCESS_1 values 1 to 4 (input signal, process, percent output, output signal) with
    ''' 2, 1, 2 and 3 decimals.
    ''' </summary>
    Private Sub ProcessToEditor()


        lblIn1Signal.Text = Format(PROCESS_1.processValue(1), "0.00")
        lblCh1Proces.Text = Format(PROCESS_1.processValue(2), "0.0")
        lblCh1PerOut.Text = Format(PROCESS_1.processValue(3), "0.00")
        lblOut1Signal.Text = Format(PROCESS_1.processValue(4), "0.000")
    End Sub

    ''' <summary>
    ''' The timer is stopped while the check runs so no other tick starts during it, and it is
    ''' restarted at the end of both branches.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim ret As Byte

        Timer1.Enabled = False

        ret = USB_FTDI.IsDeviceConnected("DIN_UNI")

        If ret = FT_ERRORS.FT_OK Then
            dserial = "DIN_UNI"
            ToolStripButtonWrite.Enabled = True
            ToolStripButtonWrite.Visible = True
            ToolStripButtonRead.Enabled = True
            ToolStripButtonRead.Visible = True
            READPROCESS.Enabled = True
            READPROCESS.Visible = True
            ToolStripButtonScan.Visible = True
            ToolStripButtonScan.Enabled = True
            Panel3.Visible = True
            ' Blocks the UI thread for 200 ms on every tick while the device stays connected.
            System.Threading.Thread.Sleep(200)
            ToolStripSeparator1.Visible = True
            ToolStripSeparator2.Visible = True

            ' While connection is still 0 the warning reads "SYNC DEVICE"; it stays shown until a
            ' successful Read or Write hides it.
            If connection = 0 Then
                Warning.Text = "SYNC DEVICE"
            Else
                connection = True
            End If


        Else
            ' With no device, dserial becomes "NO_DEVICE", the controls return to their load-time
            ' state and the port is closed so the next connection starts fresh.
            dserial = "NO_DEVICE"
            Call Set_Update()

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


            connection = False
            Warning.Visible = True
            Warning.Text = "NO DEVICE CONNECTED"
            USB_FTDI.Close_Port()
        End If

        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Reads the device configuration and shows it in the editor. If the device is not in
    ''' temperature mode, the user can refuse (and is told to use the process form) or accept, in
    ''' which case defaults are written to the device first.
    ''' </summary>
    Private Sub ToolStripButtonRead_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.Click
        Dim result As Integer
        Timer1.Enabled = False
        Me.Refresh()
        Me.Cursor = Windows.Forms.Cursors.WaitCursor

        txtTagNumber1.Focus()

        ' Any runtime error, and any helper returning True (their failure signal), ends at L1,
        ' which re-enables polling and leaves the warning shown.
        On Error GoTo L1

        Call clear_process_data()

        deg_F = 0
        If read_device_into_TX_CONFIG() Then GoTo L1
        If TX_CONFIG.config_input_byte(0) <> 1 Then
            result = MsgBox("Device set in process mode, do you wish to change to temperature mode ?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "?")
            If result = MsgBoxResult.No Then
                MessageBox.Show("Please close this form and select process mode  form")
                Timer1.Enabled = True
                Me.Cursor = Windows.Forms.Cursors.Default
                Exit Sub
            Else
                Me.Refresh()
                DefaultToEditor()
                ' Calls the Write handler directly, which copies the editor (just set to defaults)
                ' into TX_CONFIG and sends it to the device.
                ToolStripButtonWrite_Click(ToolStripButtonWrite, EventArgs.Empty)
                ' A failed write leaves the warning shown and has already restored the form.
                If Warning.Visible Then Exit Sub
            End If
        End If

        ' After a Yes, TX_CONFIG now holds the defaults, so the editor shows what was just
        ' written.
        If write_TX_config_to_editor() Then GoTo L1
        Me.Cursor = Windows.Forms.Cursors.Default
        Timer1.Enabled = True
        clr_update()
        Warning.Visible = False

        Exit Sub
L1:
        MsgBox("error reading data")
        Timer1.Enabled = True
        Warning.Visible = True
        Me.Cursor = Windows.Forms.Cursors.Default
        clr_update()
    End Sub

    ''' <summary>
    ''' Copies the editor into TX_CONFIG and sends it to the device; both helpers return True on
    ''' failure and then jump to L1.
    ''' </summary>
    Private Sub ToolStripButtonWrite_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.Click
        Timer1.Enabled = False
        Me.Refresh()
        Me.Cursor = Windows.Forms.Cursors.WaitCursor

        txtTagNumber1.Focus()

        On Error GoTo L1

        Call clear_process_data()

        If write_editor_into_TX_config() Then
            GoTo L1
        End If

        If write_TX_config_to_device() Then
            GoTo L1
        End If

        Timer1.Enabled = True
        Me.Cursor = Windows.Forms.Cursors.Default
        clr_update()
        Warning.Visible = False

        MessageBox.Show("Configuration Successfully Sent To Device")
        Exit Sub
L1:
        MsgBox("error loading data")
        Me.Cursor = Windows.Forms.Cursors.Default
        Timer1.Enabled = True
        ' Set_Update on failure pairs with clr_update on success, so the update state shows
        ' whether the device matches the editor.
        Call Set_Update()
        Me.Cursor = Windows.Forms.Cursors.Default
        Warning.Visible = True

    End Sub

    ''' <summary>
    ''' Reads channel 1 live data: index 1 is the input signal, 2 the temperature, 3 the percent
    ''' output, 4 the output signal and 5 the cold junction. The labels get values with units, while
    ''' Data_1 to Data_5 get the same numbers without units (or "Range").
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles READPROCESS.Click
        Dim ret As FT_ERRORS
        Dim powerout_1 As String

        Timer1.Enabled = False
        Me.Cursor = Windows.Forms.Cursors.WaitCursor

        On Error GoTo L0

        ret = Command_READ_CHANNEL_PROCESS(dserial, MY_PROCESS_DATA, 1)
        If ret <> FT_ERRORS.FT_OK Then
            GoTo L0
        End If

        ' The temperature at index 2 is checked against the input limits; for example, with in_min
        ' = 0 and in_max = 1000, a reading of 1200 shows "Range" in both input labels and 250
        ' shows "250.0 °C".
        If in_max > in_min Then
            If MY_PROCESS_DATA.PROCESS_DATA(2) > in_max Or MY_PROCESS_DATA.PROCESS_DATA(2) < in_min Then
                lblIn1Signal.Text = "Range"
                Data_1 = "Range"
                lblCh1Proces.Text = "Range"
                Data_2 = "Range"
            Else
                lblIn1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(1), ("####0.000 " & input_units))
                Data_1 = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")
                lblCh1Proces.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0 °C")
                Data_2 = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0")
            End If
        Else
            ' For a reversed range (in_min > in_max), the temperature at index 2 is checked. For
            ' example, with in_min = 10 and in_max = -2, a value of 12 or -3 shows "Range" and a
            ' value of 5 is shown.
            If MY_PROCESS_DATA.PROCESS_DATA(2) > in_min Or MY_PROCESS_DATA.PROCESS_DATA(2) < in_max Then
                lblIn1Signal.Text = "Range"
                Data_1 = "Range"
                lblCh1Proces.Text = "Range"
                Data_2 = "Range"
            Else
                lblIn1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(1), ("####0.000 " & input_units))
                Data_1 = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")
                lblCh1Proces.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0 °C")
                Data_2 = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0")
            End If
        End If

        If TX_CONFIG.config_output_int(0) = 0 Then
            powerout_1 = " mA"
        Else
            powerout_1 = " V"
        End If

        ' The output label and Data_4 use index 4, while Data_3 and the percent label use index 3.
        lblOut1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000" & powerout_1)
        Data_3 = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.000")
        lblCh1PerOut.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")
        Data_4 = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.00")

        ColdJunction.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(5), "####0.0 °C")
        Data_5 = Format(MY_PROCESS_DATA.PROCESS_DATA(5), "####0.0")


        Data_6 = ""
        Data_7 = ""
        Data_8 = ""
        Timer1.Enabled = True
        Me.Cursor = Windows.Forms.Cursors.Default

        Exit Sub
' A failed read only restores polling and the cursor; the labels keep their previous values.
L0:
        Timer1.Enabled = True
        Me.Cursor = Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Returns True on failure, after showing a message and closing the port; on success the result
    ''' stays at the default False and TX_CONFIG holds the device's configuration.
    ''' </summary>
    Private Function read_device_into_TX_CONFIG() As Boolean
        Dim ret As FT_ERRORS

        On Error GoTo L0

        ret = Command_READ_CONFIG(dserial, TX_CONFIG, 1)
        If ret <> FT_ERRORS.FT_OK Then
            On Error GoTo L0

            MsgBox("Error reading Config", MsgBoxStyle.Exclamation)
            read_device_into_TX_CONFIG = True
            USB_FTDI.Close_Port()
            Exit Function

        End If
        Exit Function
L0:
        MessageBox.Show("Error  reading device")
        USB_FTDI.Close_Port()
        read_device_into_TX_CONFIG = True
    End Function

    ''' <summary>
    ''' Sends TX_CONFIG to the device; returns True on failure after a message and closing the port,
    ''' and on success hides the warning and returns False.
    ''' </summary>
    Private Function write_TX_config_to_device() As Boolean
        Dim ret As FT_ERRORS

        On Error GoTo L0

        ret = Command_WRITE_CONFIG(dserial, TX_CONFIG, 1)
        If ret <> FT_ERRORS.FT_OK Then

            On Error GoTo L0

            MsgBox("Error writing config", MsgBoxStyle.Exclamation)

            write_TX_config_to_device = True
            USB_FTDI.Close_Port()
            Exit Function
        End If
        write_TX_config_to_device = False
        Warning.Visible = False
        Exit Function
L0:
        MsgBox("Error writing config", MsgBoxStyle.Exclamation)

        write_TX_config_to_device = True
        USB_FTDI.Close_Port()
    End Function


End Class
