' Keeps the device configuration arrays VALNOTRA1600F_DATA.byte_data and float_data in step with
' the data-tab controls, and drives the output calibration panel over the device connection held
' in dserial. Most edit handlers follow one pattern: they do nothing while the shared loading flag
' is set, store the control's value at a fixed array index, refresh the editor through
' write_VALNOTRA1600F_config_to_editor, and show ToolStripWarning. Device commands pause Timer1
' and show a wait cursor, then restore both before returning. Each calibration point takes two
' steps: a preset button drives the output to a fixed raw count and reveals its calibrate button.
' That calibrate button sends the reading typed into txtCalSample_1 and then hides all calibrate
' buttons again.
Partial Public Class VALNOTRA1600F
    Inherits Form

#Region "data tab page"
    ''' <summary>
    ''' Copies the upper output value into float_data(41) while the form is not loading. The three
    ''' output-type handlers also assign SignalOutHigh.Value, which can re-enter here and store the
    ''' same number again.
    ''' </summary>
    Private Sub SignalOutHigh_ValueChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles SignalOutHigh.ValueChanged
        If loading = False Then

            ToolStripWarning.Visible = True


            VALNOTRA1600F_DATA.float_data(41) = SignalOutHigh.Value
            ToolStripWarning.Visible = True
        End If

    End Sub
    ''' <summary>
    ''' Runs both when this choice is set and when it is cleared, and only the checked case rewrites
    ''' ranges and defaults. Set_Update runs in either case, even while loading is True.
    ''' </summary>
    Private Sub mAOut_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mAOut.CheckedChanged
        If loading = False Then

            ' The range is widened before values are assigned. With the voltage limits still in
            ' place (maximum 10.1), assigning 20 would fall outside the control's range.
            If mAOut.Checked = True Then
                SignalOutLow.Minimum = 0
                SignalOutLow.Maximum = 21.5
                SignalOutHigh.Minimum = 0
                SignalOutHigh.Maximum = 21.5

                ' The output type code in byte_data(32) is 0 here, 1 for unipolar volts and 2 for
                ' bipolar volts. float_data(40) and float_data(41) hold the low and high ends of
                ' the span, 4 and 20 in this mode.
                VALNOTRA1600F_DATA.byte_data(32) = 0
                VALNOTRA1600F_DATA.float_data(40) = 4
                VALNOTRA1600F_DATA.float_data(41) = 20
                SignalOutHigh.Value = 20
                SignalOutLow.Value = 4

                ' outputUnits is the unit suffix text, " mA" here and " V" for both voltage modes.
                outputUnits = " mA"

                ToolStripWarning.Visible = True
                ' The editor is refreshed only after both the arrays and the controls hold the new
                ' span.
                write_VALNOTRA1600F_config_to_editor()
            End If

        End If
        Set_Update()
    End Sub

    ''' <summary>
    ''' Same sequence as the current-output handler, with a 0 to 10.1 range and a default span of 0
    ''' to 10.
    ''' </summary>
    Private Sub VoltsOut_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VoltsOut.CheckedChanged
        If loading = False Then

            If VoltsOut.Checked = True Then

                SignalOutLow.Minimum = 0
                SignalOutLow.Maximum = 10.1
                SignalOutHigh.Minimum = 0
                SignalOutHigh.Maximum = 10.1


                VALNOTRA1600F_DATA.byte_data(32) = 1
                VALNOTRA1600F_DATA.float_data(40) = 0
                VALNOTRA1600F_DATA.float_data(41) = 10
                SignalOutHigh.Value = 10
                SignalOutLow.Value = 0
                outputUnits = " V"

                ToolStripWarning.Visible = True
                write_VALNOTRA1600F_config_to_editor()

            End If
        End If
        Set_Update()
    End Sub

    ''' <summary>
    ''' Bipolar mode is the only one with a negative minimum, so both controls accept -10.1 to 10.1
    ''' and the span defaults to -10 and +10.
    ''' </summary>
    Private Sub BipolarVoltsOut_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BipolarVoltsOut.CheckedChanged
        If loading = False Then


            If BipolarVoltsOut.Checked = True Then

                SignalOutLow.Minimum = -10.1
                SignalOutLow.Maximum = 10.1
                SignalOutHigh.Minimum = -10.1
                SignalOutHigh.Maximum = 10.1


                VALNOTRA1600F_DATA.byte_data(32) = 2
                VALNOTRA1600F_DATA.float_data(40) = -10
                VALNOTRA1600F_DATA.float_data(41) = +10
                SignalOutHigh.Value = 10
                SignalOutLow.Value = -10
                outputUnits = " V"
                ToolStripWarning.Visible = True
                write_VALNOTRA1600F_config_to_editor()

            End If

        End If
        Set_Update()
    End Sub

    ''' <summary>
    ''' Maps the list position to a multiplier in float_data(28). Index 0 stores 1.0 and index 1
    ''' stores 60.0; any other index, including -1 when nothing is selected, falls to the Else and
    ''' stores 3600.0.
    ''' </summary>
    Private Sub TimeBase_B_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimeBase_B.SelectedIndexChanged
        If (loading = False) Then

            ToolStripWarning.Visible = True

            If TimeBase_B.SelectedIndex = 0 Then
                VALNOTRA1600F_DATA.float_data(28) = 1.0
            ElseIf TimeBase_B.SelectedIndex = 1 Then
                VALNOTRA1600F_DATA.float_data(28) = 60.0

            Else
                VALNOTRA1600F_DATA.float_data(28) = 3600.0

            End If

            write_VALNOTRA1600F_config_to_editor()
            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Factor_B goes to float_data(27) and Divisor_B to float_data(26), and both refresh the editor
    ''' right after storing.
    ''' </summary>
    Private Sub Factor_B_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Factor_B.ValueChanged
        If loading = False Then

            ToolStripWarning.Visible = True

            VALNOTRA1600F_DATA.float_data(27) = Factor_B.Value
            write_VALNOTRA1600F_config_to_editor()
        End If
    End Sub


    Private Sub Divisor_B_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Divisor_B.ValueChanged

        If loading = False Then
            ToolStripWarning.Visible = True
            VALNOTRA1600F_DATA.float_data(26) = Divisor_B.Value
            write_VALNOTRA1600F_config_to_editor()
            ToolStripWarning.Visible = True
            ToolStripWarning.Visible = True

        End If

    End Sub

    ''' <summary>
    ''' byte_data(23) is also written by CountHalted_B_CheckedChanged, with 2. This handler stores 1
    ''' on every change of the box, checked or not, so whichever of the two fired last decides the
    ''' value.
    ''' </summary>
    Private Sub CountDown_B_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CountDown_B.CheckedChanged
        If loading = False Then
            ToolStripWarning.Visible = True
            VALNOTRA1600F_DATA.byte_data(23) = 1
            write_VALNOTRA1600F_config_to_editor()
            ToolStripWarning.Visible = True

        End If
    End Sub

    ''' <summary>
    ''' Relay settings sit in consecutive float slots: hysteresis in 33, pulse duration in 34 and
    ''' batch reset value in 35.
    ''' </summary>
    Private Sub RelayHyst_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RelayHyst.ValueChanged
        If loading = False Then
            ToolStripWarning.Visible = True

            VALNOTRA1600F_DATA.float_data(33) = RelayHyst.Value
            write_VALNOTRA1600F_config_to_editor()
            ToolStripWarning.Visible = True
            ToolStripWarning.Visible = True
        End If
    End Sub

    Private Sub PulseDuration_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PulseDuration.ValueChanged
        If loading = False Then
            ToolStripWarning.Visible = True

            VALNOTRA1600F_DATA.float_data(34) = PulseDuration.Value
            write_VALNOTRA1600F_config_to_editor()
            ToolStripWarning.Visible = True

        End If
    End Sub

    Private Sub BatchReset_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BatchReset.ValueChanged
        If loading = False Then
            ToolStripWarning.Visible = True

            VALNOTRA1600F_DATA.float_data(35) = BatchReset.Value
            write_VALNOTRA1600F_config_to_editor()
            ToolStripWarning.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Sends the relay reset command to the device, with Timer1 paused and a wait cursor shown
    ''' while the command runs.
    ''' </summary>
    Private Sub ResetRelay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetRelay.Click
        On Error GoTo handle_error
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        Dim FTErrors As FT_ERRORS
        ' Command_RESET_RELAY_ADDRESS_MODE gets the device handle in dserial; any result other
        ' than FT_OK is reported as a communication failure.
        FTErrors = Command_RESET_RELAY_ADDRESS_MODE(dserial, 1)
        If (FTErrors <> FT_ERRORS.FT_OK) Then
            MsgBox("Reset  did not work due to communication error")
            GoTo take_out_the_garbage
        End If

take_out_the_garbage:

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub


' On a runtime error the message is shown and Timer1 and the cursor are restored. Resume Next then
' continues after the failing statement, so the rest of the method still runs through to the
' normal exit.
handle_error:
        MsgBox("Exit Reset ")
        Timer1.Enabled = True

        Me.Cursor = Cursors.Default
        Resume Next

    End Sub
    ''' <summary>
    ''' Resets a totalizer on the device through Command_RESET_TOTAL_ADDRESS_MODE, passing channel
    ''' 3. Error handling follows the same pattern as ResetRelay_Click.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error GoTo handle_error
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        Dim channel As Decimal
        channel = 3
        Dim FTErrors As FT_ERRORS
        FTErrors = Command_RESET_TOTAL_ADDRESS_MODE(dserial, channel, 1)
        If (FTErrors <> FT_ERRORS.FT_OK) Then
            MsgBox("Reset  did not work due to communication error")
            GoTo take_out_the_garbage
        End If

take_out_the_garbage:

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub


handle_error:
        MsgBox("Exit Reset ")
        Timer1.Enabled = True

        Me.Cursor = Cursors.Default
        Resume Next


    End Sub
    ''' <summary>
    ''' Switches the form between the dual-sensor layout (index 0, byte_data(0) = 0) and the
    ''' RST/CTRL layout (any other index, byte_data(0) = 1).
    ''' </summary>
    Private Sub cboSelectInputType_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboSelectInputType.SelectedIndexChanged
        On Error GoTo handle_error

        ' When dont_do_anything is set the handler leaves at once, before loading or
        ' ToolStripWarning are touched.
        If dont_do_anything Then Exit Sub
        If loading = False Then 'this controls when the selected index changed event is fired.
            ' loading is raised while the lists are refilled, so setting RelayActions, RelaySource
            ' and OutputSource back to index 0 does not run their own handlers' stores. For
            ' example, RelayActions_SelectedIndexChanged does nothing while loading is True.
            loading = True

            If cboSelectInputType.SelectedIndex = 0 Then 'dual

                PanelControl.Visible = False
                lblsensorbtype.Text = "Sensor B Signal"
                lblsensorbmode.Visible = True
                lblsensorbcutlow.Visible = True
                lblsensorbcuthigh.Visible = True
                sampletime_B.Visible = True
                cutlow_B.Visible = True
                CutHigh_B.Visible = True
                lblchbunits1.Visible = True
                PanelRateB.Visible = True
                PanelTotalB.Visible = True
                PanelFunction.Visible = True

                ' Each list is cleared, refilled from the DualAction or Dualsensor arrays and set
                ' to its first entry, so an earlier choice is not kept across a layout change.
                RelayActions.Items.Clear()
                RelayActions.Items.AddRange(DualAction)
                RelayActions.SelectedIndex = 0

                RelaySource.Items.Clear()
                RelaySource.Items.AddRange(Dualsensor)
                RelaySource.SelectedIndex = 0

                OutputSource.Items.Clear()
                OutputSource.Items.AddRange(Dualsensor)
                OutputSource.SelectedIndex = 0


                VALNOTRA1600F_DATA.byte_data(0) = 0

                Label37.Text = "SENSOR B"
                Label32.Visible = True
                Label25.Visible = True
                rate_B.Visible = True
                total_B.Visible = True
                PanelFunctions.Visible = True

                ResetTotalB.Visible = True
                SetPresetB.Visible = True
                ' SetPresetB stays visible in both layouts, so PresetB follows the check state of
                ' SetPresetB in each branch.
                If SetPresetB.Checked Then
                    PresetB.Visible = True
                Else
                    PresetB.Visible = False
                End If

                Panel_no_total.Visible = False

            Else

                PanelControl.Visible = True
                lblsensorbtype.Text = "RST/CTRL B"
                lblsensorbmode.Visible = False
                lblsensorbcutlow.Visible = False
                lblsensorbcuthigh.Visible = False
                sampletime_B.Visible = False
                cutlow_B.Visible = False
                CutHigh_B.Visible = False
                lblchbunits1.Visible = False
                PanelRateB.Visible = False
                PanelTotalB.Visible = False
                PanelFunction.Visible = False

                RelayActions.Items.Clear()
                RelayActions.Items.AddRange(SingleAction)
                RelayActions.SelectedIndex = 0

                RelaySource.Items.Clear()
                RelaySource.Items.AddRange(singlesensor)
                RelaySource.SelectedIndex = 0

                OutputSource.Items.Clear()
                OutputSource.Items.AddRange(singlesensor)
                OutputSource.SelectedIndex = 0


                VALNOTRA1600F_DATA.byte_data(0) = 1

                Label37.Text = "RST/CTRL"
                Label32.Visible = False
                Label25.Visible = False
                rate_B.Visible = False
                total_B.Visible = False
                PanelFunctions.Visible = False
                ResetTotalB.Visible = False
                SetPresetB.Visible = True
                If SetPresetB.Checked Then
                    PresetB.Visible = True
                Else
                    PresetB.Visible = False
                End If

                Panel_no_total.Visible = True

            End If

        End If
        ' Reached after either branch; clearing loading here lets the other handlers store edits
        ' again.
        ToolStripWarning.Visible = True
        loading = False

Exit Sub
' A runtime error still shows the warning and clears loading. Resume Next then carries on after
' the failing statement, so one failed control update does not stop the rest of the layout change.
handle_error:
        ToolStripWarning.Visible = True
        loading = False
        Resume Next
    End Sub


    ''' <summary>
    ''' The selected position is stored as is in byte_data(2), so the order of entries in
    ''' ControlActiveAction defines the stored code.
    ''' </summary>
    Private Sub ControlActiveAction_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ControlActiveAction.SelectedIndexChanged
        If loading = False Then

            VALNOTRA1600F_DATA.byte_data(2) = ControlActiveAction.SelectedIndex
            ToolStripWarning.Visible = True

            write_VALNOTRA1600F_config_to_editor()
            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' The three reset options are stored as 0/1 flags in byte_data(36), byte_data(37) and
    ''' byte_data(38). Unlike most handlers here, these only show ToolStripWarning and do not call
    ''' write_VALNOTRA1600F_config_to_editor.
    ''' </summary>
    Private Sub RstTotalA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RstTotalA.CheckedChanged
        If loading = False Then

            If RstTotalA.Checked Then
                VALNOTRA1600F_DATA.byte_data(36) = 1
            Else
                VALNOTRA1600F_DATA.byte_data(36) = 0
            End If
            ToolStripWarning.Visible = True

        End If
    End Sub

    Private Sub rstBatch_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rstBatch.CheckedChanged
        If loading = False Then

            If rstBatch.Checked Then
                VALNOTRA1600F_DATA.byte_data(37) = 1
            Else
                VALNOTRA1600F_DATA.byte_data(37) = 0

            End If
            ToolStripWarning.Visible = True

        End If
    End Sub

    Private Sub rstRelay_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rstRelay.CheckedChanged
        If loading = False Then

            If rstRelay.Checked Then
                VALNOTRA1600F_DATA.byte_data(38) = 1
            Else
                VALNOTRA1600F_DATA.byte_data(38) = 0
            End If
            ToolStripWarning.Visible = True
        End If

    End Sub

    Private Sub ProcessOutLowCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = False Then
            ToolStripWarning.Visible = True

        End If
    End Sub
    Private Sub ProcessOutHighCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = False Then
            ToolStripWarning.Visible = True


        End If

    End Sub
    ''' <summary>
    ''' The action index is stored in byte_data(30) and then selects the panel layout. Codes 0 to 3
    ''' show the source list and hysteresis for a setpoint relay, while 4 and above switch to a
    ''' pulse duration and the batch counter panel. For example, index 4 hides RelaySource and
    ''' RelayHyst and relabels the setpoint as the pulse trigger.
    ''' </summary>
    Private Sub RelayActions_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RelayActions.SelectedIndexChanged

        If loading = False Then
            ToolStripWarning.Visible = True
            ToolStripWarning.Visible = True
            VALNOTRA1600F_DATA.byte_data(30) = RelayActions.SelectedIndex
            write_VALNOTRA1600F_config_to_editor()
            ' The layout test reads back byte_data(30), so it sees the value just stored. Because
            ' loading blocks this handler, the layout is not updated when
            ' cboSelectInputType_SelectedIndexChanged resets this list to index 0.
            If VALNOTRA1600F_DATA.byte_data(30) > 3 Then
                RelaySource.Visible = False
                LabelRelaySource.Visible = False

                LabelHyst.Visible = False
                RelayHyst.Visible = False
                lblRelayUnits2.Visible = False
                LabelRelaySource.Visible = False
                LabelPulse.Visible = True
                PulseDuration.Visible = True
                LabelSetpoint.Text = "Pulse out and increment batch counter @"
                Panelbatchcounter.Visible = True


            Else
                Panelbatchcounter.Visible = False
                RelaySource.Visible = True
                LabelRelaySource.Visible = True
                LabelHyst.Visible = True
                RelayHyst.Visible = True
                lblRelayUnits2.Visible = True
                LabelRelaySource.Visible = True
                LabelPulse.Visible = False
                PulseDuration.Visible = False
                LabelSetpoint.Text = "Relay @"

            End If


        End If
    End Sub
    ''' <summary>
    ''' Count-down reset values are stored per sensor: sensor A in float_data(9) and sensor B in
    ''' float_data(25).
    ''' </summary>
    Private Sub TotalReset_A_count_down_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TotalReset_A_count_down.ValueChanged
        If loading = False Then
            ToolStripWarning.Visible = True

            VALNOTRA1600F_DATA.float_data(9) = TotalReset_A_count_down.Value
            write_VALNOTRA1600F_config_to_editor()
            ToolStripWarning.Visible = True
        End If
    End Sub

    Private Sub totalreset_B_count_down_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles totalreset_B_count_down.ValueChanged
        If loading = False Then
            ToolStripWarning.Visible = True

            VALNOTRA1600F_DATA.float_data(25) = totalreset_B_count_down.Value
            write_VALNOTRA1600F_config_to_editor()
            ToolStripWarning.Visible = True
        End If
    End Sub


    ''' <summary>
    ''' byte_data(4) takes the CountActions position directly, in the same way ControlActiveAction
    ''' uses byte_data(2).
    ''' </summary>
    Private Sub CountActions_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CountActions.SelectedIndexChanged
        If loading = False Then

            VALNOTRA1600F_DATA.byte_data(4) = CountActions.SelectedIndex
            ToolStripWarning.Visible = True

            write_VALNOTRA1600F_config_to_editor()
            ToolStripWarning.Visible = True

        End If
    End Sub
    ''' <summary>
    ''' Stores 2 in byte_data(13) on any change of the box, checked or cleared. CountHalted_B does
    ''' the same with byte_data(23), the slot CountDown_B writes 1 to.
    ''' </summary>
    Private Sub CountHalted_A_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CountHalted_A.CheckedChanged
        If loading = False Then

            VALNOTRA1600F_DATA.byte_data(13) = 2

            write_VALNOTRA1600F_config_to_editor()
            ToolStripWarning.Visible = True

        End If
    End Sub

    Private Sub CountHalted_B_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CountHalted_B.CheckedChanged
        If loading = False Then
            ToolStripWarning.Visible = True
            VALNOTRA1600F_DATA.byte_data(23) = 2
            write_VALNOTRA1600F_config_to_editor()
        End If

    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click

    End Sub

    ''' <summary>
    ''' Preset enable flags are byte_data(10) for A and byte_data(20) for B. The preset box is shown
    ''' only while its flag is 1, and neither handler refreshes the editor.
    ''' </summary>
    Private Sub SetPresetA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetPresetA.CheckedChanged
        If loading = False Then

            If SetPresetA.Checked Then
                PresetA.Visible = True
                VALNOTRA1600F_DATA.byte_data(10) = 1
            Else
                PresetA.Visible = False
                VALNOTRA1600F_DATA.byte_data(10) = 0
            End If

        End If

    End Sub
    Private Sub SetPresetB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetPresetB.CheckedChanged
        If loading = False Then

            If SetPresetB.Checked Then
                PresetB.Visible = True
                VALNOTRA1600F_DATA.byte_data(20) = 1

            Else
                PresetB.Visible = False
                VALNOTRA1600F_DATA.byte_data(20) = 0
            End If

        End If

    End Sub

    ''' <summary>
    ''' Preset values only raise ToolStripWarning here; these handlers store nothing in the data
    ''' arrays.
    ''' </summary>
    Private Sub PresetA_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetA.ValueChanged
        If loading = False Then
            ToolStripWarning.Visible = True

        End If
    End Sub

    Private Sub PresetB_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetB.ValueChanged
        If loading = False Then
            ToolStripWarning.Visible = True

        End If
    End Sub

#End Region

#Region "calibration"
    ''' <summary>
    ''' Opening calibration only shows PanelCalibration, and ExitCal hides it again without sending
    ''' anything to the device.
    ''' </summary>
    Private Sub Calibration_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calibration.Click
        PanelCalibration.Visible = True
    End Sub

    Private Sub ExitCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitCal.Click
        PanelCalibration.Visible = False

    End Sub

    ''' <summary>
    ''' Reads the stored output calibration into CALIB and shows OUT_CAL_DATA(0) to OUT_CAL_DATA(3)
    ''' in the 0.5 mA, 19.5 mA, 0.0 V and 10.0 V boxes, in that order.
    ''' </summary>
    Private Sub cmdReadCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReadCal.Click
        On Error GoTo handle_error
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim FTErrors As FT_ERRORS
        ' CALIB is filled by the read command. The text boxes are written only when it returns
        ' FT_OK, so a failed read leaves the previous figures on screen.
        FTErrors = Command_READ_CHANNEL_CAL_VALNOTRA1600F(dserial, CALIB, 1)
        If (FTErrors <> FT_ERRORS.FT_OK) Then
            MsgBox("Error reading calibration")
        Else
            ' Both format strings keep three decimals and at least one integer digit; for example
            ' 19.4876 appears as "19.488" and 0.5 as "0.500".
            TxtCalData_0_5mA_1.Text = Format(CALIB.OUT_CAL_DATA(0), "###0.000")
            TxtCalData_19_5mA_1.Text = Format(CALIB.OUT_CAL_DATA(1), "##0.000")
            TxtCalData_0_0V_1.Text = Format(CALIB.OUT_CAL_DATA(2), "###0.000")
            TxtCalData_10_0V_1.Text = Format(CALIB.OUT_CAL_DATA(3), "##0.000")
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub


handle_error:
        MsgBox("Error reading calibration")
        ' Timer and cursor are restored here as well, because this path leaves without reaching the
        ' normal exit.
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

    End Sub
    ''' <summary>
    ''' Restores factory defaults, pushes them to the device, and then sends the device's
    ''' self-calibration command.
    ''' </summary>
    Private Sub ButtonFactoryReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFactoryReset.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        TagNumber.Focus()

        ' Order matters: defaults go into the editor, the editor into VALNOTRA1600F_DATA, and
        ' VALNOTRA1600F_DATA to the device. The self-cal command is sent only after both writes return
        ' False.
        DefaultToEditor()
        Me.Cursor = Cursors.WaitCursor

        ' The Boolean handle_error holds the True-on-failure result of the two write calls; it
        ' shares its name with the label at the end of the method.
        Dim handle_error As Boolean
        On Error GoTo handle_error
        ' clear_process_data runs after the defaults are loaded and before they are written.
        ' Because it runs under the error handler, a runtime error from here on goes to
        ' handle_error.
        clear_process_data()

        Me.Cursor = Cursors.WaitCursor
        Me.Cursor = Cursors.WaitCursor

        handle_error = write_editor_into_VALNOTRA1600F_DATA()
        If handle_error = True Then
            GoTo handle_error
        End If

        handle_error = write_VALNOTRA1600F_DATA_to_device()
        If handle_error = True Then
            GoTo handle_error
        End If

        Timer1.Enabled = False

        Dim FTErrors As FT_ERRORS
        ' A communication failure here shows a message and still passes through
        ' take_out_the_garbage, which restores the timer and cursor.
        FTErrors = Command_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 0, 1)
        If FTErrors <> FT_ERRORS.FT_OK Then
            MsgBox(" Factory reset did not work due to communication error")
            GoTo take_out_the_garbage
        End If


take_out_the_garbage:
        Timer1.Enabled = True

        Me.Cursor = Cursors.Default

        Exit Sub
' Reached on either a failed write or a runtime error. It restores the cursor and timer and calls
' Set_Update, then leaves without resuming.
handle_error:
        MsgBox("error loading data")
        Me.Cursor = Cursors.Default

        Timer1.Enabled = True

        Set_Update()
        Me.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' First step of calibrating a point: sends a fixed raw count to the output with
    ''' Command_PRESET_ADDRESS_OUTPUT and shows the matching calibrate button only if the command
    ''' succeeds. txtCalSample_1 is cleared first, so a reading from an earlier point cannot be sent
    ''' for this one.
    ''' </summary>
    Private Sub ButtonPreset0_5mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPreset0_5mA_1.Click
        On Error GoTo handle_error
        txtCalSample_1.Text = ""
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        Dim cal_point As Single
        cal_point = 33428 '.5
        Dim FTErrors As FT_ERRORS
        FTErrors = Command_PRESET_ADDRESS_OUTPUT(dserial, cal_point, 1)
        If (FTErrors <> FT_ERRORS.FT_OK) Then
            MsgBox("preset 0.5mA  did not work due to communication error")
        Else
            ButtonCal0_5mA_1.Visible = True
        End If

Take_Out_The_Garbage:

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

handle_error:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub

    ''' <summary>
    ''' Same preset step for the 19.5 mA point, with its own raw count.
    ''' </summary>
    Private Sub ButtonPreset19_5mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPreset19_5mA_1.Click '19.5mA
        On Error GoTo handle_error
        txtCalSample_1.Text = ""
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim cal_point As Single
        cal_point = 58768
        Dim FTErrors As FT_ERRORS
        FTErrors = Command_PRESET_ADDRESS_OUTPUT(dserial, cal_point, 1)
        If (FTErrors <> FT_ERRORS.FT_OK) Then
            MsgBox("preset  did not work due to communication error")
        Else
            ButtonCal19_5mA_1.Visible = True
        End If

Take_Out_The_Garbage:

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

handle_error:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub

    ''' <summary>
    ''' Same preset step for the 0.0 V point, revealing ButtonCal0_0V_1.
    ''' </summary>
    Private Sub ButtonPreset0_0V_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPreset0_0V_1.Click
        On Error GoTo handle_error
        txtCalSample_1.Text = ""
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        Dim cal_point As Single
        cal_point = 32768
        Dim FTErrors As FT_ERRORS
        FTErrors = Command_PRESET_ADDRESS_OUTPUT(dserial, cal_point, 1)
        If (FTErrors <> FT_ERRORS.FT_OK) Then
            MsgBox("preset  did not work due to communication error")
        Else
            ButtonCal0_0V_1.Visible = True
        End If
Take_Out_The_Garbage:

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

handle_error:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True

        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub

    ''' <summary>
    ''' Same preset step for the 10.0 V point, revealing ButtonCal10_0V_1.
    ''' </summary>
    Private Sub ButtonPreset10_0V_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPreset10_0V_1.Click
        On Error GoTo handle_error
        txtCalSample_1.Text = ""
        Timer1.Enabled = False

        Me.Cursor = Cursors.WaitCursor

        Dim cal_point As Single
        cal_point = 63983

        Dim FTErrors As FT_ERRORS
        FTErrors = Command_PRESET_ADDRESS_OUTPUT(dserial, cal_point, 1)
        If (FTErrors <> FT_ERRORS.FT_OK) Then
            MsgBox("preset  did not work due to communication error")
        Else
            ButtonCal10_0V_1.Visible = True
        End If

Take_Out_The_Garbage:

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

handle_error:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True

        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub

    ''' <summary>
    ''' Second step of a point: the reading typed into txtCalSample_1 must lie between 0.2 and 0.8
    ''' before it is sent with the value 34. For example, 0.47 is sent, while 0.85 shows the range
    ''' message and returns with the timer and cursor restored.
    ''' </summary>
    Private Sub ButtonCal0_5mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal0_5mA_1.Click
        On Error GoTo handle_error
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        ' The comparison converts the text to a number at run time; text that is not a number
        ' raises an error, which goes to handle_error.
        If (txtCalSample_1.Text < 0.2) Or (txtCalSample_1.Text > 0.8) Then
            MsgBox("Cal 0.5mA out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        Dim FTErrors As FT_ERRORS
        FTErrors = Command_WRITE_ADDRESS_OUTPUT_CAL(dserial, txtCalSample_1.Text, 34, 1)
        If (FTErrors <> FT_ERRORS.FT_OK) Then
            MsgBox("cal 0.5 mA did not work")
        End If
        ' All four calibrate buttons are hidden whether or not the write succeeded, so each
        ' further point needs its preset button pressed again.
        ButtonCal0_5mA_1.Visible = False
        ButtonCal19_5mA_1.Visible = False
        ButtonCal10_0V_1.Visible = False
        ButtonCal0_0V_1.Visible = False
        txtCalSample_1.Text = ""
Take_Out_The_Garbage:

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        txtCalSample_1.Text = ""
        Exit Sub

handle_error:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True

        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Accepts readings from 18.8 to 20.2 for the 19.5 mA point and sends them with the value 38;
    ''' for example, 19.52 passes and 20.3 is refused.
    ''' </summary>
    Private Sub ButtonCal19_5mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal19_5mA_1.Click
        On Error GoTo handle_error
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        If (txtCalSample_1.Text < 18.8) Or (txtCalSample_1.Text > 20.2) Then
            MsgBox("Cal 19.5 mA out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        Dim FTErrors As FT_ERRORS
        FTErrors = Command_WRITE_ADDRESS_OUTPUT_CAL(dserial, txtCalSample_1.Text, 38, 1)
        If (FTErrors <> FT_ERRORS.FT_OK) Then
            MsgBox("cal 19.5 mA did not work")
        End If
        ButtonCal0_5mA_1.Visible = False
        ButtonCal19_5mA_1.Visible = False
        ButtonCal10_0V_1.Visible = False
        ButtonCal0_0V_1.Visible = False
        txtCalSample_1.Text = ""
Take_Out_The_Garbage:

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

handle_error:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub
    ''' <summary>
    ''' Accepts readings from -0.08 to 0.8 for the 0.0 V point and sends them with the value 42. The
    ''' window is not centred on zero, so -0.05 and 0.6 both pass.
    ''' </summary>
    Private Sub ButtonCal0_0V_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal0_0V_1.Click
        On Error GoTo handle_error
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        If (txtCalSample_1.Text < -0.08) Or (txtCalSample_1.Text > 0.8) Then
            MsgBox("Cal 0.0 V out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        Dim FTErrors As FT_ERRORS
        FTErrors = Command_WRITE_ADDRESS_OUTPUT_CAL(dserial, txtCalSample_1.Text, 42, 1)
        If (FTErrors <> FT_ERRORS.FT_OK) Then
            MsgBox("cal 0.0 V did not work")
        End If
        ButtonCal0_5mA_1.Visible = False
        ButtonCal19_5mA_1.Visible = False
        ButtonCal10_0V_1.Visible = False
        ButtonCal0_0V_1.Visible = False
        txtCalSample_1.Text = ""
Take_Out_The_Garbage:

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

handle_error:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True

        Me.Cursor = Cursors.Default
        Resume Next

    End Sub
#End Region


End Class
