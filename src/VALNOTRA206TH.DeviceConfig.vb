' Configures a single-channel transmitter over a USB link and shows its live readings, using the
' shared TX_CONFIG record as the hub between the editor controls, the device, and XML working
' files. Timer1 keeps polling for one of two device serials and stores the one it finds in
' dserial, which every later device command uses. The read, write and process handlers stop Timer1
' while they talk to the device and start it again on each exit path. Writing has to go editor to
' TX_CONFIG to device, in that order. Device results are accepted only when config_output_int(1)
' holds model code 190. The process readers fill Data_1 to Data_8, and the recording paths pass
' those values to Logger with a running EventCount.
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Xml
Imports DotNetUpdater
Partial Public Class VALNOTRA206TH
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Builds a default configuration without a device. It loads a linearisation XML, fixes the
    ''' mode and units, sets default output slots and a -55 to 205 °C process range, then shows
    ''' TX_CONFIG in the editor. Because of On Error Resume Next, any failing step is skipped and
    ''' the rest still runs.
    ''' </summary>
    Public Sub DefaultToEditor()

        Dim widthdefault As String
        Dim mysf As New specialfolder

        On Error Resume Next
        widthdefault = Nothing


        Me.Cursor = Cursors.WaitCursor
        ' The path is built from the common application-data folder, the supplier name, a fixed
        ' folder chain and a fixed file name; a missing file does not stop the method.
        widthdefault = (mysf.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Extended_Lin\Thermistor_Lin\" & "YSI_10KB.xml")
        input_xml.get_input_xml(widthdefault)
        Mode = "RTD"
        input_units = "ohms"
        deg_F = 0

        ' These are read after the XML load, so they hold TX_CONFIG's input range at that point.
        ' The process readers use them to decide whether a raw input reading is shown or replaced
        ' with "Range".
        in_min = ((TX_CONFIG.config_input_float(0)))
        in_max = ((TX_CONFIG.config_input_float(1)))


        ' Slots 4 and 5 hold the 4 to 20 mA span, which write_editor_into_TX_config later forces
        ' back to the same values.
        TX_CONFIG.config_output_floats(0) = 0                       'out low
        TX_CONFIG.config_output_floats(1) = 100                     'out high
        TX_CONFIG.config_output_floats(2) = 21                      'errpro out
        TX_CONFIG.config_output_floats(3) = 0                       'damp
        TX_CONFIG.config_output_floats(4) = 4                       'low mA
        TX_CONFIG.config_output_floats(5) = 20                      'high mA
        TX_CONFIG.config_output_floats(6) = 0
        TX_CONFIG.config_output_floats(7) = 0

        ' Slot 1 is the model code that the read, write and process handlers test for. Slot 0 must
        ' be 0 for Timerscan and start_scan to show and log readings.
        TX_CONFIG.config_output_int(0) = 0
        TX_CONFIG.config_output_int(1) = 190                        'model
        TX_CONFIG.config_output_int(2) = 1
        TX_CONFIG.config_output_int(3) = 0                          'units C
        TX_CONFIG.units = "C"
        Me.Cursor = Cursors.Default




        ' Input slots 2 and 3 hold the process range in °C, and that range becomes the limits of
        ' both low/high pickers.
        TX_CONFIG.config_input_float(2) = -55
        TX_CONFIG.config_input_float(3) = 205

        min_process = TX_CONFIG.config_input_float(2)
        max_process = TX_CONFIG.config_input_float(3)

        ' For each picker, Minimum is set before Maximum, and the °F twin gets the same limits
        ' converted as C*1.8+32; for example -55 gives -67 and 205 gives 401.
        UpDownOutLow.Minimum = min_process
        updownlow_degF.Minimum = (min_process * 1.8) + 32
        UpDownOutLow.Maximum = max_process
        updownlow_degF.Maximum = (max_process * 1.8) + 32
        UpDownOutHigh.Minimum = min_process
        updownhigh_degF.Minimum = (min_process * 1.8) + 32
        UpDownOutHigh.Maximum = max_process
        updownhigh_degF.Maximum = (max_process * 1.8) + 32

        ' Clears any "RECORD" indicator left from an earlier monitoring session.
        lblMonitor.Visible = False
        lblMonitor.Text = ""
        lblMonitor.ForeColor = Color.Black
        ' The return value is ignored here; it is True when the loading flag blocked the copy or a
        ' control rejected a value.
        write_TX_config_to_editor()



        Set_Update()

    End Sub
    ''' <summary>
    ''' Slots 1 to 4 of PROCESS_1.processValue go to the input signal, process, percent output and
    ''' output signal labels, each with three decimals.
    ''' </summary>
    Private Sub ProcessToEditor()

        lblIn1Signal.Text = Format(PROCESS_1.processValue(1), "0.000")      'input  signal
        lblCh1Proces.Text = Format(PROCESS_1.processValue(2), "0.000")      'input process
        lblCh1PerOut.Text = Format(PROCESS_1.processValue(3), "0.000")      'percentage ouput signal
        lblOut1Signal.Text = Format(PROCESS_1.processValue(4), "0.000")      'output signal

    End Sub
    ''' <summary>
    ''' Presence poll. It checks for "USBCON" first and then "USBCON_KOS", and stores the match in
    ''' dserial. "SYNC DEVICE" appears only when connection changes from False to True, so a device
    ''' that stays attached does not re-prompt. Timer1 is off while the tick runs so a slow query
    ''' cannot overlap the next tick.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        Dim DeviceAvail As Boolean
        Timer1.Enabled = False
        DeviceAvail = (USB_FTDI.IsDeviceConnected("USBCON") = FT_ERRORS.FT_OK)
        If DeviceAvail = True Then

            dserial = "USBCON"
            ToolStripButtonWrite.Enabled = True
            ToolStripButtonWrite.Visible = True
            ToolStripButtonRead.Enabled = True
            ToolStripButtonRead.Visible = True
            READPROCESS.Enabled = True
            READPROCESS.Visible = True
            ToolStripButtonScan.Visible = True
            ToolStripButtonScan.Enabled = True
            If connection = False Then
                Warning.Text = ("SYNC DEVICE")
                Warning.Visible = True
                connection = True
            End If
            Panel3.Visible = True
            ' This pause blocks the UI thread for 200 ms on every tick while a device is present.
            Threading.Thread.Sleep(200)
            ToolStripSeparator1.Visible = True
            ToolStripSeparator2.Visible = True

        Else
            DeviceAvail = (USB_FTDI.IsDeviceConnected("USBCON_KOS") = FT_ERRORS.FT_OK)
            If DeviceAvail = True Then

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
                    Warning.Text = ("SYNC DEVICE")
                    Warning.Visible = True
                    connection = True
                End If
                Panel3.Visible = True
                Threading.Thread.Sleep(200)
                ToolStripSeparator1.Visible = True
                ToolStripSeparator2.Visible = True

            Else
                ' With no device found, dserial becomes "NO_DEVICE" and the port is closed. Read
                ' and Write stay visible but disabled, while the process, scan and panel controls
                ' are hidden.
                dserial = "NO_DEVICE"
                connection = False
                Warning.Visible = True
                Warning.Text = ("NO CONFIGURATOR")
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

        End If


        ' Reached on every path through the method, so polling always resumes.
        Timer1.Enabled = True

    End Sub

    ''' <summary>
    ''' Reads the device configuration into TX_CONFIG and shows it only if its model slot is 190.
    ''' read_device_into_TX_CONFIG returns True on failure, and False equals 0 in the test below.
    ''' When the read fails, the If block is skipped and control runs on into the ujy block, just as
    ''' after a runtime error.
    ''' </summary>
    Private Sub ToolStripButtonRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.Click
        Dim Message As Boolean
        Dim DeviceCfgConnected As Boolean


        txtTagNumber1.Focus()
        Timer1.Enabled = False
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo ujy
        clear_process_data()
        Message = read_device_into_TX_CONFIG()


        If Message = 0 Then
            ' A configuration from another model is kept out of the editor, although TX_CONFIG
            ' already holds what the device sent.
            If TX_CONFIG.config_output_int(1) = 190 Then
                DeviceCfgConnected = write_TX_config_to_editor()
                ' Hidden after the editor copy because setting the tag text inside
                ' write_TX_config_to_editor fires txtTagNumber1_TextChanged, which shows Warning.
                Warning.Visible = False
            Else
                MessageBox.Show("Incorrect device connected - please check label for correct model type")
                Warning.Visible = True

            End If
            Me.Cursor = Cursors.Default
            Timer1.Enabled = True

            clr_update()


            Exit Sub
        End If
ujy:    MsgBox("error reading data")
        Timer1.Enabled = True

        Me.Cursor = Cursors.Default
        Set_Update()
        Warning.Visible = True
    End Sub

    ''' <summary>
    ''' Checks the attached model with the expected code 190 before anything is sent. It then copies
    ''' the editor into TX_CONFIG and sends TX_CONFIG to the device; each step returns True on
    ''' failure and jumps to jhs.
    ''' </summary>
    Private Sub ToolStripButtonWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.Click
        Dim Message As Boolean
        Dim Outputs As Integer
        Dim FT_Status As FT_ERRORS
        txtTagNumber1.Focus()
        Timer1.Enabled = False
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor

        On Error GoTo jhs
        clear_process_data()

        FT_Status = Command_READ_TTx200_MODEL(dserial, 190, Outputs)
        If FT_Status = FT_ERRORS.FT_OK Then       'check device attached
            ' write_editor_into_TX_config returns False on every shown path; a runtime error
            ' inside it is caught by this method's jhs handler.
            Message = write_editor_into_TX_config
            If Message Then GoTo jhs
            ' On failure, write_TX_config_to_device has already shown its own message and closed
            ' the port before jhs adds another.
            Message = write_TX_config_to_device()
            If Message Then GoTo jhs
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            clr_update()
            Warning.Visible = False
            MessageBox.Show("Configuration Successfully Sent To Device")
        Else
            MessageBox.Show("Incorrect model connected, Write abandoned")
            Me.Cursor = Cursors.Default
            Timer1.Enabled = True
            Set_Update()


            Me.Cursor = Cursors.Default
            Warning.Visible = True

            Exit Sub
        End If

        Exit Sub
jhs:    MsgBox("error loading data")
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Set_Update()
        Me.Cursor = Cursors.Default
        Warning.Visible = True
    End Sub

    ''' <summary>
    ''' Takes one process reading. If the model slot is 190, the output mA and percent are always
    ''' shown. The input labels are filled only when in_max is above in_min; they show "Range" if
    ''' raw input PROCESS_DATA(1) falls outside in_min..in_max. For example, with a range of 100 to
    ''' 200 a reading of 250 shows "Range".
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.Click
        Dim f As FT_ERRORS


        Timer1.Enabled = False

        Me.Cursor = Cursors.WaitCursor

        On Error GoTo jhs

        f = Command_READ_TTx200_PROCESS(dserial, MY_PROCESS_DATA)

        If f <> FT_ERRORS.FT_OK Then
            GoTo jhs
        Else
            If TX_CONFIG.config_output_int(1) = 190 Then
                ' When in_max is not above in_min, the input labels keep their previous text.
                If in_max > in_min Then
                    If ((MY_PROCESS_DATA.PROCESS_DATA(1) > in_max) Or (MY_PROCESS_DATA.PROCESS_DATA(1) < in_min)) Then
                        lblIn1Signal.Text = "Range"
                        lblCh1Proces.Text = "Range"
                        Data_1 = "Range"
                    Else
                        lblIn1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000 Ω")      'input  signal
                        lblCh1Proces.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0 °C")      'input process
                        ' For example, 25.0 °C gives 25*1.8+32 = 77.0 °F.
                        lblCh1Process_degF.Text = Format((MY_PROCESS_DATA.PROCESS_DATA(2) * 1.8) + 32, "####0.0 °F")      'input process
                        Data_1 = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0")
                    End If
                End If
                lblOut1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000 mA")      'input  signal
                Data_2 = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000")
                lblCh1PerOut.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")      'input  signal
                Data_3 = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")
                Data_5 = ""
                Data_6 = ""
                Data_7 = ""
                Data_8 = ""
            Else

            End If
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

' A failed read leaves every label at its last value and shows no message.
jhs:

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Uses an inverted result: True means failure and False means success. It asks the device at
    ''' dserial for its configuration with TX_CONFIG as the target, and it closes the port on both
    ''' failure paths.
    ''' </summary>
    Private Function read_device_into_TX_CONFIG() As Boolean
        Dim f As FT_ERRORS
        On Error GoTo jhs


        f = USB_LOOP.Command_READ_TTx200_CONFIG(dserial, TX_CONFIG)

        If f <> FT_ERRORS.FT_OK Then

            On Error GoTo jhs
            MsgBox("Error reading Config", MsgBoxStyle.Exclamation)
            read_device_into_TX_CONFIG = True         'device read failure
            Close_Port()
            Exit Function
        End If
        read_device_into_TX_CONFIG = False            'no error

        Exit Function
jhs:
        MessageBox.Show("Error  reading device")
        Close_Port()
        read_device_into_TX_CONFIG = True
    End Function


    ''' <summary>
    ''' Follows the same convention, with True meaning failure. It sends TX_CONFIG to the device at
    ''' dserial and closes the port on either failure path, but not on success.
    ''' </summary>
    Private Function write_TX_config_to_device() As Boolean
        Dim T As FT_ERRORS

        'WRITE TX_CONFIG TO DEVICE
        On Error GoTo jhs

        T = Command_SET_TTx200_CONFIG(dserial, TX_CONFIG)

        If T <> FT_ERRORS.FT_OK Then
            On Error GoTo jhs
            MsgBox("Error writing config", MsgBoxStyle.Exclamation)
            write_TX_config_to_device = True         'device write failure
            Close_Port()
            Exit Function
        End If
        write_TX_config_to_device = False            'no error

        Exit Function
jhs:
        MsgBox("Error writing config", MsgBoxStyle.Exclamation)
        write_TX_config_to_device = True

        Close_Port()
        Exit Function


    End Function
    ''' <summary>
    ''' Copies TX_CONFIG into the editor unless loading is set; in that case it only closes the port
    ''' and returns True. Input byte 3 chooses the units: 0 gives ohms and any other value gives %.
    ''' It returns False on success, and True after showing a message if any control rejects a
    ''' value.
    ''' </summary>
    Private Function write_TX_config_to_editor() As Boolean       'transmitter config 


        On Error GoTo thy
        Set_Update()

        If Not loading Then
            Set_Update()

            Mode = "RTD"

            LBLtITLE.Text = TX_CONFIG.title

            If TX_CONFIG.config_input_byte(3) = 0 Then

                input_units = "ohms"
            Else
                input_units = "%"
            End If

 
            min_process = TX_CONFIG.config_input_float(2)
            max_process = TX_CONFIG.config_input_float(3)

            ' Limits must be set before the values below, because assigning a NumericUpDown Value
            ' outside Minimum..Maximum throws ArgumentOutOfRangeException.
            UpDownOutLow.Minimum = min_process
            UpDownOutLow.Maximum = max_process
            UpDownOutHigh.Minimum = min_process
            UpDownOutHigh.Maximum = max_process
            in_min = TX_CONFIG.config_input_float(0)
            in_max = TX_CONFIG.config_input_float(1)

            txtSignalRangeLow.Text = Format(min_process, "###0.0")
            txtSignalRangeHigh.Text = Format(max_process, "###0.0")
            Labelerrorout.Visible = True
            ErrorOutSignal.Visible = True
            txtTagNumber1.Text = TX_CONFIG.tag_number
            ' The error output is clamped into the control's own range, so this assignment cannot
            ' throw. A stored value above Maximum becomes Maximum, and one below Minimum becomes
            ' Minimum.
            If TX_CONFIG.config_output_floats(2) > ErrorOutSignal.Maximum Then
                ErrorOutSignal.Value = ErrorOutSignal.Maximum
            Else

                If TX_CONFIG.config_output_floats(2) < ErrorOutSignal.Minimum Then
                    ErrorOutSignal.Value = ErrorOutSignal.Minimum
                Else
                    ErrorOutSignal.Value = TX_CONFIG.config_output_floats(2)
                End If

            End If
            ' These values are not clamped. A stored low or high outside min_process..max_process
            ' throws and lands at thy, leaving the remaining fields unset.
            UpDownOutLow.Value = TX_CONFIG.config_output_floats(0)
            UpDownOutHigh.Value = TX_CONFIG.config_output_floats(1)
            SensorOffset.Value = TX_CONFIG.config_output_floats(7)
            Close_Port()

        Else
            Close_Port()
            Return (True)

        End If

        ' 0 converts to False, which means success.
        Return (0)
thy:

        MessageBox.Show("Error  reading config")
        Close_Port()

        Return (True)

    End Function
    ''' <summary>
    ''' Copies the editor into TX_CONFIG. It forces the units slot to 0, the model slot to 190 and
    ''' the mA span to 4 and 20, and takes the tag, error output and sensor offset from their
    ''' controls. It then re-applies the process limits to all four pickers. It returns False on
    ''' every path.
    ''' </summary>
    Public Function write_editor_into_TX_config() As Boolean

        TX_CONFIG.tag_number = CleanString(txtTagNumber1.Text)
        TX_CONFIG.config_output_int(3) = 0
        TX_CONFIG.config_output_int(1) = 190
        If deg_F Then
            ' When deg_F is set, the pickers are read as °F and stored as °C; 0.55555556
            ' approximates 5/9. For example, (212-32)*0.55555556 gives 100.0000008.
            TX_CONFIG.config_output_floats(0) = ((UpDownOutLow.Value - 32.0) * 0.55555556)          ' low C 
            TX_CONFIG.config_output_floats(1) = ((UpDownOutHigh.Value - 32.0) * 0.55555556)          ' high C 
        Else
            TX_CONFIG.config_output_floats(0) = UpDownOutLow.Value        'default low
            TX_CONFIG.config_output_floats(1) = UpDownOutHigh.Value        'default high
        End If

        TX_CONFIG.config_output_floats(2) = ErrorOutSignal.Value
        TX_CONFIG.config_output_floats(4) = 4

        TX_CONFIG.config_output_floats(5) = 20             ' hi mA
        TX_CONFIG.config_output_floats(7) = SensorOffset.Value
        min_process = TX_CONFIG.config_input_float(2)
        max_process = TX_CONFIG.config_input_float(3)

        min_process = TX_CONFIG.config_input_float(2)
        max_process = TX_CONFIG.config_input_float(3)

        ' The limits are reapplied only after the values are captured, so TX_CONFIG already holds
        ' the user's figures. A picker whose Value falls outside the new limits is pulled back
        ' inside by the control.
        UpDownOutLow.Minimum = min_process
        updownlow_degF.Minimum = (min_process * 1.8) + 32
        UpDownOutLow.Maximum = max_process
        updownlow_degF.Maximum = (max_process * 1.8) + 32
        UpDownOutHigh.Minimum = min_process
        updownhigh_degF.Minimum = (min_process * 1.8) + 32
        UpDownOutHigh.Maximum = max_process
        updownhigh_degF.Maximum = (max_process * 1.8) + 32
        Return (False)

    End Function
    ''' <summary>
    ''' Replaces TX_CONFIG with the working XML for SELECTED_MODEL and shows it, with Timer1 paused
    ''' so polling does not interleave.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.Click


        txtTagNumber1.Focus()

        Timer1.Enabled = False
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor
        XML_file_Handler.get_VALNOTRA16xx_xml(True, SELECTED_MODEL)

        write_TX_config_to_editor()

        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Set_Update()

    End Sub

    ''' <summary>
    ''' Recording tick. Each tick reads process data, shows it as READPROCESS does, and adds one
    ''' Logger row numbered by EventCount before incrementing it. Display and logging also require
    ''' config_output_int(0) to be 0. A failed read turns Timerscan off, which ends recording until
    ''' start_scan turns it on again.
    ''' </summary>
    Private Sub Timerscan_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timerscan.Tick
        Dim FT_Status As FT_ERRORS
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        On Error GoTo jhs

        FT_Status = Command_READ_TTx200_PROCESS(dserial, MY_PROCESS_DATA)

        If FT_Status <> FT_ERRORS.FT_OK Then
            GoTo jhs
        Else
            If TX_CONFIG.config_output_int(1) = 190 And TX_CONFIG.config_output_int(0) = 0 Then
                If in_max > in_min Then
                    If ((MY_PROCESS_DATA.PROCESS_DATA(1) > in_max) Or (MY_PROCESS_DATA.PROCESS_DATA(1) < in_min)) Then
                        lblIn1Signal.Text = "Range"
                        Data_1 = "Range"
                        lblCh1Proces.Text = "Range"
                    Else
                        lblIn1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000 Ω")      'input  signal
                        lblCh1Proces.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0 °C")      'input process
                        lblCh1Process_degF.Text = Format((MY_PROCESS_DATA.PROCESS_DATA(2) * 1.8) + 32, "####0.0 °F")      'input process
                        Data_1 = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0")
                    End If
                Else
                    If ((MY_PROCESS_DATA.PROCESS_DATA(1) < in_min) Or (MY_PROCESS_DATA.PROCESS_DATA(1) > in_max)) Then
                        lblIn1Signal.Text = "Range"
                        Data_1 = "Range"
                        lblCh1Proces.Text = "Range"
                    Else
                        lblIn1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000 Ω")      'input  signal
                        lblCh1Proces.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0 °C")      'input process
                        lblCh1Process_degF.Text = Format((MY_PROCESS_DATA.PROCESS_DATA(2) * 1.8) + 32, "####0.0 °F")      'input process
                        Data_1 = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0")


                    End If

                End If
                lblOut1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000 mA")      'input  signal
                Data_2 = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000")
                lblCh1PerOut.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")      'input  signal
                Data_3 = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")
                Data_4 = ""
                Data_5 = ""
                Data_6 = ""
                Data_7 = ""
                Data_8 = ""
                ' start_scan makes the same call with column titles and True; this call passes the
                ' readings and False.
                Logger.log(EventCount, Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, False, SELECTED_MODEL, Supplier_Name)
                EventCount = EventCount + 1

            End If

            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

jhs:

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Timerscan.Enabled = False

    End Sub


    ''' <summary>
    ''' Only changes what is visible: it shows the monitor panel with a black "RECORD" label and
    ''' swaps ButtonHalt for ButtonScreen. No device read starts here.
    ''' </summary>
    Private Sub ToolStripButtonScan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.Click
        PanelMonitor.Visible = True

        lblMonitor.Visible = True
        lblMonitor.Text = "RECORD"
        lblMonitor.ForeColor = Color.Black

        ButtonHalt.Visible = False
        ButtonScreen.Visible = True
        ButtonScreen.BackColor = Color.LightGray
    End Sub

    ''' <summary>
    ''' Starts a recording. It writes the column-title row, refreshes TX_CONFIG through the Read
    ''' handler, then takes and logs the first reading. On success it turns Timerscan on so later
    ''' rows come from Timerscan_Tick.
    ''' </summary>
    Private Sub start_scan()
        Dim FT_Status As FT_ERRORS
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        On Error GoTo jhs
        Logger.log("Event", "Temperature.", "mAOutput", "% Output", "", "", "", "", "", "", "", True, SELECTED_MODEL, Supplier_Name)

        ToolStripButtonScan.ForeColor = Color.Green
        ' The Read handler ignores its arguments. It loads the device's configuration so the model
        ' check below uses it, and it turns Timer1 back on and restores the cursor itself.
        ToolStripButtonRead_Click(1, Nothing)
        FT_Status = Command_READ_TTx200_PROCESS(dserial, MY_PROCESS_DATA)

        If FT_Status <> FT_ERRORS.FT_OK Then
            GoTo jhs
        Else
            If TX_CONFIG.config_output_int(1) = 190 And TX_CONFIG.config_output_int(0) = 0 Then
                If in_max > in_min Then
                    If ((MY_PROCESS_DATA.PROCESS_DATA(1) > in_max) Or (MY_PROCESS_DATA.PROCESS_DATA(1) < in_min)) Then
                        lblIn1Signal.Text = "Range"
                        Data_1 = "Range"
                        lblCh1Proces.Text = "Range"
                    Else
                        lblIn1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000 Ω")      'input  signal
                        lblCh1Proces.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0 °C")      'input process
                        lblCh1Process_degF.Text = Format((MY_PROCESS_DATA.PROCESS_DATA(2) * 1.8) + 32, "####0.0 °F")      'input process
                        Data_1 = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0")
                    End If
                Else
                    If ((MY_PROCESS_DATA.PROCESS_DATA(1) < in_min) Or (MY_PROCESS_DATA.PROCESS_DATA(1) > in_max)) Then
                        lblIn1Signal.Text = "Range"
                        lblCh1Proces.Text = "Range"
                        Data_1 = "Range"
                    Else
                        lblIn1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000 Ω")      'input  signal
                        lblCh1Proces.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0 °C")      'input process
                        lblCh1Process_degF.Text = Format((MY_PROCESS_DATA.PROCESS_DATA(2) * 1.8) + 32, "####0.0 °F")      'input process
                        Data_1 = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0")


                    End If

                End If
                lblOut1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000 mA")      'input  signal
                Data_2 = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000")
                lblCh1PerOut.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")      'input  signal
                Data_3 = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")
                Data_4 = ""
                Data_5 = ""
                Data_6 = ""
                Data_7 = ""
                Data_8 = ""
                Logger.log(EventCount, Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, False, SELECTED_MODEL, Supplier_Name)
                EventCount = EventCount + 1

            End If

            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            ' Recording continues only after a successful first reading; the failure path below
            ' turns Timerscan off.
            Timerscan.Enabled = True
            Exit Sub
        End If

jhs:

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Timerscan.Enabled = False

    End Sub
    ''' <summary>
    ''' Passes the key's character code to TrapKey; a True result marks the key as handled, so the
    ''' control ignores it.
    ''' </summary>
    Private Sub txtOut1ProcessHigh_KeyPress1(ByVal sender As Object, ByVal e As Windows.Forms.KeyPressEventArgs)
        e.Handled = XML_file_Handler.TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub txtOut1ProcessLow_KeyPress1(ByVal sender As Object, ByVal e As Windows.Forms.KeyPressEventArgs)
        e.Handled = XML_file_Handler.TrapKey(Asc(e.KeyChar))
    End Sub
    ''' <summary>
    ''' Every edit writes the cleaned tag into TX_CONFIG at once and shows Warning, marking the
    ''' editor as differing from the device.
    ''' </summary>
    Private Sub txtTagNumber1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTagNumber1.TextChanged
        TX_CONFIG.tag_number = CleanString(txtTagNumber1.Text)
        Set_Update()
        Warning.Visible = True

    End Sub


    Private Sub txtOut1ProcessLow_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = XML_file_Handler.TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub txtOut1ProcessHigh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = XML_file_Handler.TrapKey(Asc(e.KeyChar))
    End Sub

    ''' <summary>
    ''' Captures the editor into TX_CONFIG, then saves it as the working XML for SELECTED_MODEL. The
    ''' Load button is turned red.
    ''' </summary>
    Private Sub ToolStripButton1WorkingSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.Click
        ToolStripButton1WorkingLoad.ForeColor = Color.Red

        txtTagNumber1.Focus()
        Timer1.Enabled = False
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor
        txtTagNumber1.Focus()
        write_editor_into_TX_config()

        XML_file_Handler.Save_VALNOTRA16xx_Xml(True, SELECTED_MODEL)

        Me.Cursor = Cursors.Default
        Timer1.Enabled = True

    End Sub


    ''' <summary>
    ''' Entering the low picker copies the editor into TX_CONFIG, which also resets the range limits
    ''' on all four pickers.
    ''' </summary>
    Private Sub UpDownOutLow_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpDownOutLow.GotFocus

        write_editor_into_TX_config()


    End Sub

    ''' <summary>
    ''' Sets the output low point from the live process value. It first runs the READPROCESS handler
    ''' to refresh the labels, then reads again, and copies PROCESS_DATA(2) into UpDownOutLow only
    ''' when it lies strictly inside the picker's limits. With limits of -55 to 205, a reading of
    ''' 20.3 becomes the low value, while exactly 205 is rejected.
    ''' </summary>
    Private Sub cmdCal4mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCal4mA.Click
        Dim f As FT_ERRORS
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo jhs

        ToolStripButton1_Click(1, Nothing)
        f = Command_READ_TTx200_PROCESS(dserial, MY_PROCESS_DATA)

        If f <> FT_ERRORS.FT_OK Then
            GoTo jhs
        Else

            If MY_PROCESS_DATA.PROCESS_DATA(2) < UpDownOutLow.Maximum And MY_PROCESS_DATA.PROCESS_DATA(2) > UpDownOutLow.Minimum Then
                UpDownOutLow.Value = MY_PROCESS_DATA.PROCESS_DATA(2)
            Else
                MessageBox.Show("value outside process range!")
            End If


            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            ' Shown because the low point has changed in the editor but has not been sent to the
            ' device.
            Warning.Visible = True

            Exit Sub
        End If

jhs:


        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Warning.Visible = True
    End Sub
End Class
