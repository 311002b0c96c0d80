' Runs a 20 mA self-calibration of the connected device and animates the form's toolbar icons. The
' calibration handler writes a fixed configuration, waits, triggers the self-cal command, and on
' success calls ToolStripButton1_Click. It stops Timer1 and shows a wait cursor for the whole
' sequence. The other handlers swap images or colours on mouse enter and leave. Timers 2 to 5 make
' icons blink by flipping a shared Boolean field on each tick and choosing an image from it.
Imports System.Threading

Partial Public Class VALNOTRA1620
    Inherits System.Windows.Forms.Form

#Region "CALIBRATOR"

    ''' <summary>
    ''' Runs four steps in order: write the configuration, wait, send the self-cal command, then run
    ''' ToolStripButton1_Click. Any failure stops the sequence at that step, so self-cal never runs
    ''' unless the configuration write returned FT_OK.
    ''' </summary>
    Private Sub ButtonCal20mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal20mA.Click

        Dim cal_Buff As New CONFIG_DATA

        ' Any runtime error jumps to outit. The handler shows the message and leaves the sub, so
        ' no later step runs after a failure.
        On Error GoTo outit
        ' Timer1 stays off until the sequence ends. Each exit path, including the error handler,
        ' turns it back on and resets the cursor, so any new exit path must do the same.
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' Sets a range of 0 to 20 with both trims at zero. The failure message below treats this
        ' write as putting the device into mA input mode.
        cal_Buff.tc_code = 9
        cal_Buff.up_scale = 1
        cal_Buff.units = 0
        cal_Buff.spare = 0
        cal_Buff.low_range = 0
        cal_Buff.high_range = 20
        cal_Buff.low_trim = 0
        cal_Buff.high_trim = 0

        Dim Status As FT_ERRORS
        ' Both device commands report failure through an FT_ERRORS return value rather than an
        ' exception, so each result is checked explicitly. A thrown error is caught only by the On
        ' Error handler.
        Status = Command_WRITE_VALNOTRA16X0_CONFIG(dserial, cal_Buff)

        If Status <> FT_ERRORS.FT_OK Then
            MsgBox("device did not load correctly to mA input, check device is connected", MsgBoxStyle.Exclamation)
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Call Sleep(10000) '10 seconds for settling

        ' Sent only after the configuration write succeeded and the settling wait finished.
        Status = Command_SELF_CAL_VALNOTRA16xx_20mA(dserial)

        If Status <> FT_ERRORS.FT_OK Then
            MsgBox("20mA  Cal did not work due to communication error")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        Else
            ' Passes 1 as sender and Nothing as e, so ToolStripButton1_Click must not depend on
            ' either argument.
            Call ToolStripButton1_Click(1, Nothing)

            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
        End If
        Exit Sub

' Reached only through On Error. It gives a generic message because the step that failed is not
' recorded.
outit:
        MsgBox("20mA  Cal did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub

#End Region

    ''' <summary>
    ''' The hover handlers here show a highlighted image on enter and restore the plain image on
    ''' leave.
    ''' </summary>
    Private Sub ToolStripButton1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseEnter
        ToolStripButton1.Image = My.Resources.power26_red
    End Sub

    Private Sub ToolStripButton1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseLeave
        ToolStripButton1.Image = My.Resources.power26
    End Sub

    ''' <summary>
    ''' Each tick shows one of two images and then inverts writeicon. At a 200 ms interval this
    ''' gives a blink cycle of 400 ms.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        If writeicon = True Then
            ToolStripButtonWrite.Image = My.Resources.download61_blue
        Else
            ToolStripButtonWrite.Image = My.Resources.download61_blue_no_arrow
        End If
        writeicon = (Not writeicon)
    End Sub

    Private Sub ToolStripButtonWrite_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseEnter
        ' Hovering starts the blink. writeicon keeps its last value between hovers, so a new hover
        ' may begin on either image.
        Timer2.Enabled = True
        Timer2.Interval = 200
    End Sub

    Private Sub ToolStripButtonWrite_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseLeave
        ' Stops blinking and sets the plain image directly, whichever phase the last tick left
        ' showing.
        Timer2.Enabled = False
        ToolStripButtonWrite.Image = My.Resources.download61
    End Sub


    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        If readicon = True Then
            ToolStripButtonRead.Image = My.Resources.upload36_blue_no_arrow
        Else
            ToolStripButtonRead.Image = My.Resources.upload36
        End If
        readicon = (Not readicon)
    End Sub

    Private Sub ToolStripButtonRead_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.MouseEnter
        Timer3.Enabled = True
        Timer3.Interval = 200
    End Sub

    Private Sub ToolStripButtonRead_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.MouseLeave
        Timer3.Enabled = False
        ToolStripButtonRead.Image = My.Resources.upload36
    End Sub

    ''' <summary>
    ''' Works like the write and read blinkers, toggling recordicon, but no handler shown here
    ''' starts or stops Timer4.
    ''' </summary>
    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        If recordicon = True Then
            ToolStripButtonScan.Image = My.Resources.record8red
        Else
            ToolStripButtonScan.Image = My.Resources.record8withoutcircle
        End If
        recordicon = (Not recordicon)

    End Sub

    ''' <summary>
    ''' Unlike the write and read buttons, the scan button swaps a static image on hover instead of
    ''' starting its blink timer.
    ''' </summary>
    Private Sub ToolStripButtonScan_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.MouseEnter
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

        ' Changes the colour only if it is currently black, and the leave handler reverts only
        ' from blue. Any other colour set elsewhere therefore survives hovering.
        If ToolStripButton1WorkingLoad.ForeColor = Color.Black Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Blue
        End If

    End Sub

    Private Sub ToolStripButton1WorkingLoad_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseLeave

        If ToolStripButton1WorkingLoad.ForeColor = Color.Blue Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Black
        End If

    End Sub

    Private Sub Help_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Help.MouseEnter
        Help.Image = My.Resources.question3blue
    End Sub

    Private Sub Help_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Help.MouseLeave
        Help.Image = My.Resources.question3
    End Sub

    Private Sub READPROCESS_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.MouseEnter
        READPROCESS.Image = My.Resources.teacherreading_red
    End Sub

    Private Sub READPROCESS_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.MouseLeave
        READPROCESS.Image = My.Resources.teacherreading
    End Sub

    ''' <summary>
    ''' Alternates ToolStripWarning between two images every tick, toggling the shared sync field.
    ''' </summary>
    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        If sync = True Then
            ToolStripWarning.Image = My.Resources.synchronization5_red
        Else
            ToolStripWarning.Image = My.Resources.synchronization5_red_90
        End If
        sync = (Not sync)
    End Sub

    Private Sub ToolStripWarning_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripWarning.VisibleChanged
        ' VisibleChanged fires when the item is shown and also when it is hidden, and both cases
        ' start Timer5. No handler in this code disables it.
        Timer5.Interval = 200
        Timer5.Enabled = True
    End Sub

    ''' <summary>
    ''' The save and help buttons follow the same pattern, with a highlighted image on enter and the
    ''' plain one on leave.
    ''' </summary>
    Private Sub ToolStripButtonFileSave_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseEnter
        ToolStripButtonFileSave.Image = My.Resources.floppy1_blue
    End Sub

    Private Sub ToolStripButtonFileSave_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseLeave
        ToolStripButtonFileSave.Image = My.Resources.floppy1
    End Sub
End Class
