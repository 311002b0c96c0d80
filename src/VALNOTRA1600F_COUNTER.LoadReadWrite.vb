' Configures and monitors a counter-mode device over a USB FTDI link through a form that shuttles
' configuration between three places: the device, the shared VALNOTRA1600F_DATA record and the
' editor controls. Timer1 polls for a device named "DIN_FRQ" and turns the read, write,
' process-read and scan controls on or off to match. Reads go device → VALNOTRA1600F_DATA →
' editor, and writes go editor → VALNOTRA1600F_DATA → device. Each device handler stops Timer1
' first and turns it back on along each of its exit paths. When the user closes the form it is
' hidden rather than closed, and CallingForm is shown again.
Imports System.Math
Partial Public Class VALNOTRA1600F_COUNTER
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs only for closes that FormClosing lets through, such as application shutdown, and
    ''' releases the timers and the port before the form goes away.
    ''' </summary>
    Private Sub VALNOTRA1600F_COUNTER_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Timer1.Enabled = False
        Timerscan.Enabled = False
        USB_FTDI.Close_Port()
    End Sub
    Private Sub VALNOTRA1600F_COUNTER_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only a close made by the user is intercepted; any other close reason falls through and
        ' the form really closes.
        If e.CloseReason <> System.Windows.Forms.CloseReason.UserClosing Then Exit Sub
        ' Cancelling keeps this form instance alive, so it is hidden and can be shown again later
        ' instead of being rebuilt.
        e.Cancel = True
        Timerscan.Enabled = False
        Timer1.Enabled = False
        USB_FTDI.Close_Port()
        Me.Hide()

        ' The caller is shown and then forgotten, so a later close with no caller set just hides
        ' this form.
        If IsNothing(CallingForm) = False Then
            CallingForm.Show()
        End If
        CallingForm = Nothing
    End Sub
    Private Sub VALNOTRA1600F_COUNTER_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = VALNOTRA1600F_MODEL + " " + VALNOTRA1600F_TITLE + " - Operating in counter mode"
        Dim toolTip1 As New ToolTip()
        toolTip1.ShowAlways = True
        toolTip1.SetToolTip(TagNumber, "Enter tag Number (up to 12 characters)")
        toolTip1.SetToolTip(SignalType_A, "Select sensor signal type")
        toolTip1.SetToolTip(Excitation_A, "Select Excitation Voltage")
        toolTip1.SetToolTip(SetPresetA, "To simulate input check Preset box and enter simulted frequency value")
        toolTip1.SetToolTip(setpresetb, "To simulate input check Preset box and enter simulted frequency value")
        toolTip1.SetToolTip(SignalType_B, "Select sensor signal type")
        toolTip1.SetToolTip(Excitation_A, "Select Excitation Voltage")

        toolTip1.SetToolTip(ProcessOutLow, "Select or enter the low scale process output value")
        toolTip1.SetToolTip(ProcessOutHigh, "Select or enter the high scale process output value")
        toolTip1.SetToolTip(mAOut, "Select mA output signal- full range (0 to 20) mA")
        toolTip1.SetToolTip(VoltsOut, "Select V output signal- full range (0 to 10) V")
        toolTip1.SetToolTip(BipolarVoltsOut, "Select ±V output signal- full range (-10 to 10) V")
        toolTip1.SetToolTip(SignalOutLow, "Select or enter low scale output signal")
        toolTip1.SetToolTip(SignalOutHigh, "Select or enter high scale output signal")
        toolTip1.SetToolTip(ScanRate, "Select or enter desired record update period in minutes")

        toolTip1.SetToolTip(ButtonScreen, "Start recording - Begin recording data.")
        toolTip1.SetToolTip(ButtonHalt, "Stop recording - Stop recording data.")

        ScanRate.Value = 1
        If HELP_ON Then
            Help.Visible = True
        Else
            Help.Visible = False
        End If
        ' loading is True only while the controls are set up below, and it is cleared before
        ' DefaultToEditor runs.
        loading = True
        Cursor = Cursors.Default
        ToolStripWarning.Visible = False
        PanelMonitor.Visible = False
        ButtonHalt.Visible = False
        ButtonScreen.Visible = False
        ButtonScreen.BackColor = Color.LightGray
        ScanRate.Value = 1
        ToolStripButtonScan.Visible = False
        ' Polling starts here, and the read and write buttons stay disabled until the first tick
        ' finds the device.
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
        LabelRelaySource.Visible = True
        LabelSetpoint.Visible = True
        lblRelayUnits1.Visible = True
        lblRelayUnits2.Visible = True
        RelaySource.Visible = True
        RelayHyst.Visible = True
        RelaySetpoint.Visible = True

        clr_update()
        ' Counter mode fixes the input units to Hz and leaves the rate units blank.
        input_units = "Hz"
        VALNOTRA1600F_DATA.rate_units = ""

        Set_Update()
        loading = False
        ' The form always opens with the mode-2 defaults in the editor, whatever
        ' VALNOTRA1600F_DATA held before.
        DefaultToEditor()

    End Sub
    ''' <summary>
    ''' Resets VALNOTRA1600F_DATA to counter-mode defaults (mode byte 2) and copies it into the editor.
    ''' Nothing is sent to the device here; callers that want the defaults on the device must call
    ''' ToolStripButtonWrite_Click afterwards.
    ''' </summary>
    Sub DefaultToEditor()
        VALNOTRA1600F_DATA.rate_units = ""
        VALNOTRA1600F_DATA.tag_number = ""
            VALNOTRA1600F_DATA.total_units = ""
            ' byte_data(0) = 0 selects the channel B count/total display in the READPROCESS
            ' handler, so a fresh configuration shows channel B rather than the discrete state.
            VALNOTRA1600F_DATA.byte_data(0) = &H0
            VALNOTRA1600F_DATA.byte_data(1) = &H2  ' 02 is counter mode
            VALNOTRA1600F_DATA.byte_data(2) = &H0
            VALNOTRA1600F_DATA.byte_data(3) = &H0
            VALNOTRA1600F_DATA.byte_data(4) = &H0
            VALNOTRA1600F_DATA.byte_data(5) = &H0
            VALNOTRA1600F_DATA.byte_data(6) = &H0
            VALNOTRA1600F_DATA.byte_data(7) = &H0
            VALNOTRA1600F_DATA.byte_data(8) = &H0
            VALNOTRA1600F_DATA.byte_data(9) = &H0
            VALNOTRA1600F_DATA.byte_data(10) = &H0
            VALNOTRA1600F_DATA.byte_data(11) = &H0
            VALNOTRA1600F_DATA.byte_data(12) = &H1
            VALNOTRA1600F_DATA.byte_data(13) = &H0
            VALNOTRA1600F_DATA.byte_data(13) = &H0
            VALNOTRA1600F_DATA.byte_data(14) = &H0
            VALNOTRA1600F_DATA.byte_data(15) = &HC
            VALNOTRA1600F_DATA.byte_data(16) = &H0
            VALNOTRA1600F_DATA.byte_data(17) = &H0
            VALNOTRA1600F_DATA.byte_data(18) = &H0
            VALNOTRA1600F_DATA.byte_data(19) = &H0
            VALNOTRA1600F_DATA.byte_data(20) = &H0
            VALNOTRA1600F_DATA.byte_data(21) = &H1
            VALNOTRA1600F_DATA.byte_data(22) = &H0
            VALNOTRA1600F_DATA.byte_data(23) = &H0
            VALNOTRA1600F_DATA.byte_data(24) = &H0
            VALNOTRA1600F_DATA.byte_data(25) = &H0
            VALNOTRA1600F_DATA.byte_data(26) = &H0
            VALNOTRA1600F_DATA.byte_data(27) = &H0
            VALNOTRA1600F_DATA.byte_data(28) = &H0
            VALNOTRA1600F_DATA.byte_data(29) = &H0
            VALNOTRA1600F_DATA.byte_data(30) = &H0
            VALNOTRA1600F_DATA.byte_data(31) = &H0
            VALNOTRA1600F_DATA.byte_data(32) = &H0
            VALNOTRA1600F_DATA.byte_data(33) = &H0
            '<<<<channel B config first ===================>>>>
            VALNOTRA1600F_DATA.byte_data(33) = &H0
            VALNOTRA1600F_DATA.byte_data(34) = &H0
            VALNOTRA1600F_DATA.byte_data(35) = &H0
            VALNOTRA1600F_DATA.byte_data(36) = &H0
            VALNOTRA1600F_DATA.byte_data(37) = &H0
            VALNOTRA1600F_DATA.byte_data(38) = &H0
            VALNOTRA1600F_DATA.byte_data(39) = &H0
            ' float_data is filled in blocks that follow the section comments: channel A up to
            ' index 16, channel B from 17 to 31, totals from 32 to 38 and discrete settings from
            ' 39 to 45.
            VALNOTRA1600F_DATA.float_data(0) = 0
            VALNOTRA1600F_DATA.float_data(1) = 65000
            VALNOTRA1600F_DATA.float_data(2) = 0.01
            VALNOTRA1600F_DATA.float_data(3) = 65000
            VALNOTRA1600F_DATA.float_data(4) = 0
            VALNOTRA1600F_DATA.float_data(5) = 0
            VALNOTRA1600F_DATA.float_data(6) = 65000
            VALNOTRA1600F_DATA.float_data(7) = 0
            VALNOTRA1600F_DATA.float_data(8) = 1000000
            VALNOTRA1600F_DATA.float_data(9) = -1000000
            VALNOTRA1600F_DATA.float_data(10) = 1
            VALNOTRA1600F_DATA.float_data(11) = 1
            VALNOTRA1600F_DATA.float_data(12) = 0
            VALNOTRA1600F_DATA.float_data(13) = 1
            VALNOTRA1600F_DATA.float_data(14) = 0
            VALNOTRA1600F_DATA.float_data(15) = 0
            VALNOTRA1600F_DATA.float_data(16) = 0
            '<<<<channel B config second ===================>>>>
            VALNOTRA1600F_DATA.float_data(17) = 65000
            VALNOTRA1600F_DATA.float_data(18) = 0.01
            VALNOTRA1600F_DATA.float_data(19) = 65000
            VALNOTRA1600F_DATA.float_data(20) = 0
            VALNOTRA1600F_DATA.float_data(21) = 0
            VALNOTRA1600F_DATA.float_data(22) = 65000
            VALNOTRA1600F_DATA.float_data(23) = 0
            VALNOTRA1600F_DATA.float_data(24) = 1000000
            VALNOTRA1600F_DATA.float_data(25) = -1000000
            VALNOTRA1600F_DATA.float_data(26) = 1
            VALNOTRA1600F_DATA.float_data(27) = 1
            VALNOTRA1600F_DATA.float_data(28) = 1
            VALNOTRA1600F_DATA.float_data(29) = 1
            VALNOTRA1600F_DATA.float_data(30) = 0 ' filler
            VALNOTRA1600F_DATA.float_data(31) = 0 ' filler
            '<<<<channel Total config three sets======================================>>>>
            VALNOTRA1600F_DATA.float_data(32) = 100000
            VALNOTRA1600F_DATA.float_data(33) = 1

            VALNOTRA1600F_DATA.float_data(34) = 100
            VALNOTRA1600F_DATA.float_data(35) = 1

            VALNOTRA1600F_DATA.float_data(36) = 0 ' filler
            VALNOTRA1600F_DATA.float_data(37) = 0 ' filler
            VALNOTRA1600F_DATA.float_data(38) = 0 ' filler
            '<<<<discret============================================================>>>
            VALNOTRA1600F_DATA.float_data(39) = 65000
            VALNOTRA1600F_DATA.float_data(40) = 4.0
            VALNOTRA1600F_DATA.float_data(41) = 20.0
            VALNOTRA1600F_DATA.float_data(42) = 0 ' filler
            VALNOTRA1600F_DATA.float_data(43) = 0 ' filler
            VALNOTRA1600F_DATA.float_data(44) = 0 ' filler
            VALNOTRA1600F_DATA.float_data(45) = 0 ' filler
            write_VALNOTRA1600F_config_to_editor()
        ' N.B. after this call  editor and data will be aligned
    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The timer is off while the check and the 200 ms sleep run, and both branches fall
        ' through to the re-enable at the end.
        Timer1.Enabled = False
        ' The status is cast to Byte and compared with FT_OK, and any other status takes the
        ' no-device branch.
        Dim deviceStatus As Byte = CByte(USB_FTDI.IsDeviceConnected("DIN_FRQ"))
        If deviceStatus = FT_ERRORS.FT_OK Then
            ' dserial is the device name passed to every later USB_FTDI command, so reads and
            ' writes target "DIN_FRQ" only after a successful poll.
            dserial = "DIN_FRQ"
            ToolStripButtonWrite.Enabled = True
            ToolStripButtonWrite.Visible = True
            ToolStripButtonRead.Enabled = True
            ToolStripButtonRead.Visible = True
            READPROCESS.Enabled = True
            READPROCESS.Visible = True
            ToolStripButtonScan.Visible = True
            ToolStripButtonScan.Enabled = True
            System.Threading.Thread.Sleep(200)
            ToolStripSeparator1.Visible = True
            ToolStripSeparator2.Visible = True
            ' connection is negated as a number: False gives 0 and True (-1) gives 1. The branch
            ' therefore runs only on the first tick after the device appears, showing "SYNC
            ' DEVICE" once until a read or write hides it.
            If -connection = 0 Then
                ToolStripWarning.Text = "SYNC DEVICE"
                connection = True
                ToolStripWarning.Visible = True
            End If
            ButtonReadHistory.Visible = True
            ButtonresetHistory.Visible = True
        Else
            ' While no device is present, each tick clears the displayed data and closes the port
            ' again.
            dserial = "NO_DEVICE"
            clr_update()
            ToolStripButtonWrite.Enabled = False
            ToolStripButtonWrite.Visible = True
            ToolStripButtonRead.Enabled = False
            ToolStripButtonRead.Visible = True
            READPROCESS.Enabled = False
            READPROCESS.Visible = False
            ToolStripButtonScan.Visible = False
            ToolStripButtonScan.Enabled = False
            ToolStripWarning.Visible = False
            ToolStripSeparator1.Visible = False
            ToolStripSeparator2.Visible = False
            connection = False
            ' The warning was hidden a few lines above and is shown again here, so it ends up
            ' visible with the no-device text.
            ToolStripWarning.Visible = True
            ToolStripWarning.Text = "NO DEVICE CONNECTED"
            ButtonReadHistory.Visible = False
            ButtonresetHistory.Visible = False
            USB_FTDI.Close_Port()
        End If
        Timer1.Enabled = True
    End Sub

    Private Sub ToolStripButtonRead_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.Click
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        ' Any runtime error in the rest of the handler jumps to L1, which reports the error and
        ' restores the timer and cursor.
        On Error GoTo L1
        clear_process_data()
        Dim error1 As Boolean
        error1 = read_device_into_VALNOTRA1600F_CONFIG()
        ' The read function returns True on failure. The empty branch then drops to L1, so the
        ' user sees the function's own message and then "error reading data".
        If error1 Then

        Else
            Dim error2 As Boolean


            ' byte_data(1) is the mode byte: 2 is counter mode, 1 leads to the advanced-frequency
            ' prompt, and any other value leads to the basic-frequency prompt.
            If VALNOTRA1600F_DATA.byte_data(1) = 2 Then
                'DEVICE SET TO SELECTED MODE
            Else

                If VALNOTRA1600F_DATA.byte_data(1) = 1 Then
                    Dim result As MsgBoxResult
                    result = MsgBox("Device set in advanced frequency  mode, do you wish to change to counter mode ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "?")

                    ' If the user declines, VALNOTRA1600F_DATA keeps the other mode's
                    ' configuration and the editor is not refreshed from it.
                    If result = vbNo Then
                        MessageBox.Show("Please close this form and select process mode  form")
                        Timer1.Enabled = True
                        Cursor = Cursors.Default
                        Exit Sub
                    Else
                        Refresh()
                        ' The defaults go to the device through the editor, because the write
                        ' handler reads the editor back into VALNOTRA1600F_DATA. That handler also
                        ' re-enables Timer1 and shows its own success or error message.
                        DefaultToEditor()
                        ToolStripButtonWrite_Click(ToolStripButtonWrite, EventArgs.Empty)
                    End If
                Else
                    Dim result As MsgBoxResult
                    result = MsgBox("Device set in basic frequency mode, do you wish to change to counter mode ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "?")
                    If result = vbNo Then
                        MessageBox.Show("Please close this form and select process mode  form")
                        Timer1.Enabled = True
                        Cursor = Cursors.Default
                        Exit Sub
                    Else
                        Refresh()
                        DefaultToEditor()
                        ToolStripButtonWrite_Click(ToolStripButtonWrite, EventArgs.Empty)
                    End If

                End If
            End If
            ' The editor is refreshed from VALNOTRA1600F_DATA, which holds either the values read or
            ' the defaults just written.
            error2 = write_VALNOTRA1600F_config_to_editor()
            ' A failure to fill the editor is reported through the same L1 path as a failed read.
            If error2 Then GoTo L1
            Cursor = Cursors.Default
            Timer1.Enabled = True
            clr_update()
            ToolStripWarning.Visible = False
            Exit Sub
        End If

L1:
        MsgBox("error reading data")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        clr_update()

    End Sub

    Private Sub ToolStripButtonWrite_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.Click
        ' Moving focus to TagNumber first lets the control being edited run its leave handling
        ' before the editor is read.
        TagNumber.Focus()
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        On Error GoTo L1
        clear_process_data()
        Dim error1 As Boolean
            ' The editor is copied into VALNOTRA1600F_DATA first, and a True result (failure) goes
            ' through the empty branch to L1 without touching the device.
            error1 = write_editor_into_VALNOTRA1600F_DATA()
            If error1 Then

        Else
            Dim error2 As Boolean
            ' Only a successful editor copy reaches the device, and True again means failure.
            error2 = write_VALNOTRA1600F_DATA_to_device()
            If error2 Then GoTo L1
            Timer1.Enabled = True
            Cursor = Cursors.Default
            clr_update()
            ToolStripWarning.Visible = False
            MessageBox.Show("Configuration Successfully Sent To Device")

            Exit Sub
        End If

L1:
        MsgBox("error loading data")
        Cursor = Cursors.Default
        Timer1.Enabled = True
        ' On the error path Set_Update runs after Timer1 has been re-enabled.
        Set_Update()
        Cursor = Cursors.Default
    End Sub
    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles READPROCESS.Click
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        On Error GoTo L0
        ' A full configuration read runs first, so byte_data(0) and total_units match the device
        ' before the values are formatted. That read re-enables Timer1 and may prompt for a mode
        ' change.
        ToolStripButtonRead_Click(1, Nothing)
        Dim error1 As FT_ERRORS
        ' Channel 1 fills MY_PROCESS_DATA.PROCESS_DATA. Index 1 is count A, 2 is total A, 3 is the
        ' discrete state, 4 and 5 are count and total B, 7 and 8 are the total-function values,
        ' and 9 is the output signal.
        error1 = USB_FTDI.Command_READ_CHANNEL_PROCESS(dserial, MY_PROCESS_DATA, 1)
        If error1 = FT_ERRORS.FT_OK Then
        Else
            GoTo L0
        End If
        ' "####0" prints a rounded whole number with at least one digit, so 1234.6 shows as
        ' "1235". "####0.000" keeps three decimals, so 12.3456 shows as "12.346".
        count_A.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0")
        total_A.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.000") & " " & VALNOTRA1600F_DATA.total_units
        Data_2 = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.000")
        ' With byte_data(0) = 0, channel B's count and total are shown. Any other value treats
        ' PROCESS_DATA(3) as a discrete input, where 0 is Low and any non-zero value is High.
        If VALNOTRA1600F_DATA.byte_data(0) = 0 Then
            count_B.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0")
            total_B.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(5), "####0") & " " & VALNOTRA1600F_DATA.total_units
            Data_3 = Format(MY_PROCESS_DATA.PROCESS_DATA(5), "####0")
            TotalFunction_Data.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(7), "####0") & " " & VALNOTRA1600F_DATA.total_units
            Data_4 = Format(MY_PROCESS_DATA.PROCESS_DATA(7), "####0")

            TotalFunctionData.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(8), "####0")
        Else

            If MY_PROCESS_DATA.PROCESS_DATA(3) = 0 Then
                Discrete_state.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0") & " = Low"
            Else
                Discrete_state.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0") & " = High"
            End If
            TotalFunctionData.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(8), "####0")
            Data_3 = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.000")
            Data_4 = 0
        End If
        ' The Data_ fields get unit-free copies of the shown values, and those with no value in
        ' counter mode are set to zero.
        Data_5 = 0
        Data_6 = 0
        Data_7 = 0
        Data_8 = 0

        ' The output signal is shown with outputUnits, which this file does not set.
        OutSignal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(9), "####0.000") & " " & outputUnits
        Data_1 = Format(MY_PROCESS_DATA.PROCESS_DATA(9), "####0.000")

        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub

' A failed process read returns silently, with no message.
L0:
        Timer1.Enabled = True
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Returns False on success and True on failure, which is the opposite of what the name might
    ''' suggest. Callers test for True to detect an error.
    ''' </summary>
    Private Function read_device_into_VALNOTRA1600F_CONFIG() As Boolean
        On Error GoTo L0
        Dim error1 As FT_ERRORS
        ' On success the device configuration overwrites VALNOTRA1600F_DATA, replacing whatever the
        ' editor was last aligned with.
        error1 = USB_FTDI.Command_READ_VALNOTRA1600F_CONFIG(dserial, VALNOTRA1600F_DATA, 1)
        If error1 = FT_ERRORS.FT_OK Then
            Return False
        Else
            On Error GoTo L0
            MsgBox("Error reading Config", MsgBoxStyle.Exclamation)
            read_device_into_VALNOTRA1600F_CONFIG = True
            ' The port is closed on failure, and the next Timer1 tick checks the device connection
            ' again.
            USB_FTDI.Close_Port()
            Exit Function
        End If
L0:
        ' Runtime errors during the read end here: the port is closed and True is returned.
        MessageBox.Show("Error  reading device")
        USB_FTDI.Close_Port()
        Return True
    End Function
    ''' <summary>
    ''' Uses the same convention as the read function: False means the configuration was written,
    ''' True means it was not.
    ''' </summary>
    Private Function write_VALNOTRA1600F_DATA_to_device() As Boolean
        On Error GoTo L0
        Dim error1 As FT_ERRORS
        error1 = USB_FTDI.Command_WRITE_VALNOTRA1600F_CONFIG(dserial, VALNOTRA1600F_DATA, 1)
        If error1 = FT_ERRORS.FT_OK Then
            Return False
        Else
            On Error GoTo L0
            MsgBox("Error writing config", MsgBoxStyle.Exclamation)
            write_VALNOTRA1600F_DATA_to_device = True
            USB_FTDI.Close_Port()
            Exit Function
        End If

L0:
        ' A runtime error gets the same message as a failed status, and the function still reports
        ' True after the port is closed.
        MsgBox("Error writing config", MsgBoxStyle.Exclamation)
        write_VALNOTRA1600F_DATA_to_device = True
        USB_FTDI.Close_Port()
    End Function
End Class
