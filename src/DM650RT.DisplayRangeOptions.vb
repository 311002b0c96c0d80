' Manages the display-range settings and related options on the device configuration form.
' set_display_range and set_form both turn the decimal-places code in DM600_config.int(14) into a
' display span, spinner precision and a format string. set_display_range then resets the
' ProfileOut, SetPoint, HighBand and LowBand spinners to defaults, while set_form reloads them
' from the stored DM600_config.floats values. scale_ranges turns the signal and display limits
' into padded limits, paired scaling points and seven tick values in DM600_config, then redraws
' the grids. The checkbox handlers copy their state into DM600_config.int flags and show
' ToolStripWarning, and the loading flag makes them do nothing while code is changing controls.
' The button handlers send or read data over dserial behind a wait cursor, and some of them pause
' Timer1 while the command runs.
Partial Public Class DM650RT
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Applies a newly chosen decimal-places code and resets every range spinner to default values.
    ''' Unlike set_form, it also rewrites DM600_config.floats(2) and floats(3) and then calls
    ''' scale_ranges, so the derived limits follow the new range.
    ''' </summary>
    Private Sub set_display_range()

        ' loading stays True until all control values are set, so handlers that test it return
        ' without acting on the changes made here.
        loading = True

        ' Codes 0 to 4 pick 0 to 4 decimal places, and any other value, 5 or negative included,
        ' falls to the Else branch with 5 places. Each extra place divides the span by ten, from
        ' ±900000 at 0 places to ±9 at 5 places, and display_default is always one ninth of the
        ' span's upper limit.
        If DM600_config.int(14) = 0 Then
            DisplayRange.Text = "Display Full range (" & "-900000 to 900000" & ")"
            min_display_value = -900000
            max_display_value = 900000
            display_default = 100000
            ProfileOutLo.DecimalPlaces = 0
            ProfileOutLo.Increment = 1
            ProfileOutHi.DecimalPlaces = 0
            ProfileOutHi.Increment = 1
            display_format_string = "n0"
        ElseIf DM600_config.int(14) = 1 Then
            DisplayRange.Text = "Display Full range (" & "-90000.0 to 90000.0" & ")"
            min_display_value = -90000
            max_display_value = 90000
            display_default = 10000

            ProfileOutLo.DecimalPlaces = 1
            ProfileOutLo.Increment = 0.1
            ProfileOutHi.DecimalPlaces = 1
            ProfileOutHi.Increment = 0.1
            display_format_string = "N1"
        ElseIf DM600_config.int(14) = 2 Then

            DisplayRange.Text = "Display Full range (" & "-9000.00 to 9000.00" & ")"
            min_display_value = -9000
            max_display_value = 9000
            display_default = 1000

            ProfileOutLo.DecimalPlaces = 2
            ProfileOutLo.Increment = 0.01
            ProfileOutHi.DecimalPlaces = 2
            ProfileOutHi.Increment = 0.01
            display_format_string = "N2"


        ElseIf DM600_config.int(14) = 3 Then
            DisplayRange.Text = "Display Full range (" & "-900.000 to 900.000" & ")"
            min_display_value = -900
            max_display_value = 900
            display_default = 100

            ProfileOutLo.DecimalPlaces = 3
            ProfileOutLo.Increment = 0.001
            ProfileOutHi.DecimalPlaces = 3
            ProfileOutHi.Increment = 0.001
            display_format_string = "N3"
        ElseIf DM600_config.int(14) = 4 Then
            DisplayRange.Text = "Display Full range (" & "-90.0000 to 90.0000" & ")"
            min_display_value = -90
            max_display_value = 90
            display_default = 10

            ProfileOutLo.DecimalPlaces = 4
            ProfileOutLo.Increment = 0.0001
            ProfileOutHi.DecimalPlaces = 4
            ProfileOutHi.Increment = 0.0001
            display_format_string = "N4"
        Else
            DisplayRange.Text = "Display Full range (" & "-9.00000 to 9.00000" & ")"
            min_display_value = -9
            max_display_value = 9
            display_default = 1

            ProfileOutLo.DecimalPlaces = 5
            ProfileOutLo.Increment = 0.00001
            ProfileOutHi.DecimalPlaces = 5
            ProfileOutHi.Increment = 0.00001
            display_format_string = "N5"
        End If
        ' Each spinner is set to 0 before its Minimum and Maximum change, because 0 lies inside
        ' every range in this table. The current Value therefore stays valid under both the old
        ' and the new limits.
        ProfileOutLo.Value = 0
        ProfileOutHi.Value = 0
        ProfileOutLo.Minimum = min_display_value
        ProfileOutLo.Maximum = max_display_value
        ProfileOutHi.Minimum = min_display_value
        ProfileOutHi.Maximum = max_display_value
        ProfileOutLo.Value = 0
        ' floats(2) and floats(3) are the display low and high that scale_ranges reads. Here they
        ' are reset to 0 and display_default, which is 0 and 1000 when int(14) is 2.
        DM600_config.floats(2) = 0

        ProfileOutHi.Value = display_default
        DM600_config.floats(3) = display_default

        SetPoint.Value = 0
        SetPoint.Minimum = min_display_value
        SetPoint.Maximum = max_display_value
        ' The setpoint and bands are placed at one half, three quarters and one quarter of
        ' display_default. With int(14) = 2 this gives 500, 750 and 250. These values are set on
        ' the spinners only and are not written to DM600_config here.
        SetPoint.Value = display_default * 0.5

        HighBand.Value = 0
        HighBand.Minimum = min_display_value
        HighBand.Maximum = max_display_value
        HighBand.Value = display_default * 0.75

        LowBand.Value = 0
        LowBand.Minimum = min_display_value
        LowBand.Maximum = max_display_value
        LowBand.Value = display_default * 0.25
        cboDecimalPlaces.SelectedIndex = DM600_config.int(14)

        ' loading is cleared before scale_ranges runs, so the recalculation and redraws behave as
        ' a normal update.
        loading = False

        scale_ranges()
        Draw_X_Y_Grid_Profile()
        Draw_X_Y_Grid_Sections()

    End Sub

    ''' <summary>
    ''' Switches X-Y segment mode on or off. Turning it off needs confirmation because the current
    ''' X-Y data would be lost. Every path that leaves the mode changed recalculates the ranges,
    ''' reloads the ranged sensor values and redraws both grids.
    ''' </summary>
    Private Sub SetX_Y_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetX_Y.CheckedChanged
        If loading = False Then
            ToolStripWarning.Visible = True
            If SetX_Y.Checked = False Then
                Dim result As String = MsgBox("Present X - Y data will be lost, do you wish to proceed?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "?")
                ' 7 is the value of MsgBoxResult.No. On a No, the check is restored with loading
                ' set so that this handler does not run again for that change, and the sub returns
                ' before any rescaling.
                If result = 7 Then

                    loading = True
                    SetX_Y.Checked = True
                    DM600_config.int(1) = 1
                    PanelSegments.Visible = True
                    DataGridProfile.Visible = True
                    loading = False
                    Exit Sub
                Else
                    DM600_config.int(1) = 0
                    PanelSegments.Visible = False
                    DataGridProfile.Visible = False
                End If

            Else
                DM600_config.int(1) = 1
                PanelSegments.Visible = True
                DataGridProfile.Visible = True
            End If
            scale_ranges()
            InputRangedValuesFromSensor()
            Draw_X_Y_Grid_Profile()
            Draw_X_Y_Grid_Sections()
        End If
    End Sub
    ''' <summary>
    ''' Treats floats(0) and floats(1) as the signal low and high, and floats(2) and floats(3) as
    ''' the display low and high. Each pair is widened by 1% of its span on both sides. For example,
    ''' a signal of 4 to 20 has a span of 16, giving signal_min 3.84 and signal_max 20.16. A zero
    ''' span adds no padding.
    ''' </summary>
    Private Sub scale_ranges()

        Dim signal_range As Decimal = DM600_config.floats(1) - DM600_config.floats(0)
        signal_min = DM600_config.floats(0) - (signal_range / 100)
        signal_max = DM600_config.floats(1) + (signal_range / 100)
        Dim display_range As Decimal = DM600_config.floats(3) - DM600_config.floats(2)
        display_min = DM600_config.floats(2) - (display_range / 100)
        display_max = DM600_config.floats(3) + (display_range / 100)

        ' fp is filled as interleaved pairs, signal value at even indices and display value at odd
        ' ones. The pairs run in this order: padded minimums, lows, highs, padded maximums.
        DM600_config.fp(0) = signal_min
        DM600_config.fp(1) = display_min
        DM600_config.fp(2) = DM600_config.floats(0)
        DM600_config.fp(3) = DM600_config.floats(2)
        DM600_config.fp(4) = DM600_config.floats(1)
        DM600_config.fp(5) = DM600_config.floats(3)
        DM600_config.fp(6) = signal_max
        DM600_config.fp(7) = display_max
        ' k takes the values 8, 10 and so on up to 42, which is 18 iterations. Indices 8 through
        ' 43 are therefore all set to the (signal low, display low) point.
        For k = 8 To 42 Step 2
            DM600_config.fp(k) = DM600_config.floats(0)
            DM600_config.fp(k + 1) = DM600_config.floats(2)
        Next
        DM600_config.title = input_units
        DM600_config.units = "PV"
        DM600_config.config_input_float(0) = signal_min
        DM600_config.config_input_float(1) = signal_max
        DM600_config.config_input_float(2) = display_min
        DM600_config.config_input_float(3) = display_max
        DM600_config.config_input_byte(0) = 0
        DM600_config.config_input_byte(1) = 1
        ' The segment count from the segments control is stored as the third input configuration
        ' byte.
        DM600_config.config_input_byte(2) = segments.Value

        ' When int(4) is 2, the seven tick values span floats(11) up to floats(12) if int(13) is
        ' 2, and up to floats(13) otherwise, in six equal steps. For example, a low of 0 and a
        ' high of 60 give 0, 10, 20, 30, 40, 50 and 60. The header then shows the total units.
        If DM600_config.int(4) = 2 Then

            Dim ProPortionalRangeLimitLow As Decimal = DM600_config.floats(11)
            Dim ProPortionalRangeLimitHigh As Decimal
            Dim ProPortionalRangeLimitIncrement As Decimal
            If DM600_config.int(13) = 2 Then
                ProPortionalRangeLimitHigh = DM600_config.floats(12)
                ProPortionalRangeLimitIncrement = ProPortionalRangeLimitHigh - ProPortionalRangeLimitLow
            Else
                ProPortionalRangeLimitHigh = DM600_config.floats(13)
                ProPortionalRangeLimitIncrement = ProPortionalRangeLimitHigh - ProPortionalRangeLimitLow
            End If
            DM600_config.display_message_float(0) = ProPortionalRangeLimitLow
            DM600_config.display_message_float(1) = ProPortionalRangeLimitLow + (ProPortionalRangeLimitIncrement / 6.0)
            DM600_config.display_message_float(2) = DM600_config.display_message_float(1) + (ProPortionalRangeLimitIncrement / 6.0)
            DM600_config.display_message_float(3) = DM600_config.display_message_float(2) + (ProPortionalRangeLimitIncrement / 6.0)
            DM600_config.display_message_float(4) = DM600_config.display_message_float(3) + (ProPortionalRangeLimitIncrement / 6.0)
            DM600_config.display_message_float(5) = DM600_config.display_message_float(4) + (ProPortionalRangeLimitIncrement / 6.0)
            DM600_config.display_message_float(6) = ProPortionalRangeLimitHigh
            LabelRangeHeader.Text = "Range :- " & DM650RT_total_units
        Else
            ' Otherwise the ticks span the unpadded display low and high in six equal steps. For
            ' example, 0 to 1000 gives steps of about 166.67, and the last tick is set straight to
            ' floats(3) so that rounding cannot move it.
            DM600_config.display_message_float(0) = DM600_config.floats(2)
            DM600_config.display_message_float(1) = DM600_config.floats(2) + (display_range / 6)
            DM600_config.display_message_float(2) = DM600_config.display_message_float(1) + (display_range / 6)
            DM600_config.display_message_float(3) = DM600_config.display_message_float(2) + (display_range / 6)
            DM600_config.display_message_float(4) = DM600_config.display_message_float(3) + (display_range / 6)
            DM600_config.display_message_float(5) = DM600_config.display_message_float(4) + (display_range / 6)
            DM600_config.display_message_float(6) = DM600_config.floats(3)
            LabelRangeHeader.Text = "Range :- " & DM650RT_Process_units
        End If
        smart_display_tag_manifest.log_unit_string = DM650RT_Process_units
        lblOut1ProcessUnits.Text = DM650RT_Process_units


        Draw_X_Y_Grid_Profile()
        Draw_X_Y_Grid_Sections()

    End Sub
    ''' <summary>
    ''' Stores the bar graph option in int(15) as 1 when checked and 0 when cleared.
    ''' </summary>
    Private Sub BarGraph_Log_Vol_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BarGraph_Log_Vol.CheckedChanged
        If loading = False Then
            If BarGraph_Log_Vol.Checked Then
                DM600_config.int(15) = 1

            Else
                DM600_config.int(15) = 0
            End If
            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it runs only where it is attached to an event by other code. When
    ''' not loading, it applies the mode through update_display_mode.
    ''' </summary>
    Private Sub basic_display_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = False Then
            update_display_mode()
            ToolStripWarning.Visible = True
        End If
    End Sub

    Private Sub Advanced_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = False Then
            update_display_mode()
            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' The alert checkboxes each map to a single flag: this one to int(9), the battery alert to
    ''' int(10) and the trip alert to int(12). Each flag is 1 when checked and 0 when cleared.
    ''' </summary>
    Private Sub AlertMessageCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlertMessageCheckBox.CheckedChanged
        If loading = False Then
            If AlertMessageCheckBox.Checked Then
                DM600_config.int(9) = 1
            Else
                DM600_config.int(9) = 0
            End If
            ToolStripWarning.Visible = True
        End If
    End Sub
    Private Sub BatteryAlert_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BatteryAlert.CheckedChanged
        If loading = False Then
            If BatteryAlert.Checked Then
                DM600_config.int(10) = 1
            Else
                DM600_config.int(10) = 0
            End If
            ToolStripWarning.Visible = True
        End If

    End Sub
    Private Sub TripAlert_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TripAlert.CheckedChanged
        If loading = False Then
            If TripAlert.Checked Then
                DM600_config.int(12) = 1
            Else
                DM600_config.int(12) = 0
            End If
            ToolStripWarning.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Stores the preset signal value in floats(15) and writes it to the device as a float with
    ''' Command_WRITE_DM6x0PM_FLOAT. A non-OK status and a runtime error both show the same message,
    ''' and both restore the cursor.
    ''' </summary>
    Private Sub Preset_mA_value_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ft_error As FT_ERRORS
        If loading = False Then
            loading = True
            loading = False
            DM600_config.floats(15) = Preset_signal_value.Value
            Me.Cursor = Cursors.WaitCursor
            ' From here, any runtime error jumps to L1, which reports the failure and resets the
            ' cursor instead of leaving the wait cursor showing.
            On Error GoTo L1
            ft_error = Command_WRITE_DM6x0PM_FLOAT(dserial, 0, 53544, DM600_config.floats(15))
            If ft_error <> FT_OK Then
                MsgBox("Error Sending Configuration")
            End If
            Me.Cursor = Cursors.Default
        End If
        Exit Sub
L1:
        MsgBox("Error Sending Configuration")
        Me.Cursor = Cursors.Default
        On Error Resume Next
    End Sub
    ''' <summary>
    ''' Uses the same decimal-places table as set_display_range but restores the stored settings
    ''' instead of defaults. It does not call scale_ranges, so the derived limits are left as they
    ''' are.
    ''' </summary>
    Private Sub set_form()

        loading = True

        If DM600_config.int(14) = 0 Then
            DisplayRange.Text = "Display Full range (" & "-900000 to 900000" & ")"
            min_display_value = -900000
            max_display_value = 900000
            display_default = 100000


            ProfileOutLo.DecimalPlaces = 0
            ProfileOutLo.Increment = 1
            ProfileOutHi.DecimalPlaces = 0
            ProfileOutHi.Increment = 1
            display_format_string = "n0"
        ElseIf DM600_config.int(14) = 1 Then
            DisplayRange.Text = "Display Full range (" & "-90000.0 to 90000.0" & ")"
            min_display_value = -90000
            max_display_value = 90000
            display_default = 10000


            ProfileOutLo.DecimalPlaces = 1
            ProfileOutLo.Increment = 0.1
            ProfileOutHi.DecimalPlaces = 1
            ProfileOutHi.Increment = 0.1
            display_format_string = "N1"
        ElseIf DM600_config.int(14) = 2 Then

            DisplayRange.Text = "Display Full range (" & "-9000.00 to 9000.00" & ")"
            min_display_value = -9000
            max_display_value = 9000
            display_default = 1000

            ProfileOutLo.DecimalPlaces = 2
            ProfileOutLo.Increment = 0.01
            ProfileOutHi.DecimalPlaces = 2
            ProfileOutHi.Increment = 0.01
            display_format_string = "N2"

        ElseIf DM600_config.int(14) = 3 Then
            DisplayRange.Text = "Display Full range (" & "-900.000 to 900.000" & ")"
            min_display_value = -900
            max_display_value = 900
            display_default = 100

            ProfileOutLo.DecimalPlaces = 3
            ProfileOutLo.Increment = 0.001
            ProfileOutHi.DecimalPlaces = 3
            ProfileOutHi.Increment = 0.001
            display_format_string = "N3"
        ElseIf DM600_config.int(14) = 4 Then
            DisplayRange.Text = "Display Full range (" & "-90.0000 to 90.0000" & ")"
            min_display_value = -90
            max_display_value = 90
            display_default = 10


            ProfileOutLo.DecimalPlaces = 4
            ProfileOutLo.Increment = 0.0001
            ProfileOutHi.DecimalPlaces = 4
            ProfileOutHi.Increment = 0.0001
            display_format_string = "N4"
        Else
            DisplayRange.Text = "Display Full range (" & "-9.00000 to 9.00000" & ")"
            min_display_value = -9
            max_display_value = 9
            display_default = 1

            ProfileOutLo.DecimalPlaces = 5
            ProfileOutLo.Increment = 0.00001
            ProfileOutHi.DecimalPlaces = 5
            ProfileOutHi.Increment = 0.00001
            display_format_string = "N5"
        End If
        ProfileOutLo.Value = 0
        ProfileOutHi.Value = 0
        ProfileOutLo.Minimum = min_display_value
        ProfileOutLo.Maximum = max_display_value
        ProfileOutHi.Minimum = min_display_value
        ProfileOutHi.Maximum = max_display_value

        ' Stored values must lie within the limits chosen by int(14). Setting a NumericUpDown
        ' Value outside Minimum..Maximum raises ArgumentOutOfRangeException, and this sub has no
        ' error handler to catch it.
        ProfileOutLo.Value = DM600_config.floats(2)
        ProfileOutHi.Value = DM600_config.floats(3)

        SetPoint.Value = 0
        SetPoint.Minimum = min_display_value
        SetPoint.Maximum = max_display_value
        ' The stored setpoint comes from floats(4), the high band from floats(6) and the low band
        ' from floats(7).
        SetPoint.Value = DM600_config.floats(4)

        HighBand.Value = 0
        HighBand.Minimum = min_display_value
        HighBand.Maximum = max_display_value
        HighBand.Value = DM600_config.floats(6)

        LowBand.Value = 0
        LowBand.Minimum = min_display_value
        LowBand.Maximum = max_display_value
        LowBand.Value = DM600_config.floats(7)


        cboDecimalPlaces.SelectedIndex = DM600_config.int(14)

        loading = False



        Draw_X_Y_Grid_Profile()
        Draw_X_Y_Grid_Sections()
    End Sub


    ''' <summary>
    ''' Sends the clear max/min command. Timer1 is stopped before the command and restarted on both
    ''' the success path and the error path.
    ''' </summary>
    Private Sub clrMaxMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clrMaxMin.Click
        Dim ft_error As FT_ERRORS

        Timer1.Enabled = False

        Me.Cursor = Cursors.WaitCursor
        On Error GoTo L1

        ft_error = Command_CLR_DM600_MAXMIN(dserial, 0)

        If ft_error = FT_OK Then
        Else
            MsgBox("Clear Max Min did not work")
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
L1:
        MsgBox("Clear Max Min did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        On Error Resume Next
    End Sub

    ''' <summary>
    ''' Copies the tag number and contact text into smart_display_tag_manifest and sends the whole
    ''' manifest with Command_WRITE_SMART_DISPLAY_MANIFEST. Unlike the other device commands, this
    ''' one does not pause Timer1.
    ''' </summary>
    Private Sub SetTagContactButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetTagContactButton.Click
        Dim ft_error As FT_ERRORS

        On Error GoTo L1


        Me.Cursor = Cursors.WaitCursor
        smart_display_tag_manifest.Tag_No = Tag_No.Text

        smart_display_tag_manifest.web_address = Contact.Text
        ft_error = Command_WRITE_SMART_DISPLAY_MANIFEST(dserial, 1)
        If ft_error <> FT_OK Then
            MsgBox("Error Sending Configuration")
        Else

        End If
        Me.Cursor = Cursors.Default
        Exit Sub
L1:
        MsgBox("Error Sending Configuration")
        Me.Cursor = Cursors.Default
        On Error Resume Next

    End Sub

    ''' <summary>
    ''' Reads the log manifest, then shows the minimum and maximum recorded readings with their
    ''' timestamps. If the read fails, the labels keep their old text.
    ''' </summary>
    Private Sub ReadSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadSetup.Click
        Dim ft_error As FT_ERRORS
        Dim date_display As String
        Dim time_display As String
        Dim day_display As String
        Dim month_display As String
        Dim secs_display As String
        Dim mins_display As String
        Dim hours_display As String

        Timer1.Enabled = False

        Me.Cursor = Cursors.WaitCursor
        On Error GoTo L1

        ft_error = Command_READ_DM600_LOG_MANIFEST(dserial, 1)

        If ft_error <> FT_OK Then
            MsgBox("Error reading calibration")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' Each time part below 10 gets a leading zero, so 7 hours, 5 minutes and 3 seconds become
        ' "07:05:03". The date is written as day/month/year with day and month padded the same
        ' way.
        If smart_display_tag_manifest.min_log_time.hours > 9 Then
            hours_display = smart_display_tag_manifest.min_log_time.hours
        Else
            hours_display = "0" & smart_display_tag_manifest.min_log_time.hours
        End If
        If smart_display_tag_manifest.min_log_time.minutes > 9 Then
            mins_display = smart_display_tag_manifest.min_log_time.minutes
        Else
            mins_display = "0" & smart_display_tag_manifest.min_log_time.minutes
        End If
        If smart_display_tag_manifest.min_log_time.seconds > 9 Then
            secs_display = smart_display_tag_manifest.min_log_time.seconds
        Else
            secs_display = "0" & smart_display_tag_manifest.min_log_time.seconds
        End If
        If smart_display_tag_manifest.min_log_time.day > 9 Then
            day_display = smart_display_tag_manifest.min_log_time.day
        Else
            day_display = "0" & smart_display_tag_manifest.min_log_time.day
        End If
        If smart_display_tag_manifest.min_log_time.month > 9 Then
            month_display = smart_display_tag_manifest.min_log_time.month
        Else
            month_display = "0" & smart_display_tag_manifest.min_log_time.month
        End If

        time_display = hours_display & ":" & mins_display & ":" & secs_display
        date_display = day_display & "/" & month_display & "/" & smart_display_tag_manifest.min_log_time.year

        ' "###0.0" shows one decimal place with no thousands separator, so 1234.56 is shown as
        ' "1234.6".
        LabelMinDeviceReading.Text = Format(smart_display_tag_manifest.min_PV_range, "###0.0") & " " & DM650RT_Process_units & "  @ " & time_display & " on " & date_display


        If smart_display_tag_manifest.max_log_time.hours > 9 Then
            hours_display = smart_display_tag_manifest.max_log_time.hours
        Else
            hours_display = "0" & smart_display_tag_manifest.max_log_time.hours
        End If
        If smart_display_tag_manifest.max_log_time.minutes > 9 Then
            mins_display = smart_display_tag_manifest.max_log_time.minutes
        Else
            mins_display = "0" & smart_display_tag_manifest.max_log_time.minutes
        End If
        If smart_display_tag_manifest.max_log_time.seconds > 9 Then
            secs_display = smart_display_tag_manifest.max_log_time.seconds
        Else
            secs_display = "0" & smart_display_tag_manifest.max_log_time.seconds
        End If
        If smart_display_tag_manifest.max_log_time.day > 9 Then
            day_display = smart_display_tag_manifest.max_log_time.day
        Else
            day_display = "0" & smart_display_tag_manifest.max_log_time.day
        End If
        If smart_display_tag_manifest.max_log_time.month > 9 Then
            month_display = smart_display_tag_manifest.max_log_time.month
        Else
            month_display = "0" & smart_display_tag_manifest.max_log_time.month
        End If

        time_display = hours_display & ":" & mins_display & ":" & secs_display
        date_display = day_display & "/" & month_display & "/" & smart_display_tag_manifest.max_log_time.year

        LabelMaximumDeviceReading.Text = Format(smart_display_tag_manifest.max_PV_range, "###0.0") & " " & DM650RT_Process_units & "  @ " & time_display & " on " & date_display

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
' Unlike the other handlers, this error path shows no message. It only restarts Timer1 and
' restores the cursor.
L1:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        On Error Resume Next


    End Sub

    ''' <summary>
    ''' Builds the passkey from the four digit spinners and writes it with
    ''' Command_WRITE_SMART_DISPLAY_PASSKEY, pausing Timer1 while the command runs.
    ''' </summary>
    Private Sub SetPassKeyButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetPassKeyButton.Click
        Dim ft_error As FT_ERRORS
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo L1

        With smart_display_tag_manifest
            ' A leading "1" is placed before the digits so that leading zeros survive the integer
            ' conversion. For example, the digits 0, 0, 4 and 5 become "10045" and the ID 10045,
            ' rather than 45.
            .ID = CInt("1" & NumericUpDownPassword1.Value & NumericUpDownPassword2.Value & NumericUpDownPassword3.Value & NumericUpDownPassword4.Value)
        End With

        ft_error = Command_WRITE_SMART_DISPLAY_PASSKEY(dserial, 1)
        If ft_error <> FT_OK Then
            MsgBox("Error Setting Passkey")
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
L1:
        MsgBox("Error Setting Passkey")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        On Error Resume Next


    End Sub


End Class
