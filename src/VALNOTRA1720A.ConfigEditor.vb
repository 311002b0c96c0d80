' Moves one channel's settings between the stored records DATA_1 and DATA_2 and the form's editor
' controls, in both directions. ConfigToEditor fills the controls and shows or hides groups of
' them according to the stored preset, input-type and output-mode codes. It then calls
' configure_for_input_type and redraws both grids. EditorToConfig reads the controls back into the
' record, including the linearisation pairs taken from the channel's grid. The two methods share
' Globals.loading: ConfigToEditor holds it True while filling most controls, and EditorToConfig
' writes nothing while it is True. Both use On Error with Resume Next, so a failing statement is
' skipped, ToolStripWarning is shown and the rest of the method still runs.
Option Strict On

Partial Public Class VALNOTRA1720A
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the stored configuration into the editor controls. Channel 1 reads DATA_1, and any
    ''' other value reads DATA_2. Nothing is loaded while Globals.loading is already True.
    ''' </summary>
    Sub ConfigToEditor(ByVal channel As Byte)

        ' Any failing statement jumps to DidntWork, which shows the warning and resumes at the
        ' next statement, so one bad stored value does not stop the rest loading. A SelectedIndex
        ' outside -1 to Count-1, or a NumericUpDown value outside its Minimum to Maximum, raises
        ' such an error. After the first error, Globals.loading stays False for the rest of the
        ' call.
        On Error GoTo DidntWork
        ' Only the loading work inside this test is skipped when the flag is already True. The
        ' lines after its End If still set Globals.loading to False and redraw both grids, so a
        ' call made during a load also ends that load's guard.
        If Globals.loading = False Then


            ' Only the value 1 selects DATA_1. Every other channel number, including 0 or 3, takes
            ' the DATA_2 branch below.
            If channel = 1 Then 'set editor 1 with values from DATA_1
                ' Set before the first control is written, so any EditorToConfig call made while
                ' these controls change returns without writing back into DATA_1.
                Globals.loading = True

                txtTagNumber1.Text = DATA_1.tag_number
                txtIn1ProcessUnits.Text = DATA_1.unitsString

                ' The value 1 in expantionInt(3) selects the preset-input layout, which hides the
                ' sensor selectors, the offset and the slidewire controls. Any other value selects
                ' the setpoint layout in the Else branch. EditorToConfig stores
                ' PresetCH1Input.Checked back into this slot as 1 or 0.
                If DATA_1.expantionInt(3) = 1 Then
                    lbl_Setpoint_preset_info_1.Text = "Preset"
                    PresetCH1Input.Checked = True
                    PanelSensorFail_1.Visible = False
                    lblsensorfail_1.Visible = False
                    RadButtIn1RTD.Visible = False
                    RadButtIn1TC.Visible = False
                    RadButtIn1SW.Visible = False
                    CboRtdSelect_1.Visible = False
                    cboTcSelect_1.Visible = False
                    lblCH1outputRange.Visible = False
                    LabelOffset_1.Visible = False
                    SensorOffsetCH1degC.Visible = False
                    ' Combo indexes are restored even while the combos are hidden, so leaving
                    ' preset mode later shows the stored RTD and thermocouple choices. An index
                    ' outside -1 to Count-1 raises the error handled at DidntWork.
                    CboRtdSelect_1.SelectedIndex = DATA_1.expantionInt(1)
                    cboTcSelect_1.SelectedIndex = DATA_1.expantionInt(2)
                    lblslidewire_1.Visible = False
                    SlideWireValue_1.Visible = False

                    ' Cleared while the input-type radio buttons are set, so an EditorToConfig
                    ' call made during these changes does write to DATA_1. The flag is set back to
                    ' True right after.
                    Globals.loading = False
                    ' Input-type code in expantionInt(0): 0 checks RTD, 2 checks slidewire, and
                    ' every other value, such as 1 or 7, falls to thermocouple. In preset mode
                    ' each case keeps all selectors hidden, so only the checked button differs.
                    If DATA_1.expantionInt(0) = 0 Then
                        RadButtIn1TC.Checked = False
                        RadButtIn1RTD.Checked = True
                        RadButtIn1SW.Checked = False
                        CboRtdSelect_1.Visible = False
                        cboTcSelect_1.Visible = False
                        SlideWireValue_1.Visible = False
                        lblslidewire_1.Visible = False
                    Else
                        If DATA_1.expantionInt(0) = 2 Then
                            RadButtIn1TC.Checked = False
                            RadButtIn1RTD.Checked = False
                            RadButtIn1SW.Checked = True
                            CboRtdSelect_1.Visible = False
                            cboTcSelect_1.Visible = False
                            SlideWireValue_1.Visible = False
                            lblslidewire_1.Visible = False
                        Else
                            RadButtIn1TC.Checked = True
                            RadButtIn1RTD.Checked = False
                            RadButtIn1SW.Checked = False
                            CboRtdSelect_1.Visible = False
                            cboTcSelect_1.Visible = False
                            SlideWireValue_1.Visible = False
                            lblslidewire_1.Visible = False
                        End If
                    End If
                    Globals.loading = True
                Else 'not in preset mode
                    PresetCH1Input.Checked = False
                    lbl_Setpoint_preset_info_1.Text = "Setpoint SP1"
                    PanelSensorFail_1.Visible = True
                    RadButtIn1RTD.Visible = True
                    RadButtIn1TC.Visible = True
                    RadButtIn1SW.Visible = True
                    LabelOffset_1.Visible = True
                    SensorOffsetCH1degC.Visible = True
                    lblCH1outputRange.Visible = True
                    lblsensorfail_1.Visible = True
                    CboRtdSelect_1.SelectedIndex = DATA_1.expantionInt(1)
                    cboTcSelect_1.SelectedIndex = DATA_1.expantionInt(2)
                    Globals.loading = False
                    ' Same input-type mapping as in the preset branch, but here the matching
                    ' selector is shown. RTD shows CboRtdSelect_1, slidewire shows
                    ' SlideWireValue_1 with its label, and thermocouple shows cboTcSelect_1.
                    If DATA_1.expantionInt(0) = 0 Then
                        RadButtIn1TC.Checked = False
                        RadButtIn1RTD.Checked = True
                        RadButtIn1SW.Checked = False
                        CboRtdSelect_1.Visible = True
                        cboTcSelect_1.Visible = False
                        SlideWireValue_1.Visible = False
                        lblslidewire_1.Visible = False
                    Else
                        If DATA_1.expantionInt(0) = 2 Then
                            RadButtIn1TC.Checked = False
                            RadButtIn1RTD.Checked = False
                            RadButtIn1SW.Checked = True
                            CboRtdSelect_1.Visible = False
                            cboTcSelect_1.Visible = False
                            SlideWireValue_1.Visible = True
                            lblslidewire_1.Visible = True
                        Else
                            RadButtIn1TC.Checked = True
                            RadButtIn1RTD.Checked = False
                            RadButtIn1SW.Checked = False
                            CboRtdSelect_1.Visible = False
                            cboTcSelect_1.Visible = True
                            SlideWireValue_1.Visible = False
                            lblslidewire_1.Visible = False
                        End If
                    End If
                    Globals.loading = True
                End If

                ' The value 1 in outAnaInt(3) selects fixed output: FixedOutputSignal_1 is shown
                ' and the source, range, process-span and damping controls are hidden. Any other
                ' value reverses this. EditorToConfig writes PresetFixedOut_1.Checked back here as
                ' 1 or 0.
                If DATA_1.outAnaInt(3) = 1 Then 'configure preset
                    PresetFixedOut_1.Checked = True
                    Panel1sensor.Visible = False
                    panel1Profile.Visible = False
                    FixedOutputSignal_1.Visible = True
                    cboProfileASource.Visible = False
                    ProcessOut1degChigh.Visible = False
                    ProcessOut1degClow.Visible = False
                    CboCH1OutputSource.Visible = False

                    lblsource1.Visible = False
                    lblToSigOut_1.Visible = False
                    upDownOut1Low.Visible = False
                    UpDownOut1High.Visible = False
                    lblfall_1.Visible = False
                    lblDampRise_1.Visible = False
                    lblrange1.Visible = False
                    LbTo_range_1.Visible = False
                    Damp_Fall_1.Visible = False
                    Damp_Rise_1.Visible = False
                    LabeldampingInfo_1.Visible = False
                Else 'configure sensor
                    LabeldampingInfo_1.Visible = True
                    PresetFixedOut_1.Checked = False
                    Panel1sensor.Visible = True
                    panel1Profile.Visible = True
                    FixedOutputSignal_1.Visible = False
                    cboProfileASource.Visible = True
                    ProcessOut1degChigh.Visible = True
                    ProcessOut1degClow.Visible = True
                    CboCH1OutputSource.Visible = True
                    lblsource1.Visible = True
                    lblToSigOut_1.Visible = True
                    upDownOut1Low.Visible = True
                    UpDownOut1High.Visible = True
                    lblfall_1.Visible = True
                    lblDampRise_1.Visible = True
                    lblrange1.Visible = True
                    LbTo_range_1.Visible = True
                    Damp_Fall_1.Visible = True
                    Damp_Rise_1.Visible = True
                End If


                Globals.loading = True
                ' The value 0 in outAnaInt(0) means mA, and anything else means volts. New
                ' Decimal(n, 0, 0, False, 1) has scale 1, so 215 is 21.5, 101 is 10.1 and 105 is
                ' 10.5. The mA ranges therefore run from 0 to 21.5; in volts the range boxes run
                ' from 0 to 10.1 and the fixed output from 0 to 10.5.
                If DATA_1.outAnaInt(0) = 0 Then 'if ch1 mA
                    RadButtOut1mA.Checked = True
                    RadButtOut1Volts.Checked = False
                    lblLoadCompCH1.Visible = False
                    ValueLoadComCH1.Visible = False
                    upDownOut1Low.Minimum = Decimal.Zero
                    upDownOut1Low.Maximum = New Decimal(215, 0, 0, False, 1)
                    UpDownOut1High.Minimum = Decimal.Zero
                    UpDownOut1High.Maximum = New Decimal(215, 0, 0, False, 1)


                    ' The fixed value is zeroed before its range is set, so it lies inside both
                    ' the mA and the volt range. The stored value is applied later from
                    ' outAnaValue(3).
                    FixedOutputSignal_1.Value = Decimal.Zero
                    FixedOutputSignal_1.Minimum = Decimal.Zero
                    FixedOutputSignal_1.Maximum = New Decimal(215, 0, 0, False, 1)

                Else
                    RadButtOut1mA.Checked = False
                    RadButtOut1Volts.Checked = True
                    ' The load-compensation value and its label are shown only in volts mode and
                    ' are hidden for mA.
                    lblLoadCompCH1.Visible = True
                    ValueLoadComCH1.Visible = True
                    upDownOut1Low.Minimum = Decimal.Zero
                    upDownOut1Low.Maximum = New Decimal(101, 0, 0, False, 1)
                    UpDownOut1High.Minimum = Decimal.Zero
                    UpDownOut1High.Maximum = New Decimal(101, 0, 0, False, 1)
                    'set min and maxs to 0 to 10 volts
                    FixedOutputSignal_1.Value = Decimal.Zero
                    FixedOutputSignal_1.Minimum = Decimal.Zero
                    FixedOutputSignal_1.Maximum = New Decimal(105, 0, 0, False, 1)
                End If

                ' These values are applied after the ranges above because a NumericUpDown rejects
                ' a Value outside Minimum to Maximum. A stored number out of range raises the
                ' error handled at DidntWork, and that control keeps its previous value.
                Damp_Rise_1.Value = DATA_1.outAnaInt(4)
                Damp_Fall_1.Value = DATA_1.outAnaInt(5)
                SensorOffsetCH1degC.Value = DATA_1.expansionValue(0)
                PresetCH1InputC.Value = DATA_1.expansionValue(1)

                cboProfileASource.SelectedIndex = DATA_1.outAnaInt(1)
                CboCH1OutputSource.SelectedIndex = DATA_1.outAnaInt(2)
                ' The stored value is clamped to the control's Maximum before it is shown. The
                ' clamped value is written back into DATA_1, so loading alone can change the
                ' record.
                If DATA_1.outAnaValue(6) > ValueLoadComCH1.Maximum Then DATA_1.outAnaValue(6) = ValueLoadComCH1.Maximum
                ValueLoadComCH1.Value = DATA_1.outAnaValue(6)
                ' Only the high end is clamped here. Example: in volts mode the Maximum is 10.1,
                ' so a stored 20.0 becomes 10.1 in outAnaValue(5) before UpDownOut1High shows it.
                If DATA_1.outAnaValue(5) > UpDownOut1High.Maximum Then DATA_1.outAnaValue(5) = UpDownOut1High.Maximum

                upDownOut1Low.Value = DATA_1.outAnaValue(4)
                UpDownOut1High.Value = DATA_1.outAnaValue(5)
                FixedOutputSignal_1.Value = DATA_1.outAnaValue(3)
                ProcessOut1degClow.Value = DATA_1.outAnaValue(0)
                ProcessOut1degChigh.Value = DATA_1.outAnaValue(1)
                ' inputInt(2) holds the segment count. EditorToConfig uses the same count as the
                ' number of grid rows it reads into inputLin.
                segments1.Value = CDec(DATA_1.inputInt(2))
                SlideWireValue_1.Value = DATA_1.mathValue(4)

                ' The value 1 in expantionInt(4) checks fail high. Every other value checks fail
                ' low, so exactly one of the pair ends checked.
                If DATA_1.expantionInt(4) = 1 Then 'Fail high
                    RadioButtonFailHigh_1.Checked = True
                    RadioButtonFailLow_1.Checked = False
                Else
                    RadioButtonFailHigh_1.Checked = False
                    RadioButtonFailLow_1.Checked = True
                End If


                ' Called while Globals.loading is still True, because the flag was set again just
                ' before the output-mode section.
                configure_for_input_type(1)
            Else
                ' Mirrors the channel 1 input section for DATA_2 and the _2 controls.
                Globals.loading = True
                'set editor 2 with values from DATA_2
                txtIn2Processunits.Text = DATA_2.unitsString
                txtTagNumber2.Text = DATA_2.tag_number

                If DATA_2.expantionInt(3) = 1 Then
                    lbl_Setpoint_preset_info_2.Text = "Preset"
                    PresetCH2Input.Checked = True
                    PanelSensorFail_2.Visible = False
                    RadButtIn2RTD.Visible = False
                    RadButtIn2TC.Visible = False
                    RadButtIn2SW.Visible = False
                    cboRtdSelect_2.Visible = False
                    cboTCSelect_2.Visible = False
                    LabelOffset_2.Visible = False
                    lblsensorfail_2.Visible = False
                    SensorOffsetCH2degC.Visible = False
                    lblCH2outputRange.Visible = False
                    lblslidewire_2.Visible = False
                    SlideWireValue_2.Visible = False
                    ' Unlike in channel 1, the flag is cleared here before the combo indexes are
                    ' restored. An EditorToConfig call made during either the index changes or the
                    ' radio changes therefore writes to DATA_2.
                    Globals.loading = False
                    cboRtdSelect_2.SelectedIndex = DATA_2.expantionInt(1)
                    cboTCSelect_2.SelectedIndex = DATA_2.expantionInt(2)
                    If DATA_2.expantionInt(0) = 0 Then
                        RadButtIn2TC.Checked = False
                        RadButtIn2RTD.Checked = True
                        RadButtIn2SW.Checked = False
                        cboRtdSelect_2.Visible = False
                        cboTCSelect_2.Visible = False
                        SlideWireValue_2.Visible = False
                        lblslidewire_2.Visible = False
                    Else
                        If DATA_2.expantionInt(0) = 2 Then
                            RadButtIn2TC.Checked = False
                            RadButtIn2RTD.Checked = False
                            RadButtIn2SW.Checked = True
                            cboRtdSelect_2.Visible = False
                            cboTCSelect_2.Visible = False
                            SlideWireValue_2.Visible = False
                            lblslidewire_2.Visible = False
                        Else
                            RadButtIn2TC.Checked = True
                            RadButtIn2RTD.Checked = False
                            RadButtIn2SW.Checked = False
                            cboRtdSelect_2.Visible = False
                            cboTCSelect_2.Visible = False
                            SlideWireValue_2.Visible = False
                            lblslidewire_2.Visible = False
                        End If
                    End If
                    Globals.loading = True
                Else 'setpoint
                    lbl_Setpoint_preset_info_2.Text = "Setpoint SP2"
                    PresetCH2Input.Checked = False
                    PanelSensorFail_2.Visible = True
                    RadButtIn2RTD.Visible = True
                    RadButtIn2TC.Visible = True
                    RadButtIn2SW.Visible = True
                    LabelOffset_2.Visible = True
                    lblsensorfail_2.Visible = True
                    SensorOffsetCH2degC.Visible = True
                    lblCH2outputRange.Visible = True
                    Globals.loading = False
                    cboRtdSelect_2.SelectedIndex = DATA_2.expantionInt(1)
                    cboTCSelect_2.SelectedIndex = DATA_2.expantionInt(2)


                    If DATA_2.expantionInt(0) = 0 Then
                        RadButtIn2TC.Checked = False
                        RadButtIn2RTD.Checked = True
                        RadButtIn2SW.Checked = False
                        cboRtdSelect_2.Visible = True
                        cboTCSelect_2.Visible = False
                        SlideWireValue_2.Visible = False
                        lblslidewire_2.Visible = False
                    Else
                        If DATA_2.expantionInt(0) = 2 Then
                            RadButtIn2TC.Checked = False
                            RadButtIn2RTD.Checked = False
                            RadButtIn2SW.Checked = True
                            cboRtdSelect_2.Visible = False
                            cboTCSelect_2.Visible = False
                            SlideWireValue_2.Visible = True
                            lblslidewire_2.Visible = True
                        Else
                            RadButtIn2TC.Checked = True
                            RadButtIn2RTD.Checked = False
                            RadButtIn2SW.Checked = False
                            cboRtdSelect_2.Visible = False
                            cboTCSelect_2.Visible = True
                            SlideWireValue_2.Visible = False
                            lblslidewire_2.Visible = False
                        End If
                    End If
                    Globals.loading = True
                End If
            End If

            ' Same fixed-output layout switch as channel 1, driven by outAnaInt(3) of DATA_2: the
            ' value 1 shows only FixedOutputSignal_2, and any other value shows the source, range,
            ' span and damping controls.
            If DATA_2.outAnaInt(3) = 1 Then 'configure preset
                PresetFixedOut_2.Checked = True
                Panel2Sensor.Visible = False
                panel2Profile.Visible = False
                FixedOutputSignal_2.Visible = True
                cboProfileBSource.Visible = False
                ProcessOut2degChigh.Visible = False
                ProcessOut2DegCLow.Visible = False
                CboCH2OutputSource.Visible = False
                lblsource2.Visible = False
                LabeldampingInfo_2.Visible = False
                lblToSigOut_2.Visible = False
                UpDownOut2Low.Visible = False
                UpDownOut2High.Visible = False
                lblfall_2.Visible = False
                lblDampRise_2.Visible = False
                lblrange2.Visible = False
                LbTo_range_2.Visible = False
                Damp_Fall_2.Visible = False
                Damp_rise_2.Visible = False
            Else 'configure sensor
                PresetFixedOut_2.Checked = False
                Panel2Sensor.Visible = True
                panel2Profile.Visible = True
                FixedOutputSignal_2.Visible = False
                ProcessOut2degChigh.Visible = True
                ProcessOut2DegCLow.Visible = True
                CboCH2OutputSource.Visible = True
                lblsource2.Visible = True
                LabeldampingInfo_2.Visible = True
                lblToSigOut_2.Visible = True
                UpDownOut2Low.Visible = True
                UpDownOut2High.Visible = True
                lblfall_2.Visible = True
                lblDampRise_2.Visible = True
                lblrange2.Visible = True
                LbTo_range_2.Visible = True
                Damp_Fall_2.Visible = True
                Damp_rise_2.Visible = True
                cboProfileBSource.Visible = True
            End If

            Globals.loading = False
            Globals.loading = True
            ' Same mA and volt ranges as channel 1: 0 to 21.5 for mA, and 0 to 10.1 with a fixed
            ' output up to 10.5 for volts. The fixed value is zeroed first so that it fits either
            ' range.
            If DATA_2.outAnaInt(0) = 0 Then 'if ch2 mA
                RadButtOut2mA.Checked = True
                RadButtOut2Volts.Checked = False
                lblLoadCompCH2.Visible = False
                ValueLoadComCH2.Visible = False
                UpDownOut2Low.Minimum = Decimal.Zero
                UpDownOut2Low.Maximum = New Decimal(215, 0, 0, False, 1)
                UpDownOut2High.Minimum = Decimal.Zero
                UpDownOut2High.Maximum = New Decimal(215, 0, 0, False, 1)
                FixedOutputSignal_2.Value = Decimal.Zero
                FixedOutputSignal_2.Minimum = Decimal.Zero
                FixedOutputSignal_2.Maximum = New Decimal(215, 0, 0, False, 1)
            Else
                RadButtOut2mA.Checked = False
                RadButtOut2Volts.Checked = True
                lblLoadCompCH2.Visible = True
                ValueLoadComCH2.Visible = True
                UpDownOut2Low.Minimum = Decimal.Zero
                UpDownOut2Low.Maximum = New Decimal(101, 0, 0, False, 1)
                UpDownOut2High.Minimum = Decimal.Zero
                UpDownOut2High.Maximum = New Decimal(101, 0, 0, False, 1)
                FixedOutputSignal_2.Value = Decimal.Zero
                FixedOutputSignal_2.Minimum = Decimal.Zero
                FixedOutputSignal_2.Maximum = New Decimal(105, 0, 0, False, 1)
            End If

            cboProfileBSource.SelectedIndex = DATA_2.outAnaInt(1)

            Damp_rise_2.Value = DATA_2.outAnaInt(4)
            Damp_Fall_2.Value = DATA_2.outAnaInt(5)
            SensorOffsetCH2degC.Value = DATA_2.expansionValue(0)
            PresetCH2InputC.Value = DATA_2.expansionValue(1)
            cboProfileBSource.SelectedIndex = DATA_2.outAnaInt(1)
            CboCH2OutputSource.SelectedIndex = DATA_2.outAnaInt(2)
            ' Same write-back clamp as channel 1. A stored load-compensation value above
            ' ValueLoadComCH2.Maximum is replaced in DATA_2 by that maximum.
            If DATA_2.outAnaValue(6) > ValueLoadComCH2.Maximum Then DATA_2.outAnaValue(6) = ValueLoadComCH2.Maximum
            ValueLoadComCH2.Value = DATA_2.outAnaValue(6)

            If DATA_2.outAnaValue(5) > UpDownOut2High.Maximum Then DATA_2.outAnaValue(5) = UpDownOut2High.Maximum

            UpDownOut2Low.Value = DATA_2.outAnaValue(4)

            UpDownOut2High.Value = DATA_2.outAnaValue(5)
            ' Re-applies the preset-input check from expantionInt(3), matching the state the input
            ' section already set.
            If DATA_2.expantionInt(3) = 1 Then
                PresetCH2Input.Checked = True
            Else
                PresetCH2Input.Checked = False
            End If
            FixedOutputSignal_2.Value = DATA_2.outAnaValue(3)
            ProcessOut2DegCLow.Value = DATA_2.outAnaValue(0)
            ProcessOut2degChigh.Value = DATA_2.outAnaValue(1)
            segments2.Value = CDec(DATA_2.inputInt(2))
            SlideWireValue_2.Value = DATA_2.mathValue(4)

            ' The value 1 in expantionInt(4) checks fail high, and any other value checks fail
            ' low.
            If DATA_2.expantionInt(4) = 1 Then 'Fail High
                RadioButtonFailHigh_2.Checked = True
                RadioButtonFailLow_2.Checked = False
            Else
                RadioButtonFailHigh_2.Checked = False
                RadioButtonFailLow_2.Checked = True
            End If

            configure_for_input_type(2)
        End If
        ' Reached on every call, including when the load was skipped or a statement failed. The
        ' flag therefore ends False, and both grids are redrawn whichever channel was loaded.
        Globals.loading = False
        Draw_X_Y_Grid1()
        Draw_X_Y_Grid2()
        Exit Sub
DidntWork:

        ' ToolStripWarning is only ever made visible in this file and is never hidden here, so it
        ' stays shown after the first failure.
        Globals.loading = False
        ToolStripWarning.Visible = True

        Resume Next

    End Sub

    ''' <summary>
    ''' Copies the editor controls back into DATA_1 or DATA_2. Nothing is written while
    ''' Globals.loading is True, so controls being filled by ConfigToEditor are not read back
    ''' mid-load.
    ''' </summary>
    Sub EditorToConfig(ByVal channel As Byte)
        ' Same skip-and-warn handling as ConfigToEditor: a failing conversion or row access jumps
        ' to DidntWork, which shows the warning, clears Globals.loading and resumes at the next
        ' statement.
        On Error GoTo DidntWork
        ' Written before the loading check, so DATA_1 gets this 1 on every call, including channel
        ' 2 calls and calls made during a load.
        DATA_1.inputInt(0) = 1
        If Globals.loading = False Then

            ' Channel 1 writes DATA_1 and channel 2 writes DATA_2. Any other number writes nothing
            ' beyond the line above, whereas ConfigToEditor reads DATA_2 for every value other
            ' than 1.
            If channel = 1 Then
                ' The fixed identifier string is stamped into the record on every save.
                DATA_1.inputString = "VALNOTRA1720"
                DATA_1.tag_number = txtTagNumber1.Text
                DATA_1.unitsString = txtIn1ProcessUnits.Text
                ' CInt rounds the Decimal damping values to the nearest integer, with halves going
                ' to the even neighbour, so 2.5 is stored as 2.
                DATA_1.outAnaInt(4) = CInt(Damp_Rise_1.Value)
                DATA_1.outAnaInt(5) = CInt(Damp_Fall_1.Value)
                DATA_1.expansionValue(0) = SensorOffsetCH1degC.Value
                DATA_1.expansionValue(1) = PresetCH1InputC.Value
                ' When no item is selected, SelectedIndex is -1 and -1 is stored. ConfigToEditor
                ' accepts that value when it restores the combo.
                DATA_1.expantionInt(1) = CboRtdSelect_1.SelectedIndex
                DATA_1.expantionInt(2) = cboTcSelect_1.SelectedIndex
                DATA_1.outAnaInt(1) = cboProfileASource.SelectedIndex
                DATA_1.outAnaInt(2) = CboCH1OutputSource.SelectedIndex
                DATA_1.outAnaValue(0) = ProcessOut1degClow.Value
                DATA_1.outAnaValue(1) = ProcessOut1degChigh.Value
                DATA_1.outAnaValue(2) = 0D
                DATA_1.inputInt(2) = CInt(segments1.Value)

                Dim z As Integer
                ' All 48 table entries are zeroed first, so entries beyond the current segment
                ' count never keep values from an earlier save.
                For z = 0 To 47
                    DATA_1.inputLin(z) = 0
                Next
                Dim s As Integer
                Dim c As Byte
                c = 0
                Dim v1, v2 As Decimal
                ' Each grid row s gives one pair: column 0 goes into inputLin(2s) and column 1
                ' into inputLin(2s+1). Example: 3 segments read rows 0 to 2 into entries 0 to 5
                ' and leave 6 to 47 at zero; 24 segments fill all 48.
                For s = 0 To DATA_1.inputInt(2) - 1
                    ' CDec converts the cell's object value. A value that cannot be converted, or
                    ' a row index past the grid's last row, raises the error handled at DidntWork.
                    v1 = CDec(DataGridChannel1.Rows(s).Cells(0).Value)
                    v2 = CDec(DataGridChannel1.Rows(s).Cells(1).Value)
                    DATA_1.inputLin(c) = v1
                    DATA_1.inputLin(c + 1) = v2
                    c = CByte(c + 2)
                Next
                ' Both range values come from helpers called with the segment count just stored in
                ' inputInt(2), converted to Decimal.
                ProcessLowRange1 = CDec(VALNOTRA1750_min_process_1(DATA_1.inputInt(2)))
                ProcessHighRange1 = CDec(VALNOTRA1750_max_process_1(DATA_1.inputInt(2)))
                DATA_1.mathValue(4) = SlideWireValue_1.Value
                ' Zeroed here, but the value that remains is the FixedOutputSignal_1 value written
                ' a few lines below.
                DATA_1.outAnaValue(3) = 0D
                ' Stores 0 for mA and 1 for volts. ConfigToEditor treats any nonzero code as
                ' volts.
                If RadButtOut1mA.Checked = True Then
                    DATA_1.outAnaInt(0) = 0
                Else
                    DATA_1.outAnaInt(0) = 1
                End If
                DATA_1.outAnaValue(4) = upDownOut1Low.Value
                DATA_1.outAnaValue(5) = UpDownOut1High.Value
                DATA_1.inputInt(0) = 1
                DATA_1.outAnaValue(6) = ValueLoadComCH1.Value
                DATA_1.outAnaValue(3) = FixedOutputSignal_1.Value
                ' The preset-input, fixed-output and fail-high flags are stored as 1 or 0, the
                ' values ConfigToEditor tests against 1.
                If PresetCH1Input.Checked = True Then
                    DATA_1.expantionInt(3) = 1
                Else
                    DATA_1.expantionInt(3) = 0
                End If
                If PresetFixedOut_1.Checked = True Then
                    DATA_1.outAnaInt(3) = 1
                Else
                    DATA_1.outAnaInt(3) = 0
                End If

                If RadioButtonFailHigh_1.Checked = True Then
                    DATA_1.expantionInt(4) = 1
                Else
                    DATA_1.expantionInt(4) = 0
                End If

            Else

                If channel = 2 Then
                    ' Mirrors the channel 1 save for DATA_2 and the _2 controls, using the same
                    ' encodings.
                    DATA_2.inputString = "VALNOTRA1720"
                    DATA_2.tag_number = txtTagNumber2.Text
                    DATA_2.unitsString = txtIn2Processunits.Text
                    DATA_2.expantionInt(1) = cboRtdSelect_2.SelectedIndex
                    DATA_2.expantionInt(2) = cboTCSelect_2.SelectedIndex
                    DATA_2.outAnaInt(4) = CInt(Damp_rise_2.Value)
                    DATA_2.outAnaInt(5) = CInt(Damp_Fall_2.Value)
                    DATA_2.expansionValue(0) = SensorOffsetCH2degC.Value
                    DATA_2.expansionValue(1) = PresetCH2InputC.Value
                    ' DATA_2.inputInt(1) is reset to 0 only in this branch.
                    DATA_2.inputInt(1) = 0
                    DATA_2.outAnaInt(1) = cboProfileBSource.SelectedIndex
                    DATA_2.outAnaInt(2) = CboCH2OutputSource.SelectedIndex
                    DATA_2.outAnaValue(0) = ProcessOut2DegCLow.Value
                    DATA_2.outAnaValue(1) = ProcessOut2degChigh.Value
                    DATA_2.outAnaValue(2) = 0D
                    DATA_2.outAnaValue(3) = 0D
                    DATA_2.inputInt(2) = CInt(segments2.Value)

                    Dim z As Integer
                    For z = 0 To 47
                        DATA_2.inputLin(z) = 0
                    Next
                    Dim s As Integer
                    Dim c As Byte
                    c = 0
                    Dim v1, v2 As Decimal
                    ' Same pair layout as channel 1, read from DataGridChannel2 into
                    ' DATA_2.inputLin.
                    For s = 0 To DATA_2.inputInt(2) - 1
                        v1 = CDec(DataGridChannel2.Rows(s).Cells(0).Value)
                        v2 = CDec(DataGridChannel2.Rows(s).Cells(1).Value)
                        DATA_2.inputLin(c) = v1
                        DATA_2.inputLin(c + 1) = v2
                        c = CByte(c + 2)
                    Next

                    DATA_2.mathValue(4) = SlideWireValue_2.Value

                    If RadButtOut2mA.Checked = True Then
                        DATA_2.outAnaInt(0) = 0
                    Else
                        DATA_2.outAnaInt(0) = 1
                    End If
                    DATA_2.outAnaValue(4) = UpDownOut2Low.Value
                    DATA_2.outAnaValue(5) = UpDownOut2High.Value
                    DATA_2.outAnaValue(6) = ValueLoadComCH2.Value
                    DATA_2.inputInt(0) = 1
                    ' This FixedOutputSignal_2 value replaces the zero written into outAnaValue(3)
                    ' above.
                    DATA_2.outAnaValue(3) = FixedOutputSignal_2.Value
                    If PresetCH2Input.Checked = True Then
                        DATA_2.expantionInt(3) = 1
                    Else
                        DATA_2.expantionInt(3) = 0
                    End If
                    If PresetFixedOut_2.Checked = True Then
                        DATA_2.outAnaInt(3) = 1
                    Else
                        DATA_2.outAnaInt(3) = 0
                    End If
                    ' The value 1 records fail high and 0 records fail low, matching the test in
                    ' ConfigToEditor.
                    If RadioButtonFailHigh_2.Checked = True Then
                        DATA_2.expantionInt(4) = 1
                    Else
                        DATA_2.expantionInt(4) = 0
                    End If
                End If
            End If
        End If
        Exit Sub
DidntWork:

        ' Clearing the flag here means the statements after a failure, and any later calls, run
        ' with Globals.loading False.
        Globals.loading = False
        ToolStripWarning.Visible = True

        Resume Next

    End Sub

End Class
