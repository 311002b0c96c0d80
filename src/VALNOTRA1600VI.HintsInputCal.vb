' Runs the calibration panel and the hover and flash effects of the form's toolbar. Each
' calibration handler stops Timer1 and shows a wait cursor, talks to the device addressed by
' dserial, then restores both. Input points are self-calibrated by number through one shared
' helper, while the 10 V output point is written from a sample the user types. Flashing icons work
' by a timer flipping a shared Boolean each tick and picking one of two images, and mouse
' enter/leave handlers start and stop those timers or swap in a hover image.
Partial Public Class VALNOTRA1600VI
    Inherits System.Windows.Forms.Form

    '*******************CALIBRATE***************************************************************
    Private Sub ButtonCal10_0V_1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonCal10_0V_1.Click
        '*****************SAMPLE 1
        On Error GoTo Err_Handler
        ' Timer1 stays stopped for the whole handler and is turned back on in every exit path, the
        ' error handler included. A new exit that skips this would leave Timer1 stopped.
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' The sample must lie between 9.0 and 11.0 inclusive, so 10.2 passes and 8.9 is rejected.
        ' Text that is not numeric makes CDbl raise an error, which jumps to Err_Handler instead
        ' of showing this message.
        If CDbl(txtCalSample_1.Text) < 9.0# Or CDbl(txtCalSample_1.Text) > 11.0# Then
            MsgBox("Cal 10.0 V out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' The typed sample is sent as a Single together with the fixed arguments 46 and 1. A
        ' failed write only shows a message, and execution carries on below.
        If USB_FTDI.Command_WRITE_ADDRESS_OUTPUT_CAL(Globals.dserial, CSng(txtCalSample_1.Text), 46, 1) <> Globals.FT_ERRORS.FT_OK Then
            MsgBox("cal 10.0 V did not work")
        End If

        ' All four output calibration buttons are hidden and the sample box is cleared, whatever
        ' the write returned.
        ButtonCal0_5mA_1.Visible = False
        ButtonCal19_5mA_1.Visible = False
        ButtonCal10_0V_1.Visible = False
        ButtonCal0_0V_1.Visible = False
        txtCalSample_1.Text = ""

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
' Any runtime error after the On Error line lands here, for example a conversion failure in the
' range check. It shows a generic message and puts the timer and cursor back the same way the
' normal path does.
Err_Handler:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub

    Private Sub ExitCal_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExitCal.Click
        ' Hides the panel only; the visibility of the calibration buttons is left as it was.
        PanelCal.Visible = False
    End Sub

    Private Sub ToolStripButton1_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton1.MouseEnter
        ToolStripButton1.Image = My.Resources.power26_red
    End Sub

    Private Sub ToolStripButton1_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton1.MouseLeave
        ToolStripButton1.Image = My.Resources.power26
    End Sub
    '*****************now make icons on and off when clicked to show drawing operation
    Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer2.Tick
        ' Each tick shows the image chosen by writeicon and then flips the flag. At a 200 ms
        ' interval the two images alternate, so one full blink takes 400 ms.
        If writeicon Then
            ToolStripButtonWrite.Image = My.Resources.download61_blue
        Else
            ToolStripButtonWrite.Image = My.Resources.download61_blue_no_arrow
        End If
        writeicon = Not writeicon
    End Sub

    Private Sub ToolStripButtonWrite_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonWrite.MouseEnter
        ' Hovering starts the blink; the interval is set right after the timer is enabled.
        Timer2.Enabled = True
        Timer2.Interval = 200
    End Sub

    Private Sub ToolStripButtonWrite_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonWrite.MouseLeave
        ' The timer is stopped and the plain image is restored, so the button does not keep
        ' whichever blink frame was shown last.
        Timer2.Enabled = False
        ToolStripButtonWrite.Image = My.Resources.download61
    End Sub


    '**************now make icons on and off when clicked to show drawing operation
    Private Sub Timer3_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer3.Tick
        ' Same two-frame toggle as Timer2, driven by readicon for the read button.
        If readicon Then
            ToolStripButtonRead.Image = My.Resources.upload36_blue_no_arrow
        Else
            ToolStripButtonRead.Image = My.Resources.upload36
        End If
        readicon = Not readicon
    End Sub

    Private Sub ToolStripButtonRead_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonRead.MouseEnter
        Timer3.Enabled = True
        Timer3.Interval = 200
    End Sub

    Private Sub ToolStripButtonRead_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonRead.MouseLeave
        Timer3.Enabled = False
        ToolStripButtonRead.Image = My.Resources.upload36
    End Sub
    '*****************now make icons on and off when clicked to show drawing operation
    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick

        ' Toggles the scan button between two frames using recordicon. The hover handlers below
        ' set fixed images and do not start or stop this timer.
        If recordicon Then
            ToolStripButtonScan.Image = My.Resources.record8red
        Else
            ToolStripButtonScan.Image = My.Resources.record8withoutcircle
        End If
        recordicon = Not recordicon

    End Sub

    Private Sub ToolStripButtonScan_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonScan.MouseEnter
        ToolStripButtonScan.Image = My.Resources.record8red
    End Sub

    Private Sub ToolStripButtonScan_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonScan.MouseLeave
        ToolStripButtonScan.Image = My.Resources.record8
    End Sub

    Private Sub ButtonScreen_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonScreen.MouseEnter
        ButtonScreen.Image = My.Resources.player4_green
    End Sub

    Private Sub ButtonScreen_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonScreen.MouseLeave
        ButtonScreen.Image = My.Resources.player4
    End Sub

    Private Sub ToolStripButton1WorkingSave_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton1WorkingSave.MouseEnter
        ToolStripButton1WorkingSave.ForeColor = Color.Blue
    End Sub

    Private Sub ToolStripButton1WorkingSave_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton1WorkingSave.MouseLeave
        ToolStripButton1WorkingSave.ForeColor = Color.Black
    End Sub

    Private Sub ToolStripButton1WorkingLoad_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton1WorkingLoad.MouseEnter
        ' Only a Black fore color turns Blue on hover, and the leave handler only turns Blue back
        ' to Black. Any other color set on this button is left alone by hovering.
        If ToolStripButton1WorkingLoad.ForeColor = Color.Black Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Blue
        Else

        End If
    End Sub

    Private Sub ToolStripButton1WorkingLoad_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton1WorkingLoad.MouseLeave
        If ToolStripButton1WorkingLoad.ForeColor = Color.Blue Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Black
        Else

        End If
    End Sub


    Private Sub Help_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles Help.MouseEnter
        Help.Image = My.Resources.question3blue
    End Sub

    Private Sub Help_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles Help.MouseLeave
        Help.Image = My.Resources.question3
    End Sub

    Private Sub READPROCESS_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles READPROCESS.MouseEnter
        READPROCESS.Image = My.Resources.teacherreading_red
    End Sub

    Private Sub READPROCESS_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles READPROCESS.MouseLeave
        READPROCESS.Image = My.Resources.teacherreading
    End Sub

    '*****************now make icon flash
    Private Sub Timer5_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer5.Tick
        ' Flashes the warning icon between two rotations of the sync image, toggling sync on each
        ' tick.
        If sync Then
            Warning.Image = My.Resources.synchronization5_red
        Else
            Warning.Image = My.Resources.synchronization5_red_90
        End If
        sync = Not sync
    End Sub

    Private Sub ToolStripWarning_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Warning.VisibleChanged
        ' Runs on any change of Warning's visibility, hiding included, and this handler always
        ' enables the flash timer.
        Timer5.Interval = 200
        Timer5.Enabled = True
    End Sub

    Private Sub ToolStripButtonFileSave_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseEnter
        ToolStripButtonFileSave.Image = My.Resources.floppy1_blue
    End Sub

    Private Sub ToolStripButtonFileSave_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseLeave
        ToolStripButtonFileSave.Image = My.Resources.floppy1
    End Sub

    ''' <summary>
    ''' Copies the live electrical value (index 1) into SignalInLow, as cmdCal20mA does for the high end.
    ''' </summary>
    Private Sub cmdCal4mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCal4mA.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' Chk_err is also reached by falling through on the normal path, so the timer and cursor
        ' are restored whether or not an error occurred.
        On Error GoTo Chk_err
        ' Reads process data for address 1 into MY_PROCESS_DATA. If the read does not return
        ' FT_OK, nothing is shown and SignalInLow keeps its value.
        If Command_READ_CHANNEL_PROCESS(dserial, MY_PROCESS_DATA, 1) = FT_ERRORS.FT_OK Then
            ' Both bounds are exclusive, so a reading exactly equal to SignalInLow.Minimum or
            ' Maximum gets the out-of-range message rather than being assigned.
            If MY_PROCESS_DATA.PROCESS_DATA(1) < SignalInLow.Maximum And MY_PROCESS_DATA.PROCESS_DATA(1) > SignalInLow.Minimum Then
                SignalInLow.Value = MY_PROCESS_DATA.PROCESS_DATA(1)
            Else
                MessageBox.Show("value outside process range!")
            End If
        End If
Chk_err:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Input calibration mode: sets the input type (voltage or current), sends the configuration to
    ''' the device and shows that type's two calibration points, as the 1600T resistance/mV modes do.
    ''' </summary>
    Private Sub ButtonCalVoltage_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCalVoltage_1.Click
        ' Voltage mode shows the 10 V and 50 V points and hides the current points.
        ' ButtonCalCurrent_1 does the opposite.
        ButtonCal10VIn_1.Visible = True
        ButtonCal50VIn_1.Visible = True
        ButtonCal20mAIn_1.Visible = False
        ButtonCal50mAIn_1.Visible = False
        RadButtIn1Volts.Checked = True
        ' The radio button is checked first, so the write handler runs with the new input type
        ' already selected. The handler is invoked directly with 1 as sender and Nothing as event
        ' args.
        ToolStripButtonWrite_Click(1, Nothing)
    End Sub

    Private Sub ButtonCalCurrent_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCalCurrent_1.Click
        ButtonCal10VIn_1.Visible = False
        ButtonCal50VIn_1.Visible = False
        ButtonCal20mAIn_1.Visible = True
        ButtonCal50mAIn_1.Visible = True
        RadButtIn1mA.Checked = True
        ToolStripButtonWrite_Click(1, Nothing)
    End Sub

    ''' <summary>
    ''' Self-calibrates one input point; the point numbers are the IN_CAL_DATA indexes cmdReadCal
    ''' shows (1 = 20 mA, 2 = 50 mA, 3 = 10 V, 4 = 50 V). The button hides on success, so only a
    ''' failed point is tried again.
    ''' </summary>
    Private Sub SelfCalInputPoint(ByVal point As Byte, ByVal button As Button)
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' This helper has no error handler, so the timer and cursor are restored in both outcomes
        ' by the lines after this If. Its failure message takes its wording from the button's own
        ' text.
        If Command_SELF_CAL_ADDRESS_INPUT_POINT(dserial, point, 1) <> FT_ERRORS.FT_OK Then
            MsgBox(" Cal " & button.Text & " did not work due to communication error")
        Else
            button.Visible = False
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ButtonCal20mAIn_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal20mAIn_1.Click
        ' Each of the four buttons passes its point number and itself to the helper. For example,
        ' the 50 mA button sends point 2 and is hidden once that point succeeds.
        SelfCalInputPoint(1, ButtonCal20mAIn_1)
    End Sub

    Private Sub ButtonCal50mAIn_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal50mAIn_1.Click
        SelfCalInputPoint(2, ButtonCal50mAIn_1)
    End Sub

    Private Sub ButtonCal10VIn_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal10VIn_1.Click
        SelfCalInputPoint(3, ButtonCal10VIn_1)
    End Sub

    Private Sub ButtonCal50VIn_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal50VIn_1.Click
        SelfCalInputPoint(4, ButtonCal50VIn_1)
    End Sub

End Class
