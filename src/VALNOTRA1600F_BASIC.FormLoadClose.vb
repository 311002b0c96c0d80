' Runs the form's lifecycle in basic frequency mode. The first Load sets the title, tooltips and
' the initial visibility of toolbar, monitor and relay controls, starts Timer1, fixes the input
' units to Hz and calls clr_update, Set_Update and DefaultToEditor. A user close stops both
' timers, closes the USB port, hides the form and shows CallingForm again. Any other close reason
' is not cancelled, so the form really closes and FormClosed does the same timer and port
' shutdown. Globals.loading is True only around the setup calls in Load.
Partial Public Class VALNOTRA1600F_BASIC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reached only when the close was not started by the user, because FormClosing cancels user
    ''' closes. Both timers are stopped before the port is closed, so no further ticks are raised
    ''' once the port is shut.
    ''' </summary>
    Private Sub VALNOTRA1600F_BASIC_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Timer1.Enabled = False
        Timerscan.Enabled = False
        USB_FTDI.Close_Port()
    End Sub
    ''' <summary>
    ''' A user close is always cancelled, so this instance is never disposed: it is hidden and handed
    ''' back to the caller, and the same form object is reused when shown again.
    ''' </summary>
    Private Sub VALNOTRA1600F_BASIC_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Cancel the Closing event from closing the form.
        If e.CloseReason <> System.Windows.Forms.CloseReason.UserClosing Then Exit Sub
        ' This line is reached only for UserClosing. Other reasons, such as the application
        ' exiting or Windows shutting down, skip the cancel and let the form close normally.
        e.Cancel = True     ' Just in case since we are using menu level
        Timerscan.Enabled = False
        Timer1.Enabled = False
        USB_FTDI.Close_Port()
        Me.Hide()
        If Not IsNothing(CallingForm) Then
            CallingForm.Show()
        End If
        ' CallingForm is cleared after it is shown, so each caller must set it again before the
        ' next show. Otherwise a later close shows no form.
        CallingForm = Nothing
    End Sub
    Private Sub VALNOTRA1600F_BASIC_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = Customise.VALNOTRA1600F_MODEL & " " & Customise.VALNOTRA1600F_TITLE & " - Operating in basic frequency mode"
        ' Because a user close only hides the form, Load runs once per instance and these tooltips
        ' are created only once.
        Dim tempToolTip As New ToolTip()
        tempToolTip.ShowAlways = True
        tempToolTip.SetToolTip(SetPresetA, "To simulate input check Preset box and enter simulted frequency value")
        tempToolTip.SetToolTip(TagNumber, "Enter tag Number (up to 12 characters)")


        tempToolTip.SetToolTip(SignalType_A, "Select sensor signal type")
        tempToolTip.SetToolTip(Excitation_A, "Select Excitation Voltage")
        tempToolTip.SetToolTip(SampleTime_A, "Select the input sampling rate slow 10 readings per second, fast 80 readings per second ")

        tempToolTip.SetToolTip(Excitation_A, "Select Excitation Voltage")


        tempToolTip.SetToolTip(ProcessOutLow, "Select or enter the low scale process output value")
        tempToolTip.SetToolTip(ProcessOutHigh, "Select or enter the high scale process output value")

        tempToolTip.SetToolTip(mAOut, "Select mA output signal- full range (0 to 20) mA")
        tempToolTip.SetToolTip(VoltsOut, "Select V output signal- full range (0 to 10) V")
        tempToolTip.SetToolTip(BipolarVoltsOut, "Select ±V output signal- full range (-10 to 10) V")
        tempToolTip.SetToolTip(SignalOutLow, "Select or enter low scale output signal")
        tempToolTip.SetToolTip(SignalOutHigh, "Select or enter high scale output signal")
        tempToolTip.SetToolTip(ScanRate, "Select or enter desired record update period in minutes")

        tempToolTip.SetToolTip(ButtonScreen, "Start recording - Begin recording data.")
        tempToolTip.SetToolTip(ButtonHalt, "Stop recording - Stop recording data.")


        ScanRate.Value = 1
        If Globals.HELP_ON Then Help.Visible = True Else Help.Visible = False

        ' Keeps Globals.loading True while clr_update and Set_Update run, so the controls are
        ' being set up rather than edited by the user.
        Globals.loading = True

        Cursor = Cursors.Default
        ToolStripWarning.Visible = False
        PanelMonitor.Visible = False

        ButtonHalt.Visible = False
        ButtonScreen.Visible = False
        ButtonScreen.BackColor = System.Drawing.Color.LightGray

        ScanRate.Value = 1
        ToolStripButtonScan.Visible = False

        Timer1.Enabled = True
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
        ToolStripWarning.Visible = False

        LabelHyst.Visible = True
        LabelSetpoint.Visible = True
        lblRelayUnits1.Visible = True
        lblRelayUnits2.Visible = True
        RelayHyst.Visible = True
        RelaySetpoint.Visible = True
        clr_update()
        ' Basic mode fixes the input units to Hz and clears the rate units before Set_Update
        ' applies them.
        input_units = "Hz"
        Globals.VALNOTRA1600F_DATA.rate_units = ""
        Set_Update()

        ' Reset before DefaultToEditor, so that call runs with loading already False.
        Globals.loading = False

        DefaultToEditor()


    End Sub
End Class
