' Drives a Windows form that edits a single transmitter configuration held in TX_CONFIG, sends it
' to or reads it from a device called "DIN_VI", and shows and logs live process values. Load and
' DefaultToEditor fill TX_CONFIG with defaults and push them into the controls through
' write_TX_config_to_editor; write_editor_into_TX_config copies the controls back before a device
' write. Timer1 polls for the device and enables or hides the device controls; each device
' operation turns Timer1 off while it runs and back on afterwards. The shared loading flag stops
' the input radio handlers from resetting TX_CONFIG while the code itself sets the radio buttons.
' The helper functions return True on failure and False on success, and the callers branch on
' that.
Imports System.Threading
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ToolBar

Partial Public Class VALNOTRA1600VI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Help and Calibration visibility come from global flags. Read, write and scan controls start
    ''' disabled or hidden; Timer1's first tick enables them if it finds the device.
    ''' </summary>
    Private Sub VALNOTRA1600VI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim toolTip1 As New ToolTip()
        If HELP_ON = True Then
            Me.Help.Visible = True
        Else
            Me.Help.Visible = False
        End If
        If CALIBRATION_ON = False Then
            Me.Calibration.Visible = False
        Else
            Me.Calibration.Visible = True
        End If
        Me.PanelCal.Visible = False
        Me.Text = VALNOTRA1600VI_MODEL & " " & VALNOTRA1600VI_TITLE & " Basic setup"
        toolTip1.ShowAlways = True
        Warning.Text = ""

        ' Set up the ToolTip text for the Object.

        toolTip1.SetToolTip(DampingRise, "Set rising damping rate in seconds ")
        toolTip1.SetToolTip(DampingFall, "Set falling damping rate in seconds ")
        toolTip1.SetToolTip(txtTagNumber1, "Enter tag Number (up to 20 characters)")
        toolTip1.SetToolTip(RadButtIn1mA, "Select mA process input")
        toolTip1.SetToolTip(ButtonScreen, "Start recording - Begin recording data.")
        toolTip1.SetToolTip(ButtonHalt, "Stop recording - Stop recording data.")
        toolTip1.SetToolTip(RadButtIn1Volts, "Select Voltage process input")
        toolTip1.SetToolTip(cmdCal4mA, "Configure Low scale process output against live input signal")
        toolTip1.SetToolTip(cmdCal20mA, "Configure high scale process output against live input signal")


        toolTip1.SetToolTip(RadButtOut1mA, "Select mA output signal- full range (0 to 20) mA")
        toolTip1.SetToolTip(RadButtOut1Volts, "Select V output signal- full range (0 to 10) V")
        toolTip1.SetToolTip(RadButtOut1BipolarVolts, "Select ±V output signal- full range (-10 to 10) V")
        toolTip1.SetToolTip(SignalOutLow, "Select or enter low scale output signal")
        toolTip1.SetToolTip(SignalOutHigh, "Select or enter high scale output signal")
        toolTip1.SetToolTip(ScanRate, "Select or enter desired record update period in minutes")

        ScanRate.Value = 1

        loading = True
        Me.Cursor = Cursors.Default

        PanelMonitor.Visible = False
        ButtonHalt.Visible = False
        ButtonScreen.Visible = False
        ButtonScreen.BackColor = Color.LightGray
        ScanRate.Value = 1
        ToolStripButtonScan.Visible = False

        ' Starts device polling. Read and write stay disabled until a tick returns FT_OK.
        Timer1.Enabled = True
        ToolStripButtonWrite.Enabled = False
        ToolStripButtonWrite.Visible = True

        ToolStripButtonRead.Enabled = False
        ToolStripButtonRead.Visible = True

        ToolStripSeparator1.Visible = False
        ToolStripSeparator2.Visible = False

        READPROCESS.Enabled = False
        READPROCESS.Visible = False

        Warning.Visible = False
        ToolStripButtonScan.Visible = False
        ToolStripButtonScan.Enabled = False
        Panel3.Visible = False
        clr_update()
        ' loading must be cleared before DefaultToEditor. Otherwise write_TX_config_to_editor
        ' closes the port and returns without filling any control.
        loading = False
        DefaultToEditor()
    End Sub


    'Default config 
    Public Sub DefaultToEditor()
        ' Sets TX_CONFIG to the mA-input defaults: fp(0..5) become -55,-55,0,0,55,55 and fp(6..43)
        ' become zero, the input span is 4 to 20, the output limits are 4 and 20, and the output
        ' type and damping are 0. RadButtIn1mA_CheckedChanged writes the same values, so the two
        ' blocks must be changed together.
        TX_CONFIG.fp(0) = -55
        TX_CONFIG.fp(1) = -55
        TX_CONFIG.fp(2) = 0
        TX_CONFIG.fp(3) = 0
        TX_CONFIG.fp(4) = 55
        TX_CONFIG.fp(5) = 55


        ' The loop writes up to index 43, so fp needs at least 44 elements.
        For i As Byte = 6 To 43
            TX_CONFIG.fp(i) = 0
        Next

        TX_CONFIG.title = "mA"
        TX_CONFIG.tag_number = "  "
        TX_CONFIG.units = "PV"


        TX_CONFIG.config_input_float(0) = 4
        TX_CONFIG.config_input_float(1) = 20

        ' Slots 2 and 3 copy slots 0 and 1 of the input span. write_editor_into_TX_config keeps
        ' the same copy, and so does each input radio handler.
        TX_CONFIG.config_input_float(2) = TX_CONFIG.config_input_float(0)
        TX_CONFIG.config_input_float(3) = TX_CONFIG.config_input_float(1)
        TX_CONFIG.config_input_byte(0) = 0 ' input range data
        TX_CONFIG.config_input_byte(1) = 0 ' power up on/off
        TX_CONFIG.config_input_byte(2) = 3 ' 1 wire type
        ' Byte 3 sets the input type. write_TX_config_to_editor shows 4 as mA and any other value
        ' as volts; this form only writes 4 or 5.
        TX_CONFIG.config_input_byte(3) = 4

        TX_CONFIG.config_output_floats(0) = TX_CONFIG.config_input_float(0)
        TX_CONFIG.config_output_floats(1) = TX_CONFIG.config_input_float(1)

        TX_CONFIG.config_output_floats(2) = 0 ' pid gain
        TX_CONFIG.config_output_floats(3) = 0 ' pid integral
        TX_CONFIG.config_output_floats(4) = 4 ' pwm low
        TX_CONFIG.config_output_floats(5) = 20
        TX_CONFIG.config_output_floats(6) = 0
        TX_CONFIG.config_output_floats(7) = 0
        TX_CONFIG.config_output_int(0) = 0
        TX_CONFIG.config_output_int(1) = 0
        TX_CONFIG.config_output_int(2) = 0
        TX_CONFIG.config_output_int(3) = 0

        ' Shows the defaults in the controls. This runs only while loading is False.
        write_TX_config_to_editor()
    End Sub
    Private Sub upDownOut1Low_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Keeps the low output at least one unit below the high output. For example, a high of 20
        ' gives a maximum of 19 for the low control.
        SignalOutLow.Maximum = SignalOutHigh.Value - 1
    End Sub

    Private Sub UpDownOut1High_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Runs both when the user clicks the mA input and when write_TX_config_to_editor sets it. In
    ''' the second case loading is True, so the configuration just read is not replaced with
    ''' defaults.
    ''' </summary>
    Private Sub RadButtIn1mA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadButtIn1mA.CheckedChanged
        Dim j As Integer
        If RadButtIn1mA.Checked = True Then
            input_units = "mA"
            TX_CONFIG.title = "mA"
            TX_CONFIG.units = "PV"
            ' Only a user change resets TX_CONFIG to the 4 to 20 mA defaults, and it also resets
            ' fp and the output fields.
            If loading = False Then

                TX_CONFIG.config_input_float(0) = 4
                TX_CONFIG.config_input_float(1) = 20

                TX_CONFIG.config_input_float(2) = TX_CONFIG.config_input_float(0)
                TX_CONFIG.config_input_float(3) = TX_CONFIG.config_input_float(1)


                TX_CONFIG.fp(0) = -55
                TX_CONFIG.fp(1) = -55
                TX_CONFIG.fp(2) = 0
                TX_CONFIG.fp(3) = 0
                TX_CONFIG.fp(4) = 55
                TX_CONFIG.fp(5) = 55


                For j = 6 To 43
                    TX_CONFIG.fp(j) = 0
                Next

                TX_CONFIG.config_output_floats(0) = TX_CONFIG.config_input_float(0)
                TX_CONFIG.config_output_floats(1) = TX_CONFIG.config_input_float(1)

                TX_CONFIG.config_output_floats(2) = 0 ' pid gain
                TX_CONFIG.config_output_floats(3) = 0 ' pid integral
                TX_CONFIG.config_output_floats(4) = 4 ' pwm low
                TX_CONFIG.config_output_floats(5) = 20 'pwm high


                TX_CONFIG.config_input_byte(0) = 0 ' input range data
                TX_CONFIG.config_input_byte(1) = 0 ' power up on/off
                TX_CONFIG.config_input_byte(2) = 3 ' 1 wire type
                TX_CONFIG.config_input_byte(3) = 4

                TX_CONFIG.config_output_int(0) = 0
                TX_CONFIG.config_output_int(1) = 0
                TX_CONFIG.config_output_int(2) = 0
                TX_CONFIG.config_output_int(3) = 0

            End If
            ' When this handler runs from inside write_TX_config_to_editor, loading is True, so
            ' this nested call only closes the port and returns without touching the controls.
            write_TX_config_to_editor()
            Set_Update()
            ' After any input-type change the Warning label becomes visible. A successful read or
            ' write hides it again.
            Warning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Same as the mA handler, except the input span is 0 to 10 and input byte 3 is 5. The output
    ''' limits stay at 4 and 20.
    ''' </summary>
    Private Sub RadButtIn1Volts_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadButtIn1Volts.CheckedChanged
        Dim j As Integer
        If RadButtIn1Volts.Checked = True Then
            input_units = "V"
            TX_CONFIG.title = "V"
            TX_CONFIG.units = "PV"
            If loading = False Then
                TX_CONFIG.config_input_float(0) = 0
                TX_CONFIG.config_input_float(1) = 10


                TX_CONFIG.config_input_float(2) = TX_CONFIG.config_input_float(0)
                TX_CONFIG.config_input_float(3) = TX_CONFIG.config_input_float(1)

                TX_CONFIG.fp(0) = -55
                TX_CONFIG.fp(1) = -55
                TX_CONFIG.fp(2) = 0
                TX_CONFIG.fp(3) = 0
                TX_CONFIG.fp(4) = 55
                TX_CONFIG.fp(5) = 55
                For j = 6 To 43
                    TX_CONFIG.fp(j) = 0
                Next

                TX_CONFIG.config_output_floats(0) = TX_CONFIG.config_input_float(0)
                TX_CONFIG.config_output_floats(1) = TX_CONFIG.config_input_float(1)

                TX_CONFIG.config_output_floats(2) = 0
                TX_CONFIG.config_output_floats(3) = 0
                TX_CONFIG.config_output_floats(4) = 4 ' pwm low
                TX_CONFIG.config_output_floats(5) = 20 'pwm high
                ' voltage
                TX_CONFIG.config_input_byte(0) = 0 ' input range data
                TX_CONFIG.config_input_byte(1) = 0 ' power up on/off
                TX_CONFIG.config_input_byte(2) = 3 ' 1 wire type
                TX_CONFIG.config_input_byte(3) = 5

                TX_CONFIG.config_output_int(0) = 0
                TX_CONFIG.config_output_int(1) = 0
                TX_CONFIG.config_output_int(2) = 0
                TX_CONFIG.config_output_int(3) = 0
            End If
            write_TX_config_to_editor()
            Set_Update()
            Warning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Shows PROCESS_1.processValue(1..4) with three decimals, so 12.3456 becomes "12.346".
    ''' </summary>
    Private Sub ProcessToEditor()

        Me.lblIn1Signal.Text = Format(PROCESS_1.processValue(1), "0.000")
        Me.lblch1EleVal.Text = Format(PROCESS_1.processValue(2), "0.000")
        Me.lblCh1PerOut.Text = Format(PROCESS_1.processValue(3), "0.000")
        Me.lblOut1Signal.Text = Format(PROCESS_1.processValue(4), "0.000")

    End Sub
    ''' <summary>
    ''' Timer1 turns itself off during the check so the 200 ms sleep and the port calls do not
    ''' overlap with another tick. It turns itself back on at the end whether or not the device was
    ''' found.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        Timer1.Enabled = False
        Dim deviceStatus As Byte
        deviceStatus = IsDeviceConnected("DIN_VI")
        If deviceStatus = FT_ERRORS.FT_OK Then
            dserial = "DIN_VI"
            ToolStripButtonWrite.Enabled = True
            ToolStripButtonWrite.Visible = True
            ToolStripButtonRead.Enabled = True
            ToolStripButtonRead.Visible = True
            READPROCESS.Enabled = True
            READPROCESS.Visible = True
            ToolStripButtonScan.Visible = True
            ToolStripButtonScan.Enabled = True
            Panel3.Visible = True

            ' This blocks the UI thread for 200 ms on every tick while the device is connected.
            Thread.Sleep(200)
            ToolStripSeparator1.Visible = True
            ToolStripSeparator2.Visible = True
            ' The "SYNC DEVICE" text stays while connection is False. The no-device branch below
            ' clears connection.
            If Not connection Then
                Warning.Text = "SYNC DEVICE"
            Else
                connection = True
            End If
        Else
            ' With no device, dserial becomes "NO_DEVICE", the device controls are disabled or
            ' hidden, the warning shows, and the port is closed on every tick.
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

            clr_update()

            ToolStripSeparator1.Visible = False
            ToolStripSeparator2.Visible = False

            clr_update()

            connection = False
            Warning.Visible = True
            Warning.Text = "NO DEVICE CONNECTED"
            Close_Port()
        End If

        Timer1.Enabled = True
        Exit Sub


    End Sub

    ''' <summary>
    ''' Reads the device configuration into TX_CONFIG, then into the controls. Either helper
    ''' returning True, or any runtime error caught by On Error, ends at L1 with "error reading
    ''' data".
    ''' </summary>
    Private Sub ToolStripButtonRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.Click

        Timer1.Enabled = False
        Refresh()
        Me.Cursor = Cursors.WaitCursor
        txtTagNumber1.Focus()
        On Error GoTo L1

        clear_process_data()


        ' The empty Then branch means a True (failure) result falls through to L1.
        If read_device_into_TX_CONFIG() Then
        Else
            ' True here means failure. It also means loading was set, in which case the controls
            ' were not filled.
            If write_TX_config_to_editor() Then GoTo L1
            Me.Cursor = Cursors.Default
            Timer1.Enabled = True
            clr_update()
            Warning.Visible = False
            Exit Sub
        End If
L1:
        MsgBox("error reading data")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        clr_update()
        Warning.Visible = True
        Exit Sub
    End Sub
    ''' <summary>
    ''' Copies the controls into TX_CONFIG, then sends TX_CONFIG to the device.
    ''' write_editor_into_TX_config returns False whenever it completes, so failures reach L1 from
    ''' the device write or from runtime errors.
    ''' </summary>
    Private Sub ToolStripButtonWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.Click
        Timer1.Enabled = False
        Refresh()
        Me.Cursor = Cursors.WaitCursor

        txtTagNumber1.Focus()
        On Error GoTo L1

        clear_process_data()
        If write_editor_into_TX_config() Then

        Else

            If write_TX_config_to_device() Then GoTo L1

            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            clr_update()
            Warning.Visible = False
            ' The success message appears only after write_TX_config_to_device returns False.
            MessageBox.Show("Configuration Successfully Sent To Device")
            Exit Sub
        End If
L1:
        MsgBox("error loading data")
        Me.Cursor = Cursors.Default
        Warning.Visible = True
        Timer1.Enabled = True
        Set_Update()
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub

    ''' <summary>
    ''' Reloads the configuration through the Read handler, then takes one process reading, displays
    ''' it and logs it.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim FT_STATUS As FT_ERRORS
        On Error GoTo L0
        ' The Read handler shows its own error boxes and turns Timer1 back on before the process
        ' read starts.
        ToolStripButtonRead_Click(1, Nothing)
        FT_STATUS = Command_READ_CHANNEL_PROCESS(dserial, MY_PROCESS_DATA, 1)
        If (FT_STATUS = FT_ERRORS.FT_OK) Then
            ' An input reading above 55 or below -55 shows "Range" for both the input and the
            ' electrical value. For example, 56.2 shows "Range", while 12.3456 shows "12.346".
            If ((MY_PROCESS_DATA.PROCESS_DATA(5) > +55.0) Or (MY_PROCESS_DATA.PROCESS_DATA(5) < -55.0)) Then
                lblIn1Signal.Text = "Range"
                Data_1 = "Range"
                lblch1EleVal.Text = "Range"
                Data_2 = "Range"
            Else
                lblIn1Signal.Text = Format((MY_PROCESS_DATA.PROCESS_DATA(5)), "####0.000")
                Data_1 = Format((MY_PROCESS_DATA.PROCESS_DATA(5)), "####0.000")
                lblch1EleVal.Text = Format((MY_PROCESS_DATA.PROCESS_DATA(1)), "####0.000")
                Data_2 = Format((MY_PROCESS_DATA.PROCESS_DATA(1)), "####0.000")
            End If

            lblOut1Signal.Text = Format((MY_PROCESS_DATA.PROCESS_DATA(4)), "####0.000")
            Data_3 = Format((MY_PROCESS_DATA.PROCESS_DATA(4)), "####0.000")
            ' The percent output uses two decimals, so 50.126 shows "50.13".
            lblCh1PerOut.Text = Format((MY_PROCESS_DATA.PROCESS_DATA(3)), "####0.00")
            Data_4 = Format((MY_PROCESS_DATA.PROCESS_DATA(3)), "####0.00")

            Data_5 = ""
            Data_6 = ""
            Data_7 = ""
            ' EventCount is the row number. Data_1 to Data_4 come from this reading, Data_5 to
            ' Data_7 are blanked, and Data_8 to Data_10 are passed on unchanged.
            Call log(CStr(EventCount), Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, False, VALNOTRA1600VI_MODEL, Supplier_Name)

            ' The count goes up only after a reading with FT_OK status, so failed reads leave no
            ' gap in the row numbers.
            EventCount += 1

            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
' When the status is not FT_OK or an error occurs, nothing is displayed or logged and the polling
' resumes.
L0:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Returns True on a read error, after closing the port. Returns False otherwise, including
    ''' when the user converts an advanced configuration to the default one.
    ''' </summary>
    Private Function read_device_into_TX_CONFIG() As Boolean
        Dim FT_STATUS As FT_ERRORS

        On Error GoTo L0

        FT_STATUS = Command_READ_CONFIG(dserial, TX_CONFIG, 1)
        If FT_STATUS <> FT_ERRORS.FT_OK Then
            On Error GoTo L0
            MsgBox("Error reading Config", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
            read_device_into_TX_CONFIG = True
            Close_Port()
            Exit Function
        End If

        ' Input byte 1 set to 0 marks a standard configuration. write_TX_config_to_device always
        ' sends 0 here, so a device written by this form reads back without the prompt.
        If TX_CONFIG.config_input_byte(1) = 0 Then
            read_device_into_TX_CONFIG = False
            Exit Function
        End If

        On Error GoTo L0
        Dim mstr As String
        mstr = "Device set with  advanced config do you wish to convert to default standard configuration"
        ' On Yes, the defaults are loaded and written to the device, and the result of that write
        ' is not checked here. On No, the advanced configuration stays in TX_CONFIG and the caller
        ' shows it.
        If MsgBox(mstr, vbQuestion + vbYesNo) = vbYes Then
            DefaultToEditor()
            write_TX_config_to_editor()
            write_TX_config_to_device()
            read_device_into_TX_CONFIG = False
            Exit Function
        End If

        read_device_into_TX_CONFIG = False
        Exit Function


L0:
        MessageBox.Show("Error  reading device")
        Close_Port()
        read_device_into_TX_CONFIG = True
    End Function
    ''' <summary>
    ''' Forces input byte 1 to 0 before sending. It closes the port and returns True on a non-OK
    ''' status or a runtime error, and returns False otherwise.
    ''' </summary>
    Private Function write_TX_config_to_device() As Boolean
        Dim FT_STATUS As FT_ERRORS

        On Error GoTo L0

        TX_CONFIG.config_input_byte(1) = 0

        FT_STATUS = Command_WRITE_CONFIG(dserial, TX_CONFIG, 1)
        If FT_STATUS <> FT_ERRORS.FT_OK Then
            On Error GoTo L0
            MsgBox("Error writing config", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
            write_TX_config_to_device = True
            Close_Port()
            Exit Function
        End If

        write_TX_config_to_device = False
        Exit Function
L0:
        MsgBox("Error writing config", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
        write_TX_config_to_device = True
        Close_Port()
    End Function
    ''' <summary>
    ''' Runs Set_Update first, then fills the controls only when loading is False. Returns False on
    ''' success, and True after closing the port when loading is set or an error occurs.
    ''' </summary>
    Private Function write_TX_config_to_editor() As Boolean
        On Error GoTo L0

        Set_Update()

        If loading = False Then
            Me.txtTagNumber1.Text = TX_CONFIG.tag_number

            ' loading stays True while the radios are set, so their CheckedChanged handlers do not
            ' reset TX_CONFIG to defaults.
            loading = True
            If TX_CONFIG.config_input_byte(3) = 4 Then
                RadButtIn1mA.Checked = True
                RadButtIn1Volts.Checked = False
            Else
                RadButtIn1mA.Checked = False
                RadButtIn1Volts.Checked = True
            End If
            ' Output type 0 maps to mA and 1 to volts. Any other value maps to bipolar volts.
            If TX_CONFIG.config_output_int(0) = 0 Then
                RadButtOut1mA.Checked = True
                RadButtOut1Volts.Checked = False
                RadButtOut1BipolarVolts.Checked = False
            ElseIf TX_CONFIG.config_output_int(0) = 1 Then
                RadButtOut1mA.Checked = False
                RadButtOut1Volts.Checked = True
                RadButtOut1BipolarVolts.Checked = False
            Else
                RadButtOut1mA.Checked = False
                RadButtOut1Volts.Checked = False
                RadButtOut1BipolarVolts.Checked = True
            End If
            ' Any runtime error while assigning the values below, such as a value outside a
            ' control's range, jumps to L0.
            loading = False

            ' With the mA defaults, the input controls get 4 and 20, the output controls get 4 and
            ' 20, and both damping controls get 0.
            SignalInLow.Value = TX_CONFIG.config_input_float(0)
            SignalInHigh.Value = TX_CONFIG.config_input_float(1)

            DampingRise.Value = TX_CONFIG.config_output_int(1)
            DampingFall.Value = TX_CONFIG.config_output_int(2)

            SignalOutLow.Value = TX_CONFIG.config_output_floats(4)
            SignalOutHigh.Value = TX_CONFIG.config_output_floats(5)

        Else
            ' When loading is set, no control is changed. The port is closed, and the True result
            ' counts as a failure for the callers.
            Call Close_Port()
            write_TX_config_to_editor = True
            Exit Function

        End If

        write_TX_config_to_editor = False
        Exit Function
L0:
        MessageBox.Show("Error  reading config")
        Close_Port()
        write_TX_config_to_editor = True

    End Function

    ''' <summary>
    ''' Copies the controls into TX_CONFIG and returns False. fp, title, units and input bytes 0 to
    ''' 2 are not touched, so they keep what the defaults, the last read or the XML load left there.
    ''' </summary>
    Function write_editor_into_TX_config() As Boolean

        ' The tag passes through CleanString before it is stored.
        TX_CONFIG.tag_number = CleanString(txtTagNumber1.Text)
        If RadButtIn1mA.Checked = True Then
            TX_CONFIG.config_input_byte(3) = 4 ' V&I signal
        Else
            TX_CONFIG.config_input_byte(3) = 5 ' V&I signal
        End If
        TX_CONFIG.config_input_float(0) = SignalInLow.Value
        TX_CONFIG.config_input_float(1) = SignalInHigh.Value
        ' The input span is copied into slots 2 and 3 and into output floats 0 and 1, the same as
        ' in the default routines.
        TX_CONFIG.config_input_float(2) = TX_CONFIG.config_input_float(0)
        TX_CONFIG.config_input_float(3) = TX_CONFIG.config_input_float(1)
        TX_CONFIG.config_output_int(1) = DampingRise.Value
        TX_CONFIG.config_output_int(2) = DampingFall.Value
        ' Output int 3 and the PID floats 2 and 3 are set to 0 on every write, replacing any value
        ' read from the device.
        TX_CONFIG.config_output_int(3) = 0

        TX_CONFIG.config_output_floats(0) = TX_CONFIG.config_input_float(0)
        TX_CONFIG.config_output_floats(1) = TX_CONFIG.config_input_float(1)
        TX_CONFIG.config_output_floats(2) = 0 'PID gain
        TX_CONFIG.config_output_floats(3) = 0 'PID integral

        If RadButtOut1mA.Checked = True Then
            TX_CONFIG.config_output_int(0) = 0 'voltage current output
        ElseIf RadButtOut1Volts.Checked = True Then
            TX_CONFIG.config_output_int(0) = 1 'voltage current output
        Else
            TX_CONFIG.config_output_int(0) = 2 'voltage current output
        End If
        TX_CONFIG.config_output_floats(4) = SignalOutLow.Value  ' pwm low
        TX_CONFIG.config_output_floats(5) = SignalOutHigh.Value 'pwm high

        write_editor_into_TX_config = False
    End Function



    ''' <summary>
    ''' Runs get_VALNOTRA16xx_xml for this model, then refreshes the controls from TX_CONFIG.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.Click
        Me.Cursor = Cursors.WaitCursor
        get_VALNOTRA16xx_xml(True, VALNOTRA1600VI_MODEL)
        write_TX_config_to_editor()
        Me.Cursor = Cursors.Default
        Set_Update()
    End Sub

    ''' <summary>
    ''' Takes the same process reading and writes the same log row as the READPROCESS handler, but
    ''' without reloading the configuration. It turns off the polling timer Timer1, not Timerscan.
    ''' </summary>
    Private Sub Timerscan_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timerscan.Tick
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim FT_STATUS As FT_ERRORS
        On Error GoTo L0
        FT_STATUS = Command_READ_CHANNEL_PROCESS(dserial, MY_PROCESS_DATA, 1)
        If (FT_STATUS = FT_ERRORS.FT_OK) Then


            ' Uses the same ±55 range rule as the manual process read.
            If ((MY_PROCESS_DATA.PROCESS_DATA(5) > +55.0) Or (MY_PROCESS_DATA.PROCESS_DATA(5) < -55.0)) Then
                lblIn1Signal.Text = "Range"
                Data_1 = "Range"
                lblch1EleVal.Text = "Range"
                Data_2 = "Range"
            Else
                lblIn1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(5), "####0.000")
                Data_1 = Format(MY_PROCESS_DATA.PROCESS_DATA(5), "####0.000")
                lblch1EleVal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")
                Data_2 = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")
            End If

            lblOut1Signal.Text = Format((MY_PROCESS_DATA.PROCESS_DATA(4)), "####0.000")
            Data_3 = Format((MY_PROCESS_DATA.PROCESS_DATA(4)), "####0.000")
            lblCh1PerOut.Text = Format((MY_PROCESS_DATA.PROCESS_DATA(3)), "####0.00")
            Data_4 = Format((MY_PROCESS_DATA.PROCESS_DATA(3)), "####0.00")

            Data_5 = ""
            Data_6 = ""
            Data_7 = ""
            Call log(CStr(EventCount), Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, False, VALNOTRA1600VI_MODEL, Supplier_Name)
            EventCount += 1
        End If
        ' The polling timer restarts whether or not the reading succeeded.
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
L0:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Only shows the monitor panel with the RECORD label and the start button. Recording itself
    ''' starts from ButtonScreen, not here.
    ''' </summary>
    Private Sub ToolStripButtonScan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.Click
        txtTagNumber1.Focus()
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
