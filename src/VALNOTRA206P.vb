' Configures and monitors a USB-connected temperature transmitter from a Windows form, moving one
' working configuration, CON, between the editor controls, the device, XML files and a printed
' summary. Timer1 polls for a connected configurator and sets the shared serial name dserial,
' which every device command uses, and enables or disables the toolbar to match. A write first
' reads the device's configuration into CON, checks its model type and then overlays the editor
' fields, so fields the editor lacks keep their device values. Recording logs a header row and
' then one process reading per Timerscan tick through Logger. A calibration panel presets,
' measures and stores the 4 mA and 20 mA output points and runs two resistor self-calibrations.
Imports System.Threading
Imports System.IO
Imports System.Globalization
Public Class VALNOTRA206P
    ''' <summary>
    ''' True once a configurator has been seen, and False again when a poll finds none, so
    ''' Timer1_Tick sets "SYNC DEVICE" only on the first poll after a device appears.
    ''' </summary>
    Dim connection As Boolean
    Dim preview As Boolean
    Dim edit As Boolean
    Dim offset As Boolean
    Dim edit_sensor As Boolean
    Dim my_filename As String
    Dim filename As String
    Dim logTimer As Integer
    Dim logRate As Integer
    Dim my_time, my_date, my_units As String
    Public PresentTab As Byte
    Public setup As Boolean
    ''' <summary>
    ''' The one working configuration. Device reads, XML loads and DefaultToEditor fill it, and
    ''' config_to_editor shows it. editorToconfig copies the editor back into it. config_to_device,
    ''' the XML saver and the printout all read it. Edits made only in the editor reach CON only
    ''' through editorToconfig.
    ''' </summary>
    Dim CON As USB_FTDI.CONFIG_DATA
    ''' <summary>
    ''' When set, shown again as this form hides on closing, then cleared so a later close does not
    ''' show it a second time.
    ''' </summary>
    Dim CallingForm As Object
    Dim mlabel() As Label
    Dim ConnectedTodevice As Boolean
    Dim in_min As Decimal
    Dim in_max As Decimal
    ''' <summary>
    ''' Limits for both range boxes, chosen by InputSetup from the units selection: -200 to 850 for
    ''' °C, -328 to 1562 for °F.
    ''' </summary>
    Dim max_process As Decimal
    Dim min_process As Decimal
    ''' <summary>
    ''' Data_1 to Data_10 are the ten value columns passed to Logger.log. Process reads fill the
    ''' first three and blank 4 to 8. Data_9 and Data_10 are not assigned in this class.
    ''' </summary>
    Dim Data_1 As String
    Dim Data_2 As String
    Dim Data_3 As String
    Dim Data_4 As String
    Dim Data_5 As String
    Dim Data_6 As String
    Dim Data_7 As String
    Dim Data_8 As String
    Dim Data_9 As String
    Dim Data_10 As String
    Dim msrStreamToPrint As StreamReader
    Dim mftPrintFont As Font
    ''' <summary>
    ''' Passed to SendMessage in SetDefaultSystemPrinter3 so the printer change is announced to all
    ''' top-level windows.
    ''' </summary>
    Private Const HWND_BROADCAST As Long = 65535
    Private Const WM_WININICHANGE As Long = 26

    ''' <summary>
    ''' ANSI imports used only by SetDefaultSystemPrinter3: the first writes the default printer
    ''' into the profile and the second announces the change.
    ''' </summary>
    Private Declare Function WriteProfileString Lib "kernel32" Alias "WriteProfileStringA" (ByVal lpszSection As String, ByVal lpszKeyName As String, ByVal lpszString As String) As Long
    Private Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lparam As String) As Integer

    ''' <summary>
    ''' Runs only when a close actually goes through, which means a close reason other than a user
    ''' close, since FormClosing cancels those. It stops both timers and closes the port.
    ''' </summary>
    Private Sub VALNOTRA206P_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Timer1.Enabled = False
        Timerscan.Enabled = False
        USB_FTDI.Close_Port()
    End Sub

    ''' <summary>
    ''' A user close is always cancelled, so the form is hidden and kept, along with CON and the editor
    ''' contents. Polling and recording stop, the port is closed, and the calling form is shown
    ''' again.
    ''' </summary>
    Private Sub VALNOTRA206P_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' For other close reasons Cancel stays False, so the form really closes and FormClosed
        ' then also runs.
        If e.CloseReason = CloseReason.UserClosing Then e.Cancel = True
        Timerscan.Enabled = False
        Timer1.Enabled = False
        USB_FTDI.Close_Port()

        Me.Hide()
        If Not IsNothing(CallingForm) Then
            CallingForm.Show()
        End If
        CallingForm = Nothing
    End Sub

    ''' <summary>
    ''' Puts the toolbar into its disconnected state and starts Timer1, whose first tick reveals the
    ''' device buttons once a configurator is found. It then fills CON and the editor with defaults.
    ''' </summary>
    Private Sub VALNOTRA206P_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim mytooltip As ToolTip
        panelPrinterList.Visible = False
        ' HELP_ON and CALIBRATION_ON are flags held outside this class. They decide only whether
        ' the help button and the calibration entry show.
        If HELP_ON Then
            Help.Visible = True
        Else
            Help.Visible = False
        End If

        If Not CALIBRATION_ON Then
            Calibration.Visible = False
        Else
            Calibration.Visible = True
        End If

        Panelcal.Visible = False
        Me.Text = SELECTED_MODEL & " " & SELECTED_MODEL_DESCRIPTION

        mytooltip = New ToolTip()

        Warning.Visible = True
        mytooltip.SetToolTip(Me.cboUnitsEdit, " Select units ")
        mytooltip.SetToolTip(Me.txtSignalRangeLow, " Low scale temperature/signal ")
        mytooltip.SetToolTip(Me.txtSignalRangeHigh, " High scale temperature/signal ")
        mytooltip.SetToolTip(Me.ButtonScreen, "Start recording - Begin recording data.")
        mytooltip.SetToolTip(Me.ButtonHalt, "Stop recording - Stop recording data.")
        mytooltip.SetToolTip(Me.LowRange, "Select or enter low range temperature/process value for 4mA output")
        mytooltip.SetToolTip(Me.HighRange, "Select or enter high range temperature/process value for 20mA output")
        mytooltip.SetToolTip(Me.ErrorSignal, "Select either upscale or downscale error signal on sensor failure")
        mytooltip.SetToolTip(Me.ScanRate, "Select or enter desired record update period in minutes")

        'set default scan rate
        ScanRate.Value = 1
        ' loading is raised while the controls are set up and lowered once they are done. The read
        ' handler raises it the same way around config_to_editor.
        loading = True
        Timerscan.Enabled = False
        Me.Cursor = Cursors.Default

        ' Polling starts here. The write, read and process buttons stay disabled until a Timer1
        ' tick finds a device.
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
        Panel3.Visible = False
        Warning.Visible = False
        SensorOffset.Visible = False
        lblsensoroffset.Visible = False

        Me.cboUnitsEdit.SelectedIndex = 0

        'set default scan rate
        mytooltip.SetToolTip(Me.ScanRate, "Select or enter desired record update period in minutes")
        ScanRate.Value = 1

        mytooltip.SetToolTip(Me.ScanRate, "Select or enter desired record update period in minutes")
        ScanRate.Value = 1


        PanelMonitor.Visible = False
        ButtonHalt.Visible = False
        ButtonScreen.Visible = False

        ButtonScreen.BackColor = Color.LightGray
        ScanRate.Value = 1
        ToolStripButtonScan.Visible = False
        loading = False


        ' Runs last, so the editor ends up showing the defaults in CON, including the units
        ' selection they set.
        DefaultToEditor()

    End Sub

    ''' <summary>
    ''' Writes the default configuration into CON and shows it: units 0 (°C), range 0 to 100,
    ''' up_scale 1, both actions 1, and every trim, setpoint and deadband 0. Serial_number is not
    ''' reset, so the editor keeps the serial last held in CON. Because hyst_B is 0,
    ''' config_to_editor hides the sensor offset box.
    ''' </summary>
    Sub DefaultToEditor()
        CON.tc_code = 0
        CON.up_scale = 1
        CON.units = 0
        CON.model_type = 0
        CON.vout_range = 0
        CON.action_A = 1
        CON.action_B = 1
        CON.spare = 0
        CON.low_range = 0
        CON.high_range = 100
        CON.low_trim = 0
        CON.high_trim = 0
        CON.setpoint_A = 0
        CON.hyst_A = 0
        CON.setpoint_B = 0
        CON.hyst_B = 0
        config_to_editor()
    End Sub
    Private Sub ProcessToEditor()
        With VALNOTRA1700_PROCESS
            ElectricalSiganl.Text = Format(.elec_value, "###0.000")
            ProcessData.Text = Format(.process_variable, "###0.0")
        End With
    End Sub
    ''' <summary>
    ''' The poll turns Timer1 off for its own duration and back on at the end, so a slow USB check
    ''' cannot stack ticks. "USBCON" is tried before "USBCON_KOS", and the first to answer FT_OK
    ''' becomes dserial for every later command. With neither present, dserial becomes "NO_DEVICE",
    ''' the device buttons are disabled and the port is closed.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False

        If USB_FTDI.IsDeviceConnected("USBCON") = FT_ERRORS.FT_OK Then
            dserial = "USBCON"
            ToolStripButtonWrite.Enabled = True
            ToolStripButtonWrite.Visible = True
            ToolStripButtonRead.Enabled = True
            ToolStripButtonRead.Visible = True
            READPROCESS.Enabled = True
            READPROCESS.Visible = True
            ToolStripButtonScan.Visible = True
            ToolStripButtonScan.Enabled = True
            Panel3.Visible = True
            ' Blocks the UI thread for 200 ms on every tick while a device is present, before the
            ' separators are shown.
            Thread.Sleep(200)
            ToolStripSeparator1.Visible = True
            ToolStripSeparator2.Visible = True
            ' Only the change from absent to present sets "SYNC DEVICE". Later polls leave the
            ' warning as other handlers set it.
            If connection = False Then
                Warning.Text = "SYNC DEVICE"
                Warning.Visible = True
                connection = True
            End If
        ElseIf USB_FTDI.IsDeviceConnected("USBCON_KOS") = FT_ERRORS.FT_OK Then
            dserial = "USBCON_KOS"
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
            If connection = False Then
                Warning.Text = "SYNC DEVICE"
                Warning.Visible = True
                connection = True
            End If
        Else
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
            ' Clearing connection makes the next successful poll raise "SYNC DEVICE" again.
            connection = False
            Warning.Visible = True
            Warning.Text = "NO CONFIGURATOR"
            ToolStripSeparator1.Visible = False
            ToolStripSeparator2.Visible = False
            USB_FTDI.Close_Port()

        End If
        Timer1.Enabled = True


    End Sub
    ''' <summary>
    ''' Reads into a fresh CONFIG_DATA rather than into CON, so a failed read or a wrong model
    ''' leaves CON and the editor as they were. The READPROCESS handler and start_scan call this
    ''' first to refresh the editor, and its message boxes then appear during those actions too.
    ''' </summary>
    Private Sub ToolStripButtonRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.Click
        Dim result As FT_ERRORS


        Me.Cursor = Cursors.WaitCursor
        Timer1.Enabled = False
        Dim dev_config As USB_FTDI.CONFIG_DATA = New USB_FTDI.CONFIG_DATA()
        result = USB_LOOP.Command_READ_VALNOTRA2XX_CONFIG(dserial, dev_config)
        If result <> FT_ERRORS.FT_OK Then
            MsgBox("UpLoad did not work, check device is connected", MsgBoxStyle.OkOnly)
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' Model type 16 is the only one this form accepts. Any other value leaves CON and the
        ' editor untouched and keeps the warning showing.
        Select Case dev_config.model_type
            Case 16
                CON = dev_config
                loading = True
                Call config_to_editor()
                loading = False
                ' Hidden only after config_to_editor, because config_to_editor and the
                ' range-change events it triggers all make the warning visible.
                Warning.Visible = False
            Case Else
                MsgBox("Wrong device connected", MsgBoxStyle.OkOnly)
                Timer1.Enabled = True
                Me.Cursor = Cursors.Default
                Warning.Visible = True
        End Select
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default


    End Sub
    ''' <summary>
    ''' CON is first overwritten from the device, so every field the editor does not show goes back
    ''' exactly as the device holds it. Only units, both ranges, error direction, serial and
    ''' setpoint_B come from the editor. The model check uses the value just read from the device.
    ''' </summary>
    Private Sub ToolStripButtonWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.Click
        Dim failed As Boolean
        Dim result As FT_ERRORS

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo errorhandler6
        ' The readouts show "0.0" until the next process read.
        clear_process_data()
        result = USB_LOOP.Command_READ_VALNOTRA2XX_CONFIG(dserial, CON)
        If result <> FT_ERRORS.FT_OK Then
            MsgBox("UpLoad did not work, check device is connected", MsgBoxStyle.OkOnly)
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Select Case CON.model_type
            Case 16
                ' editorToconfig returns False in every case, so this branch always continues to
                ' config_to_device.
                failed = editorToconfig()
                If failed Then
                    GoTo errorhandler6
                End If
                ' config_to_device reports its own failures, so a failed write shows that message
                ' and then the one at errorhandler6.
                failed = config_to_device()
                If failed Then
                    GoTo errorhandler6
                End If
                Timer1.Enabled = True
                Me.Cursor = Cursors.Default
                Warning.Visible = False
                MessageBox.Show("Configuration Successfully Sent To Device")
            Case Else
                MsgBox("Wrong device connected", MsgBoxStyle.OkOnly)
                Timer1.Enabled = True
                Me.Cursor = Cursors.Default
                Warning.Visible = True
        End Select

        Exit Sub


' Reached by a failed write or by any runtime error after On Error. It restores the cursor and
' polling and leaves the warning visible.
errorhandler6:
        MsgBox("error loading data", MsgBoxStyle.OkOnly)
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Warning.Visible = True
        Me.Cursor = Cursors.Default
        Warning.Visible = True
        Exit Sub


    End Sub

    ''' <summary>
    ''' Reads the process values once. The configuration read runs first and refreshes the editor.
    ''' The process read then fills the three readouts and Data_1 to Data_3: for example, an
    ''' electrical value of 112.5 shows as "112.500" and a process variable of 23.46 as "23.5". A
    ''' non-OK reply leaves the readouts unchanged and shows no message.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.Click
        Dim result As FT_ERRORS
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ToolStripButtonRead_Click(1, Nothing)

        On Error GoTo errorhandler5
        Me.Cursor = Cursors.WaitCursor
        result = USB_LOOP.Command_READ_PROCESS(dserial, VALNOTRA1700_PROCESS)

        If result = FT_ERRORS.FT_OK Then
            With VALNOTRA1700_PROCESS
                ElectricalSiganl.Text = Format(.elec_value, "###0.000")
                Data_1 = Format(.elec_value, "###0.000")
                ProcessData.Text = Format(.process_variable, "###0.0")
                Data_2 = Format(.process_variable, "###0.0")
                mAOUT.Text = Format(.ma_out, "###0.000")
                Data_3 = Format(.ma_out, "###0.000")
                Data_4 = ""
                Data_5 = ""
                Data_6 = ""
                Data_7 = ""
                Data_8 = ""
            End With
        End If
        Me.Cursor = Cursors.Default


        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub
errorhandler5:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub
    End Sub
    Private Function read_device_into_TX_CONFIG() As Boolean
        Dim response As FT_ERRORS
        On Error GoTo errorhandler3
        response = USB_FTDI.Command_READ_CONFIG(dserial, TX_CONFIG, 1)
        If response <> FT_ERRORS.FT_OK Then
            On Error GoTo errorhandler3
            MsgBox("Error reading Config", MsgBoxStyle.Exclamation)
            read_device_into_TX_CONFIG = False
            USB_FTDI.Close_Port()
            Return read_device_into_TX_CONFIG
        End If
        Return False

errorhandler3:
        System.Windows.Forms.MessageBox.Show("Error  reading device")
        USB_FTDI.Close_Port()
        Return (True)
    End Function
    ''' <summary>
    ''' Sends CON to the device. A non-OK reply is reported here and returns True, as does a caught
    ''' exception, and the port is closed in both cases.
    ''' </summary>
    Private Function config_to_device() As Boolean
        Dim response As FT_ERRORS
        On Error GoTo errorhandler3
        response = USB_LOOP.Command_WRITE_VALNOTRA2XX_CONFIG(dserial, CON)
        If response <> FT_ERRORS.FT_OK Then
            On Error GoTo errorhandler3
            MsgBox("Error writing config", MsgBoxStyle.Exclamation)
            config_to_device = True
            USB_FTDI.Close_Port()
            Return config_to_device
        End If
        Return False

errorhandler3:
        MsgBox("Error writing config", MsgBoxStyle.Exclamation)
        config_to_device = True
        USB_FTDI.Close_Port()
        Return config_to_device

    End Function
    ''' <summary>
    ''' Sets the units first and reruns InputSetup, because InputSetup resets both range boxes to
    ''' their full limits, so the range values must be written after it. CON's ranges are then
    ''' clamped into those limits and CON itself is changed: with units 0, a low_range of -250
    ''' becomes -200 and a high_range of 900 becomes 850. Returns True only after a runtime error,
    ''' which also closes the port.
    ''' </summary>
    Private Function config_to_editor() As Boolean

        On Error GoTo errorhandler4
        ' Setting SelectedIndex raises SelectedIndexChanged, which runs InputSetup when the index
        ' actually changes. The explicit call below covers the case where it did not change.
        cboUnitsEdit.SelectedIndex() = CON.units
        Call InputSetup()

        If CON.low_range < LowRange.Minimum Then CON.low_range = LowRange.Minimum
        If CON.low_range > LowRange.Maximum Then CON.low_range = LowRange.Maximum
        If CON.high_range < HighRange.Minimum Then CON.high_range = HighRange.Minimum
        If CON.high_range > HighRange.Maximum Then CON.high_range = HighRange.Maximum

        ' Format produces strings that are converted back to Decimal on assignment. The low box
        ' keeps two decimals (12.345 becomes 12.35) and the high box one (99.96 becomes 100.0).
        LowRange.Value = Format(CON.low_range, "###0.00")
        HighRange.Value = Format(CON.high_range, "###0.0")
        ErrorSignal.SelectedIndex = CON.up_scale
        txtserialNumber.Text = CON.Serial_number

        SensorOffset.Text = Format(CON.setpoint_B, "###0.00")
        ' A TRIP_B_DEADBAND above 0.5 shows the sensor offset field. setpoint_B is loaded into
        ' that field either way, and editorToconfig reads it back even when it is hidden.
        If (CON.hyst_B) > 0.5 Then
            SensorOffset.Visible = True
            lblsensoroffset.Visible = True
        Else
            SensorOffset.Visible = False
            lblsensoroffset.Visible = False
        End If


        Warning.Visible = True
        Return False
errorhandler4:
        System.Windows.Forms.MessageBox.Show("Error  reading config")
        USB_FTDI.Close_Port()
        Return (True)
    End Function

    ''' <summary>
    ''' Copies six editor values into CON and leaves every other field as it was. valid is never
    ''' set, so the result is always False, which every caller reads as success.
    ''' </summary>
    Public Function editorToconfig() As Boolean
        Dim valid As Boolean

        valid = False

        CON.units = cboUnitsEdit.SelectedIndex()
        CON.high_range = HighRange.Value
        CON.low_range = LowRange.Value
        CON.up_scale = ErrorSignal.SelectedIndex()
        CON.Serial_number = txtserialNumber.Text
        CON.setpoint_B = SensorOffset.Value

        Return valid
    End Function
    ''' <summary>
    ''' Loads the model's quick file into CON and the editor. If get_VALNOTRA206P_xml exits early,
    ''' CON is unchanged, but config_to_editor still runs and redraws the editor from it.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.Click
        'this loads the current model settings from the current model xml file
        Dim failed As Boolean
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Call get_VALNOTRA206P_xml(True, SELECTED_MODEL)
        failed = config_to_editor()
        Me.Cursor = Cursors.Default
        Warning.Visible = True
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Produces one record per tick: read the process, update the readouts, append a row numbered
    ''' EventCount to the log, then count up. A non-OK reply skips the tick without writing a row or
    ''' advancing EventCount, so event numbers stay consecutive.
    ''' </summary>
    Private Sub Timerscan_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timerscan.Tick
        Dim result As FT_ERRORS

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        ' A runtime error jumps to the handler, which restores polling and the cursor. Timerscan
        ' stays enabled, so recording carries on at the next tick.
        On Error GoTo errorhandler4

        Me.Cursor = Cursors.WaitCursor
        result = USB_LOOP.Command_READ_PROCESS(dserial, VALNOTRA1700_PROCESS)
        If result <> FT_ERRORS.FT_OK Then
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        Else
            With VALNOTRA1700_PROCESS
                ElectricalSiganl.Text = Format(.elec_value, "###0.000")
                Data_1 = Format(.elec_value, "###0.000")
                ProcessData.Text = Format(.process_variable, "###0.0")
                Data_2 = Format(.process_variable, "###0.0")
                mAOUT.Text = Format(.ma_out, "###0.000")
                Data_3 = Format(.ma_out, "###0.000")
                Data_4 = ""
                Data_5 = ""
                Data_6 = ""
                Data_7 = ""
                Data_8 = ""
                Call Logger.log(EventCount, Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, False, SELECTED_MODEL, Supplier_Name)
                EventCount = EventCount + 1
            End With
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub
errorhandler4:


        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Only shows the record panel and its start button. Recording itself begins in
    ''' ButtonScreen_Click.
    ''' </summary>
    Private Sub ToolStripButtonScan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.Click
        Me.Refresh()
        PanelMonitor.Visible = True
        ButtonHalt.Visible = False
        ButtonScreen.Visible = True
        ButtonScreen.BackColor = Color.LightGray
        lblMonitor.Visible = True
        lblMonitor.Text = "RECORD"
        lblMonitor.ForeColor = Color.Black
        ToolStripButtonScan.Image = My.Resources.Resources.record8red
        Return


    End Sub
    ''' <summary>
    ''' Begins a recording. A header row (flag True) names the columns, the editor is refreshed from
    ''' the device, and one process read is taken and logged as the first event. Timerscan is then
    ''' enabled for the rest of the recording. A runtime error anywhere leaves Timerscan off, so
    ''' nothing further is recorded.
    ''' </summary>
    Private Sub start_scan()
        Dim Response As FT_ERRORS
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        On Error GoTo errorhandler
        Call Logger.log("Event", "Signal", "Temperature", "mAOutput", "", "", "", "", "", "", "", True, SELECTED_MODEL, Supplier_Name)
        ToolStripButtonScan.ForeColor = Color.Green
        ToolStripButtonRead_Click(1, Nothing)
        Response = USB_LOOP.Command_READ_PROCESS(dserial, VALNOTRA1700_PROCESS)
        ' On a non-OK reply, Data_1 to Data_3 keep the values from the previous read and are still
        ' logged below.
        If Response <> FT_ERRORS.FT_OK Then
        Else
            With VALNOTRA1700_PROCESS
                ElectricalSiganl.Text = Format(.elec_value, "###0.000")
                Data_1 = Format(.elec_value, "###0.000")
                ProcessData.Text = Format(.process_variable, "###0.0")
                Data_2 = Format(.process_variable, "###0.0")
                mAOUT.Text = Format(.ma_out, "###0.000")
                Data_3 = Format(.ma_out, "###0.000")
            End With
        End If
        Data_4 = ""
        Data_5 = ""
        Data_6 = ""
        Data_7 = ""
        Data_8 = ""


        Call Logger.log(EventCount, Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, False, SELECTED_MODEL, Supplier_Name)
        EventCount = EventCount + 1
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Timerscan.Enabled = True
        Return
errorhandler:

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Timerscan.Enabled = False
    End Sub

    ''' <summary>
    ''' Setting Handled to TrapKey's result drops the key press whenever TrapKey returns True.
    ''' </summary>
    Private Sub txtOut1ProcessHigh_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        e.Handled = TrapKey(Asc(e.KeyChar))

    End Sub
    Private Sub txtOut1ProcessLow_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        e.Handled = TrapKey(Asc(e.KeyChar))

    End Sub


    Private Sub txtOut1ProcessLow_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))

    End Sub
    Private Sub txtOut1ProcessHigh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))

    End Sub

    ''' <summary>
    ''' Copies the editor into CON and writes the model's quick file. The load button is turned red;
    ''' its hover handlers only swap black and blue, so the red stays.
    ''' </summary>
    Private Sub ToolStripButton1WorkingSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.Click
        'this  saves the current working screen for the current model to the models xml file
        Dim X As Single
        ToolStripButton1WorkingLoad.ForeColor = Color.Red
        Me.Cursor = Cursors.WaitCursor
        'read the edit  settings
        X = editorToconfig()
        'write them to the current model xml file
        Call Save_VALNOTRA1603P_Xml(True, SELECTED_MODEL)
        Me.Cursor = Cursors.Default
        ToolStripButton1WorkingLoad.ForeColor = Color.Red
        Return
    End Sub
    Private Sub clear_process_data()
        ElectricalSiganl.Text = "0.0"
        ProcessData.Text = "0.0"
        mAOUT.Text = "0.0"

    End Sub
    Private Sub ToolStripButtonHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Help.Click
        MessageBox.Show("For additional help please refer to suppliers web site for the latest issue data sheet and user manual. Web site address is printed on the product label.")
        Return
    End Sub
    ''' <summary>
    ''' Takes its limits from the units box: index 0 gives -200 to 850 °C, and any other index gives
    ''' -328 to 1562 °F. Both range boxes receive these limits and are reset to them, so an entered
    ''' range is lost: switching to °F after entering 0 to 100 leaves -328 to 1562. The value
    ''' changes also make the warning visible.
    ''' </summary>
    Private Sub InputSetup()
        If cboUnitsEdit.SelectedIndex() = 0 Then
            min_process = -200
            max_process = 850
            my_units = "°C"
        Else
            min_process = -328
            max_process = 1562
            my_units = "°F"

        End If

        txtSignalRangeLow.Text = min_process
        txtSignalRangeHigh.Text = max_process

        lblUnits1.Text = my_units
        lblUnits2.Text = my_units
        lblUnits3.Text = my_units
        LowRange.Minimum = min_process
        LowRange.Maximum = max_process
        HighRange.Minimum = min_process
        HighRange.Maximum = max_process
        LowRange.Value = min_process
        HighRange.Value = max_process


    End Sub
    Private Sub cboUnitsEdit_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboUnitsEdit.SelectedIndexChanged
        Call InputSetup()
    End Sub
    ''' <summary>
    ''' Writes CON to XML. With quick set, the target is the file named after filename_quick in the
    ''' supplier's common application data folder; otherwise a dialog picks the file and the choice
    ''' also becomes config_apppath. The file holds four blocks under DataSet: DATE, FILE, MODEL and
    ''' CONFIG, in that order. get_VALNOTRA206P_xml reads MODEL and CONFIG by position as tables 2
    ''' and 3, so this order must be kept.
    ''' </summary>
    Public Sub Save_VALNOTRA1603P_Xml(ByVal quick As Boolean, ByVal filename_quick As String)
        Dim sf As specialfolder
        Dim XMLFILE As String
        Dim XMLdoc As Xml.XmlDocument
        Dim XMLWriter As Xml.XmlTextWriter
        Dim DT As DateTime  ' get time when document is saved

        sf = New specialfolder
        DT = DateTime.Now
        XMLFILE = Nothing
        XMLdoc = New Xml.XmlDocument
        If quick Then
            XMLFILE = sf.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\quick\" & filename_quick & ".xml"
        Else

            My.Forms.Welcome.SaveFileDialog.Title = "Save File"

            My.Forms.Welcome.SaveFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
            My.Forms.Welcome.SaveFileDialog.FileName = config_apppath
            My.Forms.Welcome.SaveFileDialog.FilterIndex = 2
            My.Forms.Welcome.SaveFileDialog.RestoreDirectory = True

            If My.Forms.Welcome.SaveFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                XMLFILE = My.Forms.Welcome.SaveFileDialog.FileName

                config_apppath = My.Forms.Welcome.SaveFileDialog.FileName


            Else
                MessageBox.Show("File save abandoned")
                Exit Sub
            End If
        End If


        'write out the file header for this xml file
        XMLWriter = New Xml.XmlTextWriter(XMLFILE, System.Text.Encoding.UTF8)
        XMLWriter.WriteStartDocument(True)
        XMLWriter.Formatting = Xml.Formatting.Indented
        XMLWriter.Indentation = 2
        'start of dataset
        XMLWriter.WriteStartElement("DataSet")
        'start of Date collection
        XMLWriter.WriteStartElement("DATE")
        XMLWriter.WriteStartElement("FILE_CREATED")
        ' CStr formats the save time in the current culture. On load only the DATE block's row
        ' count is used, as the loop bound.
        XMLWriter.WriteString(CStr(DT))
        XMLWriter.WriteEndElement()   ' End of FILE_CREATED
        XMLWriter.WriteEndElement()     ' end of the Date block


        'start of file block header
        XMLWriter.WriteStartElement("FILE")
        'start of FILE path for data storage at set up 
        XMLWriter.WriteStartElement("NAME")
        XMLWriter.WriteString(XMLFILE)
        XMLWriter.WriteEndElement()   ' End of Name
        XMLWriter.WriteEndElement()   ' end of the File path block
        ' TYPE stores filename_quick, the model name that get_VALNOTRA206P_xml compares against on
        ' load.
        XMLWriter.WriteStartElement("MODEL")
        XMLWriter.WriteStartElement("TYPE")
        XMLWriter.WriteString(filename_quick)
        XMLWriter.WriteEndElement()   ' End of TYPE
        XMLWriter.WriteEndElement()   ' End of MODEL

        'start of config
        XMLWriter.WriteStartElement("CONFIG")
        XMLWriter.WriteStartElement("RANGE")
        ' WriteValue writes numbers in XML invariant format, which matches the InvariantCulture
        ' conversions in the loader. Units and the two actions go through WriteString after
        ' implicit conversion to text.
        XMLWriter.WriteValue(CON.tc_code)
        XMLWriter.WriteEndElement()   ' End RANGE
        XMLWriter.WriteStartElement("ERROR")
        XMLWriter.WriteValue(CON.up_scale)
        XMLWriter.WriteEndElement()   ' End ERROR
        XMLWriter.WriteStartElement("UNITS")
        XMLWriter.WriteString(CON.units)
        XMLWriter.WriteEndElement()   ' End Units
        XMLWriter.WriteStartElement("MODEL")
        XMLWriter.WriteValue(CON.model_type)
        XMLWriter.WriteEndElement()   ' End Model 
        XMLWriter.WriteStartElement("OUTPUT_RANGE")
        XMLWriter.WriteValue(CON.vout_range)
        XMLWriter.WriteEndElement()   ' End Vout_range
        XMLWriter.WriteStartElement("TRIP_A_ACTION")
        XMLWriter.WriteString(CON.action_A)
        XMLWriter.WriteEndElement()   ' End Action
        XMLWriter.WriteStartElement("TRIP_B_ACTION")
        XMLWriter.WriteString(CON.action_B)
        XMLWriter.WriteEndElement()   ' End Action
        XMLWriter.WriteStartElement("SPARE")
        XMLWriter.WriteValue(CON.spare)
        XMLWriter.WriteEndElement()   ' End SPARE
        XMLWriter.WriteStartElement("LOW_RANGE")
        XMLWriter.WriteValue(CON.low_range)
        XMLWriter.WriteEndElement()   ' End LOW_RANGE
        XMLWriter.WriteStartElement("HIGH_RANGE")
        XMLWriter.WriteValue(CON.high_range)
        XMLWriter.WriteEndElement()   ' End HIGH_RANGE
        XMLWriter.WriteStartElement("LOW_TRIM")
        XMLWriter.WriteValue(CON.low_trim)
        XMLWriter.WriteEndElement()   ' End LOW_TRIM
        XMLWriter.WriteStartElement("HIGH_TRIM")
        XMLWriter.WriteValue(CON.high_trim)
        XMLWriter.WriteEndElement()   ' End HIGH_TRIM

        XMLWriter.WriteStartElement("TRIP_A_SETPOINT")
        XMLWriter.WriteValue(CON.setpoint_A)
        XMLWriter.WriteEndElement()
        XMLWriter.WriteStartElement("TRIP_A_DEADBAND")
        XMLWriter.WriteValue(CON.hyst_A)
        XMLWriter.WriteEndElement()
        XMLWriter.WriteStartElement("TRIP_B_SETPOINT")
        XMLWriter.WriteValue(CON.setpoint_B)
        XMLWriter.WriteEndElement()
        XMLWriter.WriteStartElement("TRIP_B_DEADBAND")
        XMLWriter.WriteValue(CON.hyst_B)
        XMLWriter.WriteEndElement()

        XMLWriter.WriteEndElement()   ' End Config
        XMLWriter.WriteEndElement()   ' End DataSet

        XMLWriter.WriteEndDocument()
        XMLWriter.Close()
    End Sub
    ''' <summary>
    ''' Loads CON from an XML file written by Save_VALNOTRA1603P_Xml. When quick is True the file is the
    ''' model-named file in the quick folder; otherwise a dialog picks it. On a missing file, a
    ''' cancelled dialog or a model mismatch, CON is left unchanged.
    ''' </summary>
    Public Sub get_VALNOTRA206P_xml(ByVal quick As Boolean, ByVal filename_quick As String)
        Dim sf As specialfolder
        Dim XMLDATASET As DataSet
        Dim x As Integer
        Dim Xmlfile As String

        sf = New specialfolder
        XMLDATASET = New DataSet
        Xmlfile = ""

        If quick Then
            Xmlfile = sf.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\quick\" & filename_quick & ".xml"
            If File.Exists(Xmlfile) Then
                ' OK
            Else
                MessageBox.Show("Memory is empty.")
                Exit Sub
            End If
        Else

            My.Forms.Welcome.LoadFileDialog.Title = "Open Existing File"
            My.Forms.Welcome.LoadFileDialog.FileName = config_apppath
            My.Forms.Welcome.LoadFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
            My.Forms.Welcome.LoadFileDialog.FilterIndex = 2
            My.Forms.Welcome.LoadFileDialog.RestoreDirectory = True

            If My.Forms.Welcome.LoadFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then

                Xmlfile = My.Forms.Welcome.LoadFileDialog.FileName
                config_apppath = My.Forms.Welcome.LoadFileDialog.FileName

            Else
                Exit Sub
            End If

        End If

        ' DTDs are refused and no external resources are resolved while the file is read.
        Dim readerSettings As New Xml.XmlReaderSettings
        readerSettings.DtdProcessing = Xml.DtdProcessing.Prohibit
        readerSettings.XmlResolver = Nothing
        Try
        Using xmlInput As Xml.XmlReader = Xml.XmlReader.Create(Xmlfile, readerSettings)
            XMLDATASET.ReadXml(xmlInput)
        End Using
        If XMLDATASET.Tables.Count > 0 Then
            ' The loop runs once per row of table 0, the DATE block. A file from
            ' Save_VALNOTRA1603P_Xml has one such row, so x is 0. The name in TYPE must equal
            ' filename_quick exactly.
            For x = 0 To XMLDATASET.Tables(0).Rows.Count - 1
                If XMLDATASET.Tables(2).Rows(x)("TYPE") = filename_quick Then
                    ' Fields are assigned one after another. If a column is missing or a value
                    ' fails to convert partway through, the fields already assigned stay changed
                    ' when the Catch reports the error.
                    CON.tc_code = XMLDATASET.Tables(3).Rows(x)("RANGE")
                    CON.up_scale = XMLDATASET.Tables(3).Rows(x)("ERROR")
                    CON.units = XMLDATASET.Tables(3).Rows(x)("UNITS")
                    CON.model_type = XMLDATASET.Tables(3).Rows(x)("MODEL")
                    CON.vout_range = XMLDATASET.Tables(3).Rows(x)("OUTPUT_RANGE")
                    CON.action_A = XMLDATASET.Tables(3).Rows(x)("TRIP_A_ACTION")
                    CON.action_B = XMLDATASET.Tables(3).Rows(x)("TRIP_B_ACTION")
                    CON.spare = XMLDATASET.Tables(3).Rows(x)("SPARE")
                    ' InvariantCulture makes a value written as "12.5" read back as 12.5 under any
                    ' regional setting. The integer fields above rely on implicit conversion.
                    CON.low_range = Convert.ToDecimal(XMLDATASET.Tables(3).Rows(x)("LOW_RANGE"), CultureInfo.InvariantCulture)
                    CON.high_range = Convert.ToDecimal(XMLDATASET.Tables(3).Rows(x)("HIGH_RANGE"), CultureInfo.InvariantCulture)
                    CON.low_trim = Convert.ToDecimal(XMLDATASET.Tables(3).Rows(x)("LOW_TRIM"), CultureInfo.InvariantCulture)
                    CON.high_trim = Convert.ToDecimal(XMLDATASET.Tables(3).Rows(x)("HIGH_TRIM"), CultureInfo.InvariantCulture)
                    CON.setpoint_A = Convert.ToDecimal(XMLDATASET.Tables(3).Rows(x)("TRIP_A_SETPOINT"), CultureInfo.InvariantCulture)
                    CON.hyst_A = Convert.ToDecimal(XMLDATASET.Tables(3).Rows(x)("TRIP_A_DEADBAND"), CultureInfo.InvariantCulture)
                    CON.setpoint_B = Convert.ToDecimal(XMLDATASET.Tables(3).Rows(x)("TRIP_B_SETPOINT"), CultureInfo.InvariantCulture)
                    CON.hyst_B = Convert.ToDecimal(XMLDATASET.Tables(3).Rows(x)("TRIP_B_DEADBAND"), CultureInfo.InvariantCulture)

                Else
                    MessageBox.Show("Incorrect  file for this model")
                End If
            Next
        End If
        Catch ex As Exception
            MessageBox.Show("Error reading file")
        End Try


    End Sub
    ''' <summary>
    ''' Any change to a range or to the error direction shows the warning, including changes made by
    ''' config_to_editor and InputSetup.
    ''' </summary>
    Private Sub LowRange_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LowRange.ValueChanged
        Warning.Visible = True
    End Sub

    Private Sub HighRange_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles HighRange.ValueChanged
        Warning.Visible = True
    End Sub

    Private Sub ErrorSignal_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ErrorSignal.SelectedIndexChanged
        Warning.Visible = True
    End Sub

    ''' <summary>
    ''' Every repaint of Panel2 shows the warning again.
    ''' </summary>
    Private Sub Panel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel2.Paint
        Warning.Visible = True

    End Sub

    ''' <summary>
    ''' EventCount restarts at 0. The interval is the scan rate in minutes times 60000 ms, so 5
    ''' gives 300000 ms. start_scan then logs the header and the first event, and Timer4 flashes the
    ''' record icon every 200 ms.
    ''' </summary>
    Private Sub ButtonScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonScreen.Click
        'start scan
        EventCount = 0
        lblMonitor.Text = "RECORDING"
        lblMonitor.ForeColor = Color.Red
        Timerscan.Interval = ((ScanRate.Value) * 60000)
        Call start_scan()
        ToolStripButtonScan.ForeColor = Color.Black
        PanelMonitor.Visible = True
        ButtonHalt.Visible = True
        ButtonScreen.Visible = False
        ButtonHalt.Focus()
        Timer4.Enabled = True
        Timer4.Interval = 200
        Return

    End Sub

    ''' <summary>
    ''' Stops recording by turning off Timerscan and the icon flash. The monitor panel is hidden, so
    ''' a new recording starts again from the scan toolbar button.
    ''' </summary>
    Private Sub ButtonHalt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonHalt.Click
        PanelMonitor.Visible = False
        ButtonHalt.Visible = False
        ButtonScreen.Visible = False
        ButtonScreen.BackColor = Color.LightGray
        Timerscan.Enabled = False
        lblMonitor.ForeColor = Color.Black
        lblMonitor.Visible = False
        Timer4.Enabled = False
        ToolStripButtonScan.Image = My.Resources.Resources.record8

        Return

    End Sub

    ''' <summary>
    ''' Keeps Timerscan's interval at ScanRate minutes, also while a recording is running.
    ''' </summary>
    Private Sub ScanRate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ScanRate.ValueChanged
        Timerscan.Interval = ((ScanRate.Value) * 60000)
    End Sub
    Private Sub ToolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Lists the installed printers and preselects the current default, whose name comes from a new
    ''' PrintDocument's settings.
    ''' </summary>
    Private Sub ListAvailablePrinters()
        ListBox1.Items.Clear()
        For Each s As String In System.Drawing.Printing.PrinterSettings.InstalledPrinters
            ListBox1.Items.Add(s)
        Next
        Dim PDoc As New System.Drawing.Printing.PrintDocument

        ListBox1.SelectedItem = PDoc.DefaultPageSettings.PrinterSettings.PrinterName
    End Sub
    ''' <summary>
    ''' Writes "name,," as the Device entry of the windows profile section, then broadcasts
    ''' WM_WININICHANGE with that section name. Returns True whatever the two calls return.
    ''' </summary>
    Private Function SetDefaultSystemPrinter3(ByVal strPrinterName As String) As Boolean
        Dim strDevice As String
        Dim section As String
        Dim key_name As String
        Dim RTNVALUE As Long
        strDevice = strPrinterName & ",,"

        section = "windows"
        key_name = "Device"

        RTNVALUE = WriteProfileString(section, key_name, strDevice)
        RTNVALUE = SendMessage(HWND_BROADCAST, WM_WININICHANGE, 0, "windows")
        Return True
    End Function

    ''' <summary>
    ''' Draws a one-page summary at fixed positions, in the printer graphics' default hundredths of
    ''' an inch. Units, ranges and burnout come from CON, so editor changes not yet copied into CON
    ''' do not appear. The serial number is taken from the editor's text box.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim Print_Font As Font
        Dim Print_Font_BOLD As Font
        Dim my_my_units As String

        If CON.units = 0 Then
            my_my_units = "°C"
        Else
            my_my_units = "°F"
        End If

        'font used for printout
        Print_Font_BOLD = New Font("Times New Roman", 14, FontStyle.Bold)
        Print_Font = New Font("Times New Roman", 12, FontStyle.Bold)

        e.Graphics.DrawString("GENERAL", Print_Font_BOLD, Brushes.Black, 100, 40)
        '
        'print model type
        e.Graphics.DrawString("Transmitter Model", Print_Font_BOLD, Brushes.Black, 100, 70)
        e.Graphics.DrawString(SELECTED_MODEL, Print_Font_BOLD, Brushes.Black, 400, 70)

        'print Serial number
        e.Graphics.DrawString("Assembly Number", Print_Font_BOLD, Brushes.Black, 100, 100)
        e.Graphics.DrawString(txtserialNumber.Text, Print_Font_BOLD, Brushes.Black, 400, 100)
        'print date
        e.Graphics.DrawString("Date", Print_Font_BOLD, Brushes.Black, 100, 130)
        e.Graphics.DrawString(DateTime.Now, Print_Font_BOLD, Brushes.Black, 400, 130)

        ' print input details
        e.Graphics.DrawString("INPUT", Print_Font, Brushes.Black, 100, 200)
        e.Graphics.DrawString("Type", Print_Font_BOLD, Brushes.Black, 100, 230)
        e.Graphics.DrawString("PT100", Print_Font_BOLD, Brushes.Black, 400, 230)
        e.Graphics.DrawString("Full Range", Print_Font_BOLD, Brushes.Black, 100, 260)
        ' The full-range line is fixed text in °C, whatever the units setting.
        e.Graphics.DrawString("-200 to 850 °C", Print_Font_BOLD, Brushes.Black, 400, 260)
        e.Graphics.DrawString("Filter", Print_Font_BOLD, Brushes.Black, 100, 290)
        e.Graphics.DrawString("N/A", Print_Font_BOLD, Brushes.Black, 400, 290)
        e.Graphics.DrawString("Units", Print_Font_BOLD, Brushes.Black, 100, 320)
        e.Graphics.DrawString(my_my_units, Print_Font_BOLD, Brushes.Black, 400, 320)

        ' print output details
        e.Graphics.DrawString("OUTPUT", Print_Font, Brushes.Black, 100, 400)
        e.Graphics.DrawString("Type", Print_Font_BOLD, Brushes.Black, 100, 430)
        e.Graphics.DrawString("Two wire (4 to 20) mA", Print_Font_BOLD, Brushes.Black, 400, 430)
        e.Graphics.DrawString("Low range (4 mA)", Print_Font_BOLD, Brushes.Black, 100, 460)
        e.Graphics.DrawString(Convert.ToString(CON.low_range) & "  " & my_my_units, Print_Font_BOLD, Brushes.Black, 400, 460)
        e.Graphics.DrawString("High range (20 mA)", Print_Font_BOLD, Brushes.Black, 100, 490)
        e.Graphics.DrawString(Convert.ToString(CON.high_range) & "  " & my_my_units, Print_Font_BOLD, Brushes.Black, 400, 490)
        e.Graphics.DrawString("Burnout", Print_Font_BOLD, Brushes.Black, 100, 520)
        ' up_scale 1 prints "Up Scale"; every other value prints "Down Scale".
        If CON.up_scale = 1 Then
            e.Graphics.DrawString("Up Scale", Print_Font_BOLD, Brushes.Black, 400, 520)
        Else
            e.Graphics.DrawString("Down Scale", Print_Font_BOLD, Brushes.Black, 400, 520)

        End If
        Print_Font_BOLD.Dispose()
        Print_Font.Dispose()
        Return
    End Sub
    ''' <summary>
    ''' Shows the printer list and at once sets the system default to the preselected item, which is
    ''' the existing default. The user's own choice is applied by SetdefaultPrinter_Click.
    ''' </summary>
    Private Sub SetPrinter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetPrinter.Click
        panelPrinterList.Visible = True
        Call ListAvailablePrinters()
        If SetDefaultSystemPrinter3(ListBox1.SelectedItem) = False Then
            System.Windows.Forms.MessageBox.Show("Error occured will trying to set the default printer!")
        End If
    End Sub

    Private Sub SendToPrinter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SendToPrinter.Click
        ' Prints one copy on the printer in PrintDocument1's settings; PrintDocument1_PrintPage
        ' draws the page.
        PrintDocument1.PrinterSettings.Copies = 1
        PrintDocument1.Print()
    End Sub

    Private Sub SetdefaultPrinter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetdefaultPrinter.Click

        If SetDefaultSystemPrinter3(ListBox1.SelectedItem) = False Then
            System.Windows.Forms.MessageBox.Show("Error occured will trying to set the default printer!")
        End If
        panelPrinterList.Visible = False
    End Sub

    Private Sub Calibration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calibration.Click
        Panelcal.Visible = True
    End Sub

    Private Sub ExitCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitCal.Click
        Panelcal.Visible = False
    End Sub

    ''' <summary>
    ''' Reads the calibration record and shows lo_rtd and hi_rtd to one decimal, and lo_ma and hi_mA
    ''' to three. On a runtime error, Resume Next continues at the line after the one that failed,
    ''' so the rest of the method still runs.
    ''' </summary>
    Private Sub cmdReadCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReadCal.Click
        Dim ucal As UNIVERSAL_CALIBRATION
        Dim result As FT_ERRORS
        On Error GoTo errorhandler8
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        result = USB_LOOP.Command_READ_UNIVERSAL_CAL(dserial, ucal)
        If result <> FT_ERRORS.FT_OK Then
            MsgBox("Error reading calibration")
        Else
            txtCal0_0mV.Text = Format(ucal.lo_rtd, "###0.0")
            txtCal200_0mV.Text = Format(ucal.hi_rtd, "###0.0")
            TxtCalData_4_0mA_1.Text = Format(ucal.lo_ma, "###0.000")
            TxtCalData_19_5mA_1.Text = Format(ucal.hi_mA, "##0.000")
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

errorhandler8:
        MsgBox("Error reading calibration")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next

    End Sub

    ''' <summary>
    ''' Second step after ButtonPreset4_5mA_1. The value typed into txtCalSample must lie between
    ''' 3.8 and 4.2: 4.03 passes and 4.25 is refused. The full calibration record is read, only
    ''' lo_ma is replaced, and the whole record is written back, so the other points keep the
    ''' device's values. Text that is empty or not a number makes CDbl fail and lands in
    ''' errorhandler1.
    ''' </summary>
    Private Sub ButtonCal4mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal4mA_1.Click
        'Cal 4mA
        Dim ucal As UNIVERSAL_CALIBRATION
        Dim result As FT_ERRORS
        On Error GoTo errorhandler1
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor


        If CDbl(txtCalSample.Text) < 3.8 Or CDbl(txtCalSample.Text) > 4.2 Then
            MsgBox("Cal 4.0 mA out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        result = USB_LOOP.Command_READ_UNIVERSAL_CAL(dserial, ucal)
        If result <> FT_ERRORS.FT_OK Then
            MsgBox("Cal did not work ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ucal.lo_ma = CDec(txtCalSample.Text)
        result = USB_LOOP.Command_SET_CAL(dserial, ucal)
        If result <> FT_ERRORS.FT_OK Then
            MsgBox("Cal did not work ")
        End If
        ' Re-transmission is enabled even when the calibration write above did not return FT_OK.
        result = USB_LOOP.Command_ENABLE_RETRAN(dserial)
        If result <> FT_ERRORS.FT_OK Then
            MsgBox("Enable re-tran  did not work due to communication error")

        End If
        ' Both cal buttons are hidden and the sample is cleared, so a new preset is needed before
        ' the next entry.
        ButtonCal4mA_1.Visible = False
        ButtonCal19_5mA_1.Visible = False
        txtCalSample.Text = ""
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
errorhandler1:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub

    ''' <summary>
    ''' The same sequence for hi_mA, with a sample range of 18.1 to 21.1: 20.02 is accepted and 17.9
    ''' is refused.
    ''' </summary>
    Private Sub ButtonCal19_5mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal19_5mA_1.Click
        Dim ucal As UNIVERSAL_CALIBRATION
        Dim result As FT_ERRORS
        On Error GoTo errorhandler1
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        If CDbl(txtCalSample.Text) < 18.1 Or CDbl(txtCalSample.Text) > 21.1 Then
            MsgBox("Cal 20.0 mA out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default

            Exit Sub
        End If
        result = USB_LOOP.Command_READ_UNIVERSAL_CAL(dserial, ucal)
        If result <> FT_ERRORS.FT_OK Then
            MsgBox("Cal did not work ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ucal.hi_mA = CDec(txtCalSample.Text)
        result = USB_LOOP.Command_SET_CAL(dserial, ucal)
        If result <> FT_ERRORS.FT_OK Then
            MsgBox("Cal did not work ")
        End If
        result = USB_LOOP.Command_ENABLE_RETRAN(dserial)
        If result <> FT_ERRORS.FT_OK Then
            MsgBox("Enable re-tran  did not work due to communication error")

        End If
        ButtonCal4mA_1.Visible = False
        ButtonCal19_5mA_1.Visible = False
        txtCalSample.Text = ""
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
errorhandler1:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub

    ''' <summary>
    ''' First calibration step: clears the sample box, sends the preset command, then reveals the 4
    ''' mA cal button so the measured value can be entered. The button appears whatever the reply.
    ''' After a runtime error, Resume Next also reaches that line.
    ''' </summary>
    Private Sub ButtonPreset4_5mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPreset4_5mA_1.Click
        Dim result As FT_ERRORS
        On Error GoTo errorhandler2
        txtCalSample.Text = ""
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        result = USB_LOOP.Command_PRESET_4mA_COUNT(dserial)
        If result <> FT_ERRORS.FT_OK Then
            MsgBox("Cal 4mA  did not work due to communication error")
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ButtonCal4mA_1.Visible = True
        Exit Sub
errorhandler2:
        MsgBox("Cal 4mA  did not work ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub


    ''' <summary>
    ''' The same preset step for the upper point, revealing ButtonCal19_5mA_1.
    ''' </summary>
    Private Sub ButtonPreset19_5mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPreset19_5mA_1.Click
        Dim result As FT_ERRORS
        On Error GoTo errorhandler2
        txtCalSample.Text = ""
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        result = USB_LOOP.Command_PRESET_20mA_COUNT(dserial)
        If result <> FT_ERRORS.FT_OK Then
            MsgBox("Cal 20 mA  did not work due to communication error")
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ButtonCal19_5mA_1.Visible = True
        Exit Sub
errorhandler2:
        MsgBox("Cal 20 mA  did not work ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Starts the 100R self-calibration and pauses 2000 ms. It then runs the READPROCESS handler to
    ''' refresh the configuration and the readings. A non-OK reply stops before the pause.
    ''' </summary>
    Private Sub ButtonCalmV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCalmV.Click
        Dim TX_CONFIG As USB_FTDI.CONFIG_DATA
        Dim result As FT_ERRORS

        On Error GoTo errorhandler
        On Error GoTo errorhandler
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        result = USB_LOOP.Command_SELF_CAL_VALNOTRA2XX_100R(dserial)
        If result <> FT_ERRORS.FT_OK Then
            MsgBox("100R  Cal did not work due to communication error")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        d2xx.Sleep(2000)
        ToolStripButton1_Click(1, Nothing)
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
errorhandler:
        MsgBox("100 R  Cal did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub
    ''' <summary>
    ''' The same sequence as ButtonCalmV_Click, using the 300R self-calibration command.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim TX_CONFIG As USB_FTDI.CONFIG_DATA
        Dim result As FT_ERRORS

        On Error GoTo errorhandler
        On Error GoTo errorhandler
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        result = USB_LOOP.Command_SELF_CAL_VALNOTRA2XX_300R(dserial)
        If result <> FT_ERRORS.FT_OK Then
            MsgBox("300 R Cal did not work due to communication error")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        d2xx.Sleep(2000)
        ToolStripButton1_Click(1, Nothing)
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
errorhandler:
        MsgBox("300R   Cal did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' DefaultToEditor puts the defaults into CON and the editor. editorToconfig copies them back
    ''' together with the serial in the text box, and config_to_device writes the result. Unlike the
    ''' write button, no device read or model check comes first, so every field of CON goes out with
    ''' its default. On success the warning text is emptied; on failure it reads "UPDATE DEVICE".
    ''' </summary>
    Private Sub ButtonFactoryReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFactoryReset.Click
        Dim failed As Boolean


        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        'loads the default settings into the editor screen
        Call DefaultToEditor()

        Me.Cursor = Cursors.WaitCursor
        On Error GoTo errorfactory
        clear_process_data()

        failed = editorToconfig()
        If failed Then
            GoTo errorfactory
        End If
        failed = config_to_device()
        If failed Then
            GoTo errorfactory
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Warning.Text = ""
        Exit Sub
errorfactory:
        MsgBox("error loading data", MsgBoxStyle.OkOnly)
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Warning.Visible = True
        Me.Cursor = Cursors.Default
        Warning.Text = "UPDATE DEVICE"
        Exit Sub


    End Sub

    Private Sub ToolStripButton1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseEnter
        ToolStripButton1.Image = My.Resources.Resources.power26_red
    End Sub

    Private Sub ToolStripButton1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseLeave
        ToolStripButton1.Image = My.Resources.Resources.power26

    End Sub
    Dim writeicon As Boolean
    ''' <summary>
    ''' While the pointer is over the write button, alternates its two icons every 200 ms.
    ''' MouseLeave stops the timer and restores the plain icon.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick

        If writeicon Then
            ToolStripButtonWrite.Image = My.Resources.Resources.download61_blue
        Else
            ToolStripButtonWrite.Image = My.Resources.Resources.download61_blue_no_arrow
        End If
        writeicon = Not writeicon
    End Sub
    Private Sub ToolStripButtonWrite_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseEnter
        Timer2.Enabled = True
        Timer2.Interval = 200


    End Sub

    Private Sub ToolStripButtonWrite_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseLeave
        Timer2.Enabled = False
        ToolStripButtonWrite.Image = My.Resources.Resources.download61
    End Sub
    Dim readicon As Boolean
    ''' <summary>
    ''' The same 200 ms icon swap for the read button, driven by its hover events.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick

        If readicon Then
            ToolStripButtonRead.Image = My.Resources.Resources.upload36_blue_no_arrow
        Else
            ToolStripButtonRead.Image = My.Resources.Resources.upload36
        End If
        readicon = Not readicon
    End Sub
    Private Sub ToolStripButtonRead_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.MouseEnter
        Timer3.Enabled = True
        Timer3.Interval = 200

    End Sub

    Private Sub ToolStripButtonRead_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.MouseLeave
        Timer3.Enabled = False
        ToolStripButtonRead.Image = My.Resources.Resources.upload36
    End Sub
    Dim recordicon As Boolean
    ''' <summary>
    ''' Runs from ButtonScreen_Click until ButtonHalt_Click. Icons set by hovering the scan button
    ''' in between are overwritten at the next tick.
    ''' </summary>
    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick

        If recordicon Then
            ToolStripButtonScan.Image = My.Resources.Resources.record8red
        Else
            ToolStripButtonScan.Image = My.Resources.Resources.record8withoutcircle
        End If
        recordicon = Not recordicon
    End Sub
    Private Sub ToolStripButtonScan_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.MouseEnter
        ToolStripButtonScan.Image = My.Resources.Resources.record8red
    End Sub

    Private Sub ToolStripButtonScan_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.MouseLeave
        ToolStripButtonScan.Image = My.Resources.Resources.record8
    End Sub


    Private Sub ButtonScreen_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonScreen.MouseEnter
        ButtonScreen.Image = My.Resources.Resources.player4_green
    End Sub

    Private Sub ButtonScreen_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonScreen.MouseLeave
        ButtonScreen.Image = My.Resources.Resources.player4
    End Sub


    Private Sub ToolStripDropDownButton1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDropDownButton1.MouseEnter
        ToolStripDropDownButton1.Image = My.Resources.Resources.floppy1_blue
    End Sub

    Private Sub ToolStripDropDownButton1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDropDownButton1.MouseLeave
        ToolStripDropDownButton1.Image = My.Resources.Resources.floppy1
    End Sub
    Private Sub ToolStripButton1WorkingSave_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseEnter


        ToolStripButton1WorkingSave.ForeColor = Color.Blue

        Exit Sub
    End Sub

    Private Sub ToolStripButton1WorkingSave_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseLeave

        ToolStripButton1WorkingSave.ForeColor = Color.Black

    End Sub
    ''' <summary>
    ''' Only black and blue are swapped here, so the red set by a working save survives hovering.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseEnter
        If ToolStripButton1WorkingLoad.ForeColor = Color.Black Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Blue

        Else


        End If


    End Sub

    Private Sub ToolStripButton1WorkingLoad_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseLeave
        If ToolStripButton1WorkingLoad.ForeColor = Color.Blue Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Black

        Else


        End If
    End Sub

    Private Sub Help_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Help.MouseEnter
        Help.Image = My.Resources.Resources.question3blue
    End Sub

    Private Sub Help_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Help.MouseLeave
        Help.Image = My.Resources.Resources.question3
    End Sub

    Private Sub READPROCESS_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.MouseEnter
        READPROCESS.Image = My.Resources.Resources.teacherreading_red
    End Sub
    Private Sub READPROCESS_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.MouseLeave
        READPROCESS.Image = My.Resources.Resources.teacherreading
    End Sub
    Private Sub Print_doc_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Print_doc.MouseEnter
        Print_doc.Image = My.Resources.Resources.printer11_blue
    End Sub

    Private Sub Print_doc_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Print_doc.MouseLeave
        Print_doc.Image = My.Resources.Resources.printer11
    End Sub
    Dim sync As Boolean
    ''' <summary>
    ''' Alternates the warning's two sync images every 200 ms.
    ''' </summary>
    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick

        If sync Then
            Warning.Image = My.Resources.Resources.synchronization5_red
        Else
            Warning.Image = My.Resources.Resources.synchronization5_red_90
        End If
        sync = Not sync
    End Sub

    ''' <summary>
    ''' Any change in the warning's visibility, showing or hiding, starts the Timer5 animation.
    ''' Nothing in this class stops it.
    ''' </summary>
    Private Sub Warning_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Warning.VisibleChanged
        Timer5.Interval = 200
        Timer5.Enabled = True
    End Sub

    ''' <summary>
    ''' Moving focus to the units box first takes focus away from the field being typed in. The
    ''' editor is then copied into CON and a dialog picks the file. editorToconfig's Boolean lands
    ''' in a Double and is not used.
    ''' </summary>
    Private Sub ToolStripButtonFileSave_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.Click
        Dim x As Double

        Me.Cursor = Cursors.WaitCursor
        cboUnitsEdit.Focus()

        'read the edit  settings
        x = editorToconfig()
        'write them to the selected xml file
        Call Save_VALNOTRA1603P_Xml(False, SELECTED_MODEL)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Like the working load, but a dialog picks the file. A cancelled dialog leaves CON as it was,
    ''' and config_to_editor then redraws the editor from it, clamping the ranges.
    ''' </summary>
    Private Sub ToolStripButtonFileLoad_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileLoad.Click
        Dim failed As Boolean

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Call get_VALNOTRA206P_xml(False, SELECTED_MODEL)
        failed = config_to_editor()
        Me.Cursor = Cursors.Default
        Warning.Visible = True
        Timer1.Enabled = True

    End Sub
End Class
