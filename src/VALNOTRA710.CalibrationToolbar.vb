' Handles the form's toolbar, recording controls and calibration panel for the VALNOTRA710 device,
' talking to the device over dserial through command functions that return FT_ERRORS. Each
' calibration handler stops Timer1, shows a wait cursor, sends its commands, reports a failure
' with a message box and restarts Timer1 before it returns. Output calibration takes two clicks: a
' preset button sends a preset command and reveals its Cal button, which checks the typed value,
' reads the calibration record, changes one field, writes the record back and enables
' retransmission. Input self-calibration writes a fixed input configuration, pauses, then sends
' the self-cal command. Edits to range, error signal or trim show ToolStripWarning, whose
' VisibleChanged event starts Timer5 animating it, while Timer2, Timer3 and Timer4 blink icons by
' flipping shared flags.
Imports System.IO
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Threading
Imports Microsoft.VisualBasic
Partial Public Class VALNOTRA710
    Inherits System.Windows.Forms.Form

#Region "Declarations"
#End Region

#Region "Change Control To Red to show reset needed"

    ''' <summary>
    ''' Changing the low range only shows the warning icon; nothing is sent to the device until the
    ''' configuration is written.
    ''' </summary>
    Private Sub LowRange_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LowRange.ValueChanged
        ToolStripWarning.Visible = True
    End Sub

    Private Sub HighRange_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles HighRange.ValueChanged
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' A new error signal or user trim selection raises the same warning as the range boxes.
    ''' </summary>
    Private Sub ErrorSignal_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ErrorSignal.SelectedIndexChanged
        ToolStripWarning.Visible = True
    End Sub
    Private Sub cboUserTrim_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboUserTrim.SelectedIndexChanged
        ToolStripWarning.Visible = True
    End Sub

#End Region

    ''' <summary>
    ''' Builds the path from the common application data folder, then Supplier_Name, then a fixed
    ''' help subfolder, and opens the PDF with the shell's default viewer.
    ''' </summary>
    Private Sub UserGuideATEXTransmitterToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim path As String
        Dim mainfolder As New specialfolder
        path = mainfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Help\SCH4 Data Sheet.pdf"
        Process.Start(path)
    End Sub

    ''' <summary>
    ''' Same path scheme as the data sheet item above, pointing at a different PDF in the same help
    ''' folder.
    ''' </summary>
    Private Sub DataSheetStainlessSteelEnclosureToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim path As String
        Dim mainfolder As New specialfolder
        path = mainfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Help\Stainless.pdf"
        Process.Start(path)
    End Sub

    ''' <summary>
    ''' Starts recording: Timer4 blinks the scan icon, EventCount is reset, and Timerscan is set to
    ''' repeat at the rate chosen in ScanRate.
    ''' </summary>
    Private Sub ButtonScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonScreen.Click
        Timer4.Enabled = True
        EventCount = 0
        lblMonitor.Text = "RECORDING"
        lblMonitor.ForeColor = Color.Red
        ' ScanRate is in minutes and Interval is in milliseconds, so a rate of 5 gives 5 * 60000 =
        ' 300000 ms. A rate of 0 would give 0, which Timer.Interval does not accept.
        Timerscan.Interval = ScanRate.Value * 60000
        ' start_scan runs once here before Timerscan is enabled, so the timer's first tick comes
        ' one full interval later.
        start_scan()
        ToolStripButtonScan.ForeColor = Color.Black
        Timerscan.Enabled = True
        PanelMonitor.Visible = True
        ButtonHalt.Visible = True
        ButtonScreen.Visible = False
        ' Focus moves to Halt because the start button is hidden at this point.
        ButtonHalt.Focus()
    End Sub

    ''' <summary>
    ''' Stops both recording timers and puts the scan icon back to its idle image. The start button
    ''' is hidden here as well, not shown again.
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
        ' Keeps the interval in step if the rate changes during recording, using the same
        ' minute-to-millisecond conversion as the start button.
        Timerscan.Interval = ScanRate.Value * 60000
    End Sub


    Private Sub ToolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only shows the calibration panel; ExitCal below hides it again.
    ''' </summary>
    Private Sub Calibration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calibration.Click
        PanelCal.Visible = True
        Exit Sub
    End Sub

    Private Sub ExitCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitCal.Click
        PanelCal.Visible = False
    End Sub

    ''' <summary>
    ''' First half of the 4 mA output calibration; the matching Cal button stays hidden until this
    ''' step reaches its end.
    ''' </summary>
    Private Sub ButtonPreset_4mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPreset_4mA.Click
        On Error GoTo Handler
        ' Clearing the sample box forces a fresh reading for the Cal step. If it is left empty,
        ' CDbl("") raises an error there and that handler shows "Exit Cal".
        txtCalSample.Text = ""
        ' Timer1 is paused while the device command runs and re-enabled on both the normal and the
        ' error path.
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim ftStatus As FT_ERRORS

        ftStatus = Command_PRESET_VALNOTRA16xx_4mA_COUNT(dserial)
        ' A communication error is only reported; the code still goes on to reveal the Cal button
        ' below.
        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("Cal 4mA  did not work due to communication error")
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ButtonCal_4mA.Visible = True
        Exit Sub
' An exception skips revealing ButtonCal_4mA, so the second step stays unavailable.
Handler:
        MsgBox("Cal 4mA  did not work ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

    End Sub

    ''' <summary>
    ''' Same two-step preset as the 4 mA button, using the 20 mA preset command and revealing
    ''' ButtonCal_20mA.
    ''' </summary>
    Private Sub ButtonPreset_20mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPreset_20mA.Click
        On Error GoTo Handler
        txtCalSample.Text = ""
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim ftStatus As FT_ERRORS

        ftStatus = Command_PRESET_VALNOTRA16xx_20mA_COUNT(dserial)
        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("Cal 20mA  did not work due to communication error")
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ButtonCal_20mA.Visible = True
        Exit Sub
Handler:
        MsgBox("Cal 20mA  did not work ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub

    ''' <summary>
    ''' Second half of the 4 mA calibration: stores the measured loop current as the low mA point.
    ''' </summary>
    Private Sub ButtonCal_4mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal_4mA.Click
        Dim cc As UNIVERSAL_CALIBRATION
        Dim ftstatus As FT_ERRORS
        On Error GoTo Handler
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' Accepts 3.8 to 4.2 inclusive, so 4.05 passes and 3.79 is rejected. Non-numeric text
        ' makes CDbl raise an error and jumps to Handler.
        If CDbl(txtCalSample.Text) < 3.8 Or CDbl(txtCalSample.Text) > 4.2 Then
            MsgBox("Cal out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' The whole record is read first so that only lo_ma changes; the voltage, RTD and 20 mA
        ' fields are written back as read.
        ftstatus = Command_READ_VALNOTRA16xx_CAL(dserial, cc)
        If ftstatus <> FT_ERRORS.FT_OK Then
            MsgBox("Cal did not work ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' The text is converted implicitly to the type of lo_ma.
        cc.lo_ma = txtCalSample.Text
        ' A failed write is reported but does not stop the retransmission command below.
        ftstatus = Command_SET_VALNOTRA16xx_CAL(dserial, cc)
        If ftstatus <> FT_ERRORS.FT_OK Then
            MsgBox("Cal did not work ")
        End If
        ftstatus = Command_ENABLE_VALNOTRA16xx_RETRAN(dserial)
        If ftstatus <> FT_ERRORS.FT_OK Then
            MsgBox("Enable re-tran  did not work due to communication error")
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
Handler:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' The handler ends the sub, so the steps after the one that raised the error do not run.
        Exit Sub
    End Sub


    ''' <summary>
    ''' Reads the calibration record and shows its six points in the panel.
    ''' </summary>
    Private Sub cmdReadCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReadCal.Click
        Dim cc As UNIVERSAL_CALIBRATION
        Dim ftstatus As FT_ERRORS
        On Error GoTo Handler
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ftstatus = Command_READ_VALNOTRA16xx_CAL(dserial, cc)
        If ftstatus <> FT_ERRORS.FT_OK Then
            MsgBox("Error reading calibration")
        Else
            ' "###0.0" rounds to one decimal, so 12.345 shows as "12.3".
            txtCal0mV.Text = Format(cc.lo_mv, "###0.0")
            txtCal50mV.Text = Format(cc.hi_mv, "###0.0")
            txtCal50R.Text = Format(cc.lo_rtd, "###0.0")
            txtCal300R.Text = Format(cc.hi_rtd, "###0.0")
            ' The mA points get three decimals, so 4.0021 shows as "4.002".
            TxtCalOut4mA.Text = Format(cc.lo_ma, "###0.000")
            TxtCalOut20mA.Text = Format(cc.hi_mA, "##0.000")
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
Handler:
        MsgBox("Error reading calibration")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub


    ''' <summary>
    ''' Second half of the 20 mA calibration, mirroring the 4 mA step but writing hi_mA.
    ''' </summary>
    Private Sub ButtonCal_20mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal_20mA.Click
        Dim cc As UNIVERSAL_CALIBRATION
        Dim ftstatus As FT_ERRORS
        On Error GoTo Handler
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' Accepts 18.1 to 21.1 inclusive, so 20.02 passes and 21.2 is rejected. This window is
        ' wider than the 4 mA one.
        If CDbl(txtCalSample.Text) < 18.1 Or CDbl(txtCalSample.Text) > 21.1 Then
            MsgBox("Cal out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ftstatus = Command_READ_VALNOTRA16xx_CAL(dserial, cc)
        If ftstatus <> FT_ERRORS.FT_OK Then
            MsgBox("Cal did not work ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        cc.hi_mA = txtCalSample.Text
        ftstatus = Command_SET_VALNOTRA16xx_CAL(dserial, cc)
        If ftstatus <> FT_ERRORS.FT_OK Then
            MsgBox("Cal did not work ")
        End If
        ftstatus = Command_ENABLE_VALNOTRA16xx_RETRAN(dserial)
        If ftstatus <> FT_ERRORS.FT_OK Then
            MsgBox("Enable re-tran  did not work due to communication error")
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
Handler:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub

    ''' <summary>
    ''' Factory reset runs DefaultToEditor, clear_process_data, editorToconfig and then
    ''' config_to_device, in that order.
    ''' </summary>
    Private Sub ButtonFactoryReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFactoryReset.Click
        Dim errordetect As Boolean
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        DefaultToEditor()
        Me.Cursor = Cursors.WaitCursor
        ' The error trap is set only after DefaultToEditor, so it covers the remaining three
        ' calls.
        On Error GoTo Handler
        clear_process_data()
        ' editorToconfig and config_to_device return True on failure, which sends control to the
        ' same handler that exceptions use.
        errordetect = editorToconfig()
        If errordetect = True Then GoTo Handler
        errordetect = config_to_device()
        If errordetect = True Then GoTo Handler
        GoTo Finished
' Handler has no Exit Sub, so it falls through to Finished and Timer1 and the cursor are restored
' on both paths.
Handler:

        MsgBox("error loading data")
        Me.Cursor = Cursors.Default
Finished:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Self-calibrates the resistance input at 100 ohms. The config written here matches the 300R
    ''' button's config; only the self-cal command differs.
    ''' </summary>
    Private Sub ButtonCal100R_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal100R.Click
        Dim ftStatus As FT_ERRORS
        Dim data2 As CONFIG_DATA = Nothing
        On Error GoTo Handler
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' Fixed resistance input setup: tc_code 8, units 0, range 0 to 555.68, and no trims.
        data2.tc_code = 8
        data2.up_scale = 1
        data2.units = 0
        data2.spare = 0
        data2.low_range = 0
        data2.high_range = 555.68
        data2.low_trim = 0
        data2.high_trim = 0
        ftStatus = Command_WRITE_VALNOTRA16X0_CONFIG(dserial, data2)
        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("device did not load correctly to ohms input, check device is connected", MsgBoxStyle.Exclamation)
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' Sleep(10000) sits between the configuration write and the self-cal command, on the UI
        ' thread, so the form does not respond until it returns.
        Sleep(10000)

        ftStatus = Command_SELF_CAL_VALNOTRA16xx_100R(dserial)
        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("100R  Cal did not work due to communication error")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' ToolStripButton1_Click is called directly with sender 1 and no event args, and only
        ' after a successful self-cal.
        ToolStripButton1_Click(1, Nothing)
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
Handler:
        MsgBox("100 R  Cal did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

    End Sub

    ''' <summary>
    ''' Self-calibrates the millivolt input at 0 mV, using the same config as the 50mV button.
    ''' </summary>
    Private Sub ButtonCal0mV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal0mV.Click
        Dim ftStatus As FT_ERRORS
        Dim data2 As CONFIG_DATA = Nothing
        On Error GoTo Handler
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' Fixed millivolt input setup: tc_code 7, units 2, range 0 to 50, and no trims.
        data2.tc_code = 7
        data2.up_scale = 1
        data2.units = 2
        data2.spare = 0
        data2.low_range = 0
        data2.high_range = 50
        data2.low_trim = 0
        data2.high_trim = 0
        ftStatus = Command_WRITE_VALNOTRA16X0_CONFIG(dserial, data2)
        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("device did not load correctly to mV input, check device is connected", MsgBoxStyle.Exclamation)
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Sleep(10000)

        ftStatus = Command_SELF_CAL_VALNOTRA16xx_0mV(dserial)
        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("0mV  Cal did not work due to communication error")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ToolStripButton1_Click(1, Nothing)
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
Handler:
        MsgBox("0mV  Cal did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub

    ''' <summary>
    ''' Same resistance configuration and pause as the 100R button, followed by the 300R self-cal
    ''' command.
    ''' </summary>
    Private Sub ButtonCal300R_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal300R.Click
        Dim ftStatus As FT_ERRORS
        Dim data2 As CONFIG_DATA = Nothing
        On Error GoTo Handler
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        data2.tc_code = 8
        data2.up_scale = 1
        data2.units = 0
        data2.spare = 0
        data2.low_range = 0
        data2.high_range = 555.68
        data2.low_trim = 0
        data2.high_trim = 0
        ftStatus = Command_WRITE_VALNOTRA16X0_CONFIG(dserial, data2)
        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("device did not load correctly to ohms input, check device is connected", MsgBoxStyle.Exclamation)
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Sleep(10000)

        ftStatus = Command_SELF_CAL_VALNOTRA16xx_300R(dserial)
        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("300R  Cal did not work due to communication error")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ToolStripButton1_Click(1, Nothing)
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
Handler:
        MsgBox("300 R  Cal did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub

    ''' <summary>
    ''' Same millivolt configuration and pause as the 0mV button, followed by the 50mV self-cal
    ''' command.
    ''' </summary>
    Private Sub ButtonCal50mV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal50mV.Click
        Dim ftStatus As FT_ERRORS
        Dim data2 As CONFIG_DATA = Nothing
        On Error GoTo Handler
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        data2.tc_code = 7
        data2.up_scale = 1
        data2.units = 2
        data2.spare = 0
        data2.low_range = 0
        data2.high_range = 50
        data2.low_trim = 0
        data2.high_trim = 0
        ftStatus = Command_WRITE_VALNOTRA16X0_CONFIG(dserial, data2)
        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("device did not load correctly to mV input, check device is connected", MsgBoxStyle.Exclamation)
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Sleep(10000)

        ftStatus = Command_SELF_CAL_VALNOTRA16xx_50mV(dserial)
        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("50mV  Cal did not work due to communication error")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ToolStripButton1_Click(1, Nothing)
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
Handler:
        MsgBox("50mV  Cal did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub

    ''' <summary>
    ''' Shows only a fixed text message; no file or link is opened.
    ''' </summary>
    Private Sub Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Help.Click
        Dim msg As String

        msg = "For additional help please refer to suppliers web site for the latest issue data sheet and user manual. Web site address is printed on the product label."

        MessageBox.Show(msg)
    End Sub

    ''' <summary>
    ''' Hover swaps the power icon to red, and MouseLeave swaps it back.
    ''' </summary>
    Private Sub ToolStripButton1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseEnter
        ToolStripButton1.Image = My.Resources.power26_red
    End Sub

    Private Sub ToolStripButton1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseLeave
        ToolStripButton1.Image = My.Resources.power26
    End Sub

    ''' <summary>
    ''' Each tick swaps the write icon and flips writeicon. At the 200 ms interval set on hover, one
    ''' full blink takes 400 ms.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        If writeicon = True Then
            ToolStripButtonWrite.Image = My.Resources.download61_blue
        Else
            ToolStripButtonWrite.Image = My.Resources.download61_blue_no_arrow
        End If
        writeicon = Not (writeicon)
    End Sub

    ''' <summary>
    ''' The blink runs only while the pointer is over the write button.
    ''' </summary>
    Private Sub ToolStripButtonWrite_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseEnter
        Timer2.Enabled = True
        Timer2.Interval = 200
    End Sub

    Private Sub ToolStripButtonWrite_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseLeave
        ' Stopping the timer can leave either frame showing, so the plain icon is set explicitly.
        Timer2.Enabled = False
        ToolStripButtonWrite.Image = My.Resources.download61

    End Sub

    ''' <summary>
    ''' Read-button blink, the same pattern as Timer2 but using readicon.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        If readicon = True Then
            ToolStripButtonRead.Image = My.Resources.upload36_blue_no_arrow
        Else
            ToolStripButtonRead.Image = My.Resources.upload36
        End If
        readicon = Not (readicon)
    End Sub

    Private Sub ToolStripButtonRead_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.MouseEnter
        Timer3.Enabled = True
        Timer3.Interval = 200
    End Sub

    Private Sub ToolStripButtonRead_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.MouseLeave
        ' Restores the plain read icon whichever frame was showing when the timer stopped.
        Timer3.Enabled = False
        ToolStripButtonRead.Image = My.Resources.upload36
    End Sub

    ''' <summary>
    ''' Scan icon blink while recording; ButtonScreen starts it and ButtonHalt stops it.
    ''' </summary>
    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        If recordicon = True Then
            ToolStripButtonScan.Image = My.Resources.record8red
        Else
            ToolStripButtonScan.Image = My.Resources.record8withoutcircle
        End If
        recordicon = Not (recordicon)
    End Sub

    Private Sub ToolStripButtonScan_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.MouseEnter
        ' While recording, Timer4 replaces this hover image on its next tick.
        ToolStripButtonScan.Image = My.Resources.record8red

    End Sub

    Private Sub ToolStripButtonScan_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.MouseLeave
        ToolStripButtonScan.Image = My.Resources.record8
    End Sub

    Private Sub ButtonScreen_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonScreen.MouseEnter
        ButtonScreen.Image = My.Resources.player4_green
    End Sub

    Private Sub ButtonScreen_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonScreen.MouseLeave
        ButtonScreen.Image = My.Resources.player4
    End Sub


    Private Sub ToolStripButton1WorkingSave_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseEnter
        ToolStripButton1WorkingSave.ForeColor = Color.Blue
    End Sub

    Private Sub ToolStripButton1WorkingSave_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseLeave
        ToolStripButton1WorkingSave.ForeColor = Color.Black
    End Sub

    Private Sub ToolStripButton1WorkingLoad_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseEnter
        ' Changes only black to blue, so any other colour given to this button is left as it is.
        If ToolStripButton1WorkingLoad.ForeColor = Color.Black Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Blue
        Else

        End If
    End Sub

    Private Sub ToolStripButton1WorkingLoad_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseLeave
        ' Reverses only the hover colour, leaving any other colour in place.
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
    ''' Alternates the warning icon between two sync images on each tick.
    ''' </summary>
    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        If sync = True Then
            ToolStripWarning.Image = My.Resources.synchronization5_red
        Else
            ToolStripWarning.Image = My.Resources.synchronization5_red_90
        End If
        sync = Not (sync)
    End Sub

    ''' <summary>
    ''' Fires whenever Visible changes; setting it to True when it is already True does not raise it
    ''' again.
    ''' </summary>
    Private Sub ToolStripWarning_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripWarning.VisibleChanged
        Timer5.Interval = 200
        Timer5.Enabled = True
    End Sub
    Private Sub ToolStripButtonFileLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileLoad.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        ' The file is loaded into the configuration first, so config_to_editor then shows the
        ' loaded values.
        get_VALNOTRA710_xml(False, VALNOTRA710_MODEL)
        config_to_editor()
        Me.Cursor = Cursors.Default
        ' The loaded values are only in the editor, not on the device, so the warning is shown.
        ToolStripWarning.Visible = True
        Timer1.Enabled = True

    End Sub

    Private Sub ToolStripButtonFileSave_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.Click
        Me.Cursor = Cursors.WaitCursor
        ' Moving focus makes the control being edited lose focus, so a value typed into a
        ' NumericUpDown is committed before editorToconfig reads it.
        cboTypeEdit.Focus()
        editorToconfig()
        ' Saves the configuration that editorToconfig has just built from the editor.
        Save_VALNOTRA710_Xml(False, VALNOTRA710_MODEL)
        Me.Cursor = Cursors.Default
        ToolStripWarning.Visible = True

    End Sub

    Private Sub ToolStripButtonFileSave_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseEnter
        ToolStripButtonFileSave.Image = My.Resources.floppy1_blue
    End Sub

    Private Sub ToolStripButtonFileSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseLeave
        ToolStripButtonFileSave.Image = My.Resources.floppy1
    End Sub

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub
End Class
