' Handles the events of a Windows Forms editor for one transmitter configuration held in the
' shared TX_CONFIG. It moves data between the on-screen editor and TX_CONFIG with
' write_editor_into_TX_config and write_TX_config_to_editor, and loads or saves TX_CONFIG as XML.
' The input-type radio buttons load fixed presets for resistance, slide wire and mV input. The
' live 4 mA and 20 mA calibration buttons capture a process reading into the output limits. Any
' edit calls Set_Update, which shows the blinking Warning icon and hides the calibration buttons;
' clr_update reverses this. The rest runs the timed scan recorder and swaps toolbar icons on hover
' or by timer to make them blink.
Partial Public Class VALNOTRA1600T_PRO
    Inherits System.Windows.Forms.Form

    Private Sub txtOut1ProcessLow_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' KeyPressEventArgs.Handled set to True stops the character from reaching the box, so
        ' TrapKey's result decides which keys the field accepts.
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub
    Private Sub txtOut1ProcessLow_LostFocus(ByVal sender As Object, ByVal e As EventArgs)
        ' When the field loses focus, the low output value is read from the up-down control, not
        ' from the text box, and stored in slot 0.
        TX_CONFIG.config_output_floats(0) = upDownOut1Low.Value
    End Sub
    Private Sub txtOut1ProcessHigh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub
    Private Sub txtOut1ProcessHigh_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Slot 1 of config_output_floats holds the high output value; slot 0 holds the low value.
        TX_CONFIG.config_output_floats(1) = UpDownOut1High.Value
    End Sub

    Private Sub ToolStripButtonFileSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.Click
        Me.Cursor = Cursors.WaitCursor  ' this is a particular user control.  It's an insidious spinning circle.
        ' Moving focus away first fires LostFocus on the control being edited, such as
        ' DataGridChannel1_LostFocus, so a pending edit reaches TX_CONFIG before the full copy
        ' below.
        txtTagNumber1.Focus()
        write_editor_into_TX_config()  ' put current data into TX_CONFIG
        Save_VALNOTRA16xx_Xml(False, VALNOTRA1600T_MODEL)  ' save TX_CONFIG to file
        Me.Cursor = Cursors.Default  ' return this user control to normality
    End Sub

    Private Sub ToolStripButtonFileLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileLoad.Click
        Me.Cursor = Cursors.WaitCursor
        ' The file is read into TX_CONFIG before the editor is refreshed from it; reversing these
        ' two calls would show the old data.
        get_VALNOTRA16xx_xml(False, VALNOTRA1600T_MODEL)
        write_TX_config_to_editor()
        Me.Cursor = Cursors.Default
        ' A freshly loaded file has not been sent to the device, so the form is marked as changed
        ' and the live calibration buttons are hidden.
        Set_Update()
    End Sub

    Private Sub ToolStripButton1WorkingSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.Click
        ' The WorkingLoad hover handlers only swap between black and blue, so this red stays on
        ' that button while the mouse passes over it.
        ToolStripButton1WorkingLoad.ForeColor = Color.Red  ' changes the working load text to denote a changed state
        Me.Cursor = Cursors.WaitCursor
        txtTagNumber1.Focus()
        write_editor_into_TX_config()
        ' Same sequence as the file save, except that True is passed to the save routine.
        Save_VALNOTRA16xx_Xml(True, VALNOTRA1600T_MODEL)
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub RadButtInKohms_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadButtInKohms.CheckedChanged

        ' loading is checked so that setting the radio buttons while the form fills in does not
        ' overwrite TX_CONFIG with a preset.
        If loading Then Exit Sub
        If RadButtInKohms.Checked Then
            TX_CONFIG.title = "Resistance"
            LBLtITLE.Text = "Resistance"
            in_min = 5
            in_max = 10502
            min_process = -1000000
            max_process = 1000000
            ' The up-down limits are widened to ±1000000 before any value is written, so
            ' write_TX_config_to_editor cannot assign a value outside the control's range.
            UpDownOutLow.Minimum = min_process
            UpDownOutLow.Maximum = max_process
            UpDownOutHigh.Minimum = min_process
            UpDownOutHigh.Maximum = max_process
            TX_CONFIG.config_input_float(0) = 10
            TX_CONFIG.config_input_float(1) = 10000
            TX_CONFIG.config_input_byte(3) = 0
            TX_CONFIG.config_input_byte(2) = 4
            ' If Segments already holds 4, its ValueChanged handler does not run, which is why
            ' config_input_byte(2) is also set directly above.
            Segments.Value = 4
            ' With Option Strict off, the number is converted to the string "10" for the text box.
            txtSignalRangeLow.Text = 10
            txtSignalRangeHigh.Text = 10000
            ' fp(0) to fp(7) are filled as four equal pairs: 5, 10, 1000 and 10502. Each pair
            ' repeats one value, and the first and last pairs equal in_min and in_max.
            TX_CONFIG.fp(0) = 5
            TX_CONFIG.fp(1) = 5
            TX_CONFIG.fp(2) = 10
            TX_CONFIG.fp(3) = 10
            TX_CONFIG.fp(4) = 1000
            TX_CONFIG.fp(5) = 1000
            TX_CONFIG.fp(6) = 10502
            TX_CONFIG.fp(7) = 10502
            Dim my_loop As Integer
            ' Entries 8 to 43 are cleared so that no points from an earlier preset or file stay in
            ' the table.
            For my_loop = 8 To 43
                TX_CONFIG.fp(my_loop) = 0
            Next
            TX_CONFIG.config_output_floats(0) = 0
            TX_CONFIG.config_output_floats(1) = 10000
            ' Set_Update runs before the editor is refreshed, so the calibration buttons are
            ' already hidden when the new preset appears.
            Set_Update()
            write_TX_config_to_editor()
            Warning.Visible = True
        End If
    End Sub

    Private Sub RadButtInSlide_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadButtInSlide.CheckedChanged
        If loading Then Exit Sub
        If RadButtInSlide.Checked Then
            TX_CONFIG.title = "Slide Wire"
            LBLtITLE.Text = "Slide Wire"
            ' The input range runs 0.5 beyond each end of the 0 to 100 display range, giving a
            ' small overrange margin.
            TX_CONFIG.config_input_float(0) = -0.5
            TX_CONFIG.config_input_float(1) = 100.5
            TX_CONFIG.config_input_byte(3) = 1
            txtSignalRangeLow.Text = 0
            txtSignalRangeHigh.Text = 100
            TX_CONFIG.config_input_byte(2) = 4
            Segments.Value = 4
            TX_CONFIG.units = "PV"
            ' Unlike the other two presets, this one leaves min_process, max_process and the
            ' UpDownOutLow and UpDownOutHigh limits as they were.
            in_min = -0.5
            in_max = 105
            TX_CONFIG.fp(0) = -0.5
            TX_CONFIG.fp(1) = -0.5
            TX_CONFIG.fp(2) = 0
            TX_CONFIG.fp(3) = 0
            TX_CONFIG.fp(4) = 100
            TX_CONFIG.fp(5) = 100
            TX_CONFIG.fp(6) = 100.5
            TX_CONFIG.fp(7) = 100.5
            Dim my_loop As Integer
            For my_loop = 8 To 43
                TX_CONFIG.fp(my_loop) = 0
            Next
            TX_CONFIG.config_output_floats(0) = 0
            TX_CONFIG.config_output_floats(1) = 100
            Set_Update()
            write_TX_config_to_editor()
            Warning.Visible = True
        End If
    End Sub
    Private Sub RadioButtonmV_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonmV.CheckedChanged
        If loading Then Exit Sub
        If RadioButtonmV.Checked Then
            TX_CONFIG.title = "mV Input"
            LBLtITLE.Text = "mV Input"
            min_process = -1000000
            max_process = 1000000
            UpDownOutLow.Minimum = min_process
            UpDownOutLow.Maximum = max_process
            UpDownOutHigh.Minimum = min_process
            UpDownOutHigh.Maximum = max_process
            ' The input limits of -105 and 205 run 5 beyond the -100 to 200 display range set
            ' below.
            TX_CONFIG.config_input_float(0) = -105
            TX_CONFIG.config_input_float(1) = 205
            TX_CONFIG.config_input_byte(3) = 3
            TX_CONFIG.config_input_byte(2) = 4
            Segments.Value = 4
            txtSignalRangeLow.Text = -100
            txtSignalRangeHigh.Text = 200
            in_min = -105
            in_max = 205
            ' Four equal pairs: -105, 0, 100 and 205. The first and last pairs match in_min and
            ' in_max.
            TX_CONFIG.fp(0) = -105
            TX_CONFIG.fp(1) = -105
            TX_CONFIG.fp(2) = 0
            TX_CONFIG.fp(3) = 0
            TX_CONFIG.fp(4) = 100
            TX_CONFIG.fp(5) = 100
            TX_CONFIG.fp(6) = 205
            TX_CONFIG.fp(7) = 205
            Dim my_loop As Integer
            For my_loop = 8 To 43
                TX_CONFIG.fp(my_loop) = 0
            Next
            TX_CONFIG.config_output_floats(0) = 0
            TX_CONFIG.config_output_floats(1) = 100
            TX_CONFIG.units = "PV"
            Set_Update()
            write_TX_config_to_editor()
            Warning.Visible = True
        End If
    End Sub
    Private Sub DataGridChannel1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridChannel1.LostFocus
        ' Leaving the grid copies the whole editor into TX_CONFIG, so grid edits survive even
        ' without an explicit save.
        write_editor_into_TX_config()
    End Sub

    Private Sub UpDownOutLow_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpDownOutLow.GotFocus
        ' The editor is copied into TX_CONFIG as the control gains focus, so earlier edits are
        ' stored before this value changes.
        write_editor_into_TX_config()
    End Sub
    Private Sub UpDownOutLow_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpDownOutLow.ValueChanged
        ' Every change to the low output limit, whether typed or captured by cmdCal4mA, marks the
        ' configuration as unsent.
        Set_Update()
        Warning.Visible = True
    End Sub
    Private Sub UpDownOutHigh_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpDownOutHigh.GotFocus
        write_editor_into_TX_config()
    End Sub
    Private Sub UpDownOutHigh_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpDownOutHigh.ValueChanged
        Set_Update()
        Warning.Visible = True
    End Sub
    Private Sub cmdCal20mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCal20mA.Click
        Dim iForWorkingTX_Ft_ERROR_HANDLE As FT_ERRORS
        ' Timer1 is stopped for the whole capture and restarted on both the normal exit and the
        ' error exit.
        Timer1.Enabled = False
        Warning.Visible = True
        Me.Cursor = Cursors.WaitCursor
        ' Any runtime error jumps to abort, which restores only the timer and the cursor and shows
        ' no message.
        On Error GoTo abort
        ' PROCESS_DATA(2) is read right after this call and is taken as the value this call
        ' produces.
        ToolStripButton1_Click(1, Nothing)
        If iForWorkingTX_Ft_ERROR_HANDLE = 0 Then
            ' The bounds are strict, so a reading exactly equal to the minimum or the maximum is
            ' refused. With the ±1000000 limits, 12.5 is accepted but 1000000 is not.
            If MY_PROCESS_DATA.PROCESS_DATA(2) < UpDownOutHigh.Maximum And MY_PROCESS_DATA.PROCESS_DATA(2) > UpDownOutHigh.Minimum Then
                ' Assigning the value raises UpDownOutHigh_ValueChanged when the value differs,
                ' which calls Set_Update and hides this button until clr_update runs.
                UpDownOutHigh.Value = MY_PROCESS_DATA.PROCESS_DATA(2)
            Else
                MessageBox.Show("value outside process range!")
            End If
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
abort:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub cmdCal4mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCal4mA.Click
        Dim iForWorkingTX_Ft_ERROR_HANDLE As FT_ERRORS
        ' This mirrors cmdCal20mA_Click but writes the captured reading into the low limit.
        Timer1.Enabled = False
        Warning.Visible = True
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo abort
        ToolStripButton1_Click(1, Nothing)
        If iForWorkingTX_Ft_ERROR_HANDLE = 0 Then
            ' The same strict bounds apply: a reading equal to either limit of UpDownOutLow is
            ' rejected.
            If MY_PROCESS_DATA.PROCESS_DATA(2) < UpDownOutLow.Maximum And MY_PROCESS_DATA.PROCESS_DATA(2) > UpDownOutLow.Minimum Then
                UpDownOutLow.Value = MY_PROCESS_DATA.PROCESS_DATA(2)
            Else
                MessageBox.Show("value outside process range!")
            End If
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
abort:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub clear_process_data()
        ' Blanks the four live-reading labels for input signal, process value, output signal and
        ' percent output.
        lblIn1Signal.Text = ""
        lblCh1Proces.Text = ""
        lblOut1Signal.Text = ""
        lblCh1PerOut.Text = ""
    End Sub


    Private Sub SensorOffset_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Set_Update()
    End Sub
    Private Sub filter_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles filter.ValueChanged
        Set_Update()
        Warning.Visible = True
    End Sub

    Private Sub Segments_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Segments.ValueChanged
        ' The segment count is stored in config_input_byte(2), and the grid is redrawn at once so
        ' its size follows the new count.
        TX_CONFIG.config_input_byte(2) = Segments.Value
        Draw_X_Y_Grid1()
        Set_Update()
        Warning.Visible = True
    End Sub

    Private Sub ToolStripButtonHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim HelpFile As String
        Dim MyFolder As New specialfolder
        ' The path is built from the common application data folder, then SUPPLIER_NAME, then a
        ' fixed Help subfolder. Process.Start opens the PDF with whatever program the system
        ' associates with it.
        HelpFile = MyFolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & SUPPLIER_NAME & "\" & "USB Speed Link Data\USB_Link" & "\" & "Help" & "\" & "1600T_Help.pdf"
        System.Diagnostics.Process.Start(HelpFile)
    End Sub

    Private Sub Set_Update()
        ' Marks the editor as holding changes not yet sent to the device: the Warning icon shows,
        ' and both live calibration buttons and their label are hidden and disabled.
        Warning.Visible = True
        cmdCal4mA.Enabled = False
        cmdCal4mA.Visible = False
        cmdCal20mA.Enabled = False
        cmdCal20mA.Visible = False
        labelLiveCal.Visible = False
    End Sub

    Private Sub clr_update()
        ' Exact inverse of Set_Update; it restores live calibration and hides the Warning icon.
        Warning.Visible = False
        cmdCal4mA.Enabled = True
        cmdCal4mA.Visible = True
        cmdCal20mA.Enabled = True
        cmdCal20mA.Visible = True
        labelLiveCal.Visible = True
    End Sub
    Private Sub EditorGuideToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditorGuideToolStripMenuItem.Click
        Dim HelpFile As String
        Dim MyFolder As New specialfolder
        ' This is the same help file and path as ToolStripButtonHelp_Click.
        HelpFile = MyFolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & SUPPLIER_NAME & "\" & "USB Speed Link Data\USB_Link" & "\" & "Help" & "\" & "1600T_Help.pdf"
        System.Diagnostics.Process.Start(HelpFile)
    End Sub

    Private Sub UserGuideToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim HelpFile As String
        Dim MyFolder As New specialfolder
        ' Same folder as the editor guide, but it opens the user guide PDF.
        HelpFile = MyFolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & SUPPLIER_NAME & "\" & "USB Speed Link Data\USB_Link" & "\" & "Help" & "\" & "1600T User Guide.pdf"
        System.Diagnostics.Process.Start(HelpFile)
    End Sub

    Private Sub ButtonScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonScreen.Click
        Timer4.Enabled = True
        ' Starting a recording resets EventCount and switches the monitor label to red
        ' "RECORDING".
        EventCount = 0
        lblMonitor.Text = "RECORDING"
        lblMonitor.ForeColor = Color.Red
        ' ScanRate is in minutes and Interval is in milliseconds. For example, 2 gives 120000 ms
        ' and 0.5 gives 30000 ms. Interval must come out at 1 or more.
        Timerscan.Interval = Decimal.Multiply(ScanRate.Value, 60000)
        ' start_scan runs before Timerscan is enabled, so it runs once before the first timed
        ' tick.
        start_scan()
        ToolStripButtonScan.ForeColor = Color.Black
        Timerscan.Enabled = True
        PanelMonitor.Visible = True
        ButtonHalt.Visible = True
        ButtonScreen.Visible = False
        ' Focus goes to ButtonHalt, the only run control still visible, so the recording can be
        ' stopped from the keyboard.
        ButtonHalt.Focus()
    End Sub

    Private Sub ButtonHalt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonHalt.Click
        Timer4.Enabled = False
        ' Timer4 may stop mid-blink, so the scan button is set back to its plain icon.
        ToolStripButtonScan.Image = My.Resources.record8
        PanelMonitor.Visible = False
        ButtonHalt.Visible = False
        ' Both ButtonScreen and ButtonHalt end up hidden after a halt.
        ButtonScreen.Visible = False
        ButtonScreen.BackColor = System.Drawing.Color.LightGray
        Timerscan.Enabled = False
        lblMonitor.ForeColor = Color.Black
        lblMonitor.Visible = False
    End Sub
    Private Sub ScanRate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScanRate.ValueChanged
        ' Keeps the interval in step with ScanRate while a scan runs, using the same
        ' minutes-to-milliseconds factor as ButtonScreen_Click.
        Timerscan.Interval = Decimal.Multiply(ScanRate.Value, 60000)
    End Sub

    Private Sub ToolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Close()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Close()
    End Sub

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub
    Private Sub LBLtITLE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LBLtITLE.Click
        ' Clicking the title only shows the Warning icon; it does not hide the calibration buttons
        ' the way Set_Update does.
        Warning.Visible = True
    End Sub

    Private Sub DataGridChannel1_RowPostPaint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DataGridChannel1.RowPostPaint
        Using b As SolidBrush = New SolidBrush(DataGridChannel1.RowHeadersDefaultCellStyle.ForeColor)
            ' 1.ToString gives "1", and with Option Strict off the Integer + String sum is
            ' numeric, so row index 4 draws 5. Row numbers therefore start at 1. The number is
            ' drawn 20 px right of and 4 px below the row's top-left corner.
            e.Graphics.DrawString((e.RowIndex + 1.ToString(System.Globalization.CultureInfo.CurrentUICulture)), DataGridChannel1.DefaultCellStyle.Font, b, e.RowBounds.Location.X + 20, e.RowBounds.Location.Y + 4)
        End Using
    End Sub

    Private Sub ToolStripButton1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseEnter
        ToolStripButton1.Image = My.Resources.power26_red
    End Sub

    Private Sub ToolStripButton1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseLeave
        ToolStripButton1.Image = My.Resources.power26
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' Each 200 ms tick alternates two images by flipping writeicon, which makes the write
        ' button blink.
        If writeicon Then
            ToolStripButtonWrite.Image = My.Resources.download61_blue
        Else
            ToolStripButtonWrite.Image = My.Resources.download61_blue_no_arrow
        End If
        writeicon = Not (writeicon)
    End Sub

    Private Sub ToolStripButtonWrite_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseEnter
        ' The blink runs only while the pointer is over the button; MouseLeave stops it and
        ' restores the normal icon.
        Timer2.Enabled = True
        Timer2.Interval = 200
    End Sub
    Private Sub ToolStripButtonWrite_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseLeave
        Timer2.Enabled = False
        ToolStripButtonWrite.Image = My.Resources.download61
    End Sub

    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        ' readicon alternates the read button between its arrow and no-arrow images on each tick.
        If readicon Then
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
    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        ' Timer4 runs only between ButtonScreen_Click and ButtonHalt_Click, so the scan icon
        ' blinks red only while recording.
        If recordicon Then
            ToolStripButtonScan.Image = My.Resources.record8red
        Else
            ToolStripButtonScan.Image = My.Resources.record8withoutcircle
        End If
        recordicon = Not (recordicon)
    End Sub

    Private Sub ToolStripButtonScan_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.MouseEnter
        ' During recording, the next Timer4 tick overrides this hover image.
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
        ' Only black becomes blue, so the red "changed" state from a working save is left
        ' untouched on hover.
        If ToolStripButton1WorkingLoad.ForeColor = Color.Black Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Blue
        Else

        End If
    End Sub
    Private Sub ToolStripButton1WorkingLoad_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseLeave
        ' Only blue returns to black, for the same reason as in MouseEnter.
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
        ' The sync flag alternates two rotations of the red synchronisation image every 200 ms,
        ' which makes the Warning icon appear to spin.
        If sync Then
            Warning.Image = My.Resources.synchronization5_red
        Else
            Warning.Image = My.Resources.synchronization5_red_90
        End If
        sync = Not (sync)
    End Sub

    Private Sub Warning_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Warning.VisibleChanged
        ' This runs on any visibility change, including hiding, so Timer5 is enabled whether
        ' Warning is being shown or hidden.
        Timer5.Interval = 200
        Timer5.Enabled = True
    End Sub

    Private Sub ToolStripButtonFileSave_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseEnter
        ' Hovering swaps in the blue floppy image, and MouseLeave restores the plain one.
        ToolStripButtonFileSave.Image = My.Resources.floppy1_blue

    End Sub

    Private Sub ToolStripButtonFileSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseLeave
        ToolStripButtonFileSave.Image = My.Resources.floppy1

    End Sub
End Class
