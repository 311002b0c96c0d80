' Runs four resistance calibration points and drives the hover and blink effects of the form's
' toolbar icons. Each calibration click pauses Timer1 and shows the wait cursor. It then sends
' Command_SELF_CAL_INPUT_POINT for dserial with a point index from 0 to 3, and shows ButtonScreen
' only when that command returns a failed status. The icon handlers swap images or colours on
' MouseEnter and MouseLeave. Timer2, Timer3, Timer4 and Timer5 each flip a shared Boolean
' (writeicon, readicon, recordicon, sync) on every tick, which alternates an icon between two
' images.
Partial Public Class TTR_HTR_V

    Inherits System.Windows.Forms.Form

    Private Sub ButtonCal50R_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal50R.Click

        ' Any exception in the body jumps to CatchOpenError, which turns Timer1 back on and
        ' restores the cursor but leaves ButtonScreen's visibility as the previous click set it.
        On Error GoTo CatchOpenError
        ' Timer1 stays stopped for the whole request so its Tick handler cannot run during the
        ' calibration exchange; both exit paths switch it back on.
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Sleep(100)
        Dim status As FT_ERRORS
        ' This button sends point index 0; the 500R, 2000R and 10000R buttons send 1, 2 and 3 and
        ' are otherwise identical.
        status = Command_SELF_CAL_INPUT_POINT(dserial, 0)
        ' Only a returned status other than FT_OK is treated as a communication failure; its
        ' message differs from the exception path's, so the two causes can be told apart.
        If status <> FT_OK Then
            MsgBox(" Cal 50R did not work due to communication error")
            ' ButtonScreen is shown after a failed status and hidden after a successful one, so
            ' its visibility reflects the last calibration click that returned normally.
            ButtonScreen.Visible = True
        Else
            ButtonScreen.Visible = False
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
CatchOpenError:
        MsgBox(" Cal 50R did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' The handler ends here, so a thrown error skips the rest of the body.
        Exit Sub


    End Sub

    Private Sub ButtonCal500R_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal500R.Click

        On Error GoTo CatchOpenError
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Sleep(100)
        Dim status As FT_ERRORS
        ' Index 1 of the four calibration points; the failure handling matches the 50R handler.
        status = Command_SELF_CAL_INPUT_POINT(dserial, 1)
        If status <> FT_OK Then
            MsgBox(" Cal 500R did not work due to communication error")
            ButtonScreen.Visible = True
        Else
            ButtonScreen.Visible = False
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
CatchOpenError:
        MsgBox(" Cal 500R did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

    End Sub

    Private Sub ButtonCal2000R_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal2000R.Click

        On Error GoTo CatchOpenError
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Sleep(100)
        Dim status As FT_ERRORS
        status = Command_SELF_CAL_INPUT_POINT(dserial, 2)
        If status <> FT_OK Then
            MsgBox(" Cal 2000R did not work due to communication error")
            ButtonScreen.Visible = True
        Else
            ButtonScreen.Visible = False
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
CatchOpenError:
        MsgBox(" Cal 2000R  did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

    End Sub

    Private Sub ButtonCal10000R_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal10000R.Click

        On Error GoTo CatchOpenError
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Sleep(100)
        Dim status As FT_ERRORS
        status = Command_SELF_CAL_INPUT_POINT(dserial, 3)
        If status <> FT_OK Then
            MsgBox(" Cal 10000R did not work due to communication error")
            ButtonScreen.Visible = True
        Else
            ButtonScreen.Visible = False
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
CatchOpenError:
        MsgBox(" Cal 10000R did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

    End Sub

    Private Sub ToolStripButton1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseEnter
        ToolStripButton1.Image = My.Resources.power26_red
    End Sub

    Private Sub ToolStripButton1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseLeave
        ToolStripButton1.Image = My.Resources.power26
    End Sub

    ''' <summary>
    ''' Each tick shows one of two images and flips writeicon, so at the 200 ms interval set on
    ''' hover the icon completes a full blink every 400 ms.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        If writeicon Then
            ToolStripButtonWrite.Image = My.Resources.download61_blue
        Else
            ToolStripButtonWrite.Image = My.Resources.download61_blue_no_arrow
        End If
        ' writeicon is not reset on MouseLeave, so the next hover resumes from whichever image
        ' would have come next.
        writeicon = Not writeicon
    End Sub

    Private Sub ToolStripButtonWrite_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseEnter
        ' Hovering starts the blink that Timer2_Tick performs; MouseLeave stops it.
        Timer2.Enabled = True
        Timer2.Interval = 200
    End Sub

    Private Sub ToolStripButtonWrite_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseLeave
        ' The timer is disabled before the plain image is set, so the icon ends on download61
        ' whatever phase the blink was in.
        Timer2.Enabled = False
        ToolStripButtonWrite.Image = My.Resources.download61
    End Sub

    ''' <summary>
    ''' The read button uses the same two-phase blink as Timer2_Tick, driven by readicon.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        If readicon Then
            ToolStripButtonRead.Image = My.Resources.upload36_blue_no_arrow
        Else
            ToolStripButtonRead.Image = My.Resources.upload36
        End If
        readicon = Not readicon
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
    ''' Flips recordicon on each tick to alternate the scan icon; the scan hover handlers below set
    ''' fixed images and do not start Timer4.
    ''' </summary>
    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        If recordicon Then
            ToolStripButtonScan.Image = My.Resources.record8red
        Else
            ToolStripButtonScan.Image = My.Resources.record8withoutcircle
        End If
        recordicon = Not recordicon
    End Sub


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
        ' The colour changes only between black and blue, so hovering leaves any other ForeColor
        ' given to this button untouched; the empty Else branches do nothing.
        If ToolStripButton1WorkingLoad.ForeColor = Color.Black Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Blue
        Else
        End If
    End Sub

    Private Sub ToolStripButton1WorkingLoad_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseLeave
        If ToolStripButton1WorkingLoad.ForeColor = Color.Blue Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Black
        Else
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
    ''' Each tick alternates the warning icon between two synchronization images and flips sync.
    ''' </summary>
    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        If sync Then
            Warning.Image = My.Resources.synchronization5_red
        Else
            Warning.Image = My.Resources.synchronization5_red_90
        End If
        sync = Not sync
    End Sub

    ''' <summary>
    ''' Starts the 200 ms blink on every visibility change, hiding as well as showing; no handler in
    ''' this class disables Timer5.
    ''' </summary>
    Private Sub Warning_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Warning.VisibleChanged
        Timer5.Interval = 200
        Timer5.Enabled = True
    End Sub

    Private Sub ToolStripButtonFileSave_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseEnter
        ToolStripButtonFileSave.Image = My.Resources.floppy1_blue
    End Sub

    Private Sub ToolStripButtonFileSave_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseLeave
        ToolStripButtonFileSave.Image = My.Resources.floppy1
    End Sub

End Class
