' Handles the events of a form that edits, saves, loads, reads, writes and records the settings
' and live readings of a USB-attached sensor unit with a current output. The settings live in the
' shared ecodin_float and ecodin_int arrays and a tag string. config_to_editor and editorToconfig
' copy these to and from the controls, while the file and device handlers fill or send them around
' those two calls. Timer1 polls for the unit, switches the device controls and offers a first
' read; every file or device action stops it and turns it back on afterwards. Paired °C and °F
' controls share Globals.loading so that one conversion does not bounce back, and Warning is shown
' whenever the editor may differ from the device.
Imports System.Threading
Imports System.Management
Imports System.IO
Imports System.IO.Ports

Partial Public Class VALNOTRA1605P
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ReadLiveData_Click sets this to False before each read and to True once the read returns
    ''' FT_OK. cmdCal4mA_Click, cmdCal20mA_Click and Timerscan_Tick check it after calling that
    ''' handler, because the handler returns nothing itself.
    ''' </summary>
    Private lastReadOk As Boolean

    ''' <summary>
    ''' Each tick flips readicon and shows the other of the two images. At the 200 ms interval set
    ''' on mouse enter, the Read button changes frame five times a second.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        If readicon = True Then
            ToolStripButtonRead.Image = My.Resources.upload36_blue_no_arrow
        Else
            ToolStripButtonRead.Image = My.Resources.upload36
        End If
        readicon = Not readicon

    End Sub

    Private Sub ToolStripButtonRead_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.MouseEnter
        Timer3.Enabled = True
        Timer3.Interval = 200
    End Sub

    ''' <summary>
    ''' Stopping the timer and putting back the plain image means the button is never left on the
    ''' no-arrow frame. readicon keeps its value, so the next hover may start on either frame.
    ''' </summary>
    Private Sub ToolStripButtonRead_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.MouseLeave
        Timer3.Enabled = False
        ToolStripButtonRead.Image = My.Resources.upload36

    End Sub

    ''' <summary>
    ''' This uses the same blink pattern as Timer3_Tick, driven by recordicon, for the scan button.
    ''' </summary>
    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        If recordicon = True Then
            ToolStripButtonScan.Image = My.Resources.record8red
        Else
            ToolStripButtonScan.Image = My.Resources.record8withoutcircle
        End If
        recordicon = Not recordicon

    End Sub

    Private Sub ToolStripButtonScan_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.MouseEnter
        ToolStripButtonScan.Image = My.Resources.record8red
    End Sub

    ''' <summary>
    ''' Leaving the button resets it to record8, even after ToolStripButtonScan_Click has set the
    ''' red image.
    ''' </summary>
    Private Sub ToolStripButtonScan_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.MouseLeave
        ToolStripButtonScan.Image = My.Resources.record8
    End Sub

    ''' <summary>
    ''' The hover handlers from here on switch a button to its highlighted image or colour on enter
    ''' and back on leave.
    ''' </summary>
    Private Sub ButtonScreen_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonScreen.MouseEnter
        ButtonScreen.Image = My.Resources.player4_green
    End Sub

    Private Sub ButtonScreen_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonScreen.MouseLeave
        ButtonScreen.Image = My.Resources.player4
    End Sub

    Private Sub ToolStripDropDownButton1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDropDownButton1.MouseEnter
        ToolStripDropDownButton1.Image = My.Resources.floppy1_blue
    End Sub
    Private Sub ToolStripDropDownButton1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDropDownButton1.MouseLeave
        ToolStripDropDownButton1.Image = My.Resources.floppy1
    End Sub
    Private Sub ToolStripButton1WorkingSave_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseEnter
        ToolStripButton1WorkingSave.ForeColor = Color.Blue
    End Sub
    Private Sub ToolStripButton1WorkingSave_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseLeave
        ToolStripButton1WorkingSave.ForeColor = Color.Black

    End Sub

    ''' <summary>
    ''' Hovering changes the colour only from black to blue, and the leave handler changes it only
    ''' from blue to black, so hovering leaves any other colour on this button alone.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseEnter
        If ToolStripButton1WorkingLoad.ForeColor = Color.Black Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Blue
        Else

        End If

    End Sub
    Private Sub ToolStripButton1WorkingLoad_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseLeave
        If ToolStripButton1WorkingLoad.ForeColor = Color.Blue Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Black
        Else

        End If

    End Sub

    Private Sub Help_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Help.MouseEnter
        Help.Image = My.Resources.question3blue
    End Sub
    Private Sub Help_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Help.MouseLeave
        Help.Image = My.Resources.question3
    End Sub
    Private Sub READPROCESS_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadLiveData.MouseEnter
        ReadLiveData.Image = My.Resources.teacherreading_red
    End Sub
    Private Sub READPROCESS_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadLiveData.MouseLeave
        ReadLiveData.Image = My.Resources.teacherreading
    End Sub

    ''' <summary>
    ''' Each tick alternates Warning between two images, so the icon changes frame every 200 ms
    ''' while Timer5 runs.
    ''' </summary>
    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        If sync = True Then
            Warning.Image = My.Resources.synchronization5_red
        Else
            Warning.Image = My.Resources.synchronization5_red_90
        End If
        sync = Not sync

    End Sub

    ''' <summary>
    ''' This event fires on both showing and hiding, and either way Timer5 is started at 200 ms;
    ''' nothing in this file stops it.
    ''' </summary>
    Private Sub Warning_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Warning.VisibleChanged
        Timer5.Interval = 200
        Timer5.Enabled = True
    End Sub

    ''' <summary>
    ''' editorToconfig runs before the save so that the arrays written to XML hold what the editor
    ''' shows.
    ''' </summary>
    Private Sub ToolStripButtonFileSave_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.Click
        Me.Cursor = Cursors.WaitCursor
        cboSensorType.Focus()
        editorToconfig()
        Save_VALNOTRA1605P_Xml(False, Customise.VALNOTRA1605P_MODEL)
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Timer1 is stopped because its tick can read the device into the editor in the middle of this
    ''' load. Warning is raised because the editor now holds file values the device may not have.
    ''' ToolStripButton1WorkingLoad_Click does the same steps but passes True as the first argument.
    ''' </summary>
    Private Sub ToolStripButtonFileLoad_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileLoad.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        get_VALNOTRA1605P_xml(False, Customise.VALNOTRA1605P_MODEL)
        config_to_editor()
        Me.Cursor = Cursors.Default
        Warning.Visible = True
        Timer1.Enabled = True

    End Sub

    Private Sub SensorOffset_degF_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SensorOffset_degF.ValueChanged
        ' The loading guard breaks the loop between the paired controls: setting SensorOffset
        ' fires SensorOffset_ValueChanged, which sees loading as True and does nothing.
        If Globals.loading = False Then
            Globals.loading = True
            ' An offset is a temperature difference, so the conversion has no 32 shift and
            ' multiplies by 5/9. Example: 18 °F gives 18 * 5 / 9 = 10 °C.
            SensorOffset.Value = SensorOffset_degF.Value * 5 / 9
            Globals.loading = False
            Warning.Visible = True
        End If
    End Sub

    Private Sub SensorOffset_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SensorOffset.ValueChanged
        If Globals.loading = False Then
            Globals.loading = True
            ' This converts the other way, multiplying by 9/5 with no 32 shift. Example: 5 °C
            ' gives 9 °F.
            SensorOffset_degF.Value = SensorOffset.Value * (9 / 5)
            Globals.loading = False
            Warning.Visible = True
        End If
    End Sub

    Private Sub LowRange_degF_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LowRange_degF.ValueChanged
        If Globals.loading = False Then
            Globals.loading = True
            ' (°F - 32) * 5/9. Example: 212 °F gives 180 * 5 / 9 = 100
            ' °C.
            LowRange.Value = (LowRange_degF.Value - 32.0) * 5 / 9
            Globals.loading = False
            Warning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' This uses the same formula as LowRange_degF. Example: 50 °F gives (50 - 32) * 5 / 9 = 10 °C.
    ''' </summary>
    Private Sub HighRange_degF_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HighRange_degF.ValueChanged
        If Globals.loading = False Then
            Globals.loading = True
            HighRange.Value = (HighRange_degF.Value - 32.0) * 5 / 9
            Globals.loading = False
            Warning.Visible = True
        End If
    End Sub

    Private Sub cboSensorType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSensorType.SelectedIndexChanged
        ' The handler runs on every change of sensor choice, including the change config_to_editor
        ' makes, and marks the editor as unsynced before anything else happens.
        Warning.Visible = True

        Dim lin_definition As String
        Dim sf As New specialfolder ' the definition of the LIN table in the LIN definitions folder
        ' From here on, any runtime error just moves on to the next statement. The cursor is
        ' therefore still restored and loading still cleared if the profile cannot be loaded.
        On Error Resume Next
        lin_definition = Nothing

        ' loading is set to True without being checked and is cleared at the end whatever it held
        ' on entry; while it is True, the paired °C/°F handlers skip their conversions.
        Globals.loading = True
        ' Whenever the Sensor is changed, first update the LIN Table
        Economy_DIN_Comms.ecodin_int(1) = cboSensorType.SelectedIndex

        Me.Cursor = Cursors.WaitCursor

        ' Select the correct LIn file for the Sensor type.

        If cboSensorType.SelectedIndex = 0 Then
            lin_definition = sf.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\PT100_3851_C.xml"
        ElseIf cboSensorType.SelectedIndex = 1 Then
            lin_definition = sf.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Extended_Lin\Resistance_Lin\Platinum_RTD_Sensor\PT100\PT100_391.xml"
        ElseIf cboSensorType.SelectedIndex = 2 Then
            lin_definition = sf.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Extended_Lin\Resistance_Lin\Platinum_RTD_Sensor\PT100\PT100_392.xml"
        ElseIf cboSensorType.SelectedIndex = 3 Then
            lin_definition = sf.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Extended_Lin\Resistance_Lin\Platinum_RTD_Sensor\PT100\PT100_393.xml"
        ElseIf cboSensorType.SelectedIndex = 4 Then
            lin_definition = sf.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\NI100_C.xml"
        ElseIf cboSensorType.SelectedIndex = 5 Then
            lin_definition = sf.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\NI120_C.xml"
        ElseIf cboSensorType.SelectedIndex = 6 Then
            lin_definition = sf.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\CU53_C.xml"
        ElseIf cboSensorType.SelectedIndex = 7 Then
            lin_definition = sf.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\CU100_C.xml"
        Else
            ' Any index outside 1 to 7, including -1 when nothing is selected, gets the same file
            ' as index 0.
            lin_definition = sf.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\PT100_3851_C.xml"
        End If

        ' After this call, the limits of the new profile are read from
        ' Globals.ECODIN_PROFILE_CONFIG, with float elements 2 and 3 as the low and high ends.
        Call Economy_DIN_Comms.get_ecodin_profile_xml(lin_definition)
        in_min = Globals.ECODIN_PROFILE_CONFIG.config_input_float(2)
        in_max = Globals.ECODIN_PROFILE_CONFIG.config_input_float(3)

        Me.Cursor = Cursors.Default

        ' Syncronise the low and high range values for process control and the temperature.
        min_process = Format(Globals.ECODIN_PROFILE_CONFIG.config_input_float(2), "###0.0")
        max_process = Format(Globals.ECODIN_PROFILE_CONFIG.config_input_float(3), "###0.0")
        ' Example: a profile titled T whose elements 2 and 3 are -50 and 150 gives the label "T
        ' Range (-50.0 to 150.0)".
        title.Text = Globals.ECODIN_PROFILE_CONFIG.title & " Range (" & Format(min_process, "###0.0") & " to " & Format(max_process, "###0.0") & ")"
        Globals.loading = False

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub PresetOutputcheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetOutputcheckBox.CheckedChanged
        Dim result As DialogResult

        ' Yes shows the preset panel in place of the output range panel. No unchecks the box,
        ' which re-enters this handler through the Else branch and brings the output range panel
        ' back. Setting Checked to True on Yes changes nothing and raises no second event.
        If PresetOutputcheckBox.Checked = True Then

            result = MessageBox.Show("Using the preset loop current function will mean that any manual trim adjustments will be lost. Would you like to continue?", "Continue?", MessageBoxButtons.YesNo)
            If result = DialogResult.Yes Then
                Panel_Loop_Preset.Visible = True
                PanelOutputRange.Visible = False
                PresetOutputcheckBox.Checked = True
            ElseIf result = DialogResult.No Then
                PresetOutputcheckBox.Checked = False
            End If
        Else
            Panel_Loop_Preset.Visible = False
            PanelOutputRange.Visible = True
        End If
    End Sub

    Private Sub PresetSensor_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetSensor.ValueChanged
        ' Warning is raised before the loading check, so it also shows when code such as
        ' config_to_editor sets the value. Example: 100 °C sets the °F control to 100 * 9/5 + 32 =
        ' 212.
        Warning.Visible = True
        If Globals.loading = False Then
            Globals.loading = True
            Presetsensor_F.Value = (PresetSensor.Value * (9 / 5)) + 32
            Globals.loading = False
        End If
    End Sub

    Private Sub Presetsensor_F_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Presetsensor_F.ValueChanged
        ' Example: 68 °F gives (68 - 32) * 5 / 9 = 20 °C. loading stops PresetSensor_ValueChanged
        ' from converting back, though its Warning line still runs.
        If Globals.loading = False Then
            Globals.loading = True
            PresetSensor.Value = (Presetsensor_F.Value - 32.0) * 5 / 9
            Globals.loading = False
            Warning.Visible = True
        End If
    End Sub

    Private Sub PresetTemperature_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetTemperature.CheckedChanged
        ' Exactly one of the preset sensor panel and the live sensor panel is visible.
        If PresetTemperature.Checked = True Then
            PanelPresetSensor.Visible = True
            PanelSensor.Visible = False
        Else
            PanelPresetSensor.Visible = False
            PanelSensor.Visible = True
        End If

    End Sub

    Private Sub ReadLiveData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadLiveData.Click
        ' Timer1 is stopped so the device poll cannot run during the read. Both exit paths turn it
        ' back on, so a caller that stopped Timer1 has it running again before the caller itself
        ' finishes.
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        Dim Result As Globals.FT_ERRORS
        ' A runtime error jumps to read_failed, which restores the timer and the cursor and leaves
        ' the displayed readings as they were.
        On Error GoTo read_failed
        Me.Cursor = Cursors.WaitCursor

        lastReadOk = False
        Result = Economy_DIN_Comms.Command_READ_ECODIN_PROCESS(Globals.dserial, Economy_DIN_Comms.MY_ECODIN_PROCESS_DATA, 1)
        ' On any result other than FT_OK, the labels and Data_ fields keep their old values and
        ' lastReadOk stays False.
        If Result = Globals.FT_ERRORS.FT_OK Then
            lastReadOk = True
            ' The PROCESS_DATA elements used are 0 ADC counts, 1 resistance in ohms, 2 temperature
            ' in °C, 3 output percent, 4 output mA and 6 trimmed mA. Data_1 to Data_4 keep text
            ' copies for the log written by Timerscan_Tick.
            ADC_COUNTS.Text = Format(Economy_DIN_Comms.MY_ECODIN_PROCESS_DATA.PROCESS_DATA(0), "######0")
            ElectricalSiganl.Text = Format(Economy_DIN_Comms.MY_ECODIN_PROCESS_DATA.PROCESS_DATA(1), "###0.00") & " Ohms"
            Data_1 = Format(Economy_DIN_Comms.MY_ECODIN_PROCESS_DATA.PROCESS_DATA(1), "###0.000")

            ' °F is computed as °C * 1.8 + 32. Example: a reading of 25 shows as "25.0 °C (77.0
            ' °F)".
            ProcessData.Text = Format(Economy_DIN_Comms.MY_ECODIN_PROCESS_DATA.PROCESS_DATA(2), "###0.0") & " °C (" & Format(Economy_DIN_Comms.MY_ECODIN_PROCESS_DATA.PROCESS_DATA(2) * 1.8 + 32, "###0.0") & " °F)"
            Data_2 = Format(Economy_DIN_Comms.MY_ECODIN_PROCESS_DATA.PROCESS_DATA(2), "###0.0")

            percent_out.Text = Format(Economy_DIN_Comms.MY_ECODIN_PROCESS_DATA.PROCESS_DATA(3), "###0.00") & " %"
            Data_3 = Format(Economy_DIN_Comms.MY_ECODIN_PROCESS_DATA.PROCESS_DATA(3), "###0.00")

            mAOUT.Text = Format(Economy_DIN_Comms.MY_ECODIN_PROCESS_DATA.PROCESS_DATA(4), "###0.000") & " mA"
            Data_4 = Format(Economy_DIN_Comms.MY_ECODIN_PROCESS_DATA.PROCESS_DATA(4), "###0.000")

            TrimmedmA.Text = Format(Economy_DIN_Comms.MY_ECODIN_PROCESS_DATA.PROCESS_DATA(6), "###0.000") & " mA"
            ' Data_5 to Data_8 are emptied so those log columns stay blank; this handler does not
            ' touch Data_9 or Data_10.
            Data_5 = ""
            Data_6 = ""
            Data_7 = ""
            Data_8 = ""

        End If
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
read_failed:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub tag_label_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tag_label.TextChanged
        ' Any tag edit, including the one config_to_editor makes, marks the editor as differing
        ' from the device; CboButtons below does the same.
        Warning.Visible = True
    End Sub

    Private Sub CboButtons_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CboButtons.SelectedIndexChanged
        Warning.Visible = True
    End Sub

    Private Sub cmdCal4mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCal4mA.Click
        ' The sender and e arguments are ignored by ReadLiveData_Click. The range then takes
        ' element 2 (°C) only if the read succeeded.
        ReadLiveData_Click(1, Nothing)
        If lastReadOk Then
            LowRange.Value = Economy_DIN_Comms.MY_ECODIN_PROCESS_DATA.PROCESS_DATA(2)
        Else
            MessageBox.Show("The device could not be read, so the range was not changed.")
        End If
    End Sub

    Private Sub cmdCal20mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCal20mA.Click
        ' The steps match cmdCal4mA_Click, except that the live °C reading becomes HighRange
        ' instead of LowRange.
        ReadLiveData_Click(1, Nothing)
        If lastReadOk Then
            HighRange.Value = Economy_DIN_Comms.MY_ECODIN_PROCESS_DATA.PROCESS_DATA(2)
        Else
            MessageBox.Show("The device could not be read, so the range was not changed.")
        End If
    End Sub

    Private Sub ConnectionWizardButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConnectionWizardButton.Click
        My.Forms.VALNOTRA1605PConnectionWizard.Show()
    End Sub

    ''' <summary>
    ''' Factory settings: first sensor of the list, no offset or presets, range 0 to 100 on 4 to 20 mA,
    ''' error signal 21.5 mA and fixed signal 12 mA. They are pushed into the editor.
    ''' </summary>
    Public Sub DefaultToEditor()
        ' Only float slots 0, 1 and 5 to 10 and int slots 1, 2, 7 and 8 are reset; other slots
        ' keep what they held. config_to_editor never shows slots 5 and 6 and editorToconfig never
        ' overwrites them, so 4 and 20 stay in the array untouched by the editor.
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
        config_to_editor()
    End Sub

    ''' <summary>
    ''' Shows ecodin_float, ecodin_int and the tag in the editor, in the slots the XML file names: 0 preset
    ''' sensor, 1 sensor offset, 7/8 low/high range, 9 error signal, 10 fixed signal; ints 1 sensor type,
    ''' 2 sensor preset, 7 signal preset, 8 button.
    ''' </summary>
    Private Sub config_to_editor()
        ' The first assignment that fails jumps to L0, so the controls after it keep their
        ' previous values. Several of these assignments fire the change handlers above, which
        ' reload the sensor profile or raise Warning. ToolStripButtonRead_Click therefore hides
        ' Warning only after this call.
        On Error GoTo L0
        cboSensorType.SelectedIndex = ecodin_int(1)
        ' Flag slots count as checked only when they hold 1; any other value reads as unchecked.
        PresetTemperature.Checked = (ecodin_int(2) = 1)
        PresetSensor.Value = ecodin_float(0)
        SensorOffset.Value = ecodin_float(1)
        LowRange.Value = ecodin_float(7)
        HighRange.Value = ecodin_float(8)
        ErrorOutSignal.Value = ecodin_float(9)
        PresetOutputValue.Value = ecodin_float(10)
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
        ' The checkboxes are stored as 1 or 0, the inverse of config_to_editor, and a combo box
        ' with no selection stores -1.
        ecodin_float(0) = PresetSensor.Value
        ecodin_float(1) = SensorOffset.Value
        ecodin_float(7) = LowRange.Value
        ecodin_float(8) = HighRange.Value
        ecodin_float(9) = ErrorOutSignal.Value
        ecodin_float(10) = PresetOutputValue.Value
        ecodin_int(1) = cboSensorType.SelectedIndex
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
        ' Because of AndAlso, the settings block is read only if the profile read succeeded.
        ' Either failure falls through to L1, as does a runtime error, and only full success exits
        ' before it.
        If (Command_READ_ECODIN_SENSOR_DATA(dserial, ECODIN_PROFILE_CONFIG, 1, &HE000) = FT_ERRORS.FT_OK) AndAlso (Command_READ_ECODIN_DATA(dserial, 1, &HE240) = FT_ERRORS.FT_OK) Then
            Call config_to_editor()
            ' The live readings are also refreshed. Warning is hidden because the editor now
            ' matches the device.
            Call ReadLiveData_Click(1, Nothing)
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
        ' The settings block goes first, and the profile block is sent only if that succeeded. On
        ' any failure Warning stays visible, since the device may then hold only part of the
        ' editor.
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
    Private Sub VALNOTRA1605P_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The ground-loop dialog is modal, so the rest of the setup waits until it closes. The
        ' product code is stored in the settings before the dialog opens.
        If (My.Settings.VALNOTRA1605PAlert = False) Then
            My.Settings.groundloopwarningproductcode = "VALNOTRA1605P"
            Dim groundloop As New VALNOTRA1605GroundLoopWarning()
            Call groundloop.ShowDialog()
        End If
        Help.Visible = HELP_ON
        Calibration.Visible = CALIBRATION_ON
        Panelcal.Visible = False
        Me.Text = (VALNOTRA1605P_MODEL & " " & VALNOTRA1605P_TITLE)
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
        ' The defaults go into the editor before Timer1 starts, so the first device check, and any
        ' read it offers, starts from them.
        DefaultToEditor()
        Timer1.Enabled = True
    End Sub

    Private Sub VALNOTRA1605P_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Both timers are stopped before the port closes, so no tick reaches the device after it
        ' is closed.
        Timer1.Enabled = False
        Timerscan.Enabled = False
        Close_Port()
    End Sub

    ''' <summary>
    ''' Looks for the unit once a second: the device buttons follow it, and a newly connected unit is
    ''' offered for reading once per connection.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Timer1 stays off for the whole tick because the MsgBox and the device read run a message
        ' loop in which Windows Forms timers keep ticking. Without this, a tick could start again
        ' while the prompt is still open.
        Timer1.Enabled = False
        If (USB_FTDI.IsDeviceConnected("VALNOTRA1605P") = FT_ERRORS.FT_OK) Then
            dserial = "VALNOTRA1605P"
            ToolStripButtonWrite.Enabled = True
            ToolStripButtonRead.Enabled = True
            ReadLiveData.Enabled = True
            ReadLiveData.Visible = True
            ToolStripButtonScan.Visible = True
            ToolStripButtonScan.Enabled = True
            Panel3.Visible = True
            ToolStripSeparator1.Visible = True
            ToolStripSeparator2.Visible = True
            ' connection limits the prompt to once per attach: it is set on the first tick that
            ' finds the device and cleared only when a tick finds none.
            If (connection = False) Then
                connection = True
                ' Declining marks the editor as unsynced with "SYNC DEVICE". Accepting runs the
                ' full read, which turns Timer1 back on itself before this tick ends.
                If MsgBox("New device connected, read device ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "?") = vbNo Then
                    Warning.Visible = True
                    Warning.Text = "SYNC DEVICE"
                Else
                    Call ToolStripButtonRead_Click(ToolStripButtonRead, EventArgs.Empty)
                End If
            End If
        Else
            ' While no device is found, the device controls stay hidden, the warning reads "NO
            ' CONFIGURATOR" and Close_Port runs on every tick until the unit returns.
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
        Call get_VALNOTRA1605P_xml(True, VALNOTRA1605P_MODEL)
        Call config_to_editor()
        Me.Cursor = Cursors.Default
        Warning.Visible = True
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' One record row a tick while recording: the live readings are read and shown, then logged.
    ''' </summary>
    Private Sub Timerscan_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timerscan.Tick
        Call ReadLiveData_Click(1, Nothing)
        ' A row is logged only after a good read, and EventCount advances only with a logged row,
        ' so row numbers stay consecutive across failed reads. Data_9 and Data_10 are passed
        ' exactly as they stand.
        If lastReadOk Then
            Logger.log(CStr(EventCount), Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, False, VALNOTRA1605P_MODEL, Supplier_Name)
            EventCount = EventCount + 1
        End If
    End Sub

    ''' <summary>
    ''' Only reveals the monitor panel and record button; recording starts from ButtonScreen.
    ''' </summary>
    Private Sub ToolStripButtonScan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.Click
        ' ButtonHalt is hidden and ButtonScreen is shown, so the monitor opens with only the
        ' button that starts recording.
        PanelMonitor.Visible = True
        ButtonHalt.Visible = False
        ButtonScreen.Visible = True
        ButtonScreen.BackColor = Color.LightGray
        lblMonitor.Visible = True
        lblMonitor.Text = "RECORD"
        lblMonitor.ForeColor = Color.Black
        ToolStripButtonScan.Image = My.Resources.record8red
    End Sub
End Class
