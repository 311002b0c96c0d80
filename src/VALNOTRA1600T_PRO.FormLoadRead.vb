' Drives the device configuration form: its load, polling, default settings and reading from the
' device. Load sets up tooltips, hides every control that needs the device, starts Timer1 and
' fills the editor with defaults. Each Timer1 tick checks for the DIN_UNI USB device and shows or
' hides the Read, Write, Scan and process controls to match. DefaultToEditor and the Read button
' both fill the shared TX_CONFIG buffer and copy it into the editor. Closing by the user only
' hides the form.
Imports System.IO.Ports
Imports System.Management
Imports System.Threading

Partial Public Class VALNOTRA1600T_PRO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Repeats the FormClosing cleanup; it runs only if a close is not cancelled, and FormClosing
    ''' cancels a user close.
    ''' </summary>
    Private Sub VALNOTRA1600T_PRO_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Timer1.Enabled = False
        Timerscan.Enabled = False
        USB_FTDI.Close_Port()
    End Sub

    Private Sub VALNOTRA1600T_PRO_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' A user close is cancelled: the form is only hidden, so it can be shown again with its
        ' state kept, and control goes back to the form that opened it.
        If e.CloseReason <> System.Windows.Forms.CloseReason.UserClosing Then Exit Sub
        ' Other close reasons, such as application shutdown, skip this block, so the close goes
        ' ahead and FormClosed stops the timers and port instead.
        e.Cancel = True
        Timerscan.Enabled = False
        Timer1.Enabled = False
        USB_FTDI.Close_Port()
        Me.Hide()

        If IsNothing(CallingForm) = False Then
            CallingForm.Show()
        End If
        ' Clearing CallingForm means a second user close, before anything sets it again, only
        ' hides this form without showing another.
        CallingForm = Nothing

    End Sub

    Private Sub VALNOTRA1600T_PRO_HandleDestroyed(sender As Object, e As System.EventArgs) Handles Me.HandleDestroyed
    End Sub

    ' program to display DIN_Rail product
    Private Sub VALNOTRA1600T_PRO_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        ' The help control follows the HELP_ON setting each time the form loads.
        If HELP_ON = True Then Help.Visible = True Else Help.Visible = False

        Me.Text = VALNOTRA1600T_MODEL + " " + VALNOTRA1600T_TITLE

        ' One ToolTip serves every control; ShowAlways lets the tips appear even when the form is
        ' not the active window.
        Dim air_tips As New ToolTip

        air_tips.ShowAlways = True

        air_tips.SetToolTip(txtSignalRangeLow, " Low scale ")
        air_tips.SetToolTip(txtSignalRangeHigh, "high scale ")

        air_tips.SetToolTip(filter, "Set filter Time Constant in seconds")
        air_tips.SetToolTip(txtIn1ProcessUnits, "Enter process units (up to 4 characters)")
        air_tips.SetToolTip(txtTagNumber1, "Enter tag Number (up to 20 characters)")
        air_tips.SetToolTip(RadButtInKohms, "Select ohms process input")
        air_tips.SetToolTip(RadButtInSlide, "Select slide wire process input")
        air_tips.SetToolTip(RadioButtonmV, "Select mV process input")

        air_tips.SetToolTip(ButtonScreen, "Start recording - Begin recording data.")
        air_tips.SetToolTip(ButtonHalt, "Stop recording - Stop recording data.")
        air_tips.SetToolTip(DataGridChannel1, "User Linearisation - Use data grid to enter up to 22 segments of (signal to process) variables")
        air_tips.SetToolTip(Segments, "Select the number of segments required for user lin function")

        air_tips.SetToolTip(UpDownOutLow, "Select or enter the low scale process output value")
        air_tips.SetToolTip(UpDownOutHigh, "Select or enter the high scale process output value")
        air_tips.SetToolTip(cmdCal4mA, "Configure Low scale process output against live input signal")
        air_tips.SetToolTip(cmdCal20mA, "Configure high scale process output against live input signal")

        air_tips.SetToolTip(RadButtOut1mA, "Select mA output signal- full range (0 to 20) mA")
        air_tips.SetToolTip(RadButtOut1Volts, "Select V output signal- full range (0 to 10) V")
        air_tips.SetToolTip(RadButtOut1BipolarVolts, "Select ±V output signal- full range (-10 to 10) V")
        air_tips.SetToolTip(upDownOut1Low, "Select or enter low scale output signal")
        air_tips.SetToolTip(UpDownOut1High, "Select or enter high scale output signal")
        air_tips.SetToolTip(ScanRate, "Select or enter desired record update period in minutes")

        ScanRate.Value = 1

        loading = True

        Warning.Visible = False

        Me.Cursor = Cursors.Default
        'DO NOT PUT ANY CODE BEFORE HERE
        PanelMonitor.Visible = False
        ButtonHalt.Visible = False
        ButtonScreen.Visible = False
        ButtonScreen.BackColor = Color.LightGray
        ScanRate.Value = 1
        ToolStripButtonScan.Visible = False
        'start timer
        Timer1.Enabled = True
        Warning.Visible = True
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
        Set_Update()
        loading = False
        ' DefaultToEditor runs after loading is cleared, because it copies the defaults into the
        ' editor only when loading is False.
        DefaultToEditor()
        Draw_X_Y_Grid1()

    End Sub

    ''' <summary>
    ''' The timer is stopped for the length of the handler and restarted at the end, so the next
    ''' tick is counted from when this check finishes.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        Timer1.Enabled = False
        Dim deviceStatus As Byte

        ' The device counts as present only if the check for the DIN_UNI serial returns FT_OK; any
        ' other status takes the no-device branch.
        deviceStatus = USB_FTDI.IsDeviceConnected("DIN_UNI")
        If deviceStatus = FT_ERRORS.FT_OK Then
            dserial = "DIN_UNI"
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

            ' A found device shows "SYNC DEVICE" until connection has been set True.
            If connection = False Then
                Warning.Text = "SYNC DEVICE"
            Else : connection = True
            End If
        Else
            ' While no device is found, this branch repeats on every tick, clearing the update
            ' state and closing the port each time.
            dserial = "NO_DEVICE"
            Set_Update()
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
            connection = False
            Warning.Visible = True
            Warning.Text = "NO DEVICE CONNECTED"
            USB_FTDI.Close_Port()
        End If
        Timer1.Enabled = True

    End Sub

    ''' <summary>
    ''' Loads a default resistance setup: process limits of ±1,000,000, an input span of 10 to
    ''' 10000, and a four-point table in which each signal equals its process value.
    ''' </summary>
    Sub DefaultToEditor()
        LBLtITLE.Text = "Resistance"
        min_process = -1000000
        max_process = 1000000
        UpDownOutLow.Minimum = min_process
        UpDownOutLow.Maximum = max_process
        UpDownOutHigh.Minimum = min_process
        UpDownOutHigh.Maximum = max_process
        loading = True
        ' loading is raised around this assignment and cleared straight after, so both If blocks
        ' below always run.
        RadButtInKohms.Checked = True
        loading = False
        TX_CONFIG.config_output_floats(0) = 10
        TX_CONFIG.config_output_floats(1) = 10000
        Dim dloop As Integer

        If loading = False Then

            ' A zero in byte 0 keeps the device in process mode; the Read button treats any
            ' non-zero value there as temperature mode.
            TX_CONFIG.config_input_byte(0) = 0
            TX_CONFIG.config_input_byte(3) = 0
            TX_CONFIG.config_input_float(0) = 10
            TX_CONFIG.config_input_float(1) = 10000
            TX_CONFIG.config_input_float(2) = 10
            TX_CONFIG.config_input_float(3) = 10000

            txtSignalRangeLow.Text = 10.0
            txtSignalRangeHigh.Text = 10000.0
            TX_CONFIG.title = "Resistance"
            TX_CONFIG.units = "PV"

            in_min = -0.1D
            in_max = 10502

            TX_CONFIG.config_input_byte(2) = 4

            Segments.Value = 4
            ' fp holds signal and process values in pairs, e.g. fp(4)=1000 and fp(5)=1000 give one
            ' point. Its 44 entries, 0 to 43, make 22 pairs, and entries 8 to 43 are cleared.
            TX_CONFIG.fp(0) = 5
            TX_CONFIG.fp(1) = 5
            TX_CONFIG.fp(2) = 10
            TX_CONFIG.fp(3) = 10
            TX_CONFIG.fp(4) = 1000
            TX_CONFIG.fp(5) = 1000
            TX_CONFIG.fp(6) = 10502
            TX_CONFIG.fp(7) = 10502

            For dloop = 8 To 43
                TX_CONFIG.fp(dloop) = 0
            Next dloop
        End If
        If loading = False Then
            write_TX_config_to_editor()
        End If

        ' The table is sorted ascending on its first column so the rows run in increasing order.
        DataGridChannel1.Sort(DataGridChannel1.Columns(0), System.ComponentModel.ListSortDirection.Ascending)

    End Sub

    Private Sub ProcessToEditor()

        ' processValue entries 1 to 4 fill the input, process, percent and output labels, shown
        ' with 2, 3, 2 and 3 decimals.
        lblIn1Signal.Text = Format(PROCESS_1.processValue(1), "0.00")
        lblCh1Proces.Text = Format(PROCESS_1.processValue(2), "0.000")
        lblCh1PerOut.Text = Format(PROCESS_1.processValue(3), "0.00")
        lblOut1Signal.Text = Format(PROCESS_1.processValue(4), "0.000")

    End Sub

    Private Sub ToolStripButtonRead_Click(sender As Object, e As EventArgs) Handles ToolStripButtonRead.Click

        ' Polling is stopped for the read so Timer1_Tick, which can close the port, does not run
        ' partway through.
        Timer1.Enabled = False
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor
        txtTagNumber1.Focus()
        Dim failed As Boolean
        ' From here, any runtime error jumps to L1, as does a True (failed) result from the read
        ' or from the editor update.
        On Error GoTo L1
        clear_process_data()
        failed = read_device_into_TX_CONFIG()

        If failed = True Then GoTo L1

        ' A device in temperature mode is either left alone, in which case the form exits with
        ' polling restored, or reset to the process defaults and written back before the editor is
        ' filled.
        If TX_CONFIG.config_input_byte(0) <> 0 Then
            Dim dialog_result As Integer
            dialog_result = MsgBox("Device set in temperature mode, do you wish to change to process mode ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "?")
            If dialog_result = vbNo Then
                MessageBox.Show("Please close this form and select temperature mode  form")
                Timer1.Enabled = True
                Me.Cursor = Cursors.Default
                Exit Sub
            Else
                Me.Refresh()
                DefaultToEditor()
                ToolStripButtonWrite_Click(Me.ToolStripButtonWrite, EventArgs.Empty)
            End If
        End If

        Warning.Visible = False

        failed = write_TX_config_to_editor()

        If failed = True Then GoTo L1 Else Me.Cursor = Cursors.Default

        Timer1.Enabled = True
        Warning.Visible = False
        clr_update()

        Exit Sub

' Every failure path comes here: it reports the error, restarts polling, shows the warning and
' restores the cursor.
L1:
        MsgBox("error reading data")

        Timer1.Enabled = True
        Warning.Visible = True

        Me.Cursor = Cursors.Default
        clr_update()

    End Sub

End Class
