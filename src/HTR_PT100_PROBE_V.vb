' A Windows form that edits, reads, writes, saves and records the configuration of a temperature
' device reached over USB, and keeps its working configuration in the shared TX_CONFIG structure.
' Timer1 polls for the device and enables the read, write, live-read and record controls only
' while the device answers. Reading fills TX_CONFIG from the device and then copies it into the
' controls through write_TX_config_to_editor. Writing runs the reverse path through
' write_editor_into_TX_config and write_TX_config_to_device, and the XML save and load buttons use
' the same two editor methods. Process values stay in °C inside TX_CONFIG and are converted to °F
' only for display while deg_F is set. Recording writes a header row and then one logged row per
' Timerscan tick, while Timer2 to Timer5 only animate icons.
Imports System.Threading

Public Class HTR_PT100_PROBE_V
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Set True by a poll that finds the device and False by one that does not, so "SYNC DEVICE" is
    ''' shown only when the device first appears.
    ''' </summary>
    Dim connection As Boolean
    Dim preview As Boolean
    Dim edit As Boolean
    Dim offset As Boolean
    Dim edit_sensor As Boolean

    'logging declarations

    Dim my_filename, filename As String
    Dim logTimer, logRate As Integer
    Dim my_time, my_date As String
    Dim Lin_Type As Byte
    'logging 
    Public PresentTab As Byte
 
    Public setup As Boolean
    Public max_segments As Byte
    Public max_poly_coefficients As Byte
    Public max_X_Y_coefficients As Byte
    Dim CallingForm
    Dim mlabel() As Label 'control array
    Dim ConnectedTodevice As Boolean

    ''' <summary>
    ''' Input-signal limits taken from config_input_float(0) and (1); a live reading outside them,
    ''' bounds included as valid, is shown as "Range".
    ''' </summary>
    Dim in_min As Decimal
    Dim in_max As Decimal
    Dim input_units As String
    Dim Mode As String
    ''' <summary>
    ''' Process span in the units currently displayed, from config_input_float(2) and (3), converted
    ''' when deg_F is set; it becomes the Minimum and Maximum of both process up-downs.
    ''' </summary>
    Dim min_process As Decimal
    Dim max_process As Decimal
    ''' <summary>
    ''' 0 means the process values are shown in °C; because the code tests it as a Boolean, any
    ''' nonzero value means °F.
    ''' </summary>
    Dim deg_F As Byte
    ''' <summary>
    ''' Text for one logged row: Data_1 input signal, Data_2 process value, Data_3 output signal,
    ''' Data_4 percent output; the live readers leave Data_5 to Data_8 blank.
    ''' </summary>
    Private Data_1 As String
    Private Data_2 As String
    Private Data_3 As String
    Private Data_4 As String
    Private Data_5 As String
    Private Data_6 As String
    Private Data_7 As String
    Private Data_8 As String
    Private Data_9 As String
    Private Data_10 As String
    ''' <summary>
    ''' Runs only when the close goes ahead, because FormClosing cancels user closes; both timers
    ''' stop before the port is released, so neither tick touches the USB link afterwards.
    ''' </summary>
    Private Sub TTR_HTR_V_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Timer1.Enabled = False
        Timerscan.Enabled = False

        USB_FTDI.Close_Port()
    End Sub

    Private Sub TTR_HTR_V_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A user close is always cancelled. The form is hidden and the calling form shown again, so
        ' this instance and its editor values are reused next time.
        If e.CloseReason = CloseReason.UserClosing Then e.Cancel = True

        ' Polling and logging stop before the port closes and the form hides, so a hidden form
        ' does no USB work.
        Timerscan.Enabled = False
        Timer1.Enabled = False
        USB_FTDI.Close_Port()
        Me.Hide()
        If Not IsNothing(CallingForm) Then CallingForm.Show()
        ' The caller is cleared after it is shown again, so a later close only returns to a form
        ' that has been set again.
        CallingForm = Nothing
    End Sub


    Private Sub TTR_HTR_V_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
    End Sub

    ''' <summary>
    ''' Fills tooltips and starts every device control hidden or disabled. Timer1 reveals them once
    ''' a poll finds the device. The editor is then loaded with defaults.
    ''' </summary>
    Private Sub TTR_HTR_V_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.Text = Customise.PT100_PROBEV_MODEL + " " + Customise.PT100_PROBEV
        Dim tip As New ToolTip
        tip.ShowAlways = True
        tip.SetToolTip(txtSignalRangeLow, " Low scale ")
        tip.SetToolTip(txtSignalRangeHigh, "high scale ")
        tip.SetToolTip(filter, "Set filter Time Constant in seconds")
        tip.SetToolTip(SensorOffset, "Select sensor offset - max range ± 10.0 deg")
        tip.SetToolTip(txtTagNumber1, "Enter tag Number (up to 20 characters)")
        tip.SetToolTip(DegC, "Select °C units")
        tip.SetToolTip(DegF, "Select °F units")
        tip.SetToolTip(UpDownOutLow, "Select or enter the low scale process output value")
        tip.SetToolTip(UpDownOutHigh, "Select or enter the high scale process output value")
        tip.SetToolTip(cmdCal4mA, "Configure Low scale process output against live input signal")
        tip.SetToolTip(cmdCal20mA, "Configure high scale process output against live input signal")
        tip.SetToolTip(upDownOut1Low, "Select or enter low scale output signal")
        tip.SetToolTip(UpDownOut1High, "Select or enter high scale output signal")
        tip.SetToolTip(ErrorOutSignal, "Select or enter Error output signal")
        tip.SetToolTip(ButtonScreen, "Start recording - Begin recording data.")
        tip.SetToolTip(ButtonHalt, "Stop recording - Stop recording data.")
        ' While loading is True, write_TX_config_to_editor refuses to fill the controls. It is
        ' cleared before DefaultToEditor for that reason.
        loading = True

        Me.Cursor = Cursors.Default
        ' Polling starts here, so the read, write and scan controls disabled below stay that way
        ' until the first tick finds the device.
        Timer1.Enabled = True
        tip.SetToolTip(ScanRate, "Select or enter desired record update period in minutes")

        ' One minute becomes a Timerscan interval of 60000 ms through ScanRate_ValueChanged.
        ScanRate.Value = 1

        PanelMonitor.Visible = False
        ButtonHalt.Visible = False
        ButtonScreen.Visible = False
        ButtonScreen.BackColor = Color.LightGray

        ScanRate.Value = 1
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
        ' The live-calibration buttons start out offered. Set_Update hides them again whenever the
        ' editor changes.
        clr_update()
        Warning.Visible = True
        PanelTempUnits.Visible = True
        DegC.Checked = True
        loading = False
        DefaultToEditor()

    End Sub
    ''' <summary>
    ''' Loads the input section from the master XML file, applies fixed output defaults to TX_CONFIG
    ''' and fills the editor. Under On Error Resume Next a failing step is skipped, so a missing
    ''' file still leaves the output defaults applied.
    ''' </summary>
    Public Sub DefaultToEditor()
        On Error Resume Next
        Dim my_filename As String = Nothing
        Dim filemgr As New specialfolder

        Me.Cursor = Cursors.WaitCursor
        ' The path is built under the common application-data folder, inside a folder named after
        ' the supplier.
        my_filename = filemgr.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & _
"\USB Speed Link Data\USB_Link\Lin\Master_Lin\PT100_3851_C.xml"

        get_input_xml(my_filename)
        Mode = "RTD"
        input_units = "ohms"
        deg_F = 0
        ' Output floats follow the layout used by write_editor_into_TX_config: (0) and (1) are the
        ' process low and high (0 and 100), (2) the error output (10), (3) the sensor offset (0),
        ' and (4) and (5) the output-signal low and high (0 and 10).
        in_min = TX_CONFIG.config_input_float(0)
        in_max = TX_CONFIG.config_input_float(1)
        TX_CONFIG.config_output_floats(0) = 0
        TX_CONFIG.config_output_floats(1) = 100
        TX_CONFIG.config_output_floats(2) = 10
        TX_CONFIG.config_output_floats(3) = 0
        TX_CONFIG.config_output_floats(4) = 0
        TX_CONFIG.config_output_floats(5) = 10
        TX_CONFIG.config_output_floats(6) = 0
        TX_CONFIG.config_output_floats(7) = 0

        ' (1)=19 with (0)=1 is the pair that the read, live-read and scan paths require before
        ' they use any data. (2)=1 is the stored form of a filter setting of 0.
        TX_CONFIG.config_output_int(0) = 1
        TX_CONFIG.config_output_int(1) = 19
        TX_CONFIG.config_output_int(2) = 1
        TX_CONFIG.config_output_int(3) = 0
        TX_CONFIG.units = "PV"

        Me.Cursor = Cursors.Default
        ' A wide temporary span lets the default values fit the controls.
        ' write_TX_config_to_editor then replaces it with the span from config_input_float(2) and
        ' (3).
        min_process = -205
        max_process = 1000

        UpDownOutLow.Minimum = min_process
        UpDownOutLow.Maximum = max_process

        UpDownOutHigh.Minimum = min_process
        UpDownOutHigh.Maximum = max_process

        write_TX_config_to_editor()

    End Sub
    ''' <summary>
    ''' Keeps the low output at least 1 below the high output. With the high output at 20, the low
    ''' maximum becomes 19.
    ''' </summary>
    Private Sub upDownOut1Low_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles upDownOut1Low.GotFocus
        upDownOut1Low.Maximum = UpDownOut1High.Value - 1
    End Sub
    ''' <summary>
    ''' Mirror of the low-side rule: with the low output at 4, the high minimum becomes 5.
    ''' </summary>
    Private Sub UpDownOut1High_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpDownOut1High.GotFocus
        UpDownOut1High.Minimum = upDownOut1Low.Value + 1
    End Sub
    ''' <summary>
    ''' Shows four PROCESS_1 values to three decimals. Indices 1 to 4 map to the same labels that
    ''' the live readers fill from MY_PROCESS_DATA.
    ''' </summary>
    Private Sub ProcessToEditor()

        lblIn1Signal.Text = Format(PROCESS_1.processValue(1), "0.000")

        lblCh1Proces.Text = Format(PROCESS_1.processValue(2), "0.000")
        lblCh1PerOut.Text = Format(PROCESS_1.processValue(3), "0.000")
        lblOut1Signal.Text = Format(PROCESS_1.processValue(4), "0.000")
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim status As Byte
        ' The timer is off during the check and back on at the end, so its interval counts from
        ' the end of each check.
        Timer1.Enabled = False
        ' On success "USBCON" is also stored in dserial, which every other USB call in this form
        ' passes as the device name.
        status = USB_FTDI.IsDeviceConnected("USBCON")
        If status = FT_ERRORS.FT_OK Then
            dserial = "USBCON"
            If connection = False Then

                Warning.Text = "SYNC DEVICE"
                Warning.Visible = True
                connection = True
            End If
            ToolStripButtonWrite.Enabled = True
            ToolStripButtonWrite.Visible = True
            ToolStripButtonRead.Enabled = True
            ToolStripButtonRead.Visible = True
            READPROCESS.Enabled = True
            READPROCESS.Visible = True

            ToolStripButtonScan.Visible = True
            ToolStripButtonScan.Enabled = True
            Panel3.Visible = True
            ' This sleep blocks the UI thread for 200 ms on every tick while the device is
            ' present.
            Thread.Sleep(200)  'allow time for buttons to be enabled 
            ToolStripSeparator1.Visible = True
            ToolStripSeparator2.Visible = True
        Else
            ' dserial becomes "NO_DEVICE" and the port is closed. connection is cleared, so the
            ' next successful poll shows "SYNC DEVICE" again.
            dserial = "NO_DEVICE"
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
            Warning.Text = "NO CONFIGURATOR"
            USB_FTDI.Close_Port()
        End If
        Timer1.Enabled = True
    End Sub
    ''' <summary>
    ''' Reads the device configuration, checks the model pair and pushes defaults when fp(0) is not
    ''' 17, then fills the editor. READPROCESS and start_scan call it with sender 1 to refresh
    ''' TX_CONFIG, in_min and in_max before a live read.
    ''' </summary>
    Private Sub ToolStripButtonRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo mcu_err
        clear_process_data()
        ' Checking °C first lets DegC_CheckedChanged turn any °F values back before deg_F is
        ' cleared. The editor is then filled without conversion.
        DegC.Checked = True
        deg_F = 0
        ' read_device_into_TX_CONFIG returns True when an exception is raised or the status is
        ' not OK. A non-OK status also shows its own message.
        If read_device_into_TX_CONFIG() Then
            GoTo mcu_err
        Else
            ' Both config_output_int(1)=19 and (0)=1 must match. Otherwise nothing is copied into
            ' the editor and the model warning stays visible.
            If TX_CONFIG.config_output_int(1) = 19 And TX_CONFIG.config_output_int(0) = 1 Then

                ' When fp(0) is not 17, the defaults are loaded and written through the Write
                ' handler before the editor is refreshed. That handler shows its own success
                ' message and re-enables Timer1.
                If Not TX_CONFIG.fp(0) = 17 Then
                    MessageBox.Show("Device connected is not configured for process use - default process setting will now be downloaded to device")
                    Refresh()
                    DefaultToEditor()
                    ToolStripButtonWrite_Click(ToolStripButtonWrite, System.EventArgs.Empty)
                    Warning.Visible = False
                End If
                If write_TX_config_to_editor() Then GoTo mcu_err
                Warning.Visible = False
            Else
                MessageBox.Show("Incorrect device connected - please check label for correct model type")
                Warning.Visible = True
            End If
        End If
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        clr_update()
        Exit Sub
' The error path reports the failure and restarts polling, and it still offers the calibration
' buttons through clr_update.
mcu_err:
        MsgBox("error reading data")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        clr_update()
        Warning.Visible = True
    End Sub
    ''' <summary>
    ''' Confirms the model with the same 19 and 1 pair, copies the editor into TX_CONFIG and sends
    ''' it to the device. The warning is cleared only when both steps succeed.
    ''' </summary>
    Private Sub ToolStripButtonWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.Click

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' Moving focus off the up-down being edited lets it commit any typed text before the
        ' editor is read.
        txtTagNumber1.Focus()
        On Error GoTo mcu_err
        clear_process_data()
        Dim status As FT_ERRORS
        status = USB_LOOP.Command_READ_TTx200_MODEL(dserial, 19, 1)
        If status = FT_ERRORS.FT_OK Then

            ' The editor must be copied into TX_CONFIG before the device write; otherwise the
            ' device would receive the previous TX_CONFIG.
            If write_editor_into_TX_config() Then GoTo mcu_err
            If write_TX_config_to_device() Then GoTo mcu_err
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            clr_update()
            Warning.Visible = False
            MessageBox.Show("Configuration Successfully Sent To Device")
        Else
            ' A non-OK model reply writes nothing, and Set_Update keeps the calibration buttons
            ' hidden.
            MessageBox.Show("Incorrect model connected, Write abandoned")
            Me.Cursor = Cursors.Default
            Timer1.Enabled = True
            Set_Update()
            Me.Cursor = Cursors.Default
            Warning.Visible = True
            Exit Sub
        End If
        Exit Sub
mcu_err:
        MsgBox("error loading data")
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Set_Update()
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Takes one live reading. A full configuration read runs first, so the range check and model
    ''' pair use the device's current values.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo mcu_err

        ' The sender is 1 and the event arguments are Nothing; the handler uses neither.
        Call ToolStripButtonRead_Click(1, Nothing)

        Dim status As FT_ERRORS
        status = USB_LOOP.Command_READ_TTx200_PROCESS(dserial, MY_PROCESS_DATA)
        ' Any nonzero status goes to the error path, which only restores the timer and cursor. The
        ' labels keep the "0.0" set by the read.
        If status Then
            GoTo mcu_err
        Else
            If TX_CONFIG.config_output_int(1) = 19 And TX_CONFIG.config_output_int(0) = 1 Then

                ' With in_min 18 and in_max 390, a reading of 400 shows "Range" for both signal
                ' and process, while 390 itself is shown as a number.
                If MY_PROCESS_DATA.PROCESS_DATA(1) > in_max Or MY_PROCESS_DATA.PROCESS_DATA(1) < in_min Then
                    lblIn1Signal.Text = "Range"
                    Data_1 = "Range"
                    lblCh1Proces.Text = "Range"
                    Data_2 = "Range"
                Else
                    ' "####0.000" keeps at least one integer digit and three decimals: 123.4567
                    ' becomes "123.457" and 0.5 becomes "0.500".
                    lblIn1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")
                    Data_1 = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")
                    lblCh1Proces.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0")
                    Data_2 = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0")
                End If
                ' Output signal (index 4) and percent output (index 3) are shown even when the
                ' input is out of range.
                lblOut1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000")
                Data_3 = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000")
                lblCh1PerOut.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")
                Data_4 = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")
                Data_5 = ""
                Data_6 = ""
                Data_7 = ""
                Data_8 = ""
            End If
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

mcu_err:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Returns False only when the read status is OK. A nonzero status or an exception shows a
    ''' message, closes the port and returns True.
    ''' </summary>
    Private Function read_device_into_TX_CONFIG() As Boolean
        On Error GoTo mcu_err
        Dim status As FT_ERRORS = USB_LOOP.Command_READ_TTx200_CONFIG(dserial, TX_CONFIG)
        If status Then
            On Error GoTo mcu_err
            MsgBox("Error reading Config", MsgBoxStyle.Exclamation)
            read_device_into_TX_CONFIG = True
            USB_FTDI.Close_Port()
            Exit Function
        Else
            Return False
        End If
mcu_err:
        MessageBox.Show("Error  reading device")
        USB_FTDI.Close_Port()
        Return (True)
    End Function


    ''' <summary>
    ''' Same shape as the read: False only on an OK status. The exception path sets the result to
    ''' True through the function name and falls out of the end.
    ''' </summary>
    Private Function write_TX_config_to_device() As Boolean
        On Error GoTo mcu_err
        Dim status As FT_ERRORS = USB_LOOP.Command_SET_TTx200_CONFIG(dserial, TX_CONFIG)
        If status Then
            On Error GoTo mcu_err
            MsgBox("Error writing config", MsgBoxStyle.Exclamation)
            write_TX_config_to_device = True
            USB_FTDI.Close_Port()
            Exit Function

        Else
            Return False
        End If
mcu_err:

        MsgBox("Error writing config", MsgBoxStyle.Exclamation)
        write_TX_config_to_device = True
        USB_FTDI.Close_Port()

    End Function
    ''' <summary>
    ''' Copies TX_CONFIG into the controls. It returns True and closes the port without touching any
    ''' control while loading is set. It also returns True with "Error reading config" if a step
    ''' throws; a NumericUpDown throws when given a Value outside its Minimum to Maximum.
    ''' </summary>
    Private Function write_TX_config_to_editor() As Boolean
        On Error GoTo mcu_err
        Set_Update()
        If loading = False Then

            Set_Update()

            Mode = "RTD"
            LBLtITLE.Text = TX_CONFIG.title
            ' config_input_byte(3)=0 gives "ohms"; any other value gives "%".
            If TX_CONFIG.config_input_byte(3) = 0 Then input_units = "ohms" Else input_units = "%"
            ' In °F the span is converted with ×1.8+32: -205 °C becomes -337 °F, and 1000 °C
            ' becomes 1832 °F.
            If deg_F Then
                min_process = TX_CONFIG.config_input_float(2) * 1.8 + 32
                max_process = TX_CONFIG.config_input_float(3) * 1.8 + 32
            Else
                min_process = TX_CONFIG.config_input_float(2)
                max_process = TX_CONFIG.config_input_float(3)
            End If
            ' The limits are set before the values below, so each value is checked against the new
            ' span and not the old one.
            UpDownOutLow.Minimum = min_process
            UpDownOutLow.Maximum = max_process

            UpDownOutHigh.Minimum = min_process
            UpDownOutHigh.Maximum = max_process
            in_min = TX_CONFIG.config_input_float(0)
            in_max = TX_CONFIG.config_input_float(1)
            PanelTempUnits.Visible = True
            lblOut1ProcessUnits.Visible = False
            txtSignalRangeLow.Text = Format(min_process, "###0.0")
            txtSignalRangeHigh.Text = Format(max_process, "###0.0")
            Labelerrorout.Visible = True
            ErrorOutSignal.Visible = True
            LabelOffset.Visible = True
            SensorOffset.Visible = True
            SensorOffset.Value = TX_CONFIG.config_output_floats(3)
            txtTagNumber1.Text = TX_CONFIG.tag_number

            ' The stored filter value decodes as 1 to 0 s, and otherwise as the stored value
            ' divided by 4: 10 becomes 2.5 s.
            If TX_CONFIG.config_output_int(2) = 1 Then
                filter.Value = 0
            Else
                filter.Value = TX_CONFIG.config_output_int(2) / 4
            End If
            ' The error output is held within the control's limits and then rounded to one
            ' decimal, so 3.62 becomes 3.6.
            If TX_CONFIG.config_output_floats(2) > ErrorOutSignal.Maximum Then
                ErrorOutSignal.Value = ErrorOutSignal.Maximum
            ElseIf TX_CONFIG.config_output_floats(2) < ErrorOutSignal.Minimum Then
                ErrorOutSignal.Value = ErrorOutSignal.Minimum
            Else
                ErrorOutSignal.Value = CDec(Format(TX_CONFIG.config_output_floats(2), "#0.0"))
            End If

            ' These four values are not clamped. One outside its control's limits raises an error
            ' and ends at mcu_err.
            UpDownOutLow.Value = TX_CONFIG.config_output_floats(0)
            UpDownOutHigh.Value = TX_CONFIG.config_output_floats(1)
            upDownOut1Low.Value = TX_CONFIG.config_output_floats(4)
            UpDownOut1High.Value = TX_CONFIG.config_output_floats(5)

        Else
            USB_FTDI.Close_Port()
            Return (True)
        End If
        Return False
mcu_err:
        MessageBox.Show("Error  reading config")
        USB_FTDI.Close_Port()
        Return (True)
    End Function

    ''' <summary>
    ''' Copies the controls into TX_CONFIG, encoding the filter and converting the process values
    ''' back to °C when °F is shown. There is no error trap, so an exception reaches the caller;
    ''' every path that completes returns False.
    ''' </summary>
    Public Function write_editor_into_TX_config() As Boolean

        TX_CONFIG.tag_number = CleanString(txtTagNumber1.Text)


        ' This is the inverse of the decode in write_TX_config_to_editor: 0 s is stored as 1, and
        ' 2.5 s is stored as 10.
        If filter.Value = 0 Then
            TX_CONFIG.config_output_int(2) = 1
        Else
            TX_CONFIG.config_output_int(2) = filter.Value * 4
        End If

        TX_CONFIG.config_output_int(3) = 0
        ' (1) is written as 19 every time, matching the model pair that the readers check.
        TX_CONFIG.config_output_int(1) = 19
        If deg_F Then
            ' °F is turned back into °C: 212 °F gives (212−32)×0.55555556 ≈ 100.0000008.
            TX_CONFIG.config_output_floats(0) = (UpDownOutLow.Value - 32) * 0.55555556
            TX_CONFIG.config_output_floats(1) = (UpDownOutHigh.Value - 32) * 0.55555556
        Else
            TX_CONFIG.config_output_floats(0) = UpDownOutLow.Value
            TX_CONFIG.config_output_floats(1) = UpDownOutHigh.Value

        End If

        ' The error output, offset and output-signal limits are stored without unit conversion.
        TX_CONFIG.config_output_floats(2) = ErrorOutSignal.Value

        TX_CONFIG.config_output_floats(3) = SensorOffset.Value
        TX_CONFIG.config_output_floats(4) = upDownOut1Low.Value
        TX_CONFIG.config_output_floats(5) = UpDownOut1High.Value


        ' The control limits are reset to the span from the input configuration, in the units shown.
        If deg_F Then
            min_process = TX_CONFIG.config_input_float(2) * 1.8 + 32
            max_process = TX_CONFIG.config_input_float(3) * 1.8 + 32
        Else
            min_process = TX_CONFIG.config_input_float(2)
            max_process = TX_CONFIG.config_input_float(3)
        End If

        UpDownOutLow.Minimum = min_process
        UpDownOutLow.Maximum = max_process

        UpDownOutHigh.Minimum = min_process
        UpDownOutHigh.Maximum = max_process

        Return False
    End Function


    ''' <summary>
    ''' Resets the display to °C so the loaded values go into the editor unconverted. True is passed
    ''' where the file buttons pass False, and WorkingSave uses the same True. Set_Update marks the
    ''' editor as not matching the device.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.Click

        Me.Cursor = Cursors.WaitCursor
        Warning.Visible = True
        DegC.Checked = True
        deg_F = 0
        get_VALNOTRA16xx_xml(True, Customise.PT100_PROBEV_MODEL)
        write_TX_config_to_editor()
        Me.Cursor = Cursors.Default
        Set_Update()
    End Sub

    ''' <summary>
    ''' Takes one reading and logs one row per tick. EventCount rises only after a row is logged. It
    ''' uses the TX_CONFIG and input limits from start_scan's read without re-reading them. A failed
    ''' read skips the row and leaves Timerscan running.
    ''' </summary>
    Private Sub Timerscan_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timerscan.Tick
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo mcu_err

        Dim status As FT_ERRORS
        status = USB_LOOP.Command_READ_TTx200_PROCESS(dserial, MY_PROCESS_DATA)
        If status Then
            GoTo mcu_err
        Else
            If TX_CONFIG.config_output_int(1) = 19 And TX_CONFIG.config_output_int(0) = 1 Then

                If MY_PROCESS_DATA.PROCESS_DATA(1) > in_max Or MY_PROCESS_DATA.PROCESS_DATA(1) < in_min Then
                    lblIn1Signal.Text = "Range"
                    Data_1 = "Range"
                    lblCh1Proces.Text = "Range"
                    Data_2 = "Range"
                Else
                    lblIn1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")
                    Data_1 = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")
                    lblCh1Proces.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0")
                    Data_2 = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0")
                End If
                lblOut1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000")
                Data_3 = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000")
                lblCh1PerOut.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")
                Data_4 = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")
                Data_5 = ""
                Data_6 = ""
                Data_7 = ""
                Data_8 = ""
                ' False marks a data row; start_scan passes True together with the column titles.
                log(EventCount, Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, False, Customise.PT100_PROBEV_MODEL, Customise.Supplier_Name)

                EventCount = EventCount + 1
            End If
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

mcu_err:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Only opens the record panel. Recording itself starts from ButtonScreen.
    ''' </summary>
    Private Sub ToolStripButtonScan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.Click

        txtTagNumber1.Focus()
        Refresh()
        PanelMonitor.Visible = True
        ButtonHalt.Visible = False
        ButtonScreen.Visible = True
        ButtonScreen.BackColor = Color.LightGray
        lblMonitor.Visible = True
        lblMonitor.Text = "RECORD"
        lblMonitor.ForeColor = Color.Black


    End Sub
    ''' <summary>
    ''' Writes the header row and refreshes the configuration, then logs a first row at once and
    ''' enables Timerscan. On error Timerscan stays off.
    ''' </summary>
    Private Sub start_scan()
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo mcu_err
        ' The header columns line up with the rows: Signal is PROCESS_DATA(1), Temperature. is
        ' (2), mAOutput is (4) and % Output is (3).
        log("Event", "Signal", "Temperature.", "mAOutput", "% Output", "", "", "", "", "", "", True, Customise.PT100_PROBEV_MODEL, Customise.Supplier_Name)

        ToolStripButtonScan.ForeColor = Color.Green


        Call ToolStripButtonRead_Click(1, Nothing)

        Dim status As FT_ERRORS
        status = USB_LOOP.Command_READ_TTx200_PROCESS(dserial, MY_PROCESS_DATA)
        If status Then
            GoTo mcu_err
        Else
            If TX_CONFIG.config_output_int(1) = 19 And TX_CONFIG.config_output_int(0) = 1 Then

                If MY_PROCESS_DATA.PROCESS_DATA(1) > in_max Or MY_PROCESS_DATA.PROCESS_DATA(1) < in_min Then
                    lblIn1Signal.Text = "Range"
                    Data_1 = "Range"
                    lblCh1Proces.Text = "Range"
                    Data_2 = "Range"
                Else
                    lblIn1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")
                    Data_1 = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")
                    lblCh1Proces.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0")
                    Data_2 = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.0")
                End If
                lblOut1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000")
                Data_3 = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000")
                lblCh1PerOut.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")
                Data_4 = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")
                Data_5 = ""
                Data_6 = ""
                Data_7 = ""
                Data_8 = ""

                log(EventCount, Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, False, Customise.PT100_PROBEV_MODEL, Customise.Supplier_Name)
                EventCount = EventCount + 1
            End If

        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' Reached only when the process read returned OK, so the next row follows one full
        ' interval later.
        Timerscan.Enabled = True
        Exit Sub


mcu_err:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Timerscan.Enabled = False

    End Sub
    
    Private Sub txtOut1ProcessHigh_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub
    Private Sub txtOut1ProcessLow_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub

    ''' <summary>
    ''' The tag is copied into TX_CONFIG on every keystroke, and Set_Update marks the editor as
    ''' changed.
    ''' </summary>
    Private Sub txtTagNumber1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTagNumber1.TextChanged
        TX_CONFIG.tag_number = CleanString(txtTagNumber1.Text)
        Set_Update()
    End Sub
    Private Sub txtOut1ProcessLow_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub
    Private Sub txtOut1ProcessLow_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TX_CONFIG.config_output_floats(0) = upDownOut1Low.Value
    End Sub
    Private Sub txtOut1ProcessHigh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub
    Private Sub txtOut1ProcessHigh_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TX_CONFIG.config_output_floats(1) = UpDownOut1High.Value
    End Sub


    ''' <summary>
    ''' Copies the editor into TX_CONFIG so the XML reflects the controls. False is passed where the
    ''' working-copy buttons pass True.
    ''' </summary>
    Private Sub ToolStripButtonFileSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.Click

        Me.Cursor = Cursors.WaitCursor
        txtTagNumber1.Focus()
        write_editor_into_TX_config()
        Save_VALNOTRA16xx_Xml(False, Customise.PT100_PROBEV_MODEL)
        Me.Cursor = Cursors.Default

    End Sub
  
    ''' <summary>
    ''' Resets the display to °C before loading, the same way the working load does, and then marks
    ''' the editor as changed.
    ''' </summary>
    Private Sub ToolStripButtonFileLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileLoad.Click

        Me.Cursor = Cursors.WaitCursor
        Warning.Visible = True
        DegC.Checked = True
        deg_F = 0
        get_VALNOTRA16xx_xml(False, Customise.PT100_PROBEV_MODEL)
        write_TX_config_to_editor()
        Me.Cursor = Cursors.Default
        Set_Update()
    End Sub
    ''' <summary>
    ''' Marks WorkingLoad red. Its hover handlers only switch between black and blue, so the red
    ''' marker survives hovering.
    ''' </summary>
    Private Sub ToolStripButton1WorkingSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.Click
        ToolStripButton1WorkingLoad.ForeColor = Color.Red
        Me.Cursor = Cursors.WaitCursor
        txtTagNumber1.Focus()
        write_editor_into_TX_config()
        Save_VALNOTRA16xx_Xml(True, Customise.PT100_PROBEV_MODEL)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ToolStrip1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked

    End Sub
    Private Sub txtOut1ProcessLow_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
   
    ''' <summary>
    ''' Copies the whole editor into TX_CONFIG and resets both process limits to the span in the
    ''' units shown before editing starts.
    ''' </summary>
    Private Sub UpDownOutLow_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpDownOutLow.GotFocus
        write_editor_into_TX_config()
    End Sub
    ''' <summary>
    ''' Any change hides the calibration buttons until a read or write calls clr_update. It also
    ''' fires while write_TX_config_to_editor assigns values.
    ''' </summary>
    Private Sub UpDownOutLow_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpDownOutLow.ValueChanged
        Set_Update()
        Warning.Visible = True
    End Sub

    Private Sub UpDownOutHigh_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpDownOutHigh.GotFocus
        write_editor_into_TX_config()
    End Sub
    Private Sub UpDownOutHigh_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpDownOutHigh.ValueChanged
        Set_Update()
        Warning.Visible = True
    End Sub
    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub
    Private Sub lblInputUnits_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' The conversion runs only when deg_F was 0, so a repeated check event cannot convert the
    ''' values twice.
    ''' </summary>
    Private Sub DegF_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DegF.CheckedChanged
        If DegF.Checked Then
            If deg_F = 0 Then
                min_process = TX_CONFIG.config_input_float(2) * 1.8 + 32
                max_process = TX_CONFIG.config_input_float(3) * 1.8 + 32
                ' The values are scaled before the limits change, so a raised minimum cannot clamp
                ' them first, and assigned once the limits span °F. Example: 100 °C becomes 212 °F.
                Dim newLowF As Decimal = UpDownOutLow.Value * 1.8 + 32
                Dim newHighF As Decimal = UpDownOutHigh.Value * 1.8 + 32
                UpDownOutLow.Minimum = min_process
                UpDownOutLow.Maximum = max_process
                UpDownOutHigh.Minimum = min_process
                UpDownOutHigh.Maximum = max_process
                UpDownOutLow.Value = newLowF
                UpDownOutHigh.Value = newHighF
                txtSignalRangeLow.Text = Format(min_process, "###0.0")
                txtSignalRangeHigh.Text = Format(max_process, "###0.0")
            End If
            deg_F = 1
            Warning.Visible = True
        End If
    End Sub
    Private Sub DegC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DegC.CheckedChanged
        If DegC.Checked Then
            ' Converts only when the display was in °F, so checking °C while already in °C leaves
            ' the values unchanged.
            If deg_F <> 0 Then
                min_process = TX_CONFIG.config_input_float(2)
                max_process = TX_CONFIG.config_input_float(3)
                ' Values are scaled down first, the limits are narrowed to the °C span, and the
                ' scaled values are then held within those limits.
                Dim newLowC As Decimal = (UpDownOutLow.Value - 32) * (0.5555556)
                Dim newHighC As Decimal = (UpDownOutHigh.Value - 32) * (0.5555556)
                UpDownOutLow.Minimum = min_process
                UpDownOutLow.Maximum = max_process
                UpDownOutHigh.Minimum = min_process
                UpDownOutHigh.Maximum = max_process
                ' The clamp covers rounding: 1832 °F gives 1800×0.5555556 = 1000.00008, which is
                ' held at a maximum of 1000.
                UpDownOutLow.Value = Math.Min(Math.Max(newLowC, UpDownOutLow.Minimum), UpDownOutLow.Maximum)
                UpDownOutHigh.Value = Math.Min(Math.Max(newHighC, UpDownOutHigh.Minimum), UpDownOutHigh.Maximum)

                txtSignalRangeLow.Text = Format(min_process, "###0.0")
                txtSignalRangeHigh.Text = Format(max_process, "###0.0")
            End If
            deg_F = 0
            Warning.Visible = True
        End If

    End Sub
    ''' <summary>
    ''' The error output goes straight into TX_CONFIG on each change, with no unit conversion.
    ''' </summary>
    Private Sub ErrorOutSignal_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ErrorOutSignal.ValueChanged
        TX_CONFIG.config_output_floats(2) = ErrorOutSignal.Value
        Set_Update()
        Warning.Visible = True
    End Sub
    

    ''' <summary>
    ''' Reads the live process value (index 2, in °C) and converts it when °F is shown. It is taken
    ''' as the low process value only when it lies strictly inside the control's limits.
    ''' </summary>
    Private Sub cmdCal4mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCal4mA.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo mcu_err

        Dim status As FT_ERRORS
        status = USB_LOOP.Command_READ_TTx200_PROCESS(dserial, MY_PROCESS_DATA)
        If status Then
            GoTo mcu_err
        Else
            Dim live_process As Decimal = MY_PROCESS_DATA.PROCESS_DATA(2)
            If deg_F Then live_process = live_process * 1.8D + 32
            ' The comparisons are strict: with limits -205 to 1000, a live value of exactly 1000
            ' or -205 is rejected.
            If live_process < UpDownOutLow.Maximum And live_process > UpDownOutLow.Minimum Then
                UpDownOutLow.Value = live_process
            Else
                MessageBox.Show("value outside process range!")
            End If
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Warning.Visible = True
        End If

        Exit Sub

mcu_err:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Warning.Visible = True

    End Sub

    ''' <summary>
    ''' Same rule as cmdCal4mA, applied to the high process value.
    ''' </summary>
    Private Sub cmdCal20mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCal20mA.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo mcu_err

        Dim status As FT_ERRORS
        status = USB_LOOP.Command_READ_TTx200_PROCESS(dserial, MY_PROCESS_DATA)
        If status Then
            GoTo mcu_err
        Else
            Dim live_process As Decimal = MY_PROCESS_DATA.PROCESS_DATA(2)
            If deg_F Then live_process = live_process * 1.8D + 32
            If live_process < UpDownOutHigh.Maximum And live_process > UpDownOutHigh.Minimum Then
                UpDownOutHigh.Value = live_process
            Else
                MessageBox.Show("value outside process range!")
            End If
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Warning.Visible = True
        End If

        Exit Sub

mcu_err:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Warning.Visible = True
    End Sub
    ''' <summary>
    ''' Readouts are reset before a read or write, so stale live values are not left showing beside
    ''' a new configuration.
    ''' </summary>
    Private Sub clear_process_data()
        lblIn1Signal.Text = "0.0"
        lblCh1Proces.Text = "0.0"
        lblOut1Signal.Text = "0.0"
        lblCh1PerOut.Text = "0.0"

    End Sub
    Private Sub filter_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles filter.ValueChanged
        Set_Update()
        Warning.Visible = True
    End Sub
    Private Sub SensorOffset_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SensorOffset.ValueChanged
        Set_Update()
        Warning.Visible = True
    End Sub

    Private Sub ToolStripButtonHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonHelp.Click
        MessageBox.Show("For additional help please refer to suppliers web site for the latest issue data sheet and user manual. Web site address is printed on the product label.")
    End Sub
    ''' <summary>
    ''' Marks the editor as differing from the device and hides live calibration. Only clr_update
    ''' offers it again, and the read path and a successful write call clr_update.
    ''' </summary>
    Private Sub Set_Update()
        Warning.Visible = True
        cmdCal4mA.Enabled = False
        cmdCal4mA.Visible = False
        cmdCal20mA.Enabled = False
        cmdCal20mA.Visible = False
        labelLiveCal.Visible = False

    End Sub
    Private Sub clr_update()
        cmdCal4mA.Enabled = True
        cmdCal4mA.Visible = True
        cmdCal20mA.Enabled = True
        cmdCal20mA.Visible = True
        labelLiveCal.Visible = True
    End Sub
    ''' <summary>
    ''' Close goes through FormClosing, which hides this form and shows the calling form.
    ''' </summary>
    Private Sub ToolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
      
    End Sub


    ''' <summary>
    ''' Minutes are turned into milliseconds: 5 gives 300000 ms.
    ''' </summary>
    Private Sub ScanRate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScanRate.ValueChanged
        Timerscan.Interval = ScanRate.Value * 60000
    End Sub
    ''' <summary>
    ''' Resets EventCount and sets the interval before start_scan, which enables Timerscan only
    ''' after the header and first row.
    ''' </summary>
    Private Sub ButtonScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonScreen.Click

        Timer4.Enabled = True
        EventCount = 0
        lblMonitor.Text = "RECORDING"
        lblMonitor.ForeColor = Color.Red


        Timerscan.Interval = ScanRate.Value * 60000
        start_scan()


        ToolStripButtonScan.ForeColor = Color.Black

        PanelMonitor.Visible = True
        ButtonHalt.Visible = True
        ButtonScreen.Visible = False

        ButtonHalt.Focus()

    End Sub

    Private Sub ButtonHalt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonHalt.Click
        ' Timer4 is stopped and the icon restored, because the blink can leave either image
        ' showing.
        Timer4.Enabled = False
        ToolStripButtonScan.Image = My.Resources.record8
        PanelMonitor.Visible = False
        ButtonHalt.Visible = False
        ButtonScreen.Visible = False
        ButtonScreen.BackColor = Color.LightGray
        Timerscan.Enabled = False
       
        lblMonitor.ForeColor = Color.Black
        lblMonitor.Visible = False
    End Sub
    Private Sub ToolStripButton1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseEnter
        ToolStripButton1.Image = My.Resources.power26_red
    End Sub
    Private Sub ToolStripButton1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseLeave
        ToolStripButton1.Image = My.Resources.power26
    End Sub
    Private writeicon As Boolean
    ''' <summary>
    ''' Alternates the two images on each tick, at the 200 ms set on mouse enter. Mouse leave stops
    ''' the timer and restores the plain image.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        If writeicon = True Then
            ToolStripButtonWrite.Image = My.Resources.download61_blue
        Else
            ToolStripButtonWrite.Image = My.Resources.download61_blue_no_arrow
        End If
        writeicon = Not writeicon
    End Sub

    Private Sub ToolStripButtonWrite_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseEnter
        Timer2.Enabled = True
        Timer2.Interval = 200
    End Sub

    Private Sub ToolStripButtonWrite_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseLeave
        Timer2.Enabled = False
        ToolStripButtonWrite.Image = My.Resources.download61
    End Sub
    Private readicon As Boolean
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        If readicon = True Then
            ToolStripButtonRead.Image = My.Resources.upload36_blue_no_arrow
        Else
            ToolStripButtonRead.Image = My.Resources.upload36
        End If
        readicon = Not readicon
    End Sub

    Private Sub ToolStripButtonRead_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.MouseEnter
        Timer3.Enabled = True
        Timer3.Interval = 200
    End Sub

    Private Sub ToolStripButtonRead_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.MouseLeave
        Timer3.Enabled = False
        ToolStripButtonRead.Image = My.Resources.upload36
    End Sub
    Private recordicon As Boolean
    ''' <summary>
    ''' Blinks the record icon while recording. ButtonScreen starts it and ButtonHalt stops it.
    ''' </summary>
    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        If recordicon = True Then
            ToolStripButtonScan.Image = My.Resources.record8red
        Else
            ToolStripButtonScan.Image = My.Resources.record8withoutcircle
        End If
        recordicon = Not recordicon
    End Sub

    Private Sub ToolStripButtonScan_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.MouseEnter
        ToolStripButtonScan.Image = My.Resources.record8red
    End Sub

    Private Sub ToolStripButtonScan_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.MouseLeave
        ToolStripButtonScan.Image = My.Resources.record8
    End Sub

    Private Sub ButtonScreen_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonScreen.MouseEnter
        ButtonScreen.Image = My.Resources.player4_green
    End Sub

    Private Sub ButtonScreen_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonScreen.MouseLeave
        ButtonScreen.Image = My.Resources.player4
    End Sub
    Private Sub ToolStripButton1WorkingSave_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseEnter
        ToolStripButton1WorkingSave.ForeColor = Color.Blue
    End Sub

    Private Sub ToolStripButton1WorkingSave_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseLeave
        ToolStripButton1WorkingSave.ForeColor = Color.Black
    End Sub

    Private Sub ToolStripButton1WorkingLoad_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseEnter
        If ToolStripButton1WorkingLoad.ForeColor = Color.Black Then ToolStripButton1WorkingLoad.ForeColor = Color.Blue
    End Sub

    Private Sub ToolStripButton1WorkingLoad_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseLeave
        If ToolStripButton1WorkingLoad.ForeColor = Color.Blue Then ToolStripButton1WorkingLoad.ForeColor = Color.Black
    End Sub

    Private Sub ToolStripButtonHelp_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonHelp.MouseEnter
        ToolStripButtonHelp.Image = My.Resources.question3blue
    End Sub

    Private Sub ToolStripButtonHelp_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonHelp.MouseLeave
        ToolStripButtonHelp.Image = My.Resources.question3
    End Sub

    Private Sub READPROCESS_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.MouseEnter
        READPROCESS.Image = My.Resources.teacherreading_red
    End Sub

    Private Sub READPROCESS_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.MouseLeave
        READPROCESS.Image = My.Resources.teacherreading
    End Sub

    ''' <summary>
    ''' Flips the warning image on each tick, so the icon appears to rotate.
    ''' </summary>
    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        If sync = True Then
            Warning.Image = My.Resources.synchronization5_red
        Else
            Warning.Image = My.Resources.synchronization5_red_90
        End If
        sync = Not sync
    End Sub
    Private sync As Boolean
    ''' <summary>
    ''' Timer5 is started on every visibility change, hiding included, and nothing in this form
    ''' stops it.
    ''' </summary>
    Private Sub Warning_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Warning.VisibleChanged
        Timer5.Interval = 200
        Timer5.Enabled = True
    End Sub

    Private Sub ToolStripButtonFileSave_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseEnter
        ToolStripButtonFileSave.Image = My.Resources.floppy1_blue
    End Sub

    Private Sub ToolStripButtonFileSave_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseLeave
        ToolStripButtonFileSave.Image = My.Resources.floppy1

    End Sub

End Class
