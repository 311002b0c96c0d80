' Sets up the configuration window for a two-channel temperature device and copies each channel's
' stored settings into its editing controls. The Load handler sizes the calibration arrays, shows
' or hides the help and calibration items from HELP_ON and CALIBRATION_ON, and attaches tooltips.
' It then puts every channel control into an RTD, fail-high default state, stores eight switch
' images in pb, calls DefaultToEditor and hands the form to HIDDLLInterface.ConnectToHID.
' ConfigToEditor reads DATA_1 or DATA_2: flag fields decide which control groups are visible,
' value fields fill them, and °C figures are converted to °F. The shared loading flag makes
' ConfigToEditor return at once while set, and the method raises and lowers it around groups of
' control assignments.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Math
Imports System.Runtime.InteropServices
Imports System.Management
Imports System.Data.OleDb

Partial Public Class VALNOTRA1720T
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Puts the form into a fixed start state before DefaultToEditor and the HID connection run, so
    ''' those later steps always begin from the same control settings.
    ''' </summary>
    Private Sub VALNOTRA1720TLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The calibration tables and their raw copy (both channels' 128 bytes), sized as on VALNOTRA1750.
        ReDim CAL_1.CalValue(15), CAL_1.expCalvalue(15), CAL_2.CalValue(15), CAL_2.expCalvalue(15), cal_hex_buffer(255)
        Dim Tip As New ToolTip
        Dim Color As Color
        Dim Hlp_Form As Form

        ' Help button visibility follows HELP_ON only; the calibration item below follows
        ' CALIBRATION_ON the same way.
        If HELP_ON = True Then
            ToolStripButtonHelp.Visible = True
        Else
            ToolStripButtonHelp.Visible = False
        End If

        ' Each New Decimal(15) {} holds 16 elements, indices 0 to 15, and replaces the array the
        ' ReDim above made, so all four tables start as zeroed Decimal arrays.
        CAL_1.CalValue = New Decimal(15) {}
        CAL_1.expCalvalue = New Decimal(15) {}
        CAL_2.CalValue = New Decimal(15) {}
        CAL_2.expCalvalue = New Decimal(15) {}


        If CALIBRATION_ON = False Then
            Calibration.Visible = False
        Else
            Calibration.Visible = True
        End If

        ' One ToolTip instance serves every control here; ShowAlways lets the tips appear even
        ' when this form is not the active window.
        Tip.ShowAlways = True
        Tip.SetToolTip(txtTagNumber1, "Enter CH1 tag Number (up to 20 characters)")
        Tip.SetToolTip(txtTagNumber2, "Enter CH2 tag Number (up to 20 characters)")
        Tip.SetToolTip(RadButtIn1RTD, "Select CH1 as RTD")
        Tip.SetToolTip(RadButtIn1TC, "Select CH1 as thermocouple")
        Tip.SetToolTip(RadButtIn2RTD, "Select CH2 as RTD")
        Tip.SetToolTip(RadButtIn2TC, "Select CH2 as  Thermocouple")
        Tip.SetToolTip(Damp_Rise_1, "Select the required damping in seconds for a rising output signal - range (0 to 250) seconds CH1")
        Tip.SetToolTip(Damp_rise_2, "Select the required damping in seconds for a rising output signal - range (0 to 250) seconds CH2")
        Tip.SetToolTip(Damp_Fall_1, "Select the required damping in seconds for a falling output signal - range (0 to 250) seconds CH1")
        Tip.SetToolTip(Damp_Fall_2, "Select the required damping in seconds for a falling output signal - range (0 to 250) seconds CH2")
        Tip.SetToolTip(PresetCH1Input, "Check to preset CH1 input, then enter preset value in box provided.")
        Tip.SetToolTip(PresetCH2Input, "Check to preset CH2 input, then enter preset value in box provided")
        Tip.SetToolTip(PresetCH1InputC, "Enter CH1 setpoint value in °C")
        Tip.SetToolTip(PresetCH2InputC, "Enter CH2 setpoint value in °C")
        Tip.SetToolTip(PresetCH1InputF, "Enter CH1 setpoint value in °F")
        Tip.SetToolTip(PresetCH2InputF, "Enter CH2 setpoint value in °F")
        Tip.SetToolTip(cboOut1Source, "Select CH1 output temperature signal from maths functions selection")
        Tip.SetToolTip(cboOut2Source, "Select CH2 output temperature signal from maths functions selection")
        Tip.SetToolTip(CboRtdSelect_1, "Select CH1 rtd type")
        Tip.SetToolTip(cboRtdSelect_2, "Select CH2 rtd type")
        Tip.SetToolTip(cboTcSelect_1, "Select CH1 TC type")
        Tip.SetToolTip(cboTCSelect_2, "Select CH2 TC type")
        Tip.SetToolTip(SensorOffsetCH1degC, "Set sensor 1 offset in °C")
        Tip.SetToolTip(SensorOffsetCH2degC, "Set sensor 2 offset in °C")
        Tip.SetToolTip(SensorOffsetCH1degF, "Set sensor 1 offset in °F")
        Tip.SetToolTip(SensorOffsetCH2degF, "Set sensor 2 offset in °F")
        Tip.SetToolTip(ProcessOut1degFlow, "Select or enter CH1 the low scale process output value in °F")
        Tip.SetToolTip(ProcessOut1degFhigh, "Select or enter CH1 the high scale process output value in °F")
        Tip.SetToolTip(ProcessOut2degFlow, "Select or enter CH2 the low scale process output value in °F")
        Tip.SetToolTip(ProcessOut2degFhigh, "Select or enter CH2 the high scale process output value in °F")
        Tip.SetToolTip(ProcessOut1degClow, "Select or enter CH1 the low scale process output value in °C")
        Tip.SetToolTip(ProcessOut1degChigh, "Select or enter CH1 the high scale process output value in °C")
        Tip.SetToolTip(ProcessOut2DegCLow, "Select or enter CH2 the low scale process output value in °C")
        Tip.SetToolTip(ProcessOut2degChigh, "Select or enter CH2 the high scale process output value in °C")
        Tip.SetToolTip(RadButtOut1mA, "Select CH1 mA output signal- full range (0 to 20) mA")
        Tip.SetToolTip(RadButtOut1Volts, "Select CH1 V output signal- full range (0 to 10) V")
        Tip.SetToolTip(upDownOut1Low, "Select or enter CH1 low scale output signal")
        Tip.SetToolTip(UpDownOut1High, "Select or enter CH1 high scale output signal")
        Tip.SetToolTip(RadButtOut2mA, "Select CH2 mA output signal- full range (0 to 20) mA")
        Tip.SetToolTip(RadButtOut2Volts, "Select CH2 V output signal- full range (0 to 10) V")
        Tip.SetToolTip(UpDownOut2Low, "Select or enter CH2 low scale output signal")
        Tip.SetToolTip(UpDownOut2High, "Select or enter CH2 high scale output signal")
        Tip.SetToolTip(PresetFixedOut_1, "Check to preset CH1 output signal, then enter preset value in box provided.")
        Tip.SetToolTip(PresetFixedOut_2, "Check to preset CH2 output signal, then enter preset value in box provided")
        Tip.SetToolTip(FixedOutputSignal_1, "Enter CH1 preset output value ")
        Tip.SetToolTip(FixedOutputSignal_2, "Enter CH2 preset output value ")
        Tip.SetToolTip(ValueLoadComCH1, "Enter CH1 voltage output load in KOhms ")
        Tip.SetToolTip(ValueLoadComCH2, "Enter CH2 voltage output load in KOhms ")
        Tip.SetToolTip(RadioButtonFailHigh_1, "Select output to go to 9999.0 when CH1 fails")
        Tip.SetToolTip(RadioButtonFailHigh_2, "Select output to go to 9999.0 when CH2 fails")
        Tip.SetToolTip(RadioButtonFailLow_1, "Select output to go to -9999.0 when CH1 fails")
        Tip.SetToolTip(RadioButtonFailLow_2, "Select output to go to -9999.0 when CH2 fails")
        ' loading stays True until the switch images are stored, so any call to ConfigToEditor
        ' made while these controls are being set returns without doing anything.
        loading = True

        Tip.SetToolTip(ScanRate, "Select or enter desired record update period in minutes")
        ScanRate.Value = 1
        ' This is the same status item that ConfigToEditor's error label makes visible, so a
        ' failed load shows this text.
        ToolStripWarning.Text = "! Sync Device"
        PanelMonitor.Visible = False
        ButtonHalt.Visible = False
        ButtonScreen.Visible = False
        ButtonScreen.BackColor = Color.LightGray

        ScanRate.Value = 1

        ToolStripButtonScan.Visible = False


        Me.Text = Customise.VALNOTRA1720_MODEL & " " & VALNOTRA1720_TITLE
        Me.Text = VALNOTRA1720_TITLE
        ' Write, Read, the user default item and the file menu all start disabled; nothing in this
        ' handler enables them.
        ButtonWrite.Enabled = False
        ButtonWrite.Visible = True


        ButtonRead.Enabled = False

        User_default.Visible = True
        User_default.Enabled = False

        ButtonRead.Visible = True
        DropDownMenuFile.Visible = True
        DropDownMenuFile.Enabled = False
        READPROCESS.Enabled = False
        READPROCESS.Visible = False
        ' Both inputs default to RTD: the RTD combos are shown at index 0, and the hidden TC
        ' combos are also set to index 0, so switching to thermocouple later shows the first
        ' entry.
        RadButtIn1RTD.Checked = True

        RadButtIn2RTD.Checked = True
        CH1InputData.Visible = False
        CH2InputData.Visible = False
        CboRtdSelect_1.Visible = True

        CboRtdSelect_1.SelectedIndex = 0
        cboRtdSelect_2.Visible = True

        cboRtdSelect_2.SelectedIndex = 0
        cboTcSelect_1.Visible = False
        cboTcSelect_1.SelectedIndex = 0
        cboTCSelect_2.Visible = False

        cboTCSelect_2.SelectedIndex = 0

        PresetCH1Input.Checked = False
        PresetCH2Input.Checked = False

        FixedOutputSignal_1.Visible = False
        FixedOutputSignal_2.Visible = False

        PanelCalibration.Visible = False
        DropDownMenuFile.Visible = False
        ' Both channels default to fail high, with the matching fail-low buttons cleared.
        RadioButtonFailHigh_1.Checked = True
        RadioButtonFailHigh_2.Checked = True
        RadioButtonFailLow_2.Checked = False
        RadioButtonFailLow_1.Checked = False


        ' Eight images, pb(0) to pb(7), are kept for later display.
        pb(0) = My.Resources.VALNOTRA1720_SW_1
        pb(1) = My.Resources.VALNOTRA1720_SW_2
        pb(2) = My.Resources.VALNOTRA1720_SW_3
        pb(3) = My.Resources.VALNOTRA1720_SW_4
        pb(4) = My.Resources.VALNOTRA1720_SW_5
        pb(5) = My.Resources.VALNOTRA1720_SW_6
        pb(6) = My.Resources.VALNOTRA1720_SW_7
        pb(7) = My.Resources.VALNOTRA1720_SW_8

        ' loading is cleared before DefaultToEditor runs, so a call from there into ConfigToEditor
        ' is not blocked by its guard.
        loading = False

        DefaultToEditor()

        ' ConnectedTodevice is reset before ConnectToHID receives this form, and USB_Busy is
        ' cleared after the call returns.
        ConnectedTodevice = False
        HIDDLLInterface.ConnectToHID(Me)
        USB_Busy = False

        ' preset and read_switch start at 1 and 0 for each new form.
        preset = 1
        read_switch = 0
    End Sub
    ''' <summary>
    ''' Copies one channel's record into its controls: a channel of 1 uses DATA_1 and the CH1
    ''' controls, and any other value, including 0, uses DATA_2 and the CH2 controls. Visibility is
    ''' set first from the preset flags, then values are loaded.
    ''' </summary>
    Public Sub ConfigToEditor(ByVal channel As Byte)
        ' A failing statement, such as a NumericUpDown value outside its Minimum to Maximum
        ' raising ArgumentOutOfRangeException, jumps to Err_Renamed, which resumes at the next
        ' statement, so one bad field leaves its control unchanged while the rest still load.
        On Error GoTo Err_Renamed

        ' While loading is set, whether during form load or during this method's own fill, a
        ' nested call returns at once and cannot overwrite controls midway.
        If loading = True Then Exit Sub
        If channel = 1 Then
            loading = True
            txtTagNumber1.Text = DATA_1.tag_number
            ' expantionInt(3) = 1 marks the input as preset: sensor type buttons, combos, offset
            ' fields, sensor range label and fail panel are all hidden.
            If DATA_1.expantionInt(3) = 1 Then
                lbl_setpoint_preset_info_1.Text = "Preset"
                PresetCH1Input.Checked = True
                RadButtIn1RTD.Visible = False
                RadButtIn1TC.Visible = False


                ' This branch refreshes the output ranges of both channels, not only channel 1.
                update_output_range(1)
                update_output_range(2)

                CboRtdSelect_1.Visible = False
                cboTcSelect_1.Visible = False


                LabelOffset_1.Visible = False
                SensorOffsetCH1degC.Visible = False
                SensorOffsetCH1degF.Visible = False
                offsetC_1.Visible = False
                offsetf_1.Visible = False
                lblCH1SensorRange.Visible = False
                PanelSensorFail_1.Visible = False
                ' loading is cleared around these radio button changes so anything that checks the
                ' flag reacts to them as usual; it is raised again afterwards.
                loading = False

                ' In preset mode only the radio buttons reflect expantionInt(0), 0 for RTD and
                ' anything else for thermocouple; both sensor combos stay hidden either way.
                If DATA_1.expantionInt(0) = 0 Then
                    RadButtIn1TC.Checked = False
                    CboRtdSelect_1.Visible = False
                    cboTcSelect_1.Visible = False
                Else
                    RadButtIn1TC.Checked = True
                    RadButtIn1RTD.Checked = False
                    CboRtdSelect_1.Visible = False
                    cboTcSelect_1.Visible = False
                End If
                loading = True
            Else
                ' Not preset: the sensor controls are shown, and only the combo matching
                ' expantionInt(0) is made visible.
                PanelSensorFail_1.Visible = True
                lblCH1SensorRange.Visible = True

                PresetCH1Input.Checked = False
                lbl_setpoint_preset_info_1.Text = "Setpoint SP1"
                RadButtIn1RTD.Visible = True
                RadButtIn1TC.Visible = True
                LabelOffset_1.Visible = True

                SensorOffsetCH1degC.Visible = True
                SensorOffsetCH1degF.Visible = True
                offsetC_1.Visible = True
                offsetf_1.Visible = True

                loading = False
                If DATA_1.expantionInt(0) = 0 Then
                    RadButtIn1TC.Checked = False
                    CboRtdSelect_1.Visible = True
                    cboTcSelect_1.Visible = False
                Else
                    RadButtIn1TC.Checked = True
                    RadButtIn1RTD.Checked = False
                    CboRtdSelect_1.Visible = False
                    cboTcSelect_1.Visible = True

                End If
                loading = True

            End If
            ' outAnaInt(3) = 1 means a fixed output: only FixedOutputSignal_1 is shown, and the
            ' source, process range, signal range and damping controls are hidden.
            If DATA_1.outAnaInt(3) = 1 Then
                PresetFixedOut_1.Checked = True
                FixedOutputSignal_1.Visible = True
                cboOut1Source.Visible = False
                ProcessOut1degChigh.Visible = False
                ProcessOut1degClow.Visible = False
                ProcessOut1degFhigh.Visible = False
                ProcessOut1degFlow.Visible = False
                lblto_1.Visible = False
                lblCOut_1.Visible = False
                lblFOut_1.Visible = False
                lblToSigOut_1.Visible = False
                upDownOut1Low.Visible = False
                UpDownOut1High.Visible = False
                lblInfoDamp_1.Visible = False
                lblInfoRise_1.Visible = False
                lblInfoDamp_1.Visible = False
                Damp_Fall_1.Visible = False
                Damp_Rise_1.Visible = False
                lblInfofall_1.Visible = False
            Else
                PresetFixedOut_1.Checked = False
                FixedOutputSignal_1.Visible = False
                cboOut1Source.Visible = True
                ProcessOut1degChigh.Visible = True
                ProcessOut1degClow.Visible = True
                ProcessOut1degFhigh.Visible = True
                ProcessOut1degFlow.Visible = True
                lblInfofall_1.Visible = True
                lblto_1.Visible = True
                lblCOut_1.Visible = True
                lblFOut_1.Visible = True
                lblToSigOut_1.Visible = True
                upDownOut1Low.Visible = True
                UpDownOut1High.Visible = True
                lblInfoDamp_1.Visible = True
                lblInfoRise_1.Visible = True
                lblInfoDamp_1.Visible = True
                Damp_Fall_1.Visible = True
                Damp_Rise_1.Visible = True
            End If

            ' The combo and radio assignments below run with loading cleared, so their change
            ' handling is not suppressed by the flag.
            loading = False
            ' expantionInt(1) is used directly as the RTD combo index; an index outside the
            ' combo's items throws and goes to the error label.
            CboRtdSelect_1.SelectedIndex = DATA_1.expantionInt(1)
            ' A thermocouple index above 12 is rewritten to 0 in DATA_1 itself and a message is
            ' shown; for example, a stored 15 becomes 0 before the combo is set.
            If DATA_1.expantionInt(2) > 12 Then
                DATA_1.expantionInt(2) = 0
                MessageBox.Show("Incorrect thermocouple range set CH1, range set to default type K")
            End If
            cboTcSelect_1.SelectedIndex = DATA_1.expantionInt(2)

            ' The radio state is set again after both visibility branches, so the final checked
            ' pair always matches expantionInt(0).
            If DATA_1.expantionInt(0) = 0 Then
                RadButtIn1TC.Checked = False
                RadButtIn1RTD.Checked = True
            Else
                RadButtIn1TC.Checked = True
                RadButtIn1RTD.Checked = False
            End If
            ' loading is raised again, so the remaining assignments of this channel run with the
            ' flag set.
            loading = True
            ' outAnaInt(0) = 0 selects mA: load compensation is hidden and the scale limits are 0
            ' to 21.5. Any other value selects volts: load compensation is shown, the scale goes
            ' to 10.1 and the fixed output goes to 10.5.
            If DATA_1.outAnaInt(0) = 0 Then
                RadButtOut1mA.Checked = True
                RadButtOut1Volts.Checked = False
                lblLoadCompCH1.Visible = False
                ValueLoadComCH1.Visible = False

                upDownOut1Low.Minimum = 0
                upDownOut1Low.Maximum = 21.5
                UpDownOut1High.Minimum = 0
                UpDownOut1High.Maximum = 21.5

                ' The fixed output is zeroed before its limits change; 0 lies inside both the mA
                ' and volt ranges. Its real value is loaded later from outAnaValue(3).
                FixedOutputSignal_1.Value = 0
                FixedOutputSignal_1.Minimum = 0
                FixedOutputSignal_1.Maximum = 21.5


            Else

                RadButtOut1mA.Checked = False
                RadButtOut1Volts.Checked = True
                lblLoadCompCH1.Visible = True
                ValueLoadComCH1.Visible = True
                upDownOut1Low.Minimum = 0
                upDownOut1Low.Maximum = 10.1
                UpDownOut1High.Minimum = 0
                UpDownOut1High.Maximum = 10.1
                FixedOutputSignal_1.Value = 0
                FixedOutputSignal_1.Minimum = 0
                FixedOutputSignal_1.Maximum = 10.5

            End If

            ' Rise and fall damping come from outAnaInt(4) and (5); the tooltips give their range
            ' as 0 to 250 seconds.
            Damp_Rise_1.Value = DATA_1.outAnaInt(4)
            Damp_Fall_1.Value = DATA_1.outAnaInt(5)
            SensorOffsetCH1degC.Value = DATA_1.expansionValue(0)
            ' An offset is a temperature difference, so it is scaled by 1.8 with no +32: a 5 °C
            ' offset shows as 9 °F.
            SensorOffsetCH1degF.Value = Convert.ToDouble(DATA_1.expansionValue(0)) * 1.8
            PresetCH1InputC.Value = DATA_1.expansionValue(1)
            ' °F is derived from the °C control rather than from DATA_1, so 100 °C shows 212 °F.
            ' If the °C assignment failed, °F follows whatever value that control kept.
            PresetCH1InputF.Value = Convert.ToDouble(PresetCH1InputC.Value) * 1.8 + 32

            cboOut1Source.SelectedIndex = DATA_1.outAnaInt(1)
            ' The clamp writes back into DATA_1.outAnaValue(6), so the record itself changes, not
            ' just the display.
            If DATA_1.outAnaValue(6) > ValueLoadComCH1.Maximum Then DATA_1.outAnaValue(6) = ValueLoadComCH1.Maximum
            ValueLoadComCH1.Value = DATA_1.outAnaValue(6)
            ' Only the high signal value is clamped: in volt mode a stored 20 becomes 10.1 in
            ' DATA_1 before the control is set.
            If DATA_1.outAnaValue(5) > UpDownOut1High.Maximum Then DATA_1.outAnaValue(5) = UpDownOut1High.Maximum
            upDownOut1Low.Value = DATA_1.outAnaValue(4)
            UpDownOut1High.Value = DATA_1.outAnaValue(5)
            FixedOutputSignal_1.Value = DATA_1.outAnaValue(3)
            ProcessOut1degClow.Value = DATA_1.outAnaValue(0)
            ' Process range values convert with °F = °C × 1.8 + 32; a 0 to 400 °C range shows as
            ' 32 to 752 °F.
            ProcessOut1degFlow.Value = Convert.ToDouble(DATA_1.outAnaValue(0)) * 1.8 + 32
            ProcessOut1degChigh.Value = DATA_1.outAnaValue(1)
            ProcessOut1degFhigh.Value = Convert.ToDouble(DATA_1.outAnaValue(1)) * 1.8 + 32
            ' expantionInt(4) = 1 selects fail high; any other value selects fail low.
            If DATA_1.expantionInt(4) = 1 Then
                RadioButtonFailLow_1.Checked = False
                RadioButtonFailHigh_1.Checked = True
            Else
                RadioButtonFailHigh_1.Checked = False
                RadioButtonFailLow_1.Checked = True
            End If

            ' configure_for_input_type runs while loading is still True; the flag is cleared only
            ' after it returns.
            configure_for_input_type(1)
            loading = False

        Else
            ' Mirrors the channel 1 path with DATA_2 and the CH2 controls.
            loading = True
            txtTagNumber2.Text = DATA_2.tag_number
            ' In this preset branch the controls are only hidden and the radio buttons set; no
            ' output range refresh is made here.
            If DATA_2.expantionInt(3) = 1 Then
                lbl_setpoint_preset_info_2.Text = "Preset"
                PresetCH2Input.Checked = True
                RadButtIn2RTD.Visible = False
                RadButtIn2TC.Visible = False
                cboRtdSelect_2.Visible = False
                cboTCSelect_2.Visible = False
                LabelOffset_2.Visible = False
                SensorOffsetCH2degC.Visible = False
                SensorOffsetCH2degF.Visible = False
                offsetC_2.Visible = False
                offsetF_2.Visible = False
                lblCH2SensorRange.Visible = False
                PanelSensorFail_2.Visible = False


                loading = False
                If DATA_2.expantionInt(0) = 0 Then
                    RadButtIn2TC.Checked = False
                    RadButtIn2RTD.Checked = True
                    cboRtdSelect_2.Visible = False
                    cboTCSelect_2.Visible = False
                Else
                    RadButtIn2TC.Checked = True
                    RadButtIn2RTD.Checked = False
                    cboRtdSelect_2.Visible = False
                    cboTCSelect_2.Visible = False
                End If
                loading = True

            Else
                lbl_setpoint_preset_info_2.Text = "Setpoint SP2"
                PresetCH2Input.Checked = False
                RadButtIn2RTD.Visible = True
                RadButtIn2TC.Visible = True
                LabelOffset_2.Visible = True
                SensorOffsetCH2degC.Visible = True
                SensorOffsetCH2degF.Visible = True
                offsetC_2.Visible = True
                offsetF_2.Visible = True
                lblCH2SensorRange.Visible = True
                PanelSensorFail_2.Visible = True


                loading = False
                If DATA_2.expantionInt(0) = 0 Then
                    RadButtIn2TC.Checked = False
                    RadButtIn2RTD.Checked = True
                    cboRtdSelect_2.Visible = True
                    cboTCSelect_2.Visible = False
                Else
                    RadButtIn2TC.Checked = True
                    RadButtIn2RTD.Checked = False
                    cboRtdSelect_2.Visible = False
                    cboTCSelect_2.Visible = True
                End If
                loading = True

            End If
            ' outAnaInt(3) = 1 shows only the fixed output control for CH2, as on channel 1.
            If DATA_2.outAnaInt(3) = 1 Then
                PresetFixedOut_2.Checked = True
                FixedOutputSignal_2.Visible = True
                cboOut2Source.Visible = False
                ProcessOut2degChigh.Visible = False
                ProcessOut2DegCLow.Visible = False
                ProcessOut2degFhigh.Visible = False
                ProcessOut2degFlow.Visible = False
                lblto_2.Visible = False
                lblCOut_2.Visible = False
                lblFOut_2.Visible = False
                lblToSigOut_2.Visible = False
                UpDownOut2Low.Visible = False
                UpDownOut2High.Visible = False
                lblInfoDamp_2.Visible = False
                lblInfoRise_2.Visible = False
                lblInfoDamp_2.Visible = False
                Damp_Fall_2.Visible = False
                Damp_rise_2.Visible = False
                lblInfofall_2.Visible = False
            Else
                PresetFixedOut_2.Checked = False
                FixedOutputSignal_2.Visible = False
                cboOut2Source.Visible = True
                ProcessOut2degChigh.Visible = True
                ProcessOut2DegCLow.Visible = True
                ProcessOut2degFhigh.Visible = True
                ProcessOut2degFlow.Visible = True
                lblto_2.Visible = True
                lblCOut_2.Visible = True
                lblFOut_2.Visible = True
                lblToSigOut_2.Visible = True
                UpDownOut2Low.Visible = True
                UpDownOut2High.Visible = True
                lblInfoDamp_2.Visible = True
                lblInfoRise_2.Visible = True
                lblInfoDamp_2.Visible = True
                Damp_Fall_2.Visible = True
                Damp_rise_2.Visible = True
                lblInfofall_2.Visible = True
            End If
            loading = False
            cboRtdSelect_2.SelectedIndex = DATA_2.expantionInt(1)
            ' Out-of-range thermocouple indexes above 12 are reset to 0 in DATA_2 with a message,
            ' as for channel 1.
            If DATA_2.expantionInt(2) > 12 Then
                DATA_2.expantionInt(2) = 0
                MessageBox.Show("Incorrect thermocouple range set CH2, range set to default type K")
            End If
            cboTCSelect_2.SelectedIndex = DATA_2.expantionInt(2)
            If DATA_2.expantionInt(0) = 0 Then
                RadButtIn2TC.Checked = False
                RadButtIn2RTD.Checked = True
            Else
                RadButtIn2TC.Checked = True
                RadButtIn2RTD.Checked = False
            End If
            loading = True
            ' The mA and volt limits match channel 1: 0 to 21.5, or 0 to 10.1 with the fixed
            ' output up to 10.5.
            If DATA_2.outAnaInt(0) = 0 Then
                RadButtOut2mA.Checked = True
                RadButtOut2Volts.Checked = False
                lblLoadCompCH2.Visible = False
                ValueLoadComCH2.Visible = False

                UpDownOut2Low.Minimum = 0
                UpDownOut2Low.Maximum = 21.5
                UpDownOut2High.Minimum = 0
                UpDownOut2High.Maximum = 21.5
                FixedOutputSignal_2.Value = 0
                FixedOutputSignal_2.Minimum = 0
                FixedOutputSignal_2.Maximum = 21.5

            Else
                RadButtOut2mA.Checked = False
                RadButtOut2Volts.Checked = True
                lblLoadCompCH2.Visible = True
                ValueLoadComCH2.Visible = True
                UpDownOut2Low.Minimum = 0
                UpDownOut2Low.Maximum = 10.1
                UpDownOut2High.Minimum = 0
                UpDownOut2High.Maximum = 10.1
                FixedOutputSignal_2.Value = 0
                FixedOutputSignal_2.Minimum = 0
                FixedOutputSignal_2.Maximum = 10.5
            End If

            cboOut2Source.SelectedIndex = DATA_2.outAnaInt(1)

            Damp_rise_2.Value = DATA_2.outAnaInt(4)

            Damp_Fall_2.Value = DATA_2.outAnaInt(5)

            SensorOffsetCH2degC.Value = DATA_2.expansionValue(0)
            ' The CH2 offset is scaled by 1.8 only, and the preset gets the full 1.8 × °C + 32
            ' conversion from the °C control.
            SensorOffsetCH2degF.Value = Convert.ToDouble(DATA_2.expansionValue(0)) * 1.8
            PresetCH2InputC.Value = DATA_2.expansionValue(1)
            PresetCH2InputF.Value = Convert.ToDouble(PresetCH2InputC.Value) * 1.8 + 32
            cboOut2Source.SelectedIndex = DATA_2.outAnaInt(1)
            ' As on channel 1, clamping overwrites the stored load and high signal values in
            ' DATA_2.
            If DATA_2.outAnaValue(6) > ValueLoadComCH2.Maximum Then DATA_2.outAnaValue(6) = ValueLoadComCH2.Maximum
            ValueLoadComCH2.Value = DATA_2.outAnaValue(6)


            If DATA_2.outAnaValue(5) > UpDownOut2High.Maximum Then DATA_2.outAnaValue(5) = UpDownOut2High.Maximum
            UpDownOut2Low.Value = DATA_2.outAnaValue(4)
            UpDownOut2High.Value = DATA_2.outAnaValue(5)
            ' The preset checkbox is set again from expantionInt(3) with loading raised, repeating
            ' the state chosen in the visibility branch.
            If DATA_2.expantionInt(3) = 1 Then
                PresetCH2Input.Checked = True
            Else
                PresetCH2Input.Checked = False
            End If
            FixedOutputSignal_2.Value = DATA_2.outAnaValue(3)

            ProcessOut2DegCLow.Value = DATA_2.outAnaValue(0)
            ProcessOut2degFlow.Value = Convert.ToDouble(DATA_2.outAnaValue(0)) * 1.8 + 32
            ProcessOut2degChigh.Value = DATA_2.outAnaValue(1)
            ProcessOut2degFhigh.Value = Convert.ToDouble(DATA_2.outAnaValue(1)) * 1.8 + 32
            ' expantionInt(4) = 1 means fail high; any other value means fail low.
            If DATA_2.expantionInt(4) = 1 Then
                RadioButtonFailLow_2.Checked = False
                RadioButtonFailHigh_2.Checked = True
            Else
                RadioButtonFailHigh_2.Checked = False
                RadioButtonFailLow_2.Checked = True
            End If
            ' configure_for_input_type(2) also runs with loading still True.
            configure_for_input_type(2)
            loading = False
        End If

        Exit Sub
' loading is forced False and the warning item shown; after Resume Next the following assignments
' run with the flag cleared until the method next raises it.
Err_Renamed:
        loading = False
        ToolStripWarning.Visible = True
        Resume Next
    End Sub

End Class
