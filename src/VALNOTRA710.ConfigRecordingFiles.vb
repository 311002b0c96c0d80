' Drives the configuration and recording screen for the device held in dserial. It reads live
' process values, moves configuration between the shared VALNOTRA16x0_CONFIG record, the editor
' controls and the device, and saves or loads that record as XML. Edits flow from the controls
' through editorToconfig into VALNOTRA16x0_CONFIG, then on to Save_VALNOTRA710_Xml or
' config_to_device. Loads come back through get_VALNOTRA710_xml and config_to_editor. InputSetup
' derives the allowed range from sensor type and units and resets the range boxes, so stored
' ranges must be applied after it. Live readings are formatted into the display and into the
' shared Data_1..Data_8 strings, which log writes as rows numbered by EventCount.
Imports System.IO
Imports SysaRex.Globals
Imports System.Text
Imports System.Xml
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports DotNetUpdater

Partial Public Class VALNOTRA710
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles the READPROCESS button. It refreshes the device read through
    ''' ToolStripButtonRead_Click, passing 1 as the sender, then takes one process reading and shows
    ''' it. Unlike the scan paths it writes no log row. A status other than FT_OK leaves the
    ''' displayed values as they were.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.Click

        Dim ft As FT_ERRORS

        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor

        ' Any runtime error from here on jumps to the handler, which only restores Timer1 and the
        ' cursor; the error itself is not reported.
        On Error GoTo read_process_err_handler

        ToolStripButtonRead_Click(1, Nothing)

        Cursor = Cursors.WaitCursor

        ft = Command_READ_VALNOTRA1700_PROCESS(dserial, VALNOTRA1700_PROCESS)

        If ft = FT_ERRORS.FT_OK Then

            ' elec_value and process_variable are shown with two decimals and ma_out with three,
            ' e.g. 12.3456 becomes "12.35" or "12.346". The same strings go into Data_1..Data_3
            ' for logging.
            ElectricalSiganl.Text = Format(VALNOTRA1700_PROCESS.elec_value, "###0.00")
            Data_1 = Format(VALNOTRA1700_PROCESS.elec_value, "###0.00")

            ProcessData.Text = Format(VALNOTRA1700_PROCESS.process_variable, "###0.00")
            Data_2 = Format(VALNOTRA1700_PROCESS.process_variable, "###0.00")

            mAOUT.Text = Format(VALNOTRA1700_PROCESS.ma_out, "###0.000")
            Data_3 = Format(VALNOTRA1700_PROCESS.ma_out, "###0.000")

            Data_4 = ""

            ' display_temperature is set by cboDisplay_SelectedIndexChanged: True shows the
            ' process value to one decimal, False shows the mA output to three.
            If display_temperature = True Then
                DisplayReading.Text = Format(VALNOTRA1700_PROCESS.process_variable, "###0.0")
            Else
                DisplayReading.Text = Format(VALNOTRA1700_PROCESS.ma_out, "###0.000")

            End If

        End If

        Cursor = Cursors.Default
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub

read_process_err_handler:

        Timer1.Enabled = True
        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Reads the device configuration into TX_CONFIG. On a bad status or a runtime error it shows a
    ''' message and calls Close_Port before returning.
    ''' </summary>
    Private Function read_device_into_TX_CONFIG() As Boolean

        Dim ft As FT_ERRORS

        On Error GoTo error_handler_read

        ft = Command_READ_CONFIG(dserial, TX_CONFIG, 1)

        If ft <> FT_ERRORS.FT_OK Then

            On Error GoTo error_handler_read
            MsgBox("Error reading Config", MsgBoxStyle.Exclamation)
            read_device_into_TX_CONFIG = False
            Close_Port()
            Exit Function

        End If

        Exit Function

error_handler_read:

        MessageBox.Show("Error  reading device")

        Close_Port()
        read_device_into_TX_CONFIG = True

    End Function

    ''' <summary>
    ''' Sends VALNOTRA16x0_CONFIG to the device, so editorToconfig has to copy the editor into that
    ''' record first if current edits are to be sent. Both failure paths show the same message and
    ''' call Close_Port.
    ''' </summary>
    Private Function config_to_device() As Boolean

        Dim ft As FT_ERRORS

        On Error GoTo error_handler_read

        ft = Command_WRITE_VALNOTRA16X0_CONFIG(dserial, VALNOTRA16x0_CONFIG)

        If ft <> FT_ERRORS.FT_OK Then

            On Error GoTo error_handler_read
            MsgBox("Error writing config", MsgBoxStyle.Exclamation)

            config_to_device = True
            Close_Port()
            Exit Function

        End If

        Exit Function

error_handler_read:

        MsgBox("Error writing config", MsgBoxStyle.Exclamation)
        config_to_device = True
        Close_Port()

    End Function

    ''' <summary>
    ''' Loads VALNOTRA16x0_CONFIG into the editor controls. Setting the type and units indexes fires
    ''' their SelectedIndexChanged handlers, and InputSetup is also called directly. Each InputSetup
    ''' run sets the range limits and resets the range boxes and cboUserTrim, so the stored ranges
    ''' and trim selection must be written after it, as here. A SelectedIndex or range Value outside
    ''' what the control allows raises an exception. That lands in the handler, which shows a
    ''' message and calls Close_Port, leaving the later controls unchanged.
    ''' </summary>
    Private Function config_to_editor() As Boolean

        Dim i As Integer

        On Error GoTo error_handler_read

        ' Combo indexes and config codes share one numbering, since editorToconfig stores
        ' SelectedIndex back unchanged.
        cboTypeEdit.SelectedIndex = VALNOTRA16x0_CONFIG.tc_code

        cboUnitsEdit.SelectedIndex = VALNOTRA16x0_CONFIG.units

        InputSetup()

        cboUserTrim.SelectedIndex = VALNOTRA16x0_CONFIG.action_B

        ' The limits of LowRange and HighRange come from InputSetup just above, so a stored range
        ' outside the sensor's limits fails here. The value passes through Format first, e.g. 25.5
        ' becomes "25.50" and is converted back to a number on assignment.
        LowRange.Value = Format(VALNOTRA16x0_CONFIG.low_range, "###0.00")
        HighRange.Value = Format(VALNOTRA16x0_CONFIG.high_range, "###0.00")

        ' This second assignment is the one that stays. cboUserTrim ends up showing spare, which
        ' is the field editorToconfig reads it back into.
        cboUserTrim.SelectedIndex = VALNOTRA16x0_CONFIG.spare
        ErrorSignal.SelectedIndex = VALNOTRA16x0_CONFIG.up_scale

        ' Changing this index fires cboDisplay_SelectedIndexChanged, which sets
        ' display_temperature for the live readings.
        cboDisplay.SelectedIndex = VALNOTRA16x0_CONFIG.vout_range

        ToolStripWarning.Visible = True
        Exit Function

error_handler_read:

        MessageBox.Show("Error  reading config")

        Close_Port()
        config_to_editor = True

    End Function

    ''' <summary>
    ''' Copies the editor controls back into VALNOTRA16x0_CONFIG, the reverse of config_to_editor
    ''' for the fields it covers. model_type, action_A, action_B, the trims and the trip setpoints
    ''' and deadbands are not touched. They keep whatever the last load or device read put there and
    ''' are saved or sent unchanged. The function returns False.
    ''' </summary>
    Function editorToconfig() As Boolean

        editorToconfig = False

        VALNOTRA16x0_CONFIG.tc_code = cboTypeEdit.SelectedIndex
        VALNOTRA16x0_CONFIG.units = cboUnitsEdit.SelectedIndex

        ' Values come straight from the NumericUpDown controls, which InputSetup has bounded to
        ' the sensor's range.
        VALNOTRA16x0_CONFIG.high_range = HighRange.Value
        VALNOTRA16x0_CONFIG.low_range = LowRange.Value

        VALNOTRA16x0_CONFIG.up_scale = ErrorSignal.SelectedIndex
        VALNOTRA16x0_CONFIG.spare = cboUserTrim.SelectedIndex

        VALNOTRA16x0_CONFIG.vout_range = cboDisplay.SelectedIndex

    End Function

    ''' <summary>
    ''' Loads the quick-save file for VALNOTRA710_MODEL and shows it in the editor, with Timer1
    ''' paused meanwhile.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.Click

        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor

        ' If the load is cancelled or finds no file, config_to_editor still runs and shows
        ' whatever VALNOTRA16x0_CONFIG already held.
        get_VALNOTRA710_xml(1, VALNOTRA710_MODEL)
        config_to_editor()

        Cursor = Cursors.Default

        ToolStripWarning.Visible = True

        Timer1.Enabled = True

    End Sub

    ''' <summary>
    ''' Runs on each Timerscan tick once start_scan has enabled it: takes one process reading, shows
    ''' it and appends it to the log. A bad status skips the row and leaves EventCount as it was. A
    ''' runtime error only restores Timer1 and the cursor, and Timerscan stays enabled, so the next
    ''' tick tries again.
    ''' </summary>
    Private Sub Timerscan_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timerscan.Tick

        Dim ft As FT_ERRORS

        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor

        On Error GoTo timer_scan_error

        ft = Command_READ_VALNOTRA1700_PROCESS(dserial, VALNOTRA1700_PROCESS)

        If ft <> FT_ERRORS.FT_OK Then

        Else

            ElectricalSiganl.Text = Format(VALNOTRA1700_PROCESS.elec_value, "###0.00")
            Data_1 = Format(VALNOTRA1700_PROCESS.elec_value, "###0.00")

            ProcessData.Text = Format(VALNOTRA1700_PROCESS.process_variable, "###0.00")
            Data_2 = Format(VALNOTRA1700_PROCESS.process_variable, "###0.00")

            mAOUT.Text = Format(VALNOTRA1700_PROCESS.ma_out, "###0.000")
            Data_3 = Format(VALNOTRA1700_PROCESS.ma_out, "###0.000")

            If display_temperature = True Then
                DisplayReading.Text = Format(VALNOTRA1700_PROCESS.process_variable, "###0.0")
            Else
                DisplayReading.Text = Format(VALNOTRA1700_PROCESS.ma_out, "###0.000")

            End If

            ' Columns 4 to 8 are blanked for this model, while Data_9 and Data_10 are passed on as
            ' they stand.
            Data_4 = ""
            Data_5 = ""
            Data_6 = ""
            Data_7 = ""
            Data_8 = ""

            ' The False here, against True in start_scan's title row, is what separates a data
            ' call from the heading call.
            log(EventCount, Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, False, VALNOTRA710_MODEL, Supplier_Name)

            ' EventCount numbers the logged readings and is advanced only after a row has been
            ' logged.
            EventCount = EventCount + 1

        End If

        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub

timer_scan_error:
        Timer1.Enabled = True
        Cursor = Cursors.Default

    End Sub


    ''' <summary>
    ''' Only prepares the monitor panel: it shows the RECORD label and ButtonScreen and hides
    ''' ButtonHalt. It does not enable Timerscan; start_scan does that.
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
    ''' Starts a recording. It writes the column-title row, refreshes the device read and logs the
    ''' first reading. It then enables Timerscan so that Timerscan_Tick adds a row on each tick.
    ''' </summary>
    Private Sub start_scan()

        Dim ft As FT_ERRORS

        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor

        ' The title row is written before On Error is set, so an error from this call reaches the
        ' caller instead of the handler below. After the event title, its three titles name the
        ' columns Data_1..Data_3 fill.
        log("Event", "Signal", "Process", "mAOutput", "", "", "", "", "", "", "", True, VALNOTRA710_MODEL, Supplier_Name)

        On Error GoTo timer_scan_error

        ToolStripButtonScan.ForeColor = Color.Green

        ' Same sender value 1 as in the READPROCESS handler.
        ToolStripButtonRead_Click(1, Nothing)

        ft = Command_READ_VALNOTRA1700_PROCESS(dserial, VALNOTRA1700_PROCESS)

        ' A bad status still falls through to enable Timerscan, so recording starts even when this
        ' first reading failed.
        If ft <> FT_ERRORS.FT_OK Then

        Else

            ElectricalSiganl.Text = Format(VALNOTRA1700_PROCESS.elec_value, "###0.00")
            Data_1 = Format(VALNOTRA1700_PROCESS.elec_value, "###0.00")

            ProcessData.Text = Format(VALNOTRA1700_PROCESS.process_variable, "###0.00")
            Data_2 = Format(VALNOTRA1700_PROCESS.process_variable, "###0.00")

            mAOUT.Text = Format(VALNOTRA1700_PROCESS.ma_out, "###0.000")
            Data_3 = Format(VALNOTRA1700_PROCESS.ma_out, "###0.000")

            If display_temperature = True Then
                DisplayReading.Text = Format(VALNOTRA1700_PROCESS.process_variable, "###0.0")
            Else
                DisplayReading.Text = Format(VALNOTRA1700_PROCESS.ma_out, "###0.000")

            End If

            Data_4 = ""
            Data_5 = ""
            Data_6 = ""
            Data_7 = ""
            Data_8 = ""

            log(EventCount, Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, False, VALNOTRA710_MODEL, Supplier_Name)
            EventCount = EventCount + 1

        End If

        Timer1.Enabled = True
        Cursor = Cursors.Default
        Timerscan.Enabled = True
        Exit Sub

' On a runtime error Timerscan is switched off, so no further rows are recorded until start_scan
' runs again.
timer_scan_error:
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Timerscan.Enabled = False

    End Sub

    ''' <summary>
    ''' These four key filters have no Handles clause here. Each passes the typed character's code
    ''' to TrapKey; when TrapKey returns True, Handled is set and the character is discarded.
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

    ''' <summary>
    ''' Copies the editor into VALNOTRA16x0_CONFIG and writes it to the quick-save file named after
    ''' VALNOTRA710_MODEL, replacing any earlier quick save. Unlike the load handler it does not
    ''' pause Timer1.
    ''' </summary>
    Private Sub ToolStripButton1WorkingSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.Click

        ToolStripButton1WorkingLoad.ForeColor = Color.Red
        Cursor = Cursors.WaitCursor
        cboTypeEdit.Focus()

        ' Must run first, since Save_VALNOTRA710_Xml writes only from VALNOTRA16x0_CONFIG.
        editorToconfig()

        Save_VALNOTRA710_Xml(1, VALNOTRA710_MODEL)

        Cursor = Cursors.Default
        ToolStripWarning.Visible = True

    End Sub

    Private Sub clear_process_data()

        ElectricalSiganl.Text = ""
        ProcessData.Text = ""
        mAOUT.Text = " "
        DisplayReading.Text = ""

    End Sub

    ''' <summary>
    ''' Opens the help PDF from the shared application-data folder with the program Windows
    ''' associates with .pdf. Process.Start throws if the file is not there. It has no Handles
    ''' clause here.
    ''' </summary>
    Private Sub ToolStripButtonHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim fileName As String

        Dim s As New specialfolder()

        fileName = s.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & _
                    "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Help\710_Help.pdf"
        Dim p As Process = System.Diagnostics.Process.Start(fileName)

    End Sub

    ''' <summary>
    ''' Sets the allowed process range and unit label from the selected input type and units, then
    ''' resets the editor to that full range. Types 0 to 6 and 8 offer °C (units 0) or °F (units 1),
    ''' type 7 is fixed to mV, and any other index, including -1 when nothing is selected, is
    ''' treated as mA. The °F limits are the °C ones converted by F = C × 1.8 + 32, e.g. -200 °C
    ''' gives -328 °F and 1370 °C gives 2498 °F. Because it resets LowRange, HighRange and
    ''' cboUserTrim, callers restoring stored values must do so after it.
    ''' </summary>
    Private Sub InputSetup()

        ' Only units 0 and 1 are handled below. Changing the index here fires
        ' cboUnitsEdit_SelectedIndexChanged, which runs InputSetup once more with units 0 before
        ' this run continues.
        If (cboUnitsEdit.SelectedIndex > 1) Then cboUnitsEdit.SelectedIndex = 0

        If (cboTypeEdit.SelectedIndex = 0) Then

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

        ElseIf (cboTypeEdit.SelectedIndex = 1) Then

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

            ' Types 5 and 6 share the same limits.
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

        ElseIf cboTypeEdit.SelectedIndex = 7 Then

            ' The mV input has a single scale, so the units list is hidden and its selection
            ' ignored.
            cboUnitsEdit.Visible = False

            min_process = -40
            max_process = 75
            my_units = "mV"

        ElseIf cboTypeEdit.SelectedIndex = 8 Then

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

        Else        'Assume process current

            cboUnitsEdit.Visible = False

            min_process = -10
            max_process = 25
            my_units = "mA"


        End If


        txtSignalRangeLow.Text = min_process
        txtSignalRangeHigh.Text = max_process


        lblUnits1.Text = my_units
        lblUnits2.Text = my_units

        ' Setting Minimum or Maximum clamps a current Value that falls outside the new limits, so
        ' an old range never survives a type change. For example, switching to type 4 in °C leaves
        ' HighRange clamped to 400 before the explicit assignments below.
        LowRange.Minimum = min_process
        LowRange.Maximum = max_process

        HighRange.Minimum = min_process
        HighRange.Maximum = max_process

        'Reset setpoints
        cboUserTrim.SelectedIndex = 1
        ' Both boxes end at the limits of the range, e.g. -100 and 1200 for type 1 in °C.
        LowRange.Value = min_process
        HighRange.Value = max_process
        ToolStripWarning.Visible = True

    End Sub

    ''' <summary>
    ''' Every type or units change, including those caused by config_to_editor, reruns InputSetup
    ''' and so resets the range boxes.
    ''' </summary>
    Private Sub cboTypeEdit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTypeEdit.SelectedIndexChanged
        InputSetup()
        ToolStripWarning.Visible = True
    End Sub

    Private Sub cboUnitsEdit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboUnitsEdit.SelectedIndexChanged
        InputSetup()
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' Writes VALNOTRA16x0_CONFIG as XML. With quick True the file goes in the quick folder under
    ''' the shared application-data path, named filename_quick plus ".xml". Otherwise the user picks
    ''' a path, which config_apppath keeps for the next dialog; a cancel shows a message and writes
    ''' nothing. filename_quick is also stored as MODEL/TYPE, the value get_VALNOTRA710_xml checks
    ''' when loading.
    ''' </summary>
    Public Sub Save_VALNOTRA710_Xml(ByVal quick As Boolean, ByVal filename_quick As String)

        Dim moduleLogFile As XmlDocument


        Dim moduleFileName As String = Nothing

        Dim time_saved As DateTime
        time_saved = Date.Now

        Dim s As New specialfolder()

        moduleLogFile = New XmlDocument
        Dim writer As System.Xml.XmlTextWriter

        If quick = True Then

            'Quick Save Automatic file location...
            moduleFileName = s.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & _
                                    "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\quick\" + filename_quick + ".xml"

        Else

            ' Default File Open...
            Welcome.SaveFileDialog.Title = "Save File"
            Welcome.SaveFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
            Welcome.SaveFileDialog.FileName = config_apppath
            Welcome.SaveFileDialog.FilterIndex = 2
            Welcome.SaveFileDialog.RestoreDirectory = True

            If Welcome.SaveFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

                moduleFileName = Welcome.SaveFileDialog.FileName
                config_apppath = Welcome.SaveFileDialog.FileName

            Else

                MessageBox.Show("File save abandoned")
                Exit Sub

            End If

        End If

        ' XmlTextWriter creates or replaces the file. With no error handler here, a missing quick
        ' folder or a locked file raises an exception to the caller.
        writer = New System.Xml.XmlTextWriter(moduleFileName, System.Text.Encoding.UTF8)

        ' WriteStartDocument(True) writes an XML declaration marked standalone="yes".
        writer.WriteStartDocument(True)
        writer.Formatting = Formatting.Indented
        writer.Indentation = 2

        'XML Module Document Start
        writer.WriteStartElement("DataSet")

        'Date
        writer.WriteStartElement("DATE")
        ' The save time is converted to text with the current culture's date format. Only the
        ' MODEL type and the config fields are read back by the loader.
        writer.WriteStartElement("FILE_CREATED")
        writer.WriteString(time_saved)
        writer.WriteEndElement()
        writer.WriteEndElement()

        'File
        writer.WriteStartElement("FILE")
        writer.WriteStartElement("NAME")
        writer.WriteString(moduleFileName)
        writer.WriteEndElement()
        writer.WriteEndElement()


        ' This outer MODEL holds filename_quick, the model name the loader matches; it is separate
        ' from the MODEL field written inside CONFIG.
        writer.WriteStartElement("MODEL")
        writer.WriteStartElement("TYPE")
        writer.WriteString(filename_quick)
        writer.WriteEndElement()
        writer.WriteEndElement()


        writer.WriteStartElement("CONFIG")
        writer.WriteStartElement("RANGE")
        ' WriteValue stores numbers in XML's culture-independent form, e.g. 12.5 and never 12,5,
        ' which is why the loader parses the decimal fields with InvariantCulture.
        writer.WriteValue(VALNOTRA16x0_CONFIG.tc_code)
        writer.WriteEndElement()

        writer.WriteStartElement("ERROR")
        writer.WriteValue(VALNOTRA16x0_CONFIG.up_scale)
        writer.WriteEndElement()


        writer.WriteStartElement("UNITS")
        ' UNITS and the two trip actions go through WriteString, so they are first turned into
        ' text by VB's default conversion.
        writer.WriteString(VALNOTRA16x0_CONFIG.units)
        writer.WriteEndElement()

        writer.WriteStartElement("MODEL")
        writer.WriteValue(VALNOTRA16x0_CONFIG.model_type)
        writer.WriteEndElement()

        writer.WriteStartElement("OUTPUT_RANGE")
        writer.WriteValue(VALNOTRA16x0_CONFIG.vout_range)
        writer.WriteEndElement()

        writer.WriteStartElement("TRIP_A_ACTION")
        writer.WriteString(VALNOTRA16x0_CONFIG.action_A)
        writer.WriteEndElement()

        writer.WriteStartElement("TRIP_B_ACTION")
        writer.WriteString(VALNOTRA16x0_CONFIG.action_B)
        writer.WriteEndElement()

        writer.WriteStartElement("SPARE")
        writer.WriteValue(VALNOTRA16x0_CONFIG.spare)
        writer.WriteEndElement()

        writer.WriteStartElement("LOW_RANGE")
        writer.WriteValue(VALNOTRA16x0_CONFIG.low_range)
        writer.WriteEndElement()

        writer.WriteStartElement("HIGH_RANGE")
        writer.WriteValue(VALNOTRA16x0_CONFIG.high_range)
        writer.WriteEndElement()

        writer.WriteStartElement("LOW_TRIM")
        writer.WriteValue(VALNOTRA16x0_CONFIG.low_trim)
        writer.WriteEndElement()

        writer.WriteStartElement("HIGH_TRIM")
        writer.WriteValue(VALNOTRA16x0_CONFIG.high_trim)
        writer.WriteEndElement()


        writer.WriteStartElement("TRIP_A_SETPOINT")
        writer.WriteValue(VALNOTRA16x0_CONFIG.setpoint_A)
        writer.WriteEndElement()

        writer.WriteStartElement("TRIP_A_DEADBAND")
        writer.WriteValue(VALNOTRA16x0_CONFIG.hyst_A)
        writer.WriteEndElement()

        writer.WriteStartElement("TRIP_B_SETPOINT")
        writer.WriteValue(VALNOTRA16x0_CONFIG.setpoint_B)
        writer.WriteEndElement()

        writer.WriteStartElement("TRIP_B_DEADBAND")
        writer.WriteValue(VALNOTRA16x0_CONFIG.hyst_B)
        writer.WriteEndElement()

        ' The first call closes CONFIG and the second closes the DataSet root.
        writer.WriteEndElement()

        writer.WriteEndElement()

        'XML Document End
        writer.WriteEndDocument()
        writer.Close()

    End Sub

    ''' <summary>
    ''' Fills VALNOTRA16x0_CONFIG from an XML file written by Save_VALNOTRA710_Xml. A missing quick file or a
    ''' cancelled dialog returns with the config unchanged.
    ''' </summary>
    Public Sub get_VALNOTRA710_xml(ByVal quick As Boolean, ByVal filename_quick As String)

        Dim moduleLogFile As New DataSet
        Dim i As Integer
        Dim moduleFileName As String = ""
        Dim s As New specialfolder()

        If quick = True Then

            'define the XML file...
            moduleFileName = s.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & _
                                "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\quick\" + filename_quick + ".xml"

            'check for presence of XML file

            If (IO.File.Exists(moduleFileName) = True) Then

            Else
                ' No quick file exists under this name, so the config is left unchanged.
                MessageBox.Show("Memory is empty.")
                Exit Sub
            End If

        Else

            ' Default File Open...
            Welcome.LoadFileDialog.Title = "Open Existing File"
            ' The dialog opens on the last file saved or loaded.
            Welcome.LoadFileDialog.FileName = config_apppath        'open last file automatically
            Welcome.LoadFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
            Welcome.LoadFileDialog.FilterIndex = 2
            Welcome.LoadFileDialog.RestoreDirectory = True

            If Welcome.LoadFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

                moduleFileName = Welcome.LoadFileDialog.FileName
                config_apppath = Welcome.LoadFileDialog.FileName

            Else

                'no file to open then
                Exit Sub          'No file selected

            End If

        End If

        ' DTDs are refused and no resolver is set, so a file containing a DTD raises an
        ' XmlException and no external resource is fetched. A malformed file also throws, and with
        ' no handler here the exception goes to the caller before any config field is changed.
        Dim readerSettings As New XmlReaderSettings()
        readerSettings.DtdProcessing = DtdProcessing.Prohibit
        readerSettings.XmlResolver = Nothing
        Using reader As XmlReader = XmlReader.Create(moduleFileName, readerSettings)
            moduleLogFile.ReadXml(reader)
        End Using

        If moduleLogFile.Tables.Count > 0 Then

            ' The loop runs once per row of table 0. A file from Save_VALNOTRA710_Xml has one DATE
            ' row, so i is only 0 and row 0 of tables 2 and 3 is read.
            For i = 0 To (moduleLogFile.Tables(0).Rows.Count - 1) Step 1

                ' Table 2 is the MODEL element and table 3 is CONFIG, following the order in which
                ' Save_VALNOTRA710_Xml writes DATE, FILE, MODEL and CONFIG. Reordering those elements
                ' in the writer breaks this lookup.
                If moduleLogFile.Tables(2).Rows(i).Item("TYPE") = filename_quick Then

                    ' The cells hold text, which VB's implicit conversion turns into the integer
                    ' config fields.
                    VALNOTRA16x0_CONFIG.tc_code = moduleLogFile.Tables(3).Rows(i).Item("RANGE")
                    VALNOTRA16x0_CONFIG.up_scale = moduleLogFile.Tables(3).Rows(i).Item("ERROR")
                    VALNOTRA16x0_CONFIG.units = moduleLogFile.Tables(3).Rows(i).Item("UNITS")
                    VALNOTRA16x0_CONFIG.model_type = moduleLogFile.Tables(3).Rows(i).Item("MODEL")
                    VALNOTRA16x0_CONFIG.vout_range = moduleLogFile.Tables(3).Rows(i).Item("OUTPUT_RANGE")
                    VALNOTRA16x0_CONFIG.action_A = moduleLogFile.Tables(3).Rows(i).Item("TRIP_A_ACTION")
                    VALNOTRA16x0_CONFIG.action_B = moduleLogFile.Tables(3).Rows(i).Item("TRIP_B_ACTION")
                    VALNOTRA16x0_CONFIG.spare = moduleLogFile.Tables(3).Rows(i).Item("SPARE")

                    ' Decimal fields are parsed with InvariantCulture to match the form WriteValue
                    ' wrote, e.g. "12.5" reads as 12.5 even where the comma is the decimal
                    ' separator.
                    VALNOTRA16x0_CONFIG.low_range = Convert.ToDecimal(moduleLogFile.Tables(3).Rows(i).Item("LOW_RANGE"), System.Globalization.CultureInfo.InvariantCulture)
                    VALNOTRA16x0_CONFIG.high_range = Convert.ToDecimal(moduleLogFile.Tables(3).Rows(i).Item("HIGH_RANGE"), System.Globalization.CultureInfo.InvariantCulture)
                    VALNOTRA16x0_CONFIG.low_trim = Convert.ToDecimal(moduleLogFile.Tables(3).Rows(i).Item("LOW_TRIM"), System.Globalization.CultureInfo.InvariantCulture)
                    VALNOTRA16x0_CONFIG.high_trim = Convert.ToDecimal(moduleLogFile.Tables(3).Rows(i).Item("HIGH_TRIM"), System.Globalization.CultureInfo.InvariantCulture)

                    VALNOTRA16x0_CONFIG.setpoint_A = Convert.ToDecimal(moduleLogFile.Tables(3).Rows(i).Item("TRIP_A_SETPOINT"), System.Globalization.CultureInfo.InvariantCulture)
                    VALNOTRA16x0_CONFIG.hyst_A = Convert.ToDecimal(moduleLogFile.Tables(3).Rows(i).Item("TRIP_A_DEADBAND"), System.Globalization.CultureInfo.InvariantCulture)

                    VALNOTRA16x0_CONFIG.setpoint_B = Convert.ToDecimal(moduleLogFile.Tables(3).Rows(i).Item("TRIP_B_SETPOINT"), System.Globalization.CultureInfo.InvariantCulture)
                    VALNOTRA16x0_CONFIG.hyst_B = Convert.ToDecimal(moduleLogFile.Tables(3).Rows(i).Item("TRIP_B_DEADBAND"), System.Globalization.CultureInfo.InvariantCulture)

                Else
                    ' A file saved for another model is rejected here and leaves
                    ' VALNOTRA16x0_CONFIG as it was.
                    MessageBox.Show("Incorrect  file for this model")

                End If

            Next

        End If

    End Sub
    ''' <summary>
    ''' Index 0 selects the temperature view, so the live display shows process_variable to one
    ''' decimal. Any other index shows ma_out to three. editorToconfig stores the index as
    ''' vout_range.
    ''' </summary>
    Private Sub cboDisplay_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDisplay.SelectedIndexChanged

        If (cboDisplay.SelectedIndex = 0) Then
            display_temperature = True
        Else
            display_temperature = False
        End If
        ToolStripWarning.Visible = True

    End Sub

End Class
