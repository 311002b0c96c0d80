' Lets a user edit, store and exchange the configuration of one transmitter model over USB. Timer1
' polls for a connected configurator and sets Globals.dserial, which every later read, write,
' process and calibration call uses; the device buttons stay disabled until a configurator
' answers. Configuration moves between the device, the shared Globals.VALNOTRA16x0_CONFIG and the
' form controls. Reads go from device to config to controls through config_to_editor, while writes
' and saves first copy the controls back with editorToconfig. The same shared config is saved to
' and loaded from XML files, either through file dialogs or through a fixed quick slot, and a
' calibration panel runs preset-then-store sequences for the 4 mA and 20 mA output points, input
' self-calibration and small output corrections.
Imports System.Threading
''' <summary>
''' Editor form for the single-model transmitter. It works on the shared Globals.VALNOTRA16x0_CONFIG and
''' Globals.VALNOTRA1700_PROCESS, and every device call goes to the serial held in Globals.dserial.
''' </summary>
Public Class VALNOTRA1603I
    Public PresentTab As Byte
    Public setup As Boolean
    ''' <summary>
    ''' When the user closes this form, CallingForm is shown again if it is set; the closing handler
    ''' then clears it, so it is shown only once.
    ''' </summary>
    Private CallingForm As Object
    Private filename, my_filename, my_time, my_date, my_units As String
    ''' <summary>
    ''' Records whether the last Timer1 poll found a configurator, so "SYNC DEVICE" is written only
    ''' when the state changes from not found to found, not on every tick.
    ''' </summary>
    Private connection, preview, edit, offset, edit_sensor As Boolean
    Private logTimer, logRate As Integer
    Private mlabel() As Label
    Private ConnectedTodevice As Boolean
    ''' <summary>
    ''' Set by InputSetup and used as the Minimum and Maximum of both range controls.
    ''' </summary>
    Private min_process As Decimal
    Private max_process As Decimal
#Region "Setup"
    Private in_min As Decimal
    Private in_max As Decimal
    ''' <summary>
    ''' writeicon, readicon and sync are flipped on each tick of Timer2, Timer3 and Timer5 to
    ''' alternate between two images, which makes the icon blink.
    ''' </summary>
    Private writeicon As Boolean
    Private readicon As Boolean
    Private sync As Boolean

    ''' <summary>
    ''' Runs for every close that is not cancelled, including the non-user closes that FormClosing
    ''' lets through. Both timers are stopped before the port is closed, so no later tick touches
    ''' it.
    ''' </summary>
    Private Sub VALNOTRA1603I_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Timer1.Enabled = False
        Timerscan.Enabled = False
        USB_FTDI.Close_Port()
    End Sub
    Private Sub VALNOTRA1603I_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only a user close, which includes Me.Close from the power button, is turned into a hide;
        ' shutdown and other close reasons fall through and the form really closes.
        If e.CloseReason <> System.Windows.Forms.CloseReason.UserClosing Then Exit Sub
        ' Cancelling keeps the form instance and its controls alive, so the form can be shown
        ' again later with its current values.
        e.Cancel = True
        Timerscan.Enabled = False
        Timer1.Enabled = False
        USB_FTDI.Close_Port()
        Me.Hide()
        If Not IsNothing(CallingForm) Then
            CallingForm.Show()
        End If
        CallingForm = Nothing
    End Sub
    Private Sub VALNOTRA1603I_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The help button and the calibration button are shown or hidden from global switches each
        ' time the form loads; the calibration panel always starts hidden.
        If Globals.HELP_ON = True Then
            help.Visible = True
        Else
            help.Visible = False
        End If
        If Customise.CALIBRATION_ON = False Then
            Calibration.Visible = False
        Else
            Calibration.Visible = True
        End If
        PanelCal.Visible = False
        Me.Text = Customise.VALNOTRA1603I_MODEL + " " + Customise.VALNOTRA1603I_TITLE

        Dim toolTip1 As New ToolTip()

        ' Set up the ToolTip text for the Object.


        Warning.Visible = True

        toolTip1.SetToolTip(Me.txtSignalRangeLow, " Low scale temperature/signal ")
        toolTip1.SetToolTip(Me.txtSignalRangeHigh, " High scale temperature/signal ")
        toolTip1.SetToolTip(Me.LowRange, "Select or enter low range temperature/process value for 4mA output")

        toolTip1.SetToolTip(Me.HighRange, "Select or enter high range temperature/process value for 20mA output")
        toolTip1.SetToolTip(ErrorSignal, "Select either upscale or downscale error signal on sensor failure")

        Warning.Visible = True
        ' Globals.loading brackets the control setup below so code that reads that flag can tell
        ' setup from user edits.
        Globals.loading = True
        ' All device buttons start disabled and the process panel starts hidden. Only Timer1
        ' enables them, and only once a configurator answers.
        Timerscan.Enabled = False
        Cursor = Cursors.Default
        Timer1.Enabled = True
        ToolStripButtonWrite.Enabled = False
        ToolStripButtonWrite.Visible = True
        ToolStripButtonRead.Enabled = False
        ToolStripButtonRead.Visible = True
        ToolStripSeparator1.Visible = False
        ToolStripSeparator2.Visible = False
        READPROCESS.Enabled = False
        READPROCESS.Visible = False
        Panel3.Visible = False
        Globals.loading = False

        ' DefaultToEditor runs after Globals.loading is back to False, so the control events it
        ' raises are not marked as setup.
        DefaultToEditor()

    End Sub
#Region "functions"

    ''' <summary>
    ''' Resets every field of the shared config to this model's defaults and then shows them, for
    ''' example a range of 4 to 20 and error index 1. The editor exposes only low_range, high_range
    ''' and up_scale; the other fields set here pass unchanged to the device and to saved files. It
    ''' is also the first step of a factory reset.
    ''' </summary>
    Public Sub DefaultToEditor()
        Globals.VALNOTRA16x0_CONFIG.tc_code = 0
        Globals.VALNOTRA16x0_CONFIG.up_scale = 1
        Globals.VALNOTRA16x0_CONFIG.units = 3
        Globals.VALNOTRA16x0_CONFIG.model_type = Globals.VALNOTRA1603I
        Globals.VALNOTRA16x0_CONFIG.vout_range = 0
        Globals.VALNOTRA16x0_CONFIG.action_A = 1
        Globals.VALNOTRA16x0_CONFIG.action_B = 1
        Globals.VALNOTRA16x0_CONFIG.spare = 0
        Globals.VALNOTRA16x0_CONFIG.low_range = 4
        Globals.VALNOTRA16x0_CONFIG.high_range = 20
        Globals.VALNOTRA16x0_CONFIG.low_trim = 0
        Globals.VALNOTRA16x0_CONFIG.high_trim = 0
        Globals.VALNOTRA16x0_CONFIG.setpoint_A = 12
        Globals.VALNOTRA16x0_CONFIG.hyst_A = 0.1
        Globals.VALNOTRA16x0_CONFIG.setpoint_B = 12
        Globals.VALNOTRA16x0_CONFIG.hyst_B = 0.1
        config_to_editor()
    End Sub


    ''' <summary>
    ''' The pattern "###0.000" always gives at least one integer digit and exactly three decimals,
    ''' so 12.3456 shows as 12.346 and 0.5 as 0.500.
    ''' </summary>
    Private Sub ProcessToEditor()
        ElectricalSiganl.Text = Format(Globals.VALNOTRA1700_PROCESS.elec_value, "###0.000")
        ProcessData.Text = Format(Globals.VALNOTRA1700_PROCESS.process_variable, "###0.000")

    End Sub

    ''' <summary>
    ''' Polls for a configurator on each tick. The timer is off while the body runs and is turned
    ''' back on at its end, so a slow check cannot overlap the next tick. "USBCON" is tried first
    ''' and "USBCON_KOS" only when the first is absent; whichever answers becomes Globals.dserial.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        If USB_FTDI.IsDeviceConnected("USBCON") = Globals.FT_ERRORS.FT_OK Then
            Globals.dserial = "USBCON"
            ToolStripButtonWrite.Enabled = True
            ToolStripButtonWrite.Visible = True
            ToolStripButtonRead.Enabled = True
            ToolStripButtonRead.Visible = True
            READPROCESS.Enabled = True
            READPROCESS.Visible = True
            Panel3.Visible = True
            ' Thread.Sleep blocks the form's thread for 200 ms on every tick that finds a device.
            Thread.Sleep(200)
            ToolStripSeparator1.Visible = True
            ToolStripSeparator2.Visible = True

            If connection = False Then
                Warning.Text = "SYNC DEVICE"
                Warning.Visible = True
                connection = True
            End If
        Else
            If USB_FTDI.IsDeviceConnected("USBCON_KOS") = Globals.FT_ERRORS.FT_OK Then
                Globals.dserial = "USBCON_KOS"
                ToolStripButtonWrite.Enabled = True
                ToolStripButtonWrite.Visible = True
                ToolStripButtonRead.Enabled = True
                ToolStripButtonRead.Visible = True
                READPROCESS.Enabled = True
                READPROCESS.Visible = True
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
                ' With no configurator, Globals.dserial becomes "NO_DEVICE", the read and write
                ' buttons stay visible but disabled, and the port is closed on every such tick.
                Globals.dserial = "NO_DEVICE"
                ToolStripButtonWrite.Enabled = False
                ToolStripButtonWrite.Visible = True
                ToolStripButtonRead.Enabled = False
                ToolStripButtonRead.Visible = True
                READPROCESS.Enabled = False
                READPROCESS.Visible = False

                Panel3.Visible = False

                ToolStripSeparator1.Visible = False
                ToolStripSeparator2.Visible = False
                connection = False
                Warning.Visible = True
                Warning.Text = "NO CONFIGURATOR"
                USB_FTDI.Close_Port()

            End If
        End If

        Timer1.Enabled = True
    End Sub
    ''' <summary>
    ''' Reads the device configuration into the shared config and shows it only when model_type
    ''' matches this model. A failed read or another model leaves the controls and the warning as
    ''' they were. The handler ignores its sender and args, which lets READPROCESS and start_scan
    ''' call it directly with (1, Nothing). Timer1 is held off during the read so the poll does not
    ''' use the port at the same time.
    ''' </summary>
    Private Sub ToolStripButtonRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.Click
        Me.Cursor = Cursors.WaitCursor
        Timer1.Enabled = False
        Dim ftStatus As Globals.FT_ERRORS
        ftStatus = USB_LOOP.Command_READ_VALNOTRA2XX_CONFIG(Globals.dserial, Globals.VALNOTRA16x0_CONFIG)
        If ftStatus <> Globals.FT_ERRORS.FT_OK Then
            MsgBox("UpLoad did not work, check device is connected")
            Timer1.Enabled = True
            Cursor = Cursors.Default
            Exit Sub
        End If
        If Globals.VALNOTRA16x0_CONFIG.model_type = Globals.VALNOTRA1603I Then
            ' Setting Globals.loading around config_to_editor marks the control changes it causes
            ' as coming from the device rather than from the user.
            Globals.loading = True
            config_to_editor()
            Globals.loading = False
        Else
            MsgBox("Wrong device connected")
            Timer1.Enabled = True
            Cursor = Cursors.Default
            Exit Sub
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' The warning is hidden only after a successful read of a matching model, since the
        ' controls then equal the device.
        Warning.Visible = False
    End Sub

    ''' <summary>
    ''' Sends the edited values to the device. The process displays are cleared first, so readings
    ''' taken under the old configuration are not shown beside the new one. An exception or a failed
    ''' write reaches DError, where the warning stays visible; a failed write shows two messages,
    ''' the one from config_to_device and "error loading data".
    ''' </summary>
    Private Sub ToolStripButtonWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo DError
        clear_process_data()
        ' editorToconfig always returns False. config_to_device returns True when the reply is not
        ' OK or an exception was raised.
        If editorToconfig = True Then GoTo DError
        If config_to_device() = True Then GoTo DError

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Warning.Visible = False
        MessageBox.Show("Configuration Successfully Sent To Device")
        Exit Sub
DError:
        MsgBox("error loading data")
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Warning.Visible = True
        Me.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Handles READPROCESS. It first re-reads the configuration through ToolStripButtonRead_Click,
    ''' then takes one process reading and shows the electrical value, the process variable and the
    ''' mA output. A non-OK reply leaves the three displays unchanged. The input self-calibration
    ''' handlers call it afterwards to refresh the screen.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo DError
        ToolStripButtonRead_Click(1, Nothing)

        ' The inner read sets the cursor back to default, so the wait cursor is set again for the
        ' process read.
        Me.Cursor = Cursors.WaitCursor
        Dim ftStatus As Globals.FT_ERRORS
        ftStatus = USB_LOOP.Command_READ_PROCESS(Globals.dserial, Globals.VALNOTRA1700_PROCESS)

        If ftStatus = Globals.FT_ERRORS.FT_OK Then
            ElectricalSiganl.Text = Format(Globals.VALNOTRA1700_PROCESS.elec_value, "###0.000")
            ProcessData.Text = Format(Globals.VALNOTRA1700_PROCESS.process_variable, "###0.000")
            mAOUT.Text = Format(Globals.VALNOTRA1700_PROCESS.ma_out, "###0.000")
        End If
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
DError:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

    End Sub


    ''' <summary>
    ''' Reads into Globals.TX_CONFIG with the USB_FTDI command instead of the USB_LOOP commands used
    ''' elsewhere. A non-OK status shows a message, closes the port and returns False. An exception
    ''' returns True. Success returns the default False.
    ''' </summary>
    Private Function read_device_into_TX_CONFIG() As Boolean
        On Error GoTo DError
        Dim ftStatus As Globals.FT_ERRORS
        ftStatus = USB_FTDI.Command_READ_CONFIG(Globals.dserial, Globals.TX_CONFIG, 1)
        If ftStatus <> Globals.FT_ERRORS.FT_OK Then
            On Error GoTo DError
            MsgBox("Error reading Config", MsgBoxStyle.Exclamation)
            read_device_into_TX_CONFIG = False
            USB_FTDI.Close_Port()
            Exit Function
        End If
        
        Exit Function
DError:
        MessageBox.Show("Error  reading device")
        USB_FTDI.Close_Port()
        read_device_into_TX_CONFIG = True
        Exit Function
    End Function
 
    ''' <summary>
    ''' Returns True on an exception, and on a non-OK status, which shows a message and closes the
    ''' port.
    ''' </summary>
    Private Function config_to_device() As Boolean


        On Error GoTo DError
        Dim ftStatus As Globals.FT_ERRORS
        ftStatus = USB_LOOP.Command_WRITE_VALNOTRA2XX_CONFIG(Globals.dserial, Globals.VALNOTRA16x0_CONFIG)
        If ftStatus <> Globals.FT_ERRORS.FT_OK Then
            On Error GoTo DError
            MsgBox("Error writing config", MsgBoxStyle.Exclamation)
            config_to_device = True
            USB_FTDI.Close_Port()
            Exit Function
        End If
        ' Only this False lets the write and factory-reset handlers go on to report success.
        config_to_device = False
        Exit Function
DError:
        MsgBox("Error writing config", MsgBoxStyle.Exclamation)
        config_to_device = True
        USB_FTDI.Close_Port()
        Exit Function
    End Function
    ''' <summary>
    ''' Shows the shared config in the controls. InputSetup runs first, so the range controls have
    ''' their -10 to 25 limits before any value is assigned. A NumericUpDown raises an exception for
    ''' a value outside its limits, so a low_range of 30 jumps to DError and leaves HighRange at the
    ''' 25 that InputSetup gave it. Returns True only after such an error; otherwise it returns the
    ''' default False.
    ''' </summary>
    Private Function config_to_editor() As Boolean
        On Error GoTo DError
        InputSetup()
        ' Formatting rounds before the value goes back to Decimal. For example, high_range 12.345
        ' shows as 12.35, and low_range 4.006 shows as 4.01.
        LowRange.Value = Format(Globals.VALNOTRA16x0_CONFIG.low_range, "###0.00")
        HighRange.Value = Format(Globals.VALNOTRA16x0_CONFIG.high_range, "###0.00")

        ' up_scale is used directly as the list index, so 0 picks the first error-signal choice
        ' and 1 the second; an index outside the list raises an exception and lands on DError.
        ErrorSignal.SelectedIndex = Globals.VALNOTRA16x0_CONFIG.up_scale
        ' After any load into the controls the warning is shown, since the controls may no longer
        ' match the device.
        Warning.Visible = True

        Exit Function
DError:
        MessageBox.Show("Error  reading config")
        USB_FTDI.Close_Port()

        Return True : Exit Function
    End Function
    ''' <summary>
    ''' Copies the three editable controls back into the shared config and forces units to 3 and
    ''' model_type to this model. Forcing model_type makes every file and every write identify as
    ''' this model, which the read check and the file loader depend on. All other fields keep
    ''' whatever the shared config already held.
    ''' </summary>
    Function editorToconfig() As Boolean
        editorToconfig = False

        Globals.VALNOTRA16x0_CONFIG.units = 3
        Globals.VALNOTRA16x0_CONFIG.high_range = HighRange.Value
        Globals.VALNOTRA16x0_CONFIG.low_range = LowRange.Value
        Globals.VALNOTRA16x0_CONFIG.up_scale = ErrorSignal.SelectedIndex
        Globals.VALNOTRA16x0_CONFIG.model_type = Globals.VALNOTRA1603I

    End Function


    ''' <summary>
    ''' Loads the quick-slot file for this model name, with quick set to True. config_to_editor runs
    ''' even if the load stopped early, for example on an empty slot; in that case the controls are
    ''' refreshed from the unchanged shared config.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        get_VALNOTRA1603I_xml(True, Customise.VALNOTRA1603I_MODEL)
        config_to_editor()
        Me.Cursor = Cursors.Default
        Warning.Visible = True
        Timer1.Enabled = True
    End Sub


    ''' <summary>
    ''' Runs repeatedly once start_scan has enabled Timerscan. Each tick takes one process reading
    ''' and, on a good reply, refreshes the three displays. Timer1 is paused during the read so the
    ''' device poll does not share the port.
    ''' </summary>
    Private Sub Timerscan_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timerscan.Tick
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo DError
        Dim ftStatus As Globals.FT_ERRORS
        ftStatus = USB_LOOP.Command_READ_PROCESS(Globals.dserial, Globals.VALNOTRA1700_PROCESS)
        If ftStatus <> Globals.FT_ERRORS.FT_OK Then Exit Sub
        ElectricalSiganl.Text = Format(Globals.VALNOTRA1700_PROCESS.elec_value, "###0.000")
        ProcessData.Text = Format(Globals.VALNOTRA1700_PROCESS.process_variable, "###0.000")
        mAOUT.Text = Format(Globals.VALNOTRA1700_PROCESS.ma_out, "###0.000")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
DError:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Has no Handles clause here and only forwards to start_scan.
    ''' </summary>
    Private Sub ToolStripButtonScan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        start_scan()

    End Sub

    ''' <summary>
    ''' Starts continuous monitoring. It re-reads the configuration, takes one process reading, and
    ''' enables Timerscan for further readings only if that reading succeeds. An exception disables
    ''' Timerscan, so a failed start leaves scanning off.
    ''' </summary>
    Private Sub start_scan()
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo DError
        ToolStripButtonRead_Click(1, Nothing)
        Dim ftStatus As Globals.FT_ERRORS
        ftStatus = USB_LOOP.Command_READ_PROCESS(Globals.dserial, Globals.VALNOTRA1700_PROCESS)
        If ftStatus <> Globals.FT_ERRORS.FT_OK Then Exit Sub
        ElectricalSiganl.Text = Format(Globals.VALNOTRA1700_PROCESS.elec_value, "###0.000")
        ProcessData.Text = Format(Globals.VALNOTRA1700_PROCESS.process_variable, "###0.000")
        mAOUT.Text = Format(Globals.VALNOTRA1700_PROCESS.ma_out, "###0.000")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Timerscan.Enabled = True
        Exit Sub
DError:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Timerscan.Enabled = False
    End Sub

    ''' <summary>
    ''' These four key handlers have no Handles clause here. Each passes the code of the typed
    ''' character to XML_file_Handler.TrapKey and sets Handled to the result; True makes the control
    ''' drop the key.
    ''' </summary>
    Private Sub txtOut1ProcessHigh_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        e.Handled = XML_file_Handler.TrapKey(Asc(e.KeyChar))

    End Sub
    Private Sub txtOut1ProcessLow_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        e.Handled = XML_file_Handler.TrapKey(Asc(e.KeyChar))
    End Sub
    Private Sub txtOut1ProcessLow_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        e.Handled = XML_file_Handler.TrapKey(Asc(e.KeyChar))

    End Sub
    Private Sub txtOut1ProcessHigh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        e.Handled = XML_file_Handler.TrapKey(Asc(e.KeyChar))

    End Sub


    ''' <summary>
    ''' editorToconfig runs first, so the file records what the controls show now rather than the
    ''' last read or load. Passing 0 makes Save_VALNOTRA1603I_Xml use the file dialog.
    ''' </summary>
    Private Sub ToolStripButtonFileSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.Click
        Me.Cursor = Cursors.WaitCursor
        editorToconfig()
        Save_VALNOTRA1603I_Xml(0, Customise.VALNOTRA1603I_MODEL)
        Me.Cursor = Cursors.Default
        Warning.Visible = True
    End Sub


    ''' <summary>
    ''' Passing 0 makes get_VALNOTRA1603I_xml ask for a file. A cancelled dialog leaves the shared
    ''' config unchanged, and config_to_editor then simply redisplays it.
    ''' </summary>
    Private Sub ToolStripButtonFileLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileLoad.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        get_VALNOTRA1603I_xml(0, Customise.VALNOTRA1603I_MODEL)
        config_to_editor()
        Me.Cursor = Cursors.Default
        Warning.Visible = True
        Timer1.Enabled = True
    End Sub


    ''' <summary>
    ''' Saves to the fixed quick slot, since 1 converts to True. The Load-quick button is turned
    ''' red, and its mouse handlers only switch between black and blue, so the red stays on as a
    ''' sign that the slot has been written since this form instance was created.
    ''' </summary>
    Private Sub ToolStripButton1WorkingSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.Click
        ToolStripButton1WorkingLoad.ForeColor = Color.Red
        Me.Cursor = Cursors.WaitCursor
        editorToconfig()
        Save_VALNOTRA1603I_Xml(1, Customise.VALNOTRA1603I_MODEL)
        Me.Cursor = Cursors.Default
        Warning.Visible = True
    End Sub

    Private Sub clear_process_data()
        ElectricalSiganl.Text = ""
        ProcessData.Text = ""
        mAOUT.Text = ""

    End Sub
    Private Sub ToolStripButtonHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles help.Click
        MessageBox.Show("For additional help please refer to suppliers web site for the latest issue data sheet and user manual. Web site address is printed on the product label.")
    End Sub

    ''' <summary>
    ''' Fixes the editable range at -10 to 25 in "mA". These bounds are written to the two signal
    ''' labels and to the limits of both range controls. Setting both values to the bounds also
    ''' fires their ValueChanged handlers, which show the warning.
    ''' </summary>
    Private Sub InputSetup()
        min_process = -10
        max_process = 25
        my_units = "mA"

        txtSignalRangeLow.Text = min_process
        txtSignalRangeHigh.Text = max_process
        lblUnits1.Text = my_units
        lblUnits2.Text = my_units
        LowRange.Minimum = min_process
        LowRange.Maximum = max_process
        HighRange.Minimum = min_process
        HighRange.Maximum = max_process
        LowRange.Value = min_process
        HighRange.Value = max_process
        Warning.Visible = True
    End Sub


    Private Sub cboUnitsEdit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        InputSetup()
    End Sub

#End Region

    ''' <summary>
    ''' Writes the shared config to an XML file. With quick True the file goes to the fixed slot
    ''' path, built from common application data, the supplier name and filename_quick. With quick
    ''' False the path comes from Welcome's save dialog and is kept in Globals.config_apppath to
    ''' preset the next dialog. A cancelled dialog writes nothing.
    ''' </summary>
    Public Sub Save_VALNOTRA1603I_Xml(ByVal quick As Boolean, ByVal filename_quick As String)
        ' This local my_filename hides the field of the same name, so the field is left untouched.
        Dim my_filename As String
        Dim timedate As DateTime
        Dim sfolder As specialfolder = New specialfolder

        timedate = DateTime.Now
        my_filename = Nothing

        Dim doc As New Xml.XmlDocument()

        If quick = True Then
            ' This path must match the one built in get_VALNOTRA1603I_xml.
            my_filename = sfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\" + "quick\" + filename_quick + ".xml"

        Else
            Welcome.SaveFileDialog.Title = "Save File"
            ' The filter holds two identical xml entries; FilterIndex counts from one, so 2
            ' selects the second entry.
            Welcome.SaveFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
            Welcome.SaveFileDialog.FileName = Globals.config_apppath
            Welcome.SaveFileDialog.FilterIndex = 2
            Welcome.SaveFileDialog.RestoreDirectory = True

            If Welcome.SaveFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                ' Open a file to save the information

                my_filename = Welcome.SaveFileDialog.FileName
                Globals.config_apppath = Welcome.SaveFileDialog.FileName


            Else
                MessageBox.Show("File save abandoned")
                Exit Sub
            End If
        End If

        ' XmlTextWriter creates the file and replaces any file already at that path;
        ' WriteStartDocument(True) adds standalone="yes" to the declaration.
        Dim FS As New Xml.XmlTextWriter(my_filename, System.Text.Encoding.UTF8)

        FS.WriteStartDocument(True)
        FS.Formatting = Xml.Formatting.Indented
        FS.Indentation = 2

        ' get_VALNOTRA1603I_xml reads tables by position, so the order DATE, FILE, MODEL, CONFIG and
        ' the element names must not change.
        FS.WriteStartElement("DataSet")

        FS.WriteStartElement("DATE")
        FS.WriteStartElement("FILE_CREATED")
        ' The date is written through an implicit conversion to string, so its text follows the
        ' current culture; the loader never reads it back.
        FS.WriteString(timedate)
        FS.WriteEndElement()
        FS.WriteEndElement() '/Date
        FS.WriteStartElement("FILE")
        FS.WriteStartElement("NAME")
        FS.WriteString(my_filename)
        FS.WriteEndElement()
        FS.WriteEndElement() '/FILE
        FS.WriteStartElement("MODEL")

        FS.WriteStartElement("TYPE")
        ' TYPE holds the model name passed in, and get_VALNOTRA1603I_xml rejects a file whose TYPE
        ' differs from the name it is given.
        FS.WriteString(filename_quick)
        FS.WriteEndElement() '/TYPE
        FS.WriteEndElement() '/MODEL

        FS.WriteStartElement("CONFIG")

        FS.WriteStartElement("RANGE")
        ' WriteValue writes numbers in XML format, with a point as the decimal separator in every
        ' culture, which matches the InvariantCulture conversions on load; low_range 4.5 is
        ' written as 4.5 and read back as 4.5.
        FS.WriteValue(Globals.VALNOTRA16x0_CONFIG.tc_code)
        FS.WriteEndElement() '/RANGE

        FS.WriteStartElement("ERROR")
        FS.WriteValue(Globals.VALNOTRA16x0_CONFIG.up_scale)
        FS.WriteEndElement() '/ERROR


        FS.WriteStartElement("UNITS")
        ' units, action_A and action_B are written as text through WriteString with an implicit
        ' conversion, not through WriteValue; the loader reads them back by implicit conversion.
        FS.WriteString(Globals.VALNOTRA16x0_CONFIG.units)
        FS.WriteEndElement() '/ units

        ' This MODEL element sits inside CONFIG and holds the numeric model_type; it is separate
        ' from the top-level MODEL element that holds TYPE.
        FS.WriteStartElement("MODEL")
        FS.WriteValue(Globals.VALNOTRA16x0_CONFIG.model_type)
        FS.WriteEndElement() '/ MODEL


        FS.WriteStartElement("OUTPUT_RANGE")
        FS.WriteValue(Globals.VALNOTRA16x0_CONFIG.vout_range)
        FS.WriteEndElement() '/OUTPUT_RANGE


        FS.WriteStartElement("TRIP_A_ACTION")
        FS.WriteString(Globals.VALNOTRA16x0_CONFIG.action_A)
        FS.WriteEndElement() '/TRIP_A_ACTION

        FS.WriteStartElement("TRIP_B_ACTION")
        FS.WriteString(Globals.VALNOTRA16x0_CONFIG.action_B)
        FS.WriteEndElement() '/TRIP_B_ACTION

        FS.WriteStartElement("SPARE")
        FS.WriteValue(Globals.VALNOTRA16x0_CONFIG.spare)
        FS.WriteEndElement() '/SPARE

        FS.WriteStartElement("LOW_RANGE")
        FS.WriteValue(Globals.VALNOTRA16x0_CONFIG.low_range)
        FS.WriteEndElement() '/LOW_RANGE

        FS.WriteStartElement("HIGH_RANGE")
        FS.WriteValue(Globals.VALNOTRA16x0_CONFIG.high_range)
        FS.WriteEndElement() '/HIGH_RANGE

        FS.WriteStartElement("LOW_TRIM")
        FS.WriteValue(Globals.VALNOTRA16x0_CONFIG.low_trim)
        FS.WriteEndElement() '/LOW_TRIM

        FS.WriteStartElement("HIGH_TRIM")
        FS.WriteValue(Globals.VALNOTRA16x0_CONFIG.high_trim)
        FS.WriteEndElement() '/HIGH_TRIM

        FS.WriteStartElement("TRIP_A_SETPOINT")
        FS.WriteValue(Globals.VALNOTRA16x0_CONFIG.setpoint_A)
        FS.WriteEndElement() '/TRIP_A_SETPOINT

        FS.WriteStartElement("TRIP_A_DEADBAND")
        FS.WriteValue(Globals.VALNOTRA16x0_CONFIG.hyst_A)
        FS.WriteEndElement() '/TRIP_A_DEADBAND

        FS.WriteStartElement("TRIP_B_SETPOINT")
        FS.WriteValue(Globals.VALNOTRA16x0_CONFIG.setpoint_B)
        FS.WriteEndElement() '/TRIP_B_SETPOINT

        FS.WriteStartElement("TRIP_B_DEADBAND")
        FS.WriteValue(Globals.VALNOTRA16x0_CONFIG.hyst_B)
        FS.WriteEndElement() '/TRIP_B_DEADBAND

        FS.WriteEndElement() '/CONFIG
        FS.WriteEndElement() '/Dataset
        FS.WriteEndDocument()
        FS.Close()
    End Sub


    ''' <summary>
    ''' Loads a saved file into the shared config. A missing quick file shows "Memory is empty." and
    ''' changes nothing, and so does a cancelled dialog. DataSet.ReadXml infers tables from the
    ''' nested elements, and those tables are reached by position: 0 DATE, 1 FILE, 2 MODEL, 3
    ''' CONFIG. A file that yields fewer than four tables is rejected.
    ''' </summary>
    Public Sub get_VALNOTRA1603I_xml(ByVal quick As Boolean, ByVal filename_quick As String)
        Dim myDataSet As New DataSet
        Dim my_filename As String = ""
        Dim sfolder As specialfolder = New specialfolder

        If quick = True Then
            ' open file stored in memory
            my_filename = sfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\" + "quick\" + filename_quick + ".xml"

            If System.IO.File.Exists(my_filename) Then

            Else
                MessageBox.Show("Memory is empty.")
                Exit Sub
            End If
        Else

            With Welcome.LoadFileDialog
                .Title = "Open Existing File"
                .FileName = Globals.config_apppath
                .Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
                .FilterIndex = 2
                .RestoreDirectory = True

                If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    my_filename = .FileName
                    Globals.config_apppath = .FileName
                Else
                    Exit Sub
                End If
            End With
        End If

        myDataSet.ReadXml(my_filename)

        If myDataSet.Tables.Count > 3 Then
            Dim vindex As Integer
            ' Rows are counted on the DATE table. A file written by Save_VALNOTRA1603I_Xml has one
            ' of each element, so the loop runs once with vindex 0 and reads row 0 of MODEL and
            ' CONFIG.
            For vindex = 0 To myDataSet.Tables(0).Rows.Count - 1

                ' The TYPE text must equal the model name passed in. A file saved under another
                ' model's name is refused, and the shared config keeps its values.
                If myDataSet.Tables(2).Rows(vindex).Item("TYPE") = filename_quick Then
                    ' The whole-number and code fields are assigned from the cell objects by
                    ' implicit conversion.
                    Globals.VALNOTRA16x0_CONFIG.tc_code = myDataSet.Tables(3).Rows(vindex).Item("RANGE")
                    Globals.VALNOTRA16x0_CONFIG.up_scale = myDataSet.Tables(3).Rows(vindex).Item("ERROR")
                    Globals.VALNOTRA16x0_CONFIG.units = myDataSet.Tables(3).Rows(vindex).Item("UNITS")
                    Globals.VALNOTRA16x0_CONFIG.model_type = myDataSet.Tables(3).Rows(vindex).Item("MODEL")
                    Globals.VALNOTRA16x0_CONFIG.vout_range = myDataSet.Tables(3).Rows(vindex).Item("OUTPUT_RANGE")
                    Globals.VALNOTRA16x0_CONFIG.action_A = myDataSet.Tables(3).Rows(vindex).Item("TRIP_A_ACTION")
                    Globals.VALNOTRA16x0_CONFIG.action_B = myDataSet.Tables(3).Rows(vindex).Item("TRIP_B_ACTION")
                    Globals.VALNOTRA16x0_CONFIG.spare = myDataSet.Tables(3).Rows(vindex).Item("SPARE")
                    ' The decimal fields are parsed with InvariantCulture, so a file written with
                    ' a point separator loads the same on a machine that uses a comma; "4.5" gives
                    ' 4.5 in both cases.
                    Globals.VALNOTRA16x0_CONFIG.low_range = Convert.ToDecimal(myDataSet.Tables(3).Rows(vindex).Item("LOW_RANGE"), Globalization.CultureInfo.InvariantCulture)
                    Globals.VALNOTRA16x0_CONFIG.high_range = Convert.ToDecimal(myDataSet.Tables(3).Rows(vindex).Item("HIGH_RANGE"), Globalization.CultureInfo.InvariantCulture)
                    Globals.VALNOTRA16x0_CONFIG.low_trim = Convert.ToDecimal(myDataSet.Tables(3).Rows(vindex).Item("LOW_TRIM"), Globalization.CultureInfo.InvariantCulture)
                    Globals.VALNOTRA16x0_CONFIG.high_trim = Convert.ToDecimal(myDataSet.Tables(3).Rows(vindex).Item("HIGH_TRIM"), Globalization.CultureInfo.InvariantCulture)
                    Globals.VALNOTRA16x0_CONFIG.setpoint_A = Convert.ToDecimal(myDataSet.Tables(3).Rows(vindex).Item("TRIP_A_SETPOINT"), Globalization.CultureInfo.InvariantCulture)
                    Globals.VALNOTRA16x0_CONFIG.hyst_A = Convert.ToDecimal(myDataSet.Tables(3).Rows(vindex).Item("TRIP_A_DEADBAND"), Globalization.CultureInfo.InvariantCulture)
                    Globals.VALNOTRA16x0_CONFIG.setpoint_B = Convert.ToDecimal(myDataSet.Tables(3).Rows(vindex).Item("TRIP_B_SETPOINT"), Globalization.CultureInfo.InvariantCulture)
                    Globals.VALNOTRA16x0_CONFIG.hyst_B = Convert.ToDecimal(myDataSet.Tables(3).Rows(vindex).Item("TRIP_B_DEADBAND"), Globalization.CultureInfo.InvariantCulture)
                Else
                    MessageBox.Show("Incorrect  file for this model")
                End If
            Next

        Else
            MessageBox.Show("Incorrect  file for this model")
        End If
    End Sub

    ''' <summary>
    ''' Any change to the range or error-signal controls shows the warning, marking the controls as
    ''' different from the device until the next successful read or write. These handlers also fire
    ''' during config_to_editor and InputSetup.
    ''' </summary>
    Private Sub LowRange_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LowRange.ValueChanged
        Warning.Visible = True
    End Sub

    Private Sub HighRange_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles HighRange.ValueChanged
        Warning.Visible = True
    End Sub

    Private Sub ErrorSignal_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ErrorSignal.SelectedIndexChanged
        Warning.Visible = True
    End Sub

    ''' <summary>
    ''' Every repaint of Panel2 shows the warning again, so a warning hidden after a read or write
    ''' reappears the next time that panel paints.
    ''' </summary>
    Private Sub Panel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel2.Paint
        Warning.Visible = True
    End Sub

    ''' <summary>
    ''' Me.Close counts as a user close, so FormClosing hides the form instead of disposing it.
    ''' </summary>
    Private Sub ToolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub

    Private Sub Calibration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calibration.Click
        PanelCal.Visible = True
    End Sub

    Private Sub ExitCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitCal.Click
        PanelCal.Visible = False

    End Sub

    ''' <summary>
    ''' First step of the 20 mA output calibration. It sends the preset command and, on success,
    ''' reveals ButtonCal_20mA so the measured output can be entered and stored. The sample box is
    ''' emptied first, so an old entry cannot be submitted with the new preset. DError uses Resume
    ''' Next, which continues with the statement after the one that failed, so the rest of the
    ''' method still runs after the message.
    ''' </summary>
    Private Sub ButtonPreset_20mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPreset_20mA.Click
        On Error GoTo DError
        txtCalSample.Text = ""

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        Dim ftStatus As Globals.FT_ERRORS
        ftStatus = USB_LOOP.Command_PRESET_20mA_COUNT(Globals.dserial)
        If ftStatus <> Globals.FT_ERRORS.FT_OK Then
            MsgBox("Cal 20 mA  did not work due to communication error")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ButtonCal_20mA.Visible = True
        Exit Sub

DError:
        MsgBox("Cal 20 mA  did not work ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next

    End Sub

    ''' <summary>
    ''' Runs the same preset step for the 4 mA point and reveals ButtonCal_4mA on success.
    ''' </summary>
    Private Sub ButtonPreset_4_0mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPreset_4mA.Click
        On Error GoTo DError
        txtCalSample.Text = ""
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        Dim ftStatus As Globals.FT_ERRORS
        ftStatus = USB_LOOP.Command_PRESET_4mA_COUNT(Globals.dserial)

        If ftStatus <> Globals.FT_ERRORS.FT_OK Then
            MsgBox("Cal 4mA  did not work due to communication error")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ButtonCal_4mA.Visible = True
        Exit Sub

DError:
        MsgBox("Cal 4mA  did not work ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next

    End Sub
    ''' <summary>
    ''' Stores the measured 4 mA output. The typed value must lie between 3.8 and 4.2 inclusive:
    ''' 4.05 is accepted and 4.3 is refused. The current calibration is read first and only lo_ma is
    ''' replaced, so the other fields go back as the device reported them. The text is converted to
    ''' a number implicitly, so non-numeric input raises an exception and goes to DError.
    ''' </summary>
    Private Sub ButtonCal_4mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal_4mA.Click
        On Error GoTo DError

        Dim ftStatus As Globals.FT_ERRORS
        Dim cal As Globals.UNIVERSAL_CALIBRATION

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        If txtCalSample.Text < 3.8 Or txtCalSample.Text > 4.2 Then
            MsgBox("Cal 4.0 mA out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ftStatus = USB_LOOP.Command_READ_UNIVERSAL_CAL(Globals.dserial, cal)
        If ftStatus <> Globals.FT_ERRORS.FT_OK Then
            MsgBox("Cal did not work ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        cal.lo_ma = txtCalSample.Text

        ftStatus = USB_LOOP.Command_SET_CAL(Globals.dserial, cal)

        If ftStatus <> Globals.FT_ERRORS.FT_OK Then
            MsgBox("Cal did not work ")
        End If
        ' Re-transmission is enabled after SET_CAL whether or not that write succeeded; a failure
        ' of either step is only reported.
        ftStatus = USB_LOOP.Command_ENABLE_RETRAN(Globals.dserial)
        If ftStatus <> Globals.FT_ERRORS.FT_OK Then
            MsgBox("Enable re-tran  did not work due to communication error")
        End If

        ' Both store buttons are hidden again, so each new calibration needs a fresh preset.
        ButtonCal_4mA.Visible = False
        ButtonCal_20mA.Visible = False
        txtCalSample.Text = ""
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
DError:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub
    ''' <summary>
    ''' Stores the measured 20 mA output in the same way. Values from 18.1 to 21.1 inclusive are
    ''' accepted, so 19.95 passes and 21.2 is refused, and only hi_mA is replaced in the calibration
    ''' read back from the device.
    ''' </summary>
    Private Sub ButtonCal_20mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal_20mA.Click
        On Error GoTo DError

        Dim ftStatus As Globals.FT_ERRORS
        Dim cal As Globals.UNIVERSAL_CALIBRATION

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        If txtCalSample.Text < 18.1 Or txtCalSample.Text > 21.1 Then
            MsgBox("Cal 20.0 mA out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ftStatus = USB_LOOP.Command_READ_UNIVERSAL_CAL(Globals.dserial, cal)
        If ftStatus <> Globals.FT_ERRORS.FT_OK Then
            MsgBox("Cal did not work ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        cal.hi_mA = txtCalSample.Text
        ftStatus = USB_LOOP.Command_SET_CAL(Globals.dserial, cal)
        If ftStatus <> Globals.FT_ERRORS.FT_OK Then
            MsgBox("Cal did not work ")
        End If
        ftStatus = USB_LOOP.Command_ENABLE_RETRAN(Globals.dserial)
        If ftStatus <> Globals.FT_ERRORS.FT_OK Then
            MsgBox("Enable re-tran  did not work due to communication error")
        End If
        ButtonCal_4mA.Visible = False
        ButtonCal_20mA.Visible = False
        txtCalSample.Text = ""
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
DError:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Shows the four stored calibration values. "###0.000" and "##0.000" give the same text, three
    ''' decimals with at least one integer digit, so 20.0004 shows as 20.000. If the read fails, the
    ''' boxes keep their previous contents.
    ''' </summary>
    Private Sub cmdReadCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReadCal.Click
        On Error GoTo DError
        Dim cal As Globals.UNIVERSAL_CALIBRATION

        Dim ftStatus As Globals.FT_ERRORS

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ftStatus = USB_LOOP.Command_READ_UNIVERSAL_CAL(Globals.dserial, cal)
        If ftStatus <> Globals.FT_ERRORS.FT_OK Then
            MsgBox("Error reading calibration")
        Else
            TxtCalOut4mA.Text = Format(cal.lo_ma, "###0.000")
            TxtCalOut20mA.Text = Format(cal.hi_mA, "##0.000")

            txtCal0mA.Text = Format(cal.lo_mA_in, "##0.000")
            txtCal20mA.Text = Format(cal.hi_mA_in, "##0.000")
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
DError:
        MsgBox("Error reading calibration")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Factory reset. DefaultToEditor resets the shared config and the controls, editorToconfig
    ''' copies the controls back, and config_to_device writes the result. Success empties the
    ''' warning text without changing its visibility; failure sets the text to "UPDATE DEVICE".
    ''' </summary>
    Private Sub ButtonFactoryReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFactoryReset.Click

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        DefaultToEditor()
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo DError
        clear_process_data()
        If editorToconfig = True Then GoTo DError
        If config_to_device() = True Then GoTo DError

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Warning.Text = ""
        Exit Sub
DError:
        MsgBox("error loading data")
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Warning.Visible = True
        Me.Cursor = Cursors.Default
        Warning.Text = "UPDATE DEVICE"

    End Sub

    ''' <summary>
    ''' Input self-calibration at 0 mA. A separate CONFIG_DATA, not the shared config, is filled
    ''' with zero trims, actions, setpoints and deadbands, this model type and tc_code 9, and is
    ''' written to the device; fields not set here keep the values New gives them. After
    ''' d2xx.Sleep(10000) the self-cal command runs. The READPROCESS handler then loads whatever
    ''' configuration the device now reports into the shared config and the controls, and takes a
    ''' process reading.
    ''' </summary>
    Private Sub ButtonCal0mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal0mA.Click
        Dim config As New USB_FTDI.CONFIG_DATA
        On Error GoTo DError


        ' load with default settings cal0mA input
        On Error GoTo DError
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        config.low_trim = 0
        config.high_trim = 0
        config.action_A = 0
        config.action_B = 0
        config.hyst_A = 0
        config.hyst_B = 0
        config.model_type = Globals.VALNOTRA1603I
        config.vout_range = 0
        config.setpoint_A = 0
        config.setpoint_B = 0

        config.tc_code = 9
        Dim ftStatus As Globals.FT_ERRORS
        ftStatus = USB_LOOP.Command_WRITE_VALNOTRA2XX_CONFIG(Globals.dserial, config)
        If ftStatus <> Globals.FT_ERRORS.FT_OK Then
            MsgBox("device did not load correctly to mA input, check device is connected", MsgBoxStyle.Exclamation)
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub


        End If
        ' The pause sits between the configuration write and the self-cal command, so the device
        ' gets time after the new configuration before it is asked to calibrate.
        d2xx.Sleep(10000)
        ftStatus = USB_LOOP.Command_SELF_CAL_VALNOTRA2XX_0mA(Globals.dserial)
        If ftStatus <> Globals.FT_ERRORS.FT_OK Then
            MsgBox("0mA Cal did not work due to communication error")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ToolStripButton1_Click(1, Nothing)
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

DError:
        MsgBox("0mA  Cal did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next


    End Sub

    ''' <summary>
    ''' Runs the same sequence as the 0 mA input calibration: the same temporary configuration, the
    ''' same pause and the same refresh afterwards, but it sends the 20 mA self-cal command.
    ''' </summary>
    Private Sub ButtonCal20mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal20mA.Click
        Dim config As New USB_FTDI.CONFIG_DATA
        On Error GoTo DError


        ' load with default settings cal 20mA input
        On Error GoTo DError
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        config.low_trim = 0
        config.high_trim = 0
        config.action_A = 0
        config.action_B = 0
        config.hyst_A = 0
        config.hyst_B = 0
        config.model_type = Globals.VALNOTRA1603I
        config.vout_range = 0
        config.setpoint_A = 0
        config.setpoint_B = 0

        config.tc_code = 9
        Dim ftStatus As Globals.FT_ERRORS
        ftStatus = USB_LOOP.Command_WRITE_VALNOTRA2XX_CONFIG(Globals.dserial, config)
        If ftStatus <> Globals.FT_ERRORS.FT_OK Then
            MsgBox("device did not load correctly to mA input, check device is connected", MsgBoxStyle.Exclamation)
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub


        End If
        d2xx.Sleep(10000)
        ftStatus = USB_LOOP.Command_SELF_CAL_VALNOTRA2XX_20mA(Globals.dserial)
        If ftStatus <> Globals.FT_ERRORS.FT_OK Then
            MsgBox("20mA Cal did not work due to communication error")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ToolStripButton1_Click(1, Nothing)
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

DError:
        MsgBox("20mA  Cal did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next


    End Sub

    ''' <summary>
    ''' Adjusts the stored 20 mA point. The current calibration is read, Correction.Value divided by
    ''' 1000 is subtracted from hi_mA, and the result is written back. A correction of 25 lowers
    ''' hi_mA by 0.025 and -10 raises it by 0.010. Each click applies the step again to the value
    ''' already stored.
    ''' </summary>
    Private Sub cmd20mACorrect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd20mACorrect.Click
        On Error GoTo DError


        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim ftStatus As Globals.FT_ERRORS
        Dim cal As Globals.UNIVERSAL_CALIBRATION

        ftStatus = USB_LOOP.Command_READ_UNIVERSAL_CAL(Globals.dserial, cal)
        If ftStatus <> Globals.FT_ERRORS.FT_OK Then
            MsgBox("correction  did not work ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        cal.hi_mA += -1 * (Correction.Value / 1000)
        ftStatus = USB_LOOP.Command_SET_CAL(Globals.dserial, cal)
        If ftStatus <> Globals.FT_ERRORS.FT_OK Then
            MsgBox("Correction did not work ")

            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
DError:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Adjusts lo_ma in the same way, so a correction of 25 lowers the stored 4 mA point by 0.025.
    ''' </summary>
    Private Sub cmd4mACorrect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd4mACorrect.Click
        On Error GoTo DError


        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim ftStatus As Globals.FT_ERRORS
        Dim cal As Globals.UNIVERSAL_CALIBRATION

        ftStatus = USB_LOOP.Command_READ_UNIVERSAL_CAL(Globals.dserial, cal)
        If ftStatus <> Globals.FT_ERRORS.FT_OK Then
            MsgBox("correction  did not work ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        cal.lo_ma += -1 * (Correction.Value / 1000)
        ftStatus = USB_LOOP.Command_SET_CAL(Globals.dserial, cal)
        If ftStatus <> Globals.FT_ERRORS.FT_OK Then
            MsgBox("Correction did not work ")

            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
DError:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    Private Sub Panel7_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel7.Paint

    End Sub


    Private Sub Panel9_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel9.Paint

    End Sub


#End Region

    Private Sub ToolStripButton1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseEnter
        ToolStripButton1.Image = My.Resources.power26_red
    End Sub
    Private Sub ToolStripButton1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseLeave
        ToolStripButton1.Image = My.Resources.power26
    End Sub
    ''' <summary>
    ''' While the pointer is over the write button, Timer2 swaps its image on each tick, 200 ms
    ''' apart; leaving the button stops the timer and restores the plain image.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        If writeicon = True Then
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
    ''' Blinks the read button the same way through Timer3, and the plain upload image is put back
    ''' when the pointer leaves.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        If readicon = True Then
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

    Private Sub ToolStripButton1WorkingSave_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseEnter
        ToolStripButton1WorkingSave.ForeColor = Color.Blue
    End Sub
    Private Sub ToolStripButton1WorkingSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseLeave
        ToolStripButton1WorkingSave.ForeColor = Color.Black
    End Sub
    ''' <summary>
    ''' The colour changes only between black and blue, so the red set by a quick save is not
    ''' cleared by hovering.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseEnter
        If ToolStripButton1WorkingLoad.ForeColor = Color.Black Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Blue
        End If
    End Sub
    Private Sub ToolStripButton1WorkingLoad_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseLeave
        If ToolStripButton1WorkingLoad.ForeColor = Color.Blue Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Black
        End If
    End Sub

    Private Sub Help_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles help.MouseEnter
        help.Image = My.Resources.question3blue
    End Sub

    Private Sub Help_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles help.MouseLeave
        help.Image = My.Resources.question3
    End Sub

    Private Sub READPROCESS_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles READPROCESS.MouseEnter
        READPROCESS.Image = My.Resources.teacherreading_red
    End Sub

    Private Sub READPROCESS_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles READPROCESS.MouseLeave
        READPROCESS.Image = My.Resources.teacherreading
    End Sub

    ''' <summary>
    ''' Swaps the warning's image on each tick so the sync symbol appears to turn.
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
    ''' VisibleChanged fires both when the warning is shown and when it is hidden, so Timer5 is
    ''' enabled either way and the image keeps changing once it has started.
    ''' </summary>
    Private Sub Warning_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Warning.VisibleChanged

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
