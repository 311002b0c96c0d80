' Moves a device configuration between the form's editor controls, the shared VALNOTRA160_CONFIG,
' VALNOTRA160_ALIGNMENT and VALNOTRA160_DEVICE structures, XML files and the USB device, and runs
' a timed scan that reads process values, shows them and logs them. Loading goes XML loader, then
' config_to_editor into the controls; saving goes editorToconfig, then the XML saver, or
' editorToconfig followed by config_to_device and alignment_to_device for the device. start_scan
' writes the log header, reads once, then enables Timerscan, whose ticks repeat the same
' read-display-log step using the shared Data_ fields and EventCount. Several handlers turn Timer1
' off while they work and back on afterwards.
Imports System.Math
Imports System.Xml
Imports SysaRex.Globals
Imports System.Data.OleDb
Imports System.Data.Common
Imports System.ComponentModel
Imports System.Threading
Imports System.Data.SqlClient

Partial Public Class VALNOTRA162DP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns False on success and True on any failure. Unlike the write functions below, it
    ''' leaves the port open on success and closes it only on failure.
    ''' </summary>
    Private Function read_device_into_TX_CONFIG() As Boolean


        ' This handler stays in force for the whole function, so an exception anywhere below jumps
        ' to err_Renamed.
        On Error GoTo err_Renamed
        Dim FT_STATUS As FT_ERRORS

        ' A non-OK status shows a message, closes the port and returns True. An exception
        ' through err_Renamed also returns True.
        FT_STATUS = USB_FTDI.Command_READ_CONFIG(dserial, TX_CONFIG, 1)

        If FT_STATUS <> FT_ERRORS.FT_OK Then

            On Error GoTo err_Renamed
            MsgBox("Error reading Config", MsgBoxStyle.Exclamation)
            read_device_into_TX_CONFIG = True
            USB_FTDI.Close_Port()
            Exit Function
        Else

            read_device_into_TX_CONFIG = False

        End If


        Exit Function


err_Renamed:
        MessageBox.Show("Error  reading device")
        USB_FTDI.Close_Port()
        read_device_into_TX_CONFIG = True
        Exit Function


    End Function
    ''' <summary>
    ''' Writes the config block and then the device block, stopping at the first non-OK status.
    ''' Returns True on failure and False on success, and closes the port on every exit path.
    ''' </summary>
    Private Function config_to_device() As Boolean
        Dim FT_STATUS As FT_ERRORS

        On Error GoTo err_Renamed

        FT_STATUS = USB_LOOP.Command_WRITE_VALNOTRA160_CONFIG(dserial, VALNOTRA160_CONFIG)


        If FT_STATUS <> FT_ERRORS.FT_OK Then

            On Error GoTo err_Renamed
            MsgBox("Error writing config", MsgBoxStyle.Exclamation)
            config_to_device = True
            USB_FTDI.Close_Port()
            Exit Function
        End If
        ' Reached only after the config write returned FT_OK.
        FT_STATUS = USB_LOOP.Command_WRITE_VALNOTRA160_DEVICE(dserial, VALNOTRA160_DEVICE)


        If FT_STATUS <> FT_ERRORS.FT_OK Then

            On Error GoTo err_Renamed
            MsgBox("Error writing config", MsgBoxStyle.Exclamation)
            config_to_device = True
            USB_FTDI.Close_Port()
            Exit Function
        End If

        config_to_device = False
        USB_FTDI.Close_Port()

        Exit Function


err_Renamed:
        MsgBox("Error writing config", MsgBoxStyle.Exclamation)
        config_to_device = True
        USB_FTDI.Close_Port()
        Exit Function

    End Function
    ''' <summary>
    ''' Makes one alignment write, using the same rule as config_to_device: True means failure, and
    ''' the port is closed whether the write succeeds or not.
    ''' </summary>
    Private Function alignment_to_device() As Boolean
        Dim FT_STATUS As FT_ERRORS

        On Error GoTo err_Renamed

        FT_STATUS = USB_LOOP.Command_WRITE_VALNOTRA160_ALIGNMENT(dserial, VALNOTRA160_ALIGNMENT)


        If FT_STATUS <> FT_ERRORS.FT_OK Then

            On Error GoTo err_Renamed
            MsgBox("Error writing config", MsgBoxStyle.Exclamation)
            alignment_to_device = True
            USB_FTDI.Close_Port()
            Exit Function
        End If
        alignment_to_device = False
        USB_FTDI.Close_Port()

        Exit Function


err_Renamed:
        MsgBox("Error writing config", MsgBoxStyle.Exclamation)
        alignment_to_device = True
        USB_FTDI.Close_Port()
        Exit Function

    End Function

    ''' <summary>
    ''' Fills the editor from the shared structures. No success path sets the return value, so
    ''' success yields False, the Boolean default, and any exception yields True.
    ''' </summary>
    Private Function config_to_editor() As Boolean

        On Error GoTo err_Renamed


        ' Setting Ch1Select.SelectedIndex raises its SelectedIndexChanged event, which runs
        ' cboUnitsEdit_SelectedIndexChanged and InputSetup before the explicit call below. An
        ' index outside the list throws and lands in err_Renamed.
        RHAlignmentSelect.SelectedIndex = VALNOTRA160_CONFIG.user_alignment_rh
        TEMPAlignmentselect.SelectedIndex = VALNOTRA160_CONFIG.user_alignment_t
        Ch1Select.SelectedIndex = VALNOTRA160_CONFIG.ch1_output_range
        Ch2Select.SelectedIndex = VALNOTRA160_CONFIG.ch2_output_range
        DisplaySelect.SelectedIndex = VALNOTRA160_CONFIG.display_units

        ' This must run before the range values are applied. InputSetup sets each control's
        ' Minimum and Maximum and overwrites Value with defaults, so stored values assigned
        ' earlier would be lost.
        Call InputSetup()


        ' Format rounds to one decimal before the string converts back to the control's Decimal
        ' value, so 12.34 is applied as 12.3. A value outside the limits InputSetup just set makes
        ' NumericUpDown throw, which sends control to err_Renamed.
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




        'USB VALNOTRA162DP_Tag
        VALNOTRA162DP_Tag.Text = VALNOTRA160_DEVICE.board_ID
        lblDate.Text = VALNOTRA160_DEVICE.install_date

        Call sort_display()

        Warning.Visible = True



        Exit Function


' Any failure above ends here, including an out-of-range SelectedIndex or Value. The controls
' filled so far keep their new contents.
err_Renamed:
        MessageBox.Show("Error  reading config")
        USB_FTDI.Close_Port()
        config_to_editor = True
        Exit Function


    End Function

    ''' <summary>
    ''' Reverses config_to_editor by copying the controls back into the shared structures. It always
    ''' returns False and has no error handler, so a failed implicit conversion of a text box value
    ''' propagates to the caller.
    ''' </summary>
    Public Function editorToconfig() As Boolean

        editorToconfig = False

        VALNOTRA160_CONFIG.user_alignment_rh = RHAlignmentSelect.SelectedIndex
        VALNOTRA160_CONFIG.user_alignment_t = TEMPAlignmentselect.SelectedIndex
        VALNOTRA160_CONFIG.ch1_output_range = Ch1Select.SelectedIndex
        VALNOTRA160_CONFIG.ch2_output_range = Ch2Select.SelectedIndex
        VALNOTRA160_CONFIG.display_units = DisplaySelect.SelectedIndex

        VALNOTRA160_CONFIG.low_ch1_range = Ch1Low.Value
        VALNOTRA160_CONFIG.high_ch1_range = Ch1High.Value


        VALNOTRA160_CONFIG.low_ch2_range = Ch2Low.Value
        VALNOTRA160_CONFIG.high_ch2_range = Ch2High.Value


        VALNOTRA160_ALIGNMENT.rh_alignment_1_correction = RHalignCalLow.Text
        VALNOTRA160_ALIGNMENT.rh_alignment_2_correction = RHalignCalhigh.Text

        VALNOTRA160_ALIGNMENT.rh_alignment_1_point = RHLowPoint.Value
        VALNOTRA160_ALIGNMENT.rh_alignment_2_point = RHHighPoint.Value


        VALNOTRA160_ALIGNMENT.temperature_alignment_1_correction = TempAlignCalLow.Text
        VALNOTRA160_ALIGNMENT.temperature_alignment_2_correction = TempAlignCalHigh.Text
        VALNOTRA160_ALIGNMENT.temperature_alignment_1_point = TempLowPoint.Value
        VALNOTRA160_ALIGNMENT.temperature_alignment_2_point = TempHighpoint.Value

        VALNOTRA160_DEVICE.board_ID = VALNOTRA162DP_Tag.Text

        VALNOTRA160_DEVICE.install_date = lblDate.Text

        ' VALNOTRA16x0_CONFIG receives channel 1's selection and range only; channel 2 is not copied
        ' into it.
        VALNOTRA16x0_CONFIG.units = Ch1Select.SelectedIndex
        VALNOTRA16x0_CONFIG.high_range = Ch1High.Value
        VALNOTRA16x0_CONFIG.low_range = Ch1Low.Value

    End Function

    ''' <summary>
    ''' Uses the same loader as ToolStripButtonFileLoad_Click, but with first argument 1 rather than
    ''' False. Timer1 is paused while the editor is refilled.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles ToolStripButton1WorkingLoad.Click

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        get_VALNOTRA162DP_xml(1, VALNOTRA162DP_MODEL)

        config_to_editor()

        Me.Cursor = Cursors.Default


        Warning.Visible = True

        Timer1.Enabled = True

    End Sub

    ''' <summary>
    ''' Runs one read-display-log cycle per tick. A non-OK status skips both display and log,
    ''' leaving the old readings shown and EventCount unchanged. The error path restores Timer1 and
    ''' the cursor but, unlike start_scan's error path, leaves Timerscan running.
    ''' </summary>
    Private Sub Timerscan_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timerscan.Tick

        Dim FT_STATUS As FT_ERRORS
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor


        On Error GoTo err_Renamed


        'read data
        FT_STATUS = USB_LOOP.Command_READ_VALNOTRA160_PROCESS(dserial, VALNOTRA160_DATA)

        If FT_STATUS <> FT_ERRORS.FT_OK Then


        Else

            'USB valnotra162DP specific
            RH_data.Text = Format(VALNOTRA160_DATA.relative_humidity, "###0.0")
            ' "###0.0" rounds to one decimal and drops leading zeros beyond one digit, so 45.67
            ' gives "45.7" and 0.04 gives "0.0".
            Data_1 = Format(VALNOTRA160_DATA.relative_humidity, "###0.0") 'no plot lines.... passed to logger

            Tamb_DataC.Text = Format(VALNOTRA160_DATA.PT100_temperature_C, "###0.0")
            Data_2 = Format(VALNOTRA160_DATA.PT100_temperature_C, "###0.0")

            Tamb_DataF.Text = Format(VALNOTRA160_DATA.PT100_temperature_F, "###0.0")
            Tdiff_data_c.Text = Format(VALNOTRA160_DATA.deltaT_C, "###0.0")
            Data_3 = Format(VALNOTRA160_DATA.deltaT_C, "###0.0")
            Tdiff_data_F.Text = Format(VALNOTRA160_DATA.deltaT_F, "###0.0")
            DewPointC.Text = Format(VALNOTRA160_DATA.dew_point_C, "###0.0")
            Data_4 = Format(VALNOTRA160_DATA.dew_point_C, "###0.0")
            DewPointF.Text = Format(VALNOTRA160_DATA.dew_point_F, "###0.0")


            ' The screen shows three decimals while the log gets one, so 12.3456 appears as
            ' "12.346" but is logged as "12.3".
            CH1_data.Text = Format(VALNOTRA160_DATA.ch1_mA_out, "###0.000")
            Data_5 = Format(VALNOTRA160_DATA.ch1_mA_out, "###0.0") 'no plot lines for ch2

            CH2_Data.Text = Format(VALNOTRA160_DATA.ch2_mA_out, "###0.000")
            Data_6 = Format(VALNOTRA160_DATA.ch2_mA_out, "###0.0")

            Data_7 = ""
            Data_8 = ""

            ' A data row is passed with False, while start_scan's header row uses True. Data_9 and
            ' Data_10 are passed as they stand and are not set here.
            log(EventCount, Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, False, VALNOTRA162DP_MODEL, Supplier_Name)
            EventCount = EventCount + 1
        End If


        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub

err_Renamed:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default


    End Sub

    ''' <summary>
    ''' Only shows the monitor panel and sets the label to "RECORD". No device read or timer is
    ''' started here.
    ''' </summary>
    Private Sub ToolStripButtonScan_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles ToolStripButtonScan.Click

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
    ''' The header must be written before any data row, so it comes first. The read handler is then
    ''' invoked, one reading is taken and logged immediately, and Timerscan is enabled to repeat it.
    ''' Any exception disables Timerscan so no ticks follow.
    ''' </summary>
    Private Sub start_scan()

        Dim FT_STATUS As FT_ERRORS

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor


        On Error GoTo err_Renamed
        'write headings once
        log("Event", "% RH", "T(Amb) degC", "(T(amb)-T(dp)) degC", "T(dp) degC", "Ch1 mA", "Ch2 mA", "", "", "", "", True, VALNOTRA162DP_MODEL, Supplier_Name)

        'scan button

        ToolStripButtonScan.ForeColor = Color.Green
        ' Calls the read handler directly, with 1 as sender and Nothing as event args, so that
        ' handler must not depend on either being a real control or event.
        ToolStripButtonRead_Click(1, Nothing)

        FT_STATUS = USB_LOOP.Command_READ_VALNOTRA160_PROCESS(dserial, VALNOTRA160_DATA)


        ' A failed read still falls through to enable Timerscan below. Ticks then retry the read.
        If FT_STATUS <> FT_ERRORS.FT_OK Then

        Else

            'USB valnotra162DP specific
            RH_data.Text = Format(VALNOTRA160_DATA.relative_humidity, "###0.0")
            Data_1 = Format(VALNOTRA160_DATA.relative_humidity, "###0.0") 'no plot lines.... passed to logger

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
            Data_5 = Format(VALNOTRA160_DATA.ch1_mA_out, "###0.0") 'no plot lines for ch2

            CH2_Data.Text = Format(VALNOTRA160_DATA.ch2_mA_out, "###0.000")
            Data_6 = Format(VALNOTRA160_DATA.ch2_mA_out, "###0.0")

            Data_7 = ""
            Data_8 = ""

            log(EventCount, Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, False, VALNOTRA162DP_MODEL, Supplier_Name)
            EventCount = EventCount + 1
        End If


        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Timerscan.Enabled = True
        Exit Sub

err_Renamed:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Timerscan.Enabled = False
    End Sub
    ''' <summary>
    ''' Sets Handled to TrapKey's result for the key's character code, so a True result discards the
    ''' keystroke. The three handlers below do the same.
    ''' </summary>
    Private Sub txtOut1ProcessHigh_KeyPress1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = XML_file_Handler.TrapKey(Asc(e.KeyChar))
    End Sub
    Private Sub txtOut1ProcessLow_KeyPress1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = XML_file_Handler.TrapKey(Asc(e.KeyChar))
    End Sub
    Private Sub txtOut1ProcessLow_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = XML_file_Handler.TrapKey(Asc(e.KeyChar))
    End Sub
    Private Sub txtOut1ProcessHigh_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = XML_file_Handler.TrapKey(Asc(e.KeyChar))
    End Sub
    ''' <summary>
    ''' Focusing Ch1Select first moves focus off any NumericUpDown being typed in. That commits its
    ''' text into Value before editorToconfig reads it.
    ''' </summary>
    Private Sub ToolStripButtonFileSave_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles ToolStripButtonFileSave.Click

        Me.Cursor = Cursors.WaitCursor


        Ch1Select.Focus()
        editorToconfig()

        'save the xml
        Save_VALNOTRA162DP_Xml(False, VALNOTRA162DP_MODEL)

        Me.Cursor = Cursors.Default

        Warning.Visible = True


    End Sub

    Private Sub ToolStripButtonFileLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileLoad.Click

        Timer1.Enabled = False

        Me.Cursor = Cursors.WaitCursor


        'load the xml
        get_VALNOTRA162DP_xml(False, VALNOTRA162DP_MODEL)
        config_to_editor()

        Me.Cursor = Cursors.Default

        Warning.Visible = True

        Timer1.Enabled = True

    End Sub

    ''' <summary>
    ''' Saves with first argument 1, as the working-load button loads with 1, and colours that load
    ''' button red. Unlike the file save, it does not move focus before editorToconfig.
    ''' </summary>
    Private Sub ToolStripButton1WorkingSave_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles ToolStripButton1WorkingSave.Click


        ToolStripButton1WorkingLoad.ForeColor = Color.Red
        Me.Cursor = Cursors.WaitCursor

        editorToconfig()

        Save_VALNOTRA162DP_Xml(1, VALNOTRA162DP_MODEL)

        Me.Cursor = Cursors.Default

        Warning.Visible = True

    End Sub
    ''' <summary>
    ''' Blanks every reading box with a single space.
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
        Dim strLocation As String
        Dim sf As New specialfolder

        ' The path is built from the common application data folder, Supplier_Name and a fixed
        ' help subpath. Process.Start opens the file with its registered handler.
        strLocation = sf.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\" & "USB Speed Link Data\USB_Link\Help" & "\" & "1603P User Guide.pdf"


        Process.Start(strLocation)

    End Sub
    ''' <summary>
    ''' Maps each channel's selection index to full-scale limits, default output span and units. For
    ''' example, index 2 gives full scale -40 to 110 °C and defaults -30 to 70. Index 0 gives 0 to 0
    ''' with no units, and any index above 6, or -1 when nothing is selected, falls to the last
    ''' branch, 32 to 158 °F. Every call resets both channels' Low and High values to these
    ''' defaults.
    ''' </summary>
    Private Sub InputSetup()
        'Interface setup valnotra160DP process limits..........................................1 (500.2)
        If Ch1Select.SelectedIndex = 0 Then 'disabeled
            min_process_1 = 0
            max_process_1 = 0
            out_Low_process_1 = 0
            out_High_process_1 = 0
            my_units_1 = ""

        ElseIf Ch1Select.SelectedIndex = 1 Then '0-100% RH
            min_process_1 = 0                'setup values in EDITOR/view frame
            max_process_1 = 100
            out_Low_process_1 = 0
            out_High_process_1 = 100
            my_units_1 = "%"

        ElseIf Ch1Select.SelectedIndex = 2 Then '-40c -> 110c
            min_process_1 = -40
            max_process_1 = 110
            out_Low_process_1 = -30
            out_High_process_1 = 70
            my_units_1 = "°C"
        ElseIf Ch1Select.SelectedIndex = 3 Then '-30f -> 230f
            min_process_1 = -30
            max_process_1 = 230
            out_Low_process_1 = -20
            out_High_process_1 = 158
            my_units_1 = "°F"

        ElseIf Ch1Select.SelectedIndex = 4 Then '-30c -> 70c dew point
            min_process_1 = -30
            max_process_1 = 70
            out_Low_process_1 = 0
            out_High_process_1 = 50
            my_units_1 = "°C"

        ElseIf Ch1Select.SelectedIndex = 5 Then '-20f -> 158f dew point
            min_process_1 = -20
            max_process_1 = 158
            out_Low_process_1 = 32
            out_High_process_1 = 100
            my_units_1 = "°F"

        ElseIf Ch1Select.SelectedIndex = 6 Then '0c -> 70c air temperature
            min_process_1 = 0
            max_process_1 = 70
            out_Low_process_1 = 0
            out_High_process_1 = 50
            my_units_1 = "°C"

        Else '32f-158f air temp F
            min_process_1 = 32
            max_process_1 = 158
            out_Low_process_1 = 32
            out_High_process_1 = 100
            my_units_1 = "°F"

        End If

        Ch1FullLow.Text = min_process_1
        Ch1FullHigh.Text = max_process_1
        lblUnits1.Text = my_units_1

        ' Limits are set before Value, and each default lies inside its full scale, so the Value
        ' assignments below cannot fall outside Minimum and Maximum.
        Ch1Low.Minimum = min_process_1 'EDITOR/VIEW default
        Ch1Low.Maximum = max_process_1
        Ch1High.Minimum = min_process_1
        Ch1High.Maximum = max_process_1

        Ch1Low.Value = out_Low_process_1
        Ch1High.Value = out_High_process_1


        ' Channel 2 uses the same index table as channel 1.
        If Ch2Select.SelectedIndex = 0 Then
            min_process_2 = 0
            max_process_2 = 0
            out_Low_process_2 = 0
            out_High_process_2 = 0

            my_units_2 = ""

        ElseIf Ch2Select.SelectedIndex = 1 Then
            min_process_2 = 0
            max_process_2 = 100
            out_Low_process_2 = 0
            out_High_process_2 = 100
            my_units_2 = "%"

        ElseIf Ch2Select.SelectedIndex = 2 Then
            min_process_2 = -40
            max_process_2 = 110
            out_Low_process_2 = -30
            out_High_process_2 = 70
            my_units_2 = "°C"
        ElseIf Ch2Select.SelectedIndex = 3 Then
            min_process_2 = -30
            max_process_2 = 230
            out_Low_process_2 = -20
            out_High_process_2 = 158
            my_units_2 = "°F"

        ElseIf Ch2Select.SelectedIndex = 4 Then
            min_process_2 = -30
            max_process_2 = 70
            out_Low_process_2 = 0
            out_High_process_2 = 50
            my_units_2 = "°C"

        ElseIf Ch2Select.SelectedIndex = 5 Then
            min_process_2 = -20
            max_process_2 = 158
            out_Low_process_2 = 32
            out_High_process_2 = 100
            my_units_2 = "°F"

        ElseIf Ch2Select.SelectedIndex = 6 Then
            min_process_2 = 0
            max_process_2 = 70
            out_Low_process_2 = 0
            out_High_process_2 = 50
            my_units_2 = "°C"

        Else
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

        Warning.Visible = True

    End Sub

    ''' <summary>
    ''' InputSetup resets both channels, so channel 2's current values are saved first and then
    ''' restored, clamped into channel 2's limits. With limits -30 to 70 and a kept value of 85,
    ''' Max(-30, Min(70, 85)) gives 70. Channel 1 keeps the defaults for its new selection.
    ''' </summary>
    Private Sub cboUnitsEdit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ch1Select.SelectedIndexChanged
        Dim ch2LowKeep As Decimal = Ch2Low.Value
        Dim ch2HighKeep As Decimal = Ch2High.Value

        Call InputSetup()
        Ch2Low.Value = Max(Ch2Low.Minimum, Min(Ch2Low.Maximum, ch2LowKeep))
        Ch2High.Value = Max(Ch2High.Minimum, Min(Ch2High.Maximum, ch2HighKeep))
        Warning.Visible = True

    End Sub


End Class
