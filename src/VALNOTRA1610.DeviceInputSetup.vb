' Runs the setup form for a USB-connected input device. A polling timer looks for one of several
' serial numbers, stores the first match in dserial, and turns the toolbar controls on or off.
' Configuration passes through the shared VALNOTRA16x0_CONFIG record in two directions: reads go
' device to record to config_to_editor, and writes go editorToconfig to record to
' config_to_device. The XML file and working-copy buttons use the same record. InputSetup derives
' the limits, units and range spinners from the selected input type and units, and runs on every
' type or unit change, including changes made while loading. Handlers that talk to the device turn
' Timer1 off first and back on afterwards, so detection never runs in the middle of a transfer.
Option Explicit On

Imports System.Threading

Imports SysaRex.Globals
Imports SysaRex.Customise
Imports DotNetUpdater
Imports System.Xml.XPath
Partial Public Class VALNOTRA1610
    Inherits System.Windows.Forms.Form

#Region "Variables"


    'private dim for connection status


#End Region

#Region "Dev Scan"

    'scan for usb devices
    ''' <summary>
    ''' timer performs a scan for USB devices
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>Very important code in relation to detection of devices</remarks>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        'disable the timer, this keeps the tick event from being executed while we are processing
        Timer1.Enabled = False


        ' Serials are probed in a fixed order and the first one answering FT_OK wins, so with two
        ' devices plugged in, the one earlier in this chain is always chosen. Each connected
        ' branch enables the same controls; only the string stored in dserial differs.
        If IsDeviceConnected("VALNOTRA1610") = FT_ERRORS.FT_OK Then
            ' set serial to global var DSERIAL
            dserial = "VALNOTRA1610"
            ToolStripButtonWrite.Enabled = True
            ToolStripButtonWrite.Visible = True
            ToolStripButtonRead.Enabled = True
            ToolStripButtonRead.Visible = True
            READPROCESS.Enabled = True
            READPROCESS.Visible = True

            ToolStripButtonScan.Visible = True
            ToolStripButtonScan.Enabled = True
            Panel3.Visible = True
            ' This blocks the UI thread for 200 ms on every tick while any device is present,
            ' before the separators are shown.
            Thread.Sleep(200)
            ToolStripSeparator1.Visible = True
            ToolStripSeparator2.Visible = True

            ' connection works as a one-shot flag. "SYNC DEVICE" is shown only on the first tick
            ' after it was 0, so the prompt appears once per plug-in rather than every tick; the
            ' no-device branch sets it back to 0.
            If connection = 0 Then
                ToolStripWarning.Text = "SYNC DEVICE"
                ToolStripWarning.Visible = True
                connection = 1
            End If

        ElseIf IsDeviceConnected("DIN_TX") = FT_ERRORS.FT_OK Then
            '    ' set serial to global var DSERIAL
            dserial = "DIN_TX"
            ToolStripButtonWrite.Enabled = True
            ToolStripButtonWrite.Visible = True
            ToolStripButtonRead.Enabled = True
            ToolStripButtonRead.Visible = True
            READPROCESS.Enabled = True
            READPROCESS.Visible = True

            ToolStripButtonScan.Visible = True
            ToolStripButtonScan.Enabled = True
            Panel3.Visible = True
            Thread.Sleep(200)
            ToolStripSeparator1.Visible = True
            ToolStripSeparator2.Visible = True

            If connection = 0 Then
                ToolStripWarning.Text = "SYNC DEVICE"
                ToolStripWarning.Visible = True
                connection = 1
            End If

        ElseIf IsDeviceConnected("TXDIN1610") = FT_ERRORS.FT_OK Then
            '    ' set serial to global var DSERIAL
            dserial = "TXDIN1610"
            ToolStripButtonWrite.Enabled = True
            ToolStripButtonWrite.Visible = True
            ToolStripButtonRead.Enabled = True
            ToolStripButtonRead.Visible = True
            READPROCESS.Enabled = True
            READPROCESS.Visible = True

            ToolStripButtonScan.Visible = True
            ToolStripButtonScan.Enabled = True
            Panel3.Visible = True
            Thread.Sleep(200)
            ToolStripSeparator1.Visible = True
            ToolStripSeparator2.Visible = True

            If connection = 0 Then
                ToolStripWarning.Text = "SYNC DEVICE"
                ToolStripWarning.Visible = True
                connection = 1
            End If

        ElseIf IsDeviceConnected("ASCON_ZTT53") = FT_ERRORS.FT_OK Then
            '    ' set serial to global var DSERIAL
            dserial = "ASCON_ZTT53"
            ToolStripButtonWrite.Enabled = True
            ToolStripButtonWrite.Visible = True
            ToolStripButtonRead.Enabled = True
            ToolStripButtonRead.Visible = True
            READPROCESS.Enabled = True
            READPROCESS.Visible = True

            ToolStripButtonScan.Visible = True
            ToolStripButtonScan.Enabled = True
            Panel3.Visible = True
            Thread.Sleep(200)
            ToolStripSeparator1.Visible = True
            ToolStripSeparator2.Visible = True

            If connection = 0 Then
                ToolStripWarning.Text = "SYNC DEVICE"
                ToolStripWarning.Visible = True
                connection = 1
            End If


        ElseIf IsDeviceConnected("KOS1610") = FT_ERRORS.FT_OK Then

            '    ' set serial to global var DSERIAL
            dserial = "KOS1610"
            ToolStripButtonWrite.Enabled = True
            ToolStripButtonWrite.Visible = True
            ToolStripButtonRead.Enabled = True
            ToolStripButtonRead.Visible = True
            READPROCESS.Enabled = True
            READPROCESS.Visible = True
            ToolStripButtonScan.Visible = True
            ToolStripButtonScan.Enabled = True
            Panel3.Visible = True
            Thread.Sleep(200)
            ToolStripSeparator1.Visible = True
            ToolStripSeparator2.Visible = True

            If connection = 0 Then
                ToolStripWarning.Text = "SYNC DEVICE"
                ToolStripWarning.Visible = True
                connection = 1
            End If

        Else
            ' NO_DEVICE becomes the serial passed to any later command until a device is found
            ' again.
            dserial = "NO_DEVICE"
            connection = 0
            ToolStripWarning.Visible = True
            ToolStripWarning.Text = "NO DEVICE CONNECTED"
            '    ' reset everything if no device
            '    ' detected then disable all buttons
            ToolStripButtonWrite.Enabled = False
            ' Read and Write stay visible but greyed out, while READPROCESS, Scan and the
            ' separators are hidden entirely.
            ToolStripButtonWrite.Visible = True
            ToolStripButtonRead.Enabled = False
            ToolStripButtonRead.Visible = True
            READPROCESS.Enabled = False
            READPROCESS.Visible = False
            ToolStripButtonScan.Visible = False
            ToolStripButtonScan.Enabled = False
            ToolStripSeparator1.Visible = False
            ToolStripSeparator2.Visible = False
            Panel3.Visible = False

            ' The port is closed on every tick that finds no device, not only on the first one
            ' after a disconnect.
            Close_Port()

        End If
        ' Re-enabled on both branches, so polling continues whether or not a device was found.
        Timer1.Enabled = True
    End Sub

#End Region

#Region "Comms"

    ''' <summary>
    ''' read config from device to global var VALNOTRA16x0_CONFIG
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ToolStripButtonRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.Click
        ' Old process readings are cleared so the boxes never show values belonging to a previous
        ' configuration.
        clear_process_data()
        Me.Cursor = Cursors.WaitCursor
        Timer1.Enabled = False


        ' On failure the timer and cursor are restored here, because Exit Sub skips the normal
        ' restore at the end.
        If Command_READ_VALNOTRA16X0_CONFIG(dserial, VALNOTRA16x0_CONFIG) <> FT_ERRORS.FT_OK Then
            MsgBox("UpLoad did not work, check device is connected")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' loading is True only while config_to_editor runs. The combo changes that
        ' config_to_editor makes still fire their SelectedIndexChanged handlers.
        loading = True
        config_to_editor()
        loading = False
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' The warning is hidden after the editor has been refilled, because the selection-changed
        ' handlers raised during the load set it visible again.
        ToolStripWarning.Visible = False

    End Sub
    ''' <summary>
    ''' writes the editor settings to the device
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ToolStripButtonWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        Dim ret As Boolean
        On Error GoTo err
        clear_process_data()
        ' editorToconfig returns error_flag, which it never sets to True, so in practice only a
        ' True from config_to_device or a runtime error reaches err.
        ret = editorToconfig()

        If ret Then : GoTo err : End If

        ' config_to_device returns True on failure. A failed write shows its own "Error writing
        ' config" box and then the "error loading data" box below.
        ret = config_to_device()
        If ret Then : GoTo err : End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ToolStripWarning.Visible = False
        MessageBox.Show("Configuration Successfully Sent To Device")
        Exit Sub
' Shared exit for both failure paths and any runtime error. The warning is left visible because
' the device may not match the editor.
err:
        MsgBox("error loading data")
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        ToolStripWarning.Visible = True
        Me.Cursor = Cursors.Default

    End Sub


    ''' <summary>
    ''' reads process variable from device
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim ret As FT_ERRORS
        On Error GoTo err
        ' The configuration is re-read first. That nested call re-enables Timer1 and resets the
        ' cursor on its way out, which is why the wait cursor is set again on the next line.
        ToolStripButtonRead_Click(1, Nothing)
        Me.Cursor = Cursors.WaitCursor
        ret = Command_READ_VALNOTRA1700_PROCESS(dserial, VALNOTRA1700_PROCESS)
        If ret = FT_ERRORS.FT_OK Then
            ' "###0.000" always prints three decimals and at least one integer digit. For example,
            ' 0.5 shows as 0.500 and 12.3456 as 12.346.
            ElectricalSiganl.Text = Format(VALNOTRA1700_PROCESS.elec_value, "###0.000")
            Data_1 = Format(VALNOTRA1700_PROCESS.elec_value, "###0.000")
            ProcessData.Text = Format(VALNOTRA1700_PROCESS.process_variable, "###0.000")
            Data_2 = Format(VALNOTRA1700_PROCESS.process_variable, "###0.000")
            mAOUT.Text = Format(VALNOTRA1700_PROCESS.ma_out, "###0.000")
            Data_3 = Format(VALNOTRA1700_PROCESS.ma_out, "###0.000")
            ' Only three channels exist, so Data_4 to Data_8 are blanked for the logger. Data_9
            ' and Data_10 are not touched here.
            Data_4 = ""
            Data_5 = ""
            Data_6 = ""
            Data_7 = ""
            Data_8 = ""
        End If

        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
' Any runtime error just restores the timer and cursor, with no message; on a non-OK status the
' boxes are simply left as cleared.
err:

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub

    ''' <summary>
    ''' Results: a non-OK status shows a message, closes the port and returns False; success also
    ''' returns the default False; only a runtime error reaching err returns True.
    ''' </summary>
    Private Function read_device_into_TX_CONFIG() As Boolean
        On Error GoTo err
        Dim ret As FT_ERRORS
        ret = Command_READ_CONFIG(dserial, TX_CONFIG, 1)
        If ret <> FT_ERRORS.FT_OK Then
            On Error GoTo err
            MsgBox("Error reading Config", MsgBoxStyle.Exclamation)
            read_device_into_TX_CONFIG = False
            USB_FTDI.Close_Port()
            Exit Function
        End If
        Exit Function
err:
        MessageBox.Show("Error  reading device")
        USB_FTDI.Close_Port()
        read_device_into_TX_CONFIG = True
        Exit Function

    End Function

    ''' <summary>
    ''' Returns True when the write fails, whether by a non-OK status or a runtime error, and closes
    ''' the port in both cases. On success it falls through with the default False.
    ''' </summary>
    Private Function config_to_device() As Boolean
        On Error GoTo err
        Dim ret As FT_ERRORS
        ret = Command_WRITE_VALNOTRA16X0_CONFIG(dserial, VALNOTRA16x0_CONFIG)
        If ret <> FT_ERRORS.FT_OK Then
            On Error GoTo err
            MsgBox("Error writing config", MsgBoxStyle.Exclamation)
            config_to_device = True
            USB_FTDI.Close_Port()
            Exit Function
        End If
        Exit Function
err:
        MsgBox("Error writing config", MsgBoxStyle.Exclamation)
        config_to_device = True
        USB_FTDI.Close_Port()
        Exit Function
    End Function


    Private Function config_to_editor() As Boolean
        On Error GoTo err

        ' Format yields a string that is converted back to Decimal on assignment to the spinner,
        ' so each trim value is rounded to three decimals on load.
        _4mA_Trim.Value = Format(VALNOTRA16x0_CONFIG.low_trim, "###0.000")
        _20mA_Trim.Value = Format(VALNOTRA16x0_CONFIG.high_trim, "###0.000")
        ' Changing SelectedIndex here raises cboTypeEdit_SelectedIndexChanged, and the next line
        ' raises the units handler. Both run InputSetup, which resets the range spinners and the
        ' user-trim combo.
        cboTypeEdit.SelectedIndex = VALNOTRA16x0_CONFIG.tc_code
        cboUnitsEdit.SelectedIndex = VALNOTRA16x0_CONFIG.units
        ' InputSetup must run before the range values are set. It sets the spinner Minimum and
        ' Maximum for the loaded type and units, and it overwrites LowRange, HighRange and
        ' cboUserTrim, so those are restored only after this call.
        InputSetup()
        ' This selection is replaced three lines later by the spare value. The spare value is the
        ' one editorToconfig writes back, so cboUserTrim round-trips through spare.
        cboUserTrim.SelectedIndex = VALNOTRA16x0_CONFIG.action_B
        ' The stored values are rounded to text and converted back with two decimals. For
        ' example, -12.345 loads as -12.35 and 1200.47 as 1200.47.
        LowRange.Value = Format(VALNOTRA16x0_CONFIG.low_range, "###0.00")
        ' A stored range outside the limits InputSetup just set makes the spinner throw, which
        ' lands in err. For example, type 1 in Celsius has a maximum of 1200, so a high_range of
        ' 1500 shows "Error  reading config", closes the port and returns True.
        HighRange.Value = Format(VALNOTRA16x0_CONFIG.high_range, "###0.00")
        cboUserTrim.SelectedIndex = VALNOTRA16x0_CONFIG.spare
        ErrorSignal.SelectedIndex = VALNOTRA16x0_CONFIG.up_scale
        Return False
' An index outside a combo's item list fails the same way, since every assignment above shares
' this handler.
err:
        MessageBox.Show("Error  reading config")
        USB_FTDI.Close_Port()
        Return True
    End Function


#End Region

    ''' <summary>
    ''' Copies the editor into VALNOTRA16x0_CONFIG field by field, with implicit conversions from
    ''' Decimal and Integer. action_B is never written; cboUserTrim is stored into spare.
    ''' </summary>
    Function editorToconfig() As Boolean
        Dim error_flag As Boolean = False
        VALNOTRA16x0_CONFIG.low_trim = _4mA_Trim.Value
        VALNOTRA16x0_CONFIG.high_trim = _20mA_Trim.Value
        VALNOTRA16x0_CONFIG.tc_code = cboTypeEdit.SelectedIndex
        VALNOTRA16x0_CONFIG.units = cboUnitsEdit.SelectedIndex
        VALNOTRA16x0_CONFIG.high_range = HighRange.Value
        VALNOTRA16x0_CONFIG.low_range = LowRange.Value
        VALNOTRA16x0_CONFIG.up_scale = ErrorSignal.SelectedIndex
        VALNOTRA16x0_CONFIG.spare = cboUserTrim.SelectedIndex
        Return error_flag
    End Function

    ''' <summary>
    ''' True selects the working copy, the same flag ToolStripButton1WorkingSave passes; the File
    ''' buttons pass False. The warning is then shown because the editor no longer reflects the
    ''' device.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.Click

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        get_VALNOTRA1610_xml(True, VALNOTRA1610_MODEL)
        config_to_editor()
        Me.Cursor = Cursors.Default
        ToolStripWarning.Visible = True
        Timer1.Enabled = True

    End Sub

    ''' <summary>
    ''' Reads and logs one sample on each Timerscan tick. When the read does not return FT_OK,
    ''' nothing is displayed or logged and EventCount stays unchanged.
    ''' </summary>
    Private Sub Timerscan_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timerscan.Tick

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim ret As FT_ERRORS
        On Error GoTo ERR

        ret = Command_READ_VALNOTRA1700_PROCESS(dserial, VALNOTRA1700_PROCESS)
        If ret <> FT_ERRORS.FT_OK Then


        Else

            ElectricalSiganl.Text = Format(VALNOTRA1700_PROCESS.elec_value, "###0.000")
            Data_1 = Format(VALNOTRA1700_PROCESS.elec_value, "###0.000")
            ProcessData.Text = Format(VALNOTRA1700_PROCESS.process_variable, "###0.000")
            Data_2 = Format(VALNOTRA1700_PROCESS.process_variable, "###0.000")
            mAOUT.Text = Format(VALNOTRA1700_PROCESS.ma_out, "###0.000")
            Data_3 = Format(VALNOTRA1700_PROCESS.ma_out, "###0.000")
            Data_4 = ""
            Data_5 = ""
            Data_6 = ""
            Data_7 = ""
            Data_8 = ""

            ' False marks this as a data row. start_scan writes the header row by passing True
            ' with column titles.
            log(EventCount, Data_1, Data_2, Data_3, _
                Data_4, Data_5, Data_6, Data_7, Data_8, _
                Data_9, Data_10, False, VALNOTRA1610_MODEL, Supplier_Name)
            ' EventCount advances only after a row is logged, so numbering has no gaps for failed
            ' reads.
            EventCount = EventCount + 1
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
ERR:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' This only reveals the monitor panel in its ready "RECORD" state. It does not read the device
    ''' or start Timerscan.
    ''' </summary>
    Private Sub ToolStripButtonScan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.Click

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
    ''' Writes the log header and re-reads the configuration, then logs the first sample at the
    ''' current EventCount and starts Timerscan for the rest.
    ''' </summary>
    Private Sub start_scan()
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        Dim ret As FT_ERRORS
        On Error GoTo ERR

        ' The column titles line up with Data_1, Data_2 and Data_3 as filled below.
        log("Event", "Signal", "Process", "mAOutput", _
          "", "", "", "", "", _
          "", "", True, VALNOTRA1610_MODEL, Supplier_Name)

        On Error GoTo ERR


        ToolStripButtonScan.ForeColor = Color.Green
        ' The same nested config read used by the process button. It can show its own
        ' upload-failed message before sampling starts.
        ToolStripButtonRead_Click(1, Nothing)
        ret = Command_READ_VALNOTRA1700_PROCESS(dserial, VALNOTRA1700_PROCESS)
        If ret <> FT_ERRORS.FT_OK Then

        Else

            ElectricalSiganl.Text = Format(VALNOTRA1700_PROCESS.elec_value, "###0.000")
            Data_1 = Format(VALNOTRA1700_PROCESS.elec_value, "###0.000")
            ProcessData.Text = Format(VALNOTRA1700_PROCESS.process_variable, "###0.000")
            Data_2 = Format(VALNOTRA1700_PROCESS.process_variable, "###0.000")
            mAOUT.Text = Format(VALNOTRA1700_PROCESS.ma_out, "###0.000")
            Data_3 = Format(VALNOTRA1700_PROCESS.ma_out, "###0.000")
            Data_4 = ""
            Data_5 = ""
            Data_6 = ""
            Data_7 = ""
            Data_8 = ""

            log(EventCount, Data_1, Data_2, Data_3, _
                Data_4, Data_5, Data_6, Data_7, Data_8, _
                Data_9, Data_10, False, VALNOTRA1610_MODEL, Supplier_Name)
            EventCount = EventCount + 1
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' Periodic scanning starts even when this first read returned a non-OK status. Only a
        ' runtime error reaching ERR leaves Timerscan off.
        Timerscan.Enabled = True
        Exit Sub
ERR:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Timerscan.Enabled = False

    End Sub


    ''' <summary>
    ''' When TrapKey returns True, e.Handled suppresses the keystroke. These four handlers have no
    ''' Handles clause, so they act only where they are attached with AddHandler.
    ''' </summary>
    Private Sub txtOut1ProcessHigh_KeyPress1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub



    Private Sub txtOut1ProcessLow_KeyPress1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub txtOut1ProcessLow_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub txtOut1ProcessHigh_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub ToolStripButtonFileSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.Click
        Me.Cursor = Cursors.WaitCursor
        ' Focus moves to the type combo before the editor is read, so whichever control was being
        ' edited has lost focus by then.
        cboTypeEdit.Focus()
        editorToconfig()

        ' False selects the file save, matching the File load button; the Working buttons pass
        ' True.
        Save_VALNOTRA1610_Xml(False, VALNOTRA1610_MODEL)

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub ToolStripButtonFileLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileLoad.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        get_VALNOTRA1610_xml(False, VALNOTRA1610_MODEL)
        config_to_editor()
        Me.Cursor = Cursors.Default
        ToolStripWarning.Visible = True
        Timer1.Enabled = True

    End Sub

    Private Sub ToolStripButton1WorkingSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.Click
        ' The working-load button turns red once a working copy has been saved.
        ToolStripButton1WorkingLoad.ForeColor = Color.Red
        Me.Cursor = Cursors.WaitCursor
        cboTypeEdit.Focus()

        editorToconfig()
        Save_VALNOTRA1610_Xml(True, VALNOTRA1610_MODEL)

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Clears only the three display boxes; the Data_ strings and VALNOTRA1700_PROCESS keep their
    ''' last values.
    ''' </summary>
    Private Sub clear_process_data()
        ElectricalSiganl.Text = ""
        ProcessData.Text = ""
        mAOUT.Text = ""
    End Sub


    Private Sub ToolStripButtonHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Help.Click

        MessageBox.Show("For additional help please refer to suppliers web site for the latest issue data sheet and user manual. Web site address is printed on the product label.")
    End Sub


    Private Sub InputSetup()
        ' InputSetup() is called when type or unit selection is made
        ' and when a config is loaded into the editor.
        ' Based on device type selection below
        ' uses the cboTypeEdit selected index to set
        ' input range values. Also sets the units
        ' to C or F for thermocouple range types. Units
        ' not settable for mV & mA ranges so these
        ' units set to mV or mA.

        If cboUnitsEdit.SelectedIndex > 1 Then : cboUnitsEdit.SelectedIndex = 0 : End If

        ' Any units index above 1 is first forced back to 0. If that changes the index,
        ' cboUnitsEdit_SelectedIndexChanged re-enters InputSetup once; the guard then passes and
        ' the outer call continues. Every Fahrenheit limit below is its Celsius limit times 1.8
        ' plus 32, e.g. type 0: -200 becomes -328 and 1370 becomes 2498.
        If cboTypeEdit.SelectedIndex = 0 Then
            ' J
            cboUnitsEdit.Visible = True
            lblselectedunits.Visible = True
            If cboUnitsEdit.SelectedIndex = 0 Then
                ' celsius
                min_process = -200
                max_process = 1370
                my_units = "°C"
            Else
                'fahrenheit
                min_process = -328
                max_process = 2498
                my_units = "°F"
            End If
            ErrorSignal.Visible = True
            lblerrorsignal.Visible = True
        ElseIf cboTypeEdit.SelectedIndex = 1 Then

            lblselectedunits.Visible = True
            cboUnitsEdit.Visible = True
            ' K
            If cboUnitsEdit.SelectedIndex = 0 Then
                ' celsius
                min_process = -100
                max_process = 1200
                my_units = "°C"

            Else
                'fahrenheit
                min_process = -148
                max_process = 2192
                my_units = "°F"
            End If
            ErrorSignal.Visible = True
            lblerrorsignal.Visible = True
        ElseIf cboTypeEdit.SelectedIndex = 2 Then

            lblselectedunits.Visible = True
            cboUnitsEdit.Visible = True
            ' l
            If cboUnitsEdit.SelectedIndex = 0 Then
                ' celsius

                min_process = -100
                max_process = 1000
                my_units = "°C"

            Else
                'fahrenheit

                min_process = -148
                max_process = 1832
                my_units = "°F"
            End If
            ErrorSignal.Visible = True
            lblerrorsignal.Visible = True
        ElseIf cboTypeEdit.SelectedIndex = 3 Then
            lblselectedunits.Visible = True
            cboUnitsEdit.Visible = True
            ' r

            If cboUnitsEdit.SelectedIndex = 0 Then
                ' celsius

                min_process = -180
                max_process = 1300
                my_units = "°C"

            Else

                min_process = -292
                max_process = 2372
                my_units = "°F"

            End If
            ErrorSignal.Visible = True
            lblerrorsignal.Visible = True
        ElseIf cboTypeEdit.SelectedIndex = 4 Then
            lblselectedunits.Visible = True
            cboUnitsEdit.Visible = True
            '  b

            If cboUnitsEdit.SelectedIndex = 0 Then
                ' celsius

                min_process = -200
                max_process = 400
                my_units = "°C"

            Else
                'fahrenheit

                min_process = -328
                max_process = 752
                my_units = "°F"

            End If
            ErrorSignal.Visible = True
            lblerrorsignal.Visible = True
        ElseIf cboTypeEdit.SelectedIndex = 5 Or cboTypeEdit.SelectedIndex = 6 Then
            lblselectedunits.Visible = True
            cboUnitsEdit.Visible = True
            ' s & n refractory

            If cboUnitsEdit.SelectedIndex = 0 Then
                ' celsius

                min_process = -10
                max_process = 1760
                my_units = "°C"

            Else

                min_process = 14
                max_process = 3200
                my_units = "°F"

            End If
            ErrorSignal.Visible = True
            lblerrorsignal.Visible = True
        ElseIf cboTypeEdit.SelectedIndex = 7 Then
            'no temp change for mV

            lblselectedunits.Visible = False
            cboUnitsEdit.Visible = False


            ' The mV input has a fixed range, and the units combo and error-signal choice are
            ' hidden, so cboUnitsEdit.SelectedIndex is not consulted here.
            min_process = -20
            max_process = 75
            my_units = "mV"

            ErrorSignal.Visible = False
            lblerrorsignal.Visible = False

        ElseIf cboTypeEdit.SelectedIndex = 8 Then
            lblselectedunits.Visible = True
            cboUnitsEdit.Visible = True
            ' t

            If cboUnitsEdit.SelectedIndex = 0 Then
                ' celsius

                min_process = -200
                max_process = 850
                my_units = "°C"

            Else
                'fahrenheit

                min_process = -328
                max_process = 1562
                my_units = "°F"

            End If
            ErrorSignal.Visible = True
            lblerrorsignal.Visible = True
        Else
            ' Every index not matched above lands here, including -1 when nothing is selected, and
            ' gets the mA range of -10 to 25.
            cboUnitsEdit.Visible = False
            lblselectedunits.Visible = False

            min_process = -10
            max_process = 25
            my_units = "mA"

            ErrorSignal.Visible = False
            lblerrorsignal.Visible = False
        End If

        ' The numeric limits become text through implicit conversion; for example, type 1 in
        ' Fahrenheit shows -148 and 2192.
        txtSignalRangeLow.Text = min_process
        txtSignalRangeHigh.Text = max_process
        lblUnits1.Text = my_units
        lblUnits2.Text = my_units

        ' Low limit
        LowRange.Minimum = min_process
        ' The limits are set before the values below, so assigning Value stays inside the new
        ' range. For type 1 in Fahrenheit, both spinners accept -148 to 2192.
        LowRange.Maximum = max_process
        ' High limit
        HighRange.Minimum = min_process
        HighRange.Maximum = max_process

        ' User error action
        cboUserTrim.SelectedIndex = 1
        ' set low range value
        LowRange.Value = min_process
        ' Every call resets both range spinners to the full span, discarding the user's range.
        ' config_to_editor therefore restores the stored range after calling this.
        HighRange.Value = max_process


    End Sub


    ''' <summary>
    ''' Also fires when config_to_editor assigns the type index, so each load resets the ranges and
    ''' shows the warning.
    ''' </summary>
    Private Sub cboTypeEdit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTypeEdit.SelectedIndexChanged
        InputSetup()
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' Same effect for units, including the change made when InputSetup forces an index above 1
    ''' back to 0.
    ''' </summary>
    Private Sub cboUnitsEdit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboUnitsEdit.SelectedIndexChanged
        InputSetup()
        ToolStripWarning.Visible = True
    End Sub
End Class
