' Runs the lifecycle of a configuration editor form for a device reached through a serial port.
' Load sets up tooltips, hides the scan, monitor and calibration panels and the toolbar buttons,
' and puts every combo box on its first entry. It then fills the editor with fixed defaults by
' writing them into the shared VALNOTRA16x0_CONFIG and calling config_to_editor. When the user
' closes the form, the close is cancelled and the form is hidden: the timers stop, the port closes
' and the caller's form comes back. Any other close reaches FormClosed, which does the same timer
' and port cleanup.
Imports SysaRex.USB_FTDI
Partial Public Class VALNOTRA1630
    Inherits System.Windows.Forms.Form

    Public WithEvents txtCal20mA As System.Windows.Forms.TextBox
    Public WithEvents txtCal0mA As System.Windows.Forms.TextBox
    Public WithEvents txtCal50R As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Both timers are disabled before Close_Port, so neither one fires again after the port is
    ''' closed.
    ''' </summary>
    Private Sub VALNOTRA1630_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Timer1.Enabled = False
        Timerscan.Enabled = False

        Close_Port()
    End Sub
    Private Sub VALNOTRA1630_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only a close started by the user is intercepted. Closes for other reasons, such as
        ' Windows shutting down, go through so that FormClosed can clean up.
        If e.CloseReason <> System.Windows.Forms.CloseReason.UserClosing Then Exit Sub
        ' Cancelling keeps this form instance alive so it can be shown again later, with its
        ' editor contents still in place.
        e.Cancel = True
        Timerscan.Enabled = False

        Timer1.Enabled = False
        Close_Port()
        Me.Hide()
        If Not IsNothing(CallingForm) Then
            CallingForm.Show() ' NOTE: calling form may not be the Real parent in a MDI application
        End If
        ' CallingForm is cleared, so a later close will not show a stale form again unless a
        ' caller sets it first.
        CallingForm = Nothing
    End Sub

    Private Sub VALNOTRA1630_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolStripWarning.Visible = False
        Me.Text = Customise.VALNOTRA1630_MODEL & " " & Customise.VALNOTRA1630_TITLE

        Dim ToolIP As New System.Windows.Forms.ToolTip

        If HELP_ON = True Then
            Help.Visible = True
        Else
            Help.Visible = False
        End If
        If Customise.CALIBRATION_ON = False Then
            Calibration.Visible = False
        Else
            Calibration.Visible = True
        End If

        PanelCal.Visible = False ' make sure this panel is not accessible

        ToolIP.SetToolTip(cboTypeEdit, " Select Input signal/sensor type ")
        ToolIP.SetToolTip(cboUnitsEdit, " Select units ")
        ToolIP.SetToolTip(txtSignalRangeLow, " Low scale temperature/signal ")
        ToolIP.SetToolTip(txtSignalRangeHigh, " High scale temperature/signal ")

        ToolIP.SetToolTip(SetPointA, "Select or enter setpoint A in process/temperature  units")
        ToolIP.SetToolTip(SetPointB, "Select or enter setpoint B in process/temperature  units")
        ToolIP.SetToolTip(DeadBandA, "Select or enter dead band A in process/temperature  units")
        ToolIP.SetToolTip(DeadBandB, "Select or enter dead band B in process/temperature  units")

        ToolIP.SetToolTip(cboTripAEdit, "Select Relay A action")
        ToolIP.SetToolTip(cboTripBEdit, "Select Relay B action")


        ToolIP.SetToolTip(ButtonScreen, "Start recording - Begin recording data.")
        ToolIP.SetToolTip(ButtonHalt, "Stop recording - Stop recording data.")

        ' The loading flag is set around the SelectedIndex assignments below, because those
        ' assignments can raise selection-change events. It is cleared before DefaultToEditor
        ' runs.
        loading = True

        Timerscan.Enabled = False
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        ToolIP.SetToolTip(ScanRate, "Select or enter desired record update period in minutes")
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
        ToolStripWarning.Visible = False
        ' Setting SelectedIndex to 0 needs each combo box to hold at least one item. An empty list
        ' throws an ArgumentOutOfRangeException here.
        cboUnitsEdit.SelectedIndex = 0
        cboTypeEdit.SelectedIndex = 0
        cboTripAEdit.SelectedIndex = 0
        cboTripBEdit.SelectedIndex = 0
        loading = False
        ' Any values already in the shared config are replaced by the defaults every time the form
        ' loads.
        DefaultToEditor()


    End Sub

    ''' <summary>
    ''' Overwrites the shared VALNOTRA16x0_CONFIG with fixed defaults and then copies them to the editor.
    ''' The range is 0 to 100, and both setpoints sit at the top of that range with a 0.1 dead band.
    ''' </summary>
    Public Sub DefaultToEditor()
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
        VALNOTRA16x0_CONFIG.setpoint_B = 100
        VALNOTRA16x0_CONFIG.hyst_B = 0.1D
        ' config_to_editor is called only after every field has been set, so the editor shows the
        ' whole default set at once.
        config_to_editor()
    End Sub

    ''' <summary>
    ''' Each value is shown with exactly three decimals and at least one integer digit. For example,
    ''' 12.5 is shown as "12.500" and 0.04567 as "0.046".
    ''' </summary>
    Private Sub ProcessToEditor()
        ElectricalSiganl.Text = Format(VALNOTRA1700_PROCESS.elec_value, "###0.000")
        ProcessData.Text = Format(VALNOTRA1700_PROCESS.process_variable, "###0.000")
    End Sub

End Class
