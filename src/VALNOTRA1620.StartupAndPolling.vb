' Manages the editor form's startup, shutdown and USB device polling. Load sets which controls are
' shown, disables the device-dependent toolbar items, starts Timer1 and fills the editor with
' defaults through DefaultToEditor, which writes VALNOTRA16x0_CONFIG and then calls
' config_to_editor. Each Timer1 tick asks USB_FTDI for one of four device names in turn. It stores
' the first match in dserial and turns on the read, write and scan controls, or it records
' NO_DEVICE, hides them and closes the port. A user close hides the form rather than disposing it,
' and returns to CallingForm; the dserial and connection fields carry the polling result between
' ticks.
Imports System.Threading

Imports System.Drawing.Printing
Imports System.Math
Partial Public Class VALNOTRA1620
    Inherits System.Windows.Forms.Form

    Public WithEvents txtCal20mA As System.Windows.Forms.TextBox
    Public WithEvents txtCal0mA As System.Windows.Forms.TextBox
    Public WithEvents txtCal50R As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Only closes that FormClosing lets through reach this handler, because user closes are
    ''' cancelled there. It stops both timers so that no tick runs against a closed port.
    ''' </summary>
    Private Sub VALNOTRA1620_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Timer1.Enabled = False
        Timerscan.Enabled = False
        USB_FTDI.Close_Port()

    End Sub

    Private Sub VALNOTRA1620_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only a user close is turned into a hide. Other close reasons fall through and close the
        ' form for real, and FormClosed then does the cleanup.
        If e.CloseReason <> System.Windows.Forms.CloseReason.UserClosing Then Exit Sub
        ' Cancelling keeps the form instance alive, so it can be shown again later and run its
        ' polling afresh.
        e.Cancel = True
        Timerscan.Enabled = False
        Timer1.Enabled = False
        USB_FTDI.Close_Port()

        Me.Hide()

        ' CallingForm is cleared after it is shown, so a later user close with no caller set only
        ' hides this form.
        If IsNothing(CallingForm) = False Then
            CallingForm.Show()
        End If
        CallingForm = Nothing
    End Sub

    Private Sub VALNOTRA1620_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' The Help and Calibration controls are shown or hidden from the global HELP_ON and
        ' CALIBRATION_ON flags each time the form loads.
        If HELP_ON = True Then Help.Visible = True Else Help.Visible = False


        If CALIBRATION_ON = False Then
            Calibration.Visible = False
        Else
            Calibration.Visible = True
        End If

        PanelCal.Visible = False

        Me.Text = VALNOTRA1620_MODEL & " " & VALNOTRA1620_TITLE

        Dim ToolTip1 = New ToolTip

        ToolStripWarning.Visible = True


        ToolTip1.SetToolTip(cboTypeEdit, " Select Input signal/sensor type ")
        ToolTip1.SetToolTip(cboUnitsEdit, " Select units ")
        ToolTip1.SetToolTip(txtSignalRangeLow, " Low scale temperature/signal ")
        ToolTip1.SetToolTip(txtSignalRangeHigh, " High scale temperature/signal ")
        ToolTip1.SetToolTip(LowRange, "Select or enter low ramge temperature/process value for 4mA output")
        ToolTip1.SetToolTip(HighRange, "Select or enter high ramge temperature/process value for 20mA output")
        ToolTip1.SetToolTip(ErrorSignal, "Select either upsacle or downscale error signal on sensor failure")
        ToolTip1.SetToolTip(cboUserTrim, "Set front panel user trim buttons on or off")
        ToolTip1.SetToolTip(OutputRange, "Select output range")
        ToolTip1.SetToolTip(ButtonScreen, "Start recording - Begin recording data.")         'for start recording
        ToolTip1.SetToolTip(ButtonHalt, "Stop recording - Stop recording data.")        'end recording
        ' loading is still True when the two SelectedIndex assignments further down raise their
        ' change events, so handlers can tell those changes apart from user edits.
        loading = True
        Timerscan.Enabled = False
        Me.Cursor = Cursors.Default


        ' Timer1 is a Windows Forms timer, so its first tick cannot run until Load returns.
        ' DefaultToEditor therefore fills the editor before any device check.
        Timer1.Enabled = True ' start dserial scan


        ToolTip1.SetToolTip(ScanRate, "Select or enter desired record update period in minutes")
        ScanRate.Value = 1

        PanelMonitor.Visible = False
        ButtonHalt.Visible = False
        ButtonScreen.Visible = False
        ButtonScreen.BackColor = Color.LightGray
        ScanRate.Value = 1
        ToolStripButtonScan.Visible = False

        ' The device-dependent controls start disabled or hidden. Timer1_Tick enables them only
        ' after a device answers.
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

        ToolStripWarning.Visible = False

        cboUnitsEdit.SelectedIndex = 0
        cboTypeEdit.SelectedIndex = 0
        loading = False

        DefaultToEditor()
    End Sub
    ''' <summary>
    ''' Writes the default configuration into VALNOTRA16x0_CONFIG and then pushes it to the controls, so
    ''' the editor never starts empty. The defaults give a 0 to 100 range, and both setpoints are at
    ''' 100 with a hysteresis of 0.1.
    ''' </summary>
    Sub DefaultToEditor()
        VALNOTRA16x0_CONFIG.tc_code = 8
        VALNOTRA16x0_CONFIG.up_scale = 1
        VALNOTRA16x0_CONFIG.units = 0
        VALNOTRA16x0_CONFIG.model_type = 0
        VALNOTRA16x0_CONFIG.vout_range = 0
        VALNOTRA16x0_CONFIG.action_A = 1
        VALNOTRA16x0_CONFIG.action_B = 1
        VALNOTRA16x0_CONFIG.spare = 0

        VALNOTRA16x0_CONFIG.low_range = 0
        VALNOTRA16x0_CONFIG.high_range = 100
        VALNOTRA16x0_CONFIG.low_trim = 0
        VALNOTRA16x0_CONFIG.high_trim = 0
        VALNOTRA16x0_CONFIG.setpoint_A = 100
        VALNOTRA16x0_CONFIG.hyst_A = 0.1D
        VALNOTRA16x0_CONFIG.setpoint_B = (100)
        VALNOTRA16x0_CONFIG.hyst_B = 0.1D

        config_to_editor()
    End Sub


    Private Sub ProcessToEditor()
        ' Both values are shown to three decimals. For example, 12.3456 shows as "12.346" and 0.5
        ' shows as "0.500", because the 0 before the point keeps a leading zero.
        ElectricalSiganl.Text = Format(VALNOTRA1700_PROCESS.elec_value, "###0.000")
        ProcessData.Text = Format(VALNOTRA1700_PROCESS.process_variable, "###0.000")
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The timer is stopped while the checks and the 200 ms sleep run, so ticks cannot pile up.
        ' It is restarted at the end of every path.
        Timer1.Enabled = False


        ' Devices are checked in a fixed order: VALNOTRA1620, DIN_AMP, TXDIN1620, KOS1620. The first
        ' one that answers sets dserial, and the later names are not checked on that tick.
        If (USB_FTDI.IsDeviceConnected("VALNOTRA1620") = FT_ERRORS.FT_OK) Then
            ' Every matching branch sets the same control state and differs only in the dserial
            ' value, so any change to one branch has to be copied into the other three.
            dserial = "VALNOTRA1620"
            ToolStripButtonWrite.Enabled = True
            ToolStripButtonWrite.Visible = True
            ToolStripButtonRead.Enabled = True
            ToolStripButtonRead.Visible = True
            READPROCESS.Enabled = True
            READPROCESS.Visible = True
            ToolStripButtonScan.Visible = True
            ToolStripButtonScan.Enabled = True

            Panel3.Visible = True


            ' The sleep blocks the UI thread for 200 ms on every tick where a device is found.
            Thread.Sleep(200)

            ToolStripSeparator1.Visible = True
            ToolStripSeparator2.Visible = True
            ' "SYNC DEVICE" appears only on the tick where connection changes from False. It stays
            ' up until the no-device branch resets connection.
            If connection = 0 Then
                ToolStripWarning.Text = "SYNC DEVICE"
                ToolStripWarning.Visible = True
                connection = True
            End If


        Else

            If (USB_FTDI.IsDeviceConnected("DIN_AMP") = FT_ERRORS.FT_OK) Then
                dserial = "DIN_AMP"
                ToolStripButtonWrite.Enabled = True
                ToolStripButtonWrite.Visible = True
                ToolStripButtonRead.Enabled = True
                ToolStripButtonRead.Visible = True
                READPROCESS.Enabled = True
                READPROCESS.Visible = True
                ToolStripButtonScan.Visible = True
                ToolStripButtonScan.Enabled = True

                Panel3.Visible = True


                Thread.Sleep(200)

                ToolStripSeparator1.Visible = True
                ToolStripSeparator2.Visible = True
                If connection = 0 Then
                    ToolStripWarning.Text = "SYNC DEVICE"
                    ToolStripWarning.Visible = True
                    connection = True
                End If
            Else

                If (USB_FTDI.IsDeviceConnected("TXDIN1620") = FT_ERRORS.FT_OK) Then
                    dserial = "TXDIN1620"
                    ToolStripButtonWrite.Enabled = True
                    ToolStripButtonWrite.Visible = True
                    ToolStripButtonRead.Enabled = True
                    ToolStripButtonRead.Visible = True
                    READPROCESS.Enabled = True
                    READPROCESS.Visible = True
                    ToolStripButtonScan.Visible = True
                    ToolStripButtonScan.Enabled = True

                    Panel3.Visible = True


                    Thread.Sleep(200)

                    ToolStripSeparator1.Visible = True
                    ToolStripSeparator2.Visible = True
                    If connection = 0 Then
                        ToolStripWarning.Text = "SYNC DEVICE"
                        ToolStripWarning.Visible = True
                        connection = True
                    End If
                Else

                    If (USB_FTDI.IsDeviceConnected("KOS1620") = FT_ERRORS.FT_OK) Then
                        dserial = "KOS1620"
                        ToolStripButtonWrite.Enabled = True
                        ToolStripButtonWrite.Visible = True
                        ToolStripButtonRead.Enabled = True
                        ToolStripButtonRead.Visible = True
                        READPROCESS.Enabled = True
                        READPROCESS.Visible = True
                        ToolStripButtonScan.Visible = True
                        ToolStripButtonScan.Enabled = True

                        Panel3.Visible = True


                        Thread.Sleep(200)

                        ToolStripSeparator1.Visible = True
                        ToolStripSeparator2.Visible = True
                        If connection = 0 Then
                            ToolStripWarning.Text = "SYNC DEVICE"
                            ToolStripWarning.Visible = True
                            connection = True
                        End If
                    Else

                        ' Read and Write stay visible but disabled, while READPROCESS, scan, the
                        ' separators and Panel3 are hidden. This matches the state that Load sets
                        ' up.
                        dserial = "NO_DEVICE"
                        connection = False
                        ToolStripWarning.Visible = True
                        ToolStripWarning.Text = "NO DEVICE CONNECTED"

                        ToolStripButtonWrite.Enabled = False
                        ToolStripButtonWrite.Visible = True
                        ToolStripButtonRead.Enabled = False
                        ToolStripButtonRead.Visible = True
                        READPROCESS.Enabled = False
                        READPROCESS.Visible = False
                        ToolStripButtonScan.Visible = False
                        ToolStripButtonScan.Enabled = False
                        ToolStripSeparator1.Visible = False
                        ToolStripSeparator2.Visible = False
                        Panel3.Visible = False
                        ' The port is closed on every tick that finds no device, not only when a
                        ' device is first lost.
                        USB_FTDI.Close_Port()


                    End If
                End If
            End If
        End If


        ' Re-enabling the timer here, after all branches, keeps polling going, so plugging in or
        ' removing a device is picked up on a later tick.
        Timer1.Enabled = True


    End Sub

End Class
