' Manages sensor-type selection and the linear output profile for the device form. Choosing an RTD
' or thermocouple entry builds a path to an XML linearisation file under the common application
' data folder, or asks for one with a file dialog. It loads that file into a global config, copies
' the file's range into the per-sensor arrays, refreshes the editor and, when connected, writes
' the config to the device with Timer1 paused. calculate_lin_profile turns the user's input and
' output ranges into chart points in Globals.HART_PROFILE_CONFIG. Globals.loading is the shared
' guard: most handlers return at once while it is True, and the two load handlers hold it True
' while they change other controls.
Imports System.IO
Imports System.IO.Ports
Imports FTD2XX_NET
Partial Public Class VALNOTRA1615
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to True only around the write call in CboSelectSensor_SelectedIndexChanged and cleared
    ''' straight after. Being Public, it can be read outside the form while that write runs.
    ''' </summary>
    Public gridLoad As Boolean = False
    Private last_minutes_elapsed_used As ULong = 0
    ''' <summary>
    ''' Slot 3 holds the thermocouple range and slot 4 the RTD range, taken from
    ''' config_input_float(2) and (3) of the loaded file; the array has indexes 0 to 10.
    ''' </summary>
    Dim in_min(10) As Decimal
    Dim in_max(10) As Decimal
    Dim input_units(5) As String
    ''' <summary>
    ''' Filled with the same file range as in_min/in_max, but passed through Format with "###0.0"
    ''' first, so the stored value is rounded to one decimal place.
    ''' </summary>
    Dim min_process(10) As Decimal
    Dim max_process(10) As Decimal
    Dim str(6) As String
    ''' <summary>
    ''' Becomes fp(0) and config_input_float(0) in calculate_lin_profile, so the first chart point
    ''' sits here and the first segment is extrapolated out to it.
    ''' </summary>
    Private profile_in_min As Decimal = -100000000  ' set some default values to show something on the chart
    Private profile_in_max As Decimal = 100000000
    ''' <summary>
    ''' These four are overwritten from the ProfileIn/ProfileOut controls each time
    ''' calculate_lin_profile runs; between runs they keep the last values used.
    ''' </summary>
    Private user_in_low As Decimal             ' user log of user selected input range
    Private user_in_high As Decimal
    Private user_out_low As Decimal
    Private user_out_high As Decimal
    Dim title As String
    Dim log_state(150) As Byte
    Dim log_PV(150), log_TV(150), log_mA(150) As Decimal
    Dim chart_PV(150), chart_TV(150), chart_mA(150), chart_state(150) As Decimal ' note that an extra point is placed on the charts for PV, TV, mA and state

    Dim log(150) As Decimal
    Private PV As New DataVisualization.Charting.Series
    Private status As New DataVisualization.Charting.Series
    Dim MinValProfile As Double = 0          ' stores min process value of charts in degrees C
    Dim MaxValProfile As Double = 100       ' stores max process value of charts in degrees C
    Dim autoReadVis As Boolean = False
    Dim autoReadSecState As Integer = 1

    Friend WithEvents Select_TC_Type As System.Windows.Forms.CheckBox
    Friend WithEvents cboTC As System.Windows.Forms.ComboBox
    Friend WithEvents Select_RTD_Type As System.Windows.Forms.CheckBox
    Friend WithEvents cboRTD As System.Windows.Forms.ComboBox
    Friend WithEvents ProfileInHi As System.Windows.Forms.NumericUpDown
    Friend WithEvents ProfileInLo As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblPVUnits As System.Windows.Forms.Label

    Public Sub New()
        InitializeComponent()
    End Sub

#Region " Code for add any Excel function "
    ''' <summary>
    ''' Builds a straight-line profile as four x/y pairs in fp(0..7): (profile_in_min, extrapolated
    ''' output), (user_in_low, user_out_low), (user_in_high, user_out_high), (profile_in_max,
    ''' extrapolated output). It zeroes fp(8..43), stores units and chart limits, sets the segment
    ''' count to 4 and redraws the grid. It returns without changing anything when
    ''' config_input_byte(1) is 2 or the input range has zero width.
    ''' </summary>
    Private Sub calculate_lin_profile()
        ' Case 2 is the only branch, so every other value of config_input_byte(1) goes on to
        ' compute the profile.
        Select Case Globals.HART_PROFILE_CONFIG.config_input_byte(1)
            Case 2
                Exit Sub

        End Select

        Dim slope As Decimal
        Dim sensor As Byte = hart_device_block_comms.hart_int(5)
        user_in_low = ProfileInLo.Value
        user_in_high = ProfileInHi.Value
        user_out_low = ProfileOutLo.Value
        user_out_high = ProfileOutHi.Value
        ' Guards the slope division below. Checking here also means fp is left untouched, rather
        ' than being zeroed, when the range is empty.
        If user_in_high = user_in_low Then Exit Sub

        ' The Byte counter covers 44 entries, fp(0) to fp(43).
        For x As Byte = 0 To 43
            Globals.HART_PROFILE_CONFIG.fp(x) = 0
        Next x

        ' create profile chart
        slope = ((user_out_high - user_out_low) / (user_in_high - user_in_low))
        ' The slope comes from the user ranges. Equal input low and high have left the routine
        ' above. For example, input 0 to 100 mapped to 4 to 20 gives a slope of 0.16.
        Globals.HART_PROFILE_CONFIG.fp(0) = Format(profile_in_min, "####0.00")                                                                        ' minimum hart sensor value for chart
        ' The output at the chart's left end, extended along the same line. With input 0 to 100
        ' mapped to 4 to 20 and the default -100000000, this is -100000000 * 0.16 + 4 =
        ' -15999996.00.
        Globals.HART_PROFILE_CONFIG.fp(1) = Format(((profile_in_min - user_in_low) * slope) + user_out_low, "####0.00")  ' input value
        Globals.HART_PROFILE_CONFIG.fp(2) = Format(user_in_low, "####0.00")                                                                            ' start of active region
        Globals.HART_PROFILE_CONFIG.fp(3) = Format(user_out_low, "####0.00")                                                                           ' start of active region
        Globals.HART_PROFILE_CONFIG.fp(4) = Format(user_in_high, "####0.00")                                                                           ' end of active region
        Globals.HART_PROFILE_CONFIG.fp(5) = Format(user_out_high, "####0.00")                                                                         ' end of active region
        Globals.HART_PROFILE_CONFIG.fp(6) = Format(profile_in_max, "####0.00")                                                                        ' maximum hart sensor value for chart
        ' The same extension at the right end: with the example ranges and the default 100000000,
        ' this is 100000000 * 0.16 + 4 = 16000004.00.
        Globals.HART_PROFILE_CONFIG.fp(7) = Format(((profile_in_max - user_in_low) * slope) + user_out_low, "####0.00")

        ' clear unused chart data
        For x As Byte = 8 To 43
            Globals.HART_PROFILE_CONFIG.fp(x) = 0
        Next x
        ' get_PV_units also calls clear_process_data and writes config_input_byte(3), so every
        ' profile rebuild clears the process data.
        get_PV_units()
        Globals.HART_PROFILE_CONFIG.units = PV_units   ' actual units being displayed on device so that their label can be printed on the excel chart
        ' Floats 0 and 1 hold the chart's input limits; floats 2 and 3 repeat the extrapolated
        ' outputs at those limits from fp(1) and fp(7).
        Globals.HART_PROFILE_CONFIG.config_input_float(0) = Format(profile_in_min, "####0.00")
        Globals.HART_PROFILE_CONFIG.config_input_float(1) = Format(profile_in_max, "####0.00")
        Globals.HART_PROFILE_CONFIG.config_input_float(2) = Globals.HART_PROFILE_CONFIG.fp(1)
        Globals.HART_PROFILE_CONFIG.config_input_float(3) = Globals.HART_PROFILE_CONFIG.fp(7)
        Globals.HART_PROFILE_CONFIG.config_input_byte(0) = 1      ' set the profile flag as true
        Globals.HART_PROFILE_CONFIG.config_input_byte(2) = 4      ' number of segments set to 4
        Globals.HART_PROFILE_CONFIG.config_input_byte(3) = CboPVUnits.SelectedIndex      ' selected units for profile
        get_PV_units()
        lblPVUnits.Text = PV_units
        ' Assigning a new value raises segments_ValueChanged unless Globals.loading is set. That
        ' handler rewrites config_input_byte(2) from the control, redraws the grid and shows
        ' Warning.
        segments.Value = 4
        lblPV_Out_Range_Units.Text = PV_units
        lblPV_Out_Range_Units.Text = CboPVUnits.SelectedItem.ToString
        ' Runs last, so the chart is drawn from the fp points and unit labels set above.
        Draw_X_Y_Grid_1()
    End Sub
#End Region

    ''' <summary>
    ''' Converts the selected index of CboPVUnits through Convert_to_PV_units into the form's
    ''' PV_units field. It also stores that index as the profile unit byte and clears the process
    ''' data first.
    ''' </summary>
    Private Sub get_PV_units()
        clear_process_data()
        Dim unit As Integer = CboPVUnits.SelectedIndex
        Globals.HART_PROFILE_CONFIG.config_input_byte(3) = CboPVUnits.SelectedIndex
        PV_units = Convert_to_PV_units(unit)
    End Sub

    ''' <summary>
    ''' Ignored while loading. Otherwise it stores the new segment count in the profile config,
    ''' redraws, and shows Warning so the user sees that the change is not yet applied.
    ''' </summary>
    Private Sub segments_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles segments.ValueChanged
        If Globals.loading = True Then Exit Sub
        Globals.HART_PROFILE_CONFIG.config_input_byte(2) = Convert.ToInt32(segments.Value)
        Draw_X_Y_Grid_1()
        Warning.Visible = True
    End Sub

    ''' <summary>
    ''' Also reached when the DegC2* buttons set SelectedIndex. It records the unit, rebuilds the
    ''' profile from the current ranges and then calls update_device.
    ''' </summary>
    Private Sub CboPVUnits_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CboPVUnits.SelectedIndexChanged
        If Globals.loading = True Then Exit Sub
        Globals.HART_PROFILE_CONFIG.config_input_byte(3) = CboPVUnits.SelectedIndex   ' set the profile unit
        calculate_lin_profile()
        update_device()
    End Sub


    ''' <summary>
    ''' Loads an RTD linearisation file and applies it. Indexes 0 to 8 pick fixed files in
    ''' Master_Lin, and index 9 opens a file dialog on Extended_Lin\Resistance_Lin. Any other index,
    ''' including -1 when nothing is selected, falls back to the index 0 file. Each early exit puts
    ''' the cursor back and clears Globals.loading.
    ''' </summary>
    Private Sub cboRTD_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboRTD.SelectedIndexChanged
        Dim specialfolder As New specialfolder
        Dim filename As String
        ' With On Error Resume Next, a failing statement is skipped and the following steps
        ' still run, but a failing table load stops before the device write below.
        On Error Resume Next
        filename = Nothing
        ' Held True until the end, so handlers fired by control changes made here, such as
        ' Select_RTD_Type.Checked, return without acting.
        Globals.loading = True
        Me.Cursor = Cursors.WaitCursor
        If cboRTD.SelectedIndex = 0 Then
            filename = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\PT100_3851_C.xml"
        ElseIf cboRTD.SelectedIndex = 1 Then
            filename = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\PT500_3851_C.xml"
        ElseIf cboRTD.SelectedIndex = 2 Then
            filename = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\PT1000_3851_C.xml"
        ElseIf cboRTD.SelectedIndex = 3 Then
            filename = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\NI100_C.xml"
        ElseIf cboRTD.SelectedIndex = 4 Then
            filename = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\NI120_C.xml"
        ElseIf cboRTD.SelectedIndex = 5 Then
            filename = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\NI1000_C.xml"
        ElseIf cboRTD.SelectedIndex = 6 Then
            filename = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\CU53_C.xml"
        ElseIf cboRTD.SelectedIndex = 7 Then
            filename = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\CU100_C.xml"
        ElseIf cboRTD.SelectedIndex = 8 Then
            filename = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\CU1000_C.xml"
        ElseIf cboRTD.SelectedIndex = 9 Then
            Welcome.LoadFileDialog.Title = "Open Existing File"
            Welcome.LoadFileDialog.InitialDirectory = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Extended_Lin\Resistance_Lin"
            Welcome.LoadFileDialog.FileName = "PT100_3851_C.xml"
            ' Both filter entries are the same; FilterIndex is one-based, so 2 selects the second.
            Welcome.LoadFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
            Welcome.LoadFileDialog.FilterIndex = 2
            Welcome.LoadFileDialog.RestoreDirectory = True
            ' A cancelled dialog is handled like a failed load: a message is shown and the method
            ' ends.
            If Welcome.LoadFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                filename = Welcome.LoadFileDialog.FileName
            Else
                MessageBox.Show(" Error loading ")
                Me.Cursor = Cursors.Default
                Globals.loading = False
                Exit Sub
            End If
        Else
            filename = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\PT100_3851_C.xml"
        End If
        ' Err still holds any error skipped earlier under On Error Resume Next; clearing it here
        ' means the test below sees only an error raised by the load.
        Err.Clear()
        input_xml.get_hart_rtd_xml(filename)
        If Err.Number <> 0 Then
            MessageBox.Show(" Error loading ")
            Me.Cursor = Cursors.Default
            Globals.loading = False
            Exit Sub
        End If
        ' The RTD range goes into slot 4; the thermocouple handler uses slot 3.
        in_min(4) = Globals.HART_RTD_CONFIG.config_input_float(2)                 ' save min range for RTD
        in_max(4) = Globals.HART_RTD_CONFIG.config_input_float(3)                ' save maximum range for RTD
        Me.Cursor = Cursors.Default
        ' Format returns text and assigning it to a Decimal converts it back, so a range end of
        ' 850.46 is stored as 850.5.
        min_process(4) = Format(Globals.HART_RTD_CONFIG.config_input_float(2), "###0.0") ' min process value
        max_process(4) = Format(Globals.HART_RTD_CONFIG.config_input_float(3), "###0.0") ' max process value
        updateSensorRange()
        cboRTD.Visible = False                   ' make the management range coll
        ' Because Globals.loading is True, Select_RTD_Type_CheckedChanged returns early, which is
        ' why cboRTD is hidden directly on the line above.
        Select_RTD_Type.Checked = False          ' undo the range select box
        update_for_PV_signal_change()
        config_to_editor()
        update_hart_data()
        title = Globals.HART_RTD_CONFIG.title
        ' Without a connection the file is applied only to the form, and nothing is written to the
        ' device.
        If connection = True Then

            ' Timer1 is stopped for the write and started again afterwards, whatever the write
            ' returns.
            Timer1.Enabled = False
            TextboxTag.Focus()
            Me.Refresh()
            Me.Cursor = Cursors.WaitCursor
            clear_process_data()
            ' Runs after config_to_editor above, so the write sends the editor's current contents.
            editor_to_config()
            Dim ftStatus As Globals.FT_ERRORS
            ' The RTD and thermocouple handlers make the same call except for the config structure
            ' passed and this last constant (21248 here, 21504 for thermocouples).
            ftStatus = hart_device_block_comms.Command_WRITE_HART_SENSOR_DATA(Globals.dserial, Globals.HART_RTD_CONFIG, 1, 21248)
            ' The success branch is empty; only a status other than FT_OK is reported.
            If ftStatus = Globals.FT_ERRORS.FT_OK Then
            Else
                MessageBox.Show("Operation did not work")
            End If
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
        End If
        Globals.loading = False
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same flow as the RTD handler for thermocouple files. Indexes 0 to 12 pick fixed files in
    ''' Master_Lin, and index 13 opens a dialog on Extended_Lin\Thermocouple_Lin. Any other index
    ''' falls back to the index 0 file. The range lands in slot 3, and the load fills
    ''' Globals.HART_TC_CONFIG, which is read afterwards.
    ''' </summary>
    Private Sub cboTC_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTC.SelectedIndexChanged
        Dim specialfolder As New specialfolder
        Dim filename As String
        ' With On Error Resume Next, failing statements are skipped, but a failing file load stops
        ' before the steps below, including the device write.
        On Error Resume Next
        filename = Nothing
        Globals.loading = True
        Me.Cursor = Cursors.WaitCursor
        If cboTC.SelectedIndex = 0 Then
            filename = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_K_C.xml"
        ElseIf cboTC.SelectedIndex = 1 Then
            filename = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_J_C.xml"
        ElseIf cboTC.SelectedIndex = 2 Then
            filename = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_N_C.xml"
        ElseIf cboTC.SelectedIndex = 3 Then
            filename = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_E_C.xml"
        ElseIf cboTC.SelectedIndex = 4 Then
            filename = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_T_C.xml"
        ElseIf cboTC.SelectedIndex = 5 Then
            filename = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_R_C.xml"
        ElseIf cboTC.SelectedIndex = 6 Then
            filename = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_S_C.xml"
        ElseIf cboTC.SelectedIndex = 7 Then
            filename = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_L_C.xml"
        ElseIf cboTC.SelectedIndex = 8 Then
            filename = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_U_C.xml"
        ElseIf cboTC.SelectedIndex = 9 Then
            filename = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_B_C.xml"
        ElseIf cboTC.SelectedIndex = 10 Then
            filename = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_C_C.xml"
        ElseIf cboTC.SelectedIndex = 11 Then
            filename = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_D_C.xml"
        ElseIf cboTC.SelectedIndex = 12 Then
            filename = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_G_C.xml"
        ElseIf cboTC.SelectedIndex = 13 Then
            Welcome.LoadFileDialog.Title = "Open Existing File"
            Welcome.LoadFileDialog.InitialDirectory = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Extended_Lin\Thermocouple_Lin"
            Welcome.LoadFileDialog.FileName = "Type_K_C.xml"
            Welcome.LoadFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
            Welcome.LoadFileDialog.FilterIndex = 2
            Welcome.LoadFileDialog.RestoreDirectory = True
            If Welcome.LoadFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                filename = Welcome.LoadFileDialog.FileName
            Else
                MessageBox.Show(" Error loading ")
                Me.Cursor = Cursors.Default
                Globals.loading = False
                Exit Sub
            End If
        Else
            filename = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_K_C.xml"
        End If
        Err.Clear()
        input_xml.get_hart_tc_xml(filename)
        If Err.Number <> 0 Then
            MessageBox.Show(" Error loading ")
            Me.Cursor = Cursors.Default
            Globals.loading = False
            Exit Sub
        End If
        ' Slot 3 belongs to the thermocouple; the RTD handler writes slot 4.
        in_min(3) = Globals.HART_TC_CONFIG.config_input_float(2)                 ' save min range for TC
        in_max(3) = Globals.HART_TC_CONFIG.config_input_float(3)                ' save maximum range for TC
        Me.Cursor = Cursors.Default
        min_process(3) = Format(Globals.HART_TC_CONFIG.config_input_float(2), "###0.0") ' min process value
        max_process(3) = Format(Globals.HART_TC_CONFIG.config_input_float(3), "###0.0") ' max process value
        updateSensorRange()
        cboTC.Visible = False                   ' make the management range coll
        ' With Globals.loading still True, Select_TC_Type_CheckedChanged does nothing, so cboTC is
        ' hidden explicitly just above.
        Select_TC_Type.Checked = False          ' undo the range select box
        update_for_PV_signal_change()
        config_to_editor()
        Me.Cursor = Cursors.Default
        update_hart_data()
        title = Globals.HART_TC_CONFIG.title
        If connection = True Then

            Timer1.Enabled = False
            TextboxTag.Focus()
            Me.Refresh()
            Me.Cursor = Cursors.WaitCursor
            clear_process_data()
            editor_to_config()
            Dim ftStatus As Globals.FT_ERRORS
            ' Same write as the RTD path but with the thermocouple config and the constant 21504.
            ftStatus = hart_device_block_comms.Command_WRITE_HART_SENSOR_DATA(Globals.dserial, Globals.HART_TC_CONFIG, 1, 21504)
            If ftStatus = Globals.FT_ERRORS.FT_OK Then
            Else
                MessageBox.Show("Operation did not work")
            End If
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
        End If
        Globals.loading = False
    End Sub

    ''' <summary>
    ''' Makes the output range equal to the input range and selects unit index 32. Setting
    ''' SelectedIndex fires CboPVUnits_SelectedIndexChanged, which rebuilds the profile and calls
    ''' update_device. The four range handlers are then called directly.
    ''' </summary>
    Private Sub DegC2DegC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DegC2DegC.Click
        If Globals.loading = True Then Exit Sub
        ProfileOutLo.Value = ProfileInLo.Value
        ProfileOutHi.Value = ProfileInHi.Value
        CboPVUnits.SelectedIndex = 32
        Me.Refresh()
        Globals.loading = False
        ' Calling these handlers directly means they run even when an assignment above left a
        ' value unchanged and so raised no ValueChanged event.
        ProfileOutLo_ValueChanged(sender, New System.EventArgs)
        ProfileOutHi_ValueChanged(sender, New System.EventArgs)
        PVLow_ValueChanged(sender, New System.EventArgs)
        PVHigh_ValueChanged(sender, New System.EventArgs)
    End Sub

    Private Sub DegC2DegF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DegC2DegF.Click
        If Globals.loading = True Then Exit Sub
        ' The output range is the input range converted to Fahrenheit: 0 to 100 becomes 32 to 212.
        ' Each result must lie inside the control's Minimum and Maximum, or the NumericUpDown
        ' assignment throws.
        ProfileOutLo.Value = (ProfileInLo.Value * 9 / 5) + 32
        ProfileOutHi.Value = (ProfileInHi.Value * 9 / 5) + 32
        ' The unit index set for this conversion; setting it fires the unit handler, as in
        ' DegC2DegC_Click.
        CboPVUnits.SelectedIndex = 33
        Me.Refresh()
        Globals.loading = False
        ProfileOutLo_ValueChanged(sender, New System.EventArgs)
        ProfileOutHi_ValueChanged(sender, New System.EventArgs)
        PVLow_ValueChanged(sender, New System.EventArgs)
        PVHigh_ValueChanged(sender, New System.EventArgs)
    End Sub

    Private Sub DegC2K_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DegC2K.Click
        If Globals.loading = True Then Exit Sub
        ' Adds 273.15 to each end, so 0 to 100 becomes 273.15 to 373.15; the results must fit the
        ' control's limits.
        ProfileOutLo.Value = ProfileInLo.Value + 273.15
        ProfileOutHi.Value = ProfileInHi.Value + 273.15
        CboPVUnits.SelectedIndex = 35
        Globals.loading = False
        Me.Refresh()
        ProfileOutLo_ValueChanged(sender, New System.EventArgs)
        ProfileOutHi_ValueChanged(sender, New System.EventArgs)
        PVLow_ValueChanged(sender, New System.EventArgs)
        PVHigh_ValueChanged(sender, New System.EventArgs)
    End Sub

    Private Sub DegC2DegR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DegC2DegR.Click
        If Globals.loading = True Then Exit Sub
        ' Converts to the Kelvin value and then scales by 9/5, so 0 to 100 becomes 491.67 to
        ' 671.67.
        ProfileOutLo.Value = (ProfileInLo.Value + 273.15) * 9 / 5
        ProfileOutHi.Value = (ProfileInHi.Value + 273.15) * 9 / 5
        CboPVUnits.SelectedIndex = 34
        Globals.loading = False
        Me.Refresh()
        ProfileOutLo_ValueChanged(sender, New System.EventArgs)
        ProfileOutHi_ValueChanged(sender, New System.EventArgs)
        PVLow_ValueChanged(sender, New System.EventArgs)
        PVHigh_ValueChanged(sender, New System.EventArgs)
    End Sub


    ''' <summary>
    ''' Turns the profile off, then stores the chosen sensor in hart_int(5), the value
    ''' calculate_lin_profile reads. It refreshes the signal settings and the chart, and writes to
    ''' the device only when connected.
    ''' </summary>
    Private Sub CboSelectSensor_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CboSelectSensor.SelectedIndexChanged
        If Globals.loading = True Then Exit Sub
        ScaleOff.Checked = True        '  turn off profile
        hart_device_block_comms.hart_int(5) = CboSelectSensor.SelectedIndex
        update_for_PV_signal_change()
        Draw_X_Y_Grid_1()
        If connection = True Then
            gridLoad = True
            ' The write handler is called directly with 1 as the sender, inside the gridLoad =
            ' True bracket.
            ToolStripButtonWrite_Click(1, Nothing)
            gridLoad = False
        End If
    End Sub

    ''' <summary>
    ''' Shows the RTD list only while the box is ticked; the load handler untick happens while
    ''' loading, so it is ignored here.
    ''' </summary>
    Private Sub Select_RTD_Type_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Select_RTD_Type.CheckedChanged
        If Globals.loading = True Then Exit Sub
        If Select_RTD_Type.Checked = True Then
            cboRTD.Visible = True                   ' make the management range coll
        Else
            cboRTD.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Shows the thermocouple list only while the box is ticked; like the RTD checkbox, it has no
    ''' effect while loading.
    ''' </summary>
    Private Sub Select_TC_Type_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Select_TC_Type.CheckedChanged
        If Globals.loading = True Then Exit Sub
        If Select_TC_Type.Checked = True Then
            cboTC.Visible = True                   ' make the management range coll
        Else
            cboTC.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Leaving the field sends the data on with update_hart_data and hides Warning, which the
    ''' matching ValueChanged handler shows.
    ''' </summary>
    Private Sub TrimOutLow_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Globals.loading = True Then Exit Sub
        update_hart_data()
        Warning.Visible = False
    End Sub

    ''' <summary>
    ''' Any edit shows Warning until the field is left and the data is updated.
    ''' </summary>
    Private Sub TrimOutLow_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Globals.loading = True Then Exit Sub
        Warning.Visible = True
    End Sub
    ''' <summary>
    ''' Same commit step as TrimOutLow_Leave for the high trim value.
    ''' </summary>
    Private Sub TrimOutHigh_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Globals.loading = True Then Exit Sub
        update_hart_data()
        Warning.Visible = False
    End Sub

    Private Sub TrimOutHigh_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Globals.loading = True Then Exit Sub
        Warning.Visible = True
    End Sub

    ''' <summary>
    ''' Shows Warning on any cell content click, including during loading, since this handler has no
    ''' Globals.loading check.
    ''' </summary>
    Private Sub DataGridChannel_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridChannel.CellContentClick
        Warning.Visible = True
    End Sub

    ' this code adds numbering to the data grid row headers. useful not to add to other gris as this could add complexity
    Private Sub DataGridChannel_RowPostPaint1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs)
        ' The Using block disposes the brush after each row is painted. The number drawn is the
        ' row index plus 1, so the first row reads 1; it is placed 20 pixels right of and 4 pixels
        ' below the row's top-left corner.
        Using b As SolidBrush = New SolidBrush(DataGridChannel.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString(e.RowIndex + 1.ToString(System.Globalization.CultureInfo.CurrentUICulture), DataGridChannel.DefaultCellStyle.Font, b, e.RowBounds.Location.X + 20, e.RowBounds.Location.Y + 4)
        End Using
    End Sub

End Class
