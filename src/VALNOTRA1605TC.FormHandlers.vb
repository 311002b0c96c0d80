' Runs the configuration form for a USB-connected thermocouple transmitter, moving settings
' between the controls, XML files and the device, and showing live readings. Editor values pass
' through the shared ecodin_float and ecodin_int arrays and the tag: config_to_editor fills the
' controls from them, and editorToconfig fills them from the controls, before each save or device
' write. Timer1 polls for the unit and sets dserial, which every device command uses. Paired °C/°F
' boxes update each other under the shared loading flag, and Warning.Visible marks edits not yet
' sent to the device. ReadLiveData_Click leaves liveReadSucceeded and the Data_ strings for the
' calibrate buttons and the recording timer.
Imports System.Threading
Imports System.Windows.Forms.Form
Imports System.Management
Imports DotNetUpdater

Partial Public Class VALNOTRA1605TC
    Inherits System.Windows.Forms.Form

    ' True only when the most recent ReadLiveData_Click read the device successfully.
    Private liveReadSucceeded As Boolean

    ''' <summary>
    ''' Each tick shows the other of the two read-button images and flips readicon, so the next tick
    ''' shows the first one again; at the 200 ms interval set on hover, the image changes five times
    ''' a second.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        If readicon = True Then
            ToolStripButtonRead.Image = My.Resources.upload36_blue_no_arrow

        Else
            ToolStripButtonRead.Image = My.Resources.upload36
        End If
        readicon = Not (readicon)
    End Sub
    ''' <summary>
    ''' Starts the read-button blink while the pointer is over the button.
    ''' </summary>
    Private Sub ToolStripButtonRead_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.MouseEnter
        Timer3.Enabled = True
        Timer3.Interval = 200
    End Sub

    ''' <summary>
    ''' Stops the blink and puts back the resting image, whichever frame was showing when the
    ''' pointer left.
    ''' </summary>
    Private Sub ToolStripButtonRead_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.MouseLeave
        Timer3.Enabled = False
        Me.ToolStripButtonRead.Image = My.Resources.upload36
    End Sub

    ''' <summary>
    ''' Alternates the scan button between two images on each tick, toggling recordicon so the
    ''' frames take turns.
    ''' </summary>
    Private Sub Timer4_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        If recordicon = True Then
            ToolStripButtonScan.Image = My.Resources.record8red
        Else
            ToolStripButtonScan.Image = My.Resources.record8withoutcircle
        End If
        recordicon = Not (recordicon)

    End Sub
    Private Sub ToolStripButtonScan_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.MouseEnter
        Me.ToolStripButtonScan.Image = My.Resources.record8red
    End Sub
    ''' <summary>
    ''' Leaving resets the scan image to record8, including after ToolStripButtonScan_Click has set
    ''' the red image.
    ''' </summary>
    Private Sub ToolStripButtonScan_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.MouseLeave
        Me.ToolStripButtonScan.Image = My.Resources.record8
    End Sub
    Private Sub ButtonScreen_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonScreen.MouseEnter
        Me.ButtonScreen.Image = My.Resources.player4_green
    End Sub
    Private Sub ButtonScreen_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonScreen.MouseLeave
        Me.ButtonScreen.Image = My.Resources.player4
    End Sub
    Private Sub ToolStripDropDownButton1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripDropDownButton1.MouseEnter
        Me.ToolStripDropDownButton1.Image = My.Resources.floppy1_blue
    End Sub
    Private Sub ToolStripDropDownButton1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripDropDownButton1.MouseLeave
        Me.ToolStripDropDownButton1.Image = My.Resources.floppy1
    End Sub
    Private Sub ToolStripButton1WorkingSave_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseEnter
        Me.ToolStripButton1WorkingSave.ForeColor = Color.Blue
    End Sub
    Private Sub ToolStripButton1WorkingSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseLeave
        Me.ToolStripButton1WorkingSave.ForeColor = Color.Black
    End Sub
    Private Sub ToolStripButton1WorkingLoad_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseEnter
        ' Only black text turns blue, so any other colour the button carries is left untouched.
        If Me.ToolStripButton1WorkingLoad.ForeColor = Color.Black Then
            Me.ToolStripButton1WorkingLoad.ForeColor = Color.Blue
        Else
        End If
    End Sub
    Private Sub ToolStripButton1WorkingLoad_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseLeave
        ' Only blue text is turned back to black, the mirror of the MouseEnter test.
        If Me.ToolStripButton1WorkingLoad.ForeColor = Color.Blue Then
            Me.ToolStripButton1WorkingLoad.ForeColor = Color.Black
        Else
        End If
    End Sub
    Private Sub Help_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Help.MouseEnter
        Me.Help.Image = My.Resources.question3blue
    End Sub
    Private Sub Help_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Help.MouseLeave
        Me.Help.Image = My.Resources.question3
    End Sub

    Private Sub READPROCESS_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReadLiveData.MouseEnter
        Me.ReadLiveData.Image = My.Resources.teacherreading_red
    End Sub
    Private Sub READPROCESS_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReadLiveData.MouseLeave
        Me.ReadLiveData.Image = My.Resources.teacherreading
    End Sub
    ''' <summary>
    ''' Alternates two orientations of the sync image while Timer5 runs, so the warning icon appears
    ''' to turn.
    ''' </summary>
    Private Sub Timer5_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        If sync = True Then
            Warning.Image = My.Resources.synchronization5_red
        Else
            Warning.Image = My.Resources.synchronization5_red_90
        End If
        sync = Not (sync)
    End Sub

    ''' <summary>
    ''' Fires on every change of visibility, hiding as well as showing, and in both cases starts
    ''' Timer5 at 200 ms.
    ''' </summary>
    Private Sub Warning_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Warning.VisibleChanged
        Timer5.Interval = 200
        Timer5.Enabled = True
    End Sub

    ''' <summary>
    ''' Saves the editor to an XML file; the False flag here differs from
    ''' ToolStripButton1WorkingLoad, which passes True to the matching load call.
    ''' </summary>
    Private Sub ToolStripButtonFileSave_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.Click
        Me.Cursor = Cursors.WaitCursor
        ' Moving focus to the combo makes a numeric box that is still being edited commit its
        ' typed text, so editorToconfig reads the new Value.
        cboTC.Focus()
        editorToconfig()
        Save_VALNOTRA1605tc_Xml(False, VALNOTRA1605TC_MODEL)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Timer1 is held off so its device poll, and the read prompt it may raise, cannot run while
    ''' the file's values are put into the editor.
    ''' </summary>
    Private Sub ToolStripButtonFileLoad_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileLoad.Click
        ' 0 and 1 convert to False and True for Enabled.
        Timer1.Enabled = 0
        Me.Cursor = Cursors.WaitCursor
        get_VALNOTRA1605tc_xml(False, VALNOTRA1605TC_MODEL)
        config_to_editor()
        Me.Cursor = Cursors.Default
        ' The loaded file may differ from the device, so the unsynced warning is shown.
        Warning.Visible = True
        Timer1.Enabled = 1
    End Sub

    Private Sub SensorOffset_degF_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SensorOffset_degF.ValueChanged
        ' The guard keeps the pair from feeding back: setting SensorOffset raises
        ' SensorOffset_ValueChanged, which sees loading True and does not write the °F box again.
        If loading = False Then
            loading = True
            ' An offset is a temperature difference, so only the scale applies and no 32 is
            ' subtracted. For example, 3.6 °F gives 3.6 * 5 / 9 = 2 °C.
            SensorOffset.Value = (Me.SensorOffset_degF.Value * 5 / 9)
            loading = False
            Warning.Visible = True
        End If
    End Sub
    Private Sub SensorOffset_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SensorOffset.ValueChanged
        If loading = False Then
            loading = True
            ' 1.8 is 9/5, and an offset needs no 32 added; for example, 5 °C gives 9 °F.
            SensorOffset_degF.Value = (Me.SensorOffset.Value * 1.8)
            loading = False
            Warning.Visible = True
        End If
    End Sub
    Private Sub LowRange_degF_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LowRange_degF.ValueChanged
        If loading = False Then
            loading = True
            ' For example, 212 °F gives (212 - 32) * 5 / 9 = 100 °C.
            LowRange.Value = ((Me.LowRange_degF.Value - 32) * 5 / 9)
            loading = False
            ' Any range edit leaves the editor out of step with the device until it is written.
            Warning.Visible = True
        End If
    End Sub
    Private Sub HighRange_degF_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HighRange_degF.ValueChanged
        If loading = False Then
            loading = True
            ' For example, 32 °F gives (32 - 32) * 5 / 9 = 0 °C.
            HighRange.Value = ((Me.HighRange_degF.Value - 32) * 5 / 9)
            loading = False
            Warning.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Chooses the linearisation profile file for the selected thermocouple, loads it and titles
    ''' the range from its limits; loading stays True meanwhile, so guarded ValueChanged handlers
    ''' that fire during the load neither convert nor show the warning.
    ''' </summary>
    Private Sub cboSensorType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTC.SelectedIndexChanged
        Warning.Visible = True
        Dim lin_definition, info As String
        Dim titles As New specialfolder
        ' Any failure from here on is skipped, except that a missing or unreadable profile file is
        ' reported below. Execution continues, so loading is still reset at the end.
        On Error Resume Next
        lin_definition = Nothing
        loading = True
        ' Stores the choice in the same ecodin_int slot that editorToconfig and config_to_editor
        ' use.
        ecodin_int(1) = cboTC.SelectedIndex
        Dim Preset_or_Sensor As String
        Me.Cursor = Cursors.WaitCursor
        If cboTC.SelectedIndex = 0 Then
            ' Each path is the common application-data folder, then Supplier_Name, then a fixed
            ' subfolder; only the letter in the file name varies with the index.
            lin_definition = titles.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_K_C.xml"
            info = "Type K Thermocouple"
            Preset_or_Sensor = "K"             '''Used for the titles
        ElseIf cboTC.SelectedIndex = 1 Then
            lin_definition = titles.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_J_C.xml"
            info = "Type J Thermocouple"
            Preset_or_Sensor = "J"
        ElseIf cboTC.SelectedIndex = 2 Then
            lin_definition = titles.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_N_C.xml"
            info = "Type N Thermocouple"
            Preset_or_Sensor = "N"
        ElseIf cboTC.SelectedIndex = 3 Then
            lin_definition = titles.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_E_C.xml"
            info = "Type E Thermocouple"
            Preset_or_Sensor = "E"
        ElseIf cboTC.SelectedIndex = 4 Then
            lin_definition = titles.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_T_C.xml"
            info = "Type T Thermocouple"
            Preset_or_Sensor = "T"
        ElseIf cboTC.SelectedIndex = 5 Then
            lin_definition = titles.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_R_C.xml"
            info = "Type R Thermocouple"
            Preset_or_Sensor = "R"
        ElseIf cboTC.SelectedIndex = 6 Then
            lin_definition = titles.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_S_C.xml"
            info = "Type S Thermocouple"
            Preset_or_Sensor = "S"
        ElseIf cboTC.SelectedIndex = 7 Then
            lin_definition = titles.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_L_C.xml"
            info = "Type L Thermocouple"
            Preset_or_Sensor = "L"
        ElseIf cboTC.SelectedIndex = 8 Then
            lin_definition = titles.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_U_C.xml"
            info = "Type U Thermocouple"
            Preset_or_Sensor = "U"
        ElseIf cboTC.SelectedIndex = 9 Then
            lin_definition = titles.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_B_C.xml"
            info = "Type B Thermocouple"
            Preset_or_Sensor = "B"
        ElseIf cboTC.SelectedIndex = 10 Then
            lin_definition = titles.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_C_C.xml"
            info = "Type C Thermocouple"
            Preset_or_Sensor = "C"
        ElseIf cboTC.SelectedIndex = 11 Then
            lin_definition = titles.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_D_C.xml"
            info = "Type D Thermocouple"
            Preset_or_Sensor = "D"
        Else
            lin_definition = titles.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_G_C.xml"
            info = "Type G Thermocouple"
            Preset_or_Sensor = "G"
        End If
        ' Clearing here ensures that a non-zero Err.Number after the call comes only from the
        ' profile load, not from an error skipped earlier.
        Err.Clear()
        get_ecodin_profile_xml(lin_definition)
        If Err.Number <> 0 Then
            Err.Clear()
            loading = False
            Me.Cursor = Cursors.Default
            ' On a failed load the range limits and title are left as they were, and the handler
            ' stops after resetting loading and the cursor.
            MessageBox.Show("The sensor profile could not be loaded:" & vbCrLf & lin_definition, "Sensor profile")
            Exit Sub
        End If
        ' The profile's input limits come from slots 2 and 3 of config_input_float.
        in_min = (ECODIN_PROFILE_CONFIG.config_input_float(2))
        in_max = (ECODIN_PROFILE_CONFIG.config_input_float(3))
        Me.Cursor = Cursors.Default
        ' One decimal is always shown; if the profile holds 0 and 1200, the title on a K selection
        ' reads "K Range (0.0 to 1200.0)".
        min_process = Format(ECODIN_PROFILE_CONFIG.config_input_float(2), "###0.0")
        max_process = Format(ECODIN_PROFILE_CONFIG.config_input_float(3), "###0.0")
        title.Text = Preset_or_Sensor & " Range (" & Format(min_process, "###0.0") & " to " & Format(max_process, "###0.0") & ")"
        loading = False
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Ticking asks for confirmation first; this also happens when config_to_editor ticks the box
    ''' from loaded data.
    ''' </summary>
    Private Sub PresetOutputcheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetOutputcheckBox.CheckedChanged
        Dim result As DialogResult
        If PresetOutputcheckBox.Checked = True Then
            result = MessageBox.Show("Using the preset loop current function will mean that any manual trim adjustments will be lost. Would you like to continue?", "Continue?", MessageBoxButtons.YesNo)
            If result = DialogResult.Yes Then
                Panel_Loop_Preset.Visible = True
                PresetOutputcheckBox.Checked = True
                PanelOutputRange.Visible = False
                PresetOutputcheckBox.Checked = True
            ElseIf result = DialogResult.No Then
                ' Unticking raises this handler again through the Else branch, which hides the
                ' preset panel and shows the output range panel.
                PresetOutputcheckBox.Checked = False
                Panel_Loop_Preset.Visible = False
            End If
        Else
            Panel_Loop_Preset.Visible = False
            PanelOutputRange.Visible = True
        End If
    End Sub
    Private Sub PresetSensor_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetSensor.ValueChanged
        ' Unlike the other paired boxes, the warning is shown before the guard, so changes made
        ' while loading also mark the editor as unsynced.
        Warning.Visible = True
        If loading = False Then
            loading = True
            ' For example, 100 °C gives 100 * 1.8 + 32 = 212 °F.
            Presetsensor_F.Value = (Me.PresetSensor.Value * 1.8) + 32
            loading = False
        End If
    End Sub

    Private Sub Presetsensor_F_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Presetsensor_F.ValueChanged
        If loading = False Then
            loading = True
            ' For example, 212 °F gives (212 - 32) * 5 / 9 = 100 °C.
            PresetSensor.Value = ((Me.Presetsensor_F.Value - 32) * 5 / 9)
            loading = False
            Warning.Visible = True
        End If
    End Sub

    Private Sub PresetTemperature_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetTemperature.CheckedChanged
        ' The preset and sensor panels are exclusive: exactly one of them shows.
        If PresetTemperature.Checked = True Then
            PanelPresetSensor.Visible = True
            PanelSensor.Visible = False
        Else
            PanelPresetSensor.Visible = False
            PanelSensor.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Reads one live process block into the display and into Data_1 to Data_8 for the logger; the
    ''' calibrate buttons, ToolStripButtonRead_Click and Timerscan_Tick also call it directly.
    ''' </summary>
    Private Sub ReadLiveData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadLiveData.Click 'Load data from the USB Speed link
        Dim res As FT_ERRORS
        ' Reset before anything else so a failed or interrupted read never leaves an earlier True
        ' for the callers to see.
        liveReadSucceeded = False
        ' Timer1 is stopped during the read and restarted on both exits below.
        Timer1.Enabled = 0
        Me.Cursor = Cursors.WaitCursor

        On Error GoTo jump
        Me.Cursor = Cursors.WaitCursor

        ' dserial is the name Timer1 last set, or "NO_DEVICE" when no unit was found.
        res = Command_READ_ECODIN_PROCESS(dserial, MY_ECODIN_PROCESS_DATA, 1)
        If res = FT_ERRORS.FT_OK Then

            ' PROCESS_DATA slots: 0 ADC counts, 1 millivolts, 2 process °C, 3 percent, 4 output
            ' mA, 5 cold junction °C, 6 trimmed mA.
            Me.ADC_COUNTS.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(0), "######0")
            Me.ElectricalSiganl.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(1), "###0.00") & " mV"
            ' The Data_ strings carry one more decimal than the label for the millivolt value, and
            ' the same precision for the others.
            Data_1 = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(1), "###0.000")

            ' For example, 100 gives "100.0 °C (212.0 °F)".
            Me.ProcessData.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(2), "###0.0") & " °C (" & Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(2) * 1.8 + 32, "###0.0") & " °F)"
            Data_2 = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(2), "###0.0")

            Me.percent_out.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(3), "###0.00") & " %"
            Data_3 = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(3), "###0.00")

            Me.mAOUT.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(4), "###0.000") & " mA"
            Data_4 = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(4), "###0.000")

            Me.TrimmedmA.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(6), "###0.000") & " mA"
            ' Data_5 to Data_8 are blanked, so those logger columns are empty on every row.
            Data_5 = ""

            Me.ColdJunction.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(5), "###0.0") & " °C (" & Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(5) * 1.8 + 32, "###0.0") & " °F)"
            Data_6 = ""

            Data_7 = ""
            Data_8 = ""
            liveReadSucceeded = True
        End If
        ' A non-OK result raises no error, so it ends here with no message and liveReadSucceeded
        ' still False.
        Me.Cursor = Cursors.Default
        Timer1.Enabled = 1
        Me.Cursor = Cursors.Default
        Exit Sub
' Any runtime error during the read lands here; the flag stays False, and only the timer and
' cursor are restored.
jump:
        Timer1.Enabled = 1
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub tag_label_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tag_label.TextChanged
        ' A tag edit is a change not yet on the device.
        Warning.Visible = True
    End Sub

    Private Sub CboButtons_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CboButtons.SelectedIndexChanged
        Warning.Visible = True
    End Sub

    Private Sub cmdCal4mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCal4mA.Click
        ' LowRange takes PROCESS_DATA(2) only after a successful read, and only when the value
        ' lies within LowRange's Minimum and Maximum.
        ReadLiveData_Click(1, Nothing)
        ' The range check stops an out-of-range value from being assigned, which a NumericUpDown
        ' rejects with an exception.
        If liveReadSucceeded AndAlso MY_ECODIN_PROCESS_DATA.PROCESS_DATA(2) >= LowRange.Minimum AndAlso MY_ECODIN_PROCESS_DATA.PROCESS_DATA(2) <= LowRange.Maximum Then
            LowRange.Value = MY_ECODIN_PROCESS_DATA.PROCESS_DATA(2)
        Else
            MessageBox.Show("The live process value could not be read or is outside the allowed range.", "Calibrate")
        End If
    End Sub

    Private Sub cmdCal20mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCal20mA.Click
        ' As with the 4 mA button, the live process temperature becomes the high range after a
        ' successful read, when it lies within HighRange's limits.
        ReadLiveData_Click(1, Nothing)
        ' The same checks guard HighRange, against its own limits.
        If liveReadSucceeded AndAlso MY_ECODIN_PROCESS_DATA.PROCESS_DATA(2) >= HighRange.Minimum AndAlso MY_ECODIN_PROCESS_DATA.PROCESS_DATA(2) <= HighRange.Maximum Then
            HighRange.Value = MY_ECODIN_PROCESS_DATA.PROCESS_DATA(2)
        Else
            MessageBox.Show("The live process value could not be read or is outside the allowed range.", "Calibrate")
        End If
    End Sub

    Private Sub ConnectionWizardButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConnectionWizardButton.Click
        ' Shown without blocking, so this form stays usable while the wizard is open.
        VALNOTRA1605TCConnectionWizard.Show()
    End Sub

    ''' <summary>
    ''' Factory settings: first sensor of the list, no offset or presets, range 0 to 100 on 4 to 20 mA,
    ''' error signal 21.5 mA and fixed signal 12 mA. They are pushed into the editor.
    ''' </summary>
    Public Sub DefaultToEditor()
        ecodin_float(0) = 0
        ecodin_float(1) = 0
        ' Slots 5 and 6 are not among those config_to_editor or editorToconfig use, so the editor
        ' neither shows nor changes them.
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
        ' Pushing the defaults raises the control handlers, so the sensor profile is loaded and
        ' the °F boxes follow.
        config_to_editor()
    End Sub

    ''' <summary>
    ''' Shows ecodin_float, ecodin_int and the tag in the editor, in the slots the XML file names: 0 preset
    ''' sensor, 1 sensor offset, 7/8 low/high range, 9 error signal, 10 fixed signal; ints 1 sensor type,
    ''' 2 sensor preset, 7 signal preset, 8 button.
    ''' </summary>
    Private Sub config_to_editor()
        ' A failed assignment, such as a value outside a control's limits, jumps to L0 and leaves
        ' every later control unchanged.
        On Error GoTo L0
        ' A new index raises cboSensorType_SelectedIndexChanged, which loads that sensor's
        ' profile; the same index raises nothing.
        cboTC.SelectedIndex = ecodin_int(1)
        PresetTemperature.Checked = (ecodin_int(2) = 1)
        ' Setting the °C values also updates their °F partners through the paired handlers when
        ' loading is False.
        PresetSensor.Value = ecodin_float(0)
        SensorOffset.Value = ecodin_float(1)
        LowRange.Value = ecodin_float(7)
        HighRange.Value = ecodin_float(8)
        ErrorOutSignal.Value = ecodin_float(9)
        PresetOutputValue.Value = ecodin_float(10)
        ' Ticking the box from data opens the confirmation dialog in
        ' PresetOutputcheckBox_CheckedChanged.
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
        ecodin_float(0) = PresetSensor.Value
        ecodin_float(1) = SensorOffset.Value
        ecodin_float(7) = LowRange.Value
        ecodin_float(8) = HighRange.Value
        ecodin_float(9) = ErrorOutSignal.Value
        ecodin_float(10) = PresetOutputValue.Value
        ecodin_int(1) = cboTC.SelectedIndex
        ' Checkboxes are stored as 1 or 0, matching the "= 1" tests in config_to_editor.
        ecodin_int(2) = If(PresetTemperature.Checked, 1, 0)
        ecodin_int(7) = If(PresetOutputcheckBox.Checked, 1, 0)
        ' SelectedIndex is stored as is, so -1 when nothing is selected.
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
        ' AndAlso reads the settings block only after the profile block has succeeded; a non-OK
        ' result from either falls through to L1, as does an error.
        If (Command_READ_ECODIN_SENSOR_DATA(dserial, ECODIN_PROFILE_CONFIG, 1, &HE000) = FT_ERRORS.FT_OK) AndAlso (Command_READ_ECODIN_DATA(dserial, 1, &HE240) = FT_ERRORS.FT_OK) Then
            ' The editor is filled only after both blocks arrived, then the live readings are
            ' refreshed; ReadLiveData_Click enables Timer1 itself as well.
            Call config_to_editor()
            Call ReadLiveData_Click(1, Nothing)
            ' The editor now matches the device, so the unsynced warning is cleared.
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
        ' The arrays must hold the editor's values before the commands send them.
        Call editorToconfig()
        ' The profile block is written only after the settings block succeeded; on any failure the
        ' warning is shown again below.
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
        Warning.Visible = True
    End Sub
    ''' <summary>
    ''' Opening, as on the VALNOTRA1400VI: the ground-loop warning unless its "don't show" box was ticked,
    ''' Help and CAL as the settings allow, the device buttons off until Timer1 finds the unit, and the
    ''' factory defaults in the editor.
    ''' </summary>
    Private Sub VALNOTRA1605TC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The ground-loop dialog is modal, so the rest of the setup waits until it is closed.
        If (My.Settings.VALNOTRA1605TCAlert = False) Then
            My.Settings.groundloopwarningproductcode = "VALNOTRA1605TC"
            Dim groundloop As New VALNOTRA1605GroundLoopWarning()
            Call groundloop.ShowDialog()
        End If
        Help.Visible = HELP_ON
        Calibration.Visible = CALIBRATION_ON
        Panelcal.Visible = False
        Me.Text = (VALNOTRA1605TC_MODEL & " " & VALNOTRA1605TC_TITLE)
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
        ' loading is cleared before the defaults go in, so the paired handlers convert them into
        ' the °F boxes.
        loading = False
        DefaultToEditor()
        ' Polling starts last; on a connected unit its first tick may offer a read that replaces
        ' the defaults.
        Timer1.Enabled = True
    End Sub

    Private Sub VALNOTRA1605TC_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Both timers stop before the port closes, so no tick can use it afterwards.
        Timer1.Enabled = False
        Timerscan.Enabled = False
        Close_Port()
    End Sub

    ''' <summary>
    ''' Looks for the unit once a second: the device buttons follow it, and a newly connected unit is
    ''' offered for reading once per connection.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The timer is stopped for the whole tick, so the prompt and the read it may start cannot
        ' be overlapped by another tick; it is restarted at the end.
        Timer1.Enabled = False
        If (USB_FTDI.IsDeviceConnected("VALNOTRA1605TC") = FT_ERRORS.FT_OK) Then
            dserial = "VALNOTRA1605TC"
            ToolStripButtonWrite.Enabled = True
            ToolStripButtonRead.Enabled = True
            ReadLiveData.Enabled = True
            ReadLiveData.Visible = True
            ToolStripButtonScan.Visible = True
            ToolStripButtonScan.Enabled = True
            Panel3.Visible = True
            ToolStripSeparator1.Visible = True
            ToolStripSeparator2.Visible = True
            ' connection is True from the first tick that finds the unit until a tick finds none,
            ' so each new connection brings one prompt.
            If (connection = False) Then
                connection = True
                If MsgBox("New device connected, read device ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "?") = vbNo Then
                    Warning.Visible = True
                    Warning.Text = "SYNC DEVICE"
                Else
                    ' Declining keeps the editor and shows the warning; accepting reads both
                    ' device blocks into the editor.
                    Call ToolStripButtonRead_Click(ToolStripButtonRead, EventArgs.Empty)
                End If
            End If
        Else
            ' This name marks the absent device for the commands that take dserial.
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
            ' The port is closed on every tick while no unit is present.
            Close_Port()
        End If
        Timer1.Enabled = True
    End Sub

    Private Sub ToolStripButton1WorkingLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' Loads from XML with the True flag, unlike ToolStripButtonFileLoad_Click_1, and then
        ' marks the editor unsynced.
        Call get_VALNOTRA1605tc_xml(True, VALNOTRA1605TC_MODEL)
        Call config_to_editor()
        Me.Cursor = Cursors.Default
        Warning.Visible = True
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' One record row a tick while recording: the live readings are read and shown, then logged.
    ''' </summary>
    Private Sub Timerscan_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timerscan.Tick
        ' Each successful read logs one row; Data_9 and Data_10 are passed as they are, since
        ' ReadLiveData_Click does not set them.
        Call ReadLiveData_Click(1, Nothing)
        If liveReadSucceeded Then
            Logger.log(CStr(EventCount), Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, False, VALNOTRA1605TC_MODEL, Supplier_Name)
            ' The count rises only after a logged row, so failed reads leave no gap in the row
            ' numbers.
            EventCount = EventCount + 1
        End If
    End Sub

    ''' <summary>
    ''' Only reveals the monitor panel and record button; recording starts from ButtonScreen.
    ''' </summary>
    Private Sub ToolStripButtonScan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.Click
        PanelMonitor.Visible = True
        ' The halt button stays hidden until recording is started.
        ButtonHalt.Visible = False
        ButtonScreen.Visible = True
        ButtonScreen.BackColor = Color.LightGray
        lblMonitor.Visible = True
        lblMonitor.Text = "RECORD"
        lblMonitor.ForeColor = Color.Black
        ToolStripButtonScan.Image = My.Resources.record8red
    End Sub
End Class
