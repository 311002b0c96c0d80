' Runs the form's lifecycle: loading sets up the screen, and closing stops the sensor timers and
' the port. On load it sets the title, attaches tooltips, hides the optional panels and buttons,
' starts Timer1 and sets the input units to Hz. Change tracking is cleared and set up while the
' loading flag is raised. A close started by the user is cancelled and the form is hidden, so the
' instance survives and the form that opened it is shown again. Any other close reaches
' FormClosed, which does the same timer and port shutdown.
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Threading
Imports DotNetUpdater
Imports System.Management
Imports comms.USB_FTDI
Imports comms.comms_FTDI

Partial Public Class VALNOTRA1600F
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reached only for closes not started by the user, because user closes are cancelled in
    ''' FormClosing and never get here.
    ''' </summary>
    Private Sub VALNOTRA1600F_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' Both timers are stopped before the port is closed, so no later tick runs against a
        ' closed port.
        Timer1.Enabled = False  'disable timer. data upadtesfrom sensor
        Timerscan.Enabled = False 'scanning at defined interval get current sensor speed and graph etc
        Close_Port()
    End Sub
    Private Sub VALNOTRA1600F_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Only user closes are turned into a hide. Application exit or a system shutdown goes
        ' through, so the process is not kept alive by a hidden form.
        If e.CloseReason <> System.Windows.Forms.CloseReason.UserClosing Then Exit Sub
        ' Cancelling keeps the form and its control values alive for the next Show. The timers and
        ' port still have to be shut down by hand below.
        e.Cancel = True
        Timerscan.Enabled = False 'scaning disbled
        Timer1.Enabled = False  'disable timer. data upadtesfrom sensor
        Close_Port()
        Me.Hide()

        ' Gives control back to the form that opened this one. Clearing CallingForm afterwards
        ' stops a later close from showing a form that no longer owns this one.
        If IsNothing(CallingForm) = False Then CallingForm.show() 'Show CallingForm
        CallingForm = Nothing
    End Sub
    Private Sub VALNOTRA1600F_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The title carries the model and title constants plus the operating mode, which matches
        ' the Hz input units set further down.
        Me.Text = VALNOTRA1600F_MODEL & " " & VALNOTRA1600F_TITLE & " - Operating in advanced frequency mode"

        Dim ToolTip1 As New ToolTip()
        ToolTip1.ShowAlways = True
        ' The text states a 12-character limit, but only this tooltip tells the user about it.
        ToolTip1.SetToolTip(TagNumber, "Enter tag Number (up to 12 characters)")

        ToolTip1.SetToolTip(SignalType_A, "Select sensor signal type")
        ToolTip1.SetToolTip(Excitation_A, "Select Excitation Voltage")
        ToolTip1.SetToolTip(SampleTime_A, "Select the input sampling rate slow 10 readings per second, fast 80 readings per second ")
        ToolTip1.SetToolTip(Divisor_A, "Select the tare process setpoint ")
        ToolTip1.SetToolTip(Factor_A, "Indicates the present tare offset")
        ToolTip1.SetToolTip(SignalInLow_A, "Select or enter sensor low frequency output")
        ToolTip1.SetToolTip(SignalInHigh_A, "Select or enter sensor high frequency output")
        ToolTip1.SetToolTip(ProcessLow_A, "Select or enter process value at sensor low signal")
        ToolTip1.SetToolTip(ProcessHigh_A, "Select or enter process value at sensor high signal")

        ToolTip1.SetToolTip(SignalType_B, "Select sensor signal type")
        ToolTip1.SetToolTip(Excitation_A, "Select Excitation Voltage")
        ToolTip1.SetToolTip(sampletime_B, "Select the input sampling rate slow 10 readings per second, fast 80 readings per second ")
        ToolTip1.SetToolTip(Divisor_B, "Select the tare process setpoint ")
        ToolTip1.SetToolTip(Factor_B, "Indicates the present tare offset")
        ToolTip1.SetToolTip(SignalInLow_B, "Select or enter sensor low frequency output")
        ToolTip1.SetToolTip(SignalInHigh_B, "Select or enter sensor high frequency output")
        ToolTip1.SetToolTip(ProcessLow_B, "Select or enter process value at sensor low signal")
        ToolTip1.SetToolTip(ProcessHigh_B, "Select or enter process value at sensor high signal")
        ToolTip1.SetToolTip(SetPresetA, "To simulate input check Preset box and enter simulted frequency value")
        ToolTip1.SetToolTip(SetPresetB, "To simulate input check Preset box and enter simulted frequency value")

        ToolTip1.SetToolTip(ProcessOutLow, "Select or enter the low scale process output value")
        ToolTip1.SetToolTip(ProcessOutHigh, "Select or enter the high scale process output value")
        ToolTip1.SetToolTip(mAOut, "Select mA output signal- full range (0 to 20) mA")
        ToolTip1.SetToolTip(VoltsOut, "Select V output signal- full range (0 to 10) V")
        ToolTip1.SetToolTip(BipolarVoltsOut, "Select ±V output signal- full range (-10 to 10) V")
        ToolTip1.SetToolTip(SignalOutLow, "Select or enter low scale output signal")
        ToolTip1.SetToolTip(SignalOutHigh, "Select or enter high scale output signal")

        ToolTip1.SetToolTip(ScanRate, "Select or enter desired record update period in minutes")
        ToolTip1.SetToolTip(ButtonScreen, "Start recording - Begin recording data.")
        ToolTip1.SetToolTip(ButtonHalt, "Stop recording - Stop recording data.")

        PresetA.Visible = False
        PresetB.Visible = False

        ' Per the ScanRate tooltip, this is a record period of 1 minute.
        ScanRate.Value = 1

        If HELP_ON = True Then Help.Visible = True Else Help.Visible = False
        If CALIBRATION_ON = False Then Calibration.Visible = False Else Calibration.Visible = True

        PanelCalibration.Visible = False
        ' The loading flag stays raised through clr_update and Set_Update and is lowered only
        ' after them.
        loading = True

        Me.Cursor = Cursors.Default
        ToolStripWarning.Visible = False 'power cycle warning

        PanelMonitor.Visible = False

        ButtonHalt.Visible = False
        ButtonScreen.Visible = False


        ButtonScreen.BackColor = Color.LightGray
        ScanRate.Value = 1
        ToolStripButtonScan.Visible = False
        ' Timer1 starts here and is the timer that both close handlers stop before the port is
        ' closed.
        Timer1.Enabled = True
        ToolStripButtonWrite.Enabled = False
        ToolStripButtonWrite.Visible = True
        ' Read and Write start disabled and visible, so they show but cannot be clicked until
        ' something else enables them.
        ToolStripButtonRead.Enabled = False
        ToolStripButtonRead.Visible = True
        ToolStripSeparator1.Visible = False
        ToolStripSeparator2.Visible = False
        READPROCESS.Enabled = False
        READPROCESS.Visible = False
        ToolStripButtonScan.Visible = False
        ToolStripButtonScan.Enabled = False
        ToolStripWarning.Visible = False
        LabelHyst.Visible = True
        LabelRelaySource.Visible = True
        LabelSetpoint.Visible = True
        lblRelayUnits1.Visible = True
        lblRelayUnits2.Visible = True
        RelaySource.Visible = True
        RelayHyst.Visible = True
        RelaySetpoint.Visible = True

        Panel_User_Lin_A.Visible = False
        Panel_User_Lin_A.Visible = False
        CheckBoxUserLin_A.Checked = False
        KfactorA.Visible = False
        KfactorB.Visible = False

        clr_update() 'clear update change changes done to form otherwise the no. of changes buton will activate

        ' Frequency mode, so the input signal units are fixed to Hz and the rate units start
        ' empty.
        input_units = "Hz"
        VALNOTRA1600F_DATA.rate_units = ""


        Set_Update() 'setup to enable update button to work
        loading = False
        ' This is set after loading is lowered, unlike the setup above, so it happens outside the
        ' loading window.
        Use_K_factor_A.Checked = False

        ' Editor defaults are applied first, and the graph grid is drawn last, once every setting
        ' is in place.
        DefaultToEditor()
        Draw_X_Y_Grid1()

    End Sub

End Class
