' Aligns and calibrates a device reached through dserial, and drives the on-screen monitor. The
' alignment handlers send a one-point RH or temperature alignment command, then read the whole
' alignment record back into a local copy and refresh all eight alignment controls from it. Read
' and write go through the shared VALNOTRA160_ALIGNMENT record: config_to_editor fills the editor
' after a read, and editorToconfig must succeed before alignment_to_device sends anything. Device
' commands run with Timer1 or Timerscan switched off. Warning is shown by every edit handler and
' hidden only after a successful write.
Imports System.Data.OleDb
Imports System.Windows.Forms.VisualStyles
Imports System.Windows.Forms.VisualStyles.VisualStyleElement

Partial Public Class VALNOTRA161DP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This resets only the in-memory VALNOTRA160_ALIGNMENT and the editor, and sends nothing to the
    ''' device. Point 2 goes back to 50 so it matches the TempHighpoint value set below.
    ''' </summary>
    Private Sub ClrTempAlign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClrTempAlign.Click
        VALNOTRA160_ALIGNMENT.temperature_alignment_1_correction = 0
        VALNOTRA160_ALIGNMENT.temperature_alignment_1_point = 0
        VALNOTRA160_ALIGNMENT.temperature_alignment_2_correction = 0
        VALNOTRA160_ALIGNMENT.temperature_alignment_2_point = 50
        TempLowPoint.Value = 0
        TempHighpoint.Value = 50
        ' Assigning the Double 0.0 to Text converts it with default formatting, so these boxes
        ' show "0", not "0.0".
        TempAlignCalLow.Text = 0.0
        TempAlignCalHigh.Text = 0.0
    End Sub
    ''' <summary>
    ''' Rebuilds the input setup through InputSetup each time this selection event is raised.
    ''' </summary>
    Private Sub Ch2Select_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        InputSetup()
    End Sub

    ''' <summary>
    ''' Refreshes the highlight only; unlike DisplaySelect_SelectedIndexChanged_1 it leaves Warning
    ''' as it is.
    ''' </summary>
    Private Sub DisplaySelect_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        sort_display()
    End Sub
    ''' <summary>
    ''' Highlights the readings picked in DisplaySelect. Every label goes back to black first, so
    ''' only the current choice is red. Index 0 is RH, 1 and 2 are ambient C and F, 3 and 4 are dew
    ''' point C and F, and 5 is the Celsius trio. Tdiff_data_c, Tdiff_data_F and CH1_data are reset
    ''' here but never turned red.
    ''' </summary>
    Private Sub sort_display()
        RH_data.ForeColor = Color.Black
        Tamb_DataC.ForeColor = Color.Black
        Tamb_DataF.ForeColor = Color.Black
        Tdiff_data_c.ForeColor = Color.Black
        Tdiff_data_F.ForeColor = Color.Black
        DewPointC.ForeColor = Color.Black
        DewPointF.ForeColor = Color.Black
        CH1_data.ForeColor = Color.Black

        If DisplaySelect.SelectedIndex = 0 Then
            RH_data.ForeColor = Color.Red
        ElseIf DisplaySelect.SelectedIndex = 1 Then
            Tamb_DataC.ForeColor = Color.Red
        ElseIf DisplaySelect.SelectedIndex = 2 Then
            Tamb_DataF.ForeColor = Color.Red
        ElseIf DisplaySelect.SelectedIndex = 3 Then
            DewPointC.ForeColor = Color.Red
        ElseIf DisplaySelect.SelectedIndex = 4 Then
            DewPointF.ForeColor = Color.Red
        ElseIf DisplaySelect.SelectedIndex = 5 Then
            DewPointC.ForeColor = Color.Red
            Tamb_DataC.ForeColor = Color.Red
            RH_data.ForeColor = Color.Red
        Else
            DewPointF.ForeColor = Color.Red
            Tamb_DataF.ForeColor = Color.Red
            RH_data.ForeColor = Color.Red
        End If
    End Sub
    ''' <summary>
    ''' Reads the device's alignment record into the shared VALNOTRA160_ALIGNMENT and loads it into
    ''' the editor. Timer1 is stopped for the exchange and restarted on both the normal and the
    ''' error path.
    ''' </summary>
    Private Sub ReadAlignment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor

        Dim FT_ERR As FT_ERRORS

        ' Any runtime error shows a message and restores Timer1 and the cursor.
        On Error GoTo Cleanup

        Me.Cursor = Cursors.WaitCursor
        FT_ERR = Command_READ_VALNOTRA160_ALIGNMENT(dserial, VALNOTRA160_ALIGNMENT)
        ' On a failed read config_to_editor is not called, so the editor keeps the values it
        ' showed before.
        If FT_ERR <> FT_ERRORS.FT_OK Then
            MsgBox("Error reading alignment data")
        Else
            config_to_editor()
        End If
        Timer1.Enabled = True
        Cursor = Cursors.Default

        Exit Sub
Cleanup:
        MsgBox("Error reading alignment data")
        Timer1.Enabled = True
        Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Sends the edited alignment to the device in two steps. editorToconfig copies the editor into
    ''' the configuration first, and alignment_to_device then transmits it. A True result from
    ''' either helper means failure and jumps to Cleanup, which leaves Warning visible so the edits
    ''' still count as unsaved.
    ''' </summary>
    Private Sub WriteAlignment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor

        On Error GoTo Cleanup
        ' Runs before the editor is read, so process data is cleared even when the write later
        ' fails.
        clear_process_data()

        If editorToconfig() = True Then
            GoTo Cleanup
        Else
            If alignment_to_device() = True Then
                GoTo Cleanup
            End If

        End If
        Timer1.Enabled = True
        Cursor = Cursors.Default
        ' Hidden only on this success path; the edit handlers below make it visible again.
        Warning.Visible = False
        Exit Sub
Cleanup:
        MsgBox("error loading data")
        Cursor = Cursors.Default
        Timer1.Enabled = True
        Warning.Visible = True
        Cursor = Cursors.Default

        Exit Sub
    End Sub

    ''' <summary>
    ''' This is the handler wired to DisplaySelect. A new display choice counts as a setting still
    ''' to be written, so Warning is raised.
    ''' </summary>
    Private Sub DisplaySelect_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisplaySelect.SelectedIndexChanged
        sort_display()
        Warning.Visible = True
    End Sub
    ''' <summary>
    ''' Runs a one-point RH alignment at RHLowPoint after a Yes/No confirmation. The value is sent
    ''' as text formatted "###0.0", so 35.27 goes out as "35.3" and 0.5 as "0.5". The alignment
    ''' record is read back even if the align command reported an error. That record goes into a
    ''' local structure, not into VALNOTRA160_ALIGNMENT.
    ''' </summary>
    Private Sub SetRHUserLow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetRHUserLow.Click
        Dim ret As FT_ERRORS
        Dim dialog As String
        Dim rh As VALNOTRA160_ALIGNMENT_DATA

        dialog = "Are you sure you want to Align High RH offset  at " & Format(RHLowPoint.Value, "###0.0") & " % RH ?"
        On Error GoTo Cleanup
        ' Answering No leaves before the cursor, timers or device are touched.
        If MsgBox(dialog, MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        On Error GoTo Cleanup

        Cursor = Cursors.WaitCursor
        ' Timerscan is stopped here and this method does not restart it.
        Timerscan.Enabled = False

        Me.Refresh()
        ret = Command_ALIGN_RH_1(dserial, Format(RHLowPoint.Value, "###0.0"))
        If ret <> FT_ERRORS.FT_OK Then
            MsgBox("Alignment did not work")
        End If

        ret = Command_READ_VALNOTRA160_ALIGNMENT(dserial, rh)
        If ret <> FT_ERRORS.FT_OK Then
            MsgBox("Error reading alignment data")

        Else
            ' Assigning these numeric controls raises their ValueChanged handlers, which set
            ' Warning visible even though the values came from the device. The formatted strings
            ' are converted back to numbers on assignment.
            RHLowPoint.Value = Format(rh.rh_alignment_1_point, "###0.0")
            RHHighPoint.Value = Format(rh.rh_alignment_2_point, "###0.0")
            TempLowPoint.Value = Format(rh.temperature_alignment_1_point, "###0.0")
            TempHighpoint.Value = Format(rh.temperature_alignment_2_point, "###0.0")
            RHalignCalLow.Text = Format(rh.rh_alignment_1_correction, "###0.0")
            RHalignCalhigh.Text = Format(rh.rh_alignment_2_correction, "###0.0")
            TempAlignCalLow.Text = Format(rh.temperature_alignment_1_correction, "###0.0")
            TempAlignCalHigh.Text = Format(rh.temperature_alignment_2_correction, "###0.0")

        End If

        ToolStripButton1_Click(1, Nothing)

        Cursor = Cursors.Default
        Exit Sub
' Resume Next continues with the statement after the one that failed, so later device calls and
' control updates still run and may show further messages.
Cleanup:
        MsgBox("Alignment did not work")
        Cursor = Cursors.Default
        Resume Next
    End Sub
    ''' <summary>
    ''' Same sequence as SetRHUserLow_Click, but for the second RH point: it sends
    ''' Command_ALIGN_RH_2 with RHHighPoint and refreshes every alignment control from the record
    ''' read back.
    ''' </summary>
    Private Sub SetRHUserhigh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetRHUserhigh.Click
        Dim ret As FT_ERRORS
        Dim dialogmsg As String
        Dim rh As VALNOTRA160_ALIGNMENT_DATA

        dialogmsg = "Are you sure you want to Align High RH span at " & Format(RHHighPoint.Value, "###0.0") & " % RH ?"
        On Error GoTo Cleanup
        If MsgBox(dialogmsg, MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        On Error GoTo Cleanup

        Cursor = Cursors.WaitCursor
        Timerscan.Enabled = False

        Me.Refresh()
        ret = Command_ALIGN_RH_2(dserial, Format(RHHighPoint.Value, "###0.0"))
        If ret <> FT_ERRORS.FT_OK Then
            MsgBox("Alignment did not work")
        End If

        ret = Command_READ_VALNOTRA160_ALIGNMENT(dserial, rh)
        If ret <> FT_ERRORS.FT_OK Then
            MsgBox("Error reading alignment data")

        Else
            RHLowPoint.Value = Format(rh.rh_alignment_1_point, "###0.0")
            RHHighPoint.Value = Format(rh.rh_alignment_2_point, "###0.0")
            TempLowPoint.Value = Format(rh.temperature_alignment_1_point, "###0.0")
            TempHighpoint.Value = Format(rh.temperature_alignment_2_point, "###0.0")
            RHalignCalLow.Text = Format(rh.rh_alignment_1_correction, "###0.0")
            RHalignCalhigh.Text = Format(rh.rh_alignment_2_correction, "###0.0")
            TempAlignCalLow.Text = Format(rh.temperature_alignment_1_correction, "###0.0")
            TempAlignCalHigh.Text = Format(rh.temperature_alignment_2_correction, "###0.0")


        End If

        ToolStripButton1_Click(1, Nothing)

        Cursor = Cursors.Default
        Exit Sub
Cleanup:
        MsgBox("Alignment did not work")
        Cursor = Cursors.Default

        Resume Next
    End Sub
    ''' <summary>
    ''' Same sequence for the first temperature point, using Command_ALIGN_T_1 with TempLowPoint.
    ''' The read-back record also overwrites the RH controls.
    ''' </summary>
    Private Sub SetTempUserLow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetTempUserLow.Click
        Dim ret As FT_ERRORS
        Dim dialogmsg As String
        Dim temp As VALNOTRA160_ALIGNMENT_DATA

        dialogmsg = "Are you sure you want to Align temperature offset  at " & Format(TempLowPoint.Value, "###0.0") & " °C ?"
        On Error GoTo Cleanup
        If MsgBox(dialogmsg, MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        On Error GoTo Cleanup

        Cursor = Cursors.WaitCursor
        Timerscan.Enabled = False

        Me.Refresh()
        ret = Command_ALIGN_T_1(dserial, Format(TempLowPoint.Value, "###0.0"))
        If ret <> FT_ERRORS.FT_OK Then
            MsgBox("Alignment did not work")
        End If

        ret = Command_READ_VALNOTRA160_ALIGNMENT(dserial, temp)
        If ret <> FT_ERRORS.FT_OK Then
            MsgBox("Error reading alignment data")

        Else
            RHLowPoint.Value = Format(temp.rh_alignment_1_point, "###0.0")
            RHHighPoint.Value = Format(temp.rh_alignment_2_point, "###0.0")
            TempLowPoint.Value = Format(temp.temperature_alignment_1_point, "###0.0")
            TempHighpoint.Value = Format(temp.temperature_alignment_2_point, "###0.0")
            RHalignCalLow.Text = Format(temp.rh_alignment_1_correction, "###0.0")
            RHalignCalhigh.Text = Format(temp.rh_alignment_2_correction, "###0.0")
            TempAlignCalLow.Text = Format(temp.temperature_alignment_1_correction, "###0.0")
            TempAlignCalHigh.Text = Format(temp.temperature_alignment_2_correction, "###0.0")

        End If

        ToolStripButton1_Click(1, Nothing)

        Cursor = Cursors.Default
        Exit Sub
Cleanup:
        MsgBox("Alignment did not work")
        Cursor = Cursors.Default
        Resume Next
    End Sub
    ''' <summary>
    ''' Same sequence for the second temperature point, using Command_ALIGN_T_2 with TempHighpoint.
    ''' </summary>
    Private Sub SetTempUserHigh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetTempUserHigh.Click
        Dim ret As FT_ERRORS
        Dim dialogmsg As String
        Dim temp As VALNOTRA160_ALIGNMENT_DATA

        dialogmsg = "Are you sure you want to Align Temperature spant  at " & Format(TempHighpoint.Value, "###0.0") & " °C ?"
        On Error GoTo Cleanup
        If MsgBox(dialogmsg, MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        On Error GoTo Cleanup

        Cursor = Cursors.WaitCursor
        Timerscan.Enabled = False

        Me.Refresh()
        ret = Command_ALIGN_T_2(dserial, Format(TempHighpoint.Value, "###0.0"))
        If ret <> FT_ERRORS.FT_OK Then
            MsgBox("Alignment did not work")
        End If

        ret = Command_READ_VALNOTRA160_ALIGNMENT(dserial, temp)
        If ret <> FT_ERRORS.FT_OK Then
            MsgBox("Error reading alignment data")

        Else
            RHLowPoint.Value = Format(temp.rh_alignment_1_point, "###0.0")
            RHHighPoint.Value = Format(temp.rh_alignment_2_point, "###0.0")
            TempLowPoint.Value = Format(temp.temperature_alignment_1_point, "###0.0")
            TempHighpoint.Value = Format(temp.temperature_alignment_2_point, "###0.0")
            RHalignCalLow.Text = Format(temp.rh_alignment_1_correction, "###0.0")
            RHalignCalhigh.Text = Format(temp.rh_alignment_2_correction, "###0.0")
            TempAlignCalLow.Text = Format(temp.temperature_alignment_1_correction, "###0.0")
            TempAlignCalHigh.Text = Format(temp.temperature_alignment_2_correction, "###0.0")


        End If

        ToolStripButton1_Click(1, Nothing)

        Cursor = Cursors.Default
        Exit Sub
Cleanup:
        MsgBox("Alignment did not work")
        Cursor = Cursors.Default

        Resume Next
    End Sub
    ''' <summary>
    ''' Opens the data sheet from the common application data folder with the system's associated
    ''' viewer. The path has the form &lt;common app data&gt;\&lt;Supplier_Name&gt;\USB Speed Link
    ''' Data\USB_Link\Help\16X Data Sheet.pdf.
    ''' </summary>
    Private Sub EditorGuideToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim file As String
        Dim spec As New specialfolder
        file = spec.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Help\" & "16X Data Sheet.pdf"
        System.Diagnostics.Process.Start(file)
    End Sub
    ''' <summary>
    ''' Opens the user guide from the same Help folder as the data sheet.
    ''' </summary>
    Private Sub UserGuideATEXTransmitterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim file As String
        Dim spec As New specialfolder
        file = spec.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Help\" & "16X User Guide.pdf"
        System.Diagnostics.Process.Start(file)
    End Sub
    ''' <summary>
    ''' Starts recording. ScanRate is in minutes and Timerscan takes milliseconds, so a ScanRate of
    ''' 5 gives 5 × 60000 = 300000 ms. The interval is set before start_scan is called. ButtonScreen
    ''' is then swapped for ButtonHalt so only one of the two can be clicked.
    ''' </summary>
    Private Sub ButtonScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonScreen.Click
        Timer4.Enabled = True
        EventCount = 0
        lblMonitor.Text = "RECORDING"
        lblMonitor.ForeColor = Color.Red
        Timerscan.Interval = ScanRate.Value * 60000
        start_scan()
        ToolStripButtonScan.ForeColor = Color.Black
        PanelMonitor.Visible = True
        ButtonHalt.Visible = True
        ButtonScreen.Visible = False
        ButtonHalt.Focus()


    End Sub
    ''' <summary>
    ''' Stops recording by turning off Timer4 and Timerscan and hiding the monitor panel.
    ''' ButtonScreen stays hidden after this, as does ButtonHalt.
    ''' </summary>
    Private Sub ButtonHalt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonHalt.Click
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
        ' Same minutes-to-milliseconds conversion as ButtonScreen_Click, applied while the timer
        ' may be running. A value of 0 would give an interval of 0, which a Windows Forms Timer
        ' rejects with an exception.
        Timerscan.Interval = ScanRate.Value * 60000
    End Sub
    Private Sub ToolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Closes the form.
        Me.Close()
    End Sub
    Private Sub VALNOTRA161DP_Tag_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VALNOTRA161DP_Tag.TextChanged
        ' Each of these edit handlers marks the settings as changed; only a successful
        ' WriteAlignment_Click clears the flag.
        Warning.Visible = True
    End Sub
    Private Sub RHAlignmentSelect_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RHAlignmentSelect.SelectedIndexChanged
        Warning.Visible = True
    End Sub
    Private Sub TEMPAlignmentselect_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TEMPAlignmentselect.SelectedIndexChanged
        Warning.Visible = True
    End Sub
    Private Sub PanelTagDate_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelTagDate.Paint
    End Sub
    Private Sub RHLowPoint_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RHLowPoint.ValueChanged
        Warning.Visible = True
    End Sub
    Private Sub RHHighPoint_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RHHighPoint.ValueChanged
        Warning.Visible = True
    End Sub
    Private Sub TempLowPoint_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TempLowPoint.ValueChanged
        Warning.Visible = True
    End Sub
    Private Sub TempHighpoint_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TempHighpoint.ValueChanged
        Warning.Visible = True
    End Sub
    ''' <summary>
    ''' Tells the device to output its 4 mA count so the user can measure channel 1. A communication
    ''' error is reported but does not stop the method, so the prompt below still appears.
    ''' </summary>
    Private Sub PresetCH1_4mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetCH1_4mA.Click
        Dim FT_ERR As FT_ERRORS
        On Error GoTo Cleanup
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        FT_ERR = Command_PRESET_4mA_COUNT(dserial)

        If FT_ERR <> FT_ERRORS.FT_OK Then
            MsgBox("ch1 Cal 4mA  did not work due to communication error")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        ' "???" makes the user type the measured current. If it is left as it is, the CDbl in
        ' CalCH1_4mA_Click fails and that handler ends through its Cleanup path.
        txtCalSampleCH1.Text = "???"
        CalCH1_4mA.Visible = True

        Exit Sub
Cleanup:
        MsgBox("ch1 Cal 4mA  did not work ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Same as PresetCH1_4mA_Click for the 20 mA point; it reveals CalCH1_20mA instead.
    ''' </summary>
    Private Sub PresetCH1_20mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetCH1_20mA.Click
        Dim FT_ERR As FT_ERRORS
        On Error GoTo Cleanup

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        FT_ERR = Command_PRESET_20mA_COUNT(dserial)

        If FT_ERR <> FT_ERRORS.FT_OK Then
            MsgBox("ch1 Cal 20mA  did not work due to communication error")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        txtCalSampleCH1.Text = "???"
        CalCH1_20mA.Visible = True

        Exit Sub
Cleanup:
        MsgBox("ch1 Cal 20mA  did not work ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub


    ''' <summary>
    ''' Shows the device's calibration constants. It saves Timerscan's state first and restores it
    ''' at the end, so a running scan resumes. There is no On Error handler here, so a runtime error
    ''' leaves this method without restoring the timers or the cursor.
    ''' </summary>
    Private Sub cmdReadCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReadCal.Click
        Dim FT_ERR As FT_ERRORS
        Dim cal As VALNOTRA160_UNIVERSAL_CALIBRATION
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        Dim scanWasOn As Boolean = Timerscan.Enabled
        Timerscan.Enabled = False

        FT_ERR = Command_READ_VALNOTRA160_UNIVERSAL_CAL(dserial, cal)
        If FT_ERR <> FT_ERRORS.FT_OK Then
            MsgBox("Error reading cal")
        Else
            txtCal100R.Text = cal.cal_100R
            txtCal150R.Text = cal.cal_300R

            TxtCalData_4mA_CH1.Text = cal.cal_ch1_lo_out
            TxtCalData_20mA_CH1.Text = cal.cal_ch1_hi_out
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Timerscan.Enabled = scanWasOn
        Exit Sub
        MsgBox("Error reading cal")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub
    ''' <summary>
    ''' Stores the user's measured 4 mA reading as the channel 1 low-output constant. It reads the
    ''' full calibration record, changes only cal_ch1_lo_out and writes the whole record back, so
    ''' the other constants keep their device values. Every exit path restores Timer1 and the
    ''' cursor, clears the sample box and hides this button.
    ''' </summary>
    Private Sub CalCH1_4mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalCH1_4mA.Click
        Dim cal As VALNOTRA160_UNIVERSAL_CALIBRATION
        Dim FT_ERR As FT_ERRORS

        On Error GoTo Cleanup
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor


        ' Accepts readings from 3.8 to 4.2 inclusive: 4.05 passes and 4.3 is rejected. Text that
        ' is not a number makes CDbl throw, and the method jumps to Cleanup.
        If CDbl(txtCalSampleCH1.Text) < 3.8 Or CDbl(txtCalSampleCH1.Text) > 4.2 Then
            MsgBox("Cal out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            txtCalSampleCH1.Text = ""
            CalCH1_4mA.Visible = False
            Exit Sub
        End If

        Me.Refresh()
        ' The record must be read first because the write below sends every field, not just the
        ' one being changed.
        FT_ERR = Command_READ_VALNOTRA160_UNIVERSAL_CAL(dserial, cal)
        If FT_ERR <> FT_ERRORS.FT_OK Then
            MsgBox("Cal did not work ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            txtCalSampleCH1.Text = ""
            CalCH1_4mA.Visible = False
            Exit Sub
        End If

        cal.cal_ch1_lo_out = CSng(txtCalSampleCH1.Text)
        FT_ERR = Command_WRITE_VALNOTRA160_CALIBRATION(dserial, cal)
        ' A failed write shows its message but falls through to the retransmission enable step,
        ' without an Exit Sub.
        If FT_ERR <> FT_ERRORS.FT_OK Then
            MsgBox("Cal did not work ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            txtCalSampleCH1.Text = ""
            CalCH1_4mA.Visible = False
        End If

        ' Sent after the write on every path that reaches here, to turn retransmission back on
        ' after the preset.
        FT_ERR = Command_ENABLE_RETRAN(dserial)
        If FT_ERR <> FT_ERRORS.FT_OK Then
            MsgBox("Enable re-tran  did not work due to communication error")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            txtCalSampleCH1.Text = ""
            CalCH1_4mA.Visible = False
            Exit Sub
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        txtCalSampleCH1.Text = ""
        CalCH1_4mA.Visible = False
        Exit Sub
Cleanup:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        txtCalSampleCH1.Text = ""
        CalCH1_4mA.Visible = False
        Exit Sub
    End Sub

End Class
