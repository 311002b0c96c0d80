' Handles the form's sensor-selection and output-setup controls. Choosing an RTD or thermocouple
' type loads a linearisation XML file into a shared HART config and sets that sensor's input
' range. It then refreshes the editor and charts and, when a device is connected, writes the
' sensor data to it. The unit buttons convert the profile's low and high ends from °C and store
' them in the profile config. Most handlers return at once while Globals.loading is True, and code
' that changes controls itself raises that flag first so their handlers stay quiet. Several
' numeric fields show the Warning label while being edited and hide it when the field is left,
' most of them after sending the data on.
Imports System.Math
Imports System.IO
Imports System.Xml
Imports Microsoft.Win32
Partial Public Class VALNOTRA320ATEX
    Inherits System.Windows.Forms.Form

    Dim terms36 As Boolean = False
    Dim terms4 As Boolean = False
    Dim terms5 As Boolean = False
    Dim ohms_range As Boolean = False
    Dim gridLoad As Boolean = False
    Dim last_minutes_elapsed_used As ULong = 0
    ''' <summary>
    ''' Input range limits for each sensor kind, with 11 slots (indexes 0 to 10). In this file, slot
    ''' 3 is filled for thermocouples and slot 4 for RTDs from the loaded XML.
    ''' </summary>
    Dim in_min(10) As Decimal
    Dim in_max(10) As Decimal
    Dim input_units(5) As String
    ''' <summary>
    ''' Process range for each sensor kind, using the same slot numbers as in_min and in_max and
    ''' held rounded to three decimals.
    ''' </summary>
    Dim min_process(10) As Decimal
    Dim max_process(10) As Decimal
    Dim str(6) As String
    ''' <summary>
    ''' History and chart buffers of 151 entries each (indexes 0 to 150), because a VB array bound
    ''' is the highest index, not the count.
    ''' </summary>
    Dim log_state(150) As Byte
    Dim log_PV(150) As Decimal
    Dim log_TV(150) As Decimal
    Dim log_mA(150) As Decimal
    Dim chart_PV(150) As Decimal
    Dim chart_TV(150) As Decimal
    Dim chart_mA(150) As Decimal
    Dim chart_state(150) As Decimal
    Dim log(150) As Decimal
    Dim PV As New System.Windows.Forms.DataVisualization.Charting.Series
    Dim status As New System.Windows.Forms.DataVisualization.Charting.Series
    Dim enabledTab As Integer = 1
    Dim autoReadVis As Boolean = False
    Dim autoReadSecState As Integer = 1
    ''' <summary>
    ''' Running bounds of column 1 of the profile grid. PVLow_ValueChanged only widens them outward
    ''' from these starting values of 0 and 100.
    ''' </summary>
    Dim MaxValProfile As Double = 100
    Dim MinValProfile As Double = 0

    ''' <summary>
    ''' Clears cached process data, records the units combo index in profile config byte 3, and
    ''' converts that same index into PV_units.
    ''' </summary>
    Private Sub get_PV_units()

        clear_process_data()
        Dim x_temp As Integer
        x_temp = CboPVUnits.SelectedIndex

        Globals.HART_PROFILE_CONFIG.config_input_byte(3) = CboPVUnits.SelectedIndex

        PV_units = Convert_to_PV_units(x_temp)

    End Sub
    ''' <summary>
    ''' Stores the segment count in profile config byte 2 and redraws the grid. Warning stays
    ''' visible until one of the Leave handlers hides it.
    ''' </summary>
    Private Sub segments_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles segments.ValueChanged
        If Globals.loading = False Then
            Globals.HART_PROFILE_CONFIG.config_input_byte(2) = segments.Value
            Draw_X_Y_Grid_1()
            Warning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Records the new units index first, so that set_lin_profile rebuilds the profile with it
    ''' before config_to_editor copies the config back into the editor.
    ''' </summary>
    Private Sub CboPVUnits_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CboPVUnits.SelectedIndexChanged
        If Globals.loading = False Then

            Globals.HART_PROFILE_CONFIG.config_input_byte(3) = CboPVUnits.SelectedIndex
            set_lin_profile()
            config_to_editor()
        End If
    End Sub
    ''' <summary>
    ''' Builds the path to the chosen RTD file under the common application data folder and loads it
    ''' into HART_RTD_CONFIG. It then sets RTD range slot 4, refreshes the editor, and writes the
    ''' sensor data to a connected device. On Error Resume Next lets any runtime error fall through
    ''' to the next line; only the XML load is checked, through Err.Number.
    ''' </summary>
    Private Sub cboRTD_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboRTD.SelectedIndexChanged
        Dim specialfolder As New specialfolder
        Dim hart_Sensor_type As String
        On Error Resume Next
        hart_Sensor_type = Nothing
        ' Held True for the whole load so that handlers triggered below return at once. Each early
        ' exit resets it.
        Globals.loading = True
        Me.Cursor = Cursors.WaitCursor
        ' Indexes 0 to 8 map to fixed files and 9 opens a file dialog. Any other index, such as -1
        ' when nothing is selected, falls back to the PT100 file.
        If cboRTD.SelectedIndex = 0 Then
            hart_Sensor_type = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\" & "PT100_3851_C.xml"
        ElseIf cboRTD.SelectedIndex = 1 Then
            hart_Sensor_type = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\" & "PT500_3851_C.xml"
        ElseIf cboRTD.SelectedIndex = 2 Then
            hart_Sensor_type = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\" & "PT1000_3851_C.xml"
        ElseIf cboRTD.SelectedIndex = 3 Then
            hart_Sensor_type = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\" & "NI100_C.xml"
        ElseIf cboRTD.SelectedIndex = 4 Then
            hart_Sensor_type = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\" & "NI120_C.xml"
        ElseIf cboRTD.SelectedIndex = 5 Then
            hart_Sensor_type = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\" & "NI1000_C.xml"
        ElseIf cboRTD.SelectedIndex = 6 Then
            hart_Sensor_type = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\" & "CU53_C.xml"
        ElseIf cboRTD.SelectedIndex = 7 Then
            hart_Sensor_type = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\" & "CU100_C.xml"
        ElseIf cboRTD.SelectedIndex = 8 Then
            hart_Sensor_type = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\" & "CU1000_C.xml"
        ElseIf cboRTD.SelectedIndex = 9 Then
            With Welcome.LoadFileDialog
                .Title = "Open Existing File"
                .InitialDirectory = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Extended_Lin\Resistance_Lin"
                .FileName = "PT100_3851_C.xml"
                ' Both filter entries are the same. FilterIndex is 1-based, so 2 picks the second
                ' entry.
                .Filter = "All files (*.xml)|*.xml|" & _
                          "All files (*.xml)|*.xml"
                .FilterIndex = 2
                .RestoreDirectory = True
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    hart_Sensor_type = Welcome.LoadFileDialog.FileName
                Else
                    ' Cancelling the dialog abandons the change and restores the cursor and the
                    ' loading flag.
                    MessageBox.Show(" Error loading ")
                    Me.Cursor = Cursors.Default
                    Globals.loading = False
                    Exit Sub
                End If

            End With
        Else
            hart_Sensor_type = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\" & "PT100_3851_C.xml"
        End If
        ' Clears any earlier error so that the check below reacts only to a failure from the XML
        ' load.
        Err.Clear()
        input_xml.get_hart_rtd_xml(hart_Sensor_type)
        If Err.Number <> 0 Then
            MessageBox.Show(" Error loading ")
            Me.Cursor = Cursors.Default
            Globals.loading = False
            Exit Sub
        End If
        ' Floats 2 and 3 of the loaded config hold the sensor's low and high range, kept in slot 4
        ' for RTDs.
        in_min(4) = Globals.HART_RTD_CONFIG.config_input_float(2)
        in_max(4) = Globals.HART_RTD_CONFIG.config_input_float(3)

        Me.Cursor = Cursors.Default

        ' Format rounds to three decimals and returns text, which is converted back to Decimal on
        ' assignment. For example, -200.12345 becomes -200.123.
        min_process(4) = Format(Globals.HART_RTD_CONFIG.config_input_float(2), "###0.000")
        max_process(4) = Format(Globals.HART_RTD_CONFIG.config_input_float(3), "###0.000")
        updateSensorRange()

        ' Hides the picker and clears its checkbox. Select_RTD_Type_CheckedChanged does nothing
        ' here because loading is still True.
        cboRTD.Visible = False
        Select_RTD_Type.Checked = False

        update_for_PV_signal_change()

        set_lin_profile()
        config_to_editor()
        update_hart_data()

        title = Globals.HART_RTD_CONFIG.title

        ' The editor's data is packed into the config and sent to the device only when a
        ' connection exists.
        If connection = True Then

            ' Timer1 stays stopped for the whole write and is restarted afterwards, whether or not
            ' the write succeeded. Refresh repaints the form before the blocking call.
            Timer1.Enabled = False
            Me.Refresh()
            Me.Cursor = Cursors.WaitCursor
            TextboxTag.Focus()

            ' formats data ready for download into slave
            clear_process_data()

            ' editor_to_config copies the editor's values into the config so that the write below
            ' sends what the user sees.
            editor_to_config()

            Dim x As Globals.FT_ERRORS
            ' A result other than FT_OK only shows a message; the handler carries on with the
            ' redraws either way.
            x = Command_WRITE_HART_SENSOR_DATA(dserial, HART_RTD_CONFIG, 1, 21248)
            If x = FT_ERRORS.FT_OK Then
            Else
                MessageBox.Show("Operation did not work")
            End If

            Timer1.Enabled = True
            Me.Cursor = Cursors.Default


        End If


        ' Handlers are re-enabled before range scaling and redrawing, which then use the new slot
        ' 4 values.
        Globals.loading = False

        Me.Cursor = Cursors.Default
        scale_range()
        InputRangedValuesFromSensor()
        Draw_X_Y_Grid_Sections()
        Draw_X_Y_Grid_1()

        ' config_to_editor runs again last so that the editor reflects the values after scaling
        ' and redrawing.
        config_to_editor()
    End Sub
    ''' <summary>
    ''' Follows the same flow as the RTD handler, using thermocouple files, HART_TC_CONFIG and range
    ''' slot 3. Index 13 opens a file dialog, and any other unmapped index falls back to the Type K
    ''' file.
    ''' </summary>
    Private Sub cboTC_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTC.SelectedIndexChanged
        Dim specialfolder As New specialfolder
        Dim hart_Sensor_type As String
        On Error Resume Next
        hart_Sensor_type = Nothing
        Globals.loading = True

        Me.Cursor = Cursors.WaitCursor
        If cboTC.SelectedIndex = 0 Then
            hart_Sensor_type = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\" & "Type_K_C.xml"
        ElseIf cboTC.SelectedIndex = 1 Then
            hart_Sensor_type = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\" & "Type_J_C.xml"
        ElseIf cboTC.SelectedIndex = 2 Then
            hart_Sensor_type = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\" & "Type_N_C.xml"
        ElseIf cboTC.SelectedIndex = 3 Then
            hart_Sensor_type = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\" & "Type_E_C.xml"
        ElseIf cboTC.SelectedIndex = 4 Then
            hart_Sensor_type = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\" & "Type_T_C.xml"
        ElseIf cboTC.SelectedIndex = 5 Then
            hart_Sensor_type = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\" & "Type_R_C.xml"
        ElseIf cboTC.SelectedIndex = 6 Then
            hart_Sensor_type = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\" & "Type_S_C.xml"
        ElseIf cboTC.SelectedIndex = 7 Then
            hart_Sensor_type = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\" & "Type_L_C.xml"
        ElseIf cboTC.SelectedIndex = 8 Then
            hart_Sensor_type = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\" & "Type_U_C.xml"
        ElseIf cboTC.SelectedIndex = 9 Then
            hart_Sensor_type = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\" & "Type_B_C.xml"
        ElseIf cboTC.SelectedIndex = 10 Then
            hart_Sensor_type = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\" & "Type_C_C.xml"

        ElseIf cboTC.SelectedIndex = 11 Then
            hart_Sensor_type = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\" & "Type_D_C.xml"


        ElseIf cboTC.SelectedIndex = 12 Then
            hart_Sensor_type = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\" & "Type_G_C.xml"
        ElseIf cboTC.SelectedIndex = 13 Then
            With Welcome.LoadFileDialog
                .Title = "Open Existing File"
                .InitialDirectory = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Extended_Lin\Thermocouple_Lin"
                .FileName = "Type_K_C.xml"
                .Filter = "All files (*.xml)|*.xml|" & _
                          "All files (*.xml)|*.xml"
                .FilterIndex = 2
                .RestoreDirectory = True
                If Welcome.LoadFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    hart_Sensor_type = Welcome.LoadFileDialog.FileName
                Else
                    MessageBox.Show(" Error loading ")
                    Me.Cursor = Cursors.Default
                    Globals.loading = False
                    Exit Sub
                End If
            End With
        Else
            hart_Sensor_type = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\" & "Type_K_C.xml"
        End If

        Err.Clear()
        input_xml.get_hart_tc_xml(hart_Sensor_type)
        If Err.Number <> 0 Then
            MessageBox.Show(" Error loading ")
            Me.Cursor = Cursors.Default
            Globals.loading = False
            Exit Sub
        End If
        ' Floats 2 and 3 of the thermocouple config give its low and high range, kept in slot 3.
        in_min(3) = Globals.HART_TC_CONFIG.config_input_float(2)
        in_max(3) = Globals.HART_TC_CONFIG.config_input_float(3)


        Me.Cursor = Cursors.Default


        min_process(3) = Format(Globals.HART_TC_CONFIG.config_input_float(2), "###0.000")
        max_process(3) = Format(Globals.HART_TC_CONFIG.config_input_float(3), "###0.000")

        updateSensorRange()

        set_lin_profile()

        ' Hides the picker and clears its checkbox while loading is still True, so
        ' Select_TC_Type_CheckedChanged returns without acting.
        cboTC.Visible = False
        Select_TC_Type.Checked = False

        update_for_PV_signal_change()
        config_to_editor()

        Me.Cursor = Cursors.Default
        update_hart_data()

        title = Globals.HART_TC_CONFIG.title

        If connection = True Then

            Timer1.Enabled = False
            Me.Refresh()
            Me.Cursor = Cursors.WaitCursor
            TextboxTag.Focus()
            ' formats data ready for download into slave
            clear_process_data()
            editor_to_config()
            Dim x As Globals.FT_ERRORS
            ' Sends HART_TC_CONFIG with its own constant. As on the RTD path, a failure only shows
            ' a message.
            x = Command_WRITE_HART_SENSOR_DATA(dserial, HART_TC_CONFIG, 1, 21504)
            If x = FT_ERRORS.FT_OK Then
            Else
                MessageBox.Show("Operation did not work")
            End If

            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
        End If

        Globals.loading = False
        scale_range()
        InputRangedValuesFromSensor()

        Draw_X_Y_Grid_Sections()
        Draw_X_Y_Grid_1()
        config_to_editor()

    End Sub

    ''' <summary>
    ''' Copies the profile's input ends straight to its output ends and sets the units combo to
    ''' index 32. It then rebuilds the profile, the ranges and the device data, and rereads the
    ''' history.
    ''' </summary>
    Private Sub DegC2DegC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DegC2DegC.Click
        If Globals.loading = False Then


            ProfileOutLo.Value = ProfileInLo.Value
            ProfileOutHi.Value = ProfileInHi.Value

            ' Raising loading around the index change keeps CboPVUnits_SelectedIndexChanged from
            ' running, so set_lin_profile is called explicitly below instead.
            Globals.loading = True
            CboPVUnits.SelectedIndex = 32
            Me.Refresh()
            Globals.loading = False

            set_lin_profile()
            InputRangedValuesFromSensor()
            update_device()
            ButtonReadHistory_Click(sender, New System.EventArgs)          ' refresh Prv value
        End If
    End Sub
    ''' <summary>
    ''' Converts both ends with F = C × 9/5 + 32, so 0 °C and 100 °C become 32 and 212. The results
    ''' go to the output controls and to profile floats 46 (low) and 47 (high).
    ''' </summary>
    Private Sub DegC2DegF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DegC2DegF.Click

        If Globals.loading = False Then

            ProfileOutLo.Value = ((ProfileInLo.Value * 9) / 5) + 32
            HART_PROFILE_CONFIG.fp(46) = ((ProfileInLo.Value * 9) / 5) + 32
            ProfileOutHi.Value = ((ProfileInHi.Value * 9) / 5) + 32
            HART_PROFILE_CONFIG.fp(47) = ((ProfileInHi.Value * 9) / 5) + 32

            ' The units index is changed under the loading flag so that its own handler stays
            ' quiet; the profile and ranges are rebuilt once afterwards.
            Globals.loading = True
            CboPVUnits.SelectedIndex = 33
            Me.Refresh()
            Globals.loading = False


            set_lin_profile()
            InputRangedValuesFromSensor()
            update_device()
            ButtonReadHistory_Click(sender, New System.EventArgs)
        End If
    End Sub
    ''' <summary>
    ''' Converts to kelvin by adding 273.15 to each end, so -40 °C gives 233.15. The results are
    ''' stored in the output controls and in floats 46 and 47, and the units index is set to 35.
    ''' </summary>
    Private Sub DegC2K_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DegC2K.Click
        If Globals.loading = False Then

            ProfileOutLo.Value = CDbl(ProfileInLo.Value) + 273.15
            HART_PROFILE_CONFIG.fp(46) = CDbl(ProfileInLo.Value) + 273.15
            ProfileOutHi.Value = CDbl(ProfileInHi.Value) + 273.15
            HART_PROFILE_CONFIG.fp(47) = CDbl(ProfileInHi.Value) + 273.15
            Globals.loading = True
            CboPVUnits.SelectedIndex = 35
            Globals.loading = False
            Me.Refresh()

            set_lin_profile()
            InputRangedValuesFromSensor()
            update_device()
            ButtonReadHistory_Click(sender, New System.EventArgs)
        End If
    End Sub
    ''' <summary>
    ''' Converts to Rankine with (C + 273.15) × 9/5, so 0 °C gives 491.67 and 100 °C gives 671.67.
    ''' The units index is set to 34.
    ''' </summary>
    Private Sub DegC2DegR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DegC2DegR.Click
        If Globals.loading = False Then

            ProfileOutLo.Value = ((CDbl(ProfileInLo.Value) + 273.15) * 9) / 5
            HART_PROFILE_CONFIG.fp(46) = ((CDbl(ProfileInLo.Value) + 273.15) * 9) / 5
            ProfileOutHi.Value = ((CDbl(ProfileInHi.Value) + 273.15) * 9) / 5
            HART_PROFILE_CONFIG.fp(47) = ((CDbl(ProfileInHi.Value) + 273.15) * 9) / 5
            Globals.loading = True
            CboPVUnits.SelectedIndex = 34
            Globals.loading = False
            Me.Refresh()

            set_lin_profile()
            InputRangedValuesFromSensor()
            update_device()
            ButtonReadHistory_Click(sender, New System.EventArgs)
        End If
    End Sub

    ''' <summary>
    ''' Forces ScaleOff on and stores the chosen sensor index in hart_int(5). It then recomputes
    ''' signal settings, the profile, the grid sections and the ranges, in that order, before
    ''' refreshing the editor.
    ''' </summary>
    Private Sub CboSelectSensor_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CboSelectSensor.SelectedIndexChanged
        If Globals.loading = False Then
            ScaleOff.Checked = True
            hart_device_block_comms.hart_int(5) = CboSelectSensor.SelectedIndex
            update_for_PV_signal_change()
            set_lin_profile()
            Draw_X_Y_Grid_Sections()
            scale_range()
            InputRangedValuesFromSensor()
            config_to_editor()
        End If
    End Sub


    ''' <summary>
    ''' Shows the RTD type picker only while its checkbox is ticked.
    ''' </summary>
    Private Sub Select_RTD_Type_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Select_RTD_Type.CheckedChanged
        If Globals.loading = False Then
            If Select_RTD_Type.Checked = True Then
                cboRTD.Visible = True
            Else
                cboRTD.Visible = False
            End If
        End If
    End Sub

    Private Sub Select_TC_Type_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Select_TC_Type.CheckedChanged
        If Globals.loading = False Then
            If Select_TC_Type.Checked = True Then
                cboTC.Visible = True
            Else
                cboTC.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Leaving the field sends the data through update_hart_data and clears Warning, which the
    ''' matching ValueChanged handler set.
    ''' </summary>
    Private Sub TrimOutLow_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrimOutLow.Leave
        If Globals.loading = False Then
            update_hart_data()
            Warning.Visible = False
        End If

    End Sub
    Private Sub TrimOutLow_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrimOutLow.ValueChanged
        If Globals.loading = False Then
            Warning.Visible = True

        End If
    End Sub

    Private Sub TrimOutHigh_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrimOutHigh.Leave
        If Globals.loading = False Then
            update_hart_data()

            Warning.Visible = False
        End If
    End Sub

    Private Sub TrimOutHigh_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrimOutHigh.ValueChanged
        If Globals.loading = False Then


            Warning.Visible = True


        End If
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub DataGridChannel_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridChannel.CellContentClick
        Warning.Visible = True
    End Sub
    ''' <summary>
    ''' Paints 1-based row numbers into the row headers, 20 px right of and 4 px below each row's
    ''' top-left corner, using the header text colour.
    ''' </summary>
    Private Sub DataGridChannel_RowPostPaint1(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs)
        ' Change the header for the row.
        Using b As New SolidBrush(DataGridChannel.RowHeadersDefaultCellStyle.ForeColor)
            ' Row index 0 is drawn as 1 and row index 4 as 5.
            e.Graphics.DrawString(e.RowIndex + 1.ToString(System.Globalization.CultureInfo.CurrentUICulture), DataGridChannel.DefaultCellStyle.Font, b, e.RowBounds.Location.X + 20, e.RowBounds.Location.Y + 4)

        End Using
    End Sub

    ''' <summary>
    ''' When ticked, the sensor configuration and selection panels and the range labels are hidden,
    ''' and the sensor labels turn pale blue. When unticked, they are restored, with the output
    ''' range label shown only if ScaleOff is checked. In both cases the data is sent and the device
    ''' is updated.
    ''' </summary>
    Private Sub PresetInput_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetInput.CheckedChanged

        If Globals.loading = False Then


            If PresetInput.Checked = True Then
                PanelSensorConfig.Visible = False
                lblsensorrange_profile.Visible = False
                Lbl_Profile_in_Range.Visible = False
                Lbl_Profile_out_Range.Visible = False
                PanelSensorSelect.Visible = False
                SensorA.ForeColor = Color.FromArgb(167, 205, 248)
                SensorB.ForeColor = Color.FromArgb(167, 205, 248)
            Else
                PanelSensorConfig.Visible = True
                lblsensorrange_profile.Visible = True
                Lbl_Profile_in_Range.Visible = True
                If ScaleOff.Checked = True Then Lbl_Profile_out_Range.Visible = True Else Lbl_Profile_out_Range.Visible = False
                PanelSensorSelect.Visible = True
                SensorA.ForeColor = Color.Black
                SensorB.ForeColor = Color.Black
            End If
            update_hart_data()
            update_device()

        End If


    End Sub

    ''' <summary>
    ''' The fixed cold-junction value box is shown only while automatic compensation is not
    ''' selected.
    ''' </summary>
    Private Sub RadioButtonCJAuto_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonCJAuto.CheckedChanged
        If Globals.loading = False Then

            If RadioButtonCJAuto.Checked = True Then
                FixedCJ_value.Visible = False
            Else
                FixedCJ_value.Visible = True

            End If
            update_hart_data()
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the auto handler from the fixed side, so a change on either button leaves the same
    ''' visibility for the box.
    ''' </summary>
    Private Sub RadioButtonCJFixed_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonCJFixed.CheckedChanged
        If Globals.loading = False Then

            If RadioButtonCJFixed.Checked = True Then
                FixedCJ_value.Visible = True
            Else
                FixedCJ_value.Visible = False

            End If
            update_hart_data()
        End If
    End Sub

    ''' <summary>
    ''' Sets hart_int(0) to 1 when a preset output is used and to 0 otherwise. The loop-range panel
    ''' and the preset value box are shown alternately.
    ''' </summary>
    Private Sub PresetOutputcheckBox_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetOutputcheckBox.CheckedChanged
        If Globals.loading = False Then


            If PresetOutputcheckBox.Checked = True Then

                Panel_Loop_Range.Visible = False
                PresetOutputValue.Visible = True
                hart_device_block_comms.hart_int(0) = 1

            Else
                Panel_Loop_Range.Visible = True
                PresetOutputValue.Visible = False

                hart_device_block_comms.hart_int(0) = 0

            End If
            update_hart_data()
        End If
    End Sub

    Private Sub PresetOutputValue_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetOutputValue.Leave
        If Globals.loading = False Then
            update_hart_data()
            Warning.Visible = False
        End If
    End Sub
    Private Sub PresetOutputValue_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetOutputValue.ValueChanged
        If Globals.loading = False Then
            Warning.Visible = True

        End If
    End Sub

    ''' <summary>
    ''' Uses the same Leave and ValueChanged pattern as the trim fields, this time for the error
    ''' output signal.
    ''' </summary>
    Private Sub ErrorOutSignal_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If Globals.loading = False Then

            update_hart_data()
            Warning.Visible = False
        End If
    End Sub

    Private Sub ErrorOutSignal_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Globals.loading = False Then


            Warning.Visible = True


        End If
    End Sub

    Private Sub MinLoopCurrent_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MinLoopCurrent.Leave
        If Globals.loading = False Then
            update_hart_data()
            Warning.Visible = False
        End If
    End Sub
    Private Sub MinLoopCurrent_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MinLoopCurrent.ValueChanged
        If Globals.loading = False Then
            Warning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Hides Warning without calling update_hart_data, unlike MinLoopCurrent_Leave.
    ''' </summary>
    Private Sub MaxLoopCurrent_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MaxLoopCurrent.Leave

        If Globals.loading = False Then
            Warning.Visible = False
        End If
    End Sub
    Private Sub MaxLoopCurrent_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MaxLoopCurrent.ValueChanged
        If Globals.loading = False Then
            Warning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Stores the low PV in hart_float(10) and refreshes the display floats before hiding Warning.
    ''' </summary>
    Private Sub PVLow_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PVLow.Leave
        If Globals.loading = False Then
            hart_device_block_comms.hart_float(10) = PVLow.Value
            load_display_message_floats()
            Warning.Visible = False

        End If
    End Sub
    ''' <summary>
    ''' Writes hart_float(10) on every change, so the device data tracks the field even before the
    ''' field is left.
    ''' </summary>
    Private Sub PVLow_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PVLow.ValueChanged
        If Globals.loading = False Then

            hart_device_block_comms.hart_float(10) = PVLow.Value
            load_display_message_floats()

            ' Only the profile scaling mode does extra work: it widens MaxValProfile and
            ' MinValProfile to include every value in grid column 1. The bounds are never
            ' narrowed, so cells of 20, 150 and -5 move them from 100 and 0 to 150 and -5, and
            ' they stay there.
            If ScaleOff.Checked = True Then
            ElseIf ScaleOn.Checked = True Then
            ElseIf ScalieProfileOn.Checked = True Then
                For Each row As System.Windows.Forms.DataGridViewRow In DataGridChannel.Rows
                    If row.Cells(1).Value > MaxValProfile Then MaxValProfile = CDbl(row.Cells(1).Value)
                    If row.Cells(1).Value < MinValProfile Then MinValProfile = CDbl(row.Cells(1).Value)
                Next
            End If

            Warning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Stores the high PV in hart_float(11), mirroring PVLow_Leave.
    ''' </summary>
    Private Sub PVHigh_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PVHigh.Leave
        If Globals.loading = False Then
            hart_device_block_comms.hart_float(11) = PVHigh.Value
            load_display_message_floats()
            Warning.Visible = False

        End If
    End Sub
End Class
