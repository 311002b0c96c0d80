' Keeps the DM650HM form's editor controls and the shared DM600_config record in step, and runs
' the toolbar actions that move that record between the device, an XML file and the screen.
' Reading goes from get_DM650_xml or a device read into DM600_config, and then
' write_DM600_config_to_editor copies it onto the controls. Writing runs the other way:
' write_editor_into_DM600_config fills DM600_config before Save_DM600_Xml or config_to_device uses
' it. The long actions pause Timer1 and show the wait cursor, and the loading flag guards the
' editor fill against re-entry. The other handlers only swap icons or colours on hover, and
' Timer2, Timer3 and Timer5 flip a Boolean every 200 ms to blink an image.
Imports System
Imports System.IO.Ports
Imports Microsoft.Win32
Imports System.Windows.Forms
Imports System.Drawing

Partial Public Class DM650HM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the three calibration pairs from the device into DM600_CAL.out_cal and shows them;
    ''' Timer1 stays off for the whole read and is switched back on by both the normal exit and the
    ''' error exit.
    ''' </summary>
    Private Sub cmdReadCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReadCal.Click

        ' Any runtime error from the read or from filling the controls jumps to error1, which
        ' restores the timer and cursor the same way the normal path does.
        On Error GoTo error1

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim status As FT_ERRORS
        ' A status other than FT_OK only shows a message, and the fields keep their previous
        ' values in that case.
        status = Command_READ_SMART_DISPLAY_CAL(dserial, 0, 6528)
        If Not (status = FT_ERRORS.FT_OK) Then
            MsgBox("Error reading calibration")
        Else
            ' out_cal holds three In/Out pairs: the even index is the In value and the next odd
            ' index is its Out (0/1 low, 2/3 mid, 4/5 high). Each Out value also goes to the
            ' matching sample control. Format rounds to one decimal, so an Out of 33.27 appears as
            ' "33.3", and the sample control receives the rounded 33.3 through VB's implicit
            ' string conversion.
            LowRH_sample.Value = Format(DM600_CAL.out_cal(1), "0.0")
            Low_RH_Out.Text = Format(DM600_CAL.out_cal(1), "0.0")
            Low_RH_In.Text = Format(DM600_CAL.out_cal(0), "0.0")
            MidRH_sample.Value = Format(DM600_CAL.out_cal(3), "0.0")
            Mid_RH_Out.Text = Format(DM600_CAL.out_cal(3), "0.0")
            Mid_RH_In.Text = Format(DM600_CAL.out_cal(2), "0.0")
            HighRH_sample.Value = Format(DM600_CAL.out_cal(5), "0.0")
            High_RH_Out.Text = Format(DM600_CAL.out_cal(5), "0.0")
            High_RH_In.Text = Format(DM600_CAL.out_cal(4), "0.0")
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
error1:
        MsgBox("Error reading calibration")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' The handler reports the failure and leaves, so no field is filled after a failure.
        Exit Sub


    End Sub


    ''' <summary>
    ''' Restores default settings in the editor and sends them to the device. Both helper calls
    ''' return False on success and True on failure. Only when both return False does the handler
    ''' exit quietly; otherwise execution reaches error1 and "error loading data" is shown.
    ''' </summary>
    Private Sub ButtonFactoryReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFactoryReset.Click



        Dim tst As Boolean
        Timer1.Enabled = False

        Me.Cursor = Cursors.WaitCursor

        ' DefaultToEditor runs before On Error is set, so an error it raises is not routed to
        ' error1 here.
        Me.DefaultToEditor()

        Me.Cursor = Cursors.WaitCursor
        On Error GoTo error1
        clear_process_data()
        ' Despite its name, this copies DM600_config onto the controls, and the device write only
        ' follows when it returns False.
        tst = Me.write_DM600_config_to_editor()
        If tst = False Then

            ' If config_to_device returns True, execution falls through to the error1 message, the
            ' same as a failed editor fill or a runtime error.
            tst = Me.config_to_device()
            If tst = False Then
                Timer1.Enabled = True
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
        End If
' Reached by a runtime error or by fall-through when either helper reports True; both cases
' restore the cursor and restart Timer1.
error1:
        MsgBox("error loading data")
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True

        Me.Cursor = Cursors.Default
    End Sub


    Private Sub Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Help.Click

        MessageBox.Show("For additional help please refer to suppliers web site for the latest issue data sheet and user manual. Web site address is printed on the product label.")
    End Sub

    Private Sub ToolStripButton1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseEnter
        ToolStripButton1.Image = My.Resources.power26_red


    End Sub

    Private Sub ToolStripButton1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseLeave
        ToolStripButton1.Image = My.Resources.power26

    End Sub

    ''' <summary>
    ''' Blinks the write button while the pointer is over it. Each tick alternates between the arrow
    ''' and no-arrow images and flips writeicon, so one full blink takes two 200 ms ticks.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer2.Tick

        If writeicon = True Then
            ToolStripButtonWrite.Image = My.Resources.download61_blue
        Else
            ToolStripButtonWrite.Image = My.Resources.download61_blue_no_arrow
        End If
        writeicon = Not (writeicon)

    End Sub

    Private Sub ToolStripButtonWrite_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseEnter
        Timer2.Enabled = True
        Timer2.Interval = 200
    End Sub


    Private Sub ToolStripButtonWrite_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseLeave
        ' Leaving stops the blink and always puts back the plain image, whichever frame was
        ' showing.
        Timer2.Enabled = False
        ToolStripButtonWrite.Image = My.Resources.download61

    End Sub

    ''' <summary>
    ''' Uses the same blink scheme for the read button, driven by readicon; one frame here is
    ''' upload36, which is also the image restored on leave.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        If readicon = True Then
            ToolStripButtonRead.Image = My.Resources.upload36_blue_no_arrow
        Else

            ToolStripButtonRead.Image = My.Resources.upload36
        End If
        readicon = Not (readicon)
    End Sub

    Private Sub ToolStripButtonRead_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.MouseEnter
        Timer3.Enabled = True
        Timer3.Interval = 200
    End Sub

    Private Sub ToolStripButtonRead_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.MouseLeave
        Timer3.Enabled = False
        ToolStripButtonRead.Image = My.Resources.upload36

    End Sub


    Private Sub ToolStripButton1WorkingSave_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseEnter
        ToolStripButton1WorkingSave.ForeColor = Color.Blue

    End Sub


    Private Sub ToolStripButton1WorkingSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseLeave
        ToolStripButton1WorkingSave.ForeColor = Color.Black

    End Sub


    ''' <summary>
    ''' Only a Black label turns Blue, and leaving only turns Blue back to Black, so any other
    ''' colour set on this button survives hovering.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseEnter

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

    Private Sub Help_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Help.MouseEnter
        Help.Image = My.Resources.question3blue

    End Sub

    Private Sub Help_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Help.MouseLeave
        Help.Image = My.Resources.question3

    End Sub

    Private Sub READPROCESS_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles READPROCESS.MouseEnter
        READPROCESS.Image = My.Resources.teacherreading_red

    End Sub

    Private Sub READPROCESS_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles READPROCESS.MouseLeave
        READPROCESS.Image = My.Resources.teacherreading

    End Sub

    ''' <summary>
    ''' Alternates the warning icon between its upright and 90-degree red images on each tick and
    ''' toggles sync, so the icon appears to turn while Timer5 runs.
    ''' </summary>
    Private Sub Timer5_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer5.Tick

        If sync = True Then
            ToolStripWarning.Image = My.Resources.synchronization5_red
        Else
            ToolStripWarning.Image = My.Resources.synchronization5_red_90

        End If
        sync = Not (sync)
    End Sub

    ''' <summary>
    ''' VisibleChanged fires both when the warning is shown and when it is hidden, and this handler
    ''' starts Timer5 in either case.
    ''' </summary>
    Private Sub ToolStripWarning_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripWarning.VisibleChanged
        Timer5.Interval = 200
        Timer5.Enabled = True


    End Sub

    ''' <summary>
    ''' Loads settings from XML into DM600_config and smart_display_tag_manifest and fills the
    ''' editor. It then copies the tag, web address, the four password bytes and the coordinates
    ''' into their controls, and shows the warning icon afterwards.
    ''' </summary>
    Private Sub ToolStripButtonFileLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileLoad.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        get_DM650_xml(False, Customise.DM650_MODEL)
        ' The result of the editor fill is not checked, so the manifest fields are copied even
        ' when it reports True.
        write_DM600_config_to_editor()

        ReadTag.Text = smart_display_tag_manifest.Tag_No
        ReadWebAddress.Text = smart_display_tag_manifest.web_address
        NumericUpDownPassword1.Value = smart_display_tag_manifest.password_byte_0
        NumericUpDownPassword2.Value = smart_display_tag_manifest.password_byte_1
        NumericUpDownPassword3.Value = smart_display_tag_manifest.password_byte_2
        NumericUpDownPassword4.Value = smart_display_tag_manifest.password_byte_3

        TextBoxLatitude.Text = smart_display_tag_manifest.latitude
        TextBoxLongitude.Text = smart_display_tag_manifest.longitude
        Me.Cursor = Cursors.Default
        ToolStripWarning.Visible = True
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Mirrors the load. The editor is written into DM600_config and the manifest fields are taken
    ''' from their controls before Save_DM600_Xml runs, so the file receives the current screen
    ''' values. Timer1 is not paused here.
    ''' </summary>
    Private Sub ToolStripButtonFileSave_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.Click

        Me.Cursor = Cursors.WaitCursor

        write_editor_into_DM600_config()

        smart_display_tag_manifest.Tag_No = ReadTag.Text
        smart_display_tag_manifest.web_address = ReadWebAddress.Text
        smart_display_tag_manifest.password_byte_0 = NumericUpDownPassword1.Value
        smart_display_tag_manifest.password_byte_1 = NumericUpDownPassword2.Value
        smart_display_tag_manifest.password_byte_2 = NumericUpDownPassword3.Value
        smart_display_tag_manifest.password_byte_3 = NumericUpDownPassword4.Value
        smart_display_tag_manifest.latitude = TextBoxLatitude.Text
        smart_display_tag_manifest.longitude = TextBoxLongitude.Text
        ' Save_DM600_Xml has to come after the copies above; called earlier, it would write the
        ' previous values.
        Save_DM600_Xml(False, Customise.DM650_MODEL)

        Me.Cursor = Cursors.Default
        ToolStripWarning.Visible = True


    End Sub

    Private Sub ToolStripButtonFileSave_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseEnter
        ToolStripButtonFileSave.Image = My.Resources.floppy1_blue

    End Sub

    Private Sub ToolStripButtonFileSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseLeave
        ToolStripButtonFileSave.Image = My.Resources.floppy1

    End Sub


    ''' <summary>
    ''' Copies DM600_config onto the editor controls and redraws the grid. Returns False on success
    ''' and True on failure or re-entry, and ButtonFactoryReset uses that result to decide whether
    ''' to send the settings to the device.
    ''' </summary>
    Private Function write_DM600_config_to_editor() As Boolean

        On Error GoTo error1
        ' loading acts as a re-entry guard. A call made while loading is already True returns True
        ' at once and also clears loading, so the next call proceeds normally.
        If loading = False Then
            loading = True
        Else
            write_DM600_config_to_editor = True
            loading = False
            Exit Function
        End If

        ' int(2) selects the unit: 0 means °C, and any other value means °F.
        If DM600_config.int(2) = 0 Then
            RadioButton_degC.Checked = True
        Else
            RadioButton_degF.Checked = True
        End If

        SetAdvancedRangeUnit()

        ToolStripWarning.Visible = True

        InputRangedValuesFromSensor()

        If DM600_config.int(4) = 0 Then
            AdvancedModeCheckBox.Checked = False
        Else
            AdvancedModeCheckBox.Checked = True
        End If

        CheckForAdvanced()


        ' Indexes from the config go straight into SelectedIndex, so a value outside a combo box's
        ' item range raises an error that error1 handles.
        cboRelaySource.SelectedIndex = DM600_config.int(6)
        RelayA_title.Text = DM600_config.relay_A_title

        ' floats 4 to 7 hold relay A's set point, dead band, low band and high band, in that index
        ' order. NumericUpDown rejects values outside its Minimum/Maximum, which also ends at
        ' error1.
        SetPoint_A.Value = DM600_config.floats(4)
        HighBand_A.Value = DM600_config.floats(7)
        LowBand_A.Value = DM600_config.floats(6)
        DeadBand_A.Value = DM600_config.floats(5)
        cboRelay_A_Action.SelectedIndex = DM600_config.int(7)

        ' Both relay message combo boxes read from relay_message_on_A: element 0 for on and
        ' element 1 for off.
        ComboBoxrelaymessage_on_A.SelectedIndex = DM600_config.relay_message_on_A(0)
        ComboBoxrelaymessage_off_A.SelectedIndex = DM600_config.relay_message_on_A(1)
        RelayA_title.Text = DM600_config.relay_A_title

        ' Each on/off flag is stored as an integer, and only 1 means checked; any other value
        ' leaves the box unchecked.
        If DM600_config.int(8) = 1 Then
            AlertMessageCheckBox.Checked = True
        Else
            AlertMessageCheckBox.Checked = False
        End If

        'battery alert
        If DM600_config.int(14) = 1 Then
            BatteryAlert.Checked = True
        Else
            BatteryAlert.Checked = False
        End If

        'time alert
        If DM600_config.int(15) = 1 Then
            TripAlert.Checked = True
        Else
            TripAlert.Checked = False
        End If

        ' int(0) and int(1) switch the RH and temperature presets, and each one also shows or
        ' hides its panel so the panel matches the flag.
        If DM600_config.int(0) = 1 Then
            PresetRh.Checked = True
            pnlRHPreset.Visible = True
        Else
            PresetRh.Checked = False
            pnlRHPreset.Visible = False
        End If
        If DM600_config.int(1) = 1 Then
            PresetTa.Checked = True
            pnlTemperaturePreset.Visible = True
        Else
            PresetTa.Checked = False
            pnlTemperaturePreset.Visible = False
        End If

        Preset_RH_value.Value = DM600_config.floats(0)

        Preset_Ta_value.Value = DM600_config.floats(1)

        ' loading is cleared here, before the jump, so the display-variable section below runs
        ' with loading False.
        loading = False
        GoTo code1
' On any runtime error the serial port is closed and the function returns True with loading reset.
error1:
        MessageBox.Show("Error  reading config")
        Close_Port()
        write_DM600_config_to_editor = True
        loading = False
        Exit Function

' This part is still covered by On Error GoTo error1, so an error here also closes the port and
' returns True.
code1:

        cboMasterVariable.SelectedIndex = DM600_config.int(9)
        If DM600_config.int(10) = 1 Then
            DisplayRH.Checked = True
        Else
            DisplayRH.Checked = False
        End If


        If DM600_config.int(11) = 1 Then
            DisplayT.Checked = True
        Else
            DisplayT.Checked = False
        End If

        If DM600_config.int(12) = 1 Then
            DisplayDP.Checked = True
        Else
            DisplayDP.Checked = False
        End If

        If DM600_config.int(13) = 1 Then
            DisplayDT.Checked = True
        Else
            DisplayDT.Checked = False
        End If

        ' Copies the index the combo box actually holds back into int(9) and then reassigns it,
        ' leaving the config and the control equal.
        DM600_config.int(9) = cboMasterVariable.SelectedIndex
        cboMasterVariable.SelectedIndex = DM600_config.int(9)

        loading = False

        ' floats(3) is the display maximum and floats(2) the minimum. They go to display_max and
        ' display_min before the ranged values are reloaded and the grid is drawn.
        display_max = DM600_config.floats(3)
        display_min = DM600_config.floats(2)
        InputRangedValuesFromSensor()

        Call Draw_X_Y_Grid1()
        SortRangedValues(1)
        write_DM600_config_to_editor = False
        Exit Function

    End Function

    ''' <summary>
    ''' Copies the editor controls into DM600_config, the reverse of write_DM600_config_to_editor.
    ''' It has no error handler, so an exception reaches the caller. It always returns False and
    ''' leaves loading False.
    ''' </summary>
    Public Function write_editor_into_DM600_config() As Boolean

        ' If neither radio button is checked, the unit falls back to °C, so int(2) is always 0 or
        ' 1.
        If RadioButton_degC.Checked Then
            DM600_config.int(2) = 0
            input_units = "°C"
        ElseIf RadioButton_degF.Checked Then
            DM600_config.int(2) = 1
            input_units = "°F"
        Else
            DM600_config.int(2) = 0
            input_units = "°C"
        End If

        ' floats 0 to 3 are zeroed first, and all four are overwritten further down from the
        ' presets and from display_max and display_min.
        DM600_config.floats(0) = 0
        DM600_config.floats(1) = 0
        DM600_config.floats(2) = 0
        DM600_config.floats(3) = 100


        If AdvancedModeCheckBox.Checked = False Then
            DM600_config.int(4) = 0
        Else
            DM600_config.int(4) = 1
        End If

        ' floats 5 to 7 are likewise reset and then refilled from the relay A controls below.
        DM600_config.floats(5) = 0
        DM600_config.floats(6) = 0
        DM600_config.floats(7) = 0


        DM600_config.display_message_float(0) = NumericUpDownRange1_C.Value
        DM600_config.display_message_float(1) = NumericUpDownRange2_C.Value
        DM600_config.display_message_float(2) = NumericUpDownRange3_C.Value
        DM600_config.display_message_float(3) = NumericUpDownRange4_C.Value
        DM600_config.display_message_float(4) = NumericUpDownRange5_C.Value
        DM600_config.display_message_float(5) = NumericUpDownRange6_C.Value
        DM600_config.display_message_float(6) = NumericUpDownRange7_C.Value

        ' CheckState is stored as its enum value: 0 unchecked, 1 checked, 2 indeterminate.
        DM600_config.display_alert(0) = CheckBoxAlert0.CheckState
        DM600_config.display_alert(1) = CheckBoxAlert1.CheckState
        DM600_config.display_alert(2) = CheckBoxAlert2.CheckState
        DM600_config.display_alert(3) = CheckBoxAlert3.CheckState
        DM600_config.display_alert(4) = CheckBoxAlert4.CheckState
        DM600_config.display_alert(5) = CheckBoxAlert5.CheckState
        DM600_config.display_alert(6) = CheckBoxAlert6.CheckState
        DM600_config.display_alert(7) = CheckBoxAlert7.CheckState

        ' Each message combo box needs a selected item; with none selected, SelectedItem is
        ' Nothing and ToString raises NullReferenceException.
        DM600_config.display_messageA_on(0) = ComboBoxMsgA0.SelectedItem.ToString
        DM600_config.display_messageA_on(1) = ComboBoxMsgA1.SelectedItem.ToString
        DM600_config.display_messageA_on(2) = ComboBoxMsgA2.SelectedItem.ToString
        DM600_config.display_messageA_on(3) = ComboBoxMsgA3.SelectedItem.ToString
        DM600_config.display_messageA_on(4) = ComboBoxMsgA4.SelectedItem.ToString
        DM600_config.display_messageA_on(5) = ComboBoxMsgA5.SelectedItem.ToString
        DM600_config.display_messageA_on(6) = ComboBoxMsgA6.SelectedItem.ToString
        DM600_config.display_messageA_on(7) = ComboBoxMsgA7.SelectedItem.ToString

        DM600_config.display_messageB_on(0) = ComboBoxMsgB0.SelectedItem.ToString
        DM600_config.display_messageB_on(1) = ComboBoxMsgB1.SelectedItem.ToString
        DM600_config.display_messageB_on(2) = ComboBoxMsgB2.SelectedItem.ToString
        DM600_config.display_messageB_on(3) = ComboBoxMsgB3.SelectedItem.ToString
        DM600_config.display_messageB_on(4) = ComboBoxMsgB4.SelectedItem.ToString
        DM600_config.display_messageB_on(5) = ComboBoxMsgB5.SelectedItem.ToString
        DM600_config.display_messageB_on(6) = ComboBoxMsgB6.SelectedItem.ToString
        DM600_config.display_messageB_on(7) = ComboBoxMsgB7.SelectedItem.ToString


        DM600_config.relay_message_on_A(0) = ComboBoxrelaymessage_on_A.SelectedIndex
        DM600_config.relay_message_on_A(1) = ComboBoxrelaymessage_off_A.SelectedIndex


        ' Messages are padded on the right with spaces to 33 characters, so "Dry" becomes "Dry"
        ' plus 30 spaces. PadRight never shortens text, so a 40-character message stays 40
        ' characters.
        DM600_config.display_message(0) = TextBoxmessage0.Text.PadRight(33, " "c)
        DM600_config.display_message(1) = TextBoxmessage1.Text.PadRight(33, " "c)
        DM600_config.display_message(2) = TextBoxmessage2.Text.PadRight(33, " "c)
        DM600_config.display_message(3) = TextBoxmessage3.Text.PadRight(33, " "c)
        DM600_config.display_message(4) = TextBoxmessage4.Text.PadRight(33, " "c)
        DM600_config.display_message(5) = TextBoxmessage5.Text.PadRight(33, " "c)
        DM600_config.display_message(6) = TextBoxmessage6.Text.PadRight(33, " "c)

        'DM600 alert
        DM600_config.int(6) = cboRelaySource.SelectedIndex
        ' Uses the same index order as the reader: 4 set point, 5 dead band, 6 low band, 7 high
        ' band.
        DM600_config.floats(4) = SetPoint_A.Value
        DM600_config.floats(7) = HighBand_A.Value
        DM600_config.floats(6) = LowBand_A.Value
        DM600_config.floats(5) = DeadBand_A.Value
        DM600_config.int(7) = cboRelay_A_Action.SelectedIndex

        DM600_config.relay_message_on_A(0) = ComboBoxrelaymessage_on_A.SelectedIndex
        DM600_config.relay_message_on_A(1) = ComboBoxrelaymessage_off_A.SelectedIndex

        If AlertMessageCheckBox.Checked = True Then
            DM600_config.int(8) = 1
        Else
            DM600_config.int(8) = 0
        End If

        DM600_config.relay_A_title = RelayA_title.Text

        ' The preset panels are shown or hidden here as well, so writing the config also brings
        ' the panels into line with their checkboxes.
        If PresetRh.Checked = True Then
            DM600_config.int(0) = 1
            pnlRHPreset.Visible = True
        Else
            DM600_config.int(0) = 0
            pnlRHPreset.Visible = False
        End If
        If PresetTa.Checked = True Then
            DM600_config.int(1) = 1
            pnlTemperaturePreset.Visible = True
        Else
            DM600_config.int(1) = 0
            pnlTemperaturePreset.Visible = False
        End If

        DM600_config.floats(0) = Preset_RH_value.Value

        DM600_config.floats(1) = Preset_Ta_value.Value

        'battery alert
        If BatteryAlert.Checked = True Then
            DM600_config.int(14) = 1
        Else
            DM600_config.int(14) = 0
        End If

        'time alert
        If TripAlert.Checked = True Then
            DM600_config.int(15) = 1
        Else
            DM600_config.int(15) = 0
        End If

        If DisplayRH.Checked = True Then
            DM600_config.int(10) = 1
        Else
            DM600_config.int(10) = 0
        End If

        If DisplayT.Checked = True Then
            DM600_config.int(11) = 1
        Else
            DM600_config.int(11) = 0
        End If

        If DisplayDP.Checked = True Then
            DM600_config.int(12) = 1
        Else
            DM600_config.int(12) = 0
        End If

        If DisplayDT.Checked = True Then
            DM600_config.int(13) = 1
        Else
            DM600_config.int(13) = 0
        End If

        ' display_max and display_min are written back, so the displayed range survives a write
        ' even though floats 2 and 3 were zeroed above.
        DM600_config.floats(3) = display_max
        DM600_config.floats(2) = display_min

        SortRangedValues(1)
        write_editor_into_DM600_config = False
        loading = False
        Exit Function

    End Function


End Class
