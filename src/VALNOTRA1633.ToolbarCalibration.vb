' Handles the toolbar, calibration panel and input-type controls of the VALNOTRA1633 form, working
' on the shared TX_CONFIG record and the editor controls that mirror it. Input-type handlers put
' defaults into TX_CONFIG, copy them to the editor with write_TX_config_to_editor and show
' Warning, which starts a blinking icon. Device exchanges disable Timer1 and show a wait cursor,
' then restore both when done. The calibration path runs cmdProcess_Click, which applies the ohms
' defaults, then the write handler, then one self_cal_point call per point button. Most other
' handlers swap icons on hover, and three timers blink icons by flipping a shared Boolean on each
' tick.
Partial Public Class VALNOTRA1633
    Inherits System.Windows.Forms.Form

#Region "global definitions"
#End Region

    Private Sub RadButtInKohms_Click(sender As System.Object, e As System.EventArgs) Handles RadButtInKohms.Click
        Dim i As Integer

        ' The handler does nothing unless the button is checked. When the shared loading flag is
        ' set, TX_CONFIG is left as it is and only copied to the editor and flagged.
        If RadButtInKohms.Checked Then
            Mode = "PROCESS"
            TX_CONFIG.title = "Resistance"
            LBLtITLE.Text = "Resistance"

            If Not loading Then
                With TX_CONFIG
                    ' Ohms defaults: input range 10 to 10000, with input byte 3 set to 0 where the
                    ' slide wire handler sets 1.
                    .config_input_float(0) = 10
                    .config_input_float(1) = 10000
                    .config_input_byte(3) = 0
                    txtSignalRangeLow.Text = 10.0
                    txtSignalRangeHigh.Text = 10000.0
                    input_units = "ohms"
                    txtIn1ProcessUnits.Text = "PV"
                    ' in_min and in_max are set just outside the 10 to 10000 signal range, at -0.1
                    ' and 10050.
                    in_min = -0.1D
                    in_max = 10050
                    ' The first four fp entries hold the pairs (10, 10) and (10000, 10000).
                    ' Indices 4 to 43, forty entries, are cleared so that no earlier values
                    ' remain.
                    .fp(0) = 10
                    .fp(1) = 10
                    .fp(2) = 10000
                    .fp(3) = 10000
                    For i = 4 To 43
                        .fp(i) = 0
                    Next
                    .config_output_floats(0) = 50.0
                    .config_output_floats(1) = 0.1D
                    .config_output_floats(2) = 25.0
                    .config_output_floats(3) = 75.0
                    .config_output_floats(4) = 50.0
                    .config_output_floats(5) = 0.1D
                    .config_output_floats(6) = 25.0
                    .config_output_floats(7) = 75.0
                    .config_output_int(0) = 0
                    .config_output_int(1) = 0
                    ' Output int 1 is written twice with 0, so the second write changes nothing.
                    .config_output_int(2) = 1
                    .config_output_int(1) = 0
                End With
            End If

            ' Showing Warning raises VisibleChanged when it was hidden, which starts the Timer5
            ' blink.
            write_TX_config_to_editor()
            Warning.Visible = True

        End If
    End Sub

    Private Sub ToolStripButton1_MouseEnter(sender As Object, e As System.EventArgs) Handles ToolStripButton1.MouseEnter
        ' Hovering shows the red icon, and MouseLeave puts the plain one back.
        ToolStripButton1.Image = My.Resources.power26_red
    End Sub

    Private Sub ToolStripButton1_MouseLeave(sender As Object, e As System.EventArgs) Handles ToolStripButton1.MouseLeave
        ToolStripButton1.Image = My.Resources.power26
    End Sub

    ''' <summary>
    ''' Ticks every 200 ms while the pointer is over the write button. Each tick flips writeicon, so
    ''' the two images alternate.
    ''' </summary>
    Private Sub Timer2_Tick(sender As System.Object, e As System.EventArgs) Handles Timer2.Tick
        If writeicon Then
            ToolStripButtonWrite.Image = My.Resources.download61_blue
        Else
            ToolStripButtonWrite.Image = My.Resources.download61_blue_no_arrow
        End If
        writeicon = Not writeicon
    End Sub

    Private Sub ToolStripButtonWrite_MouseEnter(sender As Object, e As System.EventArgs) Handles ToolStripButtonWrite.MouseEnter
        ' Blinking runs only while the pointer is on the button. MouseLeave stops the timer and
        ' sets the plain image, so the button never stays on a blink frame.
        Timer2.Enabled = True
        Timer2.Interval = 200
    End Sub

    Private Sub ToolStripButtonWrite_MouseLeave(sender As Object, e As System.EventArgs) Handles ToolStripButtonWrite.MouseLeave
        Timer2.Enabled = False
        ToolStripButtonWrite.Image = My.Resources.download61
    End Sub

    Private Sub Timer3_Tick(sender As System.Object, e As System.EventArgs) Handles Timer3.Tick
        ' Works like Timer2 but uses readicon: it alternates the upload image without the arrow
        ' and the plain one.
        If readicon = True Then
            ToolStripButtonRead.Image = My.Resources.upload36_blue_no_arrow
        Else
            ToolStripButtonRead.Image = My.Resources.upload36
        End If
        readicon = Not readicon
    End Sub

    Private Sub ToolStripButtonRead_MouseEnter(sender As Object, e As System.EventArgs) Handles ToolStripButtonRead.MouseEnter
        Timer3.Enabled = True
        Timer3.Interval = 200
    End Sub

    Private Sub ToolStripButtonRead_MouseLeave(sender As Object, e As System.EventArgs) Handles ToolStripButtonRead.MouseLeave
        Timer3.Enabled = False
        ToolStripButtonRead.Image = My.Resources.upload36
    End Sub

    ''' <summary>
    ''' Blinks the scan button while recording. ButtonScreen_Click enables this timer and
    ''' ButtonHalt_Click disables it.
    ''' </summary>
    Private Sub Timer4_Tick(sender As System.Object, e As System.EventArgs) Handles Timer4.Tick
        If recordicon Then
            ToolStripButtonScan.Image = My.Resources.record8red
        Else
            ToolStripButtonScan.Image = My.Resources.record8withoutcircle
        End If
        recordicon = Not recordicon
    End Sub

    Private Sub ToolStripButtonScan_MouseEnter(sender As Object, e As System.EventArgs) Handles ToolStripButtonScan.MouseEnter
        ToolStripButtonScan.Image = My.Resources.record8red
    End Sub

    Private Sub ToolStripButtonScan_MouseLeave(sender As Object, e As System.EventArgs) Handles ToolStripButtonScan.MouseLeave
        ToolStripButtonScan.Image = My.Resources.record8
    End Sub

    Private Sub ButtonScreen_MouseEnter(sender As Object, e As System.EventArgs) Handles ButtonScreen.MouseEnter
        ButtonScreen.Image = My.Resources.player4_green
    End Sub

    Private Sub ButtonScreen_MouseLeave(sender As Object, e As System.EventArgs) Handles ButtonScreen.MouseLeave
        ButtonScreen.Image = My.Resources.player4
    End Sub

    Private Sub ToolStripButton1WorkingSave_MouseEnter(sender As Object, e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseEnter
        ToolStripButton1WorkingSave.ForeColor = Color.Blue
    End Sub

    Private Sub ToolStripButton1WorkingSave_MouseLeave(sender As Object, e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseLeave
        ToolStripButton1WorkingSave.ForeColor = Color.Black
    End Sub

    Private Sub ToolStripButton1WorkingLoad_MouseEnter(sender As Object, e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseEnter
        ' The colour only toggles between Black and Blue. Any other colour is left alone, so a
        ' button that is not Black is not highlighted.
        If ToolStripButton1WorkingLoad.ForeColor = Color.Black Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Blue
        Else
            'nothing will be done since it will be grayed out
        End If
    End Sub

    Private Sub ToolStripButton1WorkingLoad_MouseLeave(sender As Object, e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseLeave
        ' Only a Blue button goes back to Black, so a colour set elsewhere survives the pointer
        ' leaving.
        If ToolStripButton1WorkingLoad.ForeColor = Color.Blue Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Black
        Else

        End If
    End Sub

    Private Sub Help_MouseEnter(sender As Object, e As System.EventArgs) Handles Help.MouseEnter
        Help.Image = My.Resources.question3blue
    End Sub

    Private Sub Help_MouseLeave(sender As Object, e As System.EventArgs) Handles Help.MouseLeave
        Help.Image = My.Resources.question3
    End Sub

    Private Sub READPROCESS_MouseEnter(sender As Object, e As System.EventArgs) Handles READPROCESS.MouseEnter
        READPROCESS.Image = My.Resources.teacherreading_red
    End Sub

    Private Sub READPROCESS_MouseLeave(sender As Object, e As System.EventArgs) Handles READPROCESS.MouseLeave
        READPROCESS.Image = My.Resources.teacherreading
    End Sub

    ''' <summary>
    ''' Alternates two sync images every 200 ms by flipping sync, which animates the Warning icon
    ''' once it is shown.
    ''' </summary>
    Private Sub Timer5_Tick(sender As System.Object, e As System.EventArgs) Handles Timer5.Tick
        If sync = True Then
            Warning.Image = My.Resources.synchronization5_red
        Else
            Warning.Image = My.Resources.synchronization5_red_90
        End If
        sync = Not sync
    End Sub

    Private Sub Warning_VisibleChanged(sender As Object, e As System.EventArgs) Handles Warning.VisibleChanged
        ' Runs on each visibility change, hiding as well as showing, and enables the 200 ms blink
        ' each time.
        Timer5.Interval = 200
        Timer5.Enabled = True
    End Sub

    Private Sub ToolStripButtonFileSave_MouseEnter(sender As Object, e As System.EventArgs) Handles ToolStripButtonFileSave.MouseEnter
        ToolStripButtonFileSave.Image = My.Resources.floppy1_blue
    End Sub

    Private Sub ToolStripButtonFileSave_MouseLeave(sender As Object, e As System.EventArgs) Handles ToolStripButtonFileSave.MouseLeave
        ToolStripButtonFileSave.Image = My.Resources.floppy1
    End Sub

    ''' <summary>
    ''' Blanks the signal, process and both trip-state labels, so that readings taken before a reset
    ''' are not shown afterwards.
    ''' </summary>
    Private Sub clear_process_data()
        lblIn1Signal.Text = ""
        lblCh1Proces.Text = ""
        TripAState.Text = ""
        TripBState.Text = ""
    End Sub

    Private Sub ToolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub

    Private Sub Calibration_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Calibration.Click
        PanelCal.Visible = True
    End Sub

    Private Sub ExitCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitCal.Click
        PanelCal.Visible = False
    End Sub

    ''' <summary>
    ''' Shows the resistance self-cal points the unit holds (IN_CAL_DATA 0 to 3: 50R, 500R, 2000R, 10000R).
    ''' </summary>
    Private Sub cmdReadCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReadCal.Click
        ' Timer1 is paused for the device exchange and re-enabled afterwards on both the success
        ' and the error path.
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' The four fields are filled only when the read returns FT_OK. They show IN_CAL_DATA 0 to
        ' 3 with three decimals, so 49.98765 is shown as "49.988".
        If Command_READ_CHANNEL_CAL(dserial, CALIB, 1) = FT_ERRORS.FT_OK Then
            textCal50R.Text = Format(CALIB.IN_CAL_DATA(0), "###0.000")
            textCal500R.Text = Format(CALIB.IN_CAL_DATA(1), "###0.000")
            textCal2000R.Text = Format(CALIB.IN_CAL_DATA(2), "###0.000")
            textCal10000R.Text = Format(CALIB.IN_CAL_DATA(3), "###0.000")
        Else
            MsgBox("Error reading calibration")
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Factory reset: the PT100 defaults go into the editor and from there to the unit.
    ''' </summary>
    Private Sub ButtonFactoryReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFactoryReset.Click
        ' Order matters: the defaults reach the editor, the old readings are cleared, then the
        ' editor goes into TX_CONFIG and TX_CONFIG goes to the unit.
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        DefaultToEditor()
        clear_process_data()
        ' With OrElse the device write runs only when the editor-to-config step returns False. A
        ' True from either step shows the error message.
        If write_editor_into_TX_config() OrElse write_TX_config_to_device() Then MsgBox("error loading data")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Resistance self-cal: the unit is set to the 10 to 10000 ohm process input and the four point
    ''' buttons are shown.
    ''' </summary>
    Private Sub ButtonCalResistance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCalResistance.Click
        ' The four point buttons become visible again here. self_cal_point hides each one once its
        ' point succeeds.
        ButtonCal50R.Visible = True
        ButtonCal500R.Visible = True
        ButtonCal2000R.Visible = True
        ButtonCal10000R.Visible = True
        ' Applies the ohms process defaults to TX_CONFIG and the editor before the write handler
        ' sends the configuration.
        cmdProcess_Click(cmdProcess, EventArgs.Empty)
        ToolStripButtonWrite_Click(1, Nothing)
    End Sub

    Private Sub ButtonCal50R_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal50R.Click
        ' Index 0 selects the first of the four resistance cal points. The other buttons pass 1, 2
        ' and 3.
        self_cal_point(0, ButtonCal50R)
    End Sub

    Private Sub ButtonCal500R_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal500R.Click
        self_cal_point(1, ButtonCal500R)
    End Sub

    Private Sub ButtonCal2000R_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal2000R.Click
        self_cal_point(2, ButtonCal2000R)
    End Sub

    Private Sub ButtonCal10000R_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal10000R.Click
        self_cal_point(3, ButtonCal10000R)
    End Sub

    ''' <summary>
    ''' One self-cal point; its button hides once the unit has taken it and stays for a retry otherwise.
    ''' </summary>
    Private Sub self_cal_point(ByVal point As Byte, ByVal button As Button)
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' Waits 100 ms before the self-cal command is sent.
        d2xx.Sleep(100)
        ' The point index and 1 are passed to the device. Only an FT_OK result hides the button,
        ' so a failed point can be retried.
        If Command_SELF_CAL_ADDRESS_INPUT_POINT(dserial, point, 1) = FT_ERRORS.FT_OK Then
            button.Visible = False
        Else
            MsgBox(" Cal " & button.Text & " did not work due to communication error")
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Process input (ohms or slide wire) in place of an RTD curve: the ohms defaults are taken.
    ''' </summary>
    Private Sub cmdProcess_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProcess.Click
        ' Clearing loading makes the ohms handler load its defaults and not keep the existing
        ' configuration.
        loading = False
        TX_CONFIG.config_input_byte(0) = 0
        ' Input byte 2 is the same byte that Segments_ValueChanged writes, so here it is set to 2.
        TX_CONFIG.config_input_byte(2) = 2
        cboRTD.Visible = False
        PanelTempUnits.Visible = False
        txtIn1ProcessUnits.Visible = True
        ' Checking the button first lets the direct call below pass its Checked test. The handler
        ' is called explicitly and does not rely on a Click event.
        RadButtInKohms.Checked = True
        RadButtInKohms_Click(RadButtInKohms, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Slide wire input, 0 to 100 % (stored -0.5 to 100.5), as RadButtInKohms does for ohms.
    ''' </summary>
    Private Sub RadButtInSlide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadButtInSlide.Click
        ' Unlike the ohms handler, nothing at all happens while loading, not even the refresh of
        ' the editor.
        If RadButtInSlide.Checked AndAlso Not loading Then
            Mode = "PROCESS"
            TX_CONFIG.title = "Slide Wire"
            LBLtITLE.Text = "Slide Wire"
            ' Stores -0.5 to 100.5, half a unit beyond each end of the 0 to 100 span, with input
            ' byte 3 set to 1.
            TX_CONFIG.config_input_float(0) = -0.5
            TX_CONFIG.config_input_float(1) = 100.5
            TX_CONFIG.config_input_byte(3) = 1
            TX_CONFIG.config_input_byte(2) = 2
            ' The first four fp entries are set to (0, 0) and (100, 100), and the rest are cleared
            ' as in the ohms case.
            TX_CONFIG.fp(0) = 0
            TX_CONFIG.fp(1) = 0
            TX_CONFIG.fp(2) = 100
            TX_CONFIG.fp(3) = 100
            For i As Integer = 4 To 43
                TX_CONFIG.fp(i) = 0
            Next
            write_TX_config_to_editor()
            Warning.Visible = True
        End If
    End Sub

    Private Sub Segments_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Segments.ValueChanged
        ' Stores the segment count into input byte 2, marks the configuration as changed and
        ' redraws the X-Y grid.
        TX_CONFIG.config_input_byte(2) = Segments.Value
        Warning.Visible = True
        Draw_X_Y_Grid1()
    End Sub

    ''' <summary>
    ''' °F: the trip points and bands are shown in °F (deadbands scaled only); write_editor_into_TX_config
    ''' turns them back to °C for the unit.
    ''' </summary>
    Private Sub DegF_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DegF.CheckedChanged
        ' deg_F guards against converting twice: the boxes are scaled only when switching from °C.
        ' A repeated event with deg_F already 1 changes nothing.
        If DegF.Checked AndAlso deg_F = 0 Then
            For Each box As NumericUpDown In {SetPointA, LowBandA, HighBandA, SetPointB, LowBandB, HighBandB, DeadBandA, DeadBandB}
                Dim v As Decimal = box.Value
                ' Maximum and Minimum are widened before Value is set, so the new value fits the
                ' new range. Set points and bands get ×1.8 + 32, so 100 becomes 212. Deadbands are
                ' scaled only, so 5 becomes 9.
                box.Maximum = box.Maximum * 1.8 + If(box Is DeadBandA Or box Is DeadBandB, 0, 32)
                box.Minimum = box.Minimum * 1.8 + If(box Is DeadBandA Or box Is DeadBandB, 0, 32)
                box.Value = v * 1.8 + If(box Is DeadBandA Or box Is DeadBandB, 0, 32)
            Next
            deg_F = 1
            Warning.Visible = True
        End If
    End Sub

    Private Sub DegC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DegC.CheckedChanged
        ' Reverses the °F scaling only when deg_F is nonzero. Set points give (212 − 32) / 1.8 =
        ' 100, and deadbands give 9 / 1.8 = 5.
        If DegC.Checked AndAlso deg_F <> 0 Then
            For Each box As NumericUpDown In {SetPointA, LowBandA, HighBandA, SetPointB, LowBandB, HighBandB, DeadBandA, DeadBandB}
                Dim shift As Decimal = If(box Is DeadBandA Or box Is DeadBandB, 0, 32)
                Dim v As Decimal = (box.Value - shift) / 1.8D
                box.Minimum = (box.Minimum - shift) / 1.8D
                box.Maximum = (box.Maximum - shift) / 1.8D
                ' The converted value is clamped into the new Minimum and Maximum before being
                ' assigned.
                box.Value = Math.Max(box.Minimum, Math.Min(box.Maximum, v))
            Next
            deg_F = 0
            Warning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Resets the event count, calls start_scan, then enables Timerscan with a period of ScanRate
    ''' minutes. Timer4 blinks the scan button meanwhile.
    ''' </summary>
    Private Sub ButtonScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonScreen.Click
        Timer4.Enabled = True
        EventCount = 0
        lblMonitor.Text = "RECORDING"
        lblMonitor.ForeColor = Color.Red
        ' ScanRate is in minutes and the timer interval in milliseconds, so 5 gives 300000 ms.
        Timerscan.Interval = ScanRate.Value * 60000
        start_scan()
        ToolStripButtonScan.ForeColor = Color.Black
        Timerscan.Enabled = True
        PanelMonitor.Visible = True
        ButtonHalt.Visible = True
        ButtonScreen.Visible = False
        ButtonHalt.Focus()
    End Sub

    Private Sub ButtonHalt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonHalt.Click
        ' Stops the blink and the scan timer, restores the plain record image and hides the
        ' monitor panel and label.
        Timer4.Enabled = False
        ToolStripButtonScan.Image = My.Resources.Resources.record8
        PanelMonitor.Visible = False
        ButtonHalt.Visible = False
        ButtonScreen.Visible = False
        ButtonScreen.BackColor = Color.LightGray
        Timerscan.Enabled = False
        lblMonitor.ForeColor = Color.Black
        lblMonitor.Visible = False
    End Sub

    Private Sub ScanRate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScanRate.ValueChanged
        ' Keeps a running scan in step with the control. For example, 2 minutes gives 120000 ms.
        Timerscan.Interval = ScanRate.Value * 60000
    End Sub

    Private Sub EditorGuideToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditorGuideToolStripMenuItem.Click
        Dim mySpecial As New specialfolder()
        ' Builds the help PDF path from the common application-data folder and Supplier_Name, then
        ' hands it to Process.Start to open.
        System.Diagnostics.Process.Start(mySpecial.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Help\1633_Help.pdf")
    End Sub
End Class
