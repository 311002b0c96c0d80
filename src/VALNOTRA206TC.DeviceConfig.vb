' Reads one model's configuration over USB into the shared CON structure, shows it in the editor
' controls, writes edited values back, and polls live readings for display and logging.
' Configuration travels from the device into CON, through config_to_editor to the controls, and
' back through editorToconfig and config_to_device. The quick XML file is a second store for CON.
' InputSetup sets the range limits from the type and units selections, and it resets the range
' values, so stored ranges must be assigned after it runs. Timer1 is switched off for each device
' exchange and back on at the end. Timerscan drives periodic logging once start_scan has run.
Imports System.Drawing.Color
Partial Public Class VALNOTRA206TC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' READPROCESS and start_scan also call this handler directly, with sender 1 and e Nothing, so
    ''' it must never use its arguments.
    ''' </summary>
    Private Sub ToolStripButtonRead_Click(ByVal sender As System.Object, _
                                        ByVal e As System.EventArgs) _
                                        Handles ToolStripButtonRead.Click
        Cursor = Cursors.WaitCursor
        ' Timer1 stays off for the whole exchange. Every exit path below turns it back on and
        ' restores the default cursor.
        Timer1.Enabled = False
        Dim result As Globals.FT_ERRORS
        ' The read overwrites CON completely once the model matches, so any unsaved edits held in
        ' CON are lost.
        Dim dev_config As USB_FTDI.CONFIG_DATA = New USB_FTDI.CONFIG_DATA()
        result = Command_READ_VALNOTRA2XX_CONFIG(Globals.dserial, dev_config)
        If result <> Globals.FT_ERRORS.FT_OK Then
            MsgBox("UpLoad did not work, check device is connected")
            Timer1.Enabled = True
            Cursor = Cursors.Default
            Exit Sub
        End If

        ' 26 is the only accepted model_type, and it is the same value editorToconfig stamps into
        ' CON before a write. On a mismatch CON keeps its old contents and Warning is shown.
        If dev_config.model_type <> 26 Then
            MsgBox("Wrong device connected")
            Timer1.Enabled = True
            Cursor = Cursors.Default
            Warning.Visible = True
            Exit Sub
        Else
            CON = dev_config
            ' Globals.loading is held True only while config_to_editor fills the controls from CON,
            ' and is cleared straight after.
            Globals.loading = True
            config_to_editor()
            Globals.loading = False
            Warning.Visible = False
        End If
        Timer1.Enabled = True
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Writes the editor settings to the device, but only after a fresh read confirms that model 26
    ''' is connected.
    ''' </summary>
    Private Sub ToolStripButtonWrite_Click(ByVal sender As System.Object, _
                                       ByVal e As System.EventArgs) _
                                       Handles ToolStripButtonWrite.Click
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        ' Any runtime error from here on jumps to L1. L1 re-enables Timer1 and leaves Warning
        ' visible.
        On Error GoTo L1

        clear_process_data()
        Dim result As Globals.FT_ERRORS
        Dim result_1 As Boolean
        ' This read fills CON directly. The fields that editorToconfig does not set (low_trim,
        ' high_trim, action_A, action_B, hyst_B) are therefore sent back to the device with the
        ' values just read.
        result = Command_READ_VALNOTRA2XX_CONFIG(Globals.dserial, CON)
        If result <> Globals.FT_ERRORS.FT_OK Then
            MsgBox("UpLoad did not work, check device is connected")
            Timer1.Enabled = True
            Cursor = Cursors.Default
            Exit Sub
        End If

        If CON.model_type <> 26 Then
            MsgBox("Wrong device connected")
            Timer1.Enabled = True
            Cursor = Cursors.Default
            Warning.Visible = True
            Exit Sub
        Else

            ' Both helpers return True on failure (config_to_device also on a non-OK reply), so
            ' True jumps to L1.
            result_1 = editorToconfig()
            If result_1 = True Then GoTo L1
            result_1 = config_to_device()
            If result_1 = True Then GoTo L1

            Timer1.Enabled = True
            Cursor = Cursors.Default
            Warning.Visible = False
            System.Windows.Forms.MessageBox.Show("Configuration Successfully Sent To Device")

        End If
        Exit Sub
' L1 is reached by a runtime error or by a True result from either helper. After a failed write,
' config_to_device has already shown its own message and closed the port, so two messages appear.
L1:
        MsgBox(("error loading data"))
        Cursor = Cursors.Default
        Timer1.Enabled = True
        Warning.Visible = True
        Cursor = Cursors.Default
        Warning.Visible = True
        Exit Sub
    End Sub

    ''' <summary>
    ''' Refreshes CON from the device before reading live values, because the display format depends
    ''' on CON.tc_code and CON.units. The readings are only displayed here; this handler never calls
    ''' log.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, _
                                       ByVal e As System.EventArgs) _
                                       Handles READPROCESS.Click
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        On Error GoTo L0

        ' This call restores the default cursor and turns Timer1 back on before it returns. The
        ' wait cursor is therefore set again on the next line, and Timer1 stays enabled during the
        ' process read that follows.
        ToolStripButtonRead_Click(1, Nothing)
        Cursor = Cursors.WaitCursor
        Dim result As Globals.FT_ERRORS
        result = Command_READ_PROCESS(Globals.dserial, VALNOTRA1700_PROCESS)
        If result = FT_ERRORS.FT_OK Then

            ' "###0.00" always gives at least one integer digit and two decimals, so 0.5 becomes
            ' "0.50" and 3.1 becomes "3.10".
            ElectricalSiganl.Text = Format(Globals.VALNOTRA1700_PROCESS.elec_value, "###0.00") & " mV "
            Data_1 = Format(Globals.VALNOTRA1700_PROCESS.elec_value, "###0.00")

            ' tc_code 7 falls into InputSetup's mV branch. The process value is then shown in mV
            ' with two decimals, and the °C/°F choice is ignored.
            If CON.tc_code = 7 Then
                ProcessData.Text = Format(Globals.VALNOTRA1700_PROCESS.process_variable, "0.00") & " mV "
            Else

                ' A units value of 0 shows °C, and any larger value shows °F. InputSetup forces an
                ' editor index above 1 back to 0.
                If CON.units > 0 Then
                    ProcessData.Text = Format(Globals.VALNOTRA1700_PROCESS.process_variable, "0.0") & " °F"
                Else
                    ProcessData.Text = Format(Globals.VALNOTRA1700_PROCESS.process_variable, "0.0") & " °C"
                End If

            End If
            ' Data_1 to Data_4 hold the unit-less strings that the scan routines log. Data_5 to
            ' Data_8 are blanked because this model reports only four values.
            Data_2 = Format(Globals.VALNOTRA1700_PROCESS.process_variable, "###0.0")

            mAOUT.Text = Format(Globals.VALNOTRA1700_PROCESS.ma_out, "###0.000") & " mA "
            Data_3 = Format(Globals.VALNOTRA1700_PROCESS.ma_out, "###0.000")
            If CON.units > 0 Then
                ColdJunction.Text = Format(Globals.VALNOTRA1700_PROCESS.cj_temp, "0.0") & " °F"
            Else
                ColdJunction.Text = Format(Globals.VALNOTRA1700_PROCESS.cj_temp, "0.0") & " °C"
            End If

            Data_4 = Format(Globals.VALNOTRA1700_PROCESS.cj_temp, "0.0")
            Data_5 = ""
            Data_6 = ""
            Data_7 = ""
            Data_8 = ""
        End If


        Cursor = Cursors.Default
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
' On a runtime error the labels are left as they were, and only the timer and cursor are restored.
L0:     Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
    End Sub



    ''' <summary>
    ''' Returns True only when a runtime error reaches L0. A non-OK reply returns False, as a
    ''' successful read does by default, but the non-OK case also shows a message and closes the
    ''' port.
    ''' </summary>
    Private Function read_device_into_TX_CONFIG() As Boolean

        On Error GoTo L0
        Dim e As Globals.FT_ERRORS
        ' Fills Globals.TX_CONFIG rather than CON, so nothing shown in the editor changes.
        e = Command_READ_CONFIG(Globals.dserial, Globals.TX_CONFIG, 1)
        If e <> FT_ERRORS.FT_OK Then
            On Error GoTo L0
            MsgBox("Error reading Config", vbExclamation)
            read_device_into_TX_CONFIG = False
            Close_Port()
            Exit Function
        End If
        Exit Function
L0:     System.Windows.Forms.MessageBox.Show("Error  reading device")
        Close_Port()

        Return True
    End Function
    ''' <summary>
    ''' Returns True when the reply is not OK or an exception reaches L0. The port is closed
    ''' whenever the write does not succeed.
    ''' </summary>
    Private Function config_to_device() As Boolean

        On Error GoTo L0
        Dim e As Globals.FT_ERRORS
        ' Sends CON exactly as it stands, so callers must run editorToconfig first.
        ' ToolStripButtonWrite_Click does this.
        e = Command_WRITE_VALNOTRA2XX_CONFIG(Globals.dserial, CON)
        If e <> FT_ERRORS.FT_OK Then
            On Error GoTo L0
            MsgBox("Error writing config", vbExclamation)
            config_to_device = True
            Close_Port()
            Exit Function
        End If
        Exit Function
L0:     MsgBox("Error writing config", vbExclamation)
        Close_Port()
        config_to_device = True
    End Function
    ''' <summary>
    ''' Returns True after a runtime error and has already closed the port in that case. On success
    ''' it returns the default False.
    ''' </summary>
    Private Function config_to_editor() As Boolean


        On Error GoTo L0

        'configure input
        cboTypeEdit.SelectedIndex = CON.tc_code
        cboUnitsEdit.SelectedIndex = CON.units

        ' InputSetup resets LowRange and HighRange to the full span of the selected input. The
        ' stored range must therefore be assigned after this call, or it would be overwritten.
        InputSetup()
        ' Out-of-range values are clamped in CON itself, not only on screen. For example, with
        ' index 0 and °C the limits are -200 to 1370, so a stored low_range of -300 becomes -200.
        If CON.low_range < LowRange.Minimum Then CON.low_range = LowRange.Minimum
        If CON.low_range > LowRange.Maximum Then CON.low_range = LowRange.Maximum
        If CON.high_range < HighRange.Minimum Then CON.high_range = HighRange.Minimum
        If CON.high_range > HighRange.Maximum Then CON.high_range = HighRange.Maximum
        LowRange.Value = Format(CON.low_range, "###0.00")
        ' The high value is formatted with one decimal and the low value with two, so a high_range
        ' of 100.26 reaches the control as "100.3".
        HighRange.Value = Format(CON.high_range, "###0.0")

        ErrorSignal.SelectedIndex = CON.up_scale
        txtserialNumber.Text = CON.Serial_number


        ' setpoint_B carries the sensor offset, and editorToconfig writes SensorOffset.Value back
        ' into it. hyst_B only controls whether the offset field is visible, and nothing in this
        ' file sets hyst_B from the editor.
        SensorOffset.Text = Format(CON.setpoint_B, "###0.00")

        If CON.hyst_B > 0.5 Then
            SensorOffset.Visible = True
            lblsensoroffset.Visible = True
        Else
            SensorOffset.Visible = False
            lblsensoroffset.Visible = False

        End If

        ' Warning is left visible even after a clean fill. ToolStripButtonRead_Click hides it
        ' afterwards, but ToolStripButton1WorkingLoad_Click does not.
        Warning.Visible = True

        Exit Function
L0:     System.Windows.Forms.MessageBox.Show("Error  reading config")
        Close_Port()
        Return True
    End Function
    ''' <summary>
    ''' Copies the editor controls into CON and stamps model 26. It zeroes spare, vout_range,
    ''' setpoint_A and hyst_A. Trims, trip actions and hyst_B keep whatever CON already held.
    ''' </summary>
    Public Function editorToconfig() As Boolean
        Dim result As Boolean = False
        CON.tc_code = CType(cboTypeEdit.SelectedIndex, Byte)
        CON.units = cboUnitsEdit.SelectedIndex

        CON.high_range = HighRange.Value
        CON.low_range = LowRange.Value


        CON.up_scale = ErrorSignal.SelectedIndex
        CON.spare = 0
        CON.vout_range = 0
        CON.model_type = 26

        CON.setpoint_A = 0
        ' setpoint_B is cleared here and then replaced with SensorOffset.Value a few lines below,
        ' so the offset control decides its final value.
        CON.setpoint_B = 0
        CON.hyst_A = 0


        CON.Serial_number = txtserialNumber.Text

        CON.setpoint_B = SensorOffset.Value


        Return (result)
    End Function
    ''' <summary>
    ''' config_to_editor shows whatever CON holds once the quick file for this model has been
    ''' loaded. The load uses the same file name that ToolStripButton1WorkingSave_Click saves under.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_Click(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) _
                                    Handles ToolStripButton1WorkingLoad.Click
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor

        get_VALNOTRA206TC_xml(True, Customise.VALNOTRA206TC_MODEL)
        config_to_editor()
        Cursor = Cursors.Default
        Warning.Visible = True
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Runs one polling cycle: read, display, append one log row, and advance EventCount. A non-OK
    ''' reply skips both the row and the count. A runtime error leaves Timerscan running, so polling
    ''' resumes on the next tick.
    ''' </summary>
    Private Sub Timerscan_Tick(ByVal sender As System.Object, _
                ByVal e As System.EventArgs) _
                Handles Timerscan.Tick
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor

        On Error GoTo L0

        Dim result As Globals.FT_ERRORS
        result = Command_READ_PROCESS(Globals.dserial, VALNOTRA1700_PROCESS)
        If result = FT_ERRORS.FT_OK Then

            ElectricalSiganl.Text = Format(Globals.VALNOTRA1700_PROCESS.elec_value, "###0.00") & " mV "
            Data_1 = Format(Globals.VALNOTRA1700_PROCESS.elec_value, "###0.00")

            If CON.tc_code = 7 Then
                ProcessData.Text = Format(Globals.VALNOTRA1700_PROCESS.process_variable, "0.00") & " mV "
            Else

                If CON.units > 0 Then
                    ProcessData.Text = Format(Globals.VALNOTRA1700_PROCESS.process_variable, "0.0") & " °F"
                Else
                    ProcessData.Text = Format(Globals.VALNOTRA1700_PROCESS.process_variable, "0.0") & " °C"
                End If

            End If

            Data_2 = Format(Globals.VALNOTRA1700_PROCESS.process_variable, "###0.0")

            mAOUT.Text = Format(Globals.VALNOTRA1700_PROCESS.ma_out, "###0.000") & " mA "
            Data_3 = Format(Globals.VALNOTRA1700_PROCESS.ma_out, "###0.000")

            If CON.units > 0 Then
                ColdJunction.Text = Format(Globals.VALNOTRA1700_PROCESS.cj_temp, "0.0") & " °F"
            Else
                ColdJunction.Text = Format(Globals.VALNOTRA1700_PROCESS.cj_temp, "0.0") & " °C"
            End If

            Data_4 = Format(Globals.VALNOTRA1700_PROCESS.cj_temp, "0.0")

            Data_5 = ""
            Data_6 = ""
            Data_7 = ""
            Data_8 = ""

            ' The False argument marks a data row; start_scan writes the header row with True.
            ' Data_9 and Data_10 are passed with whatever values they hold, because they are not
            ' assigned in this file.
            log(EventCount, Data_1, Data_2, Data_3, Data_4, Data_5, _
                Data_6, Data_7, Data_8, Data_9, Data_10, False, Customise.VALNOTRA206TC_MODEL, Customise.Supplier_Name)
            EventCount = EventCount + 1
        End If

        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
L0:     Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
    End Sub

    ''' <summary>
    ''' Only prepares the monitor panel with a black "RECORD" label. Polling does not begin until
    ''' start_scan runs.
    ''' </summary>
    Private Sub ToolStripButtonScan_Click(ByVal sender As System.Object, _
           ByVal e As System.EventArgs) _
           Handles ToolStripButtonScan.Click
        refresh()
        PanelMonitor.Visible = True
        ButtonHalt.Visible = False
        ButtonScreen.Visible = True
        ButtonScreen.BackColor = Color.LightGray
        lblMonitor.Visible = True
        lblMonitor.Text = "RECORD"
        lblMonitor.ForeColor = Color.Black

    End Sub
    ''' <summary>
    ''' Writes the log header first, and its column names follow the order of Data_1 to Data_4:
    ''' signal, temperature, mA output, cold junction. It then refreshes CON, logs the first
    ''' reading, and enables Timerscan for the rows that follow.
    ''' </summary>
    Private Sub start_scan()
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor

        On Error GoTo L0
        log("Event", "Signal", "Temperature", "mAOutput", "cold junction", "", "", "", "", "", "", True, Customise.VALNOTRA206TC_MODEL, Customise.Supplier_Name)
        ToolStripButtonScan.ForeColor = Color.Green
        ' Reading the configuration first makes the units and mV formatting of every logged row
        ' match the connected device.
        ToolStripButtonRead_Click(1, Nothing)
        Dim result As Globals.FT_ERRORS
        result = Command_READ_PROCESS(Globals.dserial, VALNOTRA1700_PROCESS)
        If result = FT_ERRORS.FT_OK Then

            ElectricalSiganl.Text = Format(Globals.VALNOTRA1700_PROCESS.elec_value, "###0.00") & " mV "
            Data_1 = Format(Globals.VALNOTRA1700_PROCESS.elec_value, "###0.00")

            If CON.tc_code = 7 Then
                ProcessData.Text = Format(Globals.VALNOTRA1700_PROCESS.process_variable, "0.00") & " mV "
            Else

                If CON.units > 0 Then
                    ProcessData.Text = Format(Globals.VALNOTRA1700_PROCESS.process_variable, "0.0") & " °F"
                Else
                    ProcessData.Text = Format(Globals.VALNOTRA1700_PROCESS.process_variable, "0.0") & " °C"
                End If

            End If

            Data_2 = Format(Globals.VALNOTRA1700_PROCESS.process_variable, "###0.0")

            mAOUT.Text = Format(Globals.VALNOTRA1700_PROCESS.ma_out, "###0.000") & " mA "
            Data_3 = Format(Globals.VALNOTRA1700_PROCESS.ma_out, "###0.000")

            If CON.units > 0 Then
                ColdJunction.Text = Format(Globals.VALNOTRA1700_PROCESS.cj_temp, "0.0") & " °F"
            Else
                ColdJunction.Text = Format(Globals.VALNOTRA1700_PROCESS.cj_temp, "0.0") & " °C"
            End If

            Data_4 = Format(Globals.VALNOTRA1700_PROCESS.cj_temp, "0.0")

            Data_5 = ""
            Data_6 = ""
            Data_7 = ""
            Data_8 = ""

            log(EventCount, Data_1, Data_2, Data_3, Data_4, Data_5, _
                Data_6, Data_7, Data_8, Data_9, Data_10, False, Customise.VALNOTRA206TC_MODEL, Customise.Supplier_Name)
            EventCount = EventCount + 1
        End If

        Timer1.Enabled = True
        Cursor = Cursors.Default
        ' Timerscan is enabled here even when the first process read returned a non-OK reply. Only
        ' a runtime error, through L0, leaves it off.
        Timerscan.Enabled = True
        Exit Sub
L0:     Timer1.Enabled = True
        Cursor = Cursors.Default
        Timerscan.Enabled = False

    End Sub
    ''' <summary>
    ''' Each of these key handlers passes the character code to TrapKey and suppresses the keystroke
    ''' when TrapKey returns True.
    ''' </summary>
    Private Sub txtOut1ProcessHigh_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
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
    ''' Saves the current editor settings to this model's quick XML file, which
    ''' ToolStripButton1WorkingLoad_Click reads back.
    ''' </summary>
    Private Sub ToolStripButton1WorkingSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.Click
        ToolStripButton1WorkingLoad.ForeColor = Color.Red

        Cursor = Cursors.WaitCursor
        ' Moving focus to cboTypeEdit makes the control being edited lose focus before
        ' editorToconfig reads its value.
        Me.cboTypeEdit.Focus()

        editorToconfig()



        Save_VALNOTRA206TC_Xml(True, Customise.VALNOTRA206TC_MODEL)

        Cursor = Cursors.Default



    End Sub
    ''' <summary>
    ''' Blanks the four reading labels so that stale readings are not shown during a configuration
    ''' write.
    ''' </summary>
    Private Sub clear_process_data()
        ElectricalSiganl.Text = ""
        ProcessData.Text = ""
        ColdJunction.Text = ""
        mAOUT.Text = ""

    End Sub

    Private Sub ToolStripButtonHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Help.Click
        System.Windows.Forms.MessageBox.Show("For additional help please refer to suppliers web site for the latest issue data sheet and user manual. Web site address is printed on the product label.")
    End Sub
    ''' <summary>
    ''' Maps the type index and units index to process limits and a unit label, then applies them to
    ''' the range controls. Each °F pair is its °C pair converted, so -200 °C becomes -200 × 1.8 +
    ''' 32 = -328 °F and 400 °C becomes 752 °F.
    ''' </summary>
    Private Sub InputSetup()
        ' Setting the index here raises cboUnitsEdit's SelectedIndexChanged, which runs InputSetup
        ' once more with index 0 before this call continues.
        If cboUnitsEdit.SelectedIndex > 1 Then cboUnitsEdit.SelectedIndex = 0

        If cboTypeEdit.SelectedIndex = 0 Then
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
            ' This branch also covers any index above 6 and -1 when nothing is selected. The units
            ' choice is hidden, and the range becomes -10 to 70 mV.
            cboUnitsEdit.Visible = False
            min_process = -10
            max_process = 70
            my_units = "mV"

        End If
        txtSignalRangeLow.Text = min_process
        txtSignalRangeHigh.Text = max_process

        lblUnits1.Text = my_units
        lblUnits2.Text = my_units
        lblUnits3.Text = my_units
        LowRange.Minimum = min_process
        LowRange.Maximum = max_process
        HighRange.Minimum = min_process
        HighRange.Maximum = max_process
        ' Both values are reset to the full span, so any range the user had entered is discarded
        ' whenever the type or units change.
        LowRange.Value = min_process
        HighRange.Value = max_process

    End Sub

    ''' <summary>
    ''' Warning is shown on every type change, including those caused by config_to_editor setting
    ''' the index.
    ''' </summary>
    Private Sub cboTypeEdit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTypeEdit.SelectedIndexChanged
        InputSetup()
        Warning.Visible = True
    End Sub
    ''' <summary>
    ''' A units change reruns InputSetup but leaves Warning as it is.
    ''' </summary>
    Private Sub cboUnitsEdit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboUnitsEdit.SelectedIndexChanged
        InputSetup()
    End Sub


    ''' <summary>
    ''' With quick True the file path is fixed, under the common application data folder and named
    ''' after filename_quick. Otherwise the user picks the path in Welcome's save dialog, and the
    ''' choice is remembered in config_apppath; cancelling shows a message and writes nothing.
    ''' </summary>
    Public Sub Save_VALNOTRA206TC_Xml(ByVal quick As Boolean, ByVal filename_quick As String)

        Dim specialfolder As New specialfolder

        ' The local variable named DateTime hides the type name, which is why the type is written
        ' in full as System.DateTime.
        Dim DateTime As Date = System.DateTime.Now
        Dim path As String = Nothing
        Dim doc As New System.Xml.XmlDocument

        If quick = True Then
            path = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\quick\" & filename_quick & ".xml"
        Else
            Welcome.SaveFileDialog.Title = "Save File"
            Welcome.SaveFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
            Welcome.SaveFileDialog.FileName = config_apppath
            ' FilterIndex is 1-based, so 2 selects the second of the two identical filter entries.
            Welcome.SaveFileDialog.FilterIndex = 2
            Welcome.SaveFileDialog.RestoreDirectory = True
            If Welcome.SaveFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                path = Welcome.SaveFileDialog.FileName
                config_apppath = Welcome.SaveFileDialog.FileName
            Else
                System.Windows.Forms.MessageBox.Show("File save abandoned")
                Exit Sub
            End If
        End If


        ' Creates or overwrites the file at path. This sub has no error handler, so a failure to
        ' open the file propagates to the caller.
        Dim writer As New System.Xml.XmlTextWriter(path, System.Text.Encoding.UTF8)
        ' Passing True writes standalone="yes" in the XML declaration.
        writer.WriteStartDocument(True)
        writer.Formatting = System.Xml.Formatting.Indented
        writer.Indentation = 2 'Xml tag is going to be indented

        writer.WriteStartElement("DataSet") 'DataSet open tag

        writer.WriteStartElement("DATE")
        writer.WriteStartElement("FILE_CREATED")
        writer.WriteString(DateTime)
        writer.WriteEndElement()
        writer.WriteEndElement()

        writer.WriteStartElement("FILE")
        writer.WriteStartElement("NAME")
        writer.WriteString(path)
        writer.WriteEndElement()
        writer.WriteEndElement()

        ' This outer MODEL element holds the filename_quick text. The MODEL element inside CONFIG
        ' holds the numeric model_type, so a reader must tell the two apart by their parent
        ' element.
        writer.WriteStartElement("MODEL")
        writer.WriteStartElement("TYPE")
        writer.WriteString(filename_quick)
        writer.WriteEndElement()
        writer.WriteEndElement()



        ' CONFIG holds one child element per CON field, including the trims and trip values that
        ' the editor never changes.
        writer.WriteStartElement("CONFIG")

        writer.WriteStartElement("RANGE")
        writer.WriteValue(CON.tc_code)
        writer.WriteEndElement()

        writer.WriteStartElement("ERROR")
        writer.WriteValue(CON.up_scale)
        writer.WriteEndElement()

        writer.WriteStartElement("UNITS")
        writer.WriteString(CON.units)
        writer.WriteEndElement()

        writer.WriteStartElement("MODEL")
        writer.WriteValue(CON.model_type)
        writer.WriteEndElement()

        writer.WriteStartElement("OUTPUT_RANGE")
        writer.WriteValue(CON.vout_range)
        writer.WriteEndElement()

        writer.WriteStartElement("TRIP_A_ACTION")
        writer.WriteString(CON.action_A)
        writer.WriteEndElement()

        writer.WriteStartElement("TRIP_B_ACTION")
        writer.WriteString(CON.action_B)
        writer.WriteEndElement()

        writer.WriteStartElement("SPARE")
        writer.WriteValue(CON.spare)
        writer.WriteEndElement()

        writer.WriteStartElement("LOW_RANGE")
        writer.WriteValue(CON.low_range)
        writer.WriteEndElement()

        writer.WriteStartElement("HIGH_RANGE")
        writer.WriteValue(CON.high_range)
        writer.WriteEndElement()

        writer.WriteStartElement("LOW_TRIM")
        writer.WriteValue(CON.low_trim)
        writer.WriteEndElement()

        writer.WriteStartElement("HIGH_TRIM")
        writer.WriteValue(CON.high_trim)
        writer.WriteEndElement()

        writer.WriteStartElement("TRIP_A_SETPOINT")
        writer.WriteValue(CON.setpoint_A)
        writer.WriteEndElement()

        writer.WriteStartElement("TRIP_A_DEADBAND")
        writer.WriteValue(CON.hyst_A)
        writer.WriteEndElement()

        writer.WriteStartElement("TRIP_B_SETPOINT")
        writer.WriteValue(CON.setpoint_B)
        writer.WriteEndElement()

        writer.WriteStartElement("TRIP_B_DEADBAND")
        writer.WriteValue(CON.hyst_B)
        writer.WriteEndElement()

        ' The first call closes CONFIG and the second closes the DataSet root. WriteEndDocument
        ' then finishes the document before Close releases the file.
        writer.WriteEndElement() 'end of config
        writer.WriteEndElement()
        writer.WriteEndDocument()
        writer.Close()


    End Sub
End Class
