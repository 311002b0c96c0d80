' Partial form that edits, saves and monitors the configuration of a device with a process or RTD
' input and two trips (A and B), all held in the shared TX_CONFIG structure. Loading a working or
' supplier XML file, or picking an RTD table, fills TX_CONFIG, and write_TX_config_to_editor then
' pushes it into the controls. Saving goes the other way: write_editor_into_TX_config copies the
' controls back before Save_VALNOTRA16xx_Xml runs. Monitoring reads channel 1 through
' Command_READ_CHANNEL_PROCESS on dserial, shows the signal, the process value and both trip
' states, and logs each sample against a running EventCount. Most handlers disable Timer1 and show
' a wait cursor while they work, then restore both.
Partial Public Class VALNOTRA1633
    Inherits System.Windows.Forms.Form


#Region "VALNOTRA1633D EDITOR constants /VARS"

    ' MONITOR DATA
    ' MONITOR DATA
#End Region

#Region "start values on form"
    ''' <summary>
    ''' Copies every editor control into TX_CONFIG ahead of a save, then narrows the trip controls
    ''' to the current process range. The config is filled from the controls' current values first;
    ''' only then are the ranges changed.
    ''' </summary>
    Function write_editor_into_TX_config() As Boolean
        TX_CONFIG.tag_number = CleanString(txtTagNumber1.Text)  'set output tag
        'filter
        If filter.Value = 0 Then
            ' A filter of 0 is stored as 1, and any other setting is multiplied by four, so a
            ' filter of 3 is stored as 12.
            TX_CONFIG.config_output_int(2) = 1
        Else
            TX_CONFIG.config_output_int(2) = filter.Value * 4

        End If


        TX_CONFIG.config_output_int(3) = 0
        ' The segment count is only taken in PROCESS mode. Otherwise config_input_byte(2) keeps
        ' whatever was loaded, and the table loop below does not use it.
        If Mode = "PROCESS" Then
            TX_CONFIG.config_input_byte(2) = Segments.Value 'process input segments
        Else

        End If

        TX_CONFIG.units = CleanString(txtIn1ProcessUnits.Text)


        TX_CONFIG.config_output_int(1) = 0   'input type linear - 6 pt

        ' Indexes 2 and 3 are written again below from the low and high band controls, so the band
        ' values are what TX_CONFIG ends up holding.
        TX_CONFIG.config_output_floats(2) = 22
        TX_CONFIG.config_output_floats(3) = 0


        TX_CONFIG.units = CleanString(txtIn1ProcessUnits.Text)   'copy units into OP into table grid


        ' In Fahrenheit mode every value is stored in Celsius. Set points and bands subtract 32
        ' before scaling, so 212 becomes 100. Dead bands are differences and are only scaled by
        ' 5/9, so 9 becomes 5. The Text strings are converted to numbers implicitly.
        If deg_F <> 0 Then
            TX_CONFIG.config_output_floats(0) = ((SetPointA.Text - 32) * (5 / 9))
            TX_CONFIG.config_output_floats(1) = (DeadBandA.Text * (5 / 9))
            TX_CONFIG.config_output_floats(4) = ((SetPointB.Text - 32) * (5 / 9))
            TX_CONFIG.config_output_floats(5) = (DeadBandB.Text * (5 / 9))
            TX_CONFIG.config_output_floats(2) = ((LowBandA.Text - 32) * (5 / 9))
            TX_CONFIG.config_output_floats(3) = ((HighBandA.Text - 32) * (5 / 9))
            TX_CONFIG.config_output_floats(6) = ((LowBandB.Text - 32) * (5 / 9))
            TX_CONFIG.config_output_floats(7) = ((HighBandB.Text - 32) * (5 / 9))
        Else
            ' In Celsius mode the entered text is stored unchanged.
            TX_CONFIG.config_output_floats(0) = SetPointA.Text
            TX_CONFIG.config_output_floats(1) = DeadBandA.Text
            TX_CONFIG.config_output_floats(4) = SetPointB.Text
            TX_CONFIG.config_output_floats(5) = DeadBandB.Text
            TX_CONFIG.config_output_floats(2) = LowBandA.Text
            TX_CONFIG.config_output_floats(3) = HighBandA.Text
            TX_CONFIG.config_output_floats(6) = LowBandB.Text
            TX_CONFIG.config_output_floats(7) = HighBandB.Text
        End If

        ' These are the last writes to config_output_int indexes 0 and 1, so trip action B
        ' replaces the input-type value set earlier at index 1.
        TX_CONFIG.config_output_int(0) = cboTripActionA.SelectedIndex
        TX_CONFIG.config_output_int(1) = cboTripActionB.SelectedIndex
        Dim slot As Byte
        Dim i As Integer

        If Mode = "PROCESS" Then

            ' All 48 points are cleared first, so slots past the configured segments are left at
            ' zero and not at old values.
            For i = 0 To 47
                TX_CONFIG.fp(i) = 0
            Next i
            slot = 0
            Dim inputValue As Decimal
            Dim outputValue As Decimal
            ' Each grid row becomes one input/output pair at consecutive fp slots. With 3
            ' segments, rows 0 to 2 fill slots 0 to 5: input at the even slot, output at the odd
            ' one. The grid must have at least that many rows.
            For i = 0 To TX_CONFIG.config_input_byte(2) - 1
                '24 segments '48 points '0-47
                inputValue = DataGridChannel1.Rows(i).Cells(0).Value
                outputValue = DataGridChannel1.Rows(i).Cells(1).Value


                TX_CONFIG.fp(slot) = inputValue
                TX_CONFIG.fp(slot + 1) = outputValue
                slot = slot + 2
            Next

            ' In PROCESS mode the range limits are looked up by segment count rather than read
            ' from the loaded table.
            min_process = VALNOTRA1600_min_process(TX_CONFIG.config_input_byte(2))
            max_process = VALNOTRA1600_max_process(TX_CONFIG.config_input_byte(2))
        Else 'linear input or rtd

            min_process = TX_CONFIG.config_input_float(2)    'GRID TABLE LIMITS
            max_process = TX_CONFIG.config_input_float(3)

        End If

        ' Setting Maximum and Minimum on a NumericUpDown pulls its Value inside the new range.
        ' Doing this after the copy means the clamping does not change what was stored above.
        SetPointA.Maximum = max_process          'set value max min values
        SetPointA.Minimum = min_process
        DeadBandA.Maximum = max_process          'set value max min values
        ' Dead bands start at 0 rather than at the process minimum, because they are widths and
        ' not positions.
        DeadBandA.Minimum = 0
        HighBandA.Maximum = max_process          'set value max min values
        HighBandA.Minimum = min_process
        LowBandA.Maximum = max_process          'set value max min values
        LowBandA.Minimum = min_process

        SetPointB.Maximum = max_process          'set value max min values
        SetPointB.Minimum = min_process
        DeadBandB.Maximum = max_process          'set value max min values
        DeadBandB.Minimum = 0
        HighBandB.Maximum = max_process          'set value max min values
        HighBandB.Minimum = min_process
        LowBandB.Maximum = max_process          'set value max min values
        LowBandB.Minimum = min_process

        ' Every path returns False. The save handlers shown call this function without using its
        ' result.
        Return False
    End Function


#End Region

#Region "COMMAND LINE functions -DGV- TOOLSTRIPS"

    ''' <summary>
    ''' Reloads the working file into TX_CONFIG and the editor. Celsius is forced first, so the
    ''' values shown are the stored Celsius ones.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.Click

        Timer1.Enabled = False

        DegC.Checked = True
        deg_F = 0

        Me.Cursor = Cursors.WaitCursor

        ' True selects the working file; the supplier load below passes False.
        get_VALNOTRA16xx_xml(True, VALNOTRA1633_MODEL)             'get working file 
        write_TX_config_to_editor()
        Me.Cursor = Cursors.Default
        Warning.Visible = True
        Timer1.Enabled = True
    End Sub


    ''' <summary>
    ''' Any click on cell content re-sorts the table by column 0 in ascending order.
    ''' write_editor_into_TX_config reads the pairs row by row in that order.
    ''' </summary>
    Private Sub DataGridChannel1_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridChannel1.CellContentClick

        ' sorts values in DGV according to process ascending
        DataGridChannel1.Sort(DataGridChannel1.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
        Warning.Visible = True
    End Sub

    ''' <summary>
    ''' Takes one monitoring sample on each Timerscan tick. It shows the sample and appends it to
    ''' the log. Timer1 is held off while the device is read.
    ''' </summary>
    Private Sub Timerscan_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timerscan.Tick


        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        ' Any runtime error jumps to oops. That path re-enables Timer1 and restores the cursor,
        ' but does not log or advance EventCount.
        On Error GoTo oops

        Dim myStatus As FT_ERRORS

        ' Fills MY_PROCESS_DATA for channel 1. PROCESS_DATA(1) is shown as the signal, (2) as the
        ' process value, and (3) and (4) as the trip states.
        myStatus = Command_READ_CHANNEL_PROCESS(dserial, MY_PROCESS_DATA, 1)

        If myStatus <> FT_ERRORS.FT_OK Then

            GoTo oops  'set caption to failed

        End If


        ' The range test uses only the signal against in_min and in_max. With limits 10 and 400, a
        ' reading of 420 shows "Range" for both signal and process and logs RANGE.
        If MY_PROCESS_DATA.PROCESS_DATA(1) > in_max Or MY_PROCESS_DATA.PROCESS_DATA(1) < in_min Then

            lblIn1Signal.Text = "Range"
            Data_1 = "RANGE"
            lblCh1Proces.Text = "Range"
            Data_2 = "RANGE"

        Else

            ' The signal is shown to three decimals and the process value to one. The label and
            ' the log receive the same formatted text.
            lblIn1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")
            Data_1 = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")
            lblCh1Proces.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0")
            Data_2 = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0")

        End If

        ' A zero state shows OFF in green and logs "0". Any other value shows ON in red and logs
        ' "1". The same rule is used for trip B.
        If MY_PROCESS_DATA.PROCESS_DATA(3) = 0 Then
            TripAState.Text = "OFF"
            Data_3 = "0"

            TripAState.ForeColor = Color.SpringGreen
        Else
            TripAState.Text = "ON"
            Data_3 = "1"

            TripAState.ForeColor = Color.Red
        End If

        If MY_PROCESS_DATA.PROCESS_DATA(4) = 0 Then
            TripBState.Text = "OFF"
            Data_4 = "0"

            TripBState.ForeColor = Color.SpringGreen
        Else
            TripBState.Text = "ON"
            Data_4 = "1"

            TripBState.ForeColor = Color.Red
        End If


        ' Columns 5 to 8 are logged empty. Data_9 and Data_10 are passed on as they already are.
        Data_5 = ""
        Data_6 = ""
        Data_7 = ""
        Data_8 = ""

        ' The flag 0 marks a data row; start_scan writes the header row with flag 1.
        log(EventCount, Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, 0, VALNOTRA1633_MODEL, Supplier_Name)

        ' EventCount advances only after a sample has been logged, so failed reads leave no gap in
        ' the numbering.
        EventCount = EventCount + 1
        Timer1.Enabled = True

        Me.Cursor = Cursors.Default

        Exit Sub
' Timerscan is left enabled here, so the next tick tries again.
oops:
        Timer1.Enabled = True

        Me.Cursor = Cursors.Default


    End Sub

    ''' <summary>
    ''' Only reveals the monitor panel with the RECORD label and the screen button. Scanning itself
    ''' starts in start_scan.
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
    ''' Begins a recording. It writes the log header, takes one sample the same way Timerscan_Tick
    ''' does, and enables Timerscan only if that first read succeeds.
    ''' </summary>
    Private Sub start_scan()

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        On Error GoTo oops

        ' The column titles line up with the Data_1 to Data_4 values logged for each sample.
        log("Event", "Signal", "Process", "Relay A", "Relay B", "", "", "", "", "", "", 1, VALNOTRA1633_MODEL, Supplier_Name) 'add headers
        ToolStripButtonScan.ForeColor = Color.Green

        ' The read handler is called twice before the first sample, with 1 as the sender and no
        ' event arguments.
        ToolStripButtonRead_Click(1, Nothing)
        ToolStripButtonRead_Click(1, Nothing)

        Dim myStatus As FT_ERRORS

        myStatus = Command_READ_CHANNEL_PROCESS(dserial, MY_PROCESS_DATA, 1)

        If myStatus <> FT_ERRORS.FT_OK Then

            GoTo oops  'set caption to failed

        End If

        If MY_PROCESS_DATA.PROCESS_DATA(1) > in_max Or MY_PROCESS_DATA.PROCESS_DATA(1) < in_min Then

            lblIn1Signal.Text = "Range"
            Data_1 = "RANGE"
            lblCh1Proces.Text = "Range"
            Data_2 = "RANGE"

        Else

            lblIn1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")
            Data_1 = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")
            lblCh1Proces.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0")
            Data_2 = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0")

        End If

        If MY_PROCESS_DATA.PROCESS_DATA(3) = 0 Then
            TripAState.Text = "OFF"
            Data_3 = "0"

            TripAState.ForeColor = Color.SpringGreen
        Else
            TripAState.Text = "ON"
            Data_3 = "1"

            TripAState.ForeColor = Color.Red
        End If

        If MY_PROCESS_DATA.PROCESS_DATA(4) = 0 Then
            TripBState.Text = "OFF"
            Data_4 = "0"

            TripBState.ForeColor = Color.SpringGreen
        Else
            TripBState.Text = "ON"
            Data_4 = "1"

            TripBState.ForeColor = Color.Red
        End If


        Data_5 = ""
        Data_6 = ""
        Data_7 = ""
        Data_8 = ""

        log(EventCount, Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, 0, VALNOTRA1633_MODEL, Supplier_Name)

        EventCount = EventCount + 1
        Timer1.Enabled = True

        Me.Cursor = Cursors.Default

        ' Continuous sampling begins only after the first read has succeeded.
        Timerscan.Enabled = True '' continuous read and update gauge values

        Exit Sub
oops:
        Timer1.Enabled = True

        Me.Cursor = Cursors.Default
        ' A failed first read leaves Timerscan off, so no samples follow the header.
        Timerscan.Enabled = False  'set caption to failed

    End Sub


#End Region


#Region "EDITOR CONTROLS - DGV - CMD LINE - TEXT BOX"
    ''' <summary>
    ''' TrapKey decides from the character code whether to swallow the key. Setting Handled to True
    ''' stops the character from reaching the box.
    ''' </summary>
    Private Sub txtOut1ProcessHigh_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub txtOut1ProcessLow_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub
    ''' <summary>
    ''' The tag goes straight into TX_CONFIG on every edit, and the unsaved-changes warning is
    ''' shown.
    ''' </summary>
    Private Sub txtTagNumber1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTagNumber1.TextChanged
        TX_CONFIG.tag_number = CleanString(txtTagNumber1.Text)  'set output tag
        Warning.Visible = True
    End Sub

    Private Sub txtIn1ProcessUnits_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIn1ProcessUnits.TextChanged

        ' Rebuilds the table and redraws the grid after each edit, so the new units appear in the
        ' table grid.
        TX_CONFIG.units = CleanString(txtIn1ProcessUnits.Text)  'copy units into OP into table grid
        X_Y_Table1()
        Draw_X_Y_Grid1()

        Warning.Visible = True

    End Sub
    Private Sub txtOut1ProcessLow_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub txtOut1ProcessHigh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub
#End Region

#Region "FILE COMMANDS- SUPPLIER FILES"
    ''' <summary>
    ''' Saves the editor as a supplier file.
    ''' </summary>
    Private Sub ToolStripButtonFileSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.Click

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        ' Focus moves to the tag box before the copy, so the control being edited loses focus
        ' before its value is read.
        txtTagNumber1.Focus()


        ' The controls must be copied into TX_CONFIG before the save, which writes out TX_CONFIG.
        write_editor_into_TX_config()
        'to save as supplier file
        Save_VALNOTRA16xx_Xml(0, VALNOTRA1633_MODEL)
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Loads a supplier file and forces Celsius, in the same way as the working-file load.
    ''' </summary>
    Private Sub ToolStripButtonFileLoad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileLoad.Click

        Timer1.Enabled = False

        DegC.Checked = True
        deg_F = 0

        Me.Cursor = Cursors.WaitCursor
        get_VALNOTRA16xx_xml(False, VALNOTRA1633_MODEL)    'load xml file SUPPLIER
        write_TX_config_to_editor()

        Me.Cursor = Cursors.Default
        Warning.Visible = True
        Timer1.Enabled = True
    End Sub

#End Region

#Region "WORKING FILE COMMANDS WITH DEVICE"
    ''' <summary>
    ''' Saves the editor as the working file (mode 1) and marks the working-load button red.
    ''' </summary>
    Private Sub ToolStripButton1WorkingSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.Click

        Timer1.Enabled = False
        ToolStripButton1WorkingLoad.ForeColor = Color.Red
        Me.Cursor = Cursors.WaitCursor

        txtTagNumber1.Focus()

        write_editor_into_TX_config()
        'to save as WORKING file
        Save_VALNOTRA16xx_Xml(1, VALNOTRA1633_MODEL)
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True

    End Sub
#End Region

#Region " RTD COMMANDS"

    ''' <summary>
    ''' Loads the RTD table chosen in the combo as the master linearisation, then resets both trips
    ''' to reference values and refreshes the editor.
    ''' </summary>
    Private Sub cboRTD_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboRTD.SelectedIndexChanged

        ''load rtd file into working register from specific location

        Dim sf = New specialfolder


        ' From here on, a failing statement is skipped and the handler carries on with the next
        ' one.
        On Error Resume Next

        filename = Nothing
        ' loading stays 1 while a file is being chosen and is cleared again before the table is
        ' read.
        loading = 1

        Me.Cursor = Cursors.WaitCursor

        ' Indexes 0 to 8 map to fixed files in the Master_Lin folder under the common
        ' application-data path and Customise.Supplier_Name. Index 9 asks the user for a file. Any
        ' other index, including -1, falls back to Type_K_C.xml.
        If cboRTD.SelectedIndex = 0 Then 'loading PT100 file from supplier folder rather than supplier 
            filename = sf.GetSpecialFolderLocation(SpecialFolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Master_Lin" + "\PT100_3851_C.xml"

        ElseIf cboRTD.SelectedIndex = 1 Then

            filename = sf.GetSpecialFolderLocation(SpecialFolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Master_Lin" + "\PT500_3851_C.xml"


        ElseIf cboRTD.SelectedIndex = 2 Then
            filename = sf.GetSpecialFolderLocation(SpecialFolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Master_Lin" + "\PT1000_3851_C.xml"


        ElseIf cboRTD.SelectedIndex = 3 Then
            filename = sf.GetSpecialFolderLocation(SpecialFolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Master_Lin" + "\NI100_C.xml"

        ElseIf cboRTD.SelectedIndex = 4 Then
            filename = sf.GetSpecialFolderLocation(SpecialFolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Master_Lin" + "\NI120_C.xml"

        ElseIf cboRTD.SelectedIndex = 5 Then
            filename = sf.GetSpecialFolderLocation(SpecialFolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Master_Lin" + "\NI1000_C.xml"
        ElseIf cboRTD.SelectedIndex = 6 Then
            'CU53_C.xml
            filename = sf.GetSpecialFolderLocation(SpecialFolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Master_Lin" + "\CU53_C.xml"

        ElseIf cboRTD.SelectedIndex = 7 Then

            filename = sf.GetSpecialFolderLocation(SpecialFolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Master_Lin" + "\CU100_C.xml"
        ElseIf cboRTD.SelectedIndex = 8 Then
            'CU1000_C.xml
            filename = sf.GetSpecialFolderLocation(SpecialFolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Master_Lin" + "\CU1000_C.xml"

        ElseIf cboRTD.SelectedIndex = 9 Then
            'user local other file
            Welcome.LoadFileDialog.Title = "Open Existing File"
            ' The dialog opens in the Resistance_Lin folder with the first table's file name
            ' already filled in.
            Welcome.LoadFileDialog.InitialDirectory = sf.GetSpecialFolderLocation(SpecialFolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Extended_Lin\Resistance_Lin"
            Welcome.LoadFileDialog.FileName = "PT100_3851_C.xml"
            Welcome.LoadFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
            Welcome.LoadFileDialog.FilterIndex = 2
            Welcome.LoadFileDialog.RestoreDirectory = True

            ' Cancelling restores the cursor, clears loading and loads nothing.
            If Welcome.LoadFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                filename = Welcome.LoadFileDialog.FileName
            Else
                ' Cancelling shows the message, restores the cursor, clears loading and leaves
                ' without loading anything.
                MessageBox.Show(" Error loading ")
                Me.Cursor = Cursors.Default
                loading = 0
                Exit Sub
            End If
        Else

            filename = sf.GetSpecialFolderLocation(SpecialFolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Master_Lin" + "\Type_K_C.xml"

        End If

        loading = 0
        ' Once the table is read, both trips get set point 50, dead band 0.1 and bands 25 to 75.
        ' Trip actions go to 0 and the filter goes to 1. These values overwrite whatever was
        ' configured before.
        get_input_xml(filename)     'load Master file for generic LIN table

        'set reference values

        TX_CONFIG.config_output_floats(0) = 50   'setpointA
        TX_CONFIG.config_output_floats(1) = 0.1  ' deadbandA
        TX_CONFIG.config_output_floats(2) = 25   'lowbandA
        TX_CONFIG.config_output_floats(3) = 75   'highbandA
        TX_CONFIG.config_output_floats(4) = 50   'SetpointB
        TX_CONFIG.config_output_floats(5) = 0.1  'deadbandB
        TX_CONFIG.config_output_floats(6) = 25   'lowbandB
        TX_CONFIG.config_output_floats(7) = 75   'highbandB
        TX_CONFIG.config_output_int(0) = 0
        TX_CONFIG.config_output_int(1) = 0
        TX_CONFIG.config_output_int(2) = 1
        TX_CONFIG.config_output_int(1) = 0  ''ALARM INDICATOR


        ' The combo hides again after a choice and Celsius is forced, because the tables are in
        ' Celsius.
        cboRTD.Visible = False
        DegC.Checked = True
        PanelTempUnits.Visible = True
        deg_F = 0


        ' The new config is pushed into the controls, so the reference values become what is
        ' shown.
        write_TX_config_to_editor()

        Warning.Visible = True


        Me.Cursor = Cursors.Default
        cboRTD.Visible = False

    End Sub

    ''' <summary>
    ''' Switches the editor to RTD mode. It loads the first table as a default, hides the
    ''' process-table controls, shows the RTD combo and sets the trip control ranges from the table.
    ''' </summary>
    Private Sub cmdRTD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRTD.Click
        Dim addresstext As String
        Dim sf = New specialfolder
        addresstext = sf.GetSpecialFolderLocation(SpecialFolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Master_Lin" + "\PT100_3851_C.xml"

        loading = 0
        ' Reading the file fills config_input_float. Indexes 2 and 3 give the process range and
        ' indexes 0 and 1 give the input limits.
        get_input_xml(addresstext)

        min_process = TX_CONFIG.config_input_float(2)
        max_process = TX_CONFIG.config_input_float(3)

        Mode = "RTD"

        ' config_input_byte(0) is set to 1 and config_input_byte(3) to 0 for RTD mode.
        TX_CONFIG.config_input_byte(3) = 0

        TX_CONFIG.config_input_byte(0) = 1
        RadButtInKohms.Visible = False
        RadButtInSlide.Visible = False
        lblsegments1.Visible = False
        Segments.Visible = False
        DataGridChannel1.Visible = False
        cboRTD.Visible = True
        Warning.Visible = True
        txtIn1ProcessUnits.Visible = False
        PanelTempUnits.Visible = True

        ' Each Maximum and Minimum is set before its Value. A NumericUpDown rejects a Value
        ' outside its range, so 100 or 80 must fall between the table limits.
        SetPointA.Maximum = max_process
        SetPointA.Minimum = min_process
        SetPointA.Value = 100
        ' Dead bands may span the whole range, for example 400 when the table runs from 0 to 400.
        DeadBandA.Maximum = max_process - min_process
        DeadBandA.Minimum = 0
        DeadBandA.Value = 10
        HighBandA.Maximum = max_process
        HighBandA.Minimum = min_process
        HighBandA.Value = 100
        LowBandA.Maximum = max_process
        LowBandA.Minimum = min_process
        LowBandA.Value = 80
        SetPointB.Maximum = max_process
        SetPointB.Minimum = min_process
        SetPointB.Value = 100
        DeadBandB.Maximum = max_process - min_process
        DeadBandB.Minimum = 0
        DeadBandB.Value = 10
        HighBandB.Maximum = max_process
        HighBandB.Minimum = min_process
        HighBandB.Value = 100
        LowBandB.Maximum = max_process
        LowBandB.Minimum = min_process
        LowBandB.Value = 80
        txtIn1ProcessUnits.Visible = False


        ' This block takes in_min and in_max from the table, resets the trips to the same
        ' reference values as cboRTD, and forces Celsius.
        If Not loading Then

            ' The monitor's range check uses these limits to decide when to show "Range".
            in_min = TX_CONFIG.config_input_float(0)
            in_max = TX_CONFIG.config_input_float(1)

            'set reference values

            TX_CONFIG.config_output_floats(0) = 50   'setpointA
            TX_CONFIG.config_output_floats(1) = 0.1  ' deadbandA
            TX_CONFIG.config_output_floats(2) = 25   'lowbandA
            TX_CONFIG.config_output_floats(3) = 75   'highbandA
            TX_CONFIG.config_output_floats(4) = 50   'SetpointB
            TX_CONFIG.config_output_floats(5) = 0.1  'deadbandB
            TX_CONFIG.config_output_floats(6) = 25   'lowbandB
            TX_CONFIG.config_output_floats(7) = 75   'highbandB
            TX_CONFIG.config_output_int(0) = 0
            TX_CONFIG.config_output_int(1) = 0
            TX_CONFIG.config_output_int(2) = 1
            TX_CONFIG.config_output_int(1) = 0  ''ALARM INDICATOR INT(0)


            deg_F = 0

            DegC.Checked = True

        End If
        Warning.Visible = True
        ' Pushing TX_CONFIG into the editor here replaces the default values set on the controls
        ' above.
        write_TX_config_to_editor()

    End Sub

#End Region

End Class
