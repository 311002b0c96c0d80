' Handles the editor and monitor screen of a resistance-thermometer transmitter form. It reads
' live process values from the device over USB, shows them as ohms, °C, °F, mA and percent, and
' writes them as rows through Logger. Recording begins in ButtonScreen_Click, which resets the
' event counter and calls start_scan for a header and a first row; Timerscan_Tick then repeats the
' read at the ScanRate interval until ButtonHalt_Click stops it. Choosing a sensor in cboRTD loads
' a linearisation file and resets the output settings that both scan routines test before showing
' any value. The °C and °F spin boxes are kept in step through the loading flag, and most edits
' call Set_Update to show Warning and hide live calibration.
Imports SysaRex.XML_file_Handler
Imports SysaRex.USB_LOOP
Imports SysaRex.Globals

Partial Public Class TTR_HTR
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs once per Timerscan interval while recording: it reads one process sample, updates the
    ''' readouts and appends one data row. Timer1 is held off during the device read and is
    ''' re-enabled on every exit through exitsub, including runtime errors caught by On Error.
    ''' </summary>
    Private Sub Timerscan_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timerscan.Tick
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo exitsub
        Dim status As FT_ERRORS
        ' A non-OK status skips the display and the log for this tick only. Timerscan stays
        ' enabled, so the next tick reads again.
        status = Command_READ_TTx200_PROCESS(dserial, MY_PROCESS_DATA)

        If status <> FT_ERRORS.FT_OK Then GoTo exitsub
        ' Values are shown and logged only when the output settings match what
        ' cboRTD_SelectedIndexChanged writes (output int 1 = 19, output int 0 = 0); with any other
        ' configuration the tick leaves labels and log untouched. As the format strings show,
        ' PROCESS_DATA(1) is the input in ohms, (2) the temperature in °C, (3) the percent output
        ' and (4) the mA output.
        If TX_CONFIG.config_output_int(1) = 19 And TX_CONFIG.config_output_int(0) = 0 Then

            If in_max > in_min Then

                ' A reading outside in_min..in_max replaces both the signal cell and the
                ' temperature cell with "Range", in the labels and in the logged row. For example,
                ' with in_min 20 and in_max 400, a reading of 410 logs "Range" twice and 150 logs
                ' the formatted values.
                If MY_PROCESS_DATA.PROCESS_DATA(1) > in_max Or MY_PROCESS_DATA.PROCESS_DATA(1) < in_min Then
                    lblIn1Signal.Text = "Range"
                    Data_1 = "Range"
                    lblCh1Proces.Text = "Range"
                    Data_2 = "Range"
                Else
                    lblIn1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000 Ω")
                    Data_1 = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")
                    lblCh1Proces.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0 °C")
                    ' °F is derived from °C as C × 1.8 + 32, so 25.0 °C shows as 77.0 °F. Only the
                    ' °C value goes into the log.
                    lblCh1Process_degF.Text = Format(CDbl(MY_PROCESS_DATA.PROCESS_DATA(2)) * 1.8 + 32, "####0.0 °F")
                    Data_2 = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0")
                End If
            Else
                ' The same range test as above, used when in_max is not greater than in_min.
                If MY_PROCESS_DATA.PROCESS_DATA(1) < in_min Or MY_PROCESS_DATA.PROCESS_DATA(1) > in_max Then
                    lblIn1Signal.Text = "Range"
                    Data_1 = "Range"
                    lblCh1Proces.Text = "Range"
                    Data_2 = "Range"
                Else
                    lblIn1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000 Ω")
                    Data_1 = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")

                    lblCh1Proces.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0 °C")
                    lblCh1Process_degF.Text = Format(CDbl(MY_PROCESS_DATA.PROCESS_DATA(2)) * 1.8 + 32, "####0.0 °F")
                    Data_2 = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0")
                End If
            End If

            ' The output columns are filled whether or not the input was in range.
            lblOut1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000 mA")
            Data_3 = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000")

            lblCh1PerOut.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")
            Data_4 = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")

            ' Columns 5 to 8 are blanked for this model. Data_9 and Data_10 are passed to the log
            ' as they already stand.
            Data_5 = ""
            Data_6 = ""
            Data_7 = ""
            Data_8 = ""

            ' False marks a data row rather than a header. EventCount numbers the rows from the 0
            ' set in ButtonScreen_Click and advances only when a row is written.
            Logger.log(EventCount, Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, False, SELECTED_MODEL, Customise.Supplier_Name)
            EventCount = EventCount + 1
        End If
exitsub:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Prepares the monitor panel without recording anything: it shows "RECORD" and the button that
    ''' starts recording, and hides the halt button.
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
    ''' Starts a recording run. It writes the column header row, reads one sample and logs it as the
    ''' first row, then enables Timerscan for the rest. The display and log steps mirror
    ''' Timerscan_Tick, so a change to one should be made to both.
    ''' </summary>
    Private Sub start_scan()
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo exitsub
        ' True makes this the header row. Its titles line up with the event number and Data_1 to
        ' Data_4 that each data row writes.
        Logger.log("Event", "Signal", "Temperature.", "mAOutput", "% Output", "", "", "", "", "", "", True, SELECTED_MODEL, Customise.Supplier_Name)
        ToolStripButtonScan.ForeColor = Color.Green
        ' The read handler is called directly, before the process read, so it completes before the
        ' first sample is taken.
        ToolStripButtonRead_Click(1, Nothing)
        Dim status As FT_ERRORS
        status = Command_READ_TTx200_PROCESS(dserial, MY_PROCESS_DATA)

        ' Unlike the tick handler, a failed read here jumps to exitsub, which leaves Timerscan
        ' disabled, so recording never begins when the first read fails.
        If status <> FT_ERRORS.FT_OK Then GoTo exitsub
        If TX_CONFIG.config_output_int(1) = 19 And TX_CONFIG.config_output_int(0) = 0 Then

            If in_max > in_min Then

                If MY_PROCESS_DATA.PROCESS_DATA(1) > in_max Or MY_PROCESS_DATA.PROCESS_DATA(1) < in_min Then
                    lblIn1Signal.Text = "Range"
                    Data_1 = "Range"
                    lblCh1Proces.Text = "Range"
                    Data_2 = "Range"
                Else
                    lblIn1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000 Ω")
                    Data_1 = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")
                    lblCh1Proces.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0 °C")
                    lblCh1Process_degF.Text = Format(CDbl(MY_PROCESS_DATA.PROCESS_DATA(2)) * 1.8 + 32, "####0.0 °F")
                    Data_2 = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0")
                End If
            Else
                If MY_PROCESS_DATA.PROCESS_DATA(1) < in_min Or MY_PROCESS_DATA.PROCESS_DATA(1) > in_max Then
                    lblIn1Signal.Text = "Range"
                    Data_1 = "Range"
                    lblCh1Proces.Text = "Range"
                    Data_2 = "Range"
                Else
                    lblIn1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000 Ω")
                    Data_1 = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")

                    lblCh1Proces.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0 °C")
                    lblCh1Process_degF.Text = Format(CDbl(MY_PROCESS_DATA.PROCESS_DATA(2)) * 1.8 + 32, "####0.0 °F")
                    Data_2 = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0")
                End If
            End If

            lblOut1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000 mA")
            Data_3 = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000")

            lblCh1PerOut.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")
            Data_4 = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")

            Data_5 = ""
            Data_6 = ""
            Data_7 = ""
            Data_8 = ""

            Logger.log(EventCount, Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, False, SELECTED_MODEL, Customise.Supplier_Name)
            EventCount = EventCount + 1
        End If
        ' On the success path Timerscan is enabled only after the first row is logged, so its
        ' first tick comes one full interval later.
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Timerscan.Enabled = True
        Exit Sub
exitsub:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Timerscan.Enabled = False
    End Sub
    ''' <summary>
    ''' Passes the key code to TrapKey. A True result sets Handled, and the character never reaches
    ''' the text box.
    ''' </summary>
    Private Sub txtOut1ProcessHigh_KeyPress1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub txtOut1ProcessLow_KeyPress1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub

    ''' <summary>
    ''' Each keystroke stores a CleanString copy in TX_CONFIG.tag_number, while the text box keeps
    ''' what was typed. Set_Update then flags the unsaved change.
    ''' </summary>
    Private Sub txtTagNumber1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTagNumber1.TextChanged
        TX_CONFIG.tag_number = CleanString(txtTagNumber1.Text)
        Set_Update()
        Warning.Visible = True
    End Sub

    ''' <summary>
    ''' The same key filter as the KeyPress1 handlers.
    ''' </summary>
    Private Sub txtOut1ProcessLow_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub txtOut1ProcessHigh_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub


    ''' <summary>
    ''' Saves the editor to a file. Focus moves to the tag box so that the spin box being edited
    ''' loses focus: its LostFocus handler syncs °C and °F and its typed value is committed before
    ''' write_editor_into_TX_config copies the editor into TX_CONFIG. Timer1 is off during the save,
    ''' and Refresh repaints before the wait cursor appears.
    ''' </summary>
    Private Sub ToolStripButtonFileSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.Click
        txtTagNumber1.Focus()
        Timer1.Enabled = False
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor
        txtTagNumber1.Focus()
        write_editor_into_TX_config()
        ' False here and True in ToolStripButton1WorkingSave_Click is the only difference between
        ' the two save handlers, apart from the red load-button colour.
        Save_VALNOTRA16xx_Xml(False, SELECTED_MODEL)
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Works in the reverse order of saving: the file fills TX_CONFIG, then
    ''' write_TX_config_to_editor copies it into the controls, and Set_Update shows Warning and
    ''' hides live calibration.
    ''' </summary>
    Private Sub ToolStripButtonFileLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileLoad.Click
        Me.Cursor = Cursors.WaitCursor
        get_VALNOTRA16xx_xml(False, SELECTED_MODEL)
        write_TX_config_to_editor()
        Me.Cursor = Cursors.Default
        Set_Update()
    End Sub


    Private Sub ToolStripButton1WorkingSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.Click
        ToolStripButton1WorkingLoad.ForeColor = Color.Red
        txtTagNumber1.Focus()
        Timer1.Enabled = False
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor
        txtTagNumber1.Focus()
        write_editor_into_TX_config()
        Save_VALNOTRA16xx_Xml(True, SELECTED_MODEL)
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Loads the linearisation table for the chosen sensor and resets the output settings to fixed
    ''' defaults. Indexes 0 to 8 map to fixed files in the Master_Lin folder, index 9 lets the user
    ''' pick a file under Extended_Lin, and any other index falls back to the index-0 file.
    ''' </summary>
    Private Sub cboRTD_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboRTD.SelectedIndexChanged
        Dim sF As specialfolder = New specialfolder
        ' With Resume Next, a failing step is skipped and the rest still runs, so the output
        ' defaults and control ranges below are applied even if the file fails to load.
        On Error Resume Next
        Dim LloadFile As String
        LloadFile = Nothing
        loading = True
        Me.Cursor = Cursors.WaitCursor
        If cboRTD.SelectedIndex = 0 Then
            LloadFile = sF.GetSpecialFolderLocation(SysaRex.specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\PT100_3851_C.xml"
        Else
            If cboRTD.SelectedIndex = 1 Then
                LloadFile = sF.GetSpecialFolderLocation(SysaRex.specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\PT500_3851_C.xml"
            Else
                If cboRTD.SelectedIndex = 2 Then
                    LloadFile = sF.GetSpecialFolderLocation(SysaRex.specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\PT1000_3851_C.xml"
                Else
                    If cboRTD.SelectedIndex = 3 Then
                        LloadFile = sF.GetSpecialFolderLocation(SysaRex.specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\NI100_C.xml"
                    Else
                        If cboRTD.SelectedIndex = 4 Then
                            LloadFile = sF.GetSpecialFolderLocation(SysaRex.specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\NI120_C.xml"
                        Else
                            If cboRTD.SelectedIndex = 5 Then
                                LloadFile = sF.GetSpecialFolderLocation(SysaRex.specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\NI1000_C.xml"
                            Else
                                If cboRTD.SelectedIndex = 6 Then
                                    LloadFile = sF.GetSpecialFolderLocation(SysaRex.specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\CU53_C.xml"
                                Else
                                    If cboRTD.SelectedIndex = 7 Then
                                        LloadFile = sF.GetSpecialFolderLocation(SysaRex.specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\CU100_C.xml"
                                    Else
                                        If cboRTD.SelectedIndex = 8 Then
                                            LloadFile = sF.GetSpecialFolderLocation(SysaRex.specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\CU1000_C.xml"
                                        Else
                                            If cboRTD.SelectedIndex = 9 Then
                                                Welcome.LoadFileDialog.Title = "Open Existing File"
                                                Welcome.LoadFileDialog.InitialDirectory = sF.GetSpecialFolderLocation(SysaRex.specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Extended_Lin\Resistance_Lin"
                                                Welcome.LoadFileDialog.FileName = "PT100_3851_C.xml"
                                                Welcome.LoadFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
                                                Welcome.LoadFileDialog.FilterIndex = 2
                                                Welcome.LoadFileDialog.RestoreDirectory = True
                                                ' Cancelling the dialog ends the handler with a
                                                ' message. The flag and cursor are restored, and
                                                ' TX_CONFIG is left untouched.
                                                If Welcome.LoadFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                                                    LloadFile = Welcome.LoadFileDialog.FileName
                                                Else
                                                    MessageBox.Show(" Error loading ")
                                                    loading = False
                                                    Me.Cursor = Cursors.Default
                                                    Exit Sub
                                                End If

                                            Else
                                                LloadFile = sF.GetSpecialFolderLocation(SysaRex.specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\PT100_3851_C.xml"
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
        ' loading is cleared before the file is read and the ranges are changed, so any
        ' ValueChanged raised below runs the °C/°F sync handlers normally.
        loading = False

        get_input_xml(LloadFile)


        Mode = "RTD"
        input_units = "ohms"
        ' in_min and in_max, the bounds of the scan routines' Range test, are taken from the first
        ' two input floats once get_input_xml has run.
        in_min = TX_CONFIG.config_input_float(0)
        in_max = TX_CONFIG.config_input_float(1)

        TX_CONFIG.config_output_floats(0) = 0 ' Linerise output
        TX_CONFIG.config_output_floats(1) = 100 ' Linerise const
        TX_CONFIG.config_output_floats(2) = 21 ' Output units
        TX_CONFIG.config_output_floats(3) = 0 ' offset
        TX_CONFIG.config_output_floats(4) = 4 ' output low
        TX_CONFIG.config_output_floats(5) = 20 ' output high
        TX_CONFIG.config_output_floats(6) = 0 '' filter is 1 hz event used in 1v10
        TX_CONFIG.config_output_floats(7) = 0 ' spare
        ' These two values are exactly what Timerscan_Tick and start_scan test before showing
        ' readings; with any other pair the monitor stays blank.
        TX_CONFIG.config_output_int(0) = 0 ' Output Type mA
        TX_CONFIG.config_output_int(1) = 19 'LINrise TIO for Tx's input
        TX_CONFIG.config_output_int(2) = 1 ' show input as linearised for temp monitor on tx

        TX_CONFIG.config_output_int(3) = 0 ' spare

        Me.Cursor = Cursors.Default
        cboRTD.Visible = False


        ' min_process and max_process come from input floats 2 and 3 and bound both pairs of
        ' setpoint spin boxes.
        deg_F = 0
        min_process = TX_CONFIG.config_input_float(2)
        max_process = TX_CONFIG.config_input_float(3)

        min_process = TX_CONFIG.config_input_float(2)
        max_process = TX_CONFIG.config_input_float(3)

        ' The °F bounds follow from the °C bounds as C × 1.8 + 32, so a range of -50 to 150 °C
        ' gives -58 to 302 °F.
        UpDownOutLow.Minimum = min_process
        updownlow_degF.Minimum = CDbl(min_process) * 1.8 + 32

        UpDownOutLow.Maximum = max_process
        updownlow_degF.Maximum = CDbl(max_process) * 1.8 + 32

        UpDownOutHigh.Minimum = min_process
        updownhigh_degF.Minimum = CDbl(min_process) * 1.8 + 32
        UpDownOutHigh.Maximum = max_process
        updownhigh_degF.Maximum = CDbl(max_process) * 1.8 + 32

        ' The editor is refreshed only after the defaults and ranges are set, so it shows the new
        ' sensor's values.
        write_TX_config_to_editor()
        Set_Update()

        Me.Cursor = Cursors.Default
        cboRTD.Visible = False


        Labelerrorout.Visible = True
        ErrorOutSignal.Visible = True
        Warning.Visible = True
    End Sub

    ''' <summary>
    ''' Entering the low setpoint first copies the whole editor into TX_CONFIG.
    ''' </summary>
    Private Sub UpDownOutLow_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpDownOutLow.GotFocus
        write_editor_into_TX_config()
    End Sub

    ''' <summary>
    ''' Takes one live reading and uses its temperature, PROCESS_DATA(2), as the low setpoint.
    ''' </summary>
    Private Sub cmdCal4mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCal4mA.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo exitsub
        Dim status As FT_ERRORS
        ToolStripButton1_Click(1, Nothing)
        status = Command_READ_TTx200_PROCESS(dserial, MY_PROCESS_DATA)

        ' A failed read or a runtime error goes to exitsub, which restores Timer1 and the cursor
        ' without changing the setpoint.
        If status <> FT_ERRORS.FT_OK Then GoTo exitsub


        ' The bounds are strict, so a reading equal to Minimum or Maximum is refused with a
        ' message. For example, with bounds -50 and 150, a reading of 23.4 becomes the low value,
        ' and its ValueChanged handler then updates the °F box and Warning.
        If MY_PROCESS_DATA.PROCESS_DATA(2) < UpDownOutLow.Maximum And MY_PROCESS_DATA.PROCESS_DATA(2) > UpDownOutLow.Minimum Then
            UpDownOutLow.Value = MY_PROCESS_DATA.PROCESS_DATA(2)
        Else
            MessageBox.Show("value outside process range!")
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Warning.Visible = True
        Exit Sub

exitsub:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Warning.Visible = True
    End Sub

    ''' <summary>
    ''' The same as cmdCal4mA_Click, but the reading becomes the high setpoint in UpDownOutHigh,
    ''' under that control's strict bounds.
    ''' </summary>
    Private Sub cmdCal20mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCal20mA.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo exitsub
        Dim status As FT_ERRORS
        ToolStripButton1_Click(1, Nothing)
        status = Command_READ_TTx200_PROCESS(dserial, MY_PROCESS_DATA)

        If status <> FT_ERRORS.FT_OK Then GoTo exitsub


        If MY_PROCESS_DATA.PROCESS_DATA(2) < UpDownOutHigh.Maximum And MY_PROCESS_DATA.PROCESS_DATA(2) > UpDownOutHigh.Minimum Then
            UpDownOutHigh.Value = MY_PROCESS_DATA.PROCESS_DATA(2)
        Else
            MessageBox.Show("value outside process range!")
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Warning.Visible = True
        Exit Sub

exitsub:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Warning.Visible = True
    End Sub

    ''' <summary>
    ''' Any filter change flags the configuration as edited.
    ''' </summary>
    Private Sub filter_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles filter.ValueChanged
        Set_Update()
    End Sub

    Private Sub DataGridChannel1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Builds the help PDF path from the common application data folder, the supplier's subfolder
    ''' and the Help folder, then lets Process.Start open the file with the viewer associated with
    ''' PDF files.
    ''' </summary>
    Private Sub ToolStripButtonHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim sF As New specialfolder
        Dim PdfPath As String = sF.GetSpecialFolderLocation(SysaRex.specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Help\TTR200_Help.pdf"
        System.Diagnostics.Process.Start(PdfPath)
    End Sub

    ''' <summary>
    ''' Marks the configuration as edited: it shows Warning and hides and disables both
    ''' live-calibration buttons and their label. clr_update restores the buttons and label but
    ''' leaves Warning as it is.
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

    ''' <summary>
    ''' Opens the same help file as ToolStripButtonHelp_Click.
    ''' </summary>
    Private Sub UserGuideToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UserGuideToolStripMenuItem.Click
        Dim sF As New specialfolder
        Dim PdfPath As String = sF.GetSpecialFolderLocation(SysaRex.specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Help\TTR200_Help.pdf"
        System.Diagnostics.Process.Start(PdfPath)
    End Sub

    ''' <summary>
    ''' Each guide handler differs only in the file name it opens from the same Help folder.
    ''' </summary>
    Private Sub EditorGuideToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim sF As New specialfolder
        Dim PdfPath As String = sF.GetSpecialFolderLocation(SysaRex.specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Help\TTR200 User Guide.pdf"
        System.Diagnostics.Process.Start(PdfPath)
    End Sub

    Private Sub UserGuideTransmitterHeadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim sF As New specialfolder
        Dim PdfPath As String = sF.GetSpecialFolderLocation(SysaRex.specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Help\HTR200 User Guide.pdf"
        System.Diagnostics.Process.Start(PdfPath)
    End Sub

    Private Sub UserGuideATEXTransmitterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim sF As New specialfolder
        Dim PdfPath As String = sF.GetSpecialFolderLocation(SysaRex.specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Help\TTR200X User Guide.pdf"
        System.Diagnostics.Process.Start(PdfPath)
    End Sub

    Private Sub ButtonScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonScreen.Click
        ' Order matters. EventCount is reset before start_scan writes the header and first row,
        ' and start_scan enables Timerscan only once that row is read.
        Timer4.Enabled = True
        EventCount = 0
        lblMonitor.Visible = True
        lblMonitor.Text = "RECORDING"
        lblMonitor.ForeColor = Color.Red

        ' ScanRate is in minutes and Interval is in milliseconds, so 0.5 gives 30000 ms and 2
        ' gives 120000 ms. The interval is set before start_scan so that the first tick uses it.
        Timerscan.Interval = CInt(ScanRate.Value * CDec(60000))
        start_scan()
        ToolStripButtonScan.ForeColor = Color.Black
        PanelMonitor.Visible = True
        ButtonHalt.Visible = True
        ButtonScreen.Visible = False
        ButtonHalt.Focus()
    End Sub

    ''' <summary>
    ''' Stops recording. Both timers are turned off, the monitor panel and its buttons are hidden,
    ''' and the scan button gets its record image back. The log itself is not touched here.
    ''' </summary>
    Private Sub ButtonHalt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonHalt.Click
        Timer4.Enabled = False
        ToolStripButtonScan.Image = My.Resources.Resources.record8
        PanelMonitor.Visible = False
        ButtonHalt.Visible = False
        ButtonScreen.Visible = False
        ButtonScreen.BackColor = Color.LightGray
        Timerscan.Enabled = False
        lblMonitor.Visible = False
        lblMonitor.Text = ""
        lblMonitor.ForeColor = Color.Black
    End Sub

    Private Sub ScanRate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScanRate.ValueChanged
        ' Keeps the interval in step if the rate changes during recording, using the same
        ' minutes-to-milliseconds factor.
        Timerscan.Interval = CInt(ScanRate.Value * CDec(60000))
    End Sub
    Private Sub ToolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub

    Private Sub upDownOut1Low_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Warning.Visible = True
    End Sub

    Private Sub UpDownOut1High_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Warning.Visible = True
    End Sub

    ''' <summary>
    ''' Converts the °F entry back to °C as (F − 32) × 0.55555, so 212 °F gives 180 × 0.55555 =
    ''' 99.999 °C. Setting UpDownOutLow.Value raises its ValueChanged, which sees loading as True
    ''' and does not write back to the °F box, so the two boxes cannot loop.
    ''' </summary>
    Private Sub updownlow_degF_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles updownlow_degF.LostFocus
        Set_Update()
        If loading = False Then
            loading = True
            UpDownOutLow.Value = (CDbl(updownlow_degF.Value) - 32) * 0.55555
            loading = False
        End If
    End Sub


    ''' <summary>
    ''' The same guarded conversion as the LostFocus handler, run on each value change.
    ''' </summary>
    Private Sub updownlow_degF_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles updownlow_degF.ValueChanged
        If loading = False Then
            loading = True
            UpDownOutLow.Value = (CDbl(updownlow_degF.Value) - 32) * 0.55555
            loading = False
        End If
    End Sub

    ''' <summary>
    ''' The high-setpoint twin of updownlow_degF_LostFocus. It also shows Warning, but only when the
    ''' conversion actually runs.
    ''' </summary>
    Private Sub updownhigh_degF_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles updownhigh_degF.LostFocus
        If loading = False Then
            loading = True
            UpDownOutHigh.Value = (CDbl(updownhigh_degF.Value) - 32) * 0.55555
            loading = False
            Warning.Visible = True
        End If
    End Sub

    Private Sub updownhigh_degF_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles updownhigh_degF.ValueChanged
        If loading = False Then
            loading = True
            UpDownOutHigh.Value = (CDbl(updownhigh_degF.Value) - 32) * 0.55555
            loading = False
            Warning.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' An offset is a difference, so only the scale factor is applied, without the 32: 9 °F gives
    ''' 4.99995 °C.
    ''' </summary>
    Private Sub SensorOffset_degF_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SensorOffset_degF.ValueChanged
        If loading = False Then
            loading = True

            SensorOffset.Value = CDbl(SensorOffset_degF.Value) * 0.55555

            loading = False
            Warning.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Shows the sensor list again. cboRTD_SelectedIndexChanged hides it once a sensor is loaded.
    ''' </summary>
    Private Sub ChangeSensor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeSensor.Click
        cboRTD.Visible = True
        Warning.Visible = True

    End Sub

    ''' <summary>
    ''' Blanks all five readouts. The Data_ fields and the log are left as they are.
    ''' </summary>
    Private Sub clear_process_data()
        lblIn1Signal.Text = ""
        lblCh1Proces.Text = ""
        lblCh1Process_degF.Text = ""
        lblOut1Signal.Text = ""
        lblCh1PerOut.Text = ""
    End Sub

    ''' <summary>
    ''' Converts °C to °F as C × 1.8 + 32, guarded by loading so the °F box's own handlers do not
    ''' convert back. Unlike ValueChanged, it does not show Warning.
    ''' </summary>
    Private Sub UpDownOutLow_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpDownOutLow.LostFocus
        If loading = False Then
            loading = True
            updownlow_degF.Value = (CDbl(UpDownOutLow.Value) * 1.8) + 32
            loading = False
        End If
    End Sub


    Private Sub UpDownOutLow_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpDownOutLow.ValueChanged
        If loading = False Then
            loading = True
            updownlow_degF.Value = (CDbl(UpDownOutLow.Value) * 1.8) + 32
            loading = False
            Warning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Like the low box, entering the high setpoint copies the editor into TX_CONFIG.
    ''' </summary>
    Private Sub UpDownOutHigh_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpDownOutHigh.GotFocus
        write_editor_into_TX_config()
    End Sub


    Private Sub UpDownOutHigh_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpDownOutHigh.LostFocus
        If loading = False Then
            loading = True
            updownhigh_degF.Value = (CDbl(UpDownOutHigh.Value) * 1.8) + 32
            loading = False
        End If
    End Sub

    ''' <summary>
    ''' The mirror of UpDownOutLow_ValueChanged for the high setpoint: 100 °C sets the °F box to
    ''' 212, and the loading guard stops updownhigh_degF_ValueChanged from converting it back.
    ''' </summary>
    Private Sub UpDownOutHigh_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpDownOutHigh.ValueChanged
        If loading = False Then
            loading = True
            updownhigh_degF.Value = (CDbl(UpDownOutHigh.Value) * 1.8) + 32
            loading = False
            Warning.Visible = True
        End If
    End Sub


End Class
