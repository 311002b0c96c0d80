' Runs the configuration form for a device reached over a USB link that reports an RTD input in
' ohms and a temperature in °C: it polls for the interface cable, moves settings between the
' shared TX_CONFIG structure, the editor controls and the device, and reads or records live
' process values. Timer1 polls for one of two device serials and stores the one it finds in
' dserial, which every USB_LOOP call then uses. Handlers stop Timer1 while they talk to the device
' and restart it afterwards. On a read, configuration flows from the device to TX_CONFIG to the
' editor. On a write it flows from the editor to TX_CONFIG to the device, with Fahrenheit
' conversion on the editor side when deg_F is set. The loading flag makes
' write_TX_config_to_editor return early during form setup, so DefaultToEditor runs only after the
' flag is cleared.
Imports System.IO.Ports
Imports System.ComponentModel
Imports System.Management
Imports System.Threading
Imports System.Drawing.Drawing2D

Partial Public Class TTR_HTR_V
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets control visibility from the global help and calibration flags, titles the form from the
    ''' selected model and attaches tooltips. It hides the monitoring and scan controls and disables
    ''' device actions until Timer1 finds a device. DefaultToEditor then fills the editor with
    ''' default settings.
    ''' </summary>
    Private Sub TTR_HTR_V_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Globals.HELP_ON = True Then Help.Visible = True Else Help.Visible = False
        If Customise.CALIBRATION_ON = False Then Calibration.Visible = False Else Calibration.Visible = True
        PanelCal.Visible = False
        Me.Text = Globals.SELECTED_MODEL + " " + Globals.SELECTED_MODEL_DESCRIPTION

        ' One ToolTip instance serves every control; ShowAlways keeps tips showing even when the
        ' form is not the active window.
        Dim mytooltip As New ToolTip()
        mytooltip.ShowAlways = True
        mytooltip.SetToolTip(cboRTD, " Select RTD sensor type  ")

        Warning.Visible = False

        mytooltip.SetToolTip(txtSignalRangeLow, " Low scale ")
        mytooltip.SetToolTip(txtSignalRangeHigh, "high scale ")
        mytooltip.SetToolTip(filter, "Set filter Time Constant in seconds")
        mytooltip.SetToolTip(SensorOffset, "Select sensor offset - max range ± 10.0 deg")
        mytooltip.SetToolTip(txtTagNumber1, "Enter tag Number (up to 20 characters)")
        mytooltip.SetToolTip(ButtonScreen, "Start recording - Begin recording data.")
        mytooltip.SetToolTip(ButtonHalt, "Stop recording - Stop recording data.")

        mytooltip.SetToolTip(UpDownOutLow, "Select or enter the low scale process output value")
        mytooltip.SetToolTip(UpDownOutHigh, "Select or enter the high scale process output value")
        mytooltip.SetToolTip(cmdCal4mA, "Configure Low scale process output against live input signal")
        mytooltip.SetToolTip(cmdCal20mA, "Configure high scale process output against live input signal")

        mytooltip.SetToolTip(upDownOut1Low, "Select or enter low scale output signal")
        mytooltip.SetToolTip(UpDownOut1High, "Select or enter high scale output signal")
        mytooltip.SetToolTip(ErrorOutSignal, "Select or enter Error output signal")

        ' While loading is True, write_TX_config_to_editor closes the port and returns without
        ' touching the editor, so a call to it during setup leaves the controls alone.
        loading = True
        mytooltip.SetToolTip(ScanRate, "Select or enter desired record update period in minutes")
        ' ScanRate is the recording period in minutes, as its tooltip states, and it starts at 1.
        ScanRate.Value = 1
        PanelMonitor.Visible = False
        ButtonHalt.Visible = False
        ButtonScreen.Visible = False
        ButtonScreen.BackColor = Color.LightGray
        ScanRate.Value = 1
        ToolStripButtonScan.Visible = False

        Me.Cursor = Cursors.Default
        mytooltip.SetToolTip(ScanRate, "Select or enter desired record update period in minutes")

        ScanRate.Value = 1
        PanelMonitor.Visible = False
        ButtonHalt.Visible = False
        ButtonScreen.Visible = False
        ButtonScreen.BackColor = Color.LightGray
        ScanRate.Value = 1
        ToolStripButtonScan.Visible = False

        ' Starts device-presence polling in Timer1_Tick; the device buttons stay disabled until a
        ' tick finds a device.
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
        lblMonitor.Visible = False
        Warning.Visible = False

        ' Cleared before DefaultToEditor, otherwise write_TX_config_to_editor at the end of that
        ' method would return early and leave the editor blank.
        loading = False

        DefaultToEditor()

    End Sub

    ''' <summary>
    ''' Reads default settings from a fixed XML file in the supplier's folder under the common
    ''' application data location, then overwrites the output settings in TX_CONFIG with fixed
    ''' defaults and displays them. The process readers use in_min and in_max to flag out-of-range
    ''' input; both are taken from the input floats in TX_CONFIG after the file is read.
    ''' </summary>
    Sub DefaultToEditor()
        Dim input_filename As String
        Dim sp As New specialfolder
        ' With Resume Next, a missing file or any failing step is skipped and the method carries
        ' on, so the fixed defaults below are still applied and the cursor is restored.
        On Error Resume Next
        input_filename = Nothing
        Me.Cursor = Cursors.WaitCursor
        input_filename = sp.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Master_Lin\PT100_3851_C.xml"
        input_xml.get_input_xml(input_filename)

        Mode = "RTD"
        input_units = "ohms"
        ' deg_F = 0 puts the editor in Celsius, so write_TX_config_to_editor shows the process
        ' range without conversion.
        deg_F = 0
        in_min = TX_CONFIG.config_input_float(0)
        in_max = TX_CONFIG.config_input_float(1)

        ' write_TX_config_to_editor maps these defaults as follows: indices 0 and 1 fill the low
        ' and high process spin boxes, 2 the error output, 3 the sensor offset, and 4 and 5 the
        ' output signal spin boxes.
        TX_CONFIG.config_output_floats(0) = 0
        TX_CONFIG.config_output_floats(1) = 100
        TX_CONFIG.config_output_floats(2) = 10.1D
        TX_CONFIG.config_output_floats(3) = 0
        TX_CONFIG.config_output_floats(4) = 0
        TX_CONFIG.config_output_floats(5) = 10
        TX_CONFIG.config_output_floats(6) = 0
        TX_CONFIG.config_output_floats(7) = 0

        ' Indices 0 and 1 get the values 1 and 19, which the process and scan handlers require
        ' before they show readings; an index 2 of 1 shows as a filter of 0 in the editor.
        TX_CONFIG.config_output_int(0) = 1
        TX_CONFIG.config_output_int(1) = 19
        TX_CONFIG.config_output_int(2) = 1
        TX_CONFIG.config_output_int(3) = 0
        TX_CONFIG.units = "C"

        Me.Cursor = Cursors.Default
        cboRTD.Visible = False
        ' write_TX_config_to_editor below replaces these limits with the range from
        ' config_input_float(2) and (3) once it gets past its loading check.
        min_process = -205
        max_process = 1000
        UpDownOutLow.Minimum = min_process
        UpDownOutLow.Maximum = max_process
        UpDownOutHigh.Minimum = min_process
        UpDownOutHigh.Maximum = max_process

        Call write_TX_config_to_editor()

    End Sub

    ''' <summary>
    ''' Keeps the low output signal at least one unit below the high one; with the high value at 10,
    ''' the low box can go no higher than 9. The limit is set only on focus, so a later change to
    ''' the high value is checked only when the low box is next focused.
    ''' </summary>
    Private Sub upDownOut1Low_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles upDownOut1Low.GotFocus
        upDownOut1Low.Maximum = UpDownOut1High.Value - 1
    End Sub

    ''' <summary>
    ''' Same rule from the other side: with the low value at 2, the high box cannot go below 3.
    ''' </summary>
    Private Sub UpDownOut1High_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpDownOut1High.GotFocus
        UpDownOut1High.Minimum = upDownOut1Low.Value + 1

    End Sub

    ''' <summary>
    ''' Copies PROCESS_1.processValue indices 1 to 4 into the input, process, percent-output and
    ''' output-signal labels, formatted to three decimals.
    ''' </summary>
    Private Sub ProcessToEditor()

        lblIn1Signal.Text = Format(PROCESS_1.processValue(1), "0.000")
        lblCh1Proces.Text = Format(PROCESS_1.processValue(2), "0.000")
        lblCh1PerOut.Text = Format(PROCESS_1.processValue(3), "0.000")
        lblOut1Signal.Text = Format(PROCESS_1.processValue(4), "0.000")

    End Sub

    ''' <summary>
    ''' Polls for the interface cable, trying the serial USBCON first and USBCON_KOS second, and
    ''' records the one found in dserial for all later USB_LOOP calls. If a device is found, the
    ''' device buttons are enabled. If none is found, they are disabled, dserial becomes NO_DEVICE
    ''' and the port is closed. The timer is stopped for the check and restarted at the end.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False

        If USB_FTDI.IsDeviceConnected("USBCON") = Globals.FT_ERRORS.FT_OK Then
            dserial = "USBCON"
            ToolStripButtonWrite.Enabled = True
            ToolStripButtonWrite.Visible = True

            ToolStripButtonRead.Enabled = True
            ToolStripButtonRead.Visible = True

            READPROCESS.Enabled = True
            READPROCESS.Visible = True

            ToolStripButtonScan.Visible = True
            ToolStripButtonScan.Enabled = True

            ' The no-device branch resets connection, so the SYNC DEVICE prompt appears once per
            ' new connection rather than on every tick.
            If connection = 0 Then   'not yet connected
                Warning.Text = "SYNC DEVICE"
                Warning.Visible = True
                connection = True    'set flag
            End If

            Panel3.Visible = True
            ' Blocks the UI thread for 200 ms on every tick while a device is present, before the
            ' separators are shown.
            System.Threading.Thread.Sleep(200)
            ToolStripSeparator1.Visible = True
            ToolStripSeparator2.Visible = True

        ElseIf USB_FTDI.IsDeviceConnected("USBCON_KOS") = Globals.FT_ERRORS.FT_OK Then

            ' Same enabling as the USBCON branch, using the alternate serial.
            dserial = "USBCON_KOS"
            ToolStripButtonWrite.Enabled = True
            ToolStripButtonWrite.Visible = True

            ToolStripButtonRead.Enabled = True
            ToolStripButtonRead.Visible = True

            READPROCESS.Enabled = True
            READPROCESS.Visible = True

            ToolStripButtonScan.Visible = True
            ToolStripButtonScan.Enabled = True

            If connection = 0 Then   'not yet connected
                Warning.Text = "SYNC DEVICE"
                Warning.Visible = True
                connection = True    'set flag
            End If

            Panel3.Visible = True
            System.Threading.Thread.Sleep(200)
            ToolStripSeparator1.Visible = True
            ToolStripSeparator2.Visible = True

        Else
            ' Read and Write stay visible but greyed out, while the process read and scan buttons
            ' are hidden entirely.
            dserial = "NO_DEVICE"
            ToolStripButtonWrite.Enabled = False
            ToolStripButtonWrite.Visible = True

            ToolStripButtonRead.Enabled = False
            ToolStripButtonRead.Visible = True

            READPROCESS.Enabled = False
            READPROCESS.Visible = False

            ToolStripButtonScan.Visible = False
            ToolStripButtonScan.Enabled = False

            Panel3.Visible = False

            connection = False   'so next connect re-connect
            Warning.Visible = True
            Warning.Text = "NO CONFIGURATOR"
            ToolStripSeparator1.Visible = False
            ToolStripSeparator2.Visible = False
            USB_FTDI.Close_Port()
        End If
        Timer1.Enabled = True

    End Sub

    ''' <summary>
    ''' Reads the device configuration into TX_CONFIG and shows it in the editor if it passes the
    ''' model checks. A device whose config_output_int(1) is not 19 is rejected. One whose
    ''' config_input_byte(0) is not 1 gets an offer to switch: on Yes, the defaults are loaded and
    ''' written straight back to the device through ToolStripButtonWrite_Click.
    ''' </summary>
    Private Sub ToolStripButtonRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.Click
        Dim result As Integer

        txtTagNumber1.Focus()
        Timer1.Enabled = False
        Refresh()
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo ToolButtonOpenErr1
        clear_process_data()
        ' read_device_into_TX_CONFIG returns True on any failure after it has already shown its
        ' own message and closed the port; this path then shows a second, generic message.
        If read_device_into_TX_CONFIG() Then
            'error has occured
            GoTo ToolButtonOpenErr1
        Else
            If TX_CONFIG.config_output_int(1) = 19 Then
                If TX_CONFIG.config_input_byte(0) = 1 Then 'ITS RTD based device
                    write_TX_config_to_editor()
                    Warning.Visible = False
                Else
                    result = MsgBox("Device set in process mode, do you wish to change to temperature mode ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Quit")
                    If result = vbNo Then
                        MessageBox.Show("Please close this form and select process mode  form")
                    Else
                        ' Choosing Yes discards the settings just read: DefaultToEditor refills
                        ' TX_CONFIG and the editor, and the write handler sends them to the
                        ' device.
                        Me.Refresh()
                        DefaultToEditor()
                        ' The write handler re-enables Timer1 and resets the cursor itself;
                        ' control then returns here, and the same steps repeat below.
                        ToolStripButtonWrite_Click(ToolStripButtonWrite, System.EventArgs.Empty)
                    End If
                End If
            Else
                MessageBox.Show("Incorrect device connected - please check label for correct model type")
                Warning.Visible = True
            End If

            Me.Cursor = Cursors.Default
            Timer1.Enabled = True
            clr_update()

        End If
        Exit Sub
' Reached on a runtime error or a failed read; restores the timer and cursor and leaves the
' warning visible.
ToolButtonOpenErr1:
        MsgBox("error reading data")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        clr_update()
        Warning.Visible = True
    End Sub

    ''' <summary>
    ''' Writes the editor to the device in three steps, each jumping to saveError on failure. First
    ''' comes a model check through Command_READ_TTx200_MODEL with arguments 19 and 1, then the
    ''' editor is copied into TX_CONFIG, then TX_CONFIG is sent with write_TX_config_to_device. Only
    ''' after all three succeed is the warning hidden and success reported.
    ''' </summary>
    Private Sub ToolStripButtonWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.Click
        Dim retcode As FT_ERRORS
        Dim abort As Boolean

        ' Moving focus to the tag box makes any spin box still being typed in commit its value
        ' before write_editor_into_TX_config reads it.
        txtTagNumber1.Focus()
        Timer1.Enabled = False
        Refresh()
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo saveError 'set up error handling routine
        clear_process_data()

        ' Any return other than FT_OK is treated as the wrong model, and nothing is written.
        retcode = USB_LOOP.Command_READ_TTx200_MODEL(dserial, 19, 1)  'read units ID to determine if this software matches the hardware
        If retcode = Globals.FT_ERRORS.FT_OK Then

            abort = write_editor_into_TX_config()
            If abort Then GoTo saveError 'if an error has occured then abort 

            abort = write_TX_config_to_device()
            If abort Then GoTo saveError 'if an error has occured then abort 

            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            clr_update()
            Warning.Visible = False
            MessageBox.Show("Configuration Successfully Sent To Device")

        Else    'incorrect unit connected
            MessageBox.Show("Incorrect model connected, Write abandoned")
            Me.Cursor = Cursors.Default
            Timer1.Enabled = True
            Call Set_Update()

            Me.Cursor = Cursors.Default
            Warning.Visible = True
        End If
        Exit Sub

' Shared failure exit; if the device send failed, TX_CONFIG already holds the editor values even
' though the device was not updated.
saveError:
        MsgBox("error loading data")
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True        'allows user to toggle for the connected device
        Call Set_Update()

        Me.Cursor = Cursors.Default
        Warning.Visible = True



    End Sub

    ''' <summary>
    ''' Reads live process data once into MY_PROCESS_DATA and shows it. Readings appear only when
    ''' config_output_int(1) is 19 and config_output_int(0) is 1, which holds after a default load
    ''' or a successful device read. Data_1 to Data_8 are set as in Timerscan_Tick, but nothing is
    ''' logged here.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.Click
        Dim retcode As FT_ERRORS


        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo readError 'set up error handling routine

        retcode = USB_LOOP.Command_READ_TTx200_PROCESS(dserial, MY_PROCESS_DATA)
        If retcode = Globals.FT_ERRORS.FT_OK Then
            If TX_CONFIG.config_output_int(1) = 19 And TX_CONFIG.config_output_int(0) = 1 Then
                ' Index 1 is the input in ohms; outside in_min..in_max, both the signal and the
                ' temperature show "Range" instead of numbers. For example, with in_max at 400, a
                ' reading of 450.2 gives "Range".
                If (MY_PROCESS_DATA.PROCESS_DATA(1) > in_max) Or (MY_PROCESS_DATA.PROCESS_DATA(1) < in_min) Then
                    lblIn1Signal.Text = "Range"
                    Data_1 = "Range"
                    lblCh1Proces.Text = "Range"
                    Data_2 = "Range"
                Else
                    lblIn1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000 Ω")
                    Data_1 = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")
                    lblCh1Proces.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0 °C")
                    ' Fahrenheit is derived from the Celsius value: 25.0 °C becomes 25 * 1.8 + 32
                    ' = 77.0 °F. The °F label keeps its previous text while the input is out of
                    ' range.
                    lblCh1Process_degF.Text = Format((CDbl(MY_PROCESS_DATA.PROCESS_DATA(2)) * 1.8 + 32.0), "####0.0 °F")
                    Data_2 = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0")
                End If

                ' Index 4 is shown in volts and index 3 as a percentage with two decimals; both
                ' update even when the input is out of range.
                lblOut1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000 V")
                Data_3 = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000")

                lblCh1PerOut.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")
                Data_4 = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")
                ' Only four data columns carry values here; the rest are blanked.
                Data_5 = ""
                Data_6 = ""
                Data_7 = ""
                Data_8 = ""

            End If

            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

' Reached on a non-OK read as well as on a runtime error; the labels keep their previous values.
readError:

        Timer1.Enabled = True        'allows user to toggle for the connected device
        Me.Cursor = Cursors.Default


    End Sub

    ''' <summary>
    ''' Returns True on failure, after showing a message and closing the port. On success the
    ''' function value stays at its default of False, and TX_CONFIG holds the device configuration.
    ''' </summary>
    Private Function read_device_into_TX_CONFIG() As Boolean
        On Error GoTo readerror
        Dim retcode As FT_ERRORS

        retcode = USB_LOOP.Command_READ_TTx200_CONFIG(dserial, TX_CONFIG)
        If retcode <> FT_ERRORS.FT_OK Then
            On Error GoTo readerror
            MsgBox("Error reading Config", MsgBoxStyle.Exclamation)
            read_device_into_TX_CONFIG = True
            USB_FTDI.Close_Port()
            Exit Function
        End If
        Exit Function
readerror:
        MessageBox.Show("Error  reading device")
        USB_FTDI.Close_Port()
        read_device_into_TX_CONFIG = True
    End Function

    ''' <summary>
    ''' Sends TX_CONFIG to the device, with the same convention: True only on failure, with the port
    ''' closed.
    ''' </summary>
    Private Function write_TX_config_to_device() As Boolean

        On Error GoTo saveerror
        Dim retcode4 As FT_ERRORS

        retcode4 = USB_LOOP.Command_SET_TTx200_CONFIG(dserial, TX_CONFIG)
        If retcode4 <> FT_ERRORS.FT_OK Then
            On Error GoTo saveerror
            MsgBox("Error writing config", MsgBoxStyle.Exclamation)
            write_TX_config_to_device = True
            USB_FTDI.Close_Port()
            Exit Function
        End If
        Exit Function
saveerror:
        MsgBox("Error writing config", MsgBoxStyle.Exclamation)
        write_TX_config_to_device = True
        USB_FTDI.Close_Port()

    End Function
    ''' <summary>
    ''' Fills the editor controls from TX_CONFIG and returns False; it returns True on a runtime
    ''' error or while loading is set. The process spin-box limits are set before their values
    ''' because a NumericUpDown rejects a value outside Minimum..Maximum with an exception, which
    ''' here would jump to readerror.
    ''' </summary>
    Private Function write_TX_config_to_editor() As Boolean
        On Error GoTo readerror
        Call Set_Update()
        If loading Then
            USB_FTDI.Close_Port()
            Return True
        Else

            Call Set_Update()

            Mode = "RTD"
            LBLtITLE.Text = TX_CONFIG.title
            ' config_input_byte(3) chooses the input unit string: 0 gives ohms, and any other
            ' value gives %.
            If TX_CONFIG.config_input_byte(3) = 0 Then
                input_units = "ohms"
            Else
                input_units = "%"
            End If

            ' With deg_F set, the process range is shown in Fahrenheit: a stored 0 to 100 °C
            ' becomes 32 to 212.
            If (deg_F) Then
                min_process = CDbl(TX_CONFIG.config_input_float(2) * 1.8 + 32)
                max_process = CDbl(TX_CONFIG.config_input_float(3) * 1.8 + 32)
            Else

                min_process = TX_CONFIG.config_input_float(2)
                max_process = TX_CONFIG.config_input_float(3)
            End If
            UpDownOutLow.Minimum = min_process
            UpDownOutLow.Maximum = max_process
            UpDownOutHigh.Minimum = min_process
            UpDownOutHigh.Maximum = max_process
            ' The process readers compare the raw input against these limits to decide when to
            ' show "Range".
            in_min = TX_CONFIG.config_input_float(0)
            in_max = TX_CONFIG.config_input_float(1)

            lblOut1ProcessUnits.Visible = False
            txtSignalRangeLow.Text = Format(min_process, "###0.0")
            txtSignalRangeHigh.Text = Format(max_process, "###0.0")

            Labelerrorout.Visible = True
            ErrorOutSignal.Visible = True

            LabelOffset.Visible = True
            SensorOffset.Visible = True

            SensorOffset.Value = TX_CONFIG.config_output_floats(3)
            txtTagNumber1.Text = TX_CONFIG.tag_number
            'TIME CONSTANT - EG SAMPLE RATE
            If TX_CONFIG.config_output_int(2) = 1 Then
                ' A stored 1 shows as a filter of 0, matching write_editor_into_TX_config, which
                ' writes 1 for a filter of 0.
                filter.Value = 0
            Else
                ' Other values are quarter-second counts: a stored 12 shows as a 3-second filter.
                filter.Value = CDec(TX_CONFIG.config_output_int(2) / 4)
            End If

            ' Clamps the stored error output to the spin box's range so an out-of-range device
            ' value raises no exception; a value above Maximum shows as Maximum.
            If TX_CONFIG.config_output_floats(2) > ErrorOutSignal.Maximum Then
                ErrorOutSignal.Value = ErrorOutSignal.Maximum
            Else
                If TX_CONFIG.config_output_floats(2) < ErrorOutSignal.Minimum Then
                    ErrorOutSignal.Value = ErrorOutSignal.Minimum
                Else
                    ' Format rounds to one decimal before the string converts back to a number, so
                    ' 10.14 shows as 10.1.
                    ErrorOutSignal.Value = Format(TX_CONFIG.config_output_floats(2), "#0.0")
                End If
            End If

            ' Assigned as stored, with no Fahrenheit conversion; each value must lie within the
            ' limits set above, or the NumericUpDown throws and readerror runs.
            UpDownOutLow.Value = TX_CONFIG.config_output_floats(0)
            UpDownOutHigh.Value = TX_CONFIG.config_output_floats(1)


            ' Output signal range from indices 4 and 5; the GotFocus handlers keep low below high
            ' only while editing, so the values loaded here are not checked against each other.
            upDownOut1Low.Value = TX_CONFIG.config_output_floats(4)
            UpDownOut1High.Value = TX_CONFIG.config_output_floats(5)

        End If
        GoTo endread

readerror:

        MessageBox.Show("Error  reading config")
        USB_FTDI.Close_Port()
        Return True
        Exit Function
endread:
        Return False
    End Function

    ''' <summary>
    ''' Copies editor values into TX_CONFIG for write_TX_config_to_device and always returns False.
    ''' When deg_F is set, the process limits are converted back to Celsius; the spin-box limits are
    ''' then reset from config_input_float(2) and (3) with no conversion.
    ''' </summary>
    Public Function write_editor_into_TX_config() As Boolean
        TX_CONFIG.tag_number = CleanString(txtTagNumber1.Text)
        ' The filter is stored in quarter-second counts: 2.5 s stores 10, and 0 stores 1.
        If filter.Value = 0 Then
            TX_CONFIG.config_output_int(2) = 1
        Else
            TX_CONFIG.config_output_int(2) = filter.Value * 4
        End If

        TX_CONFIG.config_output_int(3) = 0
        ' Index 1 is forced to 19 and index 3 to 0 on every write, so a device written here passes
        ' the model check in the read handler.
        TX_CONFIG.config_output_int(1) = 19

        If (deg_F) Then
            ' Fahrenheit back to Celsius: 212 °F gives (212 - 32) * 0.55555556 = 100.0000008.
            TX_CONFIG.config_output_floats(0) = CDbl((UpDownOutLow.Value - 32) * 0.55555556)
            TX_CONFIG.config_output_floats(1) = CDbl((UpDownOutHigh.Value - 32) * 0.55555556)
        Else
            TX_CONFIG.config_output_floats(0) = UpDownOutLow.Value
            TX_CONFIG.config_output_floats(1) = UpDownOutHigh.Value
        End If

        TX_CONFIG.config_output_floats(2) = ErrorOutSignal.Value
        TX_CONFIG.config_output_floats(3) = SensorOffset.Value

        TX_CONFIG.config_output_floats(4) = upDownOut1Low.Value
        TX_CONFIG.config_output_floats(5) = UpDownOut1High.Value

        min_process = TX_CONFIG.config_input_float(2)
        max_process = TX_CONFIG.config_input_float(3)
        UpDownOutLow.Minimum = min_process
        UpDownOutLow.Maximum = max_process
        UpDownOutHigh.Minimum = min_process
        UpDownOutHigh.Maximum = max_process
        Return False

    End Function

    ''' <summary>
    ''' Loads settings from an XML file chosen by get_VALNOTRA16xx_xml for SELECTED_MODEL and shows
    ''' them in the editor, with Timer1 paused during the load.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.Click
        txtTagNumber1.Focus()
        Timer1.Enabled = False
        Refresh()
        Me.Cursor = Cursors.WaitCursor
        get_VALNOTRA16xx_xml(True, SELECTED_MODEL)
        write_TX_config_to_editor()
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Call Set_Update()


    End Sub

    ''' <summary>
    ''' Fires once per recording period while Timerscan is enabled. It reads process data as the
    ''' READPROCESS handler does and, when the model checks pass, appends a log row numbered by
    ''' EventCount and advances the counter. A failed read writes no row and leaves EventCount
    ''' unchanged.
    ''' </summary>
    Private Sub Timerscan_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timerscan.Tick
        Dim retcode As FT_ERRORS

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo Scanerror

        'GET CURRENT VALIDATED PROCESS VALUE
        retcode = USB_LOOP.Command_READ_TTx200_PROCESS(dserial, MY_PROCESS_DATA)
        If retcode = Globals.FT_ERRORS.FT_OK Then
            If TX_CONFIG.config_output_int(1) = 19 And TX_CONFIG.config_output_int(0) = 1 Then
                If (MY_PROCESS_DATA.PROCESS_DATA(1) > in_max) Or (MY_PROCESS_DATA.PROCESS_DATA(1) < in_min) Then
                    lblIn1Signal.Text = "Range"
                    Data_1 = "Range"
                    lblCh1Proces.Text = "Range"
                    Data_2 = "Range"
                Else
                    lblIn1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000 Ω")
                    Data_1 = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")
                    lblCh1Proces.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0 °C")
                    lblCh1Process_degF.Text = Format((CDbl(MY_PROCESS_DATA.PROCESS_DATA(2)) * 1.8 + 32.0), "####0.0 °F")
                    Data_2 = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0")

                End If

                lblOut1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000 V")
                Data_3 = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000")
                lblCh1PerOut.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")
                Data_4 = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")
                Data_5 = ""
                Data_6 = ""
                Data_7 = ""
                Data_8 = ""

                ' Data_9 and Data_10 are passed as they stand; False marks a data row, while
                ' start_scan passes True with the column titles.
                log(EventCount, Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, False, SELECTED_MODEL, Customise.Supplier_Name)
                EventCount = EventCount + 1

            End If

            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

Scanerror:

        Timer1.Enabled = True        'allows user to toggle for the connected device
        Me.Cursor = Cursors.Default


    End Sub

    ''' <summary>
    ''' Only reveals the monitoring panel with its record button in a ready state; it starts no
    ''' recording itself.
    ''' </summary>
    Private Sub ToolStripButtonScan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.Click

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

    ''' <summary>
    ''' Starts a recording: writes the column-title row to the log, re-reads the device
    ''' configuration through the Read handler, logs a first data row, and enables Timerscan for the
    ''' rest. After a failed read or a runtime error, Timerscan is left disabled.
    ''' </summary>
    Private Sub start_scan()
        Dim retcode As FT_ERRORS

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo Scanerror

        log("Event", "Signal", "Temperature.", "V Out", "% Output", "", "", "", "", "", "", True, SELECTED_MODEL, Customise.Supplier_Name)
        ToolStripButtonScan.ForeColor = Color.Green
        'LOAD DATA TO EDITOR
        ToolStripButtonRead_Click(1, Nothing)
        'GET CURRENT VALIDATED PROCESS VALUE
        retcode = USB_LOOP.Command_READ_TTx200_PROCESS(dserial, MY_PROCESS_DATA)
        If retcode = Globals.FT_ERRORS.FT_OK Then
            If TX_CONFIG.config_output_int(1) = 19 And TX_CONFIG.config_output_int(0) = 1 Then
                If (MY_PROCESS_DATA.PROCESS_DATA(1) > in_max) Or (MY_PROCESS_DATA.PROCESS_DATA(1) < in_min) Then
                    lblIn1Signal.Text = "Range"
                    Data_1 = "Range"
                    lblCh1Proces.Text = "Range"
                    Data_2 = "Range"
                Else
                    lblIn1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000 Ω")
                    Data_1 = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")
                    lblCh1Proces.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0 °C")
                    lblCh1Process_degF.Text = Format((CDbl(MY_PROCESS_DATA.PROCESS_DATA(2)) * 1.8 + 32.0), "####0.0 °F")
                    Data_2 = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0")

                End If

                lblOut1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000 V")
                Data_3 = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000")
                lblCh1PerOut.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")
                Data_4 = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")
                Data_5 = ""
                Data_6 = ""
                Data_7 = ""
                Data_8 = ""

                log(EventCount, Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, False, SELECTED_MODEL, Customise.Supplier_Name)
                EventCount = EventCount + 1
            End If

            Timer1.Enabled = True
            Me.Cursor = Cursors.Default

            ' Timerscan is enabled only after the first row has been logged successfully.
            Timerscan.Enabled = True
            Exit Sub
        End If

Scanerror:

        Timer1.Enabled = True        'allows user to toggle for the connected device
        Me.Cursor = Cursors.Default
        Timerscan.Enabled = False

    End Sub

    ''' <summary>
    ''' Passes each typed character's code to TrapKey; a True result marks the key handled, so the
    ''' text box ignores it.
    ''' </summary>
    Private Sub txtOut1ProcessHigh_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub
    Private Sub txtOut1ProcessLow_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub

End Class
