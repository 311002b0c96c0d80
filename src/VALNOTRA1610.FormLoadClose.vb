' Manages the window's life cycle for the VALNOTRA1610 form. On load it sets which controls are
' visible and enabled from the Globals and Customise flags, adds tooltips, and fills the editor
' with a default configuration through DefaultToEditor. When the user closes the form it is only
' hidden, and the form that opened it is shown again. Closes for any other reason go through to
' FormClosed. Both close paths stop Timer1 and Timerscan before Close_Port, so no timer tick fires
' after the port is released.
Imports DotNetUpdater
Imports System.Management
Imports System.Threading
Imports System.ComponentModel

Partial Public Class VALNOTRA1610
    Inherits System.Windows.Forms.Form

    Public WithEvents txtCal20mA As System.Windows.Forms.TextBox
    Public WithEvents txtCal0mA As System.Windows.Forms.TextBox
    Public WithEvents txtCal50R As System.Windows.Forms.TextBox

#Region " Form  Display "

    Private Sub VALNOTRA1610_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Timer1.Enabled = False
        Timerscan.Enabled = False
        Close_Port()

    End Sub


    Private Sub VALNOTRA1610_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only a user close is turned into a hide. Other close reasons, such as application exit,
        ' carry on to FormClosed, which does the same timer and port shutdown.
        If e.CloseReason <> System.Windows.Forms.CloseReason.UserClosing Then Exit Sub
        ' Cancelling the close keeps this form instance and its controls alive, so it can be shown
        ' again later without being rebuilt.
        e.Cancel = True
        Timerscan.Enabled = False
        Timer1.Enabled = False
        Close_Port()
        Me.Hide()
        ' With no calling form set, the form is just hidden and nothing else becomes visible.
        If IsNothing(CallingForm) Then

        Else
            CallingForm.Show()
        End If
        ' The reference is cleared so a later close does not bring back this caller unless
        ' CallingForm is set again.
        CallingForm = Nothing
    End Sub


    Private Sub VALNOTRA1610_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If Globals.HELP_ON = True Then   '+ If to turn off/on help buttons
            Help.Visible = True
        Else
            Help.Visible = False
        End If

        Me.Text() = Customise.VALNOTRA1610_MODEL + " " + Customise.VALNOTRA1610_TITLE

        Dim ToolTip1 As New System.Windows.Forms.ToolTip()
        If Customise.CALIBRATION_ON = False Then
            Calibration.Visible = False
        Else
            Calibration.Visible = True
        End If
        PanelCal.Visible = False


        '+ setup tool tips
        ToolTip1.SetToolTip(Me.cboTypeEdit, " Select Input signal/sensor type ")
        ToolTip1.SetToolTip(Me.cboUnitsEdit, " Select units ")
        ToolTip1.SetToolTip(Me.txtSignalRangeLow, " Low scale temperature/signal ")
        ToolTip1.SetToolTip(Me.txtSignalRangeHigh, " High scale temperature/signal ")
        ToolTip1.SetToolTip(Me.LowRange, "Select or enter low ramge temperature/process value for 4mA output")
        ToolTip1.SetToolTip(Me.HighRange, "Select or enter high ramge temperature/process value for 20mA output")
        ToolTip1.SetToolTip(Me.ErrorSignal, "Select either upsacle or downscale error signal on sensor failure")
        ToolTip1.SetToolTip(Me.cboUserTrim, "Set front panel user trim buttons on or off")

        ' The loading flag stays True while the combo boxes get their first indexes below, and it
        ' is reset before DefaultToEditor runs.
        loading = True
        Timerscan.Enabled = False
        Me.Cursor = Cursors.Default
        '+ start timing timer
        Timer1.Enabled = True
        ToolTip1.SetToolTip(Me.ScanRate, "Select or enter desired record update period in minutes")
        ScanRate.Value = 1

        PanelMonitor.Visible = False

        ButtonHalt.Visible = False
        ButtonScreen.Visible = False
        ButtonScreen.BackColor = Color.LightGray
        ScanRate.Value = 1
        ToolStripButtonScan.Visible = False

        ' Read and Write are shown but stay disabled once loading finishes.
        ToolStripButtonWrite.Enabled = False
        ToolStripButtonWrite.Visible = True

        ToolStripButtonRead.Enabled = False
        ToolStripButtonRead.Visible = True
        ToolStripSeparator1.Visible = (False)
        ToolStripSeparator2.Visible = (False)

        ' READPROCESS and the scan button are both hidden and disabled, so neither can be used
        ' right after load.
        READPROCESS.Enabled = False
        READPROCESS.Visible = False

        ToolStripButtonScan.Visible = False
        ToolStripButtonScan.Enabled = False
        Panel3.Visible = False

        ToolStripWarning.Visible = (False)

        '+ setup editor defaults
        cboUnitsEdit.SelectedIndex = 0
        cboTypeEdit.SelectedIndex = 0
        loading = False

        DefaultToEditor()


    End Sub

#End Region

    ''' <summary>
    ''' Loads a default configuration into VALNOTRA16x0_CONFIG and shows it in the editor, with a 0 to
    ''' 100 range and zero trims.
    ''' </summary>
    Public Sub DefaultToEditor()

        ' These values replace every field listed here, whatever configuration was loaded before.
        VALNOTRA16x0_CONFIG.tc_code = 8
        VALNOTRA16x0_CONFIG.up_scale = 1
        VALNOTRA16x0_CONFIG.units = 0
        VALNOTRA16x0_CONFIG.model_type = 0
        VALNOTRA16x0_CONFIG.vout_range = 0
        VALNOTRA16x0_CONFIG.action_A = 1
        VALNOTRA16x0_CONFIG.action_B = 1
        VALNOTRA16x0_CONFIG.spare = 0
        ' The default range of 0 to 100 matches the 100 used for both setpoints below.
        VALNOTRA16x0_CONFIG.low_range = 0
        VALNOTRA16x0_CONFIG.high_range = 100
        VALNOTRA16x0_CONFIG.low_trim = 0
        VALNOTRA16x0_CONFIG.high_trim = 0
        VALNOTRA16x0_CONFIG.setpoint_A = 100
        ' The D suffix makes the hysteresis a Decimal literal of 0.1.
        VALNOTRA16x0_CONFIG.hyst_A = 0.1D
        VALNOTRA16x0_CONFIG.setpoint_B = 100
        VALNOTRA16x0_CONFIG.hyst_B = 0.1D
        config_to_editor()

    End Sub

    ''' <summary>
    ''' Shows the live values held in VALNOTRA1700_PROCESS, not VALNOTRA16x0_CONFIG.
    ''' </summary>
    Private Sub ProcessToEditor()

        ' The pattern keeps two decimals and at least one integer digit, for example 4.5 becomes
        ' "4.50" and 0.126 becomes "0.13".
        ElectricalSiganl.Text = Format(VALNOTRA1700_PROCESS.elec_value, "###0.00")
        ' The process value gets one decimal, for example 20 becomes "20.0".
        ProcessData.Text = Format(VALNOTRA1700_PROCESS.process_variable, "###0.0")

    End Sub

End Class
