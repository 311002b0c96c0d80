' Handlers for an instrument-configuration form: they read live process values from the connected
' device, show and log them, and move settings between the editor controls, the shared TX_CONFIG
' structure and XML files. Editing a setting calls Set_Update, which shows the Warning label and
' hides the live-calibration buttons. Saving copies the controls into TX_CONFIG with
' write_editor_into_TX_config, and loading copies them back with write_TX_config_to_editor.
' Celsius and Fahrenheit controls are kept in step through a shared loading flag, so a value set
' by code does not start a conversion back the other way. A sensor choice in cboTC loads an input
' XML, fixes the output defaults and sets the limits of the range controls.
Imports System.IO
Imports System.Threading
Imports System.IO.File
Imports System.Management

Partial Public Class TTC_HTC
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Takes one reading and, when the output config matches the defaults set in
    ''' cboTC_SelectedIndexChanged, fills the labels and writes one data row. Timer1 is off during
    ''' the device exchange. Success turns Timerscan on and failure turns it off, so a failed read
    ''' stops recording.
    ''' </summary>
    Private Sub start_scan()
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        On Error GoTo ErrorHandler

        ' This call passes the caption texts with the flag True, ahead of the data row below,
        ' which passes False.
        Logger.log("Event", "Signal", "Temperature.", "mAOutput", "% Output", "", "", "", "", "", "", True, SELECTED_MODEL, Supplier_Name)
        ToolStripButtonScan.ForeColor = Color.Green
        ' Calls the read handler directly, with the integer 1 as the sender and no event args,
        ' before the process block is fetched.
        ToolStripButtonRead_Click(1, Nothing)

        ' Fills MY_PROCESS_DATA in place. Any status other than FT_OK jumps to the handler without
        ' touching labels or the log.
        Dim status = Command_READ_TTx200_PROCESS(dserial, MY_PROCESS_DATA)

        If status <> FT_ERRORS.FT_OK Then
            GoTo ErrorHandler
        End If

        ' These two values are the ones cboTC_SelectedIndexChanged writes (int(0)=0, int(1)=24).
        ' With any other output config the readings are fetched but neither shown nor logged.
        If TX_CONFIG.config_output_int(1) = 24 And TX_CONFIG.config_output_int(0) = 0 Then
            ' in_min and in_max come from the loaded input XML. For example, with a range of -5 to
            ' 50 a reading of 60 shows "Range" for both signal and temperature, and Data_1/Data_2
            ' log the same word.
            If MY_PROCESS_DATA.PROCESS_DATA(1) > in_max Or MY_PROCESS_DATA.PROCESS_DATA(1) < in_min Then
                lblIn1Signal.Text = "Range"
                Data_1 = "Range"
                lblCh1Proces.Text = "Range"
                Data_2 = "Range"
            Else
                ' Index 1 is shown as mV and index 2 as °C. "####0.000" keeps three decimals, so
                ' 12.3456 becomes "12.346".
                lblIn1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000 mV")
                Data_1 = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")
                lblCh1Proces.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0 °C")
                ' °F = °C × 1.8 + 32. For example, 100.0 °C shows 212.0 °F. The logged Data_2
                ' stays in °C.
                lblCh1Process_degF.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(2) * 1.8 + 32, "####0.0 °F")
                Data_2 = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0")
            End If
            ' Output current (index 4), percent output (index 3) and index 5 as °C are shown
            ' whether or not the input was in range.
            lblOut1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000 mA")
            Data_3 = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000")
            lblCh1PerOut.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")
            Data_4 = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")
            lblcj.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(5), "####0.0 °C")

            Data_5 = ""
            Data_6 = ""
            Data_7 = ""
            Data_8 = ""

            Data_5 = ""
            Data_6 = ""
            Data_7 = ""
            Data_8 = ""

            ' Data_9 and Data_10 are not set here, so the row carries whatever they already hold.
            ' EventCount numbers the rows from the 0 set by ButtonScreen_Click.
            Logger.log(EventCount, Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, False, SELECTED_MODEL, Supplier_Name)
            EventCount = EventCount + 1
        End If

        Timer1.Enabled = True
        Cursor = Cursors.Default
        Timerscan.Enabled = True
        Exit Sub

' Reached on a non-OK status or on any runtime error, by On Error GoTo.
ErrorHandler:
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Timerscan.Enabled = False

    End Sub

    Private Sub txtOut1ProcessHigh_KeyPress1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Setting Handled to TrapKey's result drops the keystroke whenever TrapKey returns True.
        ' The three handlers below do the same.
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub txtOut1ProcessLow_KeyPress1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))

    End Sub

    Private Sub txtTagNumber1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTagNumber1.TextChanged
        ' Runs on each keystroke, so TX_CONFIG.tag_number always holds the cleaned text, and any
        ' change counts as an unsaved edit.
        TX_CONFIG.tag_number = CleanString(txtTagNumber1.Text)
        Set_Update()
    End Sub

    Private Sub txtOut1ProcessLow_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))

    End Sub

    Private Sub txtOut1ProcessHigh_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))

    End Sub

    Private Sub ToolStripButtonFileSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.Click
        Cursor = Cursors.WaitCursor
        Timer1.Enabled = False
        Refresh()
        Cursor = Cursors.WaitCursor
        ' Moving focus away fires the LostFocus handler of any up-down being edited, so the °C/°F
        ' pair is synced before write_editor_into_TX_config reads the controls.
        txtTagNumber1.Focus()
        ' The controls have to be copied into TX_CONFIG before the save, because the save works
        ' from TX_CONFIG.
        write_editor_into_TX_config()

        ' False and True select the target of Save_VALNOTRA16xx_Xml. The same flag is passed to
        ' get_VALNOTRA16xx_xml.
        Save_VALNOTRA16xx_Xml(False, SELECTED_MODEL)
        Cursor = Cursors.Default
        Timer1.Enabled = True

    End Sub

    Private Sub ToolStripButtonFileLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileLoad.Click

        Timer1.Enabled = False
        Refresh()
        Cursor = Cursors.WaitCursor
        txtTagNumber1.Focus()
        ' Warning is shown before loading, and Set_Update at the end keeps it visible and the
        ' calibration buttons hidden after a load.
        Warning.Visible = True

        get_VALNOTRA16xx_xml(False, SELECTED_MODEL)
        ' Pushes the freshly loaded TX_CONFIG into the controls. Their ValueChanged handlers may
        ' fire while this runs.
        write_TX_config_to_editor()

        Cursor = Cursors.Default
        Timer1.Enabled = True
        Set_Update()
    End Sub

    Private Sub ToolStripButton1WorkingSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.Click
        ' The working-load button is colored red after a working save.
        ToolStripButton1WorkingLoad.ForeColor = Color.Red

        Timer1.Enabled = False
        Refresh()
        Cursor = Cursors.WaitCursor
        txtTagNumber1.Focus()
        ' Saves to the target chosen by True, the same target as the working load.
        txtTagNumber1.Focus()
        write_editor_into_TX_config()

        Save_VALNOTRA16xx_Xml(True, SELECTED_MODEL)
        Cursor = Cursors.Default
        Timer1.Enabled = True
    End Sub

    Private Sub UpDownOutLow_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpDownOutLow.GotFocus
        ' Copies the whole editor into TX_CONFIG each time this control gets focus.
        write_editor_into_TX_config()
    End Sub

    ''' <summary>
    ''' Sets the low-end up-down to the present °C reading (index 2), so the current process value
    ''' becomes the low point. Both the success path and the failure path end in the ErrorHandler
    ''' block, which turns Timer1 back on, restores the cursor and shows Warning.
    ''' </summary>
    Private Sub cmdCal4mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCal4mA.Click
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        On Error GoTo ErrorHandler
        ToolStripButton1_Click(1, Nothing)
        Dim status = Command_READ_TTx200_PROCESS(dserial, MY_PROCESS_DATA)

        If status <> FT_ERRORS.FT_OK Then
            GoTo ErrorHandler
        End If

        ' Both bounds are strict, so a reading exactly equal to Minimum or Maximum gets the
        ' message. Setting Value fires UpDownOutLow_ValueChanged, which updates the °F box.
        If MY_PROCESS_DATA.PROCESS_DATA(2) < UpDownOutLow.Maximum And MY_PROCESS_DATA.PROCESS_DATA(2) > UpDownOutLow.Minimum Then
            UpDownOutLow.Value = MY_PROCESS_DATA.PROCESS_DATA(2)
        Else
            MessageBox.Show("value outside process range!")
        End If

ErrorHandler:
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Warning.Visible = True
    End Sub

    ''' <summary>
    ''' Same steps as cmdCal4mA_Click, applied to the high-end up-down.
    ''' </summary>
    Private Sub cmdCal20mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCal20mA.Click
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        On Error GoTo ErrorHandler
        ToolStripButton1_Click(1, Nothing)
        Dim status = Command_READ_TTx200_PROCESS(dserial, MY_PROCESS_DATA)

        If status <> FT_ERRORS.FT_OK Then
            GoTo ErrorHandler
        End If

        If MY_PROCESS_DATA.PROCESS_DATA(2) < UpDownOutHigh.Maximum And MY_PROCESS_DATA.PROCESS_DATA(2) > UpDownOutHigh.Minimum Then
            UpDownOutHigh.Value = MY_PROCESS_DATA.PROCESS_DATA(2)
        Else
            MessageBox.Show("value outside process range!")
        End If

ErrorHandler:
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Warning.Visible = True
    End Sub

    Private Sub cboTC_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTC.SelectedIndexChanged
        Dim filename As String
        ' Both branch types build paths under the common application-data folder plus
        ' Supplier_Name.
        Dim folderName As New specialfolder
        ' With Resume Next, any failing step, such as a missing file or an out-of-range control
        ' value, is skipped and the steps after it still run.
        On Error Resume Next

        filename = Nothing

        ' Set to True while the path is chosen, so the conversion handlers stay idle. It is
        ' cleared before the loading and writing steps below.
        loading = True


        Cursor = Cursors.WaitCursor

        ' Indexes 0 to 12 each pick a fixed table file, 13 asks the user for a file, and any other
        ' index, such as -1, falls back to the index-0 file.
        If cboTC.SelectedIndex = 0 Then
            filename = folderName.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_K_C.xml"
        ElseIf cboTC.SelectedIndex = 1 Then
            filename = folderName.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_J_C.xml"
        ElseIf cboTC.SelectedIndex = 2 Then
            filename = folderName.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_N_C.xml"
        ElseIf cboTC.SelectedIndex = 3 Then
            filename = folderName.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_E_C.xml"
        ElseIf cboTC.SelectedIndex = 4 Then
            filename = folderName.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_T_C.xml"
        ElseIf cboTC.SelectedIndex = 5 Then
            filename = folderName.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_R_C.xml"
        ElseIf cboTC.SelectedIndex = 6 Then
            filename = folderName.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_S_C.xml"
        ElseIf cboTC.SelectedIndex = 7 Then
            filename = folderName.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_L_C.xml"
        ElseIf cboTC.SelectedIndex = 8 Then
            filename = folderName.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_U_C.xml"
        ElseIf cboTC.SelectedIndex = 9 Then
            filename = folderName.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_B_C.xml"
        ElseIf cboTC.SelectedIndex = 10 Then
            filename = folderName.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_C_C.xml"
        ElseIf cboTC.SelectedIndex = 11 Then
            filename = folderName.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_D_C.xml"
        ElseIf cboTC.SelectedIndex = 12 Then
            filename = folderName.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_G_C.xml"
        ElseIf cboTC.SelectedIndex = 13 Then

            With Welcome.LoadFileDialog

                .Title = "Open Existing File"

                .InitialDirectory = folderName.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Extended_Lin\Thermocouple_Lin"
                .FileName = "Type_K_C.xml"

                .Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
                .FilterIndex = 2
                .RestoreDirectory = True
                ' Cancelling the dialog ends the handler with nothing loaded and cboTC still
                ' visible, after clearing loading.
                If (.ShowDialog() = DialogResult.OK) Then
                    filename = .FileName
                Else
                    MessageBox.Show(" Error loading ")
                    loading = False
                    Cursor = Cursors.Default
                    Exit Sub
                End If
            End With

        Else
            filename = folderName.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_K_C.xml"
        End If


        loading = False
        ' Fills TX_CONFIG input settings from the file. in_min/in_max (items 0 and 1) and the
        ' process limits (items 2 and 3) are read from it afterwards.
        get_input_xml(filename)

        Mode = "TC"
        input_units = "mV"
        in_min = TX_CONFIG.config_input_float(0)
        in_max = TX_CONFIG.config_input_float(1)
        ' Fixed output defaults replace whatever output settings were loaded before. Slot 2 is
        ' also written by ErrorOutSignal_ValueChanged, and int(0)/int(1) are the pair start_scan
        ' tests.
        TX_CONFIG.config_output_floats(0) = 0
        TX_CONFIG.config_output_floats(1) = 100
        TX_CONFIG.config_output_floats(2) = 20.5
        TX_CONFIG.config_output_floats(3) = 0
        TX_CONFIG.config_output_floats(4) = 4
        TX_CONFIG.config_output_floats(5) = 20
        TX_CONFIG.config_output_floats(6) = 0
        TX_CONFIG.config_output_floats(7) = 0
        TX_CONFIG.config_output_int(0) = 0
        TX_CONFIG.config_output_int(1) = 24
        TX_CONFIG.config_output_int(2) = 1
        TX_CONFIG.config_output_int(3) = 0
        Cursor = Cursors.Default

        min_process = TX_CONFIG.config_input_float(2)
        max_process = TX_CONFIG.config_input_float(3)

        ' Both range controls get the sensor's process limits, and the °F controls get the same
        ' limits converted. For example, -200 to 1370 °C becomes -328 to 2498 °F.
        UpDownOutLow.Minimum = min_process
        updownlow_degF.Minimum = min_process * 1.8 + 32
        UpDownOutLow.Maximum = max_process
        updownlow_degF.Maximum = max_process * 1.8 + 32

        UpDownOutHigh.Minimum = min_process
        updownhigh_degF.Minimum = min_process * 1.8 + 32
        UpDownOutHigh.Maximum = max_process
        updownhigh_degF.Maximum = max_process * 1.8 + 32

        ' The editor is refreshed after the limits are set, so the values written in fit the new
        ' ranges.
        write_TX_config_to_editor()
        cboTC.Visible = False
        Cursor = Cursors.Default
        Set_Update()
    End Sub

    Private Sub filter_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles filter.ValueChanged
        Set_Update()
    End Sub

    Private Sub SensorOffset_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SensorOffset.ValueChanged
        ' Marks the change before syncing.
        Set_Update()
        If loading = False Then
            loading = True
            ' An offset is a difference, so it converts with ×1.8 and no +32. For example, 2 °C
            ' becomes 3.6 °F.
            SensorOffset_degF.Value = SensorOffset.Value * 1.8
            loading = False
        End If

    End Sub

    Private Sub ToolStripButtonHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim File As String
        Dim folderName As New specialfolder

        File = folderName.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Help\TTC200_Help.pdf"
        ' Process.Start opens the file with whatever program the shell has registered for its
        ' type.
        Process.Start(File)
    End Sub

    ''' <summary>
    ''' Marks the editor as changed: it shows Warning and hides and disables both live-calibration
    ''' buttons and their label. clr_update below undoes the button part but leaves Warning alone.
    ''' </summary>
    Private Sub Set_Update()
        Warning.Visible = True

        cmdCal4mA.Enabled = False
        cmdCal4mA.Visible = False
        cmdCal20mA.Enabled = False
        cmdCal20mA.Visible = False
        labelLiveCal.Visible = False

    End Sub

    Private Sub clr_update()

        cmdCal4mA.Enabled = True
        cmdCal4mA.Visible = True
        cmdCal20mA.Enabled = True
        cmdCal20mA.Visible = True
        labelLiveCal.Visible = True

    End Sub

    Private Sub UserGuideToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UserGuideToolStripMenuItem.Click
        Dim File As String
        Dim folderName As New specialfolder

        File = folderName.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Help\TTC200_Help.pdf"
        Process.Start(File)
    End Sub

    Private Sub EditorGuideToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim File As String
        Dim folderName As New specialfolder

        File = folderName.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Help\TTC200 User Guide.pdf"
        Process.Start(File)
    End Sub

    Private Sub UserGuideATEXTransmitterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim File As String
        Dim folderName As New specialfolder

        File = folderName.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Help\TTC200X User Guide.pdf"
        Process.Start(File)

    End Sub

    Private Sub ButtonScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonScreen.Click
        ' Starts recording. The row counter resets, and the first sample is taken at once by
        ' start_scan, which turns Timerscan on if the read succeeds.
        Timer4.Enabled = True
        EventCount = 0
        lblMonitor.Text = "RECORDING"
        lblMonitor.ForeColor = Color.Red
        ' ScanRate is in minutes and Interval is in milliseconds, so 5 gives 300000.
        Timerscan.Interval = ScanRate.Value * 60000
        start_scan()
        ToolStripButtonScan.ForeColor = Color.Black
        PanelMonitor.Visible = True
        ButtonHalt.Visible = True
        ButtonScreen.Visible = False
        ButtonHalt.Focus()
    End Sub

    Private Sub ButtonHalt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonHalt.Click
        ' Stops both timers and hides the monitor panel and both buttons, so nothing further is
        ' logged.
        Timer4.Enabled = False
        ToolStripButtonScan.Image = My.Resources.record8
        PanelMonitor.Visible = False
        ButtonHalt.Visible = False
        ButtonScreen.Visible = False
        ButtonScreen.BackColor = Color.LightGray
        Timerscan.Enabled = False
        lblMonitor.ForeColor = Color.Black
        lblMonitor.Visible = False

    End Sub

    Private Sub ScanRate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScanRate.ValueChanged
        ' Changes the interval live, even while a recording is running.
        Timerscan.Interval = ScanRate.Value * 60000
    End Sub

    Private Sub ToolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub

    Private Sub updownlow_degF_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles updownlow_degF.ValueChanged
        If loading = False Then
            loading = True
            ' (°F − 32) × 0.55555 gives °C. For example, 212 °F gives 99.999, about 100 °C. The
            ' loading flag stops UpDownOutLow_ValueChanged from converting back again.
            UpDownOutLow.Value = (updownlow_degF.Value - 32.0) * 0.55555
            loading = False
            Warning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Syncs the high °C value when the user leaves the °F box, in addition to the ValueChanged
    ''' sync below.
    ''' </summary>
    Private Sub updownhigh_degF_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles updownhigh_degF.LostFocus
        If loading = False Then
            loading = True
            UpDownOutHigh.Value = (updownhigh_degF.Value - 32.0) * 0.55555
            loading = False
        End If
    End Sub

    Private Sub updownhigh_degF_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles updownhigh_degF.ValueChanged
        If loading = False Then
            loading = True
            UpDownOutHigh.Value = (updownhigh_degF.Value - 32.0) * 0.55555
            loading = False
            Warning.Visible = True
        End If

    End Sub

    Private Sub SensorOffset_degF_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SensorOffset_degF.ValueChanged

        Set_Update()
        If loading = False Then
            loading = True
            ' Turns the °F offset back into a °C difference with ×0.55555 only. For example, 3.6
            ' becomes 2.0.
            SensorOffset.Value = SensorOffset_degF.Value * 0.55555
            loading = False
            Warning.Visible = True
        End If
    End Sub

    Private Sub ChangeSensor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeSensor.Click
        ' Shows the sensor list again. Picking an entry runs cboTC_SelectedIndexChanged and hides
        ' it.
        cboTC.Visible = True
    End Sub

    Private Sub clear_process_data()
        ' Blanks every label that start_scan fills.
        lblIn1Signal.Text = ""
        lblCh1Proces.Text = ""
        lblCh1Process_degF.Text = ""
        lblOut1Signal.Text = ""
        lblCh1PerOut.Text = ""
        lblcj.Text = ""
    End Sub

    Private Sub UpDownOutLow_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpDownOutLow.LostFocus
        If loading = False Then
            loading = True
            ' The loading guard is set while the °F box is written, so updownlow_degF_ValueChanged
            ' does not convert the value back into this control.
            updownlow_degF.Value = UpDownOutLow.Value * 1.8 + 32
            loading = False
            Warning.Visible = True
        End If
    End Sub

    Private Sub UpDownOutLow_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpDownOutLow.ValueChanged
        If loading = False Then
            loading = True
            updownlow_degF.Value = UpDownOutLow.Value * 1.8 + 32
            loading = False
        End If
    End Sub

    Private Sub UpDownOutHigh_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpDownOutHigh.GotFocus
        ' Same snapshot of the editor into TX_CONFIG as UpDownOutLow_GotFocus.
        write_editor_into_TX_config()
    End Sub

    Private Sub UpDownOutHigh_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpDownOutHigh.LostFocus
        If loading = False Then
            loading = True
            updownhigh_degF.Value = UpDownOutHigh.Value * 1.8 + 32
            loading = False
            Warning.Visible = True
        End If
    End Sub

    Private Sub UpDownOutHigh_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpDownOutHigh.ValueChanged
        If loading = False Then
            loading = True
            updownhigh_degF.Value = UpDownOutHigh.Value * 1.8 + 32
            loading = False
        End If
    End Sub

    Private Sub ErrorOutSignal_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ErrorOutSignal.ValueChanged
        ' Goes straight into TX_CONFIG slot 2, the same slot cboTC_SelectedIndexChanged sets to
        ' 20.5.
        TX_CONFIG.config_output_floats(2) = ErrorOutSignal.Value
        Set_Update()
    End Sub

    Private Sub upDownOut1Low_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ProductUserGuideSmartHeadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Print_doc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Print_doc.Click
        txtTagNumber1.Focus()
        Refresh()
    End Sub

    Private Sub ListAvailablePrinters()
        ' Fills the list with the installed printers, then selects the one a new PrintDocument
        ' reports, which is the system default printer.
        ListBox1.Items.Clear()
        For Each strPrinterName As String In System.Drawing.Printing.PrinterSettings.InstalledPrinters
            ListBox1.Items.Add(strPrinterName)
        Next
        Dim pd As New Drawing.Printing.PrintDocument

        ListBox1.SelectedItem = pd.DefaultPageSettings.PrinterSettings.PrinterName()

    End Sub

    ''' <summary>
    ''' Writes "name,," under Device in the [windows] profile section, then broadcasts
    ''' WM_WININICHANGE so running programs re-read that section. Returns True whatever the two
    ''' calls do.
    ''' </summary>
    Private Function SetDefaultSystemPrinter3(ByVal strPrinterName As String) As Boolean
        Dim x As String
        Dim y As String
        Dim z As String
        x = strPrinterName & ",,"
        y = "windows"
        z = "Device"
        WriteProfileString(y, z, x)
        SendMessage(HWND_BROADCAST, WM_WININICHANGE, 0&, "windows")
        Return True
    End Function

End Class
