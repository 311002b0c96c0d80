' Configures and monitors a connected device from a form, with VALNOTRA16x0_CONFIG as the shared
' state that every path goes through. A device read fills the structure and config_to_editor shows
' it. editorToconfig copies the editor back before config_to_device writes it or
' Save_VALNOTRA1620_Xml stores it as XML, and a file load fills the structure before the editor is
' refreshed. InputSetup derives the allowed range and units from the selected input type and
' resets the range defaults, so stored values must be applied after it runs. Process reads fill
' the readouts and the Data_1 to Data_8 log variables, and start_scan with Timerscan logs one row
' per successful sample.
Imports System.IO
Imports System.Xml
Imports System.Drawing.Drawing2D
Imports System.Text
Imports DotNetUpdater
Imports System.Threading

Partial Public Class VALNOTRA1620
    Inherits System.Windows.Forms.Form

#Region "Variables"

#End Region

#Region "Controls"
#End Region

#Region "device operarions"
#Region "session"
    ''' <summary>
    ''' Reads the device configuration into VALNOTRA16x0_CONFIG and shows it in the editor. Other
    ''' handlers call it directly with placeholder arguments. It leaves Timer1 enabled and the
    ''' cursor at default on both exits, so callers must set their own state again afterwards.
    ''' </summary>
    Private Sub ToolStripButtonRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.Click
        Me.Cursor = Cursors.WaitCursor
        ' Blanking the live readouts first means a failed exchange leaves no stale values from the
        ' previous sample on screen.
        clear_process_data()
        ' Timer1 is paused around each device exchange and turned back on at every exit of this
        ' handler.
        Timer1.Enabled = False
        Dim j As FT_ERRORS
        ' On a non-OK status the structure may be partly filled, so the editor is left untouched
        ' and only a message is shown.
        j = Command_READ_VALNOTRA16X0_CONFIG(dserial, VALNOTRA16x0_CONFIG)
        If j <> FT_ERRORS.FT_OK Then
            MsgBox("UpLoad did not work, check device is connected")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        'now load the config into the config editor
        loading = True
        ' config_to_editor catches its own errors, closing the port and returning True. Its result
        ' is ignored here, so execution carries on to re-enable Timer1 and hide the warning.
        config_to_editor()
        loading = False

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        ' The warning is hidden only after a successful read, because the editor now matches the
        ' device; loading a file or changing the type shows it again.
        ToolStripWarning.Visible = False
    End Sub
    ''' <summary>
    ''' Copies the editor into VALNOTRA16x0_CONFIG and writes the whole structure to the device.
    ''' Fields the editor does not cover go out with whatever the last read or file load left in
    ''' them.
    ''' </summary>
    Private Sub ToolStripButtonWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.Click
        Dim error1 As Boolean
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo error_handler
        clear_process_data()
        ' editorToconfig sets False and never sets True, so the jump below happens only through a
        ' runtime error caught by On Error.
        error1 = editorToconfig()    'edit the config to be correct

        If error1 Then GoTo error_handler

        ' config_to_device returns True on a non-OK reply or a caught exception. It shows its own
        ' message and closes the port on any failure.
        error1 = config_to_device()

        ' On success the warning is cleared. Any failure falls through to error_handler, which
        ' shows a second message after config_to_device's own and leaves the warning visible.
        If Not error1 Then
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            ToolStripWarning.Visible = False
            MessageBox.Show("Configuration Successfully Sent To Device")
            Exit Sub
        End If

error_handler:
        MsgBox("error loading data")
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        ToolStripWarning.Visible = True
        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "process"
    ''' <summary>
    ''' Refreshes the configuration and then takes one process sample for display. It fills Data_1
    ''' to Data_3 but, unlike the timed scan, does not log them or advance EventCount.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim j As FT_ERRORS
        On Error GoTo data_end
        ' The read handler resets the cursor to default and re-enables Timer1 on exit. That is why
        ' the wait cursor is set again on the next line, and why Timer1 stays enabled during the
        ' process read that follows.
        Call ToolStripButtonRead_Click(1, Nothing)
        Me.Cursor = Cursors.WaitCursor
        j = Command_READ_VALNOTRA1700_PROCESS(dserial, VALNOTRA1700_PROCESS)

        ' A non-OK status leaves the readouts blank, because the read handler has just cleared
        ' them.
        If j <> FT_ERRORS.FT_OK Then
        Else
            ' "###0.000" gives at least one integer digit and exactly three decimals, so 0.5 shows
            ' as "0.500". Each screen value is also kept as text in Data_1 to Data_3 for the data
            ' log.
            ElectricalSiganl.Text = Format(VALNOTRA1700_PROCESS.elec_value, "###0.000")         'send the data to the global datalog variables
            Data_1 = Format(VALNOTRA1700_PROCESS.elec_value, "###0.000")
            ProcessData.Text = Format(VALNOTRA1700_PROCESS.process_variable, "###0.000")
            Data_2 = Format(VALNOTRA1700_PROCESS.process_variable, "###0.000")
            mAOUT.Text = Format(VALNOTRA1700_PROCESS.ma_out, "###0.000")
            Data_3 = Format(VALNOTRA1700_PROCESS.ma_out, "###0.000")
            ' Only three values come from the process read, so the remaining log columns are
            ' emptied; Data_9 and Data_10 are not touched here.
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

data_end:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

    End Sub
#End Region

#End Region

#Region "config editors"
#Region "read data from device into the TX_CONFIG structure"

    ''' <summary>
    ''' Closes the port on both failure paths. Returns True when the device answers with a non-OK
    ''' status and when an exception is caught.
    ''' </summary>
    Private Function read_device_into_TX_CONFIG() As Boolean
        ' this function reads the device into the TX_CONFIG structure.
        Dim j As FT_ERRORS
        On Error GoTo error_handler

        ' TX_CONFIG receives the reply, with 1 passed as the third argument to
        ' Command_READ_CONFIG.
        j = Command_READ_CONFIG(dserial, TX_CONFIG, 1)

        If j <> FT_ERRORS.FT_OK Then
            On Error GoTo error_handler
            MsgBox("Error reading Config", MsgBoxStyle.Exclamation)
            read_device_into_TX_CONFIG = True
            Close_Port()
            Exit Function
        End If
        ' The success path returns the Boolean default, False, so True always means failure for
        ' callers.
        Exit Function
error_handler:
        MessageBox.Show("Error  reading device")
        Close_Port()
        read_device_into_TX_CONFIG = True
    End Function
#End Region

#Region "write TX_CONFIG structure to the device"

    ''' <summary>
    ''' A non-OK status shows a message, closes the port and returns True, as does a caught
    ''' exception.
    ''' </summary>
    Private Function config_to_device() As Boolean
        ' this function writes the VALNOTRA16x0_CONFIG structure to the device.
        Dim j As FT_ERRORS
        ' On Error covers an exception raised inside the command, and a non-OK status is handled
        ' by the explicit check below. Both paths end with the port closed.
        On Error GoTo error_handler

        j = Command_WRITE_VALNOTRA16X0_CONFIG(dserial, VALNOTRA16x0_CONFIG)
        If j <> FT_ERRORS.FT_OK Then
            On Error GoTo error_handler
            MsgBox("Error writing config", MsgBoxStyle.Exclamation)
            config_to_device = True
            Close_Port()
            Exit Function
        End If
        ' Falling out here returns the default False, meaning the write succeeded.
        Exit Function
error_handler:
        MsgBox("Error writing config", MsgBoxStyle.Exclamation)
        config_to_device = True
        Close_Port()

    End Function
#End Region

#Region "get current config_structure "

    ''' <summary>
    ''' Copies VALNOTRA16x0_CONFIG into the editor controls and returns False, or True after an
    ''' error, when it also closes the port. The combo indexes come first because setting them fires
    ''' their SelectedIndexChanged handlers. InputSetup then sets the range limits and resets the
    ''' trim, range and output defaults, and only afterwards are the stored values written over
    ''' those defaults.
    ''' </summary>
    Private Function config_to_editor() As Boolean
        On Error GoTo error_handler
        ' A stored code outside the combo's item range raises an exception here and lands in
        ' error_handler.
        cboTypeEdit.SelectedIndex = VALNOTRA16x0_CONFIG.tc_code
        cboUnitsEdit.SelectedIndex = VALNOTRA16x0_CONFIG.units
        InputSetup()
        ' This assignment is replaced a few lines below by the value from spare, so the trim combo
        ' ends up showing spare. editorToconfig likewise writes the trim back into spare.
        cboUserTrim.SelectedIndex = VALNOTRA16x0_CONFIG.action_B     'this is the user trim switch

        ' The value is rounded to two decimals as text and converted back to the control's
        ' Decimal, e.g. 12.5 becomes "12.50". A value outside the Minimum and Maximum just set by
        ' InputSetup makes the assignment throw, and the error path runs.
        LowRange.Value = Format(VALNOTRA16x0_CONFIG.low_range, "###0.00")
        HighRange.Value = Format(VALNOTRA16x0_CONFIG.high_range, "###0.00")
        cboUserTrim.SelectedIndex = VALNOTRA16x0_CONFIG.spare
        ErrorSignal.SelectedIndex = VALNOTRA16x0_CONFIG.up_scale   'error signal
        OutputRange.SelectedIndex = VALNOTRA16x0_CONFIG.vout_range

        ' Freshly loaded values are treated as not yet on the device; the read handler hides the
        ' warning again after this returns.
        ToolStripWarning.Visible = True

        config_to_editor = False

        Exit Function

error_handler:
        MessageBox.Show("Error  reading config")
        Close_Port()
        config_to_editor = True

    End Function
#End Region
#Region "copy config_structure values to the device tx_config_structure ready for storage in the device"
    ''' <summary>
    ''' Copies only type, units, ranges, error signal, trim and output range. The other
    ''' VALNOTRA16x0_CONFIG fields keep whatever they already held, and those are what gets written or
    ''' saved.
    ''' </summary>
    Function editorToconfig() As Boolean
        ' Copying runs one way only, from the controls into the shared structure, with combo
        ' indexes stored as the numeric codes.
        editorToconfig = False
        VALNOTRA16x0_CONFIG.tc_code = cboTypeEdit.SelectedIndex
        VALNOTRA16x0_CONFIG.units = cboUnitsEdit.SelectedIndex
        VALNOTRA16x0_CONFIG.high_range = HighRange.Value
        VALNOTRA16x0_CONFIG.low_range = LowRange.Value
        VALNOTRA16x0_CONFIG.up_scale = ErrorSignal.SelectedIndex
        VALNOTRA16x0_CONFIG.spare = cboUserTrim.SelectedIndex
        VALNOTRA16x0_CONFIG.vout_range = OutputRange.SelectedIndex      'vout range

    End Function
#End Region
#End Region

#Region "file Handling οperators"
    ''' <summary>
    ''' Loads the quick-save file for the current model into VALNOTRA16x0_CONFIG and shows it. The
    ''' device is not contacted, so the warning is set.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.Click

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        get_VALNOTRA1620_xml(True, VALNOTRA1620_MODEL)                    'load the quick file
        config_to_editor()                  'update the screen
        Me.Cursor = Cursors.Default
        ToolStripWarning.Visible = True
        Timer1.Enabled = True

    End Sub

#End Region

#Region "data monitor"
    ''' <summary>
    ''' Each tick reads one process sample, updates the readouts and appends a row to the log with
    ''' EventCount as its first column. A failed read or a runtime error skips the log row, so
    ''' EventCount counts logged samples, not ticks.
    ''' </summary>
    Private Sub Timerscan_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timerscan.Tick
        Dim j As FT_ERRORS
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo data_end
        j = Command_READ_VALNOTRA1700_PROCESS(dserial, VALNOTRA1700_PROCESS)

        If j <> FT_ERRORS.FT_OK Then
        Else
            ElectricalSiganl.Text = Format(VALNOTRA1700_PROCESS.elec_value, "###0.000")         'send the data to the global datalog variables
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
            ' False marks a data row, while start_scan passes True with column titles for the
            ' header. Data_9 and Data_10 are passed as they stand.
            log(EventCount, Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, False, VALNOTRA1620_MODEL, Supplier_Name)
            EventCount = EventCount + 1
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
data_end:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Only shows the monitor panel in its ready-to-record state; it starts no reading and does not
    ''' enable Timerscan.
    ''' </summary>
    Private Sub ToolStripButtonScan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.Click
        Me.Refresh()

        PanelMonitor.Visible = True             'show the panel
        ButtonHalt.Visible = False              'set the record button
        ButtonScreen.Visible = True
        ButtonScreen.BackColor = Color.LightGray
        lblMonitor.Visible = True
        lblMonitor.Text = "RECORD"
        lblMonitor.ForeColor = Color.Black

    End Sub

    ''' <summary>
    ''' Writes the log header, refreshes the configuration, logs a first sample and then enables
    ''' Timerscan for the periodic rows. A runtime error anywhere leaves Timerscan disabled. A
    ''' non-OK status from the process read does not, so polling still starts.
    ''' </summary>
    Private Sub start_scan()

        Dim j As FT_ERRORS
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo data_end
        ' The header columns line up with the data rows: event number, electrical signal, process
        ' value and output, then empty columns.
        log("Event", "Signal", "Process", "V Out ", "", "", "", "", "", "", "", True, VALNOTRA1620_MODEL, Supplier_Name)
        On Error GoTo data_end
        ToolStripButtonScan.ForeColor = Color.Green

        ' Calling the read handler clears the readouts, reloads the editor and re-enables Timer1
        ' before the first sample is taken.
        Call ToolStripButtonRead_Click(1, Nothing)
        j = Command_READ_VALNOTRA1700_PROCESS(dserial, VALNOTRA1700_PROCESS)

        If j <> FT_ERRORS.FT_OK Then
        Else
            ElectricalSiganl.Text = Format(VALNOTRA1700_PROCESS.elec_value, "###0.000")         'send the data to the global datalog variables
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
            log(EventCount, Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, False, VALNOTRA1620_MODEL, Supplier_Name)
            EventCount = EventCount + 1
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' Timerscan is enabled only at the end, so the first timed sample always follows the
        ' header and first row.
        Timerscan.Enabled = True
        Exit Sub
data_end:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Timerscan.Enabled = False

    End Sub

#End Region

#Region "old kit"
    ''' <summary>
    ''' Each keystroke's character code is passed to TrapKey as decimal text, e.g. "5" becomes "53".
    ''' Setting Handled to True suppresses the key.
    ''' </summary>
    Private Sub txtOut1ProcessHigh_KeyPress1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(CStr(Asc(e.KeyChar)))
    End Sub
    Private Sub txtOut1ProcessLow_KeyPress1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(CStr(Asc(e.KeyChar)))
    End Sub
    Private Sub txtOut1ProcessLow_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(CStr(Asc(e.KeyChar)))
    End Sub
    Private Sub txtOut1ProcessHigh_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(CStr(Asc(e.KeyChar)))
    End Sub
#End Region

#Region "work offline"

    ''' <summary>
    ''' Copies the editor into VALNOTRA16x0_CONFIG and saves it to a file the user picks. Fields the
    ''' editor does not cover are saved with the values last read or loaded.
    ''' </summary>
    Private Sub ToolStripButtonFileSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.Click
        Me.Cursor = Cursors.WaitCursor

        ' Moving focus to the type combo takes it off any range box still being typed into, so
        ' that box can commit its text before editorToconfig reads Value.
        cboTypeEdit.Focus()
        editorToconfig()
        Save_VALNOTRA1620_Xml(False, VALNOTRA1620_MODEL)       'saves the data from the VALNOTRA16x0_CONFIG into the file

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Works like the quick load but passes False as the first argument, matching the non-quick
    ''' save. The device is not contacted, so the warning is shown.
    ''' </summary>
    Private Sub ToolStripButtonFileLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileLoad.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        get_VALNOTRA1620_xml(False, VALNOTRA1620_MODEL)                    'load the file
        config_to_editor()                  'update the screen
        Me.Cursor = Cursors.Default
        ToolStripWarning.Visible = True
        Timer1.Enabled = True
    End Sub
    ''' <summary>
    ''' Saves the editor to the quick file for the model, the same file ToolStripButton1WorkingLoad
    ''' reads back.
    ''' </summary>
    Private Sub ToolStripButton1WorkingSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.Click
        ' The load button turns red once a quick save has been made.
        ToolStripButton1WorkingLoad.ForeColor = Color.Red
        Me.Cursor = Cursors.WaitCursor
        cboTypeEdit.Focus()
        editorToconfig()
        Save_VALNOTRA1620_Xml(True, VALNOTRA1620_MODEL)
        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "display helpers"
    ''' <summary>
    ''' Blanks the three process readouts; the Data_ log variables keep their last values.
    ''' </summary>
    Private Sub clear_process_data()
        ElectricalSiganl.Text = ""
        ProcessData.Text = ""
        mAOUT.Text = ""
    End Sub

#End Region

    Private Sub ToolStripButtonHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Help.Click
        MessageBox.Show("For additional help please refer to suppliers web site for the latest issue data sheet and user manual. Web site address is printed on the product label.")
    End Sub
#Region "old code"
#Region "input setup with error switches"
    ''' <summary>
    ''' Derives the permitted process range and units from the selected input type and units, and
    ''' applies them to the range controls. It also resets the range, trim and output range to
    ''' defaults, so any caller loses values entered earlier. That is why config_to_editor reloads
    ''' the stored values after calling it.
    ''' </summary>
    Private Sub InputSetup()
        ToolStripWarning.Visible = True
        ' Only indexes 0 and 1 (°C and °F) are accepted, and anything else becomes 0. Setting the
        ' index fires cboUnitsEdit_SelectedIndexChanged, which runs InputSetup again with index 0
        ' before this call continues.
        If cboUnitsEdit.SelectedIndex > 1 Then
            cboUnitsEdit.SelectedIndex = 0

        End If

        If cboTypeEdit.SelectedIndex = 0 Then
            cboUnitsEdit.Visible = True
            lblselectedunits.Visible = True
            If cboUnitsEdit.SelectedIndex = 0 Then
                min_process = -200
                max_process = 1370
                my_units = "°C"
            Else
                ' The Fahrenheit limits are the Celsius ones converted with F = C × 9/5 + 32, so
                ' -200 °C gives -328 °F and 1370 °C gives 1370 × 1.8 + 32 = 2498 °F. The same
                ' holds for every temperature type below.
                min_process = -328
                max_process = 2498
                my_units = "°F"
            End If
            ErrorSignal.Visible = True
            lblerrorsignal.Visible = True
        ElseIf cboTypeEdit.SelectedIndex = 1 Then
            lblselectedunits.Visible = True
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
            ErrorSignal.Visible = True
            lblerrorsignal.Visible = True
        ElseIf cboTypeEdit.SelectedIndex = 2 Then
            lblselectedunits.Visible = True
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
            ErrorSignal.Visible = True
            lblerrorsignal.Visible = True
        ElseIf cboTypeEdit.SelectedIndex = 3 Then
            lblselectedunits.Visible = True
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
            ErrorSignal.Visible = True
            lblerrorsignal.Visible = True
        ElseIf cboTypeEdit.SelectedIndex = 4 Then
            lblselectedunits.Visible = True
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
            ErrorSignal.Visible = True
            lblerrorsignal.Visible = True
        ElseIf cboTypeEdit.SelectedIndex = 5 Or cboTypeEdit.SelectedIndex = 6 Then

            ' Indexes 5 and 6 share one range.
            lblselectedunits.Visible = True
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
            ErrorSignal.Visible = True
            lblerrorsignal.Visible = True
        ElseIf cboTypeEdit.SelectedIndex = 7 Then
            ' Index 7 is a millivolt input from -20 to 75, and the units and error-signal choices
            ' are hidden for it.
            lblselectedunits.Visible = False
            cboUnitsEdit.Visible = False
            min_process = -20
            max_process = 75
            my_units = "mV"
            ErrorSignal.Visible = False
            lblerrorsignal.Visible = False
        ElseIf cboTypeEdit.SelectedIndex = 8 Then
            lblselectedunits.Visible = True
            cboUnitsEdit.Visible = True
            If cboUnitsEdit.SelectedIndex = 0 Then
                min_process = -200
                max_process = 850
                my_units = "°C"
            Else
                min_process = -328
                max_process = 1562
                my_units = "°F"
            End If
            ErrorSignal.Visible = True
            lblerrorsignal.Visible = True
        Else
            ' Every other index, including -1 when nothing is selected, falls through to a
            ' milliamp input from -10 to 25.
            cboUnitsEdit.Visible = False
            lblselectedunits.Visible = False
            min_process = -10
            max_process = 25
            my_units = "mA"
            ErrorSignal.Visible = False
            lblerrorsignal.Visible = False
        End If

        Me.txtSignalRangeLow.Text = min_process
        Me.txtSignalRangeHigh.Text = max_process

        lblUnits1.Text = my_units
        lblUnits2.Text = my_units

        ' Minimum and Maximum are set before Value, so the defaults assigned below lie inside the
        ' new limits; a NumericUpDown throws when Value is set outside them.
        LowRange.Minimum = min_process
        LowRange.Maximum = max_process

        HighRange.Minimum = min_process
        HighRange.Maximum = max_process

        ToolStripWarning.Visible = True
        ' These defaults replace the trim and output range on every type or units change.
        cboUserTrim.SelectedIndex = 1 'sets user trim to off
        LowRange.Value = min_process
        HighRange.Value = max_process
        OutputRange.SelectedIndex = 0 '0-20ma
    End Sub
#End Region

    ''' <summary>
    ''' Any change of input type, from the user or from config_to_editor, resets the ranges through
    ''' InputSetup.
    ''' </summary>
    Private Sub cboTypeEdit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTypeEdit.SelectedIndexChanged
        InputSetup()
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' A units change also resets the ranges. InputSetup's own reset of an out-of-range index
    ''' re-enters here.
    ''' </summary>
    Private Sub cboUnitsEdit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboUnitsEdit.SelectedIndexChanged
        InputSetup()
    End Sub
#End Region

    ''' <summary>
    ''' Writes VALNOTRA16x0_CONFIG as an XML DataSet document holding the creation time, the path
    ''' written to, the model name and one element per configuration field. With quick True the path
    ''' is fixed from the model name; otherwise the user picks it, and cancelling writes nothing.
    ''' </summary>
    Public Sub Save_VALNOTRA1620_Xml(ByVal quick As Boolean, ByVal filename_quick As String)

        Dim sfn As String
        Dim file_date As DateTime
        Dim LibSpecial As specialfolder = New specialfolder()

        file_date = DateTime.Now

        Dim doc As XmlDocument = New XmlDocument()

        sfn = Nothing

        If quick Then
            ' The quick file lives under the all-users application data folder, below the
            ' Supplier_Name folder. For a model name M the path ends in "\USB Speed Link
            ' Data\USB_Link\quick\M.xml". The folder must already exist, since nothing here
            ' creates it.
            sfn = LibSpecial.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link" & "\" & "quick" & "\" & filename_quick & ".xml"
        Else
            Welcome.SaveFileDialog.Title = "Save File"
            Welcome.SaveFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
            ' The dialog starts at the path last saved, and config_apppath is updated only when
            ' the user confirms.
            Welcome.SaveFileDialog.FileName = config_apppath
            ' FilterIndex is 1-based, so 2 selects the second of the two identical filter entries.
            Welcome.SaveFileDialog.FilterIndex = 2
            Welcome.SaveFileDialog.RestoreDirectory = True

            If Welcome.SaveFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                sfn = Welcome.SaveFileDialog.FileName
                config_apppath = Welcome.SaveFileDialog.FileName
            Else
                MessageBox.Show("File save abandoned")
                Exit Sub
            End If
        End If

        ' WriteStartDocument(True) adds standalone="yes" to the UTF-8 declaration, and elements
        ' are indented by two spaces.
        Dim writer As XmlTextWriter = New XmlTextWriter(sfn, System.Text.Encoding.UTF8)

        writer.WriteStartDocument(True)
        writer.Formatting = Formatting.Indented
        writer.Indentation = 2

        ' Element names and nesting form the file layout, so renaming or reordering them changes
        ' the format that earlier saved files follow.
        writer.WriteStartElement("DataSet")      'START DATA SET
        writer.WriteStartElement("DATE")     ' start date
        writer.WriteStartElement("FILE_CREATED")
        ' The DateTime is turned into text by implicit conversion, so its format follows the
        ' current culture.
        writer.WriteString(file_date)
        writer.WriteEndElement()             'file_created
        writer.WriteEndElement()             'date
        writer.WriteStartElement("FILE")     'start file
        writer.WriteStartElement("NAME")
        writer.WriteString(sfn)
        writer.WriteEndElement()             'name
        writer.WriteEndElement()             'file

        writer.WriteStartElement("MODEL")    'start model
        writer.WriteStartElement("TYPE")
        ' Both callers pass VALNOTRA1620_MODEL here, so TYPE holds the model name.
        writer.WriteString(filename_quick)
        writer.WriteEndElement()             'type
        writer.WriteEndElement()             'model

        ' CONFIG holds every field of the structure, not only those the editor shows, so trip,
        ' trim and model values go into the file as well.
        writer.WriteStartElement("CONFIG")           'START CONFIG
        writer.WriteStartElement("RANGE")        'start of a subset in "config
        writer.WriteValue(VALNOTRA16x0_CONFIG.tc_code)
        writer.WriteEndElement()             ' end of asubset in config
        writer.WriteStartElement("ERROR")
        writer.WriteValue(VALNOTRA16x0_CONFIG.up_scale)
        writer.WriteEndElement()             ' end of asubset in config
        writer.WriteStartElement("UNITS")
        ' UNITS goes through WriteString with implicit conversion to text, while the other fields
        ' use WriteValue.
        writer.WriteString(VALNOTRA16x0_CONFIG.units)
        writer.WriteEndElement()             ' end of asubset in config
        writer.WriteStartElement("MODEL")
        writer.WriteValue(VALNOTRA16x0_CONFIG.model_type)
        writer.WriteEndElement()             ' end of asubset in config
        writer.WriteStartElement("OUTPUT_RANGE")
        writer.WriteValue(VALNOTRA16x0_CONFIG.vout_range)
        writer.WriteEndElement()             ' end of asubset in config
        writer.WriteStartElement("TRIP_A_ACTION")
        writer.WriteValue(VALNOTRA16x0_CONFIG.action_A)
        writer.WriteEndElement()             ' end of asubset in config
        writer.WriteStartElement("TRIP_B_ACTION")
        writer.WriteValue(VALNOTRA16x0_CONFIG.action_B)
        writer.WriteEndElement()             ' end of asubset in config
        writer.WriteStartElement("SPARE")
        writer.WriteValue(VALNOTRA16x0_CONFIG.spare)
        writer.WriteEndElement()             ' end of asubset in config
        writer.WriteStartElement("LOW_RANGE")
        writer.WriteValue(VALNOTRA16x0_CONFIG.low_range)
        writer.WriteEndElement()             ' end of asubset in config

        writer.WriteStartElement("HIGH_RANGE")
        writer.WriteValue(VALNOTRA16x0_CONFIG.high_range)
        writer.WriteEndElement()             ' end of asubset in config
        writer.WriteStartElement("LOW_TRIM")
        writer.WriteValue(VALNOTRA16x0_CONFIG.low_trim)
        writer.WriteEndElement()             ' end of asubset in config
        writer.WriteStartElement("HIGH_TRIM")
        writer.WriteValue(VALNOTRA16x0_CONFIG.high_trim)
        writer.WriteEndElement()             ' end of asubset in config
        writer.WriteStartElement("TRIP_A_SETPOINT")
        writer.WriteValue(VALNOTRA16x0_CONFIG.setpoint_A)
        writer.WriteEndElement()             ' end of asubset in config
        writer.WriteStartElement("TRIP_A_DEADBAND")
        writer.WriteValue(VALNOTRA16x0_CONFIG.hyst_A)
        writer.WriteEndElement()             ' end of asubset in config
        writer.WriteStartElement("TRIP_B_SETPOINT")
        writer.WriteValue(VALNOTRA16x0_CONFIG.setpoint_B)
        writer.WriteEndElement()             ' end of asubset in config
        writer.WriteStartElement("TRIP_B_DEADBAND")
        writer.WriteValue(VALNOTRA16x0_CONFIG.hyst_B)
        writer.WriteEndElement()             ' end of asubset in config
        writer.WriteEndElement()             ' end config

        ' Closing DataSet and ending the document before Close completes the file.
        writer.WriteEndElement()             ' end data set
        'END DOCUMENT
        writer.WriteEndDocument()
        'END THE FILE
        writer.Close()
    End Sub

End Class
