' Sets up the sensor-type and linearisation side of the device form. calculate_lin_profile turns
' the user's two input/output points into a four-point custom profile in HART_PROFILE_CONFIG. The
' RTD and thermocouple pickers load a table from XML into HART_RTD_CONFIG or HART_TC_CONFIG,
' refresh the editor and, when connected, write it to the device. The temperature buttons convert
' the output limits and re-run the value-changed handlers. The shared loading flag is set while a
' table loads, and most handlers check it so they do nothing during that time.
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Globalization
Imports System.Threading


Partial Public Class VALNOTRA210ATEX
    Inherits System.Windows.Forms.Form

#Region "global scope variables"
    ''' <summary>
    ''' Set True only around the ToolStripButtonWrite_Click call made from
    ''' CboSelectSensor_SelectedIndexChanged, and False at all other times.
    ''' </summary>
    Public gridLoad As Boolean = False
    Dim last_minutes_elapsed_used As ULong = 0
    ''' <summary>
    ''' Slot 4 receives the input limits of a loaded RTD table and slot 3 those of a thermocouple
    ''' table.
    ''' </summary>
    Dim in_min(10), in_max(10) As Decimal
    Dim input_units(5) As String
    ''' <summary>
    ''' Same limits as in_min/in_max for slots 3 and 4, but rendered by Format to one decimal place.
    ''' </summary>
    Dim min_process(10), max_process(10) As Decimal
    Dim str(6) As String
    ''' <summary>
    ''' These bounds become the outermost profile points, fp(0) and fp(6), in calculate_lin_profile.
    ''' </summary>
    Dim profile_in_min As Decimal = -100000000
    Dim profile_in_max As Decimal = 100000000
    Dim log_state(150) As Byte
    ''' <summary>
    ''' VB array bounds are inclusive, so each of these holds 151 entries, indexes 0 to 150.
    ''' </summary>
    Dim log_PV(150), log_TV(150), log_mA(150), chart_PV(150), chart_TV(150), chart_mA(150), chart_state(150), log(150) As Decimal
    ''' <summary>
    ''' With As New on a multi-name Dim, PV and status each get their own Series instance.
    ''' </summary>
    Dim PV, status As New Series

    Dim AlertAboutWrongDeviceShown As Boolean = False
    Dim MinValProfile As Double = 0.0
    Dim MaxValProfile As Double = 100.0
    Dim autoReadVis As Boolean = False
    Dim autoReadSecState As Integer = 1

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Fills fp with four (input, output) pairs in order: (profile_in_min, extrapolated),
    ''' (user_in_low, user_out_low), (user_in_high, user_out_high), (profile_in_max, extrapolated).
    ''' The outer outputs extend the straight line through the two user points. Example: inputs 0
    ''' and 100 mapped to outputs 0 and 200 give scaleFactor 2, so fp(1) = (-100000000 - 0) * 2 + 0
    ''' = -200000000 and fp(7) = 200000000.
    ''' </summary>
    Private Sub calculate_lin_profile()
        'This procedure calculates the correct compensation factors required by the device.


        If HART_PROFILE_CONFIG.config_input_byte(1) = 2 Then
            Exit Sub
        Else

            Dim i, dev_type As Byte
            Dim scaleFactor As Decimal
            'Calculate what is required for the compensation factors in the absence of Trimming.
            dev_type = hart_int(5)
            'User input values for the calibration points, as entered in the main menu.
            'Profile in is the working limits of the sensor.
            user_in_low = ProfileInLo.Value
            ' user_in_low and the other user_ values are not declared here, so their type and
            ' scope lie outside this procedure.
            user_in_high = ProfileInHi.Value
            user_out_low = ProfileOutLo.Value
            user_out_high = ProfileOutHi.Value
            ' Equal input points would make the scale factor divide by zero. Leaving here, before
            ' fp is cleared, keeps the previous profile intact.
            If user_in_high = user_in_low Then Exit Sub

            'Clear the calibration data.

            For i = 0 To 43
                HART_PROFILE_CONFIG.fp(i) = 0
            Next i

            'Assign the user values to the sensor calibration values.
            'Low limit
            'Calculate the correct scaling factor.
            scaleFactor = (user_out_high - user_out_low) / (user_in_high - user_in_low)

            'Min input
            'Calculates values for the out(min) input(min) channel values to be used in the
            'calibration of the VALNOTRA210ATEX and other digital devices.
            'These values have been compensated only for the input values as required by the HW.
            ' This adds a complication for TC inputs as the LT is expecting TC values and not the
            'output mV reading that is being modified. The TC values need to be entered manually after
            'calculations have been completed.
            HART_PROFILE_CONFIG.fp(0) = Format(profile_in_min, "####0.00")
            ' Output at the lowest sensor value, found by following the user line from user_in_low
            ' back down to profile_in_min.
            HART_PROFILE_CONFIG.fp(1) = Format((profile_in_min - user_in_low) * scaleFactor + user_out_low, "####0.00")
            'These are the input user values as entered in the lin menu for the selected input range.
            HART_PROFILE_CONFIG.fp(2) = Format(user_in_low, "####0.00")
            'This value is used by the HW to calculate corrective factors.
            HART_PROFILE_CONFIG.fp(3) = Format(user_out_low, "####0.00")

            'Max Input
            'Calculates values for the out(max) input(max) channel values to be used in the
            'calibration of the VALNOTRA210ATEX and other digital devices.
            'These values have been compensated only for the input values as required by the HW.
            'This adds a complication for TC inputs as the LT is expecting TC values and not the
            'output mV reading that is being modified. The TC values need to be entered manually after
            'calculations have been completed.
            HART_PROFILE_CONFIG.fp(4) = Format(user_in_high, "####0.00")
            'This value is used by the HW to calculate corrective factors.
            HART_PROFILE_CONFIG.fp(5) = Format(user_out_high, "####0.00")
            ' Each fp value is produced by Format with two decimals before assignment, as for the
            ' points above.
            HART_PROFILE_CONFIG.fp(6) = Format(profile_in_max, "####0.00")
            'This value is used by the HW to calculate corrective factors.
            HART_PROFILE_CONFIG.fp(7) = Format(((profile_in_max - user_in_low) * scaleFactor) + user_out_low, "####0.00")

            'Clear data that is not required.
            For i = 8 To 43
                HART_PROFILE_CONFIG.fp(i) = 0
            Next i


            ' get_PV_units also clears process data and writes the units index into
            ' config_input_byte(3) before PV_units is read here.
            get_PV_units()
            HART_PROFILE_CONFIG.units = PV_units

            'load config_input array with default values for this device
            HART_PROFILE_CONFIG.config_input_float(0) = Format(profile_in_min, "####0.00")  'The lowest possible value of the type of sensor.
            HART_PROFILE_CONFIG.config_input_float(1) = Format(profile_in_max, "####0.00") ' The highest possible value of the type of sensor.

            ' The output range stored with the profile is the pair of extrapolated outputs, not
            ' the user's output limits.
            HART_PROFILE_CONFIG.config_input_float(2) = HART_PROFILE_CONFIG.fp(1)
            HART_PROFILE_CONFIG.config_input_float(3) = HART_PROFILE_CONFIG.fp(7)

            HART_PROFILE_CONFIG.config_input_byte(0) = 1  'Normal polarity.
            HART_PROFILE_CONFIG.config_input_byte(2) = 4 'Custom profile.

            HART_PROFILE_CONFIG.config_input_byte(3) = CboPVUnits.SelectedIndex


            ' This runs get_PV_units again, including clear_process_data, so the label shows the
            ' units taken from the current combo selection.
            get_PV_units()
            lblPVUnits.Text = PV_units
            ' Four matches the four points written above. If the value actually changes and
            ' loading is False, segments_ValueChanged stores it in the profile and redraws the
            ' grid.
            segments.Value = 4
            lblPV_Out_Range_Units.Text = PV_units
            ' This assignment replaces the one on the previous line, so the label shows the
            ' combo's item text.
            lblPV_Out_Range_Units.Text = CboPVUnits.SelectedItem.ToString
            Draw_X_Y_Grid_1()

        End If
    End Sub

    ''' <summary>
    ''' Keeps the units index in the profile and the PV_units text in step with CboPVUnits. It
    ''' clears process data first, on every call.
    ''' </summary>
    Private Sub get_PV_units()
        clear_process_data()
        Dim i As Integer = CboPVUnits.SelectedIndex
        HART_PROFILE_CONFIG.config_input_byte(3) = CboPVUnits.SelectedIndex
        PV_units = Convert_to_PV_units(i)
    End Sub

    ''' <summary>
    ''' Copies the segment count into the profile byte at E_PROFILE_SEGMENTS. It then shows Warning,
    ''' which TrimOutLow_Leave and TrimOutHigh_Leave hide again after update_hart_data.
    ''' </summary>
    Private Sub segments_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles segments.ValueChanged
        If Not loading Then
            HART_PROFILE_CONFIG.config_input_byte(HART_PROFILE.E_PROFILE_SEGMENTS) = Convert.ToInt32(segments.Value)
            Draw_X_Y_Grid_1()
            Warning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' A user change of units rebuilds the linear profile with the new units and then calls
    ''' update_device. The DegC2* buttons also reach this handler when they change SelectedIndex.
    ''' </summary>
    Private Sub CboPVUnits_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboPVUnits.SelectedIndexChanged

        If Not loading Then
            HART_PROFILE_CONFIG.config_input_byte(3) = CboPVUnits.SelectedIndex
            calculate_lin_profile()
            update_device()

        End If
    End Sub

    ''' <summary>
    ''' Loads an RTD table chosen from cboRTD into HART_RTD_CONFIG. It pushes the table's input
    ''' range into the editor and, if a device is connected, writes the table with code &amp;H5300.
    ''' </summary>
    Private Sub cboRTD_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboRTD.SelectedIndexChanged
        Dim fname As String
        Dim fldr As New specialfolder

        ' Any failure below is skipped and execution goes on, but a failing table load stops before
        ' the device write, with loading and the cursor reset.
        On Error Resume Next


        fname = Nothing
        ' While loading is True, the segments, units and check-box handlers do nothing, so
        ' refreshing the editor below does not trigger recalculation or device writes.
        loading = True

        Me.Cursor = Cursors.WaitCursor

        ' Indexes 0 to 8 map to fixed master tables and 9 opens a file dialog. Any other index,
        ' including -1 when nothing is selected, falls back to the PT100 table.
        If cboRTD.SelectedIndex = 0 Then
            fname = (fldr.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Master_Lin\PT100_3851_C.xml")
        ElseIf cboRTD.SelectedIndex = 1 Then
            fname = (fldr.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Master_Lin\PT500_3851_C.xml")
        ElseIf cboRTD.SelectedIndex = 2 Then
            fname = (fldr.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Master_Lin\PT1000_3851_C.xml")
        ElseIf cboRTD.SelectedIndex = 3 Then
            fname = (fldr.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Master_Lin\NI100_C.xml")
        ElseIf cboRTD.SelectedIndex = 4 Then
            fname = (fldr.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Master_Lin\NI120_C.xml")
        ElseIf cboRTD.SelectedIndex = 5 Then
            fname = (fldr.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Master_Lin\NI1000_C.xml")
        ElseIf cboRTD.SelectedIndex = 6 Then
            fname = (fldr.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Master_Lin\CU53_C.xml")
        ElseIf cboRTD.SelectedIndex = 7 Then
            fname = (fldr.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Master_Lin\CU100_C.xml")
        ElseIf cboRTD.SelectedIndex = 8 Then
            fname = (fldr.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Master_Lin\CU1000_C.xml")
        ElseIf cboRTD.SelectedIndex = 9 Then
            With Welcome.LoadFileDialog
                .Title = "Open Existing File"
                .InitialDirectory = (fldr.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Extended_Lin\Resistance_Lin")
                .FileName = "PT100_3851_C.xml"
                ' FilterIndex is 1-based, so 2 selects the second of the two identical filter
                ' entries.
                .Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
                .FilterIndex = 2
                .RestoreDirectory = True

                ' Cancelling the dialog is reported as a load error and leaves before any state
                ' changes, after restoring the cursor and clearing loading.
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    fname = Welcome.LoadFileDialog.FileName
                Else
                    MessageBox.Show(" Error loading ")
                    Me.Cursor = Cursors.Default
                    loading = False
                    Exit Sub
                End If
            End With
        Else
            fname = (fldr.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Master_Lin\PT100_3851_C.xml")
        End If
        ' Resetting Err here means only a failure raised inside get_hart_rtd_xml can stop the
        ' handler at the check below.
        Err.Clear()
        get_hart_rtd_xml(fname)
        If Err.Number <> 0 Then
            MessageBox.Show(" Error loading ")
            Me.Cursor = Cursors.Default
            loading = False
            Exit Sub
        End If

        ' config_input_float(2) and (3) of the loaded table hold its input limits. They are copied
        ' raw into in_min/in_max and rounded into min_process/max_process.
        in_min(4) = HART_RTD_CONFIG.config_input_float(2)
        in_max(4) = HART_RTD_CONFIG.config_input_float(3)

        Me.Cursor = Cursors.Default
        min_process(4) = Format(HART_RTD_CONFIG.config_input_float(2), "###0.0")
        max_process(4) = Format(HART_RTD_CONFIG.config_input_float(3), "###0.0")
        updateSensorRange()
        ' The combo is hidden and the check box cleared directly, because
        ' Select_RTD_Type_CheckedChanged ignores changes while loading is True.
        cboRTD.Visible = False
        Select_RTD_Type.Checked = False
        update_for_PV_signal_change()
        config_to_editor()
        update_hart_data()
        title = HART_RTD_CONFIG.title
        ' The device write happens only when connected; otherwise the table stays in the editor
        ' only.
        If connection Then

            ' Timer1 is stopped for the whole write and started again afterwards whatever the
            ' result, so its tick handler cannot run mid-write.
            Timer1.Enabled = False
            TextboxTag.Focus()
            Refresh()

            Me.Cursor = Cursors.WaitCursor
            clear_process_data()
            editor_to_config()

            ' The RTD path passes &H5300 where the thermocouple path passes &H5400. Any result
            ' other than FT_OK only shows a message and changes nothing else.
            Dim Res As FT_ERRORS = Command_WRITE_HART_SENSOR_DATA(dserial, HART_RTD_CONFIG, 1, &H5300)
            If Res = FT_ERRORS.FT_OK Then
            Else
                MessageBox.Show("Operation did not work")
            End If

            Timer1.Enabled = True

            Me.Cursor = Cursors.Default
        End If

        ' Reached after a write or when not connected. Because of On Error Resume Next, errors
        ' after the table load also end up here.
        loading = False
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Thermocouple counterpart of cboRTD_SelectedIndexChanged, with the same error handling,
    ''' loading guard and write sequence.
    ''' </summary>
    Private Sub cboTC_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTC.SelectedIndexChanged
        Dim fname As String
        Dim fldr As New specialfolder

        On Error Resume Next


        fname = Nothing
        loading = True

        Me.Cursor = Cursors.WaitCursor

        ' Indexes 0 to 12 map to fixed master tables and 13 opens a file dialog. Any other index
        ' falls back to the Type K table.
        If cboTC.SelectedIndex = 0 Then
            fname = (fldr.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_K_C.xml")
        ElseIf cboTC.SelectedIndex = 1 Then
            fname = (fldr.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_J_C.xml")
        ElseIf cboTC.SelectedIndex = 2 Then
            fname = (fldr.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_N_C.xml")
        ElseIf cboTC.SelectedIndex = 3 Then
            fname = (fldr.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_E_C.xml")
        ElseIf cboTC.SelectedIndex = 4 Then
            fname = (fldr.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_T_C.xml")
        ElseIf cboTC.SelectedIndex = 5 Then
            fname = (fldr.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_R_C.xml")
        ElseIf cboTC.SelectedIndex = 6 Then
            fname = (fldr.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_S_C.xml")
        ElseIf cboTC.SelectedIndex = 7 Then
            fname = (fldr.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_L_C.xml")
        ElseIf cboTC.SelectedIndex = 8 Then
            fname = (fldr.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_U_C.xml")
        ElseIf cboTC.SelectedIndex = 9 Then
            fname = (fldr.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_B_C.xml")
        ElseIf cboTC.SelectedIndex = 10 Then
            fname = (fldr.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_C_C.xml")
        ElseIf cboTC.SelectedIndex = 11 Then
            fname = (fldr.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_D_C.xml")
        ElseIf cboTC.SelectedIndex = 12 Then
            fname = (fldr.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_G_C.xml")
        ElseIf cboTC.SelectedIndex = 13 Then
            With Welcome.LoadFileDialog
                .Title = "Open Existing File"
                .InitialDirectory = (fldr.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Extended_Lin\Thermocouple_Lin")
                .FileName = "Type_K_C.xml"
                .Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
                .FilterIndex = 2
                .RestoreDirectory = True

                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    fname = Welcome.LoadFileDialog.FileName
                Else
                    MessageBox.Show(" Error loading ")
                    Me.Cursor = Cursors.Default
                    loading = False
                    Exit Sub
                End If
            End With
        Else
            fname = (fldr.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_K_C.xml")
        End If
        ' As in the RTD path, only an error raised by get_hart_tc_xml stops the handler.
        Err.Clear()
        get_hart_tc_xml(fname)
        If Err.Number <> 0 Then
            MessageBox.Show(" Error loading ")
            Me.Cursor = Cursors.Default
            loading = False
            Exit Sub
        End If

        ' Slot 3 of the limit arrays belongs to thermocouple tables.
        in_min(3) = HART_TC_CONFIG.config_input_float(2)
        in_max(3) = HART_TC_CONFIG.config_input_float(3)

        Me.Cursor = Cursors.Default
        min_process(3) = Format(HART_TC_CONFIG.config_input_float(2), "###0.0")
        max_process(3) = Format(HART_TC_CONFIG.config_input_float(3), "###0.0")
        updateSensorRange()

        cboTC.Visible = False
        Select_TC_Type.Checked = False
        update_for_PV_signal_change()
        config_to_editor()
        Me.Cursor = Cursors.Default
        update_hart_data()


        title = HART_TC_CONFIG.title
        If connection Then
            Timer1.Enabled = False
            TextboxTag.Focus()
            Refresh()

            Me.Cursor = Cursors.WaitCursor
            clear_process_data()
            editor_to_config()

            ' The thermocouple table is written with &H5400.
            Dim Res As FT_ERRORS = Command_WRITE_HART_SENSOR_DATA(dserial, HART_TC_CONFIG, 1, &H5400)
            If Res = FT_ERRORS.FT_OK Then
            Else
                MessageBox.Show("Operation did not work")
            End If

            Timer1.Enabled = True

            Me.Cursor = Cursors.Default
        End If


        ' The cursor has already been restored on every path above, so only loading needs
        ' resetting here.
        loading = False

    End Sub

    ''' <summary>
    ''' Copies the input limits unchanged to the output limits and selects units index 32. Setting
    ''' SelectedIndex runs CboPVUnits_SelectedIndexChanged if the index changes. The value-changed
    ''' handlers are then called directly so their effects apply even when no value changed.
    ''' </summary>
    Private Sub DegC2DegC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DegC2DegC.Click

        If Not loading Then

            ProfileOutLo.Value = ProfileInLo.Value
            ProfileOutHi.Value = ProfileInHi.Value

            CboPVUnits.SelectedIndex = 32

            Refresh()

            ' This sits inside the Not loading branch, so loading is already False here.
            loading = False
            ProfileOutLo_ValueChanged(sender, New System.EventArgs)
            ProfileOutHi_ValueChanged(sender, New System.EventArgs)
            PVLow_ValueChanged(sender, New System.EventArgs)
            PVHigh_ValueChanged(sender, New System.EventArgs)

        End If
    End Sub

    Private Sub DegC2DegF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DegC2DegF.Click

        If Not loading Then

            ' Example: input limits 0 and 100 give output limits 32 and 212.
            ProfileOutLo.Value = (ProfileInLo.Value * 9 / 5) + 32
            ProfileOutHi.Value = (ProfileInHi.Value * 9 / 5) + 32

            CboPVUnits.SelectedIndex = 33

            Refresh()

            loading = False
            ProfileOutLo_ValueChanged(sender, New System.EventArgs)
            ProfileOutHi_ValueChanged(sender, New System.EventArgs)
            PVLow_ValueChanged(sender, New System.EventArgs)
            PVHigh_ValueChanged(sender, New System.EventArgs)
        End If
    End Sub

    ''' <summary>
    ''' Same sequence as DegC2DegC_Click, with an offset conversion and units index 35.
    ''' </summary>
    Private Sub DegC2K_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DegC2K.Click

        If Not loading Then

            ' Example: an input limit of 0 gives 273.15 and 100 gives 373.15.
            ProfileOutLo.Value = Convert.ToDouble(ProfileInLo.Value) + 273.15
            ProfileOutHi.Value = Convert.ToDouble(ProfileInHi.Value) + 273.15

            CboPVUnits.SelectedIndex = 35

            loading = False
            Refresh()
            ProfileOutLo_ValueChanged(sender, New System.EventArgs)
            ProfileOutHi_ValueChanged(sender, New System.EventArgs)
            PVLow_ValueChanged(sender, New System.EventArgs)
            PVHigh_ValueChanged(sender, New System.EventArgs)
        End If
    End Sub

    ''' <summary>
    ''' Same sequence as the other buttons, with units index 34.
    ''' </summary>
    Private Sub DegC2DegR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DegC2DegR.Click

        If Not loading Then


            ' The offset is added before scaling, so 0 gives 491.67 and 100 gives 671.67.
            ProfileOutLo.Value = (Convert.ToDouble(ProfileInLo.Value) + 273.15) * 9 / 5
            ProfileOutHi.Value = (Convert.ToDouble(ProfileInHi.Value) + 273.15) * 9 / 5

            CboPVUnits.SelectedIndex = 34

            loading = False
            Refresh()
            ProfileOutLo_ValueChanged(sender, New System.EventArgs)
            ProfileOutHi_ValueChanged(sender, New System.EventArgs)
            PVLow_ValueChanged(sender, New System.EventArgs)
            PVHigh_ValueChanged(sender, New System.EventArgs)
        End If

    End Sub

    ''' <summary>
    ''' Scaling is switched off first. The sensor index goes into hart_int(5), which
    ''' calculate_lin_profile later reads. When connected, the configuration is written through the
    ''' toolbar write handler with gridLoad raised for the duration of that call.
    ''' </summary>
    Private Sub CboSelectSensor_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboSelectSensor.SelectedIndexChanged
        If Not loading Then
            ScaleOff.Checked = True
            hart_int(5) = CboSelectSensor.SelectedIndex
            update_for_PV_signal_change()
            Draw_X_Y_Grid_1()
            If connection Then
                gridLoad = True
                ToolStripButtonWrite_Click(1, Nothing)
                gridLoad = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only shows or hides cboRTD. The table itself loads when an item is picked in cboRTD.
    ''' </summary>
    Private Sub Select_RTD_Type_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Select_RTD_Type.CheckedChanged

        If Not loading Then

            If Select_RTD_Type.Checked Then
                cboRTD.Visible = True
            Else
                cboRTD.Visible = False

            End If
        End If
    End Sub

    ''' <summary>
    ''' Only shows or hides cboTC, mirroring Select_RTD_Type_CheckedChanged.
    ''' </summary>
    Private Sub Select_TC_Type_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Select_TC_Type.CheckedChanged

        If Not loading Then

            If Select_TC_Type.Checked Then
                cboTC.Visible = True
            Else
                cboTC.Visible = False

            End If
        End If
    End Sub

    ''' <summary>
    ''' The trim handlers carry no Handles clause, so they run only if attached with AddHandler.
    ''' Leaving a trim field pushes the data with update_hart_data and hides the warning that a
    ''' value change showed.
    ''' </summary>
    Private Sub TrimOutLow_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not loading Then
            update_hart_data()
            Warning.Visible = False
        End If
    End Sub

    Private Sub TrimOutLow_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not loading Then
            Warning.Visible = True
        End If
    End Sub

    Private Sub TrimOutHigh_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not loading Then
            update_hart_data()
            Warning.Visible = False
        End If
    End Sub

    Private Sub TrimOutHigh_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not loading Then
            Warning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Any click on cell content marks the settings as changed by showing Warning.
    ''' </summary>
    Private Sub DataGridChannel_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridChannel.CellContentClick
        Warning.Visible = True
    End Sub

    ''' <summary>
    ''' The + adds the string "1" numerically to the zero-based row index, so row 0 is labelled 1.
    ''' The sum is converted back to text for DrawString and drawn 20 px right and 4 px down from
    ''' the row's top-left corner.
    ''' </summary>
    Private Sub DataGridChannel_RowPostPaint1(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs)
        Using b As SolidBrush = New SolidBrush(DataGridChannel.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString(e.RowIndex + (1).ToString(CultureInfo.CurrentUICulture), DataGridChannel.DefaultCellStyle.Font, b, e.RowBounds.Location.X + 20, e.RowBounds.Location.Y + 4)
        End Using
    End Sub

End Class
