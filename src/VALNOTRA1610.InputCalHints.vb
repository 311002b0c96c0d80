' Handles the calibration panel and the hover and flashing effects of the form's toolbar buttons.
' Each calibration button runs one sequence. It stops Timer1 and shows the wait cursor, writes a
' fixed CONFIG_DATA to the device on dserial, pauses, sends the matching self-calibration command,
' and then reruns ToolStripButton1_Click to reload the screen. Timer1 and the cursor are put back
' on every exit. The icon handlers swap images on mouse enter and leave, while Timers 2 to 5 flash
' an icon by flipping a shared Boolean on each tick. Changing either trim value shows
' ToolStripWarning, whose visibility change starts Timer5 flashing it.
Partial Public Class VALNOTRA1610
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Calibrates at the 50mV point. Its config differs from the two mA handlers only in tc_code 7,
    ''' units 2 and high_range 50, against 9, 0 and 20 there; up_scale is 1 and every other field is
    ''' zero.
    ''' </summary>
    Private Sub ButtonCal50mV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal50mV.Click
        On Error GoTo ERROR_HANDLER
        ' Timer1 stays off for the whole sequence, so none of its ticks run between the config
        ' write and the self-cal command. It is switched back on at each of the four exits: write
        ' failure, cal failure, success and the error handler.
        Me.Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        Dim ft As FT_ERRORS

        Dim config_data As CONFIG_DATA
        config_data = New CONFIG_DATA

        config_data.tc_code = 7                'mV10
        config_data.up_scale = 1               'mV10x2     
        config_data.units = 2                  'mV10mA0   

        config_data.spare = 0                  'mV20  
        config_data.low_range = 0              'mV30
        config_data.high_range = 50            'mV40   
        config_data.low_trim = 0               'mV50   
        config_data.high_trim = 0              'mV60                  


        ' If the write call raises an error instead of returning, the assignment never happens and
        ' Resume Next lands on the check below with ft still FT_OTHER_ERROR. The failure message
        ' then shows and the handler exits before any calibration command.
        ft = FT_ERRORS.FT_OTHER_ERROR

        'write to cal unit on 50mV
        ft = Command_WRITE_VALNOTRA16X0_CONFIG(dserial, config_data)

        ' A write that does not report FT_OK stops the sequence here, so the self-cal command is
        ' only ever sent after a confirmed config write.
        If ft <> FT_ERRORS.FT_OK Then
            MsgBox("device did not load correctly to mV input, check device is connected", MsgBoxStyle.Exclamation)
            Me.Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' The self-calibration command is issued only after this pause that follows a confirmed
        ' write; nothing else in the handler runs until it ends.
        Sleep(10000)
        ft = Command_SELF_CAL_VALNOTRA16xx_50mV(dserial)
        If ft <> FT_ERRORS.FT_OK Then
            MsgBox("50mV  Cal did not work due to communication error")
            Me.Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        'refresh screen
        'refresh screen
        ToolStripButton1_Click(1, Nothing)
        ' ToolStripButton1_Click is called directly with sender 1 and e Nothing, so that handler
        ' must not depend on either argument.
        Me.Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
ERROR_HANDLER:
        MsgBox("50mV  Cal did not work")
        Me.Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' Resume Next returns to the statement after the one that raised the error, so the rest of
        ' the handler still runs. For example, if the cal command raises, ft still holds FT_OK
        ' from the write, so the check passes and the refresh, timer and cursor reset and Exit Sub
        ' follow.
        Resume Next
    End Sub

    ''' <summary>
    ''' Calibrates the 0mA point. It writes exactly the same config as ButtonCal20mA_Click; only the
    ''' self-cal command sent after the pause differs.
    ''' </summary>
    Private Sub ButtonCal0mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal0mA.Click
        On Error GoTo ERROR_HANDLER

        Me.Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        Dim ft As FT_ERRORS

        Dim config_data As CONFIG_DATA
        config_data = New CONFIG_DATA

        config_data.tc_code = 9                'mV10
        config_data.up_scale = 1               'mV10x2     
        config_data.units = 0                  'mV10mA0   

        config_data.spare = 0                  'mV20  
        config_data.low_range = 0              'mV30
        config_data.high_range = 20            'mV40   
        config_data.low_trim = 0               'mV50   
        config_data.high_trim = 0              'mV60                  

        ' As in the 50mV handler, this preset is what the check below sees if the write call
        ' raises instead of returning.
        ft = FT_ERRORS.FT_OTHER_ERROR

        'write to cal unit on 0mA
        ft = Command_WRITE_VALNOTRA16X0_CONFIG(dserial, config_data)

        If ft <> FT_ERRORS.FT_OK Then
            MsgBox("device did not load correctly to mA input, check device is connected", MsgBoxStyle.Exclamation)
            Me.Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Sleep(10000)
        ft = Command_SELF_CAL_VALNOTRA16xx_0mA(dserial)
        If ft <> FT_ERRORS.FT_OK Then
            MsgBox("0mA  Cal did not work due to communication error")
            Me.Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        'refresh screen
        'refresh screen
        ToolStripButton1_Click(1, Nothing)
        Me.Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

ERROR_HANDLER:
        MsgBox("0mA  Cal did not work")
        Me.Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub
    ''' <summary>
    ''' Calibrates the 20mA point with the same config as the 0mA handler, followed by the 20mA
    ''' self-cal command.
    ''' </summary>
    Private Sub ButtonCal20mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal20mA.Click
        On Error GoTo ERROR_HANDLER
        Me.Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        Dim ft As FT_ERRORS

        Dim config_data As CONFIG_DATA
        config_data = New CONFIG_DATA

        config_data.tc_code = 9                'mV10
        config_data.up_scale = 1               'mV10x2     
        config_data.units = 0                  'mV10mA0   

        config_data.spare = 0                  'mV20  
        config_data.low_range = 0              'mV30
        config_data.high_range = 20            'mV40   
        config_data.low_trim = 0               'mV50   
        config_data.high_trim = 0              'mV60                  

        ' Preset so that an error raised by the write leaves ft not FT_OK when Resume Next reaches
        ' the check below.
        ft = FT_ERRORS.FT_OTHER_ERROR

        'write to cal unit on 20mA
        ft = Command_WRITE_VALNOTRA16X0_CONFIG(dserial, config_data)

        If ft <> FT_ERRORS.FT_OK Then
            MsgBox("device did not load correctly to mA input, check device is connected", MsgBoxStyle.Exclamation)
            Me.Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Sleep(10000)
        ft = Command_SELF_CAL_VALNOTRA16xx_20mA(dserial)
        If ft <> FT_ERRORS.FT_OK Then
            MsgBox("20mA  Cal did not work due to communication error")
            Me.Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        'refresh screen
        'refresh screen
        ToolStripButton1_Click(1, Nothing)
        Me.Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

ERROR_HANDLER:
        MsgBox("20mA  Cal did not work")
        Me.Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next

    End Sub
    ''' <summary>
    ''' Only hides PanelCal; no device state is changed.
    ''' </summary>
    Private Sub ExitCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitCal.Click

        PanelCal.Visible = False

    End Sub

    ''' <summary>
    ''' Any change of the 4mA trim shows ToolStripWarning, which through
    ''' ToolStripWarning_VisibleChanged starts Timer5 flashing it.
    ''' </summary>
    Private Sub _4mA_Trim_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _4mA_Trim.ValueChanged

        ToolStripWarning.Visible = True


    End Sub

    ''' <summary>
    ''' Same as the 4mA trim: a value change shows the warning icon.
    ''' </summary>
    Private Sub _20mA_Trim_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _20mA_Trim.ValueChanged

        ToolStripWarning.Visible = True

    End Sub
    ''' <summary>
    ''' Hover swap between the red and the plain power icon.
    ''' </summary>
    Private Sub ToolStripButton1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseEnter
        ToolStripButton1.Image = My.Resources.power26_red


    End Sub

    Private Sub ToolStripButton1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseLeave
        ToolStripButton1.Image = My.Resources.power26


    End Sub

    ''' <summary>
    ''' Ticks every 200 ms once ToolStripButtonWrite_MouseEnter enables it, alternating the two blue
    ''' frames by flipping writeicon on each tick.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        If writeicon = True Then
            ToolStripButtonWrite.Image = My.Resources.download61_blue
        Else
            ToolStripButtonWrite.Image = My.Resources.download61_blue_no_arrow

        End If
        writeicon = Not (writeicon)

    End Sub
    Private Sub ToolStripButtonWrite_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseEnter

        ' The interval is set each time the pointer enters, so the flash rate is 200 ms however
        ' Timer2 was configured before.
        Timer2.Enabled = True
        Timer2.Interval = 200


    End Sub

    ''' <summary>
    ''' Stopping Timer2 and restoring the plain icon keeps the button from staying on whichever blue
    ''' frame was shown last.
    ''' </summary>
    Private Sub ToolStripButtonWrite_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseLeave
        Timer2.Enabled = False
        ToolStripButtonWrite.Image = My.Resources.download61


    End Sub
    ''' <summary>
    ''' Same pattern as Timer2_Tick for the read button. It alternates the no-arrow blue frame with
    ''' the plain upload36 icon, which is also the resting image set on mouse leave.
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
        Timer3.Enabled = False
        ToolStripButtonRead.Image = My.Resources.upload36


    End Sub


    ''' <summary>
    ''' Flips recordicon on each tick to alternate the red and circle-less record images.
    ''' </summary>
    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        If recordicon = True Then
            ToolStripButtonScan.Image = My.Resources.record8red
        Else
            ToolStripButtonScan.Image = My.Resources.record8withoutcircle

        End If
        recordicon = Not (recordicon)
    End Sub

    ''' <summary>
    ''' The scan hover handlers set the image directly and do not touch Timer4.
    ''' </summary>
    Private Sub ToolStripButtonScan_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.MouseEnter
        ToolStripButtonScan.Image = My.Resources.record8red
    End Sub

    Private Sub ToolStripButtonScan_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.MouseLeave
        ToolStripButtonScan.Image = My.Resources.record8
    End Sub

    Private Sub ButtonScreen_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonScreen.MouseEnter
        ButtonScreen.Image = My.Resources.player4_green

    End Sub

    Private Sub ButtonScreen_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonScreen.MouseLeave
        ButtonScreen.Image = My.Resources.player4

    End Sub

    ''' <summary>
    ''' Hover is shown by text colour rather than an image: blue while the pointer is over the
    ''' button and black after.
    ''' </summary>
    Private Sub ToolStripButton1WorkingSave_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseEnter
        ToolStripButton1WorkingSave.ForeColor = Color.Blue

    End Sub

    Private Sub ToolStripButton1WorkingSave_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseLeave
        ToolStripButton1WorkingSave.ForeColor = Color.Black

    End Sub

    ''' <summary>
    ''' The colour swaps only when the current ForeColor is black, so any other colour set on this
    ''' button is kept while hovering.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseEnter
        If ToolStripButton1WorkingLoad.ForeColor = Color.Black Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Blue
        Else

        End If

    End Sub

    ''' <summary>
    ''' Mirrors the enter handler: only blue is reset to black.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseLeave
        If ToolStripButton1WorkingLoad.ForeColor = Color.Blue Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Black
        Else

        End If

    End Sub

    ''' <summary>
    ''' Hover swap between the blue and the plain question icon.
    ''' </summary>
    Private Sub Help_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Help.MouseEnter
        Help.Image = My.Resources.question3blue

    End Sub

    Private Sub Help_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Help.MouseLeave
        Help.Image = My.Resources.question3


    End Sub

    ''' <summary>
    ''' Hover swap between the red and the plain reading icon.
    ''' </summary>
    Private Sub READPROCESS_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.MouseEnter
        READPROCESS.Image = My.Resources.teacherreading_red

    End Sub

    Private Sub READPROCESS_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.MouseLeave
        READPROCESS.Image = My.Resources.teacherreading


    End Sub
    ''' <summary>
    ''' Flips sync on each tick to alternate the normal and _90 warning frames.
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
    ''' Runs on any change of Visible, hiding as well as showing, and in each case sets the 200 ms
    ''' interval and enables Timer5.
    ''' </summary>
    Private Sub ToolStripWarning_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripWarning.VisibleChanged

        Timer5.Interval = 200
        Timer5.Enabled = True


    End Sub
    ''' <summary>
    ''' Hover swap between the blue and the plain floppy icon.
    ''' </summary>
    Private Sub ToolStripButtonFileSave_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseEnter
        ToolStripButtonFileSave.Image = My.Resources.floppy1_blue


    End Sub

    Private Sub ToolStripButtonFileSave_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseLeave
        ToolStripButtonFileSave.Image = My.Resources.floppy1


    End Sub

End Class
