' Handlers of VALNOTRA310's controls that had none, written on the pattern of the same controls on VALNOTRA210
' (device polling, presets) and VALNOTRA310ATEX (toolbar, sensor, units, profile, output and calibration-file editors).
Partial Public Class VALNOTRA310

    ''' <summary>
    ''' Looks for the HART head transmitter each second, as VALNOTRA210 looks for its own (the HART info panel as on VALNOTRA320): Read and Write follow the
    ''' device and, on the first tick with it, the user is asked whether to read the device.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The timer is stopped for the whole tick because the MsgBox and the device read below can
        ' take a long time while the message loop keeps running. Without this, further ticks could
        ' enter this handler again and ask the question twice. Both branches reach the line that
        ' restarts it.
        Timer1.Enabled = False
        ' A result of 0 is taken as the device being present. Any other result puts the form into
        ' its disconnected state.
        If USB_FTDI.IsDeviceConnected("HART_HEAD") = 0 Then
            ' dserial is the device name that every command in this class is sent to, so it must
            ' be set before the read started below.
            dserial = "HART_HEAD"
            ToolStripButtonWrite.Enabled = True
            ToolStripButtonRead.Enabled = True
            ReadLiveData.Enabled = True
            ReadLiveData.Visible = True
            ToolStripSeparator1.Visible = True
            ToolStripSeparator2.Visible = True
            Panel_USB_Connected_Data.Visible = True
            PanelHartInfo.Visible = True
            ' The wiring choice can be changed only while the calibration panel is hidden. Since
            ' this runs every tick, showing PanelCal disables these buttons within a second.
            RadioButton2Wire.Enabled = Not PanelCal.Visible
            RadioButton4Wire.Enabled = Not PanelCal.Visible
            ' connection records that the current device has already been handled, so the question
            ' is asked only on the first tick after it appears. The disconnected branch clears it,
            ' so a reconnect asks again.
            If Not connection Then
                If MsgBox("New device connected, read device ?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Device Connected") = MsgBoxResult.No Then
                    ' Declining the read leaves the editor out of step with the device, and
                    ' Warning is shown for that.
                    Warning.Visible = True
                Else
                    Me.Cursor = Cursors.WaitCursor
                    ' The Read handler is called directly rather than through its button.
                    ToolStripButtonRead_Click(ToolStripButtonWrite, EventArgs.Empty)
                    Me.Cursor = Cursors.Default
                End If
                ' This is set after either answer, so declining does not bring the question back
                ' on the next tick.
                connection = True
            End If
        Else
            dserial = "NO_DEVICE"
            ToolStripButtonWrite.Enabled = False
            ToolStripButtonRead.Enabled = False
            ReadLiveData.Enabled = False
            ReadLiveData.Visible = False
            ToolStripSeparator1.Visible = False
            ToolStripSeparator2.Visible = False
            connection = False
            ' Only the text of Warning changes here; its visibility stays as it was.
            Warning.Text = "No Device Connected"
            Panel_USB_Connected_Data.Visible = False
            PanelHartInfo.Visible = False
            ' This runs on every tick while no device is found, not only on the tick where the
            ' device disappears.
            USB_FTDI.Close_Port()
        End If
        Timer1.Enabled = True
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub

    Private Sub ToolStripButton1WorkingSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.Click
        ' The working-copy Load button is turned red on each working save, and nothing in this
        ' file turns it back.
        ToolStripButton1WorkingLoad.ForeColor = Color.Red
        Me.Cursor = Cursors.WaitCursor
        ' Pending grid edits are committed, and focus is taken off the current control so its
        ' value is validated, before editor_to_config copies the form into the configuration.
        ' Without these steps the last typed value could be left out of the saved file.
        DataGridChannel.EndEdit()
        Me.ActiveControl = Nothing
        editor_to_config()
        ' The True argument selects the working copy. The file save below passes False, and the
        ' two load handlers pair the same flags with get_hart_xml.
        XML_file_Handler.Save_Hart_Xml(True, Customise.VALNOTRA310_MODEL)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ToolStripButton1WorkingLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.Click
        ' The load is ignored while another handler has loading set, so it cannot start in the
        ' middle of a sensor change or another load.
        If loading Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        XML_file_Handler.get_hart_xml(True, Customise.VALNOTRA310_MODEL)
        ' The form is refreshed from the configuration just read, the reverse of the
        ' editor_to_config step used by the save handlers.
        config_to_editor()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ToolStripButtonFileSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.Click
        Me.Cursor = Cursors.WaitCursor
        DataGridChannel.EndEdit()
        Me.ActiveControl = Nothing
        editor_to_config()
        ' This follows the same sequence as the working save, with False for the file-based copy
        ' and without marking the Load button.
        XML_file_Handler.Save_Hart_Xml(False, Customise.VALNOTRA310_MODEL)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ToolStripButtonFileLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileLoad.Click
        If loading Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        XML_file_Handler.get_hart_xml(False, Customise.VALNOTRA310_MODEL)
        config_to_editor()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Calibration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calibration.Click
        ' This only shows the panel. Timer1_Tick then disables the 2-wire and 4-wire buttons on
        ' its next tick, because it reads PanelCal.Visible.
        PanelCal.Visible = True
    End Sub

    Private Sub EditorGuideToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditorGuideToolStripMenuItem.Click
        Dim sf As New specialfolder
        ' The guide is opened from the Help folder under the common application data directory for
        ' the supplier. Process.Start hands the PDF to the program associated with it.
        Process.Start(sf.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Help\VALNOTRA310MKII_Help.pdf")
    End Sub

    ''' <summary>Drives the loop to 4 mA (DAC count 10960) for the 4 mA output calibration, then offers its button.</summary>
    Private Sub ButtonPreset0_5mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPreset0_5mA_1.Click
        ' The previous sample is cleared so an old reading is not taken for the new output level.
        txtCalSample_1.Text = ""
        ' Polling is paused so the tick handler does not use the port while the preset command
        ' runs. It is re-enabled whether or not the command succeeded.
        Timer1.Enabled = False
        If Command_HART_PRESET_ADDRESS_OUTPUT(dserial, 10960, 1) <> FT_ERRORS.FT_OK Then
            MsgBox("preset 4.0 mA  did not work due to communication error")
        Else
            ' The calibrate button for this point appears only after a successful preset, which
            ' keeps the calibration step after the preset.
            ButtonCal4_0mA_1.Visible = True
        End If
        Timer1.Enabled = True
    End Sub

    ''' <summary>Drives the loop to 20 mA (DAC count 54814) for the 20 mA output calibration, then offers its button.</summary>
    Private Sub ButtonPreset19_5mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPreset19_5mA_1.Click
        ' This uses the same order as the 4 mA preset: clear the sample, stop polling, preset,
        ' then reveal the 20 mA calibrate button only on success.
        txtCalSample_1.Text = ""
        Timer1.Enabled = False
        If Command_HART_PRESET_ADDRESS_OUTPUT(dserial, 54814, 1) <> FT_ERRORS.FT_OK Then
            MsgBox("preset  did not work due to communication error")
        Else
            ButtonCal20_0mA_1.Visible = True
        End If
        Timer1.Enabled = True
    End Sub

    ''' <summary>A switch between 3-wire and 4-wire is sent as a switch to or from 2-wire is.</summary>
    Private Sub RadioButton3Wire_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3Wire.CheckedChanged, RadioButton4Wire.CheckedChanged
        ' The sender is passed on unchanged, so the 2-wire handler sees which button changed.
        ' Radio buttons in one group raise CheckedChanged for both the button being cleared and
        ' the one being set, so a single switch can run this twice.
        RadioButton2Wire_CheckedChanged(sender, e)
    End Sub


    Private Sub CboPVUnits_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CboPVUnits.SelectedIndexChanged
        If loading Then Exit Sub
        ' The combo's position is stored as the unit code, so the order of items in CboPVUnits
        ' must match the numbering that config_input_byte(3) is read with elsewhere. The
        ' conversion buttons below select positions 32 to 35.
        HART_PROFILE_CONFIG.config_input_byte(3) = CboPVUnits.SelectedIndex

        ' The profile is recalculated for the new unit and sent to the device. The form is then
        ' reloaded from the configuration so every control shows the stored values.
        calculate_lin_profile()
        update_device()
        config_to_editor()
    End Sub

    Private Sub cboRTD_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboRTD.SelectedIndexChanged
        Dim special As New specialfolder
        ' Any failing statement is skipped and execution continues with the next one, but a failed
        ' XML load stops before the range copy and the device write below.
        On Error Resume Next
        Dim path As String = Nothing
        ' loading is raised for the whole handler so that controls changed below, including by
        ' config_to_editor and by the Select_RTD_Type uncheck, do not run their own handlers.
        ' Every exit path clears it again.
        loading = True

        Me.Cursor = Cursors.WaitCursor
        ' Positions 0 to 8 pick a fixed table from Master_Lin and 9 lets the user choose a file.
        ' Any other position, such as -1 when the selection is cleared, falls back to the PT100
        ' table.
        If (Me.cboRTD.SelectedIndex = 0) Then
            path = special.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\PT100_3851_C.xml"
        ElseIf (Me.cboRTD.SelectedIndex = 1) Then
            path = special.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\PT500_3851_C.xml"
        ElseIf (Me.cboRTD.SelectedIndex = 2) Then
            path = special.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\PT1000_3851_C.xml"
        ElseIf (Me.cboRTD.SelectedIndex = 3) Then
            path = special.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\NI100_C.xml"
        ElseIf (Me.cboRTD.SelectedIndex = 4) Then
            path = special.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\NI120_C.xml"
        ElseIf (Me.cboRTD.SelectedIndex = 5) Then
            path = special.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\NI1000_C.xml"
        ElseIf (Me.cboRTD.SelectedIndex = 6) Then
            path = special.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\CU53_C.xml"
        ElseIf (Me.cboRTD.SelectedIndex = 7) Then
            path = special.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\CU100_C.xml"
        ElseIf (Me.cboRTD.SelectedIndex = 8) Then
            path = special.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\CU1000_C.xml"
        ElseIf (Me.cboRTD.SelectedIndex = 9) Then


            Welcome.LoadFileDialog.Title = "Open Existing File"
            Welcome.LoadFileDialog.InitialDirectory = special.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Extended_Lin\Resistance_Lin"
            Welcome.LoadFileDialog.FileName = "PT100_3851_C.xml"
            ' Both filter entries are the same, and FilterIndex counts from 1, so 2 selects the
            ' second of them.
            Welcome.LoadFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
            Welcome.LoadFileDialog.FilterIndex = 2
            Welcome.LoadFileDialog.RestoreDirectory = True


            ' Cancelling the dialog is treated as a failed load: the message appears, the cursor
            ' and loading are reset, and the handler ends.
            If Welcome.LoadFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                path = Welcome.LoadFileDialog.FileName
            Else
                System.Windows.Forms.MessageBox.Show(" Error loading ")
                Me.Cursor = Cursors.Default
                loading = False
                Exit Sub
            End If

        Else : path = special.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\PT100_3851_C.xml"
        End If


        ' Err is cleared first so that only an error raised by the XML load stops the handler;
        ' errors skipped earlier do not count.
        Err.Clear()
        input_xml.get_hart_rtd_xml(path)
        If Err.Number <> 0 Then
            System.Windows.Forms.MessageBox.Show(" Error loading ")
            Me.Cursor = Cursors.Default
            loading = False
            Exit Sub
        End If
        ' This handler fills slot 4 of in_min and in_max; the thermocouple handler below fills
        ' slot 3 in the same way.
        in_min(4) = HART_RTD_CONFIG.config_input_float(2)  'min range
        in_max(4) = HART_RTD_CONFIG.config_input_float(3)  'max range
        Me.Cursor = Cursors.Default

        ' Format rounds the range to one decimal place. For example, 0 gives "0.0" because the
        ' last 0 in the pattern is always shown, and -200 gives "-200.0".
        min_process(4) = Format(HART_RTD_CONFIG.config_input_float(2), "###0.0")
        max_process(4) = Format(HART_RTD_CONFIG.config_input_float(3), "###0.0")
        ' updateSensorRange chooses the TV unit label from TX_CONFIG and copies the selected PV
        ' unit into the range label.
        updateSensorRange()
        ' The combo is hidden here directly because, with loading set, unchecking Select_RTD_Type
        ' does not run its handler, which would otherwise hide it.
        cboRTD.Visible = False
        Select_RTD_Type.Checked = False
        ' The signal-dependent settings are updated first, then config_to_editor shows them, and
        ' update_hart_data works from the refreshed form.
        update_for_PV_signal_change()
        config_to_editor()
        update_hart_data()
        ' title takes the sensor name stored in the table just loaded.
        title = HART_RTD_CONFIG.title
        'code to write to eeprom


        If connection = True Then
            ' Polling stops so the tick handler cannot use the port during the write. It restarts
            ' afterwards whatever the outcome: with On Error Resume Next in force, an exception in
            ' the write is skipped rather than leaving the timer off.
            Timer1.Enabled = False
            Me.Refresh()
            Me.Cursor = Cursors.WaitCursor 'arrowHourglassCursor
            ' Moving focus to the tag box takes it off any other control being edited, so that
            ' value is committed before editor_to_config reads the form.
            TextboxTag.Focus()
            clear_process_data()        'prevents scatter graphing on change of variable
            editor_to_config()
            ' Success is silent; only a result other than FT_OK shows a message.
            If Command_WRITE_HART_SENSOR_DATA(dserial, HART_RTD_CONFIG, 1, &H5300) = FT_ERRORS.FT_OK Then
            Else
                System.Windows.Forms.MessageBox.Show("Operation did not work")
            End If
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
        End If
        ' loading is cleared here so later user changes run their handlers again.
        loading = False
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub cboTC_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles cboTC.SelectedIndexChanged
        Dim special As New specialfolder
        ' Error handling is the same as in the RTD handler: failing statements are skipped, and
        ' only a failed XML load or a cancelled dialog ends the handler early.
        On Error Resume Next
        Dim path As String = Nothing
        loading = True
        Me.Cursor = Cursors.WaitCursor
        ' Positions 0 to 12 pick a fixed thermocouple table and 13 opens a file dialog in the
        ' Thermocouple_Lin folder. Any other position falls back to the Type K table.
        If (Me.cboTC.SelectedIndex = 0) Then
            path = special.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_K_C.xml"
        ElseIf (Me.cboTC.SelectedIndex = 1) Then
            path = special.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_J_C.xml"
        ElseIf (Me.cboTC.SelectedIndex = 2) Then
            path = special.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_N_C.xml"
        ElseIf (Me.cboTC.SelectedIndex = 3) Then
            path = special.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_E_C.xml"
        ElseIf (Me.cboTC.SelectedIndex = 4) Then
            path = special.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_T_C.xml"
        ElseIf (Me.cboTC.SelectedIndex = 5) Then
            path = special.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_R_C.xml"
        ElseIf (Me.cboTC.SelectedIndex = 6) Then
            path = special.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_S_C.xml"
        ElseIf (Me.cboTC.SelectedIndex = 7) Then
            path = special.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_L_C.xml"
        ElseIf (Me.cboTC.SelectedIndex = 8) Then
            path = special.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_U_C.xml"
        ElseIf (Me.cboTC.SelectedIndex = 9) Then
            path = special.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_B_C.xml"
        ElseIf (Me.cboTC.SelectedIndex = 10) Then
            path = special.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_C_C.xml"
        ElseIf (Me.cboTC.SelectedIndex = 11) Then
            path = special.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_D_C.xml"
        ElseIf (Me.cboTC.SelectedIndex = 12) Then
            path = special.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_G_C.xml"

        ElseIf (Me.cboTC.SelectedIndex = 13) Then

            Welcome.LoadFileDialog.Title = "Open Existing File"
            Welcome.LoadFileDialog.InitialDirectory = special.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Extended_Lin\Thermocouple_Lin"
            Welcome.LoadFileDialog.FileName = "Type_K_C.xml"
            Welcome.LoadFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
            Welcome.LoadFileDialog.FilterIndex = 2
            Welcome.LoadFileDialog.RestoreDirectory = True

            If Welcome.LoadFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                path = Welcome.LoadFileDialog.FileName
            Else
                System.Windows.Forms.MessageBox.Show(" Error loading ")
                Me.Cursor = Cursors.Default
                loading = False
                Exit Sub
            End If
        Else : path = special.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_K_C.xml"
        End If


        Err.Clear()
        input_xml.get_hart_tc_xml(path)
        If Err.Number <> 0 Then
            System.Windows.Forms.MessageBox.Show(" Error loading ")
            Me.Cursor = Cursors.Default
            loading = False
            Exit Sub
        End If
        ' Slot 3 of the range arrays belongs to this handler, as slot 4 does to the RTD one.
        in_min(3) = HART_TC_CONFIG.config_input_float(2)  'min range
        in_max(3) = HART_TC_CONFIG.config_input_float(3)  'max range
        Me.Cursor = Cursors.Default

        min_process(3) = Format(HART_TC_CONFIG.config_input_float(2), "###0.0")
        max_process(3) = Format(HART_TC_CONFIG.config_input_float(3), "###0.0")
        updateSensorRange()
        ' The combo is hidden directly for the same reason as in the RTD handler: loading
        ' suppresses Select_TC_Type's own handler.
        cboTC.Visible = False
        Select_TC_Type.Checked = False
        update_for_PV_signal_change()

        config_to_editor()
        Me.Cursor = Cursors.Default

        update_hart_data()
        title = HART_TC_CONFIG.title  'sensor name goes to title
        'code to write to eeprom
        If connection = True Then
            Timer1.Enabled = False
            Me.Refresh()
            Me.Cursor = Cursors.WaitCursor  'arrowHourglassCursor
            TextboxTag.Focus()
            clear_process_data()        'prevents scatter graphing on change of variable
            editor_to_config()
            ' The TC configuration is sent with its own value in the fourth argument, where the
            ' RTD handler passes &H5300.
            If Command_WRITE_HART_SENSOR_DATA(dserial, HART_TC_CONFIG, 1, &H5400) = FT_ERRORS.FT_OK Then
            Else
                System.Windows.Forms.MessageBox.Show("Operation did not work")
            End If
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default

        End If

        loading = False
    End Sub

    Private Sub CboSelectSensor_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CboSelectSensor.SelectedIndexChanged
        ' Changes are ignored while a load or sensor change is under way, since those set the
        ' combo themselves.
        If (loading = False) Then        'not when loading
            ' Choosing a sensor switches scaling off before the new signal type is applied.
            ScaleOff.Checked = True
            ' The combo position is stored directly in hart_int(5), so the item order must match
            ' the values expected there.
            hart_int(5) = CboSelectSensor.SelectedIndex   'convert index to HART
            update_for_PV_signal_change()
            Draw_X_Y_Grid_1()
            If connection = True Then

                ' gridLoad is raised only for the duration of the write call, so whatever the
                ' write handler does differently for it applies to this write alone.
                gridLoad = True
                ToolStripButtonWrite_Click(1, Nothing)
                gridLoad = False
            End If

        End If
    End Sub

    Private Sub DegC2DegC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DegC2DegC.Click
        If loading Then Exit Sub
        ' Celsius to Celsius copies the input ends straight to the output ends; for example, 0 to
        ' 100 stays 0 to 100.
        ProfileOutLo.Value = ProfileInLo.Value
        ProfileOutHi.Value = ProfileInHi.Value
        ' Setting the units index raises CboPVUnits_SelectedIndexChanged when the index actually
        ' changes. That handler stores the unit, recalculates the profile and updates the device
        ' before the calls below.
        CboPVUnits.SelectedIndex = 32
        Me.Refresh()

        loading = False
        ' The ValueChanged handlers are called directly because assigning a Value equal to the
        ' current one raises no event. These calls make the output range and graphics update in
        ' every case.
        ProfileOutLo_ValueChanged((sender), New System.EventArgs)
        ProfileOutHi_ValueChanged((sender), New System.EventArgs)
        PVLow_ValueChanged((sender), New System.EventArgs)      'update graphics
        PVHigh_ValueChanged((sender), New System.EventArgs)
    End Sub

    Private Sub DegC2DegF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DegC2DegF.Click

        If loading Then Exit Sub

        ' For example, an input of 0 to 100 gives 0*9/5+32 = 32 and 100*9/5+32 = 212 as the output
        ' range.
        ProfileOutLo.Value = ((ProfileInLo.Value * 9) / 5) + 32     '(Celsius * 9/5) + 32 = Fahrenheit
        ProfileOutHi.Value = ((ProfileInHi.Value * 9) / 5) + 32
        ' As with 32 above, setting this index runs the PV units handler with the new unit.
        CboPVUnits.SelectedIndex = 33
        Me.Refresh()

        loading = False
        ProfileOutLo_ValueChanged((sender), New System.EventArgs)
        ProfileOutHi_ValueChanged((sender), New System.EventArgs)
        PVLow_ValueChanged((sender), New System.EventArgs)      'update graphics
        PVHigh_ValueChanged((sender), New System.EventArgs)

    End Sub

    Private Sub DegC2K_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DegC2K.Click

        If loading Then Exit Sub

        ' For example, an input of -50 to 150 gives 223.15 to 423.15.
        ProfileOutLo.Value = ProfileInLo.Value + 273.15      'Celsius + 273.15 = Kelvin
        ProfileOutHi.Value = ProfileInHi.Value + 273.15
        CboPVUnits.SelectedIndex = 35
        loading = False
        Me.Refresh()
        ProfileOutLo_ValueChanged((sender), New System.EventArgs)
        ProfileOutHi_ValueChanged((sender), New System.EventArgs)
        PVLow_ValueChanged((sender), New System.EventArgs)      'update graphics
        PVHigh_ValueChanged((sender), New System.EventArgs)
    End Sub

    Private Sub DegC2DegR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DegC2DegR.Click

        If loading Then Exit Sub

        ' For example, 0 gives (0+273.15)*9/5 = 491.67, and 100 gives 373.15*9/5 = 671.67.
        ProfileOutLo.Value = ((ProfileInLo.Value + 273.15) * 9 / 5)   '(Celsius + 273.15) * 9/5 = Rankine
        ProfileOutHi.Value = ((ProfileInHi.Value + 273.15) * 9 / 5)    '(Celsius + 273.15) * 9/5 = Rankine

        CboPVUnits.SelectedIndex = 34
        loading = False
        Me.Refresh()
        ProfileOutLo_ValueChanged((sender), New System.EventArgs)
        ProfileOutHi_ValueChanged((sender), New System.EventArgs)
        PVLow_ValueChanged((sender), New System.EventArgs)      'update graphics
        PVHigh_ValueChanged((sender), New System.EventArgs)
    End Sub

    Private Sub filter_ValueChanged(ByVal sender As System.Object, _
   ByVal e As System.EventArgs) Handles filter.ValueChanged
        If loading = True Then Exit Sub
        ' Unlike the settings below that only reveal Warning, a filter change is passed straight
        ' to update_hart_data.
        update_hart_data()
    End Sub

    Private Sub FixedCJ_value_ValueChanged(ByVal sender As System.Object, _
     ByVal e As System.EventArgs) Handles FixedCJ_value.ValueChanged
        If loading = True Then Exit Sub
        ' Changes to the cold-junction value, loop current limits, sensor offsets, setpoint and
        ' output trims only show Warning; none of these handlers stores or sends anything.
        Warning.Visible = True
    End Sub

    Private Sub MaxLoopCurrent_ValueChanged(ByVal sender As System.Object, _
       ByVal e As System.EventArgs) Handles MaxLoopCurrent.ValueChanged
        If loading = True Then Exit Sub
        Warning.Visible = True
    End Sub

    Private Sub MinLoopCurrent_ValueChanged(ByVal sender As System.Object, _
       ByVal e As System.EventArgs) Handles MinLoopCurrent.ValueChanged
        If loading = True Then Exit Sub
        Warning.Visible = True
    End Sub

    Private Sub PresetInput_CheckedChanged(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles PresetInput.CheckedChanged
        If loading = True Then Exit Sub
        ' A preset input hides the sensor selection and range labels and dims the sensor labels to
        ' a pale blue; clearing it restores them.
        If PresetInput.Checked = True Then
            PanelSensorConfig.Visible = False
            lblsensorrange_profile.Visible = False
            Lbl_Profile_in_Range.Visible = False
            Lbl_Profile_out_Range.Visible = False
            PanelSensorSelect.Visible = False
            SensorA.ForeColor = System.Drawing.Color.FromArgb(167, 205, 248)
            SensorB.ForeColor = System.Drawing.Color.FromArgb(167, 205, 248)
        Else
            PanelSensorConfig.Visible = True
            lblsensorrange_profile.Visible = True
            Lbl_Profile_in_Range.Visible = True
            ' The output range label is shown again only while scaling is off.
            If ScaleOff.Checked = True Then
                Lbl_Profile_out_Range.Visible = True
            Else
                Lbl_Profile_out_Range.Visible = False
            End If
            PanelSensorSelect.Visible = True
            SensorA.ForeColor = System.Drawing.Color.Black
            SensorB.ForeColor = System.Drawing.Color.Black
        End If
        ' The HART data and the device are updated after either change.
        update_hart_data()
        update_device()
    End Sub

    Private Sub PresetOutputcheckBox_CheckedChanged_1(ByVal sender As System.Object, _
       ByVal e As System.EventArgs) Handles PresetOutputcheckBox.CheckedChanged
        If loading = True Then Exit Sub
        If PresetOutputcheckBox.Checked = True Then
            Panel_Loop_Range.Visible = False
            PresetOutputValue.Visible = True
            ' hart_int(0) is 1 while a fixed output is selected and 0 otherwise, matching which of
            ' the range panel and the preset value is visible.
            hart_int(0) = 1
        Else
            Panel_Loop_Range.Visible = True
            PresetOutputValue.Visible = False
            hart_int(0) = 0
        End If
        update_hart_data()
    End Sub

    Private Sub RadioButtonCJAuto_CheckedChanged(ByVal sender As System.Object, _
       ByVal e As System.EventArgs) Handles RadioButtonCJAuto.CheckedChanged
        If loading = True Then Exit Sub
        ' Both CJ handlers set FixedCJ_value to the same visibility for a given choice. When one
        ' radio button replaces the other, both run and update_hart_data runs twice with the same
        ' result.
        If RadioButtonCJAuto.Checked = True Then
            FixedCJ_value.Visible = False
        Else
            FixedCJ_value.Visible = True
        End If
        update_hart_data()
    End Sub

    Private Sub RadioButtonCJFixed_CheckedChanged(ByVal sender As System.Object, _
       ByVal e As System.EventArgs) Handles RadioButtonCJFixed.CheckedChanged
        If loading = True Then Exit Sub
        If RadioButtonCJFixed.Checked = True Then
            FixedCJ_value.Visible = True
        Else
            FixedCJ_value.Visible = False
        End If
        update_hart_data()
    End Sub

    Private Sub segments_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles segments.ValueChanged
        If loading Then Exit Sub
        ' The segment count goes into config_input_byte(2) at once so that Draw_X_Y_Grid_1 draws
        ' the new number of segments. Nothing is sent to the device here; only Warning is shown.
        HART_PROFILE_CONFIG.config_input_byte(2) = segments.Value
        Draw_X_Y_Grid_1()
        Warning.Visible = True
    End Sub

    Private Sub Select_RTD_Type_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Select_RTD_Type.CheckedChanged
        If loading Then Exit Sub
        ' Ticking shows the RTD type list. Picking an entry then hides the list and clears this
        ' box from cboRTD_SelectedIndexChanged.
        If Select_RTD_Type.Checked = True Then
            cboRTD.Visible = True
        Else : cboRTD.Visible = False
        End If
    End Sub

    Private Sub Select_TC_Type_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Select_TC_Type.CheckedChanged
        If loading Then Exit Sub
        If Select_TC_Type.Checked = True Then
            cboTC.Visible = True
        Else : cboTC.Visible = False
        End If

    End Sub

    Private Sub SensorOffset_ValueChanged(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles SensorOffset.ValueChanged
        If loading = True Then Exit Sub
        Warning.Visible = True
    End Sub

    Private Sub SensorOffset_2_ValueChanged(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles SensorOffset_2.ValueChanged
        If loading = True Then Exit Sub
        Warning.Visible = True
    End Sub

    Private Sub Setpoint_ValueChanged(ByVal sender As System.Object, _
     ByVal e As System.EventArgs) Handles Setpoint.ValueChanged
        If loading = True Then Exit Sub
        Warning.Visible = True
    End Sub

    Private Sub TrimOutHigh_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrimOutHigh.ValueChanged
        If loading = True Then Exit Sub
        Warning.Visible = True
    End Sub

    Private Sub TrimOutLow_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrimOutLow.ValueChanged
        If loading = True Then Exit Sub
        Warning.Visible = True
    End Sub

    Private Sub CheckBoxNamur43_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxNamur43.CheckedChanged
        ' This handler reaches the flag and the array through their module names, Globals and
        ' hart_device_block_comms.
        If Globals.loading = True Then
            Exit Sub
        End If

        If CheckBoxNamur43.Checked Then
            ' hart_int(10) holds 1 when the box is ticked and 0 otherwise; the value is not sent
            ' from here.
            hart_device_block_comms.hart_int(10) = 1
        Else
            hart_device_block_comms.hart_int(10) = 0
        End If
    End Sub

    Private Sub SaveCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveCal.Click
        Dim special_folder As New specialfolder
        Dim file_path As String
        Dim cal_path As String
        Dim message As String

        ' Any error jumps to skip, which resets loading and the cursor and reports Err.Description
        ' without writing a file.
        On Error GoTo skip
        Cursor = Cursors.WaitCursor
        message = "Save Transducer Calibration to file?"

        '  Ask the user if they want to save data.
        If MsgBox(message, MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            Cursor = Cursors.WaitCursor
            ' The device settings and calibration are read first, so the bytes written below are
            ' whatever cal_hex_buffer holds after these reads.
            ToolStripButtonRead_Click(1, Nothing)
            cmdReadCal_Click(1, Nothing)
            Cursor = Cursors.WaitCursor

            file_path = special_folder.GetSpecialFolderLocation(specialfolder.CSIDL.DESKTOP)
            ' The folder is " Calibration", with a leading space, under a model-and-supplier
            ' folder on the desktop. LoadCal builds the same path, so the two must be changed
            ' together.
            cal_path = IO.Path.Combine(file_path, VALNOTRA310X_MODEL & " " & Supplier_Name & "\ Calibration")

            If Not System.IO.Directory.Exists(cal_path) Then
                ' CreateDirectory also creates the model-and-supplier parent folder when it is
                ' missing.
                System.IO.Directory.CreateDirectory(cal_path)
            Else
            End If

            Welcome.SaveFileDialog.Title = "Save File"
            Welcome.SaveFileDialog.Filter = "All files (*.hex)|*.hex|All files (*.hex)|*.hex"
            ' The proposed name is the serial number followed by " Calibration.hex", the same name
            ' LoadCal offers.
            Welcome.SaveFileDialog.FileName = IO.Path.Combine(cal_path, Serial_Number & " " & "Calibration.hex")
            Welcome.SaveFileDialog.FilterIndex = 2
            Welcome.SaveFileDialog.RestoreDirectory = True
            Welcome.SaveFileDialog.InitialDirectory = cal_path
            If Welcome.SaveFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' my_filename and config_apppath are shared fields, and they keep the chosen file
                ' after this handler ends.
                my_filename = Welcome.SaveFileDialog.FileName
                config_apppath = Welcome.SaveFileDialog.FileName
            Else
                MessageBox.Show("File save abandoned")
                Cursor = Cursors.Default
                Exit Sub
            End If

        Else
            Cursor = Cursors.Default
            Exit Sub
        End If

        'Open file for writing
        System.IO.File.WriteAllBytes(my_filename, cal_hex_buffer)

        Cursor = Cursors.Default
        Exit Sub
skip:
        ' On an error, loading is cleared, the user is told, and the routine ends without writing
        ' the file.
        Globals.loading = False
        Cursor = Cursors.Default
        MessageBox.Show("Save did not work: " & Err.Description)
        Exit Sub
    End Sub

    Private Sub LoadCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadCal.Click

        Dim general_index As Integer
        Dim message As String
        Dim special_folder As New specialfolder
        Dim file_path As String
        Dim cal_path As String

        ' Any error from the dialog, the file read or the conversions goes to skip.
        On Error GoTo skip
        Cursor = Cursors.WaitCursor
        message = "Load Transducer Calibration from file?"

        If MsgBox(message, MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then

            file_path = special_folder.GetSpecialFolderLocation(specialfolder.CSIDL.DESKTOP)
            cal_path = IO.Path.Combine(file_path, VALNOTRA310X_MODEL & " " & Supplier_Name & "\ Calibration")

            If Not System.IO.Directory.Exists(cal_path) Then
                ' A missing folder is only reported; the dialog still opens so the user can browse
                ' elsewhere.
                System.Windows.Forms.MessageBox.Show("Normal file path does not exist, please search for your calibration data")
            Else
            End If

            Welcome.LoadFileDialog.Title = "Open Existing File"

            Welcome.LoadFileDialog.FileName = IO.Path.Combine(cal_path, Serial_Number & " " & "Calibration.hex")

            Welcome.LoadFileDialog.Filter = "All files (*.hex)|*.hex|All files (*.hex)|*.hex"
            Welcome.LoadFileDialog.FilterIndex = 2
            Welcome.LoadFileDialog.RestoreDirectory = True

            If Welcome.LoadFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                my_filename = Welcome.LoadFileDialog.FileName
                config_apppath = Welcome.LoadFileDialog.FileName
            Else
                Cursor = Cursors.Default
                Exit Sub
            End If

        Else
            Cursor = Cursors.Default
            Exit Sub
        End If


        Cursor = Cursors.WaitCursor
        ' The file contents replace cal_hex_buffer whole, and the save handler writes that buffer
        ' out as it stands.
        cal_hex_buffer = System.IO.File.ReadAllBytes(my_filename)

        ' The buffer holds 4-byte floats: out_cal(0) to (7) at bytes 0 to 31, then in_cal(0) to
        ' (15) from byte 32. For example, in_cal(3) is read at 3*4+32 = 44, so a complete file is
        ' at least 96 bytes.
        For general_index = 0 To 7
            HART_CAL.out_cal(general_index) = TransferByteArray2Float(general_index * 4, cal_hex_buffer)
        Next general_index

        For general_index = 0 To 15
            HART_CAL.in_cal(general_index) = TransferByteArray2Float(general_index * 4 + 32, cal_hex_buffer)
        Next general_index
        ' Only in_cal(0) to (9) and out_cal(0) and (1) are shown; the other values stay in
        ' HART_CAL without a text box.
        textCal50R.Text = Format(HART_CAL.in_cal(0), "###0.000")
        textCal500R.Text = Format(HART_CAL.in_cal(1), "###0.000")
        textCal2000R.Text = Format(HART_CAL.in_cal(2), "###0.000")
        textCal10000R.Text = Format(HART_CAL.in_cal(3), "###0.000")
        txtCal0m_A.Text = Format(HART_CAL.in_cal(4), "##0.000")
        textCal200mV_A.Text = Format(HART_CAL.in_cal(5), "###0.000")
        TxtCal1000mV_A.Text = Format(HART_CAL.in_cal(6), "##0.000")
        txtcal_0mV_B.Text = Format(HART_CAL.in_cal(7), "##0.000")
        txtCal_200mV_B.Text = Format(HART_CAL.in_cal(8), "###0.000")
        TxtCal1000mV_B.Text = Format(HART_CAL.in_cal(9), "##0.000")
        TxtCalData_0_5mA_1.Text = Format(HART_CAL.out_cal(0), "###0.000")
        TxtCalData_19_5mA_1.Text = Format(HART_CAL.out_cal(1), "##0.000")


        ' The values just loaded into HART_CAL are then written to the device named by dserial.
        Command_WRITE_HART_CAL_DATA(dserial, 1, 6272)
        Cursor = Cursors.Default
        Exit Sub
skip:
        MessageBox.Show("Save did not work")
        Cursor = Cursors.Default
    End Sub

    Private Sub updateSensorRange()
        ' A value of 0 in TX_CONFIG.config_input_byte(3) gives "ohms" as the TV unit, and any
        ' other value gives "mV".
        If TX_CONFIG.config_input_byte(3) = 0 Then
            TV_units = "ohms"
        Else
            TV_units = "mV"
        End If
        ' SelectedItem is Nothing when CboPVUnits has no selection, and calling ToString on it
        ' then raises an exception.
        lblPV_Out_Range_Units.Text = CboPVUnits.SelectedItem.ToString
    End Sub

End Class
