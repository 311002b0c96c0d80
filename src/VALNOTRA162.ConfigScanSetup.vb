' Moves settings between the form's controls, the shared VALNOTRA160_CONFIG, VALNOTRA160_ALIGNMENT
' and VALNOTRA160_DEVICE structures, XML storage and the USB device, and shows and logs live
' readings. Loading runs get_VALNOTRA162_xml and then config_to_editor. Saving runs editorToconfig
' and then Save_VALNOTRA162_Xml. start_scan writes a log header, takes one reading and enables
' Timerscan. Each Timerscan tick then reads process data, shows it and appends a log row numbered
' by EventCount. InputSetup turns each channel's output selection into bounds, default limits and
' units, and shows the Warning label whenever the editor changes.
Imports System.Threading
Imports System.Threading.Thread
Imports System.Math
Imports System.Xml.XPath

Partial Public Class VALNOTRA162
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns False on success and True on failure, since the Boolean is set from 0 or True. The
    ''' device record is written only after the config write succeeds, because Err.Raise jumps
    ''' straight to ERROR_HANDLER. The port is closed on both paths.
    ''' </summary>
    Private Function config_to_device() As Boolean
        On Error GoTo ERROR_HANDLER

        ' FT_ERRORS codes are compared against FT_OK, and any other value is turned into a raised
        ' error carrying the code in its message.
        Dim rc As FT_ERRORS
        rc = USB_LOOP.Command_WRITE_VALNOTRA160_CONFIG(dserial, VALNOTRA160_CONFIG)
        If (rc <> FT_ERRORS.FT_OK) Then
            Err.Raise(1000, "Error - Command_WRITE_VALNOTRA160_CONFIG:" & rc)
        End If
        rc = USB_LOOP.Command_WRITE_VALNOTRA160_DEVICE(dserial, VALNOTRA160_DEVICE)
        If (rc <> FT_ERRORS.FT_OK) Then
            Err.Raise(1000, "Error - Command_WRITE_VALNOTRA160_DEVICE:" & rc)
        End If

        config_to_device = 0
        USB_FTDI.Close_Port()
        Exit Function
ERROR_HANDLER:
        MsgBox("Error writing config", vbExclamation)
        config_to_device = True
        USB_FTDI.Close_Port()
    End Function
    ''' <summary>
    ''' Uses the same pattern as config_to_device for the alignment record only. It returns False on
    ''' success and True on failure, and closes the port either way.
    ''' </summary>
    Private Function alignment_to_device() As Boolean
        On Error GoTo ERROR_HANDLER

        Dim rc As FT_ERRORS
        rc = USB_LOOP.Command_WRITE_VALNOTRA160_ALIGNMENT(dserial, VALNOTRA160_ALIGNMENT)
        If (rc <> FT_ERRORS.FT_OK) Then
            Err.Raise(1000, "Error - Command_WRITE_VALNOTRA160_ALIGNMENT:" & rc)
        End If

        alignment_to_device = 0
        USB_FTDI.Close_Port()
        Exit Function
ERROR_HANDLER:
        MsgBox("Error writing config", vbExclamation)
        alignment_to_device = True
        USB_FTDI.Close_Port()
    End Function
    ''' <summary>
    ''' Copies VALNOTRA160_CONFIG, VALNOTRA160_ALIGNMENT and VALNOTRA160_DEVICE into the controls. Returns True if
    ''' any control rejects a value.
    ''' </summary>
    Private Function config_to_editor() As Boolean
        On Error GoTo ERROR_HANDLER
        ' Setting Ch1Select.SelectedIndex fires cboUnitsEdit_SelectedIndexChanged, which already
        ' runs InputSetup once before Ch2Select is set.
        RHAlignmentSelect.SelectedIndex = VALNOTRA160_CONFIG.user_alignment_rh
        TEMPAlignmentselect.SelectedIndex = VALNOTRA160_CONFIG.user_alignment_t
        Ch1Select.SelectedIndex = VALNOTRA160_CONFIG.ch1_output_range
        Ch2Select.SelectedIndex = VALNOTRA160_CONFIG.ch2_output_range
        ' Must run after both selections are set and before the stored limits are applied, because
        ' InputSetup sets the NumericUpDown bounds and overwrites Ch1Low, Ch1High, Ch2Low and
        ' Ch2High with defaults.
        InputSetup()
        ' The formatted string is converted to Decimal on assignment. A value outside the bounds
        ' InputSetup just set makes the NumericUpDown throw, which sends control to ERROR_HANDLER.
        Ch1Low.Value = Format(VALNOTRA160_CONFIG.low_ch1_range, "0.0")
        Ch1High.Value = Format(VALNOTRA160_CONFIG.high_ch1_range, "0.0")
        Ch2Low.Value = Format(VALNOTRA160_CONFIG.low_ch2_range, "0.0")
        Ch2High.Value = Format(VALNOTRA160_CONFIG.high_ch2_range, "0.0")
        RHalignCalLow.Text = Format(VALNOTRA160_ALIGNMENT.rh_alignment_1_correction, "0.0")
        RHalignCalhigh.Text = Format(VALNOTRA160_ALIGNMENT.rh_alignment_2_correction, "0.0")
        RHLowPoint.Value = Format(VALNOTRA160_ALIGNMENT.rh_alignment_1_point, "0.0")
        RHHighPoint.Value = Format(VALNOTRA160_ALIGNMENT.rh_alignment_2_point, "0.0")

        TempAlignCalLow.Text = Format(VALNOTRA160_ALIGNMENT.temperature_alignment_1_correction, "0.0")
        TempAlignCalHigh.Text = Format(VALNOTRA160_ALIGNMENT.temperature_alignment_2_correction, "0.0")
        TempLowPoint.Value = Format(VALNOTRA160_ALIGNMENT.temperature_alignment_1_point, "0.0")
        TempHighpoint.Value = Format(VALNOTRA160_ALIGNMENT.temperature_alignment_2_point, "0.0")

        VALNOTRA162_Tag.Text = VALNOTRA160_DEVICE.board_ID
        lblDate.Text = VALNOTRA160_DEVICE.install_date
        sort_display()
        ' InputSetup made Warning visible. Hiding it here, last, leaves the editor showing no
        ' pending-change warning right after a successful load.
        Warning.Visible = False
        config_to_editor = 0
        Exit Function
ERROR_HANDLER:
        MessageBox.Show("Error  reading config")
        USB_FTDI.Close_Port()
        ' Returns True on this path, since 1 converts to True. The port is closed here as well.
        config_to_editor = 1
    End Function

    ''' <summary>
    ''' Copies the controls back into the shared structures. The result is always False because rc
    ''' is never changed. CDec on non-numeric text throws, and with no handler here the exception
    ''' reaches the caller.
    ''' </summary>
    Public Function editorToconfig() As Boolean

        Dim rc As Boolean = 0
        VALNOTRA160_CONFIG.user_alignment_rh = RHAlignmentSelect.SelectedIndex
        VALNOTRA160_CONFIG.user_alignment_t = TEMPAlignmentselect.SelectedIndex
        VALNOTRA160_CONFIG.ch1_output_range = Ch1Select.SelectedIndex
        VALNOTRA160_CONFIG.ch2_output_range = Ch2Select.SelectedIndex
        ' Display units are forced to 0 whatever was loaded.
        VALNOTRA160_CONFIG.display_units = 0
        VALNOTRA160_CONFIG.low_ch1_range = Ch1Low.Value
        VALNOTRA160_CONFIG.high_ch1_range = Ch1High.Value
        VALNOTRA160_CONFIG.low_ch2_range = Ch2Low.Value
        VALNOTRA160_CONFIG.high_ch2_range = Ch2High.Value

        VALNOTRA160_ALIGNMENT.rh_alignment_1_correction = CDec(RHalignCalLow.Text)
        VALNOTRA160_ALIGNMENT.rh_alignment_2_correction = CDec(RHalignCalhigh.Text)
        VALNOTRA160_ALIGNMENT.rh_alignment_1_point = RHLowPoint.Value
        VALNOTRA160_ALIGNMENT.rh_alignment_2_point = RHHighPoint.Value

        VALNOTRA160_ALIGNMENT.temperature_alignment_1_correction = CDec(TempAlignCalLow.Text)
        VALNOTRA160_ALIGNMENT.temperature_alignment_2_correction = CDec(TempAlignCalHigh.Text)
        VALNOTRA160_ALIGNMENT.temperature_alignment_1_point = TempLowPoint.Value
        VALNOTRA160_ALIGNMENT.temperature_alignment_2_point = TempHighpoint.Value

        VALNOTRA160_DEVICE.board_ID = VALNOTRA162_Tag.Text
        VALNOTRA160_DEVICE.install_date = lblDate.Text

        ' just save the first channel config
        VALNOTRA16x0_CONFIG.units = Ch1Select.SelectedIndex
        VALNOTRA16x0_CONFIG.high_range = Ch1High.Value
        VALNOTRA16x0_CONFIG.low_range = Ch1Low.Value


        editorToconfig = rc

    End Function
    ''' <summary>
    ''' Works like ToolStripButtonFileLoad_Click but passes 1 instead of 0 to get_VALNOTRA162_xml.
    ''' Timer1 is stopped while the load and editor refresh run.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        get_VALNOTRA162_xml(1, VALNOTRA162_MODEL)
        config_to_editor()
        Me.Cursor = Cursors.Default
        ' Shown again after config_to_editor hid it.
        Warning.Visible = True
        Timer1.Enabled = True

    End Sub
    ''' <summary>
    ''' Runs only while Timerscan is enabled, which start_scan does. When the read fails, nothing is
    ''' shown or logged and EventCount stays the same. Timerscan is not stopped here, so the next
    ''' tick tries again.
    ''' </summary>
    Private Sub Timerscan_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timerscan.Tick
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo bye
        Dim rc As FT_ERRORS
        rc = USB_LOOP.Command_READ_VALNOTRA160_PROCESS(dserial, VALNOTRA160_DATA)
        If (rc = FT_ERRORS.FT_OK) Then
            RH_data.Text = Format(VALNOTRA160_DATA.relative_humidity, "###0.0")
            ' The Data_ strings feed the log row in the same column order as the header written by
            ' start_scan.
            Data_1 = Format(VALNOTRA160_DATA.relative_humidity, "###0.0")
            Tamb_DataC.Text = Format(VALNOTRA160_DATA.PT100_temperature_C, "###0.0")
            Data_2 = Format(VALNOTRA160_DATA.PT100_temperature_C, "###0.0")
            Tamb_DataF.Text = Format(VALNOTRA160_DATA.PT100_temperature_F, "###0.0")
            Tdiff_data_c.Text = Format(VALNOTRA160_DATA.deltaT_C, "###0.0")
            Data_3 = Format(VALNOTRA160_DATA.deltaT_C, "###0.0")
            Tdiff_data_F.Text = Format(VALNOTRA160_DATA.deltaT_F, "###0.0")
            DewPointC.Text = Format(VALNOTRA160_DATA.dew_point_C, "###0.0")
            Data_4 = Format(VALNOTRA160_DATA.dew_point_C, "###0.0")
            DewPointF.Text = Format(VALNOTRA160_DATA.dew_point_F, "###0.0")
            CH1_data.Text = Format(VALNOTRA160_DATA.ch1_mA_out, "###0.000")
            ' Channel currents are shown with three decimals but logged with one. For example,
            ' 12.3456 displays as 12.346 and logs as 12.3.
            Data_5 = Format(VALNOTRA160_DATA.ch1_mA_out, "###0.0")
            CH2_Data.Text = Format(VALNOTRA160_DATA.ch2_mA_out, "###0.000")
            Data_6 = Format(VALNOTRA160_DATA.ch2_mA_out, "###0.0")
            ' Data_7 and Data_8 are blanked, while Data_9 and Data_10 are passed on with whatever
            ' they already hold.
            Data_7 = ""
            Data_8 = ""
            Logger.log(EventCount, Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, False, VALNOTRA162_MODEL, Supplier_Name)
            EventCount += 1

        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
' On any error the timer and cursor are restored, but Timerscan keeps running.
bye:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Only reveals the monitor panel and sets its RECORD label. It does not start scanning itself.
    ''' </summary>
    Private Sub ToolStripButtonScan_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonScan.Click
        Me.Refresh()
        PanelMonitor.Visible = True
        ButtonHalt.Visible = False
        ButtonScreen.Visible = True
        ButtonScreen.BackColor = Color.LightGray
        lblMonitor.Visible = True
        lblMonitor.Text = "RECORD"
        lblMonitor.ForeColor = Color.Black

    End Sub


    ''' <summary>
    ''' Starts a recording session: a read through ToolStripButtonRead_Click, a header row, one
    ''' logged reading, and then periodic ticks.
    ''' </summary>
    Private Sub start_scan()
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo bye
        ToolStripButtonScan.ForeColor = Color.Green
        ToolStripButtonRead_Click(1, Nothing)
        On Error GoTo bye ' overirdes read click
        ' The True argument marks this call as the header row. Its six labels match Data_1 to
        ' Data_6 as filled below.
        Logger.log("Event", "% RH", "T(Amb) degC", "(T(amb)-T(dp)) degC", "T(dp) degC", "Ch1 mA", "Ch2 mA", "", "", "", "", True, VALNOTRA162_MODEL, Supplier_Name)
        Dim rc As FT_ERRORS
        rc = USB_LOOP.Command_READ_VALNOTRA160_PROCESS(dserial, VALNOTRA160_DATA)
        If (rc = FT_ERRORS.FT_OK) Then
            RH_data.Text = Format(VALNOTRA160_DATA.relative_humidity, "###0.0")
            Data_1 = Format(VALNOTRA160_DATA.relative_humidity, "###0.0")
            Tamb_DataC.Text = Format(VALNOTRA160_DATA.PT100_temperature_C, "###0.0")
            Data_2 = Format(VALNOTRA160_DATA.PT100_temperature_C, "###0.0")
            Tamb_DataF.Text = Format(VALNOTRA160_DATA.PT100_temperature_F, "###0.0")
            Tdiff_data_c.Text = Format(VALNOTRA160_DATA.deltaT_C, "###0.0")
            Data_3 = Format(VALNOTRA160_DATA.deltaT_C, "###0.0")
            Tdiff_data_F.Text = Format(VALNOTRA160_DATA.deltaT_F, "###0.0")
            DewPointC.Text = Format(VALNOTRA160_DATA.dew_point_C, "###0.0")
            Data_4 = Format(VALNOTRA160_DATA.dew_point_C, "###0.0")
            DewPointF.Text = Format(VALNOTRA160_DATA.dew_point_F, "###0.0")
            CH1_data.Text = Format(VALNOTRA160_DATA.ch1_mA_out, "###0.000")
            Data_5 = Format(VALNOTRA160_DATA.ch1_mA_out, "###0.0")
            CH2_Data.Text = Format(VALNOTRA160_DATA.ch2_mA_out, "###0.000")
            Data_6 = Format(VALNOTRA160_DATA.ch2_mA_out, "###0.0")
            Data_7 = ""
            Data_8 = ""
            Logger.log(EventCount, Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, False, VALNOTRA162_MODEL, Supplier_Name)
            EventCount += 1
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' Periodic scanning is enabled only when this path completes. The error path below leaves
        ' Timerscan disabled.
        Timerscan.Enabled = True
        Exit Sub
bye:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Timerscan.Enabled = False
    End Sub
    ''' <summary>
    ''' Setting Handled to True discards the keystroke, so whatever TrapKey returns for the
    ''' character code decides whether it reaches the text box.
    ''' </summary>
    Private Sub txtOut1ProcessHigh_KeyPress1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub
    Private Sub txtOut1ProcessLow_KeyPress1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub
    Private Sub txtOut1ProcessLow_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub
    Private Sub txtOut1ProcessHigh_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub
    Private Sub ToolStripButtonFileSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonFileSave.Click
        Me.Cursor = Cursors.WaitCursor
        ' Moving focus makes a NumericUpDown that is still being typed into commit its text to
        ' Value before editorToconfig reads it.
        Ch1Select.Focus()
        editorToconfig()
        ' Passes 0, the same selector value the file-load path uses. The working save passes 1.
        Save_VALNOTRA162_Xml(0, VALNOTRA162_MODEL)
        Me.Cursor = Cursors.Default
        Warning.Visible = True
    End Sub

    Private Sub ToolStripButtonFileLoad_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonFileLoad.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        get_VALNOTRA162_xml(0, VALNOTRA162_MODEL)
        config_to_editor()
        Me.Cursor = Cursors.Default
        Warning.Visible = True
        Timer1.Enabled = True
    End Sub

    Private Sub ToolStripButton1WorkingSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.Click
        ' Marks the working-load button in red after a working save.
        ToolStripButton1WorkingLoad.ForeColor = Color.Red
        Me.Cursor = Cursors.WaitCursor
        editorToconfig()
        Save_VALNOTRA162_Xml(1, VALNOTRA162_MODEL)
        Me.Cursor = Cursors.Default
        Warning.Visible = True
    End Sub
    ''' <summary>
    ''' Uses a single space rather than an empty string for each reading label.
    ''' </summary>
    Private Sub clear_process_data()
        RH_data.Text = " "
        Tamb_DataC.Text = " "
        Tamb_DataF.Text = " "
        Tdiff_data_c.Text = " "
        Tdiff_data_F.Text = " "
        DewPointC.Text = " "
        DewPointF.Text = " "
        CH1_data.Text = " "
        CH2_Data.Text = " "
    End Sub
    Private Sub ToolStripButtonHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim FilePath As String
        Dim folder As specialfolder = New specialfolder
        ' The guide is looked up under the common application-data folder in a subfolder named by
        ' Supplier_Name. Process.Start opens it with the application associated with the file
        ' type.
        FilePath = folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Supplier_Name + "\USB Speed Link Data\USB_Link\Help\1603P User Guide.pdf"
        Process.Start(FilePath)
    End Sub
    ''' <summary>
    ''' Channel 1 and channel 2 use identical tables. Index 0 gives a zero-width range, which pins
    ''' both limits at 0. Any index above 6, or -1 when nothing is selected, falls to the final
    ''' Fahrenheit delta-T branch.
    ''' </summary>
    Private Sub InputSetup()
        'setups
        ' channel 1
        If Ch1Select.SelectedIndex = 0 Then
            ' PCT
            min_process_1 = 0
            max_process_1 = 0
            out_Low_process_1 = 0
            out_High_process_1 = 0
            my_units_1 = ""
        ElseIf Ch1Select.SelectedIndex = 1 Then
            ' RH 
            min_process_1 = 0
            max_process_1 = 100
            out_Low_process_1 = 0
            out_High_process_1 = 100
            my_units_1 = "%"
        ElseIf Ch1Select.SelectedIndex = 2 Then
            ' T(amb) using IN1 = T(amb) -40-110oC 
            min_process_1 = -40
            max_process_1 = 110
            out_Low_process_1 = -30
            out_High_process_1 = 70
            my_units_1 = "°C"
        ElseIf Ch1Select.SelectedIndex = 3 Then
            ' T(amb) using IN1 = T(amb) -30-230oF 
            min_process_1 = -30
            max_process_1 = 230
            out_Low_process_1 = -20
            out_High_process_1 = 158
            my_units_1 = "°F"
        ElseIf Ch1Select.SelectedIndex = 4 Then
            ' T(dp) using IN1 = T(amb) -30 - 70oC
            min_process_1 = -30
            max_process_1 = 70
            out_Low_process_1 = 0
            out_High_process_1 = 50
            my_units_1 = "°C"
        ElseIf Ch1Select.SelectedIndex = 5 Then
            ' T(dp) using IN1 = T(amb) -20 - 158oF
            min_process_1 = -20
            max_process_1 = 158
            out_Low_process_1 = 32
            out_High_process_1 = 100
            my_units_1 = "°F"
        ElseIf Ch1Select.SelectedIndex = 6 Then
            ' delta T using IN1 = T(amb) 
            min_process_1 = 0
            max_process_1 = 70
            out_Low_process_1 = 0
            out_High_process_1 = 50
            my_units_1 = "°C"

        Else
            ' delta T using IN1 = T(amb) 
            min_process_1 = 32
            max_process_1 = 158
            out_Low_process_1 = 32
            out_High_process_1 = 100
            my_units_1 = "°F"

        End If
        Ch1FullLow.Text = min_process_1
        Ch1FullHigh.Text = max_process_1
        lblUnits1.Text = my_units_1
        ' Bounds are set before the values. Narrowing Minimum or Maximum pulls a current Value
        ' into range, and each table's defaults lie inside its own bounds, so the assignments
        ' below never throw.
        Ch1Low.Minimum = min_process_1
        Ch1Low.Maximum = max_process_1
        Ch1High.Minimum = min_process_1
        Ch1High.Maximum = max_process_1

        ' Discards any limits the user entered for channel 1. config_to_editor re-applies stored
        ' limits after calling this.
        Ch1Low.Value = out_Low_process_1
        Ch1High.Value = out_High_process_1

        'CHANNEL 2
        If Ch2Select.SelectedIndex = 0 Then
            ' PCT
            min_process_2 = 0
            max_process_2 = 0
            out_Low_process_2 = 0
            out_High_process_2 = 0
            my_units_2 = ""
        ElseIf Ch2Select.SelectedIndex = 1 Then
            ' RH 
            min_process_2 = 0
            max_process_2 = 100
            out_Low_process_2 = 0
            out_High_process_2 = 100
            my_units_2 = "%"
        ElseIf Ch2Select.SelectedIndex = 2 Then
            ' T(amb) using IN1 = T(amb) -40-110oC 
            min_process_2 = -40
            max_process_2 = 110
            out_Low_process_2 = -30
            out_High_process_2 = 70
            my_units_2 = "°C"
        ElseIf Ch2Select.SelectedIndex = 3 Then
            ' T(amb) using IN1 = T(amb) -30-230oF 
            min_process_2 = -30
            max_process_2 = 230
            out_Low_process_2 = -20
            out_High_process_2 = 158
            my_units_2 = "°F"
        ElseIf Ch2Select.SelectedIndex = 4 Then
            ' T(dp) using IN1 = T(amb) -30 - 70oC
            min_process_2 = -30
            max_process_2 = 70
            out_Low_process_2 = 0
            out_High_process_2 = 50
            my_units_2 = "°C"
        ElseIf Ch2Select.SelectedIndex = 5 Then
            ' T(dp) using IN1 = T(amb) -20 - 158oF
            min_process_2 = -20
            max_process_2 = 158
            out_Low_process_2 = 32
            out_High_process_2 = 100
            my_units_2 = "°F"
        ElseIf Ch2Select.SelectedIndex = 6 Then
            ' delta T using IN1 = T(amb) 
            min_process_2 = 0
            max_process_2 = 70
            out_Low_process_2 = 0
            out_High_process_2 = 50
            my_units_2 = "°C"

        Else
            ' delta T using IN1 = T(amb) 
            min_process_2 = 32
            max_process_2 = 158
            out_Low_process_2 = 32
            out_High_process_2 = 100
            my_units_2 = "°F"

        End If
        Ch2FullLow.Text = min_process_2
        Ch2FullHigh.Text = max_process_2
        lblUnits2.Text = my_units_2
        Ch2Low.Minimum = min_process_2
        Ch2Low.Maximum = max_process_2
        Ch2High.Minimum = min_process_2
        Ch2High.Maximum = max_process_2

        Ch2Low.Value = out_Low_process_2
        Ch2High.Value = out_High_process_2

        ' Raised on every call, so any selection change flags the editor as changed.
        Warning.Visible = True

    End Sub
    ''' <summary>
    ''' Handles only Ch1Select. InputSetup still recomputes both channels, so channel 2's Low and
    ''' High are put back afterwards, kept within channel 2's range.
    ''' </summary>
    Private Sub cboUnitsEdit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ch1Select.SelectedIndexChanged
        Dim ch2LowKeep As Decimal = Ch2Low.Value
        Dim ch2HighKeep As Decimal = Ch2High.Value
        InputSetup()
        ' Clamps each kept value into channel 2's current bounds. For example, with a range of 0
        ' to 100 and a kept value of 120, Min gives 100 and Max leaves 100.
        Ch2Low.Value = Max(Ch2Low.Minimum, Min(Ch2Low.Maximum, ch2LowKeep))
        Ch2High.Value = Max(Ch2High.Minimum, Min(Ch2High.Maximum, ch2HighKeep))
        Warning.Visible = True
    End Sub
End Class
