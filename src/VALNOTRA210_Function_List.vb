' Builds and applies linearization and sensor settings for a HART device. User scaling entered in
' the profile boxes becomes a straight-line table of four x,y points in
' Globals.HART_PROFILE_CONFIG. The RTD and thermocouple pickers load an XML table into the shared
' RTD or TC config, refresh the editor and, when connected, send it to the device with Timer1
' paused. The temperature-unit buttons derive output scaling from the input range, then call the
' value-changed handlers directly. Globals.loading is the shared guard: handlers that test it
' return early, so code that changes controls programmatically sets it first and clears it on each
' exit path.
Imports System.Globalization
Imports System.IO.Ports
Imports System.Threading
Imports Microsoft.Win32
Imports System.Drawing.Printing
Imports System.IO
Partial Public Class VALNOTRA210
    Inherits System.Windows.Forms.Form

#Region " Declarations "
    Dim last_minutes_elapsed_used As ULong = 0
    ''' <summary>
    ''' Set True only around the write call made from CboSelectSensor_SelectedIndexChanged, and
    ''' reset straight after, so code run by that write can tell it apart from a user-started write.
    ''' </summary>
    Public gridLoad As Boolean = False
    ''' <summary>
    ''' Indexed per sensor choice: slot 4 receives the RTD table's input range and slot 3 the
    ''' thermocouple's when a table is loaded.
    ''' </summary>
    Private in_min(10) As Decimal
    Private in_max(10) As Decimal
    Private input_units(5) As String
    ''' <summary>
    ''' Same slots as in_min and in_max, but passed through Format$ "###0.0" first. For example,
    ''' 849.96 becomes "850.0" and then converts back to 850.0.
    ''' </summary>
    Private min_process(10), max_process(10) As Decimal
    Dim str(6) As String
    ''' <summary>
    ''' Outer x ends of the linear profile, written to fp(0) and fp(6). The output at each end is
    ''' extrapolated from the user's slope rather than entered by the user.
    ''' </summary>
    Dim profile_in_min As Decimal = -100000000
    Dim profile_in_max As Decimal = 100000000
    ''' <summary>
    ''' Each of these log and chart arrays holds 151 entries, indices 0 to 150.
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
    Dim MinValProfile As Double = 0 'Chart Y axis minimum value
    Dim MaxValProfile As Double = 100 'Chart Y maximum value
    Dim autoReadVis As Boolean = False
    Dim autoReadSecState As Integer = 1

#End Region

#Region " LIN - Configuratoin "


    ''' <summary>
    ''' Writes fp as flat x,y pairs: (profile_in_min, extrapolated), (user_in_low, user_out_low),
    ''' (user_in_high, user_out_high), (profile_in_max, extrapolated). It then sets the input range,
    ''' displayed span, mode, count and unit code, and redraws the grid. Each value passes through
    ''' Format$ "####0.00" before it is stored, so it is rounded to two decimals.
    ''' </summary>
    Private Sub calculate_lin_profile()
        Dim slope As Decimal
        Dim sensor_type As Byte
        ' Returning here, before anything is cleared, leaves a hand-entered table and the display
        ' untouched in that mode.
        If Globals.HART_PROFILE_CONFIG.config_input_byte(1) = 2 Then Exit Sub 'if mode selected is linearization "user" then exit
        sensor_type = hart_device_block_comms.hart_int(5)
        'get User tables and scaling
        user_in_low = ProfileInLo.Value

        user_in_high = ProfileInHi.Value

        user_out_low = ProfileOutLo.Value
        user_out_high = ProfileOutHi.Value
        ' Because clearing happens below this check, equal input ends leave the previous fp table
        ' in place rather than an empty one.
        If user_in_high = user_in_low Then Exit Sub

        ' clear previous calculations
        Dim k As Byte = 0
        ' Entries 0 to 43, 44 values or 22 x,y pairs, are zeroed so no point from a longer earlier
        ' table survives.
        While k <= 43
            Globals.HART_PROFILE_CONFIG.fp(k) = 0
            k += 1
        End While

        ' Equal input ends returned above, before this Decimal division. Example: input 0 to 100
        ' mapped to output 32 to 212 gives a slope of 1.8.
        slope = (user_out_high - user_out_low) / (user_in_high - user_in_low)

        ' calculate scaled end points
        Globals.HART_PROFILE_CONFIG.fp(0) = Format$(profile_in_min, "####0.00")
        ' With 0 to 100 mapped to 32 to 212 (slope 1.8) and profile_in_min at -100000000, this
        ' gives -100000000 * 1.8 + 32 = -179999968.00.
        Globals.HART_PROFILE_CONFIG.fp(1) = Format$((profile_in_min - user_in_low) * slope + user_out_low, "####0.00")
        Globals.HART_PROFILE_CONFIG.fp(2) = Format$(user_in_low, "####0.00")
        Globals.HART_PROFILE_CONFIG.fp(3) = Format$(user_out_low, "####0.00")

        Globals.HART_PROFILE_CONFIG.fp(4) = Format$(user_in_high, "####0.00")
        Globals.HART_PROFILE_CONFIG.fp(5) = Format$(user_out_high, "####0.00")

        Globals.HART_PROFILE_CONFIG.fp(6) = Format$(profile_in_max, "####0.00")
        ' Same extrapolation at the top end. With the example above, 100000000 * 1.8 + 32 gives
        ' 180000032.00.
        Globals.HART_PROFILE_CONFIG.fp(7) = Format$((profile_in_max - user_in_low) * slope + user_out_low, "####0.00")

        ' Only the first four pairs carry the profile, so everything from entry 8 up must stay
        ' zero.
        k = 8
        While k <= 43
            Globals.HART_PROFILE_CONFIG.fp(k) = 0
            k += 1
        End While

        ' get_PV_units also clears process data and stores the combo index as the unit code, so
        ' PV_units matches the current selection before it is copied.
        get_PV_units()
        Globals.HART_PROFILE_CONFIG.units = PV_units

        ' Slots 0 and 1 hold the full input range. Slots 2 and 3 reuse the extrapolated outputs
        ' from fp(1) and fp(7), so the displayed span covers the whole extrapolated line.
        Globals.HART_PROFILE_CONFIG.config_input_float(0) = Format$(profile_in_min, "####0.00")
        Globals.HART_PROFILE_CONFIG.config_input_float(1) = Format$(profile_in_max, "####0.00")
        'set process variable span to be displayed
        Globals.HART_PROFILE_CONFIG.config_input_float(2) = Globals.HART_PROFILE_CONFIG.fp(1)
        Globals.HART_PROFILE_CONFIG.config_input_float(3) = Globals.HART_PROFILE_CONFIG.fp(7)

        Globals.HART_PROFILE_CONFIG.config_input_byte(0) = 1 'user lin
        ' The 4 equals the number of x,y pairs filled in fp above.
        Globals.HART_PROFILE_CONFIG.config_input_byte(2) = 4 '#of segments 
        Globals.HART_PROFILE_CONFIG.config_input_byte(3) = CboPVUnits.SelectedIndex 'unit code

        '9/1/8
        get_PV_units()
        lblPVUnits.Text = PV_units
        ' Setting this control raises segments_ValueChanged. When Globals.loading is False, that
        ' handler stores the same count, redraws the grid and shows the warning.
        segments.Value = 4
        lblPV_Out_Range_Units.Text = PV_units
        lblPV_Out_Range_Units.Text = CboPVUnits.SelectedItem.ToString

        Draw_X_Y_Grid_1()
    End Sub

    ''' <summary>
    ''' Order matters here: process data is cleared first, then the unit code is stored in the
    ''' profile config, then the index is converted to the text kept in PV_units.
    ''' </summary>
    Private Sub get_PV_units()
        clear_process_data()
        Dim selected_unit As Integer = CboPVUnits.SelectedIndex
        Globals.HART_PROFILE_CONFIG.config_input_byte(3) = CboPVUnits.SelectedIndex
        PV_units = Convert_to_PV_units(selected_unit)
    End Sub

    ''' <summary>
    ''' Ignored while Globals.loading is True, so programmatic loads do not flag unsent changes.
    ''' Otherwise the new count is stored at once and the warning stays visible until data is sent.
    ''' </summary>
    Private Sub segments_ValueChanged(sender As Object, e As EventArgs) Handles segments.ValueChanged
        If Globals.loading = False Then
            Globals.HART_PROFILE_CONFIG.config_input_byte(2) = segments.Value
            Draw_X_Y_Grid_1()
            Warning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' update_device runs even when calculate_lin_profile returns early in user mode, so the unit
    ''' code stored here is still sent in that case.
    ''' </summary>
    Private Sub CboPVUnits_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboPVUnits.SelectedIndexChanged
        If Globals.loading Then Exit Sub
        Globals.HART_PROFILE_CONFIG.config_input_byte(3) = CboPVUnits.SelectedIndex
        calculate_lin_profile()
        update_device()
    End Sub

#End Region

#Region "RTD Config"

    ''' <summary>
    ''' Indexes 0 to 8 pick fixed master tables and index 9 opens a file dialog. Any other index
    ''' falls back to the first table. After a good load, the ranges, editor and device are updated
    ''' in turn.
    ''' </summary>
    Private Sub cboRTD_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboRTD.SelectedIndexChanged
        Dim RTDfilepath As String
        Dim sf As New specialfolder
        ' With On Error Resume Next, any runtime error moves on to the next statement, but a
        ' missing or unreadable XML file stops before the steps below, including the device write.
        On Error Resume Next
        RTDfilepath = Nothing
        ' This is set before the combo and check box are changed below, so handlers that test
        ' Globals.loading return early instead of recalculating or writing again.
        Globals.loading = True
        Me.Cursor = Cursors.WaitCursor
        If cboRTD.SelectedIndex = 0 Then
            RTDfilepath = sf.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\PT100_3851_C.xml"
        ElseIf cboRTD.SelectedIndex = 1 Then
            RTDfilepath = sf.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\PT500_3851_C.xml"
        ElseIf cboRTD.SelectedIndex = 2 Then
            RTDfilepath = sf.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\PT1000_3851_C.xml"
        ElseIf cboRTD.SelectedIndex = 3 Then
            RTDfilepath = sf.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\NI100_C.xml"
        ElseIf cboRTD.SelectedIndex = 4 Then
            RTDfilepath = sf.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\NI120_C.xml"
        ElseIf cboRTD.SelectedIndex = 5 Then
            RTDfilepath = sf.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\NI1000_C.xml"
        ElseIf cboRTD.SelectedIndex = 6 Then
            RTDfilepath = sf.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\CU53_C.xml"
        ElseIf cboRTD.SelectedIndex = 7 Then
            RTDfilepath = sf.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\CU100_C.xml"
        ElseIf cboRTD.SelectedIndex = 8 Then
            RTDfilepath = sf.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\CU1000_C.xml"
        ElseIf cboRTD.SelectedIndex = 9 Then
            Welcome.LoadFileDialog.Title = "Open Existing File"
            Welcome.LoadFileDialog.InitialDirectory = sf.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Extended_Lin\Resistance_Lin"
            Welcome.LoadFileDialog.FileName = "PT100_3851_C.xml"
            Welcome.LoadFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
            Welcome.LoadFileDialog.FilterIndex = 2
            Welcome.LoadFileDialog.RestoreDirectory = True
            ' Cancelling the dialog is reported like a load error. The cursor and Globals.loading
            ' are restored before returning, because later code never runs on this path.
            If (Welcome.LoadFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                RTDfilepath = Welcome.LoadFileDialog.FileName
            Else
                MessageBox.Show(" Error loading ")
                Globals.loading = False
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

        Else
            RTDfilepath = sf.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\PT100_3851_C.xml"
        End If
        ' Clearing here means the check below reacts only to errors raised by the XML load, not to
        ' anything skipped earlier under On Error Resume Next.
        Err.Clear()
        input_xml.get_hart_rtd_xml(RTDfilepath)
        If Err.Number <> 0 Then
            MessageBox.Show(" Error loading ")
            Me.Cursor = Cursors.Default
            Globals.loading = False
            Exit Sub
        End If
        ' The RTD table's input range goes to slot 4, which updateSensorRange and the sensor code
        ' work from.
        in_min(4) = Globals.HART_RTD_CONFIG.config_input_float(2)
        in_max(4) = Globals.HART_RTD_CONFIG.config_input_float(3)

        Me.Cursor = Cursors.Default

        min_process(4) = Format$(Globals.HART_RTD_CONFIG.config_input_float(2), "###0.0")
        max_process(4) = Format$(Globals.HART_RTD_CONFIG.config_input_float(3), "###0.0")
        updateSensorRange()
        ' The combo is hidden directly because the check box handler returns early while
        ' Globals.loading is True.
        cboRTD.Visible = False
        Select_RTD_Type.Checked = False 'Hide combobox
        update_for_PV_signal_change()
        config_to_editor()
        update_hart_data()

        title = Globals.HART_RTD_CONFIG.title 'store the title of the xml file to make sure it is kept even after the envelope curve is altered
        ' Timer1 is stopped so the periodic read cannot talk to the device during the write. It is
        ' restarted after the write whether or not the write succeeded.
        If connection Then
            Timer1.Enabled = False ' disable the read process once change flag is set
            TextboxTag.Focus()
            Me.Refresh()
            Me.Cursor = Cursors.WaitCursor
            clear_process_data()
            editor_to_config()
            ' Sends the whole RTD config with arguments 1 and 21248. Only the returned status is
            ' checked, and a failure shows a message without undoing the local changes.
            Dim fStatus As Globals.FT_ERRORS = hart_device_block_comms.Command_WRITE_HART_SENSOR_DATA(Globals.dserial, Globals.HART_RTD_CONFIG, 1, 21248)
            If (fStatus = Globals.FT_ERRORS.FT_OK) Then
            Else
                MessageBox.Show("Operation did not work")
            End If
            Timer1.Enabled = True ' start read again
            Me.Cursor = Cursors.Default
        End If
        ' Cleared only after every programmatic control change above, so handlers guarded by
        ' Globals.loading stay silent for the whole load.
        Globals.loading = False
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same flow as the RTD picker. Indexes 0 to 12 pick fixed thermocouple tables, 13 opens a file
    ''' dialog, and anything else falls back to the first table. Results go to slot 3 and the TC
    ''' config.
    ''' </summary>
    Private Sub cboTC_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTC.SelectedIndexChanged
        Dim TCfilepath As String
        Dim sf As New specialfolder
        On Error Resume Next
        TCfilepath = Nothing
        Globals.loading = True 'avoid caling lin again
        Me.Cursor = Cursors.WaitCursor

        If cboTC.SelectedIndex = 0 Then
            TCfilepath = sf.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_K_C.xml"
        ElseIf cboTC.SelectedIndex = 1 Then
            TCfilepath = sf.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_J_C.xml"
        ElseIf cboTC.SelectedIndex = 2 Then
            TCfilepath = sf.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_N_C.xml"
        ElseIf cboTC.SelectedIndex = 3 Then
            TCfilepath = sf.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_E_C.xml"
        ElseIf cboTC.SelectedIndex = 4 Then
            TCfilepath = sf.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_T_C.xml"
        ElseIf cboTC.SelectedIndex = 5 Then
            TCfilepath = sf.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_R_C.xml"
        ElseIf cboTC.SelectedIndex = 6 Then
            TCfilepath = sf.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_S_C.xml"
        ElseIf cboTC.SelectedIndex = 7 Then
            TCfilepath = sf.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_L_C.xml"
        ElseIf cboTC.SelectedIndex = 8 Then
            TCfilepath = sf.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_U_C.xml"
        ElseIf cboTC.SelectedIndex = 9 Then
            TCfilepath = sf.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_B_C.xml"
        ElseIf cboTC.SelectedIndex = 10 Then
            TCfilepath = sf.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_C_C.xml"
        ElseIf cboTC.SelectedIndex = 11 Then
            TCfilepath = sf.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_D_C.xml"
        ElseIf cboTC.SelectedIndex = 12 Then
            TCfilepath = sf.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_G_C.xml"
        ElseIf cboTC.SelectedIndex = 13 Then
            Welcome.LoadFileDialog.Title = "Open Existing File"
            Welcome.LoadFileDialog.InitialDirectory = sf.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Extended_Lin\Thermocouple_Lin"
            Welcome.LoadFileDialog.FileName = "Type_K_C.xml"
            Welcome.LoadFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
            Welcome.LoadFileDialog.FilterIndex = 2
            Welcome.LoadFileDialog.RestoreDirectory = True
            If (Welcome.LoadFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                TCfilepath = Welcome.LoadFileDialog.FileName
            Else
                MessageBox.Show(" Error loading ")
                Globals.loading = False
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

        Else
            TCfilepath = sf.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_K_C.xml"
        End If
        ' As in the RTD loader, only errors from get_hart_tc_xml are tested after this clear.
        Err.Clear()
        input_xml.get_hart_tc_xml(TCfilepath)
        If Err.Number <> 0 Then
            MessageBox.Show(" Error loading ")
            Me.Cursor = Cursors.Default
            Globals.loading = False
            Exit Sub
        End If
        in_min(3) = Globals.HART_TC_CONFIG.config_input_float(2)
        in_max(3) = Globals.HART_TC_CONFIG.config_input_float(3)
        Me.Cursor = Cursors.Default

        min_process(3) = Format$(Globals.HART_TC_CONFIG.config_input_float(2), "###0.0")
        max_process(3) = Format$(Globals.HART_TC_CONFIG.config_input_float(3), "###0.0")
        updateSensorRange() 'in case its the current one
        ' The combo is hidden directly here too, since Select_TC_Type_CheckedChanged returns early
        ' while Globals.loading is True.
        cboTC.Visible = False
        Select_TC_Type.Checked = False 'Hide combobox
        update_for_PV_signal_change()
        config_to_editor()
        Me.Cursor = Cursors.Default
        update_hart_data()

        title = Globals.HART_TC_CONFIG.title 'store the title of the xml file to make sure it is kept even after the envelope curve is altered
        If connection Then
            Timer1.Enabled = False ' disable the read process once change flag is set
            TextboxTag.Focus()
            Me.Refresh()


            Me.Cursor = Cursors.WaitCursor
            clear_process_data()
            editor_to_config()
            ' Sends the TC config with arguments 1 and 21504, the same call the RTD loader uses
            ' with its own config.
            Dim fStatus As Globals.FT_ERRORS = hart_device_block_comms.Command_WRITE_HART_SENSOR_DATA(Globals.dserial, Globals.HART_TC_CONFIG, 1, 21504)
            If (fStatus = Globals.FT_ERRORS.FT_OK) Then
            Else
                MessageBox.Show("Operation did not work")
            End If
            Timer1.Enabled = True ' start read again
            Me.Cursor = Cursors.Default
        End If
        Globals.loading = False


    End Sub
#End Region

#Region " DEGREES C > F > K "
    ''' <summary>
    ''' Each conversion button returns early while Globals.loading is True. It then sets the output
    ''' ends and the unit index, and calls the four value-changed handlers directly. Changing
    ''' CboPVUnits.SelectedIndex itself runs CboPVUnits_SelectedIndexChanged, which rebuilds the
    ''' profile and updates the device before the handlers below are called.
    ''' </summary>
    Private Sub DegC2DegC_Click(sender As Object, e As EventArgs) Handles DegC2DegC.Click
        If Globals.loading Then Exit Sub
        ' Output ends equal input ends, so the slope becomes 1. An input of 0 to 100 maps to 0 to
        ' 100.
        ProfileOutLo.Value = ProfileInLo.Value
        ProfileOutHi.Value = ProfileInHi.Value
        CboPVUnits.SelectedIndex = 32
        lblPVUnits.Text = PV_units
        Me.Refresh()
        Globals.loading = False
        ProfileOutLo_ValueChanged(sender, New EventArgs())
        ProfileOutHi_ValueChanged(sender, New EventArgs())
        Me.PVLow_ValueChanged(sender, New EventArgs())
        Me.PVHigh_ValueChanged(sender, New EventArgs())
    End Sub

    Private Sub DegC2DegF_Click(sender As Object, e As EventArgs) Handles DegC2DegF.Click
        If Globals.loading Then Exit Sub
        ' Example: input 0 to 100 gives 32 to 212.
        ProfileOutLo.Value = ProfileInLo.Value * 9 / 5 + 32
        ProfileOutHi.Value = ProfileInHi.Value * 9 / 5 + 32
        CboPVUnits.SelectedIndex = 33
        lblPVUnits.Text = PV_units
        Me.Refresh()
        Globals.loading = False
        ProfileOutLo_ValueChanged(sender, New EventArgs())
        ProfileOutHi_ValueChanged(sender, New EventArgs())
        Me.PVLow_ValueChanged(sender, New EventArgs())
        Me.PVHigh_ValueChanged(sender, New EventArgs())
    End Sub

    Private Sub DegC2K_Click(sender As Object, e As EventArgs) Handles DegC2K.Click
        If Globals.loading Then Exit Sub
        ' Example: an input low of 25 gives an output low of 298.15.
        ProfileOutLo.Value = ProfileInLo.Value + 273.15
        ProfileOutHi.Value = ProfileInHi.Value + 273.15
        CboPVUnits.SelectedIndex = 35
        lblPVUnits.Text = PV_units
        Globals.loading = False
        Me.Refresh()
        ProfileOutLo_ValueChanged(sender, New EventArgs())
        ProfileOutHi_ValueChanged(sender, New EventArgs())
        Me.PVLow_ValueChanged(sender, New EventArgs())
        Me.PVHigh_ValueChanged(sender, New EventArgs())
    End Sub

    Private Sub DegC2DegR_Click(sender As Object, e As EventArgs) Handles DegC2DegR.Click
        If Globals.loading Then Exit Sub
        ' Example: an input low of 0 gives (0 + 273.15) * 9 / 5 = 491.67.
        ProfileOutLo.Value = (ProfileInLo.Value + 273.15) * 9 / 5
        ProfileOutHi.Value = (ProfileInHi.Value + 273.15) * 9 / 5
        CboPVUnits.SelectedIndex = 34
        lblPVUnits.Text = PV_units
        Globals.loading = False
        Me.Refresh()
        ProfileOutLo_ValueChanged(sender, New EventArgs())
        ProfileOutHi_ValueChanged(sender, New EventArgs())
        Me.PVLow_ValueChanged(sender, New EventArgs())
        Me.PVHigh_ValueChanged(sender, New EventArgs())
    End Sub
#End Region

#Region "Warning Code"

    ''' <summary>
    ''' Changing the sensor forces ScaleOff on and stores the index in hart_int(5), which
    ''' calculate_lin_profile also reads. When connected, the change is written straight away with
    ''' gridLoad raised.
    ''' </summary>
    Private Sub CboSelectSensor_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboSelectSensor.SelectedIndexChanged
        If Not Globals.loading Then
            ScaleOff.Checked = True
            hart_device_block_comms.hart_int(5) = CboSelectSensor.SelectedIndex
            update_for_PV_signal_change()
            Draw_X_Y_Grid_1()
            If connection Then
                gridLoad = True
                ' The literal 1 is passed as sender and Nothing as the event arguments.
                ToolStripButtonWrite_Click(1, Nothing)
                gridLoad = False
            End If

        End If
    End Sub

    ''' <summary>
    ''' The combo is shown only while the box is checked. During loads this handler does nothing,
    ''' which is why the loaders hide cboRTD and cboTC themselves.
    ''' </summary>
    Private Sub Select_RTD_Type_CheckedChanged(sender As Object, e As EventArgs) Handles Select_RTD_Type.CheckedChanged
        If Globals.loading Then Exit Sub
        If Select_RTD_Type.Checked Then
            cboRTD.Visible = True
        Else
            cboRTD.Visible = False
        End If

    End Sub

    Private Sub Select_TC_Type_CheckedChanged(sender As Object, e As EventArgs) Handles Select_TC_Type.CheckedChanged
        If Globals.loading Then Exit Sub
        If Select_TC_Type.Checked Then
            cboTC.Visible = True
        Else
            cboTC.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The Leave handlers send data with update_hart_data and clear the warning. The ValueChanged
    ''' handlers only show it, so each edit is sent once, when the control loses focus.
    ''' </summary>
    Private Sub TrimOutLow_Leave(sender As Object, e As EventArgs)
        'used to be valuechanged - now Leave 9/1/8
        If Not Globals.loading Then
            update_hart_data()
            Warning.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Shows the warning as soon as the value changes, marking data not yet sent until
    ''' TrimOutLow_Leave runs.
    ''' </summary>
    Private Sub TrimOutLow_ValueChanged(sender As Object, e As EventArgs)
        If Not Globals.loading Then Warning.Visible = True
    End Sub

    Private Sub TrimOutHigh_Leave(sender As Object, e As EventArgs)
        If Not Globals.loading Then
            update_hart_data()
            Warning.Visible = False
        End If

    End Sub

    Private Sub TrimOutHigh_ValueChanged(sender As Object, e As EventArgs)
        If Not Globals.loading Then Warning.Visible = True
    End Sub
#End Region

    ''' <summary>
    ''' InitializeComponent creates the designer controls. It must run before any handler here
    ''' touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

#Region " Grid Code "

    ''' <summary>
    ''' Any click on cell content marks the grid as changed by showing the warning, without checking
    ''' which cell was clicked.
    ''' </summary>
    Private Sub DataGridChannel_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridChannel.CellContentClick
        Warning.Visible = True
    End Sub

    Private Sub DataGridChannel_RowPostPaint1(sender As Object, e As DataGridViewRowPostPaintEventArgs)
        Using DataGrid_rowheader As SolidBrush = New SolidBrush(DataGridChannel.RowHeadersDefaultCellStyle.ForeColor)
            ' Row index 0 is drawn as 1. The culture argument applies to the literal 1 before the
            ' addition. Offsets 20 and 4 place the text inside the row header, measured from the
            ' row's top-left corner.
            e.Graphics.DrawString(e.RowIndex + 1.ToString(System.Globalization.CultureInfo.CurrentUICulture), DataGridChannel.DefaultCellStyle.Font, DataGrid_rowheader, e.RowBounds.Location.X + 20, e.RowBounds.Location.Y + 4)
        End Using
    End Sub

#End Region

End Class
