' Part of a form that keeps the display-range, input-signal and alert settings in DM600_config in
' step with the form's controls, and sends set-signal and self-calibration commands to a connected
' display over dserial. set_display_range takes the decimal-place choice in DM600_config.int(14)
' and sets control precision, limits and units text. It can also reset values to defaults, then
' hands off to scale_ranges. scale_ranges turns the configured signal and display ranges into
' padded limits, a point table and message values, then refreshes labels and both grids. All
' change handlers share the loading flag and do nothing while it is True, so code that sets
' controls itself must raise loading first and clear it afterwards. Each device button pauses
' Timer1, sends one command, calls ToolStripButton1_Click, and then restores the timer and cursor.
Imports System.Threading
Imports System.Drawing.Point
Imports System.Math

Partial Public Class DM650VI
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The full argument picks the mode: above 0 it also resets the profile, set point and band
    ''' values to defaults derived from display_default, while 0 applies only the new limits and
    ''' keeps current values. loading stays True throughout so handlers that test it ignore the many
    ''' control changes made here.
    ''' </summary>
    Private Sub set_display_range(ByVal full As Byte)
        loading = True

        ' intTempDecPlace is int(14) minus one and sets the precision of the seven range boxes: 1
        ' gives 0 decimals, 3 gives 2 and 6 gives 5.
        intTempDecPlace = DM600_config.int(14) - 1

        ' Case 0 is temperature mode, with one fixed decimal and the fixed icon panel shown. The
        ' null-digit panel is hidden and the units text comes from int(5) rather than
        ' relay_b_title. Here the -1 from above gets its one added back, so the range boxes show
        ' whole numbers while ProfileOutLo and ProfileOutHi show one decimal.
        If DM600_config.int(14) = 0 Then

            DisplayRange.Text = "Display Full range (-9999.9 to 9999.9)"
            min_display_value = -9900
            max_display_value = 9900
            display_default = 1000

            intTempDecPlace = intTempDecPlace + 1

            ProfileOutLo.DecimalPlaces = 1
            ProfileOutLo.Increment = 0.1D

            ProfileOutHi.DecimalPlaces = 1
            ProfileOutHi.Increment = 0.1D

            PanelNullDigits.Visible = False
            display_format_string = "n1"

            PanelFixedIcon.Visible = True
            ' int(5) holds the TemperatureIcon index: 0, 1 and 2 give C, F and R, and any other
            ' value falls to Kelvin. The texts are padded to one width.
            If DM600_config.int(5) = 0 Then
                PV_Units.Text = "Deg C     "
            ElseIf DM600_config.int(5) = 1 Then
                PV_Units.Text = "Deg F     "
            ElseIf DM600_config.int(5) = 2 Then
                PV_Units.Text = "Deg R     "
            Else
                PV_Units.Text = "Kelvin    "
            End If

        ElseIf DM600_config.int(14) = 1 Then
            ' Cases 1 to 5 and the last Else follow one pattern. Each extra decimal divides the
            ' limits and the default by ten, so the count of digits shown stays the same. The
            ' limits sit below the full range printed in the label, for example ±900000 against
            ' 999999.
            DisplayRange.Text = "Display Full range (-999999 to 999999)"
            min_display_value = -900000
            max_display_value = 900000
            display_default = 100000

            ProfileOutLo.DecimalPlaces = 0
            ProfileOutLo.Increment = 1
            ProfileOutHi.DecimalPlaces = 0
            ProfileOutHi.Increment = 1

            display_format_string = "n0"

            PanelNullDigits.Visible = True

            PanelFixedIcon.Visible = False
            PV_Units.Text = DM600_config.relay_b_title

        ElseIf DM600_config.int(14) = 2 Then
            DisplayRange.Text = "Display Full range (-99999.9 to 99999.9)"
            min_display_value = -90000
            max_display_value = 90000
            display_default = 10000

            ProfileOutLo.DecimalPlaces = 1
            ProfileOutLo.Increment = 0.1D
            ProfileOutHi.DecimalPlaces = 1
            ProfileOutHi.Increment = 0.1D

            display_format_string = "N1"

            PanelNullDigits.Visible = True
            PanelFixedIcon.Visible = False

            PV_Units.Text = DM600_config.relay_b_title

        ElseIf DM600_config.int(14) = 3 Then
            DisplayRange.Text = "Display Full range (-9999.99 to 9999.99)"
            min_display_value = -9000
            max_display_value = 9000
            display_default = 1000

            ProfileOutLo.DecimalPlaces = 2
            ProfileOutLo.Increment = 0.01D
            ProfileOutHi.DecimalPlaces = 2
            ProfileOutHi.Increment = 0.01D

            display_format_string = "N2"

            PanelNullDigits.Visible = True
            PanelFixedIcon.Visible = False

            PV_Units.Text = DM600_config.relay_b_title

        ElseIf DM600_config.int(14) = 4 Then
            DisplayRange.Text = "Display Full range (-999.999 to 999.999)"
            min_display_value = -900
            max_display_value = 900
            display_default = 100

            ProfileOutLo.DecimalPlaces = 3
            ProfileOutLo.Increment = 0.001D
            ProfileOutHi.DecimalPlaces = 3
            ProfileOutHi.Increment = 0.001D

            display_format_string = "N3"

            PanelNullDigits.Visible = True
            PanelFixedIcon.Visible = False

            PV_Units.Text = DM600_config.relay_b_title

        ElseIf DM600_config.int(14) = 5 Then
            DisplayRange.Text = "Display Full range (-99.9999 to 99.9999)"
            min_display_value = -90
            max_display_value = 90
            display_default = 10

            ProfileOutLo.DecimalPlaces = 4
            ProfileOutLo.Increment = 0.0001D
            ProfileOutHi.DecimalPlaces = 4
            ProfileOutHi.Increment = 0.0001D

            display_format_string = "N4"

            PanelNullDigits.Visible = True
            PanelFixedIcon.Visible = False
            PV_Units.Text = DM600_config.relay_b_title
        Else
            DisplayRange.Text = "Display Full range (-9.99999 to 9.99999)"
            min_display_value = -9
            max_display_value = 9
            display_default = 1

            ProfileOutLo.DecimalPlaces = 5
            ProfileOutLo.Increment = 0.00001D
            ProfileOutHi.DecimalPlaces = 5
            ProfileOutHi.Increment = 0.00001D

            display_format_string = "N5"

            PanelNullDigits.Visible = True
            PanelFixedIcon.Visible = False
            PV_Units.Text = DM600_config.relay_b_title
        End If

        ' All seven range boxes share one precision, applied before SortRangedValues(1) runs.
        NumericUpDownRange1.DecimalPlaces = intTempDecPlace
        NumericUpDownRange2.DecimalPlaces = intTempDecPlace
        NumericUpDownRange3.DecimalPlaces = intTempDecPlace
        NumericUpDownRange4.DecimalPlaces = intTempDecPlace
        NumericUpDownRange5.DecimalPlaces = intTempDecPlace
        NumericUpDownRange6.DecimalPlaces = intTempDecPlace
        NumericUpDownRange7.DecimalPlaces = intTempDecPlace

        SortRangedValues(1)

        ' Reset path. Each control is first moved to 0 and only then given new limits and a
        ' default.
        If full > 0 Then
            'Some defaults for display range
            ProfileOutLo.Value = 0.0
            ' NumericUpDown throws if Value is assigned outside Minimum..Maximum, and raising
            ' Minimum above Value drags Value with it. 0 lies inside every range this method sets,
            ' so parking values there first keeps the assignments that follow from failing.
            ProfileOutHi.Value = 0.0

            ProfileOutLo.Minimum = min_display_value
            ProfileOutLo.Maximum = max_display_value

            ProfileOutHi.Minimum = min_display_value
            ProfileOutHi.Maximum = max_display_value

            ' floats(2) and floats(3) are the display low and high read by scale_ranges. Writing
            ' them next to the controls keeps both at low 0 and high display_default.
            ProfileOutLo.Value = 0.0D
            DM600_config.floats(2) = 0.0D

            ProfileOutHi.Value = display_default
            DM600_config.floats(3) = display_default

            SetPoint.Value = 0.0D
            SetPoint.Minimum = min_display_value
            SetPoint.Maximum = max_display_value
            ' Set point, high band and low band default to 50, 75 and 25 percent of
            ' display_default. With default 1000 (int(14) of 0 or 3) that gives 500, 750 and 250.
            SetPoint.Value = (display_default * 0.5)

            HighBand.Value = 0.0D
            HighBand.Minimum = min_display_value
            HighBand.Maximum = max_display_value
            HighBand.Value = (display_default * 0.75)

            LowBand.Value = 0.0D
            LowBand.Minimum = min_display_value
            LowBand.Maximum = max_display_value
            LowBand.Value = (display_default * 0.25)

            ' The combo index mirrors int(14) directly, so the combo's item order must match the
            ' order of the cases above.
            cboDecimalPlaces.SelectedIndex = DM600_config.int(14)
        Else
            ' Only the limits move here. NumericUpDown clamps a value outside the new range to the
            ' nearest limit, so a value kept from a wider range can change.
            ProfileOutLo.Minimum = min_display_value
            ProfileOutLo.Maximum = max_display_value

            ProfileOutHi.Minimum = min_display_value
            ProfileOutHi.Maximum = max_display_value

            SetPoint.Minimum = min_display_value
            SetPoint.Maximum = max_display_value

            HighBand.Minimum = min_display_value
            HighBand.Maximum = max_display_value

            LowBand.Minimum = min_display_value
            LowBand.Maximum = max_display_value

        End If

        ' loading is cleared before scale_ranges so the tables are rebuilt from the final control
        ' values.
        loading = False
        scale_ranges()
        Draw_X_Y_Grid_Profile()
        Draw_X_Y_Grid_Sections()

    End Sub

    ''' <summary>
    ''' int(1) is 1 in X-Y profile mode, which shows the segment panel and profile grid. Unchecking
    ''' first asks for confirmation, because the X-Y data is discarded.
    ''' </summary>
    Private Sub SetX_Y_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetX_Y.CheckedChanged
        Dim answer As String

        If loading = False Then
            ' The unsaved-changes warning is shown before the question, so it stays visible even
            ' when the user answers No.
            ToolStripWarning.Visible = True

            If SetX_Y.Checked = False Then
                answer = MsgBox("Present X - Y data will be lost, do you wish to proceed?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "?")
                If answer = vbNo Then
                    ' Re-checking the box raises CheckedChanged again. With loading held True that
                    ' nested call does nothing, so the question is not asked twice.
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

            ' After either change the limits, the ranged values and both grids are rebuilt.
            scale_ranges()
            InputRangedValuesFromSensor()
            Draw_X_Y_Grid_Sections()
            Draw_X_Y_Grid_Profile()
        End If
    End Sub

    ''' <summary>
    ''' The signal range floats(8)..floats(9) and the display range floats(2)..floats(3) are each
    ''' widened by 1 percent of their span. Signal 4 to 20 gives span 16 and limits 3.84 and 20.16;
    ''' display 0 to 1000 gives -10 and 1010. A zero span adds no padding, and a reversed span pulls
    ''' each limit inward.
    ''' </summary>
    Private Sub scale_ranges()
        Dim display_span As Decimal
        Dim signal_span As Decimal

        signal_span = DM600_config.floats(9) - DM600_config.floats(8)

        signal_min = DM600_config.floats(8) - signal_span / 100
        signal_max = DM600_config.floats(9) + signal_span / 100

        display_span = DM600_config.floats(3) - DM600_config.floats(2)

        display_min = DM600_config.floats(2) - display_span / 100
        display_max = DM600_config.floats(3) + display_span / 100

        'I don't actually use real display values
        'fake 12 as 4 x 3 signals as display is in fake range
        DM600_config.fp(0) = signal_min
        ' fp holds (signal, display) pairs: the padded low, configured low, configured high and
        ' padded high fill fp(0) to fp(7).
        DM600_config.fp(1) = display_min ' matches sensor low
        DM600_config.fp(2) = DM600_config.floats(8)
        DM600_config.fp(3) = DM600_config.floats(2)

        DM600_config.fp(4) = DM600_config.floats(9)
        DM600_config.fp(5) = DM600_config.floats(3)
        DM600_config.fp(6) = signal_max
        DM600_config.fp(7) = display_max

        ' index takes 8, 10, ... 42, which is 18 passes, filling fp(8) through fp(43) with the
        ' configured low pair. Every later pair therefore repeats the low point.
        For index As Integer = 8 To 42 Step 2
            DM600_config.fp(index) = DM600_config.floats(8)
            DM600_config.fp(index + 1) = DM600_config.floats(2)
        Next

        DM600_config.title = input_units
        DM600_config.units = "PV"          'not allowed to change

        ' config_input_float gets the padded limits, not the configured ones.
        DM600_config.config_input_float(0) = signal_min
        DM600_config.config_input_float(1) = signal_max
        DM600_config.config_input_float(2) = display_min
        DM600_config.config_input_float(3) = display_max
        DM600_config.config_input_byte(0) = 0  'input for a NO smart cap display
        DM600_config.config_input_byte(1) = 1
        ' CInt rounds the segments value to a whole number, sending .5 to the nearest even.
        DM600_config.config_input_byte(2) = CInt(segments.Value)


        'Store my fake display values in place of thermocouple tempeautres
        DM600_config.display_message_float(0) = DM600_config.floats(2)
        ' Seven points split the display range into six equal steps. For 0 to 1000 they are 0,
        ' 166.67, 333.33, 500, 666.67, 833.33 and 1000. The last point takes floats(3) directly
        ' instead of adding a sixth step, so it equals the configured high exactly.
        DM600_config.display_message_float(1) = DM600_config.floats(2) + display_span / 6
        DM600_config.display_message_float(2) = DM600_config.display_message_float(1) + display_span / 6
        DM600_config.display_message_float(3) = DM600_config.display_message_float(2) + display_span / 6
        DM600_config.display_message_float(4) = DM600_config.display_message_float(3) + display_span / 6
        DM600_config.display_message_float(5) = DM600_config.display_message_float(4) + display_span / 6
        DM600_config.display_message_float(6) = DM600_config.floats(3)

        ' The labels show the unpadded MinSignal and MaxSignal with three decimals and
        ' input_units, so 4 in mA mode reads "4.000 mA".
        lblLowDisplayRangeLabel.Text = "3. Enter Display Value @ ( " + Format(MinSignal.Value, "#0.000") + " " + input_units + ")"
        lblHighDisplayRangeLabel.Text = " @ High ( " + Format(MaxSignal.Value, "#0.000") + " " + input_units + ")"

        'Same fake values for log and x-y chart display
        smart_display_tag_manifest.log_unit_string = DM600_config.relay_b_title
        ' The log unit, output label and PV message always take relay_b_title. In temperature mode
        ' this differs from the degree text in PV_Units.
        lblOut1ProcessUnits.Text = DM600_config.relay_b_title
        TextBoxPV_units_message.Text = "          " + DM600_config.relay_b_title

        ' Redrawing here means any edit routed through this method refreshes the grids.
        Draw_X_Y_Grid_Sections()
        Draw_X_Y_Grid_Profile()
        SortRangedValues(1)

    End Sub

    ''' <summary>
    ''' mA checked writes 0 and Log_Vol checked writes 1. Each handler writes the value for its own
    ''' state, so when exactly one of the pair is checked, int(15) ends the same whichever event
    ''' fires last.
    ''' </summary>
    Private Sub BarGraph_mA_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BarGraph_mA.CheckedChanged
        If loading = False Then
            If BarGraph_mA.Checked Then
                DM600_config.int(15) = 0
            Else
                DM600_config.int(15) = 1
            End If
            ToolStripWarning.Visible = True
        End If
    End Sub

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

    Private Sub basic_display_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Advanced_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Stores the alert-message choice as 1 or 0 in int(9).
    ''' </summary>
    Private Sub AlertMessageCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = False Then
            If AlertMessageCheckBox.Checked Then
                DM600_config.int(9) = 1
            Else
                DM600_config.int(9) = 0
            End If
            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' The index goes straight into int(5), which set_display_range maps to unit text when int(14)
    ''' is 0. This handler rescales but does not rerun set_display_range, so PV_Units is not updated
    ''' here.
    ''' </summary>
    Private Sub TemperatureIcon_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TemperatureIcon.SelectedIndexChanged
        If loading = False Then

            DM600_config.int(5) = TemperatureIcon.SelectedIndex
            scale_ranges()
            InputRangedValuesFromSensor()
            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Battery alert flag kept as 1 or 0 in int(10).
    ''' </summary>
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

    ''' <summary>
    ''' Trip alert flag kept as 1 or 0 in int(3).
    ''' </summary>
    Private Sub TripAlert_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TripAlert.CheckedChanged
        If loading = False Then
            If TripAlert.Checked Then
                DM600_config.int(3) = 1
            Else
                DM600_config.int(3) = 0
            End If
            ToolStripWarning.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' int(0) is 1 when a preset value is used. The preset box and the signal-setting panel are
    ''' shown in turn, never together.
    ''' </summary>
    Private Sub PresetInput_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetInput.CheckedChanged
        If loading = False Then
            If PresetInput.Checked Then
                PresetValue.Visible = True
                PanelSignalSet.Visible = False
                DM600_config.int(0) = 1
            Else
                PresetValue.Visible = False
                PanelSignalSet.Visible = True
                DM600_config.int(0) = 0
            End If
            ToolStripWarning.Visible = True
        End If
    End Sub


    ''' <summary>
    ''' Only the newly checked button acts; the button being unchecked fails the Checked test and
    ''' changes nothing. int(2) is 0 for mA and 1 for V, and input_units feeds the labels and
    ''' DM600_config.title in scale_ranges.
    ''' </summary>
    Private Sub RadButtInmA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadButtInmA.CheckedChanged
        If loading = False Then
            If RadButtInmA.Checked Then
                If loading = False Then
                    input_units = "mA"
                    DM600_config.int(2) = 0  'read only
                    scale_ranges()
                End If
                ToolStripWarning.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same as the mA handler, setting V units and int(2) = 1.
    ''' </summary>
    Private Sub RadButtInVolts_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadButtInVolts.CheckedChanged
        If loading = False Then
            If RadButtInVolts.Checked Then
                If loading = False Then
                    input_units = "V"
                    DM600_config.int(2) = 1   'read only
                    scale_ranges()
                End If
                ToolStripWarning.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' MinSignal becomes floats(8), the signal low. scale_ranges then rebuilds the padding, the fp
    ''' table and the labels from it.
    ''' </summary>
    Private Sub MinSignal_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MinSignal.ValueChanged
        If loading = False Then

            ToolStripWarning.Visible = True
            DM600_config.floats(8) = MinSignal.Value
            scale_ranges()
        End If
    End Sub

    ''' <summary>
    ''' MaxSignal becomes floats(9), the signal high, followed by the same rescale.
    ''' </summary>
    Private Sub MaxSignal_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MaxSignal.ValueChanged
        If loading = False Then
            ToolStripWarning.Visible = True
            DM600_config.floats(9) = MaxSignal.Value
            scale_ranges()
        End If
    End Sub


    ''' <summary>
    ''' Sends a set-signal command with 0 as the second argument for mA; the V button sends 1, the
    ''' same codes int(2) uses. Timer1 is stopped and the wait cursor shown during the exchange.
    ''' ToolStripButton1_Click runs whether or not the command returned FT_OK.
    ''' </summary>
    Private Sub Set_0_10_mA_cal_Click(sender As Object, e As System.EventArgs) Handles Set_0_10_mA_cal.Click
        Dim answer As Globals.FT_ERRORS

        ' this sub sets the processor output to 0 and 10 mA 
        On Error GoTo Err_Handler

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' Waits 100 ms after stopping the timer before sending.
        d2xx.Sleep(100)

        ' int(2) is changed only outside loading, but the command is sent either way.
        If loading = False Then DM600_config.int(2) = 0 'set to show mA
        answer = Command_SMART_DISPLAY_SET_SIGNAL(dserial, 0, 1)

        If answer <> Globals.FT_ERRORS.FT_OK Then
            MsgBox(" Set mA did not work due to communication error")
        Else

        End If

        Call ToolStripButton1_Click(1, Nothing)

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

' On a runtime error this handler restores the timer and cursor and the method ends without
' calling ToolStripButton1_Click.
Err_Handler:
        MsgBox(" Set mA did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same sequence as the mA button, selecting volts with 1 and setting int(2) to 1.
    ''' </summary>
    Private Sub Set_10V_cal_Click(sender As Object, e As System.EventArgs) Handles Set_10V_cal.Click
        Dim answer As Globals.FT_ERRORS

        On Error GoTo Err_Handler

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        d2xx.Sleep(100)

        If loading = False Then DM600_config.int(2) = 1
        answer = Command_SMART_DISPLAY_SET_SIGNAL(dserial, 1, 1)

        If answer <> Globals.FT_ERRORS.FT_OK Then
            MsgBox(" Set V did not work due to communication error")
        Else

        End If

        Call ToolStripButton1_Click(1, Nothing)

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

' Resume Next continues at the statement after the one that failed. The rest of the normal path,
' including ToolStripButton1_Click and the second restore, still runs before Exit Sub.
Err_Handler:
        MsgBox(" Set Vdid not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Asks the device to take a self-calibration point. The second argument is the point index: 0
    ''' for the 0 mA button, 1 for 20 mA, 2 for 50 mA, 4 for 50 V and 5 for 0 V. Timer, cursor,
    ''' refresh and Resume Next handling match Set_10V_cal_Click.
    ''' </summary>
    Private Sub ButtonCal20mA_Click(sender As Object, e As System.EventArgs) Handles ButtonCal20mA.Click
        Dim answer As Globals.FT_ERRORS

        On Error GoTo Err_Handler

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        d2xx.Sleep(100)

        answer = Command_SMART_DISPLAY_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 1, 1)

        If answer <> Globals.FT_ERRORS.FT_OK Then
            MsgBox(" Cal 20mA did not work due to communication error")
        Else

        End If

        Call ToolStripButton1_Click(1, Nothing)

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

Err_Handler:
        MsgBox(" Cal 20mA did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Point index 2; otherwise the same as ButtonCal20mA_Click.
    ''' </summary>
    Private Sub ButtonCal50mA_Click(sender As Object, e As System.EventArgs) Handles ButtonCal50mA.Click
        Dim answer As Globals.FT_ERRORS

        On Error GoTo Err_Handler

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        d2xx.Sleep(100)

        answer = Command_SMART_DISPLAY_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 2, 1)

        If answer <> Globals.FT_ERRORS.FT_OK Then
            MsgBox(" Cal 50mA did not work due to communication error")
        Else

        End If

        Call ToolStripButton1_Click(1, Nothing)

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

Err_Handler:
        MsgBox(" Cal 50 mA did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next

    End Sub

    ''' <summary>
    ''' Point index 4; otherwise the same as ButtonCal20mA_Click.
    ''' </summary>
    Private Sub ButtonCal_50V_Click(sender As Object, e As System.EventArgs) Handles ButtonCal_50V.Click
        Dim answer As Globals.FT_ERRORS

        On Error GoTo Err_Handler

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        d2xx.Sleep(100)

        answer = Command_SMART_DISPLAY_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 4, 1)

        If answer <> Globals.FT_ERRORS.FT_OK Then
            MsgBox(" Cal 50V did not work due to communication error")
        Else

        End If

        Call ToolStripButton1_Click(1, Nothing)

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

Err_Handler:
        MsgBox(" Cal 50 V did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Point index 0; otherwise the same as ButtonCal20mA_Click.
    ''' </summary>
    Private Sub ButtonCal_0mA_Click(sender As Object, e As System.EventArgs) Handles ButtonCal_0mA.Click
        Dim answer As Globals.FT_ERRORS

        On Error GoTo Err_Handler

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        d2xx.Sleep(100)

        answer = Command_SMART_DISPLAY_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 0, 1)

        If answer <> Globals.FT_ERRORS.FT_OK Then
            MsgBox(" Cal 0mA did not work due to communication error")
        Else

        End If

        Call ToolStripButton1_Click(1, Nothing)

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

Err_Handler:
        MsgBox(" Cal 0mA did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next

    End Sub

    ''' <summary>
    ''' Point index 5; otherwise the same as ButtonCal20mA_Click.
    ''' </summary>
    Private Sub ButtonCal_0V_Click(sender As Object, e As System.EventArgs) Handles ButtonCal_0V.Click
        Dim answer As Globals.FT_ERRORS

        On Error GoTo Err_Handler

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        d2xx.Sleep(100)

        answer = Command_SMART_DISPLAY_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 5, 1)

        If answer <> Globals.FT_ERRORS.FT_OK Then
            MsgBox(" Cal 50V did not work due to communication error")
        Else

        End If

        Call ToolStripButton1_Click(1, Nothing)

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

Err_Handler:
        MsgBox(" Cal 0V did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next

    End Sub

End Class
