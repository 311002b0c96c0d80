' Moves configuration between the form's controls and the two channel blocks DATA_1 and DATA_2,
' fills those blocks with defaults, shows live process readings and steps through the USB reply
' sequence. DecodeReply is the hub. Each reply's byte 0 (0 for the channel 1 branch, 1 for channel
' 2), its reply-type byte and the shared BLOCK_ADDRESS decide which buffer conversion runs and
' which read or write is sent next. The loading flag is raised while controls are set from code,
' and EditorToConfig copies no controls while it is true. configure_for_input_type must run before
' update_output_range, because the second reads the process ranges the first stores. Preset
' transfers walk BLOCK_ADDRESS through preset_buffer in 512-byte pieces per channel.
Imports SysaRex.convert2mA_machine
Imports DotNetUpdaterLib
Imports SysaRex.Ramp_generator
Imports SysaRex.ByteArrays
Partial Public Class VALNOTRA1720T
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies one channel's editor controls into DATA_1 (channel 1) or DATA_2 (channel 2); any
    ''' other channel number copies no controls. The identity fields at the end are set on every
    ''' call, even while loading. Errors go to ErrorExit, which shows the warning strip and resumes
    ''' at the next statement, so one failing control does not stop the rest of the copy.
    ''' </summary>
    Public Sub EditorToConfig(ByVal channel As Byte)
        On Error GoTo ErrorExit

        DATA_1.inputInt(0) = 0 ' used to represent divice itself as channel 0
        ' While loading is True, which DefaultToEditor sets while it fills controls, both blocks
        ' are left untouched, so values put into controls from code are not written back
        ' half-built.
        If loading = False Then
            If channel = 1 Then
                DATA_1.inputString = "VALNOTRA1720"
                DATA_1.tag_number = txtTagNumber1.Text
                DATA_1.unitsString = "**"
                ' The sensor range is stored first so that update_output_range below limits the
                ' output scale from the sensor just chosen.
                configure_for_input_type(1)

                DATA_1.outAnaInt(InputDamp.rise) = Damp_Rise_1.Value
                DATA_1.outAnaInt(InputDamp.Fall) = Damp_Fall_1.Value

                DATA_1.expansionValue(0) = SensorOffsetCH1degC.Value
                DATA_1.expansionValue(1) = PresetCH1InputC.Value

                ' The ProcessOut1 controls get their new Minimum and Maximum before their Values
                ' are read below, so a NumericUpDown whose Value lies outside the new limits has
                ' already been moved inside them.
                update_output_range(1)

                ' SelectedIndex is stored as the source number, the same numbering output_limits
                ' uses to pick a range formula.
                DATA_1.outAnaInt(OutX.analog_output_source) = cboOut1Source.SelectedIndex
                DATA_1.outAnaValue(OutX.RangeMinValue) = ProcessOut1degClow.Value
                DATA_1.outAnaValue(OutX.RangeMaxValue) = ProcessOut1degChigh.Value

                DATA_1.outAnaValue(OutX.ErrorValue) = 0
                DATA_1.outAnaValue(OutX.TrimOffset) = 12

                ' Units 0 means mA and 1 means volts; ProcessToEditor reads the same flag to
                ' choose the 21.5 mA or 10.5 V display cap.
                If RadButtOut1mA.Checked = True Then
                    DATA_1.outAnaInt(OutX.Units) = 0
                Else
                    DATA_1.outAnaInt(OutX.Units) = 1
                End If
                DATA_1.outAnaValue(OutX.CalMinvalue) = upDownOut1Low.Value
                DATA_1.outAnaValue(OutX.CalMaxvalue) = UpDownOut1High.Value

                DATA_1.inputInt(InputX.input_dal_on_off) = 0


                DATA_1.outAnaValue(OutX.ValueLoadComs) = ValueLoadComCH1.Value

                DATA_1.outAnaValue(OutX.fixed_value) = FixedOutputSignal_1.Value
                ' expantionInt(4) is the on/off flag for the preset input value stored in
                ' expansionValue(1) above.
                If PresetCH1Input.Checked = True Then
                    DATA_1.expantionInt(4) = 1
                Else
                    DATA_1.expantionInt(4) = 0
                End If
                If PresetFixedOut_1.Checked = True Then
                    DATA_1.outAnaInt(OutX.fixed_output_on_off) = 1
                Else
                    DATA_1.outAnaInt(OutX.fixed_output_on_off) = 0
                End If
                ' Fail high stores 1 and fail low stores 0 in expantionInt(7). If neither radio
                ' button is checked, the previous value stays, which after DefaultToEditor is 1.
                If RadioButtonFailHigh_1.Checked = True Then
                    DATA_1.expantionInt(7) = 1
                ElseIf RadioButtonFailLow_1.Checked = True Then
                    DATA_1.expantionInt(7) = 0
                End If
                ' Trip test is switched off on every write from the editor, whatever the block
                ' held before.
                DATA_1.outAnaInt(OutX.trip_test) = OnOff.OFF

            ElseIf channel = 2 Then
                DATA_2.inputString = "VALNOTRA1720"
                DATA_2.tag_number = txtTagNumber2.Text
                DATA_2.unitsString = "**"
                configure_for_input_type(2)

                DATA_2.outAnaInt(InputDamp.rise) = Damp_rise_2.Value
                DATA_2.outAnaInt(InputDamp.Fall) = Damp_Fall_2.Value

                DATA_2.expansionValue(0) = SensorOffsetCH2degC.Value
                DATA_2.expansionValue(1) = PresetCH2InputC.Value

                DATA_2.inputInt(InputX.input_dal_on_off) = 0
                update_output_range(2)
                DATA_2.outAnaInt(OutX.analog_output_source) = cboOut2Source.SelectedIndex
                DATA_2.outAnaValue(OutX.RangeMinValue) = ProcessOut2DegCLow.Value
                DATA_2.outAnaValue(OutX.RangeMaxValue) = ProcessOut2degChigh.Value

                DATA_2.outAnaValue(OutX.ErrorValue) = 0
                DATA_2.outAnaValue(OutX.TrimOffset) = 12
                If RadButtOut2mA.Checked = True Then
                    DATA_2.outAnaInt(OutX.Units) = 0
                Else
                    DATA_2.outAnaInt(OutX.Units) = 1
                End If
                DATA_2.outAnaValue(OutX.CalMinvalue) = UpDownOut2Low.Value
                DATA_2.outAnaValue(OutX.CalMaxvalue) = UpDownOut2High.Value
                DATA_2.outAnaValue(OutX.ValueLoadComs) = ValueLoadComCH2.Value
                DATA_2.inputInt(InputX.input_dal_on_off) = 0
                DATA_2.outAnaValue(OutX.fixed_value) = FixedOutputSignal_2.Value

                If PresetCH2Input.Checked = True Then
                    DATA_2.expantionInt(4) = 1
                Else
                    DATA_2.expantionInt(4) = 0
                End If
                If PresetFixedOut_2.Checked = True Then
                    DATA_2.outAnaInt(OutX.fixed_output_on_off) = 1
                Else
                    DATA_2.outAnaInt(OutX.fixed_output_on_off) = 0
                End If
                If RadioButtonFailHigh_2.Checked = True Then
                    DATA_2.expantionInt(7) = 1
                ElseIf RadioButtonFailLow_2.Checked = True Then
                    DATA_2.expantionInt(7) = 0
                End If
                DATA_2.outAnaInt(OutX.trip_test) = OnOff.OFF
            End If

        End If
        ' These identity fields are set even when loading is True and for channel numbers other
        ' than 1 or 2.
        Serial_Number = 999999
        Serial_Number_var = 1
        model_code = 1720
        software_number = "****"
        hardware_variant = 0
        hardware_version = 0
        Software_variant = 0
        Software_version = 0
        cal_date = "01/01/1900"
        Exit Sub

ErrorExit:
        ' Clearing loading here means an error during DefaultToEditor cannot leave the form stuck
        ' with writes blocked; Resume Next then carries on after the failing statement.
        loading = False
        ToolStripWarning.Visible = True
        Resume Next
    End Sub

    ''' <summary>
    ''' Fills both channel blocks with factory values, then pushes them into the controls through
    ''' ConfigToEditor. Errors take the same warning-and-resume path as EditorToConfig.
    ''' </summary>
    Public Sub DefaultToEditor()
        On Error GoTo ErrorExit  'incase the editor is not loaded

        loading = True ' to stop change events writing while the form is being built 

        DATA_1.inputLin(InputX.InLow) = -10000
        DATA_1.inputLin(InputX.InHigh) = -10000
        DATA_1.inputLin(InputX.InFctX0) = 0
        DATA_1.inputLin(InputX.InFctY0) = 0
        DATA_1.inputLin(InputX.InFctX1) = 100
        DATA_1.inputLin(InputX.InFctY1) = 100
        DATA_1.inputLin(InputX.IN2Low) = 10000
        DATA_1.inputLin(InputX.IN2High) = 10000


        For i As Byte = 8 To 43
            DATA_1.inputLin(i) = 0
        Next
        DATA_1.inputString = "VALNOTRA1720"
        DATA_1.tag_number = ""
        DATA_1.unitsString = "**"
        DATA_1.inputValue(InputX.InLow) = -10000
        DATA_1.inputValue(InputX.InHigh) = 10000
        DATA_1.inputValue(InputX.IN2Low) = -10000
        DATA_1.inputValue(InputX.IN2High) = 10000
        DATA_1.inputInt(InputX.datalinkComStatus) = 0
        DATA_1.inputInt(InputX.input_dal_on_off) = 0
        DATA_1.inputInt(InputX.input1mAdetectionStatus) = 4 'default output value if there is no active sensor value
        DATA_1.inputInt(InputX.RTDtype) = OnOff.OFF

        DATA_1.outAnaValue(OutX.RangeMinValue) = 0
        DATA_1.outAnaValue(OutX.RangeMaxValue) = 100
        DATA_1.outAnaValue(OutX.TrimScale) = 21.5
        DATA_1.outAnaValue(OutX.TrimOffset) = 12
        DATA_1.outAnaValue(OutX.CalMinvalue) = 4
        DATA_1.outAnaValue(OutX.CalMaxvalue) = 20
        DATA_1.outAnaValue(OutX.ClipSetPoint) = 100000
        DATA_1.outAnaValue(OutX.ErrorValue) = 0
        DATA_1.outAnaInt(OutX.analog_output_source) = OutputSource.Input
        DATA_1.outAnaInt(OutX.TX_input1_SpanDynamic) = OnOff.OFF
        DATA_1.outAnaInt(OutX.Units) = 0
        DATA_1.outAnaInt(OutX.Clipping) = OnOff.OFF
        DATA_1.outAnaInt(OutX.local_failsafe) = OnOff.OFF
        DATA_1.outAnaInt(OutX.fixed_output_on_off) = OnOff.OFF
        DATA_1.outAnaInt(OutX.trip_test) = OnOff.OFF
        DATA_1.outAnaInt(OutX.PowerUp) = OnOff.OFF
        For i As Byte = 0 To 7
            DATA_1.outTripValue(i) = 0
        Next
        For i As Byte = 0 To 7
            DATA_1.outTripInt(i) = 0
        Next

        For i As Byte = 0 To 7
            DATA_1.mathValue(i) = 0
        Next
        ' mathValue(4) is the only math entry given a non-zero default after the loop clears all
        ' eight.
        DATA_1.mathValue(4) = 10
        For i As Byte = 0 To 7
            DATA_1.expansionValue(i) = 0
        Next
        DATA_1.expansionValue(0) = 0
        DATA_1.expansionValue(1) = 0
        ' Channel 1 expansion limits default to ±100000, while channel 2 below uses ±10000.
        DATA_1.expansionValue(2) = -100000
        DATA_1.expansionValue(3) = 100000
        DATA_1.expansionValue(4) = -100000
        DATA_1.expansionValue(5) = 100000
        For i As Byte = 0 To 7
            DATA_1.expantionInt(i) = 0
        Next
        ' expantionInt(7) = 1 makes fail high the default, matching the RadioButtonFailHigh branch
        ' of EditorToConfig.
        DATA_1.expantionInt(7) = 1

        ' **************************** Data Block 2   ************************

        DATA_2.inputLin(InputX.InLow) = -10000
        DATA_2.inputLin(InputX.InHigh) = -10000
        DATA_2.inputLin(InputX.InFctX0) = 0
        DATA_2.inputLin(InputX.InFctY0) = 0
        DATA_2.inputLin(InputX.InFctX1) = 100
        DATA_2.inputLin(InputX.InFctY1) = 100
        DATA_2.inputLin(InputX.IN2Low) = 10000
        DATA_2.inputLin(InputX.IN2High) = 10000
        For i As Byte = 8 To 43
            DATA_2.inputLin(i) = 0
        Next
        DATA_2.inputString = "VALNOTRA1720"
        DATA_2.tag_number = ""
        DATA_2.unitsString = "**"
        DATA_2.inputValue(0) = -10000
        DATA_2.inputValue(1) = 10000
        DATA_2.inputValue(2) = -10000
        DATA_2.inputValue(3) = 10000
        DATA_2.inputInt(InputX.datalinkComStatus) = 0
        ' Channel 2 starts with input_dal_on_off at 1; EditorToConfig later writes 0 to it for
        ' both channels.
        DATA_2.inputInt(InputX.input_dal_on_off) = 1
        DATA_2.inputInt(InputX.input1mAdetectionStatus) = OnOff.OFF
        DATA_2.inputInt(InputX.RTDtype) = OnOff.OFF

        DATA_2.outAnaValue(OutX.RangeMinValue) = 0
        DATA_2.outAnaValue(OutX.RangeMaxValue) = 100
        DATA_2.outAnaValue(OutX.TrimScale) = 21.5
        DATA_2.outAnaValue(OutX.TrimOffset) = 12
        DATA_2.outAnaValue(OutX.CalMinvalue) = 4
        DATA_2.outAnaValue(OutX.CalMaxvalue) = 20
        DATA_2.outAnaValue(OutX.ClipSetPoint) = 100000
        DATA_2.outAnaValue(OutX.ErrorValue) = 0
        ' Channel 2's output defaults to the Expansion source, while channel 1's defaults to
        ' Input.
        DATA_2.outAnaInt(OutX.analog_output_source) = OutputSource.Expansion
        DATA_2.outAnaInt(OutX.TX_input1_SpanDynamic) = OnOff.OFF
        DATA_2.outAnaInt(OutX.Units) = 0
        DATA_2.outAnaInt(OutX.Clipping) = OnOff.OFF
        DATA_2.outAnaInt(OutX.local_failsafe) = OnOff.OFF
        DATA_2.outAnaInt(OutX.fixed_output_on_off) = OnOff.OFF
        DATA_2.outAnaInt(OutX.trip_test) = OnOff.OFF
        DATA_2.outAnaInt(OutX.PowerUp) = OnOff.OFF
        For i As Byte = 0 To 7
            DATA_2.outTripValue(i) = 0
        Next
        For i As Byte = 0 To 7
            DATA_2.outTripInt(i) = 0
        Next

        For i As Byte = 0 To 7
            DATA_2.mathValue(i) = 0
        Next
        DATA_2.mathValue(4) = 10
        For i As Byte = 0 To 7
            DATA_2.expansionValue(i) = 0
        Next
        DATA_2.expansionValue(0) = 0
        DATA_2.expansionValue(1) = 0
        DATA_2.expansionValue(2) = -10000
        DATA_2.expansionValue(3) = 10000
        DATA_2.expansionValue(4) = -10000
        DATA_2.expansionValue(5) = 10000

        For i As Byte = 0 To 7
            DATA_2.expantionInt(i) = 0
        Next
        DATA_2.expantionInt(7) = 1



        loading = False
        input_units1 = "°C"
        input_units2 = "°C"

        ' loading is raised again so that the SelectedIndex changes below are not copied into the
        ' blocks by code that checks the flag. It is lowered afterwards so the range updates that
        ' follow behave normally.
        loading = True
        'asign RTD types to recenter into the cobos Me
        CboRtdSelect_1.SelectedIndex = 0
        cboRtdSelect_2.SelectedIndex = 0
        cboTcSelect_1.SelectedIndex = 0
        cboTCSelect_2.SelectedIndex = 0
        loading = False

        ' The order matters: sensor ranges first, then output limits computed from those ranges,
        ' then ConfigToEditor copies the finished blocks into the controls.
        configure_for_input_type(1)
        configure_for_input_type(2)
        update_output_range(1)
        update_output_range(2)
        ConfigToEditor(1)
        ConfigToEditor(2)
        Exit Sub
ErrorExit:
        loading = False
        ToolStripWarning.Visible = True
        Resume Next
    End Sub

    ' this rutine returns values of process data to the screen
    Private Sub ProcessToEditor()
        ' A processValue(8) above zero is treated as device power. Otherwise only the power-off
        ' banner changes, and every reading keeps its last text. Both channels are gated on
        ' channel 1's value.
        If PROCESS_1.processValue(8) > 0 Then
            ' processValue(10) above 0.1 marks fixed output. The input label then shows a notice,
            ' and the percent and output-temperature labels are blanked.
            If PROCESS_1.processValue(10) > 0.1 Then
                TempIn_1.Text = "!! Fixed Output"
            Else
                ' °F is derived as °C × 1.8 + 32, so a reading of 100.0 shows as "100.0 °C  (212.0
                ' °F)".
                TempIn_1.Text = Format(PROCESS_1.processValue(1), "0.0") + " °C  (" + Format(((PROCESS_1.processValue(1) * 1.8) + 32), "0.0") + " °F)"
            End If
            ' The Data_nX fields keep the formatted numbers even when the labels show the
            ' fixed-output notice or blanks.
            Data_1X = (Format(PROCESS_1.processValue(1), "0.0"))
            CJ_1.Visible = True
            lblProcessID1.Visible = True
            CJ_1.Text = Format(PROCESS_1.processValue(2), "0.0") + " °C  (" + Format(((PROCESS_1.processValue(2) * 1.8) + 32), "0.0") + " °F)"
            Data_2X = (Format(PROCESS_1.processValue(2), "0.0"))
            If PROCESS_1.processValue(10) > 0.1 Then
                Perout_1.Text = ""
            Else
                Perout_1.Text = Format(PROCESS_1.processValue(7), "0.00") + " %"
            End If
            Data_4X = (Format(PROCESS_1.processValue(7), "0.00"))

            If DATA_1.outAnaInt(OutX.Units) = 0 Then
                ' The mA reading is capped at 21.5 and written back into PROCESS_1, so Data_5X
                ' also gets the capped value; for example, 22.3 shows as 21.500 mA.
                If PROCESS_1.processValue(9) > 21.5 Then PROCESS_1.processValue(9) = 21.5
                SignalOut_1.Text = Format(PROCESS_1.processValue(9), "0.000") + " mA"
            Else
                If PROCESS_1.processValue(9) > 10.5 Then PROCESS_1.processValue(9) = 10.5
                SignalOut_1.Text = Format(PROCESS_1.processValue(9), "0.000") + " V"
            End If
            ElecSignal_1.Text = Format(PROCESS_1.processValue(0), "0.000")

            Data_5X = (Format(PROCESS_1.processValue(9), "0.000"))

            If PROCESS_1.processValue(10) > 0.1 Then
                TempOut_1.Text = ""
            Else
                ' processValue(3) above 0.1 marks an output error. The temperature is then
                ' prefixed with !Err and no °F value is shown.
                If PROCESS_1.processValue(3) > 0.1 Then
                    TempOut_1.Text = "!Err " + Format(PROCESS_1.processValue(5), "0.0") + " °C "
                Else
                    TempOut_1.Text = Format(PROCESS_1.processValue(5), "0.0") + " °C  (" + Format(((PROCESS_1.processValue(5) * 1.8) + 32), "0.0") + " °F)"
                End If
            End If
            Data_3X = (Format(PROCESS_1.processValue(6), "0.0"))

            ' Channel 2's readings follow the same rules as channel 1, using PROCESS_2 and
            ' DATA_2's units flag.
            If PROCESS_2.processValue(10) > 0.1 Then
                TempIn_2.Text = "!! Fixed Output"
            Else
                TempIn_2.Text = Format(PROCESS_2.processValue(1), "0.0") + " °C  (" + Format(((PROCESS_2.processValue(1) * 1.8) + 32), "0.0") + " °F)"
            End If
            Data_6X = (Format(PROCESS_2.processValue(1), "0.0"))
            CJ_2.Visible = True
            lblProcessID2.Visible = True
            CJ_2.Text = Format(PROCESS_2.processValue(2), "0.0") + " °C  (" + Format(((PROCESS_2.processValue(2) * 1.8) + 32), "0.0") + " °F)"
            Data_7X = Format(PROCESS_2.processValue(2), "0.0")
            If PROCESS_2.processValue(10) > 0.1 Then
                PerOut_2.Text = ""
            Else
                PerOut_2.Text = Format(PROCESS_2.processValue(7), "0.00") + " %"
            End If
            Data_9X = (Format(PROCESS_2.processValue(7), "0.00"))


            If DATA_2.outAnaInt(OutX.Units) = 0 Then
                If PROCESS_2.processValue(9) > 21.5 Then PROCESS_2.processValue(9) = 21.5
                SignalOut_2.Text = Format(PROCESS_2.processValue(9), "0.000") + " mA"
            Else
                If PROCESS_2.processValue(9) > 10.5 Then PROCESS_2.processValue(9) = 10.5
                SignalOut_2.Text = Format(PROCESS_2.processValue(9), "0.000") + " V"
            End If

            Data_10X = (Format(PROCESS_2.processValue(9), "0.000"))

            If PROCESS_2.processValue(10) > 0.1 Then
                TempOut_2.Text = ""
            Else
                If PROCESS_2.processValue(3) > 0.1 Then
                    TempOut_2.Text = "!Err " + Format(PROCESS_2.processValue(5), "0.0") + " °C "
                Else
                    TempOut_2.Text = Format(PROCESS_2.processValue(5), "0.0") + " °C  (" + Format(((PROCESS_2.processValue(5) * 1.8) + 32), "0.0") + " °F)"
                End If
            End If
            Data_8X = (Format(PROCESS_2.processValue(6), "0.0"))
            Elec_Signal_2.Text = Format(PROCESS_2.processValue(0), "0.000")
            lblDevicePowered.Text = "POWER ON"
            lblDevicePowered.BackColor = Color.WhiteSmoke
        Else
            lblDevicePowered.Text = "!! POWER OFF CONFIG ONLY"
            lblDevicePowered.BackColor = Color.Tomato
        End If
    End Sub

    Public Sub DecodeReply()
        Dim opcode1 As Byte
        Dim databyte As Byte
        Dim dummy As Integer
        Dim Err As Byte

        ' Byte 0 selects the channel branch and byte 1 the reply type. &H68 carries data, &HFA
        ' acknowledges a write, and &H92 and &H97 are read but not acted on.
        opcode1 = dataInBuff(0)
        databyte = dataInBuff(1)


        ' A pending switch read is handled before anything else, and the method leaves without
        ' looking at the opcode branches below.
        If read_switch > 0 Then
            read_switch = 0
            Err = ByteArrays.TransferByteArray2twoByteInterger(4, dataInBuff) + 1 ' read the byte and add 1 to comply with VALNOTRA indexing from 1 to 8
            If preset = Err Then

            Else
                ' When the device switch differs from preset, the user can stop, in which case
                ' nothing more is sent, or adopt the device's position as the new preset.
                dummy = MsgBox("The position of the Configuration Switch may have changed, proceed with Configuration " +
                     Convert.ToString(Err), CType(MsgBoxStyle.YesNo + MsgBoxStyle.Question, MsgBoxStyle), "Switch Position")
                If dummy = MsgBoxResult.No Then
                    MessageBox.Show("Please ensure the Configuration switch is set to the required setting (1 to 8)")
                    Return
                Else
                    preset = Err
                    PresetSelected.Text = "Switch Position " + Convert.ToString(preset)
                    PresetSelected.Image = pb(preset - 1)
                End If
            End If

            ' The next request depends on BLOCK_ADDRESS. A value of 0 is raised to 1 and, like 1,
            ' sends the channel 1 read with block argument 1. A value of 2 uses block argument 2.
            ' Any other value starts a configuration write with BLOCK_ADDRESS set to 1.
            If BLOCK_ADDRESS = 0 Then
                BLOCK_ADDRESS = 1
                ReadComms.read_data(1, 0, 1, 2, 0, VendorID, ProductID)
            ElseIf BLOCK_ADDRESS = 1 Then
                ReadComms.read_data(1, 0, 1, 2, 0, VendorID, ProductID)
            ElseIf BLOCK_ADDRESS = 2 Then
                ReadComms.read_data(1, 0, 2, 2, 0, VendorID, ProductID)
            Else
                BLOCK_ADDRESS = 1
                WriteComms.write_config(1, VendorID, ProductID)
                Delay(0.2)
                Cursor = Cursors.Default
            End If
            Exit Sub
        End If

        If opcode1 = 0 Then

            If databyte = &H68 Then
                ' With BLOCK_ADDRESS 0 this is channel 1 process data. It is stored, and the
                ' channel 2 request follows; its reply lands in the opcode 1 branch.
                If BLOCK_ADDRESS = 0 Then
                    ReadComms.DataInBuffer_To_Process_Array(1)
                    ReadComms.read_data(2, 0, 0, 0, 48, VendorID, ProductID)
                ElseIf BLOCK_ADDRESS = 1 Then
                    ' A non-zero advanced flag in the configuration reply stops the normal read.
                    ' On Yes, the device is overwritten with this form's defaults; on No, nothing
                    ' further is sent.
                    If dataInBuff(subblocks.advanced) > 0 Then
                        dummy = MsgBox("VALNOTRA1720 set with Advanced configuration, do you want to change to Basic config ? Enter Yes to proceed or No to abort",
                                CType(MsgBoxStyle.YesNo + MsgBoxStyle.Question, MsgBoxStyle), "Device Configuration")
                        If dummy = MsgBoxResult.No Then
                            MessageBox.Show("Please close this form and select VALNOTRA1720 Advanced Configuration Form")
                            Return
                        End If
                        Cursor = Cursors.WaitCursor
                        DefaultToEditor()
                        USB_Timeout()
                        Active_operation = True
                        USB_Busy = True
                        initiliseUsbTimeout()
                        ' Set to 1 before the write, as the switch path does, so an &HFA reply
                        ' sends part 2 of write_config.
                        BLOCK_ADDRESS = 1
                        ' DefaultToEditor has just cleared loading, so both EditorToConfig calls
                        ' do copy the controls into the blocks.
                        EditorToConfig(1)
                        EditorToConfig(2)
                        WriteComms.write_config(1, VendorID, ProductID)
                        Cursor = Cursors.Default
                        ToolStripWarning.Visible = False
                    Else
                        ' This is the normal path: channel 1 configuration is stored and the
                        ' channel 2 configuration read is sent.
                        ReadComms.DataInBuffer_To_Data_Array(1)
                        ReadComms.read_data(2, 0, 1, 2, 0, VendorID, ProductID)
                    End If
                ElseIf BLOCK_ADDRESS = 4 Then
                    ' BLOCK_ADDRESS 4 stores the reply through DataInBuffer_To_info and sends no
                    ' follow-up request.
                    DataInBuffer_To_info()
                Else
                    ' Any BLOCK_ADDRESS other than 0, 1 and 4 treats the reply as channel 1
                    ' calibration and requests the matching channel 2 block.
                    DataInBuffer_To_Cal_Array(1)
                    ReadComms.read_data(2, 0, 2, 0, 128, VendorID, ProductID)
                End If

            ElseIf databyte = &HFA Then
                ' For an acknowledge, byte 2 tells which part was accepted. Part 1, during a
                ' configuration write, triggers part 2.
                databyte = dataInBuff(2)
                If BLOCK_ADDRESS = 1 Then
                    If databyte = 1 Then
                        WriteComms.write_config(2, VendorID, ProductID)
                    End If
                End If


            ElseIf databyte = &H92 Then
                databyte = dataInBuff(2)

            ElseIf databyte = &H97 Then
                databyte = dataInBuff(2)

            End If

        ElseIf opcode1 = 1 Then

            If databyte = &H68 Then
                If BLOCK_ADDRESS = 0 Then
                    ReadComms.DataInBuffer_To_Process_Array(2)
                    ProcessToEditor()
                    Cursor = Cursors.Default
                ElseIf BLOCK_ADDRESS = 1 Then
                    ' Both configuration halves are now stored, so the form is refreshed.
                    ' BLOCK_ADDRESS goes back to 0 so the process read sent next is decoded as
                    ' process data.
                    ReadComms.DataInBuffer_To_Data_Array(2)
                    ConfigToEditor(1)    ' initiate update on the form 
                    ConfigToEditor(2)
                    BLOCK_ADDRESS = 0
                    ReadComms.read_data(1, 0, 0, 0, 48, VendorID, ProductID)
                ElseIf BLOCK_ADDRESS = 2 Then
                    ' Channel 2 calibration completes the calibration read; calToEditor runs
                    ' inside DataInBuffer_To_Cal_Array.
                    DataInBuffer_To_Cal_Array(2)
                    Cursor = Cursors.Default
                Else
                    USB_Busy = False
                    Cursor = Cursors.Default
                End If

            ElseIf databyte = &HFA Then


                databyte = dataInBuff(2)
                If BLOCK_ADDRESS = 1 Then
                    If databyte = 1 Then
                        Cursor = Cursors.Default
                    Else
                        USB_Busy = False
                        Cursor = Cursors.Default
                    End If
                End If

            End If
            ' Every opcode 1 reply ends with USB_Busy cleared and the default cursor, whichever
            ' branch ran above.
            USB_Busy = False
            Cursor = Cursors.Default

        End If
    End Sub

    ''' <summary>
    ''' Stores the sensor chosen for the channel (expantionInt(1) RTD, expantionInt(2) thermocouple)
    ''' and takes its range into ProcessLowRange/ProcessHighRange and the sensor range label.
    ''' </summary>
    Public Sub configure_for_input_type(ByVal channel As Byte)
        Dim data As CONFIGURATION = If(channel = 1, DATA_1, DATA_2)
        ' Math.Max turns an unselected combo (index -1) into entry 0, so the range tables are not
        ' indexed below zero.
        Dim rtd As Integer = Math.Max(0, If(channel = 1, CboRtdSelect_1, cboRtdSelect_2).SelectedIndex)
        Dim tc As Integer = Math.Max(0, If(channel = 1, cboTcSelect_1, cboTCSelect_2).SelectedIndex)
        data.expantionInt(1) = rtd
        data.expantionInt(2) = tc
        ' expantionInt(0) picks the table: 0 uses the RTD range and any other value the
        ' thermocouple range. For example, expantionInt(0) = 1 with thermocouple entry 2 gives
        ' -200 to 1200 °C.
        Dim low As Decimal = If(data.expantionInt(0) = 0, RtdLow(rtd), TcLow(tc))
        Dim high As Decimal = If(data.expantionInt(0) = 0, RtdHigh(rtd), TcHigh(tc))
        If channel = 1 Then
            ProcessLowRange1 = low
            ProcessHighRange1 = high
            lblCH1SensorRange.Text = "Range " & low & " to " & high & " °C"
        Else
            ProcessLowRange2 = low
            ProcessHighRange2 = high
            lblCH2SensorRange.Text = "Range " & low & " to " & high & " °C"
        End If
    End Sub

    ''' <summary>
    ''' Limits the channel's process output scale (°C and °F) to the range of its output source.
    ''' </summary>
    Public Sub update_output_range(ByVal channel As Byte)
        ' Both channels' sensor ranges are passed whichever channel is being updated, because some
        ' sources combine the two. The result is read back from min_maths and max_maths.
        output_limits(If(channel = 1, DATA_1, DATA_2).outAnaInt(OutX.analog_output_source), ProcessLowRange1, ProcessHighRange1, ProcessLowRange2, ProcessHighRange2)
        For Each c As NumericUpDown In If(channel = 1, {ProcessOut1degClow, ProcessOut1degChigh}, {ProcessOut2DegCLow, ProcessOut2degChigh})
            c.Minimum = min_maths
            c.Maximum = max_maths
        Next
        For Each c As NumericUpDown In If(channel = 1, {ProcessOut1degFlow, ProcessOut1degFhigh}, {ProcessOut2degFlow, ProcessOut2degFhigh})
            ' The °F limits use the same × 1.8 + 32 conversion; for example, -200 to 850 °C
            ' becomes -328 to 1562 °F.
            c.Minimum = min_maths * 1.8D + 32
            c.Maximum = max_maths * 1.8D + 32
        Next
    End Sub

    ' °C range of each entry of the thermocouple list (K T J N E R S L B C D G U, mV last) and RTD list.
    Private Shared ReadOnly TcLow As Decimal() = {-200, -200, -200, -180, -200, -10, -10, -100, 0, 0, 0, 0, 0, -10000}
    ''' <summary>
    ''' These tables are indexed by the combos' SelectedIndex, so entry order must match the combo
    ''' items. The thermocouple pair holds 14 entries and the RTD pair 8, and a combo with more
    ''' items would index past the end.
    ''' </summary>
    Private Shared ReadOnly TcHigh As Decimal() = {1370, 400, 1200, 1300, 1000, 1760, 1760, 600, 1600, 2315, 2315, 2315, 600, 10000}
    Private Shared ReadOnly RtdLow As Decimal() = {-200, -200, -200, -260, -60, -80, -100, -50}
    Private Shared ReadOnly RtdHigh As Decimal() = {850, 630, 630, 960, 180, 260, 260, 180}

    ''' <summary>
    ''' Range of a source combining a (low, high) and b (low, high), for the source lists: 0 a, 1 b,
    ''' 2 a + b, 3 average, 4 a - b, 5 unsigned a - b, others (highest, lowest, fail-over) either.
    ''' The result is left in min_maths and max_maths.
    ''' </summary>
    Private Sub output_limits(ByVal source As Integer, ByVal alow As Decimal, ByVal ahigh As Decimal, ByVal blow As Decimal, ByVal bhigh As Decimal)
        ' Limit holds two (low, high) pairs, and single-pair sources repeat theirs. For source 4,
        ' a difference is widest with a low and b high: a -200..850 and b -200..1200 give -1400 to
        ' 1050. Source 5 then spans 0 to the larger of 1400 and 1050.
        Select Case source
            Case 0 : Limit = {alow, ahigh, alow, ahigh}
            Case 1 : Limit = {blow, bhigh, blow, bhigh}
            Case 2 : Limit = {alow + blow, ahigh + bhigh, alow + blow, ahigh + bhigh}
            Case 3 : Limit = {(alow + blow) / 2, (ahigh + bhigh) / 2, (alow + blow) / 2, (ahigh + bhigh) / 2}
            Case 4 : Limit = {alow - bhigh, ahigh - blow, alow - bhigh, ahigh - blow}
            Case 5 : Limit = {0, Math.Abs(alow - bhigh), Math.Abs(ahigh - blow), 0}
            Case Else : Limit = {alow, ahigh, blow, bhigh}
        End Select
        sort_limits()
    End Sub

    ''' <summary>
    ''' Copies a calibration reply (sixteen input and sixteen output floats from byte 4) into CAL_1 or
    ''' CAL_2, and its 128 raw bytes into cal_hex_buffer (channel 2 after channel 1).
    ''' </summary>
    Public Sub DataInBuffer_To_Cal_Array(ByVal channel As Byte)
        On Error GoTo err1
        ' Floats are four bytes each: CalValue(idx) comes from 4 + 4·idx and expCalvalue(idx) from
        ' 68 + 4·idx. For example, idx 15 reads bytes 64–67 and 128–131.
        Dim cal As CALIBRATION = If(channel = 1, CAL_1, CAL_2)
        For idx As Integer = 0 To 15
            cal.CalValue(idx) = TransferByteArray2Float((idx * 4) + 4, dataInBuff)
            cal.expCalvalue(idx) = TransferByteArray2Float((idx * 4) + 68, dataInBuff)
        Next
        For idx As Integer = 0 To 127
            ' Channel 1 fills cal_hex_buffer 0–127 and channel 2 fills 128–255, each from reply
            ' bytes 4–131.
            cal_hex_buffer(idx + (channel - 1) * 128) = dataInBuff(idx + 4)
        Next
        calToEditor(channel)
        Exit Sub
err1:
        ' After an error, calToEditor is skipped and entries copied before the failure stay in
        ' CAL_1 or CAL_2.
        MessageBox.Show("error reading calibration")
    End Sub

    ''' <summary>
    ''' Reply to a preset read (BLOCK_ADDRESS 5 upward is the device block read): its 512 bytes go to
    ''' preset_buffer, channel 1 then channel 2 of each block, and the next read is sent until the
    ''' buffer is full.
    ''' </summary>
    Private Sub read_all_preset_data_to_preset_buffer()
        ' The offset is ((BLOCK_ADDRESS − 5) × 2 + byte 0) × 512. For example, BLOCK_ADDRESS 6
        ' with byte 0 = 1 gives 3 × 512 = 1536.
        Dim start As Integer = ((BLOCK_ADDRESS - 5) * 2 + dataInBuff(0)) * 512
        ' A reply that would fall outside preset_buffer is dropped, and no further read is sent.
        If start < 0 Or start + 511 > preset_buffer.GetUpperBound(0) Then Exit Sub
        Array.Copy(dataInBuff, 4, preset_buffer, start, 512)
        ' After channel 1 the same block is requested for channel 2. After channel 2 the next
        ' block follows if its 1024 bytes still fit; otherwise the sequence ends and USB is
        ' released.
        If dataInBuff(0) = 0 Then
            read_data(2, 0, CByte(BLOCK_ADDRESS), 2, 0, VendorID, ProductID)
        ElseIf start + 1023 <= preset_buffer.GetUpperBound(0) Then
            BLOCK_ADDRESS = BLOCK_ADDRESS + 1
            read_data(1, 0, CByte(BLOCK_ADDRESS), 2, 0, VendorID, ProductID)
        Else
            BLOCK_ADDRESS = 0
            USB_Busy = False
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Acknowledge of a preset write (BLOCK_ADDRESS 99 upward writes device block BLOCK_ADDRESS - 94,
    ''' the block read_all_preset_data_to_preset_buffer reads as 5 upward): sends the next 512 bytes of
    ''' preset_buffer, channel 2 after channel 1, until the buffer is written.
    ''' </summary>
    Private Sub next_device_write_block()
        ' Byte 0 of the acknowledge gives the next channel. A value of 0 (channel 1 done) yields
        ' channel 2 of the same block; a value of 1 yields channel 1 of the next block.
        Dim channel As Byte = CByte(2 - dataInBuff(0))
        If channel = 1 Then BLOCK_ADDRESS = BLOCK_ADDRESS + 1
        ' For example, BLOCK_ADDRESS 100 on channel 2 gives ((100 − 99) × 2 + 1) × 512 = 1536.
        ' This is written to device block 6, which the read path also stores at offset 1536.
        Dim start As Integer = ((BLOCK_ADDRESS - 99) * 2 + channel - 1) * 512
        If start + 511 > preset_buffer.GetUpperBound(0) Then
            BLOCK_ADDRESS = 0
            USB_Busy = False
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' The 512 bytes are placed in dataOutBuff from index 7 before write_device_block is called
        ' with the channel and device block number.
        Array.Copy(preset_buffer, start, dataOutBuff, 7, 512)
        write_device_block(channel, VendorID, ProductID, CByte(BLOCK_ADDRESS - 94))
    End Sub

End Class
