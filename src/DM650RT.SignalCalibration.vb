' Handles the signal-input and calibration parts of the DM650RT form. Control handlers copy user
' choices into the DM600_config int and float slots, usually call scale_ranges, and show
' ToolStripWarning to mark unsaved changes; writes are skipped while Loading is set. Device
' buttons share one pattern: stop Timer1 and show a wait cursor, send one command over dserial,
' report a non-OK FT_ERRORS status in a message box, call ToolStripButton1_Click directly, and
' restore the timer and cursor. read_clock and cmdReadCal copy device time and calibration values
' into text controls.
Partial Public Class DM650RT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Selecting volts sets input_units to "V" and int slot 2 to 1, the same slot Set_0_10_mA_cal
    ''' sets to 0 and Set_10V_cal sets to 1. The warning appears only when the button becomes
    ''' checked, not when it is cleared.
    ''' </summary>
    Private Sub RadButtInVolts_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadButtInVolts.CheckedChanged
        If (Loading) Then Exit Sub
        If RadButtInVolts.Checked Then
            If (Not Loading) Then
                input_units = "V"
                DM600_config.int(2) = 1
                scale_ranges()
            End If
            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' MinSignal and MaxSignal feed float slots 0 and 1, and ranges are rescaled on every change so
    ''' the derived limits follow at once.
    ''' </summary>
    Private Sub MinSignal_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MinSignal.ValueChanged
        If (Not Loading) Then
            ToolStripWarning.Visible = True
            DM600_config.floats(0) = MinSignal.Value
            scale_ranges()
        End If
    End Sub

    Private Sub MaxSignal_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MaxSignal.ValueChanged
        If (Not Loading) Then
            ToolStripWarning.Visible = True
            DM600_config.floats(1) = MaxSignal.Value
            scale_ranges()
        End If
    End Sub

    ''' <summary>
    ''' The preset value goes to float slot 15, apart from the min and max slots, and also triggers
    ''' a rescale.
    ''' </summary>
    Private Sub Preset_signal_value_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset_signal_value.ValueChanged
        If (Not Loading) Then
            ToolStripWarning.Visible = True
            DM600_config.floats(15) = Preset_signal_value.Value
            scale_ranges()
        End If
    End Sub

    ''' <summary>
    ''' Int slot 15 takes 1 or 0 from the state of BarGraph_Log_Vol, read when BarGraph_mA changes.
    ''' No rescale follows, so only the warning marks the change.
    ''' </summary>
    Private Sub BarGraph_mA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BarGraph_mA.CheckedChanged
        If (Not Loading) Then
            If BarGraph_Log_Vol.Checked Then
                DM600_config.int(15) = 1

            Else
                DM600_config.int(15) = 0
            End If
            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the alert check box into int slot 12 as 1 or 0.
    ''' </summary>
    Private Sub AlertMessageCheckBox_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (Not Loading) Then
            If AlertMessageCheckBox.Checked Then
                DM600_config.int(12) = 1

            Else
                DM600_config.int(12) = 0

            End If
            ToolStripWarning.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Sends Command_READ_DM600_TIME, then builds ecodin_time and ecodin_date from the fields of
    ''' smart_display_tag_manifest.log_time_now and shows them in ReadTime and ReadDate.
    ''' </summary>
    Private Sub read_clock()

        Dim error_code As FT_ERRORS
        Dim hours_str As String
        Dim minutes_str As String
        Dim seconds_str As String
        Dim day_str As String
        Dim month_str As String

        ' Focus is cleared and Timer1 stopped before the serial exchange; both exit paths restore
        ' the timer and cursor.
        Me.ActiveControl = Nothing
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' A runtime error or a non-OK status both jump to band_aid, which leaves the previous time
        ' and date text unchanged.
        On Error GoTo band_aid
        error_code = Command_READ_DM600_TIME(dserial, 1)
        If (error_code <> FT_ERRORS.FT_OK) Then GoTo band_aid

        ' Each field under 10 gets a leading zero: hours 7 becomes "07", while hours 12 stays
        ' "12". Implicit conversion turns the number into text.
        If smart_display_tag_manifest.log_time_now.hours > 9 Then
            hours_str = smart_display_tag_manifest.log_time_now.hours
        Else
            hours_str = "0" & smart_display_tag_manifest.log_time_now.hours
        End If

        If smart_display_tag_manifest.log_time_now.minutes > 9 Then
            minutes_str = smart_display_tag_manifest.log_time_now.minutes
        Else
            minutes_str = "0" & smart_display_tag_manifest.log_time_now.minutes
        End If

        If smart_display_tag_manifest.log_time_now.seconds > 9 Then
            seconds_str = smart_display_tag_manifest.log_time_now.seconds
        Else
            seconds_str = "0" & smart_display_tag_manifest.log_time_now.seconds
        End If

        If smart_display_tag_manifest.log_time_now.day > 9 Then
            day_str = smart_display_tag_manifest.log_time_now.day
        Else
            day_str = "0" & smart_display_tag_manifest.log_time_now.day
        End If

        If smart_display_tag_manifest.log_time_now.month > 9 Then
            month_str = smart_display_tag_manifest.log_time_now.month
        Else
            month_str = "0" & smart_display_tag_manifest.log_time_now.month
        End If

        ' Time is hh:mm:ss and the date is dd/mm/ followed by the year as it is. For example,
        ' 9:05:30 on day 3 of month 11 gives "09:05:30" and "03/11/" plus the year.
        ecodin_time = hours_str & ":" & minutes_str & ":" & seconds_str
        ecodin_date = day_str & "/" & month_str & "/" & smart_display_tag_manifest.log_time_now.year


        ReadTime.Text = ecodin_time
        ReadDate.Text = ecodin_date

        Timer1.Enabled = True : Me.Cursor = Cursors.Default
        Exit Sub
band_aid:

        Timer1.Enabled = True : Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Switches the input to current. Int slot 2 becomes 0 unless Loading is set, then
    ''' Command_SMART_DISPLAY_SET_SIGNAL is sent with signal 0. Set_10V_cal follows the same path
    ''' with 1.
    ''' </summary>
    Private Sub Set_0_10_mA_cal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Set_0_10_mA_cal.Click
        Dim cmd_status As Short
        On Error GoTo band_aid
        Timer1.Enabled = False : Me.Cursor = Cursors.WaitCursor
        Sleep(100)
        If (Not Loading) Then DM600_config.int(2) = 0
        cmd_status = Command_SMART_DISPLAY_SET_SIGNAL(dserial, 0, 1)


        If (cmd_status <> FT_ERRORS.FT_OK) Then MsgBox(" Set mA did not work due to communication error")
        ' ToolStripButton1_Click is called directly with a placeholder sender after the command,
        ' whether or not the command succeeded.
        ToolStripButton1_Click(1, Nothing)
        Timer1.Enabled = True : Me.Cursor = Cursors.Default
        Exit Sub

' This label has no Resume Next, so after the message the sub ends here.
band_aid:
        MsgBox(" Set mA did not work")
        Timer1.Enabled = True : Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' The calibration buttons differ only in the point index passed to
    ''' Command_SMART_DISPLAY_SELF_CAL_ADDRESS_INPUT_POINT: 0, 1 and 2 for 0, 20 and 50 mA, and 5, 3
    ''' and 4 for 0, 20 and 50 V.
    ''' </summary>
    Private Sub ButtonCal_0mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal_0mA.Click
        Dim cmd_status As Short
        On Error GoTo band_aid
        Timer1.Enabled = False : Me.Cursor = Cursors.WaitCursor
        Sleep(100)
        cmd_status = Command_SMART_DISPLAY_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 0, 1)
        If (cmd_status <> FT_ERRORS.FT_OK) Then MsgBox(" Cal 0mA did not work due to communication error")

        ToolStripButton1_Click(1, Nothing)
        Timer1.Enabled = True : Me.Cursor = Cursors.Default
        Exit Sub

band_aid:
        MsgBox(" Cal 0mA did not work")
        Timer1.Enabled = True : Me.Cursor = Cursors.Default
        ' Resume Next continues after the failing statement, so the normal path runs on, including
        ' ToolStripButton1_Click and a second reset of the timer and cursor.
        Resume Next
    End Sub
    ''' <summary>
    ''' Point index 1 selects the 20 mA calibration.
    ''' </summary>
    Private Sub ButtonCal20mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal20mA.Click
        Dim cmd_status As Short
        On Error GoTo band_aid
        Timer1.Enabled = False : Me.Cursor = Cursors.WaitCursor
        Sleep(100)
        cmd_status = Command_SMART_DISPLAY_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 1, 1)
        If (cmd_status <> FT_ERRORS.FT_OK) Then MsgBox(" Cal 20mA did not work due to communication error")

        ToolStripButton1_Click(1, Nothing)
        Timer1.Enabled = True : Me.Cursor = Cursors.Default
        Exit Sub

band_aid:
        MsgBox(" Cal 20mA did not work")
        Timer1.Enabled = True : Me.Cursor = Cursors.Default
        Resume Next
    End Sub
    ''' <summary>
    ''' Point index 2 selects the 50 mA calibration.
    ''' </summary>
    Private Sub ButtonCal50mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal50mA.Click
        Dim cmd_status As Short
        On Error GoTo band_aid
        Timer1.Enabled = False : Me.Cursor = Cursors.WaitCursor
        Sleep(100)
        cmd_status = Command_SMART_DISPLAY_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 2, 1)
        If (cmd_status <> FT_ERRORS.FT_OK) Then MsgBox(" Cal 50mA did not work due to communication error")
        ToolStripButton1_Click(1, Nothing)
        Timer1.Enabled = True : Me.Cursor = Cursors.Default
        Exit Sub
band_aid:
        MsgBox(" Cal 50 mA did not work")
        Timer1.Enabled = True : Me.Cursor = Cursors.Default
        Resume Next
    End Sub
    ''' <summary>
    ''' The volt counterpart of Set_0_10_mA_cal: slot 2 is set to 1 and signal type 1 is sent.
    ''' </summary>
    Private Sub Set_10V_cal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Set_10V_cal.Click
        Dim cmd_status As Short
        On Error GoTo band_aid
        Timer1.Enabled = False : Me.Cursor = Cursors.WaitCursor
        Sleep(100)
        If (Not Loading) Then DM600_config.int(2) = 1
        cmd_status = Command_SMART_DISPLAY_SET_SIGNAL(dserial, 1, 1)
        If (cmd_status <> FT_ERRORS.FT_OK) Then MsgBox(" Set V did not work due to communication error")
        ToolStripButton1_Click(1, Nothing)
        Timer1.Enabled = True : Me.Cursor = Cursors.Default
        Exit Sub
band_aid:
        MsgBox(" Set Vdid not work")
        Timer1.Enabled = True : Me.Cursor = Cursors.Default
        Resume Next
    End Sub
    ''' <summary>
    ''' Point index 5 selects the 0 V calibration. It comes after the mA points 0 to 2 and the 20 V
    ''' and 50 V points 3 and 4.
    ''' </summary>
    Private Sub ButtonCal_0V_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal_0V.Click
        Dim cmd_status As Short
        On Error GoTo band_aid
        Timer1.Enabled = False : Me.Cursor = Cursors.WaitCursor
        Sleep(100)
        cmd_status = Command_SMART_DISPLAY_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 5, 1)
        If (cmd_status <> FT_ERRORS.FT_OK) Then MsgBox(" Cal 50V did not work due to communication error")
        ToolStripButton1_Click(1, Nothing)
        Timer1.Enabled = True : Me.Cursor = Cursors.Default
        Exit Sub
band_aid:
        MsgBox(" Cal 0V did not work")
        Timer1.Enabled = True : Me.Cursor = Cursors.Default
        Resume Next
    End Sub
    ''' <summary>
    ''' Point index 3 selects the 20 V calibration.
    ''' </summary>
    Private Sub ButtonCal_20V_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal_20V.Click
        Dim cmd_status As Short
        On Error GoTo band_aid
        Timer1.Enabled = False : Me.Cursor = Cursors.WaitCursor
        Sleep(100)
        cmd_status = Command_SMART_DISPLAY_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 3, 1)
        If (cmd_status <> FT_ERRORS.FT_OK) Then MsgBox(" Cal 20V did not work due to communication error")
        ToolStripButton1_Click(1, Nothing)
        Timer1.Enabled = True : Me.Cursor = Cursors.Default
        Exit Sub
band_aid:
        MsgBox(" Cal 20V did not work")
        Timer1.Enabled = True : Me.Cursor = Cursors.Default
        Resume Next
    End Sub
    ''' <summary>
    ''' Point index 4 selects the 50 V calibration.
    ''' </summary>
    Private Sub ButtonCal_50V_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal_50V.Click
        Dim cmd_status As Short
        On Error GoTo band_aid
        Timer1.Enabled = False : Me.Cursor = Cursors.WaitCursor
        Sleep(100)
        cmd_status = Command_SMART_DISPLAY_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 4, 1)
        If (cmd_status <> FT_ERRORS.FT_OK) Then MsgBox(" Cal 50V did not work due to communication error")
        ToolStripButton1_Click(1, Nothing)
        Timer1.Enabled = True : Me.Cursor = Cursors.Default
        Exit Sub
band_aid:
        MsgBox(" Cal 50 V did not work")
        Timer1.Enabled = True : Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Reads calibration data with Command_READ_SMART_DISPLAY_CAL. On an OK status it shows entries
    ''' 0 to 5 of DM600_CAL.in_cal: 0 to 2 go to the mA boxes and 3 to 5 to the volt boxes.
    ''' </summary>
    Private Sub cmdReadCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReadCal.Click
        Dim cmd_status As Short

        On Error GoTo band_aid
        Timer1.Enabled = False : Me.Cursor = Cursors.WaitCursor
        cmd_status = Command_READ_SMART_DISPLAY_CAL(dserial, 0, &H1980)
        If (cmd_status <> FT_ERRORS.FT_OK) Then
            MsgBox("Error reading calibration")
        Else
            ' Format "###0.000" always shows three decimals: 4.5 gives "4.500" and 12.34567 gives
            ' "12.346".
            txtCal_0mA.Text = Format(DM600_CAL.in_cal(0), "###0.000")
            txtCal20mA.Text = Format(DM600_CAL.in_cal(1), "###0.000")
            txtCal50mA.Text = Format(DM600_CAL.in_cal(2), "###0.000")

            txtCal_10V.Text = Format(DM600_CAL.in_cal(3), "###0.000")
            txtCal50V.Text = Format(DM600_CAL.in_cal(4), "###0.000")
            txtCal_0V.Text = Format(DM600_CAL.in_cal(5), "###0.000")
        End If

        Timer1.Enabled = True : Me.Cursor = Cursors.Default
        Exit Sub
band_aid:
        ' A runtime error shows the same message as a bad status. Resume Next then returns to the
        ' normal path, which re-enables the timer again and exits.
        MsgBox("Error reading calibration")
        Timer1.Enabled = True : Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Preset mode stores 1 in int slot 0, shows PresetValue and hides PanelSignalSet. Clearing it
    ''' swaps the visibility and stores 0.
    ''' </summary>
    Private Sub PresetInput_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetInput.CheckedChanged
        If (Not Loading) Then
            If PresetInput.Checked Then
                PresetValue.Visible = True
                PanelSignalSet.Visible = False

                DM600_config.int(0) = 1
            Else
                PresetValue.Visible = False
                PanelSignalSet.Visible = True

                DM600_config.int(0) = 0
            End If
        End If
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' Stores the selected index in int slot 13, then calls scale_ranges, scale_total and
    ''' InputRangedValuesFromSensor, and redraws the profile and sections grids. All of these run
    ''' after the slot is updated.
    ''' </summary>
    Private Sub cboUp_down_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboUp_down.SelectedIndexChanged
        If (Loading) Then Exit Sub

        ToolStripWarning.Visible = True
        DM600_config.int(13) = cboUp_down.SelectedIndex
        scale_ranges()
        scale_total()
        InputRangedValuesFromSensor()
        Draw_X_Y_Grid_Profile()
        Draw_X_Y_Grid_Sections()

    End Sub
    ''' <summary>
    ''' Sends a fixed float write through Command_WRITE_DM6x0PM_FLOAT with address 0 and value 6588.
    ''' Nothing is sent while Loading is set.
    ''' </summary>
    Private Sub ButtonDisplayTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDisplayTest.Click
        If (Not Loading) Then
            Command_WRITE_DM6x0PM_FLOAT(dserial, 0, 6588, 1)
        End If
    End Sub

End Class
