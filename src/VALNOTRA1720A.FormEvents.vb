' Sets up the device configuration window for a two-channel unit and manages its lifetime around a
' USB HID connection. On load, it gives the controls their start values and tooltips, runs
' DefaultToEditor, opens the HID link and fills the thumbnail image array. A user close does not
' destroy the window. It is cancelled, the scan timers and HID link are stopped, and the window is
' hidden with CallingForm shown again. Closes for any other reason go through to FormClosed, which
' repeats the disconnect and timer shutdown. Timer1, Timerscan, CallingForm, loading,
' ConnectedTodevice and USB_Busy are the shared state these handlers touch.
Partial Public Class VALNOTRA1720A
    Inherits System.Windows.Forms.Form

    Private Sub VALNOTRA1720A_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated


    End Sub

    ''' <summary>
    ''' FormClosing sets Cancel on a user close, so this handler runs on an exit or shutdown. It
    ''' repeats the same shutdown steps.
    ''' </summary>
    Private Sub VALNOTRA1720A_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        HIDDLLInterface.DisconnectFromHID()
        Timer1.Enabled = False
        Timerscan.Enabled = False

    End Sub

    Private Sub VALNOTRA1720A_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Only a close started by the user is intercepted. Application exit, system shutdown or a
        ' close from code pass straight through, so the form really closes and FormClosed does the
        ' cleanup.
        If e.CloseReason <> System.Windows.Forms.CloseReason.UserClosing Then Exit Sub
        ' Cancelling keeps this form instance alive, so it can be shown again later with its
        ' settings intact instead of being rebuilt.
        e.Cancel = True
        ' Both timers are stopped before the HID link is closed, so no further tick fires once the
        ' device is disconnected.
        Timer1.Enabled = False
        Timerscan.Enabled = False
        HIDDLLInterface.DisconnectFromHID()

        ' Hiding replaces the cancelled close, so to the user the window still disappears.
        Me.Hide()

        ' Control returns to whichever form opened this one. If none was recorded, the window is
        ' simply hidden.
        If Not IsNothing(CallingForm) Then
            CallingForm.Show()
        End If
        ' The reference is cleared so a later reopen must set CallingForm again. A stale caller is
        ' never reshown.
        CallingForm = Nothing


    End Sub
    ' Connect to the device when the form loads.
    Private Sub VALNOTRA1720ALoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim ToolTip1 As New ToolTip
        ' HELP_ON decides whether the help button is offered at all.
        If HELP_ON = True Then
            ToolStripButtonHelp.Visible = True
        Else
            ToolStripButtonHelp.Visible = False
        End If

        ' Set options for the ToolTip
        ToolTip1.ShowAlways = True
        'Info tips
        ToolTip1.SetToolTip(txtTagNumber1, "Enter CH1 tag Number (up to 20 characters)")
        ToolTip1.SetToolTip(txtTagNumber2, "Enter CH2 tag Number (up to 20 characters)")
        ToolTip1.SetToolTip(RadButtIn1RTD, "Select CH1 as RTD")
        ToolTip1.SetToolTip(RadButtIn1TC, "Select CH1 as thermocouple")
        ToolTip1.SetToolTip(RadButtIn2RTD, "Select CH2 as RTD")
        ToolTip1.SetToolTip(RadButtIn2TC, "Select CH2 as  Thermocouple")
        ToolTip1.SetToolTip(SensorOffsetCH1degC, "Enter sensor offset CH1")
        ToolTip1.SetToolTip(SensorOffsetCH2degC, "Enter sensor offset CH2")
        ToolTip1.SetToolTip(CboRtdSelect_1, "Select RTD sensor type  CH1")
        ToolTip1.SetToolTip(cboRtdSelect_2, "Select RTD sensor type  CH2")
        ToolTip1.SetToolTip(Damp_Rise_1, "Select the required damping in seconds for a rising output signal - range (0 to 250) seconds CH1")
        ToolTip1.SetToolTip(Damp_rise_2, "Select the required damping in seconds for a rising output signal - range (0 to 250) seconds CH2")
        ToolTip1.SetToolTip(Damp_Fall_1, "Select the required damping in seconds for a falling output signal - range (0 to 250) seconds CH1")
        ToolTip1.SetToolTip(Damp_Fall_2, "Select the required damping in seconds for a falling output signal - range (0 to 250) seconds CH2")
        ToolTip1.SetToolTip(PresetCH1Input, "Check to preset CH1 input, then enter preset value in box provided.")
        ToolTip1.SetToolTip(PresetCH2Input, "Check to preset CH2 input, then enter preset value in box provided")
        ToolTip1.SetToolTip(PresetCH1InputC, "Enter CH1 setpoint value ")
        ToolTip1.SetToolTip(PresetCH2InputC, "Enter CH2 setpoint value ")
        ToolTip1.SetToolTip(cboProfileASource, "Select profiler A input signal from table of maths functions")
        ToolTip1.SetToolTip(cboProfileBSource, "Select profiler B input signal from table of maths functions")
        ToolTip1.SetToolTip(CboCH1OutputSource, "Select CH1 output signal from table of maths functions")

        ToolTip1.SetToolTip(CboCH2OutputSource, "Select CH2 output signal from table of maths functions")

        ToolTip1.SetToolTip(segments2, "Select the number of profiler A segments between 4 and 22.")
        ToolTip1.SetToolTip(segments1, "Select the number of profiler B segments between 4 and 22.")
        ToolTip1.SetToolTip(txtIn1ProcessUnits, "Enter profiler A output units, examples % representing power drive, ° representing angle ")
        ToolTip1.SetToolTip(txtIn2Processunits, "Enter profiler B output units, examples % representing power drive, ° representing angle ")

        ' SetToolTip on the same ToolTip replaces a control's earlier text. So these later entries
        ' for the RTD combos, and the offset entries below, are the ones that show.
        ToolTip1.SetToolTip(CboRtdSelect_1, "Select CH1 rtd type")
        ToolTip1.SetToolTip(cboRtdSelect_2, "Select CH2 rtd type")
        ToolTip1.SetToolTip(cboTcSelect_1, "Select CH1 TC type or mV")
        ToolTip1.SetToolTip(cboTCSelect_2, "Select CH2 TC type or mV")
        ToolTip1.SetToolTip(RadioButtonFailHigh_1, "Select output to go to 9999.0 when CH1 fails")
        ToolTip1.SetToolTip(RadioButtonFailHigh_2, "Select output to go to 9999.0 when CH2 fails")
        ToolTip1.SetToolTip(RadioButtonFailLow_1, "Select output to go to -9999.0 when CH1 fails")
        ToolTip1.SetToolTip(RadioButtonFailLow_2, "Select output to go to -9999.0 when CH2 fails")
        ToolTip1.SetToolTip(SensorOffsetCH1degC, "Set sensor 1 offset in °C")
        ToolTip1.SetToolTip(SensorOffsetCH2degC, "Set sensor 2 offset in °C")
        ToolTip1.SetToolTip(RadButtIn1SW, "Select slide wire input")
        ToolTip1.SetToolTip(RadButtIn2SW, "Select slide wire input")
        ToolTip1.SetToolTip(ProcessOut1degClow, "Select or enter CH1 point 1 process output value ")
        ToolTip1.SetToolTip(ProcessOut1degChigh, "Select or enter CH1 point 2 process output value")
        ToolTip1.SetToolTip(ProcessOut2DegCLow, "Select or enter CH2 point 1 process output value")
        ToolTip1.SetToolTip(ProcessOut2degChigh, "Select or enter CH2 point 2 process output value")
        ToolTip1.SetToolTip(RadButtOut1mA, "Select CH1 mA output signal- full range (0 to 20) mA")
        ToolTip1.SetToolTip(RadButtOut1Volts, "Select CH1 V output signal- full range (0 to 10) V")
        ToolTip1.SetToolTip(upDownOut1Low, "Select or enter CH1 point 1 output signal")
        ToolTip1.SetToolTip(UpDownOut1High, "Select or enter CH1 point 2 output signal")
        ToolTip1.SetToolTip(RadButtOut2mA, "Select CH2 mA output signal- full range (0 to 20) mA")
        ToolTip1.SetToolTip(RadButtOut2Volts, "Select CH2 V output signal- full range (0 to 10) V")
        ToolTip1.SetToolTip(UpDownOut2Low, "Select or enter CH2 point 1 output signal")
        ToolTip1.SetToolTip(UpDownOut2High, "Select or enter CH2 point 2 output signal")
        ToolTip1.SetToolTip(PresetFixedOut_1, "Check to preset CH1 output signal, then enter preset value in box provided.")
        ToolTip1.SetToolTip(PresetFixedOut_2, "Check to preset CH2 output signal, then enter preset value in box provided")
        ToolTip1.SetToolTip(FixedOutputSignal_1, "Enter CH1 preset output value ")
        ToolTip1.SetToolTip(FixedOutputSignal_2, "Enter CH2 preset output value ")
        ToolTip1.SetToolTip(ValueLoadComCH1, "Enter CH1 voltage output load in KOhms ")
        ToolTip1.SetToolTip(ValueLoadComCH2, "Enter CH2 voltage output load in KOhms ")


        ' loading stays True while the controls below are given their start values. It is cleared
        ' just before DefaultToEditor runs.
        loading = True

        ToolTip1.SetToolTip(ScanRate, "Select or enter desired record update period in minutes")
        ScanRate.Value = 1
        ToolStripWarning.Text = "! Sync Device"

        sensor_units_1 = "°C"
        sensor_units_2 = "°C"

        ToolTip1.SetToolTip(ButtonScreen, "Start recording - Begin recording data.")
        ToolTip1.SetToolTip(ButtonHalt, "Stop recording - Stop recording data.")


        lbl_Setpoint_preset_info_1.Text = "Preset1"
        lbl_Setpoint_preset_info_2.Text = "Preset2"

        PanelMonitor.Visible = False
        ButtonHalt.Visible = False
        ButtonScreen.Visible = False

        ButtonScreen.BackColor = Color.LightGray
        ScanRate.Value = 1

        ToolStripButtonScan.Visible = False

        Me.Text = VALNOTRA1720_MODEL & " " & VALNOTRA1720_TITLE


        ' This assignment replaces the caption built just above, so the window shows the title
        ' alone.
        Me.Text = VALNOTRA1720_TITLE


        ' Write, Read and User_default start visible but disabled. READPROCESS starts both hidden
        ' and disabled.
        Write.Enabled = False
        Write.Visible = True


        Read.Enabled = False
        Read.Visible = True

        User_default.Visible = True
        User_default.Enabled = False

        READPROCESS.Enabled = False

        READPROCESS.Visible = False

        CH2Data.Visible = False
        CH1Data.Visible = False


        ' Both inputs default to RTD, so the RTD combos are shown and the thermocouple combos
        ' hidden. All four combos still get index 0, so each has a selection when the input type
        ' is switched. Setting index 0 requires each list to hold at least one item.
        RadButtIn1RTD.Checked = True
        RadButtIn2RTD.Checked = True

        CboRtdSelect_1.Visible = True
        CboRtdSelect_1.SelectedIndex = 0
        cboRtdSelect_2.Visible = True
        cboRtdSelect_2.SelectedIndex = 0
        cboTcSelect_1.Visible = False
        cboTcSelect_1.SelectedIndex = 0
        cboTCSelect_2.Visible = False
        cboTCSelect_2.SelectedIndex = 0

        ' Outputs default to mA, preset input and fixed output are off, and the slide-wire fields
        ' are hidden. This matches the RTD input choice above.
        RadButtOut2mA.Checked = True
        RadButtOut1mA.Checked = True

        PresetCH1Input.Checked = False
        PresetCH2Input.Checked = False

        FixedOutputSignal_1.Visible = False
        FixedOutputSignal_2.Visible = False

        SlideWireValue_1.Visible = False
        SlideWireValue_2.Visible = False

        lblslidewire_1.Visible = False
        lblslidewire_2.Visible = False

        ' On sensor failure, both channels default to driving their output high.
        RadioButtonFailHigh_1.Checked = True
        RadioButtonFailHigh_2.Checked = True


        File.Visible = False
        ' loading is cleared before DefaultToEditor, so any control changes it makes run with
        ' loading False.
        loading = False
        DefaultToEditor()
        ' The connected flag is reset before the connection attempt, so it starts False whatever
        ' the attempt leads to.
        ConnectedTodevice = False

        ' The form itself is passed to the HID layer.
        HIDDLLInterface.ConnectToHID(Me)
        ' USB_Busy starts False, so the first USB transfer after load is not blocked by a leftover
        ' busy state.
        USB_Busy = False
        ' Initialize thumbnails, they have indexes ranging from 0 to 7
        pb(0) = My.Resources.VALNOTRA1720_SW_1
        pb(1) = My.Resources.VALNOTRA1720_SW_2
        pb(2) = My.Resources.VALNOTRA1720_SW_3
        pb(3) = My.Resources.VALNOTRA1720_SW_4
        pb(4) = My.Resources.VALNOTRA1720_SW_5
        pb(5) = My.Resources.VALNOTRA1720_SW_6
        pb(6) = My.Resources.VALNOTRA1720_SW_7
        pb(7) = My.Resources.VALNOTRA1720_SW_8

    End Sub

End Class
