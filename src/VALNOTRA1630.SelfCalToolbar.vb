' Runs single-point self-calibrations of a device connected over a USB FTDI link, and animates the
' form's toolbar icons on hover. Each calibration handler stops Timer1, writes a fixed input
' configuration with Command_WRITE_VALNOTRA16X0_CONFIG for the device in dserial, pauses, sends
' one self-cal command, then calls ToolStripButton1_Click and restarts Timer1. The hover handlers
' swap a control's image or fore colour on enter and restore it on leave. Timer2 to Timer5 each
' flip a shared Boolean flag on every tick, so the matching icon alternates between two images.
Imports System
Imports System.Threading
Imports System.Resources.ResourceManager
Partial Public Class VALNOTRA1630
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Calibrates the 50 mV point in three ordered steps: configure the input, wait, then send the
    ''' self-cal command. Each step runs only if the one before it returned FT_OK, so a failed
    ''' configuration write never reaches the calibration command.
    ''' </summary>
    Private Sub ButtonCal50mV_Click(sender As Object, e As System.EventArgs) Handles ButtonCal50mV.Click
        Dim VSEM16xx_CONFIG As USB_FTDI.CONFIG_DATA
        Dim ftstatus As FT_ERRORS
        ' Any runtime error from here on jumps to noworky, which shows a generic failure message
        ' instead of the step-specific ones below.
        On Error GoTo noworky
        ' Timer1 is stopped for the whole sequence, and every exit path below, including the error
        ' label, turns it back on and restores the cursor. Any new early exit must do the same, or
        ' Timer1 stays off.
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        ' The structure is filled field by field with fixed values; here high_range is 50 and
        ' low_range is 0, while the mA handlers use 20 and different tc_code and units values.
        VSEM16xx_CONFIG.tc_code = 7
        VSEM16xx_CONFIG.up_scale = 1
        VSEM16xx_CONFIG.units = 2
        VSEM16xx_CONFIG.spare = 0
        VSEM16xx_CONFIG.low_range = 0
        VSEM16xx_CONFIG.high_range = 50
        VSEM16xx_CONFIG.low_trim = 0
        VSEM16xx_CONFIG.high_trim = 0
        ' The configuration must succeed before calibrating, because the self-cal command assumes
        ' the device is already set to the matching input.
        ftstatus = USB_FTDI.Command_WRITE_VALNOTRA16X0_CONFIG(dserial, VSEM16xx_CONFIG)
        If (ftstatus <> FT_ERRORS.FT_OK) Then
            MsgBox("device did not load correctly to mV input, check device is connected", MsgBoxStyle.Exclamation)
            Timer1.Enabled = True
            Cursor = Cursors.Default
            Exit Sub
        End If
        ' This pause separates the configuration write from the calibration command, and the UI
        ' thread is held for its whole length.
        Sleep(10000)
        ftstatus = USB_FTDI.Command_SELF_CAL_VALNOTRA16xx_50mV(dserial)
        If (ftstatus <> FT_ERRORS.FT_OK) Then
            MsgBox("50mV  Cal did not work due to communication error")
            Timer1.Enabled = True
            Cursor = Cursors.Default
            Exit Sub
        End If
        ' After a successful calibration, the ToolStripButton1 click handler is reused with 1 as
        ' sender and no event arguments.
        ToolStripButton1_Click(1, Nothing)
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
' Reached only through On Error, for example if building the configuration or one of the device
' calls throws rather than returning a status.
noworky:
        MsgBox("50mV  Cal did not work")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        ' Exit Sub leaves the handler here, so the steps after the one that raised the error
        ' do not run once this message is dismissed.
        Exit Sub
    End Sub

    ''' <summary>
    ''' Calibrates the 0 mA point. The configuration it writes (tc_code 9, units 0, range 0 to 20)
    ''' is the same as in the 20 mA handler, so the two differ only in the self-cal command they
    ''' send.
    ''' </summary>
    Private Sub ButtonCal0mA_Click(sender As Object, e As System.EventArgs) Handles ButtonCal0mA.Click
        Dim VSEM16xx_CONFIG As USB_FTDI.CONFIG_DATA
        Dim ftstatus As FT_ERRORS
        On Error GoTo noworky
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        VSEM16xx_CONFIG.tc_code = 9
        VSEM16xx_CONFIG.up_scale = 1
        VSEM16xx_CONFIG.units = 0
        VSEM16xx_CONFIG.spare = 0
        VSEM16xx_CONFIG.low_range = 0
        VSEM16xx_CONFIG.high_range = 20
        VSEM16xx_CONFIG.low_trim = 0
        VSEM16xx_CONFIG.high_trim = 0
        ftstatus = USB_FTDI.Command_WRITE_VALNOTRA16X0_CONFIG(dserial, VSEM16xx_CONFIG)
        If (ftstatus <> FT_ERRORS.FT_OK) Then
            MsgBox("device did not load correctly to mA input, check device is connected", MsgBoxStyle.Exclamation)
            Timer1.Enabled = True
            Cursor = Cursors.Default
            Exit Sub
        End If
        Sleep(10000)
        ' Only this command distinguishes the low-current point from the 20 mA one.
        ftstatus = USB_FTDI.Command_SELF_CAL_VALNOTRA16xx_0mA(dserial)
        If (ftstatus <> FT_ERRORS.FT_OK) Then
            MsgBox("0mA  Cal did not work due to communication error")
            Timer1.Enabled = True
            Cursor = Cursors.Default
            Exit Sub
        End If
        ToolStripButton1_Click(1, Nothing)
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
noworky:
        MsgBox("0mA  Cal did not work")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
    End Sub

    ''' <summary>
    ''' Calibrates the 20 mA point, using the same configure, wait and calibrate order and the same
    ''' cleanup on every exit as the 0 mA handler.
    ''' </summary>
    Private Sub ButtonCal20mA_Click(sender As Object, e As System.EventArgs) Handles ButtonCal20mA.Click
        Dim VSEM16xx_CONFIG As USB_FTDI.CONFIG_DATA
        Dim ftstatus As FT_ERRORS
        On Error GoTo noworky
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        VSEM16xx_CONFIG.tc_code = 9
        VSEM16xx_CONFIG.up_scale = 1
        VSEM16xx_CONFIG.units = 0
        VSEM16xx_CONFIG.spare = 0
        VSEM16xx_CONFIG.low_range = 0
        VSEM16xx_CONFIG.high_range = 20
        VSEM16xx_CONFIG.low_trim = 0
        VSEM16xx_CONFIG.high_trim = 0
        ftstatus = USB_FTDI.Command_WRITE_VALNOTRA16X0_CONFIG(dserial, VSEM16xx_CONFIG)
        If (ftstatus <> FT_ERRORS.FT_OK) Then
            MsgBox("device did not load correctly to mA input, check device is connected", MsgBoxStyle.Exclamation)
            Timer1.Enabled = True
            Cursor = Cursors.Default
            Exit Sub
        End If
        Sleep(10000)
        ' This self-cal command runs only after the 0-to-20 mA configuration has loaded with
        ' FT_OK.
        ftstatus = USB_FTDI.Command_SELF_CAL_VALNOTRA16xx_20mA(dserial)
        If (ftstatus <> FT_ERRORS.FT_OK) Then
            MsgBox("20mA  Cal did not work due to communication error")
            Timer1.Enabled = True
            Cursor = Cursors.Default
            Exit Sub
        End If
        ToolStripButton1_Click(1, Nothing)
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
noworky:
        MsgBox("20mA  Cal did not work")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
    End Sub

    ''' <summary>
    ''' The power button shows a red icon while hovered and goes back to the plain icon on
    ''' MouseLeave.
    ''' </summary>
    Private Sub ToolStripButton1_MouseEnter(sender As Object, e As System.EventArgs) Handles ToolStripButton1.MouseEnter
        ToolStripButton1.Image = My.Resources.power26_red
    End Sub

    Private Sub ToolStripButton1_MouseLeave(sender As Object, e As System.EventArgs) Handles ToolStripButton1.MouseLeave
        ToolStripButton1.Image = My.Resources.power26
    End Sub

    ''' <summary>
    ''' Each tick picks an image from writeicon and then inverts the flag. With the 200 ms interval
    ''' set on hover, the write icon swaps images every 200 ms.
    ''' </summary>
    Private Sub Timer2_Tick(sender As System.Object, e As System.EventArgs) Handles Timer2.Tick
        If writeicon = True Then
            ToolStripButtonWrite.Image = My.Resources.download61_blue
        Else
            ToolStripButtonWrite.Image = My.Resources.download61_blue_no_arrow
        End If
        writeicon = Not writeicon
    End Sub
    ''' <summary>
    ''' Hovering starts the blink; Timer2 keeps ticking until the pointer leaves.
    ''' </summary>
    Private Sub ToolStripButtonWrite_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseEnter
        Timer2.Enabled = True
        Timer2.Interval = 200
    End Sub
    ''' <summary>
    ''' The timer is stopped before the default image is set, so a late tick cannot leave one of the
    ''' blink images showing.
    ''' </summary>
    Private Sub ToolStripButtonWrite_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseLeave
        Timer2.Enabled = False
        ToolStripButtonWrite.Image = My.Resources.download61
    End Sub


    ''' <summary>
    ''' Works like Timer2_Tick, but for the read button, alternating the two images on readicon.
    ''' </summary>
    Private Sub Timer3_Tick(sender As System.Object, e As System.EventArgs) Handles Timer3.Tick
        If readicon = True Then
            ToolStripButtonRead.Image = My.Resources.upload36_blue_no_arrow
        Else
            ToolStripButtonRead.Image = My.Resources.upload36
        End If
        readicon = Not readicon
    End Sub
    Private Sub ToolStripButtonRead_MouseEnter(sender As Object, e As EventArgs) Handles ToolStripButtonRead.MouseEnter
        Timer3.Enabled = True
        Timer3.Interval = 200
    End Sub

    ''' <summary>
    ''' Stops the read blink and always ends on the plain upload image, whichever phase was showing.
    ''' </summary>
    Private Sub ToolStripButtonRead_MouseLeave(sender As Object, e As EventArgs) Handles ToolStripButtonRead.MouseLeave
        Timer3.Enabled = False
        ToolStripButtonRead.Image = My.Resources.upload36
    End Sub


    ''' <summary>
    ''' Alternates the scan button between the red and circle-less record images by flipping
    ''' recordicon on each tick.
    ''' </summary>
    Private Sub Timer4_Tick(sender As System.Object, e As System.EventArgs) Handles Timer4.Tick
        If recordicon = True Then
            ToolStripButtonScan.Image = My.Resources.record8red
        Else
            ToolStripButtonScan.Image = My.Resources.record8withoutcircle
        End If
        recordicon = Not recordicon
    End Sub
    ''' <summary>
    ''' Unlike the write and read buttons, hovering here sets one static red image rather than
    ''' starting a timer.
    ''' </summary>
    Private Sub ToolStripButtonScan_MouseEnter(sender As Object, e As EventArgs) Handles ToolStripButtonScan.MouseEnter
        ToolStripButtonScan.Image = My.Resources.record8red
    End Sub

    Private Sub ToolStripButtonScan_MouseLeave(sender As Object, e As EventArgs) Handles ToolStripButtonScan.MouseLeave
        ToolStripButtonScan.Image = My.Resources.record8
    End Sub
    Private Sub ButtonScreen_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonScreen.MouseEnter
        ButtonScreen.Image = My.Resources.player4_green
    End Sub
    Private Sub ButtonScreen_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonScreen.MouseLeave
        ButtonScreen.Image = My.Resources.player4
    End Sub

    Private Sub ToolStripButton1WorkingSave_MouseEnter(sender As Object, e As EventArgs) Handles ToolStripButton1WorkingSave.MouseEnter
        ToolStripButton1WorkingSave.ForeColor = Color.Blue
    End Sub
    Private Sub ToolStripButton1WorkingSave_MouseLeave(sender As Object, e As EventArgs) Handles ToolStripButton1WorkingSave.MouseLeave
        ToolStripButton1WorkingSave.ForeColor = Color.Black
    End Sub
    Private Sub ToolStripButton1WorkingLoad_MouseEnter(sender As Object, e As EventArgs) Handles ToolStripButton1WorkingLoad.MouseEnter
        ' The colour changes only from black to blue, so any other fore colour set on this button
        ' is kept while hovering.
        If ToolStripButton1WorkingLoad.ForeColor = Color.Black Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Blue
        End If
    End Sub
    Private Sub ToolStripButton1WorkingLoad_MouseLeave(sender As Object, e As EventArgs) Handles ToolStripButton1WorkingLoad.MouseLeave
        ' Reverts only the hover blue; a non-blue colour stays as it is when the pointer leaves.
        If ToolStripButton1WorkingLoad.ForeColor = Color.Blue Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Black
        End If
    End Sub

    Private Sub Help_MouseEnter(sender As Object, e As EventArgs) Handles Help.MouseEnter
        Help.Image = My.Resources.question3blue
    End Sub

    Private Sub Help_MouseLeave(sender As Object, e As EventArgs) Handles Help.MouseLeave
        Help.Image = My.Resources.question3
    End Sub
    Private Sub READPROCESS_MouseEnter(sender As Object, e As EventArgs) Handles READPROCESS.MouseEnter
        READPROCESS.Image = My.Resources.teacherreading_red
    End Sub

    Private Sub READPROCESS_MouseLeave(sender As Object, e As EventArgs) Handles READPROCESS.MouseLeave
        READPROCESS.Image = My.Resources.teacherreading
    End Sub

    ''' <summary>
    ''' Spins the warning icon by swapping between the upright and 90-degree red images as sync is
    ''' flipped on each tick.
    ''' </summary>
    Private Sub Timer5_Tick(sender As System.Object, e As System.EventArgs) Handles Timer5.Tick
        If sync = True Then
            ToolStripWarning.Image = My.Resources.synchronization5_red
        Else
            ToolStripWarning.Image = My.Resources.synchronization5_red_90
        End If
        sync = Not sync
    End Sub

    ''' <summary>
    ''' Runs when the warning becomes visible and also when it is hidden; in both cases it sets a
    ''' 200 ms interval and starts Timer5.
    ''' </summary>
    Private Sub ToolStripWarning_VisibleChanged(sender As Object, e As EventArgs) Handles ToolStripWarning.VisibleChanged
        Timer5.Interval = 200
        Timer5.Enabled = True
    End Sub
    ''' <summary>
    ''' The floppy save button turns blue on hover, and MouseLeave puts back the default image.
    ''' </summary>
    Private Sub ToolStripButtonFileSave_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseEnter
        ToolStripButtonFileSave.Image = My.Resources.floppy1_blue
    End Sub

    Private Sub ToolStripButtonFileSave_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseLeave
        ToolStripButtonFileSave.Image = My.Resources.floppy1
    End Sub
End Class
