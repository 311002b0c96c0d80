''' <summary>
''' Edits, loads, saves and transfers the configuration of a thermocouple device, kept in the shared
''' TX_CONFIG structure. Files, fixed defaults and device reads fill TX_CONFIG, and
''' write_TX_config_to_editor copies it into the controls. write_editor_into_TX_config copies the
''' controls back, storing process limits in °C, before a device write or a file save. Timer1 polls
''' the USB link on each tick and enables the device buttons only while the link is present;
''' Timerscan repeats process readings once start_scan succeeds. Set_Update and clr_update hide and
''' show the live calibration buttons to mark edits not yet sent, and the loading flag stops the
''' editor from being refilled.
''' </summary>
Public Class HTR_TC_PROBE

    ''' <summary>
    ''' Set when Timer1_Tick first finds the link and cleared when the link is lost, so the SYNC
    ''' DEVICE prompt is written once per connection rather than on every tick.
    ''' </summary>
    Dim connection As Boolean
    Dim preview As Boolean
    Dim edit As Boolean
    Dim offset As Boolean
    Dim edit_sensor As Boolean
    Private my_filename As String
    Dim filename As String
    Dim logTimer As Int32
    Dim logRate As Int32
    Dim my_time As String
    Dim my_date As String
    Dim Lin_Type As Byte
    Public PresentTab As Byte
    Public setup As Boolean
    Public max_segments As Byte
    Public max_poly_coefficients As Byte
    Public max_X_Y_coefficients As Byte

    ''' <summary>
    ''' Both timers are stopped before the port is closed, so no poll or scan tick runs against the
    ''' closed port afterwards.
    ''' </summary>
    Private Sub TTC_HTC_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Timer1.Enabled = False
        Timerscan.Enabled = False
        Close_Port()
    End Sub


    ''' <summary>
    ''' Form to show again when this one hides on close; it is cleared after that, so it is shown
    ''' only once.
    ''' </summary>
    Private CallingForm As Object

    Private mlabel() As Label

    Private Sub TTC_HTC_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A user close is always cancelled. The form is hidden and kept, the calling form (if any) is
        ' shown again, and the reference is dropped.
        If e.CloseReason = CloseReason.UserClosing Then e.Cancel = True
        ' The teardown from FormClosed is repeated here because a cancelled user close never
        ' raises FormClosed, so this is the only place it runs in that case.
        Timerscan.Enabled = False
        Timer1.Enabled = False
        Close_Port()
        Me.Hide()
        If Not IsNothing(CallingForm) Then CallingForm.Show()
        CallingForm = Nothing

    End Sub

    Private Sub TTC_HTC_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed


    End Sub
    Private ConnectedTodevice As Boolean

    ''' <summary>
    ''' Sets tool tips, puts the toolbar into its disconnected state and starts Timer1; the first
    ''' tick then decides whether the device buttons become usable.
    ''' </summary>
    Private Sub TTC_HTC_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = TTC200_MODEL & " " & TTC200
        Dim tip As New ToolTip() 'USED TO SET TIPS'
        tip.ShowAlways = True

        tip.SetToolTip(cboTC, " Select thermocouple sensor type  ")

        Warning.Visible = True
        tip.SetToolTip(txtSignalRangeLow, " Low scale ")
        tip.SetToolTip(txtSignalRangeHigh, "high scale ")
        tip.SetToolTip(filter, "Set filter Time Constant in seconds")
        tip.SetToolTip(SensorOffset, "Select sensor offset - max range ± 10.0 deg")
        tip.SetToolTip(txtTagNumber1, "Enter tag Number (up to 20 characters)")
        tip.SetToolTip(DegC, "Select °C units")
        tip.SetToolTip(DegF, "Select °F units")


        tip.SetToolTip(UpDownOutLow, "Select or enter the low scale process output value")
        tip.SetToolTip(UpDownOutHigh, "Select or enter the high scale process output value")
        tip.SetToolTip(cmdCal4mA, "Configure Low scale process output against live input signal")
        tip.SetToolTip(cmdCal20mA, "Configure high scale process output against live input signal")

        tip.SetToolTip(upDownOut1Low, "Select or enter low scale output signal")
        tip.SetToolTip(UpDownOut1High, "Select or enter high scale output signal")
        tip.SetToolTip(ErrorOutSignal, "Select or enter Error output signal")


        ' write_TX_config_to_editor fills nothing while loading is True, so the flag is cleared
        ' before DefaultToEditor, which needs the editor filled.
        loading = True
        Me.Cursor = Cursors.Default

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
        cboTC.Visible = False
        PanelTempUnits.Visible = True
        ' Checking DegC raises DegC_CheckedChanged; with deg_F still 0 no value is converted, and
        ' the handler only sets deg_F to 0 and shows Warning.
        DegC.Checked = True

        loading = False
        DefaultToEditor()

    End Sub

    ''' <summary>
    ''' Loads Type_K_C.xml from the common application data folder into TX_CONFIG through
    ''' get_input_xml, overwrites the output part with fixed defaults and fills the editor from the
    ''' result.
    ''' </summary>
    Public Sub DefaultToEditor()
        Dim filename As String
        Dim sfolder As New specialfolder
        ' With Resume Next any failing step, such as an unreadable file, is skipped, and the next
        ' step runs on whatever TX_CONFIG already holds.
        On Error Resume Next
        filename = vbNullString
        Me.Cursor = Cursors.WaitCursor
        filename = sfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_K_C.xml"
        get_input_xml(filename)
        Mode = "TC"
        input_units = "mV"
        deg_F = 0
        ' in_min and in_max bound the raw input; the process readers show Range when a reading
        ' falls outside them.
        in_min = TX_CONFIG.config_input_float(0)
        in_max = TX_CONFIG.config_input_float(1)
        ' In write_TX_config_to_editor, slot 2 feeds ErrorOutSignal and slot 3 feeds SensorOffset,
        ' while slots 0 and 1 become the process low and high.
        TX_CONFIG.config_output_floats(0) = 0 'minimum process value '''OUTPUT LOW'
        TX_CONFIG.config_output_floats(1) = 1000 'maximum process value'OUTPUT HIGH 
        TX_CONFIG.config_output_floats(2) = 20.5
        TX_CONFIG.config_output_floats(3) = 0 ' SENSOR OFFSET
        TX_CONFIG.config_output_floats(4) = 4 ' OUTPUT LOW
        TX_CONFIG.config_output_floats(5) = 20 ' OUTPUT HIGH
        TX_CONFIG.config_output_floats(6) = 0
        TX_CONFIG.config_output_floats(7) = 0

        ' Slots 0 and 1 hold the pair 0 and 24 that the read and process handlers test before
        ' accepting a device; slot 2 is the filter, where 1 stands for a filter of 0.
        TX_CONFIG.config_output_int(0) = 0
        TX_CONFIG.config_output_int(1) = 24
        TX_CONFIG.config_output_int(2) = 1
        TX_CONFIG.config_output_int(3) = 0

        TX_CONFIG.units = "PV"
        Me.Cursor = Cursors.Default
        cboTC.Visible = False
        ' These limits hold only until write_TX_config_to_editor below replaces them from
        ' config_input_float(2) and (3).
        min_process = -105
        max_process = 205
        UpDownOutLow.Minimum = min_process
        UpDownOutLow.Maximum = max_process
        UpDownOutHigh.Minimum = min_process
        UpDownOutHigh.Maximum = max_process

        ' The returned flag is not checked here; a failure already shows its own message inside
        ' write_TX_config_to_editor.
        write_TX_config_to_editor()
    End Sub

    Private in_min As Decimal
    Private in_max As Decimal
    Private input_units As String

    Private Mode As String 'MODES = RTD TC or DC
    Private min_process As Decimal
    Private max_process As Decimal
    ''' <summary>
    ''' Holds 1 while the editor shows °F and 0 for °C. Every load and read sets it to 0 before
    ''' filling the editor, since write_TX_config_to_editor assigns stored process values without
    ''' conversion.
    ''' </summary>
    Private deg_F As Byte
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
    ''' Keeps the low output at least 1 below the current high each time this control gets focus; a
    ''' high of 20 gives a low maximum of 19.
    ''' </summary>
    Private Sub upDownOut1Low_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles upDownOut1Low.GotFocus
        upDownOut1Low.Maximum = (UpDownOut1High.Value - 1)
    End Sub

    ''' <summary>
    ''' The mirror rule, also set on focus: a low of 4 gives a high minimum of 5.
    ''' </summary>
    Private Sub UpDownOut1High_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpDownOut1High.GotFocus
        UpDownOut1High.Minimum = upDownOut1Low.Value + 1
    End Sub

    ''' <summary>
    ''' Shows slots 1 to 4 of PROCESS_1.processValue with three decimals, in the same slot order the
    ''' readers below use for MY_PROCESS_DATA.
    ''' </summary>
    Private Sub ProcessToEditor()


        lblIn1Signal.Text = Format(PROCESS_1.processValue(1), "0.000")


        lblCh1Proces.Text = Format(PROCESS_1.processValue(2), "0.000")

        lblCh1PerOut.Text = Format(PROCESS_1.processValue(3), "0.000")

        lblOut1Signal.Text = Format(PROCESS_1.processValue(4), "0.000")


    End Sub

    ''' <summary>
    ''' Disabling Timer1 during the check and enabling it at the end restarts its interval, so the
    ''' next poll is timed from the end of this one, including the 200 ms pause.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As EventArgs) Handles Timer1.Tick
        Dim connect_return As Byte
        Timer1.Enabled = False

        ' The link is looked up by the fixed name USBCON, and FT_OK means it is present.
        connect_return = IsDeviceConnected("USBCON")
        If connect_return = FT_ERRORS.FT_OK Then 'if connected 
            ' dserial names the device for every Command_ call in this form; NO_DEVICE is stored
            ' when the link is gone.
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

            ' This pause blocks the UI thread, so the form does not respond for 200 ms on every
            ' tick that finds the link.
            Threading.Thread.Sleep(200)
            ToolStripSeparator1.Visible = True
            ToolStripSeparator2.Visible = True
            If connection = 0 Then
                Warning.Text = "SYNC DEVICE"
                Warning.Visible = True

                connection = 1
            End If

        Else
            dserial = "NO_DEVICE"
            connection = 0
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
            ' The port is closed on every tick without a link, not only on the tick that loses it.
            Close_Port()

        End If
        Timer1.Enabled = True
    End Sub
    ''' <summary>
    ''' Reads the device configuration into TX_CONFIG and shows it. The device is accepted only when
    ''' output slots 0 and 1 hold 0 and 24; otherwise the editor keeps its current contents.
    ''' </summary>
    Private Sub ToolStripButtonRead_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles ToolStripButtonRead.Click
        Dim editor_error As Boolean
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo ERROR_HANDLER
        ' Old readings are cleared and the units forced to °C first, so the °C values from the
        ' device fill the editor without conversion. Checking DegC also converts an editor in °F
        ' back before deg_F is reset.
        clear_process_data()
        DegC.Checked = True
        deg_F = 0
        ' read_device_into_TX_CONFIG returns True from its error handler or on a non-OK reply,
        ' which shows its own message and closes the port.
        If read_device_into_TX_CONFIG() = True Then GoTo ERROR_HANDLER

        If TX_CONFIG.config_output_int(1) = 24 And TX_CONFIG.config_output_int(0) = 0 Then
            ' An input byte 3 other than 2 means the device is not set for process use. Default
            ' settings then fill the editor and are written straight to the device, and the editor
            ' is refilled from TX_CONFIG below.
            If TX_CONFIG.config_input_byte(3) <> 2 Then
                MessageBox.Show("Device connected is not configured for process use - default process setting will now be downloaded to device")

                Me.Refresh()
                DefaultToEditor()
                ToolStripButtonWrite_Click(ToolStripButtonWrite, EventArgs.Empty)
            End If
            ' True comes back when loading is set or a control rejects a stored value.
            editor_error = write_TX_config_to_editor()
            Warning.Visible = False
            If editor_error = True Then GoTo ERROR_HANDLER
        Else
            MessageBox.Show("Incorrect device connected - please check label for correct model type")
            Warning.Visible = True
        End If
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        ' The editor now matches the device, so the live calibration buttons are shown again.
        clr_update()
        Exit Sub

' Reached on any runtime error or a failed read or fill. Timer1 restarts and the calibration
' buttons return, but Warning stays visible because the editor may not match the device.
ERROR_HANDLER:
        MsgBox("error reading data")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        clr_update()


        Warning.Visible = True
    End Sub

    ''' <summary>
    ''' Writes the editor to the device after a model check: Command_READ_TTx200_MODEL with 24 and 0
    ''' must return FT_OK, the same pair the read handler tests.
    ''' </summary>
    Private Sub ToolStripButtonWrite_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles ToolStripButtonWrite.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' Moving focus to the tag box makes a control still being edited commit its typed value
        ' before the editor is copied into TX_CONFIG.
        txtTagNumber1.Focus()

        On Error GoTo ERROR_HANDLER
        clear_process_data()
        Dim query_error As FT_ERRORS
        query_error = Command_READ_TTx200_MODEL(dserial, 24, 0)

        If query_error = FT_ERRORS.FT_OK Then

            ' write_editor_into_TX_config always returns False in this class.
            ' write_TX_config_to_device returns True from its error handler or on a non-OK reply.
            If write_editor_into_TX_config() = True Then GoTo ERROR_HANDLER

            If write_TX_config_to_device() = True Then GoTo ERROR_HANDLER

            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            ' Success means the editor matches the device, so the calibration buttons return and
            ' Warning is hidden.
            clr_update()

            Warning.Visible = False
            MessageBox.Show("Configuration Successfully Sent To Device")
        Else

            MessageBox.Show("Incorrect model connected, Write abandoned")
            Me.Cursor = Cursors.Default
            Timer1.Enabled = True
            ' The editor has still not reached the device, so Set_Update keeps the calibration
            ' buttons hidden and Warning shown.
            Set_Update()
            Me.Cursor = Cursors.Default

        End If
        Exit Sub

ERROR_HANDLER:
        MsgBox("error loading data")
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Set_Update()
        Me.Cursor = Cursors.Default
        Set_Update()

    End Sub


    ''' <summary>
    ''' Rereads the configuration through ToolStripButtonRead_Click first, so in_min, in_max and the
    ''' model pair are current, then takes a single process reading.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles READPROCESS.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo ERROR_HANDLER
        ToolStripButtonRead_Click(1, Nothing)
        Dim query_error As FT_ERRORS

        ' Slots 1 to 4 of the reply are the input signal, process value, percent output and output
        ' signal, in the order the labels below show them.
        query_error = Command_READ_TTx200_PROCESS(dserial, MY_PROCESS_DATA)

        If query_error = FT_ERRORS.FT_OK Then
        Else
            GoTo ERROR_HANDLER
        End If
        If TX_CONFIG.config_output_int(1) = 24 And TX_CONFIG.config_output_int(0) = 0 Then

            ' The range test is strict on both sides: with limits 0 and 50, a reading of 50 is
            ' shown and 50.2 shows Range. Only the input and process labels are replaced; output
            ' and percent are always shown.
            If (MY_PROCESS_DATA.PROCESS_DATA(1) > in_max) Or (MY_PROCESS_DATA.PROCESS_DATA(1) < in_min) Then
                lblIn1Signal.Text = "Range"
                lblCh1Proces.Text = "Range"
            Else
                ' The pattern keeps at least one integer digit, so 0.5 shows as 0.500; the process
                ' value is shown to one decimal.
                lblIn1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")
                lblCh1Proces.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0")
            End If

            lblOut1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000")
            lblCh1PerOut.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")


        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
ERROR_HANDLER:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Returns True when an exception reaches the handler or the reply is not OK. The port is
    ''' closed on both failure paths.
    ''' </summary>
    Private Function read_device_into_TX_CONFIG() As Boolean
        On Error GoTo ERROR_HANDLER
        Dim query_error As FT_ERRORS
        ' TX_CONFIG is passed to the command, and the caller then uses it as the device's
        ' configuration.
        query_error = Command_READ_TTx200_CONFIG(dserial, TX_CONFIG)
        If query_error <> FT_ERRORS.FT_OK Then
            On Error GoTo ERROR_HANDLER
            MsgBox("Error reading Config", MsgBoxStyle.Exclamation)
            read_device_into_TX_CONFIG = True
            Close_Port()
            Exit Function
        End If
        Return False
ERROR_HANDLER:
        MessageBox.Show("Error  reading device")
        Close_Port()
        Return True

    End Function
    ''' <summary>
    ''' Returns True when an exception reaches the handler. A non-OK reply shows a message,
    ''' closes the port and returns True.
    ''' </summary>
    Private Function write_TX_config_to_device() As Boolean

        On Error GoTo ERROR_HANDLER
        Dim query_error As FT_ERRORS
        ' The message is the same on both failure paths, so the caller cannot tell a bad reply
        ' from a runtime error.
        query_error = Command_SET_TTx200_CONFIG(dserial, TX_CONFIG)
        If query_error <> FT_ERRORS.FT_OK Then
            On Error GoTo ERROR_HANDLER
            MsgBox("Error writing config", MsgBoxStyle.Exclamation)
            write_TX_config_to_device = True
            Close_Port()
            Exit Function
        End If
        Return False
ERROR_HANDLER:
        MsgBox("Error writing config", MsgBoxStyle.Exclamation)
        write_TX_config_to_device = True
        Close_Port()
        Exit Function

    End Function
    ''' <summary>
    ''' Copies TX_CONFIG into the editor, converting the process limits to °F when deg_F is set.
    ''' Returns False once filled. Returns True when loading is set, in which case the port is
    ''' closed and no control changes, or when a control rejects a value.
    ''' </summary>
    Private Function write_TX_config_to_editor() As Boolean
        On Error GoTo ERROR_HANDLER
        ' Set_Update runs first, so every fill leaves the calibration buttons hidden; callers that
        ' know the editor matches the device call clr_update afterwards.
        Set_Update()
        If loading = False Then
            Set_Update()
            Mode = "TC"
            LBLtITLE.Text = TX_CONFIG.title
            input_units = "mV"
            If deg_F Then
                ' Example: limits of 0 and 100 °C become 32 and 212 °F.
                min_process = TX_CONFIG.config_input_float(2) * 1.8 + 32
                max_process = TX_CONFIG.config_input_float(3) * 1.8 + 32
            Else
                min_process = TX_CONFIG.config_input_float(2)
                max_process = TX_CONFIG.config_input_float(3)
            End If
            ' The limits are set before any value below, so the stored values fit them; a value
            ' outside a NumericUpDown range raises an error and sends control to the handler.
            UpDownOutLow.Minimum = min_process
            UpDownOutLow.Maximum = max_process
            UpDownOutHigh.Minimum = min_process
            UpDownOutHigh.Maximum = max_process
            in_min = TX_CONFIG.config_input_float(0)
            in_max = TX_CONFIG.config_input_float(1)
            PanelTempUnits.Visible = True
            lblOut1ProcessUnits.Visible = False
            txtSignalRangeLow.Text = Format(min_process, "###0.0")
            txtSignalRangeHigh.Text = Format(max_process, "###0.0")
            Labelerrorout.Visible = True
            ErrorOutSignal.Visible = True
            LabelOffset.Visible = True
            SensorOffset.Visible = True  ''''SENSOR OFFSET'''''''''''''

            SensorOffset.Value = TX_CONFIG.config_output_floats(3)
            txtTagNumber1.Text = TX_CONFIG.tag_number
            ' Reverses write_editor_into_TX_config: a stored 1 shows as 0, and any other value is
            ' divided by 4, so a stored 8 shows as 2.
            If TX_CONFIG.config_output_int(2) = 1 Then
                filter.Value = 0
            Else

                filter.Value = TX_CONFIG.config_output_int(2) / 4
            End If
            ' The error output is held within the control's own limits, so a stored value beyond
            ' them shows the nearest limit and never reaches the handler. Within range, Format
            ' rounds it to one decimal before it is assigned.
            If TX_CONFIG.config_output_floats(2) > ErrorOutSignal.Maximum Then
                ErrorOutSignal.Value = ErrorOutSignal.Maximum
            ElseIf TX_CONFIG.config_output_floats(2) < ErrorOutSignal.Minimum Then
                ErrorOutSignal.Value = ErrorOutSignal.Minimum
            Else
                ErrorOutSignal.Value = Format(TX_CONFIG.config_output_floats(2), "#0.0")
            End If

            ' Process values are assigned as stored, without °F conversion; each caller in this
            ' class sets deg_F to 0 before calling.
            UpDownOutLow.Value = TX_CONFIG.config_output_floats(0)
            UpDownOutHigh.Value = TX_CONFIG.config_output_floats(1)
            upDownOut1Low.Value = TX_CONFIG.config_output_floats(4)
            UpDownOut1High.Value = TX_CONFIG.config_output_floats(5)

        Else
            ' While loading is True the port is closed and the editor is left as it is.
            Close_Port()

            write_TX_config_to_editor = True
            Exit Function
        End If

        write_TX_config_to_editor = False

        Exit Function
ERROR_HANDLER:

        MessageBox.Show("Error  reading config")
        Close_Port()
        write_TX_config_to_editor = True


    End Function
    ''' <summary>
    ''' Copies the editor into TX_CONFIG and always returns False. In °F mode the process limits are
    ''' converted back to °C: 212 °F gives (212 - 32) * 0.55555556 = 100.0000008 °C.
    ''' </summary>
    Public Function write_editor_into_TX_config() As Boolean
        TX_CONFIG.tag_number = CleanString(txtTagNumber1.Text)
        ' A filter of 0 is stored as 1 and any other value is multiplied by 4, so 2 becomes 8;
        ' write_TX_config_to_editor reverses both cases.
        If filter.Value = 0 Then '''''''FILTER'''''''''
            TX_CONFIG.config_output_int(2) = 1 'UPDATE RATE'
        Else
            TX_CONFIG.config_output_int(2) = filter.Value * 4
        End If

        TX_CONFIG.config_output_int(3) = 0

        ' Storing 24 keeps the value that the read handler, the process readers and the write
        ' check all test for.
        TX_CONFIG.config_output_int(1) = 24

        If deg_F Then
            TX_CONFIG.config_output_floats(0) = (CDbl(UpDownOutLow.Value) - 32) * 0.55555556 'minimum process value

            TX_CONFIG.config_output_floats(1) = (CDbl(UpDownOutHigh.Value) - 32) * 0.55555556 'maximum process value
        Else
            TX_CONFIG.config_output_floats(0) = UpDownOutLow.Value 'minimum process value
            TX_CONFIG.config_output_floats(1) = UpDownOutHigh.Value 'maximum process value
        End If

        TX_CONFIG.config_output_floats(2) = ErrorOutSignal.Value ''ERROR OUT SIGNAL'''''''''''

        TX_CONFIG.config_output_floats(3) = SensorOffset.Value  ''''SENSOR OFFSET'''''''''''''

        ' The output span is fixed at 4 and 20, whatever upDownOut1Low and UpDownOut1High show.
        TX_CONFIG.config_output_floats(4) = 4
        TX_CONFIG.config_output_floats(5) = 20 ''AO' HIGH

        ' The limits are recomputed from the input block for the current unit. This runs on each
        ' focus of the process controls, so their range always follows config_input_float(2) and
        ' (3).
        If deg_F Then
            min_process = TX_CONFIG.config_input_float(2) * 1.8 + 32
            max_process = TX_CONFIG.config_input_float(3) * 1.8 + 32
        Else
            min_process = TX_CONFIG.config_input_float(2)
            max_process = TX_CONFIG.config_input_float(3)
        End If
        UpDownOutLow.Minimum = min_process
        UpDownOutLow.Maximum = max_process
        UpDownOutHigh.Minimum = min_process
        UpDownOutHigh.Maximum = max_process
        Return False
    End Function

    ''' <summary>
    ''' Loads through get_VALNOTRA16xx_xml with True, where ToolStripButtonFileLoad_Click passes 0,
    ''' then fills the editor in °C; Set_Update marks the result as not yet sent.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles ToolStripButton1WorkingLoad.Click
        Me.Cursor = Cursors.WaitCursor

        Warning.Visible = True
        DegC.Checked = True
        deg_F = 0
        get_VALNOTRA16xx_xml(True, TC_PROBE_MODEL)
        write_TX_config_to_editor()
        Me.Cursor = Cursors.Default
        Set_Update()
    End Sub

    ''' <summary>
    ''' Takes one reading per tick with the same display rules as start_scan, but without rereading
    ''' the configuration. A failed reading does not stop Timerscan; only a failure in start_scan or
    ''' closing the form stops it.
    ''' </summary>
    Private Sub Timerscan_Tick(ByVal sender As System.Object, ByVal e As EventArgs) Handles Timerscan.Tick
        ' Timer1 is paused and then re-enabled, which restarts its polling interval after each
        ' reading.
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo ERROR_HANDLER
        Dim query_error As FT_ERRORS

        query_error = Command_READ_TTx200_PROCESS(dserial, MY_PROCESS_DATA)

        If query_error = FT_ERRORS.FT_OK Then
        Else
            GoTo ERROR_HANDLER
        End If
        If TX_CONFIG.config_output_int(1) = 24 And TX_CONFIG.config_output_int(0) = 0 Then

            If (MY_PROCESS_DATA.PROCESS_DATA(1) > in_max) Or (MY_PROCESS_DATA.PROCESS_DATA(1) < in_min) Then
                lblIn1Signal.Text = "Range"
                lblCh1Proces.Text = "Range"
            Else
                lblIn1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")
                lblCh1Proces.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0")
            End If
            lblOut1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000")
            lblCh1PerOut.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")

        End If


        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
ERROR_HANDLER:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub ToolStripButtonScan_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles ToolStripButtonScan.Click
        start_scan()
    End Sub
    ''' <summary>
    ''' Rereads the configuration, takes one reading and, only when that reading succeeds, enables
    ''' Timerscan for repeated readings; any error leaves Timerscan off.
    ''' </summary>
    Private Sub start_scan()
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo ERROR_HANDLER
        ToolStripButtonScan.ForeColor = Color.Green
        ' ToolStripButtonRead_Click handles its own errors, so a failed configuration read does
        ' not stop the scan from starting.
        ToolStripButtonRead_Click(1, Nothing)
        Dim query_error As FT_ERRORS

        query_error = Command_READ_TTx200_PROCESS(dserial, MY_PROCESS_DATA)

        If query_error = FT_ERRORS.FT_OK Then
        Else
            GoTo ERROR_HANDLER
        End If
        If TX_CONFIG.config_output_int(1) = 24 And TX_CONFIG.config_output_int(0) = 0 Then

            If (MY_PROCESS_DATA.PROCESS_DATA(1) > in_max) Or (MY_PROCESS_DATA.PROCESS_DATA(1) < in_min) Then
                lblIn1Signal.Text = "Range"
                lblCh1Proces.Text = "Range"
            Else
                lblIn1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")
                lblCh1Proces.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0")
            End If
            lblOut1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000")
            lblCh1PerOut.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")

        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Timerscan.Enabled = True
        Exit Sub
ERROR_HANDLER:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Timerscan.Enabled = False
    End Sub


    ''' <summary>
    ''' TrapKey's result becomes Handled, so a True result drops the typed key.
    ''' </summary>
    Private Sub txtOut1ProcessHigh_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub


    Private Sub txtOut1ProcessLow_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub

    ''' <summary>
    ''' Each edit is cleaned by CleanString and stored at once, and marks the editor as not yet
    ''' sent.
    ''' </summary>
    Private Sub txtTagNumber1_TextChanged(ByVal sender As System.Object, ByVal e As EventArgs) Handles txtTagNumber1.TextChanged
        TX_CONFIG.tag_number = CleanString(txtTagNumber1.Text)
        Set_Update()
    End Sub
    Private Sub txtOut1ProcessLow_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub
    Private Sub txtOut1ProcessLow_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        TX_CONFIG.config_output_floats(0) = upDownOut1Low.Value 'OUTPUT LOW'

    End Sub
    Private Sub txtOut1ProcessHigh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub txtOut1ProcessHigh_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        TX_CONFIG.config_output_floats(1) = UpDownOut1High.Value 'OUTPUT HIGH'

    End Sub

    ''' <summary>
    ''' Focus moves to the tag box so a value being typed commits. The editor is then copied into
    ''' TX_CONFIG and saved with argument 0; the working save passes 1.
    ''' </summary>
    Private Sub ToolStripButtonFileSave_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles ToolStripButtonFileSave.Click
        Me.Cursor = Cursors.WaitCursor
        txtTagNumber1.Focus()
        write_editor_into_TX_config()
        Save_VALNOTRA16xx_Xml(0, TC_PROBE_MODEL)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ToolStripButtonFileLoad_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles ToolStripButtonFileLoad.Click
        Me.Cursor = Cursors.WaitCursor
        Warning.Visible = True

        DegC.Checked = True
        deg_F = 0
        get_VALNOTRA16xx_xml(0, TC_PROBE_MODEL)
        write_TX_config_to_editor()
        Me.Cursor = Cursors.Default
        Set_Update()
    End Sub

    Private Sub ToolStripButton1WorkingSave_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles ToolStripButton1WorkingSave.Click
        Me.Cursor = Cursors.WaitCursor
        ' Red text here survives mouse hover, because the load button's MouseEnter and MouseLeave
        ' handlers only swap between black and blue.
        ToolStripButton1WorkingLoad.ForeColor = Color.Red
        txtTagNumber1.Focus()
        write_editor_into_TX_config()
        Save_VALNOTRA16xx_Xml(1, TC_PROBE_MODEL)
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub DataGridChannel1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        write_editor_into_TX_config()
    End Sub

    ''' <summary>
    ''' Gaining focus copies the editor into TX_CONFIG, which also resets both process limits for
    ''' the current unit before editing starts.
    ''' </summary>
    Private Sub UpDownOutLow_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpDownOutLow.GotFocus
        write_editor_into_TX_config()
    End Sub

    ''' <summary>
    ''' Any change marks the editor as not yet sent; the value reaches TX_CONFIG only through
    ''' write_editor_into_TX_config.
    ''' </summary>
    Private Sub UpDownOutLow_ValueChanged(ByVal sender As System.Object, ByVal e As EventArgs) Handles UpDownOutLow.ValueChanged
        Set_Update()
        Warning.Visible = True
    End Sub

    Private Sub UpDownOutHigh_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpDownOutHigh.GotFocus
        write_editor_into_TX_config()
    End Sub

    Private Sub UpDownOutHigh_ValueChanged(ByVal sender As System.Object, ByVal e As EventArgs) Handles UpDownOutHigh.ValueChanged
        Set_Update()
        Warning.Visible = True
    End Sub

    ''' <summary>
    ''' Only converts when coming from °C, so a repeated check does not convert twice. The values
    ''' are converted first and assigned once the limits span °F. Example: a range of -270..1372 °C
    ''' becomes -454..2501.6 °F, so 1000 °C becomes 1832 °F and still fits. In the other order, 1832
    ''' would exceed the old maximum of 1372 and the assignment would throw.
    ''' </summary>
    Private Sub DegF_CheckedChanged(ByVal sender As System.Object, ByVal e As EventArgs) Handles DegF.CheckedChanged

        If DegF.Checked = True Then
            If deg_F Then

            Else

                min_process = TX_CONFIG.config_input_float(2) * 1.8 + 32
                max_process = TX_CONFIG.config_input_float(3) * 1.8 + 32
                ' Example: 100 °C gives 100 * 1.8 + 32 = 212 °F.
                Dim newLowF As Decimal = (UpDownOutLow.Value * 1.8) + 32
                Dim newHighF As Decimal = (UpDownOutHigh.Value * 1.8) + 32
                UpDownOutLow.Minimum = min_process
                UpDownOutLow.Maximum = max_process
                UpDownOutHigh.Minimum = min_process
                UpDownOutHigh.Maximum = max_process
                UpDownOutLow.Value = newLowF
                UpDownOutHigh.Value = newHighF
                txtSignalRangeLow.Text = Format(min_process, "###0.0")
                txtSignalRangeHigh.Text = Format(max_process, "###0.0")
            End If

            ' deg_F is set even when no conversion ran. Unchecking DegF does nothing here, because
            ' DegC_CheckedChanged handles the return to °C.
            deg_F = 1
            Warning.Visible = True

        End If

    End Sub

    Private Sub DegC_CheckedChanged(ByVal sender As System.Object, ByVal e As EventArgs) Handles DegC.CheckedChanged
        ' Loads and reads check DegC before they set deg_F to 0, so an editor in °F is converted
        ' back here before new °C values arrive.
        If DegC.Checked = True Then

            If deg_F Then
                min_process = TX_CONFIG.config_input_float(2)
                max_process = TX_CONFIG.config_input_float(3)
                ' Values are converted back to °C first, the limits are narrowed, and the
                ' converted values are then held within them. Example: 1832 °F becomes 1000.0001 °C.
                Dim newLowC As Decimal = ((UpDownOutLow.Value - 32) * 0.5555556)
                Dim newHighC As Decimal = ((UpDownOutHigh.Value - 32) * 0.5555556)

                UpDownOutLow.Minimum = min_process
                UpDownOutLow.Maximum = max_process
                UpDownOutHigh.Minimum = min_process
                UpDownOutHigh.Maximum = max_process
                ' Clamping is needed because 0.5555556 is slightly above 5/9, so a value at the
                ' top °F limit can convert to just above the °C maximum. For example, 2501.6 °F
                ' gives about 1372.0001 °C, which is held at 1372 when that is the maximum.
                UpDownOutLow.Value = Math.Min(Math.Max(newLowC, UpDownOutLow.Minimum), UpDownOutLow.Maximum)
                UpDownOutHigh.Value = Math.Min(Math.Max(newHighC, UpDownOutHigh.Minimum), UpDownOutHigh.Maximum)
                txtSignalRangeLow.Text = Format(min_process, "###0.0")
                txtSignalRangeHigh.Text = Format(max_process, "###0.0")
            End If
            deg_F = 0
            Warning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' The value is stored in TX_CONFIG at once, unlike the other controls, which wait for
    ''' write_editor_into_TX_config.
    ''' </summary>
    Private Sub ErrorOutSignal_ValueChanged(ByVal sender As System.Object, ByVal e As EventArgs) Handles ErrorOutSignal.ValueChanged
        TX_CONFIG.config_output_floats(2) = ErrorOutSignal.Value

        Set_Update()
        Warning.Visible = True
    End Sub

    ''' <summary>
    ''' Takes one live reading and uses its process value, slot 2, as the low process limit when it
    ''' falls within the control's range.
    ''' </summary>
    Private Sub cmdCal4mA_Click(sender As System.Object, e As System.EventArgs) Handles cmdCal4mA.Click

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo ERROR_HANDLER
        Dim query_error As FT_ERRORS

        query_error = Command_READ_TTx200_PROCESS(dserial, MY_PROCESS_DATA)

        If query_error = FT_ERRORS.FT_OK Then
        Else
            GoTo ERROR_HANDLER
        End If
        ' The test is strict: with limits 0 and 100, a reading of 100 is refused with the
        ' out-of-range message, and 99.9 is accepted.
        If (MY_PROCESS_DATA.PROCESS_DATA(2) < UpDownOutLow.Maximum) And (MY_PROCESS_DATA.PROCESS_DATA(2) > UpDownOutLow.Minimum) Then
            UpDownOutLow.Value = MY_PROCESS_DATA.PROCESS_DATA(2)
        Else
            MessageBox.Show("value outside process range!")
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Warning.Visible = True
        Exit Sub
ERROR_HANDLER:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Warning.Visible = True
    End Sub

    ''' <summary>
    ''' Works like cmdCal4mA_Click but sets the high process limit from the live process value.
    ''' </summary>
    Private Sub cmdCal20mA_Click(sender As System.Object, e As System.EventArgs) Handles cmdCal20mA.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo ERROR_HANDLER
        Dim query_error As FT_ERRORS

        query_error = Command_READ_TTx200_PROCESS(dserial, MY_PROCESS_DATA)

        If query_error = FT_ERRORS.FT_OK Then
        Else
            GoTo ERROR_HANDLER
        End If
        If (MY_PROCESS_DATA.PROCESS_DATA(2) < UpDownOutHigh.Maximum) And (MY_PROCESS_DATA.PROCESS_DATA(2) > UpDownOutHigh.Minimum) Then
            UpDownOutHigh.Value = MY_PROCESS_DATA.PROCESS_DATA(2)
        Else
            MessageBox.Show("value outside process range!")
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Warning.Visible = True
        Exit Sub
ERROR_HANDLER:
        Timer1.Enabled = True

        Me.Cursor = Cursors.Default
        Warning.Visible = True
    End Sub


    ''' <summary>
    ''' Index 0 to 12 picks a fixed master file, 13 lets the user choose a file, and any other index
    ''' falls back to the index 0 file. The output block is then reset to defaults and the editor
    ''' refilled in °C.
    ''' </summary>
    Private Sub cboTC_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As EventArgs) Handles cboTC.SelectedIndexChanged
        Dim filename As String
        Dim sfolder As New specialfolder
        On Error Resume Next
        filename = vbNullString
        ' loading stays True while the file is chosen, so any call to write_TX_config_to_editor
        ' during this time fills nothing.
        loading = True

        Warning.Visible = True
        Me.Cursor = Cursors.WaitCursor

        If cboTC.SelectedIndex = 0 Then
            filename = sfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_K_C.xml"
        ElseIf cboTC.SelectedIndex = 1 Then
            filename = sfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_J_C.xml"
        ElseIf cboTC.SelectedIndex = 2 Then
            filename = sfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_N_C.xml"
        ElseIf cboTC.SelectedIndex = 3 Then
            filename = sfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_E_C.xml"
        ElseIf cboTC.SelectedIndex = 4 Then
            filename = sfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_T_C.xml"
        ElseIf cboTC.SelectedIndex = 5 Then
            filename = sfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_R_C.xml"
        ElseIf cboTC.SelectedIndex = 6 Then
            filename = sfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_S_C.xml"
        ElseIf cboTC.SelectedIndex = 7 Then
            filename = sfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_L_C.xml"
        ElseIf cboTC.SelectedIndex = 8 Then
            filename = sfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_U_C.xml"
        ElseIf cboTC.SelectedIndex = 9 Then
            filename = sfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_B_C.xml"
        ElseIf cboTC.SelectedIndex = 10 Then
            filename = sfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_C_C.xml"
        ElseIf cboTC.SelectedIndex = 11 Then
            filename = sfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_D_C.xml"
        ElseIf cboTC.SelectedIndex = 12 Then
            filename = sfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_G_C.xml"
        ElseIf cboTC.SelectedIndex = 13 Then

            Welcome.LoadFileDialog.Title = "Open Existing File"
            Welcome.LoadFileDialog.InitialDirectory = sfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Extended_Lin\Thermocouple_Lin"

            Welcome.LoadFileDialog.FileName = "Type_K_C.xml"
            Welcome.LoadFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
            Welcome.LoadFileDialog.FilterIndex = 2

            Welcome.LoadFileDialog.RestoreDirectory = True

            If Welcome.LoadFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                filename = Welcome.LoadFileDialog.FileName
            Else
                ' A cancelled dialog clears loading and exits here without loading anything.
                MessageBox.Show(" Error loading ")
                loading = False
                Me.Cursor = Cursors.Default
                Exit Sub

            End If
        Else
            filename = sfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_K_C.xml"
        End If


        ' Cleared before the editor is filled, since write_TX_config_to_editor does nothing while
        ' loading is True.
        loading = False
        get_input_xml(filename)
        Mode = "TC"
        input_units = "mV"
        in_min = TX_CONFIG.config_input_float(0)
        in_max = TX_CONFIG.config_input_float(1)
        ' These defaults differ from DefaultToEditor: a process high of 100 in place of 1000, and
        ' an error output of 21 in place of 20.5.
        TX_CONFIG.config_output_floats(0) = 0 'minimum process value '''OUTPUT LOW'
        TX_CONFIG.config_output_floats(1) = 100 'maximum process value'OUTPUT HIGH 
        TX_CONFIG.config_output_floats(2) = 21
        TX_CONFIG.config_output_floats(3) = 0
        TX_CONFIG.config_output_floats(4) = 4
        TX_CONFIG.config_output_floats(5) = 20


        TX_CONFIG.config_output_floats(6) = 0
        TX_CONFIG.config_output_floats(7) = 0


        TX_CONFIG.config_output_int(0) = 0
        TX_CONFIG.config_output_int(1) = 24
        TX_CONFIG.config_output_int(2) = 1
        TX_CONFIG.config_output_int(3) = 0
        Me.Cursor = Cursors.Default
        cboTC.Visible = False
        DegC.Checked = True
        PanelTempUnits.Visible = True
        lblOut1ProcessUnits.Visible = False
        deg_F = 0
        min_process = TX_CONFIG.config_input_float(2)
        max_process = TX_CONFIG.config_input_float(3)
        UpDownOutLow.Minimum = min_process
        UpDownOutLow.Maximum = max_process
        UpDownOutHigh.Minimum = min_process
        UpDownOutHigh.Maximum = max_process

        write_TX_config_to_editor()

        Me.Cursor = Cursors.Default
        cboTC.Visible = False
        Set_Update()
    End Sub
    ''' <summary>
    ''' Zeroes the four reading labels so that a failed read or write does not leave old readings on
    ''' screen.
    ''' </summary>
    Private Sub clear_process_data()
        lblIn1Signal.Text = "0.0"
        lblCh1Proces.Text = "0.0"
        lblOut1Signal.Text = "0.0"
        lblCh1PerOut.Text = "0.0"
    End Sub

    ''' <summary>
    ''' Changes mark the editor as not yet sent; the filter reaches TX_CONFIG only through
    ''' write_editor_into_TX_config.
    ''' </summary>
    Private Sub filter_ValueChanged(ByVal sender As System.Object, ByVal e As EventArgs) Handles filter.ValueChanged
        Set_Update()

        Warning.Visible = True
    End Sub

    Private Sub SensorOffset_ValueChanged(ByVal sender As System.Object, ByVal e As EventArgs) Handles SensorOffset.ValueChanged
        Set_Update()
        Warning.Visible = True
    End Sub

    Private Sub DataGridChannel1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub ToolStripButtonHelp_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles ToolStripButtonHelp.Click
        MessageBox.Show("For additional help please refer to suppliers web site for the latest issue data sheet and user manual. Web site address is printed on the product label.")
    End Sub
    ''' <summary>
    ''' Marks the editor as differing from the device by showing Warning and hiding the live
    ''' calibration buttons. The buttons stay unavailable until clr_update runs after a successful
    ''' read or write.
    ''' </summary>
    Private Sub Set_Update()
        Warning.Visible = True
        cmdCal4mA.Enabled = False
        cmdCal4mA.Visible = False
        cmdCal20mA.Enabled = False
        cmdCal20mA.Visible = False
        labelLiveCal.Visible = False


    End Sub
    ''' <summary>
    ''' Shows the calibration buttons again; the caller is left to hide Warning.
    ''' </summary>
    Private Sub clr_update()
        cmdCal4mA.Enabled = True
        cmdCal4mA.Visible = True
        cmdCal20mA.Enabled = True
        cmdCal20mA.Visible = True
        labelLiveCal.Visible = True

    End Sub

    ''' <summary>
    ''' This close raises FormClosing, which applies the same teardown and hide as any other close.
    ''' </summary>
    Private Sub ToolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub

    Private Sub upDownOut1Low_ValueChanged(ByVal sender As System.Object, ByVal e As EventArgs) Handles upDownOut1Low.ValueChanged
        Warning.Visible = True
    End Sub

    Private Sub UpDownOut1High_ValueChanged(ByVal sender As System.Object, ByVal e As EventArgs) Handles UpDownOut1High.ValueChanged
        Warning.Visible = True
    End Sub

    Private Sub ToolStripButton1_MouseEnter(ByVal sender As System.Object, ByVal e As EventArgs) Handles ToolStripButton1.MouseEnter
        ToolStripButton1.Image = My.Resources.power26_red
    End Sub

    Private Sub ToolStripButton1_MouseLeave(ByVal sender As System.Object, ByVal e As EventArgs) Handles ToolStripButton1.MouseLeave
        ToolStripButton1.Image = My.Resources.power26
    End Sub
    ''' <summary>
    ''' Timer2 swaps two images every 200 ms while the mouse is over the write button; this flag
    ''' picks the next image.
    ''' </summary>
    Dim writeicon As Boolean 'HOLDS WRITEICON 
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As EventArgs) Handles Timer2.Tick


        If writeicon = True Then
            ToolStripButtonWrite.Image = My.Resources.download61_blue
        Else
            ToolStripButtonWrite.Image = My.Resources.download61_blue_no_arrow
        End If
        writeicon = Not writeicon
    End Sub

    Private Sub ToolStripButtonWrite_MouseEnter(ByVal sender As System.Object, ByVal e As EventArgs) Handles ToolStripButtonWrite.MouseEnter
        Timer2.Enabled = True '''''WRITE
        Timer2.Interval = 200
    End Sub

    ''' <summary>
    ''' Leaving stops the flashing and restores the plain image, whichever image was showing.
    ''' </summary>
    Private Sub ToolStripButtonWrite_MouseLeave(ByVal sender As System.Object, ByVal e As EventArgs) Handles ToolStripButtonWrite.MouseLeave
        Timer2.Enabled = False '''''WRITE

        ToolStripButtonWrite.Image = My.Resources.download61
    End Sub
    Dim readicon As Boolean 'HOLDS READICON 
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As EventArgs) Handles Timer3.Tick


        If readicon = True Then
            ToolStripButtonRead.Image = My.Resources.upload36_blue_no_arrow
        Else
            ToolStripButtonRead.Image = My.Resources.upload36
        End If

        readicon = Not readicon


    End Sub
    ''' <summary>
    ''' Starts the same flashing for the read button, using Timer3 and readicon.
    ''' </summary>
    Private Sub ToolStripButtonRead_MouseEnter(ByVal sender As System.Object, ByVal e As EventArgs) Handles ToolStripButtonRead.MouseEnter

        Timer3.Enabled = True
        Timer3.Interval = 200

    End Sub

    Private Sub ToolStripButtonRead_MouseLeave(ByVal sender As System.Object, ByVal e As EventArgs) Handles ToolStripButtonRead.MouseLeave

        Timer3.Enabled = False
        ToolStripButtonRead.Image = My.Resources.upload36

    End Sub
    Dim recordicon As Boolean 'HOLDS RECORDICON 
    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As EventArgs) Handles Timer4.Tick

        If recordicon = True Then
            ToolStripButtonScan.Image = My.Resources.record8red
        Else
            ToolStripButtonScan.Image = My.Resources.record8withoutcircle
        End If

        recordicon = Not recordicon
    End Sub
    Private Sub ToolStripButtonScan_MouseEnter(ByVal sender As System.Object, ByVal e As EventArgs) Handles ToolStripButtonScan.MouseEnter
        ToolStripButtonScan.Image = My.Resources.record8red
    End Sub

    Private Sub ToolStripButtonScan_MouseLeave(ByVal sender As System.Object, ByVal e As EventArgs) Handles ToolStripButtonScan.MouseLeave
        ToolStripButtonScan.Image = My.Resources.record8
    End Sub
    Private Sub ToolStripButton1WorkingSave_MouseEnter(ByVal sender As System.Object, ByVal e As EventArgs) Handles ToolStripButton1WorkingSave.MouseEnter

        ToolStripButton1WorkingSave.ForeColor = Color.Blue

    End Sub
    Private Sub ToolStripButton1WorkingSave_MouseLeave(ByVal sender As System.Object, ByVal e As EventArgs) Handles ToolStripButton1WorkingSave.MouseLeave

        ToolStripButton1WorkingSave.ForeColor = Color.Black

    End Sub
    Private Sub ToolStripButton1WorkingLoad_MouseEnter(ByVal sender As System.Object, ByVal e As EventArgs) Handles ToolStripButton1WorkingLoad.MouseEnter

        If ToolStripButton1WorkingLoad.ForeColor = Color.Black Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Blue
        End If


    End Sub
    Private Sub ToolStripButton1WorkingLoad_MouseLeave(ByVal sender As System.Object, ByVal e As EventArgs) Handles ToolStripButton1WorkingLoad.MouseLeave

        If ToolStripButton1WorkingLoad.ForeColor = Color.Blue Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Black
        End If

    End Sub
    Private Sub ToolStripButtonHelp_MouseEnter(ByVal sender As System.Object, ByVal e As EventArgs) Handles ToolStripButtonHelp.MouseEnter
        ToolStripButtonHelp.Image = My.Resources.question3blue
    End Sub

    Private Sub ToolStripButtonHelp_MouseLeave(ByVal sender As System.Object, ByVal e As EventArgs) Handles ToolStripButtonHelp.MouseLeave
        ToolStripButtonHelp.Image = My.Resources.question3

    End Sub

    Private Sub READPROCESS_MouseEnter(ByVal sender As System.Object, ByVal e As EventArgs) Handles READPROCESS.MouseEnter
        READPROCESS.Image = My.Resources.teacherreading_red
    End Sub

    Private Sub READPROCESS_MouseLeave(ByVal sender As System.Object, ByVal e As EventArgs) Handles READPROCESS.MouseLeave
        READPROCESS.Image = My.Resources.teacherreading
    End Sub
    ''' <summary>
    ''' Flag that alternates the two sync images shown by Warning on each Timer5 tick.
    ''' </summary>
    Dim sync As Boolean 'HOLDS SYNC ICON 
    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As EventArgs) Handles Timer5.Tick

        If sync = True Then
            Warning.Image = My.Resources.synchronization5_red
        Else
            Warning.Image = My.Resources.synchronization5_red_90
        End If

        sync = Not sync
    End Sub

    ''' <summary>
    ''' Timer5 starts on every visibility change, hiding included, so the image keeps alternating
    ''' every 200 ms from then on.
    ''' </summary>
    Private Sub Warning_VisibleChanged(ByVal sender As System.Object, ByVal e As EventArgs) Handles Warning.VisibleChanged
        Timer5.Interval = 200
        Timer5.Enabled = True
    End Sub

    Private Sub ToolStripButtonFileSave_MouseEnter(ByVal sender As System.Object, ByVal e As EventArgs) Handles ToolStripButtonFileSave.MouseEnter
        ToolStripButtonFileSave.Image = My.Resources.floppy1_blue
    End Sub

    Private Sub ToolStripButtonFileSave_MouseLeave(ByVal sender As System.Object, ByVal e As EventArgs) Handles ToolStripButtonFileSave.MouseLeave
        ToolStripButtonFileSave.Image = My.Resources.floppy1
    End Sub


End Class
