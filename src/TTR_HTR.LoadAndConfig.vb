' Drives a configuration form for an RTD temperature transmitter reached over a USB link. It polls
' for a connected configurator, reads the device configuration into the shared TX_CONFIG
' structure, shows it in the editor controls, writes edited values back, and reads live process
' values for display and logging. TX_CONFIG is the hub: DefaultToEditor and the working-load
' button fill it from XML files, read_device_into_TX_CONFIG fills it from the device,
' write_TX_config_to_editor copies it to the controls, and write_editor_into_TX_config with
' write_TX_config_to_device send the controls back. Timer1 polling sets dserial, which every later
' device command uses, and each device operation stops that timer while it runs. The helper
' functions return False on success and True on failure.
Partial Public Class TTR_HTR
    Inherits System.Windows.Forms.Form


    ' control code 21 parameter


    'data variables for logging temperature input


    Private Sub TTR_HTR_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Both timers are stopped before the port is closed so neither fires against the closed
        ' port.
        Timer1.Enabled = False
        Timerscan.Enabled = False
        USB_FTDI.Close_Port()

    End Sub


    Private Sub TTR_HTR_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' A user close is cancelled so the form is only hidden and can be shown again; closes for
        ' other reasons run the same cleanup below but are not cancelled.
        If e.CloseReason = CloseReason.UserClosing Then e.Cancel = True
        Timerscan.Enabled = False
        Timer1.Enabled = False
        USB_FTDI.Close_Port()
        Me.Hide()


        ' Control returns to the form that opened this one, and the reference is dropped so a
        ' later close does not show that form again.
        If Not IsNothing(CallingForm) Then
            CallingForm.Show()
        End If
        CallingForm = Nothing

    End Sub


    Private Sub TTR_HTR_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed

    End Sub

    Private Sub TTR_HTR_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        panelPrinterList.Visible = False


        If HELP_ON = True Then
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


        Me.Text = SELECTED_MODEL & " " & SELECTED_MODEL_DESCRIPTION


        Dim tip = New System.Windows.Forms.ToolTip()
        tip.ShowAlways = True


        tip.SetToolTip(cboRTD, " Select RTD sensor type  ")
        Warning.Visible = True
        tip.SetToolTip(txtSignalRangeLow, " Low scale ")
        tip.SetToolTip(txtSignalRangeHigh, "high scale ")
        tip.SetToolTip(filter, "Set filter Time Constant in seconds")
        tip.SetToolTip(SensorOffset, "Select sensor offset - max range ± 10.0 deg")
        tip.SetToolTip(txtTagNumber1, "Enter tag Number (up to 20 characters)")
        tip.SetToolTip(UpDownOutLow, "Select or enter the low scale process output value")

        tip.SetToolTip(UpDownOutHigh, "Select or enter the high scale process output value")

        tip.SetToolTip(cmdCal4mA, "Configure Low scale process output against live input signal")
        tip.SetToolTip(cmdCal20mA, "Configure high scale process output against live input signal")
        tip.SetToolTip(ErrorOutSignal, "Select or enter Error output signal")
        tip.SetToolTip(ButtonScreen, "Start recording - Begin recording data.")
        tip.SetToolTip(ButtonHalt, "Stop recording - Stop recording data.")

        loading = True

        Cursor = Cursors.Default
        tip.SetToolTip(ScanRate, "Select or enter desired record update period in minutes")
        ScanRate.Value = 1


        PanelMonitor.Visible = False
        ButtonHalt.Visible = False
        ButtonScreen.Visible = False

        ButtonScreen.BackColor = Color.LightGray


        ScanRate.Value = 1 ' ensure any value changed indicates an update needs to be written
        ToolStripButtonScan.Visible = False

        ' Starting Timer1 begins device polling; the device buttons stay disabled until a tick
        ' finds a configurator.
        Timer1.Enabled = True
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
        clr_update()

        cboRTD.Visible = False
        ' loading must be cleared before DefaultToEditor runs, because write_TX_config_to_editor
        ' returns without filling the editor while it is set.
        loading = False

        DefaultToEditor()

    End Sub


    Public Sub DefaultToEditor()

        Dim config_file As String

        'Put a few standard values into the virtual TX Device

        Dim special_folder As New specialfolder

        ' With On Error Resume Next a missing or unreadable XML file does not stop the method; the
        ' defaults below are still applied to whatever TX_CONFIG then holds.
        On Error Resume Next
        config_file = Nothing

        Cursor = Cursors.WaitCursor
        ' The starting values come from a fixed PT100 XML file under the supplier's folder in
        ' common application data, loaded by input_xml.
        config_file = special_folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\PT100_3851_C.xml"
        input_xml.get_input_xml(config_file)

        ' put in some actual defaults
        Mode = "RTD"
        input_units = "ohms"
        deg_F = 0
        in_min = TX_CONFIG.config_input_float(0)
        in_max = TX_CONFIG.config_input_float(1)

        ' By index, the output floats hold the low and high scale (0, 1), the error output value
        ' (2) and the sensor offset (3), matching how write_TX_config_to_editor and
        ' write_editor_into_TX_config use them; indices 4 and 5 get 4 and 20.
        TX_CONFIG.config_output_floats(0) = 0
        TX_CONFIG.config_output_floats(1) = 100
        TX_CONFIG.config_output_floats(2) = 21
        TX_CONFIG.config_output_floats(3) = 0
        TX_CONFIG.config_output_floats(4) = 4
        TX_CONFIG.config_output_floats(5) = 20
        TX_CONFIG.config_output_floats(6) = 0 ' the alarm set points can be read back from the TX VALNOTRA
        TX_CONFIG.config_output_floats(7) = 0

        ' config_output_int(0) = 0 and (1) = &H13 are the pair that the read and process buttons
        ' test for this device type; (2) = 1 is the filter code that the editor shows as a filter
        ' of 0.
        TX_CONFIG.config_output_int(0) = 00
        TX_CONFIG.config_output_int(1) = &H13
        TX_CONFIG.config_output_int(2) = 1
        TX_CONFIG.config_output_int(3) = 0

        TX_CONFIG.units = "C"


        Cursor = Cursors.Default

        cboRTD.Visible = False

        ' These fixed limits survive only if reading the input range below raises an error, which
        ' Resume Next skips.
        min_process = -205
        max_process = 1000


        min_process = TX_CONFIG.config_input_float(2)
        max_process = TX_CONFIG.config_input_float(3)

        UpDownOutLow.Minimum = min_process
        ' The Fahrenheit controls get the same range converted with F = C × 1.8 + 32, so -205 °C
        ' gives -337 °F and 1000 °C gives 1832 °F.
        updownlow_degF.Minimum = min_process * 1.8 + 32


        UpDownOutLow.Maximum = max_process
        updownlow_degF.Maximum = max_process * 1.8 + 32

        UpDownOutHigh.Minimum = min_process
        updownhigh_degF.Minimum = min_process * 1.8 + 32


        UpDownOutHigh.Maximum = max_process
        updownhigh_degF.Maximum = max_process * 1.8 + 32

        lblMonitor.Visible = False
        lblMonitor.Text = ""
        lblMonitor.ForeColor = Color.Black

        ' Copies the defaults into the editor; this fills the controls only because Load cleared
        ' loading first.
        write_TX_config_to_editor()

    End Sub


    ''' <summary>
    ''' Shows the four process values held in PROCESS_1, indices 1 to 4, with three decimals.
    ''' </summary>
    Private Sub ProcessToEditor()


        lblIn1Signal.Text = Format(PROCESS_1.processValue(1), "0.000")
        lblCh1Proces.Text = Format(PROCESS_1.processValue(2), "0.000")

        lblCh1PerOut.Text = Format(PROCESS_1.processValue(3), "0.000")
        lblOut1Signal.Text = Format(PROCESS_1.processValue(4), "0.000")

    End Sub


    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' just try to detect a serial device on com port
        Timer1.Enabled = False

        ' Timer1 is stopped on entry and restarted at the end of every branch, so a slow USB probe
        ' cannot overlap the next tick. The two device names are tried in order, and the one that
        ' answers is stored in dserial for all later read and write commands.
        If USB_FTDI.IsDeviceConnected("USBCON") = FT_ERRORS.FT_OK Then 'it is responding)

            dserial = "USBCON"
            ToolStripButtonWrite.Enabled = True
            ToolStripButtonWrite.Visible = True

            ToolStripButtonRead.Enabled = True
            ToolStripButtonRead.Visible = True

            READPROCESS.Enabled = True
            READPROCESS.Visible = True
            ToolStripButtonScan.Visible = True
            ToolStripButtonScan.Enabled = True

            ' connection makes the SYNC DEVICE prompt appear only on the change from disconnected
            ' to connected, not on every tick.
            If connection = False Then

                Warning.Text = "SYNC DEVICE"
                Warning.Visible = True
                connection = True
            End If
            Panel3.Visible = True
            ' This sleep blocks the thread handling the tick for 200 ms on every successful poll.
            System.Threading.Thread.Sleep(200)

            ToolStripSeparator1.Visible = True
            ToolStripSeparator2.Visible = True

        ElseIf USB_FTDI.IsDeviceConnected("USBCON_KOS") = FT_ERRORS.FT_OK Then
            dserial = "USBCON_KOS"
            ToolStripButtonWrite.Enabled = True
            ToolStripButtonWrite.Visible = True

            ToolStripButtonRead.Enabled = True
            ToolStripButtonRead.Visible = True

            READPROCESS.Enabled = True
            READPROCESS.Visible = True
            ToolStripButtonScan.Visible = True
            ToolStripButtonScan.Enabled = True

            If connection = False Then

                Warning.Text = "SYNC DEVICE"
                Warning.Visible = True
                connection = True
            End If
            Panel3.Visible = True
            System.Threading.Thread.Sleep(200)

            ToolStripSeparator1.Visible = True
            ToolStripSeparator2.Visible = True

        Else
            ' With no device, connection is reset so the next detection shows SYNC DEVICE again,
            ' the device buttons are disabled and the port is closed.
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


    Private Sub ToolStripButtonRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.Click
        ' select the model number to read and read the temperature range

        Dim OK As Boolean
        Dim response As Integer

        txtTagNumber1.Focus()

        Timer1.Enabled = False
        Refresh()

        Cursor = Cursors.WaitCursor

        ' Any runtime error below jumps to error_reading_data, which restores the timer and cursor
        ' and calls Set_Update.
        On Error GoTo error_reading_data

        clear_process_data()

        ' True means the read failed; read_device_into_TX_CONFIG has already shown its own message
        ' and closed the port.
        OK = read_device_into_TX_CONFIG()
        If OK = True Then
            GoTo error_reading_data
        End If

        '  retrieve model number and read ltest control ldata values for comparison
        If TX_CONFIG.config_output_int(1) = &H13 And TX_CONFIG.config_output_int(0) = 0 Then

            ' config_input_byte(0) = 1 is treated as temperature mode; any other value is reported
            ' as process mode.
            If TX_CONFIG.config_input_byte(0) = 1 Then

                OK = write_TX_config_to_editor()
                Warning.Visible = False

            Else : response = MsgBox("Device set in process mode, do you wish to change to temperature mode ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "?")
                ' 7 is the value MsgBox returns for No; answering No leaves the device unchanged.
                If response = 7 Then
                    MessageBox.Show("Please close this form and select process mode  form")
                Else
                    Refresh()
                    ' On Yes the XML defaults replace the configuration just read, and the write
                    ' handler is called directly to send them to the device; that handler
                    ' re-enables Timer1 before this method does.
                    DefaultToEditor()
                    ToolStripButtonWrite_Click(ToolStripButtonWrite, EventArgs.Empty)
                    Warning.Visible = False

                End If
            End If

        Else
            MessageBox.Show("Incorrect device connected - please check label for correct model type")
            Warning.Visible = True
        End If

        Cursor = Cursors.Default
        Timer1.Enabled = True

        ' Success ends with clr_update and every failure path with Set_Update, the same pairing
        ' the write handler uses.
        clr_update()


        Exit Sub

error_reading_data:
        MsgBox("error reading data")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Set_Update()
        Warning.Visible = True

    End Sub


    Private Sub ToolStripButtonWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.Click
        ' write all control code 11 and 21 data values to TX SENSOR

        Dim OK As Boolean
        Dim err As FT_ERRORS

        txtTagNumber1.Focus()
        Timer1.Enabled = False
        Refresh()



        Cursor = Cursors.WaitCursor


        On Error GoTo error_loading_data

        clear_process_data()
        ' The device is queried with 19 and 0, which equal the &H13 and 0 that the read handler
        ' checks in config_output_int(1) and (0); only an OK answer lets the editor values be
        ' written.
        err = USB_LOOP.Command_READ_TTx200_MODEL(dserial, 19, 0)


        If err = FT_ERRORS.FT_OK Then

            ' write_editor_into_TX_config has no error handler of its own, so a runtime error
            ' inside it lands at error_loading_data here.
            OK = write_editor_into_TX_config()

            If OK = True Then GoTo error_loading_data '   writing failed

            ' Same True-on-failure convention; write_TX_config_to_device has already shown its
            ' message and closed the port.
            OK = write_TX_config_to_device()

            If OK = True Then
                GoTo error_loading_data '   writing failed
            End If

            Timer1.Enabled = True


            Cursor = Cursors.Default

            clr_update()
            Warning.Visible = False

            MessageBox.Show("Configuration Successfully Sent To Device")

        Else

            MessageBox.Show("Incorrect model connected, Write abandoned")
            Cursor = Cursors.Default
            Timer1.Enabled = True

            Set_Update()
            Cursor = Cursors.Default
            Warning.Visible = True

        End If

        Exit Sub

error_loading_data:
        MsgBox("error loading data")
        Cursor = Cursors.Default
        Timer1.Enabled = True
        Set_Update()
        Cursor = Cursors.Default
        Warning.Visible = True
    End Sub


    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.Click
        ' read the process values
        Dim er As FT_ERRORS

        Timer1.Enabled = False


        Cursor = Cursors.WaitCursor


        On Error GoTo error_reading_data

        ' Fills MY_PROCESS_DATA; a non-OK status goes to error_reading_data, which only restores
        ' the timer and cursor and shows no message.
        er = USB_LOOP.Command_READ_TTx200_PROCESS(dserial, MY_PROCESS_DATA)

        If er <> FT_ERRORS.FT_OK Then
            GoTo error_reading_data
        End If

        ' Values are shown only when TX_CONFIG last held this device type; otherwise the labels
        ' and Data_ strings keep their old contents.
        If TX_CONFIG.config_output_int(1) = &H13 And TX_CONFIG.config_output_int(0) = 0 Then

            ' in_min and in_max bound the raw input at index 1, and an input outside them shows
            ' Range for both input and process. The second branch handles a reversed range: with
            ' in_min = 400 and in_max = 18, a reading of 100 is shown, while 500 or 10 shows
            ' Range.
            If in_max > in_min Then
                If MY_PROCESS_DATA.PROCESS_DATA(1) > in_max Or MY_PROCESS_DATA.PROCESS_DATA(1) < in_min Then
                    lblIn1Signal.Text = "Range"
                    Data_1 = "Range"
                    lblCh1Proces.Text = "Range"
                    Data_2 = "Range"

                Else

                    lblIn1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000 Ω")
                    Data_1 = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")
                    lblCh1Proces.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0 °C")
                    ' For example, 100.0 °C displays as 212.0 °F; in the Range case this label is
                    ' not touched and keeps its last value.
                    lblCh1Process_degF.Text = Format(CDbl(MY_PROCESS_DATA.PROCESS_DATA(2)) * 1.8 + 32, "####0.0 °F")

                    Data_2 = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0")
                End If
            Else
                If MY_PROCESS_DATA.PROCESS_DATA(1) > in_min Or MY_PROCESS_DATA.PROCESS_DATA(1) < in_max Then
                    lblIn1Signal.Text = "Range"
                    Data_1 = "Range"

                    lblCh1Proces.Text = "Range"
                    Data_2 = "Range"

                Else

                    lblIn1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000 Ω")
                    Data_1 = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")

                    lblCh1Proces.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0 °C")
                    lblCh1Process_degF.Text = Format(CDbl(MY_PROCESS_DATA.PROCESS_DATA(2)) * 1.8 + 32, "####0.0 °F")
                    Data_2 = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0")
                End If
            End If
            ' Index 4 is shown in mA and index 3 with two decimals, and both are updated even when
            ' the input is out of range.
            lblOut1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000 mA")
            Data_3 = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000")

            lblCh1PerOut.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")
            Data_4 = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")

            ' Only Data_1 to Data_4 carry values from this device; the rest are blanked so no
            ' earlier text remains.
            Data_5 = ""
            Data_6 = ""
            Data_7 = ""
            Data_8 = ""

        End If

        Timer1.Enabled = True

        Cursor = Cursors.Default

        Exit Sub

error_reading_data:


        Timer1.Enabled = True

        Cursor = Cursors.Default

    End Sub


    ''' <summary>
    ''' Reads the device configuration into TX_CONFIG over dserial. It returns False on success and
    ''' True on a non-OK status or a runtime error, closing the port in both failure cases.
    ''' </summary>
    Private Function read_device_into_TX_CONFIG() As Boolean
        Dim err As FT_ERRORS

        On Error GoTo error_reading

        err = USB_LOOP.Command_READ_TTx200_CONFIG(dserial, TX_CONFIG)

        If err <> FT_ERRORS.FT_OK Then
            On Error GoTo error_reading
            MsgBox("Error reading Config", MsgBoxStyle.Exclamation)
            read_device_into_TX_CONFIG = True
            USB_FTDI.Close_Port()
            Exit Function
        End If
        read_device_into_TX_CONFIG = False
        Exit Function

error_reading:
        MessageBox.Show("Error  reading device")
        USB_FTDI.Close_Port()
        read_device_into_TX_CONFIG = True

    End Function


    Private Function write_TX_config_to_device() As Boolean
        '==========================================================================
        ' writes data in TX_CONFIG to VALNOTRA and EEPROM
        ' on success return with false value
        ' on failure display error message and return true

        Dim err As FT_ERRORS


        On Error GoTo error_writing

        ' Both a non-OK status and a runtime error also close the port before returning True.
        err = USB_LOOP.Command_SET_TTx200_CONFIG(dserial, TX_CONFIG)

        If err <> FT_ERRORS.FT_OK Then
            On Error GoTo error_writing
            MsgBox("Error writing config", MsgBoxStyle.Exclamation)
            write_TX_config_to_device = True

            USB_FTDI.Close_Port()

            Exit Function
        End If
        write_TX_config_to_device = False
        Exit Function
error_writing:
        MsgBox("Error writing config", MsgBoxStyle.Exclamation)
        write_TX_config_to_device = True

        USB_FTDI.Close_Port()

    End Function


    Private Function write_TX_config_to_editor() As Boolean
        'writes data in TX_CONFIG to editors
        ' on success return with false value
        ' on failure display error message and return true

        On Error GoTo error_reading_data_parameter
        'fill in editor with data from TX_CONFIG

        Set_Update()
        ' While loading is set, nothing is copied; the function closes the port and returns True,
        ' the failure value.
        If loading = False Then
            Set_Update()
            Mode = "RTD"
            LBLtITLE.Text = TX_CONFIG.title

            ' config_input_byte(3) = 0 selects ohms for input_units; any other value selects %.
            If TX_CONFIG.config_input_byte(3) = 0 Then
                input_units = "ohms"
            Else
                input_units = "%"
            End If
            min_process = TX_CONFIG.config_input_float(2)
            max_process = TX_CONFIG.config_input_float(3)

            ' The limits are set before any value from TX_CONFIG is assigned, because a
            ' NumericUpDown throws when Value is outside its limits; such an error jumps to
            ' error_reading_data_parameter.
            UpDownOutLow.Minimum = min_process
            UpDownOutLow.Maximum = max_process

            UpDownOutHigh.Minimum = min_process
            UpDownOutHigh.Maximum = max_process

            'code21 values:
            in_min = TX_CONFIG.config_input_float(0)
            in_max = TX_CONFIG.config_input_float(1)

            txtSignalRangeLow.Text = Format(min_process, "###0.0")

            txtSignalRangeHigh.Text = Format(max_process, "###0.0")


            Labelerrorout.Visible = True
            ErrorOutSignal.Visible = True

            LabelOffset.Visible = True
            SensorOffset.Visible = True
            SensorOffset.Value = TX_CONFIG.config_output_floats(3)

            txtTagNumber1.Text = TX_CONFIG.tag_number

            ' Filter code 1 is shown as 0, and other codes are divided by 4, so 8 shows 2 seconds;
            ' write_editor_into_TX_config applies the reverse mapping.
            If TX_CONFIG.config_output_int(2) = 1 Then
                filter.Value = 0
            Else
                filter.Value = TX_CONFIG.config_output_int(2) / 4
            End If


            ' The error output is clamped to the control's own limits to avoid that exception. In
            ' range, the value is rounded to one decimal through the format, so 21.04 becomes
            ' 21.0.
            If TX_CONFIG.config_output_floats(2) > ErrorOutSignal.Maximum Then
                ErrorOutSignal.Value = ErrorOutSignal.Maximum
            ElseIf TX_CONFIG.config_output_floats(2) < ErrorOutSignal.Minimum Then
                ErrorOutSignal.Value = ErrorOutSignal.Minimum
            Else
                ErrorOutSignal.Value = Format(TX_CONFIG.config_output_floats(2), "#0.0")
            End If

            UpDownOutLow.Value = TX_CONFIG.config_output_floats(0)
            UpDownOutHigh.Value = TX_CONFIG.config_output_floats(1)

        Else
            ' dont do this on loading...
            USB_FTDI.Close_Port()
            write_TX_config_to_editor = True
            Exit Function
        End If
        write_TX_config_to_editor = False
        Exit Function


error_reading_data_parameter:
        MessageBox.Show("Error  reading config")
        USB_FTDI.Close_Port()
        write_TX_config_to_editor = True
        Exit Function


    End Function

    Public Function write_editor_into_TX_config() As Boolean
        '===================================================================================
        ' sets data in TX_CONFIG to values in editors

        TX_CONFIG.tag_number = CleanString(txtTagNumber1.Text)
        '=================================
        If filter.Value = 0 Then
            ' A filter of 0 writes code 1, and any other value is multiplied by 4, so 2.5 seconds
            ' becomes 10.
            TX_CONFIG.config_output_int(2) = 1
        Else
            TX_CONFIG.config_output_int(2) = filter.Value * 4
        End If
        '=================================
        TX_CONFIG.config_output_int(3) = 0
        '=================================
        TX_CONFIG.config_output_int(1) = &H13

        'code 21 data

        If deg_F <> 0 Then
            ' When deg_F is non-zero the scale controls hold Fahrenheit and are converted to
            ' Celsius with (F − 32) × 0.55555556, so 212 °F becomes about 100.0000008 °C.
            TX_CONFIG.config_output_floats(0) = (CDbl(UpDownOutLow.Value) - 32) * 0.55555556
            TX_CONFIG.config_output_floats(1) = (CDbl(UpDownOutHigh.Value) - 32) * 0.55555556
        Else
            TX_CONFIG.config_output_floats(0) = UpDownOutLow.Value
            TX_CONFIG.config_output_floats(1) = UpDownOutHigh.Value
        End If

        TX_CONFIG.config_output_floats(2) = ErrorOutSignal.Value
        TX_CONFIG.config_output_floats(3) = SensorOffset.Value

        ' Indices 4 and 5 are rewritten as 4 and 20 regardless of the editor contents.
        TX_CONFIG.config_output_floats(4) = 4
        TX_CONFIG.config_output_floats(5) = 20

        ' The limits are refreshed from the input range after the values are stored, so they
        ' constrain later edits rather than the values just written.
        min_process = TX_CONFIG.config_input_float(2)
        max_process = TX_CONFIG.config_input_float(3)


        min_process = TX_CONFIG.config_input_float(2)
        max_process = TX_CONFIG.config_input_float(3)

        UpDownOutLow.Minimum = min_process
        updownlow_degF.Minimum = min_process * 1.8 + 32

        UpDownOutLow.Maximum = max_process
        updownlow_degF.Maximum = max_process * 1.8 + 32

        UpDownOutHigh.Minimum = min_process
        updownhigh_degF.Minimum = min_process * 1.8 + 32

        UpDownOutHigh.Maximum = max_process
        updownhigh_degF.Maximum = max_process * 1.8 + 32

        ' There is no error handler and the only return value is False; errors propagate to the
        ' caller's On Error handler.
        write_editor_into_TX_config = False

    End Function

    ''' <summary>
    ''' Reloads the configuration from the selected model's XML and shows it in the editor. The
    ''' result of write_TX_config_to_editor is not checked, and Set_Update runs afterwards in every
    ''' case.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.Click

        Dim OK As Boolean


        txtTagNumber1.Focus()
        Timer1.Enabled = False
        Refresh()

        Cursor = Cursors.WaitCursor

        'Don't forget to setup a Common Appdata directory with XML files
        'HTR is a CTR 309 and PH High Temp with a different voltage supply range for high temp.

        XML_file_Handler.get_VALNOTRA16xx_xml(True, SELECTED_MODEL)  ' no create i.e. read only, ctr309
        OK = write_TX_config_to_editor()


        Cursor = Cursors.Default
        Timer1.Enabled = True

        Set_Update()


    End Sub

End Class
