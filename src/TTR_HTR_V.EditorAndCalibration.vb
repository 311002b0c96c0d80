' Handlers for an instrument configuration form. They keep the shared TX_CONFIG record in step
' with the editor controls: write_editor_into_TX_config copies the controls into the record before
' saves and device writes, and write_TX_config_to_editor copies it back after loads and presets.
' Paired °C/°F controls mirror each other, with the shared loading flag stopping each handler from
' re-triggering the other. Calls to the device through dserial, and file saves and loads, run with
' Timer1 stopped and a wait cursor. Set_Update marks the editor as changed and hides the
' live-calibration buttons, and clr_update shows them again only after a successful device write.
Imports System.Resources
Imports SysaRex.Globals
Partial Public Class TTR_HTR_V
    Inherits System.Windows.Forms.Form

    Private Sub txtTagNumber1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTagNumber1.TextChanged
        ' CleanString filters the typed text before it is stored, so TX_CONFIG.tag_number can
        ' differ from what the box shows. Set_Update then hides live calibration until the change
        ' is written.
        TX_CONFIG.tag_number = CleanString(txtTagNumber1.Text)
        Set_Update()
    End Sub



    Private Sub txtIn1ProcessUnits_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

    End Sub
    Private Sub txtOut1ProcessLow_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        ' TrapKey decides from the character code whether to block the key, and setting Handled to
        ' True throws the keystroke away before it reaches the box.
        e.Handled = TrapKey(Asc(e.KeyChar))

    End Sub


    Private Sub txtOut1ProcessLow_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Slot 0 of config_output_floats takes the low value from the upDownOut1Low control,
        ' whatever text box raised the event.
        TX_CONFIG.config_output_floats(0) = upDownOut1Low.Value

    End Sub
    Private Sub txtOut1ProcessHigh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        e.Handled = TrapKey(Asc(e.KeyChar))

    End Sub

    Private Sub txtOut1ProcessHigh_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)


        ' Slot 1 of config_output_floats pairs with slot 0 as the high end, filled from
        ' UpDownOut1High.
        TX_CONFIG.config_output_floats(1) = UpDownOut1High.Value


    End Sub




    Private Sub ToolStripButtonFileSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.Click


        ' Moving focus to the tag box makes the control being edited lose focus, so its pending
        ' value is committed before the editor is read into TX_CONFIG.
        txtTagNumber1.Focus()
        ' Timer1 stays off for the whole save and comes back on only at the end, so its tick
        ' handler cannot run while the record is rebuilt and written.
        Timer1.Enabled = False

        Me.Refresh()

        Me.Cursor = Cursors.WaitCursor


        txtTagNumber1.Focus()


        ' The record must be filled from the editor before saving, because Save_VALNOTRA16xx_Xml
        ' works from TX_CONFIG rather than from the controls.
        write_editor_into_TX_config()
        Call Save_VALNOTRA16xx_Xml(False, SELECTED_MODEL)
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True

    End Sub
    Private Sub ToolStripButtonFileLoad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileLoad.Click
        txtTagNumber1.Focus()


        Timer1.Enabled = False

        Me.Refresh()

        Me.Cursor = Cursors.WaitCursor


        ' Loading fills TX_CONFIG first, and only then is the editor redrawn from it. Reversing
        ' these two calls would show the old values.
        Call get_VALNOTRA16xx_xml(False, SELECTED_MODEL)

        write_TX_config_to_editor()


        Me.Cursor = Cursors.Default
        Timer1.Enabled = True


        ' A freshly loaded file has not been sent to the device yet, so the form is flagged as
        ' changed and live calibration is hidden.
        Set_Update()

    End Sub

    Private Sub ToolStripButton1WorkingSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.Click
        ' Same steps as the file save, except that True is passed to the save routine and the
        ' WorkingLoad button is coloured red.
        Me.ToolStripButton1WorkingLoad.ForeColor = Color.Red

        txtTagNumber1.Focus()


        Timer1.Enabled = False

        Me.Refresh()

        Me.Cursor = Cursors.WaitCursor


        txtTagNumber1.Focus()


        write_editor_into_TX_config()
        Call Save_VALNOTRA16xx_Xml(True, SELECTED_MODEL)
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True

    End Sub


    Private Sub cboRTD_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboRTD.SelectedIndexChanged
        Dim filename As String
        Dim files_paths As New specialfolder
        ' With Resume Next, a failure such as a missing linearization file does not stop the
        ' handler, and the preset values below are still applied.
        On Error Resume Next

        filename = Nothing
        ' While a file is being chosen, loading is held True so that value-change handlers that
        ' test it do nothing.
        loading = True
        Me.Cursor = Cursors.WaitCursor
        ' Indexes 0 to 8 each map to one fixed XML file in the Master_Lin folder, index 9 lets the
        ' user pick a file, and any other index, including -1 for no selection, falls back to the
        ' same file as index 0.
        If cboRTD.SelectedIndex = 0 Then

            filename = files_paths.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\" & "USB Speed Link Data" & "\" & "USB_Link" & "\" & "Lin" & "\" & "Master_Lin" & "\" & ("PT100_3851_C.xml")

        ElseIf cboRTD.SelectedIndex = 1 Then

            filename = files_paths.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\" & "USB Speed Link Data" & "\" & "USB_Link" & "\" & "Lin" & "\" & "Master_Lin" & "\" & ("PT500_3851_C.xml")

        ElseIf cboRTD.SelectedIndex = 2 Then

            filename = files_paths.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\" & "USB Speed Link Data" & "\" & "USB_Link" & "\" & "Lin" & "\" & "Master_Lin" & "\" & ("PT1000_3851_C.xml")

        ElseIf cboRTD.SelectedIndex = 3 Then
            filename = files_paths.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\" & "USB Speed Link Data" & "\" & "USB_Link" & "\" & "Lin" & "\" & "Master_Lin" & "\" & ("NI100_C.xml")


        ElseIf cboRTD.SelectedIndex = 4 Then
            filename = files_paths.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\" & "USB Speed Link Data" & "\" & "USB_Link" & "\" & "Lin" & "\" & "Master_Lin" & "\" & ("NI120_C.xml")


        ElseIf cboRTD.SelectedIndex = 5 Then
            filename = files_paths.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\" & "USB Speed Link Data" & "\" & "USB_Link" & "\" & "Lin" & "\" & "Master_Lin" & "\" & ("NI1000_C.xml")
        ElseIf cboRTD.SelectedIndex = 6 Then
            filename = files_paths.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\" & "USB Speed Link Data" & "\" & "USB_Link" & "\" & "Lin" & "\" & "Master_Lin" & "\" & ("CU53_C.xml")

        ElseIf cboRTD.SelectedIndex = 7 Then
            filename = files_paths.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\" & "USB Speed Link Data" & "\" & "USB_Link" & "\" & "Lin" & "\" & "Master_Lin" & "\" & ("CU100_C.xml")
        ElseIf cboRTD.SelectedIndex = 8 Then
            filename = files_paths.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\" & "USB Speed Link Data" & "\" & "USB_Link" & "\" & "Lin" & "\" & "Master_Lin" & "\" & ("CU1000_C.xml")
        ElseIf cboRTD.SelectedIndex = 9 Then
            ' The dialog opens in Extended_Lin\Resistance_Lin with a default file name already
            ' filled in. Both filter entries are the same, so FilterIndex 2 still lists only .xml
            ' files.
            Welcome.LoadFileDialog.Title = "Open Existing File"
            Welcome.LoadFileDialog.InitialDirectory = files_paths.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\" & "USB Speed Link Data" & "\" & "USB_Link" & "\" & "Lin" & "\" & "Extended_Lin" & "\" & ("Resistance_Lin")
            Welcome.LoadFileDialog.FileName = ("PT100_3851_C.xml")
            Welcome.LoadFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
            Welcome.LoadFileDialog.FilterIndex = 2
            Welcome.LoadFileDialog.RestoreDirectory = True

            If Welcome.LoadFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                filename = Welcome.LoadFileDialog.FileName

            Else
                ' Cancelling the dialog is reported as an error, and the flag and cursor are
                ' restored before leaving so the form does not stay locked in loading mode.
                Call MessageBox.Show(" Error loading ")
                loading = False
                Me.Cursor = Cursors.Default
                Exit Sub
            End If


        Else
            filename = files_paths.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\" & "USB Speed Link Data" & "\" & "USB_Link" & "\" & "Lin" & "\" & "Master_Lin" & "\" & ("PT100_3851_C.xml")
        End If
        loading = False

        ' get_input_xml fills the input floats of TX_CONFIG. The next lines read slots 0 and 1 of
        ' config_input_float as in_min and in_max, and slots 2 and 3 as the process limits.
        Call get_input_xml(filename)


        Mode = "RTD"
        input_units = "ohms"

        in_min = TX_CONFIG.config_input_float(0)
        in_max = TX_CONFIG.config_input_float(1)

        ' Whatever the file held, every sensor choice resets the output slots and integers to the
        ' same fixed presets. Slots 0 and 1 are the same low and high slots that the out1
        ' LostFocus handlers write.
        TX_CONFIG.config_output_floats(0) = 0
        TX_CONFIG.config_output_floats(1) = 100

        ' Slot 2 is also the slot that ErrorOutSignal_ValueChanged writes, so it gets a new value
        ' whenever that control changes.
        TX_CONFIG.config_output_floats(2) = 10.1

        TX_CONFIG.config_output_floats(3) = 0
        TX_CONFIG.config_output_floats(4) = 0
        TX_CONFIG.config_output_floats(5) = 10
        TX_CONFIG.config_output_floats(6) = 0
        TX_CONFIG.config_output_floats(7) = 0


        TX_CONFIG.config_output_int(0) = 1
        TX_CONFIG.config_output_int(1) = 19
        TX_CONFIG.config_output_int(2) = 1
        TX_CONFIG.config_output_int(3) = 0


        Me.Cursor = Cursors.Default
        cboRTD.Visible = False
        lblOut1ProcessUnits.Visible = False
        deg_F = 0

        ' The process limits from the chosen file become the allowed range of both output
        ' spinners. A NumericUpDown moves a Value that falls outside its new Minimum and Maximum
        ' back inside, which can fire the ValueChanged handlers.
        min_process = TX_CONFIG.config_input_float(2)
        max_process = TX_CONFIG.config_input_float(3)

        UpDownOutLow.Minimum = min_process
        UpDownOutLow.Maximum = max_process
        UpDownOutHigh.Minimum = min_process
        UpDownOutHigh.Maximum = max_process


        ' The controls are redrawn from the updated record, and the change is flagged as not yet
        ' written.
        write_TX_config_to_editor()
        Set_Update()

        Me.Cursor = Cursors.Default


        cboRTD.Visible = False
        ' The error-output and warning controls are shown here, while the resistance setup hides
        ' the error-output pair.
        Labelerrorout.Visible = True
        ErrorOutSignal.Visible = True
        Warning.Visible = True



    End Sub
    Private Sub ToolStrip1_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked

    End Sub


    Private Sub txtOut1ProcessLow_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub DataGridChannel1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Each call copies the whole editor into TX_CONFIG, so TX_CONFIG matches what the controls
        ' show at that moment.
        write_editor_into_TX_config()
    End Sub


    Private Sub UpDownOutLow_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpDownOutLow.GotFocus

        ' The editor is copied into TX_CONFIG each time a spinner gets focus, so the record
        ' reflects the screen before the user edits the value.
        write_editor_into_TX_config()

    End Sub
    Private Sub UpDownOutLow_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpDownOutLow.ValueChanged
        ' loading is raised around the write so that the °F handler this assignment triggers sees
        ' True and does not write back. Without it the two handlers would keep updating each
        ' other.
        If loading = False Then
            loading = True
            ' Converts °C to °F. For example, 100 gives 100 × 1.8 + 32 = 212.
            updownlow_degF.Value = (Convert.ToDouble(UpDownOutLow.Value) * (1.8) + 32)
            loading = False
            Warning.Visible = True
        End If
    End Sub

    Private Sub UpDownOutHigh_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpDownOutHigh.GotFocus

        write_editor_into_TX_config()

    End Sub
    Private Sub UpDownOutHigh_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpDownOutHigh.ValueChanged
        If loading = False Then
            loading = True
            updownhigh_degF.Value = (Convert.ToDouble(UpDownOutHigh.Value) * (1.8) + 32)
            loading = False
            Warning.Visible = True
        End If
    End Sub
    Private Sub ErrorOutSignal_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ErrorOutSignal.ValueChanged
        ' The spinner's value goes straight into TX_CONFIG, and nothing here checks its range.
        TX_CONFIG.config_output_floats(2) = ErrorOutSignal.Value

        Set_Update()
    End Sub

    Private Sub cmdCal4mA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCal4mA.Click
        Dim my_return As FT_ERRORS
        Timer1.Enabled = False

        Me.Cursor = Cursors.WaitCursor
        On Error GoTo error_handler
        ' A fresh process reading is taken first, and index 2 of PROCESS_DATA is then used as the
        ' measured value.
        Call ToolStripButton1_Click(1, Nothing)
        my_return = USB_LOOP.Command_READ_TTx200_PROCESS(dserial, MY_PROCESS_DATA)
        ' The Then branch is empty, so a non-OK status falls through to error_handler. That path
        ' restores the timer, cursor and warning without any message.
        If my_return <> FT_ERRORS.FT_OK Then
        Else
            ' PROCESS_DATA(2) is the reading whose status was just checked. It becomes the low
            ' end only when it lies strictly inside the control's limits, so a reading exactly at
            ' Minimum or Maximum is refused.
            If (MY_PROCESS_DATA.PROCESS_DATA(2) < UpDownOutLow.Maximum) And (MY_PROCESS_DATA.PROCESS_DATA(2) > UpDownOutLow.Minimum) Then

                UpDownOutLow.Value = MY_PROCESS_DATA.PROCESS_DATA(2)
            Else
                MessageBox.Show("value outside process range!")
            End If
            Timer1.Enabled = True
            Warning.Visible = True

            Me.Cursor = Cursors.Default

            ' Exit Sub keeps the success path from running the error_handler block a second time.
            Exit Sub
        End If


error_handler:

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Warning.Visible = True

    End Sub
    Private Sub cmdCal20mA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCal20mA.Click
        Dim my_return As FT_ERRORS
        Timer1.Enabled = False

        Me.Cursor = Cursors.WaitCursor
        On Error GoTo error_handler
        Call ToolStripButton1_Click(1, Nothing)
        my_return = USB_LOOP.Command_READ_TTx200_PROCESS(dserial, MY_PROCESS_DATA)
        If my_return <> FT_ERRORS.FT_OK Then
        Else

            ' Same strict-inside test as the low capture: a reading equal to Minimum or Maximum is
            ' refused.
            If (MY_PROCESS_DATA.PROCESS_DATA(2) < UpDownOutHigh.Maximum) And (MY_PROCESS_DATA.PROCESS_DATA(2) > UpDownOutHigh.Minimum) Then

                UpDownOutHigh.Value = MY_PROCESS_DATA.PROCESS_DATA(2)
            Else
                MessageBox.Show("value outside process range!")
            End If

            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Warning.Visible = True


            Exit Sub
        End If


error_handler:

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Warning.Visible = True
    End Sub

    Private Sub clear_process_data()
        ' Empties the five live-reading labels so that no readings are shown while the defaults
        ' are being written.
        lblIn1Signal.Text = ""
        lblCh1Proces.Text = ""
        lblCh1Process_degF.Text = ""
        lblOut1Signal.Text = ""
        lblCh1PerOut.Text = ""


    End Sub
    Private Sub filter_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles filter.ValueChanged
        Set_Update()

    End Sub
    Private Sub SensorOffset_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SensorOffset.ValueChanged
        If loading = False Then
            loading = True
            ' An offset is a temperature difference, so only the 1.8 factor applies and there is
            ' no +32. For example, an offset of 5 °C shows as 9 °F.
            SensorOffset_degF.Value = (Convert.ToDouble(SensorOffset.Value) * (1.8))
            loading = False
            Warning.Visible = True
        End If

    End Sub
    Private Sub DataGridChannel1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub ToolStripButtonHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim filename As String
        Dim files_paths As New specialfolder

        filename = files_paths.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\" & "USB Speed Link Data" & "\" & "USB_Link" & "\" & "Help" & "\" & "TTR200V_Help.pdf"
        ' Process.Start opens the PDF with its associated viewer. Nothing here catches the
        ' exception it raises if the file or the viewer is missing.
        System.Diagnostics.Process.Start(filename)

    End Sub

    Private Sub Set_Update()
        ' Shows the warning and hides both live-calibration buttons and their label, so values
        ' that have not been written cannot be used for live calibration.
        Warning.Visible = True
        cmdCal4mA.Enabled = False
        cmdCal4mA.Visible = False
        cmdCal20mA.Enabled = False
        cmdCal20mA.Visible = False
        labelLiveCal.Visible = False

    End Sub

    Private Sub clr_update()
        ' Reverses Set_Update. In this file, clr_update is called only after the factory-reset
        ' write to the device succeeds.
        cmdCal4mA.Enabled = True
        cmdCal4mA.Visible = True
        cmdCal20mA.Enabled = True
        cmdCal20mA.Visible = True
        labelLiveCal.Visible = True
    End Sub
    Private Sub EditorGuideToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim filename As String
        Dim files_paths As New specialfolder

        ' The path is built under the common application-data folder, with Supplier_Name as the
        ' first folder level, the same as the other help and linearization paths.
        filename = files_paths.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\" & "USB Speed Link Data" & "\" & "USB_Link" & "\" & "Help" & "\" & "HTR200V User Guide.pdf"
        System.Diagnostics.Process.Start(filename)
    End Sub

    Private Sub UserGuideToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UserGuideToolStripMenuItem.Click
        Dim filename As String
        Dim files_paths As New specialfolder

        filename = files_paths.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\" & "USB Speed Link Data" & "\" & "USB_Link" & "\" & "Help" & "\" & "TTR200V_Help.pdf"
        System.Diagnostics.Process.Start(filename)
    End Sub


    Private Sub ButtonScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonScreen.Click

        Timer4.Enabled = True
        ' Resets the event counter before a new recording starts.
        EventCount = 0
        'start scan
        lblMonitor.Text = "RECORDING"
        lblMonitor.ForeColor = Color.Red

        ' ScanRate is read in minutes and the timer works in milliseconds. For example, 0.5 gives
        ' 30000. A Windows Forms Timer needs an interval of at least 1, so ScanRate must stay
        ' above zero.
        Timerscan.Interval = Convert.ToInt32(ScanRate.Value * 60000)


        start_scan()
        ToolStripButtonScan.ForeColor = Color.Black

        PanelMonitor.Visible = True

        ButtonHalt.Visible = True

        ButtonScreen.Visible = False

        ButtonHalt.Focus()
    End Sub
    Private Sub ButtonHalt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonHalt.Click
        Timer4.Enabled = False


        ' Puts the record image back on the toolbar scan button.
        ToolStripButtonScan.Image = My.Resources.record8

        PanelMonitor.Visible = False

        ButtonHalt.Visible = False

        ButtonScreen.Visible = False
        ButtonScreen.BackColor = Color.LightGray


        ' Stopping Timerscan ends the periodic sampling. Timer4 was already stopped above.
        Timerscan.Enabled = False
        lblMonitor.ForeColor = Color.Black
        lblMonitor.Visible = False

    End Sub
    Private Sub ScanRate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScanRate.ValueChanged

        ' Changing the rate takes effect on the running timer straight away, using the same
        ' minutes-to-milliseconds rule as the start button.
        Timerscan.Interval = Convert.ToInt32(ScanRate.Value * 60000)
    End Sub

    Private Sub ToolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub

    Private Sub SensorOffset_degF_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SensorOffset_degF.ValueChanged
        If loading = False Then
            loading = True
            ' 0.55555 approximates 5/9. For example, 9 °F gives 4.99995 °C.
            SensorOffset.Value = (Convert.ToDouble(SensorOffset_degF.Value) * (0.55555))
            loading = False
            Warning.Visible = True
        End If
    End Sub

    Private Sub updownlow_degF_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles updownlow_degF.ValueChanged
        If loading = False Then
            loading = True
            ' Inverse of the °C-to-°F mirror. For example, 212 °F gives (212 − 32) × 0.55555 =
            ' 99.999, so converting one way and then back may not land exactly on the starting
            ' value.
            UpDownOutLow.Value = ((Convert.ToDouble(updownlow_degF.Value) - 32) * (0.55555))
            loading = False
            Warning.Visible = True
        End If
    End Sub

    Private Sub updownhigh_degF_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles updownhigh_degF.ValueChanged
        If loading = False Then
            loading = True
            UpDownOutHigh.Value = ((Convert.ToDouble(updownhigh_degF.Value) - 32) * (0.55555))
            loading = False
            Warning.Visible = True
        End If
    End Sub

    Private Sub ChangeSensor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeSensor.Click
        ' Showing the sensor list is the only step here. Picking an entry runs
        ' cboRTD_SelectedIndexChanged, which hides the list again.
        cboRTD.Visible = True
    End Sub

    Private Sub upDownOut1Low_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles upDownOut1Low.ValueChanged
        ' Any change to the out1 limits only raises the warning. The values reach TX_CONFIG
        ' through the LostFocus handlers or write_editor_into_TX_config.
        Warning.Visible = True
    End Sub

    Private Sub UpDownOut1High_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpDownOut1High.ValueChanged
        Warning.Visible = True
    End Sub

    Private Sub Calibration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calibration.Click
        PanelCal.Visible = True
    End Sub

    Private Sub ExitCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitCal.Click
        PanelCal.Visible = False
    End Sub

    Private Sub ButtonPreset0_0V_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPreset0_0V_1.Click

        ' Any failure while presetting, including a device exception, ends at Error_handler, which
        ' restores the timer and cursor.
        On Error GoTo Error_handler

        txtCalSample_1.Text = ""
        Timer1.Enabled = False

        ' Yes i'm lazzy to add Int87 to .net dll so put in raw value instead use NumToBin c function
        Me.Cursor = Cursors.WaitCursor
        ' The two preset handlers differ only in this raw value, their message text and which Cal
        ' button they reveal.
        Dim value87 As Single = 12738


        ' The matching Cal button becomes visible only when the preset command returns FT_OK, so a
        ' calibration value can be sent only after a successful preset.
        Dim my_Return As FT_ERRORS = Command_PRESET_OUTPUT(dserial, value87)

        If my_Return <> FT_ERRORS.FT_OK Then
            MsgBox("preset 0.5 V  did not work due to communication error")
        Else
            ButtonCal0_0V_1.Visible = True
        End If


        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
Error_handler:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

    End Sub



    Private Sub ButtonPreset10_0V_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPreset10_0V_1.Click
        On Error GoTo Error_handler
        txtCalSample_1.Text = ""
        Timer1.Enabled = False

        ' Yes i'm lazzy to add Int87 to .net dll so put in raw value instead use NumToBin c function
        Me.Cursor = Cursors.WaitCursor
        Dim value87 As Single = 55200


        Dim my_Return As FT_ERRORS = Command_PRESET_OUTPUT(dserial, value87)

        If my_Return <> FT_ERRORS.FT_OK Then
            MsgBox("preset 9.5 V  did not work due to communication error")
        Else
            ButtonCal10_0V_1.Visible = True
        End If


        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
Error_handler:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

    End Sub

    Private Sub ButtonCal0_0V_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal0_0V_1.Click
        On Error GoTo Error_handler
        Timer1.Enabled = False

        Me.Cursor = Cursors.WaitCursor


        ' a text box to enter cal values
        If CDbl(txtCalSample_1.Text) < 1 Or CDbl(txtCalSample_1.Text) > 2 Then
            MsgBox("Cal 1.5 V out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' The entered number is sent as a Single. Both Cal buttons are then hidden whatever the
        ' result, so each new calibration needs another preset first.
        Dim my_Return As FT_ERRORS = Command_WRITE_BLOCK_0V_CAL(dserial, CSng(txtCalSample_1.Text))

        If my_Return <> FT_ERRORS.FT_OK Then
            MsgBox("cal 1.5 V did not work")
        End If
        ButtonCal10_0V_1.Visible = False
        ButtonCal0_0V_1.Visible = False
        txtCalSample_1.Text = ""
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
Error_handler:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next

    End Sub

    Private Sub ButtonCal10_0V_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal10_0V_1.Click

        On Error GoTo Error_handler
        Timer1.Enabled = False

        Me.Cursor = Cursors.WaitCursor


        ' a text box to enter cal values
        If CDbl(txtCalSample_1.Text) < 9 Or CDbl(txtCalSample_1.Text) > 10.5 Then
            MsgBox("Cal 9.5 V out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Dim my_Return As FT_ERRORS = Command_WRITE_BLOCK_10V_CAL(dserial, CSng(txtCalSample_1.Text))

        If my_Return <> FT_ERRORS.FT_OK Then
            MsgBox("cal 9.5 V did not work")
        End If
        ButtonCal10_0V_1.Visible = False
        ButtonCal0_0V_1.Visible = False
        txtCalSample_1.Text = ""
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
Error_handler:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next

    End Sub

    Private Sub cmdReadCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReadCal.Click


        On Error GoTo Error_handler


        Timer1.Enabled = False

        Me.Cursor = Cursors.WaitCursor


        ' One device read fills CALIB with both the input and the output calibration arrays.
        Dim my_Return As FT_ERRORS = Command_READ_TTx200_CAL(Globals.dserial, CALIB)

        If my_Return <> FT_ERRORS.FT_OK Then

            MsgBox("Error reading calibration")
        Else



            ' Input slots 0 to 3 fill the four resistance boxes in order. "###0.000" gives three
            ' decimals, so 49.98765 shows as 49.988.
            textCal50R.Text = Format(CALIB.IN_CAL_DATA(0), "###0.000")
            textCal500R.Text = Format(CALIB.IN_CAL_DATA(1), "###0.000")
            textCal2000R.Text = Format(CALIB.IN_CAL_DATA(2), "###0.000")
            textCal10000R.Text = Format(CALIB.IN_CAL_DATA(3), "###0.000")



            ' now read out data
            Me.TxtCalData_0_0V_1.Text = Format(CALIB.OUT_CAL_DATA(2), "###0.000")
            ' Only output slots 2 and 3 are shown. Slots 0 and 1 are not read here.
            Me.TxtCalData_10_0V_1.Text = Format(CALIB.OUT_CAL_DATA(3), "##0.000")




        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
Error_handler:
        MsgBox("Error reading calibration")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

    End Sub




    Private Sub ButtonFactoryReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFactoryReset.Click

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        txtTagNumber1.Focus()

        ' The editor controls are reset first, and the record is then rebuilt from them, so the
        ' defaults reach TX_CONFIG.
        DefaultToEditor()
        Me.Cursor = Cursors.WaitCursor
        Dim error_found As Boolean
        On Error GoTo my_error_handler
        clear_process_data()
        Me.Cursor = Cursors.WaitCursor

        Me.Cursor = Cursors.WaitCursor
        ' write_editor_into_TX_config returns True on error. In that case the empty Then branch
        ' falls through to my_error_handler.
        error_found = write_editor_into_TX_config()


        If error_found = True Then


        Else

            ' Only after a successful device write does clr_update run and bring back live
            ' calibration. Every failure path ends in Set_Update instead.
            error_found = write_TX_config_to_device()

            If error_found = True Then
                GoTo my_error_handler
            End If
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            clr_update()
            Exit Sub
        End If

my_error_handler:
        MsgBox("error loading data")
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Set_Update()
        Me.Cursor = Cursors.Default

    End Sub



    Private Sub ButtonCalResistance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCalResistance.Click
        ' All four resistance calibration buttons are made visible for this mode.
        ButtonCal50R.Visible = True
        ButtonCal500R.Visible = True
        ButtonCal2000R.Visible = True
        ButtonCal10000R.Visible = True
        DefaultToEditor()

        Mode = "PROCESS"
        LBLtITLE.Text = "Resistance"


        TX_CONFIG.config_input_byte(0) = 0
        TX_CONFIG.config_input_byte(3) = 0


        cboRTD.Visible = False
        lblOut1ProcessUnits.Visible = True

        Mode = "PROCESS"
        TX_CONFIG.title = "Resistance"




        ' The input range is set to 10 to 10000 ohms, and the low and high text boxes show the
        ' same two numbers.
        TX_CONFIG.config_input_float(0) = 10
        TX_CONFIG.config_input_float(1) = 10000
        TX_CONFIG.config_input_byte(3) = 0

        txtSignalRangeLow.Text = 10
        txtSignalRangeHigh.Text = 10000
        input_units = "ohms"
        TX_CONFIG.title = "Resistance"

        TX_CONFIG.units = "PV"
        ' in_min and in_max extend a little past the 10 to 10000 range, from −0.1 up to 10050.
        in_min = -0.1
        in_max = 10050


        ' Slots 0 and 1 of fp take the low end and slots 2 and 3 the high end. The loop then
        ' zeroes slots 4 to 43, which is 40 entries.
        TX_CONFIG.fp(0) = 10
        TX_CONFIG.fp(1) = 10
        TX_CONFIG.fp(2) = 10000
        TX_CONFIG.fp(3) = 10000
        ' zero out cals

        For i As Integer = 4 To 43
            TX_CONFIG.fp(i) = 0
        Next i


        TX_CONFIG.config_output_floats(0) = 10
        TX_CONFIG.config_output_floats(1) = 10000


        ' The process limits are widened to ±1,000,000 so that the 10 and 10000 output values fit
        ' inside both spinners.
        min_process = -1000000      ' default to minmum limit
        max_process = 1000000


        Labelerrorout.Visible = False
        ErrorOutSignal.Visible = False
        LabelOffset.Visible = False
        SensorOffset.Visible = False

        UpDownOutLow.Minimum = min_process
        UpDownOutLow.Maximum = max_process
        UpDownOutHigh.Minimum = min_process
        UpDownOutHigh.Maximum = max_process

        ' The editor is redrawn from the rebuilt record, marked as changed, and then
        ' ToolStripButtonWrite_Click is run with 1 as its sender.
        write_TX_config_to_editor()
        Set_Update()

        Call ToolStripButtonWrite_Click(1, Nothing)

    End Sub

End Class
