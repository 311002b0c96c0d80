' Drives the alignment and calibration controls of the VALNOTRA161 form over the device link held
' in dserial, along with the recording, help and panel buttons. Most device actions follow one
' pattern: pause a timer, show the wait cursor, send one Command_ call, check its FT_ERRORS status
' against FT_OK, then restore the cursor and timer. Alignment handlers send one setpoint, then
' read the whole alignment record back and repaint all eight alignment fields from it. The 4 mA
' and 20 mA calibration takes two steps: a preset button asks the device for its preset count and
' reveals a confirm button, which reads the calibration record, changes one field, writes it back
' and enables retransmission. Editing most inputs makes the Warning label visible.
Imports System

Partial Public Class VALNOTRA161
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sends the first RH alignment point after a Yes/No confirmation, then reads the full
    ''' alignment record back so the fields show what the device stored rather than what was typed.
    ''' </summary>
    Private Sub SetRHUserLow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetRHUserLow.Click
        Dim stmessage As String


        Dim readBack As Globals.VALNOTRA160_ALIGNMENT_DATA

        ' Format with ###0.0 rounds to one decimal, so 45.26 is shown and sent as 45.3; the prompt
        ' and the command use the same one-decimal value.
        stmessage = "Are you sure you want to Align High RH offset  at " & Format(RHLowPoint.Value, "###0.0") & " % RH ?"
        ' With On Error GoTo problem, a runtime error jumps to the problem label, which shows a
        ' message and then uses Resume Next to continue at the statement after the one that
        ' failed, so the rest of this handler still runs.
        On Error GoTo problem
        If MsgBox(stmessage, MsgBoxStyle.YesNo) = vbNo Then
            Exit Sub
        End If

        On Error GoTo problem
        Me.Cursor = Cursors.WaitCursor

        ' Stops the scan timer before the device exchange; nothing in this handler turns it back
        ' on.
        Timerscan.Enabled = False
        ' Repaints now so the wait cursor shows and the closed dialog clears before the device
        ' call.
        Me.Refresh()
        Dim lstatus As FT_ERRORS
        lstatus = Command_ALIGN_RH_1(dserial, Format(RHLowPoint.Value, "###0.0"))
        ' A bad align status only shows a message; the read-back below still runs, so the fields
        ' show the device's current values on either outcome.
        If (lstatus <> FT_ERRORS.FT_OK) Then
            MsgBox("Alignment did not work")
        End If
        'read back data to verify
        lstatus = Command_READ_VALNOTRA160_ALIGNMENT(dserial, readBack)
        If (lstatus <> FT_ERRORS.FT_OK) Then
            MsgBox("Error reading alignment data")
        Else
            ' Assigning these Value properties can raise the ValueChanged handlers further down,
            ' and each of those makes Warning visible.
            RHLowPoint.Value = Format(readBack.rh_alignment_1_point, "###0.0")
            RHHighPoint.Value = Format(readBack.rh_alignment_2_point, "###0.0")
            TempLowPoint.Value = Format(readBack.temperature_alignment_1_point, "###0.0")
            TempHighpoint.Value = Format(readBack.temperature_alignment_2_point, "###0.0")
            ' The correction fields are plain text formatted the same way, so a correction of
            ' -1.26 shows as -1.3.
            RHalignCalLow.Text = Format(readBack.rh_alignment_1_correction, "###0.0")
            RHalignCalhigh.Text = Format(readBack.rh_alignment_2_correction, "###0.0")
            TempAlignCalLow.Text = Format(readBack.temperature_alignment_1_correction, "###0.0")
            TempAlignCalHigh.Text = Format(readBack.temperature_alignment_2_correction, "###0.0")
        End If
        ' Runs after the read-back on both the success and the failure path, before the cursor is
        ' reset.
        ToolStripButton1_Click(1, Nothing)


        Me.Cursor = Cursors.Default
        Exit Sub

' Error path: resets the cursor, and Resume Next returns to the statement after the one that
' raised, so later steps still run.
problem:
        MsgBox("Alignment did not work")
        Me.Cursor = Cursors.Default
        Resume Next

    End Sub

    ''' <summary>
    ''' Same sequence as the first RH point, but sends RHHighPoint through Command_ALIGN_RH_2; both
    ''' handlers repaint every alignment field from a single read.
    ''' </summary>
    Private Sub SetRHUserhigh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetRHUserhigh.Click
        Dim stmessage As String


        Dim readBack As Globals.VALNOTRA160_ALIGNMENT_DATA

        stmessage = "Are you sure you want to Align High RH span at " & Format(RHHighPoint.Value, "###0.0") & " % RH ?"
        On Error GoTo problem
        If MsgBox(stmessage, MsgBoxStyle.YesNo) = vbNo Then
            Exit Sub
        End If

        On Error GoTo problem
        Me.Cursor = Cursors.WaitCursor

        Timerscan.Enabled = False
        Me.Refresh()
        Dim lstatus As FT_ERRORS
        lstatus = Command_ALIGN_RH_2(dserial, Format(RHHighPoint.Value, "###0.0"))
        If (lstatus <> FT_ERRORS.FT_OK) Then
            MsgBox("Alignment did not work")
        End If
        'read back data to verify
        lstatus = Command_READ_VALNOTRA160_ALIGNMENT(dserial, readBack)
        If (lstatus <> FT_ERRORS.FT_OK) Then
            MsgBox("Error reading alignment data")
        Else
            RHLowPoint.Value = Format(readBack.rh_alignment_1_point, "###0.0")
            RHHighPoint.Value = Format(readBack.rh_alignment_2_point, "###0.0")
            TempLowPoint.Value = Format(readBack.temperature_alignment_1_point, "###0.0")
            TempHighpoint.Value = Format(readBack.temperature_alignment_2_point, "###0.0")
            RHalignCalLow.Text = Format(readBack.rh_alignment_1_correction, "###0.0")
            RHalignCalhigh.Text = Format(readBack.rh_alignment_2_correction, "###0.0")
            TempAlignCalLow.Text = Format(readBack.temperature_alignment_1_correction, "###0.0")
            TempAlignCalHigh.Text = Format(readBack.temperature_alignment_2_correction, "###0.0")
        End If
        ToolStripButton1_Click(1, Nothing)


        Me.Cursor = Cursors.Default
        Exit Sub

problem:
        MsgBox("Alignment did not work")
        Me.Cursor = Cursors.Default
        Resume Next

    End Sub

    ''' <summary>
    ''' Temperature counterpart of the RH handlers: sends TempLowPoint through Command_ALIGN_T_1 and
    ''' repaints from the read-back.
    ''' </summary>
    Private Sub SetTempUserLow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetTempUserLow.Click
        Dim stmessage As String


        Dim readBack As Globals.VALNOTRA160_ALIGNMENT_DATA

        stmessage = "Are you sure you want to Align temperature offset  at " & Format(TempLowPoint.Value, "###0.0") & " °C ?"
        On Error GoTo problem
        If MsgBox(stmessage, MsgBoxStyle.YesNo) = vbNo Then
            Exit Sub
        End If

        On Error GoTo problem
        Me.Cursor = Cursors.WaitCursor

        Timerscan.Enabled = False
        Me.Refresh()
        Dim lstatus As FT_ERRORS
        lstatus = Command_ALIGN_T_1(dserial, Format(TempLowPoint.Value, "###0.0"))
        If (lstatus <> FT_ERRORS.FT_OK) Then
            MsgBox("Alignment did not work")
        End If
        'read back data to verify
        lstatus = Command_READ_VALNOTRA160_ALIGNMENT(dserial, readBack)
        If (lstatus <> FT_ERRORS.FT_OK) Then
            MsgBox("Error reading alignment data")
        Else
            RHLowPoint.Value = Format(readBack.rh_alignment_1_point, "###0.0")
            RHHighPoint.Value = Format(readBack.rh_alignment_2_point, "###0.0")
            TempLowPoint.Value = Format(readBack.temperature_alignment_1_point, "###0.0")
            TempHighpoint.Value = Format(readBack.temperature_alignment_2_point, "###0.0")
            RHalignCalLow.Text = Format(readBack.rh_alignment_1_correction, "###0.0")
            RHalignCalhigh.Text = Format(readBack.rh_alignment_2_correction, "###0.0")
            TempAlignCalLow.Text = Format(readBack.temperature_alignment_1_correction, "###0.0")
            TempAlignCalHigh.Text = Format(readBack.temperature_alignment_2_correction, "###0.0")
        End If
        ToolStripButton1_Click(1, Nothing)


        Me.Cursor = Cursors.Default
        Exit Sub

problem:
        MsgBox("Alignment did not work")
        Me.Cursor = Cursors.Default
        Resume Next

    End Sub

    ''' <summary>
    ''' Sends TempHighpoint through Command_ALIGN_T_2; the prompt and the command use the same
    ''' one-decimal string.
    ''' </summary>
    Private Sub SetTempUserHigh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetTempUserHigh.Click
        Dim stmessage As String


        Dim readBack As Globals.VALNOTRA160_ALIGNMENT_DATA

        stmessage = "Are you sure you want to Align Temperature spant  at " & Format(TempHighpoint.Value, "###0.0") & " °C ?"
        On Error GoTo problem
        If MsgBox(stmessage, MsgBoxStyle.YesNo) = vbNo Then
            Exit Sub
        End If

        On Error GoTo problem
        Me.Cursor = Cursors.WaitCursor

        Timerscan.Enabled = False
        Me.Refresh()
        Dim lstatus As FT_ERRORS
        lstatus = Command_ALIGN_T_2(dserial, Format(TempHighpoint.Value, "###0.0"))
        If (lstatus <> FT_ERRORS.FT_OK) Then
            MsgBox("Alignment did not work")
        End If
        'read back data to verify
        lstatus = Command_READ_VALNOTRA160_ALIGNMENT(dserial, readBack)
        If (lstatus <> FT_ERRORS.FT_OK) Then
            MsgBox("Error reading alignment data")
        Else
            RHLowPoint.Value = Format(readBack.rh_alignment_1_point, "###0.0")
            RHHighPoint.Value = Format(readBack.rh_alignment_2_point, "###0.0")
            TempLowPoint.Value = Format(readBack.temperature_alignment_1_point, "###0.0")
            TempHighpoint.Value = Format(readBack.temperature_alignment_2_point, "###0.0")
            RHalignCalLow.Text = Format(readBack.rh_alignment_1_correction, "###0.0")
            RHalignCalhigh.Text = Format(readBack.rh_alignment_2_correction, "###0.0")
            TempAlignCalLow.Text = Format(readBack.temperature_alignment_1_correction, "###0.0")
            TempAlignCalHigh.Text = Format(readBack.temperature_alignment_2_correction, "###0.0")
        End If
        ToolStripButton1_Click(1, Nothing)


        Me.Cursor = Cursors.Default
        Exit Sub

problem:
        MsgBox("Alignment did not work")
        Me.Cursor = Cursors.Default
        Resume Next

    End Sub
    ''' <summary>
    ''' Builds a help PDF path from the common application data folder, then a folder named by
    ''' Customise.Supplier_Name, then a fixed subpath. It passes the path to Process.Start, which
    ''' opens the file in the program associated with .pdf files.
    ''' </summary>
    Private Sub EditorGuideToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


        Dim theFile As String

        Dim dl As New specialfolder

        theFile = dl.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) _
                   & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Help\16X Data Sheet.pdf"


        ' A missing file, or no program associated with .pdf, makes Process.Start throw.
        Process.Start(theFile)


    End Sub

    ''' <summary>
    ''' Uses the same path scheme as the data sheet handler, but points to the user guide PDF.
    ''' </summary>
    Private Sub UserGuideATEXTransmitterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


        Dim theFile As String

        Dim dl As New specialfolder

        theFile = dl.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) _
                   & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Help\16X User Guide.pdf"


        Process.Start(theFile)

    End Sub

    ''' <summary>
    ''' Starts recording: enables Timer4, zeroes EventCount, shows RECORDING in red, sets the scan
    ''' period, calls start_scan, and swaps the start button for the halt button.
    ''' </summary>
    Private Sub ButtonScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonScreen.Click
        Timer4.Enabled = True
        EventCount = 0
        Me.lblMonitor.Text = "RECORDING"
        lblMonitor.ForeColor = Color.Red
        ' ScanRate is read as minutes and converted to milliseconds, so 0.5 gives 30000 and 2
        ' gives 120000. Convert.ToInt32 rounds fractional results and throws OverflowException
        ' above about 35791 minutes.
        Timerscan.Interval = Convert.ToInt32(ScanRate.Value * 60000)

        start_scan()
        ToolStripButtonScan.ForeColor = Color.Black
        PanelMonitor.Visible = True
        ButtonHalt.Visible = True
        ButtonScreen.Visible = False
        ' Focus moves to the halt button so the next Enter or Space press stops recording.
        ButtonHalt.Focus()


    End Sub

    ''' <summary>
    ''' Stops recording: disables Timer4 and Timerscan, restores the record icon, hides the monitor
    ''' panel and label, and hides both the start and halt buttons.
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

    ''' <summary>
    ''' Keeps the timer interval in step with ScanRate while the form is open, using the same
    ''' minutes-to-milliseconds conversion as the start button.
    ''' </summary>
    Private Sub ScanRate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScanRate.ValueChanged

        Timerscan.Interval = Convert.ToInt32(ScanRate.Value * 60000)

    End Sub

    ''' <summary>
    ''' Closes the form; the MouseEnter handler at the end of the class changes this button's image.
    ''' </summary>
    Private Sub ToolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()


    End Sub

    ''' <summary>
    ''' An edit to the tag text shows the Warning label. The alignment selectors and point fields
    ''' below do the same, including when the alignment read-back changes them in code.
    ''' </summary>
    Private Sub VALNOTRA161_Tag_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VALNOTRA161_Tag.TextChanged
        Warning.Visible = True

    End Sub

    Private Sub RHAlignmentSelect_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RHAlignmentSelect.SelectedIndexChanged
        Warning.Visible = True
    End Sub

    Private Sub TEMPAlignmentselect_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TEMPAlignmentselect.SelectedIndexChanged
        Warning.Visible = True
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
    ''' Shows the calibration panel; ExitCal hides it again, and neither handler contacts the
    ''' device.
    ''' </summary>
    Private Sub Calibration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calibration.Click

        PanelCal.Visible = True
    End Sub

    Private Sub ExitCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitCal.Click


        PanelCal.Visible = False

    End Sub
    ''' <summary>
    ''' First step of the 4 mA calibration: asks the device for its preset 4 mA count, puts ??? in
    ''' the sample box, and shows the CalCH1_4mA confirm button, where the user enters the measured
    ''' current.
    ''' </summary>
    Private Sub PresetCH1_4mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetCH1_4mA.Click
        On Error GoTo zzzz
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor



        Dim lstatus As FT_ERRORS

        ' On a bad status the message is shown, but the handler carries on and still reveals the
        ' confirm button.
        lstatus = Command_PRESET_4mA_COUNT(dserial)
        If (lstatus <> FT_ERRORS.FT_OK) Then
            MsgBox("ch1 Cal 4mA  did not work due to communication error")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
        End If


        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' ??? is not numeric, so if the user confirms without typing a reading, CDbl in the
        ' confirm handler throws and its exitcal path runs.
        txtCalSampleCH1.Text = "???"
        CalCH1_4mA.Visible = True

        Exit Sub

zzzz:

        MsgBox("ch1 Cal 4mA  did not work ")

        Timer1.Enabled = True

        Me.Cursor = Cursors.Default

        Resume Next
    End Sub

    ''' <summary>
    ''' 20 mA counterpart of the preset: sends Command_PRESET_20mA_COUNT, then reveals CalCH1_20mA
    ''' for the measured reading.
    ''' </summary>
    Private Sub PresetCH1_20mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetCH1_20mA.Click

        On Error GoTo zzzz
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor


        '   set high 


        Dim lstatus As FT_ERRORS

        lstatus = Command_PRESET_20mA_COUNT(dserial)
        If (lstatus <> FT_ERRORS.FT_OK) Then
            MsgBox("ch1 Cal 20mA  did not work due to communication error")

            Timer1.Enabled = True
            Me.Cursor = Cursors.Default

        End If


        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        txtCalSampleCH1.Text = "???"
        CalCH1_20mA.Visible = True

        Exit Sub

zzzz:

        MsgBox("ch1 Cal 20mA  did not work ")

        Timer1.Enabled = True

        Me.Cursor = Cursors.Default

        Resume Next
    End Sub

    ''' <summary>
    ''' Reads the universal calibration record and shows the resistance and channel 1 output values.
    ''' The scan timer's state is saved first and restored at the end, so this read does not change
    ''' whether scanning continues.
    ''' </summary>
    Private Sub cmdReadCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReadCal.Click


        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        Dim scanWasOn As Boolean = Timerscan.Enabled
        Timerscan.Enabled = False

        Dim cal As Globals.VALNOTRA160_UNIVERSAL_CALIBRATION
        Dim lstatus As FT_ERRORS

        lstatus = Command_READ_VALNOTRA160_UNIVERSAL_CAL(dserial, cal)
        If (lstatus <> FT_ERRORS.FT_OK) Then
            MsgBox("Error reading cal")
        Else
            txtCal100R.Text = cal.cal_100R
            ' txtCal150R receives cal_300R, which matches the Cal150R button sending the 300R
            ' self-calibration.
            txtCal150R.Text = cal.cal_300R

            TxtCalData_4mA_CH1.Text = cal.cal_ch1_lo_out
            TxtCalData_20mA_CH1.Text = cal.cal_ch1_hi_out

        End If



        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Timerscan.Enabled = scanWasOn
        Exit Sub


ooops:
        MsgBox("Error reading cal")

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next

    End Sub

    ''' <summary>
    ''' Second step of the 4 mA calibration. It accepts a reading from 3.8 to 4.2 inclusive, so 4.03
    ''' passes while 4.3 or 3.7 is rejected, and empty or non-numeric text makes CDbl throw and
    ''' lands in exitcal. For a valid reading it reads the calibration record, replaces only
    ''' cal_ch1_lo_out, writes the record back, then enables retransmission.
    ''' </summary>
    Private Sub CalCH1_4mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalCH1_4mA.Click

        Dim cal As Globals.VALNOTRA160_UNIVERSAL_CALIBRATION

        On Error GoTo exitcal

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        ' Or evaluates both sides, so CDbl parses the same text twice; a parse failure on the
        ' first call already jumps to exitcal.
        If CDbl(txtCalSampleCH1.Text) < 3.8 Or CDbl(txtCalSampleCH1.Text) > 4.2 Then
            MsgBox("Cal out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            txtCalSampleCH1.Text = ""
            CalCH1_4mA.Visible = False
            Exit Sub

        End If

        Me.Refresh()


        Dim lstatus As FT_ERRORS

        ' The write command takes the whole record, so starting from the device's copy carries the
        ' other calibration fields through unchanged.
        lstatus = Command_READ_VALNOTRA160_UNIVERSAL_CAL(dserial, cal)
        If (lstatus <> FT_ERRORS.FT_OK) Then
            MsgBox("Cal did not work ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            txtCalSampleCH1.Text = ""
            CalCH1_4mA.Visible = False
            Exit Sub
        End If


        ' CSng stores the reading as a Single, for example 4.03.
        cal.cal_ch1_lo_out = CSng(txtCalSampleCH1.Text)

        lstatus = Command_WRITE_VALNOTRA160_CALIBRATION(dserial, cal)
        If (lstatus <> FT_ERRORS.FT_OK) Then
            MsgBox("Cal did not work ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            txtCalSampleCH1.Text = ""
            CalCH1_4mA.Visible = False
        End If

        '  enable 




        lstatus = Command_ENABLE_RETRAN(dserial)
        If (lstatus <> FT_ERRORS.FT_OK) Then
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


' Unlike the preset handlers, this path ends with Exit Sub, so an error abandons the remaining
' steps, clears the sample box and hides the confirm button.
exitcal:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        txtCalSampleCH1.Text = ""
        CalCH1_4mA.Visible = False
        Exit Sub

    End Sub

    ''' <summary>
    ''' Same read-modify-write as the 4 mA confirm, but it accepts 19.1 to 21.0 and writes
    ''' cal_ch1_hi_out; for example, 20.05 passes and 18.9 is rejected.
    ''' </summary>
    Private Sub CalCH1_20mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalCH1_20mA.Click


        Dim cal As Globals.VALNOTRA160_UNIVERSAL_CALIBRATION
        On Error GoTo exitcal

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        If CDbl(txtCalSampleCH1.Text) < 19.1 Or CDbl(txtCalSampleCH1.Text) > 21.0 Then
            MsgBox("Cal out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            txtCalSampleCH1.Text = ""
            CalCH1_20mA.Visible = False
            Exit Sub

        End If

        Me.Refresh()


        Dim lstatus As FT_ERRORS

        lstatus = Command_READ_VALNOTRA160_UNIVERSAL_CAL(dserial, cal)
        If (lstatus <> FT_ERRORS.FT_OK) Then
            MsgBox("Cal did not work ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            txtCalSampleCH1.Text = ""
            CalCH1_20mA.Visible = False
            Exit Sub
        End If


        ' Only the high output field changes; every other field keeps the value just read from the
        ' device.
        cal.cal_ch1_hi_out = CSng(txtCalSampleCH1.Text)

        lstatus = Command_WRITE_VALNOTRA160_CALIBRATION(dserial, cal)
        If (lstatus <> FT_ERRORS.FT_OK) Then
            MsgBox("Cal did not work ")
            txtCalSampleCH1.Text = ""
            CalCH1_20mA.Visible = False
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
        End If

        '   enable 



        lstatus = Command_ENABLE_RETRAN(dserial)
        If (lstatus <> FT_ERRORS.FT_OK) Then
            MsgBox("Enable re-tran  did not work due to communication error")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            txtCalSampleCH1.Text = ""
            CalCH1_20mA.Visible = False
            Exit Sub
        End If


        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        CalCH1_20mA.Visible = False
        Exit Sub

exitcal:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        txtCalSampleCH1.Text = ""
        CalCH1_20mA.Visible = False
        Exit Sub
    End Sub

    ''' <summary>
    ''' Restores factory settings in four steps: load defaults into the editor, clear process data,
    ''' build the configuration from the editor, then send it to the device. editorToconfig and
    ''' config_to_device each return True on failure, and either failure jumps to dderror.
    ''' </summary>
    Private Sub ButtonFactoryReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFactoryReset.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        ' This call comes before On Error GoTo dderror, so an error raised inside it is not routed
        ' to dderror.
        Call DefaultToEditor()

        On Error GoTo dderror


        'First clear all process data
        clear_process_data()


        Dim error_detect As Boolean = False

        error_detect = editorToconfig()
        If error_detect = True Then
            GoTo dderror
        End If

        error_detect = config_to_device()

        If error_detect = True Then

            GoTo dderror
        End If

        ' load ok


        Timer1.Enabled = True

        Me.Cursor = Cursors.Default

        ' On success the warning text is cleared; on failure dderror shows the warning with the
        ' text UPDATE DEVICE.
        Warning.Text = ""
        Exit Sub

dderror:

        MsgBox("error loading data")
        Me.Cursor = Cursors.Default

        Timer1.Enabled = True

        Warning.Visible = True
        Me.Cursor = Cursors.Default

        Warning.Text = "UPDATE DEVICE"

        Exit Sub


    End Sub
    ''' <summary>
    ''' Runs the device's 100R self-calibration. Refresh repaints first so the wait cursor shows,
    ''' then d2xx.Sleep is called with 6000 before the command is sent.
    ''' </summary>
    Private Sub Cal100R_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cal100R.Click
        On Error GoTo zzzz
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor


        Dim lstatus As FT_ERRORS
        Me.Refresh()
        d2xx.Sleep(6000)

        lstatus = Command_SELF_CAL_100R(dserial)
        ' A bad status shows a message; the cursor and Timer1 are restored on both outcomes.
        If (lstatus <> FT_ERRORS.FT_OK) Then
            MsgBox("100R Cal did not work due to communication error")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
        Else

        End If


        Timer1.Enabled = True
        Me.Cursor = Cursors.Default


        Exit Sub

zzzz:

        MsgBox("100R  Cal did not work")

        Timer1.Enabled = True

        Me.Cursor = Cursors.Default

        Resume Next


    End Sub

    ''' <summary>
    ''' Same flow as Cal100R, including the 6000 wait, but it sends Command_SELF_CAL_300R and its
    ''' messages name 300R.
    ''' </summary>
    Private Sub Cal150R_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cal150R.Click

        On Error GoTo zzzz
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor


        Dim lstatus As FT_ERRORS
        Me.Refresh()
        d2xx.Sleep(6000)

        lstatus = Command_SELF_CAL_300R(dserial)
        If (lstatus <> FT_ERRORS.FT_OK) Then
            MsgBox("300R Cal did not work due to communication error")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
        Else

        End If


        Timer1.Enabled = True
        Me.Cursor = Cursors.Default


        Exit Sub

zzzz:

        MsgBox("300R  Cal did not work")

        Timer1.Enabled = True

        Me.Cursor = Cursors.Default

        Resume Next

    End Sub

    ''' <summary>
    ''' Shows a fixed help message and does not contact the device.
    ''' </summary>
    Private Sub Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Help.Click
        MessageBox.Show("For additional help please refer to suppliers web site for the latest issue data sheet and user manual. Web site address is printed on the product label.")
    End Sub

    ''' <summary>
    ''' Changes the exit button's image to the red power icon when the pointer moves over it.
    ''' </summary>
    Private Sub ToolStripButton1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseEnter
        ToolStripButton1.Image = My.Resources.power26_red

    End Sub
End Class
