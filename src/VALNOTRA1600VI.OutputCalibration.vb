' Holds the device-editor form's handlers for live recording, output range selection,
' configuration save and load, and output calibration of channel 1 over the serial link held in
' dserial. Editor controls write into TX_CONFIG and call Set_Update, which marks the form as
' changed and hides the live-calibration buttons; only a successful factory reset calls clr_update
' to show them again. Each device command stops Timer1 and shows a wait cursor, then restores both
' on every exit path. Output calibration is two steps: a preset button drives the output to a
' fixed code and reveals the matching Cal button, which checks the typed sample against a window
' and writes it to the device.
Partial Public Class VALNOTRA1600VI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each call first logs the column-name row with the Boolean flag True, then reads channel 1
    ''' process data and logs one data row with the flag False. So a recording file gets a name row
    ''' before every data row.
    ''' </summary>
    Private Sub start_scan()
        Dim status As FT_ERRORS
        ' Timer1 stays off while the device is read and is turned back on on every exit path
        ' below.
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo Chk_err
        Logger.log("Event", "Signal In", "Electrical Value", "Signal Out", "% Signal out", "", "", "", "", "", "", True, VALNOTRA1600VI_MODEL, Supplier_Name)
        status = Command_READ_CHANNEL_PROCESS(dserial, MY_PROCESS_DATA, 1)
        ' A failed read returns without touching Timerscan, so recording keeps its current state
        ' and retries on the next tick.
        If status <> FT_ERRORS.FT_OK Then
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        Else
            ' Both bounds are exclusive, so 55 is shown as a number and 55.001 or -60 is shown as
            ' "Range". In that case the electrical value column is also replaced by "Range", even
            ' though it comes from a different index.
            If MY_PROCESS_DATA.PROCESS_DATA(5) > 55 Or MY_PROCESS_DATA.PROCESS_DATA(5) < -55 Then
                lblIn1Signal.Text = "Range"
                Data_1 = "Range"
                lblch1EleVal.Text = "Range"
                Data_2 = "Range"
            Else
                ' The format gives three decimals with no grouping: 12.3456 is shown as "12.346"
                ' and 0.5 as "0.500".
                lblIn1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(5), "####0.000")
                Data_1 = Format(MY_PROCESS_DATA.PROCESS_DATA(5), "####0.000")
                lblch1EleVal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")
                Data_2 = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")
            End If
            ' Index 4 is the output signal and index 3 is the percent output. Both are always
            ' shown without a range check, and the percent uses two decimals.
            lblOut1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000")
            Data_3 = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000")
            lblCh1PerOut.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")
            Data_4 = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")
            ' Columns 5 to 7 are blanked on every row, while Data_8 to Data_10 are passed with
            ' whatever they already hold.
            Data_5 = ""
            Data_6 = ""
            Data_7 = ""
            Logger.log(EventCount, Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, False, VALNOTRA1600VI_MODEL, Supplier_Name)
            ' The counter goes up after the row is written, so the first row after ButtonScreen
            ' resets it is numbered 0.
            EventCount += 1

        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' Only a successful pass re-enables Timerscan. The error handler below turns it off, which
        ' stops recording until ButtonScreen is pressed again.
        Timerscan.Enabled = True
        Exit Sub
Chk_err:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Timerscan.Enabled = False
    End Sub

    Private Sub upDownOut1Low_GotFocus1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SignalOutLow.GotFocus

    End Sub

    ''' <summary>
    ''' The loading guard stops values written into the control while the form fills itself from
    ''' TX_CONFIG from being copied back and marking the form as changed. Index 4 holds the output
    ''' low point.
    ''' </summary>
    Private Sub upDownOut1Low_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SignalOutLow.ValueChanged
        If loading Then Exit Sub
        TX_CONFIG.config_output_floats(4) = SignalOutLow.Value
        Set_Update()
    End Sub

    Private Sub UpDownOut1High_GotFocus1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SignalOutHigh.GotFocus

    End Sub

    Private Sub UpDownOut1High_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SignalOutHigh.ValueChanged
        If loading Then Exit Sub
        ' Index 5 holds the output high point.
        TX_CONFIG.config_output_floats(5) = SignalOutHigh.Value
        Set_Update()
    End Sub

    ''' <summary>
    ''' The spin limits are set before any Value assignment because a NumericUpDown rejects a value
    ''' outside its Minimum and Maximum. Assigning the Values fires the two ValueChanged handlers
    ''' above, which write 20 and 4 into indices 5 and 4 again. Set_Update sits outside both Ifs, so
    ''' it also runs when the button is unchecked and while loading.
    ''' </summary>
    Private Sub RadButtOut1mA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadButtOut1mA.CheckedChanged
        If RadButtOut1mA.Checked Then
            SignalOutLow.Minimum = 0
            SignalOutLow.Maximum = 21.5
            SignalOutHigh.Minimum = 0
            SignalOutHigh.Maximum = 21.5
            If Not loading Then
                TX_CONFIG.config_output_floats(0) = 0
                TX_CONFIG.config_output_floats(1) = 100
                TX_CONFIG.config_output_floats(4) = 4
                TX_CONFIG.config_output_floats(5) = 20
                ' Index 2 gets 21.5 here, the same value as the spin maximum, while indices 0 and
                ' 1 get 0 and 100 in all three range handlers.
                TX_CONFIG.config_output_floats(2) = 21.5
                SignalOutHigh.Value = 20
                SignalOutLow.Value = 4
            End If
        End If
        Set_Update()
    End Sub

    ''' <summary>
    ''' Voltage range: the spin limits are 0 to 10.1 and the defaults are 0 to 10. Index 2 is set to
    ''' 10.2, which is above the spin maximum.
    ''' </summary>
    Private Sub RadButtOut1Volts_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadButtOut1Volts.CheckedChanged
        If RadButtOut1Volts.Checked Then
            SignalOutLow.Minimum = 0
            SignalOutLow.Maximum = 10.1
            SignalOutHigh.Minimum = 0
            SignalOutHigh.Maximum = 10.1
            If Not loading Then
                TX_CONFIG.config_output_floats(0) = 0
                TX_CONFIG.config_output_floats(1) = 100
                TX_CONFIG.config_output_floats(4) = 0
                TX_CONFIG.config_output_floats(5) = 10
                TX_CONFIG.config_output_floats(2) = 10.2
                SignalOutHigh.Value = 10
                SignalOutLow.Value = 0
            End If
        End If
        Set_Update()
    End Sub

    ''' <summary>
    ''' Bipolar range: the spin limits are symmetric at ±10.1 and the defaults are -10 to 10, with
    ''' the same index 2 value as the unipolar voltage range.
    ''' </summary>
    Private Sub RadButtOut1BipolarVolts_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadButtOut1BipolarVolts.CheckedChanged
        If RadButtOut1BipolarVolts.Checked Then
            SignalOutLow.Minimum = -10.1
            SignalOutLow.Maximum = 10.1
            SignalOutHigh.Minimum = -10.1
            SignalOutHigh.Maximum = 10.1
            If Not loading Then
                TX_CONFIG.config_output_floats(0) = 0
                TX_CONFIG.config_output_floats(1) = 100
                TX_CONFIG.config_output_floats(4) = -10
                TX_CONFIG.config_output_floats(5) = 10
                TX_CONFIG.config_output_floats(2) = 10.2
                SignalOutHigh.Value = 10
                SignalOutLow.Value = -10
            End If
        End If
        Set_Update()

    End Sub
    ''' <summary>
    ''' The key is dropped when TrapKey returns True for its character code. No Handles clause
    ''' connects this handler or the next three in this file.
    ''' </summary>
    Private Sub txtOut1ProcessHigh_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub txtOut1ProcessLow_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub
    Private Sub txtIn1ProcessLow_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub
    Private Sub txtIn1ProcessHigh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub
    Private Sub txtIn1ProcessHigh_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

    End Sub


    ''' <summary>
    ''' Every keystroke stores the cleaned tag text and marks the form as changed, so the tag is
    ''' kept up to date even without a save.
    ''' </summary>
    Private Sub txtTagNumber1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTagNumber1.TextChanged
        TX_CONFIG.tag_number = CleanString(txtTagNumber1.Text)
        Set_Update()
    End Sub
    ''' <summary>
    ''' Focus moves to the tag box first, so a control that is still being edited loses focus before
    ''' the editor is copied into TX_CONFIG and written to the XML file. The False argument picks
    ''' the normal file rather than the working copy.
    ''' </summary>
    Private Sub ToolStripButtonFileSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.Click
        Me.Cursor = Cursors.WaitCursor
        txtTagNumber1.Focus()
        write_editor_into_TX_config()
        Save_VALNOTRA16xx_Xml(False, VALNOTRA1600VI_MODEL)
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' The XML is read into TX_CONFIG and then pushed into the controls, and the form is marked as
    ''' changed afterwards.
    ''' </summary>
    Private Sub ToolStripButtonFileLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileLoad.Click
        Me.Cursor = Cursors.WaitCursor
        get_VALNOTRA16xx_xml(False, VALNOTRA1600VI_MODEL)
        write_TX_config_to_editor()
        Me.Cursor = Cursors.Default
        Set_Update()
    End Sub


    ''' <summary>
    ''' Same sequence as the file save but with True, which picks the working copy. It also colours
    ''' the working-load button red.
    ''' </summary>
    Private Sub ToolStripButton1WorkingSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.Click
        ToolStripButton1WorkingLoad.ForeColor = Color.Red
        Me.Cursor = Cursors.WaitCursor
        txtTagNumber1.Focus()
        write_editor_into_TX_config()
        Save_VALNOTRA16xx_Xml(True, VALNOTRA1600VI_MODEL)
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' This handler and the two below only copy the editor into TX_CONFIG and have no Handles
    ''' clause in this file.
    ''' </summary>
    Private Sub DataGridChannel1_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        write_editor_into_TX_config()

    End Sub

    Private Sub upDownProcessOutLow_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        write_editor_into_TX_config()
    End Sub

    Private Sub UpDownProcessOutHigh_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        write_editor_into_TX_config()
    End Sub

    ''' <summary>
    ''' Reads channel 1 and copies its electrical value (index 1) into SignalInHigh. Setting that
    ''' Value fires UpDownIn1High_ValueChanged, which shows Warning.
    ''' </summary>
    Private Sub cmdCal20mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCal20mA.Click
        Dim status As FT_ERRORS
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo Chk_err

        status = Command_READ_CHANNEL_PROCESS(dserial, MY_PROCESS_DATA, 1)
        If status <> FT_ERRORS.FT_OK Then
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        Else
            ' Both limits are exclusive, so with Minimum 0 and Maximum 20 a reading of 20 is
            ' refused with the message. A reading of 19.9 is accepted.
            If MY_PROCESS_DATA.PROCESS_DATA(1) < SignalInHigh.Maximum And MY_PROCESS_DATA.PROCESS_DATA(1) > SignalInHigh.Minimum Then
                SignalInHigh.Value = MY_PROCESS_DATA.PROCESS_DATA(1)
            Else
                MessageBox.Show("value outside process range!")

            End If
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
        End If
        Exit Sub
Chk_err:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default


    End Sub
    ''' <summary>
    ''' Resets the four live readout labels to "0.0"; the logged Data_ fields are not touched.
    ''' </summary>
    Private Sub clear_process_data()
        lblIn1Signal.Text = "0.0"
        lblch1EleVal.Text = "0.0"
        lblOut1Signal.Text = "0.0"
        lblCh1PerOut.Text = "0.0"
        lblch1EleVal.Text = "0.0"

    End Sub



    ''' <summary>
    ''' A damping change shows Warning through Set_Update and again directly; the damping value
    ''' itself is not copied into TX_CONFIG here.
    ''' </summary>
    Private Sub DampingRise_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DampingRise.ValueChanged
        Set_Update()
        Warning.Visible = True
    End Sub


    Private Sub DampingFall_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DampingFall.ValueChanged
        Set_Update()
        Warning.Visible = True
    End Sub

    ''' <summary>
    ''' The path is built from the common application-data folder, the supplier name and a fixed
    ''' help subfolder, and Process.Start opens the PDF with its associated program. No Handles
    ''' clause connects this handler here.
    ''' </summary>
    Private Sub ToolStripButtonHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim FULL_FILENAME As String
        Dim sf As New specialfolder
        FULL_FILENAME = sf.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Supplier_Name _
                + "\" + "USB Speed Link Data\USB_Link\Help\" + "1600VI_Help.pdf"
        Process.Start(FULL_FILENAME)
    End Sub
    ''' <summary>
    ''' Hides and disables both live-calibration buttons and their label whenever the editor is
    ''' changed. clr_update below reverses each of these settings exactly.
    ''' </summary>
    Private Sub Set_Update()
        Warning.Visible = True
        cmdCal4mA.Enabled = False
        cmdCal4mA.Visible = False
        cmdCal20mA.Enabled = False
        cmdCal20mA.Visible = False
        labelLiveCal.Visible = False
    End Sub
    Private Sub clr_update()
        Warning.Visible = False
        cmdCal4mA.Enabled = True
        cmdCal4mA.Visible = True
        cmdCal20mA.Enabled = True
        cmdCal20mA.Visible = True
        labelLiveCal.Visible = True
    End Sub

    Private Sub UserGuideToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim FULL_FILENAME As String
        Dim sf As New specialfolder
        ' Same folder as the help handler above, but it opens the user-guide PDF.
        FULL_FILENAME = sf.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Supplier_Name _
                + "\" + "USB Speed Link Data\USB_Link\Help\" + "1600VI User Guide.pdf"
        Process.Start(FULL_FILENAME)
    End Sub

    Private Sub EditorGuideToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditorGuideToolStripMenuItem.Click
        Dim FULL_FILENAME As String
        Dim sf As New specialfolder
        ' Opens the same help PDF as ToolStripButtonHelp_Click.
        FULL_FILENAME = sf.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Supplier_Name _
                + "\" + "USB Speed Link Data\USB_Link\Help\" + "1600VI_Help.pdf"
        Process.Start(FULL_FILENAME)
    End Sub


    Private Sub ButtonScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonScreen.Click
        ' Resets the row counter so each recording numbers its rows from 0. ScanRate counts
        ' minutes: a value of 5 gives 5 × 60000 = 300000 ms between scans.
        EventCount = 0
        Timer4.Enabled = True
        lblMonitor.Text = "RECORDING"
        lblMonitor.ForeColor = Color.Red
        Timerscan.Interval = ScanRate.Value * 60000
        ' The first row is taken at once rather than after one interval. Timerscan is enabled
        ' afterwards even if start_scan turned it off on an error.
        start_scan()
        ToolStripButtonScan.ForeColor = Color.Black
        Timerscan.Enabled = True
        PanelMonitor.Visible = True
        ButtonHalt.Visible = True
        ButtonScreen.Visible = False
        ButtonHalt.Focus()

    End Sub

    Private Sub ButtonHalt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonHalt.Click
        ' Stops Timer4 and Timerscan and hides the monitor panel. ButtonScreen stays hidden after
        ' this handler, along with ButtonHalt and the monitor label.
        Timer4.Enabled = False
        ToolStripButtonScan.Image = My.Resources.record8
        PanelMonitor.Visible = False
        ButtonHalt.Visible = False
        ButtonScreen.Visible = False
        ButtonScreen.BackColor = Color.LightGray
        Timerscan.Enabled = False
        lblMonitor.ForeColor = Color.Black
        lblMonitor.Visible = False
    End Sub

    Private Sub ScanRate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScanRate.ValueChanged
        ' Changing the rate while recording takes effect for the next interval; the same
        ' minutes-to-milliseconds factor is used as in ButtonScreen_Click.
        Timerscan.Interval = ScanRate.Value * 60000
    End Sub

    Private Sub ToolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Input range edits only show Warning and do not call Set_Update, so the live-calibration
    ''' buttons stay available.
    ''' </summary>
    Private Sub UpDownIn1High_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SignalInHigh.ValueChanged
        Warning.Visible = True
    End Sub

    Private Sub SignalInLow_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SignalInLow.ValueChanged
        Warning.Visible = True
    End Sub
    Private Sub cboMaths1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Warning.Visible = True
    End Sub
    Private Sub Calibration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calibration.Click
        PanelCal.Visible = True
    End Sub


    ''' <summary>
    ''' Preset step for the low current point: it clears the sample box, drives channel 1's output
    ''' with a fixed code, and reveals the matching Cal button only if the command succeeds. The
    ''' other three preset handlers follow the same sequence with their own codes and buttons.
    ''' </summary>
    Private Sub ButtonPreset0_5mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPreset0_5mA_1.Click
        On Error GoTo Chk_error
        Dim status As FT_ERRORS
        Dim temp As Single
        txtCalSample_1.Text = ""
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' The code value is used as it is; only Command_PRESET_ADDRESS_OUTPUT interprets it.
        temp = 33428
        status = Command_PRESET_ADDRESS_OUTPUT(dserial, temp, 1)
        If status <> FT_ERRORS.FT_OK Then
            MsgBox("preset 0.5mA  did not work due to communication error")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        Else
            ButtonCal0_5mA_1.Visible = True
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
Chk_error:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' Exit Sub leaves the handler here, so the remaining steps of this handler do not run
        ' after the message.
        Exit Sub
    End Sub

    Private Sub ButtonPreset19_5mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPreset19_5mA_1.Click
        On Error GoTo Chk_error
        Dim status As FT_ERRORS
        Dim temp As Single
        txtCalSample_1.Text = ""
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        temp = 58768
        status = Command_PRESET_ADDRESS_OUTPUT(dserial, temp, 1)
        If status <> FT_ERRORS.FT_OK Then
            MsgBox("preset  did not work due to communication error")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        Else
            ButtonCal19_5mA_1.Visible = True
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
Chk_error:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub

    ''' <summary>
    ''' Unlike the two current presets, this handler's error path ends with Resume Next. That sends
    ''' execution back to the statement after the one that raised the error.
    ''' </summary>
    Private Sub ButtonPreset0_0V_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPreset0_0V_1.Click
        On Error GoTo Chk_error
        Dim status As FT_ERRORS
        Dim temp As Single
        txtCalSample_1.Text = ""
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        temp = 32768
        status = Command_PRESET_ADDRESS_OUTPUT(dserial, temp, 1)
        If status <> FT_ERRORS.FT_OK Then
            MsgBox("preset  did not work due to communication error")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        Else
            ButtonCal0_0V_1.Visible = True
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
Chk_error:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    Private Sub ButtonPreset10_0V_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPreset10_0V_1.Click
        On Error GoTo Chk_error
        Dim status As FT_ERRORS
        Dim temp As Single
        txtCalSample_1.Text = ""
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        temp = 63983
        status = Command_PRESET_ADDRESS_OUTPUT(dserial, temp, 1)
        If status <> FT_ERRORS.FT_OK Then
            MsgBox("preset  did not work due to communication error")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        Else
            ButtonCal10_0V_1.Visible = True
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
Chk_error:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next

    End Sub

    ''' <summary>
    ''' Reads channel 1's stored calibration into CALIB and shows it with three decimals. Input
    ''' entries 1 to 4 and output entries 0 to 3 go to their own text boxes.
    ''' </summary>
    Private Sub cmdReadCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReadCal.Click
        On Error GoTo Chk_error
        Dim status As FT_ERRORS
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        status = Command_READ_CHANNEL_CAL(dserial, CALIB, 1)
        If status <> FT_ERRORS.FT_OK Then
            MsgBox("Error reading calibration")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        Else
            txt20mACal_1.Text = Format$(CALIB.IN_CAL_DATA(1), "###0.000")
            txt30mACal_1.Text = Format$(CALIB.IN_CAL_DATA(2), "###0.000")
            txt10VCal_1.Text = Format$(CALIB.IN_CAL_DATA(3), "###0.000")
            txt30VCal_1.Text = Format$(CALIB.IN_CAL_DATA(4), "###0.000")

            TxtCalData_0_5mA_1.Text = Format$(CALIB.OUT_CAL_DATA(0), "###0.000")
            ' The two patterns differ only in how many optional leading digits they allow, so 19.5
            ' prints as "19.500" with either pattern.
            TxtCalData_19_5mA_1.Text = Format$(CALIB.OUT_CAL_DATA(1), "##0.000")
            TxtCalData_0_0V_1.Text = Format$(CALIB.OUT_CAL_DATA(2), "###0.000")
            TxtCalData_10_0V_1.Text = Format$(CALIB.OUT_CAL_DATA(3), "##0.000")
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
Chk_error:
        MsgBox("Error reading calibration")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next

    End Sub

    ''' <summary>
    ''' Loads the defaults into the editor, copies them into TX_CONFIG, and writes TX_CONFIG to the
    ''' device. Only when both steps report no error are the live-calibration buttons restored
    ''' through clr_update.
    ''' </summary>
    Private Sub ButtonFactoryReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFactoryReset.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        txtTagNumber1.Focus()
        DefaultToEditor()
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo Chk_err
        clear_process_data()
        Me.Cursor = Cursors.WaitCursor

        Me.Cursor = Cursors.WaitCursor
        Dim nerror As Boolean
        nerror = write_editor_into_TX_config()
        ' write_editor_into_TX_config returns True on error. The empty branch then falls through
        ' to Chk_err, giving the same message and Set_Update as a failed device write.
        If nerror Then
        Else
            nerror = write_TX_config_to_device()
            If nerror Then GoTo Chk_err
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            clr_update()
            Exit Sub
        End If
Chk_err:
        MsgBox("error loading data")
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Set_Update()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The calibration steps take the measured value typed into txtCalSample_1 after the matching
    ''' preset. Comparing the text with numbers converts it to Double, so empty or non-numeric text
    ''' raises an error that goes to Chk_error.
    ''' </summary>
    Private Sub ButtonCal0_5mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal0_5mA_1.Click
        On Error GoTo Chk_error
        Dim status As FT_ERRORS
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' Values from 0.2 to 0.8 inclusive are accepted; for example, 0.51 passes and 0.9 shows
        ' the range message without writing anything.
        If txtCalSample_1.Text < 0.2 Or txtCalSample_1.Text > 0.8 Then
            MsgBox("Cal 0.5mA out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' The typed text is sent as the value, with &H22 naming where this point is stored.
        status = Command_WRITE_ADDRESS_OUTPUT_CAL(dserial, txtCalSample_1.Text, &H22, 1)
        If status <> FT_ERRORS.FT_OK Then
            MsgBox("cal 0.5 mA did not work")
        End If
        ' All four Cal buttons are hidden whether or not the write succeeded, so every calibration
        ' point needs its preset pressed again.
        ButtonCal0_5mA_1.Visible = False
        ButtonCal19_5mA_1.Visible = False
        ButtonCal10_0V_1.Visible = False
        ButtonCal0_0V_1.Visible = False
        txtCalSample_1.Text = ""
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        txtCalSample_1.Text = ""
        Exit Sub
Chk_error:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    Private Sub ButtonCal19_5mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal19_5mA_1.Click
        On Error GoTo Chk_error
        Dim status As FT_ERRORS
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' Window for this point is 18.8 to 20 inclusive, so 19.47 is written and 20.1 is refused.
        If txtCalSample_1.Text < 18.8 Or txtCalSample_1.Text > 20 Then
            MsgBox("Cal 19.5 mA out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' Same write as the low current point, stored under &H26.
        status = Command_WRITE_ADDRESS_OUTPUT_CAL(dserial, txtCalSample_1.Text, &H26, 1)
        If status <> FT_ERRORS.FT_OK Then
            MsgBox("cal 19.5 mA did not work")
        End If
        ButtonCal0_5mA_1.Visible = False
        ButtonCal19_5mA_1.Visible = False
        ButtonCal10_0V_1.Visible = False
        ButtonCal0_0V_1.Visible = False
        txtCalSample_1.Text = ""
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
Chk_error:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    Private Sub ButtonCal0_0V_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal0_0V_1.Click
        On Error GoTo Chk_error
        Dim status As FT_ERRORS
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' Window is -0.08 to 0.8 inclusive; a reading of -0.01 passes, while -0.1 shows the
        ' message.
        If txtCalSample_1.Text < -0.08 Or txtCalSample_1.Text > 0.8 Then
            MsgBox("Cal 0.0 V out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' Stored under &H2A; on failure only the message differs from the other calibration
        ' points.
        status = Command_WRITE_ADDRESS_OUTPUT_CAL(dserial, txtCalSample_1.Text, &H2A, 1)
        If status <> FT_ERRORS.FT_OK Then
            MsgBox("cal 0.0 V did not work")
        End If
        ButtonCal0_5mA_1.Visible = False
        ButtonCal19_5mA_1.Visible = False
        ButtonCal10_0V_1.Visible = False
        ButtonCal0_0V_1.Visible = False
        txtCalSample_1.Text = ""
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
Chk_error:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

End Class
