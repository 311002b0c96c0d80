' Drives the configuration editor form for a PT100 RTD transmitter, moving settings between the
' connected device, the shared Globals.TX_CONFIG record, XML files and the editor controls, and
' showing or logging live process readings. Settings travel device → TX_CONFIG → editor through
' read_device_into_TX_CONFIG and write_TX_config_to_editor, and editor → TX_CONFIG → device
' through write_editor_into_TX_config and write_TX_config_to_device; the XML load and save
' handlers pass through TX_CONFIG in the same way. Timer1 polls for the configurator and sets
' Globals.dserial, which every USB_LOOP call here uses, and each handler that reads the device
' stops Timer1 while it works and restarts it on every exit path. Output range values are kept in
' °C in TX_CONFIG; the deg_F flag only changes what the output range controls show, and
' min_process/max_process hold their bounds in whichever unit is shown. Functions that report
' failure do so by returning True.
Option Explicit On
Imports System
Imports System.Convert
Imports SysaRex.Customise
Partial Public Class HTR_PT100_PROBE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills TX_CONFIG with the factory default settings and shows them in the editor. It loads the
    ''' default XML from the common application data folder, then overwrites the output floats and
    ''' ints with fixed values. The bounds of -205 to 1000 set here are only provisional, because
    ''' write_TX_config_to_editor at the end recomputes them from config_input_float(2) and (3).
    ''' </summary>
    Sub DefaultToEditor()

        Dim dir As String
        Dim p As New specialfolder
        ' Any error from here to the end is skipped and the next line runs, so a missing XML file
        ' leaves TX_CONFIG holding whatever it held before the load call.
        On Error Resume Next


        dir = Nothing

        Me.Cursor = Cursors.WaitCursor

        dir = (p.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\PT100_3851_C.xml")

        input_xml.get_input_xml(dir)

        Mode = "RTD"
        input_units = "ohms"
        deg_F = 0
        ' The input signal limits come from whatever the XML load left in config_input_float(0)
        ' and (1); the live readings are later checked against them to decide when to show
        ' "Range".
        in_min = Globals.TX_CONFIG.config_input_float(0)
        in_max = Globals.TX_CONFIG.config_input_float(1)
        Globals.TX_CONFIG.config_output_floats(0) = 0
        Globals.TX_CONFIG.config_output_floats(1) = 100
        Globals.TX_CONFIG.config_output_floats(2) = 20.5D
        Globals.TX_CONFIG.config_output_floats(3) = 0
        Globals.TX_CONFIG.config_output_floats(4) = 4
        Globals.TX_CONFIG.config_output_floats(5) = 20
        Globals.TX_CONFIG.config_output_floats(6) = 0
        Globals.TX_CONFIG.config_output_floats(7) = 0

        ' Slots 0 and 1 hold the pair 0 and 19 that ToolStripButtonRead_Click,
        ' ToolStripButton1_Click and the scan code check before trusting the data as this model.
        Globals.TX_CONFIG.config_output_int(0) = 0
        Globals.TX_CONFIG.config_output_int(1) = 19
        ' A filter value of 1 is what write_TX_config_to_editor shows as 0 in the filter control.
        Globals.TX_CONFIG.config_output_int(2) = 1
        Globals.TX_CONFIG.config_output_int(3) = 0

        Globals.TX_CONFIG.units = "PV"

        Me.Cursor = Cursors.Default


        min_process = -205
        max_process = 1000
        UpDownOutLow.Minimum = min_process
        UpDownOutLow.Maximum = max_process
        UpDownOutHigh.Minimum = min_process
        UpDownOutHigh.Maximum = max_process

        ' Its Boolean result is ignored here, so a failure only shows its own message box.
        write_TX_config_to_editor()

    End Sub

    ''' <summary>
    ''' Keeps the lower output limit at least one unit under the upper one each time the control is
    ''' entered. For example, with the high limit at 20 the low control's maximum becomes 19.
    ''' </summary>
    Private Sub upDownOut1Low_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles upDownOut1Low.GotFocus

        upDownOut1Low.Maximum = UpDownOut1High.Value - 1

    End Sub

    ''' <summary>
    ''' The mirror of upDownOut1Low_GotFocus: with the low limit at 4, the high control cannot go
    ''' below 5.
    ''' </summary>
    Private Sub UpDownOut1High_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpDownOut1High.GotFocus

        UpDownOut1High.Minimum = upDownOut1Low.Value + 1

    End Sub

    ''' <summary>
    ''' Shows the four Globals.PROCESS_1 values using the same index-to-label mapping as the live
    ''' readings: 1 signal, 2 process, 3 percent output, 4 output signal.
    ''' </summary>
    Private Sub ProcessToEditor()
        '       TEXTBOX SHOWING PROCESS VALUES

        lblIn1Signal.Text = Format(Globals.PROCESS_1.processValue(1), "0.000")


        lblCh1Proces.Text = Format(Globals.PROCESS_1.processValue(2), "0.000")


        lblCh1PerOut.Text = Format(Globals.PROCESS_1.processValue(3), "0.000")


        lblOut1Signal.Text = Format(Globals.PROCESS_1.processValue(4), "0.000")


    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' CHECK WHEN A DEVICE IS CONNECTED

        Timer1.Enabled = False   'clears timer clock/flag for a new timer cycle

        ' A result of 0 is treated as "configurator present"; any other value is treated as
        ' absent.
        Dim tx As Byte = CByte(USB_FTDI.IsDeviceConnected("USBCON"))

        If tx = 0 Then
            ' Every later USB_LOOP call is addressed to Globals.dserial, so this line is what lets
            ' the read, write and process handlers reach the device.
            Globals.dserial = "USBCON"

            ToolStripButtonWrite.Enabled = True
            ToolStripButtonWrite.Visible = True


            ToolStripButtonRead.Enabled = True
            ToolStripButtonRead.Visible = True


            READPROCESS.Enabled = True
            READPROCESS.Visible = True


            ToolStripButtonScan.Visible = True

            ToolStripButtonScan.Enabled = True

            Panel3.Visible = True

            ' Blocks the UI thread for 200 ms on each tick while the device is present.
            Threading.Thread.Sleep(200)

            ToolStripSeparator1.Visible = True
            ToolStripSeparator2.Visible = True

            ' connection records the state of the previous tick, so "SYNC DEVICE" is set only on
            ' the tick where the device first appears and is not reasserted on later ticks.
            If connection = False Then
                Warning.Text = "SYNC DEVICE"
                Warning.Visible = True
                connection = True


            End If
        Else
            ' With "NO_DEVICE" in dserial, any USB_LOOP call made before the next tick goes
            ' nowhere; the read and write buttons stay visible but are disabled.
            Globals.dserial = "NO_DEVICE"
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

            Warning.Text = "NO CONFIGURATOR"
            USB_FTDI.Close_Port()

        End If

        ' Re-enabling restarts the full interval, so the next poll is one interval after this
        ' handler finishes.
        Timer1.Enabled = True   'allows timer clock to cycle

    End Sub
    ''' <summary>
    ''' Reads the device configuration into TX_CONFIG and then into the editor. A device whose
    ''' config_output_int pair is not 0 and 19 is rejected. A matching device whose fp(0) is not 17
    ''' is first reset to the factory defaults, and those defaults are written back to it. On
    ''' success it clears the update flag; on any failure it sets it with Set_Update.
    ''' ToolStripButton1_Click and start_scan also call it directly, with a dummy sender.
    ''' </summary>
    Private Sub ToolStripButtonRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.Click
        Dim failure As Boolean

        Timer1.Enabled = False   'clears timer clock/flag for a new timer cycle
        Me.Cursor = Cursors.WaitCursor


        ' Any raised error, and each explicit GoTo L1 below, ends at the "error reading data"
        ' message; after a failed read_device_into_TX_CONFIG the user therefore sees two messages.
        On Error GoTo L1

        ' Clears the process data before the read, so no stale readings stay on screen.
        clear_process_data()

        ' The editor is always refilled in °C, because write_TX_config_to_editor puts the stored
        ' °C output values into the controls without converting them.
        DegC.Checked = True     ' set c as default
        deg_F = 0

        failure = read_device_into_TX_CONFIG()

        If failure = True Then GoTo L1 'return and show the form and dsiabled
        ' VB's And evaluates both comparisons; both must hold for the device to count as this
        ' model.
        If Globals.TX_CONFIG.config_output_int(1) = 19 And Globals.TX_CONFIG.config_output_int(0) = 0 Then

            If Globals.TX_CONFIG.fp(0) <> 17 Then
                MessageBox.Show("Device connected is not configured for process use - default process setting will now be downloaded to device")
                Me.Refresh()
                ' DefaultToEditor replaces the configuration just read, and the nested write
                ' handler sends it to the device and re-enables Timer1 itself before this handler
                ' goes on.
                DefaultToEditor()
                ToolStripButtonWrite_Click(ToolStripButtonWrite, EventArgs.Empty)


            End If

            ' Runs even after the defaults were written, so the editor shows the state that was
            ' sent.
            failure = write_TX_config_to_editor()

            If failure = True Then GoTo L1 'return and show the form and dsiabled

            Warning.Visible = False

        Else

            MessageBox.Show("Incorrect device connected - please check label for correct model type")

            Warning.Visible = True

        End If

        Me.Cursor = Cursors.Default

        Timer1.Enabled = True   'allows timer clock to cycle
        clr_update()
        Exit Sub

L1:
        MsgBox("error reading data")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Set_Update()
        Warning.Visible = True

    End Sub
    ''' <summary>
    ''' Checks the model over USB, then copies the editor into TX_CONFIG and writes it to the
    ''' device. Timer1 is re-enabled on every exit path, including the error path.
    ''' </summary>
    Private Sub ToolStripButtonWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.Click
        Dim failure As Boolean
        Dim my_write_result As Globals.FT_ERRORS
        Timer1.Enabled = False   'clear timer clock flag so timer clock can be enabled
        Me.Cursor = Cursors.WaitCursor
        ' Moving focus away from any NumericUpDown being typed into makes that control commit its
        ' text before the editor is read below.
        txtTagNumber1.Focus()

        On Error GoTo L1

        clear_process_data()

        my_write_result = USB_LOOP.Command_READ_TTx200_MODEL(Globals.dserial, 19, 0) 'read model and form string

        If my_write_result = Globals.FT_ERRORS.FT_OK Then

            ' write_editor_into_TX_config assigns no return value, so it always returns False;
            ' only an error raised inside it reaches L1 from this step.
            failure = write_editor_into_TX_config() 'put editor screen into writing TX_CONFIG


            If failure = True Then GoTo L1 'return and show the form and dsiabled

            failure = write_TX_config_to_device()


            If failure = True Then GoTo L1 'return and show the form and dsiabled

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
        End If

        Exit Sub


L1:     ' fail
        MsgBox("error loading data")
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Set_Update()
        Me.Cursor = Cursors.Default
        Warning.Visible = True

    End Sub
    ''' <summary>
    ''' Refreshes the configuration by running the read handler first, then reads one set of process
    ''' values and shows them. If the process read does not return FT_OK, control falls into L0 and
    ''' the labels keep their old text.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo L0

        ' The read handler re-enables Timer1 when it finishes, so the timer can tick again before
        ' the process read below.
        ToolStripButtonRead_Click(1, Nothing)


        If USB_LOOP.Command_READ_TTx200_PROCESS(Globals.dserial, Globals.MY_PROCESS_DATA) = Globals.FT_ERRORS.FT_OK Then

            If Globals.TX_CONFIG.config_output_int(1) = 19 And Globals.TX_CONFIG.config_output_int(0) = 0 Then

                ' Only the input signal, PROCESS_DATA(1), is range checked against in_min/in_max.
                ' When it is out of range, both the signal and the process label show "Range",
                ' while the two output labels are still updated.
                If (Globals.MY_PROCESS_DATA.PROCESS_DATA(1) > in_max) Or (Globals.MY_PROCESS_DATA.PROCESS_DATA(1) < in_min) Then
                    lblIn1Signal.Text = "Range"
                    lblCh1Proces.Text = "Range"
                Else
                    ' The digit pattern sets the decimals: the signal is shown to three places,
                    ' the process value to one, the mA output to three and the percent output to
                    ' two.
                    lblIn1Signal.Text = Format(Globals.MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")

                    lblCh1Proces.Text = Format(Globals.MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0")

                End If


                lblOut1Signal.Text = Format(Globals.MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000")

                lblCh1PerOut.Text = Format(Globals.MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")

            End If

            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
L0:

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Returns True on failure and False, the default, on success. Both failure paths close the
    ''' port, so the next device call has to open it again.
    ''' </summary>
    Private Function read_device_into_TX_CONFIG() As Boolean
        On Error GoTo L0


        Dim my_write_result As Globals.FT_ERRORS


        ' Fills Globals.TX_CONFIG from the device; the identity checks in the callers read the
        ' config_output_int values that this call leaves there.
        my_write_result = USB_LOOP.Command_READ_TTx200_CONFIG(Globals.dserial, Globals.TX_CONFIG)

        If my_write_result <> Globals.FT_ERRORS.FT_OK Then
            On Error GoTo L0

            MsgBox("Error reading Config", MsgBoxStyle.Exclamation)

            read_device_into_TX_CONFIG = True

            USB_FTDI.Close_Port()

            Exit Function


        Else
            Exit Function

' Any raised error in this function, including one from the USB call, lands here and is reported
' as "Error  reading device".
L0:

            MessageBox.Show("Error  reading device")
            USB_FTDI.Close_Port()
            read_device_into_TX_CONFIG = True 'error

        End If

    End Function
    ''' <summary>
    ''' Sends Globals.TX_CONFIG to the device. It returns True after either a non-OK result or a
    ''' raised error, closing the port in both cases, and False otherwise.
    ''' </summary>
    Private Function write_TX_config_to_device() As Boolean
        ' returns False if no error

        On Error GoTo L0
        Dim my_write_result As Globals.FT_ERRORS

        my_write_result = USB_LOOP.Command_SET_TTx200_CONFIG(Globals.dserial, Globals.TX_CONFIG)

        If my_write_result <> Globals.FT_ERRORS.FT_OK Then
            On Error GoTo L0
            MsgBox("Error writing config", MsgBoxStyle.Exclamation)
            write_TX_config_to_device = True
            USB_FTDI.Close_Port()
        Else

            Exit Function
L0:

            MsgBox("Error writing config", MsgBoxStyle.Exclamation)
            write_TX_config_to_device = True

            USB_FTDI.Close_Port()
        End If
    End Function

    ''' <summary>
    ''' Returns True on failure, and also when Globals.loading is set. In that case the editor is left
    ''' unchanged and the port is closed.
    ''' </summary>
    Private Function write_TX_config_to_editor() As Boolean


        ' Any error below, including a NumericUpDown rejecting a value outside its
        ' Minimum/Maximum, goes to L0. That leaves the editor partly filled and the port closed.
        On Error GoTo L0
        Set_Update()

        If Globals.loading = True Then
            USB_FTDI.Close_Port()
            write_TX_config_to_editor = True
            Exit Function
        End If


        Set_Update()


        Mode = "RTD"


        LBLtITLE.Text = Globals.TX_CONFIG.title

        ' A 0 in config_input_byte(3) means the input is shown in ohms; any other value shows it
        ' as a percentage.
        If Globals.TX_CONFIG.config_input_byte(3) = 0 Then
            input_units = "ohms"
        Else
            input_units = "%"
        End If


        ' The bounds are converted with F = C × 1.8 + 32. For example, a °C range of -200 to 850
        ' becomes -328 to 1562.
        If deg_F <> 0 Then
            min_process = CDec(Globals.TX_CONFIG.config_input_float(2) * 1.8 + 32)

            max_process = CDec(Globals.TX_CONFIG.config_input_float(3) * 1.8 + 32)
        Else


            min_process = Globals.TX_CONFIG.config_input_float(2)
            max_process = Globals.TX_CONFIG.config_input_float(3)

        End If
        ' The bounds must be set before the values further down, because a NumericUpDown raises an
        ' error when given a value outside its range.
        UpDownOutLow.Minimum = min_process
        UpDownOutLow.Maximum = max_process
        UpDownOutHigh.Minimum = min_process

        UpDownOutHigh.Maximum = max_process
        in_min = Globals.TX_CONFIG.config_input_float(0)
        in_max = Globals.TX_CONFIG.config_input_float(1)

        PanelTempUnits.Visible = True

        lblOut1ProcessUnits.Visible = False
        txtSignalRangeLow.Text = (Format(min_process, "###0.0"))
        txtSignalRangeHigh.Text = (Format(max_process, "###0.0"))


        Labelerrorout.Visible = True

        ErrorOutSignal.Visible = True

        LabelOffset.Visible = True

        SensorOffset.Visible = True

        SensorOffset.Value = Globals.TX_CONFIG.config_output_floats(3)

        txtTagNumber1.Text = ((Globals.TX_CONFIG.tag_number))


        ' The filter is stored as 1 for "off" and otherwise as four times the editor value. For
        ' example, a stored 8 shows as 2; write_editor_into_TX_config reverses this.
        If Globals.TX_CONFIG.config_output_int(2) = 1 Then 'filter
            filter.Value = 0
        Else
            filter.Value = (Globals.TX_CONFIG.config_output_int(2) / 4)
        End If

        ' The error output value is clamped to the control's range here, unlike the output range
        ' values below, which are assigned without clamping.
        If Globals.TX_CONFIG.config_output_floats(2) > ErrorOutSignal.Maximum Then
            ErrorOutSignal.Value = ErrorOutSignal.Maximum
        Else

            If Globals.TX_CONFIG.config_output_floats(2) < ErrorOutSignal.Minimum Then
                ErrorOutSignal.Value = ErrorOutSignal.Minimum
            Else
                ' Rounds to one decimal by formatting, so 3.62 is shown as 3.6.
                ErrorOutSignal.Value = CDec(Format(Globals.TX_CONFIG.config_output_floats(2), "#0.0"))
            End If
        End If

        ' These are the stored °C values; every caller shown sets deg_F to 0 first, so they land
        ' in bounds that are also in °C.
        UpDownOutLow.Value = Globals.TX_CONFIG.config_output_floats(0)

        UpDownOutHigh.Value = Globals.TX_CONFIG.config_output_floats(1)

        upDownOut1Low.Value = Globals.TX_CONFIG.config_output_floats(4)

        UpDownOut1High.Value = Globals.TX_CONFIG.config_output_floats(5)

        Exit Function 'all ok

L0:
        MessageBox.Show("Error  reading config")
        USB_FTDI.Close_Port()
        write_TX_config_to_editor = True 'error
        Exit Function
    End Function
    ''' <summary>
    ''' Copies the editor controls into TX_CONFIG, converting °F back to °C when deg_F is set, and
    ''' then reapplies the process bounds to the output range controls. It has no error handler, so
    ''' errors pass to the caller's handler. It also runs whenever an output range control gets
    ''' focus.
    ''' </summary>
    Public Function write_editor_into_TX_config() As Boolean

        ' The raw tag text is stored here, replacing the CleanString version that
        ' txtTagNumber1_TextChanged stored.
        Globals.TX_CONFIG.tag_number = (txtTagNumber1.Text)


        If filter.Value = 0 Then
            Globals.TX_CONFIG.config_output_int(2) = 1 'filter
        Else
            Globals.TX_CONFIG.config_output_int(2) = CInt(filter.Value * 4) 'filter
        End If

        Globals.TX_CONFIG.config_output_int(3) = 0


        ' Restoring 19 keeps the model marker that the read and scan code check.
        Globals.TX_CONFIG.config_output_int(1) = 19

        If deg_F <> 0 Then
            ' For example, 212 °F gives (212 − 32) × 0.55555556 = 100.0000008 °C.
            Globals.TX_CONFIG.config_output_floats(0) = CDec((CDbl(UpDownOutLow.Value) - 32) * 0.55555556)

            Globals.TX_CONFIG.config_output_floats(1) = CDec((CDbl(UpDownOutHigh.Value) - 32) * 0.55555556)

        Else

            Globals.TX_CONFIG.config_output_floats(0) = UpDownOutLow.Value

            Globals.TX_CONFIG.config_output_floats(1) = UpDownOutHigh.Value

        End If

        Globals.TX_CONFIG.config_output_floats(2) = ErrorOutSignal.Value

        Globals.TX_CONFIG.config_output_floats(3) = SensorOffset.Value

        ' The output limits are always written as 4 and 20, whatever upDownOut1Low and
        ' UpDownOut1High show.
        Globals.TX_CONFIG.config_output_floats(4) = CDec(4) 'outputlimits.lsl

        Globals.TX_CONFIG.config_output_floats(5) = CDec(20) 'outputlimits.usl

        If deg_F <> 0 Then
            min_process = CDec(Globals.TX_CONFIG.config_input_float(2) * 1.8 + 32)
            max_process = CDec(Globals.TX_CONFIG.config_input_float(3) * 1.8 + 32)
        Else
            min_process = Globals.TX_CONFIG.config_input_float(2)
            max_process = Globals.TX_CONFIG.config_input_float(3)
        End If
        ' Setting these bounds again while a control is being entered can clamp its current value
        ' if the bounds have moved.
        UpDownOutLow.Minimum = min_process
        UpDownOutLow.Maximum = max_process
        UpDownOutHigh.Minimum = min_process
        UpDownOutHigh.Maximum = max_process


    End Function

    ''' <summary>
    ''' Loads the working copy of the configuration (the True argument) into TX_CONFIG and shows it
    ''' in °C. The update flag is then set, because the device no longer matches the editor.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.Click


        Me.Cursor = Cursors.WaitCursor

        Warning.Visible = True
        DegC.Checked = True     ' set c as default
        deg_F = 0
        get_VALNOTRA16xx_xml(True, PT100_PROBE_MODEL)
        write_TX_config_to_editor()

        Me.Cursor = Cursors.Default
        Set_Update()
    End Sub


    ''' <summary>
    ''' Each tick reads one set of process values, shows them, and appends them as one log row
    ''' numbered by Globals.EventCount. After a failed read Timerscan stays enabled, so the next
    ''' tick tries again.
    ''' </summary>
    Private Sub Timerscan_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timerscan.Tick
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor


        On Error GoTo L0

        If USB_LOOP.Command_READ_TTx200_PROCESS(Globals.dserial, Globals.MY_PROCESS_DATA) = Globals.FT_ERRORS.FT_OK Then

            ' The inner If repeats this test; both must pass before anything is shown or logged.
            If Globals.TX_CONFIG.config_output_int(1) = 19 And Globals.TX_CONFIG.config_output_int(0) = 0 Then

                If Globals.TX_CONFIG.config_output_int(1) = 19 And Globals.TX_CONFIG.config_output_int(0) = 0 Then
                    If (Globals.MY_PROCESS_DATA.PROCESS_DATA(1) > in_max) Or (Globals.MY_PROCESS_DATA.PROCESS_DATA(1) < in_min) Then
                        lblIn1Signal.Text = "Range"
                        Data_1 = "Range"
                        lblCh1Proces.Text = "Range"
                        Data_2 = "Range"
                    Else
                        lblIn1Signal.Text = Format(Globals.MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")
                        Data_1 = Format(Globals.MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")

                        lblCh1Proces.Text = Format(Globals.MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0")
                        Data_2 = Format(Globals.MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0")

                    End If
                    lblOut1Signal.Text = Format(Globals.MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000")
                    Data_3 = Format(Globals.MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000")
                    lblCh1PerOut.Text = Format(Globals.MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")
                    Data_4 = Format(Globals.MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")
                    ' Only the first four data columns are filled; Data_9 and Data_10 are passed
                    ' with whatever they already hold.
                    Data_5 = ""
                    Data_6 = ""
                    Data_7 = ""
                    Data_8 = ""
                    log(CStr(Globals.EventCount), Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, False, PT100_PROBE_MODEL, Supplier_Name)
                    ' The event number increases only when a row is logged, so the row numbers
                    ' have no gaps when a read fails.
                    Globals.EventCount = Globals.EventCount + 1


                End If
            End If

            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

L0:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Only shows the monitor panel with a "RECORD" label; it starts no reading and no timer.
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

    ''' <summary>
    ''' Starts a recording: it writes the header row (the True flag), refreshes the configuration,
    ''' logs the first reading and turns on Timerscan for the rest. The header order matches the
    ''' data: Signal is PROCESS_DATA(1), Temperature is (2), mAOutput is (4) and % Output is (3). If
    ''' the first process read fails, Timerscan is switched off and no data row is logged.
    ''' </summary>
    Private Sub start_scan()

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        On Error GoTo L0


        log("Event", "Signal", "Temperature.", "mAOutput", "% Output", "", "", "", "", "", "", True, PT100_PROBE_MODEL, Supplier_Name)

        ToolStripButtonScan.ForeColor = Color.Green

        ToolStripButtonRead_Click(1, Nothing)


        If USB_LOOP.Command_READ_TTx200_PROCESS(Globals.dserial, Globals.MY_PROCESS_DATA) = Globals.FT_ERRORS.FT_OK Then

            If Globals.TX_CONFIG.config_output_int(1) = 19 And Globals.TX_CONFIG.config_output_int(0) = 0 Then

                If (Globals.MY_PROCESS_DATA.PROCESS_DATA(1) > in_max) Or (Globals.MY_PROCESS_DATA.PROCESS_DATA(1) < in_min) Then
                    lblIn1Signal.Text = "Range"
                    Data_1 = "Range"
                    lblCh1Proces.Text = "Range"
                    Data_2 = "Range"
                Else
                    lblIn1Signal.Text = Format(Globals.MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")
                    Data_1 = Format(Globals.MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")
                    lblCh1Proces.Text = Format(Globals.MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0")
                    Data_2 = Format(Globals.MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0")

                End If


                lblOut1Signal.Text = Format(Globals.MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000")
                Data_3 = Format(Globals.MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000")
                lblCh1PerOut.Text = Format(Globals.MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")
                Data_4 = Format(Globals.MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")
                Data_5 = ""
                Data_6 = ""
                Data_7 = ""
                Data_8 = ""


                log(CStr(Globals.EventCount), Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, False, PT100_PROBE_MODEL, Supplier_Name)
                Globals.EventCount = Globals.EventCount + 1


            End If

            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Timerscan.Enabled = True


            Exit Sub
        End If

L0:

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Timerscan.Enabled = False


    End Sub

    ''' <summary>
    ''' Setting e.Handled to True discards the keystroke, so TrapKey's result decides which
    ''' characters reach the box.
    ''' </summary>
    Private Sub txtOut1ProcessHigh_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))

    End Sub
    Private Sub txtOut1ProcessLow_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))

    End Sub
    ''' <summary>
    ''' Runs on every keystroke, storing a CleanString copy of the tag and setting the update flag.
    ''' </summary>
    Private Sub txtTagNumber1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTagNumber1.TextChanged
        Globals.TX_CONFIG.tag_number = CleanString(txtTagNumber1.Text)
        Set_Update()
        Warning.Visible = True


    End Sub

    Private Sub txtOut1ProcessLow_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))

    End Sub
    ''' <summary>
    ''' Copies the lower output limit into slot 0 of config_output_floats.
    ''' </summary>
    Private Sub txtOut1ProcessLow_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)

        Globals.TX_CONFIG.config_output_floats(0) = upDownOut1Low.Value

    End Sub
    Private Sub txtOut1ProcessHigh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))

    End Sub
    Private Sub txtOut1ProcessHigh_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Globals.TX_CONFIG.config_output_floats(1) = UpDownOut1High.Value

    End Sub

    ''' <summary>
    ''' Commits the editor into TX_CONFIG first, because the XML saver writes from TX_CONFIG (the
    ''' False argument selects the file form over the working copy).
    ''' </summary>
    Private Sub ToolStripButtonFileSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.Click
        'Save the  configuration to an xml file
        Me.Cursor = Cursors.WaitCursor
        txtTagNumber1.Focus()

        write_editor_into_TX_config()

        Save_VALNOTRA16xx_Xml(False, PT100_PROBE_MODEL)
        Me.Cursor = Cursors.Default

    End Sub
    Private Sub ToolStripButtonFileLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileLoad.Click
        'load up a configuration from an xml file
        Me.Cursor = Cursors.WaitCursor
        DegC.Checked = True     ' set c as default
        deg_F = 0
        ' The same load as ToolStripButton1WorkingLoad_Click with False, followed by the same °C
        ' reset and editor refresh.
        get_VALNOTRA16xx_xml(False, PT100_PROBE_MODEL)
        write_TX_config_to_editor()
        Me.Cursor = Cursors.Default
        Warning.Visible = True
        Set_Update()
    End Sub
    Private Sub ToolStripButton1WorkingSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.Click

        Me.Cursor = Cursors.WaitCursor
        ' Colours the working-load button red after a working copy has been saved.
        ToolStripButton1WorkingLoad.ForeColor = Color.Red

        txtTagNumber1.Focus()
        write_editor_into_TX_config()
        Save_VALNOTRA16xx_Xml(True, PT100_PROBE_MODEL)
        Me.Cursor = Cursors.Default



    End Sub
    Private Sub DataGridChannel1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        write_editor_into_TX_config()

    End Sub

    ''' <summary>
    ''' Entering either output range control pushes the whole editor into TX_CONFIG and reapplies
    ''' its bounds, so TX_CONFIG tracks the editor even before a write.
    ''' </summary>
    Private Sub UpDownOutLow_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpDownOutLow.GotFocus
        write_editor_into_TX_config()

    End Sub
    ''' <summary>
    ''' Changing either range value only sets the update flag and the warning; the value reaches
    ''' TX_CONFIG on the next write_editor_into_TX_config.
    ''' </summary>
    Private Sub UpDownOutLow_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpDownOutLow.ValueChanged
        Set_Update()
        Warning.Visible = True

    End Sub
    Private Sub UpDownOutHigh_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpDownOutHigh.GotFocus
        write_editor_into_TX_config()
    End Sub
    Private Sub UpDownOutHigh_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpDownOutHigh.ValueChanged
        Set_Update()
        Warning.Visible = True

    End Sub
    ''' <summary>
    ''' Switches the output range controls to °F. The deg_F check stops a second conversion when the
    ''' event fires while °F is already in use.
    ''' </summary>
    Private Sub DegF_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DegF.CheckedChanged
        If DegF.Checked = True Then

            If deg_F <> 0 Then
                GoTo skip


            End If
            min_process = CDec(Globals.TX_CONFIG.config_input_float(2) * 1.8 + 32)
            max_process = CDec(Globals.TX_CONFIG.config_input_float(3) * 1.8 + 32)
            ' Both values are converted before the bounds change, because changing Minimum/Maximum
            ' could clamp the current °C values. For example, 100 °C becomes 212 °F, which stays
            ' inside the converted bounds because the conversion keeps the order.
            Dim newLowF As Decimal = CDec(UpDownOutLow.Value * 1.8 + 32)
            Dim newHighF As Decimal = CDec(UpDownOutHigh.Value * 1.8 + 32)
            UpDownOutLow.Minimum = min_process
            UpDownOutLow.Maximum = max_process
            UpDownOutHigh.Minimum = min_process
            UpDownOutHigh.Maximum = max_process
            UpDownOutLow.Value = newLowF
            UpDownOutHigh.Value = newHighF
            txtSignalRangeLow.Text = (Format(min_process, "###0.0"))
            txtSignalRangeHigh.Text = (Format(max_process, "###0.0"))

skip:
            deg_F = 1
            Warning.Visible = True


        End If
    End Sub
    ''' <summary>
    ''' Switches the output range controls back to °C, converting only when °F was in use; otherwise
    ''' it just clears deg_F.
    ''' </summary>
    Private Sub DegC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DegC.CheckedChanged
        If DegC.Checked = True Then
            If deg_F <> 0 Then


                ' The °C bounds are the raw input floats, the same ones write_TX_config_to_editor
                ' uses when deg_F is 0.
                min_process = Globals.TX_CONFIG.config_input_float(2)
                max_process = Globals.TX_CONFIG.config_input_float(3)

                ' Values are converted back to °C first, the bounds are narrowed, and the
                ' converted values are then held within the °C bounds. Example:
                ' 212 °F gives (212-32)*0.5555556 = 100.000008, held to a 100 °C maximum.
                Dim newLowC As Decimal = CDec(((UpDownOutLow.Value - 32) * 0.5555556))
                Dim newHighC As Decimal = CDec(((UpDownOutHigh.Value - 32) * 0.5555556))
                UpDownOutLow.Minimum = min_process
                UpDownOutLow.Maximum = max_process
                UpDownOutHigh.Minimum = min_process
                UpDownOutHigh.Maximum = max_process
                UpDownOutLow.Value = Math.Min(Math.Max(newLowC, UpDownOutLow.Minimum), UpDownOutLow.Maximum)
                UpDownOutHigh.Value = Math.Min(Math.Max(newHighC, UpDownOutHigh.Minimum), UpDownOutHigh.Maximum)
                txtSignalRangeLow.Text = (Format(min_process, "###0.0"))
                txtSignalRangeHigh.Text = (Format(max_process, "###0.0"))

            End If

            deg_F = 0
            Warning.Visible = True


        End If
    End Sub
    ''' <summary>
    ''' Unlike the range controls, the error output value is written to TX_CONFIG as soon as it
    ''' changes; this also happens when write_TX_config_to_editor sets it.
    ''' </summary>
    Private Sub ErrorOutSignal_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ErrorOutSignal.ValueChanged


        Globals.TX_CONFIG.config_output_floats(2) = ErrorOutSignal.Value

        Set_Update()
        Warning.Visible = True


    End Sub


End Class
