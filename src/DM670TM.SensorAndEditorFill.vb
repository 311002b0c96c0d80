' Turns sensor choices and a stored configuration record, DM600_config, into device settings and
' editor controls. Picking an RTD or thermocouple type builds a linearisation file path under the
' common application data folder and reads it with get_DM600_input_xml. The input range is then
' read back from config_input_float(2) and (3), fixed defaults are written over the rest of the
' record, and scale_ranges runs. The offset handlers keep a Celsius control and a Fahrenheit
' control in step and store the Celsius value in floats(0), while write_DM600_config_to_editor
' copies the record into the controls. All of these share the loading flag: a handler that sets it
' before changing a control makes that control's own change handler return at once, so changes are
' not echoed back into the record.
Partial Public Class DM670TM
    Inherits System.Windows.Forms.Form

#Region "Radio Button Setup Buttons"


    ' ------------------------------------------
    ' Primary functions for DM670TM
    ' ------------------------------------------


    'This function is a option in advanced mode to read some values realted to the input range that are used by 
    ' other fucntions for displaying and drawing.
    Private Sub cboRTD_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboRTD.SelectedIndexChanged


        'Just return if this is flagged as a Load() action
        If loading = True Then Exit Sub


        Dim fd As New specialfolder
        Dim filename1 As String
        ' With Resume Next, a runtime error anywhere below, such as a failed file read, is skipped
        ' and the next statement runs, so the defaults further down are still written.
        On Error Resume Next

        filename1 = Nothing
        ' The flag is raised only while the path is chosen and is cleared again before the file is
        ' read, so later control changes in this handler are not suppressed.
        loading = True
        Me.Cursor = Cursors.WaitCursor
        ' Indexes 0 to 4 each pick one file in Master_Lin. Any other index, including -1 when
        ' nothing is selected, falls through to the PT100 file at the Else branch.
        If cboRTD.SelectedIndex = 0 Then
            filename1 = fd.GetSpecialFolderLocation(fd.CSIDL.COMMON_APPDATA) & "\" + Supplier_Name + "\" + "USB Speed Link Data\USB_Link\Lin\Master_Lin\PT100_3851_C.xml"
        ElseIf cboRTD.SelectedIndex = 1 Then
            filename1 = fd.GetSpecialFolderLocation(fd.CSIDL.COMMON_APPDATA) & "\" + Supplier_Name + "\" + "USB Speed Link Data\USB_Link\Lin\Master_Lin\NI100_C.xml"
        ElseIf cboRTD.SelectedIndex = 2 Then
            filename1 = fd.GetSpecialFolderLocation(fd.CSIDL.COMMON_APPDATA) & "\" + Supplier_Name + "\" + "USB Speed Link Data\USB_Link\Lin\Master_Lin\NI120_C.xml"
        ElseIf cboRTD.SelectedIndex = 3 Then
            filename1 = fd.GetSpecialFolderLocation(fd.CSIDL.COMMON_APPDATA) & "\" + Supplier_Name + "\" + "USB Speed Link Data\USB_Link\Lin\Master_Lin\CU53_C.xml"
        ElseIf cboRTD.SelectedIndex = 4 Then
            filename1 = fd.GetSpecialFolderLocation(fd.CSIDL.COMMON_APPDATA) & "\" + Supplier_Name + "\" + "USB Speed Link Data\USB_Link\Lin\Master_Lin\CU100_C.xml"
        Else
            filename1 = fd.GetSpecialFolderLocation(fd.CSIDL.COMMON_APPDATA) & "\" + Supplier_Name + "\" + "USB Speed Link Data\USB_Link\Lin\Master_Lin\PT100_3851_C.xml"
        End If
        loading = False

        ' Read new/copy to the big array
        get_DM600_input_xml(filename1)
        Mode = "RTD"
        ' The range comes from the record after the file read, so in_min and in_max follow the
        ' chosen sensor file rather than the editor fields.
        in_min = DM600_config.config_input_float(2)
        in_max = DM600_config.config_input_float(3)
        'Write config Back into array to program device with new display_message()
        DM600_config.floats(0) = SensorOffset.Value
        DM600_config.floats(1) = display_bias.Value
        DM600_config.floats(2) = 0
        DM600_config.floats(3) = 100
        DM600_config.floats(4) = 0 : DM600_config.floats(5) = 0
        DM600_config.floats(6) = 0 : DM600_config.floats(7) = 0
        ' int(0) is 4 here and 3 in the thermocouple handler, and that is the only difference
        ' between the defaults the two handlers write. int(2) = 0 is the value
        ' write_DM600_config_to_editor maps to the Celsius radio button.
        DM600_config.int(0) = 4
        DM600_config.int(1) = 3
        DM600_config.int(2) = 0 ' Celcius
        DM600_config.int(3) = 4
        DM600_config.int(4) = 0 : DM600_config.int(5) = 0 : DM600_config.int(6) = 0 : DM600_config.int(7) = 0


        ' The eight thresholds run from the sensor's low limit, through fixed points 0, 10, 18,
        ' 22, 30 and 100, up to its high limit. For a range of -200 to 850 that gives -200, 0, 10,
        ' 18, 22, 30, 100, 850.
        DM600_config.display_message_float(0) = DM600_config.config_input_float(2)
        DM600_config.display_message_float(1) = 0  ' device off
        DM600_config.display_message_float(2) = 10 ' heating
        DM600_config.display_message_float(3) = 18 ' optimum low
        DM600_config.display_message_float(4) = 22 ' optimum high
        DM600_config.display_message_float(5) = 30 ' cooling
        DM600_config.display_message_float(6) = 100 ' alert
        DM600_config.display_message_float(7) = DM600_config.config_input_float(3)
        ' There are seven messages for the eight thresholds, each padded with trailing spaces to
        ' the same length.
        DM600_config.display_message(0) = "Custom Message 1               "
        DM600_config.display_message(1) = "Custom Message 2               "
        DM600_config.display_message(2) = "Custom Message 3               "
        DM600_config.display_message(3) = "Custom Message 4               "
        DM600_config.display_message(4) = "Custom Message 5               "
        DM600_config.display_message(5) = "Custom Message 6               "
        DM600_config.display_message(6) = "Custom Message 7               "
        ' All eight alert flags are cleared, one for each threshold set above.
        DM600_config.display_alert(0) = False
        DM600_config.display_alert(1) = False
        DM600_config.display_alert(2) = False
        DM600_config.display_alert(3) = False
        DM600_config.display_alert(4) = False
        DM600_config.display_alert(5) = False
        DM600_config.display_alert(6) = False
        DM600_config.display_alert(7) = False

        Me.Cursor = Cursors.Default


        ' The combo is hidden once a type has been applied, and the warning strip is shown to
        ' signal that the editor now differs from the device.
        cboRTD.Visible = False
        scale_ranges()
        Me.Cursor = Cursors.Default
        cboRTD.Visible = False
        ToolStripWarning.Visible = True
    End Sub


    ''' <summary>
    ''' Works like the RTD handler but has thirteen fixed thermocouple files plus a fourteenth
    ''' entry, index 13, that lets the user browse for a file.
    ''' </summary>
    Private Sub cboTC_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTC.SelectedIndexChanged


        'Just return if this is flagged as a Load() action
        If loading = True Then Exit Sub


        Dim fd As New specialfolder
        Dim filename1 As String
        Dim Result As DialogResult
        ' As in the RTD handler, runtime errors below are skipped so that execution continues and
        ' the defaults are still written.
        On Error Resume Next

        filename1 = Nothing
        loading = True
        Me.Cursor = Cursors.WaitCursor
        If cboTC.SelectedIndex = 0 Then 'Type_K_C.xml'
            filename1 = fd.GetSpecialFolderLocation(fd.CSIDL.COMMON_APPDATA) & "\" + Supplier_Name + "\" + "USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_K_C.xml"
        ElseIf cboTC.SelectedIndex = 1 Then 'Type_J_C.xml'
            filename1 = fd.GetSpecialFolderLocation(fd.CSIDL.COMMON_APPDATA) & "\" + Supplier_Name + "\" + "USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_J_C.xml"
        ElseIf cboTC.SelectedIndex = 2 Then ' type_N_C.xml'
            filename1 = fd.GetSpecialFolderLocation(fd.CSIDL.COMMON_APPDATA) & "\" + Supplier_Name + "\" + "USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_N_C.xml"
        ElseIf cboTC.SelectedIndex = 3 Then 'Type_E_C.xml'
            filename1 = fd.GetSpecialFolderLocation(fd.CSIDL.COMMON_APPDATA) & "\" + Supplier_Name + "\" + "USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_E_C.xml"
        ElseIf cboTC.SelectedIndex = 4 Then 'Type_T_C.xml'
            filename1 = fd.GetSpecialFolderLocation(fd.CSIDL.COMMON_APPDATA) & "\" + Supplier_Name + "\" + "USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_T_C.xml"
        ElseIf cboTC.SelectedIndex = 5 Then 'Type_R_C.xml'
            filename1 = fd.GetSpecialFolderLocation(fd.CSIDL.COMMON_APPDATA) & "\" + Supplier_Name + "\" + "USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_R_C.xml"
        ElseIf cboTC.SelectedIndex = 6 Then 'Type_S_C.xml'
            filename1 = fd.GetSpecialFolderLocation(fd.CSIDL.COMMON_APPDATA) & "\" + Supplier_Name + "\" + "USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_S_C.xml"
        ElseIf cboTC.SelectedIndex = 7 Then 'Type_L_C.xml'
            filename1 = fd.GetSpecialFolderLocation(fd.CSIDL.COMMON_APPDATA) & "\" + Supplier_Name + "\" + "USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_L_C.xml"
        ElseIf cboTC.SelectedIndex = 8 Then 'Type_U_C.xml'
            filename1 = fd.GetSpecialFolderLocation(fd.CSIDL.COMMON_APPDATA) & "\" + Supplier_Name + "\" + "USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_U_C.xml"
        ElseIf cboTC.SelectedIndex = 9 Then 'Type_B_C.xml'
            filename1 = fd.GetSpecialFolderLocation(fd.CSIDL.COMMON_APPDATA) & "\" + Supplier_Name + "\" + "USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_B_C.xml"
        ElseIf cboTC.SelectedIndex = 10 Then 'Type_C_C.xml'
            filename1 = fd.GetSpecialFolderLocation(fd.CSIDL.COMMON_APPDATA) & "\" + Supplier_Name + "\" + "USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_C_C.xml"
        ElseIf cboTC.SelectedIndex = 11 Then 'Type_D_C.xml'
            filename1 = fd.GetSpecialFolderLocation(fd.CSIDL.COMMON_APPDATA) & "\" + Supplier_Name + "\" + "USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_D_C.xml"
        ElseIf cboTC.SelectedIndex = 12 Then 'Type_G_C.xml'
            filename1 = fd.GetSpecialFolderLocation(fd.CSIDL.COMMON_APPDATA) & "\" + Supplier_Name + "\" + "USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_G_C.xml"
        ElseIf cboTC.SelectedIndex = 13 Then ' extended

            ' The extended entry borrows the open-file dialog that belongs to the Welcome form. It
            ' starts in Extended_Lin\Thermocouple_Lin with Type_K_C.xml suggested as the file
            ' name.
            My.Forms.Welcome.LoadFileDialog.Title = "Open Existing File"
            My.Forms.Welcome.LoadFileDialog.InitialDirectory = fd.GetSpecialFolderLocation(fd.CSIDL.COMMON_APPDATA) & "\" + Supplier_Name + "\" + "USB Speed Link Data\USB_Link\Lin\Extended_Lin\Thermocouple_Lin"
            My.Forms.Welcome.LoadFileDialog.FileName = "Type_K_C.xml"
            My.Forms.Welcome.LoadFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
            ' The filter string holds two identical XML entries, and index 2 selects the second
            ' one.
            My.Forms.Welcome.LoadFileDialog.FilterIndex = 2
            My.Forms.Welcome.LoadFileDialog.RestoreDirectory = True
            Result = My.Forms.Welcome.LoadFileDialog.ShowDialog()
            If Result = Windows.Forms.DialogResult.OK Then
                filename1 = My.Forms.Welcome.LoadFileDialog.FileName
            Else
                ' On cancel, the cursor and flag are restored and the handler returns before any
                ' file is read, so the record is left unchanged.
                MessageBox.Show(" Error loading ")
                Me.Cursor = Cursors.Default
                loading = False
                Exit Sub
            End If

        Else
            ' Any index outside 0 to 13, such as -1, falls back to the type K file.
            filename1 = fd.GetSpecialFolderLocation(fd.CSIDL.COMMON_APPDATA) & "\" + Supplier_Name + "\" + "USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_K_C.xml"
        End If
        loading = False
        ' Read To LIN File
        ' Read new/copy to the big array
        get_DM600_input_xml(filename1)
        ' Mode is set to "TC" here and to "RTD" in the RTD handler.
        Mode = "TC"
        in_min = DM600_config.config_input_float(2)
        in_max = DM600_config.config_input_float(3)
        'Write config Back into array to program device with new display_message()
        DM600_config.floats(0) = SensorOffset.Value
        DM600_config.floats(1) = display_bias.Value
        DM600_config.floats(2) = 0
        DM600_config.floats(3) = 100
        DM600_config.floats(4) = 0 : DM600_config.floats(5) = 0
        DM600_config.floats(6) = 0 : DM600_config.floats(7) = 0
        ' int(0) is 3 for thermocouples against 4 for RTDs, and the other ints match the RTD
        ' defaults.
        DM600_config.int(0) = 3
        DM600_config.int(1) = 3
        DM600_config.int(2) = 0
        DM600_config.int(3) = 4
        DM600_config.int(4) = 0 : DM600_config.int(5) = 0 : DM600_config.int(6) = 0 : DM600_config.int(7) = 0


        DM600_config.display_message_float(0) = DM600_config.config_input_float(2)
        DM600_config.display_message_float(1) = 0  ' device off
        DM600_config.display_message_float(2) = 10 ' heating
        DM600_config.display_message_float(3) = 18 ' optimum low
        DM600_config.display_message_float(4) = 22 ' optimum high
        DM600_config.display_message_float(5) = 30 ' cooling
        DM600_config.display_message_float(6) = 100 ' alert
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


        Me.Cursor = Cursors.Default
        ' Both the RTD and the thermocouple combos end up hidden, because this line hides cboRTD
        ' and a later line hides cboTC.
        cboRTD.Visible = False
        scale_ranges()
        Me.Cursor = Cursors.Default
        cboTC.Visible = False
        ToolStripWarning.Visible = True
    End Sub
#End Region

#Region "SensorOffset"


    Private Sub SensorOffset_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SensorOffset.ValueChanged

        'Just return if this is flagged as a Load() action
        If loading = True Then Exit Sub

        ' Raising the flag stops SensorOffset_degF_ValueChanged from converting the new Fahrenheit
        ' value back into Celsius.
        loading = True
        ' Offsets are differences, so only the 1.8 factor applies, with no +32. For example, 2.0
        ' °C gives 3.6 °F.
        SensorOffset_degF.Value = Convert.ToDecimal(SensorOffset.Value) * 1.8
        loading = False
        ' The record always stores the offset in Celsius, whichever of the two controls was
        ' edited.
        DM600_config.floats(0) = SensorOffset.Value
        ToolStripWarning.Visible = True
    End Sub

    Private Sub SensorOffset_degF_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SensorOffset_degF.ValueChanged

        'Just return if this is flagged as a Load() action
        If loading = True Then Exit Sub

        loading = True
        ' 0.55555 approximates 1/1.8, so converting back is not exact. For example, 3.6 °F gives
        ' 1.99998 °C.
        SensorOffset.Value = Convert.ToDecimal(SensorOffset_degF.Value) * 0.55555
        loading = False
        DM600_config.floats(0) = SensorOffset.Value
        ToolStripWarning.Visible = True
    End Sub
#End Region

#Region "Sub/function write config to Editor fields"
    ' Writes the array to meaningful fields EG writes to text boxes , numeric up numbers
    Private Function write_DM600_config_to_editor() As Boolean

        ' initiate temp values so we dont divide the actual array ***IMPORTANT***
        ' temp values should not be initaited elsewhere 
        ' temp vars are never written to

        Dim Temp_min_F As Decimal
        Dim Temp_max_F As Decimal

        ' Any runtime error below, including ArgumentOutOfRangeException from a NumericUpDown
        ' value or a combo index outside its range, jumps to ErrHandler.
        On Error GoTo ErrHandler

        ' If the flag is already set on entry, it is cleared and the function returns True without
        ' filling any control. Otherwise the flag is held for the whole fill so that control
        ' handlers do not write back into the record.
        If loading = True Then
            write_DM600_config_to_editor = True
            loading = False
            Exit Function
        Else
            loading = True
        End If


        ' int(2) = 0 means Celsius, and any other value selects Fahrenheit.
        If DM600_config.int(2) = 0 Then
            RadioButton_degC.Checked = True
            DisplayDiffrentSetpoints()
        Else
            RadioButton_degF.Checked = True
            DisplayDiffrentSetpoints()
        End If
        ChangeAdMessageRangeUnit()
        ToolStripWarning.Visible = True


        LBLtITLE.Text = DM600_config.title
        SensorOffset.Value = DM600_config.floats(0)
        ' Offset and bias are differences, so they are scaled by 1.8 without the 32 shift.
        SensorOffset_degF.Value = SensorOffset.Value * 1.8
        display_bias.Value = DM600_config.floats(1)
        display_bias_F.Value = display_bias.Value * 1.8 ' convert to deg F C x 1.8 


        ' convert the input range, ensure that the error check also needs to be changed
        in_min = DM600_config.config_input_float(2)
        in_max = DM600_config.config_input_float(3)
        ' The range ends are absolute temperatures, so they get the full °F = °C × 1.8 + 32
        ' conversion. For example, -200 gives -328 and 850 gives 1562.
        Temp_min_F = in_min * 1.8 + 32
        Temp_max_F = in_max * 1.8 + 32

        ' The "###0.0" format gives one decimal place, so -328 becomes "-328.0" and 12.345 becomes
        ' "12.3".
        txtSignalRangeLow.Text = Format$(in_min, "###0.0")
        txtSignalRangeHigh.Text = Format$(in_max, "###0.0")
        txtSignalRangeLow_F.Text = Format$(Temp_min_F, "###0.0")
        txtSignalRangeHigh_F.Text = Format$(Temp_max_F, "###0.0")
        InputRangedValuesFromSensor()
        ' Advanced mode follows int(4): 0 leaves the box unchecked and any other value checks it.
        If DM600_config.int(4) = 0 Then
            AdvancedModeCheckBox.Checked = False

        Else
            AdvancedModeCheckBox.Checked = True
        End If
        CheckForAdvanced()


        ' The int(1) block below runs after this one and sets PresetInput and PanelPreset again,
        ' so for those two controls its result is the one that stands.
        If DM600_config.int(4) = 0 Then
            PresetInput.Checked = True
            PanelPreset.Visible = True
            presetSensorC.Value = (DM600_config.floats(15))
        Else
            PresetInput.Checked = False
            PanelPreset.Visible = False
        End If

        ' When int(1) is 1, the preset panel replaces the sensor configuration panel, and the
        ' preset temperature comes from floats(15).
        If DM600_config.int(1) = 1 Then
            PresetInput.Checked = True
            PanelSensorConfig.Visible = False
            PanelPreset.Visible = True
            presetSensorC.Value = (DM600_config.floats(15))

        Else
            PresetInput.Checked = False
            PanelSensorConfig.Visible = True
            PanelPreset.Visible = False

        End If

        ' Set Primary Controls
        If DM600_config.int(5) = 1 Then
            ' int(5) chooses one of three buttons: 1 is MaxMin, 0 is MaxMinAvgDate, and any other
            ' value is max_buttons_off.
            MaxMin.Checked = True
        Else
            If DM600_config.int(5) = 0 Then
                MaxMinAvgDate.Checked = True
            Else
                max_buttons_off.Checked = True
            End If
        End If

        ' Values of int(8) other than 0 or 1 leave both sensor radio buttons as they were.
        If DM600_config.int(8) = 0 Then
            RadioButtonSensorLow.Checked = True
            RadioButtonSensorHigh.Checked = False
        Else
            If DM600_config.int(8) = 1 Then
                RadioButtonSensorLow.Checked = False
                RadioButtonSensorHigh.Checked = True
            End If
        End If

        ' int(11) is used directly as the combo index, so it must lie within the combo's item
        ' count.
        cbo_I_phone.SelectedIndex = DM600_config.int(11)

        ' int(13) holds one of nine rates, which map to indexes in ascending order: 10 to 0, 20 to
        ' 1, 30 to 2, 60 to 3, 120 to 4, 300 to 5, 600 to 6, 1800 to 7 and 3600 to 8. Any other
        ' value selects index 9.
        If DM600_config.int(13) = 10 Then
            cboAvgLogUpdateRate.SelectedIndex = 0
        Else
            If DM600_config.int(13) = 20 Then
                cboAvgLogUpdateRate.SelectedIndex = 1
            Else

                If DM600_config.int(13) = 30 Then
                    cboAvgLogUpdateRate.SelectedIndex = 2
                Else
                    If DM600_config.int(13) = 60 Then
                        cboAvgLogUpdateRate.SelectedIndex = 3
                    Else
                        If DM600_config.int(13) = 120 Then
                            cboAvgLogUpdateRate.SelectedIndex = 4
                        Else
                            If DM600_config.int(13) = 300 Then
                                cboAvgLogUpdateRate.SelectedIndex = 5
                            Else
                                If DM600_config.int(13) = 600 Then
                                    cboAvgLogUpdateRate.SelectedIndex = 6
                                Else
                                    If DM600_config.int(13) = 1800 Then
                                        cboAvgLogUpdateRate.SelectedIndex = 7
                                    Else
                                        If DM600_config.int(13) = 3600 Then
                                            cboAvgLogUpdateRate.SelectedIndex = 8
                                        Else

                                            cboAvgLogUpdateRate.SelectedIndex = 9
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If

        ' The averaging count control is set from int(12).
        Dim temp1 As Integer
        temp1 = DM600_config.int(12)
        NoAvgReadings.Value = temp1

        ' Set up Relay A
        SetPoint_A.Value = DM600_config.floats(4)
        ' Setpoints and band edges are absolute temperatures and get × 1.8 + 32. The dead band is
        ' a width and gets × 1.8 only, so a 2 °C dead band shows as 3.6 °F.
        SetPoint_A_F.Value = SetPoint_A.Value * 1.8 + 32
        HighBand_A.Value = DM600_config.floats(7)
        HighBand_A_F.Value = HighBand_A.Value * 1.8 + 32 ' convert to deg F C x 1.8 +32
        LowBand_A.Value = DM600_config.floats(6)
        LowBand_A_F.Value = LowBand_A.Value * 1.8 + 32
        DeadBand_A.Value = DM600_config.floats(5)
        DeadBand_A_F.Value = DeadBand_A.Value * 1.8 ' convert to deg F C x 1.8

        ' The relay action index comes from int(6) for relay A and int(7) for relay B. A value of
        ' 0 hides that relay's panel further down.
        cboRelay_A_Action.SelectedIndex = DM600_config.int(6) ' by value  
        ' Element 0 of each relay message array drives the "on" combo and element 1 drives the
        ' "off" combo.
        ComboBoxrelaymessage_on_A.SelectedIndex = DM600_config.relay_message_on_A(0)
        ComboBoxrelaymessage_off_A.SelectedIndex = DM600_config.relay_message_on_A(1)
        RelayA_title.Text = DM600_config.relay_A_title

        ' Set up relay B
        SetPoint_b.Value = DM600_config.floats(8)
        SetPoint_B_F.Value = SetPoint_b.Value * 1.8 + 32
        HighBand_B.Value = DM600_config.floats(11) 'Deg C
        HighBand_B_F.Value = HighBand_B.Value * 1.8 + 32 'convert to deg F C x 1.8 +32
        LowBand_B.Value = DM600_config.floats(10)
        LowBand_B_F.Value = LowBand_B.Value * 1.8 + 32
        DeadBand_B.Value = DM600_config.floats(9)
        DeadBand_B_F.Value = DeadBand_B.Value * 1.8 ' convert to deg F C x 1.8
        PresetSensorF.Value = DM600_config.floats(15) * 1.8 + 32
        presetSensorC.Value = DM600_config.floats(15)
        ' This sets PresetInput from int(1) a second time, giving the same result as the earlier
        ' int(1) block.
        If DM600_config.int(1) = 1 Then
            PresetInput.Checked = True
        Else
            PresetInput.Checked = False
        End If


        cboRelay_B_Action.SelectedIndex = DM600_config.int(7)
        If DM600_config.int(6) = 0 Then
            PanelrelayA.Visible = False
        Else
            PanelrelayA.Visible = True
        End If

        If DM600_config.int(7) = 0 Then
            Panelrelayb.Visible = False
        Else
            Panelrelayb.Visible = True

        End If
        ComboBoxrelaymessage_on_B.SelectedIndex = DM600_config.relay_message_on_B(0)
        ComboBoxrelaymessage_off_B.SelectedIndex = DM600_config.relay_message_on_B(1)
        RelayB_Title.Text = DM600_config.relay_b_title

        ' int(14) follows the same three-way pattern as int(5): 1 is Relay_button, 0 is
        ' Relay_on_timestamp, and any other value is Relay_button_off.
        If DM600_config.int(14) = 1 Then
            Relay_button.Checked = True
        Else
            If DM600_config.int(14) = 0 Then
                Relay_on_timestamp.Checked = True
            Else
                Relay_button_off.Checked = True
            End If
        End If

        ' Only a value of exactly 1 turns the trip alert on.
        If DM600_config.int(15) = 1 Then
            TripAlert.Checked = True
        Else
            TripAlert.Checked = False
        End If


        ' The flag is cleared before the range check and sort, so control changes those calls
        ' cause are not skipped by the loading guard.
        loading = False
        check_range_config() ' compare sensor range to display range

        ' Note... requires in_max and in_min set to proper temp range and unit
        SortRangedValues(1)

        loading = False
        Draw_X_Y_Grid1()
        ' False means the editor was filled. True means either the early return because the flag
        ' was set, or the error path.
        Return False

' The success path returns before this label, so it is reached only through On Error. It closes
' the port, runs the range check against whatever was filled so far, and clears the flag so later
' events are handled normally.
ErrHandler:
        MessageBox.Show("Error  reading config")
        Close_Port()
        write_DM600_config_to_editor = True
        check_range_config()
        loading = False

    End Function
#End Region

End Class
