' Event handlers for an instrument editor form. They move configuration between the editor
' controls, the shared TX_CONFIG structure, XML files and a USB-attached transmitter, and they run
' live monitoring, logging and output calibration. Most device work follows one pattern: Timer1 is
' disabled and a wait cursor shown, a Command_* call returns an FT_ERRORS status, only an FT_OK
' result updates the form, and then Timer1 and the cursor are restored. Editor edits reach
' TX_CONFIG through write_editor_into_TX_config, and changes that leave the editor out of step
' with the device call Set_Update, which shows the Warning icon and hides the live-calibration
' buttons. Recording starts with ButtonScreen, which runs start_scan and arms Timerscan at the
' ScanRate interval, and stops with ButtonHalt; Timer2 to Timer5 only animate icons.
Imports CConfig = SysaRex.AppSettingsReaderEX
Imports D2XX_NET = SysaRex.d2xx
Imports System.Globalization


Partial Public Class VALNOTRA206CW
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes one monitoring sample: reads the process values from the device, shows them on the
    ''' labels, and appends one numbered row to the log.
    ''' </summary>
    Private Sub start_scan()
        Timer1.Enabled = False
        ' A header row is logged first, with the final flag True, before any device I/O; Timer1
        ' stays off until one of the two branches below re-enables it.
        Me.Cursor = Cursors.WaitCursor
        ' On Error GoTo L0
        Logger.log("Event", "Signal", "Temperature.", "mAOutput", "% Output", "", "", "", "", "", "", True, SELECTED_MODEL, Supplier_Name)
        ToolStripButtonScan.ForeColor = Color.Green
        ' The read handler is called directly with 1 as sender before the process read, so the
        ' TX_CONFIG checks below see the configuration as it stands after that call.
        ToolStripButtonRead_Click(1, Nothing)
        Dim my_ftStatus As FT_ERRORS = Command_READ_TTx200_PROCESS(dserial, MY_PROCESS_DATA) ' Reads back process settings

        ' Input byte 3 selects the suffix: zero gives ohms, and any other value gives percent.
        If TX_CONFIG.config_input_byte(3) = 0 Then
            input_units = " Ω"
        Else
            input_units = " %"
        End If

        If my_ftStatus = FT_ERRORS.FT_OK Then

            ' Labels are updated and a row is logged only for this output configuration; otherwise
            ' the labels keep their old text and nothing is logged, though Timerscan is still
            ' armed below.
            If TX_CONFIG.config_output_int(1) = 230 And TX_CONFIG.config_output_int(0) = 0 Then

                ' The limits are strict, so a reading exactly at in_min or in_max is still shown
                ' as a number; outside them, both the input and process columns show and log
                ' "Range" instead of numbers.
                If MY_PROCESS_DATA.PROCESS_DATA(1) > in_max Or MY_PROCESS_DATA.PROCESS_DATA(1) < in_min Then
                    lblIn1Signal.Text = "Range"
                    Data_1 = "Range"
                    lblCh1Proces.Text = "Range"
                    Data_2 = "Range"

                Else
                    ' The label uses two decimals and the log uses three: for example, a reading
                    ' of 123.4567 shows as "123.46 Ω" but is logged as "123.457".
                    lblIn1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.00") + input_units
                    Data_1 = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")
                    lblCh1Proces.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.00") + " " + TX_CONFIG.units
                    Data_2 = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.00")
                End If

                ' Index 4 holds the output current and index 3 the percent output; both are shown
                ' and logged even when the input is out of range.
                lblOut1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000") + " mA"
                Data_3 = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000")
                lblCh1PerOut.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")
                Data_4 = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")

                ' Only the first four log columns carry values; Data_5 to Data_8 are blanked, and
                ' Data_9 and Data_10 are passed unchanged.
                Data_5 = ""
                Data_6 = ""
                Data_7 = ""
                Data_8 = ""
                ' EventCount numbers the row and is then incremented, so the first row after
                ' ButtonScreen resets it is numbered 0.
                Logger.log(EventCount, Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, False, SELECTED_MODEL, Supplier_Name)
                EventCount += 1

            End If


            ' Timerscan is armed only after a successful read; a failed read disables it, which
            ' ends periodic scanning until recording is started again.
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Timerscan.Enabled = True
        Else
L0:
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Timerscan.Enabled = False

        End If

    End Sub


    Private Sub txtOut1ProcessHigh_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        ' When TrapKey returns True, setting e.Handled discards the keystroke before it reaches
        ' the textbox.
        e.Handled = XML_file_Handler.TrapKey(Asc(e.KeyChar))
    End Sub
    Private Sub txtOut1ProcessLow_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = XML_file_Handler.TrapKey(Asc(e.KeyChar))
    End Sub
    Private Sub txtTagNumber1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTagNumber1.TextChanged
        ' The tag text is passed through CleanString before it is stored, and any edit marks the
        ' editor as out of step with the device.
        TX_CONFIG.tag_number = CleanString(txtTagNumber1.Text)
        Set_Update()
    End Sub
    Private Sub txtIn1ProcessUnits_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIn1ProcessUnits.TextChanged

        ' The new units label the output and rebuild the X-Y table and grid. The Warning icon is
        ' shown directly rather than through Set_Update, so the calibration buttons keep their
        ' current state.
        TX_CONFIG.units = CleanString(txtIn1ProcessUnits.Text)
        lblOut1ProcessUnits.Text = TX_CONFIG.units
        X_Y_Table1()
        Draw_X_Y_Grid1()
        Warning.Visible = True
    End Sub
    Private Sub txtOut1ProcessLow_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = XML_file_Handler.TrapKey(Asc(e.KeyChar))
    End Sub


    Private Sub txtOut1ProcessHigh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = XML_file_Handler.TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub ToolStripButtonFileSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.Click
        ' The editor must be copied into TX_CONFIG before saving, or the XML would hold stale
        ' values; False selects this file save, as distinct from the working save below, which
        ' passes True.
        txtTagNumber1.Focus() ' Forces validation of directly edited cells
        Timer1.Enabled = False
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor
        write_editor_into_TX_config()
        Save_VALNOTRA16xx_Xml(False, SELECTED_MODEL)

        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
    End Sub

    Private Sub ToolStripButtonFileLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileLoad.Click
        txtTagNumber1.Focus() ' Forces validation of directly edited cells
        Timer1.Enabled = False
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor

        ' The XML is loaded into TX_CONFIG first and then copied to the editor; Set_Update follows
        ' because the loaded settings may differ from what the device holds.
        get_VALNOTRA16xx_xml(False, SELECTED_MODEL)
        write_TX_config_to_editor()

        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Set_Update()
    End Sub


    Private Sub ToolStripButton1WorkingSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.Click
        ' Red marks WorkingLoad after a working save. Its hover handlers only swap black and blue,
        ' so the red survives hovering.
        ToolStripButton1WorkingLoad.ForeColor = Color.Red
        txtTagNumber1.Focus() ' Forces validation of directly edited cells
        Timer1.Enabled = False
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor
        txtTagNumber1.Focus() ' Forces validation of directly edited cells
        write_editor_into_TX_config()
        Save_VALNOTRA16xx_Xml(True, SELECTED_MODEL)

        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
    End Sub


    Private Sub DataGridChannel1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridChannel1.LostFocus

        ' When the grid loses focus, cell edits are pushed into TX_CONFIG.
        write_editor_into_TX_config()
    End Sub

    Private Sub UpDownOutLow_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpDownOutLow.GotFocus
        ' TX_CONFIG is refreshed from the editor as soon as this control gains focus, before its
        ' value can change.
        write_editor_into_TX_config()
    End Sub

    Private Sub UpDownOutLow_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpDownOutLow.ValueChanged
        ' This also fires when cmdCal4mA sets Value in code, and that hides the very buttons that
        ' set it.
        Set_Update()
    End Sub

    Private Sub UpDownOutHigh_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpDownOutHigh.GotFocus
        write_editor_into_TX_config()
    End Sub

    Private Sub UpDownOutHigh_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpDownOutHigh.ValueChanged
        Set_Update()
    End Sub

    ''' <summary>
    ''' Captures the live process reading (index 2) as the low end of the output range.
    ''' </summary>
    Private Sub cmdCal4mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCal4mA.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' On Error GoTo L0
        ToolStripButton1_Click(1, Nothing)
        Dim my_ftStatus As FT_ERRORS
        my_ftStatus = USB_LOOP.Command_READ_TTx200_PROCESS(dserial, MY_PROCESS_DATA)
        If my_ftStatus = FT_ERRORS.FT_OK Then
            ' Both bounds are strict: with limits of 0 and 100, a reading of 37.2 is accepted, but
            ' 0 or 100 is refused with a message.
            If MY_PROCESS_DATA.PROCESS_DATA(2) < UpDownOutLow.Maximum And MY_PROCESS_DATA.PROCESS_DATA(2) > UpDownOutLow.Minimum Then
                UpDownOutLow.Value = MY_PROCESS_DATA.PROCESS_DATA(2)
            Else
                MessageBox.Show("value outside process range!")
            End If
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Warning.Visible = True
        Else
L0:
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default

            Warning.Visible = True
        End If

    End Sub


    ''' <summary>
    ''' Same as cmdCal4mA_Click, but the reading becomes the high end of the output range in
    ''' UpDownOutHigh.
    ''' </summary>
    Private Sub cmdCal20mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCal20mA.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' On Error GoTo L0
        ToolStripButton1_Click(1, Nothing)
        Dim my_ftStatus As FT_ERRORS
        my_ftStatus = USB_LOOP.Command_READ_TTx200_PROCESS(dserial, MY_PROCESS_DATA)
        If my_ftStatus = FT_ERRORS.FT_OK Then
            If MY_PROCESS_DATA.PROCESS_DATA(2) < UpDownOutHigh.Maximum And MY_PROCESS_DATA.PROCESS_DATA(2) > UpDownOutHigh.Minimum Then
                UpDownOutHigh.Value = MY_PROCESS_DATA.PROCESS_DATA(2)
            Else
                MessageBox.Show("value outside process range!")
            End If

            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Warning.Visible = True
        Else
L0:
            Timer1.Enabled = True

            Me.Cursor = Cursors.Default
            Warning.Visible = True
        End If

    End Sub
    Private Sub clear_process_data()
        ' Blanks the four live-reading labels so old values are not shown after a reset.
        lblIn1Signal.Text = ""
        lblCh1Proces.Text = ""
        lblOut1Signal.Text = ""
        lblCh1PerOut.Text = ""

    End Sub


    Private Sub filter_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles filter.ValueChanged
        Set_Update()

    End Sub

    Private Sub Segments_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Segments.ValueChanged
        ' The segment count is written straight into input byte 2, so the grid redraw that follows
        ' already uses the new count.
        TX_CONFIG.config_input_byte(2) = Convert.ToInt32(Segments.Value)
        Draw_X_Y_Grid1()
        Set_Update()
    End Sub
    Private Sub DataGridChannel1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridChannel1.GotFocus
    End Sub

    Private Sub ToolStripButtonHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim Full_Path As String
        Dim my_folder As New specialfolder

        ' The path is the common application data folder, then Supplier_Name, then a fixed help
        ' subfolder. Process.Start opens the file through the shell, so its associated viewer is
        ' used.
        Full_Path = my_folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Supplier_Name + "\USB Speed Link Data\USB_Link\Help\TTR200_Help.pdf"
        System.Diagnostics.Process.Start(Full_Path)

    End Sub

    ''' <summary>
    ''' Marks the editor as out of step with the device and hides the live-calibration controls; in
    ''' this file, only ButtonFactoryReset_Click restores them, through clr_update after a
    ''' successful device write.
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
        cmdCal4mA.Enabled = True
        cmdCal4mA.Visible = True
        cmdCal20mA.Enabled = True
        cmdCal20mA.Visible = True
        labelLiveCal.Visible = True
    End Sub
    Private Sub UserGuideToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UserGuideToolStripMenuItem.Click
        Dim Full_Path As String
        Dim my_folder As New specialfolder

        ' The path is built the same way as in ToolStripButtonHelp_Click, but with a different
        ' document name.
        Full_Path = my_folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Supplier_Name + "\USB Speed Link Data\USB_Link\Help\TTR200_Help.pdf"
        System.Diagnostics.Process.Start(Full_Path)
    End Sub

    Private Sub EditorGuideToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim Full_Path As String
        Dim my_folder As New specialfolder

        Full_Path = my_folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Supplier_Name + "\USB Speed Link Data\USB_Link\Help\TTR200 User Guide.pdf"
        System.Diagnostics.Process.Start(Full_Path)

    End Sub

    Private Sub UserGuideTransmitterHeadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim Full_Path As String
        Dim my_folder As New specialfolder

        Full_Path = my_folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Supplier_Name + "\USB Speed Link Data\USB_Link\Help\HTR200 User Guide.pdf"
        System.Diagnostics.Process.Start(Full_Path)


    End Sub

    Private Sub UserGuideATEXTransmitterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim Full_Path As String
        Dim my_folder As New specialfolder

        Full_Path = my_folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Supplier_Name + "\USB Speed Link Data\USB_Link\Help\TTR200X User Guide.pdf"
        System.Diagnostics.Process.Start(Full_Path)

    End Sub

    Private Sub ButtonScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonScreen.Click
        ' EventCount is reset so that log rows number from 0.
        Timer4.Enabled = True ' start flashing the record icon to indicate that we are recording
        EventCount = 0
        ' The interval is set before start_scan arms Timerscan. ScanRate is scaled by 60000 ms, so
        ' 0.5 gives 30000 ms and 2 gives 120000 ms.
        Timerscan.Interval = Convert.ToInt32(ScanRate.Value * 60000)
        start_scan()
        ' start_scan turns this button green, and this line resets it to black afterwards.
        ToolStripButtonScan.ForeColor = Color.Black
        PanelMonitor.Visible = True
        ButtonHalt.Visible = True
        ButtonScreen.Visible = False
        lblMonitor.Visible = True
        lblMonitor.Text = "RECORDING"
        lblMonitor.ForeColor = Color.Red
        ButtonHalt.Focus()

    End Sub

    Private Sub ButtonHalt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonHalt.Click
        ' Stops the flashing, restores the idle record icon, hides the monitoring panel and
        ' disarms Timerscan, so no further rows are logged.
        Timer4.Enabled = False ' no longer flashing
        ToolStripButtonScan.Image = My.Resources.record8
        lblMonitor.Visible = False
        lblMonitor.Text = ""
        lblMonitor.ForeColor = Color.Black
        PanelMonitor.Visible = False
        ButtonHalt.Visible = False
        ButtonScreen.Visible = False
        ButtonScreen.BackColor = Color.LightGray

        Timerscan.Enabled = False

    End Sub

    Private Sub ScanRate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScanRate.ValueChanged
        ' A rate change takes effect at once, even while recording.
        Timerscan.Interval = Convert.ToInt32(ScanRate.Value * 60000)
    End Sub

    Private Sub ToolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()

    End Sub

    Private Sub DataGridChannel1_RowPostPaint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DataGridChannel1.RowPostPaint
        ' Using disposes the brush after each row is painted.
        Using b As New SolidBrush(DataGridChannel1.RowHeadersDefaultCellStyle.ForeColor)
            ' In VB, the string from 1.ToString is converted back to a number and added, so row
            ' index 0 draws "1" and index 9 draws "10". The number is placed 20 px right of and 4
            ' px below the row origin.
            e.Graphics.DrawString(e.RowIndex + 1.ToString(System.Globalization.CultureInfo.CurrentUICulture), DataGridChannel1.DefaultCellStyle.Font, b, e.RowBounds.Location.X + 20, e.RowBounds.Location.Y + 4)
        End Using

    End Sub

    Private Sub ToolStripButton1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseEnter
        ToolStripButton1.Image = My.Resources.power26_red
    End Sub

    Private Sub ToolStripButton1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseLeave
        ToolStripButton1.Image = My.Resources.power26
    End Sub
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick

        ' Each tick swaps the image, so with the 200 ms interval set on MouseEnter each image
        ' shows for 200 ms; MouseLeave stops the timer and restores the plain icon.
        If writeicon Then ToolStripButtonWrite.Image = My.Resources.download61_blue Else ToolStripButtonWrite.Image = My.Resources.download61_blue_no_arrow
        writeicon = Not writeicon
    End Sub

    Private Sub ToolStripButtonWrite_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseEnter
        Timer2.Enabled = True
        Timer2.Interval = 200
    End Sub

    Private Sub ToolStripButtonWrite_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseLeave
        Timer2.Enabled = False
        ToolStripButtonWrite.Image = My.Resources.download61
    End Sub

    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        If readicon Then ToolStripButtonRead.Image = My.Resources.upload36_blue_no_arrow Else ToolStripButtonRead.Image = My.Resources.upload36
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

    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        ' Flashes the record icon while recording. Its interval is not set in this file.
        If recordicon Then ToolStripButtonScan.Image = My.Resources.record8red Else ToolStripButtonScan.Image = My.Resources.record8withoutcircle
        recordicon = Not recordicon
    End Sub

    Private Sub ToolStripButtonScan_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.MouseEnter
        ToolStripButtonScan.Image = My.Resources.record8red
    End Sub

    Private Sub ToolStripButtonScan_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.MouseLeave
        ToolStripButtonScan.Image = My.Resources.record8
    End Sub

    Private Sub ButtonScreen_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonScreen.MouseEnter
        ButtonScreen.Image = My.Resources.player4_green
    End Sub

    Private Sub ButtonScreen_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonScreen.MouseLeave
        ButtonScreen.Image = My.Resources.player4
    End Sub

    Private Sub ToolStripButton1WorkingSave_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseEnter
        ToolStripButton1WorkingSave.ForeColor = Color.Blue

    End Sub

    Private Sub ToolStripButton1WorkingSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseLeave
        ToolStripButton1WorkingSave.ForeColor = Color.Black
    End Sub

    Private Sub ToolStripButton1WorkingLoad_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseEnter
        ' Only black turns blue, so a red working-copy marker is left alone.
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

    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        ' Alternates the two sync images on each tick while the timer runs.
        If sync Then
            Warning.Image = My.Resources.synchronization5_red
        Else
            Warning.Image = My.Resources.synchronization5_red_90
        End If
        sync = Not sync
    End Sub


    Private Sub Warning_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Warning.VisibleChanged
        ' VisibleChanged fires on both show and hide, and the timer is started in either case.
        Timer5.Interval = 200
        Timer5.Enabled = True

    End Sub

    Private Sub ToolStripButtonFileSave_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseEnter
        ToolStripButtonFileSave.Image = My.Resources.floppy1_blue

    End Sub

    Private Sub ToolStripButtonFileSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseLeave
        ToolStripButtonFileSave.Image = My.Resources.floppy1

    End Sub

    Private Sub ExitCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitCal.Click
        PanelCal.Visible = False
    End Sub

    Private Sub cmdReadCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReadCal.Click
        ' On Error GoTo L0
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' Calibration constants are shown only on FT_OK; a failure shows a message and leaves the
        ' text boxes as they were.
        Dim my_ftStatus As FT_ERRORS = Command_READ_TTx200_CAL(dserial, CALIB)
        If my_ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("Error reading calibration")
        Else
            textCal50R.Text = Format(CALIB.IN_CAL_DATA(0), "###0.000")
            textCal500R.Text = Format(CALIB.IN_CAL_DATA(1), "###0.000")
            TxtCalData_0_5mA_1.Text = Format(CALIB.OUT_CAL_DATA(0), "###0.000")
            TxtCalData_19_5mA_1.Text = Format(CALIB.OUT_CAL_DATA(1), "##0.000")
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
L0:
        MsgBox("Error reading calibration")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' Resume Next

    End Sub

    Private Sub ButtonFactoryReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFactoryReset.Click

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        ' The focus move commits pending edits before DefaultToEditor fills the editor with
        ' default values.
        txtTagNumber1.Focus()
        DefaultToEditor()

        Me.Cursor = Cursors.WaitCursor

        ' On Error GoTo L1

        clear_process_data()

        Me.Cursor = Cursors.WaitCursor
        Me.Cursor = Cursors.WaitCursor

        ' A True return from write_editor_into_TX_config means an error. The device write is tried
        ' only when that step succeeds, and a device error jumps to L1, so both failures share one
        ' message and recovery path.
        Dim my_error As Boolean = write_editor_into_TX_config()

        If Not my_error Then
            my_error = write_TX_config_to_device()
            If my_error Then GoTo L1
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            ' The device now matches the editor, so the live-calibration controls come back; the
            ' failure branch calls Set_Update and keeps them hidden.
            clr_update()
        Else
L1:
            MsgBox("error loading data")
            Me.Cursor = Cursors.Default

            Timer1.Enabled = True
            Set_Update()
            Me.Cursor = Cursors.Default

        End If


    End Sub

    Private Sub SensorCal_Low_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SensorCal_Low.Click
        ' On Error GoTo L0
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' Pauses through d2xx.Sleep(100) before sending self-calibration for input point 0.
        d2xx.Sleep(100)
        Dim my_ftStatus As FT_ERRORS = Command_SELF_CAL_INPUT_POINT(dserial, 0)
        If my_ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox(" Low Senor Config failed")
        Else
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

L0:
        MsgBox(" Low Senor Config failed")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' Resume Next

    End Sub

    Private Sub SensorCal_High_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SensorCal_High.Click
        ' On Error GoTo L0
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        d2xx.Sleep(100)
        ' Point index 1 selects the high input calibration point; the flow is otherwise the same
        ' as the low handler.
        Dim my_ftStatus As FT_ERRORS = Command_SELF_CAL_INPUT_POINT(dserial, 1)
        If my_ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox(" High Senor Config failed")
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

L0:
        MsgBox(" High Senor Config failed")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' Resume Next
    End Sub


    Private Sub ButtonPreset0_5mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPreset4_5mA_1.Click

        ' Set the output to 4.5 mA
        ' On Error GoTo L0
        txtCalSample_1.Text = ""
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        Dim preset_data As Single

        preset_data = 12738

        Dim my_ftStatus As FT_ERRORS = Command_PRESET_OUTPUT(dserial, preset_data)
        If my_ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("preset 4.5mA  did not work due to communication error")
        Else
            ' The matching Cal button is revealed only after the preset is accepted, so a
            ' calibration value can be entered only after a successful preset.
            ButtonCal4_5mA_1.Visible = True
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

L0:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' Resume Next


    End Sub

    Private Sub ButtonPreset19_5mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPreset19_5mA_1.Click

        ' Set the output to 19.5 mA
        ' On Error GoTo L0
        txtCalSample_1.Text = ""
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim preset_data As Single

        preset_data = 55200

        Dim my_ftStatus As FT_ERRORS = Command_PRESET_OUTPUT(dserial, preset_data)
        If my_ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("preset 19.5mA  did not work due to communication error")
        Else
            ' As with the 4.5 mA preset, the Cal button for this point appears only after the
            ' device accepts the preset.
            ButtonCal19_5mA_1.Visible = True
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

L0:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' Resume Next

    End Sub

    Private Sub ButtonCal0_5mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal4_5mA_1.Click

        ' On Error GoTo L0
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        ' The text is converted to a number for comparison, and 3.8 to 5 inclusive is accepted:
        ' 4.48 passes, but 5.02 is refused and nothing is sent to the device.
        If txtCalSample_1.Text < 3.8 Or txtCalSample_1.Text > 5 Then
            MsgBox("Cal 4.5 mA out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub

        End If
        Dim my_ftStatus As FT_ERRORS = Command_WRITE_TTx200_4_5MA_CAL(dserial, CSng(txtCalSample_1.Text))
        If my_ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("cal 4.5 mA did not work")

        End If
        ' Both Cal buttons are hidden and the sample cleared whether or not the write succeeded,
        ' so another calibration needs a fresh preset.
        ButtonCal4_5mA_1.Visible = False
        ButtonCal19_5mA_1.Visible = False
        txtCalSample_1.Text = ""

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
L0:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' Resume Next

    End Sub

End Class
