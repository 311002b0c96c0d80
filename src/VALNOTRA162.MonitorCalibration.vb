' Drives a connected instrument through the serial handle dserial, using Command_* calls that each
' return an FT_ERRORS status. Each handler pauses a polling timer (Timer1 or Timerscan) and shows
' the wait cursor, sends one or more commands, reports any non-FT_OK status in a message box, then
' restores the timer and cursor. Output calibration takes two clicks: a Preset button sends a
' preset command, puts "???" in the sample box and reveals the matching Cal button. That Cal
' button range-checks the value the user typed, reads the whole calibration record, overwrites one
' field, writes the record back and re-enables retransmission. Editing any setup control makes the
' Warning label visible, and ButtonScreen and ButtonHalt start and stop timed recording.
Option Strict Off
Option Explicit On
Imports System.Security.Cryptography
Imports System.Drawing.Printing


Partial Public Class VALNOTRA162
    Inherits System.Windows.Forms.Form

#Region "ALIGNMENT"
    ''' <summary>
    ''' Asks the user to confirm, then sends the high temperature alignment point. It reads back the
    ''' whole alignment record and refreshes all eight alignment controls from it, so the screen
    ''' shows what the device holds rather than what was typed. Both points and both corrections are
    ''' shown to one decimal place.
    ''' </summary>
    Private Sub SetTempUserHigh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetTempUserHigh.Click
        Dim msgText As String
        Dim readBack As VALNOTRA160_ALIGNMENT_DATA
        Dim ok As FT_ERRORS

        ' Format with "###0.0" rounds to one decimal, so 85 shows as "85.0" and 23.456 as "23.5".
        msgText = "Are you sure you want to Align Temperature spant  at " + Format(TempHighpoint.Value, "###0.0") + " °C ?"

        ' VB labels are case-insensitive, so cherr here targets the CherR label further down.
        On Error GoTo cherr

        If MsgBox(msgText, MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        On Error GoTo cherr
        Me.Cursor = Cursors.WaitCursor
        ' Stops the scan timer so a scheduled scan cannot fire in the middle of the align and
        ' read-back exchange.
        Timerscan.Enabled = False
        Me.Refresh()
        ' The point goes to the device as text formatted to one decimal, not as a number.
        ok = Command_ALIGN_T_2(dserial, Format(TempHighpoint.Value, "###0.0"))
        If ok <> FT_ERRORS.FT_OK Then
            MsgBox("Alignment did not work")
        End If

        ' The read-back runs even when the align command failed, so the controls always end up
        ' showing the device's stored values.
        ok = Command_READ_VALNOTRA160_ALIGNMENT(dserial, readBack)
        If ok <> FT_ERRORS.FT_OK Then
            MsgBox("Error reading alignment data")
        Else
            ' With Option Strict Off, the formatted strings are converted back implicitly when
            ' assigned to Value. Any value that actually changes raises the matching ValueChanged
            ' handler below, which shows Warning.
            RHLowPoint.Value = Format(readBack.rh_alignment_1_point, "###0.0")
            RHHighPoint.Value = Format(readBack.rh_alignment_2_point, "###0.0")
            TempLowPoint.Value = Format(readBack.temperature_alignment_1_point, "###0.0")
            TempHighpoint.Value = Format(readBack.temperature_alignment_2_point, "###0.0")
            RHalignCalLow.Text = Format(readBack.rh_alignment_1_correction, "###0.0")
            RHalignCalhigh.Text = Format(readBack.rh_alignment_2_correction, "###0.0")
            TempAlignCalLow.Text = Format(readBack.temperature_alignment_1_correction, "###0.0")
            TempAlignCalHigh.Text = Format(readBack.temperature_alignment_2_correction, "###0.0")
        End If

        ' This calls ToolStripButton1_Click with a sender of 1. It is a different handler from
        ' ToolStripButton1_Click_1, which closes the form.
        ToolStripButton1_Click(1, Nothing)

        Me.Cursor = Cursors.Default
        Exit Sub

' Any runtime error after the On Error line lands here, for example a failed conversion of a
' read-back value. The handler restores the cursor and exits, so the Resume Next after Exit Sub is
' never reached.
CherR:
        MsgBox("Alignment did not work")
        Me.Cursor = Cursors.Default
        Exit Sub
        Resume Next

    End Sub
#End Region
#Region "online help"
    ''' <summary>
    ''' Builds the data sheet path under the common application data folder plus the supplier name.
    ''' Process.Start then opens the file with whatever program the shell associates with PDF files.
    ''' </summary>
    Private Sub EditorGuideToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim strAppPath As String
        Dim fol As New specialfolder
        strAppPath = fol.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Help\16X Data Sheet.pdf"

        System.Diagnostics.Process.Start(strAppPath)
    End Sub

    ''' <summary>
    ''' Same path scheme as the data sheet item, but it opens the user guide PDF.
    ''' </summary>
    Private Sub UserGuideATEXTransmitterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim strAppPath As String
        Dim fol As New specialfolder
        strAppPath = fol.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Help\16X User Guide.pdf"

        System.Diagnostics.Process.Start(strAppPath)
    End Sub

#End Region

    ''' <summary>
    ''' Starts recording. Timerscan's interval is the ScanRate value in minutes converted to
    ''' milliseconds, so a rate of 5 gives 300000 ms. start_scan runs before Timerscan is enabled,
    ''' and the panel and button swap leaves only ButtonHalt visible and focused.
    ''' </summary>
    Private Sub ButtonScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonScreen.Click

        Timer4.Enabled = True
        EventCount = 0
        lblMonitor.Text = "RECORDING"
        lblMonitor.ForeColor = Color.Red

        Timerscan.Interval = ScanRate.Value * 60000
        start_scan()
        ToolStripButtonScan.ForeColor = Color.Black
        Timerscan.Enabled = True
        PanelMonitor.Visible = True
        ButtonHalt.Visible = True
        ButtonScreen.Visible = False
        ButtonHalt.Focus()
    End Sub
    ''' <summary>
    ''' Stops recording by disabling both Timer4 and Timerscan, restoring the record image and
    ''' hiding the monitor panel and label. ButtonScreen is also left hidden here, so after this
    ''' neither recording button is visible.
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
    ''' Keeps the scan interval in step with the rate control while recording, using the same
    ''' minutes-to-milliseconds factor as ButtonScreen_Click (2 minutes becomes 120000 ms).
    ''' </summary>
    Private Sub ScanRate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScanRate.ValueChanged
        Timerscan.Interval = ScanRate.Value * 60000
    End Sub

    ''' <summary>
    ''' Closes the form. This is the Click handler for ToolStripButton1, distinct from the
    ''' ToolStripButton1_Click routine called after alignment.
    ''' </summary>
    Private Sub ToolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub
    Private Sub Warning_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Warning.Click

    End Sub

    ''' <summary>
    ''' This handler and the eight below it only make Warning visible. They also fire when code
    ''' changes the value, such as the alignment read-back, not just on user edits.
    ''' </summary>
    Private Sub Ch2Low_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ch2Low.ValueChanged
        Warning.Visible = True
    End Sub

    Private Sub Ch2High_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ch2High.ValueChanged
        Warning.Visible = True
    End Sub

    Private Sub VALNOTRA162_Tag_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VALNOTRA162_Tag.TextChanged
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
#Region "calibration and reset"
    ''' <summary>
    ''' Shows the calibration panel; ExitCal hides it again.
    ''' </summary>
    Private Sub Calibration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calibration.Click
        PanelCal.Visible = True
    End Sub

    Private Sub ExitCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitCal.Click

        PanelCal.Visible = False
    End Sub


    ''' <summary>
    ''' First step of channel 1 low-point calibration. After sending the preset, the "???"
    ''' placeholder is non-numeric, so pressing the Cal button without typing a measured value makes
    ''' CDbl raise an error and go to that handler's CherR. If the preset fails, the code still
    ''' falls through after the message, so the Cal button is revealed either way.
    ''' </summary>
    Private Sub PresetCH1_4mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetCH1_4mA.Click
        Dim ok As FT_ERRORS
        On Error GoTo CherR
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        ok = Command_PRESET_4mA_COUNT(dserial)
        If ok <> FT_ERRORS.FT_OK Then
            MsgBox("ch1 Cal 4mA  did not work due to communication error")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        txtCalSampleCH1.Text = "???"
        CalCH1_4mA.Visible = True
        Exit Sub

CherR:
        MsgBox("ch1 Cal 4mA  did not work ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
        Resume Next

    End Sub

    ''' <summary>
    ''' Same preset step as the 4 mA case, but for the channel 1 high point; it reveals CalCH1_20mA.
    ''' </summary>
    Private Sub PresetCH1_20mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetCH1_20mA.Click
        Dim ok As FT_ERRORS
        On Error GoTo CherR
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ok = Command_PRESET_20mA_COUNT(dserial)
        If ok <> FT_ERRORS.FT_OK Then
            MsgBox("ch1 Cal 20mA  did not work due to communication error")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        txtCalSampleCH1.Text = "???"
        CalCH1_20mA.Visible = True
        Exit Sub

CherR:
        MsgBox("ch1 Cal 20mA  did not work ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
        Resume Next

    End Sub

    ''' <summary>
    ''' Preset step for the channel 2 low point, using txtCalSampleCH2 and revealing CalCH2_4mA.
    ''' </summary>
    Private Sub PresetCH2_4mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetCH2_4mA.Click
        Dim ok As FT_ERRORS
        On Error GoTo CherR
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ok = Command_PRESET_CH2_4mA_COUNT(dserial)
        If ok <> FT_ERRORS.FT_OK Then
            MsgBox("ch2 Cal 4mA  did not work due to communication error")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        txtCalSampleCH2.Text = "???"
        CalCH2_4mA.Visible = True
        Exit Sub

CherR:
        MsgBox("ch2 Cal 4mA  did not work ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
        Resume Next

    End Sub

    ''' <summary>
    ''' Preset step for the channel 2 high point, revealing CalCH2_20mA.
    ''' </summary>
    Private Sub PresetCH2_20mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetCH2_20mA.Click
        Dim ok As FT_ERRORS
        On Error GoTo CherR
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ok = Command_PRESET_CH2_20mA_COUNT(dserial)
        If ok <> FT_ERRORS.FT_OK Then
            MsgBox("ch2 Cal 20mA  did not work due to communication error")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        txtCalSampleCH2.Text = "???"
        CalCH2_20mA.Visible = True
        Exit Sub

CherR:
        MsgBox("ch2 Cal 20mA  did not work ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
        Resume Next

    End Sub

    ''' <summary>
    ''' Reads the calibration record and shows each field. Timerscan's prior state is saved first
    ''' and restored at the end, so a running recording resumes. Note that txtCal150R is filled from
    ''' cal_300R. With no On Error in this routine, a runtime error propagates to the caller instead
    ''' of reaching the message after Exit Sub.
    ''' </summary>
    Private Sub cmdReadCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReadCal.Click
        Dim ok As FT_ERRORS
        Dim cal As VALNOTRA160_UNIVERSAL_CALIBRATION
        Dim scanWasOn As Boolean = Timerscan.Enabled

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Timerscan.Enabled = False
        ok = Command_READ_VALNOTRA160_UNIVERSAL_CAL(dserial, cal)
        If ok <> FT_ERRORS.FT_OK Then
            MsgBox("Error reading cal")
        Else
            txtCal100R.Text = cal.cal_100R
            txtCal150R.Text = cal.cal_300R
            TxtCalData_4mA_CH1.Text = cal.cal_ch1_lo_out
            TxtCalData_20mA_CH1.Text = cal.cal_ch1_hi_out
            TxtCalData_4mA_CH2.Text = cal.cal_ch2_lo_out
            TxtCalData_20mA_CH2.Text = cal.cal_ch2_hi_out
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Timerscan.Enabled = scanWasOn
        Exit Sub

        MsgBox("Error reading cal")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
        Resume Next

    End Sub

    ''' <summary>
    ''' Second step of channel 1 low-point calibration. It accepts a typed value from 3.8 to 4.2
    ''' inclusive: 4.05 passes, 4.3 is rejected and the Cal button is hidden again. Every exit
    ''' clears the box and hides the button, so the Preset step must be repeated.
    ''' </summary>
    Private Sub CalCH1_4mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalCH1_4mA.Click
        Dim cal As VALNOTRA160_UNIVERSAL_CALIBRATION
        Dim ok As FT_ERRORS
        On Error GoTo CherR
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        ' Or evaluates both sides, so the text is converted twice. CDbl uses the current culture's
        ' decimal separator, and non-numeric text such as "???" raises an error that goes to
        ' CherR.
        If CDbl(txtCalSampleCH1.Text) < 3.8 Or CDbl(txtCalSampleCH1.Text) > 4.2 Then
            MsgBox("Cal out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            txtCalSampleCH1.Text = ""
            CalCH1_4mA.Visible = False
            Exit Sub
        End If

        Me.Refresh()
        ' Read-modify-write: the full record is fetched first so that writing it back changes only
        ' the one field set below.
        ok = Command_READ_VALNOTRA160_UNIVERSAL_CAL(dserial, cal)
        If ok <> FT_ERRORS.FT_OK Then
            MsgBox("Cal did not work ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            txtCalSampleCH1.Text = ""
            CalCH1_4mA.Visible = False
            Exit Sub
        End If

        ' CSng narrows the value to Single precision before it is stored in the record.
        cal.cal_ch1_lo_out = CSng(txtCalSampleCH1.Text)

        ' On a write failure the code shows a message but does not exit, so the retransmission
        ' enable below is still sent.
        ok = Command_WRITE_VALNOTRA160_CALIBRATION(dserial, cal)
        If ok <> FT_ERRORS.FT_OK Then
            MsgBox("Cal did not work ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            txtCalSampleCH1.Text = ""
            CalCH1_4mA.Visible = False
        End If

        ' Retransmission is re-enabled after the write. A failure here exits through the same
        ' cleanup as the other failure paths.
        ok = Command_ENABLE_RETRAN(dserial)
        If ok <> FT_ERRORS.FT_OK Then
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

CherR:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        txtCalSampleCH1.Text = ""
        CalCH1_4mA.Visible = False
        Exit Sub
        Resume Next


    End Sub

    ''' <summary>
    ''' Channel 1 high point: the accepted window is 19.1 to 21 inclusive, so 20.3 passes and 19.0
    ''' is rejected. Unlike the 4 mA step, the success path hides the button but leaves the typed
    ''' value in the box.
    ''' </summary>
    Private Sub CalCH1_20mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalCH1_20mA.Click
        Dim cal As VALNOTRA160_UNIVERSAL_CALIBRATION
        Dim ok As FT_ERRORS
        On Error GoTo CherR
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        If CDbl(txtCalSampleCH1.Text) < 19.1 Or CDbl(txtCalSampleCH1.Text) > 21 Then
            MsgBox("Cal out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            txtCalSampleCH1.Text = ""
            CalCH1_20mA.Visible = False
            Exit Sub
        End If

        Me.Refresh()
        ok = Command_READ_VALNOTRA160_UNIVERSAL_CAL(dserial, cal)
        If ok <> FT_ERRORS.FT_OK Then
            MsgBox("Cal did not work ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            txtCalSampleCH1.Text = ""
            CalCH1_20mA.Visible = False
            Exit Sub
        End If

        ' Only cal_ch1_hi_out changes; the other fields go back exactly as they were read.
        cal.cal_ch1_hi_out = CSng(txtCalSampleCH1.Text)

        ok = Command_WRITE_VALNOTRA160_CALIBRATION(dserial, cal)
        If ok <> FT_ERRORS.FT_OK Then
            MsgBox("Cal did not work ")
            txtCalSampleCH1.Text = ""
            CalCH1_20mA.Visible = False
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
        End If

        ok = Command_ENABLE_RETRAN(dserial)
        If ok <> FT_ERRORS.FT_OK Then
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

CherR:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        txtCalSampleCH1.Text = ""
        CalCH1_20mA.Visible = False
        Exit Sub
        Resume Next

    End Sub
    ''' <summary>
    ''' Channel 2 version of the low-point step, with the same 3.8 to 4.2 window. It writes
    ''' cal_ch2_lo_out and then enables retransmission.
    ''' </summary>
    Private Sub CalCH2_4mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalCH2_4mA.Click
        Dim cal As VALNOTRA160_UNIVERSAL_CALIBRATION
        Dim ok As FT_ERRORS
        On Error GoTo CherR
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        If CDbl(txtCalSampleCH2.Text) < 3.8 Or CDbl(txtCalSampleCH2.Text) > 4.2 Then
            MsgBox("Cal out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            txtCalSampleCH2.Text = ""
            CalCH2_4mA.Visible = False
            Exit Sub
        End If

        Me.Refresh()
        ok = Command_READ_VALNOTRA160_UNIVERSAL_CAL(dserial, cal)
        If ok <> FT_ERRORS.FT_OK Then
            MsgBox("Cal did not work ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            txtCalSampleCH2.Text = ""
            CalCH2_4mA.Visible = False
            Exit Sub
        End If

        cal.cal_ch2_lo_out = CSng(txtCalSampleCH2.Text)

        ok = Command_WRITE_VALNOTRA160_CALIBRATION(dserial, cal)
        If ok <> FT_ERRORS.FT_OK Then
            MsgBox("Cal did not work ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            txtCalSampleCH2.Text = ""
            CalCH2_4mA.Visible = False
        End If

        ok = Command_ENABLE_RETRAN(dserial)
        If ok <> FT_ERRORS.FT_OK Then
            MsgBox("Enable re-tran  did not work due to communication error")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            txtCalSampleCH2.Text = ""
            CalCH2_4mA.Visible = False
            Exit Sub
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        txtCalSampleCH2.Text = ""
        CalCH2_4mA.Visible = False
        Exit Sub

CherR:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        txtCalSampleCH2.Text = ""
        CalCH2_4mA.Visible = False
        Exit Sub
        Resume Next


    End Sub

    ''' <summary>
    ''' Channel 2 version of the high-point step, with the same 19.1 to 21 window. Its success path
    ''' also leaves the typed value in txtCalSampleCH2.
    ''' </summary>
    Private Sub CalCH2_20mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalCH2_20mA.Click
        Dim cal As VALNOTRA160_UNIVERSAL_CALIBRATION
        Dim ok As FT_ERRORS
        On Error GoTo CherR
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        If CDbl(txtCalSampleCH2.Text) < 19.1 Or CDbl(txtCalSampleCH2.Text) > 21 Then
            MsgBox("Cal out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            txtCalSampleCH2.Text = ""
            CalCH2_20mA.Visible = False
            Exit Sub
        End If

        Me.Refresh()
        ok = Command_READ_VALNOTRA160_UNIVERSAL_CAL(dserial, cal)
        If ok <> FT_ERRORS.FT_OK Then
            MsgBox("Cal did not work ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            txtCalSampleCH2.Text = ""
            CalCH2_20mA.Visible = False
            Exit Sub
        End If

        ' Only cal_ch2_hi_out changes in the record that was just read.
        cal.cal_ch2_hi_out = CSng(txtCalSampleCH2.Text)

        ok = Command_WRITE_VALNOTRA160_CALIBRATION(dserial, cal)
        If ok <> FT_ERRORS.FT_OK Then
            MsgBox("Cal did not work ")
            txtCalSampleCH2.Text = ""
            CalCH2_20mA.Visible = False
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
        End If

        ok = Command_ENABLE_RETRAN(dserial)
        If ok <> FT_ERRORS.FT_OK Then
            MsgBox("Enable re-tran  did not work due to communication error")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            txtCalSampleCH2.Text = ""
            CalCH2_20mA.Visible = False
            Exit Sub
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        CalCH2_20mA.Visible = False
        Exit Sub

CherR:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        txtCalSampleCH2.Text = ""
        CalCH2_20mA.Visible = False
        Exit Sub
        Resume Next
    End Sub


    ''' <summary>
    ''' Loads defaults into the editor, clears process data, then pushes editor to config and config
    ''' to device. editorToconfig and config_to_device are treated as returning True on failure,
    ''' which jumps to nodevice. DefaultToEditor runs before On Error is set, so an error there is
    ''' raised to the caller rather than handled here.
    ''' </summary>
    Private Sub ButtonFactoryReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFactoryReset.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        DefaultToEditor()

        On Error GoTo nodevice
        clear_process_data()

        Dim ok1 As Boolean
        ok1 = editorToconfig()
        If ok1 = True Then GoTo nodevice

        ok1 = config_to_device()

        If ok1 = True Then GoTo nodevice

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' The success path empties Warning's text but leaves its visibility unchanged.
        Warning.Text = ""
        Exit Sub
' On failure, Warning is shown with "UPDATE DEVICE" to prompt sending the settings again.
nodevice:
        MsgBox("error loading data")
        Me.Cursor = Cursors.Default

        Timer1.Enabled = True

        Warning.Visible = True
        Me.Cursor = Cursors.Default
        Warning.Text = "UPDATE DEVICE"
    End Sub
    ''' <summary>
    ''' Runs the device's 100R self-calibration. The form is refreshed first so the wait cursor
    ''' shows during the blocking d2xx.Sleep(6000), which delays the command. The empty Else means
    ''' success gives no message.
    ''' </summary>
    Private Sub Cal100R_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cal100R.Click
        Dim ok As FT_ERRORS
        On Error GoTo CherR
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        Me.Refresh()


        d2xx.Sleep(6000)


        ok = Command_SELF_CAL_100R(dserial)
        If ok <> FT_ERRORS.FT_OK Then
            MsgBox("100R Cal did not work due to communication error")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default

        Else


        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub

CherR:
        MsgBox("100R  Cal did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
        Resume Next

    End Sub

    ''' <summary>
    ''' Despite the 150R button name, this sends the 300R self-calibration command, after the same
    ''' refresh and d2xx.Sleep(6000) pause as the 100R case.
    ''' </summary>
    Private Sub Cal150R_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cal150R.Click
        Dim ok As FT_ERRORS
        On Error GoTo CherR
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        Me.Refresh()


        d2xx.Sleep(6000)


        ok = Command_SELF_CAL_300R(dserial)
        If ok <> FT_ERRORS.FT_OK Then
            MsgBox("300R Cal did not work due to communication error")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default

        Else


        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub

CherR:
        MsgBox("300R  Cal did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
        Resume Next

    End Sub


#End Region
    ''' <summary>
    ''' Gives static help text only; nothing is read from the device.
    ''' </summary>
    Private Sub Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Help.Click
        MessageBox.Show("For additional help please refer to suppliers web site for the latest issue data sheet and user manual. Web site address is printed on the product label.")
    End Sub

    ''' <summary>
    ''' Swaps in the red power icon while the pointer is over the close button; MouseLeave puts back
    ''' the normal icon.
    ''' </summary>
    Private Sub ToolStripButton1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseEnter
        ToolStripButton1.Image = My.Resources.power26_red
    End Sub

    Private Sub ToolStripButton1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseLeave
        ToolStripButton1.Image = My.Resources.power26
    End Sub


End Class
