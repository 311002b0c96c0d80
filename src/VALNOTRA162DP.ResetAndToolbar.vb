' Handles the form's factory reset and resistor self-calibration buttons, plus the hover effects
' on the toolbar. The reset and calibration handlers stop Timer1 and show a wait cursor while they
' talk to the device, then restore both on the exit paths that follow. A failed reset shows the
' Warning label, and its VisibleChanged handler starts Timer5 blinking the sync icon. Timers 2, 3
' and 5 flash their icons by flipping a form-level Boolean on each 200 ms tick. The other hover
' handlers swap an image or ForeColor on MouseEnter and put it back on MouseLeave.
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Threading

Partial Public Class VALNOTRA162DP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Restores factory settings in three stages: DefaultToEditor loads the default product
    ''' settings into the editor, editorToconfig builds the configuration from the editor, and
    ''' config_to_device sends it to the device. The warning text is cleared only when both later
    ''' routines return False.
    ''' </summary>
    Private Sub ButtonFactoryReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFactoryReset.Click
        ' Timer1 stays off until one of the two exits below turns it back on.
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        ' if timer is triggered during a download there could be a problem as the download is not complete until config is re-ceated
        'so domt let it happen.


        DefaultToEditor() ' read default product settings over sunbsequent configuartion read
        ' The error handler is set after DefaultToEditor, so only errors from clear_process_data
        ' onwards jump to err_ren.
        On Error GoTo err_ren
        clear_process_data()
        Dim ret1 As Boolean
        ret1 = editorToconfig()
        ' A True result skips the Else branch and falls straight through to err_ren, so here True
        ' is handled as a failed conversion.
        If (ret1) Then 'editor to config worked?
        Else
            ret1 = config_to_device()
            If (ret1) Then
                ' A True result from sending the configuration is also treated as failure.
                GoTo err_ren
            End If


            ' Success path: polling resumes and any earlier UPDATE DEVICE text is cleared.
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Warning.Text = ""
            Exit Sub

        End If
' Reached by a runtime error or by a True result from either routine.
err_ren:
        MsgBox("error loading data")
            Me.Cursor = Cursors.Default
            Timer1.Enabled = True
            ' Showing Warning raises its VisibleChanged event, which starts Timer5 blinking the
            ' sync icon next to the UPDATE DEVICE text.
            Warning.Visible = True
            Me.Cursor = Cursors.Default
        Warning.Text = "UPDATE DEVICE"
    End Sub

    ''' <summary>
    ''' Asks the device on dserial to run its 100R self-calibration. Refresh repaints the form with
    ''' the wait cursor before the 6000 wait begins, and Timer1 is off for the whole command.
    ''' </summary>
    Private Sub Cal100R_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cal100R.Click
        On Error GoTo E0
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Me.Refresh()
        Sleep(6000) ' give the fifo time to empty
        Dim dev_error_100 As FT_ERRORS
        dev_error_100 = Command_SELF_CAL_100R(dserial)
        ' Only FT_OK counts as success. Any other FT_ERRORS value shows the communication-error
        ' message and restores the timer and cursor.
        If (dev_error_100 = FT_ERRORS.FT_OK) Then
        Else
            MsgBox("100R Cal did not work due to communication error")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
' Runtime errors from any step after On Error land here. The cursor and Timer1 are restored here
' just as on the other exits.
E0:
        MsgBox("100R  Cal did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
ER1: Resume Next

    End Sub

    ''' <summary>
    ''' Follows the same sequence as Cal100R_Click, but it sends Command_SELF_CAL_300R and its
    ''' messages name 300R.
    ''' </summary>
    Private Sub Cal150R_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cal150R.Click
        On Error GoTo E0
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Me.Refresh()
        Sleep(6000) ' give the fifo time to empty
        Dim dev_error_300 As FT_ERRORS
        dev_error_300 = Command_SELF_CAL_300R(dserial)
        If (dev_error_300 = FT_ERRORS.FT_OK) Then
        Else
            MsgBox("300R Cal did not work due to communication error")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
E0:
        MsgBox("300R  Cal did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
ER1: Resume Next
    End Sub
    Private Sub Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Help.Click
        MessageBox.Show("For additional help please refer to suppliers web site for the latest issue data sheet and user manual. Web site address is printed on the product label.")
    End Sub


    'X*************************************************************
    'XThe following 2 routines changes the "power" icon*****************
    'X*************************************************************
    Private Sub ToolStripButton1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseEnter
        ' Red power image while the pointer is over the button. MouseLeave restores the normal
        ' image.
        ToolStripButton1.Image = My.Resources.power26_red
    End Sub


    Private Sub ToolStripButton1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseLeave
        ToolStripButton1.Image = My.Resources.power26
    End Sub


    'Xs*************************************************************
    'XThe following 2 routines cause the "write" icon to flash on and off********
    'Xwhen the arrow is over it*****************************************
    'X*************************************************************
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' writeicon is a form-level flag. Flipping it on every tick alternates the two images, so
        ' at the 200 ms interval set on MouseEnter one full on/off cycle takes 400 ms.
        If (writeicon = True) Then
            ToolStripButtonWrite.Image = My.Resources.download61_blue
        Else
            ToolStripButtonWrite.Image = My.Resources.download61_blue_no_arrow
        End If
        writeicon = Not writeicon
    End Sub

    Private Sub ToolStripButtonWrite_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseEnter
        ' The blink runs only while the pointer is over the button.
        Timer2.Enabled = True
        Timer2.Interval = 200
    End Sub

    Private Sub ToolStripButtonWrite_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseLeave
        Timer2.Enabled = False
        ' Stopping the timer and setting the plain image means the icon never stays on either
        ' blink frame.
        ToolStripButtonWrite.Image = My.Resources.download61
    End Sub


    'X*************************************************************
    'XThe following 2 routines cause the "read" icon to flash on and off********
    'Xwhen the arrow is over it*****************************************
    'X*************************************************************
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        ' Works like Timer2_Tick, but uses readicon. One of the two frames is the plain upload36
        ' image, which MouseLeave also restores.
        If (readicon = True) Then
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


    'X*************************************************************
    'XThe following 2 routines cause the Scan icon to flash on and off********
    'Xwhen the arrow is over it*****************************************
    'X*************************************************************
    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        ' Alternates the Scan icon using recordicon. The Scan MouseEnter handler below shows a
        ' fixed red image instead of enabling Timer4.
        If (recordicon = True) Then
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


    'X*************************************************************
    'XThe following 2 routines changes the "screen" icon*****************
    'X*************************************************************
    Private Sub ButtonScreen_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonScreen.MouseEnter
        ' Green player image on hover. The plain image comes back on leave.
        ButtonScreen.Image = My.Resources.player4_green
    End Sub


    Private Sub ButtonScreen_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonScreen.MouseLeave
        ButtonScreen.Image = My.Resources.player4
    End Sub


    Private Sub ToolStripButton1WorkingSave_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseEnter
        ' Text turns blue on hover and black on leave, whatever colour it had before.
        ToolStripButton1WorkingSave.ForeColor = Color.Blue
     End Sub

    Private Sub ToolStripButton1WorkingSave_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseLeave
        ToolStripButton1WorkingSave.ForeColor = Color.Black
    End Sub

    Private Sub ToolStripButton1WorkingLoad_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseEnter
        ' Only a Black ForeColor is changed on hover, and only Blue is reset to Black on leave.
        ' Any other colour is left as it is while the pointer passes over.
        If (ToolStripButton1WorkingLoad.ForeColor = Color.Black) Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Blue
        Else

        End If
    End Sub

    Private Sub ToolStripButton1WorkingLoad_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseLeave
        If (ToolStripButton1WorkingLoad.ForeColor = Color.Blue) Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Black
        Else

        End If
    End Sub


    Private Sub Help_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Help.MouseEnter
        ' Blue question-mark image on hover. The plain image comes back on leave.
        Help.Image = My.Resources.question3blue
     End Sub

    Private Sub Help_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Help.MouseLeave
        Help.Image = My.Resources.question3
    End Sub


    Private Sub READPROCESS_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.MouseEnter
        ' Red reading image on hover. The plain image comes back on leave.
        READPROCESS.Image = My.Resources.teacherreading_red
    End Sub

    Private Sub READPROCESS_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.MouseLeave
        READPROCESS.Image = My.Resources.teacherreading
    End Sub


    'X*************************************************************
    'XThe following tick routine changes the "synchronisation" icon*****************
    'X*************************************************************
    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        ' sync flips on every tick, so the Warning image switches between its two frames every 200
        ' ms.
        If (sync = True) Then
            Warning.Image = My.Resources.synchronization5_red
        Else
            Warning.Image = My.Resources.synchronization5_red_90
        End If
        sync = Not sync

    End Sub
    Private Sub Warning_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Warning.VisibleChanged
        ' Runs on any visibility change, whether Warning is shown or hidden, and restarts Timer5
        ' at 200 ms. Nothing in this file stops Timer5.
        Timer5.Interval = 200
        Timer5.Enabled = True
    End Sub

    'X*************************************************************
    'XThe following 2 routines changes the "disk save" icon*****************
    'X*************************************************************
    Private Sub ToolStripButtonFileSave_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseEnter
        ' Blue floppy image on hover. The plain image comes back on leave.
        ToolStripButtonFileSave.Image = My.Resources.floppy1_blue
    End Sub

    Private Sub ToolStripButtonFileSave_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseLeave
        ToolStripButtonFileSave.Image = My.Resources.floppy1
    End Sub

End Class
