' Form event handling for a device configuration window. On load it sets up tooltips and hides the
' panels and toolbar controls, then fills the editor with a default configuration. A repeating
' timer polls for a USB configurator under two serial names and enables or hides the read, write
' and scan controls to match. A user close is cancelled and turned into hiding the form, stopping
' both timers, closing the port and showing the calling form. The shared flags loading and
' connection, together with the CON configuration record, carry state between these handlers.
Partial Public Class VALNOTRA206TC
    Inherits System.Windows.Forms.Form

    Public WithEvents txtCal0_0mV As System.Windows.Forms.TextBox

    ''' <summary>
    ''' FormClosed repeats the timer stop and port close, so they also happen when a close was not
    ''' cancelled by FormClosing.
    ''' </summary>
    Private Sub VALNOTRA206TC_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Timer1.Enabled = False
        Timerscan.Enabled = False
        USB_FTDI.Close_Port()
    End Sub
    Private Sub VALNOTRA206TC_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only a user close is cancelled; for any other close reason the form closes for real. In
        ' every case the timers stop, the port closes and the caller is shown again.
        If e.CloseReason = CloseReason.UserClosing Then e.Cancel = True
        Timerscan.Enabled = False
        Timer1.Enabled = False
        USB_FTDI.Close_Port()
        Me.Hide()
        If Not IsNothing(CallingForm) Then
            CallingForm.Show()
        End If
        ' CallingForm is cleared after it is shown, so a later close will not show that same form
        ' again.
        CallingForm = Nothing
    End Sub
    Private Sub VALNOTRA206TC_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        panelPrinterList.Visible = False

        If HELP_ON = True Then
            Help.Visible = True
        Else
            Help.Visible = False
        End If

        If CALIBRATION_ON = False Then
            Calibration.Visible = False
        Else
            Calibration.Visible = True
        End If
        PanelCal.Visible = False
        Me.Text = VALNOTRA206TC_MODEL & " " & VALNOTRA206TC_TITLE
        Dim tooltip1 As New ToolTip
        Warning.Visible = True

        tooltip1.SetToolTip(cboTypeEdit, " Select Input signal/sensor type ")
        tooltip1.SetToolTip(cboUnitsEdit, " Select units ")
        tooltip1.SetToolTip(txtSignalRangeLow, " Low scale temperature/signal ")
        tooltip1.SetToolTip(txtSignalRangeHigh, " High scale temperature/signal ")
        tooltip1.SetToolTip(LowRange, "Select or enter low range temperature/process value for 4mA output")
        tooltip1.SetToolTip(HighRange, "Select or enter high range temperature/process value for 20mA output")
        tooltip1.SetToolTip(ErrorSignal, "Select either upscale or downscale error signal on sensor failure")
        tooltip1.SetToolTip(ButtonScreen, "Start recording - Begin recording data.")
        tooltip1.SetToolTip(ButtonHalt, "Stop recording - Stop recording data.")

        ' loading stays True while the controls are set up, including the combo box indexes
        ' assigned below. It is cleared before DefaultToEditor runs.
        loading = True
        SensorOffset.Visible = False
        lblsensoroffset.Visible = False
        Timerscan.Enabled = False
        Me.Cursor = Cursors.Default
        ' Timer1 starts the device poll. Read, write and scan stay disabled until a tick finds a
        ' configurator.
        Timer1.Enabled = True

        tooltip1.SetToolTip(ScanRate, "Select or enter desired record update period in minutes")
        ScanRate.Value = 1

        PanelMonitor.Visible = False
        ButtonHalt.Visible = False
        ButtonScreen.Visible = False
        ButtonScreen.BackColor = Color.LightGray

        ScanRate.Value = 1

        ToolStripButtonScan.Visible = False
        ToolStripButtonWrite.Enabled = False
        ToolStripButtonWrite.Visible = True
        ToolStripButtonRead.Enabled = False
        ToolStripButtonRead.Visible = True
        ToolStripSeparator1.Visible = False
        ToolStripSeparator2.Visible = False
        READPROCESS.Enabled = False
        READPROCESS.Visible = False
        ToolStripButtonScan.Visible = False
        ToolStripButtonScan.Enabled = False
        Panel3.Visible = False

        Warning.Visible = False

        cboUnitsEdit.SelectedIndex = 0
        cboTypeEdit.SelectedIndex = 0

        loading = False

        DefaultToEditor()

    End Sub
    ''' <summary>
    ''' Resets CON to a default configuration: range 0 to 1000, and zero trims, setpoints and
    ''' hysteresis. It then passes CON to config_to_editor so the editor controls show these values.
    ''' </summary>
    Public Sub DefaultToEditor()
        CON.tc_code = 0
        CON.up_scale = 1
        CON.units = 0
        CON.model_type = 26
        CON.vout_range = 0
        CON.action_A = 1
        CON.action_B = 1
        CON.spare = 0
        CON.low_range = 0
        CON.high_range = 1000

        CON.low_trim = 0
        CON.high_trim = 0

        CON.setpoint_A = 0
        CON.hyst_A = 0

        CON.setpoint_B = 0
        CON.hyst_B = 0

        config_to_editor()
    End Sub
    Private Sub ProcessToEditor()

        ElectricalSiganl.Text = Format(VALNOTRA1700_PROCESS.elec_value, "###0.000") & " mV "
        Data_1 = Format(VALNOTRA1700_PROCESS.elec_value, "###0.000")
        ' When tc_code is 7, the process variable is shown as millivolts with three decimals. For
        ' any other code it is shown as a temperature with one decimal, in °F when units is above
        ' zero and °C otherwise. For example, 23.456 with units 0 becomes "23.5 °C".
        If CON.tc_code = 7 Then
            ProcessData.Text = Format(VALNOTRA1700_PROCESS.process_variable, "0.000") & " mV "
        Else
            If CON.units > 0 Then
                ProcessData.Text = Format(VALNOTRA1700_PROCESS.process_variable, "0.0") & " °F"
            Else
                ProcessData.Text = Format(VALNOTRA1700_PROCESS.process_variable, "0.0") & " °C"
            End If
        End If

        ' Data_2 always uses one decimal, even when the label above shows three decimals for
        ' tc_code 7.
        Data_2 = Format(VALNOTRA1700_PROCESS.process_variable, "###0.0")
        mAOUT.Text = Format(VALNOTRA1700_PROCESS.ma_out, "###0.000") & " mA "
        Data_3 = Format(VALNOTRA1700_PROCESS.ma_out, "###0.000")

        If CON.units > 0 Then
            ColdJunction.Text = Format(VALNOTRA1700_PROCESS.cj_temp, "0.0") & " °F"

        Else
            ColdJunction.Text = Format(VALNOTRA1700_PROCESS.cj_temp, "0.0") & " °C"
        End If
        Data_4 = Format(VALNOTRA1700_PROCESS.cj_temp, "0.0")
        ' Data_5 through Data_8 are set empty, because this form produces only four values.
        Data_5 = ""
        Data_6 = ""
        Data_7 = ""
        Data_8 = ""
    End Sub
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        ' The timer is switched off while the tick runs, so the USB checks and the 200 ms Sleep
        ' cannot overlap another tick. It is switched back on at the end.
        Timer1.Enabled = False
        ' "USBCON" is tried first, and "USBCON_KOS" only if that check fails. dserial records
        ' which name matched.
        If (USB_FTDI.IsDeviceConnected("USBCON") = FT_ERRORS.FT_OK) Then
            dserial = "USBCON"
            ToolStripButtonWrite.Enabled = True
            ToolStripButtonWrite.Visible = True
            ToolStripButtonRead.Enabled = True
            ToolStripButtonRead.Visible = True

            READPROCESS.Enabled = True
            READPROCESS.Visible = True
            ToolStripButtonScan.Visible = True
            ToolStripButtonScan.Enabled = True
            Panel3.Visible = True
            System.Threading.Thread.Sleep(200)
            ToolStripSeparator1.Visible = True
            ToolStripSeparator2.Visible = True
            ' The connection flag makes "SYNC DEVICE" appear only on the change from disconnected
            ' to connected, not on every tick.
            If connection = False Then
                Warning.Text = "SYNC DEVICE"
                Warning.Visible = True

                connection = True

            End If

        ElseIf (USB_FTDI.IsDeviceConnected("USBCON_KOS") = FT_ERRORS.FT_OK) Then
            dserial = "USBCON_KOS"
            ToolStripButtonWrite.Enabled = True
            ToolStripButtonWrite.Visible = True
            ToolStripButtonRead.Enabled = True
            ToolStripButtonRead.Visible = True

            READPROCESS.Enabled = True
            READPROCESS.Visible = True
            ToolStripButtonScan.Visible = True
            ToolStripButtonScan.Enabled = True
            Panel3.Visible = True
            System.Threading.Thread.Sleep(200)
            ToolStripSeparator1.Visible = True
            ToolStripSeparator2.Visible = True
            If connection = False Then
                Warning.Text = "SYNC DEVICE"
                Warning.Visible = True

                connection = True

            End If

        Else
            ' device is not connected
            dserial = "NO_DEVICE"
            ' Clearing connection means the next successful detection shows the sync warning
            ' again. While no device is found, the port is closed on every tick.
            connection = False
            Warning.Visible = True
            Warning.Text = "NO CONFIGURATOR"
            ToolStripButtonWrite.Enabled = False
            ToolStripButtonWrite.Visible = True
            ToolStripButtonRead.Enabled = False
            ToolStripButtonRead.Visible = True
            READPROCESS.Enabled = False
            READPROCESS.Visible = False
            ToolStripButtonScan.Visible = False
            ToolStripButtonScan.Enabled = False
            Panel3.Visible = False
            ToolStripSeparator1.Visible = False
            ToolStripSeparator2.Visible = False
            USB_FTDI.Close_Port()

        End If

        Timer1.Enabled = True
    End Sub

End Class
