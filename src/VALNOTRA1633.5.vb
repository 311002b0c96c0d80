Partial Public Class VALNOTRA1633
    Inherits System.Windows.Forms.Form

#Region "global definitions"
#End Region

    ''' <summary>
    ''' Resistance defaults apply only when this button ends up checked. Clicking leaves other
    ''' modes' settings untouched when it is not checked.
    ''' </summary>
    Private Sub RadButtInKohms_Click(sender As System.Object, e As System.EventArgs) Handles RadButtInKohms.Click
        Dim i As Integer

        If RadButtInKohms.Checked Then
            Mode = "PROCESS"
            TX_CONFIG.title = "Resistance"
            LBLtITLE.Text = "Resistance"

            ' While loading, the stored configuration is kept and only shown in the editor.
            ' Otherwise the defaults below overwrite TX_CONFIG.
            If Not loading Then
                With TX_CONFIG
                    .config_input_float(0) = 10
                    .config_input_float(1) = 10000
                    .config_input_byte(3) = 0
                    txtSignalRangeLow.Text = 10.0
                    txtSignalRangeLow.Text = 10000.0
                    input_units = "ohms"
                    txtIn1ProcessUnits.Text = "PV"
                    ' Accepted input limits sit a little outside the default 10 to 10000 ohm
                    ' range, at -0.1 and 10050.
                    in_min = -0.1D
                    in_max = 10050
                    ' Range endpoints go in as pairs: entries 0 and 1 hold 10, entries 2 and 3
                    ' hold 10000.
                    .fp(0) = 10
                    .fp(1) = 10
                    .fp(2) = 10000
                    .fp(3) = 10000
                    ' Entries 4 through 43 are all cleared, so no value set under an earlier mode
                    ' survives the switch.
                    For i = 4 To 43
                        .fp(i) = 0
                    Next
                    ' Two groups of four output floats, indices 0-3 and 4-7, get the same values.
                    .config_output_floats(0) = 50.0
                    .config_output_floats(1) = 0.1D
                    .config_output_floats(2) = 25.0
                    .config_output_floats(3) = 75.0
                    .config_output_floats(4) = 50.0
                    .config_output_floats(5) = 0.1D
                    .config_output_floats(6) = 25.0
                    .config_output_floats(7) = 75.0
                    .config_output_int(0) = 0
                    .config_output_int(1) = 0
                    .config_output_int(2) = 1
                    .config_output_int(1) = 0
                End With
            End If

            ' This runs whether or not the defaults were applied, so the editor always shows
            ' TX_CONFIG as it stands after the switch.
            write_TX_config_to_editor()
            ' Showing Warning raises VisibleChanged, which starts Timer5 flashing the sync icon.
            Warning.Visible = True

        End If
    End Sub

    Private Sub ToolStripButton1_MouseEnter(sender As Object, e As System.EventArgs) Handles ToolStripButton1.MouseEnter
        ToolStripButton1.Image = My.Resources.power26_red
    End Sub

    Private Sub ToolStripButton1_MouseLeave(sender As Object, e As System.EventArgs) Handles ToolStripButton1.MouseLeave
        ToolStripButton1.Image = My.Resources.power26
    End Sub

    ''' <summary>
    ''' Each tick swaps between two images. At the 200 ms interval set on hover, a full blink cycle
    ''' takes 400 ms.
    ''' </summary>
    Private Sub Timer2_Tick(sender As System.Object, e As System.EventArgs) Handles Timer2.Tick
        If writeicon Then
            ToolStripButtonWrite.Image = My.Resources.download61_blue
        Else
            ToolStripButtonWrite.Image = My.Resources.download61_blue_no_arrow
        End If
        writeicon = Not writeicon
    End Sub

    Private Sub ToolStripButtonWrite_MouseEnter(sender As Object, e As System.EventArgs) Handles ToolStripButtonWrite.MouseEnter
        Timer2.Enabled = True
        Timer2.Interval = 200
    End Sub

    Private Sub ToolStripButtonWrite_MouseLeave(sender As Object, e As System.EventArgs) Handles ToolStripButtonWrite.MouseLeave
        ' The timer is stopped before the image is reset. Otherwise the button could keep
        ' whichever frame was last drawn.
        Timer2.Enabled = False
        ToolStripButtonWrite.Image = My.Resources.download61
    End Sub

    ''' <summary>
    ''' Same two-frame blink as Timer2, driven by readicon.
    ''' </summary>
    Private Sub Timer3_Tick(sender As System.Object, e As System.EventArgs) Handles Timer3.Tick
        If readicon = True Then
            ToolStripButtonRead.Image = My.Resources.upload36_blue_no_arrow
        Else
            ToolStripButtonRead.Image = My.Resources.download61_blue_no_arrow
        End If
        readicon = Not readicon
    End Sub

    Private Sub ToolStripButtonRead_MouseEnter(sender As Object, e As System.EventArgs) Handles ToolStripButtonRead.MouseEnter
        Timer3.Enabled = True
        Timer3.Interval = 200
    End Sub

    Private Sub ToolStripButtonRead_MouseLeave(sender As Object, e As System.EventArgs) Handles ToolStripButtonRead.MouseLeave
        ' The timer stops first, then the plain icon is restored.
        Timer3.Enabled = False
        ToolStripButtonRead.Image = My.Resources.upload36
    End Sub

    ''' <summary>
    ''' Toggles recordicon on each tick. The Scan hover handlers set their images directly and do
    ''' not use this timer.
    ''' </summary>
    Private Sub Timer4_Tick(sender As System.Object, e As System.EventArgs) Handles Timer4.Tick
        If recordicon Then
            ToolStripButtonScan.Image = My.Resources.record8red
        Else
            ToolStripButtonScan.Image = My.Resources.record8withoutcircle
        End If
        recordicon = Not recordicon
    End Sub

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
        ' Only black text turns blue on hover. Any other color is left as it is.
        If ToolStripButton1WorkingLoad.ForeColor = Color.Black Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Blue
        Else
            'nothing will be done since it will be grayed out
        End If
    End Sub

    Private Sub ToolStripButton1WorkingLoad_MouseLeave(sender As Object, e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseLeave
        ' Only blue reverts to black, so a color set elsewhere is never replaced by the hover
        ' handlers.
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
    ''' Alternates between the two orientations of the sync icon on each tick.
    ''' </summary>
    Private Sub Timer5_Tick(sender As System.Object, e As System.EventArgs) Handles Timer5.Tick
        If sync = True Then
            Warning.Image = My.Resources.synchronization5_red
        Else
            Warning.Image = My.Resources.synchronization5_red_90
        End If
        sync = Not sync
    End Sub

    ''' <summary>
    ''' This handler runs on every visibility change, hiding as well as showing, and each time sets
    ''' a 200 ms interval and enables Timer5.
    ''' </summary>
    Private Sub Warning_VisibleChanged(sender As Object, e As System.EventArgs) Handles Warning.VisibleChanged
        Timer5.Interval = 200
        Timer5.Enabled = True
    End Sub

    Private Sub ToolStripButtonFileSave_MouseEnter(sender As Object, e As System.EventArgs) Handles ToolStripButtonFileSave.MouseEnter
        ToolStripButtonFileSave.Image = My.Resources.floppy1_blue
    End Sub

    Private Sub ToolStripButtonFileSave_MouseLeave(sender As Object, e As System.EventArgs) Handles ToolStripButtonFileSave.MouseLeave
        ToolStripButtonFileSave.Image = My.Resources.floppy1
    End Sub

    Private Sub clear_process_data()
        lblIn1Signal.Text = ""
        lblCh1Proces.Text = ""
        TripAState.Text = ""
        TripBState.Text = ""
    End Sub
End Class
