' Handles the form's option page, which links a connected display device, the editor controls and
' an XML file. The shared config structure (Smart_Display_comms.DM600_config) and
' smart_display_tag_manifest carry values between them. Device and file actions stop Timer1 while
' they run and restart it afterwards. The loading flag keeps write_DM650LP_config_to_editor from
' running twice at once. Toolbar hover handlers swap images or colours, and three timers (Timer2,
' Timer3, Timer5) flip icons every 200 ms.
Imports System.Windows.Forms.DataVisualization.Charting
Imports SysaRex.d2xx

Imports System.Deployment
Imports System.Deployment.Application
Imports System.ComponentModel
Imports System.IO
Imports System.Math
Imports System.Environment
Partial Public Class DM650LP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Filled by cmdReadCal_Click with element 6 of the calibration array; the 20 mA box gets
    ''' element 7.
    ''' </summary>
    Public WithEvents txtCal4mA As System.Windows.Forms.TextBox

#Region "Option page"

#Region "Code For Serial number  Input Calibration  Output Calibration and Firmware type"
    ''' <summary>
    ''' Reads the input calibration from the device identified by dserial. On FT_OK it shows two
    ''' values from DM600_CAL.in_cal, and on any other status it only shows a message box.
    ''' </summary>
    Private Sub cmdReadCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReadCal.Click
        On Error GoTo err
        ' Timer1 stays off for the whole exchange and is restarted on both the normal path and the
        ' err path.
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim xcmd As FT_ERRORS
        xcmd = Smart_Display_comms.Command_READ_SMART_DISPLAY_CAL(dserial, 0, 6528)
        If xcmd <> FT_ERRORS.FT_OK Then
            MsgBox("Error reading calibration")
        Else
            ' The "###0.000" format always gives three decimals, so 4.0012 shows as "4.001" and 20
            ' shows as "20.000".
            txtCal4mA.Text = Format(Smart_Display_comms.DM600_CAL.in_cal(6), "###0.000")
            txtCal20mA.Text = Format(Smart_Display_comms.DM600_CAL.in_cal(7), "###0.000")
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
' The handler reports the failure and leaves, so neither text box is filled after a failure.
err:
        MsgBox("Error reading calibration")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub
#End Region
    ''' <summary>
    ''' Loads defaults into the editor, clears process data, refreshes the editor from the config
    ''' structure and then writes it to the device. The error handler is set only after
    ''' DefaultToEditor and the cursor change, so only the later steps lead to err.
    ''' </summary>
    Private Sub ButtonFactoryReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFactoryReset.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        DefaultToEditor()
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo err
        Call clear_process_data()
        Dim fail As Boolean
        ' The helper returns True on failure or when a load is already running. A True result
        ' jumps to err, so the device write is skipped.
        fail = write_DM650LP_config_to_editor()
        If fail = True Then GoTo err

        ' Reached only after the editor refresh succeeded. A True result here also ends at the
        ' shared message.
        fail = config_to_device() 'should write current config and Config data 
        If fail = True Then GoTo err

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
' Restores the cursor and Timer1 so the form is usable again after any failed step.
err:
        MsgBox("error loading data")
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub
#Region "Cal Functions"
    ''' <summary>
    ''' Sets the device to a fixed configuration, waits, then sends the 0 mV self-cal command. Each
    ''' failed step shows its own message, restores Timer1 and the cursor, and leaves before the
    ''' next step.
    ''' </summary>
    Private Sub ButtonCal0mV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim mconfig_data As CONFIG_DATA
        On Error GoTo err
        On Error GoTo err

        Timer1.Enabled = False

        Dim x As FT_ERRORS
        Me.Cursor = Cursors.WaitCursor

        ' Fills a local structure with a 0 to 50 range, units 2, up_scale 1 and both trims at
        ' zero. The 50 mV handler writes the same values, so a change here must be made in both
        ' places.
        mconfig_data.tc_code = 7 'need to set this, or will get a calibration error
        mconfig_data.up_scale = 1
        mconfig_data.units = 2
        mconfig_data.spare = 0
        mconfig_data.low_range = 0
        mconfig_data.high_range = 50
        mconfig_data.low_trim = 0
        mconfig_data.high_trim = 0
        x = USB_FTDI.Command_WRITE_VALNOTRA16X0_CONFIG(dserial, mconfig_data)

        If x <> FT_ERRORS.FT_OK Then
            MsgBox("device did not load correctly to mV input, check device is connected", MsgBoxStyle.Exclamation)
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' Blocks the UI thread for 10000 ms (10 seconds) between the configuration write and the
        ' self-cal command. The wait cursor stays on screen for that time.
        Sleep(10000)

        ' Runs only if the configuration write returned FT_OK. A non-OK status is reported as a
        ' communication error.
        x = USB_FTDI.Command_SELF_CAL_VALNOTRA16xx_0mV(dserial)
        If x <> FT_ERRORS.FT_OK Then
            MsgBox("0mV  Cal did not work due to communication error")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' device will now be calibrated, and set to last calibration successful when set back to mA
        ToolStripButton1_Click(1, Nothing)

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

' The handler reports the failure and leaves, so a failure before the self-cal does not lead to
' the wait or the self-cal command.
err:
        MsgBox("0mV  Cal did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub
    ''' <summary>
    ''' Follows the same steps as the 0 mV handler, with the same configuration and 10 second wait;
    ''' only the final self-cal command differs.
    ''' </summary>
    Private Sub ButtonCal50mV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim mconfig_data As CONFIG_DATA
        On Error GoTo err
        On Error GoTo err

        Timer1.Enabled = False
        Dim x As FT_ERRORS
        Me.Cursor = Cursors.WaitCursor

        mconfig_data.tc_code = 7 'need to set this, or will get a calibration error
        mconfig_data.up_scale = 1
        mconfig_data.units = 2
        mconfig_data.spare = 0
        mconfig_data.low_range = 0
        mconfig_data.high_range = 50
        mconfig_data.low_trim = 0
        mconfig_data.high_trim = 0
        x = USB_FTDI.Command_WRITE_VALNOTRA16X0_CONFIG(dserial, mconfig_data)
        If x <> FT_ERRORS.FT_OK Then
            MsgBox("device did not load correctly to mV input, check device is connected", MsgBoxStyle.Exclamation)
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' Same 10000 ms blocking pause as in the 0 mV routine, placed before the 50 mV self-cal
        ' command.
        Sleep(10000)
        x = USB_FTDI.Command_SELF_CAL_VALNOTRA16xx_50mV(dserial)
        If x <> FT_ERRORS.FT_OK Then
            MsgBox("50mV  Cal did not work due to communication error")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' device will now be calibrated, and set to last calibration successful when set back to mA
        ToolStripButton1_Click(1, Nothing)

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

' Reached on a runtime error before the method's normal exit; it restores Timer1 and the cursor
' like the other exits.
err:
        MsgBox("50mV  Cal did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub
#End Region

#End Region

#Region "Write_config_to_editor"
    ''' <summary>
    ''' Copies DM600_config into the controls, using index positions in the int, floats and
    ''' config_input_float arrays and the two title strings. It returns False on success and True
    ''' when a load is already running or an error occurs. On success it then sorts the ranged
    ''' values and redraws both X-Y grids.
    ''' </summary>
    Private Function write_DM650LP_config_to_editor() As Boolean
        'gets the config structure from the device and updates the front end accordingly
        On Error GoTo err
        ' A reentrant call takes the Else branch and returns True. That branch also sets loading
        ' back to False, so the flag is cleared for the outer call as well.
        If loading = False Then  'reentrancy guard
            loading = True

            If Smart_Display_comms.DM600_config.int(0) = 1 Then
                PresetInput.Checked = True
            Else
                PresetInput.Checked = False
            End If

            ' Zero hides the segment panel and profile grid and clears the checkbox; any other
            ' value shows them. The 0/1 literals are converted to Boolean, where 0 means False.
            If Smart_Display_comms.DM600_config.int(1) = 0 Then
                '"No
                SetX_Y.Checked = 0
                PanelSegments.Visible = 0
                DataGridProfile.Visible = 0
            Else
                'Yes
                SetX_Y.Checked = 1
                PanelSegments.Visible = 1
                DataGridProfile.Visible = 1
            End If

            'Mode selected
            cboMaths1.SelectedIndex = Smart_Display_comms.DM600_config.int(2)
            ' PV_Units is set again from the same title further down, together with the labels
            ' that repeat it.
            PV_Units.Text = Smart_Display_comms.DM600_config.relay_b_title
            Preset_mA_value.Value = Smart_Display_comms.DM600_config.floats(15)

            ' Exactly one of the two bar graph options is checked: int(15) = 1 selects the log
            ' option, and every other value selects mA.
            If Smart_Display_comms.DM600_config.int(15) = 1 Then
                BarGraph_Log_Vol.Checked = True
                BarGraph_mA.Checked = False
            Else
                BarGraph_mA.Checked = True
                BarGraph_Log_Vol.Checked = False
            End If

            TemperatureIcon.SelectedIndex = Smart_Display_comms.DM600_config.int(5)
            ToolStripWarning.Visible = True

            ' The input span comes from elements 2 and 3 of config_input_float and is stored
            ' before InputRangedValuesFromSensor runs.
            in_min = Smart_Display_comms.DM600_config.config_input_float(2)
            in_max = Smart_Display_comms.DM600_config.config_input_float(3)

            Call InputRangedValuesFromSensor()
            ' Any nonzero int(4) checks the advanced box, and CheckForAdvanced then runs with that
            ' state.
            If Smart_Display_comms.DM600_config.int(4) <> 0 Then
                AdvancedModeCheckBox.Checked = True
            Else
                AdvancedModeCheckBox.Checked = False
            End If
            Call CheckForAdvanced()
            ' The temperature icon index is set again after CheckForAdvanced, with the same value
            ' as before.
            TemperatureIcon.SelectedIndex = Smart_Display_comms.DM600_config.int(5)

            ' Tests int(12) bits in priority order: 4, then 2, then 1. For example, 6 has bit 4
            ' set and gives index 1, 3 gives index 2, 1 gives index 3, and 0 gives index 0.
            If Smart_Display_comms.DM600_config.int(12) And 4 Then
                ComboBoxNullDigits.SelectedIndex = 1
            ElseIf Smart_Display_comms.DM600_config.int(12) And 2 Then
                ComboBoxNullDigits.SelectedIndex = 2
            ElseIf Smart_Display_comms.DM600_config.int(12) And 1 Then
                ComboBoxNullDigits.SelectedIndex = 3
            Else
                ComboBoxNullDigits.SelectedIndex = 0
            End If

            If Smart_Display_comms.DM600_config.int(9) = 1 Then
                AlertMessageCheckBox.Checked = True
            Else
                AlertMessageCheckBox.Checked = False
            End If

            ' set_display_range(0) runs after the decimal places index has been set from int(14).
            cboDecimalPlaces.SelectedIndex = Smart_Display_comms.DM600_config.int(14)

            Call set_display_range(0)

            ' The high and low values are kept in PV_high and PV_low as well as in the two profile
            ' controls.
            PV_high = Smart_Display_comms.DM600_config.floats(3)
            ProfileOutHi.Value = PV_high
            PV_low = Smart_Display_comms.DM600_config.floats(2)
            ProfileOutLo.Value = PV_low
            SetPoint.Value = Smart_Display_comms.DM600_config.floats(4)
            HighBand.Value = Smart_Display_comms.DM600_config.floats(7)
            LowBand.Value = Smart_Display_comms.DM600_config.floats(6)
            DeadBand.Value = Smart_Display_comms.DM600_config.floats(5)
            cboRelay_Action.SelectedIndex = Smart_Display_comms.DM600_config.int(7)
            MessageLoopLoss.SelectedIndex = Smart_Display_comms.DM600_config.int(8)
            ' Element 0 of relay_message_on_A drives the "on" message combo and element 1 drives
            ' the "off" combo.
            ComboBoxrelaymessage_on_A.SelectedIndex = Smart_Display_comms.DM600_config.relay_message_on_A(0)
            ComboBoxrelaymessage_off_A.SelectedIndex = Smart_Display_comms.DM600_config.relay_message_on_A(1)

            Relay_title.Text = Smart_Display_comms.DM600_config.relay_A_title
            PV_Units.Text = Smart_Display_comms.DM600_config.relay_b_title
            ' The tag manifest's log unit string follows the PV units text, so a file save records
            ' the same units.
            smart_display_tag_manifest.log_unit_string = PV_Units.Text
            lblOut1ProcessUnits.Text = PV_Units.Text
            LabelRangeHeader.Text = "Range :- " + Smart_Display_comms.DM600_config.relay_b_title
            TextBoxPV_units_message.Text = "PV Units " + PV_Units.Text
            LabelRangeHeader.Text = "Range :- " + Smart_Display_comms.DM600_config.relay_b_title

            ' Only the value 1 checks TripAlert; every other value clears it.
            If Smart_Display_comms.DM600_config.int(3) = 1 Then
                TripAlert.Checked = True
            Else
                TripAlert.Checked = False
            End If

            loading = False
        Else
            write_DM650LP_config_to_editor = True
            loading = False
            Exit Function
        End If
        loading = False

        'this changes the editor to reflect most recent change
        Call SortRangedValues(1)
        ' The grids are redrawn after SortRangedValues(1), so the drawing uses the sorted values.
        Call Draw_X_Y_Grid_Sections()
        Call Draw_X_Y_Grid1()
        Exit Function

' Any runtime error in the copy leads here. It shows a message, calls Close_Port, returns True and
' clears loading so later loads are not blocked.
err:
        MessageBox.Show("Error  reading config")
        Call Close_Port()
        write_DM650LP_config_to_editor = True
        loading = False
        Exit Function
    End Function

#End Region   '

    Private Sub Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Help.Click
        MessageBox.Show("For additional help please refer to suppliers web site for the latest issue data sheet and user manual. Web site address is printed on the product label.")
    End Sub

#Region "Mouse Over Buttons"

    '----
    Private Sub ToolStripButton1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseEnter
        ' On hover the power button shows the red image, and leaving restores the normal one.
        ToolStripButton1.Image = My.Resources.power26_red
    End Sub
    Private Sub ToolStripButton1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseLeave
        ToolStripButton1.Image = My.Resources.power26
    End Sub
    '----
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' Each tick flips writeicon and swaps between two images. At the 200 ms interval set on
        ' hover, one full blink takes 400 ms.
        If writeicon = True Then
            ToolStripButtonWrite.Image = My.Resources.download61_blue
        Else
            ToolStripButtonWrite.Image = My.Resources.download61_blue_no_arrow
        End If
        writeicon = Not writeicon
    End Sub

    Private Sub ToolStripButtonWrite_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseEnter
        ' Hovering starts the blink, and MouseLeave stops it and puts back the plain download
        ' image.
        Timer2.Enabled = True
        Timer2.Interval = 200
    End Sub
    Private Sub ToolStripButtonWrite_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseLeave
        Timer2.Enabled = False
        ToolStripButtonWrite.Image = My.Resources.download61
    End Sub
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        ' Works like the write icon blink: readicon flips on each tick, and MouseLeave stops
        ' Timer3 and restores upload36.
        If readicon = True Then
            ToolStripButtonRead.Image = My.Resources.upload36_blue_no_arrow
        Else
            ToolStripButtonRead.Image = My.Resources.upload36
        End If
        readicon = Not readicon
    End Sub
    Private Sub ToolStripButtonRead_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.MouseEnter
        Timer3.Enabled = True
        Timer3.Interval = 200
    End Sub
    Private Sub ToolStripButtonRead_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.MouseLeave
        Timer3.Enabled = False
        ToolStripButtonRead.Image = My.Resources.upload36
    End Sub

    '----
    Private Sub ToolStripButton1WorkingSave_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseEnter
        ' The save caption turns blue on hover and black on leave, with no check of its current
        ' colour.
        ToolStripButton1WorkingSave.ForeColor = Color.Blue

    End Sub
    Private Sub ToolStripButton1WorkingSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseLeave
        ToolStripButton1WorkingSave.ForeColor = Color.Black
    End Sub
    '----
    Private Sub ToolStripButton1WorkingLoad_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseEnter
        ' Only a black caption turns blue, and only a blue one turns back to black, so any other
        ' foreground colour is left as it is.
        If ToolStripButton1WorkingLoad.ForeColor = Color.Black Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Blue
        Else
        End If
    End Sub
    Private Sub ToolStripButton1WorkingLoad_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseLeave
        If ToolStripButton1WorkingLoad.ForeColor = Color.Blue Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Black
        Else
        End If
    End Sub
    '----
    Private Sub Help_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Help.MouseEnter
        Help.Image = My.Resources.question3blue
    End Sub
    Private Sub Help_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Help.MouseLeave
        Help.Image = My.Resources.question3
    End Sub
    '----
    Private Sub READPROCESS_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles READPROCESS.MouseEnter
        READPROCESS.Image = My.Resources.teacherreading_red
    End Sub
    Private Sub READPROCESS_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles READPROCESS.MouseLeave
        READPROCESS.Image = My.Resources.teacherreading
    End Sub
    '----
    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        ' sync flips on each tick to alternate two warning images while Timer5 runs.
        If sync = True Then
            ToolStripWarning.Image = My.Resources.synchronization5_red
        Else
            ToolStripWarning.Image = My.Resources.synchronization5_red_90
        End If
        sync = Not sync
    End Sub
    Private Sub ToolStripWarning_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripWarning.VisibleChanged
        ' Starts the blink on any change of visibility, including hiding. This handler never
        ' disables Timer5.
        Timer5.Interval = 200
        Timer5.Enabled = True
    End Sub

#End Region

#Region "Open File"

    ''' <summary>
    ''' Reads the XML file into the config structure and manifest, then refreshes the editor from
    ''' that structure. The Boolean result of the refresh is not checked. No error handler is set
    ''' here, so a failure is not caught in this method.
    ''' </summary>
    Private Sub ToolStripButtonFileLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileLoad.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        get_DM650LP_xml(False, DM650LP_MODEL) : write_DM650LP_config_to_editor()
        Tag_No.Text = smart_display_tag_manifest.Tag_No
        Contact.Text = smart_display_tag_manifest.web_address

        ' The four password bytes are stored as separate manifest fields and each goes to its own
        ' control.
        NumericUpDownPassword1.Value = smart_display_tag_manifest.password_byte_0
        NumericUpDownPassword2.Value = smart_display_tag_manifest.password_byte_1
        NumericUpDownPassword3.Value = smart_display_tag_manifest.password_byte_2
        NumericUpDownPassword4.Value = smart_display_tag_manifest.password_byte_3

        TextBoxLatitude.Text = smart_display_tag_manifest.latitude
        TextBoxLongitude.Text = smart_display_tag_manifest.longitude

        Me.Cursor = Cursors.Default
        ' Making the warning visible raises VisibleChanged if it was hidden, which starts the
        ' Timer5 blink.
        ToolStripWarning.Visible = True

        Timer1.Enabled = True
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------
#End Region   '

#Region "Save File"
    ''' <summary>
    ''' Copies the editor into the config structure, fills the manifest from the controls, then
    ''' saves the XML file. The manifest is filled before the save so the file gets the current
    ''' control values. Timer1 is not changed here, unlike in the load handler.
    ''' </summary>
    Private Sub ToolStripButtonFileSave_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.Click
        Me.Cursor = Cursors.WaitCursor
        write_editor_into_DM650LP_config()
        smart_display_tag_manifest.Tag_No = Tag_No.Text
        smart_display_tag_manifest.web_address = Contact.Text

        smart_display_tag_manifest.password_byte_0 = NumericUpDownPassword1.Value
        smart_display_tag_manifest.password_byte_1 = NumericUpDownPassword2.Value
        smart_display_tag_manifest.password_byte_2 = NumericUpDownPassword3.Value
        smart_display_tag_manifest.password_byte_3 = NumericUpDownPassword4.Value

        smart_display_tag_manifest.latitude = TextBoxLatitude.Text
        smart_display_tag_manifest.longitude = TextBoxLongitude.Text

        Save_DM650LP_Xml(False, DM650LP_MODEL)
        Me.Cursor = Cursors.Default
        ' Shows the sync warning after saving, the same as after loading a file.
        ToolStripWarning.Visible = True
    End Sub
    Private Sub ToolStripButtonFileSave_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseEnter
        ToolStripButtonFileSave.Image = My.Resources.floppy1_blue
    End Sub
    Private Sub ToolStripButtonFileSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseLeave
        ToolStripButtonFileSave.Image = My.Resources.floppy1
    End Sub
#End Region

End Class
