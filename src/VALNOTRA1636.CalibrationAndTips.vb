' Drives the calibration panel and the animated toolbar icons of the VALNOTRA1636 form. ButtonCal
' loads a fixed 4–20 mA to 0–100 % setup into TX_CONFIG, copies it to the editor, calls the write
' toolbar handler and shows the two point buttons. Each point button sends one self-cal command
' over dserial. cmdReadCal reads both calibration values back into CALIB, and factory reset pushes
' editor defaults through TX_CONFIG to the device. The remaining handlers swap images or colours
' on hover, and Timer2 to Timer5 each flip a shared Boolean per tick to blink an icon.
Imports System.Threading
Imports System.IO.Ports
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Drawing.Drawing2D
Imports DotNetUpdater
Partial Public Class VALNOTRA1636
    Inherits System.Windows.Forms.Form
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths

    ''' <summary>
    ''' Text box that cmdReadCal fills with the first calibration value, CALIB.IN_CAL_DATA(0).
    ''' </summary>
    Public WithEvents textCal4mA As System.Windows.Forms.TextBox


    ''' <summary>
    ''' Builds the whole configuration in TX_CONFIG before anything is written, so the editor and
    ''' the write step both see a complete, known set.
    ''' </summary>
    Private Sub ButtonCal_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCal.Click
        ButtonCal4mA.Visible = True
        ButtonCal20mA.Visible = True
        ' The first two pairs map 4 to 0 and 20 to 100, the same span that config_input_float gets
        ' below.
        TX_CONFIG.fp(0) = 4
        TX_CONFIG.fp(1) = 0
        TX_CONFIG.fp(2) = 20
        TX_CONFIG.fp(3) = 100
        ' The manual increment plus Next gives a step of 2, so i runs 4, 6, … 42. Each pass fills
        ' one pair, so fp(4) to fp(43) become 20 pairs of 4 and 0. At i = 42 it writes fp(42) and
        ' fp(43), and then i = 44 ends the loop.
        For i As Integer = 4 To 43
            TX_CONFIG.fp(i) = 4
            TX_CONFIG.fp(i + 1) = 0
            i = i + 1
        Next
        TX_CONFIG.title = "mA"
        TX_CONFIG.tag_number = " TAG "
        TX_CONFIG.units = "%"
        TX_CONFIG.config_input_float(0) = 4
        TX_CONFIG.config_input_float(1) = 20
        TX_CONFIG.config_input_float(2) = 0
        TX_CONFIG.config_input_float(3) = 100
        TX_CONFIG.config_input_byte(0) = 1          ' FILTER WEIGHTING
        TX_CONFIG.config_input_byte(1) = 1          ' FAST SLOW 100 Hz
        TX_CONFIG.config_input_byte(2) = 2          ' Input Mode +-20mA
        TX_CONFIG.config_input_byte(3) = 4          ' 4-20mA
        TX_CONFIG.config_output_floats(0) = 50      ' FAULT VALUE MA
        TX_CONFIG.config_output_floats(1) = 0.1
        TX_CONFIG.config_output_floats(2) = 25
        TX_CONFIG.config_output_floats(3) = 75
        TX_CONFIG.config_output_floats(4) = 50      ' MID LOOP VALUE
        TX_CONFIG.config_output_floats(5) = 0.1
        TX_CONFIG.config_output_floats(6) = 25
        TX_CONFIG.config_output_floats(7) = 75
        TX_CONFIG.config_output_int(0) = 0          ' FAULT ENABLE
        TX_CONFIG.config_output_int(1) = 0          ' FAULT DEGLITCH
        TX_CONFIG.config_output_int(2) = 1          ' MID LOOP ENABLE
        TX_CONFIG.config_output_int(3) = 0          ' MID LOOP DEGLITCH

        ' TX_CONFIG must reach the editor before the write handler is called directly, with sender
        ' 1 and no event args.
        write_TX_config_to_editor()
        ToolStripButtonWrite_Click(1, Nothing)

    End Sub

    ''' <summary>
    ''' Requests self-calibration of input point 0; the 20 mA handler sends point 1. The button
    ''' hides only on FT_OK, so a failed point stays available to retry.
    ''' </summary>
    Private Sub ButtonCal4mA_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCal4mA.Click
        On Error GoTo err

        ' Timer1 is disabled for the whole command and re-enabled on both the normal path and the
        ' error path.
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        ' Fixed 100 ms pause before the command is sent.
        d2xx.Sleep(100)

        Dim retval As FT_ERRORS
        retval = Command_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 0, 1)
        If retval = FT_ERRORS.FT_OK Then
            ButtonCal4mA.Visible = False
        Else
            MsgBox(" Cal did not work due to communication error")
            ButtonCal4mA.Visible = True

        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub

' Resume Next continues at the statement after the one that failed, so the body may still run its
' own Timer1 and cursor reset and reach Exit Sub.
err:   MsgBox(" Cal did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    Private Sub ButtonCal20mA_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCal20mA.Click
        On Error GoTo err

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        d2xx.Sleep(100)


        Dim retval As FT_ERRORS
        ' Same flow as the 4 mA handler, but for input point index 1.
        retval = Command_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 1, 1)
        If retval = FT_ERRORS.FT_OK Then
            ButtonCal20mA.Visible = False
        Else
            MsgBox(" Cal did not work due to communication error")
            ButtonCal20mA.Visible = True

        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

err:   MsgBox(" Cal did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Reads the channel calibration into CALIB and shows IN_CAL_DATA(0) and (1) with three
    ''' decimals. For example, 4.0012 shows as "4.001" and 20.5 as "20.500". On a non-OK return the
    ''' boxes keep their old text.
    ''' </summary>
    Private Sub cmdReadCal_Click(sender As System.Object, e As System.EventArgs) Handles cmdReadCal.Click
        On Error GoTo err_nocal

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        Dim retval As FT_ERRORS
        retval = Command_READ_CHANNEL_CAL(dserial, CALIB, 1)

        If retval = FT_ERRORS.FT_OK Then
            Me.textCal4mA.Text = Format(CALIB.IN_CAL_DATA(0), "###0.000")
            Me.textCal20mA.Text = Format(CALIB.IN_CAL_DATA(1), "###0.000")

        Else
            MsgBox("Error reading calibration")

        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
' Same recovery as the cal buttons: message, restore Timer1 and the cursor, then resume after the
' failing statement.
err_nocal:
        MsgBox("Error reading calibration")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default


        Resume Next
    End Sub

    ''' <summary>
    ''' Factory reset in a fixed order: defaults into the editor, process data cleared, editor into
    ''' TX_CONFIG, then TX_CONFIG to the device.
    ''' </summary>
    Private Sub ButtonFactoryReset_Click(sender As System.Object, e As System.EventArgs) Handles ButtonFactoryReset.Click
        Dim x As Boolean

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        txtTagNumber1.Focus()


        DefaultToEditor()

        Me.Cursor = Cursors.WaitCursor
        ' The handler is set only after DefaultToEditor, so errors raised before this line are not
        ' routed to err_data.
        On Error GoTo err_data


        clear_process_data()
        Me.Cursor = Cursors.WaitCursor

        ' A True return is treated as failure. The device write is skipped when the editor
        ' contents could not be loaded into TX_CONFIG.
        x = write_editor_into_TX_config()
        If x Then
            GoTo err_data
        Else

            x = write_TX_config_to_device()


            If x Then
                GoTo err_data
            Else

            End If


        End If


        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
' Unlike the other handlers this ends with Exit Sub rather than Resume, so every step after the
' failure is abandoned.
err_data:
        MsgBox("error loading data")
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub


    ''' <summary>
    ''' Only hides the panel; TX_CONFIG and the device are left as they are.
    ''' </summary>
    Private Sub ExitCal_Click(sender As System.Object, e As System.EventArgs) Handles ExitCal.Click
        PanelCal.Visible = False

    End Sub

    Private Sub ToolStripButton1_MouseEnter(sender As Object, e As System.EventArgs) Handles ToolStripButton1.MouseEnter
        ToolStripButton1.Image = My.Resources.power26_red
    End Sub

    Private Sub ToolStripButton1_MouseLeave(sender As Object, e As System.EventArgs) Handles ToolStripButton1.MouseLeave
        ToolStripButton1.Image = My.Resources.power26
    End Sub

    ''' <summary>
    ''' Alternates the write icon on each tick; at the 200 ms interval set on hover, one full blink
    ''' takes 400 ms.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As System.EventArgs) Handles Timer2.Tick
        If writeicon Then
            ToolStripButtonWrite.Image = My.Resources.download61_blue
        Else
            ToolStripButtonWrite.Image = My.Resources.download61_blue_no_arrow
        End If
        writeicon = Not writeicon
    End Sub

    ''' <summary>
    ''' The blink runs only while the pointer is over the button.
    ''' </summary>
    Private Sub ToolStripButtonWrite_MouseEnter(sender As Object, e As System.EventArgs) Handles ToolStripButtonWrite.MouseEnter
        Timer2.Enabled = True
        Timer2.Interval = 200
    End Sub

    ''' <summary>
    ''' Restores the plain image whatever phase the blink was in.
    ''' </summary>
    Private Sub ToolStripButtonWrite_MouseLeave(sender As Object, e As System.EventArgs) Handles ToolStripButtonWrite.MouseLeave
        Timer2.Enabled = False

        ToolStripButtonWrite.Image = My.Resources.download61
    End Sub


    ''' <summary>
    ''' Same blink scheme as the write button, using readicon and Timer3.
    ''' </summary>
    Private Sub Timer3_Tick(sender As Object, e As System.EventArgs) Handles Timer3.Tick
        If readicon Then
            ToolStripButtonRead.Image = My.Resources.upload36_blue_no_arrow
        Else
            ToolStripButtonRead.Image = My.Resources.upload36
        End If
        readicon = Not readicon
    End Sub

    Private Sub ToolStripButtonRead_MouseEnter(sender As Object, e As System.EventArgs) Handles ToolStripButtonRead.MouseEnter
        Timer3.Enabled = True
        Timer3.Interval = 200
    End Sub

    Private Sub ToolStripButtonRead_MouseLeave(sender As Object, e As System.EventArgs) Handles ToolStripButtonRead.MouseLeave
        Timer3.Enabled = False
        ToolStripButtonRead.Image = My.Resources.upload36
    End Sub


    ''' <summary>
    ''' Toggles recordicon on each tick to alternate the scan button between its two images.
    ''' </summary>
    Private Sub Timer4_Tick(sender As Object, e As System.EventArgs) Handles Timer4.Tick

        If recordicon Then
            ToolStripButtonScan.Image = My.Resources.record8red
        Else
            ToolStripButtonScan.Image = My.Resources.record8withoutcircle
        End If

        recordicon = Not recordicon
    End Sub

    ''' <summary>
    ''' Unlike write and read, the scan button swaps images directly on hover with no timer.
    ''' </summary>
    Private Sub ToolStripButtonScan_MouseEnter(sender As Object, e As System.EventArgs) Handles ToolStripButtonScan.MouseEnter
        ToolStripButtonScan.Image = My.Resources.record8red
    End Sub

    Private Sub ToolStripButtonScan_MouseLeave(sender As Object, e As System.EventArgs) Handles ToolStripButtonScan.MouseLeave
        ToolStripButtonScan.Image = My.Resources.record8
    End Sub

    Private Sub ButtonScreen_MouseEnter(sender As Object, e As System.EventArgs) Handles ButtonScreen.MouseEnter
        ButtonScreen.Image = My.Resources.player4_green
    End Sub

    Private Sub ButtonScreen_MouseLeave(sender As Object, e As System.EventArgs) Handles ButtonScreen.MouseLeave
        ButtonScreen.Image = My.Resources.player4
    End Sub

    Private Sub ToolStripButton1WorkingSave_MouseEnter(sender As Object, e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseEnter
        ToolStripButton1WorkingSave.ForeColor = Color.Blue
    End Sub

    Private Sub ToolStripButton1WorkingSave_MouseLeave(sender As Object, e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseLeave
        ToolStripButton1WorkingSave.ForeColor = Color.Black
    End Sub

    Private Sub ToolStripButton1WorkingLoad_MouseEnter(sender As Object, e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseEnter
        ' The colour changes only from black, on both enter and leave; any other colour is left as
        ' it is.
        If ToolStripButton1WorkingLoad.ForeColor = Color.Black Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Blue
        Else


        End If
    End Sub

    Private Sub ToolStripButton1WorkingLoad_MouseLeave(sender As Object, e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseLeave
        If ToolStripButton1WorkingLoad.ForeColor = Color.Blue Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Black
        Else


        End If
    End Sub

    Private Sub Help_MouseEnter(sender As Object, e As System.EventArgs) Handles Help.MouseEnter
        Help.Image = My.Resources.question3blue
    End Sub

    Private Sub Help_MouseLeave(sender As Object, e As System.EventArgs) Handles Help.MouseLeave
        Help.Image = My.Resources.question3
    End Sub

    Private Sub READPROCESS_MouseEnter(sender As Object, e As System.EventArgs) Handles READPROCESS.MouseEnter
        READPROCESS.Image = My.Resources.teacherreading_red
    End Sub

    Private Sub READPROCESS_MouseLeave(sender As Object, e As System.EventArgs) Handles READPROCESS.MouseLeave
        READPROCESS.Image = My.Resources.teacherreading
    End Sub

    ''' <summary>
    ''' Flips the warning icon between its two rotated images on each tick.
    ''' </summary>
    Private Sub Timer5_Tick(sender As Object, e As System.EventArgs) Handles Timer5.Tick
        If sync Then
            ToolStripWarning.Image = My.Resources.synchronization5_red
        Else
            ToolStripWarning.Image = My.Resources.synchronization5_red_90
        End If

        sync = Not sync
    End Sub

    ''' <summary>
    ''' Fires on any visibility change, hiding included, and each time it restarts Timer5 at 200 ms.
    ''' </summary>
    Private Sub ToolStripWarning_VisibleChanged(sender As Object, e As System.EventArgs) Handles ToolStripWarning.VisibleChanged
        Timer5.Interval = 200
        Timer5.Enabled = True
    End Sub

    Private Sub ToolStripButtonFileSave_MouseEnter(sender As Object, e As System.EventArgs) Handles ToolStripButtonFileSave.MouseEnter
        ToolStripButtonFileSave.Image = My.Resources.floppy1_blue
    End Sub

    Private Sub ToolStripButtonFileSave_MouseLeave(sender As Object, e As System.EventArgs) Handles ToolStripButtonFileSave.MouseLeave
        ToolStripButtonFileSave.Image = My.Resources.floppy1
    End Sub

End Class
