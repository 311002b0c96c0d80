' Lets the user choose the sensor linearisation and the output profile of the connected HART
' device, and flags edits that are not yet sent. A choice in cboRTD or cboTC resolves an XML path,
' loads it through input_xml into HART_RTD_CONFIG or HART_TC_CONFIG, and copies its range into
' slot 4 (RTD) or slot 3 (TC) of the range arrays. It then refreshes the editor and, when
' connection is True, writes the config to the device. The shared loading flag is raised while
' code changes controls, so the other handlers here return early instead of reacting. Warning is
' shown when a value changes and hidden once update_hart_data has run on Leave.
Imports System
Imports System.IO
Imports System.Windows
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Management
Imports System.Globalization
Imports System.Drawing


Partial Public Class VALNOTRA310ATEX
    Inherits System.Windows.Forms.Form

    Public terms36 As Boolean = False
    Public terms4 As Boolean = False
    Public terms5 As Boolean = False
    Public ohms_range As Boolean = False
    ''' <summary>
    ''' Set True only for the duration of the ToolStripButtonWrite_Click call made from
    ''' CboSelectSensor_SelectedIndexChanged, so code reading it during that call can tell the write
    ''' came from a sensor change.
    ''' </summary>
    Public gridLoad As Boolean = False

    Private last_minutes_elapsed_used As ULong = 0
    ''' <summary>
    ''' Each range array has indexes 0 to 10; the sensor handlers here fill index 4 for RTD and
    ''' index 3 for thermocouple.
    ''' </summary>
    Private in_min(10) As Decimal
    Private in_max(10) As Decimal
    Private input_units(5) As String
    ''' <summary>
    ''' Filled from the same config floats as in_min and in_max, but rounded to one decimal by
    ''' Format before being stored.
    ''' </summary>
    Private min_process(10) As Decimal
    Private max_process(10) As Decimal
    Private str(6) As String
    ''' <summary>
    ''' The outer input bounds of the linear profile, -100,000,000 and 100,000,000; they become the
    ''' first and last x points and config_input_float(0) and (1).
    ''' </summary>
    Private profile_in_min As Decimal = -100000000
    Private profile_in_max As Decimal = 100000000

    ''' <summary>
    ''' Each of these log and chart arrays holds 151 entries, indexes 0 to 150.
    ''' </summary>
    Private log_state(150) As Byte
    Private log_PV(150) As Decimal
    Private log_TV(150) As Decimal
    Private log_mA(150) As Decimal

    Private chart_PV(150) As Decimal
    Private chart_TV(150) As Decimal
    Private chart_mA(150) As Decimal
    Private chart_state(150) As Decimal

    Dim log(150) As Decimal

    Dim PV As New DataVisualization.Charting.Series    'New var of type System.Windows.Forms.DataVisualization.Charting.Series
    Dim status As New DataVisualization.Charting.Series    'New var of type System.Windows.Forms.DataVisualization.Charting.Series
    Private AlertAboutWrongDeviceShown As Boolean = False
    ''' <summary>
    '''  Current tab
    ''' </summary>
    Dim enabledTab = 1
    '''<summary>
    ''' AutoReading stuff
    ''' </summary>
    Dim autoReadVis As Boolean = False
    Dim autoReadSecState As Integer = 1

    Private MaxValProfile As Double = 100
    Private MinValProfile As Double = 0

    Public Sub New()
        InitializeComponent()
    End Sub


    ''' <summary>
    ''' Builds a straight-line profile in HART_PROFILE_CONFIG.fp as four x,y pairs: (profile_in_min,
    ''' extrapolated), (in low, out low), (in high, out high), (profile_in_max, extrapolated).
    ''' Example: in 0..100 and out 32..212 give gradient 180/100 = 1.8, so fp(1) = (-100000000 - 0)
    ''' * 1.8 + 32 = -179999968 and fp(7) = 100000000 * 1.8 + 32 = 180000032. It also sets units and
    ''' ranges, then redraws the grid.
    ''' </summary>
    Private Sub calculate_lin_profile()
        ' Returns before any control is read, so fp and the config keep their previous contents.
        If HART_PROFILE_CONFIG.config_input_byte(1) = 2 Then    'log linear - not relevant to a profile in
            Exit Sub
        End If

        Dim input_lin_gradient As Decimal
        Dim profile_to_use As Byte = hart_int(5)
        user_in_low = ProfileInLo.Value
        user_in_high = ProfileInHi.Value
        user_out_low = ProfileOutLo.Value
        user_out_high = ProfileOutHi.Value
        ' Equal input limits would divide by zero in the gradient, so the previous profile is left
        ' as it is.
        If user_in_high = user_in_low Then Exit Sub

        'clear fp
        For i = 0 To 43
            HART_PROFILE_CONFIG.fp(i) = 0
        Next
        'add the input low and high to the profile data
        input_lin_gradient = (user_out_high - user_out_low) / (user_in_high - user_in_low)

        ' Every point is rounded to two decimals by Format, and the resulting string is converted
        ' back when stored.
        HART_PROFILE_CONFIG.fp(0) = Format(profile_in_min, "####0.00")
        HART_PROFILE_CONFIG.fp(1) = Format(((profile_in_min - user_in_low) * input_lin_gradient) + (user_out_low), "####0.00")
        HART_PROFILE_CONFIG.fp(2) = Format(user_in_low, "####0.00")
        HART_PROFILE_CONFIG.fp(3) = Format(user_out_low, "####0.00")
        HART_PROFILE_CONFIG.fp(4) = Format(user_in_high, "####0.00")
        HART_PROFILE_CONFIG.fp(5) = Format(user_out_high, "####0.00")
        HART_PROFILE_CONFIG.fp(6) = Format(profile_in_max, "####0.00")
        HART_PROFILE_CONFIG.fp(7) = Format(((profile_in_max - user_in_low) * input_lin_gradient) + (user_out_low), "####0.00")

        ' Only fp(0) to fp(7) carry points; the rest stay zero, and config_input_byte(2) and
        ' segments are both set to 4 below.
        For i = 8 To 43
            HART_PROFILE_CONFIG.fp(i) = 0
        Next
        ' get_PV_units also calls clear_process_data and stores the selected unit index in
        ' config_input_byte(3).
        get_PV_units()
        HART_PROFILE_CONFIG.units = PV_units
        HART_PROFILE_CONFIG.config_input_float(0) = Format(profile_in_min, "####0.00")
        HART_PROFILE_CONFIG.config_input_float(1) = Format(profile_in_max, "####0.00")
        ' The output range is the extrapolated output at the two outer inputs, taken from fp(1)
        ' and fp(7).
        HART_PROFILE_CONFIG.config_input_float(2) = HART_PROFILE_CONFIG.fp(1)
        HART_PROFILE_CONFIG.config_input_float(3) = HART_PROFILE_CONFIG.fp(7)

        HART_PROFILE_CONFIG.config_input_byte(0) = 1
        HART_PROFILE_CONFIG.config_input_byte(2) = 4
        HART_PROFILE_CONFIG.config_input_byte(3) = CboPVUnits.SelectedIndex

        get_PV_units()
        lblPVUnits.Text = PV_units   'uni_pv
        segments.Value = 4
        lblPV_Out_Range_Units.Text = PV_units  'units
        lblPV_Out_Range_Units.Text = CboPVUnits.SelectedItem.ToString
        Draw_X_Y_Grid_1()
    End Sub


    ''' <summary>
    ''' Clears the process data, stores the unit combo index in the profile config, and converts
    ''' that index to the unit text in PV_units through Convert_to_PV_units.
    ''' </summary>
    Private Sub get_PV_units()
        Dim i As Integer
        clear_process_data()
        i = CboPVUnits.SelectedIndex
        HART_PROFILE_CONFIG.config_input_byte(3) = CboPVUnits.SelectedIndex
        PV_units = Convert_to_PV_units(i)

    End Sub

    ''' <summary>
    ''' Records the new segment count and redraws the grid, but nothing is sent here; Warning marks
    ''' the change as pending.
    ''' </summary>
    Private Sub segments_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles segments.ValueChanged
        If loading Then Exit Sub
        HART_PROFILE_CONFIG.config_input_byte(2) = segments.Value
        Draw_X_Y_Grid_1()
        Warning.Visible = True
    End Sub

    ''' <summary>
    ''' The profile is rebuilt first, so HART_PROFILE_CONFIG already carries the new units and
    ''' points when update_device and config_to_editor are called.
    ''' </summary>
    Private Sub CboPVUnits_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CboPVUnits.SelectedIndexChanged
        If loading Then Exit Sub
        HART_PROFILE_CONFIG.config_input_byte(3) = CboPVUnits.SelectedIndex

        calculate_lin_profile()
        update_device()
        config_to_editor()
    End Sub

#Region "new sensor selection "
    ''' <summary>
    ''' Indexes 0 to 8 map to fixed files in Master_Lin, index 9 lets the user pick a file from
    ''' Extended_Lin\Resistance_Lin, and any other index, including -1, falls back to
    ''' PT100_3851_C.xml. loading stays True throughout, so the control changes made here, such as
    ''' unchecking Select_RTD_Type, do not run their own handlers.
    ''' </summary>
    Private Sub cboRTD_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboRTD.SelectedIndexChanged
        Dim special As New specialfolder
        ' Any failing statement is skipped and execution continues with the next one, but a failed
        ' XML load stops before the range copy and the device write below.
        On Error Resume Next
        Dim path As String = Nothing
        loading = True

        Me.Cursor = Cursors.WaitCursor
        ' Every fixed path is built from the common application data folder plus
        ' Customise.Supplier_Name, with only the file name differing.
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
            ' Both filter entries are the same XML filter; FilterIndex is one-based, so 2 selects
            ' the second.
            Welcome.LoadFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
            Welcome.LoadFileDialog.FilterIndex = 2
            Welcome.LoadFileDialog.RestoreDirectory = True


            ' On cancel the cursor and loading are reset before returning; leaving loading True
            ' would make every handler guarded by it keep returning early.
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


        ' Clearing first makes Err.Number reflect only the XML load, not a statement skipped
        ' earlier by On Error Resume Next.
        Err.Clear()
        input_xml.get_hart_rtd_xml(path)
        If Err.Number <> 0 Then
            System.Windows.Forms.MessageBox.Show(" Error loading ")
            Me.Cursor = Cursors.Default
            loading = False
            Exit Sub
        End If
        ' config_input_float(2) and (3) of the loaded file give the sensor's lower and upper
        ' limits, stored in RTD slot 4.
        in_min(4) = HART_RTD_CONFIG.config_input_float(2)  'min range
        in_max(4) = HART_RTD_CONFIG.config_input_float(3)  'max range
        Me.Cursor = Cursors.Default

        ' Example: a limit of -200.04 is formatted as -200.0 before being stored.
        min_process(4) = Format(HART_RTD_CONFIG.config_input_float(2), "###0.0")
        max_process(4) = Format(HART_RTD_CONFIG.config_input_float(3), "###0.0")
        updateSensorRange()
        ' With loading still True, unchecking Select_RTD_Type does not reopen the combo through
        ' Select_RTD_Type_CheckedChanged.
        cboRTD.Visible = False
        Select_RTD_Type.Checked = False
        update_for_PV_signal_change()
        config_to_editor()
        update_hart_data()
        title = HART_RTD_CONFIG.title
        'code to write to eeprom


        If connection = True Then
            Timer1.Enabled = False
            Me.Refresh()
            Me.Cursor = Cursors.WaitCursor 'arrowHourglassCursor
            ' Moving focus raises Leave on the control that had it; the Leave handlers here return
            ' early because loading is still True.
            TextboxTag.Focus()
            clear_process_data()        'prevents scatter graphing on change of variable
            ' The editor values are copied back into the config before it is sent, so the write
            ' carries what the user sees.
            editor_to_config()
            ' The RTD write uses &H5300; the thermocouple handler sends HART_TC_CONFIG with &H5400
            ' and the same other arguments.
            If Command_WRITE_HART_SENSOR_DATA(dserial, HART_RTD_CONFIG, 1, &H5300) = FT_ERRORS.FT_OK Then
            Else
                System.Windows.Forms.MessageBox.Show("Operation did not work")
            End If
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
        End If
        loading = False
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Same sequence as the RTD handler: indexes 0 to 12 map to fixed thermocouple files, 13 lets
    ''' the user pick from Extended_Lin\Thermocouple_Lin, any other index falls back to
    ''' Type_K_C.xml, and the range goes into slot 3.
    ''' </summary>
    Private Sub cboTC_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles cboTC.SelectedIndexChanged
        Dim special As New specialfolder
        On Error Resume Next
        Dim path As String = Nothing
        loading = True
        Me.Cursor = Cursors.WaitCursor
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


        ' Err is cleared so only a failure of get_hart_tc_xml aborts the change before the range
        ' copy and the write.
        Err.Clear()
        input_xml.get_hart_tc_xml(path)
        If Err.Number <> 0 Then
            System.Windows.Forms.MessageBox.Show(" Error loading ")
            Me.Cursor = Cursors.Default
            loading = False
            Exit Sub
        End If
        ' The thermocouple limits go into slot 3, leaving the RTD values in slot 4 untouched.
        in_min(3) = HART_TC_CONFIG.config_input_float(2)  'min range
        in_max(3) = HART_TC_CONFIG.config_input_float(3)  'max range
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
        title = HART_TC_CONFIG.title  'sensor name goes to title
        'code to write to eeprom
        If connection = True Then
            Timer1.Enabled = False
            Me.Refresh()
            Me.Cursor = Cursors.WaitCursor  'arrowHourglassCursor
            TextboxTag.Focus()
            clear_process_data()        'prevents scatter graphing on change of variable
            editor_to_config()
            ' A failed write only shows a message; the loaded config stays in the editor.
            If Command_WRITE_HART_SENSOR_DATA(dserial, HART_TC_CONFIG, 1, &H5400) = FT_ERRORS.FT_OK Then
            Else
                System.Windows.Forms.MessageBox.Show("Operation did not work")
            End If
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default

        End If

        loading = False
    End Sub
#End Region


#Region "Predefined profiles"

    ''' <summary>
    ''' Copies the input range straight to the output range, selects unit index 32, then calls the
    ''' value-changed handlers directly so the outputs and graphics refresh. Selecting the index
    ''' with loading False runs CboPVUnits_SelectedIndexChanged, which rebuilds the profile and
    ''' calls update_device; if the combo already shows that index no event is raised, but the
    ''' direct calls below still run.
    ''' </summary>
    Private Sub DegC2DegC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DegC2DegC.Click
        If loading Then Exit Sub
        ProfileOutLo.Value = ProfileInLo.Value
        ProfileOutHi.Value = ProfileInHi.Value
        CboPVUnits.SelectedIndex = 32
        Me.Refresh()

        loading = False
        ProfileOutLo_ValueChanged((sender), New System.EventArgs)
        ProfileOutHi_ValueChanged((sender), New System.EventArgs)
        PVLow_ValueChanged((sender), New System.EventArgs)      'update graphics
        PVHigh_ValueChanged((sender), New System.EventArgs)
    End Sub
    ''' <summary>
    ''' Example: an input range of 0 to 100 gives outputs 32 to 212, and -40 maps to (-360 / 5) + 32
    ''' = -40. Unit index 33 is selected afterwards.
    ''' </summary>
    Private Sub DegC2DegF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DegC2DegF.Click

        If loading Then Exit Sub

        ProfileOutLo.Value = ((ProfileInLo.Value * 9) / 5) + 32     '(Celsius * 9/5) + 32 = Fahrenheit
        ProfileOutHi.Value = ((ProfileInHi.Value * 9) / 5) + 32
        CboPVUnits.SelectedIndex = 33
        Me.Refresh()

        loading = False
        ProfileOutLo_ValueChanged((sender), New System.EventArgs)
        ProfileOutHi_ValueChanged((sender), New System.EventArgs)
        PVLow_ValueChanged((sender), New System.EventArgs)      'update graphics
        PVHigh_ValueChanged((sender), New System.EventArgs)

    End Sub

    ''' <summary>
    ''' Example: inputs 0 and 100 give outputs 273.15 and 373.15, with unit index 35 selected.
    ''' </summary>
    Private Sub DegC2K_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DegC2K.Click

        If loading Then Exit Sub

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
    ''' <summary>
    ''' Example: inputs 0 and 100 give 273.15 * 9 / 5 = 491.67 and 373.15 * 9 / 5 = 671.67, with
    ''' unit index 34 selected.
    ''' </summary>
    Private Sub DegC2DegR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DegC2DegR.Click

        If loading Then Exit Sub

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
#End Region

    ''' <summary>
    ''' The chosen index goes into hart_int(5), which calculate_lin_profile later reads as
    ''' profile_to_use. When connected, the write handler is called with gridLoad True for the
    ''' length of that call.
    ''' </summary>
    Private Sub CboSelectSensor_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CboSelectSensor.SelectedIndexChanged
        If (loading = False) Then        'not when loading
            ScaleOff.Checked = True
            hart_int(5) = CboSelectSensor.SelectedIndex   'convert index to HART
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
    ''' Only shows or hides the RTD combo; the guard keeps the sensor handlers, which uncheck this
    ''' box while loading, from acting on it.
    ''' </summary>
    Private Sub Select_RTD_Type_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Select_RTD_Type.CheckedChanged
        If loading Then Exit Sub
        If Select_RTD_Type.Checked = True Then
            cboRTD.Visible = True
        Else : cboRTD.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Only shows or hides the thermocouple combo, with the same loading guard as the RTD box.
    ''' </summary>
    Private Sub Select_TC_Type_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Select_TC_Type.CheckedChanged
        If loading Then Exit Sub
        If Select_TC_Type.Checked = True Then
            cboTC.Visible = True
        Else : cboTC.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Leaving the field commits the trim value through update_hart_data, so the pending-change
    ''' Warning is hidden.
    ''' </summary>
    Private Sub TrimOutLow_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrimOutLow.Leave
        If loading Then Exit Sub
        update_hart_data()
        Warning.Visible = False
    End Sub

    ''' <summary>
    ''' Any typed change marks the trim as pending until the field is left.
    ''' </summary>
    Private Sub TrimOutLow_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrimOutLow.ValueChanged
        If loading = True Then Exit Sub
        Warning.Visible = True
    End Sub

    ''' <summary>
    ''' Same commit-on-leave rule as TrimOutLow.
    ''' </summary>
    Private Sub TrimOutHigh_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrimOutHigh.Leave
        If loading Then Exit Sub

        update_hart_data()
        Warning.Visible = False
    End Sub

    Private Sub TrimOutHigh_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrimOutHigh.ValueChanged
        If loading = True Then Exit Sub
        Warning.Visible = True
    End Sub
    ''' <summary>
    ''' A click on cell content only marks the grid as changed; nothing is stored here.
    ''' </summary>
    Private Sub DataGridChannel_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridChannel.CellContentClick
        Warning.Visible = True
    End Sub

    'required to put row number in a datagrid
    Private Sub DataGridChannel_RowPostPaint1(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs)
        Using b As New SolidBrush(DataGridChannel.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString((e.RowIndex + 1.ToString(System.Globalization.CultureInfo.CurrentUICulture)), DataGridChannel.DefaultCellStyle.Font, b, e.RowBounds.Location.X + 20, e.RowBounds.Location.Y + 4)
            'RowIndex starts at 0 so the first record is actually 0. 
        End Using
    End Sub

End Class
