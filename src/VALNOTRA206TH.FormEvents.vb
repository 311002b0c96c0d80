' Sets up and tears down this configuration screen. Load shows or hides Help and Calibration from
' global flags, titles the form from the selected model, adds tooltips, hides the monitor and scan
' controls, starts Timer1 and resets the display before calling DefaultToEditor. Closing stops
' both timers, closes the port, hides the form and shows the calling form again.
Imports System.Math
Partial Public Class VALNOTRA206TH
    Inherits System.Windows.Forms.Form

    Public WithEvents textCal50R As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Runs only when a close is not cancelled, for a close reason other than UserClosing; it
    ''' repeats the timer stop and Close_Port from FormClosing.
    ''' </summary>
    Private Sub VALNOTRA206TH_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Timer1.Enabled = False
        Timerscan.Enabled = False
        Close_Port()
    End Sub
    Private Sub VALNOTRA206TH_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Cancelling keeps this instance alive, so the screen is only hidden and can be shown
        ' again. This handler cancels every user close.
        If e.CloseReason = CloseReason.UserClosing Then e.Cancel = True

        ' Disabling both timers before Close_Port means neither timer ticks again while the port
        ' is closed and the form is hidden.
        Timerscan.Enabled = False
        Timer1.Enabled = False

        Close_Port()
        Me.Hide()
        If Not IsNothing(CallingForm) Then
            CallingForm.Show()
        End If

        ' Clearing the reference means a later close of this hidden instance shows no caller
        ' unless CallingForm is set again.
        CallingForm = Nothing
    End Sub
    Private Sub VALNOTRA206TH_HandleDestroyed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
    End Sub
    ''' <summary>
    ''' Load fires once per instance, and closing only hides the form, so showing it again does not
    ''' rerun this setup or re-enable Timer1.
    ''' </summary>
    Private Sub VALNOTRA206TH_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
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

        ' The title is the model and its description joined by one space.
        Me.Text = SELECTED_MODEL + " " + SELECTED_MODEL_DESCRIPTION
        '****************************************************************************
        '   Init PC
        '****************************************************************************

        Dim TP As ToolTip
        TP = New ToolTip()
        TP.ShowAlways = True
        Warning.Visible = True
        TP.SetToolTip(txtSignalRangeLow, " Low scale ")
        TP.SetToolTip(txtSignalRangeHigh, "high scale ")
        TP.SetToolTip(txtTagNumber1, "Enter tag Number (up to 20 characters)")
        TP.SetToolTip(UpDownOutLow, "Select or enter the low scale process output value")
        TP.SetToolTip(UpDownOutHigh, "Select or enter the high scale process output value")
        TP.SetToolTip(cmdCal4mA, "Configure Low scale process output against live input signal")
        TP.SetToolTip(cmdCal20mA, "Configure high scale process output against live input signal")
        TP.SetToolTip(ErrorOutSignal, "Select or enter Error output signal")
        TP.SetToolTip(ButtonScreen, "Start recording - Begin recording data.")
        TP.SetToolTip(ButtonHalt, "Stop recording - Stop recording data.")

        ' The loading flag is True only around these control assignments and clr_update, and is
        ' cleared before DefaultToEditor runs.
        loading = True
        Me.Cursor = Cursors.Default
        TP.SetToolTip(ScanRate, "Select or enter desired record update period in minutes")
        ScanRate.Value = 1
        PanelMonitor.Visible = False
        ButtonHalt.Visible = False
        ButtonScreen.Visible = False
        ButtonScreen.BackColor = Color.LightGray

        ScanRate.Value = 1
        ToolStripButtonScan.Visible = False
        Timer1.Enabled = True
        ToolStripSeparator1.Visible = False
        ToolStripSeparator2.Visible = False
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
        loading = False

        DefaultToEditor()


    End Sub

End Class
