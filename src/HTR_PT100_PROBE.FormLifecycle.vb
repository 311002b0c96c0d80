' Sets up and tears down the PT100 probe form: first-show setup of controls, tooltips and the
' polling timer, and shutdown of the timers and USB serial port on close. A user close becomes a
' hide that returns control to the calling form, so this instance and its Load setup persist
' across later shows. The FormClosed handler repeats the timer and port shutdown for closes that
' are not cancelled.
Imports System.IO.Ports
Imports System.Threading.Thread


Partial Public Class HTR_PT100_PROBE
    Inherits System.Windows.Forms.Form

    Public WithEvents textCal50R As System.Windows.Forms.TextBox

    Private Sub TTR_HTR_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        Timer1.Enabled = False
        Timerscan.Enabled = False

        USB_FTDI.Close_Port()

    End Sub
    Private Sub TTR_HTR_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' A user close is always cancelled, so this instance is kept and hidden rather than disposed,
        ' and the next show reuses it. The port and timers are shut down here because this path
        ' never reaches the FormClosed handler.
        If e.CloseReason = CloseReason.UserClosing Then e.Cancel = True

        Timerscan.Enabled = False
        Timer1.Enabled = False

        USB_FTDI.Close_Port()

        Me.Hide()

        ' CallingForm can be Nothing when the form was opened without a caller, so it is shown
        ' only when present.
        If Not IsNothing(CallingForm) Then
            CallingForm.Show()
        End If

        ' Clearing the reference means a later close returns to no form unless a caller is
        ' assigned again before the next show.
        CallingForm = Nothing

    End Sub

    Private Sub TTR_HTR_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed

    End Sub

    Private Sub TTR_HTR_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The Calibration control is shown only when CALIBRATION_ON is True, while PanelCal starts
        ' hidden either way.
        If (CALIBRATION_ON = False) Then
            Calibration.Visible = False

        Else
            Calibration.Visible = True
        End If

        PanelCal.Visible = False

        Me.Text = PT100_PROBE_MODEL & " " & Customise.PT100_PROBE

        Dim t0 As New ToolTip
        t0.ShowAlways = True

        t0.SetToolTip(txtSignalRangeLow, " Low scale ")

        t0.SetToolTip(txtSignalRangeHigh, "high scale ")

        t0.SetToolTip(filter, "Set filter Time Constant in seconds")
        t0.SetToolTip(SensorOffset, "Select sensor offset - max range ± 10.0 deg")
        t0.SetToolTip(txtTagNumber1, "Enter tag Number (up to 20 characters)")


        t0.SetToolTip(DegC, "Select °C units")
        t0.SetToolTip(DegF, "Select °F units")
        t0.SetToolTip(UpDownOutLow, "Select or enter the low scale process output value")
        t0.SetToolTip(UpDownOutHigh, "Select or enter the high scale process output value")

        t0.SetToolTip(cmdCal4mA, "Configure Low scale process output against live input signal")

        t0.SetToolTip(cmdCal20mA, "Configure high scale process output against live input signal")

        t0.SetToolTip(upDownOut1Low, "Select or enter low scale output signal")
        t0.SetToolTip(UpDownOut1High, "Select or enter high scale output signal")
        t0.SetToolTip(ErrorOutSignal, "Select or enter Error output signal")
        t0.SetToolTip(ButtonScreen, "Start recording - Begin recording data.")
        t0.SetToolTip(ButtonHalt, "Stop recording - Stop recording data.")
        ' Globals.loading stays True through the ScanRate and DegC assignments and is cleared just
        ' before DefaultToEditor, so that call runs with the flag off.
        Globals.loading = True
        t0.SetToolTip(ScanRate, "Select or enter desired record update period in minutes")
        ScanRate.Value = 1

        PanelMonitor.Visible = False

        ButtonHalt.Visible = False
        ButtonScreen.Visible = False
        ButtonScreen.BackColor = Color.LightGray

        ScanRate.Value = 1

        ToolStripButtonScan.Visible = False
        Me.Cursor = Cursors.Default
        ' Timer1 is started here and stopped again by both close handlers.
        Timer1.Enabled = True

        ToolStripSeparator1.Visible = False
        ToolStripSeparator2.Visible = False

        ' Read and Write stay visible but disabled, while READPROCESS and the scan button are both
        ' hidden and disabled, so none of them starts out usable.
        ToolStripButtonWrite.Enabled = False
        ToolStripButtonWrite.Visible = True
        ToolStripButtonRead.Enabled = False
        ToolStripButtonRead.Visible = True
        READPROCESS.Enabled = False
        READPROCESS.Visible = False
        ToolStripButtonScan.Visible = False
        ToolStripButtonScan.Enabled = False


        Panel3.Visible = False

        clr_update()

        Warning.Visible = True
        PanelTempUnits.Visible = True
        DegC.Checked = True
        Globals.loading = False
        DefaultToEditor()

    End Sub

End Class
