' Calibration and monitoring handlers for the VALNOTRA162DP form, which talk to the device through
' Command_* functions that take the shared dserial handle and return an FT_ERRORS status. The
' temperature alignment buttons send one alignment point, then read the whole alignment record
' back and refresh all eight alignment controls from it. Retransmission calibration runs in two
' steps: a Preset button sends a preset command and reveals its Cal button, the user types the
' measured current, and the Cal button range-checks that value, reads the full calibration record,
' replaces one field, writes the record back and re-enables retransmission. Timer1, and Timerscan
' where used, are paused while the device is being addressed, and edits to channel-2 and alignment
' settings show the Warning label.
Imports System.IO.Ports ' add a reference to system.io.ports
Imports System.Net ' lan stuff
Imports System.Net.Sockets
Imports System.threading
Imports System.net.mail

Partial Public Class VALNOTRA162DP
    Inherits System.Windows.Forms.Form

#Region "Extra Alignment"
    ''' <summary>
    ''' Sends the temperature low alignment point to the device after the user confirms it, then
    ''' reloads every alignment point and correction from the device so the screen matches what the
    ''' device holds.
    ''' </summary>
    Private Sub SetTempUserLow_Click(sender As Object, e As EventArgs) Handles SetTempUserLow.Click

        Dim readBack As VALNOTRA160_ALIGNMENT_DATA

        Dim answer As Integer
        Dim prompt As String
        ' "###0.0" always gives at least one integer digit and exactly one decimal, so a point of
        ' 23.46 appears in the prompt as 23.5.
        prompt = "Are you sure you want to Align temperature offset  at " + Format$(TempLowPoint.Value, "###0.0") + " °C ?"

        On Error GoTo err_Handler

        ' The dialog offers only Yes and No, and only No abandons the alignment.
        answer = MsgBox(prompt, MsgBoxStyle.YesNo)

        If answer = MsgBoxResult.No Then
            Exit Sub
        End If

        On Error GoTo err_Handler

        Me.Cursor = Cursors.WaitCursor ' change cursor to hour glass
        ' Periodic scanning is stopped before the device is addressed and is not restarted by this
        ' method.
        Timerscan.Enabled = False ' stop scan
        Me.Refresh()

        ' The point goes to the device as text in the same one-decimal format shown in the prompt.
        Dim ftStatus As FT_ERRORS = Command_ALIGN_T_1(dserial, Format$(TempLowPoint.Value, "###0.0"))

        ' A failed alignment only shows a message; the readback below still runs so the controls
        ' show whatever the device currently holds.
        If ftStatus <> FT_ERRORS.FT_OK Then  ' if we had an error

            MsgBox("Alignment did not work")

        End If

        ' readBack is filled by reference with the full alignment record, covering both RH and
        ' temperature, low and high.
        ftStatus = Command_READ_VALNOTRA160_ALIGNMENT(dserial, readBack)

        If ftStatus <> FT_ERRORS.FT_OK Then  ' if we had an error

            MsgBox("Error reading alignment data")

        Else

            ' These assignments raise the ValueChanged handlers further down, so the Warning label
            ' becomes visible after every successful readback.
            RHLowPoint.Value = Format$(readBack.rh_alignment_1_point, "###0.0")
            RHHighPoint.Value = Format$(readBack.rh_alignment_2_point, "###0.0")
            TempLowPoint.Value = Format$(readBack.temperature_alignment_1_point, "###0.0")
            TempHighpoint.Value = Format$(readBack.temperature_alignment_2_point, "###0.0")

            RHalignCalLow.Text = Format$(readBack.rh_alignment_1_correction, "###0.0")
            RHalignCalhigh.Text = Format$(readBack.rh_alignment_2_correction, "###0.0")
            TempAlignCalLow.Text = Format$(readBack.temperature_alignment_1_correction, "###0.0")
            TempAlignCalHigh.Text = Format$(readBack.temperature_alignment_2_correction, "###0.0")

        End If

        ' Called directly with 1 as the sender and no event arguments.
        ToolStripButton1_Click(1, Nothing)
        Me.Cursor = Cursors.Default ' ' return cursor to the default 
        Exit Sub

' Resume Next continues at the statement after the one that raised the error, so the remaining
' steps still run after this message.
err_Handler:

        MsgBox("Alignment did not work")
        Me.Cursor = Cursors.Default ' ' return cursor to the default 
        Resume Next

    End Sub
    ''' <summary>
    ''' Same sequence as the low-point handler, but sends the temperature high (span) point through
    ''' Command_ALIGN_T_2 and takes the value from TempHighpoint.
    ''' </summary>
    Private Sub SetTempUserHigh_Click(sender As Object, e As EventArgs) Handles SetTempUserHigh.Click

        Dim readBack As VALNOTRA160_ALIGNMENT_DATA

        Dim answer As Integer
        Dim prompt As String
        prompt = "Are you sure you want to Align Temperature spant  at " + Format$(TempHighpoint.Value, "###0.0") + " °C ?"

        On Error GoTo err_Handler

        answer = MsgBox(prompt, MsgBoxStyle.YesNo)

        If answer = MsgBoxResult.No Then
            Exit Sub
        End If

        On Error GoTo err_Handler

        Me.Cursor = Cursors.WaitCursor ' change cursor to hour glass
        Timerscan.Enabled = False ' stop scan
        Me.Refresh()

        ' The high point is sent in the same one-decimal text format as in the prompt, for example
        ' 80.0.
        Dim ftStatus As FT_ERRORS = Command_ALIGN_T_2(dserial, Format$(TempHighpoint.Value, "###0.0"))

        If ftStatus <> FT_ERRORS.FT_OK Then  ' if we had an error

            MsgBox("Alignment did not work")

        End If

        ' The whole record is read back, so the low-point controls are also overwritten with the
        ' device's values.
        ftStatus = Command_READ_VALNOTRA160_ALIGNMENT(dserial, readBack)

        If ftStatus <> FT_ERRORS.FT_OK Then  ' if we had an error

            MsgBox("Error reading alignment data")

        Else

            RHLowPoint.Value = Format$(readBack.rh_alignment_1_point, "###0.0")
            RHHighPoint.Value = Format$(readBack.rh_alignment_2_point, "###0.0")
            TempLowPoint.Value = Format$(readBack.temperature_alignment_1_point, "###0.0")
            TempHighpoint.Value = Format$(readBack.temperature_alignment_2_point, "###0.0")

            RHalignCalLow.Text = Format$(readBack.rh_alignment_1_correction, "###0.0")
            RHalignCalhigh.Text = Format$(readBack.rh_alignment_2_correction, "###0.0")
            TempAlignCalLow.Text = Format$(readBack.temperature_alignment_1_correction, "###0.0")
            TempAlignCalHigh.Text = Format$(readBack.temperature_alignment_2_correction, "###0.0")

        End If


        ToolStripButton1_Click(1, Nothing)
        Me.Cursor = Cursors.Default ' ' return cursor to the default 
        Exit Sub

' As in the low-point handler, execution resumes at the statement after the failing one.
err_Handler:

        MsgBox("Alignment did not work")
        Me.Cursor = Cursors.Default ' ' return cursor to the default 
        Resume Next

    End Sub
#End Region

#Region "Scan stuff is all listed here"
    ''' <summary>
    ''' Starts recording: resets the event count, marks the monitor label in red, sets the scan
    ''' interval from ScanRate and starts the scan, then swaps the start button for the halt button.
    ''' </summary>
    Private Sub ButtonScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonScreen.Click
        Timer4.Enabled = True
        EventCount = 0

        lblMonitor.Text = "RECORDING"
        lblMonitor.ForeColor = Color.Red
        ' ScanRate is in minutes and Interval in milliseconds, so a rate of 5 gives 300000 ms;
        ' Timer.Interval rejects values below 1, so ScanRate must be at least 1.
        Timerscan.Interval = ScanRate.Value * 60000
        start_scan()

        ToolStripButtonScan.ForeColor = Color.Black
        PanelMonitor.Visible = True
        ButtonHalt.Visible = True
        ButtonScreen.Visible = False
        ButtonHalt.Focus()
    End Sub
    ''' <summary>
    ''' Stops recording by disabling Timer4 and Timerscan and hiding the monitor panel and label;
    ''' ButtonScreen is also left hidden here.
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
    ''' Keeps the running scan interval in step with the rate control, using the same
    ''' minutes-to-milliseconds conversion as ButtonScreen_Click.
    ''' </summary>
    Private Sub ScanRate_ValueChanged(sender As Object, e As EventArgs) Handles ScanRate.ValueChanged
        Timerscan.Interval = ScanRate.Value * 60000
    End Sub
    Private Sub ToolStripButton1_Click_1(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Opens the data sheet PDF from the help folder under the common application data location.
    ''' </summary>
    Private Sub EditorGuideToolStripMenuItem_Click(sender As Object, e As EventArgs)

        ' open editors guide 
        Dim target As String
        Dim myTarget = New specialfolder
        ' The path is the COMMON_APPDATA location returned by specialfolder, then the supplier
        ' name folder, then a fixed help subfolder and file name.
        target = myTarget.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Help\" + "16X Data Sheet.pdf"
        System.Diagnostics.Process.Start(target)
    End Sub
    ''' <summary>
    ''' Opens the user guide PDF from the same help folder that the data sheet handler uses.
    ''' </summary>
    Private Sub UserGuideATEXTransmitterToolStripMenuItem_Click(sender As Object, e As EventArgs)

        ' open user guide 
        Dim target As String
        Dim myTarget = New specialfolder
        target = myTarget.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Help\" + "16X User Guide.pdf"
        System.Diagnostics.Process.Start(target)
    End Sub
#End Region

#Region "Warning force"
    ''' <summary>
    ''' The Warning label is shown whenever the channel 2 panel repaints, not only when a value
    ''' changes.
    ''' </summary>
    Private Sub Panel_Channel2_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles Panel_Channel2.Paint
        Warning.Visible = True
    End Sub
    ''' <summary>
    ''' This handler and the ones after it show the Warning label whenever a channel 2 limit, the
    ''' tag, an alignment selection or an alignment point changes, whether the user or code made the
    ''' change.
    ''' </summary>
    Private Sub Ch2Low_ValueChanged(sender As System.Object, e As System.EventArgs) Handles Ch2Low.ValueChanged
        Warning.Visible = True
    End Sub
    Private Sub Ch2High_ValueChanged(sender As System.Object, e As System.EventArgs) Handles Ch2High.ValueChanged
        Warning.Visible = True
    End Sub
    Private Sub VALNOTRA162DP_Tag_TextChanged(sender As System.Object, e As System.EventArgs) Handles VALNOTRA162DP_Tag.TextChanged
        Warning.Visible = True
    End Sub
    Private Sub RHAlignmentSelect_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles RHAlignmentSelect.SelectedIndexChanged
        Warning.Visible = True
    End Sub
    Private Sub TEMPAlignmentselect_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles TEMPAlignmentselect.SelectedIndexChanged
        Warning.Visible = True
    End Sub
    Private Sub RHLowPoint_ValueChanged(sender As System.Object, e As System.EventArgs) Handles RHLowPoint.ValueChanged
        Warning.Visible = True
    End Sub
    Private Sub RHHighPoint_ValueChanged(sender As System.Object, e As System.EventArgs) Handles RHHighPoint.ValueChanged
        Warning.Visible = True
    End Sub
    Private Sub TempLowPoint_ValueChanged(sender As System.Object, e As System.EventArgs) Handles TempLowPoint.ValueChanged
        Warning.Visible = True
    End Sub
    Private Sub TempHighpoint_ValueChanged(sender As System.Object, e As System.EventArgs) Handles TempHighpoint.ValueChanged
        Warning.Visible = True
    End Sub
#End Region

#Region ""

    Private Sub RHalignCalLow_Click(sender As Object, e As EventArgs) Handles RHalignCalLow.Click

    End Sub

    Private Sub Label38_Click(sender As Object, e As EventArgs) Handles Label38.Click

    End Sub

#End Region


#Region "Retran calibration"
    ''' <summary>
    ''' Shows the retransmission calibration panel; ExitCal_Click hides it again.
    ''' </summary>
    Private Sub Calibration_Click(sender As Object, e As EventArgs) Handles Calibration.Click
        PanelCal.Visible = True
    End Sub
    Private Sub ExitCal_Click(sender As Object, e As EventArgs) Handles ExitCal.Click
        PanelCal.Visible = False
    End Sub
    ''' <summary>
    ''' First step of channel 1 4 mA calibration: sends the preset command and, on success, reveals
    ''' CalCH1_4mA so the measured value can be entered.
    ''' </summary>
    Private Sub PresetCH1_4mA_Click(sender As Object, e As EventArgs) Handles PresetCH1_4mA.Click
        On Error GoTo err_Handler
        ' Timer1 is held off while the device command runs and re-enabled on every exit path,
        ' including the error handler.
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor ' change cursor to hour glass
        Dim ftStatus As FT_ERRORS = Command_PRESET_4mA_COUNT(dserial)

        If ftStatus <> FT_ERRORS.FT_OK Then  ' if we had an error
            MsgBox("ch1 Cal 4mA  did not work due to communication error")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default ' back to normal
            Exit Sub
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default ' back to normal

        ' "???" is a placeholder the user must replace with the measured current; left unchanged,
        ' CDbl in the Cal handler raises an error that lands in its err_Handler.
        txtCalSampleCH1.Text = "???"
        CalCH1_4mA.Visible = True
        Exit Sub

' Any runtime error ends here with Timer1 and the cursor restored and the Cal button still hidden.
err_Handler:
        MsgBox("ch1 Cal 4mA  did not work ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default ' back to normal
        Exit Sub
    End Sub
    ''' <summary>
    ''' Channel 1 20 mA counterpart of the preset handler above; it reveals CalCH1_20mA.
    ''' </summary>
    Private Sub PresetCH1_20mA_Click(sender As Object, e As EventArgs) Handles PresetCH1_20mA.Click
        On Error GoTo err_Handler
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor ' change cursor to hour glass
        Dim ftStatus As FT_ERRORS = Command_PRESET_20mA_COUNT(dserial)

        If ftStatus <> FT_ERRORS.FT_OK Then  ' if we had an error
            MsgBox("ch1 Cal 20mA  did not work due to communication error")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default ' back to normal
            Exit Sub
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default ' back to normal

        txtCalSampleCH1.Text = "???"
        CalCH1_20mA.Visible = True
        Exit Sub

err_Handler:
        MsgBox("ch1 Cal 20mA  did not work ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default ' back to normal
        Exit Sub
    End Sub
    ''' <summary>
    ''' Channel 2 4 mA preset; same steps as channel 1 but uses Command_PRESET_CH2_4mA_COUNT and
    ''' txtCalSampleCH2.
    ''' </summary>
    Private Sub PresetCH2_4mA_Click(sender As Object, e As EventArgs) Handles PresetCH2_4mA.Click
        On Error GoTo err_Handler
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor ' change cursor to hour glass
        Dim ftStatus As FT_ERRORS = Command_PRESET_CH2_4mA_COUNT(dserial)

        If ftStatus <> FT_ERRORS.FT_OK Then  ' if we had an error
            MsgBox("ch2 Cal 4mA  did not work due to communication error")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default ' back to normal
            Exit Sub
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default ' back to normal

        txtCalSampleCH2.Text = "???"
        CalCH2_4mA.Visible = True
        Exit Sub

err_Handler:
        MsgBox("ch2 Cal 4mA  did not work ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default ' back to normal
        Exit Sub
    End Sub
    ''' <summary>
    ''' Channel 2 20 mA preset; it reveals CalCH2_20mA.
    ''' </summary>
    Private Sub PresetCH2_20mA_Click(sender As Object, e As EventArgs) Handles PresetCH2_20mA.Click
        On Error GoTo err_Handler
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor ' change cursor to hour glass
        Dim ftStatus As FT_ERRORS = Command_PRESET_CH2_20mA_COUNT(dserial)

        If ftStatus <> FT_ERRORS.FT_OK Then  ' if we had an error
            MsgBox("ch2 Cal 20mA  did not work due to communication error")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default ' back to normal
            Exit Sub
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default ' back to normal

        txtCalSampleCH2.Text = "???"
        CalCH2_20mA.Visible = True
        Exit Sub

err_Handler:
        MsgBox("ch2 Cal 20mA  did not work ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default ' back to normal
        Exit Sub
    End Sub
    ''' <summary>
    ''' Reads the calibration record from the device and shows its resistance and 4/20 mA output
    ''' values without changing anything.
    ''' </summary>
    Private Sub cmdReadCal_Click(sender As Object, e As EventArgs) Handles cmdReadCal.Click

        On Error GoTo err_Handler
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' The scan state is saved here so both the normal and the error paths put Timerscan back
        ' exactly as they found it.
        Dim scanOn As Boolean = Timerscan.Enabled
        Timerscan.Enabled = False
        Dim cal As VALNOTRA160_UNIVERSAL_CALIBRATION

        Dim ftStatus As FT_ERRORS = Command_READ_VALNOTRA160_UNIVERSAL_CAL(dserial, cal)  ' get readings out of the flash memory

        If ftStatus <> FT_ERRORS.FT_OK Then  ' if we had an error

            MsgBox("Error reading cal")

        Else
            ' The fields are assigned straight to Text and converted implicitly; txtCal150R shows
            ' the cal_300R field.
            txtCal100R.Text = cal.cal_100R
            txtCal150R.Text = cal.cal_300R
            TxtCalData_4mA_CH1.Text = cal.cal_ch1_lo_out
            TxtCalData_20mA_CH1.Text = cal.cal_ch1_hi_out
            TxtCalData_4mA_CH2.Text = cal.cal_ch2_lo_out
            TxtCalData_20mA_CH2.Text = cal.cal_ch2_hi_out
        End If

        Timer1.Enabled = True
        Timerscan.Enabled = scanOn
        Me.Cursor = Cursors.Default

        Exit Sub

err_Handler:
        MsgBox("Error reading cal")
        Timer1.Enabled = True
        Timerscan.Enabled = scanOn
        Me.Cursor = Cursors.Default
        Exit Sub

    End Sub
    ''' <summary>
    ''' Second step of channel 1 4 mA calibration: checks the entered measurement, stores it as the
    ''' channel 1 low output value and re-enables retransmission.
    ''' </summary>
    Private Sub CalCH1_4mA_Click(sender As Object, e As EventArgs) Handles CalCH1_4mA.Click
        Dim cal As VALNOTRA160_UNIVERSAL_CALIBRATION

        On Error GoTo err_Handler

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' Accepts 3.8 to 4.2 inclusive, so 4.05 passes and 4.3 is rejected; an empty or
        ' non-numeric entry makes CDbl raise an error, which goes to err_Handler.
        If ((CDbl(txtCalSampleCH1.Text) < 3.8) Or (CDbl(txtCalSampleCH1.Text) > 4.2)) Then
            MsgBox("Cal out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            txtCalSampleCH1.Text = ""
            CalCH1_4mA.Visible = False
            Exit Sub
        End If
        Me.Refresh()

        ' The full record is read first so that writing it back changes only the one field set
        ' below and keeps all the others.
        Dim ftStatus As FT_ERRORS = Command_READ_VALNOTRA160_UNIVERSAL_CAL(dserial, cal)
        If ftStatus <> FT_ERRORS.FT_OK Then  ' if we had an error

            MsgBox("Cal did not work ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            txtCalSampleCH1.Text = ""
            CalCH1_4mA.Visible = False
            Exit Sub
        End If

        ' The entered text is converted implicitly into the record field.
        cal.cal_ch1_lo_out = txtCalSampleCH1.Text
        ftStatus = Command_WRITE_VALNOTRA160_CALIBRATION(dserial, cal)

        If ftStatus <> FT_ERRORS.FT_OK Then  ' if we had an error

            MsgBox("Cal did not work ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            txtCalSampleCH1.Text = ""
            CalCH1_4mA.Visible = False
        End If

        ' Retransmission is enabled after the write, and only a failure here leaves the method
        ' early.
        ftStatus = Command_ENABLE_RETRAN(dserial)

        If ftStatus <> FT_ERRORS.FT_OK Then  ' if we had an error
            MsgBox("Enable re-tran  did not work due to communication error")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default ' back to normal
            txtCalSampleCH1.Text = ""
            CalCH1_4mA.Visible = False
            Exit Sub
        End If


        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        txtCalSampleCH1.Text = ""
        CalCH1_4mA.Visible = False
        Exit Sub
' Reached on any runtime error, including a non-numeric entry; it restores the timer and cursor,
' clears the entry and hides the Cal button.
err_Handler:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        txtCalSampleCH1.Text = ""
        CalCH1_4mA.Visible = False
        Exit Sub
    End Sub
    ''' <summary>
    ''' Channel 1 20 mA version of the Cal handler; it writes cal_ch1_hi_out.
    ''' </summary>
    Private Sub CalCH1_20mA_Click(sender As Object, e As EventArgs) Handles CalCH1_20mA.Click
        Dim cal As VALNOTRA160_UNIVERSAL_CALIBRATION

        On Error GoTo err_Handler
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' Accepts 19.1 to 21.0 inclusive, so 20.05 passes and 21.2 is rejected.
        If ((CDbl(txtCalSampleCH1.Text) < 19.1) Or (CDbl(txtCalSampleCH1.Text) > 21.0)) Then
            MsgBox("Cal out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            txtCalSampleCH1.Text = ""
            CalCH1_20mA.Visible = False
            Exit Sub
        End If
        Me.Refresh()

        Dim ftStatus As FT_ERRORS = Command_READ_VALNOTRA160_UNIVERSAL_CAL(dserial, cal)
        If ftStatus <> FT_ERRORS.FT_OK Then  ' if we had an error

            MsgBox("Cal did not work ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            txtCalSampleCH1.Text = ""
            CalCH1_20mA.Visible = False
            Exit Sub
        End If

        ' Only the high output field changes; the rest of the record keeps the values just read.
        cal.cal_ch1_hi_out = txtCalSampleCH1.Text
        ftStatus = Command_WRITE_VALNOTRA160_CALIBRATION(dserial, cal)

        If ftStatus <> FT_ERRORS.FT_OK Then  ' if we had an error

            MsgBox("Cal did not work ")
            txtCalSampleCH1.Text = ""
            CalCH1_20mA.Visible = False
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
        End If


        ftStatus = Command_ENABLE_RETRAN(dserial)

        If ftStatus <> FT_ERRORS.FT_OK Then  ' if we had an error
            MsgBox("Enable re-tran  did not work due to communication error")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default ' back to normal
            txtCalSampleCH1.Text = ""
            CalCH1_20mA.Visible = False
            Exit Sub
        End If

        ' On success txtCalSampleCH1 keeps the entered value while the Cal button is hidden.
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        CalCH1_20mA.Visible = False

        Exit Sub
err_Handler:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        txtCalSampleCH1.Text = ""
        CalCH1_20mA.Visible = False
        Exit Sub
    End Sub
    ''' <summary>
    ''' Channel 2 4 mA version of the Cal handler, using txtCalSampleCH2 and writing cal_ch2_lo_out.
    ''' </summary>
    Private Sub CalCH2_4mA_Click(sender As Object, e As EventArgs) Handles CalCH2_4mA.Click
        Dim cal As VALNOTRA160_UNIVERSAL_CALIBRATION

        On Error GoTo err_Handler

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' Same 3.8 to 4.2 window as channel 1.
        If ((CDbl(txtCalSampleCH2.Text) < 3.8) Or (CDbl(txtCalSampleCH2.Text) > 4.2)) Then
            MsgBox("Cal out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            txtCalSampleCH2.Text = ""
            CalCH2_4mA.Visible = False
            Exit Sub
        End If
        Me.Refresh()

        Dim ftStatus As FT_ERRORS = Command_READ_VALNOTRA160_UNIVERSAL_CAL(dserial, cal)
        If ftStatus <> FT_ERRORS.FT_OK Then  ' if we had an error

            MsgBox("Cal did not work ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            txtCalSampleCH2.Text = ""
            CalCH2_4mA.Visible = False
            Exit Sub
        End If

        ' Only the channel 2 low output field changes before the record is written back.
        cal.cal_ch2_lo_out = txtCalSampleCH2.Text
        ftStatus = Command_WRITE_VALNOTRA160_CALIBRATION(dserial, cal)

        If ftStatus <> FT_ERRORS.FT_OK Then  ' if we had an error

            MsgBox("Cal did not work ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            txtCalSampleCH2.Text = ""
            CalCH2_4mA.Visible = False
        End If

        ftStatus = Command_ENABLE_RETRAN(dserial)

        If ftStatus <> FT_ERRORS.FT_OK Then  ' if we had an error
            MsgBox("Enable re-tran  did not work due to communication error")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default ' back to normal
            txtCalSampleCH2.Text = ""
            CalCH2_4mA.Visible = False
            Exit Sub
        End If


        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        txtCalSampleCH2.Text = ""
        CalCH2_4mA.Visible = False
        Exit Sub
err_Handler:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        txtCalSampleCH2.Text = ""
        CalCH2_4mA.Visible = False
        Exit Sub
    End Sub
    ''' <summary>
    ''' Channel 2 20 mA version of the Cal handler, writing cal_ch2_hi_out.
    ''' </summary>
    Private Sub CalCH2_20mA_Click(sender As Object, e As EventArgs) Handles CalCH2_20mA.Click
        Dim cal As VALNOTRA160_UNIVERSAL_CALIBRATION

        On Error GoTo err_Handler

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' Same 19.1 to 21.0 window as channel 1.
        If ((CDbl(txtCalSampleCH2.Text) < 19.1) Or (CDbl(txtCalSampleCH2.Text) > 21.0)) Then
            MsgBox("Cal out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            txtCalSampleCH2.Text = ""
            CalCH2_20mA.Visible = False
            Exit Sub
        End If
        Me.Refresh()

        Dim ftStatus As FT_ERRORS = Command_READ_VALNOTRA160_UNIVERSAL_CAL(dserial, cal)
        If ftStatus <> FT_ERRORS.FT_OK Then  ' if we had an error

            MsgBox("Cal did not work ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            txtCalSampleCH2.Text = ""
            CalCH2_20mA.Visible = False
            Exit Sub
        End If

        ' Only the channel 2 high output field changes; the other fields come from the read above.
        cal.cal_ch2_hi_out = txtCalSampleCH2.Text
        ftStatus = Command_WRITE_VALNOTRA160_CALIBRATION(dserial, cal)

        If ftStatus <> FT_ERRORS.FT_OK Then  ' if we had an error

            MsgBox("Cal did not work ")
            txtCalSampleCH2.Text = ""
            CalCH2_20mA.Visible = False
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
        End If


        ftStatus = Command_ENABLE_RETRAN(dserial)

        If ftStatus <> FT_ERRORS.FT_OK Then  ' if we had an error
            MsgBox("Enable re-tran  did not work due to communication error")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default ' back to normal
            txtCalSampleCH2.Text = ""
            CalCH2_20mA.Visible = False
            Exit Sub
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        CalCH2_20mA.Visible = False

        Exit Sub
' Any runtime error, including a blank or non-numeric entry, ends here with Timer1 and the cursor
' restored.
err_Handler:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        txtCalSampleCH2.Text = ""
        CalCH2_20mA.Visible = False
        Exit Sub
    End Sub

#End Region


End Class
