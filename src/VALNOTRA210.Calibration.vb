' Handles the calibration, help and configuration-transfer actions of the VALNOTRA210 form. Most
' device handlers follow one pattern: turn off Timer1, show the wait cursor, send one command to
' dserial, and report an FT_ERRORS status other than FT_OK. On both the normal and the error path
' they turn Timer1 and the cursor back on, so its tick never runs while a command is in progress.
' Output calibration takes two steps: a preset button drives the output and reveals a Cal button,
' which then sends the current the user measured. editor_to_config copies the editor controls into
' the shared hart_float, hart_int and HART_PROFILE_CONFIG arrays, and the factory reset writes
' them out.
Partial Public Class VALNOTRA210
    Inherits Form


    Private Sub cmdCal20mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ft_status As FT_ERRORS
        ' Turns off polling so the refresh below and the copy into PVHigh are not interleaved with
        ' a Timer1 tick.
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        On Error GoTo exit_cal
        ' Refreshes MY_PROCESS_DATA from the device, so PROCESS_DATA(2) holds the current process
        ' value before it is captured as the upper range point.
        ReadLiveData_Click(1, Nothing)
        If ft_status = FT_ERRORS.FT_OK Then
            ' Both bounds are exclusive, so a reading exactly at the control's Minimum or Maximum
            ' is rejected. For example, with a range of 0 to 100, a reading of 100 shows the
            ' message and leaves PVHigh unchanged.
            If MY_PROCESS_DATA.PROCESS_DATA(2) < PVHigh.Maximum And MY_PROCESS_DATA.PROCESS_DATA(2) > PVHigh.Minimum Then
                PVHigh.Value = MY_PROCESS_DATA.PROCESS_DATA(2)
            Else
                MessageBox.Show("value outside process range!")
            End If
            Timer1.Enabled = True
            Cursor = Cursors.Default
            Exit Sub
        End If
exit_cal:
        Timer1.Enabled = True
        Cursor = Cursors.Default
    End Sub
    Private Sub cmdCal4mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ft_status As FT_ERRORS
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        On Error GoTo exit_cal
        ' Same capture as cmdCal20mA_Click, but the live process value becomes the lower range
        ' point PVLow.
        ReadLiveData_Click(1, Nothing)
        If ft_status = FT_ERRORS.FT_OK Then
            If MY_PROCESS_DATA.PROCESS_DATA(2) < PVLow.Maximum And MY_PROCESS_DATA.PROCESS_DATA(2) > PVLow.Minimum Then
                PVLow.Value = MY_PROCESS_DATA.PROCESS_DATA(2)
            Else
                MessageBox.Show("value outside process range!")
            End If
            Timer1.Enabled = True
            Cursor = Cursors.Default
            Exit Sub
        End If
exit_cal:
        Timer1.Enabled = True
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Blanks every live-reading label, so old values do not stay on screen after the configuration
    ''' is replaced.
    ''' </summary>
    Private Sub clear_process_data()
        SensorA.Text = ""
        SensorB.Text = ""
        ProfileIn.Text = ""
        ambient_value.Text = ""
        PV_value.Text = ""
        Percent_out_value.Text = ""
        mA_value.Text = ""
        lblLoopOff.Text = ""
    End Sub
    Private Sub ToolStripButtonHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim file_path As String
        Dim sf As New specialfolder
        ' Builds the path under the machine-wide application data folder, in a subfolder named by
        ' Customise.Supplier_Name. Process.Start then opens the PDF with whatever program the
        ' shell associates with it.
        file_path = sf.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Help\1600T_Help.pdf"
        System.Diagnostics.Process.Start(file_path)
    End Sub
    Private Sub EditorGuideToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditorGuideToolStripMenuItem.Click
        Dim file_path As String
        Dim sf As New specialfolder
        file_path = sf.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Help\VALNOTRA310MKII_Help.pdf"
        System.Diagnostics.Process.Start(file_path)
    End Sub
    Private Sub UserGuideToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim file_path As String
        Dim sf As New specialfolder
        file_path = sf.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Help\1600T User Guide.pdf"
        System.Diagnostics.Process.Start(file_path)
    End Sub
    Private Sub ToolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub
    Private Sub RadioButton3Wire_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3Wire.CheckedChanged
        ' The loading flag stops the wiring code from being sent to the device while it is True.
        ' Each handler works out the code from all three buttons rather than from its sender, so
        ' whichever CheckedChanged event runs last when the selection moves still writes the same
        ' value.
        If loading = False Then
            ' Wiring code in hart_int(1): 3-wire gives 0, 2-wire gives 2, and anything else,
            ' normally 4-wire, gives 1.
            If RadioButton3Wire.Checked = True Then
                hart_int(1) = 0
            Else
                If RadioButton2Wire.Checked = True Then
                    hart_int(1) = 2
                Else
                    hart_int(1) = 1
                End If
            End If
            update_hart_data()
        End If
    End Sub
    Private Sub RadioButton4Wire_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4Wire.CheckedChanged
        If loading = False Then
            ' Same mapping as RadioButton3Wire_CheckedChanged. When 4-wire is checked, neither
            ' earlier test matches, so the code becomes 1.
            If RadioButton3Wire.Checked = True Then
                hart_int(1) = 0
            Else
                If RadioButton2Wire.Checked = True Then
                    hart_int(1) = 2
                Else
                    hart_int(1) = 1
                End If
            End If
            update_hart_data()
        End If
    End Sub
    Private Sub lblSensorLeads_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub Calibration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calibration.Click
        PanelCal.Visible = True
    End Sub
    ''' <summary>
    ''' First step of the lower output calibration. A Cal button appears only after the device
    ''' accepts the preset.
    ''' </summary>
    Private Sub ButtonPreset0_5mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPreset0_5mA_1.Click
        Dim status As FT_ERRORS
        On Error GoTo exit_cal
        ' Clears any earlier reading, so the Cal button's range check works on a value typed after
        ' this preset.
        txtCalSample_1.Text = ""

        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        Dim preset As Single = 10960
        ' Sends the fixed preset value as it stands to the device at address 1. The message below
        ' refers to it as 4.0 mA.
        status = Command_HART_PRESET_ADDRESS_OUTPUT(dserial, preset, 1)
        If status <> FT_ERRORS.FT_OK Then
            MsgBox("preset 4.0 mA  did not work due to communication error")
        Else
            ButtonCal4_0mA_1.Visible = True
        End If
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
exit_cal:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        ' Resume Next returns to the statement after the one that raised, so the rest of the
        ' handler still runs after the message.
        Resume Next
    End Sub
    ''' <summary>
    ''' First step of the upper output calibration. On success it reveals ButtonCal20_0mA_1, which
    ''' takes the measured value.
    ''' </summary>
    Private Sub ButtonPreset19_5mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPreset19_5mA_1.Click
        Dim status As FT_ERRORS
        On Error GoTo exit_cal
        txtCalSample_1.Text = ""
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        Dim preset As Single = 54814
        status = Command_HART_PRESET_ADDRESS_OUTPUT(dserial, preset, 1)
        If status <> FT_ERRORS.FT_OK Then
            MsgBox("preset  did not work due to communication error")
        Else
            ButtonCal20_0mA_1.Visible = True
        End If
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
exit_cal:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Resume Next
    End Sub
    ''' <summary>
    ''' Reads the device's stored calibration and shows each point formatted to three decimals.
    ''' </summary>
    Private Sub cmdReadCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReadCal.Click
        Dim status As FT_ERRORS
        On Error GoTo exit_cal
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        status = Command_READ_HART_CAL(dserial, CALIB, 1)
        If status <> FT_ERRORS.FT_OK Then
            MsgBox("Error reading calibration")
        Else

            ' in_cal holds the input points in this order: positions 0 to 3 are the resistance
            ' points, 4 to 6 the sensor A millivolt points, and 7 to 9 the sensor B millivolt
            ' points. out_cal(0) and out_cal(1) are the two output points.
            textCal50R.Text = Format(HART_CAL.in_cal(0), "###0.000")
            textCal500R.Text = Format(HART_CAL.in_cal(1), "###0.000")
            textCal2000R.Text = Format(HART_CAL.in_cal(2), "###0.000")
            textCal10000R.Text = Format(HART_CAL.in_cal(3), "###0.000")
            txtCal0m_A.Text = Format(HART_CAL.in_cal(4), "##0.000")
            textCal200mV_A.Text = Format(HART_CAL.in_cal(5), "###0.000")
            TxtCal1000mV_A.Text = Format(HART_CAL.in_cal(6), "##0.000")
            txtcal_0mV_B.Text = Format(HART_CAL.in_cal(7), "##0.000")
            txtCal_200mV_B.Text = Format(HART_CAL.in_cal(8), "###0.000")
            TxtCal1000mV_B.Text = Format(HART_CAL.in_cal(9), "##0.000")
            TxtCalData_0_5mA_1.Text = Format(HART_CAL.out_cal(0), "###0.000")
            TxtCalData_19_5mA_1.Text = Format(HART_CAL.out_cal(1), "##0.000")

        End If
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
exit_cal:
        MsgBox("Error reading calibration")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Resume Next
    End Sub
    ''' <summary>
    ''' Restores the editor to its defaults and writes them out. The order matters: the editor must
    ''' hold the defaults before editor_to_config copies them, and the arrays must be filled before
    ''' the write handler runs.
    ''' </summary>
    Private Sub ButtonFactoryReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFactoryReset.Click
        Dim error_reading As Boolean
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        ' Moving focus to the tag box takes it away from whichever editor control was active
        ' before the editor is reloaded.
        TextboxTag.Focus()
        DefaultToEditor()
        Cursor = Cursors.WaitCursor
        On Error GoTo data_transfer_failure
        clear_process_data()
        Cursor = Cursors.WaitCursor
        editor_to_config()
        If error_reading = True Then GoTo data_transfer_failure
        ' Calls the toolbar write handler directly, which sends the freshly filled hart_float,
        ' hart_int and HART_PROFILE_CONFIG contents.
        ToolStripButtonWrite_Click(1, Nothing)
        If error_reading = True Then GoTo data_transfer_failure
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
data_transfer_failure:
        MsgBox("error loading data")
        Cursor = Cursors.Default
        Timer1.Enabled = True
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Switches the panel to resistance calibration by showing the four resistance point buttons
    ''' and hiding the millivolt ones.
    ''' </summary>
    Private Sub ButtonCalResistance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCalResistance.Click
        ButtonCal50R.Visible = True
        ButtonCal500R.Visible = True
        ButtonCal2000R.Visible = True
        ButtonCal10000R.Visible = True
        ButtonCal200mV.Visible = False
        ButtonCal0mV.Visible = False
        ButtonCal1000mV.Visible = False
        ' Setting RadioButton4Wire.Checked also raises its CheckedChanged handler, which writes
        ' the same wiring code.
        If loading = False Then
            RadioButton4Wire.Checked = True
            ' Sets the 4-wire code and sends it to the device, so the device measures the
            ' resistance points in 4-wire mode.
            hart_int(1) = 1
            update_hart_data()
        End If
        MessageBox.Show("Please ensure " & Customise.VALNOTRA210_MODEL & " is wired with a 4 wire RTD")
    End Sub
    ''' <summary>
    ''' Switches to millivolt calibration, the reverse of ButtonCalResistance_Click. The wiring
    ''' setting is left unchanged.
    ''' </summary>
    Private Sub ButtonCalmV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCalmV.Click
        ButtonCal50R.Visible = False
        ButtonCal500R.Visible = False
        ButtonCal2000R.Visible = False
        ButtonCal10000R.Visible = False
        ButtonCal200mV.Visible = True
        ButtonCal0mV.Visible = True
        ButtonCal1000mV.Visible = True
    End Sub
    Private Sub ButtonCal50R_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal50R.Click
        Dim status As FT_ERRORS
        On Error GoTo exit_cal
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        ' Pauses briefly through D2XX before the self-calibration command.
        D2XX.Sleep(100)
        ' The point index 0 corresponds to the in_cal position that cmdReadCal_Click shows in
        ' textCal50R. The device calibrates against whatever is connected to its input when this
        ' command is sent.
        status = Command_HART_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 0, 1)
        If status <> FT_ERRORS.FT_OK Then
            MsgBox(" Cal 50R did not work due to communication error")
            'try again 
            ButtonCal50R.Visible = True
        Else
            ' Hiding the button on success shows which points are finished. After a communication
            ' error it stays visible so the point can be sent again.
            ButtonCal50R.Visible = False
        End If
        ' Refreshes the live readings whether or not the command succeeded, so the user can check
        ' the input after calibration.
        ReadLiveData_Click(1, Nothing)
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
exit_cal:
        MsgBox(" Cal 50R did not work")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Resume Next
    End Sub
    Private Sub ButtonCal500R_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal500R.Click
        Dim status As FT_ERRORS
        On Error GoTo exit_cal
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        D2XX.Sleep(100)
        ' Point index 1, shown at in_cal(1) by cmdReadCal_Click.
        status = Command_HART_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 1, 1)
        If status <> FT_ERRORS.FT_OK Then
            MsgBox(" Cal 500R did not work due to communication error")
            'try again 
            ButtonCal500R.Visible = True
        Else
            ButtonCal500R.Visible = False

        End If
        ReadLiveData_Click(1, Nothing)
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
exit_cal:
        MsgBox(" Cal 500R did not work")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Resume Next
    End Sub
    Private Sub ButtonCal2000R_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal2000R.Click
        Dim status As FT_ERRORS
        On Error GoTo exit_cal
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        D2XX.Sleep(100)
        ' Point index 2, shown at in_cal(2) by cmdReadCal_Click.
        status = Command_HART_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 2, 1)
        If status <> FT_ERRORS.FT_OK Then
            MsgBox(" Cal 2000R did not work due to communication error")
            'try again 
            ButtonCal2000R.Visible = True
        Else
            ButtonCal2000R.Visible = False
        End If
        ReadLiveData_Click(1, Nothing)
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
exit_cal:
        MsgBox(" Cal 2000R  did not work")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Resume Next
    End Sub
    Private Sub ButtonCal10000R_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal10000R.Click
        Dim status As FT_ERRORS

        On Error GoTo exit_cal
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        D2XX.Sleep(100)

        ' Point index 3, shown at in_cal(3) by cmdReadCal_Click.
        status = Command_HART_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 3, 1)
        If status <> FT_ERRORS.FT_OK Then
            MsgBox(" Cal 10000R did not work due to communication error")
            'try again 
            ButtonCal10000R.Visible = True
        Else
            ButtonCal10000R.Visible = False
        End If
        ReadLiveData_Click(1, Nothing)
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
exit_cal:
        MsgBox(" Cal 10000R did not work")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Resume Next
    End Sub
    Private Sub ButtonCal0mV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal0mV.Click
        Dim status As FT_ERRORS

        On Error GoTo exit_cal
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        D2XX.Sleep(100)

        ' Point index 4 is the first millivolt point, shown at in_cal(4) by cmdReadCal_Click.
        status = Command_HART_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 4, 1)
        If status <> FT_ERRORS.FT_OK Then
            MsgBox(" Cal 0mV did not work due to communication error")
            ButtonCal0mV.Visible = True
        Else
            ButtonCal0mV.Visible = False
        End If
        ReadLiveData_Click(1, Nothing)
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
exit_cal:
        MsgBox(" Cal 0mV did not work")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Resume Next
    End Sub
    Private Sub ButtonCal200mV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal200mV.Click
        Dim status As FT_ERRORS

        On Error GoTo exit_cal
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        D2XX.Sleep(100)
        ' Point index 5, shown at in_cal(5) by cmdReadCal_Click.
        status = Command_HART_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 5, 1)
        If status <> FT_ERRORS.FT_OK Then
            MsgBox(" Cal 200mV did not work due to communication error")
            'try again 
            ButtonCal200mV.Visible = True
        Else
            ButtonCal200mV.Visible = False
        End If
        ReadLiveData_Click(1, Nothing)

        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
exit_cal:
        MsgBox(" Cal 200mV did not work")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Resume Next

    End Sub
    Private Sub ExitCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitCal.Click
        ' Only hides the panel. No calibration state is sent or reset.
        PanelCal.Visible = False
    End Sub
    Private Sub ButtonCal4_0mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal4_0mA_1.Click
        Dim status As FT_ERRORS
        On Error GoTo exit_cal
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        ' The typed reading must lie between 3.7 and 4.6 inclusive. For example, 4.02 is accepted
        ' and 3.65 is rejected. Text that is not a number makes CDbl raise, which goes to
        ' exit_cal.
        If CDbl(txtCalSample_1.Text) < 3.7 Or CDbl(txtCalSample_1.Text) > 4.6 Then
            MsgBox("Cal 4.0 mA out of range please check ")
            Timer1.Enabled = True
            Cursor = Cursors.Default
            Exit Sub
        End If

        ' Sends the measured current as a Single, with the point selector 0 for the lower output
        ' point and address 1.
        status = Command_HART_WRITE_ADDRESS_OUTPUT_CAL(dserial, CSng(txtCalSample_1.Text), 0, 1)
        If status <> FT_ERRORS.FT_OK Then
            MsgBox("cal 4.0 mA did not work")

        End If
        ' Both Cal buttons are hidden whether or not the write succeeded, so another attempt must
        ' start again from a preset button.
        ButtonCal4_0mA_1.Visible = False
        ButtonCal20_0mA_1.Visible = False
        txtCalSample_1.Text = ""
        Timer1.Enabled = True
        Cursor = Cursors.Default
        txtCalSample_1.Text = ""
        Exit Sub
exit_cal:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Resume Next
    End Sub
    Private Sub ButtonCal20_0mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal20_0mA_1.Click
        Dim status As FT_ERRORS
        On Error GoTo exit_cal
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        ' The accepted window for the upper point is 19.1 to 21 inclusive. For example, 20.3 is
        ' sent and 18.9 is rejected before any command goes out.
        If CDbl(txtCalSample_1.Text) < 19.1 Or CDbl(txtCalSample_1.Text) > 21 Then
            MsgBox("Cal 20.0 mA out of range please check ")
            Timer1.Enabled = True
            Cursor = Cursors.Default
            Exit Sub
        End If
        ' Uses point selector 4 for the upper output point, where the lower point uses 0.
        status = Command_HART_WRITE_ADDRESS_OUTPUT_CAL(dserial, CSng(txtCalSample_1.Text), 4, 1)
        If status <> FT_ERRORS.FT_OK Then
            MsgBox("cal 20.0 mA did not work")

        End If
        ButtonCal4_0mA_1.Visible = False
        ButtonCal20_0mA_1.Visible = False
        txtCalSample_1.Text = ""
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
exit_cal:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Resume Next
    End Sub
    Private Sub RadioButton2Wire_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2Wire.CheckedChanged
        If loading = False Then
            ' Same wiring mapping as the other two radio handlers, so checking the 2-wire button
            ' stores 2.
            If RadioButton3Wire.Checked = True Then
                hart_int(1) = 0
            Else
                If RadioButton2Wire.Checked = True Then
                    hart_int(1) = 2
                Else
                    hart_int(1) = 1
                End If
            End If
            update_hart_data()
        End If
    End Sub
    Private Sub editor_to_config()
        Dim temp As Byte
        Dim date_bytes() As Byte = New Byte() {0, 0, 0, 0}
        Dim seg_counter As Integer

        ' Pads the tag with spaces to at least eight characters, so "ABC" becomes "ABC" followed
        ' by five spaces. PadRight does not shorten a longer tag.
        message_data.tag = Me.TextboxTag.Text.PadRight(8, " "c)


        ' Format with "#0" rounds the filter value to a whole number before it is stored back as a
        ' number. For example, 2.6 is stored as 3.
        hart_float(0) = Format(filter.Value, "#0")
        hart_float(1) = Setpoint.Value
        hart_float(2) = SensorOffset.Value
        hart_float(12) = SensorOffset_2.Value
        hart_float(5) = FixedCJ_value.Value
        hart_float(6) = MinLoopCurrent.Value
        hart_float(7) = MaxLoopCurrent.Value
        hart_float(8) = PresetOutputValue.Value
        hart_float(9) = 23.0 ' default LSL
        hart_float(10) = PVLow.Value
        hart_float(11) = PVHigh.Value

        If CheckBoxNamur43.Checked = True Then
            hart_int(10) = 1
        Else
            hart_int(10) = 0
        End If


        If PresetOutputcheckBox.Checked = False Then
            hart_int(0) = 0
        Else
            hart_int(0) = 1
        End If


        ' Checks the buttons in a different order from the radio handlers but gives the same codes
        ' when exactly one is checked: 2-wire gives 2, 4-wire gives 1, 3-wire gives 0.
        If RadioButton2Wire.Checked = True Then
            hart_int(1) = 2
        Else
            If RadioButton4Wire.Checked = True Then
                hart_int(1) = 1
            Else
                hart_int(1) = 0
            End If

        End If

        hart_float(3) = SensorA_Fail.Value
        hart_float(4) = SensorB_fail.Value

        If PresetInput.Checked = False Then
            hart_int(2) = 0
        Else
            hart_int(2) = 1
        End If
        ' Automatic cold-junction mode gives 0, and any other choice gives 1.
        If RadioButtonCJAuto.Checked = True Then
            hart_int(4) = 0
        Else
            hart_int(4) = 1
        End If


        ' Stores the same hart_int(0) value as the block above. This block also swaps between the
        ' loop range panel and the preset output value to match the checkbox.
        If PresetOutputcheckBox.Checked = True Then
            Panel_Loop_Range.Visible = False
            PresetOutputValue.Visible = True
            hart_int(0) = 1
        Else
            Panel_Loop_Range.Visible = True
            PresetOutputValue.Visible = False
            hart_int(0) = 0
        End If
        ' SelectedIndex is the zero-based position in the combo list, so the item order in the
        ' list determines the code stored.
        hart_int(5) = CboSelectSensor.SelectedIndex
        Dim ind As Integer
        HART_PROFILE_CONFIG.config_input_byte(3) = CboPVUnits.SelectedIndex


        ' The segment count read here also sets how many grid rows the loop below reads.
        HART_PROFILE_CONFIG.config_input_byte(2) = segments.Value

        ' Poll address 0 sets the &H4 bit of deviceMask. Any other address clears only that bit
        ' within the low byte. For example, &H0F stays &H0F when the bit is set and becomes &H0B
        ' when it is cleared.
        If poll_address = 0 Then
            deviceMask = deviceMask Or &H4
            hart_int(12) = 0
            Panel_Loop_output.Visible = True
        Else
            deviceMask = deviceMask And &HFB

            hart_int(12) = 1
            Panel_Loop_output.Visible = False
        End If
        ' Zeroes all 48 profile values first, so points left over from a longer earlier profile
        ' are not sent with a shorter one.
        For ind = 0 To 47
            HART_PROFILE_CONFIG.fp(ind) = 0

        Next

        temp = 0
        ' Stores each grid row as an input/output pair in fp. For example, with 3 segments, rows 0
        ' to 2 fill fp(0) to fp(5) and the rest stay 0. The grid must have at least as many rows
        ' as the segment count.
        For seg_counter = 0 To HART_PROFILE_CONFIG.config_input_byte(2) - 1
            Dim input_val As Decimal
            input_val = DataGridChannel.Rows(seg_counter).Cells(0).Value
            Dim output_val As Decimal
            output_val = DataGridChannel.Rows(seg_counter).Cells(1).Value

            HART_PROFILE_CONFIG.fp(temp) = input_val
            HART_PROFILE_CONFIG.fp(temp + 1) = output_val
            temp = temp + 2
        Next

    End Sub





End Class
