' Handlers for the DM650PM configuration form. They swap toolbar icons and colours on hover, and
' animate some icons with timers that flip a Boolean frame flag on each tick. Other handlers load
' the configuration from XML into the editor controls, save the editor back to XML, and run a
' fixed 50 mV calibration sequence on the device. write_DM650PM_config_to_editor copies the
' DM600_config arrays into the controls and guards re-entry with the shared loading flag. The long
' operations stop Timer1 and re-enable it when they finish, and showing ToolStripWarning starts
' the Timer5 animation.
Imports System.Management
Imports System.Convert

Partial Public Class DM650PM
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Writes a fixed input setup to the device (tc_code 7, units 2, range 0 to 50, no trim),
    ''' waits, then starts the 50 mV self-calibration. The self-calibration is only attempted after
    ''' the write reports FT_OK. Every exit path turns Timer1 back on and restores the default
    ''' cursor.
    ''' </summary>
    Private Sub ButtonCal50mV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim setup As CONFIG_DATA
        Dim ft_error As FT_ERRORS

        ' Any runtime error in the sequence jumps to not_completed, which shows a generic failure
        ' message and restores the timer and cursor.
        On Error GoTo not_completed
        ' Timer1 stays off for the whole device sequence and is turned back on at each exit.
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor

        setup.tc_code = 7
        setup.up_scale = 1
        setup.units = 2
        setup.spare = 0
        setup.low_range = 0
        setup.high_range = 50
        setup.low_trim = 0
        setup.high_trim = 0

        ' Only FT_OK lets the sequence continue; any other status aborts before calibration with a
        ' connection message.
        ft_error = Command_WRITE_VALNOTRA16X0_CONFIG(dserial, setup)

        If ft_error <> FT_ERRORS.FT_OK Then
            MsgBox("device did not load correctly to mV input, check device is connected", MsgBoxStyle.Exclamation)
            Timer1.Enabled = True
            Cursor = Cursors.Default
            Exit Sub
        End If

        ' The wait sits between loading the mV configuration and issuing the self-calibration
        ' command, so the two device commands always go out in this order.
        Sleep(10000)
        ft_error = Command_SELF_CAL_VALNOTRA16xx_50mV(dserial)

        If ft_error <> FT_ERRORS.FT_OK Then
            MsgBox("50mV  Cal did not work due to communication error")
            Timer1.Enabled = True
            Cursor = Cursors.Default
            Exit Sub
        End If
        ' After a successful calibration the ToolStripButton1 click handler is called directly,
        ' with sender 1 and no event arguments.
        ToolStripButton1_Click(1, Nothing)
        Timer1.Enabled = True
        Cursor = Cursors.Default

        Exit Sub

not_completed:
        MsgBox("50mV  Cal did not work")
        Timer1.Enabled = True
        Cursor = Cursors.Default

    End Sub

    Private Sub Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Help.Click
        MessageBox.Show("For additional help please refer to suppliers web site for the latest issue data sheet and user manual. Web site address is printed on the product label.")
    End Sub

    ''' <summary>
    ''' The hover handlers here and below set a highlighted image or colour on enter and put the
    ''' normal one back on leave.
    ''' </summary>
    Private Sub ToolStripButton1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseEnter
        ToolStripButton1.Image = My.Resources.power26_red
    End Sub

    Private Sub ToolStripButton1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseLeave
        ToolStripButton1.Image = My.Resources.power26
    End Sub

    ''' <summary>
    ''' Each Timer2 tick shows one of two write-icon frames and then flips writeicon, so successive
    ''' ticks alternate the frames.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        If writeicon = True Then
            ToolStripButtonWrite.Image = My.Resources.download61_blue
        Else
            ToolStripButtonWrite.Image = My.Resources.download61_blue_no_arrow
        End If
        writeicon = Not (writeicon)
    End Sub

    Private Sub ToolStripButtonWrite_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseEnter
        Timer2.Enabled = True
        ' The mouse-enter handler starts the write animation with a 200 interval, and the matching
        ' leave handler stops it.
        Timer2.Interval = 200
    End Sub

    Private Sub ToolStripButtonWrite_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseLeave
        ' The timer is stopped before the static image is set, so no later tick can replace the
        ' resting icon with an animation frame.
        Timer2.Enabled = False
        ToolStripButtonWrite.Image = My.Resources.download61
    End Sub

    ''' <summary>
    ''' The read animation alternates the upload icon with its no-arrow frame.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        If readicon = True Then
            ToolStripButtonRead.Image = My.Resources.upload36_blue_no_arrow
        Else
            ToolStripButtonRead.Image = My.Resources.upload36
        End If
        readicon = Not (readicon)
    End Sub

    Private Sub ToolStripButtonRead_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.MouseEnter
        ' The read icon animates only while the pointer is over the button, using the same 200
        ' interval as the write icon.
        Timer3.Enabled = True
        Timer3.Interval = 200
    End Sub

    Private Sub ToolStripButtonRead_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.MouseLeave
        Timer3.Enabled = False
        ToolStripButtonRead.Image = My.Resources.upload36
    End Sub

    Private Sub ToolStripButton1WorkingSave_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseEnter
        ToolStripButton1WorkingSave.ForeColor = Color.Blue
    End Sub

    Private Sub ToolStripButton1WorkingSave_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseLeave
        ToolStripButton1WorkingSave.ForeColor = Color.Black
    End Sub

    Private Sub ToolStripButton1WorkingLoad_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseEnter
        ' The colour only changes when the button is black, so any other colour already set on it
        ' is kept.
        If ToolStripButton1WorkingLoad.ForeColor = Color.Black Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Blue
        Else
        End If
    End Sub

    Private Sub ToolStripButton1WorkingLoad_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseLeave
        If ToolStripButton1WorkingLoad.ForeColor = Color.Blue Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Black
        Else
        End If
    End Sub

    Private Sub Help_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Help.MouseEnter
        Help.Image = My.Resources.question3blue
    End Sub

    Private Sub Help_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Help.MouseLeave
        Help.Image = My.Resources.question3
    End Sub

    Private Sub READPROCESS_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.MouseEnter
        READPROCESS.Image = My.Resources.teacherreading_red
    End Sub

    Private Sub READPROCESS_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.MouseLeave
        READPROCESS.Image = My.Resources.teacherreading
    End Sub

    ''' <summary>
    ''' Timer5 swaps the warning icon between its upright and rotated frames on each tick, using
    ''' sync as the frame flag.
    ''' </summary>
    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        If sync = True Then
            ToolStripWarning.Image = My.Resources.synchronization5_red
        Else
            ToolStripWarning.Image = My.Resources.synchronization5_red_90
        End If
        sync = Not (sync)
    End Sub

    ''' <summary>
    ''' VisibleChanged fires on both showing and hiding, and each time it re-enables Timer5 at a 200
    ''' interval. Nothing in these handlers turns Timer5 off.
    ''' </summary>
    Private Sub ToolStripWarning_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripWarning.VisibleChanged
        Timer5.Interval = 200
        Timer5.Enabled = True
    End Sub

    ''' <summary>
    ''' Load path: get_DM650PM_xml fills the configuration and the smart_display_tag_manifest, the
    ''' editor is refreshed from the configuration, and then the manifest fields are copied into the
    ''' text boxes.
    ''' </summary>
    Private Sub ToolStripButtonFileLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileLoad.Click

        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        get_DM650PM_xml(False, DM650PM_MODEL)
        write_DM650PM_config_to_editor()
        Tag_No.Text = smart_display_tag_manifest.Tag_No
        Contact.Text = smart_display_tag_manifest.web_address

        ' Assigning a NumericUpDown Value outside its Minimum and Maximum raises an exception.
        ' This handler has no error trap, so such an exception leaves the handler early.
        NumericUpDownPassword1.Value = smart_display_tag_manifest.password_byte_0
        NumericUpDownPassword2.Value = smart_display_tag_manifest.password_byte_1
        NumericUpDownPassword3.Value = smart_display_tag_manifest.password_byte_2
        NumericUpDownPassword4.Value = smart_display_tag_manifest.password_byte_3

        TextBoxLatitude.Text = smart_display_tag_manifest.latitude
        TextBoxLongitude.Text = smart_display_tag_manifest.longitude

        Cursor = Cursors.Default

        ' Setting Visible to True raises VisibleChanged only if the warning was hidden, so the
        ' animation restarts only on that change.
        ToolStripWarning.Visible = True
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Save path, the reverse of the load path: the editor is written into the configuration, the
    ''' manifest fields are read from the controls, and then everything is saved as XML. Unlike the
    ''' load path, Timer1 is not touched here.
    ''' </summary>
    Private Sub ToolStripButtonFileSave_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.Click
        Cursor = Cursors.WaitCursor

        write_editor_into_DM650PM_config()

        smart_display_tag_manifest.Tag_No = Tag_No.Text
        smart_display_tag_manifest.web_address = Contact.Text

        smart_display_tag_manifest.password_byte_0 = NumericUpDownPassword1.Value
        smart_display_tag_manifest.password_byte_1 = NumericUpDownPassword2.Value
        smart_display_tag_manifest.password_byte_2 = NumericUpDownPassword3.Value
        smart_display_tag_manifest.password_byte_3 = NumericUpDownPassword4.Value

        ' CDec raises an exception for text that is not a number. With no error trap here,
        ' Save_DM650PM_Xml is then not reached.
        smart_display_tag_manifest.latitude = CDec(TextBoxLatitude.Text)
        smart_display_tag_manifest.longitude = CDec(TextBoxLongitude.Text)

        Save_DM650PM_Xml(False, DM650PM_MODEL)

        Cursor = Cursors.Default


        ToolStripWarning.Visible = True

    End Sub

    Private Sub ToolStripButtonFileSave_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseEnter
        ToolStripButtonFileSave.Image = My.Resources.floppy1_blue
    End Sub

    Private Sub ToolStripButtonFileSave_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseLeave
        ToolStripButtonFileSave.Image = My.Resources.floppy1
    End Sub

    ''' <summary>
    ''' Fills every editor control from DM600_config. Returns True when the call is rejected because
    ''' a load is already running, or when an error occurs; otherwise it returns False.
    ''' </summary>
    Private Function write_DM650PM_config_to_editor() As Boolean
        ' returns true if error

        On Error GoTo not_completed
        ' loading acts as a re-entry guard. A nested call while loading is True returns True and
        ' clears the flag instead of reloading.
        If loading = False Then
            loading = True
        Else
            write_DM650PM_config_to_editor = True
            loading = False

            Exit Function
        End If

        ' fp(46) is treated as an area in square metres and shown in four units. For example,
        ' 0.001 becomes 10.000 cm², 1000.0 mm² and 1.550 in² (multiplying by 1550.0031000062).
        force_scale_factor = DM600_config.fp(45)

        sq_m.Value = DM600_config.fp(46)
        sq_cm.Value = Format((DM600_config.fp(46) * 10000), "0.000")
        sq_mm.Value = Format((DM600_config.fp(46) * 1000000), "0.0")
        sq_in.Value = Format(((DM600_config.fp(46)) * 1550.0031000062), "0.000")

        ' TX_model_int must be set before decode_TX_Model runs.
        TX_model_int = DM600_config.int(15)

        decode_TX_Model()

        displayVariable.SelectedIndex = DM600_config.int(0)

        ' The state of the PresetInput check box both selects the visible panels and writes back
        ' into int(1): 1 for preset input, 0 otherwise. Loading the editor therefore also changes
        ' the configuration.
        If PresetInput.Checked = True Then
            PanelPresetPressure.Visible = True
            PanelSignalSet.Visible = False
            PanelCorrect.Visible = False
            DM600_config.int(1) = 1
        Else
            PanelPresetPressure.Visible = False

            PanelSignalSet.Visible = True
            If DM600_config.int(9) = 1 Then
                PanelCorrect.Visible = True
            Else
                PanelCorrect.Visible = False
            End If

            DM600_config.int(1) = 0

        End If

        cboSelectUnits.SelectedIndex = DM600_config.int(2)
        UpdateRate.SelectedIndex = DM600_config.int(3)

        If DM600_config.int(4) <> 0 Then
            AdvancedModeCheckBox.Checked = True
        Else
            AdvancedModeCheckBox.Checked = False
        End If

        CheckForAdvanced()

        cboRelay_Action.SelectedIndex = DM600_config.int(7)
        temperatureunits.SelectedIndex = DM600_config.int(8)
        ' If int(8) leaves no item selected, SelectedItem is Nothing, and ToString raises an error
        ' that jumps to not_completed.
        temperature_units_string = temperatureunits.SelectedItem.ToString

        If DM600_config.int(9) = 1 Then
            UserCorrection.Checked = True
            PanelCorrect.Visible = True
        Else
            UserCorrection.Checked = False
            PanelCorrect.Visible = False
        End If

        cboDecimalPlaces.SelectedIndex = DM600_config.int(10)
        DisplayRange.ForeColor = Color.Blue
        scale_min_PV = DM600_config.floats(2)
        scale_max_PV = DM600_config.floats(3)
        ' TrimEnd(Nothing) strips trailing white space from the fixed-length title.
        pressure_units_string = DM600_config.title.TrimEnd(Nothing)

        ' int(10) gives the number of decimal places n, and the display limit is 999999 divided by
        ' 10 to the power n. For example, n = 2 with a range of -50 to 12000 exceeds 9999.99, so
        ' the text turns red and reads "Range too large". Any value above 4 falls to the
        ' five-place branch.
        If DM600_config.int(10) = 0 Then
            ' scale_min_PV, scale_max_PV and pressure_units_string have been loaded from floats(2),
            ' floats(3) and title just above, so this range text reflects this load.
            If scale_max_PV > 999999 Or scale_min_PV > 999999 Or scale_min_PV < -999999 Or scale_max_PV < -999999 Then
                DisplayRange.Text = "Range too large"
                DisplayRange.ForeColor = Color.Red
            Else
                DisplayRange.Text = "Display range (" & Format(scale_min_PV, "#####0") & " to " & Format(scale_max_PV, "#####0") & ")  " & pressure_units_string
            End If
            min_display_value = -999999
            max_display_value = 999999
            display_default = 10000
            display_format_string = "n0"
            PanelNullDigits.Visible = True


        ElseIf DM600_config.int(10) = 1 Then
            If scale_max_PV > 99999.9 Or scale_min_PV > 99999.9 Or scale_min_PV < -99999.9 Or scale_max_PV < -99999.9 Then
                DisplayRange.Text = "Range too large"
                DisplayRange.ForeColor = Color.Red
            Else

                DisplayRange.Text = "Display range (" & Format(scale_min_PV, "#####0.0") & " to " & Format(scale_max_PV, "#####0.0") & ")  " & pressure_units_string
            End If
            min_display_value = -99999.9D
            max_display_value = 99999.9D
            display_default = 1000
            display_format_string = "N1"
            PanelNullDigits.Visible = True

        ElseIf DM600_config.int(10) = 2 Then
            If scale_max_PV > 9999.99 Or scale_min_PV > 9999.99 Or scale_min_PV < -9999.99 Or scale_max_PV < -9999.99 Then
                DisplayRange.Text = "Range too large"
                DisplayRange.ForeColor = Color.Red
            Else
                DisplayRange.Text = "Display range (" & Format(scale_min_PV, "#####0.00") & " to " & Format(scale_max_PV, "#####0.00") & ")  " & pressure_units_string
            End If
            min_display_value = -9999.99D
            max_display_value = 9999.99D
            display_default = 100
            display_format_string = "N2"
            PanelNullDigits.Visible = True

        ElseIf DM600_config.int(10) = 3 Then
            If scale_max_PV > 999.999 Or scale_min_PV > 999.999 Or scale_min_PV < -999.999 Or scale_max_PV < -999.999 Then
                DisplayRange.Text = "Range too large"
                DisplayRange.ForeColor = Color.Red
            Else
                DisplayRange.Text = "Display range (" & Format(scale_min_PV, "#####0.000") & " to " & Format(scale_max_PV, "#####0.000") & ")  " & pressure_units_string
            End If
            min_display_value = -999.999D
            max_display_value = 999.999D
            display_default = 100
            display_format_string = "N3"
            PanelNullDigits.Visible = True

        ElseIf DM600_config.int(10) = 4 Then
            If scale_max_PV > 99.9999 Or scale_min_PV > 99.9999 Or scale_min_PV < -99.9999 Or scale_max_PV < -99.9999 Then
                DisplayRange.Text = "Range too large"
                DisplayRange.ForeColor = Color.Red
            Else
                DisplayRange.Text = "Display range (" & Format(scale_min_PV, "#####0.0000") & " to " & Format(scale_max_PV, "#####0.0000") & ")  " & pressure_units_string
            End If
            min_display_value = -99.9999D
            max_display_value = 99.9999D
            display_default = 10
            display_format_string = "N4"
            PanelNullDigits.Visible = True

        Else
            If scale_max_PV > 9.99999 Or scale_min_PV > 9.99999 Or scale_min_PV < -9.99999 Or scale_max_PV < -9.99999 Then
                DisplayRange.Text = "Range too large"
                DisplayRange.ForeColor = Color.Red
            Else
                DisplayRange.Text = "Display range (" & Format(scale_min_PV, "#####0.00000") & " to " & Format(scale_max_PV, "#####0.00000") & ")  " & pressure_units_string
            End If
            min_display_value = -9.99999D
            max_display_value = 9.99999D
            display_default = 1
            display_format_string = "N5"
            PanelNullDigits.Visible = True
        End If


        Draw_X_Y_Grid_Profile()

        Draw_X_Y_Grid_Sections()

        ' Bit 1 of int(11) drives the alert message and bit 0 drives the trip alert, so a value of
        ' 3 checks both boxes.
        If (DM600_config.int(11) And 2) <> 0 Then
            AlertMessageCheckBox.Checked = True
        Else
            AlertMessageCheckBox.Checked = False
        End If

        If (DM600_config.int(11) And 1) <> 0 Then
            TripAlert.Checked = True
        Else
            TripAlert.Checked = False
        End If

        ' Bit 2 takes priority. If it is clear, bit 1 gives index 2 and bit 0 gives index 3. Index 0 is
        ' used only when all three bits are clear.
        If (DM600_config.int(12) And 4) <> 0 Then
            ' For example, int(12) = 6 selects index 1, because bit 2 wins over bit 1, and int(12)
            ' = 3 selects index 2.
            ComboBoxNullDigits.SelectedIndex = 1
        ElseIf (DM600_config.int(12) And 2) <> 0 Then
            ComboBoxNullDigits.SelectedIndex = 2
        ElseIf (DM600_config.int(12) And 1) <> 0 Then
            ComboBoxNullDigits.SelectedIndex = 3
        Else
            ComboBoxNullDigits.SelectedIndex = 0
        End If

        ' The bar scale limits come from floats(0) and floats(1), and the display limits are
        ' reloaded from floats(2) and floats(3). All four are shown with three decimals.
        scale_min_BAR = DM600_config.floats(0)
        loScaleBar.Text = Format((scale_min_BAR), "0.000")
        scale_max_BAR = DM600_config.floats(1)
        hiScaleBar.Text = Format((scale_max_BAR), "0.000")

        scale_min_PV = DM600_config.floats(2)
        lo_display.Value = Format((scale_min_PV), "0.000")

        scale_max_PV = DM600_config.floats(3)
        High_display.Value = Format((scale_max_PV), "0.000")


        SetPoint.Value = DM600_config.floats(4)
        DeadBand.Value = DM600_config.floats(5)
        LowBand.Value = DM600_config.floats(6)
        HighBand.Value = DM600_config.floats(7)

        TX_min_BAR = DM600_config.floats(13)
        TX_max_BAR = DM600_config.floats(14)
        PresetValue.Value = DM600_config.floats(15)

        ' Both combo boxes are indexed from the relay_message_on_A array, the off message from its
        ' element 1.
        ComboBoxrelaymessage_on_A.SelectedIndex = CInt(DM600_config.relay_message_on_A(0))
        ComboBoxrelaymessage_off_A.SelectedIndex = CInt(DM600_config.relay_message_on_A(1))

        PV_low = DM600_config.floats(2)
        PV_high = DM600_config.floats(3)
        Relay_title.Text = DM600_config.relay_A_title


        pressure_units_string = DM600_config.title
        pressure_units_string = pressure_units_string.TrimEnd(Nothing)

        PV_units.Text = pressure_units_string
        stdPressure_units.Text = pressure_units_string

        LabelRangeHeader.Text = "Range :- " & PV_units.Text
        ' relay_b_title temporarily holds the units text. It is read back after
        ' InputRangedValuesFromSensor, so whatever is left there at that point becomes the
        ' displayed units.
        DM600_config.relay_b_title = PV_units.Text

        lblOut1ProcessUnits.Text = PV_units.Text

        ' A units index of 0 selects the user-set scale, and config_input_byte(3) = 1 then enables
        ' the X-Y profile panels. The loading flag is set around each SetX_Y change and cleared
        ' afterwards, so it is already False for the steps that follow.
        If DM600_config.int(2) = 0 Then
            PanelstdDisplayRange.Visible = False
            SetX_Y.Checked = False
            panelUserSetScale.Visible = True

            If DM600_config.config_input_byte(3) = 1 Then
                loading = True
                SetX_Y.Checked = True
                loading = False
                PanelSegments.Visible = True
                DataGridProfile.Visible = True
            Else
                loading = True
                SetX_Y.Checked = False
                loading = False
                PanelSegments.Visible = False
                DataGridProfile.Visible = False

            End If
        Else
            PanelstdDisplayRange.Visible = True
            SetX_Y.Checked = False
            PanelSegments.Visible = False
            DataGridProfile.Visible = False
            panelUserSetScale.Visible = False

        End If

        ' The profile end points come from config_input_float(0) to config_input_float(3), and the
        ' segment count comes from config_input_byte(2).
        profile_min_PV = DM600_config.config_input_float(0)
        profile_max_PV = DM600_config.config_input_float(1)
        profile_out_min = DM600_config.config_input_float(2)
        profile_out_max = DM600_config.config_input_float(3)
        scale_min_PV = DM600_config.floats(2)
        scale_max_PV = DM600_config.floats(3)
        segments.Value = DM600_config.config_input_byte(2)

        min_unit_pressure.Text = Format((scale_min_PV), "0.000")
        max_unit_pressure.Text = Format((scale_max_PV), "0.000")

        ToolStripWarning.Visible = True
        InputRangedValuesFromSensor()
        PV_units.Text = DM600_config.relay_b_title
        lblOut1ProcessUnits.Text = PV_units.Text

        LabelRangeHeader.Text = "Range :- " & PV_units.Text


        ' The calibration point count comes from DM6x0PM_CORRECTION rather than from DM600_config.
        NumberCalPoint.Value = DM6x0PM_CORRECTION.segments_correction

        ' The guard is cleared before the grids are redrawn and the ranged values are sorted.
        ' Those final calls run with loading set to False.
        loading = False

        Draw_X_Y_Grid_Sections()
        Draw_X_Y_Grid1()
        Draw_X_Y_Grid_Profile()

        SortRangedValues(1)
        SetAdvancedMessaging()

        Exit Function
' Error path: it reports the failure, closes the port, returns True, runs check_range_config, and
' clears loading so the next load is not rejected as a re-entry.
not_completed:

        MessageBox.Show("Error  reading config")
        Close_Port()

        write_DM650PM_config_to_editor = True
        check_range_config()
        loading = False

    End Function

End Class
