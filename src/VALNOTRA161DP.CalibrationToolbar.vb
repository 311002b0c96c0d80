' Runs the calibration panel, the factory reset and the hover and blink effects of the form's
' toolbar buttons. The calibration and reset handlers stop Timer1 and show a wait cursor before
' sending commands to the device through dserial. On their normal and error exits they restart
' Timer1 and restore the cursor, so Timer1 is not running while a command is in progress. The 20
' mA calibration reads the device's whole calibration record, changes one field, writes the record
' back and then enables retransmission. Timers 2 to 5 each flip a Boolean field on every tick to
' alternate between two images, which gives the blinking icons.
Partial Public Class VALNOTRA161DP
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Takes the value typed into txtCalSampleCH1 as the channel 1 high output and stores it on the
    ''' device. Whatever the outcome, the CalCH1_20mA button ends up hidden, so another sample has
    ''' to be entered before it is used again. Non-numeric text makes CDbl raise an error, which
    ''' jumps to load_error and shows "Exit Cal".
    ''' </summary>
    Private Sub CalCH1_20mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalCH1_20mA.Click
        Dim cal As VALNOTRA160_UNIVERSAL_CALIBRATION
        Dim ftStatus As FT_ERRORS
        On Error GoTo load_error
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' The accepted range is 19.1 to 21 inclusive. For example, 20.03 passes, while 18.9 or
        ' 21.5 clears the box and exits. Or evaluates both sides, so the text is converted twice.
        If CDbl(txtCalSampleCH1.Text) < 19.1 Or CDbl(txtCalSampleCH1.Text) > 21 Then
            MsgBox("Cal out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            txtCalSampleCH1.Text = ""
            CalCH1_20mA.Visible = False
            Exit Sub
        End If
        ' Repaints the form so the wait cursor and current state appear before the blocking device
        ' calls.
        Refresh()
        ' The record is read first so that writing it back changes only cal_ch1_hi_out. Every
        ' other calibration field keeps the value the device already had.
        ftStatus = Command_READ_VALNOTRA160_UNIVERSAL_CAL(dserial, cal) 'gets the current calibration from the device
        If Not (ftStatus = FT_ERRORS.FT_OK) Then
            MsgBox("Cal did not work ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            txtCalSampleCH1.Text = ""
            CalCH1_20mA.Visible = False
            Exit Sub
        End If
        ' CSng narrows the checked Double to the Single stored in the record field.
        cal.cal_ch1_hi_out = CSng(txtCalSampleCH1.Text)
        ftStatus = Command_WRITE_VALNOTRA160_CALIBRATION(dserial, cal) 'updates the eeprom in the device
        If Not (ftStatus = FT_ERRORS.FT_OK) Then
            MsgBox("Cal did not work ")
            txtCalSampleCH1.Text = ""
            CalCH1_20mA.Visible = False
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
        End If
        ' Retransmission is enabled again once the new calibration has been written.
        ftStatus = Command_ENABLE_RETRAN(dserial)
        If Not (ftStatus = FT_ERRORS.FT_OK) Then
            MsgBox("Enable re-tran  did not work due to communication error")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default  'restore pointer to cursors default
            txtCalSampleCH1.Text = ""
            CalCH1_20mA.Visible = False
            Exit Sub
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default  'restore pointer to cursors default
        CalCH1_20mA.Visible = False
        Exit Sub
load_error:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default  'restore pointer to cursors default
        txtCalSampleCH1.Text = ""
        CalCH1_20mA.Visible = False
        Exit Sub
    End Sub

    ''' <summary>
    ''' Loads the default settings into the editor, converts them to a configuration and sends that
    ''' to the device. editorToconfig and config_to_device both return True on failure. Either
    ''' failure, or a runtime error, lands at ERROR1.
    ''' </summary>
    Private Sub ButtonFactoryReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFactoryReset.Click
        Dim failed As Boolean
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        DefaultToEditor()
        On Error GoTo ERROR1

        clear_process_data()
        failed = editorToconfig()
        ' The empty branch matters: when the conversion fails, control leaves the If and falls
        ' straight into ERROR1, so config_to_device is never called.
        If failed Then
        Else
            failed = config_to_device()
            If failed Then GoTo ERROR1
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default  'restore pointer to cursors default
            ' On success the warning text is cleared, but the Warning control's visibility is left
            ' as it was.
            Warning.Text = ""
            Exit Sub
        End If
ERROR1:
        MsgBox("error loading data")
        Me.Cursor = Cursors.Default  'restore pointer to cursors default
        Timer1.Enabled = True
        ' If Warning was hidden, showing it raises VisibleChanged, and that starts the Timer5
        ' blink behind the "UPDATE DEVICE" text.
        Warning.Visible = True
        Me.Cursor = Cursors.Default  'restore pointer to cursors default
        Warning.Text = "UPDATE DEVICE"
    End Sub

    ''' <summary>
    ''' Waits 6000 ms (six seconds) on the UI thread before sending the 100R self-calibration
    ''' command. The window cannot respond during that wait. Refresh runs first so the wait cursor
    ''' is visible throughout.
    ''' </summary>
    Private Sub Cal100R_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cal100R.Click
        Dim ftStatus As FT_ERRORS
        On Error GoTo load_error
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Refresh()
        Sleep(6000)
        ftStatus = Command_SELF_CAL_100R((dserial)) 'begin self cal
        If Not (ftStatus = FT_ERRORS.FT_OK) Then
            MsgBox("100R Cal did not work due to communication error")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default  'restore pointer to cursors default
        Else
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default  'restore pointer to cursors default
        Exit Sub
load_error:
        MsgBox("100R  Cal did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default  'restore pointer to cursors default
        ' Resume Next continues after the statement that failed, so execution reaches the normal
        ' exit below, which restores Timer1 and the cursor again before Exit Sub.
        Resume Next
    End Sub

    ''' <summary>
    ''' Follows the same steps as Cal100R_Click, including the six-second wait, but sends
    ''' Command_SELF_CAL_300R and reports any failure as 300R.
    ''' </summary>
    Private Sub Cal150R_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cal150R.Click
        Dim ftStatus As FT_ERRORS
        On Error GoTo load_error
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Refresh()
        Sleep(6000)
        ftStatus = Command_SELF_CAL_300R((dserial)) 'begin self cal
        If Not (ftStatus = FT_ERRORS.FT_OK) Then
            MsgBox("300R Cal did not work due to communication error")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default  'restore pointer to cursors default
        Else
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default  'restore pointer to cursors default
        Exit Sub
load_error:
        MsgBox("300R  Cal did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default  'restore pointer to cursors default
        Resume Next
    End Sub


    ''' <summary>
    ''' The calibration controls are on PanelCal, which is only shown here and hidden again by
    ''' ExitCal.
    ''' </summary>
    Private Sub Calibration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calibration.Click
        PanelCal.Visible = True
    End Sub

    Private Sub ExitCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitCal.Click
        PanelCal.Visible = False
    End Sub

    Private Sub Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Help.Click
        MessageBox.Show("For additional help please refer to suppliers web site for the latest issue data " & _
        "sheet and user manual. Web site address is printed on the product label.")
    End Sub

    Private Sub ToolStripButton1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseEnter
        ToolStripButton1.Image = My.Resources.power26_red
    End Sub

    Private Sub ToolStripButton1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseLeave
        ToolStripButton1.Image = My.Resources.power26
    End Sub

    ''' <summary>
    ''' With the 200 ms interval set on hover, the download icon switches images every tick, so one
    ''' full blink cycle takes 400 ms. writeicon keeps its value between hovers, so a new hover can
    ''' start on either image.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        If writeicon Then
            ToolStripButtonWrite.Image = My.Resources.download61_blue
        Else
            ToolStripButtonWrite.Image = My.Resources.download61_blue_no_arrow
        End If
        writeicon = Not writeicon
    End Sub

    Private Sub ToolStripButtonWrite_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseEnter
        ' Enabling the timer before setting Interval is fine, because both settings apply before
        ' the first tick.
        Timer2.Enabled = True
        Timer2.Interval = 200
    End Sub

    Private Sub ToolStripButtonWrite_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseLeave
        Timer2.Enabled = False
        ' Stopping the timer leaves whichever frame was last drawn, so the plain icon is put back
        ' explicitly.
        ToolStripButtonWrite.Image = My.Resources.download61
    End Sub
    ''' <summary>
    ''' Works like Timer2_Tick for the upload icon, alternating on readicon.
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
        ' Resets to the plain upload image, which is also one of the two blink frames.
        ToolStripButtonRead.Image = My.Resources.upload36
    End Sub
    ''' <summary>
    ''' Alternates the scan icon on recordicon. None of the scan hover handlers here start this
    ''' timer; hovering over scan just shows the red image directly.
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


    Private Sub ToolStripButton1WorkingSave_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseEnter
        ToolStripButton1WorkingSave.ForeColor = Color.Blue

    End Sub


    Private Sub ToolStripButton1WorkingSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseLeave
        ToolStripButton1WorkingSave.ForeColor = Color.Black
    End Sub

    Private Sub ToolStripButton1WorkingLoad_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseEnter
        ' The colour is only changed when it is Black, so any other colour set on this button is
        ' not overwritten by hovering.
        If ToolStripButton1WorkingLoad.ForeColor = Color.Black Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Blue
        Else
        End If

    End Sub


    Private Sub ToolStripButton1WorkingLoad_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseLeave
        ' Reverses the hover only when the colour is still the hover Blue, leaving any other
        ' colour in place.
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
    ''' Swaps between the two red sync images on each tick so the warning icon appears to rotate.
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
    ''' VisibleChanged fires when Warning is hidden as well as when it is shown, so Timer5 starts in
    ''' both cases. No handler here stops it.
    ''' </summary>
    Private Sub Warning_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Warning.VisibleChanged
        Timer5.Interval = 200
        Timer5.Enabled = True
    End Sub

    ''' <summary>
    ''' Hovering over the save button gives its floppy image a blue tint, and MouseLeave restores
    ''' the plain image.
    ''' </summary>
    Private Sub ToolStripButtonFileSave_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseEnter
        ToolStripButtonFileSave.Image = My.Resources.floppy1_blue
    End Sub

    Private Sub ToolStripButtonFileSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseLeave
        ToolStripButtonFileSave.Image = My.Resources.floppy1
    End Sub
End Class
