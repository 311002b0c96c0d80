' Lets the user choose a temperature sensor for the device and loads the editor controls from the
' device configuration. The sensor buttons and the RTD and thermocouple combo boxes each build a
' path to an XML table under the common application data folder and the supplier's folder, load it
' with get_DM600_input_xml, and then reset shared DM600_config arrays to fixed defaults. The input
' range is always read from config_input_float(2) and (3), so that load must come first. The
' shared loading flag keeps handlers from reacting to values set from code, and it stops the
' paired °C and °F controls from updating each other in a loop. write_DM650TM_config_to_editor
' copies the stored configuration into the form's controls and redraws the grid.
Partial Public Class DM650TM
    Inherits System.Windows.Forms.Form

    Private Sub cmdRTD_Click(sender As System.Object, e As System.EventArgs) Handles butSensorRTD.Click

        Dim filename As String
        Dim folder As New specialfolder
        filename = folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Master_Lin\PT100_3851_C.xml"

        ' Clearing the flag before the load matters because the check below only passes if
        ' get_DM600_input_xml leaves loading False; if the flag were still True from an earlier
        ' handler, the defaults would never be written.
        loading = False ' IMPORTANT!!!!!
        get_DM600_input_xml(filename)
        ' Shows the RTD type list so a different table can be picked; the combo handler hides it
        ' again after a pick.
        cboRTDSelection.Visible = True
        Cursor = Cursors.Default
        If loading <> True Then

            ' Runs only when the load left loading False, and resets every slot of floats and int.
            ' Offset and display setpoint come from the current controls, and the range comes from
            ' the table just loaded.
            Mode = "RTD"
            input_units = "°C"
            ' RTD writes 0 into config_input_byte(3), while the thermocouple handler writes 2.
            DM600_config.config_input_byte(3) = 0
            cboTCSelection.Visible = False
            DM600_config.config_input_byte(0) = 1
            in_min = DM600_config.config_input_float(2)
            in_max = DM600_config.config_input_float(3)
            DM600_config.floats(0) = updSensorOffset.Value
            DM600_config.floats(1) = updDisplaySetpointC.Value
            DM600_config.floats(2) = 0
            DM600_config.floats(3) = 100
            DM600_config.floats(4) = 0
            DM600_config.floats(5) = 0
            DM600_config.floats(6) = 0
            DM600_config.floats(7) = 0
            DM600_config.int(0) = 4
            DM600_config.int(1) = 3
            DM600_config.int(2) = 0
            DM600_config.int(3) = 4
            DM600_config.int(4) = 0
            DM600_config.int(5) = 0
            DM600_config.int(6) = 0
            DM600_config.int(7) = 0
            ToolStripWarning.Visible = True
        End If
        ' Runs outside the If, so the ranges are rescaled even when the loaded-state check fails.
        scale_ranges()

    End Sub

    Private Sub cmdTC_Click(sender As System.Object, e As System.EventArgs) Handles butSensorTC.Click

        Dim filename As String
        Dim folder As New specialfolder
        filename = folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_K_C.xml"
        ' Same reason as in the RTD button: the check after the load needs loading False on entry.
        loading = False ' IMPORTANT!!!!!
        get_DM600_input_xml(filename)

        cboRTDSelection.Visible = False
        cboTCSelection.Visible = True

        ' The defaults match the RTD button except int(0), which is 3 here instead of 4.
        If loading <> True Then
            input_units = "°C"
            in_min = DM600_config.config_input_float(2)
            in_max = DM600_config.config_input_float(3)
            DM600_config.floats(0) = updSensorOffset.Value
            DM600_config.floats(1) = updDisplaySetpointC.Value
            DM600_config.floats(2) = 0
            DM600_config.floats(3) = 100
            DM600_config.floats(4) = 0
            DM600_config.floats(5) = 0
            DM600_config.floats(6) = 0
            DM600_config.floats(7) = 0
            DM600_config.int(0) = 3
            DM600_config.int(1) = 3
            DM600_config.int(2) = 0
            DM600_config.int(3) = 4
            DM600_config.int(4) = 0
            DM600_config.int(5) = 0
            DM600_config.int(6) = 0
            DM600_config.int(7) = 0

            ' In this handler scale_ranges runs inside the If, after the range is read and before
            ' Mode and the config bytes are set.
            scale_ranges()
            Mode = "TC"
            DM600_config.config_input_byte(3) = 2
            DM600_config.config_input_byte(0) = 1
            ToolStripWarning.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Picks an RTD table by list position. Indexes 0 to 4 map to the five files, and any other
    ''' index, including -1 for no selection, falls back to the first file.
    ''' </summary>
    Private Sub cboRTD_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboRTDSelection.SelectedIndexChanged

        ' Skips changes made from code while loading is True, such as a SelectedIndex set during a
        ' configuration load.
        If loading <> True Then
            Dim filename As String
            Dim folder As New specialfolder
            ' With Resume Next, any error in the rest of the handler is skipped and the next
            ' statement runs, so a failed load still goes on to write the defaults below.
            On Error Resume Next
            filename = Nothing
            ' Held True while the file name is chosen so that nested control events are ignored,
            ' then cleared before the load.
            loading = True
            Cursor = Cursors.WaitCursor

            If cboRTDSelection.SelectedIndex = 0 Then
                filename = folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Master_Lin\PT100_3851_C.xml"

            ElseIf cboRTDSelection.SelectedIndex = 1 Then
                filename = folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Master_Lin\NI100_C.xml"

            ElseIf cboRTDSelection.SelectedIndex = 2 Then
                filename = folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Master_Lin\NI120_C.xml"

            ElseIf cboRTDSelection.SelectedIndex = 3 Then
                filename = folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Master_Lin\CU53_C.xml"

            ElseIf cboRTDSelection.SelectedIndex = 4 Then
                filename = folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Master_Lin\CU100_C.xml"

            Else
                filename = folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Master_Lin\PT100_3851_C.xml"
            End If
            ' Cleared before the load; unlike the button handlers, the result is not checked
            ' afterwards.
            loading = False
            get_DM600_input_xml(filename)
            Mode = "RTD"
            in_min = DM600_config.config_input_float(2)
            in_max = DM600_config.config_input_float(3)
            DM600_config.floats(0) = updSensorOffset.Value
            DM600_config.floats(1) = updDisplaySetpointC.Value
            DM600_config.floats(2) = 0
            DM600_config.floats(3) = 100
            DM600_config.floats(4) = 0
            DM600_config.floats(5) = 0
            DM600_config.floats(6) = 0
            DM600_config.floats(7) = 0
            DM600_config.int(0) = 4
            DM600_config.int(1) = 3
            DM600_config.int(2) = 0
            DM600_config.int(3) = 4
            DM600_config.int(4) = 0
            DM600_config.int(5) = 0
            DM600_config.int(6) = 0
            DM600_config.int(7) = 0


            ' Eight thresholds. Slot 0 and slot 7 take the ends of the loaded input range, and the
            ' middle slots get fixed values. For a 0 to 100 range the list is 0, 0, 10, 18, 22,
            ' 30, 100, 100.
            DM600_config.display_message_float(0) = DM600_config.config_input_float(2)
            DM600_config.display_message_float(1) = 0
            DM600_config.display_message_float(2) = 10
            DM600_config.display_message_float(3) = 18
            DM600_config.display_message_float(4) = 22
            DM600_config.display_message_float(5) = 30
            DM600_config.display_message_float(6) = 100
            DM600_config.display_message_float(7) = DM600_config.config_input_float(3)

            ' Seven default messages, each padded with trailing spaces to the same length, and
            ' eight alert flags all cleared.
            DM600_config.display_message(0) = "Custom Message 1               "
            DM600_config.display_message(1) = "Custom Message 2               "
            DM600_config.display_message(2) = "Custom Message 3               "
            DM600_config.display_message(3) = "Custom Message 4               "
            DM600_config.display_message(4) = "Custom Message 5               "
            DM600_config.display_message(5) = "Custom Message 6               "
            DM600_config.display_message(6) = "Custom Message 7               "
            DM600_config.display_alert(0) = False
            DM600_config.display_alert(1) = False
            DM600_config.display_alert(2) = False
            DM600_config.display_alert(3) = False
            DM600_config.display_alert(4) = False
            DM600_config.display_alert(5) = False
            DM600_config.display_alert(6) = False
            DM600_config.display_alert(7) = False

            Cursor = Cursors.Default
            ' Hides the list again after a choice, so it only reappears when the RTD button is
            ' clicked.
            cboRTDSelection.Visible = False
            scale_ranges()
            Cursor = Cursors.Default
            cboRTDSelection.Visible = False
            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Picks a thermocouple table by list position. Indexes 0 to 12 map to fixed files, 13 opens a
    ''' file dialog, and anything else, including -1, falls back to Type_K_C.xml.
    ''' </summary>
    Private Sub cboTC_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboTCSelection.SelectedIndexChanged


        If loading <> True Then
            Dim filename As String
            Dim folder As New specialfolder
            ' As in the RTD handler, errors after this point are skipped statement by statement.
            On Error Resume Next
            filename = Nothing

            loading = True
            Cursor = Cursors.WaitCursor

            If cboTCSelection.SelectedIndex = 0 Then
                filename = folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_K_C.xml"

            ElseIf cboTCSelection.SelectedIndex = 1 Then
                filename = folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_J_C.xml"

            ElseIf cboTCSelection.SelectedIndex = 2 Then
                filename = folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_N_C.xml"

            ElseIf cboTCSelection.SelectedIndex = 3 Then
                filename = folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_E_C.xml"

            ElseIf cboTCSelection.SelectedIndex = 4 Then
                filename = folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_T_C.xml"

            ElseIf cboTCSelection.SelectedIndex = 5 Then
                filename = folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_R_C.xml"

            ElseIf cboTCSelection.SelectedIndex = 6 Then
                filename = folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_S_C.xml"

            ElseIf cboTCSelection.SelectedIndex = 7 Then
                filename = folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_L_C.xml"

            ElseIf cboTCSelection.SelectedIndex = 8 Then
                filename = folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_U_C.xml"

            ElseIf cboTCSelection.SelectedIndex = 9 Then
                filename = folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_B_C.xml"

            ElseIf cboTCSelection.SelectedIndex = 10 Then
                filename = folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_C_C.xml"

            ElseIf cboTCSelection.SelectedIndex = 11 Then
                filename = folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_D_C.xml"

            ElseIf cboTCSelection.SelectedIndex = 12 Then
                filename = folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_G_C.xml"

            ElseIf cboTCSelection.SelectedIndex = 13 Then

                ' The dialog belongs to the Welcome form and is only configured here. It opens in
                ' the Extended_Lin\Thermocouple_Lin folder and proposes Type_K_C.xml.
                My.Forms.Welcome.LoadFileDialog.Title = "Open Existing File"
                My.Forms.Welcome.LoadFileDialog.InitialDirectory = folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Extended_Lin\Thermocouple_Lin"
                My.Forms.Welcome.LoadFileDialog.FileName = "Type_K_C.xml"
                My.Forms.Welcome.LoadFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
                ' FilterIndex is 1-based, so 2 selects the second of the two filter entries.
                My.Forms.Welcome.LoadFileDialog.FilterIndex = 2
                My.Forms.Welcome.LoadFileDialog.RestoreDirectory = True

                If My.Forms.Welcome.LoadFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    filename = My.Forms.Welcome.LoadFileDialog.FileName
                Else
                    ' On cancel the handler restores the cursor and clears loading before leaving.
                    ' Otherwise the flag would stay True and every later combo change and offset
                    ' edit would be ignored.
                    MessageBox.Show(" Error loading ")
                    Cursor = Cursors.Default
                    loading = False
                    Exit Sub
                End If

            Else
                filename = folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_K_C.xml"
            End If
            ' From here the defaults match the RTD combo handler, except int(0) = 3 and Mode "TC".
            loading = False
            get_DM600_input_xml(filename)
            Mode = "TC"


            in_min = DM600_config.config_input_float(2)
            in_max = DM600_config.config_input_float(3)
            DM600_config.floats(0) = updSensorOffset.Value
            DM600_config.floats(1) = updDisplaySetpointC.Value
            DM600_config.floats(2) = 0
            DM600_config.floats(3) = 100
            DM600_config.floats(4) = 0
            DM600_config.floats(5) = 0
            DM600_config.floats(6) = 0
            DM600_config.floats(7) = 0
            DM600_config.int(0) = 3
            DM600_config.int(1) = 3
            DM600_config.int(2) = 0
            DM600_config.int(3) = 4
            DM600_config.int(4) = 0
            DM600_config.int(5) = 0
            DM600_config.int(6) = 0
            DM600_config.int(7) = 0


            ' Same threshold layout as the RTD handler: the range ends go in slots 0 and 7, with
            ' fixed values in between.
            DM600_config.display_message_float(0) = DM600_config.config_input_float(2)
            DM600_config.display_message_float(1) = 0
            DM600_config.display_message_float(2) = 10
            DM600_config.display_message_float(3) = 18
            DM600_config.display_message_float(4) = 22
            DM600_config.display_message_float(5) = 30
            DM600_config.display_message_float(6) = 100
            DM600_config.display_message_float(7) = DM600_config.config_input_float(3)

            DM600_config.display_message(0) = "Custom Message 1               "
            DM600_config.display_message(1) = "Custom Message 2               "
            DM600_config.display_message(2) = "Custom Message 3               "
            DM600_config.display_message(3) = "Custom Message 4               "
            DM600_config.display_message(4) = "Custom Message 5               "
            DM600_config.display_message(5) = "Custom Message 6               "
            DM600_config.display_message(6) = "Custom Message 7               "
            DM600_config.display_alert(0) = False
            DM600_config.display_alert(1) = False
            DM600_config.display_alert(2) = False
            DM600_config.display_alert(3) = False
            DM600_config.display_alert(4) = False
            DM600_config.display_alert(5) = False
            DM600_config.display_alert(6) = False
            DM600_config.display_alert(7) = False

            Cursor = Cursors.Default
            ' Hides the RTD list as well, so neither sensor list stays open after a thermocouple
            ' pick.
            cboRTDSelection.Visible = False
            scale_ranges()
            Cursor = Cursors.Default
            cboTCSelection.Visible = False
            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Keeps the °F offset control in step with the °C one. The offset is a temperature difference,
    ''' so it scales by 1.8 with no +32: 2 °C becomes 3.6 °F.
    ''' </summary>
    Private Sub SensorOffset_ValueChanged(sender As System.Object, e As System.EventArgs) Handles updSensorOffset.ValueChanged

        If loading <> True Then
            ' Setting loading around the update makes the °F handler skip, so the two controls
            ' don't update each other back and forth.
            loading = True
            ' Assigning a value outside the control's Minimum to Maximum range throws, and this
            ' handler has no error trap.
            updSensorOffsetDegF.Value = updSensorOffset.Value * 1.8
            loading = False
            ' The stored offset is always the °C value, whichever control was edited.
            DM600_config.floats(0) = updSensorOffset.Value
            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' The reverse conversion uses 0.55555 instead of 5/9, so 9 °F gives 4.99995 °C, not exactly 5.
    ''' </summary>
    Private Sub SensorOffset_degF_ValueChanged(sender As System.Object, e As System.EventArgs) Handles updSensorOffsetDegF.ValueChanged

        If loading <> True Then
            loading = True
            updSensorOffset.Value = updSensorOffsetDegF.Value * 0.55555
            loading = False
            DM600_config.floats(0) = updSensorOffset.Value
            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Returns False after filling the controls. It returns True when loading was already set, in
    ''' which case nothing is filled, and also when an error sends control to L0.
    ''' </summary>
    Private Function write_DM650TM_config_to_editor() As Boolean
        ' Any runtime error below jumps to L0, which shows a message, closes the USB port and
        ' returns True.
        On Error GoTo L0

        If loading <> True Then

            ' Held True while controls are filled so their change handlers don't write back into
            ' DM600_config.
            loading = True

            ' int(2) chooses the display unit: 0 selects °C, and any other value selects °F.
            If DM600_config.int(2) = 0 Then
                rbDisplayUnitC.Checked = True
                DisplayDiffrentSetpoints()
            Else
                rbDisplayUnitF.Checked = True
                DisplayDiffrentSetpoints()
            End If
            ChangeAdMessageRangeUnit()
            ToolStripWarning.Visible = True

            lblSensorTitle.Text = DM600_config.title
            updSensorOffset.Value = DM600_config.floats(0)
            ' Recomputes the °F offset itself because the °F handler is suppressed while loading
            ' is True.
            updSensorOffsetDegF.Value = updSensorOffset.Value * 1.8
            updDisplaySetpointC.Value = DM600_config.floats(1)

            in_min = DM600_config.config_input_float(2)
            in_max = DM600_config.config_input_float(3)

            'use in_min_C to caculate F 

            Dim val_low, val_high As Decimal
            ' Converts the input range ends to °F for display: -50 °C gives -58.0 and 400 °C gives
            ' 752.0 with the "###0.0" format.
            val_low = (in_min * 1.8) + 32
            val_high = (in_max * 1.8) + 32

            txtSignalRangeLow.Text = Format(in_min, "###0.0")
            txtSignalRangeHigh.Text = Format(in_max, "###0.0")
            txtSignalRangeLow_F.Text = Format(val_low, "###0.0")
            txtSignalRangeHigh_F.Text = Format(val_high, "###0.0")

            InputRangedValuesFromSensor()

            If DM600_config.int(4) = 0 Then
                chkAdvancedMode.Checked = False
            Else
                chkAdvancedMode.Checked = True
            End If

            CheckForAdvanced()

            ' When int(10) is 1, the preset panel replaces the sensor panel and the preset value
            ' comes from floats(15). Otherwise the sensor panel is shown and floats(15) is not
            ' read.
            If DM600_config.int(10) = 1 Then
                chkPresetInput.Checked = True
                SensorPanel.Visible = False
                PanelPreset.Visible = True
                updPresetSensorC.Value = DM600_config.floats(15)
            Else
                chkPresetInput.Checked = False
                SensorPanel.Visible = True
                PanelPreset.Visible = False
            End If
            'RELAY A
            txtRelayTitle.Text = DM600_config.relay_A_title
            ' Relay A uses floats(4) to (7): setpoint, dead band, low band and high band. Absolute
            ' values convert with ×1.8 + 32, so 25 °C shows as 77 °F.
            SetPoint_A.Value = DM600_config.floats(4)
            SetPoint_A_F.Value = (SetPoint_A.Value * 1.8) + 32
            HighBand_A.Value = DM600_config.floats(7)
            HighBand_A_F.Value = (HighBand_A.Value * 1.8) + 32
            LowBand_A.Value = DM600_config.floats(6)
            LowBand_A_F.Value = (LowBand_A.Value * 1.8) + 32
            DeadBand_A.Value = DM600_config.floats(5)
            ' The dead band gets ×1.8 only, with no +32, so it is treated as a difference: 2 °C
            ' becomes 3.6.
            DeadBand_A_F.Value = DeadBand_A.Value * 1.8
            cboRelayFunctionSelection.SelectedIndex = DM600_config.int(7)
            ' Element 0 of relay_message_on_A selects the on message and element 1 the off
            ' message. An index outside the list raises an error and jumps to L0.
            ComboBoxrelaymessage_on_A.SelectedIndex = CInt(DM600_config.relay_message_on_A(0))
            ComboBoxrelaymessage_off_A.SelectedIndex = CInt(DM600_config.relay_message_on_A(1))
            txtRelayTitle.Text = DM600_config.relay_A_title

            If DM600_config.int(9) = 1 Then
                AlertMessageCheckBox.Checked = True
            Else
                AlertMessageCheckBox.Checked = False
            End If

            If DM600_config.int(14) = 1 Then
                chkBatteryAlert.Checked = True
            Else
                chkBatteryAlert.Checked = False
            End If

            If DM600_config.int(15) = 1 Then
                chkRelayAlert.Checked = True
            Else
                chkRelayAlert.Checked = False
            End If

            ' Only 0 and 1 are handled; any other int(8) value leaves both radio buttons as they
            ' were.
            If DM600_config.int(8) = 0 Then
                rbSensorLow.Checked = True
                rbSensorHigh.Checked = False

            ElseIf DM600_config.int(8) = 1 Then
                rbSensorLow.Checked = False
                rbSensorHigh.Checked = True
            End If

            ' 0 selects Resolution_1, and every other value selects Resolution_2.
            If DM600_config.int(6) = 0 Then
                Resolution_1.Checked = True

            Else
                Resolution_2.Checked = True

            End If

            loading = False
        Else
            ' The editor was already being loaded, so it returns True without touching the
            ' controls. The flag is cleared on the way out.
            write_DM650TM_config_to_editor = True
            loading = False
            Exit Function

        End If

        loading = False
        ' The graph axis extends 10 units past the input range at each end: a 0 to 100 range draws
        ' from -10 to 110.
        display_max = DM600_config.config_input_float(3) + 10
        display_min = DM600_config.config_input_float(2) - 10
        Draw_X_Y_Grid1()
        Return False

L0:     MessageBox.Show("Error  Reading Configuration")
        ' The port is closed after a read error, so the device must be reconnected before the next
        ' exchange.
        USB_FTDI.Close_Port()
        write_DM650TM_config_to_editor = True
        loading = False
    End Function

End Class
