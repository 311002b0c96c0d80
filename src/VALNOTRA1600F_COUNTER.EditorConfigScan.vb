' Moves a counter configuration between the VALNOTRA1600F_DATA byte and float registers and the
' form's editor controls, and polls live process readings into display labels and a log. The XML
' load button fills the registers and then pushes them into the controls, while the reverse copy
' reads every control back into the same registers. A shared loading flag is set while controls
' are being filled and is cleared on every exit path. start_scan writes a log header, takes one
' reading and then enables Timerscan, whose ticks repeat the same read-display-log step.
' Throughout, byte_data(0) chooses between the two-sensor layout (0) and the discrete-input layout
' (any other value).
Option Explicit On

Partial Public Class VALNOTRA1600F_COUNTER
    Inherits System.Windows.Forms.Form


#Region "WRITE CONFIG TO USER INTERFACE"
    ''' <summary>
    ''' Copies the VALNOTRA1600F_DATA byte and float registers into the editor controls. Returns False on
    ''' success and True after an error; the error path shows a message and closes the USB port. The
    ''' loading flag guards against re-entry: if it is already set, the port is closed and False is
    ''' returned without loading anything.
    ''' </summary>
    Private Function write_VALNOTRA1600F_config_to_editor() As Boolean

        ' Any runtime error jumps to the handler. For example, a register byte larger than a combo
        ' box's item count makes the SelectedIndex setter throw, and a value outside a
        ' NumericUpDown's Minimum/Maximum makes its Value setter throw.
        On Error GoTo handle_error




        Set_Update()

        'disable update

        If loading = False Then

            'set loading flag
            loading = True

            ' The raw register byte is used directly as the list index, so the item order in
            ' ControlActiveAction must match the device's encoding.
            ControlActiveAction.SelectedIndex = VALNOTRA1600F_DATA.byte_data(2)

            ' Any nonzero byte checks the box. The writer stores exactly 1 or 0, so a round trip
            ' turns a stored value such as 5 into 1.
            If VALNOTRA1600F_DATA.byte_data(36) = 0 Then
                RstTotalA.Checked = False
            Else
                RstTotalA.Checked = True
            End If

            If VALNOTRA1600F_DATA.byte_data(37) = 0 Then
                rstBatch.Checked = False
            Else
                rstBatch.Checked = True
            End If

            If VALNOTRA1600F_DATA.byte_data(38) = 0 Then
                rstRelay.Checked = False
            Else
                rstRelay.Checked = True
            End If

            ' Only a value of exactly 1 turns the preset on and shows its entry box. Any other
            ' value, including 2, is shown as off.
            If VALNOTRA1600F_DATA.byte_data(10) = 1 Then
                SetPresetA.Checked = True
                PresetA.Visible = True

            Else
                SetPresetA.Checked = False
                PresetA.Visible = False

            End If

            If VALNOTRA1600F_DATA.byte_data(20) = 1 Then
                setpresetb.Checked = True
                PresetB.Visible = True
            Else
                setpresetb.Checked = False
                PresetB.Visible = False

            End If

            ' The action and source lists are rebuilt here for the selected mode before the
            ' register indexes are applied further down. Those later SelectedIndex assignments
            ' therefore index into the list that matches the mode, and index 0 is only a
            ' placeholder until then.
            If VALNOTRA1600F_DATA.byte_data(0) = 0 Then
                cboSelectInputType.SelectedIndex = 0
                ' The integer is converted to Boolean, so 0 hides the panel and 1 shows it.
                PanelControl.Visible = 0

                lblchBsignal.Text = "SENSOR B"
                lblsensorbtype.Text = "Sensor Signal"
                PanelTotalB.Visible = 1
                PanelFunction.Visible = True
                RelayActions.Items.Clear()
                RelayActions.Items.AddRange(DualAction)
                RelayActions.SelectedIndex = 0

                RelaySource.Items.Clear()
                RelaySource.Items.AddRange(Dualsensor)
                RelaySource.SelectedIndex = 0

                OutputSource.Items.Clear()
                OutputSource.Items.AddRange(Dualsensor)
                OutputSource.SelectedIndex = 0
                Label37.Text = "SENSOR B"
                Label25.Visible = True
                total_B.Visible = True
                PanelFunctions.Visible = True
                ResetTotalB.Visible = True
                Discrete_state.Visible = False
                setpresetb.Visible = True
            Else
                cboSelectInputType.SelectedIndex = 1
                PanelControl.Visible = 1
                lblchBsignal.Text = "DISCRETE INPUT"
                lblsensorbtype.Text = "Discrete Signal"
                PanelTotalB.Visible = 0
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
                Label37.Text = "DISCRETE INPUT STATE"
                Label25.Visible = False
                total_B.Visible = False
                PanelFunctions.Visible = False
                ResetTotalB.Visible = False
                Discrete_state.Visible = True
                setpresetb.Visible = False
            End If
            PresetA.Value = VALNOTRA1600F_DATA.float_data(4)
            PresetB.Value = VALNOTRA1600F_DATA.float_data(20)

            KfactorA.Value = VALNOTRA1600F_DATA.float_data(13)
            KfactorB.Value = VALNOTRA1600F_DATA.float_data(29)
            min_process = CDec(Format(VALNOTRA1600F_DATA.float_data(9), "##########0"))
            max_process = CDec(Format(VALNOTRA1600F_DATA.float_data(8), "##########0"))
            'change for setpoint max and min
            min_process = -10000000
            max_process = 10000000 '10.00m

            max_setpoint = 10000000 '10.00m
            min_setpoint = -10000000 '-10.00m


            'totalisation
            totalUnits.Text = VALNOTRA1600F_DATA.total_units
            ' The single units string from totalUnits is copied to each process-units label so
            ' they all show the same text.
            lblprocessunits1.Text = totalUnits.Text
            lblProcesUnits2.Text = totalUnits.Text
            lblprocessunits3.Text = totalUnits.Text
            lblprocessunits4.Text = totalUnits.Text
            lblprocessunits5.Text = totalUnits.Text

            TagNumber.Text = VALNOTRA1600F_DATA.tag_number
            lblProcessOutUnits.Text = VALNOTRA1600F_DATA.total_units  'lblProcessOutputUnits

            SignalType_A.SelectedIndex = VALNOTRA1600F_DATA.byte_data(7)
            Excitation_A.SelectedIndex = VALNOTRA1600F_DATA.byte_data(8)

            ' 0 selects count up, 1 selects count down, and any other value shows the counter as
            ' halted.
            If VALNOTRA1600F_DATA.byte_data(13) = 0 Then

                CountUp_A.Checked = True
                CountDown_A.Checked = False
                CountHalted_A.Checked = False


            ElseIf VALNOTRA1600F_DATA.byte_data(13) = 1 Then

                CountUp_A.Checked = False
                CountDown_A.Checked = True
                CountHalted_A.Checked = False

            Else

                CountUp_A.Checked = False
                CountDown_A.Checked = False
                CountHalted_A.Checked = True
            End If

            ' The "###0" format rounds to a whole number before conversion, so a stored 12.6
            ' becomes 13 and -3.4 becomes -3.
            totalstart_A.Value = CDec(Format(VALNOTRA1600F_DATA.float_data(7), "###0"))
            TotalReset_A.Value = CDec(Format(VALNOTRA1600F_DATA.float_data(8), "###0"))

            TotalReset_A_count_down.Value = CDec(Format(VALNOTRA1600F_DATA.float_data(9), "###0"))
            CountActions.SelectedIndex = VALNOTRA1600F_DATA.byte_data(4)

            SignalType_B.SelectedIndex = VALNOTRA1600F_DATA.byte_data(17)
            ' Channel B uses the same 0 = up, 1 = down, other = halted encoding, read from byte
            ' 23.
            If VALNOTRA1600F_DATA.byte_data(23) = 0 Then

                CountDown_B.Checked = False
                CountUp_B.Checked = True
                CountHalted_B.Checked = False


            ElseIf VALNOTRA1600F_DATA.byte_data(23) = 1 Then

                CountDown_B.Checked = True
                CountUp_B.Checked = False
                CountHalted_B.Checked = False

            Else

                CountDown_B.Checked = False
                CountUp_B.Checked = False
                CountHalted_B.Checked = True
            End If
            totalreset_B.Value = CDec(Format(VALNOTRA1600F_DATA.float_data(24), "###0"))
            TotalStart_B.Value = CDec(Format(VALNOTRA1600F_DATA.float_data(23), "###0"))
            totalreset_B_count_down.Value = CDec(Format(VALNOTRA1600F_DATA.float_data(25), "###0"))
            TotalFunction.SelectedIndex = VALNOTRA1600F_DATA.byte_data(28)

            ' In discrete mode only the single-sensor list is loaded, so the relay source and
            ' output source registers are forced to 0 in the data itself. The next save writes 0
            ' as well.
            If VALNOTRA1600F_DATA.byte_data(0) = 1 Then
                VALNOTRA1600F_DATA.byte_data(29) = 0
                VALNOTRA1600F_DATA.byte_data(34) = 0
            End If
            RelaySource.SelectedIndex = VALNOTRA1600F_DATA.byte_data(29)


            ' A setpoint outside the control's range is replaced in the register by max_setpoint
            ' (10,000,000) before it is loaded. For example, a stored -20,000,000 that is below
            ' Minimum becomes 10,000,000.
            If VALNOTRA1600F_DATA.float_data(32) > RelaySetpoint.Maximum Or VALNOTRA1600F_DATA.float_data(32) < RelaySetpoint.Minimum Then
                VALNOTRA1600F_DATA.float_data(32) = max_setpoint
            End If
            RelaySetpoint.Value = CDec(Format(VALNOTRA1600F_DATA.float_data(32), "###0"))
            RelayActions.SelectedIndex = VALNOTRA1600F_DATA.byte_data(30)


            ' Relay action indexes above 3 are pulse actions. They hide the source and hysteresis
            ' controls and show the pulse duration instead, and indexes 0 to 3 do the reverse.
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
            Else
                RelaySource.Visible = True
                LabelRelaySource.Visible = True
                LabelHyst.Visible = True
                RelayHyst.Visible = True
                lblRelayUnits2.Visible = True
                LabelRelaySource.Visible = True
                LabelPulse.Visible = False
                PulseDuration.Visible = False
                LabelSetpoint.Text = "Relay relay @"
            End If

            RelayHyst.Value = CDec(Format(VALNOTRA1600F_DATA.float_data(33), "###0"))
            ' Unlike the other float loads, the pulse duration is not rounded, so any fractional
            ' part is kept.
            PulseDuration.Value = VALNOTRA1600F_DATA.float_data(34)

            lblRelayUnits1.Text = VALNOTRA1600F_DATA.total_units
            lblRelayUnits2.Text = VALNOTRA1600F_DATA.total_units
            BatchReset.Value = VALNOTRA1600F_DATA.float_data(35)


            '  process output 

            If VALNOTRA1600F_DATA.float_data(38) > ProcessOutLow.Maximum Then VALNOTRA1600F_DATA.float_data(38) = ProcessOutLow.Maximum
            If VALNOTRA1600F_DATA.float_data(38) < ProcessOutLow.Minimum Then VALNOTRA1600F_DATA.float_data(38) = ProcessOutLow.Minimum

            If VALNOTRA1600F_DATA.float_data(39) > ProcessOutHigh.Maximum Then VALNOTRA1600F_DATA.float_data(39) = ProcessOutHigh.Maximum
            If VALNOTRA1600F_DATA.float_data(39) < ProcessOutHigh.Minimum Then VALNOTRA1600F_DATA.float_data(39) = ProcessOutHigh.Minimum
            ProcessOutLow.Value = CDec(Format(VALNOTRA1600F_DATA.float_data(38), "###0"))
            ProcessOutHigh.Value = CDec(Format(VALNOTRA1600F_DATA.float_data(39), "###0"))
            ' The flag is cleared before the output-type branch below, so any handler that checks
            ' it runs while the SignalOut ranges and values change. It is set again before the
            ' stored limits are applied.
            Set_Update()

            loading = False

            '  process output 

            Dim storedOutLow = VALNOTRA1600F_DATA.float_data(40)
            Dim storedOutHigh = VALNOTRA1600F_DATA.float_data(41)
            ' 0 selects current and 1 selects volts. Any other value falls through to bipolar
            ' volts and is rewritten there as 2.
            If VALNOTRA1600F_DATA.byte_data(32) = 0 Then   ' current

                ' Each output type sets Minimum and Maximum before Value, so the new value always
                ' fits the range. Each branch also sets float_data(40) and float_data(41) to
                ' that type's defaults. For current, the values are 4 and 20. Stored values that
                ' fit the range are put back before 313 loads them.
                mAOut.Checked = True
                VoltsOut.Checked = False
                BipolarVoltsOut.Checked = False

                SignalOutLow.Minimum = 0
                SignalOutLow.Maximum = 21.5
                SignalOutHigh.Minimum = 0
                SignalOutHigh.Maximum = 21.5

                VALNOTRA1600F_DATA.byte_data(32) = 0
                VALNOTRA1600F_DATA.float_data(40) = 4
                VALNOTRA1600F_DATA.float_data(41) = 20
                SignalOutHigh.Value = 20
                SignalOutLow.Value = 4
                outputUnits = " mA"
            ElseIf VALNOTRA1600F_DATA.byte_data(32) = 1 Then   ' volts

                mAOut.Checked = False
                VoltsOut.Checked = True
                BipolarVoltsOut.Checked = False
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

            Else    ' BI_POLAR VOLTS output


                mAOut.Checked = False
                VoltsOut.Checked = False
                BipolarVoltsOut.Checked = True
                ' The bipolar range is symmetric, so both limits accept values from -10.1 to 10.1.
                SignalOutLow.Minimum = -10.1
                SignalOutLow.Maximum = 10.1
                SignalOutHigh.Minimum = -10.1
                SignalOutHigh.Maximum = 10.1
                VALNOTRA1600F_DATA.byte_data(32) = 2
                VALNOTRA1600F_DATA.float_data(40) = -10
                VALNOTRA1600F_DATA.float_data(41) = 10
                SignalOutHigh.Value = 10
                SignalOutLow.Value = -10
                outputUnits = " V"
            End If

            loading = True

            ' Example for current output with a stored low of 2 and a stored high of 25. The low
            ' value 2 lies within 0–21.5 and is restored, but 25 exceeds 21.5, so the high
            ' register keeps the default of 20.
            If storedOutLow >= SignalOutLow.Minimum And storedOutLow <= SignalOutLow.Maximum Then VALNOTRA1600F_DATA.float_data(40) = storedOutLow
            If storedOutHigh >= SignalOutHigh.Minimum And storedOutHigh <= SignalOutHigh.Maximum Then VALNOTRA1600F_DATA.float_data(41) = storedOutHigh

            ' The "###0.000" format rounds to three decimals, so 4.12345 loads as 4.123.
            SignalOutLow.Value = CDec(Format(VALNOTRA1600F_DATA.float_data(40), "###0.000"))
            SignalOutHigh.Value = CDec(Format(VALNOTRA1600F_DATA.float_data(41), "###0.000"))

            ' The relay visibility is applied again after the output section. Unlike the earlier
            ' block, this one leaves the LabelSetpoint text as it is.
            If VALNOTRA1600F_DATA.byte_data(30) > 3 Then

                RelaySource.Visible = False
                LabelRelaySource.Visible = False
                LabelHyst.Visible = False
                RelayHyst.Visible = False
                lblRelayUnits2.Visible = False
                LabelRelaySource.Visible = False
                LabelPulse.Visible = True
                PulseDuration.Visible = True
            Else
                RelaySource.Visible = True
                LabelRelaySource.Visible = True
                LabelHyst.Visible = True
                RelayHyst.Visible = True
                lblRelayUnits2.Visible = True
                LabelRelaySource.Visible = True
                LabelPulse.Visible = False
                PulseDuration.Visible = False

            End If

            ' In discrete mode this index was forced to 0 earlier, so it always selects the first
            ' single-sensor entry.
            OutputSource.SelectedIndex = VALNOTRA1600F_DATA.byte_data(34)

            lblProcessOutUnits.Text = VALNOTRA1600F_DATA.total_units
            loading = False
        Else
            USB_FTDI.Close_Port()  ' close PORT
            loading = False
            Return False
        End If

        ' This is the normal exit. The flag is cleared and False means the load succeeded.
        loading = False
        Return False

' The flag is cleared here as well; otherwise the next call would take the re-entry branch and
' load nothing.
handle_error:
        MessageBox.Show("Error  reading config")
        USB_FTDI.Close_Port()
        write_VALNOTRA1600F_config_to_editor = True
        loading = False
    End Function
#End Region

#Region "WRITE CONFIG TO FILE EDITOR"

    ''' <summary>
    ''' Copies the editor controls back into VALNOTRA1600F_DATA. Returns False on success and True after
    ''' an error, which also closes the USB port.
    ''' </summary>
    Public Function write_editor_into_VALNOTRA1600F_DATA() As Boolean
        ' Errors such as CByte on a SelectedIndex of -1 (nothing selected) raise an overflow and
        ' land in the handler below. Any registers written before the failing line keep their new
        ' values.
        On Error GoTo write_editor_into_VALNOTRA1600F_DATA

        loading = True



        ' Exactly 1 or 0 is stored, which matches the loader's test for the value 1.
        If SetPresetA.Checked = True Then
            VALNOTRA1600F_DATA.byte_data(10) = 1
        Else
            VALNOTRA1600F_DATA.byte_data(10) = 0
        End If

        If setpresetb.Checked = True Then
            VALNOTRA1600F_DATA.byte_data(20) = 1
        Else
            VALNOTRA1600F_DATA.byte_data(20) = 0
        End If

        ' The NumericUpDown Decimal values are converted to the float register type on assignment.
        VALNOTRA1600F_DATA.float_data(4) = PresetA.Value
        VALNOTRA1600F_DATA.float_data(20) = PresetB.Value
        VALNOTRA1600F_DATA.byte_data(1) = 2  ' always use sensor a for input 

        VALNOTRA1600F_DATA.byte_data(2) = CByte(ControlActiveAction.SelectedIndex)


        If RstTotalA.Checked = True Then
            VALNOTRA1600F_DATA.byte_data(36) = 1
        Else
            VALNOTRA1600F_DATA.byte_data(36) = 0

        End If

        If rstBatch.Checked = True Then
            VALNOTRA1600F_DATA.byte_data(37) = 1
        Else
            VALNOTRA1600F_DATA.byte_data(37) = 0

        End If

        If rstRelay.Checked = True Then
            VALNOTRA1600F_DATA.byte_data(38) = 1
        Else
            VALNOTRA1600F_DATA.byte_data(38) = 0

        End If

        VALNOTRA1600F_DATA.float_data(13) = KfactorA.Value
        VALNOTRA1600F_DATA.float_data(29) = KfactorB.Value

        ' The units text is stored as typed, but the tag number is passed through
        ' XML_file_Handler.CleanString first, and the cleaned result is what gets saved.
        VALNOTRA1600F_DATA.total_units = totalUnits.Text  'lblProcessOutputUnits
        VALNOTRA1600F_DATA.tag_number = XML_file_Handler.CleanString(TagNumber.Text)

        'input A
        VALNOTRA1600F_DATA.byte_data(7) = CByte(SignalType_A.SelectedIndex) '7
        VALNOTRA1600F_DATA.byte_data(8) = CByte(Excitation_A.SelectedIndex) '8

        VALNOTRA1600F_DATA.float_data(8) = TotalReset_A.Value
        VALNOTRA1600F_DATA.float_data(7) = totalstart_A.Value
        VALNOTRA1600F_DATA.float_data(9) = TotalReset_A_count_down.Value

        VALNOTRA1600F_DATA.byte_data(4) = CByte(CountActions.SelectedIndex)

        'register 17
        VALNOTRA1600F_DATA.byte_data(17) = CByte(SignalType_B.SelectedIndex)

        VALNOTRA1600F_DATA.float_data(23) = TotalStart_B.Value
        VALNOTRA1600F_DATA.float_data(24) = totalreset_B.Value
        VALNOTRA1600F_DATA.float_data(25) = totalreset_B_count_down.Value

        'function
        VALNOTRA1600F_DATA.byte_data(28) = CByte(TotalFunction.SelectedIndex)


        ' In discrete mode this index comes from the single-sensor list that the loader put in
        ' place.
        VALNOTRA1600F_DATA.byte_data(29) = CByte(RelaySource.SelectedIndex)

        VALNOTRA1600F_DATA.float_data(32) = RelaySetpoint.Value
        VALNOTRA1600F_DATA.byte_data(30) = CByte(RelayActions.SelectedIndex)
        'left out relay state register 31

        VALNOTRA1600F_DATA.float_data(33) = RelayHyst.Value
        VALNOTRA1600F_DATA.float_data(34) = PulseDuration.Value

        VALNOTRA1600F_DATA.float_data(35) = BatchReset.Value
        '  process output 

        If mAOut.Checked = True Then
            VALNOTRA1600F_DATA.byte_data(32) = 0
        Else
            If VoltsOut.Checked = True Then
                VALNOTRA1600F_DATA.byte_data(32) = 1
            Else
                VALNOTRA1600F_DATA.byte_data(32) = 2
            End If
        End If

        ' The output limits are copied unrounded from the controls, so the loader's rounding
        ' applies again on the next load.
        VALNOTRA1600F_DATA.byte_data(34) = CByte(OutputSource.SelectedIndex)
        VALNOTRA1600F_DATA.float_data(38) = ProcessOutLow.Value
        VALNOTRA1600F_DATA.float_data(39) = ProcessOutHigh.Value
        VALNOTRA1600F_DATA.float_data(40) = SignalOutLow.Value
        VALNOTRA1600F_DATA.float_data(41) = SignalOutHigh.Value

        loading = False
        Return False

' This handler reports the failure, closes the port, clears the flag and returns True to signal
' the error.
write_editor_into_VALNOTRA1600F_DATA:
        MessageBox.Show("Error  writing editor into config")
        USB_FTDI.Close_Port()
        loading = False
        Return True ' ERROR

    End Function
#End Region

    Private Sub ToolStripButton1WorkingLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.Click
        Me.Cursor = Cursors.WaitCursor

        ' The registers are refilled from the XML file first, so the editor load that follows
        ' shows the file's values.
        XML_file_Handler.get_VALNOTRA1600F_xml(True, VALNOTRA1600F_MODEL)   ' get config from XMl file overwriting old config
        ' The editor load's True/False result is not used here. On failure that function has
        ' already shown its own message.
        write_VALNOTRA1600F_config_to_editor()
        Me.Cursor = Cursors.Default
        Set_Update()
    End Sub
    ''' <summary>
    ''' Timer1 is stopped while the channel is read and restarted on both exits. Timerscan itself
    ''' keeps running, so a failed read is simply tried again on the next tick.
    ''' </summary>
    Private Sub Timerscan_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timerscan.Tick
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo ErrorHndler
        Dim fstatus As FT_ERRORS


        ' The channel-1 process values are read into MY_PROCESS_DATA. Any status other than FT_OK
        ' skips the display and logging for this tick.
        fstatus = Command_READ_CHANNEL_PROCESS(dserial, MY_PROCESS_DATA, 1)
        If fstatus <> FT_ERRORS.FT_OK Then
            GoTo ErrorHndler

        End If

        ' PROCESS_DATA slots are used as 1 = count A, 2 = total A, 3 = discrete state, 4 = count
        ' B, 5 = total B, 7 = function total, 8 = function data and 9 = output signal.
        count_A.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0")

        ' Total A is shown to three decimals, so 12.34567 displays as "12.346" followed by the
        ' units.
        total_A.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.000") & " " & VALNOTRA1600F_DATA.total_units

        Data_2 = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.000")

        ' The branch follows the configured mode in byte_data(0), so the same log column holds
        ' total B in sensor mode and the discrete state otherwise.
        If VALNOTRA1600F_DATA.byte_data(0) = 0 Then ' sensor input mode
            count_B.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0")
            total_B.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(5), "####0") & " " & VALNOTRA1600F_DATA.total_units

            Data_3 = Format(MY_PROCESS_DATA.PROCESS_DATA(5), "####0")

            TotalFunction_Data.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(7), "####0") & " " & VALNOTRA1600F_DATA.total_units

            Data_4 = Format(MY_PROCESS_DATA.PROCESS_DATA(7), "####0")

            TotalFunctionData.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(8), "####0")

        Else
            ' A state of zero is labelled Low, and any nonzero value is labelled High.
            If MY_PROCESS_DATA.PROCESS_DATA(3) = 0 Then
                Discrete_state.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0") & " =  Low"
            Else
                Discrete_state.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0") & " =  High"

            End If
            TotalFunctionData.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(8), "####0")
            ' In discrete mode the state is logged with three decimals, for example "1.000", and
            ' the function-total column is logged as 0.
            Data_3 = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.000")
            Data_4 = 0
        End If

        ' Columns 5 to 8 are logged as zero. Data_9 and Data_10 are passed on unchanged.
        Data_5 = 0
        Data_6 = 0
        Data_7 = 0
        Data_8 = 0

        OutSignal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(9), "####0.000") & " " & outputUnits

        Data_1 = Format(MY_PROCESS_DATA.PROCESS_DATA(9), "####0.000")
        ' Each row is keyed by EventCount, which increases by one after every logged reading.
        ' start_scan logs its header row with 1 in this argument, and the data rows pass 0.
        Call log(EventCount, (Data_1), (Data_2), (Data_3), (Data_4), (Data_5), (Data_6), (Data_7), (Data_8), (Data_9), (Data_10), (0), VALNOTRA1600F_MODEL, Supplier_Name)
        EventCount = 1 + EventCount
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

ErrorHndler:

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' This button only shows the monitor panel and sets its RECORD caption. Neither timer is
    ''' started here.
    ''' </summary>
    Private Sub ToolStripButtonScan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.Click
        PanelMonitor.Visible = True
        ButtonHalt.Visible = False
        ButtonScreen.Visible = True
        ButtonScreen.BackColor = Color.LightGray
        lblMonitor.Text = "RECORD"
        lblMonitor.ForeColor = Color.Black

    End Sub

    ''' <summary>
    ''' A header row is written whose columns match the Data_1 to Data_4 values logged on each
    ''' reading. One reading is then taken at once, and Timerscan is enabled only if that reading
    ''' succeeds.
    ''' </summary>
    Private Sub start_scan()

        ' The integer 0 converts to False, which stops Timer1 while the header and first reading
        ' are processed.
        Timer1.Enabled = 0
        Me.Cursor = Cursors.WaitCursor

        On Error GoTo ErrorHndler

        ' The header text follows the configured mode, so the third column is headed Total B for
        ' sensor input and Discrete Input otherwise.
        If (VALNOTRA1600F_DATA.byte_data(0) = 0) Then
            ' sensor input
            log("Event", ("Signal Out (" & outputUnits & ")"), ("Total A (" & VALNOTRA1600F_DATA.total_units & ")"), ("Total B (" & VALNOTRA1600F_DATA.total_units & ")"), ("Total Fn (" & VALNOTRA1600F_DATA.total_units & ")"), ("") _
                                   , ("") _
                                   , ("") _
                                   , ("") _
                                   , ("") _
                                   , ("") _
                                   , 1, VALNOTRA1600F_MODEL, Supplier_Name)
        Else
            '  Dicrete Input
            log("Event", ("Signal Out (" & outputUnits & ")"), ("Total A (" & VALNOTRA1600F_DATA.total_units & ")"), ("Discrete Input"), "", "", "", "", "", "" _
                                  , "", 1, VALNOTRA1600F_MODEL, Supplier_Name)


        End If

        '  get next  reading

        Dim fstatus As FT_ERRORS
        ' The first reading uses the same command and channel as every Timerscan tick. A failure
        ' jumps to the handler before anything is logged after the header.
        fstatus = Command_READ_CHANNEL_PROCESS(dserial, MY_PROCESS_DATA, 1)
        If fstatus <> FT_ERRORS.FT_OK Then
            GoTo ErrorHndler

        End If

        count_A.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0")

        total_A.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.000") & " " & VALNOTRA1600F_DATA.total_units


        Data_2 = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.000")


        ' The display and logging below repeat the tick handler's steps, so a change to one copy
        ' needs the same change in the other.
        If VALNOTRA1600F_DATA.byte_data(0) = 0 Then ' sensor input mode
            count_B.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0")
            total_B.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(5), "####0") & " " & VALNOTRA1600F_DATA.total_units

            Data_3 = Format(MY_PROCESS_DATA.PROCESS_DATA(5), "####0")

            TotalFunction_Data.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(7), "####0") & " " & VALNOTRA1600F_DATA.total_units
            Data_4 = Format(MY_PROCESS_DATA.PROCESS_DATA(7), "####0")
            TotalFunctionData.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(8), "####0")
        Else
            If MY_PROCESS_DATA.PROCESS_DATA(3) = 0 Then
                Discrete_state.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0") & " =  Low"
            Else
                Discrete_state.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0") & " =  High"
            End If
            TotalFunctionData.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(8), "####0")
            Data_3 = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.000")
            Data_4 = 0
        End If


        Data_5 = 0
        Data_6 = 0
        Data_7 = 0
        Data_8 = 0

        OutSignal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(9), "####0.000") & " " & outputUnits

        Data_1 = Format(MY_PROCESS_DATA.PROCESS_DATA(9), "####0.000")

        Call log(EventCount, (Data_1), (Data_2), (Data_3), (Data_4), (Data_5), (Data_6), (Data_7), (Data_8), (Data_9), (Data_10), (0), VALNOTRA1600F_MODEL, Supplier_Name)
        EventCount = 1 + EventCount
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        ' Periodic scanning starts only after a successful first reading.
        Timerscan.Enabled = True
        Exit Sub

ErrorHndler:

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' On failure Timerscan is turned off, so no periodic scanning begins until start_scan runs
        ' again.
        Timerscan.Enabled = False
    End Sub

End Class
