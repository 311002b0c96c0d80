' Builds a sensor's linearisation profile from the input and output end values, loads RTD or
' thermocouple curve files chosen from lists, converts Celsius profile ends to other temperature
' units, and marks pending trim edits. Most handlers exit while the shared loading flag is True,
' so code that sets controls itself raises loading first to stop their change events from
' rewriting the configuration. Choices flow from the controls into HART_PROFILE_CONFIG,
' HART_RTD_CONFIG or HART_TC_CONFIG, then to the editor and the grid redraw. When connection is
' True they also go on to a device write, with Timer1 paused during the write. Per-sensor ranges
' live in in_min, in_max, min_process and max_process, with the RTD in slot 4 and the thermocouple
' in slot 3.
Partial Public Class VALNOTRA315
    Inherits System.Windows.Forms.Form

    Public terms36 As Boolean = False
    Public terms4 As Boolean = False
    Public terms5 As Boolean = False
    Public ohms_range As Boolean = False
    ''' <summary>
    ''' Raised only around the ToolStripButtonWrite_Click call made from
    ''' CboSelectSensor_SelectedIndexChanged, so the write can tell that it was started by a sensor
    ''' change.
    ''' </summary>
    Public gridLoad As Boolean = False

    Private last_minutes_elapsed_used As UInt64 = 0
    ''' <summary>
    ''' Each of these range arrays has indices 0 to 10; the curve loaders here fill slot 4 for the
    ''' RTD and slot 3 for the thermocouple.
    ''' </summary>
    Dim in_min(10) As Decimal
    Dim in_max(10) As Decimal
    Private input_units(5) As String
    Dim min_process(10) As Decimal
    Dim max_process(10) As Decimal
    Private str(6) As String
    ''' <summary>
    ''' Outer input ends of the profile. calculate_lin_profile extends the user's straight line out
    ''' to these points and stores them as the first and last profile inputs.
    ''' </summary>
    Private profile_in_min As Decimal = -100000000
    Private profile_in_max As Decimal = 100000000

    ' code for real time data.. 
    ' code changes for real time data plot..
    Dim log_state(150) As Byte
    ''' <summary>
    ''' Each log and chart array holds 151 entries, indices 0 to 150.
    ''' </summary>
    Dim log_PV(150) As Decimal
    Dim log_TV(150) As Decimal
    Dim log_mA(150) As Decimal

    Dim chart_PV(150) As Decimal
    Dim chart_TV(150) As Decimal
    Dim chart_mA(150) As Decimal
    Dim chart_state(150) As Decimal
    Dim log(150) As Decimal

    Dim PV As New DataVisualization.Charting.Series
    Dim status As New DataVisualization.Charting.Series

    ''' <summary>
    ''' Declared as Object, so the integer 1 is stored boxed.
    ''' </summary>
    Dim enabledTab As Object = 1

    Dim autoReadVis As Boolean = False
    Dim autoReadSecState As Integer = 1

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Writes a two-segment-plus-tails straight line into HART_PROFILE_CONFIG as four input/output
    ''' pairs: the lower outer point, the user's low point, the user's high point and the upper
    ''' outer point. The outer outputs are extrapolated with the same gain, so all four points lie
    ''' on one line.
    ''' </summary>
    Private Sub calculate_lin_profile()
        Dim gain As Decimal
        Dim sensor_type As Byte
        ' Leaves the profile untouched when config_input_byte(1) is 2.
        If HART_PROFILE_CONFIG.config_input_byte(1) = 2 Then
            Exit Sub
        End If

        sensor_type = hart_int(5)
        user_in_low = ProfileInLo.Value
        user_in_high = ProfileInHi.Value

        user_out_low = ProfileOutLo.Value
        user_out_high = ProfileOutHi.Value
        ' Equal input ends would divide by zero below, so the method returns before the existing
        ' profile points are cleared.
        If user_in_high = user_in_low Then Exit Sub

        Dim i As Byte
        ' Clears all 44 profile slots, indices 0 to 43, so no values from an earlier, longer
        ' profile remain.
        For i = 0 To 43
            HART_PROFILE_CONFIG.fp(i) = 0
        Next i
        ' ProfileInHi differs from ProfileInLo here (equal ends leave the profile as it was). For
        ' example, in 0..100 and out 32..212 give a gain of 1.8.
        gain = (user_out_high - user_out_low) / (user_in_high - user_in_low)

        HART_PROFILE_CONFIG.fp(0) = Format(profile_in_min, "####0.00")
        ' Extrapolated output at the lower outer input. With 0..100 mapped to 32..212, this is
        ' (-100000000 - 0) * 1.8 + 32 = -179999968.
        HART_PROFILE_CONFIG.fp(1) = Format((profile_in_min - user_in_low) * gain + user_out_low, "####0.00")
        HART_PROFILE_CONFIG.fp(2) = Format(user_in_low, "####0.00")
        HART_PROFILE_CONFIG.fp(3) = Format(user_out_low, "####0.00")
        HART_PROFILE_CONFIG.fp(4) = Format(user_in_high, "####0.00")
        HART_PROFILE_CONFIG.fp(5) = Format(user_out_high, "####0.00")
        HART_PROFILE_CONFIG.fp(6) = Format(profile_in_max, "####0.00")
        ' Same extrapolation at the upper outer input: (100000000 - 0) * 1.8 + 32 = 180000032 for
        ' the example above.
        HART_PROFILE_CONFIG.fp(7) = Format((profile_in_max - user_in_low) * gain + user_out_low, "####0.00")

        For i = 8 To 43
            HART_PROFILE_CONFIG.fp(i) = 0
        Next i

        ' Refreshes PV_units from the unit list before the units are copied into the profile.
        get_PV_units()
        HART_PROFILE_CONFIG.units = PV_units
        HART_PROFILE_CONFIG.config_input_float(0) = Format(profile_in_min, "####0.00")
        HART_PROFILE_CONFIG.config_input_float(1) = Format(profile_in_max, "####0.00")
        ' The stored output range is the pair of extrapolated outer outputs, not the user's output
        ' ends.
        HART_PROFILE_CONFIG.config_input_float(2) = HART_PROFILE_CONFIG.fp(1)
        HART_PROFILE_CONFIG.config_input_float(3) = HART_PROFILE_CONFIG.fp(7)
        HART_PROFILE_CONFIG.config_input_byte(0) = 1
        ' Records four profile points to match the four pairs written above. The segments control
        ' is set to the same count below.
        HART_PROFILE_CONFIG.config_input_byte(2) = 4
        HART_PROFILE_CONFIG.config_input_byte(3) = CboPVUnits.SelectedIndex
        get_PV_units()
        lblPVUnits.Text = PV_units
        ' While loading is False this also fires segments_ValueChanged, which stores the count
        ' again, redraws the grid and shows Warning.
        segments.Value = 4

        lblPV_Out_Range_Units.Text = PV_units
        ' Overwrites the label set on the line above, so it finally shows the unit list's text.
        lblPV_Out_Range_Units.Text = CboPVUnits.SelectedItem.ToString
        Draw_X_Y_Grid_1()
    End Sub

    ''' <summary>
    ''' Clears the process data, stores the chosen unit index in config_input_byte(3), and converts
    ''' that index into the PV_units text.
    ''' </summary>
    Private Sub get_PV_units()
        clear_process_data()
        Dim index As Integer
        index = CboPVUnits.SelectedIndex
        HART_PROFILE_CONFIG.config_input_byte(3) = CboPVUnits.SelectedIndex
        PV_units = Convert_to_PV_units(index)
    End Sub

    Private Sub segments_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles segments.ValueChanged
        If loading = True Then Exit Sub
        ' Stores the chosen segment count and redraws the grid. Warning then shows that the change
        ' has not yet been written.
        HART_PROFILE_CONFIG.config_input_byte(2) = Convert.ToInt32(segments.Value)
        Draw_X_Y_Grid_1()
        Warning.Visible = True
    End Sub

    Private Sub CboPVUnits_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboPVUnits.SelectedIndexChanged
        If loading Then Exit Sub
        ' The unit index is stored first; the profile is then rebuilt, sent by update_device and
        ' loaded back into the editor, in that order.
        HART_PROFILE_CONFIG.config_input_byte(3) = CboPVUnits.SelectedIndex
        calculate_lin_profile()
        update_device()
        config_to_editor()
    End Sub

    ''' <summary>
    ''' Picks an RTD curve file, loads it into HART_RTD_CONFIG, copies its input range into slot 4,
    ''' refreshes the form and, when connected, writes the sensor data to the device. Setting
    ''' loading to True for the whole run stops the handlers of the controls it changes from acting.
    ''' </summary>
    Private Sub cboRTD_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboRTD.SelectedIndexChanged
        Dim loadname As String
        Dim Supplier_data_folder As New specialfolder
        ' Any error does not stop this handler, but a missing or unreadable curve file stops it
        ' before the range copy and the device write.
        On Error Resume Next
        loadname = Nothing
        loading = True
        Cursor = Cursors.WaitCursor
        ' Indices 0 to 8 map to fixed files in the Master_Lin folder under the common application
        ' data folder.
        If cboRTD.SelectedIndex = 0 Then
            loadname = Supplier_data_folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name &
            "\USB Speed Link Data\USB_Link\Lin\Master_Lin\PT100_3851_C.xml"
        ElseIf cboRTD.SelectedIndex = 1 Then
            loadname = Supplier_data_folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name &
            "\USB Speed Link Data\USB_Link\Lin\Master_Lin\PT500_3851_C.xml"
        ElseIf cboRTD.SelectedIndex = 2 Then
            loadname = Supplier_data_folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name &
            "\USB Speed Link Data\USB_Link\Lin\Master_Lin\PT1000_3851_C.xml"
        ElseIf cboRTD.SelectedIndex = 3 Then
            loadname = Supplier_data_folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name &
            "\USB Speed Link Data\USB_Link\Lin\Master_Lin\NI100_C.xml"
        ElseIf cboRTD.SelectedIndex = 4 Then
            loadname = Supplier_data_folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name &
            "\USB Speed Link Data\USB_Link\Lin\Master_Lin\NI120_C.xml"
        ElseIf cboRTD.SelectedIndex = 5 Then
            loadname = Supplier_data_folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name &
            "\USB Speed Link Data\USB_Link\Lin\Master_Lin\NI1000_C.xml"
        ElseIf cboRTD.SelectedIndex = 6 Then
            loadname = Supplier_data_folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name &
            "\USB Speed Link Data\USB_Link\Lin\Master_Lin\CU53_C.xml"
        ElseIf cboRTD.SelectedIndex = 7 Then
            loadname = Supplier_data_folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name &
            "\USB Speed Link Data\USB_Link\Lin\Master_Lin\CU100_C.xml"
        ElseIf cboRTD.SelectedIndex = 8 Then
            loadname = Supplier_data_folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name &
            "\USB Speed Link Data\USB_Link\Lin\Master_Lin\CU1000_C.xml"
        ElseIf cboRTD.SelectedIndex = 9 Then
            ' open a file
            Welcome.LoadFileDialog.Title = "Open Existing File"
            Welcome.LoadFileDialog.InitialDirectory =
        Supplier_data_folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name &
        "\USB Speed Link Data\USB_Link\Lin\Extended_Lin\Resistance_Lin"

            Welcome.LoadFileDialog.FileName = "PT100_3851_C.xml"
            Welcome.LoadFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
            ' FilterIndex counts from 1, so this selects the second of the two identical XML
            ' filter entries.
            Welcome.LoadFileDialog.FilterIndex = 2
            Welcome.LoadFileDialog.RestoreDirectory = True

            If Welcome.LoadFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                loadname = Welcome.LoadFileDialog.FileName


            Else
                MessageBox.Show(" Error loading ")
                Cursor = Cursors.Default
                loading = False
                Exit Sub
            End If
        Else
            loadname = Supplier_data_folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name &
            "\USB Speed Link Data\USB_Link\Lin\Master_Lin\PT100_3851_C.xml"
        End If

        ' Clearing Err here means the check below sees only an error raised by get_hart_rtd_xml,
        ' not one left from the path building above.
        Err.Clear()
        get_hart_rtd_xml(loadname)
        If Err.Number <> 0 Then
            MessageBox.Show(" Error loading ")
            Cursor = Cursors.Default
            loading = False
            Exit Sub
        End If
        ' The loaded curve's input range is kept in full precision in in_min/in_max and rounded to
        ' one decimal in min_process/max_process.
        in_min(4) = HART_RTD_CONFIG.config_input_float(2)
        in_max(4) = HART_RTD_CONFIG.config_input_float(3)
        Cursor = Cursors.Default
        min_process(4) = Format(HART_RTD_CONFIG.config_input_float(2), "###0.0")
        max_process(4) = Format(HART_RTD_CONFIG.config_input_float(3), "###0.0")
        updateSensorRange()

        ' Hides the list and unchecks its toggle. Because loading is still True,
        ' Select_RTD_Type_CheckedChanged makes no further change.
        cboRTD.Visible = False
        Select_RTD_Type.Checked = False
        update_for_PV_signal_change()

        config_to_editor()

        update_hart_data()
        title = HART_RTD_CONFIG.title
        If connection = True Then
            ' write rtd settings to the device
            ' deactivate the refresh timer.. 
            Timer1.Enabled = False
            Refresh()
            Cursor = Cursors.WaitCursor
            ' select the name field to force the leave sub
            TextboxTag.Focus()
            clear_process_data()
            editor_to_config()
            Dim ret As FT_ERRORS
            ret = Command_WRITE_HART_SENSOR_DATA(dserial, HART_RTD_CONFIG, 1, 21248)
            If ret = FT_ERRORS.FT_OK Then
            Else
                MessageBox.Show("Operation did not work")
            End If
            ' The timer is turned back on whether the write worked or not.
            Timer1.Enabled = True
            Cursor = Cursors.Default
        End If
        loading = False
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Works like the RTD handler but for thermocouples: it uses the HART_TC_CONFIG configuration,
    ''' fills slot 3 of the ranges and passes its own code to the write.
    ''' </summary>
    Private Sub cboTC_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTC.SelectedIndexChanged
        Dim loadname As String
        Dim Supplier_data_folder As New specialfolder
        On Error Resume Next
        loadname = Nothing
        loading = True

        Cursor = Cursors.WaitCursor
        ' Indices 0 to 12 map to fixed thermocouple files, index 13 opens a file dialog, and any
        ' other index falls back to the index 0 file.
        If cboTC.SelectedIndex = 0 Then
            loadname = Supplier_data_folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name &
            "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_K_C.xml"
        ElseIf cboTC.SelectedIndex = 1 Then
            loadname = Supplier_data_folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name &
            "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_J_C.xml"
        ElseIf cboTC.SelectedIndex = 2 Then
            loadname = Supplier_data_folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name &
            "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_N_C.xml"
        ElseIf cboTC.SelectedIndex = 3 Then
            loadname = Supplier_data_folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name &
            "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_E_C.xml"
        ElseIf cboTC.SelectedIndex = 4 Then
            loadname = Supplier_data_folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name &
            "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_T_C.xml"
        ElseIf cboTC.SelectedIndex = 5 Then
            loadname = Supplier_data_folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name &
            "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_R_C.xml"
        ElseIf cboTC.SelectedIndex = 6 Then
            loadname = Supplier_data_folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name &
            "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_S_C.xml"
        ElseIf cboTC.SelectedIndex = 7 Then
            loadname = Supplier_data_folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name &
            "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_L_C.xml"
        ElseIf cboTC.SelectedIndex = 8 Then
            loadname = Supplier_data_folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name &
            "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_U_C.xml"
        ElseIf cboTC.SelectedIndex = 9 Then
            loadname = Supplier_data_folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name &
            "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_B_C.xml"
        ElseIf cboTC.SelectedIndex = 10 Then
            loadname = Supplier_data_folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name &
            "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_C_C.xml"
        ElseIf cboTC.SelectedIndex = 11 Then
            loadname = Supplier_data_folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name &
            "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_D_C.xml"
        ElseIf cboTC.SelectedIndex = 12 Then
            loadname = Supplier_data_folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name &
            "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_G_C.xml"
        ElseIf cboTC.SelectedIndex = 13 Then
            ' open a file
            Welcome.LoadFileDialog.Title = "Open Existing File"
            Welcome.LoadFileDialog.InitialDirectory =
        Supplier_data_folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name &
        "\USB Speed Link Data\USB_Link\Lin\Extended_Lin\Thermocouple_Lin"

            Welcome.LoadFileDialog.FileName = "Type_K_C.xml"
            Welcome.LoadFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
            Welcome.LoadFileDialog.FilterIndex = 2
            Welcome.LoadFileDialog.RestoreDirectory = True

            If Welcome.LoadFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                loadname = Welcome.LoadFileDialog.FileName
            Else
                MessageBox.Show(" Error loading ")
                Cursor = Cursors.Default
                loading = False
                Exit Sub
            End If
        Else
            loadname = Supplier_data_folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name &
            "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_K_C.xml"
        End If

        ' Only an error raised by get_hart_tc_xml can trigger the message and early exit.
        Err.Clear()
        get_hart_tc_xml(loadname)
        If Err.Number <> 0 Then
            MessageBox.Show(" Error loading ")
            Cursor = Cursors.Default
            loading = False
            Exit Sub
        End If
        in_min(3) = HART_TC_CONFIG.config_input_float(2)
        in_max(3) = HART_TC_CONFIG.config_input_float(3)
        Cursor = Cursors.Default
        min_process(3) = Format(HART_TC_CONFIG.config_input_float(2), "###0.0")
        max_process(3) = Format(HART_TC_CONFIG.config_input_float(3), "###0.0")
        updateSensorRange()

        cboTC.Visible = False
        Select_TC_Type.Checked = False
        update_for_PV_signal_change()
        config_to_editor()
        Cursor = Cursors.Default
        update_hart_data()
        title = HART_TC_CONFIG.title
        If connection = True Then
            ' write thermocouple settings to the device
            ' deactivate the refresh timer.. 
            Timer1.Enabled = False
            Refresh()
            Cursor = Cursors.WaitCursor
            ' select the name field to force the leave sub
            TextboxTag.Focus()
            clear_process_data()
            editor_to_config()
            Dim ret As FT_ERRORS
            ret = Command_WRITE_HART_SENSOR_DATA(dserial, HART_TC_CONFIG, 1, 21504)
            If ret = FT_ERRORS.FT_OK Then
            Else
                MessageBox.Show("Operation did not work")
            End If
            Timer1.Enabled = True
            Cursor = Cursors.Default
        End If
        ' Unlike the RTD handler, this one does not set the cursor back to default here after a
        ' connected write, since the write block already does that.
        loading = False
    End Sub

    ''' <summary>
    ''' Copies the input ends to the output ends unchanged (a one-to-one profile), selects unit
    ''' index 32 and then runs the value-changed handlers for the output and PV ends. Setting
    ''' SelectedIndex while loading is False also fires CboPVUnits_SelectedIndexChanged, which
    ''' rebuilds and sends the profile.
    ''' </summary>
    Private Sub DegC2DegC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DegC2DegC.Click
        If loading = True Then Exit Sub
        ProfileOutLo.Value = ProfileInLo.Value
        ProfileOutHi.Value = ProfileInHi.Value
        CboPVUnits.SelectedIndex = 32
        Refresh()
        loading = False
        ProfileOutLo_ValueChanged(sender, New System.EventArgs)
        ProfileOutHi_ValueChanged(sender, New System.EventArgs)
        PVLow_ValueChanged(sender, New System.EventArgs)
        PVHigh_ValueChanged(sender, New System.EventArgs)
    End Sub

    Private Sub DegC2DegF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DegC2DegF.Click
        If loading = True Then Exit Sub
        ' Celsius to Fahrenheit. For example, inputs 0..100 give outputs 32..212.
        ProfileOutLo.Value = (ProfileInLo.Value * 9 / 5) + 32
        ProfileOutHi.Value = (ProfileInHi.Value * 9 / 5) + 32
        CboPVUnits.SelectedIndex = 33
        Refresh()
        loading = False
        ProfileOutLo_ValueChanged(sender, New System.EventArgs)
        ProfileOutHi_ValueChanged(sender, New System.EventArgs)
        PVLow_ValueChanged(sender, New System.EventArgs)
        PVHigh_ValueChanged(sender, New System.EventArgs)
    End Sub

    Private Sub DegC2K_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DegC2K.Click
        If loading = True Then Exit Sub
        ' Celsius to Kelvin. For example, 0 gives 273.15 and 100 gives 373.15.
        ProfileOutLo.Value = Convert.ToDouble(ProfileInLo.Value) + 273.15
        ProfileOutHi.Value = Convert.ToDouble(ProfileInHi.Value) + 273.15
        CboPVUnits.SelectedIndex = 35
        loading = False
        Refresh()
        ProfileOutLo_ValueChanged(sender, New System.EventArgs)
        ProfileOutHi_ValueChanged(sender, New System.EventArgs)
        PVLow_ValueChanged(sender, New System.EventArgs)
        PVHigh_ValueChanged(sender, New System.EventArgs)
    End Sub

    Private Sub DegC2DegR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DegC2DegR.Click
        If loading = True Then Exit Sub
        ' Celsius to Rankine through Kelvin. For example, 0 gives (0 + 273.15) * 9 / 5 = 491.67.
        ProfileOutLo.Value = (Convert.ToDouble(ProfileInLo.Value) + 273.15) * 9 / 5
        ProfileOutHi.Value = (Convert.ToDouble(ProfileInHi.Value) + 273.15) * 9 / 5
        CboPVUnits.SelectedIndex = 34
        loading = False
        Refresh()
        ProfileOutLo_ValueChanged(sender, New System.EventArgs)
        ProfileOutHi_ValueChanged(sender, New System.EventArgs)
        PVLow_ValueChanged(sender, New System.EventArgs)
        PVHigh_ValueChanged(sender, New System.EventArgs)
    End Sub


    Dim MinValProfile As Double = 0
    Dim MaxValProfile As Double = 100

    ''' <summary>
    ''' Stores the chosen sensor index in hart_int(5), the same slot that calculate_lin_profile
    ''' reads, and then rebuilds the form and grid for the new signal. When connected, it writes the
    ''' configuration at once with gridLoad raised for that call only.
    ''' </summary>
    Private Sub CboSelectSensor_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CboSelectSensor.SelectedIndexChanged
        If loading = False Then
            ' Turns scaling off before the new sensor is applied.
            ScaleOff.Checked = True
            hart_int(5) = CboSelectSensor.SelectedIndex
            update_for_PV_signal_change()
            Draw_X_Y_Grid_1()
            If connection = True Then
                gridLoad = True
                ToolStripButtonWrite_Click(1, Nothing)
                gridLoad = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows the RTD curve list only while the box is checked. The check on loading stops this
    ''' handler from acting when the RTD loader unchecks the box itself.
    ''' </summary>
    Private Sub Select_RTD_Type_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Select_RTD_Type.CheckedChanged
        If loading Then Exit Sub
        If Select_RTD_Type.Checked = True Then
            cboRTD.Visible = True
        Else
            cboRTD.Visible = False
        End If
    End Sub

    Private Sub Select_TC_Type_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Select_TC_Type.CheckedChanged
        If loading Then Exit Sub
        If Select_TC_Type.Checked = True Then
            cboTC.Visible = True
        Else
            cboTC.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Leaving the trim field commits the value through update_hart_data and hides Warning, which
    ''' the matching ValueChanged handler showed.
    ''' </summary>
    Private Sub TrimOutLow_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrimOutLow.Leave

        If loading Then Exit Sub
        update_hart_data()
        Warning.Visible = False
    End Sub

    Private Sub TrimOutLow_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrimOutLow.ValueChanged
        If loading Then Exit Sub
        Warning.Visible = True
    End Sub

    Private Sub TrimOutHigh_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrimOutHigh.Leave
        If loading Then Exit Sub
        update_hart_data()
        Warning.Visible = False
    End Sub

    Private Sub TrimOutHigh_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrimOutHigh.ValueChanged
        If loading Then Exit Sub
        Warning.Visible = True
    End Sub

    ''' <summary>
    ''' Any clicked cell content marks the channel table as changed; this handler does not check
    ''' loading.
    ''' </summary>
    Private Sub DataGridChannel_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridChannel.CellContentClick
        Warning.Visible = True
    End Sub

    Private Sub DataGridChannel_RowPostPaint1(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs)
        Using b As New SolidBrush(DataGridChannel.RowHeadersDefaultCellStyle.ForeColor)
            ' VB turns the string "1" into a number and adds it to RowIndex, so row 0 shows "1"
            ' and row 4 shows "5". The number is drawn 20 pixels right of and 4 pixels below the
            ' row's top-left corner.
            e.Graphics.DrawString(e.RowIndex + (1).ToString(System.Globalization.CultureInfo.CurrentUICulture), DataGridChannel.DefaultCellStyle.Font, b, e.RowBounds.Location.X + 20, e.RowBounds.Location.Y + 4)
        End Using
    End Sub
End Class
