' Configures and monitors a USB-connected device that turns a temperature sensor reading into a mA
' loop output. Timer1 polls for the unit and switches the device buttons on or off. Reads, writes
' and file loads move settings between the device and the ecodin_float, ecodin_int and tag values,
' and config_to_editor and editorToconfig copy those values to and from the controls. Paired °C
' and °F inputs keep each other in step through the shared loading flag. Most edits show the
' Warning icon, and a successful device read or write hides it again. ReadLiveData_Click fills the
' live readings and sets lastReadOk, which the calibration buttons and the recording timer check
' right after calling it.
Partial Public Class VALNOTRA1605_TH
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to False at the start of every ReadLiveData_Click and to True only when the device
    ''' returns FT_OK. Callers check it right after that call to decide whether PROCESS_DATA holds a
    ''' fresh reading.
    ''' </summary>
    Private lastReadOk As Boolean

    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        ' Each tick shows the opposite image to the last one and then flips recordicon, so the
        ' record button blinks at Timer4's interval.
        If recordicon = True Then ToolStripButtonScan.Image = My.Resources.record8red
        If recordicon = False Then ToolStripButtonScan.Image = My.Resources.record8withoutcircle
        recordicon = Not recordicon
    End Sub

    Private Sub ToolStripButtonScan_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.MouseEnter
        ' The hover handlers below swap a control's image or colour on enter and restore it on
        ' leave. While Timer4 is blinking the scan button, its next tick overrides whatever image
        ' the mouse handlers set.
        ToolStripButtonScan.Image = My.Resources.record8red
    End Sub
    Private Sub ToolStripButtonScan_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.MouseLeave
        ToolStripButtonScan.Image = My.Resources.record8
    End Sub

    Private Sub ButtonScreen_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonScreen.MouseEnter
        ButtonScreen.Image = My.Resources.player4_green
    End Sub
    Private Sub ButtonScreen_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonScreen.MouseLeave
        ButtonScreen.Image = My.Resources.player4
    End Sub
    Private Sub ToolStripDropDownButton1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripDropDownButton1.MouseEnter
        ToolStripDropDownButton1.Image = My.Resources.floppy1_blue
    End Sub
    Private Sub ToolStripDropDownButton1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripDropDownButton1.MouseLeave
        ToolStripDropDownButton1.Image = My.Resources.floppy1

    End Sub
    Private Sub ToolStripButton1WorkingSave_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseEnter
        ToolStripButton1WorkingSave.ForeColor = Color.Blue
    End Sub
    Private Sub ToolStripButton1WorkingSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseLeave
        ToolStripButton1WorkingSave.ForeColor = Color.Black
    End Sub
    Private Sub ToolStripButton1WorkingLoad_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseEnter
        ' The colour changes only from black to blue and back, so any other colour set on this
        ' button elsewhere is left alone by hovering.
        If ToolStripButton1WorkingLoad.ForeColor = Color.Black Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Blue
        Else

        End If
    End Sub
    Private Sub ToolStripButton1WorkingLoad_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseLeave
        If ToolStripButton1WorkingLoad.ForeColor = Color.Blue Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Black
        Else

        End If
    End Sub

    Private Sub Help_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Help.MouseEnter
        Help.Image = My.Resources.question3blue
    End Sub
    Private Sub Help_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Help.MouseLeave
        Help.Image = My.Resources.question3
    End Sub
    Private Sub READPROCESS_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        ReadLiveData.Image = My.Resources.teacherreading_red
    End Sub
    Private Sub READPROCESS_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        ReadLiveData.Image = My.Resources.teacherreading
    End Sub
    Private Sub Print_doc_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Print_doc.MouseEnter
        Print_doc.Image = My.Resources.printer11_blue
    End Sub
    Private Sub Print_doc_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Print_doc.MouseLeave
        Print_doc.Image = My.Resources.printer11
    End Sub
    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        ' Alternates two images each tick to animate the Warning icon; at the 200 ms interval set
        ' below, the image changes five times a second.
        If sync = True Then Warning.Image = My.Resources.synchronization5_red
        If sync = False Then Warning.Image = My.Resources.synchronization5_red_90
        sync = Not sync

    End Sub
    Private Sub Warning_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Warning.VisibleChanged
        ' Runs whenever Warning is shown or hidden, so the animation timer is started on both
        ' changes and is never stopped here.
        Timer5.Interval = 200
        Timer5.Enabled = True
    End Sub

    Private Sub ToolStripButtonFileSave_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.Click
        Me.Cursor = Cursors.WaitCursor
        ' Moving focus to the combo box lets a NumericUpDown that is still being typed in commit
        ' its text to Value before editorToconfig reads it.
        Me.cboSensorType.Focus()
        editorToconfig()

        ' The editor is copied into the config values first, so the file is saved from what is on
        ' screen.
        Save_VALNOTRA1605P_Xml(False, Customise.VALNOTRA1605TH_MODEL)
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub ToolStripButtonFileLoad_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileLoad.Click


        ' Polling is paused while the file is read so that a tick cannot run between the load and
        ' config_to_editor.
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        get_VALNOTRA1605P_xml(False, Customise.VALNOTRA1605TH_MODEL)


        config_to_editor()

        Me.Cursor = Cursors.Default

        ' The editor now holds file values that may differ from the device, so the sync warning is
        ' raised.
        Warning.Visible = True

        Timer1.Enabled = True

    End Sub

    Private Sub SensorOffset_degF_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SensorOffset_degF.ValueChanged


        If loading = False Then

            ' The loading flag stops the °C and °F controls from re-triggering each other: setting
            ' one Value raises the other's ValueChanged, which returns at once while loading is
            ' True. 212 °F gives (212 - 32) * 5 / 9 = 100 °C.
            loading = True
            ' An offset is a temperature difference, so only the 5/9 scale applies and no 32 is
            ' removed: a 9 °F offset gives 5 °C.
            SensorOffset.Value = SensorOffset_degF.Value * 5 / 9
            loading = False
            Warning.Visible = True
        End If
    End Sub

    Private Sub SensorOffset_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SensorOffset.ValueChanged
        If loading = False Then

            loading = True


            ' The reverse offset scale: 5 °C gives 9 °F, again without adding 32. As with every
            ' pair, the result must lie within the partner control's Minimum..Maximum.
            SensorOffset_degF.Value = SensorOffset.Value * 1.8

            loading = False
            Warning.Visible = True
        End If
    End Sub

    Private Sub LowRange_degF_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LowRange_degF.ValueChanged

        If loading = False Then

            loading = True
            ' Full °F to °C conversion for a range end: 212 °F gives 100 °C, and 32 °F gives 0 °C.
            LowRange.Value = (LowRange_degF.Value - 32) * 5 / 9
            loading = False

            Warning.Visible = True
        End If
    End Sub

    Private Sub HighRange_degF_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HighRange_degF.ValueChanged
        If loading = False Then

            loading = True
            ' Same conversion as the low end, applied to the 20 mA end of the range.
            HighRange.Value = (HighRange_degF.Value - 32) * 5 / 9
            loading = False
            Warning.Visible = True
        End If
    End Sub

    Private Sub PresetOutputcheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetOutputcheckBox.CheckedChanged
        Dim myResult As DialogResult
        If PresetOutputcheckBox.Checked = True Then

            ' Only ticking asks for confirmation; unticking goes straight to the else branch.
            myResult = MessageBox.Show("Using the preset loop current function will mean that any manual trim adjustments will be lost. Would you like to continue?", "Continue?", MessageBoxButtons.YesNo)
            If myResult = DialogResult.Yes Then
                Panel_Loop_Preset.Visible = True
                PanelOutputRange.Visible = False
                ' The box is already ticked, so this assignment changes nothing and raises no
                ' second event.
                PresetOutputcheckBox.Checked = True

            ElseIf myResult = DialogResult.No Then
                ' Unticking raises CheckedChanged again with Checked False, which runs the else
                ' branch and so restores the output range panel.
                PresetOutputcheckBox.Checked = False
            End If
        Else
            Panel_Loop_Preset.Visible = False
            PanelOutputRange.Visible = True


        End If
    End Sub
    Private Sub PresetSensor_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetSensor.ValueChanged

        ' This warning is raised before the loading check, so even a change made by Presetsensor_F
        ' or config_to_editor marks the editor as out of sync.
        Warning.Visible = True
        If loading = False Then

            loading = True
            ' °C to °F: 100 °C gives (100 * 1.8) + 32 = 212 °F.
            Presetsensor_F.Value = (PresetSensor.Value * 1.8) + 32
            loading = False
        End If
    End Sub
    Private Sub Presetsensor_F_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Presetsensor_F.ValueChanged

        If loading = False Then

            loading = True

            ' °F to °C: 212 °F gives 100 °C, and the reverse handler then returns at once because
            ' loading is True.
            PresetSensor.Value = (Presetsensor_F.Value - 32) * 5 / 9
            loading = False
            Warning.Visible = True
        End If
    End Sub
    Private Sub PresetTemperature_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetTemperature.CheckedChanged
        ' Ticking swaps the sensor panel for the preset sensor panel; unticking swaps them back,
        ' so exactly one of the two is visible.
        If PresetTemperature.Checked = True Then
            PanelPresetSensor.Visible = True
            PanelSensor.Visible = False

        Else
            PanelPresetSensor.Visible = False
            PanelSensor.Visible = True


        End If
    End Sub
    Private Sub ReadLiveData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadLiveData.Click
        ' Polling stays paused for the whole read and is restarted on both the normal path and the
        ' error path.
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' Any runtime error jumps to label 10, which restores the timer and cursor but skips the
        ' display updates.
        On Error GoTo 10
        Me.Cursor = Cursors.WaitCursor


        Dim status As FT_ERRORS
        lastReadOk = False
        ' Reads one block of live process values; only an FT_OK status updates the display and the
        ' logging strings.
        status = Command_READ_ECODIN_PROCESS(dserial, MY_ECODIN_PROCESS_DATA, 1)
        If status = FT_ERRORS.FT_OK Then
            lastReadOk = True

            ' Slots used here: 0 ADC counts, 1 sensor resistance, 2 temperature in °C, 3 percent
            ' of range, 4 output mA, 6 trimmed mA; slot 5 is not read.
            ADC_COUNTS.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(0), "######0")
            ElectricalSiganl.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(1), "###0.00") & " Ohms"
            ' The Data_n strings are the values the recording timer logs; resistance is logged
            ' with three decimals while the label shows two.
            Data_1 = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(1), "###0.000")
            ' The °F figure is computed from the °C value: a reading of 25.0 °C is shown as "25.0
            ' °C (77.0 °F)".
            ProcessData.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(2), "###0.0") & " °C" & " (" & Format((CDbl(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(2)) * 1.8) + 32, "###0.0") & " °F" & ")"
            Data_2 = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(2), "###0.0")
            percent_out.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(3), "###0.00") & " %"
            Data_3 = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(3), "###0.00")
            mAOUT.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(4), "###0.000") & " mA"

            Data_4 = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(4), "###0.000")
            TrimmedmA.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(6), "###0.000") & " mA"


            ' Columns 5 to 8 are blanked on each good read, so a logged row has values only in the
            ' first four of them; Data_9 and Data_10 are not touched here.
            Data_5 = ""
            Data_6 = ""
            Data_7 = ""
            Data_8 = ""

        End If

        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
10:     Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub tag_label_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tag_label.TextChanged
        ' Editing the tag marks the editor as differing from the device.
        Warning.Visible = True
    End Sub

    Private Sub CboButtons_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CboButtons.SelectedIndexChanged
        Warning.Visible = True

    End Sub

    Private Sub cmdCal4mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCal4mA.Click
        ' Takes the live °C reading as the 4 mA point, only if the read succeeded. The reading
        ' must lie within LowRange's Minimum..Maximum.
        ReadLiveData_Click(1, Nothing)
        If lastReadOk Then
            LowRange.Value = MY_ECODIN_PROCESS_DATA.PROCESS_DATA(2)
        Else
            MessageBox.Show("The device could not be read, so the range was not changed.")
        End If

    End Sub


    Private Sub cmdCal20mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCal20mA.Click
        ' Same as the 4 mA button, but the live °C reading becomes the 20 mA point and must lie
        ' within HighRange's limits.
        ReadLiveData_Click(1, Nothing)
        If lastReadOk Then
            HighRange.Value = MY_ECODIN_PROCESS_DATA.PROCESS_DATA(2)
        Else
            MessageBox.Show("The device could not be read, so the range was not changed.")
        End If

    End Sub

    Private Sub ConnectionWizardButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConnectionWizardButton.Click
        ' Opens the connection wizard without blocking, so this form stays usable while the wizard
        ' is shown.
        VALNOTRA1605PConnectionWizard.Show()
    End Sub
    Private Sub cboSensorType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSensorType.SelectedIndexChanged
        Warning.Visible = True
        Dim folderUtility As New specialfolder
        ' With Resume Next, a missing profile file or a failing control assignment does not stop
        ' the handler, so loading is still cleared at the end.
        On Error Resume Next
        Dim lin_definition As String = Nothing

        ' Raising loading before config_to_editor stops the °C/°F handlers from converting while
        ' the controls are refilled.
        loading = True
        ' The new index is stored before config_to_editor runs, so its assignment of the same
        ' index to cboSensorType changes nothing and does not raise this event again.
        ecodin_int(1) = cboSensorType.SelectedIndex
        Me.Cursor = Cursors.WaitCursor

        ' Indexes 0 to 5 each select one linearisation file under the common application data
        ' folder; any other index, including -1 when nothing is selected, falls back to the same
        ' file as index 0.
        If cboSensorType.SelectedIndex = 0 Then
            lin_definition = folderUtility.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Extended_Lin\Thermistor_Lin\44000 Series\3KB 44005 44030.xml"
        Else

            If cboSensorType.SelectedIndex = 1 Then
                lin_definition = folderUtility.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Extended_Lin\Thermistor_Lin\44000 Series\5KB 44007 44034.xml"
            Else
                If cboSensorType.SelectedIndex = 2 Then
                    lin_definition = folderUtility.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Extended_Lin\Thermistor_Lin\44000 Series\10KB 44016 44036.xml"
                Else
                    If cboSensorType.SelectedIndex = 3 Then
                        lin_definition = folderUtility.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Extended_Lin\Thermistor_Lin\44000 Series\10KH 44006 44031.xml"
                    Else
                        If cboSensorType.SelectedIndex = 4 Then
                            lin_definition = folderUtility.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Extended_Lin\Thermistor_Lin\44000 Series\30KH 44008.xml"
                        Else
                            If cboSensorType.SelectedIndex = 5 Then
                                lin_definition = folderUtility.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Extended_Lin\Thermistor_Lin\44000 Series\2252KB 44004 44033.xml"
                            Else
                                lin_definition = folderUtility.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Extended_Lin\Thermistor_Lin\44000 Series\3KB 44005 44030.xml"

                            End If


                        End If

                    End If
                End If
            End If
        End If


        ' The profile read from the file fills ECODIN_PROFILE_CONFIG, whose input floats 2 and 3
        ' are then taken as the lower and upper process limits.
        get_ecodin_profile_xml(lin_definition)

        in_min = (ECODIN_PROFILE_CONFIG.config_input_float(2))
        in_max = (ECODIN_PROFILE_CONFIG.config_input_float(3))

        Me.Cursor = Cursors.Default


        min_process = Format(ECODIN_PROFILE_CONFIG.config_input_float(2), "###0.0")
        max_process = Format(ECODIN_PROFILE_CONFIG.config_input_float(3), "###0.0")

        config_to_editor()


        ' Builds the range title from the profile title and the two limits, each formatted to one
        ' decimal, for example "Range (-40.0 to 150.0)" after the title.
        title.Text = ECODIN_PROFILE_CONFIG.title + " Range" & " " & "(" & Format(min_process, "###0.0") + " to " + Format(max_process, "###0.0") + ")"




        loading = False
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub Set_Update()

        ' Called after a new sensor definition is loaded; the live 4 mA / 20 mA calibration
        ' controls are hidden and disabled because the ranges they would set belong to the old
        ' sensor.
        Warning.Visible = True
        cmdCal4mA.Enabled = False
        cmdCal4mA.Visible = False
        cmdCal20mA.Enabled = False
        cmdCal20mA.Visible = False
        labelLiveCal.Visible = False

    End Sub

    Private Sub ChangeSensor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeSensor.Click
        Dim folderUtility As New specialfolder
        On Error Resume Next
        Dim lin_definition As String = Nothing

        ' The loading flag is held only while the file dialog is open and is cleared again on both
        ' the cancel path and the success path.
        loading = True
        Me.Cursor = Cursors.WaitCursor
        Welcome.LoadFileDialog.Title = "Open thermistor lin file"
        ' The dialog belongs to the Welcome form and is shared, so its title, folder and filter
        ' are set each time before it is shown.
        Welcome.LoadFileDialog.InitialDirectory = folderUtility.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Extended_Lin\Thermistor_Lin"
        Welcome.LoadFileDialog.Filter = "xml files (*.xml)|*.xml"


        If Welcome.LoadFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            lin_definition = Welcome.LoadFileDialog.FileName
        Else
            MessageBox.Show(" Error loading ")
            loading = False
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        loading = False

        ' Reads the chosen file into TX_CONFIG; input floats 0 and 1 become the input limits and
        ' floats 2 and 3 the process limits used below.
        get_input_xml(lin_definition)

        Mode = "RTD"
        input_units = "ohms"

        in_min = TX_CONFIG.config_input_float(0)
        in_max = TX_CONFIG.config_input_float(1)

        'preset output 

        TX_CONFIG.config_output_floats(0) = 0
        TX_CONFIG.config_output_floats(1) = 100
        TX_CONFIG.config_output_floats(2) = 21

        TX_CONFIG.config_output_floats(3) = 0

        TX_CONFIG.config_output_floats(4) = 4
        TX_CONFIG.config_output_floats(5) = 20
        TX_CONFIG.config_output_floats(6) = 0
        TX_CONFIG.config_output_floats(7) = 0
        TX_CONFIG.config_output_int(0) = 0
        TX_CONFIG.config_output_int(1) = 190
        TX_CONFIG.config_output_int(2) = 1
        TX_CONFIG.config_output_int(3) = 0

        Me.Cursor = Cursors.Default


        deg_F = 0
        min_process = TX_CONFIG.config_input_float(2)
        max_process = TX_CONFIG.config_input_float(3) ' let engineering ranges cope with any change 

        min_process = TX_CONFIG.config_input_float(2)
        max_process = TX_CONFIG.config_input_float(3)

        ' Each range control gets the process limits in °C and the matching °F limits in its
        ' partner control: a lower limit of -50 °C gives a °F minimum of -58.
        LowRange.Minimum = min_process
        LowRange_degF.Minimum = (min_process * 1.8) + 32


        LowRange.Maximum = max_process
        LowRange_degF.Maximum = (max_process * 1.8) + 32


        HighRange.Minimum = min_process
        HighRange_degF.Minimum = (min_process * 1.8) + 32

        HighRange.Maximum = max_process
        HighRange_degF.Maximum = (max_process * 1.8) + 32


        ' loading was cleared above, so the full branch of write_TX_config_to_editor runs and
        ' fills the editor from TX_CONFIG.
        write_TX_config_to_editor()
        Set_Update()


        Me.Cursor = Cursors.Default


        Labelerrorout.Visible = True
        ErrorOutSignal.Visible = True
        Warning.Visible = True
    End Sub

    ''' <summary>
    ''' Returns False after filling the editor, and True when loading is set (only the port is
    ''' closed) or when any step fails; the port is closed on every path.
    ''' </summary>
    Private Function write_TX_config_to_editor() As Boolean

        On Error GoTo 10

        Set_Update()
        If loading = False Then
            Set_Update()

            Mode = "RTD"
            ' A zero in input byte 3 means the input is in ohms; any other value means percent.
            If TX_CONFIG.config_input_byte(3) = 0 Then input_units = "ohms"
            If TX_CONFIG.config_input_byte(3) <> 0 Then input_units = "%"
            min_process = TX_CONFIG.config_input_float(2)
            max_process = TX_CONFIG.config_input_float(3) ' let engineering ranges cope with any change 

            ' Limits are set before the values below, so LowRange and HighRange values from
            ' TX_CONFIG are checked against the new process range.
            LowRange.Minimum = min_process
            LowRange.Maximum = max_process


            HighRange.Minimum = min_process
            HighRange.Maximum = max_process

            in_min = TX_CONFIG.config_input_float(0)
            in_max = TX_CONFIG.config_input_float(1)
            title.Text = TX_CONFIG.title + "(" + Format(min_process, "###0.0") + " to " + Format(max_process, "###0.0") + ") "
            Labelerrorout.Visible = True
            ErrorOutSignal.Visible = True
            tag_label.Text = TX_CONFIG.tag_number
            ' The error signal is clamped to the control's limits before assignment, so an
            ' out-of-range stored value shows the nearest limit instead of raising an error.
            If TX_CONFIG.config_output_floats(2) > ErrorOutSignal.Maximum Then
                ErrorOutSignal.Value = ErrorOutSignal.Maximum

            Else
                If TX_CONFIG.config_output_floats(2) < ErrorOutSignal.Minimum Then
                    ErrorOutSignal.Value = ErrorOutSignal.Minimum
                Else

                    ' Rounded to one decimal through Format: a stored 21.46 becomes 21.5.
                    ErrorOutSignal.Value = Format(TX_CONFIG.config_output_floats(2), "#0.0")
                End If
            End If

            ' Output floats 0 and 1 are the low and high range; after ChangeSensor these are 0 and
            ' 100, which must fall within the new process limits.
            LowRange.Value = TX_CONFIG.config_output_floats(0)

            HighRange.Value = TX_CONFIG.config_output_floats(1)

            SensorOffset.Value = TX_CONFIG.config_output_floats(7)


            Close_Port()

        Else
            Close_Port()
            Return True
        End If
        Return False

10:     MessageBox.Show("Error  reading config")
        Close_Port()
        Return True

    End Function

    ''' <summary>
    ''' Factory settings: first sensor of the list, no offset or presets, range 0 to 100 on 4 to 20 mA,
    ''' error signal 21.5 mA and fixed signal 12 mA. They are pushed into the editor.
    ''' </summary>
    Public Sub DefaultToEditor()
        ' Slots 2 to 4 and 5 to 6 are not all cleared here; 5 and 6 get 4 and 20, and the slots
        ' that config_to_editor does not use keep their earlier values.
        ecodin_float(0) = 0
        ecodin_float(1) = 0
        ecodin_float(5) = 4
        ecodin_float(6) = 20
        ecodin_float(7) = 0
        ecodin_float(8) = 100
        ecodin_float(9) = 21.5
        ecodin_float(10) = 12
        ecodin_int(1) = 0
        ecodin_int(2) = 0
        ecodin_int(7) = 0
        ecodin_int(8) = 0
        ecodin_tag_number = "************************"
        ' Filling the editor raises the controls' change events, so if the sensor index changes
        ' from its current value the profile for index 0 is loaded as well.
        config_to_editor()
    End Sub

    ''' <summary>
    ''' Shows ecodin_float, ecodin_int and the tag in the editor, in the slots the XML file names: 0 preset
    ''' sensor, 1 sensor offset, 7/8 low/high range, 9 error signal, 10 fixed signal; ints 1 sensor type,
    ''' 2 sensor preset, 7 signal preset, 8 button.
    ''' </summary>
    Private Sub config_to_editor()
        ' On an error the remaining controls are skipped, so the editor can be left partly updated
        ' when the message appears.
        On Error GoTo L0
        ' Setting a different sensor index raises cboSensorType_SelectedIndexChanged, which loads
        ' that profile and calls this method again with loading set.
        cboSensorType.SelectedIndex = ecodin_int(1)
        PresetTemperature.Checked = (ecodin_int(2) = 1)
        PresetSensor.Value = ecodin_float(0)
        SensorOffset.Value = ecodin_float(1)
        LowRange.Value = ecodin_float(7)
        HighRange.Value = ecodin_float(8)
        ErrorOutSignal.Value = ecodin_float(9)
        PresetOutputValue.Value = ecodin_float(10)
        ' When slot 7 is 1 and the box was clear, ticking it here raises CheckedChanged, which
        ' asks the Yes/No question; answering No clears the box again.
        PresetOutputcheckBox.Checked = (ecodin_int(7) = 1)
        CboButtons.SelectedIndex = ecodin_int(8)
        tag_label.Text = ecodin_tag_number
        Exit Sub
L0:
        MessageBox.Show("Error  reading config")
    End Sub

    ''' <summary>
    ''' Copies the editor back into the same slots of ecodin_float, ecodin_int and the tag.
    ''' </summary>
    Private Sub editorToconfig()
        ' Slots not written here, such as 5 and 6, keep whatever the last device read, file load
        ' or defaults put there.
        ecodin_float(0) = PresetSensor.Value
        ecodin_float(1) = SensorOffset.Value
        ecodin_float(7) = LowRange.Value
        ecodin_float(8) = HighRange.Value
        ecodin_float(9) = ErrorOutSignal.Value
        ecodin_float(10) = PresetOutputValue.Value
        ecodin_int(1) = cboSensorType.SelectedIndex
        ' The tick boxes are stored as 1 for ticked and 0 for clear, the same encoding
        ' config_to_editor reads back.
        ecodin_int(2) = If(PresetTemperature.Checked, 1, 0)
        ecodin_int(7) = If(PresetOutputcheckBox.Checked, 1, 0)
        ecodin_int(8) = CboButtons.SelectedIndex
        ecodin_tag_number = tag_label.Text
    End Sub

    ''' <summary>
    ''' Reads the sensor profile block at &HE000, then the settings block at &HE240, into the editor.
    ''' </summary>
    Private Sub ToolStripButtonRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo L1
        Call clear_process_data()
        ' AndAlso means the settings block is read only after the profile block succeeds; a failed
        ' status or a runtime error both end at L1.
        If (Command_READ_ECODIN_SENSOR_DATA(dserial, ECODIN_PROFILE_CONFIG, 1, &HE000) = FT_ERRORS.FT_OK) AndAlso (Command_READ_ECODIN_DATA(dserial, 1, &HE240) = FT_ERRORS.FT_OK) Then
            Call config_to_editor()
            ' The live read restarts Timer1 on its own, and it is set again below on this path.
            Call ReadLiveData_Click(1, Nothing)
            ' Filling the controls raised the value handlers, which show the warning, so it is
            ' hidden only after the editor and live data are in place.
            Warning.Visible = False
            Me.Cursor = Cursors.Default
            Timer1.Enabled = True
            Exit Sub
        End If
L1:
        MsgBox("error reading data")
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Sends the editor: settings block at &HE240, then the sensor profile block at &HE000.
    ''' </summary>
    Private Sub ToolStripButtonWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo L1
        Call clear_process_data()
        Call editorToconfig()
        ' The profile block is sent only after the settings block returns FT_OK, so a failed first
        ' write leaves the profile untouched on the device.
        If (Command_SET_ECODIN_DATA(dserial, 1, &HE240) = FT_ERRORS.FT_OK) AndAlso (Command_WRITE_ECODIN_SENSOR_DATA(dserial, ECODIN_PROFILE_CONFIG, 1, &HE000) = FT_ERRORS.FT_OK) Then
            Warning.Visible = False
            Me.Cursor = Cursors.Default
            Timer1.Enabled = True
            MessageBox.Show("Configuration Successfully Sent To Device")
            Exit Sub
        End If
L1:
        MsgBox("error loading data")
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        ' On any failure the editor is still flagged as not matching the device.
        Warning.Visible = True
    End Sub
    ''' <summary>
    ''' Opening, as on the VALNOTRA1400VI: the ground-loop warning unless its "don't show" box was ticked,
    ''' Help and CAL as the settings allow, the device buttons off until Timer1 finds the unit, and the
    ''' factory defaults in the editor.
    ''' </summary>
    Private Sub VALNOTRA1605_TH_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The ground-loop dialog is shown modally before the rest of the form is prepared, and
        ' only while the setting VALNOTRA1605THAlert is False.
        If (My.Settings.VALNOTRA1605THAlert = False) Then
            ' The product code is stored before the dialog is created, so it is already in place
            ' when the dialog opens.
            My.Settings.groundloopwarningproductcode = "VALNOTRA1605TH"
            Dim groundloop As New VALNOTRA1605GroundLoopWarning()
            Call groundloop.ShowDialog()
        End If
        Help.Visible = HELP_ON
        Calibration.Visible = CALIBRATION_ON
        Panelcal.Visible = False
        Me.Text = (VALNOTRA1605TH_MODEL & " " & VALNOTRA1605TH_TITLE)
        ToolStripButtonWrite.Enabled = False
        ToolStripButtonRead.Enabled = False
        ToolStripSeparator1.Visible = False
        ToolStripSeparator2.Visible = False
        ReadLiveData.Enabled = False
        ReadLiveData.Visible = False
        ToolStripButtonScan.Visible = False
        Panel3.Visible = False
        PanelMonitor.Visible = False
        ButtonHalt.Visible = False
        ButtonScreen.Visible = False
        ScanRate.Value = 1
        Timerscan.Enabled = False
        loading = False
        ' The defaults are put in the editor before Timer1 starts, so the first poll, and any read
        ' it offers, begins from a filled editor.
        DefaultToEditor()
        Timer1.Enabled = True
    End Sub

    Private Sub VALNOTRA1605_TH_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Both timers are stopped before the port is closed, so no later tick can start another
        ' device read.
        Timer1.Enabled = False
        Timerscan.Enabled = False
        Close_Port()
    End Sub

    ''' <summary>
    ''' Looks for the unit once a second: the device buttons follow it, and a newly connected unit is
    ''' offered for reading once per connection.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The timer is stopped during the tick because the Yes/No box and the read it may start
        ' pump messages, which would otherwise let more ticks run in the middle of this one.
        Timer1.Enabled = False
        If (USB_FTDI.IsDeviceConnected("VALNOTRA1605TH") = FT_ERRORS.FT_OK) Then
            dserial = "VALNOTRA1605TH"
            ToolStripButtonWrite.Enabled = True
            ToolStripButtonRead.Enabled = True
            ReadLiveData.Enabled = True
            ReadLiveData.Visible = True
            ToolStripButtonScan.Visible = True
            ToolStripButtonScan.Enabled = True
            Panel3.Visible = True
            ToolStripSeparator1.Visible = True
            ToolStripSeparator2.Visible = True
            ' The connection flag makes the read prompt appear once per connection; it is cleared
            ' only in the branch where no device is found.
            If (connection = False) Then
                connection = True
                If MsgBox("New device connected, read device ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "?") = vbNo Then
                    Warning.Visible = True
                    ' Answering No leaves the editor unsynced, and the warning text says so.
                    Warning.Text = "SYNC DEVICE"
                Else
                    Call ToolStripButtonRead_Click(ToolStripButtonRead, EventArgs.Empty)
                End If
            End If
        Else
            ' While no unit is found, every tick disables the device buttons, sets the warning
            ' text and closes the port again.
            dserial = "NO_DEVICE"
            ToolStripButtonWrite.Enabled = False
            ToolStripButtonRead.Enabled = False
            ReadLiveData.Enabled = False
            ReadLiveData.Visible = False
            ToolStripButtonScan.Visible = False
            ToolStripButtonScan.Enabled = False
            Panel3.Visible = False
            connection = False
            Warning.Visible = True
            Warning.Text = "NO CONFIGURATOR"
            ToolStripSeparator1.Visible = False
            ToolStripSeparator2.Visible = False
            Close_Port()
        End If
        Timer1.Enabled = True
    End Sub

    Private Sub ToolStripButton1WorkingLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' Loads the same XML format as the file load button but with True as the first argument,
        ' then fills the editor from it.
        Call get_VALNOTRA1605P_xml(True, VALNOTRA1605TH_MODEL)
        Call config_to_editor()
        Me.Cursor = Cursors.Default
        ' The loaded values may differ from the device, so the sync warning is shown.
        Warning.Visible = True
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' One record row a tick while recording: the live readings are read and shown, then logged.
    ''' </summary>
    Private Sub Timerscan_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timerscan.Tick
        ' Each tick performs a full live read; a row is logged only if that read succeeded.
        Call ReadLiveData_Click(1, Nothing)
        If lastReadOk Then
            Logger.log(CStr(EventCount), Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, False, VALNOTRA1605TH_MODEL, Supplier_Name)
            ' EventCount grows only for logged rows, so the logged row numbers stay consecutive
            ' even when reads fail.
            EventCount = EventCount + 1
        End If
    End Sub

    ''' <summary>
    ''' Only reveals the monitor panel and record button; recording starts from ButtonScreen.
    ''' </summary>
    Private Sub ToolStripButtonScan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.Click
        PanelMonitor.Visible = True
        ButtonHalt.Visible = False
        ButtonScreen.Visible = True
        ButtonScreen.BackColor = Color.LightGray
        lblMonitor.Visible = True
        lblMonitor.Text = "RECORD"
        lblMonitor.ForeColor = Color.Black
        ' The button shows the red icon while the monitor panel is open, until the mouse leaves it
        ' or Timer4 changes it.
        ToolStripButtonScan.Image = My.Resources.record8red
    End Sub
End Class
