' Manages this device form's open/close lifecycle and copies the device configuration into the
' editor controls. Load resets the controls, shows only the single-channel tab and calls
' ConnectToHID with the loading flag held True. A user close is cancelled: the form stops its
' timers, drops the HID link, hides itself and reshows CallingForm. Any other close reaches
' FormClosed, which also returns the DVM instrument to local control and closes both serial ports.
' ConfigToEditor reads the shared DATA_VALNOTRA160 record, setting each numeric control's limits
' from its channel source before loading the stored values.
Imports System.Threading
Imports System.IO.Ports
Imports System.Windows
Imports System.Windows.Forms
Imports System.Management

'Device settings
Partial Public Class VALNOTRA160
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs only when a close was not cancelled, which in practice means any close reason other
    ''' than UserClosing, since FormClosing cancels those. This is the only place the serial ports
    ''' are closed.
    ''' </summary>
    Private Sub VALNOTRA160_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        'This function performes that following action:
        '*Disconnect from the device

        '     close the device

        HIDDLLInterface.DisconnectFromHID()
        Timer1.Enabled = False
        Timerscan.Enabled = False

        'Clean close DVM
        If DVM_Port.IsOpen = True Then
            ' Standard SCPI commands, each ending in CR LF, sent while the port is still open:
            ' *RST resets the instrument, *CLS clears its status, and SYST:LOC hands it back to
            ' front-panel control.
            DVM_Port.Write("*RST" & vbCrLf)
            DVM_Port.Write("*CLS" & vbCrLf)
            DVM_Port.Write("SYST:LOC" & vbCrLf)
            DVM_Port.Close()
        End If

        'Clean close Relay_Port
        If Relay_Port.IsOpen = True Then
            ' Waits 20 ms before closing; the port is closed only when it is open.
            Thread.Sleep(20)
            Relay_Port.Close()
        End If

    End Sub

    Private Sub VALNOTRA160_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' For closes other than UserClosing, the handler exits without cancelling, so the form
        ' really closes and FormClosed does the cleanup.
        If e.CloseReason <> System.Windows.Forms.CloseReason.UserClosing Then Exit Sub
        ' The form object survives a user close and is only hidden. Because of that, the timers
        ' and HID link are stopped here, but the DVM and relay ports are left open.
        e.Cancel = True
        Timer1.Enabled = False
        Timerscan.Enabled = False

        HIDDLLInterface.DisconnectFromHID()
        Me.Hide()


        ' Returns to the form that opened this one. Clearing the reference afterwards means a
        ' later close will not show it again.
        If Not (IsNothing(CallingForm) = True) Then CallingForm.Show()

        CallingForm = Nothing


    End Sub

    Private Sub VALNOTRA160_HandleCreated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleCreated
    End Sub

    Private Sub VALNOTRA160_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The calibration tables and their raw copy (the 128 bytes of the calibration block), sized as on VALNOTRA1750.
        ReDim CAL_1.CalValue(15), CAL_2.CalValue(15), cal_hex_buffer(127)


        'This function called when the device driver form load. 
        'It performes that following action:
        '-Clears and sets up all the controls on the form 

        'Tooltip text
        Dim ToolTips As ToolTip = New ToolTip()
        ' Before any device is found, the caption and type box show only the model name.
        Me.Text = VALNOTRA160_MODEL

        TextBoxType.Text = VALNOTRA160_MODEL & " No Device Connected"
        TabControl2.SelectTab(TabA) 'hides calibration screen

        channel_select.Text = "S"
        channel_select.Visible = True


        ' These flags choose which tab pages the block below re-adds, and both are reset to 0 once
        ' used. With SingTb 1 and DualTb 0, only SingTab ends up in TabControl1.
        SingTb = 1 'we always load the "single" tabs

        DualTb = 0 'obviosly we look for if there are more then 1 connected


        ' Housekeeping code

        PanelCorrectRH.Visible = False

        ' Both pages are removed first, so re-adding gives exactly the flagged set without
        ' duplicates.
        TabControl1.TabPages.Remove(DualTab)
        TabControl1.TabPages.Remove(SingTab)

        If SingTb = 1 Then
            TabControl1.TabPages.Add(SingTab)
            SingTb = 0
        End If
        If DualTb = 1 Then
            TabControl1.TabPages.Add(DualTab)
            DualTb = 0
        End If
        'Different code for different devices

        'Code to activate Calibration menue item 
        If CALIBRATION_ON = False Then
            Calibration.Visible = False
        Else
            Calibration.Visible = True

        End If


        If Help_ON = True Then
            ToolStripButtonHelp.Visible = True
        Else
            ToolStripButtonHelp.Visible = False
        End If


        ' DefaultToEditor is called here and again after ScanRate is set below.
        Call DefaultToEditor()

        CALIBRATION_ON = False 'ensures we don't end up with the cal screen open on load  
        PanelCalibration.Visible = False
        PanelAutoCal.Visible = False

        loading = True 'stops the screen updateting untill we're done

        PanelLink4.BackColor = Color.WhiteSmoke 'tidies up the controls

        ' TabControl2 ends on index 1, whatever TabA was selected above.
        TabControl2.SelectTab(1)

        PanelLink2.BackColor = Color.WhiteSmoke
        PanelLink3.BackColor = Color.WhiteSmoke
        PanelLink1.BackColor = Color.WhiteSmoke

        ' Read and Write are visible but start disabled.
        ToolStripButtonWrite.Enabled = False
        ToolStripButtonWrite.Visible = True
        ToolStripButtonRead.Enabled = False
        ToolStripButtonRead.Visible = True

        ToolStripButtonScan.Visible = False
        READPROCESS.Enabled = False
        READPROCESS.Visible = False

        CH1_Out_Panel.Visible = False
        Ch2_out_panel.Visible = False
        Panel_sensor_data.Visible = False

        ToolStripWarning.Visible = False

        PanelTag.Visible = False
        PanelOffset.Visible = False



        ' Tooltips for the scan rate and the start/stop recording buttons.
        ToolTips.SetToolTip(ScanRate, "Select or enter desired record update period in minutes")
        ToolTips.SetToolTip(ButtonScreen, "Start recording - Begin recording data.")
        ToolTips.SetToolTip(ButtonHalt, "Stop recording - Stop recording data.")

        CHANNELS = " Single Channel"

        ScanRate.Value = 1

        Call DefaultToEditor()
        ' Starts from a disconnected state before ConnectToHID searches for a device, with loading
        ' still True.
        ConnectedTodevice = False

        ConnectToHID(Me) 'searches for attached device

        loading = False

        ' Clears the USB busy flag once the connection attempt has returned.
        USB_Busy = False


        PanelMonitor.Visible = False

        ToolStripWarning.Text = ""

    End Sub

    ''' <summary>
    ''' Copies DATA_VALNOTRA160 into the editor controls, showing ToolStripWarning while it runs.
    ''' For each output, a source of 0 (temperature) and any other source (dew point/Rh) select
    ''' different limits. The current Value is clamped before Minimum and Maximum change, and the
    ''' stored values are loaded only after all limits are set. This order matters because
    ''' NumericUpDown throws when Value is set outside Minimum..Maximum.
    ''' </summary>
    Public Sub ConfigToEditor()



        ToolStripWarning.Visible = True

        'Needs to initate variable in order for it to have the correct parameters
        If DATA_VALNOTRA160.CH1_Source(0) = 0 Then 'Temperature

            ' Clamp example: a value of 120 becomes 100, and -5 becomes 0. Ch1Lowrange still gets
            ' a Minimum of -30 in both branches, while Ch1HighRange gets 0 for temperature and -30
            ' otherwise.
            If Ch1Lowrange.Value < 0 Then Ch1Lowrange.Value = 0
            If Ch1Lowrange.Value > 100 Then Ch1Lowrange.Value = 100
            If Ch1HighRange.Value > 100 Then Ch1HighRange.Value = 100
            If Ch1HighRange.Value < 0 Then Ch1HighRange.Value = 0

            Ch1Lowrange.Minimum = -30
            Ch1HighRange.Minimum = 0
            Ch1Lowrange.Maximum = 100
            Ch1HighRange.Maximum = 100


        Else 'Dew point/Rh

            If Ch1Lowrange.Value < -30 Then Ch1Lowrange.Value = -30
            If Ch1Lowrange.Value > 100 Then Ch1Lowrange.Value = 100
            If Ch1HighRange.Value > 100 Then Ch1HighRange.Value = 100
            If Ch1HighRange.Value < -30 Then Ch1HighRange.Value = -30

            Ch1Lowrange.Minimum = -30
            Ch1HighRange.Minimum = -30
            Ch1Lowrange.Maximum = 100
            Ch1HighRange.Maximum = 100


        End If

        ' present in RH and Temperature
        If DATA_VALNOTRA160.config_ints(2) = 0 Then
            PresetRH.Checked = False
            NumericUpDownPreset_RH.Visible = False
        Else
            PresetRH.Checked = True
            NumericUpDownPreset_RH.Visible = True
        End If

        If DATA_VALNOTRA160.config_ints(6) = 0 Then
            Preset_Ta.Checked = False
            NumericUpDownPreset_Ta.Visible = False
        Else
            Preset_Ta.Checked = True
            NumericUpDownPreset_Ta.Visible = True
        End If

        'Loop 2 
        If DATA_VALNOTRA160.CH2_Source(0) = 0 Then 'Temperature

            ' Loops 2 to 5 follow the same pattern on CH2_Source(0..3): 0..100 for temperature,
            ' otherwise -30..100, for both the low and high controls.
            If LK1LowRange.Value < 0 Then LK1LowRange.Value = 0
            If LK1LowRange.Value > 100 Then LK1LowRange.Value = 100
            If LK1HighRange.Value > 100 Then LK1HighRange.Value = 100
            If LK1HighRange.Value < 0 Then LK1HighRange.Value = 0

            LK1LowRange.Minimum = 0
            LK1HighRange.Minimum = 0
            LK1LowRange.Maximum = 100
            LK1HighRange.Maximum = 100


        Else 'Dew point/Rh

            If LK1LowRange.Value < -30 Then LK1LowRange.Value = -30
            If LK1LowRange.Value > 100 Then LK1LowRange.Value = 100
            If LK1HighRange.Value > 100 Then LK1HighRange.Value = 100
            If LK1HighRange.Value < -30 Then LK1HighRange.Value = -30

            LK1LowRange.Minimum = -30
            LK1HighRange.Minimum = -30
            LK1LowRange.Maximum = 100
            LK1HighRange.Maximum = 100


        End If

        'Loop 3 
        If DATA_VALNOTRA160.CH2_Source(1) = 0 Then 'Temperature

            If LK2LowRange.Value < 0 Then LK2LowRange.Value = 0
            If LK2LowRange.Value > 100 Then LK2LowRange.Value = 100
            If LK2HighRange.Value > 100 Then LK2HighRange.Value = 100
            If LK2HighRange.Value < 0 Then LK2HighRange.Value = 0

            LK2LowRange.Minimum = 0
            LK2HighRange.Minimum = 0
            LK2LowRange.Maximum = 100
            LK2HighRange.Maximum = 100


        Else 'Dew point/Rh

            If LK2LowRange.Value < -30 Then LK2LowRange.Value = -30
            If LK2LowRange.Value > 100 Then LK2LowRange.Value = 100
            If LK2HighRange.Value > 100 Then LK2HighRange.Value = 100
            If LK2HighRange.Value < -30 Then LK2HighRange.Value = -30

            LK2LowRange.Minimum = -30
            LK2HighRange.Minimum = -30
            LK2LowRange.Maximum = 100
            LK2HighRange.Maximum = 100


        End If

        'Loop 4 
        If DATA_VALNOTRA160.CH2_Source(2) = 0 Then 'Temperature

            If LK3LowRange.Value < 0 Then LK3LowRange.Value = 0
            If LK3LowRange.Value > 100 Then LK3LowRange.Value = 100
            If LK3HighRange.Value > 100 Then LK3HighRange.Value = 100
            If LK3HighRange.Value < 0 Then LK3HighRange.Value = 0

            LK3LowRange.Minimum = 0
            LK3HighRange.Minimum = 0
            LK3LowRange.Maximum = 100
            LK3HighRange.Maximum = 100


        Else 'Dew point/Rh

            If LK3LowRange.Value < -30 Then LK3LowRange.Value = -30
            If LK3LowRange.Value > 100 Then LK3LowRange.Value = 100
            If LK3HighRange.Value > 100 Then LK3HighRange.Value = 100
            If LK3HighRange.Value < -30 Then LK3HighRange.Value = -30

            LK3LowRange.Minimum = -30
            LK3HighRange.Minimum = -30
            LK3LowRange.Maximum = 100
            LK3HighRange.Maximum = 100


        End If

        'Loop 5 
        If DATA_VALNOTRA160.CH2_Source(3) = 0 Then 'Temperature

            If LK4LowRange.Value < 0 Then LK4LowRange.Value = 0
            If LK4LowRange.Value > 100 Then LK4LowRange.Value = 100
            If LK4HighRange.Value > 100 Then LK4HighRange.Value = 100
            If LK4HighRange.Value < 0 Then LK4HighRange.Value = 0

            LK4LowRange.Minimum = 0
            LK4HighRange.Minimum = 0
            LK4LowRange.Maximum = 100
            LK4HighRange.Maximum = 100


        Else 'Dew point/Rh

            If LK4LowRange.Value < -30 Then LK4LowRange.Value = -30
            If LK4LowRange.Value > 100 Then LK4LowRange.Value = 100
            If LK4HighRange.Value > 100 Then LK4HighRange.Value = 100
            If LK4HighRange.Value < -30 Then LK4HighRange.Value = -30

            LK4LowRange.Minimum = -30
            LK4HighRange.Minimum = -30
            LK4LowRange.Maximum = 100
            LK4HighRange.Maximum = 100


        End If

        ' Each source code is used directly as a combo box index, so it must be below that box's
        ' item count or the assignment throws.
        Lk1Source.SelectedIndex = DATA_VALNOTRA160.CH2_Source(0)
        Lk2Source.SelectedIndex = DATA_VALNOTRA160.CH2_Source(1)
        Lk3Source.SelectedIndex = DATA_VALNOTRA160.CH2_Source(2)
        Lk4Source.SelectedIndex = DATA_VALNOTRA160.CH2_Source(3)

        ' Format rounds to one decimal as a string, which is converted back to Decimal for Value.
        ' For example, 12.345 becomes "12.3" and then 12.3. A stored value outside the limits set
        ' above would throw here.
        LK1LowRange.Value = Format(DATA_VALNOTRA160.CH2_low_Range(0), "0.0")
        LK1HighRange.Value = Format(DATA_VALNOTRA160.CH2_High_Range(0), "0.0")
        LK1ErrorSignal.Value = Format(DATA_VALNOTRA160.CH2_Error_Signal(0), "0.0")

        LK2LowRange.Value = Format(DATA_VALNOTRA160.CH2_low_Range(1), "0.0")
        LK2HighRange.Value = Format(DATA_VALNOTRA160.CH2_High_Range(1), "0.0")
        LK2ErrorSignal.Value = Format(DATA_VALNOTRA160.CH2_Error_Signal(1), "0.0")

        LK3LowRange.Value = Format(DATA_VALNOTRA160.CH2_low_Range(2), "0.0")
        LK3HighRange.Value = Format(DATA_VALNOTRA160.CH2_High_Range(2), "0.0")
        LK3ErrorSignal.Value = Format(DATA_VALNOTRA160.CH2_Error_Signal(2), "0.0")

        LK4LowRange.Value = Format(DATA_VALNOTRA160.CH2_low_Range(3), "0.0")
        LK4HighRange.Value = Format(DATA_VALNOTRA160.CH2_High_Range(3), "0.0")
        LK4ErrorSignal.Value = Format(DATA_VALNOTRA160.CH2_Error_Signal(3), "0.0")

        ' Channel 1's source is applied after its limits were chosen from the same CH1_Source(0)
        ' at the top.
        CH1OutputSelect.SelectedIndex = DATA_VALNOTRA160.CH1_Source(0)

        Ch1Lowrange.Value = Format(DATA_VALNOTRA160.CH1_low_Range(0), "0.0")
        Ch1HighRange.Value = Format(DATA_VALNOTRA160.CH1_High_Range(0), "0.0")
        Ch1ErrorSignal.Value = Format(DATA_VALNOTRA160.CH1_Error_Signal(0), "0.0")

        txtTagNumber1.Text = DATA_VALNOTRA160.Tag

        ' The offsets are read from input_config_floats entries 0 and 2, and the RH and Ta preset
        ' values from entries 4 and 5.
        HumidityOffset.Value = Format(DATA_VALNOTRA160.input_config_floats(0), "0.0")

        TemperatureOffset.Value = Format(DATA_VALNOTRA160.input_config_floats(2), "0.0")

        NumericUpDownPreset_RH.Value = Format(DATA_VALNOTRA160.input_config_floats(4), "0.0")

        NumericUpDownPreset_Ta.Value = Format(DATA_VALNOTRA160.input_config_floats(5), "0.0")

        ' The warning is hidden again only when every assignment above completes.
        ToolStripWarning.Visible = False

    End Sub


End Class
